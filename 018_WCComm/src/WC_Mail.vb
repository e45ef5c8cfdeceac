' Builds and sends one email per instance. Callers set the address, display name, subject, body
' and format properties, then call CreateMailMessage to validate both addresses and build a
' System.Net.Mail.MailMessage held in a field, optionally call AddAttachment, and finally call
' SendMessage. SendMessage refuses a body that still contains unmerged [[...]] placeholders. It
' then sends either through the host read from the SMTPSERVER app setting or through a
' caller-supplied SmtpClient, chosen by WC_Module.S_SendLocally. Failures come back as False and
' are written through WC_EventLog instead of being thrown, so CreateMailMessage must succeed
' before the other two calls do anything useful.
Imports System.ComponentModel
Imports System.Text
Imports System.Text.RegularExpressions

Public Class WC_Mail
    Inherits System.ComponentModel.Component

#Region " Component Designer generated code "

    ''' <summary>
    ''' The designer constructor sets ServiceName to "WC_Communication" and adds the component to
    ''' the container, so the container disposes it.
    ''' </summary>
    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        MyClass.New("WC_Communication")

        'Required for Windows.Forms Class Composition Designer support
        Container.Add(Me)
    End Sub

    ''' <summary>
    ''' ServiceName is passed to every WC_EventLog this class creates, so it decides where this
    ''' instance's errors and send records are logged.
    ''' </summary>
    Sub New(ByVal ServiceName As String)

        'This call is required by the Component Designer.
        InitializeComponent()
        Me.ServiceName = ServiceName

        'Add any initialization after the InitializeComponent() call

    End Sub

    'Component overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.  Do not modify it
    'using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
    End Sub

#End Region

#Region " Local Variable Assignment "

    Private mstr_To As String = ""
    Private mstr_ToDisplayName As String = ""
    Private mstr_From As String = ""
    Private mstr_FromDisplayName As String = ""
    Private mstr_Subject As String = ""
    Private mstr_Message As String = ""
    Private mbol_MailFormatIsHTML As Boolean = False
    Private mstr_SMTPServer As String = ""
    ''' <summary>
    ''' Built by CreateMailMessage and read by AddAttachment and SendMessage. It is set to Nothing
    ''' after a send through the configured host, so each later send needs a new CreateMailMessage
    ''' call.
    ''' </summary>
    Private mobj_MailMessage As System.Net.Mail.MailMessage
    Private mobj_WebMailMessage As System.Web.Mail.MailMessage
    Private mstr_ServiceName As String = ""

#End Region

#Region " Properties "

    Property ServiceName() As String
        Get
            Return mstr_ServiceName
        End Get
        Set(ByVal value As String)
            mstr_ServiceName = value
        End Set
    End Property

    ''' <summary>
    ''' The four address setters trim their input, so stored addresses have no surrounding
    ''' whitespace. Subject and Message are stored exactly as given.
    ''' </summary>
    Property SendTo() As String
        Get
            Return mstr_To
        End Get
        Set(ByVal value As String)
            mstr_To = value.Trim
        End Set
    End Property

    Property SendToDisplayName() As String
        Get
            Return mstr_ToDisplayName
        End Get
        Set(ByVal value As String)
            mstr_ToDisplayName = value.Trim
        End Set
    End Property

    Property SendFrom() As String
        Get
            Return mstr_From
        End Get
        Set(ByVal value As String)
            mstr_From = value.Trim
        End Set
    End Property

    Property SendFromDisplayName() As String
        Get
            Return mstr_FromDisplayName
        End Get
        Set(ByVal value As String)
            mstr_FromDisplayName = value.Trim
        End Set
    End Property

    Property Subject() As String
        Get
            Return mstr_Subject
        End Get
        Set(ByVal value As String)
            mstr_Subject = value
        End Set
    End Property

    Property Message() As String
        Get
            Return mstr_Message
        End Get
        Set(ByVal value As String)
            mstr_Message = value
        End Set
    End Property

    ''' <summary>
    ''' On the configured-host path SendMessage overwrites this value from the SMTPSERVER setting
    ''' before sending. A value set here only appears in the special-field error log text.
    ''' </summary>
    Property SMTPServer() As String
        Get
            Return mstr_SMTPServer
        End Get
        Set(ByVal value As String)
            mstr_SMTPServer = value
        End Set
    End Property

    Property MailFormatIsHTML() As Boolean
        Get
            Return mbol_MailFormatIsHTML
        End Get
        Set(ByVal value As Boolean)
            mbol_MailFormatIsHTML = value
        End Set
    End Property

#End Region

#Region " Public Methods "

    ''' <summary>
    ''' Returns True only when both addresses pass IsValidEmail and the message object is built;
    ''' otherwise the previously built message, if any, is left in place. Empty display names are
    ''' allowed.
    ''' </summary>
    Function CreateMailMessage() As Boolean
        Dim bol_Return As Boolean = False

        Try
            Dim str_To As String = mstr_To
            Dim str_ToDisplayName As String = mstr_ToDisplayName
            Dim str_From As String = mstr_From
            Dim str_FromDisplayName As String = mstr_FromDisplayName
            Dim str_Message As String = mstr_Message
            Dim str_Subject As String = mstr_Subject

            If IsValidEmail(str_To) And IsValidEmail(str_From) Then

                ' ReplaceBadChars returns its input unchanged, so the body and subject pass
                ' through as given.
                str_Message = ReplaceBadChars(str_Message)
                str_Subject = ReplaceBadChars(str_Subject)

                Dim obj_From As New System.Net.Mail.MailAddress(str_From.Trim, str_FromDisplayName.Trim)
                Dim obj_To As New System.Net.Mail.MailAddress(str_To.Trim, str_ToDisplayName.Trim)
                mobj_MailMessage = New System.Net.Mail.MailMessage(obj_From, obj_To)

                ' Encoding.Default is the machine's default code page on .NET Framework, so
                ' non-ASCII body text is encoded according to the host's settings.
                mobj_MailMessage.BodyEncoding = System.Text.Encoding.Default

                mobj_MailMessage.IsBodyHtml = mbol_MailFormatIsHTML
                mobj_MailMessage.Body = str_Message
                mobj_MailMessage.Subject = str_Subject

                bol_Return = True
            Else
                bol_Return = False
            End If
        Catch objException As FormatException
            bol_Return = False
        Catch ex As Exception
            bol_Return = False
            Dim str_Error As String = ex.GetType.ToString
            Dim obj_EventLog As New WC_EventLog(Me.ServiceName)
            obj_EventLog.WriteToEventLog(ex.Message, WC_EventLog.EventType.EventError)

        End Try

        Return bol_Return
    End Function

    ''' <summary>
    ''' Does nothing when no message has been built. Errors such as a missing file are logged, not
    ''' thrown, so the caller cannot tell whether the attachment was added.
    ''' </summary>
    Sub AddAttachment(ByVal FilePath As String)
        Try
            If Not mobj_MailMessage Is Nothing Then
                Dim obj_Attachment As New System.Net.Mail.Attachment(FilePath)
                mobj_MailMessage.Attachments.Add(obj_Attachment)
            End If
        Catch ex As Exception
            Dim objEventLog As New WC_EventLog(Me.ServiceName)
            objEventLog.WriteToEventLog(ex.GetBaseException.ToString, WC_EventLog.EventType.EventError)
        End Try
    End Sub

    ''' <summary>
    ''' MessageId appears in log text only when it is greater than zero. SMTPClient is used, and
    ''' must be supplied, only when S_SendLocally is True. IPorDBServer is added only to the success
    ''' log entry.
    ''' </summary>
    Function SendMessage(Optional ByVal MessageId As Integer = 0, Optional ByVal SMTPClient As System.Net.Mail.SmtpClient = Nothing, Optional ByVal IPorDBServer As String = Nothing) As Boolean
        Dim bol_Return As Boolean

        Try
            Dim strMessage As String = mstr_Message
            ' The check reads the current Message property, not the body stored in the built
            ' MailMessage, so changing Message after CreateMailMessage changes what is checked but
            ' not what is sent.
            If Not IsValidSpecialFields(strMessage) Then
                Dim objEventLog As New WC_EventLog(Me.ServiceName)
                Dim objError As New Text.StringBuilder
                objError.Append("Special Field Problem, Message Not Sent To: " & mstr_To & " From: " & mstr_From & " SMTP Server: " & mstr_SMTPServer)
                If MessageId > 0 Then objError.Append(" - MessageID " + MessageId.ToString())
                objEventLog.WriteToEventLog(vbCrLf & objError.ToString, WC_EventLog.EventType.EventErrorDontSendEmail)
                Return False
            End If

            If WC_Module.S_SendLocally = False Then
                ' If the SMTPSERVER setting is missing, ToString throws a NullReferenceException,
                ' which the general handler below logs before the method returns False.
                mstr_SMTPServer = Configuration.ConfigurationSettings.AppSettings("SMTPSERVER").ToString()
                Dim obj_Client As New System.Net.Mail.SmtpClient
                obj_Client.Host = mstr_SMTPServer
                ' The SMTP timeout is in milliseconds: 96000 gives 96 seconds.
                obj_Client.Timeout = 96000
                obj_Client.Send(mobj_MailMessage)
                ' Clearing the message means a repeated SendMessage without a new
                ' CreateMailMessage reaches Send with Nothing, which throws and is logged.
                mobj_MailMessage = Nothing
                obj_Client = Nothing

                Dim strDataServer As String = ""
                ' In Visual Basic, Nothing compares equal to "", so the default argument adds no
                ' data-server text to the log.
                If IPorDBServer = "" Then
                    strDataServer = ""
                Else
                    strDataServer = " Data From" + IPorDBServer
                End If

                Dim objEventLog As New WC_EventLog(Me.ServiceName)
                Dim objError As New Text.StringBuilder
                objError.Append("Message Sent To: " & mstr_To & " From: " & mstr_From & " SMTP Server: " & mstr_SMTPServer & strDataServer)
                If MessageId > 0 Then objError.Append(" - MessageID " + MessageId.ToString())
                objEventLog.WriteToEventLog(vbCrLf & objError.ToString, WC_EventLog.EventType.MessagesSent)
            Else
                'Send email in Mailhub through the given Smtp client.
                SMTPClient.Timeout = 96000
                SMTPClient.Send(mobj_MailMessage)
            End If

            Return True
        Catch objException As Net.Mail.SmtpException
            Dim objEventLog As New WC_EventLog(Me.ServiceName)
            If WC_Module.S_SendLocally = False Then
                objEventLog.WriteToEventLog(objException.GetBaseException.ToString, WC_EventLog.EventType.EventErrorDontSendEmail)
            Else
                objEventLog.WriteToEventLog(objException.Message, WC_EventLog.EventType.EventErrorDontSendEmail)
            End If

            bol_Return = False
        Catch ex As Exception
            Dim objEventLog As New WC_EventLog(Me.ServiceName)
            If WC_Module.S_SendLocally = False Then
                objEventLog.WriteToEventLog(ex.GetBaseException.ToString, WC_EventLog.EventType.EventErrorDontSendEmail)
            Else
                objEventLog.WriteToEventLog(ex.Message, WC_EventLog.EventType.EventErrorDontSendEmail)
            End If

            bol_Return = False
        End Try

        Return bol_Return
    End Function

#End Region

#Region " Private Methods "

    ''' <summary>
    ''' Returns its argument unchanged, so callers receive exactly what they pass in.
    ''' </summary>
    Private Function ReplaceBadChars(ByVal StrOriginal As String) As String
        Dim newStr As String = StrOriginal
        Return newStr
    End Function

    ''' <summary>
    ''' Returns True when the whole string matches. The local part must be either dot-separated runs
    ''' without brackets, quotes, commas, semicolons, colons, @ or whitespace, or a quoted string.
    ''' The domain must be either a bracketed dotted four-number literal or labels ending in a label
    ''' of at least two letters.
    ''' </summary>
    Private Function IsValidEmail(ByVal Email As String) As Boolean
        Dim bol_Return As Boolean = False

        Try
            Dim obj_EmailRegEx As New Regex("^(([^<>()[\]\\.,;:\s@""]+" _
                    & "(\.[^<>()[\]\\.,;:\s@""]+)*)|("".+""))@" _
                    & "((\[[0-9]{1,3}\.[0-9]{1,3}\.[0-9]{1,3}\.[0-9]{1,3}\])|" _
                    & "(([a-zA-Z\-0-9]+\.)+[a-zA-Z]{2,}))$")
            If obj_EmailRegEx.IsMatch(Email) Then
                bol_Return = True
            Else
                bol_Return = False
            End If
        Catch ex As Exception
            Throw ex
        End Try

        Return bol_Return

    End Function

    ''' <summary>
    ''' Returns False when any known merge placeholder is still present, comparing in upper case so
    ''' "Hi [[firstName]]" fails. Two entries are prefixes, so parameterized tokens such as
    ''' [[SURVEYLINK_SURVEYID=...]] are caught whatever their arguments. An empty body returns True,
    ''' and a Nothing body throws, which SendMessage logs.
    ''' </summary>
    Private Function IsValidSpecialFields(ByVal EmailBody As String) As Boolean
        Dim bol_Return As Boolean = False
        Dim str_EmailBody As String = EmailBody

        Try
            'Special fields left in the body mean the message was not merged correctly.
            If str_EmailBody.ToUpper.Trim.Contains("[[FIRSTNAME]]") _
                Or str_EmailBody.ToUpper.Trim.Contains("[[LASTNAME]]") _
                Or str_EmailBody.ToUpper.Trim.Contains("[[EMAIL]]") _
                Or str_EmailBody.ToUpper.Trim.Contains("[[REPORTNAME]]") _
                Or str_EmailBody.ToUpper.Trim.Contains("[[ADDRESS1]]") _
                Or str_EmailBody.ToUpper.Trim.Contains("[[ADDRESS2]]") _
                Or str_EmailBody.ToUpper.Trim.Contains("[[CITY]]") _
                Or str_EmailBody.ToUpper.Trim.Contains("[[STATE]]") _
                Or str_EmailBody.ToUpper.Trim.Contains("[[ZIP]]") _
                Or str_EmailBody.ToUpper.Trim.Contains("[[HOMEPHONE]]") _
                Or str_EmailBody.ToUpper.Trim.Contains("[[WORKPHONE]]") _
                Or str_EmailBody.ToUpper.Trim.Contains("[[FAX]]") _
                Or str_EmailBody.ToUpper.Trim.Contains("[[WEBSITE]]") _
                Or str_EmailBody.ToUpper.Trim.Contains("[[OPENINVOICESLINK]]") _
                Or str_EmailBody.ToUpper.Trim.Contains("[[UNSUBSCRIBELINK]]") _
                Or str_EmailBody.ToUpper.Trim.Contains("[[PORTALLOGINLINK]]") _
                Or str_EmailBody.ToUpper.Trim.Contains("[[TODAYSHORTDATE]]") _
                Or str_EmailBody.ToUpper.Trim.Contains("[[TODAYLONGDATE]]") _
                Or str_EmailBody.ToUpper.Trim.Contains("[[TODAYDAYNAME]]") _
                Or str_EmailBody.ToUpper.Trim.Contains("[[BUSINESSCONNECTREQUESTLINK]]") _
                Or str_EmailBody.ToUpper.Trim.Contains("[[PROFILEUPDATELINK]]") _
                Or str_EmailBody.ToUpper.Trim.Contains("[[SURVEYLINK_SURVEYID=") _
                Or str_EmailBody.ToUpper.Trim.Contains("[[REFERRALREPORTLINK_") _
                Or str_EmailBody.ToUpper.Trim.Contains("[[AFFILIATIONUPDATELINK]]") _
                Or str_EmailBody.ToUpper.Trim.Contains("[[ENCRYPTEDPROFILEID]]") Then

                Return False
            Else
                Return True
            End If


        Catch ex As Exception
            Throw ex
        End Try

        Return bol_Return

    End Function

#End Region

End Class
