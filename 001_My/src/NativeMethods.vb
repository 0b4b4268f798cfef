''' <summary>
''' Declares one Kernel32 import that gives the user's default UI language identifier.
''' </summary>
Friend Class NativeMethods
    Friend Declare Auto Function GetUserDefaultUILanguage Lib "Kernel32.dll" () As UInt16
End Class
