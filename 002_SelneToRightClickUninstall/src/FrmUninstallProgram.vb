' The uninstall screen of one program: it shows the program, opens its folder in the shell only
' after checking that it exists, and runs its uninstaller, asking first when ConfirmUninstall is on.
Imports System.IO
Imports SelneTo.FlatUI.Theme
Imports SelneTo.FlatUI

Friend Class FrmUninstallProgram
	#Region "Variables"
    Private ReadOnly _app As IApplication
    ''' <summary>
    ''' Read once at construction from the process working directory.
    ''' </summary>
    Private ReadOnly _targetAppPath As String = System.IO.Directory.GetCurrentDirectory
    Private ReadOnly _installLocation As String
#End Region

	Public Sub New(app As IApplication)
		InitializeComponent()
		_app = app
		_installLocation = app.InstallLocation
		PicDisplayIcon.Image = app.DisplayIcon
		LblDisplayName.Text = app.DisplayName
		LblPublisher.Text = app.Publisher
		LblInstallSize.Text = $"{app.InstallSize:0.##} MB"
		LblInstallDate.Text = If(app.InstallDate = Date.MinValue, "", app.InstallDate.ToShortDateString())
		LnkInstallLocation.Text = app.InstallLocation
	End Sub

	Private Sub FrmUninstallProgram_Load(sender As Object, e As EventArgs) Handles Me.Load
		UIThemes.ThemeManager.ApplyTheme()
	End Sub

    Private Sub OpenInstallLocation(sender As Object, e As EventArgs) Handles LnkInstallLocation.LinkClicked
		'Check requirements
		If String.IsNullOrEmpty(_installLocation) = True OrElse IO.Directory.Exists(_installLocation) = False Then
			' Empty or missing folders stop here, so the shell is never asked to open them.
			Quaretra.MsgBox.Error("The location could not be opened because the folder cannot be found.")
			Return
		End If
		'Open if requirements are met
		Process.Start(New ProcessStartInfo(_installLocation) With {.UseShellExecute = True})
	End Sub
	Private Sub BtnUninstall_Click(sender As Object, e As EventArgs) Handles BtnUninstall.Click
		If New Configuration.AppConfiguration().ConfirmUninstall AndAlso
			MessageBox.Show(Me, $"Uninstall {_app.DisplayName}?", Text, MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Return
		Dim errInfo As Exception = Nothing
		Dim exitCode As Integer = New Programs.Win32Program With {.UninstallCommandLine = DirectCast(_app, Win32App).UninstallCommandLine}.RunUninstaller(errInfo)
		LblConfirmUninstall.Text = If(exitCode = 0, $"{_app.DisplayName} was uninstalled.", If(errInfo?.Message, $"The uninstaller ended with code {exitCode}."))
		BtnUninstall.Enabled = exitCode <> 0
	End Sub

	Private Sub BtnCancel_Click(sender As Object, e As EventArgs) Handles BtnCancel.Click
		Close()
	End Sub
End Class

