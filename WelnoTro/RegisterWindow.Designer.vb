Partial Class RegisterWindow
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

	Friend WithEvents RW_pnlWizardBackground As System.Windows.Forms.Panel
	Friend WithEvents RW_picWizardImage As System.Windows.Forms.PictureBox
	Friend WithEvents RW_lblWizardTitle As System.Windows.Forms.Label
	Friend WithEvents RW_lblWizardSubtitle As System.Windows.Forms.Label
	Friend WithEvents RW_lblEnterRegistrationDetails As System.Windows.Forms.Label
	Friend WithEvents RW_frmRegistrationDetails As System.Windows.Forms.GroupBox
	Friend WithEvents RW_txtLicenseName As System.Windows.Forms.TextBox
	Friend WithEvents RW_lblLicenseName As System.Windows.Forms.Label
	Friend WithEvents RW_lblLicenseKey As System.Windows.Forms.Label
	Friend WithEvents RW_txtLicenseKey As System.Windows.Forms.TextBox
	Friend WithEvents RW_cmdOrderNow As System.Windows.Forms.Button
	Friend WithEvents RW_cmdRegister As System.Windows.Forms.Button
	Friend WithEvents RW_cmdCancel As System.Windows.Forms.Button
	Friend WithEvents RW_lblMoreInformationLink As System.Windows.Forms.LinkLabel

	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(RegisterWindow))
		Me.RW_pnlWizardBackground = New System.Windows.Forms.Panel
		Me.RW_picWizardImage = New System.Windows.Forms.PictureBox
		Me.RW_lblWizardTitle = New System.Windows.Forms.Label
		Me.RW_lblWizardSubtitle = New System.Windows.Forms.Label
		Me.RW_lblEnterRegistrationDetails = New System.Windows.Forms.Label
		Me.RW_frmRegistrationDetails = New System.Windows.Forms.GroupBox
		Me.RW_txtLicenseKey = New System.Windows.Forms.TextBox
		Me.RW_lblLicenseKey = New System.Windows.Forms.Label
		Me.RW_lblLicenseName = New System.Windows.Forms.Label
		Me.RW_txtLicenseName = New System.Windows.Forms.TextBox
		Me.RW_cmdOrderNow = New System.Windows.Forms.Button
		Me.RW_cmdRegister = New System.Windows.Forms.Button
		Me.RW_cmdCancel = New System.Windows.Forms.Button
		Me.RW_lblMoreInformationLink = New System.Windows.Forms.LinkLabel
		Me.RW_pnlWizardBackground.SuspendLayout()
		Me.RW_frmRegistrationDetails.SuspendLayout()
		Me.SuspendLayout()
		'
		'RW_pnlWizardBackground
		'
		Me.RW_pnlWizardBackground.BackColor = System.Drawing.Color.White
		Me.RW_pnlWizardBackground.Controls.Add(Me.RW_picWizardImage)
		Me.RW_pnlWizardBackground.Controls.Add(Me.RW_lblWizardTitle)
		Me.RW_pnlWizardBackground.Controls.Add(Me.RW_lblWizardSubtitle)
		Me.RW_pnlWizardBackground.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.RW_pnlWizardBackground.Location = New System.Drawing.Point(0, 0)
		Me.RW_pnlWizardBackground.Name = "RW_pnlWizardBackground"
		Me.RW_pnlWizardBackground.Size = New System.Drawing.Size(384, 64)
		Me.RW_pnlWizardBackground.TabIndex = 0
		'
		'RW_picWizardImage
		'
		Me.RW_picWizardImage.Image = CType(resources.GetObject("RW_picWizardImage.Image"), System.Drawing.Image)
		Me.RW_picWizardImage.Location = New System.Drawing.Point(16, 16)
		Me.RW_picWizardImage.Name = "RW_picWizardImage"
		Me.RW_picWizardImage.Size = New System.Drawing.Size(32, 32)
		Me.RW_picWizardImage.TabIndex = 8
		Me.RW_picWizardImage.TabStop = False
		'
		'RW_lblWizardTitle
		'
		Me.RW_lblWizardTitle.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.RW_lblWizardTitle.Location = New System.Drawing.Point(64, 16)
		Me.RW_lblWizardTitle.Name = "RW_lblWizardTitle"
		Me.RW_lblWizardTitle.Size = New System.Drawing.Size(200, 16)
		Me.RW_lblWizardTitle.TabIndex = 1
		Me.RW_lblWizardTitle.Text = "Register WelnoTro"
		'
		'RW_lblWizardSubtitle
		'
		Me.RW_lblWizardSubtitle.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.RW_lblWizardSubtitle.Location = New System.Drawing.Point(128, 32)
		Me.RW_lblWizardSubtitle.Name = "RW_lblWizardSubtitle"
		Me.RW_lblWizardSubtitle.Size = New System.Drawing.Size(224, 16)
		Me.RW_lblWizardSubtitle.TabIndex = 1
		Me.RW_lblWizardSubtitle.Text = "Enter your registration details..."
		'
		'RW_lblEnterRegistrationDetails
		'
		Me.RW_lblEnterRegistrationDetails.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.RW_lblEnterRegistrationDetails.Location = New System.Drawing.Point(8, 72)
		Me.RW_lblEnterRegistrationDetails.Name = "RW_lblEnterRegistrationDetails"
		Me.RW_lblEnterRegistrationDetails.Size = New System.Drawing.Size(368, 16)
		Me.RW_lblEnterRegistrationDetails.TabIndex = 1
		Me.RW_lblEnterRegistrationDetails.Text = "Please, enter your registration details below..."
		'
		'RW_frmRegistrationDetails
		'
		Me.RW_frmRegistrationDetails.Controls.Add(Me.RW_txtLicenseKey)
		Me.RW_frmRegistrationDetails.Controls.Add(Me.RW_lblLicenseKey)
		Me.RW_frmRegistrationDetails.Controls.Add(Me.RW_lblLicenseName)
		Me.RW_frmRegistrationDetails.Controls.Add(Me.RW_txtLicenseName)
		Me.RW_frmRegistrationDetails.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.RW_frmRegistrationDetails.ForeColor = System.Drawing.Color.Navy
		Me.RW_frmRegistrationDetails.Location = New System.Drawing.Point(8, 128)
		Me.RW_frmRegistrationDetails.Name = "RW_frmRegistrationDetails"
		Me.RW_frmRegistrationDetails.Size = New System.Drawing.Size(368, 83)
		Me.RW_frmRegistrationDetails.TabIndex = 0
		Me.RW_frmRegistrationDetails.TabStop = False
		Me.RW_frmRegistrationDetails.Text = "Registration Details"
		'
		'RW_txtLicenseKey
		'
		Me.RW_txtLicenseKey.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.RW_txtLicenseKey.Location = New System.Drawing.Point(120, 52)
		Me.RW_txtLicenseKey.Name = "RW_txtLicenseKey"
		Me.RW_txtLicenseKey.Size = New System.Drawing.Size(240, 23)
		Me.RW_txtLicenseKey.TabIndex = 2
		Me.RW_txtLicenseKey.Text = ""
		'
		'RW_lblLicenseKey
		'
		Me.RW_lblLicenseKey.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.RW_lblLicenseKey.ForeColor = System.Drawing.SystemColors.ControlText
		Me.RW_lblLicenseKey.Location = New System.Drawing.Point(8, 53)
		Me.RW_lblLicenseKey.Name = "RW_lblLicenseKey"
		Me.RW_lblLicenseKey.Size = New System.Drawing.Size(96, 16)
		Me.RW_lblLicenseKey.TabIndex = 2
		Me.RW_lblLicenseKey.Text = "License Key:"
		'
		'RW_lblLicenseName
		'
		Me.RW_lblLicenseName.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.RW_lblLicenseName.ForeColor = System.Drawing.SystemColors.ControlText
		Me.RW_lblLicenseName.Location = New System.Drawing.Point(8, 26)
		Me.RW_lblLicenseName.Name = "RW_lblLicenseName"
		Me.RW_lblLicenseName.Size = New System.Drawing.Size(104, 16)
		Me.RW_lblLicenseName.TabIndex = 1
		Me.RW_lblLicenseName.Text = "License Name:"
		'
		'RW_txtLicenseName
		'
		Me.RW_txtLicenseName.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.RW_txtLicenseName.Location = New System.Drawing.Point(120, 24)
		Me.RW_txtLicenseName.Name = "RW_txtLicenseName"
		Me.RW_txtLicenseName.Size = New System.Drawing.Size(240, 23)
		Me.RW_txtLicenseName.TabIndex = 1
		Me.RW_txtLicenseName.Text = ""
		'
		'RW_cmdOrderNow
		'
		Me.RW_cmdOrderNow.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.RW_cmdOrderNow.ForeColor = System.Drawing.SystemColors.ControlText
		Me.RW_cmdOrderNow.Location = New System.Drawing.Point(176, 224)
		Me.RW_cmdOrderNow.Name = "RW_cmdOrderNow"
		Me.RW_cmdOrderNow.Size = New System.Drawing.Size(112, 28)
		Me.RW_cmdOrderNow.TabIndex = 3
		Me.RW_cmdOrderNow.Text = "&Order Now!"
		'
		'RW_cmdRegister
		'
		Me.RW_cmdRegister.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.RW_cmdRegister.Location = New System.Drawing.Point(296, 224)
		Me.RW_cmdRegister.Name = "RW_cmdRegister"
		Me.RW_cmdRegister.Size = New System.Drawing.Size(80, 28)
		Me.RW_cmdRegister.TabIndex = 2
		Me.RW_cmdRegister.Text = "&Register"
		'
		'RW_cmdCancel
		'
		Me.RW_cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.RW_cmdCancel.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.RW_cmdCancel.Location = New System.Drawing.Point(88, 224)
		Me.RW_cmdCancel.Name = "RW_cmdCancel"
		Me.RW_cmdCancel.Size = New System.Drawing.Size(80, 28)
		Me.RW_cmdCancel.TabIndex = 4
		Me.RW_cmdCancel.Text = "&Cancel"
		'
		'RW_lblMoreInformationLink
		'
		Me.RW_lblMoreInformationLink.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.RW_lblMoreInformationLink.Location = New System.Drawing.Point(8, 96)
		Me.RW_lblMoreInformationLink.Name = "RW_lblMoreInformationLink"
		Me.RW_lblMoreInformationLink.Size = New System.Drawing.Size(320, 16)
		Me.RW_lblMoreInformationLink.TabIndex = 5
		Me.RW_lblMoreInformationLink.TabStop = True
		Me.RW_lblMoreInformationLink.Text = "» Click here for information about registering."
		'
		'RegisterWindow
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.CancelButton = Me.RW_cmdCancel
		Me.ClientSize = New System.Drawing.Size(384, 259)
		Me.Controls.Add(Me.RW_lblMoreInformationLink)
		Me.Controls.Add(Me.RW_cmdCancel)
		Me.Controls.Add(Me.RW_cmdOrderNow)
		Me.Controls.Add(Me.RW_cmdRegister)
		Me.Controls.Add(Me.RW_frmRegistrationDetails)
		Me.Controls.Add(Me.RW_lblEnterRegistrationDetails)
		Me.Controls.Add(Me.RW_pnlWizardBackground)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "RegisterWindow"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "Register WelnoTro"
		Me.RW_pnlWizardBackground.ResumeLayout(False)
		Me.RW_frmRegistrationDetails.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub

End Class
