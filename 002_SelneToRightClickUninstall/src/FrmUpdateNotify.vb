' Update-offer alert whose AppUpdateInfo can be set only during construction and is never
' reassigned.
Imports System.ComponentModel
Imports SelneTo.FlatUI.Theme
Imports SelneTo.RightClickUninstall.Updater

Friend Class FrmUpdateNotify
    Private ReadOnly _appUpdate As AppUpdateInfo
End Class
