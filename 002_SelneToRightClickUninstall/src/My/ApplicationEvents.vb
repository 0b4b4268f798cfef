' The program's answers to the application framework's events.
Imports Microsoft.VisualBasic.ApplicationServices
Imports SelneTo.RightClickUninstall.Programs

Namespace My

    Partial Friend Class MyApplication

        ''' <summary>
        ''' FrmMain; or, started with a file path by the right-click command, the uninstall screen of
        ''' the scanned program that holds the file, else the search screen for that file.
        ''' </summary>
        Friend Shared Function CreateStartForm(args As IList(Of String)) As Form
            If args.Count = 0 Then Return New FrmMain
            Dim app = ProgramsManager.FindProgram(args(0))
            If app IsNot Nothing Then Return New FrmUninstallProgram(app)
            Return New FrmSearchProgram(args(0))
        End Function

        ''' <summary>
        ''' Shows the error report; with AutoSendError on, sends it at once in its place. Settings that
        ''' can't be read show the report.
        ''' </summary>
        Private Sub MyApplication_UnhandledException(sender As Object, e As UnhandledExceptionEventArgs) Handles Me.UnhandledException
            e.ExitApplication = False
            Dim report As New FrmExceptionReport(e.Exception)
            Dim autoSend As Boolean
            Try
                autoSend = New Configuration.AppConfiguration().AutoSendError
            Catch ex As Exception
            End Try
            If Not autoSend Then report.Show() : Return
            report.SendReport()
            report.Dispose()
        End Sub

    End Class

End Namespace
