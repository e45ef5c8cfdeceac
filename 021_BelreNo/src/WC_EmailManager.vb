' Builds and sends SMTP mail from semicolon-separated address strings, checks addresses with a
' regular expression plus substring rules, and reads queued recipient lists from JSON files in a
' temp folder. SendEmail assembles the message, then picks server settings in rising priority: the
' field defaults, then either the caller's SMTPServer arguments or the EmailServer app settings,
' then the environment config. SendEmails calls SendEmail once per recipient and can mail the
' sender a summary. The host, credential and port fields live on the instance, so values set by
' one send remain for the next send on the same object.
Imports System.IO
Imports System.Configuration
Imports System.Net.Mail
Imports System.Text.RegularExpressions
Imports WelviNo
Imports Newtonsoft.Json

Public Class WC_EmailManager
    ''' <summary>
    ''' One SmtpClient is kept for the life of the instance and reused by every send; its Host is
    ''' reassigned on each call.
    ''' </summary>
    Private mobj_SMTPClient As New SmtpClient
    ''' <summary>
    ''' Default host, replaced when SMTPServer is passed, when the EmailServer app setting is
    ''' non-blank, or by a non-empty environment SMTPServer.
    ''' </summary>
    Private mstr_SMTPServerHost As String = "mail.company.example"
    Private mstr_SMTPServerUsername As String = "mailadmin@company.example"
    Private mstr_SMTPServerPassword As String = "YOUR_SMTP_PASSWORD"
    ''' <summary>
    ''' Handed to the client only on the environment-config path; on the other path the client's
    ''' Port is left as it was.
    ''' </summary>
    Private mint_SMTPServerPort As Integer = 25
    ''' <summary>
    ''' Returns True only after Send completes; every failure is rethrown as a new Exception naming
    ''' the host, so the caller never sees False.
    ''' </summary>
    Public Function SendEmail(ByVal ToEmail As String, ByVal ToDisplayName As String, ByVal FromEmail As String, ByVal FromDisplayName As String, ByVal Subject As String, ByVal Message As String, ByVal IsHTML As Boolean, Optional ByVal AttachmentFilePaths As List(Of String) = Nothing, Optional ByVal SMTPServer As String = "", Optional ByVal SMTPServerUsername As String = "", Optional ByVal SMTPServerPassword As String = "", Optional ByVal CCEmail As String = "", Optional ByVal BCCEmail As String = "") As Boolean
        SendEmail = False
        Try

            Dim obj_Mailer As New MailMessage()
            Dim str_EmailAddress As String = FromEmail
            Dim str_EmailParts As Array = FromEmail.Trim.Split(";"c)
            If FromEmail.Contains(";") Then str_EmailAddress = str_EmailParts(0)

            Dim obj_SenderAddress As New MailAddress(str_EmailAddress.Trim, FromDisplayName.Trim)
            obj_Mailer.From = obj_SenderAddress

            ' Position into the semicolon list of ToDisplayName, so the nth address pairs with the
            ' nth name.
            Dim int_DisplayName As Integer = 0

            For Each str_Email As String In ToEmail.Trim.Split(";"c)
                ' Invalid addresses are dropped without error; if no To, CC or Bcc address
                ' remains, Send fails and the outer Catch rethrows.
                If IsValidEmail(str_Email.Trim) = True Then
                    If ToDisplayName.Trim <> "" Then
                        Try
                            ' When the name list is shorter than the address list, the index
                            ' throws and the Catch adds the address with no name; names "A" for
                            ' two addresses leave the second unnamed.
                            Dim obj_ReceiverAddress As New MailAddress(str_Email.Trim, ToDisplayName.Trim.Split(";"c)(int_DisplayName).ToString)
                            obj_Mailer.To.Add(obj_ReceiverAddress)
                        Catch ex As Exception
                            Dim obj_ReceiverAddress As New MailAddress(str_Email.Trim)
                            obj_Mailer.To.Add(obj_ReceiverAddress)
                        End Try
                    Else
                        Dim obj_ReceiverAddress As New MailAddress(str_Email.Trim)
                        obj_Mailer.To.Add(obj_ReceiverAddress)
                    End If
                End If
                int_DisplayName += 1
            Next

            ' CC and Bcc entries carry no display names and pass the same per-entry validation as
            ' To.
            If CCEmail.Trim <> "" Then
                For Each str_Email As String In CCEmail.Trim.Split(";"c)
                    If IsValidEmail(str_Email.Trim) = True Then
                        Dim obj_CCReceiverAddress As New MailAddress(str_Email.Trim)
                        obj_Mailer.CC.Add(obj_CCReceiverAddress)
                    End If
                Next
            End If
            If BCCEmail.Trim <> "" Then
                For Each str_Email As String In BCCEmail.Trim.Split(";"c)
                    If IsValidEmail(str_Email.Trim) = True Then
                        Dim obj_CCReceiverAddress As New MailAddress(str_Email.Trim)
                        obj_Mailer.Bcc.Add(obj_CCReceiverAddress)
                    End If
                Next
            End If


            'Handle Special Characters In Subject Line
            obj_Mailer.BodyEncoding = Text.Encoding.UTF8
            obj_Mailer.SubjectEncoding = Text.Encoding.UTF8

            obj_Mailer.IsBodyHtml = IsHTML
            If IsHTML = True Then

                ' AndAlso binds tighter than OrElse, so the body is used as is when it has both
                ' body tags or both html tags; otherwise it is wrapped in a UTF-8 HTML page titled
                ' with the subject as received, before the line-break cleanup below.
                If Message.ToLower.Contains("<body") AndAlso Message.ToLower.Contains("</body") OrElse Message.ToLower.Contains("<html") AndAlso Message.ToLower.Contains("</html") Then
                    obj_Mailer.Body = Message
                Else
                    Dim str_HTMLBegin As String = "<html><head><meta http-equiv=""Content-Type"" content=""text/html; charset=UTF-8"" /><title>" + Subject + "</title></head><body>"
                    Dim str_HTMLEnd As String = "</body></html>"
                    obj_Mailer.Body = str_HTMLBegin & Message & str_HTMLEnd
                End If
            Else
                obj_Mailer.Body = Message
            End If
            ' Carriage returns and line feeds become spaces so the subject stays on one line, then
            ' it is cut to its first 998 characters.
            Subject = Subject.Replace(Chr(13), " ").Replace(Chr(10), " ")
            Dim int_MaxSubjectLength As Integer = 998
            If Subject.Length > int_MaxSubjectLength Then Subject = Subject.Substring(0, int_MaxSubjectLength)
            obj_Mailer.Subject = Subject

            If AttachmentFilePaths Is Nothing = False Then
                Dim obj_FileBook As New WC_SystemURLManager
                For Each str_FilePath As String In AttachmentFilePaths
                    ' A bare name with no backslash that doesn't exist as given is looked up in
                    ' the temp folder from WC_SystemURLManager, so "report.pdf" becomes that
                    ' folder plus "\report.pdf"; paths that still don't exist are skipped.
                    If File.Exists(str_FilePath) = False AndAlso str_FilePath.Contains("\") = False Then
                        str_FilePath = obj_FileBook.GetTempFolder_FullyQualifiedLocalPath & "\" & str_FilePath
                    End If
                    If File.Exists(str_FilePath) = True Then
                        Dim obj_Attachment As New Attachment(str_FilePath)
                        obj_Mailer.Attachments.Add(obj_Attachment)
                    End If
                Next

            End If



            ' Caller-supplied server settings win over the app settings; username and password are
            ' taken as passed, even when blank.
            If SMTPServer.Trim <> "" Then
                mstr_SMTPServerHost = SMTPServer.Trim
                mstr_SMTPServerUsername = SMTPServerUsername
                mstr_SMTPServerPassword = SMTPServerPassword
            Else

                If ConfigurationManager.AppSettings("EmailServer") IsNot Nothing Then
                    If ConfigurationManager.AppSettings("EmailServer").ToString.Trim <> "" Then
                        mstr_SMTPServerHost = ConfigurationManager.AppSettings("EmailServer").ToString
                        mstr_SMTPServerUsername = ConfigurationManager.AppSettings("EmailServerUsername").ToString
                        mstr_SMTPServerPassword = ConfigurationManager.AppSettings("EmailServerPassword").ToString
                    End If

                End If
            End If

            Dim UsingEnvironmentConfig As Boolean = False
            Dim obj_EnvironmentManager As New WC_EnvironmentManager
            ' A non-empty environment SMTPServer overrides both earlier sources, including
            ' explicit caller arguments.
            Dim obj_EnvironmentConfig As WC_EnvironmentConfig = obj_EnvironmentManager.GetEnvironmentConfig

            If obj_EnvironmentConfig IsNot Nothing Then
                If obj_EnvironmentConfig.SMTPServer IsNot Nothing Then
                    If obj_EnvironmentConfig.SMTPServer <> String.Empty Then
                        mstr_SMTPServerHost = obj_EnvironmentConfig.SMTPServer
                        mstr_SMTPServerUsername = obj_EnvironmentConfig.SMTPUsername
                        mstr_SMTPServerPassword = obj_EnvironmentConfig.SMTPPassword
                        ' The port changes only when IsOnlyNumericCharacters accepts SMTPPort;
                        ' otherwise the earlier port value stays.
                        If WC_TextUtilities.IsOnlyNumericCharacters(obj_EnvironmentConfig.SMTPPort) = True Then
                            mint_SMTPServerPort = CInt(obj_EnvironmentConfig.SMTPPort)
                        End If
                        UsingEnvironmentConfig = True
                    End If
                End If

            End If



            ' Only the environment path gives the client the port, the username and password
            ' fields, and International delivery format; the other path sets only Host and
            ' Timeout.
            If UsingEnvironmentConfig Then
                mobj_SMTPClient.Host = mstr_SMTPServerHost
                mobj_SMTPClient.Port = mint_SMTPServerPort
                mobj_SMTPClient.Credentials = New System.Net.NetworkCredential(mstr_SMTPServerUsername, mstr_SMTPServerPassword)
                ' Timeout is in milliseconds: 45 * 1000 = 45000, i.e. 45 seconds.
                mobj_SMTPClient.Timeout = 45 * 1000
                mobj_SMTPClient.DeliveryFormat = SmtpDeliveryFormat.International
                mobj_SMTPClient.Send(obj_Mailer)
            Else
                mobj_SMTPClient.Host = mstr_SMTPServerHost
                mobj_SMTPClient.Timeout = 45 * 1000
                mobj_SMTPClient.Send(obj_Mailer)
            End If
            SendEmail = True

        Catch ex As SmtpException
            ' The SMTP error text includes host and port, the general one only the host; the
            ' original exception is not attached as InnerException.
            Throw New Exception("Error sending mail using the following SMTP server:  " & mobj_SMTPClient.Host & "  Port:  " & mobj_SMTPClient.Port & ".  " & ex.Message)
        Catch ex As Exception
            Throw New Exception("Error sending mail using the following SMTP server:  " & mobj_SMTPClient.Host & ".  " & ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Each valid recipient gets a separate message, so recipients don't see each other; an
    ''' exception from SendEmail leaves the loop and propagates, otherwise the result is True.
    ''' </summary>
    Public Function SendEmails(FromEmail As String, FromDisplayName As String, Emails As List(Of WC_EmailRecipient), Subject As String, Message As String, IsHTML As Boolean, AttachmentFilePaths As List(Of String), Optional SendConfirmationToSender As Boolean = False) As Boolean
        For Each Recipient In Emails
            If Recipient.Email.Trim <> "" AndAlso IsValidEmail(Recipient.Email) Then

                SendEmail(Recipient.Email, Recipient.DisplayName, FromEmail, FromDisplayName, Subject, Message, IsHTML, AttachmentFilePaths)
            End If
        Next

        ' SEND CONFIRMATION EMAIL TO SENDER (WRS-1546)
        If SendConfirmationToSender _
            AndAlso Not String.IsNullOrWhiteSpace(FromEmail) _
            AndAlso Emails.Any() Then

            Try
                ' Each summary line is "Name, email", or just the email when DisplayName is blank;
                ' it lists every entry of Emails, including ones skipped above as invalid.
                Dim recipients = Emails.Select(
                    Function(x) If(String.IsNullOrWhiteSpace(x.DisplayName), "", x.DisplayName & ", ") & x.Email
                ).ToList()

                Dim lines As New List(Of String)
                lines.Add(Message)
                lines.Add("This message was sent to the following recipients:")
                lines.AddRange(recipients)

                Dim newMessage = String.Join(If(IsHTML, vbCrLf & "<br />", vbCrLf), lines.ToArray())

                ' Goes to the sender address, which also serves as display name, from a fixed
                ' no-reply address; any failure is swallowed by the empty Catch.
                SendEmail(FromEmail, FromEmail, "no-reply@mailer.example", "Automated BelbeNix System", Subject, newMessage, IsHTML, AttachmentFilePaths)
            Catch
                ' Fail silently. No need for any issue to be caught here to disrupt the system.
            End Try
        End If

        Return True
    End Function
    Private Function ReplaceBadChars(ByVal StrOriginal As String) As String
        Return StrOriginal
    End Function

    ''' <summary>
    ''' Shared entry point that creates a new instance just to call IsValidEmail.
    ''' </summary>
    Public Shared Function IsValidEmailAddress(ByVal Email As String) As Boolean
        Dim obj_Manager As New WC_EmailManager
        Return obj_Manager.IsValidEmail(Email)
    End Function

    Public Function IsValidEmail(ByVal Email As String) As Boolean
        Try
            IsValidEmail = True
            If Email.Trim <> "" Then
                'here is our hack to support comma seperated email address
                Dim str_EmailBag As Array = Email.Trim.Replace(",", ";").Split(";"c)

                If str_EmailBag.Length > 0 Then
                    Dim obj_Mailer As New Regex("^([\w-]+\.)*?[\w-]+@[\w-]+\.([\w-]+\.)*?[\w]+$")
                    For Each obj_Email In str_EmailBag
                        Dim str_Email As String = obj_Email.Trim.ToLower
                        If obj_Mailer.IsMatch(str_Email) Then
                            If str_Email.Contains("http://") _
                                    OrElse str_Email.Contains("https://") _
                                    OrElse str_Email.Contains("www.") _
                                    OrElse str_Email.Contains("..") _
                                    OrElse str_Email.Contains(".@") _
                                    OrElse str_Email.Contains("@.") _
                                    OrElse str_Email.Contains(" ") _
                                    OrElse str_Email.Contains("+") _
                                    OrElse str_Email.StartsWith(".") _
                                    OrElse str_Email.StartsWith("@") _
                                    OrElse str_Email.EndsWith(".") _
                                    OrElse str_Email.EndsWith("@") Then
                                ' The loop keeps going after a failure, but any failing part
                                ' leaves the overall result False.
                                IsValidEmail = False
                            End If
                        Else
                            IsValidEmail = False

                        End If
                    Next
                Else
                    IsValidEmail = False
                End If
            Else
                IsValidEmail = False
            End If

        Catch ex As Exception
            Throw ex
        End Try


    End Function


#Region "Handle Saving Files to Email Queue"

    ''' <summary>
    ''' Keys that are blank or contain a slash or backslash return an empty list without reading the
    ''' disk, so the key only names a file directly in the tmp folder.
    ''' </summary>
    Public Shared Function GetEmailsFromTempFile(ByVal QueueKey As String) As List(Of WC_EmailRecipient)
        If String.IsNullOrWhiteSpace(QueueKey) OrElse QueueKey.Contains("/") OrElse QueueKey.Contains("\") Then
            Return New List(Of WC_EmailRecipient)
        Else
            Dim tmp_PathToWebsiteTmp_FullyQualifiedLocalPath As String = New WC_ApplicationManager().WebsiteTMPFolderActualPath
            ' Reads "send_email_" plus the key, joined with "/" and no extension; a missing file
            ' raises an exception from ReadAllText that is not caught here.
            Dim tmp_FileContents As String = My.Computer.FileSystem.ReadAllText(String.Format("{0}/send_email_{1}", tmp_PathToWebsiteTmp_FullyQualifiedLocalPath, QueueKey))
            ' Blank or whitespace-only contents give an empty list rather than passing them to the
            ' JSON deserializer.
            If String.IsNullOrWhiteSpace(tmp_FileContents) Then
                Return New List(Of WC_EmailRecipient)
            Else
                Return JsonConvert.DeserializeObject(Of List(Of WC_EmailRecipient))(tmp_FileContents)
            End If
        End If
    End Function

#End Region

End Class
