' Backs an editing screen for the list of social media types. The constructor loads the types from
' WC_SocialMediaTypeManager into an observable collection, wraps that collection in a
' CollectionViewSource whose view the UI binds to, and selects the first entry. Two event handlers
' keep track of changes: CollectionChanged stamps added or removed items with their collection
' state, and PropertyValueChanged marks edited items as Modified. Both handlers set HasChanges to
' True. OnDispose detaches the handlers that the constructor attached.
Imports BelreNo
Imports WelviNo
Imports System.Windows.Data

Partial Public Class WC_SocialMediaTypeViewModel
    Inherits WC_ViewModelBase

    ''' <summary>
    ''' Backing list for the view; adding or removing items here raises CollectionChanged, which
    ''' sets each item's ObjectCollectionState.
    ''' </summary>
    Private mobj_SocialMediaTypeCollection As New ObjectModel.ObservableCollection(Of WC_SocialMediaType)
    ''' <summary>
    ''' Its View stays Nothing until the constructor assigns Source, so
    ''' SocialMediaTypeCollectionView only returns a usable view once construction has reached that
    ''' step.
    ''' </summary>
    Private mobj_SocialMediaTypeCollectionViewSource As New CollectionViewSource

    Public ReadOnly Property SocialMediaTypeCollectionView As CollectionView
        Get
            ' Returns the source's default view; the current-item position used by
            ' MoveCurrentToFirst and MoveCurrentToLast is held on this view, not on the
            ' collection.
            Return mobj_SocialMediaTypeCollectionViewSource.View
        End Get
    End Property

    Private mobj_SocialMediaTypeManager As New WC_SocialMediaTypeManager

    ''' <summary>
    ''' Dirty flag for the whole list, set to True by the two change handlers below.
    ''' </summary>
    Private mbol_HasChanges As Boolean = False

    Private mstr_KBURL As String = ""
    Private mstr_InfoText As String = ""
    ''' <summary>
    ''' Default caption; assigning a new one through Title raises PropertyChanged so bound text
    ''' updates.
    ''' </summary>
    Private mstr_Title As String = "Members Only Social Media Settings"

    Public Property Title() As String
        Get
            Return mstr_Title
        End Get
        Set(value As String)
            mstr_Title = value
            OnPropertyChanged("Title")
        End Set
    End Property

    Public ReadOnly Property NewCommand() As WC_RelayCommand
        Get
            If mobj_NewCommand Is Nothing Then
                ' Created on first read and reused afterwards; the can-execute delegate ignores
                ' its parameter and CanNew returns True, so the command is always enabled.
                mobj_NewCommand = New WC_RelayCommand(Sub() Me.NewCommandMethod(), Function(param) Me.CanNew())
            End If

            Return mobj_NewCommand
        End Get
    End Property

    Public Property HasChanges() As Boolean
        Get
            Return mbol_HasChanges
        End Get
        Set(value As Boolean)
            mbol_HasChanges = value
            OnPropertyChanged("HasChanges")
        End Set
    End Property

    Public Property KBURL() As String
        Get
            Return mstr_KBURL
        End Get
        Set(value As String)
            mstr_KBURL = value
            OnPropertyChanged("KBURL")
        End Set
    End Property

    Public Property InfoText() As String
        Get
            Return mstr_InfoText
        End Get
        Set(value As String)
            mstr_InfoText = value
            OnPropertyChanged("InfoText")
        End Set
    End Property

    Public Sub New()
        ' Loaded before any handler is attached, so the initial adds neither stamp items as Added
        ' nor set HasChanges.
        For Each objSocialMediaType In mobj_SocialMediaTypeManager.GetSocialMediaTypeList(False)
            mobj_SocialMediaTypeCollection.Add(objSocialMediaType)
        Next

        ' Attached only after loading so that later adds and removes are the first ones tracked.
        AddHandler mobj_SocialMediaTypeCollection.CollectionChanged, AddressOf CollectionChanged

        'Enumerate collection and attach PropertyChanged event handlers
        '***********************************************************************************
        For Each textTemplate As WC_SocialMediaType In mobj_SocialMediaTypeCollection
            ' Only items present at this point get a PropertyChanged subscription; items added
            ' later through NewCommandMethod are tracked only through CollectionChanged.
            AddHandler DirectCast(textTemplate, WC_DataStructureBase).PropertyChanged, AddressOf PropertyValueChanged
        Next
        '***********************************************************************************
        mobj_SocialMediaTypeCollectionViewSource.Source = mobj_SocialMediaTypeCollection
        ' An empty list has no first item to select, so positioning is skipped.
        If mobj_SocialMediaTypeCollection.Count > 0 Then
            SocialMediaTypeCollectionView.MoveCurrentToFirst()
        End If
    End Sub

    ''' <summary>
    ''' Detaches the same handlers from the items now in the collection; for items added after
    ''' construction no handler was attached, and RemoveHandler on them has no effect.
    ''' </summary>
    Protected Overrides Sub OnDispose()
        'Enumerate collection and detach PropertyChanged event handlers
        '***********************************************************************************
        For Each textTemplate As WC_SocialMediaType In mobj_SocialMediaTypeCollection
            RemoveHandler DirectCast(textTemplate, WC_DataStructureBase).PropertyChanged, AddressOf PropertyValueChanged
        Next
        '***********************************************************************************
        RemoveHandler mobj_SocialMediaTypeCollection.CollectionChanged, AddressOf CollectionChanged
        mobj_SocialMediaTypeManager = Nothing
    End Sub

    Public Function CanSave() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Add appends the new item to the end of the collection and raises CollectionChanged, which
    ''' marks it Added and sets HasChanges; with no sorting set on the view, MoveCurrentToLast then
    ''' selects it.
    ''' </summary>
    Public Sub NewCommandMethod()
        ' create new social media type object
        '**************************************************************************
        Dim objSocialMediaType As New WC_SocialMediaType
        mobj_SocialMediaTypeCollection.Add(objSocialMediaType)
        SocialMediaTypeCollectionView.MoveCurrentToLast()
    End Sub

    Public Function CanNew() As Boolean
        Return True
    End Function

    Public Function CanDelete() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Any property change sets the item to Modified, replacing a previous state such as Added.
    ''' Only a change whose name, trimmed and lower-cased, equals "objectisselected" leaves
    ''' HasChanges alone, so a selection toggle named "ObjectIsSelected" is not counted as an edit.
    ''' ToLower is called on PropertyName, so the event must carry a name that is not Nothing.
    ''' </summary>
    Private Sub PropertyValueChanged(sender As Object, e As System.ComponentModel.PropertyChangedEventArgs)
        Dim objSocialMediaType As WC_SocialMediaType = DirectCast(sender, WC_SocialMediaType)
        objSocialMediaType.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Modified

        If e.PropertyName.ToLower.Trim <> "objectisselected" Then HasChanges = True
    End Sub

    ''' <summary>
    ''' Routes on which item list is filled. An Add fills NewItems and stamps the items Added. A
    ''' Remove fills only OldItems and reaches the ElseIf branch, stamping them Removed. For
    ''' example, removing the second item arrives with NewItems Nothing and OldItems holding that
    ''' item. Replace and Move fill NewItems but match neither case, and Reset fills neither list,
    ''' so those actions change nothing.
    ''' </summary>
    Private Sub CollectionChanged(Sender As Object, e As System.Collections.Specialized.NotifyCollectionChangedEventArgs)
        If Not (e.NewItems Is Nothing) Then
            For Each objClassificationType As WC_SocialMediaType In e.NewItems
                Select Case e.Action
                    Case Collections.Specialized.NotifyCollectionChangedAction.Add
                        objClassificationType.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added
                        HasChanges = True

                    Case Collections.Specialized.NotifyCollectionChangedAction.Remove
                        objClassificationType.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Removed
                        HasChanges = True
                End Select
            Next
        ElseIf Not (e.OldItems Is Nothing) Then
            For Each objClassificationType As WC_SocialMediaType In e.OldItems
                Select Case e.Action
                    Case Collections.Specialized.NotifyCollectionChangedAction.Add
                        objClassificationType.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added
                        HasChanges = True

                    Case Collections.Specialized.NotifyCollectionChangedAction.Remove
                        objClassificationType.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Removed
                        HasChanges = True
                End Select
            Next
        End If
    End Sub
End Class
