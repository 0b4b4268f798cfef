' Stand-in for the feedback service, which is not to be had: a small HTTP server on this machine.
' It takes a feedback or error report posted as multipart form data, refuses one without a message
' with 400 Bad Request, and keeps each report it accepts, attachment included, as it came, in one
' file of the folder that its command line names.
' Start: mono FeedbackServer.exe http://localhost:8766/ <folder>
Imports System.Net
Imports System.Net.Http

Module FeedbackServer

    Sub Main(args As String())
        IO.Directory.CreateDirectory(args(1))
        Dim listener As New HttpListener
        listener.Prefixes.Add(args(0))
        listener.Start()
        Console.WriteLine($"Feedback service on {args(0)}, reports kept in {args(1)}")
        Do
            Dim context = listener.GetContext()
            Dim body As New IO.MemoryStream
            context.Request.InputStream.CopyTo(body)
            context.Response.StatusCode = If(HasMessage(body.ToArray(), context.Request.ContentType), 200, 400)
            If context.Response.StatusCode = 200 Then
                IO.File.WriteAllBytes(IO.Path.Combine(args(1), $"report-{Date.Now:yyyyMMdd-HHmmss-fffffff}.txt"), body.ToArray())
            End If
            context.Response.Close()
        Loop
    End Sub

    ''' <summary>
    ''' True when the body is multipart form data with a field "message" that is not blank.
    ''' </summary>
    Private Function HasMessage(body As Byte(), contentType As String) As Boolean
        Try
            Dim content As New ByteArrayContent(body)
            content.Headers.TryAddWithoutValidation("Content-Type", contentType)
            Dim parts = content.ReadAsMultipartAsync().Result.Contents
            Dim message = parts.FirstOrDefault(Function(p) p.Headers.ContentDisposition?.Name?.Trim(""""c) = "message")
            Return message IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(message.ReadAsStringAsync().Result)
        Catch ex As Exception
            Return False
        End Try
    End Function

End Module
