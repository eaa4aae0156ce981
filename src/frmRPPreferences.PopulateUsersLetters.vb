Imports System.Data.OleDb

Partial Public Class frmRPPreferences
    Inherits System.Windows.Forms.Form

  ''' <summary>
  ''' Shared by the loading methods below. Each one builds a new adapter on the connection it picks
  ''' and stores it here, so this field only ever holds the query from the latest load.
  ''' </summary>
  Private m_daDataAdapter As OleDbDataAdapter
  ''' <summary>
  ''' Change flag for the letter panel. PopulateFields sets it to 0 after it has updated every
  ''' control.
  ''' </summary>
  Private m_shoLetterChanged As Short
  ''' <summary>
  ''' Change flag for the user panel. PopulateUserFields sets it to 0 after it has updated every
  ''' control.
  ''' </summary>
  Private m_shoUserChanged As Short

  ''' <summary>
  ''' Filled at the end of PopulateUserFields, after txtUserName has been set from the loaded row.
  ''' </summary>
  Private m_strStartName As String

  ''' <summary>
  ''' OnlineSQL works on this text in place. It takes no parameters, so callers must set this field
  ''' before calling it and read the result back afterwards.
  ''' </summary>
  Private m_strSQL As String
  ''' <summary>
  ''' Compared with the loaded user name, ignoring case, to decide whether the record on screen is
  ''' this user's own.
  ''' </summary>
  Private m_strUserId As String
  ''' <summary>
  ''' Set to 1 when the loaded user matches m_strUserId. PopulateUserFields resets it to 0 on every
  ''' call.
  ''' </summary>
  Private m_shoIsOwn As Short
  ''' <summary>
  ''' PopulateFields sets this to 1 for a letter path ending in .RPT. Nothing in these methods sets
  ''' it back to 0.
  ''' </summary>
  Private m_shoIsRPT As Short

  ''' <summary>
  ''' Turns boolean literals in m_strSQL into quoted text such as 'TRUE'. Matching is
  ''' case-insensitive through UCase, but the replacement is always uppercase. Only the exact
  ''' single-space forms are found, so "=TRUE" is left as it is. Each loop repeats until InStr
  ''' returns 0. The inserted quote stops the same spot from matching again, so the loops always
  ''' end.
  ''' </summary>
  Private Sub OnlineSQL()

    Dim shoPos As Short

    Do
      shoPos = InStr(UCase(m_strSQL), "= TRUE")
      ' Worked example: "A = TRUE AND B" has length 14, and "= TRUE" is found at 3. Left(2) gives
      ' "A " and Right(14-3-5=6) gives " AND B", so the result is "A = 'TRUE' AND B". The 5 is the
      ' length of "= TRUE" minus one.
      If shoPos > 0 Then m_strSQL = Strings.Left(m_strSQL, shoPos - 1) & "= 'TRUE'" & Strings.Right(m_strSQL, Len(m_strSQL) - shoPos - 5)
    Loop Until shoPos = 0

    Do
      shoPos = InStr(UCase(m_strSQL), ", TRUE")
      ' Same rewrite for a TRUE that follows a comma, for example in a list of values.
      If shoPos > 0 Then m_strSQL = Strings.Left(m_strSQL, shoPos - 1) & ", 'TRUE'" & Strings.Right(m_strSQL, Len(m_strSQL) - shoPos - 5)
    Loop Until shoPos = 0

    Do
      shoPos = InStr(UCase(m_strSQL), "= FALSE")
      ' "= FALSE" is seven characters long, so 6 is subtracted here instead of 5.
      If shoPos > 0 Then m_strSQL = Strings.Left(m_strSQL, shoPos - 1) & "= 'FALSE'" & Strings.Right(m_strSQL, Len(m_strSQL) - shoPos - 6)
    Loop Until shoPos = 0

    Do
      shoPos = InStr(UCase(m_strSQL), ", FALSE")
      If shoPos > 0 Then m_strSQL = Strings.Left(m_strSQL, shoPos - 1) & ", 'FALSE'" & Strings.Right(m_strSQL, Len(m_strSQL) - shoPos - 6)
    Loop Until shoPos = 0

    Do
      shoPos = InStr(UCase(m_strSQL), "<> FALSE")
      ' "<> FALSE" is eight characters long, so 7 is subtracted. This pattern does not contain "=
      ' FALSE", so the earlier loop never touches it.
      If shoPos > 0 Then m_strSQL = Strings.Left(m_strSQL, shoPos - 1) & "<> 'FALSE'" & Strings.Right(m_strSQL, Len(m_strSQL) - shoPos - 7)
    Loop Until shoPos = 0

  End Sub

  ''' <summary>
  ''' Loads the NonScheduledLetters row whose LetterPath equals txtLetterPath.Text into the shared
  ''' m_recSelect table. It then fills the name, the path label and the eight option boxes. At least
  ''' one row must match, because Rows(0) is read without checking the count. If several rows match,
  ''' only the first is used.
  ''' </summary>
  Private Sub PopulateFields()

    Dim strSQL As String

    Dim strText As String

    strSQL = "SELECT NonScheduledLetters.* FROM NonScheduledLetters"
    ' OleDb uses positional ? placeholders. The path text is supplied by AddWithValue, not joined
    ' into the SQL, and the parameter name is ignored.
    strSQL = strSQL & " WHERE LetterPath = ?;"

    ' Calls GetConnection only when the connection is Closed or Broken. Any other state is used as
    ' it is.
    If (m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken) Then
      GetConnection()
    End If

    m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_Connection)
    m_daDataAdapter.SelectCommand.Parameters.AddWithValue("@LetterPath", txtLetterPath.Text)
    ' m_recSelect is shared by every loader, so it is cleared first to stop rows from an earlier
    ' query from being mixed in.
    m_recSelect.Clear()
    m_daDataAdapter.Fill(m_recSelect)

    ' Every box starts unchecked, so only columns that read TRUE further down end up checked.
    chkCourtSheriff.Checked = False
    chkOtherAddress.Checked = False
    chkGarnishees.Checked = False
    chkLoanMod.Checked = False
    chkPI.Checked = False
    chkProcessServe.Checked = False
    chkAccount.Checked = False
    chkNone.Checked = False

    strText = Trim(m_recSelect.Rows(0).Item("LetterName").ToString)
    ' Only a non-blank name replaces the text box contents. A blank field leaves whatever was
    ' shown before.
    If strText > "" Then txtLetterName.Text = strText
    strText = Trim(m_recSelect.Rows(0).Item("LetterPath").ToString)
    If strText > "" Then
      lblLetterPath.Text = strText
      ' Example: "Summary.rpt" gives ".RPT" and takes the Else branch. Other paths show the
      ' address and garnishee boxes. The loan-mod, PI and process-serve boxes are shown only when
      ' their p_shoHas…(1) flag equals 1.
      If UCase(Strings.Right(strText, 4)) <> ".RPT" Then
        lblLetterPath.Text = strText
        chkCourtSheriff.Visible = True
        chkOtherAddress.Visible = True
        chkGarnishees.Visible = True
        If p_shoHasLoanMod(1) = 1 Then
          chkLoanMod.Visible = True
        End If
        If p_shoHasPICases(1) = 1 Then
          chkPI.Visible = True
        End If
        If p_shoHasProcessServe(1) = 1 Then
          chkProcessServe.Visible = True
        End If
      Else
        ' Marks the letter as a report, clears the path label, and unchecks and hides six boxes.
        ' chkAccount and chkNone stay visible.
        m_shoIsRPT = 1
        lblLetterPath.Text = ""
        chkCourtSheriff.Checked = False
        chkOtherAddress.Checked = False
        chkGarnishees.Checked = False
        chkLoanMod.Checked = False
        chkPI.Checked = False
        chkProcessServe.Checked = False
        chkCourtSheriff.Visible = False
        chkOtherAddress.Visible = False
        chkGarnishees.Visible = False
        chkLoanMod.Visible = False
        chkPI.Visible = False
        chkProcessServe.Visible = False
      End If
    End If

    ' These reads run after the .RPT branch, so a TRUE column re-checks a box even if that branch
    ' hid it. A Boolean column's ToString gives "True", which UCase turns into "TRUE". A null
    ' gives an empty string and leaves the box unchecked.
    strText = Trim(m_recSelect.Rows(0).Item("CourtSheriff").ToString)
    If UCase(strText) = "TRUE" Then chkCourtSheriff.Checked = True

    strText = Trim(m_recSelect.Rows(0).Item("OtherAddress").ToString)
    If UCase(strText) = "TRUE" Then chkOtherAddress.Checked = True

    strText = Trim(m_recSelect.Rows(0).Item("Garnishees").ToString)
    If UCase(strText) = "TRUE" Then chkGarnishees.Checked = True

    strText = Trim(m_recSelect.Rows(0).Item("LoanMod").ToString)
    If UCase(strText) = "TRUE" Then chkLoanMod.Checked = True

    strText = Trim(m_recSelect.Rows(0).Item("PI").ToString)
    If UCase(strText) = "TRUE" Then chkPI.Checked = True

    strText = Trim(m_recSelect.Rows(0).Item("ProcessServe").ToString)
    If UCase(strText) = "TRUE" Then chkProcessServe.Checked = True

    strText = Trim(m_recSelect.Rows(0).Item("Account").ToString)
    If UCase(strText) = "TRUE" Then chkAccount.Checked = True

    strText = Trim(m_recSelect.Rows(0).Item("None").ToString)
    If UCase(strText) = "TRUE" Then chkNone.Checked = True

    ' Reset last, after every control change, so the record starts out unchanged and the save
    ' button stays off until the next edit.
    m_shoLetterChanged = 0
    cmdLetterSave.Enabled = False

  End Sub

  ''' <summary>
  ''' Loads the Users row for the name in txtUserIdNumber and fills the name, the password and
  ''' thirteen permission boxes. p_shoDataBase, from 1 to 5, chooses the connection. Above 1, the
  ''' query also filters on OnlineID using p_strOnlineID at that index. Rows(0) is read without
  ''' checking the count, so a matching row must exist.
  ''' </summary>
  Private Sub PopulateUserFields()

    Dim strSQL As String
    Dim strText As String

    strSQL = "SELECT Users.* FROM Users"
    strSQL = strSQL & " WHERE UserName = ?"
    ' Example: with p_shoDataBase = 3 the text becomes "SELECT Users.* FROM Users WHERE UserName =
    ' ? AND OnlineID = ?;".
    If p_shoDataBase > 1 Then strSQL = strSQL & " AND OnlineID = ?"
    strSQL = strSQL & ";"

    Select Case p_shoDataBase
      ' Database 1 reads users through m_Connection2, not the m_Connection that the letter methods
      ' use.
      Case 1
        If (m_Connection2.State = ConnectionState.Closed Or m_Connection2.State = ConnectionState.Broken) Then
          GetConnection2()
        End If

        m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_Connection2)

      Case 2
        If (m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken) Then
          GetConnectionDB2()
        End If

        m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB2)

      Case 3
        If (m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken) Then
          GetConnectionDB3()
        End If

        m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB3)

      Case 4
        If (m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken) Then
          GetConnectionDB4()
        End If

        m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB4)

      Case 5
        If (m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken) Then
          GetConnectionDB5()
        End If

        m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB5)

    End Select

    ' Parameters must be added in the same order as the ? marks: the user name first, then the
    ' OnlineID.
    m_daDataAdapter.SelectCommand.Parameters.AddWithValue("@UserName", txtUserIdNumber.Text)
    If p_shoDataBase > 1 Then m_daDataAdapter.SelectCommand.Parameters.AddWithValue("@OnlineID", p_strOnlineID(p_shoDataBase))

    m_recSelect.Clear()
    m_daDataAdapter.Fill(m_recSelect)

    strText = Trim(m_recSelect.Rows(0).Item("UserName").ToString)
    If strText > "" Then txtUserName.Text = strText
    strText = Trim(m_recSelect.Rows(0).Item("UserPassword").ToString)
    If strText > "" Then txtUserPassword.Text = strText

    ' Each box is cleared just before its column is read, so any value other than TRUE, including
    ' null, leaves it unchecked.
    chkAdmin.Checked = False
    strText = Trim(m_recSelect.Rows(0).Item("Admin").ToString)
    If UCase(strText) = "TRUE" Then chkAdmin.Checked = True

    chkSeeMain.Checked = False
    strText = Trim(m_recSelect.Rows(0).Item("SeeMain").ToString)
    If UCase(strText) = "TRUE" Then chkSeeMain.Checked = True

    chkAddAcc.Checked = False
    strText = Trim(m_recSelect.Rows(0).Item("AddAcc").ToString)
    If UCase(strText) = "TRUE" Then chkAddAcc.Checked = True

    chkViewCreditor.Checked = False
    strText = Trim(m_recSelect.Rows(0).Item("ViewCreditor").ToString)
    If UCase(strText) = "TRUE" Then chkViewCreditor.Checked = True

    chkAssignAcc.Checked = False
    strText = Trim(m_recSelect.Rows(0).Item("AssignAcc").ToString)
    If UCase(strText) = "TRUE" Then chkAssignAcc.Checked = True

    chkSeeRates.Checked = False
    strText = Trim(m_recSelect.Rows(0).Item("SeeRates").ToString)
    If UCase(strText) = "TRUE" Then chkSeeRates.Checked = True

    chkDeleteRecord.Checked = False
    strText = Trim(m_recSelect.Rows(0).Item("DeleteRecord").ToString)
    If UCase(strText) = "TRUE" Then chkDeleteRecord.Checked = True

    chkPrintScheduled.Checked = False
    strText = Trim(m_recSelect.Rows(0).Item("PrintScheduled").ToString)
    If UCase(strText) = "TRUE" Then chkPrintScheduled.Checked = True

    chkRestrictedDoc.Checked = False
    strText = Trim(m_recSelect.Rows(0).Item("RestrictedDoc").ToString)
    If UCase(strText) = "TRUE" Then chkRestrictedDoc.Checked = True

    ' In this table the ProcessServe column feeds chkProcessServing. PopulateFields feeds
    ' chkProcessServe from a column with the same name in NonScheduledLetters.
    chkProcessServing.Checked = False
    strText = Trim(m_recSelect.Rows(0).Item("ProcessServe").ToString)
    If UCase(strText) = "TRUE" Then chkProcessServing.Checked = True

    chkPICases.Checked = False
    strText = Trim(m_recSelect.Rows(0).Item("PICases").ToString)
    If UCase(strText) = "TRUE" Then chkPICases.Checked = True

    chkLoanModification.Checked = False
    strText = Trim(m_recSelect.Rows(0).Item("LoanMod").ToString)
    If UCase(strText) = "TRUE" Then chkLoanModification.Checked = True

    chkSeeFind.Checked = False
    strText = Trim(m_recSelect.Rows(0).Item("SeeFind").ToString)
    If UCase(strText) = "TRUE" Then chkSeeFind.Checked = True

    ' Reset only after all the boxes are set, so the loaded record counts as unsaved-free and the
    ' save button stays disabled.
    m_shoUserChanged = 0
    cmdSaveUser.Enabled = False

    m_shoIsOwn = 0

    ' When the loaded name matches m_strUserId ignoring case, renaming, log-out and delete are
    ' disabled and m_shoIsOwn is set. Nothing here re-enables those controls.
    If UCase(m_strUserId) = UCase(txtUserName.Text) Then
      txtUserName.Enabled = False
      cmdLogOut.Enabled = False
      cmdDeleteUser.Enabled = False
      m_shoIsOwn = 1
    End If

    m_strStartName = txtUserName.Text

  End Sub
  ''' <summary>
  ''' Fills lstUsers with one display line per user, and fills both assignment lists with plain
  ''' names in the same row order. Rows are filtered by OnlineID when the database number is above 1
  ''' or p_shoHasOnline equals 1.
  ''' </summary>
  Private Sub PopulateUsersList()

    Dim lngInd1 As Long
    Dim strUser As String
    Dim strSmallUser As String
    Dim strPassword As String
    Dim strLoggedIn As String

    Cursor.Current = Cursors.WaitCursor
    lstUsers.Items.Clear()
    lstAssignDeleted.Items.Clear()
    lstAssignDefault.Items.Clear()

    Dim strSQL As String
    strSQL = "SELECT UserName, UserPassword, LoggedIn FROM Users"
    ' Example: database 1 with p_shoHasOnline = 1 filters by p_strOnlineID(1) on m_ConnectionDB1.
    ' With p_shoHasOnline = 0 there is no WHERE clause, and m_Connection2 is used.
    If p_shoDataBase > 1 Or p_shoHasOnline = 1 Then
      strSQL = strSQL & " WHERE OnlineID = ?"
    End If
    strSQL = strSQL & ";"

    Select Case p_shoDataBase
      Case 1
        If p_shoHasOnline = 1 Then
          If (m_ConnectionDB1.State = ConnectionState.Closed Or m_ConnectionDB1.State = ConnectionState.Broken) Then
            GetConnectionDB1()
          End If
          m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB1)
        Else
          If (m_Connection2.State = ConnectionState.Closed Or m_Connection2.State = ConnectionState.Broken) Then
            GetConnection2()
          End If
          m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_Connection2)
        End If

      Case 2
        If (m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken) Then
          GetConnectionDB2()
        End If

        m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB2)

      Case 3
        If (m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken) Then
          GetConnectionDB3()
        End If

        m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB3)

      Case 4
        If (m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken) Then
          GetConnectionDB4()
        End If

        m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB4)

      Case 5
        If (m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken) Then
          GetConnectionDB5()
        End If

        m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB5)

    End Select

    If p_shoDataBase > 1 Or p_shoHasOnline = 1 Then
      m_daDataAdapter.SelectCommand.Parameters.AddWithValue("@OnlineID", p_strOnlineID(p_shoDataBase))
    End If

    m_recSelect.Clear()
    m_daDataAdapter.Fill(m_recSelect)
    If m_recSelect.Rows.Count > 0 Then
      For lngInd1 = 0 To m_recSelect.Rows.Count - 1
        strUser = Trim(m_recSelect.Rows(lngInd1).Item("UserName").ToString)
        strSmallUser = strUser
        strPassword = Trim(m_recSelect.Rows(lngInd1).Item("UserPassword").ToString)
        strLoggedIn = Trim(m_recSelect.Rows(lngInd1).Item("LoggedIn").ToString)
        strLoggedIn = "LoggedIn: " & strLoggedIn
        ' Padding to 20 and then cutting to 18 puts "LoggedIn:" at column 19. Example: "ann"
        ' becomes "ann" plus 15 spaces, followed by "LoggedIn: True". Names longer than 18
        ' characters are cut in this visible part.
        strUser = strUser & Space(20) : strUser = Strings.Left(strUser, 18) & strLoggedIn
        ' The 100 spaces push the password and the full, uncut name beyond the visible text. Each
        ' one is preceded by "#", so the item text ends with "#password#name".
        strUser = strUser & Space(100) & "#" & strPassword
        strUser = strUser & Space(100) & "#" & strSmallUser
        lstUsers.Items.Add(strUser)
        ' Plain names only, added in the same order as the lines in lstUsers.
        lstAssignDeleted.Items.Add(strSmallUser)
        lstAssignDefault.Items.Add(strSmallUser)
      Next lngInd1
    End If

    Cursor.Current = Cursors.Default

  End Sub
  ''' <summary>
  ''' Lists every NonScheduledLetters row as its name, then 100 spaces, "#" and the path. It always
  ''' uses m_Connection and applies no OnlineID filter.
  ''' </summary>
  Private Sub PopulateNameList()

    Dim lngInd1 As Long
    Dim strLetter As String
    Dim strPath As String

    Cursor.Current = Cursors.WaitCursor
    lstNameList.Items.Clear()

    Dim strSQL As String
    strSQL = "SELECT LetterName, LetterPath FROM NonScheduledLetters;"
    If (m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken) Then
      GetConnection()
    End If

    m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_Connection)
    m_recSelect.Clear()
    m_daDataAdapter.Fill(m_recSelect)
    If m_recSelect.Rows.Count > 0 Then
      For lngInd1 = 0 To m_recSelect.Rows.Count - 1
        strLetter = Trim(m_recSelect.Rows(lngInd1).Item("LetterName").ToString)
        strPath = Trim(m_recSelect.Rows(lngInd1).Item("LetterPath").ToString)
        ' Example: the name "Demand" becomes "Demand", 100 spaces, "#", then its path. The path
        ' stays in the item text but out of view.
        strLetter = strLetter & Space(100) & "#" & strPath
        lstNameList.Items.Add(strLetter)
      Next lngInd1
    End If

    Cursor.Current = Cursors.Default

  End Sub
  ''' <summary>
  ''' Loads StateAPRHistory ordered by StartDate and writes each row into lstHistory as four
  ''' fixed-width columns of 15, 15, 15 and 30 characters. When m_shoStateNumber is 0, every row is
  ''' shown with its own StateName. Values 1 to 4 take the name from txtState1 to txtState4 and keep
  ''' only rows whose StateName matches it.
  ''' </summary>
  Private Sub PopulateStateAPRHistory()

    Dim strLine As String
    Dim lngInd1 As Long
    Dim strStartDate As String
    Dim strEnteredDate As String
    Dim strNewAPR As String
    Dim strStateName As String
    Dim strSQL As String

    strStateName = ""

    strSQL = "SELECT StateAPRHistory.* FROM StateAPRHistory"
    ' The OnlineID filter applies only when the database number is above 1.
    If p_shoDataBase > 1 Then strSQL = strSQL & " WHERE OnlineID = ?"
    strSQL = strSQL & " ORDER BY StartDate;"

    Select Case p_shoDataBase
      ' Database 1 uses m_Connection here, like the letter methods, while the user methods use
      ' m_Connection2.
      Case 1
        If (m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken) Then
          GetConnection()
        End If

        m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_Connection)

      Case 2
        If (m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken) Then
          GetConnectionDB2()
        End If

        m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB2)

      Case 3
        If (m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken) Then
          GetConnectionDB3()
        End If

        m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB3)

      Case 4
        If (m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken) Then
          GetConnectionDB4()
        End If

        m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB4)

      Case 5
        If (m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken) Then
          GetConnectionDB5()
        End If

        m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB5)

    End Select

    If p_shoDataBase > 1 Then m_daDataAdapter.SelectCommand.Parameters.AddWithValue("@OnlineID", p_strOnlineID(p_shoDataBase))

    m_recSelect.Clear()
    m_daDataAdapter.Fill(m_recSelect)

    lstHistory.Items.Clear()

    If m_recSelect.Rows.Count > 0 Then

      For lngInd1 = 0 To m_recSelect.Rows.Count - 1

        ' CDate parses the text, and assigning the result to a String turns it back into text in
        ' the current culture's date format. A null or non-date value makes CDate throw.
        strStartDate = CDate(Trim(m_recSelect.Rows(lngInd1).Item("StartDate").ToString))
        strEnteredDate = CDate(Trim(m_recSelect.Rows(lngInd1).Item("EnteredDate").ToString))
        strNewAPR = Trim(m_recSelect.Rows(lngInd1).Item("NewAPR").ToString)

        ' For any value outside 0 to 4, strStateName keeps the value from the previous row, or ""
        ' on the first row.
        Select Case m_shoStateNumber
          Case 0
            strStateName = Trim(m_recSelect.Rows(lngInd1).Item("StateName").ToString)
          Case 1
            strStateName = txtState1.Text
          Case 2
            strStateName = txtState2.Text
          Case 3
            strStateName = txtState3.Text
          Case 4
            strStateName = txtState4.Text
        End Select

        ' Padding and then cutting gives each field exactly 15 characters, so the columns line up
        ' and longer values are cut off.
        strStartDate = strStartDate & Space(15) : strStartDate = Strings.Left(strStartDate, 15)
        strEnteredDate = strEnteredDate & Space(15) : strEnteredDate = Strings.Left(strEnteredDate, 15)
        strNewAPR = strNewAPR & Space(15) : strNewAPR = Strings.Left(strNewAPR, 15)
        strStateName = strStateName & Space(30) : strStateName = Strings.Left(strStateName, 30)

        strLine = strStartDate & strEnteredDate & strNewAPR & strStateName

        ' Compares the row's StateName with the padded name after trimming, ignoring case.
        ' Example: with m_shoStateNumber = 2 and txtState2 set to "Ohio", only rows stored as
        ' "ohio" in any case are added. The name was cut to 30 characters beforehand, so only its
        ' first 30 are compared.
        If m_shoStateNumber = 0 Or UCase(Trim(m_recSelect.Rows(lngInd1).Item("StateName").ToString)) = UCase(Trim(strStateName)) Then lstHistory.Items.Add(strLine)

      Next lngInd1

    End If

  End Sub

End Class
