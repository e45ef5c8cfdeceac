' Builds a list of image content types, each wrapped in a WC_WebContentTypeImageSelectorViewModel,
' for choosing one image, and exposes them through a CollectionView whose current item starts on
' the first type. Each type begins with a single placeholder item titled "...". Setting a child's
' IsExpanded to True replaces that placeholder with the type's images, sorted by title. The parent
' listens to each initial child's PropertyChanged, marks the child's content type Modified on any
' change and refreshes the view when IsExpanded changes.
Imports BelreNo
Imports WelviNo
Imports System.ComponentModel
Imports System.Collections.ObjectModel
Imports System.Windows.Data

''' <summary>
''' This viewmodel fetches image types and their associated images for the purpose of selecting one of the images.
''' </summary>
''' <remarks></remarks>
Partial Public Class WC_WebContentImageSelectorViewModel
    Inherits WC_ViewModelBase

    Private mobj_ContentTypeCollection As New ObservableCollection(Of WC_WebContentTypeImageSelectorViewModel)
    Private mobj_ContentTypeCollectionViewSource As New CollectionViewSource
    Private mobj_WebContentTypeManager As New BelreNo.WC_WebContentTypeManager
    Private mobj_WebContentManager As New BelreNo.WC_WebContentManager

    Public ReadOnly Property ContentTypeCollectionView() As CollectionView
        Get
            Return mobj_ContentTypeCollectionViewSource.View
        End Get
    End Property

    Public ReadOnly Property SelectCommand As WC_RelayCommand
        Get
            If mobj_SelectCommand Is Nothing Then
                mobj_SelectCommand = New WC_RelayCommand(AddressOf SelectCommandMethod, AddressOf CanSelect)
            End If
            Return mobj_SelectCommand
        End Get
    End Property

    ''' <summary>
    ''' Each type gets one placeholder content item titled "..." in its WebContentItems before any
    ''' images are loaded.
    ''' </summary>
    Public Sub New()
        For Each objType In mobj_WebContentTypeManager.GetWebContentImageContentTypes
            Dim objViewModel As New WC_WebContentTypeImageSelectorViewModel
            Dim mobj_Content As New WelviNo.WC_WebContent()
            mobj_Content.ContentTitle = "..."
            objType.WebContentItems.Add(mobj_Content)
            objViewModel.WebContentType = objType
            mobj_ContentTypeCollection.Add(objViewModel)
        Next


        ' Handlers are attached after the initial types are added, so those types are not marked
        ' Added by CollectionChanged. Only children present at this point receive the
        ' PropertyChanged handler.
        AddHandler mobj_ContentTypeCollection.CollectionChanged, AddressOf CollectionChanged
        For Each item In mobj_ContentTypeCollection
            AddHandler item.PropertyChanged, AddressOf PropertyValueChanged
        Next

        mobj_ContentTypeCollectionViewSource.Source = mobj_ContentTypeCollection

        ' MoveCurrentToFirst is skipped when the list is empty.
        If mobj_ContentTypeCollection.Count > 0 Then
            ContentTypeCollectionView.MoveCurrentToFirst()
        End If

    End Sub

    ''' <summary>
    ''' Handlers are removed before the collection reference is cleared. In the reverse order, the
    ''' loop would hit a null reference.
    ''' </summary>
    Protected Overrides Sub OnDispose()
        For Each item In mobj_ContentTypeCollection
            RemoveHandler item.PropertyChanged, AddressOf PropertyValueChanged
        Next
        RemoveHandler mobj_ContentTypeCollection.CollectionChanged, AddressOf CollectionChanged
        mobj_ContentTypeCollection = Nothing
        mobj_WebContentTypeManager = Nothing
        mobj_WebContentManager = Nothing
    End Sub

    Private Sub SelectCommandMethod()
        Dim objWebContent As Object = ContentTypeCollectionView.CurrentItem

    End Sub

    Private Function CanSelect() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Any property change on a child, including IsSelected, marks its content type Modified. Only
    ''' IsExpanded also refreshes the view.
    ''' </summary>
    Private Sub PropertyValueChanged(sender As Object, e As PropertyChangedEventArgs)
        Dim obj As WelviNo.WC_DataStructureBase
        obj = DirectCast(sender, WC_WebContentTypeImageSelectorViewModel).WebContentType
        obj.ObjectCollectionState = WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Modified

        If e.PropertyName = "IsExpanded" Then
            ContentTypeCollectionView.Refresh()
        End If
    End Sub

    Private Sub CollectionChanged(Sender As Object, e As System.Collections.Specialized.NotifyCollectionChangedEventArgs)
        ' Each child in NewItems has its content type's state set from the action, so a child
        ' added after construction is marked Added.
        If e.NewItems IsNot Nothing Then
            For Each objItems In e.NewItems
                Dim obj As WelviNo.WC_DataStructureBase
                obj = DirectCast(objItems, WC_WebContentTypeImageSelectorViewModel).WebContentType
                Select Case e.Action
                    Case System.Collections.Specialized.NotifyCollectionChangedAction.Add
                        obj.ObjectCollectionState = WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Added
                    Case System.Collections.Specialized.NotifyCollectionChangedAction.Remove
                        obj.ObjectCollectionState = WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Removed
                End Select
            Next
        End If
    End Sub

End Class

Public Class WC_WebContentTypeImageSelectorViewModel
    Inherits WC_ViewModelBase

    Private mobj_WebContentType As New WelviNo.WC_WebContentType
    Private mbol_IsExpanded As Boolean = False
    Private mbol_IsSelected As Boolean = False

    Public Property WebContentType() As WelviNo.WC_WebContentType
        Get
            Return mobj_WebContentType
        End Get
        Set(value As WelviNo.WC_WebContentType)
            mobj_WebContentType = value
            OnPropertyChanged("WebContentType")
        End Set
    End Property

    ''' <summary>
    ''' Every assignment of True reloads the items, even when the child is already expanded, while
    ''' collapsing leaves the loaded items in place. Loading happens before the notification, so the
    ''' parent's refresh sees the new items.
    ''' </summary>
    Public Property IsExpanded As Boolean
        Get
            Return mbol_IsExpanded
        End Get
        Set(value As Boolean)
            mbol_IsExpanded = value
            If mbol_IsExpanded Then
                LazyLoadWebContentItems()
            End If
            OnPropertyChanged("IsExpanded")
        End Set
    End Property

    Public Property IsSelected As Boolean
        Get
            Return mbol_IsSelected
        End Get
        Set(value As Boolean)
            mbol_IsSelected = value
            OnPropertyChanged("IsSelected")
        End Set
    End Property


    ''' <summary>
    ''' Clears the current list, which removes the placeholder, then fetches the type's images by
    ''' ContentTypeID. It sorts them ascending by ContentTitle and assigns the sorted list as the
    ''' new WebContentItems.
    ''' </summary>
    Public Sub LazyLoadWebContentItems()
        Me.WebContentType.WebContentItems.Clear()
        Dim mObj_WebContentManager As New BelreNo.WC_WebContentManager()
        Dim lstr_WebContentSearchList As List(Of WelviNo.WC_WebContent) = mObj_WebContentManager.GetWebContentImageListFromWebContentTypeID(Me.WebContentType.ContentTypeID)
        lstr_WebContentSearchList.Sort(New WC_Comparer(Of WelviNo.WC_WebContent)("ContentTitle", WC_ComparerDirection.SortDirection.Ascending))
        Me.WebContentType.WebContentItems = lstr_WebContentSearchList
    End Sub
End Class
