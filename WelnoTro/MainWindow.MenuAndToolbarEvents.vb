' Turns clicks on the main window's menus, context menus and toolbars into work on the feed data.
' Most actions follow one path: check that something is selected, ask for confirmation if a
' numbered checkbox in the preferences window's confirmation list is ticked, write to the database
' through DBFunctions.ManageFeeds, then update the in-memory arrays and the list views. The
' handlers share several pieces of state. ViewMode is either "Channels" or "StickyNews".
' CurrentChannelsListIndex, CurrentStickyNewsCategoryListIndex and CurrentItemListIndex use -1 for
' nothing open. Every data array is read at list row + 1. View toggles keep the menu item and
' toolbar button in step, save the value under Software\WelnoTro\Settings, and rebuild the item
' list.
Imports System.ComponentModel

Imports NETXP.Library
Imports NETXP.Controls
Imports NETXP.Controls.Bars
Imports NETXP.Controls.TaskPane

Partial Public Class MainWindow
    Inherits System.Windows.Forms.Form

#Region "Menu Events"
    ''' <summary>
    ''' Handles both the Edit menu item and the items context menu. Whether to ask first is decided
    ''' by confirmation checkbox 2, which the mark-as-read handler also uses. Only rows with
    ''' ImageIndex 1 (read) are changed, and rows already at 0 are skipped, so a second run changes
    ''' nothing more. Each row's database item is found at ItemsListArray(row + 1): row 0 maps to
    ''' element 1, and row 4 maps to element 5.
    ''' </summary>
    Private Sub Menu_Edit_MarkAsReadUnread_MarkNewsItemAsUnread_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Edit_MarkAsReadUnread_MarkNewsItemAsUnread.Click, ItemsContextMenu_MarkNewsItemsAsUnread.Click
        ' Mark a news item as unread

        ' Check if a news item is selected
        If ItemsList.SelectedItems.Count > 0 Then
            ' Display confirmation
            If objPreferencesWindow.PW_lstGeneral_Confirmations.GetItemChecked(2) = True Then
                If MsgBox("Are you sure you would like to mark the selected news item(s) as unread?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.No Then
                    Exit Sub
                End If
            End If

            ' A forward walk is fine here because no row is removed, so SelectedItems keeps its
            ' size and order for the whole loop.
            For i As Integer = 0 To ItemsList.SelectedItems.Count - 1
                ' .flag is read - Mark as unread (Result: .flag is now unread)
                If ItemsList.Items(ItemsList.SelectedItems(i).Index).ImageIndex = 1 Then
                    ' The database is written before the list view. MarkItemsListRows passes False
                    ' to leave the counts alone, but True is passed here.
                    DBFunctions.ManageFeeds.MarkItemAsReadUnread(DBFunctions.RetrieveData.ItemsListArray(ItemsList.SelectedItems(i).Index + 1).ItemID, False, "ReaderApp.MainWindow.Menu_Edit_MarkAsReadUnread_MarkNewsItemAsUnread")
                    ' The current channel or StickyNews category is passed together with its
                    ' matching list, so the row update works against the view in use. With any
                    ' other ViewMode value, only the database is changed.
                    If ViewMode = "Channels" Then
                        InstanceReferences.UpdateGUIClass.MarkItemAsReadUnreadInListview(ItemsList.SelectedItems(i).Index, CurrentChannelsListIndex, False, ChannelList, True)
                    ElseIf ViewMode = "StickyNews" Then
                        InstanceReferences.UpdateGUIClass.MarkItemAsReadUnreadInListview(ItemsList.SelectedItems(i).Index, CurrentStickyNewsCategoryListIndex, False, StickyNewsCategoryList, True)
                    End If
                    ' .flag is unread - do nothing
                End If
            Next i
        End If
    End Sub
    ''' <summary>
    ''' Deletes the category chosen in ChannelCategoriesCombo, asking first if confirmation checkbox
    ''' 3 is ticked. After the database removal the combo is refilled from the data. The channel
    ''' list, items list and browser all showed content of the deleted category, so each is emptied
    ''' and its index reset.
    ''' </summary>
    Private Sub Menu_Edit_Delete_DeleteCategory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Edit_Delete_DeleteCategory.Click
        ' Delete a category

        ' Check if a channel category is selected
        If ChannelCategoriesCombo.SelectedIndex <> -1 Then
            ' Display confirmation
            If objPreferencesWindow.PW_lstGeneral_Confirmations.GetItemChecked(3) = True Then
                If MsgBox("Are you sure you would like to delete this category?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.No Then
                    Exit Sub
                End If
            End If

            ' Delete channel category
            DBFunctions.ManageFeeds.RemoveCategory(DBFunctions.RetrieveData.CategoryListArray(ChannelCategoriesCombo.SelectedIndex + 1).CategoryID, "ReaderApp.MainWindow.Menu_Edit_Delete_DeleteCategory")

            ' Update channel categories combo
            InstanceReferences.ImportDataClass.PlaceCategoryListIntoComboBox(ChannelCategoriesCombo)

            ' Clear channels list
            ChannelList.Items.Clear()
            ' -1 means no channel is open. DeleteChannel, MoveChannel, ChannelProperties and
            ' CopyChannelLink all check for it before reading ChannelListArray.
            CurrentChannelsListIndex = -1

            ' Clear news items list
            ItemsList.Items.Clear()

            ' Clear browser
            BrowserControl.Navigate("about:blank")
            ' This is reset after the browser is cleared, so ShowInExternalBrowser, which checks
            ' for -1, does nothing until another article is opened.
            CurrentItemListIndex = -1
            ' No article is shown any more, so there is no enclosure to offer.
            Browser_EnclosureButton.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Deletes the StickyNews category at CurrentStickyNewsCategoryListIndex, sharing confirmation
    ''' checkbox 3 with channel categories. After the database removal the category list view and
    ''' its menu are rebuilt from the data. Then the filter toolbar combo is cut back to one entry,
    ''' and the header, items list and browser are reset because they showed the deleted category.
    ''' </summary>
    Private Sub Menu_Edit_Delete_DeleteStickyNewsCategory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Edit_Delete_DeleteStickyNewsCategory.Click, StickyNewsCategoriesContextMenu_DeleteStickyNewsCategory.Click
        ' Delete a Sticky News category

        ' Check if a Sticky News category is selected
        If CurrentStickyNewsCategoryListIndex <> -1 Then
            ' Display confirmation
            If objPreferencesWindow.PW_lstGeneral_Confirmations.GetItemChecked(3) = True Then
                If MsgBox("Are you sure you would like to delete this category?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.No Then
                    Exit Sub
                End If
            End If

            ' Delete category
            DBFunctions.ManageFeeds.RemoveStickyNewsCategory(DBFunctions.RetrieveData.StickyNewsCategoryListArray(CurrentStickyNewsCategoryListIndex + 1).CategoryID)

            ' Update Sticky News category list
            InstanceReferences.ImportDataClass.PlaceStickyNewsCategoryListIntoListview(StickyNewsCategoryList)

            ' Update category list menu
            InstanceReferences.ImportDataClass.PlaceStickyNewsCategoryListIntoMenu()

            ' Clear StickyNews categories and news items list
            CurrentStickyNewsCategoryListIndex = -1

            ' Update FilterToolbar CategoriesCombo
            FilterToolbar_CategoriesCombo.Tag = "CatchClickEvent"
            ' Around this refill the Tag holds "CatchClickEvent", so
            ' FilterToolbar_CategoriesCombo_Click skips UpdateItemsListview while the entries are
            ' swapped. The Tag is cleared right after, so later clicks by the user rebuild the
            ' list again.
            FilterToolbar_CategoriesCombo.Combo.Items.Clear()
            FilterToolbar_CategoriesCombo.Items.Add("All Categories")
            ' Selecting entry 0 leaves "All Categories" shown as the only choice.
            FilterToolbar_CategoriesCombo.Combo.SelectedItem = FilterToolbar_CategoriesCombo.Items(0)
            FilterToolbar_CategoriesCombo.Tag = ""

            ' Update ItemsHeader
            ItemsHeaderLabel.Text = "News Articles"
            ' The rows belonged to the deleted category, so they go along with the header text set
            ' just above.
            ItemsList.Items.Clear()
            Browser_EnclosureButton.Enabled = False

            ' Clear browser
            BrowserControl.Navigate("about:blank")
            ' -1 stops ShowInExternalBrowser from reading an item slot of the cleared list.
            CurrentItemListIndex = -1
        End If
    End Sub
    ''' <summary>
    ''' Uses confirmation checkbox 4. After the database removal, the channel list is rebuilt by
    ''' running ChannelCategoriesCombo_SelectedIndexChanged with this handler's own sender and args.
    ''' The refresh therefore does whatever that handler does for the category that is still
    ''' selected.
    ''' </summary>
    Private Sub Menu_Edit_Delete_DeleteChannel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Edit_Delete_DeleteChannel.Click, ChannelsContextMenu_DeleteChannel.Click
        ' Delete a channel

        ' Check if a channel is selected
        If CurrentChannelsListIndex <> -1 Then
            ' Display confirmation
            If objPreferencesWindow.PW_lstGeneral_Confirmations.GetItemChecked(4) = True Then
                If MsgBox("Are you sure you would like to delete this channel?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.No Then
                    Exit Sub
                End If
            End If

            ' Delete channel
            DBFunctions.ManageFeeds.RemoveChannel(DBFunctions.RetrieveData.ChannelListArray(CurrentChannelsListIndex + 1).ChannelID, "ReaderApp.MainWindow.Menu_Edit_Delete_DeleteChannel")

            ' Update channel list
            ChannelCategoriesCombo_SelectedIndexChanged(sender, e)
        End If
    End Sub
    ''' <summary>
    ''' Deletes every selected news row, asking first if confirmation checkbox 5 is ticked. For each
    ''' row the steps run in this order: database item, unread counter if the row was unread
    ''' (ImageIndex 0), array entry, then the row itself. The array shift and RemoveAt both need the
    ''' row's Index, which is why the row is removed last.
    ''' </summary>
    Private Sub Menu_Edit_Delete_DeleteNewsItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Edit_Delete_DeleteNewsItem.Click, ItemsContextMenu_DeleteNewsItems.Click
        Dim i, j As Integer

        ' Check if a news item is selected
        If ItemsList.SelectedItems.Count > 0 Then
            ' Display confirmation
            If objPreferencesWindow.PW_lstGeneral_Confirmations.GetItemChecked(5) = True Then
                If MsgBox("Are you sure you would like to delete the selected news item(s)?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.No Then
                    Exit Sub
                End If
            End If

            ' BeginUpdate holds back redrawing until EndUpdate, instead of redrawing after each
            ' single removal.
            ItemsList.BeginUpdate()
            ' The selection is walked from its last entry down to entry 0. Each RemoveAt therefore
            ' only drops an entry that has already been handled, and SelectedItems(i) still names
            ' a row that is present.
            For i = ItemsList.SelectedItems.Count - 1 To 0 Step -1
                ' Delete news item
                DBFunctions.ManageFeeds.RemoveItem(DBFunctions.RetrieveData.ItemsListArray(ItemsList.SelectedItems(i).Index + 1).ItemID, "ReaderApp.MainWindow.Menu_Edit_Delete_DeleteNewsItem")

                ' Update unread items counter
                If ItemsList.SelectedItems(i).ImageIndex = 0 Then
                    ' Only rows still showing ImageIndex 0 reach this point, so deleting read rows
                    ' leaves the counter alone. ViewMode picks whether the channel list or the
                    ' StickyNews list is counted against.
                    If ViewMode = "Channels" Then
                        InstanceReferences.UpdateGUIClass.UpdateUnreadItemsCounter((True), InstanceReferences.MainWindowClass.ChannelList, InstanceReferences.MainWindowClass.CurrentChannelsListIndex)
                    ElseIf ViewMode = "StickyNews" Then
                        InstanceReferences.UpdateGUIClass.UpdateUnreadItemsCounter((True), InstanceReferences.MainWindowClass.StickyNewsCategoryList, InstanceReferences.MainWindowClass.CurrentStickyNewsCategoryListIndex)
                    End If
                End If

                ' Update data structure
                For j = ItemsList.SelectedItems(i).Index + 1 To UBound(DBFunctions.RetrieveData.ItemsListArray) - 1
                    ' Example with UBound 5 when row 1 (element 2) is deleted: j runs from 2 to 4
                    ' and copies elements 3, 4 and 5 down one place. Element 5 is then a
                    ' duplicate, which the ReDim below drops.
                    DBFunctions.RetrieveData.ItemsListArray(j) = DBFunctions.RetrieveData.ItemsListArray(j + 1)
                Next j
                ' Shrinking the upper bound by one keeps the row + 1 mapping right for the rows
                ' that remain, because RemoveAt then shifts those rows up by the same one place.
                ReDim Preserve DBFunctions.RetrieveData.ItemsListArray(UBound(DBFunctions.RetrieveData.ItemsListArray) - 1)

                ' Remove item from listview
                ItemsList.Items.RemoveAt(ItemsList.SelectedItems(i).Index)
            Next i
            ' The list redraws once here, after all the selected rows are gone.
            ItemsList.EndUpdate()
            ' The rows have moved, so no row stands for the open article any more.
            CurrentItemListIndex = -1
            ' With no article open, the enclosure button has nothing to act on.
            Browser_EnclosureButton.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Removes every item of the current channel through RemoveAllItems. That call is keyed by
    ''' channel, not by rows, so items hidden by filters go too, as the prompt warns. It shares
    ''' confirmation checkbox 5 with single deletes. Afterwards the channel row's second column is
    ''' set back to the channel's Title from ChannelListArray. Erase then sets ItemsListArray to
    ''' Nothing, and the rows, open-article index and enclosure button are cleared.
    ''' </summary>
    Private Sub Menu_Edit_Delete_DeleteAllNewsItems_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Edit_Delete_DeleteAllNewsItems.Click, ChannelsContextMenu_DeleteAllNewsItems.Click, ItemsContextMenu_DeleteAllNewsItems.Click
        ' Delete all news items

        ' Check if there are items
        If ItemsList.Items.Count <> 0 Then
            ' Display confirmation
            If objPreferencesWindow.PW_lstGeneral_Confirmations.GetItemChecked(5) = True Then
                ' vbCr puts the note about hidden items on its own line in the message box.
                If MsgBox("Are you sure you would like to delete all items?" & vbCr & "Note: hidden items (due to filters) will also be deleted.", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.No Then
                    Exit Sub
                End If
            End If

            ' Remove all items
            DBFunctions.ManageFeeds.RemoveAllItems(DBFunctions.RetrieveData.ChannelListArray(CurrentChannelsListIndex + 1).ChannelID, "ReaderApp.MainWindow.Menu_Edit_Delete_DeleteAllNewsItems")

            ' Update .SubItems(1)
            InstanceReferences.MainWindowClass.ChannelList.Items(CurrentChannelsListIndex).SubItems(1).Text = DBFunctions.RetrieveData.ChannelListArray(CurrentChannelsListIndex + 1).Title

            ' Update data structure
            Erase DBFunctions.RetrieveData.ItemsListArray

            ' Remove all items from listview
            ItemsList.Items.Clear()
            ' Row and array are both empty now, so no index can point at the open article.
            CurrentItemListIndex = -1
            Browser_EnclosureButton.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Takes the selected items out of the current StickyNews category with RemoveFromStickyNews,
    ''' asking first if confirmation checkbox 6 is ticked. It follows the news item delete step for
    ''' step: reverse walk over the selection, counter update for unread rows, array shift and
    ''' shrink, then row removal. The counter here is always the one in StickyNewsCategoryList,
    ''' since the items belong to that category.
    ''' </summary>
    Private Sub Menu_Edit_Delete_DeleteFromStickyNews_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Edit_Delete_DeleteFromStickyNews.Click, ItemsContextMenu_DeleteFromStickyNews.Click
        Dim i, j As Integer

        ' Check if a news item is selected
        If ItemsList.SelectedIndices.Count > 0 Then
            ' Display confirmation
            If objPreferencesWindow.PW_lstGeneral_Confirmations.GetItemChecked(6) = True Then
                If MsgBox("Are you sure you would like to delete this item from your StickyNews Category?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.No Then
                    Exit Sub
                End If
            End If

            ' The walk goes from last to first for the same reason as in the news item delete:
            ' each RemoveAt leaves the lower selected entries where they were.
            For i = ItemsList.SelectedItems.Count - 1 To 0 Step -1
                ' Delete news item
                DBFunctions.ManageFeeds.RemoveFromStickyNews(DBFunctions.RetrieveData.StickyNewsCategoryListArray(CurrentStickyNewsCategoryListIndex + 1).CategoryID, DBFunctions.RetrieveData.ItemsListArray(ItemsList.SelectedItems(i).Index + 1).ItemID)

                ' Update unread items counter
                If ItemsList.SelectedItems(i).ImageIndex = 0 Then
                    InstanceReferences.UpdateGUIClass.UpdateUnreadItemsCounter((True), InstanceReferences.MainWindowClass.StickyNewsCategoryList, InstanceReferences.MainWindowClass.CurrentStickyNewsCategoryListIndex)
                End If

                ' Update data structure
                For j = ItemsList.SelectedItems(i).Index + 1 To UBound(DBFunctions.RetrieveData.ItemsListArray) - 1
                    ' This is the same shift as in the news item delete: element row + 1 is
                    ' overwritten by its successor and the tail moves down one place.
                    DBFunctions.RetrieveData.ItemsListArray(j) = DBFunctions.RetrieveData.ItemsListArray(j + 1)
                Next j
                ' Dropping the last element keeps one array element per remaining row after
                ' element 0.
                ReDim Preserve DBFunctions.RetrieveData.ItemsListArray(UBound(DBFunctions.RetrieveData.ItemsListArray) - 1)

                ' Remove item from listview
                ItemsList.Items.RemoveAt(ItemsList.SelectedItems(i).Index)
            Next i
            ' Reset to -1 so ShowInExternalBrowser cannot read an array slot that may now hold a
            ' different item.
            CurrentItemListIndex = -1
            Browser_EnclosureButton.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' The dialog opens only while a channel category is selected. ShowDialog does not dispose the
    ''' form when it closes, so it is disposed here.
    ''' </summary>
    Private Sub Menu_Edit_RenameCategory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Edit_RenameCategory.Click
        ' Rename a category
        If ChannelCategoriesCombo.SelectedIndex <> -1 Then
            Dim RenameCategoryWindow As New RenameCategory
            RenameCategoryWindow.ShowDialog()
            RenameCategoryWindow.Dispose()
        End If
    End Sub
    ''' <summary>
    ''' This uses the same RenameCategory dialog as the channel category rename. Nothing is passed
    ''' to the dialog; the two rename handlers differ only in their guard.
    ''' </summary>
    Private Sub Menu_Edit_RenameStickyNewsCategory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Edit_RenameStickyNewsCategory.Click, StickyNewsCategoriesContextMenu_RenameStickyNewsCategory.Click
        ' Rename a StickyNews category
        If CurrentStickyNewsCategoryListIndex <> -1 Then
            Dim RenameCategoryWindow As New RenameCategory
            RenameCategoryWindow.ShowDialog()
            RenameCategoryWindow.Dispose()
        End If
    End Sub
    ''' <summary>
    ''' Runs only while a channel is open. The dialog is modal, so this handler waits until it
    ''' closes.
    ''' </summary>
    Private Sub Menu_Edit_MoveChannel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Edit_MoveChannel.Click, ChannelsContextMenu_MoveChannel.Click
        ' Move a channel

        ' Check if a channel is selected
        If CurrentChannelsListIndex <> -1 Then
            ' Load MoveChannel dialog
            Dim MoveChannelWindow As New MoveChannel
            ' Show MoveChannel dialog
            MoveChannelWindow.ShowDialog()
            ' A form shown with ShowDialog stays undisposed after closing, so it is disposed here.
            MoveChannelWindow.Dispose()
        End If
    End Sub
    ''' <summary>
    ''' objPreferencesWindow is shown modally and kept rather than disposed, because the
    ''' confirmation checks throughout this file read its PW_lstGeneral_Confirmations list.
    ''' </summary>
    Private Sub Menu_Edit_Preferences_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Edit_Preferences.Click
        ' Show preferences window
        objPreferencesWindow.ShowDialog(Me)
    End Sub
    ''' <summary>
    ''' SelectedIndex - 1 &gt; -1 holds only when SelectedIndex is 1 or more. At 0, or with nothing
    ''' selected (-1), nothing happens. Setting SelectedIndex raises the combo's
    ''' SelectedIndexChanged event.
    ''' </summary>
    Private Sub Menu_View_Previous_PreviousCategory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_View_Previous_PreviousCategory.Click
        ' Check if current item is not the first one
        If ChannelCategoriesCombo.SelectedIndex - 1 > -1 Then
            ' Select previous category 
            ChannelCategoriesCombo.SelectedIndex = ChannelCategoriesCombo.SelectedIndex - 1
        End If
    End Sub
    ''' <summary>
    ''' Only Selected is set here. Unlike the news item moves, nothing calls a handler directly, so
    ''' what follows comes from the list's own selection events.
    ''' </summary>
    Private Sub Menu_View_Previous_PreviousStickyNewsCategory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_View_Previous_PreviousStickyNewsCategory.Click
        ' Check if current item is not the first one
        If CurrentStickyNewsCategoryListIndex - 1 > -1 Then
            ' Select previous category 
            StickyNewsCategoryList.Items(CurrentStickyNewsCategoryListIndex - 1).Selected = True
        End If
    End Sub
    ''' <summary>
    ''' Example: with CurrentChannelsListIndex at 3, row 2 is selected. At 0 the test is -1 &gt; -1,
    ''' which fails.
    ''' </summary>
    Private Sub Menu_View_Previous_PreviousChannel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_View_Previous_PreviousChannel.Click
        ' Check if current item is not the first one
        If CurrentChannelsListIndex - 1 > -1 Then
            ' Select previous channel
            ChannelList.Items(CurrentChannelsListIndex - 1).Selected = True
        End If
    End Sub
    ''' <summary>
    ''' The first entry of SelectedItems is taken as the current row. The selection is cleared first
    ''' so that only the new row ends up selected. ItemsList_Click is then called directly to show
    ''' the article, rather than leaning on selection events.
    ''' </summary>
    Private Sub Menu_View_Previous_PreviousNewsItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_View_Previous_PreviousNewsItem.Click
        Dim CurrentItemIndex As Integer

        ' Check if a news item is selected
        If ItemsList.SelectedIndices.Count > 0 Then
            ' Get current news item index
            CurrentItemIndex = ItemsList.SelectedItems(0).Index
            ' Check if current item is not the first one
            If CurrentItemIndex - 1 > -1 Then
                ' Select previous item
                ItemsList.SelectedItems.Clear()
                ItemsList.Items(CurrentItemIndex - 1).Selected = True
                ' Display new news item in browser
                ItemsList_Click(sender, e)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Example: with 4 categories and index 3 selected, 3 &gt; 3 fails and nothing moves. With
    ''' nothing selected (-1), index 0 is chosen.
    ''' </summary>
    Private Sub Menu_View_Next_NextCategory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_View_Next_NextCategory.Click
        ' Check if current item is not the last one
        If ChannelCategoriesCombo.Items.Count - 1 > ChannelCategoriesCombo.SelectedIndex Then
            ' Select next category
            ChannelCategoriesCombo.SelectedIndex = ChannelCategoriesCombo.SelectedIndex + 1
        End If
    End Sub
    ''' <summary>
    ''' With no category open (-1), this picks row 0, provided the list has any rows.
    ''' </summary>
    Private Sub Menu_View_Next_NextStickyNewsCategory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_View_Next_NextStickyNewsCategory.Click
        ' Check if current item is not the last one
        If StickyNewsCategoryList.Items.Count - 1 > CurrentStickyNewsCategoryListIndex Then
            ' Select next category list
            StickyNewsCategoryList.Items(CurrentStickyNewsCategoryListIndex + 1).Selected = True
        End If
    End Sub
    ''' <summary>
    ''' Count &gt; index + 1 is the same test as Count - 1 &gt; index. With 5 channels, index 4
    ''' stays put and -1 moves to row 0.
    ''' </summary>
    Private Sub Menu_View_Next_NextChannel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_View_Next_NextChannel.Click
        ' Check if current item is not the last one
        If ChannelList.Items.Count > CurrentChannelsListIndex + 1 Then
            ' Select next channel
            ChannelList.Items(CurrentChannelsListIndex + 1).Selected = True
        End If
    End Sub
    ''' <summary>
    ''' Works like the previous-item move, but EnsureVisible scrolls the new row into view before
    ''' the article is shown.
    ''' </summary>
    Private Sub Menu_View_Next_NextNewsItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_View_Next_NextNewsItem.Click
        Dim CurrentItemIndex As Integer

        ' Check if a news item is selected
        If ItemsList.SelectedIndices.Count > 0 Then
            ' Get current news item index
            CurrentItemIndex = ItemsList.SelectedItems(0).Index
            ' Check if current item is not the last one
            If ItemsList.Items.Count > CurrentItemIndex + 1 Then
                ' Select next item
                ItemsList.SelectedItems.Clear()
                ItemsList.Items(CurrentItemIndex + 1).Selected = True
                ItemsList.Items(CurrentItemIndex + 1).EnsureVisible()
                ' Display new news item in browser
                ItemsList_Click(sender, e)
            End If
        End If
    End Sub
    ''' <summary>
    ''' The search starts at the selected row itself, not the one after it, so a selected row that
    ''' still shows as unread (ImageIndex 0) is picked again. With no selection the scan starts at
    ''' row 0. Example: with rows read, read, unread, unread and row 1 selected, row 2 is picked. If
    ''' there is no unread row at or after the start, the selection is left as it is.
    ''' </summary>
    Private Sub Menu_View_Next_NextUnreadNewsItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_View_Next_NextUnreadNewsItem.Click
        Dim CurrentItemIndex As Integer = 0

        ' Check if a news item is selected
        If ItemsList.SelectedIndices.Count > 0 Then
            ' Get current news item index
            CurrentItemIndex = ItemsList.SelectedItems(0).Index
        End If

        ' Search from the current item to the last one
        For i As Integer = CurrentItemIndex To ItemsList.Items.Count - 1
            ' Find unread items
            If ItemsList.Items(i).ImageIndex = 0 Then
                ' Select next unread item
                ItemsList.SelectedItems.Clear()
                ItemsList.Items(i).Selected = True
                ItemsList.Items(i).EnsureVisible()
                ' Display new news item in browser
                ItemsList_Click(sender, e)
                ' Stopping at the first match leaves exactly one row selected and shown.
                Exit For
            End If
        Next i
    End Sub
    ''' <summary>
    ''' The check and the pane's visibility are flipped together so they cannot disagree. The save
    ''' runs after the flip, so ShowLeftPanel is stored as the state now shown.
    ''' </summary>
    Sub Menu_View_ShowLeftPanel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_View_ShowLeftPanel.Click
        If Menu_View_ShowLeftPanel.Checked = True Then
            Menu_View_ShowLeftPanel.Checked = False
            LeftPane.Visible = False
        Else
            Menu_View_ShowLeftPanel.Checked = True
            LeftPane.Visible = True
        End If
        SaveLoadSettingsFunctions.SaveSettings.SaveSetting("ShowLeftPanel", Menu_View_ShowLeftPanel.Checked, 0, "", "Software\WelnoTro\Settings", False, False)
    End Sub
    ''' <summary>
    ''' Same toggle-then-save pattern as the left panel, stored as ShowStandardToolbar.
    ''' </summary>
    Sub Menu_View_Toolbars_ShowStandardToolbar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_View_Toolbars_ShowStandardToolbar.Click
        If Menu_View_Toolbars_ShowStandardToolbar.Checked = True Then
            Menu_View_Toolbars_ShowStandardToolbar.Checked = False
            StandardToolbar.Visible = False
        Else
            Menu_View_Toolbars_ShowStandardToolbar.Checked = True
            StandardToolbar.Visible = True
        End If
        SaveLoadSettingsFunctions.SaveSettings.SaveSetting("ShowStandardToolbar", Menu_View_Toolbars_ShowStandardToolbar.Checked, 0, "", "Software\WelnoTro\Settings", False, False)
    End Sub
    ''' <summary>
    ''' Same toggle-then-save pattern, stored as ShowFilterToolbar.
    ''' </summary>
    Sub Menu_View_Toolbars_ShowFilterToolbar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_View_Toolbars_ShowFilterToolbar.Click
        If Menu_View_Toolbars_ShowFilterToolbar.Checked = True Then
            Menu_View_Toolbars_ShowFilterToolbar.Checked = False
            FilterToolbar.Visible = False
        Else
            Menu_View_Toolbars_ShowFilterToolbar.Checked = True
            FilterToolbar.Visible = True
        End If
        SaveLoadSettingsFunctions.SaveSettings.SaveSetting("ShowFilterToolbar", Menu_View_Toolbars_ShowFilterToolbar.Checked, 0, "", "Software\WelnoTro\Settings", False, False)
    End Sub
    ''' <summary>
    ''' Title and date sorting exclude each other. Both the menu items and the toolbar buttons are
    ''' set, and both settings are written, so the stored pair never shows both or neither. Clicking
    ''' a sort that is already chosen still saves and rebuilds the list.
    ''' </summary>
    Private Sub Menu_View_Sort_Title_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FilterToolbar_SortButton_SortTitle.Click, Menu_View_Sort_Title.Click
        Menu_View_Sort_Title.Checked = True
        Menu_View_Sort_Date.Checked = False
        FilterToolbar_SortButton_SortTitle.Checked = True
        FilterToolbar_SortButton_SortDate.Checked = False

        SaveLoadSettingsFunctions.SaveSettings.SaveSetting("SortTitle", Menu_View_Sort_Title.Checked, 0, "", "Software\WelnoTro\Settings", False, False)
        SaveLoadSettingsFunctions.SaveSettings.SaveSetting("SortDate", Menu_View_Sort_Date.Checked, 0, "", "Software\WelnoTro\Settings", False, False)
        ' The list is rebuilt at once, so the new order shows without reselecting a channel.
        UpdateGUI.UpdateItemsListview()
    End Sub
    ''' <summary>
    ''' Mirror of the title handler with the two flags swapped.
    ''' </summary>
    Private Sub Menu_View_Sort_Date_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FilterToolbar_SortButton_SortDate.Click, Menu_View_Sort_Date.Click
        Menu_View_Sort_Title.Checked = False
        Menu_View_Sort_Date.Checked = True
        FilterToolbar_SortButton_SortTitle.Checked = False
        FilterToolbar_SortButton_SortDate.Checked = True

        SaveLoadSettingsFunctions.SaveSettings.SaveSetting("SortTitle", Menu_View_Sort_Title.Checked, 0, "", "Software\WelnoTro\Settings", False, False)
        SaveLoadSettingsFunctions.SaveSettings.SaveSetting("SortDate", Menu_View_Sort_Date.Checked, 0, "", "Software\WelnoTro\Settings", False, False)
        UpdateGUI.UpdateItemsListview()
    End Sub
    ''' <summary>
    ''' Descending is a toggle that works separately from the title/date choice. The menu item and
    ''' toolbar button are each negated rather than one being copied from the other, so they match
    ''' only as long as they started out equal. The menu item's value is the one saved.
    ''' </summary>
    Private Sub Menu_View_Sort_Descending_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FilterToolbar_SortButton_SortDescending.Click, Menu_View_Sort_Descending.Click
        Menu_View_Sort_Descending.Checked = Not Menu_View_Sort_Descending.Checked
        FilterToolbar_SortButton_SortDescending.Checked = Not FilterToolbar_SortButton_SortDescending.Checked
        SaveLoadSettingsFunctions.SaveSettings.SaveSetting("SortDescending", Menu_View_Sort_Descending.Checked, 0, "", "Software\WelnoTro\Settings", False, False)
        UpdateGUI.UpdateItemsListview()
    End Sub
    ''' <summary>
    ''' Same toggle pattern. The menu item's Checked is what gets stored as HideReadNewsItems.
    ''' </summary>
    Private Sub Menu_View_Filters_HideReadNewsItems_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FilterToolbar_FiltersButton_HideReadNewsItems.Click, Menu_View_Filters_HideReadNewsItems.Click
        Menu_View_Filters_HideReadNewsItems.Checked = Not Menu_View_Filters_HideReadNewsItems.Checked
        FilterToolbar_FiltersButton_HideReadNewsItems.Checked = Not FilterToolbar_FiltersButton_HideReadNewsItems.Checked
        SaveLoadSettingsFunctions.SaveSettings.SaveSetting("HideReadNewsItems", Menu_View_Filters_HideReadNewsItems.Checked, 0, "", "Software\WelnoTro\Settings", False, False)
        UpdateGUI.UpdateItemsListview()
    End Sub
    ''' <summary>
    ''' Clicking this filter, on or off, always clears the one-week filter, so at most one age
    ''' filter is ever ticked. Example: week on and day off, then a click leaves day on and week
    ''' off. Both values are written as strings so the stored pair matches the checks.
    ''' </summary>
    Private Sub Menu_View_Filters_HideNewsItemsOlderThan1Day_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FilterToolbar_FiltersButton_HideNewsItemsOlderThan1Day.Click, Menu_View_Filters_HideNewsItemsOlderThan1Day.Click
        Menu_View_Filters_HideNewsItemsOlderThan1Day.Checked = Not Menu_View_Filters_HideNewsItemsOlderThan1Day.Checked
        FilterToolbar_FiltersButton_HideNewsItemsOlderThan1Day.Checked = Not FilterToolbar_FiltersButton_HideNewsItemsOlderThan1Day.Checked
        Menu_View_Filters_HideNewsItemsOlderThan1Week.Checked = False
        FilterToolbar_FiltersButton_HideNewsItemsOlderThan1Week.Checked = False
        SaveLoadSettingsFunctions.SaveSettings.SaveSetting("HideNewsItemsOlderThan1Day", CType(Menu_View_Filters_HideNewsItemsOlderThan1Day.Checked, String), 0, "", "Software\WelnoTro\Settings", False, False)
        SaveLoadSettingsFunctions.SaveSettings.SaveSetting("HideNewsItemsOlderThan1Week", CType(Menu_View_Filters_HideNewsItemsOlderThan1Week.Checked, String), 0, "", "Software\WelnoTro\Settings", False, False)
        UpdateGUI.UpdateItemsListview()
    End Sub
    ''' <summary>
    ''' Same as the one-day handler with the roles swapped. The one-day check is cleared before the
    ''' week check is flipped.
    ''' </summary>
    Private Sub Menu_View_Filters_HideNewsItemsOlderThan1Week_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FilterToolbar_FiltersButton_HideNewsItemsOlderThan1Week.Click, Menu_View_Filters_HideNewsItemsOlderThan1Week.Click
        Menu_View_Filters_HideNewsItemsOlderThan1Day.Checked = False
        FilterToolbar_FiltersButton_HideNewsItemsOlderThan1Day.Checked = False
        Menu_View_Filters_HideNewsItemsOlderThan1Week.Checked = Not Menu_View_Filters_HideNewsItemsOlderThan1Week.Checked
        FilterToolbar_FiltersButton_HideNewsItemsOlderThan1Week.Checked = Not FilterToolbar_FiltersButton_HideNewsItemsOlderThan1Week.Checked
        SaveLoadSettingsFunctions.SaveSettings.SaveSetting("HideNewsItemsOlderThan1Day", CType(Menu_View_Filters_HideNewsItemsOlderThan1Day.Checked, String), 0, "", "Software\WelnoTro\Settings", False, False)
        SaveLoadSettingsFunctions.SaveSettings.SaveSetting("HideNewsItemsOlderThan1Week", CType(Menu_View_Filters_HideNewsItemsOlderThan1Week.Checked, String), 0, "", "Software\WelnoTro\Settings", False, False)
        UpdateGUI.UpdateItemsListview()
    End Sub
    ''' <summary>
    ''' Same toggle pattern, stored as HideStickyNewsItems.
    ''' </summary>
    Private Sub Menu_View_Filters_HideStickyNewsItems_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FilterToolbar_FiltersButton_HideStickyNewsItems.Click, Menu_View_Filters_HideStickyNewsItems.Click
        Menu_View_Filters_HideStickyNewsItems.Checked = Not Menu_View_Filters_HideStickyNewsItems.Checked
        FilterToolbar_FiltersButton_HideStickyNewsItems.Checked = Not FilterToolbar_FiltersButton_HideStickyNewsItems.Checked
        SaveLoadSettingsFunctions.SaveSettings.SaveSetting("HideStickyNewsItems", Menu_View_Filters_HideStickyNewsItems.Checked, 0, "", "Software\WelnoTro\Settings", False, False)
        UpdateGUI.UpdateItemsListview()
    End Sub
    ''' <summary>
    ''' The controls use the word Attachments, but the setting is saved under the key
    ''' HideNewsItemsWithoutEnclosures.
    ''' </summary>
    Private Sub Menu_View_Filters_HideNewsItemsWithoutEnclosures_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FilterToolbar_FiltersButton_HideNewsItemsWithoutAttachments.Click, Menu_View_Filters_HideNewsItemsWithoutAttachments.Click
        Menu_View_Filters_HideNewsItemsWithoutAttachments.Checked = Not Menu_View_Filters_HideNewsItemsWithoutAttachments.Checked
        FilterToolbar_FiltersButton_HideNewsItemsWithoutAttachments.Checked = Not FilterToolbar_FiltersButton_HideNewsItemsWithoutAttachments.Checked
        SaveLoadSettingsFunctions.SaveSettings.SaveSetting("HideNewsItemsWithoutEnclosures", Menu_View_Filters_HideNewsItemsWithoutAttachments.Checked, 0, "", "Software\WelnoTro\Settings", False, False)
        UpdateGUI.UpdateItemsListview()
    End Sub
    ''' <summary>
    ''' The properties dialog opens only for an open channel and is disposed once it closes.
    ''' </summary>
    Private Sub Menu_View_ChannelProperties_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_View_ChannelProperties.Click, ChannelsContextMenu_ChannelProperties.Click
        ' Show channel properties
        If CurrentChannelsListIndex <> -1 Then
            Dim ChannelPropertiesWindow As New ChannelProperties
            ChannelPropertiesWindow.ShowDialog(Me)
            ChannelPropertiesWindow.Dispose()
        End If
    End Sub
    ''' <summary>
    ''' This toggle exists only on the toolbar. Its state is saved as DisableFilters and the list is
    ''' rebuilt. The separate filter checks are not touched, so they are still set when this is
    ''' turned off again.
    ''' </summary>
    Private Sub FilterToolbar_DisableFiltersButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FilterToolbar_DisableFiltersButton.Click
        FilterToolbar_DisableFiltersButton.Checked = Not FilterToolbar_DisableFiltersButton.Checked
        SaveLoadSettingsFunctions.SaveSettings.SaveSetting("DisableFilters", FilterToolbar_DisableFiltersButton.Checked, 0, "", "Software\WelnoTro\Settings", False, False)
        UpdateGUI.UpdateItemsListview()
    End Sub
    ''' <summary>
    ''' All browse actions hand the embedded browser control to BrowserFunctionsClass.
    ''' </summary>
    Private Sub Menu_Browse_Back_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Browse_Back.Click
        ' Go back 
        InstanceReferences.BrowserFunctionsClass.Back(BrowserControl)
    End Sub
    Private Sub Menu_Browse_Forward_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Browse_Forward.Click
        ' Go forward
        InstanceReferences.BrowserFunctionsClass.Forward(BrowserControl)
    End Sub
    Private Sub Menu_Browse_Stop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Browse_Stop.Click
        ' Stop loading
        InstanceReferences.BrowserFunctionsClass.StopLoading(BrowserControl)
    End Sub
    Private Sub Menu_Browse_Refresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Browse_Refresh.Click
        ' Refresh
        InstanceReferences.BrowserFunctionsClass.Refresh(BrowserControl)
    End Sub
    ''' <summary>
    ''' Guarded by CurrentChannelsListIndex in the same way as the other channel actions.
    ''' </summary>
    Private Sub Menu_Browse_ChannelHome_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Browse_ChannelHome.Click
        ' Channel Home
        If CurrentChannelsListIndex <> -1 Then
            InstanceReferences.BrowserFunctionsClass.ChannelHome(BrowserControl)
        End If
    End Sub
    ''' <summary>
    ''' Reads the open article's Link at CurrentItemListIndex + 1. It is started only if it parses
    ''' as an absolute URI with an http or https scheme. Anything else, such as a relative path or a
    ''' mailto or file URI, is dropped without a message. The parsed AbsoluteUri is what gets
    ''' started, not the raw string.
    ''' </summary>
    Private Sub Menu_Browse_ShowInExternalBrowser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Browse_ShowInExternalBrowser.Click
        ' Show in external browser
        If CurrentItemListIndex <> -1 Then
            Dim ItemUri As Uri = Nothing
            If Uri.TryCreate(DBFunctions.RetrieveData.ItemsListArray(CurrentItemListIndex + 1).Link, UriKind.Absolute, ItemUri) AndAlso (ItemUri.Scheme = Uri.UriSchemeHttp OrElse ItemUri.Scheme = Uri.UriSchemeHttps) Then
                System.Diagnostics.Process.Start(ItemUri.AbsoluteUri)
            End If
        End If
    End Sub
    Private Sub Menu_Help_OnlineHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Help_OnlineHelp.Click
        ' With On Error Resume Next, a failure to start the help page passes without any message.
        On Error Resume Next
        System.Diagnostics.Process.Start("http://www.newsreader-vendor.example/WebNews/Support/")
    End Sub
    ''' <summary>
    ''' The register window is modal and is disposed after it closes.
    ''' </summary>
    Private Sub Menu_Help_Register_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Help_Register.Click
        ' Show register window
        Dim RegisterDialog As New RegisterWindow
        RegisterDialog.ShowDialog(Me)
        RegisterDialog.Dispose()
    End Sub
    Private Sub Menu_File_New_NewCategory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_File_New_NewCategory.Click, StandardToolbar_NewButton_NewCategory.Click
        ' AddNewCategory adds to the view that ViewMode names, so the Channels view is shown first.
        If ViewMode <> "Channels" Then ChannelsTab_Click(sender, e)
        ' The new-category dialog opens only after the view switch above, so it runs with ViewMode
        ' set to "Channels".
        Dim AddNewCategoryWindow As New AddNewCategory
        AddNewCategoryWindow.ShowDialog(Me)
        AddNewCategoryWindow.Dispose()
    End Sub
    ''' <summary>
    ''' Runs only while a channel is open. The flag is set before ShowDialog; the all-channels
    ''' handler sets the same flag to False on the same window type.
    ''' </summary>
    Private Sub Menu_File_Update_UpdateCurrentChannel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_File_Update_UpdateCurrentChannel.Click, StandardToolbar_UpdateButton_UpdateCurrentChannel.Click, ChannelsContextMenu_UpdateCurrentChannel.Click
        If CurrentChannelsListIndex <> -1 Then
            Dim UpdateCurrentChannelWindow As New UpdateWindow
            UpdateCurrentChannelWindow.varUpdateCurrentChannel = True
            UpdateCurrentChannelWindow.ShowDialog(Me)
            UpdateCurrentChannelWindow.Dispose()
        End If
    End Sub
    Private Sub Menu_File_WorkOffline_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_File_WorkOffline.Click
        ' CheckForChannelUpdates reads the setting, BrowserControl_BeforeNavigate2 the check.
        Menu_File_WorkOffline.Checked = Not Menu_File_WorkOffline.Checked
        ' The check is flipped first, so the value saved is the new state.
        SaveLoadSettingsFunctions.SaveSettings.SaveSetting("WorkOffline", Menu_File_WorkOffline.Checked, 0, "", "Software\WelnoTro\Settings", False, False)
    End Sub
    Private Sub Menu_File_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_File_Exit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Copies the Link of the open channel from ChannelListArray(index + 1).
    ''' </summary>
    Private Sub Menu_Edit_CopyChannelLink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Edit_CopyChannelLink.Click, ChannelsContextMenu_CopyChannelLink.Click
        If CurrentChannelsListIndex <> -1 Then
            Clipboard.SetText(DBFunctions.RetrieveData.ChannelListArray(CurrentChannelsListIndex + 1).Link)
        End If
    End Sub
    ''' <summary>
    ''' Only the link of SelectedItems(0) is copied, even when several rows are selected.
    ''' </summary>
    Private Sub Menu_Edit_CopyNewsItemLink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Edit_CopyNewsItemLink.Click, ItemsContextMenu_CopyNewsItemLink.Click
        If ItemsList.SelectedItems.Count > 0 Then
            Clipboard.SetText(DBFunctions.RetrieveData.ItemsListArray(ItemsList.SelectedItems(0).Index + 1).Link)
        End If
    End Sub
    ''' <summary>
    ''' The Add New Channel wizard, shown in the Channels view.
    ''' </summary>
    Private Sub Menu_File_New_NewChannel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_File_New_NewChannel.Click, StandardToolbar_NewButton_NewChannel.Click
        If ViewMode <> "Channels" Then ChannelsTab_Click(sender, e)
        ' The wizard is modal and is disposed once it closes.
        Dim AddNewChannelWindow As New AddNewChannel
        AddNewChannelWindow.ShowDialog(Me)
        AddNewChannelWindow.Dispose()
    End Sub
    ''' <summary>
    ''' AddNewCategory adds to the view that ViewMode names, so the StickyNews view is shown first.
    ''' </summary>
    Private Sub Menu_File_New_NewStickyNewsCategory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_File_New_NewStickyNewsCategory.Click, StandardToolbar_NewButton_NewStickyNewsCategory.Click
        If ViewMode <> "StickyNews" Then StickyNewsTab_Click(sender, e)
        Dim AddNewCategoryWindow As New AddNewCategory
        AddNewCategoryWindow.ShowDialog(Me)
        AddNewCategoryWindow.Dispose()
    End Sub
    Private Sub Menu_File_Update_UpdateAllChannels_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_File_Update_UpdateAllChannels.Click, StandardToolbar_UpdateButton_UpdateAllChannels.Click
        ' The window updates the channels that are due and leaves the marker file for UpdateTimer_Tick.
        Dim UpdateAllChannelsWindow As New UpdateWindow
        ' False here tells this UpdateWindow apart from the single-channel update, which sets
        ' True.
        UpdateAllChannelsWindow.varUpdateCurrentChannel = False
        UpdateAllChannelsWindow.ShowDialog(Me)
        UpdateAllChannelsWindow.Dispose()
    End Sub
    ''' <summary>
    ''' ChannelList_SelectedIndexChanged calls this with the Tag "DoNotAskForConfirmation" before it
    ''' updates CurrentChannelsListIndex, so the channel is the list's selection.
    ''' </summary>
    Private Sub Menu_Edit_MarkAsReadUnread_MarkChannelAsRead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Edit_MarkAsReadUnread_MarkChannelAsRead.Click, ChannelsContextMenu_MarkChannelAsRead.Click
        ' The menu item is passed even when the context menu fires, so ConfirmMark reads and
        ' clears the same Tag on either route.
        MarkChannelAsReadUnread(True, Menu_Edit_MarkAsReadUnread_MarkChannelAsRead)
    End Sub
    Private Sub Menu_Edit_MarkAsReadUnread_MarkChannelAsUnread_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Edit_MarkAsReadUnread_MarkChannelAsUnread.Click, ChannelsContextMenu_MarkChannelAsUnread.Click
        MarkChannelAsReadUnread(False, Menu_Edit_MarkAsReadUnread_MarkChannelAsUnread)
    End Sub
    ''' <summary>
    ''' Works on ChannelList's first selected index rather than CurrentChannelsListIndex.
    ''' Confirmation checkbox 1 is asked through ConfirmMark. After the database change all of
    ''' ChannelList's unread counters are refreshed. The item rows are repainted only when the
    ''' Channels view is showing that very channel.
    ''' </summary>
    Private Sub MarkChannelAsReadUnread(ByVal MarkAsRead As Boolean, ByVal Item As CommandBarButtonItem)
        If ChannelList.SelectedIndices.Count = 0 Then Exit Sub
        Dim ChannelIndex As Integer = ChannelList.SelectedIndices(0)
        If ConfirmMark(Item, 1, "Are you sure you would like to mark this channel as " & If(MarkAsRead, "read", "unread") & "?") = False Then Exit Sub

        DBFunctions.ManageFeeds.MarkChannelAsReadUnread(DBFunctions.RetrieveData.ChannelListArray(ChannelIndex + 1).ChannelID, MarkAsRead, "ReaderApp.MainWindow.MarkChannelAsReadUnread")
        InstanceReferences.UpdateGUIClass.UpdateUnreadItemsCounters(ChannelList)
        ' When a different channel is marked, the item list belongs to another channel and is left
        ' as it is.
        If ViewMode = "Channels" And ChannelIndex = CurrentChannelsListIndex Then MarkItemsListRows(MarkAsRead)
    End Sub
    Private Sub Menu_Edit_MarkAsReadUnread_MarkCategoryAsRead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Edit_MarkAsReadUnread_MarkCategoryAsRead.Click
        MarkCategoryAsReadUnread(True, Menu_Edit_MarkAsReadUnread_MarkCategoryAsRead)
    End Sub
    Private Sub Menu_Edit_MarkAsReadUnread_MarkCategoryAsUnread_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Edit_MarkAsReadUnread_MarkCategoryAsUnread.Click
        MarkCategoryAsReadUnread(False, Menu_Edit_MarkAsReadUnread_MarkCategoryAsUnread)
    End Sub
    ''' <summary>
    ''' Confirmation checkbox 0 is shared with StickyNews categories. The category is taken from
    ''' CategoryListArray at the combo's SelectedIndex + 1. All channel counters are refreshed.
    ''' Whenever a channel is open in the Channels view, its rows are repainted too, treating that
    ''' channel as part of the marked category.
    ''' </summary>
    Private Sub MarkCategoryAsReadUnread(ByVal MarkAsRead As Boolean, ByVal Item As CommandBarButtonItem)
        If ChannelCategoriesCombo.SelectedIndex = -1 Then Exit Sub
        If ConfirmMark(Item, 0, "Are you sure you would like to mark this category as " & If(MarkAsRead, "read", "unread") & "?") = False Then Exit Sub

        DBFunctions.ManageFeeds.MarkCategoryAsReadUnread(DBFunctions.RetrieveData.CategoryListArray(ChannelCategoriesCombo.SelectedIndex + 1).CategoryID, MarkAsRead, "ReaderApp.MainWindow.MarkCategoryAsReadUnread")
        InstanceReferences.UpdateGUIClass.UpdateUnreadItemsCounters(ChannelList)
        If ViewMode = "Channels" And CurrentChannelsListIndex <> -1 Then MarkItemsListRows(MarkAsRead)
    End Sub
    Private Sub Menu_Edit_MarkAsReadUnread_MarkStickyNewsCategoryAsRead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Edit_MarkAsReadUnread_MarkStickyNewsCategoryAsRead.Click, StickyNewsCategoriesContextMenu_MarkStickyNewsCategoryAsRead.Click
        MarkStickyNewsCategoryAsReadUnread(True, Menu_Edit_MarkAsReadUnread_MarkStickyNewsCategoryAsRead)
    End Sub
    Private Sub Menu_Edit_MarkAsReadUnread_MarkStickyNewsCategoryAsUnread_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Edit_MarkAsReadUnread_MarkStickyNewsCategoryAsUnread.Click, StickyNewsCategoriesContextMenu_MarkStickyNewsCategoryAsUnread.Click
        MarkStickyNewsCategoryAsReadUnread(False, Menu_Edit_MarkAsReadUnread_MarkStickyNewsCategoryAsUnread)
    End Sub
    ''' <summary>
    ''' Index -1 means no StickyNews category is open, so nothing is marked. The rows are repainted
    ''' whenever the StickyNews view is active.
    ''' </summary>
    Private Sub MarkStickyNewsCategoryAsReadUnread(ByVal MarkAsRead As Boolean, ByVal Item As CommandBarButtonItem)
        If CurrentStickyNewsCategoryListIndex = -1 Then Exit Sub
        If ConfirmMark(Item, 0, "Are you sure you would like to mark this category as " & If(MarkAsRead, "read", "unread") & "?") = False Then Exit Sub

        DBFunctions.ManageFeeds.MarkStickyNewsCategoryAsReadUnread(DBFunctions.RetrieveData.StickyNewsCategoryListArray(CurrentStickyNewsCategoryListIndex + 1).CategoryID, MarkAsRead, "ReaderApp.MainWindow.MarkStickyNewsCategoryAsReadUnread")
        InstanceReferences.UpdateGUIClass.UpdateUnreadItemsCounters(StickyNewsCategoryList)
        If ViewMode = "StickyNews" Then MarkItemsListRows(MarkAsRead)
    End Sub
    ''' <summary>
    ''' The mirror of Menu_Edit_MarkAsReadUnread_MarkNewsItemAsUnread_Click: only unread rows change.
    ''' </summary>
    Private Sub Menu_Edit_MarkAsReadUnread_MarkNewsItemAsRead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Edit_MarkAsReadUnread_MarkNewsItemAsRead.Click, ItemsContextMenu_MarkNewsItemsAsRead.Click
        If ItemsList.SelectedItems.Count > 0 Then
            If objPreferencesWindow.PW_lstGeneral_Confirmations.GetItemChecked(2) = True Then
                If MsgBox("Are you sure you would like to mark the selected news item(s) as read?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.No Then
                    Exit Sub
                End If
            End If

            For i As Integer = 0 To ItemsList.SelectedItems.Count - 1
                ' Only rows at ImageIndex 0 (unread) are written.
                If ItemsList.Items(ItemsList.SelectedItems(i).Index).ImageIndex = 0 Then
                    DBFunctions.ManageFeeds.MarkItemAsReadUnread(DBFunctions.RetrieveData.ItemsListArray(ItemsList.SelectedItems(i).Index + 1).ItemID, True, "ReaderApp.MainWindow.Menu_Edit_MarkAsReadUnread_MarkNewsItemAsRead")
                    If ViewMode = "Channels" Then
                        InstanceReferences.UpdateGUIClass.MarkItemAsReadUnreadInListview(ItemsList.SelectedItems(i).Index, CurrentChannelsListIndex, True, ChannelList, True)
                    ElseIf ViewMode = "StickyNews" Then
                        InstanceReferences.UpdateGUIClass.MarkItemAsReadUnreadInListview(ItemsList.SelectedItems(i).Index, CurrentStickyNewsCategoryListIndex, True, StickyNewsCategoryList, True)
                    End If
                End If
            Next i
        End If
    End Sub
    ''' <summary>
    ''' True when the action may go on: confirmation number Confirmation of the Preferences list is
    ''' unchecked, the user agrees, or the item's Tag is "DoNotAskForConfirmation". The Tag is
    ''' cleared.
    ''' </summary>
    Private Function ConfirmMark(ByVal Item As CommandBarButtonItem, ByVal Confirmation As Integer, ByVal Question As String) As Boolean
        ' Ask is worked out before the Tag is cleared below, otherwise the marker would never be
        ' seen.
        Dim Ask As Boolean = (Item.Tag <> "DoNotAskForConfirmation")
        ' The Tag is cleared before any prompt, so a skip marker covers this one call only, even
        ' if the user then answers No.
        Item.Tag = ""
        ' Example: a Tag of "DoNotAskForConfirmation" makes Ask False, so True is returned without
        ' a prompt whatever the checkbox says. With an empty Tag and the checkbox ticked, True is
        ' returned only for Yes.
        If Ask And objPreferencesWindow.PW_lstGeneral_Confirmations.GetItemChecked(Confirmation) = True Then
            Return MsgBox(Question, MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.Yes
        End If
        Return True
    End Function
    ''' <summary>
    ''' Shows every row of the items list as read or unread, leaving the lists' counts alone.
    ''' </summary>
    Private Sub MarkItemsListRows(ByVal MarkAsRead As Boolean)
        ' Callers refresh the counters from the database before calling this, so only the rows are
        ' updated here, one index at a time from 0.
        For i As Integer = 0 To ItemsList.Items.Count - 1
            InstanceReferences.UpdateGUIClass.MarkItemAsReadUnreadInListview(i, -1, MarkAsRead, ChannelList, False)
        Next i
    End Sub
    Private Sub Menu_Help_About_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Help_About.Click
        ' Show about window
        Dim AboutDialog As New AboutWindow
        AboutDialog.ShowDialog(Me)
        AboutDialog.Dispose()
    End Sub
#End Region

#Region "StandardToolbar Events"
    ''' <summary>
    ''' The button body runs Update All Channels. Its drop-down items are wired straight to the menu
    ''' handlers.
    ''' </summary>
    Private Sub StandardToolbar_UpdateButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StandardToolbar_UpdateButton.Click
        Menu_File_Update_UpdateAllChannels_Click(sender, e)
    End Sub
    ''' <summary>
    ''' Any ViewMode value other than these two names does nothing.
    ''' </summary>
    Private Sub StandardToolbar_NewButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StandardToolbar_NewButton.Click
        ' Create a new channel or StickyNews category
        If ViewMode = "Channels" Then
            Menu_File_New_NewChannel_Click(sender, e)
        ElseIf ViewMode = "StickyNews" Then
            Menu_File_New_NewStickyNewsCategory_Click(sender, e)
        End If
    End Sub
    Private Sub StandardToolbar_ViewModeButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StandardToolbar_ViewModeButton.Click
    End Sub
#End Region

#Region "FilterToolbar Events"
    ''' <summary>
    ''' The Tag holds "CatchClickEvent" only while code refills the combo, as in the StickyNews
    ''' category delete. With any other Tag, a click rebuilds the list.
    ''' </summary>
    Private Sub FilterToolbar_CategoriesCombo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FilterToolbar_CategoriesCombo.Click
        ' Sort items on selected StickyNews category
        ' Make sure that we really clicked on the CategoryCombo
        If FilterToolbar_CategoriesCombo.Tag <> "CatchClickEvent" Then UpdateGUI.UpdateItemsListview()
    End Sub
#End Region


End Class ' MainWindow
