Imports System.Data.OleDb
''' <summary>
''' Performs every write the feed database needs: adding, renaming, moving and removing categories,
''' channels and items, marking items read or unread, and refreshing channels from their feeds. Each
''' public method builds one or more SQL strings, runs them through InstanceReferences.QueriesClass
''' and reports failure only through its own Boolean flag, not through a return value.
''' </summary>
Public Class ManageFeeds

#Region "Declarations"

  ''' <summary>
  ''' Shared parser and downloader. AddNewChannel and UpdateChannel read the channel, image, item
  ''' and enclosure data that its Parser keeps from the most recent ParseRSSFeed call, so whichever
  ''' parse ran last decides what gets stored.
  ''' </summary>
  Public RSSFunctions As New RSS.Functions

  ''' <summary>
  ''' Each method sets its flag to False on entry and to True when a query or parse step fails, so a
  ''' caller must read the flag right after the call. AddNewCategory and AddNewStickyNewsCategory
  ''' both report through AddNewCategoryError.
  ''' </summary>
  Public AddNewCategoryError As Boolean
  Public RemoveStickyNewsCategoryError As Boolean
  Public AddNewChannelError As Boolean
  Public UpdateChannelError As Boolean
  Public UpdateChannelPropertiesError As Boolean
  Public PurgeChannelError As Boolean
  Public CheckForChannelUpdatesError As Boolean
  Public CopyToStickyNewsError As Boolean
  Public MarkCategoryAsReadUnreadError As Boolean
  Public MarkStickyNewsCategoryAsReadUnreadError As Boolean
  Public MarkChannelAsReadUnreadError As Boolean
  Public MarkItemAsReadUnreadError As Boolean
  Public RemoveCategoryError As Boolean
  Public RemoveChannelError As Boolean
  Public RemoveItemError As Boolean
  Public RemoveAllItemsError As Boolean
  Public RemoveFromStickyNewsError As Boolean
  Public RenameCategoryError As Boolean
  Public RenameStickyNewsCategoryError As Boolean
  Public MoveChannelError As Boolean

#End Region

  ''' <summary>
  ''' Registers this instance in InstanceReferences.ManageFeedsClass, so creating another
  ''' ManageFeeds replaces the shared reference with the newest one.
  ''' </summary>
  Public Sub New()
    MyBase.New()
    InstanceReferences.ManageFeedsClass = Me
  End Sub

  ''' <summary>
  ''' Doubles each single quote so a value can sit inside a quoted SQL literal; for example it's
  ''' becomes it''s, which the database reads back as it's.
  ''' </summary>
  Private Function EscapeQuotes(ByVal Value As String) As String
    Return Replace(Value, "'", "''")
  End Function

  ''' <summary>
  ''' Inserts one row into ChannelCategories with the given name. The Function declares no return
  ''' type and never assigns a result, so callers check AddNewCategoryError instead.
  ''' </summary>
  Public Function AddNewCategory(ByVal CategoryName As String)
    Dim sQuery As String
    Dim OleDbReader As OleDbDataReader

    AddNewCategoryError = False

    sQuery = "INSERT INTO ChannelCategories(Category) " & _
             "VALUES('" & Replace(CategoryName, "'", "''") & "')"
    ' CloseDatabase runs before the error check, so the connection is closed whether or not the
    ' insert succeeded.
    OleDbReader = InstanceReferences.QueriesClass.ExecuteNonQuery(sQuery, "DB.Functions.ManageFeeds.AddNewCategory")
    InstanceReferences.QueriesClass.CloseDatabase("DB.Functions.ManageFeeds.AddNewCategory")

    If InstanceReferences.QueriesClass.ExecuteNonQueryError = True Then
      AddNewCategoryError = True
    End If

  End Function

  ''' <summary>
  ''' Inserts a sticky-news category into StickyNewsCategories.Name and reports failure through
  ''' AddNewCategoryError, the same flag AddNewCategory uses.
  ''' </summary>
  Public Function AddNewStickyNewsCategory(ByVal CategoryName As String)
    Dim sQuery As String
    Dim OleDbReader As OleDbDataReader

    AddNewCategoryError = False

    sQuery = "INSERT INTO StickyNewsCategories(Name) " & _
             "VALUES('" & Replace(CategoryName, "'", "''") & "')"
    OleDbReader = InstanceReferences.QueriesClass.ExecuteNonQuery(sQuery, "DB.Functions.ManageFeeds.AddNewStickyNewsCategory")
    InstanceReferences.QueriesClass.CloseDatabase("DB.Functions.ManageFeeds.AddNewStickyNewsCategory")

    If InstanceReferences.QueriesClass.ExecuteNonQueryError = True Then
      AddNewCategoryError = True
    End If

  End Function

  ''' <summary>
  ''' Stores a new channel in two phases that depend on the DoNotParseChannel flag. The storing
  ''' phase takes every channel field except URL and title from the Parser state left by an earlier
  ''' parse, checks for a duplicate URL, inserts the channel and its optional image, then loads its
  ''' items and fetches its icon.
  ''' </summary>
  Public Function AddNewChannel(ByVal URL As String, ByVal ChannelTitle As String, ByVal ChannelCategoryID As Integer, _
                 ByVal DoNotParseChannel As Boolean, ByVal Caller As String)
    Dim sQuery As String
    Dim OleDbReader As OleDbDataReader
    Dim ChannelID As Integer
    Dim ChannelCounter As Integer

    AddNewChannelError = False

    ' With DoNotParseChannel False the feed is only parsed and the function returns without
    ' writing anything. AddNewChannelError then reflects only whether the parse failed, and the
    ' parsed data stays in RSSFunctions.Parser for a later call.
    If DoNotParseChannel = False Then
      RSSFunctions.Parser.ParseRSSFeed(URL, "", "DB.Functions.ManageFeeds.AddNewChannel")

      If RSSFunctions.Parser.ParseRSSFeedError = True Then
        AddNewChannelError = True
      End If
      Exit Function
    End If

    'Check for duplicate channel
    sQuery = "SELECT COUNT(*) AS 'Counter' " & _
             "FROM Channels C " & _
             "WHERE C.ChannelUrl = '" & Replace(URL, "'", "''") & "'"
    ' Counts existing channels with the same URL, compared after the same quote escaping used for
    ' the insert, so that one feed address is stored at most once.
    OleDbReader = InstanceReferences.QueriesClass.ReadFromDatabase(sQuery, "DB.Functions.ManageFeeds.AddNewChannel.DuplicateChannel")

    If InstanceReferences.QueriesClass.ReadFromDatabaseError = True Then
      AddNewChannelError = True
      Exit Function
    End If

    OleDbReader.Read()

    ' The alias is written in single quotes in the SQL, and the reader key includes those quotes
    ' so that it matches the column name the query returns.
    ChannelCounter = OleDbReader("'Counter'")

    InstanceReferences.QueriesClass.CloseDatabase("DB.Functions.ManageFeeds.AddNewChannel.DuplicateChannel")

    ' Any nonzero count, for example 1 for an already subscribed URL, stops the add and sets the
    ' error flag.
    If ChannelCounter <> 0 Then
      AddNewChannelError = True
      Exit Function
    End If

    ' A feed without a build date is stored with the current time formatted by FormatDateString,
    ' so the LastBuildDate column is never left empty by this insert.
    If RSSFunctions.Parser.Channel.LastBuildDate = "" Then
      RSSFunctions.Parser.Channel.LastBuildDate = RSSFunctions.Parser.FormatDateString(Now)
    End If

    ' Text fields are quoted and escaped. TTL and ChannelCategoryID are numbers and are placed in
    ' the SQL without quotes.
    sQuery = "INSERT INTO Channels(ChannelUrl, Title, Link, Description, ChannelLanguage, Copyright, " & _
                                 "ManagingEditor, Webmaster, LastBuildDate, Category, " & _
                                 "Generator, TTL, CategoryID) " & _
             "VALUES('" & Replace(URL, "'", "''") & "','" & Replace(ChannelTitle, "'", "''") & "','" & EscapeQuotes(RSSFunctions.Parser.Channel.Link) & "','" & EscapeQuotes(RSSFunctions.Parser.Channel.Description) & "','" & EscapeQuotes(RSSFunctions.Parser.Channel.Language) & "','" & EscapeQuotes(RSSFunctions.Parser.Channel.Copyright) & "','" & _
                     EscapeQuotes(RSSFunctions.Parser.Channel.ManagingEditor) & "','" & EscapeQuotes(RSSFunctions.Parser.Channel.WebMaster) & "','" & EscapeQuotes(RSSFunctions.Parser.Channel.LastBuildDate) & "','" & EscapeQuotes(RSSFunctions.Parser.Channel.Category) & "','" & _
                     EscapeQuotes(RSSFunctions.Parser.Channel.Generator) & "'," & RSSFunctions.Parser.Channel.TTL & "," & ChannelCategoryID & ")"
    OleDbReader = InstanceReferences.QueriesClass.ExecuteNonQuery(sQuery, "DB.Functions.ManageFeeds.AddNewChannel.AddChannel")
    InstanceReferences.QueriesClass.CloseDatabase("DB.Functions.ManageFeeds.AddNewChannel.AddChannel")

    If InstanceReferences.QueriesClass.ExecuteNonQueryError = True Then
      AddNewChannelError = True
      Exit Function
    End If

    ' The new channel's ID is taken to be the largest ChannelID in the table. That matches the row
    ' just inserted as long as IDs grow with each insert and no other insert runs in between.
    sQuery = "SELECT MAX(C.ChannelID) AS 'MaxChannelID'" & _
             "FROM Channels C"
    OleDbReader = InstanceReferences.QueriesClass.ReadFromDatabase(sQuery, "DB.Functions.ManageFeeds.AddNewChannel.MaxChannelID")

    If InstanceReferences.QueriesClass.ReadFromDatabaseError = True Then
      AddNewChannelError = True
      Exit Function
    End If

    OleDbReader.Read()
    ChannelID = OleDbReader("'MaxChannelID'")

    InstanceReferences.QueriesClass.CloseDatabase("DB.Functions.ManageFeeds.AddNewChannel.MaxChannelID")

    ' An image row is written only when the feed supplied an image URL, and it is tied to the
    ' channel through the ChannelID found above.
    If RSSFunctions.Parser.Image.Url <> "" Then
      sQuery = "INSERT INTO ChannelImages(Url, Title, Description, ChannelID) " & _
               "VALUES('" & EscapeQuotes(RSSFunctions.Parser.Image.Url) & "','" & EscapeQuotes(RSSFunctions.Parser.Image.Title) & "','" & EscapeQuotes(RSSFunctions.Parser.Image.Description) & "'," & ChannelID & ")"
      OleDbReader = InstanceReferences.QueriesClass.ExecuteNonQuery(sQuery, "DB.Functions.ManageFeeds.AddNewChannel.AddChannelImage")
      InstanceReferences.QueriesClass.CloseDatabase("DB.Functions.ManageFeeds.AddNewChannel.AddChannelImage")

      If InstanceReferences.QueriesClass.ExecuteNonQueryError = True Then
        AddNewChannelError = True
        Exit Function
      End If
    End If

    ' ParseFeed is False here, so UpdateChannel stores the items already held by the Parser
    ' instead of downloading the feed a second time.
    UpdateChannel(ChannelID, False, URL, "DB.Functions.ManageFeeds.AddNewChannel")

    ' The icon download gets the new ChannelID, the same number RemoveChannel later uses to name
    ' the cached .ico file it deletes.
    RSSFunctions.Download.DownloadFavIcon(ChannelID, URL, "DB.Functions.ManageFeeds.AddNewChannel")

  End Function

  ''' <summary>
  ''' Brings one channel up to date. It can parse the feed first, then refreshes the channel row,
  ''' inserts each parsed item not already stored, together with its source and enclosures, and
  ''' finally trims the channel with PurgeChannel. Any exception is logged together with Caller and
  ''' sets UpdateChannelError.
  ''' </summary>
  Public Function UpdateChannel(ByVal ChannelID As Integer, ByVal ParseFeed As Boolean, ByVal ChannelUrl As String, ByVal Caller As String)
    Dim i As Integer
    Dim j As Integer
    Dim sQuery As String
    Dim OleDbReader As OleDbDataReader
    Dim ItemCounter As Integer
    Dim ItemID As Long

    UpdateChannelError = False

    Try

      If ParseFeed = True Then
        ' An empty ChannelUrl means the caller knows only the ID, as CheckForChannelUpdates does,
        ' so the URL is read from the Channels row first.
        If ChannelUrl = "" Then
          sQuery = "SELECT C.ChannelUrl AS 'URL'" & _
                   "From Channels C " & _
                   "WHERE C.ChannelID = " & ChannelID
          OleDbReader = InstanceReferences.QueriesClass.ReadFromDatabase(sQuery, "DB.Functions.ManageFeeds.UpdateChannel.RetrieveChannelUrl")

          If InstanceReferences.QueriesClass.ReadFromDatabaseError = True Then
            UpdateChannelError = True
            Exit Function
          End If

          OleDbReader.Read()
          ChannelUrl = OleDbReader("'URL'")

          InstanceReferences.QueriesClass.CloseDatabase("DB.Functions.ManageFeeds.UpdateChannel.RetrieveChannelUrl")
        End If

        RSSFunctions.Parser.ParseRSSFeed(ChannelUrl, "", "DB.Functions.ManageFeeds.UpdateChannel")
      End If

      ' This check also runs when ParseFeed is False. In that case it reports the outcome of the
      ' earlier parse whose data is about to be stored.
      If RSSFunctions.Parser.ParseRSSFeedError = True Then
        UpdateChannelError = True
        Exit Function
      End If

      If RSSFunctions.Parser.Channel.LastBuildDate = "" Then
        RSSFunctions.Parser.Channel.LastBuildDate = RSSFunctions.Parser.FormatDateString(Now)
      End If

      ' Writing LastUpdate with the current time restarts the channel's refresh interval, which
      ' CheckForChannelUpdates measures from this column.
      sQuery = "Update Channels C " & _
               "SET C.Copyright = '" & EscapeQuotes(RSSFunctions.Parser.Channel.Copyright) & "', " & _
                   "C.LastBuildDate = '" & EscapeQuotes(RSSFunctions.Parser.Channel.LastBuildDate) & "', " & _
                   "C.LastUpdate = '" & RSSFunctions.Parser.FormatDateString(Now) & "' " & _
               "WHERE C.ChannelID = " & ChannelID
      OleDbReader = InstanceReferences.QueriesClass.ExecuteNonQuery(sQuery, "DB.Functions.ManageFeeds.UpdateChannel.UpdateChannel")
      InstanceReferences.QueriesClass.CloseDatabase("DB.Functions.ManageFeeds.UpdateChannel.UpdateChannel")

      If InstanceReferences.QueriesClass.ExecuteNonQueryError = True Then
        UpdateChannelError = True
        Exit Function
      End If

      ' Without an item array there is nothing to store, so this case is treated as a failure
      ' rather than as an empty feed.
      If RSSFunctions.Parser.Item Is Nothing Then
        UpdateChannelError = True
        Exit Function
      End If

      ' Parser items are 1-based: index 0 is never read, so a feed with 5 items gives UBound 5 and
      ' the loop runs for i = 1 to 5.
      For i = 1 To UBound(RSSFunctions.Parser.Item)

        ' An item counts as already stored when the same channel holds a row with the same title
        ' and link. When a publication date is present, that date must also match down to the
        ' second.
        sQuery = "SELECT COUNT(*) As 'Counter' " & _
                 "FROM Items I " & _
                 "WHERE I.ChannelID = " & ChannelID & " AND I.Title = '" & EscapeQuotes(RSSFunctions.Parser.Item(i).Title) & "' " & _
                         "AND I.Link = '" & EscapeQuotes(RSSFunctions.Parser.Item(i).Link) & "' "
        ' The date is compared part by part. An item dated 3 May at 10:15:30 matches only a stored
        ' row whose day, month, year, hour, minute and second are 3, 5, that year, 10, 15 and 30.
        ' An item without a date is matched on title and link alone.
        If RSSFunctions.Parser.Item(i).PubDate <> "" Then
          sQuery = sQuery & " AND Day(I.PubDate) = Day('" & EscapeQuotes(RSSFunctions.Parser.FormatDateString(RSSFunctions.Parser.Item(i).PubDate)) & "')"
          sQuery = sQuery & " AND Month(I.PubDate) = Month('" & EscapeQuotes(RSSFunctions.Parser.FormatDateString(RSSFunctions.Parser.Item(i).PubDate)) & "')"
          sQuery = sQuery & " AND Year(I.PubDate) = Year('" & EscapeQuotes(RSSFunctions.Parser.FormatDateString(RSSFunctions.Parser.Item(i).PubDate)) & "')"
          sQuery = sQuery & " AND Hour(I.PubDate) = Hour('" & EscapeQuotes(RSSFunctions.Parser.FormatDateString(RSSFunctions.Parser.Item(i).PubDate)) & "')"
          sQuery = sQuery & " AND Minute(I.PubDate) = Minute('" & EscapeQuotes(RSSFunctions.Parser.FormatDateString(RSSFunctions.Parser.Item(i).PubDate)) & "')"
          sQuery = sQuery & " AND Second(I.PubDate) = Second('" & EscapeQuotes(RSSFunctions.Parser.FormatDateString(RSSFunctions.Parser.Item(i).PubDate)) & "')"
        End If

        OleDbReader = InstanceReferences.QueriesClass.ReadFromDatabase(sQuery, "DB.Functions.ManageFeeds.UpdateChannel.CheckIfItemExists")

        If InstanceReferences.QueriesClass.ReadFromDatabaseError = True Then
          UpdateChannelError = True
          Exit Function
        End If

        OleDbReader.Read()
        ItemCounter = OleDbReader("'Counter'")

        InstanceReferences.QueriesClass.CloseDatabase("DB.Functions.ManageFeeds.UpdateChannel.CheckIfItemExists")

        ' Only items with a zero count are inserted, so refreshing the same feed again does not
        ' duplicate items already stored.
        If ItemCounter = 0 Then
          ' An undated item is stamped with the current time before insert, so its stored PubDate
          ' reflects when it was first seen.
          If RSSFunctions.Parser.Item(i).PubDate = "" Then
            RSSFunctions.Parser.Item(i).PubDate = RSSFunctions.Parser.FormatDateString(Now)
          End If

          sQuery = "INSERT INTO Items(Title, Link, Description, Author, Category, Comments, " & _
                                    "ItemGUID, PubDate, ChannelID) " & _
                   "VALUES('" & EscapeQuotes(RSSFunctions.Parser.Item(i).Title) & "','" & EscapeQuotes(RSSFunctions.Parser.Item(i).Link) & "','" & _
                           EscapeQuotes(RSSFunctions.Parser.Item(i).Description) & "','" & EscapeQuotes(RSSFunctions.Parser.Item(i).Author) & "','" & _
                           EscapeQuotes(RSSFunctions.Parser.Item(i).Category) & "','" & EscapeQuotes(RSSFunctions.Parser.Item(i).Comments) & "','" & _
                           EscapeQuotes(RSSFunctions.Parser.Item(i).GUID) & "','" & EscapeQuotes(RSSFunctions.Parser.Item(i).PubDate) & "'," & ChannelID & ")"
          OleDbReader = InstanceReferences.QueriesClass.ExecuteNonQuery(sQuery, "DB.Functions.ManageFeeds.UpdateChannel.AddItem (" & i & ")")
          InstanceReferences.QueriesClass.CloseDatabase("DB.Functions.ManageFeeds.UpdateChannel.AddItem")

          If InstanceReferences.QueriesClass.ExecuteNonQueryError = True Then
            UpdateChannelError = True
            Exit Function
          End If

          ' As with channels, the largest ItemID is taken as the ID of the item just inserted, and
          ' it is then used to link the source and enclosure rows below.
          sQuery = "SELECT MAX(I.ItemID) AS 'MaxItemID' " & _
                   "From Items I"
          OleDbReader = InstanceReferences.QueriesClass.ReadFromDatabase(sQuery, "DB.Functions.ManageFeeds.UpdateChannel.MaxItemID")

          If InstanceReferences.QueriesClass.ReadFromDatabaseError = True Then
            UpdateChannelError = True
            Exit Function
          End If

          OleDbReader.Read()
          ItemID = OleDbReader("'MaxItemID'")

          InstanceReferences.QueriesClass.CloseDatabase("DB.Functions.ManageFeeds.UpdateChannel.MaxItemID")

          ' A source row is written only when the item names a source. Its URL is stored
          ' alongside, even when empty.
          If RSSFunctions.Parser.Item(i).Source <> "" Then
            sQuery = "INSERT INTO ItemSources(Source, URL, ItemID) " & _
                     "VALUES('" & EscapeQuotes(RSSFunctions.Parser.Item(i).Source) & "','" & _
                             EscapeQuotes(RSSFunctions.Parser.Item(i).SourceUrl) & "'," & ItemID & ")"
            OleDbReader = InstanceReferences.QueriesClass.ExecuteNonQuery(sQuery, "DB.Functions.ManageFeeds.UpdateChannel.AddItemSources")
            InstanceReferences.QueriesClass.CloseDatabase("DB.Functions.ManageFeeds.UpdateChannel.AddItemSources")

            If InstanceReferences.QueriesClass.ExecuteNonQueryError = True Then
              UpdateChannelError = True
              Exit Function
            End If
          End If

          ' Enclosures are held in a separate array indexed in parallel with Item, so
          ' Enclosures(i) belongs to Item(i). Items without enclosures have a Url array of Nothing
          ' and are skipped.
          If RSSFunctions.Parser.Enclosures(i).Url Is Nothing = False Then

            ' Each enclosure's URL, length and type arrays are 1-based and read at the same index
            ' j, so the three values in one row always come from the same enclosure.
            For j = 1 To UBound(RSSFunctions.Parser.Enclosures(i).Url)
              sQuery = "INSERT INTO ItemEnclosures(URL, Length, Type, ItemID) " & _
                       "VALUES('" & EscapeQuotes(RSSFunctions.Parser.Enclosures(i).Url(j)) & "','" & EscapeQuotes(RSSFunctions.Parser.Enclosures(i).Lenght(j)) & "','" & EscapeQuotes(RSSFunctions.Parser.Enclosures(i).Type(j)) & "'," & ItemID & ")"
              OleDbReader = InstanceReferences.QueriesClass.ExecuteNonQuery(sQuery, "DB.Functions.ManageFeeds.UpdateChannel.AddItemEnclosures")
              InstanceReferences.QueriesClass.CloseDatabase("DB.Functions.ManageFeeds.UpdateChannel.AddItemEnclosures")

              If InstanceReferences.QueriesClass.ExecuteNonQueryError = True Then
                UpdateChannelError = True
                Exit Function
              End If
            Next

          End If

        End If
      Next

      ' Trimming runs after every new item is stored, so a channel may briefly hold more than its
      ' limit before the oldest rows are deleted.
      PurgeChannel(ChannelID, "DB.Functions.ManageFeeds.UpdateChannel.PurgeChannel")

    Catch
      ' Err.Number and Err.Description from the exception are written to the log together with the
      ' caller's name, which helps trace which refresh failed.
      UpdateChannelError = True
      InstanceReferences.FunctionsClass.SaveLoadSettingsFunctions.SaveSettings.SaveEntryToLOGFile("*** Error ***" & vbCr & _
                                                                                                  "Error: (" & Err.Number & ") " & Err.Description & vbCr & _
                                                                                                  "Caller: " & Caller & vbCr & _
                                                                                                  "DB.Functions.ManageFeeds.UpdateChannel")
    End Try

  End Function

  ''' <summary>
  ''' Saves the user-editable channel settings: title, URL, TTL and MaxItems. A MaxItems of 0 makes
  ''' PurgeChannel fall back to the global setting, and a TTL of 0 makes CheckForChannelUpdates use
  ''' the global update frequency.
  ''' </summary>
  Public Function UpdateChannelProperties(ByVal ChannelTitle As String, ByVal ChannelURL As String, _
                                   ByVal ChannelTTL As Integer, ByVal ChannelMaxItems As Integer, _
                                   ByVal ChannelID As Integer, ByVal Caller As String)
    Dim sQuery As String
    Dim OleDbReader As OleDbDataReader

    UpdateChannelPropertiesError = False

    ' The vbCr characters inside the SQL serve only as whitespace between clauses.
    sQuery = "UPDATE Channels C " & _
             "SET C.Title = '" & Replace(ChannelTitle, "'", "''") & "', " & vbCr & _
                 "C.ChannelUrl = '" & Replace(ChannelURL, "'", "''") & "', " & vbCr & _
                 "C.TTL = " & ChannelTTL & ", " & vbCr & _
                 "C.MaxItems = " & ChannelMaxItems & " " & vbCr & _
             "WHERE C.ChannelID = " & ChannelID
    OleDbReader = InstanceReferences.QueriesClass.ExecuteNonQuery(sQuery, "DB.Functions.ManageFeeds.UpdateChannelProperties")
    InstanceReferences.QueriesClass.CloseDatabase("DB.Functions.ManageFeeds.UpdateChannelProperties")

    If InstanceReferences.QueriesClass.ExecuteNonQueryError = True Then
      UpdateChannelPropertiesError = True
    End If

  End Function

  ''' <summary>
  ''' Keeps a channel at or under its item limit by deleting its lowest-numbered items, which are
  ''' the earliest inserted ones.
  ''' </summary>
  Public Function PurgeChannel(ByVal ChannelID As Integer, ByVal Caller As String)
    Dim i As Integer
    Dim sQuery As String
    Dim OleDbReader As OleDbDataReader
    Dim CurrentItems As Integer
    Dim MaxItems As Integer

    PurgeChannelError = False

    sQuery = "SELECT C.MaxItems AS 'MaxItems' " & _
             "FROM Channels C " & _
             "WHERE C.ChannelID = " & ChannelID
    OleDbReader = InstanceReferences.QueriesClass.ReadFromDatabase(sQuery, "DB.Functions.ManageFeeds.PurgeChannel.MaxItems")

    If InstanceReferences.QueriesClass.ReadFromDatabaseError = True Then
      PurgeChannelError = True
      Exit Function
    End If

    OleDbReader.Read()
    MaxItems = OleDbReader("'MaxItems'")

    ' A MaxItems of 0 means the channel has no limit of its own, so the MaximumNumberOfItems
    ' setting applies, with a default of 100.
    If MaxItems = 0 Then
      MaxItems = InstanceReferences.FunctionsClass.SaveLoadSettingsFunctions.LoadSettings.LoadSetting("MaximumNumberOfItems", 100, "Software\WelnoTro\Settings", False)
    End If

    InstanceReferences.QueriesClass.CloseDatabase("DB.Functions.ManageFeeds.PurgeChannel.MaxItems")

    sQuery = "SELECT COUNT(*) AS 'CurrentItems' " & _
             "FROM Items I " & _
             "WHERE I.ChannelID = " & ChannelID
    OleDbReader = InstanceReferences.QueriesClass.ReadFromDatabase(sQuery, "DB.Functions.ManageFeeds.PurgeChannel.CurrentItems")

    If InstanceReferences.QueriesClass.ReadFromDatabaseError = True Then
      PurgeChannelError = True
      Exit Function
    End If

    OleDbReader.Read()
    CurrentItems = OleDbReader("'CurrentItems'")

    InstanceReferences.QueriesClass.CloseDatabase("DB.Functions.ManageFeeds.PurgeChannel.CurrentItems")

    ' With 130 items and a limit of 100, the loop runs 30 times and deletes one item per pass.
    ' With 100 or fewer items, nothing is deleted.
    If CurrentItems > MaxItems Then

      For i = 1 To (CurrentItems - MaxItems)

        ' Each pass re-evaluates MIN(ItemID) for the channel, so successive deletes remove the
        ' next-oldest row rather than the same one.
        sQuery = "DELETE " & _
                 "FROM Items I " & _
                 "WHERE I.ItemID =   (SELECT MIN(I2.ItemID) " & _
                                     "FROM Items I2 " & _
                                     "WHERE I2.ChannelID = " & ChannelID & ")"
        OleDbReader = InstanceReferences.QueriesClass.ExecuteNonQuery(sQuery, "DB.Functions.ManageFeeds.PurgeChannel.RemoveItems(" & i & ")")
        InstanceReferences.QueriesClass.CloseDatabase("DB.Functions.ManageFeeds.PurgeChannel.RemoveItems(" & i & ")")

        If InstanceReferences.QueriesClass.ExecuteNonQueryError = True Then
          PurgeChannelError = True
          ' The first failed delete ends the loop, so items left over stay until the next purge.
          Exit For
        End If

      Next

    End If

  End Function

  ''' <summary>
  ''' Finds every channel whose refresh interval has elapsed and refreshes each one through
  ''' UpdateChannel. Nothing is done while the WorkOffline setting is True.
  ''' </summary>
  Public Function CheckForChannelUpdates(ByVal Caller As String)
    Dim i As Integer
    Dim sQuery As String
    Dim OleDbReader As OleDbDataReader
    Dim ChannelsToUpdate() As Integer

    CheckForChannelUpdatesError = False

    If InstanceReferences.FunctionsClass.SaveLoadSettingsFunctions.LoadSettings.LoadSetting("WorkOffline", False, "Software\WelnoTro\Settings", False) = True Then
      Exit Function
    End If

    ' Selects channels that have their own TTL in minutes and where LastUpdate plus TTL lies in
    ' the past. For example, a TTL of 60 with a LastUpdate of 09:00 qualifies from 10:00:01
    ' onward.
    sQuery = "SELECT C.* " & _
             "FROM Channels C " & _
             "WHERE C.TTL <> 0 " & _
                     "AND DateDiff('s', DATEADD('n', C.TTL, C.LastUpdate), Now()) > 0"
    OleDbReader = InstanceReferences.QueriesClass.ReadFromDatabase(sQuery, "DB.Functions.ManageFeeds.CheckForChannelUpdates.ChannelUpdates1")

    If InstanceReferences.QueriesClass.ReadFromDatabaseError = True Then
      CheckForChannelUpdatesError = True
      Exit Function
    End If

    ' The array is 1-based. The first ReDim(1) leaves index 0 unused, and each later row grows the
    ' array by one, so 3 due channels give bounds 0 to 3 with IDs in slots 1 to 3.
    Do While OleDbReader.Read()
      If ChannelsToUpdate Is Nothing Then
        ReDim ChannelsToUpdate(1)
      Else
        ReDim Preserve ChannelsToUpdate(UBound(ChannelsToUpdate) + 1)
      End If
      ChannelsToUpdate(UBound(ChannelsToUpdate)) = (OleDbReader("ChannelID"))
    Loop

    InstanceReferences.QueriesClass.CloseDatabase("DB.Functions.ManageFeeds.CheckForChannelUpdates.ChannelUpdates1")

    ' Channels with TTL 0 use the UpdateFrequency setting in minutes, with a default of 30.
    ' Because this query takes only TTL = 0 and the first query only TTL <> 0, no channel is
    ' listed twice.
    sQuery = "SELECT C.* " & _
             "FROM Channels C " & _
             "WHERE C.TTL = 0 " & _
                     "AND DateDiff('s', DATEADD('n', '" & InstanceReferences.FunctionsClass.SaveLoadSettingsFunctions.LoadSettings.LoadSetting("UpdateFrequency", 30, "Software\WelnoTro\Settings", False) & "', C.LastUpdate), Now()) > 0"
    OleDbReader = InstanceReferences.QueriesClass.ReadFromDatabase(sQuery, "DB.Functions.ManageFeeds.CheckForChannelUpdates.ChannelUpdates2")

    If InstanceReferences.QueriesClass.ReadFromDatabaseError = True Then
      CheckForChannelUpdatesError = True
      Exit Function
    End If

    Do While OleDbReader.Read()
      If ChannelsToUpdate Is Nothing Then
        ReDim ChannelsToUpdate(1)
      Else
        ReDim Preserve ChannelsToUpdate(UBound(ChannelsToUpdate) + 1)
      End If
      ChannelsToUpdate(UBound(ChannelsToUpdate)) = (OleDbReader("ChannelID"))
    Loop

    InstanceReferences.QueriesClass.CloseDatabase("DB.Functions.ManageFeeds.CheckForChannelUpdates.ChannelUpdates2")

    ' Each due channel is refreshed with ParseFeed True and an empty URL, so UpdateChannel looks
    ' up the URL and downloads the feed itself.
    If Not ChannelsToUpdate Is Nothing Then
      For i = 1 To UBound(ChannelsToUpdate)
        UpdateChannel(ChannelsToUpdate(i), True, "", "DB.Functions.ManageFeeds.CheckForChannelUpdates.ChannelsToUpdateArray")
      Next
    End If

  End Function

  ''' <summary>
  ''' Links an existing item to a sticky-news category by inserting an (ItemID, CategoryID) row into
  ''' StickyNews. The item itself is not copied.
  ''' </summary>
  Public Function CopyToStickyNews(ByVal ItemID As Long, ByVal StickyNewsID As Integer)
    Dim sQuery As String
    Dim OleDbReader As OleDbDataReader

    CopyToStickyNewsError = False

    sQuery = "INSERT INTO StickyNews(ItemID, CategoryID) " & _
             "VALUES(" & ItemID & "," & StickyNewsID & ")"
    OleDbReader = InstanceReferences.QueriesClass.ExecuteNonQuery(sQuery, "DB.Functions.ManageFeeds.CopyToStickyNews")
    InstanceReferences.QueriesClass.CloseDatabase("DB.Functions.ManageFeeds.CopyToStickyNews")

    If InstanceReferences.QueriesClass.ExecuteNonQueryError = True Then
      CopyToStickyNewsError = True
    End If

  End Function

  ''' <summary>
  ''' Sets the read state of every item in every channel of one category in a single statement.
  ''' </summary>
  Public Function MarkCategoryAsReadUnread(ByVal CategoryID As Integer, ByVal MarkAsRead As Boolean, ByVal Caller As String)
    Dim sQuery As String
    Dim OleDbReader As OleDbDataReader

    MarkCategoryAsReadUnreadError = False

    ' The two-table UPDATE joins Items to Channels in the WHERE clause, so only items whose
    ' channel has the given CategoryID change. The Boolean is written into the SQL as its text,
    ' True or False.
    sQuery = "UPDATE Channels C, Items I " & _
             "SET I.MarkAsRead = " & MarkAsRead & " " & _
             "WHERE I.ChannelID = C.ChannelID AND C.CategoryID = " & CategoryID
    OleDbReader = InstanceReferences.QueriesClass.ExecuteNonQuery(sQuery, "DB.Functions.ManageFeeds.MarkCategoryAsReadUnread")
    InstanceReferences.QueriesClass.CloseDatabase("DB.Functions.ManageFeeds.MarkCategoryAsReadUnread")

    If InstanceReferences.QueriesClass.ExecuteNonQueryError = True Then
      MarkCategoryAsReadUnreadError = True
    End If

  End Function

  ''' <summary>
  ''' Sets the read state of every item linked to one sticky-news category, taking the item IDs from
  ''' StickyNews with a subquery.
  ''' </summary>
  Public Function MarkStickyNewsCategoryAsReadUnread(ByVal StickyNewsID As Integer, ByVal MarkAsRead As Boolean, ByVal Caller As String)
    Dim sQuery As String
    Dim OleDbReader As OleDbDataReader

    MarkStickyNewsCategoryAsReadUnreadError = False

    ' The tab characters inside the SQL serve only as whitespace.
    sQuery = "UPDATE Items I " & _
             "SET I.MarkAsRead = " & MarkAsRead & " " & _
             "WHERE I.ItemID IN" & vbTab & "(SELECT SN.ItemID " & vbTab & vbTab & vbTab & _
                                           "         FROM StickyNews SN " & vbTab & vbTab & vbTab & _
                                           "         WHERE SN.CategoryID = " & StickyNewsID & ")"
    OleDbReader = InstanceReferences.QueriesClass.ExecuteNonQuery(sQuery, "DB.Functions.ManageFeeds.MarkStickyNewsCategoryAsReadUnread")
    InstanceReferences.QueriesClass.CloseDatabase("DB.Functions.ManageFeeds.MarkStickyNewsCategoryAsReadUnread")

    If InstanceReferences.QueriesClass.ExecuteNonQueryError = True Then
      MarkStickyNewsCategoryAsReadUnreadError = True
    End If

  End Function

  ''' <summary>
  ''' Sets the read state of all items belonging to one channel.
  ''' </summary>
  Public Function MarkChannelAsReadUnread(ByVal ChannelID As Integer, ByVal MarkAsRead As Boolean, ByVal Caller As String)
    Dim sQuery As String
    Dim OleDbReader As OleDbDataReader

    MarkChannelAsReadUnreadError = False

    sQuery = "UPDATE Items I " & _
             "SET I.MarkAsRead = " & MarkAsRead & " " & _
             "WHERE I.ChannelID = " & ChannelID
    OleDbReader = InstanceReferences.QueriesClass.ExecuteNonQuery(sQuery, "DB.Functions.ManageFeeds.MarkChannelAsReadUnread")
    InstanceReferences.QueriesClass.CloseDatabase("DB.Functions.ManageFeeds.MarkChannelAsReadUnread")

    If InstanceReferences.QueriesClass.ExecuteNonQueryError = True Then
      MarkChannelAsReadUnreadError = True
    End If

  End Function

  ''' <summary>
  ''' Sets the read state of a single item found by its ItemID.
  ''' </summary>
  Public Function MarkItemAsReadUnread(ByVal ItemID As Long, ByVal MarkAsRead As Boolean, ByVal Caller As String)
    Dim sQuery As String
    Dim OleDbReader As OleDbDataReader

    MarkItemAsReadUnreadError = False

    sQuery = "UPDATE Items I " & _
             "SET I.MarkAsRead = " & MarkAsRead & " " & _
             "WHERE I.ItemID = " & ItemID
    OleDbReader = InstanceReferences.QueriesClass.ExecuteNonQuery(sQuery, "DB.Functions.ManageFeeds.MarkItemAsReadUnread")
    InstanceReferences.QueriesClass.CloseDatabase("DB.Functions.ManageFeeds.MarkItemAsReadUnread")

    If InstanceReferences.QueriesClass.ExecuteNonQueryError = True Then
      MarkItemAsReadUnreadError = True
    End If

  End Function

  ''' <summary>
  ''' Deletes the category row only. This method issues no statement for the channels that refer to
  ''' it.
  ''' </summary>
  Public Function RemoveCategory(ByVal CategoryID As Integer, ByVal Caller As String)
    Dim sQuery As String
    Dim OleDbReader As OleDbDataReader

    RemoveCategoryError = False

    sQuery = "DELETE FROM ChannelCategories CC " & _
             "WHERE CC.CategoryID = " & CategoryID
    OleDbReader = InstanceReferences.QueriesClass.ExecuteNonQuery(sQuery, "DB.Functions.ManageFeeds.RemoveCategory")
    InstanceReferences.QueriesClass.CloseDatabase("DB.Functions.ManageFeeds.RemoveCategory")

    If InstanceReferences.QueriesClass.ExecuteNonQueryError = True Then
      RemoveCategoryError = True
    End If

  End Function

  ''' <summary>
  ''' Deletes one sticky-news category row by its ID.
  ''' </summary>
  Public Function RemoveStickyNewsCategory(ByVal StickyNewsCategoryID As Integer)
    Dim sQuery As String
    Dim OleDbReader As OleDbDataReader

    RemoveStickyNewsCategoryError = False

    sQuery = "DELETE FROM StickyNewsCategories SNC " & _
             "WHERE SNC.CategoryID = " & StickyNewsCategoryID
    OleDbReader = InstanceReferences.QueriesClass.ExecuteNonQuery(sQuery, "DB.Functions.ManageFeeds.RemoveStickyNewsCategory")
    InstanceReferences.QueriesClass.CloseDatabase("DB.Functions.ManageFeeds.RemoveStickyNewsCategory")

    If InstanceReferences.QueriesClass.ExecuteNonQueryError = True Then
      RemoveStickyNewsCategoryError = True
    End If

  End Function

  ''' <summary>
  ''' Deletes the channel row and then removes the channel's cached icon file.
  ''' </summary>
  Public Function RemoveChannel(ByVal ChannelID As Integer, ByVal Caller As String)
    Dim DeleteFile As System.IO.FileInfo
    Dim sQuery As String
    Dim OleDbReader As OleDbDataReader

    RemoveChannelError = False

    sQuery = "DELETE FROM Channels C " & _
             "WHERE C.ChannelID = " & ChannelID
    OleDbReader = InstanceReferences.QueriesClass.ExecuteNonQuery(sQuery, "DB.Functions.ManageFeeds.RemoveChannel")
    InstanceReferences.QueriesClass.CloseDatabase("DB.Functions.ManageFeeds.RemoveChannel")

    ' A failed delete still falls through to the icon cleanup below, so the cached icon can be
    ' removed even when the row remains.
    If InstanceReferences.QueriesClass.ExecuteNonQueryError = True Then
      RemoveChannelError = True
    End If

    'Remove FavIcon from cache
    Try
      ' The icon is cached under the local application data folder as
      ' ChannelIcons\<ChannelID>.ico. Any file error is ignored and does not affect
      ' RemoveChannelError.
      DeleteFile = New System.IO.FileInfo(System.Environment.GetFolderPath(System.Environment.SpecialFolder.LocalApplicationData) & "\WelnoTro\Cache\ChannelIcons\" & ChannelID & ".ico")

      If DeleteFile.Exists Then
        DeleteFile.Delete()
      End If
    Catch
    End Try

  End Function

  ''' <summary>
  ''' Deletes a single item by its ItemID.
  ''' </summary>
  Public Function RemoveItem(ByVal ItemID As Long, ByVal Caller As String)
    Dim sQuery As String
    Dim OleDbReader As OleDbDataReader

    RemoveItemError = False

    sQuery = "DELETE FROM Items I " & _
             "WHERE I.ItemID = " & ItemID
    OleDbReader = InstanceReferences.QueriesClass.ExecuteNonQuery(sQuery, "DB.Functions.ManageFeeds.RemoveItem")
    InstanceReferences.QueriesClass.CloseDatabase("DB.Functions.ManageFeeds.RemoveItem")

    If InstanceReferences.QueriesClass.ExecuteNonQueryError = True Then
      RemoveItemError = True
    End If

  End Function

  ''' <summary>
  ''' Deletes every item of one channel but keeps the channel row itself.
  ''' </summary>
  Public Function RemoveAllItems(ByVal ChannelID As Integer, ByVal Caller As String)
    Dim sQuery As String
    Dim OleDbReader As OleDbDataReader

    RemoveAllItemsError = False

    sQuery = "DELETE FROM Items I " & _
             "WHERE I.ChannelID = " & ChannelID
    OleDbReader = InstanceReferences.QueriesClass.ExecuteNonQuery(sQuery, "DB.Functions.ManageFeeds.RemoveAllItems")
    InstanceReferences.QueriesClass.CloseDatabase("DB.Functions.ManageFeeds.RemoveAllItems")

    If InstanceReferences.QueriesClass.ExecuteNonQueryError = True Then
      RemoveAllItemsError = True
    End If

  End Function

  ''' <summary>
  ''' Removes one item's link from one sticky-news category. The item stays in Items and in any
  ''' other sticky-news category.
  ''' </summary>
  Public Function RemoveFromStickyNews(ByVal StickyNewsID As Integer, ByVal ItemID As Long)
    Dim sQuery As String
    Dim OleDbReader As OleDbDataReader

    RemoveFromStickyNewsError = False

    sQuery = "DELETE FROM StickyNews " & vbCr & _
             "WHERE CategoryID = " & StickyNewsID & " " & vbCr & _
             "AND ItemID = " & ItemID

    OleDbReader = InstanceReferences.QueriesClass.ExecuteNonQuery(sQuery, "DB.Functions.ManageFeeds.RemoveFromStickyNews")
    InstanceReferences.QueriesClass.CloseDatabase("DB.Functions.ManageFeeds.RemoveFromStickyNews")

    If InstanceReferences.QueriesClass.ExecuteNonQueryError = True Then
      RemoveFromStickyNewsError = True
    End If

  End Function

  ''' <summary>
  ''' Renames a channel category, escaping quotes in the new name.
  ''' </summary>
  Public Function RenameCategory(ByVal CategoryID As Integer, ByVal NewName As String, ByVal Caller As String)
    Dim sQuery As String
    Dim OleDbReader As OleDbDataReader

    RenameCategoryError = False

    sQuery = "UPDATE ChannelCategories CC " & _
             "SET CC.Category = '" & Replace(NewName, "'", "''") & "' " & _
             "WHERE CC.CategoryID = " & CategoryID
    OleDbReader = InstanceReferences.QueriesClass.ExecuteNonQuery(sQuery, "DB.Functions.ManageFeeds.RenameCategory")
    InstanceReferences.QueriesClass.CloseDatabase("DB.Functions.ManageFeeds.RenameCategory")

    If InstanceReferences.QueriesClass.ExecuteNonQueryError = True Then
      RenameCategoryError = True
    End If

  End Function

  ''' <summary>
  ''' Renames a sticky-news category by updating its Name column.
  ''' </summary>
  Public Function RenameStickyNewsCategory(ByVal StickyNewsCategoryID As Integer, ByVal NewName As String, ByVal Caller As String)
    Dim sQuery As String
    Dim OleDbReader As OleDbDataReader

    RenameStickyNewsCategoryError = False

    sQuery = "UPDATE StickyNewsCategories SNC " & _
             "SET SNC.Name = '" & Replace(NewName, "'", "''") & "' " & _
             "WHERE SNC.CategoryID = " & StickyNewsCategoryID
    OleDbReader = InstanceReferences.QueriesClass.ExecuteNonQuery(sQuery, "DB.Functions.ManageFeeds.RenameStickyNewsCategory")
    InstanceReferences.QueriesClass.CloseDatabase("DB.Functions.ManageFeeds.RenameStickyNewsCategory")

    If InstanceReferences.QueriesClass.ExecuteNonQueryError = True Then
      RenameStickyNewsCategoryError = True
    End If

  End Function

  ''' <summary>
  ''' Moves a channel to another category by rewriting its CategoryID. The target category is not
  ''' checked to exist.
  ''' </summary>
  Public Function MoveChannel(ByVal ChannelID As Integer, ByVal CategoryID As Integer)
    Dim sQuery As String
    Dim OleDbReader As OleDbDataReader

    MoveChannelError = False

    sQuery = "UPDATE Channels C " & _
             "SET C.CategoryID = " & CategoryID & " " & _
             "WHERE C.ChannelID = " & ChannelID
    OleDbReader = InstanceReferences.QueriesClass.ExecuteNonQuery(sQuery, "DB.Functions.ManageFeeds.MoveChannel")
    InstanceReferences.QueriesClass.CloseDatabase("DB.Functions.ManageFeeds.MoveChannel")

    If InstanceReferences.QueriesClass.ExecuteNonQueryError = True Then
      MoveChannelError = True
    End If

  End Function

End Class
