Option Strict Off
Option Explicit On

Partial Public Class frmRPAccount
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Each flag is a Short used as a boolean: 1 means raised, 0 means clear. Nothing in this file
	''' resets them.
	''' </summary>
	Dim m_shoDebtor1LettersChanged As Short
	Dim m_shoDebtor2LettersChanged As Short
	Dim m_shoPaymentChanged As Short
	Dim m_shoFromTypeChange As Short

	Friend WithEvents txtIDNumber1Letters As System.Windows.Forms.TextBox
	Friend WithEvents txtIDNumber2Letters As System.Windows.Forms.TextBox
	
    Private Sub PaymentCheckBoxes_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkChangeRate1.CheckedChanged, chkChangeRate5.CheckedChanged, _
		 chkChangeRate2.CheckedChanged, chkChangeRate3.CheckedChanged, chkChangeRate4.CheckedChanged
		
		'set the variable which says please update the payments
		If m_shoOnShow = 1 Then Exit Sub
		' Reached only when m_shoOnShow is not 1, so setting the boxes while the form opens
		' neither raises the flag nor recalculates.
		m_shoPaymentChanged = 1
		UpdatePayments() 'do the update immediately
	End Sub
	
	Private Sub CommandButtons_MouseLeave(ByVal Sender As Object, ByVal e As System.EventArgs) Handles cmdDeleteAccount.MouseLeave, cmdLockUnlockCreditor1.MouseLeave, cmdNewEmployOrBank1.MouseLeave, cmdNewEmployOrBank2.MouseLeave, cmdNewGarnishees.MouseLeave, cmdScore1.MouseLeave, cmdScore2.MouseLeave, cmdResetDates1.MouseLeave, cmdResetDates2.MouseLeave, cmdCourtsSheriffs.MouseLeave, cmdOtherAddresses.MouseLeave, cmdAddGarnishment.MouseLeave, cmdDeleteGarn.MouseLeave
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
		' Sender is late-bound under Option Strict Off, so every control in the Handles list must
		' expose BackColor or this fails at run time.
		Sender.BackColor = p_clrBackColorDefault
	End Sub
	
    Private Sub CommandButtons_MouseMove(ByVal Sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cmdDeleteAccount.MouseMove, cmdLockUnlockCreditor1.MouseMove, cmdNewEmployOrBank1.MouseMove, cmdNewEmployOrBank2.MouseMove, cmdNewGarnishees.MouseMove, cmdScore1.MouseMove, cmdScore2.MouseMove, cmdResetDates1.MouseMove, cmdResetDates2.MouseMove, cmdCourtsSheriffs.MouseMove, cmdOtherAddresses.MouseMove, cmdAddGarnishment.MouseMove, cmdDeleteGarn.MouseMove
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Hand 'Change mouse pointer
		Sender.backcolor = p_clrBackColorMove
	End Sub
	
	Private Sub LabelLink_MouseLeave(ByVal Sender As Object, ByVal e As System.EventArgs) Handles LinkLabel5.MouseLeave, LinkLabel6.MouseLeave
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
	End Sub
	
	Private Sub LabelLink_MouseMove(ByVal Sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LinkLabel5.MouseMove, LinkLabel6.MouseMove
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Hand 'Change mouse pointer
	End Sub
	
    ''' <summary>
    ''' A radio switch raises CheckedChanged twice, once for each button, and setting the flag again
    ''' is harmless. "&gt; """ is true for any non-empty text, so during a type change the flag is
    ''' raised only if letter ID text exists.
    ''' </summary>
    Private Sub Debtor1Letters_RadioChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoMonthly1.CheckedChanged, rdoDays1.CheckedChanged, rdoSettleDollar1.CheckedChanged, rdoSettlePer1.CheckedChanged
		'if this is the form being filled in the first time, then the type of id changed, but no text has changed
		If m_shoFromTypeChange = 0 Or txtIDNumber1Letters.Text > "" Then m_shoDebtor1LettersChanged = 1
	End Sub
	
    Private Sub Debtor2Letters_RadioChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoMonthly2.CheckedChanged, rdoDays2.CheckedChanged, rdoSettleDollar2.CheckedChanged, rdoSettlePer2.CheckedChanged
		'if this is the form being filled in the first time, then the type of id changed, but no text has changed
		If m_shoFromTypeChange = 0 Or txtIDNumber2Letters.Text > "" Then m_shoDebtor2LettersChanged = 1
	End Sub
End Class
