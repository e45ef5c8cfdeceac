' Edits one event price's affiliation-code restrictions and credit types, held as two observable
' collections of wrapper view models. Each collection reaches the UI through a
' CollectionViewSource view. The constructor loads both lists from their managers and only then
' hooks collection and record change events, so loading alone never marks anything. The add and
' remove methods build or delete records; the collection handlers stamp each record's
' ObjectCollectionState as Added or Removed, and the property handler stamps edits as Modified,
' while all of them raise HasChanges. EventPrice must be assigned before the add methods run, and
' OnDispose detaches the handlers attached at construction.
Imports System.Windows.Data
Imports System.Collections.ObjectModel
Public Class WC_EventPriceViewModel
    Inherits WC_ViewModelBase
    ''' <summary>
    ''' Backing list for the affiliation restrictions; its CollectionChanged handler records each
    ''' add or remove on the wrapped record.
    ''' </summary>
    Private mobj_EventPriceAffCodeCollection As New ObservableCollection(Of WC_EventPriceAffCodeViewModel)
    Private mobj_EventPriceCreditTypeCollection As New ObservableCollection(Of WC_EventPriceCECreditTypeViewModel)
    ''' <summary>
    ''' Wraps the affiliation collection so the UI gets a view with a current-item pointer; View
    ''' stays Nothing until Source is assigned at the end of the constructor.
    ''' </summary>
    Private mobj_EventPriceAffCodeCollectionViewSource As New CollectionViewSource
    Private mobj_EventPriceCreditTypeCollectionViewSource As New CollectionViewSource
    ''' <summary>
    ''' Each view model owns its own manager instances, which it uses both to load rows by event
    ''' price ID and to delete rows immediately.
    ''' </summary>
    Private mobj_EventPriceAffCodeManager As New BelreNo.WC_EventPriceAffCodeManager
    Private mobj_EventPriceCreditTypeManager As New BelreNo.WC_EventPriceCreditTypeManager

    Private mstr_AffiliationRestrictionAddCommandParameter As String = ""
    Private mstr_CreditTypeAddCommandParameter As String = ""

    Private mobj_EventPrice As Welvino.WC_EventPrice

    Private mbol_HasChanges As Boolean = False
    ''' <summary>
    ''' Raises PropertyChanged so a bound form can react. Every tracked edit, add or remove sets it
    ''' to True, and nothing in this class sets it back to False.
    ''' </summary>
    Property HasChanges() As Boolean
        Get
            Return mbol_HasChanges
        End Get
        Set(ByVal Value As Boolean)
            mbol_HasChanges = Value
            OnPropertyChanged("HasChanges")
        End Set
    End Property
    Public Property EventPrice() As WelviNo.WC_EventPrice
        Get
            Return mobj_EventPrice
        End Get
        Set(ByVal value As WelviNo.WC_EventPrice)
            mobj_EventPrice = value
        End Set
    End Property

    ''' <summary>
    ''' Casts the source's view for binding; it is usable only after construction, because the
    ''' source is assigned in the constructor.
    ''' </summary>
    Public ReadOnly Property EventPriceAffCodeCollectionView() As CollectionView
        Get
            Return CType(mobj_EventPriceAffCodeCollectionViewSource.View, CollectionView)
        End Get
    End Property

    Public ReadOnly Property EventPriceCreditTypeCollectionView() As CollectionView
        Get
            Return CType(mobj_EventPriceCreditTypeCollectionViewSource.View, CollectionView)
        End Get
    End Property

    Public Property AffiliationRestrictionAddCommandParameter() As String
        Get
            Return mstr_AffiliationRestrictionAddCommandParameter
        End Get
        Set(ByVal value As String)
            mstr_AffiliationRestrictionAddCommandParameter = value
        End Set
    End Property

    Public Property CreditTypeAddCommandParameter() As String
        Get
            Return mstr_CreditTypeAddCommandParameter
        End Get
        Set(ByVal value As String)
            mstr_CreditTypeAddCommandParameter = value
        End Set
    End Property
    Private Function CanSave() As Boolean
        Return True
    End Function
    Private Function CanNew() As Boolean
        Return True
    End Function
    Private Function CanDelete() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' An ID of 0 (the default) or below skips both loads, which leaves empty collections for a new
    ''' event price.
    ''' </summary>
    Public Sub New(Optional ByVal EventPriceID As Integer = 0)
        '---------------------------------------
        ' populate event price affiliation code collection -
        ' This is the list of affiliation codes to which the event price applies
        '---------------------------------------
        If EventPriceID > 0 Then
            ' Each loaded record gets its own wrapper. Records keep whatever ObjectCollectionState
            ' the manager gave them, because the collection handler is not attached yet.
            For Each EventPriceAffCode As WelviNo.WC_EventPriceAffCode In _
                mobj_EventPriceAffCodeManager.GetEventPriceAffCodesListFromEventPriceID(EventPriceID)
                Dim EventPriceAffCodeViewModel As New WC_EventPriceAffCodeViewModel
                EventPriceAffCodeViewModel.EventPriceAffCode = EventPriceAffCode
                mobj_EventPriceAffCodeCollection.Add(EventPriceAffCodeViewModel)
            Next
        End If

        '---------------------------------------
        ' populate event price credit type collection. Not all events have credit types.
        '---------------------------------------
        If EventPriceID > 0 Then
            For Each cEventPriceCreditType As WelviNo.WC_EventPriceCreditType In _
                mobj_EventPriceCreditTypeManager.GetEventPriceCreditTypeListFromEventPriceID(EventPriceID)
                Dim EventPriceCreditTypeViewModel As New WC_EventPriceCECreditTypeViewModel
                EventPriceCreditTypeViewModel.EventPriceCreditType = cEventPriceCreditType
                mobj_EventPriceCreditTypeCollection.Add(EventPriceCreditTypeViewModel)
            Next
        End If

        ' Handlers are attached only after loading, so the initial Adds above do not mark records
        ' Added or set HasChanges.
        AddHandler mobj_EventPriceAffCodeCollection.CollectionChanged, AddressOf CollectionChanged_AffCodes
        AddHandler mobj_EventPriceCreditTypeCollection.CollectionChanged, AddressOf CollectionChanged_CreditTypes

        For Each cEventPriceAffCodeViewModel As WC_EventPriceAffCodeViewModel In mobj_EventPriceAffCodeCollection
            ' The cast reaches the PropertyChanged event declared on the common base class; after
            ' this, edits to any loaded record flow to PropertyValueChanged.
            AddHandler DirectCast(cEventPriceAffCodeViewModel.EventPriceAffCode, WelviNo.WC_DataStructureBase).PropertyChanged, AddressOf PropertyValueChanged
        Next

        For Each cEventPriceCreditTypeViewModel As WC_EventPriceCECreditTypeViewModel In mobj_EventPriceCreditTypeCollection
            AddHandler DirectCast(cEventPriceCreditTypeViewModel.EventPriceCreditType, WelviNo.WC_DataStructureBase).PropertyChanged, AddressOf PropertyValueChanged
        Next

        ' Assigning Source last creates the views over collections that are already fully loaded.
        mobj_EventPriceAffCodeCollectionViewSource.Source = mobj_EventPriceAffCodeCollection
        mobj_EventPriceCreditTypeCollectionViewSource.Source = mobj_EventPriceCreditTypeCollection


    End Sub
    ''' <summary>
    ''' Detaches the same handlers the constructor attached, walking the current collection
    ''' contents, so the collections and records no longer call back into this view model.
    ''' </summary>
    Protected Overrides Sub OnDispose()
        RemoveHandler mobj_EventPriceAffCodeCollection.CollectionChanged, AddressOf CollectionChanged_AffCodes
        RemoveHandler mobj_EventPriceCreditTypeCollection.CollectionChanged, AddressOf CollectionChanged_CreditTypes
        For Each cEventPriceAffCodeViewModel As WC_EventPriceAffCodeViewModel In mobj_EventPriceAffCodeCollection
            RemoveHandler DirectCast(cEventPriceAffCodeViewModel.EventPriceAffCode, WelviNo.WC_DataStructureBase).PropertyChanged, AddressOf PropertyValueChanged
        Next
        For Each cEventPriceCreditTypeViewModel As WC_EventPriceCECreditTypeViewModel In mobj_EventPriceCreditTypeCollection
            RemoveHandler DirectCast(cEventPriceCreditTypeViewModel.EventPriceCreditType, WelviNo.WC_DataStructureBase).PropertyChanged, AddressOf PropertyValueChanged
        Next

    End Sub
    ''' <summary>
    ''' Requires EventPrice to be set, since its ID is copied onto the new record. Adding to the
    ''' collection runs CollectionChanged_AffCodes, which stamps Added again, sets
    ''' EventPrice.HasRestrictions and raises HasChanges. MoveCurrentToLast then makes the new row
    ''' current in the bound view.
    ''' </summary>
    Public Sub NewAffiliationRestriction(ByVal AffCode As WelviNo.WC_Affiliation)
        Dim EventPriceAffCodeViewModel As New WC_EventPriceAffCodeViewModel
        Dim cEventPriceAffCode As New WelviNo.WC_EventPriceAffCode
        cEventPriceAffCode.EventPriceID = EventPrice.EventPriceID
        cEventPriceAffCode.AffCode = AffCode.AffCode
        cEventPriceAffCode.ObjectCollectionState = WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Added

        EventPriceAffCodeViewModel.EventPriceAffCode = cEventPriceAffCode
        mobj_EventPriceAffCodeCollection.Add(EventPriceAffCodeViewModel)
        EventPriceAffCodeCollectionView.MoveCurrentToLast()
    End Sub
    ''' <summary>
    ''' The manager delete runs first, with Nothing for its two trailing arguments. Removing the
    ''' wrapper afterwards raises a Remove notification, handled through e.OldItems, which stamps
    ''' the record Removed and sets HasChanges.
    ''' </summary>
    Public Sub RemoveEventPriceAffCode(ByVal AffCodeVM As WC_EventPriceAffCodeViewModel)
        mobj_EventPriceAffCodeManager.Delete(AffCodeVM.EventPriceAffCode, Nothing, Nothing)
        mobj_EventPriceAffCodeCollection.Remove(AffCodeVM)
    End Sub

    ''' <summary>
    ''' Builds a credit type record from the chosen type's name and ID plus the given amount, e.g.
    ''' 1.5 credits, and flags the event price as having CE credits. Requires EventPrice to be set.
    ''' The collection handler stamps Added and raises HasChanges.
    ''' </summary>
    Public Sub NewCreditType(ByVal CreditType As WelviNo.WC_CE_CreditType, ByVal Credits As Double)
        Dim EventPriceCreditTypeViewModel As New WC_EventPriceCECreditTypeViewModel
        Dim cEventPriceCreditType As New WelviNo.WC_EventPriceCreditType
        cEventPriceCreditType.EventPriceID = EventPrice.EventPriceID
        cEventPriceCreditType.CECreditType = CreditType.CECreditType
        cEventPriceCreditType.CECreditTypeID = CreditType.CECreditTypeID
        cEventPriceCreditType.Credits = Credits
        cEventPriceCreditType.ObjectCollectionState = WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Added

        EventPriceCreditTypeViewModel.EventPriceCreditType = cEventPriceCreditType
        mobj_EventPriceCreditTypeCollection.Add(EventPriceCreditTypeViewModel)
        EventPriceCreditTypeCollectionView.MoveCurrentToLast()
        EventPrice.HasCECredits = True
    End Sub
    ''' <summary>
    ''' Deletes through the manager, then removes the wrapper. When the last one goes, e.g. the
    ''' count drops from 1 to 0, HasCECredits is cleared, mirroring NewCreditType setting it.
    ''' </summary>
    Public Sub RemoveCreditType(ByVal CreditTypeVM As WC_EventPriceCECreditTypeViewModel)
        mobj_EventPriceCreditTypeManager.Delete(CreditTypeVM.EventPriceCreditType, Nothing, Nothing)
        mobj_EventPriceCreditTypeCollection.Remove(CreditTypeVM)
        If Me.mobj_EventPriceCreditTypeCollection.Count = 0 Then
            EventPrice.HasCECredits = False
        End If
    End Sub

    ''' <summary>
    ''' Called for edits on any record hooked in the constructor; it stamps the sender Modified
    ''' according to its concrete type.
    ''' </summary>
    Private Sub PropertyValueChanged(ByVal sender As Object, ByVal e As System.ComponentModel.PropertyChangedEventArgs)
        If TypeOf sender Is Welvino.WC_EventPriceAffCode Then
            DirectCast(sender, Welvino.WC_EventPriceAffCode).ObjectCollectionState = Welvino.WC_DataStructureBase.WC_ObjectCollectionState.Modified
        End If
        If TypeOf sender Is Welvino.WC_EventPriceCreditType Then
            DirectCast(sender, Welvino.WC_EventPriceCreditType).ObjectCollectionState = Welvino.WC_DataStructureBase.WC_ObjectCollectionState.Modified
        End If

        '
        ' the following is to ensure that the data entry form's close button functioning as "cancel" is disabled once a change has been made
        '
        If e.PropertyName.ToLower.Trim <> "objectisselected" Then
            ' Selection toggles are excluded. The name is lowercased and trimmed, so
            ' "ObjectIsSelected " matches and leaves HasChanges untouched, while any other
            ' property name sets it.
            HasChanges = True
        End If

    End Sub

    ''' <summary>
    ''' For an Add, e.NewItems holds the added wrappers and the first branch runs. For a Remove,
    ''' e.NewItems is Nothing and e.OldItems holds the removed wrappers, so the ElseIf branch
    ''' handles them. Other actions, such as Replace or Reset, match no case and change nothing.
    ''' </summary>
    Private Sub CollectionChanged_AffCodes(ByVal Sender As Object, ByVal e As System.Collections.Specialized.NotifyCollectionChangedEventArgs)
        If e.NewItems IsNot Nothing Then
            For Each EventPriceAffCodeViewModel As WC_EventPriceAffCodeViewModel In e.NewItems
                Select Case e.Action
                    Case System.Collections.Specialized.NotifyCollectionChangedAction.Add
                        EventPriceAffCodeViewModel.EventPriceAffCode.ObjectCollectionState = Welvino.WC_DataStructureBase.WC_ObjectCollectionState.Added
                        ' Only the Add path touches HasRestrictions; removing the last restriction
                        ' leaves the flag as it was.
                        EventPrice.HasRestrictions = True
                        ' the following is to ensure that the data entry form's close button functioning as "cancel" is disabled once a change has been made
                        HasChanges = True

                    Case System.Collections.Specialized.NotifyCollectionChangedAction.Remove
                        EventPriceAffCodeViewModel.EventPriceAffCode.ObjectCollectionState = Welvino.WC_DataStructureBase.WC_ObjectCollectionState.Removed
                        ' the following is to ensure that the data entry form's close button functioning as "cancel" is disabled once a change has been made
                        HasChanges = True
                End Select

            Next
        ElseIf e.OldItems IsNot Nothing Then
            ' Reached on removal, where each removed wrapper's record is stamped Removed and
            ' HasChanges is raised.
            For Each EventPriceAffCodeViewModel As WC_EventPriceAffCodeViewModel In e.OldItems

                Select Case e.Action
                    Case System.Collections.Specialized.NotifyCollectionChangedAction.Add
                        EventPriceAffCodeViewModel.EventPriceAffCode.ObjectCollectionState = Welvino.WC_DataStructureBase.WC_ObjectCollectionState.Added
                        ' the following is to ensure that the data entry form's close button functioning as "cancel" is disabled once a change has been made
                        HasChanges = True

                    Case System.Collections.Specialized.NotifyCollectionChangedAction.Remove
                        EventPriceAffCodeViewModel.EventPriceAffCode.ObjectCollectionState = Welvino.WC_DataStructureBase.WC_ObjectCollectionState.Removed
                        ' the following is to ensure that the data entry form's close button functioning as "cancel" is disabled once a change has been made
                        HasChanges = True
                End Select
            Next
        End If
    End Sub

    ''' <summary>
    ''' Follows the same dispatch as CollectionChanged_AffCodes: Add arrives through e.NewItems and
    ''' Remove through e.OldItems, and each stamps the record and raises HasChanges. Unlike the
    ''' affiliation handler, it leaves the EventPrice flag to NewCreditType and RemoveCreditType.
    ''' </summary>
    Private Sub CollectionChanged_CreditTypes(ByVal Sender As Object, ByVal e As System.Collections.Specialized.NotifyCollectionChangedEventArgs)
        If e.NewItems IsNot Nothing Then
            For Each EventPriceCreditTypeViewModel As WC_EventPriceCECreditTypeViewModel In e.NewItems
                Select Case e.Action
                    Case System.Collections.Specialized.NotifyCollectionChangedAction.Add
                        EventPriceCreditTypeViewModel.EventPriceCreditType.ObjectCollectionState = Welvino.WC_DataStructureBase.WC_ObjectCollectionState.Added
                        ' the following is to ensure that the data entry form's close button functioning as "cancel" is disabled once a change has been made
                        HasChanges = True

                    Case System.Collections.Specialized.NotifyCollectionChangedAction.Remove
                        EventPriceCreditTypeViewModel.EventPriceCreditType.ObjectCollectionState = Welvino.WC_DataStructureBase.WC_ObjectCollectionState.Removed
                        ' the following is to ensure that the data entry form's close button functioning as "cancel" is disabled once a change has been made
                        HasChanges = True
                End Select
            Next
        ElseIf e.OldItems IsNot Nothing Then
            For Each EventPriceCreditTypeViewModel As WC_EventPriceCECreditTypeViewModel In e.OldItems

                Select Case e.Action
                    Case System.Collections.Specialized.NotifyCollectionChangedAction.Add
                        EventPriceCreditTypeViewModel.EventPriceCreditType.ObjectCollectionState = Welvino.WC_DataStructureBase.WC_ObjectCollectionState.Added
                        ' the following is to ensure that the data entry form's close button functioning as "cancel" is disabled once a change has been made
                        HasChanges = True

                    Case System.Collections.Specialized.NotifyCollectionChangedAction.Remove
                        EventPriceCreditTypeViewModel.EventPriceCreditType.ObjectCollectionState = Welvino.WC_DataStructureBase.WC_ObjectCollectionState.Removed
                        ' the following is to ensure that the data entry form's close button functioning as "cancel" is disabled once a change has been made
                        HasChanges = True
                End Select
            Next
        End If
    End Sub
End Class
