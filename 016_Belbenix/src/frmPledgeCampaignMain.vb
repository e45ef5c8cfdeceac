' Shows a caller-chosen set of pledge campaigns and the pledges of the current campaign. Callers
' queue campaign IDs with AddPledgeCampaignID, and on Load the form fills the campaign types and
' then the campaigns in that ID list, ordered by name. The navigation buttons move the binding
' position of the PledgeCampaign table. The Pledges tab loads pledges for the ID in
' lblPledgeCampaignID, with paid, due, annual and per-cycle amounts worked out in SQL. Save pushes
' edited campaign rows back through the adapter, while the delete and menu actions open other
' forms or delete through IG_ objects and then reload.
Imports System.Data
Imports System.Data.SqlClient
Imports BelreNo
Imports Xceed.Grid

Public Class frmPledgeCampaignMain
    Inherits WC_WindowsForm

    ''' <summary>
    ''' Campaign IDs queued by AddPledgeCampaignID and read only when GetPledgeCampaigns builds its
    ''' IN list; duplicates are kept.
    ''' </summary>
    Dim m_aryPledgeCampaignIDs As New ArrayList

    ''' <summary>
    ''' IDs must be added before Load to appear in the first fetch; later additions show only after
    ''' GetPledgeCampaigns is called again.
    ''' </summary>
    Sub AddPledgeCampaignID(ByVal PledgeCampaignID As Integer)
        m_aryPledgeCampaignIDs.Add(PledgeCampaignID)
    End Sub

    Private Sub frmPledgesInsert_Load(sender As Object, e As EventArgs) Handles Me.Load
        GetSetUp()
    End Sub

    Private Sub frmPledgesInsert_Close(sender As Object, e As EventArgs) Handles Me.Closed
        ' The form is disposed on close, so a closed instance cannot be shown again.
        Me.Dispose()
    End Sub

    Private Sub GetSetUp()
        Dim Setup As New FormSetUp
        Setup.ApplyDefaults(Me)
        ' Campaign types load first, and that call also loads the pledge grid when the Pledges tab
        ' is selected; campaigns load after it.
        GetPledgeCampaignType()
        GetPledgeCampaigns()
    End Sub

    Sub GetPledgeCampaigns()
        Try
            Dim strCampaignID As String
            Dim intCampaignID As Integer
            strCampaignID = ""
            Dim Enumerator As Collections.IEnumerator

            ' Builds the IN list text from the queued IDs, e.g. IDs 3, 7, 12 give "(3", then
            ' "(3,7", then "(3,7,12", and the closing parenthesis is appended after the loop.
            Enumerator = m_aryPledgeCampaignIDs.GetEnumerator
            While Enumerator.MoveNext
                ' Current is an Object, so this relies on implicit conversion to Integer.
                intCampaignID = Enumerator.Current
                If strCampaignID = "" Then
                    strCampaignID = "(" & intCampaignID.ToString
                Else
                    strCampaignID = strCampaignID & "," & intCampaignID.ToString
                End If
            End While
            strCampaignID = strCampaignID & ")"

            ' Cleared first because Fill adds to existing rows, so rows from an earlier call would
            ' otherwise stay.
            Me.DsPledgeCampaign1.Clear()

            Me.daPledgeCampaign.SelectCommand.CommandText = "Select * From PledgeCampaign Where PledgeCampaignID in " & strCampaignID & " Order By CampaignName ASC"
            Me.daPledgeCampaign.Fill(Me.DsPledgeCampaign1)

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    Private Sub GetPledgeCampaignType()
        Try
            Me.DsPledgeCampaignType1.Clear()
            Me.daPledgeCampaignType.SelectCommand.CommandText = "Select * From PledgeCampaignType Order By PledgeCampaignType ASC"
            Me.daPledgeCampaignType.Fill(Me.DsPledgeCampaignType1)

            'Get Child Records For ItemID
            GetPledgeChildRecords()


        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    Sub GetPledgeChildRecords()
        Try
            ' Pledges are loaded only while the Pledges tab is showing; the tab change handler
            ' calls this again when the user switches to it.
            If Me.TabControl1.SelectedTab.Text = "Pledges" Then
                Me.DsPledgesAndProfiles1.Clear()
                ' The CTE chain starts with the campaign's pledges joined to profile, user and
                ' revenue item, mapping trimmed, lower-cased BillingCycle text to PaymentsPerYear
                ' (unknown text gives 1). It finds line items linked to a pledge either through
                ' its Billing rows or directly by PledgeID, then the payments on those items. It
                ' sums adjustments per payment, adds them to the payment amounts per line item and
                ' totals per pledge. The final select adds TotalPaid, AnnualAmount, AmountDue and
                ' AmountPerCycle, with the division guarded against zero years.
                Me.daPledge.SelectCommand.CommandText = "with pledgeProfileCte as " &
                                                        "(SELECT Profile.ASF, Users.UserName, RevenueItems.ItemName, Pledge.*, case LOWER(ltrim(rtrim(pledge.BillingCycle))) " &
                                                        "when 'every 12 months' then 1 " &
                                                        "when 'every 6 months' then 2 " &
                                                        "when 'every 3 months' then 4 " &
                                                        "when 'every month' then 12 " &
                                                        "else 1 end as PaymentsPerYear " &
                                                        "From Pledge LEFT OUTER JOIN Profile ON Pledge.ProfileID = Profile.ProfileId LEFT OUTER JOIN Users ON Pledge.AssignedTo = Users.UserNum " &
                                                        "LEFT OUTER JOIN RevenueItems ON Pledge.ItemNum = RevenueItems.ItemNum Where PledgeCampaignID = @PledgeCampaignID) , " &
                                                        "pledgeLineItemCte as (select LineItemID, PledgeId from InvoiceLineItem where InvoiceLineItem.BillingID in (Select BillingID From Billing Where PledgeID in (select pledgeid from pledgeProfileCte)) or InvoiceLineItem.PledgeID in (select pledgeid from pledgeProfileCte)), " &
                                                        "pledgePaymentCte as (select PaymentID, InvoiceLineItemID, amount from InvoicePayments where InvoiceLineItemID in (select LineItemID from pledgeLineItemCte)), " &
                                                        "pledgePaymentAdjustmentCte as (select PaymentID, sum(ISNULL(AdjustmentAmount, 0)) as AdjustmentAmount from Adjustments where PaymentID in (select PaymentID from pledgePaymentCte) group by PaymentID), " &
                                                        "pledgeAdjustedAmountPaid as (select InvoiceLineItemID, SUM(isnull(amount, 0)) + sum(isnull(AdjustmentAmount, 0)) as TotalPaid from pledgePaymentCte left outer join pledgePaymentAdjustmentCte on pledgePaymentCte.PaymentID = pledgePaymentAdjustmentCte.PaymentID group by InvoiceLineItemID), " &
                                                        "pledgePaymentByPledge as (select PledgeId, sum(isnull(TotalPaid, 0)) as TotalPaid from pledgeLineItemCte left outer join pledgeAdjustedAmountPaid on pledgeLineItemCte.LineItemId = pledgeAdjustedAmountPaid.InvoiceLineItemId group by PledgeId) " &
                                                        "select pledgeProfileCte.*, " &
                                                                "isnull(pledgePaymentByPledge.TotalPaid, 0) as TotalPaid " &
                                                                " , (case when isnull(pledgeProfileCte.PledgeYears, 0) > 0 then (isnull(pledgeProfileCte.PledgeTotal, 0)/pledgeProfileCte.PledgeYears) else 0 end) as AnnualAmount" &
                                                                " , (isnull(pledgeProfileCte.PledgeTotal, 0) - isnull(pledgePaymentByPledge.TotalPaid, 0)) as AmountDue" &
                                                                " , case when ((pledgeProfileCte.PledgeYears * pledgeProfileCte.PaymentsPerYear) > 0) then (pledgeProfileCte.PledgeTotal / (pledgeProfileCte.PledgeYears * pledgeProfileCte.PaymentsPerYear)) else 0 end as AmountPerCycle " &
                                                        "from pledgeProfileCte left outer join pledgePaymentByPledge on pledgeProfileCte.PledgeId = pledgePaymentByPledge.PledgeId"
                ' The command is reused on every tab change, so old parameters are removed before
                ' adding @PledgeCampaignID again.
                Me.daPledge.SelectCommand.Parameters.Clear()
                ' The ID is taken from the label's text, so the pledges follow whatever campaign
                ' ID the label currently shows.
                Me.daPledge.SelectCommand.Parameters.AddWithValue("@PledgeCampaignID", Me.lblPledgeCampaignID.Text)
                ' Example row: PledgeTotal 1200, PledgeYears 2, "Every 3 months" (4 per year)
                ' gives AnnualAmount 600 and AmountPerCycle 1200/8 = 150. One payment of 300 with
                ' a -50 adjustment gives TotalPaid 250 and AmountDue 950, and a pledge with no
                ' payments gets TotalPaid 0.
                Me.daPledge.Fill(Me.DsPledgesAndProfiles1)
            End If
        Catch ex As Exception
            Throw ex
        Finally
            ' Closes the shared connection if it was left open, whether the fill succeeded or
            ' threw.
            If Me.SqlConnection1.State = ConnectionState.Open Then
                Me.SqlConnection1.Close()
            End If
        End Try
    End Sub

    Private Sub cmdNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNext.Click
        ' The binding manager keeps Position within the row range, so Next on the last row and
        ' Previous on the first leave it unchanged.
        Me.BindingContext(Me.DsPledgeCampaign1, "PledgeCampaign").Position += 1
    End Sub

    Private Sub cmdPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrevious.Click
        Me.BindingContext(Me.DsPledgeCampaign1, "PledgeCampaign").Position -= 1
    End Sub

    Private Sub cmdFirst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFirst.Click
        Me.BindingContext(Me.DsPledgeCampaign1, "PledgeCampaign").Position = 0
    End Sub

    Private Sub cmdLast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLast.Click
        ' Without this guard an empty table would give a position of -1.
        If Me.DsPledgeCampaign1.Tables("PledgeCampaign").Rows.Count > 0 Then
            Me.BindingContext(Me.DsPledgeCampaign1, "PledgeCampaign").Position = Me.DsPledgeCampaign1.Tables("PledgeCampaign").Rows.Count - 1
        End If
    End Sub

    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        ' Comparing the text of the DialogResult to "Yes" is the same as checking for
        ' DialogResult.Yes.
        If MessageBox.Show("Are you sure you want to save the changes?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information).ToString = "Yes" Then
            SaveChanges()
        End If
    End Sub

    Private Sub SaveChanges()
        Try

            ' Commits pending edits from bound controls into the current row so that HasChanges
            ' and Update see them.
            Me.BindingContext(Me.DsPledgeCampaign1, "PledgeCampaign").EndCurrentEdit()
            If Me.DsPledgeCampaign1.HasChanges Then
                ' Sends the added, changed and deleted campaign rows through the adapter's
                ' commands; the confirmation appears only when there were changes.
                Me.daPledgeCampaign.Update(Me.DsPledgeCampaign1, "PledgeCampaign")
                MessageBox.Show("Pledge Campaign(s) Saved", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        Catch ex As Exception
            Throw ex
        Finally
            If Me.SqlConnection1.State = ConnectionState.Open Then
                Me.SqlConnection1.Close()
            End If
        End Try
    End Sub

    Private Sub cmdDelete_Click(sender As Object, e As EventArgs) Handles cmdDelete.Click
        ' The wait cursor is set before the confirmation and is restored below whether or not the
        ' user confirms.
        Me.Cursor = Cursors.WaitCursor

        If MessageBox.Show("Are you sure you want to delete this Pledge Campaign?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information).ToString = "Yes" Then
            Dim objPledgeCampaign As New IG_PledgeCampaign
            ' CInt throws if the label does not hold a number.
            objPledgeCampaign.PledgeCampaignID = CInt(Me.lblPledgeCampaignID.Text)
            ' The text returned by DeletePledgeCampaign is shown as the message, and the campaign
            ' list is reloaded afterwards.
            MessageBox.Show(objPledgeCampaign.DeletePledgeCampaign, "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            'Refresh the Data grid
            Me.GetPledgeCampaigns()
        End If
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub cmdNew_Click(sender As Object, e As EventArgs) Handles cmdNew.Click
        ' Opens the insert form as a maximised MDI sibling of this form.
        Dim PledgeCampaignForm As New frmPledgeCampaignInsert
        PledgeCampaignForm.MdiParent = Me.MdiParent
        PledgeCampaignForm.WindowState = FormWindowState.Maximized
        PledgeCampaignForm.ShowInSelvaTix()
    End Sub

    Private Sub TabControl1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabControl1.SelectedIndexChanged
        GetPledgeChildRecords()
    End Sub

    Private Sub MenuItem4_Click(sender As Object, e As EventArgs) Handles MenuItem4.Click
        'Select All Rows
        Dim oRow As Xceed.Grid.DataRow
        ' Marks every pledge grid row selected, which MenuItem2 and MenuItem5 then act on.
        For Each oRow In Me.dgPledges.DataRows
            oRow.IsSelected = True
        Next
    End Sub

    Private Sub MenuItem1_Click(sender As Object, e As EventArgs) Handles MenuItem1.Click
        Dim PledgeForm As New frmPledgeInsert
        PledgeForm.WindowState = FormWindowState.Maximized
        PledgeForm.MdiParent = Me.MdiParent
        ' Fills in the current campaign ID so the new pledge is created under this campaign.
        PledgeForm.txtPledgeCampaignID.Text = Me.lblPledgeCampaignID.Text
        PledgeForm.ShowInSelvaTix()
    End Sub

    Private Sub MenuItem2_Click(sender As Object, e As EventArgs) Handles MenuItem2.Click
        Dim PledgeForm As New frmPledgeMain
        PledgeForm.WindowState = FormWindowState.Maximized
        PledgeForm.MdiParent = Me.MdiParent
        Dim dRow As Xceed.Grid.DataRow
        ' Passes the PledgeID of each selected row to the pledge form before it is shown.
        For Each dRow In Me.dgPledges.DataRows
            If dRow.IsSelected Then
                PledgeForm.AddPledgeID(CType(dRow.Cells("PledgeID").Value, Integer))
            End If
        Next
        PledgeForm.ShowInSelvaTix()
    End Sub

    Private Sub MenuItem5_Click(sender As Object, e As EventArgs) Handles MenuItem5.Click
        Dim result As DialogResult = MessageBox.Show("Are you sure you want to delete the selected Pledges?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information)
        If result = DialogResult.Yes Then
            Dim dRow As Xceed.Grid.DataRow
            ' Each selected pledge is deleted by its own IG_Pledge call, with no per-row result
            ' checked; the grid is reloaded once afterwards.
            For Each dRow In Me.dgPledges.DataRows
                If dRow.IsSelected Then
                    Dim objPledge As New IG_Pledge
                    objPledge.PledgeID = CType(dRow.Cells("PledgeID").Value, Integer)
                    objPledge.DeletePledge()
                End If
            Next
            MessageBox.Show("Select Pledges Deleted.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            'Refresh Pledge View
            GetPledgeChildRecords()
        End If
    End Sub

End Class
