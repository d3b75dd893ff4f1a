Imports Xunit

Public Class SaveLoadSettingsTests

    Private ReadOnly Settings As New SaveLoadSettings.Functions

    <Fact>
    Public Sub SavedValueReadsBack()
        Settings.SaveSettings.SaveSetting("TestText", "Hello")
        ' This overload passes the number as the third argument with an empty second one, and it
        ' reads back through CInt.
        Settings.SaveSettings.SaveSetting("TestNumber", "", 42)

        Assert.Equal("Hello", Settings.LoadSettings.LoadSetting("TestText", ""))
        Assert.Equal(42, CInt(Settings.LoadSettings.LoadSetting("TestNumber", 0)))
    End Sub

    <Fact>
    Public Sub WrongKindGivesDefaultAndLogs()
        ' UserFolder is called first because the test reads the log text afterwards.
        UserFolder()
        Settings.SaveSettings.SaveSetting("TestWrongNumber", "abc")
        Settings.SaveSettings.SaveSetting("TestWrongBoolean", "maybe")

        ' A stored value that does not parse as the default's kind returns the default and writes
        ' a line to the log.
        Assert.Equal(30, Settings.LoadSettings.LoadSetting("TestWrongNumber", 30))
        Assert.Equal(True, Settings.LoadSettings.LoadSetting("TestWrongBoolean", True))
        Assert.Contains("'TestWrongNumber' value has an incorrect format: 'abc'. Numeric Expected!", LogText())
        Assert.Contains("'TestWrongBoolean' value has an incorrect format: 'maybe'. Boolean Expected!", LogText())
    End Sub

    <Fact>
    Public Sub MissingValueGivesDefault()
        Assert.Equal("Default", Settings.LoadSettings.LoadSetting("TestNeverSaved", "Default"))
        ' A third argument names another key path, and a missing value there also returns the
        ' default.
        Assert.Equal(7, Settings.LoadSettings.LoadSetting("TestNeverSaved", 7, "Software\WelnoTro\NoSuchKey"))
    End Sub

End Class
