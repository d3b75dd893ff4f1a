<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RenameCategory
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents RC_cmdCancel As System.Windows.Forms.Button
    Friend WithEvents RC_cmdOk As System.Windows.Forms.Button
    Friend WithEvents RC_txtNewCategoryName As System.Windows.Forms.TextBox
    Friend WithEvents NC_pnlWizardBackground As System.Windows.Forms.Panel
    Friend WithEvents NC_picWizardImage As System.Windows.Forms.PictureBox
    Friend WithEvents NC_lblWizardTitle As System.Windows.Forms.Label
    Friend WithEvents NC_lblWizardSubtitle As System.Windows.Forms.Label
    Friend WithEvents RC_lblCategoryName As System.Windows.Forms.Label

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(RenameCategory))
        Me.RC_txtNewCategoryName = New System.Windows.Forms.TextBox
        Me.RC_cmdCancel = New System.Windows.Forms.Button
        Me.RC_cmdOk = New System.Windows.Forms.Button
        Me.NC_pnlWizardBackground = New System.Windows.Forms.Panel
        Me.NC_picWizardImage = New System.Windows.Forms.PictureBox
        Me.NC_lblWizardTitle = New System.Windows.Forms.Label
        Me.NC_lblWizardSubtitle = New System.Windows.Forms.Label
        Me.RC_lblCategoryName = New System.Windows.Forms.Label
        Me.NC_pnlWizardBackground.SuspendLayout()
        Me.SuspendLayout()
        '
        'RC_txtNewCategoryName
        '
        Me.RC_txtNewCategoryName.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RC_txtNewCategoryName.Location = New System.Drawing.Point(8, 96)
        Me.RC_txtNewCategoryName.MaxLength = 255
        Me.RC_txtNewCategoryName.Name = "RC_txtNewCategoryName"
        Me.RC_txtNewCategoryName.Size = New System.Drawing.Size(416, 22)
        Me.RC_txtNewCategoryName.TabIndex = 0
        Me.RC_txtNewCategoryName.Text = ""
        '
        'RC_cmdCancel
        '
        Me.RC_cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.RC_cmdCancel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RC_cmdCancel.Location = New System.Drawing.Point(344, 128)
        Me.RC_cmdCancel.Name = "RC_cmdCancel"
        Me.RC_cmdCancel.Size = New System.Drawing.Size(80, 28)
        Me.RC_cmdCancel.TabIndex = 2
        Me.RC_cmdCancel.Text = "&Cancel"
        '
        'RC_cmdOk
        '
        Me.RC_cmdOk.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RC_cmdOk.Location = New System.Drawing.Point(256, 128)
        Me.RC_cmdOk.Name = "RC_cmdOk"
        Me.RC_cmdOk.Size = New System.Drawing.Size(80, 28)
        Me.RC_cmdOk.TabIndex = 1
        Me.RC_cmdOk.Text = "&Ok"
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
        Me.NC_pnlWizardBackground.TabIndex = 3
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
        Me.NC_lblWizardTitle.Size = New System.Drawing.Size(144, 16)
        Me.NC_lblWizardTitle.TabIndex = 0
        Me.NC_lblWizardTitle.Text = "Rename Category"
        '
        'NC_lblWizardSubtitle
        '
        Me.NC_lblWizardSubtitle.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NC_lblWizardSubtitle.Location = New System.Drawing.Point(127, 32)
        Me.NC_lblWizardSubtitle.Name = "NC_lblWizardSubtitle"
        Me.NC_lblWizardSubtitle.Size = New System.Drawing.Size(264, 16)
        Me.NC_lblWizardSubtitle.TabIndex = 0
        Me.NC_lblWizardSubtitle.Text = "Rename the selected category..."
        '
        'RC_lblCategoryName
        '
        Me.RC_lblCategoryName.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RC_lblCategoryName.Location = New System.Drawing.Point(8, 72)
        Me.RC_lblCategoryName.Name = "RC_lblCategoryName"
        Me.RC_lblCategoryName.Size = New System.Drawing.Size(312, 16)
        Me.RC_lblCategoryName.TabIndex = 4
        Me.RC_lblCategoryName.Text = "Enter a new name for your category below..."
        '
        'RenameCategory
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.RC_cmdCancel
        Me.ClientSize = New System.Drawing.Size(432, 163)
        Me.Controls.Add(Me.RC_lblCategoryName)
        Me.Controls.Add(Me.NC_pnlWizardBackground)
        Me.Controls.Add(Me.RC_cmdOk)
        Me.Controls.Add(Me.RC_cmdCancel)
        Me.Controls.Add(Me.RC_txtNewCategoryName)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "RenameCategory"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Rename Category"
        Me.NC_pnlWizardBackground.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
