'''<summary>
'''  A strongly-typed resource class, for looking up localized strings, etc.
'''</summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "17.0.0.0"),  _
 Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
Friend Class TextResources

    Private Shared resourceMan As Global.System.Resources.ResourceManager

    Private Shared resourceCulture As Global.System.Globalization.CultureInfo

    '''<summary>
    '''  Returns the cached ResourceManager instance used by this class.
    '''</summary>
    <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
        Get
            If Object.ReferenceEquals(resourceMan, Nothing) Then
                Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("TextResources", GetType(TextResources).Assembly)
                resourceMan = temp
            End If
            Return resourceMan
        End Get
    End Property

    '''<summary>
    '''  Overrides the current thread's CurrentUICulture property for all
    '''  resource lookups using this strongly typed resource class.
    '''</summary>
    <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Friend Shared Property Culture() As Global.System.Globalization.CultureInfo
        Get
            Return resourceCulture
        End Get
        Set
            resourceCulture = value
        End Set
    End Property

    '''<summary>
    '''  Looks up a localized string similar to Are you sure you want to cancel sending notifications without reporting?.
    '''</summary>
    Friend Shared ReadOnly Property CancelWithoutReportingQuestion() As String
        Get
            Return ResourceManager.GetString("Are you sure you want to cancel sending notifications without reporting?", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to A special feedback ticket system designed for Community user.
    '''A moderator will reply your query right away..
    '''</summary>
    Friend Shared ReadOnly Property CommunityTicketText() As String
        Get
            Return ResourceManager.GetString("A special feedback ticket system designed for Community user."&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"A moderator will reply your query right away.",  _
                    resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to Refunds, Disputes, Purchases, Activations, etc.
    '''The support ticket system designed for Supporter to help the community..
    '''</summary>
    Friend Shared ReadOnly Property SupportTicketText() As String
        Get
            Return ResourceManager.GetString("Refunds, Disputes, Purchases, Activations, etc."&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"The support ticket system designed for Supporter to help the community.",  _
                    resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to Need Help on something?.
    '''</summary>
    Friend Shared ReadOnly Property NeedHelpOnSomethingText() As String
        Get
            Return ResourceManager.GetString("Need Help on something?", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to Need help with your purchase?.
    '''</summary>
    Friend Shared ReadOnly Property PurchaseHelpText() As String
        Get
            Return ResourceManager.GetString("Need help with your purchase?", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to Need Help?.
    '''</summary>
    Friend Shared ReadOnly Property NeedHelpText() As String
        Get
            Return ResourceManager.GetString("Need Help?", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to Not interested.
    '''</summary>
    Friend Shared ReadOnly Property NotInterestedText() As String
        Get
            Return ResourceManager.GetString("Not interested", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to Did not find your answer?.
    '''</summary>
    Friend Shared ReadOnly Property AnswerNotFoundText() As String
        Get
            Return ResourceManager.GetString("Did not find your answer?", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to Ask a community expert.
    '''</summary>
    Friend Shared ReadOnly Property AskExpertText() As String
        Get
            Return ResourceManager.GetString("Ask a community expert", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to Any questions?.
    '''</summary>
    Friend Shared ReadOnly Property AnyQuestionsText() As String
        Get
            Return ResourceManager.GetString("Any questions?", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to If you agree with the following licensing terms.
    '''You agree to share your device information to the QUAVEREL team while using.
    '''Please read the terms very carefully.
    '''The device information includes OS version, processor, RAM, Drivers information..
    '''</summary>
    Friend Shared ReadOnly Property DeviceInfoTermsText() As String
        Get
            Return ResourceManager.GetString("If you agree with the following licensing terms."&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"You agree to "& _
                    "share your device information to the QUAVEREL team while using."&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"Please read the terms ve"& _
                    "ry carefully."&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"The device information includes OS version, processor, RAM, Drivers information.", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to Sent. error: server offline. please try again later..
    '''</summary>
    Friend Shared ReadOnly Property ServerOfflineMessage() As String
        Get
            Return ResourceManager.GetString("Sent. error: server offline. please try again later.", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to Please make sure you are connected to the internet before submitting..
    '''</summary>
    Friend Shared ReadOnly Property NetworkErrorMessage() As String
        Get
            Return ResourceManager.GetString("Please make sure you are connected to the internet before submitting.", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to Shared email address (this is optional).
    '''(You can use this email address for the next time you report another issue).
    '''</summary>
    Friend Shared ReadOnly Property EmailAddressHint() As String
        Get
            Return ResourceManager.GetString("Shared email address (this is optional)."&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"(You can use this email address fo"& _
                    "r the next time you report another issue).", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to Sent. Thanks for your suggestion..
    '''</summary>
    Friend Shared ReadOnly Property SuggestionSentMessage() As String
        Get
            Return ResourceManager.GetString("Sent. Thanks for your suggestion.", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to Sent. Thank you for using our product..
    '''</summary>
    Friend Shared ReadOnly Property ThanksForUsingMessage() As String
        Get
            Return ResourceManager.GetString("Sent. Thank you for using our product.", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to Sent. Thanks for bringing up this bug..
    '''</summary>
    Friend Shared ReadOnly Property BugReportSentMessage() As String
        Get
            Return ResourceManager.GetString("Sent. Thanks for bringing up this bug.", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to Sent. Thanks for your feedback..
    '''</summary>
    Friend Shared ReadOnly Property FeedbackSentMessage() As String
        Get
            Return ResourceManager.GetString("Sent. Thanks for your feedback.", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to Sending report... Please don&apos;t close this notification, wait for a while, then you can close this notification when status has changed to sent..
    '''</summary>
    Friend Shared ReadOnly Property SendingReportMessage() As String
        Get
            Return ResourceManager.GetString("Sending report... Please don't close this notification, wait for a while, then you can close this "& _
                    "notification when status has changed to sent.", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to Sending..
    '''</summary>
    Friend Shared ReadOnly Property SendingText() As String
        Get
            Return ResourceManager.GetString("Sending.", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to Something went wrong. please try again later..
    '''</summary>
    Friend Shared ReadOnly Property SomethingWentWrongMessage() As String
        Get
            Return ResourceManager.GetString("Something went wrong. please try again later.", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to Would you like to send more details about the issue? (optional).
    '''</summary>
    Friend Shared ReadOnly Property MoreDetailsQuestion() As String
        Get
            Return ResourceManager.GetString("Would you like to send more details about the issue? (optional).", resourceCulture)
        End Get
    End Property
End Class
