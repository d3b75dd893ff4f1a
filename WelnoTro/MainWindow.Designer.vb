Partial Class MainWindow
    Inherits System.Windows.Forms.Form

#Region "Form Variables"

    ''' <summary>
    ''' Unlike the other items this one is Private, so only code inside MainWindow can reach it or
    ''' name it in a Handles clause. Other classes in the assembly cannot.
    ''' </summary>
    Private WithEvents Menu_File_Update As NETXP.Controls.Bars.CommandBarButtonItem

    Friend WithEvents Menu_Edit_MarkAsReadUnread_MarkNewsItemAsRead As NETXP.Controls.Bars.CommandBarButtonItem
    Friend WithEvents Menu_Edit_MarkAsReadUnread_MarkNewsItemAsUnread As NETXP.Controls.Bars.CommandBarButtonItem
    Friend WithEvents Menu_Edit_Delete_DeleteCategory As NETXP.Controls.Bars.CommandBarButtonItem
    Friend WithEvents Menu_Edit_Delete_DeleteChannel As NETXP.Controls.Bars.CommandBarButtonItem
    Friend WithEvents Menu_Edit_Delete_DeleteNewsItem As NETXP.Controls.Bars.CommandBarButtonItem
    Friend WithEvents Menu_Edit_Separator2 As NETXP.Controls.Bars.CommandBarSeparatorItem
    Friend WithEvents Menu_Edit_CopyChannelLink As NETXP.Controls.Bars.CommandBarButtonItem
    Friend WithEvents Menu_Edit_CopyNewsItemLink As NETXP.Controls.Bars.CommandBarButtonItem
    Friend WithEvents Menu_Edit_Separator3 As NETXP.Controls.Bars.CommandBarSeparatorItem
    Friend WithEvents Menu_File_WorkOffline As NETXP.Controls.Bars.CommandBarButtonItem
    Friend WithEvents Menu_File_Seperator3 As NETXP.Controls.Bars.CommandBarSeparatorItem
    Friend WithEvents Menu_File_Seperator2 As NETXP.Controls.Bars.CommandBarSeparatorItem
    Friend WithEvents Menu_File_ImportOPMLFile As NETXP.Controls.Bars.CommandBarButtonItem
    Friend WithEvents Menu_Edit_MarkAsReadUnread_MarkCategoryAsUnread As NETXP.Controls.Bars.CommandBarButtonItem
    Friend WithEvents Menu_Edit As NETXP.Controls.Bars.CommandBarButtonItem
    Friend WithEvents Menu_View As NETXP.Controls.Bars.CommandBarButtonItem
    Friend WithEvents Menu_Browse As NETXP.Controls.Bars.CommandBarButtonItem
    Friend WithEvents Menu_Help As NETXP.Controls.Bars.CommandBarButtonItem
    Friend WithEvents Menu_Browse_Back As NETXP.Controls.Bars.CommandBarButtonItem
    Friend WithEvents Menu_Browse_Forward As NETXP.Controls.Bars.CommandBarButtonItem
    Friend WithEvents Menu_Browse_Stop As NETXP.Controls.Bars.CommandBarButtonItem
    Friend WithEvents Menu_Browse_Refresh As NETXP.Controls.Bars.CommandBarButtonItem
    Friend WithEvents Menu_Browse_Separator1 As NETXP.Controls.Bars.CommandBarSeparatorItem
    Friend WithEvents Menu_Browse_Separator2 As NETXP.Controls.Bars.CommandBarSeparatorItem
    Friend WithEvents Menu_Browse_Separator3 As NETXP.Controls.Bars.CommandBarSeparatorItem
    Friend WithEvents Browser_BackButton As NETXP.Controls.Bars.CommandBarButtonItem
    Friend WithEvents Browser_ForwardButton As NETXP.Controls.Bars.CommandBarButtonItem
    Friend WithEvents Browser_StopButton As NETXP.Controls.Bars.CommandBarButtonItem
    Friend WithEvents Browser_RefreshButton As NETXP.Controls.Bars.CommandBarButtonItem
    Friend WithEvents Browser_MailButton As NETXP.Controls.Bars.CommandBarButtonItem
    Friend WithEvents Browser_PrintButton As NETXP.Controls.Bars.CommandBarButtonItem
    Friend WithEvents Browser_EnclosureButton As NETXP.Controls.Bars.CommandBarButtonItem
    Friend WithEvents Menu_Browse_ChannelHome As NETXP.Controls.Bars.CommandBarButtonItem
    Friend WithEvents Browser_AttachmentItem As NETXP.Controls.Bars.CommandBarButtonItem
    Friend WithEvents Menu_Browse_ShowInExternalBrowser As NETXP.Controls.Bars.CommandBarButtonItem
    Friend WithEvents Menu_Edit_MoveChannel As NETXP.Controls.Bars.CommandBarButtonItem
    Friend WithEvents Menu_Edit_RenameCategory As NETXP.Controls.Bars.CommandBarButtonItem
    Friend WithEvents Menu_Edit_Separator4 As NETXP.Controls.Bars.CommandBarSeparatorItem
    Friend WithEvents ChannelIcon As System.Windows.Forms.ColumnHeader
    Friend WithEvents ChannelsImageList As System.Windows.Forms.ImageList
    Friend WithEvents StretchingPanel As System.Windows.Forms.StatusBarPanel
    Friend WithEvents ProgressbarPanel As NETXP.Controls.Bars.ProgressPanel
    Friend WithEvents Menu_View_Next As NETXP.Controls.Bars.CommandBarButtonItem
    Friend WithEvents Menu_View_Separator1 As NETXP.Controls.Bars.CommandBarSeparatorItem
    Friend WithEvents Menu_View_Toolbars As NETXP.Controls.Bars.CommandBarButtonItem
    Friend WithEvents Menu_View_Separator2 As NETXP.Controls.Bars.CommandBarSeparatorItem
    Friend WithEvents FilterToolbar_FiltersButton As NETXP.Controls.Bars.CommandBarButtonItem
    Friend WithEvents FilterToolbarSeparator3 As NETXP.Controls.Bars.CommandBarSeparatorItem
    Friend WithEvents FilterToolbar_DisableFiltersButton As NETXP.Controls.Bars.CommandBarButtonItem
    Friend WithEvents FilterToolbar_FiltersButton_HideNewsItemsWithoutAttachments As NETXP.Controls.Bars.CommandBarButtonItem
    Friend WithEvents Menu_View_Filters_HideNewsItemsWithoutAttachments As NETXP.Controls.Bars.CommandBarButtonItem
    Friend WithEvents SearchPanel As System.Windows.Forms.Panel
    Friend WithEvents SearchForLabel As System.Windows.Forms.Label
    Friend WithEvents ChannelsTab As System.Windows.Forms.PictureBox
    Friend WithEvents StickyNewsTab As System.Windows.Forms.PictureBox
    Friend WithEvents SearchTab As System.Windows.Forms.PictureBox
    Friend WithEvents TabsImageList As System.Windows.Forms.ImageList
    Friend WithEvents SearchTextbox As System.Windows.Forms.TextBox
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents StandardToolbar_ViewMode_Search As NETXP.Controls.Bars.CommandBarButtonItem
    Friend WithEvents QuickLinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents QuickLinkLabel2 As System.Windows.Forms.LinkLabel
    Friend WithEvents Menu_Help_OnlineHelp As NETXP.Controls.Bars.CommandBarButtonItem
    Friend WithEvents SearchButton As System.Windows.Forms.Button
    Friend WithEvents ChannelsContextMenu As NETXP.Controls.Bars.CommandContextMenu
    Friend WithEvents ItemsContextMenu As NETXP.Controls.Bars.CommandContextMenu
    Friend WithEvents ChannelsContextMenu_UpdateCurrentChannel As NETXP.Controls.Bars.CommandBarButtonItem
    Friend WithEvents ChannelsContextMenu_CopyChannelLink As NETXP.Controls.Bars.CommandBarButtonItem
    Friend WithEvents ChannelsContextMenu_MarkChannelAsRead As NETXP.Controls.Bars.CommandBarButtonItem
    Friend WithEvents ChannelsContextMenu_MarkChannelAsUnread As NETXP.Controls.Bars.CommandBarButtonItem
    Friend WithEvents ChannelsContextMenu_Separator1 As NETXP.Controls.Bars.CommandBarSeparatorItem
    Friend WithEvents ChannelsContextMenu_Separator2 As NETXP.Controls.Bars.CommandBarSeparatorItem
    Friend WithEvents ChannelsContextMenu_Separator3 As NETXP.Controls.Bars.CommandBarSeparatorItem
    Friend WithEvents ChannelsContextMenu_DeleteChannel As NETXP.Controls.Bars.CommandBarButtonItem
    Friend WithEvents ChannelsContextMenu_DeleteAllNewsItems As NETXP.Controls.Bars.CommandBarButtonItem
    Friend WithEvents ChannelsContextMenu_Separator4 As NETXP.Controls.Bars.CommandBarSeparatorItem
    Friend WithEvents ChannelsContextMenu_MoveChannel As NETXP.Controls.Bars.CommandBarButtonItem
    Friend WithEvents ChannelsContextMenu_Separator5 As NETXP.Controls.Bars.CommandBarSeparatorItem
    Friend WithEvents ChannelsContextMenu_ChannelProperties As NETXP.Controls.Bars.CommandBarButtonItem
    Friend WithEvents ItemsContextMenu_CopyNewsItemLink As NETXP.Controls.Bars.CommandBarButtonItem
    Friend WithEvents ItemsContextMenu_CopyToStickyNews As NETXP.Controls.Bars.CommandBarButtonItem
    Friend WithEvents ItemsContextMenu_Separator1 As NETXP.Controls.Bars.CommandBarSeparatorItem
    Friend WithEvents ItemsContextMenu_Separator2 As NETXP.Controls.Bars.CommandBarSeparatorItem
    Friend WithEvents ItemsContextMenu_MarkNewsItemsAsRead As NETXP.Controls.Bars.CommandBarButtonItem
    Friend WithEvents ItemsContextMenu_MarkNewsItemsAsUnread As NETXP.Controls.Bars.CommandBarButtonItem
    Friend WithEvents ItemsContextMenu_Separator3 As NETXP.Controls.Bars.CommandBarSeparatorItem
    Friend WithEvents ItemsContextMenu_DeleteNewsItems As NETXP.Controls.Bars.CommandBarButtonItem
    Friend WithEvents ItemsContextMenu_DeleteAllNewsItems As NETXP.Controls.Bars.CommandBarButtonItem
    Friend WithEvents StickyNewsCategoriesContextMenu As NETXP.Controls.Bars.CommandContextMenu

#End Region

End Class
