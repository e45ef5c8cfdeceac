''' <summary>
''' Interaction logic for WC_DataNavigator.xaml
''' </summary>
Partial Public Class WC_DataNavigator
    Inherits UserControl

#Region " Events "
    ''' <summary>
    ''' The drop-down selection moves inside this control through the navigation button handlers
    ''' below; outside code learns of a move through RecordNavigated.
    ''' </summary>
    Public Event NextRecord(sender As Object, e As RoutedEventArgs)
    Public Event PreviousRecord(sender As Object, e As RoutedEventArgs)
    Public Event FirstRecord(sender As Object, e As RoutedEventArgs)
    Public Event LastRecord(sender As Object, e As RoutedEventArgs)

    ''' <summary>
    ''' SaveRecords, DeleteCurrentRecord, SearchRecords, NewRecord and CancelChanges are raised
    ''' first in their button handlers, so a listener's changes to the items are in place before the
    ''' button states are recalculated.
    ''' </summary>
    Public Event SaveRecords(sender As Object, e As RoutedEventArgs)
    Public Event DeleteCurrentRecord(sender As Object, e As RoutedEventArgs)
    Public Event SearchRecords(sender As Object, e As RoutedEventArgs)

    Public Event NewRecord(sender As Object, e As RoutedEventArgs)
    Public Event CancelChanges(sender As Object, e As RoutedEventArgs)

    ''' <summary>
    ''' Raised from SelectionChanged only while mbol_InitalBindingSet is True, so selection changes
    ''' made while the list is first bound do not reach listeners.
    ''' </summary>
    Public Event RecordNavigated(sender As Object, e As RoutedEventArgs)
#End Region

#Region " Variables "
    ''' <summary>
    ''' Copied to the drop-down only in SetNavigationBinding and only when non-empty; a change made
    ''' after binding has no effect until SetNavigationBinding runs again.
    ''' </summary>
    Private mstr_DisplayMemberPath As String = ""
    Private mstr_SelectedValuePath As String = ""

    ''' <summary>
    ''' The five Show flags are read in SetNavigationBinding, which collapses a button whose flag is
    ''' False; setting a flag back to True later does not make the button visible again.
    ''' </summary>
    Private mbol_ShowNew As Boolean = True
    Private mbol_ShowSave As Boolean = True
    Private mbol_ShowCancel As Boolean = True
    Private mbol_ShowDelete As Boolean = True
    Private mbol_ShowSearch As Boolean = True

    ''' <summary>
    ''' Cached item type, Object until BindingItemType first finds an item; it keeps the last type
    ''' found even after the list becomes empty.
    ''' </summary>
    Private mobj_BindingItemType As Type = GetType(Object)

    ''' <summary>
    ''' False by default; the host sets it through IntialBindingSet once binding is done, which
    ''' turns on RecordNavigated.
    ''' </summary>
    Private mbol_InitalBindingSet As Boolean = False
#End Region

#Region " Constructor "
    ''' <summary>
    ''' Selection and display settings reach the drop-down only through SetNavigationBinding, and
    ''' the button visibility flags are applied there as well.
    ''' </summary>
    Public Sub New()
        ' This call is required by the designer.
        Me.InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
#End Region

#Region " Properties "

    Public Property IntialBindingSet As Boolean
        Get
            Return Me.mbol_InitalBindingSet
        End Get
        Set(value As Boolean)
            Me.mbol_InitalBindingSet = value
        End Set
    End Property

    Public Property ShowNew As Boolean
        Get
            Return Me.mbol_ShowNew
        End Get
        Set(value As Boolean)
            Me.mbol_ShowNew = value
        End Set
    End Property
    Public Property ShowSave As Boolean
        Get
            Return Me.mbol_ShowSave
        End Get
        Set(value As Boolean)
            Me.mbol_ShowSave = value
        End Set
    End Property
    Public Property ShowCancel As Boolean
        Get
            Return Me.mbol_ShowCancel
        End Get
        Set(value As Boolean)
            Me.mbol_ShowCancel = value
        End Set
    End Property
    Public Property ShowDelete As Boolean
        Get
            Return Me.mbol_ShowDelete
        End Get
        Set(value As Boolean)
            Me.mbol_ShowDelete = value
        End Set
    End Property
    Public Property ShowSearch As Boolean
        Get
            Return Me.mbol_ShowSearch
        End Get
        Set(value As Boolean)
            Me.mbol_ShowSearch = value
        End Set
    End Property

    ''' <summary>
    ''' Setting this changes the drop-down selection, which runs ddNavigator_SelectionChanged and so
    ''' updates the buttons and may raise RecordNavigated.
    ''' </summary>
    Public Property SelectedIndex As Integer
        Get
            Return Me.ddNavigator.SelectedIndex
        End Get
        Set(value As Integer)
            Me.ddNavigator.SelectedIndex = value
        End Set
    End Property

    Public ReadOnly Property Items As ItemCollection
        Get
            Return Me.ddNavigator.Items
        End Get
    End Property

    Public Property SelectedItem As Object
        Get
            Return Me.ddNavigator.SelectedItem
        End Get
        Set(value As Object)
            Me.ddNavigator.SelectedItem = value
        End Set
    End Property
    Public Property DisplayMemberPath As String
        Get
            Return Me.mstr_DisplayMemberPath
        End Get
        Set(value As String)
            Me.mstr_DisplayMemberPath = value
        End Set
    End Property
    Public Property SelectedValuePath As String
        Get
            Return Me.mstr_SelectedValuePath
        End Get
        Set(value As String)
            Me.mstr_SelectedValuePath = value
        End Set
    End Property

    ''' <summary>
    ''' Reads the source's type directly, so a source must already have been set through
    ''' SetNavigationBinding.
    ''' </summary>
    Public ReadOnly Property BindingObjectType As Type
        Get
            Return Me.ddNavigator.ItemsSource.GetType
        End Get
    End Property

    Public ReadOnly Property BindingItemType As Type
        Get
            ' Takes the runtime type of the first item, so a list of mixed types reports only the
            ' type of item 0.
            If Not IsNothing(Me.ddNavigator.ItemsSource) Then
                If Me.ddNavigator.Items.Count > 0 Then
                    Me.mobj_BindingItemType = Me.ddNavigator.Items(0).GetType
                End If
            End If
            Return Me.mobj_BindingItemType
        End Get
    End Property

#End Region

    ''' <summary>
    ''' Sets the source, applies the non-empty member paths, collapses hidden buttons, enables the
    ''' button container, then sets the navigation buttons for the new items.
    ''' </summary>
    Public Sub SetNavigationBinding(BindingObject As Object)

        Me.ddNavigator.ItemsSource = BindingObject
        If Me.DisplayMemberPath <> "" Then
            Me.ddNavigator.DisplayMemberPath = Me.DisplayMemberPath
        End If
        If Me.SelectedValuePath <> "" Then
            Me.ddNavigator.SelectedValuePath = Me.SelectedValuePath
        End If

        If Not Me.ShowNew Then
            Me.btnNew.Visibility = Visibility.Collapsed
        End If

        If Not Me.ShowSave Then
            Me.btnSave.Visibility = Visibility.Collapsed
        End If

        If Not Me.ShowCancel Then
            Me.btnCancel.Visibility = Visibility.Collapsed
        End If

        If Not Me.ShowSearch Then
            Me.btnSearch.Visibility = Visibility.Collapsed
        End If

        If Not Me.ShowDelete Then
            Me.btnDelete.Visibility = Visibility.Collapsed
        End If

        Me.grdNavigationContainer.IsEnabled = True


        ' Needed because binding may not change the selection, so SelectionChanged may not fire to
        ' do this.
        Me.EnableOrDisableNavigationButtons()

    End Sub

    Private Sub EnableSaveAndCancelButtons()
        Me.btnSave.IsEnabled = True

        Me.btnCancel.IsEnabled = True

    End Sub

    Private Sub DisableSaveAndCancelButtons()

        Me.btnSave.IsEnabled = False

        Me.btnCancel.IsEnabled = False


    End Sub

    ''' <summary>
    ''' The event goes first so the handler can add the record; moving to the last item then selects
    ''' it if it was appended. Save and Cancel are enabled because the new record is unsaved.
    ''' </summary>
    Private Sub btnNew_Click(sender As Object, e As RoutedEventArgs) Handles btnNew.Click
        RaiseEvent NewRecord(sender, e)

        ' Calls the Last handler directly instead of raising LastRecord, so this move reaches
        ' listeners only through RecordNavigated.
        Me.btnLast_Click(sender, e)

        Me.EnableOrDisableNavigationButtons()
        Me.EnableSaveAndCancelButtons()

    End Sub

    Private Sub btnSave_Click(sender As Object, e As RoutedEventArgs) Handles btnSave.Click
        RaiseEvent SaveRecords(sender, e)

        Me.EnableOrDisableNavigationButtons()
        Me.DisableSaveAndCancelButtons()

    End Sub

    Private Sub btnSearch_Click(sender As Object, e As RoutedEventArgs) Handles btnSearch.Click
        RaiseEvent SearchRecords(sender, e)

    End Sub

    ''' <summary>
    ''' After a delete, Save and Cancel are enabled, so the removal counts as a pending change to be
    ''' saved or cancelled.
    ''' </summary>
    Private Sub btnDelete_Click(sender As Object, e As RoutedEventArgs) Handles btnDelete.Click
        RaiseEvent DeleteCurrentRecord(sender, e)

        Me.EnableOrDisableNavigationButtons()
        Me.EnableSaveAndCancelButtons()

    End Sub

    Private Sub btnCancel_Click(sender As Object, e As RoutedEventArgs) Handles btnCancel.Click
        RaiseEvent CancelChanges(sender, e)

        Me.EnableOrDisableNavigationButtons()
        Me.DisableSaveAndCancelButtons()

    End Sub

    ''' <summary>
    ''' The buttons are updated on every selection change, including programmatic ones from the
    ''' navigation buttons and SelectedIndex.
    ''' </summary>
    Private Sub ddNavigator_SelectionChanged(sender As Object, e As RoutedEventArgs) Handles ddNavigator.SelectionChanged
        Me.EnableOrDisableNavigationButtons()

        If Me.mbol_InitalBindingSet Then
            RaiseEvent RecordNavigated(sender, e)
        End If

    End Sub

    ''' <summary>
    ''' All four buttons start enabled, then the ones that would go past an end are disabled.
    ''' Example with 5 items, so the max index is 4: index 0 disables First and Previous, index 4
    ''' disables Next and Last, index 2 leaves all enabled. With one item or none, the max index is
    ''' 0 or -1 and all four are disabled. With several items and no selection (index -1), all stay
    ''' enabled.
    ''' </summary>
    Private Sub EnableOrDisableNavigationButtons()

        Me.btnPrevious.IsEnabled = True
        Me.btnFirst.IsEnabled = True
        Me.btnNext.IsEnabled = True
        Me.btnLast.IsEnabled = True

        Dim int_MaxIndex As Integer = 0
        If Not IsNothing(Me.ddNavigator.Items) Then
            int_MaxIndex = Me.ddNavigator.Items.Count - 1
        End If


        If int_MaxIndex > 0 Then
            Select Case Me.ddNavigator.SelectedIndex
                Case 0
                    Me.btnPrevious.IsEnabled = False
                    Me.btnFirst.IsEnabled = False
                Case int_MaxIndex
                    Me.btnNext.IsEnabled = False
                    Me.btnLast.IsEnabled = False
                Case Else
                    'Do nothing
            End Select
        Else
            'Disable all Buttons
            Me.btnPrevious.IsEnabled = False
            Me.btnFirst.IsEnabled = False

            Me.btnNext.IsEnabled = False
            Me.btnLast.IsEnabled = False

        End If

    End Sub

    Private Sub btnFirst_Click(sender As Object, e As RoutedEventArgs) Handles btnFirst.Click

        ' The guard skips the set when already at 0, so no SelectionChanged event is raised; with
        ' no selection (-1) nothing happens.
        If Me.ddNavigator.SelectedIndex > 0 Then
            Me.ddNavigator.SelectedIndex = 0
        End If

    End Sub

    Private Sub btnPrevious_Click(sender As Object, e As RoutedEventArgs) Handles btnPrevious.Click

        If Me.ddNavigator.SelectedIndex > 0 Then
            Me.ddNavigator.SelectedIndex = Me.ddNavigator.SelectedIndex - 1
        End If

    End Sub

    Private Sub btnNext_Click(sender As Object, e As RoutedEventArgs) Handles btnNext.Click

        ' From no selection (-1) this moves to index 0; at the last index nothing changes.
        If Me.ddNavigator.SelectedIndex < Me.ddNavigator.Items.Count - 1 Then
            Me.ddNavigator.SelectedIndex = Me.ddNavigator.SelectedIndex + 1
        End If

    End Sub

    Private Sub btnLast_Click(sender As Object, e As RoutedEventArgs) Handles btnLast.Click

        ' With an empty list Count - 1 is -1, which is not greater than SelectedIndex -1, so the
        ' selection is left alone.
        If Me.ddNavigator.SelectedIndex < Me.ddNavigator.Items.Count - 1 Then
            Me.ddNavigator.SelectedIndex = Me.ddNavigator.Items.Count - 1
        End If

    End Sub

    ''' <summary>
    ''' Cancel follows Save only when ShowCancel is set, unlike EnableCancel, which enables it
    ''' whatever the flag.
    ''' </summary>
    Public Sub EnableSave()
        Me.btnSave.IsEnabled = True
        If Me.ShowCancel Then
            Me.btnCancel.IsEnabled = True
        End If
    End Sub

    Public Sub EnableNew()
        Me.btnNew.IsEnabled = True

    End Sub

    Public Sub EnableDelete()
        Me.btnDelete.IsEnabled = True

    End Sub

    Public Sub EnableSearch()
        Me.btnSearch.IsEnabled = True

    End Sub

    Public Sub EnableCancel()
        Me.btnCancel.IsEnabled = True
    End Sub

    ''' <summary>
    ''' Mirrors EnableSave: Cancel is disabled with Save only when ShowCancel is set.
    ''' </summary>
    Public Sub DisableSave()
        Me.btnSave.IsEnabled = False
        If Me.ShowCancel Then
            Me.btnCancel.IsEnabled = False
        End If
    End Sub

    Public Sub DisableNew()
        Me.btnNew.IsEnabled = False

    End Sub

    Public Sub DisableDelete()
        Me.btnDelete.IsEnabled = False

    End Sub

    Public Sub DisableSearch()
        Me.btnSearch.IsEnabled = False

    End Sub

    Public Sub DisableCancel()
        Me.btnCancel.IsEnabled = False

    End Sub

End Class
