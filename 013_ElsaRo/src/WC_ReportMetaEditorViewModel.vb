' Loads every report definition and report tag from their managers into two observable collections
' and exposes them through collection views that track a current item for the screen. Change
' tracking comes from two event paths. Each loaded item's PropertyChanged sets IsDirty and marks
' that item Modified, and the collections' CollectionChanged marks newly added items as Added.
' Save sends the whole report list to the manager after a confirmation prompt. Delete persists
' immediately through the manager and then removes the item from the list. OnDispose detaches the
' handlers that the constructor attached.
Imports BelreNo
Imports WelviNo
Imports System.Collections.ObjectModel
Imports System.Collections.Specialized
Imports System.Windows.Data
''' <summary>
''' Edit screen for report definitions and the list of available report tags. Adding, saving and
''' deleting are enabled only when WC_WelraNoUtilities.IsInternalCorpDatabase is true.
''' </summary>
Public Class WC_ReportMetaEditorViewModel
    Inherits WC_ViewModelBase

    ''' <summary>
    ''' Holds the report definitions loaded in the constructor. New items are appended here, and
    ''' Save hands the full contents to the manager.
    ''' </summary>
    Private mobj_ReportMetaCollection As New ObservableCollection(Of WC_ReportMeta)
    Private mobj_ReportMetaAvailableTagsCollection As New ObservableCollection(Of WC_ReportMetaTag)
    ''' <summary>
    ''' Wraps the report collection so the views have a current item, which both Delete and New rely
    ''' on.
    ''' </summary>
    Private mobj_ReportMetaCollectionViewSource As New CollectionViewSource
    Private mobj_ReportMetaAvailableTagsCollectionViewSource As New CollectionViewSource
    Private mobj_ReportMetaManager As New BelreNo.WC_ReportMetaManager
    Private mobj_ReportMetaTagManager As New BelreNo.WC_ReportMetaTagManager

    ''' <summary>
    ''' Set to True by PropertyValueChanged. No code in this class sets it back to False.
    ''' </summary>
    Private mbol_IsDirty As Boolean = False

#Region " PROPERTIES "

    Public ReadOnly Property ReportMetaCollectionView As CollectionView
        Get
            ' A CollectionViewSource's View stays Nothing until its Source is assigned, which
            ' happens near the end of the constructor.
            Return mobj_ReportMetaCollectionViewSource.View
        End Get
    End Property

    Public ReadOnly Property ReportMetaAvailableTagsCollectionView As CollectionView
        Get
            Return mobj_ReportMetaAvailableTagsCollectionViewSource.View
        End Get
    End Property

    Public ReadOnly Property SaveCommand As WC_RelayCommand
        Get
            If mobj_SaveCommand Is Nothing Then
                ' The command is built lazily on first access and reused afterwards. Its
                ' can-execute result depends only on the static database flag that CanSave reads.
                mobj_SaveCommand = New WC_RelayCommand(Sub(value As Object) SaveCommandMethod, Function(param As Object) CanSave())
            End If
            Return mobj_SaveCommand
        End Get
    End Property

    Public ReadOnly Property NewCommand As WC_RelayCommand
        Get
            If mobj_NewCommand Is Nothing Then
                mobj_NewCommand = New WC_RelayCommand(Sub(value As Object) NewCommandMethod, Function(param As Object) CanNew())
            End If
            Return mobj_NewCommand
        End Get
    End Property

    Public ReadOnly Property DeleteCommand As WC_RelayCommand
        Get
            If mobj_DeleteCommand Is Nothing Then
                mobj_DeleteCommand = New WC_RelayCommand(Sub(value As Object) DeleteCommandMethod, Function(param As Object) CanDelete())
            End If
            Return mobj_DeleteCommand
        End Get
    End Property

    Public ReadOnly Property SelectionChangedCommand(sender As Object, e As System.Windows.RoutedEventArgs) As WC_RelayCommand
        Get
            If mobj_SelectionChangedCommand Is Nothing Then
                mobj_SelectionChangedCommand = New WC_RelayCommand(Sub(value As Object) DeleteCommandMethod, Function(param As Object) CanDelete())
            End If
            Return mobj_SelectionChangedCommand
        End Get
    End Property

    Public Property IsDirty As Boolean
        Get
            Return mbol_IsDirty
        End Get
        Set(value As Boolean)
            mbol_IsDirty = value
        End Set
    End Property

#End Region

#Region " CONSTRUCTOR "

    Public Sub New()

        ' Both collections are filled before any CollectionChanged handler is attached. Because of
        ' this order, the loaded items are not marked Added.
        For Each lobj_ReportMeta In mobj_ReportMetaManager.GetReportsList
            mobj_ReportMetaCollection.Add(lobj_ReportMeta)
        Next

        For Each lobj_Report In mobj_ReportMetaTagManager.GetReportTagList
            mobj_ReportMetaAvailableTagsCollection.Add(lobj_Report)
        Next

        AddHandler mobj_ReportMetaCollection.CollectionChanged, AddressOf CollectionChanged
        AddHandler mobj_ReportMetaAvailableTagsCollection.CollectionChanged, AddressOf CollectionChanged

        ' Per-item PropertyChanged handlers are attached only to the items present at this point.
        For Each lobj_ReportMeta As WC_ReportMeta In mobj_ReportMetaCollection
            AddHandler lobj_ReportMeta.PropertyChanged, AddressOf PropertyValueChanged
        Next

        For Each lobj_ReportMeta As WC_ReportMetaTag In mobj_ReportMetaAvailableTagsCollection
            AddHandler lobj_ReportMeta.PropertyChanged, AddressOf PropertyValueChanged
        Next

        ' Source is assigned after loading, so each view is built over the loaded data.
        mobj_ReportMetaCollectionViewSource.Source = mobj_ReportMetaCollection
        mobj_ReportMetaAvailableTagsCollectionViewSource.Source = mobj_ReportMetaAvailableTagsCollection

        ' Selects the first row only when one exists. For example, with three reports the current
        ' position becomes index 0, and with none the view is left untouched.
        If mobj_ReportMetaCollection.Count > 0 Then
            ReportMetaCollectionView.MoveCurrentToFirst()
        End If
        If mobj_ReportMetaAvailableTagsCollection.Count > 0 Then
            ReportMetaAvailableTagsCollectionView.MoveCurrentToFirst()
        End If

    End Sub

#End Region

#Region " DISPOSE "

    ''' <summary>
    ''' Removes exactly the handlers the constructor added, so items or collections that outlive
    ''' this view model no longer call back into it.
    ''' </summary>
    Protected Overrides Sub OnDispose()
        For Each lobj_ReportMeta As WC_ReportMeta In mobj_ReportMetaCollection
            RemoveHandler lobj_ReportMeta.PropertyChanged, AddressOf PropertyValueChanged
        Next

        For Each lobj_ReportMetaTag As WC_ReportMetaTag In mobj_ReportMetaAvailableTagsCollection
            RemoveHandler lobj_ReportMetaTag.PropertyChanged, AddressOf PropertyValueChanged
        Next

        RemoveHandler mobj_ReportMetaCollection.CollectionChanged, AddressOf CollectionChanged
        RemoveHandler mobj_ReportMetaAvailableTagsCollection.CollectionChanged, AddressOf CollectionChanged

        mobj_ReportMetaManager = Nothing
        mobj_ReportMetaTagManager = Nothing
    End Sub

#End Region

#Region " SAVE "

    Private Sub SaveCommandMethod()

        ' Only a Yes answer saves. The entire list is passed, and each item carries the
        ' ObjectCollectionState that the handlers below set.
        If DisplayDialog(DialogPrompts.YesNo, "Are you sure you want to save this?", "Confirmation") = DialogResult.Yes Then

            mobj_ReportMetaManager.Save(mobj_ReportMetaCollection.ToList)

        End If


    End Sub

    Private Function CanSave() As Boolean
        ' CanSave, CanNew and CanDelete all return this same flag, so the three commands are
        ' enabled or disabled together.
        If WC_WelraNoUtilities.IsInternalCorpDatabase Then
            Return True
        Else
            Return False
        End If
    End Function

#End Region

#Region " NEW "

    Private Sub NewCommandMethod()
        ' The new item is stamped with the current application user as ChangedBy. Adding it raises
        ' CollectionChanged, which marks it Added.
        Dim lobj_ReportMeta As New WC_ReportMeta
        lobj_ReportMeta.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username
        mobj_ReportMetaCollection.Add(lobj_ReportMeta)
        ' Makes the new item current. For example, with four reports the new one sits at index 4
        ' and becomes the selection.
        ReportMetaCollectionView.MoveCurrentToLast()

    End Sub

    Private Function CanNew() As Boolean
        If WC_WelraNoUtilities.IsInternalCorpDatabase Then
            Return True
        Else
            Return False
        End If
    End Function

#End Region

#Region " Delete "

    ''' <summary>
    ''' Unlike New, a delete is written through the manager at once rather than waiting for Save.
    ''' The item is then dropped from the list.
    ''' </summary>
    Private Sub DeleteCommandMethod()
        If DisplayDialog(DialogPrompts.YesNo, "Are you sure you want to delete this?", "Confirmation") = DialogResult.Yes Then
            ' If the view has no current item, a Yes answer does nothing.
            If ReportMetaCollectionView.CurrentItem IsNot Nothing Then

                Dim lobj_ReportMeta As WC_ReportMeta = ReportMetaCollectionView.CurrentItem
                mobj_ReportMetaManager.Delete(lobj_ReportMeta, Nothing, Nothing)
                mobj_ReportMetaCollection.Remove(lobj_ReportMeta)
            End If
        End If
    End Sub

    Private Function CanDelete() As Boolean
        If WC_WelraNoUtilities.IsInternalCorpDatabase Then
            Return True
        Else
            Return False
        End If
    End Function

#End Region

    ''' <summary>
    ''' The sender must derive from WC_DataStructureBase, or the CType conversion throws an
    ''' InvalidCastException.
    ''' </summary>
    Private Sub PropertyValueChanged(sender As Object, e As System.ComponentModel.PropertyChangedEventArgs)
        IsDirty = True

        CType(sender, WC_DataStructureBase).ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Modified

    End Sub

    ''' <summary>
    ''' Shared by both collections. It acts only when the event carries NewItems, as an Add does.
    ''' </summary>
    Private Sub CollectionChanged(Sender As Object, e As NotifyCollectionChangedEventArgs)

        If e.NewItems IsNot Nothing Then

            For Each LobjNewItem As WC_ReportMeta In e.NewItems
                Select Case e.Action
                    Case NotifyCollectionChangedAction.Add
                        LobjNewItem.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added
                    Case NotifyCollectionChangedAction.Remove
                        LobjNewItem.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Removed
                End Select
            Next
        End If

    End Sub

End Class
