' Asks the update server for the newest version: its answer is the version on the first line and
' the release notes on the lines after it.
Namespace Updater

    Friend Enum AppUpdateAction
        UpToDate
        UpdateAvailable
        [Error]
    End Enum

    Friend Module AppUpdater

        Friend Function CheckForUpdates(serverUrl As String, currentVersion As Version) As AppUpdateInfo
            Dim info As New AppUpdateInfo
            Try
                Dim lines() As String
                Using client As New Net.WebClient
                    lines = client.DownloadString(serverUrl).Replace(vbCr, "").Split({vbLf}, StringSplitOptions.None)
                End Using
                info.VersionStr = lines(0).Trim()
                info.ReleaseNotes = lines.Skip(1).Where(Function(l) l.Trim() <> "").ToList()
                info.Action = If(New Version(info.VersionStr) > currentVersion, AppUpdateAction.UpdateAvailable, AppUpdateAction.UpToDate)
            Catch ex As Exception
                info.Action = AppUpdateAction.Error
                info.ErrorMessage = ex.Message
                info.ErrorCode = If(TypeOf ex Is Net.WebException, DirectCast(ex, Net.WebException).Status.ToString(), ex.GetType().Name)
            End Try
            Return info
        End Function

    End Module

End Namespace
