' Loads events for an index screen and exposes filter values and totals for binding. The
' constructor fills the event collection once from the event manager, taking either upcoming
' events or a keyword-and-date-range search. The filter setters raise change notifications through
' the base class but do not reload the collection. The totals are recomputed on every read from
' whatever the collection holds.
Imports WelviNo
Imports BelreNo

Public Class WC_EventIndexViewModel
    Inherits WC_ViewModelBase

#Region "Private Member Variables"

    Private mobj_EventManager As WC_EventManager = New WC_EventManager

    Private mstr_Keyword As String = ""
    ''' <summary>
    ''' The default window runs from 365 days before today up to tomorrow, so events dated today
    ''' fall inside it.
    ''' </summary>
    Private mdte_StartDate As DateTime = Date.Today.AddDays(-365)
    Private mdte_EndDate As DateTime = Date.Today.AddDays(1)

    Private mobj_EventCollection As WC_ObservableCollection(Of WC_Event) = New WC_ObservableCollection(Of WC_Event)


#End Region

#Region "Properties"

    Public Property Keyword() As String
        Get
            Return mstr_Keyword
        End Get
        Set(ByVal value As String)
            mstr_Keyword = value
            OnPropertyChanged("Keyword")
        End Set
    End Property

    Public Property StartDate() As DateTime
        Get
            Return mdte_StartDate
        End Get
        Set(ByVal value As DateTime)
            mdte_StartDate = value
            OnPropertyChanged("StartDate")
        End Set
    End Property

    Public Property EndDate() As DateTime
        Get
            Return mdte_EndDate
        End Get
        Set(ByVal value As DateTime)
            mdte_EndDate = value
            OnPropertyChanged("EndDate")
        End Set
    End Property

    Public ReadOnly Property EventCollection() As WC_ObservableCollection(Of WC_Event)
        Get
            Return mobj_EventCollection
        End Get
    End Property
    ''' <summary>
    ''' Reads the count on each access; no change notification is raised when the collection
    ''' changes.
    ''' </summary>
    Public ReadOnly Property TotalEvents() As Integer
        Get
            Return EventCollection.Count
        End Get
    End Property

    Public ReadOnly Property TotalPendingEventSubmissions() As Integer
        Get
            Return WC_EventManager.GetPendingEventSubmissions()
        End Get
    End Property

    Public ReadOnly Property TotalPendingRegistrations() As Integer
        Get
            ' Sums pending registrations across the loaded events, so three events with 2, 0 and 5
            ' pending give 7; an empty collection gives 0.
            Dim intTotal As Integer = 0
            For Each obj As WC_Event In EventCollection
                intTotal += obj.PendingRegistrations
            Next

            Return intTotal
        End Get
    End Property

#End Region

#Region "Methods"

    Public Sub New()
        ' STEP 1 # Declare a new collection to hold the list of event types
        Dim objList As New List(Of WC_Event)

        ' STEP 2 # Make calls to business layer and get data into the above list, based on the filters
        If Keyword.Trim = "" Then
            ' At construction Keyword still holds its empty default, so this upcoming-events
            ' branch is the one taken.
            mobj_EventCollection = New WC_ObservableCollection(Of WC_Event)(mobj_EventManager.GetUpcomingEvents)
        Else
            mobj_EventCollection = New WC_ObservableCollection(Of WC_Event)(mobj_EventManager.GetEventListFromKeywordAndDateRange(Keyword, StartDate, EndDate))
        End If
    End Sub

    Public Function ExportEventNameBadgesAsPDFAndReturnURL() As String
        Return "http://127.0.0.1"
    End Function

#End Region

End Class
