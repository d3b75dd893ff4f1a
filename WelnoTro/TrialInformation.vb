''' <summary>
''' Shows a trial notice with three ways out: Start closes the form, Register opens RegisterWindow
''' as a modal dialog owned by this form and disposes it once closed, and the link opens a local
''' order page.
''' </summary>
Public Class TrialInformation

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub OrderInformation_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = New System.Drawing.Icon(Me.GetType, "AppIcon.ico")
    End Sub

    Private Sub OI_cmdStart_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OI_cmdStart.Click
        Me.Close()
    End Sub

    Private Sub OI_cmdRegister_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OI_cmdRegister.Click
        Dim MainRegWin As New RegisterWindow
        MainRegWin.ShowDialog(Me)
        MainRegWin.Dispose()
    End Sub

    Private Sub OI_lblOrderInformationLink_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles OI_lblOrderInformationLink.LinkClicked
        On Error Resume Next
        ' Any error here, such as a missing page, is ignored, so the click then does nothing.
        System.Diagnostics.Process.Start(Application.StartupPath & "\OrderInfo.htm")
    End Sub
End Class
