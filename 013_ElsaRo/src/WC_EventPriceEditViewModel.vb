' Backs an editing screen for the prices of one event. The constructor fills read-only lookup
' collections through manager objects, loads the event and, given a positive ID, one existing
' price. Save writes the single EventPrice through the price manager, while New and Delete work on
' EventPriceCollection and the current item of its collection view. HasChanges is the shared dirty
' flag: the two handlers at the end set it and a save clears it. OnDispose sets several managers
' and collections to Nothing, so the commands must not run after disposal.
#Region "Imports"
Imports WelviNo
Imports BelreNo
#End Region

Partial Public Class WC_EventPriceEditViewModel
#Region " Inherits "
    Inherits ElsaRo.WC_ViewModelBase
#End Region

#Region " Properties "
    ''' <summary>
    ''' Holds the rows that New and Delete act on; it starts empty and nothing in this class loads
    ''' it.
    ''' </summary>
    Private mobj_EventPriceCollection As WC_ObservableCollection(Of WC_EventPrice) = New WC_ObservableCollection(Of WC_EventPrice)
    ''' <summary>
    ''' This and the next three lookup collections get their values only in the constructor and stay
    ''' Nothing until it has run.
    ''' </summary>
    Private mobj_RevenueItemCollection As WC_ObservableCollection(Of WC_RevenueItem)
    Private mobj_AffCodeCollection As WC_ObservableCollection(Of WC_Affiliation)
    Private mobj_CECreditTypeCollection As WC_ObservableCollection(Of WC_CE_CreditType)
    Private mobj_AttachSurveyToCollection As WC_ObservableCollection(Of WC_NameValue)
    Private mobj_SurveyCollection As WC_ObservableCollection(Of WC_Survey) = New WC_ObservableCollection(Of WC_Survey)
    Private mobj_EventPriceAffCodeCollection As WC_ObservableCollection(Of WC_EventPriceAffCodeViewModel) = New WC_ObservableCollection(Of WC_EventPriceAffCodeViewModel)
    Private mobj_EventPriceCreditTypeCollection As WC_ObservableCollection(Of WC_EventPriceCECreditTypeViewModel) = New WC_ObservableCollection(Of WC_EventPriceCECreditTypeViewModel)
    ''' <summary>
    ''' Starts as a blank price, so the screen binds to an empty record when no EventPriceID is
    ''' given.
    ''' </summary>
    Private mobj_EventPrice As WC_EventPrice = New WC_EventPrice
    Private mobj_Event As WC_Event = New WC_Event
    Private mobj_EventPriceManager As WC_EventPriceManager = New WC_EventPriceManager
    Private mobj_EventManager As WC_EventManager = New WC_EventManager
    Private mobj_RevenueItemManager As WC_RevenueItemManager = New WC_RevenueItemManager
    Private mobj_AffiliationManager As WC_AffiliationManager = New WC_AffiliationManager
    Private mobj_CECreditTypeManager As WC_CE_CreditTypeManager = New WC_CE_CreditTypeManager
    Private mobj_EventPriceAffCodeManager As WC_EventPriceAffCodeManager = New WC_EventPriceAffCodeManager
    Private mobj_EventPriceCreditTypeManager As WC_EventPriceCreditTypeManager = New WC_EventPriceCreditTypeManager
    Private mobj_SurveyManager As WC_SurveyManager = New WC_SurveyManager
    ''' <summary>
    ''' Dirty flag that the change handlers set to True and SaveCommandMethod resets to False.
    ''' </summary>
    Private mbol_HasChanges As Boolean = False
    Private mstr_KBURL As String = ""
    Private mstr_InfoText As String = ""

    Public ReadOnly Property EventPriceCollection() As WC_ObservableCollection(Of WC_EventPrice)
        Get
            Return mobj_EventPriceCollection
        End Get
    End Property

    Public ReadOnly Property RevenueItemCollection() As WC_ObservableCollection(Of WC_RevenueItem)
        Get
            Return mobj_RevenueItemCollection
        End Get
    End Property

    Public ReadOnly Property AffCodeCollection() As WC_ObservableCollection(Of WC_Affiliation)
        Get
            Return mobj_AffCodeCollection
        End Get
    End Property

    Public ReadOnly Property CECreditTypeCollection() As WC_ObservableCollection(Of WC_CE_CreditType)
        Get
            Return mobj_CECreditTypeCollection
        End Get
    End Property

    Public ReadOnly Property AttachSurveyToCollection() As WC_ObservableCollection(Of WC_NameValue)
        Get
            Return mobj_AttachSurveyToCollection
        End Get
    End Property

    Public ReadOnly Property SurveyCollection() As WC_ObservableCollection(Of WC_Survey)
        Get
            Return mobj_SurveyCollection
        End Get
    End Property

    Public ReadOnly Property EventPriceAffCodeCollection() As WC_ObservableCollection(Of WC_EventPriceAffCodeViewModel)
        Get
            Return mobj_EventPriceAffCodeCollection
        End Get
    End Property

    Public ReadOnly Property EventPriceCreditTypeCollection() As WC_ObservableCollection(Of WC_EventPriceCECreditTypeViewModel)
        Get
            Return mobj_EventPriceCreditTypeCollection
        End Get
    End Property

    ''' <summary>
    ''' The command is created on first read and then reused, so every binding shares one instance
    ''' whose enabled state comes from CanSave.
    ''' </summary>
    Public ReadOnly Property SaveCommand() As WC_RelayCommand
        Get
            If mobj_SaveCommand Is Nothing Then
                mobj_SaveCommand = New WC_RelayCommand(AddressOf SaveCommandMethod, AddressOf CanSave)
            End If
            Return mobj_SaveCommand
        End Get
    End Property

    Public ReadOnly Property NewCommand() As WC_RelayCommand
        Get
            If mobj_NewCommand Is Nothing Then
                mobj_NewCommand = New WC_RelayCommand(AddressOf NewCommandMethod, AddressOf CanNew)
            End If
            Return mobj_NewCommand
        End Get
    End Property

    Public ReadOnly Property DeleteCommand() As WC_RelayCommand
        Get
            If mobj_DeleteCommand Is Nothing Then
                mobj_DeleteCommand = New WC_RelayCommand(AddressOf DeleteCommandMethod, AddressOf CanDelete)
            End If
            Return mobj_DeleteCommand
        End Get
    End Property

    ''' <summary>
    ''' The setter raises a notification on every assignment, even when the value does not change,
    ''' so bound controls always refresh.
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
    ''' Replacing the whole object raises "EventPrice", so bindings to its members pick up the new
    ''' instance.
    ''' </summary>
    Public Property EventPrice As WC_EventPrice
        Get
            Return mobj_EventPrice
        End Get
        Set(value As WC_EventPrice)
            mobj_EventPrice = value
            OnPropertyChanged("EventPrice")
        End Set
    End Property

    Public Property [Event] As WC_Event
        Get
            Return mobj_Event
        End Get
        Set(value As WC_Event)
            mobj_Event = value
            OnPropertyChanged("Event")
        End Set
    End Property
#End Region

#Region " Methods "

#Region " Constructor "

    ''' <summary>
    ''' EventPriceID defaults to 0, and any value of 0 or less skips the price lookup, leaving the
    ''' blank WC_EventPrice from the field initialiser.
    ''' </summary>
    Public Sub New(ByVal EventID As Integer, Optional ByVal EventPriceID As Integer = 0)
        ' Sets datacontext for ViewModels directly relating to this View
        mobj_RevenueItemCollection = New WC_ObservableCollection(Of WC_RevenueItem)(mobj_RevenueItemManager.GetActiveRevenueItems(True))
        mobj_AffCodeCollection = New WC_ObservableCollection(Of WC_Affiliation)(mobj_AffiliationManager.GetAllAffiliations(True))
        mobj_CECreditTypeCollection = New WC_ObservableCollection(Of WC_CE_CreditType)(mobj_CECreditTypeManager.GetCE_CreditTypeList)
        mobj_AttachSurveyToCollection = New WC_ObservableCollection(Of WC_NameValue)(mobj_EventPriceManager.GetAttachSurveyToOptions)
        mobj_SurveyCollection = New WC_ObservableCollection(Of WC_Survey)(mobj_SurveyManager.GetActiveSurveyList(True))
        ' Assigns through the property so that "Event" is raised for the view.
        [Event] = mobj_EventManager.GetEvent(EventID)
        ' Both mapping flags are set before GetEventPrice runs, so they are already in force when
        ' the price is loaded. Setting them after the load would have no effect on it.
        mobj_EventPriceManager.IncludeEventPriceAffCodeRestrictionsInDataMapping = True
        mobj_EventPriceManager.IncludeEventPriceCECreditTypesInDataMapping = True

        If EventPriceID > 0 Then
            EventPrice = mobj_EventPriceManager.GetEventPrice(EventPriceID, False, False)
        End If

    End Sub

#End Region

#Region " Overrides "

#Region " OnDispose "

    ''' <summary>
    ''' Only the listed references are set to Nothing. Later calls to Save, New or Delete would
    ''' reach a Nothing manager or collection and throw.
    ''' </summary>
    Protected Overrides Sub OnDispose()
        mobj_EventPriceManager = Nothing
        mobj_RevenueItemCollection = Nothing
        mobj_AffCodeCollection = Nothing
        mobj_CECreditTypeCollection = Nothing
        mobj_EventPriceAffCodeManager = Nothing
        mobj_EventPriceCreditTypeManager = Nothing
        mobj_SurveyManager = Nothing
    End Sub

#End Region

#End Region

#Region " Commands "

#Region " Save "

    ''' <summary>
    ''' The manager saves a list, so the single price is wrapped in a one-item list and read back
    ''' from index 0. This picks up whatever object the manager left in that slot and raises
    ''' EventPrice for the view.
    ''' </summary>
    Public Sub SaveCommandMethod()

        Dim objList As New List(Of WC_EventPrice)
        objList.Add(EventPrice)
        mobj_EventPriceManager.Save(objList)
        EventPrice = objList(0)
        ' Cleared only after Save returns. If Save throws, the flag stays True.
        HasChanges = False

    End Sub

    ''' <summary>
    ''' Always True, so the Save command is never disabled.
    ''' </summary>
    Public Function CanSave() As Boolean
        Return True
    End Function

#End Region

#Region " New "

    ''' <summary>
    ''' The new blank price is added to the collection and not assigned to EventPrice. Moving the
    ''' view to the last item makes it the current row, which the parameterless Delete would then
    ''' act on.
    ''' </summary>
    Public Sub NewCommandMethod()
        Dim objEventPrice As New WC_EventPrice
        mobj_EventPriceCollection.Add(objEventPrice)
        Me.EventPriceCollection.CollectionView.MoveCurrentToLast()
    End Sub

    Public Function CanNew() As Boolean
        Return True
    End Function

#End Region

#Region " Delete "

    Public Sub DeleteCommandMethod()

        ' With no current row (for example an empty collection), nothing is deleted.
        If Me.EventPriceCollection.CollectionView.CurrentItem IsNot Nothing Then
            Dim objEventPrice As WC_EventPrice = DirectCast(Me.EventPriceCollection.CollectionView.CurrentItem, WC_EventPrice)

            ' The row is deleted through the manager first and removed from the collection second.
            ' If Delete throws, the row stays in the collection.
            mobj_EventPriceManager.Delete(objEventPrice, Nothing, Nothing)
            mobj_EventPriceCollection.Remove(objEventPrice)
        End If
    End Sub

    ''' <summary>
    ''' objList is a separate List, so removing from the observable collection does not disturb this
    ''' loop. An empty list does nothing.
    ''' </summary>
    Public Sub DeleteCommandMethod(objList As List(Of WC_EventPrice))
        For Each objEventPrice As WC_EventPrice In objList
            mobj_EventPriceManager.Delete(objEventPrice, Nothing, Nothing)
            mobj_EventPriceCollection.Remove(objEventPrice)
        Next

    End Sub

    Public Function CanDelete() As Boolean
        Return True
    End Function

#End Region

#End Region

#Region " Event Handlers "

    ''' <summary>
    ''' Marks the sender Modified for any property change, including selection. The comparison is
    ''' lower-cased and trimmed, so "ObjectIsSelected" in any casing leaves HasChanges unchanged.
    ''' The sender must be a WC_EventPrice or the cast throws.
    ''' </summary>
    Private Sub PropertyValueChanged(sender As Object, e As System.ComponentModel.PropertyChangedEventArgs)
        'When data changes we need to set the state of the data structure to 'changed'
        DirectCast(sender, WC_EventPrice).ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Modified
        If e.PropertyName.ToLower.Trim <> "objectisselected" Then
            HasChanges = True
        End If
    End Sub

    ''' <summary>
    ''' For an Add, the new items arrive in NewItems and are marked Added. For a Remove, NewItems is
    ''' empty and the removed items arrive in OldItems, so the second branch marks them Removed.
    ''' Other actions, such as Reset, change no state and leave HasChanges alone.
    ''' </summary>
    Private Sub CollectionChanged(ByVal Sender As Object, ByVal e As System.Collections.Specialized.NotifyCollectionChangedEventArgs)
        If e.NewItems IsNot Nothing Then
            ' Each item must be a WC_EventPrice, or the loop variable conversion throws.
            For Each objEventPrice As WC_EventPrice In e.NewItems
                Select Case e.Action
                    Case Specialized.NotifyCollectionChangedAction.Add
                        objEventPrice.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added
                        HasChanges = True
                    Case Specialized.NotifyCollectionChangedAction.Remove
                        objEventPrice.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Removed
                        HasChanges = True
                End Select
            Next
        ElseIf e.OldItems IsNot Nothing Then
            'Could be a filter being applied - so set the state of the row back accordingly
            For Each objEventPrice As WC_EventPrice In e.OldItems
                Select Case e.Action
                    Case Specialized.NotifyCollectionChangedAction.Add
                        objEventPrice.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added
                        HasChanges = True
                    Case Specialized.NotifyCollectionChangedAction.Remove
                        objEventPrice.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Removed
                        HasChanges = True
                End Select
            Next
        End If
    End Sub

#End Region

#End Region
End Class
