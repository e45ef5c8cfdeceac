' Loads a list of events for a start screen. When the constructor gets a comma-separated ID
' string, it loads those events; when the string is empty, it loads events between StartDate and
' EndDate with no keyword. LoadGrids refills the observable collection, totals pending
' registrations, fetches the pending submission count, builds the two approval summary texts and
' binds the collection to the view source behind EventCollectionView. Relay commands are created
' lazily on first read. Two handlers mark events with an ObjectCollectionState and set HasChanges,
' and OnDispose detaches them from the events and from the collection.
Partial Public Class WC_EventStartViewModel
    Inherits WC_ViewModelBase

    Private mobj_EventCollection As New ObjectModel.ObservableCollection(Of WelviNo.WC_Event)
    Private mobj_EventCollectionViewSource As New System.Windows.Data.CollectionViewSource
    Private mobj_EventManager As New BelreNo.WC_EventManager
    Private mdte_TodaysDate As Date = Date.Today
    Private mbol_HasChanges As Boolean = False
    ''' <summary>
    ''' Running total that only LoadGrids adds to, one event at a time; the constructor sets it to 0
    ''' before the first load.
    ''' </summary>
    Private mint_PendingEventRegistrationsForAllEvents As Integer = 0
    ''' <summary>
    ''' Set to 0 by the constructor; after that it changes only through its public property.
    ''' </summary>
    Private mint_PendingEventRegistrationsForEventID As Integer = 0
    ''' <summary>
    ''' Number of loaded events with at least one pending registration; only the field initializer
    ''' sets it to 0, and LoadGrids only increments it.
    ''' </summary>
    Private mint_CountEventsWithPendingRegistrations As Integer = 0
    Private mint_PendingEventSubmissions As Integer = 0
    ''' <summary>
    ''' Both texts are filled by LoadGrids and read through the matching properties.
    ''' </summary>
    Private mstr_ApproveEventRegistrationsText As String = ""
    Private mstr_ApproveEventSubmissionsText As String = ""

    Public Property PendingEventRegistrationsForEventID As Integer
        Get
            Return mint_PendingEventRegistrationsForEventID
        End Get
        Set(ByVal value As Integer)
            mint_PendingEventRegistrationsForEventID = value
        End Set
    End Property

    Public Property ApproveEventRegistrationsText As String
        Get
            Return mstr_ApproveEventRegistrationsText
        End Get
        Set(ByVal value As String)
            mstr_ApproveEventRegistrationsText = value
        End Set
    End Property
    Public Property ApproveEventSubmissionsText As String
        Get
            Return mstr_ApproveEventSubmissionsText
        End Get
        Set(ByVal value As String)
            mstr_ApproveEventSubmissionsText = value
        End Set
    End Property

    ''' <summary>
    ''' Field initializers run before the constructor body, so this range is already set when the
    ''' constructor calls GetUpcomingEvents. Both ends keep the time of day: built at 10:00, the
    ''' range runs to 10:00 on the same day one year later.
    ''' </summary>
    Private mdte_StartDate As Date = Now.AddDays(0)
    Private mdte_EndDate As Date = Now.AddYears(1)

    Public Property StartDate As Date
        Get
            Return mdte_StartDate
        End Get
        Set(ByVal value As Date)
            mdte_StartDate = value
        End Set
    End Property

    Public Property EndDate As Date
        Get
            Return mdte_EndDate
        End Get
        Set(ByVal value As Date)
            mdte_EndDate = value
        End Set
    End Property

    ''' <summary>
    ''' Setting this always raises PropertyChanged for HasChanges, even when the value does not
    ''' change.
    ''' </summary>
    Public Property HasChanges As Boolean
        Get
            Return mbol_HasChanges
        End Get
        Set(ByVal value As Boolean)
            mbol_HasChanges = value
            OnPropertyChanged("HasChanges")
        End Set
    End Property

    Public ReadOnly Property EventCollectionView As System.Windows.Data.CollectionView
        Get
            ' Returns the view of the source that LoadGrids assigns; the constructor always calls
            ' LoadGrids, so a view exists once construction finishes.
            Return mobj_EventCollectionViewSource.View
        End Get
    End Property
    Public ReadOnly Property EventCollection As WelviNo.WC_ObservableCollection(Of WelviNo.WC_Event)
        Get
            Return mobj_EventCollection
        End Get
    End Property

    ''' <summary>
    ''' Gets the command that will save the Event info
    ''' </summary>
    Public ReadOnly Property SaveCommand As WC_RelayCommand
        Get
            ' Built on first read and then cached, so every later read returns the same command
            ' instance with the same execute and can-execute delegates.
            If mobj_SaveCommand Is Nothing Then
                mobj_SaveCommand = New WC_RelayCommand(AddressOf SaveCommandMethod, AddressOf CanSave)
            End If
            Return mobj_SaveCommand
        End Get
    End Property

    ''' <summary>
    ''' Gets the command that will create a new Event
    ''' </summary>
    Public ReadOnly Property NewCommand As WC_RelayCommand
        Get
            If mobj_NewCommand Is Nothing Then
                ' Same lazy pattern as SaveCommand, with CanNew as the can-execute check.
                mobj_NewCommand = New WC_RelayCommand(AddressOf NewCommandMethod, AddressOf CanNew)
            End If
            Return mobj_NewCommand
        End Get
    End Property

    ''' <summary>
    ''' Gets the command that will copy the Event info for the selected Event
    ''' </summary>
    Public ReadOnly Property CopyCommand As WC_RelayCommand
        Get
            If mobj_CopyCommand Is Nothing Then
                ' Same lazy pattern, with CanCopy as the can-execute check.
                mobj_CopyCommand = New WC_RelayCommand(AddressOf CopyCommandMethod, AddressOf CanCopy)
            End If
            Return mobj_CopyCommand
        End Get
    End Property

    ''' <summary>
    ''' Gets the command that adds an Attendee to the list of available Attendees
    ''' </summary>
    Public ReadOnly Property AddAttendeeCommand As WC_RelayCommand
        Get
            If mobj_AddAttendeeCommand Is Nothing Then
                ' Same lazy pattern, with CanAddAttendee as the can-execute check.
                mobj_AddAttendeeCommand = New WC_RelayCommand(AddressOf AddAttendeeCommandMethod, AddressOf CanAddAttendee)
            End If
            Return mobj_AddAttendeeCommand
        End Get
    End Property

    ''' <summary>
    ''' Gets the command that will delete the selected Event List
    ''' </summary>
    Public ReadOnly Property DeleteCommand As WC_RelayCommand
        Get
            If mobj_DeleteCommand Is Nothing Then
                ' Same lazy pattern, with CanDelete as the can-execute check.
                mobj_DeleteCommand = New WC_RelayCommand(AddressOf DeleteCommandMethod, AddressOf CanDelete)
            End If
            Return mobj_DeleteCommand
        End Get
    End Property

    ''' <summary>
    ''' Gets the command that will view the Attendees of the selected Event List
    ''' </summary>
    Public ReadOnly Property ViewAttendeesCommand As WC_RelayCommand
        Get
            If mobj_ViewAttendeesCommand Is Nothing Then
                ' Same lazy pattern, with CanViewAttendees as the can-execute check.
                mobj_ViewAttendeesCommand = New WC_RelayCommand(AddressOf ViewAttendeesCommandMethod, AddressOf CanViewAttendees)
            End If
            Return mobj_ViewAttendeesCommand
        End Get
    End Property

    ''' <summary>
    ''' If supplied a Unique Event ID then filter the data loaded by this or use default logic to get a list of upcoming Events
    ''' </summary>
    ''' <param name="csvEventIDs">String field containing a comma delimited list of EventIDs to </param>
    Public Sub New(Optional ByVal csvEventIDs As String = "")
        mint_PendingEventRegistrationsForAllEvents = 0
        mint_PendingEventRegistrationsForEventID = 0

        Dim mlstint_Event_IDs As New List(Of Integer)

        ' Only the empty string, which is the default, selects the date-range path; any other text
        ' is handed to the list helper to become integer IDs. Either branch loads through
        ' LoadGrids.
        If csvEventIDs <> "" Then
            mlstint_Event_IDs = BelreNo.WC_ListHelper.ConvertCSVToListOfInteger(csvEventIDs, False)
            LoadGrids(GetEventsFromEventIDs(mlstint_Event_IDs))
            Exit Sub
        Else
            LoadGrids(GetUpcomingEvents())
            Exit Sub
        End If

    End Sub

    Public Sub LoadGrids(ByVal objEventList As List(Of WelviNo.WC_Event))
        ' Clears before refilling, so a repeated call replaces the events instead of appending to
        ' them.
        mobj_EventCollection.Clear()

        For Each objEvent As WelviNo.WC_Event In objEventList
            mobj_EventCollection.Add(objEvent)
        Next

        ' Only events with a positive PendingRegistrations count are included. For example, events
        ' with 2, 0 and 3 pending give a total of 5 and a count of 2, which yields the text "5
        ' pending registrations for 2 Events".
        For Each objEvent As WelviNo.WC_Event In mobj_EventCollection
            If objEvent.PendingRegistrations > 0 Then
                mint_PendingEventRegistrationsForAllEvents += objEvent.PendingRegistrations
                mint_CountEventsWithPendingRegistrations += 1
            End If
        Next

        ' A shared call on the manager type rather than the instance field, so it does not depend
        ' on mobj_EventManager.
        mint_PendingEventSubmissions = BelreNo.WC_EventManager.GetPendingEventSubmissions()

        ' Written straight to the backing fields, so no property change notification is raised for
        ' the two text properties here.
        mstr_ApproveEventRegistrationsText = mint_PendingEventRegistrationsForAllEvents & " pending registrations for " & mint_CountEventsWithPendingRegistrations & " Events"
        mstr_ApproveEventSubmissionsText = mint_PendingEventSubmissions & " pending Event submissions"

        ' Assigned after the collection is filled, so the view is built over the complete list.
        mobj_EventCollectionViewSource.Source = mobj_EventCollection

        Dim iEventsLoaded As Integer = mobj_EventCollection.Count
    End Sub

    ''' <summary>
    ''' Declared without a return type, so it returns Object, and LoadGrids' List(Of WC_Event)
    ''' parameter receives it through a runtime conversion. The empty keyword leaves only the
    ''' StartDate to EndDate range as the filter.
    ''' </summary>
    Private Function GetUpcomingEvents()
        Return mobj_EventManager.GetEventListFromKeywordAndDateRange("", StartDate, EndDate)
    End Function

    Private Function GetEventsFromEventIDs(ByVal EventIDs As List(Of Integer))
        ' Also returns Object and is converted at runtime when passed to LoadGrids.
        Return mobj_EventManager.GetEventList(EventIDs, True)
    End Function
#Region " Commands "

    ''' <summary>
    ''' Saves a EventType
    ''' </summary>
    Public Sub SaveCommandMethod()

    End Sub
    ''' <summary>
    ''' Serves as SaveCommand's can-execute check and always returns True.
    ''' </summary>
    Private Function CanSave() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Save and create New EventType object
    ''' </summary>
    Public Sub NewCommandMethod()

    End Sub
    ''' <summary>
    ''' Serves as NewCommand's can-execute check and always returns True.
    ''' </summary>
    Private Function CanNew() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Copy EventType info
    ''' </summary>
    Public Sub CopyCommandMethod()

    End Sub
    ''' <summary>
    ''' Serves as CopyCommand's can-execute check and always returns True.
    ''' </summary>
    Private Function CanCopy() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Add an Attendee
    ''' </summary>
    Public Sub AddAttendeeCommandMethod()

    End Sub
    ''' <summary>
    ''' Serves as AddAttendeeCommand's can-execute check and always returns True.
    ''' </summary>
    Private Function CanAddAttendee() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Delete EventType lists
    ''' </summary>
    Public Sub DeleteCommandMethod(ByVal objList As List(Of WelviNo.WC_Event))


    End Sub
    ''' <summary>
    ''' Serves as DeleteCommand's can-execute check and always returns True.
    ''' </summary>
    Private Function CanDelete() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' View the Attendees of the Event lists
    ''' </summary>
    Public Sub ViewAttendeesCommandMethod(ByVal objList As List(Of WelviNo.WC_Event))


    End Sub
    ''' <summary>
    ''' Serves as ViewAttendeesCommand's can-execute check and always returns True.
    ''' </summary>
    Private Function CanViewAttendees() As Boolean
        Return True
    End Function

#End Region

    ''' <summary>
    ''' Code fired when the Dispose() method is fired
    ''' </summary>
    Protected Overrides Sub OnDispose()

        ' Only events still in the collection at dispose time are detached. RemoveHandler on a
        ' handler that was never added does nothing, so this is harmless for events that had none.
        For Each objEvent As WelviNo.WC_Event In mobj_EventCollection
            RemoveHandler objEvent.PropertyChanged, AddressOf PropertyValueChanged
        Next

        RemoveHandler mobj_EventCollection.CollectionChanged, AddressOf CollectionChanged
        ' Cleared after the handlers are removed; the view model must not load again after
        ' disposal.
        mobj_EventManager = Nothing

    End Sub

    Private Sub PropertyValueChanged(ByVal sender As Object, ByVal e As System.ComponentModel.PropertyChangedEventArgs)
        ' Any property change on a WC_Event marks it Modified, including a change to
        ' ObjectIsSelected, before the checks below decide on HasChanges.
        If TypeOf (sender) Is WelviNo.WC_Event Then
            CType(sender, WelviNo.WC_Event).ObjectCollectionState = WelviNo.WC_Event.WC_ObjectCollectionState.Modified
        End If

        If TypeOf (sender) Is WelviNo.WC_Event Then
            ' For an event, HasChanges is set only when the event itself reports a change for that
            ' property name and the name is not ObjectIsSelected. The comparison is trimmed and
            ' case-insensitive, so "ObjectIsSelected " is also excluded.
            If CType(sender, WelviNo.WC_Event).ObjectPropertyHasChanges(e.PropertyName) = True Then

                If e.PropertyName.ToLower.Trim <> "objectisselected" Then
                    HasChanges = True
                End If
            End If
        Else

            ' For a sender of any other type, every property name except ObjectIsSelected sets
            ' HasChanges.
            If e.PropertyName.ToLower.Trim <> "objectisselected" Then
                HasChanges = True
            End If
        End If

    End Sub

    Private Sub CollectionChanged(ByVal Sender As Object, ByVal e As System.Collections.Specialized.NotifyCollectionChangedEventArgs)
        If e.NewItems IsNot Nothing Then
            ' Each new item is cast to WC_Event; an item of another type raises an
            ' InvalidCastException.
            For Each objItem As WelviNo.WC_Event In e.NewItems

                ' Add and Remove stamp the matching collection state and set HasChanges; any other
                ' action is ignored.
                Select Case e.Action

                    Case Specialized.NotifyCollectionChangedAction.Add
                        objItem.ObjectCollectionState = WelviNo.WC_Event.WC_ObjectCollectionState.Added
                        HasChanges = True

                    Case Specialized.NotifyCollectionChangedAction.Remove
                        objItem.ObjectCollectionState = WelviNo.WC_Event.WC_ObjectCollectionState.Removed
                        HasChanges = True

                End Select
            Next
        End If

    End Sub

End Class
