Partial Class MoveChannel
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents MC_lblMoveChannel As System.Windows.Forms.Label
    Friend WithEvents MC_lblToCategory As System.Windows.Forms.Label
    Friend WithEvents MC_cmdCancel As System.Windows.Forms.Button
    Friend WithEvents MC_cmdOk As System.Windows.Forms.Button
    Friend WithEvents MC_cmbChooseNewFeedCategory As System.Windows.Forms.ComboBox
    Friend WithEvents NC_pnlWizardBackground As System.Windows.Forms.Panel
    Friend WithEvents NC_picWizardImage As System.Windows.Forms.PictureBox
    Friend WithEvents NC_lblWizardTitle As System.Windows.Forms.Label
    Friend WithEvents NC_lblWizardSubtitle As System.Windows.Forms.Label

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(MoveChannel))
        Me.MC_cmdCancel = New System.Windows.Forms.Button()
        Me.MC_cmdOk = New System.Windows.Forms.Button()
        Me.MC_cmbChooseNewFeedCategory = New System.Windows.Forms.ComboBox()
        Me.MC_lblMoveChannel = New System.Windows.Forms.Label()
        Me.MC_lblToCategory = New System.Windows.Forms.Label()
        Me.NC_pnlWizardBackground = New System.Windows.Forms.Panel()
        Me.NC_picWizardImage = New System.Windows.Forms.PictureBox()
        Me.NC_lblWizardTitle = New System.Windows.Forms.Label()
        Me.NC_lblWizardSubtitle = New System.Windows.Forms.Label()
        Me.NC_pnlWizardBackground.SuspendLayout()
        Me.SuspendLayout()
        '
        'MC_cmdCancel
        '
        Me.MC_cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.MC_cmdCancel.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MC_cmdCancel.Location = New System.Drawing.Point(344, 148)
        Me.MC_cmdCancel.Name = "MC_cmdCancel"
        Me.MC_cmdCancel.Size = New System.Drawing.Size(80, 28)
        Me.MC_cmdCancel.TabIndex = 6
        Me.MC_cmdCancel.Text = "&Cancel"
        '
        'MC_cmdOk
        '
        Me.MC_cmdOk.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MC_cmdOk.Location = New System.Drawing.Point(256, 148)
        Me.MC_cmdOk.Name = "MC_cmdOk"
        Me.MC_cmdOk.Size = New System.Drawing.Size(80, 28)
        Me.MC_cmdOk.TabIndex = 5
        Me.MC_cmdOk.Text = "&Ok"
        '
        'MC_cmbChooseNewFeedCategory
        '
        Me.MC_cmbChooseNewFeedCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.MC_cmbChooseNewFeedCategory.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MC_cmbChooseNewFeedCategory.Location = New System.Drawing.Point(8, 116)
        Me.MC_cmbChooseNewFeedCategory.Name = "MC_cmbChooseNewFeedCategory"
        Me.MC_cmbChooseNewFeedCategory.Size = New System.Drawing.Size(416, 24)
        Me.MC_cmbChooseNewFeedCategory.TabIndex = 4
        '
        'MC_lblMoveChannel
        '
        Me.MC_lblMoveChannel.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MC_lblMoveChannel.ForeColor = System.Drawing.Color.Navy
        Me.MC_lblMoveChannel.Location = New System.Drawing.Point(8, 72)
        Me.MC_lblMoveChannel.Name = "MC_lblMoveChannel"
        Me.MC_lblMoveChannel.Size = New System.Drawing.Size(416, 16)
        Me.MC_lblMoveChannel.TabIndex = 1
        Me.MC_lblMoveChannel.Text = "Move Channel: ???"
        '
        'MC_lblToCategory
        '
        Me.MC_lblToCategory.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MC_lblToCategory.ForeColor = System.Drawing.SystemColors.ControlText
        Me.MC_lblToCategory.Location = New System.Drawing.Point(8, 96)
        Me.MC_lblToCategory.Name = "MC_lblToCategory"
        Me.MC_lblToCategory.Size = New System.Drawing.Size(104, 16)
        Me.MC_lblToCategory.TabIndex = 3
        Me.MC_lblToCategory.Text = "To Category:"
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
        Me.NC_lblWizardTitle.Size = New System.Drawing.Size(112, 16)
        Me.NC_lblWizardTitle.TabIndex = 0
        Me.NC_lblWizardTitle.Text = "Move Channel"
        '
        'NC_lblWizardSubtitle
        '
        Me.NC_lblWizardSubtitle.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NC_lblWizardSubtitle.Location = New System.Drawing.Point(108, 32)
        Me.NC_lblWizardSubtitle.Name = "NC_lblWizardSubtitle"
        Me.NC_lblWizardSubtitle.Size = New System.Drawing.Size(253, 16)
        Me.NC_lblWizardSubtitle.TabIndex = 0
        Me.NC_lblWizardSubtitle.Text = "Move channel to another category..."
        '
        'MoveChannel
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(432, 183)
        Me.Controls.Add(Me.MC_lblMoveChannel)
        Me.Controls.Add(Me.NC_pnlWizardBackground)
        Me.Controls.Add(Me.MC_lblToCategory)
        Me.Controls.Add(Me.MC_cmbChooseNewFeedCategory)
        Me.Controls.Add(Me.MC_cmdOk)
        Me.Controls.Add(Me.MC_cmdCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "MoveChannel"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Move Channel"
        Me.NC_pnlWizardBackground.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
