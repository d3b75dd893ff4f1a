' Stores and reads settings in the Windows registry and writes any failures to a per-day log file
' under the local application data folder. Each constructor publishes its instance through the
' InstanceReferences fields. LoadSetting logs through SaveSettingsClass, so a SaveSettings must
' exist before a load can report an error. Registry errors are caught and logged, never thrown,
' and logging errors are ignored.
Imports System
Imports System.IO
Imports Microsoft.Win32
Public Class SaveSettings
    Public Sub New()
        SaveSettingsClass = Me
    End Sub
    ''''''''''''''''''''''''''''''''''''''''''
    'Used to add a key entry to the registry
    ''''''''''''''''''''''''''''''''''''''''''
    Sub SaveSetting(ByVal Key As String, Optional ByVal StringValue As String = "", Optional ByVal DWORDValue As Integer = 0, Optional ByVal CreateSubKey As String = "", Optional ByVal RegistryPath As String = "Software\WelnoTro\Settings", Optional ByVal ClassesRoot As Boolean = False, Optional ByVal LocalMachine As Boolean = False)
        Try
            Dim MyKey As RegistryKey
            ' ClassesRoot takes precedence when both hive flags are True; with neither flag set,
            ' the current user hive is used.
            If ClassesRoot = True Then
                MyKey = Registry.ClassesRoot.OpenSubKey(RegistryPath, True)
            ElseIf LocalMachine = True Then
                MyKey = Registry.LocalMachine.OpenSubKey(RegistryPath, True)
            Else
                MyKey = Registry.CurrentUser.OpenSubKey(RegistryPath, True)
            End If
            ' Each call performs one action only: a non-empty CreateSubKey just creates that
            ' subkey and writes no value, and an empty StringValue falls through to writing
            ' DWORDValue, so an empty string is never stored as a string value.
            If CreateSubKey <> "" Then
                MyKey.CreateSubKey(CreateSubKey).Close()
            ElseIf StringValue <> "" Then
                MyKey.SetValue(Key, StringValue)
            Else
                MyKey.SetValue(Key, DWORDValue)
            End If
            MyKey.Close()
        Catch
            ' OpenSubKey returns Nothing for a path that does not exist, so a missing RegistryPath
            ' ends here as a NullReferenceException and is only logged.
            SaveEntryToLOGFile("*** Error ***" & vbCr & "Error: (" & Err.Number & ") " & Err.Description & vbCr & "Source: SaveLoadSettings.Functions.SaveSettings.SaveSetting")
        End Try
    End Sub
    Sub SaveEntryToLOGFile(ByVal Entry As String)
        Try
            Dim logwriter As System.IO.StreamWriter
            ' The file is named after the short date with slashes removed, so all entries from one
            ' day share a file; if the WelnoTro folder is absent, AppendText throws and the entry
            ' is dropped without notice.
            logwriter = System.IO.File.AppendText(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\WelnoTro\" & Replace(FormatDateTime(Now, DateFormat.ShortDate), "/", "") & ".log")
            logwriter.WriteLine("===" & Now & "===" & vbCrLf & Replace(Entry, vbCr, vbCrLf) & vbCrLf & "===========================" & vbCrLf & vbCrLf)
            logwriter.Close()
        Catch
        End Try
    End Sub
End Class

Public Class LoadSettings
    Public Sub New()
        LoadSettingsClass = Me
    End Sub
    ''''''''''''''''''''''''''''''''''''''''''''''''
    'Returns the Value of a registry Key
    ''''''''''''''''''''''''''''''''''''''''''''''''
    Function LoadSetting(ByVal Key As String, ByVal DefaultValue As Object, Optional ByVal RegistryPath As String = "Software\WelnoTro\Settings", Optional ByVal ClassesRoot As Boolean = False) As Object
        Try
            Dim MyKey As RegistryKey
            If ClassesRoot = True Then
            MyKey = Registry.ClassesRoot.OpenSubKey(RegistryPath, False)
            Else
            MyKey = Registry.CurrentUser.OpenSubKey(RegistryPath, False)
            End If
            Try
                ' GetValue returns DefaultValue when the value name is absent, while a missing key
                ' leaves MyKey as Nothing, which the outer Catch logs before returning
                ' DefaultValue.
                LoadSetting = MyKey.GetValue(Key, DefaultValue)
            Catch
                LoadSetting = DefaultValue
                Exit Function
            End Try
            'if DefaultValue is numeric, then the stored value must be numeric
            If IsNumeric(CStr(DefaultValue)) Then
                If IsNumeric(CStr(LoadSetting)) = False Then
                    SaveSettingsClass.SaveEntryToLOGFile("*** Error ***" & vbCr & "Error: '" & Key & "' value has an incorrect format: '" & LoadSetting & "'. Numeric Expected!")
                    LoadSetting = DefaultValue
                End If
            ElseIf DefaultValue = "True" Or DefaultValue = "False" Then
            'if DefaultValue is boolean then the stored value must be boolean
                Try
                ' CBool accepts "True" or "False" text and numbers; other text, such as "yes",
                ' throws and the default is returned.
                LoadSetting = CBool(LoadSetting)
                Catch
                    SaveSettingsClass.SaveEntryToLOGFile("*** Error ***" & vbCr & "Error: '" & Key & "' value has an incorrect format: '" & LoadSetting & "'. Boolean Expected!")
                    LoadSetting = DefaultValue
                End Try
            End If
            MyKey.Close()
        Catch
            SaveSettingsClass.SaveEntryToLOGFile("*** Error ***" & vbCr & "Error: (" & Err.Number & ") " & Err.Description & vbCr & "Key=" & Key & vbCr & "Source: SaveLoadSettings.Functions.LoadSettings.LoadSetting")
            LoadSetting = DefaultValue
        End Try
    End Function
End Class

Public Class Functions
    ''' <summary>
    ''' Field initializers run before the constructor body, so SaveSettingsClass is already set when
    ''' New calls SaveSetting below.
    ''' </summary>
    Public SaveSettings As New SaveSettings
    Public LoadSettings As New LoadSettings

    Public Sub New()
        FunctionsClass = Me
        ' This creates "WelnoTro\Settings" under "Software" for the current user.
        SaveSettingsClass.SaveSetting( _
    "" _
    , "" _
    , 0 _
    , "WelnoTro\Settings" _
    , "Software" _
    )
    End Sub
End Class
