''' <summary>
''' Runs SQL text against a password-protected Jet database file in the local application data
''' folder through OLE DB. ReadFromDatabase opens a connection on the shared command and returns a
''' live reader, leaving that connection open until CloseDatabase is called. ExecuteNonQuery opens
''' and closes its own connection. Each method clears its public error flag, then sets it on
''' failure, so callers check the flag rather than catch exceptions.
''' </summary>
Public Class Queries
    Public varConnectionString As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\WelnoTro\Database\Database.twn;Jet OLEDB:Database Password=YOUR_DATABASE_PASSWORD;"
    Public varReadOleDBCommand As New OleDb.OleDbCommand
    Public ReadFromDatabaseError As Boolean
    Public ExecuteNonQueryError As Boolean
    Public CloseDatabaseError As Boolean

    Public Sub New()
        ' Publishes this instance through InstanceReferences so other code can reach it there; a
        ' later instance replaces the reference.
        InstanceReferences.QueriesClass = Me
    End Sub

    Public Function ReadFromDatabase(ByRef varQuery As String, ByVal Caller As String) As OleDb.OleDbDataReader
        ReadFromDatabaseError = False

        Try
            With varReadOleDBCommand
                ' Each call replaces the shared command's connection, so CloseDatabase reaches
                ' only the most recent one.
                .Connection = New OleDb.OleDbConnection(varConnectionString)

                .Connection.Open()

                .CommandText = varQuery

                Return .ExecuteReader
            End With
        Catch
            ' The function then falls through and returns Nothing, so callers must check the flag
            ' before reading.
            ReadFromDatabaseError = True
            InstanceReferences.FunctionsClass.SaveLoadSettingsFunctions.SaveSettings.SaveEntryToLOGFile("*** Error ***" & vbCr & "Error: (" & Err.Number & ") " & Err.Description & vbCr & "Caller: " & Caller & vbCr & "Source: DB.Functions.Queries.ReadFromDatabase" & vbCr & vbCr & "Query:" & vbCr & varQuery)
        End Try
    End Function

    Public Function ExecuteNonQuery(ByRef varQuery As String, ByVal Caller As String)
        Dim varCommand As New OleDb.OleDbCommand

        ExecuteNonQueryError = False

        Try
            With varCommand
                .Connection = New OleDb.OleDbConnection(varConnectionString)

                .Connection.Open()

                .CommandText = varQuery

                .ExecuteNonQuery()
            End With
        Catch
            ExecuteNonQueryError = True
            InstanceReferences.FunctionsClass.SaveLoadSettingsFunctions.SaveSettings.SaveEntryToLOGFile("*** Error ***" & vbCr & "Error: (" & Err.Number & ") " & Err.Description & vbCr & "Caller: " & Caller & vbCr & "Source: DB.Functions.Queries.ExecuteNonQuery" & vbCr & vbCr & "Query:" & vbCr & varQuery)
        Finally
            ' Runs whether the command succeeded or threw.
            varCommand.Connection.Close()
        End Try
    End Function

    Public Function CloseDatabase(ByVal Caller As String)
        CloseDatabaseError = False

        Try
            varReadOleDBCommand.Connection.Close()
        Catch
            ' Unlike the other methods, a failure here is flagged but not logged.
            CloseDatabaseError = True
        End Try
    End Function
End Class
