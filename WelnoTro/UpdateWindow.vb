''' <summary>
''' Runs a feed update on a background thread while the form shows an animated label, then reports
''' the result and closes itself. Load reads varUpdateCurrentChannel to choose between updating one
''' channel and updating all of them. Both paths call the main window's feed manager and check its
''' error flag afterwards. On success they create an empty up-2-date.twn file, and in every case
''' they end by closing the form.
''' </summary>
Public Class UpdateWindow

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Must be set before the form is shown, because Load reads it once to choose which update to
    ''' run.
    ''' </summary>
    Public varUpdateCurrentChannel As Boolean
    ''' <summary>
    ''' Counts the dots shown after the label text and cycles from 0 to 3 on each timer tick.
    ''' </summary>
    Public NumberOfDots As Integer = 0


    Private Sub UpdateWindow_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = New System.Drawing.Icon(Me.GetType, "AppIcon.ico")

        If varUpdateCurrentChannel = True Then
            Dim newThread As New Threading.Thread(AddressOf UpdateCurrentChannel)
            ' A background thread does not keep the process alive if the application exits during
            ' an update.
            newThread.IsBackground = True
            newThread.Start()
        Else
            Dim newThread As New Threading.Thread(AddressOf UpdateAllChannels)
            newThread.IsBackground = True
            newThread.Start()
        End If

    End Sub

    ''' <summary>
    ''' These two run on their own thread, so their message boxes and the closing are handed to the
    ''' window's thread with Invoke, as every control wants.
    ''' </summary>
    Public Sub UpdateCurrentChannel()
        ' Updates the channel found in the main window's channel array at one past the current
        ' list index.
        InstanceReferences.MainWindowClass.DBFunctions.ManageFeeds.UpdateChannel(InstanceReferences.MainWindowClass.DBFunctions.RetrieveData.ChannelListArray(InstanceReferences.MainWindowClass.CurrentChannelsListIndex + 1).ChannelID, True, "", "ReaderApp.UpdateWindow.UpdateCurrentChannel")
        If InstanceReferences.MainWindowClass.DBFunctions.ManageFeeds.UpdateChannelError = True Then
            Me.Invoke(New MethodInvoker(Sub() MsgBox("WelnoTro was unable to update the current channel.", MsgBoxStyle.Critical)))
        Else
            Me.Invoke(New MethodInvoker(Sub() MsgBox("The current channel has been updated successfully!", MsgBoxStyle.Information)))
            Dim objWriter As System.IO.StreamWriter
            ' The empty file's existence is the record; the WelnoTro folder must already
            ' exist or CreateText throws.
            objWriter = System.IO.File.CreateText(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\WelnoTro\up-2-date.twn")
            objWriter.Close()
        End If
        ' Invoke waits until the message box is dismissed, so the form closes only after the user
        ' has acknowledged the result.
        Me.Invoke(New MethodInvoker(AddressOf Close))
    End Sub
    Public Sub UpdateAllChannels()

        InstanceReferences.MainWindowClass.DBFunctions.ManageFeeds.CheckForChannelUpdates("ReaderApp.UpdateWindow.UpdateAllChannels")

        If InstanceReferences.MainWindowClass.DBFunctions.ManageFeeds.CheckForChannelUpdatesError = True Then
            Me.Invoke(New MethodInvoker(Sub() MsgBox("WelnoTro was unable to update one or more channels.", MsgBoxStyle.Critical)))
        Else
            Me.Invoke(New MethodInvoker(Sub() MsgBox("All channels have been updated succesfully!", MsgBoxStyle.Information)))
            Dim objWriter As System.IO.StreamWriter
            objWriter = System.IO.File.CreateText(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\WelnoTro\up-2-date.twn")
            objWriter.Close()
        End If

        Me.Invoke(New MethodInvoker(AddressOf Close))
    End Sub

    Private Sub Timer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer.Tick

        ' Tag holds the base text, so the ticks show one, two and then three dots, then the bare
        ' text, and repeat.
        If NumberOfDots = 0 Then
            UW_lblUpdating.Text = UW_lblUpdating.Tag & "."
            NumberOfDots = NumberOfDots + 1
        ElseIf NumberOfDots = 1 Then
            UW_lblUpdating.Text = UW_lblUpdating.Tag & ".."
            NumberOfDots = NumberOfDots + 1
        ElseIf NumberOfDots = 2 Then
            UW_lblUpdating.Text = UW_lblUpdating.Tag & "..."
            NumberOfDots = NumberOfDots + 1
        ElseIf NumberOfDots = 3 Then
            UW_lblUpdating.Text = UW_lblUpdating.Tag
            NumberOfDots = 0
        End If

    End Sub
End Class
