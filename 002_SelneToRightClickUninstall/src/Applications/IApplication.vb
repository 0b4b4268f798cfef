' What every kind of installed application shows: the nine members that Win32App and
' MicrosoftStoreApp share.
Imports System.Drawing
Namespace Applications

    Friend Interface IApplication
        Property Id As Integer
        Property DisplayIcon As Image
        Property DisplayName As String
        Property Description As String
        Property Publisher As String
        Property Version As String
        Property InstallLocation As String
        Property InstallDate As Date
        Property InstallSize As Single
    End Interface

End Namespace
