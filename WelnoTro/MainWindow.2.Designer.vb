Partial Class MainWindow
    Inherits System.Windows.Forms.Form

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
End Class
