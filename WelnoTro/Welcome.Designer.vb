Option Explicit On 

Partial Class Welcome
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
    Friend WithEvents WW_pnlWizardControl_0 As System.Windows.Forms.Panel
    Friend WithEvents WW_cmdPrevious As System.Windows.Forms.Button
    Friend WithEvents WW_cmdNext As System.Windows.Forms.Button
    Friend WithEvents WW_cmdCancel As System.Windows.Forms.Button
    Friend WithEvents WW_pnlWizardControl_1 As System.Windows.Forms.Panel
    Friend WithEvents WW_lstChannels As System.Windows.Forms.CheckedListBox
    Friend WithEvents WW_cmbCategories As System.Windows.Forms.ComboBox
    Friend WithEvents WW_pnlWizardControl_2 As System.Windows.Forms.Panel
    Friend WithEvents WW_pnlWizardBackground As System.Windows.Forms.Panel
    Friend WithEvents WW_picWizardImage As System.Windows.Forms.PictureBox
    Friend WithEvents WW_lblWizardTitle As System.Windows.Forms.Label
    Friend WithEvents WW_lblWizardSubtitle As System.Windows.Forms.Label
    Friend WithEvents WW_TutorialBrowser As AxSHDocVw.AxWebBrowser
    Friend WithEvents WW_ProgressBar As System.Windows.Forms.ProgressBar
    Friend WithEvents WW_lblImportHelp As System.Windows.Forms.Label
    Friend WithEvents WW_lblImportingSelectedChannels As System.Windows.Forms.Label
    Friend WithEvents WW_lblCurrentChannel As System.Windows.Forms.Label
    Friend WithEvents WW_lblImportingSelectedChannels2 As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager( _
        GetType(Welcome))
        Me.WW_pnlWizardBackground = New System.Windows.Forms.Panel
        Me.WW_picWizardImage = New System.Windows.Forms.PictureBox
        Me.WW_lblWizardTitle = New System.Windows.Forms.Label
        Me.WW_lblWizardSubtitle = New System.Windows.Forms.Label
        Me.WW_TutorialBrowser = New AxSHDocVw.AxWebBrowser
        Me.WW_pnlWizardControl_0 = New System.Windows.Forms.Panel
        Me.WW_cmdPrevious = New System.Windows.Forms.Button
        Me.WW_cmdNext = New System.Windows.Forms.Button
        Me.WW_cmdCancel = New System.Windows.Forms.Button
        Me.WW_pnlWizardControl_1 = New System.Windows.Forms.Panel
        Me.WW_lblImportHelp = New System.Windows.Forms.Label
        Me.WW_cmbCategories = New System.Windows.Forms.ComboBox
        Me.WW_lstChannels = New System.Windows.Forms.CheckedListBox
        Me.WW_pnlWizardControl_2 = New System.Windows.Forms.Panel
        Me.WW_lblImportingSelectedChannels2 = New System.Windows.Forms.Label
        Me.WW_lblCurrentChannel = New System.Windows.Forms.Label
        Me.WW_lblImportingSelectedChannels = New System.Windows.Forms.Label
        Me.WW_ProgressBar = New System.Windows.Forms.ProgressBar
        Me.WW_pnlWizardBackground.SuspendLayout()
        CType(Me.WW_TutorialBrowser, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.WW_pnlWizardControl_0.SuspendLayout()
        Me.WW_pnlWizardControl_1.SuspendLayout()
        Me.WW_pnlWizardControl_2.SuspendLayout()
        Me.SuspendLayout()
        '
        'WW_pnlWizardBackground
        '
        Me.WW_pnlWizardBackground.BackColor = System.Drawing.Color.White
        Me.WW_pnlWizardBackground.Controls.Add(Me.WW_picWizardImage)
        Me.WW_pnlWizardBackground.Controls.Add(Me.WW_lblWizardTitle)
        Me.WW_pnlWizardBackground.Controls.Add(Me.WW_lblWizardSubtitle)
        Me.WW_pnlWizardBackground.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WW_pnlWizardBackground.Location = New System.Drawing.Point(0, 0)
        Me.WW_pnlWizardBackground.Name = "WW_pnlWizardBackground"
        Me.WW_pnlWizardBackground.Size = New System.Drawing.Size(480, 64)
        Me.WW_pnlWizardBackground.TabIndex = 0
        '
        'WW_picWizardImage
        '
        Me.WW_picWizardImage.Image = CType(resources.GetObject("WW_picWizardImage.Image"), System.Drawing.Image)
        Me.WW_picWizardImage.Location = New System.Drawing.Point(16, 16)
        Me.WW_picWizardImage.Name = "WW_picWizardImage"
        Me.WW_picWizardImage.Size = New System.Drawing.Size(32, 32)
        Me.WW_picWizardImage.TabIndex = 8
        Me.WW_picWizardImage.TabStop = False
        '
        'WW_lblWizardTitle
        '
        Me.WW_lblWizardTitle.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WW_lblWizardTitle.Location = New System.Drawing.Point(64, 16)
        Me.WW_lblWizardTitle.Name = "WW_lblWizardTitle"
        Me.WW_lblWizardTitle.Size = New System.Drawing.Size(80, 16)
        Me.WW_lblWizardTitle.TabIndex = 1
        Me.WW_lblWizardTitle.Text = "Welcome!"
        '
        'WW_lblWizardSubtitle
        '
        Me.WW_lblWizardSubtitle.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WW_lblWizardSubtitle.Location = New System.Drawing.Point(88, 32)
        Me.WW_lblWizardSubtitle.Name = "WW_lblWizardSubtitle"
        Me.WW_lblWizardSubtitle.Size = New System.Drawing.Size(264, 16)
        Me.WW_lblWizardSubtitle.TabIndex = 1
        Me.WW_lblWizardSubtitle.Text = "Welcome in WelnoTro..."
        '
        'WW_TutorialBrowser
        '
        Me.WW_TutorialBrowser.ContainingControl = Me
        Me.WW_TutorialBrowser.Enabled = True
        Me.WW_TutorialBrowser.Location = New System.Drawing.Point(8, 8)
        Me.WW_TutorialBrowser.OcxState = CType(resources.GetObject("WW_TutorialBrowser.OcxState"), System.Windows.Forms.AxHost.State)
        Me.WW_TutorialBrowser.Size = New System.Drawing.Size(464, 240)
        Me.WW_TutorialBrowser.TabIndex = 0
        '
        'WW_pnlWizardControl_0
        '
        Me.WW_pnlWizardControl_0.Controls.Add(Me.WW_TutorialBrowser)
        Me.WW_pnlWizardControl_0.Location = New System.Drawing.Point(0, 64)
        Me.WW_pnlWizardControl_0.Name = "WW_pnlWizardControl_0"
        Me.WW_pnlWizardControl_0.Size = New System.Drawing.Size(480, 248)
        Me.WW_pnlWizardControl_0.TabIndex = 1
        Me.WW_pnlWizardControl_0.Tag = "WizardControl"
        '
        'WW_cmdPrevious
        '
        Me.WW_cmdPrevious.Enabled = False
        Me.WW_cmdPrevious.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WW_cmdPrevious.Location = New System.Drawing.Point(208, 320)
        Me.WW_cmdPrevious.Name = "WW_cmdPrevious"
        Me.WW_cmdPrevious.Size = New System.Drawing.Size(80, 28)
        Me.WW_cmdPrevious.TabIndex = 4
        Me.WW_cmdPrevious.Text = "&Previous"
        '
        'WW_cmdNext
        '
        Me.WW_cmdNext.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WW_cmdNext.Location = New System.Drawing.Point(296, 320)
        Me.WW_cmdNext.Name = "WW_cmdNext"
        Me.WW_cmdNext.Size = New System.Drawing.Size(80, 28)
        Me.WW_cmdNext.TabIndex = 5
        Me.WW_cmdNext.Text = "&Next"
        '
        'WW_cmdCancel
        '
        Me.WW_cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.WW_cmdCancel.Enabled = False
        Me.WW_cmdCancel.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WW_cmdCancel.Location = New System.Drawing.Point(392, 320)
        Me.WW_cmdCancel.Name = "WW_cmdCancel"
        Me.WW_cmdCancel.Size = New System.Drawing.Size(80, 28)
        Me.WW_cmdCancel.TabIndex = 6
        Me.WW_cmdCancel.Text = "&Cancel"
        '
        'WW_pnlWizardControl_1
        '
        Me.WW_pnlWizardControl_1.BackColor = System.Drawing.SystemColors.Control
        Me.WW_pnlWizardControl_1.Controls.Add(Me.WW_lblImportHelp)
        Me.WW_pnlWizardControl_1.Controls.Add(Me.WW_cmbCategories)
        Me.WW_pnlWizardControl_1.Controls.Add(Me.WW_lstChannels)
        Me.WW_pnlWizardControl_1.Location = New System.Drawing.Point(0, 64)
        Me.WW_pnlWizardControl_1.Name = "WW_pnlWizardControl_1"
        Me.WW_pnlWizardControl_1.Size = New System.Drawing.Size(480, 248)
        Me.WW_pnlWizardControl_1.TabIndex = 2
        Me.WW_pnlWizardControl_1.Tag = "WizardControl"
        Me.WW_pnlWizardControl_1.Visible = False
        '
        'WW_lblImportHelp
        '
        Me.WW_lblImportHelp.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WW_lblImportHelp.Location = New System.Drawing.Point(8, 8)
        Me.WW_lblImportHelp.Name = "WW_lblImportHelp"
        Me.WW_lblImportHelp.Size = New System.Drawing.Size(464, 16)
        Me.WW_lblImportHelp.TabIndex = 1
        Me.WW_lblImportHelp.Text = "Check the box in front of each channel you would like to import..."
        '
        'WW_cmbCategories
        '
        Me.WW_cmbCategories.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.WW_cmbCategories.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WW_cmbCategories.Items.AddRange(New Object() {"News", "Business", "Technology and Science", "Computers and Internet", "Entertainment", "Cars and Bikes", "Sport", "Downloads", "FunAndWeblogs", "Podcasts"})
        Me.WW_cmbCategories.Location = New System.Drawing.Point(8, 32)
        Me.WW_cmbCategories.Name = "WW_cmbCategories"
        Me.WW_cmbCategories.Size = New System.Drawing.Size(464, 24)
        Me.WW_cmbCategories.TabIndex = 2
        '
        'WW_lstChannels
        '
        Me.WW_lstChannels.CheckOnClick = True
        Me.WW_lstChannels.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WW_lstChannels.Location = New System.Drawing.Point(8, 64)
        Me.WW_lstChannels.Name = "WW_lstChannels"
        Me.WW_lstChannels.Size = New System.Drawing.Size(464, 184)
        Me.WW_lstChannels.TabIndex = 2
        '
        'WW_pnlWizardControl_2
        '
        Me.WW_pnlWizardControl_2.BackColor = System.Drawing.SystemColors.Control
        Me.WW_pnlWizardControl_2.Controls.Add(Me.WW_lblImportingSelectedChannels2)
        Me.WW_pnlWizardControl_2.Controls.Add(Me.WW_lblCurrentChannel)
        Me.WW_pnlWizardControl_2.Controls.Add(Me.WW_lblImportingSelectedChannels)
        Me.WW_pnlWizardControl_2.Controls.Add(Me.WW_ProgressBar)
        Me.WW_pnlWizardControl_2.Location = New System.Drawing.Point(0, 64)
        Me.WW_pnlWizardControl_2.Name = "WW_pnlWizardControl_2"
        Me.WW_pnlWizardControl_2.Size = New System.Drawing.Size(480, 248)
        Me.WW_pnlWizardControl_2.TabIndex = 3
        Me.WW_pnlWizardControl_2.Tag = "WizardControl"
        Me.WW_pnlWizardControl_2.Visible = False
        '
        'WW_lblImportingSelectedChannels2
        '
        Me.WW_lblImportingSelectedChannels2.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WW_lblImportingSelectedChannels2.Location = New System.Drawing.Point(8, 24)
        Me.WW_lblImportingSelectedChannels2.Name = "WW_lblImportingSelectedChannels2"
        Me.WW_lblImportingSelectedChannels2.Size = New System.Drawing.Size(472, 48)
        Me.WW_lblImportingSelectedChannels2.TabIndex = 3
        Me.WW_lblImportingSelectedChannels2.Text = "Please, note that this may take a while, depending on the number of channels you'v" & _
        "e selected. Once your channels are imported you can immediately start reading!"
        '
        'WW_lblCurrentChannel
        '
        Me.WW_lblCurrentChannel.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WW_lblCurrentChannel.ForeColor = System.Drawing.Color.Navy
        Me.WW_lblCurrentChannel.Location = New System.Drawing.Point(8, 104)
        Me.WW_lblCurrentChannel.Name = "WW_lblCurrentChannel"
        Me.WW_lblCurrentChannel.Size = New System.Drawing.Size(464, 16)
        Me.WW_lblCurrentChannel.TabIndex = 2
        Me.WW_lblCurrentChannel.Text = "Current Channel:"
        '
        'WW_lblImportingSelectedChannels
        '
        Me.WW_lblImportingSelectedChannels.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WW_lblImportingSelectedChannels.Location = New System.Drawing.Point(8, 8)
        Me.WW_lblImportingSelectedChannels.Name = "WW_lblImportingSelectedChannels"
        Me.WW_lblImportingSelectedChannels.Size = New System.Drawing.Size(464, 16)
        Me.WW_lblImportingSelectedChannels.TabIndex = 1
        Me.WW_lblImportingSelectedChannels.Text = "Your selected channels are being imported..."
        '
        'WW_ProgressBar
        '
        Me.WW_ProgressBar.Location = New System.Drawing.Point(8, 80)
        Me.WW_ProgressBar.Maximum = 0
        Me.WW_ProgressBar.Name = "WW_ProgressBar"
        Me.WW_ProgressBar.Size = New System.Drawing.Size(464, 16)
        Me.WW_ProgressBar.TabIndex = 1
        '
        'Welcome
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(480, 355)
        Me.Controls.Add(Me.WW_pnlWizardControl_2)
        Me.Controls.Add(Me.WW_pnlWizardControl_1)
        Me.Controls.Add(Me.WW_cmdPrevious)
        Me.Controls.Add(Me.WW_cmdNext)
        Me.Controls.Add(Me.WW_cmdCancel)
        Me.Controls.Add(Me.WW_pnlWizardControl_0)
        Me.Controls.Add(Me.WW_pnlWizardBackground)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "Welcome"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "WelnoTro - Welcome!"
        Me.WW_pnlWizardBackground.ResumeLayout(False)
        CType(Me.WW_TutorialBrowser, System.ComponentModel.ISupportInitialize).EndInit()
        Me.WW_pnlWizardControl_0.ResumeLayout(False)
        Me.WW_pnlWizardControl_1.ResumeLayout(False)
        Me.WW_pnlWizardControl_2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
