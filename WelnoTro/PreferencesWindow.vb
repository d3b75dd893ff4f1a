' Holds the preferences dialog, whose controls are written as named settings under
' "Software\WelnoTro\Settings" through the main window's SaveLoadSettingsFunctions. Control values
' are filled from saved settings elsewhere; Load only restores HideTrayIcon and sets the form
' icon. Saving happens in SavePreferencesWindowSettings, which runs from the Closing event and is
' public so other code can call it too. The Close button only hides the form, so that path saves
' nothing. Of the saved values, only grid lines is applied to the main window at once; the rest
' are only stored.
Imports System.ComponentModel



Public Class PreferencesWindow

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Only HideTrayIcon is read back here; the main window's Load has already set every control
    ''' from the saved settings, or left it at its designer value, such as 30 minutes and 100 items.
    ''' </summary>
    Private Sub PreferencesWindow_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        '-Set form icon
        Me.Icon = New System.Drawing.Icon(Me.GetType(), "AppIcon.ico")

        '---LOAD form settings
        InstanceReferences.MainWindowClass.objPreferencesWindow.PW_chkGeneral_HideTrayIcon.Checked = _
            CBool(InstanceReferences.MainWindowClass.SaveLoadSettingsFunctions.LoadSettings.LoadSetting( _
                    "HideTrayIcon", False, "Software\WelnoTro\Settings", False))

    End Sub

    ''' <summary>
    ''' Saves every setting each time the form closes through the window's own close, whether or not
    ''' anything changed.
    ''' </summary>
    Private Sub PreferencesWindow_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing

        '---SAVE form settings
        SavePreferencesWindowSettings()

    End Sub

    ''' <summary>
    ''' Click fires on both checking and unchecking, so the notice appears either way; the new value
    ''' is stored only when settings are saved.
    ''' </summary>
    Private Sub PW_chkGeneral_HideTrayIcon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PW_chkGeneral_HideTrayIcon.Click

        MsgBox("This setting will be applied the next time you reboot your system.", MsgBoxStyle.Information + MsgBoxStyle.OKOnly)

    End Sub

    ''' <summary>
    ''' Automatic move to the next unread item is only usable while spacebar reading is on;
    ''' disabling it leaves its Checked state as it was, and that state is still saved.
    ''' </summary>
    Private Sub PW_chkReading_SingleKeyReadingUsingSpacebar_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PW_chkReading_SingleKeyReadingUsingSpacebar.CheckedChanged

        If PW_chkReading_SingleKeyReadingUsingSpacebar.Checked = True Then

            PW_chkReading_AutomaticallyGoToNextUnreadItem.Enabled = True

        Else

            PW_chkReading_AutomaticallyGoToNextUnreadItem.Enabled = False

        End If

    End Sub

    ''' <summary>
    ''' Hiding keeps this instance and its control state for MainWindowClass.objPreferencesWindow to
    ''' show again, and skips the Closing event, so nothing is saved here.
    ''' </summary>
    Private Sub PW_cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PW_cmdClose.Click

        Me.Hide()

    End Sub


    ''' <summary>
    ''' Every call uses the same key path and trailing arguments; a setting's name must match the
    ''' name used when it is loaded.
    ''' </summary>
    Public Sub SavePreferencesWindowSettings()

        '---Properly save this tab
        InstanceReferences.MainWindowClass.SaveLoadSettingsFunctions.SaveSettings.SaveSetting( _
            "HideTrayIcon", _
            PW_chkGeneral_HideTrayIcon.Checked, _
            0, _
            "", _
            "Software\WelnoTro\Settings", _
            False, False)

        InstanceReferences.MainWindowClass.SaveLoadSettingsFunctions.SaveSettings.SaveSetting( _
             "ShowDesktopAlert", _
             PW_chkGeneral_ShowDesktopAlert.Checked, _
             0, _
             "", _
             "Software\WelnoTro\Settings", _
            False, False)


        ' Builds the checked indices as a comma-terminated list, e.g. items 0 and 2 checked give
        ' "0,2,". With nothing checked, strReturn is never assigned and is passed as Nothing
        ' rather than an empty string.
        Dim tmpInt As Integer = 0
        Dim strReturn As String
        For tmpInt = 0 To PW_lstGeneral_Confirmations.CheckedItems.Count - 1

            ' CheckedIndices has as many entries as CheckedItems, so the loop bound keeps the
            ' index in range.
            strReturn &= PW_lstGeneral_Confirmations.CheckedIndices(tmpInt) & ","

        Next
        InstanceReferences.MainWindowClass.SaveLoadSettingsFunctions.SaveSettings.SaveSetting( _
            "Confirmations", _
            strReturn, _
            0, _
            "", _
            "Software\WelnoTro\Settings", _
            False, False)

        InstanceReferences.MainWindowClass.SaveLoadSettingsFunctions.SaveSettings.SaveSetting( _
            "RememberLastOpenedChannel", _
            PW_chkGeneral_RememberLastOpenedChannel.Checked, _
            0, _
            "", _
            "Software\WelnoTro\Settings", _
            False, False)

        InstanceReferences.MainWindowClass.SaveLoadSettingsFunctions.SaveSettings.SaveSetting( _
            "SingleKeyReadingUsingSpacebar", _
            PW_chkReading_SingleKeyReadingUsingSpacebar.Checked, _
            0, _
            "", _
            "Software\WelnoTro\Settings", _
            False, False)

        InstanceReferences.MainWindowClass.SaveLoadSettingsFunctions.SaveSettings.SaveSetting( _
            "AutomaticallyGoToNextUnreadItem", _
            PW_chkReading_AutomaticallyGoToNextUnreadItem.Checked, _
            0, _
            "", _
            "Software\WelnoTro\Settings", _
            False, False)

        InstanceReferences.MainWindowClass.SaveLoadSettingsFunctions.SaveSettings.SaveSetting( _
            "OpenItemLinkInsteadOfDescription", _
            PW_chkReading_OpenItemLinkInsteadOfDescription.Checked, _
            0, _
            "", _
            "Software\WelnoTro\Settings", _
            False, False)

        InstanceReferences.MainWindowClass.SaveLoadSettingsFunctions.SaveSettings.SaveSetting( _
            "AutomaticallyMarkChannelAsRead", _
            PW_chkReading_AutomaticallyMarkChannelAsRead.Checked, _
            0, _
            "", _
            "Software\WelnoTro\Settings", _
            False, False)

        InstanceReferences.MainWindowClass.SaveLoadSettingsFunctions.SaveSettings.SaveSetting( _
            "ShowGridLines", _
            PW_chkAppearance_ShowGridLines.Checked, _
            0, _
            "", _
            "Software\WelnoTro\Settings", _
            False, False)

        ' Grid lines are the only setting pushed live to the main window's ItemsList; the
        ' comparison skips the assignment when the value is unchanged.
        If InstanceReferences.MainWindowClass.ItemsList.GridLines <> PW_chkAppearance_ShowGridLines.Checked Then

            InstanceReferences.MainWindowClass.ItemsList.GridLines = PW_chkAppearance_ShowGridLines.Checked

        End If

        ' NumericUpDown.Value is a Decimal, and it is passed to SaveSetting as such, limited by
        ' the control's designer range.
        InstanceReferences.MainWindowClass.SaveLoadSettingsFunctions.SaveSettings.SaveSetting( _
            "MaximumNumberOfItems", _
            PW_Advanced_numMaximumNumberOfItems.Value, _
            0, _
            "", _
            "Software\WelnoTro\Settings", _
            False, False)

        InstanceReferences.MainWindowClass.SaveLoadSettingsFunctions.SaveSettings.SaveSetting( _
            "BlockAccessToUnsafeEnclosures", _
            PW_chkAdvanced_BlockAccessToUnsafeEnclosures.Checked, _
            0, _
            "", _
            "Software\WelnoTro\Settings", _
            False, False)

        ' Update frequency is only stored here; nothing in this form changes the running update
        ' schedule.
        InstanceReferences.MainWindowClass.SaveLoadSettingsFunctions.SaveSettings.SaveSetting( _
            "UpdateFrequency", _
            PW_Advanced_numUpdateFrequency.Value, _
            0, _
            "", _
            "Software\WelnoTro\Settings", _
            False, False)

    End Sub

End Class
