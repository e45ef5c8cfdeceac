Imports BelreNo
Imports WelviNo
Imports System.Windows.Data
Imports System.Collections.ObjectModel

Public Class WC_EventViewModel
    Inherits WC_ViewModelBase

#Region "Private member variables"

    Private mobj_EventCollection As ObservableCollection(Of WC_Event) = New ObservableCollection(Of WC_Event) 'necessary
    Private mobj_EventTypesCollection As ObservableCollection(Of WC_EventTypes) = New ObservableCollection(Of WC_EventTypes)
    Private mobj_TimeCollection As Collection(Of WC_NameValue) = New Collection(Of WC_NameValue)
    Private mobj_AMPMCollection As Collection(Of WC_NameValue) = New Collection(Of WC_NameValue)
    Private mobj_UserPickList As List(Of WC_PickList) = New List(Of WC_PickList)
    Private mobj_EventPriceCollection As ObservableCollection(Of WC_EventPrice) = New ObservableCollection(Of WC_EventPrice)

    Private mobj_EventCollectionViewSource As CollectionViewSource = New CollectionViewSource 'necessary
    Private mobj_EventTypesCollectionViewSource As CollectionViewSource = New CollectionViewSource
    Private mobj_TimeCollectionViewSource As CollectionViewSource = New CollectionViewSource
    Private mobj_AMPMCollectionViewSource As CollectionViewSource = New CollectionViewSource
    Private mobj_EventPriceCollectionViewSource As CollectionViewSource = New CollectionViewSource

    Private mobj_EventManager As WC_EventManager = New WC_EventManager
    Private mobj_EventTypesManager As WC_EventTypesManager = New WC_EventTypesManager
    Private mobj_UserManager As WC_UserManager = New WC_UserManager
    Private mobj_EventPriceManager As WC_EventPriceManager = New WC_EventPriceManager

    Private mbol_HasChanges As Boolean = False
    Private mstr_KBURL As String = ""
    Private mstr_InfoText As String = ""
    Private mstr_Title As String = "Create A New Event"

    Private mobj_EventPriceNewViewModel As WC_EventPriceNewViewModel = New WC_EventPriceNewViewModel(0)

#End Region

#Region "Properties"

    Public ReadOnly Property EventCollectionView() As CollectionView
        Get
            Return mobj_EventCollectionViewSource.View
        End Get
    End Property

    Public ReadOnly Property EventTypesCollectionView() As CollectionView
        Get
            Return mobj_EventTypesCollectionViewSource.View
        End Get
    End Property

    Public ReadOnly Property TimeCollectionView() As CollectionView
        Get
            Return mobj_TimeCollectionViewSource.View
        End Get
    End Property

    Public ReadOnly Property AMPMCollectionView() As CollectionView
        Get
            Return mobj_AMPMCollectionViewSource.View
        End Get
    End Property

    Public ReadOnly Property UserPickList() As List(Of WC_PickList)
        Get
            Return mobj_UserPickList
        End Get
    End Property

    Public ReadOnly Property EventPriceCollectionView() As CollectionView
        Get
            Return mobj_EventPriceCollectionViewSource.View
        End Get
    End Property

#End Region

#Region "RelayCommands"

    Private mobj_SaveCommand As WC_RelayCommand

    Public ReadOnly Property SaveCommand() As WC_RelayCommand
        Get
            ' Each command is built once on first read and cached, so later reads return the
            ' same instance.
            If mobj_SaveCommand Is Nothing Then
                mobj_SaveCommand = New WC_RelayCommand(Sub(x) SaveCommandMethod(), Function(param) CanSave())
            End If

            Return mobj_SaveCommand
        End Get
    End Property

    Private mobj_NewCommand As WC_RelayCommand

    Public ReadOnly Property NewCommand() As WC_RelayCommand
        Get
            If mobj_NewCommand Is Nothing Then
                mobj_NewCommand = New WC_RelayCommand(Sub(x) NewCommandMethod(), Function(param) CanNew())
            End If

            Return mobj_NewCommand
        End Get
    End Property

    Private mobj_DeleteCommand As WC_RelayCommand

    Public ReadOnly Property DeleteCommand() As WC_RelayCommand
        Get
            If mobj_DeleteCommand Is Nothing Then
                ' The command parameter must be a List(Of WC_Event); another type throws
                ' InvalidCastException, and Nothing fails in the For Each. The parameterless
                ' overload is not reached from this command.
                mobj_DeleteCommand = New WC_RelayCommand(Sub(x) DeleteCommandMethod(CType(x, List(Of WC_Event))), Function(param) CanDelete())
            End If

            Return mobj_DeleteCommand
        End Get
    End Property

    Private mobj_AddCommand As WC_RelayCommand

    Public ReadOnly Property AddCommand() As WC_RelayCommand
        Get
            If mobj_AddCommand Is Nothing Then
                ' The parameter must be a WC_EventPriceNewViewModel; its view supplies the
                ' prices to add.
                mobj_AddCommand = New WC_RelayCommand(Sub(x) AddCommandMethod(CType(x, WC_EventPriceNewViewModel)), Function(param) CanAdd())
            End If

            Return mobj_AddCommand
        End Get
    End Property

#End Region

#Region "Page Specific Properties"

    Public Property HasChanges() As Boolean
        Get
            Return mbol_HasChanges
        End Get
        Set(ByVal value As Boolean)
            mbol_HasChanges = value
            OnPropertyChanged("HasChanges")
        End Set
    End Property

    Public Property KBURL() As String
        Get
            Return mstr_KBURL
        End Get
        Set(ByVal value As String)
            mstr_KBURL = value
            OnPropertyChanged("KBURL")
        End Set
    End Property

    Public Property InfoText() As String
        Get
            Return mstr_InfoText
        End Get
        Set(ByVal value As String)
            mstr_InfoText = value
            OnPropertyChanged("InfoText")
        End Set
    End Property

    Public Property Title() As String
        Get
            Return mstr_Title
        End Get
        Set(ByVal value As String)
            mstr_Title = value
            OnPropertyChanged("Title")
        End Set
    End Property

#End Region

#Region "Methods"

    Public Sub New()
        ' STEP 1 # Declare a new collection to hold the list of event ids used as a filter
        Dim objIDList As New List(Of Integer)

        ' STEP 2 # Make calls to business layer and get data into the collections
        Dim objEvent As WC_Event
        ' Events are loaded before the CollectionChanged handler is attached, so loading
        ' neither marks them NEW_OBJECT nor sets HasChanges.
        For Each objEvent In mobj_EventManager.GetEventList(objIDList, False)
            mobj_EventCollection.Add(objEvent)
        Next

        Dim objEventType As WC_EventTypes
        For Each objEventType In mobj_EventTypesManager.GetEventTypesList()
            mobj_EventTypesCollection.Add(objEventType)
        Next

        ' These calls replace the field instances, so they must stay ahead of the Source
        ' assignments below; otherwise the views would show the discarded empty collections.
        mobj_TimeCollection = WC_TimeBuilder.GetTimeCollection()
        mobj_AMPMCollection = WC_TimeBuilder.GetAMPMCollection()

        Dim objPickList As WC_PickList
        For Each objPickList In mobj_UserManager.GetUsersPickList(True, False)
            mobj_UserPickList.Add(objPickList)
        Next

        ' STEP 3 # Add the delegates for the observable collection and each event within it
        AddHandler mobj_EventCollection.CollectionChanged, AddressOf CollectionChanged
        ' Only events present at this point get a PropertyChanged handler; CollectionChanged
        ' attaches none to events added later.
        For Each dse As WC_DataStructureBase In mobj_EventCollection
            AddHandler dse.PropertyChanged, AddressOf PropertyValueChanged
        Next

        ' STEP 4 # Wrap the collections in the collection view sources
        mobj_EventCollectionViewSource.Source = mobj_EventCollection
        mobj_EventTypesCollectionViewSource.Source = mobj_EventTypesCollection
        mobj_TimeCollectionViewSource.Source = mobj_TimeCollection
        mobj_AMPMCollectionViewSource.Source = mobj_AMPMCollection
        mobj_EventPriceCollectionViewSource.Source = mobj_EventPriceCollection

        ' STEP 5 # Set the current item to the first item in the list
        If mobj_EventCollection.Count > 0 Then
            ' On an empty list this is skipped, which leaves no current item.
            EventCollectionView.MoveCurrentToFirst()
        End If
    End Sub

    ''' <summary>
    ''' The handlers are removed so the events' delegates stop referring to this view model.
    ''' After this, mobj_EventManager is Nothing, so Save and Delete must not run.
    ''' </summary>
    Protected Overrides Sub OnDispose()
        ' STEP 1 # Remove the delegate added for each event within the observable collection 
        For Each dse As WC_DataStructureBase In mobj_EventCollection
            RemoveHandler dse.PropertyChanged, AddressOf PropertyValueChanged
        Next

        ' STEP 2 # Remove the delegate added for the observable collection 
        RemoveHandler mobj_EventCollection.CollectionChanged, AddressOf CollectionChanged

        ' STEP 3 # Set the business layer object to nothing
        mobj_EventManager = Nothing
    End Sub
    ''' <summary>
    ''' The whole collection is sent, with each event carrying its ObjectCollectionState.
    ''' HasChanges is cleared only after Save returns, so it stays True if Save throws.
    ''' </summary>
    Public Sub SaveCommandMethod()
        ' STEP 1 # Save the changes
        mobj_EventManager.Save(mobj_EventCollection.ToList)

        ' STEP 2 # Set the has changes flags to false
        HasChanges = False
    End Sub

    Public Function CanSave() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Adding raises CollectionChanged, which marks the event NEW_OBJECT and sets HasChanges.
    ''' The last view item is the new one only while the view has no sort or filter; none is set
    ''' here.
    ''' </summary>
    Public Sub NewCommandMethod()
        ' STEP 1 # Create the object
        Dim obj As New WC_Event

        ' STEP 2 # Add object to the list
        mobj_EventCollection.Add(obj)

        ' STEP 3 # Set the current to the latest added object
        EventCollectionView.MoveCurrentToLast()
    End Sub

    Public Function CanNew() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' The manager deletes the event before it leaves the collection. The Remove then raises
    ''' CollectionChanged, which marks it DELETED and sets HasChanges again.
    ''' </summary>
    Public Sub DeleteCommandMethod()
        Dim obj As WC_Event

        ' STEP 1 # Get the current object from the view
        If EventCollectionView.CurrentItem IsNot Nothing Then
            obj = CType(EventCollectionView.CurrentItem, WC_Event)

            ' STEP 2 # Pass it on to the business layer to handle the delete
            mobj_EventManager.Delete(obj, Nothing, Nothing)

            ' STEP 3 # Remove it from the collection in the the viewmodel
            mobj_EventCollection.Remove(obj)
        End If
    End Sub

    ''' <summary>
    ''' Events are deleted and removed one at a time, so if Delete throws partway, the earlier
    ''' ones are already gone from the collection and the rest remain.
    ''' </summary>
    Public Sub DeleteCommandMethod(objList As List(Of WC_Event))
        For Each obj As WC_Event In objList

            ' STEP 1 # Pass the list on to the business layer to handle the delete
            mobj_EventManager.Delete(obj, Nothing, Nothing)

            ' STEP 2 # Remove it from the collection in the the viewmodel
            mobj_EventCollection.Remove(obj)
        Next
    End Sub

    Public Function CanDelete() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' The price collection has no CollectionChanged handler, so adding prices here neither
    ''' sets HasChanges nor saves them. Each item in the view must be a WC_EventPrice.
    ''' </summary>
    Public Sub AddCommandMethod(obj As WC_EventPriceNewViewModel)
        For Each obj2 As WC_EventPrice In obj.EventPriceCollectionView
            mobj_EventPriceCollection.Add(obj2)
        Next
    End Sub

    Public Function CanAdd() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Every property change marks the event MODIFIED, but a selection change alone does not
    ''' set HasChanges. The name is trimmed and lower-cased before the compare, and a Nothing
    ''' PropertyName would throw here.
    ''' </summary>
    Private Sub PropertyValueChanged(ByVal sender As Object, ByVal e As System.ComponentModel.PropertyChangedEventArgs)
        ' WHEN SOMETHING IN THE OBJECT CHANGES, IS THE COLLECTION STRUCTURE THE SAME?
        ' THEN ONLY IF IT IS CONTINUE TO MARK TRUE AS A MODIFY STATE AND NECESSARY CLASSES TO TRUE
        CType(sender, WC_Event).ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.MODIFIED
        If e.PropertyName.ToLower.Trim <> "objectisselected" Then
            HasChanges = True
        End If
    End Sub

    ''' <summary>
    ''' ObservableCollection fills NewItems for Add and OldItems for Remove, so those are the
    ''' cases acted on. Replace and Move carry both lists but match neither case, and Clear
    ''' (Reset) carries neither, so they change no state and leave HasChanges as is.
    ''' </summary>
    Private Sub CollectionChanged(Sender As Object, e As System.Collections.Specialized.NotifyCollectionChangedEventArgs)
        ' IF A LINE ITEM WAS ADDED OR REMOVED FROM THE COLLECTION
        ' MARK ALL OF THE NECESSARY PARENT CLASSES TO TRUE
        If e.NewItems IsNot Nothing Then
            For Each obj As WC_Event In e.NewItems
                Select Case e.Action
                    Case Specialized.NotifyCollectionChangedAction.Add
                        obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added
                        HasChanges = True

                    Case Specialized.NotifyCollectionChangedAction.Remove
                        obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Removed
                        HasChanges = True
                End Select
            Next
        ElseIf e.OldItems IsNot Nothing Then
            For Each obj As WC_Event In e.OldItems
                Select Case e.Action
                    Case Specialized.NotifyCollectionChangedAction.Add
                        obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added
                        HasChanges = True

                    Case Specialized.NotifyCollectionChangedAction.Remove
                        obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Removed
                        HasChanges = True
                End Select
            Next
        End If
    End Sub

#End Region

End Class
