-- Contact2.mdb (C:\DraraFen\Contact2.mdb, p_strOnlinePath7A): the second dialer exchange file, which
-- the splash names beside Contact1.mdb (frmRPSplashScreen.2.vb:810). It holds the same Contact1 table
-- as Contact1.mdb (the phone dialer's statements, frmRPPhoneDialer.vb:88-1389, name no other table).
-- The table starts empty.
CREATE TABLE Contact1 (
    ACCOUNTNO Char(30) COLLATE NOCASE,
    COMPANY Char(50) COLLATE NOCASE,
    FIRSTNAME Char(50) COLLATE NOCASE,
    LASTNAME Char(50) COLLATE NOCASE,
    CONTACT Char(50) COLLATE NOCASE,
    PHONE1 Char(25) COLLATE NOCASE,
    ADDRESS1 Char(100) COLLATE NOCASE,
    CITY Char(50) COLLATE NOCASE,
    STATE Char(20) COLLATE NOCASE,
    ZIP Char(15) COLLATE NOCASE,
    NOTES Text COLLATE NOCASE,
    USER1 Char(50) COLLATE NOCASE,
    USER2 Char(50) COLLATE NOCASE,
    USER3 Char(50) COLLATE NOCASE,
    USER4 Char(50) COLLATE NOCASE,
    USER5 Char(50) COLLATE NOCASE,
    USER6 Char(50) COLLATE NOCASE,
    USER7 Char(50) COLLATE NOCASE,
    USER8 Char(50) COLLATE NOCASE,
    USER9 Char(50) COLLATE NOCASE,
    USER10 Char(50) COLLATE NOCASE,
    PHONE2 Char(25) COLLATE NOCASE,
    LASTRESULT Char(50) COLLATE NOCASE,
    RECNUM Char(15) COLLATE NOCASE,
    IdNumber Char(15) COLLATE NOCASE,
    Email Char(100) COLLATE NOCASE,
    LastPop DateTime,
    IsJudgment YesNo NOT NULL DEFAULT 0,
    AccountRemarks Text COLLATE NOCASE,
    ClientNotes Text COLLATE NOCASE,
    strDatabase Char(1) COLLATE NOCASE,
    OnlineID Char(34) COLLATE NOCASE
);
