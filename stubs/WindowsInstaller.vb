' Stand-in for the Windows Installer automation object (a COM server of Windows, not to be had
' here). The program only creates it.
Namespace WindowsInstaller
    Public Class Installer
    End Class
End Namespace
