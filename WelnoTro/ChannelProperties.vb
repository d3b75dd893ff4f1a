Public Class ChannelProperties
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

#Region " Form Events & Code "

    ''' <summary>
    ''' The channel list array is offset by one from the list view index, so
    ''' CurrentChannelsListIndex 0 reads element 1. The same offset is used when applying.
    ''' </summary>
    Private Sub ChannelProperties_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Reads the icon from the embedded resource scoped to this type's namespace.
        Me.Icon = New Icon(Me.GetType, "AppIcon.ico")
        'Call my function to load the configuration file and retrieve the basic settings to a global array.
        InstanceReferences.MainWindowClass.DBFunctions.RetrieveData.RetrieveChannelProperties(InstanceReferences.MainWindowClass.DBFunctions.RetrieveData.ChannelListArray(InstanceReferences.MainWindowClass.CurrentChannelsListIndex + 1).ChannelID, "ReaderApp.MainWindow.ChannelProperties.FormLoad")
        'Verify whether an error occured while retreiving the array
        If InstanceReferences.MainWindowClass.DBFunctions.RetrieveData.RetrieveChannelPropertiesError = True Then
            'An error occured in the function, let the user know:
            MsgBox("WelnoTro was unable to retrieve your channel properties!" & vbCr & vbCr & "Possible Causes:" & vbCr & "-Your database could not be found." _
            , MsgBoxStyle.Critical)
            'Close Channel Properties window
            CP_cmdClose_Click(sender, e)
        Else
            'No error has occurred, populate fields with data.
            CP_txtChannelTitle.Text = InstanceReferences.MainWindowClass.DBFunctions.RetrieveData.ChannelPropertiesArray(0).Title
            CP_txtChannelURL.Text = InstanceReferences.MainWindowClass.DBFunctions.RetrieveData.ChannelPropertiesArray(0).ChannelURL
            CP_lblLastUpdated.Text = "Last Update: " & InstanceReferences.MainWindowClass.DBFunctions.RetrieveData.ChannelPropertiesArray(0).LastUpdate
            ' Value throws if TTL is outside 0 to 1440, the Minimum and Maximum set in the
            ' designer. Zero means the default from Preferences.
            CP_Numeric_UpdateFrequency.Value = InstanceReferences.MainWindowClass.DBFunctions.RetrieveData.ChannelPropertiesArray(0).TTL
            ' Same rule for MaxItems, which must be within 0 to 1000.
            CP_Numeric_MaxItems.Value = InstanceReferences.MainWindowClass.DBFunctions.RetrieveData.ChannelPropertiesArray(0).MaxItems
        End If
        'Set the apply button to disable, because no changes have been made yet.
        CP_cmdApplySettings.Enabled = False
    End Sub

    ''' <summary>
    ''' Filling the fields in Load also fires this handler, which is why Load disables Apply again
    ''' only after the fields are set.
    ''' </summary>
    Private Sub EnableApplyButton(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CP_txtChannelURL.TextChanged, CP_txtChannelTitle.TextChanged, CP_Numeric_UpdateFrequency.ValueChanged, CP_Numeric_MaxItems.ValueChanged
        CP_cmdApplySettings.Enabled = True
    End Sub

    ''' <summary>
    ''' Both counters have no decimal places and are capped at 1440 and 1000, so Convert.ToInt32
    ''' cannot overflow here.
    ''' </summary>
    Private Sub CP_cmdApplySettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CP_cmdApplySettings.Click
        Dim EditedChannelID As Integer = InstanceReferences.MainWindowClass.DBFunctions.RetrieveData.ChannelListArray(InstanceReferences.MainWindowClass.CurrentChannelsListIndex + 1).ChannelID
        'Call the function to update the channel properties
        InstanceReferences.MainWindowClass.DBFunctions.ManageFeeds.UpdateChannelProperties(CP_txtChannelTitle.Text, CP_txtChannelURL.Text, Convert.ToInt32(CP_Numeric_UpdateFrequency.Value), Convert.ToInt32(CP_Numeric_MaxItems.Value), EditedChannelID, "ReaderApp.MainWindow.ChannelProperties.cmdApplySettings")
        'Verify whether an error occured while updating the channel properties
        If InstanceReferences.MainWindowClass.DBFunctions.ManageFeeds.UpdateChannelPropertiesError = True Then
            'There was an error. Show the user a message letting them know the action failed.
            MsgBox("WelnoTro was unable to update your channel properties!" & vbCr & vbCr & "Possible Causes:" & vbCr & "-The Channel URL already exists." & vbCr & "-The Channel URL contains invalid characters or is empty." & vbCr & "-The Channel Title contains invalid characters." & vbCr & "-Your database could not be found." _
            , MsgBoxStyle.Critical)
        Else
            'No error occurred. Refresh the channel list.
            InstanceReferences.ImportDataClass.PlaceChannelListIntoListview(InstanceReferences.MainWindowClass.DBFunctions.RetrieveData.CategoryListArray(InstanceReferences.MainWindowClass.ChannelCategoriesCombo.SelectedIndex + 1).CategoryID, InstanceReferences.MainWindowClass.ChannelList)
            'If there is a selected item, select the listview item
            If InstanceReferences.MainWindowClass.CurrentChannelsListIndex <> -1 Then
                ' The list view has just been rebuilt in title order, so the edited channel is
                ' selected again by its ChannelID, wherever its new title put it.
                For i As Integer = 0 To InstanceReferences.MainWindowClass.ChannelList.Items.Count - 1
                    If InstanceReferences.MainWindowClass.DBFunctions.RetrieveData.ChannelListArray(i + 1).ChannelID = EditedChannelID Then InstanceReferences.MainWindowClass.ChannelList.Items(i).Selected = True
                Next
            End If
            'Disable the apply button until changes are made
            CP_cmdApplySettings.Enabled = False
        End If
    End Sub

    Private Sub CP_cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CP_cmdClose.Click
        Me.Close()
    End Sub
#End Region

End Class
