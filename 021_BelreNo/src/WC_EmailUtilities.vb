''' <summary>
''' E-mail sending and address checks under the name most callers use. Sending is
''' WC_EmailManager's; this adds the shared checks, the product's sender addresses, the short
''' SendEmail form without attachments, and sending a message that is built in the background.
''' </summary>
Public Class WC_EmailUtilities
    Inherits WC_EmailManager

    ''' <summary>
    ''' The sender of notifications that the system sends on its own.
    ''' </summary>
    Public Const DefaultSyvaTixEmailAddress As String = "noreply@notify.example"

    ''' <summary>
    ''' The sender (and recipient) of error reports for the product's support.
    ''' </summary>
    Public Const SyvaTixSupportEmailAddress As String = "support@company.example"

    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Sends without attachments, through the given SMTP server ("" for the configured one).
    ''' </summary>
    Public Overloads Function SendEmail(ByVal ToEmail As String, ByVal ToDisplayName As String, ByVal FromEmail As String, ByVal FromDisplayName As String, ByVal Subject As String, ByVal Message As String, ByVal IsHTML As Boolean, ByVal SMTPServer As String, ByVal SMTPServerUsername As String, ByVal SMTPServerPassword As String, ByVal CCEmail As String) As Boolean
        Return MyBase.SendEmail(ToEmail, ToDisplayName, FromEmail, FromDisplayName, Subject, Message, IsHTML, Nothing, SMTPServer, SMTPServerUsername, SMTPServerPassword, CCEmail)
    End Function

    ''' <summary>
    ''' One address, or several separated by ";" or ",", each of them valid (WC_EmailManager's
    ''' rule). An empty text is not valid.
    ''' </summary>
    Public Shared Shadows Function IsValidEmail(ByVal Email As String) As Boolean
        If Email Is Nothing Then Return False
        Return WC_EmailManager.IsValidEmailAddress(Email)
    End Function

    Public Shared Function ValidEmail(ByVal Email As String) As Boolean
        Return IsValidEmail(Email)
    End Function

    Public Shared Function IsValidEmailOrSemicolonSeperatedListOfEmails(ByVal Emails As String) As Boolean
        Return IsValidEmail(Emails)
    End Function

    ''' <summary>
    ''' Builds the message on the thread pool and sends it to each address (to the signed-in user
    ''' when none is given). The body starts with StartedText and the time the work began.
    ''' </summary>
    Public Shared Sub EmailMessageAsync(ByVal GetMessage As Func(Of String), ByVal Emails As List(Of String), ByVal Subject As String, ByVal IsHTML As Boolean, ByVal StartedText As String)
        Dim lstEmails As New List(Of String)
        If Emails IsNot Nothing Then lstEmails.AddRange(Emails)
        If lstEmails.Count = 0 AndAlso WC_ApplicationManager.ApplicationInstance.WC_Email IsNot Nothing Then
            lstEmails.Add(WC_ApplicationManager.ApplicationInstance.WC_Email)
        End If
        Dim dteStarted As Date = Date.Now
        Task.Run(Sub()
                     Dim strMessage As String = GetMessage()
                     Dim strLineBreak As String = If(IsHTML, "<br />", vbCrLf)
                     Dim strBody As String = StartedText & dteStarted.ToString & strLineBreak & strLineBreak & strMessage
                     Dim objSender As New WC_EmailUtilities
                     For Each strEmail As String In lstEmails
                         If IsValidEmail(strEmail) Then
                             objSender.SendEmail(strEmail, strEmail, DefaultSyvaTixEmailAddress, DefaultSyvaTixEmailAddress, Subject, strBody, IsHTML)
                         End If
                     Next
                 End Sub)
    End Sub

End Class
