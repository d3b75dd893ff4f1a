Imports NETXP.Controls.Bars

Public Class UpdateGUI

    Public Sub New()
        InstanceReferences.UpdateGUIClass = Me
    End Sub

    ''' <summary>
    ''' Reloads the items list for the current view: the selected channel, the selected StickyNews
    ''' category or the search in SearchQuery, filtered on the filter combo's category.
    ''' </summary>
    Public Sub UpdateItemsListview()
        With MainWindowClass
            If .ViewMode = "Channels" And .CurrentChannelsListIndex <> -1 Then
                InstanceReferences.ImportDataClass.PlaceItemsListIntoListview(.DBFunctions.RetrieveData.ChannelListArray(.CurrentChannelsListIndex + 1).ChannelID, 0, .FilterToolbar_CategoriesCombo.Combo.Text, .ItemsList)
            ElseIf .ViewMode = "StickyNews" And .CurrentStickyNewsCategoryListIndex <> -1 Then
                InstanceReferences.ImportDataClass.PlaceItemsListIntoListview(0, .DBFunctions.RetrieveData.StickyNewsCategoryListArray(.CurrentStickyNewsCategoryListIndex + 1).CategoryID, .FilterToolbar_CategoriesCombo.Combo.Text, .ItemsList)
            ElseIf .ViewMode = "Search" And .SearchQuery <> "" Then
                InstanceReferences.ImportDataClass.PlaceItemsListIntoListview(0, 0, .FilterToolbar_CategoriesCombo.Combo.Text, .ItemsList, True, .SearchQuery)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Shows what goes with the view "Channels", "StickyNews" or "Search": its panel, its tab, its
    ''' two quick tasks and the menu and toolbar items that belong to it.
    ''' </summary>
    Public Sub UpdateViewModeGUI(ByVal ViewMode As String)
        With MainWindowClass
            .ChannelsPanel.Visible = (ViewMode = "Channels")
            .StickyNewsPanel.Visible = (ViewMode = "StickyNews")
            .SearchPanel.Visible = (ViewMode = "Search")

            .ChannelsTab.BorderStyle = If(ViewMode = "Channels", BorderStyle.FixedSingle, BorderStyle.None)
            .StickyNewsTab.BorderStyle = If(ViewMode = "StickyNews", BorderStyle.FixedSingle, BorderStyle.None)
            .SearchTab.BorderStyle = If(ViewMode = "Search", BorderStyle.FixedSingle, BorderStyle.None)

            .StandardToolbar_ViewMode_Channels.Checked = (ViewMode = "Channels")
            .StandardToolbar_ViewMode_StickyNews.Checked = (ViewMode = "StickyNews")
            .StandardToolbar_ViewMode_Search.Checked = (ViewMode = "Search")
            .ContentBlock.Text = ViewMode

            ' QuickLinkLabel1_LinkClicked and QuickLinkLabel2_LinkClicked act on these texts.
            If ViewMode = "Channels" Then
                .QuickLinkLabel1.Text = "» New Channel"
                .QuickLinkLabel2.Text = "» Channel Properties"
            ElseIf ViewMode = "StickyNews" Then
                .QuickLinkLabel1.Text = "» New Category"
                .QuickLinkLabel2.Text = "» Mark All Items Read"
            ElseIf ViewMode = "Search" Then
                .QuickLinkLabel1.Text = "» New Search"
                .QuickLinkLabel2.Text = "» Disable Filters"
            End If

            For Each Item As CommandBarItem In New CommandBarItem() {.Menu_File_Update_UpdateCurrentChannel, .StandardToolbar_UpdateButton_UpdateCurrentChannel, _
                    .Menu_Edit_CopyChannelLink, .Menu_Edit_MarkAsReadUnread_MarkCategoryAsRead, .Menu_Edit_MarkAsReadUnread_MarkCategoryAsUnread, _
                    .Menu_Edit_MarkAsReadUnread_MarkChannelAsRead, .Menu_Edit_MarkAsReadUnread_MarkChannelAsUnread, .Menu_Edit_Delete_DeleteCategory, _
                    .Menu_Edit_Delete_DeleteChannel, .Menu_Edit_Delete_DeleteAllNewsItems, .ItemsContextMenu_DeleteAllNewsItems, .Menu_Edit_RenameCategory, _
                    .Menu_Edit_MoveChannel, .Menu_View_ChannelProperties, .Menu_View_Next_NextCategory, .Menu_View_Next_NextChannel, _
                    .Menu_View_Previous_PreviousCategory, .Menu_View_Previous_PreviousChannel, .Menu_Browse_ChannelHome}
                Item.Visible = (ViewMode = "Channels")
            Next
            For Each Item As CommandBarItem In New CommandBarItem() {.Menu_Edit_MarkAsReadUnread_MarkStickyNewsCategoryAsRead, _
                    .Menu_Edit_MarkAsReadUnread_MarkStickyNewsCategoryAsUnread, .Menu_Edit_Delete_DeleteStickyNewsCategory, _
                    .Menu_Edit_Delete_DeleteFromStickyNews, .ItemsContextMenu_DeleteFromStickyNews, .Menu_Edit_RenameStickyNewsCategory, _
                    .Menu_View_Next_NextStickyNewsCategory, .Menu_View_Previous_PreviousStickyNewsCategory}
                Item.Visible = (ViewMode = "StickyNews")
            Next
        End With
    End Sub

    ''' <summary>
    ''' Shows a news item's new state in ItemsList (image 0 and bold when unread, image 1 and the
    ''' list's font when read) and in ItemsListArray. With UpdateCounter True, the unread count of
    ''' row ListIndex of ListView changes by one.
    ''' </summary>
    Public Sub MarkItemAsReadUnreadInListview(ByVal ItemIndex As Integer, ByVal ListIndex As Integer, ByVal MarkAsRead As Boolean, ByVal ListView As ListView, ByVal UpdateCounter As Boolean)
        With MainWindowClass
            If .ItemsList.Items(ItemIndex).ImageIndex = If(MarkAsRead, 1, 0) Then Exit Sub

            If MarkAsRead Then
                .ItemsList.Items(ItemIndex).ImageIndex = 1
                .ItemsList.Items(ItemIndex).Font = .ItemsList.Font
            Else
                .ItemsList.Items(ItemIndex).ImageIndex = 0
                .ItemsList.Items(ItemIndex).Font = New Font("Verdana", 10, FontStyle.Bold)
            End If
            .DBFunctions.RetrieveData.ItemsListArray(ItemIndex + 1).MarkAsRead = MarkAsRead

            If UpdateCounter And ListIndex <> -1 Then UpdateUnreadItemsCounter(MarkAsRead, ListView, ListIndex)
        End With
    End Sub

    ''' <summary>
    ''' Changes the unread count of row ListIndex of the channel or StickyNews category list by one.
    ''' </summary>
    Public Sub UpdateUnreadItemsCounter(ByVal Decrease As Boolean, ByVal ListView As ListView, ByVal ListIndex As Integer)
        With MainWindowClass.DBFunctions.RetrieveData
            If ListView Is MainWindowClass.ChannelList Then
                .ChannelListArray(ListIndex + 1).UnreadItems = Math.Max(0, .ChannelListArray(ListIndex + 1).UnreadItems + If(Decrease, -1, 1))
            Else
                .StickyNewsCategoryListArray(ListIndex + 1).UnreadItems = Math.Max(0, .StickyNewsCategoryListArray(ListIndex + 1).UnreadItems + If(Decrease, -1, 1))
            End If
        End With
        ShowUnreadItemsCounter(ListView, ListIndex)
    End Sub

    ''' <summary>
    ''' Reads the unread counts of every row of the channel or StickyNews category list again.
    ''' </summary>
    Public Sub UpdateUnreadItemsCounters(ByVal ListView As ListView)
        With MainWindowClass
            If ListView Is .ChannelList Then
                If .ChannelCategoriesCombo.SelectedIndex = -1 Then Exit Sub
                .DBFunctions.RetrieveData.RetrieveChannelList(.DBFunctions.RetrieveData.CategoryListArray(.ChannelCategoriesCombo.SelectedIndex + 1).CategoryID, "ReaderApp.UpdateGUI.UpdateUnreadItemsCounters")
            Else
                .DBFunctions.RetrieveData.RetrieveStickyNewsCategoryList("ReaderApp.UpdateGUI.UpdateUnreadItemsCounters")
            End If
        End With
        For i As Integer = 0 To ListView.Items.Count - 1
            ShowUnreadItemsCounter(ListView, i)
        Next
    End Sub

    ''' <summary>
    ''' Writes a row as ImportData does: "Title (N)", or just "Title" when N is 0.
    ''' </summary>
    Private Sub ShowUnreadItemsCounter(ByVal ListView As ListView, ByVal ListIndex As Integer)
        Dim Title As String
        Dim UnreadItems As Integer
        With MainWindowClass.DBFunctions.RetrieveData
            If ListView Is MainWindowClass.ChannelList Then
                If .ChannelListArray Is Nothing OrElse ListIndex + 1 > UBound(.ChannelListArray) Then Exit Sub
                Title = .ChannelListArray(ListIndex + 1).Title
                UnreadItems = .ChannelListArray(ListIndex + 1).UnreadItems
            Else
                If .StickyNewsCategoryListArray Is Nothing OrElse ListIndex + 1 > UBound(.StickyNewsCategoryListArray) Then Exit Sub
                Title = .StickyNewsCategoryListArray(ListIndex + 1).Name
                UnreadItems = .StickyNewsCategoryListArray(ListIndex + 1).UnreadItems
            End If
        End With
        If UnreadItems = 0 Then
            ListView.Items(ListIndex).SubItems(1).Text = Title
        Else
            ListView.Items(ListIndex).SubItems(1).Text = Title & " (" & UnreadItems & ")"
        End If
    End Sub

End Class
