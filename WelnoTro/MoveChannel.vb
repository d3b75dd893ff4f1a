''' <summary>
''' Moves the channel selected in the main window into another category, reading all its state from
''' shared MainWindowClass members. Loading copies the main window's categories and selection and
''' shows the channel title. OK, or Enter in the combo, validates the choice and calls
''' ManageFeeds.MoveChannel, then checks its MoveChannelError flag. On success the main window's
''' category selection is switched and the form closes; otherwise a message is shown and focus
''' returns to the combo.
''' </summary>
Public Class MoveChannel
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub MoveChannel_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = New System.Drawing.Icon(Me.GetType(), "AppIcon.ico")

        ' Items are copied in order, so an index in this combo is also an index in the main
        ' window's combo, which the OK check relies on.
        For index As Integer = 0 To MainWindowClass.ChannelCategoriesCombo.Items.Count - 1
            MC_cmbChooseNewFeedCategory.Items.Add(MainWindowClass.ChannelCategoriesCombo.Items.Item(index))
        Next
        MC_cmbChooseNewFeedCategory.SelectedIndex = MainWindowClass.ChannelCategoriesCombo.SelectedIndex
        ' Channel and category arrays sit one above list indexes, so list index 0 reads
        ' ChannelListArray(1).
        MC_lblMoveChannel.Text = "Move Channel: " & MainWindowClass.DBFunctions.RetrieveData.ChannelListArray(MainWindowClass.CurrentChannelsListIndex + 1).Title
    End Sub

    Private Sub MC_cmbChooseNewFeedCategory_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MC_cmbChooseNewFeedCategory.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter runs the same validation and move as the OK button.
            Call MC_cmdOk_Click(sender, e)
        End If
    End Sub

    Private Sub MC_cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MC_cmdOk.Click


        ' This rejects no selection (-1) as well as choosing the channel's current category.
        If MC_cmbChooseNewFeedCategory.SelectedIndex <> -1 And MC_cmbChooseNewFeedCategory.SelectedIndex <> MainWindowClass.ChannelCategoriesCombo.SelectedIndex Then
            ' For example, combo index 2 maps to CategoryListArray(3).
            MainWindowClass.DBFunctions.ManageFeeds.MoveChannel(MainWindowClass.DBFunctions.RetrieveData.ChannelListArray(MainWindowClass.CurrentChannelsListIndex + 1).ChannelID, MainWindowClass.DBFunctions.RetrieveData.CategoryListArray(MC_cmbChooseNewFeedCategory.SelectedIndex + 1).CategoryID)
            If MainWindowClass.DBFunctions.ManageFeeds.MoveChannelError Then
                MsgBox("WelnoTro was unable to move your channel!" & vbCr & vbCr & "Possible Causes:" & vbCr & "-The channel is currently in-use." & vbCr & "-Your database could not be found.", MsgBoxStyle.Critical)
                MC_cmbChooseNewFeedCategory.Focus()
            Else
                MainWindowClass.ChannelCategoriesCombo.SelectedIndex = MC_cmbChooseNewFeedCategory.SelectedIndex
                Me.Close()
            End If
        Else
            MsgBox("WelnoTro was unable to move your channel!" & vbCr & vbCr & "Possible Causes:" & vbCr & "-There is no category selected." & vbCr & "-The selected category is the same as the current category.", MsgBoxStyle.Critical)
            MC_cmbChooseNewFeedCategory.Focus()
        End If

    End Sub

    Private Sub MC_cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MC_cmdCancel.Click
        Me.Close()
    End Sub

End Class
