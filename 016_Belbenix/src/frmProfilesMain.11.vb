' Builds and swaps the profile-type panels of the profiles form. GetProfileTypeData reads the
' current Profile row's ProfileTypeId, puts a matching user control on the type tab and a summary
' control in the split container's top panel, and caches each working object in
' mobj_WorkingProfileTypes under a "profileId:typeId" key, so returning to a type reuses its
' edits. The Owner, Management Company and Property controls raise a data-complete event; its
' handlers rebuild the summary from the loaded totals and refresh the cache. Profile types come
' from the web API, either directly or on a BackgroundWorker, with a blank entry first, and bind
' the type drop-down. Other routines push note edits to their bindings, host the HBA control, sync
' the Member flag with a Member affiliation code, and start a background security lookup by user
' role.
Imports BelreNo
Imports WelviNo
Imports TeltaTia

Partial Public Class frmProfilesMain
    Inherits WC_WindowsForm

    'Private variables used by the SetSecurity routine

    Private Sub GetProfileTypeData()
        ' Does nothing unless profile types are supported. Otherwise it rebuilds the type tab and
        ' summary panel for the profile in txtProfileID, which must hold an integer or CInt
        ' throws.
        If _profileTypesSupported Then
            Dim profileId As Integer = CInt(Me.txtProfileID.Text)

            ' Skips the rebuild when this profile was the last one shown, so repeated binding
            ' events for one record do not recreate the controls. The hide-and-exit paths and the
            ' normal end record profileId for this check, while the Customer/Vendor and HBA
            ' handler cases return without recording it.
            If profileId = lastProfileTypeDataProfileId Then Exit Sub

            ' Reads ProfileTypeId from the row at the binding context's current position, so it
            ' follows the record the form is showing. A DBNull value leaves profileTypeId at 0.
            Dim objProfileType As Object = DsProfiles1.Tables("Profile").Rows(Me.BindingContext(DsProfiles1, "Profile").Position).Item("ProfileTypeId")
            Dim profileTypeId As Int32 = 0

            If Not IsDBNull(objProfileType) Then
                profileTypeId = CInt(objProfileType)
            End If

            'Clean up ...
            If mobj_ProfileTypes Is Nothing Then
                ' With no loaded type list, the type tab and summary panel are hidden instead of
                ' built.
                HideAllProfileTypeUserControls()
                lastProfileTypeDataProfileId = profileId
                Exit Sub
            End If

            ' Matches by Id against the loaded list. An id with no entry hides the panels and
            ' exits.
            Dim profileType As WC_ProfileType = mobj_ProfileTypes.FirstOrDefault(Function(pt) pt.Id = profileTypeId)
            If profileType Is Nothing Then
                HideAllProfileTypeUserControls()
                lastProfileTypeDataProfileId = profileId
                Exit Sub
            End If

            ' A DBNull type id became 0 above, so such a profile, like one whose type is being
            ' cleared, shows no type panels.
            If profileType.Id = 0 Then
                'Guard against (legitimate) change in selection when a ProfileType is getting set to null.
                HideAllProfileTypeUserControls()
                lastProfileTypeDataProfileId = profileId
                Exit Sub
            End If

            'Default values for key:
            Dim key As String = profileId.ToString() + ":" + profileType.Id.ToString()

            'Use the working copy if one is active:
            Dim o_workingProfileType As Object = Nothing
            ' Keys have the form profileId:typeId, so profile 1234 with type 2 gives "1234:2". A
            ' cached entry means this type was already opened for this profile, and its working
            ' object is passed to the control instead of reloading by profile id.
            If mobj_WorkingProfileTypes.ContainsKey(key) Then
                o_workingProfileType = mobj_WorkingProfileTypes(key)
            End If

            ' Clears both panels and removes the type tab before the new control is built; the tab
            ' is reinserted further down.
            HideAllProfileTypeUserControls()

            Dim control As UserControl

            Select Case profileType.Id
                Case (EnumWC_ProfileType.Supplier)

                    ' Supplier ignores any cached working object and always loads by profile id.
                    ' It is not added to the cache and gets no summary panel.
                    Dim uc As New ucSupplierProfileType(profileId)
                    uc.GetData()

                    control = uc
                Case (EnumWC_ProfileType.Owner)

                    Dim ownerProfileType As ucOwnersProfileType
                    ' A cached working object restores earlier edits; otherwise the control loads
                    ' for the profile id.
                    If o_workingProfileType Is Nothing Then
                        ownerProfileType = New ucOwnersProfileType(profileId)
                    Else
                        Dim vat As WC_VertAptAssoc_ProfileType_Owner = CType(o_workingProfileType, WC_VertAptAssoc_ProfileType_Owner)
                        ownerProfileType = New ucOwnersProfileType(vat)
                    End If

                    ownerProfileType.GetData()

                    If (o_workingProfileType Is Nothing) Then

                        ' Only a freshly loaded object is cached, and the ContainsKey check keeps
                        ' Add from throwing on a duplicate key.
                        If Not mobj_WorkingProfileTypes.ContainsKey(key) Then
                            mobj_WorkingProfileTypes.Add(key, ownerProfileType.VertAptAssoc_ProfileType_Owner)
                        End If
                    End If


                    control = ownerProfileType

                    'now the UC exists, take care of creating the hotzone
                    Dim vertAptAssoc_ProfileType_Owner = New WC_VertAptAssoc_ProfileType_Owner()
                    ' Shows a summary built from a new empty association with zero totals until
                    ' OwnerTabDataComplete replaces it with loaded values.
                    AddUserControlToHotZone(New ucMainTabOwnersSection(vertAptAssoc_ProfileType_Owner, False, 0, 0, 0))
                    ' When the control finishes loading, OwnerTabDataComplete builds the real
                    ' summary and stores the control's object under the key.
                    AddHandler ownerProfileType.ProfileVerticalUserControlGetDataComplete, AddressOf OwnerTabDataComplete
                Case (EnumWC_ProfileType.ManagementCompany)

                    Dim manCompProfileType As ucManagementCompanyProfileType
                    ' Same choice as for Owner: the cached object if present, else a load by
                    ' profile id.
                    If o_workingProfileType Is Nothing Then
                        manCompProfileType = New ucManagementCompanyProfileType(profileId)
                    Else
                        Dim vat As TeltaTia.WC_VertAptAssoc_ProfileType_ManagementCompany = CType(o_workingProfileType, TeltaTia.WC_VertAptAssoc_ProfileType_ManagementCompany)
                        manCompProfileType = New ucManagementCompanyProfileType(vat)
                    End If

                    manCompProfileType.GetData()

                    If o_workingProfileType Is Nothing Then
                        If Not mobj_WorkingProfileTypes.ContainsKey(key) Then
                            mobj_WorkingProfileTypes.Add(key, manCompProfileType.VertAptAssoc_ProfileType_ManagementCompany)
                        End If
                    End If

                    control = manCompProfileType

                    'now the UC exists, take care of creating the hotzone
                    Dim vertAptAssoc_ProfileType_ManagementCompany = New TeltaTia.WC_VertAptAssoc_ProfileType_ManagementCompany()
                    ' Same placeholder-then-replace pattern as Owner, completed by
                    ' ManagementCompanyTabDataComplete.
                    AddUserControlToHotZone(New ucMainTabManagementCompanySection(vertAptAssoc_ProfileType_ManagementCompany, False, 0, 0, 0))
                    AddHandler manCompProfileType.ProfileVerticalUserControlGetDataComplete, AddressOf ManagementCompanyTabDataComplete

                Case (EnumWC_ProfileType.Property_)

                    Dim propProfileType As ucPropertiesProfileType
                    If o_workingProfileType Is Nothing Then
                        propProfileType = New ucPropertiesProfileType(profileId)
                    Else
                        Dim vat As WC_VertAptAssoc_ProfileType_Property = CType(o_workingProfileType, WC_VertAptAssoc_ProfileType_Property)
                        propProfileType = New ucPropertiesProfileType(vat)
                    End If

                    propProfileType.GetData()

                    If o_workingProfileType Is Nothing Then
                        If Not mobj_WorkingProfileTypes.ContainsKey(key) Then
                            mobj_WorkingProfileTypes.Add(key, propProfileType.VertAptAssoc_ProfileType_Property)
                        End If
                    End If

                    control = propProfileType

                    'now the UC exists, take care of creating the hotzone

                    Dim vertAptAssoc_ProfileType_Property = New WC_VertAptAssoc_ProfileType_Property()
                    ' The property summary starts with empty owner and management company lists;
                    ' PropertyTabDataComplete supplies the loaded ones.
                    AddUserControlToHotZone(New ucMainTabPropertiesSection(vertAptAssoc_ProfileType_Property, New List(Of TeltaTia.WC_Profile), New List(Of TeltaTia.WC_Profile)))
                    AddHandler propProfileType.ProfileVerticalUserControlGetDataComplete, AddressOf PropertyTabDataComplete

                Case (EnumWC_ProfileType.CustomerVendor)
                    ' These types get no type tab. The panels were already hidden above, and
                    ' returning here skips recording lastProfileTypeDataProfileId, so the next
                    ' call for the same profile runs again.
                    Return

                Case (EnumWC_ProfileType.HbaHandler)
                    Return

                Case (EnumWC_ProfileType.Individual)

                    ' Individual reads the id again from txtProfileID and sets the cached object
                    ' through a property before GetData, instead of choosing a constructor. When
                    ' nothing is cached, that property is set to Nothing.
                    Dim individualProfileType = New ucIndividualsProfileType(CType(txtProfileID.Text, Integer))
                    individualProfileType.VertAptAssoc_ProfileType_Individual = CType(o_workingProfileType, TeltaTia.WC_VertAptAssoc_ProfileType_Individual)
                    individualProfileType.GetData()

                    control = individualProfileType

                    ' With no cached object, the property value left after GetData is what gets
                    ' stored under the key.
                    If o_workingProfileType Is Nothing Then
                        If Not mobj_WorkingProfileTypes.ContainsKey(key) Then
                            mobj_WorkingProfileTypes.Add(key, individualProfileType.VertAptAssoc_ProfileType_Individual)
                        End If
                    End If

            End Select

            'Look for the Profile Type ("other") tabpage and restore it if it is not shown.

            Select Case Me.TabControl1.TabPages(1).Text
                ' The second tab is judged by its caption. A type name or an empty caption means
                ' the type tab is already present; any other caption means it was removed, so it
                ' is reinserted at index 1. The tab control needs at least two pages for
                ' TabPages(1) to exist.
                Case ("Property"), ("Owner"), ("Management Company"), ("Supplier"), ("Individual"), ""
                    ' this tab is currently visible
                Case Else
                    Me.TabControl1.TabPages.Insert(1, tpProfileType)
            End Select

            ' Disposes the controls left on the type page before the new one is added.
            For Each currentControl As UserControl In tpProfileType.Controls
                tpProfileType.Controls.Remove(currentControl)
                currentControl.Dispose()
            Next

            ' For a type id that matches none of the cases, control is still Nothing and nothing
            ' is added to the page.
            If control IsNot Nothing Then
                ' The caption becomes the type's Name, which is what the caption check above looks
                ' for on the next call.
                tpProfileType.Text = profileType.Name

                control.Dock = DockStyle.Fill
                tpProfileType.Controls.Add(control)

                control.Show()
            End If

            ' Recorded only after the page is built, so the check at the top skips this profile
            ' next time.
            lastProfileTypeDataProfileId = profileId

        End If

    End Sub

    Private Sub AddUserControlToHotZone(control As UserControl)
        ' Replaces whatever is in the split container's top panel with the given control and
        ' expands that panel. Layout is suspended so the resize and swap are laid out in one pass.
        If control Is Nothing Then Exit Sub
        scProfileTypeInfo.Panel1.SuspendLayout()
        ' Sizes the top panel to the control's own height before the control is docked to fill it.
        scProfileTypeInfo.SplitterDistance = control.ClientSize.Height

        control.Dock = DockStyle.Fill
        scProfileTypeInfo.Panel1.Controls.Clear()

        scProfileTypeInfo.Panel1.Controls.Add(control)

        scProfileTypeInfo.Panel1Collapsed = False

        ' Grows the split container by the expanded panel's height; HideAllProfileTypeUserControls
        ' subtracts the panel height again when collapsing.
        scProfileTypeInfo.Height += scProfileTypeInfo.Panel1.Height

        control.Show()
        scProfileTypeInfo.Panel1.ResumeLayout()
    End Sub

    Private Sub OwnerTabDataComplete(sender As Object)
        ' sender must be the ucOwnersProfileType that raised the event, or CType throws.
        Dim ownerProfileType As ucOwnersProfileType = CType(sender, ucOwnersProfileType)
        ' Builds the summary from the association and the member and unit totals the loaded
        ' control now holds.
        Dim control As New ucMainTabOwnersSection(
            ownerProfileType.VertAptAssoc_ProfileType_Owner,
            ownerProfileType.MembersExist,
            CInt(ownerProfileType.NonMembersExist),
            ownerProfileType.TotalMemberUnits,
            ownerProfileType.TotalNonMemberUnits)

        ' The type part of the key comes from the drop-down's SelectedValue, not the row. It
        ' matches the key GetProfileTypeData used only while the drop-down shows the same type as
        ' the row.
        Dim key = CInt(txtProfileID.Text).ToString() + ":" + CInt(ddProfileType.SelectedValue).ToString()

        If mobj_WorkingProfileTypes IsNot Nothing Then
            If Not mobj_WorkingProfileTypes.ContainsKey(key) Then
                mobj_WorkingProfileTypes.Add(key, ownerProfileType.VertAptAssoc_ProfileType_Owner)
            Else
                ' Overwrites any earlier entry so the cache holds the object this control loaded.
                mobj_WorkingProfileTypes(key) = ownerProfileType.VertAptAssoc_ProfileType_Owner
            End If
        End If

        ' Replaces the placeholder summary added in GetProfileTypeData.
        AddUserControlToHotZone(control)

    End Sub

    Private Sub ManagementCompanyTabDataComplete(sender As Object)
        ' Same flow as OwnerTabDataComplete, for the management company control.
        Dim managementProfileType As ucManagementCompanyProfileType = CType(sender, ucManagementCompanyProfileType)
        Dim control As New ucMainTabManagementCompanySection(
            managementProfileType.VertAptAssoc_ProfileType_ManagementCompany,
            managementProfileType.MembersExist,
            CInt(managementProfileType.NonMembersExist),
            managementProfileType.TotalMemberUnits,
            managementProfileType.TotalNonMemberUnits)

        Dim key = CInt(txtProfileID.Text).ToString() + ":" + CInt(ddProfileType.SelectedValue).ToString()

        If mobj_WorkingProfileTypes IsNot Nothing Then
            If Not mobj_WorkingProfileTypes.ContainsKey(key) Then
                mobj_WorkingProfileTypes.Add(key, managementProfileType.VertAptAssoc_ProfileType_ManagementCompany)
            Else
                mobj_WorkingProfileTypes(key) = managementProfileType.VertAptAssoc_ProfileType_ManagementCompany
            End If
        End If

        AddUserControlToHotZone(control)

    End Sub

    Private Sub PropertyTabDataComplete(sender As Object)
        ' Same flow as OwnerTabDataComplete, but the summary takes the loaded owner and management
        ' company profile lists instead of totals.
        Dim propertyProfileType As ucPropertiesProfileType = CType(sender, ucPropertiesProfileType)
        Dim c = New ucMainTabPropertiesSection(
            propertyProfileType.VertAptAssoc_ProfileType_Property,
            propertyProfileType.OwnerProfiles,
            propertyProfileType.ManagementCompanyProfiles)

        Dim key = CInt(txtProfileID.Text).ToString() + ":" + CInt(ddProfileType.SelectedValue).ToString()

        If mobj_WorkingProfileTypes IsNot Nothing Then
            If Not mobj_WorkingProfileTypes.ContainsKey(key) Then
                mobj_WorkingProfileTypes.Add(key, propertyProfileType.VertAptAssoc_ProfileType_Property)
            Else
                mobj_WorkingProfileTypes(key) = propertyProfileType.VertAptAssoc_ProfileType_Property
            End If
        End If

        AddUserControlToHotZone(c)

    End Sub

    Private Sub HideAllProfileTypeUserControls()

        ' Matches only controls whose direct base type is UserControl. Just the first match is
        ' removed, and it is not disposed here.
        Dim available As IEnumerable(Of Object) = (From c In tpProfileType.Controls Where c.GetType().BaseType = GetType(UserControl))

        If available.FirstOrDefault() IsNot Nothing Then
            tpProfileType.Controls.Remove(CType(available.FirstOrDefault(), UserControl))
        End If
        ' Removes the type tab page; GetProfileTypeData inserts it back at index 1 when a type
        ' control is shown.
        Me.TabControl1.TabPages.Remove(tpProfileType)

        available = (From c In scProfileTypeInfo.Panel1.Controls Where c.GetType().BaseType = GetType(UserControl))

        If available.FirstOrDefault() IsNot Nothing Then
            scProfileTypeInfo.Panel1.Controls.Remove(CType(available.FirstOrDefault(), UserControl))
        End If

        ' Captures the panel height before collapsing, so the container shrinks by what the panel
        ' occupied and undoes the growth from AddUserControlToHotZone.
        Dim height = scProfileTypeInfo.Panel1.Height

        scProfileTypeInfo.Panel1Collapsed = True

        scProfileTypeInfo.Height -= height

    End Sub

    Private Sub LoadProfileTypes()
        Try
            ' Fetches from the web API only when no types are loaded. mobj_ProfileTypes must
            ' already be a list, even an empty one, since Any on Nothing throws into the Catch
            ' below.
            If Not mobj_ProfileTypes.Any() Then
                Using webClient As New SyvaLio.WebAPIClient
                    mobj_ProfileTypes = CType(webClient.ProfileTypes.Get(), List(Of WC_ProfileType))
                    ' Puts a blank type at index 0 so the drop-down can show no selection.
                    mobj_ProfileTypes.Insert(0, New WC_ProfileType())
                    Me.ddProfileType.DataSource = mobj_ProfileTypes
                    Me.ddProfileType.DisplayMember = "Name"
                    ' The drop-down displays Name and its SelectedValue is the Id, which the
                    ' data-complete handlers use to build cache keys.
                    Me.ddProfileType.ValueMember = "Id"
                End Using
            End If

            If Me.DsProfiles1.Tables("Profile").Rows.Count > 0 Then
                Dim mydatarowview As DataRow

                ' Finds the row by primary key using the id text and selects its ProfileTypeId in
                ' the drop-down. A non-numeric id, a missing row or a DBNull type leaves the
                ' selection unchanged.
                If IsNumeric(Me.txtProfileID.Text) Then
                    mydatarowview = DsProfiles1.Tables(0).Rows.Find(CInt(Me.txtProfileID.Text))
                    If Not mydatarowview Is Nothing Then
                        Dim objProfileType As Object = mydatarowview.Item("ProfileTypeId")
                        If Not IsDBNull(objProfileType) Then
                            Dim profileTypeId As Int32 = CInt(objProfileType)
                            Me.ddProfileType.SelectedValue = profileTypeId
                        End If
                    End If
                End If
            End If

        Catch ex As System.Exception
            ' Records the error with user, database, stack and form name, then shows it. The
            ' method does not rethrow, so the form keeps running without types.
            Dim errorObject = New Belbenix.IG_Error()
            errorObject.ErrorDate = DateTime.Now.ToString()
            errorObject.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            errorObject.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            errorObject.StackTrace = ex.StackTrace
            errorObject.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                errorObject.InnerException = ex.InnerException.ToString()
            End If
            errorObject.FormName = Name
            errorObject.RecordError()
            MessageBox.Show(ex.GetBaseException().ToString(), "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub fadeWorker_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs)
        savedLabel.Visible = False
    End Sub

    Private Sub ProfileNotes_TextChanged(sender As Object, e As EventArgs) Handles txtProfileNotes.TextChanged

        ' Pushes each edit straight to the bound data source only while the user has write access
        ' and Save is disabled. Once Save is enabled, the text waits for the normal save.
        If Me.mbol_HasWriteAccess Then
            'Do not save the pushing of buttons is disabled, and the workflow will reverse the process.
            If Me.cmdSave.Enabled = True Then Exit Sub
            Me.txtProfileNotes.DataBindings("Text").WriteValue()
        End If

    End Sub

    Private Sub MemberNotes_TextChanged(sender As Object, e As EventArgs) Handles txtMemberNotes.TextChanged

        ' Same rule as the profile notes box.
        If Me.mbol_HasWriteAccess Then
            'Do not save the pushing of buttons is disabled, and the workflow will reverse the process.
            If Me.cmdSave.Enabled = True Then Exit Sub
            Me.txtMemberNotes.DataBindings("Text").WriteValue()
        End If

    End Sub

    Private Sub GetHbaData(ProfileID As Integer)

        ' The HBA control is created once and reused, so its change handler is attached a single
        ' time. Later calls only switch its ProfileId and reload.
        If mobj_HbaDetailUserControl Is Nothing Then
            mobj_HbaDetailUserControl = New ucHbaProfile(ProfileID)
            mobj_HbaDetailUserControl.Dock = DockStyle.Fill
            ' Property changes inside the HBA control enable Save and mark the form dirty.
            AddHandler mobj_HbaDetailUserControl.ProfileVerticalUserControlPropertyValueChanged, AddressOf ProfileVerticalUserControlPropertyChanged
            Me.tpHBA.Controls.Add(mobj_HbaDetailUserControl)

        End If

        mobj_HbaDetailUserControl.ProfileId = ProfileID
        mobj_HbaDetailUserControl.GetData()

    End Sub

    Private Sub ProfileVerticalUserControlPropertyChanged(sender As Object, e As EventArgs)

        ' Sets the force-dirty flag along with enabling Save, so the edit counts as unsaved even
        ' without a bound-field change.
        Me.cmdSave.Enabled = True
        Me.mbol_ForceIsDirty = True

    End Sub

    Private Sub SyncMemberCheckboxAndMemberAffCode()

        Dim AffProMngr As New WC_AffProManager
        Dim objAffPro As WelviNo.WC_AffPro = Nothing
        Dim isMember As Boolean = False

        ' Walks every loaded Profile row and makes the stored Member affiliation code agree with
        ' its Member flag. A non-member with a code has it deleted, a member without one gets a
        ' new "Member" code, and rows already in agreement are left alone.
        For Each row As DataRow In DsProfiles1.Tables("Profile").Rows
            Dim ProfileID As Integer = 0
            ' These are implicit conversions from the row values, so a DBNull ProfileID or Member
            ' throws.
            ProfileID = row("ProfileID")
            isMember = row("Member")
            ' The lookup uses the shared method; the instance manager is used only for the delete
            ' and insert.
            objAffPro = WC_AffProManager.GetMemberAffProForProfileID(ProfileID)
            If (isMember = False) And (objAffPro IsNot Nothing) Then
                'Affcode should be deleted
                AffProMngr.Delete(objAffPro, Nothing, Nothing)
            ElseIf (isMember = True) And (objAffPro Is Nothing) Then
                'Need to insert affcode
                objAffPro = New WelviNo.WC_AffPro
                objAffPro.AffCode = "Member"
                objAffPro.ProfileID = ProfileID
                AffProMngr.Insert(objAffPro, Nothing, Nothing)
            End If
            ' Reset so an object from this row cannot carry into the next one.
            objAffPro = Nothing
        Next

    End Sub

    Private Sub memberCheckboxAffCodeSyncBackgroundWorker_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles memberCheckBoxAffCodeSyncBackgroundWorker.DoWork

        ' Runs the sync on the background worker's thread rather than the UI thread.
        SyncMemberCheckboxAndMemberAffCode()

    End Sub

    Public Sub LoadProfileTypesAsync()
        Try
            ' Acts only when no types are loaded yet. Each call creates a new worker that fetches
            ' in LoadProfileTypesDoWork and hands the list to LoadProfileTypesCompleted, which
            ' binds it and disposes the worker.
            If Not mobj_ProfileTypes.AsEnumerable.Any() Then
                Dim backgroundWorker = New System.ComponentModel.BackgroundWorker()
                AddHandler backgroundWorker.DoWork, AddressOf LoadProfileTypesDoWork
                AddHandler backgroundWorker.RunWorkerCompleted, AddressOf LoadProfileTypesCompleted
                backgroundWorker.RunWorkerAsync()
            End If
        Catch ex As System.Exception
            Dim errorObject = New Belbenix.IG_Error()
            errorObject.ErrorDate = DateTime.Now.ToString()
            errorObject.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            errorObject.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            errorObject.StackTrace = ex.StackTrace
            errorObject.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                errorObject.InnerException = ex.InnerException.ToString()
            End If
            errorObject.FormName = Name
            errorObject.RecordError()
            MessageBox.Show(ex.GetBaseException().ToString(), "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub LoadProfileTypesDoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs)
        Try
            ' Starts the list with a blank type, as the synchronous loader does. If the API
            ' returns Nothing or an empty list, the blank-only list is still returned.
            Dim profileTypes = New List(Of WC_ProfileType)()
            profileTypes.Add(New WC_ProfileType())
            Using webClient As New SyvaLio.WebAPIClient
                Dim retrievedProfileTypes = webClient.ProfileTypes.Get()
                If retrievedProfileTypes IsNot Nothing Then
                    If retrievedProfileTypes.Count > 0 Then
                        profileTypes.AddRange(retrievedProfileTypes)
                    End If
                End If
            End Using
            e.Result = profileTypes
        Catch ex As System.Exception
            ' On failure e.Result is never set, so LoadProfileTypesCompleted sees Nothing and
            ' leaves the drop-down as it was.
            Dim errorObject = New Belbenix.IG_Error()
            errorObject.ErrorDate = DateTime.Now.ToString()
            errorObject.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            errorObject.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            errorObject.StackTrace = ex.StackTrace
            errorObject.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                errorObject.InnerException = ex.InnerException.ToString()
            End If
            errorObject.FormName = Name
            errorObject.RecordError()
            MessageBox.Show(ex.GetBaseException().ToString(), "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub LoadProfileTypesCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs)
        Try
            Try
                ' Binds the list and selects the type of the first Profile row, while
                ' LoadProfileTypes finds the row by the id in txtProfileID.
                If e.Result IsNot Nothing Then
                    mobj_ProfileTypes = CType(e.Result, List(Of WC_ProfileType))
                    Me.ddProfileType.DataSource = mobj_ProfileTypes
                    Me.ddProfileType.DisplayMember = "Name"
                    Me.ddProfileType.ValueMember = "Id"

                    If Me.DsProfiles1.Tables("Profile").AsEnumerable.Any Then
                        Dim objProfileType As Object = DsProfiles1.Tables(0).Rows(0).Item("ProfileTypeId")

                        If Not IsDBNull(objProfileType) Then
                            Dim profileTypeId As Int32 = CInt(objProfileType)
                            Me.ddProfileType.SelectedValue = profileTypeId
                        End If

                    End If
                End If
            Catch ex As System.Exception
                Dim errorObject = New Belbenix.IG_Error()
                errorObject.ErrorDate = DateTime.Now.ToString()
                errorObject.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
                errorObject.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
                errorObject.StackTrace = ex.StackTrace
                errorObject.ErrorMessage = ex.Message
                If ex.InnerException IsNot Nothing Then
                    errorObject.InnerException = ex.InnerException.ToString()
                End If
                errorObject.FormName = Name
                errorObject.RecordError()
                MessageBox.Show(ex.GetBaseException().ToString(), "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Finally
            ' The worker is disposed whatever happened above, and a failure while disposing is
            ' ignored.
            If sender IsNot Nothing AndAlso TypeOf sender Is System.ComponentModel.BackgroundWorker Then
                Try
                    CType(sender, System.ComponentModel.BackgroundWorker).Dispose()
                Catch ex As Exception
                    ' Does not need to be tracked. 
                End Try
            End If
        End Try
    End Sub


    Public Sub SetFormSecurityAsync()
        ' Acts only while securitySet is False, passing the current user role id to the worker as
        ' its argument.
        If securitySet = False Then
            Dim backgroundWorker = New System.ComponentModel.BackgroundWorker()
            AddHandler backgroundWorker.DoWork, AddressOf SetFormSecurityDoWork
            AddHandler backgroundWorker.RunWorkerCompleted, AddressOf SetSecurityCompleted
            backgroundWorker.RunWorkerAsync(BelreNo.WC_ApplicationManager.ApplicationInstance.WC_UserRoleID)
        End If
    End Sub

    Public Sub SetFormSecurityDoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs)
        ' A non-integer argument leaves e.Result unset. Otherwise the result is the access types
        ' for that role's security elements, which go to the completion handler registered in
        ' SetFormSecurityAsync.
        If TypeOf e.Argument Is Integer Then
            Dim userRoleID = CType(e.Argument, Integer)
            Dim accessTypeManager = New IG_UserSecurity()
            e.Result = accessTypeManager.GetAccessTypesForUserRoleSecurityElements(userRoleID)
        End If
    End Sub
End Class
