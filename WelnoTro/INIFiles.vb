Public Class INIFiles

    Public Sub New()
        InstanceReferences.INIFilesClass = Me
    End Sub

    ''' <summary>
    ''' The value of Key in [Section] of an INI file, or DefaultValue when the file, the section or
    ''' the key is missing. Section and key names match whatever their case.
    ''' </summary>
    Public Function ReadFromINI(ByVal INIFile As String, ByVal Section As String, ByVal Key As String, ByVal DefaultValue As String) As String
        Dim Lines As String()
        Try
            Lines = IO.File.ReadAllLines(INIFile)
        Catch
            Return DefaultValue
        End Try

        Dim InSection As Boolean = False
        For Each Line As String In Lines
            Line = Line.Trim
            If Line.StartsWith("[") And Line.EndsWith("]") Then
                InSection = String.Equals(Line.Substring(1, Line.Length - 2).Trim, Section, StringComparison.OrdinalIgnoreCase)
            ElseIf InSection And InStr(Line, "=") > 0 Then
                If String.Equals(Line.Substring(0, InStr(Line, "=") - 1).Trim, Key, StringComparison.OrdinalIgnoreCase) Then
                    Return Line.Substring(InStr(Line, "=")).Trim
                End If
            End If
        Next
        Return DefaultValue
    End Function

End Class
