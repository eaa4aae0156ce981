Imports Mono.Data.Sqlite

''' <summary>
''' The preferences screen as the menu's Preferences button opens it: the admin and password gate, and the
''' settings of each tab saved and read back.
''' </summary>
Public Class PreferencesTests
    Implements IDisposable

    ''' <summary>
    ''' Opens a new connection to the named file in the test folder for each call and closes it
    ''' before returning. Callers may pass several semicolon-separated statements in one string, as
    ''' the rename and online tests do.
    ''' </summary>
    Friend Shared Sub Execute(strFile As String, strSQL As String)
        Using con As New SqliteConnection("Data Source=" & DataFile(strFile))
            con.Open()
            Using cmd = con.CreateCommand()
                cmd.CommandText = strSQL
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>A fresh data folder as the splash leaves it; the signed-in user administers the local database.</summary>
    Friend Shared Sub LocalAdmin()
        ' Fresh must come first: it resets every program global and moves the working folder to a
        ' new one. The main and backup databases are then made from the two templates, as the
        ' splash would make them, without running the splash.
        TestData.Fresh()
        File.Copy(DataFile("DraraFenT1.mdb"), DataFile("DraraFenData.mdb"))
        File.Copy(DataFile("DraraFenT2.mdb"), DataFile("DraraFenBK.mdb"))
        ' The splash stamps the company ID on every user.
        Execute("Users.mdb", "UPDATE Users SET LoggedIn = 'Yes', OnlineID = 'local' WHERE UserName = 'admin'")
        ' Slot 1 of the per-database arrays describes the local database. The gate test flips the
        ' admin flag and password set here to drive each refusal.
        p_strOnlineID(1) = "local"
        p_strCompanyID = "local"
        p_shoIsAdmin(1) = 1
        p_strUserID(1) = "admin"
        p_strPassword(1) = ""
        ' Both are cleared so that the backup test and the gate test start from known values. The
        ' gate test expects a refusal to raise p_shoDontCloseMain to 1.
        p_shoUseBK = 0
        p_shoDontCloseMain = 0
    End Sub

    ''' <summary>Opens the screen as the menu does and lets its Shown run the loader.</summary>
    Friend Shared Function Open() As frmRPPreferences
        ' Any password prompt or message box appears during Show. A test must therefore create its
        ' answering helpers before calling Open, as the gate test does with its Using blocks.
        Dim prefs As New frmRPPreferences
        prefs.Show()
        Application.DoEvents()
        Return prefs
    End Function

    ''' <summary>Types the answer into the password prompt (Mono's InputBox is a form with a text box) and clicks OK.</summary>
    Private Class InputAnswer
        Implements IDisposable
        ''' <summary>
        ''' Each prompt answered adds its type name and caption, so a test can count how often the
        ''' password was asked.
        ''' </summary>
        Public ReadOnly Seen As New List(Of String)
        Private ReadOnly m_strAnswer As String
        ''' <summary>
        ''' A Windows Forms timer ticks on the UI thread, including inside a modal prompt's own
        ''' message loop. That is how the answer gets typed while the prompt blocks the screen's
        ''' loader.
        ''' </summary>
        Private WithEvents m_Timer As New Timer With {.Interval = 50}
        Public Sub New(strAnswer As String)
            m_strAnswer = strAnswer
            m_Timer.Start()
        End Sub
        Private Sub m_Timer_Tick(sender As Object, e As EventArgs) Handles m_Timer.Tick
            ' A prompt is found by elimination: a visible form that is not a message box
            ' (MessageAnswers handles those), not one of the program's own GalteVan forms, and
            ' holding a text box. ToList snapshots the forms because clicking OK closes one while
            ' the loop runs.
            For Each box In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Visible AndAlso f.GetType().Name <> "MessageBoxForm" AndAlso f.GetType().Namespace <> "GalteVan" AndAlso f.Controls.OfType(Of TextBox)().Any()).ToList()
                Seen.Add(box.GetType().Name & ": " & box.Text)
                box.Controls.OfType(Of TextBox)().First().Text = m_strAnswer
                ' The ampersand is stripped before comparing, so an "&OK" caption also matches.
                box.Controls.OfType(Of Button)().First(Function(b) b.Text.Replace("&", "") = "OK").PerformClick()
            Next
        End Sub
        ''' <summary>
        ''' Once disposed the timer stops ticking, so prompts are answered only inside the Using
        ''' block.
        ''' </summary>
        Public Sub Dispose() Implements IDisposable.Dispose
            m_Timer.Dispose()
        End Sub
    End Class

    <Fact>
    Public Sub ANonAdminAndAWrongPasswordAreRefusedAndTheRightOneOpensTheScreen()
        LocalAdmin()
        ' With the admin flag off, the refusal comes before any password prompt, so no InputAnswer
        ' is active. The one message is answered OK, the form disposes itself and sets
        ' p_shoDontCloseMain to 1.
        p_shoIsAdmin(1) = 0
        ' The form is built and shown directly, not through Open, so Show runs inside the block
        ' that answers the refusal.
        Dim prefs As New frmRPPreferences
        Using answers As New MessageAnswers("OK")
            prefs.Show()
            Assert.Equal({"You do not have administrative privileges to enter this screen!"}, answers.Messages)
        End Using
        Assert.True(prefs.IsDisposed)
        Assert.Equal(1, p_shoDontCloseMain)

        p_shoIsAdmin(1) = 1
        ' The flag is cleared again so that the 1 asserted after the next attempt comes from the
        ' wrong password, not from the earlier refusal.
        p_shoDontCloseMain = 0
        p_strPassword(1) = "secret"
        ' The prompt gets "guess", then the Invalid Password box is answered. Assert.Single shows
        ' the password is asked once, not again after the failure.
        Using answers As New MessageAnswers("OK"), typed As New InputAnswer("guess")
            prefs = Open()
            Assert.Equal({"Invalid Password"}, answers.Messages)
            Assert.Single(typed.Seen)
        End Using
        Assert.True(prefs.IsDisposed)
        Assert.Equal(1, p_shoDontCloseMain)

        ' With the right password no message box is expected. The screen stays open with Save
        ' enabled, and its password box shows the stored password.
        Using typed As New InputAnswer("secret")
            prefs = Open()
        End Using
        Assert.False(prefs.IsDisposed)
        Assert.True(prefs.cmdSave.Enabled)
        Assert.Equal("secret", prefs.txtPassword.Text)
    End Sub

    <Fact>
    Public Sub CompanyInformationIsSavedAndShownAgain()
        LocalAdmin()
        Dim prefs = Open()
        Assert.True(prefs.cmdSave.Enabled)
        prefs.txtCompanyName.Text = "Acme Recovery"
        prefs.txtCompanyContact.Text = "Ann O'Hara"
        ' Save writes CompanyInfo in the main database and closes the screen. Reopening reads the
        ' row back, so the apostrophe in the contact name must survive both the write and the
        ' load.
        prefs.cmdSave.PerformClick()
        Assert.True(prefs.IsDisposed)
        Dim row = Query("DraraFenData.mdb", "SELECT Company_Name, Company_Contact FROM CompanyInfo").Rows(0)
        Assert.Equal("Acme Recovery", row("Company_Name"))
        Assert.Equal("Ann O'Hara", row("Company_Contact"))
        prefs = Open()
        Assert.Equal("Ann O'Hara", prefs.txtCompanyContact.Text)
    End Sub

    <Fact>
    Public Sub CancelLeavesTheSettingsAsTheyWere()
        LocalAdmin()
        Dim prefs = Open()
        prefs.txtCompanyName.Text = "Not Saved"
        ' Cancel closes the screen, and the menu is expected to be visible again. The later query
        ' uses ToString because a name never saved may come back as DBNull.
        prefs.cmdCancel.PerformClick()
        Assert.True(prefs.IsDisposed)
        Assert.Contains(Application.OpenForms.Cast(Of Form)(), Function(f) TypeOf f Is frmRPMenu AndAlso f.Visible)
        Assert.NotEqual("Not Saved", Query("DraraFenData.mdb", "SELECT Company_Name FROM CompanyInfo").Rows(0)(0).ToString())
    End Sub

    <Fact>
    Public Sub DefaultSettingsStatementsLabelsSearchesMailAndPathsAreSavedAndShownAgain()
        LocalAdmin()
        Dim prefs = Open()
        prefs.txtMyFee_C.Text = "33"
        prefs.txtSOL_J.Text = "20"
        ' Index 1 stores two values: the report file the choice maps to (PayAsYouGo, ending in
        ' SrptPayAsYouGoH1.rpt) and the choice's caption (cboPayAsYouGo).
        prefs.cboPayAsYouGo.SelectedIndex = 1
        prefs.txtUserDefinedD1.Text = "Spouse"
        prefs.txtSearch02.Text = "O'Brien check"
        prefs.txtSearch02_Days.Text = "45"
        prefs.txtOutMail.Text = "127.0.0.1"
        prefs.txtSMPTPort.Text = "2525"
        prefs.txtEmailOut.Text = "office@acme.example"
        prefs.txtFTPServer.Text = "127.0.0.1"
        prefs.txtFTPUsername.Text = "acme"
        ' Besides Path.mdb, the save sets p_strRecoveryProPathBK from this box; Reset puts that
        ' global back after the test.
        prefs.txtDBPathBackUp.Text = "C:\DraraFen\Other\DraraFenBK.mdb"
        prefs.cmdSave.PerformClick()

        ' One save spreads over three files: PreferencesOther, DefinedLabels and
        ' PreferencesSearches in the main database, ProgramSettings in Users.mdb and the Path
        ' table. Each item is turned into a string so numeric columns compare with the typed text.
        Dim other = Query("DraraFenData.mdb", "SELECT MyCollectionFee, JudgmentSOL, PayAsYouGo, cboPayAsYouGo, FTPServer, FTPUsername FROM PreferencesOther").Rows(0)
        Assert.Equal({"33", "20", "C:\RecoveryPro\Letters\Scheduled Letters\SrptPayAsYouGoH1.rpt", "Statement - Custom Header; Style 1", "127.0.0.1", "acme"}, other.ItemArray.Select(Function(o) o.ToString()))
        Assert.Equal("Spouse", Query("DraraFenData.mdb", "SELECT UserDefinedD1 FROM DefinedLabels").Rows(0)(0))
        Dim search = Query("DraraFenData.mdb", "SELECT Search02, Search02_Days FROM PreferencesSearches").Rows(0)
        Assert.Equal("O'Brien check", search(0))
        Assert.Equal("45", search(1))
        Dim mail = Query("Users.mdb", "SELECT OutMail, SMPTPort, OutEmail FROM ProgramSettings").Rows(0)
        Assert.Equal({"127.0.0.1", "2525", "office@acme.example"}, mail.ItemArray.Select(Function(o) o.ToString()))
        Assert.Equal("C:\DraraFen\Other\DraraFenBK.mdb", Query("Path.mdb", "SELECT PathBK FROM Path").Rows(0)(0))
        Assert.Equal("C:\DraraFen\Other\DraraFenBK.mdb", p_strRecoveryProPathBK)

        prefs = Open()
        Assert.Equal("33", prefs.txtMyFee_C.Text)
        Assert.Equal("Statement - Custom Header; Style 1", prefs.cboPayAsYouGo.Text)
        Assert.Equal("Spouse", prefs.txtUserDefinedD1.Text)
        Assert.Equal("O'Brien check", prefs.txtSearch02.Text)
        Assert.Equal("2525", prefs.txtSMPTPort.Text)
    End Sub

    <Fact>
    Public Sub TheMonthlyStatementsStyle2ChoicesSaveTheirStyle2Reports()
        LocalAdmin()
        ' Each tuple holds a picker index, the report file suffix and the stored caption. For
        ' example, index 3 must save SrptJCMonthlyStatement2.rpt with "Statement - Style 2", and
        ' index 4 the H2 file. The screen is reopened each time because a save closes it.
        For Each pair In {Tuple.Create(3, "2", "Statement - Style 2"), Tuple.Create(4, "H2", "Statement - Custom Header; Style 2")}
            Dim prefs = Open()
            prefs.cboJCMonthlyStatement.SelectedIndex = pair.Item1
            prefs.cmdSave.PerformClick()
            Dim row = Query("DraraFenData.mdb", "SELECT JCMonthlyStatement, cboJCMonthlyStatement FROM PreferencesOther").Rows(0)
            Assert.Equal({"C:\RecoveryPro\Letters\Scheduled Letters\SrptJCMonthlyStatement" & pair.Item2 & ".rpt", pair.Item3}, row.ItemArray.Select(Function(o) o.ToString()))
        Next
    End Sub

    <Fact>
    Public Sub ABrowsedDatabasePathIsSavedAndTheProgramRestarts()
        LocalAdmin()
        ' A copy of the main database in a subfolder gives the browsed path a real file to point
        ' at.
        Dim strFolder = Path.Combine(Environment.CurrentDirectory, "server")
        Directory.CreateDirectory(strFolder)
        Dim strFile = Path.Combine(strFolder, "DraraFenData.mdb")
        File.Copy(DataFile("DraraFenData.mdb"), strFile)
        Dim prefs = Open()
        ' Mono's file dialog: the name is typed into its name box and Open is clicked.
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   ' The dialog's window is a private field named form, two base
                                   ' types above the dialog's runtime type. Until it is visible
                                   ' the tick returns early; then the timer stops, so the name is
                                   ' typed and Open clicked only once.
                                   If Not prefs.OpenFileDialog1.GetType().BaseType.BaseType.GetField("form", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(prefs.OpenFileDialog1).Visible Then Exit Sub
                                   timer.Stop()
                                   ' fileNameComboBox and openSaveButton are private fields
                                   ' declared on FileDialog itself, not on the runtime type.
                                   Dim fields = GetType(FileDialog)
                                   CType(fields.GetField("fileNameComboBox", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(prefs.OpenFileDialog1), ComboBox).Text = strFile
                                   CType(fields.GetField("openSaveButton", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(prefs.OpenFileDialog1), Button).PerformClick()
                               End Sub
        timer.Start()
        ' The dialog blocks inside this call until the timer clicks Open. With cmdPathMain as the
        ' sender, the test expects the chosen file in txtDBPathMain.
        CallPrivate(prefs, "cmdPath_Click", prefs.cmdPathMain, EventArgs.Empty)
        timer.Dispose()
        Assert.Equal(strFile, prefs.txtDBPathMain.Text)
        ' A changed main path makes the save announce a restart, which is answered OK.
        Using answers As New MessageAnswers("OK")
            prefs.cmdSave.PerformClick()
            Assert.Equal("Your settings have been updated. RecoveryPro will now restart.", answers.Messages(0))
        End Using
        Assert.Equal(strFile, Query("Path.mdb", "SELECT PathMain FROM Path").Rows(0)(0))
        ' The initial directory is stored as the folder plus a trailing forward slash, the
        ' separator Mono uses here.
        Assert.Equal(strFolder & "/", Query("Path.mdb", "SELECT InitialDirectoryMain FROM Path").Rows(0)(0))
    End Sub

    <Fact>
    Public Sub LetterSchedulesAreSavedWithTheTemplateEachPickerChose()
        LocalAdmin()
        Dim prefs = Open()
        prefs.chkActivateC2.Checked = True
        prefs.txtNameC2.Text = "Second demand"
        prefs.txtDaysC2.Text = "30"
        prefs.cboC2.SelectedIndex = 0
        prefs.chkActivateJ3.Checked = True
        ' Changing a picker fills its path box at once, before any save, as the assertion on
        ' txtPathJ3 checks.
        prefs.cboJ3.SelectedIndex = 3
        prefs.txtDaysJ3.Text = "60"
        prefs.cboJ12.SelectedIndex = 5
        prefs.chkActivateS5.Checked = True
        prefs.cboS5.SelectedIndex = 2
        Assert.Equal("C:\DraraFen\Letters\Scheduled Letters\SrptDemandJH2.rpt", prefs.txtPathJ3.Text)
        prefs.cmdSave.PerformClick()

        ' The expected rows give the saved form of each choice. Checked boxes read back as "True",
        ' and index 0 of cboC2 stores the caption "Demand 2 - Style 1" with SrptDemandC2.rpt.
        Dim c = Query("DraraFenData.mdb", "SELECT ActivateLetter2_C, Letter2_C, Letter2C_Days, cboC2, Path2_C FROM PreferencesCollections").Rows(0)
        Assert.Equal({"True", "Second demand", "30", "Demand 2 - Style 1", "C:\DraraFen\Letters\Scheduled Letters\SrptDemandC2.rpt"}, c.ItemArray.Select(Function(o) o.ToString()))
        Dim j = Query("DraraFenData.mdb", "SELECT ActivateLetter3_J, Letter3J_Days, Path3_J, Path12_J FROM PreferencesJudgments").Rows(0)
        Assert.Equal({"True", "60", "C:\DraraFen\Letters\Scheduled Letters\SrptDemandJH2.rpt", "C:\RecoveryPro\Letters\Scheduled Letters\SrptStatementJH1.rpt"}, j.ItemArray.Select(Function(o) o.ToString()))
        Dim sol = Query("DraraFenData.mdb", "SELECT ActivateLetter5_S, Path5_S FROM PreferencesSolicitations").Rows(0)
        Assert.Equal({"True", "C:\DraraFen\Letters\Scheduled Letters\SrptSolicitationSH1.rpt"}, sol.ItemArray.Select(Function(o) o.ToString()))

        prefs = Open()
        Assert.True(prefs.chkActivateJ3.Checked)
        Assert.Equal("60", prefs.txtDaysJ3.Text)
        Assert.Equal("Second demand", prefs.txtNameC2.Text)
    End Sub

    <Fact>
    Public Sub TheChosenColoursAreStoredAndSetTheButtons()
        LocalAdmin()
        Dim prefs = Open()
        ' Each handler is called with one numbered button as sender. That button's caption becomes
        ' "Selected" while the others keep "Color", and the save stores the button's number: 2 for
        ' the move colour, 6 for the font colour.
        CallPrivate(prefs, "cmdColor_Click", prefs.cmdColor2, EventArgs.Empty)
        CallPrivate(prefs, "cmdFont_Click", prefs.cmdFont6, EventArgs.Empty)
        Assert.Equal("Selected", prefs.cmdFont6.Text)
        Assert.Equal("Color", prefs.cmdFont5.Text)
        prefs.cmdSave.PerformClick()
        Dim row = Query("DraraFenData.mdb", "SELECT MoveColor, FontColor FROM PreferencesOther").Rows(0)
        Assert.Equal("2", row(0))
        Assert.Equal("6", row(1))

        ' The default back colour is changed before reopening, to show the screen paints its
        ' buttons from this global. Reset restores SystemColors.Control afterwards.
        p_clrBackColorDefault = System.Drawing.Color.Orange
        prefs = Open()
        Assert.Equal("Selected", prefs.cmdColor2.Text)
        Assert.Equal(System.Drawing.Color.Orange, prefs.cmdSave.BackColor)
    End Sub

    <Fact>
    Public Sub ADayThatIsNoNumberAndAnApostropheGetTheProgramsMessage()
        LocalAdmin()
        Dim prefs = Open()
        prefs.txtDaysC4.Text = "ten"
        prefs.txtCounty.Text = "O'Hare"
        Using answers As New MessageAnswers("OK")
            ' The Leave handlers are called directly with each box as sender, as losing focus
            ' would call them. Each shows its message once and empties its box.
            CallPrivate(prefs, "Numeric_Leave", prefs.txtDaysC4, EventArgs.Empty)
            CallPrivate(prefs, "NoApostrophe_Leave", prefs.txtCounty, EventArgs.Empty)
            Assert.Equal({"You need to enter a number in this field.", "You can not use Apostrophes ( ' ) or ( # ) in this field."}, answers.Messages)
        End Using
        Assert.Equal("", prefs.txtDaysC4.Text)
        Assert.Equal("", prefs.txtCounty.Text)
    End Sub

    <Fact>
    Public Sub DatabaseWriteMirrorsTheLocalDatabaseToTheBackupOnlyWhenTheBackupIsOn()
        LocalAdmin()
        ' With both the global flag and the check box on, the first save must reach the main
        ' database and the backup alike.
        p_shoUseBK = 1
        Dim prefs = Open()
        prefs.chkUseBackUp.Checked = True
        prefs.txtCourt.Text = "District"
        prefs.cmdSave.PerformClick()
        Assert.Equal("District", Query("DraraFenData.mdb", "SELECT Court FROM PreferencesOther").Rows(0)(0))
        Assert.Equal("District", Query("DraraFenBK.mdb", "SELECT Court FROM PreferencesOther").Rows(0)(0))

        prefs = Open()
        prefs.chkUseBackUp.Checked = False
        prefs.txtCourt.Text = "Superior"
        prefs.cmdSave.PerformClick()
        ' Unchecking the box turns the global flag off during this save.
        Assert.Equal(0, p_shoUseBK)
        Assert.Equal("Superior", Query("DraraFenData.mdb", "SELECT Court FROM PreferencesOther").Rows(0)(0))
        ' The backup flag is read before the save switches it off, so this save still reaches the backup once.
        prefs = Open()
        prefs.txtCourt.Text = "County"
        prefs.cmdSave.PerformClick()
        Assert.Equal("County", Query("DraraFenData.mdb", "SELECT Court FROM PreferencesOther").Rows(0)(0))
        ' The backup still holds "Superior" from the previous save, so "County" must not appear
        ' there.
        Assert.NotEqual("County", Query("DraraFenBK.mdb", "SELECT Court FROM PreferencesOther").Rows(0)(0).ToString())
    End Sub

    <Fact>
    Public Sub AnOnlineDatabaseGetsTheWritesOfItsOwnCompanyOnly()
        LocalAdmin()
        For Each strSchema In {"Main", "Users"}
            ' Both schemas go into one file, which stands for the second company's online
            ' database.
            Execute("Online2.mdb", File.ReadAllText(Path.Combine(TestData.Repo, "src", "Data", strSchema & ".sql")))
        Next
        ' Two rows with different OnlineIDs let the test show that the save touches only the row
        ' of its own company.
        Execute("Online2.mdb", "DELETE FROM PreferencesOther; INSERT INTO PreferencesOther (OnlineID, Court) VALUES ('ONLINE-2', 'old'), ('OTHER', 'theirs')")
        Execute("Online2.mdb", "INSERT INTO CompanyInfo (OnlineID) VALUES ('ONLINE-2')")
        p_strOnlinePathDB2 = p_strConnectionString & "C:\DraraFen\Online2.mdb" & p_strMainPassPost
        p_strOnlineID(2) = "ONLINE-2"
        p_strOnlineName1 = "Branch Office"
        p_shoIsAdmin(2) = 1
        ' The admin right exists only in slot 2, and opening is expected to pick database 2.
        p_shoIsAdmin(1) = 0
        Dim prefs = Open()
        Assert.Equal(2, p_shoDataBase)
        prefs.txtCourt.Text = "Branch court"
        prefs.cmdSave.PerformClick()
        ' ORDER BY puts ONLINE-2 before OTHER because N sorts before T. So Rows(0) is the
        ' company's own row and Rows(1) the other company's.
        Dim rows = Query("Online2.mdb", "SELECT OnlineID, Court FROM PreferencesOther ORDER BY OnlineID")
        Assert.Equal("Branch court", rows.Rows(0)("Court"))
        Assert.Equal("theirs", rows.Rows(1)("Court"))
        Assert.NotEqual("Branch court", Query("DraraFenData.mdb", "SELECT Court FROM PreferencesOther").Rows(0)(0).ToString())
    End Sub

    <Fact>
    Public Sub AddOnsAndPaidSearchesAreKeptInTheProgramSettingsAsTheyAreChanged()
        LocalAdmin()
        Dim prefs = Open()
        ' These check boxes and the count's Leave handler write ProgramSettings at once, with no
        ' Save. ActivateESearch1, never touched, stays "False", and p_shoHasLoanMod(1) follows the
        ' loan check box.
        prefs.chkActivateESearch2.Checked = True
        prefs.chkActivateLoanMod.Checked = True
        prefs.txtESearchCount2.Text = "50"
        CallPrivate(prefs, "txtESearchCount_Leave", prefs.txtESearchCount2, EventArgs.Empty)
        Dim settings = Query("Users.mdb", "SELECT ActivateESearch2, LoanMod, ESearchCount2, ActivateESearch1 FROM ProgramSettings").Rows(0)
        Assert.Equal({"True", "True", "50", "False"}, settings.ItemArray.Select(Function(o) o.ToString()))
        Assert.Equal(1, p_shoHasLoanMod(1))

        ' 1000 is outside 1 to 999, so the message shows and the stored count keeps 50.
        prefs.txtESearchCount2.Text = "1000"
        Using answers As New MessageAnswers("OK")
            CallPrivate(prefs, "txtESearchCount_Leave", prefs.txtESearchCount2, EventArgs.Empty)
            Assert.Equal({"You need to enter a number from 1 to 999 (999 for all)."}, answers.Messages)
        End Using
        Assert.Equal("50", Query("Users.mdb", "SELECT ESearchCount2 FROM ProgramSettings").Rows(0)(0))
        ' Reset does not touch this array, so the test clears the loan flag itself.
        p_shoHasLoanMod(1) = 0
    End Sub

    ' A state box renamed: the accounts and rate history of the old name take the new one; a name another box
    ' holds is refused, and a box cleared renames nothing.
    <Fact>
    Public Sub ARenamedStateMovesItsAccountsAndADuplicateIsRefused()
        LocalAdmin()
        ' State1 holds Ohio, with one account and one rate-history row under it. State4 holds
        ' Iowa, so that another box can try to take that name.
        Execute("DraraFenData.mdb", "UPDATE PreferencesOther SET State1 = 'Ohio', State4 = 'Iowa'; INSERT INTO Payment1 (AccountNumber, StateName) VALUES ('A1', 'Ohio'); " &
                "INSERT INTO StateAPRHistory (StateName, NewAPR, StartDate, EnteredDate) VALUES ('Ohio', '5', '2026-01-01', '2026-01-02')")
        Dim prefs = Open()
        prefs.txtState1.Text = "Texas"
        ' Leaving the renamed box moves the account and the history row from Ohio to Texas.
        CallPrivate(prefs, "txtState_Leave", prefs.txtState1, EventArgs.Empty)
        Assert.Equal("Texas", Query("DraraFenData.mdb", "SELECT StateName FROM Payment1 WHERE AccountNumber = 'A1'").Rows(0)(0))
        Assert.Equal("Texas", Query("DraraFenData.mdb", "SELECT StateName FROM StateAPRHistory").Rows(0)(0))

        Using answers As New MessageAnswers("OK")
            prefs.txtState2.Text = "Iowa"
            CallPrivate(prefs, "txtState_Leave", prefs.txtState2, EventArgs.Empty)
            Assert.Equal({"Iowa is already being used."}, answers.Messages)
        End Using
        Assert.Equal("", prefs.txtState2.Text)

        ' A box cleared renames nothing: the accounts and history keep their state.
        prefs.txtState1.Text = ""
        CallPrivate(prefs, "txtState_Leave", prefs.txtState1, EventArgs.Empty)
        Assert.Equal("Texas", Query("DraraFenData.mdb", "SELECT StateName FROM Payment1 WHERE AccountNumber = 'A1'").Rows(0)(0))
        Assert.Equal("Texas", Query("DraraFenData.mdb", "SELECT StateName FROM StateAPRHistory").Rows(0)(0))
    End Sub

    ''' <summary>
    ''' The test framework disposes the class after each test, so every test ends with Reset.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Reset()
    End Sub

    ''' <summary>Closes every form the test opened and puts back the globals the tests set.</summary>
    Friend Shared Sub Reset()
        ' ToList snapshots the forms because disposing one removes it from OpenForms.
        For Each f In Application.OpenForms.Cast(Of Form)().ToList()
            f.Dispose()
        Next
        ' Slots 1 to 5 of the per-database arrays are the ones the tests set.
        For i = 1 To 5
            p_strOnlineID(i) = Nothing
            p_shoIsAdmin(i) = 0
            p_strUserID(i) = Nothing
            p_strPassword(i) = Nothing
        Next
        p_strCompanyID = Nothing
        p_shoDataBase = 0
        p_shoDontCloseMain = 0
        p_shoUseBK = 0
        p_strFromScreen = Nothing
        p_shoHasOnline = 0
        p_shoHasInternet = 0
        p_strOnlinePathDB2 = Nothing
        p_strOnlineName1 = Nothing
        p_clrBackColorDefault = System.Drawing.SystemColors.Control
        ' A save sets the database paths from the screen.
        p_strRecoveryProPath = "C:\DraraFen\DraraFenData.mdb"
        p_strRecoveryProPathBK = "C:\DraraFen\DraraFenBK.mdb"
        p_strUsersPath = "C:\DraraFen\Users.mdb"
    End Sub

    ''' <summary>A click on a list item as the mouse gives it.</summary>
    Friend Shared Sub ClickItem(prefs As frmRPPreferences, list As ListBox, item As String, Optional strHandler As String = Nothing)
        ' An item matches by its trimmed text or by ending in "#" and the name, as the users list
        ' items do. FindIndex gives -1 when nothing matches, which the assert reports with the
        ' list's name.
        list.SelectedIndex = list.Items.Cast(Of Object)().ToList().FindIndex(Function(o) CStr(o).Trim() = item OrElse CStr(o).EndsWith("#" & item))
        Assert.True(list.SelectedIndex > -1, item & " is not in " & list.Name)
        ' Unless another handler is named, the list's own MouseClick handler runs with a single
        ' left click.
        CallPrivate(prefs, If(strHandler, list.Name & "_MouseClick"), list, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
    End Sub

End Class
