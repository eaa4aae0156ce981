' Brings the local database schema and some stored data up to the layout the rest of the form
' uses, one repeatable step at a time. Most steps probe for a column or table with a SELECT and
' create it when the probe throws, or probe for an obsolete column and drop it when the probe
' succeeds. The SQL text always passes through the shared m_strSQL field. Most steps run through
' ReadMain4 and WriteMain. ProgramSettings and Users are reached instead through m_Connection2,
' m_daDataAdapter and m_command2, and one password update also runs on m_ConnectionDB1. One-time
' data conversions are guarded by marker columns in DBChanges, which are typically added after the
' conversion's data changes. Steps must keep their order, because later ones rely on columns and
' history tables that earlier ones create, and after each step the shared m_shoStatusBar counter
' advances ProgressBar1.
Imports System.Threading

Partial Public Class frmRPLogin
    Inherits System.Windows.Forms.Form

#Region "Programs Used"

    ''' <summary>
    ''' Takes no arguments and returns nothing; its effects are all on the databases, the progress
    ''' bar and m_shoWhereToGo. An exception thrown inside any Catch block below is not handled by
    ''' that block's own Try, so it leaves this method and skips every later step. The only
    ''' deliberate early exit is the Exit Sub after a failed password update, which first sets
    ''' m_shoWhereToGo to 0.
    ''' </summary>
    Private Sub UpdateMainData4()
        ' strDebtPool serves only near the end, as scratch text for a folder path. shoCounter is
        ' the index for the row loops, the Payment1 column loop and the table-name loop alike.
        Dim strDebtPool As String = ""
        Dim shoCounter As Integer
        Dim strIDNumber As String
        Dim strAcctNumber As String
        Dim strSource As String
        Dim strWhoAssigned As String
        Dim strCompanyUser As String

        'DebtPools
        Try
            ' Probe step: the Catch below runs whenever this read throws, which the code takes to
            ' mean the HeaderName column does not exist yet. Any other read failure leads down the
            ' same path.
            m_strSQL = "SELECT HeaderName FROM DebtPools;"
            ReadMain4()
        Catch ex As Exception
            ' If this ALTER or the UPDATE after it throws, the exception is not caught here and
            ' ends UpdateMainData4 early.
            m_strSQL = "ALTER TABLE DebtPools ADD COLUMN HeaderName char(30);"
            WriteMain()
            ' Without a WHERE clause this sets every existing DebtPools row, so rows created
            ' before the column existed get 'Main' instead of Null.
            m_strSQL = "UPDATE DebtPools SET HeaderName = 'Main';"
            WriteMain()
        End Try
        ' Progress step repeated after every schema step. The counter wraps to 0 once it passes
        ' m_shoBarMax; for example, with m_shoBarMax = 100, a value of 100 becomes 101 and is
        ' reset to 0, so the bar starts over instead of overflowing.
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ' ProgressBar.Value throws when set outside the control's Minimum..Maximum range, so the
        ' wrap above keeps the assignment valid only while m_shoBarMax does not exceed the bar's
        ' Maximum.
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        ' The wait cursor is set again before each DoEvents because processing pending messages
        ' can put the cursor back. DoEvents lets the form repaint between steps, which also means
        ' other events on this form can run in the middle of the upgrade.
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        'CompanyInfo
        Try
            ' Same probe-and-add pattern for CompanyInfo; the default header value 'Main' matches
            ' the HeaderName value given to DebtPools above.
            m_strSQL = "SELECT DefaultHeader FROM CompanyInfo;"
            ReadMain4()
        Catch ex As Exception
            m_strSQL = "ALTER TABLE CompanyInfo ADD COLUMN DefaultHeader char(30);"
            WriteMain()
            m_strSQL = "UPDATE CompanyInfo SET DefaultHeader = 'Main';"
            WriteMain()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        'CompanyInfo
        Try
            ' DefaultPool also defaults to 'Main', the same pool name the DebtPool conversion
            ' below writes into every table.
            m_strSQL = "SELECT DefaultPool FROM CompanyInfo;"
            ReadMain4()
        Catch ex As Exception
            m_strSQL = "ALTER TABLE CompanyInfo ADD COLUMN DefaultPool char(30);"
            WriteMain()
            m_strSQL = "UPDATE CompanyInfo SET DefaultPool = 'Main';"
            WriteMain()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        'DBChanges
        'Judgment 
        'MainMenu
        Try
            ' Marker probe: the presence of this DBChanges column records that the DebtPool
            ' conversion has already run, so the conversion happens at most once per database.
            m_strSQL = "SELECT DebtPool20110815 FROM DBChanges;"
            ReadMain4()
        Catch ex As Exception
            ' Widens DebtPool to Char(30) in Judgment, MainMenu, UserDebtPools and DebtPools, so
            ' all four agree with the 30-character HeaderName, DefaultHeader and DefaultPool
            ' columns.
            m_strSQL = "ALTER TABLE Judgment ALTER COLUMN DebtPool Char(30);"
            WriteMain()
            m_strSQL = "ALTER TABLE MainMenu ALTER COLUMN DebtPool Char(30);"
            WriteMain()
            m_strSQL = "ALTER TABLE UserDebtPools ALTER COLUMN DebtPool Char(30);"
            WriteMain()
            m_strSQL = "ALTER TABLE DebtPools ALTER COLUMN DebtPool Char(30);"
            WriteMain()
            ' The marker is added before the four UPDATEs below. If one of them throws, the method
            ' ends with the marker already present, and those UPDATEs are not attempted again on a
            ' later run.
            m_strSQL = "ALTER TABLE DBChanges ADD COLUMN DebtPool20110815 Char(1);"
            WriteMain()
            ' These unfiltered UPDATEs overwrite DebtPool in every row of the four tables with
            ' 'Main', replacing whatever pool each row had.
            m_strSQL = "UPDATE DebtPools SET DebtPool = 'Main';"
            WriteMain()
            m_strSQL = "UPDATE UserDebtPools SET DebtPool = 'Main';"
            WriteMain()
            m_strSQL = "UPDATE Judgment SET DebtPool = 'Main';"
            WriteMain()
            m_strSQL = "UPDATE MainMenu SET DebtPool = 'Main';"
            WriteMain()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        'DebtPools
        Try
            ' Drop step: the probe must succeed, meaning the column still exists, before the DROP
            ' runs. The empty Catch absorbs both a missing column and a failed drop, so this step
            ' can never stop the method.
            m_strSQL = "SELECT PoolName FROM DebtPools;"
            ReadMain4()

            'Delete PoolName column
            m_strSQL = "ALTER TABLE DebtPools DROP COLUMN PoolName;"
            WriteMain()
        Catch ex As Exception
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        'Debtors
        Try
            ' ESearchDate1 is added as DateTime with no default, so existing Debtors rows hold
            ' Null in it.
            m_strSQL = "SELECT ESearchDate1 FROM Debtors;"
            ReadMain4()
        Catch ex As Exception
            m_strSQL = "ALTER TABLE Debtors ADD COLUMN ESearchDate1 DateTime;"
            WriteMain()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        'Debtors
        Try
            ' Second search date, added the same way as the first, with Null for existing rows.
            m_strSQL = "SELECT ESearchDate2 FROM Debtors;"
            ReadMain4()
        Catch ex As Exception
            m_strSQL = "ALTER TABLE Debtors ADD COLUMN ESearchDate2 DateTime;"
            WriteMain()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        'Debtors
        Try
            ' Unlike the ESearchDate columns, the EResultsDate columns are char(10) text, so code
            ' that reads them gets strings rather than dates.
            m_strSQL = "SELECT EResultsDate1 FROM Debtors;"
            ReadMain4()
        Catch ex As Exception
            m_strSQL = "ALTER TABLE Debtors ADD COLUMN EResultsDate1 char(10);"
            WriteMain()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        'Debtors
        Try
            ' Second results-date text column, added with no default value.
            m_strSQL = "SELECT EResultsDate2 FROM Debtors;"
            ReadMain4()
        Catch ex As Exception
            m_strSQL = "ALTER TABLE Debtors ADD COLUMN EResultsDate2 char(10);"
            WriteMain()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        'Debtors
        Try
            ' yesno is the Access/Jet boolean type. The UPDATE turns the flag on for every
            ' existing debtor, so old rows behave as if employment was selected.
            m_strSQL = "SELECT DoEmployment1 FROM Debtors;"
            ReadMain4()
        Catch ex As Exception
            m_strSQL = "ALTER TABLE Debtors ADD COLUMN DoEmployment1 yesno;"
            WriteMain()
            m_strSQL = "UPDATE Debtors SET DoEmployment1 = True;"
            WriteMain()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        'Debtors
        Try
            ' Same as the step above, for the second employment flag.
            m_strSQL = "SELECT DoEmployment2 FROM Debtors;"
            ReadMain4()
        Catch ex As Exception
            m_strSQL = "ALTER TABLE Debtors ADD COLUMN DoEmployment2 yesno;"
            WriteMain()
            m_strSQL = "UPDATE Debtors SET DoEmployment2 = True;"
            WriteMain()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        'ProgramSettings
        Try
            ' ProgramSettings is read over m_Connection2 rather than through ReadMain4. The
            ' connection is reopened through GetConnection2 when it is Closed or Broken; using Or
            ' instead of OrElse only means both State reads are evaluated.
            m_strSQL = "SELECT ActivateESearch1 FROM ProgramSettings;"
            If m_Connection2.State = ConnectionState.Closed Or m_Connection2.State = ConnectionState.Broken Then GetConnection2()
            m_daDataAdapter = New OleDb.OleDbDataAdapter(m_strSQL, m_Connection2)
            ' The table is cleared before Fill so that the probe does not add rows on top of those
            ' left by an earlier query.
            m_recSelect.Clear()
            m_daDataAdapter.Fill(m_recSelect)
        Catch ex As Exception
            ' The missing column is added through m_command2 rather than WriteMain, matching the
            ' separate connection used for the probe.
            m_strSQL = "ALTER TABLE ProgramSettings ADD COLUMN ActivateESearch1 yesno;"
            If m_Connection2.State = ConnectionState.Closed Or m_Connection2.State = ConnectionState.Broken Then GetConnection2()
            m_command2.CommandText = m_strSQL
            m_command2.ExecuteNonQuery()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        'ProgramSettings
        Try
            ' Second ESearch activation flag on ProgramSettings, probed and added over the same
            ' separate connection.
            m_strSQL = "SELECT ActivateESearch2 FROM ProgramSettings;"
            If m_Connection2.State = ConnectionState.Closed Or m_Connection2.State = ConnectionState.Broken Then GetConnection2()
            m_daDataAdapter = New OleDb.OleDbDataAdapter(m_strSQL, m_Connection2)
            m_recSelect.Clear()
            m_daDataAdapter.Fill(m_recSelect)
        Catch ex As Exception
            m_strSQL = "ALTER TABLE ProgramSettings ADD COLUMN ActivateESearch2 yesno;"
            If m_Connection2.State = ConnectionState.Closed Or m_Connection2.State = ConnectionState.Broken Then GetConnection2()
            m_command2.CommandText = m_strSQL
            m_command2.ExecuteNonQuery()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        'ProgramSettings
        Try
            ' ESearchCount1 is stored as char(3) text, so it holds at most three characters, for
            ' example "999". Existing settings rows get '10'.
            m_strSQL = "SELECT ESearchCount1 FROM ProgramSettings;"
            If m_Connection2.State = ConnectionState.Closed Or m_Connection2.State = ConnectionState.Broken Then GetConnection2()
            m_daDataAdapter = New OleDb.OleDbDataAdapter(m_strSQL, m_Connection2)
            m_recSelect.Clear()
            m_daDataAdapter.Fill(m_recSelect)
        Catch ex As Exception
            ' The ALTER and the UPDATE each recheck the connection state first, because either
            ' statement may find m_Connection2 closed.
            m_strSQL = "ALTER TABLE ProgramSettings ADD COLUMN ESearchCount1 char(3);"
            If m_Connection2.State = ConnectionState.Closed Or m_Connection2.State = ConnectionState.Broken Then GetConnection2()
            m_command2.CommandText = m_strSQL
            m_command2.ExecuteNonQuery()
            m_strSQL = "UPDATE ProgramSettings SET ESearchCount1 = '10';"
            If m_Connection2.State = ConnectionState.Closed Or m_Connection2.State = ConnectionState.Broken Then GetConnection2()
            m_command2.CommandText = m_strSQL
            m_command2.ExecuteNonQuery()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        'ProgramSettings
        Try
            ' Second search count, with the same three-character text column and '10' default.
            m_strSQL = "SELECT ESearchCount2 FROM ProgramSettings;"
            If m_Connection2.State = ConnectionState.Closed Or m_Connection2.State = ConnectionState.Broken Then GetConnection2()
            m_daDataAdapter = New OleDb.OleDbDataAdapter(m_strSQL, m_Connection2)
            m_recSelect.Clear()
            m_daDataAdapter.Fill(m_recSelect)
        Catch ex As Exception
            m_strSQL = "ALTER TABLE ProgramSettings ADD COLUMN ESearchCount2 char(3);"
            If m_Connection2.State = ConnectionState.Closed Or m_Connection2.State = ConnectionState.Broken Then GetConnection2()
            m_command2.CommandText = m_strSQL
            m_command2.ExecuteNonQuery()
            m_strSQL = "UPDATE ProgramSettings SET ESearchCount2 = '10';"
            If m_Connection2.State = ConnectionState.Closed Or m_Connection2.State = ConnectionState.Broken Then GetConnection2()
            m_command2.CommandText = m_strSQL
            m_command2.ExecuteNonQuery()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        'DBChanges
        Try
            ' Marker probe for the one-time rebuild of the active payment and garnishment flags in
            ' Judgment and Debtors.
            m_strSQL = "SELECT ResetGarn20110822 FROM DBChanges;"
            ReadMain4()
        Catch ex As Exception
            'Judgmentch Make all Garnishments and Payments Inactive
            m_strSQL = "UPDATE Judgment SET Active_Execution = False, ActivePayments = False;"
            ' Every flag is cleared first and then selectively turned back on by the two loops
            ' below. Running the loops before this clearing step would wipe out what they set.
            WriteMain()
            m_strSQL = "UPDATE Debtors SET Active_Execution = False, Active_Payment = False;"
            WriteMain()

            'Judgmentch turn back on all active Payments
            m_strSQL = "SELECT IdNumber, AccountNumber"
            m_strSQL = m_strSQL & " FROM DebtorLetters WHERE Letter12 = True;"
            ReadMain4()
            ' The Count check only skips the loop; a For from 0 to -1 would run no times anyway.
            If m_recSelectMain4.Rows.Count > 0 Then
                ' shoCounter is an Integer, so this loop covers every row that was read.
                For shoCounter = 0 To m_recSelectMain4.Rows.Count - 1
                    ' The values are trimmed because char columns come back padded with spaces,
                    ' and padded text would be built into the WHERE clauses below.
                    strIDNumber = Trim(m_recSelectMain4.Rows(shoCounter)("IdNumber").ToString)
                    strAcctNumber = Trim(m_recSelectMain4.Rows(shoCounter)("AccountNumber").ToString)
                    'Judgment ActivePayments
                    m_strSQL = "UPDATE Judgment SET ActivePayments = True"
                    ' Single quotes are doubled so that the value stays inside the SQL string
                    ' literal; for example, O'Neil becomes O''Neil. The match is on AccountNumber
                    ' alone, so every Judgment row carrying that account number is switched on.
                    m_strSQL = m_strSQL & " WHERE AccountNumber = '" & Replace(strAcctNumber, "'", "''") & "';"
                    WriteMain()

                    'Debtors Active_Payments
                    m_strSQL = "UPDATE Debtors SET Active_Payment = True"
                    ' Debtors rows are matched by IdNumber, the debtor key taken from the same
                    ' DebtorLetters row.
                    m_strSQL = m_strSQL & " WHERE IdNumber = '" & Replace(strIDNumber, "'", "''") & "';"
                    WriteMain()
                Next
            End If

            'Judgmentch turn back on all active Garnishments
            m_strSQL = "SELECT Garnishments.AccountNumber, DebtorIndex.IdNumber"
            m_strSQL = m_strSQL & " FROM (Garnishments INNER JOIN Judgment ON"
            m_strSQL = m_strSQL & " (Judgment.OnlineID = Garnishments.OnlineID) AND"
            m_strSQL = m_strSQL & " (Garnishments.AccountNumber = Judgment.AccountNumber))"
            m_strSQL = m_strSQL & " INNER JOIN DebtorIndex ON (Judgment.OnlineID ="
            m_strSQL = m_strSQL & " DebtorIndex.OnlineID) AND (Judgment.AccountNumber ="
            m_strSQL = m_strSQL & " DebtorIndex.AccountNumber)"
            m_strSQL = m_strSQL & " WHERE Garnishments.ActiveGarnishment = True;"
            ' The rows are then read from m_recSelectMain4, in the same way as after the letters
            ' query above.
            ReadMain4()
            If m_recSelectMain4.Rows.Count > 0 Then
                For shoCounter = 0 To m_recSelectMain4.Rows.Count - 1
                    strIDNumber = Trim(m_recSelectMain4.Rows(shoCounter)("IdNumber").ToString)
                    strAcctNumber = Trim(m_recSelectMain4.Rows(shoCounter)("AccountNumber").ToString)
                    'Judgment Active_Execution
                    m_strSQL = "UPDATE Judgment SET Active_Execution = True"
                    ' The execution flag is restored per account number, just as the payment flag
                    ' was restored in the first loop.
                    m_strSQL = m_strSQL & " WHERE AccountNumber = '" & Replace(strAcctNumber, "'", "''") & "';"
                    WriteMain()

                    'Debtors Active_Execution
                    m_strSQL = "UPDATE Debtors SET Active_Execution = True"
                    m_strSQL = m_strSQL & " WHERE IdNumber = '" & Replace(strIDNumber, "'", "''") & "';"
                    WriteMain()
                Next
            End If

            ' The marker is added last. If any statement in this conversion throws, the method
            ' ends without the marker, and the next run repeats the conversion from its first
            ' clearing step.
            m_strSQL = "ALTER TABLE DBChanges ADD COLUMN ResetGarn20110822 Char(1);"
            WriteMain()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        'Payment1
        For shoCounter = 1 To 18
            'ExpenseAmount
            Try
                ' Loops over suffixes 1 through 18, so 54 Payment1 columns are checked in all.
                ' Trim(CStr(7)) gives "7", which makes the name ExpenseAmount7.
                m_strSQL = "SELECT ExpenseAmount" + Trim(CStr(shoCounter)) + " FROM Payment1;"
                ReadMain4()
                ' The DROP is reached only when the probe succeeded. Each of the three column
                ' families has its own Try, so a missing ExpenseAmount column does not stop the
                ' ExpenseDate and ExpenseMemo drops.
                m_strSQL = "ALTER TABLE Payment1 DROP COLUMN ExpenseAmount" + Trim(CStr(shoCounter)) + ";"
                WriteMain()
            Catch ex As Exception
            End Try

            'ExpenseDate
            Try
                ' Same probe-then-drop step for the date column with the current suffix.
                m_strSQL = "SELECT ExpenseDate" + Trim(CStr(shoCounter)) + " FROM Payment1;"
                ReadMain4()
                m_strSQL = "ALTER TABLE Payment1 DROP COLUMN ExpenseDate" + Trim(CStr(shoCounter)) + ";"
                WriteMain()
            Catch ex As Exception
            End Try

            'ExpenseMemo
            Try
                ' Same probe-then-drop step for the memo column with the current suffix.
                m_strSQL = "SELECT ExpenseMemo" + Trim(CStr(shoCounter)) + " FROM Payment1;"
                ReadMain4()
                m_strSQL = "ALTER TABLE Payment1 DROP COLUMN ExpenseMemo" + Trim(CStr(shoCounter)) + ";"
                WriteMain()
            Catch ex As Exception
            End Try

            'Update the progress bar
            m_shoStatusBar = m_shoStatusBar + 1
            If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
            ProgressBar1.Value = m_shoStatusBar
            ProgressBar1.Refresh()
            Cursor.Current = Cursors.WaitCursor
            Application.DoEvents()
        Next shoCounter

        'SubPrime
        Try
            ' SubPrime address columns are dropped one at a time, each only if its probe finds it.
            m_strSQL = "SELECT YourStreetAddress FROM SubPrime;"
            ReadMain4()
            m_strSQL = "ALTER TABLE SubPrime DROP COLUMN YourStreetAddress;"
            WriteMain()
        Catch ex As Exception
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        'SubPrime
        Try
            ' Drop step for the city column, absorbed silently if the column is already gone.
            m_strSQL = "SELECT YourCity FROM SubPrime;"
            ReadMain4()
            m_strSQL = "ALTER TABLE SubPrime DROP COLUMN YourCity;"
            WriteMain()
        Catch ex As Exception
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        'SubPrime
        Try
            ' Drop step for the state column, absorbed silently if the column is already gone.
            m_strSQL = "SELECT YourState FROM SubPrime;"
            ReadMain4()
            m_strSQL = "ALTER TABLE SubPrime DROP COLUMN YourState;"
            WriteMain()
        Catch ex As Exception
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        'SubPrime
        Try
            ' Drop step for the zip column, absorbed silently if the column is already gone.
            m_strSQL = "SELECT YourZipCode FROM SubPrime;"
            ReadMain4()
            m_strSQL = "ALTER TABLE SubPrime DROP COLUMN YourZipCode;"
            WriteMain()
        Catch ex As Exception
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        'Subprime
        Try
            ' Source is a five-character text column; existing Subprime rows are marked 'SP'.
            m_strSQL = "SELECT Source FROM Subprime;"
            ReadMain4()
        Catch ex As Exception
            m_strSQL = "ALTER TABLE Subprime ADD Column Source char(5);"
            WriteMain()
            m_strSQL = "UPDATE Subprime SET Source = 'SP';"
            WriteMain()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        'Subprime
        Try
            ' Same probe as the step above; it only adds the column if that step left it missing.
            m_strSQL = "SELECT Source FROM Subprime;"
            ReadMain4()
        Catch ex As Exception
            m_strSQL = "ALTER TABLE Subprime ADD Column Source char(5);"
            WriteMain()
            m_strSQL = "UPDATE Subprime SET Source = 'SP';"
            WriteMain()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        'Subprime2
        Try
            ' Subprime2 gains EmployerZip as ten-character text, with no default value.
            m_strSQL = "SELECT EmployerZip FROM Subprime2;"
            ReadMain4()
        Catch ex As Exception
            m_strSQL = "ALTER TABLE Subprime2 ADD Column EmployerZip char(10);"
            WriteMain()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        'Subprime2
        Try
            ' Other1 allows up to 160 characters and starts out Null for existing rows.
            m_strSQL = "SELECT Other1 FROM Subprime2;"
            ReadMain4()
        Catch ex As Exception
            m_strSQL = "ALTER TABLE Subprime2 ADD Column Other1 char(160);"
            WriteMain()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        'Subprime2
        Try
            ' DOB is stored as ten-character text here, not as DateTime.
            m_strSQL = "SELECT DOB FROM Subprime2;"
            ReadMain4()
        Catch ex As Exception
            m_strSQL = "ALTER TABLE Subprime2 ADD Column DOB char(10);"
            WriteMain()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        'CompanyInfo
        Try
            ' OnlineID is 34-character text and is filled from p_strCompanyID, so that value must
            ' be set before this method runs.
            m_strSQL = "SELECT OnlineID FROM CompanyInfo;"
            ReadMain4()
        Catch ex As Exception
            m_strSQL = "ALTER TABLE CompanyInfo ADD Column OnlineID char(34);"
            WriteMain()
            ' Quotes in the company ID are doubled, and every CompanyInfo row receives the same
            ' value.
            m_strSQL = "UPDATE CompanyInfo SET OnlineID = '" & Replace(p_strCompanyID, "'", "''") & "';"
            WriteMain()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        'RPSyncSingle
        '2011-09-30: Changes for Single
        Try
            ' The probe checks AutoNumber, the column added last, so the step only counts as done
            ' once both the CREATE and the ALTER have run.
            m_strSQL = "SELECT AutoNumber FROM RPSyncSingle;"
            ReadMain4()
        Catch ex As Exception
            m_strSQL = "CREATE TABLE RPSyncSingle (OnlineID Char(34));"
            WriteMain()
            ' COUNTER is the Jet auto-increment type. The named constraint makes AutoNumber the
            ' primary key, which the CREATE statement above left without one.
            m_strSQL = "ALTER TABLE RPSyncSingle ADD COLUMN AutoNumber COUNTER CONSTRAINT"
            m_strSQL = m_strSQL & " AutoNumber PRIMARY KEY;"
            WriteMain()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        'RPSyncWipe
        '2011-09-30: Changes for Single
        Try
            ' RPSyncWipe is created with the same two-column layout as RPSyncSingle.
            m_strSQL = "SELECT AutoNumber FROM RPSyncWipe;"
            ReadMain4()
        Catch ex As Exception
            m_strSQL = "CREATE TABLE RPSyncWipe (OnlineID Char(34));"
            WriteMain()
            m_strSQL = "ALTER TABLE RPSyncWipe ADD COLUMN AutoNumber COUNTER CONSTRAINT"
            m_strSQL = m_strSQL & " AutoNumber PRIMARY KEY;"
            WriteMain()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        'UserDebtPools
        '2011-10-05: Changes for Single
        Try
            ' WipeRow yesno flags are added to several tables in turn. Existing rows receive no
            ' value from these steps.
            m_strSQL = "SELECT WipeRow FROM UserDebtPools;"
            ReadMain4()
        Catch ex As Exception
            m_strSQL = "ALTER TABLE UserDebtPools ADD COLUMN WipeRow yesno;"
            WriteMain()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        'StateAPRHistory
        '2011-10-05: Changes for Single
        Try
            ' WipeRow for StateAPRHistory, added the same way and with no value for existing rows.
            m_strSQL = "SELECT WipeRow FROM StateAPRHistory;"
            ReadMain4()
        Catch ex As Exception
            m_strSQL = "ALTER TABLE StateAPRHistory ADD COLUMN WipeRow yesno;"
            WriteMain()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        'Users
        '2011-10-05: Changes for Single
        Try
            ' Users lives on the same separate connection as ProgramSettings, so its probe and
            ' ALTER use m_Connection2.
            m_strSQL = "SELECT WipeRow FROM Users;"
            If m_Connection2.State = ConnectionState.Closed Or m_Connection2.State = ConnectionState.Broken Then GetConnection2()
            m_daDataAdapter = New OleDb.OleDbDataAdapter(m_strSQL, m_Connection2)
            m_recSelect.Clear()
            m_daDataAdapter.Fill(m_recSelect)
        Catch ex As Exception
            m_strSQL = "ALTER TABLE Users ADD COLUMN WipeRow yesno;"
            If m_Connection2.State = ConnectionState.Closed Or m_Connection2.State = ConnectionState.Broken Then GetConnection2()
            m_command2.CommandText = m_strSQL
            m_command2.ExecuteNonQuery()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        'DebtPools
        '2011-10-05: Changes for Single
        Try
            ' WipeRow for DebtPools, added through the main database.
            m_strSQL = "SELECT WipeRow FROM DebtPools;"
            ReadMain4()
        Catch ex As Exception
            m_strSQL = "ALTER TABLE DebtPools ADD COLUMN WipeRow yesno;"
            WriteMain()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        'LetterHeaders
        '2011-10-05: Changes for Single
        Try
            ' WipeRow for LetterHeaders, added through the main database.
            m_strSQL = "SELECT WipeRow FROM LetterHeaders;"
            ReadMain4()
        Catch ex As Exception
            m_strSQL = "ALTER TABLE LetterHeaders ADD COLUMN WipeRow yesno;"
            WriteMain()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        'Status
        '2011-10-05: Changes for Single
        Try
            ' WipeRow for Status, added through the main database.
            m_strSQL = "SELECT WipeRow FROM Status;"
            ReadMain4()
        Catch ex As Exception
            m_strSQL = "ALTER TABLE Status ADD COLUMN WipeRow yesno;"
            WriteMain()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        'ProgramSettings
        Try
            ' This and the drops that follow have no probe. The DROP itself throws when the column
            ' is missing, and the empty Catch absorbs that, so running them again does nothing.
            m_strSQL = "ALTER TABLE ProgramSettings DROP COLUMN CanPushDone;"
            If m_Connection2.State = ConnectionState.Closed Or m_Connection2.State = ConnectionState.Broken Then GetConnection2()
            m_command2.CommandText = m_strSQL
            m_command2.ExecuteNonQuery()
        Catch ex As Exception
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        'ProgramSettings
        Try
            ' Drop-only step on ProgramSettings over the separate connection, absorbed if the
            ' column is gone.
            m_strSQL = "ALTER TABLE ProgramSettings DROP COLUMN PriceDone;"
            If m_Connection2.State = ConnectionState.Closed Or m_Connection2.State = ConnectionState.Broken Then GetConnection2()
            m_command2.CommandText = m_strSQL
            m_command2.ExecuteNonQuery()
        Catch ex As Exception
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        'ProgramSettings
        Try
            ' Drop-only step on ProgramSettings, absorbed if the column is gone.
            m_strSQL = "ALTER TABLE ProgramSettings DROP COLUMN CreditDone;"
            If m_Connection2.State = ConnectionState.Closed Or m_Connection2.State = ConnectionState.Broken Then GetConnection2()
            m_command2.CommandText = m_strSQL
            m_command2.ExecuteNonQuery()
        Catch ex As Exception
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        'ProgramSettings
        Try
            ' Drop-only step on ProgramSettings, absorbed if the column is gone.
            m_strSQL = "ALTER TABLE ProgramSettings DROP COLUMN CanPull;"
            If m_Connection2.State = ConnectionState.Closed Or m_Connection2.State = ConnectionState.Broken Then GetConnection2()
            m_command2.CommandText = m_strSQL
            m_command2.ExecuteNonQuery()
        Catch ex As Exception
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        'ProgramSettings
        Try
            ' Drop-only step on ProgramSettings, absorbed if the column is gone.
            m_strSQL = "ALTER TABLE ProgramSettings DROP COLUMN PushRequested;"
            If m_Connection2.State = ConnectionState.Closed Or m_Connection2.State = ConnectionState.Broken Then GetConnection2()
            m_command2.CommandText = m_strSQL
            m_command2.ExecuteNonQuery()
        Catch ex As Exception
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        'ProgramSettings
        Try
            ' Drop-only step on ProgramSettings, absorbed if the column is gone.
            m_strSQL = "ALTER TABLE ProgramSettings DROP COLUMN PullRequested;"
            If m_Connection2.State = ConnectionState.Closed Or m_Connection2.State = ConnectionState.Broken Then GetConnection2()
            m_command2.CommandText = m_strSQL
            m_command2.ExecuteNonQuery()
        Catch ex As Exception
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        'ProgramSettings
        Try
            ' Drop-only step on ProgramSettings, absorbed if the column is gone.
            m_strSQL = "ALTER TABLE ProgramSettings DROP COLUMN CanNotPush;"
            If m_Connection2.State = ConnectionState.Closed Or m_Connection2.State = ConnectionState.Broken Then GetConnection2()
            m_command2.CommandText = m_strSQL
            m_command2.ExecuteNonQuery()
        Catch ex As Exception
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        'ProgramSettings
        Try
            ' Drop-only step on ProgramSettings, absorbed if the column is gone.
            m_strSQL = "ALTER TABLE ProgramSettings DROP COLUMN PullPrice;"
            If m_Connection2.State = ConnectionState.Closed Or m_Connection2.State = ConnectionState.Broken Then GetConnection2()
            m_command2.CommandText = m_strSQL
            m_command2.ExecuteNonQuery()
        Catch ex As Exception
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        'ProgramSettings
        Try
            ' Drop-only step on ProgramSettings, absorbed if the column is gone.
            m_strSQL = "ALTER TABLE ProgramSettings DROP COLUMN JudgePull;"
            If m_Connection2.State = ConnectionState.Closed Or m_Connection2.State = ConnectionState.Broken Then GetConnection2()
            m_command2.CommandText = m_strSQL
            m_command2.ExecuteNonQuery()
        Catch ex As Exception
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        'ProgramSettings
        Try
            ' Drop-only step on ProgramSettings, absorbed if the column is gone.
            m_strSQL = "ALTER TABLE ProgramSettings DROP COLUMN PullPriceJudge;"
            If m_Connection2.State = ConnectionState.Closed Or m_Connection2.State = ConnectionState.Broken Then GetConnection2()
            m_command2.CommandText = m_strSQL
            m_command2.ExecuteNonQuery()
        Catch ex As Exception
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        'ProgramSettings
        Try
            ' Drop-only step on ProgramSettings, absorbed if the column is gone.
            m_strSQL = "ALTER TABLE ProgramSettings DROP COLUMN MinReq;"
            If m_Connection2.State = ConnectionState.Closed Or m_Connection2.State = ConnectionState.Broken Then GetConnection2()
            m_command2.CommandText = m_strSQL
            m_command2.ExecuteNonQuery()
        Catch ex As Exception
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        'ProgramSettings
        Try
            ' Drop-only step on ProgramSettings, absorbed if the column is gone.
            m_strSQL = "ALTER TABLE ProgramSettings DROP COLUMN CanPush;"
            If m_Connection2.State = ConnectionState.Closed Or m_Connection2.State = ConnectionState.Broken Then GetConnection2()
            m_command2.CommandText = m_strSQL
            m_command2.ExecuteNonQuery()
        Catch ex As Exception
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        'PreferencesOther
        Try
            ' These three PreferencesOther columns must exist before the move step below, which
            ' writes into them.
            m_strSQL = "SELECT AssignDeleted FROM PreferencesOther;"
            ReadMain4()
        Catch ex As Exception
            m_strSQL = "ALTER TABLE PreferencesOther ADD COLUMN AssignDeleted char(15);"
            WriteMain()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        'PreferencesOther
        Try
            ' Second destination column for the move below, also 15 characters wide.
            m_strSQL = "SELECT AssignDefault FROM PreferencesOther;"
            ReadMain4()
        Catch ex As Exception
            m_strSQL = "ALTER TABLE PreferencesOther ADD COLUMN AssignDefault char(15);"
            WriteMain()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        'PreferencesOther
        Try
            ' CompanyUser is 25 characters wide in PreferencesOther.
            m_strSQL = "SELECT CompanyUser FROM PreferencesOther;"
            ReadMain4()
        Catch ex As Exception
            m_strSQL = "ALTER TABLE PreferencesOther ADD COLUMN CompanyUser char(25);"
            WriteMain()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        'DBChanges
        Try
            ' Marker probe for moving the three assignment settings from ProgramSettings into
            ' PreferencesOther.
            m_strSQL = "SELECT TranProSet20111120 FROM DBChanges;"
            ReadMain4()
        Catch ex As Exception
            ' Reads the three old columns over m_Connection2. If ProgramSettings no longer has
            ' them, this Fill throws inside the Catch and the method ends here without adding the
            ' marker.
            m_strSQL = "SELECT AssignDeleted, AssignDefault, CompanyUser"
            m_strSQL = m_strSQL & " FROM ProgramSettings;"
            If m_Connection2.State = ConnectionState.Closed Or m_Connection2.State = ConnectionState.Broken Then GetConnection2()
            ' A separate adapter and table, m_daDataAdapterPr and m_recSelectPr, are used, so
            ' m_recSelect and m_recSelectMain4 are not disturbed.
            m_daDataAdapterPr = New OleDb.OleDbDataAdapter(m_strSQL, m_Connection2)
            m_recSelectPr.Clear()
            m_daDataAdapterPr.Fill(m_recSelectPr)
            ' Only the first settings row is copied. With no rows, nothing is copied, but the
            ' marker is still added and the old columns are still dropped.
            If m_recSelectPr.Rows.Count > 0 Then
                strWhoAssigned = Trim(m_recSelectPr.Rows(0)("AssignDeleted").ToString)
                strSource = Trim(m_recSelectPr.Rows(0)("AssignDefault").ToString)
                strCompanyUser = Trim(m_recSelectPr.Rows(0)("CompanyUser").ToString)

                'PreferencesOther
                m_strSQL = "UPDATE PreferencesOther SET"
                m_strSQL = m_strSQL & " AssignDeleted = '" & Replace(strWhoAssigned, "'", "''") & "'"
                m_strSQL = m_strSQL & ", AssignDefault = '" & Replace(strSource, "'", "''") & "'"
                m_strSQL = m_strSQL & ", CompanyUser = '" & Replace(strCompanyUser, "'", "''") & "'"
                m_strSQL = m_strSQL & ";"
                WriteMain()
            End If

            'DBChanges
            m_strSQL = "ALTER TABLE DBChanges ADD COLUMN TranProSet20111120 Char(1);"
            WriteMain()

            'ProgramSettings
            Try
                ' The inner Catch uses ex2 because ex is already the variable of the enclosing
                ' Catch.
                m_strSQL = "ALTER TABLE ProgramSettings DROP COLUMN AssignDeleted;"
                If m_Connection2.State = ConnectionState.Closed Or m_Connection2.State = ConnectionState.Broken Then GetConnection2()
                m_command2.CommandText = m_strSQL
                m_command2.ExecuteNonQuery()
            Catch ex2 As Exception
            End Try
            ' These extra progress steps only run when the move happens, so on that run this block
            ' advances the bar four times instead of once.
            m_shoStatusBar = m_shoStatusBar + 1
            If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
            ProgressBar1.Value = m_shoStatusBar
            ProgressBar1.Refresh()
            Cursor.Current = Cursors.WaitCursor
            Application.DoEvents()

            'ProgramSettings
            Try
                ' Second old column removed after the copy; a failure is absorbed.
                m_strSQL = "ALTER TABLE ProgramSettings DROP COLUMN AssignDefault;"
                If m_Connection2.State = ConnectionState.Closed Or m_Connection2.State = ConnectionState.Broken Then GetConnection2()
                m_command2.CommandText = m_strSQL
                m_command2.ExecuteNonQuery()
            Catch ex2 As Exception
            End Try
            m_shoStatusBar = m_shoStatusBar + 1
            If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
            ProgressBar1.Value = m_shoStatusBar
            ProgressBar1.Refresh()
            Cursor.Current = Cursors.WaitCursor
            Application.DoEvents()

            'ProgramSettings
            Try
                ' Third old column removed after the copy; a failure is absorbed.
                m_strSQL = "ALTER TABLE ProgramSettings DROP COLUMN CompanyUser;"
                If m_Connection2.State = ConnectionState.Closed Or m_Connection2.State = ConnectionState.Broken Then GetConnection2()
                m_command2.CommandText = m_strSQL
                m_command2.ExecuteNonQuery()
            Catch ex2 As Exception
            End Try
            m_shoStatusBar = m_shoStatusBar + 1
            If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
            ProgressBar1.Value = m_shoStatusBar
            ProgressBar1.Refresh()
            Cursor.Current = Cursors.WaitCursor
            Application.DoEvents()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        'Payment1
        Try
            ' CPaidTo2 through CPaidTo12 are each one-character text columns, and existing
            ' Payment1 rows get '1'.
            m_strSQL = "SELECT CPaidTo2 FROM Payment1;"
            ReadMain4()
        Catch ex As Exception
            m_strSQL = "ALTER TABLE Payment1 ADD COLUMN CPaidTo2 char(1);"
            WriteMain()
            m_strSQL = "UPDATE Payment1 SET CPaidTo2 = '1';"
            WriteMain()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        'Payment1
        Try
            ' Same add-and-default step for CPaidTo3.
            m_strSQL = "SELECT CPaidTo3 FROM Payment1;"
            ReadMain4()
        Catch ex As Exception
            m_strSQL = "ALTER TABLE Payment1 ADD COLUMN CPaidTo3 char(1);"
            WriteMain()
            m_strSQL = "UPDATE Payment1 SET CPaidTo3 = '1';"
            WriteMain()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        'Payment1
        Try
            ' Same add-and-default step for CPaidTo4.
            m_strSQL = "SELECT CPaidTo4 FROM Payment1;"
            ReadMain4()
        Catch ex As Exception
            m_strSQL = "ALTER TABLE Payment1 ADD COLUMN CPaidTo4 char(1);"
            WriteMain()
            m_strSQL = "UPDATE Payment1 SET CPaidTo4 = '1';"
            WriteMain()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        'Payment1
        Try
            ' Same add-and-default step for CPaidTo5.
            m_strSQL = "SELECT CPaidTo5 FROM Payment1;"
            ReadMain4()
        Catch ex As Exception
            m_strSQL = "ALTER TABLE Payment1 ADD COLUMN CPaidTo5 char(1);"
            WriteMain()
            m_strSQL = "UPDATE Payment1 SET CPaidTo5 = '1';"
            WriteMain()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        'Payment1
        Try
            ' Same add-and-default step for CPaidTo6.
            m_strSQL = "SELECT CPaidTo6 FROM Payment1;"
            ReadMain4()
        Catch ex As Exception
            m_strSQL = "ALTER TABLE Payment1 ADD COLUMN CPaidTo6 char(1);"
            WriteMain()
            m_strSQL = "UPDATE Payment1 SET CPaidTo6 = '1';"
            WriteMain()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        'Payment1
        Try
            ' Same add-and-default step for CPaidTo7.
            m_strSQL = "SELECT CPaidTo7 FROM Payment1;"
            ReadMain4()
        Catch ex As Exception
            m_strSQL = "ALTER TABLE Payment1 ADD COLUMN CPaidTo7 char(1);"
            WriteMain()
            m_strSQL = "UPDATE Payment1 SET CPaidTo7 = '1';"
            WriteMain()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        'Payment1
        Try
            ' Same add-and-default step for CPaidTo8.
            m_strSQL = "SELECT CPaidTo8 FROM Payment1;"
            ReadMain4()
        Catch ex As Exception
            m_strSQL = "ALTER TABLE Payment1 ADD COLUMN CPaidTo8 char(1);"
            WriteMain()
            m_strSQL = "UPDATE Payment1 SET CPaidTo8 = '1';"
            WriteMain()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        'Payment1
        Try
            ' Same add-and-default step for CPaidTo9.
            m_strSQL = "SELECT CPaidTo9 FROM Payment1;"
            ReadMain4()
        Catch ex As Exception
            m_strSQL = "ALTER TABLE Payment1 ADD COLUMN CPaidTo9 char(1);"
            WriteMain()
            m_strSQL = "UPDATE Payment1 SET CPaidTo9 = '1';"
            WriteMain()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        'Payment1
        Try
            ' Same add-and-default step for CPaidTo10.
            m_strSQL = "SELECT CPaidTo10 FROM Payment1;"
            ReadMain4()
        Catch ex As Exception
            m_strSQL = "ALTER TABLE Payment1 ADD COLUMN CPaidTo10 char(1);"
            WriteMain()
            m_strSQL = "UPDATE Payment1 SET CPaidTo10 = '1';"
            WriteMain()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        'Payment1
        Try
            ' Same add-and-default step for CPaidTo11.
            m_strSQL = "SELECT CPaidTo11 FROM Payment1;"
            ReadMain4()
        Catch ex As Exception
            m_strSQL = "ALTER TABLE Payment1 ADD COLUMN CPaidTo11 char(1);"
            WriteMain()
            m_strSQL = "UPDATE Payment1 SET CPaidTo11 = '1';"
            WriteMain()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        'Payment1
        Try
            ' Same add-and-default step for CPaidTo12.
            m_strSQL = "SELECT CPaidTo12 FROM Payment1;"
            ReadMain4()
        Catch ex As Exception
            m_strSQL = "ALTER TABLE Payment1 ADD COLUMN CPaidTo12 char(1);"
            WriteMain()
            m_strSQL = "UPDATE Payment1 SET CPaidTo12 = '1';"
            WriteMain()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        'Judgment
        Try
            ' The HistoryDate and CurrentDate columns are added before the history tables below
            ' are created. The empty copies made by SELECT INTO then include them.
            m_strSQL = "SELECT HistoryDate FROM Judgment;"
            ReadMain4()
        Catch ex As Exception
            m_strSQL = "ALTER TABLE Judgment ADD COLUMN HistoryDate DateTime;"
            WriteMain()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        'Payment1
        Try
            ' HistoryDate for Payment1, added before Payment1H is copied from it.
            m_strSQL = "SELECT HistoryDate FROM Payment1;"
            ReadMain4()
        Catch ex As Exception
            m_strSQL = "ALTER TABLE Payment1 ADD COLUMN HistoryDate DateTime;"
            WriteMain()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        'Expenses
        Try
            ' HistoryDate for Expenses, added before ExpensesH is copied from it.
            m_strSQL = "SELECT HistoryDate FROM Expenses;"
            ReadMain4()
        Catch ex As Exception
            m_strSQL = "ALTER TABLE Expenses ADD COLUMN HistoryDate DateTime;"
            WriteMain()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        'DefinedFields
        Try
            ' HistoryDate for DefinedFields, added before DefinedFieldsH is copied from it.
            m_strSQL = "SELECT HistoryDate FROM DefinedFields;"
            ReadMain4()
        Catch ex As Exception
            m_strSQL = "ALTER TABLE DefinedFields ADD COLUMN HistoryDate DateTime;"
            WriteMain()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        'DefinedFields
        Try
            ' CurrentDate for DefinedFields, added before DefinedFieldsH is copied from it.
            m_strSQL = "SELECT CurrentDate FROM DefinedFields;"
            ReadMain4()
        Catch ex As Exception
            m_strSQL = "ALTER TABLE DefinedFields ADD COLUMN CurrentDate DateTime;"
            WriteMain()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        'Expenses
        Try
            ' CurrentDate for Expenses, added before ExpensesH is copied from it.
            m_strSQL = "SELECT CurrentDate FROM Expenses;"
            ReadMain4()
        Catch ex As Exception
            m_strSQL = "ALTER TABLE Expenses ADD COLUMN CurrentDate DateTime;"
            WriteMain()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        'DBChanges
        Try
            ' Marker probe guarding creation of JudgmentH; rerunning SELECT INTO would fail once
            ' the table exists.
            m_strSQL = "SELECT CreateJudgmentH FROM DBChanges;"
            ReadMain4()
        Catch ex As Exception
            ' WHERE 1=0 is never true, so SELECT INTO creates JudgmentH with Judgment's columns
            ' and no rows.
            m_strSQL = "SELECT * INTO JudgmentH FROM Judgment WHERE 1=0;"
            WriteMain()
            m_strSQL = "ALTER TABLE DBChanges ADD COLUMN CreateJudgmentH Char(1);"
            WriteMain()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        'DBChanges
        Try
            m_strSQL = "SELECT CreatePayment1H FROM DBChanges;"
            ReadMain4()
        Catch ex As Exception
            ' Payment1H is created as an empty copy of Payment1's columns.
            m_strSQL = "SELECT * INTO Payment1H FROM Payment1 WHERE 1=0;"
            WriteMain()
            m_strSQL = "ALTER TABLE DBChanges ADD COLUMN CreatePayment1H Char(1);"
            WriteMain()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        'DBChanges
        Try
            m_strSQL = "SELECT CreateExpensesH FROM DBChanges;"
            ReadMain4()
        Catch ex As Exception
            ' ExpensesH is created as an empty copy of Expenses's columns.
            m_strSQL = "SELECT * INTO ExpensesH FROM Expenses WHERE 1=0;"
            WriteMain()
            m_strSQL = "ALTER TABLE DBChanges ADD COLUMN CreateExpensesH Char(1);"
            WriteMain()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        'DBChanges
        Try
            m_strSQL = "SELECT CreateDefinedFieldsH FROM DBChanges;"
            ReadMain4()
        Catch ex As Exception
            ' DefinedFieldsH is created as an empty copy of DefinedFields's columns.
            m_strSQL = "SELECT * INTO DefinedFieldsH FROM DefinedFields WHERE 1=0;"
            WriteMain()
            m_strSQL = "ALTER TABLE DBChanges ADD COLUMN CreateDefinedFieldsH Char(1);"
            WriteMain()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        '
        '**Corrects what was done on Version 3.20
        '
        'Judgments
        Try
            ' Only Judgment is probed, and the column is then dropped from both Judgment and
            ' JudgmentH. If the Judgment drop succeeds and the JudgmentH drop fails, the failure
            ' is absorbed, and later runs find the Judgment column gone and skip both drops.
            m_strSQL = "SELECT Creditor1_Per FROM Judgment;"
            ReadMain4()

            m_strSQL = "ALTER TABLE Judgment DROP COLUMN Creditor1_Per;"
            WriteMain()
            m_strSQL = "ALTER TABLE JudgmentH DROP COLUMN Creditor1_Per;"
            WriteMain()
        Catch ex As Exception
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        'Judgments
        Try
            ' Same paired drop for Creditor2_Per.
            m_strSQL = "SELECT Creditor2_Per FROM Judgment;"
            ReadMain4()

            m_strSQL = "ALTER TABLE Judgment DROP COLUMN Creditor2_Per;"
            WriteMain()
            m_strSQL = "ALTER TABLE JudgmentH DROP COLUMN Creditor2_Per;"
            WriteMain()
        Catch ex As Exception
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        'Judgments
        Try
            ' Same paired drop for CGrossPer1.
            m_strSQL = "SELECT CGrossPer1 FROM Judgment;"
            ReadMain4()

            m_strSQL = "ALTER TABLE Judgment DROP COLUMN CGrossPer1;"
            WriteMain()
            m_strSQL = "ALTER TABLE JudgmentH DROP COLUMN CGrossPer1;"
            WriteMain()
        Catch ex As Exception
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        'Judgments
        Try
            ' Same paired drop for CGrossPer2.
            m_strSQL = "SELECT CGrossPer2 FROM Judgment;"
            ReadMain4()

            m_strSQL = "ALTER TABLE Judgment DROP COLUMN CGrossPer2;"
            WriteMain()
            m_strSQL = "ALTER TABLE JudgmentH DROP COLUMN CGrossPer2;"
            WriteMain()
        Catch ex As Exception
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        'Judgments
        Try
            ' New Judgment columns are added to JudgmentH as well, keeping both tables' column
            ' lists aligned. The percentage is stored as five-character text, for example "12.50".
            m_strSQL = "SELECT PercentPrincipal2 FROM Judgment;"
            ReadMain4()
        Catch ex As Exception
            m_strSQL = "ALTER TABLE Judgment ADD COLUMN PercentPrincipal2 Char(5);"
            WriteMain()
            m_strSQL = "ALTER TABLE JudgmentH ADD COLUMN PercentPrincipal2 Char(5);"
            WriteMain()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        'Judgments
        Try
            ' Paired five-character text column for the second creditor-fee percentage.
            m_strSQL = "SELECT PercentCreditorFees2 FROM Judgment;"
            ReadMain4()
        Catch ex As Exception
            m_strSQL = "ALTER TABLE Judgment ADD COLUMN PercentCreditorFees2 Char(5);"
            WriteMain()
            m_strSQL = "ALTER TABLE JudgmentH ADD COLUMN PercentCreditorFees2 Char(5);"
            WriteMain()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        'Judgments
        Try
            ' Paired five-character text column for the second court-cost percentage.
            m_strSQL = "SELECT PercentCourtCosts2 FROM Judgment;"
            ReadMain4()
        Catch ex As Exception
            m_strSQL = "ALTER TABLE Judgment ADD COLUMN PercentCourtCosts2 Char(5);"
            WriteMain()
            m_strSQL = "ALTER TABLE JudgmentH ADD COLUMN PercentCourtCosts2 Char(5);"
            WriteMain()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        'Judgments
        Try
            ' MaxPayment2 uses the Jet currency type in both tables.
            m_strSQL = "SELECT MaxPayment2 FROM Judgment;"
            ReadMain4()
        Catch ex As Exception
            m_strSQL = "ALTER TABLE Judgment ADD COLUMN MaxPayment2 currency;"
            WriteMain()
            m_strSQL = "ALTER TABLE JudgmentH ADD COLUMN MaxPayment2 currency;"
            WriteMain()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        'DBChanges
        Try
            ' Marker probe for a one-time review entry on judgments that have a second creditor.
            m_strSQL = "SELECT Creditor2Review20111128 FROM DBChanges;"
            ReadMain4()
        Catch ex As Exception
            m_strSQL = "SELECT AccountNumber, WhoAssigned FROM Judgment"
            ' CreditorID2 > '' selects rows whose CreditorID2 holds non-empty text; rows with Null
            ' there are not selected, because a comparison with Null is never true.
            m_strSQL = m_strSQL & " WHERE CreditorID2 > '';"
            ReadMain4()
            If m_recSelectMain4.Rows.Count > 0 Then
                For shoCounter = 0 To m_recSelectMain4.Rows.Count - 1
                    strAcctNumber = Trim(m_recSelectMain4.Rows(shoCounter)("AccountNumber").ToString)
                    strWhoAssigned = Trim(m_recSelectMain4.Rows(shoCounter)("WhoAssigned").ToString)

                    'Judgment Population
                    m_strSQL = "UPDATE Judgment SET"
                    ' Review slot 10 is overwritten on each matching account and assigned to that
                    ' judgment's WhoAssigned. CStr(Today) stores the date as text in the current
                    ' culture's short date format.
                    m_strSQL = m_strSQL & " ReviewAssigned10 = '" & Replace(strWhoAssigned, "'", "''") & "'"
                    m_strSQL = m_strSQL & ", ReviewDate10 = '" & CStr(Today) & "'"
                    m_strSQL = m_strSQL & ", ReviewDescription10 = 'Review your Creditor 1 & 2 Percentages'"
                    ' Matching on AccountNumber alone updates every Judgment row with that
                    ' account, not just the row read.
                    m_strSQL = m_strSQL & " WHERE AccountNumber = '" & Replace(strAcctNumber, "'", "''") & "';"
                    WriteMain()
                Next
            End If

            'DBChanges
            m_strSQL = "ALTER TABLE DBChanges ADD COLUMN Creditor2Review20111128 Char(1);"
            WriteMain()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        'RPSyncSingle
        'This was for Sync Single
        Try
            ' Tagged is 50-character text in both sync tables and is empty for existing rows.
            m_strSQL = "SELECT Tagged FROM RPSyncSingle;"
            ReadMain4()
        Catch ex As Exception
            m_strSQL = "ALTER TABLE RPSyncSingle ADD COLUMN Tagged char(50);"
            WriteMain()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        'RPSyncWipe
        'This was for Sync Single
        Try
            ' Same Tagged column for RPSyncWipe.
            m_strSQL = "SELECT Tagged FROM RPSyncWipe;"
            ReadMain4()
        Catch ex As Exception
            m_strSQL = "ALTER TABLE RPSyncWipe ADD COLUMN Tagged char(50);"
            WriteMain()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        'Users
        Try
            ' PreferencePassword is added to Users over the separate connection. It must exist
            ' before the marker step below writes to it.
            m_strSQL = "SELECT PreferencePassword FROM Users;"
            If m_Connection2.State = ConnectionState.Closed Or m_Connection2.State = ConnectionState.Broken Then GetConnection2()
            m_daDataAdapter = New OleDb.OleDbDataAdapter(m_strSQL, m_Connection2)
            m_recSelect.Clear()
            m_daDataAdapter.Fill(m_recSelect)
        Catch ex As Exception
            m_strSQL = "ALTER TABLE Users ADD COLUMN PreferencePassword char(30);"
            If m_Connection2.State = ConnectionState.Closed Or m_Connection2.State = ConnectionState.Broken Then GetConnection2()
            m_command2.CommandText = m_strSQL
            m_command2.ExecuteNonQuery()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        'DBChanges
        Try
            ' Marker probe for the one-time copy of p_strPasswordTemp into every user's
            ' PreferencePassword.
            m_strSQL = "SELECT Pass20111204 FROM DBChanges;"
            ReadMain4()
        Catch ex As Exception
            ' The semicolon is added only when setting CommandText, never to m_strSQL itself, so
            ' the remote branch below can still append a WHERE clause. Locally there is no WHERE,
            ' so every Users row is set.
            m_strSQL = "UPDATE Users SET PreferencePassword = '" & Replace(p_strPasswordTemp, "'", "''") & "'"
            If m_Connection2.State = ConnectionState.Closed Or m_Connection2.State = ConnectionState.Broken Then GetConnection2()
            Try
                m_command2.CommandText = m_strSQL & ";"
                m_command2.ExecuteNonQuery()
            Catch exT1 As Exception
                ' Thread.Sleep takes milliseconds. With p_shoTimer = 500, each retry waits 1500
                ' ms, and the connection is reopened if needed before trying again, three attempts
                ' in all.
                Thread.Sleep(p_shoTimer * 3)
                If m_Connection2.State = ConnectionState.Closed Or m_Connection2.State = ConnectionState.Broken Then GetConnection2()
                Try
                    m_command2.CommandText = m_strSQL & ";"
                    m_command2.ExecuteNonQuery()
                Catch exT2 As Exception
                    Thread.Sleep(p_shoTimer * 3)
                    If m_Connection2.State = ConnectionState.Closed Or m_Connection2.State = ConnectionState.Broken Then GetConnection2()
                    Try
                        m_command2.CommandText = m_strSQL & ";"
                        m_command2.ExecuteNonQuery()
                    Catch exT3 As Exception
                        ' After the third failure the user is told, m_shoWhereToGo is set to 0 and
                        ' the method returns. This skips the remote update, the marker and every
                        ' later step, so the next run tries again.
                        MsgBox("RecoveryPro - Login Screen - " & "Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & exT3.Message & "   " & exT3.StackTrace & "     m_strSQL = " & m_strSQL & "        Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                        m_shoWhereToGo = 0
                        Exit Sub
                    End Try
                End Try
            End Try
            ' The remote copy runs only when both flags equal exactly 1.
            If p_shoHasOnline = 1 And p_shoHasInternet = 1 Then
                ' The WHERE clause limits the remote update to this company's rows; the final text
                ' has the form UPDATE Users SET PreferencePassword = '…' WHERE OnlineID = '…';.
                m_strSQL = m_strSQL & " WHERE OnlineID = '" & Replace(p_strCompanyID, "'", "''") & "';"
                ' The remote statement uses the same three-attempt pattern, sleeping p_shoTimer *
                ' 3 milliseconds between attempts, on m_ConnectionDB1 and m_commandDB1.
                If m_ConnectionDB1.State = ConnectionState.Closed Or m_ConnectionDB1.State = ConnectionState.Broken Then GetConnectionDB1()
                Try
                    m_commandDB1.CommandText = m_strSQL
                    m_commandDB1.ExecuteNonQuery()
                Catch exT1 As Exception
                    Thread.Sleep(p_shoTimer * 3)
                    If m_ConnectionDB1.State = ConnectionState.Closed Or m_ConnectionDB1.State = ConnectionState.Broken Then GetConnectionDB1()
                    Try
                        m_commandDB1.CommandText = m_strSQL
                        m_commandDB1.ExecuteNonQuery()
                    Catch exT2 As Exception
                        Thread.Sleep(p_shoTimer * 3)
                        If m_ConnectionDB1.State = ConnectionState.Closed Or m_ConnectionDB1.State = ConnectionState.Broken Then GetConnectionDB1()
                        Try
                            m_commandDB1.CommandText = m_strSQL
                            m_commandDB1.ExecuteNonQuery()
                        Catch exT3 As Exception
                            ' A third remote failure also sets m_shoWhereToGo to 0 and leaves the
                            ' method without adding the marker.
                            MsgBox("RecoveryPro - Login Screen - " & "Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & exT3.Message & "   " & exT3.StackTrace & "     m_strSQL = " & m_strSQL & "        Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            m_shoWhereToGo = 0
                            Exit Sub
                        End Try
                    End Try
                End Try
            End If
            'DBChanges
            m_strSQL = "ALTER TABLE DBChanges ADD COLUMN Pass20111204 Char(1);"
            WriteMain()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        'ProgramSettings
        Try
            ' Probe-then-drop for the old PreferencePassword column on ProgramSettings. It runs
            ' after the Users column exists, and failures are absorbed.
            m_strSQL = "SELECT PreferencePassword FROM ProgramSettings;"
            If m_Connection2.State = ConnectionState.Closed Or m_Connection2.State = ConnectionState.Broken Then GetConnection2()
            m_daDataAdapter = New OleDb.OleDbDataAdapter(m_strSQL, m_Connection2)
            m_recSelect.Clear()
            m_daDataAdapter.Fill(m_recSelect)

            'ProgramSettings
            m_strSQL = "ALTER TABLE ProgramSettings DROP COLUMN PreferencePassword;"
            If m_Connection2.State = ConnectionState.Closed Or m_Connection2.State = ConnectionState.Broken Then GetConnection2()
            m_command2.CommandText = m_strSQL
            m_command2.ExecuteNonQuery()
        Catch ex As Exception
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        'RPSyncPaidSearches
        '2011-12-14: Paid Searches Sync
        Try
            ' RPSyncPaidSearches is created with three text columns, then given the AutoNumber key
            ' in a second statement, the same way as the other sync tables.
            m_strSQL = "SELECT AutoNumber FROM RPSyncPaidSearches;"
            ReadMain4()
        Catch ex As Exception
            m_strSQL = "CREATE TABLE RPSyncPaidSearches (IDNumber Char(15),"
            m_strSQL = m_strSQL & " Tagged Char(50), OnlineID Char(34));"
            WriteMain()
            m_strSQL = "ALTER TABLE RPSyncPaidSearches ADD COLUMN AutoNumber COUNTER CONSTRAINT"
            m_strSQL = m_strSQL & " AutoNumber PRIMARY KEY;"
            WriteMain()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        'Creditors
        '2011-12-09: Change for single
        Try
            ' HistoryDate and CurrentDate are added to Creditors before CreditorsH is copied from
            ' it below.
            m_strSQL = "SELECT HistoryDate FROM Creditors;"
            ReadMain4()
        Catch ex As Exception
            m_strSQL = "ALTER TABLE Creditors ADD COLUMN HistoryDate DateTime;"
            WriteMain()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        'Creditors
        '2011-12-09: Change for single
        Try
            ' CurrentDate for Creditors, added before CreditorsH is copied from it.
            m_strSQL = "SELECT CurrentDate FROM Creditors;"
            ReadMain4()
        Catch ex As Exception
            m_strSQL = "ALTER TABLE Creditors ADD COLUMN CurrentDate DateTime;"
            WriteMain()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        'Debtors
        '2011-12-09: Change for single
        Try
            ' HistoryDate for Debtors, added before DebtorsH is copied from it.
            m_strSQL = "SELECT HistoryDate FROM Debtors;"
            ReadMain4()
        Catch ex As Exception
            m_strSQL = "ALTER TABLE Debtors ADD COLUMN HistoryDate DateTime;"
            WriteMain()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        'DBChanges
        '2011-12-09: Change for single
        Try
            m_strSQL = "SELECT CreateCreditorsH FROM DBChanges;"
            ReadMain4()
        Catch ex As Exception
            ' CreditorsH is created as an empty copy of Creditors's current columns.
            m_strSQL = "SELECT * INTO CreditorsH FROM Creditors WHERE 1=0;"
            WriteMain()
            m_strSQL = "ALTER TABLE DBChanges ADD COLUMN CreateCreditorsH Char(1);"
            WriteMain()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        'DBChanges
        '2011-12-09: Change for single
        Try
            m_strSQL = "SELECT CreateDebtorsH FROM DBChanges;"
            ReadMain4()
        Catch ex As Exception
            ' DebtorsH is created as an empty copy of Debtors's current columns.
            m_strSQL = "SELECT * INTO DebtorsH FROM Debtors WHERE 1=0;"
            WriteMain()
            m_strSQL = "ALTER TABLE DBChanges ADD COLUMN CreateDebtorsH Char(1);"
            WriteMain()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        'DBChanges
        '2011-12-17: Delete Old Restore Files
        Try
            ' Marker probe for a one-time removal of files from the restore folders.
            m_strSQL = "SELECT DeleteRestore20111217 FROM DBChanges;"
            ReadMain4()
        Catch ex As Exception
            Try
                ' Kill with a wildcard deletes every matching file in that fixed folder. It throws
                ' when nothing matches or the folder is missing, and the empty Catch absorbs that.
                Kill("C:\RecoveryPro\Restore\*.*")
            Catch exE1 As Exception
            End Try
            Try
                ' The backup-path folder is cleared only when p_strRecoveryProPathBK is non-empty.
                If p_strRecoveryProPathBK > "" Then
                    strDebtPool = p_strRecoveryProPathBK
                    ' The last 17 characters of the path are removed and "Restore" is appended;
                    ' for example, a 30-character path keeps its first 13 characters. A path
                    ' shorter than 17 characters makes Left throw, which the empty Catch absorbs.
                    strDebtPool = Microsoft.VisualBasic.Left(strDebtPool, Len(strDebtPool) - 17) & "Restore"
                    Kill(strDebtPool & "\*.*")
                End If
            Catch exR1 As Exception
            End Try
            ' The marker is added whether or not either delete removed anything, so the deletion
            ' is attempted only once.
            m_strSQL = "ALTER TABLE DBChanges ADD COLUMN DeleteRestore20111217 Char(1);"
            WriteMain()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        ' The array has indexes 0 through 12, and index 0 is never used. Each base table is
        ' followed by its history copy, and every history copy was created earlier in this method.
        Dim strTables(12) As String
        strTables(1) = "Creditors"
        strTables(2) = "CreditorsH"
        strTables(3) = "Debtors"
        strTables(4) = "DebtorsH"
        strTables(5) = "DefinedFields"
        strTables(6) = "DefinedFieldsH"
        strTables(7) = "Expenses"
        strTables(8) = "ExpensesH"
        strTables(9) = "Judgment"
        strTables(10) = "JudgmentH"
        strTables(11) = "Payment1"
        strTables(12) = "Payment1H"

        ' SyncID is added to all twelve tables, with one progress step each. If a history table is
        ' missing, the ALTER throws inside the Catch and ends the method.
        For shoCounter = 1 To 12
            'SyncID
            Try
                m_strSQL = "SELECT SyncID FROM " & strTables(shoCounter) & ";"
                ReadMain4()
            Catch ex As Exception
                ' The table name comes from the fixed array above, so it is placed into the SQL
                ' without quoting.
                m_strSQL = "ALTER TABLE " & strTables(shoCounter) & " ADD COLUMN SyncID char(50);"
                WriteMain()
            End Try
            m_shoStatusBar = m_shoStatusBar + 1
            If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
            ProgressBar1.Value = m_shoStatusBar
            ProgressBar1.Refresh()
            Cursor.Current = Cursors.WaitCursor
            Application.DoEvents()
        Next shoCounter
    End Sub

#End Region 'Completed - Version 3.22 - Reviewed on 12/17/2011

End Class
