Imports Mono.Data.Sqlite

''' <summary>The needed-searches screen, opened as the menu's cmdWIP does: globals set, default instance shown.</summary>
Public Class WIPTests
    Implements IDisposable

    Private Shared Function Us(intDays As Integer) As String
        ' Gives the date intDays from today as invariant "M/d/yyyy" text, the form the search
        ' dates are written in here.
        Return Today.AddDays(intDays).ToString("M/d/yyyy", Globalization.CultureInfo.InvariantCulture)
    End Function

    Private Shared Function Account(strAccount As String, strWho As String) As String
        ' Adds a judgment account with OnlineID 'local', assigned to strWho.
        Return "INSERT INTO Judgment (AccountNumber, OnlineID, WhoAssigned, Judgment) VALUES ('" & strAccount & "', 'local', '" & strWho & "', 1)"
    End Function

    ''' <summary>A judgment debtor of the given accounts, with more columns as "Col1, Col2=v1, v2".</summary>
    Private Shared Function Debtor(strID As String, strMore As String, ParamArray strAccounts() As String) As String
        ' Splits strMore once on "=": column names go before it and values after, matching in
        ' count and order, as in the to-do tests. The debtor gets one DebtorIndex link per account
        ' given. With no accounts it is inserted unlinked.
        Dim strSQL = "INSERT INTO Debtors (IdNumber, OnlineID, D_LAST_NAME, D_FIRST_NAME, Judgment" & If(strMore = "", "", ", " & strMore.Split("="c)(0)) &
                     ") VALUES ('" & strID & "', 'local', 'Last" & strID & "', 'First', 1" & If(strMore = "", "", ", " & strMore.Split("="c)(1)) & ")"
        For Each strAccount In strAccounts
            strSQL &= "; INSERT INTO DebtorIndex (AccountNumber, IdNumber, OnlineID) VALUES ('" & strAccount & "', '" & strID & "', 'local')"
        Next
        Return strSQL
    End Function

    ''' <summary>The payments row the account screen reads.</summary>
    Private Shared Function Payments(strAccount As String) As String
        Return "INSERT INTO Payment1 (AccountNumber, OnlineID) VALUES ('" & strAccount & "', 'local')"
    End Function

    ''' <summary>
    ''' Runs each statement on its own command over one connection, in order. Debtor's output
    ''' carries several statements joined by ";".
    ''' </summary>
    Private Sub Run(strFile As String, ParamArray strSQL() As String)
        Using con As New SqliteConnection("Data Source=" & DataFile(strFile))
            con.Open()
            For Each strStatement In strSQL
                Using cmd = con.CreateCommand()
                    cmd.CommandText = strStatement
                    cmd.ExecuteNonQuery()
                End Using
            Next
        End Using
    End Sub

    Private Shared Function DefaultInstance(strName As String) As Form
        ' Reads the program's own default-instance collection by reflection and returns the form
        ' named strName. That form is created if it is Nothing or disposed.
        Dim forms = GetType(frmRPWIP).Assembly.GetType("GalteVan.My.MyProject").GetProperty("Forms", BindingFlags.Static Or BindingFlags.NonPublic).GetValue(Nothing)
        Return forms.GetType().GetProperty(strName).GetValue(forms)
    End Function

    ''' <summary>
    ''' A fresh main database where the skip trace (search 1) and search 2 ("Court Records", every 30 days) apply to
    ''' judgments, the given statements run on it, then the screen opened as the menu opens it.
    ''' </summary>
    ''' <summary>The user is an administrator (the reset button shows).</summary>
    Private m_blnAdmin As Boolean

    ''' <summary>
    ''' Order matters. Refresh, then p_shoToDoDefault(1) = 0, the database copy and the search
    ''' settings, then the test SQL. The globals come next, and Show is last, since the lists are
    ''' filled during Show and DoEvents. m_blnAdmin is False unless a test sets it before calling.
    ''' </summary>
    Private Function OpenWIP(ParamArray strSQL() As String) As frmRPWIP
        TestData.Fresh()
        p_shoToDoDefault(1) = 0
        File.Copy(DataFile("DraraFenT1.mdb"), DataFile("DraraFenData.mdb"))
        ' Search 1, the skip trace, is due every 10 days and search 2, "Court Records", every 30.
        ' Both apply to judgments. Search 3 is not set for judgments.
        Run("DraraFenData.mdb", "UPDATE PreferencesSearches SET Judgment01 = 1, SkipTrace_Days = '10', Judgment02 = 1, Search02 = 'Court Records', Search02_Days = '30'")
        Run("DraraFenData.mdb", strSQL)
        For i = 1 To 5
            p_strOnlineID(i) = ""
        Next
        p_strOnlineID(1) = "local"
        p_strUserID(1) = "ADMIN"
        p_shoIsAdmin(1) = If(m_blnAdmin, 1, 0)
        p_shoAssignAcc(1) = 1
        p_shoUseBK = 0
        p_shoHasOnline = 0
        p_shoMaster = 0
        p_strTodaysDate(1) = CStr(Today)
        p_strTodaysDate(2) = CStr(DateAdd(DateInterval.Day, 1, Today))
        Dim form As frmRPWIP = DefaultInstance("frmRPWIP")
        form.Show()
        Application.DoEvents()
        Return form
    End Function

    Private Shared Function Key(strItem As String) As String
        strItem = Strings.Left(strItem, InStrRev(strItem, "#####") - 1)
        strItem = Strings.Left(strItem, InStrRev(strItem, "####") - 1)
        Return Trim(Strings.Mid(strItem, InStrRev(strItem, "#") + 1))
    End Function

    Private Shared Function Keys(list As ListBox) As String()
        ' Sorts the keys so assertions don't depend on list order.
        Return list.Items.Cast(Of String)().Select(Function(s) Key(s)).OrderBy(Function(s) s).ToArray()
    End Function

    <Fact>
    Public Sub EachSearchListsTheDebtorsDueForIt()
        ' D1 needs a skip trace and D2 was last searched 31 days ago, past the 30-day interval. D3
        ' was searched 29 days ago. D4 needs search 3, which is not set. E1 belongs to OTHER.
        Dim form = OpenWIP(
            Account("A1", "ADMIN"), Debtor("D1", "Skiptrace_needed=1", "A1"),
            Account("A2", "ADMIN"), Debtor("D2", "Search02_needed, Search02_date=1, '" & Us(-31) & "'", "A2"),
            Account("A3", "ADMIN"), Debtor("D3", "Search02_needed, Search02_date=1, '" & Us(-29) & "'", "A3"),
            Account("A4", "ADMIN"), Debtor("D4", "Search03_needed=1", "A4"),
            Account("B1", "OTHER"), Debtor("E1", "Skiptrace_needed=1", "B1"))

        ' Never searched or searched before the interval: due; searched within it, a search not set for judgments,
        ' or another user's debtor: not.
        Assert.Equal({"D1"}, Keys(form.lstSearch_01))
        Assert.Equal({"D2"}, Keys(form.lstSearch_02))
        Assert.Equal(0, form.lstSearch_03.Items.Count)
        Assert.Equal("1 Due", form.lblNumberDue01.Text)
        Assert.Equal("0 Due", form.lblNumberDue03.Text)
        ' The settings name the searches and their intervals.
        Assert.Equal("Court Records:", form.lblSearch02.Text)
        Assert.Equal("30 Days", form.lblDays02.Text)
        Assert.Equal("10 Days", form.lblDays01.Text)
        Assert.False(form.Panel2.Visible)
        Assert.True(form.cmdClose.Enabled)
    End Sub

    <Fact>
    Public Sub StatusSettingsLeaveDebtorsOut()
        ' PaymentsMade01 leaves debtors with active payments out of search 1. IsDeadEnd02 leaves
        ' dead-end debtors out of search 2. D2 is a dead end but still shows under search 1, which
        ' has no dead-end setting.
        Dim form = OpenWIP(
            "UPDATE PreferencesSearches SET PaymentsMade01 = 1, IsDeadEnd02 = 1",
            Account("A1", "ADMIN"), Debtor("D1", "Skiptrace_needed, Active_Payment=1, 1", "A1"),
            Account("A2", "ADMIN"), Debtor("D2", "Skiptrace_needed, Search02_needed, Dead_End=1, 1, 1", "A2"))
        Assert.Equal({"D2"}, Keys(form.lstSearch_01))
        Assert.Equal(0, form.lstSearch_02.Items.Count)
    End Sub

    <Fact>
    Public Sub EnlargeAListAndGoBack()
        ' Enlarge copies that search's list into lstEnlarge. The back button hides it again.
        Dim form = OpenWIP(Account("A1", "ADMIN"), Debtor("D1", "Search02_needed=1", "A1"))
        form.cmdEnlarge2.PerformClick()
        Assert.True(form.lstEnlarge.Visible)
        Assert.True(form.cmdNotEnlarged.Visible)
        Assert.Equal({"D1"}, Keys(form.lstEnlarge))
        form.cmdNotEnlarged.PerformClick()
        Assert.False(form.lstEnlarge.Visible)
        Assert.False(form.cmdNotEnlarged.Visible)
        ' An empty search enlarges nothing.
        form.cmdEnlarge3.PerformClick()
        Assert.False(form.lstEnlarge.Visible)
    End Sub

    <Fact>
    Public Sub ADebtorWithOneAccountOpensIt()
        ' With a single account behind the debtor, the double click opens that account straight
        ' away. The search screen closes and records "wip" as the screen left.
        Dim form = OpenWIP(Account("A1", "ADMIN"), Debtor("D1", "Skiptrace_needed=1", "A1"), Payments("A1"))
        form.lstSearch_01.SelectedIndex = 0
        CallPrivate(form, "lstSearch_MouseDoubleClick", form.lstSearch_01, New MouseEventArgs(MouseButtons.Left, 2, 0, 0, 0))
        Assert.True(form.IsDisposed)
        Assert.Equal("A1", p_strAccountNumber)
        Assert.Equal(1, p_shoDataBase)
        Assert.Equal("wip", p_strFromScreen)
        Assert.True(DefaultInstance("frmRPAccount").Visible)
    End Sub

    <Fact>
    Public Sub ADebtorWithTwoAccountsIsAskedWhichOne()
        ' D1 is linked to two accounts, so the double click shows the which-one panel listing
        ' both. Picking index 1 opens A2.
        Dim form = OpenWIP(Account("A1", "ADMIN"), Account("A2", "ADMIN"), Debtor("D1", "Skiptrace_needed=1", "A1", "A2"), Payments("A1"), Payments("A2"))
        Assert.Equal({"D1"}, Keys(form.lstSearch_01))
        form.lstSearch_01.SelectedIndex = 0
        CallPrivate(form, "lstSearch_MouseDoubleClick", form.lstSearch_01, New MouseEventArgs(MouseButtons.Left, 2, 0, 0, 0))
        Assert.True(form.pnlWhichOne.Visible)
        Assert.Equal({"A1", "A2"}, Keys(form.lstDebtorMainList))

        form.lstDebtorMainList.SelectedIndex = 1
        CallPrivate(form, "lstDebtorMainList_DoubleClick", form.lstDebtorMainList, EventArgs.Empty)
        Assert.True(form.IsDisposed)
        Assert.Equal("A2", p_strAccountNumber)
        Assert.True(DefaultInstance("frmRPAccount").Visible)
    End Sub

    <Fact>
    Public Sub NothingDueResetAndClose()
        ' Must be set before OpenWIP, which reads it into p_shoIsAdmin(1).
        m_blnAdmin = True
        Dim form = OpenWIP()
        For i = 1 To 15
            ' Finds each of lstSearch_01 to lstSearch_15 by name in the form's own Controls, where
            ' all fifteen must be empty.
            Assert.Equal(0, CType(form.Controls("lstSearch_" & i.ToString("00")), ListBox).Items.Count)
        Next
        ' D1 is added after the screen is open, so it only shows once Reset rebuilds the lists.
        Run("DraraFenData.mdb", Account("A1", "ADMIN"), Debtor("D1", "Skiptrace_needed=1", "A1"))
        form.cmdReset.PerformClick()
        Assert.Equal({"D1"}, Keys(form.lstSearch_01))

        ' Closing clears the open flag and brings the menu's default instance back up.
        form.cmdClose.PerformClick()
        Assert.True(form.IsDisposed)
        Assert.Equal(0, p_shoOpenfrmWIP)
        Assert.True(DefaultInstance("frmRPMenu").Visible)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Copies the open forms first, since disposing removes each one from
        ' Application.OpenForms.
        For Each f In Application.OpenForms.Cast(Of Form)().ToList()
            f.Dispose()
        Next
    End Sub

End Class
