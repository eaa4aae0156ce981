' Fills fifteen search lists on this form with debtor accounts that are due for each kind of
' search, reading from the one database p_shoDataBase selects. PopulateLists loops over search
' numbers 1 to 15. For each number it builds a query from shared Debtors, DebtorIndex and Judgment
' joins plus that search's own columns and checkboxes, then fills the shared table m_recSelect
' through m_daDataAdapter. Each row is tested against per-search setting arrays indexed by the
' search number. Rows that pass become fixed-width text entries in the matching lstSearch list,
' and their count goes to the matching lblNumberDue label.
Imports System.Data.SqlClient
Imports Microsoft.Win32
Imports System.Management
Imports System.Drawing.Printing
Imports CrystalDecisions
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.Shared
Partial Public Class frmRPWIP
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the form's checkboxes, the worker selection and the per-search settings at the moment
    ''' it is called, and rebuilds all fifteen lists and labels, so calling it again refreshes them.
    ''' When it returns, m_recSelect holds the rows of search 15 and m_daDataAdapter is the adapter
    ''' built for that last query.
    ''' </summary>
    Private Sub PopulateLists()
        '   This procedure will scan the Judgment and Collection files of each database and
        '   build the lists of debtors to be searched.
        cmdClose.Enabled = False
        cmdReset.Enabled = False
        ' The worker list is locked as well. Its text is read only once, before the loop, so a
        ' change made during the run would leave the lists out of step with the selection shown.
        lstWhoAssigned.Enabled = False
        cmdEnlarge1.Enabled = False
        cmdEnlarge2.Enabled = False
        cmdEnlarge3.Enabled = False
        cmdEnlarge4.Enabled = False
        cmdEnlarge5.Enabled = False
        cmdEnlarge6.Enabled = False
        cmdEnlarge7.Enabled = False
        cmdEnlarge8.Enabled = False
        cmdEnlarge9.Enabled = False
        cmdEnlarge10.Enabled = False
        cmdEnlarge11.Enabled = False
        cmdEnlarge12.Enabled = False
        cmdEnlarge13.Enabled = False
        cmdEnlarge14.Enabled = False
        cmdEnlarge15.Enabled = False
        cmdNotEnlarged.Enabled = False
        ' All fifteen lists are emptied here and are only ever appended to below, so every run
        ' builds them from nothing rather than merging with earlier results.
        lstSearch_01.Items.Clear()
        lstSearch_02.Items.Clear()
        lstSearch_03.Items.Clear()
        lstSearch_04.Items.Clear()
        lstSearch_05.Items.Clear()
        lstSearch_06.Items.Clear()
        lstSearch_07.Items.Clear()
        lstSearch_08.Items.Clear()
        lstSearch_09.Items.Clear()
        lstSearch_10.Items.Clear()
        lstSearch_11.Items.Clear()
        lstSearch_12.Items.Clear()
        lstSearch_13.Items.Clear()
        lstSearch_14.Items.Clear()
        lstSearch_15.Items.Clear()
        ' This method never sets Step or Maximum. The bar is stepped twice per search number and
        ' wrapped back to zero whenever it reaches Maximum, so it cycles as an activity indicator
        ' rather than measuring how far the run has got.
        ProgressBar1.Minimum = 0
        ProgressBar1.Value = 0
        ' Panel2 stays visible for the whole run and is hidden at the very end. DoEvents gives it
        ' a chance to paint before the first query blocks the UI thread.
        Panel2.Visible = True
        System.Windows.Forms.Application.DoEvents()
        ' The database number is copied once, so every query, connection and list entry in this
        ' run refers to the same database even if p_shoDataBase changes while DoEvents is
        ' processing events. Only the values 1 to 5 have a connection branch below.
        Dim shoCurrentDataBase As Short = p_shoDataBase
        Dim shoAddressSearchNumber As Short
        Dim shoCounter As Short
        Dim lngCount As Long
        Dim strReviewDate As String
        Dim shoJudgment As Short
        Dim shoCollection As Short
        Dim shoIsDue As Short
        Dim shoDays As Short
        Dim shoShowAccount As Short
        Dim strShowAccountName As String
        Dim strExtra As String
        Dim strCheck As String
        ' This value acts as a filter switch. With 1, every query gets a condition on
        ' Judgment.WhoAssigned; with 0, that condition is left out. It starts at 1, so by default
        ' only accounts assigned to strWhichWorker are listed.
        Dim shoIsAdmin As Short = 1
        Dim strAssignedWorker As String
        ' The default worker for the filter is the user ID held for the chosen database in
        ' p_strUserID.
        Dim strWhichWorker As String = p_strUserID(shoCurrentDataBase)
        ' The worker filter is dropped only when chkAdmin is ticked and the user's admin flag for
        ' this database is 1. Ticking the box without that flag changes nothing.
        If chkAdmin.Checked = True And p_shoIsAdmin(shoCurrentDataBase) = 1 Then shoIsAdmin = 0
        ' A worker picked in the visible lstWhoAssigned list overrides both cases above: the
        ' filter is switched back on and uses the trimmed picked name. So an administrator with
        ' chkAdmin ticked who picks a worker sees only that worker's accounts, and a non-empty
        ' Text test means a blank selection is ignored.
        If lstWhoAssigned.Visible = True And lstWhoAssigned.Text > "" Then
            shoIsAdmin = 1
            strWhichWorker = Trim(lstWhoAssigned.Text)
        End If
        ' Runs one pass per search number from 1 to 15. Each pass runs its own query and writes
        ' only to the list and label carrying that number. shoCounter is reset for every pass, so
        ' each label counts only its own list.
        For shoAddressSearchNumber = 1 To 15
            ProgressBar1.PerformStep()
            ProgressBar1.Refresh()
            ' When Value reaches Maximum it is put back to 0, so later PerformStep calls keep
            ' visibly moving the bar instead of sitting at full.
            If ProgressBar1.Value = ProgressBar1.Maximum Then ProgressBar1.Value = 0
            System.Windows.Forms.Application.DoEvents()
            shoCounter = 0
            If chkSeeIndy.Checked = False Then
            End If
            ProgressBar1.PerformStep()
            ProgressBar1.Refresh()
            If ProgressBar1.Value = ProgressBar1.Maximum Then ProgressBar1.Value = 0
            System.Windows.Forms.Application.DoEvents()
            ' The query opens with the columns every search needs. The string ends on a trailing
            ' comma, which the Select Case below completes with the current search's date and
            ' needed columns. DISTINCT collapses rows the joins would otherwise repeat with
            ' identical selected values.
            strCheck = "SELECT DISTINCT debtors.D_last_NAME, debtors.D_FIRST_NAME,"
            strCheck = strCheck + " debtors.idnumber, debtors.judgment,"
            strCheck = strCheck + " debtors.collection, debtors.VerifiedAddress,"
            strCheck = strCheck + " debtors.Active_Payment, debtors.Active_Execution,"
            strCheck = strCheck + " debtors.Dead_End, debtors.SSI, Judgment.WhoAssigned,"
            ' All fifteen branches build the same joins and filters. They differ only in which
            ' date and needed columns are selected and sorted on, and in which pair of chkNeedSSN
            ' and chkNeedDOB boxes applies. A change to the shared part has to be repeated in
            ' every branch.
            Select Case shoAddressSearchNumber
                Case 1
                    ' Search 1 uses the skiptrace_date and skiptrace_needed columns where the
                    ' other searches use their numbered SearchNN columns. The row loop below reads
                    ' these column names for search 1.
                    strCheck = strCheck + " debtors.skiptrace_date, debtors.skiptrace_needed,"
                    strCheck = strCheck + " debtors.VerifiedAddress"
                    ' Debtors and DebtorIndex are matched on both IDNumber and OnlineID, and
                    ' DebtorIndex and Judgment on AccountNumber and OnlineID. So a debtor is
                    ' returned only if it has an index row whose account matches a Judgment row
                    ' from the same OnlineID.
                    strCheck = strCheck + " FROM (Debtors INNER JOIN DebtorIndex ON"
                    strCheck = strCheck + " (Debtors.IDNumber = DebtorIndex.IDNumber)"
                    strCheck = strCheck + " AND (Debtors.OnlineID = DebtorIndex.OnlineID))"
                    strCheck = strCheck + " INNER JOIN Judgment ON (DebtorIndex.AccountNumber ="
                    strCheck = strCheck + " Judgment.AccountNumber) AND (DebtorIndex.OnlineID ="
                    strCheck = strCheck + " Judgment.OnlineID)"
                    ' Only debtors flagged as judgment or collection debtors are fetched. The row
                    ' loop tests these same flags again as text before using a row.
                    strCheck = strCheck + " WHERE (debtors.collection <> 0 or"
                    strCheck = strCheck + " debtors.judgment <> 0)"
                    ' Index rows whose MMInsert holds any non-blank value are left out. Both the
                    ' empty string and NULL count as blank here.
                    strCheck = strCheck + " AND (DebtorIndex.MMInsert = '' OR DebtorIndex.MMInsert IS NULL)"
                    If shoIsAdmin = 1 Then
                        ' Single quotes inside the worker name are doubled so the value stays a
                        ' single SQL string literal. For example, ab'c is written into the query
                        ' as 'ab''c'.
                        strCheck = strCheck + " AND Judgment.WhoAssigned = " + "'" + Replace(strWhichWorker, "'", "''") + "'"
                    End If
                    ' With this box ticked, only debtors with a non-empty D_SSN are kept. A NULL
                    ' D_SSN also fails the > '' comparison, so it is excluded too. The DOB box on
                    ' the next line works the same way on D_DOB.
                    If chkNeedSSN1.Checked = True Then strCheck = strCheck + " AND Debtors.D_SSN > ''"
                    If chkNeedDOB1.Checked = True Then strCheck = strCheck + " AND Debtors.D_DOB > ''"
                    If shoCurrentDataBase > 1 Then
                        ' For any database number above 1, rows are limited to that database's
                        ' OnlineID, with quotes doubled as for the worker name. Database 1 gets no
                        ' OnlineID condition.
                        strCheck = strCheck + " AND debtors.OnlineID = " & "'" & Replace(p_strOnlineID(shoCurrentDataBase), "'", "''") & "'"
                    End If
                    ' Rows come back in ascending order of this search's date, and the row loop
                    ' adds entries to the list in that same order.
                    strCheck = strCheck + " ORDER BY debtors.skiptrace_date;"
                Case 2
                    strCheck = strCheck + " debtors.Search02_date, debtors.Search02_needed"
                    strCheck = strCheck + " FROM (Debtors INNER JOIN DebtorIndex ON"
                    strCheck = strCheck + " (Debtors.IDNumber = DebtorIndex.IDNumber)"
                    strCheck = strCheck + " AND (Debtors.OnlineID = DebtorIndex.OnlineID))"
                    strCheck = strCheck + " INNER JOIN Judgment ON (DebtorIndex.AccountNumber ="
                    strCheck = strCheck + " Judgment.AccountNumber) AND (DebtorIndex.OnlineID ="
                    strCheck = strCheck + " Judgment.OnlineID)"
                    strCheck = strCheck + " WHERE (debtors.collection <> 0 or"
                    strCheck = strCheck + " debtors.judgment <> 0)"
                    strCheck = strCheck + " AND (DebtorIndex.MMInsert = '' OR DebtorIndex.MMInsert IS NULL)"
                    If shoIsAdmin = 1 Then
                        strCheck = strCheck + " AND Judgment.WhoAssigned = " + "'" + Replace(strWhichWorker, "'", "''") + "'"
                    End If
                    If chkNeedSSN2.Checked = True Then strCheck = strCheck + " AND Debtors.D_SSN > ''"
                    If chkNeedDOB2.Checked = True Then strCheck = strCheck + " AND Debtors.D_DOB > ''"
                    If shoCurrentDataBase > 1 Then
                        strCheck = strCheck + " AND debtors.OnlineID = " & "'" & Replace(p_strOnlineID(shoCurrentDataBase), "'", "''") & "'"
                    End If
                    ' Searches 2 to 15 all follow the pattern of this branch, substituting their
                    ' own two-digit number in the column names and checkbox names.
                    strCheck = strCheck + " ORDER BY debtors.Search02_date;"
                Case 3
                    strCheck = strCheck + " debtors.Search03_date, debtors.Search03_needed"
                    strCheck = strCheck + " FROM (Debtors INNER JOIN DebtorIndex ON"
                    strCheck = strCheck + " (Debtors.IDNumber = DebtorIndex.IDNumber)"
                    strCheck = strCheck + " AND (Debtors.OnlineID = DebtorIndex.OnlineID))"
                    strCheck = strCheck + " INNER JOIN Judgment ON (DebtorIndex.AccountNumber ="
                    strCheck = strCheck + " Judgment.AccountNumber) AND (DebtorIndex.OnlineID ="
                    strCheck = strCheck + " Judgment.OnlineID)"
                    strCheck = strCheck + " WHERE (debtors.collection <> 0 or"
                    strCheck = strCheck + " debtors.judgment <> 0)"
                    strCheck = strCheck + " AND (DebtorIndex.MMInsert = '' OR DebtorIndex.MMInsert IS NULL)"
                    If shoIsAdmin = 1 Then
                        strCheck = strCheck + " AND Judgment.WhoAssigned = " + "'" + Replace(strWhichWorker, "'", "''") + "'"
                    End If
                    If chkNeedSSN3.Checked = True Then strCheck = strCheck + " AND Debtors.D_SSN > ''"
                    If chkNeedDOB3.Checked = True Then strCheck = strCheck + " AND Debtors.D_DOB > ''"
                    If shoCurrentDataBase > 1 Then
                        strCheck = strCheck + " AND debtors.OnlineID = " & "'" & Replace(p_strOnlineID(shoCurrentDataBase), "'", "''") & "'"
                    End If
                    strCheck = strCheck + " ORDER BY debtors.Search03_date;"
                Case 4
                    strCheck = strCheck + " debtors.Search04_date, debtors.Search04_needed"
                    strCheck = strCheck + " FROM (Debtors INNER JOIN DebtorIndex ON"
                    strCheck = strCheck + " (Debtors.IDNumber = DebtorIndex.IDNumber)"
                    strCheck = strCheck + " AND (Debtors.OnlineID = DebtorIndex.OnlineID))"
                    strCheck = strCheck + " INNER JOIN Judgment ON (DebtorIndex.AccountNumber ="
                    strCheck = strCheck + " Judgment.AccountNumber) AND (DebtorIndex.OnlineID ="
                    strCheck = strCheck + " Judgment.OnlineID)"
                    strCheck = strCheck + " WHERE (debtors.collection <> 0 or"
                    strCheck = strCheck + " debtors.judgment <> 0)"
                    strCheck = strCheck + " AND (DebtorIndex.MMInsert = '' OR DebtorIndex.MMInsert IS NULL)"
                    If shoIsAdmin = 1 Then
                        strCheck = strCheck + " AND Judgment.WhoAssigned = " + "'" + Replace(strWhichWorker, "'", "''") + "'"
                    End If
                    If chkNeedSSN4.Checked = True Then strCheck = strCheck + " AND Debtors.D_SSN > ''"
                    If chkNeedDOB4.Checked = True Then strCheck = strCheck + " AND Debtors.D_DOB > ''"
                    If shoCurrentDataBase > 1 Then
                        strCheck = strCheck + " AND debtors.OnlineID = " & "'" & Replace(p_strOnlineID(shoCurrentDataBase), "'", "''") & "'"
                    End If
                    strCheck = strCheck + " ORDER BY debtors.Search04_date;"
                Case 5
                    strCheck = strCheck + " debtors.Search05_date, debtors.Search05_needed"
                    strCheck = strCheck + " FROM (Debtors INNER JOIN DebtorIndex ON"
                    strCheck = strCheck + " (Debtors.IDNumber = DebtorIndex.IDNumber)"
                    strCheck = strCheck + " AND (Debtors.OnlineID = DebtorIndex.OnlineID))"
                    strCheck = strCheck + " INNER JOIN Judgment ON (DebtorIndex.AccountNumber ="
                    strCheck = strCheck + " Judgment.AccountNumber) AND (DebtorIndex.OnlineID ="
                    strCheck = strCheck + " Judgment.OnlineID)"
                    strCheck = strCheck + " WHERE (debtors.collection <> 0 or"
                    strCheck = strCheck + " debtors.judgment <> 0)"
                    strCheck = strCheck + " AND (DebtorIndex.MMInsert = '' OR DebtorIndex.MMInsert IS NULL)"
                    If shoIsAdmin = 1 Then
                        strCheck = strCheck + " AND Judgment.WhoAssigned = " + "'" + Replace(strWhichWorker, "'", "''") + "'"
                    End If
                    If chkNeedSSN5.Checked = True Then strCheck = strCheck + " AND Debtors.D_SSN > ''"
                    If chkNeedDOB5.Checked = True Then strCheck = strCheck + " AND Debtors.D_DOB > ''"
                    If shoCurrentDataBase > 1 Then
                        strCheck = strCheck + " AND debtors.OnlineID = " & "'" & Replace(p_strOnlineID(shoCurrentDataBase), "'", "''") & "'"
                    End If
                    strCheck = strCheck + " ORDER BY debtors.Search05_date;"
                Case 6
                    strCheck = strCheck + " debtors.Search06_date, debtors.Search06_needed"
                    strCheck = strCheck + " FROM (Debtors INNER JOIN DebtorIndex ON"
                    strCheck = strCheck + " (Debtors.IDNumber = DebtorIndex.IDNumber)"
                    strCheck = strCheck + " AND (Debtors.OnlineID = DebtorIndex.OnlineID))"
                    strCheck = strCheck + " INNER JOIN Judgment ON (DebtorIndex.AccountNumber ="
                    strCheck = strCheck + " Judgment.AccountNumber) AND (DebtorIndex.OnlineID ="
                    strCheck = strCheck + " Judgment.OnlineID)"
                    strCheck = strCheck + " WHERE (debtors.collection <> 0 or"
                    strCheck = strCheck + " debtors.judgment <> 0)"
                    strCheck = strCheck + " AND (DebtorIndex.MMInsert = '' OR DebtorIndex.MMInsert IS NULL)"
                    If shoIsAdmin = 1 Then
                        strCheck = strCheck + " AND Judgment.WhoAssigned = " + "'" + Replace(strWhichWorker, "'", "''") + "'"
                    End If
                    If chkNeedSSN6.Checked = True Then strCheck = strCheck + " AND Debtors.D_SSN > ''"
                    If chkNeedDOB6.Checked = True Then strCheck = strCheck + " AND Debtors.D_DOB > ''"
                    If shoCurrentDataBase > 1 Then
                        strCheck = strCheck + " AND debtors.OnlineID = " & "'" & Replace(p_strOnlineID(shoCurrentDataBase), "'", "''") & "'"
                    End If
                    strCheck = strCheck + " ORDER BY debtors.Search06_date;"
                Case 7
                    strCheck = strCheck + " debtors.Search07_date, debtors.Search07_needed"
                    strCheck = strCheck + " FROM (Debtors INNER JOIN DebtorIndex ON"
                    strCheck = strCheck + " (Debtors.IDNumber = DebtorIndex.IDNumber)"
                    strCheck = strCheck + " AND (Debtors.OnlineID = DebtorIndex.OnlineID))"
                    strCheck = strCheck + " INNER JOIN Judgment ON (DebtorIndex.AccountNumber ="
                    strCheck = strCheck + " Judgment.AccountNumber) AND (DebtorIndex.OnlineID ="
                    strCheck = strCheck + " Judgment.OnlineID)"
                    strCheck = strCheck + " WHERE (debtors.collection <> 0 or"
                    strCheck = strCheck + " debtors.judgment <> 0)"
                    strCheck = strCheck + " AND (DebtorIndex.MMInsert = '' OR DebtorIndex.MMInsert IS NULL)"
                    If shoIsAdmin = 1 Then
                        strCheck = strCheck + " AND Judgment.WhoAssigned = " + "'" + Replace(strWhichWorker, "'", "''") + "'"
                    End If
                    If chkNeedSSN7.Checked = True Then strCheck = strCheck + " AND Debtors.D_SSN > ''"
                    If chkNeedDOB7.Checked = True Then strCheck = strCheck + " AND Debtors.D_DOB > ''"
                    If shoCurrentDataBase > 1 Then
                        strCheck = strCheck + " AND debtors.OnlineID = " & "'" & Replace(p_strOnlineID(shoCurrentDataBase), "'", "''") & "'"
                    End If
                    strCheck = strCheck + " ORDER BY debtors.Search07_date;"
                Case 8
                    strCheck = strCheck + " debtors.Search08_date, debtors.Search08_needed"
                    strCheck = strCheck + " FROM (Debtors INNER JOIN DebtorIndex ON"
                    strCheck = strCheck + " (Debtors.IDNumber = DebtorIndex.IDNumber)"
                    strCheck = strCheck + " AND (Debtors.OnlineID = DebtorIndex.OnlineID))"
                    strCheck = strCheck + " INNER JOIN Judgment ON (DebtorIndex.AccountNumber ="
                    strCheck = strCheck + " Judgment.AccountNumber) AND (DebtorIndex.OnlineID ="
                    strCheck = strCheck + " Judgment.OnlineID)"
                    strCheck = strCheck + " WHERE (debtors.collection <> 0 or"
                    strCheck = strCheck + " debtors.judgment <> 0)"
                    strCheck = strCheck + " AND (DebtorIndex.MMInsert = '' OR DebtorIndex.MMInsert IS NULL)"
                    If shoIsAdmin = 1 Then
                        strCheck = strCheck + " AND Judgment.WhoAssigned = " + "'" + Replace(strWhichWorker, "'", "''") + "'"
                    End If
                    If chkNeedSSN8.Checked = True Then strCheck = strCheck + " AND Debtors.D_SSN > ''"
                    If chkNeedDOB8.Checked = True Then strCheck = strCheck + " AND Debtors.D_DOB > ''"
                    If shoCurrentDataBase > 1 Then
                        strCheck = strCheck + " AND debtors.OnlineID = " & "'" & Replace(p_strOnlineID(shoCurrentDataBase), "'", "''") & "'"
                    End If
                    strCheck = strCheck + " ORDER BY debtors.Search08_date;"
                Case 9
                    strCheck = strCheck + " debtors.Search09_date, debtors.Search09_needed"
                    strCheck = strCheck + " FROM (Debtors INNER JOIN DebtorIndex ON"
                    strCheck = strCheck + " (Debtors.IDNumber = DebtorIndex.IDNumber)"
                    strCheck = strCheck + " AND (Debtors.OnlineID = DebtorIndex.OnlineID))"
                    strCheck = strCheck + " INNER JOIN Judgment ON (DebtorIndex.AccountNumber ="
                    strCheck = strCheck + " Judgment.AccountNumber) AND (DebtorIndex.OnlineID ="
                    strCheck = strCheck + " Judgment.OnlineID)"
                    strCheck = strCheck + " WHERE (debtors.collection <> 0 or"
                    strCheck = strCheck + " debtors.judgment <> 0)"
                    strCheck = strCheck + " AND (DebtorIndex.MMInsert = '' OR DebtorIndex.MMInsert IS NULL)"
                    If shoIsAdmin = 1 Then
                        strCheck = strCheck + " AND Judgment.WhoAssigned = " + "'" + Replace(strWhichWorker, "'", "''") + "'"
                    End If
                    If chkNeedSSN9.Checked = True Then strCheck = strCheck + " AND Debtors.D_SSN > ''"
                    If chkNeedDOB9.Checked = True Then strCheck = strCheck + " AND Debtors.D_DOB > ''"
                    If shoCurrentDataBase > 1 Then
                        strCheck = strCheck + " AND debtors.OnlineID = " & "'" & Replace(p_strOnlineID(shoCurrentDataBase), "'", "''") & "'"
                    End If
                    strCheck = strCheck + " ORDER BY debtors.Search09_date;"
                Case 10
                    strCheck = strCheck + " debtors.Search10_date, debtors.Search10_needed"
                    strCheck = strCheck + " FROM (Debtors INNER JOIN DebtorIndex ON"
                    strCheck = strCheck + " (Debtors.IDNumber = DebtorIndex.IDNumber)"
                    strCheck = strCheck + " AND (Debtors.OnlineID = DebtorIndex.OnlineID))"
                    strCheck = strCheck + " INNER JOIN Judgment ON (DebtorIndex.AccountNumber ="
                    strCheck = strCheck + " Judgment.AccountNumber) AND (DebtorIndex.OnlineID ="
                    strCheck = strCheck + " Judgment.OnlineID)"
                    strCheck = strCheck + " WHERE (debtors.collection <> 0 or"
                    strCheck = strCheck + " debtors.judgment <> 0)"
                    strCheck = strCheck + " AND (DebtorIndex.MMInsert = '' OR DebtorIndex.MMInsert IS NULL)"
                    If shoIsAdmin = 1 Then
                        strCheck = strCheck + " AND Judgment.WhoAssigned = " + "'" + Replace(strWhichWorker, "'", "''") + "'"
                    End If
                    If chkNeedSSN10.Checked = True Then strCheck = strCheck + " AND Debtors.D_SSN > ''"
                    If chkNeedDOB10.Checked = True Then strCheck = strCheck + " AND Debtors.D_DOB > ''"
                    If shoCurrentDataBase > 1 Then
                        strCheck = strCheck + " AND debtors.OnlineID = " & "'" & Replace(p_strOnlineID(shoCurrentDataBase), "'", "''") & "'"
                    End If
                    strCheck = strCheck + " ORDER BY debtors.Search10_date;"
                Case 11
                    strCheck = strCheck + " debtors.Search11_date, debtors.Search11_needed"
                    strCheck = strCheck + " FROM (Debtors INNER JOIN DebtorIndex ON"
                    strCheck = strCheck + " (Debtors.IDNumber = DebtorIndex.IDNumber)"
                    strCheck = strCheck + " AND (Debtors.OnlineID = DebtorIndex.OnlineID))"
                    strCheck = strCheck + " INNER JOIN Judgment ON (DebtorIndex.AccountNumber ="
                    strCheck = strCheck + " Judgment.AccountNumber) AND (DebtorIndex.OnlineID ="
                    strCheck = strCheck + " Judgment.OnlineID)"
                    strCheck = strCheck + " WHERE (debtors.collection <> 0 or"
                    strCheck = strCheck + " debtors.judgment <> 0)"
                    strCheck = strCheck + " AND (DebtorIndex.MMInsert = '' OR DebtorIndex.MMInsert IS NULL)"
                    If shoIsAdmin = 1 Then
                        strCheck = strCheck + " AND Judgment.WhoAssigned = " + "'" + Replace(strWhichWorker, "'", "''") + "'"
                    End If
                    If chkNeedSSN11.Checked = True Then strCheck = strCheck + " AND Debtors.D_SSN > ''"
                    If chkNeedDOB11.Checked = True Then strCheck = strCheck + " AND Debtors.D_DOB > ''"
                    If shoCurrentDataBase > 1 Then
                        strCheck = strCheck + " AND debtors.OnlineID = " & "'" & Replace(p_strOnlineID(shoCurrentDataBase), "'", "''") & "'"
                    End If
                    strCheck = strCheck + " ORDER BY debtors.Search11_date;"
                Case 12
                    strCheck = strCheck + " debtors.Search12_date, debtors.Search12_needed"
                    strCheck = strCheck + " FROM (Debtors INNER JOIN DebtorIndex ON"
                    strCheck = strCheck + " (Debtors.IDNumber = DebtorIndex.IDNumber)"
                    strCheck = strCheck + " AND (Debtors.OnlineID = DebtorIndex.OnlineID))"
                    strCheck = strCheck + " INNER JOIN Judgment ON (DebtorIndex.AccountNumber ="
                    strCheck = strCheck + " Judgment.AccountNumber) AND (DebtorIndex.OnlineID ="
                    strCheck = strCheck + " Judgment.OnlineID)"
                    strCheck = strCheck + " WHERE (debtors.collection <> 0 or"
                    strCheck = strCheck + " debtors.judgment <> 0)"
                    strCheck = strCheck + " AND (DebtorIndex.MMInsert = '' OR DebtorIndex.MMInsert IS NULL)"
                    If shoIsAdmin = 1 Then
                        strCheck = strCheck + " AND Judgment.WhoAssigned = " + "'" + Replace(strWhichWorker, "'", "''") + "'"
                    End If
                    If chkNeedSSN12.Checked = True Then strCheck = strCheck + " AND Debtors.D_SSN > ''"
                    If chkNeedDOB12.Checked = True Then strCheck = strCheck + " AND Debtors.D_DOB > ''"
                    If shoCurrentDataBase > 1 Then
                        strCheck = strCheck + " AND debtors.OnlineID = " & "'" & Replace(p_strOnlineID(shoCurrentDataBase), "'", "''") & "'"
                    End If
                    strCheck = strCheck + " ORDER BY debtors.Search12_date;"
                Case 13
                    strCheck = strCheck + " debtors.Search13_date, debtors.Search13_needed"
                    strCheck = strCheck + " FROM (Debtors INNER JOIN DebtorIndex ON"
                    strCheck = strCheck + " (Debtors.IDNumber = DebtorIndex.IDNumber)"
                    strCheck = strCheck + " AND (Debtors.OnlineID = DebtorIndex.OnlineID))"
                    strCheck = strCheck + " INNER JOIN Judgment ON (DebtorIndex.AccountNumber ="
                    strCheck = strCheck + " Judgment.AccountNumber) AND (DebtorIndex.OnlineID ="
                    strCheck = strCheck + " Judgment.OnlineID)"
                    strCheck = strCheck + " WHERE (debtors.collection <> 0 or"
                    strCheck = strCheck + " debtors.judgment <> 0)"
                    strCheck = strCheck + " AND (DebtorIndex.MMInsert = '' OR DebtorIndex.MMInsert IS NULL)"
                    If shoIsAdmin = 1 Then
                        strCheck = strCheck + " AND Judgment.WhoAssigned = " + "'" + Replace(strWhichWorker, "'", "''") + "'"
                    End If
                    If chkNeedSSN13.Checked = True Then strCheck = strCheck + " AND Debtors.D_SSN > ''"
                    If chkNeedDOB13.Checked = True Then strCheck = strCheck + " AND Debtors.D_DOB > ''"
                    If shoCurrentDataBase > 1 Then
                        strCheck = strCheck + " AND debtors.OnlineID = " & "'" & Replace(p_strOnlineID(shoCurrentDataBase), "'", "''") & "'"
                    End If
                    strCheck = strCheck + " ORDER BY debtors.Search13_date;"
                Case 14
                    strCheck = strCheck + " debtors.Search14_date, debtors.Search14_needed"
                    strCheck = strCheck + " FROM (Debtors INNER JOIN DebtorIndex ON"
                    strCheck = strCheck + " (Debtors.IDNumber = DebtorIndex.IDNumber)"
                    strCheck = strCheck + " AND (Debtors.OnlineID = DebtorIndex.OnlineID))"
                    strCheck = strCheck + " INNER JOIN Judgment ON (DebtorIndex.AccountNumber ="
                    strCheck = strCheck + " Judgment.AccountNumber) AND (DebtorIndex.OnlineID ="
                    strCheck = strCheck + " Judgment.OnlineID)"
                    strCheck = strCheck + " WHERE (debtors.collection <> 0 or"
                    strCheck = strCheck + " debtors.judgment <> 0)"
                    strCheck = strCheck + " AND (DebtorIndex.MMInsert = '' OR DebtorIndex.MMInsert IS NULL)"
                    If shoIsAdmin = 1 Then
                        strCheck = strCheck + " AND Judgment.WhoAssigned = " + "'" + Replace(strWhichWorker, "'", "''") + "'"
                    End If
                    If chkNeedSSN14.Checked = True Then strCheck = strCheck + " AND Debtors.D_SSN > ''"
                    If chkNeedDOB14.Checked = True Then strCheck = strCheck + " AND Debtors.D_DOB > ''"
                    If shoCurrentDataBase > 1 Then
                        strCheck = strCheck + " AND debtors.OnlineID = " & "'" & Replace(p_strOnlineID(shoCurrentDataBase), "'", "''") & "'"
                    End If
                    strCheck = strCheck + " ORDER BY debtors.Search14_date;"
                Case 15
                    strCheck = strCheck + " debtors.Search15_date, debtors.Search15_needed"
                    strCheck = strCheck + " FROM (Debtors INNER JOIN DebtorIndex ON"
                    strCheck = strCheck + " (Debtors.IDNumber = DebtorIndex.IDNumber)"
                    strCheck = strCheck + " AND (Debtors.OnlineID = DebtorIndex.OnlineID))"
                    strCheck = strCheck + " INNER JOIN Judgment ON (DebtorIndex.AccountNumber ="
                    strCheck = strCheck + " Judgment.AccountNumber) AND (DebtorIndex.OnlineID ="
                    strCheck = strCheck + " Judgment.OnlineID)"
                    strCheck = strCheck + " WHERE (debtors.collection <> 0 or"
                    strCheck = strCheck + " debtors.judgment <> 0)"
                    strCheck = strCheck + " AND (DebtorIndex.MMInsert = '' OR DebtorIndex.MMInsert IS NULL)"
                    If shoIsAdmin = 1 Then
                        strCheck = strCheck + " AND Judgment.WhoAssigned = " + "'" + Replace(strWhichWorker, "'", "''") + "'"
                    End If
                    If chkNeedSSN15.Checked = True Then strCheck = strCheck + " AND Debtors.D_SSN > ''"
                    If chkNeedDOB15.Checked = True Then strCheck = strCheck + " AND Debtors.D_DOB > ''"
                    If shoCurrentDataBase > 1 Then
                        strCheck = strCheck + " AND debtors.OnlineID = " & "'" & Replace(p_strOnlineID(shoCurrentDataBase), "'", "''") & "'"
                    End If
                    strCheck = strCheck + " ORDER BY debtors.Search15_date;"
            End Select
            ' The adapter from the previous pass is disposed before a new one is built for this
            ' query; on the first pass there is none yet.
            If m_daDataAdapter IsNot Nothing Then m_daDataAdapter.Dispose()
            ' OnlineSQL works on m_strSQL, so for databases above 1 the query is placed there
            ' before the call and read back afterwards. The database 1 query goes to the adapter
            ' exactly as built above.
            If shoCurrentDataBase > 1 Then
                m_strSQL = strCheck
                OnlineSQL()
                strCheck = m_strSQL
            End If
            ' Each database number has its own connection object. A connection found closed or
            ' broken is reopened through its matching GetConnection routine before the adapter is
            ' built on it.
            Select Case shoCurrentDataBase
                Case 1
                    If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                        GetConnection()
                    End If
                    m_daDataAdapter = New OleDb.OleDbDataAdapter(strCheck, m_Connection)
                Case 2
                    If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
                        GetConnectionDB2()
                    End If
                    m_daDataAdapter = New OleDb.OleDbDataAdapter(strCheck, m_ConnectionDB2)
                Case 3
                    If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then
                        GetConnectionDB3()
                    End If
                    m_daDataAdapter = New OleDb.OleDbDataAdapter(strCheck, m_ConnectionDB3)
                Case 4
                    If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then
                        GetConnectionDB4()
                    End If
                    m_daDataAdapter = New OleDb.OleDbDataAdapter(strCheck, m_ConnectionDB4)
                Case 5
                    If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then
                        GetConnectionDB5()
                    End If
                    m_daDataAdapter = New OleDb.OleDbDataAdapter(strCheck, m_ConnectionDB5)
            End Select
            ' m_recSelect is shared by all fifteen passes. It is cleared before each Fill so rows
            ' from the previous search do not stay mixed in with this search's rows.
            m_recSelect.Clear()
            m_daDataAdapter.Fill(m_recSelect)
            ' When the query returns no rows the row loop is skipped, shoCounter stays 0, and the
            ' label for this search reads 0 Due.
            If m_recSelect.Rows.Count > 0 Then
                For lngCount = 0 To m_recSelect.Rows.Count - 1
                    strReviewDate = ""
                    shoJudgment = 0
                    ' Boolean columns are read as text and counted as set only when their
                    ' upper-cased text is TRUE. A True value passes, while False, DBNull (whose
                    ' text is empty) or any other text counts as not set.
                    strCheck = UCase(CStr(m_recSelect.Rows(lngCount).Item("judgment").ToString))
                    If UCase(strCheck) = "TRUE" Then shoJudgment = 1
                    shoCollection = 0
                    strCheck = UCase(CStr(m_recSelect.Rows(lngCount).Item("Collection").ToString))
                    If UCase(strCheck) = "TRUE" Then shoCollection = 1
                    ' The per-row decision flags start cleared. shoIsDue records that this search
                    ' is requested for the row, shoDays that the row's account type is enabled for
                    ' this search, and shoShowAccount whether the row is finally listed.
                    shoShowAccount = 0
                    shoIsDue = 0
                    shoDays = 0
                    ' A row with neither flag reading TRUE is skipped entirely, even though the
                    ' query already asked for non-zero flags.
                    If shoJudgment = 1 Or shoCollection = 1 Then
                        Select Case shoAddressSearchNumber
                            Case 1
                                strCheck = Trim(CStr(m_recSelect.Rows(lngCount).Item("skiptrace_date").ToString))
                                ' A stored 1/1/1900 midnight value is treated the same as an empty
                                ' date, so such an account counts as never reviewed. Any other
                                ' non-empty text is parsed and reformatted through CDate before it
                                ' is used as strReviewDate.
                                If strCheck = "1/1/1900 12:00:00 AM" Then strCheck = ""
                                If strCheck > "" Then strReviewDate = CStr(CDate(strCheck))
                                strCheck = Trim(CStr(m_recSelect.Rows(lngCount).Item("skiptrace_needed").ToString))
                                ' The needed column is the only thing that can set shoIsDue. Every
                                ' later check can only clear it again.
                                If UCase(strCheck) = "TRUE" Then shoIsDue = 1
                                strCheck = Trim(CStr(m_recSelect.Rows(lngCount).Item("VerifiedAddress").ToString))
                                ' Search 1 alone clears the due flag whenever VerifiedAddress is
                                ' TRUE, without consulting m_shoAddressKnown. The general
                                ' VerifiedAddress check below is then applied as well.
                                If UCase(strCheck) = "TRUE" Then shoIsDue = 0
                            Case 2
                                ' Searches 2 to 15 read their own SearchNN date and needed columns
                                ' and have no extra VerifiedAddress step of their own.
                                strCheck = Trim(CStr(m_recSelect.Rows(lngCount).Item("Search02_date").ToString))
                                If strCheck = "1/1/1900 12:00:00 AM" Then strCheck = ""
                                If strCheck > "" Then strReviewDate = CStr(CDate(strCheck))
                                strCheck = Trim(CStr(m_recSelect.Rows(lngCount).Item("Search02_needed").ToString))
                                If UCase(strCheck) = "TRUE" Then shoIsDue = 1
                            Case 3
                                strCheck = Trim(CStr(m_recSelect.Rows(lngCount).Item("Search03_date").ToString))
                                If strCheck = "1/1/1900 12:00:00 AM" Then strCheck = ""
                                If strCheck > "" Then strReviewDate = CStr(CDate(strCheck))
                                strCheck = Trim(CStr(m_recSelect.Rows(lngCount).Item("Search03_needed").ToString))
                                If UCase(strCheck) = "TRUE" Then shoIsDue = 1
                            Case 4
                                strCheck = Trim(CStr(m_recSelect.Rows(lngCount).Item("Search04_date").ToString))
                                If strCheck = "1/1/1900 12:00:00 AM" Then strCheck = ""
                                If strCheck > "" Then strReviewDate = CStr(CDate(strCheck))
                                strCheck = Trim(CStr(m_recSelect.Rows(lngCount).Item("Search04_needed").ToString))
                                If UCase(strCheck) = "TRUE" Then shoIsDue = 1
                            Case 5
                                strCheck = Trim(CStr(m_recSelect.Rows(lngCount).Item("Search05_date").ToString))
                                If strCheck = "1/1/1900 12:00:00 AM" Then strCheck = ""
                                If strCheck > "" Then strReviewDate = CStr(CDate(strCheck))
                                strCheck = Trim(CStr(m_recSelect.Rows(lngCount).Item("Search05_needed").ToString))
                                If UCase(strCheck) = "TRUE" Then shoIsDue = 1
                            Case 6
                                strCheck = Trim(CStr(m_recSelect.Rows(lngCount).Item("Search06_date").ToString))
                                If strCheck = "1/1/1900 12:00:00 AM" Then strCheck = ""
                                If strCheck > "" Then strReviewDate = CStr(CDate(strCheck))
                                strCheck = Trim(CStr(m_recSelect.Rows(lngCount).Item("Search06_needed").ToString))
                                If UCase(strCheck) = "TRUE" Then shoIsDue = 1
                            Case 7
                                strCheck = Trim(CStr(m_recSelect.Rows(lngCount).Item("Search07_date").ToString))
                                If strCheck = "1/1/1900 12:00:00 AM" Then strCheck = ""
                                If strCheck > "" Then strReviewDate = CStr(CDate(strCheck))
                                strCheck = Trim(CStr(m_recSelect.Rows(lngCount).Item("Search07_needed").ToString))
                                If UCase(strCheck) = "TRUE" Then shoIsDue = 1
                            Case 8
                                strCheck = Trim(CStr(m_recSelect.Rows(lngCount).Item("Search08_date").ToString))
                                If strCheck = "1/1/1900 12:00:00 AM" Then strCheck = ""
                                If strCheck > "" Then strReviewDate = CStr(CDate(strCheck))
                                strCheck = Trim(CStr(m_recSelect.Rows(lngCount).Item("Search08_needed").ToString))
                                If UCase(strCheck) = "TRUE" Then shoIsDue = 1
                            Case 9
                                strCheck = Trim(CStr(m_recSelect.Rows(lngCount).Item("Search09_date").ToString))
                                If strCheck = "1/1/1900 12:00:00 AM" Then strCheck = ""
                                If strCheck > "" Then strReviewDate = CStr(CDate(strCheck))
                                strCheck = Trim(CStr(m_recSelect.Rows(lngCount).Item("Search09_needed").ToString))
                                If UCase(strCheck) = "TRUE" Then shoIsDue = 1
                            Case 10
                                strCheck = Trim(CStr(m_recSelect.Rows(lngCount).Item("Search10_date").ToString))
                                If strCheck = "1/1/1900 12:00:00 AM" Then strCheck = ""
                                If strCheck > "" Then strReviewDate = CStr(CDate(strCheck))
                                strCheck = Trim(CStr(m_recSelect.Rows(lngCount).Item("Search10_needed").ToString))
                                If UCase(strCheck) = "TRUE" Then shoIsDue = 1
                            Case 11
                                strCheck = Trim(CStr(m_recSelect.Rows(lngCount).Item("Search11_date").ToString))
                                If strCheck = "1/1/1900 12:00:00 AM" Then strCheck = ""
                                If strCheck > "" Then strReviewDate = CStr(CDate(strCheck))
                                strCheck = Trim(CStr(m_recSelect.Rows(lngCount).Item("Search11_needed").ToString))
                                If UCase(strCheck) = "TRUE" Then shoIsDue = 1
                            Case 12
                                strCheck = Trim(CStr(m_recSelect.Rows(lngCount).Item("Search12_date").ToString))
                                If strCheck = "1/1/1900 12:00:00 AM" Then strCheck = ""
                                If strCheck > "" Then strReviewDate = CStr(CDate(strCheck))
                                strCheck = Trim(CStr(m_recSelect.Rows(lngCount).Item("Search12_needed").ToString))
                                If UCase(strCheck) = "TRUE" Then shoIsDue = 1
                            Case 13
                                strCheck = Trim(CStr(m_recSelect.Rows(lngCount).Item("Search13_date").ToString))
                                If strCheck = "1/1/1900 12:00:00 AM" Then strCheck = ""
                                If strCheck > "" Then strReviewDate = CStr(CDate(strCheck))
                                strCheck = Trim(CStr(m_recSelect.Rows(lngCount).Item("Search13_needed").ToString))
                                If UCase(strCheck) = "TRUE" Then shoIsDue = 1
                            Case 14
                                strCheck = Trim(CStr(m_recSelect.Rows(lngCount).Item("Search14_date").ToString))
                                If strCheck = "1/1/1900 12:00:00 AM" Then strCheck = ""
                                If strCheck > "" Then strReviewDate = CStr(CDate(strCheck))
                                strCheck = Trim(CStr(m_recSelect.Rows(lngCount).Item("Search14_needed").ToString))
                                If UCase(strCheck) = "TRUE" Then shoIsDue = 1
                            Case 15
                                strCheck = Trim(CStr(m_recSelect.Rows(lngCount).Item("Search15_date").ToString))
                                If strCheck = "1/1/1900 12:00:00 AM" Then strCheck = ""
                                If strCheck > "" Then strReviewDate = CStr(CDate(strCheck))
                                strCheck = Trim(CStr(m_recSelect.Rows(lngCount).Item("Search15_needed").ToString))
                                If UCase(strCheck) = "TRUE" Then shoIsDue = 1
                        End Select
                        ' Each of the five exclusion checks applies only when the row's flag is
                        ' TRUE and the setting for this search number is 1. Any one of them clears
                        ' shoIsDue, and none of them can set it. For example, an SSI debtor with
                        ' m_shoOnWelfare(4) = 1 never appears in list 4 but can still appear in
                        ' list 5 when m_shoOnWelfare(5) = 0.
                        strCheck = Trim(CStr(m_recSelect.Rows(lngCount).Item("VerifiedAddress").ToString))
                        If UCase(strCheck) = "TRUE" Then
                            If m_shoAddressKnown(shoAddressSearchNumber) = 1 Then shoIsDue = 0
                        End If
                        strCheck = Trim(CStr(m_recSelect.Rows(lngCount).Item("active_payment").ToString))
                        If UCase(strCheck) = "TRUE" Then
                            If m_shoPaymentsMade(shoAddressSearchNumber) = 1 Then shoIsDue = 0
                        End If
                        strCheck = Trim(CStr(m_recSelect.Rows(lngCount).Item("active_execution").ToString))
                        If UCase(strCheck) = "TRUE" Then
                            If m_shoActiveExecution(shoAddressSearchNumber) = 1 Then shoIsDue = 0
                        End If
                        strCheck = Trim(CStr(m_recSelect.Rows(lngCount).Item("SSI").ToString))
                        If UCase(strCheck) = "TRUE" Then
                            If m_shoOnWelfare(shoAddressSearchNumber) = 1 Then shoIsDue = 0
                        End If
                        ' Dead_End is the last exclusion. Because every one of these checks only
                        ' clears the flag, their order does not change the result.
                        strCheck = Trim(CStr(m_recSelect.Rows(lngCount).Item("Dead_End").ToString))
                        If UCase(strCheck) = "TRUE" Then
                            If m_shoIsDeadEnd(shoAddressSearchNumber) = 1 Then shoIsDue = 0
                        End If
                        '   Days
                        If shoIsDue = 1 Then
                            ' The account type must also be enabled for this search: a judgment
                            ' debtor qualifies when m_shoSearchJudgment is 1, and a collection
                            ' debtor when m_shoSearchCollection is 1. A debtor that is both
                            ' qualifies if either setting allows it.
                            If shoJudgment = 1 And m_shoSearchJudgment(shoAddressSearchNumber) = 1 Then shoDays = 1
                            If shoCollection = 1 And m_shoSearchCollection(shoAddressSearchNumber) = 1 Then shoDays = 1
                            If shoDays = 1 Then
                                ' An account with no usable review date is shown as soon as it is
                                ' due and its type matches, with no day threshold applied.
                                If strReviewDate = "" Then shoShowAccount = 1
                                If strReviewDate > "" Then
                                    ' FromOADate(n).ToOADate gives back n, so this subtracts
                                    ' m_shoDays(n) whole days from today to get a cutoff date. The
                                    ' account is shown only when the cutoff is strictly later than
                                    ' the review date. With m_shoDays(3) = 30, a review 45 days
                                    ' ago is shown; one exactly 30 days ago at midnight equals the
                                    ' cutoff and is not; one 10 days ago is not. A setting of 0
                                    ' puts the cutoff at today.
                                    If DateTime.FromOADate(Today.ToOADate - (DateTime.FromOADate(m_shoDays(shoAddressSearchNumber))).ToOADate) > CDate(strReviewDate) Then shoShowAccount = 1
                                End If
                            End If
                        End If
                        '   Days - end
                        If shoShowAccount = 1 Then
                            ' Any exception raised while reading WhoAssigned leaves the worker
                            ' column blank, so the account is still listed.
                            strAssignedWorker = ""
                            Try
                                strAssignedWorker = Trim(CStr(m_recSelect.Rows(lngCount).Item("WhoAssigned").ToString))
                            Catch ex As Exception
                            End Try
                            ' The name reads Last, First. The comma and space are added only when
                            ' both parts are non-empty, so a debtor with only one name part shows
                            ' just that part, and a debtor with neither shows blanks.
                            strShowAccountName = ""
                            strCheck = Trim(CStr(m_recSelect.Rows(lngCount).Item("D_last_NAME").ToString))
                            If strCheck > "" Then strShowAccountName = strCheck
                            strCheck = Trim(CStr(m_recSelect.Rows(lngCount).Item("d_first_name").ToString))
                            If strCheck > "" And strShowAccountName > "" Then strShowAccountName = strShowAccountName + ", "
                            If strCheck > "" Then strShowAccountName = strShowAccountName + strCheck
                            ' The 50 trailing spaces make sure the 25-character cut below always
                            ' yields exactly 25 characters, even for short or empty names.
                            strShowAccountName = strShowAccountName + Space(50)
                            strCheck = Trim(CStr(m_recSelect.Rows(lngCount).Item("idnumber").ToString))
                            ' Fixed columns: the name takes characters 1 to 25, two spaces follow,
                            ' and the worker starts at character 28. Cutting to 43 characters
                            ' leaves room for 16 characters of worker name, so an 18-character
                            ' name loses its last two and a shorter one is padded by the 20
                            ' spaces.
                            strShowAccountName = Strings.Left(strShowAccountName, 25) + Space(2) + strAssignedWorker + Space(20)
                            ' The review date starts at character 44, or nothing is added here
                            ' when the account has no review date.
                            strShowAccountName = Strings.Left(strShowAccountName, 43) + strReviewDate
                            ' After 60 spaces come '#' plus the debtor idnumber, '####' plus this
                            ' database's online ID, and '#####' plus the database number. The
                            ' account key and the database it came from are carried inside the
                            ' list entry text itself, marked by runs of one, four and five hash
                            ' signs.
                            strShowAccountName = strShowAccountName + Space(60) + "#" + strCheck
                            strShowAccountName = strShowAccountName + "####" + p_strOnlineID(shoCurrentDataBase)
                            strShowAccountName = strShowAccountName + "#####" + Trim(CStr(shoCurrentDataBase))
                            ' The entry goes only to the list whose number matches the current
                            ' pass.
                            Select Case shoAddressSearchNumber
                                Case 1
                                    lstSearch_01.Items.Add(strShowAccountName)
                                Case 2
                                    lstSearch_02.Items.Add(strShowAccountName)
                                Case 3
                                    lstSearch_03.Items.Add(strShowAccountName)
                                Case 4
                                    lstSearch_04.Items.Add(strShowAccountName)
                                Case 5
                                    lstSearch_05.Items.Add(strShowAccountName)
                                Case 6
                                    lstSearch_06.Items.Add(strShowAccountName)
                                Case 7
                                    lstSearch_07.Items.Add(strShowAccountName)
                                Case 8
                                    lstSearch_08.Items.Add(strShowAccountName)
                                Case 9
                                    lstSearch_09.Items.Add(strShowAccountName)
                                Case 10
                                    lstSearch_10.Items.Add(strShowAccountName)
                                Case 11
                                    lstSearch_11.Items.Add(strShowAccountName)
                                Case 12
                                    lstSearch_12.Items.Add(strShowAccountName)
                                Case 13
                                    lstSearch_13.Items.Add(strShowAccountName)
                                Case 14
                                    lstSearch_14.Items.Add(strShowAccountName)
                                Case 15
                                    lstSearch_15.Items.Add(strShowAccountName)
                            End Select
                            ' Counts only the rows actually added to the list, so the label
                            ' matches the number of entries in the list.
                            shoCounter = shoCounter + 1
                        End If
                    End If
                Next lngCount
            End If
            ' Str puts a leading space before a non-negative number, which Trim removes. So 12
            ' added rows give 12 Due, and an empty search gives 0 Due.
            Select Case shoAddressSearchNumber
                Case 1
                    lblNumberDue01.Text = Trim(Str(shoCounter)) + " Due"
                Case 2
                    lblNumberDue02.Text = Trim(Str(shoCounter)) + " Due"
                Case 3
                    lblNumberDue03.Text = Trim(Str(shoCounter)) + " Due"
                Case 4
                    lblNumberDue04.Text = Trim(Str(shoCounter)) + " Due"
                Case 5
                    lblNumberDue05.Text = Trim(Str(shoCounter)) + " Due"
                Case 6
                    lblNumberDue06.Text = Trim(Str(shoCounter)) + " Due"
                Case 7
                    lblNumberDue07.Text = Trim(Str(shoCounter)) + " Due"
                Case 8
                    lblNumberDue08.Text = Trim(Str(shoCounter)) + " Due"
                Case 9
                    lblNumberDue09.Text = Trim(Str(shoCounter)) + " Due"
                Case 10
                    lblNumberDue10.Text = Trim(Str(shoCounter)) + " Due"
                Case 11
                    lblNumberDue11.Text = Trim(Str(shoCounter)) + " Due"
                Case 12
                    lblNumberDue12.Text = Trim(Str(shoCounter)) + " Due"
                Case 13
                    lblNumberDue13.Text = Trim(Str(shoCounter)) + " Due"
                Case 14
                    lblNumberDue14.Text = Trim(Str(shoCounter)) + " Due"
                Case 15
                    lblNumberDue15.Text = Trim(Str(shoCounter)) + " Due"
            End Select
        Next
        ' Puts the default cursor back once all fifteen passes have finished.
        Cursor.Current = System.Windows.Forms.Cursors.Default
        ' chkSeeIndy and chkAdmin are enabled only when the user's admin flag for this database is
        ' 1. This method never disables them, so for other users they keep whatever state they
        ' already had.
        If p_shoIsAdmin(shoCurrentDataBase) = 1 Then
            chkSeeIndy.Enabled = True
            chkAdmin.Enabled = True
        End If
        ' Enables the same set of controls that was disabled at the start, now that no more
        ' DoEvents calls can run during the fill.
        cmdReset.Enabled = True
        lstWhoAssigned.Enabled = True
        cmdClose.Enabled = True
        cmdEnlarge1.Enabled = True
        cmdEnlarge2.Enabled = True
        cmdEnlarge3.Enabled = True
        cmdEnlarge4.Enabled = True
        cmdEnlarge5.Enabled = True
        cmdEnlarge6.Enabled = True
        cmdEnlarge7.Enabled = True
        cmdEnlarge8.Enabled = True
        cmdEnlarge9.Enabled = True
        cmdEnlarge10.Enabled = True
        cmdEnlarge11.Enabled = True
        cmdEnlarge12.Enabled = True
        cmdEnlarge13.Enabled = True
        cmdEnlarge14.Enabled = True
        cmdEnlarge15.Enabled = True
        cmdNotEnlarged.Enabled = True
        ' The panel is hidden last, so it stays visible until every list and label has been
        ' filled.
        Panel2.Visible = False
    End Sub

End Class
