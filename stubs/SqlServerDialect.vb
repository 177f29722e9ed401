' Part of the ADODB stand-in: turns the SQL Server forms that WelleDor sends into PostgreSQL,
' and the ADO connection string into an Npgsql one. String literals are never touched.
Imports System.Text
Imports System.Text.RegularExpressions

Namespace ADODB

    Public Module SqlServerDialect

        ''' <summary>Data Source, Initial Catalog, User ID and Password of an ADO or OleDb string.</summary>
        Public Function ToNpgsql(ByVal adoConnectionString As String) As String
            Dim b As New Npgsql.NpgsqlConnectionStringBuilder
            For Each pair In adoConnectionString.Split(";"c)
                Dim eq = pair.IndexOf("="c)
                If eq <= 0 Then Continue For
                Dim value = pair.Substring(eq + 1).Trim()
                Select Case pair.Substring(0, eq).Trim().ToLowerInvariant()
                    Case "data source", "server" : b.Host = value
                    Case "initial catalog", "database" : b.Database = value
                    Case "user id", "uid" : b.Username = value
                    Case "password", "pwd" : b.Password = value
                End Select
            Next
            Return b.ConnectionString
        End Function

        ''' <summary>The statement, or batch of statements, in PostgreSQL's dialect.</summary>
        Public Function Translate(ByVal sql As String) As String
            Dim statements = SplitBatch(sql)
            For i = 0 To statements.Count - 1
                statements(i) = TranslateStatement(statements(i))
            Next
            Return String.Join(";" & vbLf, statements)
        End Function

        ''' <summary>Numbers the "?" placeholders outside the literals as @p1, @p2, ...</summary>
        Public Function Positional(ByVal sql As String) As String
            Dim n = 0
            Return OutsideLiterals(sql, Function(code) Regex.Replace(code, "\?", Function(m)
                                                                                    n += 1
                                                                                    Return "@p" & n
                                                                                End Function))
        End Function

        ' Outside the string literals, "code" segments alternate with "literal" segments.
        Private Function Segments(ByVal sql As String) As List(Of String)
            Dim result As New List(Of String)
            Dim current As New StringBuilder
            Dim inLiteral = False
            Dim i = 0
            While i < sql.Length
                Dim c = sql(i)
                If c = "'"c Then
                    If inLiteral AndAlso i + 1 < sql.Length AndAlso sql(i + 1) = "'"c Then
                        current.Append("''")
                        i += 2
                        Continue While
                    End If
                    If inLiteral Then
                        current.Append(c)
                        result.Add(current.ToString())
                    Else
                        result.Add(current.ToString())
                        current.Clear()
                        current.Append(c)
                    End If
                    If inLiteral Then current.Clear()
                    inLiteral = Not inLiteral
                Else
                    current.Append(c)
                End If
                i += 1
            End While
            result.Add(current.ToString())
            Return result
        End Function

        ' Applies a rewrite to the code between the literals, leaving the literals as they are.
        Private Function OutsideLiterals(ByVal sql As String, ByVal rewrite As Func(Of String, String)) As String
            Dim parts = Segments(sql)
            For i = 0 To parts.Count - 1 Step 2
                parts(i) = rewrite(parts(i))
            Next
            Return String.Concat(parts)
        End Function

        ' SQL Server runs "delete ... insert ... update ..." sent as one text; PostgreSQL wants ";".
        Private Function SplitBatch(ByVal sql As String) As List(Of String)
            Dim marked = OutsideLiterals(sql, Function(code) Regex.Replace(code, "(?<![\w.])(delete|insert|update)(?![\w.])", ChrW(1) & "$1", RegexOptions.IgnoreCase))
            Dim result As New List(Of String)
            Dim depth = 0
            Dim inLiteral = False
            Dim current As New StringBuilder
            For Each c In marked
                If c = "'"c Then inLiteral = Not inLiteral
                If Not inLiteral Then
                    If c = "("c Then depth += 1
                    If c = ")"c Then depth -= 1
                    If c = ";"c AndAlso depth = 0 Then
                        If current.ToString().Trim() <> "" Then result.Add(current.ToString())
                        current.Clear()
                        Continue For
                    End If
                End If
                If c = ChrW(1) Then
                    If depth = 0 AndAlso current.ToString().Trim() <> "" Then
                        result.Add(current.ToString())
                        current.Clear()
                    End If
                    Continue For
                End If
                current.Append(c)
            Next
            If current.ToString().Trim() <> "" Then result.Add(current.ToString())
            Return result
        End Function

        Private Function TranslateStatement(ByVal sql As String) As String
            Dim limit As String = Nothing
            Dim text = OutsideLiterals(sql,
                Function(code)
                    Dim top = Regex.Match(code, "^\s*select\s+top\s+(\d+)\s", RegexOptions.IgnoreCase)
                    If limit Is Nothing AndAlso top.Success Then
                        limit = top.Groups(1).Value
                        code = "SELECT " & code.Substring(top.Length)
                    End If
                    code = Regex.Replace(code, "\bgetdate\s*\(\s*\)", "LOCALTIMESTAMP", RegexOptions.IgnoreCase)
                    code = Regex.Replace(code, "\bdatediff\s*\(\s*(day|month|year)\s*,", "dbo.datediff('$1',", RegexOptions.IgnoreCase)
                    code = Regex.Replace(code, "\b(year|month)\s*\(", "dbo.$1(", RegexOptions.IgnoreCase)
                    code = Regex.Replace(code, "\blike\b", "ILIKE", RegexOptions.IgnoreCase)
                    Return code
                End Function)
            If limit IsNot Nothing Then text = text.TrimEnd() & " LIMIT " & limit
            text = UnqualifiedSet(text)
            text = PlainLiterals(text)
            Return text
        End Function

        ' N'..' is a Unicode literal to SQL Server; PostgreSQL types it as char, which compares with
        ' no date (Next_Day=N'10/22/2013'). A plain literal takes the type of its other side.
        Private Function PlainLiterals(ByVal sql As String) As String
            Dim parts = Segments(sql)
            For i = 0 To parts.Count - 2 Step 2
                parts(i) = Regex.Replace(parts(i), "(?<![\w.])[nN]$", "")
            Next
            Return String.Concat(parts)
        End Function

        ' UPDATE t SET t.col = ..., t.col2 = ...: PostgreSQL wants the SET columns unqualified.
        Private Function UnqualifiedSet(ByVal sql As String) As String
            Dim target = Regex.Match(sql, "^\s*update\s+(?:dbo\.)?(\w+)\s+set\s", RegexOptions.IgnoreCase)
            If Not target.Success Then Return sql
            Return OutsideLiterals(sql, Function(code) Regex.Replace(code, "(\bset\s+|,\s*)(?:dbo\.)?" & target.Groups(1).Value & "\.(\w+)\s*=", "$1$2=", RegexOptions.IgnoreCase))
        End Function

    End Module

End Namespace
