' Loads payment types from WC_PaymentTypesManager into an observable collection shown through a
' CollectionView. It tracks edits per item with ObjectCollectionState and overall with an IsDirty
' flag. Handlers for item and collection changes are attached after the initial load and detached
' in OnDispose. Saving asks for confirmation and is allowed only on the internal corporate
' database. New and delete act on the collection and the view's current item.
Imports System.Collections.ObjectModel
Imports System.Collections.Specialized
Imports System.ComponentModel
Imports System.Windows
Imports System.Windows.Data
Imports BelreNo
Imports WelviNo

Partial Public Class WC_PaymentTypesViewModel
    Inherits WC_ViewModelBase

#Region " Private Variables "
    ''' <summary>
    ''' The view source wraps this same instance, so adds and removes appear in the view.
    ''' </summary>
    Private mobj_PaymentTypesCollection As New ObservableCollection(Of WC_PaymentTypes)
    Private mobj_PaymentTypesCollectionViewSource As New CollectionViewSource
    Private mobj_PaymentTypesManager As New WC_PaymentTypesManager
    ''' <summary>
    ''' Set by the change handlers and cleared after a confirmed save.
    ''' </summary>
    Private mbol_IsDirty As Boolean = False

#End Region

#Region " Public Properties "
    Public ReadOnly Property PaymentTypesCollectionView() As CollectionView
        Get
            Return CType(Me.mobj_PaymentTypesCollectionViewSource.View, CollectionView)
        End Get
    End Property

    Public ReadOnly Property SaveCommand() As WC_RelayCommand
        Get
            ' Built once on first access and cached; CanSave supplies the can-execute check.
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
    ''' Raises no change notification, so a bound control does not refresh when this flips.
    ''' </summary>
    Public Property IsDirty() As Boolean
        Get
            Return Me.mbol_IsDirty
        End Get
        Set(ByVal value As Boolean)
            Me.mbol_IsDirty = value
        End Set
    End Property


#End Region

#Region " Constructors "
    Public Sub New()
        ' Filled before CollectionChanged is attached, so loaded rows are not marked Added and
        ' IsDirty stays False.
        For Each obj_item In Me.mobj_PaymentTypesManager.GetPaymentTypesList
            Me.mobj_PaymentTypesCollection.Add(obj_item)
        Next obj_item
        AddHandler Me.mobj_PaymentTypesCollection.CollectionChanged, AddressOf CollectionChanged
        For Each obj_item In Me.mobj_PaymentTypesCollection
            ' Only items loaded here get this handler.
            AddHandler obj_item.PropertyChanged, AddressOf PropertyValueChanged
        Next

        Me.mobj_PaymentTypesCollectionViewSource.Source = Me.mobj_PaymentTypesCollection
        'move to the first record
        If Me.mobj_PaymentTypesCollection.Count > 0 Then
            ' Gives the view a current item for Delete; an empty list leaves none.
            Me.PaymentTypesCollectionView.MoveCurrentToFirst()
        End If
    End Sub

    Protected Overrides Sub OnDispose()
        For Each obj_item In Me.mobj_PaymentTypesCollection
            RemoveHandler obj_item.PropertyChanged, AddressOf PropertyValueChanged
        Next
        RemoveHandler Me.mobj_PaymentTypesCollection.CollectionChanged, AddressOf CollectionChanged
        ' Handlers are detached so the items and the collection keep no reference to this view
        ' model.
        Me.mobj_PaymentTypesManager = Nothing
    End Sub
#End Region

#Region " Private Methods "
    Private Sub SaveCommandMethod()
        Dim objResult = DisplayDialog(WC_ViewModelBase.DialogPrompts.YesNo, "Are you sure you want to save this " + "credit type?", "Confirmation")
        ' Any answer other than Yes returns before saving, leaving IsDirty as it was.
        If objResult <> WC_ViewModelBase.DialogResult.Yes Then
            Exit Sub
        End If

        ' Sends every row with its ObjectCollectionState as one list; IsDirty clears only after
        ' Save returns.
        Me.mobj_PaymentTypesManager.Save(Me.mobj_PaymentTypesCollection.ToList)
        Me.IsDirty = False
    End Sub

    Private Function CanSave() As Boolean
        ' True only when the utility reports the internal corporate database; elsewhere the save
        ' command's can-execute check is False.
        If BelreNo.WC_WelraNoUtilities.IsInternalCorpDatabase Then
            Return True
        End If
        Return False
    End Function

    Private Sub NewCommandMethod()
        ' Adding raises CollectionChanged, which marks the new item Added and sets IsDirty; the
        ' new item then becomes the current row. ChangedBy is not set here.
        Dim obj_PaymentTypes As New WC_PaymentTypes()
        Me.mobj_PaymentTypesCollection.Add(obj_PaymentTypes)
        Me.PaymentTypesCollectionView.MoveCurrentToLast()
    End Sub
    Private Function CanNew() As Boolean
        Return True
    End Function

    Private Sub DeleteCommandMethod()
        If MessageBox.Show("Are you sure you want to delete this?") = MessageBoxResult.Yes Then
            ' With no current item, nothing is deleted.
            If Me.PaymentTypesCollectionView.CurrentItem IsNot Nothing Then
                Dim obj_PaymentTypes = CType(Me.PaymentTypesCollectionView.CurrentItem, WC_PaymentTypes)
                ' Deleted through the manager before being removed from the collection.
                Me.mobj_PaymentTypesManager.Delete(obj_PaymentTypes, Nothing, Nothing)
                mobj_PaymentTypesCollection.Remove(obj_PaymentTypes)
            End If
        End If
    End Sub
    Private Function CanDelete() As Boolean
        Return True
    End Function

    Private Sub PropertyValueChanged(sender As Object, e As PropertyChangedEventArgs)
        Dim obj_PaymentTypes As WC_PaymentTypes = CType(sender, WC_PaymentTypes)
        ' Every property change, selection flags included, marks the item Modified and sets
        ' IsDirty.
        obj_PaymentTypes.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Modified
        IsDirty = True
    End Sub
    Private Sub CollectionChanged(Sender As Object, e As NotifyCollectionChangedEventArgs)
        ' NewItems is Nothing for actions such as Reset, which are ignored.
        If e.NewItems IsNot Nothing Then
            For Each obj_PaymentTypes As WC_PaymentTypes In e.NewItems
                Select Case e.Action
                    Case NotifyCollectionChangedAction.Add
                        obj_PaymentTypes.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added
                        IsDirty = True
                    Case NotifyCollectionChangedAction.Remove
                        obj_PaymentTypes.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Removed
                        IsDirty = True
                End Select
            Next
        End If
    End Sub


#End Region

End Class
