''' <summary>
''' The licence screen as the menu's Licensing button opens it once its internet check has passed: the
''' password gate in Load, then the status and the licence server in Shown (the server's stand-in refuses).
''' </summary>
Public Class LicenseTests
    Implements IDisposable

    ''' <summary>Types strAnswer into the program's password InputBox (a form titled "Password Required") and clicks OK.</summary>
    Friend Class PasswordAnswer
        Implements IDisposable
        Private ReadOnly m_strAnswer As String
        Private WithEvents m_Timer As New Timer With {.Interval = 50}

        Public Sub New(strAnswer As String)
            m_strAnswer = strAnswer
            m_Timer.Start()
        End Sub

        Private Sub m_Timer_Tick(sender As Object, e As EventArgs) Handles m_Timer.Tick
            For Each box In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Text = "Password Required" AndAlso f.Visible).ToList()
                box.Controls.OfType(Of TextBox)().First().Text = m_strAnswer
                box.Controls.OfType(Of Button)().First(Function(b) b.Text = "OK").PerformClick()
            Next
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            m_Timer.Stop()
            m_Timer.Dispose()
        End Sub
    End Class

    ''' <summary>
    ''' The program's host (its default instance, hidden as the login leaves it), without the FormClosed that ends
    ''' the process with End: the test sees the host close and the runner lives on.
    ''' </summary>
    Friend Shared Function HostWithoutItsEnd() As frmRPShutDown
        Dim forms = GetType(frmRPShutDown).Assembly.GetType("GalteVan.My.MyProject").GetProperty("Forms", BindingFlags.Static Or BindingFlags.NonPublic).GetValue(Nothing)
        Dim host As frmRPShutDown = forms.GetType().GetProperty("frmRPShutDown").GetValue(forms)
        RemoveHandler host.FormClosed, DirectCast([Delegate].CreateDelegate(GetType(FormClosedEventHandler), host, "frmShutDown_FormClosed"), FormClosedEventHandler)
        RemoveHandler host.Shown, DirectCast([Delegate].CreateDelegate(GetType(EventHandler), host, "frmShutDown_Shown"), EventHandler)
        host.Show()
        host.Hide()
        Return host
    End Function

    Private Sub OpenAsTheMenuDoes(strPassword As String)
        TestData.Fresh()
        p_shoHasInternet = 1
        p_strPassword(1) = strPassword
        p_shoDontCloseMain = 0
    End Sub

    <Fact>
    Public Sub WithoutTheLicenceServerTheScreenShowsTheLocalStatusThenTakesTheProgramsNoConnectionPath()
        OpenAsTheMenuDoes("")
        p_lngAccountCount = 7
        Dim host = HostWithoutItsEnd()
        Dim license As New frmRPLicense
        Using answers As New MessageAnswers("No", "OK")
            license.Show()
            Application.DoEvents()
            Assert.Equal({"Online server is busy. Do you want to try to reconnect?", "You need an internet connection to run RecoveryPro"}, answers.Messages)
        End Using

        ' ProgramSettings' users and the account count were shown before the server was tried.
        Assert.Equal("3", license.lblUsers.Text)
        Assert.Equal("7", license.lblCurrentAccounts.Text)
        Assert.True(license.rdo5.Checked)
        Assert.True(license.IsDisposed)
        Assert.Equal(0, license.lstSearches.Items.Count)
        ' "RecoveryPro will now close": the host is closed, and no menu comes back.
        Assert.True(host.IsDisposed)
        Assert.Empty(Application.OpenForms.OfType(Of frmRPMenu)())
    End Sub

    <Fact>
    Public Sub AWrongPasswordIsRefusedAndKeepsTheMenuOpen()
        OpenAsTheMenuDoes("secret")
        Dim license As New frmRPLicense
        Using typed As New PasswordAnswer("guess"), answers As New MessageAnswers("OK")
            license.Show()
            Application.DoEvents()
            Assert.Equal({"Invalid Password"}, answers.Messages)
        End Using
        Assert.Equal(1, p_shoDontCloseMain)
        Assert.False(license.Visible)
    End Sub

    <Fact>
    Public Sub TheRightPasswordLetsTheMenuClose()
        OpenAsTheMenuDoes("secret")
        Dim license As New frmRPLicense
        Using typed As New PasswordAnswer("secret"), answers As New MessageAnswers("No", "OK")
            license.Show()
            Assert.Equal(0, p_shoDontCloseMain)
            Application.DoEvents()
            Assert.DoesNotContain("Invalid Password", answers.Messages)
        End Using
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f In Application.OpenForms.Cast(Of Form)().ToList()
            f.Dispose()
        Next
        p_strPassword(1) = ""
        p_shoDontCloseMain = 0
        p_shoSkipShutDown = 0
        p_shoHasInternet = 0
        p_lngAccountCount = 0
    End Sub

End Class
