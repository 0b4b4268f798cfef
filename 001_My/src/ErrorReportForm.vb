''' <summary>
''' Code half of the error report form whose controls the designer declares.
''' </summary>
Friend Class ErrorReportForm

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
