Imports Microsoft.VisualBasic.MsgBoxStyle
Imports System.Data.OleDb
Imports Microsoft.Win32
Partial Public Class frmRPPreferences
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens the online sample for the J8 slot. Every other link handler repeats these steps for
    ''' its own box, so a change to the URL or the name rules must be made in all of them.
    ''' </summary>
    Private Sub LinkCboJ8_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkCboJ8.LinkClicked
        ' txtPathJ8 is filled by cboJ8_SelectedIndexChanged from m_strJudgmentPath, so the combo's
        ' label plays no part in the address built below.
        Dim p As String = txtPathJ8.Text
        ' This check comes before the wait cursor is set, so leaving here needs no cursor reset.
        If p = "" Then
            ' That handler also leaves the path empty for a blank separator row or the California
            ' heading, because those slots hold an empty path, so this message appears then too.
            MsgBox("You need to select a letter from the pulldown list!", MsgBoxStyle.Information)
            Exit Sub
        End If
        Cursor.Current = Cursors.WaitCursor
        ' InStr is one-based, so Right keeps only what follows the first backslash. Repeating
        ' until none are left yields the bare file name: "C:\Letters\J8Final.doc" becomes
        ' "Letters\J8Final.doc" and then "J8Final.doc".
        While InStr(p, "\") > 0
            p = Microsoft.VisualBasic.Right(p, Len(p) - InStr(p, "\"))
        End While
        ' Drops the extension, whatever its length: "J8Final.doc" and "J8Final.docx" both give
        ' "J8Final".
        p = System.IO.Path.GetFileNameWithoutExtension(p)
        ' The sample PDF on the server must carry the same base name as the local template file.
        p = "http://www.letterhost.example/SampleLetters/" & p & ".pdf"
        Try
            ' The shell opens the URL with the default handler for http links.
            System.Diagnostics.Process.Start(p)
        Catch ex As Exception
            ' Any failure to launch is reported as a missing sample, and the exception detail is
            ' not shown.
            MsgBox("There is no sample set up for this letter.", MsgBoxStyle.Critical)
        End Try
        ' Placed after the Try so the cursor is restored whether the launch worked or failed.
        Cursor.Current = Cursors.Default

    End Sub
    Private Sub LinkCboJ9_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkCboJ9.LinkClicked
        ' A path with no backslash, such as "SrptDemandJ2.rpt", skips the loop and goes straight
        ' to GetFileNameWithoutExtension.
        Dim p As String = txtPathJ9.Text
        If p = "" Then
            MsgBox("You need to select a letter from the pulldown list!", MsgBoxStyle.Information)
            Exit Sub
        End If
        Cursor.Current = Cursors.WaitCursor
        ' The loop strips backslashes only. GetFileNameWithoutExtension afterwards also cuts at a
        ' forward slash, so "a/b.rpt" still gives "b".
        While InStr(p, "\") > 0
            p = Microsoft.VisualBasic.Right(p, Len(p) - InStr(p, "\"))
        End While
        ' Only the last extension is dropped: "Srpt.Demand.rpt" gives "Srpt.Demand", which then
        ' becomes "Srpt.Demand.pdf".
        p = System.IO.Path.GetFileNameWithoutExtension(p)
        p = "http://www.letterhost.example/SampleLetters/" & p & ".pdf"
        Try
            ' The Try covers only this call. The name steps before it sit outside it.
            System.Diagnostics.Process.Start(p)
        Catch ex As Exception
            MsgBox("There is no sample set up for this letter.", MsgBoxStyle.Critical)
        End Try
        Cursor.Current = Cursors.Default

    End Sub

    Private Sub LinkCboJ10_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkCboJ10.LinkClicked
        ' For a path ending in a backslash, such as "C:\Letters\", the loop leaves an empty string
        ' and the address ends in "/.pdf".
        Dim p As String = txtPathJ10.Text
        If p = "" Then
            MsgBox("You need to select a letter from the pulldown list!", MsgBoxStyle.Information)
            Exit Sub
        End If
        Cursor.Current = Cursors.WaitCursor
        ' Each pass removes one leading folder, so "C:\A\B\x.rpt" takes three passes: "A\B\x.rpt",
        ' then "B\x.rpt", then "x.rpt".
        While InStr(p, "\") > 0
            p = Microsoft.VisualBasic.Right(p, Len(p) - InStr(p, "\"))
        End While
        p = System.IO.Path.GetFileNameWithoutExtension(p)
        ' The base name is joined into the address as it stands, with no encoding, so spaces and
        ' letter case pass to the shell unchanged.
        p = "http://www.letterhost.example/SampleLetters/" & p & ".pdf"
        Try
            System.Diagnostics.Process.Start(p)
        Catch ex As Exception
            MsgBox("There is no sample set up for this letter.", MsgBoxStyle.Critical)
        End Try
        Cursor.Current = Cursors.Default

    End Sub

    Private Sub LinkCboJ11_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkCboJ11.LinkClicked
        ' The test compares with "" exactly, so text made only of spaces is not stopped here and
        ' goes on to form an address.
        Dim p As String = txtPathJ11.Text
        If p = "" Then
            MsgBox("You need to select a letter from the pulldown list!", MsgBoxStyle.Information)
            Exit Sub
        End If
        Cursor.Current = Cursors.WaitCursor
        While InStr(p, "\") > 0
            p = Microsoft.VisualBasic.Right(p, Len(p) - InStr(p, "\"))
        End While
        p = System.IO.Path.GetFileNameWithoutExtension(p)
        p = "http://www.letterhost.example/SampleLetters/" & p & ".pdf"
        Try
            ' The Process object that Process.Start returns is not kept.
            System.Diagnostics.Process.Start(p)
        Catch ex As Exception
            ' Critical style here, against Information for the empty path, lets the two outcomes
            ' be told apart by their icons.
            MsgBox("There is no sample set up for this letter.", MsgBoxStyle.Critical)
        End Try
        Cursor.Current = Cursors.Default

    End Sub

    Private Sub LinkCboJ12_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkCboJ12.LinkClicked
        ' SaveJudgments writes this same box to Path12_J, so the sample opened here is for the
        ' report that is stored.
        Dim p As String = txtPathJ12.Text
        If p = "" Then
            MsgBox("You need to select a letter from the pulldown list!", MsgBoxStyle.Information)
            Exit Sub
        End If
        Cursor.Current = Cursors.WaitCursor
        While InStr(p, "\") > 0
            p = Microsoft.VisualBasic.Right(p, Len(p) - InStr(p, "\"))
        End While
        p = System.IO.Path.GetFileNameWithoutExtension(p)
        ' Only the base name is used, so two reports with the same file name in different folders
        ' open the same sample.
        p = "http://www.letterhost.example/SampleLetters/" & p & ".pdf"
        Try
            System.Diagnostics.Process.Start(p)
        Catch ex As Exception
            MsgBox("There is no sample set up for this letter.", MsgBoxStyle.Critical)
        End Try
        Cursor.Current = Cursors.Default

    End Sub

    Private Sub LinkCboS2_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkCboS2.LinkClicked
        ' txtPathS2 is filled by cboS2_SelectedIndexChanged. Choosing "Solicitation - Style 1"
        ' puts SrptSolicitationS1.rpt here, and the address built below then ends in
        ' SrptSolicitationS1.pdf.
        Dim p As String = txtPathS2.Text
        If p = "" Then
            MsgBox("You need to select a letter from the pulldown list!", MsgBoxStyle.Information)
            Exit Sub
        End If
        Cursor.Current = Cursors.WaitCursor
        While InStr(p, "\") > 0
            p = Microsoft.VisualBasic.Right(p, Len(p) - InStr(p, "\"))
        End While
        p = System.IO.Path.GetFileNameWithoutExtension(p)
        p = "http://www.letterhost.example/SampleLetters/" & p & ".pdf"
        Try
            System.Diagnostics.Process.Start(p)
        Catch ex As Exception
            MsgBox("There is no sample set up for this letter.", MsgBoxStyle.Critical)
        End Try
        Cursor.Current = Cursors.Default

    End Sub
    Private Sub LinkCboS3_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkCboS3.LinkClicked
        ' Picking the blank fifth solicitation item clears txtPathS3 through cboS3's handler, so a
        ' click after that stops at this check.
        Dim p As String = txtPathS3.Text
        If p = "" Then
            MsgBox("You need to select a letter from the pulldown list!", MsgBoxStyle.Information)
            Exit Sub
        End If
        Cursor.Current = Cursors.WaitCursor
        While InStr(p, "\") > 0
            p = Microsoft.VisualBasic.Right(p, Len(p) - InStr(p, "\"))
        End While
        p = System.IO.Path.GetFileNameWithoutExtension(p)
        p = "http://www.letterhost.example/SampleLetters/" & p & ".pdf"
        Try
            System.Diagnostics.Process.Start(p)
        Catch ex As Exception
            MsgBox("There is no sample set up for this letter.", MsgBoxStyle.Critical)
        End Try
        Cursor.Current = Cursors.Default

    End Sub

    Private Sub LinkCboS4_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkCboS4.LinkClicked
        ' cboS4's handler has no m_shoFirstThrough check, so txtPathS4 follows the combo whatever
        ' that flag holds.
        Dim p As String = txtPathS4.Text
        If p = "" Then
            MsgBox("You need to select a letter from the pulldown list!", MsgBoxStyle.Information)
            Exit Sub
        End If
        Cursor.Current = Cursors.WaitCursor
        While InStr(p, "\") > 0
            p = Microsoft.VisualBasic.Right(p, Len(p) - InStr(p, "\"))
        End While
        p = System.IO.Path.GetFileNameWithoutExtension(p)
        p = "http://www.letterhost.example/SampleLetters/" & p & ".pdf"
        Try
            System.Diagnostics.Process.Start(p)
        Catch ex As Exception
            MsgBox("There is no sample set up for this letter.", MsgBoxStyle.Critical)
        End Try
        Cursor.Current = Cursors.Default

    End Sub
    Private Sub LinkCboS5_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkCboS5.LinkClicked
        ' txtPathS5 is refreshed from the list only once m_shoFirstThrough is nonzero. Before
        ' that, whatever path it already held is the one that gets linked.
        Dim p As String = txtPathS5.Text
        If p = "" Then
            MsgBox("You need to select a letter from the pulldown list!", MsgBoxStyle.Information)
            Exit Sub
        End If
        Cursor.Current = Cursors.WaitCursor
        While InStr(p, "\") > 0
            p = Microsoft.VisualBasic.Right(p, Len(p) - InStr(p, "\"))
        End While
        p = System.IO.Path.GetFileNameWithoutExtension(p)
        p = "http://www.letterhost.example/SampleLetters/" & p & ".pdf"
        Try
            System.Diagnostics.Process.Start(p)
        Catch ex As Exception
            MsgBox("There is no sample set up for this letter.", MsgBoxStyle.Critical)
        End Try
        Cursor.Current = Cursors.Default

    End Sub

    Private Sub LinkCboS6_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkCboS6.LinkClicked
        ' Slot 6 of the solicitation list gives SrptSolicitationFollowUpS1.rpt, so this click asks
        ' for SrptSolicitationFollowUpS1.pdf.
        Dim p As String = txtPathS6.Text
        If p = "" Then
            MsgBox("You need to select a letter from the pulldown list!", MsgBoxStyle.Information)
            Exit Sub
        End If
        Cursor.Current = Cursors.WaitCursor
        While InStr(p, "\") > 0
            p = Microsoft.VisualBasic.Right(p, Len(p) - InStr(p, "\"))
        End While
        p = System.IO.Path.GetFileNameWithoutExtension(p)
        p = "http://www.letterhost.example/SampleLetters/" & p & ".pdf"
        Try
            System.Diagnostics.Process.Start(p)
        Catch ex As Exception
            MsgBox("There is no sample set up for this letter.", MsgBoxStyle.Critical)
        End Try
        Cursor.Current = Cursors.Default

    End Sub

    Private Sub LinkCboS7_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkCboS7.LinkClicked
        ' The message names no slot, so the slot in question is known only from which link was
        ' clicked.
        Dim p As String = txtPathS7.Text
        If p = "" Then
            MsgBox("You need to select a letter from the pulldown list!", MsgBoxStyle.Information)
            Exit Sub
        End If
        Cursor.Current = Cursors.WaitCursor
        While InStr(p, "\") > 0
            p = Microsoft.VisualBasic.Right(p, Len(p) - InStr(p, "\"))
        End While
        p = System.IO.Path.GetFileNameWithoutExtension(p)
        p = "http://www.letterhost.example/SampleLetters/" & p & ".pdf"
        Try
            System.Diagnostics.Process.Start(p)
        Catch ex As Exception
            MsgBox("There is no sample set up for this letter.", MsgBoxStyle.Critical)
        End Try
        Cursor.Current = Cursors.Default

    End Sub

    Private Sub LinkCboS8_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkCboS8.LinkClicked
        Dim p As String = txtPathS8.Text
        If p = "" Then
            MsgBox("You need to select a letter from the pulldown list!", MsgBoxStyle.Information)
            Exit Sub
        End If
        Cursor.Current = Cursors.WaitCursor
        While InStr(p, "\") > 0
            p = Microsoft.VisualBasic.Right(p, Len(p) - InStr(p, "\"))
        End While
        ' Every solicitation file name that PopSolicitationLetter_2_11 stores ends in .rpt, and
        ' this step removes it before .pdf is added.
        p = System.IO.Path.GetFileNameWithoutExtension(p)
        p = "http://www.letterhost.example/SampleLetters/" & p & ".pdf"
        Try
            System.Diagnostics.Process.Start(p)
        Catch ex As Exception
            MsgBox("There is no sample set up for this letter.", MsgBoxStyle.Critical)
        End Try
        Cursor.Current = Cursors.Default

    End Sub

    Private Sub LinkCboS9_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkCboS9.LinkClicked
        ' A full path such as "C:\Letters\SrptSolicitationSH1.rpt" yields SrptSolicitationSH1
        ' after the loop and the extension step.
        Dim p As String = txtPathS9.Text
        If p = "" Then
            MsgBox("You need to select a letter from the pulldown list!", MsgBoxStyle.Information)
            Exit Sub
        End If
        Cursor.Current = Cursors.WaitCursor
        While InStr(p, "\") > 0
            p = Microsoft.VisualBasic.Right(p, Len(p) - InStr(p, "\"))
        End While
        p = System.IO.Path.GetFileNameWithoutExtension(p)
        p = "http://www.letterhost.example/SampleLetters/" & p & ".pdf"
        Try
            System.Diagnostics.Process.Start(p)
        Catch ex As Exception
            MsgBox("There is no sample set up for this letter.", MsgBoxStyle.Critical)
        End Try
        Cursor.Current = Cursors.Default

    End Sub
    Private Sub LinkCboS10_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkCboS10.LinkClicked
        ' The path text is read once into p and only p is changed, so txtPathS10 itself keeps the
        ' full path.
        Dim p As String = txtPathS10.Text
        If p = "" Then
            MsgBox("You need to select a letter from the pulldown list!", MsgBoxStyle.Information)
            Exit Sub
        End If
        Cursor.Current = Cursors.WaitCursor
        While InStr(p, "\") > 0
            p = Microsoft.VisualBasic.Right(p, Len(p) - InStr(p, "\"))
        End While
        p = System.IO.Path.GetFileNameWithoutExtension(p)
        p = "http://www.letterhost.example/SampleLetters/" & p & ".pdf"
        Try
            System.Diagnostics.Process.Start(p)
        Catch ex As Exception
            MsgBox("There is no sample set up for this letter.", MsgBoxStyle.Critical)
        End Try
        Cursor.Current = Cursors.Default

    End Sub

    Private Sub LinkCboS11_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkCboS11.LinkClicked
        Dim p As String = txtPathS11.Text
        If p = "" Then
            MsgBox("You need to select a letter from the pulldown list!", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' The wait cursor shows only while the name steps and the launch call run, because
        ' Process.Start returns without waiting for the opened program to exit.
        Cursor.Current = Cursors.WaitCursor
        While InStr(p, "\") > 0
            p = Microsoft.VisualBasic.Right(p, Len(p) - InStr(p, "\"))
        End While
        p = System.IO.Path.GetFileNameWithoutExtension(p)
        p = "http://www.letterhost.example/SampleLetters/" & p & ".pdf"
        Try
            System.Diagnostics.Process.Start(p)
        Catch ex As Exception
            MsgBox("There is no sample set up for this letter.", MsgBoxStyle.Critical)
        End Try
        Cursor.Current = Cursors.Default

    End Sub

    ''' <summary>
    ''' sender is typed Object, so Text and SelectedIndex are resolved at run time. Clearing the
    ''' combo text also clears the path, which the S2 link handler then treats as no letter
    ''' selected.
    ''' </summary>
    Private Sub cboS2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboS2.SelectedIndexChanged
        ' The fifth solicitation item is "", so picking it takes this branch. So does any other
        ' selection whose text is empty.
        If sender.Text = "" Then
            txtPathS2.Text = ""
        Else
            ' Item index plus one picks the matching path: item 0 reads element 1.
            txtPathS2.Text = m_strSolicitationPath(sender.SelectedIndex + 1)
        End If
    End Sub

    ''' <summary>
    ''' Same mapping as cboS2, writing to txtPathS3.
    ''' </summary>
    Private Sub cboS3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboS3.SelectedIndexChanged
        ' No m_shoFirstThrough check is made here, unlike cboS5 to cboS11, so this runs on every
        ' index change.
        If sender.Text = "" Then
            txtPathS3.Text = ""
        Else
            ' Index 6, the last item, reads slot 7, SrptSolicitationFollowUpSH1.rpt.
            txtPathS3.Text = m_strSolicitationPath(sender.SelectedIndex + 1)
        End If
    End Sub

    ''' <summary>
    ''' Same mapping as cboS2, writing to txtPathS4.
    ''' </summary>
    Private Sub cboS4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboS4.SelectedIndexChanged
        If sender.Text = "" Then
            txtPathS4.Text = ""
        Else
            ' Index 4 would read slot 5. That item's text is empty, so the other branch handles it
            ' and this line never reads the blank slot.
            txtPathS4.Text = m_strSolicitationPath(sender.SelectedIndex + 1)
        End If
    End Sub

End Class
