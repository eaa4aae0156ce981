' Handles the remote-user and collection-letter parts of the preferences form. Adding and removing
' a remote user both read one row of the users table through m_daDataAdapter into m_recSelect.
' They then write back through ExecuteCommand4, which binds values to the statement's ?
' placeholders on the shared m_command4. Before each database step, m_Connection4 is reopened with
' GetConnection4 if it is closed or broken. Each remote user's row has four numbered slots (ID,
' name, connect string and an RPdb value); adding fills the first empty slot, and removing clears
' our slot and shifts later slots up. The combo handlers put a letter report path in the text box
' beside each combo.
Option Strict Off
Option Explicit On
Partial Public Class frmRPPreferences
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Enabled together with rdoToggle when chkHasOnline is checked while enabled.
    ''' </summary>
    Friend WithEvents rdoVALMEMEX As System.Windows.Forms.RadioButton

#Region "General Declarations"


#End Region

    Private Sub ExecuteCommand4(ByVal strSQL As String, ByVal ParamArray strValues() As String)
        Dim shoIndex As Short = 0
        m_command4.CommandText = strSQL
        ' Clearing before the call keeps parameters left from an earlier statement from shifting
        ' the positions. Clearing after the call leaves m_command4 empty for the next caller.
        m_command4.Parameters.Clear()
        For Each strValue As String In strValues
            m_command4.Parameters.AddWithValue("@p" & shoIndex, If(strValue, ""))
            shoIndex = shoIndex + 1
        Next
        m_command4.ExecuteNonQuery()
        m_command4.Parameters.Clear()
    End Sub

    ''' <summary>
    ''' Links this company to the remote user in txtNewID by writing our details into the first free
    ''' slot of that user's VALMEMEXUsers row.
    ''' </summary>
    Private Sub cmdEnter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEnter.Click
        'online database
        Dim strRPdb2 As String = ""
        Dim strOnlineID As String
        Dim strOnlineID2 As String
        Dim strOnlineID3 As String
        Dim strOnlineID4 As String
        Dim strCompanyName As String
        Dim shoValueAdded As Short

        Dim shoNumberOfRemoteUsers As Short
        Dim shoCounter As Short


        ' A blank ID returns here before the wait cursor is set, so the cursor does not need to be
        ' reset.
        If Trim(txtNewID.Text) = "" Then Exit Sub

        If Trim(txtNewID.Text) = p_strOnlineID(p_shoDataBase) Then
            MsgBox("You can not use your own Id Number!", MsgBoxStyle.Critical)
            Exit Sub
        End If

        Cursor.Current = Cursors.WaitCursor

        'need rpsdb to company being added
        Dim strSQL As String

        ' Reads our own row's RPdb2 value. The same value is written into whichever slot of the
        ' remote user's row gets filled below.
        strSQL = "SELECT RPdb2 FROM VALMEMEXUsers"
        strSQL = strSQL & " WHERE CompanyID = ?;"

        If m_Connection4.State = ConnectionState.Closed Or m_Connection4.State = ConnectionState.Broken Then
            GetConnection4()
        End If

        m_daDataAdapter = New System.Data.OleDb.OleDbDataAdapter(strSQL, m_Connection4)
        m_daDataAdapter.SelectCommand.Parameters.AddWithValue("@CompanyID", If(p_strOnlineID(p_shoDataBase), ""))
        m_recSelect.Clear()
        m_daDataAdapter.Fill(m_recSelect)
        ' With no row for our ID, strRPdb2 stays an empty string and is written that way. A row
        ' with a blank RPdb2 is written as "0" instead.
        If m_recSelect.Rows.Count > 0 Then
            strRPdb2 = Trim(m_recSelect.Rows(0)("RPdb2").ToString)
            'take care of older versions that were not updated
            If strRPdb2 = "" Then strRPdb2 = "0"
        End If

        strSQL = "SELECT OnlineID, OnlineID2, OnlineID3, OnlineID4 FROM VALMEMEXUsers"
        strSQL = strSQL & " WHERE CompanyID = ?;"

        If m_Connection4.State = ConnectionState.Closed Or m_Connection4.State = ConnectionState.Broken Then
            GetConnection4()
        End If

        m_daDataAdapter = New System.Data.OleDb.OleDbDataAdapter(strSQL, m_Connection4)
        ' Looks up the remote user by the ID typed in, trimmed, so stray spaces around it do not
        ' cause a miss.
        m_daDataAdapter.SelectCommand.Parameters.AddWithValue("@CompanyID", Trim(txtNewID.Text))
        m_recSelect.Clear()
        m_daDataAdapter.Fill(m_recSelect)

        If m_recSelect.Rows.Count = 0 Then ' no match

            Cursor.Current = Cursors.Default
            MsgBox("Unable to find this remote user. Please recheck the id number and try again!", MsgBoxStyle.Critical)
            Exit Sub
        End If

        strOnlineID = Trim(m_recSelect.Rows(0)("OnlineID").ToString)
        strOnlineID2 = Trim(m_recSelect.Rows(0)("OnlineID2").ToString)
        strOnlineID3 = Trim(m_recSelect.Rows(0)("OnlineID3").ToString)
        strOnlineID4 = Trim(m_recSelect.Rows(0)("OnlineID4").ToString)

        'Make sure this is not already taken: our ID already sits in one of the remote user's slots
        If strOnlineID = p_strOnlineID(p_shoDataBase) Or strOnlineID2 = p_strOnlineID(p_shoDataBase) Or strOnlineID3 = p_strOnlineID(p_shoDataBase) Or strOnlineID4 = p_strOnlineID(p_shoDataBase) Then
            Cursor.Current = Cursors.Default
            MsgBox("You already have this remote user in your system!", MsgBoxStyle.Critical)
            Exit Sub
        End If

        strCompanyName = Trim(txtCompanyName.Text)

        ' Slot 1 pairs OnlineID with OnlineName1, ConnectString1 and RPdb2. Each later slot n
        ' pairs OnlineIDn with OnlineNamen, ConnectStringn and RPdb(n+1). The five values passed
        ' to ExecuteCommand4 follow the placeholder order: ID, name, connect string, RPdb, then
        ' the remote CompanyID.
        If strOnlineID = "" Then
            strSQL = "UPDATE VALMEMEXUsers SET OnlineID = ?,"
            strSQL = strSQL & " OnlineName1 = ?,"
            strSQL = strSQL & " ConnectString1 = ?,"
            strSQL = strSQL & " RPdb2 = ?,"
            strSQL = strSQL & " InfoChanged = 'Y',"
            strSQL = strSQL & " UpdateAccount = 'True'"
            strSQL = strSQL & " WHERE CompanyID = ?;"

            If m_Connection4.State = ConnectionState.Closed Or m_Connection4.State = ConnectionState.Broken Then
                GetConnection4()
            End If

            ExecuteCommand4(strSQL, p_strOnlineID(p_shoDataBase), strCompanyName, p_strOnlinePathDB1, strRPdb2, Trim(txtNewID.Text))

            ' shoValueAdded starts at 0 as a Short default. Setting it here makes the later slot
            ' checks skip, so only the first empty slot is written. For example, with slots "A",
            ' "", "B", "", only slot 2 is filled.
            shoValueAdded = 1

        End If

        ' The "And shoValueAdded = 0" guard is what keeps a second empty slot from also being
        ' filled in this same click.
        If strOnlineID2 = "" And shoValueAdded = 0 Then

            strSQL = "UPDATE VALMEMEXUsers SET OnlineID2 = ?,"
            strSQL = strSQL & " OnlineName2 = ?,"
            strSQL = strSQL & " ConnectString2 = ?,"
            strSQL = strSQL & " RPdb3 = ?,"
            strSQL = strSQL & " InfoChanged = 'Y',"
            strSQL = strSQL & " UpdateAccount = 'True'"
            strSQL = strSQL & " WHERE CompanyID = ?;"

            If m_Connection4.State = ConnectionState.Closed Or m_Connection4.State = ConnectionState.Broken Then
                GetConnection4()
            End If

            ExecuteCommand4(strSQL, p_strOnlineID(p_shoDataBase), strCompanyName, p_strOnlinePathDB1, strRPdb2, Trim(txtNewID.Text))

            shoValueAdded = 1

        End If

        If strOnlineID3 = "" And shoValueAdded = 0 Then

            strSQL = "UPDATE VALMEMEXUsers SET OnlineID3 = ?,"
            strSQL = strSQL & " OnlineName3 = ?,"
            strSQL = strSQL & " ConnectString3 = ?,"
            strSQL = strSQL & " RPdb4 = ?,"
            strSQL = strSQL & " InfoChanged = 'Y',"
            strSQL = strSQL & " UpdateAccount = 'True'"
            strSQL = strSQL & " WHERE CompanyID = ?;"

            If m_Connection4.State = ConnectionState.Closed Or m_Connection4.State = ConnectionState.Broken Then
                GetConnection4()
            End If

            ExecuteCommand4(strSQL, p_strOnlineID(p_shoDataBase), strCompanyName, p_strOnlinePathDB1, strRPdb2, Trim(txtNewID.Text))

            shoValueAdded = 1

        End If


        If strOnlineID4 = "" And shoValueAdded = 0 Then

            strSQL = "UPDATE VALMEMEXUsers SET OnlineID4 = ?,"
            strSQL = strSQL & " OnlineName4 = ?,"
            strSQL = strSQL & " ConnectString4 = ?,"
            strSQL = strSQL & " RPdb5 = ?,"
            strSQL = strSQL & " InfoChanged = 'Y',"
            strSQL = strSQL & " UpdateAccount = 'True'"
            strSQL = strSQL & " WHERE CompanyID = ?;"

            If m_Connection4.State = ConnectionState.Closed Or m_Connection4.State = ConnectionState.Broken Then
                GetConnection4()
            End If

            ExecuteCommand4(strSQL, p_strOnlineID(p_shoDataBase), strCompanyName, p_strOnlinePathDB1, strRPdb2, Trim(txtNewID.Text))

            shoValueAdded = 1

        End If

        ' Still 0 means all four slots held other IDs, so nothing was written and the input is
        ' left in place.
        If shoValueAdded = 0 Then
            Cursor.Current = Cursors.Default
            MsgBox("This remote user is set up with four other companies - which is the max. Contact VALMEMEX for options.", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' Clears the ID box and calls PopulateOnlineBox only after a slot was actually written.
        txtNewID.Text = ""
        PopulateOnlineBox()

        Cursor.Current = Cursors.Default


    End Sub

    Private Sub chkHasOnline_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkHasOnline.CheckedChanged
        ' Runs only when the box becomes checked while enabled, so unchecking it does nothing
        ' here. The plan warning at p_shoAccounts100 = 1 is informational only: the box stays
        ' checked and both radio buttons are still enabled.
        If chkHasOnline.Checked = True And chkHasOnline.Enabled = True Then
            If p_shoAccounts100 = 1 Then
                MsgBox("The 100 Account ‘plan’ does not allow for an online database. If you want an online database, you will have to pay monthly licensing fees depending on the number of accounts that you have. See the licensing screen for more details. You will receive a credit for any unused annual fee that you have already paid for the 100 Account plan. Once you go to the monthly plan, you can not go back.", MsgBoxStyle.Critical)

            End If
            rdoToggle.Enabled = True
            rdoVALMEMEX.Enabled = True
        End If

    End Sub

    Private Sub cmdRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRemove.Click
        Dim intResponse As MsgBoxResult
        Dim strSQL As String
        Dim strRPdb2 As String
        Dim strRPdb3 As String
        Dim strRPdb4 As String
        Dim strRPdb5 As String
        Dim strConnectString1 As String
        Dim strConnectString2 As String
        Dim strConnectString3 As String
        Dim strConnectString4 As String
        Dim strOnlineID As String
        Dim strOnlineID2 As String
        Dim strOnlineID3 As String
        Dim strOnlineID4 As String
        Dim strOnlineName1 As String
        Dim strOnlineName2 As String
        Dim strOnlineName3 As String
        Dim strOnlineName4 As String

        If p_shoHasInternet = 0 Then Exit Sub

        intResponse = MsgBox("Do you want to remove " & lblCompanyName.Text & " as a remote user?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "Remove Remote User?")

        If intResponse = 7 Then Exit Sub

        Cursor.Current = Cursors.WaitCursor

        strSQL = "SELECT ConnectString1, ConnectString2, ConnectString3, ConnectString4,"
        strSQL = strSQL & " RPdb2, RPdb3, RPdb4, RPdb5,"
        strSQL = strSQL & " OnlineID, OnlineID2, OnlineID3, OnlineID4,"
        strSQL = strSQL & " OnlineName1, OnlineName2, OnlineName3, OnlineName4"
        strSQL = strSQL & " FROM VALMEMEXUsers WHERE CompanyID = ?;"

        If m_Connection4.State = ConnectionState.Closed Or m_Connection4.State = ConnectionState.Broken Then
            GetConnection4()
        End If

        m_daDataAdapter = New System.Data.OleDb.OleDbDataAdapter(strSQL, m_Connection4)
        ' The remote user being removed is identified by lblNewID.Text. The same text is passed as
        ' the last parameter, the WHERE CompanyID value, in the update below.
        m_daDataAdapter.SelectCommand.Parameters.AddWithValue("@CompanyID", If(lblNewID.Text, ""))
        m_recSelect.Clear()
        m_daDataAdapter.Fill(m_recSelect)

        ' A missing row shows an error and exits, which means the "Rows.Count > 0" block below
        ' always runs when reached.
        If m_recSelect.Rows.Count = 0 Then ' no match

            Cursor.Current = Cursors.Default
            MsgBox("Unable to find your remote user. Contact VALMEMEX support!", MsgBoxStyle.Critical)
            Exit Sub
        End If

        If m_recSelect.Rows.Count > 0 Then
            strRPdb2 = Trim(m_recSelect.Rows(0)("RPdb2").ToString)
            strRPdb3 = Trim(m_recSelect.Rows(0)("RPdb3").ToString)
            strRPdb4 = Trim(m_recSelect.Rows(0)("RPdb4").ToString)
            strRPdb5 = Trim(m_recSelect.Rows(0)("RPdb5").ToString)
            strConnectString1 = Trim(m_recSelect.Rows(0)("ConnectString1").ToString)
            strConnectString2 = Trim(m_recSelect.Rows(0)("ConnectString2").ToString)
            strConnectString3 = Trim(m_recSelect.Rows(0)("ConnectString3").ToString)
            strConnectString4 = Trim(m_recSelect.Rows(0)("ConnectString4").ToString)
            strOnlineID = Trim(m_recSelect.Rows(0)("OnlineID").ToString)
            strOnlineID2 = Trim(m_recSelect.Rows(0)("OnlineID2").ToString)
            strOnlineID3 = Trim(m_recSelect.Rows(0)("OnlineID3").ToString)
            strOnlineID4 = Trim(m_recSelect.Rows(0)("OnlineID4").ToString)
            strOnlineName1 = Trim(m_recSelect.Rows(0)("OnlineName1").ToString)
            strOnlineName2 = Trim(m_recSelect.Rows(0)("OnlineName2").ToString)
            strOnlineName3 = Trim(m_recSelect.Rows(0)("OnlineName3").ToString)
            strOnlineName4 = Trim(m_recSelect.Rows(0)("OnlineName4").ToString)

            ' Blanks every slot whose ID equals ours, clearing that slot's ID, name, connect
            ' string and its RPdb(n+1) value together so the four fields stay aligned.
            If strOnlineID = p_strOnlineID(p_shoDataBase) Then
                strOnlineID = ""
                strRPdb2 = ""
                strConnectString1 = ""
                strOnlineName1 = ""
            End If

            If strOnlineID2 = p_strOnlineID(p_shoDataBase) Then
                strOnlineID2 = ""
                strRPdb3 = ""
                strConnectString2 = ""
                strOnlineName2 = ""
            End If

            If strOnlineID3 = p_strOnlineID(p_shoDataBase) Then
                strOnlineID3 = ""
                strRPdb4 = ""
                strConnectString3 = ""
                strOnlineName3 = ""
            End If

            If strOnlineID4 = p_strOnlineID(p_shoDataBase) Then
                strOnlineID4 = ""
                strRPdb5 = ""
                strConnectString4 = ""
                strOnlineName4 = ""
            End If


            ' This single top-down pass moves each slot up into an empty slot just above it. For
            ' example, [A, us, C, D] becomes [A, "", C, D] after clearing. Slot 1 is kept, slot 3
            ' moves into slot 2, then slot 4 moves into slot 3, ending as [A, C, D, ""]. The steps
            ' must run in this order so each moved value can shift again in the next step.
            If strOnlineID = "" Then
                strOnlineID = strOnlineID2
                strRPdb2 = strRPdb3
                strConnectString1 = strConnectString2
                strOnlineName1 = strOnlineName2

                strOnlineID2 = ""
                strRPdb3 = ""
                strConnectString2 = ""
                strOnlineName2 = ""
            End If

            If strOnlineID2 = "" Then
                strOnlineID2 = strOnlineID3
                strRPdb3 = strRPdb4
                strConnectString2 = strConnectString3
                strOnlineName2 = strOnlineName3

                strOnlineID3 = ""
                strRPdb4 = ""
                strConnectString3 = ""
                strOnlineName3 = ""
            End If

            If strOnlineID3 = "" Then
                strOnlineID3 = strOnlineID4
                strRPdb4 = strRPdb5
                strConnectString3 = strConnectString4
                strOnlineName3 = strOnlineName4

                strOnlineID4 = ""
                strRPdb5 = ""
                strConnectString4 = ""
                strOnlineName4 = ""
            End If

            ' Rewrites all sixteen slot columns at once, so the shifted layout replaces the stored
            ' one completely rather than only the cleared slot.
            strSQL = "UPDATE VALMEMEXUsers SET"
            strSQL = strSQL & " RPdb2 = ?"
            strSQL = strSQL & ", RPdb3 = ?"
            strSQL = strSQL & ", RPdb4 = ?"
            strSQL = strSQL & ", RPdb5 = ?"
            strSQL = strSQL & ", ConnectString1 = ?"
            strSQL = strSQL & ", ConnectString2 = ?"
            strSQL = strSQL & ", ConnectString3 = ?"
            strSQL = strSQL & ", ConnectString4 = ?"
            strSQL = strSQL & ", OnlineID = ?"
            strSQL = strSQL & ", OnlineID2 = ?"
            strSQL = strSQL & ", OnlineID3 = ?"
            strSQL = strSQL & ", OnlineID4 = ?"
            strSQL = strSQL & ", OnlineName1 = ?"
            strSQL = strSQL & ", OnlineName2 = ?"
            strSQL = strSQL & ", OnlineName3 = ?"
            strSQL = strSQL & ", OnlineName4 = ?"
            strSQL = strSQL & ", InfoChanged = 'Y'"
            strSQL = strSQL & ", UpdateAccount = 'True'"
            strSQL = strSQL & " WHERE CompanyID = ?;"

            If m_Connection4.State = ConnectionState.Closed Or m_Connection4.State = ConnectionState.Broken Then
                GetConnection4()
            End If

            ' The argument order must match the SET list exactly: four RPdb values, four connect
            ' strings, four IDs, four names, then the CompanyID for the WHERE clause.
            ExecuteCommand4(strSQL, strRPdb2, strRPdb3, strRPdb4, strRPdb5, _
                strConnectString1, strConnectString2, strConnectString3, strConnectString4, _
                strOnlineID, strOnlineID2, strOnlineID3, strOnlineID4, _
                strOnlineName1, strOnlineName2, strOnlineName3, strOnlineName4, _
                lblNewID.Text)

        End If

        ' The labels are cleared and PopulateOnlineBox is called even when our ID matched no slot.
        ' In that case the update still ran but rewrote the same values back.
        lblNewID.Text = ""
        lblCompanyName.Text = ""
        PopulateOnlineBox()

        Cursor.Current = Cursors.Default

    End Sub


    Private Sub cboC1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboC1.SelectedIndexChanged
        Dim str As String
        ' sender is Object, and sender.Text depends on late binding, which Option Strict Off
        ' allows. str starts as the combo's own text and is kept as is when no Case matches.
        str = sender.Text
        If str = "" Then
            txtPathC1.Text = ""
        Else
            ' Converts the zero-based SelectedIndex to the one-based case numbers. If text is
            ' present but nothing is selected, SelectedIndex is -1, so ITEM_NO is 0. No case
            ' matches 0, so the typed text goes into txtPathC1 unchanged.
            Dim ITEM_NO As Object = sender.SelectedIndex + 1
            Select Case ITEM_NO
                Case 1
                    str = "C:\RecoveryPro\Letters\Scheduled Letters\SrptDemandC1.rpt"
                Case 2
                    str = "C:\RecoveryPro\Letters\Scheduled Letters\SrptDemandC3.rpt"
                Case 3
                    str = "C:\RecoveryPro\Letters\Scheduled Letters\SrptDemandC5.rpt"
                Case 4
                    str = "C:\RecoveryPro\Letters\Scheduled Letters\SrptDemandCP1.rpt"
                Case 5
                    str = "C:\RecoveryPro\Letters\Scheduled Letters\SrptDemandCP3.rpt"
                Case 6
                    ' Items 6, 12 and 13 map to an empty path, so selecting them clears txtPathC1
                    ' just as an empty combo does.
                    str = ""
                Case 7
                    str = "C:\RecoveryPro\Letters\Scheduled Letters\SrptDemandCH1.rpt"
                Case 8
                    str = "C:\RecoveryPro\Letters\Scheduled Letters\SrptDemandCH3.rpt"
                Case 9
                    str = "C:\RecoveryPro\Letters\Scheduled Letters\SrptDemandCH5.rpt"
                Case 10
                    str = "C:\RecoveryPro\Letters\Scheduled Letters\SrptDemandCPH1.rpt"
                Case 11
                    str = "C:\RecoveryPro\Letters\Scheduled Letters\SrptDemandCPH3.rpt"
                Case 12
                    str = ""
                Case 13
                    str = ""
                Case 14
                    str = "C:\RecoveryPro\Letters\California\SrptCADemandC1.rpt"
                Case 15
                    str = "C:\RecoveryPro\Letters\California\SrptCADemandCH1.rpt"

            End Select
            ' An index above 15 also matches no case, so the item's display text is copied as the
            ' path.
            txtPathC1.Text = Trim(str)
        End If
    End Sub

    Private Sub cboC2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboC2.SelectedIndexChanged
        If sender.Text = "" Then
            txtPathC2.Text = ""
        Else
            ' m_strCollectionPath is read one-based, so the first item reads element 1. With typed
            ' text and no selection, SelectedIndex is -1 and element 0 is read.
            txtPathC2.Text = m_strCollectionPath(sender.SelectedIndex + 1)
        End If
    End Sub

    Private Sub cboC3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboC3.SelectedIndexChanged
        If sender.Text = "" Then
            txtPathC3.Text = ""
        Else
            ' Same mapping as cboC2, into m_strCollectionPath, for the third combo and its path
            ' box.
            txtPathC3.Text = m_strCollectionPath(sender.SelectedIndex + 1)
        End If
    End Sub

    Private Sub cboC4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboC4.SelectedIndexChanged
        If sender.Text = "" Then
            txtPathC4.Text = ""
        Else
            ' Same one-based m_strCollectionPath lookup as cboC2, writing to txtPathC4.
            txtPathC4.Text = m_strCollectionPath(sender.SelectedIndex + 1)
        End If
    End Sub


    Private Sub cboC5_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboC5.SelectedIndexChanged
        If sender.Text = "" Then
            txtPathC5.Text = ""
        Else
            ' Same one-based m_strCollectionPath lookup as cboC2, writing to txtPathC5.
            txtPathC5.Text = m_strCollectionPath(sender.SelectedIndex + 1)
        End If
    End Sub

    Private Sub cboC6_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboC6.SelectedIndexChanged
        If sender.Text = "" Then
            txtPathC6.Text = ""
        Else
            ' Same one-based m_strCollectionPath lookup as cboC2, writing to txtPathC6. All five
            ' of these combos share one path array, unlike cboC1, which uses fixed paths.
            txtPathC6.Text = m_strCollectionPath(sender.SelectedIndex + 1)
        End If
    End Sub

End Class
