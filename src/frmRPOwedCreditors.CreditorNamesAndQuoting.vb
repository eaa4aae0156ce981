' Lists creditors from whichever of five databases p_shoDataBase selects, lets the user pick one,
' and prepares member strings for use inside SQL text. PopulateCreditorNames runs a query through
' the shared m_daDataAdapter into the shared table m_recSelect and packs each creditor's name and
' ID into one list entry. The mouse-click handler splits that entry back apart into the two
' labels. OnlineSQL rewrites bare TRUE and FALSE literals in m_strSQL as quoted text, and
' CheckCreditor and CheckAccount double every apostrophe in the creditor and account fields in
' place. A timer steps the progress bar in a loop while other work runs.
Imports System.Management
Imports System.Math

Partial Public Class frmRPOwedCreditors
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds one packed string per creditor in the form name, 100 spaces, "#", ID, plus a final
    ''' "&lt;Print All&gt;" entry; the click handler depends on that layout.
    ''' </summary>
    Public WithEvents lstCreditorNames As ListBox
    ''' <summary>
    ''' Receives the trimmed creditor name split off the selected list entry.
    ''' </summary>
    Public WithEvents lblCreditorName As Label
    ''' <summary>
    ''' Receives the text after the last "#" of the selected entry, which is the creditor ID or
    ''' "ALL".
    ''' </summary>
    Public WithEvents lblIdNumber As Label

    ''' <summary>
    ''' Advances the shared counter on each tick; when it reaches 101 it resets to 0, so the bar
    ''' cycles through 1 to 100 and then 0.
    ''' </summary>
    Private Sub Timer4_Tick(sender As Object, e As EventArgs) Handles Timer4.Tick
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > 100 Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
    End Sub

    ''' <summary>
    ''' Rewrites m_strSQL in place so that TRUE and FALSE after "=", "," and "&lt;&gt;" become the
    ''' quoted strings 'TRUE' and 'FALSE'. Matching uses UCase, so "= true" also becomes "= 'TRUE'".
    ''' Only the five patterns below are rewritten.
    ''' </summary>
    Private Sub OnlineSQL()

        Dim intI As Short

        ' Each loop replaces the first match and searches again until InStr returns 0. The loop
        ' always ends because the replaced text ("= 'TRUE'") no longer contains the pattern being
        ' searched for.
        Do

            intI = InStr(UCase(m_strSQL), "= TRUE")
            If intI > 0 Then

                ' Keeps the text before the match, inserts the quoted literal, and keeps
                ' everything after the 6-character "= TRUE". For "a = TRUE AND b" (length 14),
                ' InStr gives 3, so Left keeps "a ", Right keeps 14 - 3 - 5 = 6 characters, " AND
                ' b", and the result is "a = 'TRUE' AND b".
                m_strSQL = Strings.Left(m_strSQL, intI - 1) & "= " & "'TRUE'" & Strings.Right(m_strSQL, Len(m_strSQL) - intI - 5)

            End If

        Loop Until intI = 0

        Do

            intI = InStr(UCase(m_strSQL), ", TRUE")
            If intI > 0 Then

                m_strSQL = Strings.Left(m_strSQL, intI - 1) & ", " & "'TRUE'" & Strings.Right(m_strSQL, Len(m_strSQL) - intI - 5)

            End If

        Loop Until intI = 0

        Do

            intI = InStr(UCase(m_strSQL), "= FALSE")
            If intI > 0 Then

                ' "= FALSE" is 7 characters, so the tail length subtracts 6 here instead of 5. For
                ' "x = FALSE" (length 9), InStr gives 3 and Right keeps 9 - 3 - 6 = 0 characters.
                m_strSQL = Strings.Left(m_strSQL, intI - 1) & "= " & "'FALSE'" & Strings.Right(m_strSQL, Len(m_strSQL) - intI - 6)


            End If

        Loop Until intI = 0

        Do

            intI = InStr(UCase(m_strSQL), ", FALSE")
            If intI > 0 Then

                m_strSQL = Strings.Left(m_strSQL, intI - 1) & ", " & "'FALSE'" & Strings.Right(m_strSQL, Len(m_strSQL) - intI - 6)

            End If

        Loop Until intI = 0

        Do

            intI = InStr(UCase(m_strSQL), "<> FALSE")
            If intI > 0 Then

                ' "<> FALSE" is 8 characters, so the tail length subtracts 7.
                m_strSQL = Strings.Left(m_strSQL, intI - 1) & "<> " & "'FALSE'" & Strings.Right(m_strSQL, Len(m_strSQL) - intI - 7)

            End If

        Loop Until intI = 0

    End Sub

    ''' <summary>
    ''' Fills lstCreditorNames from the Creditors table, using the database number in p_shoDataBase
    ''' to choose the connection and whether to filter by online ID.
    ''' </summary>
    Private Sub PopulateCreditorNames()
        Cursor.Current = Cursors.WaitCursor

        Dim shoDataBase As Short
        Dim lngI As Long
        Dim strValue As String
        Dim strCn As String
        Dim strName As String

        shoDataBase = p_shoDataBase

        lstCreditorNames.Items.Clear()

        strCn = "SELECT C_CreditorsIDName, idnumber FROM Creditors"

        ' Databases 2 to 5 are filtered to a single online ID through a positional "?"
        ' placeholder. Database 1 receives only the closing ";" in its Case below.
        If shoDataBase > 1 Then
            strCn = strCn & " WHERE OnlineID = ?;"
        End If

        ' Values of p_shoDataBase other than 1 to 5 match no Case, so no new adapter is built and
        ' m_daDataAdapter is left as it was.
        Select Case shoDataBase

            Case 1

                strCn = strCn & ";"

                ' A connection is obtained again only when it is Closed or Broken; any other
                ' state, such as Open, uses the existing connection.
                If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then

                    GetConnection()

                End If

                m_daDataAdapter = New OleDb.OleDbDataAdapter(strCn, m_Connection)

            Case 2

                If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then

                    GetConnectionDB2()

                End If

                m_daDataAdapter = New OleDb.OleDbDataAdapter(strCn, m_ConnectionDB2)

            Case 3

                If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then

                    GetConnectionDB3()

                End If

                m_daDataAdapter = New OleDb.OleDbDataAdapter(strCn, m_ConnectionDB3)

            Case 4

                If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then

                    GetConnectionDB4()

                End If

                m_daDataAdapter = New OleDb.OleDbDataAdapter(strCn, m_ConnectionDB4)

            Case 5

                If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then

                    GetConnectionDB5()

                End If

                m_daDataAdapter = New OleDb.OleDbDataAdapter(strCn, m_ConnectionDB5)

        End Select

        ' OleDb binds parameters by position, so the "@OnlineID" name is only a label and this
        ' single value fills the one "?". The ID comes from p_strOnlineID at the same index as the
        ' database number.
        If shoDataBase > 1 Then
            m_daDataAdapter.SelectCommand.Parameters.AddWithValue("@OnlineID", p_strOnlineID(shoDataBase))
        End If

        ' Fill adds rows to the table, so clearing it first keeps rows from an earlier query out
        ' of the list.
        m_recSelect.Clear()

        m_daDataAdapter.Fill(m_recSelect)

        ' When the query returns no rows the list stays empty and no "<Print All>" entry is added.
        If m_recSelect.Rows.Count > 0 Then

            For lngI = 0 To m_recSelect.Rows.Count - 1

                strValue = Trim(m_recSelect.Rows(lngI).Item("idnumber").ToString())
                strName = Trim(m_recSelect.Rows(lngI).Item("C_CreditorsIDName").ToString())

                ' Each entry is the name, 100 spaces and then "#" plus the ID. The padding pushes
                ' the ID past the visible width of the list. The click handler cuts the entry at
                ' the last "#" and trims the padding off the name.
                strCn = strName & Space(100) & "#" & strValue

                lstCreditorNames.Items.Add(strCn)

            Next lngI

            ' Uses the same padded layout so the click handler yields "<Print All>" as the name
            ' and "ALL" as the ID.
            strCn = "<Print All>" & Space(100) & "#" & "ALL"

            lstCreditorNames.Items.Add(strCn)

        End If

        Cursor.Current = Cursors.Default

    End Sub

    ''' <summary>
    ''' Splits the selected entry back into name and ID. This relies on the "#" separator that
    ''' PopulateCreditorNames writes before the ID.
    ''' </summary>
    Private Sub lstCreditorNames_MouseClick(sender As Object, e As MouseEventArgs) Handles lstCreditorNames.MouseClick

        Dim strName As String
        Dim strValue As String

        ' A click on an empty area leaves SelectedIndex at -1, and the labels keep their previous
        ' text.
        If lstCreditorNames.SelectedIndex > -1 Then
            strName = lstCreditorNames.Text
            ' Takes the text after the last "#". For "Acme" + 100 spaces + "#42" (length 107),
            ' InStrRev returns 105 and Right keeps 107 - 105 = 2 characters, "42".
            strValue = Strings.Right(strName, Len(strName) - InStrRev(strName, "#"))
            ' Takes everything before the last "#", so a name that itself contains "#" stays
            ' whole. Trim then removes the 100 padding spaces.
            strName = Strings.Left(lstCreditorNames.Text, InStrRev(lstCreditorNames.Text, "#") - 1)

            lblCreditorName.Text = Trim(strName)
            lblIdNumber.Text = Trim(strValue)

        End If

    End Sub

    ''' <summary>
    ''' Doubles every apostrophe in each creditor field so the value can be placed inside a
    ''' single-quoted SQL literal. For example, "O'Brien" becomes "O''Brien". Each value must pass
    ''' through this only once: a second pass would turn "''" into "''''".
    ''' </summary>
    Private Sub CheckCreditor()

        Dim strText As String
        Dim strChar As String
        Dim strName As String
        Dim shoI As Short
        Dim shoLen As Short

        strText = m_strC_CreditorsIDName

        ' Fields with no apostrophe, including empty ones, are skipped and left unchanged. VB's
        ' InStr also returns 0 for Nothing, so a Nothing field is skipped as well.
        If InStr(strText, "'") > 0 Then

            strName = ""

            shoLen = Len(strText)

            ' Rebuilds the string one character at a time, adding an extra "'" before each
            ' apostrophe is copied, so the count of apostrophes doubles and all other characters
            ' stay in order.
            For shoI = 1 To shoLen

                strChar = Mid(strText, shoI, 1)

                If strChar = "'" Then

                    strName = strName & "'"

                End If

                strName = strName & strChar

            Next shoI

            m_strC_CreditorsIDName = strName

        End If

        strText = m_strC_PrimaryLastName

        If InStr(strText, "'") > 0 Then

            strName = ""

            shoLen = Len(strText)

            For shoI = 1 To shoLen

                strChar = Mid(strText, shoI, 1)

                If strChar = "'" Then

                    strName = strName & "'"

                End If

                strName = strName & strChar

            Next shoI

            m_strC_PrimaryLastName = strName

        End If

        strText = m_strC_PrimaryFirstName

        If InStr(strText, "'") > 0 Then

            strName = ""

            shoLen = Len(strText)

            For shoI = 1 To shoLen

                strChar = Mid(strText, shoI, 1)

                If strChar = "'" Then

                    strName = strName & "'"

                End If

                strName = strName & strChar

            Next shoI

            m_strC_PrimaryFirstName = strName

        End If

        strText = m_strC_PrimaryMailname

        If InStr(strText, "'") > 0 Then

            strName = ""

            shoLen = Len(strText)

            For shoI = 1 To shoLen

                strChar = Mid(strText, shoI, 1)

                If strChar = "'" Then

                    strName = strName & "'"

                End If

                strName = strName & strChar

            Next shoI

            m_strC_PrimaryMailname = strName

        End If

        strText = m_strC_PrimaryMailname2

        If InStr(strText, "'") > 0 Then

            strName = ""

            shoLen = Len(strText)

            For shoI = 1 To shoLen

                strChar = Mid(strText, shoI, 1)

                If strChar = "'" Then

                    strName = strName & "'"

                End If

                strName = strName & strChar

            Next shoI

            m_strC_PrimaryMailname2 = strName

        End If

        ' The same doubling is applied to the contact fields (email, phones, address lines, city,
        ' state, zip) because any of them may also be written into SQL text.
        strText = m_strC_PrimaryEmail

        If InStr(strText, "'") > 0 Then

            strName = ""

            shoLen = Len(strText)

            For shoI = 1 To shoLen

                strChar = Mid(strText, shoI, 1)

                If strChar = "'" Then

                    strName = strName & "'"

                End If

                strName = strName & strChar

            Next shoI

            m_strC_PrimaryEmail = strName

        End If

        strText = m_strC_PrimaryPhone1

        If InStr(strText, "'") > 0 Then

            strName = ""

            shoLen = Len(strText)

            For shoI = 1 To shoLen

                strChar = Mid(strText, shoI, 1)

                If strChar = "'" Then

                    strName = strName & "'"

                End If

                strName = strName & strChar

            Next shoI

            m_strC_PrimaryPhone1 = strName

        End If

        strText = m_strC_PrimaryPhone2

        If InStr(strText, "'") > 0 Then

            strName = ""

            shoLen = Len(strText)

            For shoI = 1 To shoLen

                strChar = Mid(strText, shoI, 1)

                If strChar = "'" Then

                    strName = strName & "'"

                End If

                strName = strName & strChar

            Next shoI

            m_strC_PrimaryPhone2 = strName

        End If

        strText = m_strC_PrimaryAddress1

        If InStr(strText, "'") > 0 Then

            strName = ""

            shoLen = Len(strText)

            For shoI = 1 To shoLen

                strChar = Mid(strText, shoI, 1)

                If strChar = "'" Then

                    strName = strName & "'"

                End If

                strName = strName & strChar

            Next shoI

            m_strC_PrimaryAddress1 = strName

        End If

        strText = m_strC_PrimaryAddress2

        If InStr(strText, "'") > 0 Then

            strName = ""

            shoLen = Len(strText)

            For shoI = 1 To shoLen

                strChar = Mid(strText, shoI, 1)

                If strChar = "'" Then

                    strName = strName & "'"

                End If

                strName = strName & strChar

            Next shoI

            m_strC_PrimaryAddress2 = strName

        End If

        strText = m_strC_PrimaryCity

        If InStr(strText, "'") > 0 Then

            strName = ""

            shoLen = Len(strText)

            For shoI = 1 To shoLen

                strChar = Mid(strText, shoI, 1)

                If strChar = "'" Then

                    strName = strName & "'"

                End If

                strName = strName & strChar

            Next shoI

            m_strC_PrimaryCity = strName

        End If

        strText = m_strC_PrimaryState

        If InStr(strText, "'") > 0 Then

            strName = ""

            shoLen = Len(strText)

            For shoI = 1 To shoLen

                strChar = Mid(strText, shoI, 1)

                If strChar = "'" Then

                    strName = strName & "'"

                End If

                strName = strName & strChar

            Next shoI

            m_strC_PrimaryState = strName

        End If

        strText = m_strC_PrimaryZip

        If InStr(strText, "'") > 0 Then

            strName = ""

            shoLen = Len(strText)

            For shoI = 1 To shoLen

                strChar = Mid(strText, shoI, 1)

                If strChar = "'" Then

                    strName = strName & "'"

                End If

                strName = strName & strChar

            Next shoI

            m_strC_PrimaryZip = strName

        End If

    End Sub

    ''' <summary>
    ''' Applies the same apostrophe doubling to the account, party, court and county fields. Like
    ''' CheckCreditor, it changes the members in place and must run only once per value before they
    ''' are placed into SQL.
    ''' </summary>
    Private Sub CheckAccount()

        Dim strText As String
        Dim strChar As String
        Dim strName As String
        Dim shoI As Short
        Dim shoLen As Short

        strText = m_strReasonForClose

        ' A close reason with no apostrophe is left as it is. Otherwise each "'" is doubled
        ' exactly as in CheckCreditor.
        If InStr(strText, "'") > 0 Then

            strName = ""

            shoLen = Len(strText)

            For shoI = 1 To shoLen

                strChar = Mid(strText, shoI, 1)

                If strChar = "'" Then

                    strName = strName & "'"

                End If

                strName = strName & strChar

            Next shoI

            m_strReasonForClose = strName

        End If

        strText = m_strCasenumber

        If InStr(strText, "'") > 0 Then

            strName = ""

            shoLen = Len(strText)

            For shoI = 1 To shoLen

                strChar = Mid(strText, shoI, 1)

                If strChar = "'" Then

                    strName = strName & "'"

                End If

                strName = strName & strChar

            Next shoI

            m_strCasenumber = strName

        End If

        strText = m_strJC_Agreement_Name

        If InStr(strText, "'") > 0 Then

            strName = ""

            shoLen = Len(strText)

            For shoI = 1 To shoLen

                strChar = Mid(strText, shoI, 1)

                If strChar = "'" Then

                    strName = strName & "'"

                End If

                strName = strName & strChar

            Next shoI

            m_strJC_Agreement_Name = strName

        End If

        strText = m_strJD_Agreement_Name

        If InStr(strText, "'") > 0 Then

            strName = ""

            shoLen = Len(strText)

            For shoI = 1 To shoLen

                strChar = Mid(strText, shoI, 1)

                If strChar = "'" Then

                    strName = strName & "'"

                End If

                strName = strName & strChar

            Next shoI

            m_strJD_Agreement_Name = strName

        End If

        ' The three P name lines and the P address lines are each handled on their own. A quote in
        ' one line does not affect the others.
        strText = m_strPNameLine1

        If InStr(strText, "'") > 0 Then

            strName = ""

            shoLen = Len(strText)

            For shoI = 1 To shoLen

                strChar = Mid(strText, shoI, 1)

                If strChar = "'" Then

                    strName = strName & "'"

                End If

                strName = strName & strChar

            Next shoI

            m_strPNameLine1 = strName

        End If

        strText = m_strPNameLine2

        If InStr(strText, "'") > 0 Then

            strName = ""

            shoLen = Len(strText)

            For shoI = 1 To shoLen

                strChar = Mid(strText, shoI, 1)

                If strChar = "'" Then

                    strName = strName & "'"

                End If

                strName = strName & strChar

            Next shoI

            m_strPNameLine2 = strName

        End If

        strText = m_strPNameLine3

        If InStr(strText, "'") > 0 Then

            strName = ""

            shoLen = Len(strText)

            For shoI = 1 To shoLen

                strChar = Mid(strText, shoI, 1)

                If strChar = "'" Then

                    strName = strName & "'"

                End If

                strName = strName & strChar

            Next shoI

            m_strPNameLine3 = strName

        End If

        strText = m_strPlain1Address

        If InStr(strText, "'") > 0 Then

            strName = ""

            shoLen = Len(strText)

            For shoI = 1 To shoLen

                strChar = Mid(strText, shoI, 1)

                If strChar = "'" Then

                    strName = strName & "'"

                End If

                strName = strName & strChar

            Next shoI

            m_strPlain1Address = strName

        End If

        strText = m_strPlain2Address

        If InStr(strText, "'") > 0 Then

            strName = ""

            shoLen = Len(strText)

            For shoI = 1 To shoLen

                strChar = Mid(strText, shoI, 1)

                If strChar = "'" Then

                    strName = strName & "'"

                End If

                strName = strName & strChar

            Next shoI

            m_strPlain2Address = strName

        End If

        strText = m_strPlain3Address

        If InStr(strText, "'") > 0 Then

            strName = ""

            shoLen = Len(strText)

            For shoI = 1 To shoLen

                strChar = Mid(strText, shoI, 1)

                If strChar = "'" Then

                    strName = strName & "'"

                End If

                strName = strName & strChar

            Next shoI

            m_strPlain3Address = strName

        End If

        ' The D name lines and D address lines follow the same pattern, each doubled only when it
        ' holds an apostrophe.
        strText = m_strDNameLine1

        If InStr(strText, "'") > 0 Then

            strName = ""

            shoLen = Len(strText)

            For shoI = 1 To shoLen

                strChar = Mid(strText, shoI, 1)

                If strChar = "'" Then

                    strName = strName & "'"

                End If

                strName = strName & strChar

            Next shoI

            m_strDNameLine1 = strName

        End If

        strText = m_strDNameLine2

        If InStr(strText, "'") > 0 Then

            strName = ""

            shoLen = Len(strText)

            For shoI = 1 To shoLen

                strChar = Mid(strText, shoI, 1)

                If strChar = "'" Then

                    strName = strName & "'"

                End If

                strName = strName & strChar

            Next shoI

            m_strDNameLine2 = strName

        End If

        strText = m_strDNameLine3

        If InStr(strText, "'") > 0 Then

            strName = ""

            shoLen = Len(strText)

            For shoI = 1 To shoLen

                strChar = Mid(strText, shoI, 1)

                If strChar = "'" Then

                    strName = strName & "'"

                End If

                strName = strName & strChar

            Next shoI

            m_strDNameLine3 = strName

        End If

        strText = m_strDef1Address

        If InStr(strText, "'") > 0 Then

            strName = ""

            shoLen = Len(strText)

            For shoI = 1 To shoLen

                strChar = Mid(strText, shoI, 1)

                If strChar = "'" Then

                    strName = strName & "'"

                End If

                strName = strName & strChar

            Next shoI

            m_strDef1Address = strName

        End If

        strText = m_strDef2Address

        If InStr(strText, "'") > 0 Then

            strName = ""

            shoLen = Len(strText)

            For shoI = 1 To shoLen

                strChar = Mid(strText, shoI, 1)

                If strChar = "'" Then

                    strName = strName & "'"

                End If

                strName = strName & strChar

            Next shoI

            m_strDef2Address = strName

        End If

        strText = m_strDef3Address

        If InStr(strText, "'") > 0 Then

            strName = ""

            shoLen = Len(strText)

            For shoI = 1 To shoLen

                strChar = Mid(strText, shoI, 1)

                If strChar = "'" Then

                    strName = strName & "'"

                End If

                strName = strName & strChar

            Next shoI

            m_strDef3Address = strName

        End If

        ' The court and the county prefix, postfix and name are escaped separately, so each keeps
        ' its own doubled quotes when it is later joined into SQL.
        strText = m_strCourt

        If InStr(strText, "'") > 0 Then

            strName = ""

            shoLen = Len(strText)

            For shoI = 1 To shoLen

                strChar = Mid(strText, shoI, 1)

                If strChar = "'" Then

                    strName = strName & "'"

                End If

                strName = strName & strChar

            Next shoI

            m_strCourt = strName

        End If

        strText = m_strCounty_Prefix

        If InStr(strText, "'") > 0 Then

            strName = ""

            shoLen = Len(strText)

            For shoI = 1 To shoLen

                strChar = Mid(strText, shoI, 1)

                If strChar = "'" Then

                    strName = strName & "'"

                End If

                strName = strName & strChar

            Next shoI

            m_strCounty_Prefix = strName

        End If

        strText = m_strCounty_Postfix

        If InStr(strText, "'") > 0 Then

            strName = ""

            shoLen = Len(strText)

            For shoI = 1 To shoLen

                strChar = Mid(strText, shoI, 1)

                If strChar = "'" Then

                    strName = strName & "'"

                End If

                strName = strName & strChar

            Next shoI

            m_strCounty_Postfix = strName

        End If

        strText = m_strCounty

        If InStr(strText, "'") > 0 Then

            strName = ""

            shoLen = Len(strText)

            For shoI = 1 To shoLen

                strChar = Mid(strText, shoI, 1)

                If strChar = "'" Then

                    strName = strName & "'"

                End If

                strName = strName & strChar

            Next shoI

            m_strCounty = strName

        End If

        ' The upper-case county copy is escaped on its own. If it was built from m_strCounty after
        ' that field was escaped, its apostrophes are doubled a second time here.
        strText = m_strCountyUpperCase

        If InStr(strText, "'") > 0 Then

            strName = ""

            shoLen = Len(strText)

            For shoI = 1 To shoLen

                strChar = Mid(strText, shoI, 1)

                If strChar = "'" Then

                    strName = strName & "'"

                End If

                strName = strName & strChar

            Next shoI

            m_strCountyUpperCase = strName

        End If

        ' The account-level state is separate from the creditor's m_strC_PrimaryState, which
        ' CheckCreditor handles.
        strText = m_strState

        If InStr(strText, "'") > 0 Then

            strName = ""

            shoLen = Len(strText)

            For shoI = 1 To shoLen

                strChar = Mid(strText, shoI, 1)

                If strChar = "'" Then

                    strName = strName & "'"

                End If

                strName = strName & strChar

            Next shoI

            m_strState = strName

        End If

    End Sub

End Class
