Partial Public Class frmRPToDoList
    Inherits Form


    'Check for any active contracts that contradict any PDR.
    Private Sub cmdContractsOut_Click(sender As Object, e As EventArgs) Handles cmdContractsOut.Click

        CheckContractsOut()

    End Sub

    ''' <summary>
    ''' Click handler for the debtor examinations button; all work happens in DebtorExams.
    ''' </summary>
    Private Sub cmdDebtorExams_Click(sender As Object, e As EventArgs) Handles cmdDebtorExams.Click

        DebtorExams()

    End Sub

End Class
