' Upgrades an existing database schema in place through a long, fixed sequence of independent
' steps, each followed by the same progress-bar advance and a DoEvents call. Many steps probe
' DBChanges for a marker column; when that SELECT raises, the Catch applies the change, usually
' widening an ID column to Char(25), and then adds the marker so later runs skip it. The
' DefinedFields and DefinedLabels steps instead probe for the old column and, while it still
' exists, add a renamed copy, move the data and drop the original. Every step shares m_strSQL,
' m_Connection, m_command and the result tables, and hands its SQL to ReadMain3 and WriteMain
' through m_strSQL. Steps run strictly in order, and an exception raised inside a Catch, such as a
' failing ALTER, leaves the method and skips every later step.
Partial Public Class frmRPLogin
    Inherits System.Windows.Forms.Form

    Private Sub UpdateMainData3()
        '---------------------------------------------------------------------------------------
        ' Procedure   : UpdateMainData3
        ' Created     : 07/14/2011
        ' Purpose     : Updates the table in the database with changed made by the utility
        '               to verify changes made to the file structure.
        '---------------------------------------------------------------------------------------
        '
        ' Update Courts_Sheriffs IdNumber from 15 to 25 chars  *********************************
        '
        Try
            ' Only whether this DBChanges column exists matters; the rows Fill returns are never
            ' looked at afterwards. A successful Fill means the step has already run and the Catch
            ' is skipped. An exception from Fill sends control to the Catch, which applies the
            ' change.
            m_strSQL = "SELECT UpdateCourtsID20110630 FROM DBChanges;"
            ' Reopens the shared m_Connection when it reports Closed or Broken; an Open connection
            ' is left as it is. The same two-state guard comes before every inline database call
            ' in this method, so each call can go ahead even if the previous statement left the
            ' connection unusable.
            If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                GetConnection()
            End If
            ' A new adapter is created for each probe and overwrites m_daDataAdapterMain3; it
            ' serves only the single Fill below.
            m_daDataAdapterMain3 = New OleDb.OleDbDataAdapter(m_strSQL, m_Connection)
            ' m_recSelectMain3 is shared by every probe and is read again after ReadMain3 near the
            ' end of the method, so it is cleared first to keep rows from an earlier query out of
            ' this result.
            m_recSelectMain3.Clear()
            ' Catch ex As Exception catches everything, not only the missing-column case, so a
            ' lost connection or a missing DBChanges table also leads into the ALTER statements
            ' below.
            m_daDataAdapterMain3.Fill(m_recSelectMain3)
        Catch ex As Exception
            ' Widens Courts_Sheriffs.IdNumber to a fixed Char(25). This runs before the marker is
            ' added, so if the ALTER raises, no marker is written and the step is attempted again
            ' on the next run. The exception also propagates out of the method and skips every
            ' later step.
            m_strSQL = "ALTER TABLE Courts_Sheriffs" & _
                   " ALTER COLUMN IdNumber Char(25);"
            If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                GetConnection()
            End If
            ' m_command is never given a connection or transaction in this method; only its
            ' CommandText changes before each ExecuteNonQuery, so the code depends on it already
            ' being bound to m_Connection.
            m_command.CommandText = m_strSQL
            m_command.ExecuteNonQuery()
            ' Adds the one-character marker column to DBChanges. It holds no data this method
            ' reads; its presence alone makes the probe SELECT succeed on later runs, which keeps
            ' the widening from running twice.
            m_strSQL = "ALTER TABLE DBChanges" & _
                   " ADD COLUMN UpdateCourtsID20110630 char(1);"
            If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_command.CommandText = m_strSQL
            m_command.ExecuteNonQuery()
        End Try
        'update status bar
        m_shoStatusBar += 1
        ' Advances the shared step counter and wraps it back to 0 once it passes m_shoBarMax, so
        ' the value always lies from 0 through m_shoBarMax. Example: with m_shoBarMax at 90 and
        ' the counter at 90, the increment gives 91, which is greater than 90, so the counter
        ' resets to 0.
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        ' Assigned only after the wrap check, so this method never hands ProgressBar1 a value
        ' above m_shoBarMax.
        Me.ProgressBar1.Value = m_shoStatusBar
        ' Refresh invalidates the bar and repaints it at once, because this long method would
        ' otherwise keep normal painting waiting until it returns.
        Me.ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor()
        ' DoEvents pumps pending window messages so the form repaints and stays responsive between
        ' steps; any event handler it dispatches runs in the middle of this method, before the
        ' next step starts.
        Application.DoEvents()

        '
        ' Update DebtorIndex IdNumber from 15 to 25 chars  *********************************
        '
        Try
            ' Follows the same probe-then-alter pattern as the Courts_Sheriffs step but is keyed
            ' on its own DBChanges marker, so each table's widening is recorded, and retried after
            ' a failure, independently of the others.
            m_strSQL = "SELECT UpdateDebtorIndexID20110630 FROM DBChanges;"
            If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_daDataAdapterMain3 = New OleDb.OleDbDataAdapter(m_strSQL, m_Connection)
            m_recSelectMain3.Clear()
            m_daDataAdapterMain3.Fill(m_recSelectMain3)
        Catch ex As Exception
            ' Widens DebtorIndex.IdNumber to Char(25). If DebtorIndex cannot be altered,
            ' ExecuteNonQuery raises, no marker is added and the rest of UpdateMainData3 is
            ' skipped for this run.
            m_strSQL = "ALTER TABLE DebtorIndex" & _
                   " ALTER COLUMN IdNumber Char(25);"
            If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_command.CommandText = m_strSQL
            m_command.ExecuteNonQuery()
            ' Written only after the ALTER above has returned, so on this path a DebtorIndex
            ' marker in DBChanges always follows a completed widening.
            m_strSQL = "ALTER TABLE DBChanges" & _
                   " ADD COLUMN UpdateDebtorIndexID20110630 char(1);"
            If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_command.CommandText = m_strSQL
            m_command.ExecuteNonQuery()
        End Try
        'update status bar
        m_shoStatusBar += 1
        ' The counter keeps counting across every step of the method and never resets between
        ' steps except on wrap. If it entered at 0 with m_shoBarMax at 1, the first step left it
        ' at 1, and this step's 2 wraps it back to 0.
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        Me.ProgressBar1.Value = m_shoStatusBar
        Me.ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor()
        Application.DoEvents()

        '
        ' Update DebtorLetters IdNumber from 15 to 25 chars  *********************************
        '
        Try
            ' Probe for the DebtorLetters step. As with every marker probe, the SELECT result is
            ' discarded, and only success or failure decides what happens.
            m_strSQL = "SELECT UpdateDebtorLettersID20110630 FROM DBChanges;"
            If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_daDataAdapterMain3 = New OleDb.OleDbDataAdapter(m_strSQL, m_Connection)
            m_recSelectMain3.Clear()
            m_daDataAdapterMain3.Fill(m_recSelectMain3)
        Catch ex As Exception
            ' Gives DebtorLetters.IdNumber the same 25-character width as the other IdNumber
            ' columns in this method, so one ID value fits in each table.
            m_strSQL = "ALTER TABLE DebtorLetters" & _
                   " ALTER COLUMN IdNumber Char(25);"
            If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_command.CommandText = m_strSQL
            m_command.ExecuteNonQuery()
            ' Records completion of the DebtorLetters widening only; every other table keeps its
            ' own marker.
            m_strSQL = "ALTER TABLE DBChanges" & _
                   " ADD COLUMN UpdateDebtorLettersID20110630 char(1);"
            If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_command.CommandText = m_strSQL
            m_command.ExecuteNonQuery()
        End Try
        'update status bar
        m_shoStatusBar += 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        ' After a wrap this sets the bar back to 0, so on a long run the bar visibly empties and
        ' refills rather than stopping at full.
        Me.ProgressBar1.Value = m_shoStatusBar
        Me.ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor()
        Application.DoEvents()

        '
        ' Update Debtors IdNumber from 15 to 25 chars  *********************************
        '
        Try
            ' Probe for the Debtors step. The final step of this method reads Debtors.IdNumber and
            ' copies it into Garnishments.DebtorID1 through DebtorID4, which are also created as
            ' Char(25).
            m_strSQL = "SELECT UpdateDebtorsID20110630 FROM DBChanges;"
            If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_daDataAdapterMain3 = New OleDb.OleDbDataAdapter(m_strSQL, m_Connection)
            m_recSelectMain3.Clear()
            m_daDataAdapterMain3.Fill(m_recSelectMain3)
        Catch ex As Exception
            ' Widens Debtors.IdNumber. Because this runs before the final Garnishments step, the
            ' IDs that step copies come from the widened column.
            m_strSQL = "ALTER TABLE Debtors" & _
                   " ALTER COLUMN IdNumber Char(25);"
            If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_command.CommandText = m_strSQL
            m_command.ExecuteNonQuery()
            ' Marks the Debtors widening as done.
            m_strSQL = "ALTER TABLE DBChanges" & _
                   " ADD COLUMN UpdateDebtorsID20110630 char(1);"
            If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_command.CommandText = m_strSQL
            m_command.ExecuteNonQuery()
        End Try
        'update status bar
        m_shoStatusBar += 1
        ' Each step advances the counter by exactly one, whether it changed the database or was
        ' skipped, so the bar shows steps visited rather than changes made.
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        Me.ProgressBar1.Value = m_shoStatusBar
        Me.ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor()
        Application.DoEvents()

        '
        ' Update Garnishees IdNumber from 15 to 25 chars  *********************************
        '
        Try
            ' Probe for widening Garnishees.IdNumber.
            m_strSQL = "SELECT UpdateGarnisheesID20110630 FROM DBChanges;"
            If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_daDataAdapterMain3 = New OleDb.OleDbDataAdapter(m_strSQL, m_Connection)
            m_recSelectMain3.Clear()
            m_daDataAdapterMain3.Fill(m_recSelectMain3)
        Catch ex As Exception
            ' Widens Garnishees.IdNumber before the Garnishee step further down, which reads that
            ' column and copies it into Garnishments.GarnisheeIdNumber.
            m_strSQL = "ALTER TABLE Garnishees" & _
                   " ALTER COLUMN IdNumber Char(25);"
            If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_command.CommandText = m_strSQL
            m_command.ExecuteNonQuery()
            ' The later Garnishee data copy uses a separate marker, so either step can still be
            ' pending while the other is done.
            m_strSQL = "ALTER TABLE DBChanges" & _
                   " ADD COLUMN UpdateGarnisheesID20110630 char(1);"
            If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_command.CommandText = m_strSQL
            m_command.ExecuteNonQuery()
        End Try
        'update status bar
        m_shoStatusBar += 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        Me.ProgressBar1.Value = m_shoStatusBar
        Me.ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor()
        Application.DoEvents()

        '
        ' Update HistoryC IdNumber from 15 to 25 chars  *********************************
        '
        Try
            ' HistoryC is altered twice in this method: this step widens IdNumber, and a later
            ' step widens NotesID under a different marker.
            m_strSQL = "SELECT UpdateHistoryCID20110630 FROM DBChanges;"
            If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_daDataAdapterMain3 = New OleDb.OleDbDataAdapter(m_strSQL, m_Connection)
            m_recSelectMain3.Clear()
            m_daDataAdapterMain3.Fill(m_recSelectMain3)
        Catch ex As Exception
            ' Widens HistoryC.IdNumber only; NotesID is handled by its own step further down.
            m_strSQL = "ALTER TABLE HistoryC" & _
                   " ALTER COLUMN IdNumber Char(25);"
            If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_command.CommandText = m_strSQL
            m_command.ExecuteNonQuery()
            m_strSQL = "ALTER TABLE DBChanges" & _
                   " ADD COLUMN UpdateHistoryCID20110630 char(1);"
            If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_command.CommandText = m_strSQL
            m_command.ExecuteNonQuery()
        End Try
        'update status bar
        m_shoStatusBar += 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        Me.ProgressBar1.Value = m_shoStatusBar
        Me.ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor()
        Application.DoEvents()

        '
        ' Update HistoryD IdNumber from 15 to 25 chars  *********************************
        '
        Try
            ' Like HistoryC, HistoryD has IdNumber and NotesID widened in separate steps with
            ' separate markers.
            m_strSQL = "SELECT UpdateHistoryDID20110630 FROM DBChanges;"
            If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_daDataAdapterMain3 = New OleDb.OleDbDataAdapter(m_strSQL, m_Connection)
            m_recSelectMain3.Clear()
            m_daDataAdapterMain3.Fill(m_recSelectMain3)
        Catch ex As Exception
            ' Widens HistoryD.IdNumber to Char(25); an error here ends the method before the
            ' HistoryD marker is written.
            m_strSQL = "ALTER TABLE HistoryD" & _
                   " ALTER COLUMN IdNumber Char(25);"
            If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_command.CommandText = m_strSQL
            m_command.ExecuteNonQuery()
            m_strSQL = "ALTER TABLE DBChanges" & _
                   " ADD COLUMN UpdateHistoryDID20110630 char(1);"
            If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_command.CommandText = m_strSQL
            m_command.ExecuteNonQuery()
        End Try
        'update status bar
        m_shoStatusBar += 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        Me.ProgressBar1.Value = m_shoStatusBar
        Me.ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor()
        Application.DoEvents()

        '
        ' Update LetterTable IdNumber from 15 to 25 chars  *********************************
        '
        Try
            ' Probe for the LetterTable step.
            m_strSQL = "SELECT UpdateLetterTableID20110630 FROM DBChanges;"
            If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_daDataAdapterMain3 = New OleDb.OleDbDataAdapter(m_strSQL, m_Connection)
            m_recSelectMain3.Clear()
            m_daDataAdapterMain3.Fill(m_recSelectMain3)
        Catch ex As Exception
            ' Widens LetterTable.IdNumber to the common 25-character width.
            m_strSQL = "ALTER TABLE LetterTable" & _
                   " ALTER COLUMN IdNumber Char(25);"
            If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_command.CommandText = m_strSQL
            m_command.ExecuteNonQuery()
            m_strSQL = "ALTER TABLE DBChanges" & _
                   " ADD COLUMN UpdateLetterTableID20110630 char(1);"
            If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_command.CommandText = m_strSQL
            m_command.ExecuteNonQuery()
        End Try
        'update status bar
        m_shoStatusBar += 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        ' The bar value is set from the shared counter, not from a step index, so removing or
        ' adding a step shifts every later bar position by one.
        Me.ProgressBar1.Value = m_shoStatusBar
        Me.ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor()
        Application.DoEvents()

        '
        ' Update LoanMod IdNumber from 15 to 25 chars  *********************************
        '
        Try
            ' Probe for the LoanMod step.
            m_strSQL = "SELECT UpdateLoanModID20110630 FROM DBChanges;"
            If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_daDataAdapterMain3 = New OleDb.OleDbDataAdapter(m_strSQL, m_Connection)
            m_recSelectMain3.Clear()
            m_daDataAdapterMain3.Fill(m_recSelectMain3)
        Catch ex As Exception
            ' Widens LoanMod.IdNumber. RPSyncLoanMod and RPSyncDeleteLoanMod get the same widening
            ' further down, each under its own marker.
            m_strSQL = "ALTER TABLE LoanMod" & _
                   " ALTER COLUMN IdNumber Char(25);"
            If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_command.CommandText = m_strSQL
            m_command.ExecuteNonQuery()
            m_strSQL = "ALTER TABLE DBChanges" & _
                   " ADD COLUMN UpdateLoanModID20110630 char(1);"
            If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_command.CommandText = m_strSQL
            m_command.ExecuteNonQuery()
        End Try
        'update status bar
        m_shoStatusBar += 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        Me.ProgressBar1.Value = m_shoStatusBar
        Me.ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor()
        Application.DoEvents()

        '
        ' Update MainMenu IdNumber from 15 to 25 chars  *********************************
        '
        Try
            ' Probe for the MainMenu step.
            m_strSQL = "SELECT UpdateMainMenuID20110630 FROM DBChanges;"
            If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_daDataAdapterMain3 = New OleDb.OleDbDataAdapter(m_strSQL, m_Connection)
            m_recSelectMain3.Clear()
            m_daDataAdapterMain3.Fill(m_recSelectMain3)
        Catch ex As Exception
            ' Widens MainMenu.IdNumber to Char(25).
            m_strSQL = "ALTER TABLE MainMenu" & _
                   " ALTER COLUMN IdNumber Char(25);"
            If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_command.CommandText = m_strSQL
            m_command.ExecuteNonQuery()
            m_strSQL = "ALTER TABLE DBChanges" & _
                   " ADD COLUMN UpdateMainMenuID20110630 char(1);"
            If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_command.CommandText = m_strSQL
            m_command.ExecuteNonQuery()
        End Try
        'update status bar
        m_shoStatusBar += 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        Me.ProgressBar1.Value = m_shoStatusBar
        Me.ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor()
        Application.DoEvents()

        '
        ' Update MonthlyDetail IdNumber from 15 to 25 chars  ***************************
        '
        Try
            ' The marker for this step is named after MonthlyDetail, while the ALTER below targets
            ' MonthlyDetailTable; the probe and the marker only need to agree with each other
            ' inside this block.
            m_strSQL = "SELECT UpdateMonthlyDetailID20110630 FROM DBChanges;"
            If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_daDataAdapterMain3 = New OleDb.OleDbDataAdapter(m_strSQL, m_Connection)
            m_recSelectMain3.Clear()
            m_daDataAdapterMain3.Fill(m_recSelectMain3)
        Catch ex As Exception
            ' Alters MonthlyDetailTable, the table named in this step's ALTER.
            m_strSQL = "ALTER TABLE MonthlyDetailTable" & _
                   " ALTER COLUMN IdNumber Char(25);"
            If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_command.CommandText = m_strSQL
            m_command.ExecuteNonQuery()
            m_strSQL = "ALTER TABLE DBChanges" & _
                   " ADD COLUMN UpdateMonthlyDetailID20110630 char(1);"
            If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_command.CommandText = m_strSQL
            m_command.ExecuteNonQuery()
        End Try
        'update status bar
        m_shoStatusBar += 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        ' As in every step, the counter advance and DoEvents run after the Try block whichever way
        ' it ended, so they run for both skipped and applied changes.
        Me.ProgressBar1.Value = m_shoStatusBar
        Me.ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor()
        Application.DoEvents()

        '
        ' Update OtherAddresses IdNumber from 15 to 25 chars  **************************
        '
        Try
            ' Probe for the OtherAddresses step.
            m_strSQL = "SELECT UpdateOtherAddressesID20110630 FROM DBChanges;"
            If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_daDataAdapterMain3 = New OleDb.OleDbDataAdapter(m_strSQL, m_Connection)
            m_recSelectMain3.Clear()
            m_daDataAdapterMain3.Fill(m_recSelectMain3)
        Catch ex As Exception
            ' Widens OtherAddresses.IdNumber to Char(25).
            m_strSQL = "ALTER TABLE OtherAddresses" & _
                   " ALTER COLUMN IdNumber Char(25);"
            If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_command.CommandText = m_strSQL
            m_command.ExecuteNonQuery()
            m_strSQL = "ALTER TABLE DBChanges" & _
                   " ADD COLUMN UpdateOtherAddressesID20110630 char(1);"
            If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_command.CommandText = m_strSQL
            m_command.ExecuteNonQuery()
        End Try
        'update status bar
        m_shoStatusBar += 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        Me.ProgressBar1.Value = m_shoStatusBar
        Me.ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor()
        Application.DoEvents()

        '
        ' Update Payment2 IdNumber from 15 to 25 chars  ****************************
        '
        Try
            ' Probe for Payment2. Payment2 is widened on IdNumber, whereas Payment1 has its
            ' DebtorPay1 through DebtorPay5 columns widened in five separate steps further down.
            m_strSQL = "SELECT UpdatePayment2ID20110630 FROM DBChanges;"
            If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_daDataAdapterMain3 = New OleDb.OleDbDataAdapter(m_strSQL, m_Connection)
            m_recSelectMain3.Clear()
            m_daDataAdapterMain3.Fill(m_recSelectMain3)
        Catch ex As Exception
            ' Widens Payment2.IdNumber to Char(25).
            m_strSQL = "ALTER TABLE Payment2" & _
                   " ALTER COLUMN IdNumber Char(25);"
            If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_command.CommandText = m_strSQL
            m_command.ExecuteNonQuery()
            m_strSQL = "ALTER TABLE DBChanges" & _
                   " ADD COLUMN UpdatePayment2ID20110630 char(1);"
            If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_command.CommandText = m_strSQL
            m_command.ExecuteNonQuery()
        End Try
        'update status bar
        m_shoStatusBar += 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        Me.ProgressBar1.Value = m_shoStatusBar
        Me.ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor()
        Application.DoEvents()

        '
        ' Update Score IdNumber from 15 to 25 chars  *******************************
        '
        Try
            ' Probe for the Score step.
            m_strSQL = "SELECT UpdateScoreID20110630 FROM DBChanges;"
            If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_daDataAdapterMain3 = New OleDb.OleDbDataAdapter(m_strSQL, m_Connection)
            m_recSelectMain3.Clear()
            m_daDataAdapterMain3.Fill(m_recSelectMain3)
        Catch ex As Exception
            ' Widens Score.IdNumber to Char(25).
            m_strSQL = "ALTER TABLE Score" & _
                   " ALTER COLUMN IdNumber Char(25);"
            If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_command.CommandText = m_strSQL
            m_command.ExecuteNonQuery()
            m_strSQL = "ALTER TABLE DBChanges" & _
                   " ADD COLUMN UpdateScoreID20110630 char(1);"
            If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_command.CommandText = m_strSQL
            m_command.ExecuteNonQuery()
        End Try
        'update status bar
        m_shoStatusBar += 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        Me.ProgressBar1.Value = m_shoStatusBar
        Me.ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor()
        Application.DoEvents()

        '
        ' Update Expenses.CreditorID from 15 to 25 chars  *************************
        '
        Try
            ' Probe for the Expenses step, which widens CreditorID rather than an IdNumber column.
            m_strSQL = "SELECT UpdateExpensesID20110630 FROM DBChanges;"
            If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_daDataAdapterMain3 = New OleDb.OleDbDataAdapter(m_strSQL, m_Connection)
            m_recSelectMain3.Clear()
            m_daDataAdapterMain3.Fill(m_recSelectMain3)
        Catch ex As Exception
            ' Expenses.CreditorID is the column widened here, while the marker name follows the ID
            ' naming of the other steps.
            m_strSQL = "ALTER TABLE Expenses" & _
                   " ALTER COLUMN CreditorID Char(25);"
            If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_command.CommandText = m_strSQL
            m_command.ExecuteNonQuery()
            m_strSQL = "ALTER TABLE DBChanges" & _
                   " ADD COLUMN UpdateExpensesID20110630 char(1);"
            If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_command.CommandText = m_strSQL
            m_command.ExecuteNonQuery()
        End Try
        'update status bar
        m_shoStatusBar += 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        Me.ProgressBar1.Value = m_shoStatusBar
        Me.ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor()
        Application.DoEvents()

        '
        ' Update HistoryA NotesID from 15 to 25 chars  *****************************
        '
        Try
            ' HistoryA gets only its NotesID widened in this method; it has no IdNumber step.
            m_strSQL = "SELECT UpdateHistoryAID20110630 FROM DBChanges;"
            If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_daDataAdapterMain3 = New OleDb.OleDbDataAdapter(m_strSQL, m_Connection)
            m_recSelectMain3.Clear()
            m_daDataAdapterMain3.Fill(m_recSelectMain3)
        Catch ex As Exception
            ' Widens HistoryA.NotesID to Char(25).
            m_strSQL = "ALTER TABLE HistoryA" & _
                   " ALTER COLUMN NotesID Char(25);"
            If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_command.CommandText = m_strSQL
            m_command.ExecuteNonQuery()
            m_strSQL = "ALTER TABLE DBChanges" & _
                   " ADD COLUMN UpdateHistoryAID20110630 char(1);"
            If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_command.CommandText = m_strSQL
            m_command.ExecuteNonQuery()
        End Try
        'update status bar
        m_shoStatusBar += 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        Me.ProgressBar1.Value = m_shoStatusBar
        Me.ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor()
        Application.DoEvents()

        '
        ' Update HistoryC NotesID from 15 to 25 chars  ******************************
        '
        Try
            ' Marker for the HistoryC NotesID change, distinct from the marker of the earlier
            ' HistoryC IdNumber step, so the two changes are tracked separately even though they
            ' touch the same table.
            m_strSQL = "SELECT UpdateHistoryC1ID20110630 FROM DBChanges;"
            If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_daDataAdapterMain3 = New OleDb.OleDbDataAdapter(m_strSQL, m_Connection)
            m_recSelectMain3.Clear()
            m_daDataAdapterMain3.Fill(m_recSelectMain3)
        Catch ex As Exception
            ' Widens HistoryC.NotesID; this runs on its own marker whether or not the earlier
            ' HistoryC IdNumber step has already run.
            m_strSQL = "ALTER TABLE HistoryC" & _
                   " ALTER COLUMN NotesID Char(25);"
            If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_command.CommandText = m_strSQL
            m_command.ExecuteNonQuery()
            m_strSQL = "ALTER TABLE DBChanges" & _
                   " ADD COLUMN UpdateHistoryC1ID20110630 char(1);"
            If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_command.CommandText = m_strSQL
            m_command.ExecuteNonQuery()
        End Try
        'update status bar
        m_shoStatusBar += 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        Me.ProgressBar1.Value = m_shoStatusBar
        Me.ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor()
        Application.DoEvents()

        '
        ' Update HistoryD NotesID from 15 to 25 chars  **********************************
        '
        Try
            ' Probe for the HistoryD NotesID step, again separate from the HistoryD IdNumber
            ' marker.
            m_strSQL = "SELECT UpdateHistoryD1ID20110630 FROM DBChanges;"
            If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_daDataAdapterMain3 = New OleDb.OleDbDataAdapter(m_strSQL, m_Connection)
            m_recSelectMain3.Clear()
            m_daDataAdapterMain3.Fill(m_recSelectMain3)
        Catch ex As Exception
            ' Widens HistoryD.NotesID to Char(25).
            m_strSQL = "ALTER TABLE HistoryD" & _
                   " ALTER COLUMN NotesID Char(25);"
            If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_command.CommandText = m_strSQL
            m_command.ExecuteNonQuery()
            m_strSQL = "ALTER TABLE DBChanges" & _
                   " ADD COLUMN UpdateHistoryD1ID20110630 char(1);"
            If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_command.CommandText = m_strSQL
            m_command.ExecuteNonQuery()
        End Try
        'update status bar
        m_shoStatusBar += 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        Me.ProgressBar1.Value = m_shoStatusBar
        Me.ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor()
        Application.DoEvents()

        '
        ' Update Payment1.DebtorPay1 from 15 to 25 chars  **********************************
        '
        Try
            ' First of five Payment1 steps, one per DebtorPay column. Their markers differ only by
            ' the slot digit, so each slot is widened and recorded independently, and a failure on
            ' one slot leaves the earlier slots marked as done.
            m_strSQL = "SELECT UpdatePayment1120110630 FROM DBChanges;"
            If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_daDataAdapterMain3 = New OleDb.OleDbDataAdapter(m_strSQL, m_Connection)
            m_recSelectMain3.Clear()
            m_daDataAdapterMain3.Fill(m_recSelectMain3)
        Catch ex As Exception
            ' Widens Payment1.DebtorPay1 to Char(25).
            m_strSQL = "ALTER TABLE Payment1" & _
                   " ALTER COLUMN DebtorPay1 Char(25);"
            If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_command.CommandText = m_strSQL
            m_command.ExecuteNonQuery()
            m_strSQL = "ALTER TABLE DBChanges" & _
                   " ADD COLUMN UpdatePayment1120110630 char(1);"
            If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_command.CommandText = m_strSQL
            m_command.ExecuteNonQuery()
        End Try
        'update status bar
        m_shoStatusBar += 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        Me.ProgressBar1.Value = m_shoStatusBar
        Me.ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor()
        Application.DoEvents()

        '
        ' Update Payment1.DebtorPay2 from 15 to 25 chars  **********************************
        '
        Try
            ' Probe for the second Payment1 slot.
            m_strSQL = "SELECT UpdatePayment1220110630 FROM DBChanges;"
            If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_daDataAdapterMain3 = New OleDb.OleDbDataAdapter(m_strSQL, m_Connection)
            m_recSelectMain3.Clear()
            m_daDataAdapterMain3.Fill(m_recSelectMain3)
        Catch ex As Exception
            ' Widens Payment1.DebtorPay2 to Char(25).
            m_strSQL = "ALTER TABLE Payment1" & _
                   " ALTER COLUMN DebtorPay2 Char(25);"
            If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_command.CommandText = m_strSQL
            m_command.ExecuteNonQuery()
            m_strSQL = "ALTER TABLE DBChanges" & _
                   " ADD COLUMN UpdatePayment1220110630 char(1);"
            If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_command.CommandText = m_strSQL
            m_command.ExecuteNonQuery()
        End Try
        'update status bar
        m_shoStatusBar += 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        Me.ProgressBar1.Value = m_shoStatusBar
        Me.ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor()
        Application.DoEvents()

        '
        ' Update Payment1.DebtorPay3 from 15 to 25 chars  **********************************
        '
        Try
            ' Probe for the third Payment1 slot.
            m_strSQL = "SELECT UpdatePayment1320110630 FROM DBChanges;"
            If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_daDataAdapterMain3 = New OleDb.OleDbDataAdapter(m_strSQL, m_Connection)
            m_recSelectMain3.Clear()
            m_daDataAdapterMain3.Fill(m_recSelectMain3)
        Catch ex As Exception
            ' Widens Payment1.DebtorPay3 to Char(25).
            m_strSQL = "ALTER TABLE Payment1" & _
                   " ALTER COLUMN DebtorPay3 Char(25);"
            If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_command.CommandText = m_strSQL
            m_command.ExecuteNonQuery()
            m_strSQL = "ALTER TABLE DBChanges" & _
                   " ADD COLUMN UpdatePayment1320110630 char(1);"
            If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_command.CommandText = m_strSQL
            m_command.ExecuteNonQuery()
        End Try
        'update status bar
        m_shoStatusBar += 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        Me.ProgressBar1.Value = m_shoStatusBar
        Me.ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor()
        Application.DoEvents()

        '
        ' Update Payment1.DebtorPay4 from 15 to 25 chars  **********************************
        '
        Try
            ' Probe for the fourth Payment1 slot.
            m_strSQL = "SELECT UpdatePayment1420110630 FROM DBChanges;"
            If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_daDataAdapterMain3 = New OleDb.OleDbDataAdapter(m_strSQL, m_Connection)
            m_recSelectMain3.Clear()
            m_daDataAdapterMain3.Fill(m_recSelectMain3)
        Catch ex As Exception
            ' Widens Payment1.DebtorPay4 to Char(25).
            m_strSQL = "ALTER TABLE Payment1" & _
                   " ALTER COLUMN DebtorPay4 Char(25);"
            If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_command.CommandText = m_strSQL
            m_command.ExecuteNonQuery()
            m_strSQL = "ALTER TABLE DBChanges" & _
                   " ADD COLUMN UpdatePayment1420110630 char(1);"
            If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_command.CommandText = m_strSQL
            m_command.ExecuteNonQuery()
        End Try
        'update status bar
        m_shoStatusBar += 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        Me.ProgressBar1.Value = m_shoStatusBar
        Me.ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor()
        Application.DoEvents()

        '
        ' Update Payment1.DebtorPay5 from 15 to 25 chars  **********************************
        '
        Try
            ' Probe for the fifth and last Payment1 slot.
            m_strSQL = "SELECT UpdatePayment1520110630 FROM DBChanges;"
            If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_daDataAdapterMain3 = New OleDb.OleDbDataAdapter(m_strSQL, m_Connection)
            m_recSelectMain3.Clear()
            m_daDataAdapterMain3.Fill(m_recSelectMain3)
        Catch ex As Exception
            ' Widens Payment1.DebtorPay5; after this step all five DebtorPay columns share the
            ' 25-character width.
            m_strSQL = "ALTER TABLE Payment1" & _
                   " ALTER COLUMN DebtorPay5 Char(25);"
            If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_command.CommandText = m_strSQL
            m_command.ExecuteNonQuery()
            m_strSQL = "ALTER TABLE DBChanges" & _
                   " ADD COLUMN UpdatePayment1520110630 char(1);"
            If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_command.CommandText = m_strSQL
            m_command.ExecuteNonQuery()
        End Try
        'update status bar
        m_shoStatusBar += 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        Me.ProgressBar1.Value = m_shoStatusBar
        Me.ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor()
        Application.DoEvents()

        '
        ' Update Garnishees
        '
        Dim strSSN As String
        ' These locals are declared outside the Try; strIdNumber is also reused much later, in the
        ' Garnishments debtor-ID step.
        Dim strFullName As String
        Dim strAddress1 As String
        Dim strAddress2 As String
        Dim strIdNumber As String
        Try
            ' Probe for the Garnishee data copy. Unlike the widening steps, the Catch here
            ' rewrites data in Garnishments before it adds its marker.
            m_strSQL = "SELECT UpdateGar20110707 FROM DBChanges;"
            If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_daDataAdapterMain3 = New OleDb.OleDbDataAdapter(m_strSQL, m_Connection)
            m_recSelectMain3.Clear()
            m_daDataAdapterMain3.Fill(m_recSelectMain3)
        Catch ex As Exception
            ' Reads the full name, list name, both address lines and the ID of every Garnishees
            ' row; the name and address values are used to find the matching Garnishments rows.
            m_strSQL = "SELECT ListName, FullName, Address1, Address2, IdNumber"
            m_strSQL = m_strSQL & " FROM Garnishees;"
            If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                GetConnection()
            End If
            ' Uses its own adapter and table, m_daDataAdapterGarn and m_recSelectGarn, so the rows
            ' being looped over are kept apart from the probe result in m_recSelectMain3.
            m_daDataAdapterGarn = New OleDb.OleDbDataAdapter(m_strSQL, m_Connection)
            m_recSelectGarn.Clear()
            ' A failure here, for example a listed column not existing, raises out of the Catch
            ' and ends the method before the marker is written.
            m_daDataAdapterGarn.Fill(m_recSelectGarn)
            ' With no garnishee rows the loop is skipped and control goes straight to adding the
            ' marker, so an empty Garnishees table still marks the step as done.
            If m_recSelectGarn.Rows.Count > 0 Then
                Dim intCount1 As Integer
                Dim intCount2 As Short
                Dim strName As String
                Dim strChar As String
                Dim strAdded As String
                ' intCount1 is an Integer, so the loop covers every garnishee row that was read.
                For intCount1 = 0 To m_recSelectGarn.Rows.Count - 1 Step 1
                    ' strSSN receives the ListName value, which the WHERE clause below accepts as
                    ' an alternative GarnisheeName. ToString on a DBNull field gives an empty
                    ' string, so a null field becomes empty text, and the WHERE clause then
                    ' matches only Garnishments rows holding empty text, not null, in that column.
                    strSSN = Trim(m_recSelectGarn.Rows(intCount1).Item("ListName").ToString())
                    strFullName = Trim(m_recSelectGarn.Rows(intCount1).Item("FullName").ToString())
                    strAddress1 = Trim(m_recSelectGarn.Rows(intCount1).Item("Address1").ToString())
                    strAddress2 = Trim(m_recSelectGarn.Rows(intCount1).Item("Address2").ToString())
                    strIdNumber = Trim(m_recSelectGarn.Rows(intCount1).Item("IdNumber").ToString())

                    'CHECK FOR APOSTROPHE

                    strName = strSSN
                    ' The value is rebuilt only when it contains an apostrophe. Tracing A'B: A is
                    ' copied, the apostrophe first appends an extra apostrophe and then itself,
                    ' then B, giving A''B, which the SQL string literal reads back as A'B.
                    If InStr(strName, "'") > 0 Then
                        strAdded = ""
                        ' Mid$ is 1-based, so the loop runs from 1 through Len(strName) and visits
                        ' each character once.
                        For intCount2 = 1 To Len(strName)
                            strChar = Mid$(strName, intCount2, 1)
                            If strChar = "'" Then
                                strAdded = strAdded & "'"
                            End If
                            ' The current character is appended after the optional extra
                            ' apostrophe, so character order is kept and each apostrophe is
                            ' doubled exactly once.
                            strAdded = strAdded & strChar
                        Next intCount2
                        ' From here strSSN holds the doubled form, a ready SQL literal rather than
                        ' the raw column value; the next three blocks do the same for strFullName,
                        ' strAddress1 and strAddress2.
                        strSSN = strAdded
                    End If

                    ' Same doubling for FullName; strName is only scratch input for each pass.
                    strName = strFullName
                    If InStr(strName, "'") > 0 Then
                        strAdded = ""
                        For intCount2 = 1 To Len(strName)
                            strChar = Mid$(strName, intCount2, 1)
                            If strChar = "'" Then
                                strAdded = strAdded & "'"
                            End If
                            strAdded = strAdded & strChar
                        Next intCount2
                        strFullName = strAdded
                    End If

                    ' Same doubling for the first address line.
                    strName = strAddress1
                    If InStr(strName, "'") > 0 Then
                        strAdded = ""
                        For intCount2 = 1 To Len(strName)
                            strChar = Mid$(strName, intCount2, 1)
                            If strChar = "'" Then
                                strAdded = strAdded & "'"
                            End If
                            strAdded = strAdded & strChar
                        Next intCount2
                        strAddress1 = strAdded
                    End If

                    ' Same doubling for the second address line, the last of the four values
                    ' matched in the WHERE clause.
                    strName = strAddress2
                    If InStr(strName, "'") > 0 Then
                        strAdded = ""
                        For intCount2 = 1 To Len(strName)
                            strChar = Mid$(strName, intCount2, 1)
                            If strChar = "'" Then
                                strAdded = strAdded & "'"
                            End If
                            strAdded = strAdded & strChar
                        Next intCount2
                        strAddress2 = strAdded
                    End If

                    ' strIdNumber is escaped with Replace instead of the character loop; the
                    ' result is the same, since each apostrophe becomes two.
                    m_strSQL = "UPDATE Garnishments SET GarnisheeIdNumber = '" & Replace(strIdNumber, "'", "''") & "'"
                    ' A Garnishments row matches when its GarnisheeName equals the garnishee's
                    ' FullName or its ListName and both address lines match exactly. The
                    ' parentheses group the OR, so the address conditions apply to both name
                    ' alternatives.
                    m_strSQL = m_strSQL & " WHERE (GarnisheeName = '" & strFullName & "'"
                    m_strSQL = m_strSQL & " OR GarnisheeName = '" & strSSN & "')"
                    m_strSQL = m_strSQL & " AND GarnisheeAddress1 = '" & strAddress1 & "'"
                    m_strSQL = m_strSQL & " AND GarnisheeAddress2 = '" & strAddress2 & "';"
                    If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                        GetConnection()
                    End If
                    m_command.CommandText = m_strSQL
                    ' Every matching Garnishments row receives this garnishee's ID. If two
                    ' Garnishees rows share a name and address, the one read later overwrites the
                    ' earlier ID; zero matches is not an error.
                    m_command.ExecuteNonQuery()

                Next intCount1
            End If
            '
            m_strSQL = "ALTER TABLE DBChanges" & _
                  " ADD COLUMN UpdateGar20110707 char(1);"
            ' Added only after every garnishee row has been processed. An exception in any UPDATE
            ' leaves no marker, so the whole copy runs again on the next run, where each UPDATE
            ' sets the same values again.
            If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_command.CommandText = m_strSQL
            m_command.ExecuteNonQuery()
            '
            'Now remove this field too.
            m_strSQL = "ALTER TABLE DBChanges" & _
                     " DROP COLUMN UpdateGar20110701;"
            ' Removes an earlier marker column for the garnishee copy, which the marker just added
            ' replaces.
            If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_command.CommandText = m_strSQL
            ' The DROP has its own Try with an empty Catch, so a database that never had the older
            ' marker column does not abort the method.
            Try
                m_command.ExecuteNonQuery()
            Catch ex2 As Exception
            End Try
        End Try
        'update status bar
        m_shoStatusBar += 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        Me.ProgressBar1.Value = m_shoStatusBar
        Me.ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor()
        Application.DoEvents()

        '
        ' Remove IDNUMBERS FROM PreferencesOther Table.  <= this was a mistake.
        '
        Try
            ' The probe logic is inverted here: the Fill succeeds only while PreferencesOther
            ' still has IDNUMBERS, and success leads straight to the DROP below.
            m_strSQL = "SELECT IDNUMBERS FROM PreferencesOther;"
            'where this field is no longer needed
            If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_daDataAdapterMain3 = New OleDb.OleDbDataAdapter(m_strSQL, m_Connection)
            m_recSelectMain3.Clear()
            m_daDataAdapterMain3.Fill(m_recSelectMain3)
            'It should've been removed long ago, but no harm done.
            m_strSQL = "ALTER TABLE PreferencesOther" & _
                     " DROP COLUMN IDNUMBERS;"
            If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_command.CommandText = m_strSQL
            ' Once the column is gone, the probe above raises on every later run and the empty
            ' Catch skips the step, so no DBChanges marker is needed. A failed DROP is swallowed
            ' the same way.
            m_command.ExecuteNonQuery()
        Catch ex As Exception
        End Try
        'update status bar
        m_shoStatusBar += 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        Me.ProgressBar1.Value = m_shoStatusBar
        Me.ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor()
        Application.DoEvents()

        '
        ' Update RPSyncMD IdNumber.
        '
        Try
            ' First of several RPSync tables whose IdNumber is widened with the same probe, alter
            ' and mark sequence; these markers are named after the table without the Update
            ' prefix.
            m_strSQL = "SELECT RPSyncMD20110707 FROM DBChanges;"
            If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_daDataAdapterMain3 = New OleDb.OleDbDataAdapter(m_strSQL, m_Connection)
            m_recSelectMain3.Clear()
            m_daDataAdapterMain3.Fill(m_recSelectMain3)
        Catch ex As Exception
            ' Widens RPSyncMD.IdNumber so it matches the 25-character IDs the tables above now
            ' allow.
            m_strSQL = "ALTER TABLE RPSyncMD" & _
                   " ALTER COLUMN IdNumber Char(25);"
            If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_command.CommandText = m_strSQL
            m_command.ExecuteNonQuery()
            m_strSQL = "ALTER TABLE DBChanges" & _
                   " ADD COLUMN RPSyncMD20110707 char(1);"
            If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_command.CommandText = m_strSQL
            m_command.ExecuteNonQuery()
        End Try
        'update status bar
        m_shoStatusBar += 1
        ' The wrap test uses greater-than, so the counter can equal m_shoBarMax and the bar can
        ' show full for one step before the next advance resets it.
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        Me.ProgressBar1.Value = m_shoStatusBar
        Me.ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor()
        Application.DoEvents()

        '
        ' Update RPSyncMC IdNumber.
        '
        Try
            ' Probe for RPSyncMC.
            m_strSQL = "SELECT RPSyncMC20110707 FROM DBChanges;"
            If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_daDataAdapterMain3 = New OleDb.OleDbDataAdapter(m_strSQL, m_Connection)
            m_recSelectMain3.Clear()
            m_daDataAdapterMain3.Fill(m_recSelectMain3)
        Catch ex As Exception
            ' Widens RPSyncMC.IdNumber to Char(25).
            m_strSQL = "ALTER TABLE RPSyncMC" & _
                   " ALTER COLUMN IdNumber Char(25);"
            If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_command.CommandText = m_strSQL
            m_command.ExecuteNonQuery()
            m_strSQL = "ALTER TABLE DBChanges" & _
                   " ADD COLUMN RPSyncMC20110707 char(1);"
            If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_command.CommandText = m_strSQL
            m_command.ExecuteNonQuery()
        End Try
        'update status bar
        m_shoStatusBar += 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        Me.ProgressBar1.Value = m_shoStatusBar
        Me.ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor()
        Application.DoEvents()

        '
        ' Update RPSyncC IdNumber.
        '
        Try
            ' Probe for RPSyncC.
            m_strSQL = "SELECT RPSyncC20110707 FROM DBChanges;"
            If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_daDataAdapterMain3 = New OleDb.OleDbDataAdapter(m_strSQL, m_Connection)
            m_recSelectMain3.Clear()
            m_daDataAdapterMain3.Fill(m_recSelectMain3)
        Catch ex As Exception
            ' Widens RPSyncC.IdNumber to Char(25).
            m_strSQL = "ALTER TABLE RPSyncC" & _
                   " ALTER COLUMN IdNumber Char(25);"
            If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_command.CommandText = m_strSQL
            m_command.ExecuteNonQuery()
            m_strSQL = "ALTER TABLE DBChanges" & _
                   " ADD COLUMN RPSyncC20110707 char(1);"
            If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_command.CommandText = m_strSQL
            m_command.ExecuteNonQuery()
        End Try
        'update status bar
        m_shoStatusBar += 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        Me.ProgressBar1.Value = m_shoStatusBar
        Me.ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor()
        Application.DoEvents()

        '
        ' Update RPSyncCourts IdNumber.
        '
        Try
            ' Probe for RPSyncCourts.
            m_strSQL = "SELECT RPSyncCourts20110707 FROM DBChanges;"
            If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_daDataAdapterMain3 = New OleDb.OleDbDataAdapter(m_strSQL, m_Connection)
            m_recSelectMain3.Clear()
            m_daDataAdapterMain3.Fill(m_recSelectMain3)
        Catch ex As Exception
            ' Widens RPSyncCourts.IdNumber, matching the earlier Courts_Sheriffs widening.
            m_strSQL = "ALTER TABLE RPSyncCourts" & _
                   " ALTER COLUMN IdNumber Char(25);"
            If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_command.CommandText = m_strSQL
            m_command.ExecuteNonQuery()
            m_strSQL = "ALTER TABLE DBChanges" & _
                   " ADD COLUMN RPSyncCourts20110707 char(1);"
            If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_command.CommandText = m_strSQL
            m_command.ExecuteNonQuery()
        End Try
        'update status bar
        m_shoStatusBar += 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        Me.ProgressBar1.Value = m_shoStatusBar
        Me.ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor()
        Application.DoEvents()

        ' Update RPSyncD IdNumber.
        Try
            ' Probe for RPSyncD.
            m_strSQL = "SELECT RPSyncD20110707 FROM DBChanges;"
            If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_daDataAdapterMain3 = New OleDb.OleDbDataAdapter(m_strSQL, m_Connection)
            m_recSelectMain3.Clear()
            m_daDataAdapterMain3.Fill(m_recSelectMain3)
        Catch ex As Exception
            ' Widens RPSyncD.IdNumber to Char(25).
            m_strSQL = "ALTER TABLE RPSyncD" & _
                   " ALTER COLUMN IdNumber Char(25);"
            If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_command.CommandText = m_strSQL
            m_command.ExecuteNonQuery()
            m_strSQL = "ALTER TABLE DBChanges" & _
                   " ADD COLUMN RPSyncD20110707 char(1);"
            If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_command.CommandText = m_strSQL
            m_command.ExecuteNonQuery()
        End Try
        'update status bar
        m_shoStatusBar += 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        Me.ProgressBar1.Value = m_shoStatusBar
        Me.ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor()
        Application.DoEvents()

        ' Update RPSyncDeleteC IdNumber.
        Try
            ' Probe for RPSyncDeleteC, the first of the RPSyncDelete tables.
            m_strSQL = "SELECT RPSyncDeleteC20110707 FROM DBChanges;"
            If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_daDataAdapterMain3 = New OleDb.OleDbDataAdapter(m_strSQL, m_Connection)
            m_recSelectMain3.Clear()
            m_daDataAdapterMain3.Fill(m_recSelectMain3)
        Catch ex As Exception
            ' Widens RPSyncDeleteC.IdNumber to Char(25).
            m_strSQL = "ALTER TABLE RPSyncDeleteC" & _
                   " ALTER COLUMN IdNumber Char(25);"
            If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_command.CommandText = m_strSQL
            m_command.ExecuteNonQuery()
            m_strSQL = "ALTER TABLE DBChanges" & _
                   " ADD COLUMN RPSyncDeleteC20110707 char(1);"
            If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_command.CommandText = m_strSQL
            m_command.ExecuteNonQuery()
        End Try
        'update status bar
        m_shoStatusBar += 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        Me.ProgressBar1.Value = m_shoStatusBar
        Me.ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor()
        Application.DoEvents()

        ' Update RPSyncDeleteCourts IdNumber.
        Try
            ' Probe for RPSyncDeleteCourts.
            m_strSQL = "SELECT RPSyncDeleteCourts20110707 FROM DBChanges;"
            If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_daDataAdapterMain3 = New OleDb.OleDbDataAdapter(m_strSQL, m_Connection)
            m_recSelectMain3.Clear()
            m_daDataAdapterMain3.Fill(m_recSelectMain3)
        Catch ex As Exception
            ' Widens RPSyncDeleteCourts.IdNumber to Char(25).
            m_strSQL = "ALTER TABLE RPSyncDeleteCourts" & _
                   " ALTER COLUMN IdNumber Char(25);"
            If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_command.CommandText = m_strSQL
            m_command.ExecuteNonQuery()
            m_strSQL = "ALTER TABLE DBChanges" & _
                   " ADD COLUMN RPSyncDeleteCourts20110707 char(1);"
            If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_command.CommandText = m_strSQL
            m_command.ExecuteNonQuery()
        End Try
        'update status bar
        m_shoStatusBar += 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        Me.ProgressBar1.Value = m_shoStatusBar
        Me.ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor()
        Application.DoEvents()

        ' Update RPSyncDeleteD IdNumber.
        Try
            ' Probe for RPSyncDeleteD.
            m_strSQL = "SELECT RPSyncDeleteD20110707 FROM DBChanges;"
            If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_daDataAdapterMain3 = New OleDb.OleDbDataAdapter(m_strSQL, m_Connection)
            m_recSelectMain3.Clear()
            m_daDataAdapterMain3.Fill(m_recSelectMain3)
        Catch ex As Exception
            ' Widens RPSyncDeleteD.IdNumber to Char(25).
            m_strSQL = "ALTER TABLE RPSyncDeleteD" & _
                   " ALTER COLUMN IdNumber Char(25);"
            If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_command.CommandText = m_strSQL
            m_command.ExecuteNonQuery()
            m_strSQL = "ALTER TABLE DBChanges" & _
                   " ADD COLUMN RPSyncDeleteD20110707 char(1);"
            If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_command.CommandText = m_strSQL
            m_command.ExecuteNonQuery()
        End Try
        'update status bar
        m_shoStatusBar += 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        Me.ProgressBar1.Value = m_shoStatusBar
        Me.ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor()
        Application.DoEvents()

        ' Update RPSyncDeleteGarnishees IdNumber.
        Try
            ' Probe for RPSyncDeleteGarnishees.
            m_strSQL = "SELECT RPSyncDeleteGarnishees20110707 FROM DBChanges;"
            If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_daDataAdapterMain3 = New OleDb.OleDbDataAdapter(m_strSQL, m_Connection)
            m_recSelectMain3.Clear()
            m_daDataAdapterMain3.Fill(m_recSelectMain3)
        Catch ex As Exception
            ' Widens RPSyncDeleteGarnishees.IdNumber to match Garnishees.IdNumber, which was
            ' widened earlier.
            m_strSQL = "ALTER TABLE RPSyncDeleteGarnishees" & _
                   " ALTER COLUMN IdNumber Char(25);"
            If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_command.CommandText = m_strSQL
            m_command.ExecuteNonQuery()
            m_strSQL = "ALTER TABLE DBChanges" & _
                   " ADD COLUMN RPSyncDeleteGarnishees20110707 char(1);"
            If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_command.CommandText = m_strSQL
            m_command.ExecuteNonQuery()
        End Try
        'update status bar
        m_shoStatusBar += 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        Me.ProgressBar1.Value = m_shoStatusBar
        Me.ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor()
        Application.DoEvents()

        ' Update RPSyncDeleteLoanMod IdNumber.
        Try
            ' Probe for RPSyncDeleteLoanMod.
            m_strSQL = "SELECT RPSyncDeleteLoanMod20110707 FROM DBChanges;"
            If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_daDataAdapterMain3 = New OleDb.OleDbDataAdapter(m_strSQL, m_Connection)
            m_recSelectMain3.Clear()
            m_daDataAdapterMain3.Fill(m_recSelectMain3)
        Catch ex As Exception
            ' Widens RPSyncDeleteLoanMod.IdNumber to Char(25).
            m_strSQL = "ALTER TABLE RPSyncDeleteLoanMod" & _
                   " ALTER COLUMN IdNumber Char(25);"
            If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_command.CommandText = m_strSQL
            m_command.ExecuteNonQuery()
            m_strSQL = "ALTER TABLE DBChanges" & _
                   " ADD COLUMN RPSyncDeleteLoanMod20110707 char(1);"
            If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_command.CommandText = m_strSQL
            m_command.ExecuteNonQuery()
        End Try
        'update status bar
        m_shoStatusBar += 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        Me.ProgressBar1.Value = m_shoStatusBar
        Me.ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor()
        Application.DoEvents()

        ' Update RPSyncGarnishees IdNumber.
        Try
            ' Probe for RPSyncGarnishees.
            m_strSQL = "SELECT RPSyncGarnishees20110707 FROM DBChanges;"
            If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_daDataAdapterMain3 = New OleDb.OleDbDataAdapter(m_strSQL, m_Connection)
            m_recSelectMain3.Clear()
            m_daDataAdapterMain3.Fill(m_recSelectMain3)
        Catch ex As Exception
            ' Widens RPSyncGarnishees.IdNumber to Char(25).
            m_strSQL = "ALTER TABLE RPSyncGarnishees" & _
                   " ALTER COLUMN IdNumber Char(25);"
            If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_command.CommandText = m_strSQL
            m_command.ExecuteNonQuery()
            m_strSQL = "ALTER TABLE DBChanges" & _
                   " ADD COLUMN RPSyncGarnishees20110707 char(1);"
            If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_command.CommandText = m_strSQL
            m_command.ExecuteNonQuery()
        End Try
        'update status bar
        m_shoStatusBar += 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        Me.ProgressBar1.Value = m_shoStatusBar
        Me.ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor()
        Application.DoEvents()

        ' Update RPSyncLoanMod IdNumber.
        Try
            ' Probe for RPSyncLoanMod, the last of the RPSync widening steps.
            m_strSQL = "SELECT RPSyncLoanMod20110707 FROM DBChanges;"
            If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_daDataAdapterMain3 = New OleDb.OleDbDataAdapter(m_strSQL, m_Connection)
            m_recSelectMain3.Clear()
            m_daDataAdapterMain3.Fill(m_recSelectMain3)
        Catch ex As Exception
            ' Widens RPSyncLoanMod.IdNumber; after this step every RPSync table handled here has a
            ' 25-character IdNumber.
            m_strSQL = "ALTER TABLE RPSyncLoanMod" & _
                   " ALTER COLUMN IdNumber Char(25);"
            If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_command.CommandText = m_strSQL
            m_command.ExecuteNonQuery()
            m_strSQL = "ALTER TABLE DBChanges" & _
                   " ADD COLUMN RPSyncLoanMod20110707 char(1);"
            If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_command.CommandText = m_strSQL
            m_command.ExecuteNonQuery()
        End Try
        'update status bar
        m_shoStatusBar += 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        Me.ProgressBar1.Value = m_shoStatusBar
        Me.ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor()
        Application.DoEvents()

        ' Rename UserDefined1 to UserDefinedDF1 *************
        Try
            ' Rename steps use the old column itself as the probe. While UserDefined1 exists the
            ' SELECT succeeds and the rename goes ahead; once it has been dropped the SELECT
            ' raises, so the step needs no DBChanges marker.
            m_strSQL = "SELECT UserDefined1 FROM DefinedFields;"
            ' ReadMain3 runs the query held in m_strSQL. If it raises, the Catch below is empty,
            ' so the rest of this column's rename is skipped and the method moves on to the next
            ' step.
            ReadMain3()
            'if exists then data is read.

            m_strSQL = "ALTER TABLE DefinedFields" & _
                    " ADD COLUMN UserDefinedDF1 char(60);"
            ' Creates the new 60-character column alongside the old one, so the data can be copied
            ' before anything is removed.
            WriteMain()

            ' Copies each row's UserDefined1 value into UserDefinedDF1; with no WHERE clause, one
            ' statement covers the whole table.
            m_strSQL = "UPDATE DefinedFields" & _
                    " SET UserDefinedDF1 = UserDefined1;"
            WriteMain()
            'delete original field name
            m_strSQL = "ALTER TABLE DefinedFields" & _
                    " DROP COLUMN UserDefined1;"
            ' The old column is dropped last, after the copy, so its values are not lost partway
            ' through. Because the Catch is empty, a failure at any of the three writes ends the
            ' block quietly and leaves whichever writes already ran in place.
            WriteMain()
        Catch ex As Exception
        End Try
        'update status bar
        m_shoStatusBar += 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        Me.ProgressBar1.Value = m_shoStatusBar
        Me.ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor()
        Application.DoEvents()

        ' Rename UserDefined2 to UserDefinedDF2 *************
        Try
            ' Second DefinedFields rename, the same as the first apart from the column number.
            ' Each of the thirty columns is probed and renamed on its own, so one column failing
            ' does not stop the others.
            m_strSQL = "SELECT UserDefined2 FROM DefinedFields;"
            ReadMain3()
            'if exists then data is read.

            m_strSQL = "ALTER TABLE DefinedFields" & _
                    " ADD COLUMN UserDefinedDF2 char(60);"
            ' If an earlier run added UserDefinedDF2 but stopped before dropping UserDefined2,
            ' this ADD raises because the column already exists, and the copy and drop are skipped
            ' again.
            WriteMain()

            m_strSQL = "UPDATE DefinedFields" & _
                    " SET UserDefinedDF2 = UserDefined2;"
            WriteMain()
            'delete original field name
            m_strSQL = "ALTER TABLE DefinedFields" & _
                    " DROP COLUMN UserDefined2;"
            WriteMain()
        Catch ex As Exception
        End Try
        'update status bar
        m_shoStatusBar += 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        Me.ProgressBar1.Value = m_shoStatusBar
        Me.ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor()
        Application.DoEvents()

        ' Rename UserDefined3 to UserDefinedDF3 *************
        Try
            ' The order ADD, UPDATE, DROP matters: dropping first would lose the values, and
            ' updating first would refer to a column that does not yet exist.
            m_strSQL = "SELECT UserDefined3 FROM DefinedFields;"
            ReadMain3()

            m_strSQL = "ALTER TABLE DefinedFields" & _
                    " ADD COLUMN UserDefinedDF3 char(60);"
            WriteMain()

            m_strSQL = "UPDATE DefinedFields" & _
                    " SET UserDefinedDF3 = UserDefined3;"
            WriteMain()

            m_strSQL = "ALTER TABLE DefinedFields" & _
                    " DROP COLUMN UserDefined3;"
            WriteMain()
        Catch ex As Exception
        End Try
        'update status bar
        m_shoStatusBar += 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        Me.ProgressBar1.Value = m_shoStatusBar
        Me.ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor()
        Application.DoEvents()

        ' Rename UserDefined4 to UserDefinedDF4 *************
        Try
            ' Rename of UserDefined4 to UserDefinedDF4 by the same three writes.
            m_strSQL = "SELECT UserDefined4 FROM DefinedFields;"
            ReadMain3()

            m_strSQL = "ALTER TABLE DefinedFields" & _
                    " ADD COLUMN UserDefinedDF4 char(60);"
            WriteMain()

            m_strSQL = "UPDATE DefinedFields" & _
                    " SET UserDefinedDF4 = UserDefined4;"
            WriteMain()

            m_strSQL = "ALTER TABLE DefinedFields" & _
                    " DROP COLUMN UserDefined4;"
            WriteMain()
        Catch ex As Exception
        End Try
        'update status bar
        m_shoStatusBar += 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        Me.ProgressBar1.Value = m_shoStatusBar
        Me.ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor()
        Application.DoEvents()

        ' Rename UserDefined5 to UserDefinedDF5 *************
        Try
            ' Rename of UserDefined5; the DF suffix keeps these names apart from the DL names used
            ' for DefinedLabels further down.
            m_strSQL = "SELECT UserDefined5 FROM DefinedFields;"
            ReadMain3()

            m_strSQL = "ALTER TABLE DefinedFields" & _
                    " ADD COLUMN UserDefinedDF5 char(60);"
            WriteMain()

            m_strSQL = "UPDATE DefinedFields" & _
                    " SET UserDefinedDF5 = UserDefined5;"
            WriteMain()

            m_strSQL = "ALTER TABLE DefinedFields" & _
                    " DROP COLUMN UserDefined5;"
            WriteMain()
        Catch ex As Exception
        End Try
        'update status bar
        m_shoStatusBar += 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        Me.ProgressBar1.Value = m_shoStatusBar
        Me.ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor()
        Application.DoEvents()

        ' Rename UserDefined6 to UserDefinedDF6 *************
        Try
            ' Rename of UserDefined6 to UserDefinedDF6.
            m_strSQL = "SELECT UserDefined6 FROM DefinedFields;"
            ReadMain3()

            m_strSQL = "ALTER TABLE DefinedFields" & _
                    " ADD COLUMN UserDefinedDF6 char(60);"
            WriteMain()

            m_strSQL = "UPDATE DefinedFields" & _
                    " SET UserDefinedDF6 = UserDefined6;"
            WriteMain()

            m_strSQL = "ALTER TABLE DefinedFields" & _
                    " DROP COLUMN UserDefined6;"
            WriteMain()
        Catch ex As Exception
        End Try
        'update status bar
        m_shoStatusBar += 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        Me.ProgressBar1.Value = m_shoStatusBar
        Me.ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor()
        Application.DoEvents()

        ' Rename UserDefined7 to UserDefinedDF7 *************
        Try
            ' Rename of UserDefined7; the new column is always created as char(60), whatever width
            ' the old column had.
            m_strSQL = "SELECT UserDefined7 FROM DefinedFields;"
            ReadMain3()

            m_strSQL = "ALTER TABLE DefinedFields" & _
                    " ADD COLUMN UserDefinedDF7 char(60);"
            WriteMain()

            m_strSQL = "UPDATE DefinedFields" & _
                    " SET UserDefinedDF7 = UserDefined7;"
            WriteMain()

            m_strSQL = "ALTER TABLE DefinedFields" & _
                    " DROP COLUMN UserDefined7;"
            WriteMain()
        Catch ex As Exception
        End Try
        'update status bar
        m_shoStatusBar += 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        Me.ProgressBar1.Value = m_shoStatusBar
        Me.ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor()
        Application.DoEvents()

        ' Rename UserDefined8 to UserDefinedDF8 *************
        Try
            ' Rename of UserDefined8 to UserDefinedDF8.
            m_strSQL = "SELECT UserDefined8 FROM DefinedFields;"
            ReadMain3()

            m_strSQL = "ALTER TABLE DefinedFields" & _
                    " ADD COLUMN UserDefinedDF8 char(60);"
            WriteMain()

            m_strSQL = "UPDATE DefinedFields" & _
                    " SET UserDefinedDF8 = UserDefined8;"
            WriteMain()

            m_strSQL = "ALTER TABLE DefinedFields" & _
                    " DROP COLUMN UserDefined8;"
            WriteMain()
        Catch ex As Exception
        End Try
        'update status bar
        m_shoStatusBar += 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        Me.ProgressBar1.Value = m_shoStatusBar
        Me.ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor()
        Application.DoEvents()

        ' Rename UserDefined9 to UserDefinedDF9 *************
        Try
            ' Rename of UserDefined9 to UserDefinedDF9.
            m_strSQL = "SELECT UserDefined9 FROM DefinedFields;"
            ReadMain3()

            m_strSQL = "ALTER TABLE DefinedFields" & _
                    " ADD COLUMN UserDefinedDF9 char(60);"
            WriteMain()

            m_strSQL = "UPDATE DefinedFields" & _
                    " SET UserDefinedDF9 = UserDefined9;"
            WriteMain()

            m_strSQL = "ALTER TABLE DefinedFields" & _
                    " DROP COLUMN UserDefined9;"
            WriteMain()
        Catch ex As Exception
        End Try
        'update status bar
        m_shoStatusBar += 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        Me.ProgressBar1.Value = m_shoStatusBar
        Me.ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor()
        Application.DoEvents()

        ' Rename UserDefined10 to UserDefinedDF10 *************
        Try
            ' Rename of UserDefined10. The column numbers are written out literally in each block,
            ' so a column added to the range needs a block of its own.
            m_strSQL = "SELECT UserDefined10 FROM DefinedFields;"
            ReadMain3()

            m_strSQL = "ALTER TABLE DefinedFields" & _
                    " ADD COLUMN UserDefinedDF10 char(60);"
            WriteMain()

            m_strSQL = "UPDATE DefinedFields" & _
                    " SET UserDefinedDF10 = UserDefined10;"
            WriteMain()

            m_strSQL = "ALTER TABLE DefinedFields" & _
                    " DROP COLUMN UserDefined10;"
            WriteMain()
        Catch ex As Exception
        End Try
        'update status bar
        m_shoStatusBar += 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        Me.ProgressBar1.Value = m_shoStatusBar
        Me.ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor()
        Application.DoEvents()

        ' Rename UserDefined11 to UserDefinedDF11 *************
        Try
            ' Rename of UserDefined11 to UserDefinedDF11.
            m_strSQL = "SELECT UserDefined11 FROM DefinedFields;"
            ReadMain3()

            m_strSQL = "ALTER TABLE DefinedFields" & _
                    " ADD COLUMN UserDefinedDF11 char(60);"
            WriteMain()

            m_strSQL = "UPDATE DefinedFields" & _
                    " SET UserDefinedDF11 = UserDefined11;"
            WriteMain()

            m_strSQL = "ALTER TABLE DefinedFields" & _
                    " DROP COLUMN UserDefined11;"
            WriteMain()
        Catch ex As Exception
        End Try
        'update status bar
        m_shoStatusBar += 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        Me.ProgressBar1.Value = m_shoStatusBar
        Me.ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor()
        Application.DoEvents()

        ' Rename UserDefined12 to UserDefinedDF12 *************
        Try
            ' Rename of UserDefined12 to UserDefinedDF12.
            m_strSQL = "SELECT UserDefined12 FROM DefinedFields;"
            ReadMain3()

            m_strSQL = "ALTER TABLE DefinedFields" & _
                    " ADD COLUMN UserDefinedDF12 char(60);"
            WriteMain()

            m_strSQL = "UPDATE DefinedFields" & _
                    " SET UserDefinedDF12 = UserDefined12;"
            WriteMain()

            m_strSQL = "ALTER TABLE DefinedFields" & _
                    " DROP COLUMN UserDefined12;"
            WriteMain()
        Catch ex As Exception
        End Try
        'update status bar
        m_shoStatusBar += 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        Me.ProgressBar1.Value = m_shoStatusBar
        Me.ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor()
        Application.DoEvents()

        ' Rename UserDefined13 to UserDefinedDF13 *************
        Try
            ' Rename of UserDefined13; if DefinedFields does not exist at all, this probe raises
            ' and the step is skipped like an already-renamed column.
            m_strSQL = "SELECT UserDefined13 FROM DefinedFields;"
            ReadMain3()
            'if exists then data is read.

            m_strSQL = "ALTER TABLE DefinedFields" & _
                    " ADD COLUMN UserDefinedDF13 char(60);"
            WriteMain()

            m_strSQL = "UPDATE DefinedFields" & _
                    " SET UserDefinedDF13 = UserDefined13;"
            WriteMain()
            'delete original field name
            m_strSQL = "ALTER TABLE DefinedFields" & _
                    " DROP COLUMN UserDefined13;"
            WriteMain()
        Catch ex As Exception
        End Try
        'update status bar
        m_shoStatusBar += 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        Me.ProgressBar1.Value = m_shoStatusBar
        Me.ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor()
        Application.DoEvents()

        ' Rename UserDefined14 to UserDefinedDF14 *************
        Try
            ' Rename of UserDefined14 to UserDefinedDF14.
            m_strSQL = "SELECT UserDefined14 FROM DefinedFields;"
            ReadMain3()
            'if exists then data is read.

            m_strSQL = "ALTER TABLE DefinedFields" & _
                    " ADD COLUMN UserDefinedDF14 char(60);"
            WriteMain()

            m_strSQL = "UPDATE DefinedFields" & _
                    " SET UserDefinedDF14 = UserDefined14;"
            WriteMain()
            'delete original field name
            m_strSQL = "ALTER TABLE DefinedFields" & _
                    " DROP COLUMN UserDefined14;"
            WriteMain()
        Catch ex As Exception
        End Try
        'update status bar
        m_shoStatusBar += 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        Me.ProgressBar1.Value = m_shoStatusBar
        Me.ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor()
        Application.DoEvents()

        ' Rename UserDefined15 to UserDefinedDF15 *************
        Try
            ' Rename of UserDefined15 to UserDefinedDF15.
            m_strSQL = "SELECT UserDefined15 FROM DefinedFields;"
            ReadMain3()
            'if exists then data is read.

            m_strSQL = "ALTER TABLE DefinedFields" & _
                    " ADD COLUMN UserDefinedDF15 char(60);"
            WriteMain()

            m_strSQL = "UPDATE DefinedFields" & _
                    " SET UserDefinedDF15 = UserDefined15;"
            WriteMain()
            'delete original field name
            m_strSQL = "ALTER TABLE DefinedFields" & _
                    " DROP COLUMN UserDefined15;"
            WriteMain()
        Catch ex As Exception
        End Try
        'update status bar
        m_shoStatusBar += 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        Me.ProgressBar1.Value = m_shoStatusBar
        Me.ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor()
        Application.DoEvents()

        ' Rename UserDefined16 to UserDefinedDF16 *************
        Try
            ' Rename of UserDefined16 to UserDefinedDF16.
            m_strSQL = "SELECT UserDefined16 FROM DefinedFields;"
            ReadMain3()
            'if exists then data is read.

            m_strSQL = "ALTER TABLE DefinedFields" & _
                    " ADD COLUMN UserDefinedDF16 char(60);"
            WriteMain()

            m_strSQL = "UPDATE DefinedFields" & _
                    " SET UserDefinedDF16 = UserDefined16;"
            WriteMain()
            'delete original field name
            m_strSQL = "ALTER TABLE DefinedFields" & _
                    " DROP COLUMN UserDefined16;"
            WriteMain()
        Catch ex As Exception
        End Try
        'update status bar
        m_shoStatusBar += 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        Me.ProgressBar1.Value = m_shoStatusBar
        Me.ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor()
        Application.DoEvents()

        ' Rename UserDefined17 to UserDefinedDF17 *************
        Try
            ' Rename of UserDefined17 to UserDefinedDF17.
            m_strSQL = "SELECT UserDefined17 FROM DefinedFields;"
            ReadMain3()
            'if exists then data is read.

            m_strSQL = "ALTER TABLE DefinedFields" & _
                    " ADD COLUMN UserDefinedDF17 char(60);"
            WriteMain()

            m_strSQL = "UPDATE DefinedFields" & _
                    " SET UserDefinedDF17 = UserDefined17;"
            WriteMain()
            'delete original field name
            m_strSQL = "ALTER TABLE DefinedFields" & _
                    " DROP COLUMN UserDefined17;"
            WriteMain()
        Catch ex As Exception
        End Try
        'update status bar
        m_shoStatusBar += 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        Me.ProgressBar1.Value = m_shoStatusBar
        Me.ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor()
        Application.DoEvents()

        ' Rename UserDefined18 to UserDefinedDF18 *************
        Try
            ' Rename of UserDefined18 to UserDefinedDF18.
            m_strSQL = "SELECT UserDefined18 FROM DefinedFields;"
            ReadMain3()
            'if exists then data is read.

            m_strSQL = "ALTER TABLE DefinedFields" & _
                    " ADD COLUMN UserDefinedDF18 char(60);"
            WriteMain()

            m_strSQL = "UPDATE DefinedFields" & _
                    " SET UserDefinedDF18 = UserDefined18;"
            WriteMain()
            'delete original field name
            m_strSQL = "ALTER TABLE DefinedFields" & _
                    " DROP COLUMN UserDefined18;"
            WriteMain()
        Catch ex As Exception
        End Try
        'update status bar
        m_shoStatusBar += 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        Me.ProgressBar1.Value = m_shoStatusBar
        Me.ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor()
        Application.DoEvents()

        ' Rename UserDefined19 to UserDefinedDF19 *************
        Try
            ' Rename of UserDefined19 to UserDefinedDF19.
            m_strSQL = "SELECT UserDefined19 FROM DefinedFields;"
            ReadMain3()
            'if exists then data is read.

            m_strSQL = "ALTER TABLE DefinedFields" & _
                    " ADD COLUMN UserDefinedDF19 char(60);"
            WriteMain()

            m_strSQL = "UPDATE DefinedFields" & _
                    " SET UserDefinedDF19 = UserDefined19;"
            WriteMain()
            'delete original field name
            m_strSQL = "ALTER TABLE DefinedFields" & _
                    " DROP COLUMN UserDefined19;"
            WriteMain()
        Catch ex As Exception
        End Try
        'update status bar
        m_shoStatusBar += 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        Me.ProgressBar1.Value = m_shoStatusBar
        Me.ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor()
        Application.DoEvents()

        ' Rename UserDefined20 to UserDefinedDF20 *************
        Try
            ' Rename of UserDefined20 to UserDefinedDF20.
            m_strSQL = "SELECT UserDefined20 FROM DefinedFields;"
            ReadMain3()
            'if exists then data is read.

            m_strSQL = "ALTER TABLE DefinedFields" & _
                    " ADD COLUMN UserDefinedDF20 char(60);"
            WriteMain()

            m_strSQL = "UPDATE DefinedFields" & _
                    " SET UserDefinedDF20 = UserDefined20;"
            WriteMain()
            'delete original field name
            m_strSQL = "ALTER TABLE DefinedFields" & _
                    " DROP COLUMN UserDefined20;"
            WriteMain()
        Catch ex As Exception
        End Try
        'update status bar
        m_shoStatusBar += 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        Me.ProgressBar1.Value = m_shoStatusBar
        Me.ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor()
        Application.DoEvents()

        ' Rename UserDefined21 to UserDefinedDF21 *************
        Try
            ' Rename of UserDefined21 to UserDefinedDF21.
            m_strSQL = "SELECT UserDefined21 FROM DefinedFields;"
            ReadMain3()
            'if exists then data is read.

            m_strSQL = "ALTER TABLE DefinedFields" & _
                    " ADD COLUMN UserDefinedDF21 char(60);"
            WriteMain()

            m_strSQL = "UPDATE DefinedFields" & _
                    " SET UserDefinedDF21 = UserDefined21;"
            WriteMain()
            'delete original field name
            m_strSQL = "ALTER TABLE DefinedFields" & _
                    " DROP COLUMN UserDefined21;"
            WriteMain()
        Catch ex As Exception
        End Try
        'update status bar
        m_shoStatusBar += 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        Me.ProgressBar1.Value = m_shoStatusBar
        Me.ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor()
        Application.DoEvents()

        ' Rename UserDefined22 to UserDefinedDF22 *************
        Try
            ' Rename of UserDefined22 to UserDefinedDF22.
            m_strSQL = "SELECT UserDefined22 FROM DefinedFields;"
            ReadMain3()
            'if exists then data is read.

            m_strSQL = "ALTER TABLE DefinedFields" & _
                    " ADD COLUMN UserDefinedDF22 char(60);"
            WriteMain()

            m_strSQL = "UPDATE DefinedFields" & _
                    " SET UserDefinedDF22 = UserDefined22;"
            WriteMain()
            'delete original field name
            m_strSQL = "ALTER TABLE DefinedFields" & _
                    " DROP COLUMN UserDefined22;"
            WriteMain()
        Catch ex As Exception
        End Try
        'update status bar
        m_shoStatusBar += 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        Me.ProgressBar1.Value = m_shoStatusBar
        Me.ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor()
        Application.DoEvents()

        ' Rename UserDefined23 to UserDefinedDF23 *************
        Try
            ' Rename of UserDefined23 to UserDefinedDF23.
            m_strSQL = "SELECT UserDefined23 FROM DefinedFields;"
            ReadMain3()
            'if exists then data is read.

            m_strSQL = "ALTER TABLE DefinedFields" & _
                    " ADD COLUMN UserDefinedDF23 char(60);"
            WriteMain()

            m_strSQL = "UPDATE DefinedFields" & _
                    " SET UserDefinedDF23 = UserDefined23;"
            WriteMain()
            'delete original field name
            m_strSQL = "ALTER TABLE DefinedFields" & _
                    " DROP COLUMN UserDefined23;"
            WriteMain()
        Catch ex As Exception
        End Try
        'update status bar
        m_shoStatusBar += 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        Me.ProgressBar1.Value = m_shoStatusBar
        Me.ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor()
        Application.DoEvents()

        ' Rename UserDefined24 to UserDefinedDF24 *************
        Try
            ' Rename of UserDefined24 to UserDefinedDF24.
            m_strSQL = "SELECT UserDefined24 FROM DefinedFields;"
            ReadMain3()
            'if exists then data is read.

            m_strSQL = "ALTER TABLE DefinedFields" & _
                    " ADD COLUMN UserDefinedDF24 char(60);"
            WriteMain()

            m_strSQL = "UPDATE DefinedFields" & _
                    " SET UserDefinedDF24 = UserDefined24;"
            WriteMain()
            'delete original field name
            m_strSQL = "ALTER TABLE DefinedFields" & _
                    " DROP COLUMN UserDefined24;"
            WriteMain()
        Catch ex As Exception
        End Try
        'update status bar
        m_shoStatusBar += 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        Me.ProgressBar1.Value = m_shoStatusBar
        Me.ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor()
        Application.DoEvents()

        ' Rename UserDefined25 to UserDefinedDF25 *************
        Try
            ' Rename of UserDefined25 to UserDefinedDF25.
            m_strSQL = "SELECT UserDefined25 FROM DefinedFields;"
            ReadMain3()
            'if exists then data is read.

            m_strSQL = "ALTER TABLE DefinedFields" & _
                    " ADD COLUMN UserDefinedDF25 char(60);"
            WriteMain()

            m_strSQL = "UPDATE DefinedFields" & _
                    " SET UserDefinedDF25 = UserDefined25;"
            WriteMain()
            'delete original field name
            m_strSQL = "ALTER TABLE DefinedFields" & _
                    " DROP COLUMN UserDefined25;"
            WriteMain()
        Catch ex As Exception
        End Try
        'update status bar
        m_shoStatusBar += 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        Me.ProgressBar1.Value = m_shoStatusBar
        Me.ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor()
        Application.DoEvents()

        ' Rename UserDefined26 to UserDefinedDF26 *************
        Try
            ' Rename of UserDefined26 to UserDefinedDF26.
            m_strSQL = "SELECT UserDefined26 FROM DefinedFields;"
            ReadMain3()
            'if exists then data is read.

            m_strSQL = "ALTER TABLE DefinedFields" & _
                    " ADD COLUMN UserDefinedDF26 char(60);"
            WriteMain()

            m_strSQL = "UPDATE DefinedFields" & _
                    " SET UserDefinedDF26 = UserDefined26;"
            WriteMain()
            'delete original field name
            m_strSQL = "ALTER TABLE DefinedFields" & _
                    " DROP COLUMN UserDefined26;"
            WriteMain()
        Catch ex As Exception
        End Try
        'update status bar
        m_shoStatusBar += 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        Me.ProgressBar1.Value = m_shoStatusBar
        Me.ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor()
        Application.DoEvents()

        ' Rename UserDefined27 to UserDefinedDF27 *************
        Try
            ' Rename of UserDefined27 to UserDefinedDF27.
            m_strSQL = "SELECT UserDefined27 FROM DefinedFields;"
            ReadMain3()
            'if exists then data is read.

            m_strSQL = "ALTER TABLE DefinedFields" & _
                    " ADD COLUMN UserDefinedDF27 char(60);"
            WriteMain()

            m_strSQL = "UPDATE DefinedFields" & _
                    " SET UserDefinedDF27 = UserDefined27"
            WriteMain()
            'delete original field name
            m_strSQL = "ALTER TABLE DefinedFields" & _
                    " DROP COLUMN UserDefined27;"
            WriteMain()
        Catch ex As Exception
        End Try
        'update status bar
        m_shoStatusBar += 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        Me.ProgressBar1.Value = m_shoStatusBar
        Me.ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor()
        Application.DoEvents()

        ' Rename UserDefined28 to UserDefinedDF28 *************
        Try
            ' Rename of UserDefined28 to UserDefinedDF28.
            m_strSQL = "SELECT UserDefined28 FROM DefinedFields;"
            ReadMain3()
            'if exists then data is read.

            m_strSQL = "ALTER TABLE DefinedFields" & _
                    " ADD COLUMN UserDefinedDF28 char(60);"
            WriteMain()

            m_strSQL = "UPDATE DefinedFields" & _
                    " SET UserDefinedDF28 = UserDefined28;"
            WriteMain()
            'delete original field name
            m_strSQL = "ALTER TABLE DefinedFields" & _
                    " DROP COLUMN UserDefined28;"
            WriteMain()
        Catch ex As Exception
        End Try
        'update status bar
        m_shoStatusBar += 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        Me.ProgressBar1.Value = m_shoStatusBar
        Me.ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor()
        Application.DoEvents()

        ' Rename UserDefined29 to UserDefinedDF29 *************
        Try
            ' Rename of UserDefined29 to UserDefinedDF29.
            m_strSQL = "SELECT UserDefined29 FROM DefinedFields;"
            ReadMain3()
            'if exists then data is read.

            m_strSQL = "ALTER TABLE DefinedFields" & _
                    " ADD COLUMN UserDefinedDF29 char(60);"
            WriteMain()

            m_strSQL = "UPDATE DefinedFields" & _
                    " SET UserDefinedDF29 = UserDefined29;"
            WriteMain()
            'delete original field name
            m_strSQL = "ALTER TABLE DefinedFields" & _
                    " DROP COLUMN UserDefined29;"
            WriteMain()
        Catch ex As Exception
        End Try
        'update status bar
        m_shoStatusBar += 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        Me.ProgressBar1.Value = m_shoStatusBar
        Me.ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor()
        Application.DoEvents()

        ' Rename UserDefined30 to UserDefinedDF30 *************
        Try
            ' Last DefinedFields rename, UserDefined30 to UserDefinedDF30; DefinedLabels is
            ' handled next with the same thirty column numbers.
            m_strSQL = "SELECT UserDefined30 FROM DefinedFields;"
            ReadMain3()
            'if exists then data is read.

            m_strSQL = "ALTER TABLE DefinedFields" & _
                    " ADD COLUMN UserDefinedDF30 char(60);"
            WriteMain()

            m_strSQL = "UPDATE DefinedFields" & _
                    " SET UserDefinedDF30 = UserDefined30;"
            WriteMain()
            'delete original field name
            m_strSQL = "ALTER TABLE DefinedFields" & _
                    " DROP COLUMN UserDefined30;"
            WriteMain()
        Catch ex As Exception
        End Try
        'update status bar
        m_shoStatusBar += 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        ' Each of the sixty rename steps advances the counter once, whether or not its column was
        ' still there.
        Me.ProgressBar1.Value = m_shoStatusBar
        Me.ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor()
        Application.DoEvents()

        ' Rename DefinedLabels.UserDefined1 to UserDefinedDL1 *************
        Try
            ' DefinedLabels columns with the same UserDefined names are renamed with a DL suffix
            ' and a 20-character width, against DF and 60 characters in DefinedFields, so the two
            ' tables end up with distinct column names.
            m_strSQL = "SELECT UserDefined1 FROM DefinedLabels;"
            ' Probe for DefinedLabels.UserDefined1; a raised error skips the rest of this block
            ' through the empty Catch.
            ReadMain3()
            'if exists then data is read.

            m_strSQL = "ALTER TABLE DefinedLabels" & _
                    " ADD COLUMN UserDefinedDL1 char(20);"
            ' Adds the new 20-character label column before any data is moved.
            WriteMain()

            ' Copies every label value across in one statement with no WHERE clause.
            m_strSQL = "UPDATE DefinedLabels" & _
                    " SET UserDefinedDL1 = UserDefined1;"
            WriteMain()
            'delete original field name
            m_strSQL = "ALTER TABLE DefinedLabels" & _
                    " DROP COLUMN UserDefined1;"
            ' Drops the old label column only after the copy has completed.
            WriteMain()
        Catch ex As Exception
        End Try
        'update status bar
        m_shoStatusBar += 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        Me.ProgressBar1.Value = m_shoStatusBar
        Me.ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor()
        Application.DoEvents()

        ' Rename DefinedLabels.UserDefined2 to UserDefinedDL2 *************
        Try
            ' Rename of DefinedLabels.UserDefined2 to UserDefinedDL2.
            m_strSQL = "SELECT UserDefined2 FROM DefinedLabels;"
            ReadMain3()
            'if exists then data is read.

            m_strSQL = "ALTER TABLE DefinedLabels" & _
                    " ADD COLUMN UserDefinedDL2 char(20);"
            WriteMain()

            m_strSQL = "UPDATE DefinedLabels" & _
                    " SET UserDefinedDL2 = UserDefined2;"
            WriteMain()
            'delete original field name
            m_strSQL = "ALTER TABLE DefinedLabels" & _
                    " DROP COLUMN UserDefined2;"
            WriteMain()
        Catch ex As Exception
        End Try
        'update status bar
        m_shoStatusBar += 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        Me.ProgressBar1.Value = m_shoStatusBar
        Me.ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor()
        Application.DoEvents()

        ' Rename DefinedLabels.UserDefined3 to UserDefinedDL3 *************
        Try
            ' Rename of DefinedLabels.UserDefined3 to UserDefinedDL3.
            m_strSQL = "SELECT UserDefined3 FROM DefinedLabels;"
            ReadMain3()

            m_strSQL = "ALTER TABLE DefinedLabels" & _
                    " ADD COLUMN UserDefinedDL3 char(20);"
            WriteMain()

            m_strSQL = "UPDATE DefinedLabels" & _
                    " SET UserDefinedDL3 = UserDefined3;"
            WriteMain()

            m_strSQL = "ALTER TABLE DefinedLabels" & _
                    " DROP COLUMN UserDefined3;"
            WriteMain()
        Catch ex As Exception
        End Try
        'update status bar
        m_shoStatusBar += 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        Me.ProgressBar1.Value = m_shoStatusBar
        Me.ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor()
        Application.DoEvents()

        ' Rename DefinedLabels.UserDefined4 to UserDefinedDL4 *************
        Try
            ' Rename of DefinedLabels.UserDefined4 to UserDefinedDL4.
            m_strSQL = "SELECT UserDefined4 FROM DefinedLabels;"
            ReadMain3()

            m_strSQL = "ALTER TABLE DefinedLabels" & _
                    " ADD COLUMN UserDefinedDL4 char(20);"
            WriteMain()

            m_strSQL = "UPDATE DefinedLabels" & _
                    " SET UserDefinedDL4 = UserDefined4;"
            WriteMain()

            m_strSQL = "ALTER TABLE DefinedLabels" & _
                    " DROP COLUMN UserDefined4;"
            WriteMain()
        Catch ex As Exception
        End Try
        'update status bar
        m_shoStatusBar += 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        Me.ProgressBar1.Value = m_shoStatusBar
        Me.ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor()
        Application.DoEvents()

        ' Rename DefinedLabels.UserDefined5 to UserDefinedDL5 *************
        Try
            ' Rename of DefinedLabels.UserDefined5 to UserDefinedDL5.
            m_strSQL = "SELECT UserDefined5 FROM DefinedLabels;"
            ReadMain3()

            m_strSQL = "ALTER TABLE DefinedLabels" & _
                    " ADD COLUMN UserDefinedDL5 char(20);"
            WriteMain()

            m_strSQL = "UPDATE DefinedLabels" & _
                    " SET UserDefinedDL5 = UserDefined5;"
            WriteMain()

            m_strSQL = "ALTER TABLE DefinedLabels" & _
                    " DROP COLUMN UserDefined5;"
            WriteMain()
        Catch ex As Exception
        End Try
        'update status bar
        m_shoStatusBar += 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        Me.ProgressBar1.Value = m_shoStatusBar
        Me.ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor()
        Application.DoEvents()

        ' Rename DefinedLabels.UserDefined6 to UserDefinedDL6 *************
        Try
            ' Rename of DefinedLabels.UserDefined6 to UserDefinedDL6.
            m_strSQL = "SELECT UserDefined6 FROM DefinedLabels;"
            ReadMain3()

            m_strSQL = "ALTER TABLE DefinedLabels" & _
                    " ADD COLUMN UserDefinedDL6 char(20);"
            WriteMain()

            m_strSQL = "UPDATE DefinedLabels" & _
                    " SET UserDefinedDL6 = UserDefined6;"
            WriteMain()

            m_strSQL = "ALTER TABLE DefinedLabels" & _
                    " DROP COLUMN UserDefined6;"
            WriteMain()
        Catch ex As Exception
        End Try
        'update status bar
        m_shoStatusBar += 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        Me.ProgressBar1.Value = m_shoStatusBar
        Me.ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor()
        Application.DoEvents()

        ' Rename DefinedLabels.UserDefined7 to UserDefinedDL7 *************
        Try
            ' Rename of DefinedLabels.UserDefined7 to UserDefinedDL7.
            m_strSQL = "SELECT UserDefined7 FROM DefinedLabels;"
            ReadMain3()

            m_strSQL = "ALTER TABLE DefinedLabels" & _
                    " ADD COLUMN UserDefinedDL7 char(20);"
            WriteMain()

            m_strSQL = "UPDATE DefinedLabels" & _
                    " SET UserDefinedDL7 = UserDefined7;"
            WriteMain()

            m_strSQL = "ALTER TABLE DefinedLabels" & _
                    " DROP COLUMN UserDefined7;"
            WriteMain()
        Catch ex As Exception
        End Try
        'update status bar
        m_shoStatusBar += 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        Me.ProgressBar1.Value = m_shoStatusBar
        Me.ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor()
        Application.DoEvents()

        ' Rename DefinedLabels.UserDefined8 to UserDefinedDL8 *************
        Try
            ' Rename of DefinedLabels.UserDefined8 to UserDefinedDL8.
            m_strSQL = "SELECT UserDefined8 FROM DefinedLabels;"
            ReadMain3()

            m_strSQL = "ALTER TABLE DefinedLabels" & _
                    " ADD COLUMN UserDefinedDL8 char(20);"
            WriteMain()

            m_strSQL = "UPDATE DefinedLabels" & _
                    " SET UserDefinedDL8 = UserDefined8;"
            WriteMain()

            m_strSQL = "ALTER TABLE DefinedLabels" & _
                    " DROP COLUMN UserDefined8;"
            WriteMain()
        Catch ex As Exception
        End Try
        'update status bar
        m_shoStatusBar += 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        Me.ProgressBar1.Value = m_shoStatusBar
        Me.ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor()
        Application.DoEvents()

        ' Rename DefinedLabels.UserDefined9 to UserDefinedDL9 *************
        Try
            ' Rename of DefinedLabels.UserDefined9 to UserDefinedDL9.
            m_strSQL = "SELECT UserDefined9 FROM DefinedLabels;"
            ReadMain3()

            m_strSQL = "ALTER TABLE DefinedLabels" & _
                    " ADD COLUMN UserDefinedDL9 char(20);"
            WriteMain()

            m_strSQL = "UPDATE DefinedLabels" & _
                    " SET UserDefinedDL9 = UserDefined9;"
            WriteMain()

            m_strSQL = "ALTER TABLE DefinedLabels" & _
                    " DROP COLUMN UserDefined9;"
            WriteMain()
        Catch ex As Exception
        End Try
        'update status bar
        m_shoStatusBar += 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        Me.ProgressBar1.Value = m_shoStatusBar
        Me.ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor()
        Application.DoEvents()

        ' Rename DefinedLabels.UserDefined10 to UserDefinedDL10 *************
        Try
            ' Rename of DefinedLabels.UserDefined10 to UserDefinedDL10.
            m_strSQL = "SELECT UserDefined10 FROM DefinedLabels;"
            ReadMain3()

            m_strSQL = "ALTER TABLE DefinedLabels" & _
                    " ADD COLUMN UserDefinedDL10 char(20);"
            WriteMain()

            m_strSQL = "UPDATE DefinedLabels" & _
                    " SET UserDefinedDL10 = UserDefined10;"
            WriteMain()

            m_strSQL = "ALTER TABLE DefinedLabels" & _
                    " DROP COLUMN UserDefined10;"
            WriteMain()
        Catch ex As Exception
        End Try
        'update status bar
        m_shoStatusBar += 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        Me.ProgressBar1.Value = m_shoStatusBar
        Me.ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor()
        Application.DoEvents()

        ' Rename DefinedLabels.UserDefined11 to UserDefinedDL11 *************
        Try
            ' Rename of DefinedLabels.UserDefined11 to UserDefinedDL11.
            m_strSQL = "SELECT UserDefined11 FROM DefinedLabels;"
            ReadMain3()

            m_strSQL = "ALTER TABLE DefinedLabels" & _
                    " ADD COLUMN UserDefinedDL11 char(20);"
            WriteMain()

            m_strSQL = "UPDATE DefinedLabels" & _
                    " SET UserDefinedDL11 = UserDefined11;"
            WriteMain()

            m_strSQL = "ALTER TABLE DefinedLabels" & _
                    " DROP COLUMN UserDefined11;"
            WriteMain()
        Catch ex As Exception
        End Try
        'update status bar
        m_shoStatusBar += 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        Me.ProgressBar1.Value = m_shoStatusBar
        Me.ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor()
        Application.DoEvents()

        ' Rename DefinedLabels.UserDefined12 to UserDefinedDL12 *************
        Try
            ' Rename of DefinedLabels.UserDefined12 to UserDefinedDL12.
            m_strSQL = "SELECT UserDefined12 FROM DefinedLabels;"
            ReadMain3()

            m_strSQL = "ALTER TABLE DefinedLabels" & _
                    " ADD COLUMN UserDefinedDL12 char(20);"
            WriteMain()

            m_strSQL = "UPDATE DefinedLabels" & _
                    " SET UserDefinedDL12 = UserDefined12;"
            WriteMain()

            m_strSQL = "ALTER TABLE DefinedLabels" & _
                    " DROP COLUMN UserDefined12;"
            WriteMain()
        Catch ex As Exception
        End Try
        'update status bar
        m_shoStatusBar += 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        Me.ProgressBar1.Value = m_shoStatusBar
        Me.ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor()
        Application.DoEvents()

        ' Rename DefinedLabels.UserDefined13 to UserDefinedDL13 *************
        Try
            ' Rename of DefinedLabels.UserDefined13 to UserDefinedDL13.
            m_strSQL = "SELECT UserDefined13 FROM DefinedLabels;"
            ReadMain3()

            m_strSQL = "ALTER TABLE DefinedLabels" & _
                    " ADD COLUMN UserDefinedDL13 char(20);"
            WriteMain()

            m_strSQL = "UPDATE DefinedLabels" & _
                    " SET UserDefinedDL13 = UserDefined13;"
            WriteMain()

            m_strSQL = "ALTER TABLE DefinedLabels" & _
                    " DROP COLUMN UserDefined13;"
            WriteMain()
        Catch ex As Exception
        End Try
        'update status bar
        m_shoStatusBar += 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        Me.ProgressBar1.Value = m_shoStatusBar
        Me.ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor()
        Application.DoEvents()

        ' Rename DefinedLabels.UserDefined14 to UserDefinedDL14 *************
        Try
            ' Rename of DefinedLabels.UserDefined14 to UserDefinedDL14.
            m_strSQL = "SELECT UserDefined14 FROM DefinedLabels;"
            ReadMain3()

            m_strSQL = "ALTER TABLE DefinedLabels" & _
                    " ADD COLUMN UserDefinedDL14 char(20);"
            WriteMain()

            m_strSQL = "UPDATE DefinedLabels" & _
                    " SET UserDefinedDL14 = UserDefined14;"
            WriteMain()

            m_strSQL = "ALTER TABLE DefinedLabels" & _
                    " DROP COLUMN UserDefined14;"
            WriteMain()
        Catch ex As Exception
        End Try
        'update status bar
        m_shoStatusBar += 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        Me.ProgressBar1.Value = m_shoStatusBar
        Me.ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor()
        Application.DoEvents()

        ' Rename DefinedLabels.UserDefined15 to UserDefinedDL15 *************
        Try
            ' Rename of DefinedLabels.UserDefined15 to UserDefinedDL15.
            m_strSQL = "SELECT UserDefined15 FROM DefinedLabels;"
            ReadMain3()

            m_strSQL = "ALTER TABLE DefinedLabels" & _
                    " ADD COLUMN UserDefinedDL15 char(20);"
            WriteMain()

            m_strSQL = "UPDATE DefinedLabels" & _
                    " SET UserDefinedDL15 = UserDefined15;"
            WriteMain()

            m_strSQL = "ALTER TABLE DefinedLabels" & _
                    " DROP COLUMN UserDefined15;"
            WriteMain()
        Catch ex As Exception
        End Try
        'update status bar
        m_shoStatusBar += 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        Me.ProgressBar1.Value = m_shoStatusBar
        Me.ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor()
        Application.DoEvents()

        ' Rename DefinedLabels.UserDefined16 to UserDefinedDL16 *************
        Try
            ' Rename of DefinedLabels.UserDefined16 to UserDefinedDL16.
            m_strSQL = "SELECT UserDefined16 FROM DefinedLabels;"
            ReadMain3()

            m_strSQL = "ALTER TABLE DefinedLabels" & _
                    " ADD COLUMN UserDefinedDL16 char(20);"
            WriteMain()

            m_strSQL = "UPDATE DefinedLabels" & _
                    " SET UserDefinedDL16 = UserDefined16;"
            WriteMain()

            m_strSQL = "ALTER TABLE DefinedLabels" & _
                    " DROP COLUMN UserDefined16;"
            WriteMain()
        Catch ex As Exception
        End Try
        'update status bar
        m_shoStatusBar += 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        Me.ProgressBar1.Value = m_shoStatusBar
        Me.ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor()
        Application.DoEvents()

        ' Rename DefinedLabels.UserDefined17 to UserDefinedDL17 *************
        Try
            ' Rename of DefinedLabels.UserDefined17 to UserDefinedDL17.
            m_strSQL = "SELECT UserDefined17 FROM DefinedLabels;"
            ReadMain3()

            m_strSQL = "ALTER TABLE DefinedLabels" & _
                    " ADD COLUMN UserDefinedDL17 char(20);"
            WriteMain()

            m_strSQL = "UPDATE DefinedLabels" & _
                    " SET UserDefinedDL17 = UserDefined17;"
            WriteMain()

            m_strSQL = "ALTER TABLE DefinedLabels" & _
                    " DROP COLUMN UserDefined17;"
            WriteMain()
        Catch ex As Exception
        End Try
        'update status bar
        m_shoStatusBar += 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        Me.ProgressBar1.Value = m_shoStatusBar
        Me.ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor()
        Application.DoEvents()

        ' Rename DefinedLabels.UserDefined18 to UserDefinedDL18 *************
        Try
            ' Rename of DefinedLabels.UserDefined18 to UserDefinedDL18.
            m_strSQL = "SELECT UserDefined18 FROM DefinedLabels;"
            ReadMain3()

            m_strSQL = "ALTER TABLE DefinedLabels" & _
                    " ADD COLUMN UserDefinedDL18 char(20);"
            WriteMain()

            m_strSQL = "UPDATE DefinedLabels" & _
                    " SET UserDefinedDL18 = UserDefined18;"
            WriteMain()

            m_strSQL = "ALTER TABLE DefinedLabels" & _
                    " DROP COLUMN UserDefined18;"
            WriteMain()
        Catch ex As Exception
        End Try
        'update status bar
        m_shoStatusBar += 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        Me.ProgressBar1.Value = m_shoStatusBar
        Me.ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor()
        Application.DoEvents()

        ' Rename DefinedLabels.UserDefined19 to UserDefinedDL19 *************
        Try
            ' Rename of DefinedLabels.UserDefined19 to UserDefinedDL19.
            m_strSQL = "SELECT UserDefined19 FROM DefinedLabels;"
            ReadMain3()

            m_strSQL = "ALTER TABLE DefinedLabels" & _
                    " ADD COLUMN UserDefinedDL19 char(20);"
            WriteMain()

            m_strSQL = "UPDATE DefinedLabels" & _
                    " SET UserDefinedDL19 = UserDefined19;"
            WriteMain()

            m_strSQL = "ALTER TABLE DefinedLabels" & _
                    " DROP COLUMN UserDefined19;"
            WriteMain()
        Catch ex As Exception
        End Try
        'update status bar
        m_shoStatusBar += 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        Me.ProgressBar1.Value = m_shoStatusBar
        Me.ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor()
        Application.DoEvents()

        ' Rename DefinedLabels.UserDefined20 to UserDefinedDL20 *************
        Try
            ' Rename of DefinedLabels.UserDefined20 to UserDefinedDL20.
            m_strSQL = "SELECT UserDefined20 FROM DefinedLabels;"
            ReadMain3()

            m_strSQL = "ALTER TABLE DefinedLabels" & _
                    " ADD COLUMN UserDefinedDL20 char(20);"
            WriteMain()

            m_strSQL = "UPDATE DefinedLabels" & _
                    " SET UserDefinedDL20 = UserDefined20;"
            WriteMain()

            m_strSQL = "ALTER TABLE DefinedLabels" & _
                    " DROP COLUMN UserDefined20;"
            WriteMain()
        Catch ex As Exception
        End Try
        'update status bar
        m_shoStatusBar += 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        Me.ProgressBar1.Value = m_shoStatusBar
        Me.ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor()
        Application.DoEvents()

        ' Rename DefinedLabels.UserDefined21 to UserDefinedDL21 *************
        Try
            ' Rename of DefinedLabels.UserDefined21 to UserDefinedDL21.
            m_strSQL = "SELECT UserDefined21 FROM DefinedLabels;"
            ReadMain3()

            m_strSQL = "ALTER TABLE DefinedLabels" & _
                    " ADD COLUMN UserDefinedDL21 char(20);"
            WriteMain()

            m_strSQL = "UPDATE DefinedLabels" & _
                    " SET UserDefinedDL21 = UserDefined21;"
            WriteMain()

            m_strSQL = "ALTER TABLE DefinedLabels" & _
                    " DROP COLUMN UserDefined21;"
            WriteMain()
        Catch ex As Exception
        End Try
        'update status bar
        m_shoStatusBar += 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        Me.ProgressBar1.Value = m_shoStatusBar
        Me.ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor()
        Application.DoEvents()

        ' Rename DefinedLabels.UserDefined22 to UserDefinedDL22 *************
        Try
            ' Rename of DefinedLabels.UserDefined22 to UserDefinedDL22.
            m_strSQL = "SELECT UserDefined22 FROM DefinedLabels;"
            ReadMain3()

            m_strSQL = "ALTER TABLE DefinedLabels" & _
                    " ADD COLUMN UserDefinedDL22 char(20);"
            WriteMain()

            m_strSQL = "UPDATE DefinedLabels" & _
                    " SET UserDefinedDL22 = UserDefined22;"
            WriteMain()

            m_strSQL = "ALTER TABLE DefinedLabels" & _
                    " DROP COLUMN UserDefined22;"
            WriteMain()
        Catch ex As Exception
        End Try
        'update status bar
        m_shoStatusBar += 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        Me.ProgressBar1.Value = m_shoStatusBar
        Me.ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor()
        Application.DoEvents()

        ' Rename DefinedLabels.UserDefined23 to UserDefinedDL23 *************
        Try
            ' Rename of DefinedLabels.UserDefined23 to UserDefinedDL23.
            m_strSQL = "SELECT UserDefined23 FROM DefinedLabels;"
            ReadMain3()

            m_strSQL = "ALTER TABLE DefinedLabels" & _
                    " ADD COLUMN UserDefinedDL23 char(20);"
            WriteMain()

            m_strSQL = "UPDATE DefinedLabels" & _
                    " SET UserDefinedDL23 = UserDefined23;"
            WriteMain()

            m_strSQL = "ALTER TABLE DefinedLabels" & _
                    " DROP COLUMN UserDefined23;"
            WriteMain()
        Catch ex As Exception
        End Try
        'update status bar
        m_shoStatusBar += 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        Me.ProgressBar1.Value = m_shoStatusBar
        Me.ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor()
        Application.DoEvents()

        ' Rename DefinedLabels.UserDefined24 to UserDefinedDL24 *************
        Try
            ' Rename of DefinedLabels.UserDefined24 to UserDefinedDL24.
            m_strSQL = "SELECT UserDefined24 FROM DefinedLabels;"
            ReadMain3()

            m_strSQL = "ALTER TABLE DefinedLabels" & _
                    " ADD COLUMN UserDefinedDL24 char(20);"
            WriteMain()

            m_strSQL = "UPDATE DefinedLabels" & _
                    " SET UserDefinedDL24 = UserDefined24;"
            WriteMain()

            m_strSQL = "ALTER TABLE DefinedLabels" & _
                    " DROP COLUMN UserDefined24;"
            WriteMain()
        Catch ex As Exception
        End Try
        'update status bar
        m_shoStatusBar += 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        Me.ProgressBar1.Value = m_shoStatusBar
        Me.ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor()
        Application.DoEvents()

        ' Rename DefinedLabels.UserDefined25 to UserDefinedDL25 *************
        Try
            ' Rename of DefinedLabels.UserDefined25 to UserDefinedDL25.
            m_strSQL = "SELECT UserDefined25 FROM DefinedLabels;"
            ReadMain3()

            m_strSQL = "ALTER TABLE DefinedLabels" & _
                    " ADD COLUMN UserDefinedDL25 char(20);"
            WriteMain()

            m_strSQL = "UPDATE DefinedLabels" & _
                    " SET UserDefinedDL25 = UserDefined25;"
            WriteMain()

            m_strSQL = "ALTER TABLE DefinedLabels" & _
                    " DROP COLUMN UserDefined25;"
            WriteMain()
        Catch ex As Exception
        End Try
        'update status bar
        m_shoStatusBar += 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        Me.ProgressBar1.Value = m_shoStatusBar
        Me.ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor()
        Application.DoEvents()

        ' Rename DefinedLabels.UserDefined26 to UserDefinedDL26 *************
        Try
            ' Rename of DefinedLabels.UserDefined26 to UserDefinedDL26.
            m_strSQL = "SELECT UserDefined26 FROM DefinedLabels;"
            ReadMain3()

            m_strSQL = "ALTER TABLE DefinedLabels" & _
                    " ADD COLUMN UserDefinedDL26 char(20);"
            WriteMain()

            m_strSQL = "UPDATE DefinedLabels" & _
                    " SET UserDefinedDL26 = UserDefined26;"
            WriteMain()

            m_strSQL = "ALTER TABLE DefinedLabels" & _
                    " DROP COLUMN UserDefined26;"
            WriteMain()
        Catch ex As Exception
        End Try
        'update status bar
        m_shoStatusBar += 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        Me.ProgressBar1.Value = m_shoStatusBar
        Me.ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor()
        Application.DoEvents()

        ' Rename DefinedLabels.UserDefined27 to UserDefinedDL27 *************
        Try
            ' Rename of DefinedLabels.UserDefined27 to UserDefinedDL27.
            m_strSQL = "SELECT UserDefined27 FROM DefinedLabels;"
            ReadMain3()

            m_strSQL = "ALTER TABLE DefinedLabels" & _
                    " ADD COLUMN UserDefinedDL27 char(20);"
            WriteMain()

            m_strSQL = "UPDATE DefinedLabels" & _
                    " SET UserDefinedDL27 = UserDefined27"
            WriteMain()

            m_strSQL = "ALTER TABLE DefinedLabels" & _
                    " DROP COLUMN UserDefined27;"
            WriteMain()
        Catch ex As Exception
        End Try
        'update status bar
        m_shoStatusBar += 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        Me.ProgressBar1.Value = m_shoStatusBar
        Me.ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor()
        Application.DoEvents()

        ' Rename DefinedLabels.UserDefined28 to UserDefinedDL28 *************
        Try
            ' Rename of DefinedLabels.UserDefined28 to UserDefinedDL28.
            m_strSQL = "SELECT UserDefined28 FROM DefinedLabels;"
            ReadMain3()

            m_strSQL = "ALTER TABLE DefinedLabels" & _
                    " ADD COLUMN UserDefinedDL28 char(20);"
            WriteMain()

            m_strSQL = "UPDATE DefinedLabels" & _
                    " SET UserDefinedDL28 = UserDefined28;"
            WriteMain()

            m_strSQL = "ALTER TABLE DefinedLabels" & _
                    " DROP COLUMN UserDefined28;"
            WriteMain()
        Catch ex As Exception
        End Try
        'update status bar
        m_shoStatusBar += 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        Me.ProgressBar1.Value = m_shoStatusBar
        Me.ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor()
        Application.DoEvents()

        ' Rename DefinedLabels.UserDefined29 to UserDefinedDL29 *************
        Try
            ' Rename of DefinedLabels.UserDefined29 to UserDefinedDL29.
            m_strSQL = "SELECT UserDefined29 FROM DefinedLabels;"
            ReadMain3()

            m_strSQL = "ALTER TABLE DefinedLabels" & _
                    " ADD COLUMN UserDefinedDL29 char(20);"
            WriteMain()

            m_strSQL = "UPDATE DefinedLabels" & _
                    " SET UserDefinedDL29 = UserDefined29;"
            WriteMain()

            m_strSQL = "ALTER TABLE DefinedLabels" & _
                    " DROP COLUMN UserDefined29;"
            WriteMain()
        Catch ex As Exception
        End Try
        'update status bar
        m_shoStatusBar += 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        Me.ProgressBar1.Value = m_shoStatusBar
        Me.ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor()
        Application.DoEvents()

        ' Rename DefinedLabels.UserDefined30 to UserDefinedDL30 *************
        Try
            ' Last DefinedLabels rename, UserDefined30 to UserDefinedDL30.
            m_strSQL = "SELECT UserDefined30 FROM DefinedLabels;"
            ReadMain3()

            m_strSQL = "ALTER TABLE DefinedLabels" & _
                    " ADD COLUMN UserDefinedDL30 char(20);"
            WriteMain()

            m_strSQL = "UPDATE DefinedLabels" & _
                    " SET UserDefinedDL30 = UserDefined30;"
            WriteMain()

            m_strSQL = "ALTER TABLE DefinedLabels" & _
                    " DROP COLUMN UserDefined30;"
            WriteMain()
        Catch ex As Exception
        End Try
        'update status bar
        m_shoStatusBar += 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        Me.ProgressBar1.Value = m_shoStatusBar
        Me.ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor()
        Application.DoEvents()

        Try
            ' From here the probes go through ReadMain3 and the changes through WriteMain rather
            ' than inline adapter and command calls; the marker logic is the same as in the
            ' earlier widening steps.
            m_strSQL = "SELECT SubPrime20110719 FROM DBChanges;"
            ' Control reaches the Catch only if ReadMain3 lets the exception out; the widening
            ' below depends on that.
            ReadMain3()
        Catch ex As Exception
            ' Widens DebtorIdNumber on SubPrime and then SubPrime2 under one marker. If the second
            ' ALTER raises, the first has already taken effect, no marker is written and both are
            ' attempted again on the next run.
            m_strSQL = "ALTER TABLE SubPrime" & _
                       " ALTER COLUMN DebtorIdNumber Char(25);"
            WriteMain()

            m_strSQL = "ALTER TABLE SubPrime2" & _
                      " ALTER COLUMN DebtorIdNumber Char(25);"
            WriteMain()

            ' One marker covers both SubPrime tables, so neither is recorded as done until both
            ' ALTERs have returned.
            m_strSQL = "ALTER TABLE DBChanges" & _
                        " ADD COLUMN SubPrime20110719 Char(1);"
            WriteMain()
        End Try
        'update status bar
        m_shoStatusBar += 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        Me.ProgressBar1.Value = m_shoStatusBar
        Me.ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor()
        Application.DoEvents()

        ' Add/Update Payment1 fields.
        Try
            ' Probe for the Payment1 step, whose work is done by CorrectPayment1 rather than
            ' inline SQL.
            m_strSQL = "SELECT Payment120110720 FROM DBChanges;"
            ReadMain3()
        Catch ex As Exception
            ' The marker below is written only if CorrectPayment1 returns without raising; an
            ' exception from it leaves the method with this step still pending.
            CorrectPayment1()

            ' Records that CorrectPayment1 has run for this database.
            m_strSQL = "ALTER TABLE DBChanges" & _
                       " ADD COLUMN Payment120110720 Char(1);"
            WriteMain()
        End Try
        'update status bar
        m_shoStatusBar += 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        Me.ProgressBar1.Value = m_shoStatusBar
        Me.ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor()
        Application.DoEvents()

        'Add IDNumber fields to Debtors, and Garnishments
        'to control duplicate names, and SSN.
        Try
            ' Probes Garnishments for DebtorID1 directly instead of a DBChanges marker; the
            ' columns added below act as the marker, so once they exist this whole step is
            ' skipped.
            m_strSQL = "SELECT DebtorID1 FROM Garnishments;"
            ' Any failure of this read, not only a missing DebtorID1, starts the migration below.
            ReadMain3()
        Catch ex As Exception
            'file doesn't have field!!
            'Need to add IDNumber fields.

            If True Then
                'Add Data fields
                '
                m_strSQL = "ALTER TABLE Garnishments" & _
                       " ADD COLUMN DebtorID1 Char(25);"
                ' Adds four Char(25) columns, one per debtor SSN slot, sized to match the widened
                ' Debtors.IdNumber. DebtorID1 is added first, so if a later ADD raises, DebtorID1
                ' already exists and the next run's probe succeeds and skips the rest of this
                ' step.
                WriteMain()

                m_strSQL = "ALTER TABLE Garnishments" & _
                       " ADD COLUMN DebtorID2 Char(25);"
                WriteMain()

                m_strSQL = "ALTER TABLE Garnishments" & _
                       " ADD COLUMN DebtorID3 Char(25);"
                WriteMain()

                m_strSQL = "ALTER TABLE Garnishments" & _
                       " ADD COLUMN DebtorID4 Char(25);"
                WriteMain()
                '

                'Update Data.
                '1.  Reset active execufion status.
                m_strSQL = "UPDATE Debtors" & _
                    " SET Active_Execution = FALSE;"
                ' Clears Active_Execution on every debtor before the loop, so afterwards only
                ' debtors found on at least one active garnishment are TRUE; a debtor whose
                ' garnishments are all inactive, or who is on none, stays FALSE.
                WriteMain()

                ' rowIndex3 walks the garnishment rows, and intCount8 walks the four SSN slots of
                ' the current row.
                Dim rowIndex3 As Integer
                ' Declared with upper bound 4, giving indexes 0 through 4; only 1 through 4 are
                ' used, so each index matches the slot number in the column names.
                Dim strDSSNI(4) As String
                Dim strActive As String
                Dim intCount8 As Short

                'Set statement to retrive all records.
                m_strSQL = "SELECT DebtorSSN1, DebtorSSN2, DebtorSSN3, DebtorSSN4,"
                ' Reads the four SSN slots and the active flag of every garnishment; the loop
                ' takes these rows from m_recSelectMain3, the table it relies on ReadMain3 to
                ' fill.
                m_strSQL = m_strSQL & " ActiveGarnishment FROM Garnishments;"
                'Set operation to retrive all records.
                ReadMain3()
                ' With no garnishments the loop is skipped, which leaves every debtor's
                ' Active_Execution FALSE and all four new ID columns empty.
                If m_recSelectMain3.Rows.Count > 0 Then
                    ' rowIndex3 is an Integer, so this loop covers every garnishment row read.
                    For rowIndex3 = 0 To m_recSelectMain3.Rows.Count - 1 Step 1
                        ' Each slot is trimmed, so a slot holding only spaces becomes empty and is
                        ' skipped by the slot check below.
                        strDSSNI(1) = Trim(m_recSelectMain3.Rows(rowIndex3).Item("DebtorSSN1").ToString())
                        strDSSNI(2) = Trim(m_recSelectMain3.Rows(rowIndex3).Item("DebtorSSN2").ToString())
                        strDSSNI(3) = Trim(m_recSelectMain3.Rows(rowIndex3).Item("DebtorSSN3").ToString())
                        strDSSNI(4) = Trim(m_recSelectMain3.Rows(rowIndex3).Item("DebtorSSN4").ToString())

                        ' ActiveGarnishment is reduced to the text TRUE or FALSE. A boolean
                        ' field's ToString gives True or False, which UCase turns into TRUE or
                        ' FALSE; a null gives an empty string and so counts as FALSE.
                        strActive = Trim(m_recSelectMain3.Rows(rowIndex3).Item("ActiveGarnishment").ToString())
                        If UCase(strActive) = "TRUE" Then
                            strActive = "TRUE"
                        Else
                            strActive = "FALSE"
                        End If

                        'loop through 4 possible debtor positions
                        For intCount8 = 1 To 4 Step 1
                            ' A string compares greater than the empty string exactly when it is
                            ' non-empty, so empty slots are skipped. For example, a row with SSNs
                            ' only in slots 1 and 3 runs the debtor lookup twice.
                            If strDSSNI(intCount8) > "" Then
                                'open file based on specific index
                                m_strSQL = "SELECT IdNumber FROM Debtors"
                                ' Looks up the debtor whose D_SSN equals this slot's SSN, with
                                ' apostrophes doubled for the SQL literal.
                                m_strSQL = m_strSQL & " WHERE D_SSN = '" & Replace(strDSSNI(intCount8), "'", "''") & "';"
                                If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                                    GetConnection()
                                End If
                                ' Uses m_daDataAdapter and m_recSelect, not the Main3 pair,
                                ' because m_recSelectMain3 holds the garnishment rows the outer
                                ' loop is still walking, and clearing or refilling it here would
                                ' change those rows mid-loop.
                                m_daDataAdapter = New OleDb.OleDbDataAdapter(m_strSQL, m_Connection)
                                m_recSelect.Clear()
                                m_daDataAdapter.Fill(m_recSelect)
                                ' If several debtors share the SSN, only the first row returned
                                ' supplies the ID; if none matches, nothing is written for this
                                ' slot and its DebtorID column keeps whatever it held.
                                If m_recSelect.Rows.Count > 0 Then
                                    'Save DebtorIDNumber to garnishment.
                                    strIdNumber = Trim(m_recSelect.Rows(0).Item("IdNumber").ToString())
                                    '
                                    m_strSQL = "UPDATE Garnishments SET"
                                    ' Each UPDATE writes the ID column that matches the SSN slot it
                                    ' tests, DebtorID1 through DebtorID4.
                                    m_strSQL = m_strSQL & " DebtorID1"
                                    ' The found ID is written into every garnishment, not only the
                                    ' current row, that holds this SSN in the tested slot, so an
                                    ' SSN in slot 3 of one garnishment also fills DebtorID1 of
                                    ' another where it sits in slot 1. Meeting the same SSN on a
                                    ' later row repeats these writes with the same value.
                                    m_strSQL = m_strSQL & " = '" & Replace(strIdNumber, "'", "''") & "'"
                                    m_strSQL = m_strSQL & " WHERE DebtorSSN1 = '" & Replace(strDSSNI(intCount8), "'", "''") & "';"
                                    WriteMain()
                                    m_strSQL = "UPDATE Garnishments SET"
                                    m_strSQL = m_strSQL & " DebtorID2"
                                    m_strSQL = m_strSQL & " = '" & Replace(strIdNumber, "'", "''") & "'"
                                    m_strSQL = m_strSQL & " WHERE DebtorSSN2 = '" & Replace(strDSSNI(intCount8), "'", "''") & "';"
                                    WriteMain()
                                    m_strSQL = "UPDATE Garnishments SET"
                                    m_strSQL = m_strSQL & " DebtorID3"
                                    m_strSQL = m_strSQL & " = '" & Replace(strIdNumber, "'", "''") & "'"
                                    m_strSQL = m_strSQL & " WHERE DebtorSSN3 = '" & Replace(strDSSNI(intCount8), "'", "''") & "';"
                                    WriteMain()
                                    m_strSQL = "UPDATE Garnishments SET"
                                    m_strSQL = m_strSQL & " DebtorID4"
                                    m_strSQL = m_strSQL & " = '" & Replace(strIdNumber, "'", "''") & "'"
                                    m_strSQL = m_strSQL & " WHERE DebtorSSN4 = '" & Replace(strDSSNI(intCount8), "'", "''") & "';"
                                    WriteMain()

                                    'Update Active Execution.
                                    '
                                    If strActive = "TRUE" Then
                                    ' strActive is always TRUE inside this If and is concatenated
                                    ' without quotes, so the statement sets Active_Execution with
                                    ' the boolean literal TRUE.
                                    m_strSQL = "UPDATE Debtors" & _
                                      " SET Active_Execution ="
                                    m_strSQL = m_strSQL & strActive
                                    ' This update runs only for active garnishment rows, so a
                                    ' debtor named on any active garnishment stays TRUE after the
                                    ' reset above.
                                    m_strSQL = m_strSQL & " WHERE IdNumber = '" & Replace(strIdNumber, "'", "''") & "';"
                                    WriteMain()
                                    End If
                                Else
                                    '?orphan?
                                End If
                            End If
                        Next intCount8
                    Next rowIndex3
                End If
                '
            End If


        End Try
        'update status bar
        m_shoStatusBar += 1
        ' The counter is not reset when the method ends, so its final value stays in
        ' m_shoStatusBar after this last advance.
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        Me.ProgressBar1.Value = m_shoStatusBar
        Me.ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor()
        Application.DoEvents()
    End Sub
End Class
