' Brings an older Access-style database schema up to date through a long run of steps, each
' checking whether a column or table exists and creating or changing it only when it is missing.
' Each check runs a SELECT through ReadBK4; when that throws, the Catch block issues the ALTER,
' CREATE or UPDATE statements through WriteBK. All statements go through the shared m_strSQL
' field, so each one is assigned just before the call that runs it. Some steps read rows back from
' m_recSelectBK4 or m_recSelectPr and write derived values, and several later steps rely on tables
' or columns made by earlier ones in the same run. After every step the form's progress bar moves
' one notch and the UI is pumped so the window stays responsive.
Imports System.Data.OleDb
Imports System.Management
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Math
Imports IWshRuntimeLibrary

Partial Public Class frmRPLogin
    Inherits System.Windows.Forms.Form

#Region "Upgrade Form Procedures"

    ''' <summary>
    ''' Runs the whole upgrade in one fixed order. Each column or table check is safe to repeat on
    ''' an already upgraded database, because a successful SELECT skips its Catch block. An
    ''' exception raised by WriteBK inside a Catch handler is not caught by that same Try, so it
    ''' leaves this method and the steps after it do not run.
    ''' </summary>
    Private Sub UpdateBKData4()
        ' Filled only in the restore-folder cleanup step near the end, from
        ' p_strRecoveryProPathBK.
        Dim strRestorePath As String = ""
        ' Reused for two jobs: a 1-based character position while doubling quotes, and a 0-based
        ' row index in the flag-reset loops.
        Dim lngCustRow As Integer
        Dim strChar1 As String
        Dim strCoName As String
        Dim strName As String
        Dim intFldNum As Int16
        Dim strInfo As String
        Dim strPoolName As String

        ' Holds nine slots, but only indexes 1 to 7 are used, one for each letterhead field copied
        ' from CompanyInfo. Index 0 and 8 stay empty.
        Dim aryCompanyName(8) As String
        Dim intNameNum As Int16

        Dim strCompanyName As String
        Dim strContact As String
        Dim strAddress1 As String
        Dim strAddress2 As String
        Dim strPhone As String
        Dim strWebSite As String
        Dim strEnvelopeReturnName As String
        Dim strDefaultPoolName As String
        Dim strPoolOnlineID As String

        ' Every check below follows the same pattern. A SELECT of one column succeeds if the
        ' column exists, and the step is then skipped. If ReadBK4 lets the error from a missing
        ' column or table reach the Catch, the schema change is made. A column that exists but is
        ' empty still counts as present.
        Try
            m_strSQL = "SELECT HeaderName FROM DebtPools;"
            ReadBK4()
        Catch exErr As Exception
            ' New HeaderName column, with every existing debt pool set to 'Main'. The letterhead
            ' row inserted further down uses the same name.
            m_strSQL = "ALTER TABLE DebtPools ADD COLUMN HeaderName char(30);"
            WriteBK()
            m_strSQL = "UPDATE DebtPools SET HeaderName = 'Main';"
            WriteBK()
        End Try
        ' Moves the progress counter one step and wraps it to 0 once it passes m_shoBarMax. For
        ' example, with a maximum of 50 and the counter at 50, the next step gives 51, which is
        ' reset to 0. The same block follows every step in this method.
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        ' The wait cursor is set again at every step, so it stays in place across the repeated
        ' DoEvents calls.
        Cursor.Current = Cursors.WaitCursor
        ' Lets the form repaint the bar and handle pending messages during the long run of
        ' statements on the UI thread.
        Application.DoEvents()

        Try
            ' Adds the company's default letterhead name and fills existing rows with 'Main',
            ' matching the header name used for the LetterHeaders row.
            m_strSQL = "SELECT DefaultHeader FROM CompanyInfo;"
            ReadBK4()
        Catch exErr As Exception
            m_strSQL = "ALTER TABLE CompanyInfo ADD COLUMN DefaultHeader char(50);"
            WriteBK()
            m_strSQL = "UPDATE CompanyInfo SET DefaultHeader = 'Main';"
            WriteBK()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        Try
            ' Default pool name for the company, also set to 'Main' for existing rows, the same
            ' value the debt-pool steps use.
            m_strSQL = "SELECT DefaultPool FROM CompanyInfo;"
            ReadBK4()
        Catch exErr As Exception
            m_strSQL = "ALTER TABLE CompanyInfo ADD COLUMN DefaultPool char(30);"
            WriteBK()
            m_strSQL = "UPDATE CompanyInfo SET DefaultPool = 'Main';"
            WriteBK()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        Try
            ' The LetterHeaders table is detected through its AutoNumber key. When the table is
            ' missing, it is built and seeded with one 'Main' row.
            m_strSQL = "SELECT AutoNumber FROM LetterHeaders;"
            ReadBK4()
        Catch exErr As Exception
            ' Jet DDL: COUNTER makes an auto-increment column, and the named constraint makes it
            ' the primary key.
            m_strSQL = "CREATE TABLE LetterHeaders (AutoNumber COUNTER CONSTRAINT"
            m_strSQL = m_strSQL & " AutoNumber PRIMARY KEY);"
            WriteBK()
            ' Columns are added one statement at a time after the table exists. Their widths
            ' follow the matching letterhead fields read from CompanyInfo below.
            m_strSQL = "ALTER TABLE LetterHeaders ADD COLUMN HeaderName Char(30);"
            WriteBK()
            m_strSQL = "ALTER TABLE LetterHeaders ADD COLUMN CoNameLH Char(50);"
            WriteBK()
            m_strSQL = "ALTER TABLE LetterHeaders ADD COLUMN ContactLH Char(50);"
            WriteBK()
            m_strSQL = "ALTER TABLE LetterHeaders ADD COLUMN Address1LH Char(60);"
            WriteBK()
            m_strSQL = "ALTER TABLE LetterHeaders ADD COLUMN Address2LH Char(50);"
            WriteBK()
            m_strSQL = "ALTER TABLE LetterHeaders ADD COLUMN PhoneLH Char(25);"
            WriteBK()
            m_strSQL = "ALTER TABLE LetterHeaders ADD COLUMN WebsiteLH Char(75);"
            WriteBK()
            m_strSQL = "ALTER TABLE LetterHeaders ADD COLUMN EnvelopeReturnName Char(50);"
            WriteBK()
            m_strSQL = "ALTER TABLE LetterHeaders ADD COLUMN OnlineID Char(34);"
            WriteBK()

            ' Reads all of CompanyInfo, but only its first row supplies the letterhead values for
            ' the seeded 'Main' header.
            m_strSQL = "SELECT CompanyInfo.* FROM CompanyInfo;"
            ReadBK4()
            ' With an empty CompanyInfo table, LetterHeaders is created but gets no rows.
            If m_recSelectBK4.Rows.Count > 0 Then
                aryCompanyName(1) = Trim(m_recSelectBK4.Rows(0).Item("CoNameLH").ToString)
                aryCompanyName(2) = Trim(m_recSelectBK4.Rows(0).Item("ContactLH").ToString)
                aryCompanyName(3) = Trim(m_recSelectBK4.Rows(0).Item("Address1LH").ToString)
                aryCompanyName(4) = Trim(m_recSelectBK4.Rows(0).Item("Address2LH").ToString)
                aryCompanyName(5) = Trim(m_recSelectBK4.Rows(0).Item("PhoneLH").ToString)
                aryCompanyName(6) = Trim(m_recSelectBK4.Rows(0).Item("WebsiteLH").ToString)
                aryCompanyName(7) = Trim(m_recSelectBK4.Rows(0).Item("EnvelopeReturnName").ToString)
                ' Doubles each single quote in the seven copied values so they can sit inside the
                ' quoted literals of the INSERT below. Values without a quote are left as they
                ' are.
                For intNameNum = 1 To 7
                    strCoName = aryCompanyName(intNameNum)
                    If InStr(strCoName, "'") > 0 Then
                        strInfo = ""
                        ' Rebuilds the string one character at a time, writing a quote twice. For
                        ' example, O'Hara becomes O''Hara, which SQL reads back as O'Hara.
                        For lngCustRow = 1 To Len(strCoName)
                            strChar1 = Mid(strCoName, lngCustRow, 1)
                            If strChar1 = "'" Then
                                strInfo = strInfo & "'"
                            End If
                            strInfo = strInfo & strChar1
                        Next lngCustRow
                        aryCompanyName(intNameNum) = strInfo
                    End If
                Next intNameNum
                ' Inserts the single 'Main' header row. Its fields come from aryCompanyName(1) to
                ' aryCompanyName(7) in column order, and its OnlineID comes from p_strCompanyID.
                m_strSQL = "INSERT INTO LetterHeaders ("
                m_strSQL = m_strSQL & "HeaderName, CoNameLH, ContactLH, Address1LH,"
                m_strSQL = m_strSQL & " Address2LH, PhoneLH, WebsiteLH, EnvelopeReturnName,"
                m_strSQL = m_strSQL & " OnlineID"
                m_strSQL = m_strSQL & ") VALUES ("
                m_strSQL = m_strSQL & "'Main'"
                m_strSQL = m_strSQL & ", '" & aryCompanyName(1) & "'"
                m_strSQL = m_strSQL & ", '" & aryCompanyName(2) & "'"
                m_strSQL = m_strSQL & ", '" & aryCompanyName(3) & "'"
                m_strSQL = m_strSQL & ", '" & aryCompanyName(4) & "'"
                m_strSQL = m_strSQL & ", '" & aryCompanyName(5) & "'"
                m_strSQL = m_strSQL & ", '" & aryCompanyName(6) & "'"
                m_strSQL = m_strSQL & ", '" & aryCompanyName(7) & "'"
                ' The company ID has its quotes doubled inline through Replace, giving the same
                ' result as the manual loop above.
                m_strSQL = m_strSQL & ", '" & Replace(p_strCompanyID, "'", "''") & "');"
                WriteBK()
            End If
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        Try
            ' The probe checks a flag column in DBChanges rather than the data itself. The flag's
            ' presence records that this one-time conversion already ran.
            m_strSQL = "SELECT DebtPool20110815 FROM DBChanges;"
            ReadBK4()
        Catch exErr As Exception
            ' Widens DebtPool to Char(30) in all four tables that hold it, so pool names match the
            ' 30-character HeaderName and DefaultPool columns.
            m_strSQL = "ALTER TABLE Judgment ALTER COLUMN DebtPool Char(30);"
            WriteBK()
            m_strSQL = "ALTER TABLE MainMenu ALTER COLUMN DebtPool Char(30);"
            WriteBK()
            m_strSQL = "ALTER TABLE UserDebtPools ALTER COLUMN DebtPool Char(30);"
            WriteBK()
            m_strSQL = "ALTER TABLE DebtPools ALTER COLUMN DebtPool Char(30);"
            WriteBK()
            ' The flag is added before the resets below. If one of those UPDATEs then fails, the
            ' exception leaves the method, and the flag already in place keeps this block from
            ' running again.
            m_strSQL = "ALTER TABLE DBChanges ADD COLUMN DebtPool20110815 Char(1);"
            WriteBK()
            ' Every row in the four pool-bearing tables is moved to the 'Main' pool. No WHERE
            ' clause is used, so existing pool assignments are replaced.
            m_strSQL = "UPDATE DebtPools SET DebtPool = 'Main';"
            WriteBK()
            m_strSQL = "UPDATE UserDebtPools SET DebtPool = 'Main';"
            WriteBK()
            m_strSQL = "UPDATE Judgment SET DebtPool = 'Main';"
            WriteBK()
            m_strSQL = "UPDATE MainMenu SET DebtPool = 'Main';"
            WriteBK()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        Try
            ' Removal pattern: a SELECT that succeeds means the column is still there, so it is
            ' dropped. A missing column, or a failed drop, lands in the empty Catch and the step
            ' is skipped quietly.
            m_strSQL = "SELECT PoolName FROM DebtPools;"
            ReadBK4()
            m_strSQL = "ALTER TABLE DebtPools DROP COLUMN PoolName;"
            WriteBK()
        Catch exErr As Exception
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        Try
            ' The next four steps add search and result date columns to Debtors: two true DateTime
            ' columns and two char(10) text columns. Existing rows are given no value.
            m_strSQL = "SELECT ESearchDate1 FROM Debtors;"
            ReadBK4()
        Catch exErr As Exception
            m_strSQL = "ALTER TABLE Debtors ADD COLUMN ESearchDate1 DateTime;"
            WriteBK()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        Try
            m_strSQL = "SELECT ESearchDate2 FROM Debtors;"
            ReadBK4()
        Catch exErr As Exception
            m_strSQL = "ALTER TABLE Debtors ADD COLUMN ESearchDate2 DateTime;"
            WriteBK()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        Try
            m_strSQL = "SELECT EResultsDate1 FROM Debtors;"
            ReadBK4()
        Catch exErr As Exception
            m_strSQL = "ALTER TABLE Debtors ADD COLUMN EResultsDate1 char(10);"
            WriteBK()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        Try
            m_strSQL = "SELECT EResultsDate2 FROM Debtors;"
            ReadBK4()
        Catch exErr As Exception
            m_strSQL = "ALTER TABLE Debtors ADD COLUMN EResultsDate2 char(10);"
            WriteBK()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        Try
            m_strSQL = "SELECT DoEmployment1 FROM Debtors;"
            ReadBK4()
        Catch exErr As Exception
            ' Adds a yes/no column and switches it on for every existing debtor, so current
            ' records behave as enabled. The second employment flag below does the same.
            m_strSQL = "ALTER TABLE Debtors ADD COLUMN DoEmployment1 yesno;"
            WriteBK()
            m_strSQL = "UPDATE Debtors SET DoEmployment1 = True;"
            WriteBK()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        Try
            m_strSQL = "SELECT DoEmployment2 FROM Debtors;"
            ReadBK4()
        Catch exErr As Exception
            m_strSQL = "ALTER TABLE Debtors ADD COLUMN DoEmployment2 yesno;"
            WriteBK()
            m_strSQL = "UPDATE Debtors SET DoEmployment2 = True;"
            WriteBK()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        Try
            ' This one-time step rebuilds the active-payment and active-execution flags from other
            ' tables, guarded by a DBChanges flag column.
            m_strSQL = "SELECT ResetGarn20110822 FROM DBChanges;"
            ReadBK4()
        Catch exErr As Exception
            ' All flags are cleared first, in both tables, so that the per-row UPDATEs below are
            ' the only source of True values. Running these in the other order would wipe out the
            ' rows just set.
            m_strSQL = "UPDATE Judgment SET Active_Execution = False, ActivePayments = False;"
            WriteBK()
            m_strSQL = "UPDATE Debtors SET Active_Execution = False, Active_Payment = False;"
            WriteBK()

            ' Debtor letters that have Letter12 set mark which accounts and debtors get their
            ' payment flags turned back on.
            m_strSQL = "SELECT IdNumber, AccountNumber"
            m_strSQL = m_strSQL & " FROM DebtorLetters WHERE Letter12 = True;"
            ReadBK4()
            If m_recSelectBK4.Rows.Count > 0 Then
                For lngCustRow = 0 To m_recSelectBK4.Rows.Count - 1
                    ' In this block strName holds the IdNumber and strPoolName holds the
                    ' AccountNumber of the current row. Both are trimmed, and their quotes are
                    ' doubled when used in SQL.
                    strName = Trim(m_recSelectBK4.Rows(lngCustRow).Item("IdNumber").ToString)
                    strPoolName = Trim(m_recSelectBK4.Rows(lngCustRow).Item("AccountNumber").ToString)

                    ' Matches Judgment on AccountNumber alone, so every Judgment row with that
                    ' account number is set, whatever its OnlineID. Debtors is matched separately
                    ' by IdNumber.
                    m_strSQL = "UPDATE Judgment SET ActivePayments = True"
                    m_strSQL = m_strSQL & " WHERE AccountNumber = '" & Replace(strPoolName, "'", "''") & "';"
                    WriteBK()
                    m_strSQL = "UPDATE Debtors SET Active_Payment = True"
                    m_strSQL = m_strSQL & " WHERE IdNumber = '" & Replace(strName, "'", "''") & "';"
                    WriteBK()
                Next lngCustRow
            End If

            ' Finds accounts with an active garnishment. Garnishments is joined to Judgment and
            ' then to DebtorIndex, each time on both OnlineID and AccountNumber, which supplies
            ' the IdNumber used to flag the debtor.
            m_strSQL = "SELECT Garnishments.AccountNumber, DebtorIndex.IdNumber"
            m_strSQL = m_strSQL & " FROM (Garnishments INNER JOIN Judgment ON"
            m_strSQL = m_strSQL & " (Judgment.OnlineID = Garnishments.OnlineID) AND"
            m_strSQL = m_strSQL & " (Garnishments.AccountNumber = Judgment.AccountNumber))"
            m_strSQL = m_strSQL & " INNER JOIN DebtorIndex ON (Judgment.OnlineID ="
            m_strSQL = m_strSQL & " DebtorIndex.OnlineID) AND (Judgment.AccountNumber ="
            m_strSQL = m_strSQL & " DebtorIndex.AccountNumber)"
            m_strSQL = m_strSQL & " WHERE Garnishments.ActiveGarnishment = True;"
            ReadBK4()
            If m_recSelectBK4.Rows.Count > 0 Then
                For lngCustRow = 0 To m_recSelectBK4.Rows.Count - 1
                    strName = Trim(m_recSelectBK4.Rows(lngCustRow).Item("IdNumber").ToString)
                    strPoolName = Trim(m_recSelectBK4.Rows(lngCustRow).Item("AccountNumber").ToString)

                    m_strSQL = "UPDATE Judgment SET Active_Execution = True"
                    m_strSQL = m_strSQL & " WHERE AccountNumber = '" & Replace(strPoolName, "'", "''") & "';"
                    WriteBK()
                    m_strSQL = "UPDATE Debtors SET Active_Execution = True"
                    m_strSQL = m_strSQL & " WHERE IdNumber = '" & Replace(strName, "'", "''") & "';"
                    WriteBK()
                Next lngCustRow
            End If

            ' The flag is added only after both loops finish. A failure partway through leaves no
            ' flag, so the whole reset is repeated on the next run.
            m_strSQL = "ALTER TABLE DBChanges ADD COLUMN ResetGarn20110822 Char(1);"
            WriteBK()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        ' Removes the numbered expense fields 1 to 18 from Payment1. Each field has its own Try,
        ' so a column that is already gone does not stop the others.
        For intFldNum = 1 To 18
            Try
                ' Trim(CStr(n)) turns the counter into plain digits. For n = 7 this gives SELECT
                ' ExpenseAmount7 FROM Payment1;.
                m_strSQL = "SELECT ExpenseAmount" & Trim(CStr(intFldNum)) & " FROM Payment1;"
                ReadBK4()
                ' Dropped only after the SELECT above succeeded. If the SELECT throws, this line
                ' is skipped.
                m_strSQL = "ALTER TABLE Payment1 DROP COLUMN ExpenseAmount" & Trim(CStr(intFldNum)) & ";"
                WriteBK()
            Catch exErr As Exception

            End Try
            Try
                m_strSQL = "SELECT ExpenseDate" & Trim(CStr(intFldNum)) & " FROM Payment1;"
                ReadBK4()
                m_strSQL = "ALTER TABLE Payment1 DROP COLUMN ExpenseDate" & Trim(CStr(intFldNum)) & ";"
                WriteBK()
            Catch exErr As Exception

            End Try
            Try
                m_strSQL = "SELECT ExpenseMemo" & Trim(CStr(intFldNum)) & " FROM Payment1;"
                ReadBK4()
                m_strSQL = "ALTER TABLE Payment1 DROP COLUMN ExpenseMemo" & Trim(CStr(intFldNum)) & ";"
                WriteBK()
            Catch exErr As Exception

            End Try
            ' One progress step per field number, so this loop moves the bar 18 times, not 54.
            m_shoStatusBar = m_shoStatusBar + 1
            If m_shoStatusBar > m_shoBarMax Then
                m_shoStatusBar = 0
            End If
            ProgressBar1.Value = m_shoStatusBar
            ProgressBar1.Refresh()
            Cursor.Current = Cursors.WaitCursor
            Application.DoEvents()
        Next intFldNum

        ' The next four steps remove the street, city, state and zip columns from SubPrime with
        ' the same select-then-drop pattern.
        Try
            m_strSQL = "SELECT YourStreetAddress FROM SubPrime;"
            ReadBK4()
            m_strSQL = "ALTER TABLE SubPrime DROP COLUMN YourStreetAddress;"
            WriteBK()
        Catch exErr As Exception

        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        Try
            m_strSQL = "SELECT YourCity FROM SubPrime;"
            ReadBK4()
            m_strSQL = "ALTER TABLE SubPrime DROP COLUMN YourCity;"
            WriteBK()
        Catch exErr As Exception

        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        Try
            m_strSQL = "SELECT YourState FROM SubPrime;"
            ReadBK4()
            m_strSQL = "ALTER TABLE SubPrime DROP COLUMN YourState;"
            WriteBK()
        Catch exErr As Exception

        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        Try
            m_strSQL = "SELECT YourZipCode FROM SubPrime;"
            ReadBK4()
            m_strSQL = "ALTER TABLE SubPrime DROP COLUMN YourZipCode;"
            WriteBK()
        Catch exErr As Exception

        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        Try
            ' Adds a Source code column and labels every existing Subprime row 'SP'.
            m_strSQL = "SELECT Source FROM Subprime;"
            ReadBK4()
        Catch exErr As Exception
            m_strSQL = "ALTER TABLE Subprime ADD Column Source char(5);"
            WriteBK()
            m_strSQL = "UPDATE Subprime SET Source = 'SP';"
            WriteBK()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        Try
            ' The next three steps add the employer zip, a 160-character free text field and a
            ' text birth date to Subprime2, with existing rows given no value.
            m_strSQL = "SELECT EmployerZip FROM Subprime2;"
            ReadBK4()
        Catch exErr As Exception
            m_strSQL = "ALTER TABLE Subprime2 ADD Column EmployerZip char(10);"
            WriteBK()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        Try
            m_strSQL = "SELECT Other1 FROM Subprime2;"
            ReadBK4()
        Catch exErr As Exception
            m_strSQL = "ALTER TABLE Subprime2 ADD Column Other1 char(160);"
            WriteBK()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        Try
            m_strSQL = "SELECT DOB FROM Subprime2;"
            ReadBK4()
        Catch exErr As Exception
            m_strSQL = "ALTER TABLE Subprime2 ADD Column DOB char(10);"
            WriteBK()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        Try
            ' Adds OnlineID to CompanyInfo and sets it to p_strCompanyID in every row, the same ID
            ' given to the seeded letterhead row.
            m_strSQL = "SELECT OnlineID FROM CompanyInfo;"
            ReadBK4()
        Catch exErr As Exception
            m_strSQL = "ALTER TABLE CompanyInfo ADD Column OnlineID char(34);"
            WriteBK()
            m_strSQL = "UPDATE CompanyInfo SET OnlineID = '" & Replace(p_strCompanyID, "'", "''") & "';"
            WriteBK()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        Try
            ' The table is detected through its AutoNumber column, so a table that exists without
            ' that column also leads to the CREATE below.
            m_strSQL = "SELECT AutoNumber FROM RPSyncSingle;"
            ReadBK4()
        Catch exErr As Exception
            ' Created with OnlineID only, then the COUNTER primary key is added in a second
            ' statement. RPSyncWipe below is built the same way.
            m_strSQL = "CREATE TABLE RPSyncSingle (OnlineID Char(34));"
            WriteBK()
            m_strSQL = "ALTER TABLE RPSyncSingle ADD COLUMN AutoNumber COUNTER CONSTRAINT"
            m_strSQL = m_strSQL & " AutoNumber PRIMARY KEY;"
            WriteBK()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        Try
            m_strSQL = "SELECT AutoNumber FROM RPSyncWipe;"
            ReadBK4()
        Catch exErr As Exception
            m_strSQL = "CREATE TABLE RPSyncWipe (OnlineID Char(34));"
            WriteBK()
            m_strSQL = "ALTER TABLE RPSyncWipe ADD COLUMN AutoNumber COUNTER CONSTRAINT"
            m_strSQL = m_strSQL & " AutoNumber PRIMARY KEY;"
            WriteBK()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        Try
            ' The next five steps add a WipeRow yes/no column to UserDebtPools, StateAPRHistory,
            ' DebtPools, LetterHeaders and Status. Existing rows are given no value.
            m_strSQL = "SELECT WipeRow FROM UserDebtPools;"
            ReadBK4()
        Catch exErr As Exception
            m_strSQL = "ALTER TABLE UserDebtPools ADD COLUMN WipeRow yesno;"
            WriteBK()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        Try
            m_strSQL = "SELECT WipeRow FROM StateAPRHistory;"
            ReadBK4()
        Catch exErr As Exception
            m_strSQL = "ALTER TABLE StateAPRHistory ADD COLUMN WipeRow yesno;"
            WriteBK()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        Try
            m_strSQL = "SELECT WipeRow FROM DebtPools;"
            ReadBK4()
        Catch exErr As Exception
            m_strSQL = "ALTER TABLE DebtPools ADD COLUMN WipeRow yesno;"
            WriteBK()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        Try
            ' On a first upgrade this step relies on LetterHeaders having been created earlier in
            ' this method. Moving it above that step would make the ALTER fail.
            m_strSQL = "SELECT WipeRow FROM LetterHeaders;"
            ReadBK4()
        Catch exErr As Exception
            m_strSQL = "ALTER TABLE LetterHeaders ADD COLUMN WipeRow yesno;"
            WriteBK()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        Try
            m_strSQL = "SELECT WipeRow FROM Status;"
            ReadBK4()
        Catch exErr As Exception
            m_strSQL = "ALTER TABLE Status ADD COLUMN WipeRow yesno;"
            WriteBK()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        Try
            ' The next three steps add the AssignDeleted, AssignDefault and CompanyUser text
            ' columns to PreferencesOther.
            m_strSQL = "SELECT AssignDeleted FROM PreferencesOther;"
            ReadBK4()
        Catch exErr As Exception
            m_strSQL = "ALTER TABLE PreferencesOther ADD COLUMN AssignDeleted char(15);"
            WriteBK()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        Try
            m_strSQL = "SELECT AssignDefault FROM PreferencesOther;"
            ReadBK4()
        Catch exErr As Exception
            m_strSQL = "ALTER TABLE PreferencesOther ADD COLUMN AssignDefault char(15);"
            WriteBK()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        Try
            m_strSQL = "SELECT CompanyUser FROM PreferencesOther;"
            ReadBK4()
        Catch exErr As Exception
            m_strSQL = "ALTER TABLE PreferencesOther ADD COLUMN CompanyUser char(25);"
            WriteBK()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        Try
            ' One-time rewrite of the three PreferencesOther columns added just above, guarded by
            ' its own DBChanges flag.
            m_strSQL = "SELECT TranProSet20111120 FROM DBChanges;"
            ReadBK4()
        Catch exErr As Exception
            m_strSQL = "SELECT AssignDeleted, AssignDefault, CompanyUser"
            m_strSQL = m_strSQL & " FROM PreferencesOther;"
            ' This read bypasses ReadBK4 and uses m_Connection directly. GetConnection is called
            ' first when the connection is closed or broken.
            If m_Connection.State = ConnectionState.Closed Or
                    m_Connection.State = ConnectionState.Broken Then
                GetConnection()
            End If
            ' A separate adapter and table, m_daDataAdapterPr and m_recSelectPr, are used here.
            ' m_recSelectPr is cleared before Fill so rows from an earlier read do not remain.
            m_daDataAdapterPr = New OleDbDataAdapter(m_strSQL, m_Connection)
            m_recSelectPr.Clear()
            m_daDataAdapterPr.Fill(m_recSelectPr)
            ' With no PreferencesOther rows nothing is rewritten, but the flag below is still
            ' added, so this step will not run again.
            If m_recSelectPr.Rows.Count > 0 Then
                strName = Trim(m_recSelectPr.Rows(0).Item("AssignDeleted").ToString)
                strPoolName = Trim(m_recSelectPr.Rows(0).Item("AssignDefault").ToString)
                strCompanyName = Trim(m_recSelectPr.Rows(0).Item("CompanyUser").ToString)

                ' Writes the first row's three values back trimmed, with quotes doubled. There is
                ' no WHERE clause, so every PreferencesOther row receives those same values.
                m_strSQL = "UPDATE PreferencesOther SET"
                m_strSQL = m_strSQL & " AssignDeleted = '" & Replace(strName, "'", "''") & "'"
                m_strSQL = m_strSQL & ", AssignDefault = '" & Replace(strPoolName, "'", "''") & "'"
                m_strSQL = m_strSQL & ", CompanyUser = '" & Replace(strCompanyName, "'", "''") & "'"
                m_strSQL = m_strSQL & ";"
                WriteBK()
            End If

            ' Added after the rewrite, so a failure in the read or the UPDATE leaves the flag
            ' missing and the step is retried next time.
            m_strSQL = "ALTER TABLE DBChanges ADD COLUMN TranProSet20111120 Char(1);"
            WriteBK()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        Try
            ' The eleven steps from CPaidTo2 to CPaidTo12 each add a one-character column to
            ' Payment1 and set it to '1' in every existing payment row.
            m_strSQL = "SELECT CPaidTo2 FROM Payment1;"
            ReadBK4()
        Catch exErr As Exception
            m_strSQL = "ALTER TABLE Payment1 ADD COLUMN CPaidTo2 char(1);"
            WriteBK()
            m_strSQL = "UPDATE Payment1 SET CPaidTo2 = '1';"
            WriteBK()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        Try
            m_strSQL = "SELECT CPaidTo3 FROM Payment1;"
            ReadBK4()
        Catch exErr As Exception
            m_strSQL = "ALTER TABLE Payment1 ADD COLUMN CPaidTo3 char(1);"
            WriteBK()
            m_strSQL = "UPDATE Payment1 SET CPaidTo3 = '1';"
            WriteBK()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        Try
            m_strSQL = "SELECT CPaidTo4 FROM Payment1;"
            ReadBK4()
        Catch exErr As Exception
            m_strSQL = "ALTER TABLE Payment1 ADD COLUMN CPaidTo4 char(1);"
            WriteBK()
            m_strSQL = "UPDATE Payment1 SET CPaidTo4 = '1';"
            WriteBK()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        Try
            m_strSQL = "SELECT CPaidTo5 FROM Payment1;"
            ReadBK4()
        Catch exErr As Exception
            m_strSQL = "ALTER TABLE Payment1 ADD COLUMN CPaidTo5 char(1);"
            WriteBK()
            m_strSQL = "UPDATE Payment1 SET CPaidTo5 = '1';"
            WriteBK()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        Try
            m_strSQL = "SELECT CPaidTo6 FROM Payment1;"
            ReadBK4()
        Catch exErr As Exception
            m_strSQL = "ALTER TABLE Payment1 ADD COLUMN CPaidTo6 char(1);"
            WriteBK()
            m_strSQL = "UPDATE Payment1 SET CPaidTo6 = '1';"
            WriteBK()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        Try
            m_strSQL = "SELECT CPaidTo7 FROM Payment1;"
            ReadBK4()
        Catch exErr As Exception
            m_strSQL = "ALTER TABLE Payment1 ADD COLUMN CPaidTo7 char(1);"
            WriteBK()
            m_strSQL = "UPDATE Payment1 SET CPaidTo7 = '1';"
            WriteBK()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        Try
            m_strSQL = "SELECT CPaidTo8 FROM Payment1;"
            ReadBK4()
        Catch exErr As Exception
            m_strSQL = "ALTER TABLE Payment1 ADD COLUMN CPaidTo8 char(1);"
            WriteBK()
            m_strSQL = "UPDATE Payment1 SET CPaidTo8 = '1';"
            WriteBK()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        Try
            m_strSQL = "SELECT CPaidTo9 FROM Payment1;"
            ReadBK4()
        Catch exErr As Exception
            m_strSQL = "ALTER TABLE Payment1 ADD COLUMN CPaidTo9 char(1);"
            WriteBK()
            m_strSQL = "UPDATE Payment1 SET CPaidTo9 = '1';"
            WriteBK()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        Try
            m_strSQL = "SELECT CPaidTo10 FROM Payment1;"
            ReadBK4()
        Catch exErr As Exception
            m_strSQL = "ALTER TABLE Payment1 ADD COLUMN CPaidTo10 char(1);"
            WriteBK()
            m_strSQL = "UPDATE Payment1 SET CPaidTo10 = '1';"
            WriteBK()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        Try
            m_strSQL = "SELECT CPaidTo11 FROM Payment1;"
            ReadBK4()
        Catch exErr As Exception
            m_strSQL = "ALTER TABLE Payment1 ADD COLUMN CPaidTo11 char(1);"
            WriteBK()
            m_strSQL = "UPDATE Payment1 SET CPaidTo11 = '1';"
            WriteBK()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        Try
            m_strSQL = "SELECT CPaidTo12 FROM Payment1;"
            ReadBK4()
        Catch exErr As Exception
            m_strSQL = "ALTER TABLE Payment1 ADD COLUMN CPaidTo12 char(1);"
            WriteBK()
            m_strSQL = "UPDATE Payment1 SET CPaidTo12 = '1';"
            WriteBK()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        Try
            ' The next seven steps add HistoryDate and CurrentDate DateTime columns to the main
            ' record tables. These run before the history copies are created below, so on a first
            ' upgrade the copies pick these columns up too.
            m_strSQL = "SELECT HistoryDate FROM Judgment;"
            ReadBK4()
        Catch exErr As Exception
            m_strSQL = "ALTER TABLE Judgment ADD COLUMN HistoryDate DateTime;"
            WriteBK()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        Try
            m_strSQL = "SELECT HistoryDate FROM Payment1;"
            ReadBK4()
        Catch exErr As Exception
            m_strSQL = "ALTER TABLE Payment1 ADD COLUMN HistoryDate DateTime;"
            WriteBK()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        Try
            m_strSQL = "SELECT HistoryDate FROM Expenses;"
            ReadBK4()
        Catch exErr As Exception
            m_strSQL = "ALTER TABLE Expenses ADD COLUMN HistoryDate DateTime;"
            WriteBK()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        Try
            m_strSQL = "SELECT HistoryDate FROM DefinedFields;"
            ReadBK4()
        Catch exErr As Exception
            m_strSQL = "ALTER TABLE DefinedFields ADD COLUMN HistoryDate DateTime;"
            WriteBK()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        Try
            ' CurrentDate is added only to DefinedFields and Expenses here. Creditors gets its own
            ' further down.
            m_strSQL = "SELECT CurrentDate FROM DefinedFields;"
            ReadBK4()
        Catch exErr As Exception
            m_strSQL = "ALTER TABLE DefinedFields ADD COLUMN CurrentDate DateTime;"
            WriteBK()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        Try
            m_strSQL = "SELECT CurrentDate FROM Expenses;"
            ReadBK4()
        Catch exErr As Exception
            m_strSQL = "ALTER TABLE Expenses ADD COLUMN CurrentDate DateTime;"
            WriteBK()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        Try
            ' The next four steps create the history tables JudgmentH, Payment1H, ExpensesH and
            ' DefinedFieldsH, each guarded by its own DBChanges flag.
            m_strSQL = "SELECT CreateJudgmentH FROM DBChanges;"
            ReadBK4()
        Catch exErr As Exception
            ' SELECT INTO with a condition that is never true copies the column layout of Judgment
            ' into a new, empty JudgmentH, with no rows.
            m_strSQL = "SELECT * INTO JudgmentH FROM Judgment WHERE 1=0;"
            WriteBK()
            m_strSQL = "ALTER TABLE DBChanges ADD COLUMN CreateJudgmentH Char(1);"
            WriteBK()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        Try
            m_strSQL = "SELECT CreatePayment1H FROM DBChanges;"
            ReadBK4()
        Catch exErr As Exception
            m_strSQL = "SELECT * INTO Payment1H FROM Payment1 WHERE 1=0;"
            WriteBK()
            m_strSQL = "ALTER TABLE DBChanges ADD COLUMN CreatePayment1H Char(1);"
            WriteBK()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        Try
            m_strSQL = "SELECT CreateExpensesH FROM DBChanges;"
            ReadBK4()
        Catch exErr As Exception
            m_strSQL = "SELECT * INTO ExpensesH FROM Expenses WHERE 1=0;"
            WriteBK()
            m_strSQL = "ALTER TABLE DBChanges ADD COLUMN CreateExpensesH Char(1);"
            WriteBK()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        Try
            m_strSQL = "SELECT CreateDefinedFieldsH FROM DBChanges;"
            ReadBK4()
        Catch exErr As Exception
            m_strSQL = "SELECT * INTO DefinedFieldsH FROM DefinedFields WHERE 1=0;"
            WriteBK()
            m_strSQL = "ALTER TABLE DBChanges ADD COLUMN CreateDefinedFieldsH Char(1);"
            WriteBK()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        Try
            ' Each of these four removals drops the column from Judgment and then from JudgmentH.
            ' JudgmentH must already exist from the step above for the second drop to work.
            m_strSQL = "SELECT Creditor1_Per FROM Judgment;"
            ReadBK4()
            m_strSQL = "ALTER TABLE Judgment DROP COLUMN Creditor1_Per;"
            WriteBK()
            ' A failure here is swallowed by the empty Catch, after Judgment has already lost the
            ' column.
            m_strSQL = "ALTER TABLE JudgmentH DROP COLUMN Creditor1_Per;"
            WriteBK()
        Catch exErr As Exception
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        Try
            m_strSQL = "SELECT Creditor2_Per FROM Judgment;"
            ReadBK4()
            m_strSQL = "ALTER TABLE Judgment DROP COLUMN Creditor2_Per;"
            WriteBK()
            m_strSQL = "ALTER TABLE JudgmentH DROP COLUMN Creditor2_Per;"
            WriteBK()
        Catch exErr As Exception
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        Try
            m_strSQL = "SELECT CGrossPer1 FROM Judgment;"
            ReadBK4()
            m_strSQL = "ALTER TABLE Judgment DROP COLUMN CGrossPer1;"
            WriteBK()
            m_strSQL = "ALTER TABLE JudgmentH DROP COLUMN CGrossPer1;"
            WriteBK()
        Catch exErr As Exception
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        Try
            m_strSQL = "SELECT CGrossPer2 FROM Judgment;"
            ReadBK4()
            m_strSQL = "ALTER TABLE Judgment DROP COLUMN CGrossPer2;"
            WriteBK()
            m_strSQL = "ALTER TABLE JudgmentH DROP COLUMN CGrossPer2;"
            WriteBK()
        Catch exErr As Exception
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        Try
            ' The next four steps add the same column to Judgment and then JudgmentH, so the
            ' history table keeps the same layout. If Judgment already has the column, both adds
            ' are skipped.
            m_strSQL = "SELECT PercentPrincipal2 FROM Judgment;"
            ReadBK4()
        Catch exErr As Exception
            m_strSQL = "ALTER TABLE Judgment ADD COLUMN PercentPrincipal2 Char(5);"
            WriteBK()
            ' If this ALTER on JudgmentH fails, the exception is raised inside a Catch handler and
            ' leaves the method, after Judgment has already gained the column.
            m_strSQL = "ALTER TABLE JudgmentH ADD COLUMN PercentPrincipal2 Char(5);"
            WriteBK()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        Try
            m_strSQL = "SELECT PercentCreditorFees2 FROM Judgment;"
            ReadBK4()
        Catch exErr As Exception
            m_strSQL = "ALTER TABLE Judgment ADD COLUMN PercentCreditorFees2 Char(5);"
            WriteBK()
            m_strSQL = "ALTER TABLE JudgmentH ADD COLUMN PercentCreditorFees2 Char(5);"
            WriteBK()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        Try
            m_strSQL = "SELECT PercentCourtCosts2 FROM Judgment;"
            ReadBK4()
        Catch exErr As Exception
            m_strSQL = "ALTER TABLE Judgment ADD COLUMN PercentCourtCosts2 Char(5);"
            WriteBK()
            m_strSQL = "ALTER TABLE JudgmentH ADD COLUMN PercentCourtCosts2 Char(5);"
            WriteBK()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        Try
            m_strSQL = "SELECT MaxPayment2 FROM Judgment;"
            ReadBK4()
        Catch exErr As Exception
            ' Adds a currency-typed maximum payment column to both tables.
            m_strSQL = "ALTER TABLE Judgment ADD COLUMN MaxPayment2 currency;"
            WriteBK()
            m_strSQL = "ALTER TABLE JudgmentH ADD COLUMN MaxPayment2 currency;"
            WriteBK()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        Try
            ' Adds a Tagged text column to both sync tables created earlier in this method.
            m_strSQL = "SELECT Tagged FROM RPSyncSingle;"
            ReadBK4()
        Catch exErr As Exception
            m_strSQL = "ALTER TABLE RPSyncSingle ADD COLUMN Tagged char(50);"
            WriteBK()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        Try
            m_strSQL = "SELECT Tagged FROM RPSyncWipe;"
            ReadBK4()
        Catch exErr As Exception
            m_strSQL = "ALTER TABLE RPSyncWipe ADD COLUMN Tagged char(50);"
            WriteBK()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        Try
            ' Built like RPSyncSingle, but with an ID number, a Tagged value and OnlineID before
            ' the COUNTER key is added.
            m_strSQL = "SELECT AutoNumber FROM RPSyncPaidSearches;"
            ReadBK4()
        Catch exErr As Exception
            m_strSQL = "CREATE TABLE RPSyncPaidSearches (IDNumber Char(15),"
            m_strSQL = m_strSQL & " Tagged Char(50), OnlineID Char(34));"
            WriteBK()
            m_strSQL = "ALTER TABLE RPSyncPaidSearches ADD COLUMN AutoNumber COUNTER CONSTRAINT"
            m_strSQL = m_strSQL & " AutoNumber PRIMARY KEY;"
            WriteBK()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        Try
            m_strSQL = "SELECT HistoryDate FROM Creditors;"
            ReadBK4()
        Catch exErr As Exception
            m_strSQL = "ALTER TABLE Creditors ADD COLUMN HistoryDate DateTime;"
            WriteBK()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        Try
            m_strSQL = "SELECT CurrentDate FROM Creditors;"
            ReadBK4()
        Catch exErr As Exception
            m_strSQL = "ALTER TABLE Creditors ADD COLUMN CurrentDate DateTime;"
            WriteBK()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        Try
            ' Added before DebtorsH is copied from Debtors below, so on a first upgrade the
            ' history table also gets HistoryDate. CreditorsH gets its date columns the same way
            ' from Creditors.
            m_strSQL = "SELECT HistoryDate FROM Debtors;"
            ReadBK4()
        Catch exErr As Exception
            m_strSQL = "ALTER TABLE Debtors ADD COLUMN HistoryDate DateTime;"
            WriteBK()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        Try
            m_strSQL = "SELECT CreateCreditorsH FROM DBChanges;"
            ReadBK4()
        Catch exErr As Exception
            ' Empty structural copy of Creditors. DebtorsH below is made the same way from
            ' Debtors.
            m_strSQL = "SELECT * INTO CreditorsH FROM Creditors WHERE 1=0;"
            WriteBK()
            m_strSQL = "ALTER TABLE DBChanges ADD COLUMN CreateCreditorsH Char(1);"
            WriteBK()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        Try
            m_strSQL = "SELECT CreateDebtorsH FROM DBChanges;"
            ReadBK4()
        Catch exErr As Exception
            m_strSQL = "SELECT * INTO DebtorsH FROM Debtors WHERE 1=0;"
            WriteBK()
            m_strSQL = "ALTER TABLE DBChanges ADD COLUMN CreateDebtorsH Char(1);"
            WriteBK()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        Try
            ' One-time cleanup of restore folders, guarded by a DBChanges flag. Each file deletion
            ' is wrapped in its own Try, so missing folders or files are ignored.
            m_strSQL = "SELECT DeleteRestore20111217 FROM DBChanges;"
            ReadBK4()
        Catch exErr As Exception
            Try
                ' Kill deletes every file matching the wildcard in a fixed restore folder on drive
                ' C, but not its subfolders.
                Kill("C:\RecoveryPro\Restore\*.*")
            Catch exErr2 As Exception
            End Try

            Try
                ' Runs only when the configured path is non-empty.
                If p_strRecoveryProPathBK > "" Then
                    strRestorePath = p_strRecoveryProPathBK
                    ' Cuts the last 17 characters off the configured path and appends Restore. For
                    ' example, a 40-character path keeps its first 23 characters before Restore is
                    ' appended. A path shorter than 17 characters makes Left throw, and exErr3
                    ' swallows that.
                    strRestorePath = Strings.Left(strRestorePath, Len(strRestorePath) - 17) & "Restore"
                    Kill(strRestorePath & "\*.*")
                End If
            Catch exErr3 As Exception
            End Try

            ' The flag is added after both deletion attempts, whether or not either one removed
            ' anything.
            m_strSQL = "ALTER TABLE DBChanges ADD COLUMN DeleteRestore20111217 Char(1);"
            WriteBK()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        ' Lists the six main tables and their history copies. Index 0 of the 13-slot array is left
        ' unused so the names line up with a loop from 1 to 12.
        Dim aryTblID(12) As String
        aryTblID(1) = "Creditors"
        aryTblID(2) = "CreditorsH"
        aryTblID(3) = "Debtors"
        aryTblID(4) = "DebtorsH"
        aryTblID(5) = "DefinedFields"
        aryTblID(6) = "DefinedFieldsH"
        aryTblID(7) = "Expenses"
        aryTblID(8) = "ExpensesH"
        aryTblID(9) = "Judgment"
        aryTblID(10) = "JudgmentH"
        aryTblID(11) = "Payment1"
        aryTblID(12) = "Payment1H"
        ' Adds SyncID to each listed table that lacks it. The history tables must already exist,
        ' which the steps above ensure on a first upgrade.
        For intFldNum = 1 To 12
            Try
                m_strSQL = "SELECT SyncID FROM " & aryTblID(intFldNum) & ";"
                ReadBK4()
            Catch exErr As Exception
                ' SyncID is added as char(50), and existing rows are given no value.
                m_strSQL = "ALTER TABLE " & aryTblID(intFldNum) & " ADD COLUMN SyncID char(50);"
                WriteBK()
            End Try
            ' One progress step per table, so this loop moves the bar 12 times.
            m_shoStatusBar = m_shoStatusBar + 1
            If m_shoStatusBar > m_shoBarMax Then
                m_shoStatusBar = 0
            End If
            ProgressBar1.Value = m_shoStatusBar
            ProgressBar1.Refresh()
            Cursor.Current = Cursors.WaitCursor
            Application.DoEvents()
        Next intFldNum

    End Sub

#End Region

End Class
