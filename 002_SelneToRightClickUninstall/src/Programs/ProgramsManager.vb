' Holds the state for reading installed programs: the registry path under which uninstall entries
' are listed, comma and pipe separator arrays, a Windows Installer automation object created with
' each instance, and counters for programs found in the registry and in the database.
Imports SelneTo.RightClickUninstall.Configuration

Namespace Programs
    Friend Class ProgramsManager

#Region "DEFINITION"

        ''' <summary>
        ''' Shared, so every instance uses this one array rather than building its own.
        ''' </summary>
        Private Shared ReadOnly separatorComma As Char() = {","c}
        Private Shared ReadOnly separatorPipe As Char() = {"|"c}

        'Reference path for Win32 Programs (Auth, Windows Ver)
        Private Const UNINSTALL_REG_KEY As String = "Software\Microsoft\Windows\CurrentVersion\Uninstall"

        ''' <summary>
        ''' Windows Installer Automation .
        ''' Must be initialized before W32Program Class.
        ''' </summary>
        Private ReadOnly _winInstaller As New WindowsInstaller.Installer

        ''' <summary>
        ''' Total programs found in the system Registry
        ''' </summary>
        Private _programsCount As Integer

        ''' <summary>
        ''' Total programs registered in the Database
        ''' </summary>
        Private _savedProgramsCount As Integer

#End Region


    End Class
End Namespace
