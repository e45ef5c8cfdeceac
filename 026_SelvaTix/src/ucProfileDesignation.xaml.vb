' Lets a user list, add, edit, save and delete profile-designation records through a web API
' service. The loaded handler calls GetData, which refills a single observable collection and
' binds its collection view to both this control's DataContext and the grid. New appends a blank
' row and makes it current. Save inserts or updates every row, and Delete removes each flagged row
' by ID. Each of those two runs only after a yes answer and then reloads the list through GetData.
Imports System.Windows
Imports System.Windows.Input
Imports WelviNo
Imports TeltaTia
Imports SyvaLio
Imports BeltaNo

Public Class ucVertAptAssoc_ProfileDesignation

  Private mobj_WebAPIClient As New WebAPIClient
  ''' <summary>
  ''' The setter only swaps this field, so the grid and DataContext stay on the old view until
  ''' GetData runs again.
  ''' </summary>
  Private mlst_ProfileDesignations As New WelviNo.WC_ObservableCollection(Of TeltaTia.WC_VertAptAssoc_ProfileDesignation)
  Public Property ProfileDesignations As WelviNo.WC_ObservableCollection(Of TeltaTia.WC_VertAptAssoc_ProfileDesignation)
    Get
      Return mlst_ProfileDesignations
    End Get
    Set(value As WelviNo.WC_ObservableCollection(Of TeltaTia.WC_VertAptAssoc_ProfileDesignation))
      mlst_ProfileDesignations = value
    End Set
  End Property

  Public Sub New()

    InitializeComponent()

  End Sub

  Private Sub Me_Load(sender As Object, e As RoutedEventArgs) Handles Me.LoadedInitally
    GetData()
  End Sub
#Region " Data "
  Private Sub GetData()
    ' Refilling in place, rather than appending, keeps rows from being listed twice after a save
    ' or delete.
    mlst_ProfileDesignations.Clear()
    For Each _ProfileDesignation As TeltaTia.WC_VertAptAssoc_ProfileDesignation In mobj_WebAPIClient.ProfileTypes.VertAptAssoc_ProfileDesignations.GetAll.ToList
      mlst_ProfileDesignations.Add(_ProfileDesignation)
    Next
    Me.DataContext = mlst_ProfileDesignations.CollectionView
    dgData.ItemsSource = mlst_ProfileDesignations.CollectionView
  End Sub
#End Region
#Region " Buttons "
  Private Sub btnNew_Click(sender As Object, e As RoutedEventArgs) Handles btnNew.Click
    mlst_ProfileDesignations.Add(New TeltaTia.WC_VertAptAssoc_ProfileDesignation)
    ' The bound detail fields follow the current item, so the new blank row is what the
    ' designation box edits.
    mlst_ProfileDesignations.CollectionView.MoveCurrentToLast()
    txtDesignation.Focus()
  End Sub
  Private Sub btnSave_Click(sender As Object, e As RoutedEventArgs) Handles btnSave.Click
    If WC_WPFDisplayMessage.DisplayYesNoQuestion("Are you sure you want to save your changes?", Nothing) = MessageBoxResult.Yes Then
      For Each _ProfileDesignation As TeltaTia.WC_VertAptAssoc_ProfileDesignation In mlst_ProfileDesignations
        ' Rows with ID zero or less go to Insert and all others to Update, so ID 0 is inserted and
        ' ID 12 is updated.
        If _ProfileDesignation.ID <= 0 Then
          mobj_WebAPIClient.ProfileTypes.VertAptAssoc_ProfileDesignations.Insert(_ProfileDesignation)
        Else
          mobj_WebAPIClient.ProfileTypes.VertAptAssoc_ProfileDesignations.Update(_ProfileDesignation)
        End If
      Next
      GetData()
    End If
  End Sub
  Private Sub imgHelp_MouseDown(sender As Object, e As MouseEventArgs) Handles imgHelp.MouseDown
  End Sub
  Private Sub btnDelete_Click(sender As Object, e As RoutedEventArgs) Handles btnDelete.Click
    If WC_WPFDisplayMessage.DisplayYesNoQuestion("Are you sure you want to delete the selected items?", Nothing) = MessageBoxResult.Yes Then
      For Each _ProfileDesignation As TeltaTia.WC_VertAptAssoc_ProfileDesignation In mlst_ProfileDesignations
        ' Only rows whose ObjectIsSelected flag is set are deleted, each by its ID.
        If _ProfileDesignation.ObjectIsSelected Then
          mobj_WebAPIClient.ProfileTypes.VertAptAssoc_ProfileDesignations.Delete(_ProfileDesignation.ID)
        End If
      Next
      GetData()
    End If
  End Sub

#End Region
#Region " Selection "
  Private Sub chkSelect_Click(sender As Object, e As RoutedEventArgs)
    ' Whatever the clicked checkbox is bound to becomes the grid's selected item; the cast throws
    ' if sender is not a WC_CheckBox.
    Dim _obj As Object = CType(sender, WC_CheckBox).DataContext
    dgData.SelectedItem = _obj
  End Sub
#End Region

End Class
