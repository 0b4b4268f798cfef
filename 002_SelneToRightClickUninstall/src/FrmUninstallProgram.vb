' Holds the program being removed and two paths for the uninstall confirmation form.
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
    Private ReadOnly _shortcutPath As String
#End Region
End Class
