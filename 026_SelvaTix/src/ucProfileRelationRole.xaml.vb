Imports System.Windows.Controls.Primitives
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports TeltaTia
Imports WelviNo
Imports ElsaRo
Imports SyvaLio
Imports BeltaNo

''' <summary>
''' Screen for profile relation roles. It keeps its own collection and calls the web API directly.
''' GetData sets both DataContext and the list's ItemsSource to that collection's view.
''' </summary>
Public Class ucProfileRelationRole

#Region " Attributes "

    '****************************************************************************************************
    '* Name:           mobj_WebAPIClient
    '* Type:	        Object
    '* Access:         Private
    '* Notes:          Variable to hold the web api client object
    '****************************************************************************************************
    Private mobj_WebAPIClient As New WebAPIClient

    '****************************************************************************************************
    '* Name:           mlst_ProfileRelationRoles
    '* Type:	        Object
    '* Access:         Private
    '* Notes:          Variable to hold the collection of Profile Relation Role objects
    '****************************************************************************************************
    Private mlst_ProfileRelationRoles As New WelviNo.WC_ObservableCollection(Of WC_ProfileRelationRole)

#End Region

#Region " Properties "

    '**************************************************************************************************
    '* Name: ProfileDesignations
    '* Type: Property (WelviNo.WC_ObservableCollection(Of WC_ProfileRelationRole))
    '* Access: Public
    '* Notes: Exposes the private Profile Relation Roles
    '**************************************************************************************************
    Public Property ProfileDesignations() As WelviNo.WC_ObservableCollection(Of WC_ProfileRelationRole)
        Get
            Return mlst_ProfileRelationRoles
        End Get
        Set(value As WelviNo.WC_ObservableCollection(Of WC_ProfileRelationRole))
            ' Setting the property only replaces the field. The list and DataContext keep the
            ' previous view until GetData runs again, and GetData then refills the new collection.
            mlst_ProfileRelationRoles = value
        End Set
    End Property

#End Region

#Region " Constructors "

    '**************************************************************************************************
    '* Name:           Sub New
    '* Type:           Sub
    '* Access:         Public
    '* Arguments:      none
    '* Purpose:        Setup form controls and objects
    '**************************************************************************************************
    Public Sub New()

        Me.InitializeComponent()

    End Sub

#End Region

#Region " Event Procedures "

    '**************************************************************************************************
    '* Name:           Me_Load
    '* Type:           Sub
    '* Access:         Private
    '* Arguments:      sender (object) , e( RoutedEventArgs)
    '* Purpose:        Handles the load of the form
    '**************************************************************************************************
    Private Sub Me_Load(sender As Object, e As RoutedEventArgs) Handles Me.LoadedInitally

        ' The full list is fetched from the web API once, when the LoadedInitally event fires.
        GetData()

    End Sub

#Region " Button Events "

    '**************************************************************************************************
    '* Name:           btnNew_Click
    '* Type:           Sub
    '* Access:         Private
    '* Arguments:      sender (object), e (RoutedEventArgs)
    '* Purpose:        Add the new button from the about form.
    '****************************************************************************************************
    Private Sub btnNew_Click(sender As Object, e As RoutedEventArgs) Handles btnNew.Click

        ' Add empty record
        mlst_ProfileRelationRoles.Add(New WC_ProfileRelationRole)

        ' Move Record Pointer
        mlst_ProfileRelationRoles.CollectionView.MoveCurrentToLast()

        ' Focus on Description control
        txtRole.Focus()

    End Sub

    '**************************************************************************************************
    '* Name:           btnSave_Click
    '* Type:           Sub
    '* Access:         Private
    '* Arguments:      sender (object), e (RoutedEventArgs)
    '* Purpose:        Handles the click from the save button from the about form
    '**************************************************************************************************
    Private Sub btnSave_Click(sender As Object, e As RoutedEventArgs) Handles btnSave.Click

        ' First Ask if they are sure
        If WC_WPFDisplayMessage.DisplayYesNoQuestion("Are you sure you want to save your changes?", Nothing) = MessageBoxResult.Yes Then

            ' Save all records (new and old) but checking if the ID is < 0
            For Each mobj_ProfileRelationRole As WC_ProfileRelationRole In mlst_ProfileRelationRoles
                ' An ID of zero or below marks a row not yet stored, such as one added by New, so
                ' it is inserted. A positive ID is updated. Every row is sent, whether it was
                ' edited or not.
                If mobj_ProfileRelationRole.ID <= 0 Then
                    mobj_WebAPIClient.ProfileRelations.InsertProfileRelationRole(mobj_ProfileRelationRole)
                Else
                    mobj_WebAPIClient.ProfileRelations.UpdateProfileRelationRole(mobj_ProfileRelationRole)
                End If
            Next

            ' The list is reloaded so that inserted rows show their stored IDs. If any web API
            ' call throws, the loop stops and this reload is skipped, so the list stays as edited.
            GetData()

        End If

    End Sub

    '**************************************************************************************************
    '* Name: imgHelp_MouseDown
    '* Type: Sub
    '* Access: Private
    '* Arguments: sender (object), e (MouseEventArgs)
    '* Purpose: Handles the mouse down on the help image
    '**************************************************************************************************
    Private Sub imgHelp_MouseDown(sender As Object, e As System.Windows.Input.MouseEventArgs) Handles imgHelp.MouseDown
    End Sub

    '**************************************************************************************************
    '* Name:           btnDelete_Click
    '* Type:           Sub
    '* Access:         Private
    '* Arguments:      sender  (object), e (RoutedEventArgs)
    '* Purpose:        Event procedure to remove the form from the parent collection
    '**************************************************************************************************
    Private Sub btnDelete_Click(sender As Object, e As RoutedEventArgs) Handles btnDelete.Click

        ' First Ask if they are sure
        If WC_WPFDisplayMessage.DisplayYesNoQuestion("Are you sure you want to delete the selected items?", Nothing) = MessageBoxResult.Yes Then

            ' Delete all selected records
            For Each mobj_ProfileRelationRole As WC_ProfileRelationRole In mlst_ProfileRelationRoles
                ' Nothing is removed from the collection inside this loop, so the For Each is
                ' never disturbed. The deleted rows disappear only when GetData rebuilds the list.
                If mobj_ProfileRelationRole.ObjectIsSelected Then
                    mobj_WebAPIClient.ProfileRelations.DeleteProfileRelationRole(mobj_ProfileRelationRole.ID)
                End If
            Next

            ' The reload drops the deleted rows and clears every checkbox.
            GetData()

        End If

    End Sub

#End Region

#Region " CheckBox Events "

    '**************************************************************************************************
    '* Name: chkSelect_Click
    '* Type: Sub
    '* Access: Private
    '* Arguments: sender (object), e (RoutedEventArgs)
    '* Purpose: Select the clicked checkbox and select its row
    '**************************************************************************************************
    Private Sub chkSelect_Click(sender As Object, e As RoutedEventArgs)

        ' Get to current underlying data object
        Dim objSelectItem As Object
        ' Only fires when a box is checked. Unchecking leaves the current row selection unchanged.
        objSelectItem = DirectCast(sender, WC_CheckBox).DataContext

        ' Select the whole row in the list
        dgData.SelectedItem = objSelectItem

    End Sub
#End Region

#End Region

#Region " Functions "

    '**************************************************************************************************
    '* Name:           GetData
    '* Type:           Sub
    '* Access:         Private
    '* Arguments:      none
    '* Purpose:        Get the data from the web api
    '**************************************************************************************************
    Private Sub GetData()

        ' Empty list
        mlst_ProfileRelationRoles.Clear()

        ' Retrieve and add items to the collection
        For Each objData As WC_ProfileRelationRole In mobj_WebAPIClient.ProfileRelations.GetAllProfileRelationRoles
            ' The same collection instance is cleared and refilled rather than replaced, so New,
            ' Save and Delete keep working on the collection whose view is bound below. An empty
            ' result from the web API leaves the list empty.
            mlst_ProfileRelationRoles.Add(objData)
        Next

        ' Create a new view and expose it to UI
        DataContext = mlst_ProfileRelationRoles.CollectionView

        ' also add the collection view to the datagrid
        dgData.ItemsSource = mlst_ProfileRelationRoles.CollectionView

    End Sub

#End Region

End Class
