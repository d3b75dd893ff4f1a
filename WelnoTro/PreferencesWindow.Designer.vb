Partial Class PreferencesWindow
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents TabControl As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents PW_cmdClose As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(PreferencesWindow))
        Me.TabControl = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.PW_chkGeneral_ShowDesktopAlert = New System.Windows.Forms.CheckBox
        Me.PW_lstGeneral_Confirmations = New System.Windows.Forms.CheckedListBox
        Me.PW_lblGeneral_Confirmations = New System.Windows.Forms.Label
        Me.PW_chkGeneral_RememberLastOpenedChannel = New System.Windows.Forms.CheckBox
        Me.PW_lblGeneral_Miscellaneous = New System.Windows.Forms.Label
        Me.PW_lblGeneral_TrayApp = New System.Windows.Forms.Label
        Me.PW_chkGeneral_HideTrayIcon = New System.Windows.Forms.CheckBox
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.PW_chkReading_AutomaticallyMarkChannelAsRead = New System.Windows.Forms.CheckBox
        Me.PW_lblReading_WhenSwitchingBetweenChannels = New System.Windows.Forms.Label
        Me.PW_chkReading_OpenItemLinkInsteadOfDescription = New System.Windows.Forms.CheckBox
        Me.PW_lblReading_WhenSelectingANewsItem = New System.Windows.Forms.Label
        Me.PW_chkReading_AutomaticallyGoToNextUnreadItem = New System.Windows.Forms.CheckBox
        Me.PW_chkReading_SingleKeyReadingUsingSpacebar = New System.Windows.Forms.CheckBox
        Me.PW_lblReading_Keyboard = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.PW_chkAppearance_ShowGridLines = New System.Windows.Forms.CheckBox
        Me.PW_lblAppearance_ItemsList = New System.Windows.Forms.Label
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.PW_chkAdvanced_AlwaysUseExternalBrowserForHyperlinks = New System.Windows.Forms.CheckBox
        Me.PW_lblAdvanced_Browsing = New System.Windows.Forms.Label
        Me.PW_chkAdvanced_BlockAccessToUnsafeEnclosures = New System.Windows.Forms.CheckBox
        Me.PW_lblAdvanced_Enclosures = New System.Windows.Forms.Label
        Me.PW_Advanced_numUpdateFrequency = New System.Windows.Forms.NumericUpDown
        Me.PW_lblAdvanced_UpdateFrequency = New System.Windows.Forms.Label
        Me.PW_Advanced_numMaximumNumberOfItems = New System.Windows.Forms.NumericUpDown
        Me.PW_lblAdvanced_MaximumNumberOfItemsPerChannel = New System.Windows.Forms.Label
        Me.PW_lblAdvanced_DefaultChannelSettings = New System.Windows.Forms.Label
        Me.PW_cmdClose = New System.Windows.Forms.Button
        Me.NC_pnlWizardBackground = New System.Windows.Forms.Panel
        Me.NC_picWizardImage = New System.Windows.Forms.PictureBox
        Me.NC_lblWizardTitle = New System.Windows.Forms.Label
        Me.NC_lblWizardSubtitle = New System.Windows.Forms.Label
        Me.TabControl.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        CType(Me.PW_Advanced_numUpdateFrequency, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PW_Advanced_numMaximumNumberOfItems, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.NC_pnlWizardBackground.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl
        '
        Me.TabControl.Controls.Add(Me.TabPage1)
        Me.TabControl.Controls.Add(Me.TabPage3)
        Me.TabControl.Controls.Add(Me.TabPage2)
        Me.TabControl.Controls.Add(Me.TabPage4)
        Me.TabControl.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl.HotTrack = True
        Me.TabControl.Location = New System.Drawing.Point(8, 72)
        Me.TabControl.Name = "TabControl"
        Me.TabControl.SelectedIndex = 0
        Me.TabControl.Size = New System.Drawing.Size(376, 288)
        Me.TabControl.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.PW_chkGeneral_ShowDesktopAlert)
        Me.TabPage1.Controls.Add(Me.PW_lstGeneral_Confirmations)
        Me.TabPage1.Controls.Add(Me.PW_lblGeneral_Confirmations)
        Me.TabPage1.Controls.Add(Me.PW_chkGeneral_RememberLastOpenedChannel)
        Me.TabPage1.Controls.Add(Me.PW_lblGeneral_Miscellaneous)
        Me.TabPage1.Controls.Add(Me.PW_lblGeneral_TrayApp)
        Me.TabPage1.Controls.Add(Me.PW_chkGeneral_HideTrayIcon)
        Me.TabPage1.Location = New System.Drawing.Point(4, 25)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(368, 259)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "General"
        '
        'PW_chkGeneral_ShowDesktopAlert
        '
        Me.PW_chkGeneral_ShowDesktopAlert.Location = New System.Drawing.Point(24, 52)
        Me.PW_chkGeneral_ShowDesktopAlert.Name = "PW_chkGeneral_ShowDesktopAlert"
        Me.PW_chkGeneral_ShowDesktopAlert.Size = New System.Drawing.Size(328, 16)
        Me.PW_chkGeneral_ShowDesktopAlert.TabIndex = 10
        Me.PW_chkGeneral_ShowDesktopAlert.Text = "Show Desktop Alert"
        '
        'PW_lstGeneral_Confirmations
        '
        Me.PW_lstGeneral_Confirmations.CheckOnClick = True
        Me.PW_lstGeneral_Confirmations.Items.AddRange(New Object() {"Mark Category as Read/Unread", "Mark Channel as Read/Unread", "Mark Item(s) as Read/Unread", "Delete Category", "Delete Channel", "Delete News Item(s)", "Delete from StickyNews"})
        Me.PW_lstGeneral_Confirmations.Location = New System.Drawing.Point(24, 104)
        Me.PW_lstGeneral_Confirmations.Name = "PW_lstGeneral_Confirmations"
        Me.PW_lstGeneral_Confirmations.Size = New System.Drawing.Size(336, 58)
        Me.PW_lstGeneral_Confirmations.TabIndex = 7
        '
        'PW_lblGeneral_Confirmations
        '
        Me.PW_lblGeneral_Confirmations.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PW_lblGeneral_Confirmations.ForeColor = System.Drawing.Color.Navy
        Me.PW_lblGeneral_Confirmations.Location = New System.Drawing.Point(8, 80)
        Me.PW_lblGeneral_Confirmations.Name = "PW_lblGeneral_Confirmations"
        Me.PW_lblGeneral_Confirmations.Size = New System.Drawing.Size(344, 16)
        Me.PW_lblGeneral_Confirmations.TabIndex = 6
        Me.PW_lblGeneral_Confirmations.Text = "Confirmations"
        '
        'PW_chkGeneral_RememberLastOpenedChannel
        '
        Me.PW_chkGeneral_RememberLastOpenedChannel.Location = New System.Drawing.Point(24, 200)
        Me.PW_chkGeneral_RememberLastOpenedChannel.Name = "PW_chkGeneral_RememberLastOpenedChannel"
        Me.PW_chkGeneral_RememberLastOpenedChannel.Size = New System.Drawing.Size(328, 16)
        Me.PW_chkGeneral_RememberLastOpenedChannel.TabIndex = 9
        Me.PW_chkGeneral_RememberLastOpenedChannel.Text = "Remember last opened channel"
        '
        'PW_lblGeneral_Miscellaneous
        '
        Me.PW_lblGeneral_Miscellaneous.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PW_lblGeneral_Miscellaneous.ForeColor = System.Drawing.Color.Navy
        Me.PW_lblGeneral_Miscellaneous.Location = New System.Drawing.Point(16, 176)
        Me.PW_lblGeneral_Miscellaneous.Name = "PW_lblGeneral_Miscellaneous"
        Me.PW_lblGeneral_Miscellaneous.Size = New System.Drawing.Size(344, 16)
        Me.PW_lblGeneral_Miscellaneous.TabIndex = 8
        Me.PW_lblGeneral_Miscellaneous.Text = "Miscellaneous"
        '
        'PW_lblGeneral_TrayApp
        '
        Me.PW_lblGeneral_TrayApp.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PW_lblGeneral_TrayApp.ForeColor = System.Drawing.Color.Navy
        Me.PW_lblGeneral_TrayApp.Location = New System.Drawing.Point(8, 8)
        Me.PW_lblGeneral_TrayApp.Name = "PW_lblGeneral_TrayApp"
        Me.PW_lblGeneral_TrayApp.Size = New System.Drawing.Size(344, 16)
        Me.PW_lblGeneral_TrayApp.TabIndex = 1
        Me.PW_lblGeneral_TrayApp.Text = "Tray Application"
        '
        'PW_chkGeneral_HideTrayIcon
        '
        Me.PW_chkGeneral_HideTrayIcon.Location = New System.Drawing.Point(24, 32)
        Me.PW_chkGeneral_HideTrayIcon.Name = "PW_chkGeneral_HideTrayIcon"
        Me.PW_chkGeneral_HideTrayIcon.Size = New System.Drawing.Size(328, 16)
        Me.PW_chkGeneral_HideTrayIcon.TabIndex = 0
        Me.PW_chkGeneral_HideTrayIcon.Text = "Hide Tray Icon"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.PW_chkReading_SingleKeyReadingUsingSpacebar)
        Me.TabPage3.Controls.Add(Me.PW_chkReading_AutomaticallyMarkChannelAsRead)
        Me.TabPage3.Controls.Add(Me.PW_lblReading_WhenSwitchingBetweenChannels)
        Me.TabPage3.Controls.Add(Me.PW_chkReading_OpenItemLinkInsteadOfDescription)
        Me.TabPage3.Controls.Add(Me.PW_lblReading_WhenSelectingANewsItem)
        Me.TabPage3.Controls.Add(Me.PW_lblReading_Keyboard)
        Me.TabPage3.Controls.Add(Me.PW_chkReading_AutomaticallyGoToNextUnreadItem)
        Me.TabPage3.Location = New System.Drawing.Point(4, 25)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(368, 259)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Reading"
        '
        'PW_chkReading_AutomaticallyMarkChannelAsRead
        '
        Me.PW_chkReading_AutomaticallyMarkChannelAsRead.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PW_chkReading_AutomaticallyMarkChannelAsRead.Location = New System.Drawing.Point(24, 168)
        Me.PW_chkReading_AutomaticallyMarkChannelAsRead.Name = "PW_chkReading_AutomaticallyMarkChannelAsRead"
        Me.PW_chkReading_AutomaticallyMarkChannelAsRead.Size = New System.Drawing.Size(328, 16)
        Me.PW_chkReading_AutomaticallyMarkChannelAsRead.TabIndex = 8
        Me.PW_chkReading_AutomaticallyMarkChannelAsRead.Text = "Automatically Mark Channel as Read"
        '
        'PW_lblReading_WhenSwitchingBetweenChannels
        '
        Me.PW_lblReading_WhenSwitchingBetweenChannels.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PW_lblReading_WhenSwitchingBetweenChannels.ForeColor = System.Drawing.Color.Navy
        Me.PW_lblReading_WhenSwitchingBetweenChannels.Location = New System.Drawing.Point(8, 144)
        Me.PW_lblReading_WhenSwitchingBetweenChannels.Name = "PW_lblReading_WhenSwitchingBetweenChannels"
        Me.PW_lblReading_WhenSwitchingBetweenChannels.Size = New System.Drawing.Size(344, 16)
        Me.PW_lblReading_WhenSwitchingBetweenChannels.TabIndex = 7
        Me.PW_lblReading_WhenSwitchingBetweenChannels.Text = "When switching between Channels..."
        '
        'PW_chkReading_OpenItemLinkInsteadOfDescription
        '
        Me.PW_chkReading_OpenItemLinkInsteadOfDescription.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PW_chkReading_OpenItemLinkInsteadOfDescription.Location = New System.Drawing.Point(24, 112)
        Me.PW_chkReading_OpenItemLinkInsteadOfDescription.Name = "PW_chkReading_OpenItemLinkInsteadOfDescription"
        Me.PW_chkReading_OpenItemLinkInsteadOfDescription.Size = New System.Drawing.Size(328, 16)
        Me.PW_chkReading_OpenItemLinkInsteadOfDescription.TabIndex = 6
        Me.PW_chkReading_OpenItemLinkInsteadOfDescription.Text = "Open Item Link instead of Description"
        '
        'PW_lblReading_WhenSelectingANewsItem
        '
        Me.PW_lblReading_WhenSelectingANewsItem.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PW_lblReading_WhenSelectingANewsItem.ForeColor = System.Drawing.Color.Navy
        Me.PW_lblReading_WhenSelectingANewsItem.Location = New System.Drawing.Point(8, 88)
        Me.PW_lblReading_WhenSelectingANewsItem.Name = "PW_lblReading_WhenSelectingANewsItem"
        Me.PW_lblReading_WhenSelectingANewsItem.Size = New System.Drawing.Size(344, 16)
        Me.PW_lblReading_WhenSelectingANewsItem.TabIndex = 5
        Me.PW_lblReading_WhenSelectingANewsItem.Text = "When selecting a News Item..."
        '
        'PW_chkReading_AutomaticallyGoToNextUnreadItem
        '
        Me.PW_chkReading_AutomaticallyGoToNextUnreadItem.Enabled = False
        Me.PW_chkReading_AutomaticallyGoToNextUnreadItem.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PW_chkReading_AutomaticallyGoToNextUnreadItem.Location = New System.Drawing.Point(42, 56)
        Me.PW_chkReading_AutomaticallyGoToNextUnreadItem.Name = "PW_chkReading_AutomaticallyGoToNextUnreadItem"
        Me.PW_chkReading_AutomaticallyGoToNextUnreadItem.Size = New System.Drawing.Size(304, 18)
        Me.PW_chkReading_AutomaticallyGoToNextUnreadItem.TabIndex = 4
        Me.PW_chkReading_AutomaticallyGoToNextUnreadItem.Text = "Automatically go to next unread item"
        '
        'PW_chkReading_SingleKeyReadingUsingSpacebar
        '
        Me.PW_chkReading_SingleKeyReadingUsingSpacebar.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PW_chkReading_SingleKeyReadingUsingSpacebar.Location = New System.Drawing.Point(24, 32)
        Me.PW_chkReading_SingleKeyReadingUsingSpacebar.Name = "PW_chkReading_SingleKeyReadingUsingSpacebar"
        Me.PW_chkReading_SingleKeyReadingUsingSpacebar.Size = New System.Drawing.Size(328, 16)
        Me.PW_chkReading_SingleKeyReadingUsingSpacebar.TabIndex = 3
        Me.PW_chkReading_SingleKeyReadingUsingSpacebar.Text = "Single key reading using space bar"
        '
        'PW_lblReading_Keyboard
        '
        Me.PW_lblReading_Keyboard.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PW_lblReading_Keyboard.ForeColor = System.Drawing.Color.Navy
        Me.PW_lblReading_Keyboard.Location = New System.Drawing.Point(8, 8)
        Me.PW_lblReading_Keyboard.Name = "PW_lblReading_Keyboard"
        Me.PW_lblReading_Keyboard.Size = New System.Drawing.Size(344, 16)
        Me.PW_lblReading_Keyboard.TabIndex = 2
        Me.PW_lblReading_Keyboard.Text = "Keyboard"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.PW_chkAppearance_ShowGridLines)
        Me.TabPage2.Controls.Add(Me.PW_lblAppearance_ItemsList)
        Me.TabPage2.Location = New System.Drawing.Point(4, 25)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(368, 259)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Appearance"
        '
        'PW_chkAppearance_ShowGridLines
        '
        Me.PW_chkAppearance_ShowGridLines.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PW_chkAppearance_ShowGridLines.Location = New System.Drawing.Point(24, 32)
        Me.PW_chkAppearance_ShowGridLines.Name = "PW_chkAppearance_ShowGridLines"
        Me.PW_chkAppearance_ShowGridLines.Size = New System.Drawing.Size(328, 16)
        Me.PW_chkAppearance_ShowGridLines.TabIndex = 0
        Me.PW_chkAppearance_ShowGridLines.Text = "Show Gridlines"
        '
        'PW_lblAppearance_ItemsList
        '
        Me.PW_lblAppearance_ItemsList.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PW_lblAppearance_ItemsList.ForeColor = System.Drawing.Color.Navy
        Me.PW_lblAppearance_ItemsList.Location = New System.Drawing.Point(8, 8)
        Me.PW_lblAppearance_ItemsList.Name = "PW_lblAppearance_ItemsList"
        Me.PW_lblAppearance_ItemsList.Size = New System.Drawing.Size(344, 16)
        Me.PW_lblAppearance_ItemsList.TabIndex = 0
        Me.PW_lblAppearance_ItemsList.Text = "Items List"
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.PW_chkAdvanced_AlwaysUseExternalBrowserForHyperlinks)
        Me.TabPage4.Controls.Add(Me.PW_lblAdvanced_Browsing)
        Me.TabPage4.Controls.Add(Me.PW_chkAdvanced_BlockAccessToUnsafeEnclosures)
        Me.TabPage4.Controls.Add(Me.PW_lblAdvanced_Enclosures)
        Me.TabPage4.Controls.Add(Me.PW_Advanced_numUpdateFrequency)
        Me.TabPage4.Controls.Add(Me.PW_lblAdvanced_UpdateFrequency)
        Me.TabPage4.Controls.Add(Me.PW_Advanced_numMaximumNumberOfItems)
        Me.TabPage4.Controls.Add(Me.PW_lblAdvanced_MaximumNumberOfItemsPerChannel)
        Me.TabPage4.Controls.Add(Me.PW_lblAdvanced_DefaultChannelSettings)
        Me.TabPage4.Location = New System.Drawing.Point(4, 25)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(368, 259)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Advanced"
        '
        'PW_chkAdvanced_AlwaysUseExternalBrowserForHyperlinks
        '
        Me.PW_chkAdvanced_AlwaysUseExternalBrowserForHyperlinks.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PW_chkAdvanced_AlwaysUseExternalBrowserForHyperlinks.Location = New System.Drawing.Point(20, 176)
        Me.PW_chkAdvanced_AlwaysUseExternalBrowserForHyperlinks.Name = "PW_chkAdvanced_AlwaysUseExternalBrowserForHyperlinks"
        Me.PW_chkAdvanced_AlwaysUseExternalBrowserForHyperlinks.Size = New System.Drawing.Size(328, 16)
        Me.PW_chkAdvanced_AlwaysUseExternalBrowserForHyperlinks.TabIndex = 17
        Me.PW_chkAdvanced_AlwaysUseExternalBrowserForHyperlinks.Text = "Always use external browser for hyperlinks"
        Me.PW_chkAdvanced_AlwaysUseExternalBrowserForHyperlinks.Visible = False
        '
        'PW_lblAdvanced_Browsing
        '
        Me.PW_lblAdvanced_Browsing.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PW_lblAdvanced_Browsing.ForeColor = System.Drawing.Color.Navy
        Me.PW_lblAdvanced_Browsing.Location = New System.Drawing.Point(8, 152)
        Me.PW_lblAdvanced_Browsing.Name = "PW_lblAdvanced_Browsing"
        Me.PW_lblAdvanced_Browsing.Size = New System.Drawing.Size(344, 16)
        Me.PW_lblAdvanced_Browsing.TabIndex = 16
        Me.PW_lblAdvanced_Browsing.Text = "Browsing..."
        Me.PW_lblAdvanced_Browsing.Visible = False
        '
        'PW_chkAdvanced_BlockAccessToUnsafeEnclosures
        '
        Me.PW_chkAdvanced_BlockAccessToUnsafeEnclosures.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PW_chkAdvanced_BlockAccessToUnsafeEnclosures.Location = New System.Drawing.Point(24, 120)
        Me.PW_chkAdvanced_BlockAccessToUnsafeEnclosures.Name = "PW_chkAdvanced_BlockAccessToUnsafeEnclosures"
        Me.PW_chkAdvanced_BlockAccessToUnsafeEnclosures.Size = New System.Drawing.Size(328, 16)
        Me.PW_chkAdvanced_BlockAccessToUnsafeEnclosures.TabIndex = 15
        Me.PW_chkAdvanced_BlockAccessToUnsafeEnclosures.Text = "Block access to unsafe enclosures"
        '
        'PW_lblAdvanced_Enclosures
        '
        Me.PW_lblAdvanced_Enclosures.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PW_lblAdvanced_Enclosures.ForeColor = System.Drawing.Color.Navy
        Me.PW_lblAdvanced_Enclosures.Location = New System.Drawing.Point(8, 96)
        Me.PW_lblAdvanced_Enclosures.Name = "PW_lblAdvanced_Enclosures"
        Me.PW_lblAdvanced_Enclosures.Size = New System.Drawing.Size(344, 16)
        Me.PW_lblAdvanced_Enclosures.TabIndex = 14
        Me.PW_lblAdvanced_Enclosures.Text = "Enclosures"
        '
        'PW_Advanced_numUpdateFrequency
        '
        Me.PW_Advanced_numUpdateFrequency.Location = New System.Drawing.Point(312, 61)
        Me.PW_Advanced_numUpdateFrequency.Maximum = New Decimal(New Integer() {1440, 0, 0, 0})
        Me.PW_Advanced_numUpdateFrequency.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.PW_Advanced_numUpdateFrequency.Name = "PW_Advanced_numUpdateFrequency"
        Me.PW_Advanced_numUpdateFrequency.Size = New System.Drawing.Size(48, 23)
        Me.PW_Advanced_numUpdateFrequency.TabIndex = 13
        Me.PW_Advanced_numUpdateFrequency.Value = New Decimal(New Integer() {30, 0, 0, 0})
        '
        'PW_lblAdvanced_UpdateFrequency
        '
        Me.PW_lblAdvanced_UpdateFrequency.Location = New System.Drawing.Point(24, 64)
        Me.PW_lblAdvanced_UpdateFrequency.Name = "PW_lblAdvanced_UpdateFrequency"
        Me.PW_lblAdvanced_UpdateFrequency.Size = New System.Drawing.Size(256, 16)
        Me.PW_lblAdvanced_UpdateFrequency.TabIndex = 12
        Me.PW_lblAdvanced_UpdateFrequency.Text = "Update Frequency (minutes):"
        '
        'PW_Advanced_numMaximumNumberOfItems
        '
        Me.PW_Advanced_numMaximumNumberOfItems.Location = New System.Drawing.Point(312, 29)
        Me.PW_Advanced_numMaximumNumberOfItems.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.PW_Advanced_numMaximumNumberOfItems.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.PW_Advanced_numMaximumNumberOfItems.Name = "PW_Advanced_numMaximumNumberOfItems"
        Me.PW_Advanced_numMaximumNumberOfItems.Size = New System.Drawing.Size(48, 23)
        Me.PW_Advanced_numMaximumNumberOfItems.TabIndex = 11
        Me.PW_Advanced_numMaximumNumberOfItems.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'PW_lblAdvanced_MaximumNumberOfItemsPerChannel
        '
        Me.PW_lblAdvanced_MaximumNumberOfItemsPerChannel.Location = New System.Drawing.Point(24, 32)
        Me.PW_lblAdvanced_MaximumNumberOfItemsPerChannel.Name = "PW_lblAdvanced_MaximumNumberOfItemsPerChannel"
        Me.PW_lblAdvanced_MaximumNumberOfItemsPerChannel.Size = New System.Drawing.Size(280, 16)
        Me.PW_lblAdvanced_MaximumNumberOfItemsPerChannel.TabIndex = 10
        Me.PW_lblAdvanced_MaximumNumberOfItemsPerChannel.Text = "Maximum number of items per channel:"
        '
        'PW_lblAdvanced_DefaultChannelSettings
        '
        Me.PW_lblAdvanced_DefaultChannelSettings.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PW_lblAdvanced_DefaultChannelSettings.ForeColor = System.Drawing.Color.Navy
        Me.PW_lblAdvanced_DefaultChannelSettings.Location = New System.Drawing.Point(8, 8)
        Me.PW_lblAdvanced_DefaultChannelSettings.Name = "PW_lblAdvanced_DefaultChannelSettings"
        Me.PW_lblAdvanced_DefaultChannelSettings.Size = New System.Drawing.Size(344, 16)
        Me.PW_lblAdvanced_DefaultChannelSettings.TabIndex = 9
        Me.PW_lblAdvanced_DefaultChannelSettings.Text = "Default Channel Settings"
        '
        'PW_cmdClose
        '
        Me.PW_cmdClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.PW_cmdClose.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PW_cmdClose.Location = New System.Drawing.Point(304, 368)
        Me.PW_cmdClose.Name = "PW_cmdClose"
        Me.PW_cmdClose.Size = New System.Drawing.Size(80, 28)
        Me.PW_cmdClose.TabIndex = 2
        Me.PW_cmdClose.Text = "&Close"
        '
        'NC_pnlWizardBackground
        '
        Me.NC_pnlWizardBackground.BackColor = System.Drawing.Color.White
        Me.NC_pnlWizardBackground.Controls.Add(Me.NC_picWizardImage)
        Me.NC_pnlWizardBackground.Controls.Add(Me.NC_lblWizardTitle)
        Me.NC_pnlWizardBackground.Controls.Add(Me.NC_lblWizardSubtitle)
        Me.NC_pnlWizardBackground.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NC_pnlWizardBackground.Location = New System.Drawing.Point(0, 0)
        Me.NC_pnlWizardBackground.Name = "NC_pnlWizardBackground"
        Me.NC_pnlWizardBackground.Size = New System.Drawing.Size(392, 64)
        Me.NC_pnlWizardBackground.TabIndex = 0
        '
        'NC_picWizardImage
        '
        Me.NC_picWizardImage.Image = CType(resources.GetObject("NC_picWizardImage.Image"), System.Drawing.Image)
        Me.NC_picWizardImage.Location = New System.Drawing.Point(16, 16)
        Me.NC_picWizardImage.Name = "NC_picWizardImage"
        Me.NC_picWizardImage.Size = New System.Drawing.Size(32, 32)
        Me.NC_picWizardImage.TabIndex = 8
        Me.NC_picWizardImage.TabStop = False
        '
        'NC_lblWizardTitle
        '
        Me.NC_lblWizardTitle.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NC_lblWizardTitle.Location = New System.Drawing.Point(64, 16)
        Me.NC_lblWizardTitle.Name = "NC_lblWizardTitle"
        Me.NC_lblWizardTitle.Size = New System.Drawing.Size(96, 16)
        Me.NC_lblWizardTitle.TabIndex = 0
        Me.NC_lblWizardTitle.Text = "Preferences"
        '
        'NC_lblWizardSubtitle
        '
        Me.NC_lblWizardSubtitle.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NC_lblWizardSubtitle.Location = New System.Drawing.Point(87, 32)
        Me.NC_lblWizardSubtitle.Name = "NC_lblWizardSubtitle"
        Me.NC_lblWizardSubtitle.Size = New System.Drawing.Size(247, 16)
        Me.NC_lblWizardSubtitle.TabIndex = 0
        Me.NC_lblWizardSubtitle.Text = "Change various program settings..."
        '
        'PreferencesWindow
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.PW_cmdClose
        Me.ClientSize = New System.Drawing.Size(392, 404)
        Me.Controls.Add(Me.NC_pnlWizardBackground)
        Me.Controls.Add(Me.PW_cmdClose)
        Me.Controls.Add(Me.TabControl)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PreferencesWindow"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Preferences"
        Me.TabControl.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        CType(Me.PW_Advanced_numUpdateFrequency, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PW_Advanced_numMaximumNumberOfItems, System.ComponentModel.ISupportInitialize).EndInit()
        Me.NC_pnlWizardBackground.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents PW_chkGeneral_ShowDesktopAlert As System.Windows.Forms.CheckBox
    Friend WithEvents NC_pnlWizardBackground As System.Windows.Forms.Panel
    Friend WithEvents NC_picWizardImage As System.Windows.Forms.PictureBox
    Friend WithEvents NC_lblWizardTitle As System.Windows.Forms.Label
    Friend WithEvents NC_lblWizardSubtitle As System.Windows.Forms.Label
    Friend WithEvents PW_chkAdvanced_BlockAccessToUnsafeEnclosures As System.Windows.Forms.CheckBox
    Friend WithEvents PW_lblAdvanced_Enclosures As System.Windows.Forms.Label
    Friend WithEvents PW_lblGeneral_TrayApp As System.Windows.Forms.Label
    Friend WithEvents PW_chkGeneral_HideTrayIcon As System.Windows.Forms.CheckBox
    Friend WithEvents PW_chkAdvanced_AlwaysUseExternalBrowserForHyperlinks As System.Windows.Forms.CheckBox
    Friend WithEvents PW_lblAdvanced_Browsing As System.Windows.Forms.Label
    Friend WithEvents PW_lblAdvanced_DefaultChannelSettings As System.Windows.Forms.Label
    Friend WithEvents PW_chkReading_AutomaticallyGoToNextUnreadItem As System.Windows.Forms.CheckBox
    Friend WithEvents PW_chkReading_SingleKeyReadingUsingSpacebar As System.Windows.Forms.CheckBox
    Friend WithEvents PW_lblReading_Keyboard As System.Windows.Forms.Label
    Friend WithEvents PW_lblGeneral_Miscellaneous As System.Windows.Forms.Label
    Friend WithEvents PW_chkGeneral_RememberLastOpenedChannel As System.Windows.Forms.CheckBox
    Friend WithEvents PW_lstGeneral_Confirmations As System.Windows.Forms.CheckedListBox
    Friend WithEvents PW_lblGeneral_Confirmations As System.Windows.Forms.Label
    Friend WithEvents PW_lblAdvanced_UpdateFrequency As System.Windows.Forms.Label
    Friend WithEvents PW_Advanced_numUpdateFrequency As System.Windows.Forms.NumericUpDown
    Friend WithEvents PW_Advanced_numMaximumNumberOfItems As System.Windows.Forms.NumericUpDown
    Friend WithEvents PW_lblAdvanced_MaximumNumberOfItemsPerChannel As System.Windows.Forms.Label
    Friend WithEvents PW_lblAppearance_ItemsList As System.Windows.Forms.Label
    Friend WithEvents PW_chkAppearance_ShowGridLines As System.Windows.Forms.CheckBox
    Friend WithEvents PW_lblReading_WhenSelectingANewsItem As System.Windows.Forms.Label
    Friend WithEvents PW_chkReading_AutomaticallyMarkChannelAsRead As System.Windows.Forms.CheckBox
    Friend WithEvents PW_lblReading_WhenSwitchingBetweenChannels As System.Windows.Forms.Label
    Friend WithEvents PW_chkReading_OpenItemLinkInsteadOfDescription As System.Windows.Forms.CheckBox

End Class
