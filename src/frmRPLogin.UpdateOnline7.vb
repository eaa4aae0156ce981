' Brings an existing database schema up to the layout the rest of the form expects, in one long
' method run against the online connection. Each step probes for a column or table with a SELECT
' through ReadOnline7. When that read throws, the Catch treats the object as absent and sends
' ALTER, CREATE or UPDATE statements through WriteOnline; drop steps work the other way round and
' act only when the probe succeeds. All SQL reaches both helpers through the shared field
' m_strSQL, and query results come back in m_recSelectOnline7. One-time data fixes are guarded by
' marker columns that are added to DBChanges last.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Security.Cryptography
Imports System.Net.Mail
Imports System.Management
Imports System.Reflection.MethodBase
Imports System.ServiceProcess

Partial Public Class frmRPLogin
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Every step can be run again: the probes decide whether any work is needed, so a database
    ''' that is already up to date costs only the SELECTs. An exception thrown by WriteOnline inside
    ''' a Catch block is not handled here and leaves the method, so the later steps wait for the
    ''' next call. Steps run strictly top to bottom, and several depend on earlier ones; for
    ''' example, the history tables created midway are altered further down.
    ''' </summary>
    Private Sub UpdateOnline7()

        ' Hold trimmed key values read from the current result row; several data-fix loops reuse
        ' them, and they are rebuilt for each row.
        Dim strIDNumber As String
        Dim strAccountNumber As String
        ' Serves as the row index in the result loops and as the counter in the two numbered loops
        ' near the end, so no loop may be nested inside another loop that uses it.
        Dim shoRow As Integer
        'REV20111120
        Dim strAssignDeleted As String
        ' These hold the first PreferencesOther row's values while that table's three settings
        ' columns are rewritten in trimmed form.
        Dim strAssignDefault As String
        Dim strCompanyUser As String
        'REV20111128
        Dim strUser As String
        ' Together with strAccountNumber, this limits the review update to one account within one
        ' OnlineID.
        Dim strOnlineID As String
        ' Declared with upper bound 12, so it has 13 slots; only slots 1 through 12 are filled and
        ' read, matching the table loop at the end.
        Dim arySQL(12) As String

        'REV20150812
        Try
            ' Probe: if DebtPools lacks HeaderName, the SELECT fails, ReadOnline7 throws and the
            ' Catch adds the column. If the column exists, the read succeeds and nothing else
            ' happens.
            m_strSQL = "SELECT HeaderName FROM DebtPools;"
            ReadOnline7()
        Catch ex As Exception
            ' The added column is empty on existing rows, so the UPDATE that follows gives every
            ' pool the header name 'Main'. The order matters because the UPDATE would fail before
            ' the column exists.
            m_strSQL = "ALTER TABLE DebtPools ADD HeaderName varchar(50);"
            WriteOnline()
            m_strSQL = "UPDATE DebtPools SET HeaderName = 'Main';"
            WriteOnline()
        End Try

        ' Progress tick: the counter wraps to 0 once it passes m_shoBarMax, so the value given to
        ' ProgressBar1 never exceeds that maximum. With a maximum of 100, a counter at 100 becomes
        ' 101 and is reset to 0. Refresh and DoEvents let the bar repaint and the form handle
        ' messages between statements, and the wait cursor is set again each time.
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        'REV20110815
        Try
            ' This one-time fix is guarded by a marker column in DBChanges rather than by the
            ' schema itself. A plain SELECT cannot detect the column widening below, so the
            ' marker's absence is what triggers the block.
            m_strSQL = "SELECT DebtPool20110815 FROM DBChanges;"
            ReadOnline7()
        Catch ex As Exception
            ' Widens DebtPool to VarChar(30) in Judgment, MainMenu, UserDebtPools and DebtPools,
            ' then resets every row's DebtPool to 'Main' in each table, overwriting whatever pool
            ' was stored there.
            m_strSQL = "ALTER TABLE Judgment ALTER COLUMN DebtPool VarChar(30);"
            WriteOnline()
            m_strSQL = "ALTER TABLE MainMenu ALTER COLUMN DebtPool VarChar(30);"
            WriteOnline()
            m_strSQL = "UPDATE Judgment SET DebtPool = 'Main';"
            WriteOnline()
            m_strSQL = "UPDATE MainMenu SET DebtPool = 'Main';"
            WriteOnline()

            m_strSQL = "ALTER TABLE UserDebtPools ALTER COLUMN DebtPool VarChar(30);"
            WriteOnline()

            m_strSQL = "ALTER TABLE DebtPools ALTER COLUMN DebtPool VarChar(30);"
            WriteOnline()
            m_strSQL = "UPDATE DebtPools SET DebtPool = 'Main';"
            WriteOnline()
            m_strSQL = "UPDATE UserDebtPools SET DebtPool = 'Main';"
            WriteOnline()


            ' The marker column is added last. If any earlier statement in this block throws, the
            ' marker is never created and the whole block runs again on the next call.
            m_strSQL = "ALTER TABLE DBChanges ADD DebtPool20110815 VarChar(1);"
            WriteOnline()
        End Try

        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Application.DoEvents


        'REV20150811
        Try
            ' Drop step with the logic reversed: the DROP runs only when the SELECT succeeds,
            ' which proves PoolName still exists. When the column is already gone, the probe
            ' throws and the Catch ignores it; a failure of the DROP itself lands in the same
            ' Catch.
            m_strSQL = "SELECT PoolName FROM DebtPools;"
            ReadOnline7()

            m_strSQL = "ALTER TABLE DebtPools DROP COLUMN PoolName;"
            WriteOnline()
        Catch ex As Exception
            'do nothing
        End Try

        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Application.DoEvents


        Try
            ' Debtors gains two search dates and two result fields. Each probe is independent, so
            ' a database that already has some of them receives only the missing ones.
            m_strSQL = "SELECT ESearchDate1 FROM Debtors;"
            ReadOnline7()
        Catch ex As Exception
            m_strSQL = "ALTER TABLE Debtors ADD ESearchDate1 DateTime;"
            WriteOnline()
        End Try

        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Application.DoEvents

        Try
            m_strSQL = "SELECT ESearchDate2 FROM Debtors;"
            ReadOnline7()
        Catch ex As Exception
            m_strSQL = "ALTER TABLE Debtors ADD ESearchDate2 DateTime;"
            WriteOnline()
        End Try

        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Application.DoEvents

        Try
            m_strSQL = "SELECT EResultsDate1 FROM Debtors;"
            ReadOnline7()
        Catch ex As Exception
            ' Unlike the two date columns above, the result fields are ten-character text, so the
            ' values stored here are strings rather than DateTime values.
            m_strSQL = "ALTER TABLE Debtors ADD EResultsDate1 varchar(10);"
            WriteOnline()
        End Try

        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Application.DoEvents

        Try
            m_strSQL = "SELECT EResultsDate2 FROM Debtors;"
            ReadOnline7()
        Catch ex As Exception
            m_strSQL = "ALTER TABLE Debtors ADD EResultsDate2 varchar(10);"
            WriteOnline()
        End Try

        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Application.DoEvents

        Try
            m_strSQL = "SELECT DoEmployment1 FROM Debtors;"
            ReadOnline7()
        Catch ex As Exception
            ' Adds a bit column, then flags every existing debtor on; SQL Server converts the
            ' string 'True' to 1 when it is assigned to a bit. Rows inserted later get no value
            ' from this step.
            m_strSQL = "ALTER TABLE Debtors ADD DoEmployment1 bit;"
            WriteOnline()
            m_strSQL = "UPDATE Debtors SET DoEmployment1 = 'True';"
            WriteOnline()
        End Try

        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Application.DoEvents

        Try
            m_strSQL = "SELECT DoEmployment2 FROM Debtors;"
            ReadOnline7()
        Catch ex As Exception
            m_strSQL = "ALTER TABLE Debtors ADD DoEmployment2 bit;"
            WriteOnline()
            m_strSQL = "UPDATE Debtors SET DoEmployment2 = 'True';"
            WriteOnline()
        End Try

        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Application.DoEvents

        Try
            ' Marker-guarded rebuild of the active payment and execution flags. Judgment and
            ' Debtors are both cleared first, then only accounts backed by a letter or an active
            ' garnishment are switched back on. The marker is added last, so an interrupted
            ' rebuild starts again from the clear.
            m_strSQL = "SELECT ResetGarn20110822 FROM DBChanges;"
            ReadOnline7()
        Catch ex As Exception
            ' Clearing first is what makes the rebuild exact: any flag that the two loops below do
            ' not restore ends up False.
            m_strSQL = "UPDATE Judgment SET Active_Execution = False, ActivePayments = False;"
            WriteOnline()
            m_strSQL = "UPDATE Debtors SET Active_Execution = False, Active_Payment = False;"
            WriteOnline()

            ' Collects debtors whose DebtorLetters row has Letter12 set. The results sit in
            ' m_recSelectOnline7, and the next ReadOnline7 overwrites them, so this loop must
            ' finish before the garnishment query runs.
            m_strSQL = "SELECT IdNumber, AccountNumber"
            m_strSQL = m_strSQL & " FROM DebtorLetters WHERE Letter12 = 'True';"
            ReadOnline7()
            If m_recSelectOnline7.Rows.Count > 0 Then
                For shoRow = 0 To m_recSelectOnline7.Rows.Count - 1
                    ' Values are trimmed before use and any embedded quote is doubled in the SQL
                    ' literal, so an account number AB'12 is sent as 'AB''12'. The Judgment update
                    ' matches on AccountNumber alone and the Debtors update on IdNumber alone, so
                    ' every row sharing that value is flagged.
                    strIDNumber = Trim(m_recSelectOnline7.Rows(shoRow)("IdNumber").ToString)
                    strAccountNumber = Trim(m_recSelectOnline7.Rows(shoRow)("AccountNumber").ToString)

                    m_strSQL = "UPDATE Judgment SET ActivePayments = True"
                    m_strSQL = m_strSQL & " WHERE AccountNumber = '" & Replace(strAccountNumber, "'", "''") & "';"
                    WriteOnline()

                    m_strSQL = "UPDATE Debtors SET Active_Payment = True"
                    m_strSQL = m_strSQL & " WHERE IdNumber = '" & Replace(strIDNumber, "'", "''") & "';"
                    WriteOnline()
                Next
            End If
            ' Links active garnishments to their judgment and debtor index entry. Both joins
            ' require OnlineID and AccountNumber to match, so a garnishment counts only within its
            ' own OnlineID. The IdNumber comes from DebtorIndex, not from Garnishments.
            m_strSQL = "SELECT Garnishments.AccountNumber, DebtorIndex.IdNumber"
            m_strSQL = m_strSQL & " FROM (Garnishments INNER JOIN Judgment ON"
            m_strSQL = m_strSQL & " (Judgment.OnlineID = Garnishments.OnlineID) AND"
            m_strSQL = m_strSQL & " (Garnishments.AccountNumber = Judgment.AccountNumber))"
            m_strSQL = m_strSQL & " INNER JOIN DebtorIndex ON (Judgment.OnlineID ="
            m_strSQL = m_strSQL & " DebtorIndex.OnlineID) AND (Judgment.AccountNumber ="
            m_strSQL = m_strSQL & " DebtorIndex.AccountNumber)"
            m_strSQL = m_strSQL & " WHERE Garnishments.ActiveGarnishment = 'True';"
            ReadOnline7()
            ' Same pattern as the letter loop, but this one sets the execution flags; a debtor
            ' with both a qualifying letter and an active garnishment ends up with both flags
            ' True.
            If m_recSelectOnline7.Rows.Count > 0 Then
                For shoRow = 0 To m_recSelectOnline7.Rows.Count - 1
                    strIDNumber = Trim(m_recSelectOnline7.Rows(shoRow)("IdNumber").ToString)
                    strAccountNumber = Trim(m_recSelectOnline7.Rows(shoRow)("AccountNumber").ToString)

                    m_strSQL = "UPDATE Judgment SET Active_Execution = True"
                    m_strSQL = m_strSQL & " WHERE AccountNumber = '" & Replace(strAccountNumber, "'", "''") & "';"
                    WriteOnline()

                    m_strSQL = "UPDATE Debtors SET Active_Execution = True"
                    m_strSQL = m_strSQL & " WHERE IdNumber = '" & Replace(strIDNumber, "'", "''") & "';"
                    WriteOnline()
                Next
            End If

            ' Written only after both loops succeed, marking the rebuild as done.
            m_strSQL = "ALTER TABLE DBChanges ADD ResetGarn20110822 varChar(1);"
            WriteOnline()
        End Try

        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        'REV20110823
        For shoRow = 1 To 18
            Try
                ' For each N from 1 to 18, the three numbered expense columns are dropped
                ' separately, each in its own Try, so a missing ExpenseDateN does not stop
                ' ExpenseMemoN from being dropped. For N = 3 the statement becomes ALTER TABLE
                ' Payment1 DROP COLUMN ExpenseAmount3; CStr yields the digits without padding and
                ' Trim leaves them unchanged.
                m_strSQL = "SELECT ExpenseAmount" & Trim(CStr(shoRow)) & " FROM Payment1;"
                ReadOnline7()

                m_strSQL = "ALTER TABLE Payment1 DROP COLUMN ExpenseAmount" & Trim(CStr(shoRow)) & ";"
                WriteOnline()
            Catch ex As Exception
                'do nothing
            End Try
            Try
                m_strSQL = "SELECT ExpenseDate" & Trim(CStr(shoRow)) & " FROM Payment1;"
                ReadOnline7()

                m_strSQL = "ALTER TABLE Payment1 DROP COLUMN ExpenseDate" & Trim(CStr(shoRow)) & ";"
                WriteOnline()
            Catch ex As Exception
                'do nothing
            End Try
            Try
                m_strSQL = "SELECT ExpenseMemo" & Trim(CStr(shoRow)) & " FROM Payment1;"
                ReadOnline7()

                m_strSQL = "ALTER TABLE Payment1 DROP COLUMN ExpenseMemo" & Trim(CStr(shoRow)) & ";"
                WriteOnline()
            Catch ex As Exception
                'do nothing
            End Try

            ' The counter ticks once per N rather than once per column, so this loop advances it
            ' 18 times.
            m_shoStatusBar = m_shoStatusBar + 1
            If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
            ProgressBar1.Value = m_shoStatusBar
            ProgressBar1.Refresh()
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Application.DoEvents()
        Next

        Try
            ' The four address columns are removed from SubPrime one at a time, so any subset
            ' still present is cleaned up and the rest are skipped without error.
            m_strSQL = "SELECT YourStreetAddress FROM SubPrime;"
            ReadOnline7()

            m_strSQL = "ALTER TABLE SubPrime DROP COLUMN YourStreetAddress;"
            WriteOnline()
        Catch ex As Exception
            'do nothing
        End Try

        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        Try
            m_strSQL = "SELECT YourCity FROM SubPrime;"
            ReadOnline7()

            m_strSQL = "ALTER TABLE SubPrime DROP COLUMN YourCity;"
            WriteOnline()
        Catch ex As Exception
            'do nothing
        End Try

        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        Try
            m_strSQL = "SELECT YourState FROM SubPrime;"
            ReadOnline7()

            m_strSQL = "ALTER TABLE SubPrime DROP COLUMN YourState;"
            WriteOnline()
        Catch ex As Exception
            'do nothing
        End Try

        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        Try
            m_strSQL = "SELECT YourZipCode FROM SubPrime;"
            ReadOnline7()

            m_strSQL = "ALTER TABLE SubPrime DROP COLUMN YourZipCode;"
            WriteOnline()
        Catch ex As Exception
            'do nothing
        End Try

        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        Try
            m_strSQL = "SELECT Source FROM Subprime;"
            ReadOnline7()
        Catch ex As Exception
            ' Existing Subprime rows get the source code 'SP' right after the column is added.
            m_strSQL = "ALTER TABLE Subprime ADD Source varchar(5);"
            WriteOnline()
            m_strSQL = "UPDATE Subprime SET Source = 'SP';"
            WriteOnline()
        End Try

        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        'REV20130408
        Try
            ' Subprime2 gains EmployerZip, Other1 and DOB as text columns; DOB is stored as
            ' varchar(10), not as a date type.
            m_strSQL = "SELECT EmployerZip FROM Subprime2;"
            ReadOnline7()
        Catch ex As Exception
            m_strSQL = "ALTER TABLE Subprime2 ADD EmployerZip varchar(10);"
            WriteOnline()
        End Try

        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        'REV20150108
        Try
            m_strSQL = "SELECT Other1 FROM Subprime2;"
            ReadOnline7()
        Catch ex As Exception
            m_strSQL = "ALTER TABLE Subprime2 ADD Other1 varchar(160);"
            WriteOnline()
        End Try

        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        'REV20150526
        Try
            m_strSQL = "SELECT DOB FROM Subprime2;"
            ReadOnline7()
        Catch ex As Exception
            m_strSQL = "ALTER TABLE Subprime2 ADD DOB varchar(10);"
            WriteOnline()
        End Try

        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        Try
            ' Table probes work the same way as column probes: selecting AutoNumber fails when the
            ' table is missing, and the Catch creates the table.
            m_strSQL = "SELECT AutoNumber FROM LetterHeaders;"
            ReadOnline7()
        Catch ex As Exception
            ' AutoNumber is an identity that starts at 1, increases by 1 and serves as the primary
            ' key. The remaining columns are created empty and nullable, and no rows are inserted.
            m_strSQL = "CREATE TABLE LetterHeaders (AutoNumber Numeric IDENTITY(1,1) PRIMARY KEY"
            m_strSQL = m_strSQL & ", HeaderName varchar(30)"
            m_strSQL = m_strSQL & ", CoNameLH varchar(50)"
            m_strSQL = m_strSQL & ", ContactLH varchar(50)"
            m_strSQL = m_strSQL & ", Address1LH varchar(60)"
            m_strSQL = m_strSQL & ", Address2LH varchar(50)"
            m_strSQL = m_strSQL & ", PhoneLH varchar(25)"
            m_strSQL = m_strSQL & ", WebsiteLH varchar(75)"
            m_strSQL = m_strSQL & ", EnvelopeReturnName varchar(50)"
            m_strSQL = m_strSQL & ", OnlineID varchar(34));"
            WriteOnline()
        End Try

        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        Try
            m_strSQL = "SELECT AutoNumber FROM CompanyInfo;"
            ReadOnline7()
        Catch ex As Exception
            ' CompanyInfo is created with no rows. It repeats the letterhead fields of
            ' LetterHeaders and adds default header and pool names.
            m_strSQL = "CREATE TABLE CompanyInfo (AutoNumber Numeric IDENTITY(1,1) PRIMARY KEY"
            m_strSQL = m_strSQL & ", Company_Name varchar(50)"
            m_strSQL = m_strSQL & ", Company_Contact varchar(50)"
            m_strSQL = m_strSQL & ", Company_Address1 varchar(60)"
            m_strSQL = m_strSQL & ", Company_Address2 varchar(50)"
            m_strSQL = m_strSQL & ", Company_Phone1 varchar(25)"
            m_strSQL = m_strSQL & ", Company_Phone2 varchar(25)"
            m_strSQL = m_strSQL & ", Company_Fax varchar(25)"
            m_strSQL = m_strSQL & ", AgreeCompany varchar(150)"
            m_strSQL = m_strSQL & ", AgreeState varchar(30)"
            m_strSQL = m_strSQL & ", AgreeStateUpperCase varchar(30)"
            m_strSQL = m_strSQL & ", AgreeType varchar(50)"
            m_strSQL = m_strSQL & ", AgreeDays varchar(3)"
            m_strSQL = m_strSQL & ", EnvelopeReturnName varchar(50)"
            m_strSQL = m_strSQL & ", Affiliation varchar(50)"
            m_strSQL = m_strSQL & ", ComputerName varchar(50)"
            m_strSQL = m_strSQL & ", Company_Email varchar(75)"
            m_strSQL = m_strSQL & ", RowExists varchar(3)"
            m_strSQL = m_strSQL & ", CoNameLH varchar(50)"
            m_strSQL = m_strSQL & ", ContactLH varchar(50)"
            m_strSQL = m_strSQL & ", Address1LH varchar(60)"
            m_strSQL = m_strSQL & ", Address2LH varchar(50)"
            m_strSQL = m_strSQL & ", PhoneLH varchar(25)"
            m_strSQL = m_strSQL & ", WebsiteLH varchar(75)"
            m_strSQL = m_strSQL & ", Company_WebSite varchar(75)"
            m_strSQL = m_strSQL & ", DefaultHeader varchar(50)"
            m_strSQL = m_strSQL & ", DefaultPool varchar(30)"
            m_strSQL = m_strSQL & ", OnlineID varchar(34));"
            WriteOnline()
        End Try

        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        Try
            ' RPSyncSingle and RPSyncWipe start with only the key and OnlineID. Their Tagged
            ' column is added by a later step, so these creations must stay ahead of it.
            m_strSQL = "SELECT AutoNumber FROM RPSyncSingle;"
            ReadOnline7()
        Catch ex As Exception
            m_strSQL = "CREATE TABLE RPSyncSingle (AutoNumber Numeric IDENTITY(1,1) PRIMARY KEY"
            m_strSQL = m_strSQL & ", OnlineID varchar(34));"
            WriteOnline()
        End Try

        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        Try
            m_strSQL = "SELECT AutoNumber FROM RPSyncWipe;"
            ReadOnline7()
        Catch ex As Exception
            m_strSQL = "CREATE TABLE RPSyncWipe (AutoNumber Numeric IDENTITY(1,1) PRIMARY KEY"
            m_strSQL = m_strSQL & ", OnlineID varchar(34));"
            WriteOnline()
        End Try

        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        Try
            ' WipeRow bit columns are added to six tables in turn, with LetterHeaders near the
            ' end; that step works only because LetterHeaders was created or found a few steps
            ' earlier.
            m_strSQL = "SELECT WipeRow FROM UserDebtPools;"
            ReadOnline7()
        Catch ex As Exception
            m_strSQL = "ALTER TABLE UserDebtPools ADD WipeRow bit;"
            WriteOnline()
        End Try

        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        Try
            m_strSQL = "SELECT WipeRow FROM StateAPRHistory;"
            ReadOnline7()
        Catch ex As Exception
            m_strSQL = "ALTER TABLE StateAPRHistory ADD WipeRow bit;"
            WriteOnline()
        End Try

        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        Try
            m_strSQL = "SELECT WipeRow FROM Users;"
            ReadOnline7()
        Catch ex As Exception
            m_strSQL = "ALTER TABLE Users ADD WipeRow bit;"
            WriteOnline()
        End Try

        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        Try
            m_strSQL = "SELECT WipeRow FROM DebtPools;"
            ReadOnline7()
        Catch ex As Exception
            m_strSQL = "ALTER TABLE DebtPools ADD WipeRow bit;"
            WriteOnline()
        End Try

        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        Try
            m_strSQL = "SELECT WipeRow FROM LetterHeaders;"
            ReadOnline7()
        Catch ex As Exception
            m_strSQL = "ALTER TABLE LetterHeaders ADD WipeRow bit;"
            WriteOnline()
        End Try

        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        Try
            m_strSQL = "SELECT WipeRow FROM Status;"
            ReadOnline7()
        Catch ex As Exception
            m_strSQL = "ALTER TABLE Status ADD WipeRow bit;"
            WriteOnline()
        End Try

        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        Try
            ' These three settings columns must exist before the marker-guarded step below reads
            ' them, which is why they are added first.
            m_strSQL = "SELECT AssignDeleted FROM PreferencesOther;"
            ReadOnline7()
        Catch ex As Exception
            m_strSQL = "ALTER TABLE PreferencesOther ADD AssignDeleted varchar(15);"
            WriteOnline()
        End Try

        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        Try
            m_strSQL = "SELECT AssignDefault FROM PreferencesOther;"
            ReadOnline7()
        Catch ex As Exception
            m_strSQL = "ALTER TABLE PreferencesOther ADD AssignDefault varchar(15);"
            WriteOnline()
        End Try

        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        Try
            m_strSQL = "SELECT CompanyUser FROM PreferencesOther;"
            ReadOnline7()
        Catch ex As Exception
            m_strSQL = "ALTER TABLE PreferencesOther ADD CompanyUser varchar(25);"
            WriteOnline()
        End Try

        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        'REV20111120
        Try
            ' Marker-guarded rewrite of the three PreferencesOther settings in trimmed form.
            m_strSQL = "SELECT TranProSet20111120 FROM DBChanges;"
            ReadOnline7()
        Catch ex As Exception
            ' This read goes through a separate adapter and table rather than ReadOnline7, so
            ' GetConnection reopens the connection first when it is closed or broken.
            m_strSQL = "SELECT AssignDeleted, AssignDefault, CompanyUser"
            m_strSQL = m_strSQL & " FROM PreferencesOther;"

            If m_Connection.State = ConnectionState.Closed _
            Or m_Connection.State = ConnectionState.Broken Then GetConnection()
            m_daDataAdapterPr = New OleDb.OleDbDataAdapter(m_strSQL, m_Connection)
            ' The table is cleared first so that Fill does not append to rows left over from an
            ' earlier read.
            m_recSelectPr.Clear()
            m_daDataAdapterPr.Fill(m_recSelectPr)
            If m_recSelectPr.Rows.Count > 0 Then
                ' Only the first row's values are read, but the UPDATE below has no WHERE clause,
                ' so every row receives them. For example, '  Admin ' is written back as 'Admin',
                ' and O'Hara is sent as 'O''Hara' and stored unchanged. When the table is empty
                ' nothing is updated, but the marker is still added.
                strAssignDeleted = Trim(m_recSelectPr.Rows(0)("AssignDeleted").ToString)
                strAssignDefault = Trim(m_recSelectPr.Rows(0)("AssignDefault").ToString)
                strCompanyUser = Trim(m_recSelectPr.Rows(0)("CompanyUser").ToString)

                m_strSQL = "UPDATE PreferencesOther SET"
                m_strSQL = m_strSQL & " AssignDeleted = '" & Replace(strAssignDeleted, "'", "''") & "'"
                m_strSQL = m_strSQL & ", AssignDefault = '" & Replace(strAssignDefault, "'", "''") & "'"
                m_strSQL = m_strSQL & ", CompanyUser = '" & Replace(strCompanyUser, "'", "''") & "'"
                m_strSQL = m_strSQL & ";"
                WriteOnline()
            End If

            m_strSQL = "ALTER TABLE DBChanges ADD TranProSet20111120 VarChar(1);"
            WriteOnline()
        End Try

        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        Try
            ' CPaidTo2 through CPaidTo12 are added one by one as single characters, and each newly
            ' added column is filled with '1' on all existing Payment1 rows; a column that already
            ' exists keeps its values.
            m_strSQL = "SELECT CPaidTo2 FROM Payment1;"
            ReadOnline7()
        Catch ex As Exception
            m_strSQL = "ALTER TABLE Payment1 ADD CPaidTo2 varchar(1);"
            WriteOnline()
            m_strSQL = "UPDATE Payment1 SET CPaidTo2 = '1';"
            WriteOnline()
        End Try

        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        Try
            m_strSQL = "SELECT CPaidTo3 FROM Payment1;"
            ReadOnline7()
        Catch ex As Exception
            m_strSQL = "ALTER TABLE Payment1 ADD CPaidTo3 varchar(1);"
            WriteOnline()
            m_strSQL = "UPDATE Payment1 SET CPaidTo3 = '1';"
            WriteOnline()
        End Try

        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        Try
            m_strSQL = "SELECT CPaidTo4 FROM Payment1;"
            ReadOnline7()
        Catch ex As Exception
            m_strSQL = "ALTER TABLE Payment1 ADD CPaidTo4 varchar(1);"
            WriteOnline()
            m_strSQL = "UPDATE Payment1 SET CPaidTo4 = '1';"
            WriteOnline()
        End Try

        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        Try
            m_strSQL = "SELECT CPaidTo5 FROM Payment1;"
            ReadOnline7()
        Catch ex As Exception
            m_strSQL = "ALTER TABLE Payment1 ADD CPaidTo5 varchar(1);"
            WriteOnline()
            m_strSQL = "UPDATE Payment1 SET CPaidTo5 = '1';"
            WriteOnline()
        End Try

        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        Try
            m_strSQL = "SELECT CPaidTo6 FROM Payment1;"
            ReadOnline7()
        Catch ex As Exception
            m_strSQL = "ALTER TABLE Payment1 ADD CPaidTo6 varchar(1);"
            WriteOnline()
            m_strSQL = "UPDATE Payment1 SET CPaidTo6 = '1';"
            WriteOnline()
        End Try

        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        Try
            m_strSQL = "SELECT CPaidTo7 FROM Payment1;"
            ReadOnline7()
        Catch ex As Exception
            m_strSQL = "ALTER TABLE Payment1 ADD CPaidTo7 varchar(1);"
            WriteOnline()
            m_strSQL = "UPDATE Payment1 SET CPaidTo7 = '1';"
            WriteOnline()
        End Try

        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        Try
            m_strSQL = "SELECT CPaidTo8 FROM Payment1;"
            ReadOnline7()
        Catch ex As Exception
            m_strSQL = "ALTER TABLE Payment1 ADD CPaidTo8 varchar(1);"
            WriteOnline()
            m_strSQL = "UPDATE Payment1 SET CPaidTo8 = '1';"
            WriteOnline()
        End Try

        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        Try
            m_strSQL = "SELECT CPaidTo9 FROM Payment1;"
            ReadOnline7()
        Catch ex As Exception
            m_strSQL = "ALTER TABLE Payment1 ADD CPaidTo9 varchar(1);"
            WriteOnline()
            m_strSQL = "UPDATE Payment1 SET CPaidTo9 = '1';"
            WriteOnline()
        End Try

        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        Try
            m_strSQL = "SELECT CPaidTo10 FROM Payment1;"
            ReadOnline7()
        Catch ex As Exception
            m_strSQL = "ALTER TABLE Payment1 ADD CPaidTo10 varchar(1);"
            WriteOnline()
            m_strSQL = "UPDATE Payment1 SET CPaidTo10 = '1';"
            WriteOnline()
        End Try

        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        Try
            m_strSQL = "SELECT CPaidTo11 FROM Payment1;"
            ReadOnline7()
        Catch ex As Exception
            m_strSQL = "ALTER TABLE Payment1 ADD CPaidTo11 varchar(1);"
            WriteOnline()
            m_strSQL = "UPDATE Payment1 SET CPaidTo11 = '1';"
            WriteOnline()
        End Try

        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        Try
            m_strSQL = "SELECT CPaidTo12 FROM Payment1;"
            ReadOnline7()
        Catch ex As Exception
            m_strSQL = "ALTER TABLE Payment1 ADD CPaidTo12 varchar(1);"
            WriteOnline()
            m_strSQL = "UPDATE Payment1 SET CPaidTo12 = '1';"
            WriteOnline()
        End Try

        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        Try
            ' HistoryDate and CurrentDate DateTime columns are added to Judgment, Payment1,
            ' Expenses and DefinedFields before the history copies below are made, so the copies
            ' inherit them.
            m_strSQL = "SELECT HistoryDate FROM Judgment;"
            ReadOnline7()
        Catch ex As Exception
            m_strSQL = "ALTER TABLE Judgment ADD HistoryDate DateTime;"
            WriteOnline()
        End Try

        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        Try
            m_strSQL = "SELECT HistoryDate FROM Payment1;"
            ReadOnline7()
        Catch ex As Exception
            m_strSQL = "ALTER TABLE Payment1 ADD HistoryDate DateTime;"
            WriteOnline()
        End Try

        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        Try
            m_strSQL = "SELECT HistoryDate FROM Expenses;"
            ReadOnline7()
        Catch ex As Exception
            m_strSQL = "ALTER TABLE Expenses ADD HistoryDate DateTime;"
            WriteOnline()
        End Try

        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        Try
            m_strSQL = "SELECT HistoryDate FROM DefinedFields;"
            ReadOnline7()
        Catch ex As Exception
            m_strSQL = "ALTER TABLE DefinedFields ADD HistoryDate DateTime;"
            WriteOnline()
        End Try

        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        Try
            m_strSQL = "SELECT CurrentDate FROM DefinedFields;"
            ReadOnline7()
        Catch ex As Exception
            m_strSQL = "ALTER TABLE DefinedFields ADD CurrentDate DateTime;"
            WriteOnline()
        End Try

        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        Try
            m_strSQL = "SELECT CurrentDate FROM Expenses;"
            ReadOnline7()
        Catch ex As Exception
            m_strSQL = "ALTER TABLE Expenses ADD CurrentDate DateTime;"
            WriteOnline()
        End Try

        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        Try
            m_strSQL = "SELECT CreateJudgmentH FROM DBChanges;"
            ReadOnline7()
        Catch ex As Exception
            ' SELECT INTO with a condition that is never true creates JudgmentH with Judgment's
            ' columns but no rows. A marker column guards the step because a second SELECT INTO
            ' would fail once the table exists.
            m_strSQL = "SELECT * INTO JudgmentH FROM Judgment WHERE 1=0;"
            WriteOnline()
            m_strSQL = "ALTER TABLE DBChanges ADD CreateJudgmentH VarChar(1);"
            WriteOnline()
        End Try

        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        Try
            m_strSQL = "SELECT CreatePayment1H FROM DBChanges;"
            ReadOnline7()
        Catch ex As Exception
            ' Same empty-copy technique for Payment1, Expenses and DefinedFields. Each copy takes
            ' its source's columns as they are at that moment, so column changes made earlier in
            ' this method are included.
            m_strSQL = "SELECT * INTO Payment1H FROM Payment1 WHERE 1=0;"
            WriteOnline()
            m_strSQL = "ALTER TABLE DBChanges ADD CreatePayment1H VarChar(1);"
            WriteOnline()
        End Try

        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        Try
            m_strSQL = "SELECT CreateExpensesH FROM DBChanges;"
            ReadOnline7()
        Catch ex As Exception
            m_strSQL = "SELECT * INTO ExpensesH FROM Expenses WHERE 1=0;"
            WriteOnline()
            m_strSQL = "ALTER TABLE DBChanges ADD CreateExpensesH VarChar(1);"
            WriteOnline()
        End Try

        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        Try
            m_strSQL = "SELECT CreateDefinedFieldsH FROM DBChanges;"
            ReadOnline7()
        Catch ex As Exception
            m_strSQL = "SELECT * INTO DefinedFieldsH FROM DefinedFields WHERE 1=0;"
            WriteOnline()
            m_strSQL = "ALTER TABLE DBChanges ADD CreateDefinedFieldsH VarChar(1);"
            WriteOnline()
        End Try

        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        Try
            ' Drop step: IDNumbers is removed from PreferencesOther only if the probe shows it is
            ' still there.
            m_strSQL = "SELECT IDNumbers FROM PreferencesOther;"
            ReadOnline7()
            m_strSQL = "ALTER TABLE PreferencesOther DROP COLUMN IDNumbers;"
            WriteOnline()
        Catch ex As Exception
            'do nothing
        End Try

        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        Try
            ' Dropped from Judgment and then from JudgmentH, which took the column when it was
            ' copied above. Both statements share one Try, so if the Judgment drop throws, the
            ' JudgmentH drop is not attempted.
            m_strSQL = "SELECT Creditor1_Per FROM Judgment;"
            ReadOnline7()
            m_strSQL = "ALTER TABLE Judgment DROP COLUMN Creditor1_Per;"
            WriteOnline()
            m_strSQL = "ALTER TABLE JudgmentH DROP COLUMN Creditor1_Per;"
            WriteOnline()
        Catch ex As Exception
            'do nothing
        End Try

        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        Try
            m_strSQL = "SELECT Creditor2_Per FROM Judgment;"
            ReadOnline7()
            m_strSQL = "ALTER TABLE Judgment DROP COLUMN Creditor2_Per;"
            WriteOnline()
            m_strSQL = "ALTER TABLE JudgmentH DROP COLUMN Creditor2_Per;"
            WriteOnline()
        Catch ex As Exception
            'do nothing
        End Try

        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        Try
            m_strSQL = "SELECT CGrossPer1 FROM Judgment;"
            ReadOnline7()
            m_strSQL = "ALTER TABLE Judgment DROP COLUMN CGrossPer1;"
            WriteOnline()
            m_strSQL = "ALTER TABLE JudgmentH DROP COLUMN CGrossPer1;"
            WriteOnline()
        Catch ex As Exception
            'do nothing
        End Try

        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        Try
            m_strSQL = "SELECT CGrossPer2 FROM Judgment;"
            ReadOnline7()
            m_strSQL = "ALTER TABLE Judgment DROP COLUMN CGrossPer2;"
            WriteOnline()
            m_strSQL = "ALTER TABLE JudgmentH DROP COLUMN CGrossPer2;"
            WriteOnline()
        Catch ex As Exception
            'do nothing
        End Try

        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        Try
            ' Additions go to both Judgment and JudgmentH, keeping the history copy's columns
            ' aligned. Only Judgment is probed, so the JudgmentH alteration runs whenever Judgment
            ' lacks the column.
            m_strSQL = "SELECT PercentPrincipal2 FROM Judgment;"
            ReadOnline7()
        Catch ex As Exception
            m_strSQL = "ALTER TABLE Judgment ADD PercentPrincipal2 VarChar(5);"
            WriteOnline()
            m_strSQL = "ALTER TABLE JudgmentH ADD PercentPrincipal2 VarChar(5);"
            WriteOnline()
        End Try

        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        Try
            m_strSQL = "SELECT PercentCreditorFees2 FROM Judgment;"
            ReadOnline7()
        Catch ex As Exception
            m_strSQL = "ALTER TABLE Judgment ADD PercentCreditorFees2 VarChar(5);"
            WriteOnline()
            m_strSQL = "ALTER TABLE JudgmentH ADD PercentCreditorFees2 VarChar(5);"
            WriteOnline()
        End Try

        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        Try
            m_strSQL = "SELECT PercentCourtCosts2 FROM Judgment;"
            ReadOnline7()
        Catch ex As Exception
            m_strSQL = "ALTER TABLE Judgment ADD PercentCourtCosts2 VarChar(5);"
            WriteOnline()
            m_strSQL = "ALTER TABLE JudgmentH ADD PercentCourtCosts2 VarChar(5);"
            WriteOnline()
        End Try

        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        Try
            m_strSQL = "SELECT MaxPayment2 FROM Judgment;"
            ReadOnline7()
        Catch ex As Exception
            ' MaxPayment2 uses the money currency type, unlike the percent fields above, which are
            ' stored as five-character text.
            m_strSQL = "ALTER TABLE Judgment ADD MaxPayment2 money;"
            WriteOnline()
            m_strSQL = "ALTER TABLE JudgmentH ADD MaxPayment2 money;"
            WriteOnline()
        End Try

        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        Try
            ' Marker-guarded step that places a review entry on each judgment that has a second
            ' creditor.
            m_strSQL = "SELECT Creditor2Review20111128 FROM DBChanges;"
            ReadOnline7()
        Catch ex As Exception
            ' CreditorID2 > '' selects rows with a non-empty value; NULL values fail the
            ' comparison and are left out.
            m_strSQL = "SELECT AccountNumber, WhoAssigned, OnlineID FROM Judgment"
            m_strSQL = m_strSQL & " WHERE CreditorID2 > '';"
            ReadOnline7()
            If m_recSelectOnline7.Rows.Count > 0 Then
                For shoRow = 0 To m_recSelectOnline7.Rows.Count - 1
                    strAccountNumber = Trim(m_recSelectOnline7.Rows(shoRow)("AccountNumber").ToString)
                    strUser = Trim(m_recSelectOnline7.Rows(shoRow)("WhoAssigned").ToString)
                    strOnlineID = Trim(m_recSelectOnline7.Rows(shoRow)("OnlineID").ToString)

                    m_strSQL = "UPDATE Judgment SET"
                    ' The review is assigned to the judgment's WhoAssigned user, with any quotes
                    ' doubled. Today is joined into the string through Visual Basic's
                    ' date-to-string conversion, which follows the current culture's short date
                    ' format. The update is keyed on both AccountNumber and OnlineID.
                    m_strSQL = m_strSQL & " ReviewAssigned10 = '" & Replace(strUser, "'", "''") & "'"
                    m_strSQL = m_strSQL & ", ReviewDate10 = '" & Today & "'"
                    m_strSQL = m_strSQL & ", ReviewDescription10 = 'Review your Creditor 1 & 2 Percentages'"
                    m_strSQL = m_strSQL & " WHERE AccountNumber = '" & Replace(strAccountNumber, "'", "''") & "'"
                    m_strSQL = m_strSQL & " AND OnlineID = '" & Replace(strOnlineID, "'", "''") & "';"
                    WriteOnline()
                Next
            End If

            ' Added after the loop, so a failure partway through leaves the marker missing, and
            ' the whole step runs again on the next call, writing the same review fields once
            ' more.
            m_strSQL = "ALTER TABLE DBChanges ADD Creditor2Review20111128 Char(1);"
            WriteOnline()
        End Try

        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()
        Try
            ' Tagged is added here, after RPSyncSingle and RPSyncWipe were created earlier in the
            ' method.
            m_strSQL = "SELECT Tagged FROM RPSyncSingle;"
            ReadOnline7()
        Catch ex As Exception
            m_strSQL = "ALTER TABLE RPSyncSingle ADD Tagged varchar(50);"
            WriteOnline()
        End Try

        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()
        Try
            m_strSQL = "SELECT Tagged FROM RPSyncWipe;"
            ReadOnline7()
        Catch ex As Exception
            m_strSQL = "ALTER TABLE RPSyncWipe ADD Tagged varchar(50);"
            WriteOnline()
        End Try

        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()
        Try
            ' Adds a text column of up to 30 characters to Users; existing rows get NULL.
            m_strSQL = "SELECT PreferencePassword FROM Users;"
            ReadOnline7()
        Catch ex As Exception
            m_strSQL = "ALTER TABLE Users ADD PreferencePassword varchar(30);"
            WriteOnline()
        End Try

        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()
        Try
            m_strSQL = "SELECT AutoNumber FROM RPSyncPaidSearches;"
            ReadOnline7()
        Catch ex As Exception
            ' Created with IDNumber and Tagged already present, so no later step needs to add
            ' them.
            m_strSQL = "CREATE TABLE RPSyncPaidSearches (AutoNumber Numeric IDENTITY(1,1) PRIMARY KEY"
            m_strSQL = m_strSQL & ", IDNumber varchar(35)"
            m_strSQL = m_strSQL & ", Tagged varchar(50), OnlineID varchar(34));"
            WriteOnline()
        End Try

        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()
        Try
            ' Creditors and Debtors get the same date columns given to the other tables, before
            ' their empty history copies are taken below.
            m_strSQL = "SELECT HistoryDate FROM Creditors;"
            ReadOnline7()
        Catch ex As Exception
            m_strSQL = "ALTER TABLE Creditors ADD HistoryDate DateTime;"
            WriteOnline()
        End Try

        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()
        Try
            m_strSQL = "SELECT CurrentDate FROM Creditors;"
            ReadOnline7()
        Catch ex As Exception
            m_strSQL = "ALTER TABLE Creditors ADD CurrentDate DateTime;"
            WriteOnline()
        End Try

        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()
        Try
            m_strSQL = "SELECT HistoryDate FROM Debtors;"
            ReadOnline7()
        Catch ex As Exception
            m_strSQL = "ALTER TABLE Debtors ADD HistoryDate DateTime;"
            WriteOnline()
        End Try

        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()
        Try
            m_strSQL = "SELECT CreateCreditorsH FROM DBChanges;"
            ReadOnline7()
        Catch ex As Exception
            ' Empty copies of Creditors and Debtors, each guarded by its own marker column and
            ' taken after the date columns above exist.
            m_strSQL = "SELECT * INTO CreditorsH FROM Creditors WHERE 1=0;"
            WriteOnline()
            m_strSQL = "ALTER TABLE DBChanges ADD CreateCreditorsH VarChar(1);"
            WriteOnline()
        End Try

        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()
        Try
            m_strSQL = "SELECT CreateDebtorsH FROM DBChanges;"
            ReadOnline7()
        Catch ex As Exception
            m_strSQL = "SELECT * INTO DebtorsH FROM Debtors WHERE 1=0;"
            WriteOnline()
            m_strSQL = "ALTER TABLE DBChanges ADD CreateDebtorsH VarChar(1);"
            WriteOnline()
        End Try

        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()
        ' Lists each source table followed by its history copy, so the loop below adds SyncID to
        ' both. The history tables created earlier must exist, or their ALTER throws out of the
        ' method.
        arySQL(1) = "Creditors"
        arySQL(2) = "CreditorsH"
        arySQL(3) = "Debtors"
        arySQL(4) = "DebtorsH"
        arySQL(5) = "DefinedFields"
        arySQL(6) = "DefinedFieldsH"
        arySQL(7) = "Expenses"
        arySQL(8) = "ExpensesH"
        arySQL(9) = "Judgment"
        arySQL(10) = "JudgmentH"
        arySQL(11) = "Payment1"
        arySQL(12) = "Payment1H"
        For shoRow = 1 To 12
            Try
                ' Each table is probed for SyncID and gets a varchar(50) column when it is
                ' missing; for slot 2 the statement becomes ALTER TABLE CreditorsH ADD SyncID
                ' varchar(50);.
                m_strSQL = "SELECT SyncID FROM " & arySQL(shoRow) & ";"
                ReadOnline7()
            Catch ex As Exception
                m_strSQL = "ALTER TABLE " & arySQL(shoRow) & " ADD SyncID varchar(50);"
                WriteOnline()
            End Try

            ' One progress tick per table, twelve in all, and the method ends after the last one.
            m_shoStatusBar = m_shoStatusBar + 1
            If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
            ProgressBar1.Value = m_shoStatusBar
            ProgressBar1.Refresh()
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Application.DoEvents()
        Next

    End Sub
End Class
