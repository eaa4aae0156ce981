' Stand-in for the Jet OLE DB provider (System.Data.OleDb): turns the Access (and SQL Server) statements
' the program sends into the SQLite form, only as far as the program's own statements need. String
' literals are set aside first, so text a user typed (with #, True, * or +) is never changed.
Imports System.Globalization
Imports System.Text
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Friend NotInheritable Class JetSql

        Private Const Opts As RegexOptions = RegexOptions.IgnoreCase Or RegexOptions.Singleline
        Private Shared ReadOnly s_culUS As CultureInfo = CultureInfo.GetCultureInfo("en-US")
        ' Declared column types (upper case) by database file and table, from PRAGMA table_info.
        Private Shared ReadOnly s_dicColumns As New Dictionary(Of String, Dictionary(Of String, String))(StringComparer.OrdinalIgnoreCase)

        Private ReadOnly m_cnn As OleDbConnection
        ' The statement with each string literal replaced by ChrW(1) & its number & ChrW(2).
        Private m_strText As String
        ' The SQL text of each literal, quotes included.
        Private ReadOnly m_lstLiterals As New List(Of String)
        Private ReadOnly m_aryValues() As Object
        Private m_intParams As Integer

        ''' <summary>The SQLite command for a statement of the program, or Nothing when it has nothing to do.</summary>
        Friend Shared Function MakeCommand(ByVal cnn As OleDbConnection, ByVal strSQL As String, ByVal lstValues As List(Of Object)) As SqliteCommand
            Dim jet As New JetSql(cnn, If(strSQL, ""), lstValues)
            Dim strText As String = jet.Translate()
            If strText Is Nothing Then Return Nothing
            Dim cmd As New SqliteCommand(jet.Unmask(strText), cnn.Sqlite)
            cmd.CommandTimeout = 5
            For intI As Integer = 0 To Math.Min(jet.m_intParams, jet.m_aryValues.Length) - 1
                cmd.Parameters.AddWithValue("@p" & intI, jet.m_aryValues(intI))
            Next
            Return cmd
        End Function

        ' A busy or locked database reads as Jet's locking message, which the program's retries look for.
        Friend Shared Function Failure(ByVal ex As SqliteException) As Exception
            If ex.ErrorCode = SQLiteErrorCode.Busy OrElse ex.ErrorCode = SQLiteErrorCode.Locked Then
                Return New Exception("Could not update; currently locked. " & ex.Message, ex)
            End If
            Return ex
        End Function

        Friend Shared Function IsDdl(ByVal strSQL As String) As Boolean
            Return Regex.IsMatch(strSQL, "^\s*(CREATE|ALTER|DROP)\b", Opts)
        End Function

        Friend Shared Sub ForgetColumns()
            SyncLock s_dicColumns
                s_dicColumns.Clear()
            End SyncLock
        End Sub

        Private Sub New(ByVal cnn As OleDbConnection, ByVal strSQL As String, ByVal lstValues As List(Of Object))
            m_cnn = cnn
            ReDim m_aryValues(lstValues.Count - 1)
            For intI As Integer = 0 To lstValues.Count - 1
                Dim objValue As Object = lstValues(intI)
                If objValue Is Nothing Then objValue = DBNull.Value
                If TypeOf objValue Is Date Then objValue = CDate(objValue).ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture)
                If TypeOf objValue Is Boolean Then objValue = If(CBool(objValue), 1, 0)
                m_aryValues(intI) = objValue
            Next
            Dim sb As New StringBuilder
            Dim intPos As Integer = 0
            While intPos < strSQL.Length
                If strSQL(intPos) <> "'"c Then
                    sb.Append(strSQL(intPos))
                    intPos += 1
                    Continue While
                End If
                Dim intEnd As Integer = intPos + 1
                Do
                    intEnd = strSQL.IndexOf("'"c, intEnd)
                    If intEnd < 0 Then intEnd = strSQL.Length - 1 : Exit Do
                    If intEnd + 1 < strSQL.Length AndAlso strSQL(intEnd + 1) = "'"c Then intEnd += 2 Else Exit Do
                Loop
                sb.Append(Literal(strSQL.Substring(intPos, intEnd + 1 - intPos)))
                intPos = intEnd + 1
            End While
            m_strText = sb.ToString()
        End Sub

        Private Function Literal(ByVal strSQL As String) As String
            m_lstLiterals.Add(strSQL)
            Return ChrW(1) & (m_lstLiterals.Count - 1) & ChrW(2)
        End Function

        Private Function Unmask(ByVal strText As String) As String
            Return Regex.Replace(strText, "\x01(\d+)\x02", Function(mt) m_lstLiterals(CInt(mt.Groups(1).Value)))
        End Function

        ' The statement in SQLite's form, literals still set aside; Nothing for nothing to do.
        Private Function Translate() As String
            ' #12/14/2026# is a date; each ? gets a number so that a rewrite may move it.
            Dim strText As String = Regex.Replace(m_strText, "#([^#\x01\x02]*)#",
                Function(mt) Literal("'" & If(IsoDate(mt.Groups(1).Value), mt.Groups(1).Value) & "'"))
            strText = Regex.Replace(strText, "\?", Function(mt) "@p" & NextParam())
            strText = Regex.Replace(strText.Trim(), ";\s*$", "")
            ' A name that starts with a digit (1stFollowUp) is quoted.
            strText = Regex.Replace(strText, "(?<![\w.@""])(\d+[A-Za-z_]\w*)", """$1""")
            Dim mt2 As Match

            ' ALTER COLUMN only widens a text column or makes it Memo; SQLite keeps no length: nothing to do.
            If Regex.IsMatch(strText, "^ALTER\s+TABLE\s+\w+\s+ALTER\s+COLUMN\b", Opts) Then Return Nothing
            mt2 = Regex.Match(strText, "^SELECT\s+\*\s+INTO\s+(\w+)\s+FROM\s+(\w+)\s+WHERE\s+1\s*=\s*0$", Opts)
            If mt2.Success Then Return CopyTable(mt2.Groups(1).Value, mt2.Groups(2).Value)
            mt2 = Regex.Match(strText, "^CREATE\s+TABLE\s+(\w+)\s*\((.*)\)$", Opts)
            If mt2.Success Then
                Dim lstDefs As List(Of String) = SplitTop(mt2.Groups(2).Value, ",")
                For intI As Integer = 0 To lstDefs.Count - 1
                    lstDefs(intI) = ColumnDef(lstDefs(intI))
                Next
                Return "CREATE TABLE " & mt2.Groups(1).Value & " (" & String.Join(", ", lstDefs) & ")"
            End If
            mt2 = Regex.Match(strText, "^ALTER\s+TABLE\s+(\w+)\s+ADD\s+(?:COLUMN\s+)?(.*)$", Opts)
            If mt2.Success Then Return AddColumn(mt2.Groups(1).Value, ColumnDef(mt2.Groups(2).Value))

            ' INSERT INTO XH SELECT X.* FROM X ...: Jet fills the columns by name, SQLite by position.
            mt2 = Regex.Match(strText, "^INSERT\s+INTO\s+(\w+)\s+SELECT\s+(\w+)\.\*\s+(FROM\b.*)$", Opts)
            If mt2.Success Then
                Dim lstNames As List(Of String) = ColumnInfo(mt2.Groups(2).Value).ConvertAll(Of String)(Function(ary) """" & ary(0) & """")
                If lstNames.Count > 0 Then
                    strText = "INSERT INTO " & mt2.Groups(1).Value & " (" & String.Join(", ", lstNames) & ") SELECT " &
                        mt2.Groups(2).Value & "." & String.Join(", " & mt2.Groups(2).Value & ".", lstNames) & " " & mt2.Groups(3).Value
                End If
            End If
            strText = Regex.Replace(strText, "^DELETE\s+\w+\.\*\s+FROM\b", "DELETE FROM", Opts)
            ' + next to a string literal joins text.
            strText = Regex.Replace(strText, "\x02\s*\+", ChrW(2) & " ||")
            strText = Regex.Replace(strText, "\+\s*\x01", "|| " & ChrW(1))
            If Regex.IsMatch(strText, "^UPDATE\b", Opts) Then strText = UpdateForm(strText)
            Return ConvertValues(strText)
        End Function

        Private Function NextParam() As Integer
            m_intParams += 1
            Return m_intParams - 1
        End Function

        ' SQLite names the updated table once, after UPDATE, with the other tables in FROM, and its SET
        ' targets unqualified. Access: UPDATE T INNER JOIN src ON cond SET T.c = v [WHERE w].
        ' SQL Server: UPDATE T SET T.c = v FROM T JOIN X ON cond [JOIN ...] [WHERE w].
        Private Shared Function UpdateForm(ByVal strText As String) As String
            Dim strTable, strSets, strFrom, strCond, strRest As String
            Dim intEnd As Integer
            Dim mt As Match = Regex.Match(strText, "^UPDATE\s+(\w+)\s+INNER\s+JOIN\s+(.*)$", Opts)
            If mt.Success Then
                strTable = mt.Groups(1).Value
                strRest = mt.Groups(2).Value
                intEnd = FindTop(strRest, "SET")
                Dim intOn As Integer = FindTop(strRest.Substring(0, intEnd), "ON", True)
                strFrom = strRest.Substring(0, intOn).Trim()
                strCond = strRest.Substring(intOn + 2, intEnd - intOn - 2).Trim()
                strRest = strRest.Substring(intEnd + 3)
                intEnd = FindTop(strRest, "WHERE")
                If intEnd < 0 Then intEnd = strRest.Length
                Return "UPDATE " & strTable & " SET " & SetList(strRest.Substring(0, intEnd)) & " FROM " & strFrom &
                    " WHERE " & BothTrue(strCond, strRest.Substring(intEnd))
            End If
            mt = Regex.Match(strText, "^UPDATE\s+(\w+)\s+SET\s+(.*)$", Opts)
            If Not mt.Success Then Return strText
            strTable = mt.Groups(1).Value
            strRest = mt.Groups(2).Value
            intEnd = FindTop(strRest, "FROM|WHERE")
            If intEnd < 0 Then intEnd = strRest.Length
            strSets = SetList(strRest.Substring(0, intEnd))
            strRest = strRest.Substring(intEnd)
            mt = Regex.Match(strRest, "^FROM\s+" & strTable & "\s+(?:INNER\s+)?JOIN\s+(\w+)\s+ON\s+(.*)$", Opts)
            If Not mt.Success Then Return "UPDATE " & strTable & " SET " & strSets & " " & strRest
            strFrom = mt.Groups(1).Value
            strRest = mt.Groups(2).Value
            intEnd = FindTop(strRest, "(?:INNER\s+)?JOIN|WHERE")
            If intEnd < 0 Then intEnd = strRest.Length
            strCond = strRest.Substring(0, intEnd).Trim()
            strRest = strRest.Substring(intEnd)
            intEnd = FindTop(strRest, "WHERE")
            If intEnd < 0 Then intEnd = strRest.Length
            Return "UPDATE " & strTable & " SET " & strSets & " FROM " & strFrom & " " & strRest.Substring(0, intEnd) &
                " WHERE " & BothTrue(strCond, strRest.Substring(intEnd))
        End Function

        ' "c1 = v1, T.c2 = v2" with the table names taken off the targets.
        Private Shared Function SetList(ByVal strSets As String) As String
            Dim lstSets As List(Of String) = SplitTop(strSets, ",")
            For intI As Integer = 0 To lstSets.Count - 1
                lstSets(intI) = Regex.Replace(lstSets(intI).Trim(), "^\w+\.(\w+)\s*=", "$1 =")
            Next
            Return String.Join(", ", lstSets)
        End Function

        ' The join condition, and the WHERE clause (given with its WHERE) if there is one.
        Private Shared Function BothTrue(ByVal strCond As String, ByVal strWhere As String) As String
            strWhere = Regex.Replace(strWhere, "^\s*WHERE\b", "", Opts).Trim()
            If strWhere = "" Then Return "(" & strCond & ")"
            Return "(" & strCond & ") AND (" & strWhere & ")"
        End Function

        ' Where a keyword (a regular expression) stands outside parentheses: the first place, or the last.
        Private Shared Function FindTop(ByVal strText As String, ByVal strKeyword As String, Optional ByVal blnLast As Boolean = False) As Integer
            Dim intFound As Integer = -1
            For Each mt As Match In Regex.Matches(strText, "\b(?:" & strKeyword & ")\b", Opts)
                Dim intDepth As Integer = 0
                For intI As Integer = 0 To mt.Index - 1
                    If strText(intI) = "("c Then intDepth += 1
                    If strText(intI) = ")"c Then intDepth -= 1
                Next
                If intDepth = 0 Then
                    intFound = mt.Index
                    If Not blnLast Then Exit For
                End If
            Next
            Return intFound
        End Function

        Private Shared Function SplitTop(ByVal strText As String, ByVal strSeparator As String) As List(Of String)
            Dim lstParts As New List(Of String)
            Dim intDepth As Integer = 0
            Dim intStart As Integer = 0
            For intI As Integer = 0 To strText.Length - 1
                If strText(intI) = "("c Then intDepth += 1
                If strText(intI) = ")"c Then intDepth -= 1
                If intDepth = 0 AndAlso strText(intI) = strSeparator(0) Then
                    lstParts.Add(strText.Substring(intStart, intI - intStart))
                    intStart = intI + 1
                End If
            Next
            lstParts.Add(strText.Substring(intStart))
            Return lstParts
        End Function

        ' A column definition in the form of DB-CONVENTIONS.md: text without case, Yes/No never Null,
        ' a counter or identity key numbered by SQLite.
        Private Shared Function ColumnDef(ByVal strDef As String) As String
            Dim mt As Match = Regex.Match(strDef.Trim(), "^(""?\w+""?)\s+(\w+)(\s*\([^)]*\))?(.*)$", Opts)
            If Not mt.Success Then Return strDef
            Dim strName As String = mt.Groups(1).Value
            Dim strType As String = mt.Groups(2).Value & mt.Groups(3).Value
            Dim strRest As String = mt.Groups(4).Value
            If Regex.IsMatch(strType & strRest, "\b(COUNTER|AUTOINCREMENT|IDENTITY)\b", Opts) Then Return strName & " INTEGER PRIMARY KEY AUTOINCREMENT"
            Select Case UCase(mt.Groups(2).Value)
                Case "CHAR", "VARCHAR", "NCHAR", "NVARCHAR", "TEXT"
                    ' varchar(max) is SQL Server's Memo.
                    If UCase(mt.Groups(3).Value).Contains("MAX") Then strType = "Text"
                    strType &= " COLLATE NOCASE"
                Case "MEMO" : strType = "Text COLLATE NOCASE"
                Case "YESNO", "BIT", "LOGICAL" : strType = "YesNo NOT NULL DEFAULT 0"
                Case "DATE" : strType = "DateTime"
                Case "MONEY" : strType = "Currency"
                Case "NUMBER", "SINGLE", "FLOAT" : strType = "Double"
            End Select
            Return strName & " " & strType & strRest
        End Function

        ' SQLite can't add a key column: the table is made again with the new column last, which numbers
        ' the rows already there.
        Private Function AddColumn(ByVal strTable As String, ByVal strDef As String) As String
            If strDef.IndexOf("PRIMARY KEY", StringComparison.OrdinalIgnoreCase) < 0 Then Return "ALTER TABLE " & strTable & " ADD COLUMN " & strDef
            Dim strCreate As String = Nothing
            Using cmd As New SqliteCommand("SELECT sql FROM sqlite_master WHERE type = 'table' AND name = @t COLLATE NOCASE", m_cnn.Sqlite)
                cmd.Parameters.AddWithValue("@t", strTable)
                strCreate = TryCast(cmd.ExecuteScalar(), String)
            End Using
            If strCreate Is Nothing Then Return "ALTER TABLE " & strTable & " ADD COLUMN " & strDef
            Dim strColumns As String = strCreate.Substring(strCreate.IndexOf("("c) + 1, strCreate.LastIndexOf(")"c) - strCreate.IndexOf("("c) - 1)
            Dim strNames As String = String.Join(", ", ColumnInfo(strTable).ConvertAll(Of String)(Function(ary) """" & ary(0) & """"))
            Dim strNew As String = strTable & "_JetNew"
            Return "CREATE TABLE " & strNew & " (" & strColumns & ", " & strDef & "); " &
                "INSERT INTO " & strNew & " (" & strNames & ") SELECT " & strNames & " FROM " & strTable & "; " &
                "DROP TABLE " & strTable & "; ALTER TABLE " & strNew & " RENAME TO " & strTable & ";"
        End Function

        ' SELECT * INTO X FROM Y WHERE 1=0: X gets Y's columns and types, with no key (rows are copied in
        ' as they are).
        Private Function CopyTable(ByVal strNew As String, ByVal strOld As String) As String
            Dim lstDefs As New List(Of String)
            For Each aryColumn As String() In ColumnInfo(strOld)
                Dim strDef As String = """" & aryColumn(0) & """ " & aryColumn(1)
                If Regex.IsMatch(aryColumn(1), "^(N?VAR)?CHAR|^N?TEXT|^MEMO", Opts) Then strDef &= " COLLATE NOCASE"
                If aryColumn(2) = "1" AndAlso aryColumn(3) IsNot Nothing Then strDef &= " NOT NULL DEFAULT " & aryColumn(3)
                lstDefs.Add(strDef)
            Next
            If lstDefs.Count = 0 Then Throw New Exception("no such table: " & strOld)
            Return "CREATE TABLE " & strNew & " (" & String.Join(", ", lstDefs) & ")"
        End Function

        ' Name, declared type, not-null flag and default of each column.
        Private Function ColumnInfo(ByVal strTable As String) As List(Of String())
            Dim lstColumns As New List(Of String())
            Using cmd As New SqliteCommand("PRAGMA table_info(""" & strTable & """)", m_cnn.Sqlite), rdr As SqliteDataReader = cmd.ExecuteReader()
                While rdr.Read()
                    lstColumns.Add(New String() {CStr(rdr(1)), CStr(rdr(2)), CStr(rdr(3)), If(IsDBNull(rdr(4)), Nothing, CStr(rdr(4)))})
                End While
            End Using
            Return lstColumns
        End Function

        Private Function ColumnTypes(ByVal strTable As String) As Dictionary(Of String, String)
            Dim strKey As String = m_cnn.FilePath & "|" & strTable
            Dim dicTypes As Dictionary(Of String, String) = Nothing
            SyncLock s_dicColumns
                If s_dicColumns.TryGetValue(strKey, dicTypes) Then Return dicTypes
            End SyncLock
            dicTypes = New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            For Each aryColumn As String() In ColumnInfo(strTable)
                dicTypes(aryColumn(0)) = UCase(aryColumn(1))
            Next
            SyncLock s_dicColumns
                s_dicColumns(strKey) = dicTypes
            End SyncLock
            Return dicTypes
        End Function

        ' Dates the program writes as en-US text go to Date/Time columns as ISO text, so they compare and
        ' sort as dates; 'TRUE'/'FALSE' go to Yes/No columns as 1/0. Both for literals and ? values, in
        ' INSERT INTO T (cols) VALUES (...), in SET c = v and in comparisons c >= v. A Date/Time column
        ' minus a number is that many days earlier (CurrentDate >= SOLDate - 30).
        Private Function ConvertValues(ByVal strText As String) As String
            Dim lstTables As New List(Of String)
            For Each mt As Match In Regex.Matches(strText, "\b(?:FROM|JOIN|UPDATE|INTO)[\s(]+(\w+)", Opts)
                lstTables.Add(mt.Groups(1).Value)
            Next
            Dim mtInsert As Match = Regex.Match(strText, "^INSERT\s+INTO\s+(\w+)\s*\(([^()]*)\)\s*VALUES\s*\((.*)\)$", Opts)
            If mtInsert.Success Then
                Dim lstColumns As List(Of String) = SplitTop(mtInsert.Groups(2).Value, ",")
                Dim lstValues As List(Of String) = SplitTop(mtInsert.Groups(3).Value, ",")
                If lstColumns.Count = lstValues.Count Then
                    For intI As Integer = 0 To lstColumns.Count - 1
                        ConvertValue(ColumnType(lstTables, mtInsert.Groups(1).Value & "." & lstColumns(intI).Trim()), lstValues(intI).Trim())
                    Next
                End If
            End If
            For Each mt As Match In Regex.Matches(strText, "((?:\w+\.)?\w+)\s*(?:=|<>|<=|>=|<|>)\s*(\x01\d+\x02|@p\d+)")
                ConvertValue(ColumnType(lstTables, mt.Groups(1).Value), mt.Groups(2).Value)
            Next
            strText = Regex.Replace(strText, "((?:\w+\.)?\w+)\s*-\s*(\d+(?:\.\d+)?)(?![\w.])",
                Function(mt) If(IsDateColumn(lstTables, mt.Groups(1).Value),
                    "datetime(" & mt.Groups(1).Value & ", '-" & mt.Groups(2).Value & " days')", mt.Value))
            ' Jet matches LIKE against a date as its text, m/d/yyyy (AwardDate LIKE '%2012').
            Return Regex.Replace(strText, "((?:\w+\.)?\w+)(\s+LIKE\s)",
                Function(mt) If(IsDateColumn(lstTables, mt.Groups(1).Value),
                    "(ltrim(strftime('%m', " & mt.Groups(1).Value & "), '0') || '/' || ltrim(strftime('%d', " & mt.Groups(1).Value &
                    "), '0') || '/' || strftime('%Y', " & mt.Groups(1).Value & "))" & mt.Groups(2).Value, mt.Value), Opts)
        End Function

        Private Function IsDateColumn(ByVal lstTables As List(Of String), ByVal strColumn As String) As Boolean
            Return If(ColumnType(lstTables, strColumn), "").StartsWith("DATE")
        End Function

        Private Function ColumnType(ByVal lstTables As List(Of String), ByVal strColumn As String) As String
            Dim strType As String = Nothing
            Dim intDot As Integer = strColumn.IndexOf("."c)
            If intDot >= 0 Then
                ColumnTypes(strColumn.Substring(0, intDot)).TryGetValue(strColumn.Substring(intDot + 1), strType)
                Return strType
            End If
            For Each strTable As String In lstTables
                If ColumnTypes(strTable).TryGetValue(strColumn, strType) Then Return strType
            Next
            Return Nothing
        End Function

        Private Sub ConvertValue(ByVal strType As String, ByVal strValue As String)
            If strType Is Nothing Then Exit Sub
            Dim blnDate As Boolean = strType.StartsWith("DATE")
            Dim blnBoolean As Boolean = Regex.IsMatch(strType, "^(YESNO|BIT|BOOLEAN|LOGICAL)\b")
            If Not blnDate AndAlso Not blnBoolean Then Exit Sub
            Dim mt As Match = Regex.Match(strValue, "^\x01(\d+)\x02$")
            If mt.Success Then
                Dim intI As Integer = CInt(mt.Groups(1).Value)
                If Not m_lstLiterals(intI).StartsWith("'") Then Exit Sub
                Dim strNew As String = ConvertText(blnDate, m_lstLiterals(intI).Substring(1, m_lstLiterals(intI).Length - 2).Replace("''", "'"))
                If strNew IsNot Nothing Then m_lstLiterals(intI) = If(blnDate, "'" & strNew & "'", strNew)
                Exit Sub
            End If
            mt = Regex.Match(strValue, "^@p(\d+)$")
            If mt.Success AndAlso CInt(mt.Groups(1).Value) < m_aryValues.Length AndAlso TypeOf m_aryValues(CInt(mt.Groups(1).Value)) Is String Then
                Dim strNew As String = ConvertText(blnDate, CStr(m_aryValues(CInt(mt.Groups(1).Value))))
                If strNew IsNot Nothing Then m_aryValues(CInt(mt.Groups(1).Value)) = If(blnDate, CObj(strNew), CInt(strNew))
            End If
        End Sub

        ' The ISO date of en-US date text, or 1/0 for TRUE/FALSE; Nothing when the text is neither.
        Private Shared Function ConvertText(ByVal blnDate As Boolean, ByVal strValue As String) As String
            If blnDate Then Return IsoDate(strValue)
            Select Case UCase(Trim(strValue))
                Case "TRUE" : Return "1"
                Case "FALSE" : Return "0"
            End Select
            Return Nothing
        End Function

        Private Shared Function IsoDate(ByVal strValue As String) As String
            Dim datValue As Date
            If Trim(strValue) = "" OrElse Not Date.TryParse(strValue, s_culUS, DateTimeStyles.AllowWhiteSpaces, datValue) Then Return Nothing
            Return datValue.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture)
        End Function

    End Class

End Namespace
