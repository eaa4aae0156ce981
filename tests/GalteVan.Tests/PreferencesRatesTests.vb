''' <summary>
''' State rates and the balances recalculated from them, the online database made from the shipped schema, and
''' the purge of old data.
''' </summary>
Public Class PreferencesRatesTests
    Implements IDisposable

    ''' <summary>
    ''' Reads one account's CurrentBalance as a Decimal. Rows(0) throws when the account has no row,
    ''' and CDec throws on a Null balance, so it is only called for accounts that have been
    ''' recalculated.
    ''' </summary>
    Private Shared Function Balance(strAccount As String) As Decimal
        Return CDec(Query("DraraFenData.mdb", "SELECT CurrentBalance FROM Payment1 WHERE AccountNumber = '" & strAccount & "'").Rows(0)(0))
    End Function

    ''' <summary>Two judgments of 1000 at 10% from 1 January 2025, one in NY and one in NJ.</summary>
    Private Shared Sub TwoJudgments()
        ' R1 is placed in NY and R2 in NJ, with no costs or expenses, so a rate set for one state
        ' can be seen to leave the other alone.
        PreferencesTests.LocalAdmin()
        PreferencesTests.Execute("DraraFenData.mdb", "UPDATE PreferencesOther SET State1 = 'NY', State2 = 'NJ';" &
            "INSERT INTO Judgment (AccountNumber, APR, Amount, InterestDate, CourtCost, OJCFees) VALUES ('R1', '10', 1000, '2025-01-01 00:00:00', 0, 0), ('R2', '10', 1000, '2025-01-01 00:00:00', 0, 0);" &
            "INSERT INTO Payment1 (AccountNumber, StateName, TotalExpenses) VALUES ('R1', 'NY', 0), ('R2', 'NJ', 0)")
    End Sub

    <Fact>
    Public Sub ANewStateRateRecalculatesTheBalancesOfThatStateAndDeletingItPutsThemBack()
        TwoJudgments()
        ' An entry marked MMInsert takes no part in the recalculation and stays.
        PreferencesTests.Execute("DraraFenData.mdb", "INSERT INTO Payment2 (AccountNumber, Payment, MMInsert) VALUES ('R1', 5, 'X')")
        Dim prefs = PreferencesTests.Open()
        ' A rate of 0 for NY from 7/1/2025 stops R1's interest from that day.
        prefs.cboStateName.Text = "NY"
        prefs.txtNewAPR.Text = "0"
        prefs.txtDate.Text = "7/1/2025"
        CallPrivate(prefs, "cmdSetRate_Click", prefs.cmdSetRate, EventArgs.Empty)

        ' From 1 January to 1 July 2025 is 31+28+31+30+31+30 = 181 days. At 10% on 1000 that is
        ' 49.589..., rounded to 49.59, so R1's balance should be 1049.59.
        Dim history = Query("DraraFenData.mdb", "SELECT StateName, NewAPR FROM StateAPRHistory").Rows
        Assert.Equal({"NY", "0"}, history(0).ItemArray.Select(Function(o) o.ToString()))
        ' Ten per cent on 1000 for the 181 days to the new rate, then nothing.
        Assert.Equal(1000D + Math.Round(1000D * 0.1D * 181D / 365D, 2), Balance("R1"))
        Dim payment = Query("DraraFenData.mdb", "SELECT PerDiem, CurrentPrincipal FROM Payment1 WHERE AccountNumber = 'R1'").Rows(0)
        ' With a rate of 0 the per-diem drops to 0, while the principal stays at 1000.
        Assert.Equal({0D, 1000D}, payment.ItemArray.Select(Function(o) CDec(o)))
        Assert.Single(Query("DraraFenData.mdb", "SELECT * FROM Payment2 WHERE AccountNumber = 'R1' AND MMInsert = 'X'").Rows)
        ' R2 in NJ is not recalculated, so its balance stays Null.
        Assert.Empty(Query("DraraFenData.mdb", "SELECT CurrentBalance FROM Payment1 WHERE AccountNumber = 'R2' AND CurrentBalance IS NOT NULL").Rows)
        Assert.Single(prefs.lstHistory.Items)

        prefs.lstHistory.SelectedIndex = 0
        Using answers As New MessageAnswers("Yes")
            CallPrivate(prefs, "cmdDeleteRate_Click", prefs.cmdDeleteRate, EventArgs.Empty)
            Assert.StartsWith("Do you want to delete the rate of 0 for NY", answers.Messages(0))
        End Using
        Assert.Empty(Query("DraraFenData.mdb", "SELECT * FROM StateAPRHistory").Rows)
        ' The expected balance runs at 10% from 1 January 2025 to today, so it changes from day to
        ' day. Math.Round on a Decimal rounds halves to the even digit.
        Dim days = (Date.Today - New Date(2025, 1, 1)).Days
        Assert.Equal(1000D + Math.Round(1000D * 0.1D * days / 365D, 2), Balance("R1"))
    End Sub

    <Fact>
    Public Sub ARateThatIsNoNumberIsRefused()
        TwoJudgments()
        Dim prefs = PreferencesTests.Open()
        prefs.cboStateName.Text = "NY"
        prefs.txtNewAPR.Text = "five"
        prefs.txtDate.Text = "7/1/2025"
        Using answers As New MessageAnswers("OK")
            CallPrivate(prefs, "cmdSetRate_Click", prefs.cmdSetRate, EventArgs.Empty)
            ' A rate given in words is refused with a message, and nothing is written to the
            ' history.
            Assert.Equal({"You need to enter the new APR as a number!"}, answers.Messages)
        End Using
        Assert.Empty(Query("DraraFenData.mdb", "SELECT * FROM StateAPRHistory").Rows)
    End Sub

    <Fact>
    Public Sub TheOnlineDatabaseIsMadeFromTheShippedSchemaAndTheOnlineServersRefusalIsShown()
        PreferencesTests.LocalAdmin()
        ' An empty Online.mdb is written first, so the creation fills an existing zero-length
        ' file, which the counts below read as SQLite.
        File.WriteAllBytes(DataFile("Online.mdb"), New Byte() {})
        Dim prefs = PreferencesTests.Open()
        ' An unregistered install (no internet, a short company ID) has the panel hidden: the registration
        ' check stays. The button's handler is what a registered install reaches, and it is driven here.
        Assert.Equal("You have to register RecoveryPro first!", prefs.Label343.Text)
        ' The toggle enables the connection string box, and text in that box enables the create
        ' button.
        prefs.rdoToggle.Checked = True
        Assert.True(prefs.txtConnectionString.Enabled)
        prefs.txtConnectionString.Text = "Provider=SQLOLEDB;Data Source=C:\DraraFen\Online.mdb;User ID=acme;Password=pw"
        Assert.True(prefs.cmdCreate.Enabled)
        ' The three prompts are answered in order: OK to the success message, No to the reconnect
        ' offer, and OK to the final notice.
        Using answers As New MessageAnswers("OK", "No", "OK")
            CallPrivate(prefs, "cmdCreate_Click", prefs.cmdCreate, EventArgs.Empty)
            Assert.Equal({"Your online database has been created (74 tables).",
                          "Online server is busy. Do you want to try to reconnect?",
                          "The online server could not be reached, so your online database is not registered with it. Please contact support."}, answers.Messages)
        End Using
        Assert.False(prefs.cmdCreate.Visible)
        ' sqlite_sequence is left out of the count because SQLite makes it itself for
        ' AUTOINCREMENT columns.
        Assert.Equal(74L, Query("Online.mdb", "SELECT COUNT(*) FROM sqlite_master WHERE type = 'table' AND name <> 'sqlite_sequence'").Rows(0)(0))
        Assert.Single(Query("Online.mdb", "SELECT * FROM sqlite_master WHERE name = 'PreferencesOther'").Rows)
        ' The connection string is kept in the ProgramSettings table of Users.mdb even though the
        ' server refused it.
        Assert.Equal(prefs.txtConnectionString.Text, Query("Users.mdb", "SELECT ConnectString FROM ProgramSettings").Rows(0)(0))
    End Sub

    <Fact>
    Public Sub PurgingRemovesThePurgedAccountsAndTheInactiveDebtorsAndCreditorsOnly()
        PreferencesTests.LocalAdmin()
        ' Each table gets one row to remove and one to keep.
        PreferencesTests.Execute("DraraFenData.mdb", "INSERT INTO Judgment (AccountNumber, Purged) VALUES ('OLD', 1), ('KEEP', 0);" &
            "INSERT INTO Payment1 (AccountNumber) VALUES ('OLD'), ('KEEP');" &
            "INSERT INTO Debtors (IDNUMBER, Active_Debtor) VALUES ('D-OLD', 0), ('D-KEEP', 1);" &
            "INSERT INTO Creditors (IDNUMBER, Active_Creditor) VALUES ('C-OLD', 0), ('C-KEEP', 1)")
        Dim prefs = PreferencesTests.Open()
        CallPrivate(prefs, "cmdDeleteAccounts_Click", prefs.cmdDeleteAccounts, EventArgs.Empty)
        CallPrivate(prefs, "cmdDeleteDebtors_Click", prefs.cmdDeleteDebtors, EventArgs.Empty)
        CallPrivate(prefs, "cmdDeleteCreditors_Click", prefs.cmdDeleteCreditors, EventArgs.Empty)
        ' Single throws unless exactly one row is left, so each check proves both that the old row
        ' went and that the kept one stayed.
        Assert.Equal("KEEP", Query("DraraFenData.mdb", "SELECT AccountNumber FROM Judgment").Rows.Cast(Of DataRow)().Single()(0))
        Assert.Equal("KEEP", Query("DraraFenData.mdb", "SELECT AccountNumber FROM Payment1").Rows.Cast(Of DataRow)().Single()(0))
        Assert.Equal("D-KEEP", Query("DraraFenData.mdb", "SELECT IDNUMBER FROM Debtors").Rows.Cast(Of DataRow)().Single()(0))
        Assert.Equal("C-KEEP", Query("DraraFenData.mdb", "SELECT IDNUMBER FROM Creditors").Rows.Cast(Of DataRow)().Single()(0))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        PreferencesTests.Reset()
    End Sub

End Class
