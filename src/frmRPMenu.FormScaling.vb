' Scales the menu form's layout by a width factor and a height factor taken from p_dblWidthPer and
' p_dblHeightPer, and hides pnlWhichOne when LinkLabel2 is clicked. SetResolution first walks the
' form's own controls, then the children of each TabControl1 page and of Panel1, Panel2, PanelNew
' and pnlWhichOne, multiplying each control's position, size and usually font by those factors.
' Child positions are relative to their container, so scaling containers and their children in
' separate passes keeps the layout proportional. Each call multiplies the current geometry, so
' calling it a second time compounds the scaling.
#Region " Imports "

Imports CrystalDecisions
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.SqlClient
Imports System.Management
Imports Microsoft.VisualBasic

#End Region

Partial Public Class frmRPMenu
    Inherits System.Windows.Forms.Form

#Region " SetResolution "

    ''' <summary>
    ''' After the zero substitution below, nothing changes when both factors are exactly 1.0;
    ''' otherwise every scaled font is rounded to a whole point, so an 8.25-point font whose factor
    ''' is 1.0 still becomes 8 points.
    ''' </summary>
    Private Sub SetResolution()

        Dim dblWidthPer As Double = p_dblWidthPer
        Dim dblHeightPer As Double = p_dblHeightPer
        Dim intSizeValue As Int16

        ' A factor of 0.0 is treated as 1.0; without this every control would collapse to zero
        ' size at the origin and creating a zero-point font would throw.
        If dblWidthPer = 0.0 Then
            dblWidthPer = 1.0
        End If

        If dblHeightPer = 0.0 Then
            dblHeightPer = 1.0
        End If

        intSizeValue = 25

        If dblHeightPer < 0.817 Then intSizeValue = 0   '32/39, 640x480
        If dblHeightPer = 0.567 Then intSizeValue = 25    'Good, X=-0.75, Apple PwrBook G3, 1152x768
        If dblHeightPer = 0.617 Then intSizeValue = 25
        If dblHeightPer = 0.65 Then intSizeValue = 25
        If dblHeightPer = 0.675 Then intSizeValue = 25
        If dblHeightPer = 0.683 Then intSizeValue = 25
        If dblHeightPer = 0.7 Then intSizeValue = 25
        If dblHeightPer = 0.708 Then intSizeValue = 25
        If dblHeightPer = 0.717 Then intSizeValue = 25
        If dblHeightPer = 0.742 Then intSizeValue = 25    'Good, Y=-0.75
        If dblHeightPer = 0.75 Then intSizeValue = 25
        If dblHeightPer = 0.758 Then intSizeValue = 25    'Good, Y=-0.42
        If dblHeightPer = 0.767 Then intSizeValue = 25    'Good, X=-1.35
        If dblHeightPer = 0.775 Then intSizeValue = 25
        If dblHeightPer = 0.792 Then intSizeValue = 25    'Good, Y=-0.16
        If dblHeightPer = 0.8 Then intSizeValue = 25
        If dblHeightPer > 0.808 Then intSizeValue = 25     '50/62, Dell Lapt 1400x1050
        If dblHeightPer = 0.858 Then intSizeValue = 0  '768/897, Dell Lapt 1400x1050
        If dblHeightPer = 0.867 Then intSizeValue = 0  '52/60, 800x600
        If dblHeightPer = 0.917 Then intSizeValue = 0
        If dblHeightPer = 0.925 Then intSizeValue = 0
        If dblHeightPer = 0.992 Then intSizeValue = 0
        If dblHeightPer = 1.0 Then intSizeValue = 0   '768/768, 1280X1024
        If dblHeightPer = 1.008 Then intSizeValue = 0  'Good, 768/762
        If dblHeightPer = 1.017 Then intSizeValue = 0
        If dblHeightPer = 1.075 Then intSizeValue = 25
        If dblHeightPer > 1.25 Then intSizeValue = 50
        If dblHeightPer > 1.483 Then intSizeValue = 25
        If dblHeightPer > 1.525 Then intSizeValue = 50
        If dblHeightPer = 1.675 Then intSizeValue = 75
        If dblHeightPer = 1.683 Then intSizeValue = 75 '100/168, Dell Lapt 1400x1050
        If dblHeightPer = 1.717 Then intSizeValue = 75 '1280x960
        If dblHeightPer > 1.717 Then intSizeValue = 75
        If dblHeightPer > 1.808 Then intSizeValue = 100 'LCD Projector 1024x768
        If dblHeightPer > 1.908 Then intSizeValue = 75
        If dblHeightPer > 2.008 Then intSizeValue = 50
        If dblHeightPer > 2.033 Then intSizeValue = 75
        If dblHeightPer > 2.083 Then intSizeValue = 100
        If dblHeightPer > 2.308 Then intSizeValue = 75
        If dblHeightPer > 2.392 Then intSizeValue = 50
        If dblHeightPer > 2.45 Then intSizeValue = 100
        If dblHeightPer > 2.458 Then intSizeValue = 125        'CT20 (X=2.4, Y=2.5)

        intSizeValue = 0    'Forced size change to zero (Cause of 1024x768 bug)

        Dim ctl As System.Windows.Forms.Control
        Dim intF As Int16
        Dim intLblHeader As Int16

        ' Either axis differing from 1.0 starts a full pass; the unchanged axis then multiplies by
        ' 1.0, so only rounding alters it.
        If dblWidthPer <> 1.0 Or dblHeightPer <> 1.0 Then

            For Each ctl In Me.Controls

                intLblHeader = 0

                ' The header label is matched by name, ignoring case, and like a list box it takes
                ' its font from the width factor instead of the height factor.
                If UCase(ctl.Name.ToString) = "LBLHEADER" Then intLblHeader = 1

                ' Type checks compare the full runtime type name, so only exact Panel, GroupBox
                ' and ListBox instances match; a derived type such as CheckedListBox is handled as
                ' an ordinary control. Panels and group boxes keep their font but are still moved
                ' and resized below.
                If UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.PANEL" And UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.GROUPBOX" Then
                    If UCase(ctl.GetType.ToString) = "SYSTEM.WINDOWS.FORMS.LISTBOX" Or intLblHeader = 1 Then
                        ' CShort rounds to the nearest whole number, halves to even: a 9-point
                        ' list box at width factor 1.25 gives 11.25, which becomes 11 points. A
                        ' product below 0.5 rounds to 0, which the Font constructor rejects.
                        intF = CShort(ctl.Font.Size * dblWidthPer)
                    Else
                        intF = CShort(ctl.Font.Size * dblHeightPer)
                    End If
                    ctl.Font = New Font(ctl.Font.FontFamily, CSng(intF), ctl.Font.Style)
                End If

                ' Position scales per axis and CInt rounds, so a control at (40, 30) with width
                ' factor 1.5 and height factor 1.2 moves to (60, 36).
                ctl.Location = New System.Drawing.Point(CInt(ctl.Location.X * dblWidthPer), CInt(ctl.Location.Y * dblHeightPer))

                If UCase(ctl.GetType.ToString) = "SYSTEM.WINDOWS.FORMS.LISTBOX" Then
                    ' List boxes get extra height from their already-scaled font size times the
                    ' width factor: height 100 with an 8-point font and both factors 1.5 first
                    ' gets a 12-point font, then height CInt(150 + 18) = 168.
                    ctl.Height = CInt(ctl.Size.Height * dblHeightPer + (ctl.Font.Size * dblWidthPer))
                    ctl.Width = CInt(ctl.Size.Width * dblWidthPer)
                Else
                    ctl.Height = CInt(ctl.Size.Height * dblHeightPer)
                    ctl.Width = CInt(ctl.Size.Width * dblWidthPer)
                End If

                ' Processes pending window messages after each control, so the form can repaint
                ' while the pass runs.
                System.Windows.Forms.Application.DoEvents()
            Next

            Dim tp As Windows.Forms.TabPage

            ' Controls on a tab page are positioned relative to that page, so they are scaled here
            ' rather than in the top-level pass; in this and the later loops every font, list
            ' boxes included, follows the height factor.
            For Each tp In TabControl1.TabPages
                For Each ctl In tp.Controls
                    If UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.PANEL" And UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.GROUPBOX" Then
                        intF = CShort(ctl.Font.Size * dblHeightPer)
                        ctl.Font = New Font(ctl.Font.FontFamily, CSng(intF), ctl.Font.Style)
                    End If

                    ctl.Location = New System.Drawing.Point(CInt(ctl.Location.X * dblWidthPer), CInt(ctl.Location.Y * dblHeightPer))

                    If UCase(ctl.GetType.ToString) = "SYSTEM.WINDOWS.FORMS.LISTBOX" Then
                        ctl.Height = CInt(ctl.Size.Height * dblHeightPer + (ctl.Font.Size * dblWidthPer))
                        ctl.Width = CInt(ctl.Size.Width * dblWidthPer)
                    Else
                        ctl.Height = CInt(ctl.Size.Height * dblHeightPer)
                        ctl.Width = CInt(ctl.Size.Width * dblWidthPer)
                    End If

                    System.Windows.Forms.Application.DoEvents()
                Next
            Next


            ' Panel1's children are positioned relative to the panel, so they are scaled here in
            ' the same way as the tab-page children.
            For Each ctl In Panel1.Controls
                If UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.PANEL" And UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.GROUPBOX" Then
                    intF = CShort(ctl.Font.Size * dblHeightPer)
                    ctl.Font = New Font(ctl.Font.FontFamily, CSng(intF), ctl.Font.Style)
                End If

                ctl.Location = New System.Drawing.Point(CInt(ctl.Location.X * dblWidthPer), CInt(ctl.Location.Y * dblHeightPer))

                If UCase(ctl.GetType.ToString) = "SYSTEM.WINDOWS.FORMS.LISTBOX" Then
                    ctl.Height = CInt(ctl.Size.Height * dblHeightPer + (ctl.Font.Size * dblWidthPer))
                    ctl.Width = CInt(ctl.Size.Width * dblWidthPer)
                Else
                    ctl.Height = CInt(ctl.Size.Height * dblHeightPer)
                    ctl.Width = CInt(ctl.Size.Width * dblWidthPer)
                End If

                System.Windows.Forms.Application.DoEvents()
            Next

            ' Same scaling for Panel2's children.
            For Each ctl In Panel2.Controls
                If UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.PANEL" And UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.GROUPBOX" Then
                    intF = CShort(ctl.Font.Size * dblHeightPer)
                    ctl.Font = New Font(ctl.Font.FontFamily, CSng(intF), ctl.Font.Style)
                End If

                ctl.Location = New System.Drawing.Point(CInt(ctl.Location.X * dblWidthPer), CInt(ctl.Location.Y * dblHeightPer))

                If UCase(ctl.GetType.ToString) = "SYSTEM.WINDOWS.FORMS.LISTBOX" Then
                    ctl.Height = CInt(ctl.Size.Height * dblHeightPer + (ctl.Font.Size * dblWidthPer))
                    ctl.Width = CInt(ctl.Size.Width * dblWidthPer)
                Else
                    ctl.Height = CInt(ctl.Size.Height * dblHeightPer)
                    ctl.Width = CInt(ctl.Size.Width * dblWidthPer)
                End If

                System.Windows.Forms.Application.DoEvents()
            Next

            ' Same scaling for PanelNew's children.
            For Each ctl In PanelNew.Controls
                If UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.PANEL" And UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.GROUPBOX" Then
                    intF = CShort(ctl.Font.Size * dblHeightPer)
                    ctl.Font = New Font(ctl.Font.FontFamily, CSng(intF), ctl.Font.Style)
                End If

                ctl.Location = New System.Drawing.Point(CInt(ctl.Location.X * dblWidthPer), CInt(ctl.Location.Y * dblHeightPer))

                If UCase(ctl.GetType.ToString) = "SYSTEM.WINDOWS.FORMS.LISTBOX" Then
                    ctl.Height = CInt(ctl.Size.Height * dblHeightPer + (ctl.Font.Size * dblWidthPer))
                    ctl.Width = CInt(ctl.Size.Width * dblWidthPer)
                Else
                    ctl.Height = CInt(ctl.Size.Height * dblHeightPer)
                    ctl.Width = CInt(ctl.Size.Width * dblWidthPer)
                End If

                System.Windows.Forms.Application.DoEvents()
            Next

            ' Visibility is not checked, so these children are scaled whether or not pnlWhichOne
            ' is currently shown.
            For Each ctl In pnlWhichOne.Controls
                If UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.PANEL" And UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.GROUPBOX" Then
                    intF = CShort(ctl.Font.Size * dblHeightPer)
                    ctl.Font = New Font(ctl.Font.FontFamily, CSng(intF), ctl.Font.Style)
                End If

                ctl.Location = New System.Drawing.Point(CInt(ctl.Location.X * dblWidthPer), CInt(ctl.Location.Y * dblHeightPer))

                If UCase(ctl.GetType.ToString) = "SYSTEM.WINDOWS.FORMS.LISTBOX" Then
                    ctl.Height = CInt(ctl.Size.Height * dblHeightPer + (ctl.Font.Size * dblWidthPer))
                    ctl.Width = CInt(ctl.Size.Width * dblWidthPer)
                Else
                    ctl.Height = CInt(ctl.Size.Height * dblHeightPer)
                    ctl.Width = CInt(ctl.Size.Width * dblWidthPer)
                End If

                System.Windows.Forms.Application.DoEvents()
            Next

        End If


    End Sub

#End Region

    ''' <summary>
    ''' Only hides the panel; its controls keep whatever sizes SetResolution gave them, for when it
    ''' is shown again.
    ''' </summary>
    Private Sub LinkLabel2_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        pnlWhichOne.Visible = False
    End Sub
End Class
