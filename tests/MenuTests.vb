Imports Xunit
Imports System.Windows.Forms
Imports WelnoTro

''' <summary>The menu, toolbar and context-menu commands of MainWindow.</summary>
Public Class MenuTests
    Inherits WindowTest

    <Fact>
    Public Sub NewCategoryAddsAndSelectsIt()
        StartInChannel()
        ' The handler is registered before the click and runs when AddNewCategory appears. It
        ' first sends Enter while the name is still empty, which must raise exactly one message.
        ' It then types a name and confirms, so one pass covers both the refusal and the
        ' successful add.
        Answers.WhenShown(Of AddNewCategory)(Sub(d)
                                                  ' Enter on the empty name, then the release of the Enter that closes its message.
                                                  For Each Handler As String In {"OnKeyDown", "OnKeyUp", "OnKeyUp"}
                                                      ' OnKeyDown and OnKeyUp are protected members of
                                                      ' Control, so they are found by reflection with
                                                      ' NonPublic and Instance, and each call gets a fresh
                                                      ' Enter KeyEventArgs.
                                                      GetType(Control).GetMethod(Handler, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(d.NC_txtCategoryName, {New KeyEventArgs(Keys.Enter)})
                                                  Next
                                                  d.NC_txtCategoryName.Text = "Science"
                                                  d.NC_cmdOk.PerformClick()
                                              End Sub)

        ' The assertions below expect the dialog handler to have finished by the time Click
        ' returns.
        Click(Window.Menu_File_New_NewCategory)

        Assert.Equal({"Please, enter a name for your category first!"}, Answers.Messages)
        ' AddNewsChannel seeded News and Sports, so the new category is expected last, and the
        ' next assertion expects it to be the selected one.
        Assert.Equal({"News", "Sports", "Science"}, Window.ChannelCategoriesCombo.Items.Cast(Of String))
        Assert.Equal("Science", Window.ChannelCategoriesCombo.Text)
    End Sub

    <Fact>
    Public Sub UpdateCurrentChannelStoresTheNewItem()
        StartInChannel()
        ' Putting a fourth item before the closing channel tag makes the served feed differ from
        ' the three items stored at setup.
        Server.Pages("/feed.xml") = Server.Pages("/feed.xml").Replace("</channel>", RssItem("Fresh", "Tue, 03 Nov 2026 10:00:00 GMT") & "</channel>")

        Click(Window.Menu_File_Update_UpdateCurrentChannel)

        ' WaitFor is used because the list does not reach four rows by the time Click returns, and
        ' the test fails if WaitFor reports false.
        Assert.True(Dialogs.WaitFor(Function() Window.ItemsList.Items.Count = 4))
        ' The new item is the latest, so it is expected in the top row because the list is ordered
        ' newest first.
        Assert.Equal("Fresh", Titles()(0))
        ' The channel label shows its unread count in parentheses: the three seeded items plus the
        ' fresh one give Daily (4).
        Assert.Equal("Daily (4)", Window.ChannelList.Items(0).SubItems(1).Text)
        Assert.Contains("The current channel has been updated successfully!", Answers.Messages)
    End Sub

    <Fact>
    Public Sub WorkOfflineIsSavedAndStopsUpdates()
        StartInChannel()
        Window.DBFunctions.ManageFeeds.UpdateChannelProperties("Daily", Server.Url("/feed.xml"), 1, 0, 1, "Test")
        Server.Pages("/feed.xml") = Server.Pages("/feed.xml").Replace("</channel>", RssItem("Fresh", "Tue, 03 Nov 2026 10:00:00 GMT") & "</channel>")

        Click(Window.Menu_File_WorkOffline)
        ' The update check is called directly, after offline mode was switched on, to see whether
        ' that setting keeps the new item from being fetched.
        Window.DBFunctions.ManageFeeds.CheckForChannelUpdates("Test")

        Assert.True(Window.Menu_File_WorkOffline.Checked)
        ' The flag is read back from stored settings rather than from the menu, which shows that
        ' the toggle was saved.
        Assert.True(CBool(Window.SaveLoadSettingsFunctions.LoadSettings.LoadSetting("WorkOffline", False)))
        Window.DBFunctions.RetrieveData.RetrieveItemsList(1, "All Categories", "Test")
        ' UBound 3 matches the three seeded items, so the fourth item on the served feed was not
        ' stored.
        Assert.Equal(3, UBound(Window.DBFunctions.RetrieveData.ItemsListArray))
    End Sub

    <Fact>
    Public Sub CopiesChannelAndNewsItemLinks()
        StartInChannel()

        Click(Window.Menu_Edit_CopyChannelLink)
        ' The expected text is the link declared by the channel, not the feed address that was
        ' subscribed to.
        Assert.Equal("http://127.0.0.1/news/", Clipboard.GetText())

        ' With newest first, row 1 is the January item, and the context-menu command copies its
        ' link.
        Window.ItemsList.Items(1).Selected = True
        Click(Window.ItemsContextMenu_CopyNewsItemLink)
        Assert.Equal("http://127.0.0.1/news/January", Clipboard.GetText())
    End Sub

    <Fact>
    Public Sub MarksItemsChannelsAndCategories()
        StartInChannel()

        Window.ItemsList.Items(0).Selected = True
        Window.ItemsList.Items(1).Selected = True
        ' Rows 0 and 1 are marked read. The expected arrays show image index 1 as the read icon
        ' and 0 as the unread one.
        Click(Window.ItemsContextMenu_MarkNewsItemsAsRead)
        Assert.Equal({1, 1, 0}, Window.ItemsList.Items.Cast(Of ListViewItem).Select(Function(i) i.ImageIndex))
        ' One of the three items stays unread, so the label drops to Daily (1), and the stored
        ' count agrees.
        Assert.Equal("Daily (1)", Window.ChannelList.Items(0).SubItems(1).Text)
        Assert.Equal(1, UnreadInDatabase())

        ' Marking the whole channel unread resets every row to image 0 with bold text, and the
        ' count goes back to 3.
        Click(Window.Menu_Edit_MarkAsReadUnread_MarkChannelAsUnread)
        Assert.Equal({0, 0, 0}, Window.ItemsList.Items.Cast(Of ListViewItem).Select(Function(i) i.ImageIndex))
        Assert.True(Window.ItemsList.Items(0).Font.Bold)
        Assert.Equal("Daily (3)", Window.ChannelList.Items(0).SubItems(1).Text)

        Click(Window.ChannelsContextMenu_MarkChannelAsRead)
        ' With nothing unread, the label carries no count in parentheses at all.
        Assert.Equal("Daily", Window.ChannelList.Items(0).SubItems(1).Text)
        Assert.Equal(0, UnreadInDatabase())

        Click(Window.Menu_Edit_MarkAsReadUnread_MarkCategoryAsUnread)
        Assert.Equal("Daily (3)", Window.ChannelList.Items(0).SubItems(1).Text)
        ' Row 2 is checked after each category command to show that the open item list is
        ' refreshed, not only the counts.
        Assert.Equal(0, Window.ItemsList.Items(2).ImageIndex)
        Click(Window.Menu_Edit_MarkAsReadUnread_MarkCategoryAsRead)
        Assert.Equal(0, UnreadInDatabase())
        Assert.Equal(1, Window.ItemsList.Items(2).ImageIndex)
    End Sub

    <Fact>
    Public Sub MarksAStickyNewsCategory()
        AddNewsChannel()
        Dim Setup As New DB.Functions
        Setup.ManageFeeds.AddNewStickyNewsCategory("Keep")
        Setup.ManageFeeds.CopyToStickyNews(1, 1)
        Setup.ManageFeeds.CopyToStickyNews(2, 1)
        ' The sticky category and its two copies were written before Start, so the window loads
        ' them from storage.
        Start()
        Click(Window.StickyNewsTab)
        Window.StickyNewsCategoryList.Items(0).Selected = True
        ' DoEvents lets the selection change be handled, so the items list shows the sticky
        ' category's items before the command runs.
        Application.DoEvents()

        Click(Window.StickyNewsCategoriesContextMenu_MarkStickyNewsCategoryAsRead)
        Assert.Equal("Keep", Window.StickyNewsCategoryList.Items(0).SubItems(1).Text)
        Assert.Equal({1, 1}, Window.ItemsList.Items.Cast(Of ListViewItem).Select(Function(i) i.ImageIndex))
        ' The channel's unread count drops from 3 to 1, so the two sticky copies share their read
        ' state with two of the channel's items.
        Assert.Equal(1, UnreadInDatabase())

        Click(Window.Menu_Edit_MarkAsReadUnread_MarkStickyNewsCategoryAsUnread)
        Assert.Equal("Keep (2)", Window.StickyNewsCategoryList.Items(0).SubItems(1).Text)
        ' Marking the sticky category unread brings both the sticky label and the stored channel
        ' count back up.
        Assert.Equal(3, UnreadInDatabase())
    End Sub

    <Fact>
    Public Sub AsksBeforeMarkingWhenTheConfirmationIsChecked()
        StartInChannel()
        ' Checking the second entry of the confirmations list makes the command ask first.
        ' Answering No must leave all three items unread.
        Window.objPreferencesWindow.PW_lstGeneral_Confirmations.SetItemChecked(1, True)
        Answers.MessageButton = "No"

        Click(Window.Menu_Edit_MarkAsReadUnread_MarkChannelAsRead)

        Assert.Equal({"Are you sure you would like to mark this channel as read?"}, Answers.Messages)
        Assert.Equal(3, UnreadInDatabase())
    End Sub

    <Fact>
    Public Sub MenuShortcutsRunTheShownItemFromTheWindow()
        StartInChannel()

        ' F11 toggles the left pane and stores its state as text, so the setting reads back as the
        ' string False.
        Press(Keys.F11)
        Assert.False(Window.LeftPane.Visible)
        Assert.Equal("False", Window.SaveLoadSettingsFunctions.LoadSettings.LoadSetting("ShowLeftPanel", True))
        Press(Keys.F11)
        Assert.True(Window.LeftPane.Visible)

        ' Ctrl+Shift+R also belongs to the hidden Mark StickyNews Category As Read.
        Press(Keys.Control Or Keys.Shift Or Keys.R)
        ' The shortcut still marks the open channel read, so the shown menu item wins over the
        ' hidden one that shares the key.
        Assert.Equal("Daily", Window.ChannelList.Items(0).SubItems(1).Text)
        Assert.Equal(0, UnreadInDatabase())
    End Sub

    <Fact>
    Public Sub ToolbarButtonRunsItsCommandAndItsArrowOpensTheDropDown()
        StartInChannel()
        ' The New button's ToolItem is a ToolStripMenuItem. Its Bounds are used below to hit
        ' either the button body or its arrow.
        Dim NewButton As ToolStripMenuItem = CType(Window.StandardToolbar_NewButton.ToolItem, ToolStripMenuItem)
        ' The value is nullable so the test can tell the wizard never showing (Nothing) apart from
        ' it showing with the drop-down open or closed.
        Dim DroppedWithWizard As Boolean? = Nothing
        Answers.WhenShown(Of AddNewChannel)(Sub(d)
                                                 DroppedWithWizard = NewButton.DropDown.Visible
                                                 d.Close()
                                             End Sub)

        ' Four pixels from the left edge lands on the button body, which opens AddNewChannel with
        ' the drop-down still closed.
        ClickAt(Window.StandardToolbar, New Drawing.Point(NewButton.Bounds.Left + 4, NewButton.Bounds.Top + 8))
        Assert.Equal(False, DroppedWithWizard)

        DroppedWithWizard = Nothing
        ' Three pixels from the right edge lands on the arrow, which only opens the drop-down.
        ' DroppedWithWizard staying Nothing shows that the wizard did not appear.
        ClickAt(Window.StandardToolbar, New Drawing.Point(NewButton.Bounds.Right - 3, NewButton.Bounds.Top + 8))
        Assert.True(NewButton.DropDown.Visible)
        Assert.Null(DroppedWithWizard)
        ' Hiding the drop-down leaves no open menu behind when Dispose closes the window.
        NewButton.HideDropDown()
    End Sub

    <Fact>
    Public Sub CommandsWithNothingSelectedChangeNothing()
        AddNewsChannel()
        Start()

        ' With no category or channel chosen, each of these commands must change no unread count,
        ' show no message and leave no extra form open.
        For Each Item As NETXP.Controls.Bars.CommandBarItem In {Window.Menu_File_Update_UpdateCurrentChannel, Window.Menu_Edit_CopyNewsItemLink,
                Window.Menu_Edit_MarkAsReadUnread_MarkNewsItemAsRead, Window.Menu_Edit_MarkAsReadUnread_MarkChannelAsRead,
                Window.Menu_Edit_MarkAsReadUnread_MarkCategoryAsRead, Window.Menu_Edit_MarkAsReadUnread_MarkStickyNewsCategoryAsRead}
            Click(Item)
        Next

        Assert.Equal(3, UnreadInDatabase())
        Assert.Empty(Answers.Messages)
        ' Only MainWindow remains open, so none of the commands left a dialog behind.
        Assert.Equal(1, Application.OpenForms.Count)
    End Sub

    ''' <summary>A key as the message loop hands it on from the focused items list.</summary>
    Private Sub Press(ByVal Key As Keys)
        ' &H100 is WM_KEYDOWN. Its wParam carries only the key code, with the modifiers masked off
        ' by KeyCode, while the full key including modifiers goes in as keyData.
        Dim Message As Message = Message.Create(Window.ItemsList.Handle, &H100, CType(Key And Keys.KeyCode, IntPtr), IntPtr.Zero)
        ' ProcessCmdKey is protected on Control, and it passes an unhandled key up the parent
        ' chain, so the window's shortcuts receive it as if the list had focus.
        GetType(Control).GetMethod("ProcessCmdKey", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Window.ItemsList, {Message, Key})
        Application.DoEvents()
    End Sub

    ''' <summary>A left click at a point of a bar, as the bar receives it from the mouse.</summary>
    Private Shared Sub ClickAt(ByVal Bar As ToolStrip, ByVal At As Drawing.Point)
        For Each Handler As String In {"OnMouseMove", "OnMouseDown", "OnMouseUp"}
            ' The move is sent first with no button so the strip can track the hovered item; down
            ' and up then carry the left button at the same point.
            GetType(ToolStrip).GetMethod(Handler, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Bar, {New MouseEventArgs(If(Handler = "OnMouseMove", MouseButtons.None, MouseButtons.Left), 1, At.X, At.Y, 0)})
        Next
        Application.DoEvents()
    End Sub

End Class
