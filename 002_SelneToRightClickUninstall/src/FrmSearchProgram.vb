' Opens a folder in the shell only after checking that it exists, and recolours the scan screen's
' controls from the current theme whenever IMainForm asks for a refresh.
Imports System.IO
Imports System.Security.Principal
Imports Microsoft.Win32
Imports SelneTo.FlatUI.Theme
Imports SelneTo.FlatUI
Imports SelneTo.RightClickUninstall.Updater
Imports System.ComponentModel

Friend Class FrmSearchProgram
    Implements IMainForm
	#Region "Variables"
	''' <summary>
	''' Read once at construction, so later working-directory changes do not affect it.
	''' </summary>
	Private ReadOnly _targetAppPath As String = Directory.GetCurrentDirectory
	Private ReadOnly _shortcutPath As String
#End Region

#Region "FormEvents"
#Region "Events"
#Region "Buttons"
    Private Sub OpenInstallLocation(sender As Object, e As EventArgs)
		Dim folder_path As String = Me._shortcutPath
		'Check requirements
		If String.IsNullOrEmpty(folder_path) = True OrElse IO.Directory.Exists(folder_path) = False Then
			' Empty or missing folders stop here, so the shell is never asked to open them.
			Quaretra.MsgBox.Error("The location could not be opened because the folder cannot be found.")
			Return
		End If
		'Open if requirements are met
		Process.Start(New ProcessStartInfo(folder_path) With {.UseShellExecute = True})
	End Sub
#End Region

#End Region
#End Region

#Region "Methods"
    'Refresh Theme
    Friend Overloads Sub RefreshTheme() Implements IMainForm.RefreshTheme
		' Colours are read from FrmTheme at call time, so call this again after a theme change.
		ProgressBarScanPrograms.ProgressColor = FrmTheme.MainColor
		BtnDonate.MouseHoverColor = FrmTheme.MainColor
		BtnDonate.TextColor = FrmTheme.MainTextColor
		LnkScanPrograms.TextColor = FrmTheme.LinkColor
		LnkScanPrograms.MouseHoverColor = FrmTheme.MainColorHover_Main
	End Sub
#End Region
End Class
