Imports System.Data.OleDb
Public Class Functions
    Public SaveLoadSettingsFunctions As New SaveLoadSettings.Functions()
    Public Queries As New DB.Queries()
    Public ManageFeeds As New DB.ManageFeeds()
    Public RetrieveData As New DB.RetrieveData()
    Public Structures As New DB.Structures()
    Public Sub New()
        ' Each new Functions replaces this shared reference. The helpers above are created before
        ' this line runs, so their constructors cannot use it.
        FunctionsClass = Me
    End Sub
End Class
Friend Module InstanceReferences
    ' Instance of Functions
    Friend FunctionsClass As Functions
    ' Instance of Queries
    Friend QueriesClass As Queries
    ' Instance of ManageFeeds
    Friend ManageFeedsClass As ManageFeeds
    ' Instance of RetrieveData
    Friend RetrieveDataClass As RetrieveData
    ' Instance of Structures
    Friend StructuresClass As Structures
End Module
