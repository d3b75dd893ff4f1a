Imports Xunit
Imports Mono.Data.Sqlite

''' <summary>
''' xUnit builds a new instance for each test, so every test gets its own folder, DB.Functions and
''' feed server, and Dispose runs after each one.
''' </summary>
Public Class DBTests
    Implements IDisposable

    ''' <summary>
    ''' A field initializer, so it runs once per test. The tests read the database at
    ''' Database/Database.twn under this folder, and RetrieveItemWritesThePage expects item pages
    ''' under Cache.
    ''' </summary>
    Private ReadOnly Folder As String = ResetUserFolder()
    Private ReadOnly DBFunctions As New DB.Functions
    ''' <summary>
    ''' Tests set the text a path returns with Server.Pages(path) and pass Server.Url(path) as the
    ''' channel's address.
    ''' </summary>
    Private ReadOnly Server As New FeedServer

    Public Sub Dispose() Implements IDisposable.Dispose
        Server.Dispose()
    End Sub

    ''' <summary>The first value of a query, run on the database file with parameters @p0, @p1, ...</summary>
    Private Function Scalar(ByVal Query As String, ByVal ParamArray Values As Object()) As Object
        ' Reads the file directly through SQLite rather than through DB, so assertions see what
        ' was actually stored. Each call opens and closes its own connection, so no connection is
        ' held while DB runs.
        Using Connection As New SqliteConnection("Data Source=" & IO.Path.Combine(Folder, "Database", "Database.twn") & ";Version=3")
            Connection.Open()
            Using Command As New SqliteCommand(Query, Connection)
                ' Values bind in order: Scalar("... @p0 AND ... @p1", x, y) binds x to @p0 and y
                ' to @p1.
                For i As Integer = 0 To Values.Length - 1
                    Command.Parameters.AddWithValue("@p" & i, Values(i))
                Next
                ' Gives the first column of the first row. SQLite integers come back as Long,
                ' which is why the assertions compare with 2L, 15L and so on.
                Return Command.ExecuteScalar()
            End Using
        End Using
    End Function

    Private Function AddCategory(ByVal Name As String) As Integer
        DBFunctions.ManageFeeds.AddNewCategory(Name)
        ' The ID is found by name, which relies on category names being unique (see
        ' CategoriesAreAddedOnce).
        Return CInt(Scalar("SELECT CategoryID FROM ChannelCategories WHERE Category = @p0", Name))
    End Function

    ''' <summary>Adds a channel as the wizard does: parse first, then store.</summary>
    Private Function AddChannel(ByVal Path As String, ByVal CategoryID As Integer) As Integer
        DBFunctions.ManageFeeds.AddNewChannel(Server.Url(Path), "Channel " & Path, CategoryID, False, "Test")
        ' A second AddChannel for a URL already stored is expected to set AddNewChannelError and
        ' add no channel (ChannelIsAddedWithItsItemsOnce).
        DBFunctions.ManageFeeds.AddNewChannel(Server.Url(Path), "Channel " & Path, CategoryID, True, "Test")
        ' The new channel's ID is looked up by its URL, so each test serves every channel from its
        ' own path.
        Return CInt(Scalar("SELECT ChannelID FROM Channels WHERE ChannelUrl = @p0", Server.Url(Path)))
    End Function

    Private Function ItemID(ByVal Title As String) As Long
        ' Takes the first matching row SQLite returns. Where two feeds carry the same titles, as
        ' in MarksReadAndUnread, this is only one of the two items.
        Return CLng(Scalar("SELECT ItemID FROM Items WHERE Title = @p0", Title))
    End Function

    Private Function ListedTitles() As String()
        ' Gives an empty array when no items list has been retrieved yet.
        If DBFunctions.RetrieveData.ItemsListArray Is Nothing Then Return New String() {}
        ' The tests read these list arrays from index 1, so element 0 is skipped here.
        Return DBFunctions.RetrieveData.ItemsListArray.Skip(1).Select(Function(i) i.Title).ToArray()
    End Function

    ''' <summary>
    ''' Counts unread items across every channel.
    ''' </summary>
    Private Function Unread() As Long
        Return CLng(Scalar("SELECT COUNT(*) FROM Items WHERE MarkAsRead = 0"))
    End Function

    Private Sub ServeThreeItems(ByVal Path As String)
        ' Dates in order: Winter is 31 Dec 2025, January is 5 Jan 2026 and November is 2 Nov 2026.
        ' Newest first this gives November, January, Winter, and by title A to Z it gives January,
        ' November, Winter. Only January passes the extra "Other", which later tests find as its
        ' category.
        Server.Pages(Path) = RssFeed("Three",
            RssItem("Winter", "Wed, 31 Dec 2025 10:00:00 GMT") &
            RssItem("January", "Mon, 05 Jan 2026 10:00:00 GMT", "", "Other") &
            RssItem("November", "Mon, 02 Nov 2026 10:00:00 GMT"))
    End Sub

    <Fact>
    Public Sub CategoriesAreAddedOnce()
        DBFunctions.ManageFeeds.AddNewCategory("News")
        ' The error flag reflects the last call: it is cleared on success and set by a duplicate
        ' name.
        Assert.False(DBFunctions.ManageFeeds.AddNewCategoryError)
        DBFunctions.ManageFeeds.AddNewCategory("News")
        Assert.True(DBFunctions.ManageFeeds.AddNewCategoryError)

        ' Sticky news categories report duplicates through the same AddNewCategoryError flag.
        DBFunctions.ManageFeeds.AddNewStickyNewsCategory("Keep")
        Assert.False(DBFunctions.ManageFeeds.AddNewCategoryError)
        DBFunctions.ManageFeeds.AddNewStickyNewsCategory("Keep")
        Assert.True(DBFunctions.ManageFeeds.AddNewCategoryError)

        DBFunctions.RetrieveData.RetrieveCategoryList("Test")
        ' Only the one category is listed, so the duplicate added no row.
        Assert.Equal({"News"}, DBFunctions.RetrieveData.CategoryListArray.Skip(1).Select(Function(c) c.Category))
        DBFunctions.RetrieveData.RetrieveStickyNewsCategoryList("Test")
        Assert.Equal({"Keep"}, DBFunctions.RetrieveData.StickyNewsCategoryListArray.Skip(1).Select(Function(c) c.Name))
    End Sub

    <Fact>
    Public Sub ChannelIsAddedWithItsItemsOnce()
        ' The channel-level extras in the third argument, a TTL of 15 and a logo image, and the
        ' first item's enclosure and source are each checked below in their own table.
        Server.Pages("/feed.xml") = RssFeed("Daily",
            RssItem("One", "Mon, 02 Nov 2026 10:00:00 GMT", "<enclosure url=""http://127.0.0.1/a.mp3"" length=""1234"" type=""audio/mpeg"" /><source url=""http://127.0.0.1/src"">Origin</source>") &
            RssItem("Two", "Tue, 03 Nov 2026 10:00:00 GMT"),
            "<ttl>15</ttl><image><url>http://127.0.0.1/logo.png</url><title>Logo</title></image>")
        Dim Category As Integer = AddCategory("News")

        Dim Channel As Integer = AddChannel("/feed.xml", Category)

        Assert.False(DBFunctions.ManageFeeds.AddNewChannelError)
        ' The stored title is the name given to AddNewChannel, not the feed's own title "Daily".
        Assert.Equal("Channel /feed.xml", Scalar("SELECT Title FROM Channels WHERE ChannelID = @p0", Channel))
        Assert.Equal(15L, Scalar("SELECT TTL FROM Channels WHERE ChannelID = @p0", Channel))
        Assert.Equal(2L, Scalar("SELECT COUNT(*) FROM Items WHERE ChannelID = @p0 AND MarkAsRead = 0", Channel))
        Assert.Equal(1234L, Scalar("SELECT Length FROM ItemEnclosures WHERE ItemID = @p0 AND Type = 'audio/mpeg'", ItemID("One")))
        Assert.Equal("Origin", Scalar("SELECT Source FROM ItemSources WHERE ItemID = @p0", ItemID("One")))
        Assert.Equal("http://127.0.0.1/logo.png", Scalar("SELECT Url FROM ChannelImages WHERE ChannelID = @p0", Channel))

        ' Adding the same URL again must set the error and leave a single channel row.
        AddChannel("/feed.xml", Category)
        Assert.True(DBFunctions.ManageFeeds.AddNewChannelError)
        Assert.Equal(1L, Scalar("SELECT COUNT(*) FROM Channels"))
    End Sub

    <Fact>
    Public Sub UpdateStoresOnlyNewItemsAndPurgeTrims()
        Server.Pages("/feed.xml") = RssFeed("Daily", RssItem("One", "Mon, 02 Nov 2026 10:00:00 GMT") & RssItem("Two", "Tue, 03 Nov 2026 10:00:00 GMT"))
        Dim Channel As Integer = AddChannel("/feed.xml", AddCategory("News"))
        ' The feed now repeats One and Two and adds Three.
        Server.Pages("/feed.xml") = RssFeed("Daily", RssItem("One", "Mon, 02 Nov 2026 10:00:00 GMT") & RssItem("Two", "Tue, 03 Nov 2026 10:00:00 GMT") & RssItem("Three", "Wed, 04 Nov 2026 10:00:00 GMT"))

        DBFunctions.ManageFeeds.UpdateChannel(Channel, True, "", "Test")
        ' Updating twice leaves three items, not five or six: only items not yet stored are added,
        ' and an update with nothing new adds nothing.
        DBFunctions.ManageFeeds.UpdateChannel(Channel, True, "", "Test")

        Assert.False(DBFunctions.ManageFeeds.UpdateChannelError)
        Assert.Equal(3L, Scalar("SELECT COUNT(*) FROM Items"))

        ' The arguments are title, URL, TTL, item limit and channel (see
        ' ChannelPropertiesReadAndWrite). A limit of 2 makes the purge drop the oldest item, One
        ' of 2 Nov, leaving Two and Three.
        DBFunctions.ManageFeeds.UpdateChannelProperties("Daily", Server.Url("/feed.xml"), 0, 2, Channel, "Test")
        DBFunctions.ManageFeeds.PurgeChannel(Channel, "Test")
        Assert.Equal(2L, Scalar("SELECT COUNT(*) FROM Items"))
        Assert.Equal(0L, Scalar("SELECT COUNT(*) FROM Items WHERE Title = 'One'"))

        ' With the channel's limit set to 0, the purge is expected to fall back to the
        ' MaximumNumberOfItems setting of 1, which leaves one item.
        DBFunctions.ManageFeeds.UpdateChannelProperties("Daily", Server.Url("/feed.xml"), 0, 0, Channel, "Test")
        DBFunctions.SaveLoadSettingsFunctions.SaveSettings.SaveSetting("MaximumNumberOfItems", "", 1)
        DBFunctions.ManageFeeds.PurgeChannel(Channel, "Test")
        Assert.Equal(1L, Scalar("SELECT COUNT(*) FROM Items"))
    End Sub

    <Fact>
    Public Sub ListsCountUnreadItems()
        ServeThreeItems("/feed.xml")
        Dim Category As Integer = AddCategory("News")
        Dim Channel As Integer = AddChannel("/feed.xml", Category)
        DBFunctions.ManageFeeds.AddNewStickyNewsCategory("Keep")
        ' The 1 is taken as the ID of the sticky news category just added to the new database.
        DBFunctions.ManageFeeds.CopyToStickyNews(ItemID("Winter"), 1)
        DBFunctions.ManageFeeds.CopyToStickyNews(ItemID("January"), 1)
        ' With Winter read, the channel has 2 unread items. The sticky category holds Winter and
        ' January, and only January is unread, so its count is 1: the sticky count follows the
        ' items' own read flags.
        DBFunctions.ManageFeeds.MarkItemAsReadUnread(ItemID("Winter"), True, "Test")

        DBFunctions.RetrieveData.RetrieveChannelList(Category, "Test")
        DBFunctions.RetrieveData.RetrieveStickyNewsCategoryList("Test")

        With DBFunctions.RetrieveData.ChannelListArray(1)
            Assert.Equal(Channel, .ChannelID)
            Assert.Equal(Server.Url("/feed.xml"), .ChannelURL)
            Assert.Equal(2, .UnreadItems)
        End With
        Assert.Equal(1, DBFunctions.RetrieveData.StickyNewsCategoryListArray(1).UnreadItems)
    End Sub

    <Fact>
    Public Sub ItemsListSortsAndFilters()
        ServeThreeItems("/feed.xml")
        Dim Channel As Integer = AddChannel("/feed.xml", AddCategory("News"))
        Dim Settings As SaveLoadSettings.SaveSettings = DBFunctions.SaveLoadSettingsFunctions.SaveSettings

        DBFunctions.RetrieveData.RetrieveItemsList(Channel, "All Categories", "Test")
        Assert.Equal({"November", "January", "Winter"}, ListedTitles())
        ' January is index 2 of the newest-first list. Converting to UTC before taking the date
        ' keeps 5 Jan 2026 whatever the machine's time zone, since the feed gave 10:00 GMT.
        Assert.Equal(New Date(2026, 1, 5), DBFunctions.RetrieveData.ItemsListArray(2).PubDate.ToUniversalTime.Date)

        Settings.SaveSetting("SortTitle", "True")
        Settings.SaveSetting("SortDescending", "False")
        DBFunctions.RetrieveData.RetrieveItemsList(Channel, "All Categories", "Test")
        ' Title order, A to Z.
        Assert.Equal({"January", "November", "Winter"}, ListedTitles())

        DBFunctions.RetrieveData.RetrieveItemsList(Channel, "Other", "Test")
        ' Filtering by the category "Other" keeps only January.
        Assert.Equal({"January"}, ListedTitles())

        DBFunctions.ManageFeeds.MarkItemAsReadUnread(ItemID("January"), True, "Test")
        Settings.SaveSetting("HideReadNewsItems", "True")
        DBFunctions.RetrieveData.RetrieveItemsList(Channel, "All Categories", "Test")
        ' Hiding read items drops January while keeping title order.
        Assert.Equal({"November", "Winter"}, ListedTitles())

        ' The "r" format writes an RFC 1123 date as RSS uses. Two hours before now always falls
        ' within the last day.
        Server.Pages("/feed.xml") = RssFeed("Three", RssItem("Fresh", DateTime.UtcNow.AddHours(-2).ToString("r")))
        DBFunctions.ManageFeeds.UpdateChannel(Channel, True, "", "Test")
        Settings.SaveSetting("HideNewsItemsOlderThan1Day", "True")
        DBFunctions.RetrieveData.RetrieveItemsList(Channel, "All Categories", "Test")
        ' With HideNewsItemsOlderThan1Day on, only Fresh is expected to be listed, though the
        ' three older items are still stored.
        Assert.Equal({"Fresh"}, ListedTitles())
    End Sub

    <Fact>
    Public Sub SearchListsMatchingItemsAndTheirCategories()
        ServeThreeItems("/feed.xml")
        AddChannel("/feed.xml", AddCategory("News"))
        Dim SearchQuery As String = "WHERE (I.Title LIKE '%uar%' OR I.Description LIKE '%uar%') "

        ' The IDs are 0 here, and the fragment decides which items and categories come back.
        DBFunctions.RetrieveData.RetrieveItemsCategoryList(0, 0, "Test", SearchQuery)
        DBFunctions.RetrieveData.RetrieveItemsList(0, "All Categories", "Test", SearchQuery)

        ' Only January's category is listed, so the category list follows the search too.
        Assert.Equal({"Other"}, DBFunctions.RetrieveData.ItemsCategoryListArray.Skip(1))
        Assert.Equal({"January"}, ListedTitles())
    End Sub

    <Fact>
    Public Sub MarksReadAndUnread()
        ServeThreeItems("/a.xml")
        ServeThreeItems("/b.xml")
        Dim News As Integer = AddCategory("News")
        Dim Channel As Integer = AddChannel("/a.xml", News)
        AddChannel("/b.xml", AddCategory("Other"))
        DBFunctions.ManageFeeds.AddNewStickyNewsCategory("Keep")
        ' Two channels with three items each make six unread items. The sticky category gets the
        ' item with the highest ID, which belongs to one channel only.
        DBFunctions.ManageFeeds.CopyToStickyNews(CLng(Scalar("SELECT MAX(ItemID) FROM Items")), 1)

        DBFunctions.ManageFeeds.MarkItemAsReadUnread(ItemID("Winter"), True, "Test")
        ' 6 - 1 = 5 after one Winter is marked read.
        Assert.Equal(5L, Unread())
        DBFunctions.ManageFeeds.MarkChannelAsReadUnread(Channel, True, "Test")
        ' Channel A's three items are read, and B's three stay unread.
        Assert.Equal(3L, Unread())
        DBFunctions.ManageFeeds.MarkChannelAsReadUnread(Channel, False, "Test")
        ' Marking the channel unread also clears the earlier single mark, which brings the count
        ' back to 6.
        Assert.Equal(6L, Unread())
        DBFunctions.ManageFeeds.MarkCategoryAsReadUnread(News, True, "Test")
        ' The News category holds only channel A, so the result matches marking A.
        Assert.Equal(3L, Unread())
        Assert.Equal(0L, Scalar("SELECT COUNT(*) FROM Items WHERE ChannelID = @p0 AND MarkAsRead = 0", Channel))
        DBFunctions.ManageFeeds.MarkCategoryAsReadUnread(News, False, "Test")
        Assert.Equal(6L, Unread())
        DBFunctions.ManageFeeds.MarkStickyNewsCategoryAsReadUnread(1, True, "Test")
        ' Marking the sticky category affects only the one item copied into it.
        Assert.Equal(5L, Unread())
        DBFunctions.ManageFeeds.MarkStickyNewsCategoryAsReadUnread(1, False, "Test")
        Assert.Equal(6L, Unread())
        ' Checked after the run of category marks to show none of them set the error.
        Assert.False(DBFunctions.ManageFeeds.MarkCategoryAsReadUnreadError)
    End Sub

    <Fact>
    Public Sub StickyNewsKeepsCopies()
        ServeThreeItems("/feed.xml")
        AddChannel("/feed.xml", AddCategory("News"))
        DBFunctions.ManageFeeds.AddNewStickyNewsCategory("Keep")

        DBFunctions.ManageFeeds.CopyToStickyNews(ItemID("Winter"), 1)
        DBFunctions.ManageFeeds.CopyToStickyNews(ItemID("November"), 1)
        Assert.False(DBFunctions.ManageFeeds.CopyToStickyNewsError)
        ' Copying the same item into the same sticky category a second time sets the error.
        DBFunctions.ManageFeeds.CopyToStickyNews(ItemID("Winter"), 1)
        Assert.True(DBFunctions.ManageFeeds.CopyToStickyNewsError)

        DBFunctions.RetrieveData.RetrieveStickyNewsList(1, "All Categories", "Test")
        ' The sticky list is newest first, like the items list.
        Assert.Equal({"November", "Winter"}, ListedTitles())

        DBFunctions.ManageFeeds.RemoveFromStickyNews(1, ItemID("Winter"))
        DBFunctions.RetrieveData.RetrieveStickyNewsList(1, "All Categories", "Test")
        Assert.Equal({"November"}, ListedTitles())
        ' Removing an item from sticky news removes only the copy; all three items remain.
        Assert.Equal(3L, Scalar("SELECT COUNT(*) FROM Items"))
    End Sub

    <Fact>
    Public Sub RenamesMovesAndRemoves()
        ' Channel A's first item has an enclosure and a source, and the channel has an image, so
        ' the removals below can be checked across the linked tables.
        Server.Pages("/a.xml") = RssFeed("A", RssItem("One", "Mon, 02 Nov 2026 10:00:00 GMT", "<enclosure url=""http://127.0.0.1/a.mp3"" length=""1"" type=""audio/mpeg"" /><source url=""http://127.0.0.1/s"">S</source>") & RssItem("Two", "Tue, 03 Nov 2026 10:00:00 GMT"), "<image><url>http://127.0.0.1/i.png</url></image>")
        ServeThreeItems("/b.xml")
        Dim News As Integer = AddCategory("News")
        Dim Other As Integer = AddCategory("Other")
        Dim A As Integer = AddChannel("/a.xml", News)
        Dim B As Integer = AddChannel("/b.xml", News)
        DBFunctions.ManageFeeds.AddNewStickyNewsCategory("Keep")
        DBFunctions.ManageFeeds.CopyToStickyNews(ItemID("One"), 1)
        DBFunctions.ManageFeeds.CopyToStickyNews(ItemID("Winter"), 1)

        DBFunctions.ManageFeeds.RenameCategory(News, "Headlines", "Test")
        DBFunctions.ManageFeeds.RenameStickyNewsCategory(1, "Saved", "Test")
        ' B moves from News to Other, which RemoveCategory(Other) relies on later.
        DBFunctions.ManageFeeds.MoveChannel(B, Other)
        Assert.Equal("Headlines", Scalar("SELECT Category FROM ChannelCategories WHERE CategoryID = @p0", News))
        Assert.Equal("Saved", Scalar("SELECT Name FROM StickyNewsCategories"))
        Assert.Equal(CLng(Other), Scalar("SELECT CategoryID FROM Channels WHERE ChannelID = @p0", B))

        DBFunctions.ManageFeeds.RemoveItem(ItemID("One"), "Test")
        ' Removing One must also remove its enclosure, its source and its sticky news link, so
        ' these counts sum to 0.
        Assert.Equal(0L, Scalar("SELECT (SELECT COUNT(*) FROM ItemEnclosures) + (SELECT COUNT(*) FROM ItemSources) + (SELECT COUNT(*) FROM StickyNews WHERE CategoryID = 1 AND ItemID NOT IN (SELECT ItemID FROM Items))"))
        ' Winter's sticky link is the one left.
        Assert.Equal(1L, Scalar("SELECT COUNT(*) FROM StickyNews"))

        DBFunctions.ManageFeeds.RemoveAllItems(B, "Test")
        Assert.Equal(0L, Scalar("SELECT COUNT(*) FROM Items WHERE ChannelID = @p0", B))

        DBFunctions.ManageFeeds.RemoveChannel(A, "Test")
        ' B's items were already removed, so removing A must leave no items at all, together with
        ' no image and no channel row for A.
        Assert.Equal(0L, Scalar("SELECT (SELECT COUNT(*) FROM Items) + (SELECT COUNT(*) FROM ChannelImages) + (SELECT COUNT(*) FROM Channels WHERE ChannelID = @p0)", A))

        DBFunctions.ManageFeeds.RemoveCategory(Other, "Test")
        ' B was moved to Other, so removing Other must remove B as well, which leaves no channels.
        Assert.Equal(0L, Scalar("SELECT COUNT(*) FROM Channels"))

        ServeThreeItems("/c.xml")
        ' News keeps its ID after the rename, so it still takes new channels.
        AddChannel("/c.xml", News)
        DBFunctions.ManageFeeds.CopyToStickyNews(ItemID("Winter"), 1)
        DBFunctions.ManageFeeds.RemoveStickyNewsCategory(1)
        Assert.Equal(0L, Scalar("SELECT (SELECT COUNT(*) FROM StickyNews) + (SELECT COUNT(*) FROM StickyNewsCategories)"))
        ' Removing the sticky category removes its links and the category but leaves all three
        ' items.
        Assert.Equal(3L, Scalar("SELECT COUNT(*) FROM Items"))
        Assert.False(DBFunctions.ManageFeeds.RemoveStickyNewsCategoryError)
    End Sub

    <Fact>
    Public Sub ChannelPropertiesReadAndWrite()
        ServeThreeItems("/feed.xml")
        Dim Channel As Integer = AddChannel("/feed.xml", AddCategory("News"))

        ' Argument order is title, URL, TTL, item limit, channel.
        DBFunctions.ManageFeeds.UpdateChannelProperties("Renamed", Server.Url("/moved.xml"), 20, 50, Channel, "Test")
        DBFunctions.RetrieveData.RetrieveChannelProperties(Channel, "Test")

        ' This array is read from index 0, unlike the list arrays.
        With DBFunctions.RetrieveData.ChannelPropertiesArray(0)
            Assert.Equal("Renamed", .Title)
            Assert.Equal(Server.Url("/moved.xml"), .ChannelURL)
            Assert.Equal(20, .TTL)
            Assert.Equal(50, .MaxItems)
            ' LastUpdate is expected to be set to about the current time when the channel is
            ' added. The window allows for a slow run.
            Assert.InRange(CDate(.LastUpdate), Now.AddMinutes(-5), Now.AddMinutes(1))
        End With
    End Sub

    <Fact>
    Public Sub CheckForChannelUpdatesUpdatesDueChannels()
        Dim Category As Integer = AddCategory("News")
        Dim Due As New List(Of Integer)
        Dim NotDue As New List(Of Integer)
        ' TTL and minutes since the last update; UpdateFrequency stands for TTL 0.
        For Each Setting As Integer() In {New Integer() {5, 10}, New Integer() {60, 10}, New Integer() {0, 40}, New Integer() {0, 10}}
            ' Each channel gets its own path, such as /feed5_10.xml, because channels are found by
            ' URL.
            Dim Path As String = "/feed" & Setting(0) & "_" & Setting(1) & ".xml"
            Server.Pages(Path) = RssFeed("F", RssItem("Old", "Mon, 02 Nov 2026 10:00:00 GMT"))
            Dim Channel As Integer = AddChannel(Path, Category)
            DBFunctions.ManageFeeds.UpdateChannelProperties("F", Server.Url(Path), Setting(0), 0, Channel, "Test")
            ' Writes LastUpdate straight into the database, in the same text form JetFunctions
            ' stores, so it looks Setting(1) minutes old.
            Scalar("UPDATE Channels SET LastUpdate = @p0 WHERE ChannelID = @p1", Now.AddMinutes(-Setting(1)).ToString("yyyy-MM-dd HH:mm:ss"), Channel)
            ' After this each feed has one new item, which an update would store.
            Server.Pages(Path) = RssFeed("F", RssItem("Old", "Mon, 02 Nov 2026 10:00:00 GMT") & RssItem("New", "Tue, 03 Nov 2026 10:00:00 GMT"))
            ' Due cases: TTL 5 last updated 10 minutes ago (10 >= 5), and TTL 0 last updated 40
            ' minutes ago against the UpdateFrequency of 30. Not due: TTL 60 at 10 minutes, and
            ' TTL 0 at 10 minutes (10 < 30).
            If Setting(0) = 5 OrElse Setting(1) = 40 Then Due.Add(Channel) Else NotDue.Add(Channel)
        Next
        DBFunctions.SaveLoadSettingsFunctions.SaveSettings.SaveSetting("UpdateFrequency", "", 30)

        DBFunctions.SaveLoadSettingsFunctions.SaveSettings.SaveSetting("WorkOffline", "True")
        DBFunctions.ManageFeeds.CheckForChannelUpdates("Test")
        ' While working offline nothing is fetched, so the four original items stay.
        Assert.Equal(4L, Scalar("SELECT COUNT(*) FROM Items"))

        DBFunctions.SaveLoadSettingsFunctions.SaveSettings.SaveSetting("WorkOffline", "False")
        DBFunctions.ManageFeeds.CheckForChannelUpdates("Test")
        Assert.False(DBFunctions.ManageFeeds.CheckForChannelUpdatesError)
        For Each Channel As Integer In Due
            Assert.Equal(2L, Scalar("SELECT COUNT(*) FROM Items WHERE ChannelID = @p0", Channel))
        Next
        For Each Channel As Integer In NotDue
            Assert.Equal(1L, Scalar("SELECT COUNT(*) FROM Items WHERE ChannelID = @p0", Channel))
        Next

        ' In milliseconds: 5 minutes is 300000. Both for 0 and for the category, the smallest TTL
        ' is expected to be 5.
        Assert.Equal(5L * 60000, DBFunctions.RetrieveData.RetrieveMinTTL(0, "Test"))
        Assert.Equal(5L * 60000, DBFunctions.RetrieveData.RetrieveMinTTL(Category, "Test"))
        ' A category with no channels is expected to fall back to UpdateFrequency: 30 minutes is
        ' 1800000 ms.
        Assert.Equal(30L * 60000, DBFunctions.RetrieveData.RetrieveMinTTL(AddCategory("Empty"), "Test"))
    End Sub

    <Fact>
    Public Sub RetrieveItemWritesThePage()
        Server.Pages("/feed.xml") = RssFeed("Daily", RssItem("Story", "Mon, 02 Nov 2026 10:00:00 GMT"))
        AddChannel("/feed.xml", AddCategory("News"))

        Dim Page As String = DBFunctions.RetrieveData.RetrieveItem(ItemID("Story"), "http://127.0.0.1/news/Story", "Test")

        Assert.False(DBFunctions.RetrieveData.RetrieveItemError)
        Assert.Equal(IO.Path.Combine(Folder, "Cache", ItemID("Story") & ".html"), Page.Replace("\", "/"))
        Dim Html As String = IO.File.ReadAllText(Page)
        Assert.Contains(">Story</a>", Html)
        Assert.Contains("Text of Story", Html)
        Assert.Contains("Unknown", Html)
        ' The address passed to RetrieveItem appears as the page's link.
        Assert.Contains("href=""http://127.0.0.1/news/Story""", Html)
        Assert.DoesNotContain("$", Html)

        ' An item without an author fails, and leaves neither the page file nor the database open.
        Scalar("UPDATE Items SET Author = NULL WHERE ItemID = @p0", ItemID("Story"))
        DBFunctions.RetrieveData.RetrieveItem(ItemID("Story"), "http://127.0.0.1/news/Story", "Test")
        ' A NULL author makes RetrieveItem fail and set its error flag.
        Assert.True(DBFunctions.RetrieveData.RetrieveItemError)
        ' Opening with FileShare.None throws if any other handle on the page file is still open,
        ' so this checks the failed call closed it.
        IO.File.Open(Page, IO.FileMode.Open, IO.FileAccess.ReadWrite, IO.FileShare.None).Close()
        Scalar("UPDATE Items SET Author = '' WHERE ItemID = @p0", ItemID("Story"))
    End Sub

    <Fact>
    Public Sub MissingDatabaseSetsErrorsAndLogs()
        ' With the file gone, the stub's OleDbConnection.Open throws FileNotFoundException instead
        ' of letting SQLite create an empty database.
        IO.File.Delete(IO.Path.Combine(Folder, "Database", "Database.twn"))

        DBFunctions.RetrieveData.RetrieveCategoryList("Test")

        Assert.True(DBFunctions.Queries.ReadFromDatabaseError)
        Assert.True(DBFunctions.RetrieveData.RetrieveCategoryListError)
        ' The log is expected to name the failing method as the source.
        Assert.Contains("Source: DB.Functions.Queries.ReadFromDatabase", LogText())
        ' Confirms that the failed read did not create a new database file.
        Assert.False(IO.File.Exists(IO.Path.Combine(Folder, "Database", "Database.twn")))
    End Sub

End Class
