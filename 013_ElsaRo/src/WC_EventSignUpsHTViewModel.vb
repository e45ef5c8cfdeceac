' Loads held ("HT") event sign-ups for a list of event IDs and exposes them, with payment types,
' events and a state list, as WPF collection views for binding. The constructor fills the
' collections from the manager classes, then wires change handlers that mark each record as added
' or modified and keep payment names and report names in step with edited IDs. The selected event
' drives a filter on the sign-up view. Submit turns one held sign-up into a live sign-up, with an
' invoice, attendees and a batch number, and then deletes the held copy.
Imports System.Windows.Data
Imports BelreNo
Imports WelviNo
Public Class WC_EventSignUpsHTViewModel
    Inherits WC_ViewModelBase

    ''' <summary>
    ''' Backing store for EventSignUpHTCollectionView; each item wraps one WC_EventSignUpsHT record
    ''' loaded in the constructor.
    ''' </summary>
    Dim mobj_EventSignUpHTCollection As New ObjectModel.ObservableCollection(Of WC_EventSignUpHTViewModel)
    Dim mobj_SubmittedEventSignUpHTCollection As New ObjectModel.ObservableCollection(Of WC_EventSignUpHTViewModel)
    Dim mobj_EventAttendeeHTCollection As New ObjectModel.ObservableCollection(Of WC_EventAttendeesHTViewModel)
    Dim mobj_PaymentTypesCollection As New ObjectModel.ObservableCollection(Of WC_PaymentTypes)
    Dim mobj_StateListCollection As New ObjectModel.ObservableCollection(Of WC_NameValue)
    Dim mobj_EventListCollection As New ObjectModel.ObservableCollection(Of WC_Event)

    ''' <summary>
    ''' Each CollectionViewSource gets its Source in the constructor, so the matching View property
    ''' returns the default view over that collection.
    ''' </summary>
    Dim mobj_EventSignUpHTCollectionViewSource As New CollectionViewSource
    Dim mobj_SubmittedEventSignUpHTCollectionViewSource As New CollectionViewSource
    Dim mobj_EventAttendeeHTCollectionViewSource As New CollectionViewSource
    Dim mobj_PaymentTypesCollectionViewSource As New CollectionViewSource
    Dim mobj_StateListCollectionViewSource As New CollectionViewSource
    Dim mobj_EventListCollectionViewSource As New CollectionViewSource

    ReadOnly Property EventSignUpHTCollectionView As CollectionView
        Get
            Return mobj_EventSignUpHTCollectionViewSource.View
        End Get
    End Property
    ReadOnly Property SubmittedEventSignUpHTCollectionView As CollectionView
        Get
            Return mobj_SubmittedEventSignUpHTCollectionViewSource.View
        End Get
    End Property
    ReadOnly Property EventAttendeeHTCollectionView As CollectionView
        Get
            Return mobj_EventAttendeeHTCollectionViewSource.View
        End Get
    End Property
    ReadOnly Property PaymentTypesCollectionView As CollectionView
        Get
            Return mobj_PaymentTypesCollectionViewSource.View
        End Get
    End Property
    ReadOnly Property StateListCollectionView As CollectionView
        Get
            Return mobj_StateListCollectionViewSource.View
        End Get
    End Property
    ReadOnly Property EventListCollectionView As CollectionView
        Get
            Return mobj_EventListCollectionViewSource.View
        End Get
    End Property

    Dim mobj_EventSignUpHTManager As New WC_EventSignUpsHTManager
    Dim mobj_PaymentTypesManager As New WC_PaymentTypesManager
    Dim mobj_EventAttendeesHTManager As New WC_EventAttendeesHTManager
    Dim mobj_StateListBuilder As New WC_StateListBuilder
    Dim mobj_EventSignUpManager As New WC_EventSignUpManager
    Dim mobj_EventManager As New WC_EventManager

    Dim mobj_EventSignUpHT As New WC_EventSignUpsHT
    Dim mobj_PaymentTypes As New WC_PaymentTypes
    Dim mobj_Event As New WC_Event
    ''' <summary>
    ''' Event ID used by the sign-up filter; 0 selects the unfiltered-by-event filter.
    ''' </summary>
    Private mint_SelectedEventItem As Integer = 0
    Public Property SelectedEventItem As Integer
        Get
            Return mint_SelectedEventItem
        End Get
        Set(value As Integer)
            ' The filter is re-applied only when the value really changes, so setting the same
            ' event again leaves the view and its current item alone.
            If value <> mint_SelectedEventItem Then
                mint_SelectedEventItem = value
                FilterEventSignUpHTCollectionView(value)
            Else
                mint_SelectedEventItem = value
            End If
        End Set
    End Property

    Private mint_AnonymousProfileID As Integer = 0
    ''' <summary>
    ''' True once a positive anonymous profile ID has been read from system settings; 0 or negative
    ''' counts as not configured.
    ''' </summary>
    ReadOnly Property HasSystemAnonymousProfileID As Boolean
        Get
            If AnonymousProfileID > 0 Then
                Return True
            Else
                Return False
            End If
        End Get

    End Property
    Property AnonymousProfileID As Integer
        Get
            Return mint_AnonymousProfileID
        End Get
        Set(value As Integer)
            ' Both notifications are raised because HasSystemAnonymousProfileID is derived from
            ' this value and has no setter of its own to notify bindings.
            mint_AnonymousProfileID = value
            OnPropertyChanged("AnonymousProfileID")
            OnPropertyChanged("HasSystemAnonymousProfileID")
        End Set
    End Property
    ''' <summary>
    ''' Starts empty; Submit fills it from WC_BatchManager on first use and then reuses it, so every
    ''' sign-up submitted through this instance shares one invoice batch.
    ''' </summary>
    Private mstr_InvoiceBatchNum As String = ""
    Property InvoiceBatchNumber As String
        Get
            Return mstr_InvoiceBatchNum
        End Get
        Set(value As String)
            mstr_InvoiceBatchNum = value
        End Set
    End Property


    Sub New(ByVal lstEventIDs As List(Of Int32), Optional ByVal IncludeAllEventOption As Boolean = False)

        'This call should always be made before populating the object collection, otherwise the object collection
        'can be missing data in the Description, DisplaySequence, or Hidden properties. As a general rule, always call this method
        'before calling the standard constuctor for any object collection, if you're including the PAyment Types object in the constructor.
        mobj_EventSignUpHTManager.IncludePaymentTypesInDataMapping = True

        ' Payment types are loaded before the sign-ups because the loop below reads the second
        ' entry, index 1, as the default payment type for records with a card number.
        mobj_PaymentTypesCollection = New ObjectModel.ObservableCollection(Of WC_PaymentTypes)(mobj_PaymentTypesManager.GetCreditCardPaymentTypesListForDropDown(True))

        mobj_EventListCollection = New ObjectModel.ObservableCollection(Of WC_Event)(mobj_EventManager.GetEventList(lstEventIDs, IncludeAllEventOption))

        ' Each held record is wrapped in its own view model and added before any handlers are
        ' attached.
        For Each So In mobj_EventSignUpHTManager.GetEventSignUpsHTListByEventIDs(lstEventIDs)
            Dim NewEventSignUpHT = New WC_EventSignUpHTViewModel(So.EventSignUpID, So.ProfileID)

            NewEventSignUpHT.EventSignUpsHT = So

            ' Only card-bearing records get the default, and only when at least two payment types
            ' exist; with a single entry, index 1 would be out of range.
            If mobj_PaymentTypesCollection.Count > 1 And NewEventSignUpHT.EventSignUpsHT.CC_CardNumber <> "" Then
                'Hack for bug 2622, we need to define a default PaymentType, but they want option of first or second item.
                NewEventSignUpHT.EventSignUpsHT.PaymentTypeID = mobj_PaymentTypesCollection(1).PaymentTypeID
                NewEventSignUpHT.EventSignUpsHT.PaymentTypeName = mobj_PaymentTypesCollection(1).PaymentType
            End If

            NewEventSignUpHT.SignUpProfileID = So.ProfileID

            mobj_EventSignUpHTCollection.Add(NewEventSignUpHT)
        Next

        ' Attached after loading, so the initial fill does not mark every record as Added; only
        ' rows added later are flagged.
        AddHandler mobj_EventSignUpHTCollection.CollectionChanged, AddressOf CollectionChanged

        ' Attached after the default payment type was set above, so that assignment does not mark
        ' loaded records as Modified.
        For Each ESHT In mobj_EventSignUpHTCollection
            AddHandler ESHT.EventSignUpsHT.PropertyChanged, AddressOf PropertyValueChanged
            AddHandler ESHT.PropertyChanged, AddressOf PropertyValueChanged
        Next

        mobj_EventSignUpHTCollectionViewSource.Source = mobj_EventSignUpHTCollection

        mobj_PaymentTypesCollectionViewSource.Source = mobj_PaymentTypesCollection

        mobj_StateListCollectionViewSource.Source = mobj_StateListCollection

        mobj_EventListCollectionViewSource.Source = mobj_EventListCollection

        ' Reads the anonymous profile ID last, through the property setter, so bindings are
        ' notified once the view model is built.
        UpdateAnnonymousProfileID()
    End Sub

#Region "Cleanup"

    'This event handler needs to run when closing the view that uses this ViewModel. This fixes the memory leak
    'when using "One Window". Bug ID 1431
    Protected Overrides Sub OnDispose()
        ' Detaches the same handlers the constructor attached so the collection and records no
        ' longer keep this view model alive after the view closes.
        RemoveHandler mobj_EventSignUpHTCollection.CollectionChanged, AddressOf CollectionChanged
        'Iterate over the collection so we can remove the PropertyChanged event
        For Each ESHT In mobj_EventSignUpHTCollection
            RemoveHandler ESHT.EventSignUpsHT.PropertyChanged, AddressOf PropertyValueChanged
        Next
    End Sub

#End Region

#Region "Collections"

    ''' <summary>
    ''' Marks newly added view models in the collection as Added so the record state reflects the
    ''' change; items are read only from NewItems.
    ''' </summary>
    Private Sub CollectionChanged(Sender As Object, e As Specialized.NotifyCollectionChangedEventArgs)
        If Not e.NewItems Is Nothing Then
            For Each w As WC_EventSignUpHTViewModel In e.NewItems
                Select Case e.Action
                    Case Specialized.NotifyCollectionChangedAction.Add
                        w.EventSignUpsHT.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added
                    Case Specialized.NotifyCollectionChangedAction.Remove
                        w.EventSignUpsHT.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Removed
                End Select
            Next
        End If
    End Sub

    ''' <summary>
    ''' Handles changes raised by held sign-up records; notifications from the wrapping view models
    ''' fail the type check and do nothing.
    ''' </summary>
    Private Sub PropertyValueChanged(sender As Object, e As System.ComponentModel.PropertyChangedEventArgs)
        If TypeOf (sender) Is WC_EventSignUpsHT Then

            ' On a new positive ProfileID, the report name is looked up and written only if it
            ' differs, which avoids another change notification when it already matches.
            If CType(sender, WC_EventSignUpsHT).ProfileID > 0 AndAlso e.PropertyName.ToLower.Trim = "profileid" Then
                Dim strReportName As String = WC_ProfileManager.GetProfileReportName(CType(sender, WC_EventSignUpsHT).ProfileID)
                If CType(sender, WC_EventSignUpsHT).ProfileReportName <> strReportName Then CType(sender, WC_EventSignUpsHT).ProfileReportName = strReportName

                'Assign the profile selected for the parent object
                CType(EventSignUpHTCollectionView.CurrentItem, WC_EventSignUpHTViewModel).SignUpProfileID = CType(sender, WC_EventSignUpsHT).ProfileID

            End If

            ' Keeps PaymentTypeName in step with a newly chosen PaymentTypeID by scanning the
            ' loaded payment types; if no ID matches, the old name stays.
            If e.PropertyName.ToLower.Trim = "paymenttypeid" Then
                For Each PT As WC_PaymentTypes In mobj_PaymentTypesCollection
                    If PT.PaymentTypeID = CType(sender, WC_EventSignUpsHT).PaymentTypeID Then
                        CType(sender, WC_EventSignUpsHT).PaymentTypeName = PT.PaymentType
                    End If
                Next
            End If

            'Call the state change handler
            CType(sender, WC_EventSignUpsHT).ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Modified
            ' Any property change on a record marks it Modified and flags the current row as
            ' changed.
            CType(EventSignUpHTCollectionView.CurrentItem, WC_EventSignUpHTViewModel).IsChanged = True

        End If
    End Sub

#End Region

#Region "Delete Command"
    ''' <summary>
    ''' Each selected sign-up is deleted through the manager and then removed from the backing
    ''' collection; the view notification lets bindings refresh.
    ''' </summary>
    Sub DeleteCommandMethod(ByVal objList As List(Of WC_EventSignUpHTViewModel))
        For Each ESU In objList
            mobj_EventSignUpHTManager.Delete(ESU.EventSignUpsHT, Nothing, Nothing)
            mobj_EventSignUpHTCollection.Remove(ESU)
        Next
        OnPropertyChanged("EventSignUpHTCollectionView")
    End Sub
#End Region

#Region "Group Lookup"

    ''' <summary>
    ''' Swaps the filter by selection: for example, 12 shows only sign-ups whose EventID is 12,
    ''' while 0 shows every sign-up with a nonzero EventSignUpID. The refresh applies the new
    ''' filter, and moving to the first item gives CurrentItem a visible row.
    ''' </summary>
    Private Sub FilterEventSignUpHTCollectionView(ByVal intSelectedEventID As Int32)
        If intSelectedEventID = 0 Then
            EventSignUpHTCollectionView.Filter = AddressOf EventSUHTFilter2
        Else
            EventSignUpHTCollectionView.Filter = AddressOf EventSUHTFilter
        End If
        EventSignUpHTCollectionView.Refresh()
        EventSignUpHTCollectionView.MoveCurrentToFirst()
    End Sub

    Private Function EventSUHTFilter(obj As Object) As Boolean
        ' Compares against the field at filter time, so the filter follows the value set just
        ' before Refresh.
        Return TryCast(obj, WC_EventSignUpHTViewModel).EventSignUpsHT.EventID.Equals(mint_SelectedEventItem)
    End Function

    Private Function EventSUHTFilter2(obj As Object) As Boolean
        Return Not TryCast(obj, WC_EventSignUpHTViewModel).EventSignUpsHT.EventSignUpID.Equals(0)
    End Function

#End Region

#Region "Submit Command"

    Sub SetNeedsMoreInfoFlag()

    End Sub

    ''' <summary>
    ''' Converts one held sign-up into a live sign-up: get the batch number, pick a payment option,
    ''' create the live record, invoice card payments, move attendees, then delete the held record
    ''' and drop it from the list.
    ''' </summary>
    Sub Submit(ByVal VM As WC_EventSignUpHTViewModel)
        Dim So As New WC_EventSignUp

        ' The batch number is fetched only when none is held yet.
        If mstr_InvoiceBatchNum = "" Then mstr_InvoiceBatchNum = WC_BatchManager.GetBatchNumber()

        'This is a list of payment types, that are hardcoded in the product
        Dim enmpayopt As WC_EventSignUp.PaymentOptions
        ' Maps the payment type text, case-insensitively, to a payment option; card brands mean
        ' pay in advance, and any unknown text falls back to pay at the door, as PAYATDOOR does.
        Select Case VM.EventSignUpsHT.PaymentType.ToUpper
            Case "MASTERCARD", "AMEX", "VISA", "DISCOVER"
                enmpayopt = WC_EventSignUp.PaymentOptions.PayInAdvance
            Case "BILLSIGNUP"
                enmpayopt = WC_EventSignUp.PaymentOptions.PayLaterSendInvoice
            Case "PAYATDOOR"
                enmpayopt = WC_EventSignUp.PaymentOptions.PayAtDoor
            Case Else
                enmpayopt = WC_EventSignUp.PaymentOptions.PayAtDoor
        End Select

        ' Fills So from the held record; the following steps read So.EventSignUpID, so this call
        ' must come first.
        mobj_EventSignUpHTManager.CreateSignUpRecordFromHT(VM.EventSignUpsHT, So, VM.EventSignUpsHT.PaymentTypeID, enmpayopt, Nothing, Nothing)

        'Create the Invoice
        If VM.EventSignUpsHT.CC_CardNumber <> "" Then
            Dim obj_RevenueManager As New WC_RevenueManager
            Dim LstSignUpIDs As New List(Of Int32)
            LstSignUpIDs.Add(So.EventSignUpID)
            obj_RevenueManager.CreateEventSignUpInvoiceAndPayment(LstSignUpIDs, True, mstr_InvoiceBatchNum)
        End If

        ' Each attendee is re-created under the live EventSignUpID before its held copy is
        ' deleted, so attendee data moves from held to live.
        If VM.EventAttendeesHTCollectionView.Count > 0 Then
            'Add the Attendees to the new, live EventSignUpID
            For Each EA As WC_EventAttendeesHTViewModel In VM.EventAttendeesHTCollectionView

                mobj_EventAttendeesHTManager.CreateSignUpAttendeeRecordFromHT(EA.EventAttendeesHT, So.EventSignUpID, Nothing, Nothing)

                mobj_EventAttendeesHTManager.Delete(EA.EventAttendeesHT, Nothing, Nothing)

            Next
        End If

        ' The held sign-up is deleted only after the live sign-up and its attendees have been
        ' created.
        mobj_EventSignUpHTManager.Delete(VM.EventSignUpsHT, Nothing, Nothing)

        mobj_EventSignUpHTCollection.Remove(VM)
        OnPropertyChanged("EventSignUpHTCollectionView")
    End Sub
#End Region

#Region "Entity Verification"
    ''' <summary>
    ''' Ensures that a PaymentTypeID has been assigned to the object.
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function VerifyPaymentTypeID(ByVal VM As WC_EventSignUpHTViewModel) As Boolean
        Dim blnReturnValue As Boolean = True

        ' Fails when the record reports that it still needs a payment type ID.
        If CType(VM.EventSignUpsHT, WC_EventSignUpsHT).NeedsPaymentTypeID Then blnReturnValue = False

        Return blnReturnValue
    End Function

    Public Function VerifyProfileID(ByVal VM As WC_EventSignUpHTViewModel) As Boolean
        Dim blnReturnValue As Boolean = True

        ' Fails only when a profile is missing and money is due; for example, Amount 0 with no
        ' profile still passes.
        If VM.EventSignUpsHT.NeedsProfileID And VM.EventSignUpsHT.Amount > 0 Then blnReturnValue = False

        Return blnReturnValue
    End Function

    ''' <summary>
    ''' For card sign-ups, checks that the chosen payment type and the revenue item behind the event
    ''' price share one accounting package. Sign-ups without a card number, or whose payment type ID
    ''' is not in the loaded list, pass.
    ''' </summary>
    Public Function VerifyAccountingPackageMatch(ByVal VM As WC_EventSignUpHTViewModel) As Boolean
        Dim blnReturnValue = True

        If VM.EventSignUpsHT.CC_CardNumber <> "" Then
            Dim obj_EventPriceManager As New WC_EventPriceManager
            Dim obj_EventPrice As New WC_EventPrice
            ' Revenue item is found through the event price's item number, so the price must exist
            ' for the comparison to work.
            obj_EventPrice = obj_EventPriceManager.GetEventPrice(VM.EventSignUpsHT.EventPriceID, False, False)

            Dim obj_RevenueItemManager As New WC_RevenueItemManager
            Dim obj_RevenueItem As New WC_RevenueItem
            obj_RevenueItem = obj_RevenueItemManager.GetRevenueItem(obj_EventPrice.ItemNum)

            Dim obj_PaymentTypes As New WC_PaymentTypes
            For Each obj_PaymentTypes In mobj_PaymentTypesCollection
                If VM.EventSignUpsHT.PaymentTypeID = obj_PaymentTypes.PaymentTypeID Then
                    If Not obj_PaymentTypes.AccountingPackageID = obj_RevenueItem.AccountingPackageID Then
                        blnReturnValue = False
                        Exit For
                    End If
                End If
            Next

        End If
        Return blnReturnValue
    End Function

#End Region
    ''' <summary>
    ''' Reads the revenue anonymous profile ID from system settings and sets it through the property
    ''' so both related notifications fire.
    ''' </summary>
    Sub UpdateAnnonymousProfileID()
        AnonymousProfileID = WC_SystemSettingsManager.GetSystemSettings().Revenue_AnnonymousProfileID
    End Sub
End Class
