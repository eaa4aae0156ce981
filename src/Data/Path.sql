-- Path.mdb: where the program finds its other databases (C:\DraraFen\Path.mdb, p_strPathPath).
-- The splash reads the one row (frmRPSplashScreen.vb:98-181); a blank column keeps the module's
-- default. frmRPPreferences.8.vb:541 and the splash's "locate Users.mdb" step write it back.
-- WhatHeight, WhatWidth, HeightPer and WidthPer are not here: the splash adds them itself
-- (ALTER TABLE Path ADD COLUMN ... CHAR (10), frmRPSplashScreen.vb:187-289).
CREATE TABLE Path (
    PathMain Char(255) COLLATE NOCASE,
    PathBK Char(255) COLLATE NOCASE,
    PathUsers Char(255) COLLATE NOCASE,
    InitialDirectoryMain Char(255) COLLATE NOCASE,
    InitialDirectoryBK Char(255) COLLATE NOCASE,
    InitialDirectoryUsers Char(255) COLLATE NOCASE
);

-- The one row every statement reads or rewrites (no WHERE anywhere); the values are the module's
-- defaults (RecoveryModule.vb).
INSERT INTO Path (PathMain, PathBK, PathUsers, InitialDirectoryMain, InitialDirectoryBK, InitialDirectoryUsers)
VALUES ('C:\DraraFen\DraraFenData.mdb', 'C:\DraraFen\DraraFenBK.mdb', 'C:\DraraFen\Users.mdb',
        'C:\DraraFen\', 'C:\DraraFen\', 'C:\DraraFen\');
