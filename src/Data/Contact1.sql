-- Contact1.mdb (C:\DraraFen\Contact1.mdb, p_strOnlinePath7): the phone dialer's exchange table.
-- frmRPPhoneDialer.vb fills Contact1 with the accounts to call (INSERT at :790 and :1337), an outside
-- dialer works the rows, and SaveCampaign (frmRPPhoneDialer.2.vb:32-926) reads them back and empties
-- the table. The 32 columns are those the code names; the table starts empty.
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
