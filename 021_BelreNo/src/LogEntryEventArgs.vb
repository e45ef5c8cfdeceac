''' <summary>
''' Carries one log entry's subject, message, kind and originating object to handlers of
''' WC_LogManager's LogEntryAdded event. Both constructors go through the public property setters,
''' and every property stays writable afterwards, so a handler can change the instance it receives.
''' </summary>
Public Class LogEntryEventArgs
    Inherits EventArgs

    Private _Subject As String
    Private _Message As String
    Private _EntryType As WC_LogManager.LogEntryType
    Private _Sender As Object

    ''' <summary>
    ''' The three-argument form always sets EntryType to Info. Use the four-argument form for any
    ''' other kind.
    ''' </summary>
    Public Sub New(ByVal eventSender As Object, ByVal entrySubject As String, ByVal entryMessage As String)
        Subject = entrySubject
        Message = entryMessage
        Sender = eventSender
        EntryType = WC_LogManager.LogEntryType.Info
    End Sub

    Public Sub New(ByVal eventSender As Object, ByVal entrySubject As String, ByVal entryMessage As String, ByVal entryKind As WC_LogManager.LogEntryType)
        Subject = entrySubject
        Message = entryMessage
        Sender = eventSender
        EntryType = entryKind
    End Sub

    Public Property Subject As String
        Get
            Return _Subject
        End Get
        Set(ByVal value As String)
            _Subject = value
        End Set
    End Property

    Public Property Message As String
        Get
            Return _Message
        End Get
        Set(ByVal value As String)
            _Message = value
        End Set
    End Property

    Public Property EntryType As WC_LogManager.LogEntryType
        Get
            Return _EntryType
        End Get
        Set(ByVal value As WC_LogManager.LogEntryType)
            _EntryType = value
        End Set
    End Property

    ''' <summary>
    ''' The source object travels here because the LogEntryAddedEventHandler delegate has no
    ''' separate sender parameter. WC_LogManager passes itself.
    ''' </summary>
    Public Property Sender As Object
        Get
            Return _Sender
        End Get
        Set(ByVal value As Object)
            _Sender = value
        End Set
    End Property

End Class
