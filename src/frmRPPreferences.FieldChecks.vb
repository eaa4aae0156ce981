Imports System.Data.OleDb
Partial Public Class frmRPPreferences
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs when focus leaves any of the four state boxes. It validates the name typed there,
    ''' rebuilds the state list, and, when an existing name has been changed, renames it in
    ''' StateAPRHistory, Payment1 and Payment2. For the online set-up it also queues sync rows for
    ''' the accounts involved. Control passes through the rename branch only after both the
    ''' duplicate check and the character check pass.
    ''' </summary>
    Private Sub txtState_Leave(ByVal Sender As Object, ByVal e As System.EventArgs) Handles txtState1.Leave, txtState2.Leave, txtState3.Leave, txtState4.Leave


        ' Set to 1 when the typed name matches another box; it stays 0 otherwise.
        Dim shoState As Int16
        ' Set to 1 when the typed name holds a rejected character; it stays 0 otherwise.
        Dim shoCharacter As Int16
        ' Any of the four state boxes: its number and the name it had before this edit.
        Dim shoBox As Int16 = CShort(Val(Microsoft.VisualBasic.Right(Sender.Name, 1)))
        ' Choose is 1-based, so leaving txtState3 gives Right(...,1) = "3", Val = 3, and
        ' m_strState3 is returned. This depends on every handled box's name ending in its digit 1
        ' to 4.
        Dim strOldState As String = Choose(shoBox, m_strState1, m_strState2, m_strState3, m_strState4)
        ' The box is trimmed before any check, so " Ohio " is compared, stored and written as
        ' "Ohio".
        Sender.text = Trim(Sender.text)

        ' Both flags are reset on every leave, so an earlier failed edit cannot carry over into
        ' this one.
        shoState = 0
        shoCharacter = 0
        ' An empty box skips the duplicate test, so several empty boxes never count as duplicates
        ' of each other.
        If Sender.text > "" Then
            ' IsNot keeps the box from matching itself. Each of the other three boxes is compared,
            ' and a match with any one of them sets the flag.
            If Sender IsNot txtState1 And Sender.Text = txtState1.Text Then
                shoState = 1
            End If
            If Sender IsNot txtState2 And Sender.Text = txtState2.Text Then
                shoState = 1
            End If
            If Sender IsNot txtState3 And Sender.Text = txtState3.Text Then
                shoState = 1
            End If
            If Sender IsNot txtState4 And Sender.Text = txtState4.Text Then
                shoState = 1
            End If

        End If
        ' On a duplicate, the box is emptied and focus sent back to it. The state list is not
        ' rebuilt and no database row changes in this branch.
        If shoState = 1 Then
            MsgBox(Sender.Text & " is already being used.")
            Sender.text = ""
            Sender.Focus()
        Else
            Dim strCharacterCheck As String
            strCharacterCheck = Sender.text
            ' The new name is later placed inside quoted SQL literals without its quotes being
            ' doubled, so an apostrophe is refused here. The # character is refused as well.
            If InStr(strCharacterCheck, "'") > 0 Then
                shoCharacter = 1
            End If
            If InStr(strCharacterCheck, "#") > 0 Then
                shoCharacter = 1
            End If
            ' A rejected name is cleared and focus is returned, just as for a duplicate, and
            ' nothing further runs.
            If shoCharacter = 1 Then
                MsgBox("You can not use Apostrophes ( ' ) or ( # ) in this field.")
                Sender.text = ""
                Sender.Focus()
            Else

                ' The drop-down is rebuilt from scratch, in box order, from the non-empty boxes
                ' only. For example, boxes "A", "", "B", "" give the two items A and B.
                cboStateName.Items.Clear()


                If txtState1.Text > "" Then
                    cboStateName.Items.Add(txtState1.Text)
                End If
                If txtState2.Text > "" Then
                    cboStateName.Items.Add(txtState2.Text)
                End If
                If txtState3.Text > "" Then
                    cboStateName.Items.Add(txtState3.Text)
                End If
                If txtState4.Text > "" Then
                    cboStateName.Items.Add(txtState4.Text)
                End If

                ' A box left empty renames nothing: the accounts and history keep the name they hold.
                If Sender.Text <> strOldState And strOldState > "" And Sender.Text > "" Then
                    ' The wait cursor is set only on the rename path and is reset to the default
                    ' at the end of that same path.
                    System.Windows.Forms.Cursor.Current = Cursors.WaitCursor()
                    ' Only the old name has its apostrophes doubled. The new name needs no
                    ' doubling because the earlier check keeps apostrophes out of it.
                    m_strWrite = "UPDATE StateAPRHistory SET StateName = '" & Sender.Text
                    m_strWrite = m_strWrite & "' WHERE StateName = '" & Replace(strOldState, "'", "''") & "'"
                    ' When p_shoDataBase is above 1, the update is limited to rows whose OnlineID
                    ' matches that database's entry in p_strOnlineID. Database 1 updates every row
                    ' holding the old name.
                    If p_shoDataBase > 1 Then
                        m_strWrite = m_strWrite & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "'"
                    End If
                    m_strWrite = m_strWrite & ";"
                    ' m_shoReturn is cleared before the write so that only a value set by this
                    ' DatabaseWrite can trigger the RPSyncWipe insert below.
                    m_shoReturn = 0

                    ' DatabaseWrite takes its statement from m_strWrite, so the field has to be
                    ' fully built before each call.
                    Call DatabaseWrite()

                    ' Sync rows are queued only when p_shoHasOnline is 1 or a database above 1 is
                    ' in use, and only if the history update set m_shoReturn above zero.
                    If p_shoHasOnline = 1 Or p_shoDataBase > 1 Then
                        If m_shoReturn > 0 Then
                            m_strWrite = "INSERT INTO RPSyncWipe (OnlineID"
                            m_strWrite = m_strWrite & ") VALUES ("
                            m_strWrite = m_strWrite & "'" & p_strOnlineID(p_shoDataBase) & "'"
                            m_strWrite = m_strWrite & ");"
                            Call DatabaseWrite()
                        End If
                    End If

                    ' The affected Payment1 account numbers are read before Payment1 is updated.
                    ' After the update no row still holds the old name, so the same query would
                    ' find nothing.
                    If p_shoHasOnline = 1 Or p_shoDataBase > 1 Then
                        Dim strSQL As String
                        strSQL = "SELECT AccountNumber FROM Payment1"
                        strSQL = strSQL & " WHERE StateName = '" & Replace(strOldState, "'", "''") & "'"
                        If p_shoDataBase > 1 Then
                            strSQL = strSQL & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "'"
                        End If
                        m_strWrite = strSQL & ";"
                        ' For databases above 1, the query is handed to OnlineSQL through m_strSQL
                        ' and read back from that field, so whatever OnlineSQL leaves there is
                        ' what gets run.
                        If p_shoDataBase > 1 Then
                            m_strSQL = strSQL
                            Call OnlineSQL()
                            strSQL = m_strSQL
                        End If
                        ' The adapter is bound to the connection for the selected database, 1 to
                        ' 5. A connection that is Closed or Broken is first rebuilt by its own
                        ' GetConnection routine.
                        Select Case p_shoDataBase
                            Case 1
                                If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                                    Call GetConnection()
                                End If
                                m_daDataAdapterP1 = New OleDb.OleDbDataAdapter(strSQL, m_Connection)

                            Case 2
                                If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
                                    Call GetConnectionDB2()
                                End If
                                m_daDataAdapterP1 = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB2)
                            Case 3
                                If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then
                                    Call GetConnectionDB3()
                                End If
                                m_daDataAdapterP1 = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB3)
                            Case 4
                                If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then
                                    Call GetConnectionDB4()
                                End If
                                m_daDataAdapterP1 = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB4)

                            Case 5
                                If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then
                                    Call GetConnectionDB5()
                                End If
                                m_daDataAdapterP1 = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB5)

                        End Select

                        ' The table is cleared before Fill so that rows from an earlier query
                        ' cannot mix with this result.
                        m_recSelectP1.Clear()
                        m_daDataAdapterP1.Fill(m_recSelectP1)

                    End If

                    ' The rename runs for every matching Payment1 row, after its account numbers
                    ' have been captured above.
                    m_strWrite = "UPDATE Payment1 SET StateName = '" & Sender.Text
                    m_strWrite = m_strWrite & "' WHERE StateName = '" & Replace(strOldState, "'", "''") & "'"
                    If p_shoDataBase > 1 Then
                        m_strWrite = m_strWrite & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "'"
                    End If
                    m_strWrite = m_strWrite & ";"

                    Call DatabaseWrite()

                    If p_shoHasOnline = 1 Or p_shoDataBase > 1 Then
                        ' One RPSyncA row is inserted for each account captured before the update.
                        ' For example, 3 rows give shoRows = 2, and X runs 0, 1, 2, making three
                        ' inserts.
                        If m_recSelectP1.Rows.Count > 0 Then
                            Dim shoRows As Int16
                            Dim strAccountNumber As String
                            Dim X As Int16
                            shoRows = CShort(m_recSelectP1.Rows.Count - 1)
                            X = 0
                            Do While X <= shoRows
                                ' Each account number is trimmed and has its apostrophes doubled
                                ' before going into the insert.
                                strAccountNumber = Trim(m_recSelectP1.Rows(X).Item("AccountNumber").ToString)
                                m_strWrite = "INSERT INTO RPSyncA (AccountNumber, OnlineID"
                                m_strWrite = m_strWrite & ") VALUES ("
                                m_strWrite = m_strWrite & "'" & Replace(strAccountNumber, "'", "''") & "',"
                                m_strWrite = m_strWrite & " '" & p_strOnlineID(p_shoDataBase) & "'"
                                m_strWrite = m_strWrite & ");"
                                Call DatabaseWrite()

                                X = CShort(X + 1)
                            Loop
                        End If
                    End If

                    ' Payment2 is handled the same way: capture, then update, then queue. It
                    ' reuses m_daDataAdapterP1 and m_recSelectP1, which replaces the Payment1
                    ' result; that result is no longer needed because its loop has already run.
                    If p_shoHasOnline = 1 Or p_shoDataBase > 1 Then
                        Dim strSQL As String
                        strSQL = "SELECT AccountNumber FROM Payment2"
                        strSQL = strSQL & " WHERE StateName = '" & Replace(strOldState, "'", "''") & "'"
                        If p_shoDataBase > 1 Then
                            strSQL = strSQL & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "'"
                        End If
                        m_strWrite = strSQL & ";"
                        If p_shoDataBase > 1 Then
                            m_strSQL = strSQL
                            Call OnlineSQL()
                            strSQL = m_strSQL
                        End If
                        Select Case p_shoDataBase
                            Case 1
                                If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                                    Call GetConnection()
                                End If
                                m_daDataAdapterP1 = New OleDb.OleDbDataAdapter(strSQL, m_Connection)

                            Case 2
                                If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
                                    Call GetConnectionDB2()
                                End If
                                m_daDataAdapterP1 = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB2)
                            Case 3
                                If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then
                                    Call GetConnectionDB3()
                                End If
                                m_daDataAdapterP1 = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB3)
                            Case 4
                                If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then
                                    Call GetConnectionDB4()
                                End If
                                m_daDataAdapterP1 = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB4)

                            Case 5
                                If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then
                                    Call GetConnectionDB5()
                                End If
                                m_daDataAdapterP1 = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB5)

                        End Select

                        ' The table is cleared again so that the Payment1 accounts do not reappear
                        ' in the Payment2 sync rows.
                        m_recSelectP1.Clear()
                        m_daDataAdapterP1.Fill(m_recSelectP1)

                    End If

                    ' Payment2 is updated only after its matching accounts have been read, for the
                    ' same reason as Payment1.
                    m_strWrite = "UPDATE Payment2 SET StateName = '" & Sender.Text
                    m_strWrite = m_strWrite & "' WHERE StateName = '" & Replace(strOldState, "'", "''") & "'"
                    If p_shoDataBase > 1 Then
                        m_strWrite = m_strWrite & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "'"
                    End If
                    m_strWrite = m_strWrite & ";"

                    Call DatabaseWrite()

                    If p_shoHasOnline = 1 Or p_shoDataBase > 1 Then
                        ' The loop works as it does for Payment1, but each account is queued into
                        ' RPSyncMultA instead.
                        If m_recSelectP1.Rows.Count > 0 Then
                            Dim shoRows As Int16
                            Dim strAccountNumber As String
                            Dim X As Int16
                            shoRows = CShort(m_recSelectP1.Rows.Count - 1)
                            X = 0
                            Do While X <= shoRows
                                strAccountNumber = Trim(m_recSelectP1.Rows(X).Item("AccountNumber").ToString)
                                m_strWrite = "INSERT INTO RPSyncMultA (AccountNumber, OnlineID"
                                m_strWrite = m_strWrite & ") VALUES ("
                                m_strWrite = m_strWrite & "'" & Replace(strAccountNumber, "'", "''") & "',"
                                m_strWrite = m_strWrite & " '" & p_strOnlineID(p_shoDataBase) & "'"
                                m_strWrite = m_strWrite & ");"
                                Call DatabaseWrite()
                                X = CShort(X + 1)
                            Loop
                        End If
                    End If

                    ' The remembered name for the edited box becomes the new text, so the next
                    ' edit of this box renames from it. Case Else covers box 4. The field is
                    ' refreshed only on this rename path, so typing into a box whose remembered
                    ' name is empty leaves that field unchanged.
                    Select Case shoBox
                        Case 1 : m_strState1 = Sender.Text
                        Case 2 : m_strState2 = Sender.Text
                        Case 3 : m_strState3 = Sender.Text
                        Case Else : m_strState4 = Sender.Text
                    End Select
                    ' m_shoStateNumber is set before the call so that it already holds the edited
                    ' box's number when PopulateStateAPRHistory runs, after all three tables are
                    ' renamed.
                    m_shoStateNumber = shoBox
                    Call PopulateStateAPRHistory()
                    System.Windows.Forms.Cursor.Current = Cursors.Default()

                End If

            End If
        End If


    End Sub

    ''' <summary>
    ''' Paired with the MouseMove handler below to give every listed button a hover effect. On
    ''' leave, the cursor returns to the default and the back colour to p_clrBackColorDefault.
    ''' Sender is late-bound, so every handled control needs a BackColor.
    ''' </summary>
    Private Sub CommandButtons_MouseLeave(ByVal Sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.MouseLeave, cmdDelete.MouseLeave, cmdNew.MouseLeave, cmdSave.MouseLeave, cmdSetRate.MouseLeave, cmdDeleteRate.MouseLeave, cmdPathMain.MouseLeave, cmdPathBK.MouseLeave, cmdLetterSave.MouseLeave, cmdNamePath.MouseLeave, cmdDeleteUser.MouseLeave, cmdSaveUser.MouseLeave, cmdLogOut.MouseLeave, cmdNewUser.MouseLeave, cmdCreditorsWith.MouseLeave, cmdSave1.MouseLeave, cmdCreditorsWithOut.MouseLeave, cmdDeleteCreditors.MouseLeave, cmdDeleteDebtors.MouseLeave, cmdDeleteAccounts.MouseLeave, cmdCreate.MouseLeave, cmdEnter.MouseLeave, cmdRemove.MouseLeave, cmdAdd.MouseLeave, cmdCloseIndy.MouseLeave, cmdStatusDelete1.MouseLeave, cmdStatusDelete2.MouseLeave, cmdStatusDelete3.MouseLeave, cmdStatusDelete4.MouseLeave, cmdStatusNew1.MouseLeave, cmdStatusNew2.MouseLeave, cmdStatusNew3.MouseLeave, cmdStatusNew4.MouseLeave, cmdStatusSave1.MouseLeave, cmdStatusSave2.MouseLeave, cmdStatusSave3.MouseLeave, cmdStatusSave4.MouseLeave, cmdDeleteHeader.MouseLeave, cmdSaveHeader.MouseLeave, cmdNewHeader.MouseLeave
        System.Windows.Forms.Cursor.Current = Cursors.Default()
        Sender.BackColor = p_clrBackColorDefault
    End Sub
    ''' <summary>
    ''' Fires on every mouse movement over a listed button. It sets the hand cursor and
    ''' p_clrBackColorMove, which stay until MouseLeave restores them.
    ''' </summary>
    Private Sub CommandButtons_MouseMove(ByVal Sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cmdCancel.MouseMove, cmdDelete.MouseMove, cmdNew.MouseMove, cmdSave.MouseMove, cmdSetRate.MouseMove, cmdDeleteRate.MouseMove, cmdPathMain.MouseMove, cmdPathBK.MouseMove, cmdLetterSave.MouseMove, cmdNamePath.MouseMove, cmdLogOut.MouseMove, cmdSaveUser.MouseMove, cmdNewUser.MouseMove, cmdDeleteUser.MouseMove, cmdCreditorsWith.MouseMove, cmdSave1.MouseMove, cmdCreditorsWithOut.MouseMove, cmdDeleteCreditors.MouseMove, cmdDeleteDebtors.MouseMove, cmdDeleteAccounts.MouseMove, cmdCreate.MouseMove, cmdEnter.MouseMove, cmdRemove.MouseMove, cmdAdd.MouseMove, cmdCloseIndy.MouseMove, cmdStatusDelete1.MouseMove, cmdStatusDelete2.MouseMove, cmdStatusDelete3.MouseMove, cmdStatusDelete4.MouseMove, cmdStatusNew1.MouseMove, cmdStatusNew2.MouseMove, cmdStatusNew3.MouseMove, cmdStatusNew4.MouseMove, cmdStatusSave1.MouseMove, cmdStatusSave2.MouseMove, cmdStatusSave3.MouseMove, cmdStatusSave4.MouseMove, cmdDeleteHeader.MouseMove, cmdSaveHeader.MouseMove, cmdNewHeader.MouseMove
        System.Windows.Forms.Cursor.Current = Cursors.Hand()
        Sender.backcolor = p_clrBackColorMove
    End Sub
    ''' <summary>
    ''' Changes to the company fields, the default header or the computer name count only while
    ''' m_shoFirstThrough is 1. At any other value, text changes leave m_shoCompanyChanged as it is.
    ''' </summary>
    Private Sub txtCompanyInfo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCompanyAddress1.TextChanged, txtCompanyAddress2.TextChanged, txtCompanyContact.TextChanged, txtCompanyEmail.TextChanged, txtCompanyName.TextChanged, txtCompanyPhone1.TextChanged, cboDefaultHeader.TextChanged, txtComputerName.TextChanged
        If m_shoFirstThrough = 1 Then
            m_shoCompanyChanged = 1
        End If

    End Sub
    ''' <summary>
    ''' Any change to the letter name, the path label or the letter check boxes enables
    ''' cmdLetterSave and marks the letter as changed. This includes changes made in code:
    ''' ClearFields alters several of these controls, and each one it actually changes raises this
    ''' handler.
    ''' </summary>
    Private Sub txtLetterName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLetterName.TextChanged, chkNone.CheckedChanged, chkAccount.CheckedChanged, lblLetterPath.TextChanged, chkCourtSheriff.CheckedChanged, chkOtherAddress.CheckedChanged, chkGarnishees.CheckedChanged, chkPI.CheckedChanged, chkProcessServe.CheckedChanged, chkLoanMod.CheckedChanged
        cmdLetterSave.Enabled = True
        m_shoLetterChanged = 1
    End Sub
    ''' <summary>
    ''' Any change to the user name, the password or a permission box enables cmdSaveUser and marks
    ''' the user as changed. ClearUserFields sets these same controls, so clearing a filled-in user
    ''' also sets the flag. txtUserIdNumber is not handled here.
    ''' </summary>
    Private Sub txtUserName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUserName.TextChanged, chkAdmin.CheckedChanged, txtUserPassword.TextChanged, chkViewCreditor.CheckedChanged, chkSeeMain.CheckedChanged, chkAddAcc.CheckedChanged, chkAssignAcc.CheckedChanged, chkSeeRates.CheckedChanged, chkDeleteRecord.CheckedChanged, chkPrintScheduled.CheckedChanged, chkRestrictedDoc.CheckedChanged, chkProcessServing.CheckedChanged, chkPICases.CheckedChanged, chkLoanModification.CheckedChanged, chkSeeFind.CheckedChanged
        cmdSaveUser.Enabled = True
        m_shoUserChanged = 1
    End Sub
    ''' <summary>
    ''' Doubles every apostrophe in the seven company fields, in place, for use inside quoted SQL.
    ''' For example, O'Neil becomes O''Neil. Because the fields themselves are rewritten, a second
    ''' call on the same values doubles them again, giving O''''Neil.
    ''' </summary>
    Private Sub CheckFields()
        Dim strString As String
        Dim strWork As String
        Dim shoLetter As Int16
        Dim strCharacter As String
        strString = m_strCompanyName
        If InStr(strString, "'") > 0 Then
            strWork = ""
            ' The field is rebuilt one character at a time, and an extra apostrophe is written
            ' before each apostrophe found. The rebuild runs only when the InStr check above finds
            ' at least one.
            For shoLetter = 1 To Len(strString)
                strCharacter = Mid(strString, shoLetter, 1)
                If strCharacter = "'" Then
                    strWork = strWork & "'"
                End If
                strWork = strWork & strCharacter
            Next
            m_strCompanyName = strWork
        End If
        strString = m_strCompanyContact
        If InStr(strString, "'") > 0 Then
            strWork = ""
            For shoLetter = 1 To Len(strString)
                strCharacter = Mid(strString, shoLetter, 1)
                If strCharacter = "'" Then
                    strWork = strWork & "'"
                End If
                strWork = strWork & strCharacter
            Next
            m_strCompanyContact = strWork
        End If
        strString = m_strCompanyAddress1
        If InStr(strString, "'") > 0 Then
            strWork = ""
            For shoLetter = 1 To Len(strString)
                strCharacter = Mid(strString, shoLetter, 1)
                If strCharacter = "'" Then
                    strWork = strWork & "'"
                End If
                strWork = strWork & strCharacter
            Next
            m_strCompanyAddress1 = strWork
        End If
        strString = m_strCompanyAddress2
        If InStr(strString, "'") > 0 Then
            strWork = ""
            For shoLetter = 1 To Len(strString)
                strCharacter = Mid(strString, shoLetter, 1)
                If strCharacter = "'" Then
                    strWork = strWork & "'"
                End If
                strWork = strWork & strCharacter
            Next
            m_strCompanyAddress2 = strWork
        End If
        strString = m_strCompanyPhone
        If InStr(strString, "'") > 0 Then
            strWork = ""
            For shoLetter = 1 To Len(strString)
                strCharacter = Mid(strString, shoLetter, 1)
                If strCharacter = "'" Then
                    strWork = strWork & "'"
                End If
                strWork = strWork & strCharacter
            Next
            m_strCompanyPhone = strWork
        End If
        strString = m_strCompanyEmail
        If InStr(strString, "'") > 0 Then
            strWork = ""
            For shoLetter = 1 To Len(strString)
                strCharacter = Mid(strString, shoLetter, 1)
                If strCharacter = "'" Then
                    strWork = strWork & "'"
                End If
                strWork = strWork & strCharacter
            Next
            m_strCompanyEmail = strWork
        End If
        strString = m_strComputerName
        If InStr(strString, "'") > 0 Then
            strWork = ""
            For shoLetter = 1 To Len(strString)
                strCharacter = Mid(strString, shoLetter, 1)
                If strCharacter = "'" Then
                    strWork = strWork & "'"
                End If
                strWork = strWork & strCharacter
            Next
            m_strComputerName = strWork
        End If
    End Sub
    ''' <summary>
    ''' Applies the same apostrophe doubling to search boxes txtSearch02 through txtSearch15,
    ''' writing the result back into each box. A box is trimmed and rewritten only when it contains
    ''' an apostrophe; otherwise its text, including any spaces, is left alone. A second call
    ''' doubles the apostrophes again.
    ''' </summary>
    Private Sub CheckSearches()
        Dim strString As String
        Dim strWork As String
        Dim shoLetter As Int16
        Dim strCharacter As String
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor()

        ' The trimmed copy is what gets scanned and rebuilt, so a rewritten box loses its leading
        ' and trailing spaces.
        strString = Trim(txtSearch02.Text)
        If InStr(strString, "'") > 0 Then
            strWork = ""
            For shoLetter = 1 To Len(strString)
                strCharacter = Mid(strString, shoLetter, 1)
                If strCharacter = "'" Then
                    strWork = strWork & "'"
                End If
                strWork = strWork & strCharacter
            Next
            txtSearch02.Text = strWork
        End If
        strString = Trim(txtSearch03.Text)
        If InStr(strString, "'") > 0 Then
            strWork = ""
            For shoLetter = 1 To Len(strString)
                strCharacter = Mid(strString, shoLetter, 1)
                If strCharacter = "'" Then
                    strWork = strWork & "'"
                End If
                strWork = strWork & strCharacter
            Next
            txtSearch03.Text = strWork
        End If
        strString = Trim(txtSearch04.Text)
        If InStr(strString, "'") > 0 Then
            strWork = ""
            For shoLetter = 1 To Len(strString)
                strCharacter = Mid(strString, shoLetter, 1)
                If strCharacter = "'" Then
                    strWork = strWork & "'"
                End If
                strWork = strWork & strCharacter
            Next
            txtSearch04.Text = strWork
        End If
        strString = Trim(txtSearch05.Text)
        If InStr(strString, "'") > 0 Then
            strWork = ""
            For shoLetter = 1 To Len(strString)
                strCharacter = Mid(strString, shoLetter, 1)
                If strCharacter = "'" Then
                    strWork = strWork & "'"
                End If
                strWork = strWork & strCharacter
            Next
            txtSearch05.Text = strWork
        End If
        strString = Trim(txtSearch06.Text)
        If InStr(strString, "'") > 0 Then
            strWork = ""
            For shoLetter = 1 To Len(strString)
                strCharacter = Mid(strString, shoLetter, 1)
                If strCharacter = "'" Then
                    strWork = strWork & "'"
                End If
                strWork = strWork & strCharacter
            Next
            txtSearch06.Text = strWork
        End If
        strString = Trim(txtSearch07.Text)
        If InStr(strString, "'") > 0 Then
            strWork = ""
            For shoLetter = 1 To Len(strString)
                strCharacter = Mid(strString, shoLetter, 1)
                If strCharacter = "'" Then
                    strWork = strWork & "'"
                End If
                strWork = strWork & strCharacter
            Next
            txtSearch07.Text = strWork
        End If
        strString = Trim(txtSearch08.Text)
        If InStr(strString, "'") > 0 Then
            strWork = ""
            For shoLetter = 1 To Len(strString)
                strCharacter = Mid(strString, shoLetter, 1)
                If strCharacter = "'" Then
                    strWork = strWork & "'"
                End If
                strWork = strWork & strCharacter
            Next
            txtSearch08.Text = strWork
        End If
        strString = Trim(txtSearch09.Text)
        If InStr(strString, "'") > 0 Then
            strWork = ""
            For shoLetter = 1 To Len(strString)
                strCharacter = Mid(strString, shoLetter, 1)
                If strCharacter = "'" Then
                    strWork = strWork & "'"
                End If
                strWork = strWork & strCharacter
            Next
            txtSearch09.Text = strWork
        End If
        strString = Trim(txtSearch10.Text)
        If InStr(strString, "'") > 0 Then
            strWork = ""
            For shoLetter = 1 To Len(strString)
                strCharacter = Mid(strString, shoLetter, 1)
                If strCharacter = "'" Then
                    strWork = strWork & "'"
                End If
                strWork = strWork & strCharacter
            Next
            txtSearch10.Text = strWork
        End If
        strString = Trim(txtSearch11.Text)
        If InStr(strString, "'") > 0 Then
            strWork = ""
            For shoLetter = 1 To Len(strString)
                strCharacter = Mid(strString, shoLetter, 1)
                If strCharacter = "'" Then
                    strWork = strWork & "'"
                End If
                strWork = strWork & strCharacter
            Next
            txtSearch11.Text = strWork
        End If
        strString = Trim(txtSearch12.Text)
        If InStr(strString, "'") > 0 Then
            strWork = ""
            For shoLetter = 1 To Len(strString)
                strCharacter = Mid(strString, shoLetter, 1)
                If strCharacter = "'" Then
                    strWork = strWork & "'"
                End If
                strWork = strWork & strCharacter
            Next
            txtSearch12.Text = strWork
        End If
        strString = Trim(txtSearch13.Text)
        If InStr(strString, "'") > 0 Then
            strWork = ""
            For shoLetter = 1 To Len(strString)
                strCharacter = Mid(strString, shoLetter, 1)
                If strCharacter = "'" Then
                    strWork = strWork & "'"
                End If
                strWork = strWork & strCharacter
            Next
            txtSearch13.Text = strWork
        End If
        strString = Trim(txtSearch14.Text)
        If InStr(strString, "'") > 0 Then
            strWork = ""
            For shoLetter = 1 To Len(strString)
                strCharacter = Mid(strString, shoLetter, 1)
                If strCharacter = "'" Then
                    strWork = strWork & "'"
                End If
                strWork = strWork & strCharacter
            Next
            txtSearch14.Text = strWork
        End If
        strString = Trim(txtSearch15.Text)
        If InStr(strString, "'") > 0 Then
            strWork = ""
            For shoLetter = 1 To Len(strString)
                strCharacter = Mid(strString, shoLetter, 1)
                If strCharacter = "'" Then
                    strWork = strWork & "'"
                End If
                strWork = strWork & strCharacter
            Next
            txtSearch15.Text = strWork
        End If
        System.Windows.Forms.Cursor.Current = Cursors.Default()

    End Sub
    ''' <summary>
    ''' Resets the letter editor. The six category boxes are unchecked and hidden, while chkAccount
    ''' and chkNone are only unchecked and stay visible.
    ''' </summary>
    Private Sub ClearFields()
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

        txtLetterName.Text = ""
        txtLetterPath.Text = ""

        chkAccount.Checked = False
        chkNone.Checked = False
    End Sub
    ''' <summary>
    ''' Empties the user editor and clears all thirteen permission boxes. Clearing them also raises
    ''' the change handler above for each control whose value actually changes.
    ''' </summary>
    Private Sub ClearUserFields()
        txtUserPassword.Text = ""
        txtUserName.Text = ""
        txtUserIdNumber.Text = ""
        chkAdmin.Checked = False
        chkSeeMain.Checked = False
        chkAddAcc.Checked = False
        chkViewCreditor.Checked = False
        chkAssignAcc.Checked = False
        chkSeeRates.Checked = False
        chkDeleteRecord.Checked = False
        chkPrintScheduled.Checked = False
        chkRestrictedDoc.Checked = False
        chkProcessServing.Checked = False
        chkPICases.Checked = False
        chkLoanModification.Checked = False
        chkSeeFind.Checked = False

    End Sub
    ''' <summary>
    ''' Locks the same ten letter controls that EnableFields unlocks. Neither routine touches
    ''' txtLetterPath or cmdLetterSave.
    ''' </summary>
    Private Sub DisableFields()
        txtLetterName.Enabled = False
        cmdNamePath.Enabled = False
        chkCourtSheriff.Enabled = False
        chkOtherAddress.Enabled = False
        chkGarnishees.Enabled = False
        chkLoanMod.Enabled = False
        chkPI.Enabled = False
        chkProcessServe.Enabled = False
        chkAccount.Enabled = False
        chkNone.Enabled = False
    End Sub
    ''' <summary>
    ''' Mirrors DisableFields control for control, so calling the two in turn returns the letter
    ''' editor to its full set of enabled inputs.
    ''' </summary>
    Private Sub EnableFields()
        cmdNamePath.Enabled = True
        txtLetterName.Enabled = True
        chkCourtSheriff.Enabled = True
        chkOtherAddress.Enabled = True
        chkGarnishees.Enabled = True
        chkLoanMod.Enabled = True
        chkPI.Enabled = True
        chkProcessServe.Enabled = True
        chkAccount.Enabled = True
        chkNone.Enabled = True
    End Sub
End Class
