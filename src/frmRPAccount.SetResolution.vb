Partial Public Class frmRPAccount
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Scales the form's controls by a width ratio x and a height ratio y. X positions and widths
    ''' use x, while Y positions, heights and font sizes use y. Top-level controls are scaled first,
    ''' then the direct children of each listed tab control, group box and panel.
    ''' </summary>
    Private Sub SetResolution()

        ' x and y are local copies taken once at entry, so every control in this call is scaled by
        ' the same pair of ratios even if the ratio fields change while the DoEvents calls below
        ' let other handlers run.
        Dim x As Double
        Dim y As Double
        ' Only these two ratios drive the scaling. Nothing in this method reads the form's current
        ' size or the screen's size.
        x = p_dblWidthPer
        y = p_dblHeightPer

        ' A ratio of zero would collapse every control to zero size and give fonts a size of 0,
        ' which the Font constructor rejects. Zero is therefore treated as no scaling on that
        ' axis. Only zero is replaced here, and other values pass through unchanged.
        If x = 0 Then x = 1
        ' A negative ratio is not caught. On y it makes every scaled font size negative, and the
        ' Font constructor rejects that with an ArgumentException, just as it rejects 0.
        If y = 0 Then y = 1

        ' The tests below run in order, and a later match overwrites an earlier one, so the last
        ' true condition decides the value. y = 0.76 gives 0. y = 0.75 gives 0 and then 25 from
        ' its own equality test. y = 1.0 gives 25 and then 0. y = 1.3 ends at 50, y = 2.0 ends at
        ' 75 and y = 2.5 ends at 125. The equality tests match only a Double exactly equal to the
        ' literal, so a computed 0.7500001 takes the range result instead.
        Dim dblsize As Short = 25

        ' Every y under 0.817 starts at 0 here. Only the exact equality tests that follow, or the
        ' y > 0.808 test for values between 0.808 and 0.817, move it back to 25. For example, y =
        ' 0.6 stays 0, while y = 0.81 ends at 25.
        If y < 0.817 Then
            dblsize = 0
        End If

        ' For y exactly 0.567, the 0 set above becomes 25 and no later test changes it, because
        ' each later test needs y above 0.808 or equal to a larger literal. A computed 0.5670001
        ' matches none of them and stays 0.
        If y = 0.567 Then
            dblsize = 25
        End If

        If y = 0.617 Then
            dblsize = 25
        End If

        If y = 0.65 Then
            dblsize = 25
        End If

        If y = 0.675 Then
            dblsize = 25
        End If

        If y = 0.683 Then
            dblsize = 25
        End If

        If y = 0.7 Then
            dblsize = 25
        End If

        If y = 0.708 Then
            dblsize = 25
        End If

        If y = 0.717 Then
            dblsize = 25
        End If

        If y = 0.742 Then
            dblsize = 25
        End If

        ' Each test in this run, from 0.7 to 0.8, restores 25 only for its exact literal. y = 0.71
        ' lies between two of them and stays 0.
        If y = 0.75 Then
            dblsize = 25
        End If
        If y = 0.758 Then
            dblsize = 25
        End If

        If y = 0.767 Then
            dblsize = 25
        End If

        If y = 0.775 Then
            dblsize = 25
        End If

        If y = 0.792 Then
            dblsize = 25
        End If

        If y = 0.8 Then
            dblsize = 25
        End If

        ' This range test covers every y above 0.808, so all larger ratios start from 25 before
        ' the tests below. Between 0.808 and 0.817 it overrides the 0 set by the first test.
        If y > 0.808 Then
            dblsize = 25
        End If


        ' The exact values 0.858, 0.867, 0.917, 0.925, 0.992, 1.0, 1.008 and 1.017 drop back to 0.
        ' Any other y between 0.808 and 1.25, such as 0.9 or 1.1, stays at 25.
        If y = 0.858 Then
            dblsize = 0
        End If
        If y = 0.867 Then
            dblsize = 0
        End If
        If y = 0.917 Then
            dblsize = 0
        End If

        If y = 0.925 Then
            dblsize = 0
        End If


        If y = 0.992 Then
            dblsize = 0
        End If
        ' A ratio of exactly 1.0 on y lands here at 0, as do its neighbours 0.992 and 1.008. y is
        ' compared only after the zero check above, so an original 0 also ends here, as 1.0.
        If y = 1.0 Then
            dblsize = 0
        End If
        If y = 1.008 Then
            dblsize = 0
        End If
        If y = 1.017 Then
            dblsize = 0
        End If


        ' y = 1.075 already holds 25 from the range test above, so this assignment leaves it at
        ' 25.
        If y = 1.075 Then
            dblsize = 25
        End If

        ' From here the range tests run upward, and each higher bound overrides the one before, so
        ' y falls into bands. Above 1.25 up to 1.483 gives 50, above 1.483 up to 1.525 gives 25,
        ' and above 1.525 gives 50 until the next bound. y = 1.25 itself stays 25 because the test
        ' is strict.
        If y > 1.25 Then
            dblsize = 50
        End If

        If y > 1.483 Then
            dblsize = 25
        End If

        If y > 1.525 Then
            dblsize = 50
        End If

        ' Between 1.525 and 1.717 the result is 50, apart from the exact values 1.675, 1.683 and
        ' 1.717, which give 75. So y = 1.7 ends at 50, while 1.717 ends at 75.
        If y = 1.675 Then
            dblsize = 75
        End If
        If y = 1.683 Then
            dblsize = 75
        End If
        If y = 1.717 Then
            dblsize = 75
        End If
        ' The bands go on: above 1.717 up to 1.808 gives 75, up to 1.908 gives 100, up to 2.008
        ' gives 75 and up to 2.033 gives 50. So y = 1.85 ends at 100.
        If y > 1.717 Then
            dblsize = 75
        End If
        If y > 1.808 Then
            dblsize = 100
        End If
        If y > 1.908 Then
            dblsize = 75
        End If
        If y > 2.008 Then
            dblsize = 50
        End If

        If y > 2.033 Then
            dblsize = 75
        End If

        ' Above 2.033 up to 2.083 gives 75, up to 2.308 gives 100, up to 2.392 gives 75 and up to
        ' 2.45 gives 50. For example, y = 2.2 ends at 100.
        If y > 2.083 Then
            dblsize = 100
        End If

        If y > 2.308 Then
            dblsize = 75
        End If

        If y > 2.392 Then
            dblsize = 50
        End If

        If y > 2.45 Then
            dblsize = 100
        End If
        ' Only the narrow band above 2.45 up to 2.458 ends at 100. Anything larger ends at 125,
        ' the largest value this chain assigns, which fits easily in a Short.
        If y > 2.458 Then
            dblsize = 125
        End If

        ' Because newFontSIze is a Short, every scaled font ends up a whole number of points,
        ' whatever the original size.
        Dim newFontSIze As Short


        ' Every position, size and font is multiplied from its current value, so calling this
        ' twice on one form compounds the ratios: 1.25 applied twice gives 1.5625. At exactly 1 by
        ' 1 nothing is touched, so fractional font sizes are not rounded to whole points in that
        ' case.
        If x <> 1 Or y <> 1 Then

            ' Me.Controls lists only the form's direct children. Nested controls are reached only
            ' by the container loops further down, and only for the containers those loops name.
            Dim ctrl As Control
            ' Controls are visited in the order of the form's collection, which is their z-order.
            ' Each control's new position and size are computed from its own current values and
            ' the two ratios.
            For Each ctrl In Me.Controls
                ' The type is matched by its exact full name, so subclasses do not count. A
                ' TabPage, FlowLayoutPanel or TableLayoutPanel derives from Panel but still gets
                ' its font rescaled here, and a CheckedListBox does not get the extra list box
                ' height below. Panels and group boxes keep their font because child controls that
                ' never set their own font take it from their parent, and the children are scaled
                ' by their own loops.
                If UCase(ctrl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.PANEL" And UCase(ctrl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.GROUPBOX" Then
                    ' CShort rounds to whole points, and to even on .5. For example, 8.25pt at y =
                    ' 1.2 gives 9.9, which is stored as 10. A product below 0.5 rounds to 0, and
                    ' the Font constructor rejects a size of 0 with an exception. Only y scales
                    ' the font, so a wider screen with the same height keeps the point size apart
                    ' from rounding.
                    newFontSIze = CShort(ctrl.Font.Size * y)
                    ' The family and style carry over to the new font, and this constructor
                    ' measures its size in points. Children of this control that take their font
                    ' from it follow the new font at once, which is why the container loops below
                    ' skip such children. Once assigned, the control no longer follows later font
                    ' changes on its own parent.
                    ctrl.Font = New System.Drawing.Font(ctrl.Font.FontFamily, newFontSIze, ctrl.Font.Style)
                End If


                ' Location is relative to the parent, so a child keeps its proportional place
                ' inside a container that was itself scaled by the same ratios. CInt rounds half
                ' to even: X = 15 at x = 1.1 gives 16.5, which is stored as 16.
                ctrl.Location = New Point(CInt(ctrl.Location.X * x), CInt(ctrl.Location.Y * y))

                If UCase(ctrl.GetType.ToString) = "SYSTEM.WINDOWS.FORMS.LISTBOX" Then
                    ' Font.Size is read after the font was replaced above, so the extra height
                    ' uses the new size. For example, height 100 with y = 1.2, a new font of 10pt
                    ' and x = 1.25 gives 120 + 12.5 = 132.5. CInt rounds that half to even, giving
                    ' 132.
                    ctrl.Height = CInt(ctrl.Size.Height * y + ctrl.Font.Size * x)
                    ' After the height is set, a ListBox with IntegralHeight on may snap it to a
                    ' whole number of rows, so the stored height can differ slightly from the
                    ' computed one.
                    ctrl.Width = CInt(ctrl.Size.Width * x)

                Else
                    ' Width and height are scaled independently, so the aspect ratio changes when
                    ' x and y differ. A 200 by 20 control at x = 1.25 and y = 1.0 becomes 250 by
                    ' 20.
                    ctrl.Height = CInt(ctrl.Size.Height * y)
                    ' Height and Width are set in two separate steps. A control docked to its
                    ' parent has its size set by the parent's layout, so the values set here may
                    ' be replaced. Children anchored to a right or bottom edge move or stretch as
                    ' this control grows, before any container loop below scales them.
                    ctrl.Width = CInt(ctrl.Size.Width * x)
                End If
                ' DoEvents pumps the message queue after each control. The form repaints while it
                ' is being scaled, but clicks, timers and other handlers can also run while some
                ' controls are scaled and others are not yet.
                Application.DoEvents()
            Next

            ' Despite its name, ctrlContainer holds each direct child of a tab page in turn. All
            ' six tab loops below reuse it.
            Dim ctrlContainer As Control

            ' TabCtrl1 through TabCtrl6 each hold one page of one tab control in turn, and they
            ' serve only as loop variables.
            Dim TabCtrl1 As TabPage
            Dim TabCtrl2 As TabPage
            Dim TabCtrl3 As TabPage
            Dim TabCtrl4 As TabPage
            Dim TabCtrl5 As TabPage
            Dim TabCtrl6 As TabPage
            ' The GrpBox and Pnl variables do not hold the group boxes or panels themselves. Each
            ' one holds, in turn, a child of the container named in its own loop, such as a
            ' control inside GroupBox1.
            Dim GrpBox1 As Control
            Dim GrpBox2 As Control

            Dim GrpBox3 As Control
            Dim GrpBox4 As Control
            Dim Pnl1 As Control

            Dim Pnl10 As Control
            Dim Pnl11 As Control
            Dim Pnl12 As Control
            Dim Pnl13 As Control
            Dim Pnl14 As Control
            Dim Pnl2 As Control
            Dim Pnl3 As Control
            Dim Pnl6 As Control
            Dim Pnl7 As Control
            Dim Pnl8 As Control
            Dim Pnl9 As Control
            Dim Pnl99 As Control
            Dim PnlLetter1 As Control
            Dim PnlLetter2 As Control


            ' Only the direct children of each tab page are scaled here. The pages themselves are
            ' not moved or resized, because the tab control scaled in the first loop lays out its
            ' pages. Deeper controls are reached only when their own panel or group box has a loop
            ' below. Children of any other container keep their designed size and position, and
            ' their font changes only if they inherit it from a scaled ancestor.
            For Each TabCtrl1 In tbcMain.TabPages
                For Each ctrlContainer In TabCtrl1.Controls
                    ' The IsNot test compares font objects, not sizes. A child that never set its
                    ' own font returns its parent's Font object, so it is skipped and its text
                    ' keeps following the page's font, whatever scaling reached that. Only a child
                    ' that holds its own font object is rescaled, which keeps an inheriting child
                    ' from being scaled twice.
                    If UCase(ctrlContainer.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.PANEL" And UCase(ctrlContainer.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.GROUPBOX" And ctrlContainer.Font IsNot TabCtrl1.Font Then
                        newFontSIze = CShort(ctrlContainer.Font.Size * y)
                        ctrlContainer.Font = New System.Drawing.Font(ctrlContainer.Font.FontFamily, newFontSIze, ctrlContainer.Font.Style)
                    End If
                    ' The position is relative to the tab page, so a child at X = 40 moves to X =
                    ' 60 within that page when x = 1.5.
                    ctrlContainer.Location = New Point(CInt(ctrlContainer.Location.X * x), CInt(ctrlContainer.Location.Y * y))

                    ' This is the same list box rule as for top-level controls. The height grows
                    ' by the height ratio plus the new font size times x, and the width by x
                    ' alone.
                    If UCase(ctrlContainer.GetType.ToString) = "SYSTEM.WINDOWS.FORMS.LISTBOX" Then
                        ctrlContainer.Height = CInt(ctrlContainer.Size.Height * y + ctrlContainer.Font.Size * x)
                        ctrlContainer.Width = CInt(ctrlContainer.Size.Width * x)

                    Else
                        ctrlContainer.Height = CInt(ctrlContainer.Size.Height * y)
                        ctrlContainer.Width = CInt(ctrlContainer.Size.Width * x)
                    End If
                    ' SetResolution must not be reached again from a handler that runs during
                    ' these DoEvents calls. A nested call would scale every control again from its
                    ' already scaled values.
                    Application.DoEvents()
                Next
            Next


            ' This loop repeats the tbcMain steps for tbcControl1's pages. A tab control that sits
            ' on a page handled by another of these loops is moved and resized there, while the
            ' controls on its own pages are scaled only here.
            For Each TabCtrl2 In tbcControl1.TabPages
                For Each ctrlContainer In TabCtrl2.Controls
                    If UCase(ctrlContainer.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.PANEL" And UCase(ctrlContainer.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.GROUPBOX" And ctrlContainer.Font IsNot TabCtrl2.Font Then
                        newFontSIze = CShort(ctrlContainer.Font.Size * y)
                        ctrlContainer.Font = New System.Drawing.Font(ctrlContainer.Font.FontFamily, newFontSIze, ctrlContainer.Font.Style)
                    End If
                    ctrlContainer.Location = New Point(CInt(ctrlContainer.Location.X * x), CInt(ctrlContainer.Location.Y * y))

                    If UCase(ctrlContainer.GetType.ToString) = "SYSTEM.WINDOWS.FORMS.LISTBOX" Then
                        ctrlContainer.Height = CInt(ctrlContainer.Size.Height * y + ctrlContainer.Font.Size * x)
                        ctrlContainer.Width = CInt(ctrlContainer.Size.Width * x)

                    Else
                        ctrlContainer.Height = CInt(ctrlContainer.Size.Height * y)
                        ctrlContainer.Width = CInt(ctrlContainer.Size.Width * x)
                    End If
                    Application.DoEvents()
                Next
            Next

            ' A control has only one parent, so no child can belong to the pages of two of these
            ' tab controls. No control is therefore scaled twice by the tab loops in one call.
            For Each TabCtrl3 In tbcControl2.TabPages
                For Each ctrlContainer In TabCtrl3.Controls
                    If UCase(ctrlContainer.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.PANEL" And UCase(ctrlContainer.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.GROUPBOX" And ctrlContainer.Font IsNot TabCtrl3.Font Then
                        newFontSIze = CShort(ctrlContainer.Font.Size * y)
                        ctrlContainer.Font = New System.Drawing.Font(ctrlContainer.Font.FontFamily, newFontSIze, ctrlContainer.Font.Style)
                    End If
                    ctrlContainer.Location = New Point(CInt(ctrlContainer.Location.X * x), CInt(ctrlContainer.Location.Y * y))

                    If UCase(ctrlContainer.GetType.ToString) = "SYSTEM.WINDOWS.FORMS.LISTBOX" Then
                        ctrlContainer.Height = CInt(ctrlContainer.Size.Height * y + ctrlContainer.Font.Size * x)
                        ctrlContainer.Width = CInt(ctrlContainer.Size.Width * x)

                    Else
                        ctrlContainer.Height = CInt(ctrlContainer.Size.Height * y)
                        ctrlContainer.Width = CInt(ctrlContainer.Size.Width * x)
                    End If
                    Application.DoEvents()
                Next
            Next


            ' The font test here compares with TabCtrl4.Font, the page of the current iteration,
            ' so whether a child inherits is judged against its own page and not against the tab
            ' control.
            For Each TabCtrl4 In tbcControl3.TabPages
                For Each ctrlContainer In TabCtrl4.Controls
                    If UCase(ctrlContainer.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.PANEL" And UCase(ctrlContainer.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.GROUPBOX" And ctrlContainer.Font IsNot TabCtrl4.Font Then
                        newFontSIze = CShort(ctrlContainer.Font.Size * y)
                        ctrlContainer.Font = New System.Drawing.Font(ctrlContainer.Font.FontFamily, newFontSIze, ctrlContainer.Font.Style)
                    End If
                    ctrlContainer.Location = New Point(CInt(ctrlContainer.Location.X * x), CInt(ctrlContainer.Location.Y * y))

                    If UCase(ctrlContainer.GetType.ToString) = "SYSTEM.WINDOWS.FORMS.LISTBOX" Then
                        ctrlContainer.Height = CInt(ctrlContainer.Size.Height * y + ctrlContainer.Font.Size * x)
                        ctrlContainer.Width = CInt(ctrlContainer.Size.Width * x)

                    Else
                        ctrlContainer.Height = CInt(ctrlContainer.Size.Height * y)
                        ctrlContainer.Width = CInt(ctrlContainer.Size.Width * x)
                    End If
                    Application.DoEvents()
                Next
            Next

            ' A tab control with no pages, or a page with no controls, just skips the inner body,
            ' so these loops do nothing for empty containers.
            For Each TabCtrl5 In tbcControl4.TabPages
                For Each ctrlContainer In TabCtrl5.Controls
                    If UCase(ctrlContainer.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.PANEL" And UCase(ctrlContainer.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.GROUPBOX" And ctrlContainer.Font IsNot TabCtrl5.Font Then
                        newFontSIze = CShort(ctrlContainer.Font.Size * y)
                        ctrlContainer.Font = New System.Drawing.Font(ctrlContainer.Font.FontFamily, newFontSIze, ctrlContainer.Font.Style)
                    End If
                    ctrlContainer.Location = New Point(CInt(ctrlContainer.Location.X * x), CInt(ctrlContainer.Location.Y * y))

                    If UCase(ctrlContainer.GetType.ToString) = "SYSTEM.WINDOWS.FORMS.LISTBOX" Then
                        ctrlContainer.Height = CInt(ctrlContainer.Size.Height * y + ctrlContainer.Font.Size * x)
                        ctrlContainer.Width = CInt(ctrlContainer.Size.Width * x)

                    Else
                        ctrlContainer.Height = CInt(ctrlContainer.Size.Height * y)
                        ctrlContainer.Width = CInt(ctrlContainer.Size.Width * x)
                    End If
                    Application.DoEvents()
                Next
            Next

            ' Each tab loop and container loop is written out in full, with the same scaling steps
            ' as the top-level loop. A change to the font, list box or rounding rules therefore
            ' has to be made in every copy to keep all controls consistent.
            For Each TabCtrl6 In TabControl5.TabPages
                For Each ctrlContainer In TabCtrl6.Controls
                    If UCase(ctrlContainer.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.PANEL" And UCase(ctrlContainer.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.GROUPBOX" And ctrlContainer.Font IsNot TabCtrl6.Font Then
                        newFontSIze = CShort(ctrlContainer.Font.Size * y)
                        ctrlContainer.Font = New System.Drawing.Font(ctrlContainer.Font.FontFamily, newFontSIze, ctrlContainer.Font.Style)
                    End If
                    ctrlContainer.Location = New Point(CInt(ctrlContainer.Location.X * x), CInt(ctrlContainer.Location.Y * y))

                    If UCase(ctrlContainer.GetType.ToString) = "SYSTEM.WINDOWS.FORMS.LISTBOX" Then
                        ctrlContainer.Height = CInt(ctrlContainer.Size.Height * y + ctrlContainer.Font.Size * x)
                        ctrlContainer.Width = CInt(ctrlContainer.Size.Width * x)

                    Else
                        ctrlContainer.Height = CInt(ctrlContainer.Size.Height * y)
                        ctrlContainer.Width = CInt(ctrlContainer.Size.Width * x)
                    End If
                    Application.DoEvents()
                Next
            Next

            ' Each named group box and panel has its direct children scaled once here. A container
            ' listed twice would have its children scaled twice. A container in none of these
            ' lists leaves its children at their designed size and position.
            For Each GrpBox1 In GroupBox1.Controls
                ' No control whose exact type is Panel or GroupBox is ever given a new font by
                ' this method. A child that inherits through one therefore shows whatever font
                ' that container itself inherits from further up.
                If UCase(GrpBox1.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.PANEL" And UCase(GrpBox1.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.GROUPBOX" And GrpBox1.Font IsNot GroupBox1.Font Then
                    newFontSIze = CShort(GrpBox1.Font.Size * y)
                    ' The new Font is built from the child's current family and style, so a bold
                    ' or italic label stays bold or italic at its new size.
                    GrpBox1.Font = New System.Drawing.Font(GrpBox1.Font.FontFamily, newFontSIze, GrpBox1.Font.Style)
                End If
                ' A child at Y = 20 inside the group box moves to Y = 30 when y = 1.5. Its place
                ' stays proportional because the group box itself was scaled by the loop that
                ' covers its own parent.
                GrpBox1.Location = New Point(CInt(GrpBox1.Location.X * x), CInt(GrpBox1.Location.Y * y))

                ' A ListBox that inherits its font skips the font step above, so Font.Size here
                ' reads the inherited size. The extra height then comes from the parent's font,
                ' scaled or not.
                If UCase(GrpBox1.GetType.ToString) = "SYSTEM.WINDOWS.FORMS.LISTBOX" Then
                    GrpBox1.Height = CInt(GrpBox1.Size.Height * y + GrpBox1.Font.Size * x)
                    GrpBox1.Width = CInt(GrpBox1.Size.Width * x)

                Else
                    GrpBox1.Height = CInt(GrpBox1.Size.Height * y)
                    GrpBox1.Width = CInt(GrpBox1.Size.Width * x)
                End If
                Application.DoEvents()
            Next

            ' GroupBox2, GroupBox3 and GroupBox4 get the same steps over their own direct
            ' children, each judged against its own container's Font object.
            For Each GrpBox2 In GroupBox2.Controls
                If UCase(GrpBox2.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.PANEL" And UCase(GrpBox2.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.GROUPBOX" And GrpBox2.Font IsNot GroupBox2.Font Then
                    newFontSIze = CShort(GrpBox2.Font.Size * y)
                    GrpBox2.Font = New System.Drawing.Font(GrpBox2.Font.FontFamily, newFontSIze, GrpBox2.Font.Style)
                End If
                GrpBox2.Location = New Point(CInt(GrpBox2.Location.X * x), CInt(GrpBox2.Location.Y * y))

                If UCase(GrpBox2.GetType.ToString) = "SYSTEM.WINDOWS.FORMS.LISTBOX" Then
                    GrpBox2.Height = CInt(GrpBox2.Size.Height * y + GrpBox2.Font.Size * x)
                    GrpBox2.Width = CInt(GrpBox2.Size.Width * x)

                Else
                    GrpBox2.Height = CInt(GrpBox2.Size.Height * y)
                    GrpBox2.Width = CInt(GrpBox2.Size.Width * x)
                End If
                Application.DoEvents()
            Next

            For Each GrpBox3 In GroupBox3.Controls
                If UCase(GrpBox3.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.PANEL" And UCase(GrpBox3.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.GROUPBOX" And GrpBox3.Font IsNot GroupBox3.Font Then
                    newFontSIze = CShort(GrpBox3.Font.Size * y)
                    GrpBox3.Font = New System.Drawing.Font(GrpBox3.Font.FontFamily, newFontSIze, GrpBox3.Font.Style)
                End If
                GrpBox3.Location = New Point(CInt(GrpBox3.Location.X * x), CInt(GrpBox3.Location.Y * y))

                If UCase(GrpBox3.GetType.ToString) = "SYSTEM.WINDOWS.FORMS.LISTBOX" Then
                    GrpBox3.Height = CInt(GrpBox3.Size.Height * y + GrpBox3.Font.Size * x)
                    GrpBox3.Width = CInt(GrpBox3.Size.Width * x)

                Else
                    GrpBox3.Height = CInt(GrpBox3.Size.Height * y)
                    GrpBox3.Width = CInt(GrpBox3.Size.Width * x)
                End If
                Application.DoEvents()
            Next

            For Each GrpBox4 In GroupBox4.Controls
                If UCase(GrpBox4.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.PANEL" And UCase(GrpBox4.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.GROUPBOX" And GrpBox4.Font IsNot GroupBox4.Font Then
                    newFontSIze = CShort(GrpBox4.Font.Size * y)
                    GrpBox4.Font = New System.Drawing.Font(GrpBox4.Font.FontFamily, newFontSIze, GrpBox4.Font.Style)
                End If
                GrpBox4.Location = New Point(CInt(GrpBox4.Location.X * x), CInt(GrpBox4.Location.Y * y))

                If UCase(GrpBox4.GetType.ToString) = "SYSTEM.WINDOWS.FORMS.LISTBOX" Then
                    GrpBox4.Height = CInt(GrpBox4.Size.Height * y + GrpBox4.Font.Size * x)
                    GrpBox4.Width = CInt(GrpBox4.Size.Width * x)

                Else
                    GrpBox4.Height = CInt(GrpBox4.Size.Height * y)
                    GrpBox4.Width = CInt(GrpBox4.Size.Width * x)
                End If
                Application.DoEvents()
            Next

            ' A panel nested inside Panel1 is moved and resized here but keeps its font. Its own
            ' children are reached only if that panel has a loop of its own below.
            For Each Pnl1 In Panel1.Controls
                If UCase(Pnl1.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.PANEL" And UCase(Pnl1.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.GROUPBOX" And Pnl1.Font IsNot Panel1.Font Then
                    newFontSIze = CShort(Pnl1.Font.Size * y)
                    Pnl1.Font = New System.Drawing.Font(Pnl1.Font.FontFamily, newFontSIze, Pnl1.Font.Style)
                End If
                ' CInt throws an OverflowException for a product outside the Int32 range. Any
                ' other product is rounded, to even on .5.
                Pnl1.Location = New Point(CInt(Pnl1.Location.X * x), CInt(Pnl1.Location.Y * y))

                If UCase(Pnl1.GetType.ToString) = "SYSTEM.WINDOWS.FORMS.LISTBOX" Then
                    Pnl1.Height = CInt(Pnl1.Size.Height * y + Pnl1.Font.Size * x)
                    Pnl1.Width = CInt(Pnl1.Size.Width * x)

                Else
                    Pnl1.Height = CInt(Pnl1.Size.Height * y)
                    Pnl1.Width = CInt(Pnl1.Size.Width * x)
                End If
                Application.DoEvents()
            Next

            For Each Pnl10 In Panel10.Controls
                If UCase(Pnl10.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.PANEL" And UCase(Pnl10.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.GROUPBOX" And Pnl10.Font IsNot Panel10.Font Then
                    newFontSIze = CShort(Pnl10.Font.Size * y)
                    Pnl10.Font = New System.Drawing.Font(Pnl10.Font.FontFamily, newFontSIze, Pnl10.Font.Style)
                End If
                Pnl10.Location = New Point(CInt(Pnl10.Location.X * x), CInt(Pnl10.Location.Y * y))

                If UCase(Pnl10.GetType.ToString) = "SYSTEM.WINDOWS.FORMS.LISTBOX" Then
                    Pnl10.Height = CInt(Pnl10.Size.Height * y + Pnl10.Font.Size * x)
                    Pnl10.Width = CInt(Pnl10.Size.Width * x)

                Else
                    Pnl10.Height = CInt(Pnl10.Size.Height * y)
                    Pnl10.Width = CInt(Pnl10.Size.Width * x)
                End If
                Application.DoEvents()
            Next

            For Each Pnl11 In Panel11.Controls
                If UCase(Pnl11.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.PANEL" And UCase(Pnl11.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.GROUPBOX" And Pnl11.Font IsNot Panel11.Font Then
                    newFontSIze = CShort(Pnl11.Font.Size * y)
                    Pnl11.Font = New System.Drawing.Font(Pnl11.Font.FontFamily, newFontSIze, Pnl11.Font.Style)
                End If
                Pnl11.Location = New Point(CInt(Pnl11.Location.X * x), CInt(Pnl11.Location.Y * y))

                If UCase(Pnl11.GetType.ToString) = "SYSTEM.WINDOWS.FORMS.LISTBOX" Then
                    Pnl11.Height = CInt(Pnl11.Size.Height * y + Pnl11.Font.Size * x)
                    Pnl11.Width = CInt(Pnl11.Size.Width * x)

                Else
                    Pnl11.Height = CInt(Pnl11.Size.Height * y)
                    Pnl11.Width = CInt(Pnl11.Size.Width * x)
                End If
                Application.DoEvents()
            Next

            For Each Pnl12 In Panel12.Controls
                If UCase(Pnl12.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.PANEL" And UCase(Pnl12.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.GROUPBOX" And Pnl12.Font IsNot Panel12.Font Then
                    newFontSIze = CShort(Pnl12.Font.Size * y)
                    Pnl12.Font = New System.Drawing.Font(Pnl12.Font.FontFamily, newFontSIze, Pnl12.Font.Style)
                End If
                Pnl12.Location = New Point(CInt(Pnl12.Location.X * x), CInt(Pnl12.Location.Y * y))

                If UCase(Pnl12.GetType.ToString) = "SYSTEM.WINDOWS.FORMS.LISTBOX" Then
                    Pnl12.Height = CInt(Pnl12.Size.Height * y + Pnl12.Font.Size * x)
                    Pnl12.Width = CInt(Pnl12.Size.Width * x)

                Else
                    Pnl12.Height = CInt(Pnl12.Size.Height * y)
                    Pnl12.Width = CInt(Pnl12.Size.Width * x)
                End If
                Application.DoEvents()
            Next

            For Each Pnl13 In Panel13.Controls
                If UCase(Pnl13.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.PANEL" And UCase(Pnl13.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.GROUPBOX" And Pnl13.Font IsNot Panel13.Font Then
                    newFontSIze = CShort(Pnl13.Font.Size * y)
                    Pnl13.Font = New System.Drawing.Font(Pnl13.Font.FontFamily, newFontSIze, Pnl13.Font.Style)
                End If
                Pnl13.Location = New Point(CInt(Pnl13.Location.X * x), CInt(Pnl13.Location.Y * y))

                If UCase(Pnl13.GetType.ToString) = "SYSTEM.WINDOWS.FORMS.LISTBOX" Then
                    Pnl13.Height = CInt(Pnl13.Size.Height * y + Pnl13.Font.Size * x)
                    Pnl13.Width = CInt(Pnl13.Size.Width * x)

                Else
                    Pnl13.Height = CInt(Pnl13.Size.Height * y)
                    Pnl13.Width = CInt(Pnl13.Size.Width * x)
                End If
                Application.DoEvents()
            Next

            For Each Pnl14 In Panel14.Controls
                If UCase(Pnl14.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.PANEL" And UCase(Pnl14.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.GROUPBOX" And Pnl14.Font IsNot Panel14.Font Then
                    newFontSIze = CShort(Pnl14.Font.Size * y)
                    Pnl14.Font = New System.Drawing.Font(Pnl14.Font.FontFamily, newFontSIze, Pnl14.Font.Style)
                End If
                Pnl14.Location = New Point(CInt(Pnl14.Location.X * x), CInt(Pnl14.Location.Y * y))

                If UCase(Pnl14.GetType.ToString) = "SYSTEM.WINDOWS.FORMS.LISTBOX" Then
                    Pnl14.Height = CInt(Pnl14.Size.Height * y + Pnl14.Font.Size * x)
                    Pnl14.Width = CInt(Pnl14.Size.Width * x)

                Else
                    Pnl14.Height = CInt(Pnl14.Size.Height * y)
                    Pnl14.Width = CInt(Pnl14.Size.Width * x)
                End If
                Application.DoEvents()
            Next

            ' Unlike the loops around it, this one has no inherited-font test. A child that takes
            ' its font from Panel2 is given its own font at the inherited size times y, and from
            ' then on it no longer follows Panel2's font.
            For Each Pnl2 In Panel2.Controls
                If UCase(Pnl2.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.PANEL" And UCase(Pnl2.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.GROUPBOX" Then
                    newFontSIze = CShort(Pnl2.Font.Size * y)
                    Pnl2.Font = New System.Drawing.Font(Pnl2.Font.FontFamily, newFontSIze, Pnl2.Font.Style)
                End If
                Pnl2.Location = New Point(CInt(Pnl2.Location.X * x), CInt(Pnl2.Location.Y * y))

                If UCase(Pnl2.GetType.ToString) = "SYSTEM.WINDOWS.FORMS.LISTBOX" Then
                    Pnl2.Height = CInt(Pnl2.Size.Height * y + Pnl2.Font.Size * x)
                    Pnl2.Width = CInt(Pnl2.Size.Width * x)

                Else
                    Pnl2.Height = CInt(Pnl2.Size.Height * y)
                    Pnl2.Width = CInt(Pnl2.Size.Width * x)
                End If
                Application.DoEvents()
            Next

            For Each Pnl3 In Panel3.Controls
                If UCase(Pnl3.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.PANEL" And UCase(Pnl3.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.GROUPBOX" And Pnl3.Font IsNot Panel3.Font Then
                    newFontSIze = CShort(Pnl3.Font.Size * y)
                    Pnl3.Font = New System.Drawing.Font(Pnl3.Font.FontFamily, newFontSIze, Pnl3.Font.Style)
                End If
                Pnl3.Location = New Point(CInt(Pnl3.Location.X * x), CInt(Pnl3.Location.Y * y))

                If UCase(Pnl3.GetType.ToString) = "SYSTEM.WINDOWS.FORMS.LISTBOX" Then
                    Pnl3.Height = CInt(Pnl3.Size.Height * y + Pnl3.Font.Size * x)
                    Pnl3.Width = CInt(Pnl3.Size.Width * x)

                Else
                    Pnl3.Height = CInt(Pnl3.Size.Height * y)
                    Pnl3.Width = CInt(Pnl3.Size.Width * x)
                End If
                Application.DoEvents()
            Next

            For Each Pnl6 In Panel6.Controls
                If UCase(Pnl6.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.PANEL" And UCase(Pnl6.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.GROUPBOX" And Pnl6.Font IsNot Panel6.Font Then
                    newFontSIze = CShort(Pnl6.Font.Size * y)
                    Pnl6.Font = New System.Drawing.Font(Pnl6.Font.FontFamily, newFontSIze, Pnl6.Font.Style)
                End If
                Pnl6.Location = New Point(CInt(Pnl6.Location.X * x), CInt(Pnl6.Location.Y * y))

                If UCase(Pnl6.GetType.ToString) = "SYSTEM.WINDOWS.FORMS.LISTBOX" Then
                    Pnl6.Height = CInt(Pnl6.Size.Height * y + Pnl6.Font.Size * x)
                    Pnl6.Width = CInt(Pnl6.Size.Width * x)

                Else
                    Pnl6.Height = CInt(Pnl6.Size.Height * y)
                    Pnl6.Width = CInt(Pnl6.Size.Width * x)
                End If
                Application.DoEvents()
            Next

            For Each Pnl7 In Panel7.Controls
                If UCase(Pnl7.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.PANEL" And UCase(Pnl7.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.GROUPBOX" And Pnl7.Font IsNot Panel7.Font Then
                    newFontSIze = CShort(Pnl7.Font.Size * y)
                    Pnl7.Font = New System.Drawing.Font(Pnl7.Font.FontFamily, newFontSIze, Pnl7.Font.Style)
                End If
                Pnl7.Location = New Point(CInt(Pnl7.Location.X * x), CInt(Pnl7.Location.Y * y))

                If UCase(Pnl7.GetType.ToString) = "SYSTEM.WINDOWS.FORMS.LISTBOX" Then
                    Pnl7.Height = CInt(Pnl7.Size.Height * y + Pnl7.Font.Size * x)
                    Pnl7.Width = CInt(Pnl7.Size.Width * x)

                Else
                    Pnl7.Height = CInt(Pnl7.Size.Height * y)
                    Pnl7.Width = CInt(Pnl7.Size.Width * x)
                End If
                Application.DoEvents()
            Next

            ' Panel8 also has no inherited-font test, with the same effect as for Panel2: every
            ' child that is not an exact Panel or GroupBox, inheriting or not, gets a font of its
            ' current size times y.
            For Each Pnl8 In Panel8.Controls
                If UCase(Pnl8.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.PANEL" And UCase(Pnl8.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.GROUPBOX" Then
                    newFontSIze = CShort(Pnl8.Font.Size * y)
                    Pnl8.Font = New System.Drawing.Font(Pnl8.Font.FontFamily, newFontSIze, Pnl8.Font.Style)
                End If
                Pnl8.Location = New Point(CInt(Pnl8.Location.X * x), CInt(Pnl8.Location.Y * y))

                If UCase(Pnl8.GetType.ToString) = "SYSTEM.WINDOWS.FORMS.LISTBOX" Then
                    Pnl8.Height = CInt(Pnl8.Size.Height * y + Pnl8.Font.Size * x)
                    Pnl8.Width = CInt(Pnl8.Size.Width * x)

                Else
                    Pnl8.Height = CInt(Pnl8.Size.Height * y)
                    Pnl8.Width = CInt(Pnl8.Size.Width * x)
                End If
                Application.DoEvents()
            Next

            For Each Pnl9 In Panel9.Controls
                If UCase(Pnl9.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.PANEL" And UCase(Pnl9.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.GROUPBOX" And Pnl9.Font IsNot Panel9.Font Then
                    newFontSIze = CShort(Pnl9.Font.Size * y)
                    Pnl9.Font = New System.Drawing.Font(Pnl9.Font.FontFamily, newFontSIze, Pnl9.Font.Style)
                End If
                Pnl9.Location = New Point(CInt(Pnl9.Location.X * x), CInt(Pnl9.Location.Y * y))

                If UCase(Pnl9.GetType.ToString) = "SYSTEM.WINDOWS.FORMS.LISTBOX" Then
                    Pnl9.Height = CInt(Pnl9.Size.Height * y + Pnl9.Font.Size * x)
                    Pnl9.Width = CInt(Pnl9.Size.Width * x)

                Else
                    Pnl9.Height = CInt(Pnl9.Size.Height * y)
                    Pnl9.Width = CInt(Pnl9.Size.Width * x)
                End If
                Application.DoEvents()
            Next

            ' Panel99's children keep their parent-relative places in proportion only if Panel99
            ' itself was scaled by the loop that covers its own parent. Otherwise they spread or
            ' shrink inside an unscaled panel.
            For Each Pnl99 In Panel99.Controls
                If UCase(Pnl99.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.PANEL" And UCase(Pnl99.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.GROUPBOX" And Pnl99.Font IsNot Panel99.Font Then
                    newFontSIze = CShort(Pnl99.Font.Size * y)
                    Pnl99.Font = New System.Drawing.Font(Pnl99.Font.FontFamily, newFontSIze, Pnl99.Font.Style)
                End If
                Pnl99.Location = New Point(CInt(Pnl99.Location.X * x), CInt(Pnl99.Location.Y * y))

                If UCase(Pnl99.GetType.ToString) = "SYSTEM.WINDOWS.FORMS.LISTBOX" Then
                    Pnl99.Height = CInt(Pnl99.Size.Height * y + Pnl99.Font.Size * x)
                    Pnl99.Width = CInt(Pnl99.Size.Width * x)

                Else
                    Pnl99.Height = CInt(Pnl99.Size.Height * y)
                    Pnl99.Width = CInt(Pnl99.Size.Width * x)
                End If
                Application.DoEvents()
            Next

            ' PanelLetter1 and PanelLetter2 close the list. Like every loop here, they reach only
            ' direct children, so a control two containers deep below them is not touched unless
            ' its own container has a loop.
            For Each PnlLetter1 In PanelLetter1.Controls
                If UCase(PnlLetter1.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.PANEL" And UCase(PnlLetter1.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.GROUPBOX" And PnlLetter1.Font IsNot PanelLetter1.Font Then
                    newFontSIze = CShort(PnlLetter1.Font.Size * y)
                    PnlLetter1.Font = New System.Drawing.Font(PnlLetter1.Font.FontFamily, newFontSIze, PnlLetter1.Font.Style)
                End If
                PnlLetter1.Location = New Point(CInt(PnlLetter1.Location.X * x), CInt(PnlLetter1.Location.Y * y))

                If UCase(PnlLetter1.GetType.ToString) = "SYSTEM.WINDOWS.FORMS.LISTBOX" Then
                    PnlLetter1.Height = CInt(PnlLetter1.Size.Height * y + PnlLetter1.Font.Size * x)
                    PnlLetter1.Width = CInt(PnlLetter1.Size.Width * x)

                Else
                    PnlLetter1.Height = CInt(PnlLetter1.Size.Height * y)
                    PnlLetter1.Width = CInt(PnlLetter1.Size.Width * x)
                End If
                Application.DoEvents()
            Next

            For Each PnlLetter2 In PanelLetter2.Controls
                If UCase(PnlLetter2.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.PANEL" And UCase(PnlLetter2.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.GROUPBOX" And PnlLetter2.Font IsNot PanelLetter2.Font Then
                    newFontSIze = CShort(PnlLetter2.Font.Size * y)
                    PnlLetter2.Font = New System.Drawing.Font(PnlLetter2.Font.FontFamily, newFontSIze, PnlLetter2.Font.Style)
                End If
                PnlLetter2.Location = New Point(CInt(PnlLetter2.Location.X * x), CInt(PnlLetter2.Location.Y * y))

                If UCase(PnlLetter2.GetType.ToString) = "SYSTEM.WINDOWS.FORMS.LISTBOX" Then
                    PnlLetter2.Height = CInt(PnlLetter2.Size.Height * y + PnlLetter2.Font.Size * x)
                    PnlLetter2.Width = CInt(PnlLetter2.Size.Width * x)

                Else
                    PnlLetter2.Height = CInt(PnlLetter2.Size.Height * y)
                    PnlLetter2.Width = CInt(PnlLetter2.Size.Width * x)
                End If
                ' This final DoEvents lets pending paints of PanelLetter2's children run before
                ' SetResolution returns to its caller.
                Application.DoEvents()
            Next
        End If

    End Sub
End Class
