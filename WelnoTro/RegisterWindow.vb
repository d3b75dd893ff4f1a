' Shows a registration form that accepts a license name and key when the decrypted key equals the
' name, and stores both values under the Software\WelnoTro\Settings registry key. On load, the
' stored pair is checked the same way. A matching pair locks the fields and disables registering
' and ordering. A successful registration saves the pair, then launches a new copy of the
' executable and exits, so the new instance loads the saved license.
Option Explicit On 
Imports System.Windows.Forms
Imports System.Drawing
Imports System.ComponentModel
Imports RSS.Functions
Public Class RegisterWindow

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

	' Load necessary variables
	Private SaveLoadSettingsFunctions As New SaveLoadSettings.Functions
	''' <summary>
	''' Decrypts license keys; a key is accepted only when its decrypted text equals the license
	''' name.
	''' </summary>
	Private Register As New Register

	Private Sub RegisterWindow_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) _
	Handles MyBase.Load
		Me.Icon = New System.Drawing.Icon(Me.GetType, "AppIcon.ico")
		' Check if already registered. If yes, don't allow the user to register again
		If Register.DecryptLicenseKey(CStr(SaveLoadSettingsFunctions.LoadSettings.LoadSetting("LicenseKey", "", "Software\WelnoTro\Settings", False))) = SaveLoadSettingsFunctions.LoadSettings.LoadSetting("LicenseName", "", "Software\WelnoTro\Settings", False) Then
			' It is a valid license
			RW_txtLicenseName.Text = CStr(SaveLoadSettingsFunctions.LoadSettings.LoadSetting("LicenseName", "", "Software\WelnoTro\Settings", False))
			RW_txtLicenseKey.Text = CStr(SaveLoadSettingsFunctions.LoadSettings.LoadSetting("LicenseKey", "", "Software\WelnoTro\Settings", False))
			' With the fields read-only and both buttons disabled, the stored license cannot be
			' replaced from this form.
			RW_txtLicenseName.ReadOnly = True
			RW_txtLicenseKey.ReadOnly = True
			RW_cmdRegister.Enabled = False
			RW_cmdOrderNow.Enabled = False
		End If
	End Sub

	Private Sub RW_lblMoreInformationLink_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) _
	Handles RW_lblMoreInformationLink.LinkClicked
		' Any failure to open the local order page, such as a missing file, is silently ignored.
		On Error Resume Next
		System.Diagnostics.Process.Start(Application.StartupPath & "\OrderInfo.htm")
	End Sub

	''' <summary>
	''' Pressing Enter in the key box runs the same validation as the Register button.
	''' </summary>
	Private Sub RW_txtLicenseKey_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) _
	Handles RW_txtLicenseKey.KeyUp
		' Check if RETURN is pressed
		If e.KeyCode = Keys.Enter Then RW_cmdRegister_Click(sender, e)
	End Sub

	Private Sub RW_cmdOrderNow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
	Handles RW_cmdOrderNow.Click
		' Open the default Web browser
		On Error Resume Next
		System.Diagnostics.Process.Start("https://www.regnow.com/softsell/nph-softsell.cgi?item=<ITEM_ID>&linkid=<LINK_ID>")
	End Sub

	Private Sub RW_cmdRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
	Handles RW_cmdRegister.Click
		If Register.DecryptLicenseKey(RW_txtLicenseKey.Text) = RW_txtLicenseName.Text Then
			' It is a valid license
			' So save it
			SaveLicenseInformation(RW_txtLicenseName.Text, RW_txtLicenseKey.Text)
			MsgBox("Thank you for registering WelnoTro!" & vbCr & _
			vbCr & "WelnoTro will now be restarted to complete your registration.", MsgBoxStyle.Information)
			' The new process is started before exiting; reversing the order would end this
			' instance before the relaunch is requested.
			System.Diagnostics.Process.Start(Application.ExecutablePath)
			Application.Exit()
		Else
			' Invalid license info
			MsgBox("Invalid License Name and/or License Key entered!" & vbCr & _
			"Please, verify that you have entered your License Information correctly." & vbCr & vbCr & _
			"Tip: select the License Key and press Ctrl+C to copy it." & vbCr & _
			"After you have copied it, press Ctrl+V in the appropriate box to paste it.", MsgBoxStyle.Critical)
			' Focus returns to the name box so both fields can be re-entered.
			RW_txtLicenseName.Focus()
		End If
	End Sub

	''' <summary>
	''' Writes the pair without checking it, so callers must validate it first, as the Register
	''' handler does. Load reads back the same registry path and value names.
	''' </summary>
	Public Sub SaveLicenseInformation(ByVal LicenseName As String, ByVal LicenseKey As String)
		' Save the details
		SaveLoadSettingsFunctions.SaveSettings.SaveSetting("LicenseName", LicenseName, Constants.OpenModeTypes.Registry, "", "Software\WelnoTro\Settings", False, False)
		SaveLoadSettingsFunctions.SaveSettings.SaveSetting("LicenseKey", LicenseKey, Constants.OpenModeTypes.Registry, "", "Software\WelnoTro\Settings", False, False)
	End Sub
End Class
