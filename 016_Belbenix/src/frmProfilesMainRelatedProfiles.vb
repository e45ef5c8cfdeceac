' Lists and edits the relations of one profile in an Xceed grid. Setting ProfileID loads the
' profile. The Load handler then prepares the form and starts a background fetch of the relation
' rows, the map of profiles holding edit access and, on first load only, the role list. The
' completion handler binds these and wires the cell editors. Context-menu handlers act on the
' selected row or on all rows. The save handler compares each changed row with its original
' DataRow values and pushes relation updates, edit-permission grants or removals and membership
' code updates. A second background worker reads tab security and can lock the menu and text
' boxes.
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports Xceed.Editors
Imports Xceed.Grid.Editors
Imports BelreNo

Imports TeltaTia
Imports SyvaLio

Public Class frmProfilesMainRelatedProfiles
    Inherits WC_WindowsForm

    ''' <summary>
    ''' Id of the profile whose relations are shown. Every query, update and service call here uses
    ''' it. It is written only through the ProfileID property and stays 0 until that is set.
    ''' </summary>
    Private mint_ProfileID As Integer = 0

    ''' <summary>
    ''' Stays Nothing until the first background load completes. GetDataAsync treats Nothing as the
    ''' signal to request roles, so roles are fetched once per form instance.
    ''' SetupRelatedProfileGridEditableFields enumerates this list and runs only after
    ''' GetDataCompleted has assigned it.
    ''' </summary>
    Private mlst_Roles As List(Of WC_ProfileRelationRole) = Nothing

    ''' <summary>
    ''' Loaded by the ProfileID setter and replaced by an empty instance when the lookup returns
    ''' Nothing. Its ProfileId is the target of the edit permissions granted or removed on save.
    ''' </summary>
    Private mobj_Profile As WelviNo.WC_Profile


    Private _allowMainContactToLoginAsRelatedProfile As Boolean = False

    ''' <summary>
    ''' Backing store for the edit-access map. It is Nothing until the first GetDataCompleted stores
    ''' the dictionary returned by the worker.
    ''' </summary>
    Private mdict_ProfileIdsWithEditAccessBacker As IDictionary(Of Integer, Profile.PermissionGrantMethodEnum)
    ''' <summary>
    ''' Maps a related profile id to the way it was granted edit access to this profile.
    ''' RelationMustBeEditor reads it to decide whether the RelIsEditor flag is forced on.
    ''' </summary>
    Private Property mdict_ProfileIdsWithEditAccess As IDictionary(Of Integer, Profile.PermissionGrantMethodEnum)
        Get
            ' While the backer is Nothing, a new empty dictionary is returned on each read.
            ' Lookups therefore simply find no key before data arrives, but anything added to that
            ' returned object is not kept.
            Return If(mdict_ProfileIdsWithEditAccessBacker, New Dictionary(Of Integer, Profile.PermissionGrantMethodEnum))
        End Get
        Set(value As IDictionary(Of Integer, Profile.PermissionGrantMethodEnum))
            mdict_ProfileIdsWithEditAccessBacker = value
        End Set
    End Property

    ''' <summary>
    ''' Runs the configuration step and then GetSetup. Any exception is recorded through IG_Error
    ''' and shown in a message box rather than rethrown, so the form still opens with whatever setup
    ''' succeeded.
    ''' </summary>
    Private Sub frmProfilesMainRelatedProfiles_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try

            SetupPertinentProfileRelationConfigSettings()

            GetSetup()
        Catch ex As Exception
            Dim ig_Error As New IG_Error
            ig_Error.ErrorDate = Now().ToString
            ig_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            ig_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            ig_Error.StackTrace = ex.StackTrace
            ig_Error.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                ig_Error.InnerException = ex.InnerException.ToString
            End If
            ig_Error.FormName = Me.Name
            ' RecordError is called only after the time, user, catalog, stack trace, message,
            ' inner exception text and form name are filled. The same recording block is repeated
            ' in the other handlers of this form.
            ig_Error.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub


    ''' <summary>
    ''' Set True when GetDataAsync starts a worker, and back to False in GetDataCompleted.
    ''' </summary>
    Private mbol_AsyncBusy As Boolean = False

    ''' <summary>
    ''' Order of setup: attach the context menu, give SqlConnection1 the application connection
    ''' string, apply form defaults, then start the asynchronous data load and the asynchronous
    ''' security check. Both workers return immediately, so the column hiding at the end runs before
    ''' any rows arrive. That step addresses the RoleID, Role and TotalUnits columns by name, so
    ''' they must already exist on the grid.
    ''' </summary>
    Private Sub GetSetup()

        dgRelatedProfiles.ContextMenu = RelatedProfileMenu1

        ' The connection string is set here, before any data load starts.
        ' SetupRelatedProfileGridEditableFields later fills the relation type picklist and closes
        ' SqlConnection1 afterwards.
        SqlConnection1.ConnectionString = WC_ApplicationManager.ApplicationInstance.ConnectionString

        Dim FormSetup As New FormSetUp()
        FormSetup.ApplyDefaults(Me)

        GetData()

        SetRelatedProfilesTabSecurity()

        If Not ProfileTypeHelper.IsProfileTypesEnabled Then
            dgRelatedProfiles.Columns("RoleID").Visible = False
            dgRelatedProfiles.Columns("Role").Visible = False
            dgRelatedProfiles.Columns("TotalUnits").Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Public reload entry point. It only starts the background fetch and returns at once. The grid
    ''' rows are cleared immediately and refilled when GetDataCompleted runs.
    ''' </summary>
    Public Sub GetData()

        GetDataAsync()

    End Sub

    ''' <summary>
    ''' Disables every menu item except the two grid-state commands. Captions are matched by exact
    ''' text, so renaming either caption would disable it as well. Used when the security level is
    ''' 1.
    ''' </summary>
    Private Sub DisableContextMenu(ByVal ContextMenu As ContextMenu)

        Dim c As Integer

        For c = 0 To ContextMenu.MenuItems.Count - 1
            If ContextMenu.MenuItems(c).Text = "Save Grid State" Or ContextMenu.MenuItems(c).Text = "Restore Default Grid On Next Open" Then
            Else
                ContextMenu.MenuItems(c).Enabled = False
            End If
        Next

    End Sub

    ''' <summary>
    ''' Sets ReadOnly on text boxes that are direct children of the form or children of those
    ''' children. Text boxes nested deeper than two levels keep their current state.
    ''' </summary>
    Private Sub MakeTextBoxesReadOnly()

        Dim c As Integer
        For c = 0 To MyBase.Controls.Count - 1
            If TypeOf MyBase.Controls(c) Is TextBox Then
                CType(MyBase.Controls(c), TextBox).ReadOnly = True
            Else
                Dim ctrl As Control
                For Each ctrl In CType(MyBase.Controls(c), Control).Controls
                    If TypeOf ctrl Is TextBox Then
                        CType(ctrl, TextBox).ReadOnly = True
                    End If
                Next
            End If
        Next

    End Sub

    ''' <summary>
    ''' Exports the grid as currently shown, using IG_ExcelExport.
    ''' </summary>
    Private Sub cmdExcelRelProfiles_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExcelRelProfiles.Click

        Dim cls_IGE As New IG_ExcelExport
        cls_IGE.CreateExcelFileFromXceedGrid(dgRelatedProfiles)
        cls_IGE = Nothing

    End Sub

    ''' <summary>
    ''' Makes the selected relation the main contact of this profile. The service returns a message,
    ''' which is shown before the grid is reloaded.
    ''' </summary>
    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem3.Click

        Try

            Dim intRelationID As Integer = 0
            Dim rowCount As Integer
            ' This selection scan keeps overwriting the id, so with several rows selected the last
            ' selected row wins. With no selection, 0 is passed on. The same scan appears in the
            ' other single-row menu handlers.
            For rowCount = 0 To dgRelatedProfiles.DataRows.Count - 1
                If CType(dgRelatedProfiles.DataRows(rowCount), Xceed.Grid.Row).IsSelected Then
                    intRelationID = CInt(CType(dgRelatedProfiles.DataRows(rowCount), Xceed.Grid.CellRow).Cells("RelationID").Value)
                End If
            Next

            Dim cls_IPR As New IG_ProfileRelation
            MessageBox.Show(cls_IPR.SetRelatedProfileAsMainContact(mint_ProfileID, intRelationID), "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            GetData()
        Catch ex As Exception
            ' Errors are not recorded here; they propagate out of the click handler.
            Throw (ex)
        End Try

    End Sub

    ''' <summary>
    ''' Turns on ReceivesCommunication for the selected relation through the service, shows the
    ''' returned message and reloads the grid. The wait cursor covers the service call.
    ''' </summary>
    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem4.Click

        Cursor = Cursors.WaitCursor
        Try

            Dim intRelationID As Integer = 0
            Dim rowCount As Integer
            For rowCount = 0 To dgRelatedProfiles.DataRows.Count - 1
                If CType(dgRelatedProfiles.DataRows(rowCount), Xceed.Grid.Row).IsSelected Then
                    intRelationID = CInt(CType(dgRelatedProfiles.DataRows(rowCount), Xceed.Grid.CellRow).Cells("RelationID").Value)
                End If
            Next

            Dim cls_IPR As New IG_ProfileRelation
            MessageBox.Show(cls_IPR.UpdateRelationReceivesCommunicationStatus(intRelationID, True), "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            GetData()
        Catch ex As Exception
            Throw (ex)
        End Try
        Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Opens every related profile in the main profile form, whether or not its row is selected.
    ''' Each RelProfileID is queued with AddMultipleProfilesToProfileMainForm_Add, and the batch is
    ''' shown once at the end.
    ''' </summary>
    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem6.Click

        Try

            Dim cls_IP As New IG_Profile
            Dim rowCount As Integer
            For rowCount = 0 To dgRelatedProfiles.DataRows.Count - 1
                cls_IP.AddMultipleProfilesToProfileMainForm_Add(CInt(CType(dgRelatedProfiles.DataRows(rowCount), Xceed.Grid.CellRow).Cells("RelProfileID").Value), False, -1)
            Next
            cls_IP.AddMultipleProfilesToProfileMainFormShow(-1)
            cls_IP = Nothing
        Catch ex As Exception
            Dim ig_Error As New IG_Error
            ig_Error.ErrorDate = Now().ToString
            ig_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            ig_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            ig_Error.StackTrace = ex.StackTrace
            ig_Error.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                ig_Error.InnerException = ex.InnerException.ToString
            End If
            ig_Error.FormName = Me.Name
            ig_Error.RecordError()
            MessageBox.Show(ex.Message & vbCr & ex.GetBaseException.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Like the handler above, but only rows whose InvRelationTypePrimaryRelation is true are
    ''' queued. The DBNull check skips rows with no value, so CBool is never applied to DBNull.
    ''' </summary>
    Private Sub MenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem7.Click

        Try

            Dim c As Integer
            Dim cls_IP As New IG_Profile
            For c = 0 To dgRelatedProfiles.DataRows.Count - 1
                If Not TypeOf CType(dgRelatedProfiles.DataRows(c), Xceed.Grid.CellRow).Cells("InvRelationTypePrimaryRelation").Value Is DBNull Then
                    If CBool(CType(dgRelatedProfiles.DataRows(c), Xceed.Grid.CellRow).Cells("InvRelationTypePrimaryRelation").Value) Then
                        cls_IP.AddMultipleProfilesToProfileMainForm_Add(CInt(CType(dgRelatedProfiles.DataRows(c), Xceed.Grid.CellRow).Cells("RelProfileID").Value), False, -1)
                    End If
                End If
            Next
            cls_IP.AddMultipleProfilesToProfileMainFormShow(-1)
            cls_IP = Nothing
        Catch ex As Exception
            Dim ig_Error As New IG_Error
            ig_Error.ErrorDate = Now().ToString
            ig_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            ig_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            ig_Error.StackTrace = ex.StackTrace
            ig_Error.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                ig_Error.InnerException = ex.InnerException.ToString
            End If
            ig_Error.FormName = Me.Name
            ig_Error.RecordError()
            MessageBox.Show(ex.Message & vbCr & ex.GetBaseException.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Clears every main contact flag for this profile through the service, shows the returned
    ''' message and reloads.
    ''' </summary>
    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem8.Click

        Try

            Dim cls_IPR As New IG_ProfileRelation
            MessageBox.Show(cls_IPR.ClearProfileMainContacts(mint_ProfileID), "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            GetData()
        Catch ex As Exception
            Throw (ex)
        End Try

    End Sub

    ''' <summary>
    ''' Builds the two combo editors for the grid. Relation types come from the RelationType table,
    ''' sorted by name. Roles come from mlst_Roles, so that list must already be loaded;
    ''' GetDataCompleted assigns it before calling this. The method also rebuilds
    ''' _lstPrimaryRelationTypeIds, which the inverse relation type change handler reads.
    ''' </summary>
    Private Sub SetupRelatedProfileGridEditableFields()

        Try

            ' get type status options
            Dim ceSource As New Xceed.Grid.Editors.ComboBoxEditor()

            ' The editor shows the type name and stores RelationTypeID as the cell value, because
            ' ValueMember points to the second column.
            ceSource.Columns.Add(New ColumnInfo("RelationType", GetType(System.String)))
            ceSource.Columns.Add(New ColumnInfo("RelationTypeID", GetType(System.Int32)))
            ceSource.ValueMember = "RelationTypeID"
            ceSource.Columns(0).Width = 200

            ' Setup list of Primary RelationTypeIDs.
            Me._lstPrimaryRelationTypeIds.Clear()

            ' clear all tables, query for relationtype data and populate comboboxes
            Me.DsRelationTypePickList1.Clear()
            ' get relation type data
            daRelationTypes.SelectCommand.CommandText = " Select RelationTypeID, RelationType, IsNull(PrimaryRelation, 0) AS PrimaryRelation " & _
             "From RelationType Order By RelationType ASC"
            ' The query maps a NULL PrimaryRelation to 0, so the CBool in the loop never receives
            ' DBNull. The typed table was cleared just before, so a reload does not duplicate
            ' rows.
            Me.daRelationTypes.Fill(Me.DsRelationTypePickList1.Tables(0))

            ' Each type becomes a combo item of name and id. For example, a row with
            ' RelationTypeID 5 and PrimaryRelation 1 adds the item and also puts 5 in the primary
            ' id list.
            For Each drRelationTypeRow As DataRow In Me.DsRelationTypePickList1.Tables(0).Rows
                Dim intRelationTypeID As Integer = CInt(drRelationTypeRow("RelationTypeID"))
                ceSource.Items.Add(New Object() {drRelationTypeRow("RelationType").ToString(), intRelationTypeID})

                ' Save Primary RelationTypeIDs
                If CBool(drRelationTypeRow("PrimaryRelation")) Then
                    Me._lstPrimaryRelationTypeIds.Add(intRelationTypeID)
                End If
            Next


            ' Users edit the inverse relation type. RelationType and RelationTypeID are derived
            ' from it at save time.
            dgRelatedProfiles.Columns("InvRelationTypeID").CellEditorManager = ceSource

            Dim ceRoleSource As New Xceed.Grid.Editors.ComboBoxEditor()

            ceRoleSource.Columns.Add(New ColumnInfo("RelationType", GetType(System.String)))
            ceRoleSource.Columns.Add(New ColumnInfo("RelationTypeID", GetType(System.Int32)))
            ceRoleSource.ValueMember = "RelationTypeID"
            ceRoleSource.Columns(0).Width = 200

            ' The first entry is the "None" role with ID 0 that GetDataDoWork prepends, so a role
            ' can be cleared back to 0.
            For Each role As WC_ProfileRelationRole In mlst_Roles
                ceRoleSource.Items.Add(New Object() {role.Role, role.ID})
            Next


            dgRelatedProfiles.Columns("RoleID").CellEditorManager = ceRoleSource


        Catch ex As Exception
            Throw (ex)
        Finally
            ' The connection is closed here if it was left open, whether the fill succeeded or
            ' threw.
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Widens the InvRelationTypeID column to 250 while its combo has focus, so the type names are
    ''' readable. The leave handler below restores it to 63.
    ''' </summary>
    Private Sub dgRelatedProfilesInvRelationTypeIDIDComboBox_Enter(ByVal sender As Object, ByVal e As System.EventArgs)

        Try
            dgRelatedProfiles.Columns("InvRelationTypeID").Width = 250
        Catch ex As Exception
            Dim ig_Error As New IG_Error
            ig_Error.ErrorDate = Now().ToString
            ig_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            ig_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            ig_Error.StackTrace = ex.StackTrace
            ig_Error.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                ig_Error.InnerException = ex.InnerException.ToString
            End If
            ig_Error.FormName = Me.Name
            ig_Error.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub dgRelatedProfilesInvRelationTypeIDIDComboBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs)

        Try
            dgRelatedProfiles.Columns("InvRelationTypeID").Width = 63
        Catch ex As Exception
            Dim ig_Error As New IG_Error
            ig_Error.ErrorDate = Now().ToString
            ig_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            ig_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            ig_Error.StackTrace = ex.StackTrace
            ig_Error.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                ig_Error.InnerException = ex.InnerException.ToString
            End If
            ig_Error.FormName = Me.Name
            ig_Error.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Asks for confirmation before saving all edited rows. The DialogResult is compared through
    ''' its text "Yes". SaveProfileRelationChanges rethrows its errors, so they are recorded and
    ''' shown here.
    ''' </summary>
    Private Sub MenuItem28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem28.Click
        Cursor = Cursors.WaitCursor

        Try
            If MessageBox.Show("Are you sure you want to save all Relation Type and Title Changes?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information).ToString = "Yes" Then
                SaveProfileRelationChanges()
            End If
        Catch ex As Exception
            Dim ig_Error As New IG_Error
            ig_Error.ErrorDate = Now().ToString
            ig_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            ig_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            ig_Error.StackTrace = ex.StackTrace
            ig_Error.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                ig_Error.InnerException = ex.InnerException.ToString
            End If
            ig_Error.FormName = Me.Name
            ig_Error.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' True while SaveProfileRelationChanges runs, set at its start and reset after its final step.
    ''' </summary>
    Private mbol_ProfileRelationSaveInProcess As Boolean = False
    ''' <summary>
    ''' Saves grid edits one row at a time. Only rows present in the table's change set are
    ''' processed. For each such row it derives the forward relation type from the edited inverse
    ''' type and compares it, the title, the role and the three contact flags with the row's
    ''' Original version. On any difference it calls UpdateProfileRelation. It also grants or
    ''' removes edit permission when the editor checkbox changed, collects relation type changes for
    ''' one membership code update, and flushes directory caches for both profiles.
    ''' </summary>
    Private Sub SaveProfileRelationChanges()
        mbol_ProfileRelationSaveInProcess = True
        Dim _webApi As New WebAPIClient
        Try
            Dim cls_IPR As New IG_ProfileRelation()
            Dim cls_IRT As New IG_RelationType()
            Dim profileRelationTypeChanges As New List(Of ProfileRelationTypeChangeDto)
            ' The grid source is the dsProfileRelationsV3 bound by GetDataCompleted. After
            ' AcceptChanges there, only the user's edits show up as changes.
            Dim dsRelations As dsProfileRelationsV3 = CType(dgRelatedProfiles.DataSource, dsProfileRelationsV3)

            For Each drRelatedProfilesRow As Xceed.Grid.DataRow In dgRelatedProfiles.DataRows

                ' Commits any pending cell edit into the underlying DataRow, so GetChanges can see
                ' it.
                drRelatedProfilesRow.EndEdit()

                Dim dataRow As System.Data.DataRow
                ' GetChanges returns a copy holding only modified rows, or Nothing when there are
                ' none. Find looks the row up by RelationID, which requires RelationID to be the
                ' key of the typed table. The copy keeps the Original row versions that are read
                ' further down.
                If dsRelations.Tables(0).GetChanges() IsNot Nothing Then
                    dataRow = dsRelations.Tables(0).GetChanges().Rows.Find(CInt(drRelatedProfilesRow.Cells("RelationID").Value))
                End If

                ' dont have a change no sense checking cells or calling editcomplete... skip to next row
                If dataRow Is Nothing Then
                    Continue For
                End If

                ' The edited inverse type id, and the primary flag of the inverse type as loaded
                ' with the row. The flag decides below whether the editor checkbox may be saved.
                Dim invRelationTypeId As Integer = CInt(drRelatedProfilesRow.Cells("InvRelationTypeID").Value)
                Dim invRelationTypePrimaryRelation As Boolean = CBool(drRelatedProfilesRow.Cells("InvRelationTypePrimaryRelation").Value)
                ' The derived values are written back into the grid cells before they are read.
                ' RelationTypeID must hold the forward type mapped from the new inverse type, so
                ' it can be compared with the original and sent to UpdateProfileRelation.
                drRelatedProfilesRow.BeginEdit()
                drRelatedProfilesRow.Cells("RelationType").Value = cls_IRT.GetInvRelationType(invRelationTypeId)
                drRelatedProfilesRow.Cells("RelationTypeID").Value = cls_IRT.GetInvRelationTypeID(invRelationTypeId)
                drRelatedProfilesRow.Cells("InvRelationType").Value = cls_IRT.GetInvRelationType(cls_IRT.GetInvRelationTypeID(invRelationTypeId))
                drRelatedProfilesRow.EndEdit()


                Dim oldRelationTypeId As Integer
                Dim oldTitle As String
                Dim oldRelIsEditor As Boolean

                Dim oldMainContact As Integer
                Dim oldReceivesCommunication As Integer
                Dim oldBillingContact As Integer


                ' Original values come from the change copy. The flags treat DBNull as false, and
                ' CInt of a Boolean gives -1 for True and 0 for False. For example, an original
                ' MainContact of True becomes -1.
                oldRelationTypeId = CInt(dataRow.Item("RelationTypeID", DataRowVersion.Original))
                oldTitle = dataRow.Item("Title", DataRowVersion.Original).ToString
                oldRelIsEditor = CBool(dataRow.Item("RelIsEditor", DataRowVersion.Original))
                oldMainContact = CInt(Not IsDBNull(dataRow.Item("MainContact", DataRowVersion.Original)) AndAlso CBool(dataRow.Item("MainContact", DataRowVersion.Original)))
                oldReceivesCommunication = CInt(Not IsDBNull(dataRow.Item("ReceivesCommunication", DataRowVersion.Original)) AndAlso CBool(dataRow.Item("ReceivesCommunication", DataRowVersion.Original)))
                oldBillingContact = CInt(Not IsDBNull(dataRow.Item("BillingContact", DataRowVersion.Original)) AndAlso CBool(dataRow.Item("BillingContact", DataRowVersion.Original)))

                ' Type, title and editor flag are current values taken from the grid cells. The
                ' contact flags are current values taken from the DataRow, with DBNull read as
                ' False.
                Dim grdRelationTypeId As Integer = CType(CType(drRelatedProfilesRow, Xceed.Grid.CellRow).Cells("RelationTypeID").Value, Integer)
                Dim grdTitle As String = CType(drRelatedProfilesRow, Xceed.Grid.CellRow).Cells("Title").Value.ToString
                Dim grdRelIsEditor As Boolean = CType(CType(drRelatedProfilesRow, Xceed.Grid.CellRow).Cells("RelIsEditor").Value, Boolean)
                Dim grdMainContact As Boolean = Not IsDBNull(dataRow.Item("MainContact")) AndAlso CBool(dataRow.Item("MainContact"))
                Dim grdReceivesCommunication As Boolean = Not IsDBNull(dataRow.Item("ReceivesCommunication")) AndAlso CBool(dataRow.Item("ReceivesCommunication"))
                Dim grdBillingContact As Boolean = Not IsDBNull(dataRow.Item("BillingContact")) AndAlso CBool(dataRow.Item("BillingContact"))

                ' Decides whether the role changed and which id to send. Original DBNull and grid
                ' 7 give a change and 7. Original 7 and grid DBNull give a change and 0. Original
                ' 7 and grid 9 give a change and 9. Without a change, the original id is sent, or
                ' 0 for DBNull. Any exception here is swallowed, leaving the values set so far.
                Dim intRoleId As Integer = 0
                Dim _bolRole As Boolean = False
                Try
                    Dim oldRoleIdObject As Object = dataRow.Item("RoleID", DataRowVersion.Original)
                    Dim roleId As Object = CType(CType(drRelatedProfilesRow, Xceed.Grid.CellRow).Cells("RoleID").Value, Object)

                    If TypeOf oldRoleIdObject Is DBNull And TypeOf roleId Is Int32 Then
                        _bolRole = True
                        intRoleId = CType(roleId, Integer)
                    ElseIf TypeOf oldRoleIdObject Is Int32 And TypeOf roleId Is DBNull Then
                        _bolRole = True
                        intRoleId = 0
                    ElseIf TypeOf oldRoleIdObject Is Int32 And TypeOf roleId Is Int32 Then
                        If Not (CType(oldRoleIdObject, Integer) = CType(roleId, Integer)) Then
                            _bolRole = True
                            intRoleId = CType(roleId, Integer)
                        End If
                    End If

                    If Not _bolRole Then
                        If TypeOf oldRoleIdObject Is DBNull Then
                            intRoleId = 0
                        ElseIf TypeOf oldRoleIdObject Is Int32 Then
                            intRoleId = CType(oldRoleIdObject, Integer)
                        Else
                            intRoleId = 0
                        End If
                    End If
                Catch ex As Exception
                End Try

                ' Both sides are compared in the same -1/0 form. For example, an original -1
                ' against a current False, which is 0, flags a main contact change.
                Dim mainContactChange As Boolean = Not (oldMainContact = CInt(grdMainContact))
                Dim receivesCommChange As Boolean = Not (oldReceivesCommunication = CInt(grdReceivesCommunication))
                Dim billingContactChange As Boolean = Not (oldBillingContact = CInt(grdBillingContact))

                'update database if any changes
                If Not (oldRelationTypeId = grdRelationTypeId) Or Not (oldTitle = grdTitle) Or _bolRole OrElse billingContactChange OrElse mainContactChange OrElse receivesCommChange Then
                    ' Main contact and receives-communication go to UpdateProfileRelation as
                    ' "True" or "False" text only when they changed, and as an empty string
                    ' otherwise. Billing contact is always passed as a Boolean.
                    Dim oldMainContactForUpdateProfileRelation As String = If(mainContactChange, grdMainContact.ToString(), "")
                    Dim oldReceivesCommForUpdateProfileRelation As String = If(receivesCommChange, grdReceivesCommunication.ToString(), "")
                    ' Arguments in order: relation id, derived forward type id and name, title,
                    ' this profile, related profile, role id, the two change strings, billing
                    ' contact flag and the inverse type's primary flag.
                    cls_IPR.UpdateProfileRelation(CInt(CType(drRelatedProfilesRow, Xceed.Grid.CellRow).Cells("RelationID").Value), CInt(CType(drRelatedProfilesRow, Xceed.Grid.CellRow).Cells("RelationTypeID").Value), CType(drRelatedProfilesRow, Xceed.Grid.CellRow).Cells("RelationType").Value.ToString, CType(drRelatedProfilesRow, Xceed.Grid.CellRow).Cells("Title").Value.ToString, mint_ProfileID,
                                                  CInt(CType(drRelatedProfilesRow, Xceed.Grid.CellRow).Cells("RelProfileID").Value), intRoleId,
                                                  oldMainContactForUpdateProfileRelation, oldReceivesCommForUpdateProfileRelation, grdBillingContact, invRelationTypePrimaryRelation)
                End If

                'Save the change in RelationIsEditor status 
                Dim relatedProfileId As Integer = CInt(CType(drRelatedProfilesRow, Xceed.Grid.CellRow).Cells("RelProfileID").Value)
                ' The editor checkbox is saved only when all three hold: the relation does not
                ' hold edit access through a Relationship grant, the inverse type is primary, and
                ' the checkbox differs from its original value. Forced or disallowed rows are left
                ' alone even if their cell value changed.
                Dim cannotBeEditor As Boolean = RelationCannotBeEditor(invRelationTypePrimaryRelation)
                If Not RelationMustBeEditor(relatedProfileId) AndAlso
                   Not cannotBeEditor AndAlso
                   Not grdRelIsEditor = oldRelIsEditor Then

                    ' Id of the permission row joined by the load query. It stays 0 when the
                    ' related profile had no edit permission on this profile, and then there is
                    ' nothing to delete.
                    Dim profilePermissionId As Integer = 0
                    If CType(drRelatedProfilesRow, Xceed.Grid.CellRow).Cells("ProfilePermissionId").Value IsNot Nothing AndAlso
                        Not IsDBNull(CType(drRelatedProfilesRow, Xceed.Grid.CellRow).Cells("ProfilePermissionId").Value) Then

                        profilePermissionId = CInt(CType(drRelatedProfilesRow, Xceed.Grid.CellRow).Cells("ProfilePermissionId").Value)

                    End If

                    ' Checked means the related profile is granted edit permission on this
                    ' profile. Unchecked deletes the existing permission by its id together with
                    ' the same profile pair and type.
                    Dim profilePermissionTypeId As Integer = CInt(Profile.ProfilePermissionTypeEnum.Edit)
                    If grdRelIsEditor Then
                        ' Grant the edit permission
                        _webApi.Profiles.CreateProfilePermission(New WC_ProfilePermission() With {
                            .ProfileId = relatedProfileId,
                            .TargetProfileId = mobj_Profile.ProfileId,
                            .ProfilePermissionTypeId = profilePermissionTypeId
                            })
                    ElseIf profilePermissionId > 0 Then
                        ' Permission exists remove it
                        _webApi.Profiles.DeleteProfilePermission(New WC_ProfilePermission() With {
                            .Id = profilePermissionId,
                            .ProfileId = relatedProfileId,
                            .TargetProfileId = mobj_Profile.ProfileId,
                            .ProfilePermissionTypeId = profilePermissionTypeId
                        })
                    End If
                End If


                ' look for NEW relation types as a result of the save
                If Not (oldRelationTypeId = grdRelationTypeId) Then
                    ' this item just needs to have the RelationId and OldRelationTypeId filled
                    profileRelationTypeChanges.Add(New ProfileRelationTypeChangeDto() With {.RelationID = CType(CType(drRelatedProfilesRow, Xceed.Grid.CellRow).Cells("RelationID").Value, Integer),
                                                                                            .OldRelationTypeID = oldRelationTypeId,
                                                                                            .ActionTaken = WC_DataStructureBase.WC_ObjectCollectionState.Modified})

                End If

                ' Clear the cached directory pages for both profiles of the relation
                Dim directoryManager As New WC_DirectoryManager
                ' Every processed row flushes cached directory pages for both its ProfileID and
                ' its RelProfileID. The call does not wait for completion.
                Dim alProfileIdsToFlush As New List(Of Integer)
                alProfileIdsToFlush.Add(CType(CType(drRelatedProfilesRow, Xceed.Grid.CellRow).Cells("ProfileID").Value, Integer))
                alProfileIdsToFlush.Add(CType(CType(drRelatedProfilesRow, Xceed.Grid.CellRow).Cells("RelProfileID").Value, Integer))
                directoryManager.ClearDirectoryPagesCacheForProfileListFireAndForget(alProfileIdsToFlush)

            Next

            ' Membership codes are updated only when at least one forward relation type changed.
            ' The Finally block shows the saved message and starts a reload even if that update
            ' throws. Any such exception then reaches the outer handler and is rethrown to the
            ' menu handler.
            Try
                If profileRelationTypeChanges.Any() Then
                    ' This call just needs to have the RelationId and OldRelationTypeId filled
                    _webApi.MembershipLevels.UpdateRelatedProfileAffCodes(profileRelationTypeChanges)
                End If
            Finally
                MessageBox.Show("Related Profile Changes Saved", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                GetData()
            End Try


        Catch ex As Exception
            Throw (ex)
        End Try

        mbol_ProfileRelationSaveInProcess = False

    End Sub

    ''' <summary>
    ''' Opens the related profile of the selected row in the main profile form.
    ''' </summary>
    Private Sub MenuItem31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem31.Click

        AddRelatedProfileToCurrentDataSet()

    End Sub

    ''' <summary>
    ''' Returns the RelProfileID of the last selected row after asking the main form to show it. The
    ''' result is 0 when no row is selected, and also when an error occurs, because the result
    ''' variable is still at its default.
    ''' </summary>
    Private Function AddRelatedProfileToCurrentDataSet() As Integer

        Dim intResultValue As Integer

        Try

            Dim intRelProfileID As Integer = 0
            Dim rowCount As Integer
            For rowCount = 0 To dgRelatedProfiles.DataRows.Count - 1
                If CType(dgRelatedProfiles.DataRows(rowCount), Xceed.Grid.Row).IsSelected Then
                    intRelProfileID = CInt(CType(dgRelatedProfiles.DataRows(rowCount), Xceed.Grid.CellRow).Cells("RelProfileID").Value)
                End If
            Next

            Dim cls_IP As New IG_Profile

            cls_IP.AddProfileToProfileMainForm(intRelProfileID, True, -1)
            cls_IP = Nothing
            intResultValue = intRelProfileID
        Catch ex As Exception
            Dim ig_Error As New IG_Error
            ig_Error.ErrorDate = Now().ToString
            ig_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            ig_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            ig_Error.StackTrace = ex.StackTrace
            ig_Error.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                ig_Error.InnerException = ex.InnerException.ToString
            End If
            ig_Error.FormName = Me.Name
            ig_Error.RecordError()
            MessageBox.Show(ex.Message & vbCr & ex.GetBaseException.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Return intResultValue

    End Function

    ''' <summary>
    ''' Deletes the selected relation after confirmation. The removal is reported to the membership
    ''' service with the old relation type and both profile ids. The returned message is then shown,
    ''' and the Finally block reloads the grid and raises ProfileRelationsChanged even if the
    ''' service call throws. With no row selected, all ids stay 0.
    ''' </summary>
    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click

        Cursor = Cursors.WaitCursor
        If MessageBox.Show("Are you sure you want to delete this relation?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information).ToString = "Yes" Then

            Dim intRelationID As Integer = 0
            Dim intRelationTypeID As Integer = 0
            Dim intProfileID As Integer = 0
            Dim intRelProfileID As Integer = 0

            Dim profileRelationTypeChanges As New List(Of ProfileRelationTypeChangeDto)

            Dim rowCount As Integer
            For rowCount = 0 To dgRelatedProfiles.DataRows.Count - 1
                If CType(dgRelatedProfiles.DataRows(rowCount), Xceed.Grid.Row).IsSelected Then
                    intRelationID = CInt(CType(dgRelatedProfiles.DataRows(rowCount), Xceed.Grid.CellRow).Cells("RelationID").Value)
                    intRelationTypeID = CInt(CType(dgRelatedProfiles.DataRows(rowCount), Xceed.Grid.CellRow).Cells("RelationTypeID").Value)
                    intProfileID = CInt(CType(dgRelatedProfiles.DataRows(rowCount), Xceed.Grid.CellRow).Cells("ProfileID").Value)
                    intRelProfileID = CInt(CType(dgRelatedProfiles.DataRows(rowCount), Xceed.Grid.CellRow).Cells("RelProfileID").Value)
                End If
            Next

            Dim cls_IPR As New IG_ProfileRelation
            Dim message As String
            message = cls_IPR.DeleteProfileRelation(intRelationID)

            ' The list is new and receives exactly this one entry, so the Any check below is
            ' always true here.
            profileRelationTypeChanges.Add(New ProfileRelationTypeChangeDto() With {
                                           .ActionTaken = WC_DataStructureBase.WC_ObjectCollectionState.Removed,
                                           .OldRelationTypeID = intRelationTypeID,
                                           .ProfileID = intProfileID,
                                           .RelProfileID = intRelProfileID
                                           })

            Try
                If profileRelationTypeChanges.Any() Then
                    Dim _webApi As New WebAPIClient()
                    ' Just needs to have the ProfileId, RelProfileId and OldRelationTypeId filled
                    _webApi.MembershipLevels.UpdateRelatedProfileAffCodes(profileRelationTypeChanges)
                End If

                MessageBox.Show(message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Finally
                GetData()

                ' Call main form to refresh related profiles listing(s)
                OnProfileRelationsChanged()
            End Try
        End If
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Turns off ReceivesCommunication for the selected relation, shows the service message and
    ''' reloads.
    ''' </summary>
    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem5.Click
        Cursor = Cursors.WaitCursor
        Try

            Dim intRelationID As Integer = 0
            Dim rowCount As Integer
            For rowCount = 0 To dgRelatedProfiles.DataRows.Count - 1
                If CType(dgRelatedProfiles.DataRows(rowCount), Xceed.Grid.Row).IsSelected Then
                    intRelationID = CInt(CType(dgRelatedProfiles.DataRows(rowCount), Xceed.Grid.CellRow).Cells("RelationID").Value)
                End If
            Next

            Dim cls_IPR As New IG_ProfileRelation
            MessageBox.Show(cls_IPR.UpdateRelationReceivesCommunicationStatus(intRelationID, False), "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            GetData()
        Catch ex As Exception
            Throw (ex)
        End Try
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Runs after every rebind and walks each cell of each row. Each handler is removed before it
    ''' is added, so repeated reloads do not stack duplicate handlers. This matters most for editor
    ''' events, because the editor manager is assigned per column and shared by its cells. Non-empty
    ''' ASF cells get click-to-open and the hand cursor. The MainContact, BillingContact and
    ''' InvRelationTypeID editors get activation hooks.
    ''' </summary>
    Private Sub AddClickEventsToRelatedProfileDataGridCells()

        Dim mycell As Xceed.Grid.DataCell
        Dim myrow As Xceed.Grid.DataRow

        Try

            For Each myrow In dgRelatedProfiles.DataRows
                For Each mycell In CType(myrow, Xceed.Grid.CellRow).Cells

                    If Not mycell.Value Is Nothing Then

                        If mycell.FieldName = "ASF" Then
                            RemoveHandler mycell.MouseDown, AddressOf dgRelatedProfiles_MouseDown
                            RemoveHandler mycell.MouseEnter, AddressOf ApplyCursorHand
                            RemoveHandler mycell.MouseLeave, AddressOf ApplyCursorDefault
                            AddHandler mycell.MouseDown, AddressOf dgRelatedProfiles_MouseDown
                            AddHandler mycell.MouseEnter, AddressOf ApplyCursorHand
                            AddHandler mycell.MouseLeave, AddressOf ApplyCursorDefault
                        End If

                    End If

                    If mycell.FieldName = "MainContact" Then
                        RemoveHandler mycell.CellEditorManager.ActivatingControl, AddressOf CellMainContact_CellEditorManager_ActivatingControl
                        AddHandler mycell.CellEditorManager.ActivatingControl, AddressOf CellMainContact_CellEditorManager_ActivatingControl
                    End If

                    If mycell.FieldName = "BillingContact" Then
                        RemoveHandler mycell.CellEditorManager.ActivatingControl, AddressOf CellBillingContact_CellEditorManager_ActivatingControl
                        AddHandler mycell.CellEditorManager.ActivatingControl, AddressOf CellBillingContact_CellEditorManager_ActivatingControl
                    End If

                    If mycell.FieldName = "InvRelationTypeID" Then
                        RemoveHandler mycell.CellEditorManager.DeactivatingControl, AddressOf CellInvRelationTypeID_CellEditorManager_DeactivatingControl
                        RemoveHandler mycell.CellEditorManager.ActivatingControl, AddressOf CellInvRelationTypeID_CellEditorManager_ActivatingControl
                        AddHandler mycell.CellEditorManager.DeactivatingControl, AddressOf CellInvRelationTypeID_CellEditorManager_DeactivatingControl
                        AddHandler mycell.CellEditorManager.ActivatingControl, AddressOf CellInvRelationTypeID_CellEditorManager_ActivatingControl
                    End If

                Next
            Next
        Catch ex As Exception
            Throw (ex)
        End Try


    End Sub

    ''' <summary>
    ''' A left click on an ASF cell opens the profile that AddRelatedProfileToCurrentDataSet finds
    ''' among the selected rows.
    ''' </summary>
    Private Sub dgRelatedProfiles_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If e.Button = Windows.Forms.MouseButtons.Left Then

            AddRelatedProfileToCurrentDataSet()

        End If

    End Sub

    ''' <summary>
    ''' Hand cursor while the pointer is over an ASF cell; the default cursor is restored on leave.
    ''' </summary>
    Private Sub ApplyCursorHand(ByVal sender As Object, ByVal e As System.EventArgs)

        Cursor = Cursors.Hand

    End Sub
    Private Sub ApplyCursorDefault(ByVal sender As Object, ByVal e As System.EventArgs)

        Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Reads the current profile and opens the insert dialog to create a new individual profile
    ''' related to it. The dialog is prefilled with this profile's phone, email, website, fax and
    ''' address fields. Because of top 1, the loop body runs at most once, and not at all if the
    ''' profile row is missing. After an OK result, listeners are notified through
    ''' ProfileRelationsChanged.
    ''' </summary>
    Private Sub MenuItem25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem25.Click
        ' Add a new profile and automatically add a new relationship record with it's relationship to the current profile
        Try
            Dim oData As New IG_Data("")
            oData.OpenDataReader("Select top 1 * From Profile Where ProfileID = " & mint_ProfileID.ToString)

            Do While oData.DataReader.Read = True
                Dim f As frmProfilesInsert
                f = New frmProfilesInsert
                f.RelatedProfileID = mint_ProfileID
                f.RelatedProfileASF = oData.DataReader("ASF").ToString

                f.CreateRelatedProfile = True
                f.txtWorkPhone.Text = oData.DataReader("WorkPhone").ToString
                f.txtExt.Text = oData.DataReader("Ext").ToString
                f.txtEmail.Text = oData.DataReader("Email").ToString
                f.txtWebsite.Text = oData.DataReader("Website").ToString
                f.txtFax.Text = oData.DataReader("Fax").ToString
                f.txtCity.Text = oData.DataReader("City").ToString
                f.ddState.Text = oData.DataReader("State").ToString
                f.txtZip.Text = oData.DataReader("Zip").ToString
                f.txtCounty.Text = oData.DataReader("County").ToString
                f.txtCountry.Text = oData.DataReader("Country").ToString
                f.txtAddress1.Text = oData.DataReader("Address1").ToString
                f.txtAddress2.Text = oData.DataReader("Address2").ToString
                f.txtHomePhone.Text = oData.DataReader("HomePhone").ToString
                f.rdoOrg.Checked = False
                f.rdoInd.Checked = True

                f.ShowDialog()

                If f.DialogResult = DialogResult.OK Then
                    OnProfileRelationsChanged()
                End If
            Loop
            oData.CloseDataReader()
            oData.Dispose()
        Catch ex As Exception
            Throw (ex)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the relation insert form as a maximized MDI child of the main form, for linking this
    ''' profile to an existing profile. Its profile id and ASF boxes are filled after it is shown.
    ''' Closing it raises ProfileRelationsChanged through relatedProfileInsertClosed.
    ''' </summary>
    Private Sub MenuItem26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem26.Click
        ' Add a new relationship to an already existing profile
        Dim frm As New frmProfileRelationsInsert

        Dim oData As New IG_Data("")

        frm.MdiParent = WC_WindowsFormApplication.ApplicationInstance.OpenForms("frmMain")
        AddHandler frm.FormClosed, AddressOf relatedProfileInsertClosed
        frm.ShowInSelvaTix()
        frm.txtProfileID.Text = mint_ProfileID.ToString
        frm.txtASF.Text = oData.ExecuteScalarCommand("Select ASF From Profile Where ProfileID = " & mint_ProfileID.ToString, IG_Data.ExpectedType.StringType, Nothing, Nothing).ToString
        frm.WindowState = FormWindowState.Maximized
        oData.Dispose()

    End Sub

    ''' <summary>
    ''' Notifies listeners and then detaches, so the closed form no longer references this handler.
    ''' </summary>
    Private Sub relatedProfileInsertClosed(sender As Object, e As FormClosedEventArgs)
        OnProfileRelationsChanged()
        If TypeOf sender Is Form Then
            RemoveHandler CType(sender, Form).FormClosed, AddressOf relatedProfileInsertClosed
        End If
    End Sub

    ''' <summary>
    ''' True only when the related profile holds edit access to this profile and that access was
    ''' granted by the Relationship method. Before the first load the map is empty, so the result is
    ''' False.
    ''' </summary>
    Private Function RelationMustBeEditor(ByVal editorProfileId As Integer) As Boolean
        Return mdict_ProfileIdsWithEditAccess.ContainsKey(editorProfileId) AndAlso Profile.PermissionGrantMethodEnum.Relationship = mdict_ProfileIdsWithEditAccess(editorProfileId)
    End Function

    ''' <summary>
    ''' True when the inverse relation type is not primary; such relations cannot be editors.
    ''' </summary>
    Private Function RelationCannotBeEditor(ByVal IsRelationTypePrimary As Boolean) As Boolean
        Dim result As Boolean = False

        ' If relation is NOT a primary type -- do NOT allow it to be made as an editor
        If Not IsRelationTypePrimary Then
            result = True
        End If

        Return result
    End Function

    ''' <summary>
    ''' Sets the RelIsEditor cell of each row. The cell is read-only with the Window background when
    ''' editor status is forced by a Relationship grant on a primary inverse type, or ruled out by a
    ''' non-primary inverse type. Otherwise it stays editable with the Info background. For example,
    ''' a primary inverse type without a Relationship grant gives an editable cell.
    ''' </summary>
    Private Sub SetRelEditorColumnValues()

        Dim relatedProfileId As Integer
        Dim mustBeEditor As Boolean
        Dim cannotBeEditor As Boolean
        Dim invRelationTypePrimaryRelation As Boolean
        Dim relationLearEditor As Boolean

        For Each dataRow As Xceed.Grid.DataRow In dgRelatedProfiles.DataRows
            relatedProfileId = CInt(CType(dataRow, Xceed.Grid.CellRow).Cells("RelProfileID").Value)
            ' Set check mark to true if related profile is listed as editor (permission given via related profile type)
            invRelationTypePrimaryRelation = CBool(CType(dataRow, Xceed.Grid.CellRow).Cells("InvRelationTypePrimaryRelation").Value)
            mustBeEditor = RelationMustBeEditor(relatedProfileId)
            cannotBeEditor = RelationCannotBeEditor(invRelationTypePrimaryRelation)

            ' Allow processing to happen in this sequence.  Relation must be made into an editor before testing if relation can no longer be an editor
            If mustBeEditor AndAlso Not cannotBeEditor Then
                CType(CType(dataRow, Xceed.Grid.CellRow).Cells("RelIsEditor"), Xceed.Grid.GridElement).ReadOnly = True
                CType(CType(dataRow, Xceed.Grid.CellRow).Cells("RelIsEditor"), Xceed.Grid.GridElement).BackColor = SystemColors.Window
            ElseIf RelationCannotBeEditor(invRelationTypePrimaryRelation) Then
                CType(CType(dataRow, Xceed.Grid.CellRow).Cells("RelIsEditor"), Xceed.Grid.GridElement).ReadOnly = True
                CType(CType(dataRow, Xceed.Grid.CellRow).Cells("RelIsEditor"), Xceed.Grid.GridElement).BackColor = SystemColors.Window
            Else
                CType(CType(dataRow, Xceed.Grid.CellRow).Cells("RelIsEditor"), Xceed.Grid.GridElement).BackColor = SystemColors.Info
            End If

            ' get the row cell value to make sure it gets filled
            relationLearEditor = CType(CType(dataRow, Xceed.Grid.CellRow).Cells("RelIsEditor"), Xceed.Grid.GridElement).ReadOnly
        Next

    End Sub

    Private Sub SetupPertinentProfileRelationConfigSettings()

    End Sub

    ''' <summary>
    ''' On each editor activation, hooks CheckedChanged on the editor's checkbox. It is removed
    ''' first because the same editor control is reused across activations.
    ''' </summary>
    Private Sub CellMainContact_CellEditorManager_ActivatingControl(ByVal sender As Object, ByVal e As Xceed.Grid.Editors.CellEditorEventArgs)
        Dim grdEditCheckbox As WinCheckBox = CType(e.Cell.CellEditorControl, WinCheckBox)
        If grdEditCheckbox IsNot Nothing Then
            RemoveHandler grdEditCheckbox.CheckedChanged, AddressOf CellMainContact_CheckedChanged
            AddHandler grdEditCheckbox.CheckedChanged, AddressOf CellMainContact_CheckedChanged
        End If
    End Sub
    ''' <summary>
    ''' The loop sets MainContact to False on all data rows, the edited row included. Unchecking the
    ''' box leaves the other rows unchanged.
    ''' </summary>
    Private Sub CellMainContact_CheckedChanged(sender As Object, e As EventArgs)
        Dim grdEditCheckbox As WinCheckBox = CType(sender, WinCheckBox)

        ' if checkbox is not null and checked then uncheck all other rows
        If grdEditCheckbox IsNot Nothing AndAlso grdEditCheckbox.Checked = True Then
            For Each myrow As Xceed.Grid.DataRow In dgRelatedProfiles.DataRows
                CType(myrow, Xceed.Grid.CellRow).Cells("MainContact").Value = False
            Next
        End If
    End Sub

    ''' <summary>
    ''' Same hooking pattern as for MainContact, applied to the BillingContact checkbox editor.
    ''' </summary>
    Private Sub CellBillingContact_CellEditorManager_ActivatingControl(ByVal sender As Object, ByVal e As Xceed.Grid.Editors.CellEditorEventArgs)
        Dim grdEditCheckbox As WinCheckBox = CType(e.Cell.CellEditorControl, WinCheckBox)
        If grdEditCheckbox IsNot Nothing Then
            RemoveHandler grdEditCheckbox.CheckedChanged, AddressOf CellBillingContact_CheckedChanged
            AddHandler grdEditCheckbox.CheckedChanged, AddressOf CellBillingContact_CheckedChanged
        End If

    End Sub
    ''' <summary>
    ''' Sets BillingContact to False on all data rows when the box becomes checked; unchecking
    ''' changes no other row.
    ''' </summary>
    Private Sub CellBillingContact_CheckedChanged(sender As Object, e As EventArgs)
        Dim grdEditCheckbox As WinCheckBox = CType(sender, WinCheckBox)

        ' if checkbox is not null and checked then uncheck all other rows
        If grdEditCheckbox IsNot Nothing AndAlso grdEditCheckbox.Checked = True Then
            For Each myrow As Xceed.Grid.DataRow In dgRelatedProfiles.DataRows
                CType(myrow, Xceed.Grid.CellRow).Cells("BillingContact").Value = False
            Next
        End If
    End Sub

    ''' <summary>
    ''' Hooks SelectedIndexChanged on the inverse type combo and marks the editor as active. The
    ''' deactivation handler clears the mark, so index changes raised outside an active edit are
    ''' ignored.
    ''' </summary>
    Private Sub CellInvRelationTypeID_CellEditorManager_ActivatingControl(ByVal sender As Object, ByVal e As Xceed.Grid.Editors.CellEditorEventArgs)
        Dim cboRelationTypeID As WinComboBox = CType(e.Cell.CellEditorControl, WinComboBox)
        If cboRelationTypeID IsNot Nothing Then
            RemoveHandler cboRelationTypeID.SelectedIndexChanged, AddressOf CellInvRelationTypeID_SelectedIndexChanged
            AddHandler cboRelationTypeID.SelectedIndexChanged, AddressOf CellInvRelationTypeID_SelectedIndexChanged
        End If
        _bolCellInvRelationTypeID_CellEditorManager_Activated = True
    End Sub
    Private _bolCellInvRelationTypeID_CellEditorManager_Activated As Boolean = False
    Private Sub CellInvRelationTypeID_CellEditorManager_DeactivatingControl(ByVal sender As Object, ByVal e As Xceed.Grid.Editors.CellEditorEventArgs)
        _bolCellInvRelationTypeID_CellEditorManager_Activated = False
    End Sub
    ''' <summary>
    ''' When the inverse type moves from a primary type to a non-primary one, ReceivesCommunication
    ''' on the first selected row is cleared. For example, with primary ids {5}, going from 5 to 8
    ''' clears it, while going from 8 to 5 leaves it. The old value is read from the row's cell
    ''' before the edit commits.
    ''' </summary>
    Private Sub CellInvRelationTypeID_SelectedIndexChanged(sender As Object, e As EventArgs)
        If Not _bolCellInvRelationTypeID_CellEditorManager_Activated Then Exit Sub
        Dim myComboBoxEditor As WinComboBox = CType(sender, WinComboBox)
        If myComboBoxEditor IsNot Nothing Then
            Dim myrow As Xceed.Grid.DataRow
            myrow = CType(If(dgRelatedProfiles.SelectedRows Is Nothing OrElse dgRelatedProfiles.SelectedRows.Count <= 0, Nothing, dgRelatedProfiles.SelectedRows(0)), Xceed.Grid.DataRow)
            If myrow IsNot Nothing Then
                Dim oldInvRelationTypeId As Integer = CInt(myrow.Cells("InvRelationTypeID").Value)
                Dim newInvRelationTypeId As Integer = CInt(myComboBoxEditor.SelectedValue)

                Dim oldRelationTypeIdIsPrimary As Boolean = _lstPrimaryRelationTypeIds.Contains(oldInvRelationTypeId)
                ' clear receives comm if new invrelationtypeid is NOT present in the list and the old one was present in the list.
                If Not _lstPrimaryRelationTypeIds.Contains(newInvRelationTypeId) AndAlso oldRelationTypeIdIsPrimary Then
                    myrow.Cells("ReceivesCommunication").Value = False
                End If
            End If

        End If

    End Sub


    ''' <summary>
    ''' Primary relation type ids, rebuilt by SetupRelatedProfileGridEditableFields on each reload.
    ''' It is empty until the first setup runs.
    ''' </summary>
    Private _lstPrimaryRelationTypeIds As New List(Of Integer)()


#Region "Async RelatedProfileDataGridBind"

    ''' <summary>
    ''' Starts a new BackgroundWorker on each call. The current rows are cleared at once, so the
    ''' grid is empty while loading. The argument is an ArrayList whose item 0 says whether roles
    ''' should be fetched. The worker returns an ArrayList holding the edit-access map, the relation
    ''' dataset and, only when requested, the role list.
    ''' </summary>
    Public Sub GetDataAsync()

        Dim bw As New BackgroundWorker()

        ' Assign the events
        AddHandler bw.DoWork, AddressOf GetDataDoWork
        AddHandler bw.RunWorkerCompleted, AddressOf GetDataCompleted

        mbol_AsyncBusy = True

        ' Roles are only pulled when they have not been loaded yet
        Dim boolIncludeRoles As Boolean = False
        If mlst_Roles Is Nothing Then
            boolIncludeRoles = True
        End If

        Dim FillRoles As New ArrayList
        FillRoles.Add(boolIncludeRoles)

        If TypeOf dgRelatedProfiles.DataSource Is DataSet Then
            If CType(dgRelatedProfiles.DataSource, DataSet).Tables.Count > 0 Then
                CType(dgRelatedProfiles.DataSource, DataSet).Tables(0).Rows.Clear()
            End If
        End If

        ' Start the worker
        bw.RunWorkerAsync(FillRoles)

    End Sub

    ''' <summary>
    ''' Runs on the worker thread. The local dictionary declared below shadows the form property of
    ''' the same name, so the map reaches the form only through e.Result in GetDataCompleted.
    ''' </summary>
    Private Sub GetDataDoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs)
        'Create an ArrayList to return multiple objects
        Dim alstReturn As New ArrayList
        Dim _webApi As New WebAPIClient


        'Get the profileIds this user can edit
        Dim mdict_ProfileIdsWithEditAccess As IDictionary(Of Integer, Profile.PermissionGrantMethodEnum) = _webApi.Profiles.GetProfileIdsAndGrantMethodWithSecurityRight(mint_ProfileID, Profile.ProfilePermissionTypeEnum.Edit)
        ' The edit-access map is item 0 of the result.
        alstReturn.Add(mdict_ProfileIdsWithEditAccess)

        ' Declare Data Adapter, Get Dataset
        Dim PrimaryProfilesViaProfileIdSelect As String = "WITH ProfilePermissionCte AS (SELECT DISTINCT Id, ProfileId, TargetProfileId, ProfilePermissionTypeId FROM ProfilePermission WHERE TargetProfileId = " & mint_ProfileID.ToString &
            " and ProfilePermissionTypeId = " & CInt(Profile.ProfilePermissionTypeEnum.Edit) & ") " &
            "select Profile.ASF, Profile.Member, TotalUnits = isnull(Profile_View.Profile_NumberOfUnits, 0), Profile.WorkPhone, " &
            "Profile.HomePhone, " &
            "Profile.Email, " &
            "RelationType.RelationType As RelationType, InvRelationType.RelationType As InvRelationType, " &
            "isnull(RelationType.PrimaryRelation, CONVERT(BIT, 0)) As RelationTypePrimaryRelation, " &
            "isnull(InvRelationType.PrimaryRelation, CONVERT(BIT, 0)) As InvRelationTypePrimaryRelation," &
            "ProfileRelations.RelationID, ProfileRelations.ProfileID, ProfileRelations.RelProfileID, " &
            "ProfileRelations.DateCreated, " &
            "ProfileRelations.DateChanged, ProfileRelations.MainContact, " &
            "ProfileRelations.ReceivesCommunication, ProfileRelations.Title, " &
            "ProfileRelations.RelationTypeID, ProfileRelations.InvRelationTypeID, ProfileRelations.RoleID, ProfileRelationRole.Role, ISNULL(ProfileRelations.BillingContact, CONVERT(BIT, 0)) as BillingContact, " &
            "CASE When ProfilePermissionCte.ProfileId Is Not NULL Then CONVERT(BIT, 1) Else CONVERT(BIT, 0) End As RelIsEditor , ProfilePermissionCte.Id As ProfilePermissionId , Profile.OrgInd " &
            "from ProfileRelations Inner Join Profile On ProfileRelations.RelProfileID = Profile.ProfileID " &
            "Left Outer Join RelationType On ProfileRelations.RelationTypeID = RelationType.RelationTypeID " &
            "Left Outer Join RelationType InvRelationType On ProfileRelations.InvRelationTypeID = InvRelationType.RelationTypeID " &
            "Left Outer Join ProfileRelationRole On ProfileRelations.RoleID = ProfileRelationRole.ID " &
            "LEFT OUTER JOIN ProfilePermissionCte On ProfilePermissionCte.ProfileId = ProfileRelations.RelProfileID And ProfilePermissionCte.TargetProfileId = ProfileRelations.ProfileID " &
            "LEFT OUTER JOIN Profile_View on Profile_View.Profile_ProfileID = ProfileRelations.RelProfileId " &
            "Where ProfileRelations.ProfileID = " & mint_ProfileID.ToString &
            " Order By MainContact DESC, ReceivesCommunication DESC, RelationType.PrimaryRelation DESC, Profile.ASF ASC "

        ' Uses its own connection and adapter rather than the form's SqlConnection1. The query
        ' joins edit permissions that target this profile to the relations. This sets RelIsEditor
        ' and ProfilePermissionId when the related profile can edit this profile. Rows are ordered
        ' main contact first, then communication recipients, then primary types, then ASF.
        Dim thePrimaryProfilesViaMainIdCon As New SqlConnection(WC_ApplicationManager.ApplicationInstance.ConnectionString)
        Dim thePrimaryProfilesViaMainIdSqlCom As New SqlDataAdapter(PrimaryProfilesViaProfileIdSelect, thePrimaryProfilesViaMainIdCon)
        Dim thePrimaryRelatedProfilesDvsn As New dsProfileRelationsV3()
        ' Constraints are off so rows from the join are not rejected by the typed dataset's
        ' constraint checks during Fill.
        thePrimaryRelatedProfilesDvsn.EnforceConstraints = False
        thePrimaryProfilesViaMainIdSqlCom.Fill(thePrimaryRelatedProfilesDvsn.Tables(0))
        ' The filled dataset is item 1 of the result.
        alstReturn.Add(thePrimaryRelatedProfilesDvsn)

        ' Fill the roles only when requested
        If e.Argument(0) = True Then
            Dim allRoles As New List(Of WC_ProfileRelationRole)
            Dim zeroRole As New WC_ProfileRelationRole()
            zeroRole.Role = "None"
            zeroRole.ID = 0
            allRoles.Add(zeroRole)

            If ProfileTypeHelper.IsProfileTypesEnabled Then
                Dim targetRoles As IEnumerable(Of WC_ProfileRelationRole) = Nothing
                Try
                    Dim _webApiClient As New WebAPIClient()
                    targetRoles = _webApiClient.ProfileRelations.GetAllProfileRelationRoles()
                Catch ex As Exception
                    Dim ig_Error As New IG_Error
                    ig_Error.ErrorDate = Now().ToString
                    ig_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
                    ig_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
                    ig_Error.StackTrace = ex.StackTrace
                    ig_Error.ErrorMessage = ex.Message
                    If Not ex.InnerException Is Nothing Then
                        ig_Error.InnerException = ex.InnerException.ToString
                    End If
                    ig_Error.FormName = Me.Name
                    ig_Error.RecordError()
                    MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End Try

                If targetRoles IsNot Nothing Then
                    If targetRoles.Count > 0 Then
                        allRoles.AddRange(targetRoles)
                    End If
                End If
            End If

            ' The roles become item 2 only when requested; GetDataCompleted checks Count >= 3
            ' before reading them.
            alstReturn.Add(allRoles)
        End If


        ' Send the result
        e.Result = alstReturn

    End Sub

    ''' <summary>
    ''' Runs after the worker finishes. Reading e.Result rethrows any exception raised in DoWork,
    ''' which is then recorded by the Catch below. The edit-access map is stored before the rows are
    ''' processed, so RelationMustBeEditor sees the fresh data.
    ''' </summary>
    Private Sub GetDataCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs)
        Try
            mbol_AsyncBusy = False

            mdict_ProfileIdsWithEditAccess = e.Result(0)

            'Get the prepared dataview
            Dim dsProfileRelationList As DataSet
            dsProfileRelationList = CType(e.Result(1), DataSet)

            ' Roles are replaced only when this load fetched them; otherwise the list from the
            ' first load is kept.
            If e.Result.Count >= 3 Then
                mlst_Roles = CType(e.Result(2), List(Of WC_ProfileRelationRole))
            End If

            If dsProfileRelationList.Tables.Count > 0 Then

                ' Set the relIsEditor column based on if it is a primary relation or that relation was allowed to edit the profile via the profilepermission table (old profile relations maintenance)
                For Each drProfileRelationRow As DataRow In dsProfileRelationList.Tables(0).Rows
                    Dim relatedProfileId As Integer = CInt(drProfileRelationRow("RelProfileID"))
                    Dim invRelationTypePrimaryRelation As Boolean = CBool(drProfileRelationRow("InvRelationTypePrimaryRelation"))
                    Dim mustBeEditor As Boolean = RelationMustBeEditor(relatedProfileId)
                    Dim cannotBeEditor As Boolean = RelationCannotBeEditor(invRelationTypePrimaryRelation)

                    ' Allow processing to happen in this sequence.  Relation must be made into an editor before testing if relation can no longer be an editor
                    If mustBeEditor AndAlso Not cannotBeEditor Then
                        ' A primary inverse type with a Relationship grant forces True, and a
                        ' non-primary type forces False. Other rows keep the value from the
                        ' permission join.
                        drProfileRelationRow("RelIsEditor") = True
                    ElseIf cannotBeEditor Then
                        drProfileRelationRow("RelIsEditor") = False
                    End If
                Next

                ' do not attempt to set values if the grid has been disposed
                If Not dgRelatedProfiles.IsDisposed Then

                    ' Accepting changes makes the RelIsEditor adjustments above part of the
                    ' Original version. GetChanges at save time then returns only the user's
                    ' edits.
                    dsProfileRelationList.Tables(0).AcceptChanges()

                    ' The grid is detached and rebound between BeginInit and EndInit. The steps
                    ' after it depend on this order: combo editors need the bound columns, the
                    ' editor column flags need the rows, and the cell hooks need the editor
                    ' managers set by SetupRelatedProfileGridEditableFields.
                    dgRelatedProfiles.DataSource = Nothing
                    dgRelatedProfiles.BeginInit()
                    dgRelatedProfiles.DataMember = dsProfileRelationList.Tables(0).TableName
                    dgRelatedProfiles.DataSource = dsProfileRelationList
                    dgRelatedProfiles.EndInit()

                    ' set editable fields
                    SetupRelatedProfileGridEditableFields()
                    SetRelEditorColumnValues()

                    AddClickEventsToRelatedProfileDataGridCells()

                    Dim ig_GridHelper As New IG_DataGridUtilities()
                    ig_GridHelper.AddEmailAndURLHyperlinks(dgRelatedProfiles, Me)
                End If
            End If

        Catch ex As Exception
            Dim ig_Error As New IG_Error
            ig_Error.ErrorDate = Now().ToString
            ig_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            ig_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            ig_Error.StackTrace = ex.StackTrace
            ig_Error.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                ig_Error.InnerException = ex.InnerException.ToString
            End If
            ig_Error.FormName = Me.Name
            ig_Error.RecordError()
            MessageBox.Show(ex.GetBaseException.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' The busy flag is cleared and the finished worker is disposed whether binding
            ' succeeded or failed; disposal errors are ignored.
            mbol_AsyncBusy = False

            ' To cleanup the BackgroundWorker reference frees up the BackgroundWorker object for garbage collection.
            If sender IsNot Nothing AndAlso TypeOf sender Is BackgroundWorker Then

                Try
                    CType(sender, BackgroundWorker).Dispose()
                Catch ex As Exception

                End Try
            End If

        End Try

    End Sub

#End Region

#Region "Profile Relations Change Event"


    ''' <summary>
    ''' Raises the event only when it has subscribers, tested through the event's backing field. It
    ''' fires after a delete, after a new related profile dialog returns OK, and when the relation
    ''' insert form closes.
    ''' </summary>
    Private Sub OnProfileRelationsChanged()
        If ProfileRelationsChangedEvent IsNot Nothing Then
            RaiseEvent ProfileRelationsChanged(Me, New EventArgs())
        End If
    End Sub

    Public Event ProfileRelationsChanged(sender As Object, e As EventArgs)

#End Region

#Region "ProfileID Added"

    ''' <summary>
    ''' Should be set before the form loads, because Load starts the fetch with the current id.
    ''' Setting it also loads the profile object and never leaves mobj_Profile as Nothing.
    ''' </summary>
    Public Property ProfileID As Integer
        Get
            Return mint_ProfileID
        End Get
        Set(value As Integer)
            mint_ProfileID = value

            Dim objProfileManager As New WC_ProfileManager()
            mobj_Profile = WC_ProfileManager.GetProfile(ProfileID, "")
            If mobj_Profile Is Nothing Then
                mobj_Profile = New WelviNo.WC_Profile
            End If
        End Set
    End Property

#End Region

#Region "Security"

    ''' <summary>
    ''' Only starts the asynchronous security check; the form stays fully usable until it completes.
    ''' </summary>
    Private Sub SetRelatedProfilesTabSecurity()

        SetRelatedProfilesTabSecurityAsync()

    End Sub

    Public Sub SetRelatedProfilesTabSecurityAsync()

        Dim bw As New BackgroundWorker()

        ' Assign the events
        AddHandler bw.DoWork, AddressOf SetRelatedProfilesTabSecurityDoWork
        AddHandler bw.RunWorkerCompleted, AddressOf SetRelatedProfilesTabSecurityCompleted

        ' Start the worker
        bw.RunWorkerAsync()

    End Sub

    ''' <summary>
    ''' Runs on a worker thread and looks up the access type of the current user role for the
    ''' related profiles tab element. It returns that access type as item 0 of the result.
    ''' </summary>
    Private Sub SetRelatedProfilesTabSecurityDoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs)
        'Create an ArrayList to return multiple objects
        Dim alstResult As New ArrayList
        Dim cls_UserSecurity As New IG_UserSecurity
        Dim intAccess As Integer = cls_UserSecurity.GetAccessTypeForSecurityElementandUserRoleID(WC_ApplicationManager.ApplicationInstance.WC_UserRoleID, "    Related Profiles Tab")
        alstResult.Add(intAccess)
        ' Send the result
        e.Result = alstResult
    End Sub

    Private Sub SetRelatedProfilesTabSecurityCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs)

        Try

            ' Access type 1 disables the context menu except the grid-state items and makes the
            ' text boxes read-only. Types 0 and 2, and any other value, leave the form unchanged.
            Select Case CInt(e.Result(0))
                Case 0
                Case 1
                    DisableContextMenu(RelatedProfileMenu1)
                    MakeTextBoxesReadOnly()
                Case 2
            End Select

        Catch ex As Exception
            Dim ig_Error As New IG_Error
            ig_Error.ErrorDate = Now().ToString
            ig_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            ig_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            ig_Error.StackTrace = ex.StackTrace
            ig_Error.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                ig_Error.InnerException = ex.InnerException.ToString
            End If
            ig_Error.FormName = Me.Name
            ig_Error.RecordError()
            MessageBox.Show(ex.GetBaseException.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' To cleanup the BackgroundWorker reference frees up the BackgroundWorker object for garbage collection.
            If sender IsNot Nothing AndAlso TypeOf sender Is BackgroundWorker Then

                Try
                    ' The finished worker is disposed; disposal errors are ignored.
                    CType(sender, BackgroundWorker).Dispose()
                Catch ex As Exception

                End Try
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Opens the relationships page of this profile in the back-office web app. For example,
    ''' ProfileID 42 gives the path "/profile/42/relationships".
    ''' </summary>
    Private Sub lnkManageRelationships_Click() Handles lnkManageRelationships.Click
        WC_WindowsFormApplication.GetWPFCommandObject().WebBrowsing_ViewWebPageInBackOfficeSpaApp("/profile/" + Me.ProfileID.ToString() + "/relationships")
    End Sub


#End Region


End Class
