''' <summary>
''' Holds the fields of one feedback report as plain properties, each backed by a private field and
''' passed through with no checks or conversion. Callers fill the properties in, read them back, and
''' send the report to the feedback service.
''' </summary>
Friend Class FeedbackReport
    ''' <summary>
    ''' String fields stay Nothing until their setter runs, so readers must allow for a missing
    ''' value.
    ''' </summary>
    Private _message As String
    Private _email As String
    Private _name As String
    Private _subject As String
    Private _category As String
    Private _version As String
    Private _operatingSystem As String
    Private _language As String
    ''' <summary>
    ''' Boolean flags default to False, so a new report opts out of both until they are set.
    ''' </summary>
    Private _includeScreenshot As Boolean
    Private _includeLogs As Boolean

    Public Property Message As String
        Get
            Return _message
        End Get
        Set(value As String)
            _message = value
        End Set
    End Property

    ''' <summary>
    ''' Stored as given with no format check, so a blank or malformed address passes through
    ''' unchanged.
    ''' </summary>
    Public Property Email As String
        Get
            Return _email
        End Get
        Set(value As String)
            _email = value
        End Set
    End Property

    Public Property Name As String
        Get
            Return _name
        End Get
        Set(value As String)
            _name = value
        End Set
    End Property

    Public Property Subject As String
        Get
            Return _subject
        End Get
        Set(value As String)
            _subject = value
        End Set
    End Property

    Public Property Category As String
        Get
            Return _category
        End Get
        Set(value As String)
            _category = value
        End Set
    End Property

    Public Property Version As String
        Get
            Return _version
        End Get
        Set(value As String)
            _version = value
        End Set
    End Property

    ''' <summary>
    ''' Plain text with no lookup here; whatever string the caller supplies is kept.
    ''' </summary>
    Public Property OperatingSystem As String
        Get
            Return _operatingSystem
        End Get
        Set(value As String)
            _operatingSystem = value
        End Set
    End Property

    Public Property Language As String
        Get
            Return _language
        End Get
        Set(value As String)
            _language = value
        End Set
    End Property

    ''' <summary>
    ''' Only a flag; the object carries no image or log data itself.
    ''' </summary>
    Public Property IncludeScreenshot As Boolean
        Get
            Return _includeScreenshot
        End Get
        Set(value As Boolean)
            _includeScreenshot = value
        End Set
    End Property

    Public Property IncludeLogs As Boolean
        Get
            Return _includeLogs
        End Get
        Set(value As Boolean)
            _includeLogs = value
        End Set
    End Property

    ''' <summary>
    ''' Posts the report's fields, with the attached file where there is one, to the feedback
    ''' service as form data, and returns the message that tells the outcome.
    ''' </summary>
    Friend Function Send(client As Net.Http.HttpClient, url As String, Optional attachedFilePath As String = Nothing) As String
        Using content As New Net.Http.MultipartFormDataContent
            For Each field In {("message", Message), ("email", Email), ("category", Category), ("version", Version), ("os", OperatingSystem), ("language", Language)}
                If field.Item2 IsNot Nothing Then content.Add(New Net.Http.StringContent(field.Item2), field.Item1)
            Next
            If attachedFilePath IsNot Nothing Then content.Add(New Net.Http.ByteArrayContent(IO.File.ReadAllBytes(attachedFilePath)), "attachment", IO.Path.GetFileName(attachedFilePath))
            Try
                Using response = client.PostAsync(url, content).GetAwaiter().GetResult()
                    Return If(response.IsSuccessStatusCode, TextResources.BugReportSentMessage, TextResources.ServerOfflineMessage)
                End Using
            Catch ex As Net.Http.HttpRequestException
                Return TextResources.NetworkErrorMessage
            End Try
        End Using
    End Function
End Class
