-- W.mdb (p_strOnlinePathW, "local W"): the working database the reports print from. The program
-- stages rows here before each report (frmRPAccount.5/.6/.8/.31/.40/.41/.43, frmRPOwedCreditors.2/.4/
-- .6/.7/.9, frmRPToDoList.4) and empties them again; it also keeps the field lists it copies history
-- rows with, the list of tables an account-number change updates, and the sync status. Each table
-- holds the columns the code names on it.

CREATE TABLE CompanyInfo (
    Address1LH Char(60) COLLATE NOCASE,
    Address2LH Char(255) COLLATE NOCASE,
    Affiliation Char(255) COLLATE NOCASE,
    AgreeCompany Char(150) COLLATE NOCASE,
    AgreeDays Char(3) COLLATE NOCASE,
    AgreeState Char(30) COLLATE NOCASE,
    AgreeStateUpperCase Char(30) COLLATE NOCASE,
    AgreeType Char(255) COLLATE NOCASE,
    Company_Address1 Char(60) COLLATE NOCASE,
    Company_Address2 Char(255) COLLATE NOCASE,
    Company_Contact Char(255) COLLATE NOCASE,
    Company_Email Char(75) COLLATE NOCASE,
    Company_Fax Char(25) COLLATE NOCASE,
    Company_Name Char(255) COLLATE NOCASE,
    Company_Phone1 Char(25) COLLATE NOCASE,
    Company_Phone2 Char(25) COLLATE NOCASE,
    Company_WebSite Char(75) COLLATE NOCASE,
    ComputerName Char(255) COLLATE NOCASE,
    CoNameLH Char(255) COLLATE NOCASE,
    ContactLH Char(255) COLLATE NOCASE,
    DefaultHeader Char(255) COLLATE NOCASE,
    DefaultPool Char(30) COLLATE NOCASE,
    EnvelopeReturnName Char(255) COLLATE NOCASE,
    PhoneLH Char(25) COLLATE NOCASE,
    WebsiteLH Char(75) COLLATE NOCASE
);

CREATE TABLE CreditorPayments (
    AccountNumber Char(30) COLLATE NOCASE,
    AppCourtCosts Currency,
    AppCreditorFees Currency,
    AppMemo Char(255) COLLATE NOCASE,
    AppPrincipal Currency,
    CreditorDate DateTime,
    OnlineID Char(34) COLLATE NOCASE
);

CREATE TABLE Creditors (
    C_CreditorsIDName Char(255) COLLATE NOCASE,
    C_PrimaryAddress1 Char(255) COLLATE NOCASE,
    C_PrimaryAddress2 Char(255) COLLATE NOCASE,
    C_PrimaryCity Char(255) COLLATE NOCASE,
    C_PrimaryEmail Char(75) COLLATE NOCASE,
    C_PrimaryFirstName Char(255) COLLATE NOCASE,
    C_PrimaryLastName Char(255) COLLATE NOCASE,
    C_PrimaryMailname Char(255) COLLATE NOCASE,
    C_PrimaryMailname2 Char(255) COLLATE NOCASE,
    C_PrimaryPhone1 Char(255) COLLATE NOCASE,
    C_PrimaryPhone2 Char(255) COLLATE NOCASE,
    C_PrimaryState Char(255) COLLATE NOCASE,
    C_PrimaryZip Char(255) COLLATE NOCASE,
    IdNumber Char(25) COLLATE NOCASE,
    OnlineID Char(34) COLLATE NOCASE
);

CREATE TABLE DebtorIndex (
    AccountNumber Char(30) COLLATE NOCASE,
    IDNumber Char(25) COLLATE NOCASE,
    OnlineID Char(34) COLLATE NOCASE
);

CREATE TABLE Debtors (
    D_ADDRESS Char(255) COLLATE NOCASE,
    D_CITY Char(255) COLLATE NOCASE,
    D_MAILNAME Char(255) COLLATE NOCASE,
    D_State Char(255) COLLATE NOCASE,
    D_Zip Char(255) COLLATE NOCASE,
    IdNumber Char(25) COLLATE NOCASE,
    OnlineID Char(34) COLLATE NOCASE
);

CREATE TABLE Garnishees (
    Address1 Char(255) COLLATE NOCASE,
    Address2 Char(255) COLLATE NOCASE,
    FullName Char(255) COLLATE NOCASE,
    IdNumber Char(25) COLLATE NOCASE,
    OnlineID Char(34) COLLATE NOCASE
);

CREATE TABLE GarPrint (
    AccountNumber Char(30) COLLATE NOCASE,
    IdNumber Char(25) COLLATE NOCASE,
    OnlineID Char(34) COLLATE NOCASE
);

CREATE TABLE Judgment (
    AccountNumber Char(30) COLLATE NOCASE,
    AccountStatus Char(25) COLLATE NOCASE,
    AccountType Char(25) COLLATE NOCASE,
    Amount Currency,
    APR Char(255) COLLATE NOCASE,
    AwardDate DateTime,
    CaseNumber Char(255) COLLATE NOCASE,
    ClosedDate DateTime,
    County Char(255) COLLATE NOCASE,
    COUNTY_POSTFIX Char(255) COLLATE NOCASE,
    COUNTY_PREFIX Char(255) COLLATE NOCASE,
    CountyUpperCase Char(255) COLLATE NOCASE,
    Court Char(255) COLLATE NOCASE,
    CourtAddress Char(80) COLLATE NOCASE,
    CourtCost Currency,
    CourtUpperCase Char(255) COLLATE NOCASE,
    CreditorID Char(34) COLLATE NOCASE,
    CreditorID2 Char(34) COLLATE NOCASE,
    Def1Address Char(70) COLLATE NOCASE,
    Def2Address Char(70) COLLATE NOCASE,
    Def3Address Char(70) COLLATE NOCASE,
    DNAMELINE1 Char(255) COLLATE NOCASE,
    DNAMELINE2 Char(255) COLLATE NOCASE,
    DNAMELINE3 Char(255) COLLATE NOCASE,
    InterestDate DateTime,
    JC_Agreement_Name Char(50) COLLATE NOCASE,
    JC_Fee Char(255) COLLATE NOCASE,
    JD_Agreement_Name Char(50) COLLATE NOCASE,
    MarkLetter YesNo NOT NULL DEFAULT 0,
    My_Fee Char(255) COLLATE NOCASE,
    OJCFees Currency,
    OnlineID Char(34) COLLATE NOCASE,
    PercentCourtCosts Char(5) COLLATE NOCASE,
    PercentCreditorFees Char(5) COLLATE NOCASE,
    PercentPrincipal Char(5) COLLATE NOCASE,
    Plain1Address Char(70) COLLATE NOCASE,
    Plain2Address Char(70) COLLATE NOCASE,
    Plain3Address Char(70) COLLATE NOCASE,
    PNAMELINE1 Char(255) COLLATE NOCASE,
    PNAMELINE2 Char(255) COLLATE NOCASE,
    PNAMELINE3 Char(255) COLLATE NOCASE,
    Purged YesNo NOT NULL DEFAULT 0,
    ReasonForClose Char(255) COLLATE NOCASE,
    SATISFIEDDate DateTime,
    Solicitation YesNo NOT NULL DEFAULT 0,
    State Char(255) COLLATE NOCASE,
    StateUpperCase Char(21) COLLATE NOCASE,
    UserDefined1 YesNo NOT NULL DEFAULT 0,
    UserDefined2 YesNo NOT NULL DEFAULT 0,
    UserDefined3 YesNo NOT NULL DEFAULT 0
);

CREATE TABLE ManualJD (
    AccountNumber Char(30) COLLATE NOCASE,
    Address Char(255) COLLATE NOCASE,
    BalanceDue Currency,
    City Char(255) COLLATE NOCASE,
    MailName Char(255) COLLATE NOCASE,
    OnlineID Char(34) COLLATE NOCASE,
    PaymentAmount Currency,
    State Char(255) COLLATE NOCASE,
    Zip Char(255) COLLATE NOCASE
);

CREATE TABLE MonthlyDetailTable (
    AccountNumber Char(30) COLLATE NOCASE,
    IdNumber Char(25) COLLATE NOCASE,
    OnlineID Char(34) COLLATE NOCASE
);

CREATE TABLE MonthlyStatementsTable (
    AccountNumber Char(30) COLLATE NOCASE,
    CreditorID Char(34) COLLATE NOCASE,
    OnlineID Char(34) COLLATE NOCASE
);

CREATE TABLE Payment1 (
    AccountNumber Char(30) COLLATE NOCASE,
    AdjCostsExpenses Currency,
    AdjCostsFeesExpenses Currency,
    AdjOwedCostsExpenses Currency,
    AdjOwedCostsFeesExpenses Currency,
    AdjPaidCostsExpenses Currency,
    AdjPaidCostsFeesExpenses Currency,
    AppCourtCosts10 Currency,
    AppCourtCosts11 Currency,
    AppCourtCosts12 Currency,
    AppCourtCosts2 Currency,
    AppCourtCosts3 Currency,
    AppCourtCosts4 Currency,
    AppCourtCosts5 Currency,
    AppCourtCosts6 Currency,
    AppCourtCosts7 Currency,
    AppCourtCosts8 Currency,
    AppCourtCosts9 Currency,
    AppCreditorFees10 Currency,
    AppCreditorFees11 Currency,
    AppCreditorFees12 Currency,
    AppCreditorFees2 Currency,
    AppCreditorFees3 Currency,
    AppCreditorFees4 Currency,
    AppCreditorFees5 Currency,
    AppCreditorFees6 Currency,
    AppCreditorFees7 Currency,
    AppCreditorFees8 Currency,
    AppCreditorFees9 Currency,
    AppMemo10 Char(255) COLLATE NOCASE,
    AppMemo11 Char(255) COLLATE NOCASE,
    AppMemo12 Char(255) COLLATE NOCASE,
    AppMemo2 Char(255) COLLATE NOCASE,
    AppMemo3 Char(255) COLLATE NOCASE,
    AppMemo4 Char(255) COLLATE NOCASE,
    AppMemo5 Char(255) COLLATE NOCASE,
    AppMemo6 Char(255) COLLATE NOCASE,
    AppMemo7 Char(255) COLLATE NOCASE,
    AppMemo8 Char(255) COLLATE NOCASE,
    AppMemo9 Char(255) COLLATE NOCASE,
    AppPrincipal10 Currency,
    AppPrincipal11 Currency,
    AppPrincipal12 Currency,
    AppPrincipal2 Currency,
    AppPrincipal3 Currency,
    AppPrincipal4 Currency,
    AppPrincipal5 Currency,
    AppPrincipal6 Currency,
    AppPrincipal7 Currency,
    AppPrincipal8 Currency,
    AppPrincipal9 Currency,
    CostsExpenses Currency,
    CostsFeesExpenses Currency,
    CreditorDate10 DateTime,
    CreditorDate11 DateTime,
    CreditorDate12 DateTime,
    CreditorDate2 DateTime,
    CreditorDate3 DateTime,
    CreditorDate4 DateTime,
    CreditorDate5 DateTime,
    CreditorDate6 DateTime,
    CreditorDate7 DateTime,
    CreditorDate8 DateTime,
    CreditorDate9 DateTime,
    CurrentBalance Currency,
    CurrentCourtCosts Currency,
    CurrentInterest Currency,
    CurrentOJCFees Currency,
    CurrentPrincipal Currency,
    CurrentRecoveryFees Currency,
    GrossInterest Currency,
    InterestPaid2Date Currency,
    InterestStartDate DateTime,
    LastCourtCosts1 Currency,
    LastCourtCosts2 Currency,
    LastCourtCosts3 Currency,
    LastCourtCosts4 Currency,
    LastCourtCosts5 Currency,
    LastCourtOwed Currency,
    LastCreditorFees1 Currency,
    LastCreditorFees2 Currency,
    LastCreditorFees3 Currency,
    LastCreditorFees4 Currency,
    LastCreditorFees5 Currency,
    LastDate1 DateTime,
    LastDate2 DateTime,
    LastDate3 DateTime,
    LastDate4 DateTime,
    LastDate5 DateTime,
    LastInterestOwed Currency,
    LastPayment1 Currency,
    LastPayment2 Currency,
    LastPayment3 Currency,
    LastPayment4 Currency,
    LastPayment5 Currency,
    LastPrincipalOwed Currency,
    LastRebate1 Currency,
    LastRebate2 Currency,
    LastRebate3 Currency,
    LastRebate4 Currency,
    LastRebate5 Currency,
    LastRecoveryFees1 Currency,
    LastRecoveryFees2 Currency,
    LastRecoveryFees3 Currency,
    LastRecoveryFees4 Currency,
    LastRecoveryFees5 Currency,
    OnlineID Char(34) COLLATE NOCASE,
    OweCosts Currency,
    OweCosts2 Currency,
    OwedCostsExpenses Currency,
    OwedCostsFeesExpenses Currency,
    OweFees Currency,
    OweFees2 Currency,
    OwePrincipal Currency,
    OwePrincipal2 Currency,
    OweTotal Currency,
    OweTotal2 Currency,
    PaidCosts Currency,
    PaidCostsExpenses Currency,
    PaidCostsFeesExpenses Currency,
    PaidFees Currency,
    PaidPrincipal Currency,
    PaidTotal Currency,
    PerDiem Double,
    SavedCourtCosts Currency,
    SavedCreditorFees Currency,
    SavedInterest Currency,
    SavedPayments Currency,
    SavedRebates Currency,
    SavedRecoveryFees Currency,
    TotalPayments Currency
);

CREATE TABLE Payment2 (
    AccountNumber Char(30) COLLATE NOCASE,
    AppInterest Currency,
    Court_Costs Currency,
    OJC_Fees Currency,
    OnlineID Char(34) COLLATE NOCASE,
    Payment Currency,
    PaymentDate DateTime,
    Rebate Currency,
    Recovery_Fees Currency,
    Tagged Char(1) COLLATE NOCASE
);

CREATE TABLE Review (
    AccountNumber Char(30) COLLATE NOCASE,
    OnlineID Char(34) COLLATE NOCASE
);

CREATE TABLE RPCreditors (
    FieldName Char(50) COLLATE NOCASE
);

CREATE TABLE RPDefinedFields (
    FieldName Char(50) COLLATE NOCASE
);

CREATE TABLE RPExpenses (
    FieldName Char(50) COLLATE NOCASE
);

CREATE TABLE RPJudgment (
    FieldName Char(50) COLLATE NOCASE
);

CREATE TABLE RPJudgment1 (
    FieldName Char(50) COLLATE NOCASE
);

CREATE TABLE RPPayment1 (
    FieldName Char(50) COLLATE NOCASE
);

CREATE TABLE RPPayment11 (
    FieldName Char(50) COLLATE NOCASE
);

CREATE TABLE RPSyncChangeA (
    TableName Char(50) COLLATE NOCASE
);

CREATE TABLE SyncIDTable (
    RecordStatus Char(50) COLLATE NOCASE,
    RPTime DateTime,
    SyncID Char(50) COLLATE NOCASE,
    SyncStatus Char(50) COLLATE NOCASE,
    SyncTime DateTime
);

-- Seed rows.
-- The report parameter tables are one row each: the code stamps that row with UPDATE and no WHERE
-- (frmRPAccount.5.vb:293, .31.vb:227, frmRPOwedCreditors.2.vb:241) and waits for exactly one row to
-- match (frmRPAccount.5.vb:305-321 loops until one row is affected).
INSERT INTO MonthlyDetailTable (AccountNumber, IdNumber, OnlineID) VALUES ('', '', '');
INSERT INTO MonthlyStatementsTable (AccountNumber, CreditorID, OnlineID) VALUES ('', '', '');
-- The company letterhead the reports print; Preferences rewrites this row (frmRPPreferences.8.vb:60-91).
INSERT INTO CompanyInfo (Company_Name) VALUES ('');
-- The sync status row the menu reads and stamps (frmRPMenu.8.vb:551, 655) and the shut-down clears
-- (frmRPShutDown.vb:472).
INSERT INTO SyncIDTable (SyncID) VALUES ('');
-- The main-database tables that carry an account's AccountNumber: Change Account Number
-- (frmRPMenu.6.vb:9-26, 330-335) rewrites AccountNumber in each table named here.
INSERT INTO RPSyncChangeA (TableName) VALUES ('Judgment');
INSERT INTO RPSyncChangeA (TableName) VALUES ('Payment1');
INSERT INTO RPSyncChangeA (TableName) VALUES ('Payment2');
INSERT INTO RPSyncChangeA (TableName) VALUES ('DebtorIndex');
INSERT INTO RPSyncChangeA (TableName) VALUES ('DebtorLetters');
INSERT INTO RPSyncChangeA (TableName) VALUES ('DebtorExams');
INSERT INTO RPSyncChangeA (TableName) VALUES ('Expenses');
INSERT INTO RPSyncChangeA (TableName) VALUES ('Garnishments');
INSERT INTO RPSyncChangeA (TableName) VALUES ('AttachedDocuments');
INSERT INTO RPSyncChangeA (TableName) VALUES ('DefinedFields');
INSERT INTO RPSyncChangeA (TableName) VALUES ('HistoryA');
INSERT INTO RPSyncChangeA (TableName) VALUES ('LetterTable');
INSERT INTO RPSyncChangeA (TableName) VALUES ('MainMenu');
