' Part of the Jet stand-in: turns the Jet SQL that DB writes into SQLite's.
Imports System.Text.RegularExpressions

Friend Module JetSql

    Private ReadOnly Literal As New Regex("'(?:[^']|'')*'")
    Private ReadOnly Placeholder As New Regex(ChrW(1) & "(\d+)" & ChrW(1))
    Private ReadOnly QuotedAlias As New Regex("\bAS\s+" & ChrW(1) & "(\d+)" & ChrW(1), RegexOptions.IgnoreCase)
    Private ReadOnly DeleteAlias As New Regex("\bDELETE\s+FROM\s+(\w+)\s+(?!WHERE\b)(\w+)\b", RegexOptions.IgnoreCase)
    Private ReadOnly UpdateAlias As New Regex("^\s*UPDATE\s+(\w+)\s+(?!SET\b)(\w+)(?:\s*,\s*(\w+)\s+(\w+))?\s+SET\s+(.*?)(\sWHERE\s.*)?$", RegexOptions.IgnoreCase Or RegexOptions.Singleline)

    ''' <summary>
    ''' Rewrites outside the string literals: AS 'Name' keeps its quotes in the column's name, as
    ''' in Jet; a table alias in DELETE and UPDATE gets AS; UPDATE sets unqualified columns, and
    ''' Jet's two-table UPDATE becomes UPDATE ... FROM.
    ''' </summary>
    Public Function Translate(ByVal Sql As String) As String
        Dim Literals As New List(Of String)
        Sql = Literal.Replace(Sql, Function(m As Match)
                                       Literals.Add(m.Value)
                                       Return ChrW(1) & (Literals.Count - 1) & ChrW(1)
                                   End Function)

        Sql = QuotedAlias.Replace(Sql, Function(m As Match) "AS """ & Literals(CInt(m.Groups(1).Value)) & """")
        Sql = DeleteAlias.Replace(Sql, "DELETE FROM $1 AS $2")

        Dim Update As Match = UpdateAlias.Match(Sql)
        If Update.Success Then
            Dim Target As Integer = 1
            If Update.Groups(3).Success AndAlso Update.Groups(5).Value.StartsWith(Update.Groups(4).Value & ".", StringComparison.OrdinalIgnoreCase) Then Target = 3
            Dim TableAlias As String = Update.Groups(Target + 1).Value
            Dim SetPart As String = Regex.Replace(Update.Groups(5).Value, "(?<![\w.])" & TableAlias & "\.", "", RegexOptions.IgnoreCase)
            Sql = "UPDATE " & Update.Groups(Target).Value & " AS " & TableAlias & " SET " & SetPart
            If Update.Groups(3).Success Then
                Dim Other As Integer = 4 - Target
                Sql &= " FROM " & Update.Groups(Other).Value & " AS " & Update.Groups(Other + 1).Value
            End If
            Sql &= Update.Groups(6).Value
        End If

        Return Placeholder.Replace(Sql, Function(m As Match) Literals(CInt(m.Groups(1).Value)))
    End Function

End Module
