''' <summary>
''' Holds the state of one piece of background work: an ID, a description, start and finish times, a
''' completion flag, a thread ID, and a flag asking that the application stay open until the work
''' ends. Each property only reads or writes its backing field. None of the setters here calls
''' OnPropertyChanged, unlike the banner and JSON classes beside it.
''' </summary>
Public Class WC_BackgroundProcess
    Inherits WC_DataStructureBase

#Region "Member Variables"
    Private mint_ID As Integer = 0
    Private mstr_Description As String
    ''' <summary>
    ''' Both timestamps come from Date.Now when the instance is built. Until Completed is set, it
    ''' sits at about the construction time, so Completed minus Started is near zero rather than a
    ''' huge span.
    ''' </summary>
    Private mdte_Started As Date = Date.Now
    Private mdte_Completed As Date = Date.Now
    ''' <summary>
    ''' The Complete flag is separate from the Completed time, and setting one does not change the
    ''' other.
    ''' </summary>
    Private mbol_Complete As Boolean = False
    Private mint_ThreadID As Integer = 0
    Private mbol_DoNotCloseApplicationUntilComplete As Boolean = False

#End Region

#Region " Public Properties "

    Public Property ID As Integer
        Get
            Return mint_ID
        End Get
        Set(value As Integer)
            mint_ID = value
        End Set
    End Property

    Public Property Description As String
        Get
            Return mstr_Description
        End Get
        Set(value As String)
            mstr_Description = value
        End Set
    End Property

    Public Property Started As Date
        Get
            Return mdte_Started
        End Get
        Set(value As Date)
            mdte_Started = value
        End Set
    End Property

    Public Property Completed As Date
        Get
            Return mdte_Completed
        End Get
        Set(value As Date)
            mdte_Completed = value
        End Set
    End Property

    Public Property Complete As Boolean
        Get
            Return mbol_Complete
        End Get
        Set(value As Boolean)
            mbol_Complete = value
        End Set
    End Property

    Public Property ThreadID As Integer
        Get
            Return mint_ThreadID
        End Get
        Set(value As Integer)
            mint_ThreadID = value
        End Set
    End Property

    Public Property DoNotCloseApplicationUntilComplete As Boolean
        Get
            Return mbol_DoNotCloseApplicationUntilComplete
        End Get
        Set(value As Boolean)
            mbol_DoNotCloseApplicationUntilComplete = value
        End Set
    End Property
#End Region

End Class
