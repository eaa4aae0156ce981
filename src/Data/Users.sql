-- Users.mdb (C:\DraraFen\Users.mdb): the users who may sign in and the program's own settings.
--
-- First sign-in: user name  admin  and password  admin  (an administrator with every permission).
-- Users are made only in Preferences (frmRPPreferences.10.vb:107), which needs a signed-in user,
-- so a fresh install ships this one row. Change its password in Preferences, Users tab.
--
-- The tables stand as the program's own sign-in upgrades leave them (as the main database does, Main.sql):
-- the columns they add (Users: WipeRow, PreferencePassword; ProgramSettings: ActivateESearch1/2,
-- ESearchCount1/2 and the markers UpdateDone20120813A/B, frmRPLogin.4.vb:345-385, frmRPLogin.6.vb:246-330,
-- 690, 1653) are here, those they drop (ProgramSettings: PreferencePassword, AssignDeleted, AssignDefault,
-- CompanyUser and the others frmRPLogin.6.vb:761-1060, 1757-1770 drops) are not. The one-time moves that
-- would read the dropped ones (frmRPLogin.6.vb:986, 1671) are marked done in the main database's DBChanges
-- (TranProSet20111120, Pass20111204); the splash then reads AssignDefault from PreferencesOther
-- (frmRPSplashScreen.vb:474, 807).

CREATE TABLE Users (
    UserName Char(25) COLLATE NOCASE,
    UserPassword Char(25) COLLATE NOCASE,
    LoggedIn Char(3) COLLATE NOCASE,
    Admin YesNo NOT NULL DEFAULT 0,
    SeeMain YesNo NOT NULL DEFAULT 0,
    AddAcc YesNo NOT NULL DEFAULT 0,
    ViewCreditor YesNo NOT NULL DEFAULT 0,
    AssignAcc YesNo NOT NULL DEFAULT 0,
    SeeRates YesNo NOT NULL DEFAULT 0,
    DeleteRecord YesNo NOT NULL DEFAULT 0,
    SeeFind YesNo NOT NULL DEFAULT 0,
    PrintScheduled YesNo NOT NULL DEFAULT 0,
    RestrictedDoc YesNo NOT NULL DEFAULT 0,
    ProcessServe YesNo NOT NULL DEFAULT 0,
    PICases YesNo NOT NULL DEFAULT 0,
    LoanMod YesNo NOT NULL DEFAULT 0,
    OnlineID Char(34) COLLATE NOCASE,
    WipeRow YesNo NOT NULL DEFAULT 0,
    PreferencePassword Char(30) COLLATE NOCASE,
    CurrentSigned DateTime,
    SignOutTime DateTime,
    TodayDate DateTime
);

-- LoggedIn holds the text 'Yes'/'No' (frmRPMenu.9.vb:318, frmRPShutDown.vb:102); the permission
-- flags are Yes/No columns, read back as "True" (frmRPPreferences.7.vb:200-250). OnlineID is the
-- company ID, blank while unregistered; the splash stamps it on every start (frmRPSplashScreen.2.vb:167).
INSERT INTO Users (UserName, UserPassword, LoggedIn, Admin, SeeMain, AddAcc, ViewCreditor, AssignAcc,
    SeeRates, DeleteRecord, SeeFind, PrintScheduled, RestrictedDoc, ProcessServe, PICases, LoanMod, OnlineID)
VALUES ('admin', 'admin', 'No', 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, '');

CREATE TABLE ProgramSettings (
    CompanyID Char(34) COLLATE NOCASE,
    OnlineID Char(34) COLLATE NOCASE,
    NewOnlineID Char(34) COLLATE NOCASE,
    License Char(50) COLLATE NOCASE,
    StartLicense Char(20) COLLATE NOCASE,
    StartDate DateTime,
    MonthOfNotice Char(2) COLLATE NOCASE,
    MonthStopNotice Char(2) COLLATE NOCASE,
    AcceptedAgreement Char(50) COLLATE NOCASE,
    DBUpdated Char(50) COLLATE NOCASE,
    JustDownLoad Char(5) COLLATE NOCASE,
    NumberOfUsers Char(5) COLLATE NOCASE,
    NumberOfAccounts Char(5) COLLATE NOCASE,
    AmountDue Char(15) COLLATE NOCASE,
    UseBackUp Char(1) COLLATE NOCASE,
    Conn4Open Char(3) COLLATE NOCASE,
    ProcessServe YesNo NOT NULL DEFAULT 0,
    PICases YesNo NOT NULL DEFAULT 0,
    LoanMod YesNo NOT NULL DEFAULT 0,
    OutEmail Char(100) COLLATE NOCASE,
    OutMail Char(100) COLLATE NOCASE,
    EmailPassword Char(50) COLLATE NOCASE,
    ReplyTo Char(100) COLLATE NOCASE,
    SMPTPort Char(10) COLLATE NOCASE,
    ConnectString Text COLLATE NOCASE,
    ActivateSubPrime YesNo NOT NULL DEFAULT 0,
    ActivateSubPrime2 YesNo NOT NULL DEFAULT 0,
    ActivateESearch3 YesNo NOT NULL DEFAULT 0,
    ActivateESearch4 YesNo NOT NULL DEFAULT 0,
    ESearchCount3 Char(3) COLLATE NOCASE,
    ESearchCount4 Char(3) COLLATE NOCASE,
    ActivateESearch1 YesNo NOT NULL DEFAULT 0,
    ActivateESearch2 YesNo NOT NULL DEFAULT 0,
    ESearchCount1 Char(3) COLLATE NOCASE,
    ESearchCount2 Char(3) COLLATE NOCASE,
    UpdateDone20120813A Char(1) COLLATE NOCASE,
    UpdateDone20120813B Char(1) COLLATE NOCASE
);

-- One row, as every statement expects (no WHERE; Rows(0)). A fresh, unregistered install: no
-- company ID and no licence. StartLicense and StartDate are the demo values the splash looks for
-- (frmRPSplashScreen.2.vb:70): on the first start it stamps the trial's own start date and notice
-- months. UseBackUp '1' keeps the backup copy (made from DraraFenT2.mdb on the first start).
-- JustDownLoad '1': just installed (the splash loads it, frmRPSplashScreen.vb:410; nothing reads it
-- further). NumberOfUsers '3': the least the menu's billing writes (frmRPMenu.8.vb:188-201).
-- Conn4Open '0': no refused licence-server connection counted yet (frmRPLogin.3.vb:241-287).
INSERT INTO ProgramSettings (CompanyID, OnlineID, NewOnlineID, License, StartLicense, StartDate,
    AcceptedAgreement, DBUpdated, JustDownLoad, NumberOfUsers, UseBackUp, Conn4Open, ESearchCount1, ESearchCount2,
    ESearchCount3, ESearchCount4)
VALUES ('', '', '', '', 'ABC123PQRBAH', '2000-01-01 00:00:00', '', '', '1', '3', '1', '0', '10', '10', '10', '10');
