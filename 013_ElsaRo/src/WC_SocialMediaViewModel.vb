' Backs an editing screen for one profile's social media entries. The constructor loads the social
' media types and the profile's entries, then links each entry to its type object by matching IDs.
' It also appends an empty stub entry for every type the profile has no entry for, so each type
' appears in the list. Both lists are exposed through CollectionViewSource views for binding.
' Save, New and Delete commands route to WC_SocialMediaManager, while CollectionChanged and
' PropertyValueChanged stamp each item's ObjectCollectionState and raise HasChanges; OnDispose
' detaches those handlers.
Imports BelreNo
Imports WelviNo
Imports System.Data.SqlClient
Imports System.Windows.Data

Partial Public Class WC_SocialMediaViewModel
    Inherits WC_ViewModelBase

    ''' <summary>
    ''' Holds the loaded entries first, then the stubs in type order; the entry view, saving and
    ''' deleting all work on this list.
    ''' </summary>
    Private mobj_SocialMediaCollection As New ObjectModel.ObservableCollection(Of WC_SocialMedia)
    ''' <summary>
    ''' Serves as the lookup for linking entries to their types and as the source of the type view;
    ''' no change handlers are attached to it.
    ''' </summary>
    Private mobj_SocialMediaTypeCollection As New ObjectModel.ObservableCollection(Of WC_SocialMediaType)
    Private mobj_SocialMediaCollectionViewSource As New CollectionViewSource
    ''' <summary>
    ''' Like the entry view source, its View is Nothing until the constructor assigns Source.
    ''' </summary>
    Private mobj_SocialMediaTypeCollectionViewSource As New CollectionViewSource

    Public ReadOnly Property SocialMediaCollectionView As CollectionView
        Get
            Return mobj_SocialMediaCollectionViewSource.View
        End Get
    End Property

    Public ReadOnly Property SocialMediaTypeCollectionView As CollectionView
        Get
            Return mobj_SocialMediaTypeCollectionViewSource.View
        End Get
    End Property

    Private mobj_SocialMediaManager As New WC_SocialMediaManager
    Private mobj_SocialMediaTypeManager As New WC_SocialMediaTypeManager

    Private mbol_HasChanges As Boolean = False
    Private mstr_KBURL As String = ""
    Private mstr_InfoText As String = ""

    Public ReadOnly Property SaveCommand() As WC_RelayCommand
        Get
            If mobj_SaveCommand Is Nothing Then
                ' Created on first use; the command parameter is passed straight to
                ' SaveCommandMethod, so executing it with no parameter saves the whole collection.
                mobj_SaveCommand = New WC_RelayCommand(Sub(a) Me.SaveCommandMethod(a), Function(param) Me.CanSave())
            End If

            Return mobj_SaveCommand
        End Get
    End Property

    Public ReadOnly Property NewCommand() As WC_RelayCommand
        Get
            If mobj_NewCommand Is Nothing Then
                ' The command parameter is ignored; a new entry is always appended.
                mobj_NewCommand = New WC_RelayCommand(Sub(a) Me.NewCommandMethod(), Function(param) Me.CanNew())
            End If

            Return mobj_NewCommand
        End Get
    End Property

    Public ReadOnly Property DeleteCommand() As WC_RelayCommand
        Get
            If mobj_DeleteCommand Is Nothing Then
                mobj_DeleteCommand = New WC_RelayCommand(Sub(a) Me.DeleteCommandMethod(a), Function(param) Me.CanDelete())
            End If

            Return mobj_DeleteCommand
        End Get
    End Property

    ''' <summary>
    ''' Set to True by the two change handlers and cleared by SaveCommandMethod.
    ''' </summary>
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

    ''' <summary>
    ''' GetSocialMediaList takes a list of IDs, so the single ProfileID is wrapped in a one-element
    ''' list; with the default argument that list is {0}.
    ''' </summary>
    Public Sub New(Optional ProfileID As Integer = 0)
        Dim intArray As New List(Of Integer)
        intArray.Add(ProfileID)

        For Each objSocialMediaType In mobj_SocialMediaTypeManager.GetSocialMediaTypeList(True)
            mobj_SocialMediaTypeCollection.Add(objSocialMediaType)
        Next

        ' For each loaded entry, every type is scanned and the reference assigned on each ID
        ' match. With duplicate type IDs the last match wins, and an entry whose ID matches no
        ' type keeps the SocialMediaType it came with.
        For Each objSocialMedia In mobj_SocialMediaManager.GetSocialMediaList(True, intArray)
            'Populate the SocialMediaType values
            '**************************************************
            For Each objSocialMediaType In mobj_SocialMediaTypeCollection
                If objSocialMediaType.SocialMediaTypeID = objSocialMedia.SocialMediaTypeID Then
                    objSocialMedia.SocialMediaType = objSocialMediaType
                End If
            Next
            '**************************************************

            mobj_SocialMediaCollection.Add(objSocialMedia)
        Next

        ' Populate object collection with all possible socialmedia types, so that the user can create new things for them
        '******************************************************************************************************************
        For Each objSocialMediaType In mobj_SocialMediaTypeCollection
            ' Records whether any entry already uses this type; the inner loop does not stop at
            ' the first hit, so it always scans every entry.
            Dim tempbool As Boolean = False
            For Each objSocialMedia In mobj_SocialMediaCollection
                If objSocialMediaType.SocialMediaTypeID = objSocialMedia.SocialMediaTypeID Then
                    tempbool = True
                End If
            Next
            ' Example: types with IDs 1, 2 and 3 and loaded entries for 1 and 3 give one stub for
            ' type 2. It is appended after the two loaded entries, for three items in all.
            If tempbool = False Then
                ' Item does not exist in the list so create a stub
                '*****************************************************
                Dim objNewSocialMedia As New WC_SocialMedia
                ' Only the type reference is assigned on the stub here.
                objNewSocialMedia.SocialMediaType = objSocialMediaType
                ' Added before the CollectionChanged handler is attached, so stubs are not stamped
                ' Added and HasChanges stays False after loading.
                mobj_SocialMediaCollection.Add(objNewSocialMedia)
            End If
        Next
        '******************************************************************************************************************

        AddHandler mobj_SocialMediaCollection.CollectionChanged, AddressOf CollectionChanged

        'Enumerate collection and attach PropertyChanged event handlers
        '***********************************************************************************
        For Each textTemplate As WC_SocialMedia In mobj_SocialMediaCollection
            ' The subscription covers the loaded entries and the stubs, but not entries added
            ' later through NewCommandMethod.
            AddHandler DirectCast(textTemplate, WC_DataStructureBase).PropertyChanged, AddressOf PropertyValueChanged
        Next
        '***********************************************************************************
        mobj_SocialMediaCollectionViewSource.Source = mobj_SocialMediaCollection
        mobj_SocialMediaTypeCollectionViewSource.Source = mobj_SocialMediaTypeCollection
        ' An empty list has no first item to select, so positioning is skipped.
        If mobj_SocialMediaCollection.Count > 0 Then
            SocialMediaCollectionView.MoveCurrentToFirst()
        End If

    End Sub

    ''' <summary>
    ''' Detaches handlers only from the items still in the collection; items removed earlier through
    ''' DeleteCommandMethod keep their subscription.
    ''' </summary>
    Protected Overrides Sub OnDispose()
        'Enumerate collection and detach PropertyChanged event handlers
        '***********************************************************************************
        For Each textTemplate As WC_SocialMedia In mobj_SocialMediaCollection
            RemoveHandler DirectCast(textTemplate, WC_DataStructureBase).PropertyChanged, AddressOf PropertyValueChanged
        Next
        '***********************************************************************************
        RemoveHandler mobj_SocialMediaCollection.CollectionChanged, AddressOf CollectionChanged
        mobj_SocialMediaManager = Nothing

    End Sub

    ''' <summary>
    ''' Saves either the given list or a ToList copy of the whole collection, which includes
    ''' untouched stubs but not entries already removed from the collection. HasChanges is cleared
    ''' only after Save returns, so if Save throws, the flag stays True.
    ''' </summary>
    Public Sub SaveCommandMethod(Optional list As List(Of WC_SocialMedia) = Nothing)

        If (list IsNot Nothing) Then
            mobj_SocialMediaManager.Save(list)
        Else
            mobj_SocialMediaManager.Save(mobj_SocialMediaCollection.ToList)
        End If

        HasChanges = False

    End Sub

    Public Function CanSave() As Boolean
        Return True
    End Function

    Public Sub NewCommandMethod()

        ' create new socialmedia object
        '**************************************************************************
        Dim objSocialMedia As New WC_SocialMedia
        ' The Add raises CollectionChanged, marking the entry Added and setting HasChanges; with
        ' no sorting on the view, MoveCurrentToLast selects it.
        mobj_SocialMediaCollection.Add(objSocialMedia)
        SocialMediaCollectionView.MoveCurrentToLast()
    End Sub

    Public Function CanNew() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' With no current item nothing happens. Otherwise the manager's Delete runs before the item
    ''' leaves the collection. The Remove then raises CollectionChanged, which stamps the item
    ''' Removed and sets HasChanges to True even though the delete has already gone to the manager.
    ''' </summary>
    Public Sub DeleteCommandMethod()
        If SocialMediaCollectionView.CurrentItem IsNot Nothing Then
            Dim objSocialMedia As WC_SocialMedia = SocialMediaCollectionView.CurrentItem
            mobj_SocialMediaManager.Delete(objSocialMedia, Nothing, Nothing)
            mobj_SocialMediaCollection.Remove(objSocialMedia)
        End If
    End Sub

    ''' <summary>
    ''' Each item goes to the manager first and is then removed. An item that is not in the
    ''' collection is still passed to Delete, while Remove simply returns False and raises no event.
    ''' </summary>
    Public Sub DeleteCommandMethod(objList As List(Of WC_SocialMedia))
        For Each objSocialMedia As WC_SocialMedia In objList
            mobj_SocialMediaManager.Delete(objSocialMedia, Nothing, Nothing)
            mobj_SocialMediaCollection.Remove(objSocialMedia)
        Next
    End Sub

    Public Function CanDelete() As Boolean
        Return True
    End Function

    Private Sub PropertyValueChanged(sender As Object, e As System.ComponentModel.PropertyChangedEventArgs)
        Dim objSocialMedia As WC_SocialMedia = DirectCast(sender, WC_SocialMedia)
        objSocialMedia.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Modified

        ' Every property change marks the entry Modified. HasChanges is left alone only for a name
        ' that, trimmed and lower-cased, equals "objectisselected", so selecting an entry is not
        ' counted as an edit. PropertyName must not be Nothing, because ToLower is called on it.
        If e.PropertyName.ToLower.Trim <> "objectisselected" Then HasChanges = True
    End Sub

    ''' <summary>
    ''' An Add fills NewItems and stamps the items Added. A Remove leaves NewItems Nothing, so it
    ''' reaches the OldItems branch and stamps the items Removed; for example, deleting the current
    ''' entry arrives this way. Replace, Move and Reset match neither case and change nothing.
    ''' </summary>
    Private Sub CollectionChanged(Sender As Object, e As System.Collections.Specialized.NotifyCollectionChangedEventArgs)
        If Not (e.NewItems Is Nothing) Then
            For Each objClassificationType As WC_SocialMedia In e.NewItems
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
            For Each objClassificationType As WC_SocialMedia In e.OldItems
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
