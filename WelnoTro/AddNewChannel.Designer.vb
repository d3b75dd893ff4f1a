Partial Class AddNewChannel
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

    Friend WithEvents ANC_txtEnterWebsiteURL As System.Windows.Forms.TextBox
    Friend WithEvents ANC_pnlWizardControlOption2_1 As System.Windows.Forms.Panel
    Friend WithEvents ANC_lblFeedAddedSuccesfully As System.Windows.Forms.Label
    Friend WithEvents ANC_lblUnableToFindWebfeeds As System.Windows.Forms.Label
    Friend WithEvents ANC_pnlWizardControlOption1_3 As System.Windows.Forms.Panel
    Friend WithEvents ANC_pnlWizardControlOption1_2 As System.Windows.Forms.Panel
    Friend WithEvents ANC_lblEnterFeedTitle As System.Windows.Forms.Label
    Friend WithEvents ANC_txtEnterFeedTitle As System.Windows.Forms.TextBox
    Friend WithEvents ANC_lvwWebfeedsFound As System.Windows.Forms.ListView
    Friend WithEvents ANC_lblWebfeedsFound As System.Windows.Forms.Label
    Friend WithEvents ANC_cmdNextButton As System.Windows.Forms.Button
    Friend WithEvents ANC_cmdPreviousButton As System.Windows.Forms.Button
    Friend WithEvents ANC_pnlWizardControlOption2_2 As System.Windows.Forms.Panel
    Friend WithEvents NC_pnlWizardBackground As System.Windows.Forms.Panel
    Friend WithEvents ANC_lblSearchingWebsite As System.Windows.Forms.Label
    Friend WithEvents NC_picWizardImage As System.Windows.Forms.PictureBox
    Friend WithEvents ANC_optSearchForWebfeeds As System.Windows.Forms.RadioButton
    Friend WithEvents ANC_lblChooseFeedCategory As System.Windows.Forms.Label
    Friend WithEvents NC_lblWizardTitle As System.Windows.Forms.Label
    Friend WithEvents NC_lblWizardSubtitle As System.Windows.Forms.Label
    Friend WithEvents ANC_lblUnableToFindWebfeedsLink As System.Windows.Forms.LinkLabel
    Friend WithEvents ANC_lblHelpLink As System.Windows.Forms.LinkLabel
    Friend WithEvents ANC_CheckForUrlsTimer As System.Windows.Forms.Timer
    Friend WithEvents ChannelTitleColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents ChannelURLColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents ANC_cmdCancelButton As System.Windows.Forms.Button
    Friend WithEvents ANC_lblConnecting As System.Windows.Forms.Label
    Friend WithEvents ANC_lblWhatWouldYouLikeToDo As System.Windows.Forms.Label
    Friend WithEvents ANC_optCheckWebsite As System.Windows.Forms.RadioButton
    Friend WithEvents ANC_lblEnterWebsiteURL As System.Windows.Forms.Label
    Friend WithEvents ANC_cmbChooseFeedCategory As System.Windows.Forms.ComboBox
    Friend WithEvents ANC_optEnterURL As System.Windows.Forms.RadioButton
    Friend WithEvents ANC_pnlWizardControlOption0_0 As System.Windows.Forms.Panel
    Friend WithEvents ANC_pnlWizardControlOption1_1 As System.Windows.Forms.Panel
    Friend WithEvents ANC_txtEnterFeedURL As System.Windows.Forms.TextBox
    Friend WithEvents ANC_lblEnterFeedURL As System.Windows.Forms.Label

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(AddNewChannel))
        Me.ANC_cmdNextButton = New System.Windows.Forms.Button
        Me.ANC_cmdCancelButton = New System.Windows.Forms.Button
        Me.ANC_cmdPreviousButton = New System.Windows.Forms.Button
        Me.ANC_pnlWizardControlOption0_0 = New System.Windows.Forms.Panel
        Me.ANC_optSearchForWebfeeds = New System.Windows.Forms.RadioButton
        Me.ANC_optCheckWebsite = New System.Windows.Forms.RadioButton
        Me.ANC_optEnterURL = New System.Windows.Forms.RadioButton
        Me.ANC_lblWhatWouldYouLikeToDo = New System.Windows.Forms.Label
        Me.ANC_lblHelpLink = New System.Windows.Forms.LinkLabel
        Me.ANC_pnlWizardControlOption1_1 = New System.Windows.Forms.Panel
        Me.ANC_lblConnecting = New System.Windows.Forms.Label
        Me.ANC_txtEnterFeedURL = New System.Windows.Forms.TextBox
        Me.ANC_lblEnterFeedURL = New System.Windows.Forms.Label
        Me.ANC_CheckForUrlsTimer = New System.Windows.Forms.Timer(Me.components)
        Me.ANC_pnlWizardControlOption1_2 = New System.Windows.Forms.Panel
        Me.ANC_cmbChooseFeedCategory = New System.Windows.Forms.ComboBox
        Me.ANC_lblChooseFeedCategory = New System.Windows.Forms.Label
        Me.ANC_txtEnterFeedTitle = New System.Windows.Forms.TextBox
        Me.ANC_lblEnterFeedTitle = New System.Windows.Forms.Label
        Me.ANC_pnlWizardControlOption1_3 = New System.Windows.Forms.Panel
        Me.ANC_lblFeedAddedSuccesfully = New System.Windows.Forms.Label
        Me.ANC_pnlWizardControlOption2_1 = New System.Windows.Forms.Panel
        Me.ANC_lblSearchingWebsite = New System.Windows.Forms.Label
        Me.ANC_txtEnterWebsiteURL = New System.Windows.Forms.TextBox
        Me.ANC_lblEnterWebsiteURL = New System.Windows.Forms.Label
        Me.ANC_pnlWizardControlOption2_2 = New System.Windows.Forms.Panel
        Me.ANC_lblUnableToFindWebfeedsLink = New System.Windows.Forms.LinkLabel
        Me.ANC_lblUnableToFindWebfeeds = New System.Windows.Forms.Label
        Me.ANC_lblWebfeedsFound = New System.Windows.Forms.Label
        Me.ANC_lvwWebfeedsFound = New System.Windows.Forms.ListView
        Me.ChannelTitleColumn = New System.Windows.Forms.ColumnHeader
        Me.ChannelURLColumn = New System.Windows.Forms.ColumnHeader
        Me.NC_pnlWizardBackground = New System.Windows.Forms.Panel
        Me.NC_picWizardImage = New System.Windows.Forms.PictureBox
        Me.NC_lblWizardTitle = New System.Windows.Forms.Label
        Me.NC_lblWizardSubtitle = New System.Windows.Forms.Label
        Me.ANC_pnlWizardControlOption0_0.SuspendLayout()
        Me.ANC_pnlWizardControlOption1_1.SuspendLayout()
        Me.ANC_pnlWizardControlOption1_2.SuspendLayout()
        Me.ANC_pnlWizardControlOption1_3.SuspendLayout()
        Me.ANC_pnlWizardControlOption2_1.SuspendLayout()
        Me.ANC_pnlWizardControlOption2_2.SuspendLayout()
        Me.NC_pnlWizardBackground.SuspendLayout()
        Me.SuspendLayout()
        '
        'ANC_cmdNextButton
        '
        Me.ANC_cmdNextButton.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ANC_cmdNextButton.Location = New System.Drawing.Point(248, 232)
        Me.ANC_cmdNextButton.Name = "ANC_cmdNextButton"
        Me.ANC_cmdNextButton.Size = New System.Drawing.Size(80, 28)
        Me.ANC_cmdNextButton.TabIndex = 8
        Me.ANC_cmdNextButton.Text = "&Next"
        '
        'ANC_cmdCancelButton
        '
        Me.ANC_cmdCancelButton.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ANC_cmdCancelButton.Location = New System.Drawing.Point(344, 232)
        Me.ANC_cmdCancelButton.Name = "ANC_cmdCancelButton"
        Me.ANC_cmdCancelButton.Size = New System.Drawing.Size(80, 28)
        Me.ANC_cmdCancelButton.TabIndex = 9
        Me.ANC_cmdCancelButton.Text = "&Cancel"
        '
        'ANC_cmdPreviousButton
        '
        Me.ANC_cmdPreviousButton.Enabled = False
        Me.ANC_cmdPreviousButton.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ANC_cmdPreviousButton.Location = New System.Drawing.Point(160, 232)
        Me.ANC_cmdPreviousButton.Name = "ANC_cmdPreviousButton"
        Me.ANC_cmdPreviousButton.Size = New System.Drawing.Size(80, 28)
        Me.ANC_cmdPreviousButton.TabIndex = 10
        Me.ANC_cmdPreviousButton.Text = "&Previous"
        '
        'ANC_pnlWizardControlOption0_0
        '
        Me.ANC_pnlWizardControlOption0_0.BackColor = System.Drawing.SystemColors.Control
        Me.ANC_pnlWizardControlOption0_0.Controls.Add(Me.ANC_optSearchForWebfeeds)
        Me.ANC_pnlWizardControlOption0_0.Controls.Add(Me.ANC_optCheckWebsite)
        Me.ANC_pnlWizardControlOption0_0.Controls.Add(Me.ANC_optEnterURL)
        Me.ANC_pnlWizardControlOption0_0.Controls.Add(Me.ANC_lblWhatWouldYouLikeToDo)
        Me.ANC_pnlWizardControlOption0_0.Controls.Add(Me.ANC_lblHelpLink)
        Me.ANC_pnlWizardControlOption0_0.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ANC_pnlWizardControlOption0_0.Location = New System.Drawing.Point(8, 72)
        Me.ANC_pnlWizardControlOption0_0.Name = "ANC_pnlWizardControlOption0_0"
        Me.ANC_pnlWizardControlOption0_0.Size = New System.Drawing.Size(416, 152)
        Me.ANC_pnlWizardControlOption0_0.TabIndex = 11
        Me.ANC_pnlWizardControlOption0_0.Tag = ""
        '
        'ANC_optSearchForWebfeeds
        '
        Me.ANC_optSearchForWebfeeds.Enabled = False
        Me.ANC_optSearchForWebfeeds.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ANC_optSearchForWebfeeds.Location = New System.Drawing.Point(40, 80)
        Me.ANC_optSearchForWebfeeds.Name = "ANC_optSearchForWebfeeds"
        Me.ANC_optSearchForWebfeeds.Size = New System.Drawing.Size(376, 16)
        Me.ANC_optSearchForWebfeeds.TabIndex = 3
        Me.ANC_optSearchForWebfeeds.Text = "I would like to search for webfeeds on the internet"
        Me.ANC_optSearchForWebfeeds.Visible = False
        '
        'ANC_optCheckWebsite
        '
        Me.ANC_optCheckWebsite.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ANC_optCheckWebsite.Location = New System.Drawing.Point(40, 56)
        Me.ANC_optCheckWebsite.Name = "ANC_optCheckWebsite"
        Me.ANC_optCheckWebsite.Size = New System.Drawing.Size(376, 16)
        Me.ANC_optCheckWebsite.TabIndex = 2
        Me.ANC_optCheckWebsite.Text = "I would like to know if a website provides webfeeds"
        '
        'ANC_optEnterURL
        '
        Me.ANC_optEnterURL.Checked = True
        Me.ANC_optEnterURL.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ANC_optEnterURL.Location = New System.Drawing.Point(40, 32)
        Me.ANC_optEnterURL.Name = "ANC_optEnterURL"
        Me.ANC_optEnterURL.Size = New System.Drawing.Size(376, 16)
        Me.ANC_optEnterURL.TabIndex = 1
        Me.ANC_optEnterURL.TabStop = True
        Me.ANC_optEnterURL.Text = "I would like to enter the URL of a webfeed"
        '
        'ANC_lblWhatWouldYouLikeToDo
        '
        Me.ANC_lblWhatWouldYouLikeToDo.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ANC_lblWhatWouldYouLikeToDo.ForeColor = System.Drawing.Color.Navy
        Me.ANC_lblWhatWouldYouLikeToDo.Location = New System.Drawing.Point(0, 0)
        Me.ANC_lblWhatWouldYouLikeToDo.Name = "ANC_lblWhatWouldYouLikeToDo"
        Me.ANC_lblWhatWouldYouLikeToDo.Size = New System.Drawing.Size(216, 16)
        Me.ANC_lblWhatWouldYouLikeToDo.TabIndex = 0
        Me.ANC_lblWhatWouldYouLikeToDo.Text = "What would you like to do?"
        '
        'ANC_lblHelpLink
        '
        Me.ANC_lblHelpLink.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ANC_lblHelpLink.Location = New System.Drawing.Point(0, 128)
        Me.ANC_lblHelpLink.Name = "ANC_lblHelpLink"
        Me.ANC_lblHelpLink.Size = New System.Drawing.Size(168, 16)
        Me.ANC_lblHelpLink.TabIndex = 19
        Me.ANC_lblHelpLink.TabStop = True
        Me.ANC_lblHelpLink.Text = "How to find webfeeds..."
        '
        'ANC_pnlWizardControlOption1_1
        '
        Me.ANC_pnlWizardControlOption1_1.BackColor = System.Drawing.SystemColors.Control
        Me.ANC_pnlWizardControlOption1_1.Controls.Add(Me.ANC_lblConnecting)
        Me.ANC_pnlWizardControlOption1_1.Controls.Add(Me.ANC_txtEnterFeedURL)
        Me.ANC_pnlWizardControlOption1_1.Controls.Add(Me.ANC_lblEnterFeedURL)
        Me.ANC_pnlWizardControlOption1_1.Location = New System.Drawing.Point(8, 72)
        Me.ANC_pnlWizardControlOption1_1.Name = "ANC_pnlWizardControlOption1_1"
        Me.ANC_pnlWizardControlOption1_1.Size = New System.Drawing.Size(416, 152)
        Me.ANC_pnlWizardControlOption1_1.TabIndex = 13
        Me.ANC_pnlWizardControlOption1_1.Tag = "WizardControl"
        Me.ANC_pnlWizardControlOption1_1.Visible = False
        '
        'ANC_lblConnecting
        '
        Me.ANC_lblConnecting.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ANC_lblConnecting.Location = New System.Drawing.Point(38, 64)
        Me.ANC_lblConnecting.Name = "ANC_lblConnecting"
        Me.ANC_lblConnecting.Size = New System.Drawing.Size(96, 16)
        Me.ANC_lblConnecting.TabIndex = 3
        Me.ANC_lblConnecting.Text = "Connecting..."
        Me.ANC_lblConnecting.Visible = False
        '
        'ANC_txtEnterFeedURL
        '
        Me.ANC_txtEnterFeedURL.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ANC_txtEnterFeedURL.Location = New System.Drawing.Point(40, 32)
        Me.ANC_txtEnterFeedURL.Name = "ANC_txtEnterFeedURL"
        Me.ANC_txtEnterFeedURL.Size = New System.Drawing.Size(288, 23)
        Me.ANC_txtEnterFeedURL.TabIndex = 2
        Me.ANC_txtEnterFeedURL.Text = "http://"
        '
        'ANC_lblEnterFeedURL
        '
        Me.ANC_lblEnterFeedURL.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ANC_lblEnterFeedURL.ForeColor = System.Drawing.Color.Navy
        Me.ANC_lblEnterFeedURL.Location = New System.Drawing.Point(0, 0)
        Me.ANC_lblEnterFeedURL.Name = "ANC_lblEnterFeedURL"
        Me.ANC_lblEnterFeedURL.Size = New System.Drawing.Size(400, 16)
        Me.ANC_lblEnterFeedURL.TabIndex = 1
        Me.ANC_lblEnterFeedURL.Text = "Please, enter the URL of your RSS/ATOM webfeed..."
        '
        'ANC_pnlWizardControlOption1_2
        '
        Me.ANC_pnlWizardControlOption1_2.BackColor = System.Drawing.SystemColors.Control
        Me.ANC_pnlWizardControlOption1_2.Controls.Add(Me.ANC_cmbChooseFeedCategory)
        Me.ANC_pnlWizardControlOption1_2.Controls.Add(Me.ANC_lblChooseFeedCategory)
        Me.ANC_pnlWizardControlOption1_2.Controls.Add(Me.ANC_txtEnterFeedTitle)
        Me.ANC_pnlWizardControlOption1_2.Controls.Add(Me.ANC_lblEnterFeedTitle)
        Me.ANC_pnlWizardControlOption1_2.Location = New System.Drawing.Point(8, 72)
        Me.ANC_pnlWizardControlOption1_2.Name = "ANC_pnlWizardControlOption1_2"
        Me.ANC_pnlWizardControlOption1_2.Size = New System.Drawing.Size(416, 152)
        Me.ANC_pnlWizardControlOption1_2.TabIndex = 14
        Me.ANC_pnlWizardControlOption1_2.Tag = "WizardControl"
        Me.ANC_pnlWizardControlOption1_2.Visible = False
        '
        'ANC_cmbChooseFeedCategory
        '
        Me.ANC_cmbChooseFeedCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ANC_cmbChooseFeedCategory.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ANC_cmbChooseFeedCategory.Location = New System.Drawing.Point(40, 104)
        Me.ANC_cmbChooseFeedCategory.Name = "ANC_cmbChooseFeedCategory"
        Me.ANC_cmbChooseFeedCategory.Size = New System.Drawing.Size(288, 24)
        Me.ANC_cmbChooseFeedCategory.TabIndex = 4
        '
        'ANC_lblChooseFeedCategory
        '
        Me.ANC_lblChooseFeedCategory.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ANC_lblChooseFeedCategory.ForeColor = System.Drawing.Color.Navy
        Me.ANC_lblChooseFeedCategory.Location = New System.Drawing.Point(0, 72)
        Me.ANC_lblChooseFeedCategory.Name = "ANC_lblChooseFeedCategory"
        Me.ANC_lblChooseFeedCategory.Size = New System.Drawing.Size(352, 16)
        Me.ANC_lblChooseFeedCategory.TabIndex = 3
        Me.ANC_lblChooseFeedCategory.Text = "Please, choose a category for your webfeed..."
        '
        'ANC_txtEnterFeedTitle
        '
        Me.ANC_txtEnterFeedTitle.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ANC_txtEnterFeedTitle.Location = New System.Drawing.Point(40, 32)
        Me.ANC_txtEnterFeedTitle.Name = "ANC_txtEnterFeedTitle"
        Me.ANC_txtEnterFeedTitle.Size = New System.Drawing.Size(288, 23)
        Me.ANC_txtEnterFeedTitle.TabIndex = 2
        Me.ANC_txtEnterFeedTitle.Text = ""
        '
        'ANC_lblEnterFeedTitle
        '
        Me.ANC_lblEnterFeedTitle.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ANC_lblEnterFeedTitle.ForeColor = System.Drawing.Color.Navy
        Me.ANC_lblEnterFeedTitle.Location = New System.Drawing.Point(0, 0)
        Me.ANC_lblEnterFeedTitle.Name = "ANC_lblEnterFeedTitle"
        Me.ANC_lblEnterFeedTitle.Size = New System.Drawing.Size(304, 16)
        Me.ANC_lblEnterFeedTitle.TabIndex = 1
        Me.ANC_lblEnterFeedTitle.Text = "Please, enter a title for your webfeed..."
        '
        'ANC_pnlWizardControlOption1_3
        '
        Me.ANC_pnlWizardControlOption1_3.BackColor = System.Drawing.SystemColors.Control
        Me.ANC_pnlWizardControlOption1_3.Controls.Add(Me.ANC_lblFeedAddedSuccesfully)
        Me.ANC_pnlWizardControlOption1_3.Location = New System.Drawing.Point(8, 72)
        Me.ANC_pnlWizardControlOption1_3.Name = "ANC_pnlWizardControlOption1_3"
        Me.ANC_pnlWizardControlOption1_3.Size = New System.Drawing.Size(416, 152)
        Me.ANC_pnlWizardControlOption1_3.TabIndex = 15
        Me.ANC_pnlWizardControlOption1_3.Tag = "WizardControl"
        Me.ANC_pnlWizardControlOption1_3.Visible = False
        '
        'ANC_lblFeedAddedSuccesfully
        '
        Me.ANC_lblFeedAddedSuccesfully.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ANC_lblFeedAddedSuccesfully.ForeColor = System.Drawing.Color.Navy
        Me.ANC_lblFeedAddedSuccesfully.Location = New System.Drawing.Point(0, 0)
        Me.ANC_lblFeedAddedSuccesfully.Name = "ANC_lblFeedAddedSuccesfully"
        Me.ANC_lblFeedAddedSuccesfully.Size = New System.Drawing.Size(288, 16)
        Me.ANC_lblFeedAddedSuccesfully.TabIndex = 1
        Me.ANC_lblFeedAddedSuccesfully.Text = "Your webfeed was added succesfully!"
        '
        'ANC_pnlWizardControlOption2_1
        '
        Me.ANC_pnlWizardControlOption2_1.BackColor = System.Drawing.SystemColors.Control
        Me.ANC_pnlWizardControlOption2_1.Controls.Add(Me.ANC_lblSearchingWebsite)
        Me.ANC_pnlWizardControlOption2_1.Controls.Add(Me.ANC_txtEnterWebsiteURL)
        Me.ANC_pnlWizardControlOption2_1.Controls.Add(Me.ANC_lblEnterWebsiteURL)
        Me.ANC_pnlWizardControlOption2_1.Location = New System.Drawing.Point(8, 72)
        Me.ANC_pnlWizardControlOption2_1.Name = "ANC_pnlWizardControlOption2_1"
        Me.ANC_pnlWizardControlOption2_1.Size = New System.Drawing.Size(416, 152)
        Me.ANC_pnlWizardControlOption2_1.TabIndex = 16
        Me.ANC_pnlWizardControlOption2_1.Tag = "WizardControl"
        Me.ANC_pnlWizardControlOption2_1.Visible = False
        '
        'ANC_lblSearchingWebsite
        '
        Me.ANC_lblSearchingWebsite.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ANC_lblSearchingWebsite.Location = New System.Drawing.Point(37, 64)
        Me.ANC_lblSearchingWebsite.Name = "ANC_lblSearchingWebsite"
        Me.ANC_lblSearchingWebsite.Size = New System.Drawing.Size(288, 16)
        Me.ANC_lblSearchingWebsite.TabIndex = 4
        Me.ANC_lblSearchingWebsite.Text = "Searching..."
        Me.ANC_lblSearchingWebsite.Visible = False
        '
        'ANC_txtEnterWebsiteURL
        '
        Me.ANC_txtEnterWebsiteURL.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ANC_txtEnterWebsiteURL.Location = New System.Drawing.Point(40, 32)
        Me.ANC_txtEnterWebsiteURL.Name = "ANC_txtEnterWebsiteURL"
        Me.ANC_txtEnterWebsiteURL.Size = New System.Drawing.Size(288, 23)
        Me.ANC_txtEnterWebsiteURL.TabIndex = 3
        Me.ANC_txtEnterWebsiteURL.Text = "http://"
        '
        'ANC_lblEnterWebsiteURL
        '
        Me.ANC_lblEnterWebsiteURL.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ANC_lblEnterWebsiteURL.ForeColor = System.Drawing.Color.Navy
        Me.ANC_lblEnterWebsiteURL.Location = New System.Drawing.Point(0, 0)
        Me.ANC_lblEnterWebsiteURL.Name = "ANC_lblEnterWebsiteURL"
        Me.ANC_lblEnterWebsiteURL.Size = New System.Drawing.Size(296, 16)
        Me.ANC_lblEnterWebsiteURL.TabIndex = 1
        Me.ANC_lblEnterWebsiteURL.Text = "Please, enter the website URL below..."
        '
        'ANC_pnlWizardControlOption2_2
        '
        Me.ANC_pnlWizardControlOption2_2.BackColor = System.Drawing.SystemColors.Control
        Me.ANC_pnlWizardControlOption2_2.Controls.Add(Me.ANC_lblUnableToFindWebfeedsLink)
        Me.ANC_pnlWizardControlOption2_2.Controls.Add(Me.ANC_lblUnableToFindWebfeeds)
        Me.ANC_pnlWizardControlOption2_2.Controls.Add(Me.ANC_lblWebfeedsFound)
        Me.ANC_pnlWizardControlOption2_2.Controls.Add(Me.ANC_lvwWebfeedsFound)
        Me.ANC_pnlWizardControlOption2_2.Location = New System.Drawing.Point(8, 72)
        Me.ANC_pnlWizardControlOption2_2.Name = "ANC_pnlWizardControlOption2_2"
        Me.ANC_pnlWizardControlOption2_2.Size = New System.Drawing.Size(416, 152)
        Me.ANC_pnlWizardControlOption2_2.TabIndex = 17
        Me.ANC_pnlWizardControlOption2_2.Tag = "WizardControl"
        Me.ANC_pnlWizardControlOption2_2.Visible = False
        '
        'ANC_lblUnableToFindWebfeedsLink
        '
        Me.ANC_lblUnableToFindWebfeedsLink.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ANC_lblUnableToFindWebfeedsLink.Location = New System.Drawing.Point(101, 80)
        Me.ANC_lblUnableToFindWebfeedsLink.Name = "ANC_lblUnableToFindWebfeedsLink"
        Me.ANC_lblUnableToFindWebfeedsLink.Size = New System.Drawing.Size(232, 16)
        Me.ANC_lblUnableToFindWebfeedsLink.TabIndex = 7
        Me.ANC_lblUnableToFindWebfeedsLink.TabStop = True
        Me.ANC_lblUnableToFindWebfeedsLink.Text = "Click here for more information..."
        '
        'ANC_lblUnableToFindWebfeeds
        '
        Me.ANC_lblUnableToFindWebfeeds.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ANC_lblUnableToFindWebfeeds.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ANC_lblUnableToFindWebfeeds.Location = New System.Drawing.Point(40, 32)
        Me.ANC_lblUnableToFindWebfeeds.Name = "ANC_lblUnableToFindWebfeeds"
        Me.ANC_lblUnableToFindWebfeeds.Size = New System.Drawing.Size(344, 72)
        Me.ANC_lblUnableToFindWebfeeds.TabIndex = 6
        Me.ANC_lblUnableToFindWebfeeds.Text = "WelnoTro was unable to find any webfeeds!"
        Me.ANC_lblUnableToFindWebfeeds.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ANC_lblWebfeedsFound
        '
        Me.ANC_lblWebfeedsFound.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ANC_lblWebfeedsFound.ForeColor = System.Drawing.Color.Navy
        Me.ANC_lblWebfeedsFound.Location = New System.Drawing.Point(0, 0)
        Me.ANC_lblWebfeedsFound.Name = "ANC_lblWebfeedsFound"
        Me.ANC_lblWebfeedsFound.Size = New System.Drawing.Size(400, 16)
        Me.ANC_lblWebfeedsFound.TabIndex = 1
        Me.ANC_lblWebfeedsFound.Text = "The following webfeeds were found on this website:"
        '
        'ANC_lvwWebfeedsFound
        '
        Me.ANC_lvwWebfeedsFound.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ChannelTitleColumn, Me.ChannelURLColumn})
        Me.ANC_lvwWebfeedsFound.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ANC_lvwWebfeedsFound.FullRowSelect = True
        Me.ANC_lvwWebfeedsFound.GridLines = True
        Me.ANC_lvwWebfeedsFound.Location = New System.Drawing.Point(40, 32)
        Me.ANC_lvwWebfeedsFound.MultiSelect = False
        Me.ANC_lvwWebfeedsFound.Name = "ANC_lvwWebfeedsFound"
        Me.ANC_lvwWebfeedsFound.Size = New System.Drawing.Size(296, 88)
        Me.ANC_lvwWebfeedsFound.TabIndex = 5
        Me.ANC_lvwWebfeedsFound.View = System.Windows.Forms.View.Details
        '
        'ChannelTitleColumn
        '
        Me.ChannelTitleColumn.Text = "Webfeed Title"
        Me.ChannelTitleColumn.Width = 276
        '
        'ChannelURLColumn
        '
        Me.ChannelURLColumn.Text = "URL"
        Me.ChannelURLColumn.Width = 0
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
        Me.NC_pnlWizardBackground.Size = New System.Drawing.Size(432, 64)
        Me.NC_pnlWizardBackground.TabIndex = 18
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
        Me.NC_lblWizardTitle.Size = New System.Drawing.Size(104, 16)
        Me.NC_lblWizardTitle.TabIndex = 0
        Me.NC_lblWizardTitle.Text = "New Channel"
        '
        'NC_lblWizardSubtitle
        '
        Me.NC_lblWizardSubtitle.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NC_lblWizardSubtitle.Location = New System.Drawing.Point(99, 32)
        Me.NC_lblWizardSubtitle.Name = "NC_lblWizardSubtitle"
        Me.NC_lblWizardSubtitle.Size = New System.Drawing.Size(269, 16)
        Me.NC_lblWizardSubtitle.TabIndex = 0
        Me.NC_lblWizardSubtitle.Text = "Enter a URL, or search for webfeeds..."
        '
        'AddNewChannel
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(432, 267)
        Me.Controls.Add(Me.NC_pnlWizardBackground)
        Me.Controls.Add(Me.ANC_cmdPreviousButton)
        Me.Controls.Add(Me.ANC_cmdNextButton)
        Me.Controls.Add(Me.ANC_cmdCancelButton)
        Me.Controls.Add(Me.ANC_pnlWizardControlOption2_2)
        Me.Controls.Add(Me.ANC_pnlWizardControlOption2_1)
        Me.Controls.Add(Me.ANC_pnlWizardControlOption1_3)
        Me.Controls.Add(Me.ANC_pnlWizardControlOption1_2)
        Me.Controls.Add(Me.ANC_pnlWizardControlOption1_1)
        Me.Controls.Add(Me.ANC_pnlWizardControlOption0_0)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AddNewChannel"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "New Channel"
        Me.ANC_pnlWizardControlOption0_0.ResumeLayout(False)
        Me.ANC_pnlWizardControlOption1_1.ResumeLayout(False)
        Me.ANC_pnlWizardControlOption1_2.ResumeLayout(False)
        Me.ANC_pnlWizardControlOption1_3.ResumeLayout(False)
        Me.ANC_pnlWizardControlOption2_1.ResumeLayout(False)
        Me.ANC_pnlWizardControlOption2_2.ResumeLayout(False)
        Me.NC_pnlWizardBackground.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
