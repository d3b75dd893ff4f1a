Partial Public Class MainWindow
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(MainWindow))
        Me.CommandBarManager = New NETXP.Controls.Bars.CommandBarManager()
        Me.CommandBarDockBottom = New NETXP.Controls.Bars.CommandBarDock()
        Me.CommandBarDockLeft = New NETXP.Controls.Bars.CommandBarDock()
        Me.CommandBarDockRight = New NETXP.Controls.Bars.CommandBarDock()
        Me.CommandBarDockTop = New NETXP.Controls.Bars.CommandBarDock()
        Me.FilterToolbar = New NETXP.Controls.Bars.CommandBar()
        Me.FilterToolbar_CategoryLabel = New NETXP.Controls.Bars.CommandBarLabelItem()
        Me.FilterToolbar_CategoriesCombo = New NETXP.Controls.Bars.CommandBarComboItem()
        Me.FilterToolbarSeparator1 = New NETXP.Controls.Bars.CommandBarSeparatorItem()
        Me.FilterToolbar_SortButton = New NETXP.Controls.Bars.CommandBarButtonItem()
        Me.FilterToolbar_SortButton_SortTitle = New NETXP.Controls.Bars.CommandBarButtonItem()
        Me.FilterToolbar_SortButton_SortDate = New NETXP.Controls.Bars.CommandBarButtonItem()
        Me.FilterToolbar_SortButton_Separator1 = New NETXP.Controls.Bars.CommandBarSeparatorItem()
        Me.FilterToolbar_SortButton_SortDescending = New NETXP.Controls.Bars.CommandBarButtonItem()
        Me.FilterToolbarSeparator2 = New NETXP.Controls.Bars.CommandBarSeparatorItem()
        Me.FilterToolbar_FiltersButton = New NETXP.Controls.Bars.CommandBarButtonItem()
        Me.FilterToolbar_FiltersButton_HideReadNewsItems = New NETXP.Controls.Bars.CommandBarButtonItem()
        Me.FilterToolbar_FiltersButton_Separator1 = New NETXP.Controls.Bars.CommandBarSeparatorItem()
        Me.FilterToolbar_FiltersButton_HideNewsItemsOlderThan1Day = New NETXP.Controls.Bars.CommandBarButtonItem()
        Me.FilterToolbar_FiltersButton_HideNewsItemsOlderThan1Week = New NETXP.Controls.Bars.CommandBarButtonItem()
        Me.FilterToolbar_FiltersButton_Separator2 = New NETXP.Controls.Bars.CommandBarSeparatorItem()
        Me.FilterToolbar_FiltersButton_HideStickyNewsItems = New NETXP.Controls.Bars.CommandBarButtonItem()
        Me.FilterToolbar_FiltersButton_HideNewsItemsWithoutAttachments = New NETXP.Controls.Bars.CommandBarButtonItem()
        Me.FilterToolbarSeparator3 = New NETXP.Controls.Bars.CommandBarSeparatorItem()
        Me.FilterToolbar_DisableFiltersButton = New NETXP.Controls.Bars.CommandBarButtonItem()
        Me.StandardToolbar = New NETXP.Controls.Bars.CommandBar()
        Me.StandardToolbar_UpdateButton = New NETXP.Controls.Bars.CommandBarButtonItem()
        Me.StandardToolbar_UpdateButton_UpdateCurrentChannel = New NETXP.Controls.Bars.CommandBarButtonItem()
        Me.StandardToolbar_UpdateButton_UpdateAllChannels = New NETXP.Controls.Bars.CommandBarButtonItem()
        Me.StandardToolbarSeparator1 = New NETXP.Controls.Bars.CommandBarSeparatorItem()
        Me.StandardToolbar_NewButton = New NETXP.Controls.Bars.CommandBarButtonItem()
        Me.StandardToolbar_NewButton_NewCategory = New NETXP.Controls.Bars.CommandBarButtonItem()
        Me.StandardToolbar_NewButton_NewStickyNewsCategory = New NETXP.Controls.Bars.CommandBarButtonItem()
        Me.StandardToolbar_NewButton_NewChannel = New NETXP.Controls.Bars.CommandBarButtonItem()
        Me.StandardToolbarSeparator2 = New NETXP.Controls.Bars.CommandBarSeparatorItem()
        Me.StandardToolbar_ViewModeButton = New NETXP.Controls.Bars.CommandBarButtonItem()
        Me.StandardToolbar_ViewMode_Channels = New NETXP.Controls.Bars.CommandBarButtonItem()
        Me.StandardToolbar_ViewMode_StickyNews = New NETXP.Controls.Bars.CommandBarButtonItem()
        Me.StandardToolbar_ViewMode_Search = New NETXP.Controls.Bars.CommandBarButtonItem()
        Me.MenuBar = New NETXP.Controls.Bars.CommandBar()
        Me.Menu_File = New NETXP.Controls.Bars.CommandBarButtonItem()
        Me.Menu_File_New = New NETXP.Controls.Bars.CommandBarButtonItem()
        Me.Menu_File_New_NewCategory = New NETXP.Controls.Bars.CommandBarButtonItem()
        Me.Menu_File_New_NewStickyNewsCategory = New NETXP.Controls.Bars.CommandBarButtonItem()
        Me.Menu_File_New_NewChannel = New NETXP.Controls.Bars.CommandBarButtonItem()
        Me.Menu_File_Seperator1 = New NETXP.Controls.Bars.CommandBarSeparatorItem()
        Me.Menu_File_Update = New NETXP.Controls.Bars.CommandBarButtonItem()
        Me.Menu_File_Update_UpdateCurrentChannel = New NETXP.Controls.Bars.CommandBarButtonItem()
        Me.Menu_File_Update_UpdateAllChannels = New NETXP.Controls.Bars.CommandBarButtonItem()
        Me.Menu_File_Seperator2 = New NETXP.Controls.Bars.CommandBarSeparatorItem()
        Me.Menu_File_ImportOPMLFile = New NETXP.Controls.Bars.CommandBarButtonItem()
        Me.Menu_File_Seperator3 = New NETXP.Controls.Bars.CommandBarSeparatorItem()
        Me.Menu_File_WorkOffline = New NETXP.Controls.Bars.CommandBarButtonItem()
        Me.Menu_File_Seperator4 = New NETXP.Controls.Bars.CommandBarSeparatorItem()
        Me.Menu_File_Exit = New NETXP.Controls.Bars.CommandBarButtonItem()
        Me.Menu_Edit = New NETXP.Controls.Bars.CommandBarButtonItem()
        Me.Menu_Edit_CopyChannelLink = New NETXP.Controls.Bars.CommandBarButtonItem()
        Me.Menu_Edit_CopyNewsItemLink = New NETXP.Controls.Bars.CommandBarButtonItem()
        Me.Menu_Edit_Separator1 = New NETXP.Controls.Bars.CommandBarSeparatorItem()
        Me.Menu_Edit_CopyToStickyNews = New NETXP.Controls.Bars.CommandBarButtonItem()
        Me.Menu_Edit_Separator2 = New NETXP.Controls.Bars.CommandBarSeparatorItem()
        Me.Menu_Edit_MarkAsReadUnread = New NETXP.Controls.Bars.CommandBarButtonItem()
        Me.Menu_Edit_MarkAsReadUnread_MarkCategoryAsRead = New NETXP.Controls.Bars.CommandBarButtonItem()
        Me.Menu_Edit_MarkAsReadUnread_MarkCategoryAsUnread = New NETXP.Controls.Bars.CommandBarButtonItem()
        Me.Menu_Edit_MarkAsReadUnread_MarkStickyNewsCategoryAsRead = New NETXP.Controls.Bars.CommandBarButtonItem()
        Me.Menu_Edit_MarkAsReadUnread_MarkStickyNewsCategoryAsUnread = New NETXP.Controls.Bars.CommandBarButtonItem()
        Me.Menu_Edit_MarkAsReadUnread_Separator1 = New NETXP.Controls.Bars.CommandBarSeparatorItem()
        Me.Menu_Edit_MarkAsReadUnread_MarkChannelAsRead = New NETXP.Controls.Bars.CommandBarButtonItem()
        Me.Menu_Edit_MarkAsReadUnread_MarkChannelAsUnread = New NETXP.Controls.Bars.CommandBarButtonItem()
        Me.Menu_Edit_MarkAsReadUnread_Separator2 = New NETXP.Controls.Bars.CommandBarSeparatorItem()
        Me.Menu_Edit_MarkAsReadUnread_MarkNewsItemAsRead = New NETXP.Controls.Bars.CommandBarButtonItem()
        Me.Menu_Edit_MarkAsReadUnread_MarkNewsItemAsUnread = New NETXP.Controls.Bars.CommandBarButtonItem()
        Me.Menu_Edit_Delete = New NETXP.Controls.Bars.CommandBarButtonItem()
        Me.Menu_Edit_Delete_DeleteCategory = New NETXP.Controls.Bars.CommandBarButtonItem()
        Me.Menu_Edit_Delete_DeleteStickyNewsCategory = New NETXP.Controls.Bars.CommandBarButtonItem()
        Me.Menu_Edit_Delete_Separator1 = New NETXP.Controls.Bars.CommandBarSeparatorItem()
        Me.Menu_Edit_Delete_DeleteChannel = New NETXP.Controls.Bars.CommandBarButtonItem()
        Me.Menu_Edit_Delete_Separator2 = New NETXP.Controls.Bars.CommandBarSeparatorItem()
        Me.Menu_Edit_Delete_DeleteNewsItem = New NETXP.Controls.Bars.CommandBarButtonItem()
        Me.Menu_Edit_Delete_DeleteAllNewsItems = New NETXP.Controls.Bars.CommandBarButtonItem()
        Me.Menu_Edit_Delete_Separator3 = New NETXP.Controls.Bars.CommandBarSeparatorItem()
        Me.Menu_Edit_Delete_DeleteFromStickyNews = New NETXP.Controls.Bars.CommandBarButtonItem()
        Me.Menu_Edit_Separator3 = New NETXP.Controls.Bars.CommandBarSeparatorItem()
        Me.Menu_Edit_RenameCategory = New NETXP.Controls.Bars.CommandBarButtonItem()
        Me.Menu_Edit_RenameStickyNewsCategory = New NETXP.Controls.Bars.CommandBarButtonItem()
        Me.Menu_Edit_Separator4 = New NETXP.Controls.Bars.CommandBarSeparatorItem()
        Me.Menu_Edit_MoveChannel = New NETXP.Controls.Bars.CommandBarButtonItem()
        Me.Menu_Edit_Separator5 = New NETXP.Controls.Bars.CommandBarSeparatorItem()
        Me.Menu_Edit_Preferences = New NETXP.Controls.Bars.CommandBarButtonItem()
        Me.Menu_View = New NETXP.Controls.Bars.CommandBarButtonItem()
        Me.Menu_View_Previous = New NETXP.Controls.Bars.CommandBarButtonItem()
        Me.Menu_View_Previous_PreviousCategory = New NETXP.Controls.Bars.CommandBarButtonItem()
        Me.Menu_View_Previous_PreviousStickyNewsCategory = New NETXP.Controls.Bars.CommandBarButtonItem()
        Me.Menu_View_Previous_Separator1 = New NETXP.Controls.Bars.CommandBarSeparatorItem()
        Me.Menu_View_Previous_PreviousChannel = New NETXP.Controls.Bars.CommandBarButtonItem()
        Me.Menu_View_Previous_Separator2 = New NETXP.Controls.Bars.CommandBarSeparatorItem()
        Me.Menu_View_Previous_PreviousNewsItem = New NETXP.Controls.Bars.CommandBarButtonItem()
        Me.Menu_View_Next = New NETXP.Controls.Bars.CommandBarButtonItem()
        Me.Menu_View_Next_NextCategory = New NETXP.Controls.Bars.CommandBarButtonItem()
        Me.Menu_View_Next_NextStickyNewsCategory = New NETXP.Controls.Bars.CommandBarButtonItem()
        Me.Menu_View_Next_Separator1 = New NETXP.Controls.Bars.CommandBarSeparatorItem()
        Me.Menu_View_Next_NextChannel = New NETXP.Controls.Bars.CommandBarButtonItem()
        Me.Menu_View_Next_Separator2 = New NETXP.Controls.Bars.CommandBarSeparatorItem()
        Me.Menu_View_Next_NextNewsItem = New NETXP.Controls.Bars.CommandBarButtonItem()
        Me.Menu_View_Next_NextUnreadNewsItem = New NETXP.Controls.Bars.CommandBarButtonItem()
        Me.Menu_View_Separator1 = New NETXP.Controls.Bars.CommandBarSeparatorItem()
        Me.Menu_View_ShowLeftPanel = New NETXP.Controls.Bars.CommandBarButtonItem()
        Me.Menu_View_Separator3 = New NETXP.Controls.Bars.CommandBarSeparatorItem()
        Me.Menu_View_Toolbars = New NETXP.Controls.Bars.CommandBarButtonItem()
        Me.Menu_View_Toolbars_ShowStandardToolbar = New NETXP.Controls.Bars.CommandBarButtonItem()
        Me.Menu_View_Toolbars_ShowFilterToolbar = New NETXP.Controls.Bars.CommandBarButtonItem()
        Me.Menu_View_Separator2 = New NETXP.Controls.Bars.CommandBarSeparatorItem()
        Me.Menu_View_Sort = New NETXP.Controls.Bars.CommandBarButtonItem()
        Me.Menu_View_Sort_Title = New NETXP.Controls.Bars.CommandBarButtonItem()
        Me.Menu_View_Sort_Date = New NETXP.Controls.Bars.CommandBarButtonItem()
        Me.Menu_View_Sort_Separator1 = New NETXP.Controls.Bars.CommandBarSeparatorItem()
        Me.Menu_View_Sort_Descending = New NETXP.Controls.Bars.CommandBarButtonItem()
        Me.Menu_View_Filters = New NETXP.Controls.Bars.CommandBarButtonItem()
        Me.Menu_View_Filters_HideReadNewsItems = New NETXP.Controls.Bars.CommandBarButtonItem()
        Me.Menu_View_Filters_Separator1 = New NETXP.Controls.Bars.CommandBarSeparatorItem()
        Me.Menu_View_Filters_HideNewsItemsOlderThan1Day = New NETXP.Controls.Bars.CommandBarButtonItem()
        Me.Menu_View_Filters_HideNewsItemsOlderThan1Week = New NETXP.Controls.Bars.CommandBarButtonItem()
        Me.Menu_View_Filters_Separator2 = New NETXP.Controls.Bars.CommandBarSeparatorItem()
        Me.Menu_View_Filters_HideStickyNewsItems = New NETXP.Controls.Bars.CommandBarButtonItem()
        Me.Menu_View_Filters_HideNewsItemsWithoutAttachments = New NETXP.Controls.Bars.CommandBarButtonItem()
        Me.Menu_View_Separator4 = New NETXP.Controls.Bars.CommandBarSeparatorItem()
        Me.Menu_View_ChannelProperties = New NETXP.Controls.Bars.CommandBarButtonItem()
        Me.Menu_View_ChannelNewsPaper = New NETXP.Controls.Bars.CommandBarButtonItem()
        Me.Menu_Browse = New NETXP.Controls.Bars.CommandBarButtonItem()
        Me.Menu_Browse_Back = New NETXP.Controls.Bars.CommandBarButtonItem()
        Me.Menu_Browse_Forward = New NETXP.Controls.Bars.CommandBarButtonItem()
        Me.Menu_Browse_Separator1 = New NETXP.Controls.Bars.CommandBarSeparatorItem()
        Me.Menu_Browse_Stop = New NETXP.Controls.Bars.CommandBarButtonItem()
        Me.Menu_Browse_Refresh = New NETXP.Controls.Bars.CommandBarButtonItem()
        Me.Menu_Browse_Separator2 = New NETXP.Controls.Bars.CommandBarSeparatorItem()
        Me.Menu_Browse_ChannelHome = New NETXP.Controls.Bars.CommandBarButtonItem()
        Me.Menu_Browse_Separator3 = New NETXP.Controls.Bars.CommandBarSeparatorItem()
        Me.Menu_Browse_ShowInExternalBrowser = New NETXP.Controls.Bars.CommandBarButtonItem()
        Me.Menu_Help = New NETXP.Controls.Bars.CommandBarButtonItem()
        Me.Menu_Help_OnlineHelp = New NETXP.Controls.Bars.CommandBarButtonItem()
        Me.Menu_Help_CheckForUpdates = New NETXP.Controls.Bars.CommandBarButtonItem()
        Me.Menu_Help_Separator1 = New NETXP.Controls.Bars.CommandBarSeparatorItem()
        Me.Menu_Help_Register = New NETXP.Controls.Bars.CommandBarButtonItem()
        Me.Menu_Help_Separator2 = New NETXP.Controls.Bars.CommandBarSeparatorItem()
        Me.Menu_Help_About = New NETXP.Controls.Bars.CommandBarButtonItem()
        Me.StatusBar = New NETXP.Controls.Bars.StatusBar()
        Me.TWNPanel = New System.Windows.Forms.StatusBarPanel()
        Me.StretchingPanel = New System.Windows.Forms.StatusBarPanel()
        Me.ProgressbarPanel = New NETXP.Controls.Bars.ProgressPanel()
        Me.LeftPane = New NETXP.Controls.TaskPane.XPTaskPane()
        Me.QuickTasksBlock = New NETXP.Controls.TaskPane.XPTaskPaneGroup()
        Me.QuickLinkLabel2 = New System.Windows.Forms.LinkLabel()
        Me.QuickLinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.ContentBlock = New NETXP.Controls.TaskPane.XPTaskPaneGroup()
        Me.ContentSelectorPanel = New System.Windows.Forms.Panel()
        Me.SearchTab = New System.Windows.Forms.PictureBox()
        Me.StickyNewsTab = New System.Windows.Forms.PictureBox()
        Me.ChannelsTab = New System.Windows.Forms.PictureBox()
        Me.ChannelsPanel = New System.Windows.Forms.Panel()
        Me.ChannelList = New System.Windows.Forms.ListView()
        Me.ChannelIcon = New System.Windows.Forms.ColumnHeader()
        Me.ChannelTitle = New System.Windows.Forms.ColumnHeader()
        Me.ChannelsImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.ChannelsCategoryListPanel = New System.Windows.Forms.Panel()
        Me.ChannelCategoriesCombo = New System.Windows.Forms.ComboBox()
        Me.SearchPanel = New System.Windows.Forms.Panel()
        Me.SearchButton = New System.Windows.Forms.Button()
        Me.SearchTextbox = New System.Windows.Forms.TextBox()
        Me.SearchForLabel = New System.Windows.Forms.Label()
        Me.StickyNewsPanel = New System.Windows.Forms.Panel()
        Me.StickyNewsCategoryList = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader()
        Me.StickyNewsImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.VerticalSplitter = New System.Windows.Forms.Splitter()
        Me.RightPane = New System.Windows.Forms.Panel()
        Me.HorizontalSplitter = New System.Windows.Forms.Splitter()
        Me.BrowserPane = New System.Windows.Forms.Panel()
        Me.BrowserControl = New AxSHDocVw.AxWebBrowser()
        Me.BrowserToolbar = New NETXP.Controls.Bars.CommandBar()
        Me.Browser_BackButton = New NETXP.Controls.Bars.CommandBarButtonItem()
        Me.Browser_ForwardButton = New NETXP.Controls.Bars.CommandBarButtonItem()
        Me.Browser_StopButton = New NETXP.Controls.Bars.CommandBarButtonItem()
        Me.Browser_RefreshButton = New NETXP.Controls.Bars.CommandBarButtonItem()
        Me.BrowserSeparator1 = New NETXP.Controls.Bars.CommandBarSeparatorItem()
        Me.Browser_MailButton = New NETXP.Controls.Bars.CommandBarButtonItem()
        Me.Browser_PrintButton = New NETXP.Controls.Bars.CommandBarButtonItem()
        Me.BrowserSeparator2 = New NETXP.Controls.Bars.CommandBarSeparatorItem()
        Me.Browser_EnclosureButton = New NETXP.Controls.Bars.CommandBarButtonItem()
        Me.Browser_AttachmentItem = New NETXP.Controls.Bars.CommandBarButtonItem()
        Me.BrowserSeparator3 = New NETXP.Controls.Bars.CommandBarSeparatorItem()
        Me.Browser_AddressBar = New NETXP.Controls.Bars.CommandBarComboItem()
        Me.Browser_GoButton = New NETXP.Controls.Bars.CommandBarButtonItem()
        Me.BrowserHeader = New NETXP.Controls.TaskPane.XPTaskPane()
        Me.BrowserHeaderLabel = New System.Windows.Forms.Label()
        Me.ItemsPane = New System.Windows.Forms.Panel()
        Me.ItemsList = New System.Windows.Forms.ListView()
        Me.ItemIcon = New System.Windows.Forms.ColumnHeader()
        Me.ItemTitle = New System.Windows.Forms.ColumnHeader()
        Me.ItemPubDate = New System.Windows.Forms.ColumnHeader()
        Me.ItemsImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.ItemsHeader = New NETXP.Controls.TaskPane.XPTaskPane()
        Me.ItemsHeaderLabel = New System.Windows.Forms.Label()
        Me.UpdateTimer = New System.Windows.Forms.Timer(Me.components)
        Me.TabsImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.ChannelsContextMenu = New NETXP.Controls.Bars.CommandContextMenu()
        Me.ChannelsContextMenu_UpdateCurrentChannel = New NETXP.Controls.Bars.CommandBarButtonItem()
        Me.ChannelsContextMenu_Separator1 = New NETXP.Controls.Bars.CommandBarSeparatorItem()
        Me.ChannelsContextMenu_CopyChannelLink = New NETXP.Controls.Bars.CommandBarButtonItem()
        Me.ChannelsContextMenu_Separator2 = New NETXP.Controls.Bars.CommandBarSeparatorItem()
        Me.ChannelsContextMenu_MarkChannelAsRead = New NETXP.Controls.Bars.CommandBarButtonItem()
        Me.ChannelsContextMenu_MarkChannelAsUnread = New NETXP.Controls.Bars.CommandBarButtonItem()
        Me.ChannelsContextMenu_Separator3 = New NETXP.Controls.Bars.CommandBarSeparatorItem()
        Me.ChannelsContextMenu_DeleteChannel = New NETXP.Controls.Bars.CommandBarButtonItem()
        Me.ChannelsContextMenu_DeleteAllNewsItems = New NETXP.Controls.Bars.CommandBarButtonItem()
        Me.ChannelsContextMenu_Separator4 = New NETXP.Controls.Bars.CommandBarSeparatorItem()
        Me.ChannelsContextMenu_MoveChannel = New NETXP.Controls.Bars.CommandBarButtonItem()
        Me.ChannelsContextMenu_Separator5 = New NETXP.Controls.Bars.CommandBarSeparatorItem()
        Me.ChannelsContextMenu_ChannelProperties = New NETXP.Controls.Bars.CommandBarButtonItem()
        Me.ItemsContextMenu = New NETXP.Controls.Bars.CommandContextMenu()
        Me.ItemsContextMenu_CopyNewsItemLink = New NETXP.Controls.Bars.CommandBarButtonItem()
        Me.ItemsContextMenu_Separator1 = New NETXP.Controls.Bars.CommandBarSeparatorItem()
        Me.ItemsContextMenu_CopyToStickyNews = New NETXP.Controls.Bars.CommandBarButtonItem()
        Me.ItemsContextMenu_Separator2 = New NETXP.Controls.Bars.CommandBarSeparatorItem()
        Me.ItemsContextMenu_MarkNewsItemsAsRead = New NETXP.Controls.Bars.CommandBarButtonItem()
        Me.ItemsContextMenu_MarkNewsItemsAsUnread = New NETXP.Controls.Bars.CommandBarButtonItem()
        Me.ItemsContextMenu_Separator3 = New NETXP.Controls.Bars.CommandBarSeparatorItem()
        Me.ItemsContextMenu_DeleteNewsItems = New NETXP.Controls.Bars.CommandBarButtonItem()
        Me.ItemsContextMenu_DeleteAllNewsItems = New NETXP.Controls.Bars.CommandBarButtonItem()
        Me.ItemsContextMenu_Separator4 = New NETXP.Controls.Bars.CommandBarSeparatorItem()
        Me.ItemsContextMenu_DeleteFromStickyNews = New NETXP.Controls.Bars.CommandBarButtonItem()
        Me.StickyNewsCategoriesContextMenu = New NETXP.Controls.Bars.CommandContextMenu()
        Me.StickyNewsCategoriesContextMenu_MarkStickyNewsCategoryAsRead = New NETXP.Controls.Bars.CommandBarButtonItem()
        Me.StickyNewsCategoriesContextMenu_MarkStickyNewsCategoryAsUnread = New NETXP.Controls.Bars.CommandBarButtonItem()
        Me.CommandBarSeparatorItem1 = New NETXP.Controls.Bars.CommandBarSeparatorItem()
        Me.StickyNewsCategoriesContextMenu_DeleteStickyNewsCategory = New NETXP.Controls.Bars.CommandBarButtonItem()
        Me.CommandBarSeparatorItem2 = New NETXP.Controls.Bars.CommandBarSeparatorItem()
        Me.StickyNewsCategoriesContextMenu_RenameStickyNewsCategory = New NETXP.Controls.Bars.CommandBarButtonItem()
        Me.CommandBarDockTop.SuspendLayout()
        CType(Me.FilterToolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StandardToolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TWNPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StretchingPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ProgressbarPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LeftPane.SuspendLayout()
        Me.QuickTasksBlock.SuspendLayout()
        Me.ContentBlock.SuspendLayout()
        Me.ContentSelectorPanel.SuspendLayout()
        Me.ChannelsPanel.SuspendLayout()
        Me.ChannelsCategoryListPanel.SuspendLayout()
        Me.SearchPanel.SuspendLayout()
        Me.StickyNewsPanel.SuspendLayout()
        Me.RightPane.SuspendLayout()
        Me.BrowserPane.SuspendLayout()
        CType(Me.BrowserControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BrowserToolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BrowserHeader.SuspendLayout()
        Me.ItemsPane.SuspendLayout()
        Me.ItemsHeader.SuspendLayout()
        Me.SuspendLayout()
        '
        'CommandBarManager
        '
        Me.CommandBarManager.BottomDock = Me.CommandBarDockBottom
        Me.CommandBarManager.Form = Me
        Me.CommandBarManager.LeftDock = Me.CommandBarDockLeft
        Me.CommandBarManager.RightDock = Me.CommandBarDockRight
        Me.CommandBarManager.TopDock = Me.CommandBarDockTop
        '
        'CommandBarDockBottom
        '
        Me.CommandBarDockBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.CommandBarDockBottom.Location = New System.Drawing.Point(0, 373)
        Me.CommandBarDockBottom.Manager = Me.CommandBarManager
        Me.CommandBarDockBottom.Name = "CommandBarDockBottom"
        Me.CommandBarDockBottom.Size = New System.Drawing.Size(736, 0)
        Me.CommandBarDockBottom.TabIndex = 3
        Me.CommandBarDockBottom.Text = "CommandBarDock"
        '
        'CommandBarDockLeft
        '
        Me.CommandBarDockLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.CommandBarDockLeft.Location = New System.Drawing.Point(0, 48)
        Me.CommandBarDockLeft.Manager = Me.CommandBarManager
        Me.CommandBarDockLeft.Name = "CommandBarDockLeft"
        Me.CommandBarDockLeft.Size = New System.Drawing.Size(0, 325)
        Me.CommandBarDockLeft.TabIndex = 0
        Me.CommandBarDockLeft.Text = "CommandBarDock"
        '
        'CommandBarDockRight
        '
        Me.CommandBarDockRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.CommandBarDockRight.Location = New System.Drawing.Point(736, 48)
        Me.CommandBarDockRight.Manager = Me.CommandBarManager
        Me.CommandBarDockRight.Name = "CommandBarDockRight"
        Me.CommandBarDockRight.Size = New System.Drawing.Size(0, 325)
        Me.CommandBarDockRight.TabIndex = 1
        Me.CommandBarDockRight.Text = "CommandBarDock"
        '
        'CommandBarDockTop
        '
        Me.CommandBarDockTop.Controls.Add(Me.FilterToolbar)
        Me.CommandBarDockTop.Controls.Add(Me.StandardToolbar)
        Me.CommandBarDockTop.Controls.Add(Me.MenuBar)
        Me.CommandBarDockTop.Location = New System.Drawing.Point(0, 0)
        Me.CommandBarDockTop.Manager = Me.CommandBarManager
        Me.CommandBarDockTop.Name = "CommandBarDockTop"
        Me.CommandBarDockTop.Size = New System.Drawing.Size(736, 48)
        Me.CommandBarDockTop.TabIndex = 2
        Me.CommandBarDockTop.Text = "CommandBarDock"
        '
        'FilterToolbar
        '
        Me.FilterToolbar.AllowClose = False
        Me.FilterToolbar.AllowTearOff = False
        Me.FilterToolbar.BackColor = System.Drawing.Color.Transparent
        Me.FilterToolbar.CustomizeText = "&Customize Toolbar..."
        Me.FilterToolbar.EnableCustomize = False
        Me.FilterToolbar.ID = 7812
        Me.FilterToolbar.Items.AddRange(New NETXP.Controls.Bars.CommandBarItem() {Me.FilterToolbar_CategoryLabel, Me.FilterToolbar_CategoriesCombo, Me.FilterToolbarSeparator1, Me.FilterToolbar_SortButton, Me.FilterToolbarSeparator2, Me.FilterToolbar_FiltersButton, Me.FilterToolbarSeparator3, Me.FilterToolbar_DisableFiltersButton})
        Me.FilterToolbar.Location = New System.Drawing.Point(280, 23)
        Me.FilterToolbar.Margins.Bottom = 1
        Me.FilterToolbar.Margins.Left = 1
        Me.FilterToolbar.Margins.Right = 1
        Me.FilterToolbar.Margins.Top = 1
        Me.FilterToolbar.Name = "FilterToolbar"
        Me.FilterToolbar.Position = 1
        Me.FilterToolbar.RowNumber = 1
        Me.FilterToolbar.Size = New System.Drawing.Size(436, 25)
        Me.FilterToolbar.TabIndex = 2
        Me.FilterToolbar.TabStop = False
        Me.FilterToolbar.Text = "Filter Toolbar"
        '
        'FilterToolbar_CategoryLabel
        '
        Me.FilterToolbar_CategoryLabel.Text = "Category:"
        '
        'FilterToolbar_CategoriesCombo
        '
        Me.FilterToolbar_CategoriesCombo.ComboText = ""
        Me.FilterToolbar_CategoriesCombo.Items.AddRange(New Object() {"All Categories"})
        Me.FilterToolbar_CategoriesCombo.Style = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.FilterToolbar_CategoriesCombo.Text = Nothing
        Me.FilterToolbar_CategoriesCombo.Width = 100
        '
        'FilterToolbarSeparator1
        '
        '
        'FilterToolbar_SortButton
        '
        Me.FilterToolbar_SortButton.Image = CType(resources.GetObject("FilterToolbar_SortButton.Image"), System.Drawing.Image)
        Me.FilterToolbar_SortButton.Items.AddRange(New NETXP.Controls.Bars.CommandBarItem() {Me.FilterToolbar_SortButton_SortTitle, Me.FilterToolbar_SortButton_SortDate, Me.FilterToolbar_SortButton_Separator1, Me.FilterToolbar_SortButton_SortDescending})
        Me.FilterToolbar_SortButton.ShowText = True
        Me.FilterToolbar_SortButton.Text = "Sort"
        '
        'FilterToolbar_SortButton_SortTitle
        '
        Me.FilterToolbar_SortButton_SortTitle.CheckType = NETXP.Controls.Bars.ButtonItemCheckType.OptionGroup
        Me.FilterToolbar_SortButton_SortTitle.ShowText = True
        Me.FilterToolbar_SortButton_SortTitle.Text = "Title"
        '
        'FilterToolbar_SortButton_SortDate
        '
        Me.FilterToolbar_SortButton_SortDate.Checked = True
        Me.FilterToolbar_SortButton_SortDate.CheckType = NETXP.Controls.Bars.ButtonItemCheckType.OptionGroup
        Me.FilterToolbar_SortButton_SortDate.Text = "Date"
        '
        'FilterToolbar_SortButton_Separator1
        '
        '
        'FilterToolbar_SortButton_SortDescending
        '
        Me.FilterToolbar_SortButton_SortDescending.Checked = True
        Me.FilterToolbar_SortButton_SortDescending.Text = "Descending"
        '
        'FilterToolbarSeparator2
        '
        '
        'FilterToolbar_FiltersButton
        '
        Me.FilterToolbar_FiltersButton.Image = CType(resources.GetObject("FilterToolbar_FiltersButton.Image"), System.Drawing.Image)
        Me.FilterToolbar_FiltersButton.Items.AddRange(New NETXP.Controls.Bars.CommandBarItem() {Me.FilterToolbar_FiltersButton_HideReadNewsItems, Me.FilterToolbar_FiltersButton_Separator1, Me.FilterToolbar_FiltersButton_HideNewsItemsOlderThan1Day, Me.FilterToolbar_FiltersButton_HideNewsItemsOlderThan1Week, Me.FilterToolbar_FiltersButton_Separator2, Me.FilterToolbar_FiltersButton_HideStickyNewsItems, Me.FilterToolbar_FiltersButton_HideNewsItemsWithoutAttachments})
        Me.FilterToolbar_FiltersButton.ShowText = True
        Me.FilterToolbar_FiltersButton.Text = "Filters"
        '
        'FilterToolbar_FiltersButton_HideReadNewsItems
        '
        Me.FilterToolbar_FiltersButton_HideReadNewsItems.Text = "Hide Read News Items"
        '
        'FilterToolbar_FiltersButton_Separator1
        '
        '
        'FilterToolbar_FiltersButton_HideNewsItemsOlderThan1Day
        '
        Me.FilterToolbar_FiltersButton_HideNewsItemsOlderThan1Day.CheckType = NETXP.Controls.Bars.ButtonItemCheckType.OptionGroup
        Me.FilterToolbar_FiltersButton_HideNewsItemsOlderThan1Day.Text = "Hide News Items Older Than 1 Day"
        '
        'FilterToolbar_FiltersButton_HideNewsItemsOlderThan1Week
        '
        Me.FilterToolbar_FiltersButton_HideNewsItemsOlderThan1Week.CheckType = NETXP.Controls.Bars.ButtonItemCheckType.OptionGroup
        Me.FilterToolbar_FiltersButton_HideNewsItemsOlderThan1Week.Text = "Hide News Items Older Than 1 Week"
        '
        'FilterToolbar_FiltersButton_Separator2
        '
        '
        'FilterToolbar_FiltersButton_HideStickyNewsItems
        '
        Me.FilterToolbar_FiltersButton_HideStickyNewsItems.Text = "Hide StickyNews Items"
        '
        'FilterToolbar_FiltersButton_HideNewsItemsWithoutAttachments
        '
        Me.FilterToolbar_FiltersButton_HideNewsItemsWithoutAttachments.Text = "Hide News Items Without Attachments"
        '
        'FilterToolbarSeparator3
        '
        '
        'FilterToolbar_DisableFiltersButton
        '
        Me.FilterToolbar_DisableFiltersButton.Image = CType(resources.GetObject("FilterToolbar_DisableFiltersButton.Image"), System.Drawing.Image)
        Me.FilterToolbar_DisableFiltersButton.ShowText = True
        Me.FilterToolbar_DisableFiltersButton.Text = "Disable Filters"
        '
        'StandardToolbar
        '
        Me.StandardToolbar.AllowClose = False
        Me.StandardToolbar.AllowTearOff = False
        Me.StandardToolbar.BackColor = System.Drawing.Color.Transparent
        Me.StandardToolbar.CustomizeText = "&Customize Toolbar..."
        Me.StandardToolbar.EnableCustomize = False
        Me.StandardToolbar.ID = 316
        Me.StandardToolbar.Items.AddRange(New NETXP.Controls.Bars.CommandBarItem() {Me.StandardToolbar_UpdateButton, Me.StandardToolbarSeparator1, Me.StandardToolbar_NewButton, Me.StandardToolbarSeparator2, Me.StandardToolbar_ViewModeButton})
        Me.StandardToolbar.Location = New System.Drawing.Point(0, 23)
        Me.StandardToolbar.Margins.Bottom = 1
        Me.StandardToolbar.Margins.Left = 1
        Me.StandardToolbar.Margins.Right = 1
        Me.StandardToolbar.Margins.Top = 1
        Me.StandardToolbar.Name = "StandardToolbar"
        Me.StandardToolbar.RowNumber = 1
        Me.StandardToolbar.Size = New System.Drawing.Size(280, 25)
        Me.StandardToolbar.TabIndex = 1
        Me.StandardToolbar.TabStop = False
        Me.StandardToolbar.Text = "Standard Toolbar"
        '
        'StandardToolbar_UpdateButton
        '
        Me.StandardToolbar_UpdateButton.Image = CType(resources.GetObject("StandardToolbar_UpdateButton.Image"), System.Drawing.Image)
        Me.StandardToolbar_UpdateButton.Items.AddRange(New NETXP.Controls.Bars.CommandBarItem() {Me.StandardToolbar_UpdateButton_UpdateCurrentChannel, Me.StandardToolbar_UpdateButton_UpdateAllChannels})
        Me.StandardToolbar_UpdateButton.ShowText = True
        Me.StandardToolbar_UpdateButton.Text = "Update"
        '
        'StandardToolbar_UpdateButton_UpdateCurrentChannel
        '
        Me.StandardToolbar_UpdateButton_UpdateCurrentChannel.Text = "Update Current Channel"
        '
        'StandardToolbar_UpdateButton_UpdateAllChannels
        '
        Me.StandardToolbar_UpdateButton_UpdateAllChannels.Text = "Update All Channels"
        '
        'StandardToolbarSeparator1
        '
        '
        'StandardToolbar_NewButton
        '
        Me.StandardToolbar_NewButton.Image = CType(resources.GetObject("StandardToolbar_NewButton.Image"), System.Drawing.Image)
        Me.StandardToolbar_NewButton.Items.AddRange(New NETXP.Controls.Bars.CommandBarItem() {Me.StandardToolbar_NewButton_NewCategory, Me.StandardToolbar_NewButton_NewStickyNewsCategory, Me.StandardToolbar_NewButton_NewChannel})
        Me.StandardToolbar_NewButton.ShowText = True
        Me.StandardToolbar_NewButton.Text = "New"
        '
        'StandardToolbar_NewButton_NewCategory
        '
        Me.StandardToolbar_NewButton_NewCategory.Text = "New Category"
        '
        'StandardToolbar_NewButton_NewStickyNewsCategory
        '
        Me.StandardToolbar_NewButton_NewStickyNewsCategory.Text = "New StickyNews Category"
        '
        'StandardToolbar_NewButton_NewChannel
        '
        Me.StandardToolbar_NewButton_NewChannel.Text = "New Channel"
        '
        'StandardToolbarSeparator2
        '
        '
        'StandardToolbar_ViewModeButton
        '
        Me.StandardToolbar_ViewModeButton.Image = CType(resources.GetObject("StandardToolbar_ViewModeButton.Image"), System.Drawing.Image)
        Me.StandardToolbar_ViewModeButton.Items.AddRange(New NETXP.Controls.Bars.CommandBarItem() {Me.StandardToolbar_ViewMode_Channels, Me.StandardToolbar_ViewMode_StickyNews, Me.StandardToolbar_ViewMode_Search})
        Me.StandardToolbar_ViewModeButton.ShowText = True
        Me.StandardToolbar_ViewModeButton.Text = "View Mode"
        '
        'StandardToolbar_ViewMode_Channels
        '
        Me.StandardToolbar_ViewMode_Channels.Text = "Channels"
        '
        'StandardToolbar_ViewMode_StickyNews
        '
        Me.StandardToolbar_ViewMode_StickyNews.Text = "StickyNews"
        '
        'StandardToolbar_ViewMode_Search
        '
        Me.StandardToolbar_ViewMode_Search.Text = "Search"
        '
        'MenuBar
        '
        Me.MenuBar.AllowClose = False
        Me.MenuBar.AllowTearOff = False
        Me.MenuBar.BackColor = System.Drawing.Color.Transparent
        Me.MenuBar.CustomizeText = "&Customize Toolbar..."
        Me.MenuBar.FullRow = True
        Me.MenuBar.ID = 2957
        Me.MenuBar.Items.AddRange(New NETXP.Controls.Bars.CommandBarItem() {Me.Menu_File, Me.Menu_Edit, Me.Menu_View, Me.Menu_Browse, Me.Menu_Help})
        Me.MenuBar.Location = New System.Drawing.Point(0, 0)
        Me.MenuBar.Margins.Bottom = 1
        Me.MenuBar.Margins.Left = 1
        Me.MenuBar.Margins.Right = 1
        Me.MenuBar.Margins.Top = 1
        Me.MenuBar.Name = "MenuBar"
        Me.MenuBar.Size = New System.Drawing.Size(736, 23)
        Me.MenuBar.Style = NETXP.Controls.Bars.CommandBarStyle.Menu
        Me.MenuBar.TabIndex = 0
        Me.MenuBar.TabStop = False
        Me.MenuBar.Text = "Menu Bar"
        '
        'Menu_File
        '
        Me.Menu_File.Items.AddRange(New NETXP.Controls.Bars.CommandBarItem() {Me.Menu_File_New, Me.Menu_File_Seperator1, Me.Menu_File_Update, Me.Menu_File_Seperator2, Me.Menu_File_ImportOPMLFile, Me.Menu_File_Seperator3, Me.Menu_File_WorkOffline, Me.Menu_File_Seperator4, Me.Menu_File_Exit})
        Me.Menu_File.Text = "&File"
        '
        'Menu_File_New
        '
        Me.Menu_File_New.Image = CType(resources.GetObject("Menu_File_New.Image"), System.Drawing.Image)
        Me.Menu_File_New.Items.AddRange(New NETXP.Controls.Bars.CommandBarItem() {Me.Menu_File_New_NewCategory, Me.Menu_File_New_NewStickyNewsCategory, Me.Menu_File_New_NewChannel})
        Me.Menu_File_New.Text = "&New"
        '
        'Menu_File_New_NewCategory
        '
        Me.Menu_File_New_NewCategory.Shortcut = System.Windows.Forms.Shortcut.CtrlShiftN
        Me.Menu_File_New_NewCategory.Text = "New Category"
        '
        'Menu_File_New_NewStickyNewsCategory
        '
        Me.Menu_File_New_NewStickyNewsCategory.Shortcut = System.Windows.Forms.Shortcut.CtrlShiftN
        Me.Menu_File_New_NewStickyNewsCategory.Text = "New StickyNews Category"
        '
        'Menu_File_New_NewChannel
        '
        Me.Menu_File_New_NewChannel.Shortcut = System.Windows.Forms.Shortcut.CtrlN
        Me.Menu_File_New_NewChannel.Text = "New Channel"
        '
        'Menu_File_Seperator1
        '
        '
        'Menu_File_Update
        '
        Me.Menu_File_Update.Image = CType(resources.GetObject("Menu_File_Update.Image"), System.Drawing.Image)
        Me.Menu_File_Update.Items.AddRange(New NETXP.Controls.Bars.CommandBarItem() {Me.Menu_File_Update_UpdateCurrentChannel, Me.Menu_File_Update_UpdateAllChannels})
        Me.Menu_File_Update.Text = "Update"
        '
        'Menu_File_Update_UpdateCurrentChannel
        '
        Me.Menu_File_Update_UpdateCurrentChannel.Shortcut = System.Windows.Forms.Shortcut.F5
        Me.Menu_File_Update_UpdateCurrentChannel.Text = "Update Current Channel"
        '
        'Menu_File_Update_UpdateAllChannels
        '
        Me.Menu_File_Update_UpdateAllChannels.Shortcut = System.Windows.Forms.Shortcut.ShiftF5
        Me.Menu_File_Update_UpdateAllChannels.Text = "Update All Channels"
        '
        'Menu_File_Seperator2
        '
        Me.Menu_File_Seperator2.Visible = False
        '
        'Menu_File_ImportOPMLFile
        '
        Me.Menu_File_ImportOPMLFile.Enabled = False
        Me.Menu_File_ImportOPMLFile.Text = "Import OPML File"
        Me.Menu_File_ImportOPMLFile.Visible = False
        '
        'Menu_File_Seperator3
        '
        '
        'Menu_File_WorkOffline
        '
        Me.Menu_File_WorkOffline.Image = CType(resources.GetObject("Menu_File_WorkOffline.Image"), System.Drawing.Image)
        Me.Menu_File_WorkOffline.Text = "Work Offline"
        '
        'Menu_File_Seperator4
        '
        '
        'Menu_File_Exit
        '
        Me.Menu_File_Exit.Image = CType(resources.GetObject("Menu_File_Exit.Image"), System.Drawing.Image)
        Me.Menu_File_Exit.Shortcut = System.Windows.Forms.Shortcut.AltF4
        Me.Menu_File_Exit.Text = "&Exit"
        '
        'Menu_Edit
        '
        Me.Menu_Edit.Items.AddRange(New NETXP.Controls.Bars.CommandBarItem() {Me.Menu_Edit_CopyChannelLink, Me.Menu_Edit_CopyNewsItemLink, Me.Menu_Edit_Separator1, Me.Menu_Edit_CopyToStickyNews, Me.Menu_Edit_Separator2, Me.Menu_Edit_MarkAsReadUnread, Me.Menu_Edit_Delete, Me.Menu_Edit_Separator3, Me.Menu_Edit_RenameCategory, Me.Menu_Edit_RenameStickyNewsCategory, Me.Menu_Edit_Separator4, Me.Menu_Edit_MoveChannel, Me.Menu_Edit_Separator5, Me.Menu_Edit_Preferences})
        Me.Menu_Edit.Text = "&Edit"
        '
        'Menu_Edit_CopyChannelLink
        '
        Me.Menu_Edit_CopyChannelLink.Text = "Copy Channel Link"
        '
        'Menu_Edit_CopyNewsItemLink
        '
        Me.Menu_Edit_CopyNewsItemLink.Image = CType(resources.GetObject("Menu_Edit_CopyNewsItemLink.Image"), System.Drawing.Image)
        Me.Menu_Edit_CopyNewsItemLink.Shortcut = System.Windows.Forms.Shortcut.CtrlC
        Me.Menu_Edit_CopyNewsItemLink.Text = "Copy News Item Link"
        '
        'Menu_Edit_Separator1
        '
        '
        'Menu_Edit_CopyToStickyNews
        '
        Me.Menu_Edit_CopyToStickyNews.Enabled = False
        Me.Menu_Edit_CopyToStickyNews.Image = CType(resources.GetObject("Menu_Edit_CopyToStickyNews.Image"), System.Drawing.Image)
        Me.Menu_Edit_CopyToStickyNews.Text = "Copy to StickyNews"
        '
        'Menu_Edit_Separator2
        '
        '
        'Menu_Edit_MarkAsReadUnread
        '
        Me.Menu_Edit_MarkAsReadUnread.Items.AddRange(New NETXP.Controls.Bars.CommandBarItem() {Me.Menu_Edit_MarkAsReadUnread_MarkCategoryAsRead, Me.Menu_Edit_MarkAsReadUnread_MarkCategoryAsUnread, Me.Menu_Edit_MarkAsReadUnread_MarkStickyNewsCategoryAsRead, Me.Menu_Edit_MarkAsReadUnread_MarkStickyNewsCategoryAsUnread, Me.Menu_Edit_MarkAsReadUnread_Separator1, Me.Menu_Edit_MarkAsReadUnread_MarkChannelAsRead, Me.Menu_Edit_MarkAsReadUnread_MarkChannelAsUnread, Me.Menu_Edit_MarkAsReadUnread_Separator2, Me.Menu_Edit_MarkAsReadUnread_MarkNewsItemAsRead, Me.Menu_Edit_MarkAsReadUnread_MarkNewsItemAsUnread})
        Me.Menu_Edit_MarkAsReadUnread.Text = "Mark as Read/Unread"
        '
        'Menu_Edit_MarkAsReadUnread_MarkCategoryAsRead
        '
        Me.Menu_Edit_MarkAsReadUnread_MarkCategoryAsRead.Text = "Mark Category as Read"
        '
        'Menu_Edit_MarkAsReadUnread_MarkCategoryAsUnread
        '
        Me.Menu_Edit_MarkAsReadUnread_MarkCategoryAsUnread.Text = "Mark Category as Unread"
        '
        'Menu_Edit_MarkAsReadUnread_MarkStickyNewsCategoryAsRead
        '
        Me.Menu_Edit_MarkAsReadUnread_MarkStickyNewsCategoryAsRead.Shortcut = System.Windows.Forms.Shortcut.CtrlShiftR
        Me.Menu_Edit_MarkAsReadUnread_MarkStickyNewsCategoryAsRead.Text = "Mark StickyNews Category as Read"
        '
        'Menu_Edit_MarkAsReadUnread_MarkStickyNewsCategoryAsUnread
        '
        Me.Menu_Edit_MarkAsReadUnread_MarkStickyNewsCategoryAsUnread.Shortcut = System.Windows.Forms.Shortcut.CtrlShiftU
        Me.Menu_Edit_MarkAsReadUnread_MarkStickyNewsCategoryAsUnread.Text = "Mark StickyNews Category as Unread"
        '
        'Menu_Edit_MarkAsReadUnread_Separator1
        '
        '
        'Menu_Edit_MarkAsReadUnread_MarkChannelAsRead
        '
        Me.Menu_Edit_MarkAsReadUnread_MarkChannelAsRead.Shortcut = System.Windows.Forms.Shortcut.CtrlShiftR
        Me.Menu_Edit_MarkAsReadUnread_MarkChannelAsRead.Text = "Mark Channel as Read"
        '
        'Menu_Edit_MarkAsReadUnread_MarkChannelAsUnread
        '
        Me.Menu_Edit_MarkAsReadUnread_MarkChannelAsUnread.Shortcut = System.Windows.Forms.Shortcut.CtrlShiftU
        Me.Menu_Edit_MarkAsReadUnread_MarkChannelAsUnread.Text = "Mark Channel as Unread"
        '
        'Menu_Edit_MarkAsReadUnread_Separator2
        '
        '
        'Menu_Edit_MarkAsReadUnread_MarkNewsItemAsRead
        '
        Me.Menu_Edit_MarkAsReadUnread_MarkNewsItemAsRead.Shortcut = System.Windows.Forms.Shortcut.CtrlR
        Me.Menu_Edit_MarkAsReadUnread_MarkNewsItemAsRead.Text = "Mark News Item(s) as Read"
        '
        'Menu_Edit_MarkAsReadUnread_MarkNewsItemAsUnread
        '
        Me.Menu_Edit_MarkAsReadUnread_MarkNewsItemAsUnread.Shortcut = System.Windows.Forms.Shortcut.CtrlU
        Me.Menu_Edit_MarkAsReadUnread_MarkNewsItemAsUnread.Text = "Mark News Item(s) as Unread"
        '
        'Menu_Edit_Delete
        '
        Me.Menu_Edit_Delete.Image = CType(resources.GetObject("Menu_Edit_Delete.Image"), System.Drawing.Image)
        Me.Menu_Edit_Delete.Items.AddRange(New NETXP.Controls.Bars.CommandBarItem() {Me.Menu_Edit_Delete_DeleteCategory, Me.Menu_Edit_Delete_DeleteStickyNewsCategory, Me.Menu_Edit_Delete_Separator1, Me.Menu_Edit_Delete_DeleteChannel, Me.Menu_Edit_Delete_Separator2, Me.Menu_Edit_Delete_DeleteNewsItem, Me.Menu_Edit_Delete_DeleteAllNewsItems, Me.Menu_Edit_Delete_Separator3, Me.Menu_Edit_Delete_DeleteFromStickyNews})
        Me.Menu_Edit_Delete.Text = "Delete"
        '
        'Menu_Edit_Delete_DeleteCategory
        '
        Me.Menu_Edit_Delete_DeleteCategory.Shortcut = System.Windows.Forms.Shortcut.ShiftDel
        Me.Menu_Edit_Delete_DeleteCategory.Text = "Delete Category"
        '
        'Menu_Edit_Delete_DeleteStickyNewsCategory
        '
        Me.Menu_Edit_Delete_DeleteStickyNewsCategory.Shortcut = System.Windows.Forms.Shortcut.ShiftDel
        Me.Menu_Edit_Delete_DeleteStickyNewsCategory.Text = "Delete StickyNews Category"
        '
        'Menu_Edit_Delete_Separator1
        '
        '
        'Menu_Edit_Delete_DeleteChannel
        '
        Me.Menu_Edit_Delete_DeleteChannel.Shortcut = System.Windows.Forms.Shortcut.CtrlDel
        Me.Menu_Edit_Delete_DeleteChannel.Text = "Delete Channel"
        '
        'Menu_Edit_Delete_Separator2
        '
        '
        'Menu_Edit_Delete_DeleteNewsItem
        '
        Me.Menu_Edit_Delete_DeleteNewsItem.Shortcut = System.Windows.Forms.Shortcut.Del
        Me.Menu_Edit_Delete_DeleteNewsItem.Text = "Delete News Item(s)"
        '
        'Menu_Edit_Delete_DeleteAllNewsItems
        '
        Me.Menu_Edit_Delete_DeleteAllNewsItems.Text = "Delete All News Items"
        '
        'Menu_Edit_Delete_Separator3
        '
        '
        'Menu_Edit_Delete_DeleteFromStickyNews
        '
        Me.Menu_Edit_Delete_DeleteFromStickyNews.Text = "Delete from StickyNews"
        '
        'Menu_Edit_Separator3
        '
        '
        'Menu_Edit_RenameCategory
        '
        Me.Menu_Edit_RenameCategory.Shortcut = System.Windows.Forms.Shortcut.F2
        Me.Menu_Edit_RenameCategory.Text = "Rename Category"
        '
        'Menu_Edit_RenameStickyNewsCategory
        '
        Me.Menu_Edit_RenameStickyNewsCategory.Shortcut = System.Windows.Forms.Shortcut.F2
        Me.Menu_Edit_RenameStickyNewsCategory.Text = "Rename StickyNews Category"
        '
        'Menu_Edit_Separator4
        '
        '
        'Menu_Edit_MoveChannel
        '
        Me.Menu_Edit_MoveChannel.Image = CType(resources.GetObject("Menu_Edit_MoveChannel.Image"), System.Drawing.Image)
        Me.Menu_Edit_MoveChannel.Text = "Move Channel"
        '
        'Menu_Edit_Separator5
        '
        '
        'Menu_Edit_Preferences
        '
        Me.Menu_Edit_Preferences.Text = "Preferences"
        '
        'Menu_View
        '
        Me.Menu_View.Items.AddRange(New NETXP.Controls.Bars.CommandBarItem() {Me.Menu_View_Previous, Me.Menu_View_Next, Me.Menu_View_Separator1, Me.Menu_View_ShowLeftPanel, Me.Menu_View_Separator3, Me.Menu_View_Toolbars, Me.Menu_View_Separator2, Me.Menu_View_Sort, Me.Menu_View_Filters, Me.Menu_View_Separator4, Me.Menu_View_ChannelProperties, Me.Menu_View_ChannelNewsPaper})
        Me.Menu_View.Text = "&View"
        '
        'Menu_View_Previous
        '
        Me.Menu_View_Previous.Items.AddRange(New NETXP.Controls.Bars.CommandBarItem() {Me.Menu_View_Previous_PreviousCategory, Me.Menu_View_Previous_PreviousStickyNewsCategory, Me.Menu_View_Previous_Separator1, Me.Menu_View_Previous_PreviousChannel, Me.Menu_View_Previous_Separator2, Me.Menu_View_Previous_PreviousNewsItem})
        Me.Menu_View_Previous.Text = "Previous"
        '
        'Menu_View_Previous_PreviousCategory
        '
        Me.Menu_View_Previous_PreviousCategory.Text = "Previous Category"
        '
        'Menu_View_Previous_PreviousStickyNewsCategory
        '
        Me.Menu_View_Previous_PreviousStickyNewsCategory.Text = "Previous StickyNews Category"
        '
        'Menu_View_Previous_Separator1
        '
        '
        'Menu_View_Previous_PreviousChannel
        '
        Me.Menu_View_Previous_PreviousChannel.Shortcut = System.Windows.Forms.Shortcut.CtrlShiftQ
        Me.Menu_View_Previous_PreviousChannel.Text = "Previous Channel"
        '
        'Menu_View_Previous_Separator2
        '
        '
        'Menu_View_Previous_PreviousNewsItem
        '
        Me.Menu_View_Previous_PreviousNewsItem.Shortcut = System.Windows.Forms.Shortcut.CtrlQ
        Me.Menu_View_Previous_PreviousNewsItem.Text = "Previous News Item"
        '
        'Menu_View_Next
        '
        Me.Menu_View_Next.Items.AddRange(New NETXP.Controls.Bars.CommandBarItem() {Me.Menu_View_Next_NextCategory, Me.Menu_View_Next_NextStickyNewsCategory, Me.Menu_View_Next_Separator1, Me.Menu_View_Next_NextChannel, Me.Menu_View_Next_Separator2, Me.Menu_View_Next_NextNewsItem, Me.Menu_View_Next_NextUnreadNewsItem})
        Me.Menu_View_Next.Text = "Next"
        '
        'Menu_View_Next_NextCategory
        '
        Me.Menu_View_Next_NextCategory.Text = "Next Category"
        '
        'Menu_View_Next_NextStickyNewsCategory
        '
        Me.Menu_View_Next_NextStickyNewsCategory.Text = "Next StickyNews Category"
        '
        'Menu_View_Next_Separator1
        '
        '
        'Menu_View_Next_NextChannel
        '
        Me.Menu_View_Next_NextChannel.Shortcut = System.Windows.Forms.Shortcut.CtrlShiftW
        Me.Menu_View_Next_NextChannel.Text = "Next Channel"
        '
        'Menu_View_Next_Separator2
        '
        '
        'Menu_View_Next_NextNewsItem
        '
        Me.Menu_View_Next_NextNewsItem.Shortcut = System.Windows.Forms.Shortcut.CtrlW
        Me.Menu_View_Next_NextNewsItem.Text = "Next News Item"
        '
        'Menu_View_Next_NextUnreadNewsItem
        '
        Me.Menu_View_Next_NextUnreadNewsItem.Text = "Next Unread News Item"
        '
        'Menu_View_Separator1
        '
        '
        'Menu_View_ShowLeftPanel
        '
        Me.Menu_View_ShowLeftPanel.Checked = True
        Me.Menu_View_ShowLeftPanel.Shortcut = System.Windows.Forms.Shortcut.F11
        Me.Menu_View_ShowLeftPanel.Text = "Show Left Pane"
        '
        'Menu_View_Separator3
        '
        '
        'Menu_View_Toolbars
        '
        Me.Menu_View_Toolbars.Items.AddRange(New NETXP.Controls.Bars.CommandBarItem() {Me.Menu_View_Toolbars_ShowStandardToolbar, Me.Menu_View_Toolbars_ShowFilterToolbar})
        Me.Menu_View_Toolbars.Text = "Toolbars"
        '
        'Menu_View_Toolbars_ShowStandardToolbar
        '
        Me.Menu_View_Toolbars_ShowStandardToolbar.Checked = True
        Me.Menu_View_Toolbars_ShowStandardToolbar.Text = "Show Standard Toolbar"
        '
        'Menu_View_Toolbars_ShowFilterToolbar
        '
        Me.Menu_View_Toolbars_ShowFilterToolbar.Checked = True
        Me.Menu_View_Toolbars_ShowFilterToolbar.Text = "Show Filter Toolbar"
        '
        'Menu_View_Separator2
        '
        '
        'Menu_View_Sort
        '
        Me.Menu_View_Sort.Image = CType(resources.GetObject("Menu_View_Sort.Image"), System.Drawing.Image)
        Me.Menu_View_Sort.Items.AddRange(New NETXP.Controls.Bars.CommandBarItem() {Me.Menu_View_Sort_Title, Me.Menu_View_Sort_Date, Me.Menu_View_Sort_Separator1, Me.Menu_View_Sort_Descending})
        Me.Menu_View_Sort.Text = "Sort"
        '
        'Menu_View_Sort_Title
        '
        Me.Menu_View_Sort_Title.CheckType = NETXP.Controls.Bars.ButtonItemCheckType.OptionGroup
        Me.Menu_View_Sort_Title.Text = "Title"
        '
        'Menu_View_Sort_Date
        '
        Me.Menu_View_Sort_Date.Checked = True
        Me.Menu_View_Sort_Date.CheckType = NETXP.Controls.Bars.ButtonItemCheckType.OptionGroup
        Me.Menu_View_Sort_Date.Text = "Date"
        '
        'Menu_View_Sort_Separator1
        '
        '
        'Menu_View_Sort_Descending
        '
        Me.Menu_View_Sort_Descending.Checked = True
        Me.Menu_View_Sort_Descending.Text = "Descending"
        '
        'Menu_View_Filters
        '
        Me.Menu_View_Filters.Image = CType(resources.GetObject("Menu_View_Filters.Image"), System.Drawing.Image)
        Me.Menu_View_Filters.Items.AddRange(New NETXP.Controls.Bars.CommandBarItem() {Me.Menu_View_Filters_HideReadNewsItems, Me.Menu_View_Filters_Separator1, Me.Menu_View_Filters_HideNewsItemsOlderThan1Day, Me.Menu_View_Filters_HideNewsItemsOlderThan1Week, Me.Menu_View_Filters_Separator2, Me.Menu_View_Filters_HideStickyNewsItems, Me.Menu_View_Filters_HideNewsItemsWithoutAttachments})
        Me.Menu_View_Filters.Text = "Filters"
        '
        'Menu_View_Filters_HideReadNewsItems
        '
        Me.Menu_View_Filters_HideReadNewsItems.Text = "Hide Read News Items"
        '
        'Menu_View_Filters_Separator1
        '
        '
        'Menu_View_Filters_HideNewsItemsOlderThan1Day
        '
        Me.Menu_View_Filters_HideNewsItemsOlderThan1Day.CheckType = NETXP.Controls.Bars.ButtonItemCheckType.OptionGroup
        Me.Menu_View_Filters_HideNewsItemsOlderThan1Day.Text = "Hide News Items Older Than 1 Day"
        '
        'Menu_View_Filters_HideNewsItemsOlderThan1Week
        '
        Me.Menu_View_Filters_HideNewsItemsOlderThan1Week.CheckType = NETXP.Controls.Bars.ButtonItemCheckType.OptionGroup
        Me.Menu_View_Filters_HideNewsItemsOlderThan1Week.Text = "Hide News Items Older Than 1 Week"
        '
        'Menu_View_Filters_Separator2
        '
        '
        'Menu_View_Filters_HideStickyNewsItems
        '
        Me.Menu_View_Filters_HideStickyNewsItems.Text = "Hide StickyNews Items"
        '
        'Menu_View_Filters_HideNewsItemsWithoutAttachments
        '
        Me.Menu_View_Filters_HideNewsItemsWithoutAttachments.Text = "Hide News Items Without Attachments"
        '
        'Menu_View_Separator4
        '
        '
        'Menu_View_ChannelProperties
        '
        Me.Menu_View_ChannelProperties.Shortcut = System.Windows.Forms.Shortcut.CtrlP
        Me.Menu_View_ChannelProperties.Text = "Channel Properties"
        '
        'Menu_View_ChannelNewsPaper
        '
        Me.Menu_View_ChannelNewsPaper.Enabled = False
        Me.Menu_View_ChannelNewsPaper.Text = "Channel Newspaper"
        Me.Menu_View_ChannelNewsPaper.Visible = False
        '
        'Menu_Browse
        '
        Me.Menu_Browse.Items.AddRange(New NETXP.Controls.Bars.CommandBarItem() {Me.Menu_Browse_Back, Me.Menu_Browse_Forward, Me.Menu_Browse_Separator1, Me.Menu_Browse_Stop, Me.Menu_Browse_Refresh, Me.Menu_Browse_Separator2, Me.Menu_Browse_ChannelHome, Me.Menu_Browse_Separator3, Me.Menu_Browse_ShowInExternalBrowser})
        Me.Menu_Browse.Text = "&Browse"
        '
        'Menu_Browse_Back
        '
        Me.Menu_Browse_Back.Image = CType(resources.GetObject("Menu_Browse_Back.Image"), System.Drawing.Image)
        Me.Menu_Browse_Back.Text = "&Back"
        '
        'Menu_Browse_Forward
        '
        Me.Menu_Browse_Forward.Image = CType(resources.GetObject("Menu_Browse_Forward.Image"), System.Drawing.Image)
        Me.Menu_Browse_Forward.Text = "&Forward"
        '
        'Menu_Browse_Separator1
        '
        '
        'Menu_Browse_Stop
        '
        Me.Menu_Browse_Stop.Image = CType(resources.GetObject("Menu_Browse_Stop.Image"), System.Drawing.Image)
        Me.Menu_Browse_Stop.Text = "&Stop"
        '
        'Menu_Browse_Refresh
        '
        Me.Menu_Browse_Refresh.Image = CType(resources.GetObject("Menu_Browse_Refresh.Image"), System.Drawing.Image)
        Me.Menu_Browse_Refresh.Text = "&Refresh"
        '
        'Menu_Browse_Separator2
        '
        '
        'Menu_Browse_ChannelHome
        '
        Me.Menu_Browse_ChannelHome.Image = CType(resources.GetObject("Menu_Browse_ChannelHome.Image"), System.Drawing.Image)
        Me.Menu_Browse_ChannelHome.Text = "&Channel Home"
        '
        'Menu_Browse_Separator3
        '
        '
        'Menu_Browse_ShowInExternalBrowser
        '
        Me.Menu_Browse_ShowInExternalBrowser.Image = CType(resources.GetObject("Menu_Browse_ShowInExternalBrowser.Image"), System.Drawing.Image)
        Me.Menu_Browse_ShowInExternalBrowser.Shortcut = System.Windows.Forms.Shortcut.F12
        Me.Menu_Browse_ShowInExternalBrowser.Text = "S&how in External Browser"
        '
        'Menu_Help
        '
        Me.Menu_Help.Items.AddRange(New NETXP.Controls.Bars.CommandBarItem() {Me.Menu_Help_OnlineHelp, Me.Menu_Help_CheckForUpdates, Me.Menu_Help_Separator1, Me.Menu_Help_Register, Me.Menu_Help_Separator2, Me.Menu_Help_About})
        Me.Menu_Help.Text = "&Help"
        '
        'Menu_Help_OnlineHelp
        '
        Me.Menu_Help_OnlineHelp.Shortcut = System.Windows.Forms.Shortcut.F1
        Me.Menu_Help_OnlineHelp.Text = "Online Help"
        '
        'Menu_Help_CheckForUpdates
        '
        Me.Menu_Help_CheckForUpdates.Text = "&Check For Updates..."
        Me.Menu_Help_CheckForUpdates.Visible = False
        '
        'Menu_Help_Separator1
        '
        '
        'Menu_Help_Register
        '
        Me.Menu_Help_Register.Text = "&Register"
        '
        'Menu_Help_Separator2
        '
        '
        'Menu_Help_About
        '
        Me.Menu_Help_About.Text = "About"
        '
        'StatusBar
        '
        Me.StatusBar.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusBar.Location = New System.Drawing.Point(0, 353)
        Me.StatusBar.Name = "StatusBar"
        Me.StatusBar.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.TWNPanel, Me.StretchingPanel, Me.ProgressbarPanel})
        Me.StatusBar.ShowPanels = True
        Me.StatusBar.Size = New System.Drawing.Size(736, 20)
        Me.StatusBar.TabIndex = 4
        Me.StatusBar.Text = "StatusBar"
        '
        'TWNPanel
        '
        Me.TWNPanel.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Spring
        Me.TWNPanel.Style = System.Windows.Forms.StatusBarPanelStyle.OwnerDraw
        Me.TWNPanel.Text = "Dranefen WebNews v1.1"
        Me.TWNPanel.Width = 310
        '
        'StretchingPanel
        '
        Me.StretchingPanel.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Spring
        Me.StretchingPanel.Style = System.Windows.Forms.StatusBarPanelStyle.OwnerDraw
        Me.StretchingPanel.Width = 310
        '
        'ProgressbarPanel
        '
        Me.ProgressbarPanel.Maximum = 0
        Me.ProgressbarPanel.Minimum = 0
        Me.ProgressbarPanel.Style = System.Windows.Forms.StatusBarPanelStyle.OwnerDraw
        Me.ProgressbarPanel.Value = 0
        '
        'LeftPane
        '
        Me.LeftPane.AutoScroll = True
        Me.LeftPane.Controls.Add(Me.QuickTasksBlock)
        Me.LeftPane.Controls.Add(Me.ContentBlock)
        Me.LeftPane.Dock = System.Windows.Forms.DockStyle.Left
        Me.LeftPane.Location = New System.Drawing.Point(0, 48)
        Me.LeftPane.Name = "LeftPane"
        Me.LeftPane.Size = New System.Drawing.Size(208, 305)
        Me.LeftPane.TabIndex = 5
        Me.LeftPane.Text = "XpTaskPane"
        '
        'QuickTasksBlock
        '
        Me.QuickTasksBlock.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.QuickTasksBlock.Controls.Add(Me.QuickLinkLabel2)
        Me.QuickTasksBlock.Controls.Add(Me.QuickLinkLabel1)
        Me.QuickTasksBlock.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.QuickTasksBlock.Image = CType(resources.GetObject("QuickTasksBlock.Image"), System.Drawing.Image)
        Me.QuickTasksBlock.Location = New System.Drawing.Point(8, 208)
        Me.QuickTasksBlock.Name = "QuickTasksBlock"
        Me.QuickTasksBlock.Size = New System.Drawing.Size(192, 88)
        Me.QuickTasksBlock.TabIndex = 3
        Me.QuickTasksBlock.Text = "Quick Tasks"
        '
        'QuickLinkLabel2
        '
        Me.QuickLinkLabel2.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.QuickLinkLabel2.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.QuickLinkLabel2.LinkColor = System.Drawing.Color.Navy
        Me.QuickLinkLabel2.Location = New System.Drawing.Point(8, 64)
        Me.QuickLinkLabel2.Name = "QuickLinkLabel2"
        Me.QuickLinkLabel2.Size = New System.Drawing.Size(176, 16)
        Me.QuickLinkLabel2.TabIndex = 1
        Me.QuickLinkLabel2.TabStop = True
        Me.QuickLinkLabel2.Text = "» Quick Task #2"
        '
        'QuickLinkLabel1
        '
        Me.QuickLinkLabel1.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.QuickLinkLabel1.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.QuickLinkLabel1.LinkColor = System.Drawing.Color.Navy
        Me.QuickLinkLabel1.Location = New System.Drawing.Point(8, 40)
        Me.QuickLinkLabel1.Name = "QuickLinkLabel1"
        Me.QuickLinkLabel1.Size = New System.Drawing.Size(176, 16)
        Me.QuickLinkLabel1.TabIndex = 0
        Me.QuickLinkLabel1.TabStop = True
        Me.QuickLinkLabel1.Text = "» Quick Task #1"
        '
        'ContentBlock
        '
        Me.ContentBlock.AllowExpandCollapse = False
        Me.ContentBlock.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ContentBlock.Controls.Add(Me.ContentSelectorPanel)
        Me.ContentBlock.Controls.Add(Me.ChannelsPanel)
        Me.ContentBlock.Controls.Add(Me.SearchPanel)
        Me.ContentBlock.Controls.Add(Me.StickyNewsPanel)
        Me.ContentBlock.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ContentBlock.Image = CType(resources.GetObject("ContentBlock.Image"), System.Drawing.Image)
        Me.ContentBlock.Location = New System.Drawing.Point(8, 8)
        Me.ContentBlock.Name = "ContentBlock"
        Me.ContentBlock.Size = New System.Drawing.Size(192, 192)
        Me.ContentBlock.SpecialTasks = True
        Me.ContentBlock.TabIndex = 2
        Me.ContentBlock.Text = "$ContentBlock$"
        '
        'ContentSelectorPanel
        '
        Me.ContentSelectorPanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ContentSelectorPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ContentSelectorPanel.BackgroundImage = CType(resources.GetObject("ContentSelectorPanel.BackgroundImage"), System.Drawing.Image)
        Me.ContentSelectorPanel.Controls.Add(Me.SearchTab)
        Me.ContentSelectorPanel.Controls.Add(Me.StickyNewsTab)
        Me.ContentSelectorPanel.Controls.Add(Me.ChannelsTab)
        Me.ContentSelectorPanel.Location = New System.Drawing.Point(0, 169)
        Me.ContentSelectorPanel.Name = "ContentSelectorPanel"
        Me.ContentSelectorPanel.Size = New System.Drawing.Size(192, 23)
        Me.ContentSelectorPanel.TabIndex = 7
        '
        'SearchTab
        '
        Me.SearchTab.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SearchTab.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.SearchTab.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SearchTab.Image = CType(resources.GetObject("SearchTab.Image"), System.Drawing.Image)
        Me.SearchTab.Location = New System.Drawing.Point(90, 0)
        Me.SearchTab.Name = "SearchTab"
        Me.SearchTab.Size = New System.Drawing.Size(24, 18)
        Me.SearchTab.TabIndex = 5
        Me.SearchTab.TabStop = False
        Me.ToolTip.SetToolTip(Me.SearchTab, "Search")
        '
        'StickyNewsTab
        '
        Me.StickyNewsTab.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.StickyNewsTab.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.StickyNewsTab.BackgroundImage = CType(resources.GetObject("StickyNewsTab.BackgroundImage"), System.Drawing.Image)
        Me.StickyNewsTab.Cursor = System.Windows.Forms.Cursors.Hand
        Me.StickyNewsTab.Location = New System.Drawing.Point(124, 0)
        Me.StickyNewsTab.Name = "StickyNewsTab"
        Me.StickyNewsTab.Size = New System.Drawing.Size(24, 18)
        Me.StickyNewsTab.TabIndex = 4
        Me.StickyNewsTab.TabStop = False
        Me.ToolTip.SetToolTip(Me.StickyNewsTab, "StickyNews")
        '
        'ChannelsTab
        '
        Me.ChannelsTab.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChannelsTab.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ChannelsTab.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ChannelsTab.Image = CType(resources.GetObject("ChannelsTab.Image"), System.Drawing.Image)
        Me.ChannelsTab.Location = New System.Drawing.Point(158, 0)
        Me.ChannelsTab.Name = "ChannelsTab"
        Me.ChannelsTab.Size = New System.Drawing.Size(24, 18)
        Me.ChannelsTab.TabIndex = 3
        Me.ChannelsTab.TabStop = False
        Me.ToolTip.SetToolTip(Me.ChannelsTab, "Channels")
        '
        'ChannelsPanel
        '
        Me.ChannelsPanel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChannelsPanel.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ChannelsPanel.Controls.Add(Me.ChannelList)
        Me.ChannelsPanel.Controls.Add(Me.ChannelsCategoryListPanel)
        Me.ChannelsPanel.Location = New System.Drawing.Point(1, 33)
        Me.ChannelsPanel.Name = "ChannelsPanel"
        Me.ChannelsPanel.Size = New System.Drawing.Size(190, 134)
        Me.ChannelsPanel.TabIndex = 3
        '
        'ChannelList
        '
        Me.ChannelList.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChannelList.BackColor = System.Drawing.SystemColors.Window
        Me.ChannelList.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ChannelList.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ChannelIcon, Me.ChannelTitle})
        Me.ChannelList.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChannelList.FullRowSelect = True
        Me.ChannelList.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.ChannelList.Location = New System.Drawing.Point(6, 39)
        Me.ChannelList.MultiSelect = False
        Me.ChannelList.Name = "ChannelList"
        Me.ChannelList.Size = New System.Drawing.Size(176, 88)
        Me.ChannelList.SmallImageList = Me.ChannelsImageList
        Me.ChannelList.TabIndex = 5
        Me.ChannelList.View = System.Windows.Forms.View.Details
        '
        'ChannelIcon
        '
        Me.ChannelIcon.Text = ""
        Me.ChannelIcon.Width = 18
        '
        'ChannelTitle
        '
        Me.ChannelTitle.Text = "ChannelTitle"
        Me.ChannelTitle.Width = 103
        '
        'ChannelsImageList
        '
        Me.ChannelsImageList.ColorDepth = System.Windows.Forms.ColorDepth.Depth24Bit
        Me.ChannelsImageList.ImageSize = New System.Drawing.Size(16, 16)
        Me.ChannelsImageList.ImageStream = CType(resources.GetObject("ChannelsImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ChannelsImageList.TransparentColor = System.Drawing.Color.Magenta
        '
        'ChannelsCategoryListPanel
        '
        Me.ChannelsCategoryListPanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChannelsCategoryListPanel.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ChannelsCategoryListPanel.Controls.Add(Me.ChannelCategoriesCombo)
        Me.ChannelsCategoryListPanel.Location = New System.Drawing.Point(0, 0)
        Me.ChannelsCategoryListPanel.Name = "ChannelsCategoryListPanel"
        Me.ChannelsCategoryListPanel.Size = New System.Drawing.Size(190, 33)
        Me.ChannelsCategoryListPanel.TabIndex = 4
        '
        'ChannelCategoriesCombo
        '
        Me.ChannelCategoriesCombo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChannelCategoriesCombo.BackColor = System.Drawing.SystemColors.Window
        Me.ChannelCategoriesCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ChannelCategoriesCombo.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChannelCategoriesCombo.Location = New System.Drawing.Point(6, 6)
        Me.ChannelCategoriesCombo.Name = "ChannelCategoriesCombo"
        Me.ChannelCategoriesCombo.Size = New System.Drawing.Size(178, 21)
        Me.ChannelCategoriesCombo.TabIndex = 6
        '
        'SearchPanel
        '
        Me.SearchPanel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SearchPanel.BackColor = System.Drawing.SystemColors.ControlLight
        Me.SearchPanel.Controls.Add(Me.SearchButton)
        Me.SearchPanel.Controls.Add(Me.SearchTextbox)
        Me.SearchPanel.Controls.Add(Me.SearchForLabel)
        Me.SearchPanel.Location = New System.Drawing.Point(1, 33)
        Me.SearchPanel.Name = "SearchPanel"
        Me.SearchPanel.Size = New System.Drawing.Size(190, 134)
        Me.SearchPanel.TabIndex = 9
        Me.SearchPanel.Visible = False
        '
        'SearchButton
        '
        Me.SearchButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SearchButton.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SearchButton.Location = New System.Drawing.Point(116, 56)
        Me.SearchButton.Name = "SearchButton"
        Me.SearchButton.Size = New System.Drawing.Size(64, 24)
        Me.SearchButton.TabIndex = 2
        Me.SearchButton.Text = "&Search"
        '
        'SearchTextbox
        '
        Me.SearchTextbox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SearchTextbox.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SearchTextbox.Location = New System.Drawing.Point(8, 22)
        Me.SearchTextbox.Name = "SearchTextbox"
        Me.SearchTextbox.Size = New System.Drawing.Size(172, 23)
        Me.SearchTextbox.TabIndex = 1
        Me.SearchTextbox.Text = ""
        '
        'SearchForLabel
        '
        Me.SearchForLabel.Location = New System.Drawing.Point(8, 4)
        Me.SearchForLabel.Name = "SearchForLabel"
        Me.SearchForLabel.Size = New System.Drawing.Size(136, 16)
        Me.SearchForLabel.TabIndex = 0
        Me.SearchForLabel.Text = "Search For:"
        '
        'StickyNewsPanel
        '
        Me.StickyNewsPanel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.StickyNewsPanel.BackColor = System.Drawing.SystemColors.ControlLight
        Me.StickyNewsPanel.Controls.Add(Me.StickyNewsCategoryList)
        Me.StickyNewsPanel.Location = New System.Drawing.Point(1, 33)
        Me.StickyNewsPanel.Name = "StickyNewsPanel"
        Me.StickyNewsPanel.Size = New System.Drawing.Size(190, 134)
        Me.StickyNewsPanel.TabIndex = 8
        Me.StickyNewsPanel.Visible = False
        '
        'StickyNewsCategoryList
        '
        Me.StickyNewsCategoryList.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.StickyNewsCategoryList.BackColor = System.Drawing.SystemColors.Window
        Me.StickyNewsCategoryList.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.StickyNewsCategoryList.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2})
        Me.StickyNewsCategoryList.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StickyNewsCategoryList.FullRowSelect = True
        Me.StickyNewsCategoryList.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.StickyNewsCategoryList.Location = New System.Drawing.Point(7, 6)
        Me.StickyNewsCategoryList.MultiSelect = False
        Me.StickyNewsCategoryList.Name = "StickyNewsCategoryList"
        Me.StickyNewsCategoryList.Size = New System.Drawing.Size(176, 121)
        Me.StickyNewsCategoryList.SmallImageList = Me.StickyNewsImageList
        Me.StickyNewsCategoryList.TabIndex = 6
        Me.StickyNewsCategoryList.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = ""
        Me.ColumnHeader1.Width = 17
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "CategoryTitle"
        Me.ColumnHeader2.Width = 103
        '
        'StickyNewsImageList
        '
        Me.StickyNewsImageList.ColorDepth = System.Windows.Forms.ColorDepth.Depth24Bit
        Me.StickyNewsImageList.ImageSize = New System.Drawing.Size(16, 16)
        Me.StickyNewsImageList.ImageStream = CType(resources.GetObject("StickyNewsImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.StickyNewsImageList.TransparentColor = System.Drawing.Color.Magenta
        '
        'VerticalSplitter
        '
        Me.VerticalSplitter.Location = New System.Drawing.Point(208, 48)
        Me.VerticalSplitter.Name = "VerticalSplitter"
        Me.VerticalSplitter.Size = New System.Drawing.Size(3, 305)
        Me.VerticalSplitter.TabIndex = 6
        Me.VerticalSplitter.TabStop = False
        '
        'RightPane
        '
        Me.RightPane.Controls.Add(Me.HorizontalSplitter)
        Me.RightPane.Controls.Add(Me.BrowserPane)
        Me.RightPane.Controls.Add(Me.ItemsPane)
        Me.RightPane.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RightPane.Location = New System.Drawing.Point(211, 48)
        Me.RightPane.Name = "RightPane"
        Me.RightPane.Size = New System.Drawing.Size(525, 305)
        Me.RightPane.TabIndex = 7
        '
        'HorizontalSplitter
        '
        Me.HorizontalSplitter.Dock = System.Windows.Forms.DockStyle.Top
        Me.HorizontalSplitter.Location = New System.Drawing.Point(0, 136)
        Me.HorizontalSplitter.Name = "HorizontalSplitter"
        Me.HorizontalSplitter.Size = New System.Drawing.Size(525, 3)
        Me.HorizontalSplitter.TabIndex = 4
        Me.HorizontalSplitter.TabStop = False
        '
        'BrowserPane
        '
        Me.BrowserPane.Controls.Add(Me.BrowserControl)
        Me.BrowserPane.Controls.Add(Me.BrowserToolbar)
        Me.BrowserPane.Controls.Add(Me.BrowserHeader)
        Me.BrowserPane.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BrowserPane.Location = New System.Drawing.Point(0, 136)
        Me.BrowserPane.Name = "BrowserPane"
        Me.BrowserPane.Size = New System.Drawing.Size(525, 169)
        Me.BrowserPane.TabIndex = 3
        '
        'BrowserControl
        '
        Me.BrowserControl.ContainingControl = Me
        Me.BrowserControl.Enabled = True
        Me.BrowserControl.Location = New System.Drawing.Point(8, 64)
        Me.BrowserControl.OcxState = CType(resources.GetObject("BrowserControl.OcxState"), System.Windows.Forms.AxHost.State)
        Me.BrowserControl.Size = New System.Drawing.Size(512, 96)
        Me.BrowserControl.TabIndex = 4
        '
        'BrowserToolbar
        '
        Me.BrowserToolbar.BackColor = System.Drawing.Color.Transparent
        Me.BrowserToolbar.CustomizeText = "&Customize Toolbar..."
        Me.BrowserToolbar.ID = 1135
        Me.BrowserToolbar.Items.AddRange(New NETXP.Controls.Bars.CommandBarItem() {Me.Browser_BackButton, Me.Browser_ForwardButton, Me.Browser_StopButton, Me.Browser_RefreshButton, Me.BrowserSeparator1, Me.Browser_MailButton, Me.Browser_PrintButton, Me.BrowserSeparator2, Me.Browser_EnclosureButton, Me.BrowserSeparator3, Me.Browser_AddressBar, Me.Browser_GoButton})
        Me.BrowserToolbar.Location = New System.Drawing.Point(8, 32)
        Me.BrowserToolbar.Margins.Bottom = 1
        Me.BrowserToolbar.Margins.Left = 1
        Me.BrowserToolbar.Margins.Right = 1
        Me.BrowserToolbar.Margins.Top = 1
        Me.BrowserToolbar.Name = "BrowserToolbar"
        Me.BrowserToolbar.Size = New System.Drawing.Size(512, 25)
        Me.BrowserToolbar.TabIndex = 3
        Me.BrowserToolbar.TabStop = False
        Me.BrowserToolbar.Text = "Browser Toolbar"
        '
        'Browser_BackButton
        '
        Me.Browser_BackButton.Image = CType(resources.GetObject("Browser_BackButton.Image"), System.Drawing.Image)
        Me.Browser_BackButton.ShowText = True
        Me.Browser_BackButton.Text = "Back"
        '
        'Browser_ForwardButton
        '
        Me.Browser_ForwardButton.Image = CType(resources.GetObject("Browser_ForwardButton.Image"), System.Drawing.Image)
        Me.Browser_ForwardButton.ShowText = True
        Me.Browser_ForwardButton.Text = "Forward"
        '
        'Browser_StopButton
        '
        Me.Browser_StopButton.Image = CType(resources.GetObject("Browser_StopButton.Image"), System.Drawing.Image)
        Me.Browser_StopButton.ShowText = True
        Me.Browser_StopButton.Text = "Stop"
        '
        'Browser_RefreshButton
        '
        Me.Browser_RefreshButton.Image = CType(resources.GetObject("Browser_RefreshButton.Image"), System.Drawing.Image)
        Me.Browser_RefreshButton.ShowText = True
        Me.Browser_RefreshButton.Text = "Refresh"
        '
        'BrowserSeparator1
        '
        '
        'Browser_MailButton
        '
        Me.Browser_MailButton.Image = CType(resources.GetObject("Browser_MailButton.Image"), System.Drawing.Image)
        Me.Browser_MailButton.ShowText = True
        Me.Browser_MailButton.Text = "Mail"
        '
        'Browser_PrintButton
        '
        Me.Browser_PrintButton.Image = CType(resources.GetObject("Browser_PrintButton.Image"), System.Drawing.Image)
        Me.Browser_PrintButton.ShowText = True
        Me.Browser_PrintButton.Text = "Print"
        '
        'BrowserSeparator2
        '
        '
        'Browser_EnclosureButton
        '
        Me.Browser_EnclosureButton.Enabled = False
        Me.Browser_EnclosureButton.Image = CType(resources.GetObject("Browser_EnclosureButton.Image"), System.Drawing.Image)
        Me.Browser_EnclosureButton.Items.AddRange(New NETXP.Controls.Bars.CommandBarItem() {Me.Browser_AttachmentItem})
        Me.Browser_EnclosureButton.ShowText = True
        Me.Browser_EnclosureButton.Text = "Attachment"
        '
        'Browser_AttachmentItem
        '
        Me.Browser_AttachmentItem.Text = "(unavailable)"
        '
        'BrowserSeparator3
        '
        '
        'Browser_AddressBar
        '
        Me.Browser_AddressBar.ComboText = ""
        Me.Browser_AddressBar.Items.AddRange(New Object() {"http://news.example"})
        Me.Browser_AddressBar.Text = Nothing
        Me.Browser_AddressBar.Width = 50
        '
        'Browser_GoButton
        '
        Me.Browser_GoButton.ShowText = True
        Me.Browser_GoButton.Text = "Go"
        '
        'BrowserHeader
        '
        Me.BrowserHeader.AutoScroll = True
        Me.BrowserHeader.Controls.Add(Me.BrowserHeaderLabel)
        Me.BrowserHeader.Location = New System.Drawing.Point(8, 8)
        Me.BrowserHeader.Name = "BrowserHeader"
        Me.BrowserHeader.Size = New System.Drawing.Size(512, 21)
        Me.BrowserHeader.TabIndex = 2
        '
        'BrowserHeaderLabel
        '
        Me.BrowserHeaderLabel.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BrowserHeaderLabel.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.BrowserHeaderLabel.Location = New System.Drawing.Point(1, 3)
        Me.BrowserHeaderLabel.Name = "BrowserHeaderLabel"
        Me.BrowserHeaderLabel.Size = New System.Drawing.Size(511, 16)
        Me.BrowserHeaderLabel.TabIndex = 0
        Me.BrowserHeaderLabel.Text = "News Article Browser"
        '
        'ItemsPane
        '
        Me.ItemsPane.Controls.Add(Me.ItemsList)
        Me.ItemsPane.Controls.Add(Me.ItemsHeader)
        Me.ItemsPane.Dock = System.Windows.Forms.DockStyle.Top
        Me.ItemsPane.Location = New System.Drawing.Point(0, 0)
        Me.ItemsPane.Name = "ItemsPane"
        Me.ItemsPane.Size = New System.Drawing.Size(525, 136)
        Me.ItemsPane.TabIndex = 0
        '
        'ItemsList
        '
        Me.ItemsList.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ItemIcon, Me.ItemTitle, Me.ItemPubDate})
        Me.ItemsList.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ItemsList.FullRowSelect = True
        Me.ItemsList.GridLines = True
        Me.ItemsList.HideSelection = False
        Me.ItemsList.Location = New System.Drawing.Point(8, 32)
        Me.ItemsList.Name = "ItemsList"
        Me.ItemsList.Size = New System.Drawing.Size(512, 96)
        Me.ItemsList.SmallImageList = Me.ItemsImageList
        Me.ItemsList.TabIndex = 2
        Me.ItemsList.View = System.Windows.Forms.View.Details
        '
        'ItemIcon
        '
        Me.ItemIcon.Text = ""
        Me.ItemIcon.Width = 17
        '
        'ItemTitle
        '
        Me.ItemTitle.Text = "Title"
        Me.ItemTitle.Width = 385
        '
        'ItemPubDate
        '
        Me.ItemPubDate.Text = "Date"
        Me.ItemPubDate.Width = 197
        '
        'ItemsImageList
        '
        Me.ItemsImageList.ColorDepth = System.Windows.Forms.ColorDepth.Depth24Bit
        Me.ItemsImageList.ImageSize = New System.Drawing.Size(13, 16)
        Me.ItemsImageList.ImageStream = CType(resources.GetObject("ItemsImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ItemsImageList.TransparentColor = System.Drawing.Color.Magenta
        '
        'ItemsHeader
        '
        Me.ItemsHeader.AutoScroll = True
        Me.ItemsHeader.Controls.Add(Me.ItemsHeaderLabel)
        Me.ItemsHeader.Location = New System.Drawing.Point(8, 8)
        Me.ItemsHeader.Name = "ItemsHeader"
        Me.ItemsHeader.Size = New System.Drawing.Size(512, 18)
        Me.ItemsHeader.TabIndex = 1
        '
        'ItemsHeaderLabel
        '
        Me.ItemsHeaderLabel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ItemsHeaderLabel.BackColor = System.Drawing.Color.Transparent
        Me.ItemsHeaderLabel.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ItemsHeaderLabel.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.ItemsHeaderLabel.Location = New System.Drawing.Point(1, 1)
        Me.ItemsHeaderLabel.Name = "ItemsHeaderLabel"
        Me.ItemsHeaderLabel.Size = New System.Drawing.Size(511, 16)
        Me.ItemsHeaderLabel.TabIndex = 1
        Me.ItemsHeaderLabel.Text = "News Articles"
        '
        'UpdateTimer
        '
        Me.UpdateTimer.Enabled = True
        Me.UpdateTimer.Interval = 1000
        '
        'TabsImageList
        '
        Me.TabsImageList.ColorDepth = System.Windows.Forms.ColorDepth.Depth24Bit
        Me.TabsImageList.ImageSize = New System.Drawing.Size(24, 18)
        Me.TabsImageList.ImageStream = CType(resources.GetObject("TabsImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.TabsImageList.TransparentColor = System.Drawing.Color.Magenta
        '
        'ChannelsContextMenu
        '
        Me.ChannelsContextMenu.Items.AddRange(New NETXP.Controls.Bars.CommandBarItem() {Me.ChannelsContextMenu_UpdateCurrentChannel, Me.ChannelsContextMenu_Separator1, Me.ChannelsContextMenu_CopyChannelLink, Me.ChannelsContextMenu_Separator2, Me.ChannelsContextMenu_MarkChannelAsRead, Me.ChannelsContextMenu_MarkChannelAsUnread, Me.ChannelsContextMenu_Separator3, Me.ChannelsContextMenu_DeleteChannel, Me.ChannelsContextMenu_DeleteAllNewsItems, Me.ChannelsContextMenu_Separator4, Me.ChannelsContextMenu_MoveChannel, Me.ChannelsContextMenu_Separator5, Me.ChannelsContextMenu_ChannelProperties})
        '
        'ChannelsContextMenu_UpdateCurrentChannel
        '
        Me.ChannelsContextMenu_UpdateCurrentChannel.Text = "Update Current Channel"
        '
        'ChannelsContextMenu_Separator1
        '
        '
        'ChannelsContextMenu_CopyChannelLink
        '
        Me.ChannelsContextMenu_CopyChannelLink.Text = "Copy Channel Link"
        '
        'ChannelsContextMenu_Separator2
        '
        '
        'ChannelsContextMenu_MarkChannelAsRead
        '
        Me.ChannelsContextMenu_MarkChannelAsRead.Text = "Mark Channel as Read"
        '
        'ChannelsContextMenu_MarkChannelAsUnread
        '
        Me.ChannelsContextMenu_MarkChannelAsUnread.Text = "Mark Channel as Unread"
        '
        'ChannelsContextMenu_Separator3
        '
        '
        'ChannelsContextMenu_DeleteChannel
        '
        Me.ChannelsContextMenu_DeleteChannel.Text = "Delete Channel"
        '
        'ChannelsContextMenu_DeleteAllNewsItems
        '
        Me.ChannelsContextMenu_DeleteAllNewsItems.Text = "Delete All News Items"
        '
        'ChannelsContextMenu_Separator4
        '
        '
        'ChannelsContextMenu_MoveChannel
        '
        Me.ChannelsContextMenu_MoveChannel.Image = CType(resources.GetObject("ChannelsContextMenu_MoveChannel.Image"), System.Drawing.Image)
        Me.ChannelsContextMenu_MoveChannel.Text = "Move Channel"
        '
        'ChannelsContextMenu_Separator5
        '
        '
        'ChannelsContextMenu_ChannelProperties
        '
        Me.ChannelsContextMenu_ChannelProperties.Text = "Channel Properties"
        '
        'ItemsContextMenu
        '
        Me.ItemsContextMenu.Items.AddRange(New NETXP.Controls.Bars.CommandBarItem() {Me.ItemsContextMenu_CopyNewsItemLink, Me.ItemsContextMenu_Separator1, Me.ItemsContextMenu_CopyToStickyNews, Me.ItemsContextMenu_Separator2, Me.ItemsContextMenu_MarkNewsItemsAsRead, Me.ItemsContextMenu_MarkNewsItemsAsUnread, Me.ItemsContextMenu_Separator3, Me.ItemsContextMenu_DeleteNewsItems, Me.ItemsContextMenu_DeleteAllNewsItems, Me.ItemsContextMenu_Separator4, Me.ItemsContextMenu_DeleteFromStickyNews})
        '
        'ItemsContextMenu_CopyNewsItemLink
        '
        Me.ItemsContextMenu_CopyNewsItemLink.Image = CType(resources.GetObject("ItemsContextMenu_CopyNewsItemLink.Image"), System.Drawing.Image)
        Me.ItemsContextMenu_CopyNewsItemLink.Text = "Copy News Item Link"
        '
        'ItemsContextMenu_Separator1
        '
        '
        'ItemsContextMenu_CopyToStickyNews
        '
        Me.ItemsContextMenu_CopyToStickyNews.Image = CType(resources.GetObject("ItemsContextMenu_CopyToStickyNews.Image"), System.Drawing.Image)
        Me.ItemsContextMenu_CopyToStickyNews.Text = "Copy to StickyNews"
        '
        'ItemsContextMenu_Separator2
        '
        '
        'ItemsContextMenu_MarkNewsItemsAsRead
        '
        Me.ItemsContextMenu_MarkNewsItemsAsRead.Text = "Mark News Items as Read"
        '
        'ItemsContextMenu_MarkNewsItemsAsUnread
        '
        Me.ItemsContextMenu_MarkNewsItemsAsUnread.Text = "Mark News Items as Unread"
        '
        'ItemsContextMenu_Separator3
        '
        '
        'ItemsContextMenu_DeleteNewsItems
        '
        Me.ItemsContextMenu_DeleteNewsItems.Text = "Delete News Item(s)"
        '
        'ItemsContextMenu_DeleteAllNewsItems
        '
        Me.ItemsContextMenu_DeleteAllNewsItems.Text = "Delete All News Items"
        '
        'ItemsContextMenu_Separator4
        '
        '
        'ItemsContextMenu_DeleteFromStickyNews
        '
        Me.ItemsContextMenu_DeleteFromStickyNews.Text = "Delete from StickyNews"
        '
        'StickyNewsCategoriesContextMenu
        '
        Me.StickyNewsCategoriesContextMenu.Items.AddRange(New NETXP.Controls.Bars.CommandBarItem() {Me.StickyNewsCategoriesContextMenu_MarkStickyNewsCategoryAsRead, Me.StickyNewsCategoriesContextMenu_MarkStickyNewsCategoryAsUnread, Me.CommandBarSeparatorItem1, Me.StickyNewsCategoriesContextMenu_DeleteStickyNewsCategory, Me.CommandBarSeparatorItem2, Me.StickyNewsCategoriesContextMenu_RenameStickyNewsCategory})
        '
        'StickyNewsCategoriesContextMenu_MarkStickyNewsCategoryAsRead
        '
        Me.StickyNewsCategoriesContextMenu_MarkStickyNewsCategoryAsRead.Text = "Mark StickyNews Category as Read"
        '
        'StickyNewsCategoriesContextMenu_MarkStickyNewsCategoryAsUnread
        '
        Me.StickyNewsCategoriesContextMenu_MarkStickyNewsCategoryAsUnread.Text = "Mark StickyNews Category as Unread"
        '
        'CommandBarSeparatorItem1
        '
        '
        'StickyNewsCategoriesContextMenu_DeleteStickyNewsCategory
        '
        Me.StickyNewsCategoriesContextMenu_DeleteStickyNewsCategory.Text = "Delete StickyNews Category"
        '
        'CommandBarSeparatorItem2
        '
        '
        'StickyNewsCategoriesContextMenu_RenameStickyNewsCategory
        '
        Me.StickyNewsCategoriesContextMenu_RenameStickyNewsCategory.Text = "Rename StickyNews Category"
        '
        'MainWindow
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(736, 373)
        Me.Controls.Add(Me.RightPane)
        Me.Controls.Add(Me.VerticalSplitter)
        Me.Controls.Add(Me.LeftPane)
        Me.Controls.Add(Me.StatusBar)
        Me.Controls.Add(Me.CommandBarDockLeft)
        Me.Controls.Add(Me.CommandBarDockRight)
        Me.Controls.Add(Me.CommandBarDockTop)
        Me.Controls.Add(Me.CommandBarDockBottom)
        Me.MinimumSize = New System.Drawing.Size(664, 400)
        Me.Name = "MainWindow"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Dranefen WebNews"
        Me.WindowState = System.Windows.Forms.FormWindowState.Minimized
        Me.CommandBarDockTop.ResumeLayout(False)
        CType(Me.FilterToolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StandardToolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TWNPanel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StretchingPanel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ProgressbarPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LeftPane.ResumeLayout(False)
        Me.QuickTasksBlock.ResumeLayout(False)
        Me.ContentBlock.ResumeLayout(False)
        Me.ContentSelectorPanel.ResumeLayout(False)
        Me.ChannelsPanel.ResumeLayout(False)
        Me.ChannelsCategoryListPanel.ResumeLayout(False)
        Me.SearchPanel.ResumeLayout(False)
        Me.StickyNewsPanel.ResumeLayout(False)
        Me.RightPane.ResumeLayout(False)
        Me.BrowserPane.ResumeLayout(False)
        CType(Me.BrowserControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BrowserToolbar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BrowserHeader.ResumeLayout(False)
        Me.ItemsPane.ResumeLayout(False)
        Me.ItemsHeader.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
