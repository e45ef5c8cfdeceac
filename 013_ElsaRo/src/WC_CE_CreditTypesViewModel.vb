' Loads credit types from WC_CE_CreditTypeManager into an observable collection, shows them
' through a CollectionView, and sends the whole list to be saved in one call. Item and collection
' change handlers set each item's ObjectCollectionState and raise HasChanges. The constructor
' attaches those handlers only after the initial load, and OnDispose detaches them. New, delete
' and save act on the collection and on the view's current item.
Imports System.Collections.Generic
Imports System.Collections.Specialized
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.Windows
Imports System.Windows.Data
Imports BelreNo
Imports WelviNo

Partial Public Class WC_CE_CreditTypesViewModel
    Inherits WC_ViewModelBase

#Region " Private Variables "
    ''' <summary>
    ''' The view source below wraps this same instance, so adds and removes show up in the view.
    ''' </summary>
    Private mobj_CE_CreditTypeCollection As New ObservableCollection(Of WC_CE_CreditType)
    Private mobj_CE_CreditTypeCollectionViewSource As New CollectionViewSource
    Private mobj_CE_CreditTypeManager As New WC_CE_CreditTypeManager
    Private mbol_HasChanges As Boolean = False

#End Region

#Region " Public Properties "
    ''' <summary>
    ''' The view's current item is the row that the single-item delete acts on.
    ''' </summary>
    Public ReadOnly Property CE_CreditTypeCollectionView() As CollectionView
        Get
            Return CType(mobj_CE_CreditTypeCollectionViewSource.View, CollectionView)
        End Get
    End Property

    Public ReadOnly Property SaveCommand() As WC_RelayCommand
        Get
            ' Created on first access and cached, so every caller gets the same command; CanSave
            ' always allows it.
            If mobj_SaveCommand Is Nothing Then
                Dim obj_Command As New WC_RelayCommand(AddressOf SaveCommandMethod, AddressOf CanSave)
                mobj_SaveCommand = obj_Command
            End If
            Return mobj_SaveCommand
        End Get
    End Property

    Public ReadOnly Property NewCommand() As WC_RelayCommand
        Get
            If mobj_NewCommand Is Nothing Then
                Dim obj_Command As New WC_RelayCommand(AddressOf NewCommandMethod, AddressOf CanNew)
                mobj_NewCommand = obj_Command
            End If
            Return mobj_NewCommand
        End Get
    End Property
    Public ReadOnly Property DeleteCommand() As WC_RelayCommand
        Get
            If mobj_DeleteCommand Is Nothing Then
                Dim obj_Command As New WC_RelayCommand(AddressOf DeleteCommandMethod, AddressOf CanDelete)
                mobj_DeleteCommand = obj_Command
            End If
            Return mobj_DeleteCommand
        End Get
    End Property

    Public ReadOnly Property SelectionChangedCommand(ByVal sender As Object, ByVal e As RoutedEventArgs) As WC_RelayCommand
        Get
            If mobj_SelectionChangedCommand Is Nothing Then
                Dim obj_Command As New WC_RelayCommand(AddressOf DeleteCommandMethod, AddressOf CanDelete)
                mobj_SelectionChangedCommand = obj_Command
            End If
            Return mobj_SelectionChangedCommand
        End Get
    End Property

    ''' <summary>
    ''' Set by the change handlers and cleared after a save; the setter raises the notification even
    ''' when the value is unchanged.
    ''' </summary>
    Public Property HasChanges() As Boolean
        Get
            Return mbol_HasChanges
        End Get
        Set(ByVal value As Boolean)
            mbol_HasChanges = value
            Me.OnPropertyChanged("HasChanges")
        End Set
    End Property

#End Region

#Region " Constructors "
    Public Sub New()
        ' The collection is filled before CollectionChanged is attached, so these adds are not
        ' marked Added and do not set HasChanges.
        For Each obj_item In Me.mobj_CE_CreditTypeManager.GetCE_CreditTypeList
            Me.mobj_CE_CreditTypeCollection.Add(obj_item)
        Next obj_item
        AddHandler Me.mobj_CE_CreditTypeCollection.CollectionChanged, AddressOf CollectionChanged
        For Each obj_item In Me.mobj_CE_CreditTypeCollection
            ' Only items present now get this handler; edits to them mark them Modified.
            AddHandler obj_item.PropertyChanged, AddressOf PropertyValueChanged
        Next

        Me.mobj_CE_CreditTypeCollectionViewSource.Source = Me.mobj_CE_CreditTypeCollection
        'move to the first record
        If Me.mobj_CE_CreditTypeCollection.Count > 0 Then
            ' Skipped on an empty list, which leaves no current item, so Delete does nothing until
            ' a row exists.
            Me.CE_CreditTypeCollectionView.MoveCurrentToFirst()
        End If
    End Sub

    Protected Overrides Sub OnDispose()
        For Each obj_item In Me.mobj_CE_CreditTypeCollection
            ' Removing the handlers leaves the items and the collection with no reference back to
            ' this view model.
            RemoveHandler obj_item.PropertyChanged, AddressOf PropertyValueChanged
        Next
        RemoveHandler Me.mobj_CE_CreditTypeCollection.CollectionChanged, AddressOf CollectionChanged
        Me.mobj_CE_CreditTypeManager = Nothing
    End Sub
#End Region

#Region " Public Methods "
    Public Sub SaveCommandMethod()
        ' Sends a snapshot of every row, changed or not, each carrying its ObjectCollectionState.
        ' HasChanges is cleared only after Save returns, so an exception leaves it True.
        Me.mobj_CE_CreditTypeManager.Save(Me.mobj_CE_CreditTypeCollection.ToList)
        Me.HasChanges = False
    End Sub
    Private Function CanSave() As Boolean
        Return True
    End Function

    Public Sub NewCommandMethod()
        Dim obj_CE_CreditType As New WC_CE_CreditType
        ' Stamped with the current user's name. The Add below raises CollectionChanged, which
        ' marks the item Added and sets HasChanges, and moving to last makes it the current row.
        obj_CE_CreditType.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username
        mobj_CE_CreditTypeCollection.Add(obj_CE_CreditType)
        CE_CreditTypeCollectionView.MoveCurrentToLast()
    End Sub
    Private Function CanNew() As Boolean
        Return True
    End Function

    Public Sub DeleteCommandMethod()
        If Me.CE_CreditTypeCollectionView.CurrentItem IsNot Nothing Then
            Dim obj_CE_CreditType = CType(Me.CE_CreditTypeCollectionView.CurrentItem, WC_CE_CreditType)
            Me.mobj_CE_CreditTypeManager.Delete(obj_CE_CreditType, Nothing, Nothing)
            mobj_CE_CreditTypeCollection.Remove(obj_CE_CreditType)
        End If
    End Sub
    Public Sub DeleteCommandMethod(ByVal objList As List(Of WC_CE_CreditType))
        ' Each listed item is sent to the manager, even one not in the collection; for such an
        ' item Remove just returns False.
        For Each obj_CE_CreditType In objList
            Me.mobj_CE_CreditTypeManager.Delete(obj_CE_CreditType, Nothing, Nothing)
            mobj_CE_CreditTypeCollection.Remove(obj_CE_CreditType)
        Next
    End Sub

    Private Function CanDelete() As Boolean
        Return True
    End Function


#End Region

#Region " Private Methods "
    Private Sub PropertyValueChanged(sender As Object, e As PropertyChangedEventArgs)
        Dim obj_CE_CreditType As WC_CE_CreditType = CType(sender, WC_CE_CreditType)
        ' Any property change marks the item Modified, selection flags included.
        obj_CE_CreditType.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Modified
        ' Compared lowercased and trimmed, so "ObjectIsSelected" in any casing leaves HasChanges
        ' alone and selecting a row is not an unsaved edit.
        If e.PropertyName.ToLower.Trim <> "objectisselected" Then
            HasChanges = True
        End If
    End Sub
    Private Sub CollectionChanged(Sender As Object, e As NotifyCollectionChangedEventArgs)
        ' NewItems is Nothing for actions such as Reset, which are ignored.
        If e.NewItems IsNot Nothing Then
            For Each obj_CE_CreditType As WC_CE_CreditType In e.NewItems
                Select Case e.Action
                    Case NotifyCollectionChangedAction.Add
                        obj_CE_CreditType.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added
                        HasChanges = True
                    Case NotifyCollectionChangedAction.Remove
                        obj_CE_CreditType.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Removed
                        HasChanges = True
                End Select
            Next
        End If
    End Sub


#End Region

End Class
