' A small FlatForm for notices and alerts, such as the update check.
Public Class FlatAlert
    Inherits FlatForm
End Class
