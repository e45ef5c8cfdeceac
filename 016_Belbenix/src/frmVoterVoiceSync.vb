' Sets up and starts a profile sync with Voter Voice through the web API client, and shows the
' date of the last profile update when the form loads. Three radio options pick the mode: full
' sync, date-changed sync or selected-profile sync. The profile browser fills a shared id list
' that the Sync button later reads. On confirmation the button builds a sync config from the
' chosen mode and sends it, and the user is told that an email follows when the sync is complete.
Imports BelreNo
Imports SyvaLio
Imports SyvaLio.Integration.VoterVoice.Dto

Public Class frmVoterVoiceSync

    ''' <summary>
    ''' One client serves both the last-updated query at load and the sync request.
    ''' </summary>
    Private _webApiClient As WebAPIClient = New WebAPIClient
    Private _settings As VoterVoiceSettingsDto

    Private Sub frmVoterVoiceSync_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.txtEmail.Text = WC_ApplicationManager.ApplicationInstance.WC_Email
        Dim lastUpdated As DateTime = Me._webApiClient.VoterVoice.GetLastProfileUpdatedDate
        ' Appends to the label's existing text, so the designer text acts as a prefix.
        Me.lblLastUpdated.Text &= lastUpdated.ToShortDateString
    End Sub

    Private Sub chkFullSync_CheckedChanged(sender As Object, e As EventArgs) Handles rdoFullSync.CheckedChanged
        If Me.rdoFullSync.Checked Then
            Me.rdoDateChangedSync.Checked = False
            ' Full and selected modes enable the additional profile filter, and date-changed mode
            ' disables it.
            Me.grpAdditionalProfileFilter.Enabled = True
        End If
    End Sub

    Private Sub chkDateChangedSync_CheckedChanged(sender As Object, e As EventArgs) Handles rdoDateChangedSync.CheckedChanged
        If Me.rdoDateChangedSync.Checked Then
            Me.rdoFullSync.Checked = False
            Me.rdoSelectedSync.Checked = False
            Me.grpAdditionalProfileFilter.Enabled = False
        End If
    End Sub

    Private Sub btnSync_Click(sender As Object, e As EventArgs) Handles btnSync.Click

        Dim msg As String = "Are you sure you want to sync Voter Voice Profiles now?"
        Dim selection As DialogResult = MessageBox.Show(msg, "Confirmation", MessageBoxButtons.YesNo, MessageBoxIcon.Question)


        If selection = DialogResult.Yes Then
            Dim config As New VoterVoiceSyncConfigDto()
            config.NotifyEmail = Me.txtEmail.Text
            config.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username

            'Complete update runs all profiles....
            If Me.rdoFullSync.Checked Then
                config.CompleteUpdate = True
                ' Full sync still passes any ids picked in the filter group, together with the
                ' complete-update flag.
                config.SpecificProfileIds = Me._specificProfileIds
            ElseIf Me.rdoDateChangedSync.Checked Then
                'Profiles that have been updated or changed
                config.LastChangedSearch = True
                config.LastChangedStartDate = Me.dteStartDate.Value
                ' The end date is midnight tomorrow, so profiles changed at any time today fall
                ' inside the range.
                config.LastChangedEndDate = DateTime.Today.AddDays(1)
            ElseIf Me.rdoSelectedSync.Checked Then
                'Manual selection, send in list of ids
                config.SpecificProfileIds = Me._specificProfileIds
                config.SyncContacs = True
                config.CompleteUpdate = False
                config.LastChangedSearch = False
                ' The inactivate option is read only in this branch, matching where its checkbox
                ' is enabled.
                config.DeleteMissingContacts = Me.chkInactivateUnselected.Checked
            End If

            Me._webApiClient.VoterVoice.SyncVoterVoiceProfiles(config)
            MessageBox.Show("An email will be sent to " & config.NotifyEmail & " when the sync is complete.", "Message")

        End If


    End Sub


    ''' <summary>
    ''' Read by btnSync_Click; each browser session replaces its contents rather than adding to
    ''' them.
    ''' </summary>
    Dim _specificProfileIds = New List(Of Integer)
    Private Sub btnSelectProfiles_Click(sender As Object, e As EventArgs) Handles btnSelectProfiles.Click
        Dim profileBrowser As New frmProfilesBrowser
        profileBrowser.CallingFormsName = "frmVoterVoice"
        profileBrowser.CallingFormsControlToPopulate = "lstAdditionalProfiles"
        profileBrowser.MultipleProfilesToReturn = True
        profileBrowser.ShowDialog()
        ' Cleared even when the browser returns no ids, so closing it without a choice drops the
        ' earlier selection.
        Me._specificProfileIds.Clear()
        Me.lstAdditionalProfiles.Items.Clear()
        If profileBrowser.ReturnProfileIDs IsNot Nothing Then
            For Each id In profileBrowser.ReturnProfileIDs
                Me._specificProfileIds.Add(id)
                Me.lstAdditionalProfiles.Items.Add(id)
            Next
        End If
    End Sub

    Private Sub rdoSelectedSync_CheckedChanged(sender As Object, e As EventArgs) Handles rdoSelectedSync.CheckedChanged
        Me.chkInactivateUnselected.Enabled = Me.rdoSelectedSync.Checked
        If Me.rdoSelectedSync.Checked Then
            Me.rdoDateChangedSync.Checked = False
            Me.grpAdditionalProfileFilter.Enabled = True
        End If
    End Sub
End Class
