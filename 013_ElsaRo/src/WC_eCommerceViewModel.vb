' Backs an eCommerce item editing screen by keeping eleven observable collections, each exposed to
' the view through a CollectionViewSource and each paired with a manager object that reads or
' writes the data. The constructor wires change handlers and view sources, then the Save, New and
' Delete commands act on the item collection and call the items manager. The change handlers turn
' collection adds and removes and item property edits into per-object collection states and the
' shared HasChanges flag, which Save clears. The Get methods replace the item or item option
' collections with results fetched from the managers, and OnDispose unhooks the handlers and
' releases the managers.
Imports System.Collections.ObjectModel
Imports System.Collections.Specialized
Imports System.ComponentModel
Imports System.Windows.Data

Imports WelviNo
Imports BelreNo

Partial Public Class WC_eCommerceViewModel
    Inherits WC_ViewModelBase

#Region " Public Properties "

    ' Link View Models to Views

    ' All Collections
    Private mobj_eCom_ItemsCollection As New WC_ObservableCollection(Of WC_eCom_Items)
    ''' <summary>
    ''' Each collection here is paired by name with a CollectionViewSource field and a manager field
    ''' below; only the item collection is declared with the WC_ObservableCollection type, the rest
    ''' use the framework ObservableCollection.
    ''' </summary>
    Private mobj_eCom_CategoriesCollection As New ObservableCollection(Of WC_eCom_Categories)
    Private mobj_eCom_ItemAffCodesCollection As New ObservableCollection(Of WC_eCom_ItemAffCodes)
    Private mobj_eCom_ItemInventoryCollection As New ObservableCollection(Of WC_eCom_ItemInventory)
    Private mobj_eCom_ItemOptionsCollection As New ObservableCollection(Of WC_eCom_ItemOptions)
    Private mobj_eCom_ItemOptionTypesCollection As New ObservableCollection(Of WC_eCom_ItemOptionTypes)
    Private mobj_eCom_ItemShippingOptionCollection As New ObservableCollection(Of WC_eCom_ItemShippingOption)
    Private mobj_eCom_ItemShippingTypesCollection As New ObservableCollection(Of WC_eCom_ItemShippingTypes)
    Private mobj_eCom_ItemTypeCollection As New ObservableCollection(Of WC_eCom_ItemType)
    Private mobj_eCom_OptionTypeCollection As New ObservableCollection(Of WC_eCom_OptionType)
    Private mobj_eCom_ShippingTypeCollection As New ObservableCollection(Of WC_eCom_ShippingType)

    ' All CollectionViewSources
    Private mobj_eCom_ItemsCollectionViewSource As New CollectionViewSource
    ''' <summary>
    ''' The constructor points every source at its matching collection, and the views each source
    ''' then yields are what the public CollectionView properties return to bindings.
    ''' </summary>
    Private mobj_eCom_CategoriesCollectionViewSource As New CollectionViewSource
    Private mobj_eCom_ItemAffCodesCollectionViewSource As New CollectionViewSource
    Private mobj_eCom_ItemInventoryCollectionViewSource As New CollectionViewSource
    Private mobj_eCom_ItemOptionsCollectionViewSource As New CollectionViewSource
    Private mobj_eCom_ItemOptionTypesCollectionViewSource As New CollectionViewSource
    Private mobj_eCom_ItemShippingOptionCollectionViewSource As New CollectionViewSource
    Private mobj_eCom_ItemShippingTypesCollectionViewSource As New CollectionViewSource
    Private mobj_eCom_ItemTypeCollectionViewSource As New CollectionViewSource
    Private mobj_eCom_OptionTypeCollectionViewSource As New CollectionViewSource
    Private mobj_eCom_ShippingTypeCollectionViewSource As New CollectionViewSource

    ' Allow us to pick up the selected in the view
    ' All CollectionViews
    Public ReadOnly Property eCom_ItemsCollectionView As CollectionView
        Get
            ' The source produces its View only after its Source is set in the constructor; the
            ' cast to CollectionView gives callers CurrentItem and the MoveCurrentTo methods,
            ' which New and the argument-free Delete rely on.
            Return CType(mobj_eCom_ItemsCollectionViewSource.View, CollectionView)
        End Get
    End Property
    Public ReadOnly Property eCom_ItemsCollection As WC_ObservableCollection(Of WC_eCom_Items)
        Get
            ' Returns the backing field itself, so after GeteCommerceItemsList or
            ' GetSingleeCommerceItem assign a new collection to that field, this property returns
            ' the new one.
            Return mobj_eCom_ItemsCollection
        End Get
    End Property
    Public ReadOnly Property eCom_CategoriesCollectionView As CollectionView
        Get
            Return CType(mobj_eCom_CategoriesCollectionViewSource.View, CollectionView)
        End Get
    End Property
    Public ReadOnly Property eCom_ItemAffCodesCollectionView As CollectionView
        Get
            Return CType(mobj_eCom_ItemAffCodesCollectionViewSource.View, CollectionView)
        End Get
    End Property
    Public ReadOnly Property eCom_ItemInventoryCollectionView As CollectionView
        Get
            Return CType(mobj_eCom_ItemInventoryCollectionViewSource.View, CollectionView)
        End Get
    End Property
    Public ReadOnly Property eCom_ItemOptionsCollectionView As CollectionView
        Get
            Return CType(mobj_eCom_ItemOptionsCollectionViewSource.View, CollectionView)
        End Get
    End Property
    Public ReadOnly Property eCom_ItemOptionsCollection As WC_ObservableCollection(Of WC_eCom_ItemOptions)
        Get
            ' Returns the option field typed as WC_ObservableCollection through CType, matching
            ' the type of the item collection property above.
            Return CType(mobj_eCom_ItemOptionsCollection, WC_ObservableCollection(Of WC_eCom_ItemOptions))
        End Get
    End Property
    Public ReadOnly Property eCom_ItemOptionTypesCollectionView As CollectionView
        Get
            Return CType(mobj_eCom_ItemOptionTypesCollectionViewSource.View, CollectionView)
        End Get
    End Property
    Public ReadOnly Property eCom_ItemShippingOptionCollectionView As CollectionView
        Get
            Return CType(mobj_eCom_ItemShippingOptionCollectionViewSource.View, CollectionView)
        End Get
    End Property
    Public ReadOnly Property eCom_ItemShippingTypesCollectionView As CollectionView
        Get
            Return CType(mobj_eCom_ItemShippingTypesCollectionViewSource.View, CollectionView)
        End Get
    End Property
    Public ReadOnly Property eCom_ItemTypeCollectionView As CollectionView
        Get
            Return CType(mobj_eCom_ItemTypeCollectionViewSource.View, CollectionView)
        End Get
    End Property
    Public ReadOnly Property eCom_OptionTypeCollectionView As CollectionView
        Get
            Return CType(mobj_eCom_OptionTypeCollectionViewSource.View, CollectionView)
        End Get
    End Property
    Public ReadOnly Property eCom_ShippingTypeCollectionView As CollectionView
        Get
            Return CType(mobj_eCom_ShippingTypeCollectionViewSource.View, CollectionView)
        End Get
    End Property

#End Region

#Region " Public Commands "

    ' Save Command
    Public ReadOnly Property SaveCommand() As WC_RelayCommand
        Get
            ' The command is built on first read and the same instance is returned after that; its
            ' can-execute delegate calls CanSave each time the command is queried.
            If mobj_SaveCommand Is Nothing Then
                Me.mobj_SaveCommand = New WC_RelayCommand(Sub(x) Me.SaveCommandMethod(), Function(x) Me.CanSave)
            End If
            Return Me.mobj_SaveCommand
        End Get
    End Property

    ' New Command
    Public ReadOnly Property NewCommand() As WC_RelayCommand
        Get
            If mobj_NewCommand Is Nothing Then
                ' Same lazy pattern as SaveCommand, running NewCommandMethod and asking CanNew
                ' whether it may run.
                Me.mobj_NewCommand = New WC_RelayCommand(Sub(x) Me.NewCommandMethod(), Function(x) Me.CanNew)
            End If
            Return Me.mobj_NewCommand
        End Get
    End Property

    ' Delete Command
    Public ReadOnly Property DeleteCommand() As WC_RelayCommand
        Get
            If mobj_DeleteCommand Is Nothing Then
                ' The command parameter goes through CType to List(Of WC_eCom_Items), so this
                ' command always runs the multi-select overload of DeleteCommandMethod and the
                ' bound parameter has to be such a list.
                Me.mobj_DeleteCommand = New WC_RelayCommand(Sub(x) Me.DeleteCommandMethod(CType(x, List(Of WC_eCom_Items))), Function(x) Me.CanDelete)
            End If
            Return Me.mobj_DeleteCommand
        End Get
    End Property

#End Region

#Region " Other Public Properties "

    ' Other Properties in the ViewModel
    Private mbol_HasChanges As Boolean = False
    ''' <summary>
    ''' The setter raises PropertyChanged on every assignment, including when the new value equals
    ''' the old one, so bindings refresh even when Save sets it to False again.
    ''' </summary>
    Public Property HasChanges() As Boolean
        Get
            Return mbol_HasChanges
        End Get
        Set(ByVal value As Boolean)
            mbol_HasChanges = value
            MyBase.OnPropertyChanged("HasChanges")
        End Set
    End Property

    Private mstr_KBURL As String = ""
    Public Property KBURL As String
        Get
            ' Assigning to the property name inside Get sets the return value, so this returns the
            ' backing string, which starts out empty.
            KBURL = mstr_KBURL
        End Get
        Set(value As String)
            mstr_KBURL = value
            MyBase.OnPropertyChanged("KBURL")
        End Set
    End Property

    Private mstr_InfoText As String = ""
    ''' <summary>
    ''' Holds text for the view to show; like the other properties here, each set raises
    ''' PropertyChanged with the property name.
    ''' </summary>
    Public Property InfoText() As String
        Get
            Return mstr_InfoText
        End Get
        Set(ByVal value As String)
            mstr_InfoText = value
            MyBase.OnPropertyChanged("InfoText")
        End Set
    End Property

#End Region
    ' Create Managers
#Region " Managers "

    ''' <summary>
    ''' Dim a new manager
    ''' </summary>
    Private mobj_eCom_ItemsManager As New WC_eCom_ItemsManager
    ''' <summary>
    ''' One manager per collection, created with the view model; OnDispose sets each one to Nothing,
    ''' so no command or Get method should be called after disposal.
    ''' </summary>
    Private mobj_eCom_CategoriesManager As New WC_eCom_CategoriesManager
    Private mobj_eCom_ItemAffCodesManager As New WC_eCom_ItemAffCodesManager
    Private mobj_eCom_ItemInventoryManager As New WC_eCom_ItemInventoryManager
    Private mobj_eCom_ItemOptionsManager As New WC_eCom_ItemOptionsManager
    Private mobj_eCom_ItemOptionTypesManager As New WC_eCom_ItemOptionTypesManager
    Private mobj_eCom_ItemShippingOptionManager As New WC_eCom_ItemShippingOptionManager
    Private mobj_eCom_ItemShippingTypesManager As New WC_eCom_ItemShippingTypesManager
    Private mobj_eCom_ItemTypeManager As New WC_eCom_ItemTypeManager
    Private mobj_eCom_OptionTypeManager As New WC_eCom_OptionTypeManager
    Private mobj_eCom_ShippingTypeManager As New WC_eCom_ShippingTypeManager

#End Region

#Region " Constructor "

    ''' <summary>
    ''' The order matters: handlers are attached first, then each view source gets its collection,
    ''' and only then can the views be asked to move their current item, since each view exists only
    ''' once its source is set.
    ''' </summary>
    Public Sub New()
        ' Hook up collection changed events
        AddHandler eCom_ItemsCollection.CollectionChanged, AddressOf CollectionChanged
        AddHandler mobj_eCom_CategoriesCollection.CollectionChanged, AddressOf CollectionChanged
        AddHandler mobj_eCom_ItemAffCodesCollection.CollectionChanged, AddressOf CollectionChanged
        AddHandler mobj_eCom_ItemInventoryCollection.CollectionChanged, AddressOf CollectionChanged
        AddHandler mobj_eCom_ItemOptionsCollection.CollectionChanged, AddressOf CollectionChanged
        AddHandler mobj_eCom_ItemOptionTypesCollection.CollectionChanged, AddressOf CollectionChanged
        AddHandler mobj_eCom_ItemShippingOptionCollection.CollectionChanged, AddressOf CollectionChanged
        AddHandler mobj_eCom_ItemShippingTypesCollection.CollectionChanged, AddressOf CollectionChanged
        AddHandler mobj_eCom_ItemTypeCollection.CollectionChanged, AddressOf CollectionChanged
        AddHandler mobj_eCom_OptionTypeCollection.CollectionChanged, AddressOf CollectionChanged
        AddHandler mobj_eCom_ShippingTypeCollection.CollectionChanged, AddressOf CollectionChanged

        ' Hook up property changed events
        For Each obj As WC_eCom_Items In eCom_ItemsCollection
            ' Each object already in a collection gets PropertyValueChanged attached so that
            ' editing a field marks it Modified and sets HasChanges; objects added later only
            ' trigger CollectionChanged here.
            AddHandler obj.PropertyChanged, AddressOf PropertyValueChanged
        Next
        For Each obj As WC_eCom_Categories In mobj_eCom_CategoriesCollection
            AddHandler obj.PropertyChanged, AddressOf PropertyValueChanged
        Next
        For Each obj As WC_eCom_ItemAffCodes In mobj_eCom_ItemAffCodesCollection
            AddHandler obj.PropertyChanged, AddressOf PropertyValueChanged
        Next
        For Each obj As WC_eCom_ItemInventory In mobj_eCom_ItemInventoryCollection
            AddHandler obj.PropertyChanged, AddressOf PropertyValueChanged
        Next
        For Each obj As WC_eCom_ItemOptions In mobj_eCom_ItemOptionsCollection
            AddHandler obj.PropertyChanged, AddressOf PropertyValueChanged
        Next
        For Each obj As WC_eCom_ItemOptionTypes In mobj_eCom_ItemOptionTypesCollection
            AddHandler obj.PropertyChanged, AddressOf PropertyValueChanged
        Next
        For Each obj As WC_eCom_ItemShippingOption In mobj_eCom_ItemShippingOptionCollection
            AddHandler obj.PropertyChanged, AddressOf PropertyValueChanged
        Next
        For Each obj As WC_eCom_ItemShippingTypes In mobj_eCom_ItemShippingTypesCollection
            AddHandler obj.PropertyChanged, AddressOf PropertyValueChanged
        Next
        For Each obj As WC_eCom_ItemType In mobj_eCom_ItemTypeCollection
            AddHandler obj.PropertyChanged, AddressOf PropertyValueChanged
        Next
        For Each obj As WC_eCom_OptionType In mobj_eCom_OptionTypeCollection
            AddHandler obj.PropertyChanged, AddressOf PropertyValueChanged
        Next
        For Each obj As WC_eCom_ShippingType In mobj_eCom_ShippingTypeCollection
            AddHandler obj.PropertyChanged, AddressOf PropertyValueChanged
        Next

        ' Set up Collection View Sources
        mobj_eCom_ItemsCollectionViewSource.Source = eCom_ItemsCollection
        ' From here on each CollectionView property returns a live view over its collection, so
        ' sorting, filtering and the current item all work on the same objects the managers save.
        mobj_eCom_CategoriesCollectionViewSource.Source = mobj_eCom_CategoriesCollection
        mobj_eCom_ItemAffCodesCollectionViewSource.Source = mobj_eCom_ItemAffCodesCollection
        mobj_eCom_ItemInventoryCollectionViewSource.Source = mobj_eCom_ItemInventoryCollection
        mobj_eCom_ItemOptionsCollectionViewSource.Source = mobj_eCom_ItemOptionsCollection
        mobj_eCom_ItemOptionTypesCollectionViewSource.Source = mobj_eCom_ItemOptionTypesCollection
        mobj_eCom_ItemShippingOptionCollectionViewSource.Source = mobj_eCom_ItemShippingOptionCollection
        mobj_eCom_ItemShippingTypesCollectionViewSource.Source = mobj_eCom_ItemShippingTypesCollection
        mobj_eCom_ItemTypeCollectionViewSource.Source = mobj_eCom_ItemTypeCollection
        mobj_eCom_OptionTypeCollectionViewSource.Source = mobj_eCom_OptionTypeCollection
        mobj_eCom_ShippingTypeCollectionViewSource.Source = mobj_eCom_ShippingTypeCollection

        ' If there are documents in the list, set the current item to the first one so we can initialize the detail form
        If eCom_ItemsCollection.Count > 0 Then
            ' Moving to the first entry only when the collection has items gives the detail form a
            ' current record to show; with an empty collection the view is left without a current
            ' item.
            eCom_ItemsCollectionView.MoveCurrentToFirst()
        End If
        If mobj_eCom_CategoriesCollection.Count > 0 Then
            eCom_CategoriesCollectionView.MoveCurrentToFirst()
        End If
        If mobj_eCom_ItemAffCodesCollection.Count > 0 Then
            eCom_ItemAffCodesCollectionView.MoveCurrentToFirst()
        End If
        If mobj_eCom_ItemInventoryCollection.Count > 0 Then
            eCom_ItemInventoryCollectionView.MoveCurrentToFirst()
        End If
        If mobj_eCom_ItemOptionsCollection.Count > 0 Then
            eCom_ItemOptionsCollectionView.MoveCurrentToFirst()
        End If
        If mobj_eCom_ItemOptionTypesCollection.Count > 0 Then
            eCom_ItemOptionTypesCollectionView.MoveCurrentToFirst()
        End If
        If mobj_eCom_ItemShippingOptionCollection.Count > 0 Then
            eCom_ItemShippingOptionCollectionView.MoveCurrentToFirst()
        End If
        If mobj_eCom_ItemShippingTypesCollection.Count > 0 Then
            eCom_ItemShippingTypesCollectionView.MoveCurrentToFirst()
        End If
        If mobj_eCom_ItemTypeCollection.Count > 0 Then
            eCom_ItemTypeCollectionView.MoveCurrentToFirst()
        End If
        If mobj_eCom_OptionTypeCollection.Count > 0 Then
            eCom_OptionTypeCollectionView.MoveCurrentToFirst()
        End If
        If mobj_eCom_ShippingTypeCollection.Count > 0 Then
            eCom_ShippingTypeCollectionView.MoveCurrentToFirst()
        End If
    End Sub

    Protected Overrides Sub OnDispose()
        ' Mirrors the constructor in reverse: per-item PropertyChanged handlers are removed first,
        ' then the collection handlers, so no further edits reach HasChanges once the view model
        ' is being torn down.
        For Each obj As WC_eCom_Items In eCom_ItemsCollection
            RemoveHandler obj.PropertyChanged, AddressOf PropertyValueChanged
        Next
        For Each obj As WC_eCom_Categories In mobj_eCom_CategoriesCollection
            RemoveHandler obj.PropertyChanged, AddressOf PropertyValueChanged
        Next
        For Each obj As WC_eCom_ItemAffCodes In mobj_eCom_ItemAffCodesCollection
            RemoveHandler obj.PropertyChanged, AddressOf PropertyValueChanged
        Next
        For Each obj As WC_eCom_ItemInventory In mobj_eCom_ItemInventoryCollection
            RemoveHandler obj.PropertyChanged, AddressOf PropertyValueChanged
        Next
        For Each obj As WC_eCom_ItemOptions In mobj_eCom_ItemOptionsCollection
            RemoveHandler obj.PropertyChanged, AddressOf PropertyValueChanged
        Next
        For Each obj As WC_eCom_ItemOptionTypes In mobj_eCom_ItemOptionTypesCollection
            RemoveHandler obj.PropertyChanged, AddressOf PropertyValueChanged
        Next
        For Each obj As WC_eCom_ItemShippingOption In mobj_eCom_ItemShippingOptionCollection
            RemoveHandler obj.PropertyChanged, AddressOf PropertyValueChanged
        Next
        For Each obj As WC_eCom_ItemShippingTypes In mobj_eCom_ItemShippingTypesCollection
            RemoveHandler obj.PropertyChanged, AddressOf PropertyValueChanged
        Next
        For Each obj As WC_eCom_ItemType In mobj_eCom_ItemTypeCollection
            RemoveHandler obj.PropertyChanged, AddressOf PropertyValueChanged
        Next
        For Each obj As WC_eCom_OptionType In mobj_eCom_OptionTypeCollection
            RemoveHandler obj.PropertyChanged, AddressOf PropertyValueChanged
        Next
        For Each obj As WC_eCom_ShippingType In mobj_eCom_ShippingTypeCollection
            RemoveHandler obj.PropertyChanged, AddressOf PropertyValueChanged
        Next

        ' Remove the Events
        RemoveHandler eCom_ItemsCollection.CollectionChanged, AddressOf CollectionChanged
        RemoveHandler mobj_eCom_CategoriesCollection.CollectionChanged, AddressOf CollectionChanged
        RemoveHandler mobj_eCom_ItemAffCodesCollection.CollectionChanged, AddressOf CollectionChanged
        RemoveHandler mobj_eCom_ItemInventoryCollection.CollectionChanged, AddressOf CollectionChanged
        RemoveHandler mobj_eCom_ItemOptionsCollection.CollectionChanged, AddressOf CollectionChanged
        RemoveHandler mobj_eCom_ItemOptionTypesCollection.CollectionChanged, AddressOf CollectionChanged
        RemoveHandler mobj_eCom_ItemShippingOptionCollection.CollectionChanged, AddressOf CollectionChanged
        RemoveHandler mobj_eCom_ItemShippingTypesCollection.CollectionChanged, AddressOf CollectionChanged
        RemoveHandler mobj_eCom_ItemTypeCollection.CollectionChanged, AddressOf CollectionChanged
        RemoveHandler mobj_eCom_OptionTypeCollection.CollectionChanged, AddressOf CollectionChanged
        RemoveHandler mobj_eCom_ShippingTypeCollection.CollectionChanged, AddressOf CollectionChanged

        ' Dispose
        mobj_eCom_ItemsManager = Nothing
        ' Releasing the managers drops the view model's references to them; any later Save, Delete
        ' or Get call would dereference Nothing.
        mobj_eCom_CategoriesManager = Nothing
        mobj_eCom_ItemAffCodesManager = Nothing
        mobj_eCom_ItemInventoryManager = Nothing
        mobj_eCom_ItemOptionsManager = Nothing
        mobj_eCom_ItemOptionTypesManager = Nothing
        mobj_eCom_ItemShippingOptionManager = Nothing
        mobj_eCom_ItemShippingTypesManager = Nothing
        mobj_eCom_ItemTypeManager = Nothing
        mobj_eCom_OptionTypeManager = Nothing
        mobj_eCom_ShippingTypeManager = Nothing
    End Sub

#End Region

#Region " Commands "

    ''' <summary>
    ''' Save Command Handler
    ''' </summary>
    Public Sub SaveCommandMethod()
        ' ToList hands the manager a new list holding the current items, with the states set by
        ' the change handlers. HasChanges is cleared only after Save returns, so if Save throws
        ' the flag stays True.
        mobj_eCom_ItemsManager.Save(eCom_ItemsCollection.ToList)

        ' reset 
        HasChanges = False
    End Sub

    ''' <summary>
    ''' Can Save Command Handler
    ''' </summary>
    Public Function CanSave() As Boolean
        ' Always True, so the Save command is always enabled whatever the value of HasChanges.
        Return True
    End Function

    ''' <summary>
    ''' New Command Handler
    ''' </summary>
    Public Sub NewCommandMethod()
        ' The new item is stamped with the current application user name as ChangedBy before it
        ' enters the collection.
        Dim objNewDocument As New WC_eCom_Items
        objNewDocument.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username

        ' Add the new one
        eCom_ItemsCollection.Add(objNewDocument)

        ' change the CollectionView to the last
        eCom_ItemsCollectionView.MoveCurrentToLast()
    End Sub

    ''' <summary>
    ''' Can New Command Handler
    ''' </summary>
    Public Function CanNew() As Boolean
        ' Always True, so the New command is never disabled.
        Return True
    End Function

    ''' <summary>
    ''' Delete Command Handler 
    ''' </summary>
    Public Sub DeleteCommandMethod()
        ' This overload works on whatever the items view has as its current entry and does nothing
        ' when there is none, for example right after the list is emptied.
        If eCom_ItemsCollectionView.CurrentItem IsNot Nothing Then
            Dim objDoc = CType(eCom_ItemsCollectionView.CurrentItem, WC_eCom_Items)
            ' The manager is asked to delete the item before it leaves the collection; the Remove
            ' call then raises CollectionChanged, which marks the object Removed and sets
            ' HasChanges.
            mobj_eCom_ItemsManager.Delete(objDoc, Nothing, Nothing)
            eCom_ItemsCollection.Remove(objDoc)
        End If
    End Sub

    ''' <summary>
    ''' Delete Command Handler (for multi-select grid usage)
    ''' </summary>
    Public Sub DeleteCommandMethod(ByVal objList As List(Of WC_eCom_Items))
        ' Each item in the passed list goes through the same two steps as the single-item
        ' overload: manager delete, then removal from the bound collection, which fires one Remove
        ' notification per item. An empty list does nothing.
        For Each objDoc In objList
            mobj_eCom_ItemsManager.Delete(objDoc, Nothing, Nothing)
            eCom_ItemsCollection.Remove(objDoc)
        Next
    End Sub

    ''' <summary>
    ''' Can Delete Command Handler
    ''' </summary>
    Public Function CanDelete() As Boolean
        ' Always True, so the Delete command stays enabled even when nothing is selected.
        Return True
    End Function

#End Region

#Region " Event handlers "

    ''' <summary>
    ''' Handles the PropertyChanged event for every item object.
    ''' Marks the object as dirty and flags changes.
    ''' </summary>
    Private Sub PropertyValueChanged(ByVal sender As Object, ByVal e As PropertyChangedEventArgs)
        ' The sender is marked Modified before the property name is checked, so even a change to
        ' ObjectIsSelected alone leaves the object in the Modified state.
        CType(sender, WC_eCom_Items).ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Modified

        ' Setting only the ObjectIsSelected property does not count as a change
        If e.PropertyName.ToLower.Trim = "objectisselected" Then

        Else
            ' The name is lower-cased and trimmed before comparing, so "ObjectIsSelected" or "
            ' objectisselected " both count as a selection change; any other property name sets
            ' HasChanges.
            HasChanges = True
        End If
    End Sub

    ''' <summary>
    ''' Handles collection changes
    ''' (1) Maintains the collection state of the object as new or deleted
    ''' (2) Handles the setting of the HasChanges flag
    ''' </summary>
    Private Sub CollectionChanged(ByVal Sender As Object, ByVal e As System.Collections.Specialized.NotifyCollectionChangedEventArgs)
        ' For an Add, the framework fills NewItems and leaves OldItems Nothing, so adds go through
        ' this first branch; for a Remove only OldItems is filled, so removes go to the ElseIf
        ' branch. A Reset has neither list, and a Replace has both but matches neither case below,
        ' so neither of those changes any state here.
        If e.NewItems IsNot Nothing Then
            For Each obj As WC_eCom_Items In e.NewItems
                Select Case e.Action
                    Case NotifyCollectionChangedAction.Add
                        ' Added marks the object as new for the manager's save, and HasChanges
                        ' lets the view know there is unsaved work.
                        obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added
                        HasChanges = True
                    Case NotifyCollectionChangedAction.Remove
                        obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Removed
                        HasChanges = True
                End Select
            Next
        ElseIf e.OldItems IsNot Nothing Then
            ' Reached for Remove actions: each removed object is marked Removed before it leaves
            ' the collection, so its state shows it was taken out of the list.
            For Each obj As WC_eCom_Items In e.OldItems
                Select Case e.Action
                    Case NotifyCollectionChangedAction.Add
                        obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added
                        HasChanges = True
                    Case NotifyCollectionChangedAction.Remove
                        obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Removed
                        HasChanges = True
                End Select
            Next
        End If
    End Sub

#End Region

#Region " Functionality "

    ''' <summary>
    ''' Gets the list of eCommerce Items
    ''' </summary>
    Public Sub GeteCommerceItemsList(Optional Category As String = "")
        ' Replaces the item collection field with the manager's full list; the Category argument
        ' is optional and defaults to an empty string.
        mobj_eCom_ItemsCollection = mobj_eCom_ItemsManager.GeteCom_ItemsList
    End Sub

    ''' <summary>
    ''' Gets a single eCommerce Item
    ''' </summary>
    Public Sub GetSingleeCommerceItem(ItemID As Integer)
        ' A fresh collection is filled one item at a time from the manager's result, so if the
        ' lookup for ItemID returns nothing the field ends up as an empty collection.
        Dim SingleItemObject As New WC_ObservableCollection(Of WC_eCom_Items)
        Dim ItemObject = mobj_eCom_ItemsManager.GeteCom_Item(ItemID)
        For Each i In ItemObject
            SingleItemObject.Add(i)
        Next
        ' The new single-item collection takes the place of the item collection field, as
        ' GeteCommerceItemsList does with the full list.
        mobj_eCom_ItemsCollection = SingleItemObject
    End Sub

    ''' <summary>
    ''' Gets the list of ItemOptions Items
    ''' </summary>
    Public Sub GeteCommerceItemOptions(ItemID As Integer)
        'Gets a list of OptionsID and then runs the GeteCom_ItemOptionsList function on it to get the Items Options
        Dim OptionList As New List(Of Integer)
        Dim OptionIDList As New List(Of WC_NameValue)
        ' The pick list holds name/value pairs for the options linked to the item; only the values
        ' are used, as option IDs.
        OptionIDList = mobj_eCom_ItemOptionsManager.GeteCom_ItemOptionsPickListByItemID(ItemID)
        For Each i In OptionIDList
            ' Each value goes through CInt, so a pick-list value of "12" adds the ID 12; a value
            ' that cannot be converted to an integer throws here.
            OptionList.Add(CInt(i.Value))
        Next
        ' The manager then loads the full option records for those IDs and the result replaces the
        ' item option collection field.
        mobj_eCom_ItemOptionsCollection = mobj_eCom_ItemOptionsManager.GeteCom_ItemOptionsList(OptionList)
    End Sub
#End Region

End Class
