' Part of the DAO stand-in (see Dao.vb): turns the Access SQL that valnevik writes into SQLite's.
Imports System.Text
Imports System.Text.RegularExpressions

Namespace Microsoft.Office.Interop.Access.Dao

    Friend Module AccessSql

        Private ReadOnly Declaration As New Regex("^\s*PARAMETERS\s+([^;]*);", RegexOptions.IgnoreCase)

        ''' <summary>
        ''' The names that a PARAMETERS declaration gives, in order.
        ''' </summary>
        Function ParameterNames(ByVal sql As String) As List(Of String)
            Dim names As New List(Of String)
            Dim m = Declaration.Match(sql)
            If m.Success Then
                For Each item In m.Groups(1).Value.Split(","c)
                    names.Add(Regex.Match(item, "^\s*(\[[^\]]*\]|\S+)").Groups(1).Value.Trim("[]".ToCharArray()))
                Next
            End If
            Return names
        End Function

        ''' <summary>
        ''' Access SQL in SQLite's words: [Table.Field] becomes [Table].[Field], a declared parameter
        ''' [name] becomes @p0, @p1, … in declaration order, "…" literals become '…', the * and ? of a
        ''' Like pattern become % and _, and (SELECT …) UNION (SELECT …) reads each part as a subquery.
        ''' </summary>
        Function Translate(ByVal sql As String, ByVal names As List(Of String)) As String
            Dim out As New StringBuilder
            Dim lastWord As String = ""
            Dim i As Integer = 0
            sql = Declaration.Replace(sql, "")
            While i < sql.Length
                Dim c = sql(i)
                If c = "["c Then
                    Dim j = sql.IndexOf("]"c, i)
                    Dim name = sql.Substring(i + 1, j - i - 1)
                    Dim p = If(names Is Nothing, -1, names.FindIndex(Function(n) String.Equals(n, name, StringComparison.OrdinalIgnoreCase)))
                    out.Append(If(p >= 0, "@p" & p, "[" & name.Replace(".", "].[") & "]"))
                    lastWord = ""
                    i = j + 1
                ElseIf c = """"c OrElse c = "'"c Then
                    Dim text As New StringBuilder
                    Dim j = i + 1
                    ' A doubled quote stands for one quote inside the literal.
                    While sql(j) <> c OrElse (j + 1 < sql.Length AndAlso sql(j + 1) = c)
                        text.Append(sql(j))
                        j += If(sql(j) = c, 2, 1)
                    End While
                    If String.Equals(lastWord, "Like", StringComparison.OrdinalIgnoreCase) Then
                        out.Append(Literal(Pattern(text.ToString()))).Append(" ESCAPE '\'")
                    Else
                        out.Append(Literal(text.ToString()))
                    End If
                    lastWord = ""
                    i = j + 1
                ElseIf Char.IsLetterOrDigit(c) OrElse c = "_"c Then
                    Dim j = i
                    While j < sql.Length AndAlso (Char.IsLetterOrDigit(sql(j)) OrElse sql(j) = "_"c)
                        j += 1
                    End While
                    lastWord = sql.Substring(i, j - i)
                    out.Append(lastWord)
                    i = j
                Else
                    If Not Char.IsWhiteSpace(c) Then lastWord = ""
                    out.Append(c)
                    i += 1
                End If
            End While
            Return Unions(out.ToString())
        End Function

        Private Function Literal(ByVal text As String) As String
            Return "'" & text.Replace("'", "''") & "'"
        End Function

        Private Function Pattern(ByVal text As String) As String
            Dim out As New StringBuilder
            For Each c In text
                Select Case c
                    Case "*"c : out.Append("%"c)
                    Case "?"c : out.Append("_"c)
                    Case "%"c, "_"c, "\"c : out.Append("\"c).Append(c)
                    Case Else : out.Append(c)
                End Select
            Next
            Return out.ToString()
        End Function

        ''' <summary>
        ''' SQLite takes no parenthesised SELECT in a compound query, so each becomes a subquery.
        ''' </summary>
        Private Function Unions(ByVal sql As String) As String
            Dim s = sql.Trim()
            If Not s.StartsWith("(") Then Return sql
            Dim out As New StringBuilder
            Dim i As Integer = 0
            While i < s.Length
                Dim j = Closing(s, i)
                out.Append("SELECT * FROM ").Append(s, i, j - i + 1)
                Dim k = s.IndexOf("("c, j)
                If k < 0 Then k = s.Length
                Dim between = s.Substring(j + 1, k - j - 1).Trim()
                If k < s.Length AndAlso Not Regex.IsMatch(between, "^UNION(\s+ALL)?$", RegexOptions.IgnoreCase) Then Return sql
                out.Append(" ").Append(between).Append(" ")
                i = k
            End While
            Return out.ToString()
        End Function

        ''' <summary>
        ''' The place of the parenthesis that closes the one at i, passing over literals and [names].
        ''' </summary>
        Private Function Closing(ByVal s As String, ByVal i As Integer) As Integer
            Dim depth As Integer = 0
            Dim quote As Char = Nothing
            For j As Integer = i To s.Length - 1
                Dim c = s(j)
                If quote <> Nothing Then
                    If c = quote Then quote = Nothing
                ElseIf c = "'"c Then
                    quote = "'"c
                ElseIf c = "["c Then
                    quote = "]"c
                ElseIf c = "("c Then
                    depth += 1
                ElseIf c = ")"c Then
                    depth -= 1
                    If depth = 0 Then Return j
                End If
            Next
            Throw New ArgumentException("SQL 的括號不成對: " & s)
        End Function

        ''' <summary>
        ''' For SQL that reads one whole table (SELECT * FROM T, with WHERE or ORDER BY at most), the
        ''' table's name, with the SQL made to give each row's rowid after its columns; else Nothing.
        ''' </summary>
        Function WholeTable(ByRef sql As String) As String
            Dim m = Regex.Match(sql, "^\s*SELECT\s+\*\s+FROM\s+(\[[^\]]+\]|[^\s\[\]();,]+)\s*((WHERE|ORDER)\b.*)?$",
                                RegexOptions.IgnoreCase Or RegexOptions.Singleline)
            If Not m.Success Then Return Nothing
            sql = "SELECT *, rowid FROM " & sql.Substring(m.Groups(1).Index)
            Return m.Groups(1).Value.Trim("[]".ToCharArray())
        End Function

    End Module

End Namespace
