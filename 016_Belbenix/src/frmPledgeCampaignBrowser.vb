''' <summary>
''' Lists pledge campaigns in a grid and opens the chosen ones in another form. On load it applies
''' shared form defaults, puts the current year in the year box and loads campaigns whose dates
''' cover today. Preview refills the same dataset by name fragment and exact year. Both fills reuse
''' one data adapter, replacing its command text. Select passes each highlighted row's ID to a new
''' frmPledgeCampaignMain shown under the same MDI parent.
''' </summary>
Public Class frmPledgeCampaignBrowser

    Private Sub frmPledgesBrowser_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GetSetUp()
    End Sub
    Private Sub frmPledgesBrowser_Close(sender As Object, e As System.EventArgs) Handles MyBase.Closed
        Dispose()
    End Sub
    Private Sub GetSetUp()

        Dim f As New FormSetUp
        f.ApplyDefaults(Me)
        txtPledgeYear.Text = DateTime.Today.Year.ToString()
        GetInitialCampaignsToDisplay()

        txtPledgeName.Focus()


    End Sub
    Private Sub GetInitialCampaignsToDisplay()

        Try
            DsPledgeCampaign1.Clear()

            Dim strPledgeName As String = "'%" & Replace(txtPledgeName.Text, "'", "''") & "%'"
            Dim sPledgeYear As Integer = CType(txtPledgeYear.Text, Integer)
            ' Filters by date only; EndDate must fall more than a day after now, so a campaign
            ' ending within the next 24 hours is left out.
            daPledgeCampaign.SelectCommand.CommandText = "Select * From PledgeCampaign Where StartDate <= GetDate() AND EndDate > DATEADD(day, 1, GetDate()) Order By CampaignName ASC"
            daPledgeCampaign.Fill(DsPledgeCampaign1)

        Catch ex As Exception
            Throw ex
        Finally
            ' Fill opens and closes a closed connection itself, so this close matters only when it
            ' was already open.
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try
    End Sub

    Private Sub cmdPreview_Click(sender As Object, e As EventArgs) Handles cmdPreview.Click

        Try
            DsPledgeCampaign1.Clear()

            ' Wildcards on both ends make a contains match; an empty box gives "%%", matching any
            ' non-null name.
            Dim strPledgeName As String = "%" & txtPledgeName.Text & "%"
            ' A non-numeric year makes CType throw, and the catch passes that on.
            Dim sPledgeYear As Integer = CType(txtPledgeYear.Text, Integer)
            daPledgeCampaign.SelectCommand.CommandText = "Select * From PledgeCampaign Where CampaignName LIKE @CampaignName AND CampaignYear = @CampaignYear"
            ' The command is shared, so old parameters are cleared first or repeated clicks would
            ' add duplicate names.
            daPledgeCampaign.SelectCommand.Parameters.Clear()
            daPledgeCampaign.SelectCommand.Parameters.AddWithValue("@CampaignName", strPledgeName)
            daPledgeCampaign.SelectCommand.Parameters.AddWithValue("@CampaignYear", sPledgeYear)
            daPledgeCampaign.Fill(DsPledgeCampaign1)

        Catch ex As Exception
            Throw ex
        Finally
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try
    End Sub

    Private Sub cmdSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelect.Click
        Try
            Dim drRowBeingDisplayed As Xceed.Grid.DataRow
            Dim nPledgeCampaignID As Integer
            Dim f As New frmPledgeCampaignMain

            ' With no row selected the form still opens, holding no IDs.
            For Each drRowBeingDisplayed In dgPledgeCampaigns.DataRows
                If (drRowBeingDisplayed).IsSelected = True Then
                    nPledgeCampaignID = CInt(drRowBeingDisplayed.Cells("PledgeCampaignID").Value)
                    f.AddPledgeCampaignID(nPledgeCampaignID)

                End If

            Next

            f.WindowState = FormWindowState.Maximized

            f.MdiParent = MdiParent

            f.ShowInSelvaTix()

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        Dim drRowBeingDisplayed As Xceed.Grid.DataRow

        For Each drRowBeingDisplayed In dgPledgeCampaigns.DataRows
            ' Selecting every row lets a following Select open all listed campaigns.
            drRowBeingDisplayed.IsSelected = True
        Next
    End Sub

End Class
