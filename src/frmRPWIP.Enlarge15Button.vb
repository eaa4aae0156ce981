' Shows the items of lstSearch_15 in the enlarged list lstEnlarge, and hides pnlWhichOne when
' LinkLabel2 is clicked.
Option Strict Off
Option Explicit On
Partial Public Class frmRPWIP
    Inherits System.Windows.Forms.Form

    Private Sub cmdEnlarge15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEnlarge15.Click
        ' Clearing first keeps repeated clicks from duplicating entries; an empty source still
        ' clears lstEnlarge but leaves its visibility unchanged.
        lstEnlarge.Items.Clear()
        Dim InfoNum As Short
        Dim TotCount As Short
        If lstSearch_15.Items.Count > 0 Then

            ' Last index, so three items loop 0 to 2.
            TotCount = lstSearch_15.Items.Count - 1
            For InfoNum = 0 To TotCount
                lstEnlarge.Items.Add(lstSearch_15.Items.Item(InfoNum))
            Next
            ' Reached only when items were copied.
            cmdNotEnlarged.Visible = True
            lstEnlarge.Visible = True

        End If

    End Sub
    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked

        pnlWhichOne.Visible = False
    End Sub
End Class
