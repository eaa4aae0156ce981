' Each handler answers a click on one link label by reading the file path in its paired text box
' and cutting it down to a bare file name. It then builds a web address for a sample PDF of that
' name and starts it as a process. An empty box stops the handler with a prompt before anything
' else happens. Failures from starting the address are caught and reported as a missing sample.
' The handlers share no state and need no call order; each touches only its own text box and the
' shared mouse cursor.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic

Partial Public Class frmRPPreferences
    Inherits System.Windows.Forms.Form

#Region "Click Events"

#Region "Letters"

    ''' <summary>
    ''' Handles the link beside txtPathC4. The fifteen handlers that follow repeat these steps
    ''' unchanged except for the link label and text box they use, so a change to the address, the
    ''' messages or the name trimming has to be made in all sixteen.
    ''' </summary>
    Private Sub LinkCboC4_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkCboC4.LinkClicked


        Dim path As String
        path = txtPathC4.Text ' get the name of the PDF file

        ' Only an exact empty string is rejected here; a box holding nothing but spaces passes
        ' this check and goes on to build an address from those spaces.
        If path = "" Then
            MsgBox("You need to select a letter from the pulldown list!", MsgBoxStyle.Information)
            Exit Sub
        End If

        ' The wait cursor is set only after the empty check, so the early exit above leaves no
        ' cursor to restore.
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor


        ' InStr is 1-based and returns 0 when no backslash is left, which ends the loop. Example:
        ' "C:\Letters\Demand.pdf" (length 21) has its first backslash at 3, so Right keeps 21-3=18
        ' characters, giving "Letters\Demand.pdf". The next backslash is at 8, so 18-8=10
        ' characters remain: "Demand.pdf".
        Do Until InStr(path, "\") <= 0
            path = Microsoft.VisualBasic.Right(path, Len(path) - InStr(path, "\"))
        Loop

        ' The extension is removed whatever its length: "A.pdf" and "A.docx" both become "A".
        path = System.IO.Path.GetFileNameWithoutExtension(path) ' Strip off the .PDF

        ' The name is joined to the fixed address without URL encoding, so a name such as "Past
        ' Due" enters the address with its space as it stands. "Demand.pdf" from the loop above
        ' ends up requested as ".../SampleLetters/Demand.pdf".
        path = "http://www.letterlibrary.example/SampleLetters/" & path & ".pdf"

        Try
            ' Any exception from starting the address lands in the Catch below, whatever its
            ' cause, so the user sees only the generic message and never the underlying error
            ' text.
            System.Diagnostics.Process.Start(path)
        Catch ex As Exception
            MsgBox("There is no sample set up for this letter.", vbCritical)
        End Try

        ' Reached after both success and failure because the Catch absorbs the exception; only the
        ' empty-box exit skips this reset, and it never changed the cursor.
        System.Windows.Forms.Cursor.Current = Cursors.Default

    End Sub
    ''' <summary>
    ''' Same flow as the C4 handler, answering LinkCboC5 and reading txtPathC5.
    ''' </summary>
    Private Sub LinkCboC5_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkCboC5.LinkClicked


        Dim path As String
        path = txtPathC5.Text ' get the name of the PDF file

        If path = "" Then
            MsgBox("You need to select a letter from the pulldown list!", MsgBoxStyle.Information)
            Exit Sub
        End If

        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor


        Do Until InStr(path, "\") <= 0
            path = Microsoft.VisualBasic.Right(path, Len(path) - InStr(path, "\"))
        Loop

        ' Only the last extension is removed: "Notice.v2.pdf" becomes "Notice.v2", so the request
        ' ends in "Notice.v2.pdf".
        path = System.IO.Path.GetFileNameWithoutExtension(path) ' Strip off the .PDF

        path = "http://www.letterlibrary.example/SampleLetters/" & path & ".pdf"

        Try
            System.Diagnostics.Process.Start(path)
        Catch ex As Exception
            MsgBox("There is no sample set up for this letter.", vbCritical)
        End Try

        System.Windows.Forms.Cursor.Current = Cursors.Default

    End Sub
    ''' <summary>
    ''' Answers LinkCboC6. The value of txtPathC6 is taken at the moment of the click, so whatever
    ''' the box holds then decides the address.
    ''' </summary>
    Private Sub LinkCboC6_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkCboC6.LinkClicked


        Dim path As String
        path = txtPathC6.Text ' get the name of the PDF file

        If path = "" Then
            MsgBox("You need to select a letter from the pulldown list!", MsgBoxStyle.Information)
            Exit Sub
        End If

        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor


        ' A path ending in a backslash, such as "C:\Letters\", is cut to an empty string by this
        ' loop. The address built below then ends in "/SampleLetters/.pdf".
        Do Until InStr(path, "\") <= 0
            path = Microsoft.VisualBasic.Right(path, Len(path) - InStr(path, "\"))
        Loop

        path = System.IO.Path.GetFileNameWithoutExtension(path) ' Strip off the .PDF

        path = "http://www.letterlibrary.example/SampleLetters/" & path & ".pdf"

        Try
            System.Diagnostics.Process.Start(path)
        Catch ex As Exception
            MsgBox("There is no sample set up for this letter.", vbCritical)
        End Try

        System.Windows.Forms.Cursor.Current = Cursors.Default

    End Sub
    ''' <summary>
    ''' Answers LinkCboC7 with the value of txtPathC7.
    ''' </summary>
    Private Sub LinkCboC7_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkCboC7.LinkClicked


        Dim path As String
        path = txtPathC7.Text ' get the name of the PDF file

        If path = "" Then
            MsgBox("You need to select a letter from the pulldown list!", MsgBoxStyle.Information)
            Exit Sub
        End If

        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor


        ' This loop splits only on backslashes. GetFileNameWithoutExtension below also drops a
        ' directory part, so "Forms/Notice.pdf" still ends as "Notice".
        Do Until InStr(path, "\") <= 0
            path = Microsoft.VisualBasic.Right(path, Len(path) - InStr(path, "\"))
        Loop

        path = System.IO.Path.GetFileNameWithoutExtension(path) ' Strip off the .PDF

        path = "http://www.letterlibrary.example/SampleLetters/" & path & ".pdf"

        Try
            System.Diagnostics.Process.Start(path)
        Catch ex As Exception
            MsgBox("There is no sample set up for this letter.", vbCritical)
        End Try

        System.Windows.Forms.Cursor.Current = Cursors.Default

    End Sub
    ''' <summary>
    ''' Answers LinkCboC8 with the value of txtPathC8.
    ''' </summary>
    Private Sub LinkCboC8_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkCboC8.LinkClicked


        Dim path As String
        path = txtPathC8.Text ' get the name of the PDF file

        If path = "" Then
            MsgBox("You need to select a letter from the pulldown list!", MsgBoxStyle.Information)
            Exit Sub
        End If

        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor


        ' Each pass removes exactly one leading segment, so a path with three backslashes takes
        ' three passes. A bare name with no backslash skips the loop entirely.
        Do Until InStr(path, "\") <= 0
            path = Microsoft.VisualBasic.Right(path, Len(path) - InStr(path, "\"))
        Loop

        path = System.IO.Path.GetFileNameWithoutExtension(path) ' Strip off the .PDF

        ' The .pdf suffix is appended whatever extension the box held, so "Reminder.doc" is
        ' requested as "Reminder.pdf".
        path = "http://www.letterlibrary.example/SampleLetters/" & path & ".pdf"

        Try
            System.Diagnostics.Process.Start(path)
        Catch ex As Exception
            MsgBox("There is no sample set up for this letter.", vbCritical)
        End Try

        System.Windows.Forms.Cursor.Current = Cursors.Default

    End Sub
    ''' <summary>
    ''' Answers LinkCboC9 with the value of txtPathC9.
    ''' </summary>
    Private Sub LinkCboC9_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkCboC9.LinkClicked


        Dim path As String
        path = txtPathC9.Text ' get the name of the PDF file

        If path = "" Then
            MsgBox("You need to select a letter from the pulldown list!", MsgBoxStyle.Information)
            Exit Sub
        End If

        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor


        Do Until InStr(path, "\") <= 0
            path = Microsoft.VisualBasic.Right(path, Len(path) - InStr(path, "\"))
        Loop

        path = System.IO.Path.GetFileNameWithoutExtension(path) ' Strip off the .PDF

        path = "http://www.letterlibrary.example/SampleLetters/" & path & ".pdf"

        Try
            System.Diagnostics.Process.Start(path)
        Catch ex As Exception
            ' vbCritical is the Visual Basic constant for MsgBoxStyle.Critical. This failure box
            ' therefore shows the critical icon, while the empty-box prompt uses the information
            ' style.
            MsgBox("There is no sample set up for this letter.", vbCritical)
        End Try

        System.Windows.Forms.Cursor.Current = Cursors.Default

    End Sub
    ''' <summary>
    ''' Answers LinkCboC10 with the value of txtPathC10.
    ''' </summary>
    Private Sub LinkCboC10_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkCboC10.LinkClicked


        Dim path As String
        path = txtPathC10.Text ' get the name of the PDF file

        If path = "" Then
            MsgBox("You need to select a letter from the pulldown list!", MsgBoxStyle.Information)
            Exit Sub
        End If

        ' The cursor change comes before the trimming and the process start, so it covers the
        ' whole time the call to Process.Start takes.
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor


        Do Until InStr(path, "\") <= 0
            path = Microsoft.VisualBasic.Right(path, Len(path) - InStr(path, "\"))
        Loop

        path = System.IO.Path.GetFileNameWithoutExtension(path) ' Strip off the .PDF

        path = "http://www.letterlibrary.example/SampleLetters/" & path & ".pdf"

        Try
            System.Diagnostics.Process.Start(path)
        Catch ex As Exception
            MsgBox("There is no sample set up for this letter.", vbCritical)
        End Try

        System.Windows.Forms.Cursor.Current = Cursors.Default

    End Sub
    ''' <summary>
    ''' Answers LinkCboC11 with the value of txtPathC11.
    ''' </summary>
    Private Sub LinkCboC11_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkCboC11.LinkClicked


        Dim path As String
        path = txtPathC11.Text ' get the name of the PDF file

        If path = "" Then
            MsgBox("You need to select a letter from the pulldown list!", MsgBoxStyle.Information)
            Exit Sub
        End If

        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor


        Do Until InStr(path, "\") <= 0
            path = Microsoft.VisualBasic.Right(path, Len(path) - InStr(path, "\"))
        Loop

        ' A name without any dot is returned unchanged: "Notice" stays "Notice" and is requested
        ' as "Notice.pdf".
        path = System.IO.Path.GetFileNameWithoutExtension(path) ' Strip off the .PDF

        path = "http://www.letterlibrary.example/SampleLetters/" & path & ".pdf"

        Try
            System.Diagnostics.Process.Start(path)
        Catch ex As Exception
            MsgBox("There is no sample set up for this letter.", vbCritical)
        End Try

        System.Windows.Forms.Cursor.Current = Cursors.Default

    End Sub
    ''' <summary>
    ''' Last of the Letters handlers, answering LinkCboC12 with the value of txtPathC12.
    ''' </summary>
    Private Sub LinkCboC12_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkCboC12.LinkClicked


        Dim path As String
        path = txtPathC12.Text ' get the name of the PDF file

        If path = "" Then
            MsgBox("You need to select a letter from the pulldown list!", MsgBoxStyle.Information)
            Exit Sub
        End If

        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor


        Do Until InStr(path, "\") <= 0
            path = Microsoft.VisualBasic.Right(path, Len(path) - InStr(path, "\"))
        Loop

        path = System.IO.Path.GetFileNameWithoutExtension(path) ' Strip off the .PDF

        path = "http://www.letterlibrary.example/SampleLetters/" & path & ".pdf"

        Try
            System.Diagnostics.Process.Start(path)
        Catch ex As Exception
            MsgBox("There is no sample set up for this letter.", vbCritical)
        End Try

        ' Restores the default cursor whether or not Process.Start threw.
        System.Windows.Forms.Cursor.Current = Cursors.Default

    End Sub
#End Region


#Region "JAA"

    ''' <summary>
    ''' First of the JAA handlers. They differ from the Letters handlers only in reading the
    ''' txtPathJ boxes, and they request files under the same SampleLetters address.
    ''' </summary>
    Private Sub LinkCboJ1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkCboJ1.LinkClicked


        Dim path As String
        path = txtPathJ1.Text ' get the name of the PDF file

        If path = "" Then
            MsgBox("You need to select a letter from the pulldown list!", MsgBoxStyle.Information)
            Exit Sub
        End If

        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor


        ' The same backslash trimming as above, so "D:\Docs\Letter.pdf" becomes "Letter.pdf" in
        ' two passes.
        Do Until InStr(path, "\") <= 0
            path = Microsoft.VisualBasic.Right(path, Len(path) - InStr(path, "\"))
        Loop

        path = System.IO.Path.GetFileNameWithoutExtension(path) ' Strip off the .PDF

        path = "http://www.letterlibrary.example/SampleLetters/" & path & ".pdf"

        Try
            System.Diagnostics.Process.Start(path)
        Catch ex As Exception
            MsgBox("There is no sample set up for this letter.", vbCritical)
        End Try

        System.Windows.Forms.Cursor.Current = Cursors.Default

    End Sub
    ''' <summary>
    ''' Answers LinkCboJ2 with the value of txtPathJ2.
    ''' </summary>
    Private Sub LinkCboJ2_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkCboJ2.LinkClicked


        Dim path As String
        path = txtPathJ2.Text ' get the name of the PDF file

        If path = "" Then
            MsgBox("You need to select a letter from the pulldown list!", MsgBoxStyle.Information)
            Exit Sub
        End If

        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor


        Do Until InStr(path, "\") <= 0
            path = Microsoft.VisualBasic.Right(path, Len(path) - InStr(path, "\"))
        Loop

        path = System.IO.Path.GetFileNameWithoutExtension(path) ' Strip off the .PDF

        path = "http://www.letterlibrary.example/SampleLetters/" & path & ".pdf"

        Try
            System.Diagnostics.Process.Start(path)
        Catch ex As Exception
            ' The same message appears for every failure, so a sample that cannot be opened looks
            ' the same as any other start failure.
            MsgBox("There is no sample set up for this letter.", vbCritical)
        End Try

        System.Windows.Forms.Cursor.Current = Cursors.Default

    End Sub
    ''' <summary>
    ''' Answers LinkCboJ3 with the value of txtPathJ3.
    ''' </summary>
    Private Sub LinkCboJ3_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkCboJ3.LinkClicked


        Dim path As String
        path = txtPathJ3.Text ' get the name of the PDF file

        If path = "" Then
            MsgBox("You need to select a letter from the pulldown list!", MsgBoxStyle.Information)
            Exit Sub
        End If

        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor


        Do Until InStr(path, "\") <= 0
            path = Microsoft.VisualBasic.Right(path, Len(path) - InStr(path, "\"))
        Loop

        path = System.IO.Path.GetFileNameWithoutExtension(path) ' Strip off the .PDF

        path = "http://www.letterlibrary.example/SampleLetters/" & path & ".pdf"

        Try
            System.Diagnostics.Process.Start(path)
        Catch ex As Exception
            MsgBox("There is no sample set up for this letter.", vbCritical)
        End Try

        System.Windows.Forms.Cursor.Current = Cursors.Default

    End Sub
    ''' <summary>
    ''' Answers LinkCboJ4 with the value of txtPathJ4.
    ''' </summary>
    Private Sub LinkCboJ4_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkCboJ4.LinkClicked


        Dim path As String
        path = txtPathJ4.Text ' get the name of the PDF file

        If path = "" Then
            MsgBox("You need to select a letter from the pulldown list!", MsgBoxStyle.Information)
            Exit Sub
        End If

        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor


        Do Until InStr(path, "\") <= 0
            path = Microsoft.VisualBasic.Right(path, Len(path) - InStr(path, "\"))
        Loop

        path = System.IO.Path.GetFileNameWithoutExtension(path) ' Strip off the .PDF

        path = "http://www.letterlibrary.example/SampleLetters/" & path & ".pdf"

        Try
            System.Diagnostics.Process.Start(path)
        Catch ex As Exception
            MsgBox("There is no sample set up for this letter.", vbCritical)
        End Try

        System.Windows.Forms.Cursor.Current = Cursors.Default

    End Sub
    ''' <summary>
    ''' Answers LinkCboJ5 with the value of txtPathJ5.
    ''' </summary>
    Private Sub LinkCboJ5_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkCboJ5.LinkClicked


        Dim path As String
        path = txtPathJ5.Text ' get the name of the PDF file

        If path = "" Then
            MsgBox("You need to select a letter from the pulldown list!", MsgBoxStyle.Information)
            Exit Sub
        End If

        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor


        Do Until InStr(path, "\") <= 0
            path = Microsoft.VisualBasic.Right(path, Len(path) - InStr(path, "\"))
        Loop

        path = System.IO.Path.GetFileNameWithoutExtension(path) ' Strip off the .PDF

        path = "http://www.letterlibrary.example/SampleLetters/" & path & ".pdf"

        Try
            System.Diagnostics.Process.Start(path)
        Catch ex As Exception
            MsgBox("There is no sample set up for this letter.", vbCritical)
        End Try

        System.Windows.Forms.Cursor.Current = Cursors.Default

    End Sub
    ''' <summary>
    ''' Answers LinkCboJ6 with the value of txtPathJ6.
    ''' </summary>
    Private Sub LinkCboJ6_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkCboJ6.LinkClicked


        Dim path As String
        path = txtPathJ6.Text ' get the name of the PDF file

        If path = "" Then
            MsgBox("You need to select a letter from the pulldown list!", MsgBoxStyle.Information)
            Exit Sub
        End If

        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor


        Do Until InStr(path, "\") <= 0
            path = Microsoft.VisualBasic.Right(path, Len(path) - InStr(path, "\"))
        Loop

        path = System.IO.Path.GetFileNameWithoutExtension(path) ' Strip off the .PDF

        path = "http://www.letterlibrary.example/SampleLetters/" & path & ".pdf"

        Try
            System.Diagnostics.Process.Start(path)
        Catch ex As Exception
            MsgBox("There is no sample set up for this letter.", vbCritical)
        End Try

        System.Windows.Forms.Cursor.Current = Cursors.Default

    End Sub
    ''' <summary>
    ''' Last handler, answering LinkCboJ7 with the value of txtPathJ7.
    ''' </summary>
    Private Sub LinkCboJ7_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkCboJ7.LinkClicked


        Dim path As String
        path = txtPathJ7.Text ' get the name of the PDF file

        If path = "" Then
            MsgBox("You need to select a letter from the pulldown list!", MsgBoxStyle.Information)
            Exit Sub
        End If

        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor


        Do Until InStr(path, "\") <= 0
            path = Microsoft.VisualBasic.Right(path, Len(path) - InStr(path, "\"))
        Loop

        path = System.IO.Path.GetFileNameWithoutExtension(path) ' Strip off the .PDF

        ' Because the folder part is always discarded, two boxes pointing at different folders but
        ' holding the same file name open the same address.
        path = "http://www.letterlibrary.example/SampleLetters/" & path & ".pdf"

        Try
            System.Diagnostics.Process.Start(path)
        Catch ex As Exception
            MsgBox("There is no sample set up for this letter.", vbCritical)
        End Try

        ' Restores the default cursor on both the success and the caught-exception paths.
        System.Windows.Forms.Cursor.Current = Cursors.Default

    End Sub

#End Region


#End Region

End Class
