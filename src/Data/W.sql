-- W.mdb (p_strOnlinePathW, "local W"): the working database the reports print from. The program
-- stages rows here before each report (frmRPAccount.5/.6/.8/.31/.40/.41/.43, frmRPOwedCreditors.2/.4/
-- .6/.7/.9, frmRPToDoList.4) and empties them again; it also keeps the field lists it copies history
-- rows with, the list of tables an account-number change updates, and the sync status. Each table
-- holds the columns the code names on it.

CREATE TABLE CompanyInfo (
    Address1LH Char(60) COLLATE NOCASE,
    Address2LH Char(50) COLLATE NOCASE,
    Affiliation Char(50) COLLATE NOCASE,
    AgreeCompany Char(150) COLLATE NOCASE,
    AgreeDays Char(3) COLLATE NOCASE,
    AgreeState Char(30) COLLATE NOCASE,
    AgreeStateUpperCase Char(30) COLLATE NOCASE,
    AgreeType Char(50) COLLATE NOCASE,
    Company_Address1 Char(60) COLLATE NOCASE,
    Company_Address2 Char(50) COLLATE NOCASE,
    Company_Contact Char(50) COLLATE NOCASE,
    Company_Email Char(75) COLLATE NOCASE,
    Company_Fax Char(25) COLLATE NOCASE,
    Company_Name Char(50) COLLATE NOCASE,
    Company_Phone1 Char(25) COLLATE NOCASE,
    Company_Phone2 Char(25) COLLATE NOCASE,
    Company_WebSite Char(75) COLLATE NOCASE,
    ComputerName Char(50) COLLATE NOCASE,
    CoNameLH Char(50) COLLATE NOCASE,
    ContactLH Char(50) COLLATE NOCASE,
    DefaultHeader Char(50) COLLATE NOCASE,
    DefaultPool Char(30) COLLATE NOCASE,
    EnvelopeReturnName Char(50) COLLATE NOCASE,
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
    C_CreditorsIDName Text COLLATE NOCASE,
    C_PrimaryAddress1 Text COLLATE NOCASE,
    C_PrimaryAddress2 Text COLLATE NOCASE,
    C_PrimaryCity Text COLLATE NOCASE,
    C_PrimaryEmail Char(75) COLLATE NOCASE,
    C_PrimaryFirstName Text COLLATE NOCASE,
    C_PrimaryLastName Text COLLATE NOCASE,
    C_PrimaryMailname Text COLLATE NOCASE,
    C_PrimaryMailname2 Text COLLATE NOCASE,
    C_PrimaryPhone1 Text COLLATE NOCASE,
    C_PrimaryPhone2 Text COLLATE NOCASE,
    C_PrimaryState Text COLLATE NOCASE,
    C_PrimaryZip Text COLLATE NOCASE,
    IdNumber Text COLLATE NOCASE,
    OnlineID Char(34) COLLATE NOCASE
);

-- DebtorIndex is only emptied here (frmRPAccount.6.vb:56); its columns are those M's DebtorIndex is
-- written with (frmRPAccount.21.vb:1205).
CREATE TABLE DebtorIndex (
    AccountNumber Text COLLATE NOCASE,
    IDNumber Char(25) COLLATE NOCASE,
    OnlineID Char(34) COLLATE NOCASE
);

CREATE TABLE Debtors (
    D_ADDRESS Text COLLATE NOCASE,
    D_CITY Text COLLATE NOCASE,
    D_MAILNAME Text COLLATE NOCASE,
    D_State Text COLLATE NOCASE,
    D_Zip Text COLLATE NOCASE,
    IdNumber Char(25) COLLATE NOCASE,
    OnlineID Char(34) COLLATE NOCASE
);

CREATE TABLE Garnishees (
    Address1 Char(80) COLLATE NOCASE,
    Address2 Char(80) COLLATE NOCASE,
    FullName Char(80) COLLATE NOCASE,
    IdNumber Char(25) COLLATE NOCASE,
    OnlineID Text COLLATE NOCASE
);

CREATE TABLE GarPrint (
    AccountNumber Char(30) COLLATE NOCASE,
    IdNumber Char(25) COLLATE NOCASE,
    OnlineID Char(34) COLLATE NOCASE
);

CREATE TABLE Judgment (
    AccountNumber Text COLLATE NOCASE,
    AccountStatus Text COLLATE NOCASE,
    AccountType Text COLLATE NOCASE,
    Amount Currency,
    APR Text COLLATE NOCASE,
    AwardDate DateTime,
    CaseNumber Text COLLATE NOCASE,
    ClosedDate DateTime,
    County Text COLLATE NOCASE,
    COUNTY_POSTFIX Text COLLATE NOCASE,
    COUNTY_PREFIX Text COLLATE NOCASE,
    CountyUpperCase Text COLLATE NOCASE,
    Court Text COLLATE NOCASE,
    CourtAddress Char(80) COLLATE NOCASE,
    CourtCost Currency,
    CourtUpperCase Char(50) COLLATE NOCASE,
    CreditorID Text COLLATE NOCASE,
    CreditorID2 Char(34) COLLATE NOCASE,
    Def1Address Char(70) COLLATE NOCASE,
    Def2Address Char(70) COLLATE NOCASE,
    Def3Address Char(70) COLLATE NOCASE,
    DNAMELINE1 Text COLLATE NOCASE,
    DNAMELINE2 Text COLLATE NOCASE,
    DNAMELINE3 Text COLLATE NOCASE,
    InterestDate DateTime,
    JC_Agreement_Name Text COLLATE NOCASE,
    JC_Fee Text COLLATE NOCASE,
    JD_Agreement_Name Text COLLATE NOCASE,
    MarkLetter YesNo NOT NULL DEFAULT 0,
    My_Fee Text COLLATE NOCASE,
    OJCFees Currency,
    OnlineID Char(34) COLLATE NOCASE,
    PercentCourtCosts Text COLLATE NOCASE,
    PercentCreditorFees Text COLLATE NOCASE,
    PercentPrincipal Text COLLATE NOCASE,
    Plain1Address Char(70) COLLATE NOCASE,
    Plain2Address Char(70) COLLATE NOCASE,
    Plain3Address Char(70) COLLATE NOCASE,
    PNAMELINE1 Text COLLATE NOCASE,
    PNAMELINE2 Text COLLATE NOCASE,
    PNAMELINE3 Text COLLATE NOCASE,
    Purged YesNo NOT NULL DEFAULT 0,
    ReasonForClose Text COLLATE NOCASE,
    SATISFIEDDate DateTime,
    Solicitation YesNo NOT NULL DEFAULT 0,
    State Text COLLATE NOCASE,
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
    AccountNumber Text COLLATE NOCASE,
    IdNumber Char(25) COLLATE NOCASE,
    OnlineID Text COLLATE NOCASE
);

CREATE TABLE MonthlyStatementsTable (
    AccountNumber Text COLLATE NOCASE,
    CreditorID Char(34) COLLATE NOCASE,
    OnlineID Char(34) COLLATE NOCASE
);

CREATE TABLE Payment1 (
    AccountNumber Text COLLATE NOCASE,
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
    AppMemo10 Text COLLATE NOCASE,
    AppMemo11 Text COLLATE NOCASE,
    AppMemo12 Text COLLATE NOCASE,
    AppMemo2 Text COLLATE NOCASE,
    AppMemo3 Text COLLATE NOCASE,
    AppMemo4 Text COLLATE NOCASE,
    AppMemo5 Text COLLATE NOCASE,
    AppMemo6 Text COLLATE NOCASE,
    AppMemo7 Text COLLATE NOCASE,
    AppMemo8 Text COLLATE NOCASE,
    AppMemo9 Text COLLATE NOCASE,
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
    CreditorDate10 Text COLLATE NOCASE,
    CreditorDate11 Text COLLATE NOCASE,
    CreditorDate12 Text COLLATE NOCASE,
    CreditorDate2 Text COLLATE NOCASE,
    CreditorDate3 Text COLLATE NOCASE,
    CreditorDate4 Text COLLATE NOCASE,
    CreditorDate5 Text COLLATE NOCASE,
    CreditorDate6 Text COLLATE NOCASE,
    CreditorDate7 Text COLLATE NOCASE,
    CreditorDate8 Text COLLATE NOCASE,
    CreditorDate9 Text COLLATE NOCASE,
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
    AccountNumber Text COLLATE NOCASE,
    AppInterest Currency,
    Court_Costs Currency,
    OJC_Fees Currency,
    OnlineID Char(34) COLLATE NOCASE,
    Payment Currency,
    PaymentDate DateTime,
    Rebate Currency,
    Recovery_Fees Currency,
    Tagged Text COLLATE NOCASE
);

-- Review is only emptied (frmRPToDoList.4.vb:191); its columns are those of the other staging tables.
CREATE TABLE Review (
    AccountNumber Char(30) COLLATE NOCASE,
    OnlineID Char(34) COLLATE NOCASE
);

-- Field-name lists (seeded below).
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

-- The names of the main-database tables an account-number change rewrites (frmRPMenu.6.vb:9-26).
CREATE TABLE RPSyncChangeA (
    TableName Text COLLATE NOCASE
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

-- The field lists the history copy uses for the online databases (p_shoDataBase > 1): frmRPAccount
-- builds INSERT INTO XH (<list>) SELECT <list> FROM X from these rows (frmRPAccount.22.vb:382-400,
-- .26.vb:59-96, .29.vb:84-125, .30.vb:67-98, .44.vb:61-80). They name every column of the base table,
-- which its H copy shares (Main.sql); Judgment's and Payment1's lists are split in two tables each.
INSERT INTO RPCreditors (FieldName) VALUES ('Active_Creditor');
INSERT INTO RPCreditors (FieldName) VALUES ('AnnualUpdates');
INSERT INTO RPCreditors (FieldName) VALUES ('BiAnnualUpdates');
INSERT INTO RPCreditors (FieldName) VALUES ('C_CreditorsIDName');
INSERT INTO RPCreditors (FieldName) VALUES ('C_PrimaryAddress1');
INSERT INTO RPCreditors (FieldName) VALUES ('C_PrimaryAddress2');
INSERT INTO RPCreditors (FieldName) VALUES ('C_PrimaryCity');
INSERT INTO RPCreditors (FieldName) VALUES ('C_PrimaryDOB');
INSERT INTO RPCreditors (FieldName) VALUES ('C_PrimaryFirstName');
INSERT INTO RPCreditors (FieldName) VALUES ('C_PrimaryLastName');
INSERT INTO RPCreditors (FieldName) VALUES ('C_PrimaryMailname');
INSERT INTO RPCreditors (FieldName) VALUES ('C_PrimaryMailname2');
INSERT INTO RPCreditors (FieldName) VALUES ('C_PrimaryPhone1');
INSERT INTO RPCreditors (FieldName) VALUES ('C_PrimaryPhone2');
INSERT INTO RPCreditors (FieldName) VALUES ('C_PrimarySSN');
INSERT INTO RPCreditors (FieldName) VALUES ('C_PrimaryState');
INSERT INTO RPCreditors (FieldName) VALUES ('C_PrimaryZip');
INSERT INTO RPCreditors (FieldName) VALUES ('CPassword');
INSERT INTO RPCreditors (FieldName) VALUES ('IdNumber');
INSERT INTO RPCreditors (FieldName) VALUES ('Marked');
INSERT INTO RPCreditors (FieldName) VALUES ('MonthlyUpdates');
INSERT INTO RPCreditors (FieldName) VALUES ('NoUpdates');
INSERT INTO RPCreditors (FieldName) VALUES ('QuarterlyUpdates');
INSERT INTO RPCreditors (FieldName) VALUES ('UpLow');
INSERT INTO RPCreditors (FieldName) VALUES ('UserName');
INSERT INTO RPCreditors (FieldName) VALUES ('WhoMarked');
INSERT INTO RPCreditors (FieldName) VALUES ('WhoOpened');
INSERT INTO RPCreditors (FieldName) VALUES ('Other');
INSERT INTO RPCreditors (FieldName) VALUES ('Tagged');
INSERT INTO RPCreditors (FieldName) VALUES ('OnlineID');
INSERT INTO RPCreditors (FieldName) VALUES ('C_PrimaryEmail');
INSERT INTO RPCreditors (FieldName) VALUES ('EmailDone');
INSERT INTO RPCreditors (FieldName) VALUES ('Location');
INSERT INTO RPCreditors (FieldName) VALUES ('EstValueDone');
INSERT INTO RPCreditors (FieldName) VALUES ('LastContact');
INSERT INTO RPCreditors (FieldName) VALUES ('NextContact');
INSERT INTO RPCreditors (FieldName) VALUES ('DebtType');
INSERT INTO RPCreditors (FieldName) VALUES ('Website');
INSERT INTO RPCreditors (FieldName) VALUES ('WorkAddress');
INSERT INTO RPCreditors (FieldName) VALUES ('State');
INSERT INTO RPCreditors (FieldName) VALUES ('Source');
INSERT INTO RPCreditors (FieldName) VALUES ('RecoveryFee');
INSERT INTO RPCreditors (FieldName) VALUES ('Notes');
INSERT INTO RPCreditors (FieldName) VALUES ('AltEmail');
INSERT INTO RPCreditors (FieldName) VALUES ('Desc1');
INSERT INTO RPCreditors (FieldName) VALUES ('Desc2');
INSERT INTO RPCreditors (FieldName) VALUES ('Desc3');
INSERT INTO RPCreditors (FieldName) VALUES ('Desc4');
INSERT INTO RPCreditors (FieldName) VALUES ('Done1');
INSERT INTO RPCreditors (FieldName) VALUES ('Done2');
INSERT INTO RPCreditors (FieldName) VALUES ('Done3');
INSERT INTO RPCreditors (FieldName) VALUES ('Done4');
INSERT INTO RPCreditors (FieldName) VALUES ('IsLead');
INSERT INTO RPCreditors (FieldName) VALUES ('EstValue');
INSERT INTO RPCreditors (FieldName) VALUES ('HistoryDate');
INSERT INTO RPCreditors (FieldName) VALUES ('CurrentDate');
INSERT INTO RPCreditors (FieldName) VALUES ('SyncID');
INSERT INTO RPCreditors (FieldName) VALUES ('CreditorID');
INSERT INTO RPCreditors (FieldName) VALUES ('CreditorID2');
INSERT INTO RPJudgment (FieldName) VALUES ('AccountNumber');
INSERT INTO RPJudgment (FieldName) VALUES ('AccountStatus');
INSERT INTO RPJudgment (FieldName) VALUES ('AccountType');
INSERT INTO RPJudgment (FieldName) VALUES ('AccountValue');
INSERT INTO RPJudgment (FieldName) VALUES ('Active_Execution');
INSERT INTO RPJudgment (FieldName) VALUES ('ActiveDebtorExam');
INSERT INTO RPJudgment (FieldName) VALUES ('ActivePayments');
INSERT INTO RPJudgment (FieldName) VALUES ('AGREEMENT_EXPIRES');
INSERT INTO RPJudgment (FieldName) VALUES ('AGREEMENTRECEIVED');
INSERT INTO RPJudgment (FieldName) VALUES ('AGREEMENTSENT');
INSERT INTO RPJudgment (FieldName) VALUES ('Amount');
INSERT INTO RPJudgment (FieldName) VALUES ('APR');
INSERT INTO RPJudgment (FieldName) VALUES ('Assigned');
INSERT INTO RPJudgment (FieldName) VALUES ('attorney');
INSERT INTO RPJudgment (FieldName) VALUES ('attorneyaddress');
INSERT INTO RPJudgment (FieldName) VALUES ('AttorneyFees');
INSERT INTO RPJudgment (FieldName) VALUES ('attorneyphone');
INSERT INTO RPJudgment (FieldName) VALUES ('AwardDate');
INSERT INTO RPJudgment (FieldName) VALUES ('CaseNumber');
INSERT INTO RPJudgment (FieldName) VALUES ('Closed');
INSERT INTO RPJudgment (FieldName) VALUES ('ClosedDate');
INSERT INTO RPJudgment (FieldName) VALUES ('COLLECTED');
INSERT INTO RPJudgment (FieldName) VALUES ('Collection');
INSERT INTO RPJudgment (FieldName) VALUES ('CollectionType');
INSERT INTO RPJudgment (FieldName) VALUES ('CompoundAPR');
INSERT INTO RPJudgment (FieldName) VALUES ('County');
INSERT INTO RPJudgment (FieldName) VALUES ('COUNTY_POSTFIX');
INSERT INTO RPJudgment (FieldName) VALUES ('COUNTY_PREFIX');
INSERT INTO RPJudgment (FieldName) VALUES ('CountyUpperCase');
INSERT INTO RPJudgment (FieldName) VALUES ('Court');
INSERT INTO RPJudgment (FieldName) VALUES ('CourtCost');
INSERT INTO RPJudgment (FieldName) VALUES ('CourtCostInterest');
INSERT INTO RPJudgment (FieldName) VALUES ('CourtOrderedPayment');
INSERT INTO RPJudgment (FieldName) VALUES ('CreditorFees');
INSERT INTO RPJudgment (FieldName) VALUES ('CreditorID');
INSERT INTO RPJudgment (FieldName) VALUES ('CreditorsIDName');
INSERT INTO RPJudgment (FieldName) VALUES ('CurrentDate');
INSERT INTO RPJudgment (FieldName) VALUES ('Def1Address');
INSERT INTO RPJudgment (FieldName) VALUES ('Def2Address');
INSERT INTO RPJudgment (FieldName) VALUES ('Def3Address');
INSERT INTO RPJudgment (FieldName) VALUES ('DNAMELINE1');
INSERT INTO RPJudgment (FieldName) VALUES ('DNAMELINE2');
INSERT INTO RPJudgment (FieldName) VALUES ('DNAMELINE3');
INSERT INTO RPJudgment (FieldName) VALUES ('InterestDate');
INSERT INTO RPJudgment (FieldName) VALUES ('JC_Agreement_Name');
INSERT INTO RPJudgment (FieldName) VALUES ('JC_Fee');
INSERT INTO RPJudgment (FieldName) VALUES ('JD_Agreement_Name');
INSERT INTO RPJudgment (FieldName) VALUES ('Judgment');
INSERT INTO RPJudgment (FieldName) VALUES ('LastWorked');
INSERT INTO RPJudgment (FieldName) VALUES ('Marked');
INSERT INTO RPJudgment (FieldName) VALUES ('MarkLetter');
INSERT INTO RPJudgment (FieldName) VALUES ('MaxPayment');
INSERT INTO RPJudgment (FieldName) VALUES ('My_Fee');
INSERT INTO RPJudgment (FieldName) VALUES ('OJCFees');
INSERT INTO RPJudgment (FieldName) VALUES ('OriginalAccountStatus');
INSERT INTO RPJudgment (FieldName) VALUES ('OtherStatus');
INSERT INTO RPJudgment (FieldName) VALUES ('PendingBK');
INSERT INTO RPJudgment (FieldName) VALUES ('PendingJudgment');
INSERT INTO RPJudgment (FieldName) VALUES ('PercentCourtCosts');
INSERT INTO RPJudgment (FieldName) VALUES ('PercentCreditorFees');
INSERT INTO RPJudgment (FieldName) VALUES ('PercentPrincipal');
INSERT INTO RPJudgment (FieldName) VALUES ('Plain1Address');
INSERT INTO RPJudgment (FieldName) VALUES ('Plain2Address');
INSERT INTO RPJudgment (FieldName) VALUES ('Plain3Address');
INSERT INTO RPJudgment (FieldName) VALUES ('PNAMELINE1');
INSERT INTO RPJudgment (FieldName) VALUES ('PNAMELINE2');
INSERT INTO RPJudgment (FieldName) VALUES ('PNAMELINE3');
INSERT INTO RPJudgment (FieldName) VALUES ('PossDebtorExam');
INSERT INTO RPJudgment (FieldName) VALUES ('PreJudgmentInterest');
INSERT INTO RPJudgment (FieldName) VALUES ('Purged');
INSERT INTO RPJudgment (FieldName) VALUES ('ReasonForClose');
INSERT INTO RPJudgment (FieldName) VALUES ('Remarks');
INSERT INTO RPJudgment (FieldName) VALUES ('ReviewAssigned1');
INSERT INTO RPJudgment (FieldName) VALUES ('ReviewAssigned10');
INSERT INTO RPJudgment1 (FieldName) VALUES ('ReviewAssigned2');
INSERT INTO RPJudgment1 (FieldName) VALUES ('ReviewAssigned3');
INSERT INTO RPJudgment1 (FieldName) VALUES ('ReviewAssigned4');
INSERT INTO RPJudgment1 (FieldName) VALUES ('ReviewAssigned5');
INSERT INTO RPJudgment1 (FieldName) VALUES ('ReviewAssigned6');
INSERT INTO RPJudgment1 (FieldName) VALUES ('ReviewAssigned7');
INSERT INTO RPJudgment1 (FieldName) VALUES ('ReviewAssigned8');
INSERT INTO RPJudgment1 (FieldName) VALUES ('ReviewAssigned9');
INSERT INTO RPJudgment1 (FieldName) VALUES ('ReviewDate1');
INSERT INTO RPJudgment1 (FieldName) VALUES ('ReviewDate10');
INSERT INTO RPJudgment1 (FieldName) VALUES ('ReviewDate2');
INSERT INTO RPJudgment1 (FieldName) VALUES ('ReviewDate3');
INSERT INTO RPJudgment1 (FieldName) VALUES ('ReviewDate4');
INSERT INTO RPJudgment1 (FieldName) VALUES ('ReviewDate5');
INSERT INTO RPJudgment1 (FieldName) VALUES ('ReviewDate6');
INSERT INTO RPJudgment1 (FieldName) VALUES ('ReviewDate7');
INSERT INTO RPJudgment1 (FieldName) VALUES ('ReviewDate8');
INSERT INTO RPJudgment1 (FieldName) VALUES ('ReviewDate9');
INSERT INTO RPJudgment1 (FieldName) VALUES ('ReviewDescription1');
INSERT INTO RPJudgment1 (FieldName) VALUES ('ReviewDescription10');
INSERT INTO RPJudgment1 (FieldName) VALUES ('ReviewDescription2');
INSERT INTO RPJudgment1 (FieldName) VALUES ('ReviewDescription3');
INSERT INTO RPJudgment1 (FieldName) VALUES ('ReviewDescription4');
INSERT INTO RPJudgment1 (FieldName) VALUES ('ReviewDescription5');
INSERT INTO RPJudgment1 (FieldName) VALUES ('ReviewDescription6');
INSERT INTO RPJudgment1 (FieldName) VALUES ('ReviewDescription7');
INSERT INTO RPJudgment1 (FieldName) VALUES ('ReviewDescription8');
INSERT INTO RPJudgment1 (FieldName) VALUES ('ReviewDescription9');
INSERT INTO RPJudgment1 (FieldName) VALUES ('Satisfied');
INSERT INTO RPJudgment1 (FieldName) VALUES ('SATISFIEDDate');
INSERT INTO RPJudgment1 (FieldName) VALUES ('Settlement');
INSERT INTO RPJudgment1 (FieldName) VALUES ('SOL');
INSERT INTO RPJudgment1 (FieldName) VALUES ('SOLDate');
INSERT INTO RPJudgment1 (FieldName) VALUES ('Solicitation');
INSERT INTO RPJudgment1 (FieldName) VALUES ('SOLStartDate');
INSERT INTO RPJudgment1 (FieldName) VALUES ('State');
INSERT INTO RPJudgment1 (FieldName) VALUES ('TodayDate');
INSERT INTO RPJudgment1 (FieldName) VALUES ('UserDefined1');
INSERT INTO RPJudgment1 (FieldName) VALUES ('UserDefined2');
INSERT INTO RPJudgment1 (FieldName) VALUES ('UserDefined3');
INSERT INTO RPJudgment1 (FieldName) VALUES ('WhoAssigned');
INSERT INTO RPJudgment1 (FieldName) VALUES ('WhoMarked');
INSERT INTO RPJudgment1 (FieldName) VALUES ('WhoOpened');
INSERT INTO RPJudgment1 (FieldName) VALUES ('CreditorID2');
INSERT INTO RPJudgment1 (FieldName) VALUES ('CreditorsIDName2');
INSERT INTO RPJudgment1 (FieldName) VALUES ('FollowUp1');
INSERT INTO RPJudgment1 (FieldName) VALUES ('FollowUp2');
INSERT INTO RPJudgment1 (FieldName) VALUES ('OnlineID');
INSERT INTO RPJudgment1 (FieldName) VALUES ('ClientNotes');
INSERT INTO RPJudgment1 (FieldName) VALUES ('CourtUpperCase');
INSERT INTO RPJudgment1 (FieldName) VALUES ('StateUpperCase');
INSERT INTO RPJudgment1 (FieldName) VALUES ('NewDate');
INSERT INTO RPJudgment1 (FieldName) VALUES ('PTPAmount1');
INSERT INTO RPJudgment1 (FieldName) VALUES ('PTPAmount2');
INSERT INTO RPJudgment1 (FieldName) VALUES ('PTPAmount3');
INSERT INTO RPJudgment1 (FieldName) VALUES ('PTPAmount4');
INSERT INTO RPJudgment1 (FieldName) VALUES ('PTPAmount5');
INSERT INTO RPJudgment1 (FieldName) VALUES ('PTPAmount6');
INSERT INTO RPJudgment1 (FieldName) VALUES ('PTPAmount7');
INSERT INTO RPJudgment1 (FieldName) VALUES ('PTPAmount8');
INSERT INTO RPJudgment1 (FieldName) VALUES ('PTPAmount9');
INSERT INTO RPJudgment1 (FieldName) VALUES ('PTPAmount10');
INSERT INTO RPJudgment1 (FieldName) VALUES ('CourtAddressDone');
INSERT INTO RPJudgment1 (FieldName) VALUES ('CourtAddress');
INSERT INTO RPJudgment1 (FieldName) VALUES ('JudgeType');
INSERT INTO RPJudgment1 (FieldName) VALUES ('DebtPool');
INSERT INTO RPJudgment1 (FieldName) VALUES ('RequestClose');
INSERT INTO RPJudgment1 (FieldName) VALUES ('HistoryDate');
INSERT INTO RPJudgment1 (FieldName) VALUES ('PercentPrincipal2');
INSERT INTO RPJudgment1 (FieldName) VALUES ('PercentCreditorFees2');
INSERT INTO RPJudgment1 (FieldName) VALUES ('PercentCourtCosts2');
INSERT INTO RPJudgment1 (FieldName) VALUES ('MaxPayment2');
INSERT INTO RPJudgment1 (FieldName) VALUES ('SyncID');
INSERT INTO RPJudgment1 (FieldName) VALUES ('ContractsOut');
INSERT INTO RPPayment1 (FieldName) VALUES ('AccountNumber');
INSERT INTO RPPayment1 (FieldName) VALUES ('AccountType');
INSERT INTO RPPayment1 (FieldName) VALUES ('AdjCostsExpenses');
INSERT INTO RPPayment1 (FieldName) VALUES ('AdjCostsFeesExpenses');
INSERT INTO RPPayment1 (FieldName) VALUES ('AdjOwedCostsExpenses');
INSERT INTO RPPayment1 (FieldName) VALUES ('AdjOwedCostsFeesExpenses');
INSERT INTO RPPayment1 (FieldName) VALUES ('AdjPaidCostsExpenses');
INSERT INTO RPPayment1 (FieldName) VALUES ('AdjPaidCostsFeesExpenses');
INSERT INTO RPPayment1 (FieldName) VALUES ('AdjustedOwed');
INSERT INTO RPPayment1 (FieldName) VALUES ('AdjustedTotalExpenses');
INSERT INTO RPPayment1 (FieldName) VALUES ('AppCourtCosts1');
INSERT INTO RPPayment1 (FieldName) VALUES ('AppCourtCosts10');
INSERT INTO RPPayment1 (FieldName) VALUES ('AppCourtCosts11');
INSERT INTO RPPayment1 (FieldName) VALUES ('AppCourtCosts12');
INSERT INTO RPPayment1 (FieldName) VALUES ('AppCourtCosts2');
INSERT INTO RPPayment1 (FieldName) VALUES ('AppCourtCosts3');
INSERT INTO RPPayment1 (FieldName) VALUES ('AppCourtCosts4');
INSERT INTO RPPayment1 (FieldName) VALUES ('AppCourtCosts5');
INSERT INTO RPPayment1 (FieldName) VALUES ('AppCourtCosts6');
INSERT INTO RPPayment1 (FieldName) VALUES ('AppCourtCosts7');
INSERT INTO RPPayment1 (FieldName) VALUES ('AppCourtCosts8');
INSERT INTO RPPayment1 (FieldName) VALUES ('AppCourtCosts9');
INSERT INTO RPPayment1 (FieldName) VALUES ('AppCreditorFees1');
INSERT INTO RPPayment1 (FieldName) VALUES ('AppCreditorFees10');
INSERT INTO RPPayment1 (FieldName) VALUES ('AppCreditorFees11');
INSERT INTO RPPayment1 (FieldName) VALUES ('AppCreditorFees12');
INSERT INTO RPPayment1 (FieldName) VALUES ('AppCreditorFees2');
INSERT INTO RPPayment1 (FieldName) VALUES ('AppCreditorFees3');
INSERT INTO RPPayment1 (FieldName) VALUES ('AppCreditorFees4');
INSERT INTO RPPayment1 (FieldName) VALUES ('AppCreditorFees5');
INSERT INTO RPPayment1 (FieldName) VALUES ('AppCreditorFees6');
INSERT INTO RPPayment1 (FieldName) VALUES ('AppCreditorFees7');
INSERT INTO RPPayment1 (FieldName) VALUES ('AppCreditorFees8');
INSERT INTO RPPayment1 (FieldName) VALUES ('AppCreditorFees9');
INSERT INTO RPPayment1 (FieldName) VALUES ('AppInterest1');
INSERT INTO RPPayment1 (FieldName) VALUES ('AppInterest2');
INSERT INTO RPPayment1 (FieldName) VALUES ('AppInterest3');
INSERT INTO RPPayment1 (FieldName) VALUES ('AppInterest4');
INSERT INTO RPPayment1 (FieldName) VALUES ('AppInterest5');
INSERT INTO RPPayment1 (FieldName) VALUES ('AppMemo10');
INSERT INTO RPPayment1 (FieldName) VALUES ('AppMemo11');
INSERT INTO RPPayment1 (FieldName) VALUES ('AppMemo12');
INSERT INTO RPPayment1 (FieldName) VALUES ('AppMemo2');
INSERT INTO RPPayment1 (FieldName) VALUES ('AppMemo3');
INSERT INTO RPPayment1 (FieldName) VALUES ('AppMemo4');
INSERT INTO RPPayment1 (FieldName) VALUES ('AppMemo5');
INSERT INTO RPPayment1 (FieldName) VALUES ('AppMemo6');
INSERT INTO RPPayment1 (FieldName) VALUES ('AppMemo7');
INSERT INTO RPPayment1 (FieldName) VALUES ('AppMemo8');
INSERT INTO RPPayment1 (FieldName) VALUES ('AppMemo9');
INSERT INTO RPPayment1 (FieldName) VALUES ('AppPrincipal1');
INSERT INTO RPPayment1 (FieldName) VALUES ('AppPrincipal10');
INSERT INTO RPPayment1 (FieldName) VALUES ('AppPrincipal11');
INSERT INTO RPPayment1 (FieldName) VALUES ('AppPrincipal12');
INSERT INTO RPPayment1 (FieldName) VALUES ('AppPrincipal2');
INSERT INTO RPPayment1 (FieldName) VALUES ('AppPrincipal3');
INSERT INTO RPPayment1 (FieldName) VALUES ('AppPrincipal4');
INSERT INTO RPPayment1 (FieldName) VALUES ('AppPrincipal5');
INSERT INTO RPPayment1 (FieldName) VALUES ('AppPrincipal6');
INSERT INTO RPPayment1 (FieldName) VALUES ('AppPrincipal7');
INSERT INTO RPPayment1 (FieldName) VALUES ('AppPrincipal8');
INSERT INTO RPPayment1 (FieldName) VALUES ('AppPrincipal9');
INSERT INTO RPPayment1 (FieldName) VALUES ('CollectionFee');
INSERT INTO RPPayment1 (FieldName) VALUES ('CostsExpenses');
INSERT INTO RPPayment1 (FieldName) VALUES ('CostsFeesExpenses');
INSERT INTO RPPayment1 (FieldName) VALUES ('CreditorDate10');
INSERT INTO RPPayment1 (FieldName) VALUES ('CreditorDate11');
INSERT INTO RPPayment1 (FieldName) VALUES ('CreditorDate12');
INSERT INTO RPPayment1 (FieldName) VALUES ('CreditorDate2');
INSERT INTO RPPayment1 (FieldName) VALUES ('CreditorDate3');
INSERT INTO RPPayment1 (FieldName) VALUES ('CreditorDate4');
INSERT INTO RPPayment1 (FieldName) VALUES ('CreditorDate5');
INSERT INTO RPPayment1 (FieldName) VALUES ('CreditorDate6');
INSERT INTO RPPayment1 (FieldName) VALUES ('CreditorDate7');
INSERT INTO RPPayment1 (FieldName) VALUES ('CreditorDate8');
INSERT INTO RPPayment1 (FieldName) VALUES ('CreditorDate9');
INSERT INTO RPPayment1 (FieldName) VALUES ('CurrentBalance');
INSERT INTO RPPayment1 (FieldName) VALUES ('CurrentCourtCosts');
INSERT INTO RPPayment1 (FieldName) VALUES ('CurrentDate');
INSERT INTO RPPayment1 (FieldName) VALUES ('CurrentInterest');
INSERT INTO RPPayment1 (FieldName) VALUES ('CurrentOJCFees');
INSERT INTO RPPayment1 (FieldName) VALUES ('CurrentPrincipal');
INSERT INTO RPPayment1 (FieldName) VALUES ('CurrentRecoveryFees');
INSERT INTO RPPayment1 (FieldName) VALUES ('DateOwed');
INSERT INTO RPPayment1 (FieldName) VALUES ('DebtorPay1');
INSERT INTO RPPayment1 (FieldName) VALUES ('DebtorPay2');
INSERT INTO RPPayment1 (FieldName) VALUES ('DebtorPay3');
INSERT INTO RPPayment1 (FieldName) VALUES ('DebtorPay4');
INSERT INTO RPPayment1 (FieldName) VALUES ('DebtorPay5');
INSERT INTO RPPayment1 (FieldName) VALUES ('GrossInterest');
INSERT INTO RPPayment1 (FieldName) VALUES ('InterestDate');
INSERT INTO RPPayment1 (FieldName) VALUES ('InterestPaid2Date');
INSERT INTO RPPayment11 (FieldName) VALUES ('InterestStartDate');
INSERT INTO RPPayment11 (FieldName) VALUES ('LastAccountType1');
INSERT INTO RPPayment11 (FieldName) VALUES ('LastAccountType2');
INSERT INTO RPPayment11 (FieldName) VALUES ('LastAccountType3');
INSERT INTO RPPayment11 (FieldName) VALUES ('LastAccountType4');
INSERT INTO RPPayment11 (FieldName) VALUES ('LastAccountType5');
INSERT INTO RPPayment11 (FieldName) VALUES ('LastAPR1');
INSERT INTO RPPayment11 (FieldName) VALUES ('LastApr2');
INSERT INTO RPPayment11 (FieldName) VALUES ('LastApr3');
INSERT INTO RPPayment11 (FieldName) VALUES ('LastApr4');
INSERT INTO RPPayment11 (FieldName) VALUES ('LastApr5');
INSERT INTO RPPayment11 (FieldName) VALUES ('Lastchangerate1');
INSERT INTO RPPayment11 (FieldName) VALUES ('Lastchangerate2');
INSERT INTO RPPayment11 (FieldName) VALUES ('Lastchangerate3');
INSERT INTO RPPayment11 (FieldName) VALUES ('Lastchangerate4');
INSERT INTO RPPayment11 (FieldName) VALUES ('Lastchangerate5');
INSERT INTO RPPayment11 (FieldName) VALUES ('LastCourtCosts1');
INSERT INTO RPPayment11 (FieldName) VALUES ('LastCourtCosts2');
INSERT INTO RPPayment11 (FieldName) VALUES ('LastCourtCosts3');
INSERT INTO RPPayment11 (FieldName) VALUES ('LastCourtCosts4');
INSERT INTO RPPayment11 (FieldName) VALUES ('LastCourtCosts5');
INSERT INTO RPPayment11 (FieldName) VALUES ('LastCourtOwed');
INSERT INTO RPPayment11 (FieldName) VALUES ('LastCreditorFees1');
INSERT INTO RPPayment11 (FieldName) VALUES ('LastCreditorFees2');
INSERT INTO RPPayment11 (FieldName) VALUES ('LastCreditorFees3');
INSERT INTO RPPayment11 (FieldName) VALUES ('LastCreditorFees4');
INSERT INTO RPPayment11 (FieldName) VALUES ('LastCreditorFees5');
INSERT INTO RPPayment11 (FieldName) VALUES ('LastDate1');
INSERT INTO RPPayment11 (FieldName) VALUES ('LastDate2');
INSERT INTO RPPayment11 (FieldName) VALUES ('LastDate3');
INSERT INTO RPPayment11 (FieldName) VALUES ('LastDate4');
INSERT INTO RPPayment11 (FieldName) VALUES ('LastDate5');
INSERT INTO RPPayment11 (FieldName) VALUES ('LastInterestOwed');
INSERT INTO RPPayment11 (FieldName) VALUES ('LastPayment1');
INSERT INTO RPPayment11 (FieldName) VALUES ('LastPayment2');
INSERT INTO RPPayment11 (FieldName) VALUES ('LastPayment3');
INSERT INTO RPPayment11 (FieldName) VALUES ('LastPayment4');
INSERT INTO RPPayment11 (FieldName) VALUES ('LastPayment5');
INSERT INTO RPPayment11 (FieldName) VALUES ('LastPrincipalOwed');
INSERT INTO RPPayment11 (FieldName) VALUES ('LastRebate1');
INSERT INTO RPPayment11 (FieldName) VALUES ('LastRebate2');
INSERT INTO RPPayment11 (FieldName) VALUES ('LastRebate3');
INSERT INTO RPPayment11 (FieldName) VALUES ('LastRebate4');
INSERT INTO RPPayment11 (FieldName) VALUES ('LastRebate5');
INSERT INTO RPPayment11 (FieldName) VALUES ('LastRecoveryFees1');
INSERT INTO RPPayment11 (FieldName) VALUES ('LastRecoveryFees2');
INSERT INTO RPPayment11 (FieldName) VALUES ('LastRecoveryFees3');
INSERT INTO RPPayment11 (FieldName) VALUES ('LastRecoveryFees4');
INSERT INTO RPPayment11 (FieldName) VALUES ('LastRecoveryFees5');
INSERT INTO RPPayment11 (FieldName) VALUES ('NoteToSelf');
INSERT INTO RPPayment11 (FieldName) VALUES ('OweCosts');
INSERT INTO RPPayment11 (FieldName) VALUES ('OwedCostsExpenses');
INSERT INTO RPPayment11 (FieldName) VALUES ('OwedCostsFeesExpenses');
INSERT INTO RPPayment11 (FieldName) VALUES ('OweFees');
INSERT INTO RPPayment11 (FieldName) VALUES ('OwePrincipal');
INSERT INTO RPPayment11 (FieldName) VALUES ('OweTotal');
INSERT INTO RPPayment11 (FieldName) VALUES ('PaidCosts');
INSERT INTO RPPayment11 (FieldName) VALUES ('PaidCostsExpenses');
INSERT INTO RPPayment11 (FieldName) VALUES ('PaidCostsFeesExpenses');
INSERT INTO RPPayment11 (FieldName) VALUES ('PaidFees');
INSERT INTO RPPayment11 (FieldName) VALUES ('PaidPrincipal');
INSERT INTO RPPayment11 (FieldName) VALUES ('PaidTotal');
INSERT INTO RPPayment11 (FieldName) VALUES ('ReviewInterest');
INSERT INTO RPPayment11 (FieldName) VALUES ('SavedCourtCosts');
INSERT INTO RPPayment11 (FieldName) VALUES ('SavedCreditorFees');
INSERT INTO RPPayment11 (FieldName) VALUES ('SavedInterest');
INSERT INTO RPPayment11 (FieldName) VALUES ('SavedPayments');
INSERT INTO RPPayment11 (FieldName) VALUES ('SavedRebates');
INSERT INTO RPPayment11 (FieldName) VALUES ('SavedRecoveryFees');
INSERT INTO RPPayment11 (FieldName) VALUES ('StateName');
INSERT INTO RPPayment11 (FieldName) VALUES ('TotalExpenses');
INSERT INTO RPPayment11 (FieldName) VALUES ('TotalPayments');
INSERT INTO RPPayment11 (FieldName) VALUES ('WhoAssigned');
INSERT INTO RPPayment11 (FieldName) VALUES ('OwePrincipal2');
INSERT INTO RPPayment11 (FieldName) VALUES ('OweFees2');
INSERT INTO RPPayment11 (FieldName) VALUES ('OweCosts2');
INSERT INTO RPPayment11 (FieldName) VALUES ('OweTotal2');
INSERT INTO RPPayment11 (FieldName) VALUES ('OnlineID');
INSERT INTO RPPayment11 (FieldName) VALUES ('PerDiem');
INSERT INTO RPPayment11 (FieldName) VALUES ('CPaidTo2');
INSERT INTO RPPayment11 (FieldName) VALUES ('CPaidTo3');
INSERT INTO RPPayment11 (FieldName) VALUES ('CPaidTo4');
INSERT INTO RPPayment11 (FieldName) VALUES ('CPaidTo5');
INSERT INTO RPPayment11 (FieldName) VALUES ('CPaidTo6');
INSERT INTO RPPayment11 (FieldName) VALUES ('CPaidTo7');
INSERT INTO RPPayment11 (FieldName) VALUES ('CPaidTo8');
INSERT INTO RPPayment11 (FieldName) VALUES ('CPaidTo9');
INSERT INTO RPPayment11 (FieldName) VALUES ('CPaidTo10');
INSERT INTO RPPayment11 (FieldName) VALUES ('CPaidTo11');
INSERT INTO RPPayment11 (FieldName) VALUES ('CPaidTo12');
INSERT INTO RPPayment11 (FieldName) VALUES ('HistoryDate');
INSERT INTO RPPayment11 (FieldName) VALUES ('SyncID');
INSERT INTO RPExpenses (FieldName) VALUES ('AccountNumber');
INSERT INTO RPExpenses (FieldName) VALUES ('CreditorID');
INSERT INTO RPExpenses (FieldName) VALUES ('ExpenseAmount1');
INSERT INTO RPExpenses (FieldName) VALUES ('ExpenseAmount10');
INSERT INTO RPExpenses (FieldName) VALUES ('ExpenseAmount11');
INSERT INTO RPExpenses (FieldName) VALUES ('ExpenseAmount12');
INSERT INTO RPExpenses (FieldName) VALUES ('ExpenseAmount13');
INSERT INTO RPExpenses (FieldName) VALUES ('ExpenseAmount14');
INSERT INTO RPExpenses (FieldName) VALUES ('ExpenseAmount15');
INSERT INTO RPExpenses (FieldName) VALUES ('ExpenseAmount16');
INSERT INTO RPExpenses (FieldName) VALUES ('ExpenseAmount17');
INSERT INTO RPExpenses (FieldName) VALUES ('ExpenseAmount18');
INSERT INTO RPExpenses (FieldName) VALUES ('ExpenseAmount2');
INSERT INTO RPExpenses (FieldName) VALUES ('ExpenseAmount3');
INSERT INTO RPExpenses (FieldName) VALUES ('ExpenseAmount4');
INSERT INTO RPExpenses (FieldName) VALUES ('ExpenseAmount5');
INSERT INTO RPExpenses (FieldName) VALUES ('ExpenseAmount6');
INSERT INTO RPExpenses (FieldName) VALUES ('ExpenseAmount7');
INSERT INTO RPExpenses (FieldName) VALUES ('ExpenseAmount8');
INSERT INTO RPExpenses (FieldName) VALUES ('ExpenseAmount9');
INSERT INTO RPExpenses (FieldName) VALUES ('ExpenseDate1');
INSERT INTO RPExpenses (FieldName) VALUES ('ExpenseDate10');
INSERT INTO RPExpenses (FieldName) VALUES ('ExpenseDate11');
INSERT INTO RPExpenses (FieldName) VALUES ('ExpenseDate12');
INSERT INTO RPExpenses (FieldName) VALUES ('ExpenseDate13');
INSERT INTO RPExpenses (FieldName) VALUES ('ExpenseDate14');
INSERT INTO RPExpenses (FieldName) VALUES ('ExpenseDate15');
INSERT INTO RPExpenses (FieldName) VALUES ('ExpenseDate16');
INSERT INTO RPExpenses (FieldName) VALUES ('ExpenseDate17');
INSERT INTO RPExpenses (FieldName) VALUES ('ExpenseDate18');
INSERT INTO RPExpenses (FieldName) VALUES ('ExpenseDate2');
INSERT INTO RPExpenses (FieldName) VALUES ('ExpenseDate3');
INSERT INTO RPExpenses (FieldName) VALUES ('ExpenseDate4');
INSERT INTO RPExpenses (FieldName) VALUES ('ExpenseDate5');
INSERT INTO RPExpenses (FieldName) VALUES ('ExpenseDate6');
INSERT INTO RPExpenses (FieldName) VALUES ('ExpenseDate7');
INSERT INTO RPExpenses (FieldName) VALUES ('ExpenseDate8');
INSERT INTO RPExpenses (FieldName) VALUES ('ExpenseDate9');
INSERT INTO RPExpenses (FieldName) VALUES ('ExpenseMemo1');
INSERT INTO RPExpenses (FieldName) VALUES ('ExpenseMemo10');
INSERT INTO RPExpenses (FieldName) VALUES ('ExpenseMemo11');
INSERT INTO RPExpenses (FieldName) VALUES ('ExpenseMemo12');
INSERT INTO RPExpenses (FieldName) VALUES ('ExpenseMemo13');
INSERT INTO RPExpenses (FieldName) VALUES ('ExpenseMemo14');
INSERT INTO RPExpenses (FieldName) VALUES ('ExpenseMemo15');
INSERT INTO RPExpenses (FieldName) VALUES ('ExpenseMemo16');
INSERT INTO RPExpenses (FieldName) VALUES ('ExpenseMemo17');
INSERT INTO RPExpenses (FieldName) VALUES ('ExpenseMemo18');
INSERT INTO RPExpenses (FieldName) VALUES ('ExpenseMemo2');
INSERT INTO RPExpenses (FieldName) VALUES ('ExpenseMemo3');
INSERT INTO RPExpenses (FieldName) VALUES ('ExpenseMemo4');
INSERT INTO RPExpenses (FieldName) VALUES ('ExpenseMemo5');
INSERT INTO RPExpenses (FieldName) VALUES ('ExpenseMemo6');
INSERT INTO RPExpenses (FieldName) VALUES ('ExpenseMemo7');
INSERT INTO RPExpenses (FieldName) VALUES ('ExpenseMemo8');
INSERT INTO RPExpenses (FieldName) VALUES ('ExpenseMemo9');
INSERT INTO RPExpenses (FieldName) VALUES ('NonExpenseAmount1');
INSERT INTO RPExpenses (FieldName) VALUES ('NonExpenseAmount10');
INSERT INTO RPExpenses (FieldName) VALUES ('NonExpenseAmount11');
INSERT INTO RPExpenses (FieldName) VALUES ('NonExpenseAmount12');
INSERT INTO RPExpenses (FieldName) VALUES ('NonExpenseAmount13');
INSERT INTO RPExpenses (FieldName) VALUES ('NonExpenseAmount14');
INSERT INTO RPExpenses (FieldName) VALUES ('NonExpenseAmount2');
INSERT INTO RPExpenses (FieldName) VALUES ('NonExpenseAmount3');
INSERT INTO RPExpenses (FieldName) VALUES ('NonExpenseAmount4');
INSERT INTO RPExpenses (FieldName) VALUES ('NonExpenseAmount5');
INSERT INTO RPExpenses (FieldName) VALUES ('NonExpenseAmount6');
INSERT INTO RPExpenses (FieldName) VALUES ('NonExpenseAmount7');
INSERT INTO RPExpenses (FieldName) VALUES ('NonExpenseAmount8');
INSERT INTO RPExpenses (FieldName) VALUES ('NonExpenseAmount9');
INSERT INTO RPExpenses (FieldName) VALUES ('NonExpenseDate1');
INSERT INTO RPExpenses (FieldName) VALUES ('NonExpenseDate10');
INSERT INTO RPExpenses (FieldName) VALUES ('NonExpenseDate11');
INSERT INTO RPExpenses (FieldName) VALUES ('NonExpenseDate12');
INSERT INTO RPExpenses (FieldName) VALUES ('NonExpenseDate13');
INSERT INTO RPExpenses (FieldName) VALUES ('NonExpenseDate14');
INSERT INTO RPExpenses (FieldName) VALUES ('NonExpenseDate2');
INSERT INTO RPExpenses (FieldName) VALUES ('NonExpenseDate3');
INSERT INTO RPExpenses (FieldName) VALUES ('NonExpenseDate4');
INSERT INTO RPExpenses (FieldName) VALUES ('NonExpenseDate5');
INSERT INTO RPExpenses (FieldName) VALUES ('NonExpenseDate6');
INSERT INTO RPExpenses (FieldName) VALUES ('NonExpenseDate7');
INSERT INTO RPExpenses (FieldName) VALUES ('NonExpenseDate8');
INSERT INTO RPExpenses (FieldName) VALUES ('NonExpenseDate9');
INSERT INTO RPExpenses (FieldName) VALUES ('NonExpenseMemo1');
INSERT INTO RPExpenses (FieldName) VALUES ('NonExpenseMemo10');
INSERT INTO RPExpenses (FieldName) VALUES ('NonExpenseMemo11');
INSERT INTO RPExpenses (FieldName) VALUES ('NonExpenseMemo12');
INSERT INTO RPExpenses (FieldName) VALUES ('NonExpenseMemo13');
INSERT INTO RPExpenses (FieldName) VALUES ('NonExpenseMemo14');
INSERT INTO RPExpenses (FieldName) VALUES ('NonExpenseMemo2');
INSERT INTO RPExpenses (FieldName) VALUES ('NonExpenseMemo3');
INSERT INTO RPExpenses (FieldName) VALUES ('NonExpenseMemo4');
INSERT INTO RPExpenses (FieldName) VALUES ('NonExpenseMemo5');
INSERT INTO RPExpenses (FieldName) VALUES ('NonExpenseMemo6');
INSERT INTO RPExpenses (FieldName) VALUES ('NonExpenseMemo7');
INSERT INTO RPExpenses (FieldName) VALUES ('NonExpenseMemo8');
INSERT INTO RPExpenses (FieldName) VALUES ('NonExpenseMemo9');
INSERT INTO RPExpenses (FieldName) VALUES ('OnlineID');
INSERT INTO RPExpenses (FieldName) VALUES ('HistoryDate');
INSERT INTO RPExpenses (FieldName) VALUES ('CurrentDate');
INSERT INTO RPExpenses (FieldName) VALUES ('SyncID');
INSERT INTO RPDefinedFields (FieldName) VALUES ('AccountNumber');
INSERT INTO RPDefinedFields (FieldName) VALUES ('UserDefinedDF1');
INSERT INTO RPDefinedFields (FieldName) VALUES ('UserDefinedDF2');
INSERT INTO RPDefinedFields (FieldName) VALUES ('UserDefinedDF3');
INSERT INTO RPDefinedFields (FieldName) VALUES ('UserDefinedDF4');
INSERT INTO RPDefinedFields (FieldName) VALUES ('UserDefinedDF5');
INSERT INTO RPDefinedFields (FieldName) VALUES ('UserDefinedDF6');
INSERT INTO RPDefinedFields (FieldName) VALUES ('UserDefinedDF7');
INSERT INTO RPDefinedFields (FieldName) VALUES ('UserDefinedDF8');
INSERT INTO RPDefinedFields (FieldName) VALUES ('UserDefinedDF9');
INSERT INTO RPDefinedFields (FieldName) VALUES ('UserDefinedDF10');
INSERT INTO RPDefinedFields (FieldName) VALUES ('UserDefinedDF11');
INSERT INTO RPDefinedFields (FieldName) VALUES ('UserDefinedDF12');
INSERT INTO RPDefinedFields (FieldName) VALUES ('UserDefinedDF13');
INSERT INTO RPDefinedFields (FieldName) VALUES ('UserDefinedDF14');
INSERT INTO RPDefinedFields (FieldName) VALUES ('UserDefinedDF15');
INSERT INTO RPDefinedFields (FieldName) VALUES ('UserDefinedDF16');
INSERT INTO RPDefinedFields (FieldName) VALUES ('UserDefinedDF17');
INSERT INTO RPDefinedFields (FieldName) VALUES ('UserDefinedDF18');
INSERT INTO RPDefinedFields (FieldName) VALUES ('UserDefinedDF19');
INSERT INTO RPDefinedFields (FieldName) VALUES ('UserDefinedDF20');
INSERT INTO RPDefinedFields (FieldName) VALUES ('UserDefinedDF21');
INSERT INTO RPDefinedFields (FieldName) VALUES ('UserDefinedDF22');
INSERT INTO RPDefinedFields (FieldName) VALUES ('UserDefinedDF23');
INSERT INTO RPDefinedFields (FieldName) VALUES ('UserDefinedDF24');
INSERT INTO RPDefinedFields (FieldName) VALUES ('UserDefinedDF25');
INSERT INTO RPDefinedFields (FieldName) VALUES ('UserDefinedDF26');
INSERT INTO RPDefinedFields (FieldName) VALUES ('UserDefinedDF27');
INSERT INTO RPDefinedFields (FieldName) VALUES ('UserDefinedDF28');
INSERT INTO RPDefinedFields (FieldName) VALUES ('UserDefinedDF29');
INSERT INTO RPDefinedFields (FieldName) VALUES ('UserDefinedDF30');
INSERT INTO RPDefinedFields (FieldName) VALUES ('OnlineID');
INSERT INTO RPDefinedFields (FieldName) VALUES ('HistoryDate');
INSERT INTO RPDefinedFields (FieldName) VALUES ('CurrentDate');
INSERT INTO RPDefinedFields (FieldName) VALUES ('SyncID');
