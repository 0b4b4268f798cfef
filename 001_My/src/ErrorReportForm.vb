''' <summary>
''' Code half of the error report form whose controls the designer declares.
''' </summary>
Friend Class ErrorReportForm

End Class
