' Holds the form's database connections, one command per connection, and a shared adapter and
' table, and uses them to fill the garnishee name list. PopulateNameList picks a connection from
' p_shoDataBase, reopens it through the matching GetConnection routine when it is closed or
' broken, and queries IDNumber and ListName. Each row is added to lstOtherNames with its ID placed
' after padding and a '#'. The adapter and table are reused on every call, so each call replaces
' what the previous one loaded.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb

Partial Public Class frmRPGarnishees
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Used when p_shoDataBase is 1; the DB2 to DB5 connections serve the values 2 to 5.
	''' </summary>
	Private m_Connection As OleDbConnection = New OleDbConnection(p_strConnectionString & p_strRecoveryProPath & p_strMainPassPost)
	Private m_Connection1 As OleDbConnection = New OleDbConnection(p_strConnectionString & p_strRecoveryProPathBK & p_strMainPassPost)
	Private m_ConnectionDB2 As OleDbConnection = New OleDbConnection(p_strOnlinePathDB2)
	Private m_ConnectionDB3 As OleDbConnection = New OleDbConnection(p_strOnlinePathDB3)
	Private m_ConnectionDB4 As OleDbConnection = New OleDbConnection(p_strOnlinePathDB4)
	Private m_ConnectionDB5 As OleDbConnection = New OleDbConnection(p_strOnlinePathDB5)
	Private m_ConnectionW As OleDbConnection = New OleDbConnection(p_strOnlinePathW)
	Private m_Connection2 As OleDbConnection = New OleDbConnection(p_strUserPathPrefix & p_strUsersPath & p_strUserPassword)
	Private m_ConnectionDB1 As OleDbConnection = New OleDbConnection(p_strOnlinePathDB1)
	Private m_command As OleDbCommand = New OleDbCommand("", m_Connection)
	Private m_command1 As OleDbCommand = New OleDbCommand("", m_Connection1)
	Private m_commandDB2 As OleDbCommand = New OleDbCommand("", m_ConnectionDB2)
	Private m_commandDB3 As OleDbCommand = New OleDbCommand("", m_ConnectionDB3)
	Private m_commandDB4 As OleDbCommand = New OleDbCommand("", m_ConnectionDB4)
	Private m_commandDB5 As OleDbCommand = New OleDbCommand("", m_ConnectionDB5)
	Private m_commandW As OleDbCommand = New OleDbCommand("", m_ConnectionW)
	Private m_commandUser2 As OleDbCommand = New OleDbCommand("", m_Connection2)
	Private m_commandUserDB1 As OleDbCommand = New OleDbCommand("", m_ConnectionDB1)
	Private m_daDataAdapter As OleDbDataAdapter
	''' <summary>
	''' Shared result table that PopulateNameList empties and refills on each call.
	''' </summary>
	Private m_recSelect As DataTable = New DataTable()
	
	
	Private Sub PopulateNameList()
		
		Dim I As Long
		Dim strListName As String
		Dim strOfficerName As String
		
		Dim strDatabaseSelect As String
		Dim strID As String
		
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
		
		lstOtherNames.Items.Clear()
		
		strDatabaseSelect = "SELECT IDNumber, ListName FROM Garnishees"
		
		' Any database above 1 is filtered by OnlineID. OleDb binds "?" by position, so the order
		' of parameters counts, not their names.
		If p_shoDataBase > 1 Then
			strDatabaseSelect = strDatabaseSelect & " WHERE OnlineID = ?;"
		End If
		
		Select Case p_shoDataBase
			
			Case 1
				
				' Only case 1 still needs the closing semicolon, because the filtered query
				' already ends with one.
				strDatabaseSelect = strDatabaseSelect & ";"
				
				' The connection is reopened only when it is closed or broken, so a connection
				' that is already open is reused as it is.
				If (m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken) Then
					GetConnection()
				End If
				
				m_daDataAdapter = New OleDbDataAdapter(strDatabaseSelect, m_Connection)
				
			Case 2
				
				If (m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken) Then
					GetConnectionDB2()
				End If
				
				m_daDataAdapter = New OleDbDataAdapter(strDatabaseSelect, m_ConnectionDB2)
				
			Case 3
				
				If (m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken) Then
					GetConnectionDB3()
				End If
				
				m_daDataAdapter = New OleDbDataAdapter(strDatabaseSelect, m_ConnectionDB3)
				
			Case 4
				
				If (m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken) Then
					GetConnectionDB4()
				End If
				
				m_daDataAdapter = New OleDbDataAdapter(strDatabaseSelect, m_ConnectionDB4)
				
			Case 5
				
				If (m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken) Then
					GetConnectionDB5()
				End If
				
				m_daDataAdapter = New OleDbDataAdapter(strDatabaseSelect, m_ConnectionDB5)
				
		End Select
		
		If p_shoDataBase > 1 Then
			m_daDataAdapter.SelectCommand.Parameters.Clear()
			' Appending "" turns a Nothing entry into an empty string, so the parameter always
			' gets a value. For example, p_shoDataBase 3 binds p_strOnlineID(3).
			m_daDataAdapter.SelectCommand.Parameters.AddWithValue("OnlineID", p_strOnlineID(p_shoDataBase) & "")
		End If
		
		' Clearing first keeps rows from an earlier call from turning into duplicate list entries.
		m_recSelect.Clear()
		
		m_daDataAdapter.Fill(m_recSelect)
		
		If m_recSelect.Rows.Count > 0 Then
			
			For I = 0 To m_recSelect.Rows.Count - 1
				
				strID = Trim(CStr(m_recSelect.Rows(I)("IDNumber").ToString))
				
				strListName = Trim(CStr(m_recSelect.Rows(I)("ListName").ToString))
				
				' ListName "Smith" with ID "42" gives "Smith", then 100 spaces, then "#42". The
				' padding pushes the ID out of sight, and the text after the last '#' still
				' carries it.
				strListName = strListName & Space(100) & "#" & strID
				
				lstOtherNames.Items.Add(strListName)
				
			Next I
			
		End If
		
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
		
	End Sub
	
End Class
