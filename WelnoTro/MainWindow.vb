' The main window of a news-channel reader. Its load handler shows the first-launch wizard and the
' trial notice, then restores the view toggles, the sort and filter choices and the Preferences
' window's controls from the "Software\WelnoTro\Settings" path, fills the category lists and
' enables the form. RestoreChecked applies one saved Boolean to a menu item and any toolbar twin,
' so the two always agree. Closing leaves saving to the Preferences window, whose keys the load
' handler reads back. Both the form's and the right pane's Resize run one layout routine, which
' ends by calling the vertical splitter handler.
Imports RSS.Functions
Imports DB.Functions
Imports SaveLoadSettings.Functions
Imports AxSHDocVw
Imports SHDocVw
Imports NETXP.Controls.Bars
Imports System.ComponentModel
Imports System.Environment
Imports System.Threading
Imports Microsoft.Win32
Imports System.Drawing.Printing

Partial Public Class MainWindow
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Current mode string, set to "Channels" on every load and passed to
    ''' UpdateGUI.UpdateViewModeGUI, so a launch never starts in another mode.
    ''' </summary>
    Public ViewMode As String
    Public SearchQuery As String
    Public CopyToStickyNewsMenuItem() As CommandBarButtonItem

    ''' <summary>
    ''' The first run shows the Welcome wizard, an unregistered copy the trial information; then the
    ''' saved choices are restored, the lists filled and the window enabled. The window is disabled
    ''' here, not in the designer: under Mono a form that Application.Run shows keeps the native
    ''' state it was created with, so one created disabled never takes a click.
    ''' </summary>
    Private Sub MainWindow_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Enabled = False
        ' Icon(Type, String) loads "AppIcon.ico" from the resources embedded in this form's
        ' assembly, looked up relative to the form type's namespace. If the resource is renamed or
        ' moved to another namespace, this throws before anything else loads.
        Me.Icon = New System.Drawing.Icon(Me.GetType, "AppIcon.ico")

        ' The first launch is detected only by the absence of the WelnoTro folder under the local
        ' application-data folder. Deleting that folder brings the wizard back, and the wizard
        ' always runs before any setting below is read.
        If Not IO.Directory.Exists(GetFolderPath(SpecialFolder.LocalApplicationData) & "\WelnoTro\") Then
            Dim WelcomeWizard As New Welcome
            WelcomeWizard.ShowDialog()
            ' ShowDialog does not dispose the form it shows, so the wizard is released here once
            ' it closes.
            WelcomeWizard.Dispose()
        End If

        ' The copy counts as registered only when the decrypted "LicenseKey" setting equals the
        ' "LicenseName" setting exactly, as a string. Any other result shows the trial window
        ' before the main window is usable.
        If Register.DecryptLicenseKey(SaveLoadSettingsFunctions.LoadSettings.LoadSetting("LicenseKey", "", "Software\WelnoTro\Settings", False)) <> SaveLoadSettingsFunctions.LoadSettings.LoadSetting("LicenseName", "", "Software\WelnoTro\Settings", False) Then
            ' The 21-day trial that the item page's notice names, counted from the program file's date.
            Dim TrialWindow As New TrialInformation
            ' Days left are 21 minus the whole days between the executable's creation time and
            ' now, with negatives floored at 0. For example, a file created 5 days ago gives 16,
            ' and one created 30 days ago gives -9, which shows as 0. The number replaces the "??"
            ' placeholder in the label's designer text, so that text must contain "??".
            TrialWindow.OI_lblDaysLeft.Text = Replace(TrialWindow.OI_lblDaysLeft.Text, "??", CStr(Math.Max(0, 21 - DateDiff(DateInterval.Day, New IO.FileInfo(Application.ExecutablePath).CreationTime, Now))))
            TrialWindow.ShowDialog()
            TrialWindow.Dispose()
        End If

        ' The menu item's restored check decides whether the pane or toolbar on the next line is
        ' visible, so the two always start out matching.
        RestoreChecked("ShowLeftPanel", Menu_View_ShowLeftPanel)
        LeftPane.Visible = Menu_View_ShowLeftPanel.Checked
        RestoreChecked("ShowStandardToolbar", Menu_View_Toolbars_ShowStandardToolbar)
        StandardToolbar.Visible = Menu_View_Toolbars_ShowStandardToolbar.Checked
        RestoreChecked("ShowFilterToolbar", Menu_View_Toolbars_ShowFilterToolbar)
        FilterToolbar.Visible = Menu_View_Toolbars_ShowFilterToolbar.Checked
        ' From here on, a menu item and its filter-toolbar twin share one key. Both are set to the
        ' same saved value, and the menu item's designer state is the default when nothing has
        ' been saved yet.
        RestoreChecked("SortTitle", Menu_View_Sort_Title, FilterToolbar_SortButton_SortTitle)
        RestoreChecked("SortDate", Menu_View_Sort_Date, FilterToolbar_SortButton_SortDate)
        RestoreChecked("SortDescending", Menu_View_Sort_Descending, FilterToolbar_SortButton_SortDescending)
        RestoreChecked("HideReadNewsItems", Menu_View_Filters_HideReadNewsItems, FilterToolbar_FiltersButton_HideReadNewsItems)
        RestoreChecked("HideNewsItemsOlderThan1Day", Menu_View_Filters_HideNewsItemsOlderThan1Day, FilterToolbar_FiltersButton_HideNewsItemsOlderThan1Day)
        RestoreChecked("HideNewsItemsOlderThan1Week", Menu_View_Filters_HideNewsItemsOlderThan1Week, FilterToolbar_FiltersButton_HideNewsItemsOlderThan1Week)
        RestoreChecked("HideStickyNewsItems", Menu_View_Filters_HideStickyNewsItems, FilterToolbar_FiltersButton_HideStickyNewsItems)
        RestoreChecked("HideNewsItemsWithoutEnclosures", Menu_View_Filters_HideNewsItemsWithoutAttachments, FilterToolbar_FiltersButton_HideNewsItemsWithoutAttachments)
        ' These two keys each drive a single item, so the item's own designer state is the
        ' default.
        RestoreChecked("DisableFilters", FilterToolbar_DisableFiltersButton)
        RestoreChecked("WorkOffline", Menu_File_WorkOffline)

        ' The Preferences window's controls, from the keys that its SavePreferencesWindowSettings writes.
        With objPreferencesWindow
            ' For example, for "PW_chkGeneral_HideTrayIcon", InStr starts at position 4 and so
            ' skips the "_" after "PW". It finds the "_" at position 14, and Mid from 15 yields
            ' the key "HideTrayIcon". Each box's designer check is the default when its key is
            ' missing.
            For Each Setting As CheckBox In New CheckBox() {.PW_chkGeneral_HideTrayIcon, .PW_chkGeneral_ShowDesktopAlert, .PW_chkGeneral_RememberLastOpenedChannel, _
                    .PW_chkReading_SingleKeyReadingUsingSpacebar, .PW_chkReading_AutomaticallyGoToNextUnreadItem, .PW_chkReading_OpenItemLinkInsteadOfDescription, _
                    .PW_chkReading_AutomaticallyMarkChannelAsRead, .PW_chkAppearance_ShowGridLines, .PW_chkAdvanced_BlockAccessToUnsafeEnclosures}
                ' Each key is the control's name after its "PW_chkSection_" prefix.
                Setting.Checked = CBool(SaveLoadSettingsFunctions.LoadSettings.LoadSetting(Mid(Setting.Name, InStr(4, Setting.Name, "_") + 1), Setting.Checked, "Software\WelnoTro\Settings", False))
            Next
            ' The loaded value goes into the control's Decimal Value by implicit conversion.
            ' NumericUpDown raises ArgumentOutOfRangeException for any number outside its
            ' Minimum..Maximum range, so the saved value must stay within the designer's range.
            ' The control's current value is the default.
            .PW_Advanced_numMaximumNumberOfItems.Value = SaveLoadSettingsFunctions.LoadSettings.LoadSetting("MaximumNumberOfItems", .PW_Advanced_numMaximumNumberOfItems.Value, "Software\WelnoTro\Settings", False)
            .PW_Advanced_numUpdateFrequency.Value = SaveLoadSettingsFunctions.LoadSettings.LoadSetting("UpdateFrequency", .PW_Advanced_numUpdateFrequency.Value, "Software\WelnoTro\Settings", False)
            ' Saved as the checked positions, each followed by a comma ("0,3,"); with none checked the
            ' setting holds 0, which has no comma and so checks nothing.
            Dim Confirmations As String = CStr(SaveLoadSettingsFunctions.LoadSettings.LoadSetting("Confirmations", "None", "Software\WelnoTro\Settings", False))
            ' When the setting was never saved ("None"), the list keeps its designer checks.
            ' Otherwise every item is set below, and any position not listed is unchecked.
            If Confirmations <> "None" Then
                Dim Checked As String() = Split(Confirmations, ",")
                For i As Integer = 0 To .PW_lstGeneral_Confirmations.Items.Count - 1
                    ' Position i counts only when it appears before the last element of the split.
                    ' For "0,3," the split is {"0","3",""} and UBound is 2, so items 0 and 3 are
                    ' checked. A value without the trailing comma, such as "0,3", would check only
                    ' item 0.
                    .PW_lstGeneral_Confirmations.SetItemChecked(i, Array.IndexOf(Checked, CStr(i)) <> -1 And Array.IndexOf(Checked, CStr(i)) < UBound(Checked))
                Next
            End If
            ' This must follow the checkbox loop, so that the items list shows the restored
            ' gridline choice and not the designer default.
            ItemsList.GridLines = .PW_chkAppearance_ShowGridLines.Checked
        End With

        ' ImportData fills the channel-category combo and the sticky-news category menu before the
        ' view-mode GUI is set up for the starting mode.
        ImportData.PlaceCategoryListIntoComboBox(ChannelCategoriesCombo)
        ImportData.PlaceStickyNewsCategoryListIntoMenu()
        ViewMode = "Channels"
        UpdateGUI.UpdateViewModeGUI(ViewMode)

        ' The form is enabled again only after both modal dialogs have closed and every control
        ' has been restored, so no click can reach a half-restored window.
        Me.Enabled = True
        Me.WindowState = FormWindowState.Normal
    End Sub

    ''' <summary>Sets each item's check from the saved setting; the first item's check is the default.</summary>
    Private Sub RestoreChecked(ByVal Key As String, ByVal ParamArray Items() As CommandBarButtonItem)
        ' Items(0) must exist, because calling with no items raises IndexOutOfRangeException. The
        ' saved value passes through CBool, so it must be a Boolean or a string such as "True" or
        ' "False".
        Dim Checked As Boolean = CBool(SaveLoadSettingsFunctions.LoadSettings.LoadSetting(Key, Items(0).Checked, "Software\WelnoTro\Settings", False))
        ' All items get the same value, which keeps a menu item and its toolbar button in step
        ' even when they disagreed in the designer.
        For Each Item As CommandBarButtonItem In Items
            Item.Checked = Checked
        Next
    End Sub

    ''' <summary>
    ''' The Preferences window's Close button only hides it, so its settings are saved here.
    ''' </summary>
    Private Sub MainWindow_Closing(ByVal sender As Object, ByVal e As CancelEventArgs) Handles MyBase.Closing
        objPreferencesWindow.SavePreferencesWindowSettings()
    End Sub

    ''' <summary>
    ''' Keeps the items pane at ItemsPanePercentageUsed of the right pane, the items list, the page
    ''' and their headers filling their panes to the designer's margins (5 right, 8 and 9 below), and
    ''' the lists' second column filling their width, as the window or the right pane changes size.
    ''' </summary>
    Private Sub MainWindow_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize, RightPane.Resize
        ' Returns until ItemsPane has been created, so a resize that arrives earlier does nothing.
        If ItemsPane Is Nothing Then Exit Sub
        ' For example, a right pane 555 pixels high with ItemsPanePercentageUsed at 40 gives
        ' CInt(222.0), so the items pane is 222 pixels high. The browser pane is not sized here.
        ItemsPane.Height = CInt(RightPane.Height * ItemsPanePercentageUsed / 100)
        ItemsHeader.Width = ItemsPane.Width - ItemsHeader.Left - 5
        ' For example, an items pane 500 by 222 with the list at Left 8 and Top 30 gives a list of
        ' 487 by 184, keeping the 5-pixel right and 8-pixel bottom margins.
        ItemsList.Size = New Size(ItemsPane.Width - ItemsList.Left - 5, ItemsPane.Height - ItemsList.Top - 8)
        BrowserHeader.Width = BrowserPane.Width - BrowserHeader.Left - 5
        ' The browser uses a 9-pixel bottom margin, not the list's 8, matching its designer
        ' placement.
        BrowserControl.Size = New Size(BrowserPane.Width - BrowserControl.Left - 5, BrowserPane.Height - BrowserControl.Top - 9)
        ' Reuses the splitter handler to refit the lists' second columns. It receives Nothing as
        ' its event arguments, so that handler must not read them.
        VerticalSplitter_SplitterMoved(sender, Nothing)
    End Sub

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' The designer's container for non-control components, such as image lists and timers, so they
    ''' can be released with the form.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ItemsImageList As System.Windows.Forms.ImageList
    Friend WithEvents BrowserSeparator1 As NETXP.Controls.Bars.CommandBarSeparatorItem
    Friend WithEvents ItemIcon As System.Windows.Forms.ColumnHeader
    Friend WithEvents TWNPanel As System.Windows.Forms.StatusBarPanel
    Friend WithEvents ChannelsPanel As System.Windows.Forms.Panel
    Friend WithEvents ChannelsCategoryListPanel As System.Windows.Forms.Panel
    ''' <summary>
    ''' Sized by the resize handler to its pane minus the margins. Its GridLines come from the
    ''' Preferences window's ShowGridLines box at load.
    ''' </summary>
    Friend WithEvents ItemsList As System.Windows.Forms.ListView
    ''' <summary>
    ''' Filled by ImportData.PlaceCategoryListIntoComboBox during load, after the settings are
    ''' restored.
    ''' </summary>
    Friend WithEvents ChannelCategoriesCombo As System.Windows.Forms.ComboBox
    Friend WithEvents ChannelList As System.Windows.Forms.ListView
    Friend WithEvents ChannelTitle As System.Windows.Forms.ColumnHeader
    Friend WithEvents ItemPubDate As System.Windows.Forms.ColumnHeader
    Friend WithEvents StandardToolbarSeparator1 As NETXP.Controls.Bars.CommandBarSeparatorItem
    ''' <summary>
    ''' Its visibility follows the ShowFilterToolbar menu check restored at load.
    ''' </summary>
    Friend WithEvents FilterToolbar As NETXP.Controls.Bars.CommandBar
    Friend WithEvents StandardToolbarSeparator2 As NETXP.Controls.Bars.CommandBarSeparatorItem
    Friend WithEvents ItemTitle As System.Windows.Forms.ColumnHeader
    Friend WithEvents FilterToolbarSeparator1 As NETXP.Controls.Bars.CommandBarSeparatorItem
    Friend WithEvents BrowserSeparator2 As NETXP.Controls.Bars.CommandBarSeparatorItem
    Friend WithEvents ContentBlock As NETXP.Controls.TaskPane.XPTaskPaneGroup
    Friend WithEvents ContentSelectorPanel As System.Windows.Forms.Panel
    Friend WithEvents Menu_File_New As NETXP.Controls.Bars.CommandBarButtonItem
    Friend WithEvents HorizontalSplitter As System.Windows.Forms.Splitter
    Friend WithEvents Menu_File_New_NewChannel As NETXP.Controls.Bars.CommandBarButtonItem
    Friend WithEvents Menu_File_Seperator1 As NETXP.Controls.Bars.CommandBarSeparatorItem
    Friend WithEvents Menu_Edit_MarkAsReadUnread As NETXP.Controls.Bars.CommandBarButtonItem
    Friend WithEvents ItemsHeaderLabel As System.Windows.Forms.Label
    Friend WithEvents Menu_Edit_MarkAsReadUnread_Separator1 As NETXP.Controls.Bars.CommandBarSeparatorItem
    Friend WithEvents Menu_Edit_MarkAsReadUnread_Separator2 As NETXP.Controls.Bars.CommandBarSeparatorItem
    Friend WithEvents Menu_Edit_Delete As NETXP.Controls.Bars.CommandBarButtonItem
    Friend WithEvents BrowserHeaderLabel As System.Windows.Forms.Label
    Friend WithEvents Menu_Edit_Delete_Separator1 As NETXP.Controls.Bars.CommandBarSeparatorItem
    Friend WithEvents Menu_Edit_Delete_DeleteAllNewsItems As NETXP.Controls.Bars.CommandBarButtonItem
    Friend WithEvents BrowserToolbar As NETXP.Controls.Bars.CommandBar
    Friend WithEvents Menu_File_Update_UpdateAllChannels As NETXP.Controls.Bars.CommandBarButtonItem
    Friend WithEvents Menu_File_Update_UpdateCurrentChannel As NETXP.Controls.Bars.CommandBarButtonItem
    Friend WithEvents Menu_File_Seperator4 As NETXP.Controls.Bars.CommandBarSeparatorItem
    Friend WithEvents BrowserHeader As NETXP.Controls.TaskPane.XPTaskPane
    Friend WithEvents Menu_Edit_Separator1 As NETXP.Controls.Bars.CommandBarSeparatorItem
    ''' <summary>
    ''' Its width is kept at the items pane's width minus its Left and a 5-pixel right margin.
    ''' </summary>
    Friend WithEvents ItemsHeader As NETXP.Controls.TaskPane.XPTaskPane
    Friend WithEvents Menu_Edit_MarkAsReadUnread_MarkCategoryAsRead As NETXP.Controls.Bars.CommandBarButtonItem
    Friend WithEvents Menu_Edit_MarkAsReadUnread_MarkChannelAsRead As NETXP.Controls.Bars.CommandBarButtonItem
    Friend WithEvents BrowserPane As System.Windows.Forms.Panel
    Friend WithEvents Menu_View_Filters_Separator1 As NETXP.Controls.Bars.CommandBarSeparatorItem
    ''' <summary>
    ''' Its height is derived from RightPane's height on every resize, as a percentage of it.
    ''' </summary>
    Friend WithEvents ItemsPane As System.Windows.Forms.Panel
    Friend WithEvents Menu_Edit_MarkAsReadUnread_MarkChannelAsUnread As NETXP.Controls.Bars.CommandBarButtonItem
    Friend WithEvents QuickTasksBlock As NETXP.Controls.TaskPane.XPTaskPaneGroup
    ''' <summary>
    ''' Its Resize is handled by the same routine as the form's, so moving a splitter that changes
    ''' this pane also re-lays out the items and browser panes.
    ''' </summary>
    Friend WithEvents RightPane As System.Windows.Forms.Panel
    ''' <summary>
    ''' Shown or hidden at load from the ShowLeftPanel setting, through its menu item's check.
    ''' </summary>
    Friend WithEvents LeftPane As NETXP.Controls.TaskPane.XPTaskPane
    Friend WithEvents VerticalSplitter As System.Windows.Forms.Splitter
    Friend WithEvents StatusBar As NETXP.Controls.Bars.StatusBar
    ''' <summary>
    ''' Its visibility follows the ShowStandardToolbar menu check restored at load.
    ''' </summary>
    Friend WithEvents StandardToolbar As NETXP.Controls.Bars.CommandBar
    Friend WithEvents Menu_File As NETXP.Controls.Bars.CommandBarButtonItem
    Friend WithEvents Menu_File_Exit As NETXP.Controls.Bars.CommandBarButtonItem
    Friend WithEvents CommandBarDockBottom As NETXP.Controls.Bars.CommandBarDock
    Friend WithEvents CommandBarDockTop As NETXP.Controls.Bars.CommandBarDock
    ''' <summary>
    ''' Its check is both the saved value and what decides FilterToolbar's visibility at load.
    ''' </summary>
    Friend WithEvents Menu_View_Toolbars_ShowFilterToolbar As NETXP.Controls.Bars.CommandBarButtonItem
    Friend WithEvents CommandBarDockRight As NETXP.Controls.Bars.CommandBarDock
    Friend WithEvents CommandBarDockLeft As NETXP.Controls.Bars.CommandBarDock
    Friend WithEvents Menu_View_Toolbars_ShowStandardToolbar As NETXP.Controls.Bars.CommandBarButtonItem
    Friend WithEvents Menu_View_Next_NextUnreadNewsItem As NETXP.Controls.Bars.CommandBarButtonItem
    Friend WithEvents Menu_View_Next_NextNewsItem As NETXP.Controls.Bars.CommandBarButtonItem
    Friend WithEvents Menu_Help_About As NETXP.Controls.Bars.CommandBarButtonItem
    Friend WithEvents Menu_View_Next_NextChannel As NETXP.Controls.Bars.CommandBarButtonItem
    Friend WithEvents Menu_View_Next_NextCategory As NETXP.Controls.Bars.CommandBarButtonItem
    Friend WithEvents Browser_GoButton As NETXP.Controls.Bars.CommandBarButtonItem
    Friend WithEvents Browser_AddressBar As NETXP.Controls.Bars.CommandBarComboItem
    Friend WithEvents BrowserSeparator3 As NETXP.Controls.Bars.CommandBarSeparatorItem
    Friend WithEvents MenuBar As NETXP.Controls.Bars.CommandBar
    Friend WithEvents CommandBarManager As NETXP.Controls.Bars.CommandBarManager
    Friend WithEvents Menu_Help_CheckForUpdates As NETXP.Controls.Bars.CommandBarButtonItem
    Friend WithEvents Menu_Help_Separator2 As NETXP.Controls.Bars.CommandBarSeparatorItem
    Friend WithEvents Menu_Help_Register As NETXP.Controls.Bars.CommandBarButtonItem
    Friend WithEvents Menu_Help_Separator1 As NETXP.Controls.Bars.CommandBarSeparatorItem
    ''' <summary>
    ''' The ActiveX web browser wrapper that shows the item page. The resize handler gives it the
    ''' browser pane's size minus a 5-pixel right and 9-pixel bottom margin.
    ''' </summary>
    Friend WithEvents BrowserControl As AxSHDocVw.AxWebBrowser
    ''' <summary>
    ''' Its restored check sets LeftPane's visibility at load.
    ''' </summary>
    Friend WithEvents Menu_View_ShowLeftPanel As NETXP.Controls.Bars.CommandBarButtonItem
    Friend WithEvents ItemsContextMenu_Separator4 As NETXP.Controls.Bars.CommandBarSeparatorItem
    Friend WithEvents Menu_View_Separator4 As NETXP.Controls.Bars.CommandBarSeparatorItem
    Friend WithEvents Menu_View_ChannelNewsPaper As NETXP.Controls.Bars.CommandBarButtonItem
    Friend WithEvents Menu_View_Separator3 As NETXP.Controls.Bars.CommandBarSeparatorItem
    Friend WithEvents ItemsContextMenu_DeleteFromStickyNews As NETXP.Controls.Bars.CommandBarButtonItem
    Friend WithEvents StickyNewsCategoriesContextMenu_RenameStickyNewsCategory As NETXP.Controls.Bars.CommandBarButtonItem
    Friend WithEvents CommandBarSeparatorItem2 As NETXP.Controls.Bars.CommandBarSeparatorItem
    Friend WithEvents StickyNewsCategoriesContextMenu_DeleteStickyNewsCategory As NETXP.Controls.Bars.CommandBarButtonItem
    Friend WithEvents StickyNewsCategoriesContextMenu_MarkStickyNewsCategoryAsUnread As NETXP.Controls.Bars.CommandBarButtonItem
    Friend WithEvents StickyNewsCategoriesContextMenu_MarkStickyNewsCategoryAsRead As NETXP.Controls.Bars.CommandBarButtonItem
    Friend WithEvents CommandBarSeparatorItem1 As NETXP.Controls.Bars.CommandBarSeparatorItem
    Friend WithEvents Menu_View_Filters As NETXP.Controls.Bars.CommandBarButtonItem
    Friend WithEvents StickyNewsPanel As System.Windows.Forms.Panel
    Friend WithEvents FilterToolbar_SortButton As NETXP.Controls.Bars.CommandBarButtonItem
    Friend WithEvents FilterToolbar_CategoriesCombo As NETXP.Controls.Bars.CommandBarComboItem
    Friend WithEvents FilterToolbar_CategoryLabel As NETXP.Controls.Bars.CommandBarLabelItem
    Friend WithEvents StandardToolbar_ViewModeButton As NETXP.Controls.Bars.CommandBarButtonItem
    Friend WithEvents StandardToolbar_NewButton_NewChannel As NETXP.Controls.Bars.CommandBarButtonItem
    Friend WithEvents StandardToolbar_NewButton_NewStickyNewsCategory As NETXP.Controls.Bars.CommandBarButtonItem
    Friend WithEvents StandardToolbar_NewButton_NewCategory As NETXP.Controls.Bars.CommandBarButtonItem
    Friend WithEvents StandardToolbar_NewButton As NETXP.Controls.Bars.CommandBarButtonItem
    Friend WithEvents StandardToolbar_UpdateButton_UpdateAllChannels As NETXP.Controls.Bars.CommandBarButtonItem
    Friend WithEvents StandardToolbar_UpdateButton_UpdateCurrentChannel As NETXP.Controls.Bars.CommandBarButtonItem
    Friend WithEvents StandardToolbar_UpdateButton As NETXP.Controls.Bars.CommandBarButtonItem
    Friend WithEvents Menu_View_Next_Separator2 As NETXP.Controls.Bars.CommandBarSeparatorItem
    Friend WithEvents Menu_View_Next_Separator1 As NETXP.Controls.Bars.CommandBarSeparatorItem
    Friend WithEvents Menu_View_Previous_Separator2 As NETXP.Controls.Bars.CommandBarSeparatorItem
    Friend WithEvents Menu_View_Previous_Separator1 As NETXP.Controls.Bars.CommandBarSeparatorItem
    Friend WithEvents Menu_View_Previous_PreviousNewsItem As NETXP.Controls.Bars.CommandBarButtonItem
    Friend WithEvents Menu_View_Previous_PreviousChannel As NETXP.Controls.Bars.CommandBarButtonItem
    Friend WithEvents Menu_View_Previous_PreviousStickyNewsCategory As NETXP.Controls.Bars.CommandBarButtonItem
    Friend WithEvents Menu_View_Previous_PreviousCategory As NETXP.Controls.Bars.CommandBarButtonItem
    Friend WithEvents FilterToolbar_FiltersButton_Separator2 As NETXP.Controls.Bars.CommandBarSeparatorItem
    Friend WithEvents FilterToolbar_FiltersButton_Separator1 As NETXP.Controls.Bars.CommandBarSeparatorItem
    Friend WithEvents FilterToolbar_FiltersButton_HideStickyNewsItems As NETXP.Controls.Bars.CommandBarButtonItem
    Friend WithEvents FilterToolbar_FiltersButton_HideNewsItemsOlderThan1Week As NETXP.Controls.Bars.CommandBarButtonItem
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents FilterToolbar_FiltersButton_HideNewsItemsOlderThan1Day As NETXP.Controls.Bars.CommandBarButtonItem
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents StickyNewsCategoryList As System.Windows.Forms.ListView
    Friend WithEvents StickyNewsImageList As System.Windows.Forms.ImageList
    Friend WithEvents Menu_File_New_NewCategory As NETXP.Controls.Bars.CommandBarButtonItem
    Friend WithEvents StandardToolbar_ViewMode_Channels As NETXP.Controls.Bars.CommandBarButtonItem
    Friend WithEvents StandardToolbar_ViewMode_StickyNews As NETXP.Controls.Bars.CommandBarButtonItem
    ''' <summary>
    ''' Toolbar twin of Menu_View_Filters_HideReadNewsItems; both are restored from the
    ''' "HideReadNewsItems" key.
    ''' </summary>
    Friend WithEvents FilterToolbar_FiltersButton_HideReadNewsItems As NETXP.Controls.Bars.CommandBarButtonItem
    Friend WithEvents Menu_Edit_CopyToStickyNews As NETXP.Controls.Bars.CommandBarButtonItem
    Friend WithEvents Menu_View_ChannelProperties As NETXP.Controls.Bars.CommandBarButtonItem
    Friend WithEvents Menu_Edit_Separator5 As NETXP.Controls.Bars.CommandBarSeparatorItem
    Friend WithEvents Menu_Edit_Preferences As NETXP.Controls.Bars.CommandBarButtonItem
    Friend WithEvents Menu_Edit_Delete_Separator2 As NETXP.Controls.Bars.CommandBarSeparatorItem
    Friend WithEvents Menu_Edit_Delete_Separator3 As NETXP.Controls.Bars.CommandBarSeparatorItem
    Friend WithEvents Menu_Edit_Delete_DeleteFromStickyNews As NETXP.Controls.Bars.CommandBarButtonItem
    Friend WithEvents Menu_Edit_Delete_DeleteStickyNewsCategory As NETXP.Controls.Bars.CommandBarButtonItem
    Friend WithEvents Menu_Edit_RenameStickyNewsCategory As NETXP.Controls.Bars.CommandBarButtonItem
    Friend WithEvents FilterToolbar_SortButton_Separator1 As NETXP.Controls.Bars.CommandBarSeparatorItem
    Friend WithEvents Menu_File_New_NewStickyNewsCategory As NETXP.Controls.Bars.CommandBarButtonItem
    Friend WithEvents Menu_View_Next_NextStickyNewsCategory As NETXP.Controls.Bars.CommandBarButtonItem
    Friend WithEvents Menu_Edit_MarkAsReadUnread_MarkStickyNewsCategoryAsUnread As NETXP.Controls.Bars.CommandBarButtonItem
    Friend WithEvents Menu_Edit_MarkAsReadUnread_MarkStickyNewsCategoryAsRead As NETXP.Controls.Bars.CommandBarButtonItem
    Friend WithEvents Menu_View_Previous As NETXP.Controls.Bars.CommandBarButtonItem
    Friend WithEvents Menu_View_Sort As NETXP.Controls.Bars.CommandBarButtonItem
    Friend WithEvents FilterToolbarSeparator2 As NETXP.Controls.Bars.CommandBarSeparatorItem
    Friend WithEvents Menu_View_Filters_HideNewsItemsOlderThan1Week As NETXP.Controls.Bars.CommandBarButtonItem
    ''' <summary>
    ''' Shares the "HideReadNewsItems" key with its filter-toolbar twin, and this item's designer
    ''' check is the default for both.
    ''' </summary>
    Friend WithEvents Menu_View_Filters_HideReadNewsItems As NETXP.Controls.Bars.CommandBarButtonItem
    Friend WithEvents Menu_View_Filters_HideNewsItemsOlderThan1Day As NETXP.Controls.Bars.CommandBarButtonItem
    Friend WithEvents Menu_View_Filters_Separator2 As NETXP.Controls.Bars.CommandBarSeparatorItem
    ''' <summary>
    ''' Shares the "HideStickyNewsItems" key with FilterToolbar_FiltersButton_HideStickyNewsItems.
    ''' </summary>
    Friend WithEvents Menu_View_Filters_HideStickyNewsItems As NETXP.Controls.Bars.CommandBarButtonItem
    ''' <summary>
    ''' Restored from "SortDescending" together with Menu_View_Sort_Descending, which supplies the
    ''' default.
    ''' </summary>
    Friend WithEvents FilterToolbar_SortButton_SortDescending As NETXP.Controls.Bars.CommandBarButtonItem
    ''' <summary>
    ''' Restored from "SortTitle" together with FilterToolbar_SortButton_SortTitle. The menu item's
    ''' designer check is the default for both.
    ''' </summary>
    Friend WithEvents Menu_View_Sort_Title As NETXP.Controls.Bars.CommandBarButtonItem
    ''' <summary>
    ''' Restored from "SortDate" together with FilterToolbar_SortButton_SortDate.
    ''' </summary>
    Friend WithEvents Menu_View_Sort_Date As NETXP.Controls.Bars.CommandBarButtonItem
    Friend WithEvents Menu_View_Sort_Separator1 As NETXP.Controls.Bars.CommandBarSeparatorItem
    ''' <summary>
    ''' Shares the "SortDescending" key with its toolbar twin.
    ''' </summary>
    Friend WithEvents Menu_View_Sort_Descending As NETXP.Controls.Bars.CommandBarButtonItem
    Friend WithEvents FilterToolbar_SortButton_SortTitle As NETXP.Controls.Bars.CommandBarButtonItem
    Friend WithEvents UpdateTimer As System.Windows.Forms.Timer
    ''' <summary>
    ''' Toolbar twin of Menu_View_Sort_Date, set from the same saved "SortDate" value at load.
    ''' </summary>
    Friend WithEvents FilterToolbar_SortButton_SortDate As NETXP.Controls.Bars.CommandBarButtonItem

#End Region
End Class
