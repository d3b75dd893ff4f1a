' Stand-in for System.Data.OleDb.OleDbConnection (Jet is a Windows component): opens the SQLite
' file that the connection string's Data Source names. Provider and password are ignored.
Imports System.IO
Imports Mono.Data.Sqlite

Public Class OleDbConnection

    Friend ReadOnly Sqlite As SqliteConnection
    Private ReadOnly DataSource As String

    Public Sub New(ByVal ConnectionString As String)
        For Each Part As String In ConnectionString.Split(";"c)
            Dim KeyValue As String() = Part.Split(New Char() {"="c}, 2)
            If KeyValue.Length = 2 AndAlso KeyValue(0).Trim.ToLowerInvariant = "data source" Then
                DataSource = KeyValue(1).Trim.Replace("\"c, Path.DirectorySeparatorChar)
            End If
        Next
        JetFunctions.Register()
        Sqlite = New SqliteConnection("Data Source=" & DataSource & ";Version=3")
    End Sub

    Public Sub Open()
        ' Jet refuses a missing file; SQLite would create an empty one.
        If Not File.Exists(DataSource) Then Throw New FileNotFoundException("Could not find file '" & DataSource & "'.")
        Sqlite.Open()
        Using Pragma As New SqliteCommand("PRAGMA foreign_keys = ON; PRAGMA busy_timeout = 5000;", Sqlite)
            Pragma.ExecuteNonQuery()
        End Using
    End Sub

    Public Sub Close()
        Sqlite.Close()
    End Sub

End Class
