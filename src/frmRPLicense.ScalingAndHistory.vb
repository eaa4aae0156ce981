' Partial form class that rescales its controls to the screen ratios, asks for a password when one
' is stored, and fills two payment-history list boxes plus a balance label from the database.
' SetResolution multiplies each control's font, position and size by p_dblWidthPer and
' p_dblHeightPer, covering top-level controls and the children of GroupBox1 and Panel1.
' PopulateSearchList and PopulateSoftwareList share the connection m_Connection4, the adapter
' m_daDataAdapter and the table m_recSelect. Each one clears m_recSelect before it fills it, so
' whatever an earlier query left there is gone. cmdShow toggles whether Panel1 is visible.
Partial Public Class frmRPLicense
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared WithEvents so that event handlers such as cmdShow_Click can attach to these
    ''' controls with a Handles clause.
    ''' </summary>
    Public WithEvents lblBalanceSearch As System.Windows.Forms.Label
    Public WithEvents cmdShow As System.Windows.Forms.Button
    Public WithEvents lstSearches As System.Windows.Forms.ListBox
    Public WithEvents lstSoftware As System.Windows.Forms.ListBox


    Private Sub SetResolution()

        'set sizes and location
        Dim l_X As Double
        Dim l_Y As Double
        Dim l_intPointChangeY As Short


        l_X = p_dblWidthPer 'x var used to shorten code
        l_Y = p_dblHeightPer 'y var used to shorten code
        ' A ratio of zero is treated as 1, meaning no scaling on that axis, so an unset ratio
        ' cannot shrink every control to nothing.
        If l_X = 0 Then l_X = 1
        If l_Y = 0 Then l_Y = 1

        'Precise resize mod... 
        'To get new point resize
        l_intPointChangeY = 25

        ' The If lines below run in order and each match overwrites the earlier value, so the last
        ' matching test wins. The equality tests match only those exact Double values. For
        ' example, 1.0 is above 0.808, which gives 25, and the later "= 1.0" test then sets 0. A
        ' ratio of 0.9 matches only "> 0.808" and keeps 25. A ratio of 2.5 passes "> 2.45" and
        ' then "> 2.458", ending at 125.
        If l_Y < 0.817 Then l_intPointChangeY = 0 'general point change


        'Set resize points
        If l_Y = 0.567 Then l_intPointChangeY = 25   'set rezise value
        If l_Y = 0.617 Then l_intPointChangeY = 25   'set rezise value
        If l_Y = 0.65 Then l_intPointChangeY = 25   'set rezise value
        If l_Y = 0.675 Then l_intPointChangeY = 25   'set rezise value
        If l_Y = 0.683 Then l_intPointChangeY = 25   'set rezise value
        If l_Y = 0.7 Then l_intPointChangeY = 25   'set rezise value
        If l_Y = 0.708 Then l_intPointChangeY = 25   'set rezise value
        If l_Y = 0.717 Then l_intPointChangeY = 25   'set rezise value
        If l_Y = 0.742 Then l_intPointChangeY = 25   'set rezise value
        If l_Y = 0.75 Then l_intPointChangeY = 25   'set rezise value
        If l_Y = 0.758 Then l_intPointChangeY = 25   'set rezise value
        If l_Y = 0.767 Then l_intPointChangeY = 25   'set rezise value
        If l_Y = 0.775 Then l_intPointChangeY = 25   'set rezise value
        If l_Y = 0.792 Then l_intPointChangeY = 25   'set rezise value
        If l_Y = 0.8 Then l_intPointChangeY = 25   'set rezise value
        If l_Y > 0.808 Then l_intPointChangeY = 25

        'set resize values
        If l_Y = 0.858 Then l_intPointChangeY = 0
        If l_Y = 0.867 Then l_intPointChangeY = 0
        If l_Y = 0.917 Then l_intPointChangeY = 0   'set rezise value
        If l_Y = 0.925 Then l_intPointChangeY = 0   'set rezise value
        If l_Y = 0.992 Then l_intPointChangeY = 0
        If l_Y = 1.0# Then l_intPointChangeY = 0
        If l_Y = 1.008 Then l_intPointChangeY = 0
        If l_Y = 1.017 Then l_intPointChangeY = 0

        If l_Y = 1.075 Then l_intPointChangeY = 25
        If l_Y > 1.25 Then l_intPointChangeY = 50
        If l_Y > 1.483 Then l_intPointChangeY = 25
        If l_Y > 1.525 Then l_intPointChangeY = 50
        If l_Y = 1.675 Then l_intPointChangeY = 75
        If l_Y = 1.683 Then l_intPointChangeY = 75
        If l_Y = 1.717 Then l_intPointChangeY = 75

        If l_Y > 1.717 Then l_intPointChangeY = 75

        If l_Y > 1.808 Then l_intPointChangeY = 100
        If l_Y > 1.908 Then l_intPointChangeY = 75
        If l_Y > 2.008 Then l_intPointChangeY = 50
        If l_Y > 2.033 Then l_intPointChangeY = 75
        If l_Y > 2.083 Then l_intPointChangeY = 100
        If l_Y > 2.308 Then l_intPointChangeY = 75
        If l_Y > 2.392 Then l_intPointChangeY = 50
        If l_Y > 2.45 Then l_intPointChangeY = 100
        If l_Y > 2.458 Then l_intPointChangeY = 125

        ' Scaling runs only when at least one ratio differs from 1, so a form already at the
        ' design ratio keeps its layout untouched.
        If Not l_X = 1 Or Not l_Y = 1 Then
            For Each Ctrl As Control In Me.Controls
                ' The full type name is compared without regard to case, so only exact Panel and
                ' GroupBox instances keep their fonts. Subclasses of those types have different
                ' names and are still rescaled.
                If Not UCase(Ctrl.GetType.ToString) = UCase("System.Windows.Forms.Panel") And Not UCase(Ctrl.GetType.ToString) = UCase("System.Windows.Forms.GroupBox") Then
                    Dim NewSize As Short
                    ' NewSize is a Short, so the scaled size is rounded to a whole point. For
                    ' example, 8.25 times 0.8 is 6.6, which becomes 7.
                    NewSize = Ctrl.Font.Size * l_Y
                    Ctrl.Font = New Font(Ctrl.Font.FontFamily, NewSize, Ctrl.Font.Style)
                End If

                ' Point takes Integer coordinates, so each scaled Double position is rounded to
                ' whole pixels.
                Ctrl.Location = New Point(Ctrl.Location.X * l_X, Ctrl.Location.Y * l_Y)
                If UCase(Ctrl.GetType.ToString) = UCase("System.Windows.Forms.ListBox") Then
                    ' List boxes get extra height equal to their new font size times l_X. For
                    ' example, a height of 100 with l_Y of 1.2, a font of 10 and l_X of 1.25 gives
                    ' 120 plus 12.5, which rounds to 132.
                    Ctrl.Height = Ctrl.Size.Height * l_Y + (Ctrl.Font.Size) * l_X
                    Ctrl.Width = Ctrl.Size.Width * l_X
                Else
                    Ctrl.Height = Ctrl.Size.Height * l_Y
                    Ctrl.Width = Ctrl.Size.Width * l_X
                End If
                ' DoEvents processes pending window messages after each control, so the form
                ' repaints while a long resize is in progress.
                System.Windows.Forms.Application.DoEvents()

            Next

            ' Me.Controls holds only top-level controls, so the children of GroupBox1 need their
            ' own pass with the same rules. The group box itself was already moved and sized in
            ' the first loop, with its font left alone.
            For Each Ctrl As Control In GroupBox1.Controls
                If Not UCase(Ctrl.GetType.ToString) = UCase("System.Windows.Forms.Panel") And Not UCase(Ctrl.GetType.ToString) = UCase("System.Windows.Forms.GroupBox") Then
                    Dim NewSize As Short
                    NewSize = Ctrl.Font.Size * l_Y
                    Ctrl.Font = New Font(Ctrl.Font.FontFamily, NewSize, Ctrl.Font.Style)
                End If
                Ctrl.Location = New Point(Ctrl.Location.X * l_X, Ctrl.Location.Y * l_Y)
                If UCase(Ctrl.GetType.ToString) = UCase("System.Windows.Forms.ListBox") Then

                    Ctrl.Height = Ctrl.Size.Height * l_Y + (Ctrl.Font.Size) * l_X
                    Ctrl.Width = Ctrl.Size.Width * l_X
                Else
                    Ctrl.Height = Ctrl.Size.Height * l_Y
                    Ctrl.Width = Ctrl.Size.Width * l_X
                End If


                System.Windows.Forms.Application.DoEvents()

            Next

            ' Same pass for the controls inside Panel1, which the first loop moved and sized as a
            ' single control.
            For Each Ctrl As Control In Panel1.Controls
                If Not UCase(Ctrl.GetType.ToString) = UCase("System.Windows.Forms.Panel") And Not UCase(Ctrl.GetType.ToString) = UCase("System.Windows.Forms.GroupBox") Then
                    Dim NewSize As Short
                    NewSize = Ctrl.Font.Size * l_Y
                    Ctrl.Font = New Font(Ctrl.Font.FontFamily, NewSize, Ctrl.Font.Style)
                End If

                Ctrl.Location = New Point(Ctrl.Location.X * l_X, Ctrl.Location.Y * l_Y)
                If UCase(Ctrl.GetType.ToString) = UCase("System.Windows.Forms.ListBox") Then
                    Ctrl.Height = Ctrl.Size.Height * l_Y + (Ctrl.Font.Size) * l_X
                    Ctrl.Width = Ctrl.Size.Width * l_X
                Else
                    Ctrl.Height = Ctrl.Size.Height * l_Y
                    Ctrl.Width = Ctrl.Size.Width * l_X
                End If

                System.Windows.Forms.Application.DoEvents()

            Next


        End If
        'end of resize

    End Sub

    Private Sub Password()

        Dim l_intSuccess As Short
        Dim l_strTempMessage As String
        Dim l_strTempTitle As String
        Dim l_strMessage As String

        ' An empty stored password skips the prompt entirely and leaves the form open.
        If p_strPassword(1) = "" Then
            l_intSuccess = 1
            Exit Sub
        End If

        l_intSuccess = 0

        l_strTempMessage = "Password Required - Please Enter Password:"
        l_strTempTitle = "Password Required"

        ' InputBox returns an empty string when the user cancels or enters nothing.
        l_strMessage = InputBox(l_strTempMessage, l_strTempTitle)

        If l_strMessage = p_strPassword(1) Then l_intSuccess = 1

        ' The error box appears only when something was typed. A cancel or a blank entry fails
        ' without a message and closes the form.
        If l_intSuccess = 0 And l_strMessage > "" Then MsgBox("Invalid Password")

        If l_intSuccess = 0 Then
            ' The flag is set before Close, so it already reads 1 by the time the form's closing
            ' runs.
            p_shoDontCloseMain = 1
            Me.Close()
            Exit Sub
        End If

    End Sub

    Private Sub cmdShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShow.Click

        ' The button caption always names the action the next click will take.
        If Panel1.Visible = True Then
            Panel1.Visible = False
            cmdShow.Text = "Show History"
        Else
            Panel1.Visible = True
            cmdShow.Text = "Hide History"
        End If

    End Sub
    Private Sub PopulateSearchList()

        Dim l_strSQL As String
        Dim i As Short
        Dim l_strDate As String
        Dim l_strDescription As String
        Dim l_strAmount As String
        Dim l_strLocation As String
        Dim l_strBalance As String
        Dim l_strAutoNumber As String

        lstSearches.Items.Clear()

        ' The ? placeholder is an OleDb positional parameter, so the order in which parameters are
        ' added matters and the name given to AddWithValue does not. A Nothing company ID is
        ' passed as an empty string.
        l_strSQL = "SELECT Searches.* FROM Searches"
        l_strSQL = l_strSQL & " WHERE CompanyID = ?"
        l_strSQL = l_strSQL & " ORDER BY PaymentDate DESC;"

        ' The connection is reopened through GetConnection4 when it is Closed or Broken. Any other
        ' state is used as it is.
        If m_Connection4.State = ConnectionState.Closed Or m_Connection4.State = ConnectionState.Broken Then
            GetConnection4()
        End If

        m_daDataAdapter = New OleDb.OleDbDataAdapter(l_strSQL, m_Connection4)
        m_daDataAdapter.SelectCommand.Parameters.AddWithValue("CompanyID", If(p_strCompanyID, ""))
        ' Fill appends to an existing DataTable, so clearing first keeps rows from an earlier
        ' query out of this list.
        m_recSelect.Clear()
        m_daDataAdapter.Fill(m_recSelect)

        If m_recSelect.Rows.Count > 0 Then

            For i = 0 To m_recSelect.Rows.Count - 1

                l_strDescription = m_recSelect.Rows(i).Item("Description").ToString
                l_strDate = m_recSelect.Rows(i).Item("PaymentDate").ToString
                l_strAmount = m_recSelect.Rows(i).Item("Amount").ToString
                l_strAutoNumber = m_recSelect.Rows(i).Item("AutoNumber").ToString

                ' Each line is built in fixed columns. The date is padded and cut to 10
                ' characters, followed by 2 spaces. The currency text then takes only the next 8
                ' characters, so a value such as "$1,234.56" shows as "$1,234.5". The description
                ' starts at column 21. CDate raises an exception if PaymentDate is empty or cannot
                ' be parsed.
                l_strLocation = CDate(l_strDate) & Space(10)
                l_strLocation = Strings.Left(l_strLocation, 10) & Space(2) & FormatCurrency(l_strAmount) & Space(20)
                ' The AutoNumber goes after 100 spaces and a "#", which keeps it out of the
                ' visible width while its value stays recoverable from the text after the last
                ' "#".
                l_strLocation = Strings.Left(l_strLocation, 20) & l_strDescription & Space(100) & "#" & l_strAutoNumber

                lstSearches.Items.Add(l_strLocation)

            Next i
        End If

        'as well get balanceSearch
        l_strSQL = "SELECT BalanceSearch FROM RPSUsers"
        l_strSQL = l_strSQL & " WHERE CompanyID = ?;"

        If m_Connection4.State = ConnectionState.Closed Or m_Connection4.State = ConnectionState.Broken Then
            GetConnection4()
        End If

        m_daDataAdapter = New OleDb.OleDbDataAdapter(l_strSQL, m_Connection4)
        m_daDataAdapter.SelectCommand.Parameters.AddWithValue("CompanyID", If(p_strCompanyID, ""))
        m_recSelect.Clear()
        m_daDataAdapter.Fill(m_recSelect)

        ' The label shows $0.00 when no RPSUsers row matches. When a row exists, an empty
        ' BalanceSearch is read as 0 and kept in m_decBalanceSearch before it is formatted.
        lblBalanceSearch.Text = "$0.00"
        If m_recSelect.Rows.Count > 0 Then
            ' m_decBalanceSearch is reset and assigned only when a row is found, so with no
            ' matching row it keeps its previous value.
            m_decBalanceSearch = 0
            l_strBalance = m_recSelect.Rows(0).Item("BalanceSearch").ToString
            If l_strBalance = "" Then l_strBalance = "0"
            m_decBalanceSearch = CDec(l_strBalance)
            lblBalanceSearch.Text = FormatCurrency(m_decBalanceSearch)
        End If

    End Sub

    Private Sub PopulateSoftwareList()

        Dim l_strSQL As String
        Dim i As Short
        Dim l_strDate As String
        Dim l_strDescription As String
        Dim l_strAmount As String
        Dim l_strLocation As String
        Dim l_strAutoNumber As String

        lstSoftware.Items.Clear()

        ' Same query, connection handling and column layout as PopulateSearchList, applied to the
        ' Payments table and lstSoftware, with no balance lookup. It also replaces the contents of
        ' the shared m_recSelect.
        l_strSQL = "SELECT Payments.* FROM Payments"
        l_strSQL = l_strSQL & " WHERE CompanyID = ?"
        l_strSQL = l_strSQL & " ORDER BY PaymentDate DESC;"

        If m_Connection4.State = ConnectionState.Closed Or m_Connection4.State = ConnectionState.Broken Then
            GetConnection4()
        End If

        m_daDataAdapter = New OleDb.OleDbDataAdapter(l_strSQL, m_Connection4)
        m_daDataAdapter.SelectCommand.Parameters.AddWithValue("CompanyID", If(p_strCompanyID, ""))
        m_recSelect.Clear()
        m_daDataAdapter.Fill(m_recSelect)

        If m_recSelect.Rows.Count > 0 Then

            For i = 0 To m_recSelect.Rows.Count - 1

                l_strDescription = m_recSelect.Rows(i).Item("Description").ToString
                l_strDate = m_recSelect.Rows(i).Item("PaymentDate").ToString
                l_strAmount = m_recSelect.Rows(i).Item("Amount").ToString
                l_strAutoNumber = m_recSelect.Rows(i).Item("AutoNumber").ToString

                ' Same fixed-column line as the search list: a 10-character date, 2 spaces, 8
                ' characters of currency, then the description, 100 spaces, "#" and the
                ' AutoNumber.
                l_strLocation = CDate(l_strDate) & Space(10)
                l_strLocation = Strings.Left(l_strLocation, 10) & Space(2) & FormatCurrency(l_strAmount) & Space(20)
                l_strLocation = Strings.Left(l_strLocation, 20) & l_strDescription & Space(100) & "#" & l_strAutoNumber

                lstSoftware.Items.Add(l_strLocation)

            Next i

        End If

    End Sub


End Class
