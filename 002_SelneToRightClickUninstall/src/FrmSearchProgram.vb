' The search screen, opened for a file whose program was not found: it scans the installed programs
' again and opens the uninstall screen of the program that holds the file. It recolours its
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
	Private Sub FrmSearchProgram_Load(sender As Object, e As EventArgs) Handles Me.Load
		UIThemes.ThemeManager.ApplyTheme()
	End Sub

#Region "Events"
#Region "Buttons"
#End Region

#End Region
#End Region

#Region "Scan"
	Public Sub New(filePath As String)
		InitializeComponent()
		_shortcutPath = filePath
	End Sub

	Private Sub LnkScanPrograms_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LnkScanPrograms.LinkClicked
		If Not BWorkerScanPrograms.IsBusy Then BWorkerScanPrograms.RunWorkerAsync()
	End Sub

	Private Sub BWorkerScanPrograms_DoWork(sender As Object, e As DoWorkEventArgs) Handles BWorkerScanPrograms.DoWork
		Call New Programs.ProgramsManager().ScanPrograms(AddressOf BWorkerScanPrograms.ReportProgress)
	End Sub

	Private Sub BWorkerScanPrograms_ProgressChanged(sender As Object, e As ProgressChangedEventArgs) Handles BWorkerScanPrograms.ProgressChanged
		ProgressBarScanPrograms.Value = e.ProgressPercentage
	End Sub

	''' <summary>
	''' Opens the uninstall screen of the program that holds the file, once the scan found it.
	''' </summary>
	Private Sub BWorkerScanPrograms_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles BWorkerScanPrograms.RunWorkerCompleted
		Dim app = If(e.Error Is Nothing, Programs.ProgramsManager.FindProgram(_shortcutPath), Nothing)
		If app Is Nothing Then
			LblInfo.Text = "No installed program holds this file."
			Return
		End If
		Call New FrmUninstallProgram(app).Show()
		Close()
	End Sub
#End Region

#Region "Methods"
    'Refresh Theme
    Friend Overloads Sub RefreshTheme() Implements IMainForm.RefreshTheme
		' Colours are read from FrmTheme at call time, so call this again after a theme change.
		ProgressBarScanPrograms.ProgressColorStart = FrmTheme.MainColor
		BtnDonate.MouseHoverBackColor = FrmTheme.MainColor
		BtnDonate.ForeColor = FrmTheme.MainTextColor
		LnkScanPrograms.LinkColor = FrmTheme.LinkColor
		LnkScanPrograms.ActiveLinkColor = FrmTheme.MainColorHover_Main
	End Sub
#End Region
End Class
