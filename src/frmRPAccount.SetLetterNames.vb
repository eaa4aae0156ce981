' Configures the letter-slot check boxes on the account form according to the account type and
' per-slot active flags. SetLetterNames first checks every need-letter box, then clears boxes for
' slots flagged inactive, relabels the letter boxes and copies per-slot day counts into
' m_lngDaysPrior. It reads two parallel sets of form state: the _j arrays with m_strJudgmentLetter
' when m_shoAccountType is 0, and the _c arrays with m_strCollectionLetter when it is 1. For any
' other account type, only the initial checking runs. The WithEvents check-box fields declared
' after the method are among the controls it sets.
Partial Public Class frmRPAccount
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Each of the twelve letter slots has two rows of controls, ending in 1 or 2, and every change
    ''' here goes to both rows together. Nothing is returned; the result is left in the check-box
    ''' states and texts and in m_lngDaysPrior, so callers should run this after the active flags,
    ''' letter names and day arrays are filled. Running it again with the same data gives the same
    ''' result, because it starts by re-checking all need-letter boxes.
    ''' </summary>
    Private Sub SetLetterNames()
        ' Checking all 24 need-letter boxes first makes "active" the default, so the branches
        ' below only clear boxes and never set them. Only the need-letter boxes are reset here.
        ' The chkLetter and chkPayroll boxes of an active slot keep whatever state they already
        ' had.
        chkNeedLetter011.Checked = True
        chkNeedLetter012.Checked = True
        chkNeedLetter021.Checked = True
        chkNeedLetter022.Checked = True
        chkNeedLetter031.Checked = True
        chkNeedLetter032.Checked = True
        chkNeedLetter041.Checked = True
        chkNeedLetter042.Checked = True
        chkNeedLetter051.Checked = True
        chkNeedLetter052.Checked = True
        chkNeedLetter061.Checked = True
        chkNeedLetter062.Checked = True
        chkNeedLetter071.Checked = True
        chkNeedLetter072.Checked = True
        chkNeedLetter081.Checked = True
        chkNeedLetter082.Checked = True
        chkNeedLetter091.Checked = True
        chkNeedLetter092.Checked = True
        chkNeedLetter101.Checked = True
        chkNeedLetter102.Checked = True
        chkNeedLetter111.Checked = True
        chkNeedLetter112.Checked = True
        chkNeedLetter121.Checked = True
        chkNeedLetter122.Checked = True
        ' Loop counter shared by the day-copy loops in both account-type branches.
        Dim i As Short

        ' Branch for account type 0, which uses the _j arrays and judgment letter names. The two
        ' branches are separate If blocks, but at most one can run, because m_shoAccountType is
        ' not changed between them.
        If m_shoAccountType = 0 Then
            ' A flag value of exactly 0 marks a slot inactive, and any other value leaves it
            ' active. For an inactive slot, the need, letter and payroll boxes of both rows are
            ' cleared. For example, if m_shoActiveLetter_j(1) is 0, chkNeedLetter011 is checked
            ' above and unchecked here, so it ends up False.
            If m_shoActiveLetter_j(1) = 0 Then
                chkNeedLetter011.Checked = False
                chkNeedLetter012.Checked = False
                chkLetter011.Checked = False
                chkLetter012.Checked = False
                chkPayroll011.Checked = False
                chkPayroll012.Checked = False
            End If
            If m_shoActiveLetter_j(2) = 0 Then
                chkNeedLetter021.Checked = False
                chkNeedLetter022.Checked = False
                chkLetter021.Checked = False
                chkLetter022.Checked = False
                chkPayroll021.Checked = False
                chkPayroll022.Checked = False
            End If
            If m_shoActiveLetter_j(3) = 0 Then
                chkNeedLetter031.Checked = False
                chkNeedLetter032.Checked = False
                chkLetter031.Checked = False
                chkLetter032.Checked = False
                chkPayroll031.Checked = False
                chkPayroll032.Checked = False
            End If
            If m_shoActiveLetter_j(4) = 0 Then
                chkNeedLetter041.Checked = False
                chkNeedLetter042.Checked = False
                chkLetter041.Checked = False
                chkLetter042.Checked = False
                chkPayroll041.Checked = False
                chkPayroll042.Checked = False
            End If
            If m_shoActiveLetter_j(5) = 0 Then
                chkNeedLetter051.Checked = False
                chkNeedLetter052.Checked = False
                chkLetter051.Checked = False
                chkLetter052.Checked = False
                chkPayroll051.Checked = False
                chkPayroll052.Checked = False
            End If
            If m_shoActiveLetter_j(6) = 0 Then
                chkNeedLetter061.Checked = False
                chkNeedLetter062.Checked = False
                chkLetter061.Checked = False
                chkLetter062.Checked = False
                chkPayroll061.Checked = False
                chkPayroll062.Checked = False
            End If
            If m_shoActiveLetter_j(7) = 0 Then
                chkNeedLetter071.Checked = False
                chkNeedLetter072.Checked = False
                chkLetter071.Checked = False
                chkLetter072.Checked = False
                chkPayroll071.Checked = False
                chkPayroll072.Checked = False
            End If
            If m_shoActiveLetter_j(8) = 0 Then
                chkNeedLetter081.Checked = False
                chkNeedLetter082.Checked = False
                chkLetter081.Checked = False
                chkLetter082.Checked = False
                chkPayroll081.Checked = False
                chkPayroll082.Checked = False
            End If
            If m_shoActiveLetter_j(9) = 0 Then
                chkNeedLetter091.Checked = False
                chkNeedLetter092.Checked = False
                chkLetter091.Checked = False
                chkLetter092.Checked = False
                chkPayroll091.Checked = False
                chkPayroll092.Checked = False
            End If
            If m_shoActiveLetter_j(10) = 0 Then
                chkNeedLetter101.Checked = False
                chkNeedLetter102.Checked = False
                chkLetter101.Checked = False
                chkLetter102.Checked = False
                chkPayroll101.Checked = False
                chkPayroll102.Checked = False
            End If
            If m_shoActiveLetter_j(11) = 0 Then
                chkNeedLetter111.Checked = False
                chkNeedLetter112.Checked = False
                chkLetter111.Checked = False
                chkLetter112.Checked = False
                chkPayroll111.Checked = False
                chkPayroll112.Checked = False
            End If
            If m_shoActiveLetter_j(12) = 0 Then
                chkNeedLetter121.Checked = False
                chkNeedLetter122.Checked = False
                chkLetter121.Checked = False
                chkLetter122.Checked = False
                chkPayroll121.Checked = False
                chkPayroll122.Checked = False
            End If

            ' Labels are set for slots 2 through 11 only, whether or not the slot is active, so an
            ' inactive slot still shows its letter name. Slots 1 and 12 keep the text they already
            ' have. Both rows of a slot get the same name from the same index.
            chkLetter021.Text = m_strJudgmentLetter(2)
            chkLetter022.Text = m_strJudgmentLetter(2)
            chkLetter031.Text = m_strJudgmentLetter(3)
            chkLetter032.Text = m_strJudgmentLetter(3)
            chkLetter041.Text = m_strJudgmentLetter(4)
            chkLetter042.Text = m_strJudgmentLetter(4)
            chkLetter051.Text = m_strJudgmentLetter(5)
            chkLetter052.Text = m_strJudgmentLetter(5)
            chkLetter061.Text = m_strJudgmentLetter(6)
            chkLetter062.Text = m_strJudgmentLetter(6)
            chkLetter071.Text = m_strJudgmentLetter(7)
            chkLetter072.Text = m_strJudgmentLetter(7)
            chkLetter081.Text = m_strJudgmentLetter(8)
            chkLetter082.Text = m_strJudgmentLetter(8)
            chkLetter091.Text = m_strJudgmentLetter(9)
            chkLetter092.Text = m_strJudgmentLetter(9)
            chkLetter101.Text = m_strJudgmentLetter(10)
            chkLetter102.Text = m_strJudgmentLetter(10)
            chkLetter111.Text = m_strJudgmentLetter(11)
            chkLetter112.Text = m_strJudgmentLetter(11)
            ' Copies the day values for slots 2 to 12 into m_lngDaysPrior at matching indexes,
            ' including inactive slots. Index 1 of m_lngDaysPrior is not written. For example, if
            ' m_shoLetterDays_j(5) is 30, then m_lngDaysPrior(5) becomes 30.
            For i = 2 To 12
                m_lngDaysPrior(i) = m_shoLetterDays_j(i)
            Next
        End If
        ' Branch for account type 1, which mirrors the type 0 branch slot by slot but reads
        ' m_shoActiveLetter_c, m_strCollectionLetter and m_shoLetterDays_c. A change to one
        ' branch's layout usually needs the same change in the other.
        If m_shoAccountType = 1 Then
            ' As above, only a flag of exactly 0 clears the slot. For example, if
            ' m_shoActiveLetter_c(4) is 0, then chkNeedLetter041/042, chkLetter041/042 and
            ' chkPayroll041/042 all end False, while chkLetter041 still receives
            ' m_strCollectionLetter(4) as its text below.
            If m_shoActiveLetter_c(1) = 0 Then
                chkNeedLetter011.Checked = False
                chkNeedLetter012.Checked = False
                chkLetter011.Checked = False
                chkLetter012.Checked = False
                chkPayroll011.Checked = False
                chkPayroll012.Checked = False
            End If
            If m_shoActiveLetter_c(2) = 0 Then
                chkNeedLetter021.Checked = False
                chkNeedLetter022.Checked = False
                chkLetter021.Checked = False
                chkLetter022.Checked = False
                chkPayroll021.Checked = False
                chkPayroll022.Checked = False
            End If
            If m_shoActiveLetter_c(3) = 0 Then
                chkNeedLetter031.Checked = False
                chkNeedLetter032.Checked = False
                chkLetter031.Checked = False
                chkLetter032.Checked = False
                chkPayroll031.Checked = False
                chkPayroll032.Checked = False
            End If
            If m_shoActiveLetter_c(4) = 0 Then
                chkNeedLetter041.Checked = False
                chkNeedLetter042.Checked = False
                chkLetter041.Checked = False
                chkLetter042.Checked = False
                chkPayroll041.Checked = False
                chkPayroll042.Checked = False
            End If
            If m_shoActiveLetter_c(5) = 0 Then
                chkNeedLetter051.Checked = False
                chkNeedLetter052.Checked = False
                chkLetter051.Checked = False
                chkLetter052.Checked = False
                chkPayroll051.Checked = False
                chkPayroll052.Checked = False
            End If
            If m_shoActiveLetter_c(6) = 0 Then
                chkNeedLetter061.Checked = False
                chkNeedLetter062.Checked = False
                chkLetter061.Checked = False
                chkLetter062.Checked = False
                chkPayroll061.Checked = False
                chkPayroll062.Checked = False
            End If
            If m_shoActiveLetter_c(7) = 0 Then
                chkNeedLetter071.Checked = False
                chkNeedLetter072.Checked = False
                chkLetter071.Checked = False
                chkLetter072.Checked = False
                chkPayroll071.Checked = False
                chkPayroll072.Checked = False
            End If
            If m_shoActiveLetter_c(8) = 0 Then
                chkNeedLetter081.Checked = False
                chkNeedLetter082.Checked = False
                chkLetter081.Checked = False
                chkLetter082.Checked = False
                chkPayroll081.Checked = False
                chkPayroll082.Checked = False
            End If
            If m_shoActiveLetter_c(9) = 0 Then
                chkNeedLetter091.Checked = False
                chkNeedLetter092.Checked = False
                chkLetter091.Checked = False
                chkLetter092.Checked = False
                chkPayroll091.Checked = False
                chkPayroll092.Checked = False
            End If
            If m_shoActiveLetter_c(10) = 0 Then
                chkNeedLetter101.Checked = False
                chkNeedLetter102.Checked = False
                chkLetter101.Checked = False
                chkLetter102.Checked = False
                chkPayroll101.Checked = False
                chkPayroll102.Checked = False
            End If
            If m_shoActiveLetter_c(11) = 0 Then
                chkNeedLetter111.Checked = False
                chkNeedLetter112.Checked = False
                chkLetter111.Checked = False
                chkLetter112.Checked = False
                chkPayroll111.Checked = False
                chkPayroll112.Checked = False
            End If
            If m_shoActiveLetter_c(12) = 0 Then
                chkNeedLetter121.Checked = False
                chkNeedLetter122.Checked = False
                chkLetter121.Checked = False
                chkLetter122.Checked = False
                chkPayroll121.Checked = False
                chkPayroll122.Checked = False
            End If

            ' Collection letter names go onto the same chkLetter boxes that hold judgment names
            ' for type 0, so whichever branch ran last decides what the boxes show.
            chkLetter021.Text = m_strCollectionLetter(2)
            chkLetter022.Text = m_strCollectionLetter(2)
            chkLetter031.Text = m_strCollectionLetter(3)
            chkLetter032.Text = m_strCollectionLetter(3)
            chkLetter041.Text = m_strCollectionLetter(4)
            chkLetter042.Text = m_strCollectionLetter(4)
            chkLetter051.Text = m_strCollectionLetter(5)
            chkLetter052.Text = m_strCollectionLetter(5)
            chkLetter061.Text = m_strCollectionLetter(6)
            chkLetter062.Text = m_strCollectionLetter(6)
            chkLetter071.Text = m_strCollectionLetter(7)
            chkLetter072.Text = m_strCollectionLetter(7)
            chkLetter081.Text = m_strCollectionLetter(8)
            chkLetter082.Text = m_strCollectionLetter(8)
            chkLetter091.Text = m_strCollectionLetter(9)
            chkLetter092.Text = m_strCollectionLetter(9)
            chkLetter101.Text = m_strCollectionLetter(10)
            chkLetter102.Text = m_strCollectionLetter(10)
            chkLetter111.Text = m_strCollectionLetter(11)
            chkLetter112.Text = m_strCollectionLetter(11)
            ' Overwrites m_lngDaysPrior(2..12) with the collection day counts. This replaces any
            ' values a previous type 0 call had put there, while index 1 stays unchanged.
            For i = 2 To 12
                m_lngDaysPrior(i) = m_shoLetterDays_c(i)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Friend WithEvents fields, so event handlers declared with Handles clauses on these check
    ''' boxes are attached to whatever instance is assigned here.
    ''' </summary>
    Friend WithEvents chkNeedLetter021 As System.Windows.Forms.CheckBox
    Friend WithEvents chkNeedLetter031 As System.Windows.Forms.CheckBox
    Friend WithEvents chkNeedLetter041 As System.Windows.Forms.CheckBox
    Friend WithEvents chkNeedLetter051 As System.Windows.Forms.CheckBox
    Friend WithEvents chkNeedLetter061 As System.Windows.Forms.CheckBox
    Friend WithEvents chkNeedLetter071 As System.Windows.Forms.CheckBox
    Friend WithEvents chkNeedLetter081 As System.Windows.Forms.CheckBox
    Friend WithEvents chkNeedLetter091 As System.Windows.Forms.CheckBox
    Friend WithEvents chkNeedLetter101 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Letter check boxes whose Text the method rewrites for slots 2 to 11 and whose Checked state
    ''' it only clears.
    ''' </summary>
    Friend WithEvents chkLetter011 As System.Windows.Forms.CheckBox
    Friend WithEvents chkLetter021 As System.Windows.Forms.CheckBox
    Friend WithEvents chkLetter031 As System.Windows.Forms.CheckBox
    Friend WithEvents chkLetter041 As System.Windows.Forms.CheckBox
    Friend WithEvents chkLetter051 As System.Windows.Forms.CheckBox
    Friend WithEvents chkLetter101 As System.Windows.Forms.CheckBox
    Friend WithEvents chkLetter071 As System.Windows.Forms.CheckBox
    Friend WithEvents chkLetter091 As System.Windows.Forms.CheckBox
    Friend WithEvents chkLetter121 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Need-letter boxes for slots 1 and 12, which the method checks first and clears when the
    ''' matching active flag is 0.
    ''' </summary>
    Friend WithEvents chkNeedLetter121 As System.Windows.Forms.CheckBox
    Friend WithEvents chkNeedLetter011 As System.Windows.Forms.CheckBox
    Friend WithEvents chkNeedLetter122 As System.Windows.Forms.CheckBox
    Friend WithEvents chkNeedLetter012 As System.Windows.Forms.CheckBox
End Class
