' Backs an editing screen for event prices: a list of price rows plus lookup lists (revenue items,
' affiliations, CE credit types, survey attach options, surveys), each exposed to binding through
' its own CollectionViewSource. The constructor loads the lookups from their managers, wires every
' source and selects the first item of each non-empty list. The New and Delete commands add or
' remove price rows. The collection and item change handlers then stamp each row's collection
' state and raise the shared HasChanges flag, which Save clears. OnDispose detaches those
' handlers.
Imports System.Windows.Data
Imports WelviNo
Imports BelreNo
Imports TelviTo

Partial Public Class WC_EventPriceNewViewModel
	Inherits WC_ViewModelBase

#Region "Private Members"
	''' <summary>
	''' Price rows edited on screen; starts empty and is the only collection whose changes are
	''' tracked by the handlers below.
	''' </summary>
	Private mobj_EventPriceCollection As ObjectModel.ObservableCollection(Of WC_EventPrice) = New ObjectModel.ObservableCollection(Of WC_EventPrice)
	Private mobj_RevenueItemCollection As ObjectModel.ObservableCollection(Of WC_RevenueItem)
	Private mobj_AffCodeCollection As ObjectModel.ObservableCollection(Of WC_Affiliation)
	Private mobj_CECreditTypeCollection As ObjectModel.ObservableCollection(Of WC_CE_CreditType)
	Private mobj_AttachSurveyToCollection As ObjectModel.ObservableCollection(Of WC_NameValue)
	Private mobj_SurveyCollection As ObjectModel.ObservableCollection(Of WC_Survey) = New ObjectModel.ObservableCollection(Of WC_Survey)
       ''' <summary>
       ''' Row view models for affiliation codes and credit types; they start empty and are exposed
       ''' only through their own views.
       ''' </summary>
       Private mobj_EventPriceAffCodeCollection As ObjectModel.ObservableCollection(Of WC_EventPriceAffCodeViewModel) = New ObjectModel.ObservableCollection(Of WC_EventPriceAffCodeViewModel)
       Private mobj_EventPriceCreditTypeCollection As ObjectModel.ObservableCollection(Of WC_EventPriceCECreditTypeViewModel) = New ObjectModel.ObservableCollection(Of WC_EventPriceCECreditTypeViewModel)
       Private mobj_EventPriceCollectionViewSource As CollectionViewSource = New CollectionViewSource()
	Private mobj_RevenueItemCollectionViewSource As CollectionViewSource = New CollectionViewSource()
	Private mobj_AffiliationCollectionViewSource As CollectionViewSource = New CollectionViewSource()
	Private mobj_CECreditTypeCollectionViewSource As CollectionViewSource = New CollectionViewSource()
	Private mobj_AttachSurveyToCollectionViewSource As CollectionViewSource = New CollectionViewSource()
	Private mobj_SurveyCollectionViewSource As CollectionViewSource = New CollectionViewSource()
	Private mobj_EventPriceAffCodeCollectionViewSource As CollectionViewSource = New CollectionViewSource()
	Private mobj_EventPriceCreditTypeCollectionViewSource As CollectionViewSource = New CollectionViewSource()
       ''' <summary>
       ''' Single price bound through EventPrice; it is separate from the current item of the price
       ''' view.
       ''' </summary>
       Private mobj_EventPrice As WC_EventPrice = New WC_EventPrice()
       Private mobj_EventPriceManager As WC_EventPriceManager = New WC_EventPriceManager()
       Private mobj_RevenueItemManager As WC_RevenueItemManager = New WC_RevenueItemManager()
       Private mobj_AffiliationManager As WC_AffiliationManager = New WC_AffiliationManager()
       Private mobj_CECreditTypeManager As WC_CE_CreditTypeManager = New WC_CE_CreditTypeManager()
       Private mobj_EventPriceAffCodeManager As WC_EventPriceAffCodeManager = New WC_EventPriceAffCodeManager()
       Private mobj_EventPriceCreditTypeManager As WC_EventPriceCreditTypeManager = New WC_EventPriceCreditTypeManager()
       Private mobj_SurveyManager As WC_SurveyManager = New WC_SurveyManager()

       ''' <summary>
       ''' Dirty flag raised by the change handlers and cleared by SaveCommandMethod.
       ''' </summary>
       Private mbol_HasChanges As Boolean = False
	Private mstr_KBURL As String = ""
	Private mstr_InfoText As String = ""
#End Region

#Region "public members"
	Public ReadOnly Property EventPriceCollectionView() As CollectionView
		Get
			' View stays Nothing until the constructor assigns Source; over an
			' ObservableCollection it is a ListCollectionView, which derives from CollectionView,
			' so the cast succeeds.
			Return CType(mobj_EventPriceCollectionViewSource.View, CollectionView)
		End Get
	End Property

	Public ReadOnly Property RevenueItemCollectionView() As CollectionView
		Get
			Return CType(mobj_RevenueItemCollectionViewSource.View, CollectionView)
		End Get
	End Property

	Public ReadOnly Property AffiliationCollectionView() As CollectionView
		Get
			Return CType(mobj_AffiliationCollectionViewSource.View, CollectionView)
		End Get
	End Property

	Public ReadOnly Property CECreditTypeCollectionView() As CollectionView
		Get
			Return CType(mobj_CECreditTypeCollectionViewSource.View, CollectionView)
		End Get
	End Property

	Public ReadOnly Property AttachSurveyToCollectionView() As CollectionView
		Get
			Return CType(mobj_AttachSurveyToCollectionViewSource.View, CollectionView)
		End Get
	End Property

	Public ReadOnly Property SurveyCollectionView() As CollectionView
		Get
			Return CType(mobj_SurveyCollectionViewSource.View, CollectionView)
		End Get
	End Property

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

	Public ReadOnly Property SaveCommand() As WC_RelayCommand
		Get
			' Created on first read and cached, so every binding shares one command instance.
			If (mobj_SaveCommand Is Nothing) Then
				mobj_SaveCommand = New WC_RelayCommand(Sub(param) SaveCommandMethod(), Function(param) CanSave())
			End If
			Return mobj_SaveCommand
		End Get
	End Property

	Public ReadOnly Property NewCommand() As WC_RelayCommand
		Get
			If (mobj_NewCommand Is Nothing) Then
				mobj_NewCommand = New WC_RelayCommand(Sub(param) NewCommandMethod(), Function(param) CanNew())
			End If
			Return mobj_NewCommand
		End Get
	End Property

	Public ReadOnly Property DeleteCommand() As WC_RelayCommand
		Get
			If (mobj_DeleteCommand Is Nothing) Then
                   ' Unlike Save and New, this passes the binding's command parameter on to
                   ' DeleteCommandMethod.
                   mobj_DeleteCommand = New WC_RelayCommand(Sub(param) DeleteCommandMethod(param), Function(param) CanDelete())
               End If
			Return mobj_DeleteCommand
		End Get
	End Property

	Public Property HasChanges() As Boolean
		Get
			Return mbol_HasChanges
		End Get

		Set(ByVal Value As Boolean)
			' Notification is raised on every assignment, even when the value does not change.
			mbol_HasChanges = Value
			OnPropertyChanged("HasChanges")
		End Set
	End Property

	Public Property KBURL() As String
		Get
			Return mstr_KBURL
		End Get

		Set(ByVal Value As String)
			mstr_KBURL = Value
			OnPropertyChanged("KBURL")
		End Set
	End Property

	Public Property InfoText() As String
		Get
			Return mstr_InfoText
		End Get

		Set(ByVal Value As String)
			mstr_InfoText = Value
			OnPropertyChanged("InfoText")
		End Set
	End Property

	Public Property EventPrice() As WC_EventPrice
		Get
			Return mobj_EventPrice
		End Get

		Set(ByVal Value As WC_EventPrice)
			mobj_EventPrice = Value
			OnPropertyChanged("EventPrice")
		End Set
	End Property
#End Region

#Region "Constructor & Dispose"
       Sub New(Optional ByVal EventPriceID As Integer = 0)
           ' Each lookup is copied from the manager's result into a new ObservableCollection, so
           ' later edits to these lists do not touch the manager's list.
           mobj_RevenueItemCollection = New ObjectModel.ObservableCollection(Of WC_RevenueItem)(mobj_RevenueItemManager.GetActiveRevenueItems(True))
           mobj_AffCodeCollection = New ObjectModel.ObservableCollection(Of WC_Affiliation)(mobj_AffiliationManager.GetAllAffiliations(True))
           mobj_CECreditTypeCollection = New ObjectModel.ObservableCollection(Of WC_CE_CreditType)(mobj_CECreditTypeManager.GetCE_CreditTypeList())
           mobj_AttachSurveyToCollection = New ObjectModel.ObservableCollection(Of WC_NameValue)(mobj_EventPriceManager.GetAttachSurveyToOptions())
           mobj_SurveyCollection = New ObjectModel.ObservableCollection(Of WC_Survey)(mobj_SurveyManager.GetActiveSurveyList(True))

           ' The collection is hooked before any row is added, so rows appended later by
           ' NewCommandMethod are stamped Added. At this point the collection is freshly created,
           ' so the loop below finds no items.
           AddHandler mobj_EventPriceCollection.CollectionChanged, AddressOf CollectionChanged
           For Each lObj_EventPrice In mobj_EventPriceCollection
               AddHandler lObj_EventPrice.PropertyChanged, AddressOf PropertyValueChanged
           Next

           ' Sources must be assigned before any *CollectionView getter is used, because each View
           ' is Nothing until then.
           mobj_EventPriceCollectionViewSource.Source = mobj_EventPriceCollection
           mobj_AffiliationCollectionViewSource.Source = mobj_AffCodeCollection
           mobj_RevenueItemCollectionViewSource.Source = mobj_RevenueItemCollection
           mobj_CECreditTypeCollectionViewSource.Source = mobj_CECreditTypeCollection
           mobj_AttachSurveyToCollectionViewSource.Source = mobj_AttachSurveyToCollection
           mobj_SurveyCollectionViewSource.Source = mobj_SurveyCollection
           mobj_EventPriceAffCodeCollectionViewSource.Source = mobj_EventPriceAffCodeCollection
           mobj_EventPriceCreditTypeCollectionViewSource.Source = mobj_EventPriceCreditTypeCollection

           ' The guard skips positioning on an empty list, leaving its current item Nothing.
           If mobj_EventPriceCollection.Count > 0 Then EventPriceCollectionView.MoveCurrentToFirst()
           If mobj_AffCodeCollection.Count > 0 Then AffiliationCollectionView.MoveCurrentToFirst()
           If mobj_RevenueItemCollection.Count > 0 Then RevenueItemCollectionView.MoveCurrentToFirst()
           If mobj_CECreditTypeCollection.Count > 0 Then CECreditTypeCollectionView.MoveCurrentToFirst()
           If mobj_AttachSurveyToCollection.Count > 0 Then AttachSurveyToCollectionView.MoveCurrentToFirst()
           If mobj_SurveyCollection.Count > 0 Then SurveyCollectionView.MoveCurrentToFirst()

       End Sub

	Protected Overrides Sub OnDispose()
           ' Handlers are detached before references are dropped, so the collection and its rows
           ' stop holding delegates to this view model.
           For Each lObj_EventPrice In mobj_EventPriceCollection
               RemoveHandler lObj_EventPrice.PropertyChanged, AddressOf PropertyValueChanged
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
#End Region

#Region "Command Supports"
       Public Sub SaveCommandMethod()
           ' Clearing the flag is the whole effect here; anything bound to HasChanges hears it
           ' through the setter's notification.
           HasChanges = False
       End Sub

       Public Function CanSave() As Boolean
           Return True
       End Function

       Public Sub NewCommandMethod()
           Dim lObj_NewEventPrice As New WC_EventPrice()

           ' Add raises CollectionChanged, which marks the row Added and sets HasChanges before
           ' the view moves. MoveCurrentToLast then selects the new row because it was appended
           ' and no sort is applied here.
           mobj_EventPriceCollection.Add(lObj_NewEventPrice)
           EventPriceCollectionView.MoveCurrentToLast()

       End Sub

       Public Function CanNew() As Boolean
           Return True
       End Function

       Public Sub DeleteCommandMethod()
           ' Nothing happens when the view has no current row.
           If EventPriceCollectionView.CurrentItem IsNot Nothing Then
               Dim lObj_ContactTypeFee As WC_EventPrice = EventPriceCollectionView.CurrentItem

               ' The store delete runs before the collection removal, so if Delete throws, the row
               ' stays in the list. The removal then raises CollectionChanged with Remove, marking
               ' the row Removed.
               mobj_EventPriceManager.Delete(lObj_ContactTypeFee, Nothing, Nothing)
               mobj_EventPriceCollection.Remove(lObj_ContactTypeFee)
           End If
       End Sub

       Public Sub DeleteCommandMethod(ByVal objList As List(Of WC_EventPrice))
           ' Each listed row is deleted from the store and then removed. A row not in the
           ' collection makes Remove return False with no event, and an empty list does nothing.
           For Each lObj_EventPrice In objList
               mobj_EventPriceManager.Delete(lObj_EventPrice, Nothing, Nothing)
               mobj_EventPriceCollection.Remove(lObj_EventPrice)
           Next
       End Sub


       Public Function CanDelete() As Boolean
           Return True
       End Function
#End Region

#Region "Private Method"
       Private Sub PropertyValueChanged(sender As Object, e As System.ComponentModel.PropertyChangedEventArgs)
           ' The row is marked Modified for any property change, including a change of its
           ' selection state.
           CType(sender, WC_EventPrice).ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Modified
           ' The match ignores case and surrounding spaces. For example, "ObjectIsSelected"
           ' becomes "objectisselected" and matches, so ticking a row's selection marks it
           ' Modified but leaves HasChanges as it was.
           If e.PropertyName.ToLower().Trim() = "objectisselected" Then
               'do not flag changes when the objectisselected change
           Else
               HasChanges = True

           End If
       End Sub
       Private Sub CollectionChanged(ByVal Sender As Object, ByVal e As Specialized.NotifyCollectionChangedEventArgs)
           ' An Add supplies NewItems and a Remove supplies OldItems, so additions go through this
           ' branch and removals through the ElseIf. When both are present (Replace or Move), only
           ' this loop runs, and its action matches neither case, so nothing changes. A Reset
           ' supplies neither list and is ignored.
           If e.NewItems IsNot Nothing Then
               For Each lObj_EventPrice As WC_EventPrice In e.NewItems
                   Select Case e.Action
                       Case Specialized.NotifyCollectionChangedAction.Add
                           lObj_EventPrice.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added
                           HasChanges = True

                       Case Specialized.NotifyCollectionChangedAction.Remove
                           lObj_EventPrice.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Removed
                           HasChanges = True

                   End Select
               Next

           ElseIf e.OldItems IsNot Nothing Then
               For Each lObj_EventPrice As WC_EventPrice In e.OldItems
                   Select Case e.Action
                       Case Specialized.NotifyCollectionChangedAction.Add
                           lObj_EventPrice.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added
                           HasChanges = True

                       ' A row removed by either Delete overload lands here, gets state Removed
                       ' and sets HasChanges to True.
                       Case Specialized.NotifyCollectionChangedAction.Remove
                           lObj_EventPrice.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Removed
                           HasChanges = True
                   End Select
               Next

           End If
       End Sub

#End Region


   End Class
