' Holds one AppUpdateInfo for the update-check alert; unlike the notify form's, this field can be
' reassigned.
Friend Class FrmUpdateCheck

    Private _appUpdate As Updater.AppUpdateInfo

End Class
