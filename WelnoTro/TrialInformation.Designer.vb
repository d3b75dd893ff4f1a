Partial Class TrialInformation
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
    Friend WithEvents OI_pnlWizardBackground As System.Windows.Forms.Panel
    Friend WithEvents OI_picWizardImage As System.Windows.Forms.PictureBox
    Friend WithEvents OI_lblWizardSubtitle As System.Windows.Forms.Label
    Friend WithEvents OI_lblWizardTitle As System.Windows.Forms.Label
    Friend WithEvents OI_lblInfo As System.Windows.Forms.Label
    Friend WithEvents ProgressBar As System.Windows.Forms.ProgressBar
    Friend WithEvents OI_cmdStart As System.Windows.Forms.Button
    Friend WithEvents OI_lblThankYou As System.Windows.Forms.Label
    Friend WithEvents OI_lblDaysLeft As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents OI_cmdRegister As System.Windows.Forms.Button
    Friend WithEvents OI_lblOrderInformationLink As System.Windows.Forms.LinkLabel
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(TrialInformation))
        Me.OI_cmdStart = New System.Windows.Forms.Button()
        Me.OI_pnlWizardBackground = New System.Windows.Forms.Panel()
        Me.OI_picWizardImage = New System.Windows.Forms.PictureBox()
        Me.OI_lblWizardTitle = New System.Windows.Forms.Label()
        Me.OI_lblWizardSubtitle = New System.Windows.Forms.Label()
        Me.OI_lblInfo = New System.Windows.Forms.Label()
        Me.ProgressBar = New System.Windows.Forms.ProgressBar()
        Me.OI_cmdRegister = New System.Windows.Forms.Button()
        Me.OI_lblThankYou = New System.Windows.Forms.Label()
        Me.OI_lblDaysLeft = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.OI_lblOrderInformationLink = New System.Windows.Forms.LinkLabel()
        Me.OI_pnlWizardBackground.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'OI_cmdStart
        '
        Me.OI_cmdStart.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OI_cmdStart.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OI_cmdStart.Location = New System.Drawing.Point(312, 232)
        Me.OI_cmdStart.Name = "OI_cmdStart"
        Me.OI_cmdStart.Size = New System.Drawing.Size(88, 28)
        Me.OI_cmdStart.TabIndex = 4
        Me.OI_cmdStart.Text = "&Start"
        '
        'OI_pnlWizardBackground
        '
        Me.OI_pnlWizardBackground.BackColor = System.Drawing.Color.White
        Me.OI_pnlWizardBackground.Controls.Add(Me.OI_picWizardImage)
        Me.OI_pnlWizardBackground.Controls.Add(Me.OI_lblWizardTitle)
        Me.OI_pnlWizardBackground.Controls.Add(Me.OI_lblWizardSubtitle)
        Me.OI_pnlWizardBackground.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OI_pnlWizardBackground.Location = New System.Drawing.Point(0, 0)
        Me.OI_pnlWizardBackground.Name = "OI_pnlWizardBackground"
        Me.OI_pnlWizardBackground.Size = New System.Drawing.Size(408, 64)
        Me.OI_pnlWizardBackground.TabIndex = 0
        '
        'OI_picWizardImage
        '
        Me.OI_picWizardImage.Image = CType(resources.GetObject("OI_picWizardImage.Image"), System.Drawing.Image)
        Me.OI_picWizardImage.Location = New System.Drawing.Point(24, 16)
        Me.OI_picWizardImage.Name = "OI_picWizardImage"
        Me.OI_picWizardImage.Size = New System.Drawing.Size(32, 32)
        Me.OI_picWizardImage.TabIndex = 8
        Me.OI_picWizardImage.TabStop = False
        '
        'OI_lblWizardTitle
        '
        Me.OI_lblWizardTitle.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OI_lblWizardTitle.Location = New System.Drawing.Point(64, 16)
        Me.OI_lblWizardTitle.Name = "OI_lblWizardTitle"
        Me.OI_lblWizardTitle.Size = New System.Drawing.Size(136, 16)
        Me.OI_lblWizardTitle.TabIndex = 1
        Me.OI_lblWizardTitle.Text = "Trial Information"
        '
        'OI_lblWizardSubtitle
        '
        Me.OI_lblWizardSubtitle.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OI_lblWizardSubtitle.Location = New System.Drawing.Point(100, 32)
        Me.OI_lblWizardSubtitle.Name = "OI_lblWizardSubtitle"
        Me.OI_lblWizardSubtitle.Size = New System.Drawing.Size(291, 16)
        Me.OI_lblWizardSubtitle.TabIndex = 1
        Me.OI_lblWizardSubtitle.Text = "View information about your trial-period..."
        '
        'OI_lblInfo
        '
        Me.OI_lblInfo.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OI_lblInfo.Location = New System.Drawing.Point(8, 96)
        Me.OI_lblInfo.Name = "OI_lblInfo"
        Me.OI_lblInfo.Size = New System.Drawing.Size(376, 32)
        Me.OI_lblInfo.TabIndex = 2
        Me.OI_lblInfo.Text = "WelnoTro is shareware, and must be registered in order to continue using it " & _
        "after a period of 21 days."
        '
        'ProgressBar
        '
        Me.ProgressBar.Location = New System.Drawing.Point(10, 48)
        Me.ProgressBar.Maximum = 21
        Me.ProgressBar.Name = "ProgressBar"
        Me.ProgressBar.Size = New System.Drawing.Size(373, 16)
        Me.ProgressBar.TabIndex = 1
        Me.ProgressBar.Value = 21
        '
        'OI_cmdRegister
        '
        Me.OI_cmdRegister.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OI_cmdRegister.Location = New System.Drawing.Point(216, 232)
        Me.OI_cmdRegister.Name = "OI_cmdRegister"
        Me.OI_cmdRegister.Size = New System.Drawing.Size(88, 28)
        Me.OI_cmdRegister.TabIndex = 5
        Me.OI_cmdRegister.Text = "&Register"
        '
        'OI_lblThankYou
        '
        Me.OI_lblThankYou.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OI_lblThankYou.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OI_lblThankYou.Location = New System.Drawing.Point(8, 72)
        Me.OI_lblThankYou.Name = "OI_lblThankYou"
        Me.OI_lblThankYou.Size = New System.Drawing.Size(296, 16)
        Me.OI_lblThankYou.TabIndex = 1
        Me.OI_lblThankYou.Text = "Thank you for trying WelnoTro!"
        '
        'OI_lblDaysLeft
        '
        Me.OI_lblDaysLeft.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OI_lblDaysLeft.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OI_lblDaysLeft.Location = New System.Drawing.Point(8, 24)
        Me.OI_lblDaysLeft.Name = "OI_lblDaysLeft"
        Me.OI_lblDaysLeft.Size = New System.Drawing.Size(368, 16)
        Me.OI_lblDaysLeft.TabIndex = 1
        Me.OI_lblDaysLeft.Text = "You have ?? day(s) left in your trial-period..."
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.OI_lblDaysLeft)
        Me.GroupBox1.Controls.Add(Me.ProgressBar)
        Me.GroupBox1.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.Navy
        Me.GroupBox1.Location = New System.Drawing.Point(8, 144)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(392, 80)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Trial Information"
        '
        'OI_lblOrderInformationLink
        '
        Me.OI_lblOrderInformationLink.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OI_lblOrderInformationLink.Location = New System.Drawing.Point(8, 240)
        Me.OI_lblOrderInformationLink.Name = "OI_lblOrderInformationLink"
        Me.OI_lblOrderInformationLink.Size = New System.Drawing.Size(128, 16)
        Me.OI_lblOrderInformationLink.TabIndex = 6
        Me.OI_lblOrderInformationLink.TabStop = True
        Me.OI_lblOrderInformationLink.Text = "Order Information"
        '
        'TrialInformation
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(408, 268)
        Me.Text = "WelnoTro - Trial Information"
        Me.ControlBox = False
        Me.Controls.Add(Me.OI_lblOrderInformationLink)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.OI_lblThankYou)
        Me.Controls.Add(Me.OI_cmdRegister)
        Me.Controls.Add(Me.OI_lblInfo)
        Me.Controls.Add(Me.OI_pnlWizardBackground)
        Me.Controls.Add(Me.OI_cmdStart)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "TrialInformation"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.OI_pnlWizardBackground.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
