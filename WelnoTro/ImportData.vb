Public Class ImportData

    Public Sub New()
        InstanceReferences.ImportDataClass = Me
    End Sub

    Public Sub PlaceCategoryListIntoComboBox(ByVal OutputCombo As ComboBox)
        OutputCombo.Items.Clear()

        MainWindowClass.DBFunctions.RetrieveData.RetrieveCategoryList("ReaderApp.ImportData.PlaceCategoryListIntoComboBox")

        If MainWindowClass.DBFunctions.RetrieveData.CategoryListArray Is Nothing Then
            Exit Sub
        End If

        Dim i As Integer
        ' VB.NET arrays start at 0, and element 0 is never shown. Combo index N therefore maps to
        ' array element N + 1.
        For i = LBound(MainWindowClass.DBFunctions.RetrieveData.CategoryListArray) + 1 To UBound(MainWindowClass.DBFunctions.RetrieveData.CategoryListArray)
            OutputCombo.Items.Add(MainWindowClass.DBFunctions.RetrieveData.CategoryListArray(i).Category)
        Next i
    End Sub

    ''' <summary>
    ''' Only refreshes the shared CategoryListArray. No control is touched.
    ''' </summary>
    Public Sub RebuildCategoryList()
        MainWindowClass.DBFunctions.RetrieveData.RetrieveCategoryList("ReaderApp.ImportData.RebuildCategoryList")
    End Sub

    Public Sub PlaceChannelListIntoListview(ByVal CategoryID As Integer, ByVal OutputListview As ListView)
        OutputListview.Items.Clear()

        MainWindowClass.DBFunctions.RetrieveData.RetrieveChannelList(CategoryID, "ReaderApp.ImportData.PlaceChannelListIntoListview")

        If MainWindowClass.DBFunctions.RetrieveData.ChannelListArray Is Nothing Then
            Exit Sub
        End If

        'Clear the imagelist so we rebuild it from scratch
        MainWindowClass.ChannelsImageList.Images.Clear()

        'Check if the ico file exists, if so use it, otherwise use default icon
        Dim IcoFile As IO.FileInfo

        ' This load has no Try, unlike the channel icons. A missing or unreadable Default.ico
        ' throws here, after the list and image list were already cleared.
        Dim Icon As New System.Drawing.Icon(System.Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\WelnoTro\Cache\ChannelIcons\Default.ico")
        Dim Bmp As System.Drawing.Image = Icon.ToBitmap
        Icon.Dispose()

        ' The default icon must be added first so it takes index 0, which every fallback below
        ' relies on.
        MainWindowClass.ChannelsImageList.Images.Add(Bmp)

        Dim NewItem As ListViewItem
        Dim i As Integer
        For i = LBound(MainWindowClass.DBFunctions.RetrieveData.ChannelListArray) + 1 To UBound(MainWindowClass.DBFunctions.RetrieveData.ChannelListArray)
            NewItem = OutputListview.Items.Add("")

            ' The icon file is named after the channel ID, for example channel 42 reads 42.ico.
            IcoFile = New IO.FileInfo(System.Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\WelnoTro\Cache\ChannelIcons\" & MainWindowClass.DBFunctions.RetrieveData.ChannelListArray(i).ChannelID & ".ico")

            If IcoFile.Exists Then
                Try
                    Icon = New System.Drawing.Icon(System.Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\WelnoTro\Cache\ChannelIcons\" & MainWindowClass.DBFunctions.RetrieveData.ChannelListArray(i).ChannelID & ".ico")

                    Bmp = Icon.ToBitmap
                    Icon.Dispose()

                    MainWindowClass.ChannelsImageList.Images.Add(Bmp)
                    ' Icons are appended in row order, so this is the image just added. With the
                    ' default at 0, the first channel that has a usable icon gets 1.
                    NewItem.ImageIndex = MainWindowClass.ChannelsImageList.Images.Count - 1
                Catch
                    ' An icon that fails to load falls back to the default instead of leaving the
                    ' row without an image.
                    NewItem.ImageIndex = 0
                End Try
            Else
                NewItem.ImageIndex = 0
            End If

            ' The count is appended only when nonzero, for example "Tech (3)" instead of "Tech".
            ' Column 0 holds only the image.
            If MainWindowClass.DBFunctions.RetrieveData.ChannelListArray(i).UnreadItems = 0 Then
                NewItem.SubItems.Add(MainWindowClass.DBFunctions.RetrieveData.ChannelListArray(i).Title)
            Else
                NewItem.SubItems.Add(MainWindowClass.DBFunctions.RetrieveData.ChannelListArray(i).Title & " (" & MainWindowClass.DBFunctions.RetrieveData.ChannelListArray(i).UnreadItems & ")")
            End If
        Next i
    End Sub

    ''' <summary>
    ''' ChannelHome reads ChannelListArray by row, so this array must match the rows currently
    ''' shown.
    ''' </summary>
    Public Sub RebuildChannelsList(ByVal CategoryID As Integer)
        MainWindowClass.DBFunctions.RetrieveData.RetrieveChannelList(CategoryID, "ReaderApp.ImportData.RebuildChannelsList")
    End Sub

    Public Sub PlaceItemsListIntoListview(ByVal ChannelID As Integer, ByVal StickyNewsID As Integer, ByVal CategoryFilter As String, ByVal OutputListview As ListView, Optional ByVal SearchMode As Boolean = False, Optional ByVal SearchQuery As String = "")
        OutputListview.Items.Clear()
        ' The array is read anew, so no row stands for the open article any more.
        MainWindowClass.CurrentItemListIndex = -1
        MainWindowClass.Browser_EnclosureButton.Enabled = False

        ' ChannelID wins over StickyNewsID, which wins over SearchMode. If none applies, nothing
        ' is retrieved and the list is filled from the current ItemsListArray.
        If ChannelID <> 0 Then
            'We are loading the channels items-list
            MainWindowClass.DBFunctions.RetrieveData.RetrieveItemsList(ChannelID, CategoryFilter, "ReaderApp.ImportData.PlaceItemsListIntoListview", "")
        ElseIf StickyNewsID <> 0 Then
            'We are loading the stickynews items-list
            MainWindowClass.DBFunctions.RetrieveData.RetrieveStickyNewsList(StickyNewsID, CategoryFilter, "ReaderApp.ImportData.PlaceItemsListIntoListview")
        ElseIf SearchMode = True Then
            'We are loading items-list based on search request
            MainWindowClass.DBFunctions.RetrieveData.RetrieveItemsList(0, CategoryFilter, "ReaderApp.ImportData.PlaceItemsListIntoListview", SearchQuery)
        End If

        If MainWindowClass.DBFunctions.RetrieveData.ItemsListArray Is Nothing Then
            Exit Sub
        End If

        Dim i As Integer
        Dim NewItem As ListViewItem
        For i = LBound(MainWindowClass.DBFunctions.RetrieveData.ItemsListArray) + 1 To UBound(MainWindowClass.DBFunctions.RetrieveData.ItemsListArray)
            NewItem = OutputListview.Items.Add("")
            NewItem.SubItems.Add(MainWindowClass.DBFunctions.RetrieveData.ItemsListArray(i).Title)
            NewItem.SubItems.Add(CStr(MainWindowClass.DBFunctions.RetrieveData.ItemsListArray(i).PubDate))

            ' Unread rows get image 0 and a bold font; read rows get image 1 and keep the list's
            ' font.
            If MainWindowClass.DBFunctions.RetrieveData.ItemsListArray(i).MarkAsRead = False Then
                NewItem.ImageIndex = 0
                NewItem.Font = New Font("Verdana", 10, FontStyle.Bold)
            Else
                NewItem.ImageIndex = 1
            End If
        Next i
    End Sub

    Public Sub PlaceStickyNewsCategoryListIntoListview(ByVal OutputListview As ListView)
        OutputListview.Items.Clear()

        MainWindowClass.DBFunctions.RetrieveData.RetrieveStickyNewsCategoryList("ReaderApp.ImportData.PlaceStickyNewsCategoryListIntoListview")

        If MainWindowClass.DBFunctions.RetrieveData.StickyNewsCategoryListArray Is Nothing Then
            Exit Sub
        End If

        Dim i As Integer
        Dim NewItem As ListViewItem
        For i = LBound(MainWindowClass.DBFunctions.RetrieveData.StickyNewsCategoryListArray) + 1 To UBound(MainWindowClass.DBFunctions.RetrieveData.StickyNewsCategoryListArray)
            NewItem = OutputListview.Items.Add("")
            ' Every folder row uses the same image, and the unread count suffix follows the
            ' channel list format.
            NewItem.ImageIndex = 0
            If MainWindowClass.DBFunctions.RetrieveData.StickyNewsCategoryListArray(i).UnreadItems = 0 Then
                NewItem.SubItems.Add(MainWindowClass.DBFunctions.RetrieveData.StickyNewsCategoryListArray(i).Name)
            Else
                NewItem.SubItems.Add(MainWindowClass.DBFunctions.RetrieveData.StickyNewsCategoryListArray(i).Name & " (" & MainWindowClass.DBFunctions.RetrieveData.StickyNewsCategoryListArray(i).UnreadItems & ")")
            End If
        Next i
    End Sub

    Public Sub PlaceItemsCategoryListIntoComboBox(ByVal ChannelID As Integer, ByVal StickyNewsID As Integer, ByVal OutputCombo As NETXP.Controls.Bars.CommandBarComboItem, Optional ByVal SearchMode As Boolean = False, Optional ByVal SearchQuery As String = "")
        'We need to make sure we dont trigger any "filters" later on when changing the selectedindex
        OutputCombo.Combo.Items.Clear()
        ' Marks the default selection below as made by code. It is reset just after, so it holds that
        ' value only during this step.
        OutputCombo.Tag = "CatchClickEvent"

        'Set default to this
        OutputCombo.Items.Add("All Categories")
        ' "All Categories" is always item 0, so the combo is never empty, even when retrieval
        ' returns nothing.
        OutputCombo.Combo.SelectedItem = OutputCombo.Items(0)

        OutputCombo.Tag = ""

        'Retrieve the category list with items-counts based on the selected ChannelID or StickyNewsID
        If SearchMode = True Then
            MainWindowClass.DBFunctions.RetrieveData.RetrieveItemsCategoryList(ChannelID, StickyNewsID, "ReaderApp.ImportData.PlaceItemsCategoryListIntoComboBox", SearchQuery)
        Else
            MainWindowClass.DBFunctions.RetrieveData.RetrieveItemsCategoryList(ChannelID, StickyNewsID, "ReaderApp.ImportData.PlaceItemsCategoryListIntoComboBox", "")
        End If

        If MainWindowClass.DBFunctions.RetrieveData.ItemsCategoryListArray Is Nothing Then
            'We have no categories, these are filtered out on the retrieve-function for categories,
            'so this might only happen because of search or an error
            Exit Sub
        End If

        Dim i As Integer
        For i = LBound(MainWindowClass.DBFunctions.RetrieveData.ItemsCategoryListArray) + 1 To UBound(MainWindowClass.DBFunctions.RetrieveData.ItemsCategoryListArray)
            'Filter this, just to be sure no-one can add empty row
            If MainWindowClass.DBFunctions.RetrieveData.ItemsCategoryListArray(i) <> "" Then
                OutputCombo.Items.Add(MainWindowClass.DBFunctions.RetrieveData.ItemsCategoryListArray(i))
            End If
        Next i
    End Sub

    ''' <summary>
    ''' Fills the "Copy to StickyNews" sub-menus of the Edit menu and the items context menu with an
    ''' item per StickyNews category, each tagged with its CategoryID. The sub-menus are enabled while a
    ''' category exists.
    ''' </summary>
    Public Sub PlaceStickyNewsCategoryListIntoMenu()
        MainWindowClass.Menu_Edit_CopyToStickyNews.Items.Clear()
        MainWindowClass.ItemsContextMenu_CopyToStickyNews.Items.Clear()
        MainWindowClass.CopyToStickyNewsMenuItem = Nothing

        MainWindowClass.DBFunctions.RetrieveData.RetrieveStickyNewsCategoryList("ReaderApp.ImportData.PlaceStickyNewsCategoryListIntoMenu")

        Dim HasCategories As Boolean = MainWindowClass.DBFunctions.RetrieveData.StickyNewsCategoryListArray IsNot Nothing
        MainWindowClass.Menu_Edit_CopyToStickyNews.Enabled = HasCategories
        MainWindowClass.ItemsContextMenu_CopyToStickyNews.Enabled = HasCategories
        If Not HasCategories Then
            Exit Sub
        End If

        ' Each category gets one item in each sub-menu, since a menu item has a single parent.
        Dim Count As Integer = UBound(MainWindowClass.DBFunctions.RetrieveData.StickyNewsCategoryListArray)
        ReDim MainWindowClass.CopyToStickyNewsMenuItem(2 * Count - 1)
        Dim i As Integer
        For i = 0 To 2 * Count - 1
            MainWindowClass.CopyToStickyNewsMenuItem(i) = New NETXP.Controls.Bars.CommandBarButtonItem
            MainWindowClass.CopyToStickyNewsMenuItem(i).Text = MainWindowClass.DBFunctions.RetrieveData.StickyNewsCategoryListArray(i Mod Count + 1).Name
            MainWindowClass.CopyToStickyNewsMenuItem(i).Tag = MainWindowClass.DBFunctions.RetrieveData.StickyNewsCategoryListArray(i Mod Count + 1).CategoryID
            AddHandler MainWindowClass.CopyToStickyNewsMenuItem(i).Click, AddressOf CopyToStickyNewsMenuItem_Click
            If i < Count Then
                MainWindowClass.Menu_Edit_CopyToStickyNews.Items.Add(MainWindowClass.CopyToStickyNewsMenuItem(i))
            Else
                MainWindowClass.ItemsContextMenu_CopyToStickyNews.Items.Add(MainWindowClass.CopyToStickyNewsMenuItem(i))
            End If
        Next i
    End Sub

    ''' <summary>
    ''' Copies the selected news items into the StickyNews category whose CategoryID the clicked item
    ''' holds in its Tag.
    ''' </summary>
    Private Sub CopyToStickyNewsMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim i As Integer
        For i = 0 To MainWindowClass.ItemsList.SelectedItems.Count - 1
            MainWindowClass.DBFunctions.ManageFeeds.CopyToStickyNews(MainWindowClass.DBFunctions.RetrieveData.ItemsListArray(MainWindowClass.ItemsList.SelectedItems(i).Index + 1).ItemID, sender.Tag)
        Next i
    End Sub

End Class
