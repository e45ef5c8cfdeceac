' Keeps an editable list of help videos that is loaded from WC_HelpVideoManager and exposed to the
' UI through a CollectionView with a current item. Add, remove and edit events on the collection
' and its items stamp each video's ObjectCollectionState and raise HasChanges. Save and delete go
' back to the same manager instance. The constructor has to fill the collection before it hooks
' the events, and OnDispose unhooks them again.
#Region " Imports "

Imports System.ComponentModel
Imports System.Collections.ObjectModel
Imports System.Collections.Specialized
Imports WelviNo
Imports BelreNo
Imports System.Windows.Data

#End Region ' Imports

Partial Public Class WC_HelpVideoViewModel
    Inherits WC_ViewModelBase

#Region " Member Variables "

    ''' <summary>
    ''' Both the view source and the change-tracking handlers read this collection, so items must be
    ''' added and removed here rather than through the view.
    ''' </summary>
    Private mobj_HelpVideoCollection As New ObservableCollection(Of WC_HelpVideo)
    Private mobj_HelpVideoCollectionViewSource As New CollectionViewSource
    Private mobj_HelpVideoManager As New WC_HelpVideoManager()
    ''' <summary>
    ''' Only the collection and item handlers set this to True, and only SaveCommandMethod resets
    ''' it.
    ''' </summary>
    Private mbol_HasChanges As Boolean = False
    Private mstr_KBURL As String = ""
    Private mstr_InfoText As String = ""

#End Region 'Member Variables

#Region " Properties "

    ''' <summary>
    ''' CollectionViewSource.View stays Nothing until the constructor assigns Source, so this
    ''' returns Nothing before that point.
    ''' </summary>
    Public ReadOnly Property HelpVideoCollectionView As CollectionView
        Get
            Return Me.mobj_HelpVideoCollectionViewSource.View
        End Get
    End Property

#Region " Commands "

    ''' <summary>
    ''' The command is built on first access and cached, so bindings share one instance, and because
    ''' CanSave always returns True it is never disabled.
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
    ''' The setter raises PropertyChanged on every assignment, including when the value is
    ''' unchanged.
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

    ''' <summary>
    ''' Loading comes before AddHandler, so the initial videos raise no CollectionChanged and are
    ''' neither marked Added nor counted as changes.
    ''' </summary>
    Public Sub New()
        For Each objHelpVideo In mobj_HelpVideoManager.GetAllHelpVideos()
            mobj_HelpVideoCollection.Add(objHelpVideo)
        Next

        AddHandler mobj_HelpVideoCollection.CollectionChanged, AddressOf CollectionChanged
        'Add the PropertyChanged event of each help video
        For Each objHelpVideo In mobj_HelpVideoCollection
            ' Only videos present at construction are subscribed, so edits to a video later added
            ' by NewCommandMethod do not reach PropertyValueChanged.
            AddHandler objHelpVideo.PropertyChanged, AddressOf Me.PropertyValueChanged
        Next

        mobj_HelpVideoCollectionViewSource.Source = mobj_HelpVideoCollection

        ' Guarded so that an empty list leaves the view with no current item.
        If Me.mobj_HelpVideoCollection.Count > 0 Then
            Me.HelpVideoCollectionView.MoveCurrentToFirst()
        End If
    End Sub

#End Region 'Constructors

#Region " Destructors "

    Protected Overrides Sub OnDispose()
        'Remove the PropertyChanged event of each object
        For Each objItem In mobj_HelpVideoCollection
            RemoveHandler objItem.PropertyChanged, AddressOf Me.PropertyValueChanged
        Next
        RemoveHandler mobj_HelpVideoCollection.CollectionChanged, AddressOf Me.CollectionChanged
        mobj_HelpVideoManager = Nothing
    End Sub

#End Region 'Destructors

#Region " Commands "

    ''' <summary>
    ''' The manager gets a snapshot of the current items, and videos already removed from the
    ''' collection are not in it. If Save throws, HasChanges stays True.
    ''' </summary>
    Public Sub SaveCommandMethod()
        mobj_HelpVideoManager.Save(mobj_HelpVideoCollection.ToList())
        Me.HasChanges = False
    End Sub

    Public Function CanSave() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Adding fires CollectionChanged, which marks the video Added and sets HasChanges.
    ''' MoveCurrentToLast then makes it the current item in the view.
    ''' </summary>
    Public Sub NewCommandMethod()
        Dim objHelpVideo As New WC_HelpVideo()
        Me.mobj_HelpVideoCollection.Add(objHelpVideo)
        Me.HelpVideoCollectionView.MoveCurrentToLast()
    End Sub

    Public Function CanNew() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' For each video, the manager delete runs first. The Remove that follows fires
    ''' CollectionChanged, which marks the video Removed and sets HasChanges again. An empty list
    ''' does nothing.
    ''' </summary>
    Public Sub DeleteCommandMethod(objList As List(Of WC_HelpVideo))
        For Each objHelpVideo In objList
            Me.mobj_HelpVideoManager.Delete(objHelpVideo, Nothing, Nothing)
            Me.mobj_HelpVideoCollection.Remove(objHelpVideo)
        Next
    End Sub

    Public Function CanDelete() As Boolean
        Return True
    End Function

#End Region 'Commands

#Region " Methods "

    ''' <summary>
    ''' Every property change, including selection, stamps the video Modified, which also overwrites
    ''' an Added state. Only HasChanges skips selection, and the comparison ignores case and
    ''' surrounding spaces, so " ObjectIsSelected " matches.
    ''' </summary>
    Private Sub PropertyValueChanged(sender As Object, e As PropertyChangedEventArgs)
        Dim objHelpVideo = DirectCast(sender, WC_HelpVideo)
        objHelpVideo.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Modified
        If e.PropertyName.ToLower.Trim <> "objectisselected" Then
            Me.HasChanges = True
        End If
    End Sub

    ''' <summary>
    ''' Add events carry only NewItems and Remove events carry only OldItems, so removals reach the
    ''' ElseIf branch. Replace and Move carry NewItems, match no Case and change nothing, while
    ''' Reset carries neither list.
    ''' </summary>
    Private Sub CollectionChanged(Sender As Object, e As NotifyCollectionChangedEventArgs)
        If e.NewItems IsNot Nothing Then
            For Each item In e.NewItems
                Dim objHelpVideo As WC_HelpVideo = item
                Select Case e.Action
                    Case NotifyCollectionChangedAction.Add
                        objHelpVideo.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added
                        Me.HasChanges = True
                    Case NotifyCollectionChangedAction.Remove
                        objHelpVideo.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Removed
                        Me.HasChanges = True
                End Select
            Next
        ElseIf e.OldItems IsNot Nothing Then
            ' For example, Remove(v) gives OldItems = {v} and Action = Remove, so v is marked
            ' Removed and HasChanges becomes True.
            For Each item In e.OldItems
                Dim objHelpVideo As WC_HelpVideo = item
                Select Case e.Action
                    Case NotifyCollectionChangedAction.Add
                        objHelpVideo.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added
                        Me.HasChanges = True
                    Case NotifyCollectionChangedAction.Remove
                        objHelpVideo.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Removed
                        Me.HasChanges = True

                End Select
            Next
        End If

    End Sub

#End Region 'Methods

End Class
