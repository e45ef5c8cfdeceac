' A Windows form that creates a relation between two profiles: the user enters or looks up a
' related profile ID, picks a relation type with an inverse type that follows it, and picks a role
' where profile types are enabled. On load, GetSetUp fills both relation-type lists from one
' query, locks the type when RelationTypeToUse matches a row, loads roles from the web API and
' labels the checkboxes. Entering an ID fires txtRelProfileID_TextChanged, which stores it in
' mint_RelatedProfileID and reads the profile's name from the database. Saving inserts the
' relation, then may copy phone and address data, refresh affiliate codes and clear directory
' cache before closing. Closing refreshes other open forms.
Imports System.Collections.Generic
Imports BelreNo
Imports TeltaTia
Imports paypal_base.CorePaypal

Public Class frmProfileRelationsInsert
    Inherits WC_WindowsForm 

#Region "Properties & Variables"
''' <summary>
''' Empty means no preset type. Otherwise GetRelationsTypes compares it, trimmed and
''' case-insensitively, against the InvRelationType column.
''' </summary>
Private mstr_RelationTypeToUse As String = ""
    ''' <summary>
    ''' Stays zero until an ID is looked up or typed. cmdSave_Click reads it when NewProfile is
    ''' True.
    ''' </summary>
    Private mint_RelatedProfileID As Integer = 0

Public Property RelationTypeToUse() As String
        Get
            Return mstr_RelationTypeToUse
        End Get
        Set(ByVal Value As String)
            mstr_RelationTypeToUse = Value
        End Set
End Property
    ''' <summary>
    ''' Callers can read the last parsed related ID but cannot set it. Only the relation type can be
    ''' preset from outside.
    ''' </summary>
    Public ReadOnly Property RelatedProfileID() As Integer
        Get
            Return mint_RelatedProfileID
        End Get
    End Property
    ''' <summary>
    ''' When True, a successful save also opens the related profile through the WPF command object.
    ''' </summary>
    Public Property NewProfile As Boolean
#End Region

#Region "Form Stuff"
Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' GetSetUp assigns the same connection string again on load.
        SqlConnection1.ConnectionString = WC_ApplicationManager.ApplicationInstance.ConnectionString
    End Sub

    Private Sub frmProfileRelationsInsert_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        GetSetUp()
    End Sub

    ''' <summary>
    ''' Finds other open forms by their Name, not their type. It maximises and refreshes the
    ''' profiles main form, activates the activity form, and reloads the working-with list on the
    ''' sales opportunity form.
    ''' </summary>
    Private Sub frmProfileRelationsInsert_close(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        Dim frm As Form
        For Each frm In WC_WindowsFormApplication.ApplicationInstance.OpenForms
            If frm.Name = "frmProfilesMain" Then
                frm.WindowState = FormWindowState.Maximized
                CType(frm, frmProfilesMain).GetProfileChildRecords(True, Nothing)
            End If
            If frm.Name = "frmMemberActivityInsert" Then
                frm.Activate()
            End If
            If frm.Name = "frmSalesOpportunityInsert" Then
                Dim f As frmSalesOpportunityInsert = CType(frm, frmSalesOpportunityInsert)
                f.GetWorkingWithProfiles(f.txtProfileID.Text)
                frm.BringToFront()
                frm.Activate()
            End If

        Next
        ' Runs after the loop, so this form is disposed only once the other forms have been
        ' refreshed.
        MyBase.Dispose()
    End Sub

    ''' <summary>
    ''' Opens the profile browser modally for a single pick. It is told this form's name and the
    ''' target text box so it knows where the result goes.
    ''' </summary>
    Private Sub cmdLookup_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdLookup.Click
        Me.Cursor = Cursors.WaitCursor
        Dim iForm As New frmProfilesBrowser
        iForm.MdiParent = Me.MdiParent
        iForm.WindowState = FormWindowState.Normal
        iForm.CallingFormsName = "frmProfileRelationsInsert"
        iForm.CallingFormsControlToPopulate = "txtRelProfileID"
        iForm.MultipleProfilesToReturn = False
        iForm.ShowDialog()

        ' Only a positive first ID is taken, so cancelling or picking nothing leaves the box as it
        ' was. Setting the text fires txtRelProfileID_TextChanged, which loads the related
        ' profile's name.
        If iForm.ReturnProfileIDs.Count > 0 AndAlso iForm.ReturnProfileIDs(0) > 0 Then
            mint_RelatedProfileID = iForm.ReturnProfileIDs(0).ToString()
            Me.txtRelProfileID.Text = CStr(mint_RelatedProfileID)
        End If
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Roles are loaded only when profile types are enabled.
    ''' </summary>
    Private Sub SetupProfileReleationRoles()
        If ProfileTypeHelper.IsProfileTypesEnabled Then
            Dim _listOfRoles As New List(Of WC_ProfileRelationRole)
            Dim profileRole As New WC_ProfileRelationRole
            profileRole.Role = ""
            profileRole.ID = 0
            ' The blank entry with ID 0 lets the user choose no role, and it stays in the list
            ' even if the API call fails.
            _listOfRoles.Add(profileRole)

            Try
                Dim api As New SyvaLio.WebAPIClient
                Dim roles As IEnumerable(Of WC_ProfileRelationRole) = api.ProfileRelations.GetAllProfileRelationRoles()
                If roles IsNot Nothing Then
                    _listOfRoles.AddRange(roles)
                End If
            Catch ex As Exception
                Dim e As New IG_Error
                e.ErrorDate = Date.Now.ToString
                e.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
                e.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
                e.StackTrace = ex.StackTrace
                e.ErrorMessage = ex.Message
                If ex.InnerException IsNot Nothing Then e.InnerException = ex.InnerException.ToString
                e.FormName = Me.Name
                e.RecordError()
                MessageBox.Show(ex.GetBaseException().ToString(), "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End Try

            ddRole.DataSource = _listOfRoles
            ddRole.DisplayMember = "Role"
            ddRole.ValueMember = "ID"
        Else
            ddRole.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' The order matters: SetSelectedInvRelationType reads DsInvRelationTypes1, so the relation
    ''' types must be loaded first. At load txtRelASF may still be empty, so the checkbox texts are
    ''' rebuilt after each name lookup.
    ''' </summary>
    Private Sub GetSetUp()
        SqlConnection1.ConnectionString = WC_ApplicationManager.ApplicationInstance.ConnectionString
        Dim gs As New FormSetUp
        gs.ApplyDefaults(Me)
        GetRelationsTypes()
        SetSelectedInvRelationType()
        SetupProfileReleationRoles()
        SetChkboxText()
        ' Hides the role label as well. The dropdown itself is already hidden by
        ' SetupProfileReleationRoles in this case.
        If Not ProfileTypeHelper.IsProfileTypesEnabled Then
            Label8.Visible = False
            ddRole.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Both datasets are filled from the same query, so the relation list and the inverse list
    ''' offer the same rows.
    ''' </summary>
    Private Sub GetRelationsTypes()
        Try
            DsRelationTypes1.Clear()
            DsInvRelationTypes1.Clear()
            daRelationTypes.SelectCommand.CommandText = "Select * From RelationType Order By RelationType ASC"
            daRelationTypes.Fill(DsRelationTypes1)
            daRelationTypes.Fill(DsInvRelationTypes1)

            ' The match uses each row's InvRelationType, not RelationType. For example, " Parent "
            ' matches a row whose InvRelationType is "parent", because both sides are lowercased
            ' and trimmed.
            If RelationTypeToUse.Trim <> "" Then

                Dim relationTypeExists As Boolean = False
                For Each ri As Object In ddRelationType.Items
                    If TypeOf ri Is DataRowView Then
                        Dim drv As DataRowView = CType(ri, DataRowView)
                        If drv.Item("InvRelationType").ToString.ToLower.Trim = RelationTypeToUse.ToLower.Trim Then
                            ddRelationType.SelectedItem = ri
                            relationTypeExists = True
                            Exit For
                        End If
                    End If
                Next

                ' A found type is locked so the caller's choice cannot change. If none is found,
                ' the user is told and the form closes during its own Load.
                If relationTypeExists Then
                    ddRelationType.Enabled = False
                Else
                    MessageBox.Show("The Relation Type [" & RelationTypeToUse & "] was not found.  Please create this before proceeding.")
                    Me.Close()
                End If
            End If

        Catch ex As Exception
            ' Errors are passed to the caller. The Finally block closes the shared connection only
            ' if it is still open.
            Throw ex
        Finally
            If (SqlConnection1.State = ConnectionState.Open) Then SqlConnection1.Close()
        End Try
    End Sub

    Private Sub ddRelationType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddRelationType.SelectedIndexChanged
        SetSelectedInvRelationType()
    End Sub


    ''' <summary>
    ''' A row matches when its InvRelationType equals the shown relation type text exactly, case
    ''' included. The inverse dropdown then selects that row's RelationTypeID. For example, text
    ''' "Child" and a row with RelationTypeID 7 select value "7". With several matches the last one
    ''' wins, and with none the selection is unchanged.
    ''' </summary>
    Private Sub SetSelectedInvRelationType()
        Dim dr As DataRow
        Dim iRowCount As Integer = 0
        For Each dr In DsInvRelationTypes1.Tables(0).Rows
            If dr("InvRelationType").ToString = ddRelationType.Text Then
                ddInvRelationType.SelectedValue = dr("RelationTypeID").ToString
            End If
            iRowCount += 1
        Next
    End Sub
    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Me.Cursor = Cursors.WaitCursor

        Dim oDialogResult As DialogResult = MessageBox.Show("Are you sure you want to create this new relation?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information)
        ' The result is compared by its enum name, so answering No skips straight to resetting the
        ' cursor and leaves the form open.
        Dim iGo As Boolean = oDialogResult.ToString = "Yes"
        If iGo Then
            ' Both profile IDs must be non-blank, and the same message is shown for either one.
            If Trim(txtRelProfileID.Text) = "" Then
                MessageBox.Show("Please select a valid ProfileID")
                Me.Cursor = Cursors.Default
                Exit Sub
            End If

            If Trim(txtProfileID.Text) = "" Then
                MessageBox.Show("Please select a valid ProfileID")
                Me.Cursor = Cursors.Default
                Exit Sub
            End If

            Dim pp As New IG_ProfileRelation
            Dim iMainContact As Integer = 0
            Dim iRecCommunication As Integer = 0

            ' The two checkbox states are stored on the relation as 1 or 0.
            If chkMainContact.Checked Then
                iMainContact = 1
            Else
                iMainContact = 0
            End If

            If chkReceivesCommunication.Checked Then
                iRecCommunication = 1
            Else
                iRecCommunication = 0
            End If

            With pp
                .ProfileID = txtProfileID.Text
                .RelationTypeID = ddRelationType.SelectedValue
                .RelationType = ddRelationType.Text
                .RelProfileID = txtRelProfileID.Text
                .InvRelationTypeID = ddInvRelationType.SelectedValue
                .InvRelationType = ddInvRelationType.Text
                .DateCreated = Date.Now.ToString
                .DateChanged = Date.Now.ToString
                .MainContact = iMainContact
                .ReceviesCommunication = iRecCommunication
                .Title = txtTitle.Text
                .RoleID = ddRole.SelectedValue
                ' The returned message is shown only after all follow-up work. pp.RelationID is
                ' read further down, which relies on this insert setting it.
                Dim iMessage As String = .InsertProfileRelation(Nothing, Nothing)

                ' Copies the parent's data only when the box is ticked and both IDs are positive.
                If chkInheritPhoneAddress.Checked AndAlso pp.RelProfileID > 0 AndAlso pp.ProfileID > 0 Then
                    Dim iProfMgr As New WC_ProfileManager

                    'Get Related Profile
                    Dim RelatedProfile As WelviNo.WC_Profile = iProfMgr.GetProfileFromProfileID(pp.RelProfileID)
                    Dim ParentProfile As WelviNo.WC_Profile = iProfMgr.GetProfileFromProfileID(pp.ProfileID)
                    ' If the parent is not found (ID not positive), nothing is copied, and the
                    ' related profile is still saved as it was loaded.
                    If (ParentProfile.ProfileId > 0) Then
                        RelatedProfile.Address1 = ParentProfile.Address1
                        RelatedProfile.Address2 = ParentProfile.Address2
                        RelatedProfile.City = ParentProfile.City
                        RelatedProfile.State = ParentProfile.State
                        RelatedProfile.Zip = ParentProfile.Zip
                        RelatedProfile.ZipExt = ParentProfile.ZipExt
                        RelatedProfile.County = ParentProfile.County
                        RelatedProfile.Country = ParentProfile.Country
                        RelatedProfile.PhoneDefault = ParentProfile.PhoneDefault
                        RelatedProfile.WorkPhone = ParentProfile.WorkPhone
                        RelatedProfile.HomePhone = ParentProfile.HomePhone
                        RelatedProfile.CellPhone = ParentProfile.CellPhone
                    End If

                    ' The first update saves the copied fields. The second records the parent ID
                    ' as the source of both address and phone inheritance.
                    iProfMgr.Update(RelatedProfile, Nothing, Nothing)

                    'Sets the InheritPhoneAddressFrom field.
                    RelatedProfile.InheritAddressFrom = pp.ProfileID
                    RelatedProfile.InheritPhoneFrom = pp.ProfileID
                    iProfMgr.Update(RelatedProfile, Nothing, Nothing)
                End If

                If NewProfile = True Then
                    ' Uses the ID parsed from the text box rather than pp.RelProfileID. Both come
                    ' from the same text.
                    WC_WindowsFormApplication.GetWPFCommandObject.Profile_ViewProfile(mint_RelatedProfileID)
                End If

                ' Affiliate codes are refreshed only when the insert produced a relation ID. One
                ' Added change is reported for that relation.
                If pp.RelationID > 0 Then
                    Dim webApiClient As SyvaLio.WebAPIClient = New SyvaLio.WebAPIClient()
                    webApiClient.MembershipLevels.UpdateRelatedProfileAffCodes(New List(Of ProfileRelationTypeChangeDto) From
                            {
                                New ProfileRelationTypeChangeDto() With
                                {
                                    .ActionTaken = WC_DataStructureBase.WC_ObjectCollectionState.Added,
                                    .RelationID = pp.RelationID
                                }
                            })
                End If

                ' Directory page cache is cleared for both sides of the relation without waiting
                ' for it to finish.
                Dim DirectoryMgr As New WC_DirectoryManager
                Dim profileIds As New List(Of Integer)
                profileIds.Add(pp.ProfileID)
                profileIds.Add(pp.RelProfileID)
                DirectoryMgr.ClearDirectoryPagesCacheForProfileListFireAndForget(profileIds)

                MessageBox.Show(iMessage, "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                pp = Nothing
                ' Closing fires the Closed handler, which refreshes the other open forms.
                Me.Close()
            End With
        End If
        ' Also resets the cursor when the user answered No.
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Puts column 1, reportname, into txtRelASF, despite that box's name. The label then reads,
    ''' for example, "Jane is Bob's  :". If no row is found, the box and label keep their old text.
    ''' </summary>
    Private Sub GetRelProfileName(ByVal iProfileID As Integer)
        Try
            SqlCommand1.CommandText = "Select ASF, reportname From Profile Where ProfileID = @ProfileID"
            SqlCommand1.Parameters.Clear()
            SqlCommand1.Parameters.AddWithValue("@ProfileID", iProfileID)
            ' The connection is opened explicitly here, and the Finally block closes it whether
            ' the query succeeds or fails.
            SqlConnection1.Open()
            Dim sqRdr As SqlClient.SqlDataReader
            sqRdr = SqlCommand1.ExecuteReader
            Do While sqRdr.Read
                txtRelASF.Text = sqRdr.Item(1).ToString

                Label3.Text = txtRelASF.Text & " is " & txtASF.Text & "'s  :"
                SetChkboxText()
            Loop
            sqRdr.Close()

        Catch ex As Exception
            Dim iError As New IG_Error
            iError.ErrorDate = Date.Now.ToString
            iError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            iError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            iError.StackTrace = ex.StackTrace
            iError.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then iError.InnerException = ex.InnerException.ToString
            iError.FormName = Me.Name
            iError.RecordError()
            MessageBox.Show(ex.GetBaseException().ToString(), "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
            If (SqlConnection1.State = ConnectionState.Open) Then SqlConnection1.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Runs on every text change, so each keystroke queries the database. Text that is not an
    ''' integer fails in CType, and the error is logged and shown.
    ''' </summary>
    Private Sub txtRelProfileID_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRelProfileID.TextChanged
        If Trim(txtRelProfileID.Text) <> "" Then
            Try
                mint_RelatedProfileID = CType(txtRelProfileID.Text, Integer)
                GetRelProfileName(mint_RelatedProfileID)

            Catch ex As Exception
                Dim iError As New IG_Error
                iError.ErrorDate = Date.Now.ToString
                iError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
                iError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
                iError.StackTrace = ex.StackTrace
                iError.ErrorMessage = ex.Message
                If Not ex.InnerException Is Nothing Then iError.InnerException = ex.InnerException.ToString
                iError.FormName = Me.Name
                iError.RecordError()
                MessageBox.Show(ex.GetBaseException().ToString(), "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End Try

        End If
    End Sub

    ''' <summary>
    ''' Ticking main contact also ticks receives communication, and unticking it clears that box
    ''' too. Receives communication can still be changed on its own afterwards.
    ''' </summary>
    Private Sub chkMainContact_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMainContact.CheckedChanged
        If chkMainContact.Checked Then
            Me.chkReceivesCommunication.Checked = True
        Else
            Me.chkReceivesCommunication.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Builds the texts from the current txtRelASF and txtASF values. It is called at setup and
    ''' again after each name lookup.
    ''' </summary>
    Private Sub SetChkboxText()
        Dim strIsMainContactText As String = "Set " & txtRelASF.Text & " as the Main Profile"
        Dim strReceivesCommunicationText As String = txtRelASF.Text & " receives communications sent to the related Profile"
        Dim strInheritAddressText As String = String.Format("Update {0}'s Phone and Address to inherit from {1}", txtRelASF.Text, txtASF.Text)
        chkMainContact.Text = strIsMainContactText
        chkReceivesCommunication.Text = strReceivesCommunicationText
        chkInheritPhoneAddress.Text = strInheritAddressText
    End Sub

#End Region

End Class
