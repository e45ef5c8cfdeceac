Imports System.Collections.ObjectModel
Imports System.Collections.Specialized
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.Windows.Data
Imports BelreNo
Imports WelviNo


Partial Public Class WC_EventPricesViewModel
Inherits WC_ViewModelBase

    Private mobj_EventPriceCollection As New ObservableCollection(Of WC_EventPriceViewModel) 'Holds the data505
    'We need seperate collection objects to bind the data to the various controls because
    'multiple controls will be bound to differnet collections of the same data.
    'to have them all use the same collection object, use a view 
    Private mobj_RevenueItemCollection As ObservableCollection(Of WC_RevenueItem) 'Holds the data 
    Private mobj_AffCodeCollection As ObservableCollection(Of WC_Affiliation) 'Holds the data 
    Private mobj_CECreditTypeCollection As ObservableCollection(Of WC_CE_CreditType) 'Holds the data 
    Private mobj_AttachSurveyToCollection As ObservableCollection(Of WC_NameValue) 'Holds the data 
    Private mobj_SurveyCollection As New ObservableCollection(Of WC_Survey) 'Holds the data 

    ''' <summary>
    ''' Each list has its own CollectionViewSource, so controls bound to different lists keep
    ''' separate current items.
    ''' </summary>
    Private mobj_EventPriceCollectionViewSource As New CollectionViewSource
    Private mobj_RevenueItemCollectionViewSource As New CollectionViewSource
    Private mobj_AffiliationCollectionViewSource As New CollectionViewSource
    Private mobj_CECreditTypeCollectionViewSource As New CollectionViewSource
    Private mobj_AttachSurveyToCollectionViewSource As New CollectionViewSource
    Private mobj_SurveyCollectionViewSource As New CollectionViewSource

    Private mobj_EventPriceManager As New WC_EventPriceManager
    Private mobj_RevenueItemManager As New WC_RevenueItemManager
    Private mobj_AffiliationManager As New WC_AffiliationManager
    Private mobj_CECreditTypeManager As New WC_CE_CreditTypeManager
    Private mobj_EventPriceAffCodeManager As New WC_EventPriceAffCodeManager
    Private mobj_EventPriceCreditTypeManager As New WC_EventPriceCreditTypeManager
    Private mobj_SurveyManager As New WC_SurveyManager


    Private mint_EventID As Integer


    Public Property EventID As Integer
        Get
            Return mint_EventID
        End Get
        Set(value As Integer)
            mint_EventID = value
            OnPropertyChanged("EventID")
        End Set
    End Property

    Private mstr_EventName As String = ""
    Public Property EventName As String
        Get
            Return mstr_EventName
        End Get
        Set(value As String)
            mstr_EventName = value
            OnPropertyChanged("EventName")
        End Set
    End Property

    Private mdte_EventDate As Date = Date.Today
    Public Property EventDate As Date
        Get
            Return mdte_EventDate
        End Get
        Set(value As Date)
            mdte_EventDate = value
            OnPropertyChanged("EventDate")
        End Set
    End Property


    Private mbol_HasChanges As Boolean = False
    Public Property HasChanges As Boolean
        Get
            Return mbol_HasChanges
        End Get
        Set(value As Boolean)
            mbol_HasChanges = value
            OnPropertyChanged("HasChanges")
        End Set
    End Property

    Public ReadOnly Property EventPriceCollectionView As CollectionView
        Get
            Return mobj_EventPriceCollectionViewSource.View
        End Get
    End Property
    Public ReadOnly Property RevenueItemCollectionView As CollectionView
        Get
            Return mobj_RevenueItemCollectionViewSource.View
        End Get
    End Property

    Public ReadOnly Property AffiliationCollectionView As CollectionView
        Get
            Return mobj_AffiliationCollectionViewSource.View
        End Get
    End Property

    Public ReadOnly Property CECreditTypeCollectionView As CollectionView
        Get
            Return mobj_CECreditTypeCollectionViewSource.View
        End Get
    End Property

    Public ReadOnly Property AttachSurveyToCollectionView As CollectionView
        Get
            Return mobj_AttachSurveyToCollectionViewSource.View
        End Get
    End Property

    Public ReadOnly Property SurveyCollectionView As CollectionView
        Get
            Return mobj_SurveyCollectionViewSource.View
        End Get
    End Property

    Public ReadOnly Property SaveCommand As WC_RelayCommand
        Get
            If mobj_SaveCommand Is Nothing Then
                ' The command is created on first use and then reused. CanSave always returns
                ' True, so the Save button is never disabled by this view model.
                mobj_SaveCommand = New WC_RelayCommand(Sub() SaveCommandMethod(), Function(param) CanSave())
            End If
            Return mobj_SaveCommand
        End Get
    End Property

    Public ReadOnly Property NewCommand As WC_RelayCommand
        Get
            If mobj_NewCommand Is Nothing Then
                mobj_NewCommand = New WC_RelayCommand(Sub() NewCommandMethod(), Function(param) CanNew())
            End If
            Return mobj_NewCommand
        End Get
    End Property

    Public ReadOnly Property DeleteCommand As WC_RelayCommand
        Get
            If mobj_DeleteCommand Is Nothing Then
                ' The delete command passes its parameter on to DeleteCommandMethod, which needs
                ' it to be a List(Of WC_EventPriceViewModel).
                mobj_DeleteCommand = New WC_RelayCommand(Sub(a) DeleteCommandMethod(a), Function(param) CanDelete())
            End If
            Return mobj_DeleteCommand
        End Get
    End Property


    Private Function GetEventPriceCollectionFromEventIDs(ByVal EventIDs As List(Of Integer))
        Return mobj_EventPriceManager.GetEventPriceListFromEventIDs(EventIDs)
    End Function

    Private Function GetEventPriceCollectionFromEventPriceIDs(ByVal EventPriceIDs As List(Of Integer))
        Return mobj_EventPriceManager.GetEventPriceList(EventPriceIDs)
    End Function

    Public Sub New(ByVal EventID As Integer)
        'FYI the base Sub New is called automatically and is the first line in the sub by defalt)
        'So any "initialization" stuff for this class goes AFTER the first line in this "New" sub

        Dim objEventAsEvents As WC_Event = New WC_EventManager().GetEvent(EventID) ' must get the enent object before we bind to it.
        Me.EventID = EventID
        Me.EventName = objEventAsEvents.EventName
        Me.EventDate = objEventAsEvents.EventDate

        ' These flags must be set before the price list is fetched below, because the check on
        ' CECreditTypes.Count relies on the credit types being mapped into each price.
        mobj_EventPriceManager.IncludeEventPriceAffCodeRestrictionsInDataMapping = True
        mobj_EventPriceManager.IncludeEventPriceCECreditTypesInDataMapping = True

        mobj_RevenueItemCollection = New ObservableCollection(Of WC_RevenueItem)(mobj_RevenueItemManager.GetActiveRevenueItems(True))
        mobj_AffCodeCollection = New ObservableCollection(Of WC_Affiliation)(mobj_AffiliationManager.GetAllAffiliations(True))
        mobj_CECreditTypeCollection = New ObservableCollection(Of WC_CE_CreditType)(mobj_CECreditTypeManager.GetCE_CreditTypeList)
        mobj_AttachSurveyToCollection = New ObservableCollection(Of WC_NameValue)(mobj_EventPriceManager.GetAttachSurveyToOptions)
        mobj_SurveyCollection = New ObservableCollection(Of WC_Survey)(mobj_SurveyManager.GetActiveSurveyList(True))


        ' Loaded rows go in before the CollectionChanged handler is attached below, so loading
        ' neither marks them Added nor sets HasChanges.
        For Each objEventPrice As WC_EventPrice In mobj_EventPriceManager.GetEventPriceListFromEventID(EventID)
            Dim objEventPriceVM As New WC_EventPriceViewModel(objEventPrice.EventPriceID)
            objEventPriceVM.EventPrice = objEventPrice
            ' HasCECredits is only ever raised here, never cleared, so a price with no credit
            ' types keeps whatever value it was loaded with.
            If objEventPriceVM.EventPrice.CECreditTypes.Count > 0 Then
                objEventPriceVM.EventPrice.HasCECredits = True
            End If
            mobj_EventPriceCollection.Add(objEventPriceVM)
        Next

        'in order to set the binding on a collection update, we need to handle the collection chanaged event
        AddHandler mobj_EventPriceCollection.CollectionChanged, AddressOf CollectionChanged

        'in order to handle the change of any peroperty in the collection, loop through the collection,
        'and assign the property change handler routine to the colleciton item's property changed event.
        Dim objViewModel As WC_EventPriceViewModel
        For Each objViewModel In mobj_EventPriceCollection
            ' Both the data object and its view model feed the same handler; PropertyValueChanged
            ' tells them apart by the sender's type.
            AddHandler CType(objViewModel.EventPrice, WC_DataStructureBase).PropertyChanged, AddressOf PropertyValueChanged
            AddHandler DirectCast(objViewModel, WC_EventPriceViewModel).PropertyChanged, AddressOf PropertyValueChanged
        Next


        mobj_EventPriceCollectionViewSource.Source = mobj_EventPriceCollection
        mobj_AffiliationCollectionViewSource.Source = mobj_AffCodeCollection
        mobj_RevenueItemCollectionViewSource.Source = mobj_RevenueItemCollection
        mobj_CECreditTypeCollectionViewSource.Source = mobj_CECreditTypeCollection
        mobj_AttachSurveyToCollectionViewSource.Source = mobj_AttachSurveyToCollection
        mobj_SurveyCollectionViewSource.Source = mobj_SurveyCollection


        ' Each view gets a current item only when its list has rows, so an empty list leaves
        ' CurrentItem as Nothing.
        If mobj_EventPriceCollection.Count > 0 Then EventPriceCollectionView.MoveCurrentToFirst()
        If mobj_AffCodeCollection.Count > 0 Then AffiliationCollectionView.MoveCurrentToFirst()
        If mobj_RevenueItemCollection.Count > 0 Then RevenueItemCollectionView.MoveCurrentToFirst()
        If mobj_CECreditTypeCollection.Count > 0 Then CECreditTypeCollectionView.MoveCurrentToFirst()
        If mobj_AttachSurveyToCollection.Count > 0 Then AttachSurveyToCollectionView.MoveCurrentToFirst()
        If mobj_SurveyCollection.Count > 0 Then SurveyCollectionView.MoveCurrentToFirst()


    End Sub

    Protected Overrides Sub OnDispose()
        Dim objEventPriceViewModel As WC_EventPriceViewModel
        ' Handlers are removed only from the rows still in the list when disposing; rows deleted
        ' earlier are not visited here.
        For Each objEventPriceViewModel In mobj_EventPriceCollection
            RemoveHandler CType(objEventPriceViewModel.EventPrice, WC_DataStructureBase).PropertyChanged, AddressOf PropertyValueChanged
            RemoveHandler objEventPriceViewModel.PropertyChanged, AddressOf PropertyValueChanged
        Next
        RemoveHandler mobj_EventPriceCollection.CollectionChanged, AddressOf CollectionChanged
        mobj_EventPriceManager = Nothing
        mobj_RevenueItemCollection = Nothing
        mobj_AffCodeCollection = Nothing
        mobj_CECreditTypeCollection = Nothing
        mobj_EventPriceAffCodeManager = Nothing
        mobj_EventPriceCreditTypeManager = Nothing
        mobj_SurveyManager = Nothing
    End Sub

    Public Sub SaveCommandMethod()
        'Loops through the list, and saves any  objects taht chaven been updated or are New
        Dim objEventPriceList As New List(Of WC_EventPrice)
        Dim objEventPriceViewModel As WC_EventPriceViewModel
        For Each objEventPriceViewModel In mobj_EventPriceCollection
            objEventPriceList.Add(objEventPriceViewModel.EventPrice)
            ' An empty child list causes no Save call at all for that price.
            If objEventPriceViewModel.EventPriceAffCodeCollectionView.Count > 0 Then

                Dim objList As New List(Of WC_EventPriceAffCode)
                For Each objEventPriceAffCodeViewModel As WC_EventPriceAffCodeViewModel In objEventPriceViewModel.EventPriceAffCodeCollectionView
                    ' Each child takes the parent's EventPriceID as it stands at this moment; the
                    ' parent list itself is saved only after this loop, at the end.
                    objEventPriceAffCodeViewModel.EventPriceAffCode.EventPriceID = objEventPriceViewModel.EventPrice.EventPriceID
                    objList.Add(objEventPriceAffCodeViewModel.EventPriceAffCode)
                Next
                mobj_EventPriceAffCodeManager.Save(objList)
            End If
            If objEventPriceViewModel.EventPriceCreditTypeCollectionView.Count > 0 Then
                Dim objList As New List(Of WC_EventPriceCreditType)
                For Each objEventPriceCreditTypeViewModel As WC_EventPriceCECreditTypeViewModel In objEventPriceViewModel.EventPriceCreditTypeCollectionView
                    objEventPriceCreditTypeViewModel.EventPriceCreditType.EventPriceID = objEventPriceViewModel.EventPrice.EventPriceID
                    objList.Add(objEventPriceCreditTypeViewModel.EventPriceCreditType)
                Next
                mobj_EventPriceCreditTypeManager.Save(objList)
            End If
        Next
        ' All prices go in one Save call, with each object's ObjectCollectionState telling the
        ' manager what to do with it.
        mobj_EventPriceManager.Save(objEventPriceList)
        ' The flag is cleared only after every Save call has returned, so if one throws,
        ' HasChanges stays True.
        HasChanges = False
    End Sub

    Private Function CanSave() As Boolean
        Return True
    End Function

    Public Sub NewCommandMethod()
        'Create a New object
        Dim objNewItem As WC_EventPriceViewModel = New WC_EventPriceViewModel(0)

        objNewItem.EventPrice = New WC_EventPrice()

        ' This needs a current revenue item. If the revenue list is empty, CurrentItem is Nothing
        ' and reading ItemNum throws before the row is created.
        Dim intItemNum As Integer = CType(RevenueItemCollectionView.CurrentItem, WC_RevenueItem).ItemNum

        'initialize it
        objNewItem.EventPrice.EventID = EventID
        objNewItem.EventPrice.EventName = BelreNo.WC_EventManager.GetEventName(EventID)

        objNewItem.EventPrice.InvoiceDateDue = Date.Today
        objNewItem.EventPrice.AttendeesForItem = 1
        objNewItem.EventPrice.IsPublic = True
        ' The start date is the event date read in the constructor, not a fresh read from the
        ' database.
        objNewItem.EventPrice.EventStartDate = EventDate
        objNewItem.EventPrice.ItemNum = intItemNum

        'add it to the collection
        mobj_EventPriceCollection.Add(objNewItem)
        'Now move the view pointer to the New item (Always add selected rows to the bottom
        EventPriceCollectionView.MoveCurrentToLast()
    End Sub

    Private Function CanNew() As Boolean
        Return True
    End Function

    Public Sub DeleteCommandMethod(ByVal objList As List(Of WC_EventPriceViewModel))
        For Each Obj As WC_EventPriceViewModel In objList
            'Delete it from the DB (only if the record is a saved record though. If it is one taht was newly added but nto saved
            'we JUST remove it from the list, there's no need to call the deelte in the DB because
            'there is no record in the DB TO delete)
            If Obj.EventPrice.EventPriceID > 0 Then
                ' Deleting here happens at once and does not wait for Save, so it also takes
                ' effect when the user never saves.
                mobj_EventPriceManager.Delete(Obj.EventPrice, Nothing, Nothing) 'This deletes the object and  all childen set in the datamapping
            End If
            'Remove it from the collection
            mobj_EventPriceCollection.Remove(Obj)
        Next
        'Let the UI know to redraw the list
        OnPropertyChanged("EventPriceCollectionView")
    End Sub

    Private Function CanDelete() As Boolean
        Return True
    End Function

    Private Sub PropertyValueChanged(ByVal sender As Object, ByVal e As System.ComponentModel.PropertyChangedEventArgs)
        'When any property value in the collcetion of WC_EventPrice objects changes, this MIGHT get called
        'This viewmodel should know a change has happened (and it should set the HasChanges property to True)
        ' However. do NOT do this for the property objectIsSelected changing, because that is part of the UISTate of 
        'the application and doesn't affect the data, so it shouldn't set the HasChanges flag (which is an
        'indicator of the need to save changes IN the data)
        If TypeOf sender Is WC_EventPrice Then CType(CType(sender, WC_EventPrice), WC_DataStructureBase).ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Modified
        If TypeOf sender Is WC_EventPrice Then
            ' The screen is dirtied only when the data object confirms that the named property
            ' really differs.
            If CType(CType(sender, WC_EventPrice), WC_DataStructureBase).ObjectPropertyHasChanges(e.PropertyName) Then
                ' The property name is compared lowercased and trimmed, so "ObjectIsSelected" in
                ' any casing is ignored; a Nothing PropertyName would throw on ToLower.
                If e.PropertyName.ToLower.Trim <> "objectisselected" Then
                    HasChanges = True
                End If
            End If
        Else
            ' Here the sender is the row view model, so any of its properties except
            ' ObjectIsSelected counts as a data change.
            If e.PropertyName.ToLower.Trim <> "objectisselected" Then
                HasChanges = True
            End If
        End If


    End Sub

    Private Sub CollectionChanged(ByVal Sender As Object, ByVal e As System.Collections.Specialized.NotifyCollectionChangedEventArgs)
        'An item was added or removed from the collection.
        If e.NewItems IsNot Nothing Then
            For Each objNewItem As WC_EventPriceViewModel In e.NewItems
                Select Case e.Action
                    Case NotifyCollectionChangedAction.Add
                        ' A row added after construction is flagged Added so the manager's Save
                        ' treats it as an insert.
                        objNewItem.EventPrice.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added
                        HasChanges = True
                    Case NotifyCollectionChangedAction.Remove
                        objNewItem.EventPrice.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Removed
                        HasChanges = True
                End Select
            Next
        End If
    End Sub


End Class
