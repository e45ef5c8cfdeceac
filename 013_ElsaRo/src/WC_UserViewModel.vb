' Backs a user-editing screen. Users loaded from the manager fill an observable collection, which
' a CollectionViewSource exposes for binding, and the New, Save and Delete commands edit that
' collection and call the manager. Collection events and each loaded user's property events set
' that user's collection state and raise HasChanges, which Save clears after handing the whole
' collection to the manager. The constructor attaches the handlers and OnDispose detaches them.
Imports System.Collections.ObjectModel
Imports System.Collections.Specialized
Imports System.ComponentModel
Imports BelreNo
Imports WelviNo

Partial Public Class WC_UserViewModel
    Inherits WC_ViewModelBase
#Region "_____________Private_Members______________"
    Private mobj_UsersCollection As New ObservableCollection(Of WC_User)
    Private mobj_UsersCollectionViewSource As New System.Windows.Data.CollectionViewSource
    ' Managers
    Private mobj_UsersManager As New WC_UserManager
    ''' <summary>
    ''' Set by collection edits and by item edits other than selection toggles, and reset to False
    ''' only by Save.
    ''' </summary>
    Dim mbol_HasChanges As Boolean = False
#End Region
#Region "Public Properties"
    ''' <summary>Forms current datasource/view</summary>
    Public ReadOnly Property UsersCollectionView As System.Windows.Data.CollectionView
        Get
            Return Me.mobj_UsersCollectionViewSource.View
        End Get
    End Property
    ''' <summary>
    ''' Created on the first read and reused afterwards, as are the New and Delete commands; CanSave
    ''' always returns True, so the command is never disabled.
    ''' </summary>
    Public ReadOnly Property SaveCommand() As WC_RelayCommand
        Get
            If Me.mobj_SaveCommand Is Nothing Then
                Me.mobj_SaveCommand =
                    New WC_RelayCommand(
                        Sub() Me.SaveCommandMethod,
                        Function(param) Me.CanSave)
            End If
            Return Me.mobj_SaveCommand
        End Get
    End Property
    Public ReadOnly Property NewCommand() As WC_RelayCommand
        Get
            If Me.mobj_NewCommand Is Nothing Then
                Me.mobj_NewCommand =
                    New WC_RelayCommand(
                        Sub() Me.NewCommandMethod,
                        Function(param) Me.CanNew)
            End If
            Return Me.mobj_NewCommand
        End Get
    End Property
    Public ReadOnly Property DeleteCommand() As WC_RelayCommand
        Get
            If Me.mobj_DeleteCommand Is Nothing Then
                Me.mobj_DeleteCommand =
                    New WC_RelayCommand(
                        Sub() Me.DeleteCommandMethod,
                        Function(param) Me.CanDelete)
            End If
            Return Me.mobj_DeleteCommand
        End Get
    End Property
    Public Property HasChanges() As Boolean
        Get
            Return Me.mbol_HasChanges
        End Get
        Set(value As Boolean)
            Me.mbol_HasChanges = value
            ' Raised on every set, even when the value does not change.
            OnPropertyChanged("HasChanges")
        End Set
    End Property
    Dim mstr_KBURL As String = ""
    Public Property KBURL() As String
        Get
            Return Me.mstr_KBURL
        End Get
        Set(value As String)
            Me.mstr_KBURL = value
            OnPropertyChanged("KBURL")
            ' HasKBArticle is derived from KBURL, so its notification is raised here as well; for
            ' example, setting KBURL to "" makes HasKBArticle False.
            OnPropertyChanged("HasKBArticle")
        End Set
    End Property
    Public ReadOnly Property HasKBArticle As Boolean
        Get
            If String.IsNullOrEmpty(Me.mstr_KBURL) Then
                Return False
            Else
                Return True
            End If
        End Get
    End Property
    Dim mstr_InfoText As String = ""
    Public Property InfoText() As String
        Get
            Return Me.mstr_InfoText
        End Get
        Set(value As String)
            Me.mstr_InfoText = value
            OnPropertyChanged("InfoText")
        End Set
    End Property
#End Region
#Region "Initialize & Dispose"
    Public Sub New()
        Dim lst_Users As List(Of WC_User)
        Dim obj_User As WC_User

        lst_Users = mobj_UsersManager.GetUsersList()
        For Each obj_User In lst_Users
            mobj_UsersCollection.Add(obj_User)
        Next
        ' Subscribed only after the loaded users are added, so loading neither marks them Added
        ' nor sets HasChanges.
        AddHandler mobj_UsersCollection.CollectionChanged, AddressOf CollectionChanged
        For Each obj_User In mobj_UsersCollection
            ' Only users present at construction get this handler, and OnDispose detaches it from
            ' whatever the collection holds at that time.
            AddHandler obj_User.PropertyChanged, AddressOf PropertyValueChanged
        Next

        Me.mobj_UsersCollectionViewSource.Source = mobj_UsersCollection

        ' Skipped for an empty list, which leaves the view with no current item.
        If Me.mobj_UsersCollection.Count > 0 Then
            Me.UsersCollectionView.MoveCurrentToFirst()
        End If

    End Sub

    Protected Overrides Sub OnDispose()
        'Disconnect from property changes in collection:
        Dim obj_User As WC_User
        For Each obj_User In Me.mobj_UsersCollection
            RemoveHandler obj_User.PropertyChanged, AddressOf PropertyValueChanged
        Next
        RemoveHandler mobj_UsersCollection.CollectionChanged, AddressOf CollectionChanged
        ' After this, Save and Delete have no manager to call.
        mobj_UsersManager = Nothing

    End Sub
#End Region
#Region "Command Methods"
    '###################Save Command######################
    Public Sub SaveCommandMethod()
        ' Users removed by Delete are already gone from this collection, and their removal went
        ' through the manager's Delete call instead.
        Me.mobj_UsersManager.Save(Me.mobj_UsersCollection)
        Me.HasChanges = False
    End Sub
    Public Function CanSave() As Boolean
        Return True
    End Function
    '#########################New Command#################
    Public Sub NewCommandMethod()
        Dim obj_User As New WC_User
        With obj_User
            .DateChanged = Date.Today
            .DateCreated = Date.Today
        End With
        ' Raises a CollectionChanged Add, which marks the user Added and sets HasChanges before
        ' the view moves to it.
        Me.mobj_UsersCollection.Add(obj_User)
        Me.UsersCollectionView.MoveCurrentToLast()
    End Sub
    Public Function CanNew() As Boolean
        Return True
    End Function
    '#########################Delete Command##############
    Public Sub DeleteCommandMethod()
        Dim obj_User As WC_User
        ' ToList copies the collection, so removing users inside the loop does not alter the
        ' sequence being iterated.
        For Each obj_User In WC_DataStructureBase.GetObjectsFlaggedAsSelected(mobj_UsersCollection.ToList)
            Me.mobj_UsersManager.Delete(obj_User, Nothing, Nothing)
            ' Raises a Remove change, which marks this user Removed and sets HasChanges.
            Me.mobj_UsersCollection.Remove(obj_User)
        Next
    End Sub
    Public Function CanDelete() As Boolean
        Return True
    End Function
#End Region
#Region "Event handlers"
    Private Sub PropertyValueChanged(ByVal sender As Object, ByVal e As PropertyChangedEventArgs)
        ' Any property change, including selection, marks the user Modified and overwrites any
        ' earlier state.
        CType(sender, WC_User).ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Modified
        ' The name is lowercased and trimmed before the comparison, so a selection toggle in any
        ' casing leaves HasChanges untouched.
        If e.PropertyName.ToLower.Trim <> "objectisselected" Then
            Me.HasChanges = True
        End If
    End Sub
    Private Sub CollectionChanged(ByVal Sender As Object, ByVal e As NotifyCollectionChangedEventArgs)
        ' An Add change carries its items in NewItems and lands here, while a Remove carries them
        ' only in OldItems and lands in the second branch. A Replace has NewItems but matches no
        ' case, and a Reset, such as one raised by Clear, has neither list, so neither marks
        ' anything.
        If e.NewItems IsNot Nothing Then
            Dim obj_NewItem As WC_User
            For Each obj_NewItem In e.NewItems
                Select Case e.Action
                    Case Specialized.NotifyCollectionChangedAction.Add
                        obj_NewItem.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added
                        Me.HasChanges = True
                    Case Specialized.NotifyCollectionChangedAction.Remove
                        obj_NewItem.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Removed
                        Me.HasChanges = True
                End Select
            Next
        ElseIf Not e.OldItems Is Nothing Then
            Dim obj_OldItem As WC_User
            For Each obj_OldItem In e.OldItems
                Select Case e.Action
                    Case Specialized.NotifyCollectionChangedAction.Add
                        obj_OldItem.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added
                        Me.HasChanges = True
                    Case Specialized.NotifyCollectionChangedAction.Remove
                        obj_OldItem.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Removed
                        Me.HasChanges = True
                End Select
            Next
        End If
    End Sub

#End Region
End Class
