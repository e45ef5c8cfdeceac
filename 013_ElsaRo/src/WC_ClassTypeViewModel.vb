' Loads class-type records into an observable collection and exposes them to a WPF view through a
' CollectionViewSource, with relay commands for save, new and delete. The constructor fills the
' collection before attaching a CollectionChanged handler and per-item PropertyChanged handlers.
' Those handlers then stamp each item's ObjectCollectionState and raise HasChanges. Save passes
' the whole list to the manager and clears the flag. OnDispose detaches the handlers and drops the
' manager.
Imports WelviNo
Imports System.ComponentModel
Imports System.Collections.ObjectModel
Imports System.Collections.Specialized
Imports System.Windows.Data

Partial Public Class WC_ClassTypeViewModel
    Inherits WC_ViewModelBase

    ''' <summary>
    ''' This is the list that is saved and change-tracked.
    ''' </summary>
    Private mobj_ClassTypeCollection As New ObservableCollection(Of WC_ClassType)

    Private mobj_ClassTypeCollectionViewSource As New CollectionViewSource

    Private mobj_ClassTypeManager As New BelreNo.WC_ClassTypeManager

    Private mbol_HasChanges As Boolean = False
    Private mstr_KBURL As String = ""
    Private mstr_InfoText As String = ""

    Public ReadOnly Property ClassTypeCollectionView As CollectionView
        Get
            ' The view exists once New assigns Source; the cast exposes currency members such as
            ' CurrentItem.
            Return CType(mobj_ClassTypeCollectionViewSource.View, CollectionView)
        End Get
    End Property

    ''' <summary>
    ''' The command is created lazily and reused; CanSave returns True, so it is always enabled.
    ''' </summary>
    Public ReadOnly Property SaveCommand As WC_RelayCommand
        Get
            If mobj_SaveCommand Is Nothing Then
                Dim objExecute As Action(Of Object) = Sub(param) SaveCommandMethod()
                mobj_SaveCommand = New WC_RelayCommand(objExecute, Function(param) CanSave())
            End If
            Return mobj_SaveCommand
        End Get
    End Property

    Public ReadOnly Property NewCommand As WC_RelayCommand
        Get
            If mobj_NewCommand Is Nothing Then
                Dim objExecute As Action(Of Object) = Sub(param) NewCommandMethod()
                mobj_NewCommand = New WC_RelayCommand(objExecute, Function(param) CanNew())
            End If
            Return mobj_NewCommand
        End Get
    End Property

    Public ReadOnly Property DeleteCommand As WC_RelayCommand
        Get
            If mobj_DeleteCommand Is Nothing Then
                ' The command parameter must be a List(Of WC_ClassType); the parameterless delete
                ' overload is not reached from this command.
                Dim objExecute As Action(Of Object) = Sub(param) DeleteCommandMethod(CType(param, List(Of WC_ClassType)))
                mobj_DeleteCommand = New WC_RelayCommand(objExecute, Function(param) CanDelete())
            End If
            Return mobj_DeleteCommand
        End Get
    End Property

    Public Property HasChanges As Boolean
        Get
            Return mbol_HasChanges
        End Get
        Set(value As Boolean)
            mbol_HasChanges = value
            OnPropertyChanged("HasChanges")
        End Set
    End Property

    Public Property KBURL As String
        Get
            Return mstr_KBURL
        End Get
        Set(value As String)
            mstr_KBURL = value
            OnPropertyChanged("KBURL")
        End Set
    End Property
    Public Property InfoText As String
        Get
            Return mstr_InfoText
        End Get
        Set(value As String)
            mstr_InfoText = value
            OnPropertyChanged("InfoText")
        End Set
    End Property

    Public Sub New()
        Dim objList As List(Of WC_ClassType)
        Dim objScr As WC_ClassType

        ' Items are added before the handler is attached, so loaded rows stay unmarked and
        ' HasChanges stays False.
        objList = mobj_ClassTypeManager.GetClassTypeList()
        For Each objScr In objList
            mobj_ClassTypeCollection.Add(objScr)
        Next

        AddHandler mobj_ClassTypeCollection.CollectionChanged, AddressOf CollectionChanged

        ' Only the loaded items are subscribed here; items created by NewCommandMethod are not
        ' subscribed by this loop.
        For Each objClassType In mobj_ClassTypeCollection
            AddHandler objClassType.PropertyChanged, AddressOf PropertyValueChanged
        Next

        mobj_ClassTypeCollectionViewSource.Source = mobj_ClassTypeCollection

        ' An empty list leaves the view with no current item.
        If mobj_ClassTypeCollection.Count > 0 Then
            ClassTypeCollectionView.MoveCurrentToFirst()
        End If
    End Sub

    Protected Overrides Sub OnDispose()
        For Each objClassType In mobj_ClassTypeCollection
            ' Detaching the delegates attached in New releases the items' references to this view
            ' model.
            RemoveHandler objClassType.PropertyChanged, AddressOf PropertyValueChanged
        Next

        RemoveHandler mobj_ClassTypeCollection.CollectionChanged, AddressOf CollectionChanged

        ' The save and delete methods require the manager, so they must not run after disposal.
        mobj_ClassTypeManager = Nothing
    End Sub

    Public Sub SaveCommandMethod()
        mobj_ClassTypeManager.Save(mobj_ClassTypeCollection.ToList)
        ' If Save throws, this line is skipped and HasChanges stays True.
        HasChanges = False
    End Sub

    Public Function CanSave() As Boolean
        Return True
    End Function

    Public Sub NewCommandMethod()
        Dim objClassType As New WC_ClassType
        ' Adding raises CollectionChanged, which marks the row Added and sets HasChanges before
        ' the row becomes current.
        mobj_ClassTypeCollection.Add(objClassType)
        ClassTypeCollectionView.MoveCurrentToLast()
    End Sub

    Public Function CanNew() As Boolean
        Return True
    End Function

    Public Sub DeleteCommandMethod()
        If (ClassTypeCollectionView.CurrentItem IsNot Nothing) Then
            Dim objClassType As WC_ClassType = ClassTypeCollectionView.CurrentItem
            ' The manager delete runs before removal; removal then marks the item Removed and sets
            ' HasChanges True through CollectionChanged.
            mobj_ClassTypeManager.Delete(objClassType)
            mobj_ClassTypeCollection.Remove(objClassType)
        End If
    End Sub

    Public Sub DeleteCommandMethod(ByVal objList As List(Of WC_ClassType))
        For Each objClassType As WC_ClassType In objList
            mobj_ClassTypeManager.Delete(objClassType)
            mobj_ClassTypeCollection.Remove(objClassType)
        Next
    End Sub

    Public Function CanDelete() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Every property change marks the item Modified, but a change to ObjectIsSelected, in any
    ''' casing, does not set HasChanges.
    ''' </summary>
    Private Sub PropertyValueChanged(sender As Object, e As PropertyChangedEventArgs)
        Dim objClassType As WC_ClassType = sender

        objClassType.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Modified
        If (e.PropertyName.ToLower.Trim <> "objectisselected") Then
            HasChanges = True
        End If
    End Sub

    ''' <summary>
    ''' An Add reaches the NewItems branch and a Remove the OldItems branch; Replace and Reset match
    ''' no case and change nothing.
    ''' </summary>
    Private Sub CollectionChanged(Sender As Object, e As NotifyCollectionChangedEventArgs)
        If (e.NewItems IsNot Nothing) Then
            For Each objClassType As WC_ClassType In e.NewItems
                Select Case e.Action
                    Case NotifyCollectionChangedAction.Add
                        objClassType.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added
                        HasChanges = True
                    Case NotifyCollectionChangedAction.Remove
                        objClassType.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Removed
                        HasChanges = True
                End Select
            Next
        ElseIf (e.OldItems IsNot Nothing) Then
            For Each objClassType As WC_ClassType In e.OldItems
                Select Case e.Action
                    Case NotifyCollectionChangedAction.Add
                        objClassType.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added
                        HasChanges = True
                    Case NotifyCollectionChangedAction.Remove
                        objClassType.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Removed
                        HasChanges = True
                End Select
            Next
        End If
    End Sub
End Class
