' Adds form state beside the designer part: an HTTP client, the attached file's path, and normal,
' hover and selected colours.
Imports System.Net.Http

Partial Friend Class FeedbackForm
    Private ReadOnly client As HttpClient
    Private attachedFilePath As String
    Private ReadOnly normalBackColor As Color
    Private ReadOnly hoverBackColor As Color
    Private ReadOnly selectedBackColor As Color
    Private ReadOnly normalForeColor As Color
    Private ReadOnly hoverForeColor As Color
    Private ReadOnly selectedForeColor As Color
End Class
