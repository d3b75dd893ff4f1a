<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ChannelProperties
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
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents CP_TabControl As System.Windows.Forms.TabControl
    Friend WithEvents CP_lblChannelTitle As System.Windows.Forms.Label
    Friend WithEvents CP_txtChannelTitle As System.Windows.Forms.TextBox
    Friend WithEvents CP_txtChannelURL As System.Windows.Forms.TextBox
    Friend WithEvents CP_lblChannelURL As System.Windows.Forms.Label
    Friend WithEvents CP_lblUpdateFrequency As System.Windows.Forms.Label
    Friend WithEvents CP_Numeric_UpdateFrequency As System.Windows.Forms.NumericUpDown
    Friend WithEvents CP_lblMinutes As System.Windows.Forms.Label
    Friend WithEvents CP_lblItems As System.Windows.Forms.Label
    Friend WithEvents CP_Numeric_MaxItems As System.Windows.Forms.NumericUpDown
    Friend WithEvents CP_lblMaximumItems As System.Windows.Forms.Label
    Friend WithEvents CP_cmdApplySettings As System.Windows.Forms.Button
    Friend WithEvents CP_cmdClose As System.Windows.Forms.Button
    Friend WithEvents NC_pnlWizardBackground As System.Windows.Forms.Panel
    Friend WithEvents NC_picWizardImage As System.Windows.Forms.PictureBox
    Friend WithEvents NC_lblWizardTitle As System.Windows.Forms.Label
    Friend WithEvents NC_lblWizardSubtitle As System.Windows.Forms.Label
    Friend WithEvents CP_lblNote As System.Windows.Forms.Label
    Friend WithEvents CP_lblLastUpdated As System.Windows.Forms.Label

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(ChannelProperties))
        Me.CP_TabControl = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.CP_lblLastUpdated = New System.Windows.Forms.Label
        Me.CP_txtChannelURL = New System.Windows.Forms.TextBox
        Me.CP_lblChannelURL = New System.Windows.Forms.Label
        Me.CP_txtChannelTitle = New System.Windows.Forms.TextBox
        Me.CP_lblChannelTitle = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.CP_lblNote = New System.Windows.Forms.Label
        Me.CP_lblItems = New System.Windows.Forms.Label
        Me.CP_Numeric_MaxItems = New System.Windows.Forms.NumericUpDown
        Me.CP_lblMaximumItems = New System.Windows.Forms.Label
        Me.CP_lblMinutes = New System.Windows.Forms.Label
        Me.CP_Numeric_UpdateFrequency = New System.Windows.Forms.NumericUpDown
        Me.CP_lblUpdateFrequency = New System.Windows.Forms.Label
        Me.CP_cmdApplySettings = New System.Windows.Forms.Button
        Me.CP_cmdClose = New System.Windows.Forms.Button
        Me.NC_pnlWizardBackground = New System.Windows.Forms.Panel
        Me.NC_picWizardImage = New System.Windows.Forms.PictureBox
        Me.NC_lblWizardTitle = New System.Windows.Forms.Label
        Me.NC_lblWizardSubtitle = New System.Windows.Forms.Label
        Me.CP_TabControl.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.CP_Numeric_MaxItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CP_Numeric_UpdateFrequency, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.NC_pnlWizardBackground.SuspendLayout()
        Me.SuspendLayout()
        '
        'CP_TabControl
        '
        Me.CP_TabControl.Controls.Add(Me.TabPage1)
        Me.CP_TabControl.Controls.Add(Me.TabPage2)
        Me.CP_TabControl.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CP_TabControl.HotTrack = True
        Me.CP_TabControl.Location = New System.Drawing.Point(8, 72)
        Me.CP_TabControl.Name = "CP_TabControl"
        Me.CP_TabControl.SelectedIndex = 0
        Me.CP_TabControl.Size = New System.Drawing.Size(416, 232)
        Me.CP_TabControl.TabIndex = 2
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.CP_lblLastUpdated)
        Me.TabPage1.Controls.Add(Me.CP_txtChannelURL)
        Me.TabPage1.Controls.Add(Me.CP_lblChannelURL)
        Me.TabPage1.Controls.Add(Me.CP_txtChannelTitle)
        Me.TabPage1.Controls.Add(Me.CP_lblChannelTitle)
        Me.TabPage1.Location = New System.Drawing.Point(4, 25)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(408, 203)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Information"
        '
        'CP_lblLastUpdated
        '
        Me.CP_lblLastUpdated.Location = New System.Drawing.Point(8, 176)
        Me.CP_lblLastUpdated.Name = "CP_lblLastUpdated"
        Me.CP_lblLastUpdated.Size = New System.Drawing.Size(384, 16)
        Me.CP_lblLastUpdated.TabIndex = 4
        Me.CP_lblLastUpdated.Text = "Last Update: ?"
        '
        'CP_txtChannelURL
        '
        Me.CP_txtChannelURL.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CP_txtChannelURL.Location = New System.Drawing.Point(8, 88)
        Me.CP_txtChannelURL.Name = "CP_txtChannelURL"
        Me.CP_txtChannelURL.Size = New System.Drawing.Size(392, 23)
        Me.CP_txtChannelURL.TabIndex = 3
        Me.CP_txtChannelURL.Text = ""
        '
        'CP_lblChannelURL
        '
        Me.CP_lblChannelURL.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CP_lblChannelURL.ForeColor = System.Drawing.Color.Navy
        Me.CP_lblChannelURL.Location = New System.Drawing.Point(8, 64)
        Me.CP_lblChannelURL.Name = "CP_lblChannelURL"
        Me.CP_lblChannelURL.Size = New System.Drawing.Size(104, 16)
        Me.CP_lblChannelURL.TabIndex = 2
        Me.CP_lblChannelURL.Text = "Channel URL"
        '
        'CP_txtChannelTitle
        '
        Me.CP_txtChannelTitle.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CP_txtChannelTitle.Location = New System.Drawing.Point(8, 32)
        Me.CP_txtChannelTitle.Name = "CP_txtChannelTitle"
        Me.CP_txtChannelTitle.Size = New System.Drawing.Size(392, 23)
        Me.CP_txtChannelTitle.TabIndex = 1
        Me.CP_txtChannelTitle.Text = ""
        '
        'CP_lblChannelTitle
        '
        Me.CP_lblChannelTitle.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CP_lblChannelTitle.ForeColor = System.Drawing.Color.Navy
        Me.CP_lblChannelTitle.Location = New System.Drawing.Point(8, 8)
        Me.CP_lblChannelTitle.Name = "CP_lblChannelTitle"
        Me.CP_lblChannelTitle.Size = New System.Drawing.Size(104, 16)
        Me.CP_lblChannelTitle.TabIndex = 0
        Me.CP_lblChannelTitle.Text = "Channel Title"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.CP_lblNote)
        Me.TabPage2.Controls.Add(Me.CP_lblItems)
        Me.TabPage2.Controls.Add(Me.CP_Numeric_MaxItems)
        Me.TabPage2.Controls.Add(Me.CP_lblMaximumItems)
        Me.TabPage2.Controls.Add(Me.CP_lblMinutes)
        Me.TabPage2.Controls.Add(Me.CP_Numeric_UpdateFrequency)
        Me.TabPage2.Controls.Add(Me.CP_lblUpdateFrequency)
        Me.TabPage2.Location = New System.Drawing.Point(4, 25)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(408, 203)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Settings"
        '
        'CP_lblNote
        '
        Me.CP_lblNote.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CP_lblNote.Location = New System.Drawing.Point(8, 176)
        Me.CP_lblNote.Name = "CP_lblNote"
        Me.CP_lblNote.Size = New System.Drawing.Size(384, 16)
        Me.CP_lblNote.TabIndex = 11
        Me.CP_lblNote.Text = "Enter a zero for default setting, defined in Preferences."
        '
        'CP_lblItems
        '
        Me.CP_lblItems.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CP_lblItems.Location = New System.Drawing.Point(88, 99)
        Me.CP_lblItems.Name = "CP_lblItems"
        Me.CP_lblItems.Size = New System.Drawing.Size(48, 16)
        Me.CP_lblItems.TabIndex = 8
        Me.CP_lblItems.Text = "items."
        '
        'CP_Numeric_MaxItems
        '
        Me.CP_Numeric_MaxItems.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CP_Numeric_MaxItems.Location = New System.Drawing.Point(8, 96)
        Me.CP_Numeric_MaxItems.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.CP_Numeric_MaxItems.Name = "CP_Numeric_MaxItems"
        Me.CP_Numeric_MaxItems.Size = New System.Drawing.Size(72, 23)
        Me.CP_Numeric_MaxItems.TabIndex = 7
        Me.CP_Numeric_MaxItems.Value = New Decimal(New Integer() {200, 0, 0, 0})
        '
        'CP_lblMaximumItems
        '
        Me.CP_lblMaximumItems.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CP_lblMaximumItems.ForeColor = System.Drawing.Color.Navy
        Me.CP_lblMaximumItems.Location = New System.Drawing.Point(8, 72)
        Me.CP_lblMaximumItems.Name = "CP_lblMaximumItems"
        Me.CP_lblMaximumItems.Size = New System.Drawing.Size(128, 16)
        Me.CP_lblMaximumItems.TabIndex = 6
        Me.CP_lblMaximumItems.Text = "Maximum Items"
        '
        'CP_lblMinutes
        '
        Me.CP_lblMinutes.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CP_lblMinutes.Location = New System.Drawing.Point(88, 34)
        Me.CP_lblMinutes.Name = "CP_lblMinutes"
        Me.CP_lblMinutes.Size = New System.Drawing.Size(64, 16)
        Me.CP_lblMinutes.TabIndex = 5
        Me.CP_lblMinutes.Text = "minutes."
        '
        'CP_Numeric_UpdateFrequency
        '
        Me.CP_Numeric_UpdateFrequency.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CP_Numeric_UpdateFrequency.Location = New System.Drawing.Point(8, 32)
        Me.CP_Numeric_UpdateFrequency.Maximum = New Decimal(New Integer() {1440, 0, 0, 0})
        Me.CP_Numeric_UpdateFrequency.Name = "CP_Numeric_UpdateFrequency"
        Me.CP_Numeric_UpdateFrequency.Size = New System.Drawing.Size(72, 23)
        Me.CP_Numeric_UpdateFrequency.TabIndex = 4
        Me.CP_Numeric_UpdateFrequency.Value = New Decimal(New Integer() {30, 0, 0, 0})
        '
        'CP_lblUpdateFrequency
        '
        Me.CP_lblUpdateFrequency.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CP_lblUpdateFrequency.ForeColor = System.Drawing.Color.Navy
        Me.CP_lblUpdateFrequency.Location = New System.Drawing.Point(8, 8)
        Me.CP_lblUpdateFrequency.Name = "CP_lblUpdateFrequency"
        Me.CP_lblUpdateFrequency.Size = New System.Drawing.Size(144, 16)
        Me.CP_lblUpdateFrequency.TabIndex = 0
        Me.CP_lblUpdateFrequency.Text = "Update Frequency"
        '
        'CP_cmdApplySettings
        '
        Me.CP_cmdApplySettings.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CP_cmdApplySettings.Location = New System.Drawing.Point(344, 312)
        Me.CP_cmdApplySettings.Name = "CP_cmdApplySettings"
        Me.CP_cmdApplySettings.Size = New System.Drawing.Size(80, 28)
        Me.CP_cmdApplySettings.TabIndex = 1
        Me.CP_cmdApplySettings.Text = "&Apply"
        '
        'CP_cmdClose
        '
        Me.CP_cmdClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CP_cmdClose.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CP_cmdClose.Location = New System.Drawing.Point(256, 312)
        Me.CP_cmdClose.Name = "CP_cmdClose"
        Me.CP_cmdClose.Size = New System.Drawing.Size(80, 28)
        Me.CP_cmdClose.TabIndex = 0
        Me.CP_cmdClose.Text = "&Close"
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
        Me.NC_lblWizardTitle.Size = New System.Drawing.Size(152, 16)
        Me.NC_lblWizardTitle.TabIndex = 0
        Me.NC_lblWizardTitle.Text = "Channel Properties"
        '
        'NC_lblWizardSubtitle
        '
        Me.NC_lblWizardSubtitle.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NC_lblWizardSubtitle.Location = New System.Drawing.Point(128, 32)
        Me.NC_lblWizardSubtitle.Name = "NC_lblWizardSubtitle"
        Me.NC_lblWizardSubtitle.Size = New System.Drawing.Size(277, 16)
        Me.NC_lblWizardSubtitle.TabIndex = 0
        Me.NC_lblWizardSubtitle.Text = "View and modify Channel Information..."
        '
        'ChannelProperties
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.CP_cmdClose
        Me.ClientSize = New System.Drawing.Size(432, 348)
        Me.Controls.Add(Me.NC_pnlWizardBackground)
        Me.Controls.Add(Me.CP_cmdClose)
        Me.Controls.Add(Me.CP_cmdApplySettings)
        Me.Controls.Add(Me.CP_TabControl)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ChannelProperties"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Channel Properties"
        Me.CP_TabControl.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        CType(Me.CP_Numeric_MaxItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CP_Numeric_UpdateFrequency, System.ComponentModel.ISupportInitialize).EndInit()
        Me.NC_pnlWizardBackground.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
