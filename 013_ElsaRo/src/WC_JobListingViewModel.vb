' Backs a job-listing editing screen. An observable collection of job listings is exposed through
' a collection view, and the view's current item is what New and Delete act on. Each add, remove
' or item property change flags the view model as having unsaved changes. Commands are created on
' first use and are always enabled. Save hands the whole collection to the manager and then clears
' the flag. The constructor attaches the collection and item handlers and OnDispose detaches them,
' so the two must be changed together.
Imports System.Collections.ObjectModel
Imports System.Collections.Specialized
Imports System.Windows.Data
Imports BelreNo
Imports WelviNo

Public Class WC_JobListingViewModel
    Inherits WC_ViewModelBase

    ''' <summary>
    ''' Source for the view; adding or removing items raises CollectionChanged, which sets each
    ''' item's state and HasChanges.
    ''' </summary>
    Private mobj_JobListingsCollection As New ObservableCollection(Of WC_JobListing)
    ''' <summary>
    ''' Its Source is assigned in the constructor after the handlers are attached, and its View is
    ''' the current-item tracker the commands rely on.
    ''' </summary>
    Private mobj_JobListingsCollectionViewSource As New CollectionViewSource
    Private mobj_JobListingsManager As New WC_JobListingManager
    Private mbol_HasChanges As Boolean = False
    Private mstr_KBURL As String = ""
    Private mstr_InfoText As String = ""

    ' <summary>
    ' Returns a collectionview source for this object's collection
    ' </summary>
    Public ReadOnly Property JobListingsCollectionView() As CollectionView
        Get
            Return mobj_JobListingsCollectionViewSource.View
        End Get
    End Property

    Public Sub New()

        Dim obj_JobListingIDs As New List(Of Integer)

        If obj_JobListingIDs.Count > 0 Then
            For Each obj_JobListing As WC_JobListing In mobj_JobListingsManager.GetJobListingList(obj_JobListingIDs)
                mobj_JobListingsCollection.Add(obj_JobListing)
            Next
        End If

        ' Attached before anything else touches the collection, so every later add or remove
        ' through it is tracked.
        AddHandler mobj_JobListingsCollection.CollectionChanged, AddressOf CollectionChanged

        For Each obj_JobListing As WC_JobListing In mobj_JobListingsCollection
            AddHandler obj_JobListing.PropertyChanged, AddressOf PropertyValueChanged
        Next

        ' The view is only meaningful after this assignment, which is why the move to the first
        ' item comes after it.
        mobj_JobListingsCollectionViewSource.Source = mobj_JobListingsCollection

        ' Only moves when there is an item, so an empty view has no current item and Delete does
        ' nothing.
        If mobj_JobListingsCollection.Count > 0 Then
            JobListingsCollectionView.MoveCurrentToFirst()
        End If

    End Sub
    ''' <summary>
    ''' Detaches the constructor's handlers using the same handler addresses, then releases the
    ''' manager reference.
    ''' </summary>
    Protected Overrides Sub OnDispose()

        For Each obj_JobListing As WC_JobListing In mobj_JobListingsCollection
            RemoveHandler obj_JobListing.PropertyChanged, AddressOf PropertyValueChanged
        Next

        RemoveHandler mobj_JobListingsCollection.CollectionChanged, AddressOf CollectionChanged

        mobj_JobListingsManager = Nothing

    End Sub
    Dim mobj_SaveCommand As WC_RelayCommand
    Public ReadOnly Property SaveCommand() As WC_RelayCommand
        Get
            ' Built on first access and cached, so every binding shares one command instance.
            If mobj_SaveCommand Is Nothing Then
                mobj_SaveCommand = New WC_RelayCommand(AddressOf SaveCommandMethod, AddressOf CanSave)
            End If
            Return mobj_SaveCommand
        End Get
    End Property
    ' <summary>
    ' Calls the job listing data access manager to save any changes
    ' </summary>
    Public Sub SaveCommandMethod()
        ' Passes a list of every listing still in the collection. HasChanges is cleared only after
        ' Save returns, so an exception leaves the flag set.
        mobj_JobListingsManager.Save(mobj_JobListingsCollection.ToList)
        HasChanges = False
    End Sub
    Public Function CanSave() As Boolean
        ' Always True, so this command never disables the Save control.
        Return True
    End Function

    Dim mobj_NewCommand As WC_RelayCommand
    Public ReadOnly Property NewCommand() As WC_RelayCommand
        Get
            If mobj_NewCommand Is Nothing Then
                mobj_NewCommand = New WC_RelayCommand(AddressOf NewCommandMethod, AddressOf CanNew)
            End If
            Return mobj_NewCommand
        End Get
    End Property
    ' <summary>
    ' Creates a new job listing object
    ' </summary>
    Public Sub NewCommandMethod()

        Dim obj_JobListing As New WC_JobListing

        ' Adding raises CollectionChanged, which marks the new listing Added and sets HasChanges.
        mobj_JobListingsCollection.Add(obj_JobListing)

        ' Makes the new listing current, so a following Delete targets it.
        JobListingsCollectionView.MoveCurrentToLast()

    End Sub
    Public Function CanNew() As Boolean
        Return True
    End Function

    Dim mobj_DeleteCommand As WC_RelayCommand
    Public ReadOnly Property DeleteCommand() As WC_RelayCommand
        Get
            If mobj_DeleteCommand Is Nothing Then
                mobj_DeleteCommand = New WC_RelayCommand(AddressOf DeleteCommandMethod, AddressOf CanDelete)
            End If
            Return mobj_DeleteCommand
        End Get
    End Property
    ' <summary>
    ' Deletes the currently selected job listing
    ' </summary>
    Public Sub DeleteCommandMethod()

        ' The view's current item is the selection; with no current item nothing is deleted.
        If JobListingsCollectionView.CurrentItem IsNot Nothing Then

            Dim obj_JobListing As WC_JobListing = JobListingsCollectionView.CurrentItem
            ' The manager delete runs first; the following Remove raises CollectionChanged, which
            ' marks the listing Removed and sets HasChanges.
            mobj_JobListingsManager.Delete(obj_JobListing, Nothing, Nothing)
            mobj_JobListingsCollection.Remove(obj_JobListing)

        End If

    End Sub

    ''' <summary>
    ''' Multi-selection overload: deletes each given listing through the manager and removes it from
    ''' the collection, raising one CollectionChanged per item.
    ''' </summary>
    Public Sub DeleteCommandMethod(objList As List(Of WC_JobListing))
        For Each obj_file As WC_JobListing In objList
            mobj_JobListingsManager.Delete(obj_file, Nothing, Nothing)
            mobj_JobListingsCollection.Remove(obj_file)
        Next
    End Sub

    Public Function CanDelete() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Raises change notification on every set, even when the value does not change.
    ''' </summary>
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
    ' <summary>
    ' Updates the object state
    ' </summary>
    Private Sub PropertyValueChanged(ByVal sender As Object, ByVal e As System.ComponentModel.PropertyChangedEventArgs)

        ' Any property change, including a selection change, marks the listing Modified; only
        ' non-selection changes count as unsaved work.
        DirectCast(sender, WC_JobListing).ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Modified
        ' Lower-casing and trimming lets the name match ObjectIsSelected regardless of case or
        ' surrounding spaces.
        If e.PropertyName.ToLower.Trim <> "objectisselected" Then
            HasChanges = True
        End If

    End Sub

    ''' <summary>
    ''' Maps collection actions to item states: Add marks items Added, Remove marks them Removed,
    ''' and both set HasChanges. NewItems is checked first, so when both lists are filled only the
    ''' new items are examined. Actions other than Add and Remove change nothing.
    ''' </summary>
    Private Sub CollectionChanged(ByVal Sender As Object, ByVal e As NotifyCollectionChangedEventArgs)

        If e.NewItems IsNot Nothing Then
            For Each obj_JobListing As WC_JobListing In e.NewItems
                Select Case e.Action
                    Case NotifyCollectionChangedAction.Add
                        obj_JobListing.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added
                        HasChanges = True
                    Case NotifyCollectionChangedAction.Remove
                        obj_JobListing.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Removed
                        HasChanges = True
                End Select
            Next
        ElseIf e.OldItems IsNot Nothing Then
            For Each obj_JobListing As WC_JobListing In e.OldItems
                Select Case e.Action
                    Case NotifyCollectionChangedAction.Add
                        obj_JobListing.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added
                        HasChanges = True
                    Case NotifyCollectionChangedAction.Remove
                        obj_JobListing.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Removed
                        HasChanges = True
                End Select
            Next

        End If

    End Sub

End Class
