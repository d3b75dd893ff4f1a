Imports Xunit
Imports System.Windows.Forms
Imports WelnoTro

''' <summary>The jobs of the start, the wizard, the views and the dialogs.</summary>
Public Class MainWindowTests
    Inherits WindowTest

    ''' <summary>
    ''' Deleting the user folder before Start makes this a first run. The answer registered next
    ''' drives the Welcome wizard once it has shown.
    ''' </summary>
    <Fact>
    Public Sub FirstRunCopiesDefaultsAndImportsTickedChannel()
        IO.Directory.Delete(Folder, True)
        Server.Pages("/first.xml") = RssFeed("First", RssItem("Hello", "Mon, 02 Nov 2026 10:00:00 GMT"))
        Answers.WhenShown(Of Welcome)(
            Sub(Wizard)
                ' Entry 1 of the wizard's list is pointed at the local feed with its single item,
                ' so the import reads from the test server.
                Wizard.News(1).Link = Server.Url("/first.xml")
                Wizard.WW_cmdNext.PerformClick()
                ' The channel is chosen, then ticked with its selection unchanged, as the space bar does.
                Wizard.WW_lstChannels.SelectedIndex = 0
                Wizard.WW_lstChannels.SetItemChecked(0, True)
                Wizard.WW_cmdNext.PerformClick()
                ' WaitFor pumps messages for up to 30 seconds until Next is enabled again, since
                ' PerformClick on a disabled button does nothing.
                Dialogs.WaitFor(Function() Wizard.WW_cmdNext.Enabled, 30)
                Wizard.WW_cmdNext.PerformClick()
            End Sub)

        Start()

        ' Comparing with a one-element array proves that exactly one message box came up during
        ' the whole start.
        Assert.Equal({"Your selected channels have been imported successfully!"}, Answers.Messages)
        Assert.True(IO.File.Exists(IO.Path.Combine(Folder, "Database", "Database.twn")))
        Assert.True(IO.File.Exists(IO.Path.Combine(Folder, "Templates", "Default.html")))
        Assert.Equal({"News"}, Window.ChannelCategoriesCombo.Items.Cast(Of String))
        Window.ChannelCategoriesCombo.SelectedIndex = 0
        ' Column 1 of a channel row holds the title followed by its unread count in parentheses,
        ' here 1 for the one imported item.
        Assert.Equal("BBC News (1)", Window.ChannelList.Items(0).SubItems(1).Text)
        Assert.True(Window.Enabled)
    End Sub

    <Fact>
    Public Sub WindowStartedAsByApplicationRunTakesClicks()
        ' Application.Run gives the form its context before showing it; under Mono such a form keeps
        ' the native state it was created with. Run itself is not called, as its end spoils the next tests.
        Dim Context As Reflection.FieldInfo = GetType(Form).GetField("context", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Window = New MainWindow
        Context.SetValue(Window, New ApplicationContext)
        Window.Show()
        Application.DoEvents()
        Context.SetValue(Window, Nothing)

        ' A click reaches the window only when Mono's own record of it is enabled.
        Dim Native As Type = GetType(Form).Assembly.GetType("System.Windows.Forms.Hwnd")
        ' Hwnd.ObjectFromHandle maps the window's handle to Mono's internal record, whose Enabled
        ' property is read by reflection.
        Assert.True(CBool(Native.GetProperty("Enabled").GetValue(Native.GetMethod("ObjectFromHandle").Invoke(Nothing, {Window.Handle}))))
    End Sub

    <Fact>
    Public Sub BrowsesCategoryChannelAndItem()
        ' StartInChannel leaves the channel Daily open with three unread items, listed as
        ' November, January, Winter.
        StartInChannel()

        Assert.Equal("Daily (3)", Window.ChannelList.Items(0).SubItems(1).Text)
        Assert.Equal({"November", "January", "Winter"}, Titles())
        ' Image index 0 marks an unread row. Opening it switches the row to 1 and removes the
        ' bold.
        Assert.Equal(0, Window.ItemsList.Items(0).ImageIndex)

        Window.ItemsList.Items(0).Selected = True
        Click(Window.ItemsList)

        ' ItemsListArray is read at index 1 for the first row. Opening the item writes its page as
        ' Cache/<ItemID>.html in the user folder.
        Dim Page As String = IO.Path.Combine(Folder, "Cache", Window.DBFunctions.RetrieveData.ItemsListArray(1).ItemID & ".html")
        Assert.True(IO.File.Exists(Page))
        Assert.Contains("Text of November", Window.BrowserControl.Text)
        Assert.Equal(1, Window.ItemsList.Items(0).ImageIndex)
        Assert.False(Window.ItemsList.Items(0).Font.Bold)
        ' Reading one item takes the count from 3 to 2, both in the channel row and in the
        ' database.
        Assert.Equal("Daily (2)", Window.ChannelList.Items(0).SubItems(1).Text)
        Assert.Equal(2, UnreadInDatabase())
    End Sub

    <Fact>
    Public Sub EnclosureMenuServesTheOpenArticleAndBlocksUnsafeTypes()
        ' Row 0 is Setup, whose .EXE octet-stream enclosure is the kind the box blocks. Row 1 is
        ' Song, with an MP3 enclosure.
        StartInChannel(RssItem("Setup", "Mon, 02 Nov 2026 10:00:00 GMT", "<enclosure url=""http://127.0.0.1/SETUP.EXE"" length=""1"" type=""application/octet-stream"" />") &
                       RssItem("Song", "Sun, 01 Nov 2026 10:00:00 GMT", "<enclosure url=""http://127.0.0.1/song.mp3"" length=""1"" type=""audio/mpeg"" />"))
        Window.objPreferencesWindow.PW_chkAdvanced_BlockAccessToUnsafeEnclosures.Checked = True
        Dim Enclosures As ToolStripDropDownItem = CType(Window.Browser_EnclosureButton.ToolItem, ToolStripDropDownItem)

        Window.ItemsList.Items(0).Selected = True
        Click(Window.ItemsList)
        ' The menu's state is read while the drop-down is open, and the drop-down is hidden before
        ' each change.
        Enclosures.ShowDropDown()
        Assert.False(Window.Browser_AttachmentItem.Enabled)
        Enclosures.HideDropDown()
        ' Unticked, the box blocks nothing, not even the file it blocked a moment ago.
        Window.objPreferencesWindow.PW_chkAdvanced_BlockAccessToUnsafeEnclosures.Checked = False
        Enclosures.ShowDropDown()
        Assert.True(Window.Browser_AttachmentItem.Enabled)
        Enclosures.HideDropDown()
        ' The box is ticked again so the MP3 check below shows the enclosure is allowed on its own
        ' merits, not because blocking is off.
        Window.objPreferencesWindow.PW_chkAdvanced_BlockAccessToUnsafeEnclosures.Checked = True

        Window.ItemsList.Items(0).Selected = False
        Window.ItemsList.Items(1).Selected = True
        Click(Window.ItemsList)

        ' With no row selected, the menu still serves the article on the page.
        Window.ItemsList.SelectedItems.Clear()
        Enclosures.ShowDropDown()
        Assert.True(Window.Browser_AttachmentItem.Enabled)
        Enclosures.HideDropDown()

        Click(Window.SearchTab)
        ' Switching to the search tab disables the enclosure button itself.
        Assert.False(Window.Browser_EnclosureButton.Enabled)
    End Sub

    <Fact>
    Public Sub SearchListsMatchingItems()
        AddNewsChannel()
        Start()

        Click(Window.SearchTab)
        ' "er" matches November and Winter but not January. Whichever item is opened from row 1 is
        ' therefore left out of the later "uar" search, which matches only January.
        Window.SearchTextbox.Text = "er"
        Window.SearchButton.PerformClick()
        Window.ItemsList.Items(1).Selected = True
        Click(Window.ItemsList)
        Window.SearchTextbox.Text = "uar"
        Window.SearchButton.PerformClick()
        ' The article opened from the first results is not among these, so Mail has none to send.
        Click(Window.Browser_MailButton)
        ' An index of -1 means no row of the current results is the open article.
        Assert.Equal(-1, Window.CurrentItemListIndex)

        Assert.True(Window.SearchPanel.Visible)
        Assert.Equal("» New Search", Window.QuickLinkLabel1.Text)
        Assert.Equal({"January"}, Titles())
        Assert.Equal("Search Results (uar)", Window.ItemsHeaderLabel.Text)
    End Sub

    <Fact>
    Public Sub ContentCaptionNamesTheView()
        Start()
        Assert.Equal("Channels", Window.ContentBlock.Text)
        Click(Window.StickyNewsTab)
        Assert.Equal("StickyNews", Window.ContentBlock.Text)
        Click(Window.SearchTab)
        Assert.Equal("Search", Window.ContentBlock.Text)
    End Sub

    <Fact>
    Public Sub ListAndPageFillTheirPanesAsTheWindowOrLeftPaneChanges()
        Start()
        Window.Size = New Drawing.Size(1200, 800)
        Application.DoEvents()

        ' The list's pane must be half the right pane's height, within one pixel to allow for
        ' integer halving.
        Assert.InRange(Window.ItemsPane.Height, Window.RightPane.Height \ 2 - 1, Window.RightPane.Height \ 2 + 1)
        ' The list stops 5 pixels short of its pane's right edge and 8 short of its bottom. The
        ' page leaves 5 and 9.
        Assert.Equal({Window.ItemsPane.Width - 5, Window.ItemsPane.Height - 8}, {Window.ItemsList.Right, Window.ItemsList.Bottom})
        Assert.Equal(Window.ItemsPane.Width - 5, Window.ItemsHeader.Right)
        Assert.Equal({Window.BrowserPane.Width - 5, Window.BrowserPane.Height - 9}, {Window.BrowserControl.Right, Window.BrowserControl.Bottom})
        Assert.Equal(Window.BrowserPane.Width - 5, Window.BrowserHeader.Right)

        ' The right pane changes size with the window's size unchanged.
        For Each Shown As Boolean In {False, True}
            ' The left pane starts shown, so the first click hides it and the second brings it
            ' back. After each click, the list and page must match their panes' new widths.
            Click(Window.Menu_View_ShowLeftPanel)
            Assert.Equal(Shown, Window.LeftPane.Visible)
            Assert.Equal({Window.ItemsPane.Width - 5, Window.BrowserPane.Width - 5}, {Window.ItemsList.Right, Window.BrowserControl.Right})
        Next
    End Sub

    <Fact>
    Public Sub AddsStickyNewsCategoryCopiesAndListsIt()
        StartInChannel()
        ' The answer names the category and confirms it once the dialog has shown.
        Answers.WhenShown(Of AddNewCategory)(Sub(d)
                                                  d.NC_txtCategoryName.Text = "Keep"
                                                  d.NC_cmdOk.PerformClick()
                                              End Sub)
        Click(Window.Menu_File_New_NewStickyNewsCategory)
        Assert.Equal("Keep", Window.StickyNewsCategoryList.Items(0).SubItems(1).Text)
        ' With a sticky category present, copying to sticky news becomes available.
        Assert.True(Window.Menu_Edit_CopyToStickyNews.Enabled)

        Click(Window.ChannelsTab)
        Window.ItemsList.Items(0).Selected = True
        Window.ItemsList.Items(1).Selected = True
        ' Items(0) of the copy menu is the category just made. Both selected rows, November and
        ' January, are copied, which gives Keep (2).
        Click(Window.Menu_Edit_CopyToStickyNews.Items(0))

        Click(Window.StickyNewsTab)
        Assert.Equal("Keep (2)", Window.StickyNewsCategoryList.Items(0).SubItems(1).Text)
        Window.StickyNewsCategoryList.Items(0).Selected = True
        ' DoEvents lets the selection change fill the item list before its titles are read.
        Application.DoEvents()
        Assert.Equal({"November", "January"}, Titles())
        Assert.Equal("» Mark All Items Read", Window.QuickLinkLabel2.Text)
    End Sub

    <Fact>
    Public Sub SortAndFilterChangeTheListAndAreKept()
        StartInChannel()

        ' Sorting by title gives Winter, November, January here, which is reverse alphabetical
        ' order.
        Click(Window.Menu_View_Sort_Title)
        Assert.Equal({"Winter", "November", "January"}, Titles())

        ' Row 1, November, is opened and so becomes read. Hiding read items then leaves Winter and
        ' January, still in title order.
        Window.ItemsList.Items(1).Selected = True
        Click(Window.ItemsList)
        Click(Window.FilterToolbar_FiltersButton_HideReadNewsItems)
        Assert.Equal({"Winter", "January"}, Titles())

        ' The second Start builds a new window from the saved settings. Both the menu and the
        ' toolbar must show the title sort and the filter, and the date sort must be unticked.
        Start()
        Assert.True(Window.Menu_View_Sort_Title.Checked)
        Assert.True(Window.FilterToolbar_SortButton_SortTitle.Checked)
        Assert.False(Window.Menu_View_Sort_Date.Checked)
        Assert.True(Window.Menu_View_Filters_HideReadNewsItems.Checked)
        Window.ChannelCategoriesCombo.SelectedIndex = 0
        Window.ChannelList.Items(0).Selected = True
        Application.DoEvents()
        Assert.Equal({"Winter", "January"}, Titles())
    End Sub

    <Fact>
    Public Sub PreferencesAreSavedAndRestored()
        Start()
        With Window.objPreferencesWindow
            .PW_chkAppearance_ShowGridLines.Checked = True
            .PW_chkReading_OpenItemLinkInsteadOfDescription.Checked = True
            .PW_Advanced_numUpdateFrequency.Value = 45
            ' Only confirmations 1 and 4 stay ticked. Or evaluates both comparisons, which does no
            ' harm here.
            For i As Integer = 0 To .PW_lstGeneral_Confirmations.Items.Count - 1
                .PW_lstGeneral_Confirmations.SetItemChecked(i, i = 1 Or i = 4)
            Next
        End With
        ' The test relies on closing the window to store these preferences before the second Start
        ' reads them back.
        Window.Close()

        Start()

        With Window.objPreferencesWindow
            Assert.True(.PW_chkAppearance_ShowGridLines.Checked)
            Assert.True(.PW_chkReading_OpenItemLinkInsteadOfDescription.Checked)
            ' The expected value is written 45D because NumericUpDown.Value is a Decimal.
            Assert.Equal(45D, .PW_Advanced_numUpdateFrequency.Value)
            Assert.Equal({1, 4}, .PW_lstGeneral_Confirmations.CheckedIndices.Cast(Of Integer))
        End With
        Assert.True(Window.ItemsList.GridLines)
    End Sub

    <Fact>
    Public Sub AddNewChannelWizardTakesAFeedAddressAndKeepsApostrophes()
        AddNewsChannel()
        ' The feed title uses the &apos; entity while the item title has a literal apostrophe.
        ' Both must come through as plain apostrophes.
        Server.Pages("/other.xml") = RssFeed("Tom&apos;s Shed", RssItem("Don't oil the saw", "Mon, 02 Nov 2026 10:00:00 GMT"))
        Start()
        ' Category 1, which the check below shows is Sports, is selected, so the new channel
        ' should land in it and stay shown.
        Window.ChannelCategoriesCombo.SelectedIndex = 1
        Dim TitleShown As String = ""
        Answers.WhenShown(Of AddNewChannel)(
            Sub(Wizard)
                Wizard.ANC_optEnterURL.Checked = True
                Dim Focused As Control = Wizard.ActiveControl
                ' ProcessDialogKey returns True when the form handles the key. For Tab, the
                ' changed active control shows that focus moved.
                Assert.True(CBool(GetType(Form).GetMethod("ProcessDialogKey", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Wizard, {Keys.Tab})))
                Assert.NotSame(Focused, Wizard.ActiveControl)
                Wizard.ANC_cmdNextButton.PerformClick()
                ' The test server does not listen on port 1. This Next must therefore leave the
                ' wizard on the same page with the address as typed.
                Wizard.ANC_txtEnterFeedURL.Text = "https://127.0.0.1:1/feed.xml"
                Wizard.ANC_cmdNextButton.PerformClick()
                Assert.Equal("https://127.0.0.1:1/feed.xml", Wizard.ANC_txtEnterFeedURL.Text)
                Wizard.ANC_txtEnterFeedURL.Text = Server.Url("/other.xml")
                Wizard.ANC_cmdNextButton.PerformClick()
                ' The title page is filled from the feed, so this captures the decoded title
                ' before it is saved.
                TitleShown = Wizard.ANC_txtEnterFeedTitle.Text
                Wizard.ANC_cmdNextButton.PerformClick()
                Wizard.ANC_cmdNextButton.PerformClick()
            End Sub)

        Click(Window.Menu_File_New_NewChannel)

        Assert.Equal("Tom's Shed", TitleShown)
        Assert.Equal("Sports", Window.ChannelCategoriesCombo.Text)
        Assert.Equal("Tom's Shed (1)", Window.ChannelList.Items(0).SubItems(1).Text)
        Assert.True(Window.ChannelList.Items(0).Selected)
        ' The database keeps the decoded title too, as does the item title read below.
        Assert.Equal("Tom's Shed", Window.DBFunctions.RetrieveData.ChannelListArray(1).Title)
        Assert.Equal({"Don't oil the saw"}, Titles())
        Assert.Equal("Don't oil the saw", Window.DBFunctions.RetrieveData.ItemsListArray(1).Title)
    End Sub

    <Fact>
    Public Sub AddNewChannelWizardFindsAPagesFeeds()
        Server.Pages("/other.xml") = RssFeed("Other Feed", RssItem("Story", "Mon, 02 Nov 2026 10:00:00 GMT"))
        ' The page contains <html, so the server sends it as text/html. Its alternate link names
        ' the feed Site News and points at /other.xml.
        Server.Pages("/site") = "<html><head><link rel=""alternate"" type=""application/rss+xml"" title=""Site News"" href=""" & Server.Url("/other.xml") & """></head><body></body></html>"
        AddNewsChannel()
        Start()
        Window.ChannelCategoriesCombo.SelectedIndex = 0
        Dim Found As String = ""
        Answers.WhenShown(Of AddNewChannel)(
            Sub(Wizard)
                Wizard.ANC_optCheckWebsite.Checked = True
                Wizard.ANC_cmdNextButton.PerformClick()
                ' As in the address test, an unreachable site leaves both the text and the wizard
                ' page unchanged.
                Wizard.ANC_txtEnterWebsiteURL.Text = "https://127.0.0.1:1/site"
                Wizard.ANC_cmdNextButton.PerformClick()
                Assert.Equal("https://127.0.0.1:1/site", Wizard.ANC_txtEnterWebsiteURL.Text)
                Wizard.ANC_txtEnterWebsiteURL.Text = Server.Url("/site")
                Wizard.ANC_cmdNextButton.PerformClick()
                Found = Wizard.ANC_lvwWebfeedsFound.Items(0).Text
                Wizard.ANC_lvwWebfeedsFound.Items(0).Selected = True
                Wizard.ANC_cmdNextButton.PerformClick()
                Wizard.ANC_cmdNextButton.PerformClick()
                Wizard.ANC_cmdNextButton.PerformClick()
            End Sub)

        Click(Window.Menu_File_New_NewChannel)

        Assert.Equal("Site News", Found)
        ' The new channel is listed after Daily under the feed's own title, Other Feed, not the
        ' link's title Site News.
        Assert.Equal({"Daily (3)", "Other Feed (1)"}, Window.ChannelList.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(1).Text))
    End Sub

    <Fact>
    Public Sub DialogsDoTheirJobs()
        StartInChannel()

        Answers.WhenShown(Of RenameCategory)(Sub(d)
                                                  d.RC_txtNewCategoryName.Text = "Headlines"
                                                  d.RC_cmdOk.PerformClick()
                                              End Sub)
        Click(Window.Menu_Edit_RenameCategory)
        Assert.Equal("Headlines", Window.ChannelCategoriesCombo.Items(0))

        Answers.WhenShown(Of ChannelProperties)(Sub(d)
                                                     d.CP_txtChannelTitle.Text = "Renamed"
                                                     d.CP_cmdApplySettings.PerformClick()
                                                     d.CP_cmdClose.PerformClick()
                                                 End Sub)
        Click(Window.Menu_View_ChannelProperties)
        ' The properties are read back from the database, not from the screen, to prove that Apply
        ' stored the new title.
        Window.DBFunctions.RetrieveData.RetrieveChannelProperties(1, "Test")
        Assert.Equal("Renamed", Window.DBFunctions.RetrieveData.ChannelPropertiesArray(0).Title)

        Answers.WhenShown(Of MoveChannel)(Sub(d)
                                               d.MC_cmbChooseNewFeedCategory.SelectedIndex = 1
                                               d.MC_cmdOk.PerformClick()
                                           End Sub)
        Click(Window.Menu_Edit_MoveChannel)
        ' Category 1 is opened to find the moved channel, now named Renamed, with its 3 unread
        ' items.
        Window.ChannelCategoriesCombo.SelectedIndex = 1
        Assert.Equal("Renamed (3)", Window.ChannelList.Items(0).SubItems(1).Text)

        Dim AboutShown As Boolean = False
        Answers.WhenShown(Of AboutWindow)(Sub(d)
                                               ' The flag is set inside the answer and read after
                                               ' the click.
                                               AboutShown = True
                                               d.AW_cmdOk.PerformClick()
                                           End Sub)
        Click(Window.Menu_Help_About)
        Assert.True(AboutShown)
    End Sub

    <Fact>
    Public Sub ClosedDialogsAreDisposedAndLeaveNothingForTheFinalizer()
        StartInChannel()
        Dim Shown As New List(Of Form)
        Dim CloseIt As Action(Of Form) = Sub(d)
                                             Shown.Add(d)
                                             d.Close()
                                         End Sub
        ' WhenShown returns the same Dialogs, so the answers chain. Each answer records its dialog
        ' and closes it.
        Answers.WhenShown(Of AddNewCategory)(CloseIt).WhenShown(Of RenameCategory)(CloseIt).WhenShown(Of MoveChannel)(CloseIt).WhenShown(Of AboutWindow)(CloseIt) _
            .WhenShown(Of ChannelProperties)(CloseIt).WhenShown(Of RegisterWindow)(CloseIt).WhenShown(Of AddNewChannel)(CloseIt)

        ' There are eight menu items but only seven answers, because AddNewCategory answers both
        ' the new category item and the new sticky news category item. That gives eight recorded
        ' forms.
        For Each Item As NETXP.Controls.Bars.CommandBarItem In {Window.Menu_File_New_NewCategory, Window.Menu_Edit_RenameCategory, Window.Menu_Edit_MoveChannel,
                Window.Menu_View_ChannelProperties, Window.Menu_Help_Register, Window.Menu_File_New_NewChannel, Window.Menu_Help_About, Window.Menu_File_New_NewStickyNewsCategory}
            Click(Item)
        Next
        ' Answers is disposed before the window closes, so its timer stops looking at forms.
        Answers.Dispose()
        Window.Close()

        Assert.Equal(8, Shown.Count)
        Assert.All(Shown, Sub(d) Assert.True(d.IsDisposed))
        ' Under Mono a form or control left undisposed is disposed by its finalizer, and a throw there ends the run.
        GC.Collect()
        GC.WaitForPendingFinalizers()
    End Sub

    <Fact>
    Public Sub ChannelPropertiesKeepsEditingTheChannelItRenamed()
        Server.Pages("/kitchen.xml") = RssFeed("Kitchen Log", RssItem("Soup", "Mon, 02 Nov 2026 10:00:00 GMT"))
        AddNewsChannel()
        ' Two channels are added directly through the database with the same address and title;
        ' they differ only in the fourth argument.
        With New DB.Functions().ManageFeeds
            .AddNewChannel(Server.Url("/kitchen.xml"), "Kitchen Log", 1, False, "Test")
            .AddNewChannel(Server.Url("/kitchen.xml"), "Kitchen Log", 1, True, "Test")
        End With
        Start()
        Window.ChannelCategoriesCombo.SelectedIndex = 0
        Window.ChannelList.Items(0).Selected = True
        Assert.Equal("Daily (3)", Window.ChannelList.SelectedItems(0).SubItems(1).Text)
        Answers.WhenShown(Of ChannelProperties)(Sub(d)
                                                     d.CP_txtChannelTitle.Text = "Pond Notes"
                                                     d.CP_cmdApplySettings.PerformClick()
                                                     ' The second Apply must still find the channel now
                                                     ' titled Pond Notes, and leave Kitchen Log alone.
                                                     d.CP_Numeric_MaxItems.Value = 50
                                                     d.CP_cmdApplySettings.PerformClick()
                                                     d.CP_cmdClose.PerformClick()
                                                 End Sub)

        Click(Window.Menu_View_ChannelProperties)

        ' Pond Notes now sorts after Kitchen Log and stays selected. Only one Kitchen Log row is
        ' listed.
        Assert.Equal({"Kitchen Log (1)", "Pond Notes (3)"}, Window.ChannelList.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(1).Text))
        Assert.True(Window.ChannelList.Items(1).Selected)
        ' No message box came up, so neither Apply reported an error.
        Assert.Empty(Answers.Messages)
        With Window.DBFunctions.RetrieveData
            .RetrieveChannelList(1, "Test")
            ' Pond Notes keeps the feed address of the original channel, so the rename changed
            ' only its title.
            Assert.Equal({"Kitchen Log " & Server.Url("/kitchen.xml"), "Pond Notes " & Server.Url("/feed.xml")}, .ChannelListArray.Skip(1).Select(Function(c) c.Title & " " & c.ChannelURL))
        End With
    End Sub

    <Fact>
    Public Sub RegisterRefusesAWrongKey()
        Start()
        ' The refusal comes as a message box, answered with its first button and kept in Messages.
        ' The answer then closes the dialog.
        Answers.WhenShown(Of RegisterWindow)(Sub(d)
                                                  d.RW_txtLicenseName.Text = "Some Body"
                                                  d.RW_txtLicenseKey.Text = "mikyojwub"
                                                  d.RW_cmdRegister.PerformClick()
                                                  d.Close()
                                              End Sub)

        Click(Window.Menu_Help_Register)

        Assert.Contains(Answers.Messages, Function(m) m.StartsWith("Invalid License Name and/or License Key entered!"))
        ' The empty defaults come back, so neither the license name nor the key was stored.
        Assert.Equal("", Window.SaveLoadSettingsFunctions.LoadSettings.LoadSetting("LicenseName", ""))
        Assert.Equal("", Window.SaveLoadSettingsFunctions.LoadSettings.LoadSetting("LicenseKey", ""))
    End Sub

    <Fact>
    Public Sub DeletesANewsItemAndAChannel()
        StartInChannel()
        ' Each deletion asks for confirmation, which is answered with Yes instead of the first
        ' button.
        Answers.MessageButton = "Yes"

        ' Row 2 is Winter, so November and January remain and the unread count drops from 3 to 2.
        Window.ItemsList.Items(2).Selected = True
        Click(Window.Menu_Edit_Delete_DeleteNewsItem)
        Assert.Equal({"November", "January"}, Titles())
        Assert.Equal("Daily (2)", Window.ChannelList.Items(0).SubItems(1).Text)
        Assert.Equal(2, UnreadInDatabase())

        Click(Window.Menu_Edit_Delete_DeleteChannel)
        Assert.Equal(0, Window.ChannelList.Items.Count)
        Window.DBFunctions.RetrieveData.RetrieveChannelList(1, "Test")
        ' A category with no channels leaves ChannelListArray as Nothing, not an empty array.
        Assert.Null(Window.DBFunctions.RetrieveData.ChannelListArray)
    End Sub

    <Fact>
    Public Sub AddressBarGoNavigatesAndKeepsEachAddressOnce()
        Start()
        ' Go is clicked twice with the same address. Assert.Single with a value checks that
        ' exactly one entry equals it, so the address was not added twice.
        Window.Browser_AddressBar.ComboText = "http://127.0.0.1/page"

        Click(Window.Browser_GoButton)
        Click(Window.Browser_GoButton)

        Assert.Equal("http://127.0.0.1/page", Window.BrowserControl.LocationURL)
        Assert.Single(Window.Browser_AddressBar.Items.Cast(Of String), "http://127.0.0.1/page")
    End Sub

    <Fact>
    Public Sub INIFilesGivesTheDefaultForWhatIsMissing()
        Dim INI As New INIFiles
        Dim File As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "_Default", "Webfeeds", "International.ini")

        ' Sport/Count in the shipped file is 1. A missing file, a missing section or a missing key
        ' each fall back to the given default.
        Assert.Equal("1", INI.ReadFromINI(File, "Sport", "Count", "0"))
        Assert.Equal("none", INI.ReadFromINI(File & ".missing", "Sport", "Count", "none"))
        Assert.Equal("none", INI.ReadFromINI(File, "NoSection", "Count", "none"))
        Assert.Equal("none", INI.ReadFromINI(File, "Sport", "NoKey", "none"))
    End Sub

End Class
