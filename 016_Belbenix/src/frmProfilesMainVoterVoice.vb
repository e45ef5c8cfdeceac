Imports SyvaLio

''' <summary>
''' The Voter Voice tab of a profile: the elected officials that represent the profile, as the Voter
''' Voice integration (Web API) has them matched to its address.
''' </summary>
Public Class frmProfilesMainVoterVoice
    Inherits WC_WindowsForm

    Public Property ProfileId As Integer = 0

    Private Sub frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GetVoterVoiceData()
    End Sub

    Public Sub GetVoterVoiceData()
        If ProfileId <= 0 Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        Try
            Using apiClient As New WebAPIClient
                If Not apiClient.VoterVoice.HasVoterVoice() Then
                    lblStatus.Text = "Voter Voice is not set up for this association."
                    dgOfficials.DataSource = Nothing
                    Exit Sub
                End If
                Dim lstOfficials = apiClient.VoterVoice.GetProfileVoterVoiceOfficials(ProfileId)
                lblStatus.Text = lstOfficials.Count.ToString & " official(s) represent this profile."
                dgOfficials.DataSource = lstOfficials
            End Using
        Catch ex As Exception
            lblStatus.Text = ex.Message
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub cmdRefresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdRefresh.Click
        GetVoterVoiceData()
    End Sub

End Class
