' Holds the job applications fetched from WC_JobApplicationManager in an observable collection and
' exposes them through a CollectionView whose current item the delete command can act on.
' Collection events stamp each application Added or Removed, item property changes stamp it
' Modified, and either kind raises HasChanges. SaveCommandMethod hands the whole list back to the
' manager and clears the flag. Event handlers are wired only after the initial load and removed in
' OnDispose.
#Region " Imports "

Imports System.ComponentModel
Imports System.Collections.ObjectModel
Imports System.Collections.Specialized
Imports WelviNo
Imports BelreNo
Imports System.Windows.Data

#End Region ' Imports

Partial Public Class WC_JobApplicationViewModel
    Inherits WC_ViewModelBase

#Region " Member Variables "

    ''' <summary>
    ''' This is the Source of the view source below. Adding and removing here drives the change
    ''' tracking in CollectionChanged.
    ''' </summary>
    Private mobj_JobApplicationsCollection As New ObservableCollection(Of WC_JobApplication)
    Private mobj_JobApplicationsCollectionViewSource As New CollectionViewSource
    Private mobj_JobApplicationsManager As New WC_JobApplicationManager()
    ''' <summary>
    ''' The item and collection handlers set this to True, and a successful SaveCommandMethod sets
    ''' it back to False.
    ''' </summary>
    Private mbol_HasChanges As Boolean = False
    Private mstr_KBURL As String = ""
    Private mstr_InfoText As String = ""

#End Region 'Member Variables

#Region " Properties "

    ''' <summary>
    ''' The view reflects the collection's order and tracks the current item that the parameterless
    ''' DeleteCommandMethod acts on.
    ''' </summary>
    Public ReadOnly Property JobApplicationsCollectionView As CollectionView
        Get
            Return Me.mobj_JobApplicationsCollectionViewSource.View
        End Get
    End Property

#Region " Commands "

    ''' <summary>
    ''' The first access creates and stores the relay command, and CanSave returning True keeps it
    ''' always executable.
    ''' </summary>
    Public ReadOnly Property SaveCommand As WC_RelayCommand
        Get
            If Me.mobj_SaveCommand Is Nothing Then
                Me.mobj_SaveCommand = New WC_RelayCommand(AddressOf Me.SaveCommandMethod, AddressOf Me.CanSave)
            End If

            Return Me.mobj_SaveCommand
        End Get
    End Property

    Public ReadOnly Property NewCommand As WC_RelayCommand
        Get
            If Me.mobj_NewCommand Is Nothing Then
                Me.mobj_NewCommand = New WC_RelayCommand(AddressOf Me.NewCommandMethod, AddressOf Me.CanNew)
            End If

            Return Me.mobj_NewCommand
        End Get
    End Property

    Public ReadOnly Property DeleteCommand As WC_RelayCommand
        Get
            If Me.mobj_DeleteCommand Is Nothing Then
                Me.mobj_DeleteCommand = New WC_RelayCommand(AddressOf Me.DeleteCommandMethod, AddressOf Me.CanDelete)
            End If

            Return Me.mobj_DeleteCommand
        End Get
    End Property

#End Region 'Commands

    ''' <summary>
    ''' PropertyChanged fires on each set whether or not the value differs, so bound save indicators
    ''' refresh.
    ''' </summary>
    Public Property HasChanges As Boolean
        Get
            Return Me.mbol_HasChanges
        End Get
        Set(value As Boolean)
            Me.mbol_HasChanges = value
            OnPropertyChanged("HasChanges")
        End Set
    End Property

    Public Property KBURL As String
        Get
            Return Me.mstr_KBURL
        End Get
        Set(value As String)
            Me.mstr_KBURL = value
            OnPropertyChanged("KBURL")
        End Set
    End Property

    Public Property InfoText As String
        Get
            Return Me.mstr_InfoText
        End Get
        Set(value As String)
            Me.mstr_InfoText = value
            OnPropertyChanged("InfoText")
        End Set
    End Property

#End Region 'Properties

#Region " Constructors "

    Public Sub New()
        ' An empty Integer list is passed to GetJobApplicationsList. How the manager interprets it
        ' is decided inside the manager.
        Dim objList As New List(Of Integer)

        For Each objJobApplication In mobj_JobApplicationsManager.GetJobApplicationsList(objList)
            mobj_JobApplicationsCollection.Add(objJobApplication)
        Next

        ' Hooked only after the load loop, so the fetched applications are not stamped Added and
        ' HasChanges stays False after construction.
        AddHandler mobj_JobApplicationsCollection.CollectionChanged, AddressOf CollectionChanged
        'Add the PropertyChanged event of each job application
        For Each objJobApplication In mobj_JobApplicationsCollection
            ' Only applications present now are subscribed. An application added later by
            ' NewCommandMethod raises no PropertyValueChanged for its edits.
            AddHandler objJobApplication.PropertyChanged, AddressOf Me.PropertyValueChanged
        Next

        ' Assigning Source creates the view, so JobApplicationsCollectionView is usable from this
        ' line on.
        mobj_JobApplicationsCollectionViewSource.Source = mobj_JobApplicationsCollection

        If Me.mobj_JobApplicationsCollection.Count > 0 Then
            Me.JobApplicationsCollectionView.MoveCurrentToFirst()
        End If
    End Sub

#End Region 'Constructors

#Region " Destructors "

    ''' <summary>
    ''' Detaches the same handlers the constructor attached so the collection and its items no
    ''' longer reference this view model, then drops the manager.
    ''' </summary>
    Protected Overrides Sub OnDispose()
        'Remove the PropertyChanged event of each object
        For Each objItem In mobj_JobApplicationsCollection
            RemoveHandler objItem.PropertyChanged, AddressOf Me.PropertyValueChanged
        Next
        RemoveHandler mobj_JobApplicationsCollection.CollectionChanged, AddressOf Me.CollectionChanged
        mobj_JobApplicationsManager = Nothing
    End Sub

#End Region 'Destructors

#Region " Commands "

    ''' <summary>
    ''' The manager receives a list copy of the current collection, and removed applications are
    ''' already gone from it. HasChanges resets only if Save returns normally.
    ''' </summary>
    Public Sub SaveCommandMethod()
        mobj_JobApplicationsManager.Save(mobj_JobApplicationsCollection.ToList())
        Me.HasChanges = False
    End Sub

    Public Function CanSave() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' The Add raises CollectionChanged, which stamps the new application Added and sets
    ''' HasChanges. MoveCurrentToLast makes it current.
    ''' </summary>
    Public Sub NewCommandMethod()
        Dim objJobApplication As New WC_JobApplication()
        Me.mobj_JobApplicationsCollection.Add(objJobApplication)
        Me.JobApplicationsCollectionView.MoveCurrentToLast()
    End Sub

    Public Function CanNew() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Deletes the view's current item. When nothing is current, it does nothing.
    ''' </summary>
    Public Sub DeleteCommandMethod()
        If Me.JobApplicationsCollectionView.CurrentItem IsNot Nothing Then
            Dim objJobApplication As WC_JobApplication = Me.JobApplicationsCollectionView.CurrentItem
            mobj_JobApplicationsManager.Delete(objJobApplication, Nothing, Nothing)
            ' Removing raises CollectionChanged, which stamps the application Removed and sets
            ' HasChanges to True even though the manager has already deleted it.
            Me.mobj_JobApplicationsCollection.Remove(objJobApplication)
        End If
    End Sub
    ''' <summary>
    ''' Each listed application is deleted through the manager and then removed from the collection,
    ''' in that order. Items not in the collection are still passed to the manager.
    ''' </summary>
    Public Sub DeleteCommandMethod(objList As List(Of WC_JobApplication))
        For Each objJobApplication In objList
            Me.mobj_JobApplicationsManager.Delete(objJobApplication, Nothing, Nothing)
            Me.mobj_JobApplicationsCollection.Remove(objJobApplication)
        Next
    End Sub


    Public Function CanDelete() As Boolean
        Return True
    End Function

#End Region 'Commands

#Region " Methods "

    ''' <summary>
    ''' Any property change stamps the application Modified, which turns an Added application into
    ''' Modified. HasChanges is skipped only for ObjectIsSelected, compared after lowering the case
    ''' and trimming.
    ''' </summary>
    Private Sub PropertyValueChanged(sender As Object, e As PropertyChangedEventArgs)
        Dim objJobApplication = DirectCast(sender, WC_JobApplication)
        objJobApplication.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Modified
        If e.PropertyName.ToLower.Trim <> "objectisselected" Then
            Me.HasChanges = True
        End If
    End Sub

    ''' <summary>
    ''' A removal's event has NewItems set to Nothing and the removed application in OldItems, so it
    ''' is handled by the ElseIf branch. Replace and Move events match no Case in the first branch,
    ''' and Reset supplies neither list, so those leave states untouched.
    ''' </summary>
    Private Sub CollectionChanged(Sender As Object, e As NotifyCollectionChangedEventArgs)
        If e.NewItems IsNot Nothing Then
            For Each item In e.NewItems
                Dim objJobApplication As WC_JobApplication = item
                Select Case e.Action
                    Case NotifyCollectionChangedAction.Add
                        objJobApplication.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added
                        Me.HasChanges = True
                    Case NotifyCollectionChangedAction.Remove
                        objJobApplication.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Removed
                        Me.HasChanges = True
                End Select
            Next
        ElseIf e.OldItems IsNot Nothing Then
            For Each item In e.OldItems
                Dim objJobApplication As WC_JobApplication = item
                Select Case e.Action
                    Case NotifyCollectionChangedAction.Add
                        objJobApplication.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added
                        Me.HasChanges = True
                    Case NotifyCollectionChangedAction.Remove
                        objJobApplication.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Removed
                        Me.HasChanges = True

                End Select
            Next
        End If

    End Sub

#End Region 'Methods

End Class
