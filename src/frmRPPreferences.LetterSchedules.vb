''' <summary>
''' The letter schedules: the collection and judgment saves, the judgment and solicitation template lists and
''' the pickers that put a template's report path beside it.
''' </summary>
Partial Public Class frmRPPreferences
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves the PreferencesCollections row: the columns the loader reads back, each from the control it fills.
    ''' </summary>
    Private Sub SaveCollections()
        ' The wait cursor covers both building the statement and the DatabaseWrite call. It is put
        ' back only after DatabaseWrite returns.
        Cursor.Current = Cursors.WaitCursor
        ' The UPDATE is built as one string. Only the first SET item lacks a leading comma, so a
        ' new column must be added with ", " in front and the first item left as it is.
        Dim strWrite As String
        strWrite = "UPDATE PreferencesCollections SET"
        ' Checked is joined with & and so becomes the text True or False. The statement relies on
        ' the database taking those words as boolean values. Activation is saved for letters 2 to
        ' 11 only.
        strWrite = strWrite & " ActivateLetter2_C = " & chkActivateC2.Checked
        strWrite = strWrite & ", ActivateLetter3_C = " & chkActivateC3.Checked
        strWrite = strWrite & ", ActivateLetter4_C = " & chkActivateC4.Checked
        strWrite = strWrite & ", ActivateLetter5_C = " & chkActivateC5.Checked
        strWrite = strWrite & ", ActivateLetter6_C = " & chkActivateC6.Checked
        strWrite = strWrite & ", ActivateLetter7_C = " & chkActivateC7.Checked
        strWrite = strWrite & ", ActivateLetter8_C = " & chkActivateC8.Checked
        strWrite = strWrite & ", ActivateLetter9_C = " & chkActivateC9.Checked
        strWrite = strWrite & ", ActivateLetter10_C = " & chkActivateC10.Checked
        strWrite = strWrite & ", ActivateLetter11_C = " & chkActivateC11.Checked
        ' Trim removes the outer spaces before SqlQuote is applied, so "  Final Notice " reaches
        ' SqlQuote as "Final Notice". The single quotes are added around SqlQuote's result.
        strWrite = strWrite & ", Letter2_C = '" & SqlQuote(Trim(txtNameC2.Text)) & "'"
        strWrite = strWrite & ", Letter3_C = '" & SqlQuote(Trim(txtNameC3.Text)) & "'"
        strWrite = strWrite & ", Letter4_C = '" & SqlQuote(Trim(txtNameC4.Text)) & "'"
        strWrite = strWrite & ", Letter5_C = '" & SqlQuote(Trim(txtNameC5.Text)) & "'"
        strWrite = strWrite & ", Letter6_C = '" & SqlQuote(Trim(txtNameC6.Text)) & "'"
        strWrite = strWrite & ", Letter7_C = '" & SqlQuote(Trim(txtNameC7.Text)) & "'"
        strWrite = strWrite & ", Letter8_C = '" & SqlQuote(Trim(txtNameC8.Text)) & "'"
        strWrite = strWrite & ", Letter9_C = '" & SqlQuote(Trim(txtNameC9.Text)) & "'"
        strWrite = strWrite & ", Letter10_C = '" & SqlQuote(Trim(txtNameC10.Text)) & "'"
        strWrite = strWrite & ", Letter11_C = '" & SqlQuote(Trim(txtNameC11.Text)) & "'"
        ' Day counts run from 2 to 12, one slot more than the names, and are stored as quoted
        ' text. No numeric check is made, so whatever the trimmed box holds is written.
        strWrite = strWrite & ", Letter2C_Days = '" & SqlQuote(Trim(txtDaysC2.Text)) & "'"
        strWrite = strWrite & ", Letter3C_Days = '" & SqlQuote(Trim(txtDaysC3.Text)) & "'"
        strWrite = strWrite & ", Letter4C_Days = '" & SqlQuote(Trim(txtDaysC4.Text)) & "'"
        strWrite = strWrite & ", Letter5C_Days = '" & SqlQuote(Trim(txtDaysC5.Text)) & "'"
        strWrite = strWrite & ", Letter6C_Days = '" & SqlQuote(Trim(txtDaysC6.Text)) & "'"
        strWrite = strWrite & ", Letter7C_Days = '" & SqlQuote(Trim(txtDaysC7.Text)) & "'"
        strWrite = strWrite & ", Letter8C_Days = '" & SqlQuote(Trim(txtDaysC8.Text)) & "'"
        strWrite = strWrite & ", Letter9C_Days = '" & SqlQuote(Trim(txtDaysC9.Text)) & "'"
        strWrite = strWrite & ", Letter10C_Days = '" & SqlQuote(Trim(txtDaysC10.Text)) & "'"
        strWrite = strWrite & ", Letter11C_Days = '" & SqlQuote(Trim(txtDaysC11.Text)) & "'"
        strWrite = strWrite & ", Letter12C_Days = '" & SqlQuote(Trim(txtDaysC12.Text)) & "'"
        ' The combo's displayed text is saved, not its index, and without Trim, unlike the names
        ' and days. All twelve combos, cboC1 to cboC12, are included.
        strWrite = strWrite & ", cboC1 = '" & SqlQuote(cboC1.Text) & "'"
        strWrite = strWrite & ", cboC2 = '" & SqlQuote(cboC2.Text) & "'"
        strWrite = strWrite & ", cboC3 = '" & SqlQuote(cboC3.Text) & "'"
        strWrite = strWrite & ", cboC4 = '" & SqlQuote(cboC4.Text) & "'"
        strWrite = strWrite & ", cboC5 = '" & SqlQuote(cboC5.Text) & "'"
        strWrite = strWrite & ", cboC6 = '" & SqlQuote(cboC6.Text) & "'"
        strWrite = strWrite & ", cboC7 = '" & SqlQuote(cboC7.Text) & "'"
        strWrite = strWrite & ", cboC8 = '" & SqlQuote(cboC8.Text) & "'"
        strWrite = strWrite & ", cboC9 = '" & SqlQuote(cboC9.Text) & "'"
        strWrite = strWrite & ", cboC10 = '" & SqlQuote(cboC10.Text) & "'"
        strWrite = strWrite & ", cboC11 = '" & SqlQuote(cboC11.Text) & "'"
        strWrite = strWrite & ", cboC12 = '" & SqlQuote(cboC12.Text) & "'"
        ' Paths 1 to 12 are written untrimmed, exactly as the path boxes hold them.
        strWrite = strWrite & ", Path1_C = '" & SqlQuote(txtPathC1.Text) & "'"
        strWrite = strWrite & ", Path2_C = '" & SqlQuote(txtPathC2.Text) & "'"
        strWrite = strWrite & ", Path3_C = '" & SqlQuote(txtPathC3.Text) & "'"
        strWrite = strWrite & ", Path4_C = '" & SqlQuote(txtPathC4.Text) & "'"
        strWrite = strWrite & ", Path5_C = '" & SqlQuote(txtPathC5.Text) & "'"
        strWrite = strWrite & ", Path6_C = '" & SqlQuote(txtPathC6.Text) & "'"
        strWrite = strWrite & ", Path7_C = '" & SqlQuote(txtPathC7.Text) & "'"
        strWrite = strWrite & ", Path8_C = '" & SqlQuote(txtPathC8.Text) & "'"
        strWrite = strWrite & ", Path9_C = '" & SqlQuote(txtPathC9.Text) & "'"
        strWrite = strWrite & ", Path10_C = '" & SqlQuote(txtPathC10.Text) & "'"
        strWrite = strWrite & ", Path11_C = '" & SqlQuote(txtPathC11.Text) & "'"
        strWrite = strWrite & ", Path12_C = '" & SqlQuote(txtPathC12.Text) & "'"
        ' The thirteenth path box, txtPathC13, is stored in the PayrollPath column rather than in
        ' a numbered Path column.
        strWrite = strWrite & ", PayrollPath = '" & SqlQuote(txtPathC13.Text) & "'"
        ' The perforated and other-paper flags cover slots 1 to 12. Like the activation flags,
        ' they go in as True or False without quotes.
        strWrite = strWrite & ", PerforatedC_1 = " & chkPerfC1.Checked
        strWrite = strWrite & ", PerforatedC_2 = " & chkPerfC2.Checked
        strWrite = strWrite & ", PerforatedC_3 = " & chkPerfC3.Checked
        strWrite = strWrite & ", PerforatedC_4 = " & chkPerfC4.Checked
        strWrite = strWrite & ", PerforatedC_5 = " & chkPerfC5.Checked
        strWrite = strWrite & ", PerforatedC_6 = " & chkPerfC6.Checked
        strWrite = strWrite & ", PerforatedC_7 = " & chkPerfC7.Checked
        strWrite = strWrite & ", PerforatedC_8 = " & chkPerfC8.Checked
        strWrite = strWrite & ", PerforatedC_9 = " & chkPerfC9.Checked
        strWrite = strWrite & ", PerforatedC_10 = " & chkPerfC10.Checked
        strWrite = strWrite & ", PerforatedC_11 = " & chkPerfC11.Checked
        strWrite = strWrite & ", PerforatedC_12 = " & chkPerfC12.Checked
        strWrite = strWrite & ", OtherPaperC_1 = " & chkOtherC1.Checked
        strWrite = strWrite & ", OtherPaperC_2 = " & chkOtherC2.Checked
        strWrite = strWrite & ", OtherPaperC_3 = " & chkOtherC3.Checked
        strWrite = strWrite & ", OtherPaperC_4 = " & chkOtherC4.Checked
        strWrite = strWrite & ", OtherPaperC_5 = " & chkOtherC5.Checked
        strWrite = strWrite & ", OtherPaperC_6 = " & chkOtherC6.Checked
        strWrite = strWrite & ", OtherPaperC_7 = " & chkOtherC7.Checked
        strWrite = strWrite & ", OtherPaperC_8 = " & chkOtherC8.Checked
        strWrite = strWrite & ", OtherPaperC_9 = " & chkOtherC9.Checked
        strWrite = strWrite & ", OtherPaperC_10 = " & chkOtherC10.Checked
        strWrite = strWrite & ", OtherPaperC_11 = " & chkOtherC11.Checked
        strWrite = strWrite & ", OtherPaperC_12 = " & chkOtherC12.Checked
        ' Copy counts are quoted text and are not trimmed, so a box holding " 2" reaches SqlQuote
        ' with its leading space.
        strWrite = strWrite & ", CopiesC1 = '" & SqlQuote(txtCopiesC1.Text) & "'"
        strWrite = strWrite & ", CopiesC2 = '" & SqlQuote(txtCopiesC2.Text) & "'"
        strWrite = strWrite & ", CopiesC3 = '" & SqlQuote(txtCopiesC3.Text) & "'"
        strWrite = strWrite & ", CopiesC4 = '" & SqlQuote(txtCopiesC4.Text) & "'"
        strWrite = strWrite & ", CopiesC5 = '" & SqlQuote(txtCopiesC5.Text) & "'"
        strWrite = strWrite & ", CopiesC6 = '" & SqlQuote(txtCopiesC6.Text) & "'"
        strWrite = strWrite & ", CopiesC7 = '" & SqlQuote(txtCopiesC7.Text) & "'"
        strWrite = strWrite & ", CopiesC8 = '" & SqlQuote(txtCopiesC8.Text) & "'"
        strWrite = strWrite & ", CopiesC9 = '" & SqlQuote(txtCopiesC9.Text) & "'"
        strWrite = strWrite & ", CopiesC10 = '" & SqlQuote(txtCopiesC10.Text) & "'"
        strWrite = strWrite & ", CopiesC11 = '" & SqlQuote(txtCopiesC11.Text) & "'"
        strWrite = strWrite & ", CopiesC12 = '" & SqlQuote(txtCopiesC12.Text) & "'"
        ' With p_shoDataBase at 1 or below, no WHERE is added and the UPDATE applies to every row
        ' of PreferencesCollections. At 2 or more it is limited to the row whose OnlineID is
        ' p_strOnlineID(p_shoDataBase); for example, p_strOnlineID(2) when p_shoDataBase is 2.
        If p_shoDataBase > 1 Then strWrite = strWrite & " WHERE OnlineID = '" & SqlQuote(p_strOnlineID(p_shoDataBase)) & "'"
        ' The semicolon closes the statement, which is left in m_strWrite. DatabaseWrite takes no
        ' arguments, so this assignment has to come before the call.
        m_strWrite = strWrite & ";"
        DatabaseWrite()
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Saves the PreferencesJudgments row: the columns the loader reads back, each from the control it fills.
    ''' </summary>
    Private Sub SaveJudgments()
        ' This has the same shape as SaveCollections, with J in place of C in control and column
        ' names. A column added to one save is not picked up by the other.
        Cursor.Current = Cursors.WaitCursor
        Dim strWrite As String
        strWrite = "UPDATE PreferencesJudgments SET"
        ' For example, with chkActivateJ2 ticked, the statement starts "UPDATE
        ' PreferencesJudgments SET ActivateLetter2_J = True".
        strWrite = strWrite & " ActivateLetter2_J = " & chkActivateJ2.Checked
        strWrite = strWrite & ", ActivateLetter3_J = " & chkActivateJ3.Checked
        strWrite = strWrite & ", ActivateLetter4_J = " & chkActivateJ4.Checked
        strWrite = strWrite & ", ActivateLetter5_J = " & chkActivateJ5.Checked
        strWrite = strWrite & ", ActivateLetter6_J = " & chkActivateJ6.Checked
        strWrite = strWrite & ", ActivateLetter7_J = " & chkActivateJ7.Checked
        strWrite = strWrite & ", ActivateLetter8_J = " & chkActivateJ8.Checked
        strWrite = strWrite & ", ActivateLetter9_J = " & chkActivateJ9.Checked
        strWrite = strWrite & ", ActivateLetter10_J = " & chkActivateJ10.Checked
        strWrite = strWrite & ", ActivateLetter11_J = " & chkActivateJ11.Checked
        ' Names 2 to 11 are trimmed before SqlQuote. Slots 1 and 12 have no name column in this
        ' table.
        strWrite = strWrite & ", Letter2_J = '" & SqlQuote(Trim(txtNameJ2.Text)) & "'"
        strWrite = strWrite & ", Letter3_J = '" & SqlQuote(Trim(txtNameJ3.Text)) & "'"
        strWrite = strWrite & ", Letter4_J = '" & SqlQuote(Trim(txtNameJ4.Text)) & "'"
        strWrite = strWrite & ", Letter5_J = '" & SqlQuote(Trim(txtNameJ5.Text)) & "'"
        strWrite = strWrite & ", Letter6_J = '" & SqlQuote(Trim(txtNameJ6.Text)) & "'"
        strWrite = strWrite & ", Letter7_J = '" & SqlQuote(Trim(txtNameJ7.Text)) & "'"
        strWrite = strWrite & ", Letter8_J = '" & SqlQuote(Trim(txtNameJ8.Text)) & "'"
        strWrite = strWrite & ", Letter9_J = '" & SqlQuote(Trim(txtNameJ9.Text)) & "'"
        strWrite = strWrite & ", Letter10_J = '" & SqlQuote(Trim(txtNameJ10.Text)) & "'"
        strWrite = strWrite & ", Letter11_J = '" & SqlQuote(Trim(txtNameJ11.Text)) & "'"
        ' Days run from Letter2J_Days to Letter12J_Days, so slot 12 has a day count but no name
        ' and no activation flag.
        strWrite = strWrite & ", Letter2J_Days = '" & SqlQuote(Trim(txtDaysJ2.Text)) & "'"
        strWrite = strWrite & ", Letter3J_Days = '" & SqlQuote(Trim(txtDaysJ3.Text)) & "'"
        strWrite = strWrite & ", Letter4J_Days = '" & SqlQuote(Trim(txtDaysJ4.Text)) & "'"
        strWrite = strWrite & ", Letter5J_Days = '" & SqlQuote(Trim(txtDaysJ5.Text)) & "'"
        strWrite = strWrite & ", Letter6J_Days = '" & SqlQuote(Trim(txtDaysJ6.Text)) & "'"
        strWrite = strWrite & ", Letter7J_Days = '" & SqlQuote(Trim(txtDaysJ7.Text)) & "'"
        strWrite = strWrite & ", Letter8J_Days = '" & SqlQuote(Trim(txtDaysJ8.Text)) & "'"
        strWrite = strWrite & ", Letter9J_Days = '" & SqlQuote(Trim(txtDaysJ9.Text)) & "'"
        strWrite = strWrite & ", Letter10J_Days = '" & SqlQuote(Trim(txtDaysJ10.Text)) & "'"
        strWrite = strWrite & ", Letter11J_Days = '" & SqlQuote(Trim(txtDaysJ11.Text)) & "'"
        strWrite = strWrite & ", Letter12J_Days = '" & SqlQuote(Trim(txtDaysJ12.Text)) & "'"
        ' cboJ2 to cboJ11 hold the labels that PopJudgmentLetter_2_11 adds, so a saved value such
        ' as "Letter - Style 1" is the item text, not its position.
        strWrite = strWrite & ", cboJ1 = '" & SqlQuote(cboJ1.Text) & "'"
        strWrite = strWrite & ", cboJ2 = '" & SqlQuote(cboJ2.Text) & "'"
        strWrite = strWrite & ", cboJ3 = '" & SqlQuote(cboJ3.Text) & "'"
        strWrite = strWrite & ", cboJ4 = '" & SqlQuote(cboJ4.Text) & "'"
        strWrite = strWrite & ", cboJ5 = '" & SqlQuote(cboJ5.Text) & "'"
        strWrite = strWrite & ", cboJ6 = '" & SqlQuote(cboJ6.Text) & "'"
        strWrite = strWrite & ", cboJ7 = '" & SqlQuote(cboJ7.Text) & "'"
        strWrite = strWrite & ", cboJ8 = '" & SqlQuote(cboJ8.Text) & "'"
        strWrite = strWrite & ", cboJ9 = '" & SqlQuote(cboJ9.Text) & "'"
        strWrite = strWrite & ", cboJ10 = '" & SqlQuote(cboJ10.Text) & "'"
        strWrite = strWrite & ", cboJ11 = '" & SqlQuote(cboJ11.Text) & "'"
        strWrite = strWrite & ", cboJ12 = '" & SqlQuote(cboJ12.Text) & "'"
        ' Path and combo text are saved separately. Nothing here checks that Path2_J still belongs
        ' to the label saved in cboJ2.
        strWrite = strWrite & ", Path1_J = '" & SqlQuote(txtPathJ1.Text) & "'"
        strWrite = strWrite & ", Path2_J = '" & SqlQuote(txtPathJ2.Text) & "'"
        strWrite = strWrite & ", Path3_J = '" & SqlQuote(txtPathJ3.Text) & "'"
        strWrite = strWrite & ", Path4_J = '" & SqlQuote(txtPathJ4.Text) & "'"
        strWrite = strWrite & ", Path5_J = '" & SqlQuote(txtPathJ5.Text) & "'"
        strWrite = strWrite & ", Path6_J = '" & SqlQuote(txtPathJ6.Text) & "'"
        strWrite = strWrite & ", Path7_J = '" & SqlQuote(txtPathJ7.Text) & "'"
        strWrite = strWrite & ", Path8_J = '" & SqlQuote(txtPathJ8.Text) & "'"
        strWrite = strWrite & ", Path9_J = '" & SqlQuote(txtPathJ9.Text) & "'"
        strWrite = strWrite & ", Path10_J = '" & SqlQuote(txtPathJ10.Text) & "'"
        strWrite = strWrite & ", Path11_J = '" & SqlQuote(txtPathJ11.Text) & "'"
        strWrite = strWrite & ", Path12_J = '" & SqlQuote(txtPathJ12.Text) & "'"
        ' txtPathJ13 goes to this table's PayrollPath column, which has the same name as the
        ' column SaveCollections fills in PreferencesCollections.
        strWrite = strWrite & ", PayrollPath = '" & SqlQuote(txtPathJ13.Text) & "'"
        strWrite = strWrite & ", PerforatedJ_1 = " & chkPerfJ1.Checked
        strWrite = strWrite & ", PerforatedJ_2 = " & chkPerfJ2.Checked
        strWrite = strWrite & ", PerforatedJ_3 = " & chkPerfJ3.Checked
        strWrite = strWrite & ", PerforatedJ_4 = " & chkPerfJ4.Checked
        strWrite = strWrite & ", PerforatedJ_5 = " & chkPerfJ5.Checked
        strWrite = strWrite & ", PerforatedJ_6 = " & chkPerfJ6.Checked
        strWrite = strWrite & ", PerforatedJ_7 = " & chkPerfJ7.Checked
        strWrite = strWrite & ", PerforatedJ_8 = " & chkPerfJ8.Checked
        strWrite = strWrite & ", PerforatedJ_9 = " & chkPerfJ9.Checked
        strWrite = strWrite & ", PerforatedJ_10 = " & chkPerfJ10.Checked
        strWrite = strWrite & ", PerforatedJ_11 = " & chkPerfJ11.Checked
        strWrite = strWrite & ", PerforatedJ_12 = " & chkPerfJ12.Checked
        strWrite = strWrite & ", OtherPaperJ_1 = " & chkOtherJ1.Checked
        strWrite = strWrite & ", OtherPaperJ_2 = " & chkOtherJ2.Checked
        strWrite = strWrite & ", OtherPaperJ_3 = " & chkOtherJ3.Checked
        strWrite = strWrite & ", OtherPaperJ_4 = " & chkOtherJ4.Checked
        strWrite = strWrite & ", OtherPaperJ_5 = " & chkOtherJ5.Checked
        strWrite = strWrite & ", OtherPaperJ_6 = " & chkOtherJ6.Checked
        strWrite = strWrite & ", OtherPaperJ_7 = " & chkOtherJ7.Checked
        strWrite = strWrite & ", OtherPaperJ_8 = " & chkOtherJ8.Checked
        strWrite = strWrite & ", OtherPaperJ_9 = " & chkOtherJ9.Checked
        strWrite = strWrite & ", OtherPaperJ_10 = " & chkOtherJ10.Checked
        strWrite = strWrite & ", OtherPaperJ_11 = " & chkOtherJ11.Checked
        strWrite = strWrite & ", OtherPaperJ_12 = " & chkOtherJ12.Checked
        ' Copies 1 to 12 are stored as quoted text, untrimmed, with only SqlQuote applied.
        strWrite = strWrite & ", CopiesJ1 = '" & SqlQuote(txtCopiesJ1.Text) & "'"
        strWrite = strWrite & ", CopiesJ2 = '" & SqlQuote(txtCopiesJ2.Text) & "'"
        strWrite = strWrite & ", CopiesJ3 = '" & SqlQuote(txtCopiesJ3.Text) & "'"
        strWrite = strWrite & ", CopiesJ4 = '" & SqlQuote(txtCopiesJ4.Text) & "'"
        strWrite = strWrite & ", CopiesJ5 = '" & SqlQuote(txtCopiesJ5.Text) & "'"
        strWrite = strWrite & ", CopiesJ6 = '" & SqlQuote(txtCopiesJ6.Text) & "'"
        strWrite = strWrite & ", CopiesJ7 = '" & SqlQuote(txtCopiesJ7.Text) & "'"
        strWrite = strWrite & ", CopiesJ8 = '" & SqlQuote(txtCopiesJ8.Text) & "'"
        strWrite = strWrite & ", CopiesJ9 = '" & SqlQuote(txtCopiesJ9.Text) & "'"
        strWrite = strWrite & ", CopiesJ10 = '" & SqlQuote(txtCopiesJ10.Text) & "'"
        strWrite = strWrite & ", CopiesJ11 = '" & SqlQuote(txtCopiesJ11.Text) & "'"
        strWrite = strWrite & ", CopiesJ12 = '" & SqlQuote(txtCopiesJ12.Text) & "'"
        ' The OnlineID filter follows the same rule as in SaveCollections: it is added only when
        ' p_shoDataBase is above 1.
        If p_shoDataBase > 1 Then strWrite = strWrite & " WHERE OnlineID = '" & SqlQuote(p_strOnlineID(p_shoDataBase)) & "'"
        m_strWrite = strWrite & ";"
        DatabaseWrite()
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Fills the judgment stage combos 2 to 11 with one list and m_strJudgmentPath with the matching
    ''' reports, slot for slot, as PopCollectionLetter_2_11 does for collections (the judgment reports
    ''' carry J where the collection reports carry C).
    ''' </summary>
    Private Sub PopJudgmentLetter_2_11()
        ' strJ has slots 0 to 100. Only slots 1 to 59 are used, because the list below has 59
        ' entries.
        Dim strJ(100) As String
        ' i starts at 0, so the first entry lands in slot 1, and slot 0 of both arrays is never
        ' written here.
        Dim x, i As Short
        ' Clearing first keeps a second call from appending the list again after the first copy.
        cboJ2.Items.Clear()
        cboJ3.Items.Clear()
        cboJ4.Items.Clear()
        cboJ5.Items.Clear()
        cboJ6.Items.Clear()
        cboJ7.Items.Clear()
        cboJ8.Items.Clear()
        cboJ9.Items.Clear()
        cboJ10.Items.Clear()
        cboJ11.Items.Clear()
        ' i is raised before each label and path pair, so the two always share one index.
        ' m_strJudgmentPath must accept indexes up to 59.
        i += 1
        strJ(i) = "Demand 2 - Style 1"
        ' Worked mapping: slot 1 becomes combo index 0. Picking "Demand 2 - Style 2 - No Make
        ' Check Payable" gives index 1, the cboJ handler reads slot 2, and the path box gets
        ' SrptDemandJ4.rpt. The sample link then asks for SrptDemandJ4.pdf.
        m_strJudgmentPath(i) = "C:\DraraFen\Letters\Scheduled Letters\SrptDemandJ2.rpt"
        i += 1
        strJ(i) = "Demand 2 - Style 2 - No Make Check Payable"
        m_strJudgmentPath(i) = "C:\DraraFen\Letters\Scheduled Letters\SrptDemandJ4.rpt"
        i += 1
        strJ(i) = "Demand 2 - Style 3"
        m_strJudgmentPath(i) = "C:\DraraFen\Letters\Scheduled Letters\SrptDemandJ6.rpt"
        i += 1
        strJ(i) = "Demand 2 - Custom Header; Style 1"
        m_strJudgmentPath(i) = "C:\DraraFen\Letters\Scheduled Letters\SrptDemandJH2.rpt"
        i += 1
        strJ(i) = "Demand 2 - Custom Header; Style 2 - No Check"
        m_strJudgmentPath(i) = "C:\DraraFen\Letters\Scheduled Letters\SrptDemandJH4.rpt"
        i += 1
        strJ(i) = "Demand 2 - Custom Header; Style 3"
        m_strJudgmentPath(i) = "C:\DraraFen\Letters\Scheduled Letters\SrptDemandJH6.rpt"
        i += 1
        ' Blank rows separate the groups. Choosing one gives empty combo text, so the handler
        ' clears the path box instead of reading this empty slot.
        strJ(i) = ""
        m_strJudgmentPath(i) = ""
        i += 1
        strJ(i) = "Demand 2 - Perforated Paper; Style 1"
        m_strJudgmentPath(i) = "C:\DraraFen\Letters\Scheduled Letters\SrptDemandJP2.rpt"
        i += 1
        strJ(i) = "Demand 2 - Perforated Paper; Style 2 - No Check"
        m_strJudgmentPath(i) = "C:\DraraFen\Letters\Scheduled Letters\SrptDemandJP4.rpt"
        i += 1
        strJ(i) = "Demand 2 - Perforated Paper; Custom Header; Style 1"
        m_strJudgmentPath(i) = "C:\DraraFen\Letters\Scheduled Letters\SrptDemandJPH2.rpt"
        i += 1
        strJ(i) = "Demand 2 - Perforated Paper; Custom Header; Style 2"
        m_strJudgmentPath(i) = "C:\DraraFen\Letters\Scheduled Letters\SrptDemandJPH4.rpt"
        i += 1
        strJ(i) = ""
        m_strJudgmentPath(i) = ""
        i += 1
        strJ(i) = "Letter - Style 1"
        m_strJudgmentPath(i) = "C:\DraraFen\Letters\Scheduled Letters\SrptLetterJ1.rpt"
        i += 1
        strJ(i) = "Letter - Custom Header; Style 1"
        m_strJudgmentPath(i) = "C:\DraraFen\Letters\Scheduled Letters\SrptLetterJH1.rpt"
        i += 1
        strJ(i) = ""
        m_strJudgmentPath(i) = ""
        i += 1
        strJ(i) = "NFS Demand - Style 1"
        m_strJudgmentPath(i) = "C:\DraraFen\Letters\Scheduled Letters\SrptNSFDemandJ1.rpt"
        i += 1
        strJ(i) = "NFS Demand - Style 2 - No Make Check Payable"
        m_strJudgmentPath(i) = "C:\DraraFen\Letters\Scheduled Letters\SrptNSFDemandJ2.rpt"
        i += 1
        strJ(i) = "NFS Demand - Custom Header; Style 1"
        m_strJudgmentPath(i) = "C:\DraraFen\Letters\Scheduled Letters\SrptNSFDemandJH1.rpt"
        i += 1
        strJ(i) = "NFS Demand - Custom Header; Style 2 -No Check"
        m_strJudgmentPath(i) = "C:\DraraFen\Letters\Scheduled Letters\SrptNSFDemandJH2.rpt"
        i += 1
        strJ(i) = ""
        m_strJudgmentPath(i) = ""
        i += 1
        strJ(i) = "Notice of Action - Style 1"
        m_strJudgmentPath(i) = "C:\DraraFen\Letters\Scheduled Letters\SrptNoticeOfActionJ1.rpt"
        i += 1
        strJ(i) = "Notice of Action - Style 2 - No Make Check Payable"
        m_strJudgmentPath(i) = "C:\DraraFen\Letters\Scheduled Letters\SrptNoticeOfActionJ2.rpt"
        i += 1
        strJ(i) = "Notice of Action - Custom Header; Style 1"
        m_strJudgmentPath(i) = "C:\DraraFen\Letters\Scheduled Letters\SrptNoticeOfActionJH1.rpt"
        i += 1
        strJ(i) = "Notice of Action - Custom Header; Style 2 - No Check"
        m_strJudgmentPath(i) = "C:\DraraFen\Letters\Scheduled Letters\SrptNoticeOfActionJH2.rpt"
        i += 1
        strJ(i) = ""
        m_strJudgmentPath(i) = ""
        i += 1
        strJ(i) = "Payment Offer - Style 1"
        m_strJudgmentPath(i) = "C:\DraraFen\Letters\Scheduled Letters\SrptPaymentOfferJ1.rpt"
        i += 1
        strJ(i) = "Payment Offer - Style 2 - No Make Check Payable"
        m_strJudgmentPath(i) = "C:\DraraFen\Letters\Scheduled Letters\SrptPaymentOfferJ2.rpt"
        i += 1
        strJ(i) = "Payment Offer - Custom Header; Style 1"
        m_strJudgmentPath(i) = "C:\DraraFen\Letters\Scheduled Letters\SrptPaymentOfferJH1.rpt"
        i += 1
        strJ(i) = "Payment Offer - Custom Header; Style 2 - No Check"
        m_strJudgmentPath(i) = "C:\DraraFen\Letters\Scheduled Letters\SrptPaymentOfferJH2.rpt"
        i += 1
        strJ(i) = ""
        m_strJudgmentPath(i) = ""
        i += 1
        strJ(i) = "Payment Offer - Perforated Paper; Style 1"
        m_strJudgmentPath(i) = "C:\DraraFen\Letters\Scheduled Letters\SrptPaymentOfferJP1.rpt"
        i += 1
        strJ(i) = "Payment Offer - Perforated Paper; Style 2 - No Check"
        m_strJudgmentPath(i) = "C:\DraraFen\Letters\Scheduled Letters\SrptPaymentOfferJP2.rpt"
        i += 1
        strJ(i) = "Payment Offer - Perforated Paper; Custom Header; Style 1"
        m_strJudgmentPath(i) = "C:\DraraFen\Letters\Scheduled Letters\SrptPaymentOfferJPH1.rpt"
        i += 1
        strJ(i) = "Payment Offer - Perforated Paper; Custom Header; Style 2"
        m_strJudgmentPath(i) = "C:\DraraFen\Letters\Scheduled Letters\SrptPaymentOfferJPH2.rpt"
        i += 1
        strJ(i) = ""
        m_strJudgmentPath(i) = ""
        i += 1
        ' The payroll deduction reports carry no J in their file names, so their sample PDFs are
        ' looked up without it as well.
        strJ(i) = "Payroll Deduction - Style 1"
        m_strJudgmentPath(i) = "C:\DraraFen\Letters\Scheduled Letters\SrptPayrollDeduction1.rpt"
        i += 1
        strJ(i) = "Payroll Deduction - Custom Header; Style 1"
        m_strJudgmentPath(i) = "C:\DraraFen\Letters\Scheduled Letters\SrptPayrollDeductionH1.rpt"
        i += 1
        strJ(i) = "Payroll Deduction - Style 2"
        m_strJudgmentPath(i) = "C:\DraraFen\Letters\Scheduled Letters\SrptPayrollDeduction2.rpt"
        i += 1
        strJ(i) = "Payroll Deduction - Custom Header; Style 2"
        m_strJudgmentPath(i) = "C:\DraraFen\Letters\Scheduled Letters\SrptPayrollDeductionH2.rpt"
        i += 1
        strJ(i) = ""
        m_strJudgmentPath(i) = ""
        i += 1
        strJ(i) = "Right to Cure - Style 1"
        m_strJudgmentPath(i) = "C:\DraraFen\Letters\Scheduled Letters\SrptRightToCureJ1.rpt"
        i += 1
        strJ(i) = "Right to Cure - Style 2 - No Make Check Payable"
        m_strJudgmentPath(i) = "C:\DraraFen\Letters\Scheduled Letters\SrptRightToCureJ2.rpt"
        i += 1
        strJ(i) = "Right to Cure - Custom Header; Style 1"
        m_strJudgmentPath(i) = "C:\DraraFen\Letters\Scheduled Letters\SrptRightToCureJH1.rpt"
        i += 1
        strJ(i) = "Right to Cure - Custom Header; Style 2 - No Check"
        m_strJudgmentPath(i) = "C:\DraraFen\Letters\Scheduled Letters\SrptRightToCureJH2.rpt"
        i += 1
        strJ(i) = ""
        m_strJudgmentPath(i) = ""
        i += 1
        strJ(i) = "Settlement Offer - Style 1"
        m_strJudgmentPath(i) = "C:\DraraFen\Letters\Scheduled Letters\SrptSettlementOfferJ1.rpt"
        i += 1
        strJ(i) = "Settlement Offer - Style 2 - No Make Check Payable"
        m_strJudgmentPath(i) = "C:\DraraFen\Letters\Scheduled Letters\SrptSettlementOfferJ2.rpt"
        i += 1
        strJ(i) = "Settlement Offer - Custom Header; Style 1"
        m_strJudgmentPath(i) = "C:\DraraFen\Letters\Scheduled Letters\SrptSettlementOfferJH1.rpt"
        i += 1
        strJ(i) = "Settlement Offer - Custom Header; Style 2 - No Check"
        m_strJudgmentPath(i) = "C:\DraraFen\Letters\Scheduled Letters\SrptSettlementOfferJH2.rpt"
        i += 1
        strJ(i) = ""
        m_strJudgmentPath(i) = ""
        i += 1
        strJ(i) = "Settlement Offer - Perforated Paper; Style 1"
        m_strJudgmentPath(i) = "C:\DraraFen\Letters\Scheduled Letters\SrptSettlementOfferJP1.rpt"
        i += 1
        strJ(i) = "Settlement Offer - Perforated Paper; Style 2 - No Check"
        m_strJudgmentPath(i) = "C:\DraraFen\Letters\Scheduled Letters\SrptSettlementOfferJP2.rpt"
        i += 1
        strJ(i) = "Settlement Offer - Perforated Paper; Custom Header; Style 1"
        m_strJudgmentPath(i) = "C:\DraraFen\Letters\Scheduled Letters\SrptSettlementOfferJPH1.rpt"
        i += 1
        strJ(i) = "Settlement Offer - Perforated Paper; Custom Header; Style 2"
        m_strJudgmentPath(i) = "C:\DraraFen\Letters\Scheduled Letters\SrptSettlementOfferJPH2.rpt"
        i += 1
        ' Slots 55 and 56 are both blank, leaving two empty rows before the California group.
        strJ(i) = ""
        m_strJudgmentPath(i) = ""
        i += 1
        strJ(i) = ""
        m_strJudgmentPath(i) = ""
        i += 1
        ' Slot 57, combo index 56, is a heading. Its text is not empty, so the handler copies this
        ' empty path into the box, and a sample link on that slot then asks for a letter to be
        ' chosen.
        strJ(i) = "California"
        m_strJudgmentPath(i) = ""
        i += 1
        strJ(i) = "CA Demand - Style 1"
        ' The California reports sit in a different folder from the scheduled letters. The sample
        ' link uses only the base name, so the folder makes no difference there.
        m_strJudgmentPath(i) = "C:\DraraFen\Letters\California\SrptCADemandJ1.rpt"
        i += 1
        strJ(i) = "CA Demand - Custom Header; Style 1"
        m_strJudgmentPath(i) = "C:\DraraFen\Letters\California\SrptCADemandJH1.rpt"
        ' Items are added in slot order, 1 to i, so combo index k always pairs with slot k + 1.
        ' This is the offset every cboJ handler adds.
        For x = 1 To i
            cboJ2.Items.Add(strJ(x))
            cboJ3.Items.Add(strJ(x))
            cboJ4.Items.Add(strJ(x))
            cboJ5.Items.Add(strJ(x))
            cboJ6.Items.Add(strJ(x))
            cboJ7.Items.Add(strJ(x))
            cboJ8.Items.Add(strJ(x))
            cboJ9.Items.Add(strJ(x))
            cboJ10.Items.Add(strJ(x))
            cboJ11.Items.Add(strJ(x))
        Next
    End Sub

    ''' <summary>
    ''' Fills the solicitation stage combos 2 to 11 and m_strSolicitationPath, slot for slot.
    ''' </summary>
    Private Sub PopSolicitationLetter_2_11()
        ' strS has slots 0 to 50. Seven of them are used, 1 to 7.
        Dim strS(50) As String
        Dim x, i As Short
        ' All ten combos are emptied before refilling, so a repeated call does not double the
        ' seven items in each.
        cboS2.Items.Clear()
        cboS3.Items.Clear()
        cboS4.Items.Clear()
        cboS5.Items.Clear()
        cboS6.Items.Clear()
        cboS7.Items.Clear()
        cboS8.Items.Clear()
        cboS9.Items.Clear()
        cboS10.Items.Clear()
        cboS11.Items.Clear()
        ' As in the judgment list, i rises before each pair, so label slot and path slot match.
        ' m_strSolicitationPath must accept indexes 1 to 7.
        i += 1
        strS(i) = "Solicitation - Style 1"
        m_strSolicitationPath(i) = "C:\DraraFen\Letters\Scheduled Letters\SrptSolicitationS1.rpt"
        i += 1
        strS(i) = "Solicitation - Style 2 - No Make Check Payable"
        m_strSolicitationPath(i) = "C:\DraraFen\Letters\Scheduled Letters\SrptSolicitationS2.rpt"
        i += 1
        strS(i) = "Solicitation - Custom Header; Style 1"
        m_strSolicitationPath(i) = "C:\DraraFen\Letters\Scheduled Letters\SrptSolicitationSH1.rpt"
        i += 1
        strS(i) = "Solicitation - Custom Header; Style 2 - No Check"
        m_strSolicitationPath(i) = "C:\DraraFen\Letters\Scheduled Letters\SrptSolicitationSH2.rpt"
        i += 1
        ' Slot 5, combo index 4, is a blank separator.
        strS(i) = ""
        m_strSolicitationPath(i) = ""
        i += 1
        strS(i) = "Solicitation Follow Up - Style 1"
        ' Combo index 5 reads slot 6, putting SrptSolicitationFollowUpS1.rpt in the path box.
        m_strSolicitationPath(i) = "C:\DraraFen\Letters\Scheduled Letters\SrptSolicitationFollowUpS1.rpt"
        i += 1
        strS(i) = "Solicitation Follow Up - Custom Header; Style 1"
        m_strSolicitationPath(i) = "C:\DraraFen\Letters\Scheduled Letters\SrptSolicitationFollowUpSH1.rpt"
        ' Adding slots 1 to i in order keeps the index-plus-one lookup in the cboS handlers valid.
        For x = 1 To i
            cboS2.Items.Add(strS(x))
            cboS3.Items.Add(strS(x))
            cboS4.Items.Add(strS(x))
            cboS5.Items.Add(strS(x))
            cboS6.Items.Add(strS(x))
            cboS7.Items.Add(strS(x))
            cboS8.Items.Add(strS(x))
            cboS9.Items.Add(strS(x))
            cboS10.Items.Add(strS(x))
            cboS11.Items.Add(strS(x))
        Next
    End Sub

    ''' <summary>
    ''' Copies the report path for the item chosen in cboJ2 into txtPathJ2, using m_strJudgmentPath
    ''' as filled by PopJudgmentLetter_2_11.
    ''' </summary>
    Private Sub cboJ2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboJ2.SelectedIndexChanged
        ' While m_shoFirstThrough is 0, the box is left untouched, so a path already in txtPathJ2
        ' is not overwritten by list changes made during that time.
        If m_shoFirstThrough = 0 Then Exit Sub
        If sender.Text = "" Then
            txtPathJ2.Text = ""
        Else
            ' Index plus one: the first item, index 0, reads slot 1, SrptDemandJ2.rpt.
            txtPathJ2.Text = m_strJudgmentPath(sender.SelectedIndex + 1)
        End If
    End Sub

    ''' <summary>
    ''' Same steps as cboJ2, for slot 3 of the judgment schedule.
    ''' </summary>
    Private Sub cboJ3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboJ3.SelectedIndexChanged
        If m_shoFirstThrough = 0 Then Exit Sub
        ' Text is "" for the blank separator rows, so those rows clear the box rather than reading
        ' their empty slots.
        If sender.Text = "" Then
            txtPathJ3.Text = ""
        Else
            txtPathJ3.Text = m_strJudgmentPath(sender.SelectedIndex + 1)
        End If
    End Sub

    Private Sub cboJ4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboJ4.SelectedIndexChanged
        If m_shoFirstThrough = 0 Then Exit Sub
        If sender.Text = "" Then
            txtPathJ4.Text = ""
        Else
            ' Index 12 reads slot 13, "Letter - Style 1", and writes SrptLetterJ1.rpt.
            txtPathJ4.Text = m_strJudgmentPath(sender.SelectedIndex + 1)
        End If
    End Sub

    Private Sub cboJ5_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboJ5.SelectedIndexChanged
        ' The m_shoFirstThrough check comes before sender is touched, so nothing is read from the
        ' combo while the flag is 0.
        If m_shoFirstThrough = 0 Then Exit Sub
        If sender.Text = "" Then
            txtPathJ5.Text = ""
        Else
            txtPathJ5.Text = m_strJudgmentPath(sender.SelectedIndex + 1)
        End If
    End Sub

    Private Sub cboJ6_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboJ6.SelectedIndexChanged
        If m_shoFirstThrough = 0 Then Exit Sub
        If sender.Text = "" Then
            txtPathJ6.Text = ""
        Else
            ' Index 35 reads slot 36, the first payroll deduction report,
            ' SrptPayrollDeduction1.rpt.
            txtPathJ6.Text = m_strJudgmentPath(sender.SelectedIndex + 1)
        End If
    End Sub

    Private Sub cboJ7_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboJ7.SelectedIndexChanged
        If m_shoFirstThrough = 0 Then Exit Sub
        ' sender is Object, so Text is looked up at run time. Only cboJ7 is wired to this handler.
        If sender.Text = "" Then
            txtPathJ7.Text = ""
        Else
            txtPathJ7.Text = m_strJudgmentPath(sender.SelectedIndex + 1)
        End If
    End Sub

    Private Sub cboJ8_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboJ8.SelectedIndexChanged
        If m_shoFirstThrough = 0 Then Exit Sub
        If sender.Text = "" Then
            txtPathJ8.Text = ""
        Else
            ' This is the box that LinkCboJ8_LinkClicked reads to build its sample address.
            txtPathJ8.Text = m_strJudgmentPath(sender.SelectedIndex + 1)
        End If
    End Sub

    Private Sub cboJ9_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboJ9.SelectedIndexChanged
        If m_shoFirstThrough = 0 Then Exit Sub
        If sender.Text = "" Then
            txtPathJ9.Text = ""
        Else
            ' Choosing "California", index 56, reaches this branch because its text is not empty,
            ' and it writes the empty path from slot 57.
            txtPathJ9.Text = m_strJudgmentPath(sender.SelectedIndex + 1)
        End If
    End Sub

    Private Sub cboJ10_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboJ10.SelectedIndexChanged
        If m_shoFirstThrough = 0 Then Exit Sub
        If sender.Text = "" Then
            txtPathJ10.Text = ""
        Else
            ' Index 58, the last item, reads slot 59, SrptCADemandJH1.rpt from the California
            ' folder.
            txtPathJ10.Text = m_strJudgmentPath(sender.SelectedIndex + 1)
        End If
    End Sub

    Private Sub cboJ11_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboJ11.SelectedIndexChanged
        If m_shoFirstThrough = 0 Then Exit Sub
        If sender.Text = "" Then
            txtPathJ11.Text = ""
        Else
            ' The path comes from the array, not from the item text, so a label and its path must
            ' be edited together in PopJudgmentLetter_2_11.
            txtPathJ11.Text = m_strJudgmentPath(sender.SelectedIndex + 1)
        End If
    End Sub

    ''' <summary>
    ''' Reads m_strSolicitationPath, the seven-slot list, into txtPathS5. Unlike cboS2 to cboS4, it
    ''' waits for m_shoFirstThrough to be nonzero.
    ''' </summary>
    Private Sub cboS5_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboS5.SelectedIndexChanged
        If m_shoFirstThrough = 0 Then Exit Sub
        If sender.Text = "" Then
            txtPathS5.Text = ""
        Else
            ' Index 0 reads slot 1, SrptSolicitationS1.rpt.
            txtPathS5.Text = m_strSolicitationPath(sender.SelectedIndex + 1)
        End If
    End Sub

    Private Sub cboS6_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboS6.SelectedIndexChanged
        If m_shoFirstThrough = 0 Then Exit Sub
        If sender.Text = "" Then
            txtPathS6.Text = ""
        Else
            ' Index 3 reads slot 4, SrptSolicitationSH2.rpt.
            txtPathS6.Text = m_strSolicitationPath(sender.SelectedIndex + 1)
        End If
    End Sub

    Private Sub cboS7_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboS7.SelectedIndexChanged
        If m_shoFirstThrough = 0 Then Exit Sub
        ' The fifth item is blank, so it leads here and empties txtPathS7.
        If sender.Text = "" Then
            txtPathS7.Text = ""
        Else
            txtPathS7.Text = m_strSolicitationPath(sender.SelectedIndex + 1)
        End If
    End Sub

    Private Sub cboS8_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboS8.SelectedIndexChanged
        If m_shoFirstThrough = 0 Then Exit Sub
        If sender.Text = "" Then
            txtPathS8.Text = ""
        Else
            ' Index 1 reads slot 2, SrptSolicitationS2.rpt, whose sample is then sought as
            ' SrptSolicitationS2.pdf.
            txtPathS8.Text = m_strSolicitationPath(sender.SelectedIndex + 1)
        End If
    End Sub

    Private Sub cboS9_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboS9.SelectedIndexChanged
        ' While m_shoFirstThrough is 0, a change here leaves txtPathS9 as it was, so the S9 sample
        ' link still uses the earlier path.
        If m_shoFirstThrough = 0 Then Exit Sub
        If sender.Text = "" Then
            txtPathS9.Text = ""
        Else
            txtPathS9.Text = m_strSolicitationPath(sender.SelectedIndex + 1)
        End If
    End Sub

    Private Sub cboS10_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboS10.SelectedIndexChanged
        If m_shoFirstThrough = 0 Then Exit Sub
        If sender.Text = "" Then
            txtPathS10.Text = ""
        Else
            ' Index 2 reads slot 3, SrptSolicitationSH1.rpt.
            txtPathS10.Text = m_strSolicitationPath(sender.SelectedIndex + 1)
        End If
    End Sub

    ''' <summary>
    ''' This is the last of the solicitation pickers. cboS2 to cboS11 all share one list, so any of
    ''' them can pick any of the seven entries.
    ''' </summary>
    Private Sub cboS11_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboS11.SelectedIndexChanged
        If m_shoFirstThrough = 0 Then Exit Sub
        If sender.Text = "" Then
            txtPathS11.Text = ""
        Else
            txtPathS11.Text = m_strSolicitationPath(sender.SelectedIndex + 1)
        End If
    End Sub
End Class
