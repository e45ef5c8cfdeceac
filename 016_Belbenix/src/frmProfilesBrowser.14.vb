' Event handlers and helpers for the profile browser form. They cover actions on selected rows,
' the relation options of the search dialog, and the criteria grid. Most actions walk
' dgProfiles.DataRows, read each selected row's ProfileId cell, and pass the IDs on to a lookup
' dataset, another form, a URL or a task command. Six member-relation checkboxes behave as one
' exclusive group, and their combined state decides whether
' chkAllowOrDisallowRelatedMemberInResults is enabled and how it is labelled. Criteria rows are
' built one at a time from three dropdowns, and the connector cells of all rows are set again
' after each addition. Most UI handlers log failures to an IG_Error and show them in a message
' box, while a few helpers rethrow to their caller.
Imports System.Data.SqlClient
Imports System.Web.UI.WebControls
Imports System.Net.Mail
Imports Belbenix.StringFilters
Imports Belbenix.ProfilesCore
Imports Belbenix.ProfileBrowsers.Commands
Imports Xceed.Grid.Core
Imports Xceed.Grid.Interop
Imports Belbenix.ProfileBrowsers
Imports BelreNo

Partial Public Class frmProfilesBrowser
    Inherits WC_WindowsForm

    ''' <summary>
    ''' Declared WithEvents so that the Leave handlers at the end of the class can attach through
    ''' Handles. Each one is the second box of a pair that is checked against txtAmountPerCycle or
    ''' txtYearlyAmount.
    ''' </summary>
    Public WithEvents txtAmountPerCycle2 As System.Windows.Forms.TextBox
    Public WithEvents txtYearlyAmount2 As System.Windows.Forms.TextBox


    ''' <summary>
    ''' Copies the ProfileId and ASF text of each selected grid row into a new row of the first
    ''' table of DsProfileLookup1. ProfileId goes through CInt, so a blank or non-numeric cell
    ''' throws, and with no Try block the rows already added stay in the table. No duplicate check
    ''' is made here, so selecting a profile that is already present adds it again.
    ''' </summary>
    Private Sub cmdAddRelatedProfiles_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddRelatedProfiles.Click
        For Each dr As Xceed.Grid.DataRow In dgProfiles.DataRows
            If dr.IsSelected Then

                Dim row As System.Data.DataRow = DsProfileLookup1.Tables(0).NewRow
                row("ProfileID") = CInt(CType(dr, Xceed.Grid.CellRow).Cells("ProfileId").Value)
                row("ASF") = CType(CType(dr, Xceed.Grid.CellRow).Cells("ASF").Value, Object).ToString
                DsProfileLookup1.Tables(0).Rows.Add(row)

            End If
        Next


    End Sub


    ''' <summary>
    ''' OPTIONS DLG CODE
    ''' </summary>
    Private Sub chkProfileMustNOTBeRelatedToAMember_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkProfileMustNOTBeRelatedToAMember.CheckedChanged
        ' The six relation checkboxes form an exclusive group: checking one clears the other five.
        ' Clearing a sibling raises that sibling's CheckedChanged, but every handler acts only
        ' when its own box is checked, so the cascade stops after one level and only the
        ' enable/disable helper runs again. Assigning True to a box that is already checked raises
        ' no new event. The NOT variants label the follow-up box "Exclude" and the positive
        ' variants label it "Include".
        If chkProfileMustNOTBeRelatedToAMember.Checked = True Then
            chkAllowOrDisallowRelatedMemberInResults.Text = "Exclude profiles that are themselves a member"
            chkProfileMustBeRelatedToAMember.Checked = False
            chkProfileMustNOTBeRelatedToAMember.Checked = True
            chkProfileMustBeMainContactOfAMember.Checked = False
            chkProfileMustNOTBeMainContactOfAMember.Checked = False
            chkProfileMustReceiveCommunicationFromAMember.Checked = False
            chkProfileMustNOTReceiveCommunicationFromAMember.Checked = False
        End If
        ' Runs on uncheck as well, so clearing the last checked box in the group disables the
        ' follow-up box.
        EnableDisablechkAllowOrDisallowRelatedMemberInResultsCheckBox()
    End Sub

    ''' <summary>
    ''' Same exclusive-group pattern as the handler above, with the Include label. The event cascade
    ''' ends in the same way.
    ''' </summary>
    Private Sub chkProfileMustBeRelatedToAMember_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkProfileMustBeRelatedToAMember.CheckedChanged
        If chkProfileMustBeRelatedToAMember.Checked = True Then
            chkAllowOrDisallowRelatedMemberInResults.Text = "Include profiles that are themselves a member"
            chkProfileMustBeRelatedToAMember.Checked = True
            chkProfileMustNOTBeRelatedToAMember.Checked = False
            chkProfileMustBeMainContactOfAMember.Checked = False
            chkProfileMustNOTBeMainContactOfAMember.Checked = False
            chkProfileMustReceiveCommunicationFromAMember.Checked = False
            chkProfileMustNOTReceiveCommunicationFromAMember.Checked = False
        End If
        EnableDisablechkAllowOrDisallowRelatedMemberInResultsCheckBox()
    End Sub

    Private Sub chkProfileMustBeMainContactOfAMember_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkProfileMustBeMainContactOfAMember.CheckedChanged
        If chkProfileMustBeMainContactOfAMember.Checked = True Then
            chkAllowOrDisallowRelatedMemberInResults.Text = "Include profiles that are themselves a member"
            chkProfileMustBeRelatedToAMember.Checked = False
            chkProfileMustNOTBeRelatedToAMember.Checked = False
            chkProfileMustBeMainContactOfAMember.Checked = True
            chkProfileMustNOTBeMainContactOfAMember.Checked = False
            chkProfileMustReceiveCommunicationFromAMember.Checked = False
            chkProfileMustNOTReceiveCommunicationFromAMember.Checked = False
        End If
        EnableDisablechkAllowOrDisallowRelatedMemberInResultsCheckBox()
    End Sub

    Private Sub chkProfileMustNOTBeMainContactOfAMember_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkProfileMustNOTBeMainContactOfAMember.CheckedChanged
        If chkProfileMustNOTBeMainContactOfAMember.Checked = True Then
            chkAllowOrDisallowRelatedMemberInResults.Text = "Exclude profiles that are themselves a member"
            chkProfileMustBeRelatedToAMember.Checked = False
            chkProfileMustNOTBeRelatedToAMember.Checked = False
            chkProfileMustBeMainContactOfAMember.Checked = False
            chkProfileMustNOTBeMainContactOfAMember.Checked = True
            chkProfileMustReceiveCommunicationFromAMember.Checked = False
            chkProfileMustNOTReceiveCommunicationFromAMember.Checked = False
        End If
        EnableDisablechkAllowOrDisallowRelatedMemberInResultsCheckBox()
    End Sub

    Private Sub chkProfileMustReceiveCommunicationFromAMember_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkProfileMustReceiveCommunicationFromAMember.CheckedChanged
        If chkProfileMustReceiveCommunicationFromAMember.Checked = True Then
            chkAllowOrDisallowRelatedMemberInResults.Text = "Include profiles that are themselves a member"
            chkProfileMustBeRelatedToAMember.Checked = False
            chkProfileMustNOTBeRelatedToAMember.Checked = False
            chkProfileMustBeMainContactOfAMember.Checked = False
            chkProfileMustNOTBeMainContactOfAMember.Checked = False
            chkProfileMustReceiveCommunicationFromAMember.Checked = True
            chkProfileMustNOTReceiveCommunicationFromAMember.Checked = False
        End If
        EnableDisablechkAllowOrDisallowRelatedMemberInResultsCheckBox()
    End Sub

    Private Sub chkProfileMustNOTReceiveCommunicationFromAMember_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkProfileMustNOTReceiveCommunicationFromAMember.CheckedChanged
        If chkProfileMustNOTReceiveCommunicationFromAMember.Checked = True Then
            chkAllowOrDisallowRelatedMemberInResults.Text = "Exclude profiles that are themselves a member"
            chkProfileMustBeRelatedToAMember.Checked = False
            chkProfileMustNOTBeRelatedToAMember.Checked = False
            chkProfileMustBeMainContactOfAMember.Checked = False
            chkProfileMustNOTBeMainContactOfAMember.Checked = False
            chkProfileMustReceiveCommunicationFromAMember.Checked = False
            chkProfileMustNOTReceiveCommunicationFromAMember.Checked = True
        End If
        EnableDisablechkAllowOrDisallowRelatedMemberInResultsCheckBox()
    End Sub


    ''' <summary>
    ''' Any change in the group leaves the follow-up box unchecked, whichever branch runs. The box
    ''' is enabled only while at least one of the six relation boxes is checked. Example: checking
    ''' chkProfileMustBeMainContactOfAMember gives Enabled True and Checked False. Unchecking it
    ''' again leaves none of the six checked, so the result is Enabled False.
    ''' </summary>
    Private Sub EnableDisablechkAllowOrDisallowRelatedMemberInResultsCheckBox()
        If chkProfileMustNOTReceiveCommunicationFromAMember.Checked = False And _
            chkProfileMustReceiveCommunicationFromAMember.Checked = False And _
            chkProfileMustNOTBeMainContactOfAMember.Checked = False And _
            chkProfileMustBeMainContactOfAMember.Checked = False And _
            chkProfileMustBeRelatedToAMember.Checked = False And _
            chkProfileMustNOTBeRelatedToAMember.Checked = False Then
            chkAllowOrDisallowRelatedMemberInResults.Enabled = False
            chkAllowOrDisallowRelatedMemberInResults.Checked = False
        Else
            ' The label of the follow-up box flips between Include and Exclude with the chosen
            ' relation, so an earlier tick is cleared rather than carried over to the new meaning.
            chkAllowOrDisallowRelatedMemberInResults.Checked = False
            chkAllowOrDisallowRelatedMemberInResults.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Builds a text dump that starts with the main query from GetProfileSQLText(Nothing, Nothing).
    ''' It then appends the SQL of each second-pass query whose checkbox is ticked, in this fixed
    ''' order: related profiles, main contacts, receives communication, primary relations. The
    ''' "Double Pass SQL:" header is added even when no second pass is ticked. The whole text goes
    ''' to the clipboard and is then shown.
    ''' </summary>
    Private Sub GetSQLToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GetSQLToolStripMenuItem.Click
        Try
            Dim strSQl = GetProfileSQLText(Nothing, Nothing)
            strSQl &= vbNewLine & vbNewLine & "Double Pass SQL:"
            If chkIncludeRelatedProfiles.Checked Then
                strSQl &= vbNewLine & vbNewLine & "IncludeRelatedProfiles" & vbNewLine & IncludeRelatedProfiles()
            End If
            If chkIncludeMainContacts.Checked Then
                strSQl &= vbNewLine & vbNewLine & " AddMainContactRelationsToDataSet" & vbNewLine & AddMainContactRelationsToDataSet()
            End If
            If chkIncludeReceivesCommunication.Checked Then
                strSQl &= vbNewLine & vbNewLine & "AddReceivesCommunicationsRelationsToDataSet" & vbNewLine & AddReceivesCommunicationsRelationsToDataSet()
            End If
            If chkIncludePrimaryRelatedProfiles.Checked Then
                strSQl &= vbNewLine & vbNewLine & "AddPrimaryRelationsToDataSet()" & vbNewLine & AddPrimaryRelationsToDataSet()
            End If
            Clipboard.SetText(strSQl)
            MessageBox.Show(strSQl, "SQL Query Command", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            ' Fills an IG_Error with the time, user, database, stack trace, message, inner
            ' exception and form name, then calls RecordError before showing the message. The
            ' handlers below repeat this block.
            Dim er As New IG_Error
            er.ErrorDate = DateTime.Now.ToString
            er.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            er.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            er.StackTrace = ex.StackTrace
            er.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                er.InnerException = ex.InnerException.ToString
            End If

            er.FormName = Me.Name
            er.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Shows only the main query, without the second-pass queries that the menu handler above
    ''' appends. The clipboard is set once the message box has been dismissed.
    ''' </summary>
    Private Sub lnkViewSQL_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkViewSQL.LinkClicked
        Try


            Dim strSQl As String = GetProfileSQLText(Nothing, Nothing)

            MessageBox.Show("The following SQL text has been copied to your clipboard:" & _
                            vbCrLf & vbCrLf & strSQl, "SQL", MessageBoxButtons.OK, MessageBoxIcon.Information)

            Clipboard.SetText(strSQl)

        Catch ex As Exception
            Dim er As New IG_Error
            er.ErrorDate = DateTime.Now.ToString
            er.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            er.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            er.StackTrace = ex.StackTrace
            er.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                er.InnerException = ex.InnerException.ToString
            End If

            er.FormName = Me.Name
            er.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


    ''' <summary>
    ''' Passes each selected row's ProfileId to a new referral dialog through AddProfileID, then
    ''' shows the dialog modally. The dialog opens even when no rows are selected, and the
    ''' confirmation appears only when it closes with OK.
    ''' </summary>
    Private Sub MenuItem12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem12.Click
        Try

            Dim referralsForm As New frmReferralDialog
            For Each dr As Xceed.Grid.DataRow In dgProfiles.DataRows
                If dr.IsSelected Then

                    referralsForm.AddProfileID(CInt(CType(dr, Xceed.Grid.CellRow).Cells("ProfileId").Value))

                End If
            Next

            referralsForm.ShowDialog()

            If referralsForm.DialogResult = DialogResult.OK Then
                MessageBox.Show("Referrals Saved.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        Catch er As Exception
            ' Rethrown without logging, unlike the handlers that record an IG_Error.
            Throw er

        End Try

    End Sub

    ''' <summary>
    ''' Binds the saved-view dropdown to the table returned by GetCommonDataViewDataTable. The
    ''' dropdown shows DataViewName and returns DataViewID as its selected value. Any failure
    ''' propagates to the caller.
    ''' </summary>
    Private Sub GetCommonDataViews()
        Try
            Dim obj As New IG_CommonDataViews
            ddDefinedProfileSelect.DataSource = obj.GetCommonDataViewDataTable(Nothing, False)
            ddDefinedProfileSelect.DisplayMember = "DataViewName"
            ddDefinedProfileSelect.ValueMember = "DataViewID"
        Catch x As Exception
            Throw x
        End Try
    End Sub


    ''' <summary>
    ''' This logs into portals for selected member(s)
    ''' </summary>
    Private Sub MenuItem14_Click(sender As Object, e As EventArgs) Handles MenuItem14.Click
        ' Opens one URL for each selected row, so three selected rows start three launches through
        ' Process.Start. Each row's ProfileId text is passed through IG_Encryption.Encrypt and
        ' placed in the PID query parameter, after the web root and mstr_WebsiteRootFolder.
        Cursor = Cursors.WaitCursor

        Dim ase As New IG_Encryption


        For Each KVP As Xceed.Grid.DataRow In dgProfiles.DataRows
            If KVP.IsSelected Then
                Dim strPID As String = ase.Encrypt(CType(CType(KVP, Xceed.Grid.CellRow).Cells("ProfileId").Value, Object).ToString)
                Dim strPageLoad As String = WC_ApplicationManager.ApplicationInstance.WebRoot & mstr_WebsiteRootFolder & "/WCPages/WCTasks/ClientStart.aspx?PID=" & strPID
                Process.Start(strPageLoad)
            End If
        Next

        Cursor = Cursors.Default
    End Sub


    ''' <summary>
    ''' Builds the mailer's recipient list. For each selected row it adds that row's own ProfileId,
    ''' followed by every RelProfileID in ProfileRelations whose ReceivesCommunication flag is 1 for
    ''' that profile. Example: selecting profile 10, which has flagged relations 20 and 30, gives
    ''' 10, 20, 30. There is no de-duplication, so a related profile shared by two selected rows is
    ''' listed twice.
    ''' </summary>
    Private Sub MenuItem16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem16.Click
        Cursor = Cursors.WaitCursor

        Try
            ' A single IG_Data object serves every selected row. Each reader is closed before the
            ' next row opens another one, and the object is disposed after the mailer is shown.
            Dim objData As New IG_Data("")


            Dim frmMail As New frmMailer
            frmMail.lstTOProfileIDs.Items.Clear()
            For Each dr As Xceed.Grid.DataRow In dgProfiles.DataRows
                If dr.IsSelected Then
                    frmMail.lstTOProfileIDs.Items.Add(CType(CType(dr, Xceed.Grid.CellRow).Cells("ProfileId").Value, Object).ToString)
                    ' CInt forces ProfileId to an integer before it is placed in the WHERE clause,
                    ' so a non-numeric cell throws before the query runs.
                    objData.OpenDataReader("Select ProfileRelations.RelProfileID From Profile " & _
                              "Inner Join ProfileRelations ON Profile.ProfileID = ProfileRelations.ProfileID Where ReceivesCommunication = 1 AND " & _
                              "Profile.ProfileID = " & CInt(CType(dr, Xceed.Grid.CellRow).Cells("ProfileId").Value).ToString)

                    Do While objData.DataReader.Read()

                        frmMail.lstTOProfileIDs.Items.Add(objData.DataReader("RelProfileID").ToString)

                    Loop
                    objData.CloseDataReader()
                End If

            Next

            ' The mailer is shown only when at least one ID was collected, which happens only when
            ' at least one row was selected. It becomes a maximized child of this form's MDI
            ' parent, with the first entry preselected.
            If frmMail.lstTOProfileIDs.Items.Count > 0 Then
                frmMail.lstTOProfileIDs.SelectedIndex = 0
                frmMail.MdiParent = MdiParent
                frmMail.WindowState = FormWindowState.Maximized
                frmMail.ShowInSelvaTix()
            End If

            objData.Dispose()
        Catch ex As Exception
            Dim er As New IG_Error
            er.ErrorDate = DateTime.Now.ToString
            er.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            er.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            er.StackTrace = ex.StackTrace
            er.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                er.InnerException = ex.InnerException.ToString
            End If

            er.FormName = Me.Name
            er.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
        Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Same flow as MenuItem16_Click, except that the related profiles added are those with
    ''' MainContact = 1.
    ''' </summary>
    Private Sub MenuItem17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem17.Click
        Cursor = Cursors.WaitCursor

        Try
            Dim objData As New IG_Data("")


            Dim frmMail As New frmMailer
            frmMail.lstTOProfileIDs.Items.Clear()
            For Each dr As Xceed.Grid.DataRow In dgProfiles.DataRows
                If dr.IsSelected Then
                    frmMail.lstTOProfileIDs.Items.Add(CType(CType(dr, Xceed.Grid.CellRow).Cells("ProfileId").Value, Object).ToString)
                    objData.OpenDataReader("Select ProfileRelations.RelProfileID From Profile " & _
                              "Inner Join ProfileRelations ON Profile.ProfileID = ProfileRelations.ProfileID Where MainContact = 1 AND " & _
                              "Profile.ProfileID = " & CInt(CType(dr, Xceed.Grid.CellRow).Cells("ProfileId").Value).ToString)

                    Do While objData.DataReader.Read()

                        frmMail.lstTOProfileIDs.Items.Add(objData.DataReader("RelProfileID").ToString)

                    Loop
                    objData.CloseDataReader()
                End If

            Next

            If frmMail.lstTOProfileIDs.Items.Count > 0 Then
                frmMail.lstTOProfileIDs.SelectedIndex = 0
                frmMail.MdiParent = MdiParent
                frmMail.WindowState = FormWindowState.Maximized
                frmMail.ShowInSelvaTix()
            End If

            objData.Dispose()
        Catch ex As Exception
            Dim er As New IG_Error
            er.ErrorDate = DateTime.Now.ToString
            er.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            er.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            er.StackTrace = ex.StackTrace
            er.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                er.InnerException = ex.InnerException.ToString
            End If

            er.FormName = Me.Name
            er.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
        Cursor = Cursors.Default
    End Sub



    ''' <summary>
    ''' Refills the value dropdown each time a different field is chosen. If no field is selected,
    ''' the cast yields Nothing and reading its item throws; this handler then records and reports
    ''' the error.
    ''' </summary>
    Private Sub ddCapWizFields_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddCapWizFields.SelectedIndexChanged
        Try
            GetCapWizValues()
        Catch ex As Exception
            Dim er As New IG_Error
            er.ErrorDate = DateTime.Now.ToString
            er.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            er.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            er.StackTrace = ex.StackTrace
            er.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                er.InnerException = ex.InnerException.ToString
            End If

            er.FormName = Me.Name
            er.RecordError()
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Reads the Value column of the selected field row. When that value is non-empty, binds
    ''' ddCapWizValues to the values that IG_CapWiz returns for it, using Value as both display text
    ''' and selected value. An empty field value leaves the previous value list in place. The first
    ''' value is selected whenever the list has entries.
    ''' </summary>
    Private Sub GetCapWizValues()

        Dim strValue As String = CType(ddCapWizFields.SelectedItem, System.Data.DataRowView).Item("Value").ToString
        If strValue <> "" Then
            Dim objCapWiz As New IG_CapWiz
            ddCapWizValues.DataSource = objCapWiz.GetCapWizProfileSelectorFieldValues(strValue)
            ddCapWizValues.DisplayMember = "Value"
            ddCapWizValues.ValueMember = "Value"
            If ddCapWizValues.Items.Count > 0 Then
                ddCapWizValues.SelectedIndex = 0
            End If

        End If
    End Sub


    Private Sub cmdCapWizAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCapWizAdd.Click
        Try
            AddCapWizCriteria()
        Catch x As Exception
            Dim er As New IG_Error
            er.ErrorDate = DateTime.Now.ToString
            er.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            er.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            er.StackTrace = x.StackTrace
            er.ErrorMessage = x.Message
            If Not x.InnerException Is Nothing Then
                er.InnerException = x.InnerException.ToString
            End If

            er.FormName = Me.Name
            er.RecordError()

            MessageBox.Show(x.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Removes only the first selected criterion row and then stops. Leaving the loop straight
    ''' after Remove also avoids indexing rows that have just shifted down by one. With nothing
    ''' selected, the loop runs to the end and the grid is unchanged.
    ''' </summary>
    Private Sub cmdCapWizRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCapWizRemove.Click
        Try

            ' An Integer declared without a value starts at 0, so the scan begins at the first
            ' row.
            Dim i As Integer
            While i <= dgCapWizCriteria.DataRows.Count - 1
                If dgCapWizCriteria.DataRows(i).IsSelected() Then
                    dgCapWizCriteria.DataRows(i).Remove()
                    Exit While
                End If
                i = i + 1
            End While

        Catch x As Exception
            Dim er As New IG_Error
            er.ErrorDate = DateTime.Now.ToString
            er.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            er.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            er.StackTrace = x.StackTrace
            er.ErrorMessage = x.Message
            If Not x.InnerException Is Nothing Then
                er.InnerException = x.InnerException.ToString
            End If

            er.FormName = Me.Name
            er.RecordError()

            MessageBox.Show(x.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Appends one criterion row from the current field, expression and value selections, then sets
    ''' the connectors of all rows again. The combo editor of the AndOr column is cleared and
    ''' refilled on every call, so its choices stay exactly AND and OR however many rows are added.
    ''' </summary>
    Private Sub AddCapWizCriteria()
        Try
            cmdCapWizRemove.Enabled = True
            Dim combo As New Xceed.Grid.Editors.GridComboBox
            CType(dgCapWizCriteria.Columns("AndOr").CellEditorManager, Xceed.Grid.Editors.ComboBoxEditor).Items.Clear()
            CType(dgCapWizCriteria.Columns("AndOr").CellEditorManager, Xceed.Grid.Editors.ComboBoxEditor).Items.Add(New Object() {"AND"})
            CType(dgCapWizCriteria.Columns("AndOr").CellEditorManager, Xceed.Grid.Editors.ComboBoxEditor).Items.Add(New Object() {"OR"})

            Dim drCriteria As New Xceed.Grid.DataRow
            ' Cells are written by position, so the first three columns must stay in the order
            ' field value, expression, value. The field cell takes the selected field row's
            ' "value" column, while the other two take the dropdown text.
            drCriteria = dgCapWizCriteria.DataRows.AddNew
            CType(drCriteria, Xceed.Grid.CellRow).EndEdit()
            CType(drCriteria, Xceed.Grid.CellRow).Cells(0).Value = CType(ddCapWizFields.SelectedItem, System.Data.DataRowView).Item("value").ToString
            CType(drCriteria, Xceed.Grid.CellRow).Cells(1).Value = ddCapWizExpression.Text
            CType(drCriteria, Xceed.Grid.CellRow).Cells(2).Value = ddCapWizValues.Text
            ' Runs after the new row exists, so the previous last row, whose connector was blank
            ' and locked, now gets AND and becomes editable.
            EnableAllButTheLastANDOR_CapWiz()
            cmdPreview.Focus()
        Catch x As Exception
            Throw x
        End Try
    End Sub


    ''' <summary>
    ''' Only the last row has no criterion after it, so its fourth cell is blanked and made
    ''' read-only. Every earlier row keeps its connector, or gets AND if the cell is blank, and
    ''' stays editable. Example: with three rows, rows 0 and 1 show AND unless already set to OR,
    ''' and row 2 is blank and read-only. Each row's changes are wrapped in BeginEdit and EndEdit.
    ''' </summary>
    Private Sub EnableAllButTheLastANDOR_CapWiz()
        For Each dr As Xceed.Grid.DataRow In dgCapWizCriteria.DataRows
            CType(dr, Xceed.Grid.CellRow).BeginEdit()
            If dr.Index = dgCapWizCriteria.DataRows.Count - 1 Then
                CType(dr, Xceed.Grid.CellRow).Cells(3).Value = ""
                CType(dr, Xceed.Grid.CellRow).Cells(3).ReadOnly = True
            Else
                If CType(dr, Xceed.Grid.CellRow).Cells(3).Value.ToString = "" Then
                    CType(dr, Xceed.Grid.CellRow).Cells(3).Value = "AND"
                End If
                CType(dr, Xceed.Grid.CellRow).Cells(3).ReadOnly = False
            End If
            CType(dr, Xceed.Grid.CellRow).EndEdit()
        Next
    End Sub

    ''' <summary>
    ''' Stores the current operator text as the saved search default and saves the application
    ''' settings, but only on checking. Unchecking stores nothing.
    ''' </summary>
    Private Sub chkSetDefaultOperator_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkSetDefaultOperator.CheckedChanged
        If chkSetDefaultOperator.Checked Then
            WC_ApplicationManager.ApplicationInstance.Profile_Search_Operator = ddOperator.Text
            WC_ApplicationManager.ApplicationInstance.Save()
        End If
    End Sub

    ''' <summary>
    ''' Picking another operator clears the default checkbox, so the new choice is saved only when
    ''' the box is ticked again. The CheckedChanged raised by clearing it does nothing, because the
    ''' box is then unchecked.
    ''' </summary>
    Private Sub ddOperator_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddOperator.SelectedIndexChanged
        If chkSetDefaultOperator.Checked Then
            chkSetDefaultOperator.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Collects the selected ProfileIds as integers. Exactly one ID goes to the Integer overload of
    ''' Task_NewTask, and two or more go to the list overload. With no selection, nothing is called.
    ''' A blank or non-numeric cell makes the Integer conversion throw, and the exception is
    ''' rethrown.
    ''' </summary>
    Private Sub MenuItem19_Click(sender As Object, e As EventArgs) Handles MenuItem19.Click
        Try
            Dim clickedProfileIDs As New ArrayList
            For Each dr As Xceed.Grid.DataRow In dgProfiles.DataRows
                If dr.IsSelected Then
                    clickedProfileIDs.Add(CType(DirectCast(dr, Xceed.Grid.CellRow).Cells("ProfileId").Value, Integer))
                End If
            Next
            If clickedProfileIDs.Count = 1 Then
                WC_WindowsFormApplication.GetWPFCommandObject().Task_NewTask(CInt(clickedProfileIDs(0)))
            ElseIf clickedProfileIDs.Count > 1 Then
                WC_WindowsFormApplication.GetWPFCommandObject().Task_NewTask(clickedProfileIDs)
            End If
        Catch x As Exception
            Throw x

        End Try
    End Sub

    ''' <summary>
    ''' Trims the anchor-day list to the length of the chosen month by adding or removing the
    ''' entries 29, 30 and 31. The match uses Contains, so any item text that holds the month name
    ''' counts. February always drops all three, with no leap-year case. Example: after February,
    ''' picking April re-adds 29, 30 and 31, then removes 31, leaving 29 and 30; picking March next
    ''' re-adds 31 after 30.
    ''' </summary>
    Private Sub ddAnchorMonth_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddAnchorMonth.SelectedIndexChanged
        If ddAnchorMonth.SelectedItem.ToString.Contains("April") Or _
            ddAnchorMonth.SelectedItem.ToString.Contains("June") Or _
            ddAnchorMonth.SelectedItem.ToString.Contains("September") Or _
            ddAnchorMonth.SelectedItem.ToString.Contains("November") Then

            AddDays()
            ' Removing an entry that is absent leaves the list unchanged, so repeated month
            ' changes need no check first.
            ddAnchorDay.Items.Remove("31")

        ElseIf ddAnchorMonth.SelectedItem.ToString.Contains("February") Then
            ddAnchorDay.Items.Remove("29")
            ddAnchorDay.Items.Remove("30")
            ddAnchorDay.Items.Remove("31")
        Else
            AddDays()
        End If
    End Sub

    ''' <summary>
    ''' Each missing entry is appended, checked in ascending order, so days that are re-added keep
    ''' the order 29, 30, 31.
    ''' </summary>
    Private Sub AddDays()
        If ddAnchorDay.Items.Contains("29") = False Then
            ddAnchorDay.Items.Add("29")
        End If
        If ddAnchorDay.Items.Contains("30") = False Then
            ddAnchorDay.Items.Add("30")
        End If
        If ddAnchorDay.Items.Contains("31") = False Then
            ddAnchorDay.Items.Add("31")
        End If
    End Sub

    ''' <summary>
    ''' Fires when focus leaves the second box. It only shows a notice; it does not cancel the move
    ''' or change either value.
    ''' </summary>
    Private Sub txtAmountPerCycle2_Leave(sender As Object, e As EventArgs) Handles txtAmountPerCycle2.Leave
        If txtAmountPerCycle.Text <> "" And txtAmountPerCycle2.Text = "" Then
            MessageBox.Show("If you have an amount in the first Amount Per Cycle text box, you must also have an amount in the second Amount Per Cycle text box.", "Notice", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Same notice rule as the handler above, applied to the yearly amount pair.
    ''' </summary>
    Private Sub txtYearlyAmount2_Leave(sender As Object, e As EventArgs) Handles txtYearlyAmount2.Leave
        If txtYearlyAmount.Text <> "" And txtYearlyAmount2.Text = "" Then
            MessageBox.Show("If you have an amount in the first Yearly Amount text box, you must also have an amount in the second Yearly Amount text box.", "Notice", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub Label8_Click(sender As Object, e As EventArgs) Handles Label8.Click

    End Sub
End Class
