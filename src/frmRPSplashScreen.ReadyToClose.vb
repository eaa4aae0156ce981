Imports System.Data.OleDb
Partial Public NotInheritable Class frmRPSplashScreen
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Drives the automatic close. The Shown handler arms it for 5000 ms, and ReadyToClose disables
    ''' it as its first step so a later tick cannot run the whole sequence a second time.
    ''' </summary>
    Friend WithEvents Timer As System.Windows.Forms.Timer

    ''' <summary>
    ''' Connection and command for the main data. Every per-table OnlineID and WhoAssigned update in
    ''' ReadyToClose runs through this pair, which GetConnection reopens whenever its state is found
    ''' Closed or Broken.
    ''' </summary>
    Private m_ConnectionMain As System.Data.OleDb.OleDbConnection
    Private m_commandMain As System.Data.OleDb.OleDbCommand
    ''' <summary>
    ''' Backup counterpart of the main pair. It is touched only when p_shoUseBK is 1, and then each
    ''' main update is repeated on it with the same SQL text and parameter value.
    ''' </summary>
    Private m_ConnectionBK As System.Data.OleDb.OleDbConnection
    Private m_commandBK As System.Data.OleDb.OleDbCommand
    ''' <summary>
    ''' Pair that reaches ProgramSettings and Users. The demo settings update, both ID reads and the
    ''' Users update go through it, and GetConnection2 reopens it when it is Closed or Broken.
    ''' </summary>
    Private m_Connection2 As System.Data.OleDb.OleDbConnection
    Private m_command2 As System.Data.OleDb.OleDbCommand
    ''' <summary>
    ''' Opened only by GetConnection3 in this class. ReadyToClose closes it before login if it is
    ''' Open or Broken.
    ''' </summary>
    Private m_Connection3 As System.Data.OleDb.OleDbConnection
    Private m_command3 As System.Data.OleDb.OleDbCommand
    ''' <summary>
    ''' Opened only by GetConnection7 and GetConnection7A respectively. ReadyToClose closes them
    ''' with the other connections before login.
    ''' </summary>
    Private m_Connection7 As System.Data.OleDb.OleDbConnection
    Private m_Connection7A As System.Data.OleDb.OleDbConnection
    ''' <summary>
    ''' ReadyToClose builds a fresh m_daDataAdapter for each ProgramSettings query and fills the
    ''' shared m_recSelect table, clearing that table first.
    ''' </summary>
    Private m_daDataAdapter As System.Data.OleDb.OleDbDataAdapter
    Private m_daDataAdapterC As System.Data.OleDb.OleDbDataAdapter
    Private m_daDataAdapterD As System.Data.OleDb.OleDbDataAdapter
    Private m_recSelect As DataTable
    Private m_recSelectC As DataTable
    Private m_recSelectD As DataTable
    ''' <summary>
    ''' Online ID read from ProgramSettings. OnlineID is taken first, and NewOnlineID replaces it
    ''' when that value is non-empty and different.
    ''' </summary>
    Private m_strOnlineID As String
    ''' <summary>
    ''' Default assignee written into blank WhoAssigned cells of Judgment and MainMenu. While it is
    ''' Nothing, an empty string is bound instead.
    ''' </summary>
    Private m_strAssignDefault As String
    ''' <summary>
    ''' This handler and the three below all run the same close sequence as the timer, so a click
    ''' ends the splash early.
    ''' </summary>
    Private Sub ApplicationTitle_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label1.Click
        ReadyToClose()
    End Sub
    Private Sub Copyright_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Copyright.Click
        ReadyToClose()
    End Sub
    Private Sub MainLayoutPanel_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainLayoutPanel.MouseClick
        ReadyToClose()
    End Sub
    Private Sub Version_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblVersion.Click
        ReadyToClose()
    End Sub
    ''' <summary>
    ''' DoEvents processes pending paint messages so the splash is drawn before the timer is armed.
    ''' ReadyToClose later blocks the UI thread for the whole database sequence.
    ''' </summary>
    Private Sub frmSplashScreen_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        System.Windows.Forms.Application.DoEvents()
        ' 5000 ms, so the splash waits about five seconds unless it is clicked sooner.
        Timer.Interval = 5000
        Timer.Enabled = True
    End Sub
    Private Sub Timer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer.Tick
        ReadyToClose()
    End Sub
    ''' <summary>
    ''' Does all start-up database maintenance on the UI thread, in order: demo seeding, the main
    ''' and backup refreshes, online ID reconciliation, table-wide OnlineID stamping, default
    ''' assignment, and closing every connection so the login form can open the database files
    ''' itself. Only the CompanyInfo step catches exceptions. Any other failure leaves this method
    ''' before the connections are closed and before login is shown.
    ''' </summary>
    Private Sub ReadyToClose()
        Dim strSQL As String
        Dim strFixedDate As String
        Dim intStartMonth As Short
        ' Negative day count, so the demo start date falls 20 days in the past.
        Dim sngOffset As Short
        Dim intPosition As Short
        Dim strDefined As String

        ' Disabled before any database work so the timer cannot fire again, whether a tick or a
        ' click started this sequence.
        Timer.Enabled = False

        'Check to see if you are running a Demo Version.
        'You can't be running a Demo Version if you don't
        'have the Date set in the Setup Routine.
        sngOffset = -20

        If p_strLicenseCode(1) = "ABC123PQRBAH" And p_dteStartDate = CDate("1/1/2000") Then
            ' Today minus 20 days. For example, a run on the 25th of a month gives the 5th of that
            ' month.
            p_dteStartDate = DateAdd(DateInterval.Day, sngOffset, Today)
            ' The month is read from the first two characters of the current culture's short date
            ' text, so this assumes the month comes first. A trailing slash is dropped: text
            ' beginning "9/" gives "9", and text beginning "11" stays "11".
            strFixedDate = CStr(Today())
            strFixedDate = Microsoft.VisualBasic.Left(strFixedDate, 2)
            If Microsoft.VisualBasic.Right((strFixedDate), 1) = "/" Then
                strFixedDate = Microsoft.VisualBasic.Left(strFixedDate, 1)
            End If
            ' The notice month is the next month. "9" gives 10, and "12" gives 13, which the check
            ' below wraps to 1. Val returns 0 for non-numeric text, which would give 1.
            intStartMonth = Val(strFixedDate) + 1

            If intStartMonth = 13 Then
                intStartMonth = 1
            End If

            ' With no WHERE clause, every ProgramSettings row gets the new start date, the next
            ' month as MonthOfNotice and the current month text as MonthStopNotice, all written as
            ' quoted literals.
            strSQL = "UPDATE ProgramSettings SET StartDate = '" & p_dteStartDate & "'"
            strSQL = strSQL & ", MonthOfNotice = '" & Trim(Str(intStartMonth)) & "'"
            strSQL = strSQL & ", MonthStopNotice = '" & Trim(strFixedDate) & "';"
            ' The connection is reopened only when it is Closed or Broken. The same test comes
            ' before every command in this method, so a connection in any other state is used as
            ' it is.
            If m_Connection2.State = ConnectionState.Closed Or m_Connection2.State = ConnectionState.Broken Then GetConnection2()
            m_command2.CommandText = strSQL
            m_command2.ExecuteNonQuery()
        End If

        ' Both refreshes finish before any ID work begins. The backup refresh runs only when
        ' p_shoUseBK is 1.
        UpdateMainData()

        If p_shoUseBK = 1 Then UpdateBKData()

        'Code here was moved backwards from user login to avoid sharing violation errors!!!!!

        strSQL = "SELECT OnlineID FROM ProgramSettings;"
        ' Reads OnlineID through connection 2, reopening it first if needed.
        If m_Connection2.State = ConnectionState.Closed Or m_Connection2.State = ConnectionState.Broken Then
            GetConnection2()
        End If
        m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_Connection2)
        ' Fill appends rows to an existing table, so the table is cleared first to make Rows(0)
        ' this query's row.
        m_recSelect.Clear()

        m_daDataAdapter.Fill(m_recSelect)

        intPosition = 0
        ' Only the first ProgramSettings row is used, and an empty table makes Rows(0) throw.
        ' ToString turns DBNull into an empty string, so a Null and a blank value are treated the
        ' same.
        strDefined = Trim(m_recSelect.Rows(0).Item("OnlineID").ToString)
        ' A blank OnlineID leaves m_strOnlineID at its current value, and a non-empty one replaces
        ' it.
        If strDefined = "" Then
            intPosition = 1
        End If
        If strDefined > "" Then
            m_strOnlineID = strDefined
        End If

        'Check for a NewOnlineID now!!!!!
        strSQL = "SELECT NewOnlineID FROM ProgramSettings;"
        If m_Connection2.State = ConnectionState.Closed Or m_Connection2.State = ConnectionState.Broken Then
            GetConnection2()
        End If
        m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_Connection2)
        ' Clears the OnlineID result so that Rows(0) below holds the NewOnlineID row.
        m_recSelect.Clear()

        m_daDataAdapter.Fill(m_recSelect)

        strDefined = Trim(m_recSelect.Rows(0).Item("NewOnlineID").ToString)
        ' NewOnlineID wins only when it is non-empty and different. For example, OnlineID "A" with
        ' NewOnlineID "B" leaves "B", while a blank NewOnlineID keeps "A".
        If strDefined > "" And strDefined <> m_strOnlineID Then
            intPosition = 1
            m_strOnlineID = strDefined
        End If

        ' intPosition is set to 1 here whatever the checks above found, so the stamping block
        ' below runs on every pass.
        intPosition = 1
        If intPosition = 1 Then
            strSQL = "UPDATE ProgramSettings SET OnlineID = '" & m_strOnlineID & "';"
            m_command2.CommandText = strSQL

            ' Users is on connection 2. Every row gets p_strCompanyID, or an empty string when
            ' that is Nothing, through the positional ? parameter.
            strSQL = "UPDATE Users SET OnlineID = ?;"
            If m_Connection2.State = ConnectionState.Closed Or m_Connection2.State = ConnectionState.Broken Then
                GetConnection2()
            End If
            m_command2.CommandText = strSQL
            ' The command objects are shared across statements, so parameters are cleared each
            ' time. A leftover parameter would shift the positional binding of the ? markers.
            m_command2.Parameters.Clear()
            m_command2.Parameters.AddWithValue("OnlineID", If(p_strCompanyID, ""))
            m_command2.ExecuteNonQuery()
            ' Creditors starts the main-data tables. From here each table is updated on the main
            ' pair and then, when p_shoUseBK is 1, on the backup pair before the next table. None
            ' of these statements has a WHERE clause, so every row takes the ID.
            strSQL = "UPDATE Creditors SET OnlineID = ?;"
            If m_ConnectionMain.State = ConnectionState.Closed Or m_ConnectionMain.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_commandMain.CommandText = strSQL
            m_commandMain.Parameters.Clear()
            m_commandMain.Parameters.AddWithValue("OnlineID", If(p_strCompanyID, ""))
            m_commandMain.ExecuteNonQuery()
            If p_shoUseBK = 1 Then
                If m_ConnectionBK.State = ConnectionState.Closed Or m_ConnectionBK.State = ConnectionState.Broken Then
                    GetConnectionBK()
                End If
                ' strSQL still holds the Creditors text, so the backup receives the identical
                ' statement. The parameter is added again because the backup command keeps its own
                ' collection.
                m_commandBK.CommandText = strSQL
                m_commandBK.Parameters.Clear()
                m_commandBK.Parameters.AddWithValue("OnlineID", If(p_strCompanyID, ""))
                m_commandBK.ExecuteNonQuery()
            End If

            strSQL = "UPDATE DebtorExams SET OnlineID = ?;"
            If m_ConnectionMain.State = ConnectionState.Closed Or m_ConnectionMain.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_commandMain.CommandText = strSQL
            m_commandMain.Parameters.Clear()
            m_commandMain.Parameters.AddWithValue("OnlineID", If(p_strCompanyID, ""))
            m_commandMain.ExecuteNonQuery()
            If p_shoUseBK = 1 Then
                If m_ConnectionBK.State = ConnectionState.Closed Or m_ConnectionBK.State = ConnectionState.Broken Then
                    GetConnectionBK()
                End If
                m_commandBK.CommandText = strSQL
                m_commandBK.Parameters.Clear()
                m_commandBK.Parameters.AddWithValue("OnlineID", If(p_strCompanyID, ""))
                m_commandBK.ExecuteNonQuery()
            End If

            ' The debtor tables follow in a fixed order. A failure here stops the sequence with
            ' the earlier tables already changed, because no transaction groups the updates.
            strSQL = "UPDATE DebtorIndex SET OnlineID = ?;"
            If m_ConnectionMain.State = ConnectionState.Closed Or m_ConnectionMain.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_commandMain.CommandText = strSQL
            m_commandMain.Parameters.Clear()
            m_commandMain.Parameters.AddWithValue("OnlineID", If(p_strCompanyID, ""))
            m_commandMain.ExecuteNonQuery()
            If p_shoUseBK = 1 Then
                If m_ConnectionBK.State = ConnectionState.Closed Or m_ConnectionBK.State = ConnectionState.Broken Then
                    GetConnectionBK()
                End If
                m_commandBK.CommandText = strSQL
                m_commandBK.Parameters.Clear()
                m_commandBK.Parameters.AddWithValue("OnlineID", If(p_strCompanyID, ""))
                m_commandBK.ExecuteNonQuery()
            End If

            strSQL = "UPDATE DebtorLetters SET OnlineID = ?;"
            If m_ConnectionMain.State = ConnectionState.Closed Or m_ConnectionMain.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_commandMain.CommandText = strSQL
            m_commandMain.Parameters.Clear()
            m_commandMain.Parameters.AddWithValue("OnlineID", If(p_strCompanyID, ""))
            m_commandMain.ExecuteNonQuery()
            If p_shoUseBK = 1 Then
                If m_ConnectionBK.State = ConnectionState.Closed Or m_ConnectionBK.State = ConnectionState.Broken Then
                    GetConnectionBK()
                End If
                m_commandBK.CommandText = strSQL
                m_commandBK.Parameters.Clear()
                m_commandBK.Parameters.AddWithValue("OnlineID", If(p_strCompanyID, ""))
                m_commandBK.ExecuteNonQuery()
            End If

            ' Same main-then-backup pattern for Debtors. The connection check runs again because
            ' an earlier statement may have left the connection Broken.
            strSQL = "UPDATE Debtors SET OnlineID = ?;"
            If m_ConnectionMain.State = ConnectionState.Closed Or m_ConnectionMain.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_commandMain.CommandText = strSQL
            m_commandMain.Parameters.Clear()
            m_commandMain.Parameters.AddWithValue("OnlineID", If(p_strCompanyID, ""))
            m_commandMain.ExecuteNonQuery()
            If p_shoUseBK = 1 Then
                If m_ConnectionBK.State = ConnectionState.Closed Or m_ConnectionBK.State = ConnectionState.Broken Then
                    GetConnectionBK()
                End If
                m_commandBK.CommandText = strSQL
                m_commandBK.Parameters.Clear()
                m_commandBK.Parameters.AddWithValue("OnlineID", If(p_strCompanyID, ""))
                m_commandBK.ExecuteNonQuery()
            End If

            strSQL = "UPDATE DefinedFields SET OnlineID = ?;"
            If m_ConnectionMain.State = ConnectionState.Closed Or m_ConnectionMain.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_commandMain.CommandText = strSQL
            m_commandMain.Parameters.Clear()
            m_commandMain.Parameters.AddWithValue("OnlineID", If(p_strCompanyID, ""))
            m_commandMain.ExecuteNonQuery()
            If p_shoUseBK = 1 Then
                If m_ConnectionBK.State = ConnectionState.Closed Or m_ConnectionBK.State = ConnectionState.Broken Then
                    GetConnectionBK()
                End If
                m_commandBK.CommandText = strSQL
                m_commandBK.Parameters.Clear()
                m_commandBK.Parameters.AddWithValue("OnlineID", If(p_strCompanyID, ""))
                m_commandBK.ExecuteNonQuery()
            End If

            strSQL = "UPDATE DefinedLabels SET OnlineID = ?;"
            If m_ConnectionMain.State = ConnectionState.Closed Or m_ConnectionMain.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_commandMain.CommandText = strSQL
            m_commandMain.Parameters.Clear()
            m_commandMain.Parameters.AddWithValue("OnlineID", If(p_strCompanyID, ""))
            m_commandMain.ExecuteNonQuery()
            If p_shoUseBK = 1 Then
                If m_ConnectionBK.State = ConnectionState.Closed Or m_ConnectionBK.State = ConnectionState.Broken Then
                    GetConnectionBK()
                End If
                m_commandBK.CommandText = strSQL
                m_commandBK.Parameters.Clear()
                m_commandBK.Parameters.AddWithValue("OnlineID", If(p_strCompanyID, ""))
                m_commandBK.ExecuteNonQuery()
            End If

            strSQL = "UPDATE Garnishments SET OnlineID = ?;"
            If m_ConnectionMain.State = ConnectionState.Closed Or m_ConnectionMain.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_commandMain.CommandText = strSQL
            m_commandMain.Parameters.Clear()
            m_commandMain.Parameters.AddWithValue("OnlineID", If(p_strCompanyID, ""))
            m_commandMain.ExecuteNonQuery()
            If p_shoUseBK = 1 Then
                If m_ConnectionBK.State = ConnectionState.Closed Or m_ConnectionBK.State = ConnectionState.Broken Then
                    GetConnectionBK()
                End If
                m_commandBK.CommandText = strSQL
                m_commandBK.Parameters.Clear()
                m_commandBK.Parameters.AddWithValue("OnlineID", If(p_strCompanyID, ""))
                m_commandBK.ExecuteNonQuery()
            End If

            ' HistoryA, HistoryD and HistoryC are updated in that order, each mirrored to the
            ' backup.
            strSQL = "UPDATE HistoryA SET OnlineID = ?;"
            If m_ConnectionMain.State = ConnectionState.Closed Or m_ConnectionMain.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_commandMain.CommandText = strSQL
            m_commandMain.Parameters.Clear()
            m_commandMain.Parameters.AddWithValue("OnlineID", If(p_strCompanyID, ""))
            m_commandMain.ExecuteNonQuery()
            If p_shoUseBK = 1 Then
                If m_ConnectionBK.State = ConnectionState.Closed Or m_ConnectionBK.State = ConnectionState.Broken Then
                    GetConnectionBK()
                End If
                m_commandBK.CommandText = strSQL
                m_commandBK.Parameters.Clear()
                m_commandBK.Parameters.AddWithValue("OnlineID", If(p_strCompanyID, ""))
                m_commandBK.ExecuteNonQuery()
            End If

            strSQL = "UPDATE HistoryD SET OnlineID = ?;"
            If m_ConnectionMain.State = ConnectionState.Closed Or m_ConnectionMain.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_commandMain.CommandText = strSQL
            m_commandMain.Parameters.Clear()
            m_commandMain.Parameters.AddWithValue("OnlineID", If(p_strCompanyID, ""))
            m_commandMain.ExecuteNonQuery()
            If p_shoUseBK = 1 Then
                If m_ConnectionBK.State = ConnectionState.Closed Or m_ConnectionBK.State = ConnectionState.Broken Then
                    GetConnectionBK()
                End If
                m_commandBK.CommandText = strSQL
                m_commandBK.Parameters.Clear()
                m_commandBK.Parameters.AddWithValue("OnlineID", If(p_strCompanyID, ""))
                m_commandBK.ExecuteNonQuery()
            End If

            strSQL = "UPDATE HistoryC SET OnlineID = ?;"
            If m_ConnectionMain.State = ConnectionState.Closed Or m_ConnectionMain.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_commandMain.CommandText = strSQL
            m_commandMain.Parameters.Clear()
            m_commandMain.Parameters.AddWithValue("OnlineID", If(p_strCompanyID, ""))
            m_commandMain.ExecuteNonQuery()
            If p_shoUseBK = 1 Then
                If m_ConnectionBK.State = ConnectionState.Closed Or m_ConnectionBK.State = ConnectionState.Broken Then
                    GetConnectionBK()
                End If
                m_commandBK.CommandText = strSQL
                m_commandBK.Parameters.Clear()
                m_commandBK.Parameters.AddWithValue("OnlineID", If(p_strCompanyID, ""))
                m_commandBK.ExecuteNonQuery()
            End If

            ' Judgment gets its OnlineID here and has blank WhoAssigned cells filled further
            ' below.
            strSQL = "UPDATE Judgment SET OnlineID = ?;"
            If m_ConnectionMain.State = ConnectionState.Closed Or m_ConnectionMain.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_commandMain.CommandText = strSQL
            m_commandMain.Parameters.Clear()
            m_commandMain.Parameters.AddWithValue("OnlineID", If(p_strCompanyID, ""))
            m_commandMain.ExecuteNonQuery()
            If p_shoUseBK = 1 Then
                If m_ConnectionBK.State = ConnectionState.Closed Or m_ConnectionBK.State = ConnectionState.Broken Then
                    GetConnectionBK()
                End If
                m_commandBK.CommandText = strSQL
                m_commandBK.Parameters.Clear()
                m_commandBK.Parameters.AddWithValue("OnlineID", If(p_strCompanyID, ""))
                m_commandBK.ExecuteNonQuery()
            End If

            strSQL = "UPDATE LetterTable SET OnlineID = ?;"
            If m_ConnectionMain.State = ConnectionState.Closed Or m_ConnectionMain.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_commandMain.CommandText = strSQL
            m_commandMain.Parameters.Clear()
            m_commandMain.Parameters.AddWithValue("OnlineID", If(p_strCompanyID, ""))
            m_commandMain.ExecuteNonQuery()
            If p_shoUseBK = 1 Then
                If m_ConnectionBK.State = ConnectionState.Closed Or m_ConnectionBK.State = ConnectionState.Broken Then
                    GetConnectionBK()
                End If
                m_commandBK.CommandText = strSQL
                m_commandBK.Parameters.Clear()
                m_commandBK.Parameters.AddWithValue("OnlineID", If(p_strCompanyID, ""))
                m_commandBK.ExecuteNonQuery()
            End If

            strSQL = "UPDATE MainMenu SET OnlineID = ?;"
            If m_ConnectionMain.State = ConnectionState.Closed Or m_ConnectionMain.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_commandMain.CommandText = strSQL
            m_commandMain.Parameters.Clear()
            m_commandMain.Parameters.AddWithValue("OnlineID", If(p_strCompanyID, ""))
            m_commandMain.ExecuteNonQuery()
            If p_shoUseBK = 1 Then
                If m_ConnectionBK.State = ConnectionState.Closed Or m_ConnectionBK.State = ConnectionState.Broken Then
                    GetConnectionBK()
                End If
                m_commandBK.CommandText = strSQL
                m_commandBK.Parameters.Clear()
                m_commandBK.Parameters.AddWithValue("OnlineID", If(p_strCompanyID, ""))
                m_commandBK.ExecuteNonQuery()
            End If

            ' CompanyInfo is the only table whose failure is swallowed. An exception from the main
            ' update also skips this table's backup update, and the sequence continues with
            ' Payment1.
            Try
                strSQL = "UPDATE CompanyInfo SET OnlineID = ?;"
                If m_ConnectionMain.State = ConnectionState.Closed Or m_ConnectionMain.State = ConnectionState.Broken Then
                    GetConnection()
                End If
                m_commandMain.CommandText = strSQL
                m_commandMain.Parameters.Clear()
                m_commandMain.Parameters.AddWithValue("OnlineID", If(p_strCompanyID, ""))
                m_commandMain.ExecuteNonQuery()
                If p_shoUseBK = 1 Then
                    If m_ConnectionBK.State = ConnectionState.Closed Or m_ConnectionBK.State = ConnectionState.Broken Then
                        GetConnectionBK()
                    End If
                    m_commandBK.CommandText = strSQL
                    m_commandBK.Parameters.Clear()
                    m_commandBK.Parameters.AddWithValue("OnlineID", If(p_strCompanyID, ""))
                    m_commandBK.ExecuteNonQuery()
                End If

            Catch ex As Exception

            End Try

            ' Unguarded updates resume here, so a failure from now on ends ReadyToClose before the
            ' connections are closed and login is shown.
            strSQL = "UPDATE Payment1 SET OnlineID = ?;"
            If m_ConnectionMain.State = ConnectionState.Closed Or m_ConnectionMain.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_commandMain.CommandText = strSQL
            m_commandMain.Parameters.Clear()
            m_commandMain.Parameters.AddWithValue("OnlineID", If(p_strCompanyID, ""))
            m_commandMain.ExecuteNonQuery()
            If p_shoUseBK = 1 Then
                If m_ConnectionBK.State = ConnectionState.Closed Or m_ConnectionBK.State = ConnectionState.Broken Then
                    GetConnectionBK()
                End If
                m_commandBK.CommandText = strSQL
                m_commandBK.Parameters.Clear()
                m_commandBK.Parameters.AddWithValue("OnlineID", If(p_strCompanyID, ""))
                m_commandBK.ExecuteNonQuery()
            End If

            strSQL = "UPDATE Payment2 SET OnlineID = ?;"
            If m_ConnectionMain.State = ConnectionState.Closed Or m_ConnectionMain.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_commandMain.CommandText = strSQL
            m_commandMain.Parameters.Clear()
            m_commandMain.Parameters.AddWithValue("OnlineID", If(p_strCompanyID, ""))
            m_commandMain.ExecuteNonQuery()
            If p_shoUseBK = 1 Then
                If m_ConnectionBK.State = ConnectionState.Closed Or m_ConnectionBK.State = ConnectionState.Broken Then
                    GetConnectionBK()
                End If
                m_commandBK.CommandText = strSQL
                m_commandBK.Parameters.Clear()
                m_commandBK.Parameters.AddWithValue("OnlineID", If(p_strCompanyID, ""))
                m_commandBK.ExecuteNonQuery()
            End If

            ' Score is the last OnlineID table before the default assignments.
            strSQL = "UPDATE Score SET OnlineID = ?;"
            If m_ConnectionMain.State = ConnectionState.Closed Or m_ConnectionMain.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_commandMain.CommandText = strSQL
            m_commandMain.Parameters.Clear()
            m_commandMain.Parameters.AddWithValue("OnlineID", If(p_strCompanyID, ""))
            m_commandMain.ExecuteNonQuery()
            If p_shoUseBK = 1 Then
                If m_ConnectionBK.State = ConnectionState.Closed Or m_ConnectionBK.State = ConnectionState.Broken Then
                    GetConnectionBK()
                End If
                m_commandBK.CommandText = strSQL
                m_commandBK.Parameters.Clear()
                m_commandBK.Parameters.AddWithValue("OnlineID", If(p_strCompanyID, ""))
                m_commandBK.ExecuteNonQuery()
            End If
            ' Fills in the default assignee only where WhoAssigned equals an empty string. Rows
            ' holding Null do not match = '' and keep their Null.
            strSQL = "UPDATE Judgment SET WhoAssigned = ?"
            strSQL = strSQL & " WHERE WhoAssigned = '';"
            If m_ConnectionMain.State = ConnectionState.Closed Or m_ConnectionMain.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_commandMain.CommandText = strSQL
            m_commandMain.Parameters.Clear()
            ' The parameter name is informational only, because OleDb binds ? markers by position.
            m_commandMain.Parameters.AddWithValue("WhoAssigned", If(m_strAssignDefault, ""))
            m_commandMain.ExecuteNonQuery()
            If p_shoUseBK = 1 Then
                If m_ConnectionBK.State = ConnectionState.Closed Or m_ConnectionBK.State = ConnectionState.Broken Then
                    GetConnectionBK()
                End If
                m_commandBK.CommandText = strSQL
                m_commandBK.Parameters.Clear()
                m_commandBK.Parameters.AddWithValue("WhoAssigned", If(m_strAssignDefault, ""))
                m_commandBK.ExecuteNonQuery()
            End If
            ' The same blank-only default assignment for MainMenu, repeated on the backup when it
            ' is enabled.
            strSQL = "UPDATE MainMenu SET WhoAssigned = ?"
            strSQL = strSQL & " WHERE WhoAssigned = '';"
            If m_ConnectionMain.State = ConnectionState.Closed Or m_ConnectionMain.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_commandMain.CommandText = strSQL
            m_commandMain.Parameters.Clear()
            m_commandMain.Parameters.AddWithValue("WhoAssigned", If(m_strAssignDefault, ""))
            m_commandMain.ExecuteNonQuery()
            If p_shoUseBK = 1 Then
                If m_ConnectionBK.State = ConnectionState.Closed Or m_ConnectionBK.State = ConnectionState.Broken Then
                    GetConnectionBK()
                End If
                m_commandBK.CommandText = strSQL
                m_commandBK.Parameters.Clear()
                m_commandBK.Parameters.AddWithValue("WhoAssigned", If(m_strAssignDefault, ""))
                m_commandBK.ExecuteNonQuery()
            End If

            ' The five Preferences tables finish the stamping block, each using the same
            ' main-then-backup pattern and the company ID parameter.
            strSQL = "UPDATE PreferencesCollections SET OnlineID = ?;"
            If m_ConnectionMain.State = ConnectionState.Closed Or m_ConnectionMain.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_commandMain.CommandText = strSQL
            m_commandMain.Parameters.Clear()
            m_commandMain.Parameters.AddWithValue("OnlineID", If(p_strCompanyID, ""))
            m_commandMain.ExecuteNonQuery()
            If p_shoUseBK = 1 Then
                If m_ConnectionBK.State = ConnectionState.Closed Or m_ConnectionBK.State = ConnectionState.Broken Then
                    GetConnectionBK()
                End If
                m_commandBK.CommandText = strSQL
                m_commandBK.Parameters.Clear()
                m_commandBK.Parameters.AddWithValue("OnlineID", If(p_strCompanyID, ""))
                m_commandBK.ExecuteNonQuery()
            End If

            strSQL = "UPDATE PreferencesJudgments SET OnlineID = ?;"
            If m_ConnectionMain.State = ConnectionState.Closed Or m_ConnectionMain.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_commandMain.CommandText = strSQL
            m_commandMain.Parameters.Clear()
            m_commandMain.Parameters.AddWithValue("OnlineID", If(p_strCompanyID, ""))
            m_commandMain.ExecuteNonQuery()
            If p_shoUseBK = 1 Then
                If m_ConnectionBK.State = ConnectionState.Closed Or m_ConnectionBK.State = ConnectionState.Broken Then
                    GetConnectionBK()
                End If
                m_commandBK.CommandText = strSQL
                m_commandBK.Parameters.Clear()
                m_commandBK.Parameters.AddWithValue("OnlineID", If(p_strCompanyID, ""))
                m_commandBK.ExecuteNonQuery()
            End If

            strSQL = "UPDATE PreferencesOther SET OnlineID = ?;"
            If m_ConnectionMain.State = ConnectionState.Closed Or m_ConnectionMain.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_commandMain.CommandText = strSQL
            m_commandMain.Parameters.Clear()
            m_commandMain.Parameters.AddWithValue("OnlineID", If(p_strCompanyID, ""))
            m_commandMain.ExecuteNonQuery()
            If p_shoUseBK = 1 Then
                If m_ConnectionBK.State = ConnectionState.Closed Or m_ConnectionBK.State = ConnectionState.Broken Then
                    GetConnectionBK()
                End If
                m_commandBK.CommandText = strSQL
                m_commandBK.Parameters.Clear()
                m_commandBK.Parameters.AddWithValue("OnlineID", If(p_strCompanyID, ""))
                m_commandBK.ExecuteNonQuery()
            End If

            strSQL = "UPDATE PreferencesSearches SET OnlineID = ?;"
            If m_ConnectionMain.State = ConnectionState.Closed Or m_ConnectionMain.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_commandMain.CommandText = strSQL
            m_commandMain.Parameters.Clear()
            m_commandMain.Parameters.AddWithValue("OnlineID", If(p_strCompanyID, ""))
            m_commandMain.ExecuteNonQuery()
            If p_shoUseBK = 1 Then
                If m_ConnectionBK.State = ConnectionState.Closed Or m_ConnectionBK.State = ConnectionState.Broken Then
                    GetConnectionBK()
                End If
                m_commandBK.CommandText = strSQL
                m_commandBK.Parameters.Clear()
                m_commandBK.Parameters.AddWithValue("OnlineID", If(p_strCompanyID, ""))
                m_commandBK.ExecuteNonQuery()
            End If

            ' Last table in the block. After it, control falls through to release all the
            ' connections.
            strSQL = "UPDATE PreferencesSolicitations SET OnlineID = ?;"
            If m_ConnectionMain.State = ConnectionState.Closed Or m_ConnectionMain.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_commandMain.CommandText = strSQL
            m_commandMain.Parameters.Clear()
            m_commandMain.Parameters.AddWithValue("OnlineID", If(p_strCompanyID, ""))
            m_commandMain.ExecuteNonQuery()
            If p_shoUseBK = 1 Then
                If m_ConnectionBK.State = ConnectionState.Closed Or m_ConnectionBK.State = ConnectionState.Broken Then
                    GetConnectionBK()
                End If
                m_commandBK.CommandText = strSQL
                m_commandBK.Parameters.Clear()
                m_commandBK.Parameters.AddWithValue("OnlineID", If(p_strCompanyID, ""))
                m_commandBK.ExecuteNonQuery()
            End If

        End If

        'We need this so that sharing violations do not occur while logging in.
        If m_ConnectionMain.State = ConnectionState.Open Or m_ConnectionMain.State = ConnectionState.Broken Then
            ' Open and Broken connections are closed, and already Closed ones are skipped. All six
            ' are released, including 3, 7 and 7A, which only the GetConnection helpers open, so
            ' that none holds the database files when login starts.
            m_ConnectionMain.Close()
        End If

        If m_ConnectionBK.State = ConnectionState.Open Or m_ConnectionBK.State = ConnectionState.Broken Then
            m_ConnectionBK.Close()
        End If

        If m_Connection2.State = ConnectionState.Open Or m_Connection2.State = ConnectionState.Broken Then
            m_Connection2.Close()
        End If

        If m_Connection3.State = ConnectionState.Open Or m_Connection3.State = ConnectionState.Broken Then
            m_Connection3.Close()
        End If

        If m_Connection7.State = ConnectionState.Open Or m_Connection7.State = ConnectionState.Broken Then
            m_Connection7.Close()
        End If

        If m_Connection7A.State = ConnectionState.Open Or m_Connection7A.State = ConnectionState.Broken Then
            m_Connection7A.Close()
        End If

        ' Login is shown only after every connection has been released, and the splash closes
        ' right after.
        frmRPLogin.Show()
        Me.Close()
    End Sub

#Region "Database"
    ''' <summary>
    ''' Opens m_Connection3, first closing it if it is Broken. On error, Resume re-runs the failing
    ''' statement while intHandler stays below 8, so seven retries follow the first failure. The
    ''' eighth failure shows a critical message and closes the form. The cursor is reset to the
    ''' default on both the success path and the failure path.
    ''' </summary>
    Private Sub GetConnection3()

        Dim strError As String
        Dim strMessage As String
        Dim intHandler As Short

        ' Help text appended to the failure message.
        strMessage = "For further help, contact support:" & vbCr & vbCr
        strMessage = strMessage & "support@helpdesk.example" & vbCr
        strMessage = strMessage & "(555) 010-0100"
        ' The handler is enabled only after the message text is built, so only the close and open
        ' calls below are retried.
        On Error GoTo HandleError
        If m_Connection3.State = ConnectionState.Broken Then
            m_Connection3.Close()
        End If
        If m_Connection3.State = ConnectionState.Closed Then
            m_Connection3.Open()
        End If

        System.Windows.Forms.Cursor.Current = Cursors.Default
        Exit Sub
HandleError:
        ' intHandler is a Short local that starts at 0. Failures 1 to 7 give counts 1 to 7, which
        ' resume. Failure 8 gives a count of 8, which falls through to the message.
        intHandler = intHandler + 1
        If intHandler < 8 Then
            Resume
        End If
        System.Windows.Forms.Cursor.Current = Cursors.Default

        ' The message names the database file this connection needs and says the program will
        ' close.
        strError = "Unable to locate the Path.mdb database.   This database must be"
        strError = strError & " located at C:\DraraFen\Path.mdb in order for"
        strError = strError & " DraraFen to run!   Make sure that the Path.mdb"
        strError = strError & " database is in the correct location and"
        strError = strError & " restart the program.   DraraFen will now close."
        strError = strError & vbCr & vbCr & strMessage

        MsgBox(strError, MsgBoxStyle.Critical)

        ' Closing the splash here means this path never reaches the login form.
        Me.Close()

    End Sub
    ''' <summary>
    ''' Same retry and failure handling as GetConnection3, applied to m_Connection7 and its own
    ''' database file.
    ''' </summary>
    Private Sub GetConnection7()

        Dim strError As String
        Dim strMessage As String
        Dim intHandler As Short

        strMessage = "For further help, contact support:" & vbCr & vbCr
        strMessage = strMessage & "support@helpdesk.example" & vbCr
        strMessage = strMessage & "(555) 010-0100"
        On Error GoTo HandleError
        If m_Connection7.State = ConnectionState.Broken Then
            m_Connection7.Close()
        End If
        If m_Connection7.State = ConnectionState.Closed Then
            m_Connection7.Open()
        End If

        System.Windows.Forms.Cursor.Current = Cursors.Default
        Exit Sub
HandleError:
        intHandler = intHandler + 1
        If intHandler < 8 Then
            Resume
        End If
        System.Windows.Forms.Cursor.Current = Cursors.Default

        strError = "Unable to locate the Contact1.mdb database.   This database must be"
        strError = strError & " located at C:\DraraFen\Contact1.mdb in order for"
        strError = strError & " DraraFen to run!   Make sure that the Contact1.mdb"
        strError = strError & " database is in the correct location and"
        strError = strError & " restart the program.   DraraFen will now close."
        strError = strError & vbCr & vbCr & strMessage

        MsgBox(strError, MsgBoxStyle.Critical)

        Me.Close()

    End Sub
    ''' <summary>
    ''' Same retry and failure handling as GetConnection3, applied to m_Connection7A. Eight
    ''' consecutive failures end in the critical message and the form closing.
    ''' </summary>
    Private Sub GetConnection7A()

        Dim strError As String
        Dim strMessage As String
        Dim intHandler As Short

        strMessage = "For further help, contact support:" & vbCr & vbCr
        strMessage = strMessage & "support@helpdesk.example" & vbCr
        strMessage = strMessage & "(555) 010-0100"
        On Error GoTo HandleError
        If m_Connection7A.State = ConnectionState.Broken Then
            m_Connection7A.Close()
        End If
        If m_Connection7A.State = ConnectionState.Closed Then
            m_Connection7A.Open()
        End If

        System.Windows.Forms.Cursor.Current = Cursors.Default
        Exit Sub
HandleError:
        intHandler = intHandler + 1
        If intHandler < 8 Then
            Resume
        End If
        System.Windows.Forms.Cursor.Current = Cursors.Default

        strError = "Unable to locate the Contact2.mdb database.   This database must be"
        strError = strError & " located at C:\DraraFen\Contact2.mdb in order for"
        strError = strError & " DraraFen to run!   Make sure that the Contact2.mdb"
        strError = strError & " database is in the correct location and"
        strError = strError & " restart the program.   DraraFen will now close."
        strError = strError & vbCr & vbCr & strMessage

        MsgBox(strError, MsgBoxStyle.Critical)

        Me.Close()

    End Sub

#End Region


End Class
