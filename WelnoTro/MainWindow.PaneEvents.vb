' Handles the events of the main window's panes: the channel, category and sticky-news lists,
' search, the article list, the embedded browser and a timer that reloads lists after an update.
' The selection is shared through ViewMode, CurrentChannelsListIndex,
' CurrentStickyNewsCategoryListIndex and CurrentItemListIndex, where -1 means nothing is selected.
' The DBFunctions.RetrieveData arrays are read one-based, so a zero-based list index i is read at
' element i + 1. Choosing a channel or category fills FilterToolbar_CategoriesCombo first, and its
' text then filters the articles put into ItemsList. Clicking an article sets the index that the
' mail and enclosure handlers read later.
Imports System.IO

Partial Public Class MainWindow
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads the channels of the chosen category into ChannelList and resets everything below it:
    ''' the filter combo, the header, the article list, the browser and the enclosure button. For
    ''' example, combo entry 0 reads CategoryListArray(1).
    ''' </summary>
    Private Sub ChannelCategoriesCombo_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ChannelCategoriesCombo.SelectedIndexChanged
        'Check
        If Debugger.IsAttached = False Then
            ' Runs only when no debugger is attached. It reads LicenseKey and LicenseName from the
            ' settings path. When the decrypted key equals the name, the handler returns early if
            ' either value is empty, if the trimmed name has no space, or if name and key are
            ' equal.
            If Register.DecryptLicenseKey(SaveLoadSettingsFunctions.LoadSettings.LoadSetting("LicenseKey", "", "Software\WelnoTro\Settings", False)) = SaveLoadSettingsFunctions.LoadSettings.LoadSetting("LicenseName", "", "Software\WelnoTro\Settings", False) Then
                If SaveLoadSettingsFunctions.LoadSettings.LoadSetting("LicenseName", "", "Software\WelnoTro\Settings", False) = "" Or SaveLoadSettingsFunctions.LoadSettings.LoadSetting("LicenseKey", "", "Software\WelnoTro\Settings", False) = "" Then
                    Exit Sub
                ElseIf InStr(Trim(SaveLoadSettingsFunctions.LoadSettings.LoadSetting("LicenseName", "", "Software\WelnoTro\Settings", False)), " ") = 0 Then
                    Exit Sub
                End If
                If SaveLoadSettingsFunctions.LoadSettings.LoadSetting("LicenseName", "", "Software\WelnoTro\Settings", False) = SaveLoadSettingsFunctions.LoadSettings.LoadSetting("LicenseKey", "", "Software\WelnoTro\Settings", False) Then
                    Exit Sub
                End If
            End If

            Dim objAppFileInfo As New FileInfo(Application.ExecutablePath)
        End If

        ' SelectedIndex is -1 when the combo has no selection, and the array lookup below is
        ' skipped then.
        If ChannelCategoriesCombo.SelectedIndex <> -1 Then
            'Loop through ChannelList array and place channels of selected category into listview
            Call InstanceReferences.ImportDataClass.PlaceChannelListIntoListview(DBFunctions.RetrieveData.CategoryListArray(ChannelCategoriesCombo.SelectedIndex + 1).CategoryID, ChannelList)

            'Remove current selection (might be a selection from a different view!)
            CurrentChannelsListIndex = -1

            'Remove current category from toolbar combo (will be automatically re-added by ListItem_Click procedure)
            FilterToolbar_CategoriesCombo.Tag = "CatchClickEvent"
            ' The combo is left with the single entry "All Categories" and that entry is selected.
            ' Tag holds "CatchClickEvent" only while this happens.
            FilterToolbar_CategoriesCombo.Combo.Items.Clear()
            FilterToolbar_CategoriesCombo.Items.Add("All Categories")
            FilterToolbar_CategoriesCombo.Combo.SelectedItem = FilterToolbar_CategoriesCombo.Items(0)
            FilterToolbar_CategoriesCombo.Tag = ""

            ItemsHeaderLabel.Text = "News Articles"

            ' The article list is emptied and the browser blanked together, and
            ' CurrentItemListIndex is set to -1, so the mail and enclosure handlers find no open
            ' article.
            ItemsList.Items.Clear()
            Browser_EnclosureButton.Enabled = False
            BrowserControl.Navigate("about:blank")
            CurrentItemListIndex = -1
        End If
    End Sub

    Private Sub ChannelList_SystemColorsChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ChannelList.SystemColorsChanged
        Call InstanceReferences.IColorTableClass.UpdateControlColors()
    End Sub

    ''' <summary>
    ''' Shows the articles of the clicked channel and moves the bold highlight to it. The handler
    ''' can also mark the channel as read, depending on a preference.
    ''' </summary>
    Private Sub ChannelList_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ChannelList.SelectedIndexChanged
        'Check
        If Debugger.IsAttached = False Then
            ' This is the same settings check as in the category combo handler, with the same
            ' early returns.
            If Register.DecryptLicenseKey(SaveLoadSettingsFunctions.LoadSettings.LoadSetting("LicenseKey", "", "Software\WelnoTro\Settings", False)) = SaveLoadSettingsFunctions.LoadSettings.LoadSetting("LicenseName", "", "Software\WelnoTro\Settings", False) Then
                If SaveLoadSettingsFunctions.LoadSettings.LoadSetting("LicenseName", "", "Software\WelnoTro\Settings", False) = "" Or SaveLoadSettingsFunctions.LoadSettings.LoadSetting("LicenseKey", "", "Software\WelnoTro\Settings", False) = "" Then
                    Exit Sub
                ElseIf InStr(Trim(SaveLoadSettingsFunctions.LoadSettings.LoadSetting("LicenseName", "", "Software\WelnoTro\Settings", False)), " ") = 0 Then
                    Exit Sub
                End If
                If SaveLoadSettingsFunctions.LoadSettings.LoadSetting("LicenseName", "", "Software\WelnoTro\Settings", False) = SaveLoadSettingsFunctions.LoadSettings.LoadSetting("LicenseKey", "", "Software\WelnoTro\Settings", False) Then
                    Exit Sub
                End If
            End If

            Dim objAppFileInfo As New FileInfo(Application.ExecutablePath)
        End If

        ' SelectedIndexChanged also fires when a selection is removed, and then the count is 0 and
        ' nothing changes.
        If ChannelList.SelectedIndices.Count > 0 Then
            ' Tag "DoNotAskForConfirmation" is set before the mark-as-read click handler is called
            ' directly. The category combo is filled before the article list, because the article
            ' list uses the combo's text as its category filter.
            If objPreferencesWindow.PW_chkReading_AutomaticallyMarkChannelAsRead.Checked = True Then
                'Mark News Channel As Read
                Menu_Edit_MarkAsReadUnread_MarkChannelAsRead.Tag = "DoNotAskForConfirmation"
                Call Menu_Edit_MarkAsReadUnread_MarkChannelAsRead_Click(sender, e)
            End If
            'Import combo into FilterToolbar_CategoriesCombo
            Call InstanceReferences.ImportDataClass.PlaceItemsCategoryListIntoComboBox(DBFunctions.RetrieveData.ChannelListArray(ChannelList.SelectedItems(0).Index + 1).ChannelID, 0, FilterToolbar_CategoriesCombo, False, "")

            'Place all items from selected channel into listview
            Call InstanceReferences.ImportDataClass.PlaceItemsListIntoListview(DBFunctions.RetrieveData.ChannelListArray(ChannelList.SelectedItems(0).Index + 1).ChannelID, 0, FilterToolbar_CategoriesCombo.Combo.Text, ItemsList, False, "")

            'Remove selection of other channel in ListView
            If CurrentChannelsListIndex <> -1 Then
                ' At most one channel is drawn in bold, the one at CurrentChannelsListIndex. The
                ' old one returns to regular before the index moves.
                ChannelList.Items(CurrentChannelsListIndex).Font = New Font("Verdana", 10, FontStyle.Regular)
            End If

            'Mark ChannelList.ListView item as selected
            CurrentChannelsListIndex = ChannelList.SelectedItems(0).Index

            'Set new font
            ChannelList.Items(CurrentChannelsListIndex).Font = New Font("Verdana", 10, FontStyle.Bold)

            'Update ItemsHeaderlabel
            ItemsHeaderLabel.Text = "News Articles (" & DBFunctions.RetrieveData.ChannelListArray(CurrentChannelsListIndex + 1).Title & ")"

            ' The button is disabled until an article with an enclosure is clicked in
            ' ItemsList_Click.
            Browser_EnclosureButton.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' A right click opens the channel context menu at the mouse point, in the list's own
    ''' coordinates.
    ''' </summary>
    Private Sub ChannelList_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles ChannelList.MouseUp
        If e.Button = MouseButtons.Right Then
            ChannelsContextMenu.Show(sender, New Point(e.X, e.Y))
        End If
    End Sub

    ''' <summary>
    ''' This mirrors ChannelList_SelectedIndexChanged for sticky-news categories. The channel
    ''' argument is passed as 0 and the category ID is passed instead. This handler has no
    ''' mark-as-read step.
    ''' </summary>
    Private Sub StickyNewsCategoryList_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles StickyNewsCategoryList.SelectedIndexChanged
        If StickyNewsCategoryList.SelectedIndices.Count > 0 Then
            'Import combo into FilterToolbar_CategoriesCombo
            Call InstanceReferences.ImportDataClass.PlaceItemsCategoryListIntoComboBox(0, DBFunctions.RetrieveData.StickyNewsCategoryListArray(StickyNewsCategoryList.SelectedItems(0).Index + 1).CategoryID, FilterToolbar_CategoriesCombo, False, "")

            'Place all items from selected sticky news category into listview
            Call InstanceReferences.ImportDataClass.PlaceItemsListIntoListview(0, DBFunctions.RetrieveData.StickyNewsCategoryListArray(StickyNewsCategoryList.SelectedItems(0).Index + 1).CategoryID, FilterToolbar_CategoriesCombo.Combo.Text, ItemsList, False, "")

            'Remove selection of other sticky news category in ListView
            If CurrentStickyNewsCategoryListIndex <> -1 Then
                ' The bold highlight is tracked by CurrentStickyNewsCategoryListIndex, which is
                ' separate from the channel index, so each view keeps its own selection.
                StickyNewsCategoryList.Items(CurrentStickyNewsCategoryListIndex).Font = New Font("Verdana", 10, FontStyle.Regular)
            End If

            'Mark StickyNewsCategoryList.ListView item as selected
            CurrentStickyNewsCategoryListIndex = StickyNewsCategoryList.SelectedItems(0).Index

            'Set new font
            StickyNewsCategoryList.Items(CurrentStickyNewsCategoryListIndex).Font = New Font("Verdana", 10, FontStyle.Bold)

            'Update ItemsHeaderlabel
            ItemsHeaderLabel.Text = "News Articles (" & DBFunctions.RetrieveData.StickyNewsCategoryListArray(CurrentStickyNewsCategoryListIndex + 1).Name & ")"

            Browser_EnclosureButton.Enabled = False
        End If
    End Sub

    Private Sub StickyNewsCategoryList_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles StickyNewsCategoryList.MouseUp
        If e.Button = MouseButtons.Right Then
            StickyNewsCategoriesContextMenu.Show(sender, New Point(e.X, e.Y))
        End If
    End Sub

    ''' <summary>
    ''' Enter in the search box runs the same code as the Search button.
    ''' </summary>
    Private Sub SearchTextbox_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles SearchTextbox.KeyDown
        If e.KeyCode = Keys.Enter Then
            Call SearchButton_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Builds a WHERE clause from the keywords, then fills the filter combo and the article list
    ''' from it with both IDs set to 0.
    ''' </summary>
    Private Sub SearchButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SearchButton.Click
        If SearchTextbox.Text <> "" Then
            ' Single quotes are doubled so they stay inside the SQL string literal. For example,
            ' "don't" becomes "don''t".
            Dim strKeywords As String = Replace(SearchTextbox.Text, "'", "''")
            ' The clause matches the keywords anywhere in an article's title or description. It is
            ' kept in SearchQuery, so the same search can be reused later.
            SearchQuery = "WHERE (I.Title LIKE '%" & strKeywords & "%' OR I.Description LIKE '%" & strKeywords & "%') "
            'Create an item query for searchresults and place it in ItemsList and FilterToolbar_CategoriesCombo
            Call InstanceReferences.ImportDataClass.PlaceItemsCategoryListIntoComboBox(0, 0, FilterToolbar_CategoriesCombo, True, SearchQuery)
            ' The True flag together with SearchQuery makes the call list search results instead
            ' of a channel's or a category's articles.
            Call InstanceReferences.ImportDataClass.PlaceItemsListIntoListview(0, 0, FilterToolbar_CategoriesCombo.Combo.Text, ItemsList, True, SearchQuery)

            'Update ItemsHeaderlabel
            ItemsHeaderLabel.Text = "Search Results (" & SearchTextbox.Text & ")"
        Else
            ' An empty box runs no query. The user is prompted, and focus returns to the box.
            MsgBox("Please, specify one or more keywords to search for.", MsgBoxStyle.Information)
            SearchTextbox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Both the tab and the toolbar button switch to the Channels view. The article pane is cleared
    ''' first, so no article from the previous view stays open.
    ''' </summary>
    Private Sub ChannelsTab_Click(ByVal sender As Object, ByVal e As EventArgs) Handles StandardToolbar_ViewMode_Channels.Click, ChannelsTab.Click
        ViewMode = "Channels"
        Call InstanceReferences.UpdateGUIClass.UpdateViewModeGUI(ViewMode)

        ItemsList.Items.Clear()
        BrowserControl.Navigate("about:blank")
        CurrentItemListIndex = -1
        Browser_EnclosureButton.Enabled = False

        ' With no category chosen, the channel list is not reloaded.
        If ChannelCategoriesCombo.SelectedIndex <> -1 Then
            'Place channellist back into listview
            Call InstanceReferences.ImportDataClass.PlaceChannelListIntoListview(DBFunctions.RetrieveData.CategoryListArray(ChannelCategoriesCombo.SelectedIndex + 1).CategoryID, ChannelList)

            'Restore item selection if a item was selected before
            If CurrentChannelsListIndex <> -1 Then
                ' Setting Selected raises ChannelList_SelectedIndexChanged, which refills the
                ' article list and sets the header. The header is set here only when no channel
                ' was selected.
                ChannelList.Items(CurrentChannelsListIndex).Selected = True
            Else
                ItemsHeaderLabel.Text = "News Articles"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Switches to the sticky-news view, reloads its category list and restores the category chosen
    ''' before.
    ''' </summary>
    Private Sub StickyNewsTab_Click(ByVal sender As Object, ByVal e As EventArgs) Handles StandardToolbar_ViewMode_StickyNews.Click, StickyNewsTab.Click
        ViewMode = "StickyNews"
        Call InstanceReferences.UpdateGUIClass.UpdateViewModeGUI(ViewMode)

        ItemsList.Items.Clear()
        BrowserControl.Navigate("about:blank")
        CurrentItemListIndex = -1
        Browser_EnclosureButton.Enabled = False

        'Place StickyNewsCategoryList into listview
        Call InstanceReferences.ImportDataClass.PlaceStickyNewsCategoryListIntoListview(StickyNewsCategoryList)

        'Restore item selection if a item was selected before
        If CurrentStickyNewsCategoryListIndex <> -1 Then
            ' As in the channel view, selecting the item again runs
            ' StickyNewsCategoryList_SelectedIndexChanged to refill the articles.
            StickyNewsCategoryList.Items(CurrentStickyNewsCategoryListIndex).Selected = True
        Else
            ItemsHeaderLabel.Text = "News Articles"
        End If
    End Sub

    ''' <summary>
    ''' Switches to the search view with an empty box. No query runs until the user searches.
    ''' </summary>
    Private Sub SearchTab_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SearchTab.Click, StandardToolbar_ViewMode_Search.Click
        ViewMode = "Search"
        Call InstanceReferences.UpdateGUIClass.UpdateViewModeGUI(ViewMode)

        ItemsList.Items.Clear()
        BrowserControl.Navigate("about:blank")
        CurrentItemListIndex = -1
        Browser_EnclosureButton.Enabled = False

        'Define default search parameters
        SearchTextbox.Text = ""
        SearchTextbox.Focus()

        ItemsHeaderLabel.Text = "Search Results"
    End Sub

    ''' <summary>
    ''' One link label does different things depending on its current text. The text must match
    ''' exactly, including the "» " prefix.
    ''' </summary>
    Private Sub QuickLinkLabel1_LinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs) Handles QuickLinkLabel1.LinkClicked
        If QuickLinkLabel1.Text = "» New Channel" Then
            Call Menu_File_New_NewChannel_Click(sender, e)
        End If
        If QuickLinkLabel1.Text = "» New Category" Then
            Call Menu_File_New_NewStickyNewsCategory_Click(sender, e)
        End If
        ' This resets the search pane like SearchTab_Click does, but ViewMode is left as it is.
        If QuickLinkLabel1.Text = "» New Search" Then
            ItemsHeaderLabel.Text = "Search Results"
            ItemsList.Items.Clear()
            BrowserControl.Navigate("about:blank")
            CurrentItemListIndex = -1
            Browser_EnclosureButton.Enabled = False
            'Define default search parameters
            SearchTextbox.Text = ""
            SearchTextbox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Dispatches on the second link label's text in the same way as QuickLinkLabel1.
    ''' </summary>
    Private Sub QuickLinkLabel2_LinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs) Handles QuickLinkLabel2.LinkClicked
        If QuickLinkLabel2.Text = "» Channel Properties" Then
            Call Menu_View_ChannelProperties_Click(sender, e)
        End If
        If QuickLinkLabel2.Text = "» Mark All Items Read" Then
            Call Menu_Edit_MarkAsReadUnread_MarkStickyNewsCategoryAsRead_Click(sender, e)
        End If
        If QuickLinkLabel2.Text = "» Disable Filters" Then
            Call FilterToolbar_DisableFiltersButton_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' The second column fills the width the first leaves over. For example, a list 300 wide with a
    ''' first column of 40 gets a second column of 260.
    ''' </summary>
    Private Sub VerticalSplitter_SplitterMoved(ByVal sender As Object, ByVal e As SplitterEventArgs) Handles VerticalSplitter.SplitterMoved
        ChannelList.Columns(1).Width = ChannelList.Width - ChannelList.Columns(0).Width
        StickyNewsCategoryList.Columns(1).Width = StickyNewsCategoryList.Width - StickyNewsCategoryList.Columns(0).Width
    End Sub

    ''' <summary>
    ''' Arrow keys move the selection without raising Click, so on key up the click handler runs to
    ''' open the newly selected article.
    ''' </summary>
    Private Sub ItemsList_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles ItemsList.KeyUp
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            ItemsList_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Opens the single selected article: marks it read if needed, sets up the enclosure button,
    ''' navigates the browser and records the index.
    ''' </summary>
    Private Sub ItemsList_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ItemsList.Click
        ' Any exception is swallowed. CurrentItemListIndex then keeps its old value, because it is
        ' only assigned at the end.
        Try
            If ItemsList.SelectedIndices.Count = 1 Then
                ' An ImageIndex of 0 leads to marking the article as read, both in the database
                ' and in the list views. An article already showing another image skips this step.
                If ItemsList.Items.Item(ItemsList.SelectedItems(0).Index).ImageIndex = 0 Then
                    'Mark ItemsList.ListView item as read
                    Call DBFunctions.ManageFeeds.MarkItemAsReadUnread(DBFunctions.RetrieveData.ItemsListArray(ItemsList.SelectedItems(0).Index + 1).ItemID, True, "ReaderApp.MainWindow.ItemsList_Click")
                    ' The last argument is False only in the Search view, which passes the channel
                    ' index and ChannelList.
                    If ViewMode = "Channels" Then
                        Call InstanceReferences.UpdateGUIClass.MarkItemAsReadUnreadInListview(ItemsList.SelectedItems(0).Index, CurrentChannelsListIndex, True, ChannelList, True)
                    ElseIf ViewMode = "StickyNews" Then
                        Call InstanceReferences.UpdateGUIClass.MarkItemAsReadUnreadInListview(ItemsList.SelectedItems(0).Index, CurrentStickyNewsCategoryListIndex, True, StickyNewsCategoryList, True)
                    ElseIf ViewMode = "Search" Then
                        Call InstanceReferences.UpdateGUIClass.MarkItemAsReadUnreadInListview(ItemsList.SelectedItems(0).Index, CurrentChannelsListIndex, True, ChannelList, False)
                    End If
                End If

                'Process enclosures
                If DBFunctions.RetrieveData.ItemsListArray(ItemsList.SelectedItems(0).Index + 1).EnclosureUrl <> "" Then
                    Browser_EnclosureButton.Enabled = True
                    Dim strURL As String = StrReverse(DBFunctions.RetrieveData.ItemsListArray(ItemsList.SelectedItems(0).Index + 1).EnclosureUrl)
                    ' The file name after the last "/"; a URL without one is a file name as a whole.
                    Browser_AttachmentItem.Text = StrReverse(Mid(strURL, 1, InStr(strURL & "/", "/") - 1)) & " (" & DBFunctions.RetrieveData.ItemsListArray(ItemsList.SelectedItems(0).Index + 1).EnclosureType & ")"
                Else
                    Browser_EnclosureButton.Enabled = False
                End If

                'Display HTML page of item in BrowserControl
                BrowserControl.Navigate(DBFunctions.RetrieveData.RetrieveItem(DBFunctions.RetrieveData.ItemsListArray(ItemsList.SelectedItems(0).Index + 1).ItemID, DBFunctions.RetrieveData.ItemsListArray(ItemsList.SelectedItems(0).Index + 1).Link, "ReaderApp.MainWindow.ItemsList.ItemsList_Click"))
                ' Set only after navigation succeeds. The mail and enclosure buttons rely on this
                ' index to find the open article.
                CurrentItemListIndex = ItemsList.SelectedItems(0).Index
            End If
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' A right click opens the article context menu at the mouse point.
    ''' </summary>
    Private Sub ItemsList_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles ItemsList.MouseUp
        If e.Button = MouseButtons.Right Then
            ItemsContextMenu.Show(sender, New Point(e.X, e.Y))
        End If
    End Sub

    Private Sub HorizontalSplitter_SplitterMoved(ByVal sender As Object, ByVal e As SplitterEventArgs) Handles HorizontalSplitter.SplitterMoved
        'Store percentage of height of ItemsPane/RightPane for later use
        ItemsPanePercentageUsed = CLng(ItemsPane.Height / RightPane.Height * 100)
        ' The percentage is the items pane's share of the right pane's height: a pane 300 high in
        ' one 600 high stores 50. The resize handler is called directly, so the layout is worked
        ' out again right away.
        MainWindow_Resize(sender, e)
    End Sub

    Private Sub Browser_BackButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Browser_BackButton.Click
        ' Each browser toolbar button hands the control to a matching method of
        ' BrowserFunctionsClass.
        Call InstanceReferences.BrowserFunctionsClass.Back(BrowserControl)
    End Sub

    Private Sub Browser_ForwardButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Browser_ForwardButton.Click
        Call InstanceReferences.BrowserFunctionsClass.Forward(BrowserControl)
    End Sub

    Private Sub Browser_StopButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Browser_StopButton.Click
        Call InstanceReferences.BrowserFunctionsClass.StopLoading(BrowserControl)
    End Sub

    Private Sub Browser_RefreshButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Browser_RefreshButton.Click
        Call InstanceReferences.BrowserFunctionsClass.Refresh(BrowserControl)
    End Sub

    Private Sub Browser_MailButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Browser_MailButton.Click
        ' With no article open there is nothing to mail. Otherwise the article's title and link
        ' are passed to the mail helper.
        If CurrentItemListIndex <> -1 Then
            Call InstanceReferences.BrowserFunctionsClass.Mail(DBFunctions.RetrieveData.ItemsListArray(CurrentItemListIndex + 1).Title, "Article URL: " & DBFunctions.RetrieveData.ItemsListArray(CurrentItemListIndex + 1).Link)
        End If
    End Sub

    Private Sub Browser_PrintButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Browser_PrintButton.Click
        Call InstanceReferences.BrowserFunctionsClass.Print(BrowserControl)
    End Sub

    ''' <summary>
    ''' Runs when the enclosure menu opens. It works out the extension of the open article's
    ''' enclosure and enables or disables the single menu entry based on it.
    ''' </summary>
    Private Sub Browser_EnclosureButton_DropDown(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Browser_EnclosureButton.DropDown
        'Generate strings (of the open article, whose page the button belongs to)
        Dim strReversed As String = StrReverse(DBFunctions.RetrieveData.ItemsListArray(CurrentItemListIndex + 1).EnclosureUrl)
        ' This uses the same reverse-and-cut step as ItemsList_Click to get the file name after
        ' the last "/".
        Dim strExtensionTemp As String = StrReverse(Mid(strReversed, 1, InStr(strReversed & "/", "/") - 1))
        ' From the file name's last dot, in lower case, e.g. "SONG.MP3" gives ".mp3".
        Dim strExtension As String = LCase(Mid("." & strExtensionTemp, InStrRev("." & strExtensionTemp, ".")))

        ' The menu entry is disabled only when the preference is checked and the extension is in
        ' the list. The comparison is exact, which is why the extension was lowered first:
        ' "SETUP.EXE" gives ".exe", which is found.
        If objPreferencesWindow.PW_chkAdvanced_BlockAccessToUnsafeEnclosures.Checked = True Then
            'Disable button
            If Array.IndexOf(New String() {".exe", ".bat", ".com", ".scr", ".pif", ".vbs", ".cmd", ".msi", ".js", ".jse", ".vbe", ".wsf", ".wsh", ".hta", ".cpl", ".reg", ".lnk", ".jar", ".ps1"}, strExtension) <> -1 Then
                Browser_AttachmentItem.Enabled = False
            Else
                Browser_AttachmentItem.Enabled = True
            End If
        Else
            Browser_AttachmentItem.Enabled = True
        End If
    End Sub

    Private Sub Browser_AttachmentItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Browser_AttachmentItem.Click
        ' Opens the enclosure URL of the article recorded in CurrentItemListIndex, in the embedded
        ' browser.
        BrowserControl.Navigate(DBFunctions.RetrieveData.ItemsListArray(CurrentItemListIndex + 1).EnclosureUrl)
    End Sub

    ''' <summary>
    ''' Navigates to the typed address, then adds it to the address bar's list unless an equal entry
    ''' is already there, so the list holds no duplicates.
    ''' </summary>
    Private Sub Browser_GoButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Browser_AddressBar.Click, Browser_GoButton.Click
        Dim Match As Boolean = False
        'Go
        Call BrowserFunctions.Go(BrowserControl, Browser_AddressBar.ComboText)

        'Save, Get list of items
        For i As Integer = 0 To Browser_AddressBar.Items.Count - 1
            ' Entries are compared whole against the typed text, and the loop stops at the first
            ' match.
            If Browser_AddressBar.Items(i) = Browser_AddressBar.ComboText Then
                Match = True
                Exit For
            End If
        Next

        'Save
        If Match = False Then
            Browser_AddressBar.Items.Add(Browser_AddressBar.ComboText)
        End If
    End Sub

    ''' <summary>
    ''' While Work Offline is checked, only URLs that start with the local application data path are
    ''' allowed, and about:blank. Any other navigation is cancelled.
    ''' </summary>
    Private Sub BrowserControl_BeforeNavigate2(ByVal sender As Object, ByVal e As AxSHDocVw.DWebBrowserEvents2_BeforeNavigate2Event) Handles BrowserControl.BeforeNavigate2
        'Block navigation to non-local page when working offline
        If Menu_File_WorkOffline.Checked = True AndAlso (Mid(e.uRL, 1, Len(System.Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData))) <> System.Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) And e.uRL <> "about:blank") Then
            e.cancel = True
        End If
    End Sub

    ''' <summary>
    ''' The progress bar follows the browser's progress values. DoEvents lets the window repaint
    ''' during a long load.
    ''' </summary>
    Private Sub BrowserControl_ProgressChange(ByVal sender As Object, ByVal e As AxSHDocVw.DWebBrowserEvents2_ProgressChangeEvent) Handles BrowserControl.ProgressChange
        ProgressbarPanel.Maximum = e.progressMax
        ProgressbarPanel.Value = e.progress
        Application.DoEvents()
    End Sub

    Private Sub BrowserControl_DownloadComplete(ByVal sender As Object, ByVal e As EventArgs) Handles BrowserControl.DownloadComplete
        ' The bar returns to empty when a download ends.
        ProgressbarPanel.Value = 0
    End Sub

    Private Sub BrowserControl_NewWindow2(ByVal sender As Object, ByVal e As AxSHDocVw.DWebBrowserEvents2_NewWindow2Event) Handles BrowserControl.NewWindow2
        ' Pop-up windows are cancelled while the current page is still loading. Once loading is
        ' complete, new windows are allowed.
        If BrowserControl.ReadyState <> SHDocVw.tagREADYSTATE.READYSTATE_COMPLETE Then
            e.cancel = True
        End If
    End Sub

    Private Sub BrowserControl_NavigateComplete2(ByVal sender As Object, ByVal e As AxSHDocVw.DWebBrowserEvents2_NavigateComplete2Event) Handles BrowserControl.NavigateComplete2
        If BrowserControl.LocationURL.StartsWith("http://") = True Then
            Browser_AddressBar.ComboText = BrowserControl.LocationURL
        Else
            Browser_AddressBar.ComboText = ""
        End If
    End Sub

    ''' <summary>
    ''' Polls for the marker file up-2-date.twn in the local application data folder. When the file
    ''' exists, it is deleted, and in the Channels view the channel list and articles are reloaded,
    ''' keeping the scroll position and the selection.
    ''' </summary>
    Public Sub UpdateTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles UpdateTimer.Tick
        Dim objFileInfo As New FileInfo(System.Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\WelnoTro\" & "up-2-date.twn")

        Try
            If objFileInfo.Exists = True Then
                objFileInfo.Delete()

                ' The marker is deleted even when another view is active, so that update is not
                ' reloaded later.
                If ViewMode <> "Channels" Then
                    Exit Sub
                End If
            Else
                Exit Sub
            End If

            ' Nothing is reloaded before the channel list has been loaded at least once.
            If DBFunctions.RetrieveData.ChannelListArray Is Nothing Then
                Exit Sub
            End If

            'Place channellist back into listview
            Call InstanceReferences.ImportDataClass.PlaceChannelListIntoListview(DBFunctions.RetrieveData.CategoryListArray(ChannelCategoriesCombo.SelectedIndex + 1).CategoryID, ChannelList)

            'Re-mark ChannelList.ListView item as selected
            If CurrentChannelsListIndex = -1 Then
                ' Without a selected channel there is no article list to restore, so the handler
                ' stops after reloading the channels.
                Exit Sub
            Else
                ChannelList.Items(CurrentChannelsListIndex).Font = New Font("Verdana", 10, FontStyle.Bold)
            End If

            'Determine and store items in itemslist before update occures. Update occures if 1: item selection <> -1 and 2: if there are items in itemslist
            Dim TopItemRectangle As Rectangle
            ' These values describe the article list before the reload, so the view can be shifted
            ' by however many rows the reload adds.
            Dim TopItemIndex As Integer
            Dim CountIndicator As Integer
            Dim CurrentItemCount As Integer = 0
            Dim SelectedIndicesIndex As Integer = -1
            Dim TopItem As Integer
            If ItemsList.Items.Count <> 0 Then
                TopItemRectangle = ItemsList.GetItemRect(0)
                ' Approximately the number of rows that fit, minus 2. For example, a list 400 high
                ' with rows 20 high gives 18.
                TopItemIndex = ((ItemsList.Height / TopItemRectangle.Height) - 2)
                CurrentItemCount = ItemsList.Items.Count
                TopItem = ItemsList.TopItem.Index
                If ItemsList.SelectedIndices.Count <> 0 Then
                    SelectedIndicesIndex = ItemsList.SelectedItems(0).Index
                End If
            End If

            'Update items listview and GUI
            Call UpdateGUI.UpdateItemsListview()

            'Re-mark ChannelList.ItemsList item as selected
            If CurrentItemCount <> 0 Then
                ' The number of rows the reload added. For example, 50 rows before and 53 after
                ' gives 3, and a selection at row 10 moves to row 13.
                CountIndicator = ItemsList.Items.Count - CurrentItemCount
                ' The target row is the old top row, shifted by the added rows, plus the visible
                ' rows minus 1. For example, top row 5, shift 3 and 18 visible rows give row 25.
                ' Calling EnsureVisible on it keeps the same articles in view, and a target
                ' outside the list is skipped.
                If TopItem + CountIndicator + (TopItemIndex - 1) < 0 Or TopItem + CountIndicator + (TopItemIndex - 1) > ItemsList.Items.Count - 1 Then
                    '*** Do nothing ***
                Else
                    ItemsList.Items(TopItem + CountIndicator + (TopItemIndex - 1)).EnsureVisible()
                End If
                If SelectedIndicesIndex <> -1 Then
                    ' A selected row is only restored when the shifted index passes this range
                    ' check.
                    If SelectedIndicesIndex + CountIndicator < 0 Or SelectedIndicesIndex + CountIndicator > ItemsList.Items.Count Then
                        '*** Do nothing ***
                    Else
                        ItemsList.Items(SelectedIndicesIndex + CountIndicator).Selected = True
                    End If
                End If
            End If
        Catch
            ' Any error is written to the log file with its number, its description and the
            ' handler as its source. Nothing is shown to the user.
            Call SaveLoadSettingsFunctions.SaveSettings.SaveEntryToLOGFile("*** Error ***" & vbCr & "Error: (" & Err.Number & ") " & Err.Description & vbCr & "Caller: {TrayApp}" & vbCr & "Source: ReaderApp.MainWindow.UpdateTimer")
        End Try
    End Sub

End Class
