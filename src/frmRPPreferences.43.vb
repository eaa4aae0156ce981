''' <summary>
''' The first three state boxes: the same check and rename as txtState4_Leave, each against the other three.
''' </summary>
Partial Public Class frmRPPreferences
    Inherits System.Windows.Forms.Form

    Private Sub txtState1_Leave(ByVal Sender As Object, ByVal e As System.EventArgs) Handles txtState1.Leave


        Dim shoState As Int16
        Dim shoCharacter As Int16
        Sender.text = Trim(Sender.text)

        shoState = 0
        shoCharacter = 0
        If Sender.text > "" Then
            If Sender.Text = txtState4.Text Then
                shoState = 1
            End If
            If Sender.Text = txtState2.Text Then
                shoState = 1
            End If
            If Sender.Text = txtState3.Text Then
                shoState = 1
            End If

        End If
        If shoState = 1 Then
            MsgBox(Sender.Text & " is already being used.")
            Sender.text = ""
            Sender.Focus()
        Else
            Dim strCharacterCheck As String
            strCharacterCheck = Sender.text
            If InStr(strCharacterCheck, "'") > 0 Then
                shoCharacter = 1
            End If
            If InStr(strCharacterCheck, "#") > 0 Then
                shoCharacter = 1
            End If
            If shoCharacter = 1 Then
                MsgBox("You can not use Apostrophes ( ' ) or ( # ) in this field.")
                Sender.text = ""
                Sender.Focus()
            Else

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

                If txtState1.Text <> m_strState1 And m_strState1 > "" Then
                    System.Windows.Forms.Cursor.Current = Cursors.WaitCursor()
                    m_strWrite = "UPDATE StateAPRHistory SET StateName = '" & txtState1.Text
                    m_strWrite = m_strWrite & "' WHERE StateName = '" & Replace(m_strState1, "'", "''") & "'"
                    If p_shoDataBase > 1 Then
                        m_strWrite = m_strWrite & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "'"
                    End If
                    m_strWrite = m_strWrite & ";"
                    m_shoReturn = 0

                    Call DatabaseWrite()

                    If p_shoHasOnline = 1 Or p_shoDataBase > 1 Then
                        If m_shoReturn > 0 Then
                            m_strWrite = "INSERT INTO RPSyncWipe (OnlineID"
                            m_strWrite = m_strWrite & ") VALUES ("
                            m_strWrite = m_strWrite & "'" & p_strOnlineID(p_shoDataBase) & "'"
                            m_strWrite = m_strWrite & ");"
                            Call DatabaseWrite()
                        End If
                    End If

                    If p_shoHasOnline = 1 Or p_shoDataBase > 1 Then
                        Dim strSQL As String
                        strSQL = "SELECT AccountNumber FROM Payment1"
                        strSQL = strSQL & " WHERE StateName = '" & Replace(m_strState1, "'", "''") & "'"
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

                        m_recSelectP1.Clear()
                        m_daDataAdapterP1.Fill(m_recSelectP1)

                    End If

                    m_strWrite = "UPDATE Payment1 SET StateName = '" & txtState1.Text
                    m_strWrite = m_strWrite & "' WHERE StateName = '" & Replace(m_strState1, "'", "''") & "'"
                    If p_shoDataBase > 1 Then
                        m_strWrite = m_strWrite & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "'"
                    End If
                    m_strWrite = m_strWrite & ";"

                    Call DatabaseWrite()

                    If p_shoHasOnline = 1 Or p_shoDataBase > 1 Then
                        If m_recSelectP1.Rows.Count > 0 Then
                            Dim shoRows As Int16
                            Dim strAccountNumber As String
                            Dim X As Int16
                            shoRows = CShort(m_recSelectP1.Rows.Count - 1)
                            X = 0
                            Do While X <= shoRows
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

                    If p_shoHasOnline = 1 Or p_shoDataBase > 1 Then
                        Dim strSQL As String
                        strSQL = "SELECT AccountNumber FROM Payment2"
                        strSQL = strSQL & " WHERE StateName = '" & Replace(m_strState1, "'", "''") & "'"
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

                        m_recSelectP1.Clear()
                        m_daDataAdapterP1.Fill(m_recSelectP1)

                    End If

                    m_strWrite = "UPDATE Payment2 SET StateName = '" & txtState1.Text
                    m_strWrite = m_strWrite & "' WHERE StateName = '" & Replace(m_strState1, "'", "''") & "'"
                    If p_shoDataBase > 1 Then
                        m_strWrite = m_strWrite & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "'"
                    End If
                    m_strWrite = m_strWrite & ";"

                    Call DatabaseWrite()

                    If p_shoHasOnline = 1 Or p_shoDataBase > 1 Then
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

                    m_strState1 = txtState1.Text
                    m_shoStateNumber = 1
                    Call PopulateStateAPRHistory()
                    System.Windows.Forms.Cursor.Current = Cursors.Default()

                End If

            End If
        End If


    End Sub

    Private Sub txtState2_Leave(ByVal Sender As Object, ByVal e As System.EventArgs) Handles txtState2.Leave


        Dim shoState As Int16
        Dim shoCharacter As Int16
        Sender.text = Trim(Sender.text)

        shoState = 0
        shoCharacter = 0
        If Sender.text > "" Then
            If Sender.Text = txtState1.Text Then
                shoState = 1
            End If
            If Sender.Text = txtState4.Text Then
                shoState = 1
            End If
            If Sender.Text = txtState3.Text Then
                shoState = 1
            End If

        End If
        If shoState = 1 Then
            MsgBox(Sender.Text & " is already being used.")
            Sender.text = ""
            Sender.Focus()
        Else
            Dim strCharacterCheck As String
            strCharacterCheck = Sender.text
            If InStr(strCharacterCheck, "'") > 0 Then
                shoCharacter = 1
            End If
            If InStr(strCharacterCheck, "#") > 0 Then
                shoCharacter = 1
            End If
            If shoCharacter = 1 Then
                MsgBox("You can not use Apostrophes ( ' ) or ( # ) in this field.")
                Sender.text = ""
                Sender.Focus()
            Else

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

                If txtState2.Text <> m_strState2 And m_strState2 > "" Then
                    System.Windows.Forms.Cursor.Current = Cursors.WaitCursor()
                    m_strWrite = "UPDATE StateAPRHistory SET StateName = '" & txtState2.Text
                    m_strWrite = m_strWrite & "' WHERE StateName = '" & Replace(m_strState2, "'", "''") & "'"
                    If p_shoDataBase > 1 Then
                        m_strWrite = m_strWrite & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "'"
                    End If
                    m_strWrite = m_strWrite & ";"
                    m_shoReturn = 0

                    Call DatabaseWrite()

                    If p_shoHasOnline = 1 Or p_shoDataBase > 1 Then
                        If m_shoReturn > 0 Then
                            m_strWrite = "INSERT INTO RPSyncWipe (OnlineID"
                            m_strWrite = m_strWrite & ") VALUES ("
                            m_strWrite = m_strWrite & "'" & p_strOnlineID(p_shoDataBase) & "'"
                            m_strWrite = m_strWrite & ");"
                            Call DatabaseWrite()
                        End If
                    End If

                    If p_shoHasOnline = 1 Or p_shoDataBase > 1 Then
                        Dim strSQL As String
                        strSQL = "SELECT AccountNumber FROM Payment1"
                        strSQL = strSQL & " WHERE StateName = '" & Replace(m_strState2, "'", "''") & "'"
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

                        m_recSelectP1.Clear()
                        m_daDataAdapterP1.Fill(m_recSelectP1)

                    End If

                    m_strWrite = "UPDATE Payment1 SET StateName = '" & txtState2.Text
                    m_strWrite = m_strWrite & "' WHERE StateName = '" & Replace(m_strState2, "'", "''") & "'"
                    If p_shoDataBase > 1 Then
                        m_strWrite = m_strWrite & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "'"
                    End If
                    m_strWrite = m_strWrite & ";"

                    Call DatabaseWrite()

                    If p_shoHasOnline = 1 Or p_shoDataBase > 1 Then
                        If m_recSelectP1.Rows.Count > 0 Then
                            Dim shoRows As Int16
                            Dim strAccountNumber As String
                            Dim X As Int16
                            shoRows = CShort(m_recSelectP1.Rows.Count - 1)
                            X = 0
                            Do While X <= shoRows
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

                    If p_shoHasOnline = 1 Or p_shoDataBase > 1 Then
                        Dim strSQL As String
                        strSQL = "SELECT AccountNumber FROM Payment2"
                        strSQL = strSQL & " WHERE StateName = '" & Replace(m_strState2, "'", "''") & "'"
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

                        m_recSelectP1.Clear()
                        m_daDataAdapterP1.Fill(m_recSelectP1)

                    End If

                    m_strWrite = "UPDATE Payment2 SET StateName = '" & txtState2.Text
                    m_strWrite = m_strWrite & "' WHERE StateName = '" & Replace(m_strState2, "'", "''") & "'"
                    If p_shoDataBase > 1 Then
                        m_strWrite = m_strWrite & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "'"
                    End If
                    m_strWrite = m_strWrite & ";"

                    Call DatabaseWrite()

                    If p_shoHasOnline = 1 Or p_shoDataBase > 1 Then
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

                    m_strState2 = txtState2.Text
                    m_shoStateNumber = 2
                    Call PopulateStateAPRHistory()
                    System.Windows.Forms.Cursor.Current = Cursors.Default()

                End If

            End If
        End If


    End Sub

    Private Sub txtState3_Leave(ByVal Sender As Object, ByVal e As System.EventArgs) Handles txtState3.Leave


        Dim shoState As Int16
        Dim shoCharacter As Int16
        Sender.text = Trim(Sender.text)

        shoState = 0
        shoCharacter = 0
        If Sender.text > "" Then
            If Sender.Text = txtState1.Text Then
                shoState = 1
            End If
            If Sender.Text = txtState2.Text Then
                shoState = 1
            End If
            If Sender.Text = txtState4.Text Then
                shoState = 1
            End If

        End If
        If shoState = 1 Then
            MsgBox(Sender.Text & " is already being used.")
            Sender.text = ""
            Sender.Focus()
        Else
            Dim strCharacterCheck As String
            strCharacterCheck = Sender.text
            If InStr(strCharacterCheck, "'") > 0 Then
                shoCharacter = 1
            End If
            If InStr(strCharacterCheck, "#") > 0 Then
                shoCharacter = 1
            End If
            If shoCharacter = 1 Then
                MsgBox("You can not use Apostrophes ( ' ) or ( # ) in this field.")
                Sender.text = ""
                Sender.Focus()
            Else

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

                If txtState3.Text <> m_strState3 And m_strState3 > "" Then
                    System.Windows.Forms.Cursor.Current = Cursors.WaitCursor()
                    m_strWrite = "UPDATE StateAPRHistory SET StateName = '" & txtState3.Text
                    m_strWrite = m_strWrite & "' WHERE StateName = '" & Replace(m_strState3, "'", "''") & "'"
                    If p_shoDataBase > 1 Then
                        m_strWrite = m_strWrite & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "'"
                    End If
                    m_strWrite = m_strWrite & ";"
                    m_shoReturn = 0

                    Call DatabaseWrite()

                    If p_shoHasOnline = 1 Or p_shoDataBase > 1 Then
                        If m_shoReturn > 0 Then
                            m_strWrite = "INSERT INTO RPSyncWipe (OnlineID"
                            m_strWrite = m_strWrite & ") VALUES ("
                            m_strWrite = m_strWrite & "'" & p_strOnlineID(p_shoDataBase) & "'"
                            m_strWrite = m_strWrite & ");"
                            Call DatabaseWrite()
                        End If
                    End If

                    If p_shoHasOnline = 1 Or p_shoDataBase > 1 Then
                        Dim strSQL As String
                        strSQL = "SELECT AccountNumber FROM Payment1"
                        strSQL = strSQL & " WHERE StateName = '" & Replace(m_strState3, "'", "''") & "'"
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

                        m_recSelectP1.Clear()
                        m_daDataAdapterP1.Fill(m_recSelectP1)

                    End If

                    m_strWrite = "UPDATE Payment1 SET StateName = '" & txtState3.Text
                    m_strWrite = m_strWrite & "' WHERE StateName = '" & Replace(m_strState3, "'", "''") & "'"
                    If p_shoDataBase > 1 Then
                        m_strWrite = m_strWrite & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "'"
                    End If
                    m_strWrite = m_strWrite & ";"

                    Call DatabaseWrite()

                    If p_shoHasOnline = 1 Or p_shoDataBase > 1 Then
                        If m_recSelectP1.Rows.Count > 0 Then
                            Dim shoRows As Int16
                            Dim strAccountNumber As String
                            Dim X As Int16
                            shoRows = CShort(m_recSelectP1.Rows.Count - 1)
                            X = 0
                            Do While X <= shoRows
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

                    If p_shoHasOnline = 1 Or p_shoDataBase > 1 Then
                        Dim strSQL As String
                        strSQL = "SELECT AccountNumber FROM Payment2"
                        strSQL = strSQL & " WHERE StateName = '" & Replace(m_strState3, "'", "''") & "'"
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

                        m_recSelectP1.Clear()
                        m_daDataAdapterP1.Fill(m_recSelectP1)

                    End If

                    m_strWrite = "UPDATE Payment2 SET StateName = '" & txtState3.Text
                    m_strWrite = m_strWrite & "' WHERE StateName = '" & Replace(m_strState3, "'", "''") & "'"
                    If p_shoDataBase > 1 Then
                        m_strWrite = m_strWrite & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "'"
                    End If
                    m_strWrite = m_strWrite & ";"

                    Call DatabaseWrite()

                    If p_shoHasOnline = 1 Or p_shoDataBase > 1 Then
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

                    m_strState3 = txtState3.Text
                    m_shoStateNumber = 3
                    Call PopulateStateAPRHistory()
                    System.Windows.Forms.Cursor.Current = Cursors.Default()

                End If

            End If
        End If


    End Sub

End Class
