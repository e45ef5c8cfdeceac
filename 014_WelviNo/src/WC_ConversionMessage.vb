''' <summary>
''' Carries one message from a conversion run, with its time, its kind (plain message or exception)
''' and optional progress figures. Message, MessageDateTime, MessageType and ProgressPercent raise
''' change notification through the inherited OnPropertyChanged, while the other progress setters
''' only store their values. The constructors fill the three message properties through their
''' setters.
''' </summary>
Public Class WC_ConversionMessage
    Inherits WC_DataStructureBase

    Private mstr_Message As String = ""
    ''' <summary>
    ''' Date.Now is read when each instance is created, so even the parameterless constructor stamps
    ''' the creation time.
    ''' </summary>
    Private mdte_MessageDateTime As Date = Date.Now
    Private mobj_MessageType As MessageTypeEnum = MessageTypeEnum.Message
    Private mint_ProgressTotalCount As Integer = 0
    Private mint_ProgressCurrentItem As Integer = 0
    Private mint_ProgressPercent As Integer = 0
    ''' <summary>
    ''' With no initializer, ProgressStartTime starts as Date.MinValue.
    ''' </summary>
    Private mdte_ProgressStartTime As Date
    Private mint_ProgressOverallPercent As Integer = 0


    Public Property Message As String
        Get
            Return mstr_Message
        End Get
        Set(value As String)
            mstr_Message = value
            OnPropertyChanged("Message")
        End Set
    End Property

    Public Property MessageDateTime As Date
        Get
            Return mdte_MessageDateTime
        End Get
        Set(value As Date)
            mdte_MessageDateTime = value
            OnPropertyChanged("MessageDateTime")
        End Set
    End Property

    Public Property MessageType As MessageTypeEnum
        Get
            Return mobj_MessageType
        End Get
        Set(value As MessageTypeEnum)
            mobj_MessageType = value
            OnPropertyChanged("MessageType")
        End Set
    End Property

    ''' <summary>
    ''' ProgressPercent is not derived from ProgressCurrentItem and ProgressTotalCount; the caller
    ''' must compute and set it.
    ''' </summary>
    Public Property ProgressPercent As Integer
        Get
            Return mint_ProgressPercent
        End Get
        Set(value As Integer)
            mint_ProgressPercent = value
            OnPropertyChanged("ProgressPercent")
        End Set
    End Property

    Public Property ProgressStartTime As Date
        Get
            Return mdte_ProgressStartTime
        End Get
        Set(value As Date)
            ' Unlike the properties above, this setter raises no notification, and neither do the
            ' next three progress setters.
            mdte_ProgressStartTime = value
        End Set
    End Property

    Public Property ProgressCurrentItem As Integer
        Get
            Return mint_ProgressCurrentItem
        End Get
        Set(value As Integer)
            mint_ProgressCurrentItem = value
        End Set
    End Property

    Public Property ProgressTotalCount As Integer
        Get
            Return mint_ProgressTotalCount
        End Get
        Set(value As Integer)
            mint_ProgressTotalCount = value
        End Set
    End Property

    Public Property ProgressOverallPercent As Integer
        Get
            Return mint_ProgressOverallPercent
        End Get
        Set(value As Integer)
            mint_ProgressOverallPercent = value
        End Set
    End Property

    ''' <summary>
    ''' Leaves every field at its initializer, so the message is "" and the type is Message.
    ''' </summary>
    Public Sub New()

    End Sub

    Public Sub New(ByVal Message As String)
        ' Assigning through the properties means notifications fire during construction, before
        ' any handler could usually be attached.
        Me.MessageDateTime = Date.Now
        Me.Message = Message
        Me.MessageType = MessageTypeEnum.Message
    End Sub

    ''' <summary>
    ''' The square brackets let DateTime be used as the parameter name.
    ''' </summary>
    Public Sub New(ByVal [DateTime] As Date, ByVal Message As String)
        Me.MessageDateTime = [DateTime]
        Me.Message = Message
        Me.MessageType = MessageTypeEnum.Message
    End Sub

    Public Sub New(ByVal [DateTime] As Date, ByVal Message As String, ByVal MessageType As MessageTypeEnum)
        Me.MessageDateTime = [DateTime]
        Me.Message = Message
        Me.MessageType = MessageType
    End Sub

    ''' <summary>
    ''' Message is the first member and so has the value 0, which makes it the default for an
    ''' unassigned MessageTypeEnum.
    ''' </summary>
    Public Enum MessageTypeEnum
        Message
        [Exception]
    End Enum


End Class
