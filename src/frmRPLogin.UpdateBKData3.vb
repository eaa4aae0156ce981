Imports System.Data.OleDb
Imports System.Management
Imports System.Math
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class frmRPLogin
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Upgrades the database schema in place, one step per block, and ticks the progress bar after
    ''' each step. Most steps are guarded by a marker column in DBChanges. The SELECT of that column
    ''' throws while the column does not exist, and the Catch then applies the change and adds the
    ''' marker, so each change runs once per database. The rows a probe returns are never read; only
    ''' whether the SELECT throws matters. An exception raised inside a Catch is not handled in this
    ''' Sub. A failed change therefore leaves the Sub at that point, and every later step waits
    ''' until the Sub is called again.
    ''' </summary>
    Private Sub UpdateBKData3()
        ' shoLen and shoPosition are Short, so the quote-doubling loops in the garnishee link step
        ' handle values of up to 32,767 characters. Len of a longer value would overflow when
        ' assigned here, and that exception would leave the Sub. strTemp collects the doubled
        ' text.
        Dim shoLen As Short, shoPosition As Short, strTemp As String
        ' Each garnishee row reassigns the first five of these before they are used, so nothing
        ' from the previous row carries into the next row's UPDATE.
        Dim strLName As String, strFName As String, strMInit As String
        Dim strLName2 As String, strFName2 As String, strMInit2 As String
        ' strBank is the input to each quote-doubling loop. shoCount is the Integer row index
        ' shared by the garnishee loop and the Garnishments loop. strText holds the statement for
        ' every step that spells out its connection check, adapter and command inline instead of
        ' going through ReadBK3 and WriteBK.
        Dim strBank As String, shoCount As Integer, strText As String
        ' strArray(4) has indexes 0 to 4 in Visual Basic, which leaves room for slots 1 to 4.
        ' strXmit holds the single character that Mid returns in the quote-doubling loops.
        Dim strArray(4) As String, strXmit As String
        ' shoCount2 walks slots 1 to 4 of one garnishment row. strSubPrimeT holds that row's
        ' active flag after it is reduced to TRUE or FALSE.
        Dim shoCount2 As Short, strSubPrime As String, strSubPrimeT As String
        ' strDebtorId1 holds the Debtors.IdNumber found for one slot. The four Garnishments
        ' updates and the Debtors flag update that follow all write it.
        Dim strDebtorId1 As String, strActiveGarnishment As String, dubDebtorPay As Double
        Dim strDebtorPay As String, shoCount3 As Short, dtmFromDate As Date
        Dim dtmToDate As Date, strDebtorPay1 As String

        'Court changes 06/30/2011
        Try
            ' Any exception from this SELECT sends the step into the Catch, not only an unknown
            ' column.
            strText = "SELECT UpdateCourtsID20110630 FROM DBChanges;"
            ' GetConnection1 is called only when the connection is Closed or Broken. The check is
            ' repeated before every statement, not once per step, so it gets a chance before each
            ' command.
            If m_Connection1.State = ConnectionState.Closed Or _
                    m_Connection1.State = ConnectionState.Broken Then GetConnection1()
            ' Each step replaces the adapter left by the previous probe. The adapter holds no rows
            ' of its own, because they live in m_recSelectBK3, so nothing is lost. It runs on
            ' m_Connection1 as the state check above left it.
            m_daDataAdapterBK3 = New OleDbDataAdapter(strText, _
                    m_Connection1)
            ' Fill adds rows to whatever the target already holds. Clearing first keeps rows from
            ' an earlier probe out of this one.
            m_recSelectBK3.Clear()
            ' The row count that Fill returns is discarded. When the marker column exists the
            ' SELECT succeeds even if DBChanges has no rows at all, so an empty DBChanges table
            ' still counts as marked.
            m_daDataAdapterBK3.Fill(m_recSelectBK3)
        Catch Ex As Exception
            ' The column is widened before the marker is added. If this ALTER throws, no marker is
            ' written and the whole step is tried again on the next call. If the marker ADD throws
            ' after a successful ALTER, the ALTER also runs again next time.
            strText = "ALTER TABLE Courts_Sheriffs ALTER COLUMN IdNumber Char(25);"
            ' The probe may have failed because of the connection itself, so the state is checked
            ' again before the first change. Any state other than Closed or Broken, Open included,
            ' skips the reconnect.
            If m_Connection1.State = ConnectionState.Closed Or _
                    m_Connection1.State = ConnectionState.Broken Then GetConnection1()
            ' m_command1 is one command object reused for every change in this Sub. Only its
            ' CommandText changes between statements.
            m_command1.CommandText = strText
            ' If Courts_Sheriffs or its IdNumber column is missing from the backup database, this
            ' throws out of the Catch. The Sub ends here, and no later step runs on this call.
            m_command1.ExecuteNonQuery()
            ' The marker is char(1) and is never given a value here; its existence alone records
            ' that the step ran.
            strText = "ALTER TABLE DBChanges ADD COLUMN UpdateCourtsID20110630 char(1);"
            ' The check runs again between the ALTER and the marker. A connection that went Closed
            ' or Broken during the ALTER is then reopened before the marker is written.
            If m_Connection1.State = ConnectionState.Closed Or _
                    m_Connection1.State = ConnectionState.Broken Then GetConnection1()
            m_command1.CommandText = strText
            ' If DBChanges itself does not exist, the probe above threw and the Courts_Sheriffs
            ' ALTER ran, but this ADD throws. Every later step then waits until that table exists.
            m_command1.ExecuteNonQuery()
        End Try
        ' One increment per step. Past m_shoBarMax the counter wraps to 0, so it stays between 0
        ' and m_shoBarMax. For example, with m_shoBarMax = 40 a counter at 40 becomes 41 and is
        ' reset to 0.
        m_shoStatusBar = m_shoStatusBar + 1
        ' This Sub makes 99 increments. With m_shoBarMax = 40 and a counter that starts at 0, it
        ' wraps after the 41st and the 82nd increment and ends at 17. The counter is not reset on
        ' entry; it continues from the value the earlier upgrade Subs left.
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ' ProgressBar.Value throws if the number lies outside the bar's Minimum..Maximum, so
        ' m_shoBarMax must not exceed ProgressBar1.Maximum.
        ProgressBar1.Value = m_shoStatusBar
        ' Refresh paints the bar immediately instead of waiting for a paint message that would
        ' only arrive after the upgrade.
        ProgressBar1.Refresh()
        ' This is set on every step because Cursor.Current returns to the default once messages
        ' are processed, and DoEvents below processes them.
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        ' Lets the form handle pending messages between steps so the window repaints during a long
        ' upgrade. Any click or close handled here runs in the middle of the upgrade, between two
        ' steps.
        System.Windows.Forms.Application.DoEvents()

        'Debtor Index changes 06/30/2011
        Try
            strText = "SELECT UpdateDebtorIndexID20110630 FROM DBChanges;"
            ' Or evaluates both comparisons every time. Both sides only read State, so the result
            ' is the same as with OrElse.
            If m_Connection1.State = ConnectionState.Closed Or _
                    m_Connection1.State = ConnectionState.Broken Then GetConnection1()
            ' Replacing the adapter drops nothing, because the probe's rows are held in
            ' m_recSelectBK3 and not in the adapter.
            m_daDataAdapterBK3 = New OleDbDataAdapter(strText, _
                    m_Connection1)
            ' Clear removes rows but keeps columns. Fill then adds this probe's column to the
            ' schema, so m_recSelectBK3 gathers one column for each marker probed so far in this
            ' call.
            m_recSelectBK3.Clear()
            m_daDataAdapterBK3.Fill(m_recSelectBK3)
        Catch Ex As Exception
            ' This is the same pattern as the Courts_Sheriffs step. Each table has its own marker,
            ' so each step succeeds or repeats on its own.
            strText = "ALTER TABLE DebtorIndex ALTER COLUMN IdNumber Char(25);"
            If m_Connection1.State = ConnectionState.Closed Or _
                    m_Connection1.State = ConnectionState.Broken Then GetConnection1()
            m_command1.CommandText = strText
            ' If this widening fails, DebtorIndex gets no marker. The Courts_Sheriffs step stays
            ' recorded because its marker was added before this step began.
            m_command1.ExecuteNonQuery()
            strText = "ALTER TABLE DBChanges ADD COLUMN UpdateDebtorIndexID20110630 char(1);"
            If m_Connection1.State = ConnectionState.Closed Or _
                    m_Connection1.State = ConnectionState.Broken Then GetConnection1()
            m_command1.CommandText = strText
            m_command1.ExecuteNonQuery()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        ' The wrap to 0 is accepted by the bar only while ProgressBar1.Minimum is 0 or lower.
        ' cmdOk_Click sets the Maximum to m_shoBarMax before the upgrades, so the upper bound
        ' holds on the sign-in path.
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        ' cmdOk_Click disabled Ok and Cancel before the upgrades began. A click on either during
        ' this DoEvents therefore starts no second sign-in and does not run the cancel path.
        System.Windows.Forms.Application.DoEvents()

        'Debtor Letters changes 06/30/2011
        Try
            strText = "SELECT UpdateDebtorLettersID20110630 FROM DBChanges;"
            If m_Connection1.State = ConnectionState.Closed Or _
                    m_Connection1.State = ConnectionState.Broken Then GetConnection1()
            m_daDataAdapterBK3 = New OleDbDataAdapter(strText, _
                    m_Connection1)
            m_recSelectBK3.Clear()
            ' If the probe fails because the connection was lost, it also lands in the Catch. The
            ' state check there then runs GetConnection1 before the ALTER is sent.
            m_daDataAdapterBK3.Fill(m_recSelectBK3)
        Catch Ex As Exception
            ' Same pattern, for DebtorLetters.IdNumber with its own marker.
            strText = "ALTER TABLE DebtorLetters ALTER COLUMN IdNumber Char(25);"
            If m_Connection1.State = ConnectionState.Closed Or _
                    m_Connection1.State = ConnectionState.Broken Then GetConnection1()
            m_command1.CommandText = strText
            ' Every IdNumber widening in this Sub uses Char(25), the same width as the DebtorID
            ' columns that the last step adds to Garnishments.
            m_command1.ExecuteNonQuery()
            strText = "ALTER TABLE DBChanges ADD COLUMN UpdateDebtorLettersID20110630 char(1);"
            If m_Connection1.State = ConnectionState.Closed Or _
                    m_Connection1.State = ConnectionState.Broken Then GetConnection1()
            m_command1.CommandText = strText
            ' Each marker is a plain column of DBChanges. After a complete first pass, DBChanges
            ' has gained one column for each marked step in this Sub.
            m_command1.ExecuteNonQuery()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()

        'Debtors changes 06/30/2011
        Try
            strText = "SELECT UpdateDebtorsID20110630 FROM DBChanges;"
            If m_Connection1.State = ConnectionState.Closed Or _
                    m_Connection1.State = ConnectionState.Broken Then GetConnection1()
            m_daDataAdapterBK3 = New OleDbDataAdapter(strText, _
                    m_Connection1)
            m_recSelectBK3.Clear()
            m_daDataAdapterBK3.Fill(m_recSelectBK3)
        Catch Ex As Exception
            ' The debtor lookup in the last step of this Sub reads Debtors.IdNumber, and this
            ' widening runs earlier in the same pass.
            strText = "ALTER TABLE Debtors ALTER COLUMN IdNumber Char(25);"
            If m_Connection1.State = ConnectionState.Closed Or _
                    m_Connection1.State = ConnectionState.Broken Then GetConnection1()
            m_command1.CommandText = strText
            ' If this ALTER fails, the Sub ends long before the Garnishments linking. On this call
            ' no DebtorID column is added and no debtor flag is touched.
            m_command1.ExecuteNonQuery()
            strText = "ALTER TABLE DBChanges ADD COLUMN UpdateDebtorsID20110630 char(1);"
            If m_Connection1.State = ConnectionState.Closed Or _
                    m_Connection1.State = ConnectionState.Broken Then GetConnection1()
            m_command1.CommandText = strText
            m_command1.ExecuteNonQuery()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()

        'Garnishees changes 06/30/2011
        Try
            strText = "SELECT UpdateGarnisheesID20110630 FROM DBChanges;"
            If m_Connection1.State = ConnectionState.Closed Or _
                    m_Connection1.State = ConnectionState.Broken Then GetConnection1()
            m_daDataAdapterBK3 = New OleDbDataAdapter(strText, _
                    m_Connection1)
            m_recSelectBK3.Clear()
            m_daDataAdapterBK3.Fill(m_recSelectBK3)
        Catch Ex As Exception
            ' The garnishee link step further down reads Garnishees.IdNumber. On a first run this
            ' widening happens earlier in the same pass.
            strText = "ALTER TABLE Garnishees ALTER COLUMN IdNumber Char(25);"
            If m_Connection1.State = ConnectionState.Closed Or _
                    m_Connection1.State = ConnectionState.Broken Then GetConnection1()
            m_command1.CommandText = strText
            ' If this ALTER fails, the garnishee link step is not reached on this call.
            ' Garnishments keeps its current GarnisheeIdNumber values until a later call gets past
            ' this point.
            m_command1.ExecuteNonQuery()
            strText = "ALTER TABLE DBChanges ADD COLUMN UpdateGarnisheesID20110630 char(1);"
            If m_Connection1.State = ConnectionState.Closed Or _
                    m_Connection1.State = ConnectionState.Broken Then GetConnection1()
            m_command1.CommandText = strText
            m_command1.ExecuteNonQuery()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()

        'History C changes 06/30/2011
        Try
            strText = "SELECT UpdateHistoryCID20110630 FROM DBChanges;"
            If m_Connection1.State = ConnectionState.Closed Or _
                    m_Connection1.State = ConnectionState.Broken Then GetConnection1()
            m_daDataAdapterBK3 = New OleDbDataAdapter(strText, _
                    m_Connection1)
            m_recSelectBK3.Clear()
            m_daDataAdapterBK3.Fill(m_recSelectBK3)
        Catch Ex As Exception
            ' This widens HistoryC.IdNumber. HistoryC.NotesID is a separate step with its own
            ' marker further down, so either can run without the other.
            strText = "ALTER TABLE HistoryC ALTER COLUMN IdNumber Char(25);"
            If m_Connection1.State = ConnectionState.Closed Or _
                    m_Connection1.State = ConnectionState.Broken Then GetConnection1()
            m_command1.CommandText = strText
            ' A failure here ends the Sub before the HistoryC NotesID step is reached, even though
            ' the two steps have separate markers.
            m_command1.ExecuteNonQuery()
            strText = "ALTER TABLE DBChanges ADD COLUMN UpdateHistoryCID20110630 char(1);"
            If m_Connection1.State = ConnectionState.Closed Or _
                    m_Connection1.State = ConnectionState.Broken Then GetConnection1()
            m_command1.CommandText = strText
            m_command1.ExecuteNonQuery()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()

        'History D changes 06/30/2011
        Try
            strText = "SELECT UpdateHistoryDID20110630 FROM DBChanges;"
            If m_Connection1.State = ConnectionState.Closed Or _
                    m_Connection1.State = ConnectionState.Broken Then GetConnection1()
            m_daDataAdapterBK3 = New OleDbDataAdapter(strText, _
                    m_Connection1)
            m_recSelectBK3.Clear()
            m_daDataAdapterBK3.Fill(m_recSelectBK3)
        Catch Ex As Exception
            ' This widens HistoryD.IdNumber. HistoryD.NotesID is a separate later step with its
            ' own marker.
            strText = "ALTER TABLE HistoryD ALTER COLUMN IdNumber Char(25);"
            If m_Connection1.State = ConnectionState.Closed Or _
                    m_Connection1.State = ConnectionState.Broken Then GetConnection1()
            m_command1.CommandText = strText
            m_command1.ExecuteNonQuery()
            strText = "ALTER TABLE DBChanges ADD COLUMN UpdateHistoryDID20110630 char(1);"
            If m_Connection1.State = ConnectionState.Closed Or _
                    m_Connection1.State = ConnectionState.Broken Then GetConnection1()
            m_command1.CommandText = strText
            m_command1.ExecuteNonQuery()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()

        'Letter Table change 06/30/2011
        Try
            strText = "SELECT UpdateLetterTableID20110630 FROM DBChanges;"
            If m_Connection1.State = ConnectionState.Closed Or _
                    m_Connection1.State = ConnectionState.Broken Then GetConnection1()
            m_daDataAdapterBK3 = New OleDbDataAdapter(strText, _
                    m_Connection1)
            m_recSelectBK3.Clear()
            m_daDataAdapterBK3.Fill(m_recSelectBK3)
        Catch Ex As Exception
            ' Same pattern, for LetterTable.IdNumber.
            strText = "ALTER TABLE LetterTable ALTER COLUMN IdNumber Char(25);"
            If m_Connection1.State = ConnectionState.Closed Or _
                    m_Connection1.State = ConnectionState.Broken Then GetConnection1()
            m_command1.CommandText = strText
            ' A table missing from this backup database makes its ALTER throw. Every table widened
            ' after LetterTable therefore waits until LetterTable exists, and so on down the
            ' order.
            m_command1.ExecuteNonQuery()
            strText = "ALTER TABLE DBChanges ADD COLUMN UpdateLetterTableID20110630 char(1);"
            If m_Connection1.State = ConnectionState.Closed Or _
                    m_Connection1.State = ConnectionState.Broken Then GetConnection1()
            m_command1.CommandText = strText
            m_command1.ExecuteNonQuery()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()

        'Loan Mod changes 06/30/2011
        Try
            strText = "SELECT UpdateLoanModID20110630 FROM DBChanges;"
            If m_Connection1.State = ConnectionState.Closed Or _
                    m_Connection1.State = ConnectionState.Broken Then GetConnection1()
            m_daDataAdapterBK3 = New OleDbDataAdapter(strText, _
                    m_Connection1)
            m_recSelectBK3.Clear()
            m_daDataAdapterBK3.Fill(m_recSelectBK3)
        Catch Ex As Exception
            ' Same pattern, for LoanMod.IdNumber.
            strText = "ALTER TABLE LoanMod ALTER COLUMN IdNumber Char(25);"
            If m_Connection1.State = ConnectionState.Closed Or _
                    m_Connection1.State = ConnectionState.Broken Then GetConnection1()
            m_command1.CommandText = strText
            ' LoanMod is widened here, and RPSyncLoanMod and RPSyncDeleteLoanMod are widened
            ' later, each under its own marker. If the Sub stops between those steps, the three
            ' can be left at different widths.
            m_command1.ExecuteNonQuery()
            strText = "ALTER TABLE DBChanges ADD COLUMN UpdateLoanModID20110630 char(1);"
            If m_Connection1.State = ConnectionState.Closed Or _
                    m_Connection1.State = ConnectionState.Broken Then GetConnection1()
            m_command1.CommandText = strText
            m_command1.ExecuteNonQuery()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()

        'Main Menu change 06/30/2011
        Try
            strText = "SELECT UpdateMainMenuID20110630 FROM DBChanges;"
            If m_Connection1.State = ConnectionState.Closed Or _
                    m_Connection1.State = ConnectionState.Broken Then GetConnection1()
            m_daDataAdapterBK3 = New OleDbDataAdapter(strText, _
                    m_Connection1)
            m_recSelectBK3.Clear()
            m_daDataAdapterBK3.Fill(m_recSelectBK3)
        Catch Ex As Exception
            ' Same pattern, for MainMenu.IdNumber.
            strText = "ALTER TABLE MainMenu ALTER COLUMN IdNumber Char(25);"
            If m_Connection1.State = ConnectionState.Closed Or _
                    m_Connection1.State = ConnectionState.Broken Then GetConnection1()
            m_command1.CommandText = strText
            ' This ALTER runs again on a column that is already widened when the marker ADD below
            ' failed on an earlier call, or when the probe threw for some other reason.
            m_command1.ExecuteNonQuery()
            strText = "ALTER TABLE DBChanges ADD COLUMN UpdateMainMenuID20110630 char(1);"
            If m_Connection1.State = ConnectionState.Closed Or _
                    m_Connection1.State = ConnectionState.Broken Then GetConnection1()
            m_command1.CommandText = strText
            m_command1.ExecuteNonQuery()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()

        'Monthly Detail Table change 06/30/2011
        Try
            strText = "SELECT UpdateMonthlyDetailID20110630 FROM DBChanges;"
            If m_Connection1.State = ConnectionState.Closed Or _
                    m_Connection1.State = ConnectionState.Broken Then GetConnection1()
            m_daDataAdapterBK3 = New OleDbDataAdapter(strText, _
                    m_Connection1)
            m_recSelectBK3.Clear()
            m_daDataAdapterBK3.Fill(m_recSelectBK3)
        Catch Ex As Exception
            ' The table is MonthlyDetailTable, while the marker name uses the shorter
            ' MonthlyDetail.
            strText = "ALTER TABLE MonthlyDetailTable ALTER COLUMN IdNumber Char(25);"
            If m_Connection1.State = ConnectionState.Closed Or _
                    m_Connection1.State = ConnectionState.Broken Then GetConnection1()
            m_command1.CommandText = strText
            m_command1.ExecuteNonQuery()
            ' The probe above and this ADD must name the same column. If they differed, the probe
            ' would throw on every call, the ADD would then fail because its column already
            ' exists, and the Sub would stop here each time.
            strText = "ALTER TABLE DBChanges ADD COLUMN UpdateMonthlyDetailID20110630 char(1);"
            If m_Connection1.State = ConnectionState.Closed Or _
                    m_Connection1.State = ConnectionState.Broken Then GetConnection1()
            m_command1.CommandText = strText
            m_command1.ExecuteNonQuery()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()

        'Other Addresses Table change 06/30/2011
        Try
            strText = "SELECT UpdateOtherAddressesID20110630 FROM DBChanges;"
            If m_Connection1.State = ConnectionState.Closed Or _
                    m_Connection1.State = ConnectionState.Broken Then GetConnection1()
            m_daDataAdapterBK3 = New OleDbDataAdapter(strText, _
                    m_Connection1)
            m_recSelectBK3.Clear()
            m_daDataAdapterBK3.Fill(m_recSelectBK3)
        Catch Ex As Exception
            ' Same pattern, for OtherAddresses.IdNumber.
            strText = "ALTER TABLE OtherAddresses ALTER COLUMN IdNumber Char(25);"
            If m_Connection1.State = ConnectionState.Closed Or _
                    m_Connection1.State = ConnectionState.Broken Then GetConnection1()
            m_command1.CommandText = strText
            m_command1.ExecuteNonQuery()
            strText = "ALTER TABLE DBChanges ADD COLUMN UpdateOtherAddressesID20110630 char(1);"
            If m_Connection1.State = ConnectionState.Closed Or _
                    m_Connection1.State = ConnectionState.Broken Then GetConnection1()
            m_command1.CommandText = strText
            m_command1.ExecuteNonQuery()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()

        'Payment2 change 06/30/2011
        Try
            strText = "SELECT UpdatePayment2ID20110630 FROM DBChanges;"
            If m_Connection1.State = ConnectionState.Closed Or _
                    m_Connection1.State = ConnectionState.Broken Then GetConnection1()
            m_daDataAdapterBK3 = New OleDbDataAdapter(strText, _
                    m_Connection1)
            m_recSelectBK3.Clear()
            m_daDataAdapterBK3.Fill(m_recSelectBK3)
        Catch Ex As Exception
            ' Same pattern, for Payment2.IdNumber.
            strText = "ALTER TABLE Payment2 ALTER COLUMN IdNumber Char(25);"
            If m_Connection1.State = ConnectionState.Closed Or _
                    m_Connection1.State = ConnectionState.Broken Then GetConnection1()
            m_command1.CommandText = strText
            ' Payment2 has its IdNumber widened here. The Payment1 steps further down widen its
            ' DebtorPay columns instead.
            m_command1.ExecuteNonQuery()
            strText = "ALTER TABLE DBChanges ADD COLUMN UpdatePayment2ID20110630 char(1);"
            If m_Connection1.State = ConnectionState.Closed Or _
                    m_Connection1.State = ConnectionState.Broken Then GetConnection1()
            m_command1.CommandText = strText
            m_command1.ExecuteNonQuery()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()

        'Score change 06/30/2011
        Try
            strText = "SELECT UpdateScoreID20110630 FROM DBChanges;"
            If m_Connection1.State = ConnectionState.Closed Or _
                    m_Connection1.State = ConnectionState.Broken Then GetConnection1()
            m_daDataAdapterBK3 = New OleDbDataAdapter(strText, _
                    m_Connection1)
            m_recSelectBK3.Clear()
            m_daDataAdapterBK3.Fill(m_recSelectBK3)
        Catch Ex As Exception
            ' Same pattern, for Score.IdNumber.
            strText = "ALTER TABLE Score ALTER COLUMN IdNumber Char(25);"
            If m_Connection1.State = ConnectionState.Closed Or _
                    m_Connection1.State = ConnectionState.Broken Then GetConnection1()
            m_command1.CommandText = strText
            m_command1.ExecuteNonQuery()
            strText = "ALTER TABLE DBChanges ADD COLUMN UpdateScoreID20110630 char(1);"
            If m_Connection1.State = ConnectionState.Closed Or _
                    m_Connection1.State = ConnectionState.Broken Then GetConnection1()
            m_command1.CommandText = strText
            m_command1.ExecuteNonQuery()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()

        'Expenses change 06/30/2011
        Try
            strText = "SELECT UpdateExpensesID20110630 FROM DBChanges;"
            If m_Connection1.State = ConnectionState.Closed Or _
                    m_Connection1.State = ConnectionState.Broken Then GetConnection1()
            m_daDataAdapterBK3 = New OleDbDataAdapter(strText, _
                    m_Connection1)
            m_recSelectBK3.Clear()
            m_daDataAdapterBK3.Fill(m_recSelectBK3)
        Catch Ex As Exception
            ' Expenses widens CreditorID, not IdNumber, though its marker is named like the
            ' others.
            strText = "ALTER TABLE Expenses ALTER COLUMN CreditorID Char(25);"
            If m_Connection1.State = ConnectionState.Closed Or _
                    m_Connection1.State = ConnectionState.Broken Then GetConnection1()
            ' CreditorID in Expenses is the only creditor column that this Sub widens.
            m_command1.CommandText = strText
            m_command1.ExecuteNonQuery()
            strText = "ALTER TABLE DBChanges ADD COLUMN UpdateExpensesID20110630 char(1);"
            If m_Connection1.State = ConnectionState.Closed Or _
                    m_Connection1.State = ConnectionState.Broken Then GetConnection1()
            m_command1.CommandText = strText
            m_command1.ExecuteNonQuery()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()

        'History A change 06/30/2011
        Try
            strText = "SELECT UpdateHistoryAID20110630 FROM DBChanges;"
            If m_Connection1.State = ConnectionState.Closed Or _
                    m_Connection1.State = ConnectionState.Broken Then GetConnection1()
            m_daDataAdapterBK3 = New OleDbDataAdapter(strText, _
                    m_Connection1)
            m_recSelectBK3.Clear()
            m_daDataAdapterBK3.Fill(m_recSelectBK3)
        Catch Ex As Exception
            ' HistoryA widens only NotesID; this Sub has no IdNumber step for HistoryA.
            strText = "ALTER TABLE HistoryA ALTER COLUMN NotesID Char(25);"
            If m_Connection1.State = ConnectionState.Closed Or _
                    m_Connection1.State = ConnectionState.Broken Then GetConnection1()
            ' NotesID is widened in HistoryA, HistoryC and HistoryD, in that order, each under its
            ' own marker.
            m_command1.CommandText = strText
            m_command1.ExecuteNonQuery()
            strText = "ALTER TABLE DBChanges ADD COLUMN UpdateHistoryAID20110630 char(1);"
            If m_Connection1.State = ConnectionState.Closed Or _
                    m_Connection1.State = ConnectionState.Broken Then GetConnection1()
            m_command1.CommandText = strText
            m_command1.ExecuteNonQuery()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()

        'History C1 change 06/30/2011
        Try
            ' This marker is separate from the HistoryC IdNumber marker, so the NotesID widening
            ' is tracked on its own.
            strText = "SELECT UpdateHistoryC1ID20110630 FROM DBChanges;"
            If m_Connection1.State = ConnectionState.Closed Or _
                    m_Connection1.State = ConnectionState.Broken Then GetConnection1()
            m_daDataAdapterBK3 = New OleDbDataAdapter(strText, _
                    m_Connection1)
            m_recSelectBK3.Clear()
            m_daDataAdapterBK3.Fill(m_recSelectBK3)
        Catch Ex As Exception
            ' This is the second change to HistoryC in this Sub; the first widened IdNumber.
            strText = "ALTER TABLE HistoryC ALTER COLUMN NotesID Char(25);"
            If m_Connection1.State = ConnectionState.Closed Or _
                    m_Connection1.State = ConnectionState.Broken Then GetConnection1()
            m_command1.CommandText = strText
            m_command1.ExecuteNonQuery()
            strText = "ALTER TABLE DBChanges ADD COLUMN UpdateHistoryC1ID20110630 char(1);"
            If m_Connection1.State = ConnectionState.Closed Or _
                    m_Connection1.State = ConnectionState.Broken Then GetConnection1()
            m_command1.CommandText = strText
            m_command1.ExecuteNonQuery()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()

        'History D1 change 06/30/2011
        Try
            ' This marker is separate from the HistoryD IdNumber marker.
            strText = "SELECT UpdateHistoryD1ID20110630 FROM DBChanges;"
            If m_Connection1.State = ConnectionState.Closed Or _
                    m_Connection1.State = ConnectionState.Broken Then GetConnection1()
            m_daDataAdapterBK3 = New OleDbDataAdapter(strText, _
                    m_Connection1)
            m_recSelectBK3.Clear()
            m_daDataAdapterBK3.Fill(m_recSelectBK3)
        Catch Ex As Exception
            ' This is the second change to HistoryD. Its IdNumber was widened under the earlier
            ' HistoryD marker, near the start of this Sub.
            strText = "ALTER TABLE HistoryD ALTER COLUMN NotesID Char(25);"
            If m_Connection1.State = ConnectionState.Closed Or _
                    m_Connection1.State = ConnectionState.Broken Then GetConnection1()
            m_command1.CommandText = strText
            m_command1.ExecuteNonQuery()
            strText = "ALTER TABLE DBChanges ADD COLUMN UpdateHistoryD1ID20110630 char(1);"
            If m_Connection1.State = ConnectionState.Closed Or _
                    m_Connection1.State = ConnectionState.Broken Then GetConnection1()
            m_command1.CommandText = strText
            m_command1.ExecuteNonQuery()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()

        'Request Payment 1
        Try
            ' The markers numbered 11 to 15 map to Payment1.DebtorPay1 through DebtorPay5, one
            ' step per column. A failure on one column leaves the earlier ones recorded.
            strText = "SELECT UpdatePayment11ID20110630 FROM DBChanges;"
            If m_Connection1.State = ConnectionState.Closed Or _
                    m_Connection1.State = ConnectionState.Broken Then GetConnection1()
            m_daDataAdapterBK3 = New OleDbDataAdapter(strText, _
                    m_Connection1)
            m_recSelectBK3.Clear()
            m_daDataAdapterBK3.Fill(m_recSelectBK3)
        Catch Ex As Exception
            ' DebtorPay1 gets the same Char(25) width as the ID columns.
            strText = "ALTER TABLE Payment1 ALTER COLUMN DebtorPay1 Char(25);"
            If m_Connection1.State = ConnectionState.Closed Or _
                    m_Connection1.State = ConnectionState.Broken Then GetConnection1()
            m_command1.CommandText = strText
            m_command1.ExecuteNonQuery()
            strText = "ALTER TABLE DBChanges ADD COLUMN UpdatePayment11ID20110630 char(1);"
            If m_Connection1.State = ConnectionState.Closed Or _
                    m_Connection1.State = ConnectionState.Broken Then GetConnection1()
            m_command1.CommandText = strText
            m_command1.ExecuteNonQuery()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()

        'Request Payment 2
        Try
            strText = "SELECT UpdatePayment12ID20110630 FROM DBChanges;"
            If m_Connection1.State = ConnectionState.Closed Or _
                    m_Connection1.State = ConnectionState.Broken Then GetConnection1()
            m_daDataAdapterBK3 = New OleDbDataAdapter(strText, _
                    m_Connection1)
            m_recSelectBK3.Clear()
            m_daDataAdapterBK3.Fill(m_recSelectBK3)
        Catch Ex As Exception
            ' Same pattern, for DebtorPay2.
            strText = "ALTER TABLE Payment1 ALTER COLUMN DebtorPay2 Char(25);"
            If m_Connection1.State = ConnectionState.Closed Or _
                    m_Connection1.State = ConnectionState.Broken Then GetConnection1()
            m_command1.CommandText = strText
            m_command1.ExecuteNonQuery()
            strText = "ALTER TABLE DBChanges ADD COLUMN UpdatePayment12ID20110630 char(1);"
            If m_Connection1.State = ConnectionState.Closed Or _
                    m_Connection1.State = ConnectionState.Broken Then GetConnection1()
            m_command1.CommandText = strText
            m_command1.ExecuteNonQuery()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()

        'Request Payment 3
        Try
            strText = "SELECT UpdatePayment13ID20110630 FROM DBChanges;"
            If m_Connection1.State = ConnectionState.Closed Or _
                    m_Connection1.State = ConnectionState.Broken Then GetConnection1()
            m_daDataAdapterBK3 = New OleDbDataAdapter(strText, _
                    m_Connection1)
            m_recSelectBK3.Clear()
            m_daDataAdapterBK3.Fill(m_recSelectBK3)
        Catch Ex As Exception
            ' Same pattern, for DebtorPay3.
            strText = "ALTER TABLE Payment1 ALTER COLUMN DebtorPay3 Char(25);"
            If m_Connection1.State = ConnectionState.Closed Or _
                    m_Connection1.State = ConnectionState.Broken Then GetConnection1()
            m_command1.CommandText = strText
            m_command1.ExecuteNonQuery()
            strText = "ALTER TABLE DBChanges ADD COLUMN UpdatePayment13ID20110630 char(1);"
            If m_Connection1.State = ConnectionState.Closed Or _
                    m_Connection1.State = ConnectionState.Broken Then GetConnection1()
            m_command1.CommandText = strText
            m_command1.ExecuteNonQuery()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()

        'Request Payment 4
        Try
            strText = "SELECT UpdatePayment14ID20110630 FROM DBChanges;"
            If m_Connection1.State = ConnectionState.Closed Or _
                    m_Connection1.State = ConnectionState.Broken Then GetConnection1()
            m_daDataAdapterBK3 = New OleDbDataAdapter(strText, _
                    m_Connection1)
            m_recSelectBK3.Clear()
            m_daDataAdapterBK3.Fill(m_recSelectBK3)
        Catch Ex As Exception
            ' Same pattern, for DebtorPay4.
            strText = "ALTER TABLE Payment1 ALTER COLUMN DebtorPay4 Char(25);"
            If m_Connection1.State = ConnectionState.Closed Or _
                    m_Connection1.State = ConnectionState.Broken Then GetConnection1()
            m_command1.CommandText = strText
            m_command1.ExecuteNonQuery()
            strText = "ALTER TABLE DBChanges ADD COLUMN UpdatePayment14ID20110630 char(1);"
            If m_Connection1.State = ConnectionState.Closed Or _
                    m_Connection1.State = ConnectionState.Broken Then GetConnection1()
            m_command1.CommandText = strText
            m_command1.ExecuteNonQuery()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()

        'Request Payment 5
        Try
            strText = "SELECT UpdatePayment15ID20110630 FROM DBChanges;"
            If m_Connection1.State = ConnectionState.Closed Or _
                    m_Connection1.State = ConnectionState.Broken Then GetConnection1()
            m_daDataAdapterBK3 = New OleDbDataAdapter(strText, _
                    m_Connection1)
            m_recSelectBK3.Clear()
            ' On a fully upgraded database each marked step costs one SELECT against DBChanges,
            ' and Fill returns every row of DBChanges for it.
            m_daDataAdapterBK3.Fill(m_recSelectBK3)
        Catch Ex As Exception
            ' Same pattern, for DebtorPay5.
            strText = "ALTER TABLE Payment1 ALTER COLUMN DebtorPay5 Char(25);"
            If m_Connection1.State = ConnectionState.Closed Or _
                    m_Connection1.State = ConnectionState.Broken Then GetConnection1()
            m_command1.CommandText = strText
            m_command1.ExecuteNonQuery()
            strText = "ALTER TABLE DBChanges ADD COLUMN UpdatePayment15ID20110630 char(1);"
            If m_Connection1.State = ConnectionState.Closed Or _
                    m_Connection1.State = ConnectionState.Broken Then GetConnection1()
            m_command1.CommandText = strText
            m_command1.ExecuteNonQuery()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()

        'Garnishee change 7/7/2011
        Try
            ' This marker guards both the data link below and the removal of an older marker
            ' column.
            strText = "SELECT UpdateGar20110707 FROM DBChanges;"
            If m_Connection1.State = ConnectionState.Closed Or _
                    m_Connection1.State = ConnectionState.Broken Then GetConnection1()
            m_daDataAdapterBK3 = New OleDbDataAdapter(strText, _
                    m_Connection1)
            m_recSelectBK3.Clear()
            ' While this marker exists, the whole garnishee link, with all its per-row updates,
            ' costs only this SELECT.
            m_daDataAdapterBK3.Fill(m_recSelectBK3)
        Catch Ex As Exception
            ' Loads every garnishee. Each row's IdNumber is copied onto the Garnishments rows that
            ' match it by name and by both address lines.
            strText = "SELECT ListName, FullName, Address1, Address2, IdNumber"
            ' Only the five columns the loop reads are selected.
            strText = strText & " FROM Garnishees;"
            If m_Connection1.State = ConnectionState.Closed Or _
                    m_Connection1.State = ConnectionState.Broken Then GetConnection1()
            ' A separate adapter and table hold the garnishee rows, so the loop's rows stay in
            ' place while m_command1 runs the updates.
            m_daDataAdapterGarn = New OleDbDataAdapter(strText, _
                    m_Connection1)
            ' m_recSelectGarn is cleared the same way as the probe table, so rows left by an
            ' earlier run of this step do not join this run's loop.
            m_recSelectGarn.Clear()
            ' When m_Connection1 is open, Fill leaves it open, and the per-row updates below run
            ' on that same connection without reopening it.
            m_daDataAdapterGarn.Fill(m_recSelectGarn)
            ' With no garnishees, no rows are updated but the marker is still added. The link step
            ' then never runs again, even if garnishees are added later.
            If m_recSelectGarn.Rows.Count > 0 Then
                ' The With block names m_recSelectGarn, but the loop body spells the table out in
                ' full. Both refer to the same rows.
                With m_recSelectGarn
                    ' The counter is an Integer, so the loop covers every garnishee row read.
                    For shoCount = 0 To .Rows.Count - 1
                        ' The variable names do not match their contents. strLName holds ListName,
                        ' strFName holds FullName, strMInit holds Address1, strLName2 holds
                        ' Address2 and strFName2 holds the garnishee IdNumber. All are trimmed
                        ' before use.
                        strLName = Trim(m_recSelectGarn.Rows(shoCount).Item("ListName").ToString)
                        strFName = Trim(m_recSelectGarn.Rows(shoCount).Item("FullName").ToString)
                        strMInit = Trim(m_recSelectGarn.Rows(shoCount).Item("Address1").ToString)
                        strLName2 = Trim(m_recSelectGarn.Rows(shoCount).Item("Address2").ToString)
                        strFName2 = Trim(m_recSelectGarn.Rows(shoCount).Item("IdNumber").ToString)
                        ' Each of the four match values has every single quote doubled so it can
                        ' sit inside a quoted SQL literal. strBank is the input and strTemp the
                        ' output for this rewrite.
                        strBank = strLName
                        ' A value with no quote skips the loop and is used exactly as read.
                        If InStr(strBank, "'") > 0 Then
                            ' strTemp starts empty for each value, so no text from the previous
                            ' value or row carries into this one.
                            strTemp = ""
                            ' shoLen is fixed before the loop, so the loop runs once for each
                            ' original character while strTemp grows. For example, a'b'c has 5
                            ' characters and becomes a''b''c with 7.
                            shoLen = Len(strBank)
                            ' Walks the value one character at a time with Mid, which is 1-based.
                            ' A quote is written twice and every other character once. For
                            ' example, x'y (3 characters) becomes x''y (4 characters).
                            For shoPosition = 1 To shoLen
                                ' Mid with a length of 1 returns one character. shoPosition never
                                ' goes past shoLen, so Mid never returns an empty string here.
                                strXmit = Mid(strBank, shoPosition, 1)
                                ' A quote is added once here and once more by the next line, which
                                ' gives two.
                                If strXmit = "'" Then strTemp = strTemp & "'"
                                strTemp = strTemp & strXmit
                            Next
                            strLName = strTemp
                        End If
                        ' strBank is reused as the input for each of the four values in turn and
                        ' is reassigned before each check.
                        strBank = strFName
                        ' Same doubling, for the FullName value.
                        If InStr(strBank, "'") > 0 Then
                            strTemp = ""
                            shoLen = Len(strBank)
                            For shoPosition = 1 To shoLen
                                strXmit = Mid(strBank, shoPosition, 1)
                                If strXmit = "'" Then strTemp = strTemp & "'"
                                strTemp = strTemp & strXmit
                            Next
                            strFName = strTemp
                        End If
                        strBank = strMInit
                        ' Same doubling, for Address1.
                        If InStr(strBank, "'") > 0 Then
                            strTemp = ""
                            shoLen = Len(strBank)
                            For shoPosition = 1 To shoLen
                                strXmit = Mid(strBank, shoPosition, 1)
                                If strXmit = "'" Then strTemp = strTemp & "'"
                                strTemp = strTemp & strXmit
                            Next
                            strMInit = strTemp
                        End If
                        strBank = strLName2
                        ' Same doubling, for Address2.
                        If InStr(strBank, "'") > 0 Then
                            strTemp = ""
                            shoLen = Len(strBank)
                            For shoPosition = 1 To shoLen
                                strXmit = Mid(strBank, shoPosition, 1)
                                If strXmit = "'" Then strTemp = strTemp & "'"
                                strTemp = strTemp & strXmit
                            Next
                            strLName2 = strTemp
                        End If
                        ' The ID is escaped with Replace, which gives the same doubling as the
                        ' loops above.
                        strText = "UPDATE Garnishments SET GarnisheeIdNumber = '" & Replace(strFName2, "'", "''") & "'"
                        ' A row matches on either FullName or ListName, and on both address lines
                        ' exactly. Garnishments rows that match no garnishee keep their existing
                        ' GarnisheeIdNumber. If two garnishees share a name and both addresses,
                        ' the one read later sets the final value.
                        strText = strText & " WHERE (GarnisheeName = '" & strFName & "'"
                        ' Worked example: with ListName a'b, FullName c, Address1 d and Address2
                        ' e, the statement reads WHERE (GarnisheeName = 'c' OR GarnisheeName =
                        ' 'a''b') AND GarnisheeAddress1 = 'd' AND GarnisheeAddress2 = 'e';
                        strText = strText & " OR GarnisheeName = '" & strLName & "')"
                        strText = strText & " AND GarnisheeAddress1 = '" & strMInit & "'"
                        ' A blank Address2 is compared as ''. It matches Garnishments rows whose
                        ' GarnisheeAddress2 is an empty string, and in SQL it does not match rows
                        ' where that column is null.
                        strText = strText & " AND GarnisheeAddress2 = '" & strLName2 & "';"
                        If m_Connection1.State = ConnectionState.Closed Or _
                                m_Connection1.State = ConnectionState.Broken Then GetConnection1()
                        m_command1.CommandText = strText
                        ' The count of affected rows is discarded. A garnishee that matches no
                        ' Garnishments row passes without an error.
                        m_command1.ExecuteNonQuery()
                    Next    'shoCount
                End With    'm_recSelectGarn
            End If

            ' The marker is added only after every row is linked. An update failure above leaves
            ' no marker, so the whole link repeats on the next call. Rows already updated then get
            ' the same values again.
            strText = "ALTER TABLE DBChanges ADD COLUMN UpdateGar20110707 char(1);"
            If m_Connection1.State = ConnectionState.Closed Or _
                    m_Connection1.State = ConnectionState.Broken Then GetConnection1()
            m_command1.CommandText = strText
            m_command1.ExecuteNonQuery()
            ' Drops an older marker column for this change. Its own Try ignores every exception,
            ' so a database without that column, or a failed drop, does not stop the step after
            ' the new marker is written.
            strText = "ALTER TABLE DBChanges DROP COLUMN UpdateGar20110701;"
            ' The drop is tried on every first run of this step, whether or not the older column
            ' exists.
            If m_Connection1.State = ConnectionState.Closed Or _
                    m_Connection1.State = ConnectionState.Broken Then GetConnection1()
            m_command1.CommandText = strText
            Try
                m_command1.ExecuteNonQuery()
            Catch Ex2 As Exception
            End Try
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()

        'Remove IDNumbers in PreferencesOther
        Try
            ' This step has no marker; the IDNUMBERS column itself is the test. While it exists,
            ' the SELECT succeeds and the column is dropped. Once it is gone, the SELECT throws
            ' and the empty Catch ends the step, so this runs on every call but changes nothing
            ' after the first drop.
            strText = "SELECT IDNUMBERS FROM PreferencesOther;"
            If m_Connection1.State = ConnectionState.Closed Or _
                    m_Connection1.State = ConnectionState.Broken Then GetConnection1()
            m_daDataAdapterBK3 = New OleDbDataAdapter(strText, _
                    m_Connection1)
            m_recSelectBK3.Clear()
            ' Fill reads the IDNUMBERS value of every row only to prove the column exists. That
            ' read happens on each call until the drop succeeds.
            m_daDataAdapterBK3.Fill(m_recSelectBK3)
            ' A failed drop is also swallowed by the empty Catch, and the drop is tried again on
            ' the next call.
            strText = "ALTER TABLE PreferencesOther DROP COLUMN IDNUMBERS;"
            If m_Connection1.State = ConnectionState.Closed Or _
                    m_Connection1.State = ConnectionState.Broken Then GetConnection1()
            m_command1.CommandText = strText
            m_command1.ExecuteNonQuery()
        Catch Ex As Exception
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()

        'RPSyncMD change 07/07/2011
        Try
            ' The RPSync tables follow the same widen-then-mark pattern, each with its own marker.
            strText = "SELECT RPSyncMD20110707 FROM DBChanges;"
            If m_Connection1.State = ConnectionState.Closed Or _
                    m_Connection1.State = ConnectionState.Broken Then GetConnection1()
            m_daDataAdapterBK3 = New OleDbDataAdapter(strText, _
                    m_Connection1)
            m_recSelectBK3.Clear()
            m_daDataAdapterBK3.Fill(m_recSelectBK3)
        Catch Ex As Exception
            ' Same pattern, for RPSyncMD.IdNumber.
            strText = "ALTER TABLE RPSyncMD ALTER COLUMN IdNumber Char(25);"
            If m_Connection1.State = ConnectionState.Closed Or _
                    m_Connection1.State = ConnectionState.Broken Then GetConnection1()
            m_command1.CommandText = strText
            ' RPSyncMD is the first of twelve RPSync tables widened in this Sub, and each has its
            ' own marker.
            m_command1.ExecuteNonQuery()
            strText = "ALTER TABLE DBChanges ADD COLUMN RPSyncMD20110707 char(1);"
            If m_Connection1.State = ConnectionState.Closed Or _
                    m_Connection1.State = ConnectionState.Broken Then GetConnection1()
            m_command1.CommandText = strText
            m_command1.ExecuteNonQuery()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()

        'RPSyncMC change 07/07/2011
        Try
            strText = "SELECT RPSyncMC20110707 FROM DBChanges;"
            If m_Connection1.State = ConnectionState.Closed Or _
                    m_Connection1.State = ConnectionState.Broken Then GetConnection1()
            m_daDataAdapterBK3 = New OleDbDataAdapter(strText, _
                    m_Connection1)
            m_recSelectBK3.Clear()
            m_daDataAdapterBK3.Fill(m_recSelectBK3)
        Catch Ex As Exception
            ' Same pattern, for RPSyncMC.IdNumber.
            strText = "ALTER TABLE RPSyncMC ALTER COLUMN IdNumber Char(25);"
            If m_Connection1.State = ConnectionState.Closed Or _
                    m_Connection1.State = ConnectionState.Broken Then GetConnection1()
            m_command1.CommandText = strText
            m_command1.ExecuteNonQuery()
            strText = "ALTER TABLE DBChanges ADD COLUMN RPSyncMC20110707 char(1);"
            If m_Connection1.State = ConnectionState.Closed Or _
                    m_Connection1.State = ConnectionState.Broken Then GetConnection1()
            m_command1.CommandText = strText
            m_command1.ExecuteNonQuery()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()

        'RPSyncC change 07/07/2011
        Try
            strText = "SELECT RPSyncC20110707 FROM DBChanges;"
            If m_Connection1.State = ConnectionState.Closed Or _
                    m_Connection1.State = ConnectionState.Broken Then GetConnection1()
            m_daDataAdapterBK3 = New OleDbDataAdapter(strText, _
                    m_Connection1)
            m_recSelectBK3.Clear()
            m_daDataAdapterBK3.Fill(m_recSelectBK3)
        Catch Ex As Exception
            ' Same pattern, for RPSyncC.IdNumber.
            strText = "ALTER TABLE RPSyncC ALTER COLUMN IdNumber Char(25);"
            If m_Connection1.State = ConnectionState.Closed Or _
                    m_Connection1.State = ConnectionState.Broken Then GetConnection1()
            m_command1.CommandText = strText
            m_command1.ExecuteNonQuery()
            strText = "ALTER TABLE DBChanges ADD COLUMN RPSyncC20110707 char(1);"
            If m_Connection1.State = ConnectionState.Closed Or _
                    m_Connection1.State = ConnectionState.Broken Then GetConnection1()
            m_command1.CommandText = strText
            m_command1.ExecuteNonQuery()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()

        'RPSyncCourts change 07/07/2011
        Try
            strText = "SELECT RPSyncCourts20110707 FROM DBChanges;"
            If m_Connection1.State = ConnectionState.Closed Or _
                    m_Connection1.State = ConnectionState.Broken Then GetConnection1()
            m_daDataAdapterBK3 = New OleDbDataAdapter(strText, _
                    m_Connection1)
            m_recSelectBK3.Clear()
            m_daDataAdapterBK3.Fill(m_recSelectBK3)
        Catch Ex As Exception
            ' Same pattern, for RPSyncCourts.IdNumber.
            strText = "ALTER TABLE RPSyncCourts ALTER COLUMN IdNumber Char(25);"
            If m_Connection1.State = ConnectionState.Closed Or _
                    m_Connection1.State = ConnectionState.Broken Then GetConnection1()
            m_command1.CommandText = strText
            ' RPSyncDeleteCourts is widened by a later step under its own marker, so either table
            ' can be recorded without the other.
            m_command1.ExecuteNonQuery()
            strText = "ALTER TABLE DBChanges ADD COLUMN RPSyncCourts20110707 char(1);"
            If m_Connection1.State = ConnectionState.Closed Or _
                    m_Connection1.State = ConnectionState.Broken Then GetConnection1()
            m_command1.CommandText = strText
            m_command1.ExecuteNonQuery()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()

        'RPSyncD change 07/07/2011
        Try
            strText = "SELECT RPSyncD20110707 FROM DBChanges;"
            If m_Connection1.State = ConnectionState.Closed Or _
                    m_Connection1.State = ConnectionState.Broken Then GetConnection1()
            m_daDataAdapterBK3 = New OleDbDataAdapter(strText, _
                    m_Connection1)
            m_recSelectBK3.Clear()
            m_daDataAdapterBK3.Fill(m_recSelectBK3)
        Catch Ex As Exception
            ' Same pattern, for RPSyncD.IdNumber.
            strText = "ALTER TABLE RPSyncD ALTER COLUMN IdNumber Char(25);"
            If m_Connection1.State = ConnectionState.Closed Or _
                    m_Connection1.State = ConnectionState.Broken Then GetConnection1()
            m_command1.CommandText = strText
            m_command1.ExecuteNonQuery()
            strText = "ALTER TABLE DBChanges ADD COLUMN RPSyncD20110707 char(1);"
            If m_Connection1.State = ConnectionState.Closed Or _
                    m_Connection1.State = ConnectionState.Broken Then GetConnection1()
            m_command1.CommandText = strText
            m_command1.ExecuteNonQuery()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()

        'RPSyncDeleteC change 07/07/2011
        Try
            strText = "SELECT RPSyncDeleteC20110707 FROM DBChanges;"
            If m_Connection1.State = ConnectionState.Closed Or _
                    m_Connection1.State = ConnectionState.Broken Then GetConnection1()
            m_daDataAdapterBK3 = New OleDbDataAdapter(strText, _
                    m_Connection1)
            m_recSelectBK3.Clear()
            m_daDataAdapterBK3.Fill(m_recSelectBK3)
        Catch Ex As Exception
            ' Same pattern, for RPSyncDeleteC.IdNumber.
            strText = "ALTER TABLE RPSyncDeleteC ALTER COLUMN IdNumber Char(25);"
            If m_Connection1.State = ConnectionState.Closed Or _
                    m_Connection1.State = ConnectionState.Broken Then GetConnection1()
            m_command1.CommandText = strText
            m_command1.ExecuteNonQuery()
            strText = "ALTER TABLE DBChanges ADD COLUMN RPSyncDeleteC20110707 char(1);"
            If m_Connection1.State = ConnectionState.Closed Or _
                    m_Connection1.State = ConnectionState.Broken Then GetConnection1()
            m_command1.CommandText = strText
            m_command1.ExecuteNonQuery()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()

        'RPSyncDeleteCourts change 07/07/2011
        Try
            strText = "SELECT RPSyncDeleteCourts20110707 FROM DBChanges;"
            If m_Connection1.State = ConnectionState.Closed Or _
                    m_Connection1.State = ConnectionState.Broken Then GetConnection1()
            m_daDataAdapterBK3 = New OleDbDataAdapter(strText, _
                    m_Connection1)
            m_recSelectBK3.Clear()
            m_daDataAdapterBK3.Fill(m_recSelectBK3)
        Catch Ex As Exception
            ' Same pattern, for RPSyncDeleteCourts.IdNumber.
            strText = "ALTER TABLE RPSyncDeleteCourts ALTER COLUMN IdNumber Char(25);"
            If m_Connection1.State = ConnectionState.Closed Or _
                    m_Connection1.State = ConnectionState.Broken Then GetConnection1()
            m_command1.CommandText = strText
            m_command1.ExecuteNonQuery()
            strText = "ALTER TABLE DBChanges ADD COLUMN RPSyncDeleteCourts20110707 char(1);"
            If m_Connection1.State = ConnectionState.Closed Or _
                    m_Connection1.State = ConnectionState.Broken Then GetConnection1()
            m_command1.CommandText = strText
            m_command1.ExecuteNonQuery()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()

        'RPSyncDeleteD change 07/07/2011
        Try
            strText = "SELECT RPSyncDeleteD20110707 FROM DBChanges;"
            If m_Connection1.State = ConnectionState.Closed Or _
                    m_Connection1.State = ConnectionState.Broken Then GetConnection1()
            m_daDataAdapterBK3 = New OleDbDataAdapter(strText, _
                    m_Connection1)
            m_recSelectBK3.Clear()
            m_daDataAdapterBK3.Fill(m_recSelectBK3)
        Catch Ex As Exception
            ' Same pattern, for RPSyncDeleteD.IdNumber.
            strText = "ALTER TABLE RPSyncDeleteD ALTER COLUMN IdNumber Char(25);"
            If m_Connection1.State = ConnectionState.Closed Or _
                    m_Connection1.State = ConnectionState.Broken Then GetConnection1()
            m_command1.CommandText = strText
            m_command1.ExecuteNonQuery()
            strText = "ALTER TABLE DBChanges ADD COLUMN RPSyncDeleteD20110707 char(1);"
            If m_Connection1.State = ConnectionState.Closed Or _
                    m_Connection1.State = ConnectionState.Broken Then GetConnection1()
            m_command1.CommandText = strText
            m_command1.ExecuteNonQuery()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()

        'RPSyncDeleteGarnishees change 07/07/2011
        Try
            strText = "SELECT RPSyncDeleteGarnishees20110707 FROM DBChanges;"
            If m_Connection1.State = ConnectionState.Closed Or _
                    m_Connection1.State = ConnectionState.Broken Then GetConnection1()
            m_daDataAdapterBK3 = New OleDbDataAdapter(strText, _
                    m_Connection1)
            m_recSelectBK3.Clear()
            m_daDataAdapterBK3.Fill(m_recSelectBK3)
        Catch Ex As Exception
            ' Same pattern, for RPSyncDeleteGarnishees.IdNumber.
            strText = "ALTER TABLE RPSyncDeleteGarnishees ALTER COLUMN IdNumber Char(25);"
            If m_Connection1.State = ConnectionState.Closed Or _
                    m_Connection1.State = ConnectionState.Broken Then GetConnection1()
            m_command1.CommandText = strText
            ' RPSyncGarnishees is widened by a separate step that comes after this one, so a
            ' failure here leaves it at its old width on this call.
            m_command1.ExecuteNonQuery()
            strText = "ALTER TABLE DBChanges ADD COLUMN RPSyncDeleteGarnishees20110707 char(1);"
            If m_Connection1.State = ConnectionState.Closed Or _
                    m_Connection1.State = ConnectionState.Broken Then GetConnection1()
            m_command1.CommandText = strText
            m_command1.ExecuteNonQuery()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()

        'RPSyncDeleteLoanMod change 07/07/2011
        Try
            strText = "SELECT RPSyncDeleteLoanMod20110707 FROM DBChanges;"
            If m_Connection1.State = ConnectionState.Closed Or _
                    m_Connection1.State = ConnectionState.Broken Then GetConnection1()
            m_daDataAdapterBK3 = New OleDbDataAdapter(strText, _
                    m_Connection1)
            m_recSelectBK3.Clear()
            m_daDataAdapterBK3.Fill(m_recSelectBK3)
        Catch Ex As Exception
            ' Same pattern, for RPSyncDeleteLoanMod.IdNumber.
            strText = "ALTER TABLE RPSyncDeleteLoanMod ALTER COLUMN IdNumber Char(25);"
            If m_Connection1.State = ConnectionState.Closed Or _
                    m_Connection1.State = ConnectionState.Broken Then GetConnection1()
            m_command1.CommandText = strText
            m_command1.ExecuteNonQuery()
            strText = "ALTER TABLE DBChanges ADD COLUMN RPSyncDeleteLoanMod20110707 char(1);"
            If m_Connection1.State = ConnectionState.Closed Or _
                    m_Connection1.State = ConnectionState.Broken Then GetConnection1()
            m_command1.CommandText = strText
            m_command1.ExecuteNonQuery()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()

        'RPSyncGarnishees change 07/07/2011
        Try
            strText = "SELECT RPSyncGarnishees20110707 FROM DBChanges;"
            If m_Connection1.State = ConnectionState.Closed Or _
                    m_Connection1.State = ConnectionState.Broken Then GetConnection1()
            m_daDataAdapterBK3 = New OleDbDataAdapter(strText, _
                    m_Connection1)
            m_recSelectBK3.Clear()
            m_daDataAdapterBK3.Fill(m_recSelectBK3)
        Catch Ex As Exception
            ' Same pattern, for RPSyncGarnishees.IdNumber.
            strText = "ALTER TABLE RPSyncGarnishees ALTER COLUMN IdNumber Char(25);"
            If m_Connection1.State = ConnectionState.Closed Or _
                    m_Connection1.State = ConnectionState.Broken Then GetConnection1()
            m_command1.CommandText = strText
            m_command1.ExecuteNonQuery()
            strText = "ALTER TABLE DBChanges ADD COLUMN RPSyncGarnishees20110707 char(1);"
            If m_Connection1.State = ConnectionState.Closed Or _
                    m_Connection1.State = ConnectionState.Broken Then GetConnection1()
            m_command1.CommandText = strText
            m_command1.ExecuteNonQuery()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()

        'RPSyncLoanMod change 07/07/2011
        Try
            strText = "SELECT RPSyncLoanMod20110707 FROM DBChanges;"
            If m_Connection1.State = ConnectionState.Closed Or _
                    m_Connection1.State = ConnectionState.Broken Then GetConnection1()
            m_daDataAdapterBK3 = New OleDbDataAdapter(strText, _
                    m_Connection1)
            m_recSelectBK3.Clear()
            m_daDataAdapterBK3.Fill(m_recSelectBK3)
        Catch Ex As Exception
            ' Same pattern, for RPSyncLoanMod.IdNumber.
            strText = "ALTER TABLE RPSyncLoanMod ALTER COLUMN IdNumber Char(25);"
            If m_Connection1.State = ConnectionState.Closed Or _
                    m_Connection1.State = ConnectionState.Broken Then GetConnection1()
            m_command1.CommandText = strText
            ' This is the last of the RPSync widenings. The steps after it use ReadBK3 and WriteBK
            ' instead of spelling out the connection check and command.
            m_command1.ExecuteNonQuery()
            strText = "ALTER TABLE DBChanges ADD COLUMN RPSyncLoanMod20110707 char(1);"
            If m_Connection1.State = ConnectionState.Closed Or _
                    m_Connection1.State = ConnectionState.Broken Then GetConnection1()
            m_command1.CommandText = strText
            m_command1.ExecuteNonQuery()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()

        'User Definable fields
        Try
            ' This step has no marker; the old UserDefined1 column is the test. If it exists, a
            ' 60-character column is added, the values are copied across, and the old column is
            ' dropped. The copy must run between the ADD and the DROP, because dropping first
            ' would lose the values.
            m_strSQL = "SELECT UserDefined1 FROM DefinedFields;"
            ' ReadBK3 and WriteBK take no arguments and are each preceded by a fresh m_strSQL, so
            ' the statement must be set before every call.
            ReadBK3()
            ' If an earlier call already added UserDefinedDF1 but stopped before the drop, this
            ' ADD throws and the empty Catch ends the step. The copy and drop below are then not
            ' reached, on this call or on any later one while both columns exist.
            m_strSQL = "ALTER TABLE DefinedFields ADD COLUMN UserDefinedDF1 char(60);"
            WriteBK()
            ' Copies every row in one statement; rows with an empty old value get an empty new
            ' value.
            m_strSQL = "UPDATE DefinedFields SET UserDefinedDF1 = UserDefined1;"
            WriteBK()
            ' After this drop, the probe above throws on every later call, and the empty Catch
            ' passes over the step.
            m_strSQL = "ALTER TABLE DefinedFields DROP COLUMN UserDefined1;"
            WriteBK()
        Catch Ex As Exception
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()

        'User Definable fields
        Try
            ' Same move for field 2. Each field has its own Try, so one failure does not stop the
            ' others.
            m_strSQL = "SELECT UserDefined2 FROM DefinedFields;"
            ' Once field 2 has been moved, this SELECT throws on every call, so each finished
            ' field step still costs one failed SELECT per sign-in.
            ReadBK3()
            m_strSQL = "ALTER TABLE DefinedFields ADD COLUMN UserDefinedDF2 char(60);"
            WriteBK()
            m_strSQL = "UPDATE DefinedFields SET UserDefinedDF2 = UserDefined2;"
            WriteBK()
            m_strSQL = "ALTER TABLE DefinedFields DROP COLUMN UserDefined2;"
            WriteBK()
        Catch Ex As Exception
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()

        'User Definable fields
        Try
            ' Same move for field 3.
            m_strSQL = "SELECT UserDefined3 FROM DefinedFields;"
            ReadBK3()
            m_strSQL = "ALTER TABLE DefinedFields ADD COLUMN UserDefinedDF3 char(60);"
            WriteBK()
            m_strSQL = "UPDATE DefinedFields SET UserDefinedDF3 = UserDefined3;"
            WriteBK()
            m_strSQL = "ALTER TABLE DefinedFields DROP COLUMN UserDefined3;"
            WriteBK()
        Catch Ex As Exception
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()

        'User Definable fields
        Try
            ' Same move for field 4.
            m_strSQL = "SELECT UserDefined4 FROM DefinedFields;"
            ReadBK3()
            m_strSQL = "ALTER TABLE DefinedFields ADD COLUMN UserDefinedDF4 char(60);"
            WriteBK()
            m_strSQL = "UPDATE DefinedFields SET UserDefinedDF4 = UserDefined4;"
            WriteBK()
            m_strSQL = "ALTER TABLE DefinedFields DROP COLUMN UserDefined4;"
            WriteBK()
        Catch Ex As Exception
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()

        'User Definable fields
        Try
            ' Same move for field 5.
            m_strSQL = "SELECT UserDefined5 FROM DefinedFields;"
            ReadBK3()
            m_strSQL = "ALTER TABLE DefinedFields ADD COLUMN UserDefinedDF5 char(60);"
            WriteBK()
            m_strSQL = "UPDATE DefinedFields SET UserDefinedDF5 = UserDefined5;"
            WriteBK()
            m_strSQL = "ALTER TABLE DefinedFields DROP COLUMN UserDefined5;"
            WriteBK()
        Catch Ex As Exception
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()

        'User Definable fields
        Try
            ' Same move for field 6.
            m_strSQL = "SELECT UserDefined6 FROM DefinedFields;"
            ReadBK3()
            m_strSQL = "ALTER TABLE DefinedFields ADD COLUMN UserDefinedDF6 char(60);"
            WriteBK()
            m_strSQL = "UPDATE DefinedFields SET UserDefinedDF6 = UserDefined6;"
            WriteBK()
            m_strSQL = "ALTER TABLE DefinedFields DROP COLUMN UserDefined6;"
            WriteBK()
        Catch Ex As Exception
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()

        'User Definable fields
        Try
            ' Same move for field 7.
            m_strSQL = "SELECT UserDefined7 FROM DefinedFields;"
            ReadBK3()
            m_strSQL = "ALTER TABLE DefinedFields ADD COLUMN UserDefinedDF7 char(60);"
            WriteBK()
            m_strSQL = "UPDATE DefinedFields SET UserDefinedDF7 = UserDefined7;"
            WriteBK()
            m_strSQL = "ALTER TABLE DefinedFields DROP COLUMN UserDefined7;"
            WriteBK()
        Catch Ex As Exception
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()

        'User Definable fields
        Try
            ' Same move for field 8.
            m_strSQL = "SELECT UserDefined8 FROM DefinedFields;"
            ReadBK3()
            m_strSQL = "ALTER TABLE DefinedFields ADD COLUMN UserDefinedDF8 char(60);"
            WriteBK()
            m_strSQL = "UPDATE DefinedFields SET UserDefinedDF8 = UserDefined8;"
            WriteBK()
            m_strSQL = "ALTER TABLE DefinedFields DROP COLUMN UserDefined8;"
            WriteBK()
        Catch Ex As Exception
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()

        'User Definable fields
        Try
            ' Same move for field 9.
            m_strSQL = "SELECT UserDefined9 FROM DefinedFields;"
            ReadBK3()
            m_strSQL = "ALTER TABLE DefinedFields ADD COLUMN UserDefinedDF9 char(60);"
            WriteBK()
            m_strSQL = "UPDATE DefinedFields SET UserDefinedDF9 = UserDefined9;"
            WriteBK()
            m_strSQL = "ALTER TABLE DefinedFields DROP COLUMN UserDefined9;"
            WriteBK()
        Catch Ex As Exception
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()

        'User Definable fields
        Try
            ' Same move for field 10.
            m_strSQL = "SELECT UserDefined10 FROM DefinedFields;"
            ReadBK3()
            m_strSQL = "ALTER TABLE DefinedFields ADD COLUMN UserDefinedDF10 char(60);"
            WriteBK()
            m_strSQL = "UPDATE DefinedFields SET UserDefinedDF10 = UserDefined10;"
            WriteBK()
            m_strSQL = "ALTER TABLE DefinedFields DROP COLUMN UserDefined10;"
            WriteBK()
        Catch Ex As Exception
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()

        'User Definable fields
        Try
            ' Same move for field 11.
            m_strSQL = "SELECT UserDefined11 FROM DefinedFields;"
            ReadBK3()
            m_strSQL = "ALTER TABLE DefinedFields ADD COLUMN UserDefinedDF11 char(60);"
            WriteBK()
            m_strSQL = "UPDATE DefinedFields SET UserDefinedDF11 = UserDefined11;"
            WriteBK()
            m_strSQL = "ALTER TABLE DefinedFields DROP COLUMN UserDefined11;"
            WriteBK()
        Catch Ex As Exception
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()

        'User Definable fields
        Try
            ' Same move for field 12.
            m_strSQL = "SELECT UserDefined12 FROM DefinedFields;"
            ReadBK3()
            m_strSQL = "ALTER TABLE DefinedFields ADD COLUMN UserDefinedDF12 char(60);"
            WriteBK()
            m_strSQL = "UPDATE DefinedFields SET UserDefinedDF12 = UserDefined12;"
            WriteBK()
            m_strSQL = "ALTER TABLE DefinedFields DROP COLUMN UserDefined12;"
            WriteBK()
        Catch Ex As Exception
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()

        'User Definable fields
        Try
            ' Same move for field 13.
            m_strSQL = "SELECT UserDefined13 FROM DefinedFields;"
            ReadBK3()
            m_strSQL = "ALTER TABLE DefinedFields ADD COLUMN UserDefinedDF13 char(60);"
            WriteBK()
            m_strSQL = "UPDATE DefinedFields SET UserDefinedDF13 = UserDefined13;"
            WriteBK()
            m_strSQL = "ALTER TABLE DefinedFields DROP COLUMN UserDefined13;"
            WriteBK()
        Catch Ex As Exception
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()

        'User Definable fields
        Try
            ' Same move for field 14.
            m_strSQL = "SELECT UserDefined14 FROM DefinedFields;"
            ReadBK3()
            m_strSQL = "ALTER TABLE DefinedFields ADD COLUMN UserDefinedDF14 char(60);"
            WriteBK()
            m_strSQL = "UPDATE DefinedFields SET UserDefinedDF14 = UserDefined14;"
            WriteBK()
            m_strSQL = "ALTER TABLE DefinedFields DROP COLUMN UserDefined14;"
            WriteBK()
        Catch Ex As Exception
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()

        'User Definable fields
        Try
            ' Same move for field 15.
            m_strSQL = "SELECT UserDefined15 FROM DefinedFields;"
            ReadBK3()
            m_strSQL = "ALTER TABLE DefinedFields ADD COLUMN UserDefinedDF15 char(60);"
            WriteBK()
            m_strSQL = "UPDATE DefinedFields SET UserDefinedDF15 = UserDefined15;"
            WriteBK()
            m_strSQL = "ALTER TABLE DefinedFields DROP COLUMN UserDefined15;"
            WriteBK()
        Catch Ex As Exception
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()

        'User Definable fields
        Try
            ' Same move for field 16.
            m_strSQL = "SELECT UserDefined16 FROM DefinedFields;"
            ReadBK3()
            m_strSQL = "ALTER TABLE DefinedFields ADD COLUMN UserDefinedDF16 char(60);"
            WriteBK()
            m_strSQL = "UPDATE DefinedFields SET UserDefinedDF16 = UserDefined16;"
            WriteBK()
            m_strSQL = "ALTER TABLE DefinedFields DROP COLUMN UserDefined16;"
            WriteBK()
        Catch Ex As Exception
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()

        'User Definable fields
        Try
            ' Same move for field 17.
            m_strSQL = "SELECT UserDefined17 FROM DefinedFields;"
            ReadBK3()
            m_strSQL = "ALTER TABLE DefinedFields ADD COLUMN UserDefinedDF17 char(60);"
            WriteBK()
            m_strSQL = "UPDATE DefinedFields SET UserDefinedDF17 = UserDefined17;"
            WriteBK()
            m_strSQL = "ALTER TABLE DefinedFields DROP COLUMN UserDefined17;"
            WriteBK()
        Catch Ex As Exception
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()

        'User Definable fields
        Try
            ' Same move for field 18.
            m_strSQL = "SELECT UserDefined18 FROM DefinedFields;"
            ReadBK3()
            m_strSQL = "ALTER TABLE DefinedFields ADD COLUMN UserDefinedDF18 char(60);"
            WriteBK()
            m_strSQL = "UPDATE DefinedFields SET UserDefinedDF18 = UserDefined18;"
            WriteBK()
            m_strSQL = "ALTER TABLE DefinedFields DROP COLUMN UserDefined18;"
            WriteBK()
        Catch Ex As Exception
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()

        'User Definable fields
        Try
            ' Same move for field 19.
            m_strSQL = "SELECT UserDefined19 FROM DefinedFields;"
            ReadBK3()
            m_strSQL = "ALTER TABLE DefinedFields ADD COLUMN UserDefinedDF19 char(60);"
            WriteBK()
            m_strSQL = "UPDATE DefinedFields SET UserDefinedDF19 = UserDefined19;"
            WriteBK()
            m_strSQL = "ALTER TABLE DefinedFields DROP COLUMN UserDefined19;"
            WriteBK()
        Catch Ex As Exception
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()

        'User Definable fields
        Try
            ' Same move for field 20.
            m_strSQL = "SELECT UserDefined20 FROM DefinedFields;"
            ReadBK3()
            m_strSQL = "ALTER TABLE DefinedFields ADD COLUMN UserDefinedDF20 char(60);"
            WriteBK()
            m_strSQL = "UPDATE DefinedFields SET UserDefinedDF20 = UserDefined20;"
            WriteBK()
            m_strSQL = "ALTER TABLE DefinedFields DROP COLUMN UserDefined20;"
            WriteBK()
        Catch Ex As Exception
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()

        'User Definable fields
        Try
            ' Same move for field 21.
            m_strSQL = "SELECT UserDefined21 FROM DefinedFields;"
            ReadBK3()
            m_strSQL = "ALTER TABLE DefinedFields ADD COLUMN UserDefinedDF21 char(60);"
            WriteBK()
            m_strSQL = "UPDATE DefinedFields SET UserDefinedDF21 = UserDefined21;"
            WriteBK()
            m_strSQL = "ALTER TABLE DefinedFields DROP COLUMN UserDefined21;"
            WriteBK()
        Catch Ex As Exception
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()

        'User Definable fields
        Try
            ' Same move for field 22.
            m_strSQL = "SELECT UserDefined22 FROM DefinedFields;"
            ReadBK3()
            m_strSQL = "ALTER TABLE DefinedFields ADD COLUMN UserDefinedDF22 char(60);"
            WriteBK()
            m_strSQL = "UPDATE DefinedFields SET UserDefinedDF22 = UserDefined22;"
            WriteBK()
            m_strSQL = "ALTER TABLE DefinedFields DROP COLUMN UserDefined22;"
            WriteBK()
        Catch Ex As Exception
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()

        'User Definable fields
        Try
            ' Same move for field 23.
            m_strSQL = "SELECT UserDefined23 FROM DefinedFields;"
            ReadBK3()
            m_strSQL = "ALTER TABLE DefinedFields ADD COLUMN UserDefinedDF23 char(60);"
            WriteBK()
            m_strSQL = "UPDATE DefinedFields SET UserDefinedDF23 = UserDefined23;"
            WriteBK()
            m_strSQL = "ALTER TABLE DefinedFields DROP COLUMN UserDefined23;"
            WriteBK()
        Catch Ex As Exception
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()

        'User Definable fields
        Try
            ' Same move for field 24.
            m_strSQL = "SELECT UserDefined24 FROM DefinedFields;"
            ReadBK3()
            m_strSQL = "ALTER TABLE DefinedFields ADD COLUMN UserDefinedDF24 char(60);"
            WriteBK()
            m_strSQL = "UPDATE DefinedFields SET UserDefinedDF24 = UserDefined24;"
            WriteBK()
            m_strSQL = "ALTER TABLE DefinedFields DROP COLUMN UserDefined24;"
            WriteBK()
        Catch Ex As Exception
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()

        'User Definable fields
        Try
            ' Same move for field 25.
            m_strSQL = "SELECT UserDefined25 FROM DefinedFields;"
            ReadBK3()
            m_strSQL = "ALTER TABLE DefinedFields ADD COLUMN UserDefinedDF25 char(60);"
            WriteBK()
            m_strSQL = "UPDATE DefinedFields SET UserDefinedDF25 = UserDefined25;"
            WriteBK()
            m_strSQL = "ALTER TABLE DefinedFields DROP COLUMN UserDefined25;"
            WriteBK()
        Catch Ex As Exception
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()

        'User Definable fields
        Try
            ' Same move for field 26.
            m_strSQL = "SELECT UserDefined26 FROM DefinedFields;"
            ReadBK3()
            m_strSQL = "ALTER TABLE DefinedFields ADD COLUMN UserDefinedDF26 char(60);"
            WriteBK()
            m_strSQL = "UPDATE DefinedFields SET UserDefinedDF26 = UserDefined26;"
            WriteBK()
            m_strSQL = "ALTER TABLE DefinedFields DROP COLUMN UserDefined26;"
            WriteBK()
        Catch Ex As Exception
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()

        'User Definable fields
        Try
            ' Same move for field 27.
            m_strSQL = "SELECT UserDefined27 FROM DefinedFields;"
            ReadBK3()
            m_strSQL = "ALTER TABLE DefinedFields ADD COLUMN UserDefinedDF27 char(60);"
            WriteBK()
            m_strSQL = "UPDATE DefinedFields SET UserDefinedDF27 = UserDefined27"
            WriteBK()
            m_strSQL = "ALTER TABLE DefinedFields DROP COLUMN UserDefined27;"
            WriteBK()
        Catch Ex As Exception
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()

        'User Definable fields
        Try
            ' Same move for field 28.
            m_strSQL = "SELECT UserDefined28 FROM DefinedFields;"
            ReadBK3()
            m_strSQL = "ALTER TABLE DefinedFields ADD COLUMN UserDefinedDF28 char(60);"
            WriteBK()
            m_strSQL = "UPDATE DefinedFields SET UserDefinedDF28 = UserDefined28;"
            WriteBK()
            m_strSQL = "ALTER TABLE DefinedFields DROP COLUMN UserDefined28;"
            WriteBK()
        Catch Ex As Exception
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()

        'User Definable fields
        Try
            ' Same move for field 29.
            m_strSQL = "SELECT UserDefined29 FROM DefinedFields;"
            ReadBK3()
            m_strSQL = "ALTER TABLE DefinedFields ADD COLUMN UserDefinedDF29 char(60);"
            WriteBK()
            m_strSQL = "UPDATE DefinedFields SET UserDefinedDF29 = UserDefined29;"
            WriteBK()
            m_strSQL = "ALTER TABLE DefinedFields DROP COLUMN UserDefined29;"
            WriteBK()
        Catch Ex As Exception
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()

        'User Definable fields
        Try
            ' Same move for field 30, the last field column handled here.
            m_strSQL = "SELECT UserDefined30 FROM DefinedFields;"
            ReadBK3()
            ' When all thirty field steps have completed, DefinedFields holds UserDefinedDF1 to
            ' UserDefinedDF30 in place of UserDefined1 to UserDefined30.
            m_strSQL = "ALTER TABLE DefinedFields ADD COLUMN UserDefinedDF30 char(60);"
            WriteBK()
            m_strSQL = "UPDATE DefinedFields SET UserDefinedDF30 = UserDefined30;"
            WriteBK()
            m_strSQL = "ALTER TABLE DefinedFields DROP COLUMN UserDefined30;"
            WriteBK()
        Catch Ex As Exception
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()

        'User Definable labels
        Try
            ' Labels follow the same test, add, copy and drop order as the fields, but get
            ' 20-character columns where fields got 60. The DL suffix keeps the new label names
            ' apart from the DF field names.
            m_strSQL = "SELECT UserDefined1 FROM DefinedLabels;"
            ReadBK3()
            ' DefinedLabels uses the same UserDefined1 to UserDefined30 names as DefinedFields.
            ' Each probe reads only its own table, so a label step never touches a field column,
            ' and a field step never touches a label column.
            m_strSQL = "ALTER TABLE DefinedLabels ADD COLUMN UserDefinedDL1 char(20);"
            WriteBK()
            ' The copy runs before the drop, for the same reason as with the fields.
            m_strSQL = "UPDATE DefinedLabels SET UserDefinedDL1 = UserDefined1;"
            WriteBK()
            m_strSQL = "ALTER TABLE DefinedLabels DROP COLUMN UserDefined1;"
            ' As with the fields, if UserDefinedDL1 was added on an earlier call but the drop was
            ' never reached, the ADD above now throws, and this drop waits while both columns
            ' exist.
            WriteBK()
        Catch Ex As Exception
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()

        'User Definable labels
        Try
            ' Same move for label 2, in its own Try.
            m_strSQL = "SELECT UserDefined2 FROM DefinedLabels;"
            ReadBK3()
            m_strSQL = "ALTER TABLE DefinedLabels ADD COLUMN UserDefinedDL2 char(20);"
            WriteBK()
            m_strSQL = "UPDATE DefinedLabels SET UserDefinedDL2 = UserDefined2;"
            WriteBK()
            m_strSQL = "ALTER TABLE DefinedLabels DROP COLUMN UserDefined2;"
            WriteBK()
        Catch Ex As Exception
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()

        'User Definable labels
        Try
            ' Same move for label 3.
            m_strSQL = "SELECT UserDefined3 FROM DefinedLabels;"
            ReadBK3()
            m_strSQL = "ALTER TABLE DefinedLabels ADD COLUMN UserDefinedDL3 char(20);"
            WriteBK()
            m_strSQL = "UPDATE DefinedLabels SET UserDefinedDL3 = UserDefined3;"
            WriteBK()
            m_strSQL = "ALTER TABLE DefinedLabels DROP COLUMN UserDefined3;"
            WriteBK()
        Catch Ex As Exception
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()

        'User Definable labels
        Try
            ' Same move for label 4.
            m_strSQL = "SELECT UserDefined4 FROM DefinedLabels;"
            ReadBK3()
            m_strSQL = "ALTER TABLE DefinedLabels ADD COLUMN UserDefinedDL4 char(20);"
            WriteBK()
            m_strSQL = "UPDATE DefinedLabels SET UserDefinedDL4 = UserDefined4;"
            WriteBK()
            m_strSQL = "ALTER TABLE DefinedLabels DROP COLUMN UserDefined4;"
            WriteBK()
        Catch Ex As Exception
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()

        'User Definable labels
        Try
            ' Same move for label 5.
            m_strSQL = "SELECT UserDefined5 FROM DefinedLabels;"
            ReadBK3()
            m_strSQL = "ALTER TABLE DefinedLabels ADD COLUMN UserDefinedDL5 char(20);"
            WriteBK()
            m_strSQL = "UPDATE DefinedLabels SET UserDefinedDL5 = UserDefined5;"
            WriteBK()
            m_strSQL = "ALTER TABLE DefinedLabels DROP COLUMN UserDefined5;"
            WriteBK()
        Catch Ex As Exception
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()

        'User Definable labels
        Try
            ' Same move for label 6.
            m_strSQL = "SELECT UserDefined6 FROM DefinedLabels;"
            ReadBK3()
            m_strSQL = "ALTER TABLE DefinedLabels ADD COLUMN UserDefinedDL6 char(20);"
            WriteBK()
            m_strSQL = "UPDATE DefinedLabels SET UserDefinedDL6 = UserDefined6;"
            WriteBK()
            m_strSQL = "ALTER TABLE DefinedLabels DROP COLUMN UserDefined6;"
            WriteBK()
        Catch Ex As Exception
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()

        'User Definable labels
        Try
            ' Same move for label 7.
            m_strSQL = "SELECT UserDefined7 FROM DefinedLabels;"
            ReadBK3()
            m_strSQL = "ALTER TABLE DefinedLabels ADD COLUMN UserDefinedDL7 char(20);"
            WriteBK()
            m_strSQL = "UPDATE DefinedLabels SET UserDefinedDL7 = UserDefined7;"
            WriteBK()
            m_strSQL = "ALTER TABLE DefinedLabels DROP COLUMN UserDefined7;"
            WriteBK()
        Catch Ex As Exception
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()

        'User Definable labels
        Try
            ' Same move for label 8.
            m_strSQL = "SELECT UserDefined8 FROM DefinedLabels;"
            ReadBK3()
            m_strSQL = "ALTER TABLE DefinedLabels ADD COLUMN UserDefinedDL8 char(20);"
            WriteBK()
            m_strSQL = "UPDATE DefinedLabels SET UserDefinedDL8 = UserDefined8;"
            WriteBK()
            m_strSQL = "ALTER TABLE DefinedLabels DROP COLUMN UserDefined8;"
            WriteBK()
        Catch Ex As Exception
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()

        'User Definable labels
        Try
            ' Same move for label 9.
            m_strSQL = "SELECT UserDefined9 FROM DefinedLabels;"
            ReadBK3()
            m_strSQL = "ALTER TABLE DefinedLabels ADD COLUMN UserDefinedDL9 char(20);"
            WriteBK()
            m_strSQL = "UPDATE DefinedLabels SET UserDefinedDL9 = UserDefined9;"
            WriteBK()
            m_strSQL = "ALTER TABLE DefinedLabels DROP COLUMN UserDefined9;"
            WriteBK()
        Catch Ex As Exception
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()

        'User Definable labels
        Try
            ' Same move for label 10.
            m_strSQL = "SELECT UserDefined10 FROM DefinedLabels;"
            ReadBK3()
            m_strSQL = "ALTER TABLE DefinedLabels ADD COLUMN UserDefinedDL10 char(20);"
            WriteBK()
            m_strSQL = "UPDATE DefinedLabels SET UserDefinedDL10 = UserDefined10;"
            WriteBK()
            m_strSQL = "ALTER TABLE DefinedLabels DROP COLUMN UserDefined10;"
            WriteBK()
        Catch Ex As Exception
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()

        'User Definable labels
        Try
            ' Same move for label 11.
            m_strSQL = "SELECT UserDefined11 FROM DefinedLabels;"
            ReadBK3()
            m_strSQL = "ALTER TABLE DefinedLabels ADD COLUMN UserDefinedDL11 char(20);"
            WriteBK()
            m_strSQL = "UPDATE DefinedLabels SET UserDefinedDL11 = UserDefined11;"
            WriteBK()
            m_strSQL = "ALTER TABLE DefinedLabels DROP COLUMN UserDefined11;"
            WriteBK()
        Catch Ex As Exception
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()

        'User Definable labels
        Try
            ' Same move for label 12.
            m_strSQL = "SELECT UserDefined12 FROM DefinedLabels;"
            ReadBK3()
            m_strSQL = "ALTER TABLE DefinedLabels ADD COLUMN UserDefinedDL12 char(20);"
            WriteBK()
            m_strSQL = "UPDATE DefinedLabels SET UserDefinedDL12 = UserDefined12;"
            WriteBK()
            m_strSQL = "ALTER TABLE DefinedLabels DROP COLUMN UserDefined12;"
            WriteBK()
        Catch Ex As Exception
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()

        'User Definable labels
        Try
            ' Same move for label 13.
            m_strSQL = "SELECT UserDefined13 FROM DefinedLabels;"
            ReadBK3()
            m_strSQL = "ALTER TABLE DefinedLabels ADD COLUMN UserDefinedDL13 char(20);"
            WriteBK()
            m_strSQL = "UPDATE DefinedLabels SET UserDefinedDL13 = UserDefined13;"
            WriteBK()
            m_strSQL = "ALTER TABLE DefinedLabels DROP COLUMN UserDefined13;"
            WriteBK()
        Catch Ex As Exception
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()

        'User Definable labels
        Try
            ' Same move for label 14.
            m_strSQL = "SELECT UserDefined14 FROM DefinedLabels;"
            ReadBK3()
            m_strSQL = "ALTER TABLE DefinedLabels ADD COLUMN UserDefinedDL14 char(20);"
            WriteBK()
            m_strSQL = "UPDATE DefinedLabels SET UserDefinedDL14 = UserDefined14;"
            WriteBK()
            m_strSQL = "ALTER TABLE DefinedLabels DROP COLUMN UserDefined14;"
            WriteBK()
        Catch Ex As Exception
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()

        'User Definable labels
        Try
            ' Same move for label 15.
            m_strSQL = "SELECT UserDefined15 FROM DefinedLabels;"
            ReadBK3()
            m_strSQL = "ALTER TABLE DefinedLabels ADD COLUMN UserDefinedDL15 char(20);"
            WriteBK()
            m_strSQL = "UPDATE DefinedLabels SET UserDefinedDL15 = UserDefined15;"
            WriteBK()
            m_strSQL = "ALTER TABLE DefinedLabels DROP COLUMN UserDefined15;"
            WriteBK()
        Catch Ex As Exception
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()

        'User Definable labels
        Try
            ' Same move for label 16.
            m_strSQL = "SELECT UserDefined16 FROM DefinedLabels;"
            ReadBK3()
            m_strSQL = "ALTER TABLE DefinedLabels ADD COLUMN UserDefinedDL16 char(20);"
            WriteBK()
            m_strSQL = "UPDATE DefinedLabels SET UserDefinedDL16 = UserDefined16;"
            WriteBK()
            m_strSQL = "ALTER TABLE DefinedLabels DROP COLUMN UserDefined16;"
            WriteBK()
        Catch Ex As Exception
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()

        'User Definable labels
        Try
            ' Same move for label 17.
            m_strSQL = "SELECT UserDefined17 FROM DefinedLabels;"
            ReadBK3()
            m_strSQL = "ALTER TABLE DefinedLabels ADD COLUMN UserDefinedDL17 char(20);"
            WriteBK()
            m_strSQL = "UPDATE DefinedLabels SET UserDefinedDL17 = UserDefined17;"
            WriteBK()
            m_strSQL = "ALTER TABLE DefinedLabels DROP COLUMN UserDefined17;"
            WriteBK()
        Catch Ex As Exception
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()

        'User Definable labels
        Try
            ' Same move for label 18.
            m_strSQL = "SELECT UserDefined18 FROM DefinedLabels;"
            ReadBK3()
            m_strSQL = "ALTER TABLE DefinedLabels ADD COLUMN UserDefinedDL18 char(20);"
            WriteBK()
            m_strSQL = "UPDATE DefinedLabels SET UserDefinedDL18 = UserDefined18;"
            WriteBK()
            m_strSQL = "ALTER TABLE DefinedLabels DROP COLUMN UserDefined18;"
            WriteBK()
        Catch Ex As Exception
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()

        'User Definable labels
        Try
            ' Same move for label 19.
            m_strSQL = "SELECT UserDefined19 FROM DefinedLabels;"
            ReadBK3()
            m_strSQL = "ALTER TABLE DefinedLabels ADD COLUMN UserDefinedDL19 char(20);"
            WriteBK()
            m_strSQL = "UPDATE DefinedLabels SET UserDefinedDL19 = UserDefined19;"
            WriteBK()
            m_strSQL = "ALTER TABLE DefinedLabels DROP COLUMN UserDefined19;"
            WriteBK()
        Catch Ex As Exception
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()

        'User Definable labels
        Try
            ' Same move for label 20.
            m_strSQL = "SELECT UserDefined20 FROM DefinedLabels;"
            ReadBK3()
            m_strSQL = "ALTER TABLE DefinedLabels ADD COLUMN UserDefinedDL20 char(20);"
            WriteBK()
            m_strSQL = "UPDATE DefinedLabels SET UserDefinedDL20 = UserDefined20;"
            WriteBK()
            m_strSQL = "ALTER TABLE DefinedLabels DROP COLUMN UserDefined20;"
            WriteBK()
        Catch Ex As Exception
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()

        'User Definable labels
        Try
            ' Same move for label 21.
            m_strSQL = "SELECT UserDefined21 FROM DefinedLabels;"
            ReadBK3()
            m_strSQL = "ALTER TABLE DefinedLabels ADD COLUMN UserDefinedDL21 char(20);"
            WriteBK()
            m_strSQL = "UPDATE DefinedLabels SET UserDefinedDL21 = UserDefined21;"
            WriteBK()
            m_strSQL = "ALTER TABLE DefinedLabels DROP COLUMN UserDefined21;"
            WriteBK()
        Catch Ex As Exception
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()

        'User Definable labels
        Try
            ' Same move for label 22.
            m_strSQL = "SELECT UserDefined22 FROM DefinedLabels;"
            ReadBK3()
            m_strSQL = "ALTER TABLE DefinedLabels ADD COLUMN UserDefinedDL22 char(20);"
            WriteBK()
            m_strSQL = "UPDATE DefinedLabels SET UserDefinedDL22 = UserDefined22;"
            WriteBK()
            m_strSQL = "ALTER TABLE DefinedLabels DROP COLUMN UserDefined22;"
            WriteBK()
        Catch Ex As Exception
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()

        'User Definable labels
        Try
            ' Same move for label 23.
            m_strSQL = "SELECT UserDefined23 FROM DefinedLabels;"
            ReadBK3()
            m_strSQL = "ALTER TABLE DefinedLabels ADD COLUMN UserDefinedDL23 char(20);"
            WriteBK()
            m_strSQL = "UPDATE DefinedLabels SET UserDefinedDL23 = UserDefined23;"
            WriteBK()
            m_strSQL = "ALTER TABLE DefinedLabels DROP COLUMN UserDefined23;"
            WriteBK()
        Catch Ex As Exception
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()

        'User Definable labels
        Try
            ' Same move for label 24.
            m_strSQL = "SELECT UserDefined24 FROM DefinedLabels;"
            ReadBK3()
            m_strSQL = "ALTER TABLE DefinedLabels ADD COLUMN UserDefinedDL24 char(20);"
            WriteBK()
            m_strSQL = "UPDATE DefinedLabels SET UserDefinedDL24 = UserDefined24;"
            WriteBK()
            m_strSQL = "ALTER TABLE DefinedLabels DROP COLUMN UserDefined24;"
            WriteBK()
        Catch Ex As Exception
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()

        'User Definable labels
        Try
            ' Same move for label 25.
            m_strSQL = "SELECT UserDefined25 FROM DefinedLabels;"
            ReadBK3()
            m_strSQL = "ALTER TABLE DefinedLabels ADD COLUMN UserDefinedDL25 char(20);"
            WriteBK()
            m_strSQL = "UPDATE DefinedLabels SET UserDefinedDL25 = UserDefined25;"
            WriteBK()
            m_strSQL = "ALTER TABLE DefinedLabels DROP COLUMN UserDefined25;"
            WriteBK()
        Catch Ex As Exception
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()

        'User Definable labels
        Try
            ' Same move for label 26.
            m_strSQL = "SELECT UserDefined26 FROM DefinedLabels;"
            ReadBK3()
            m_strSQL = "ALTER TABLE DefinedLabels ADD COLUMN UserDefinedDL26 char(20);"
            WriteBK()
            m_strSQL = "UPDATE DefinedLabels SET UserDefinedDL26 = UserDefined26;"
            WriteBK()
            m_strSQL = "ALTER TABLE DefinedLabels DROP COLUMN UserDefined26;"
            WriteBK()
        Catch Ex As Exception
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()

        'User Definable labels
        Try
            ' Same move for label 27.
            m_strSQL = "SELECT UserDefined27 FROM DefinedLabels;"
            ReadBK3()
            m_strSQL = "ALTER TABLE DefinedLabels ADD COLUMN UserDefinedDL27 char(20);"
            WriteBK()
            m_strSQL = "UPDATE DefinedLabels SET UserDefinedDL27 = UserDefined27"
            WriteBK()
            m_strSQL = "ALTER TABLE DefinedLabels DROP COLUMN UserDefined27;"
            WriteBK()
        Catch Ex As Exception
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()

        'User Definable labels
        Try
            ' Same move for label 28.
            m_strSQL = "SELECT UserDefined28 FROM DefinedLabels;"
            ReadBK3()
            m_strSQL = "ALTER TABLE DefinedLabels ADD COLUMN UserDefinedDL28 char(20);"
            WriteBK()
            m_strSQL = "UPDATE DefinedLabels SET UserDefinedDL28 = UserDefined28;"
            WriteBK()
            m_strSQL = "ALTER TABLE DefinedLabels DROP COLUMN UserDefined28;"
            WriteBK()
        Catch Ex As Exception
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()

        'User Definable labels
        Try
            ' Same move for label 29.
            m_strSQL = "SELECT UserDefined29 FROM DefinedLabels;"
            ReadBK3()
            m_strSQL = "ALTER TABLE DefinedLabels ADD COLUMN UserDefinedDL29 char(20);"
            WriteBK()
            m_strSQL = "UPDATE DefinedLabels SET UserDefinedDL29 = UserDefined29;"
            WriteBK()
            m_strSQL = "ALTER TABLE DefinedLabels DROP COLUMN UserDefined29;"
            WriteBK()
        Catch Ex As Exception
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()

        'User Definable labels
        Try
            ' Same move for label 30, the last label column handled here.
            m_strSQL = "SELECT UserDefined30 FROM DefinedLabels;"
            ReadBK3()
            ' When all thirty label steps have completed, DefinedLabels holds UserDefinedDL1 to
            ' UserDefinedDL30 in place of the old names.
            m_strSQL = "ALTER TABLE DefinedLabels ADD COLUMN UserDefinedDL30 char(20);"
            WriteBK()
            m_strSQL = "UPDATE DefinedLabels SET UserDefinedDL30 = UserDefined30;"
            WriteBK()
            m_strSQL = "ALTER TABLE DefinedLabels DROP COLUMN UserDefined30;"
            WriteBK()
        Catch Ex As Exception
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()

        'SubPrime change 7/19/2011
        Try
            ' Both tables are widened before the marker is added. If the second ALTER throws, the
            ' first stays widened, no marker is written, and both ALTERs run again on the next
            ' call.
            m_strSQL = "SELECT SubPrime20110719 FROM DBChanges;"
            ' ReadBK3 clears and fills m_recSelectBK3 just as the inline probes do. This probe's
            ' rows replace those of the last label step.
            ReadBK3()
        Catch Ex As Exception
            ' SubPrime and SubPrime2 both get DebtorIdNumber at the Char(25) width used for
            ' Debtors.IdNumber.
            m_strSQL = "ALTER TABLE SubPrime ALTER COLUMN DebtorIdNumber Char(25);"
            WriteBK()
            m_strSQL = "ALTER TABLE SubPrime2 ALTER COLUMN DebtorIdNumber Char(25);"
            WriteBK()
            ' Char(1) here and char(1) in the other markers are the same type. SQL keywords are
            ' not case-sensitive.
            m_strSQL = "ALTER TABLE DBChanges ADD COLUMN SubPrime20110719 Char(1);"
            WriteBK()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()

        'Garnishees Debtor IDs change 8/1/2011
        Try
            ' The DebtorID1 column itself serves as this step's marker. Once it has been added,
            ' the SELECT succeeds and nothing in the Catch runs again. Because the four ADD COLUMN
            ' statements come first, an exception later in the Catch still leaves DebtorID1 in
            ' place, and the linking is not repeated.
            m_strSQL = "SELECT DebtorID1 FROM Garnishments;"
            ' Unlike the DBChanges probes, this reads a data table. The DebtorID1 value of every
            ' Garnishments row is fetched on each call only to confirm that the column exists.
            ReadBK3()
        Catch Ex As Exception
            ' All four ID columns are added before any row is read, because the updates below
            ' write to any of them.
            m_strSQL = "ALTER TABLE Garnishments ADD COLUMN DebtorID1 Char(25);"
            ' If Garnishments does not exist, this first ADD throws out of the Catch and the Sub
            ' ends. The probe above then keeps failing on every call.
            WriteBK()
            m_strSQL = "ALTER TABLE Garnishments ADD COLUMN DebtorID2 Char(25);"
            ' If this ADD or either of the next two throws, DebtorID1 already exists. The probe
            ' then succeeds on the next call, and the remaining columns and the linking are not
            ' tried again.
            WriteBK()
            m_strSQL = "ALTER TABLE Garnishments ADD COLUMN DebtorID3 Char(25);"
            WriteBK()
            m_strSQL = "ALTER TABLE Garnishments ADD COLUMN DebtorID4 Char(25);"
            WriteBK()
            ' Clears the flag on every debtor before relinking. After this step, only debtors
            ' found through a garnishment can have it set to TRUE.
            m_strSQL = "UPDATE Debtors SET Active_Execution = FALSE;"
            ' If the Sub stops after this reset, DebtorID1 already exists, so the step does not
            ' run again. The reset is not undone, and any TRUE flags the loop had not yet written
            ' are never set by this step.
            WriteBK()
            ' Every garnishment is read, not only active ones. Inactive garnishments still link
            ' their debtors but leave the flag as it is.
            m_strSQL = "SELECT DebtorSSN1, DebtorSSN2, DebtorSSN3, DebtorSSN4,"
            m_strSQL = m_strSQL & " ActiveGarnishment FROM Garnishments;"
            ' This refill replaces the DebtorID1 probe rows with the garnishment rows that the
            ' loop walks.
            ReadBK3()
            ' With no garnishments, the columns stay added and empty, and every debtor keeps the
            ' FALSE set above.
            If m_recSelectBK3.Rows.Count > 0 Then
                ' The loop reads only m_recSelectBK3 and writes through WriteBK, which does not
                ' touch m_recSelectBK3. The rows being walked therefore stay the same for the
                ' whole loop.
                With m_recSelectBK3
                    ' The counter is an Integer, as in the garnishee loop above.
                    For shoCount = 0 To .Rows.Count - 1
                        ' strArray(0) is unused. Slots 1 to 4 line up with shoCount2 and with the
                        ' column suffixes DebtorID1 to DebtorID4.
                        strArray(1) = Trim(m_recSelectBK3.Rows(shoCount).Item("DebtorSSN1").ToString)
                        strArray(2) = Trim(m_recSelectBK3.Rows(shoCount).Item("DebtorSSN2").ToString)
                        strArray(3) = Trim(m_recSelectBK3.Rows(shoCount).Item("DebtorSSN3").ToString)
                        strArray(4) = Trim(m_recSelectBK3.Rows(shoCount).Item("DebtorSSN4").ToString)
                        ' ToString on a null field gives an empty string, so a missing value is
                        ' read as blank.
                        strSubPrimeT = Trim(m_recSelectBK3.Rows(shoCount).Item("ActiveGarnishment").ToString)
                        ' The flag is written into the SQL unquoted, so it is reduced to exactly
                        ' TRUE or FALSE first. Anything other than true in any letter case,
                        ' including blank, becomes FALSE.
                        If UCase(strSubPrimeT) = "TRUE" Then
                            strSubPrimeT = "TRUE"
                        Else
                            strSubPrimeT = "FALSE"
                        End If
                        ' Worked example: a row with DebtorSSN1 = p and DebtorSSN3 = q, both found
                        ' in Debtors, runs two lookups and eight Garnishments updates. When the
                        ' row is active, it also runs two Debtors flag updates.
                        For shoCount2 = 1 To 4
                            ' Skips blank slots, because an empty string is not greater than "".
                            If strArray(shoCount2) > "" Then
                                ' Each nonblank slot costs one lookup, even when the same value
                                ' appeared in an earlier row.
                                m_strSQL = "SELECT IdNumber FROM Debtors"
                                ' Looks up the debtor whose D_SSN equals this slot's value, with
                                ' quotes doubled for the literal.
                                m_strSQL = m_strSQL & " WHERE D_SSN = '" & Replace(strArray(shoCount2), "'", "''") & "';"
                                If m_Connection1.State = ConnectionState.Closed Or _
                                        m_Connection1.State = ConnectionState.Broken Then GetConnection1()
                                ' m_daDataAdapter and m_recSelect are the same fields that
                                ' ShowCompanySlots uses for the licence-server query. Here they
                                ' are pointed at m_Connection1 instead.
                                m_daDataAdapter = New OleDbDataAdapter(m_strSQL, _
                                        m_Connection1)
                                ' Inner lookups use m_recSelect, so the outer rows in
                                ' m_recSelectBK3 are still there for the next pass.
                                m_recSelect.Clear()
                                m_daDataAdapter.Fill(m_recSelect)
                                ' With no matching debtor, this slot's DebtorID column stays empty
                                ' and no flag is set for it.
                                If m_recSelect.Rows.Count > 0 Then
                                    ' When several debtors match, only the first row returned is
                                    ' used.
                                    strDebtorId1 = Trim(m_recSelect.Rows(0).Item("IdNumber").ToString)
                                    ' The four updates are not limited to the current garnishment
                                    ' row. Each one sets its DebtorID column on every Garnishments
                                    ' row whose matching DebtorSSN column holds this value.
                                    m_strSQL = "UPDATE Garnishments SET"
                                    ' The column suffix matches the DebtorSSN column that holds
                                    ' this number, so a match in DebtorSSN3 writes DebtorID3.
                                    m_strSQL = m_strSQL & " DebtorID1"
                                    m_strSQL = m_strSQL & " = '" & Replace(strDebtorId1, "'", "''") & "'"
                                    m_strSQL = m_strSQL & " WHERE DebtorSSN1 = '" & Replace(strArray(shoCount2), "'", "''") & "';"
                                    WriteBK()
                                    m_strSQL = "UPDATE Garnishments SET"
                                    m_strSQL = m_strSQL & " DebtorID2"
                                    m_strSQL = m_strSQL & " = '" & Replace(strDebtorId1, "'", "''") & "'"
                                    ' Worked example: with slot value p found as IdNumber k, this
                                    ' statement reads UPDATE Garnishments SET DebtorID2 = 'k'
                                    ' WHERE DebtorSSN2 = 'p'; and it changes only rows whose
                                    ' second slot holds p.
                                    m_strSQL = m_strSQL & " WHERE DebtorSSN2 = '" & Replace(strArray(shoCount2), "'", "''") & "';"
                                    WriteBK()
                                    m_strSQL = "UPDATE Garnishments SET"
                                    m_strSQL = m_strSQL & " DebtorID3"
                                    m_strSQL = m_strSQL & " = '" & Replace(strDebtorId1, "'", "''") & "'"
                                    m_strSQL = m_strSQL & " WHERE DebtorSSN3 = '" & Replace(strArray(shoCount2), "'", "''") & "';"
                                    WriteBK()
                                    m_strSQL = "UPDATE Garnishments SET"
                                    m_strSQL = m_strSQL & " DebtorID4"
                                    m_strSQL = m_strSQL & " = '" & Replace(strDebtorId1, "'", "''") & "'"
                                    m_strSQL = m_strSQL & " WHERE DebtorSSN4 = '" & Replace(strArray(shoCount2), "'", "''") & "';"
                                    ' A later garnishment row that carries the same value repeats
                                    ' the lookup and writes the same ID again.
                                    WriteBK()
                                    ' Only an active garnishment sets the flag, so a debtor named
                                    ' on any active garnishment stays TRUE after the reset above.
                                    If strSubPrimeT = "TRUE" Then
                                        ' Inside this branch strSubPrimeT is always TRUE, so the
                                        ' statement always reads SET Active_Execution =TRUE for
                                        ' the debtor found.
                                        m_strSQL = "UPDATE Debtors SET Active_Execution ="
                                        ' This is the bare TRUE or FALSE prepared above, placed
                                        ' without quotes.
                                        m_strSQL = m_strSQL & strSubPrimeT
                                        ' The debtor is matched by the IdNumber that the lookup
                                        ' returned. If several Debtors rows share that IdNumber,
                                        ' all of them are flagged.
                                        m_strSQL = m_strSQL & " WHERE IdNumber = '" & Replace(strDebtorId1, "'", "''") & "';"
                                        WriteBK()
                                    End If
                                End If
                            End If
                        Next    'shoCount2
                    Next    'shoCount
                End With    'm_recSelectBK3
            End If
        End Try
        ' This is the Sub's last progress tick. The counter is left where it stands for
        ' UpdateBKData4, which cmdOk_Click calls next.
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()

    End Sub

End Class
