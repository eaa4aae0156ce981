Imports System.Data.OleDb

Partial Public Class frmRPLogin
    Inherits System.Windows.Forms.Form

    ' The Read and Write helpers below take no arguments: each runs the statement held in m_strSQL,
    ' which the caller sets just before the call. None of them catches an error. The upgrade steps
    ' probe a column with a Read inside Try, and only an exception from that Read tells them the
    ' column or table is missing; a failed Write has to leave the step before its marker is added.

    ''' <summary>
    ''' Runs m_strSQL on the local main database into m_recSelectMain3 (UpdateMainData3).
    ''' </summary>
    Private Sub ReadMain3()
        If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
            GetConnection()
        End If
        m_daDataAdapterMain3 = New OleDb.OleDbDataAdapter(m_strSQL, m_Connection)
        ' Fill adds to the rows already held, so the table is emptied first.
        m_recSelectMain3.Clear()
        m_daDataAdapterMain3.Fill(m_recSelectMain3)
    End Sub

    ''' <summary>
    ''' Runs m_strSQL on the local main database into m_recSelectMain4 (UpdateMainData4).
    ''' </summary>
    Private Sub ReadMain4()
        If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
            GetConnection()
        End If
        m_daDataAdapterMain4 = New OleDb.OleDbDataAdapter(m_strSQL, m_Connection)
        m_recSelectMain4.Clear()
        m_daDataAdapterMain4.Fill(m_recSelectMain4)
    End Sub

    ''' <summary>
    ''' Runs m_strSQL on the local main database into m_recSelectMain5 (UpdateMainData5).
    ''' </summary>
    Private Sub ReadMain5()
        If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
            GetConnection()
        End If
        m_daDataAdapterMain5 = New OleDb.OleDbDataAdapter(m_strSQL, m_Connection)
        m_recSelectMain5.Clear()
        m_daDataAdapterMain5.Fill(m_recSelectMain5)
    End Sub

    ''' <summary>
    ''' Runs m_strSQL on the local history database into m_recSelectHistory5 (UpdateMainData5).
    ''' GetConnectionH sets the connection string itself before it opens.
    ''' </summary>
    Private Sub ReadHistory5()
        If m_ConnectionH.State = ConnectionState.Closed Or m_ConnectionH.State = ConnectionState.Broken Then
            GetConnectionH()
        End If
        m_daDataAdapterHistory5 = New OleDb.OleDbDataAdapter(m_strSQL, m_ConnectionH)
        m_recSelectHistory5.Clear()
        m_daDataAdapterHistory5.Fill(m_recSelectHistory5)
    End Sub

    ''' <summary>
    ''' Runs m_strSQL on the local backup database into m_recSelectBK3 (UpdateBKData3).
    ''' </summary>
    Private Sub ReadBK3()
        If m_Connection1.State = ConnectionState.Closed Or m_Connection1.State = ConnectionState.Broken Then
            GetConnection1()
        End If
        m_daDataAdapterBK3 = New OleDbDataAdapter(m_strSQL, m_Connection1)
        m_recSelectBK3.Clear()
        m_daDataAdapterBK3.Fill(m_recSelectBK3)
    End Sub

    ''' <summary>
    ''' Runs m_strSQL on the local backup database into m_recSelectBK4 (UpdateBKData4).
    ''' </summary>
    Private Sub ReadBK4()
        If m_Connection1.State = ConnectionState.Closed Or m_Connection1.State = ConnectionState.Broken Then
            GetConnection1()
        End If
        m_daDataAdapterBK4 = New OleDbDataAdapter(m_strSQL, m_Connection1)
        m_recSelectBK4.Clear()
        m_daDataAdapterBK4.Fill(m_recSelectBK4)
    End Sub

    ''' <summary>
    ''' Runs m_strSQL on the local backup database into m_recSelectBK5 (UpdateBKData5).
    ''' </summary>
    Private Sub ReadBK5()
        If m_Connection1.State = ConnectionState.Closed Or m_Connection1.State = ConnectionState.Broken Then
            GetConnection1()
        End If
        m_daDataAdapterBK5 = New OleDbDataAdapter(m_strSQL, m_Connection1)
        m_recSelectBK5.Clear()
        m_daDataAdapterBK5.Fill(m_recSelectBK5)
    End Sub

    ''' <summary>
    ''' Runs m_strSQL on the online database chosen by m_shoUpdateOnline into m_recSelectOnline7
    ''' (UpdateOnline7).
    ''' </summary>
    Private Sub ReadOnline7()
        Select Case m_shoUpdateOnline
            Case (1)
                If m_ConnectionDB1.State = ConnectionState.Closed Or m_ConnectionDB1.State = ConnectionState.Broken Then
                    GetConnectionDB1()
                End If
                m_daDataAdapterOnline7 = New OleDb.OleDbDataAdapter(m_strSQL, m_ConnectionDB1)
            Case (2)
                If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
                    GetConnectionDB2()
                End If
                m_daDataAdapterOnline7 = New OleDb.OleDbDataAdapter(m_strSQL, m_ConnectionDB2)
            Case (3)
                If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then
                    GetConnectionDB3()
                End If
                m_daDataAdapterOnline7 = New OleDb.OleDbDataAdapter(m_strSQL, m_ConnectionDB3)
            Case (4)
                If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then
                    GetConnectionDB4()
                End If
                m_daDataAdapterOnline7 = New OleDb.OleDbDataAdapter(m_strSQL, m_ConnectionDB4)
            Case (5)
                If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then
                    GetConnectionDB5()
                End If
                m_daDataAdapterOnline7 = New OleDb.OleDbDataAdapter(m_strSQL, m_ConnectionDB5)
        End Select
        m_recSelectOnline7.Clear()
        m_daDataAdapterOnline7.Fill(m_recSelectOnline7)
    End Sub

    ''' <summary>
    ''' Runs m_strSQL on the online database chosen by m_shoUpdateOnline into m_recSelectOnline8
    ''' (UpdateOnline8).
    ''' </summary>
    Private Sub ReadOnline8()
        Select Case m_shoUpdateOnline
            Case (1)
                If m_ConnectionDB1.State = ConnectionState.Closed Or m_ConnectionDB1.State = ConnectionState.Broken Then
                    GetConnectionDB1()
                End If
                m_daDataAdapterOnline8 = New OleDb.OleDbDataAdapter(m_strSQL, m_ConnectionDB1)
            Case (2)
                If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
                    GetConnectionDB2()
                End If
                m_daDataAdapterOnline8 = New OleDb.OleDbDataAdapter(m_strSQL, m_ConnectionDB2)
            Case (3)
                If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then
                    GetConnectionDB3()
                End If
                m_daDataAdapterOnline8 = New OleDb.OleDbDataAdapter(m_strSQL, m_ConnectionDB3)
            Case (4)
                If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then
                    GetConnectionDB4()
                End If
                m_daDataAdapterOnline8 = New OleDb.OleDbDataAdapter(m_strSQL, m_ConnectionDB4)
            Case (5)
                If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then
                    GetConnectionDB5()
                End If
                m_daDataAdapterOnline8 = New OleDb.OleDbDataAdapter(m_strSQL, m_ConnectionDB5)
        End Select
        m_recSelectOnline8.Clear()
        m_daDataAdapterOnline8.Fill(m_recSelectOnline8)
    End Sub

    ''' <summary>
    ''' Runs m_strSQL on the local main database with m_command.
    ''' </summary>
    Private Sub WriteMain()
        If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
            GetConnection()
        End If
        m_command.CommandText = m_strSQL
        m_command.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Runs m_strSQL on the local backup database with m_command1.
    ''' </summary>
    Private Sub WriteBK()
        If m_Connection1.State = ConnectionState.Closed Or m_Connection1.State = ConnectionState.Broken Then
            GetConnection1()
        End If
        m_command1.CommandText = m_strSQL
        m_command1.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Runs m_strSQL on the local history database with m_commandH.
    ''' </summary>
    Private Sub WriteHistory()
        If m_ConnectionH.State = ConnectionState.Closed Or m_ConnectionH.State = ConnectionState.Broken Then
            GetConnectionH()
        End If
        m_commandH.CommandText = m_strSQL
        m_commandH.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Runs m_strSQL on the online database chosen by m_shoUpdateOnline. OnlineSQL first quotes
    ''' the bare TRUE and FALSE the statements carry. A network, lock or timeout error gets one more
    ''' try after p_shoTimer * 7 ms, as in UpdateOnline; any other error, or a second failure,
    ''' leaves this Sub to the caller.
    ''' </summary>
    Private Sub WriteOnline()
        Dim cmdOnline As OleDbCommand = Nothing

        OnlineSQL()
        Select Case m_shoUpdateOnline
            Case (1)
                If m_ConnectionDB1.State = ConnectionState.Closed Or m_ConnectionDB1.State = ConnectionState.Broken Then
                    GetConnectionDB1()
                End If
                cmdOnline = m_commandDB1
            Case (2)
                If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
                    GetConnectionDB2()
                End If
                cmdOnline = m_commandDB2
            Case (3)
                If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then
                    GetConnectionDB3()
                End If
                cmdOnline = m_commandDB3
            Case (4)
                If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then
                    GetConnectionDB4()
                End If
                cmdOnline = m_commandDB4
            Case (5)
                If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then
                    GetConnectionDB5()
                End If
                cmdOnline = m_commandDB5
        End Select
        cmdOnline.CommandText = m_strSQL
        Try
            cmdOnline.ExecuteNonQuery()
        Catch ex As Exception
            If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                System.Threading.Thread.Sleep(p_shoTimer * 7)
                cmdOnline.ExecuteNonQuery()
            Else
                Throw
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Scales the form and its controls, Panel3's included, by p_dblWidthPer and p_dblHeightPer,
    ''' then centres the form. A factor of 0 counts as 1, and nothing changes when both are 1.
    ''' </summary>
    Private Sub SetResolution()
        Dim l_intOriginalH As Integer
        Dim l_intOriginalW As Integer
        Dim l_dblWidthPer As Double = 0
        Dim l_dblHeightPer As Double = 0
        Dim l_controlx As Control
        Dim l_Iix As Short

        With System.Windows.Forms.SystemInformation.PrimaryMonitorSize
            l_intOriginalH = .Height
            l_intOriginalW = .Width
        End With
        l_dblWidthPer = p_dblWidthPer
        l_dblHeightPer = p_dblHeightPer

        If l_dblWidthPer = 0 Then l_dblWidthPer = 1
        If l_dblHeightPer = 0 Then l_dblHeightPer = 1

        If l_dblWidthPer <> 1 Or l_dblHeightPer <> 1 Then

            Me.Height = Me.Height * l_dblHeightPer
            Me.Width = Me.Width * l_dblWidthPer

            For Each l_controlx In Me.Controls
                ' Assigning to a Short rounds the font size to whole points.
                l_Iix = l_controlx.Font.Size * l_dblHeightPer
                l_controlx.Font = New Font(l_controlx.Font.FontFamily, l_Iix, l_controlx.Font.Style)
                l_controlx.Location = New Point(l_controlx.Location.X * l_dblWidthPer, l_controlx.Location.Y * l_dblHeightPer)
                l_controlx.Height = l_controlx.Height * l_dblHeightPer
                l_controlx.Width = l_controlx.Width * l_dblWidthPer
                Application.DoEvents()
            Next
            ' The progress panel's label and bar sit inside Panel3, not in Me.Controls.
            For Each l_controlx In Me.Panel3.Controls
                l_Iix = l_controlx.Font.Size * l_dblHeightPer
                l_controlx.Font = New Font(l_controlx.Font.FontFamily, l_Iix, l_controlx.Font.Style)
                l_controlx.Location = New Point(l_controlx.Location.X * l_dblWidthPer, l_controlx.Location.Y * l_dblHeightPer)
                l_controlx.Height = l_controlx.Height * l_dblHeightPer
                l_controlx.Width = l_controlx.Width * l_dblWidthPer
                Application.DoEvents()
            Next

            ' Centring uses the new size, so it comes after the resize.
            Me.Top = (l_intOriginalH / 2) - (Me.Height / 2)
            Me.Left = (l_intOriginalW / 2) - (Me.Width / 2)
        End If

    End Sub

End Class
