' Part of the stand-in for the Access database engine's OleDb provider (see OleDb.vb): reads the
' Access connection string and rewrites the few pieces of Access SQL that SQLite will not take or
' reads differently. Everything else is passed on as written.
Imports System.Globalization
Imports System.Text.RegularExpressions

Namespace Global.System.Data.OleDb

    Friend NotInheritable Class AccessSql
        Private Shared ReadOnly DateFormats As String() = {"dd-MMM-yyyy", "MM/dd/yyyy HH:mm:ss"}

        ' Only Data Source is read; backslashes become "/". Provider and password are ignored.
        ' As with Access, a missing file is an error, not a new empty database.
        Friend Shared Function SqliteConnectionString(ByVal connectionString As String) As String
            For Each Part As String In connectionString.Split(";"c)
                Dim KV As String() = Part.Split(New Char() {"="c}, 2)
                If KV.Length = 2 AndAlso KV(0).Trim().Equals("Data Source", StringComparison.OrdinalIgnoreCase) Then
                    Return "Data Source=" & KV(1).Trim().Replace("\"c, "/"c) & ";FailIfMissing=True"
                End If
            Next
            Throw New ArgumentException("No Data Source in the connection string.")
        End Function

        ' Outside quoted text: #date# to 'yyyy-MM-dd HH:mm:ss' (the stored form), isnull(x) to
        ' (x IS NULL), "+" beside a quoted string to "||", and TOP n to LIMIT n (dropped inside
        ' parentheses, where it only stands in a scalar subquery).
        Friend Shared Function ToSqlite(ByVal sql As String) As String
            If sql Is Nothing Then Return sql
            ' Even indexes are unquoted text, odd indexes quoted literals.
            Dim Parts As String() = Regex.Split(sql, "('(?:[^']|'')*')")
            Dim Depth As Integer = 0
            Dim Limit As String = Nothing
            For K As Integer = 0 To Parts.Length - 1 Step 2
                Dim P As String = Regex.Replace(Parts(K), "#([^#]+)#", AddressOf DateLiteral)
                P = Regex.Replace(P, "\bisnull\s*\(([^()]*)\)", "($1 IS NULL)", RegexOptions.IgnoreCase)
                If K > 0 Then P = Regex.Replace(P, "^\s*\+", " ||")
                If K < Parts.Length - 1 Then P = Regex.Replace(P, "\+\s*$", "|| ")
                Dim StartDepth As Integer = Depth
                P = Regex.Replace(P, "\bselect(\s+distinct)?\s+top\s+(\d+)\s", 
                    Function(M As Match)
                        Dim Before As String = M.Result("$`")
                        If StartDepth + Before.Split("("c).Length - Before.Split(")"c).Length = 0 Then Limit = M.Groups(2).Value
                        Return "select" & M.Groups(1).Value & " "
                    End Function, RegexOptions.IgnoreCase)
                Depth += P.Split("("c).Length - P.Split(")"c).Length
                Parts(K) = P
            Next
            Dim Result As String = String.Concat(Parts)
            If Limit IsNot Nothing Then Result = Result.TrimEnd().TrimEnd(";"c) & " LIMIT " & Limit
            Return Result
        End Function

        Private Shared Function DateLiteral(ByVal M As Match) As String
            Dim D As Date
            Dim Text As String = M.Groups(1).Value.Trim()
            If Not Date.TryParseExact(Text, DateFormats, CultureInfo.InvariantCulture, DateTimeStyles.None, D) AndAlso
               Not Date.TryParseExact(Text, DateFormats, CultureInfo.CurrentCulture, DateTimeStyles.None, D) Then Return M.Value
            Return "'" & D.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture) & "'"
        End Function
    End Class

End Namespace
