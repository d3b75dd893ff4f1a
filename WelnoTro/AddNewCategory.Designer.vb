<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AddNewCategory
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
    Friend WithEvents NC_cmdCancel As System.Windows.Forms.Button
    Friend WithEvents NC_pnlWizardBackground As System.Windows.Forms.Panel
    Friend WithEvents NC_lblWizardSubtitle As System.Windows.Forms.Label
    Friend WithEvents NC_cmdOk As System.Windows.Forms.Button
    Friend WithEvents NC_lblWizardTitle As System.Windows.Forms.Label
    Friend WithEvents NC_txtCategoryName As System.Windows.Forms.TextBox
    Friend WithEvents NC_lblCategoryName As System.Windows.Forms.Label
    Friend WithEvents NC_picWizardImage As System.Windows.Forms.PictureBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer. 
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(AddNewCategory))
        Me.NC_cmdCancel = New System.Windows.Forms.Button
        Me.NC_pnlWizardBackground = New System.Windows.Forms.Panel
        Me.NC_picWizardImage = New System.Windows.Forms.PictureBox
        Me.NC_lblWizardTitle = New System.Windows.Forms.Label
        Me.NC_lblWizardSubtitle = New System.Windows.Forms.Label
        Me.NC_txtCategoryName = New System.Windows.Forms.TextBox
        Me.NC_cmdOk = New System.Windows.Forms.Button
        Me.NC_lblCategoryName = New System.Windows.Forms.Label
        Me.NC_pnlWizardBackground.SuspendLayout()
        Me.SuspendLayout()
        '
        'NC_cmdCancel
        '
        Me.NC_cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.NC_cmdCancel.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NC_cmdCancel.Location = New System.Drawing.Point(344, 128)
        Me.NC_cmdCancel.Name = "NC_cmdCancel"
        Me.NC_cmdCancel.Size = New System.Drawing.Size(80, 28)
        Me.NC_cmdCancel.TabIndex = 4
        Me.NC_cmdCancel.Text = "&Cancel"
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
        Me.NC_lblWizardTitle.Text = "New Category"
        '
        'NC_lblWizardSubtitle
        '
        Me.NC_lblWizardSubtitle.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NC_lblWizardSubtitle.Location = New System.Drawing.Point(99, 32)
        Me.NC_lblWizardSubtitle.Name = "NC_lblWizardSubtitle"
        Me.NC_lblWizardSubtitle.Size = New System.Drawing.Size(301, 16)
        Me.NC_lblWizardSubtitle.TabIndex = 0
        Me.NC_lblWizardSubtitle.Text = "Create a new category for your webfeeds..."
        '
        'NC_txtCategoryName
        '
        Me.NC_txtCategoryName.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NC_txtCategoryName.Location = New System.Drawing.Point(8, 96)
        Me.NC_txtCategoryName.MaxLength = 255
        Me.NC_txtCategoryName.Name = "NC_txtCategoryName"
        Me.NC_txtCategoryName.Size = New System.Drawing.Size(416, 23)
        Me.NC_txtCategoryName.TabIndex = 2
        Me.NC_txtCategoryName.Text = ""
        '
        'NC_cmdOk
        '
        Me.NC_cmdOk.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NC_cmdOk.Location = New System.Drawing.Point(256, 128)
        Me.NC_cmdOk.Name = "NC_cmdOk"
        Me.NC_cmdOk.Size = New System.Drawing.Size(80, 28)
        Me.NC_cmdOk.TabIndex = 3
        Me.NC_cmdOk.Text = "&Ok"
        '
        'NC_lblCategoryName
        '
        Me.NC_lblCategoryName.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NC_lblCategoryName.Location = New System.Drawing.Point(8, 72)
        Me.NC_lblCategoryName.Name = "NC_lblCategoryName"
        Me.NC_lblCategoryName.Size = New System.Drawing.Size(280, 16)
        Me.NC_lblCategoryName.TabIndex = 1
        Me.NC_lblCategoryName.Text = "Enter a name for your category below..."
        '
        'AddNewCategory
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.NC_cmdCancel
        Me.ClientSize = New System.Drawing.Size(432, 163)
        Me.Controls.Add(Me.NC_lblCategoryName)
        Me.Controls.Add(Me.NC_cmdCancel)
        Me.Controls.Add(Me.NC_pnlWizardBackground)
        Me.Controls.Add(Me.NC_txtCategoryName)
        Me.Controls.Add(Me.NC_cmdOk)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AddNewCategory"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "New Category"
        Me.NC_pnlWizardBackground.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
