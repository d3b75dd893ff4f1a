' Stand-in for System.Data.OleDb.OleDbDataReader: reads the rows of a SQLite result.
Imports Mono.Data.Sqlite

Public Class OleDbDataReader

    Private ReadOnly Reader As SqliteDataReader

    Friend Sub New(ByVal Reader As SqliteDataReader)
        Me.Reader = Reader
    End Sub

    Public Function Read() As Boolean
        Return Reader.Read()
    End Function

    ''' <summary>The column's value; a name matches whatever its case.</summary>
    Default Public ReadOnly Property Item(ByVal Name As String) As Object
        Get
            Return Reader(Name)
        End Get
    End Property

    Public Function IsDBNull(ByVal Ordinal As Integer) As Boolean
        Return Reader.IsDBNull(Ordinal)
    End Function

End Class
