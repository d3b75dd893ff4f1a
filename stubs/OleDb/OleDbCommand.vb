' Stand-in for System.Data.OleDb.OleDbCommand: runs Jet SQL on SQLite after JetSql.Translate.
Imports Mono.Data.Sqlite

Public Class OleDbCommand

    Public Property Connection As OleDbConnection
    Public Property CommandText As String

    Private Function CreateCommand() As SqliteCommand
        ' With no Connection set this throws NullReferenceException, where OleDbCommand throws
        ' InvalidOperationException.
        Return New SqliteCommand(JetSql.Translate(CommandText), Connection.Sqlite)
    End Function

    Public Function ExecuteReader() As OleDbDataReader
        Return New OleDbDataReader(CreateCommand().ExecuteReader())
    End Function

    Public Function ExecuteNonQuery() As Integer
        Using Command As SqliteCommand = CreateCommand()
            Return Command.ExecuteNonQuery()
        End Using
    End Function

End Class
