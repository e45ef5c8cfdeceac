''' <summary>
''' Collects a new pledge campaign's details and hands them to IG_PledgeCampaign for insertion. On
''' load it applies the shared form defaults, fills the campaign type dataset from the
''' PledgeCampaignType table and presets the year to the current one. Save asks for confirmation,
''' copies the inputs onto the campaign object, shows the text the insert returns, then closes the
''' form.
''' </summary>
Public Class frmPledgeCampaignInsert
    Inherits WC_WindowsForm

    Private Sub frmPledgesInsert_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        GetSetUp()
    End Sub
    Private Sub frmPledgesInsert_Close(sender As Object, e As EventArgs) Handles MyBase.Closed
        ' Disposing on Closed means this instance cannot be shown again once closed.
        Me.Dispose()
    End Sub

    Private Sub GetSetUp()
        Dim fs As New FormSetUp
        fs.ApplyDefaults(Me)
        GetPledgeCampaignType()
        Me.txtYear.Text = DateTime.Now.Year.ToString
    End Sub
    Private Sub GetPledgeCampaignType()
        Try
            ' Clearing first stops a repeated fill from appending duplicate type rows.
            DsPledgeCampaignType1.Clear()
            daPledgeCampaignType.SelectCommand.CommandText = "Select * From PledgeCampaignType Order By PledgeCampaignType ASC"
            daPledgeCampaignType.Fill(DsPledgeCampaignType1)
        Catch ex As Exception
            Throw (ex)
        End Try
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Dim result As DialogResult = MessageBox.Show("Are you sure you want to save the Pledge Campaign information?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information)

        If result = DialogResult.Yes Then
            Dim sg As New IG_PledgeCampaign

            sg.CampaignName = txtCampaignName.Text
            sg.ChangedBy = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            ' A new record gets today's short date string as both its change and creation date.
            sg.DateChanged = Date.Today.ToShortDateString
            sg.DateCreated = Date.Today.ToShortDateString
            sg.Descr = Me.txtDescr.Text
            sg.EndDate = dteEndDate.Value.ToShortDateString
            sg.StartDate = dteStartDate.Value.ToShortDateString
            ' CDec and CInt raise an exception on non-numeric text, which leaves the form open
            ' with nothing saved.
            sg.Goal = CDec(Me.txtGoal.Text)
            sg.CampaignYear = CInt(Me.txtYear.Text)
            sg.PledgeCampaignTypeID = CInt(Me.ddPledgeCampaignType.SelectedValue)

            ' The form closes after any returned message, whatever its content.
            MessageBox.Show(sg.InsertPledgeCampaign(), "Message", MessageBoxButtons.OK, MessageBoxIcon.Question)
            Me.Close()
        End If


    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub
End Class
