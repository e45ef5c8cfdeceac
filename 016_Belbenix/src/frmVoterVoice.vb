' Windows form for viewing and editing the VoterVoice integration settings, and for starting a
' profile sync on request. LoadSettings reads the settings through the web API client and fills
' the text boxes, checkboxes and affiliation list. It also fills a dropdown with every affiliation
' code, which btnAdd and btnRemove move into or out of lstAffiliations. btnSave copies the control
' values into a new settings object and writes it back. btnSync builds a separate sync request
' from the notify email, two checkboxes and any profile IDs picked earlier through the profile
' browser.
Imports System.Collections.Generic
Imports BelreNo
Imports System.Linq
Imports SyvaLio.Integration.VoterVoice.Dto

Public Class frmVoterVoice
    ''' <summary>
    ''' One client instance is shared by the load, save and sync calls.
    ''' </summary>
    Dim _webApiClient As New SyvaLio.WebAPIClient
    Private _settings As VoterVoiceSettingsDto
    Dim _affCodes = New List(Of String)
    Dim _affCodesSelected = New List(Of String)
    ''' <summary>
    ''' Filled only by Button1_Click; it is sent with a sync request only while
    ''' chkAdditionalProfilesFilter is checked.
    ''' </summary>
    Dim _specificProfileIds = New List(Of Integer)

    Private Sub frmVoterVoice_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LoadSettings()

        ' Runs after the settings load, so TabPage2 is never shown on this form.
        TabControl1.TabPages.Remove(TabPage2)
    End Sub

    Private Sub LoadSettings()
        Try
            ' If this call throws, every assignment below is skipped and only the message box
            ' appears.
            _settings = _webApiClient.VoterVoice.GetVoterVoiceSettings()

            txtApiKey.Text = _settings.ApiKey
            txtAssocId.Text = _settings.AssociationId

            chkSyncMembers.Checked = _settings.SyncMembers
            chkSyncPrimaryRelations.Checked = _settings.SyncProfilesRelatedToMembers
            chkSyncAffiliations.Checked = _settings.SyncAffiliationCodes

            chkAutoProfileAddressSync.Checked = _settings.DailyPartialSync

            ' Cleared first so that reloading does not append the saved codes a second time.
            lstAffiliations.Items.Clear()
            For Each affCode In _settings.AffCodesToSync
                lstAffiliations.Items.Add(affCode)
            Next

            Dim affiliationManager As New WC_AffiliationManager
            ' Only the AffCode of each affiliation is kept, so the dropdown lists plain code
            ' strings.
            _affCodes = affiliationManager.GetAllAffiliations(False).Select(Function(x) x.AffCode).ToList()
            ddAffiliation.DataSource = _affCodes

            txtEmail.Text = WC_ApplicationManager.ApplicationInstance.WC_Email

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Try
            ' A new object is built rather than editing the loaded one, so any DTO property the
            ' form does not set keeps its default value.
            _settings = New VoterVoiceSettingsDto()

            _settings.ApiKey = txtApiKey.Text
            _settings.AssociationId = txtAssocId.Text

            _settings.SyncMembers = chkSyncMembers.Checked
            _settings.SyncProfilesRelatedToMembers = chkSyncPrimaryRelations.Checked
            _settings.SyncAffiliationCodes = chkSyncAffiliations.Checked
            _settings.DailyPartialSync = chkAutoProfileAddressSync.Checked

            _settings.AffCodesToSync.Clear()

            ' Codes are saved in the order they appear in the list box.
            For Each affCodeToSync In lstAffiliations.Items
                _settings.AffCodesToSync.Add(affCodeToSync)
            Next

            _settings.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username

            _webApiClient.VoterVoice.UpsertVoterVoiceSettings(_settings)

            MessageBox.Show("Voter Voice Settings Saved.")
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub btnSync_Click(sender As Object, e As EventArgs) Handles btnSync.Click
        Dim dlg = MessageBox.Show("Are you sure you want to sync Voter Voice Profiles now?", "Confirmation",
                                  MessageBoxButtons.YesNo, MessageBoxIcon.Question)

        If dlg = DialogResult.Yes Then
            ' NotifyEmail starts as the application email from LoadSettings, but the user can edit
            ' it before syncing.
            Dim syncConfig = New VoterVoiceSyncConfigDto() With {.NotifyEmail = txtEmail.Text, .ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username}
            If chkAdditionalProfilesFilter.Checked Then
                ' The field's list itself is assigned, so later picks made through Button1 change
                ' this same list.
                syncConfig.SpecificProfileIds = _specificProfileIds
            End If

            ' CompleteUpdate is set only when this box is checked; otherwise it keeps its default.
            If chkDoNotUpdateOffcials.Checked Then
                syncConfig.CompleteUpdate = True
            End If

            _webApiClient.VoterVoice.SyncVoterVoiceProfiles(syncConfig)

            MessageBox.Show("An email will be sent to " + syncConfig.NotifyEmail + " when the sync is complete.")
        End If
    End Sub

    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        If ddAffiliation.SelectedItem IsNot Nothing Then
            ' Comparing the text blocks duplicates, so adding "ABC" twice leaves a single entry.
            If Not lstAffiliations.Items.Contains(ddAffiliation.SelectedItem.ToString()) Then
                lstAffiliations.Items.Add(ddAffiliation.SelectedItem.ToString())
            End If

        End If

    End Sub

    Private Sub btnRemove_Click(sender As Object, e As EventArgs) Handles btnRemove.Click
        If lstAffiliations.SelectedItem IsNot Nothing Then
            lstAffiliations.Items.Remove(lstAffiliations.SelectedItem.ToString())
        End If
    End Sub

    Private Sub chkAdditionalProfilesFilter_CheckedChanged(sender As Object, e As EventArgs) Handles chkAdditionalProfilesFilter.CheckedChanged
        ' Keeps the filter group enabled exactly when the checkbox is checked.
        If chkAdditionalProfilesFilter.Checked Then
            grpAdditionalProfileFilter.Enabled = True
        Else
            grpAdditionalProfileFilter.Enabled = False
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim profBrowser As New frmProfilesBrowser
        profBrowser.CallingFormsName = "frmVoterVoice"
        profBrowser.CallingFormsControlToPopulate = "lstAdditionalProfiles"
        profBrowser.MultipleProfilesToReturn = True
        profBrowser.ShowDialog()
        ' Earlier picks are discarded once the dialog closes, so a browse that returns Nothing
        ' leaves the list empty.
        _specificProfileIds.Clear()

        If profBrowser.ReturnProfileIDs IsNot Nothing Then
            For Each profile In profBrowser.ReturnProfileIDs
                _specificProfileIds.Add(profile)
            Next
        End If
    End Sub
End Class
