' Runs once at startup, while the splash form loads, to find and open the program's Access
' databases through OleDb and copy their settings into shared globals. It reads the Path table
' over m_Connection3 for the file locations and stored size values, then opens the users database
' over m_Connection2 for the license and program settings, then opens the main data file on
' m_ConnectionMain and, when the backup preference is on, the backup file on m_ConnectionBK. When
' a database cannot be opened, the user picks the file with OpenFileDialog1, the choice is written
' back to the Path table, and the form closes if nothing usable is picked. The steps must run in
' this order: the Path table supplies every file path, and the users settings decide the backup
' and AssignDefault steps.
Imports System.Data
Imports System.Data.OleDb
Imports System.Security.Permissions
Imports System.Drawing.Printing
Imports System.IO
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports GalteVan.RecoveryModule
Partial Public NotInheritable Class frmRPSplashScreen
    Inherits System.Windows.Forms.Form


#Region "SplashScreen"
    ''' <summary>
    ''' Handles the form's Load event and does all of its work synchronously on the UI thread. Each
    ''' fatal case shows a message, calls Me.Close and exits, so nothing after that point runs.
    ''' </summary>
    Private Sub SplashScreen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim strPath As String = "c:\drarafen\application\application files"
        Dim strDirFound As String
        Dim blnNoCRRuntime As Boolean

        SetResolution()

        Application.DoEvents()

        ' Dir with FileAttribute.Directory returns the folder name when the folder exists and an
        ' empty string when it does not. Finding the folder sets the flag, which skips the
        ' shortcut and runtime download block below.
        strDirFound = Dir(strPath, FileAttribute.Directory)

        If strDirFound <> "" Then
            blnNoCRRuntime = True
        End If

        ' Reached only when the folder is absent. It creates desktop and Start Menu shortcuts
        ' through the Windows Script Host COM library, sends the user to the Crystal Reports
        ' runtime download, and waits on a message box until the user confirms.
        If blnNoCRRuntime = False Then

            Dim shell As New IWshRuntimeLibrary.WshShellClass
            Dim shortcut As IWshRuntimeLibrary.IWshShortcut

            Dim strDesktopPath As String
            Dim strProgramsPath As String

            strDesktopPath = System.Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
            strProgramsPath = System.Environment.GetFolderPath(Environment.SpecialFolder.StartMenu)

            ' CreateShortcut only builds a shortcut object for the given .lnk path. Nothing is
            ' written to disk until Save is called.
            shortcut = shell.CreateShortcut(strDesktopPath & "\DraraFen.lnk")
            shortcut.TargetPath = "C:\DraraFen\Application\Application Files\DraraFen_1_0_0_0\DraraFen.exe"
            ' The literal has no %NAME% tokens, so ExpandEnvironmentStrings returns it unchanged.
            shortcut.IconLocation = shell.ExpandEnvironmentStrings("C:\DraraFen\Application\Application Files\DraraFen_1_0_0_0\EyeOfGod4.ico")
            shortcut.Save()

            shortcut = shell.CreateShortcut(strProgramsPath & "\DraraFen.lnk")
            shortcut.TargetPath = "C:\DraraFen\Application\Application Files\DraraFen_1_0_0_0\DraraFen.exe"
            shortcut.IconLocation = shell.ExpandEnvironmentStrings("C:\DraraFen\Application\Application Files\DraraFen_1_0_0_0\EyeOfGod4.ico")
            shortcut.Save()

            MsgBox("DraraFen will direct you to download Crystal Reports Runtime (for letter writing)", vbInformation)

            Try

                ' Passing a URL to Process.Start opens it in the default browser. If that throws,
                ' the message below gives the page where the download can be found instead.
                Process.Start("http://www.vendor-downloads.example/downloads/CR2008Runtime.exe")

            Catch ex As Exception

                MsgBox("Unable to open a connection to the Crystal Reports Runtime download. The download can be located at http://www.vendor-downloads.example/software.html (at the bottom of the page).", vbCritical)

            End Try

            ' This modal box holds the load until the user clicks OK, so the database work below
            ' does not start during the download.
            MsgBox("Click 'OK'   AFTER   the download is complete!", vbInformation)

        End If

        ' The wait cursor covers the database work. It is set back to Default before each error
        ' message that closes the form, and again at the end of the method.
        Cursor.Current = Cursors.WaitCursor

        lblVersion.Text = "Version Date:  " & p_strVersion

        Copyright.Text = My.Application.Info.Copyright
        Copyright.Text = Copyright.Text & "   -   Jane  Doe d/b/a Sample Software"

        Application.DoEvents()

        Dim strPhone As String
        Dim strErrMsg As String
        Dim strSQL As String
        Dim strField As String
        Dim strUsersPath As String

        strPhone = "For further help, contact support:" & vbCr & vbCr
        strPhone = strPhone & "support@vendor-downloads.example" & vbCr
        strPhone = strPhone & "(555) 010-0199"

        p_strFromScreen = "splash"

        ' The connection string is the provider prefix joined to the path of the Path database.
        m_Connection3.ConnectionString = p_strConnectionString & p_strPathPath

        GetConnection3()

        strSQL = "SELECT Path.* FROM Path;"

        ' This repeats the connect call if the first attempt left the connection Closed or Broken.
        ' The same guard comes before every later use of a shared connection.
        If m_Connection3.State = ConnectionState.Closed Or m_Connection3.State = ConnectionState.Broken Then
            GetConnection3()
        End If

        m_daDataAdapter = New OleDbDataAdapter(strSQL, m_Connection3)

        ' m_recSelect is one shared table reused by every query in this method. Clear removes the
        ' previous query's rows before Fill loads the new ones.
        m_recSelect.Clear()
        m_daDataAdapter.Fill(m_recSelect)

        ' Rows(0) throws when the Path table is empty, and Item throws when a named column is
        ' missing. Either case is reported as a structure error and closes the form.
        Try

            strField = Trim(m_recSelect.Rows(0).Item("PathMain").ToString)

            ' For strings, > "" is true for any non-empty value. A blank column leaves the global
            ' at the value it already held.
            If strField > "" Then
                p_strRecoveryProPath = strField
            End If

            ' The H path is derived after PathMain is read, so it follows either the stored path
            ' or, when that is blank, the earlier value of the global.
            p_strRecoveryProPathH = p_strRecoveryProPath

            ' The H path is built from the main path by dropping its last 16 characters (the file
            ' name DraraFenData.mdb) and appending DraraFenH.mdb. Paths of 16 characters or fewer are
            ' used unchanged.
            If Strings.Len(p_strRecoveryProPathH) > 16 Then
                p_strRecoveryProPathH = Strings.Left(p_strRecoveryProPathH, Strings.Len(p_strRecoveryProPathH) - 16) & "DraraFenH.mdb"
            End If

            strField = Trim(m_recSelect.Rows(0).Item("PathBK").ToString)

            If strField > "" Then
                p_strRecoveryProPathBK = strField
            End If

            strField = Trim(m_recSelect.Rows(0).Item("PathUsers").ToString)

            If strField > "" Then
                p_strUsersPath = strField
            End If

            strField = Trim(m_recSelect.Rows(0).Item("InitialDirectoryMain").ToString)

            If strField > "" Then
                p_strInitialDirectoryMain = strField
            End If

            strField = Trim(m_recSelect.Rows(0).Item("InitialDirectoryBK").ToString)

            If strField > "" Then
                p_strInitialDirectoryBK = strField
            End If

            strField = Trim(m_recSelect.Rows(0).Item("InitialDirectoryUsers").ToString)

            If strField > "" Then
                p_strInitialDirectoryUsers = strField
            End If

        Catch ex As Exception

            Cursor.Current = Cursors.Default

            strErrMsg = "There is a structure error in the C:\DraraFen\Path.mdb database."
            strErrMsg = strErrMsg & "   This could be because the database is a different"
            strErrMsg = strErrMsg & " version than the DraraFen software."
            strErrMsg = strErrMsg & "   DraraFen will now close."
            strErrMsg = strErrMsg & vbCr & vbCr
            strErrMsg = strErrMsg & strPhone

            MsgBox(strErrMsg, vbCritical)

            Me.Close()

            Exit Sub

        End Try

        ' Each of the four size columns gets its own Try. If a column is missing, reading it
        ' throws and the catch adds it as CHAR(10), so a later start can read it. This run keeps
        ' the global's earlier value, because m_recSelect was filled before the column existed.
        ' Val turns "1024" into 1024 and text with no leading number into 0.
        Try

            strField = Trim(m_recSelect.Rows(0).Item("WhatHeight").ToString)

            If strField > "" Then
                p_dblWhatHeight = Val(strField)
            End If

        Catch ex As Exception

            strSQL = "ALTER TABLE Path ADD COLUMN WhatHeight CHAR (10);"

            If m_Connection3.State = ConnectionState.Closed Or m_Connection3.State = ConnectionState.Broken Then
                GetConnection3()
            End If

            m_command3.CommandText = strSQL

            ' A failed ALTER is ignored, so a read-only or locked Path database does not stop the
            ' load.
            Try
                m_command3.ExecuteNonQuery()
            Catch ex2 As Exception

            End Try

        End Try

        ' Same read-or-add-column pattern as WhatHeight, for WhatWidth.
        Try

            strField = Trim(m_recSelect.Rows(0).Item("WhatWidth").ToString)

            If strField > "" Then
                p_dblWhatWidth = Val(strField)
            End If

        Catch ex As Exception

            strSQL = "ALTER TABLE Path ADD COLUMN WhatWidth CHAR (10);"

            If m_Connection3.State = ConnectionState.Closed Or m_Connection3.State = ConnectionState.Broken Then
                GetConnection3()
            End If

            m_command3.CommandText = strSQL

            Try
                m_command3.ExecuteNonQuery()
            Catch ex2 As Exception

            End Try

        End Try

        ' Same pattern for HeightPer.
        Try

            strField = Trim(m_recSelect.Rows(0).Item("HeightPer").ToString)

            If strField > "" Then
                p_dblHeightPer = Val(strField)
            End If

        Catch ex As Exception

            strSQL = "ALTER TABLE Path ADD COLUMN HeightPer CHAR (10);"

            If m_Connection3.State = ConnectionState.Closed Or m_Connection3.State = ConnectionState.Broken Then
                GetConnection3()
            End If

            m_command3.CommandText = strSQL

            Try
                m_command3.ExecuteNonQuery()
            Catch ex2 As Exception

            End Try

        End Try

        ' Same pattern for WidthPer.
        Try

            strField = Trim(m_recSelect.Rows(0).Item("WidthPer").ToString)

            If strField > "" Then
                p_dblWidthPer = Val(strField)
            End If

        Catch ex As Exception

            strSQL = "ALTER TABLE Path ADD COLUMN WidthPer CHAR (10);"

            If m_Connection3.State = ConnectionState.Closed Or m_Connection3.State = ConnectionState.Broken Then
                GetConnection3()
            End If

            m_command3.CommandText = strSQL

            Try
                m_command3.ExecuteNonQuery()
            Catch ex2 As Exception

            End Try

        End Try


        Try

            ' The users connection string is the prefix, the Users.mdb path from the Path table,
            ' and the password suffix. If the open fails, the user is asked to pick the file.
            m_Connection2.ConnectionString = p_strUserPathPrefix & p_strUsersPath & p_strUserPassword
            m_Connection2.Open()

        Catch ex As Exception

            strUsersPath = ""
            '  G E T   P A T H   T O   » U S E R S . M D B «
            strErrMsg = "Unable to locate the Users.mdb database. The database should be"
            strErrMsg = strErrMsg & " located at c:\DraraFen or on your server at"
            strErrMsg = strErrMsg & " c:\DraraFen   A dialog box will open so you can"
            strErrMsg = strErrMsg & " locate the database."
            strErrMsg = strErrMsg & vbCr & vbCr
            strErrMsg = strErrMsg & strPhone

            MsgBox(strErrMsg, vbCritical)

            OpenFileDialog1.InitialDirectory = "C:\DraraFen"
            OpenFileDialog1.Title = "Locate Users.mdb"
            OpenFileDialog1.FileName = "Users.mdb"
            OpenFileDialog1.Filter = "Access Database (*.mdb)|*.mdb"
            OpenFileDialog1.FilterIndex = 1

            strUsersPath = ""

            ' ShowDialog returns Cancel when the dialog is dismissed. Any other result takes the
            ' selected file name.
            If OpenFileDialog1.ShowDialog <> DialogResult.Cancel Then

                strUsersPath = OpenFileDialog1.FileName

            End If

            If strUsersPath = "" Then

                strErrMsg = "Unable to locate the Users.mdb database."
                strErrMsg = strErrMsg & "   DraraFen will now close."
                strErrMsg = strErrMsg & vbCr & vbCr
                strErrMsg = strErrMsg & strPhone

                MsgBox(strErrMsg, vbCritical)

                Me.Close()

                Exit Sub

            End If

            If UCase(Strings.Right(strUsersPath, 9)) <> "USERS.MDB" Then

                strErrMsg = "Unable to locate the Users.mdb database."
                strErrMsg = strErrMsg & "   DraraFen will now close."
                strErrMsg = strErrMsg & vbCr & vbCr
                strErrMsg = strErrMsg & strPhone

                MsgBox(strErrMsg, vbCritical)

                Me.Close()

                Exit Sub

            End If

            ' Dropping the nine-character file name keeps the trailing backslash:
            ' C:\Data\Users.mdb gives C:\Data\. The main and backup paths are then rebuilt in that
            ' same folder.
            p_strInitialDirectoryMain = Strings.Left(strUsersPath, Len(strUsersPath) - 9)
            p_strInitialDirectoryBK = p_strInitialDirectoryMain
            p_strInitialDirectoryUsers = p_strInitialDirectoryMain

            p_strRecoveryProPath = p_strInitialDirectoryMain & "DraraFenData.mdb"
            p_strRecoveryProPathBK = p_strInitialDirectoryBK & "DraraFenBK.mdb"

            p_strUsersPath = strUsersPath

            ' The UPDATE has no WHERE clause, so every row of Path is rewritten. Each single quote
            ' is doubled so an apostrophe cannot end the SQL literal: C:\Bob's\ becomes
            ' C:\Bob''s\.
            strSQL = "UPDATE Path SET"
            strSQL = strSQL & " PathMain = '" & Replace(p_strInitialDirectoryMain, "'", "''") & "DraraFenData.mdb'"
            strSQL = strSQL & ", PathBK = '" & Replace(p_strInitialDirectoryBK, "'", "''") & "DraraFenBK.mdb'"
            strSQL = strSQL & ", PathUsers = '" & Replace(strUsersPath, "'", "''") & "'"
            strSQL = strSQL & ", InitialDirectoryMain = '" & Replace(p_strInitialDirectoryMain, "'", "''") & "'"
            strSQL = strSQL & ", InitialDirectoryBK = '" & Replace(p_strInitialDirectoryBK, "'", "''") & "'"
            strSQL = strSQL & ", InitialDirectoryUsers = '" & Replace(p_strInitialDirectoryUsers, "'", "''") & "'"
            strSQL = strSQL & ";"

            If m_Connection3.State = ConnectionState.Closed Or m_Connection3.State = ConnectionState.Broken Then
                GetConnection3()
            End If

            m_command3.CommandText = strSQL
            m_command3.ExecuteNonQuery()

            ' The connection is retried with the picked path. A second failure closes the form.
            m_Connection2.ConnectionString = p_strUserPathPrefix & p_strUsersPath & p_strUserPassword

            Try

                m_Connection2.Open()

            Catch ex3 As Exception

                MsgBox("You did not connect to the Users.mdb database. Contact support@vendor-downloads.example if this continues!", vbCritical)

                Me.Close()

                Exit Sub

            End Try

        End Try

        ' JustDownLoad is read in its own Try. If the column or row is missing, p_shoJustDownLoad
        ' keeps its value and the rest of the load continues.
        Try

            strSQL = "SELECT JustDownLoad FROM ProgramSettings;"

            If m_Connection2.State = ConnectionState.Closed Or m_Connection2.State = ConnectionState.Broken Then
                GetConnection2()
            End If

            m_daDataAdapter = New OleDbDataAdapter(strSQL, m_Connection2)

            m_recSelect.Clear()
            m_daDataAdapter.Fill(m_recSelect)

            strField = Trim(m_recSelect.Rows(0).Item("JustDownLoad").ToString)

            p_shoJustDownLoad = Val(strField)

        Catch ex As Exception

        End Try

        ' The full ProgramSettings row is read next. The reads that follow outside a Try need at
        ' least one row and each named column to be present.
        strSQL = "SELECT ProgramSettings.* FROM ProgramSettings;"

        If m_Connection2.State = ConnectionState.Closed Or m_Connection2.State = ConnectionState.Broken Then
            GetConnection2()
        End If

        m_daDataAdapter = New OleDbDataAdapter(strSQL, m_Connection2)

        m_recSelect.Clear()
        m_daDataAdapter.Fill(m_recSelect)

        strField = Trim(m_recSelect.Rows(0).Item("NumberOfUsers").ToString)
        ' Val parses the leading number of the text, so a blank value gives 0.
        p_shoMaxUsers = Val(strField)

        strField = Trim(m_recSelect.Rows(0).Item("UseBackUp").ToString)
        p_shoUseBK = Val(strField)

        p_strAcceptedAgreement = Trim(m_recSelect.Rows(0).Item("AcceptedAgreement").ToString)

        ' PreferencePassword is optional. A missing column is ignored, and a blank value keeps the
        ' earlier temporary password.
        Try
            strField = Trim(m_recSelect.Rows(0).Item("PreferencePassword").ToString)
            If strField > "" Then
                p_strPasswordTemp = strField
            End If
        Catch ex As Exception

        End Try

        p_strLicense = Trim(m_recSelect.Rows(0).Item("License").ToString)

        ' CDate parses StartDate using the current culture. A blank or unparseable value throws
        ' here.
        p_dteStartDate = CDate(Trim(m_recSelect.Rows(0).Item("StartDate").ToString))
        p_strLicenseCode(1) = Trim(m_recSelect.Rows(0).Item("StartLicense").ToString)

        p_strDBUpdated = Trim(m_recSelect.Rows(0).Item("DBUpdated").ToString)

        p_strCompanyID = Trim(m_recSelect.Rows(0).Item("CompanyID").ToString)

        Dim shoAssign As Short = 0

        ' If AssignDefault is not a column of ProgramSettings, shoAssign is set to 1. The value is
        ' then read from the PreferencesOther table once the main database is open.
        Try
            m_strAssignDefault = Trim(m_recSelect.Rows(0).Item("AssignDefault").ToString)
        Catch ex As Exception
            shoAssign = 1
        End Try

        ' The three feature flags share one Try, so a missing ProcessServe column also skips
        ' PICases and LoanMod. Only a case-insensitive "TRUE" sets element 1 to 1; any other value
        ' leaves it unchanged.
        Try

            strField = Trim(m_recSelect.Rows(0).Item("ProcessServe").ToString)
            If UCase(strField) = "TRUE" Then
                p_shoHasProcessServe(1) = 1
            End If

            strField = Trim(m_recSelect.Rows(0).Item("PICases").ToString)
            If UCase(strField) = "TRUE" Then
                p_shoHasPICases(1) = 1
            End If

            strField = Trim(m_recSelect.Rows(0).Item("LoanMod").ToString)
            If UCase(strField) = "TRUE" Then
                p_shoHasLoanMod(1) = 1
            End If

        Catch ex As Exception

        End Try

        '««««»»»»     T O D A Y & T O M O R R O W - G L O B A L   »««««««««««»»»»

        p_strTodaysDate(1) = Today
        ' Slots 1 to 3 hold today, tomorrow and the day after. DateAdd handles month and year
        ' rollover, so 31 December is followed by 1 January.
        p_strTodaysDate(2) = DateAdd(DateInterval.Day, 1, Today)
        p_strTodaysDate(3) = DateAdd(DateInterval.Day, 2, Today)

        '««««»»»»     C H E C K   F O R   R E C O V E RY P R O D A T A . M D B     »»»»

        If Not File.Exists(p_strRecoveryProPath) Then

            Dim strT1Path As String

            ' Builds the recovery file name by replacing the last 8 characters, e.g.
            ' C:\DraraFen\DraraFenData.mdb becomes C:\DraraFen\DraraFenT1.mdb. The copy only runs
            ' when the main file is missing, so an existing main file is never overwritten.
            strT1Path = Strings.Left(p_strRecoveryProPath, Len(p_strRecoveryProPath) - 8) & "T1.mdb"

            ' The template file is copied only when it exists. Because the outer check ensures the
            ' main file is absent, File.Copy never meets an existing destination here.
            If File.Exists(strT1Path) Then

                File.Copy(strT1Path, p_strRecoveryProPath)

            End If

        End If

        Dim dbConnectionMain As OleDbConnection

        ' A throwaway connection tests the current password suffix. If it cannot open,
        ' p_strMainPassPost falls back to the older suffix before the shared connection is opened.
        dbConnectionMain = New OleDbConnection(p_strConnectionString & p_strRecoveryProPath & p_strMainPassPost)

        Try

            dbConnectionMain.Open()

            ' The test connection is closed whatever state Open left it in. Its only purpose is to
            ' choose the password suffix.
            If dbConnectionMain.State = ConnectionState.Broken Then
                dbConnectionMain.Close()
            End If

            If dbConnectionMain.State = ConnectionState.Open Then
                dbConnectionMain.Close()
            End If

        Catch ex As Exception

            p_strMainPassPost = p_strMainPassPostOld

            If dbConnectionMain.State = ConnectionState.Broken Then
                dbConnectionMain.Close()
            End If

            If dbConnectionMain.State = ConnectionState.Open Then
                dbConnectionMain.Close()
            End If

        End Try

        Try

            ' OleDbConnection does not allow its ConnectionString to change while it is open, so
            ' the connection is closed first.
            If m_ConnectionMain.State = ConnectionState.Open Then
                m_ConnectionMain.Close()
            End If

            m_ConnectionMain.ConnectionString = p_strConnectionString & p_strRecoveryProPath & p_strMainPassPost

            If m_ConnectionMain.State = ConnectionState.Broken Then
                m_ConnectionMain.Close()
            End If

            If m_ConnectionMain.State = ConnectionState.Closed Then
                m_ConnectionMain.Open()
            End If

            Cursor.Current = Cursors.Default

        Catch ex As Exception

            ' One more plain open is tried before the user is asked to locate the main data file.
            Try

                If m_ConnectionMain.State = ConnectionState.Closed Or m_ConnectionMain.State = ConnectionState.Broken Then
                    m_ConnectionMain.Open()
                End If

            Catch ex2 As Exception

                Cursor.Current = Cursors.Default

                '  G E T   P A T H   T O   » R E C O V E R Y P R O D A T A . M D B «
                strErrMsg = "Unable to locate the DraraFenData.mdb database. It should be"
                strErrMsg = strErrMsg & " located at c:\DraraFen. If you are using a server"
                strErrMsg = strErrMsg & ", it should be located on the server at c:\DraraFen"
                strErrMsg = strErrMsg & "   A dialog box will open so you can locate the database."
                strErrMsg = strErrMsg & vbCr & vbCr
                strErrMsg = strErrMsg & strPhone

                MsgBox(strErrMsg, vbCritical)

                OpenFileDialog1.InitialDirectory = "C:\DraraFen"
                OpenFileDialog1.Title = "Locate DraraFenData.mdb"
                OpenFileDialog1.FileName = "DraraFenData.mdb"
                OpenFileDialog1.Filter = "Access Database (*.mdb)|*.mdb"
                OpenFileDialog1.FilterIndex = 1

                strUsersPath = ""

                If OpenFileDialog1.ShowDialog <> DialogResult.Cancel Then

                    strUsersPath = OpenFileDialog1.FileName

                End If

                If strUsersPath = "" Then

                    strErrMsg = "Unable to locate the DraraFenData.mdb database."
                    strErrMsg = strErrMsg & "   DraraFen will now close."
                    strErrMsg = strErrMsg & vbCr & vbCr
                    strErrMsg = strErrMsg & strPhone

                    MsgBox(strErrMsg, vbCritical)

                    Me.Close()

                    Exit Sub

                End If

                ' The last 16 characters must match the expected file name, ignoring case. Any
                ' other file closes the form.
                If UCase(Strings.Right(strUsersPath, 16)) <> "DRARAFENDATA.MDB" Then

                    strErrMsg = "Unable to locate the DraraFenData.mdb database."
                    strErrMsg = strErrMsg & "   DraraFen will now close."
                    strErrMsg = strErrMsg & vbCr & vbCr
                    strErrMsg = strErrMsg & strPhone

                    MsgBox(strErrMsg, vbCritical)

                    Me.Close()

                    Exit Sub

                End If

                ' Only PathMain and InitialDirectoryMain are updated. The directory is the picked
                ' path minus its 16-character file name, with the trailing backslash kept.
                strSQL = "UPDATE Path SET PathMain = '" & Replace(strUsersPath, "'", "''")
                strSQL = strSQL & "', InitialDirectoryMain = '"
                strSQL = strSQL & Replace(Strings.Left(strUsersPath, Len(strUsersPath) - 16), "'", "''")
                strSQL = strSQL & "';"

                If m_Connection3.State = ConnectionState.Closed Or m_Connection3.State = ConnectionState.Broken Then
                    GetConnection3()
                End If

                ' The update is tried up to three times, with Thread.Sleep pausing p_shoTimer1
                ' milliseconds between tries. After a third failure the SQL is shown and loading
                ' continues.
                Try

                    m_command3.CommandText = strSQL
                    m_command3.ExecuteNonQuery()

                Catch ex3 As Exception

                    Threading.Thread.Sleep(p_shoTimer1)

                    Try

                        If m_Connection3.State = ConnectionState.Closed Or m_Connection3.State = ConnectionState.Broken Then
                            GetConnection3()
                        End If

                        m_command3.CommandText = strSQL
                        m_command3.ExecuteNonQuery()

                    Catch ex4 As Exception

                        Threading.Thread.Sleep(p_shoTimer1)

                        Try

                            If m_Connection3.State = ConnectionState.Closed Or m_Connection3.State = ConnectionState.Broken Then
                                GetConnection3()
                            End If

                            m_command3.CommandText = strSQL
                            m_command3.ExecuteNonQuery()

                        Catch ex5 As Exception

                            MsgBox("There was an error writing to the Path Database.Please contact support with message : " & strSQL)

                        End Try

                    End Try

                End Try

                ' The picked path is used for this session even if saving it to Path failed.
                p_strRecoveryProPath = strUsersPath

                m_ConnectionMain.ConnectionString = p_strConnectionString & p_strRecoveryProPath & p_strMainPassPost

                Try

                    m_ConnectionMain.Open()

                Catch ex3 As Exception

                    MsgBox("You did not connect to the DraraFenData.mdb database. Contact support@vendor-downloads.example if this continues!", vbCritical)

                    Me.Close()

                    Exit Sub

                End Try

            End Try

        End Try

        ' This final check runs after every branch above, so the main connection is left open for
        ' the rest of the program.
        If m_ConnectionMain.State = ConnectionState.Broken Then
            m_ConnectionMain.Close()
        End If

        If m_ConnectionMain.State = ConnectionState.Closed Then
            m_ConnectionMain.Open()
        End If

        '««««»»»»     C H E C K   F O R   R E C O V E RY P R O B K . M D B     »»»»

        If p_shoUseBK = 1 Then

            If Not File.Exists(p_strRecoveryProPathBK) Then

                Dim strT2Path As String

                ' Same pattern with the last 6 characters: C:\DraraFen\DraraFenBK.mdb becomes
                ' C:\DraraFen\DraraFenT2.mdb.
                strT2Path = Strings.Left(p_strRecoveryProPathBK, Len(p_strRecoveryProPathBK) - 6) & "T2.mdb"

                If File.Exists(strT2Path) Then

                    File.Copy(strT2Path, p_strRecoveryProPathBK)

                End If

            End If

            Try

                If m_ConnectionBK.State = ConnectionState.Open Then
                    m_ConnectionBK.Close()
                End If

                ' The backup connection uses the same password suffix as the main connection,
                ' including the older suffix if the test above switched to it.
                m_ConnectionBK.ConnectionString = p_strConnectionString & p_strRecoveryProPathBK & p_strMainPassPost

                If m_ConnectionBK.State = ConnectionState.Broken Then
                    m_ConnectionBK.Close()
                End If

                If m_ConnectionBK.State = ConnectionState.Closed Then
                    m_ConnectionBK.Open()
                End If

            Catch ex As Exception

                '  G E T   P A T H   T O   » R E C O V E R Y P R O B K . M D B «

                p_shoUseBK = 0

                ' When the backup cannot be opened, the preference has already been turned off in
                ' memory, and the UPDATE below turns it off in every ProgramSettings row. Later
                ' starts then skip the backup until the preference is turned back on.
                strErrMsg = "Unable to locate the DraraFenBK.mdb database."
                strErrMsg = strErrMsg & "   Your preference setting is to use the backup database."
                strErrMsg = strErrMsg & "   At this time, the preference status will be reset to"
                strErrMsg = strErrMsg & " not use the backup database.   Go to your Preferences to"
                strErrMsg = strErrMsg & " change this back and to set the path to the"
                strErrMsg = strErrMsg & " DraraFenBK.mdb database."
                strErrMsg = strErrMsg & vbCr & vbCr
                strErrMsg = strErrMsg & strPhone

                MsgBox(strErrMsg, vbCritical)

                strSQL = "UPDATE ProgramSettings SET UseBackUp = '0';"

                If m_Connection2.State = ConnectionState.Closed Or m_Connection2.State = ConnectionState.Broken Then
                    GetConnection2()
                End If

                m_command2.CommandText = strSQL
                m_command2.ExecuteNonQuery()

            End Try

        End If

        ' This runs only when ProgramSettings had no AssignDefault column. If PreferencesOther is
        ' empty, m_strAssignDefault keeps its earlier value.
        If shoAssign = 1 Then

            strSQL = "SELECT AssignDefault FROM PreferencesOther;"

            If m_ConnectionMain.State = ConnectionState.Closed Or m_ConnectionMain.State = ConnectionState.Broken Then
                GetConnection()
            End If

            m_daDataAdapter = New OleDbDataAdapter(strSQL, m_ConnectionMain)

            m_recSelect.Clear()
            m_daDataAdapter.Fill(m_recSelect)

            If m_recSelect.Rows.Count > 0 Then
                m_strAssignDefault = Trim(m_recSelect.Rows(0).Item("AssignDefault").ToString)
            End If

        End If

        ' The cursor is restored here because the successful path reaches this point without any
        ' of the resets made on the exit paths.
        Cursor.Current = Cursors.Default

    End Sub
#End Region

End Class
