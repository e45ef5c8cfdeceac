' Presents one historical event sign-up, with its profile and attendee list, for a WPF view.
' Read-only properties look up the event name, date, price description and unit price through
' manager calls on every read, and the profile flags through static profile manager checks. The
' constructor loads attendees for a sign-up ID, normalizes zero profile IDs, and only then hooks
' collection and record events. PropertyValueChanged marks edited attendees Modified and refreshes
' their profile names. The save command appends a blank attendee and saves the whole list, the
' delete command removes the current one, and OnDispose detaches the constructor's handlers.
Imports System.Windows.Data
Imports System.ComponentModel
Imports System.Collections.ObjectModel

Public Class WC_EventSignUpHTViewModel
    Inherits WC_ViewModelBase
    ''' <summary>
    ''' Must be set before the SignUpEvent* properties are read or the save command runs, since all
    ''' of them dereference it.
    ''' </summary>
    Private mobj_EventSignUpsHT As WelviNo.WC_EventSignUpsHT
    Private mobj_Profile As WelviNo.WC_Profile
    ''' <summary>
    ''' Backing list for attendees; the view source wraps it so the commands can act on the current
    ''' item.
    ''' </summary>
    Private mobj_EventAttendeesHTCollection As New ObservableCollection(Of WC_EventAttendeesHTViewModel)
    Private mobj_EventAttendeesHTCollectionViewSource As New CollectionViewSource
    Private mobj_EventAttendeesHTManager As New BelreNo.WC_EventAttendeesHTManager
    Private mbol_IsSelected As Boolean = False
    Private mstr_SignUpEventName As String = ""
    Private mbol_HasBeenViewed As Boolean = False
    Private mint_SignUpProfileID As Integer = 0

    Public Property EventSignUpsHT() As WelviNo.WC_EventSignUpsHT
        Get
            Return mobj_EventSignUpsHT
        End Get
        Set(ByVal value As WelviNo.WC_EventSignUpsHT)
            mobj_EventSignUpsHT = value
        End Set
    End Property
    Public Property Profile() As WelviNo.WC_Profile
        Get
            Return mobj_Profile
        End Get
        Set(ByVal value As WelviNo.WC_Profile)
            mobj_Profile = value
        End Set
    End Property

    ''' <summary>
    ''' Unlike the event price wrappers, the setters here raise PropertyChanged so bound views
    ''' update.
    ''' </summary>
    Property IsSelected() As Boolean
        Get
            Return mbol_IsSelected
        End Get
        Set(ByVal Value As Boolean)
            mbol_IsSelected = Value
            OnPropertyChanged("IsSelected")
        End Set
    End Property

    Property HasBeenViewed() As Boolean
        Get
            Return mbol_HasBeenViewed
        End Get
        Set(ByVal Value As Boolean)
            mbol_HasBeenViewed = Value
            OnPropertyChanged("HasBeenViewed")
        End Set
    End Property

    ''' <summary>
    ''' Setting the ID raises notifications for the two derived flags rather than for itself,
    ''' because ProfileMember and ProfileOrgInd are computed from it on each read.
    ''' </summary>
    Property SignUpProfileID() As Integer
        Get
            Return mint_SignUpProfileID
        End Get
        Set(ByVal Value As Integer)
            mint_SignUpProfileID = Value
            OnPropertyChanged("ProfileMember")
            OnPropertyChanged("ProfileOrgInd")
        End Set
    End Property


    ''' <summary>
    ''' An ID of 0 or below returns False without a lookup; otherwise the static manager check is
    ''' called on every read.
    ''' </summary>
    ReadOnly Property ProfileMember() As Boolean
        Get
            If SignUpProfileID > 0 Then
                Return BelreNo.WC_ProfileManager.IsProfileAMember(SignUpProfileID) = True
            End If
            Return False
        End Get
    End Property

    ReadOnly Property ProfileOrgInd() As Boolean
        Get
            If SignUpProfileID > 0 Then
                Return BelreNo.WC_ProfileManager.IsProfileAnOrg(SignUpProfileID) = True
            End If
            Return False
        End Get
    End Property

    ''' <summary>
    ''' Each read creates a manager and fetches the event by the sign-up's EventID. Nothing is
    ''' cached, so repeated bindings repeat the lookup.
    ''' </summary>
    Public ReadOnly Property SignUpEventName() As String
        Get
            Dim obj_EventManager As New BelreNo.WC_EventManager
            Dim cEvent As New Welvino.WC_Event

            Return obj_EventManager.GetEvent(Me.EventSignUpsHT.EventID).EventName
        End Get
    End Property
    ''' <summary>
    ''' Fetches the event price by the sign-up's EventPriceID, passing False for both flags, and
    ''' returns its description; the unit price property below repeats the same fetch.
    ''' </summary>
    Public ReadOnly Property SignUpEventPriceName() As String
        Get
            Dim obj_EventPriceManager As New BelreNo.WC_EventPriceManager
            Dim cEventPrice As New Welvino.WC_EventPrice

            Return obj_EventPriceManager.GetEventPrice(Me.EventSignUpsHT.EventPriceID, False, False).Descr
        End Get
    End Property
    Public ReadOnly Property SignUpEventDate() As Date
        Get
            Dim obj_EventManager As New BelreNo.WC_EventManager
            Dim cEvent As New Welvino.WC_Event

            Return obj_EventManager.GetEvent(Me.EventSignUpsHT.EventID).EventDate
        End Get
    End Property
    Public ReadOnly Property SignUpEventPriceUnitPrice() As Double
        Get
            Dim obj_EventPriceManager As New BelreNo.WC_EventPriceManager
            Dim cEventPrice As New Welvino.WC_EventPrice

            Return obj_EventPriceManager.GetEventPrice(Me.EventSignUpsHT.EventPriceID, False, False).UnitPrice
        End Get
    End Property

    Public ReadOnly Property EventAttendeesHTCollectionView() As CollectionView
        Get
            Return CType(mobj_EventAttendeesHTCollectionViewSource.View, CollectionView)
        End Get
    End Property

    '--------------------------------------------------------
    'save command
    '--------------------------------------------------------
    Private mobj_EventAttendeesHTSaveCommand As WC_RelayCommand
    ''' <summary>
    ''' Created lazily on first read and reused afterwards. The command ignores its parameter, and
    ''' CanSave always returns True, so the command is always enabled.
    ''' </summary>
    Public ReadOnly Property EventAttendeesHTSaveCommand() As WC_RelayCommand
        Get
            If (mobj_EventAttendeesHTSaveCommand Is Nothing) Then
                mobj_EventAttendeesHTSaveCommand = New WC_RelayCommand(Sub(param) EventAttendeesHTSaveCommandMethod(), Function(param) CanSave())
            End If
            Return mobj_EventAttendeesHTSaveCommand
        End Get
    End Property

    Private mobj_EventAttendeesHTDeleteCommand As WC_RelayCommand
    Public ReadOnly Property EventAttendeesHTDeleteCommand() As WC_RelayCommand
        Get
            If (mobj_EventAttendeesHTDeleteCommand Is Nothing) Then
                mobj_EventAttendeesHTDeleteCommand = New WC_RelayCommand(Sub(param) EventAttendeesHTDeleteCommandMethod(), Function(param) CanDelete())
            End If
            Return mobj_EventAttendeesHTDeleteCommand
        End Get
    End Property

    Private mbol_IsChanged As Boolean = False

    ''' <summary>
    ''' Declared without a type, so it holds Object; assigning it raises the IsChanged notification.
    ''' </summary>
    Public Property IsChanged()
        Get
            Return mbol_IsChanged
        End Get
        Set(value)
            mbol_IsChanged = value
            OnPropertyChanged("IsChanged")
        End Set
    End Property

    ''' <summary>
    ''' With an EventSignUpID of 0 (the default) or below, no attendees are loaded.
    ''' </summary>
    Public Sub New(Optional ByVal EventSignUpID As Integer = 0, Optional ByVal ProfileID As Integer = 0)
        If EventSignUpID > 0 Then
            For Each cEventAttendeesHT As WelviNo.WC_EventAttendeesHT In _
                    mobj_EventAttendeesHTManager.GetEventAttendeesHTListFromSignUpID(EventSignUpID)
                Dim EventAttendeesHTViewModel As New WC_EventAttendeesHTViewModel

                ' Records with ProfileID 0 get ZeroProfileIDOK set to True: ProfileID 0 with the
                ' flag False becomes flag True, while ProfileID 17 leaves the flag False. This
                ' runs before the handler below is attached, so it does not mark the record
                ' Modified.
                If cEventAttendeesHT.ZeroProfileIDOK = False Then
                    If cEventAttendeesHT.ProfileID = 0 Then
                        cEventAttendeesHT.ZeroProfileIDOK = True
                    End If
                End If
                EventAttendeesHTViewModel.EventAttendeesHT = cEventAttendeesHT
                mobj_EventAttendeesHTCollection.Add(EventAttendeesHTViewModel)
            Next
        End If

        ' Attached after loading so that the loaded attendees are not stamped Added.
        AddHandler mobj_EventAttendeesHTCollection.CollectionChanged, AddressOf CollectionChanged_EventAttendeesHT

        For Each cEventAttendeesHTViewModel As WC_EventAttendeesHTViewModel In mobj_EventAttendeesHTCollection
            AddHandler DirectCast(cEventAttendeesHTViewModel.EventAttendeesHT, WelviNo.WC_DataStructureBase).PropertyChanged, AddressOf PropertyValueChanged
        Next

        mobj_EventAttendeesHTCollectionViewSource.Source = mobj_EventAttendeesHTCollection
    End Sub
    Protected Overrides Sub OnDispose()
        RemoveHandler mobj_EventAttendeesHTCollection.CollectionChanged, AddressOf CollectionChanged_EventAttendeesHT

        For Each cEventAttendeesHTViewModel As WC_EventAttendeesHTViewModel In mobj_EventAttendeesHTCollection
            RemoveHandler DirectCast(cEventAttendeesHTViewModel.EventAttendeesHT, WelviNo.WC_DataStructureBase).PropertyChanged, AddressOf PropertyValueChanged
        Next
    End Sub

    Private Function CanSave() As Boolean
        Return True
    End Function
    Private Function CanDelete() As Boolean
        Return True
    End Function
    ''' <summary>
    ''' Appends a new attendee tied to this sign-up, which CollectionChanged_EventAttendeesHT stamps
    ''' Added. Then, if the view has a current item, it collects every attendee in view order,
    ''' including the new one, and passes the whole list to the manager's Save.
    ''' </summary>
    Private Sub EventAttendeesHTSaveCommandMethod()
        Dim EventAttendeesHTViewModel As New WC_EventAttendeesHTViewModel
        Dim cEventAttendeesHT As New WelviNo.WC_EventAttendeesHT
        cEventAttendeesHT.EventSignUpID = Me.EventSignUpsHT.EventSignUpID

        EventAttendeesHTViewModel.EventAttendeesHT = cEventAttendeesHT
        mobj_EventAttendeesHTCollection.Add(EventAttendeesHTViewModel)

        If Me.EventAttendeesHTCollectionView.CurrentItem IsNot Nothing Then
            Dim cEventAttendeesHTCurrent = DirectCast(Me.EventAttendeesHTCollectionView.CurrentItem, WC_EventAttendeesHTViewModel)

            Dim cEventAttendeesHTList As New List(Of WelviNo.WC_EventAttendeesHT)

            ' Enumerating the view yields Object, so EventAttendeesHT is resolved by late binding
            ' at run time.
            For Each cEventAttendeesVM In Me.EventAttendeesHTCollectionView
                cEventAttendeesHTList.Add(cEventAttendeesVM.EventAttendeesHT)
            Next
            mobj_EventAttendeesHTManager.Save(cEventAttendeesHTList)
        End If
    End Sub
    ''' <summary>
    ''' Acts only when the view has a current item: it deletes that item's record through the
    ''' manager first, then removes the wrapper from the collection.
    ''' </summary>
    Private Sub EventAttendeesHTDeleteCommandMethod()
        If Me.EventAttendeesHTCollectionView.CurrentItem IsNot Nothing Then
            Dim cEventAttendeesHTVMCurrent = DirectCast(EventAttendeesHTCollectionView.CurrentItem, WC_EventAttendeesHTViewModel)
            mobj_EventAttendeesHTManager.Delete(cEventAttendeesHTVMCurrent.EventAttendeesHT, Nothing, Nothing)
            mobj_EventAttendeesHTCollection.Remove(cEventAttendeesHTVMCurrent)
        End If
    End Sub

    ''' <summary>
    ''' Stamps any edited attendee Modified and, for a positive ProfileID, looks up the report name
    ''' again. The assignment happens only when the name differs, so if it raises PropertyChanged
    ''' again, the re-entrant call finds the names equal and stops.
    ''' </summary>
    Private Sub PropertyValueChanged(ByVal sender As Object, ByVal e As System.ComponentModel.PropertyChangedEventArgs)
        If TypeOf sender Is WelviNo.WC_EventAttendeesHT Then
            DirectCast(sender, WelviNo.WC_EventAttendeesHT).ObjectCollectionState = WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Modified
            '-----------------------------------------------------
            ' lookup profile name in case user changed ID
            '-----------------------------------------------------
            If DirectCast(sender, WelviNo.WC_EventAttendeesHT).ProfileID > 0 Then
                Dim EventAttendeesHTProfileName As String = BelreNo.WC_ProfileManager.GetProfileReportName(DirectCast(sender, WelviNo.WC_EventAttendeesHT).ProfileID)
                If DirectCast(sender, WelviNo.WC_EventAttendeesHT).ProfileReportName <> EventAttendeesHTProfileName Then
                    DirectCast(sender, WelviNo.WC_EventAttendeesHT).ProfileReportName = EventAttendeesHTProfileName
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only e.NewItems is examined, and on Add each new attendee is stamped Added. A Remove
    ''' supplies its items in e.OldItems with e.NewItems Nothing, so removals pass through here
    ''' unchanged.
    ''' </summary>
    Private Sub CollectionChanged_EventAttendeesHT(ByVal Sender As Object, ByVal e As System.Collections.Specialized.NotifyCollectionChangedEventArgs)
        If e.NewItems IsNot Nothing Then
            For Each EventAttendeesHTViewModel As WC_EventAttendeesHTViewModel In e.NewItems
                Select Case e.Action
                    Case System.Collections.Specialized.NotifyCollectionChangedAction.Add
                        EventAttendeesHTViewModel.EventAttendeesHT.ObjectCollectionState = WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Added

                    Case System.Collections.Specialized.NotifyCollectionChangedAction.Remove
                        EventAttendeesHTViewModel.EventAttendeesHT.ObjectCollectionState = WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Removed
                End Select
            Next
        End If
    End Sub

End Class
