' Loads credit-card gateway records, entities and gateway types into observable collections and
' exposes them to a WPF view through CollectionViewSource views, with relay commands for save, new
' and delete. Only the gateway collection is tracked: a CollectionChanged handler and per-item
' PropertyChanged handlers stamp each item's ObjectCollectionState and raise HasChanges. The
' constructor fills the collections before attaching those handlers, so loaded rows start out
' unmarked. Save hands the whole gateway list to the gateway manager and clears HasChanges.
' OnDispose detaches the handlers and drops that manager, so no command may run after disposal.
Imports WelviNo
Imports System.ComponentModel
Imports System.Collections.ObjectModel
Imports System.Collections.Specialized
Imports System.Windows.Data
Partial Public Class WC_CCGatewaysViewModel
    Inherits WC_ViewModelBase

    ''' <summary>
    ''' Only this collection is saved and change-tracked; the entity and type collections are
    ''' read-only lookup lists filled once in the constructor.
    ''' </summary>
    Private mobj_CCGatewaysCollection As New ObservableCollection(Of WC_CCGateways)
    Private mobj_EntityCollection As New ObservableCollection(Of WC_NameValue)
    Private mobj_GatewayTypeCollection As New ObservableCollection(Of WC_GatewayType)

    ''' <summary>
    ''' Each view source wraps the matching collection once New assigns its Source; the view it
    ''' yields keeps the current item used by delete and by new-row selection.
    ''' </summary>
    Private mobj_CCGatewaysCollectionViewSource As New CollectionViewSource
    Private mobj_EntityCollectionViewSource As New CollectionViewSource
    Private mobj_GatewayTypeCollectionViewSource As New CollectionViewSource

    Private mobj_CCGatewaysManager As New BelreNo.WC_CCGatewaysManager
    Private mobj_EntityManager As New BelreNo.WC_EntityManager
    Private mobj_GatewayTypeManager As New BelreNo.WC_GatewayTypeManager

    Private mbol_HasChanges As Boolean = False
    Private mstr_KBURL As String = ""
    Private mstr_InfoText As String = ""

    ''' <summary>
    ''' The cast exposes CollectionView currency members such as MoveCurrentToFirst and CurrentItem.
    ''' </summary>
    Public ReadOnly Property CCGatewaysCollectionView As CollectionView
        Get
            Return CType(mobj_CCGatewaysCollectionViewSource.View, CollectionView)
        End Get
    End Property

    Public ReadOnly Property EntityCollectionView As CollectionView
        Get
            Return CType(mobj_EntityCollectionViewSource.View, CollectionView)
        End Get
    End Property

    Public ReadOnly Property GatewayTypeCollectionView As CollectionView
        Get
            Return CType(mobj_GatewayTypeCollectionViewSource.View, CollectionView)
        End Get
    End Property

    ''' <summary>
    ''' The command is built on first access and then reused; CanSave always returns True, so the
    ''' command is always enabled.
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
                ' The view must pass a List(Of WC_CCGateways) as the command parameter; this
                ' command never calls the parameterless overload, which deletes the current item.
                Dim objExecute As Action(Of Object) = Sub(param) DeleteCommandMethod(CType(param, List(Of WC_CCGateways)))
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
        Dim objCCGatewaysList As List(Of WC_CCGateways)
        Dim objEntityList As List(Of WC_NameValue)
        Dim objCCGatewaysScr As WC_CCGateways
        Dim objEntityScr As WC_NameValue

        Dim objGatewayTypeList As List(Of WC_GatewayType)
        Dim objGatewayTypeScr As WC_GatewayType

        ' The collections are filled before any handler is attached, so these Add calls neither
        ' mark items Added nor set HasChanges.
        objCCGatewaysList = mobj_CCGatewaysManager.GetCCGatewaysList()
        For Each objCCGatewaysScr In objCCGatewaysList
            mobj_CCGatewaysCollection.Add(objCCGatewaysScr)
        Next

        objEntityList = mobj_EntityManager.GetEntities()
        For Each objEntityScr In objEntityList
            mobj_EntityCollection.Add(objEntityScr)
        Next

        objGatewayTypeList = mobj_GatewayTypeManager.GetGatewayTypeList(False)
        For Each objGatewayTypeScr In objGatewayTypeList
            mobj_GatewayTypeCollection.Add(objGatewayTypeScr)
        Next

        ' From here on every add or remove on the gateway collection goes through
        ' CollectionChanged.
        AddHandler mobj_CCGatewaysCollection.CollectionChanged, AddressOf CollectionChanged

        ' Only the items loaded here get a property handler; items added later through
        ' NewCommandMethod are not subscribed by this loop.
        For Each objCCGateways In mobj_CCGatewaysCollection
            AddHandler objCCGateways.PropertyChanged, AddressOf PropertyValueChanged
        Next

        mobj_CCGatewaysCollectionViewSource.Source = mobj_CCGatewaysCollection
        mobj_EntityCollectionViewSource.Source = mobj_EntityCollection
        mobj_GatewayTypeCollectionViewSource.Source = mobj_GatewayTypeCollection

        ' MoveCurrentToFirst is called only when there is a row, so an empty list leaves no
        ' current item.
        If mobj_CCGatewaysCollection.Count > 0 Then
            CCGatewaysCollectionView.MoveCurrentToFirst()
        End If
    End Sub

    Protected Overrides Sub OnDispose()
        ' Detaching uses the same delegates that New attached, so the items stop referencing this
        ' view model.
        For Each objCCGateways In mobj_CCGatewaysCollection
            RemoveHandler objCCGateways.PropertyChanged, AddressOf PropertyValueChanged
        Next

        RemoveHandler mobj_CCGatewaysCollection.CollectionChanged, AddressOf CollectionChanged

        ' After this, SaveCommandMethod and either delete method would dereference Nothing.
        mobj_CCGatewaysManager = Nothing
    End Sub

    Public Sub SaveCommandMethod()
        ' HasChanges is cleared only after Save returns; if Save throws, the flag stays True.
        mobj_CCGatewaysManager.Save(mobj_CCGatewaysCollection.ToList)
        HasChanges = False
    End Sub

    Public Function CanSave() As Boolean
        Return True
    End Function

    Public Sub NewCommandMethod()
        Dim objCCGateways As New WC_CCGateways
        ' The Add raises CollectionChanged, which marks the new row Added and sets HasChanges;
        ' MoveCurrentToLast then makes it the current row.
        mobj_CCGatewaysCollection.Add(objCCGateways)
        CCGatewaysCollectionView.MoveCurrentToLast()
    End Sub

    Public Function CanNew() As Boolean
        Return True
    End Function

    Public Sub DeleteCommandMethod()
        ' With no current row nothing is deleted and no state changes.
        If (CCGatewaysCollectionView.CurrentItem IsNot Nothing) Then
            Dim objCCGateways As WC_CCGateways = CCGatewaysCollectionView.CurrentItem
            mobj_CCGatewaysManager.Delete(objCCGateways, Nothing, Nothing)
            mobj_CCGatewaysCollection.Remove(objCCGateways)
        End If
    End Sub

    Public Sub DeleteCommandMethod(ByVal objList As List(Of WC_CCGateways))
        For Each objCCGateways As WC_CCGateways In objList
            ' The manager delete runs first; the Remove that follows raises CollectionChanged,
            ' which marks the item Removed and sets HasChanges True even though the manager call
            ' has already run.
            mobj_CCGatewaysManager.Delete(objCCGateways, Nothing, Nothing)
            mobj_CCGatewaysCollection.Remove(objCCGateways)
        Next
    End Sub

    Public Function CanDelete() As Boolean
        Return True
    End Function

    Private Sub PropertyValueChanged(sender As Object, e As PropertyChangedEventArgs)
        Dim objCCGateways As WC_CCGateways = sender

        ' Any property change, including selection, marks the item Modified.
        objCCGateways.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Modified
        ' The name is lowercased and trimmed, so "ObjectIsSelected" in any casing is treated as a
        ' selection change and leaves HasChanges alone.
        If (e.PropertyName.ToLower.Trim <> "objectisselected") Then
            HasChanges = True
        End If
    End Sub

    Public Function IsMixedCardConnect() As Boolean
        Dim intMixed As Integer
        Dim intVaultOnly As Integer

        ' GatewayTypeID values 6 and 0 are counted separately, and the result depends on both
        ' counts.
        intMixed = mobj_CCGatewaysCollection.Where(Function(x) x.GatewayTypeID = 6).Count
        intVaultOnly = mobj_CCGatewaysCollection.Where(Function(x) x.GatewayTypeID = 0).Count

        ' The result is True only when at least one type-6 gateway exists alongside some gateway
        ' that is neither 6 nor 0. Example: types {6, 0, 2} give 1 + 1 ≠ 3, so True; types {6, 0}
        ' give 2 = 2, so False; with no type 6 the result is False.
        If (intMixed > 0) AndAlso ((intMixed + intVaultOnly) <> mobj_CCGatewaysCollection.Count) Then
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' An Add supplies NewItems, so the first branch runs; a Remove supplies only OldItems, so the
    ''' ElseIf branch runs. Replace fills NewItems with no matching case, and Reset fills neither,
    ''' so both leave states and HasChanges unchanged.
    ''' </summary>
    Private Sub CollectionChanged(Sender As Object, e As NotifyCollectionChangedEventArgs)
        If (e.NewItems IsNot Nothing) Then
            For Each objCCGateways As WC_CCGateways In e.NewItems
                Select Case e.Action
                    Case NotifyCollectionChangedAction.Add
                        objCCGateways.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added
                        HasChanges = True
                    Case NotifyCollectionChangedAction.Remove
                        objCCGateways.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Removed
                        HasChanges = True
                End Select
            Next
        ElseIf (e.OldItems IsNot Nothing) Then
            For Each objCCGateways As WC_CCGateways In e.OldItems
                Select Case e.Action
                    Case NotifyCollectionChangedAction.Add
                        objCCGateways.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added
                        HasChanges = True
                    Case NotifyCollectionChangedAction.Remove
                        objCCGateways.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Removed
                        HasChanges = True
                End Select
            Next
        End If
    End Sub
End Class
