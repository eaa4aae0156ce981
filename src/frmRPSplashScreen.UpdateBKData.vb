Partial Public NotInheritable Class frmRPSplashScreen
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' UpdateBKData brings the local database schema up to the current layout. If the DBChanges
    ''' marker query fails, every upgrade group below runs in order. Each group first probes for one
    ''' column or table and makes its changes only when that probe fails. The DebtPool clean-up at
    ''' the end of the method runs on every call, whether or not the marker is present.
    ''' </summary>
    Private Sub UpdateBKData()

        ' strSQL is reassigned before every statement and never cleared between them. When an
        ' exception leaves the method, it still holds the text of the last statement attempted,
        ' which shows how far an upgrade pass got. Its starting value of "" is never sent to the
        ' database, because every use is preceded by an assignment.
        Dim strSQL As String = ""

        ' strData1 and strData2 are scratch strings shared by several groups. Each group assigns
        ' them before reading them.
        Dim strData1 As String
        ' strData2 is built only inside the quote-doubling loops of the letterhead group. Each
        ' loop starts it at "" and appends one or two characters per source character, so its
        ' final length is the source length plus the number of single quotes in the source.
        Dim strData2 As String

        Dim shoCtr As Short
        ' str1 holds the trimmed IDNUMBER of the row being restored in the email and EstValue
        ' write-backs. In each of those UPDATEs it is bound as the second positional parameter,
        ' after the value.
        Dim str1 As String
        ' str2 holds CompanyInfo.Company_WebSite in the letterhead group. It is first read and
        ' trimmed, then replaced by its quote-doubled form when needed, and finally written into
        ' WebsiteLH.
        Dim str2 As String
        ' strChar is a one-character scratch value. Mid takes it from the field being scanned
        ' while the letterhead values are searched for single quotes.
        Dim strChar As String
        ' strCompanyName and the four strings declared below it hold fields of the first
        ' CompanyInfo row. They are assigned only in the letterhead group, and only when
        ' CompanyInfo has at least one row, so they are always set before they are read.
        Dim strCompanyName As String
        ' i is an Integer and is the counter for every row loop in this method.
        Dim i As Integer

        Dim strName As String
        Dim strAddress As String
        Dim strCityStateZip As String
        Dim strPhone As String

        ' This Open is outside any Try, so a database that cannot be opened raises out of the
        ' method before the marker is checked.
        If m_ConnectionBK.State = ConnectionState.Closed Then m_ConnectionBK.Open()

        ' shoVerifyData is declared without a value, so it starts at 0. Only the line after a
        ' successful marker Fill sets it to 1. The If after the marker Try reads nothing but this
        ' variable when it decides whether the upgrade groups run.
        Dim shoVerifyData As Short

        ' The marker Try has an empty Catch, so whatever makes the DBChanges query fail is
        ' swallowed here. The only trace the failure leaves is shoVerifyData staying at 0.
        Try
            ' The marker is the DBChanges table with an AutoNumber column. When this query
            ' succeeds, every group inside the If below is skipped.
            strSQL = "SELECT AutoNumber FROM DBChanges;"

            ' Both Closed and Broken lead to GetConnectionBK before the connection is used. Or
            ' evaluates both sides, which costs only a second State read.
            If m_ConnectionBK.State = ConnectionState.Closed Or _
            m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
            ' A new adapter is built for each probe. Only whether Fill throws matters for the
            ' probes, not the rows it returns.
            m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionBK)
            ' Clear drops the rows left by the previous query, so the Rows lookups below see only
            ' this query's result.
            m_recSelect.Clear()
            ' Fill loads every DBChanges row, and every check below does the same with its own
            ' column, so each check reads its whole column into memory. No statement in this
            ' method creates DBChanges or writes to it. A database without that table therefore
            ' passes through every group's check on each call, and only the checks stop applied
            ' groups from running again.
            m_daDataAdapter.Fill(m_recSelect)
            ' This is reached only when Fill did not throw, so a DBChanges table that exists but
            ' has no rows still counts as upgraded.
            shoVerifyData = 1
        Catch ex As Exception
        End Try

        ' shoVerifyData is still 0 here whenever the marker query failed for any reason, not only
        ' a missing DBChanges table. A connection or file error also sends the method into the
        ' upgrade groups.
        If shoVerifyData = 0 Then


            ' Every group follows the same rule. The SELECT names a probe column, the provider
            ' rejects the query when that column or its table does not exist, Fill throws, and the
            ' Catch applies the change. Statements inside a Catch have no handler of their own. If
            ' any one of them fails, the whole method ends: earlier statements of that group stay
            ' applied, and no later group runs.
            Try
                ' The block can run on many starts, so each group has to tolerate being reached
                ' again. The check succeeding is what stops an applied group from repeating. A
                ' check whose table does not exist at all also fails, and then the first ALTER in
                ' its Catch fails as well, which ends the method at that group.
                strSQL = "SELECT CreditorID2 FROM Judgment;"

                ' The same Closed-or-Broken guard comes before every statement in this method.
                ' GetConnectionBK retries silently on early failures and then asks the user. On No
                ' it closes the form and ends the application, so any statement here can end the
                ' program instead of returning to the caller.
                If m_ConnectionBK.State = ConnectionState.Closed Or _
                 m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                ' m_ConnectionBK is already open when this runs, and Fill leaves an open
                ' connection open. The checks and the ALTERs therefore share one open connection
                ' for the whole pass.
                m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionBK)
                m_recSelect.Clear()
                ' A missing CreditorID2 is the expected reason for this Fill to throw. Any other
                ' error, such as a locked or unreadable file, also reaches the Catch and starts
                ' the ALTERs, and their own failure then ends the method.
                m_daDataAdapter.Fill(m_recSelect)

            Catch ex As Exception

                ' The probe column CreditorID2 is the first thing this group adds. If a later
                ' statement in the group fails, CreditorID2 is already there, so on the next start
                ' the probe succeeds and the rest of the group is never tried again.
                strSQL = "ALTER TABLE Judgment ADD COLUMN CreditorID2 CHAR (34);"
                If m_ConnectionBK.State = ConnectionState.Closed Or _
                  m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                ' ExecuteNonQuery sends one DDL statement per call, and this method opens no
                ' transaction. Each ALTER that succeeds stays applied even when a later one in the
                ' same group throws.
                m_commandBK.ExecuteNonQuery()

                ' From this point the group touches three tables, Judgment, Creditors and
                ' Payment1, while the single check covers only Judgment.CreditorID2. A failure at
                ' any later statement leaves some changes applied and others missing. Later starts
                ' do not revisit them, because CreditorID2 now exists.
                strSQL = "ALTER TABLE Judgment ADD COLUMN CreditorsIDName2 CHAR (50);"
                If m_ConnectionBK.State = ConnectionState.Closed Or _
                  m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                ' Creditors.Other, at 80 characters, is the only column this group adds to
                ' Creditors. Everything else the group does to Creditors is a DROP.
                strSQL = "ALTER TABLE Creditors ADD COLUMN Other CHAR (80);"
                If m_ConnectionBK.State = ConnectionState.Closed Or _
                m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                ' The four Payment1 columns use Jet CURRENCY. It is a fixed-point type with four
                ' decimal places, so amounts are stored exactly rather than as binary floating
                ' point.
                strSQL = "ALTER TABLE Payment1 ADD COLUMN OwePrincipal2 CURRENCY;"
                If m_ConnectionBK.State = ConnectionState.Closed Or _
                m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE Payment1 ADD COLUMN OweFees2 CURRENCY;"
                If m_ConnectionBK.State = ConnectionState.Closed Or _
                m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE Payment1 ADD COLUMN OweCosts2 CURRENCY;"
                If m_ConnectionBK.State = ConnectionState.Closed Or _
                m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                ' OweTotal2 is the seventh and last ADD of the group. After it the group only
                ' drops columns, so from here on a failure leaves all seven new columns in place.
                strSQL = "ALTER TABLE Payment1 ADD COLUMN OweTotal2 CURRENCY;"
                If m_ConnectionBK.State = ConnectionState.Closed Or _
                m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                ' Each DROP COLUMN needs its column to exist. If Creditors already lacks
                ' WriteCheck or any of the columns dropped below, that DROP throws and the method
                ' ends at that point.
                strSQL = "ALTER TABLE Creditors DROP COLUMN WriteCheck;"
                If m_ConnectionBK.State = ConnectionState.Closed Or _
                m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                ' None of the Creditors columns dropped in this group is read or copied first.
                ' Each successful DROP removes that column's values from every row for good.
                strSQL = "ALTER TABLE Creditors DROP COLUMN Creditor2_Per;"
                If m_ConnectionBK.State = ConnectionState.Closed Or _
                m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE Creditors DROP COLUMN Creditor3_Per;"
                If m_ConnectionBK.State = ConnectionState.Closed Or _
                m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE Creditors DROP COLUMN Creditor4_Per;"
                If m_ConnectionBK.State = ConnectionState.Closed Or _
                m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                ' The numbered creditor columns are dropped in sets by field: phones first, then
                ' SSNs, dates of birth, full addresses and full names. Each set covers 2, 3 and 4
                ' in that order.
                strSQL = "ALTER TABLE Creditors DROP COLUMN C_Creditor2Phone;"
                If m_ConnectionBK.State = ConnectionState.Closed Or _
                m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE Creditors DROP COLUMN C_Creditor3Phone;"
                If m_ConnectionBK.State = ConnectionState.Closed Or _
                m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE Creditors DROP COLUMN C_Creditor4Phone;"
                If m_ConnectionBK.State = ConnectionState.Closed Or _
                m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE Creditors DROP COLUMN C_Creditor2SSN;"
                If m_ConnectionBK.State = ConnectionState.Closed Or _
                m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE Creditors DROP COLUMN C_Creditor3SSN;"
                If m_ConnectionBK.State = ConnectionState.Closed Or _
                m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE Creditors DROP COLUMN C_Creditor4SSN;"
                If m_ConnectionBK.State = ConnectionState.Closed Or _
                m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE Creditors DROP COLUMN C_Creditor2DOB;"
                If m_ConnectionBK.State = ConnectionState.Closed Or _
                m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE Creditors DROP COLUMN C_Creditor3DOB;"
                If m_ConnectionBK.State = ConnectionState.Closed Or _
                m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE Creditors DROP COLUMN C_Creditor4DOB;"
                If m_ConnectionBK.State = ConnectionState.Closed Or _
                m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE Creditors DROP COLUMN C_Creditor2FullAddress;"
                If m_ConnectionBK.State = ConnectionState.Closed Or _
                m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE Creditors DROP COLUMN C_Creditor3FullAddress;"
                If m_ConnectionBK.State = ConnectionState.Closed Or _
                m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE Creditors DROP COLUMN C_Creditor4FullAddress;"
                If m_ConnectionBK.State = ConnectionState.Closed Or _
                m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE Creditors DROP COLUMN C_Creditor2FullName;"
                If m_ConnectionBK.State = ConnectionState.Closed Or _
                m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE Creditors DROP COLUMN C_Creditor3FullName;"
                If m_ConnectionBK.State = ConnectionState.Closed Or _
                m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE Creditors DROP COLUMN C_Creditor4FullName;"
                If m_ConnectionBK.State = ConnectionState.Closed Or _
                m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                ' Creditor1_Per is the 27th and last statement of the group, after 7 adds and 19
                ' other drops. A Creditors table missing only this column gets through everything
                ' else and then ends the method here.
                strSQL = "ALTER TABLE Creditors DROP COLUMN Creditor1_Per;"
                If m_ConnectionBK.State = ConnectionState.Closed Or _
                m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

            End Try


            Try
                ' This group checks for the new FollowUp1 column rather than the old ones. Once
                ' FollowUp1 exists, the two drops below are never tried again, whether or not they
                ' succeeded.
                strSQL = "SELECT FollowUp1 FROM Judgment;"

                If m_ConnectionBK.State = ConnectionState.Closed Or _
                 m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                ' When the check succeeds, the rows it loaded into m_recSelect go unused. The next
                ' group's Clear removes them before its own Fill.
                m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionBK)
                m_recSelect.Clear()
                m_daDataAdapter.Fill(m_recSelect)

            Catch ex As Exception

                ' FollowUp1 and FollowUp2 are new, empty columns. Nothing is copied from
                ' 1stFollowUp or 2ndFollowUp before those are dropped below, so their values are
                ' not kept.
                strSQL = "ALTER TABLE Judgment ADD COLUMN FollowUp1 CHAR (10);"
                If m_ConnectionBK.State = ConnectionState.Closed Or _
                  m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE Judgment ADD COLUMN FollowUp2 CHAR (10);"
                If m_ConnectionBK.State = ConnectionState.Closed Or _
                  m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                ' By this point FollowUp1 and FollowUp2 both exist. If this DROP or the next one
                ' fails, the old and new columns sit side by side, and later starts skip the group
                ' because FollowUp1 is there.
                strSQL = "ALTER TABLE Judgment DROP COLUMN 1stFollowUp;"
                If m_ConnectionBK.State = ConnectionState.Closed Or _
                m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE Judgment DROP COLUMN 2ndFollowUp;"
                If m_ConnectionBK.State = ConnectionState.Closed Or _
                m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

            End Try


            Try
                ' In this group Debtors gains six columns: User9, User10, RecNum, LastResult,
                ' LastDate and DoNotCall.
                strSQL = "SELECT RecNum FROM Debtors;"

                If m_ConnectionBK.State = ConnectionState.Closed Or _
                 m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionBK)
                m_recSelect.Clear()
                ' As with every check, reaching the line after this Fill means the column exists,
                ' and the Catch with its changes is skipped.
                m_daDataAdapter.Fill(m_recSelect)
            Catch ex As Exception

                ' The probe RecNum is the third column added. If User9 and User10 are added but
                ' RecNum fails, the next start fails again here, at the first ADD, because User9
                ' already exists.
                strSQL = "ALTER TABLE Debtors ADD COLUMN User9 CHAR (50);"
                If m_ConnectionBK.State = ConnectionState.Closed Or _
                 m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE Debtors ADD COLUMN User10 CHAR (50);"
                If m_ConnectionBK.State = ConnectionState.Closed Or _
                 m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE Debtors ADD COLUMN RecNum CHAR (15);"
                If m_ConnectionBK.State = ConnectionState.Closed Or _
                 m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                ' LastResult and LastDate are added after RecNum. If either fails, RecNum already
                ' exists, so they are never tried again. LastDate is created here as ten
                ' characters of text and is replaced later in this block by a Date column.
                strSQL = "ALTER TABLE Debtors ADD COLUMN LastResult CHAR (30);"
                If m_ConnectionBK.State = ConnectionState.Closed Or _
                 m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE Debtors ADD COLUMN LastDate CHAR (10);"
                If m_ConnectionBK.State = ConnectionState.Closed Or _
                 m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                ' DoNotCall is one character of text, like Tagged and the various Done markers,
                ' not a YesNo field.
                strSQL = "ALTER TABLE Debtors ADD COLUMN DoNotCall CHAR (1);"
                If m_ConnectionBK.State = ConnectionState.Closed Or _
                 m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

            End Try


            Try
                ' Creditors.Tagged and Debtors.Tagged have separate checks, so each table gets its
                ' flag whatever the state of the other.
                strSQL = "SELECT Tagged FROM Creditors;"

                If m_ConnectionBK.State = ConnectionState.Closed Or _
                 m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionBK)
                m_recSelect.Clear()
                m_daDataAdapter.Fill(m_recSelect)
            Catch ex As Exception

                strSQL = "ALTER TABLE Creditors ADD COLUMN Tagged CHAR (1);"
                If m_ConnectionBK.State = ConnectionState.Closed Or _
                       m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                ' This single ADD is the whole group. If it throws, the method ends, and
                ' Debtors.Tagged and every later group wait for the next start.
                m_commandBK.ExecuteNonQuery()

            End Try


            Try
                strSQL = "SELECT Tagged FROM Debtors;"

                If m_ConnectionBK.State = ConnectionState.Closed Or _
                 m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionBK)
                m_recSelect.Clear()
                m_daDataAdapter.Fill(m_recSelect)
            Catch ex As Exception

                strSQL = "ALTER TABLE Debtors ADD COLUMN Tagged CHAR (1);"
                If m_ConnectionBK.State = ConnectionState.Closed Or _
                       m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                ' User8 is dropped only in the pass that adds Debtors.Tagged, and it must still
                ' exist or this DROP throws.
                strSQL = "ALTER TABLE Debtors DROP COLUMN User8;"
                If m_ConnectionBK.State = ConnectionState.Closed Or _
                       m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

            End Try


            Try
                ' The check reads Judgment, but the adds begin with Creditors, DebtorIndex and
                ' Debtors, and Judgment is the fourth of ten tables. If one of the first three
                ' adds succeeds and a later one fails, the next start fails again at the first
                ' ADD, because that column already exists. Once Judgment has OnlineID, the six
                ' tables after it are not tried again.
                strSQL = "SELECT OnlineID FROM Judgment;"

                If m_ConnectionBK.State = ConnectionState.Closed Or _
                 m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionBK)
                m_recSelect.Clear()
                m_daDataAdapter.Fill(m_recSelect)
            Catch ex As Exception

                ' All ten OnlineID columns are 34 characters. That is the width of CreditorID2, of
                ' MonthlyStatementsTable.OnlineID and of the OnlineID columns in the tables
                ' created further down.
                strSQL = "ALTER TABLE Creditors ADD COLUMN OnlineID CHAR (34);"
                If m_ConnectionBK.State = ConnectionState.Closed Or _
                 m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE DebtorIndex ADD COLUMN OnlineID CHAR (34);"
                If m_ConnectionBK.State = ConnectionState.Closed Or _
                 m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE Debtors ADD COLUMN OnlineID CHAR (34);"
                If m_ConnectionBK.State = ConnectionState.Closed Or _
                 m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                ' Debtors.OnlineID is the third ADD, still ahead of the Judgment column that the
                ' check looks for.
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE Judgment ADD COLUMN OnlineID CHAR (34);"
                If m_ConnectionBK.State = ConnectionState.Closed Or _
                 m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE Payment1 ADD COLUMN OnlineID CHAR (34);"
                If m_ConnectionBK.State = ConnectionState.Closed Or _
                 m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE Payment2 ADD COLUMN OnlineID CHAR (34);"
                If m_ConnectionBK.State = ConnectionState.Closed Or _
                 m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE DebtorExams ADD COLUMN OnlineID CHAR (34);"
                If m_ConnectionBK.State = ConnectionState.Closed Or _
                 m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE DebtorLetters ADD COLUMN OnlineID CHAR (34);"
                If m_ConnectionBK.State = ConnectionState.Closed Or _
                 m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE Garnishments ADD COLUMN OnlineID CHAR (34);"
                If m_ConnectionBK.State = ConnectionState.Closed Or _
                 m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE LetterTable ADD COLUMN OnlineID CHAR (34);"
                If m_ConnectionBK.State = ConnectionState.Closed Or _
                 m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                ' LetterTable is the tenth table. If the group gets this far, every OnlineID ADD
                ' in it has already run.
                m_commandBK.ExecuteNonQuery()

            End Try


            Try
                ' ComputerName is a single 50-character column under its own check. It is either
                ' present or added on the next pass that reaches this group.
                strSQL = "SELECT ComputerName FROM CompanyInfo;"

                If m_ConnectionBK.State = ConnectionState.Closed Or _
                 m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionBK)
                m_recSelect.Clear()
                m_daDataAdapter.Fill(m_recSelect)
            Catch ex As Exception

                strSQL = "ALTER TABLE CompanyInfo ADD COLUMN ComputerName Char(50);"
                If m_ConnectionBK.State = ConnectionState.Closed Or _
                 m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

            End Try


            Try
                ' MonthlyStatementsTable has its own OnlineID check, apart from the ten-table
                ' group above. It gets the column even on a database where that group ran on an
                ' earlier start.
                strSQL = "SELECT OnlineID FROM MonthlyStatementsTable;"

                If m_ConnectionBK.State = ConnectionState.Closed Or _
                 m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionBK)
                m_recSelect.Clear()
                m_daDataAdapter.Fill(m_recSelect)
            Catch ex As Exception

                strSQL = "ALTER TABLE MonthlyStatementsTable ADD COLUMN OnlineID Char(34);"
                If m_ConnectionBK.State = ConnectionState.Closed Or _
                      m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

            End Try


            Try
                ' ProgramSettings lives on the second connection, so both the probe and the ALTER
                ' go through m_Connection2 and m_command2, and GetConnection2 guards that
                ' connection.
                strSQL = "SELECT shoBrisanixBK FROM ProgramSettings;"

                ' The check reuses m_daDataAdapter and m_recSelect even though it reads the second
                ' connection. Only the connection passed to the new adapter differs. If
                ' ProgramSettings is missing entirely, the query also reaches the Catch, and the
                ' ALTER then throws and ends the method.
                If m_Connection2.State = ConnectionState.Closed Or _
                 m_Connection2.State = ConnectionState.Broken Then GetConnection2()
                m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_Connection2)
                m_recSelect.Clear()
                m_daDataAdapter.Fill(m_recSelect)
            Catch ex As Exception

                strSQL = "ALTER TABLE ProgramSettings ADD COLUMN shoBrisanixBK YesNo;"
                If m_Connection2.State = ConnectionState.Closed Or _
                       m_Connection2.State = ConnectionState.Broken Then GetConnection2()
                m_command2.CommandText = strSQL
                m_command2.ExecuteNonQuery()
                ' shoCtr is set to 1 only after the ALTER succeeds. If the ALTER throws, the
                ' method ends before this line is reached.
                shoCtr = 1

            End Try


            Try
                strSQL = "SELECT EmailDone FROM CompanyInfo;"

                If m_ConnectionBK.State = ConnectionState.Closed Or _
                 m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionBK)
                m_recSelect.Clear()
                m_daDataAdapter.Fill(m_recSelect)
            Catch ex As Exception

                ' This group widens CompanyInfo.Company_Email to 75 characters by dropping and
                ' re-adding it. The value has to be read into strData1 before the DROP, because
                ' the re-added column starts empty.
                strSQL = "SELECT Company_Email FROM CompanyInfo;"
                If m_ConnectionBK.State = ConnectionState.Closed Or _
                 m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionBK)
                m_recSelect.Clear()
                ' Clear first removes the check's rows, so m_recSelect now holds only
                ' Company_Email values, one per CompanyInfo row. Only the first row's value is
                ' kept. With several rows, the other values are not carried past the DROP below.
                m_daDataAdapter.Fill(m_recSelect)
                ' Rows(0) needs at least one CompanyInfo row. With an empty table it throws before
                ' the DROP, so nothing in this group is changed and the method ends. A NULL email
                ' comes through ToString as an empty string, so the value written back is ''
                ' rather than NULL.
                strData1 = Trim(m_recSelect.Rows(0).Item("Company_Email").ToString)


                ' Once this DROP succeeds, the first row's email exists only in strData1 until the
                ' UPDATE below writes it back.
                strSQL = "ALTER TABLE CompanyInfo DROP COLUMN Company_Email;"
                If m_ConnectionBK.State = ConnectionState.Closed Or
                 m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()
                ' Thread.Sleep takes milliseconds. Each of these p_shoTimer1 pauses sits between a
                ' schema change and the next statement that uses the changed table.
                Threading.Thread.Sleep(p_shoTimer1)

                ' Between the DROP and this ADD the table has no Company_Email column. A failure
                ' here leaves it without one.
                strSQL = "ALTER TABLE CompanyInfo ADD COLUMN Company_Email Char(75);"
                If m_ConnectionBK.State = ConnectionState.Closed Or
                 m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                ' EmailDone, the check, is added only after Company_Email is back. If re-adding
                ' Company_Email fails, EmailDone is still missing. The next start then reruns the
                ' group, and its first SELECT of the dropped Company_Email throws and ends the
                ' method.
                strSQL = "ALTER TABLE CompanyInfo ADD COLUMN EmailDone Char(1);"
                If m_ConnectionBK.State = ConnectionState.Closed Or
                 m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()
                Threading.Thread.Sleep(p_shoTimer1)

                ' There is no WHERE clause, so every CompanyInfo row receives the email read from
                ' the first row.
                strSQL = "UPDATE CompanyInfo SET Company_Email = ?;"
                If m_ConnectionBK.State = ConnectionState.Closed Or
                 m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                ' Clearing before the add makes the shared command carry exactly one value for the
                ' one placeholder, whatever an earlier statement left on it.
                m_commandBK.Parameters.Clear()
                ' AddWithValue infers a text parameter from the String. An empty strData1 is
                ' stored as '', not NULL.
                m_commandBK.Parameters.AddWithValue("?", Trim(strData1))
                m_commandBK.ExecuteNonQuery()
                m_commandBK.Parameters.Clear()


            End Try

            Try
                ' This group widens Creditors.C_PrimaryEmail and Debtors.D_EMAIL to 75 characters
                ' and keeps their values. Creditors.EmailDone is its check, and Debtors gets no
                ' marker of its own.
                strSQL = "SELECT EmailDone FROM Creditors;"

                If m_ConnectionBK.State = ConnectionState.Closed Or _
                 m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionBK)
                m_recSelect.Clear()
                m_daDataAdapter.Fill(m_recSelect)
            Catch ex As Exception

                ' Both tables are read in full before any DROP, because the re-added
                ' C_PrimaryEmail and D_EMAIL columns start empty and are refilled from these
                ' copies. The copies live in m_recSelectC and m_recSelectD, apart from the
                ' m_recSelect used by the probes.
                strSQL = "SELECT C_PrimaryEmail, IDNUMBER FROM Creditors;"
                If m_ConnectionBK.State = ConnectionState.Closed Or
                 m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_daDataAdapterC = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionBK)
                m_recSelectC.Clear()
                ' This Fill loads every Creditors row, and the loop below sends one UPDATE per
                ' loaded row. For example, a table of 5,000 creditors costs 5,000 separate
                ' statements.
                m_daDataAdapterC.Fill(m_recSelectC)

                strSQL = "SELECT D_EMAIL, IDNUMBER FROM Debtors;"
                If m_ConnectionBK.State = ConnectionState.Closed Or
                 m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_daDataAdapterD = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionBK)
                m_recSelectD.Clear()
                ' Both copies are complete before either DROP. A failure in this read ends the
                ' method before any column has been dropped.
                m_daDataAdapterD.Fill(m_recSelectD)

                ' From this DROP until the write-back loops finish, the old email values exist
                ' only in memory. An exception in between ends the method and loses the values not
                ' yet written. Because EmailDone is added before the loops, the next start finds
                ' it and skips this group.
                strSQL = "ALTER TABLE Creditors DROP COLUMN C_PrimaryEmail;"
                If m_ConnectionBK.State = ConnectionState.Closed Or
                 m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE Debtors DROP COLUMN D_EMAIL;"
                If m_ConnectionBK.State = ConnectionState.Closed Or
                 m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                ' If this second DROP fails, Creditors has already lost C_PrimaryEmail and
                ' EmailDone is not yet added. The next start reruns the group, and its first
                ' SELECT of C_PrimaryEmail throws. The method then ends before the Debtors column
                ' is touched.
                m_commandBK.ExecuteNonQuery()
                Threading.Thread.Sleep(p_shoTimer1)

                ' C_PrimaryEmail comes back empty at 75 characters. The values held in
                ' m_recSelectC are written into it only after EmailDone is in place.
                strSQL = "ALTER TABLE Creditors ADD COLUMN C_PrimaryEmail Char(75);"
                If m_ConnectionBK.State = ConnectionState.Closed Or
                 m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE Debtors ADD COLUMN D_EMAIL Char(75);"
                If m_ConnectionBK.State = ConnectionState.Closed Or
                 m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE Creditors ADD COLUMN EmailDone Char(1);"
                If m_ConnectionBK.State = ConnectionState.Closed Or
                 m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()
                Threading.Thread.Sleep(p_shoTimer1)

                ' Values go back one row at a time, keyed on IDNUMBER. Each update sets every row
                ' with that IDNUMBER, so rows that share one all end with the email of the last
                ' such row read. A row with a NULL IDNUMBER gives str1 = "" and matches no row, so
                ' its email is not restored. NULL emails come back as empty strings.
                If m_recSelectC.Rows.Count > 0 Then
                    ' i is an Integer, so the loop limit Rows.Count - 1 always fits.
                    For i = 0 To m_recSelectC.Rows.Count - 1

                        strData1 = Trim(m_recSelectC.Rows(i).Item("C_PrimaryEmail").ToString)
                        str1 = Trim(m_recSelectC.Rows(i).Item("IDNUMBER").ToString)

                        strSQL = "UPDATE Creditors SET C_PrimaryEmail = ?"
                        strSQL = strSQL & " WHERE IDNUMBER = ?;"
                        If m_ConnectionBK.State = ConnectionState.Closed Or
                        m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                        m_commandBK.CommandText = strSQL
                        m_commandBK.Parameters.Clear()
                        m_commandBK.Parameters.AddWithValue("?", Trim(strData1))
                        ' The OleDb provider binds "?" placeholders by position, not by name. The
                        ' email must therefore be added before IDNUMBER, matching their order in
                        ' the SQL text.
                        m_commandBK.Parameters.AddWithValue("?", str1)
                        ' The row count returned by ExecuteNonQuery is ignored. An IDNUMBER that
                        ' matches no row changes nothing and raises no error.
                        m_commandBK.ExecuteNonQuery()
                        ' Clearing the parameters after each execute keeps the shared m_commandBK
                        ' from carrying values into later statements that have no placeholders.
                        m_commandBK.Parameters.Clear()

                    Next i
                End If

                ' Debtors.D_EMAIL is restored the same way, with the same rules for shared
                ' IDNUMBERs, NULL IDNUMBERs and NULL values.
                If m_recSelectD.Rows.Count > 0 Then
                    ' This loop uses the same Integer counter, so the Debtors row count always fits.
                    For i = 0 To m_recSelectD.Rows.Count - 1

                        ' The Debtors rows are written back in the order Fill returned them, and
                        ' that order decides which value a shared IDNUMBER ends with. When
                        ' m_recSelectD has no rows, the If above skips the loop and nothing is
                        ' sent.
                        strData1 = Trim(m_recSelectD.Rows(i).Item("D_EMAIL").ToString)
                        str1 = Trim(m_recSelectD.Rows(i).Item("IDNUMBER").ToString)

                        strSQL = "UPDATE Debtors SET D_EMAIL = ?"
                        strSQL = strSQL & " WHERE IDNUMBER = ?;"
                        If m_ConnectionBK.State = ConnectionState.Closed Or
                        m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                        m_commandBK.CommandText = strSQL
                        m_commandBK.Parameters.Clear()
                        m_commandBK.Parameters.AddWithValue("?", Trim(strData1))
                        m_commandBK.Parameters.AddWithValue("?", str1)
                        m_commandBK.ExecuteNonQuery()
                        m_commandBK.Parameters.Clear()

                    Next i
                End If

            End Try


            Try
                ' ClientNotes is a single ADD under its own check.
                strSQL = "SELECT ClientNotes FROM Judgment;"

                If m_ConnectionBK.State = ConnectionState.Closed Or _
                 m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionBK)
                m_recSelect.Clear()
                m_daDataAdapter.Fill(m_recSelect)
            Catch ex As Exception

                ' 255 is the largest size of a Jet Text column. Longer text needs Memo, as
                ' Creditors.Notes uses below.
                strSQL = "ALTER TABLE Judgment ADD COLUMN ClientNotes Char(255);"
                If m_ConnectionBK.State = ConnectionState.Closed Or
                 m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

            End Try


            Try
                strSQL = "SELECT Location FROM Creditors;"

                If m_ConnectionBK.State = ConnectionState.Closed Or _
                 m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionBK)
                m_recSelect.Clear()
                m_daDataAdapter.Fill(m_recSelect)
            Catch ex As Exception

                ' Location is the probe for this group. EstValue (Char(13)) and EstValueDone are
                ' also added here, which makes the later EstValueDone group a no-op in the same
                ' pass.
                strSQL = "ALTER TABLE Creditors ADD COLUMN Location Char(30);"
                ' Location is added first and is the check. If any of the 21 adds after it fails,
                ' the group is left partly done, and later starts skip it.
                If m_ConnectionBK.State = ConnectionState.Closed Or _
                  m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE Creditors ADD COLUMN EstValue Char(13);"
                If m_ConnectionBK.State = ConnectionState.Closed Or
             m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE Creditors ADD COLUMN EstValueDone Char(1);"
                If m_ConnectionBK.State = ConnectionState.Closed Or
             m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                ' Adding 1000 makes this pause one second longer than the usual p_shoTimer1.
                Threading.Thread.Sleep(p_shoTimer1 + 1000)

                ' LastContact and NextContact are ten-character text columns, not Date columns, so
                ' any ordering done on them in SQL follows characters rather than dates.
                strSQL = "ALTER TABLE Creditors ADD COLUMN LastContact Char(10);"
                If m_ConnectionBK.State = ConnectionState.Closed Or
             m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE Creditors ADD COLUMN NextContact Char(10);"
                If m_ConnectionBK.State = ConnectionState.Closed Or
             m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()


                ' DebtType is 25 characters, Website 75, WorkAddress 60, State 21 and Source 40.
                ' All are text columns added one statement at a time.
                strSQL = "ALTER TABLE Creditors ADD COLUMN DebtType Char(25);"
                If m_ConnectionBK.State = ConnectionState.Closed Or
             m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()


                strSQL = "ALTER TABLE Creditors ADD COLUMN Website Char(75);"
                If m_ConnectionBK.State = ConnectionState.Closed Or
             m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()


                strSQL = "ALTER TABLE Creditors ADD COLUMN WorkAddress Char(60);"
                If m_ConnectionBK.State = ConnectionState.Closed Or
             m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()


                strSQL = "ALTER TABLE Creditors ADD COLUMN State Char(21);"
                If m_ConnectionBK.State = ConnectionState.Closed Or
             m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()


                strSQL = "ALTER TABLE Creditors ADD COLUMN Source Char(40);"
                If m_ConnectionBK.State = ConnectionState.Closed Or
             m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                ' RecoveryFee is five characters of text, not a numeric type.
                strSQL = "ALTER TABLE Creditors ADD COLUMN RecoveryFee Char(5);"
                If m_ConnectionBK.State = ConnectionState.Closed Or
             m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()


                strSQL = "ALTER TABLE Creditors ADD COLUMN Notes Memo;"
                If m_ConnectionBK.State = ConnectionState.Closed Or
             m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()


                ' AltEmail starts at 75 characters, the width the email group above gives
                ' C_PrimaryEmail and D_EMAIL.
                strSQL = "ALTER TABLE Creditors ADD COLUMN AltEmail Char(75);"
                If m_ConnectionBK.State = ConnectionState.Closed Or
             m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()


                ' Desc1 to Desc4 are four 50-character columns added one at a time. The Done1 to
                ' Done4 columns below use the same numbering.
                strSQL = "ALTER TABLE Creditors ADD COLUMN Desc1 Char(50);"
                If m_ConnectionBK.State = ConnectionState.Closed Or
             m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()


                strSQL = "ALTER TABLE Creditors ADD COLUMN Desc2 Char(50);"
                If m_ConnectionBK.State = ConnectionState.Closed Or
             m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()


                strSQL = "ALTER TABLE Creditors ADD COLUMN Desc3 Char(50);"
                If m_ConnectionBK.State = ConnectionState.Closed Or
             m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()


                strSQL = "ALTER TABLE Creditors ADD COLUMN Desc4 Char(50);"
                If m_ConnectionBK.State = ConnectionState.Closed Or
             m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()


                ' Done1 to Done4 and IsLead are Jet YesNo fields and start as No on existing rows.
                strSQL = "ALTER TABLE Creditors ADD COLUMN Done1 YesNo;"
                If m_ConnectionBK.State = ConnectionState.Closed Or
             m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()


                strSQL = "ALTER TABLE Creditors ADD COLUMN Done2 YesNo;"
                If m_ConnectionBK.State = ConnectionState.Closed Or
             m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()


                strSQL = "ALTER TABLE Creditors ADD COLUMN Done3 YesNo;"
                If m_ConnectionBK.State = ConnectionState.Closed Or
             m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()


                strSQL = "ALTER TABLE Creditors ADD COLUMN Done4 YesNo;"
                If m_ConnectionBK.State = ConnectionState.Closed Or
             m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                ' IsLead is the 22nd and last ADD of the group. Only once it succeeds is every
                ' column of the group present.
                strSQL = "ALTER TABLE Creditors ADD COLUMN IsLead YesNo;"
                If m_ConnectionBK.State = ConnectionState.Closed Or
             m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

            End Try


            Try
                strSQL = "SELECT GarnOther1 FROM Garnishments;"

                If m_ConnectionBK.State = ConnectionState.Closed Or _
                 m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionBK)
                m_recSelect.Clear()
                m_daDataAdapter.Fill(m_recSelect)
            Catch ex As Exception

                ' GarnOther1 to GarnOther8 are eight 120-character columns. GarnOther1 is added
                ' first and is the check, so if the group fails partway, the rest stay missing on
                ' every later start.
                strSQL = "ALTER TABLE Garnishments ADD COLUMN GarnOther1 Char(120);"
                If m_ConnectionBK.State = ConnectionState.Closed Or _
                  m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE Garnishments ADD COLUMN GarnOther2 Char(120);"
                If m_ConnectionBK.State = ConnectionState.Closed Or _
                  m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE Garnishments ADD COLUMN GarnOther3 Char(120);"
                If m_ConnectionBK.State = ConnectionState.Closed Or _
                  m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE Garnishments ADD COLUMN GarnOther4 Char(120);"
                If m_ConnectionBK.State = ConnectionState.Closed Or _
                  m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE Garnishments ADD COLUMN GarnOther5 Char(120);"
                If m_ConnectionBK.State = ConnectionState.Closed Or _
                  m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE Garnishments ADD COLUMN GarnOther6 Char(120);"
                If m_ConnectionBK.State = ConnectionState.Closed Or _
                  m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE Garnishments ADD COLUMN GarnOther7 Char(120);"
                If m_ConnectionBK.State = ConnectionState.Closed Or _
                  m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE Garnishments ADD COLUMN GarnOther8 Char(120);"
                If m_ConnectionBK.State = ConnectionState.Closed Or _
                  m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

            End Try


            Try
                strSQL = "SELECT CoNameLH FROM CompanyInfo;"

                If m_ConnectionBK.State = ConnectionState.Closed Or _
                 m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionBK)
                m_recSelect.Clear()
                m_daDataAdapter.Fill(m_recSelect)
            Catch ex As Exception

                ' CoNameLH is the first of the six letterhead columns and the check. The read and
                ' UPDATE below run only in the pass that adds it.
                strSQL = "ALTER TABLE CompanyInfo ADD COLUMN CoNameLH Char(50);"
                If m_ConnectionBK.State = ConnectionState.Closed Or
              m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE CompanyInfo ADD COLUMN ContactLH Char(50);"
                If m_ConnectionBK.State = ConnectionState.Closed Or
              m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE CompanyInfo ADD COLUMN Address1LH Char(60);"
                If m_ConnectionBK.State = ConnectionState.Closed Or
              m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE CompanyInfo ADD COLUMN Address2LH Char(50);"
                If m_ConnectionBK.State = ConnectionState.Closed Or
              m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE CompanyInfo ADD COLUMN PhoneLH Char(25);"
                If m_ConnectionBK.State = ConnectionState.Closed Or
              m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE CompanyInfo ADD COLUMN WebsiteLH Char(75);"
                If m_ConnectionBK.State = ConnectionState.Closed Or
              m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                Threading.Thread.Sleep(p_shoTimer1)

                ' The six letterhead columns must exist before this read and the UPDATE below,
                ' which fill them from the current company fields.
                strSQL = "SELECT CompanyInfo.* FROM CompanyInfo;"
                If m_ConnectionBK.State = ConnectionState.Closed Or
              m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionBK)
                m_recSelect.Clear()
                ' This Fill loads every column of every CompanyInfo row, although only Rows(0) is
                ' used.
                m_daDataAdapter.Fill(m_recSelect)

                ' With an empty CompanyInfo, the six letterhead columns stay added but empty, and
                ' the group still counts as done because CoNameLH now exists.
                If m_recSelect.Rows.Count > 0 Then

                    ' Item by name throws if any of these six source columns is missing. That ends
                    ' the method with the letterhead columns already added and unfilled, and the
                    ' next start skips the group because CoNameLH exists.
                    strCompanyName = Trim(m_recSelect.Rows(0).Item("Company_Name").ToString)
                    ' The six fields map to the letterhead as follows: Company_Name to CoNameLH,
                    ' Company_Contact to ContactLH, Company_Address1 to Address1LH,
                    ' Company_Address2 to Address2LH, Company_Phone1 to PhoneLH and
                    ' Company_WebSite to WebsiteLH. A NULL field reads as "" through ToString.
                    strName = Trim(m_recSelect.Rows(0).Item("Company_Contact").ToString)
                    strAddress = Trim(m_recSelect.Rows(0).Item("Company_Address1").ToString)
                    strCityStateZip = Trim(m_recSelect.Rows(0).Item("Company_Address2").ToString)
                    strPhone = Trim(m_recSelect.Rows(0).Item("Company_Phone1").ToString)
                    str2 = Trim(m_recSelect.Rows(0).Item("Company_WebSite").ToString)


                    ' These values go into the UPDATE below as quoted literals, where a single
                    ' quote inside a literal must be written twice. For example, ab'c (4
                    ' characters) becomes ab''c (5 characters). A value with no quote skips the
                    ' loop and is used unchanged.
                    strData1 = strCompanyName
                    If InStr(strData1, "'") > 0 Then
                        strData2 = ""

                        ' Mid and InStr count from 1, so the loop runs from 1 to Len and copies
                        ' each character once, adding one extra quote before each quote.
                        For i = 1 To Len(strData1)
                            strChar = Mid(strData1, i, 1)
                            If strChar = "'" Then
                                strData2 = strData2 & "'"
                            End If
                            strData2 = strData2 & strChar
                        Next i

                        strCompanyName = strData2

                    End If


                    strData1 = strName
                    If InStr(strData1, "'") > 0 Then
                        ' strData2 is reset to "" inside each If, so no characters from the
                        ' previous field's copy carry into this one.
                        strData2 = ""

                        For i = 1 To Len(strData1)
                            strChar = Mid(strData1, i, 1)
                            If strChar = "'" Then
                                strData2 = strData2 & "'"
                            End If
                            strData2 = strData2 & strChar
                        Next i

                        strName = strData2

                    End If


                    ' A value grows by one character for each quote it holds. For example, x'y'z
                    ' (5 characters) becomes x''y''z (7 characters).
                    strData1 = strAddress
                    If InStr(strData1, "'") > 0 Then
                        strData2 = ""

                        For i = 1 To Len(strData1)
                            strChar = Mid(strData1, i, 1)
                            If strChar = "'" Then
                                strData2 = strData2 & "'"
                            End If
                            strData2 = strData2 & strChar
                        Next i

                        strAddress = strData2

                    End If

                    ' Len(strData1) is evaluated once when the For starts, and strData1 does not
                    ' change inside the loop. Every character is therefore visited exactly once.
                    strData1 = strCityStateZip
                    If InStr(strData1, "'") > 0 Then
                        strData2 = ""

                        For i = 1 To Len(strData1)
                            strChar = Mid(strData1, i, 1)
                            If strChar = "'" Then
                                strData2 = strData2 & "'"
                            End If
                            strData2 = strData2 & strChar
                        Next i

                        strCityStateZip = strData2

                    End If

                    ' An empty field skips the If, because InStr finds no quote in "" and returns
                    ' 0. The UPDATE then writes '' for it.
                    strData1 = strPhone
                    If InStr(strData1, "'") > 0 Then
                        strData2 = ""

                        For i = 1 To Len(strData1)
                            strChar = Mid(strData1, i, 1)
                            If strChar = "'" Then
                                strData2 = strData2 & "'"
                            End If
                            strData2 = strData2 & strChar
                        Next i

                        strPhone = strData2

                    End If


                    ' str2 goes through the same doubling as the other five fields and then goes
                    ' into WebsiteLH.
                    strData1 = str2
                    If InStr(strData1, "'") > 0 Then
                        strData2 = ""

                        For i = 1 To Len(strData1)
                            strChar = Mid(strData1, i, 1)
                            If strChar = "'" Then
                                strData2 = strData2 & "'"
                            End If
                            strData2 = strData2 & strChar
                        Next i

                        str2 = strData2

                    End If


                    ' There is no WHERE clause, so every CompanyInfo row gets the letterhead
                    ' values taken from the first row.
                    strSQL = "UPDATE CompanyInfo SET"
                    ' Each value is wrapped in single quotes here. With its quotes already
                    ' doubled, a value such as it's appears in the statement as 'it''s', and the
                    ' column stores it's.
                    strSQL = strSQL & " CoNameLH = '" & strCompanyName & "'"
                    strSQL = strSQL & ", ContactLH = '" & strName & "'"
                    strSQL = strSQL & ", Address1LH = '" & strAddress & "'"
                    strSQL = strSQL & ", Address2LH = '" & strCityStateZip & "'"
                    strSQL = strSQL & ", PhoneLH = '" & strPhone & "'"
                    strSQL = strSQL & ", WebsiteLH = '" & str2 & "';"

                    If m_ConnectionBK.State = ConnectionState.Closed Or
                 m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                    m_commandBK.CommandText = strSQL
                    ' The six letterhead columns are set in one statement rather than six. That
                    ' statement runs only when CompanyInfo has rows.
                    m_commandBK.ExecuteNonQuery()

                End If
            End Try


            Try
                strSQL = "SELECT CourtAddress FROM Judgment;"

                If m_ConnectionBK.State = ConnectionState.Closed Or _
                 m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionBK)
                m_recSelect.Clear()
                m_daDataAdapter.Fill(m_recSelect)
            Catch ex As Exception

                ' CourtAddress is added at 60 characters on Judgment and LetterTable. The
                ' CourtAddressDone group later rebuilds the Judgment column at 80.
                strSQL = "ALTER TABLE Judgment ADD COLUMN CourtAddress Char(60);"
                If m_ConnectionBK.State = ConnectionState.Closed Or
                m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                ' LetterTable.CourtAddress stays at 60 characters. Only the Judgment column is
                ' rebuilt wider, later in this block.
                strSQL = "ALTER TABLE LetterTable ADD COLUMN CourtAddress Char(60);"
                If m_ConnectionBK.State = ConnectionState.Closed Or
                    m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

            End Try


            Try
                strSQL = "SELECT cboC1 FROM PreferencesCollections;"

                If m_ConnectionBK.State = ConnectionState.Closed Or _
                 m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionBK)
                m_recSelect.Clear()
                m_daDataAdapter.Fill(m_recSelect)
            Catch ex As Exception

                ' All twelve Button columns are dropped before the cbo columns are added, and
                ' nothing is copied across, so the old settings do not carry into cboC1 to cboC12.
                ' Every Button column must still exist, or its DROP throws and ends the method.
                strSQL = "ALTER TABLE PreferencesCollections DROP COLUMN Button1_C;"
                If m_ConnectionBK.State = ConnectionState.Closed Or
                 m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE PreferencesCollections DROP COLUMN Button2_C;"
                If m_ConnectionBK.State = ConnectionState.Closed Or
                 m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE PreferencesCollections DROP COLUMN Button3_C;"
                If m_ConnectionBK.State = ConnectionState.Closed Or
                 m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE PreferencesCollections DROP COLUMN Button4_C;"
                If m_ConnectionBK.State = ConnectionState.Closed Or
                 m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE PreferencesCollections DROP COLUMN Button5_C;"
                If m_ConnectionBK.State = ConnectionState.Closed Or
                 m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE PreferencesCollections DROP COLUMN Button6_C;"
                If m_ConnectionBK.State = ConnectionState.Closed Or
                 m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE PreferencesCollections DROP COLUMN Button7_C;"
                If m_ConnectionBK.State = ConnectionState.Closed Or
                 m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE PreferencesCollections DROP COLUMN Button8_C;"
                If m_ConnectionBK.State = ConnectionState.Closed Or
                 m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE PreferencesCollections DROP COLUMN Button9_C;"
                If m_ConnectionBK.State = ConnectionState.Closed Or
                 m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE PreferencesCollections DROP COLUMN Button10_C;"
                If m_ConnectionBK.State = ConnectionState.Closed Or
                 m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE PreferencesCollections DROP COLUMN Button11_C;"
                If m_ConnectionBK.State = ConnectionState.Closed Or
                 m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE PreferencesCollections DROP COLUMN Button12_C;"
                If m_ConnectionBK.State = ConnectionState.Closed Or
                 m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                ' After the twelfth DROP, PreferencesCollections has neither Button nor cbo
                ' columns. If adding cboC1 then fails, the next start reruns the group, and DROP
                ' Button1_C throws because that column is already gone.
                m_commandBK.ExecuteNonQuery()

                ' cboC1, the check, is the first of the twelve adds. If a later add fails, the
                ' columns after it stay missing and are not added on any later start.
                strSQL = "ALTER TABLE PreferencesCollections ADD COLUMN cboC1 Char(75);"
                If m_ConnectionBK.State = ConnectionState.Closed Or
             m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE PreferencesCollections ADD COLUMN cboC2 Char(75);"
                If m_ConnectionBK.State = ConnectionState.Closed Or
             m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE PreferencesCollections ADD COLUMN cboC3 Char(75);"
                If m_ConnectionBK.State = ConnectionState.Closed Or
             m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE PreferencesCollections ADD COLUMN cboC4 Char(75);"
                If m_ConnectionBK.State = ConnectionState.Closed Or
             m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE PreferencesCollections ADD COLUMN cboC5 Char(75);"
                If m_ConnectionBK.State = ConnectionState.Closed Or
             m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE PreferencesCollections ADD COLUMN cboC6 Char(75);"
                If m_ConnectionBK.State = ConnectionState.Closed Or
             m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE PreferencesCollections ADD COLUMN cboC7 Char(75);"
                If m_ConnectionBK.State = ConnectionState.Closed Or
             m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE PreferencesCollections ADD COLUMN cboC8 Char(75);"
                If m_ConnectionBK.State = ConnectionState.Closed Or
             m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE PreferencesCollections ADD COLUMN cboC9 Char(75);"
                If m_ConnectionBK.State = ConnectionState.Closed Or
             m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE PreferencesCollections ADD COLUMN cboC10 Char(75);"
                If m_ConnectionBK.State = ConnectionState.Closed Or
             m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE PreferencesCollections ADD COLUMN cboC11 Char(75);"
                If m_ConnectionBK.State = ConnectionState.Closed Or
             m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE PreferencesCollections ADD COLUMN cboC12 Char(75);"
                If m_ConnectionBK.State = ConnectionState.Closed Or
             m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

            End Try


            Try
                strSQL = "SELECT cboJ1 FROM PreferencesJudgments;"

                If m_ConnectionBK.State = ConnectionState.Closed Or _
                 m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionBK)
                m_recSelect.Clear()
                m_daDataAdapter.Fill(m_recSelect)
            Catch ex As Exception

                ' PreferencesJudgments goes through the same swap of Button1_J–Button12_J for
                ' cboJ1–cboJ12. No values are carried, and each DROP needs its column present.
                strSQL = "ALTER TABLE PreferencesJudgments DROP COLUMN Button1_J;"
                If m_ConnectionBK.State = ConnectionState.Closed Or
                 m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE PreferencesJudgments DROP COLUMN Button2_J;"
                If m_ConnectionBK.State = ConnectionState.Closed Or
                 m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE PreferencesJudgments DROP COLUMN Button3_J;"
                If m_ConnectionBK.State = ConnectionState.Closed Or
                 m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE PreferencesJudgments DROP COLUMN Button4_J;"
                If m_ConnectionBK.State = ConnectionState.Closed Or
                 m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE PreferencesJudgments DROP COLUMN Button5_J;"
                If m_ConnectionBK.State = ConnectionState.Closed Or
                 m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE PreferencesJudgments DROP COLUMN Button6_J;"
                If m_ConnectionBK.State = ConnectionState.Closed Or
                 m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE PreferencesJudgments DROP COLUMN Button7_J;"
                If m_ConnectionBK.State = ConnectionState.Closed Or
                 m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE PreferencesJudgments DROP COLUMN Button8_J;"
                If m_ConnectionBK.State = ConnectionState.Closed Or
                 m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE PreferencesJudgments DROP COLUMN Button9_J;"
                If m_ConnectionBK.State = ConnectionState.Closed Or
                 m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE PreferencesJudgments DROP COLUMN Button10_J;"
                If m_ConnectionBK.State = ConnectionState.Closed Or
                 m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE PreferencesJudgments DROP COLUMN Button11_J;"
                If m_ConnectionBK.State = ConnectionState.Closed Or
                 m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE PreferencesJudgments DROP COLUMN Button12_J;"
                If m_ConnectionBK.State = ConnectionState.Closed Or
                 m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                ' The same gap exists here. Once Button12_J is gone, if adding cboJ1 fails, every
                ' later start stops at DROP Button1_J.
                m_commandBK.ExecuteNonQuery()

                ' cboJ1 is both the check and the first ADD. If one of cboJ2 to cboJ12 fails, it
                ' is not retried.
                strSQL = "ALTER TABLE PreferencesJudgments ADD COLUMN cboJ1 Char(75);"
                If m_ConnectionBK.State = ConnectionState.Closed Or
             m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE PreferencesJudgments ADD COLUMN cboJ2 Char(75);"
                If m_ConnectionBK.State = ConnectionState.Closed Or
             m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE PreferencesJudgments ADD COLUMN cboJ3 Char(75);"
                If m_ConnectionBK.State = ConnectionState.Closed Or
             m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE PreferencesJudgments ADD COLUMN cboJ4 Char(75);"
                If m_ConnectionBK.State = ConnectionState.Closed Or
             m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE PreferencesJudgments ADD COLUMN cboJ5 Char(75);"
                If m_ConnectionBK.State = ConnectionState.Closed Or
             m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE PreferencesJudgments ADD COLUMN cboJ6 Char(75);"
                If m_ConnectionBK.State = ConnectionState.Closed Or
             m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE PreferencesJudgments ADD COLUMN cboJ7 Char(75);"
                If m_ConnectionBK.State = ConnectionState.Closed Or
             m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE PreferencesJudgments ADD COLUMN cboJ8 Char(75);"
                If m_ConnectionBK.State = ConnectionState.Closed Or
             m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE PreferencesJudgments ADD COLUMN cboJ9 Char(75);"
                If m_ConnectionBK.State = ConnectionState.Closed Or
             m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE PreferencesJudgments ADD COLUMN cboJ10 Char(75);"
                If m_ConnectionBK.State = ConnectionState.Closed Or
             m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE PreferencesJudgments ADD COLUMN cboJ11 Char(75);"
                If m_ConnectionBK.State = ConnectionState.Closed Or
             m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE PreferencesJudgments ADD COLUMN cboJ12 Char(75);"
                If m_ConnectionBK.State = ConnectionState.Closed Or
             m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

            End Try


            Try
                strSQL = "SELECT cboS2 FROM PreferencesSolicitations;"

                If m_ConnectionBK.State = ConnectionState.Closed Or _
                 m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionBK)
                m_recSelect.Clear()
                m_daDataAdapter.Fill(m_recSelect)
            Catch ex As Exception

                ' PreferencesSolicitations runs from 2 to 11 only. There is no Button1_S drop and
                ' no cboS1 add, and the probe is cboS2.
                strSQL = "ALTER TABLE PreferencesSolicitations DROP COLUMN Button2_S;"
                If m_ConnectionBK.State = ConnectionState.Closed Or
                   m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE PreferencesSolicitations DROP COLUMN Button3_S;"
                If m_ConnectionBK.State = ConnectionState.Closed Or
                   m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE PreferencesSolicitations DROP COLUMN Button4_S;"
                If m_ConnectionBK.State = ConnectionState.Closed Or
                   m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE PreferencesSolicitations DROP COLUMN Button5_S;"
                If m_ConnectionBK.State = ConnectionState.Closed Or
                   m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE PreferencesSolicitations DROP COLUMN Button6_S;"
                If m_ConnectionBK.State = ConnectionState.Closed Or
                   m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE PreferencesSolicitations DROP COLUMN Button7_S;"
                If m_ConnectionBK.State = ConnectionState.Closed Or
                   m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE PreferencesSolicitations DROP COLUMN Button8_S;"
                If m_ConnectionBK.State = ConnectionState.Closed Or
                   m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE PreferencesSolicitations DROP COLUMN Button9_S;"
                If m_ConnectionBK.State = ConnectionState.Closed Or
                   m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE PreferencesSolicitations DROP COLUMN Button10_S;"
                If m_ConnectionBK.State = ConnectionState.Closed Or
                   m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE PreferencesSolicitations DROP COLUMN Button11_S;"
                If m_ConnectionBK.State = ConnectionState.Closed Or
                   m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                ' Ten columns, Button2_S to Button11_S, are dropped before any cboS column exists.
                m_commandBK.ExecuteNonQuery()

                ' cboS2, the check, is added first, then cboS3 to cboS11. Ten new columns replace
                ' the ten that were dropped.
                strSQL = "ALTER TABLE PreferencesSolicitations ADD COLUMN cboS2 Char(75);"
                If m_ConnectionBK.State = ConnectionState.Closed Or
             m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE PreferencesSolicitations ADD COLUMN cboS3 Char(75);"
                If m_ConnectionBK.State = ConnectionState.Closed Or
             m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE PreferencesSolicitations ADD COLUMN cboS4 Char(75);"
                If m_ConnectionBK.State = ConnectionState.Closed Or
             m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE PreferencesSolicitations ADD COLUMN cboS5 Char(75);"
                If m_ConnectionBK.State = ConnectionState.Closed Or
             m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE PreferencesSolicitations ADD COLUMN cboS6 Char(75);"
                If m_ConnectionBK.State = ConnectionState.Closed Or
             m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE PreferencesSolicitations ADD COLUMN cboS7 Char(75);"
                If m_ConnectionBK.State = ConnectionState.Closed Or
             m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE PreferencesSolicitations ADD COLUMN cboS8 Char(75);"
                If m_ConnectionBK.State = ConnectionState.Closed Or
             m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE PreferencesSolicitations ADD COLUMN cboS9 Char(75);"
                If m_ConnectionBK.State = ConnectionState.Closed Or
             m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE PreferencesSolicitations ADD COLUMN cboS10 Char(75);"
                If m_ConnectionBK.State = ConnectionState.Closed Or
             m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE PreferencesSolicitations ADD COLUMN cboS11 Char(75);"
                If m_ConnectionBK.State = ConnectionState.Closed Or
             m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

            End Try


            Try
                strSQL = "SELECT cboPayAsYouGo FROM PreferencesOther;"

                If m_ConnectionBK.State = ConnectionState.Closed Or _
                 m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionBK)
                m_recSelect.Clear()
                m_daDataAdapter.Fill(m_recSelect)
            Catch ex As Exception

                ' cboPayAsYouGo is the check and the first of six 60-character columns added to
                ' PreferencesOther. A failure after it leaves the other five missing for good.
                strSQL = "ALTER TABLE PreferencesOther ADD COLUMN cboPayAsYouGo Char(60);"
                If m_ConnectionBK.State = ConnectionState.Closed Or _
                m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE PreferencesOther ADD COLUMN cboJCMonthlyStatement Char(60);"
                If m_ConnectionBK.State = ConnectionState.Closed Or _
                m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE PreferencesOther ADD COLUMN cboJCStatementOfAccount Char(60);"
                If m_ConnectionBK.State = ConnectionState.Closed Or _
                m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE PreferencesOther ADD COLUMN cboJCStatusReport Char(60);"
                If m_ConnectionBK.State = ConnectionState.Closed Or _
                m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE PreferencesOther ADD COLUMN cboJCPayments Char(60);"
                If m_ConnectionBK.State = ConnectionState.Closed Or _
                m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE PreferencesOther ADD COLUMN cboJDStatementOfAccount Char(60);"
                If m_ConnectionBK.State = ConnectionState.Closed Or _
                m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

            End Try


            Try
                strSQL = "SELECT UpdateDone FROM LetterTable;"

                If m_ConnectionBK.State = ConnectionState.Closed Or _
                 m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionBK)
                m_recSelect.Clear()
                m_daDataAdapter.Fill(m_recSelect)
            Catch ex As Exception

                ' UpdateDone is a single one-character column under its own check.
                strSQL = "ALTER TABLE LetterTable ADD COLUMN UpdateDone Char(1);"
                If m_ConnectionBK.State = ConnectionState.Closed Or
             m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

            End Try


            Try
                ' This group runs only when EstValueDone is missing. On a database where the
                ' Location group has just run in this pass, EstValueDone already exists and the
                ' group is skipped. Otherwise it adds the flag and rebuilds EstValue as Char(13),
                ' keeping the stored values.
                strSQL = "SELECT EstValueDone FROM Creditors;"

                If m_ConnectionBK.State = ConnectionState.Closed Or _
                m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionBK)
                m_recSelect.Clear()
                ' When EstValueDone exists, m_recSelect holds only that flag's values, and nothing
                ' else in this group runs.
                m_daDataAdapter.Fill(m_recSelect)
            Catch ex As Exception

                strSQL = "ALTER TABLE Creditors ADD COLUMN EstValueDone Char(1);"
                If m_ConnectionBK.State = ConnectionState.Closed Or
             m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                ' EstValueDone is added before EstValue is read, so after this line the group
                ' never runs again, even if a later step fails. The read, rebuild and write-back
                ' happen only in this pass.
                m_commandBK.ExecuteNonQuery()

                ' EstValue is read together with IDNUMBER before the DROP, because the re-added
                ' column starts empty.
                strSQL = "SELECT EstValue, IDNUMBER FROM Creditors;"
                If m_ConnectionBK.State = ConnectionState.Closed Or
                m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_daDataAdapterC = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionBK)
                m_recSelectC.Clear()
                ' If Creditors has no EstValue column, this Fill throws with EstValueDone already
                ' added, and the method ends.
                m_daDataAdapterC.Fill(m_recSelectC)

                ' After this DROP, the EstValue values exist only in m_recSelectC until the loop
                ' below writes them back.
                strSQL = "ALTER TABLE Creditors DROP COLUMN EstValue;"
                If m_ConnectionBK.State = ConnectionState.Closed Or
                m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE Creditors ADD COLUMN EstValue Char(13);"
                If m_ConnectionBK.State = ConnectionState.Closed Or
                m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()


                ' The write-back is keyed on IDNUMBER, as for the email columns. Rows that share
                ' an IDNUMBER end with the last row's value, rows with a NULL IDNUMBER lose their
                ' value, and NULL EstValue comes back as ''.
                If m_recSelectC.Rows.Count > 0 Then

                    ' i is an Integer, so the Creditors row count always fits the loop limit.
                    For i = 0 To m_recSelectC.Rows.Count - 1

                        strData1 = Trim(m_recSelectC.Rows(i).Item("EstValue").ToString)
                        str1 = Trim(m_recSelectC.Rows(i).Item("IDNUMBER").ToString)

                        strSQL = "UPDATE Creditors SET EstValue = ?"
                        strSQL = strSQL & " WHERE IDNUMBER = ?;"
                        If m_ConnectionBK.State = ConnectionState.Closed Or
                        m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                        m_commandBK.CommandText = strSQL
                        m_commandBK.Parameters.Clear()
                        m_commandBK.Parameters.AddWithValue("?", Trim(strData1))
                        m_commandBK.Parameters.AddWithValue("?", str1)
                        ' Each restored value is trimmed, so spaces around it are not written
                        ' back. For example, ' 1500 ' (6 characters) returns as '1500' (4
                        ' characters).
                        m_commandBK.ExecuteNonQuery()
                        m_commandBK.Parameters.Clear()

                    Next i

                End If

            End Try


            Try
                strSQL = "SELECT CourtUpperCase FROM Judgment;"

                If m_ConnectionBK.State = ConnectionState.Closed Or _
                    m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionBK)
                m_recSelect.Clear()
                m_daDataAdapter.Fill(m_recSelect)
            Catch ex As Exception

                ' StateUpperCase has the same 21-character width as Creditors.State and
                ' LetterTable.CourtState.
                strSQL = "ALTER TABLE Judgment ADD COLUMN CourtUpperCase Char(50);"
                If m_ConnectionBK.State = ConnectionState.Closed Or
             m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                ' StateUpperCase is added after CourtUpperCase, the check. If this ADD fails,
                ' StateUpperCase stays missing for good.
                strSQL = "ALTER TABLE Judgment ADD COLUMN StateUpperCase Char(21);"
                If m_ConnectionBK.State = ConnectionState.Closed Or
             m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

            End Try


            Try
                strSQL = "SELECT BankPhone FROM Debtors;"

                If m_ConnectionBK.State = ConnectionState.Closed Or _
                    m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionBK)
                m_recSelect.Clear()
                m_daDataAdapter.Fill(m_recSelect)
            Catch ex As Exception
                ' BankPhone is a single 17-character column under its own check.
                strSQL = "ALTER TABLE Debtors ADD COLUMN BankPhone Char(17);"
                If m_ConnectionBK.State = ConnectionState.Closed Or
             m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

            End Try


            Try
                strSQL = "SELECT ListName FROM Courts_Sheriffs;"

                If m_ConnectionBK.State = ConnectionState.Closed Or _
                    m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionBK)
                m_recSelect.Clear()
                m_daDataAdapter.Fill(m_recSelect)
            Catch ex As Exception
                ' ListName is added to Courts_Sheriffs at 30 characters. The Garnishees table
                ' created below has its own ListName at 60.
                strSQL = "ALTER TABLE Courts_Sheriffs ADD COLUMN ListName Char(30);"
                If m_ConnectionBK.State = ConnectionState.Closed Or
             m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()
            End Try


            Try
                strSQL = "SELECT LastDateDone FROM Debtors;"

                If m_ConnectionBK.State = ConnectionState.Closed Or _
                 m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionBK)
                m_recSelect.Clear()
                m_daDataAdapter.Fill(m_recSelect)

            Catch ex As Exception

                ' LastDate is dropped and re-added as a Date column without being read first, so
                ' every debtor's existing LastDate is lost. LastDateDone, added in between, is the
                ' probe for this change.
                strSQL = "ALTER TABLE Debtors DROP COLUMN LastDate;"
                If m_ConnectionBK.State = ConnectionState.Closed Or
           m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                ' LastDate is dropped before LastDateDone is added. If adding LastDateDone fails,
                ' the next start reruns the group, and this DROP throws because LastDate is
                ' already gone.
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE Debtors ADD COLUMN LastDateDone Char(1);"
                If m_ConnectionBK.State = ConnectionState.Closed Or
             m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                ' The new LastDate holds date values, where the column it replaces held ten
                ' characters of text.
                strSQL = "ALTER TABLE Debtors ADD COLUMN LastDate Date;"
                If m_ConnectionBK.State = ConnectionState.Closed Or
                   m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                ' Judgment.NewDate is added in this group because it shares the LastDateDone
                ' probe, so it appears only on the pass that rebuilds Debtors.LastDate.
                strSQL = "ALTER TABLE Judgment ADD COLUMN NewDate Date;"
                If m_ConnectionBK.State = ConnectionState.Closed Or
                   m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()
            End Try


            Try
                strSQL = "SELECT CreditorDone FROM MonthlyStatementsTable;"

                If m_ConnectionBK.State = ConnectionState.Closed Or _
                 m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionBK)
                m_recSelect.Clear()
                m_daDataAdapter.Fill(m_recSelect)
            Catch ex As Exception
                ' CreditorID is dropped and re-added as Char(34) without being copied, so its
                ' existing values are not kept. CreditorDone is added last and is the probe.
                strSQL = "ALTER TABLE MonthlyStatementsTable DROP COLUMN CreditorID;"
                If m_ConnectionBK.State = ConnectionState.Closed Or
             m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                ' Between the DROP and this ADD the table has no CreditorID, and a failure here
                ' leaves it that way. CreditorDone is not yet added, so the next start reruns the
                ' group and its DROP throws.
                strSQL = "ALTER TABLE MonthlyStatementsTable ADD COLUMN CreditorID Char(34);"
                If m_ConnectionBK.State = ConnectionState.Closed Or
                  m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE MonthlyStatementsTable ADD COLUMN CreditorDone Char(1);"
                If m_ConnectionBK.State = ConnectionState.Closed Or
                   m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

            End Try


            Try
                strSQL = "SELECT Headerjpg FROM CompanyInfo;"

                If m_ConnectionBK.State = ConnectionState.Closed Or _
                    m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionBK)
                m_recSelect.Clear()
                m_daDataAdapter.Fill(m_recSelect)

                ' The check reads CompanyInfo.Headerjpg, and the two drops run on
                ' MonthlyStatementsTable only when that read succeeds. Any failure in the three
                ' statements goes to the empty Catch, so this block never ends the method.
                strSQL = "ALTER TABLE MonthlyStatementsTable DROP COLUMN Headerjpg;"
                If m_ConnectionBK.State = ConnectionState.Closed Or
                        m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE MonthlyStatementsTable DROP COLUMN Signaturejpg;"
                If m_ConnectionBK.State = ConnectionState.Closed Or
                        m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()
            Catch ex As Exception

            End Try


            Try
                strSQL = "SELECT SearchChecked FROM Debtors;"

                If m_ConnectionBK.State = ConnectionState.Closed Or _
                    m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionBK)
                m_recSelect.Clear()
                m_daDataAdapter.Fill(m_recSelect)
            Catch ex As Exception
                ' These UPDATEs run only in the pass that adds SearchChecked. They set
                ' Search09_Needed through Search15_Needed to True on every debtor, and each UPDATE
                ' requires its column to exist.
                strSQL = "ALTER TABLE Debtors ADD COLUMN SearchChecked CHAR (1);"
                If m_ConnectionBK.State = ConnectionState.Closed Or
                      m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                ' SearchChecked is added first, so the seven UPDATEs below run only in this pass.
                ' If one of them throws, the flags after it stay unset and are never retried.
                m_commandBK.ExecuteNonQuery()

                ' Assigning True to a YesNo column through Jet SQL sets it to Yes on every row.
                strSQL = "UPDATE Debtors SET Search09_Needed = True;"
                If m_ConnectionBK.State = ConnectionState.Closed Or
                           m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "UPDATE Debtors SET Search10_Needed = True;"
                If m_ConnectionBK.State = ConnectionState.Closed Or
                           m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "UPDATE Debtors SET Search11_Needed = True;"
                If m_ConnectionBK.State = ConnectionState.Closed Or
                           m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "UPDATE Debtors SET Search12_Needed = True;"
                If m_ConnectionBK.State = ConnectionState.Closed Or
                           m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "UPDATE Debtors SET Search13_Needed = True;"
                If m_ConnectionBK.State = ConnectionState.Closed Or
                           m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "UPDATE Debtors SET Search14_Needed = True;"
                If m_ConnectionBK.State = ConnectionState.Closed Or
                           m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "UPDATE Debtors SET Search15_Needed = True;"
                If m_ConnectionBK.State = ConnectionState.Closed Or
                           m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

            End Try


            Try
                strSQL = "SELECT LetterSettlePer FROM DebtorLetters;"

                If m_ConnectionBK.State = ConnectionState.Closed Or _
                    m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionBK)
                m_recSelect.Clear()
                m_daDataAdapter.Fill(m_recSelect)

            Catch ex As Exception

                ' The probe is DebtorLetters.LetterSettlePer, but the first statement changes
                ' PreferencesOther. If a later step fails, Settlement already exists, and the next
                ' attempt fails at this ADD.
                strSQL = "ALTER TABLE PreferencesOther ADD COLUMN Settlement CHAR (3);"
                If m_ConnectionBK.State = ConnectionState.Closed Or
                           m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                ' LetterSettlePer, the check, is the second ADD. Once it exists, LetterSettle,
                ' Notes and the LetterTable columns below are not retried.
                strSQL = "ALTER TABLE DebtorLetters ADD COLUMN LetterSettlePer CHAR (3);"
                If m_ConnectionBK.State = ConnectionState.Closed Or
                           m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE DebtorLetters ADD COLUMN LetterSettle CHAR (15);"
                If m_ConnectionBK.State = ConnectionState.Closed Or
                           m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE DebtorLetters ADD COLUMN Notes CHAR (100);"
                If m_ConnectionBK.State = ConnectionState.Closed Or
                           m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                ' LetterTable gets the same three columns as DebtorLetters, at the same widths of
                ' 3, 15 and 100 characters.
                strSQL = "ALTER TABLE LetterTable ADD COLUMN LetterSettlePer CHAR (3);"
                If m_ConnectionBK.State = ConnectionState.Closed Or
                           m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE LetterTable ADD COLUMN LetterSettle CHAR (15);"
                If m_ConnectionBK.State = ConnectionState.Closed Or
                           m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE LetterTable ADD COLUMN Notes CHAR (100);"
                If m_ConnectionBK.State = ConnectionState.Closed Or
                           m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()


                ' This runs only in the pass that adds LetterSettlePer. Every Judgment row, and
                ' below every PreferencesOther row, gets '100', which fills the three characters
                ' of a CHAR (3) Settlement exactly.
                strSQL = "UPDATE Judgment SET Settlement = '100';"
                If m_ConnectionBK.State = ConnectionState.Closed Or
                           m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()
                ' The / operator gives a Double, which Sleep receives as an Integer of
                ' milliseconds after banker's rounding. For example, 1001 / 2 = 500.5 becomes 500
                ' ms and 1003 / 2 = 501.5 becomes 502 ms.
                Threading.Thread.Sleep(p_shoTimer1 / 2)


                strSQL = "UPDATE PreferencesOther SET Settlement = '100';"
                If m_ConnectionBK.State = ConnectionState.Closed Or
                           m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

            End Try


            Try
                strSQL = "SELECT DontVerify FROM PreferencesOther;"

                If m_ConnectionBK.State = ConnectionState.Closed Or _
                    m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionBK)
                m_recSelect.Clear()
                m_daDataAdapter.Fill(m_recSelect)

            Catch ex As Exception
                ' DontVerify is a single YesNo ADD under its own check.
                strSQL = "ALTER TABLE PreferencesOther ADD COLUMN DontVerify YesNo;"
                If m_ConnectionBK.State = ConnectionState.Closed Or
                           m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()
            End Try

            Try
                strSQL = "SELECT rdoSettlePer FROM DebtorLetters;"

                If m_ConnectionBK.State = ConnectionState.Closed Or _
                    m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionBK)
                m_recSelect.Clear()
                m_daDataAdapter.Fill(m_recSelect)

            Catch ex As Exception
                ' rdoSettlePer and rdoSettleDollar each have their own check, so either can be
                ' added without the other.
                strSQL = "ALTER TABLE DebtorLetters ADD COLUMN rdoSettlePer YesNo;"
                If m_ConnectionBK.State = ConnectionState.Closed Or
                           m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()
            End Try

            Try
                strSQL = "SELECT rdoSettleDollar FROM DebtorLetters;"

                If m_ConnectionBK.State = ConnectionState.Closed Or _
                    m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionBK)
                m_recSelect.Clear()
                m_daDataAdapter.Fill(m_recSelect)

            Catch ex As Exception
                strSQL = "ALTER TABLE DebtorLetters ADD COLUMN rdoSettleDollar YesNo;"
                If m_ConnectionBK.State = ConnectionState.Closed Or
                           m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()
            End Try

            Try

                strSQL = "SELECT OnlineID FROM Score;"

                If m_ConnectionBK.State = ConnectionState.Closed Or _
                    m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionBK)
                m_recSelect.Clear()
                m_daDataAdapter.Fill(m_recSelect)

            Catch ex As Exception

                ' Score is created with an AUTOINCREMENT key. The probe is OnlineID, so a Score
                ' table that exists without that column makes CREATE TABLE throw and end the
                ' method.
                strSQL = "CREATE TABLE Score (ID AUTOINCREMENT PRIMARY KEY,"
                ' IDNumber in Score is 15 characters, the width of IDNumber and NotesID in
                ' HistoryC and HistoryD. CaseDate is a DateTime.
                strSQL = strSQL & " CaseNumber Char(25),"
                strSQL = strSQL & " CaseDate DateTime,"
                strSQL = strSQL & " CaseType Char(18),"
                strSQL = strSQL & " Drugs YesNo,"
                strSQL = strSQL & " Paid YesNo,"
                strSQL = strSQL & " IDNumber Char(15),"
                strSQL = strSQL & " OnlineID Char(34)"
                strSQL = strSQL & ");"
                If m_ConnectionBK.State = ConnectionState.Closed Or m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                ' Because ID is AUTOINCREMENT, Jet supplies the key of each new Score row.
                m_commandBK.ExecuteNonQuery()

            End Try


            Try

                strSQL = "SELECT PTPAmount1 FROM Judgment;"

                If m_ConnectionBK.State = ConnectionState.Closed Or _
                    m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionBK)
                m_recSelect.Clear()
                m_daDataAdapter.Fill(m_recSelect)

            Catch ex As Exception

                ' PTPAmount1 to PTPAmount10 are ten-character text columns, not currency.
                strSQL = "ALTER TABLE Judgment ADD COLUMN PTPAmount1 char(10);"
                ' The ten PTPAmount columns are added in order, starting with PTPAmount1, the
                ' check. A failure partway leaves the higher-numbered columns missing, and they
                ' are not retried.
                If m_ConnectionBK.State = ConnectionState.Closed Or _
                        m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE Judgment ADD COLUMN PTPAmount2 char(10);"
                If m_ConnectionBK.State = ConnectionState.Closed Or _
                        m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE Judgment ADD COLUMN PTPAmount3 char(10);"
                If m_ConnectionBK.State = ConnectionState.Closed Or _
                        m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE Judgment ADD COLUMN PTPAmount4 char(10);"
                If m_ConnectionBK.State = ConnectionState.Closed Or _
                        m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE Judgment ADD COLUMN PTPAmount5 char(10);"
                If m_ConnectionBK.State = ConnectionState.Closed Or _
                        m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE Judgment ADD COLUMN PTPAmount6 char(10);"
                If m_ConnectionBK.State = ConnectionState.Closed Or _
                        m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE Judgment ADD COLUMN PTPAmount7 char(10);"
                If m_ConnectionBK.State = ConnectionState.Closed Or _
                        m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE Judgment ADD COLUMN PTPAmount8 char(10);"
                If m_ConnectionBK.State = ConnectionState.Closed Or _
                        m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE Judgment ADD COLUMN PTPAmount9 char(10);"
                If m_ConnectionBK.State = ConnectionState.Closed Or _
                        m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE Judgment ADD COLUMN PTPAmount10 char(10);"
                If m_ConnectionBK.State = ConnectionState.Closed Or _
                        m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

            End Try


            Try
                ' This block inverts the usual pattern. Here a successful probe means the columns
                ' are still present, so the drops run inside the Try, and the empty Catch turns an
                ' already missing column into a no-op. If PTPDate is dropped but the PTPAmount
                ' drop fails, the error is swallowed, and the next start finds PTPDate missing and
                ' never tries PTPAmount again.
                strSQL = "SELECT PTPDate FROM Debtors;"

                If m_ConnectionBK.State = ConnectionState.Closed Or _
                 m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionBK)
                m_recSelect.Clear()
                m_daDataAdapter.Fill(m_recSelect)

                strSQL = "ALTER TABLE Debtors DROP COLUMN PTPDate;"
                If m_ConnectionBK.State = ConnectionState.Closed Or
           m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE Debtors DROP COLUMN PTPAmount;"
                If m_ConnectionBK.State = ConnectionState.Closed Or
           m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

            Catch ex As Exception

            End Try


            Try

                strSQL = "SELECT OnlineID FROM HistoryA;"

                If m_ConnectionBK.State = ConnectionState.Closed Or _
                    m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionBK)
                m_recSelect.Clear()
                m_daDataAdapter.Fill(m_recSelect)

            Catch ex As Exception

                ' The same probe rule applies to HistoryA. If HistoryA exists without OnlineID,
                ' this CREATE fails because the table already exists.
                strSQL = "CREATE TABLE HistoryA (ID AUTOINCREMENT PRIMARY KEY,"
                ' HistoryA has AccountNumber (30 characters) where HistoryC and HistoryD have
                ' IDNumber (15 characters).
                strSQL = strSQL & " AccountNumber Char(30),"
                strSQL = strSQL & " NotesDate DateTime,"
                strSQL = strSQL & " NotesID Char(15),"
                ' Notes is Memo in all three History tables, and HistoryType is two characters in
                ' each.
                strSQL = strSQL & " Notes Memo,"
                strSQL = strSQL & " HistoryType Char(2),"
                strSQL = strSQL & " OnlineID Char(34)"
                strSQL = strSQL & ");"
                If m_ConnectionBK.State = ConnectionState.Closed Or m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

            End Try


            Try

                strSQL = "SELECT OnlineID FROM HistoryC;"

                If m_ConnectionBK.State = ConnectionState.Closed Or _
                    m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionBK)
                m_recSelect.Clear()
                m_daDataAdapter.Fill(m_recSelect)

            Catch ex As Exception

                ' HistoryC is created on the same terms. Its Address is 185 characters, wider than
                ' the 125 used by HistoryD.
                strSQL = "CREATE TABLE HistoryC (ID AUTOINCREMENT PRIMARY KEY,"
                strSQL = strSQL & " IDNumber Char(15),"
                strSQL = strSQL & " NotesDate DateTime,"
                strSQL = strSQL & " NotesID Char(15),"
                strSQL = strSQL & " Notes Memo,"
                strSQL = strSQL & " Address Char(185),"
                strSQL = strSQL & " HistoryType Char(2),"
                strSQL = strSQL & " OnlineID Char(34)"
                strSQL = strSQL & ");"
                If m_ConnectionBK.State = ConnectionState.Closed Or m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

            End Try


            Try

                strSQL = "SELECT OnlineID FROM HistoryD;"

                If m_ConnectionBK.State = ConnectionState.Closed Or _
                    m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionBK)
                m_recSelect.Clear()
                m_daDataAdapter.Fill(m_recSelect)

            Catch ex As Exception

                ' HistoryD is created on the same terms, with a 125-character Address.
                strSQL = "CREATE TABLE HistoryD (ID AUTOINCREMENT PRIMARY KEY,"
                strSQL = strSQL & " IDNumber Char(15),"
                strSQL = strSQL & " NotesDate DateTime,"
                strSQL = strSQL & " NotesID Char(15),"
                strSQL = strSQL & " Notes Memo,"
                strSQL = strSQL & " Address Char(125),"
                strSQL = strSQL & " HistoryType Char(2),"
                strSQL = strSQL & " OnlineID Char(34)"
                strSQL = strSQL & ");"
                If m_ConnectionBK.State = ConnectionState.Closed Or m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

            End Try


            Try
                strSQL = "SELECT ClearDate FROM HistoryA;"

                If m_ConnectionBK.State = ConnectionState.Closed Or _
                    m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionBK)
                m_recSelect.Clear()
                m_daDataAdapter.Fill(m_recSelect)

            Catch ex As Exception

                ' Only HistoryA is probed. If ClearDate is added to HistoryA but adding it to
                ' HistoryC or HistoryD fails, the next start sees HistoryA.ClearDate and skips the
                ' rest.
                strSQL = "ALTER TABLE HistoryA ADD COLUMN ClearDate DateTime;"
                If m_ConnectionBK.State = ConnectionState.Closed Or
            m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE HistoryC ADD COLUMN ClearDate DateTime;"
                If m_ConnectionBK.State = ConnectionState.Closed Or
            m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE HistoryD ADD COLUMN ClearDate DateTime;"
                If m_ConnectionBK.State = ConnectionState.Closed Or
            m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

            End Try


            Try
                ' ClientWatch is dropped only if present. The empty Catch covers both a missing
                ' column and a failed drop.
                strSQL = "SELECT ClientWatch FROM Creditors;"

                If m_ConnectionBK.State = ConnectionState.Closed Or _
                 m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionBK)
                m_recSelect.Clear()
                m_daDataAdapter.Fill(m_recSelect)

                strSQL = "ALTER TABLE Creditors DROP COLUMN ClientWatch;"
                If m_ConnectionBK.State = ConnectionState.Closed Or _
                 m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                ' If this DROP fails, ClientWatch remains. The check is a SELECT of the column
                ' itself, so the next pass through the block tries the drop again.
                m_commandBK.ExecuteNonQuery()

            Catch ex As Exception

            End Try


            Try
                strSQL = "SELECT ActiveDebtor FROM DebtorIndex;"

                If m_ConnectionBK.State = ConnectionState.Closed Or _
                    m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionBK)
                m_recSelect.Clear()
                m_daDataAdapter.Fill(m_recSelect)

            Catch ex As Exception

                ' ActiveDebtor, the probe, is added first. If Judgment or Collection then fails,
                ' the next start skips this group.
                strSQL = "ALTER TABLE DebtorIndex ADD COLUMN ActiveDebtor YesNo;"
                If m_ConnectionBK.State = ConnectionState.Closed Or
            m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                ' Judgment and Collection here are YesNo columns of DebtorIndex, apart from the
                ' Judgment table that other groups alter.
                strSQL = "ALTER TABLE DebtorIndex ADD COLUMN Judgment YesNo;"
                If m_ConnectionBK.State = ConnectionState.Closed Or
        m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE DebtorIndex ADD COLUMN Collection YesNo;"
                If m_ConnectionBK.State = ConnectionState.Closed Or
        m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

            End Try


            Try
                strSQL = "SELECT PostFix FROM Courts_Sheriffs;"

                If m_ConnectionBK.State = ConnectionState.Closed Or _
                    m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionBK)
                m_recSelect.Clear()
                m_daDataAdapter.Fill(m_recSelect)

            Catch ex As Exception

                ' PostFix is a single ten-character column under its own check.
                strSQL = "ALTER TABLE Courts_Sheriffs ADD COLUMN PostFix Char(10);"
                If m_ConnectionBK.State = ConnectionState.Closed Or
                    m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

            End Try


            Try
                strSQL = "SELECT IdNumber FROM Garnishees;"

                If m_ConnectionBK.State = ConnectionState.Closed Or _
            m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionBK)
                m_recSelect.Clear()
                m_daDataAdapter.Fill(m_recSelect)

            Catch ex As Exception
                ' Garnishees is created without a key, and IdNumber is added afterwards as a
                ' COUNTER primary key. IdNumber is the probe and is added last. If the ALTER
                ' fails, the table remains without it, and on the next start the CREATE TABLE here
                ' fails because Garnishees already exists.
                strSQL = "CREATE TABLE Garnishees (ListName Char(60), FullName Char(50),"
                ' The table is created with fourteen text columns: Phone1, Phone2, Cell and Fax at
                ' 25 characters, WebSite and Email at 75, and ListName at 60.
                strSQL = strSQL & " Contact Char(30), Address1 Char(50), Address2 Char(50),"
                strSQL = strSQL & " Phone1 Char(25), Phone2 Char(25),"
                strSQL = strSQL & " Cell Char(25), Fax Char(25), WebSite Char(75),"
                strSQL = strSQL & " Email Char(75), Other1 Char(50), Other2 Char(50),"
                strSQL = strSQL & " WhoOpened Char(50));"

                If m_ConnectionBK.State = ConnectionState.Closed Or
                    m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                ' The counter is added while the table is still empty, right after the CREATE.
                strSQL = "ALTER TABLE Garnishees ADD COLUMN IdNumber COUNTER CONSTRAINT"
                ' CONSTRAINT AutoNumber names the primary-key constraint. IdNumber is the column
                ' that receives the counter values.
                strSQL = strSQL & " AutoNumber PRIMARY KEY;"

                If m_ConnectionBK.State = ConnectionState.Closed Or
                    m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

            End Try


            Try
                strSQL = "SELECT EmailDone FROM Courts_Sheriffs;"

                If m_ConnectionBK.State = ConnectionState.Closed Or _
            m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionBK)
                m_recSelect.Clear()
                m_daDataAdapter.Fill(m_recSelect)

            Catch ex As Exception
                ' This group widens SheriffWebsite and SheriffEmail to 75 in SQL, through
                ' temporary columns. It copies into SheriffWebsite1 and SheriffEmail1, drops the
                ' originals, re-adds them as Char(75), copies back, and drops the temporaries.
                ' Each copy must run after its target exists and before its source is dropped. A
                ' column-to-column copy keeps NULL as NULL.
                strSQL = "ALTER TABLE Courts_Sheriffs ADD COLUMN EmailDone Char(1);"
                If m_ConnectionBK.State = ConnectionState.Closed Or
            m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE Courts_Sheriffs ADD COLUMN SheriffWebsite1 Char(75);"
                If m_ConnectionBK.State = ConnectionState.Closed Or
            m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE Courts_Sheriffs ADD COLUMN SheriffEmail1 Char(75);"
                If m_ConnectionBK.State = ConnectionState.Closed Or
            m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()
                Threading.Thread.Sleep(p_shoTimer1)

                ' The copy has no WHERE, so every row's SheriffWebsite goes into SheriffWebsite1,
                ' whether it is blank or not.
                strSQL = "UPDATE Courts_Sheriffs SET SheriffWebsite1 = SheriffWebsite;"
                If m_ConnectionBK.State = ConnectionState.Closed Or
            m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                ' SheriffEmail1 is filled the same way. Both temporaries hold their copies before
                ' either original is dropped.
                strSQL = "UPDATE Courts_Sheriffs SET SheriffEmail1 = SheriffEmail;"
                If m_ConnectionBK.State = ConnectionState.Closed Or
            m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                ' From here until the copy-back below, the values exist only in the temporary
                ' columns. A failure in between ends the method and leaves SheriffWebsite1 and
                ' SheriffEmail1 in the table. Because EmailDone was added first, the next start
                ' skips this group.
                strSQL = "ALTER TABLE Courts_Sheriffs DROP COLUMN SheriffWebsite;"
                If m_ConnectionBK.State = ConnectionState.Closed Or
            m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                ' SheriffEmail is dropped after SheriffWebsite. A failure between the two drops
                ' leaves SheriffWebsite gone and SheriffEmail still present, with copies of both
                ' in the temporary columns.
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE Courts_Sheriffs DROP COLUMN SheriffEmail;"
                If m_ConnectionBK.State = ConnectionState.Closed Or
            m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()
                Threading.Thread.Sleep(p_shoTimer1)

                strSQL = "ALTER TABLE Courts_Sheriffs ADD COLUMN SheriffWebsite Char(75);"
                If m_ConnectionBK.State = ConnectionState.Closed Or
            m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE Courts_Sheriffs ADD COLUMN SheriffEmail Char(75);"
                If m_ConnectionBK.State = ConnectionState.Closed Or
            m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()
                Threading.Thread.Sleep(p_shoTimer1)

                ' The copy-back needs the re-added columns to exist. It must come before the
                ' temporaries are dropped below.
                strSQL = "UPDATE Courts_Sheriffs SET SheriffWebsite = SheriffWebsite1;"
                If m_ConnectionBK.State = ConnectionState.Closed Or
            m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "UPDATE Courts_Sheriffs SET SheriffEmail = SheriffEmail1;"
                If m_ConnectionBK.State = ConnectionState.Closed Or
            m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                ' The temporaries are dropped only after both copy-backs succeed. If either
                ' copy-back throws, SheriffWebsite1 and SheriffEmail1 remain and hold the only
                ' copy of those values.
                strSQL = "ALTER TABLE Courts_Sheriffs DROP COLUMN SheriffWebsite1;"
                If m_ConnectionBK.State = ConnectionState.Closed Or
            m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE Courts_Sheriffs DROP COLUMN SheriffEmail1;"
                If m_ConnectionBK.State = ConnectionState.Closed Or
            m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

            End Try


            Try
                strSQL = "SELECT EmailDone FROM OtherAddresses;"

                If m_ConnectionBK.State = ConnectionState.Closed Or _
            m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionBK)
                m_recSelect.Clear()
                m_daDataAdapter.Fill(m_recSelect)

            Catch ex As Exception
                ' OtherAddresses.Website and Email are widened to 75 the same way, through
                ' Website1 and Email1, with the same ordering rules and the same outcome if a step
                ' fails partway.
                strSQL = "ALTER TABLE OtherAddresses ADD COLUMN EmailDone Char(1);"
                If m_ConnectionBK.State = ConnectionState.Closed Or
            m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE OtherAddresses ADD COLUMN Website1 Char(75);"
                If m_ConnectionBK.State = ConnectionState.Closed Or
            m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE OtherAddresses ADD COLUMN Email1 Char(75);"
                If m_ConnectionBK.State = ConnectionState.Closed Or
            m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()
                Threading.Thread.Sleep(p_shoTimer1)

                strSQL = "UPDATE OtherAddresses SET Website1 = Website;"
                If m_ConnectionBK.State = ConnectionState.Closed Or
            m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "UPDATE OtherAddresses SET Email1 = Email;"
                If m_ConnectionBK.State = ConnectionState.Closed Or
            m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                ' After these drops, the values are held only in Website1 and Email1 until the
                ' copy-back below.
                strSQL = "ALTER TABLE OtherAddresses DROP COLUMN Website;"
                If m_ConnectionBK.State = ConnectionState.Closed Or
            m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE OtherAddresses DROP COLUMN Email;"
                If m_ConnectionBK.State = ConnectionState.Closed Or
            m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()
                Threading.Thread.Sleep(p_shoTimer1)

                ' Website and Email come back at 75 characters, the width of Website1 and Email1,
                ' so every held value fits when it is copied back.
                strSQL = "ALTER TABLE OtherAddresses ADD COLUMN Website Char(75);"
                If m_ConnectionBK.State = ConnectionState.Closed Or
            m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE OtherAddresses ADD COLUMN Email Char(75);"
                If m_ConnectionBK.State = ConnectionState.Closed Or
            m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()
                Threading.Thread.Sleep(p_shoTimer1)

                strSQL = "UPDATE OtherAddresses SET Website = Website1;"
                If m_ConnectionBK.State = ConnectionState.Closed Or
            m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "UPDATE OtherAddresses SET Email = Email1;"
                If m_ConnectionBK.State = ConnectionState.Closed Or
            m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE OtherAddresses DROP COLUMN Website1;"
                If m_ConnectionBK.State = ConnectionState.Closed Or
            m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE OtherAddresses DROP COLUMN Email1;"
                If m_ConnectionBK.State = ConnectionState.Closed Or
            m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

            End Try


            Try
                strSQL = "SELECT LenDone FROM Garnishments;"

                If m_ConnectionBK.State = ConnectionState.Closed Or _
            m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionBK)
                m_recSelect.Clear()
                m_daDataAdapter.Fill(m_recSelect)
            Catch ex As Exception

                ' LenDone is added before the ALTER COLUMN. If that change fails, later starts
                ' skip it.
                strSQL = "ALTER TABLE Garnishments ADD COLUMN LenDone Char(1);"
                If m_ConnectionBK.State = ConnectionState.Closed Or
            m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()


                ' ALTER COLUMN changes GarnisheePhone in place to Char(25), instead of the
                ' drop-and-re-add used elsewhere in this method.
                strSQL = "ALTER TABLE Garnishments ALTER COLUMN GarnisheePhone Char(25);"
                If m_ConnectionBK.State = ConnectionState.Closed Or
            m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

            End Try


            Try
                strSQL = "SELECT CourtAddressDone FROM Judgment;"

                If m_ConnectionBK.State = ConnectionState.Closed Or _
            m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionBK)
                m_recSelect.Clear()
                m_daDataAdapter.Fill(m_recSelect)

            Catch ex As Exception

                ' This group rebuilds Judgment.CourtAddress as Char(80), using CourtAddress1 as
                ' the holding column. It copies out, drops, re-adds, copies back and drops the
                ' holder, in that order. On a database that received CourtAddress from the earlier
                ' group in this same pass, the values carried are still empty.
                strSQL = "ALTER TABLE Judgment ADD COLUMN CourtAddressDone Char(1);"
                If m_ConnectionBK.State = ConnectionState.Closed Or
            m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                ' CourtAddressDone, the check, is added first, so after this line the group never
                ' reruns, even if a later step fails.
                m_commandBK.ExecuteNonQuery()

                ' The holding column is 75 characters, between the 60 of the earlier CourtAddress
                ' group and the 80 of the rebuild. A value from the 60-character column therefore
                ' passes through both unchanged.
                strSQL = "ALTER TABLE Judgment ADD COLUMN CourtAddress1 Char(75);"
                If m_ConnectionBK.State = ConnectionState.Closed Or
            m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                Threading.Thread.Sleep(p_shoTimer1)

                ' The copy must run before CourtAddress is dropped below. The column-to-column
                ' copy keeps NULLs.
                strSQL = "UPDATE Judgment SET CourtAddress1 = CourtAddress;"
                If m_ConnectionBK.State = ConnectionState.Closed Or
            m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                ' After this DROP, the CourtAddress values exist only in CourtAddress1 until the
                ' copy-back below.
                strSQL = "ALTER TABLE Judgment DROP COLUMN CourtAddress;"
                If m_ConnectionBK.State = ConnectionState.Closed Or
            m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()
                Threading.Thread.Sleep(p_shoTimer1)

                strSQL = "ALTER TABLE Judgment ADD COLUMN CourtAddress Char(80);"
                If m_ConnectionBK.State = ConnectionState.Closed Or
            m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()
                Threading.Thread.Sleep(p_shoTimer1)

                ' CourtAddress1 may be dropped only after this copy back into the re-added
                ' CourtAddress.
                strSQL = "UPDATE Judgment SET CourtAddress = CourtAddress1;"
                If m_ConnectionBK.State = ConnectionState.Closed Or
            m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE Judgment DROP COLUMN CourtAddress1;"
                If m_ConnectionBK.State = ConnectionState.Closed Or
            m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

            End Try


            Try

                ' PrintTable is dropped whenever the upgrade block runs. The empty Catch ignores a
                ' table that is already gone. Review and Version below are handled the same way.
                strSQL = "DROP TABLE PrintTable;"
                If m_ConnectionBK.State = ConnectionState.Closed Or
            m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

            Catch ex As Exception

            End Try


            Try
                strSQL = "SELECT CourtState FROM LetterTable;"

                If m_ConnectionBK.State = ConnectionState.Closed Or _
            m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionBK)
                m_recSelect.Clear()
                m_daDataAdapter.Fill(m_recSelect)

            Catch ex As Exception
                ' CourtState is a single ADD under its own check.
                strSQL = "ALTER TABLE LetterTable ADD COLUMN CourtState Char(21);"
                If m_ConnectionBK.State = ConnectionState.Closed Or
            m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

            End Try


            Try
                strSQL = "SELECT JudgeType FROM Judgment;"

                If m_ConnectionBK.State = ConnectionState.Closed Or _
            m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionBK)
                m_recSelect.Clear()
                m_daDataAdapter.Fill(m_recSelect)

            Catch ex As Exception

                ' JudgeType holds text, and the two UPDATEs below derive it from the
                ' DefaultJudgment flag that this group then drops.
                strSQL = "ALTER TABLE Judgment ADD COLUMN JudgeType Char(10);"
                If m_ConnectionBK.State = ConnectionState.Closed Or
            m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                Threading.Thread.Sleep(p_shoTimer1)

                ' 'Default' and 'Verdict' are both seven characters, within the ten of JudgeType.
                strSQL = "UPDATE Judgment SET JudgeType = 'Default'"
                strSQL = strSQL & " WHERE DefaultJudgment = 'Y';"
                If m_ConnectionBK.State = ConnectionState.Closed Or
            m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                ' The second UPDATE needs IS NULL because DefaultJudgment <> 'Y' is not true for
                ' NULL, so rows without a flag would otherwise get no JudgeType. Jet compares text
                ' without regard to case, so 'y' is also treated as Default. Together the two
                ' UPDATEs give every row a value before the DROP below.
                strSQL = "UPDATE Judgment SET JudgeType = 'Verdict'"
                strSQL = strSQL & " WHERE DefaultJudgment <> 'Y' OR DefaultJudgment IS NULL;"
                If m_ConnectionBK.State = ConnectionState.Closed Or
            m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()
                Threading.Thread.Sleep(p_shoTimer1)

                ' The flag may be dropped only after both UPDATEs have read it. Once it is gone,
                ' the Default/Verdict split cannot be rebuilt.
                strSQL = "ALTER TABLE Judgment DROP COLUMN DefaultJudgment;"
                If m_ConnectionBK.State = ConnectionState.Closed Or
            m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

            End Try


            Try
                strSQL = "SELECT Payroll1 FROM DebtorLetters;"

                If m_ConnectionBK.State = ConnectionState.Closed Or _
            m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionBK)
                m_recSelect.Clear()
                m_daDataAdapter.Fill(m_recSelect)

            Catch ex As Exception

                ' Payroll1 is the probe, but it is added only after the twenty-four PayrollPrint
                ' and PayrollDue columns. If the group stops partway, the next start fails at the
                ' first ADD of a column that already exists.
                strSQL = "ALTER TABLE DebtorLetters ADD COLUMN PayrollPrint1 CHAR (10);"
                ' The PayrollPrint and PayrollDue columns are ten-character text, and Payroll1 to
                ' Payroll12 below are YesNo. The group adds 36 columns in all.
                If m_ConnectionBK.State = ConnectionState.Closed Or
            m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE DebtorLetters ADD COLUMN PayrollPrint2 CHAR (10);"
                If m_ConnectionBK.State = ConnectionState.Closed Or
            m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE DebtorLetters ADD COLUMN PayrollPrint3 CHAR (10);"
                If m_ConnectionBK.State = ConnectionState.Closed Or
            m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE DebtorLetters ADD COLUMN PayrollPrint4 CHAR (10);"
                If m_ConnectionBK.State = ConnectionState.Closed Or
            m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE DebtorLetters ADD COLUMN PayrollPrint5 CHAR (10);"
                If m_ConnectionBK.State = ConnectionState.Closed Or
            m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE DebtorLetters ADD COLUMN PayrollPrint6 CHAR (10);"
                If m_ConnectionBK.State = ConnectionState.Closed Or
            m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE DebtorLetters ADD COLUMN PayrollPrint7 CHAR (10);"
                If m_ConnectionBK.State = ConnectionState.Closed Or
            m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE DebtorLetters ADD COLUMN PayrollPrint8 CHAR (10);"
                If m_ConnectionBK.State = ConnectionState.Closed Or
            m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE DebtorLetters ADD COLUMN PayrollPrint9 CHAR (10);"
                If m_ConnectionBK.State = ConnectionState.Closed Or
            m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE DebtorLetters ADD COLUMN PayrollPrint10 CHAR (10);"
                If m_ConnectionBK.State = ConnectionState.Closed Or
            m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE DebtorLetters ADD COLUMN PayrollPrint11 CHAR (10);"
                If m_ConnectionBK.State = ConnectionState.Closed Or
            m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE DebtorLetters ADD COLUMN PayrollPrint12 CHAR (10);"
                If m_ConnectionBK.State = ConnectionState.Closed Or
            m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE DebtorLetters ADD COLUMN PayrollDue1 CHAR (10);"
                If m_ConnectionBK.State = ConnectionState.Closed Or
            m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE DebtorLetters ADD COLUMN PayrollDue2 CHAR (10);"
                If m_ConnectionBK.State = ConnectionState.Closed Or
            m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE DebtorLetters ADD COLUMN PayrollDue3 CHAR (10);"
                If m_ConnectionBK.State = ConnectionState.Closed Or
            m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE DebtorLetters ADD COLUMN PayrollDue4 CHAR (10);"
                If m_ConnectionBK.State = ConnectionState.Closed Or
            m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE DebtorLetters ADD COLUMN PayrollDue5 CHAR (10);"
                If m_ConnectionBK.State = ConnectionState.Closed Or
            m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE DebtorLetters ADD COLUMN PayrollDue6 CHAR (10);"
                If m_ConnectionBK.State = ConnectionState.Closed Or
            m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE DebtorLetters ADD COLUMN PayrollDue7 CHAR (10);"
                If m_ConnectionBK.State = ConnectionState.Closed Or
            m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE DebtorLetters ADD COLUMN PayrollDue8 CHAR (10);"
                If m_ConnectionBK.State = ConnectionState.Closed Or
            m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE DebtorLetters ADD COLUMN PayrollDue9 CHAR (10);"
                If m_ConnectionBK.State = ConnectionState.Closed Or
            m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE DebtorLetters ADD COLUMN PayrollDue10 CHAR (10);"
                If m_ConnectionBK.State = ConnectionState.Closed Or
            m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE DebtorLetters ADD COLUMN PayrollDue11 CHAR (10);"
                If m_ConnectionBK.State = ConnectionState.Closed Or
            m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE DebtorLetters ADD COLUMN PayrollDue12 CHAR (10);"
                If m_ConnectionBK.State = ConnectionState.Closed Or
            m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()


                ' Payroll1 is the 25th ADD of the group. Once it exists, the eleven adds after it
                ' are not retried.
                strSQL = "ALTER TABLE DebtorLetters ADD COLUMN Payroll1 YesNo;"
                If m_ConnectionBK.State = ConnectionState.Closed Or
            m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE DebtorLetters ADD COLUMN Payroll2 YesNo;"
                If m_ConnectionBK.State = ConnectionState.Closed Or
            m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE DebtorLetters ADD COLUMN Payroll3 YesNo;"
                If m_ConnectionBK.State = ConnectionState.Closed Or
            m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE DebtorLetters ADD COLUMN Payroll4 YesNo;"
                If m_ConnectionBK.State = ConnectionState.Closed Or
            m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE DebtorLetters ADD COLUMN Payroll5 YesNo;"
                If m_ConnectionBK.State = ConnectionState.Closed Or
            m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE DebtorLetters ADD COLUMN Payroll6 YesNo;"
                If m_ConnectionBK.State = ConnectionState.Closed Or
            m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE DebtorLetters ADD COLUMN Payroll7 YesNo;"
                If m_ConnectionBK.State = ConnectionState.Closed Or
            m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE DebtorLetters ADD COLUMN Payroll8 YesNo;"
                If m_ConnectionBK.State = ConnectionState.Closed Or
            m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE DebtorLetters ADD COLUMN Payroll9 YesNo;"
                If m_ConnectionBK.State = ConnectionState.Closed Or
            m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE DebtorLetters ADD COLUMN Payroll10 YesNo;"
                If m_ConnectionBK.State = ConnectionState.Closed Or
            m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE DebtorLetters ADD COLUMN Payroll11 YesNo;"
                If m_ConnectionBK.State = ConnectionState.Closed Or
            m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "ALTER TABLE DebtorLetters ADD COLUMN Payroll12 YesNo;"
                If m_ConnectionBK.State = ConnectionState.Closed Or
            m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

            End Try


            Try
                strSQL = "SELECT PayrollPath FROM PreferencesCollections;"

                If m_ConnectionBK.State = ConnectionState.Closed Or _
            m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionBK)
                m_recSelect.Clear()
                m_daDataAdapter.Fill(m_recSelect)

            Catch ex As Exception

                ' PayrollPath is 200 characters, within the 255 limit of a Jet Text column.
                strSQL = "ALTER TABLE PreferencesCollections ADD COLUMN PayrollPath CHAR (200);"
                If m_ConnectionBK.State = ConnectionState.Closed Or
            m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

            End Try


            Try
                ' PreferencesJudgments has its own PayrollPath check, so each preferences table
                ' gets the column independently.
                strSQL = "SELECT PayrollPath FROM PreferencesJudgments;"

                If m_ConnectionBK.State = ConnectionState.Closed Or _
            m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionBK)
                m_recSelect.Clear()
                m_daDataAdapter.Fill(m_recSelect)

            Catch ex As Exception

                strSQL = "ALTER TABLE PreferencesJudgments ADD COLUMN PayrollPath CHAR (200);"
                If m_ConnectionBK.State = ConnectionState.Closed Or
            m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

            End Try


            Try
                strSQL = "SELECT TempID FROM OtherAddresses;"

                If m_ConnectionBK.State = ConnectionState.Closed Or _
            m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionBK)
                m_recSelect.Clear()
                m_daDataAdapter.Fill(m_recSelect)

            Catch ex As Exception

                ' TempID is three characters on OtherAddresses, Courts_Sheriffs and Garnishees,
                ' and each table has its own check.
                strSQL = "ALTER TABLE OtherAddresses ADD COLUMN TempID CHAR (3);"
                If m_ConnectionBK.State = ConnectionState.Closed Or
            m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

            End Try


            Try
                strSQL = "SELECT TempID FROM Courts_Sheriffs;"

                If m_ConnectionBK.State = ConnectionState.Closed Or _
            m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionBK)
                m_recSelect.Clear()
                m_daDataAdapter.Fill(m_recSelect)

            Catch ex As Exception

                strSQL = "ALTER TABLE Courts_Sheriffs ADD COLUMN TempID CHAR (3);"
                If m_ConnectionBK.State = ConnectionState.Closed Or
            m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

            End Try


            Try
                strSQL = "SELECT LastDueDate FROM DebtorLetters;"

                If m_ConnectionBK.State = ConnectionState.Closed Or _
                    m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionBK)
                m_recSelect.Clear()
                m_daDataAdapter.Fill(m_recSelect)

            Catch ex As Exception

                ' LastDueDate must exist before the UPDATE below copies into it.
                strSQL = "ALTER TABLE DebtorLetters ADD COLUMN LastDueDate CHAR (10);"
                If m_ConnectionBK.State = ConnectionState.Closed Or
            m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()
                Threading.Thread.Sleep(p_shoTimer1)

                ' Only rows with Letter12 = TRUE get a LastDueDate. All other rows keep the NULL
                ' that the new column starts with.
                strSQL = "UPDATE DebtorLetters SET LastDueDate = DueDateLetter12"
                ' TRUE is the Jet Boolean constant, so only rows whose Letter12 flag is set match.
                strSQL = strSQL & " WHERE Letter12 = TRUE;"
                If m_ConnectionBK.State = ConnectionState.Closed Or
            m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

            End Try


            Try
                strSQL = "SELECT DebtPool FROM MainMenu;"

                If m_ConnectionBK.State = ConnectionState.Closed Or _
                    m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionBK)
                m_recSelect.Clear()
                m_daDataAdapter.Fill(m_recSelect)

            Catch ex As Exception

                ' DebtPool is CHAR (5), which holds the four-character 'Main' written below.
                strSQL = "ALTER TABLE MainMenu ADD COLUMN DebtPool CHAR (5);"
                If m_ConnectionBK.State = ConnectionState.Closed Or
            m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                ' Only MainMenu.DebtPool is checked. If this ADD fails, later starts skip the
                ' group while Judgment still lacks DebtPool, and the DebtPool updates at the end
                ' of the method then throw to the caller.
                strSQL = "ALTER TABLE Judgment ADD COLUMN DebtPool CHAR (5);"
                If m_ConnectionBK.State = ConnectionState.Closed Or
            m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                Threading.Thread.Sleep(p_shoTimer1 / 2)

                ' There is no WHERE clause: every MainMenu row, and below every Judgment row,
                ' starts in the 'Main' pool.
                strSQL = "UPDATE MainMenu SET DebtPool = 'Main';"
                If m_ConnectionBK.State = ConnectionState.Closed Or
            m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                strSQL = "UPDATE Judgment SET DebtPool = 'Main';"
                If m_ConnectionBK.State = ConnectionState.Closed Or
            m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

            End Try


            Try
                strSQL = "SELECT RequestClose FROM Judgment;"

                If m_ConnectionBK.State = ConnectionState.Closed Or _
                    m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionBK)
                m_recSelect.Clear()
                m_daDataAdapter.Fill(m_recSelect)

            Catch ex As Exception

                ' RequestClose is a single YesNo ADD under its own check.
                strSQL = "ALTER TABLE Judgment ADD COLUMN RequestClose YesNo;"
                If m_ConnectionBK.State = ConnectionState.Closed Or
            m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

            End Try


            Try
                strSQL = "SELECT AccountNumber FROM DefinedFields;"

                If m_ConnectionBK.State = ConnectionState.Closed Or _
                    m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionBK)
                m_recSelect.Clear()
                m_daDataAdapter.Fill(m_recSelect)

            Catch ex As Exception

                ' DefinedFields has no key. AccountNumber has the same 30-character width as
                ' HistoryA.AccountNumber.
                strSQL = "CREATE TABLE DefinedFields (AccountNumber Char(30)"
                ' Thirty 60-character UserDefinedDF columns follow AccountNumber, then OnlineID at
                ' 34 characters, for 32 columns in all.
                strSQL = strSQL & ", UserDefinedDF1 Char(60)"
                strSQL = strSQL & ", UserDefinedDF2 Char(60)"
                strSQL = strSQL & ", UserDefinedDF3 Char(60)"
                strSQL = strSQL & ", UserDefinedDF4 Char(60)"
                strSQL = strSQL & ", UserDefinedDF5 Char(60)"
                strSQL = strSQL & ", UserDefinedDF6 Char(60)"
                strSQL = strSQL & ", UserDefinedDF7 Char(60)"
                strSQL = strSQL & ", UserDefinedDF8 Char(60)"
                strSQL = strSQL & ", UserDefinedDF9 Char(60)"
                strSQL = strSQL & ", UserDefinedDF10 Char(60)"
                strSQL = strSQL & ", UserDefinedDF11 Char(60)"
                strSQL = strSQL & ", UserDefinedDF12 Char(60)"
                strSQL = strSQL & ", UserDefinedDF13 Char(60)"
                strSQL = strSQL & ", UserDefinedDF14 Char(60)"
                strSQL = strSQL & ", UserDefinedDF15 Char(60)"
                strSQL = strSQL & ", UserDefinedDF16 Char(60)"
                strSQL = strSQL & ", UserDefinedDF17 Char(60)"
                strSQL = strSQL & ", UserDefinedDF18 Char(60)"
                strSQL = strSQL & ", UserDefinedDF19 Char(60)"
                strSQL = strSQL & ", UserDefinedDF20 Char(60)"
                strSQL = strSQL & ", UserDefinedDF21 Char(60)"
                strSQL = strSQL & ", UserDefinedDF22 Char(60)"
                strSQL = strSQL & ", UserDefinedDF23 Char(60)"
                strSQL = strSQL & ", UserDefinedDF24 Char(60)"
                strSQL = strSQL & ", UserDefinedDF25 Char(60)"
                strSQL = strSQL & ", UserDefinedDF26 Char(60)"
                strSQL = strSQL & ", UserDefinedDF27 Char(60)"
                strSQL = strSQL & ", UserDefinedDF28 Char(60)"
                strSQL = strSQL & ", UserDefinedDF29 Char(60)"
                strSQL = strSQL & ", UserDefinedDF30 Char(60)"
                strSQL = strSQL & ", OnlineID Char(34));"

                If m_ConnectionBK.State = ConnectionState.Closed Or
            m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                ' With no primary key or unique constraint, DefinedFields allows the same
                ' AccountNumber on several rows.
                m_commandBK.ExecuteNonQuery()

            End Try


            Try

                strSQL = "SELECT OnlineID FROM DefinedLabels;"

                If m_ConnectionBK.State = ConnectionState.Closed Or
            m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionBK)
                m_recSelect.Clear()
                m_daDataAdapter.Fill(m_recSelect)

            Catch ex As Exception

                strSQL = "CREATE TABLE DefinedLabels (OnlineID Char(34)"
                ' Thirty 20-character UserDefinedDL columns follow OnlineID, for 31 columns in
                ' all. They are numbered 1 to 30, like the UserDefinedDF columns of DefinedFields.
                strSQL = strSQL & ", UserDefinedDL1 Char(20)"
                strSQL = strSQL & ", UserDefinedDL2 Char(20)"
                strSQL = strSQL & ", UserDefinedDL3 Char(20)"
                strSQL = strSQL & ", UserDefinedDL4 Char(20)"
                strSQL = strSQL & ", UserDefinedDL5 Char(20)"
                strSQL = strSQL & ", UserDefinedDL6 Char(20)"
                strSQL = strSQL & ", UserDefinedDL7 Char(20)"
                strSQL = strSQL & ", UserDefinedDL8 Char(20)"
                strSQL = strSQL & ", UserDefinedDL9 Char(20)"
                strSQL = strSQL & ", UserDefinedDL10 Char(20)"
                strSQL = strSQL & ", UserDefinedDL11 Char(20)"
                strSQL = strSQL & ", UserDefinedDL12 Char(20)"
                strSQL = strSQL & ", UserDefinedDL13 Char(20)"
                strSQL = strSQL & ", UserDefinedDL14 Char(20)"
                strSQL = strSQL & ", UserDefinedDL15 Char(20)"
                strSQL = strSQL & ", UserDefinedDL16 Char(20)"
                strSQL = strSQL & ", UserDefinedDL17 Char(20)"
                strSQL = strSQL & ", UserDefinedDL18 Char(20)"
                strSQL = strSQL & ", UserDefinedDL19 Char(20)"
                strSQL = strSQL & ", UserDefinedDL20 Char(20)"
                strSQL = strSQL & ", UserDefinedDL21 Char(20)"
                strSQL = strSQL & ", UserDefinedDL22 Char(20)"
                strSQL = strSQL & ", UserDefinedDL23 Char(20)"
                strSQL = strSQL & ", UserDefinedDL24 Char(20)"
                strSQL = strSQL & ", UserDefinedDL25 Char(20)"
                strSQL = strSQL & ", UserDefinedDL26 Char(20)"
                strSQL = strSQL & ", UserDefinedDL27 Char(20)"
                strSQL = strSQL & ", UserDefinedDL28 Char(20)"
                strSQL = strSQL & ", UserDefinedDL29 Char(20)"
                strSQL = strSQL & ", UserDefinedDL30 Char(20));"

                If m_ConnectionBK.State = ConnectionState.Closed Or m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                ' DefinedLabels also has no key. The single row inserted below is the only one
                ' this method writes to it.
                m_commandBK.ExecuteNonQuery()

                Threading.Thread.Sleep(p_shoTimer1 / 2)

                ' Exactly one row is seeded, right after the table is created. Its OnlineID is
                ' p_strCompanyID, or "" when that is Nothing, so the parameter is never Nothing.
                ' Later starts find the table and add no rows.
                strSQL = "INSERT INTO DefinedLabels (OnlineID) VALUES (?);"
                If m_ConnectionBK.State = ConnectionState.Closed Or m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.Parameters.Clear()
                m_commandBK.Parameters.AddWithValue("?", If(p_strCompanyID, ""))
                m_commandBK.ExecuteNonQuery()
                m_commandBK.Parameters.Clear()

            End Try


            Try

                strSQL = "SELECT TempID FROM Garnishees;"

                If m_ConnectionBK.State = ConnectionState.Closed Or
            m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionBK)
                m_recSelect.Clear()
                m_daDataAdapter.Fill(m_recSelect)

            Catch ex As Exception
                ' This ADD needs Garnishees, which the group above creates. If that table is
                ' missing, the ALTER throws and ends the method.
                strSQL = "ALTER TABLE Garnishees ADD COLUMN TempID Char(3);"
                If m_ConnectionBK.State = ConnectionState.Closed Or
            m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

            End Try


            Try
                strSQL = "DROP TABLE Review;"
                If m_ConnectionBK.State = ConnectionState.Closed Or
            m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

            Catch ex As Exception

            End Try


            Try
                strSQL = "DROP TABLE Version;"
                If m_ConnectionBK.State = ConnectionState.Closed Or
            m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

            Catch ex As Exception

            End Try


            Try
                strSQL = "SELECT PerDiem FROM Payment1;"

                If m_ConnectionBK.State = ConnectionState.Closed Or _
            m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionBK)
                m_recSelect.Clear()
                m_daDataAdapter.Fill(m_recSelect)

            Catch ex As Exception

                ' PerDiem is added, filled from PerDeum, and then PerDeum is dropped. The copy
                ' needs PerDeum to exist. If it does not, the UPDATE throws after PerDiem was
                ' added, and the next start finds PerDiem and skips this group.
                strSQL = "ALTER TABLE Payment1 ADD COLUMN PerDiem Number;"
                If m_ConnectionBK.State = ConnectionState.Closed Or
            m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                ' The same narrowing applies to / 4. For example, 1002 / 4 = 250.5 becomes 250 ms
                ' and 1006 / 4 = 251.5 becomes 252 ms.
                Threading.Thread.Sleep(p_shoTimer1 / 4)

                ' The copy must come before PerDeum is dropped below. A column-to-column copy
                ' keeps NULLs.
                strSQL = "UPDATE Payment1 SET PerDiem = PerDeum;"
                If m_ConnectionBK.State = ConnectionState.Closed Or
            m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

                Threading.Thread.Sleep(p_shoTimer1 / 4)

                ' PerDeum is dropped only after the copy has succeeded. Until then both columns
                ' exist side by side.
                strSQL = "ALTER TABLE Payment1 DROP COLUMN PerDeum;"
                If m_ConnectionBK.State = ConnectionState.Closed Or
            m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
                m_commandBK.CommandText = strSQL
                m_commandBK.ExecuteNonQuery()

            End Try


        End If

        ' This runs on every call, outside the marker check and outside any Try. MainMenu.DebtPool
        ' and Judgment.DebtPool must exist, or the statement throws to the caller. Both the
        ' empty-string test and the IS NULL test are needed, because '' and NULL are different
        ' values and = '' never matches NULL.
        strSQL = "UPDATE MainMenu SET DebtPool = 'Main'"
        strSQL = strSQL & " WHERE (DebtPool = '' OR DebtPool IS NULL);"
        If m_ConnectionBK.State = ConnectionState.Closed Or
            m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
        m_commandBK.CommandText = strSQL
        ' When the upgrade block was skipped because DBChanges exists, these four statements are
        ' the only ones this method sends after the marker check.
        m_commandBK.ExecuteNonQuery()

        ' The same two tests run on Judgment. The order of the MainMenu and Judgment updates does
        ' not matter, since neither statement reads the other table.
        strSQL = "UPDATE Judgment SET DebtPool = 'Main'"
        strSQL = strSQL & " WHERE (DebtPool = '' OR DebtPool IS NULL);"
        If m_ConnectionBK.State = ConnectionState.Closed Or
            m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
        m_commandBK.CommandText = strSQL
        m_commandBK.ExecuteNonQuery()

        ' Rows holding '1' are folded into 'Main' as well, so after these four statements no row
        ' of either table has '', NULL or '1' in DebtPool.
        strSQL = "UPDATE MainMenu SET DebtPool = 'Main'"
        strSQL = strSQL & " WHERE DebtPool = '1';"
        If m_ConnectionBK.State = ConnectionState.Closed Or
            m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
        m_commandBK.CommandText = strSQL
        ' Running the '1' update after the blank-and-NULL update does not change the result. The
        ' two WHERE clauses match separate rows, and the first writes 'Main', never '1'.
        m_commandBK.ExecuteNonQuery()

        strSQL = "UPDATE Judgment SET DebtPool = 'Main'"
        strSQL = strSQL & " WHERE DebtPool = '1';"
        If m_ConnectionBK.State = ConnectionState.Closed Or
            m_ConnectionBK.State = ConnectionState.Broken Then GetConnectionBK()
        m_commandBK.CommandText = strSQL
        m_commandBK.ExecuteNonQuery()


    End Sub
End Class
