' Handles the profile form's user pick lists, member and prospect checkbox clicks, and per-tab
' security rules for the current user's role. Each Set...Security method reads one access level
' for the role and maps it onto the form. 0 removes the tab, 1 locks its inputs through the
' GetAllControls helpers, and 2 leaves it editable. These methods also set the mbol_ security
' flags, which chkMember_Click, chkMember_CheckedChanged and
' EnableDisableMemberCheckboxBasedOnFormIsDirtiness check before changing the member checkbox.
' Data loaders fill or merge into the form's typed datasets, and their Finally blocks close
' SqlConnection1 if it was left open.
Option Explicit On
Imports Microsoft.VisualBasic
Imports System
Imports System.Linq
Imports System.Collections.Generic
Imports BelreNo
Imports System.Data.SqlClient
Imports h = System.Windows.Forms

Partial Public Class frmProfilesMain
    Inherits WC_WindowsForm


    ''' <summary>
    ''' Fills both user pick lists once and caches them: the work runs only while the first list's
    ''' table is empty, so later calls do nothing. The first list gets a "None" row with UserNum 0
    ''' before the database rows are appended. That row is then copied into the second list with
    ''' every other row, so both lists show None first and then users sorted by name.
    ''' </summary>
    Friend Sub GetUsersDropDownItems()

        Try
            With DsUserPickList1.Tables(0)
                ' Only an empty table triggers a load, which keeps repeated calls from appending
                ' duplicate users.
                If .Rows.Count = 0 Then

                    DsUserPickList1.Clear()
                    DsUserPickList2.Clear()

                    'Build None row for dataset
                    Dim NoneRow As DataRow = DsUserPickList1.Tables(0).NewRow()
                    Dim NoneRow2 As DataRow = DsUserPickList2.Tables(0).NewRow()

                    NoneRow("UserNum") = 0
                    NoneRow("UserName") = "None"
                    NoneRow2("UserNum") = 0
                    NoneRow2("UserName") = "None"

                    ' The None row is added before Fill so it comes ahead of the ORDER BY results,
                    ' since Fill appends after rows already present.
                    DsUserPickList1.Tables(0).Rows.Add(NoneRow)
                    NoneRow = Nothing
                    NoneRow2 = Nothing

                    Dim odata As BelreNo.WC_Data = New BelreNo.WC_Data("")
                    odata.GetDataAdapter("Select Username, UserNum From Users Order By Username ASC", Nothing, Nothing, CommandType.Text, Nothing).Fill(DsUserPickList1.Tables(0))

                    ' Copies the first list's rows, including its None row, one by one so the
                    ' second list holds the same UserNum/UserName pairs in separate DataRow
                    ' objects.
                    For Each Rw As DataRow In DsUserPickList1.Tables(0).Rows
                        Dim NewRw As DataRow = DsUserPickList2.Tables(0).NewRow()
                        NewRw("UserNum") = Rw("UserNum")
                        NewRw("UserName") = Rw("UserName")

                        DsUserPickList2.Tables(0).Rows.Add(NewRw)
                    Next

                End If
            End With
        Catch ex As Exception
            Throw ex
        Finally
            ' Runs on success and on failure, so the shared connection is not left open after the
            ' load.
            If (SqlConnection1.State = ConnectionState.Open) Then
                SqlConnection1.Close()
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Opens the system's default mail handler with a mailto: link built from the e-mail text box.
    ''' ErrorDialog makes the shell show its own error when no handler is registered.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked

        Try
            Dim startInfo = New System.Diagnostics.ProcessStartInfo
            startInfo.UseShellExecute = True
            startInfo.ErrorDialog = True
            startInfo.FileName = "mailto:" & txtEmail.Text
            System.Diagnostics.Process.Start(startInfo)
            startInfo = Nothing
        Catch ex As Exception
            Throw ex
        End Try

    End Sub


    ''' <summary>
    ''' Decides what a member checkbox click means by comparing the saved Member value with the
    ''' box's current Checked state. A still-unsaved new profile gets its click undone. The
    ''' saved-member, now-checked case goes to the drop process. The saved-non-member, now-unchecked
    ''' case offers to launch Add a Member. Any other combination is inverted. Afterwards the value
    ''' is pushed to the binding, and the prospect flag is cleared.
    ''' </summary>
    Private Sub chkMember_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMember.Click
        ' Clicks are ignored when dirty-state logic or role security has disabled or hidden the
        ' box.
        If Not chkMember_Enabled OrElse mbol_MemberCheckBoxNotEnabledPerSecurity OrElse mbol_MemberCheckBoxNotVisiblePerSecurity Then
            Exit Sub
        End If

        ' CInt throws on an empty or non-numeric ID, and this method does not catch it.
        Dim profileId As Integer = CInt(txtProfileID.Text)
        Dim existingDataRow As DataRow = DsProfiles1.Profile.Rows.Find(profileId)
        Dim wasMemberBefore As Boolean = False

        If existingDataRow IsNot Nothing Then
            ' A row in Added state has no Original version to read, so the click is simply
            ' reverted and nothing else runs.
            If existingDataRow.RowState = DataRowState.Added Then
                chkMember.Checked = Not chkMember.Checked
                Exit Sub
            Else
                ' Reads the saved value, not the edited one, so earlier unsaved edits in the row
                ' do not change which branch runs.
                wasMemberBefore = CBool(existingDataRow("Member", DataRowVersion.Original))

            End If
        End If

        Dim isNowSetAsMember As Boolean = chkMember.Checked
        ' Example: saved Member True and box now checked gives True here, so the drop process is
        ' called. Saved False with box now unchecked takes the Add a Member branch instead.
        Dim hasCheckedAfterBeingUnchecked As Boolean = wasMemberBefore AndAlso isNowSetAsMember
        Dim hasUncheckedAfterBeingChecked As Boolean = (Not wasMemberBefore) AndAlso (Not isNowSetAsMember)

        If hasCheckedAfterBeingUnchecked Then
            Call DropMemberProcessOrCheckMemberCheckboxAsNecessary()

        ElseIf hasUncheckedAfterBeingChecked Then

            ' Adds a save reminder to the prompt only while the form has unsaved changes, which
            ' cmdSave.Enabled indicates.
            Dim profileNeedsSaved As String = If(cmdSave.Enabled, vbCrLf & vbCrLf & "It is recommended that you save profile changes before launching the ""Add a Member"" process.", "")
            ' The format string only uses {1}, so profileNeedsSaved lands at the end of the
            ' question and the vbCrLf passed as {0} is not shown.
            Dim answer As DialogResult = MessageBox.Show(Me, String.Format("Would you like to launch the Add a Member process for this profile, to enter all billing, listing, affiliation, and other membership data?{1}", vbCrLf, profileNeedsSaved), "New Member", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)

            ' Yes hands the profile ID to the add-member command. No marks the box checked. Cancel
            ' leaves the box as the click set it.
            If answer = DialogResult.Yes Then
                WC_WindowsFormApplication.GetWPFCommandObject.Profile_AddAMember(profileId)
            ElseIf answer = DialogResult.Cancel Then
                '--do nothing
            ElseIf answer = DialogResult.No Then
                chkMember.Checked = True
            End If

        Else
            ' Covers the remaining combinations by inverting the box's state.
            chkMember.Checked = Not chkMember.Checked
        End If

        If chkMember.DataBindings IsNot Nothing Then
            ' WriteValue pushes the box's final state into the bound data source now, so the row
            ' reflects it before focus leaves the control.
            For Each binding As Binding In chkMember.DataBindings
                binding.WriteValue()
            Next
        End If

        ' Member and prospect are kept exclusive: a checked prospect is cleared and member is set.
        ' This runs after the binding write, so a change made here goes to the data source only
        ' through the normal binding path.
        If chkProspect.Checked Then
            chkProspect.Checked = False
            chkMember.Checked = True
        End If

        If chkMember.Checked Then
            mbol_OptionForSocialMediaPost = True
        End If
    End Sub

    ''' <summary>
    ''' Keeps the member checkbox and the add/drop member links in step with whether the form has
    ''' unsaved edits, using cmdSave.Enabled as the dirty signal. While edits are pending, the
    ''' checkbox stays usable only when those edits change the Member column itself, and the links
    ''' are greyed with a save-first tooltip. Colours and tooltips are updated only when the
    ''' computed state differs from the last one.
    ''' </summary>
    Private Sub EnableDisableMemberCheckboxBasedOnFormIsDirtiness()

        ' Exits until the enabled colour has been captured, since the colour swaps below need it.
        If ( _
            Not mobj_chkMemberEnabledColor.HasValue _
        ) Then

            Exit Sub
        End If

        ' The previous state is kept so control styling is reapplied only on an actual change.
        Dim oldMemberCheckBoxEnabled As Boolean = Me.chkMember_Enabled

        If Not mbol_MemberCheckBoxNotEnabledPerSecurity Then

            ' With unsaved edits, the checkbox is enabled only when Member's current value differs
            ' from its original. For example, original False and current True give True here. An
            ' Added row leaves the flag unchanged.
            If Me.cmdSave.Enabled Then
                Try

                    Dim profileId As Integer = CInt(txtProfileID.Text)
                    Dim existingDataRow As DataRow = DsProfiles1.Profile.Rows.Find(profileId)

                    If existingDataRow IsNot Nothing Then
                        Dim isNewlyAddedAndUnsaved As Boolean = (existingDataRow.RowState = DataRowState.Added)
                        If Not isNewlyAddedAndUnsaved Then
                            Dim originalMemberValues As Boolean = CBool(existingDataRow("Member", DataRowVersion.Original))
                            Dim currentMemberValues As Boolean = CBool(existingDataRow("Member"))
                            Me.chkMember_Enabled = (originalMemberValues <> currentMemberValues)
                        End If
                    End If

                Catch
                    '--assume user is new and not yet a member
                End Try
            Else
                ' With no pending edits, the box is always re-enabled.
                Me.chkMember_Enabled = True  'readding as a member
            End If

            Dim oldLnkValue As Boolean = _addDropLinksEnabled
            ' The add/drop links are usable only when there is nothing to save.
            _addDropLinksEnabled = Not Me.cmdSave.Enabled

            ' Styling is applied only on a change and only when no Invoke is needed, meaning the
            ' call is on the UI thread. From another thread the state flags still update but the
            ' visuals do not.
            If ( _
                (oldLnkValue <> _addDropLinksEnabled) _
                AndAlso (Not lnkAddMember.InvokeRequired And Not lnkDropMember.InvokeRequired) _
            ) Then

                If _addDropLinksEnabled Then
                    Me.lnkAddMember.LinkColor = mobj_linkEnabledColor.Value
                    Me.lnkDropMember.LinkColor = mobj_linkEnabledColor.Value
                    Me.toolTip.SetToolTip(Me.lnkAddMember, "")
                    Me.toolTip.SetToolTip(Me.lnkDropMember, "")

                Else
                    Me.lnkAddMember.LinkColor = mobj_chkMemberDisabledColor
                    Me.lnkDropMember.LinkColor = mobj_chkMemberDisabledColor
                    Me.toolTip.SetToolTip(Me.lnkAddMember, "To add a member, save profile changes before continuing.")
                    Me.toolTip.SetToolTip(Me.lnkDropMember, "To drop a member, save profile changes before continuing.")

                End If
            End If

            If ( _
                (oldMemberCheckBoxEnabled <> Me.chkMember_Enabled) _
                AndAlso (Not chkMember.InvokeRequired) _
            ) Then

                If Me.chkMember_Enabled Then
                    Me.toolTip.SetToolTip(Me.chkMember, "")
                    Me.chkMember.ForeColor = mobj_chkMemberEnabledColor.Value
                Else
                    ' ShowAlways lets the tooltip appear even when the form is not the active
                    ' window.
                    Me.toolTip.ShowAlways = True

                    Me.toolTip.SetToolTip(Me.chkMember, "Member checkbox is disabled. To add or drop a member, save profile changes before continuing.")
                    Me.chkMember.ForeColor = mobj_chkMemberDisabledColor
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Any prospect click first clears member, since the two flags are exclusive. When the box ends
    ''' up checked and the license includes sales opportunities, the user is offered a new Sales
    ''' Opportunity. The Yes branch opens the insert form in the same MDI parent with this profile's
    ''' ID already filled in.
    ''' </summary>
    Private Sub chkProspect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkProspect.Click

        chkMember.Checked = False

        If chkProspect.Checked = True Then

            Dim oProdLic As BelreNo.WC_ProductLicenseManager = WC_WindowsFormApplication.GetProductLicenseManager

            If oProdLic.HasSalesOpportunities = True Then

                Dim Answer As String
                Answer = MessageBox.Show("When flagging a Profile as a Prospect, it is also recommended that you create a Sales Opportunity record.  Would you like to create a new Sales Opportunity now?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information).ToString
                ' MessageBox returns a DialogResult, and its ToString gives the enum name, so
                ' "Yes" matches DialogResult.Yes.
                If Answer = "Yes" Then

                    'go directly to sales opportunity form
                    Me.Cursor = Cursors.WaitCursor
                    Dim oOpportunity As New Belbenix.frmSalesOpportunityInsert
                    oOpportunity.MdiParent = Me.MdiParent
                    oOpportunity.txtProfileID.Text = Me.txtProfileID.Text
                    oOpportunity.WindowState = FormWindowState.Maximized
                    oOpportunity.ShowInSelvaTix()
                    Me.Cursor = Cursors.Default
                    Exit Sub

                Else
                    Exit Sub
                End If
            End If

        End If

    End Sub


    ''' <summary>
    ''' Sends the profile's name, phone, address and web fields to IG_OutlookExport, with the two
    ''' address lines joined into one street value.
    ''' </summary>
    Private Sub lnkOutlookContact_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkOutlookContact.LinkClicked
        '*********************************************************************************************************
        '   This sub creates an Outlook Contact
        '--------------------------------------------------------------------------------------------------------------------------------


        Dim oOutlook As New IG_OutlookExport


        Dim strAddress As String = ""

        ' Address2 is added only when it is non-blank. For example, "12 Main St" and "Suite 4"
        ' become "12 Main St, Suite 4", while an empty Address2 leaves just "12 Main St".
        If txtAddress2.Text.Trim <> "" Then
            strAddress = txtAddress1.Text.Trim & ", " & txtAddress2.Text.Trim
        Else
            strAddress = txtAddress1.Text.Trim
        End If

        oOutlook.CreateOutlookContact(rdoOrg.Checked, Me.txtOrgName.Text, Me.txtFName.Text, Me.txtLName.Text, Me.txtReportName.Text, Me.txtHomePhone.Text, Me.txtEmail.Text, Me.txtTitle.Text, strAddress, Me.txtCity.Text.Trim, Me.ddState.Text, Me.txtZip.Text.Trim, Me.txtFax.Text, Me.txtWebsite.Text, Me.txtSuffix.Text, Me.txtMI.Text, Me.txtWorkPhone.Text, Me.txtZip.Text, False, Me.txtMobilePhone.Text)

    End Sub


    Public Sub GetURL(ByVal sURL As String)

    End Sub

    ''' <summary>
    ''' Child records are reloaded on a tab change only after the initial load has finished, so tab
    ''' selection during form setup does not fire extra queries.
    ''' </summary>
    Private Sub TabControl2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If mbol_InitialLoadComplete = True Then
            GetProfileChildRecords(False, Nothing)
        End If

    End Sub


    ''' <summary>
    ''' Runs the form's security setup through SetFormSecurityAsync and passes any exception on to
    ''' the caller.
    ''' </summary>
    Private Sub SetFormSecurity()

        Try
            SetFormSecurityAsync()
        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Finds a tab of TabControl1 by its exact caption. The loop does not stop early, so if two
    ''' tabs share a caption, the last one wins. If none matches, a new TabPage that is not in the
    ''' control is returned instead of Nothing.
    ''' </summary>
    Function GetTabPageObject(ByVal TabPageText As String) As TabPage
        Try
            Dim br As New TabPage
            Dim i As Integer = 0
            Dim bFound As Boolean = False

            While (i <= Me.TabControl1.TabPages.Count - 1)
                If TabPageText = TabControl1.TabPages(i).Text Then
                    br = TabControl1.TabPages(i)
                End If
                i = i + 1
            End While

            Return br
        Catch ex As Exception
            Throw ex

        End Try

    End Function

    ''' <summary>
    ''' Disables every item of the grid context menu except the two grid-state items, so a read-only
    ''' user can still save or reset the grid layout. Text matching is exact and case-sensitive.
    ''' </summary>
    Private Sub DisableContextMenu(ByVal ContextMenu As Windows.Forms.ContextMenu)
        Dim i As Integer = 0

        While (i <= ContextMenu.MenuItems.Count - 1)

            If ContextMenu.MenuItems(i).Text = "Save Grid State" Or ContextMenu.MenuItems(i).Text = "Restore Default Grid On Next Open" Then

            Else
                ContextMenu.MenuItems(i).Enabled = False
            End If

            i = i + 1
        End While

    End Sub

    ''' <summary>
    ''' Sets ReadOnly on every TextBox anywhere under the tab page, including ones inside nested
    ''' containers.
    ''' </summary>
    Private Sub MakeTextBoxesReadOnly(ByVal TabPage As TabPage)
        For Each txt As h.TextBox In GetAllControls(TabPage, GetType(h.TextBox))
            txt.[ReadOnly] = True

        Next

    End Sub

    ''' <summary>
    ''' Collects all controls under the given control, at any depth, whose runtime type is exactly
    ''' the given type. Each child's descendants come first, followed by the direct children.
    ''' Because the test uses Is on GetType, subclasses do not match: a control derived from TextBox
    ''' is skipped when asking for TextBox.
    ''' </summary>
    Function GetAllControls(ByVal control As h.Control, ByVal type As Type) As IEnumerable(Of h.Control)
        Dim controls = control.Controls.Cast(Of h.Control)()

        Return controls.SelectMany(Function(ctrl) GetAllControls(ctrl, type)).Concat(controls).Where(Function(c) c.[GetType]() Is type)
    End Function

    ''' <summary>
    ''' Disables every plain ComboBox under the tab page. Derived combo box types are not included
    ''' because GetAllControls matches exact types only.
    ''' </summary>
    Private Sub DisableComboBoxes(ByVal TabPage As TabPage)

        For Each cb As h.ComboBox In GetAllControls(TabPage, GetType(h.ComboBox))
            cb.Enabled = False
        Next
    End Sub

    Private Sub DisableDateTimePickers(ByVal TabPage As TabPage)

        For Each dt As h.DateTimePicker In GetAllControls(TabPage, GetType(h.DateTimePicker))
            dt.Enabled = False
        Next
    End Sub
    Private Sub DisableCheckBoxes(ByVal TabPage As TabPage)

        For Each dt As h.CheckBox In GetAllControls(TabPage, GetType(h.CheckBox))
            dt.Enabled = False
        Next
    End Sub

    ''' <summary>
    ''' Applies the General tab rule: 0 removes the tab, and 1 blocks new and delete, makes the
    ''' tab's text boxes read-only, disables its combos, and locks the organisation/individual
    ''' choice. Write access (2) still needs a separate Delete Profile grant to keep the delete
    ''' button. Any value other than 0, 1 or 2 changes nothing.
    ''' </summary>
    Private Sub SetGeneralTabSecurity()

        Dim oSec As New IG_UserSecurity
        ' Security element names are passed verbatim, leading spaces included, so the spacing is
        ' part of the value handed to the lookup.
        Dim iAccessType As Integer = oSec.GetAccessTypeForSecurityElementandUserRoleID(WC_ApplicationManager.ApplicationInstance.WC_UserRoleID, "    General Tab")


        Select Case iAccessType
            Case Is = 0
                TabControl1.TabPages.Remove(GetTabPageObject("General"))
            Case Is = 1

                '--user has read access
                '   masked out, make textboxes read only
                Me.cmdNew.Enabled = False
                Me.cmdDelete.Enabled = False
                Me.MakeTextBoxesReadOnly(Me.GetTabPageObject("General"))
                Me.DisableComboBoxes(Me.GetTabPageObject("General"))
                Me.rdoOrg.Enabled = False
                Me.rdoInd.Enabled = False

            Case Is = 2

                '--user has write access
                Dim iDeleteProfileAccessType As Integer = oSec.GetAccessTypeForSecurityElementandUserRoleID(WC_ApplicationManager.ApplicationInstance.WC_UserRoleID, "         Delete Profile")

                ' Delete stays enabled only when the delete element also grants full access (2).
                If iDeleteProfileAccessType <> 2 Then
                    Me.cmdDelete.Enabled = False
                End If
        End Select
        oSec = Nothing

    End Sub

    ''' <summary>
    ''' Hides or disables the prospect box by access level and records why in a flag, so other code
    ''' can tell a security restriction apart from normal form state.
    ''' </summary>
    Private Sub SetProspectCheckBoxSecurity()

        Dim oSec As New IG_UserSecurity
        Dim iAccessType As Integer = oSec.GetAccessTypeForSecurityElementandUserRoleID(WC_ApplicationManager.ApplicationInstance.WC_UserRoleID, "         Set Profile As Prospect")


        Select Case iAccessType
            Case Is = 0
                Me.chkProspect.Visible = False
                mbol_ProspectCheckBoxNotVisiblePerSecurity = True
            Case Is = 1
                Me.chkProspect.Enabled = False
                mbol_ProspectCheckBoxNotEnabledPerSecurity = True
            Case Is = 2

                'no changes necessary
        End Select

        oSec = Nothing

    End Sub

    ''' <summary>
    ''' Sets the member-checkbox flags that the click, CheckedChanged and dirty-state handlers check
    ''' before acting. Only level 2 sets mbol_HasWriteAccess. Level 0 hides the box and level 1
    ''' disables it.
    ''' </summary>
    Private Sub SetMemberCheckBoxSecurity()

        Dim oSec As New IG_UserSecurity
        Dim iAccessType As Integer = oSec.GetAccessTypeForSecurityElementandUserRoleID(WC_ApplicationManager.ApplicationInstance.WC_UserRoleID, "         Set Profile As Member")

        Select Case iAccessType

            Case Is = 0
                Me.chkMember.Visible = False
                mbol_MemberCheckBoxNotVisiblePerSecurity = True

            Case Is = 1
                Me.chkMember.Enabled = False
                mbol_MemberCheckBoxNotEnabledPerSecurity = True

            Case Is = 2

                mbol_HasWriteAccess = True

        End Select

        oSec = Nothing

    End Sub


    ''' <summary>
    ''' Read-only Details access locks every text box, combo, date picker and checkbox on the tab,
    ''' and also disables new and delete.
    ''' </summary>
    Private Sub SetDetailTabSecurity()

        Dim oSec As New IG_UserSecurity
        Dim iAccessType As Integer = oSec.GetAccessTypeForSecurityElementandUserRoleID(WC_ApplicationManager.ApplicationInstance.WC_UserRoleID, "    Details Tab")


        Select Case iAccessType
            Case Is = 0
                '--user has no access
                '   remove tab from tabcontrol
                TabControl1.TabPages.Remove(GetTabPageObject("Details"))

            Case Is = 1

                '--user has read access
                '   masked out, make textboxes read only
                Me.cmdNew.Enabled = False
                Me.cmdDelete.Enabled = False
                Me.MakeTextBoxesReadOnly(Me.GetTabPageObject("Details"))
                Me.DisableComboBoxes(Me.GetTabPageObject("Details"))
                Me.DisableDateTimePickers(Me.GetTabPageObject("Details"))
                Me.DisableCheckBoxes(Me.GetTabPageObject("Details"))

            Case Is = 2

                '--user has write access
        End Select

        oSec = Nothing

    End Sub

    ''' <summary>
    ''' Only no-access changes the form here. Level 1 and level 2 leave the Phone tab as it is.
    ''' </summary>
    Private Sub SetPhoneTabSecurity()

        Dim oSec As New IG_UserSecurity
        Dim iAccessType As Integer = oSec.GetAccessTypeForSecurityElementandUserRoleID(WC_ApplicationManager.ApplicationInstance.WC_UserRoleID, "    Phone #'s Tab")


        Select Case iAccessType
            Case Is = 0
                '--user has no access
                '   remove tab from tabcontrol
                TabControl1.TabPages.Remove(GetTabPageObject("Phone #'s"))

            Case Is = 1

                '--read only
                '   there is no mask for this grid

            Case Is = 2

                '--user has write access
                '   no changes necessary

        End Select

        oSec = Nothing

    End Sub

    Private Sub SetAddressesTabSecurity()

        Dim oSec As New IG_UserSecurity
        Dim iAccessType As Integer = oSec.GetAccessTypeForSecurityElementandUserRoleID(WC_ApplicationManager.ApplicationInstance.WC_UserRoleID, "    Addresses Tab")

        Select Case iAccessType
            Case Is = 0
                '--user has no access
                '   remove tab from tabcontrol
                TabControl1.TabPages.Remove(GetTabPageObject("Addresses"))

            Case Is = 1

                '--user has read only access


            Case Is = 2

                '--user has write access

                '   no changes necessary

        End Select

    End Sub

    Private Sub SetRelatedProfilesTabSecurity()

        Dim oSec As New IG_UserSecurity
        Dim iAccessType As Integer = oSec.GetAccessTypeForSecurityElementandUserRoleID(WC_ApplicationManager.ApplicationInstance.WC_UserRoleID, "    Related Profiles Tab")


        Select Case iAccessType
            Case Is = 0
                '--user has no access
                '   remove tab from tabcontrol
                TabControl1.TabPages.Remove(GetTabPageObject("Related Profiles"))

            Case Is = 1

                '--user has read access
                '   there is no mask for this grid

            Case Is = 2

                '--user has write access
                '   no changes necessary

        End Select

    End Sub

    ''' <summary>
    ''' Read access disables add/remove and makes the tab's text boxes read-only. Other control
    ''' types on the tab stay as they are.
    ''' </summary>
    Private Sub SetAffiliationsTabSecurity()

        Dim oSec As New IG_UserSecurity
        Dim iAccessType As Integer = oSec.GetAccessTypeForSecurityElementandUserRoleID(WC_ApplicationManager.ApplicationInstance.WC_UserRoleID, "    Affiliations Tab")


        Select Case iAccessType
            Case Is = 0
                '--user has no access
                '   remove tab from tabcontrol
                TabControl1.TabPages.Remove(GetTabPageObject("Affiliations"))

            Case Is = 1

                '--user has read access
                Me.cmdAdd.Enabled = False
                Me.cmdRemove.Enabled = False
                Me.MakeTextBoxesReadOnly(Me.GetTabPageObject("Affiliations"))

            Case Is = 2

                '--user has write access
                'no changes necessary

        End Select

    End Sub

    Private Sub SetCommitteesTabSecurity()
        Dim oSec As New IG_UserSecurity
        Dim iAccessType As Integer = oSec.GetAccessTypeForSecurityElementandUserRoleID(WC_ApplicationManager.ApplicationInstance.WC_UserRoleID, "    Committees Tab")


        Select Case iAccessType
            Case Is = 0
                '--user has no access
                '   remove tab from tabcontrol
                TabControl1.TabPages.Remove(GetTabPageObject("Committees"))

            Case Is = 1

                '--user has read access
                Me.MakeTextBoxesReadOnly(Me.GetTabPageObject("Committees"))
            Case Is = 2

                '--user has write access
                'no changes necessary

        End Select

    End Sub


    Private Sub SetTasksTabSecurity()

        Dim oSec As New IG_UserSecurity
        Dim iAccessType As Integer = oSec.GetAccessTypeForSecurityElementandUserRoleID(WC_ApplicationManager.ApplicationInstance.WC_UserRoleID, "    Tasks Tab")


        Select Case iAccessType
            Case Is = 0
                '--user has no access
                '   remove tab from tabcontrol
                TabControl1.TabPages.Remove(GetTabPageObject("Tasks"))

            Case Is = 1

                '--user has read access
                '   there is no mask for this grid

            Case Is = 2

                '--user has write access
                'no changes necessary

        End Select

    End Sub

    Private Sub SetContactsTabSecurity()

        Dim oSec As New IG_UserSecurity
        Dim iAccessType As Integer = oSec.GetAccessTypeForSecurityElementandUserRoleID(WC_ApplicationManager.ApplicationInstance.WC_UserRoleID, "    Contacts Tab")

        Select Case iAccessType
            Case Is = 0
                '--user has no access
                TabControl1.TabPages.Remove(GetTabPageObject("Contacts"))
            Case Is = 1

                '--user has read access

            Case Is = 2

                '--user has write access
        End Select

    End Sub

    ''' <summary>
    ''' Read access disables the notes save button and locks the Notes tab's text boxes.
    ''' </summary>
    Private Sub SetNotesTabSecurity()

        Dim oSec As New IG_UserSecurity
        Dim iAccessType As Integer = oSec.GetAccessTypeForSecurityElementandUserRoleID(WC_ApplicationManager.ApplicationInstance.WC_UserRoleID, "    Notes Tab")


        Select Case iAccessType
            Case Is = 0
                TabControl1.TabPages.Remove(GetTabPageObject("Notes"))

            Case Is = 1

                '--user has read access
                'masked out, make textboxes read only
                Me.cmdSaveNotes.Enabled = False
                Me.MakeTextBoxesReadOnly(Me.GetTabPageObject("Notes"))

            Case Is = 2

                '--user has write access
        End Select

    End Sub


    ''' <summary>
    ''' Read access hides the member-info save button instead of disabling it, and locks text, combo
    ''' and date inputs on the tab. Checkboxes are not touched.
    ''' </summary>
    Private Sub SetMemberTabSecurity()

        Dim oSec As New IG_UserSecurity
        Dim iAccessType As Integer = oSec.GetAccessTypeForSecurityElementandUserRoleID(WC_ApplicationManager.ApplicationInstance.WC_UserRoleID, "    Member Tab")


        Select Case iAccessType
            Case Is = 0
                '--user has no access
                '   remove tab from tabcontrol
                TabControl1.TabPages.Remove(GetTabPageObject("Member"))

            Case Is = 1

                '--user has read access
                '   masked out, make textboxes read only
                Me.cmdSaveMemberInfo.Visible = False
                Me.MakeTextBoxesReadOnly(Me.GetTabPageObject("Member"))
                Me.DisableComboBoxes(Me.GetTabPageObject("Member"))
                Me.DisableDateTimePickers(Me.GetTabPageObject("Member"))
            Case Is = 2
        End Select

    End Sub

    Private Sub SetMemberActivityTabSecurity()

        Dim oSec As New IG_UserSecurity
        Dim iAccessType As Integer = oSec.GetAccessTypeForSecurityElementandUserRoleID(WC_ApplicationManager.ApplicationInstance.WC_UserRoleID, "    Member Activity Tab")


        Select Case iAccessType
            Case Is = 0
                '--user has no access
                '   remove tab from tabcontrol
                TabControl1.TabPages.Remove(GetTabPageObject("Member Activity"))

            Case Is = 1

                '--user has read access
            Case Is = 2

                '--user has write access
                'no changes necessary

        End Select

    End Sub


    Private Sub SetListingsTabSecurity()

        Dim oSec As New IG_UserSecurity
        Dim iAccessType As Integer = oSec.GetAccessTypeForSecurityElementandUserRoleID(WC_ApplicationManager.ApplicationInstance.WC_UserRoleID, "    Listings Tab")


        Select Case iAccessType
            Case Is = 0
                '--user has no access
                '   remove tab from tabcontrol
                TabControl1.TabPages.Remove(GetTabPageObject("Listings"))

            Case Is = 1

                '--user has read access

            Case Is = 2

                '--user has write access
                'no changes necessary

        End Select

    End Sub


    Private Sub SetReferralTabSecurity()

        Dim oSec As New IG_UserSecurity
        Dim iAccessType As Integer = oSec.GetAccessTypeForSecurityElementandUserRoleID(WC_ApplicationManager.ApplicationInstance.WC_UserRoleID, "    Referrals Tab")


        Select Case iAccessType
            Case Is = 0
                '--user has no access
                '   remove tab from tabcontrol
                TabControl1.TabPages.Remove(GetTabPageObject("Referrals"))

            Case Is = 1
            Case Is = 2

        End Select

    End Sub
    Private Sub SetBillingTabSecurity()

        Dim oSec As New IG_UserSecurity
        Dim iAccessType As Integer = oSec.GetAccessTypeForSecurityElementandUserRoleID(WC_ApplicationManager.ApplicationInstance.WC_UserRoleID, "    Billing Tab")


        Select Case iAccessType
            Case Is = 0
                '--user has no access
                '   remove tab from tabcontrol
                TabControl1.TabPages.Remove(GetTabPageObject("Billing"))

            Case Is = 1
            Case Is = 2

        End Select

    End Sub

    ''' <summary>
    ''' Read access only sets mbol_TransactionMenuIsReadOnly. The Transactions tab's controls are
    ''' not changed here, so restrictions depend on whatever reads that flag.
    ''' </summary>
    Private Sub SetTransactionsTabSecurity()

        Dim oSec As New IG_UserSecurity
        Dim iAccessType As Integer = oSec.GetAccessTypeForSecurityElementandUserRoleID(WC_ApplicationManager.ApplicationInstance.WC_UserRoleID, "    Transactions Tab")


        Select Case iAccessType
            Case Is = 0
                '--user has no access
                '   remove tab from tabcontrol
                TabControl1.TabPages.Remove(GetTabPageObject("Transactions"))

            Case Is = 1
                mbol_TransactionMenuIsReadOnly = True
            Case Is = 2

        End Select

        oSec = Nothing

    End Sub

    Private Sub SetEventsTabSecurity()


        Dim oSec As New IG_UserSecurity
        Dim iAccessType As Integer = oSec.GetAccessTypeForSecurityElementandUserRoleID(WC_ApplicationManager.ApplicationInstance.WC_UserRoleID, "    Events Tab")


        Select Case iAccessType
            Case Is = 0
                '--user has no access
                '   remove tab from tabcontrol
                TabControl1.TabPages.Remove(GetTabPageObject("Events"))
            Case Is = 1
                '--user has read access
                '   masked out, make textboxes read only
                MakeTextBoxesReadOnly(Me.GetTabPageObject("Events"))
            Case Is = 2
                '--user has write access
        End Select

    End Sub


    ''' <summary>
    ''' The Portal security element controls the tab captioned "Web", so the caption passed below
    ''' must stay "Web".
    ''' </summary>
    Private Sub SetPortalTabSecurity()

        Dim oSec As New IG_UserSecurity
        Dim iAccessType As Integer = oSec.GetAccessTypeForSecurityElementandUserRoleID(WC_ApplicationManager.ApplicationInstance.WC_UserRoleID, "    Portal Tab")


        Select Case iAccessType
            Case Is = 0
                '--user has no access
                '   remove tab from tabcontrol
                TabControl1.TabPages.Remove(GetTabPageObject("Web"))

            Case Is = 1
                '--user has read access
                '   masked out, make textboxes read only
                Me.MakeTextBoxesReadOnly(Me.GetTabPageObject("Web"))
                Me.DisableComboBoxes(Me.GetTabPageObject("Web"))
            Case Is = 2

                'no changes necessary

        End Select

    End Sub

    ''' <summary>
    ''' Only no access has an effect. Read and write leave the Custom Info tab as it is.
    ''' </summary>
    Private Sub SetCustomInfoTabSecurity()

        Dim oSec As New IG_UserSecurity
        Dim iAccessType As Integer = oSec.GetAccessTypeForSecurityElementandUserRoleID(WC_ApplicationManager.ApplicationInstance.WC_UserRoleID, "    Custom Info Tab")


        Select Case iAccessType
            Case Is = 0
                '--user has no access
                '   remove tab from tabcontrol
                TabControl1.TabPages.Remove(GetTabPageObject("Custom Info"))

            Case Is = 1
                'no changes necessary
            Case Is = 2

                'no changes necessary

        End Select

    End Sub

    Private Sub SetURLTabSecurity()

        Dim oSec As New IG_UserSecurity
        Dim iAccessType As Integer = oSec.GetAccessTypeForSecurityElementandUserRoleID(WC_ApplicationManager.ApplicationInstance.WC_UserRoleID, "    URL Tab")


        Select Case iAccessType
            Case Is = 0
                '--user has no access
                '   remove tab from tabcontrol
                TabControl1.TabPages.Remove(GetTabPageObject("URL"))

            Case Is = 1
                Me.MakeTextBoxesReadOnly(Me.GetTabPageObject("URL"))

            Case Is = 2

                'no changes necessary

        End Select

    End Sub

    ''' <summary>
    ''' Locks the organisation/individual radio buttons so the profile type cannot be switched.
    ''' </summary>
    Private Sub DisableIndOrOrg()

        rdoOrg.Enabled = False
        rdoInd.Enabled = False

    End Sub

    ''' <summary>
    ''' Hides the prospect box while member is checked and shows it again when unchecked. When
    ''' security has hidden or disabled the member box, the prospect box's visibility is left alone.
    ''' </summary>
    Private Sub chkMember_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkMember.CheckedChanged
        If mbol_MemberCheckBoxNotVisiblePerSecurity Then
            Exit Sub
        ElseIf mbol_MemberCheckBoxNotEnabledPerSecurity Then
            Exit Sub
        ElseIf chkMember.Checked Then
            Me.chkProspect.Visible = False
        Else
            Me.chkProspect.Visible = True

        End If
    End Sub

    ''' <summary>
    ''' Saves the profile, passing False to SaveProfile.
    ''' </summary>
    Private Sub MenuItem38_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click

        SaveProfile(False)

    End Sub

    Private Sub MenuItem39_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click

        DeleteProfile()

    End Sub

    Private Sub MenuItem40_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click

        NewProfile()

    End Sub

    ''' <summary>
    ''' Loads notes only for profiles in DsProfiles1 that have no note rows yet in DsProfileNotes1,
    ''' in a single query. The new rows are merged into the existing table. A profile whose notes
    ''' came back empty is requested again on the next call, since zero loaded notes is
    ''' indistinguishable from never loaded.
    ''' </summary>
    Private Sub GetProfileNotes()

        Try
            Dim oProfile As DataRow
            Dim sProfileIDs As String = ""

            For Each oProfile In DsProfiles1.Tables(0).Rows

                ' Example: profiles 5, 7 and 9 are loaded and 7 already has note rows. The list
                ' becomes "5, 9" and the query ends "WHERE ProfileID in (5, 9)".
                If DsProfileNotes1.ProfileNotes.Select(String.Format("ProfileID = {0}", oProfile("ProfileID"))).Count = 0 Then

                    If sProfileIDs = "" Then
                        sProfileIDs = oProfile("ProfileID").ToString
                    Else
                        sProfileIDs = sProfileIDs & ", " & oProfile("ProfileID").ToString
                    End If
                End If
            Next
            '-- If we need to get more note records then get the rows and add them to the dataset
            If sProfileIDs <> "" Then

                Dim dt As New DataTable
                sProfileIDs = " WHERE ProfileID in (" & sProfileIDs & ")"
                ' This overwrites the adapter's SelectCommand text in place, so later Fill calls
                ' on daProfileNotes run this filtered query.
                daProfileNotes.SelectCommand.CommandText = "Select * From ProfileNotes " & sProfileIDs
                daProfileNotes.Fill(dt)
                ' Merge with preserveChanges True keeps any unsaved edits in rows already present
                ' when the fetched data overlaps them.
                DsProfileNotes1.ProfileNotes.Merge(dt, True)
            End If

        Catch ex As Exception
            Throw ex
        Finally
            ' Closes the shared connection whether or not the fetch succeeded.
            If (SqlConnection1.State = ConnectionState.Open) Then
                SqlConnection1.Close()
            End If
        End Try

    End Sub


End Class
