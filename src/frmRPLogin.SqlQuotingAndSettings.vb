' Rewrites SQL text and prepares form values for SQL on the login form, closes its database
' connections, and applies one-time ProgramSettings updates. OnlineSQL edits the shared m_strSQL
' text so bare TRUE/FALSE literals after "=", "," or "<>" become quoted strings. CheckCompany
' doubles apostrophes in a set of company, agreement, computer-name and envelope fields, which is
' the standard way to escape a quote inside a single-quoted SQL literal. UpdateProgramSettings
' checks for marker columns in ProgramSettings to decide whether UpdateProgramSettings1 still has
' to run, adds those columns as it goes, and then always tries UpdateProgramSettings2. None of
' these methods take parameters, so callers must set the form fields they read before calling
' them.
Imports System.Data.OleDb


Partial Public Class frmRPLogin
    Inherits System.Windows.Forms.Form

    'DATA VIEW

    'Program Security


    Private Sub OnlineSQL()

        ' intPos holds the 1-based InStr position, or 0 when there is no match; "Loop While
        ' intPos" treats any nonzero value as True, so each loop repeats until no match is left.
        Dim intPos As Int16

        'Convert = True to = 'True'
        Do
            ' The search runs on an uppercased copy, so "= true" or "= True" also match, but the
            ' replacement always writes 'TRUE' in uppercase. Example: "WHERE X = true" has length
            ' 14 and gives intPos = 9; Left keeps "WHERE X ", Right(14 - 9 - 5 = 0) keeps nothing,
            ' and the result is "WHERE X = 'TRUE'". The loop then ends because the inserted quote
            ' breaks the "= TRUE" pattern.
            intPos = InStr(UCase(m_strSQL), "= TRUE")
            ' Right takes Len - (intPos - 1) - 6 characters, which drops exactly the six
            ' characters of "= TRUE" and keeps everything after them.
            If intPos > 0 Then m_strSQL = Strings.Left(m_strSQL, intPos - 1) & "= 'TRUE'" & Strings.Right(m_strSQL, Len(m_strSQL) - intPos - 5)
        Loop While intPos
        Do
            ' Same rewrite for a TRUE literal that follows a comma rather than an equals sign.
            intPos = InStr(UCase(m_strSQL), ", TRUE")
            If intPos > 0 Then m_strSQL = Strings.Left(m_strSQL, intPos - 1) & ", 'TRUE'" & Strings.Right(m_strSQL, Len(m_strSQL) - intPos - 5)
        Loop While intPos


        'Convert = False to = 'False'
        Do
            intPos = InStr(UCase(m_strSQL), "= FALSE")
            ' "= FALSE" is seven characters long, so the tail length becomes Len - intPos - 6.
            If intPos > 0 Then m_strSQL = Strings.Left(m_strSQL, intPos - 1) & "= 'FALSE'" & Strings.Right(m_strSQL, Len(m_strSQL) - intPos - 6)
        Loop While intPos
        Do
            intPos = InStr(UCase(m_strSQL), ", FALSE")
            If intPos > 0 Then m_strSQL = Strings.Left(m_strSQL, intPos - 1) & ", 'FALSE'" & Strings.Right(m_strSQL, Len(m_strSQL) - intPos - 6)
        Loop While intPos


        'Convert <> False to <> 'False'
        Do
            ' "<> FALSE" is eight characters long, so the tail length becomes Len - intPos - 7.
            ' This pattern has no "=" in it, so the earlier "= FALSE" loop never matches it.
            intPos = InStr(UCase(m_strSQL), "<> FALSE")
            If intPos > 0 Then m_strSQL = Strings.Left(m_strSQL, intPos - 1) & "<> 'FALSE'" & Strings.Right(m_strSQL, Len(m_strSQL) - intPos - 7)
        Loop While intPos

    End Sub
    ''' <summary>
    ''' Each block below has the same shape. A field is rebuilt only when InStr finds an apostrophe.
    ''' Empty fields, Nothing fields (InStr returns 0 for them) and fields with no apostrophe are
    ''' left as they are. The doubling is not idempotent: a second call turns "O''Brien" into
    ''' "O''''Brien", so it should run once for each set of values before they go into SQL.
    ''' </summary>
    Private Sub CheckCompany()

        Dim strFiltered As String
        Dim strOneByte As String
        Dim strTest As String
        Dim intByte As Int16
        Dim intLength As Int16


        'Company Name
        strTest = m_strCompanyName
        If InStr(strTest, "'") > 0 Then
            strFiltered = ""
            intLength = Len(strTest)
            ' The loop walks one character at a time. For "O'Brien", the apostrophe at position 2
            ' is written twice, giving "O''Brien", which is one character longer for each
            ' apostrophe.
            For intByte = 1 To intLength
                strOneByte = Mid(strTest, intByte, 1)
                'Convert Single Quote to Double
                If strOneByte = "'" Then strFiltered = strFiltered & "'"
                ' Every original character is appended after its optional extra apostrophe, so
                ' character order is kept.
                strFiltered = strFiltered & strOneByte
            Next
            m_strCompanyName = strFiltered
        End If

        'Company Contact
        strTest = m_strCompanyContact
        If InStr(strTest, "'") > 0 Then
            strFiltered = ""
            intLength = Len(strTest)
            For intByte = 1 To intLength
                strOneByte = Mid(strTest, intByte, 1)
                'Convert Single Quote to Double
                If strOneByte = "'" Then strFiltered = strFiltered & "'"
                strFiltered = strFiltered & strOneByte
            Next
            m_strCompanyContact = strFiltered
        End If

        'Company Address 1
        strTest = m_strCompanyAddress1
        If InStr(strTest, "'") > 0 Then
            strFiltered = ""
            intLength = Len(strTest)
            For intByte = 1 To intLength
                strOneByte = Mid(strTest, intByte, 1)
                'Convert Single Quote to Double
                If strOneByte = "'" Then strFiltered = strFiltered & "'"
                strFiltered = strFiltered & strOneByte
            Next
            m_strCompanyAddress1 = strFiltered
        End If
        'Company Address 2
        strTest = m_strCompanyAddress2
        If InStr(strTest, "'") > 0 Then
            strFiltered = ""
            intLength = Len(strTest)
            For intByte = 1 To intLength
                strOneByte = Mid(strTest, intByte, 1)
                'Convert Single Quote to Double
                If strOneByte = "'" Then strFiltered = strFiltered & "'"
                strFiltered = strFiltered & strOneByte
            Next
            m_strCompanyAddress2 = strFiltered
        End If

        'Company Phone
        strTest = m_strCompanyPhone
        If InStr(strTest, "'") > 0 Then
            strFiltered = ""
            intLength = Len(strTest)
            For intByte = 1 To intLength
                strOneByte = Mid(strTest, intByte, 1)
                'Convert Single Quote to Double
                If strOneByte = "'" Then strFiltered = strFiltered & "'"
                strFiltered = strFiltered & strOneByte
            Next
            m_strCompanyPhone = strFiltered
        End If

        'Companys Email for sending to
        strTest = m_strCompanyEmail
        If InStr(strTest, "'") > 0 Then
            strFiltered = ""
            intLength = Len(strTest)
            For intByte = 1 To intLength
                strOneByte = Mid(strTest, intByte, 1)
                'Convert Single Quote to Double
                If strOneByte = "'" Then strFiltered = strFiltered & "'"
                strFiltered = strFiltered & strOneByte
            Next
            m_strCompanyEmail = strFiltered
        End If

        ' The affiliation value gets the same apostrophe doubling as the fields above it.
        strTest = m_strAffiliation
        If InStr(strTest, "'") > 0 Then
            strFiltered = ""
            intLength = Len(strTest)
            For intByte = 1 To intLength
                strOneByte = Mid(strTest, intByte, 1)
                'Convert Single Quote to Double
                If strOneByte = "'" Then strFiltered = strFiltered & "'"
                strFiltered = strFiltered & strOneByte
            Next
            m_strAffiliation = strFiltered
        End If

        'Computer Name
        strTest = m_strComputerName
        If InStr(strTest, "'") > 0 Then
            strFiltered = ""
            intLength = Len(strTest)
            For intByte = 1 To intLength
                strOneByte = Mid(strTest, intByte, 1)
                'Convert Single Quote to Double
                If strOneByte = "'" Then strFiltered = strFiltered & "'"
                strFiltered = strFiltered & strOneByte
            Next
            m_strComputerName = strFiltered
        End If

        'Company Phone 2
        strTest = m_strCompanyPhone2
        If InStr(strTest, "'") > 0 Then
            strFiltered = ""
            intLength = Len(strTest)
            For intByte = 1 To intLength
                strOneByte = Mid(strTest, intByte, 1)
                'Convert Single Quote to Double
                If strOneByte = "'" Then strFiltered = strFiltered & "'"
                strFiltered = strFiltered & strOneByte
            Next
            m_strCompanyPhone2 = strFiltered
        End If

        'Company Fax
        strTest = m_strCompanyFax
        If InStr(strTest, "'") > 0 Then
            strFiltered = ""
            intLength = Len(strTest)
            For intByte = 1 To intLength
                strOneByte = Mid(strTest, intByte, 1)
                'Convert Single Quote to Double
                If strOneByte = "'" Then strFiltered = strFiltered & "'"
                strFiltered = strFiltered & strOneByte
            Next
            m_strCompanyFax = strFiltered
        End If

        'Company Web Site
        strTest = m_strCompanyWebSite
        If InStr(strTest, "'") > 0 Then
            strFiltered = ""
            intLength = Len(strTest)
            For intByte = 1 To intLength
                strOneByte = Mid(strTest, intByte, 1)
                'Convert Single Quote to Double
                If strOneByte = "'" Then strFiltered = strFiltered & "'"
                strFiltered = strFiltered & strOneByte
            Next
            m_strCompanyWebSite = strFiltered
        End If


        'Agree Company Name
        strTest = m_strAgreeCompany
        If InStr(strTest, "'") > 0 Then
            strFiltered = ""
            intLength = Len(strTest)
            For intByte = 1 To intLength
                strOneByte = Mid(strTest, intByte, 1)
                'Convert Single Quote to Double
                If strOneByte = "'" Then strFiltered = strFiltered & "'"
                strFiltered = strFiltered & strOneByte
            Next
            m_strAgreeCompany = strFiltered
        End If

        'Agree State Name
        strTest = m_strAgreeState
        If InStr(strTest, "'") > 0 Then
            strFiltered = ""
            intLength = Len(strTest)
            For intByte = 1 To intLength
                strOneByte = Mid(strTest, intByte, 1)
                'Convert Single Quote to Double
                If strOneByte = "'" Then strFiltered = strFiltered & "'"
                strFiltered = strFiltered & strOneByte
            Next
            m_strAgreeState = strFiltered
        End If

        'Agree State Name Caps
        strTest = m_strAgreeStateUpperCase
        If InStr(strTest, "'") > 0 Then
            strFiltered = ""
            intLength = Len(strTest)
            For intByte = 1 To intLength
                strOneByte = Mid(strTest, intByte, 1)
                'Convert Single Quote to Double
                If strOneByte = "'" Then strFiltered = strFiltered & "'"
                strFiltered = strFiltered & strOneByte
            Next
            m_strAgreeStateUpperCase = strFiltered
        End If

        'Agree Type Name
        strTest = m_strAgreeType
        If InStr(strTest, "'") > 0 Then
            strFiltered = ""
            intLength = Len(strTest)
            For intByte = 1 To intLength
                strOneByte = Mid(strTest, intByte, 1)
                'Convert Single Quote to Double
                If strOneByte = "'" Then strFiltered = strFiltered & "'"
                strFiltered = strFiltered & strOneByte
            Next
            m_strAgreeType = strFiltered
        End If

        'Agree Days Name
        strTest = m_strAgreeDays
        If InStr(strTest, "'") > 0 Then
            strFiltered = ""
            intLength = Len(strTest)
            For intByte = 1 To intLength
                strOneByte = Mid(strTest, intByte, 1)
                'Convert Single Quote to Double
                If strOneByte = "'" Then strFiltered = strFiltered & "'"
                strFiltered = strFiltered & strOneByte
            Next
            m_strAgreeDays = strFiltered
        End If

        'Envelope Company Name
        strTest = m_strEnvelopeReturnName
        ' The envelope return name is the last field handled, and it follows the same pattern.
        If InStr(strTest, "'") > 0 Then
            strFiltered = ""
            intLength = Len(strTest)
            For intByte = 1 To intLength
                strOneByte = Mid(strTest, intByte, 1)
                'Convert Single Quote to Double
                If strOneByte = "'" Then strFiltered = strFiltered & "'"
                strFiltered = strFiltered & strOneByte
            Next
            m_strEnvelopeReturnName = strFiltered
        End If


    End Sub

    ''' <summary>
    ''' Closes each of the twelve connection fields that is Open or Broken. Connections in any other
    ''' state, such as Closed or Connecting, are left as they are.
    ''' </summary>
    Private Sub CloseConnections()

        ' VB's Or does not short-circuit, so State is read twice per line. Every connection field
        ' must be instantiated, or reading State raises a NullReferenceException.
        If m_Connection.State = ConnectionState.Open Or m_Connection.State = ConnectionState.Broken Then m_Connection.Close()
        If m_Connection1.State = ConnectionState.Open Or m_Connection1.State = ConnectionState.Broken Then m_Connection1.Close()
        If m_Connection2.State = ConnectionState.Open Or m_Connection2.State = ConnectionState.Broken Then m_Connection2.Close()
        If m_Connection3.State = ConnectionState.Open Or m_Connection3.State = ConnectionState.Broken Then m_Connection3.Close()
        If m_Connection4.State = ConnectionState.Open Or m_Connection4.State = ConnectionState.Broken Then m_Connection4.Close()
        If m_ConnectionDB1.State = ConnectionState.Open Or m_ConnectionDB1.State = ConnectionState.Broken Then m_ConnectionDB1.Close()
        If m_ConnectionDB2.State = ConnectionState.Open Or m_ConnectionDB2.State = ConnectionState.Broken Then m_ConnectionDB2.Close()
        If m_ConnectionDB3.State = ConnectionState.Open Or m_ConnectionDB3.State = ConnectionState.Broken Then m_ConnectionDB3.Close()
        If m_ConnectionDB4.State = ConnectionState.Open Or m_ConnectionDB4.State = ConnectionState.Broken Then m_ConnectionDB4.Close()
        If m_ConnectionDB5.State = ConnectionState.Open Or m_ConnectionDB5.State = ConnectionState.Broken Then m_ConnectionDB5.Close()
        If m_ConnectionM.State = ConnectionState.Open Or m_ConnectionM.State = ConnectionState.Broken Then m_ConnectionM.Close()
        If m_ConnectionW.State = ConnectionState.Open Or m_ConnectionW.State = ConnectionState.Broken Then m_ConnectionW.Close()

    End Sub

    ''' <summary>
    ''' The marker columns UpdateDone20120813A and B record progress. When A exists, nothing more
    ''' happens before UpdateProgramSettings2. When A is missing, UpdateProgramSettings1 runs, and
    ''' then B is added on the first such call and A on the next. So UpdateProgramSettings1 runs on
    ''' two separate calls before A exists.
    ''' </summary>
    Private Sub UpdateProgramSettings()

        Dim strSQL As String


        ' The code treats any exception from this query as meaning that column A is absent. That
        ' includes connection failures, not only a missing column.
        Try

            strSQL = "SELECT UpdateDone20120813A FROM ProgramSettings;"

            ' GetConnection2 is called whenever m_Connection2 is Closed or Broken, before the
            ' adapter or command uses it.
            If m_Connection2.State = ConnectionState.Closed Or m_Connection2.State = ConnectionState.Broken Then GetConnection2()
            m_daDataAdapterR = New OleDbDataAdapter(strSQL, m_Connection2)
            ' Fill adds rows to what m_recSelectR already holds, so it is cleared first to keep
            ' earlier results from staying in it.
            m_recSelectR.Clear()
            m_daDataAdapterR.Fill(m_recSelectR)

        Catch ex As Exception

            Try

                ' This runs before any marker is checked or added. If it throws, the e1 handler
                ' shows a message and no column is added, so the next call runs it again.
                UpdateProgramSettings1()

                Try

                    ' Whether column B exists decides which column gets added. If B exists, the
                    ' Fill succeeds and A is added below. If B is missing, the Fill throws and the
                    ' catch adds B instead.
                    strSQL = "SELECT UpdateDone20120813B FROM ProgramSettings;"

                    If m_Connection2.State = ConnectionState.Closed Or m_Connection2.State = ConnectionState.Broken Then GetConnection2()
                    m_daDataAdapterR = New OleDbDataAdapter(strSQL, m_Connection2)
                    m_recSelectR.Clear()
                    m_daDataAdapterR.Fill(m_recSelectR)

                    ' Once A exists, the first query in this method succeeds and this whole block
                    ' is skipped on later calls.
                    strSQL = "ALTER TABLE ProgramSettings ADD COLUMN UpdateDone20120813A char(1);"
                    If m_Connection2.State = ConnectionState.Closed Or m_Connection2.State = ConnectionState.Broken Then GetConnection2()
                    m_command2.CommandText = strSQL
                    m_command2.ExecuteNonQuery()

                Catch exError As Exception
                    ' This also runs if the ALTER for column A above fails while B already exists.
                    ' In that case the ADD for B throws in turn, and the outer e1 handler shows
                    ' the UpdateProgramSettings1 message.
                    strSQL = "ALTER TABLE ProgramSettings ADD COLUMN UpdateDone20120813B char(1);"
                    If m_Connection2.State = ConnectionState.Closed Or m_Connection2.State = ConnectionState.Broken Then GetConnection2()
                    m_command2.CommandText = strSQL
                    m_command2.ExecuteNonQuery()
                End Try

            Catch e1 As Exception
                MsgBox("There was an error in the UpdateProgramSettings1 routine. Please notify support with this message!", MsgBoxStyle.Critical)
            End Try

        End Try

        Try

            ' Runs on every call, whatever happened above. Its errors only produce a message box
            ' and are not passed on to the caller.
            UpdateProgramSettings2()

        Catch e1 As Exception
            MsgBox("There was an error in the UpdateProgramSettings2 routine. Please notify support with this message!", MsgBoxStyle.Critical)
        End Try
    End Sub

End Class
