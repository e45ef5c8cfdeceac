' Writes service messages to the Windows Application event log under a configurable source name
' and, for plain errors, also emails an administrator through WC_Mail. WriteToEventLog picks the
' entry type and event ID from the EventType value and stamps each message with the current date
' and time. When S_SendLocally is True, it throws the message as an exception instead of logging
' it. The DisableAdminEmails application setting can turn off EmailAdmin.
Imports System.ComponentModel

Public Class WC_EventLog
    Inherits System.ComponentModel.Component

#Region " Component Designer generated code "

    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        ' Passes an empty string, so a component created this way has an empty Source until Source
        ' is set.
        MyClass.New("")

        'Required for Windows.Forms Class Composition Designer support
        Container.Add(Me)
    End Sub

    Public Sub New(ByVal Source As String)
        MyBase.New()

        'This call is required by the Component Designer.
        InitializeComponent()
        Me.Source = Source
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
    'It can be modified using the Component Designer.
    'Do not modify it using the code editor.
    Public WithEvents EventLog1 As System.Diagnostics.EventLog
    <DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.EventLog1 = New System.Diagnostics.EventLog
        CType(Me.EventLog1, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'EventLog1
        '
        Me.EventLog1.Log = "Application"
        Me.EventLog1.Source = "WC_CommunicationService"
        CType(Me.EventLog1, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

#End Region

    Enum EventType
        EventError = 0
        EventInformation = 1
        MessagesSent = 2
        EventErrorDontSendEmail = 3
    End Enum
    Dim mstr_Source As String = "WC_Communication"
    ''' <summary>
    ''' Maps each EventType to a log entry. EventError writes an Error entry with ID 1 and also
    ''' emails the administrator; EventInformation writes Information with ID 2; MessagesSent writes
    ''' SuccessAudit with ID 3; EventErrorDontSendEmail writes Error with ID 3 and sends no email.
    ''' Before each write, Source is copied to EventLog1, replacing the designer's value.
    ''' </summary>
    Public Function WriteToEventLog(ByVal Message As String, ByVal EventType As WC_EventLog.EventType) As Boolean

        Try
            EventLog1.Source = Me.Source
            If S_SendLocally = False Then
                If EventType = EventType.EventError Then

                    EventLog1.WriteEntry(Date.Now.ToString & " : " & Message, EventLogEntryType.Error, 1)

                    EmailAdmin(Date.Now.ToString & " : " & Message)

                End If
                If EventType = EventType.EventInformation Then

                    EventLog1.WriteEntry(Date.Now.ToString & " : " & Message, EventLogEntryType.Information, 2)
                End If
                If EventType = EventType.MessagesSent Then

                    EventLog1.WriteEntry(Date.Now.ToString & " : " & Message, EventLogEntryType.SuccessAudit, 3)
                End If
                If EventType = EventType.EventErrorDontSendEmail Then

                    EventLog1.WriteEntry(Date.Now.ToString & " : " & Message, EventLogEntryType.Error, 3)
                End If
            Else
                Throw (New Exception(Message))
            End If
        Catch ex As Exception
            Throw (ex)
        End Try
    End Function
    Public Sub EmailAdmin(ByVal Message As String)
        Try
            ' The setting is optional. When it is present, it must be text that CBool accepts,
            ' such as "True", or the conversion throws and the exception is rethrown.
            If Not System.Configuration.ConfigurationSettings.AppSettings("DisableAdminEmails") Is Nothing Then
                If CBool(System.Configuration.ConfigurationSettings.AppSettings("DisableAdminEmails")) = True Then
                    Exit Sub
                End If
            End If

            ' The mail carries this component's Source. CreateMailMessage is called after all the
            ' properties are set, and the message is then sent.
            Dim Mail As New WC_Comm.WC_Mail(Me.Source)
            Mail.MailFormatIsHTML = False
            Mail.Message = "The WC_Communicator Service has encountered the following error:" & vbNewLine & vbNewLine & Message
            Mail.SendFrom = "itadmin@company.example"
            Mail.Subject = "WC_Communication Service Error"
            Mail.SendTo = "itadmin@company.example"
            Mail.CreateMailMessage()
            Mail.SendMessage(0, Nothing, Nothing)
        Catch ex As Exception
            Throw (ex)
        End Try

    End Sub
    Public Sub StopWindowsService()

    End Sub
    Property Source() As String
        Get
            Return mstr_Source
        End Get
        Set(ByVal value As String)
            mstr_Source = value
        End Set
    End Property

End Class
