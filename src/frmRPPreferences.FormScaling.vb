Option Strict Off
Option Explicit On 

Imports Microsoft.Win32
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data.SqlClient

Partial Public Class frmRPPreferences
	Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Scales this form's layout by the stored ratios. p_dblWidthPer scales horizontal positions
    ''' and widths. p_dblHeightPer scales vertical positions, heights and font sizes. Each call
    ''' multiplies the current location, size and font of every control it reaches, so a second call
    ''' applies the ratios again on top of the first result. It does not reset to design values.
    ''' Only these controls are touched: the form's direct children, the controls on the pages of
    ''' TabControl1 and TabControl2, and the direct children of the panels listed below. Controls
    ''' nested deeper, such as a control inside a group box that sits in a panel, keep their design
    ''' size and position.
    ''' </summary>
    Private Sub SetResolution()

        ' A stored ratio of 0 is treated as no scaling and becomes 1 below. Only zero is replaced;
        ' a negative ratio goes straight into the multiplications.
        Dim iWid As Double = p_dblWidthPer
        ' Both stored ratios are read once into locals, so replacing a zero below changes only
        ' these copies. p_dblWidthPer and p_dblHeightPer keep what they held, and a later call
        ' reads the zero again. The form's own size, location and font are never assigned in this
        ' method; only controls inside it move.
        Dim iHi As Double = p_dblHeightPer
        ' j holds the scaled font size as a Short, so every scaled font ends up a whole number of
        ' points. Under Option Strict Off the Double product is converted with round-half-to-even.
        ' For example, 8.25 * 1.2 = 9.9 gives 10, 9 * 0.75 = 6.75 gives 7, and 12 * 0.875 = 10.5
        ' gives 10.
        Dim j As Short
        ' If both stored ratios are 0, both become 1 and the early exit further down leaves the
        ' form unchanged.
        If iWid = 0 Then iWid = 1
        ' With a stored width ratio of 1.25 and a stored height ratio of 0, iHi becomes 1. Left
        ' edges and widths grow by a quarter, while tops and heights keep their current values.
        If iHi = 0 Then iHi = 1

        ' s starts at 25 and is then rewritten by a chain of independent If tests. Nothing stops
        ' the chain early, so the surviving value comes from the last test that is true.
        ' Reordering these lines changes the result.
        Dim s As Short = 25
        ' A ratio below 0.817 drops to 0 here and keeps it unless a later exact match, or the test
        ' above 0.808, lifts it again. So 0.5 and 0.72 both end at 0, and so does any negative
        ' ratio.
        If iHi < 0.817 Then s = 0
        ' These exact tests compare Doubles for equality, so only a ratio identical to the literal
        ' matches. A value such as 0.5670001 fails every one of them and keeps the 0 set just
        ' above.
        If iHi = 0.567 Then s = 25
        If iHi = 0.617 Then s = 25
        If iHi = 0.65 Then s = 25
        If iHi = 0.675 Then s = 25
        If iHi = 0.683 Then s = 25
        ' Exactly 0.7 ends at 25, but 0.69 and 0.71 end at 0. Below 0.808, only the listed exact
        ' values bring 25 back.
        If iHi = 0.7 Then s = 25
        If iHi = 0.708 Then s = 25
        If iHi = 0.717 Then s = 25
        If iHi = 0.742 Then s = 25
        If iHi = 0.75 Then s = 25
        If iHi = 0.758 Then s = 25
        If iHi = 0.767 Then s = 25
        If iHi = 0.775 Then s = 25
        If iHi = 0.792 Then s = 25
        If iHi = 0.8 Then s = 25
        ' A ratio above 0.808 and below 0.817 passes both this test and the first one, and this
        ' one runs later, so 0.81 ends at 25. Exactly 0.808 passes neither this test nor any exact
        ' match, so it ends at 0. From 0.817 up the first test fails and the starting 25 stands,
        ' so 0.9 gives 25.
        If iHi > 0.808 Then s = 25

        ' These exact matches take a ratio that would otherwise hold 25 down to 0. For example,
        ' 0.917 gives 0, while 0.92 keeps 25.
        If iHi = 0.858 Then s = 0
        If iHi = 0.867 Then s = 0
        If iHi = 0.917 Then s = 0
        If iHi = 0.925 Then s = 0
        If iHi = 0.992 Then s = 0
        ' A stored height ratio of 0 reaches this chain as 1, so it also ends at 0 here.
        If iHi = 1 Then s = 0
        If iHi = 1.008 Then s = 0
        If iHi = 1.017 Then s = 0
        ' 1.075 is above 0.808 and already holds 25 before this line, so its result is 25 either
        ' way.
        If iHi = 1.075 Then s = 25

        ' The test is strict: exactly 1.25 stays at 25, while 1.3 gives 50.
        If iHi > 1.25 Then s = 50
        ' Between 1.483 and 1.525 the value falls back to 25. So 1.45 gives 50, and 1.5 gives 25.
        If iHi > 1.483 Then s = 25
        ' Exactly 1.525 keeps the 25 from the line above, while 1.53 gives 50.
        If iHi > 1.525 Then s = 50
        ' Exactly 1.675, 1.683 or 1.717 gives 75, as does anything above 1.717. Other ratios above
        ' 1.525 and up to 1.717 stay at 50, for example 1.7.
        If iHi = 1.675 Then s = 75
        If iHi = 1.683 Then s = 75
        If iHi = 1.717 Then s = 75
        ' Only ratios above 1.717 and up to 1.808 keep 75 from this test, for example 1.75 and
        ' exactly 1.808. The tests that follow rewrite anything higher.
        If iHi > 1.717 Then s = 75

        ' Above 1.808 the value changes each time a threshold is passed. 1.85 gives 100, 2.0 gives
        ' 75, 2.02 gives 50, 2.05 gives 75, 2.2 gives 100, 2.35 gives 75, 2.42 gives 50, 2.455
        ' gives 100, and anything above 2.458 gives 125.
        If iHi > 1.808 Then s = 100
        ' Every threshold in this block is a strict comparison, so a ratio sitting exactly on one
        ' takes the value of the band below it. Exactly 1.908 gives 100, and exactly 2.008 gives
        ' 75.
        If iHi > 1.908 Then s = 75
        If iHi > 2.008 Then s = 50
        If iHi > 2.033 Then s = 75
        If iHi > 2.083 Then s = 100
        ' Exactly 2.308 stays at 100, and exactly 2.392 gives 75.
        If iHi > 2.308 Then s = 75
        If iHi > 2.392 Then s = 50
        If iHi > 2.45 Then s = 100
        ' After this line, s is one of 0, 25, 50, 75, 100 or 125, the only values any test
        ' assigns. Exactly 2.458 is not above this threshold and stays at 100.
        If iHi > 2.458 Then s = 125

        ' If both ratios are exactly 1, including both stored as 0, every control stays as
        ' designed. If only one ratio is 1, the loops still run and every font is still rebuilt
        ' and rounded to whole points, even when iHi is 1. For example, a size of 8.25 with iHi of
        ' 1 becomes 8.
        If iWid = 1 And iHi = 1 Then Exit Sub

        ' The first pass covers the form's own children. Any of the tab controls or panels below
        ' that sit directly on the form get their own bounds scaled here, and their contents are
        ' scaled in the later loops.
        For Each ctl As Control In Me.Controls
            ' Type names are compared as full names, so only exactly Panel, GroupBox and TabControl
            ' skip the font change. A type derived from Panel, such as FlowLayoutPanel or
            ' TableLayoutPanel, has its font scaled. Containers are skipped because a
            ' control with no font of its own takes its parent's font. A rebuilt container font
            ' would reach its children before their own pass scales them again.
            If UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.PANEL" And UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.GROUPBOX" And UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.TABCONTROL" Then
                ' The three-argument Font constructor measures size in points. A control whose
                ' font used another unit, such as pixels, changes size by more than the ratio. The
                ' constructor needs a size above 0. If the ratio is small enough that j rounds to
                ' 0, the constructor throws ArgumentException and the rescale stops part way, with
                ' some controls already changed.
                j = ctl.Font.Size * iHi
                ' Only family, size and style carry over, so bold or italic text stays bold or
                ' italic. Other settings, such as the character set, take the constructor's
                ' defaults. The arguments are read from the old font before the new one is
                ' assigned. Once assigned, the font belongs to the control itself, so later
                ' changes to its parent's font no longer reach it.
                ctl.Font = New Font(ctl.Font.FontFamily, j, ctl.Font.Style)
            End If
            ' Location is relative to the parent's client area, so scaling each level on its own
            ' composes. A panel moved in the first pass carries its children along, and their own
            ' offsets are scaled in their pass. Point takes Integers, so each product is rounded
            ' half-to-even. X = 100 with iWid = 1.25 gives 125. Y = 37 with iHi = 0.8 gives 29.6,
            ' stored as 30.
            ctl.Location = New Point(ctl.Location.X * iWid, ctl.Location.Y * iHi)


            ' Size is read after the font change. If a control adopted a new size for the new
            ' font, such as a single-line text box adjusting its height, that new size is the base
            ' that gets scaled. Only the exact type ListBox matches here; CheckedListBox and other
            ' derived lists take the plain branch.
            If UCase(ctl.GetType.ToString) = "SYSTEM.WINDOWS.FORMS.LISTBOX" Then
                ' List boxes add the already-scaled font size, times the width ratio, to the
                ' scaled height. Example: height 95 with iHi 0.8 gives 76. A font of 8.25 became 7
                ' (6.6 rounded), and 7 * 1.25 = 8.75. The total is 84.75, stored as 85.
                ctl.Height = (ctl.Size.Height * iHi) + (ctl.Font.Size * iWid)
                ' The width of a list box is scaled with no font term. With iWid 2 and iHi 1, take
                ' a list box whose height is 95 after its font change, with a font of 8.25. It
                ' gets a font of 8 and a computed height of 95 + 8 * 2 = 111, so it grows taller
                ' even though the height ratio is 1.
                ctl.Width = ctl.Size.Width * iWid
            Else
                ' Height and Width are set one after the other, each rounded on its own. A height
                ' of 21 with iHi 0.8 gives 16.8, stored as 17. A width of 150 with iWid 1.25 gives
                ' 187.5, stored as 188.
                ctl.Height = ctl.Size.Height * iHi
                ' Position and size round separately, so neighbours can overlap or drift apart by
                ' a pixel. With iWid 1.5, a control at X 5 that is 5 wide moves to 8 and becomes 8
                ' wide, each from 7.5, so it ends at 16. Its neighbour at X 10 moves to 15.
                ctl.Width = ctl.Size.Width * iWid
            End If

            ' DoEvents runs pending window messages after each control, so the form repaints while
            ' it is being rescaled. Any event handler, such as a click or a Resize handler, can
            ' run in the middle of the rescale and see some controls scaled and others not.
            Application.DoEvents()
        Next

        ' Tab pages themselves are not resized here. The tab control fits its pages to its own
        ' display area, and it was resized in the first pass if it sits on the form. Each page's
        ' controls are then scaled relative to the page. Only the direct children of a page are
        ' reached.
        For Each tp As TabPage In TabControl1.TabPages
            ' TabPages lists every page, not only the selected one, so controls on pages that have
            ' never been shown are scaled as well.
            For Each ctl As Control In tp.Controls
                ' Unlike the first pass, this test does not skip TabControl, so a tab control
                ' placed on a page gets its font rebuilt. Only exactly Panel and GroupBox keep
                ' their fonts here.
                If UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.PANEL" And UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.GROUPBOX" Then
                    ' A negative height ratio gives a negative j, which the Font constructor
                    ' rejects with ArgumentException at the first font it rebuilds. A product
                    ' above 32767 cannot fit in a Short and throws OverflowException instead.
                    j = ctl.Font.Size * iHi
                    ctl.Font = New Font(ctl.Font.FontFamily, j, ctl.Font.Style)
                End If
                ' With iHi 1.5, Y 7 gives 10.5 and is stored as 10, while Y 9 gives 13.5 and is
                ' stored as 14. In each case the half goes to the even neighbour.
                ctl.Location = New Point(ctl.Location.X * iWid, ctl.Location.Y * iHi)

                ' A list box with IntegralHeight on, which is its default, trims its height to a
                ' whole number of items after the assignment. Its final height can therefore end a
                ' few pixels below the computed one.
                If UCase(ctl.GetType.ToString) = "SYSTEM.WINDOWS.FORMS.LISTBOX" Then
                    ctl.Height = (ctl.Size.Height * iHi) + (ctl.Font.Size * iWid)
                    ctl.Width = ctl.Size.Width * iWid
                Else
                    ' Each axis has its own ratio, so shapes change when the two differ. A 100 by
                    ' 100 control at iWid 1.25 and iHi 0.8 becomes 125 wide and 80 high.
                    ctl.Height = ctl.Size.Height * iHi
                    ctl.Width = ctl.Size.Width * iWid
                End If
                ' DoEvents also delivers mouse and keyboard input. A click during the rescale
                ' reaches whichever control is under the pointer at that moment, whether at its
                ' old bounds or its new ones.
                Application.DoEvents()
            Next
        Next

        ' The same applies to the pages of TabControl2. A page added to either tab control at run
        ' time is included only if it exists before this method runs.
        For Each tp As TabPage In TabControl2.TabPages
            ' If TabControl2 sits on a page of TabControl1 or in a listed panel, its bounds and
            ' its font are scaled in that container's pass, because only the first pass skips tab
            ' controls. Its own pages are still covered here.
            For Each ctl As Control In tp.Controls
                If UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.PANEL" And UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.GROUPBOX" Then
                    ' With iHi 1.2, a font of 9.75 gives 11.7 and becomes 12. With iHi 1.25, a
                    ' font of 10 gives 12.5 and also becomes 12, because the half goes to the even
                    ' value.
                    j = ctl.Font.Size * iHi
                    ctl.Font = New Font(ctl.Font.FontFamily, j, ctl.Font.Style)
                End If
                ctl.Location = New Point(ctl.Location.X * iWid, ctl.Location.Y * iHi)

                If UCase(ctl.GetType.ToString) = "SYSTEM.WINDOWS.FORMS.LISTBOX" Then
                    ctl.Height = (ctl.Size.Height * iHi) + (ctl.Font.Size * iWid)
                    ctl.Width = ctl.Size.Width * iWid
                Else
                    ctl.Height = ctl.Size.Height * iHi
                    ' With iWid 0.8, a width of 75 becomes 60 exactly, and a width of 101 gives
                    ' 80.8, stored as 81.
                    ctl.Width = ctl.Size.Width * iWid
                End If
                Application.DoEvents()
            Next
        Next

        ' From here on, each listed panel's direct children go through the same three steps: font,
        ' location, then size. A control added to one of these panels after this runs, or placed
        ' in a container that has no loop of its own here, stays at its design size. Children
        ' anchored to the right or bottom, or docked, were already shifted by the panel's own
        ' resize in an earlier pass. The values read here include that shift and are scaled from
        ' it.
        For Each ctl As Control In panelcover.Controls
            ' No loop here rebuilds a group box's font. Controls inside a group box therefore keep
            ' taking its design-size font, even after the group box itself is moved and resized.
            If UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.PANEL" And UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.GROUPBOX" Then
                j = ctl.Font.Size * iHi
                ctl.Font = New Font(ctl.Font.FontFamily, j, ctl.Font.Style)
            End If
            ctl.Location = New Point(ctl.Location.X * iWid, ctl.Location.Y * iHi)

            If UCase(ctl.GetType.ToString) = "SYSTEM.WINDOWS.FORMS.LISTBOX" Then
                ctl.Height = (ctl.Size.Height * iHi) + (ctl.Font.Size * iWid)
                ctl.Width = ctl.Size.Width * iWid
            Else
                ctl.Height = ctl.Size.Height * iHi
                ' A docked child, such as one with Dock set to Fill, has its bounds set again by
                ' its panel's layout, so the location and size assigned here do not stay.
                ctl.Width = ctl.Size.Width * iWid
            End If
            ' For an empty panel the loop body never runs, so nothing changes and no DoEvents call
            ' is made for it.
            Application.DoEvents()
        Next

        ' A panel that sits inside another listed panel is moved and sized by its parent's loop,
        ' and its contents are scaled by its own loop. Each level is therefore scaled once,
        ' whatever order the loops run in.
        For Each ctl As Control In pnlClientWatch.Controls
            ' Controls lists hidden children as well. A control with Visible set to False is
            ' scaled now and appears at its new bounds when it is shown.
            If UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.PANEL" And UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.GROUPBOX" Then
                j = ctl.Font.Size * iHi
                ctl.Font = New Font(ctl.Font.FontFamily, j, ctl.Font.Style)
            End If
            ctl.Location = New Point(ctl.Location.X * iWid, ctl.Location.Y * iHi)

            If UCase(ctl.GetType.ToString) = "SYSTEM.WINDOWS.FORMS.LISTBOX" Then
                ctl.Height = (ctl.Size.Height * iHi) + (ctl.Font.Size * iWid)
                ctl.Width = ctl.Size.Width * iWid
            Else
                ctl.Height = ctl.Size.Height * iHi
                ctl.Width = ctl.Size.Width * iWid
            End If
            Application.DoEvents()
        Next

        For Each ctl As Control In pnlColors.Controls
            If UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.PANEL" And UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.GROUPBOX" Then
                j = ctl.Font.Size * iHi
                ctl.Font = New Font(ctl.Font.FontFamily, j, ctl.Font.Style)
            End If
            ctl.Location = New Point(ctl.Location.X * iWid, ctl.Location.Y * iHi)

            If UCase(ctl.GetType.ToString) = "SYSTEM.WINDOWS.FORMS.LISTBOX" Then
                ctl.Height = (ctl.Size.Height * iHi) + (ctl.Font.Size * iWid)
                ctl.Width = ctl.Size.Width * iWid
            Else
                ' Only Font, Location, Height and Width change. A picture box gets new bounds but
                ' draws its image according to its SizeMode, so in Normal mode the image keeps its
                ' own pixel size.
                ctl.Height = ctl.Size.Height * iHi
                ctl.Width = ctl.Size.Width * iWid
            End If
            Application.DoEvents()
        Next

        For Each ctl As Control In pnlDebtPools.Controls
            If UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.PANEL" And UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.GROUPBOX" Then
                j = ctl.Font.Size * iHi
                ctl.Font = New Font(ctl.Font.FontFamily, j, ctl.Font.Style)
            End If
            ctl.Location = New Point(ctl.Location.X * iWid, ctl.Location.Y * iHi)

            If UCase(ctl.GetType.ToString) = "SYSTEM.WINDOWS.FORMS.LISTBOX" Then
                ' No loop touches inner measurements such as grid column widths, row or item
                ' heights, or images. Their contents can look crowded or sparse inside the scaled
                ' control.
                ctl.Height = (ctl.Size.Height * iHi) + (ctl.Font.Size * iWid)
                ctl.Width = ctl.Size.Width * iWid
            Else
                ctl.Height = ctl.Size.Height * iHi
                ctl.Width = ctl.Size.Width * iWid
            End If
            Application.DoEvents()
        Next

        For Each ctl As Control In pnlLetterHeads.Controls
            If UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.PANEL" And UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.GROUPBOX" Then
                j = ctl.Font.Size * iHi
                ctl.Font = New Font(ctl.Font.FontFamily, j, ctl.Font.Style)
            End If
            ctl.Location = New Point(ctl.Location.X * iWid, ctl.Location.Y * iHi)

            If UCase(ctl.GetType.ToString) = "SYSTEM.WINDOWS.FORMS.LISTBOX" Then
                ctl.Height = (ctl.Size.Height * iHi) + (ctl.Font.Size * iWid)
                ctl.Width = ctl.Size.Width * iWid
            Else
                ctl.Height = ctl.Size.Height * iHi
                ' MinimumSize and MaximumSize still apply, so a height or width scaled past either
                ' limit is clamped to that limit.
                ctl.Width = ctl.Size.Width * iWid
            End If
            Application.DoEvents()
        Next

        For Each ctl As Control In pnlOnlineDB.Controls
            If UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.PANEL" And UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.GROUPBOX" Then
                j = ctl.Font.Size * iHi
                ctl.Font = New Font(ctl.Font.FontFamily, j, ctl.Font.Style)
            End If
            ctl.Location = New Point(ctl.Location.X * iWid, ctl.Location.Y * iHi)

            If UCase(ctl.GetType.ToString) = "SYSTEM.WINDOWS.FORMS.LISTBOX" Then
                ctl.Height = (ctl.Size.Height * iHi) + (ctl.Font.Size * iWid)
                ctl.Width = ctl.Size.Width * iWid
            Else
                ' A combo box whose height follows its font keeps the height its new font gives
                ' it, whatever value is assigned here. Its width scales normally.
                ctl.Height = ctl.Size.Height * iHi
                ctl.Width = ctl.Size.Width * iWid
            End If
            Application.DoEvents()
        Next

        For Each ctl As Control In pnlOther.Controls
            If UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.PANEL" And UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.GROUPBOX" Then
                j = ctl.Font.Size * iHi
                ctl.Font = New Font(ctl.Font.FontFamily, j, ctl.Font.Style)
            End If
            ctl.Location = New Point(ctl.Location.X * iWid, ctl.Location.Y * iHi)

            If UCase(ctl.GetType.ToString) = "SYSTEM.WINDOWS.FORMS.LISTBOX" Then
                ctl.Height = (ctl.Size.Height * iHi) + (ctl.Font.Size * iWid)
                ctl.Width = ctl.Size.Width * iWid
            Else
                ' A label with AutoSize on sizes itself to its text in the new font, so the scaled
                ' height and width assigned here do not stick.
                ctl.Height = ctl.Size.Height * iHi
                ctl.Width = ctl.Size.Width * iWid
            End If
            Application.DoEvents()
        Next

        For Each ctl As Control In pnlOtherScreens.Controls
            If UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.PANEL" And UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.GROUPBOX" Then
                j = ctl.Font.Size * iHi
                ctl.Font = New Font(ctl.Font.FontFamily, j, ctl.Font.Style)
            End If
            ' A control placed at a negative position to keep it out of view moves further out. X
            ' -100 at iWid 1.5 becomes -150.
            ctl.Location = New Point(ctl.Location.X * iWid, ctl.Location.Y * iHi)

            If UCase(ctl.GetType.ToString) = "SYSTEM.WINDOWS.FORMS.LISTBOX" Then
                ctl.Height = (ctl.Size.Height * iHi) + (ctl.Font.Size * iWid)
                ctl.Width = ctl.Size.Width * iWid
            Else
                ctl.Height = ctl.Size.Height * iHi
                ctl.Width = ctl.Size.Width * iWid
            End If
            Application.DoEvents()
        Next

        For Each ctl As Control In pnlRemote.Controls
            If UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.PANEL" And UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.GROUPBOX" Then
                ' j is shared by every loop and set just before each use, so no control ever
                ' receives a size left over from the previous one.
                j = ctl.Font.Size * iHi
                ctl.Font = New Font(ctl.Font.FontFamily, j, ctl.Font.Style)
            End If
            ctl.Location = New Point(ctl.Location.X * iWid, ctl.Location.Y * iHi)

            If UCase(ctl.GetType.ToString) = "SYSTEM.WINDOWS.FORMS.LISTBOX" Then
                ctl.Height = (ctl.Size.Height * iHi) + (ctl.Font.Size * iWid)
                ctl.Width = ctl.Size.Width * iWid
            Else
                ' A height of 2 at iHi 0.75 gives 1.5 and is stored as 2. A width of 1 at iWid 0.5
                ' gives 0.5 and is stored as 0, so a one-pixel line can vanish at small width
                ' ratios.
                ctl.Height = ctl.Size.Height * iHi
                ctl.Width = ctl.Size.Width * iWid
            End If
            Application.DoEvents()
        Next

        For Each ctl As Control In pnlUsers.Controls
            If UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.PANEL" And UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.GROUPBOX" Then
                j = ctl.Font.Size * iHi
                ctl.Font = New Font(ctl.Font.FontFamily, j, ctl.Font.Style)
            End If
            ' With iWid 0.75, X 10 gives 7.5 and is stored as 8, and X 14 gives 10.5 and is stored
            ' as 10.
            ctl.Location = New Point(ctl.Location.X * iWid, ctl.Location.Y * iHi)

            If UCase(ctl.GetType.ToString) = "SYSTEM.WINDOWS.FORMS.LISTBOX" Then
                ctl.Height = (ctl.Size.Height * iHi) + (ctl.Font.Size * iWid)
                ctl.Width = ctl.Size.Width * iWid
            Else
                ctl.Height = ctl.Size.Height * iHi
                ctl.Width = ctl.Size.Width * iWid
            End If
            Application.DoEvents()
        Next

        For Each ctl As Control In pnlUserPools.Controls
            If UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.PANEL" And UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.GROUPBOX" Then
                j = ctl.Font.Size * iHi
                ctl.Font = New Font(ctl.Font.FontFamily, j, ctl.Font.Style)
            End If
            ' A control at the panel's top-left corner stays there, since 0 times either ratio is
            ' 0.
            ctl.Location = New Point(ctl.Location.X * iWid, ctl.Location.Y * iHi)

            If UCase(ctl.GetType.ToString) = "SYSTEM.WINDOWS.FORMS.LISTBOX" Then
                ctl.Height = (ctl.Size.Height * iHi) + (ctl.Font.Size * iWid)
                ctl.Width = ctl.Size.Width * iWid
            Else
                ' With iHi 1.5, a height of 23 gives 34.5 and is stored as 34, and a height of 25
                ' gives 37.5 and is stored as 38.
                ctl.Height = ctl.Size.Height * iHi
                ctl.Width = ctl.Size.Width * iWid
            End If
            Application.DoEvents()
        Next

        For Each ctl As Control In pnlUserDefined.Controls
            If UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.PANEL" And UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.GROUPBOX" Then
                ' With iHi 0.9, a font of 8.25 gives 7.425 and becomes 7, a cut of about 15
                ' percent. With iHi 1.1 it gives 9.075 and becomes 9, only about 9 percent larger.
                j = ctl.Font.Size * iHi
                ctl.Font = New Font(ctl.Font.FontFamily, j, ctl.Font.Style)
            End If
            ctl.Location = New Point(ctl.Location.X * iWid, ctl.Location.Y * iHi)

            If UCase(ctl.GetType.ToString) = "SYSTEM.WINDOWS.FORMS.LISTBOX" Then
                ctl.Height = (ctl.Size.Height * iHi) + (ctl.Font.Size * iWid)
                ctl.Width = ctl.Size.Width * iWid
            Else
                ctl.Height = ctl.Size.Height * iHi
                ctl.Width = ctl.Size.Width * iWid
            End If
            Application.DoEvents()
        Next

        For Each ctl As Control In pnlSubPrime.Controls
            If UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.PANEL" And UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.GROUPBOX" Then
                j = ctl.Font.Size * iHi
                ctl.Font = New Font(ctl.Font.FontFamily, j, ctl.Font.Style)
            End If
            ctl.Location = New Point(ctl.Location.X * iWid, ctl.Location.Y * iHi)

            If UCase(ctl.GetType.ToString) = "SYSTEM.WINDOWS.FORMS.LISTBOX" Then
                ' With iWid 1 and iHi 1.5, a height of 95 becomes 142.5 and the font of 8.25
                ' becomes 12, rounded from 12.375. The sum, 154.5, is stored as 154.
                ctl.Height = (ctl.Size.Height * iHi) + (ctl.Font.Size * iWid)
                ctl.Width = ctl.Size.Width * iWid
            Else
                ctl.Height = ctl.Size.Height * iHi
                ctl.Width = ctl.Size.Width * iWid
            End If
            Application.DoEvents()
        Next

        For Each ctl As Control In pnlStateInterest.Controls
            ' ToString gives the namespace-qualified name. A control class from another namespace
            ' fails the Panel and GroupBox tests even if its short name is Panel, so its font is
            ' rebuilt.
            If UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.PANEL" And UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.GROUPBOX" Then
                j = ctl.Font.Size * iHi
                ctl.Font = New Font(ctl.Font.FontFamily, j, ctl.Font.Style)
            End If
            ctl.Location = New Point(ctl.Location.X * iWid, ctl.Location.Y * iHi)

            If UCase(ctl.GetType.ToString) = "SYSTEM.WINDOWS.FORMS.LISTBOX" Then
                ctl.Height = (ctl.Size.Height * iHi) + (ctl.Font.Size * iWid)
                ctl.Width = ctl.Size.Width * iWid
            Else
                ctl.Height = ctl.Size.Height * iHi
                ctl.Width = ctl.Size.Width * iWid
            End If
            ' Nothing in this method catches exceptions. An error in any loop ends the call there:
            ' panels already handled stay scaled, and every panel after that point keeps its
            ' earlier layout.
            Application.DoEvents()
        Next

        For Each ctl As Control In pnlStatus1.Controls
            If UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.PANEL" And UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.GROUPBOX" Then
                j = ctl.Font.Size * iHi
                ctl.Font = New Font(ctl.Font.FontFamily, j, ctl.Font.Style)
            End If
            ' Calling the method twice with iWid 1.25 puts a control designed at X 80 at 100 after
            ' the first call and at 125 after the second.
            ctl.Location = New Point(ctl.Location.X * iWid, ctl.Location.Y * iHi)

            If UCase(ctl.GetType.ToString) = "SYSTEM.WINDOWS.FORMS.LISTBOX" Then
                ctl.Height = (ctl.Size.Height * iHi) + (ctl.Font.Size * iWid)
                ctl.Width = ctl.Size.Width * iWid
            Else
                ctl.Height = ctl.Size.Height * iHi
                ctl.Width = ctl.Size.Width * iWid
            End If
            Application.DoEvents()
        Next

        For Each ctl As Control In Panel1.Controls
            If UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.PANEL" And UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.GROUPBOX" Then
                j = ctl.Font.Size * iHi
                ' For a control that an earlier call already rescaled, Font.Size is already whole,
                ' so each call rounds once. A design font of 8.25 at iHi 1.2 gives 10 on the first
                ' call and 12 on the second.
                ctl.Font = New Font(ctl.Font.FontFamily, j, ctl.Font.Style)
            End If
            ctl.Location = New Point(ctl.Location.X * iWid, ctl.Location.Y * iHi)

            If UCase(ctl.GetType.ToString) = "SYSTEM.WINDOWS.FORMS.LISTBOX" Then
                ctl.Height = (ctl.Size.Height * iHi) + (ctl.Font.Size * iWid)
                ctl.Width = ctl.Size.Width * iWid
            Else
                ctl.Height = ctl.Size.Height * iHi
                ctl.Width = ctl.Size.Width * iWid
            End If
            Application.DoEvents()
        Next

        For Each ctl As Control In Panel2.Controls
            If UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.PANEL" And UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.GROUPBOX" Then
                j = ctl.Font.Size * iHi
                ctl.Font = New Font(ctl.Font.FontFamily, j, ctl.Font.Style)
            End If
            ctl.Location = New Point(ctl.Location.X * iWid, ctl.Location.Y * iHi)

            If UCase(ctl.GetType.ToString) = "SYSTEM.WINDOWS.FORMS.LISTBOX" Then
                ctl.Height = (ctl.Size.Height * iHi) + (ctl.Font.Size * iWid)
                ctl.Width = ctl.Size.Width * iWid
            Else
                ctl.Height = ctl.Size.Height * iHi
                ctl.Width = ctl.Size.Width * iWid
            End If
            Application.DoEvents()
        Next

        For Each ctl As Control In Panel3.Controls
            If UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.PANEL" And UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.GROUPBOX" Then
                j = ctl.Font.Size * iHi
                ctl.Font = New Font(ctl.Font.FontFamily, j, ctl.Font.Style)
            End If
            ' If a listed panel arranges its own children, as a FlowLayoutPanel or
            ' TableLayoutPanel does, its layout replaces the locations set here.
            ctl.Location = New Point(ctl.Location.X * iWid, ctl.Location.Y * iHi)

            If UCase(ctl.GetType.ToString) = "SYSTEM.WINDOWS.FORMS.LISTBOX" Then
                ctl.Height = (ctl.Size.Height * iHi) + (ctl.Font.Size * iWid)
                ctl.Width = ctl.Size.Width * iWid
            Else
                ctl.Height = ctl.Size.Height * iHi
                ctl.Width = ctl.Size.Width * iWid
            End If
            Application.DoEvents()
        Next

        For Each ctl As Control In Panel4.Controls
            If UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.PANEL" And UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.GROUPBOX" Then
                j = ctl.Font.Size * iHi
                ctl.Font = New Font(ctl.Font.FontFamily, j, ctl.Font.Style)
            End If
            ctl.Location = New Point(ctl.Location.X * iWid, ctl.Location.Y * iHi)

            If UCase(ctl.GetType.ToString) = "SYSTEM.WINDOWS.FORMS.LISTBOX" Then
                ctl.Height = (ctl.Size.Height * iHi) + (ctl.Font.Size * iWid)
                ctl.Width = ctl.Size.Width * iWid
            Else
                ' With iHi 0.8, a height of 20 becomes 16, and a height of 13 gives 10.4, stored
                ' as 10.
                ctl.Height = ctl.Size.Height * iHi
                ctl.Width = ctl.Size.Width * iWid
            End If
            Application.DoEvents()
        Next

        For Each ctl As Control In Panel5.Controls
            If UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.PANEL" And UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.GROUPBOX" Then
                j = ctl.Font.Size * iHi
                ctl.Font = New Font(ctl.Font.FontFamily, j, ctl.Font.Style)
            End If
            ' At iHi 2 every Y simply doubles, so no rounding happens on that axis. Y 37 becomes
            ' 74.
            ctl.Location = New Point(ctl.Location.X * iWid, ctl.Location.Y * iHi)

            If UCase(ctl.GetType.ToString) = "SYSTEM.WINDOWS.FORMS.LISTBOX" Then
                ctl.Height = (ctl.Size.Height * iHi) + (ctl.Font.Size * iWid)
                ctl.Width = ctl.Size.Width * iWid
            Else
                ctl.Height = ctl.Size.Height * iHi
                ctl.Width = ctl.Size.Width * iWid
            End If
            Application.DoEvents()
        Next

        For Each ctl As Control In Panel6.Controls
            If UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.PANEL" And UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.GROUPBOX" Then
                j = ctl.Font.Size * iHi
                ' At iHi 2, a font of 8.25 gives 16.5 and becomes 16, while a font of 9 becomes
                ' 18. Whole sizes double exactly, and fractional ones lose their fraction.
                ctl.Font = New Font(ctl.Font.FontFamily, j, ctl.Font.Style)
            End If
            ctl.Location = New Point(ctl.Location.X * iWid, ctl.Location.Y * iHi)

            If UCase(ctl.GetType.ToString) = "SYSTEM.WINDOWS.FORMS.LISTBOX" Then
                ctl.Height = (ctl.Size.Height * iHi) + (ctl.Font.Size * iWid)
                ctl.Width = ctl.Size.Width * iWid
            Else
                ctl.Height = ctl.Size.Height * iHi
                ctl.Width = ctl.Size.Width * iWid
            End If
            Application.DoEvents()
        Next

        For Each ctl As Control In Panel7.Controls
            If UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.PANEL" And UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.GROUPBOX" Then
                j = ctl.Font.Size * iHi
                ctl.Font = New Font(ctl.Font.FontFamily, j, ctl.Font.Style)
            End If
            ctl.Location = New Point(ctl.Location.X * iWid, ctl.Location.Y * iHi)

            If UCase(ctl.GetType.ToString) = "SYSTEM.WINDOWS.FORMS.LISTBOX" Then
                ' With iWid and iHi both 0.8, take a list box 120 high with a font of 8.25. It
                ' gets a font of 7, rounded from 6.6, and a computed height of 96 + 5.6 = 101.6,
                ' stored as 102.
                ctl.Height = (ctl.Size.Height * iHi) + (ctl.Font.Size * iWid)
                ctl.Width = ctl.Size.Width * iWid
            Else
                ctl.Height = ctl.Size.Height * iHi
                ctl.Width = ctl.Size.Width * iWid
            End If
            Application.DoEvents()
        Next

        For Each ctl As Control In Panel8.Controls
            If UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.PANEL" And UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.GROUPBOX" Then
                j = ctl.Font.Size * iHi
                ctl.Font = New Font(ctl.Font.FontFamily, j, ctl.Font.Style)
            End If
            ' With iWid 1.5, a panel 201 wide becomes 302, rounded from 301.5. A child at X 100
            ' that is 101 wide moves to 150 and becomes 152 wide, rounded from 151.5. Both round
            ' up, so the child still ends at the panel's edge.
            ctl.Location = New Point(ctl.Location.X * iWid, ctl.Location.Y * iHi)

            If UCase(ctl.GetType.ToString) = "SYSTEM.WINDOWS.FORMS.LISTBOX" Then
                ctl.Height = (ctl.Size.Height * iHi) + (ctl.Font.Size * iWid)
                ctl.Width = ctl.Size.Width * iWid
            Else
                ctl.Height = ctl.Size.Height * iHi
                ctl.Width = ctl.Size.Width * iWid
            End If
            Application.DoEvents()
        Next

        For Each ctl As Control In Panel9.Controls
            If UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.PANEL" And UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.GROUPBOX" Then
                j = ctl.Font.Size * iHi
                ctl.Font = New Font(ctl.Font.FontFamily, j, ctl.Font.Style)
            End If
            ' Scaling is relative to the panel. With iWid 1.25, a child at X 40 in a panel at X
            ' 200 ends at X 50 inside a panel now at X 250. That is 300 from the form's edge, the
            ' same as scaling the sum, 240.
            ctl.Location = New Point(ctl.Location.X * iWid, ctl.Location.Y * iHi)

            If UCase(ctl.GetType.ToString) = "SYSTEM.WINDOWS.FORMS.LISTBOX" Then
                ctl.Height = (ctl.Size.Height * iHi) + (ctl.Font.Size * iWid)
                ctl.Width = ctl.Size.Width * iWid
            Else
                ctl.Height = ctl.Size.Height * iHi
                ctl.Width = ctl.Size.Width * iWid
            End If
            Application.DoEvents()
        Next

        For Each ctl As Control In Panel10.Controls
            If UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.PANEL" And UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.GROUPBOX" Then
                j = ctl.Font.Size * iHi
                ' With iHi 0.75, a font of 8.25 gives 6.1875 and becomes 6, and a font of 10 gives
                ' 7.5 and becomes 8.
                ctl.Font = New Font(ctl.Font.FontFamily, j, ctl.Font.Style)
            End If
            ctl.Location = New Point(ctl.Location.X * iWid, ctl.Location.Y * iHi)

            If UCase(ctl.GetType.ToString) = "SYSTEM.WINDOWS.FORMS.LISTBOX" Then
                ctl.Height = (ctl.Size.Height * iHi) + (ctl.Font.Size * iWid)
                ctl.Width = ctl.Size.Width * iWid
            Else
                ctl.Height = ctl.Size.Height * iHi
                ctl.Width = ctl.Size.Width * iWid
            End If
            Application.DoEvents()
        Next

        For Each ctl As Control In Panel11.Controls
            If UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.PANEL" And UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.GROUPBOX" Then
                j = ctl.Font.Size * iHi
                ctl.Font = New Font(ctl.Font.FontFamily, j, ctl.Font.Style)
            End If
            ' With iWid 2.5, X 3 gives 7.5 and is stored as 8, and X 5 gives 12.5 and is stored as
            ' 12.
            ctl.Location = New Point(ctl.Location.X * iWid, ctl.Location.Y * iHi)

            If UCase(ctl.GetType.ToString) = "SYSTEM.WINDOWS.FORMS.LISTBOX" Then
                ctl.Height = (ctl.Size.Height * iHi) + (ctl.Font.Size * iWid)
                ctl.Width = ctl.Size.Width * iWid
            Else
                ctl.Height = ctl.Size.Height * iHi
                ctl.Width = ctl.Size.Width * iWid
            End If
            Application.DoEvents()
        Next

        For Each ctl As Control In Panel12.Controls
            If UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.PANEL" And UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.GROUPBOX" Then
                j = ctl.Font.Size * iHi
                ctl.Font = New Font(ctl.Font.FontFamily, j, ctl.Font.Style)
            End If
            ctl.Location = New Point(ctl.Location.X * iWid, ctl.Location.Y * iHi)

            If UCase(ctl.GetType.ToString) = "SYSTEM.WINDOWS.FORMS.LISTBOX" Then
                ctl.Height = (ctl.Size.Height * iHi) + (ctl.Font.Size * iWid)
                ctl.Width = ctl.Size.Width * iWid
            Else
                ' With iHi 0.5, a height of 21 gives 10.5 and is stored as 10, and a height of 23
                ' gives 11.5 and is stored as 12.
                ctl.Height = ctl.Size.Height * iHi
                ctl.Width = ctl.Size.Width * iWid
            End If
            Application.DoEvents()
        Next

        ' A control has exactly one parent, and each collection here is walked once, so each
        ' control reached is scaled once per call.
        For Each ctl As Control In Panel13.Controls
            If UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.PANEL" And UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.GROUPBOX" Then
                j = ctl.Font.Size * iHi
                ctl.Font = New Font(ctl.Font.FontFamily, j, ctl.Font.Style)
            End If
            ctl.Location = New Point(ctl.Location.X * iWid, ctl.Location.Y * iHi)

            If UCase(ctl.GetType.ToString) = "SYSTEM.WINDOWS.FORMS.LISTBOX" Then
                ctl.Height = (ctl.Size.Height * iHi) + (ctl.Font.Size * iWid)
                ctl.Width = ctl.Size.Width * iWid
            Else
                ctl.Height = ctl.Size.Height * iHi
                ctl.Width = ctl.Size.Width * iWid
            End If
            Application.DoEvents()
        Next

        For Each ctl As Control In Panel14.Controls
            If UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.PANEL" And UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.GROUPBOX" Then
                j = ctl.Font.Size * iHi
                ctl.Font = New Font(ctl.Font.FontFamily, j, ctl.Font.Style)
            End If
            ctl.Location = New Point(ctl.Location.X * iWid, ctl.Location.Y * iHi)

            If UCase(ctl.GetType.ToString) = "SYSTEM.WINDOWS.FORMS.LISTBOX" Then
                ctl.Height = (ctl.Size.Height * iHi) + (ctl.Font.Size * iWid)
                ctl.Width = ctl.Size.Width * iWid
            Else
                ctl.Height = ctl.Size.Height * iHi
                ' With iWid 1.2, a width of 100 becomes 120 and a width of 75 becomes 90.
                ctl.Width = ctl.Size.Width * iWid
            End If
            Application.DoEvents()
        Next

        For Each ctl As Control In Panel15.Controls
            If UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.PANEL" And UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.GROUPBOX" Then
                j = ctl.Font.Size * iHi
                ctl.Font = New Font(ctl.Font.FontFamily, j, ctl.Font.Style)
            End If
            ' With iHi 0.8, small gaps shrink by whole pixels. A 4-pixel step from Y 12 to Y 16
            ' becomes 10 to 13, a step of 3.
            ctl.Location = New Point(ctl.Location.X * iWid, ctl.Location.Y * iHi)

            If UCase(ctl.GetType.ToString) = "SYSTEM.WINDOWS.FORMS.LISTBOX" Then
                ctl.Height = (ctl.Size.Height * iHi) + (ctl.Font.Size * iWid)
                ctl.Width = ctl.Size.Width * iWid
            Else
                ctl.Height = ctl.Size.Height * iHi
                ctl.Width = ctl.Size.Width * iWid
            End If
            Application.DoEvents()
        Next

        For Each ctl As Control In Panel16.Controls
            If UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.PANEL" And UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.GROUPBOX" Then
                j = ctl.Font.Size * iHi
                ctl.Font = New Font(ctl.Font.FontFamily, j, ctl.Font.Style)
            End If
            ctl.Location = New Point(ctl.Location.X * iWid, ctl.Location.Y * iHi)

            If UCase(ctl.GetType.ToString) = "SYSTEM.WINDOWS.FORMS.LISTBOX" Then
                ctl.Height = (ctl.Size.Height * iHi) + (ctl.Font.Size * iWid)
                ctl.Width = ctl.Size.Width * iWid
            Else
                ' A height of 0 stays 0 whatever the ratio, and stays 0 on every later call.
                ctl.Height = ctl.Size.Height * iHi
                ctl.Width = ctl.Size.Width * iWid
            End If
            Application.DoEvents()
        Next

        For Each ctl As Control In Panel17.Controls
            If UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.PANEL" And UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.GROUPBOX" Then
                j = ctl.Font.Size * iHi
                ctl.Font = New Font(ctl.Font.FontFamily, j, ctl.Font.Style)
            End If
            ' With iWid 1.75, X 10 gives 17.5 and is stored as 18, and X 6 gives 10.5 and is
            ' stored as 10.
            ctl.Location = New Point(ctl.Location.X * iWid, ctl.Location.Y * iHi)

            If UCase(ctl.GetType.ToString) = "SYSTEM.WINDOWS.FORMS.LISTBOX" Then
                ctl.Height = (ctl.Size.Height * iHi) + (ctl.Font.Size * iWid)
                ctl.Width = ctl.Size.Width * iWid
            Else
                ctl.Height = ctl.Size.Height * iHi
                ctl.Width = ctl.Size.Width * iWid
            End If
            Application.DoEvents()
        Next

        For Each ctl As Control In Panel18.Controls
            If UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.PANEL" And UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.GROUPBOX" Then
                j = ctl.Font.Size * iHi
                ctl.Font = New Font(ctl.Font.FontFamily, j, ctl.Font.Style)
            End If
            ctl.Location = New Point(ctl.Location.X * iWid, ctl.Location.Y * iHi)

            If UCase(ctl.GetType.ToString) = "SYSTEM.WINDOWS.FORMS.LISTBOX" Then
                ctl.Height = (ctl.Size.Height * iHi) + (ctl.Font.Size * iWid)
                ctl.Width = ctl.Size.Width * iWid
            Else
                ' With iHi 1.75, a height of 20 becomes 35, and a height of 21 gives 36.75, stored
                ' as 37.
                ctl.Height = ctl.Size.Height * iHi
                ctl.Width = ctl.Size.Width * iWid
            End If
            Application.DoEvents()
        Next

        For Each ctl As Control In Panel19.Controls
            If UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.PANEL" And UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.GROUPBOX" Then
                j = ctl.Font.Size * iHi
                ctl.Font = New Font(ctl.Font.FontFamily, j, ctl.Font.Style)
            End If
            ctl.Location = New Point(ctl.Location.X * iWid, ctl.Location.Y * iHi)

            If UCase(ctl.GetType.ToString) = "SYSTEM.WINDOWS.FORMS.LISTBOX" Then
                ' With iWid 1.5 and iHi 0.5, take a list box 150 high with a font of 10. It gets a
                ' font of 5 and a computed height of 75 + 7.5 = 82.5, stored as 82.
                ctl.Height = (ctl.Size.Height * iHi) + (ctl.Font.Size * iWid)
                ctl.Width = ctl.Size.Width * iWid
            Else
                ctl.Height = ctl.Size.Height * iHi
                ctl.Width = ctl.Size.Width * iWid
            End If
            Application.DoEvents()
        Next

        For Each ctl As Control In Panel20.Controls
            If UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.PANEL" And UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.GROUPBOX" Then
                j = ctl.Font.Size * iHi
                ' With iHi 1.5, a font of 9 gives 13.5 and becomes 14, and a font of 11 gives 16.5
                ' and becomes 16.
                ctl.Font = New Font(ctl.Font.FontFamily, j, ctl.Font.Style)
            End If
            ctl.Location = New Point(ctl.Location.X * iWid, ctl.Location.Y * iHi)

            If UCase(ctl.GetType.ToString) = "SYSTEM.WINDOWS.FORMS.LISTBOX" Then
                ctl.Height = (ctl.Size.Height * iHi) + (ctl.Font.Size * iWid)
                ctl.Width = ctl.Size.Width * iWid
            Else
                ctl.Height = ctl.Size.Height * iHi
                ctl.Width = ctl.Size.Width * iWid
            End If
            Application.DoEvents()
        Next

        For Each ctl As Control In Panel21.Controls
            If UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.PANEL" And UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.GROUPBOX" Then
                j = ctl.Font.Size * iHi
                ctl.Font = New Font(ctl.Font.FontFamily, j, ctl.Font.Style)
            End If
            ctl.Location = New Point(ctl.Location.X * iWid, ctl.Location.Y * iHi)

            If UCase(ctl.GetType.ToString) = "SYSTEM.WINDOWS.FORMS.LISTBOX" Then
                ctl.Height = (ctl.Size.Height * iHi) + (ctl.Font.Size * iWid)
                ctl.Width = ctl.Size.Width * iWid
            Else
                ctl.Height = ctl.Size.Height * iHi
                ' With iWid 2.5, a width of 120 becomes 300. No loop checks the result against the
                ' panel's own size, so a control can reach past its panel's right edge if the
                ' panel was not widened by the same ratio.
                ctl.Width = ctl.Size.Width * iWid
            End If
            Application.DoEvents()
        Next

        For Each ctl As Control In Panel22.Controls
            If UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.PANEL" And UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.GROUPBOX" Then
                j = ctl.Font.Size * iHi
                ctl.Font = New Font(ctl.Font.FontFamily, j, ctl.Font.Style)
            End If
            ctl.Location = New Point(ctl.Location.X * iWid, ctl.Location.Y * iHi)

            If UCase(ctl.GetType.ToString) = "SYSTEM.WINDOWS.FORMS.LISTBOX" Then
                ctl.Height = (ctl.Size.Height * iHi) + (ctl.Font.Size * iWid)
                ctl.Width = ctl.Size.Width * iWid
            Else
                ctl.Height = ctl.Size.Height * iHi
                ctl.Width = ctl.Size.Width * iWid
            End If
            ' DoEvents runs once per control reached, so a panel with 30 children pumps the
            ' message queue 30 times during its loop.
            Application.DoEvents()
        Next

        For Each ctl As Control In Panel23.Controls
            If UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.PANEL" And UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.GROUPBOX" Then
                j = ctl.Font.Size * iHi
                ctl.Font = New Font(ctl.Font.FontFamily, j, ctl.Font.Style)
            End If
            ' When only iHi differs from 1, each X and width is multiplied by 1 and rounds back to
            ' itself, so the horizontal layout stays as it was.
            ctl.Location = New Point(ctl.Location.X * iWid, ctl.Location.Y * iHi)

            If UCase(ctl.GetType.ToString) = "SYSTEM.WINDOWS.FORMS.LISTBOX" Then
                ctl.Height = (ctl.Size.Height * iHi) + (ctl.Font.Size * iWid)
                ctl.Width = ctl.Size.Width * iWid
            Else
                ctl.Height = ctl.Size.Height * iHi
                ctl.Width = ctl.Size.Width * iWid
            End If
            Application.DoEvents()
        Next

        For Each ctl As Control In Panel24.Controls
            If UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.PANEL" And UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.GROUPBOX" Then
                j = ctl.Font.Size * iHi
                ctl.Font = New Font(ctl.Font.FontFamily, j, ctl.Font.Style)
            End If
            ctl.Location = New Point(ctl.Location.X * iWid, ctl.Location.Y * iHi)

            If UCase(ctl.GetType.ToString) = "SYSTEM.WINDOWS.FORMS.LISTBOX" Then
                ctl.Height = (ctl.Size.Height * iHi) + (ctl.Font.Size * iWid)
                ctl.Width = ctl.Size.Width * iWid
            Else
                ' Setting Location raises Move when the position changes, and Height and Width
                ' each raise Resize when they change. A Resize handler can therefore run twice for
                ' one control, the first time with only its height scaled.
                ctl.Height = ctl.Size.Height * iHi
                ctl.Width = ctl.Size.Width * iWid
            End If
            Application.DoEvents()
        Next

        For Each ctl As Control In Panel25.Controls
            If UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.PANEL" And UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.GROUPBOX" Then
                j = ctl.Font.Size * iHi
                ctl.Font = New Font(ctl.Font.FontFamily, j, ctl.Font.Style)
            End If
            ctl.Location = New Point(ctl.Location.X * iWid, ctl.Location.Y * iHi)

            If UCase(ctl.GetType.ToString) = "SYSTEM.WINDOWS.FORMS.LISTBOX" Then
                ctl.Height = (ctl.Size.Height * iHi) + (ctl.Font.Size * iWid)
                ctl.Width = ctl.Size.Width * iWid
            Else
                ' Layout is not suspended around these steps, so each height or width change lays
                ' out the control's own docked or anchored children at once.
                ctl.Height = ctl.Size.Height * iHi
                ctl.Width = ctl.Size.Width * iWid
            End If
            Application.DoEvents()
        Next

        For Each ctl As Control In Panel26.Controls
            If UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.PANEL" And UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.GROUPBOX" Then
                j = ctl.Font.Size * iHi
                ctl.Font = New Font(ctl.Font.FontFamily, j, ctl.Font.Style)
            End If
            ctl.Location = New Point(ctl.Location.X * iWid, ctl.Location.Y * iHi)

            If UCase(ctl.GetType.ToString) = "SYSTEM.WINDOWS.FORMS.LISTBOX" Then
                ' With iWid and iHi both 1.25, a list box 95 high gives 118.75. Its font of 8.25
                ' becomes 10, rounded from 10.3125, and adds 12.5, for a total of 131.25, stored
                ' as 131.
                ctl.Height = (ctl.Size.Height * iHi) + (ctl.Font.Size * iWid)
                ctl.Width = ctl.Size.Width * iWid
            Else
                ctl.Height = ctl.Size.Height * iHi
                ctl.Width = ctl.Size.Width * iWid
            End If
            Application.DoEvents()
        Next

        For Each ctl As Control In Panel27.Controls
            If UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.PANEL" And UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.GROUPBOX" Then
                j = ctl.Font.Size * iHi
                ' With iHi 1.75, a font of 8.25 gives 14.4375 and becomes 14.
                ctl.Font = New Font(ctl.Font.FontFamily, j, ctl.Font.Style)
            End If
            ctl.Location = New Point(ctl.Location.X * iWid, ctl.Location.Y * iHi)

            If UCase(ctl.GetType.ToString) = "SYSTEM.WINDOWS.FORMS.LISTBOX" Then
                ctl.Height = (ctl.Size.Height * iHi) + (ctl.Font.Size * iWid)
                ctl.Width = ctl.Size.Width * iWid
            Else
                ctl.Height = ctl.Size.Height * iHi
                ctl.Width = ctl.Size.Width * iWid
            End If
            Application.DoEvents()
        Next

        For Each ctl As Control In Panel28.Controls
            If UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.PANEL" And UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.GROUPBOX" Then
                j = ctl.Font.Size * iHi
                ctl.Font = New Font(ctl.Font.FontFamily, j, ctl.Font.Style)
            End If
            ctl.Location = New Point(ctl.Location.X * iWid, ctl.Location.Y * iHi)

            If UCase(ctl.GetType.ToString) = "SYSTEM.WINDOWS.FORMS.LISTBOX" Then
                ctl.Height = (ctl.Size.Height * iHi) + (ctl.Font.Size * iWid)
                ctl.Width = ctl.Size.Width * iWid
            Else
                ' With iHi 2.5, a height of 23 gives 57.5 and is stored as 58, while a height of
                ' 21 gives 52.5 and is stored as 52.
                ctl.Height = ctl.Size.Height * iHi
                ctl.Width = ctl.Size.Width * iWid
            End If
            Application.DoEvents()
        Next

        For Each ctl As Control In Panel29.Controls
            If UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.PANEL" And UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.GROUPBOX" Then
                j = ctl.Font.Size * iHi
                ctl.Font = New Font(ctl.Font.FontFamily, j, ctl.Font.Style)
            End If
            ' With iHi 0.5, Y 5 gives 2.5 and is stored as 2, and Y 7 gives 3.5 and is stored as
            ' 4.
            ctl.Location = New Point(ctl.Location.X * iWid, ctl.Location.Y * iHi)

            If UCase(ctl.GetType.ToString) = "SYSTEM.WINDOWS.FORMS.LISTBOX" Then
                ctl.Height = (ctl.Size.Height * iHi) + (ctl.Font.Size * iWid)
                ctl.Width = ctl.Size.Width * iWid
            Else
                ctl.Height = ctl.Size.Height * iHi
                ctl.Width = ctl.Size.Width * iWid
            End If
            Application.DoEvents()
        Next

        For Each ctl As Control In Panel30.Controls
            If UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.PANEL" And UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.GROUPBOX" Then
                j = ctl.Font.Size * iHi
                ctl.Font = New Font(ctl.Font.FontFamily, j, ctl.Font.Style)
            End If
            ctl.Location = New Point(ctl.Location.X * iWid, ctl.Location.Y * iHi)

            If UCase(ctl.GetType.ToString) = "SYSTEM.WINDOWS.FORMS.LISTBOX" Then
                ctl.Height = (ctl.Size.Height * iHi) + (ctl.Font.Size * iWid)
                ctl.Width = ctl.Size.Width * iWid
            Else
                ctl.Height = ctl.Size.Height * iHi
                ' With iWid 0.5, a width of 75 gives 37.5 and is stored as 38, and a width of 45
                ' gives 22.5 and is stored as 22.
                ctl.Width = ctl.Size.Width * iWid
            End If
            Application.DoEvents()
        Next

        For Each ctl As Control In Panel31.Controls
            If UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.PANEL" And UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.GROUPBOX" Then
                j = ctl.Font.Size * iHi
                ' With iHi 0.5, a font of 8.25 becomes 4, a font of 9 gives 4.5 and also becomes
                ' 4, and a font of 11 gives 5.5 and becomes 6.
                ctl.Font = New Font(ctl.Font.FontFamily, j, ctl.Font.Style)
            End If
            ctl.Location = New Point(ctl.Location.X * iWid, ctl.Location.Y * iHi)

            If UCase(ctl.GetType.ToString) = "SYSTEM.WINDOWS.FORMS.LISTBOX" Then
                ctl.Height = (ctl.Size.Height * iHi) + (ctl.Font.Size * iWid)
                ctl.Width = ctl.Size.Width * iWid
            Else
                ctl.Height = ctl.Size.Height * iHi
                ctl.Width = ctl.Size.Width * iWid
            End If
            Application.DoEvents()
        Next

        For Each ctl As Control In Panel32.Controls
            If UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.PANEL" And UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.GROUPBOX" Then
                j = ctl.Font.Size * iHi
                ctl.Font = New Font(ctl.Font.FontFamily, j, ctl.Font.Style)
            End If
            ' With iWid 1.2, X 25 becomes 30, and X 33 gives 39.6, stored as 40.
            ctl.Location = New Point(ctl.Location.X * iWid, ctl.Location.Y * iHi)

            If UCase(ctl.GetType.ToString) = "SYSTEM.WINDOWS.FORMS.LISTBOX" Then
                ctl.Height = (ctl.Size.Height * iHi) + (ctl.Font.Size * iWid)
                ctl.Width = ctl.Size.Width * iWid
            Else
                ctl.Height = ctl.Size.Height * iHi
                ctl.Width = ctl.Size.Width * iWid
            End If
            Application.DoEvents()
        Next

        For Each ctl As Control In Panel33.Controls
            If UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.PANEL" And UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.GROUPBOX" Then
                j = ctl.Font.Size * iHi
                ctl.Font = New Font(ctl.Font.FontFamily, j, ctl.Font.Style)
            End If
            ctl.Location = New Point(ctl.Location.X * iWid, ctl.Location.Y * iHi)

            If UCase(ctl.GetType.ToString) = "SYSTEM.WINDOWS.FORMS.LISTBOX" Then
                ' With iWid and iHi both 0.5, take a list box 200 high with a font of 8.25. It
                ' gets a font of 4 and a computed height of 100 + 2 = 102.
                ctl.Height = (ctl.Size.Height * iHi) + (ctl.Font.Size * iWid)
                ctl.Width = ctl.Size.Width * iWid
            Else
                ctl.Height = ctl.Size.Height * iHi
                ctl.Width = ctl.Size.Width * iWid
            End If
            Application.DoEvents()
        Next

        For Each ctl As Control In Panel34.Controls
            If UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.PANEL" And UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.GROUPBOX" Then
                j = ctl.Font.Size * iHi
                ctl.Font = New Font(ctl.Font.FontFamily, j, ctl.Font.Style)
            End If
            ctl.Location = New Point(ctl.Location.X * iWid, ctl.Location.Y * iHi)

            If UCase(ctl.GetType.ToString) = "SYSTEM.WINDOWS.FORMS.LISTBOX" Then
                ctl.Height = (ctl.Size.Height * iHi) + (ctl.Font.Size * iWid)
                ctl.Width = ctl.Size.Width * iWid
            Else
                ' With iHi 1.25, a height of 22 gives 27.5 and is stored as 28, and a height of 26
                ' gives 32.5 and is stored as 32.
                ctl.Height = ctl.Size.Height * iHi
                ctl.Width = ctl.Size.Width * iWid
            End If
            Application.DoEvents()
        Next

        For Each ctl As Control In Panel35.Controls
            If UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.PANEL" And UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.GROUPBOX" Then
                j = ctl.Font.Size * iHi
                ctl.Font = New Font(ctl.Font.FontFamily, j, ctl.Font.Style)
            End If
            ' With iWid 1.25, X 6 gives 7.5 and is stored as 8, and X 10 gives 12.5 and is stored
            ' as 12.
            ctl.Location = New Point(ctl.Location.X * iWid, ctl.Location.Y * iHi)

            If UCase(ctl.GetType.ToString) = "SYSTEM.WINDOWS.FORMS.LISTBOX" Then
                ctl.Height = (ctl.Size.Height * iHi) + (ctl.Font.Size * iWid)
                ctl.Width = ctl.Size.Width * iWid
            Else
                ctl.Height = ctl.Size.Height * iHi
                ctl.Width = ctl.Size.Width * iWid
            End If
            Application.DoEvents()
        Next

        For Each ctl As Control In Panel36.Controls
            If UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.PANEL" And UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.GROUPBOX" Then
                j = ctl.Font.Size * iHi
                ' With iHi 2.5, a font of 8.25 gives 20.625 and becomes 21, and a font of 9 gives
                ' 22.5 and becomes 22.
                ctl.Font = New Font(ctl.Font.FontFamily, j, ctl.Font.Style)
            End If
            ctl.Location = New Point(ctl.Location.X * iWid, ctl.Location.Y * iHi)

            If UCase(ctl.GetType.ToString) = "SYSTEM.WINDOWS.FORMS.LISTBOX" Then
                ctl.Height = (ctl.Size.Height * iHi) + (ctl.Font.Size * iWid)
                ctl.Width = ctl.Size.Width * iWid
            Else
                ctl.Height = ctl.Size.Height * iHi
                ctl.Width = ctl.Size.Width * iWid
            End If
            Application.DoEvents()
        Next

        For Each ctl As Control In Panel37.Controls
            If UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.PANEL" And UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.GROUPBOX" Then
                j = ctl.Font.Size * iHi
                ctl.Font = New Font(ctl.Font.FontFamily, j, ctl.Font.Style)
            End If
            ctl.Location = New Point(ctl.Location.X * iWid, ctl.Location.Y * iHi)

            If UCase(ctl.GetType.ToString) = "SYSTEM.WINDOWS.FORMS.LISTBOX" Then
                ctl.Height = (ctl.Size.Height * iHi) + (ctl.Font.Size * iWid)
                ctl.Width = ctl.Size.Width * iWid
            Else
                ' With iHi 0.75, a height of 21 gives 15.75 and a height of 22 gives 16.5, and
                ' both are stored as 16.
                ctl.Height = ctl.Size.Height * iHi
                ctl.Width = ctl.Size.Width * iWid
            End If
            Application.DoEvents()
        Next

        For Each ctl As Control In Panel38.Controls
            If UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.PANEL" And UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.GROUPBOX" Then
                j = ctl.Font.Size * iHi
                ctl.Font = New Font(ctl.Font.FontFamily, j, ctl.Font.Style)
            End If
            ' With iHi 1.25, Y 30 gives 37.5 and is stored as 38, and Y 50 gives 62.5 and is
            ' stored as 62.
            ctl.Location = New Point(ctl.Location.X * iWid, ctl.Location.Y * iHi)

            If UCase(ctl.GetType.ToString) = "SYSTEM.WINDOWS.FORMS.LISTBOX" Then
                ctl.Height = (ctl.Size.Height * iHi) + (ctl.Font.Size * iWid)
                ctl.Width = ctl.Size.Width * iWid
            Else
                ctl.Height = ctl.Size.Height * iHi
                ctl.Width = ctl.Size.Width * iWid
            End If
            Application.DoEvents()
        Next

        For Each ctl As Control In Panel39.Controls
            If UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.PANEL" And UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.GROUPBOX" Then
                j = ctl.Font.Size * iHi
                ctl.Font = New Font(ctl.Font.FontFamily, j, ctl.Font.Style)
            End If
            ctl.Location = New Point(ctl.Location.X * iWid, ctl.Location.Y * iHi)

            If UCase(ctl.GetType.ToString) = "SYSTEM.WINDOWS.FORMS.LISTBOX" Then
                ' With iWid 1.5 and iHi 1.25, a list box 80 high gives 100. Its font of 8.25
                ' becomes 10 and adds 15, so the height is 115.
                ctl.Height = (ctl.Size.Height * iHi) + (ctl.Font.Size * iWid)
                ctl.Width = ctl.Size.Width * iWid
            Else
                ctl.Height = ctl.Size.Height * iHi
                ctl.Width = ctl.Size.Width * iWid
            End If
            Application.DoEvents()
        Next

        For Each ctl As Control In Panel40.Controls
            If UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.PANEL" And UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.GROUPBOX" Then
                j = ctl.Font.Size * iHi
                ctl.Font = New Font(ctl.Font.FontFamily, j, ctl.Font.Style)
            End If
            ctl.Location = New Point(ctl.Location.X * iWid, ctl.Location.Y * iHi)

            If UCase(ctl.GetType.ToString) = "SYSTEM.WINDOWS.FORMS.LISTBOX" Then
                ctl.Height = (ctl.Size.Height * iHi) + (ctl.Font.Size * iWid)
                ctl.Width = ctl.Size.Width * iWid
            Else
                ctl.Height = ctl.Size.Height * iHi
                ' With iWid 1.75, a width of 30 gives 52.5 and is stored as 52, and a width of 50
                ' gives 87.5 and is stored as 88.
                ctl.Width = ctl.Size.Width * iWid
            End If
            Application.DoEvents()
        Next

        For Each ctl As Control In Panel41.Controls
            If UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.PANEL" And UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.GROUPBOX" Then
                j = ctl.Font.Size * iHi
                ctl.Font = New Font(ctl.Font.FontFamily, j, ctl.Font.Style)
            End If
            ' With iHi 0.5, nearby positions can merge. Controls at Y 11 and Y 12 both land at 6,
            ' the first rounded from 5.5.
            ctl.Location = New Point(ctl.Location.X * iWid, ctl.Location.Y * iHi)

            If UCase(ctl.GetType.ToString) = "SYSTEM.WINDOWS.FORMS.LISTBOX" Then
                ctl.Height = (ctl.Size.Height * iHi) + (ctl.Font.Size * iWid)
                ctl.Width = ctl.Size.Width * iWid
            Else
                ctl.Height = ctl.Size.Height * iHi
                ctl.Width = ctl.Size.Width * iWid
            End If
            Application.DoEvents()
        Next

        For Each ctl As Control In Panel42.Controls
            If UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.PANEL" And UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.GROUPBOX" Then
                j = ctl.Font.Size * iHi
                ' With iHi 1.25, a font of 14 gives 17.5 and becomes 18, and a font of 8.25
                ' becomes 10.
                ctl.Font = New Font(ctl.Font.FontFamily, j, ctl.Font.Style)
            End If
            ctl.Location = New Point(ctl.Location.X * iWid, ctl.Location.Y * iHi)

            If UCase(ctl.GetType.ToString) = "SYSTEM.WINDOWS.FORMS.LISTBOX" Then
                ctl.Height = (ctl.Size.Height * iHi) + (ctl.Font.Size * iWid)
                ctl.Width = ctl.Size.Width * iWid
            Else
                ctl.Height = ctl.Size.Height * iHi
                ctl.Width = ctl.Size.Width * iWid
            End If
            Application.DoEvents()
        Next

        For Each ctl As Control In Panel43.Controls
            If UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.PANEL" And UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.GROUPBOX" Then
                j = ctl.Font.Size * iHi
                ctl.Font = New Font(ctl.Font.FontFamily, j, ctl.Font.Style)
            End If
            ctl.Location = New Point(ctl.Location.X * iWid, ctl.Location.Y * iHi)

            If UCase(ctl.GetType.ToString) = "SYSTEM.WINDOWS.FORMS.LISTBOX" Then
                ctl.Height = (ctl.Size.Height * iHi) + (ctl.Font.Size * iWid)
                ctl.Width = ctl.Size.Width * iWid
            Else
                ' At iHi 2 every height doubles exactly, so a height of 21 becomes 42 with no
                ' rounding.
                ctl.Height = ctl.Size.Height * iHi
                ctl.Width = ctl.Size.Width * iWid
            End If
            Application.DoEvents()
        Next

        For Each ctl As Control In Panel45.Controls
            If UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.PANEL" And UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.GROUPBOX" Then
                j = ctl.Font.Size * iHi
                ctl.Font = New Font(ctl.Font.FontFamily, j, ctl.Font.Style)
            End If
            ' With iWid 0.75, X 2 gives 1.5 and is stored as 2, and X 6 gives 4.5 and is stored as
            ' 4. Their 4-pixel distance becomes 2.
            ctl.Location = New Point(ctl.Location.X * iWid, ctl.Location.Y * iHi)

            If UCase(ctl.GetType.ToString) = "SYSTEM.WINDOWS.FORMS.LISTBOX" Then
                ctl.Height = (ctl.Size.Height * iHi) + (ctl.Font.Size * iWid)
                ctl.Width = ctl.Size.Width * iWid
            Else
                ctl.Height = ctl.Size.Height * iHi
                ctl.Width = ctl.Size.Width * iWid
            End If
            Application.DoEvents()
        Next

        For Each ctl As Control In Panel46.Controls
            If UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.PANEL" And UCase(ctl.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.GROUPBOX" Then
                j = ctl.Font.Size * iHi
                ctl.Font = New Font(ctl.Font.FontFamily, j, ctl.Font.Style)
            End If
            ctl.Location = New Point(ctl.Location.X * iWid, ctl.Location.Y * iHi)

            If UCase(ctl.GetType.ToString) = "SYSTEM.WINDOWS.FORMS.LISTBOX" Then
                ctl.Height = (ctl.Size.Height * iHi) + (ctl.Font.Size * iWid)
                ctl.Width = ctl.Size.Width * iWid
            Else
                ctl.Height = ctl.Size.Height * iHi
                ' With iWid 1.25, a width of 10 gives 12.5 and is stored as 12, and a width of 14
                ' gives 17.5 and is stored as 18.
                ctl.Width = ctl.Size.Width * iWid
            End If
            Application.DoEvents()
        Next

    End Sub

End Class
