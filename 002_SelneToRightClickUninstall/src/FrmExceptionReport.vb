' Code-behind for the exception report dialog. Its Load handler sets the window icon from the
' running executable, assigns BtnExit_Click to the base form's OnCloseClick delegate and
' FrmExceptionReport_ThemeChanged to OnThemeChanged, and then calls Show. BtnExit_Click ends the
' program through ExitApp.
Imports SelneTo.RightClickUninstall.My.Resources
Partial Friend Class FrmExceptionReport

    ''' <summary>
    ''' Variable with path to Error Log file, used to check existence
    ''' of the file before performing possibly unsafe operations
    ''' </summary>
    Private ReadOnly _errorLogPath As String

    ''' <summary>
    ''' Shows the exception and keeps it in the error log beside the program's database.
    ''' </summary>
    Public Sub New(exception As Exception)
        InitializeComponent()
        TxtException.Text = exception.ToString()
        _errorLogPath = IO.Path.Combine(IO.Path.GetDirectoryName(Configuration.AppSettings.Database.FilePath), "Error.log")
        IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(_errorLogPath))
        IO.File.AppendAllText(_errorLogPath, $"{Date.Now:u}{vbCrLf}{exception}{vbCrLf}")
    End Sub

    ''' <summary>
    ''' Handles the Load event of the form.
    ''' </summary>
    ''' <param name="sender">The source of the event.</param>
    ''' <param name="e">The <see cref="EventArgs"/> instance containing the event data.</param>
    Private Sub FrmExceptionReport_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' Set the application icon
        Icon = Icon.ExtractAssociatedIcon(Application.ExecutablePath)

        ' Set the delegate for the close button
        OnCloseClick = AddressOf BtnExit_Click

        ' Set the delegate for the theme change
        OnThemeChanged = AddressOf FrmExceptionReport_ThemeChanged

        ' Show the form
        Show()

    End Sub

    ''' <summary>
    ''' Target of the OnThemeChanged delegate set in Load; its body is empty, so a theme change runs
    ''' no form-specific code here.
    ''' </summary>
    Private Sub FrmExceptionReport_ThemeChanged()
    End Sub

    ''' <summary>
    ''' Handles the Click event of the BtnExit
    ''' </summary>
    ''' <param name="sender">The source of the event.</param>
    ''' <param name="e">The <see cref="EventArgs"/> instance containing the event data.</param>
    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click

        ' Exit the program
        ExitApp()

    End Sub

End Class
