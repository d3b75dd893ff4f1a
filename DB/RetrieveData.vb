Imports System.Data.OleDb
Imports RSS.Functions
Imports System.IO

Public Class RetrieveData
    ''' <summary>
    ''' Each result array is replaced by its matching Retrieve call and stays Nothing when the query
    ''' fails or returns no rows; in the list arrays index 0 is an unused default slot.
    ''' </summary>
    Public CategoryListArray As Structures.sCategoryListArray()
    Public ChannelListArray As Structures.sChannelListArray()
    Public StickyNewsCategoryListArray As Structures.sStickyNewsCategoryListArray()
    ''' <summary>
    ''' Filled by both RetrieveItemsList and RetrieveStickyNewsList, so it holds the list from
    ''' whichever of the two ran last.
    ''' </summary>
    Public ItemsListArray As Structures.sItemsListArray()
    ''' <summary>
    ''' Plain strings of distinct item categories, with the first one at index 1.
    ''' </summary>
    Public ItemsCategoryListArray() As String
    ''' <summary>
    ''' Holds one element at index 0, written by RetrieveChannelProperties; unlike in the list
    ''' arrays, slot 0 here is the data.
    ''' </summary>
    Public ChannelPropertiesArray As Structures.sChannelProperties()
    ''' <summary>
    ''' Index 0 is the primary ORDER BY column and index 1 the tie-breaker;
    ''' BuildSortAndFilterQueries sets both.
    ''' </summary>
    Public SortBy(1) As String
    ''' <summary>
    ''' Paired with SortBy; the secondary direction is set opposite to the primary one.
    ''' </summary>
    Public SortOrder(1) As String
    ''' <summary>
    ''' SQL fragments built by BuildSortAndFilterQueries; every clause in them begins with AND and
    ''' ends with a space, so they can only follow a WHERE clause.
    ''' </summary>
    Public AdditionalQueryPart As String = ""
    Public CategoryQueryPart As String = ""
    ''' <summary>
    ''' Each flag is cleared when its method starts and set when the query fails, or for some
    ''' methods when no row is found; callers check the flag because most methods hand back no
    ''' result value.
    ''' </summary>
    Public RetrieveCategoryListError As Boolean
    Public RetrieveChannelListError As Boolean
    Public RetrieveChannelPropertiesError As Boolean
    Public RetrieveStickyNewsCategoryListError As Boolean
    Public RetrieveItemsCategoryListError As Boolean
    Public RetrieveItemsListError As Boolean
    Public RetrieveStickyNewsListError As Boolean
    Public RetrieveItemError As Boolean
    Public RetrieveMinTTLError As Boolean

    Public Sub New()
        ' Each new instance overwrites this shared reference, so other code reaches the most
        ' recently constructed RetrieveData.
        InstanceReferences.RetrieveDataClass = Me
    End Sub   'New

	Public Sub RetrieveCategoryList(ByVal Caller As String)
		RetrieveCategoryListError = False
		CategoryListArray = Nothing

		Dim myQuery As String = "SELECT * FROM ChannelCategories"
		Dim DBReader As OleDbDataReader = InstanceReferences.QueriesClass.ReadFromDatabase(myQuery, "DB.Functions.RetrieveData.RetrieveCategoryList")
		If InstanceReferences.QueriesClass.ReadFromDatabaseError = True Then
			RetrieveCategoryListError = True
			Return
		End If

		Do While DBReader.Read = True
			' ReDim to (0) followed by Preserve +1 puts the first row at index 1; with three
			' categories UBound is 3 and CategoryListArray(0) keeps default values.
			If CategoryListArray Is Nothing = True Then ReDim CategoryListArray(0)
			ReDim Preserve CategoryListArray(UBound(CategoryListArray) + 1)
			CategoryListArray(UBound(CategoryListArray)).CategoryID = DBReader.Item("CategoryID")
			CategoryListArray(UBound(CategoryListArray)).Category = DBReader.Item("Category")
		Loop
		InstanceReferences.QueriesClass.CloseDatabase("DB.Functions.RetrieveData.RetrieveCategoryList")
	End Sub   'RetrieveCategoryList

	Public Sub RetrieveChannelList(ByVal CategoryID As Integer, ByVal Caller As String)
		RetrieveChannelListError = False
		ChannelListArray = Nothing

		' The aliases are written in single quotes, so the reader lookups below use the quoted
		' text, such as 'ChannelID' with its quotes, as the column name.
		Dim myQuery As String = "SELECT C.ChannelID AS 'ChannelID', C.ChannelUrl AS 'ChannelUrl', C.Title AS 'Title', C.Link AS 'Link' " & _
		                        "FROM Channels AS C " & _
		                        "WHERE C.CategoryID = " & CategoryID & _
		                        " " & vbCr & "ORDER BY C.Title ASC, C.ChannelID ASC"
		Dim DBReader As OleDbDataReader = InstanceReferences.QueriesClass.ReadFromDatabase(myQuery, "DB.Functions.RetrieveData.RetrieveChannelList")
		If InstanceReferences.QueriesClass.ReadFromDatabaseError = True Then
			RetrieveChannelListError = True
			Return
		End If

		Do While DBReader.Read = True
			If ChannelListArray Is Nothing = True Then ReDim ChannelListArray(0)
			ReDim Preserve ChannelListArray(UBound(ChannelListArray) + 1)
			ChannelListArray(UBound(ChannelListArray)).ChannelID = DBReader.Item("'ChannelID'")
			ChannelListArray(UBound(ChannelListArray)).ChannelURL = DBReader.Item("'ChannelUrl'")
			ChannelListArray(UBound(ChannelListArray)).Title = DBReader.Item("'Title'")
			ChannelListArray(UBound(ChannelListArray)).Link = DBReader.Item("'Link'")
		Loop
		InstanceReferences.QueriesClass.CloseDatabase("DB.Functions.RetrieveData.RetrieveChannelList")
		' With no channels there are no counts to merge, so the second query is skipped and the
		' array stays Nothing.
		If ChannelListArray Is Nothing = True Then Return

		' Counts only unread items per channel; a channel with no unread items gets no row here
		' and keeps its default UnreadItems.
		myQuery = "SELECT I.ChannelID AS 'ChannelID', COUNT(I.MarkAsRead) AS 'UnreadItems' " & _
		          "FROM Items AS I " & _
		          "WHERE I.MarkAsRead = FALSE " & _
		          "GROUP BY I.ChannelID"
		' If this query fails, ChannelListArray keeps the channels already read but the error flag
		' is still set.
		DBReader = InstanceReferences.QueriesClass.ReadFromDatabase(myQuery, "DB.Functions.RetrieveData.CountUnreadItems")
		If InstanceReferences.QueriesClass.ReadFromDatabaseError = True Then
			RetrieveChannelListError = True
			Return
		End If

		Do While DBReader.Read = True
			' Each count row is matched by a linear scan over all channels, and the scan also
			' visits the unused slot 0.
			For i As Integer = LBound(ChannelListArray) To UBound(ChannelListArray)
				If ChannelListArray(i).ChannelID = DBReader.Item("'ChannelID'") Then ChannelListArray(i).UnreadItems = DBReader.Item("'UnreadItems'")
			Next i
		Loop
		InstanceReferences.QueriesClass.CloseDatabase("DB.Functions.RetrieveData.CountUnreadItems")
	End Sub   'RetrieveChannelList

    Public Function RetrieveChannelProperties(ByVal ChannelID As Integer, ByVal Caller As String) As Object
        RetrieveChannelPropertiesError = False
        ChannelPropertiesArray = Nothing
        ' A single slot at index 0; the function assigns no return value on success, so callers
        ' rely on the flag and ChannelPropertiesArray(0).
        ReDim ChannelPropertiesArray(0)

        Dim myQuery As String = "SELECT * FROM Channels C WHERE C.ChannelID = " & ChannelID
        Dim DBReader As OleDbDataReader = InstanceReferences.QueriesClass.ReadFromDatabase(myQuery, "DB.Functions.RetrieveData.RetrieveChannelProperties")
        If InstanceReferences.QueriesClass.ReadFromDatabaseError = True Then
            RetrieveChannelPropertiesError = True
            Return Nothing
        ElseIf DBReader.Read() = False Then
            ' No channel has this ID (any more).
            RetrieveChannelPropertiesError = True
            InstanceReferences.QueriesClass.CloseDatabase("DB.Functions.RetrieveData.RetrieveChannelProperties")
            Return Nothing
        Else
            ChannelPropertiesArray(UBound(ChannelPropertiesArray)).ChannelURL = DBReader.Item("ChannelURL")
            ChannelPropertiesArray(UBound(ChannelPropertiesArray)).Title = DBReader.Item("Title")
            ChannelPropertiesArray(UBound(ChannelPropertiesArray)).TTL = DBReader.Item("TTL")
            ChannelPropertiesArray(UBound(ChannelPropertiesArray)).LastUpdate = DBReader.Item("LastUpdate")
            ChannelPropertiesArray(UBound(ChannelPropertiesArray)).MaxItems = DBReader.Item("MaxItems")
            InstanceReferences.QueriesClass.CloseDatabase("DB.Functions.RetrieveData.RetrieveChannelProperties")
        End If
    End Function   'RetrieveChannelProperties

    Public Sub RetrieveStickyNewsCategoryList(ByVal Caller As String)
        RetrieveStickyNewsCategoryListError = False
        StickyNewsCategoryListArray = Nothing

        Dim myQuery As String = "SELECT * FROM StickyNewsCategories"
        Dim DBReader As OleDbDataReader = InstanceReferences.QueriesClass.ReadFromDatabase(myQuery, "DB.Functions.RetrieveData.RetrieveStickyNewsCategoryList")
        If InstanceReferences.QueriesClass.ReadFromDatabaseError = True Then
            RetrieveStickyNewsCategoryListError = True
            Return
        End If

        Do While DBReader.Read = True
            If StickyNewsCategoryListArray Is Nothing = True Then ReDim StickyNewsCategoryListArray(0)
            ReDim Preserve StickyNewsCategoryListArray(UBound(StickyNewsCategoryListArray) + 1)
            StickyNewsCategoryListArray(UBound(StickyNewsCategoryListArray)).CategoryID = DBReader.Item("CategoryID")
            StickyNewsCategoryListArray(UBound(StickyNewsCategoryListArray)).Name = DBReader.Item("Name")
        Loop
        InstanceReferences.QueriesClass.CloseDatabase("DB.Functions.RetrieveData.RetrieveStickyNewsCategoryList")
        ' Without categories there is nothing to attach counts to, so the count query is skipped.
        If StickyNewsCategoryListArray Is Nothing = True Then Return

        ' Joins Items to StickyNews to count unread items per sticky category; categories with
        ' none keep their default count.
        myQuery = "SELECT SNC.CategoryID AS 'CategoryID', COUNT(I.MarkAsRead) AS 'UnreadItems' " & _
                  "FROM Items AS I, StickyNews SN, StickyNewsCategories SNC " & _
                  "WHERE I.ItemID = SN.ItemID AND SN.CategoryID = SNC.CategoryID AND I.MarkAsRead = False " & _
                  "GROUP BY SNC.CategoryID"
        DBReader = InstanceReferences.QueriesClass.ReadFromDatabase(myQuery, "DB.Functions.RetrieveData.RetrieveStickyNewsCategoryList.CountUnreadItems")
        If InstanceReferences.QueriesClass.ReadFromDatabaseError = True Then
            RetrieveStickyNewsCategoryListError = True
            Return
        End If

        Do While DBReader.Read = True
            For i As Integer = LBound(StickyNewsCategoryListArray) To UBound(StickyNewsCategoryListArray)
                If StickyNewsCategoryListArray(i).CategoryID = DBReader.Item("'CategoryID'") Then StickyNewsCategoryListArray(i).UnreadItems = DBReader.Item("'UnreadItems'")
            Next i
        Loop
        InstanceReferences.QueriesClass.CloseDatabase("DB.Functions.RetrieveData.RetrieveStickyNewsCategoryList.CountUnreadItems")
    End Sub   'RetrieveStickyNewsCategoryList

    Public Sub RetrieveItemsCategoryList(ByVal ChannelID As Integer, ByVal StickyNewsID As Integer, ByVal Caller As String, Optional ByVal SearchQuery As String = "")
        RetrieveItemsCategoryListError = False
        ItemsCategoryListArray = Nothing

        Dim myQuery As String
        ' Nothing for an Integer is 0, so these tests mean non-zero. A channel ID wins over a
        ' sticky ID, and when both are zero SearchQuery supplies the clause; ChannelID 0 with
        ' StickyNewsID 3 takes the subquery for sticky category 3.
        If ChannelID <> Nothing Then
            myQuery = "SELECT DISTINCT I.Category FROM Items I WHERE I.ChannelID = " & ChannelID
        ElseIf StickyNewsID <> Nothing Then
            myQuery = "SELECT DISTINCT I.Category " & _
					  "FROM Items I " & _
					  "WHERE I.ItemID IN" & vbTab & "(SELECT SN.ItemID " & _
                      vbTab & vbTab & vbTab & "         FROM StickyNews SN " & _
                      vbTab & vbTab & vbTab & "         WHERE SN.CategoryID = " & StickyNewsID & ")"
        Else
            ' SearchQuery must be empty or a whole clause starting with WHERE; when it is empty,
            ' this lists the categories of all items.
            myQuery = "SELECT DISTINCT I.Category FROM Items I " & SearchQuery
        End If

        Dim DBReader As OleDbDataReader = InstanceReferences.QueriesClass.ReadFromDatabase(myQuery, "DB.Functions.RetrieveData.RetrieveItemsCategoryList")
        If InstanceReferences.QueriesClass.ReadFromDatabaseError = True Then
            RetrieveItemsCategoryListError = True
            Return
        End If

        Do While DBReader.Read = True
            If ItemsCategoryListArray Is Nothing = True Then ReDim ItemsCategoryListArray(0)
            ReDim Preserve ItemsCategoryListArray(UBound(ItemsCategoryListArray) + 1)
            ItemsCategoryListArray(UBound(ItemsCategoryListArray)) = DBReader.Item("Category")
        Loop
        InstanceReferences.QueriesClass.CloseDatabase("DB.Functions.RetrieveData.RetrieveItemsCategoryList")
    End Sub   'RetrieveItemsCategoryList

	Public Sub RetrieveItemsList(ByVal ChannelID As Integer, ByVal CategoryFilter As String, ByVal Caller As String, Optional ByVal SearchQuery As String = "")
		RetrieveItemsListError = False
		ItemsListArray = Nothing

		' Must run first: it rebuilds CategoryQueryPart, AdditionalQueryPart, SortBy and SortOrder
		' from the current settings, and the query below concatenates all four.
		BuildSortAndFilterQueries(CategoryFilter)
		' A caller's SearchQuery replaces the channel filter entirely, so it must carry its own
		' WHERE; the trailing space keeps the following AND fragments apart.
		If SearchQuery = "" Then SearchQuery = "WHERE I.ChannelID = " & ChannelID & " "

		' The LEFT OUTER JOIN keeps items with no enclosure (Url and Type come back null) and
		' returns an item once per enclosure row. With default settings the query ends in ORDER BY
		' I.PubDate DESC,I.Title ASC.
		Dim myQuery As String = "SELECT I.ItemID, I.Title, I.Link, I.PubDate, I.MarkAsRead, IE.Url, IE.Type " & _
		                        "FROM Items I " & _
		                        "  LEFT OUTER JOIN " & _
		                        "    ItemEnclosures IE " & _
		                        "               ON IE.ItemID = I.ItemID " & _
		                        SearchQuery & _
		                        CategoryQueryPart & _
		                        AdditionalQueryPart & _
		                        "ORDER BY " & SortBy(0) & " " & SortOrder(0) & "," & SortBy(1) & " " & SortOrder(1)
		Dim DBReader As OleDbDataReader = InstanceReferences.QueriesClass.ReadFromDatabase(myQuery, "DB.Functions.RetrieveData.RetrieveItemsList")
		If InstanceReferences.QueriesClass.ReadFromDatabaseError = True Then
			RetrieveItemsListError = True
			Return
		End If

		Do While DBReader.Read = True
			If ItemsListArray Is Nothing = True Then ReDim ItemsListArray(0)
			ReDim Preserve ItemsListArray(UBound(ItemsListArray) + 1)
			ItemsListArray(UBound(ItemsListArray)).ItemID = DBReader.Item("ItemID")
			ItemsListArray(UBound(ItemsListArray)).Title = DBReader.Item("Title")
			ItemsListArray(UBound(ItemsListArray)).Link = DBReader.Item("Link")
			ItemsListArray(UBound(ItemsListArray)).PubDate = DBReader.Item("PubDate")
			ItemsListArray(UBound(ItemsListArray)).MarkAsRead = DBReader.Item("MarkAsRead")
			' IsDBNull takes ordinals, so 5 and 6 must stay the positions of IE.Url and IE.Type in
			' the SELECT list; a null enclosure field leaves the structure's default.
			If Not DBReader.IsDBNull(5) Then ItemsListArray(UBound(ItemsListArray)).EnclosureUrl = DBReader.Item("Url")
			If Not DBReader.IsDBNull(6) Then ItemsListArray(UBound(ItemsListArray)).EnclosureType = DBReader.Item("Type")
		Loop
		InstanceReferences.QueriesClass.CloseDatabase("DB.Functions.RetrieveData.RetrieveItemsList")
	End Sub   'RetrieveItemsList

    Public Sub RetrieveStickyNewsList(ByVal StickyNewsID As Integer, ByVal CategoryFilter As String, ByVal Caller As String)
        RetrieveStickyNewsListError = False
        ' Shares ItemsListArray with RetrieveItemsList and replaces whatever list that method
        ' left.
        ItemsListArray = Nothing

        ' Only the filter fragments are used here, not SortBy or SortOrder: sticky items are
        ' always ordered newest first, then by title.
        BuildSortAndFilterQueries(CategoryFilter)
        Dim myQuery As String = "SELECT I.ItemID, I.Title, I.Link, I.PubDate, I.MarkAsRead, IE.Url, IE.Type " & _
							    "FROM Items I" & vbTab & _
							    "LEFT OUTER JOIN" & vbTab & _
							    vbTab & "ItemEnclosures IE " & vbTab & _
							    vbTab & "        ON IE.ItemID = I.ItemID " & _
							    "WHERE I.ItemID IN" & vbTab & _
							    "(SELECT SN.ItemID " & vbTab & _
                                vbTab & vbTab & "         FROM StickyNews SN " & vbTab & _
                                vbTab & vbTab & "         WHERE SN.CategoryID = " & StickyNewsID & ") " & _
							    CategoryQueryPart & _
							    AdditionalQueryPart & _
                                "ORDER BY I.PubDate DESC, I.Title ASC"
        Dim DBReader As OleDbDataReader = InstanceReferences.QueriesClass.ReadFromDatabase(myQuery, "DB.Functions.RetrieveData.RetrieveStickyNewsList")
        If InstanceReferences.QueriesClass.ReadFromDatabaseError = True Then
            RetrieveStickyNewsListError = True
            Return
        End If

        Do While DBReader.Read = True
            If ItemsListArray Is Nothing = True Then ReDim ItemsListArray(0)
            ReDim Preserve ItemsListArray(UBound(ItemsListArray) + 1)
            ItemsListArray(UBound(ItemsListArray)).ItemID = DBReader.Item("ItemID")
            ItemsListArray(UBound(ItemsListArray)).Title = DBReader.Item("Title")
            ItemsListArray(UBound(ItemsListArray)).Link = DBReader.Item("Link")
            ItemsListArray(UBound(ItemsListArray)).PubDate = DBReader.Item("PubDate")
            ItemsListArray(UBound(ItemsListArray)).MarkAsRead = DBReader.Item("MarkAsRead")
            If Not DBReader.IsDBNull(5) Then ItemsListArray(UBound(ItemsListArray)).EnclosureUrl = DBReader.Item("Url")
            If Not DBReader.IsDBNull(6) Then ItemsListArray(UBound(ItemsListArray)).EnclosureType = DBReader.Item("Type")
        Loop
        InstanceReferences.QueriesClass.CloseDatabase("DB.Functions.RetrieveData.RetrieveStickyNewsList")
    End Sub   'RetrieveStickyNewsList

    Public Function RetrieveItem(ByVal ItemID As Long, ByVal ItemLink As String, ByVal Caller As String) As String
        RetrieveItemError = False
        ' When this setting is on, the item row and the template are never read, and the caller
        ' gets the item's link in place of a cache file path.
        If InstanceReferences.FunctionsClass.SaveLoadSettingsFunctions.LoadSettings.LoadSetting("OpenItemLinkInsteadOfDescription", False, "Software\WelnoTro\Settings", False) = True Then
            Return ItemLink
        End If

        Dim myQuery As String = "SELECT * FROM Items I WHERE I.ItemID = " & ItemID
        Dim DBReader As OleDbDataReader = InstanceReferences.QueriesClass.ReadFromDatabase(myQuery, "DB.Functions.RetrieveData.RetrieveItem")
        If InstanceReferences.QueriesClass.ReadFromDatabaseError = True Then
            RetrieveItemError = True
            Return Nothing
        Else
            Dim strAuthor As String
            Dim strItemPath As String
            Dim TemplateWriter As StreamWriter

            ' The result of Read is not checked; if no row has this ItemID, the first Item access
            ' throws and control goes to the Catch block.
            DBReader.Read()
            Try
                'Loading the default template file for RSS feeds
                Dim DefaultTemplateReader As StreamReader = File.OpenText(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\WelnoTro\Templates\Default.html")
                Dim tmpItem As String
                tmpItem = DefaultTemplateReader.ReadToEnd
                DefaultTemplateReader.Close()

                'Preparing the loaded template for use as an RSS template
                strItemPath = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\WelnoTro\Cache\" & DBReader.Item("ItemID") & ".html"
                TemplateWriter = File.CreateText(strItemPath)
                ' When the LicenseName or LicenseKey setting is empty, items whose ID is a
                ' multiple of 7 get a notice above the title: ItemID 14 gives 14 Mod 7 = 0 and
                ' shows it, while ItemID 15 does not.
                If InstanceReferences.FunctionsClass.SaveLoadSettingsFunctions.LoadSettings.LoadSetting("LicenseName", "", "Software\WelnoTro\Settings", False) = "" Or InstanceReferences.FunctionsClass.SaveLoadSettingsFunctions.LoadSettings.LoadSetting("LicenseKey", "", "Software\WelnoTro\Settings", False) = "" Then
                    If ItemID Mod 7 = 0 Then
                        tmpItem = Replace(tmpItem, "$title$", "<marquee BGColor=""silver"" behavior=""alternate""><font color=""maroon"">WelnoTro must be registered in order to continue using it after 21 days.</font></marquee>" & "<br><br>" & DBReader.Item("Title"))
                    Else
                        tmpItem = Replace(tmpItem, "$title$", DBReader.Item("Title"))
                    End If
                Else
                    tmpItem = Replace(tmpItem, "$title$", DBReader.Item("Title"))
                End If
                ' An empty author or description falls back to fixed text, so the page still shows
                ' something in that place.
                If DBReader.Item("Author") = "" Then strAuthor = "Unknown" Else strAuthor = DBReader.Item("Author")
                tmpItem = Replace(tmpItem, "$author$", strAuthor)
                tmpItem = Replace(tmpItem, "$pubdate$", DBReader.Item("PubDate"))
                If DBReader.Item("Description") = "" Then
                	tmpItem = Replace(tmpItem, "$description$", "(no description)")
                Else
                	tmpItem = Replace(tmpItem, "$description$", DBReader.Item("Description"))
                End If
                tmpItem = Replace(tmpItem, "$link$", DBReader.Item("Link"))

                'Storing the Item data in the template and creating its file
				InstanceReferences.QueriesClass.CloseDatabase("DB.Functions.RetrieveData.RetrieveItem")
                TemplateWriter.WriteLine(tmpItem)
                TemplateWriter.Close()
            Catch
                ' Any failure while reading the template or the row, or while writing the file,
                ' lands here and is logged with the caller's name.
                RetrieveItemError = True
				InstanceReferences.FunctionsClass.SaveLoadSettingsFunctions.SaveSettings.SaveEntryToLOGFile("*** Error ***" & vbCr & _
                                    "Error: (" & Err.Number & ") " & Err.Description & vbCr & _
                                    "Caller: " & Caller & vbCr & _
                                    "Source: DB.Functions.RetrieveData.RetrieveItem")
                ' A failure part way leaves neither the page file nor the database open.
                If Not (TemplateWriter Is Nothing) Then TemplateWriter.Close()
                InstanceReferences.QueriesClass.CloseDatabase("DB.Functions.RetrieveData.RetrieveItem")
            End Try

            ' Also reached after an error. The path is then Nothing if the failure came before
            ' strItemPath was set; otherwise it names a file that may be empty or unfinished.
            Return strItemPath
        End If
    End Function   'RetrieveItem

    Public Function RetrieveMinTTL(ByVal CategoryID As Integer, ByVal Caller As String) As Long
        Dim MinTTLQuery As String
        RetrieveMinTTLError = False
        ' CategoryID 0 (Nothing) means all channels; both forms of the query exclude channels
        ' whose TTL is 0.
        If CategoryID <> Nothing Then
            MinTTLQuery = "SELECT MIN(C.TTL) AS 'MinTTL' " & vbCr & _
                          "FROM Channels C " & vbCr & _
                          "WHERE C.CategoryID = " & CategoryID & _
                          " " & vbCr & "AND C.TTL <> 0"
        Else
            MinTTLQuery = "SELECT MIN(C.TTL) AS 'MinTTL' " & vbCr & _
                          "FROM Channels C " & vbCr & _
                          "WHERE C.TTL <> 0"
        End If

        Dim DBReader As OleDbDataReader = InstanceReferences.QueriesClass.ReadFromDatabase(MinTTLQuery, "DB.Functions.RetrieveData.RetrieveMinTTL")
        If InstanceReferences.QueriesClass.ReadFromDatabaseError = True Then
            RetrieveMinTTLError = True
            ' Return Nothing from a Long function yields 0, so callers must check
            ' RetrieveMinTTLError.
            Return Nothing
        Else
            Try
                DBReader.Read()
                ' The result is in milliseconds: a minimum TTL of 15 gives 15 × 60000 = 900000.
                ' When no channel qualifies, MIN returns null, Int fails and the Catch path is
                ' used.
                RetrieveMinTTL = Int(DBReader.Item("'MinTTL'")) * 60000
            Catch
                ' Falls back to the UpdateFrequency setting, default 30, which gives 30 × 60000 =
                ' 1800000.
                RetrieveMinTTL = InstanceReferences.FunctionsClass.SaveLoadSettingsFunctions.LoadSettings.LoadSetting("UpdateFrequency", 30, "Software\WelnoTro\Settings", False) * 60000
            End Try
			InstanceReferences.QueriesClass.CloseDatabase("DB.Functions.RetrieveData.RetrieveMinTTL")
        End If
    End Function   'RetrieveMinTTL

	''' <summary>
	''' Returns no value; it only sets the four shared fragments, and must be called before either
	''' item list query is built.
	''' </summary>
	Public Function BuildSortAndFilterQueries(ByVal CategoryFilter As String)
		CategoryQueryPart = ""
		AdditionalQueryPart = ""

		' The literal All Categories turns the category filter off. Any other value is quoted with
		' its single quotes doubled, so Bob's becomes 'Bob''s'.
		If CategoryFilter <> "All Categories" Then CategoryQueryPart = "AND I.Category = '" & Replace(CategoryFilter, "'", "''") & "' "

		' DisableFilters turns off every hide option at once but leaves category filtering and
		' sorting in effect.
		If InstanceReferences.FunctionsClass.SaveLoadSettingsFunctions.LoadSettings.LoadSetting("DisableFilters", False, "Software\WelnoTro\Settings", False) = False Then
			' This first option assigns rather than appends, which works because it comes first
			' after the reset; the options below append, with vbCr as whitespace.
			If InstanceReferences.FunctionsClass.SaveLoadSettingsFunctions.LoadSettings.LoadSetting("HideReadNewsItems", False, "Software\WelnoTro\Settings", False) = True Then AdditionalQueryPart = "AND I.MarkAsRead = False "
			' The one-day and one-week options can both be on; the clauses are joined with AND, so
			' the one-day limit decides. DateDiff counts day boundaries, so an item from yesterday
			' evening counts as 1.
			If InstanceReferences.FunctionsClass.SaveLoadSettingsFunctions.LoadSettings.LoadSetting("HideNewsItemsOlderThan1Day", False, "Software\WelnoTro\Settings", False) = True Then AdditionalQueryPart &= vbCr & "AND DateDiff('d', I.PubDate, Now()) <= 1 "
			If InstanceReferences.FunctionsClass.SaveLoadSettingsFunctions.LoadSettings.LoadSetting("HideNewsItemsOlderThan1Week", False, "Software\WelnoTro\Settings", False) = True Then AdditionalQueryPart &= vbCr & "AND DateDiff('d', I.PubDate, Now()) <= 7 "
			' Correlated subqueries: this one drops items listed in StickyNews, and the next keeps
			' only items with at least one enclosure row.
			If InstanceReferences.FunctionsClass.SaveLoadSettingsFunctions.LoadSettings.LoadSetting("HideStickyNewsItems", False, "Software\WelnoTro\Settings", False) = True Then AdditionalQueryPart &= vbCr & "AND I.ItemID NOT IN(SELECT SN.ItemID FROM StickyNews SN WHERE SN.ItemID = I.ItemID) "
			If InstanceReferences.FunctionsClass.SaveLoadSettingsFunctions.LoadSettings.LoadSetting("HideNewsItemsWithoutEnclosures", False, "Software\WelnoTro\Settings", False) = True Then AdditionalQueryPart &= vbCr & "AND I.ItemID IN (SELECT IE.ItemID FROM ItemEnclosures IE WHERE IE.ItemID = I.ItemID) "
		End If

		' Whichever field is not chosen as primary becomes the tie-breaker.
		If InstanceReferences.FunctionsClass.SaveLoadSettingsFunctions.LoadSettings.LoadSetting("SortTitle", False, "Software\WelnoTro\Settings", False) = True Then
			SortBy(0) = "I.Title"
			SortBy(1) = "I.PubDate"
		Else
			SortBy(0) = "I.PubDate"
			SortBy(1) = "I.Title"
		End If
		' SortDescending defaults to true; the secondary key runs in the opposite direction, e.g.
		' PubDate DESC then Title ASC.
		If InstanceReferences.FunctionsClass.SaveLoadSettingsFunctions.LoadSettings.LoadSetting("SortDescending", True, "Software\WelnoTro\Settings", False) = True Then
			SortOrder(0) = "DESC"
			SortOrder(1) = "ASC"
		Else
			SortOrder(0) = "ASC"
			SortOrder(1) = "DESC"
		End If
	End Function   'BuildSortAndFilterQueries

End Class   'RetrieveData
