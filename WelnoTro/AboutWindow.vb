''' <summary>
''' Help > About: the program's name and version, and a button that closes the dialog.
''' </summary>
Public Class AboutWindow
    Inherits System.Windows.Forms.Form

    Friend WithEvents AW_lblProduct As New Label
    Friend WithEvents AW_cmdOk As New Button

    Public Sub New()
        MyBase.New()

        Me.Text = "About WelnoTro"
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.StartPosition = FormStartPosition.CenterParent
        Me.ClientSize = New Size(280, 112)

        AW_lblProduct.Text = "WelnoTro" & vbCrLf & "Version " & Application.ProductVersion & vbCrLf & vbCrLf & "A news reader for RSS and Atom feeds."
        AW_lblProduct.Location = New Point(12, 12)
        AW_lblProduct.Size = New Size(256, 60)

        AW_cmdOk.Text = "OK"
        ' Setting DialogResult closes the dialog when the button is clicked, so no click handler
        ' is needed.
        AW_cmdOk.DialogResult = DialogResult.OK
        AW_cmdOk.Location = New Point(193, 80)

        Me.Controls.Add(AW_lblProduct)
        Me.Controls.Add(AW_cmdOk)
        ' Enter and Esc both press OK, so either key closes the dialog.
        Me.AcceptButton = AW_cmdOk
        Me.CancelButton = AW_cmdOk
    End Sub

    Private Sub AboutWindow_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The icon is read from the embedded resource AppIcon.ico, looked up beside this type's
        ' namespace.
        Me.Icon = New System.Drawing.Icon(Me.GetType, "AppIcon.ico")
    End Sub
End Class
