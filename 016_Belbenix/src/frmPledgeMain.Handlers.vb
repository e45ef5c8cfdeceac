' Shows a set of pledges, one at a time, whose IDs are kept in mary_PledgeIDs. The screen moves
' between them through the form's BindingManagerBase for the Pledge table of DsPledge1. Load fills
' the pick lists once, then GetPledges builds an IN query from the ID list and hands off to
' GetPledgeChildRecords, which ends in ShowAmounts. Navigating, adding a row, changing tabs,
' saving and creating billing records all reload the current pledge's billing rows, invoice line
' items and paid total, so the grids and amounts follow the bound row. mdec_TotalPaid is set by
' the child load and read by ShowAmounts. A saved new pledge stays on screen only because its new
' identity is added to mary_PledgeIDs before the reload.
Imports System.Data.SqlClient
Imports BelreNo

''' <summary>
''' The pledge record screen: the pledges given with AddPledgeID, one at a time, with their billing
''' items and invoices; amounts per billing cycle, paid and due; saving, deleting and new pledges; and
''' creating the pledge's billing records or a manual pledge invoice.
''' </summary>
Partial Public Class frmPledgeMain

    Private Const mstr_PledgeColumns As String = "PledgeCampaignID, ProfileID, StartDate, EndDate, PledgeLevel, AssignedTo, PledgeTotal, PledgeYears, Notes, ItemNum, BillingCycle, Custom1, Custom2, Custom3, Custom4, Custom5"

    ''' <summary>
    ''' Returns Nothing when the table is empty or nothing is positioned; every caller treats
    ''' Nothing as "no pledge" and skips its work.
    ''' </summary>
    Private ReadOnly Property CurrentPledgeRow() As DataRow
        Get
            ' The data source and member must be the same pair the controls are bound with, so
            ' this returns the same manager and the same position the user sees.
            Dim bm As BindingManagerBase = Me.BindingContext(DsPledge1, "Pledge")
            If bm.Count = 0 OrElse bm.Position < 0 Then Return Nothing
            Return CType(bm.Current, DataRowView).Row
        End Get
    End Property

    ''' <summary>
    ''' Fills the revenue item and user pick lists and the pledge-level dropdown, then loads the
    ''' pledges. The first exception shows a message and skips the remaining steps; for example, a
    ''' failing level query leaves no pledges loaded.
    ''' </summary>
    Private Sub frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim fs As New FormSetUp
        fs.ApplyDefaults(Me)
        Try
            Using cn As New SqlConnection(WC_ApplicationManager.ApplicationInstance.ConnectionString)
                Using da As New SqlDataAdapter("SELECT ItemNum, ItemName FROM RevenueItems ORDER BY ItemName", cn)
                    da.Fill(DsRevenueItemPickList1, "RevenueItems")
                End Using
                Using da As New SqlDataAdapter("SELECT UserNum, UserName FROM Users ORDER BY UserName", cn)
                    da.Fill(DsUserPickList1, DsUserPickList1.Tables(0).TableName)
                End Using
                Dim dtLevels As New DataTable
                Using da As New SqlDataAdapter("SELECT PledgeLevel FROM PledgeLevel ORDER BY PledgeLevel", cn)
                    da.Fill(dtLevels)
                End Using
                ' Levels are added as plain strings, so ddPledgeLevel holds text, not bound rows.
                For Each row As DataRow In dtLevels.Rows
                    ddPledgeLevel.Items.Add(row(0).ToString)
                Next
            End Using
            GetPledges()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub frm_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        Me.Dispose()
    End Sub

    ''' <summary>Loads the pledges added with AddPledgeID.</summary>
    Private Sub GetPledges()
        ' The table is cleared before the empty check, so an empty ID list (for example after
        ' deleting the last pledge) leaves the table empty.
        DsPledge1.Tables("Pledge").Clear()
        If mary_PledgeIDs.Count = 0 Then Exit Sub
        Using cn As New SqlConnection(WC_ApplicationManager.ApplicationInstance.ConnectionString)
            Dim cmd As New SqlCommand("", cn)
            Dim aryParams As New List(Of String)
            ' Each ID gets its own parameter: IDs {12, 40} give "WHERE PledgeID IN (@ID0, @ID1)".
            ' CInt requires every entry to convert to an integer.
            For i As Integer = 0 To mary_PledgeIDs.Count - 1
                aryParams.Add("@ID" & i.ToString)
                cmd.Parameters.AddWithValue("@ID" & i.ToString, CInt(mary_PledgeIDs(i)))
            Next
            cmd.CommandText = "SELECT PledgeID, " & mstr_PledgeColumns & " FROM Pledge WHERE PledgeID IN (" & String.Join(", ", aryParams) & ")"
            Using da As New SqlDataAdapter(cmd)
                da.Fill(DsPledge1, "Pledge")
            End Using
        End Using
        ' Marks the filled rows Unchanged, so the save's GetChanges returns only rows added or
        ' edited after this load.
        DsPledge1.Tables("Pledge").AcceptChanges()
        GetPledgeChildRecords()
    End Sub

    ''' <summary>Loads the current pledge's billing items and invoice line items, and its amounts.</summary>
    Private Sub GetPledgeChildRecords()
        ' Both child tables and the paid total are reset first. With no row, or an unsaved row
        ' whose PledgeID is null, the grids show empty and paid shows 0.00.
        DsBillingSelector1.Tables("Billing").Clear()
        DsInvoiceLineItem1.Tables("InvoiceLineItem").Clear()
        mdec_TotalPaid = 0
        Dim row As DataRow = CurrentPledgeRow
        If row IsNot Nothing AndAlso Not IsDBNull(row("PledgeID")) Then
            Using cn As New SqlConnection(WC_ApplicationManager.ApplicationInstance.ConnectionString)
                ' The INNER JOIN drops billing rows whose ProfileID has no Profile row. The LEFT
                ' JOIN keeps rows without a revenue item, with ItemName null.
                Using da As New SqlDataAdapter("SELECT Profile.ASF, RevenueItems.ItemName, Billing.* FROM Billing INNER JOIN Profile ON Billing.ProfileID = Profile.ProfileID LEFT OUTER JOIN RevenueItems ON Billing.ItemNum = RevenueItems.ItemNum WHERE Billing.PledgeID = @PledgeID", cn)
                    da.SelectCommand.Parameters.AddWithValue("@PledgeID", CInt(row("PledgeID")))
                    da.Fill(DsBillingSelector1, "Billing")
                End Using
                Using da As New SqlDataAdapter("SELECT * FROM InvoiceLineItem WHERE PledgeID = @PledgeID ORDER BY InvoiceNum", cn)
                    da.SelectCommand.Parameters.AddWithValue("@PledgeID", CInt(row("PledgeID")))
                    da.Fill(DsInvoiceLineItem1, "InvoiceLineItem")
                End Using
                ' Sums payments across every line item tied to the pledge. ISNULL turns "no
                ' payments" into 0, so CDec never receives DBNull.
                Dim cmd As New SqlCommand("SELECT ISNULL(SUM(InvoicePayments.Amount), 0) FROM InvoicePayments INNER JOIN InvoiceLineItem ON InvoicePayments.InvoiceLineItemID = InvoiceLineItem.LineItemID WHERE InvoiceLineItem.PledgeID = @PledgeID", cn)
                cmd.Parameters.AddWithValue("@PledgeID", CInt(row("PledgeID")))
                ' The connection is opened only for ExecuteScalar; the adapters above open and
                ' close a closed connection themselves.
                cn.Open()
                mdec_TotalPaid = CDec(cmd.ExecuteScalar)
            End Using
        End If
        ShowAmounts()
    End Sub

    ''' <summary>Amount per billing cycle (total over the years and cycles), amount paid and amount due.</summary>
    Private Sub ShowAmounts()
        ' Val reads the leading number and gives 0 for blank or non-numeric text, so half-typed
        ' input never throws here.
        Dim decTotal As Decimal = CDec(Val(txtPledgeTotal.Text))
        Dim decYears As Decimal = CDec(Val(txtPledgeYears.Text))
        Dim iCyclesPerYear As Integer
        ' The match is on exact text. "Every 12 Months", which new pledges get, and any unlisted
        ' text both count as 1 cycle per year.
        Select Case ddBillingCycle.Text
            Case "Every 6 Months" : iCyclesPerYear = 2
            Case "Every 3 Months" : iCyclesPerYear = 4
            Case "Every Month" : iCyclesPerYear = 12
            Case Else : iCyclesPerYear = 1
        End Select
        ' Worked example: total 1200, 2 years, "Every 3 Months" gives 1200 / (2 × 4) = 150.00.
        ' When years is zero or negative the box shows 0.00 instead of dividing by zero.
        tbAmountPerCycle.Text = If(decYears > 0, Format(decTotal / (decYears * iCyclesPerYear), "0.00"), "0.00")
        tbAmountPaid.Text = Format(mdec_TotalPaid, "0.00")
        ' Due can go negative on overpayment: a total of 1000 with 1200 paid shows -200.00.
        tbAmountDue.Text = Format(decTotal - mdec_TotalPaid, "0.00")
    End Sub

    ''' <summary>
    ''' Runs on every keystroke but does not re-read payments, so only the total, years and cycle
    ''' affect the result until the next child load.
    ''' </summary>
    Private Sub Amounts_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPledgeTotal.TextChanged, txtPledgeYears.TextChanged, ddBillingCycle.SelectedIndexChanged
        ShowAmounts()
    End Sub

    Private Sub txtProfileID_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtProfileID.TextChanged
        Dim iProfileID As Integer = 0
        ' A name lookup runs only for a positive integer; any other text, including blank, clears
        ' the name.
        If Integer.TryParse(txtProfileID.Text.Trim, iProfileID) AndAlso iProfileID > 0 Then
            Dim objProfile As New IG_Profile
            txtProfileName.Text = objProfile.GetProfileName(iProfileID)
        Else
            txtProfileName.Text = ""
        End If
    End Sub

    Private Sub cmdProfileLookUp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdProfileLookUp.Click
        Dim frm As New frmProfilesBrowser
        frm.IsLookUpForm = True
        frm.MultipleProfilesToReturn = False
        frm.ShowDialog()
        ' Setting txtProfileID fires its TextChanged handler, which fills the profile name. A
        ' cancelled dialog with no IDs leaves the field as it was.
        If frm.ReturnProfileIDs IsNot Nothing AndAlso frm.ReturnProfileIDs.Count > 0 Then txtProfileID.Text = frm.ReturnProfileIDs(0).ToString
    End Sub

    ''' <summary>
    ''' Commits pending edits on the current row before moving, so they stay in the table for the
    ''' save. The position is clamped: Previous at 0 asks for -1 and stays at 0, Next at the last
    ''' row stays there. Child records reload even when the position does not change.
    ''' </summary>
    Private Sub MoveTo(ByVal Position As Integer)
        Dim bm As BindingManagerBase = Me.BindingContext(DsPledge1, "Pledge")
        bm.EndCurrentEdit()
        ' On an empty table nothing moves and the child grids are not reloaded.
        If bm.Count = 0 Then Exit Sub
        bm.Position = Math.Max(0, Math.Min(bm.Count - 1, Position))
        GetPledgeChildRecords()
    End Sub

    Private Sub cmdFirst_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdFirst.Click
        MoveTo(0)
    End Sub

    Private Sub cmdPrevious_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdPrevious.Click
        MoveTo(Me.BindingContext(DsPledge1, "Pledge").Position - 1)
    End Sub

    Private Sub cmdNext_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdNext.Click
        MoveTo(Me.BindingContext(DsPledge1, "Pledge").Position + 1)
    End Sub

    Private Sub cmdLast_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdLast.Click
        ' On an empty table this asks for -1, and MoveTo exits on the zero count.
        MoveTo(Me.BindingContext(DsPledge1, "Pledge").Count - 1)
    End Sub

    Private Sub cmdNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdNew.Click
        Dim bm As BindingManagerBase = Me.BindingContext(DsPledge1, "Pledge")
        ' Commits edits on the row being left before the new row is added.
        bm.EndCurrentEdit()
        Dim row As DataRow = DsPledge1.Tables("Pledge").NewRow
        row("StartDate") = Date.Today
        row("EndDate") = Date.Today.AddYears(1)
        ' This cycle text falls to the 1-per-year case in ShowAmounts.
        row("BillingCycle") = "Every 12 Months"
        row("PledgeYears") = "1"
        Dim current As DataRow = CurrentPledgeRow
        ' A new pledge takes the campaign of the row that was showing; with no current row the
        ' campaign is left null.
        If current IsNot Nothing Then row("PledgeCampaignID") = current("PledgeCampaignID")
        ' The row's PledgeID stays null until it is saved, so its child grids show empty and the
        ' billing link asks for a save first.
        DsPledge1.Tables("Pledge").Rows.Add(row)
        ' The new row is appended last, so Count - 1 selects it.
        bm.Position = bm.Count - 1
        GetPledgeChildRecords()
        txtProfileID.Focus()
    End Sub

    ''' <summary>Writes the added and changed pledges (keyed by PledgeID).</summary>
    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        ' Without this, an edit still in progress would not be counted as a change by GetChanges.
        Me.BindingContext(DsPledge1, "Pledge").EndCurrentEdit()
        ' GetChanges returns Nothing when there are no changes, and the method exits without a
        ' message. Deleted rows are not included here; cmdDelete removes pledges from the database
        ' directly.
        Dim changes As DataTable = DsPledge1.Tables("Pledge").GetChanges(DataRowState.Added Or DataRowState.Modified)
        If changes Is Nothing Then Exit Sub
        Dim aryColumns As String() = mstr_PledgeColumns.Split(","c).Select(Function(c) c.Trim).ToArray
        Try
            Using cn As New SqlConnection(WC_ApplicationManager.ApplicationInstance.ConnectionString)
                cn.Open()
                For Each row As DataRow In changes.Rows
                    Dim cmd As New SqlCommand("", cn)
                    If row.RowState = DataRowState.Added Then
                        ' SCOPE_IDENTITY in the same batch returns the new PledgeID as the scalar
                        ' result. The UPDATE branch returns no rows, so its result is Nothing.
                        cmd.CommandText = "INSERT INTO Pledge(" & mstr_PledgeColumns & ") VALUES(" & String.Join(", ", aryColumns.Select(Function(c) "@" & c)) & "); SELECT CAST(SCOPE_IDENTITY() AS int)"
                    Else
                        cmd.CommandText = "UPDATE Pledge SET " & String.Join(", ", aryColumns.Select(Function(c) c & " = @" & c)) & " WHERE PledgeID = @PledgeID"
                        cmd.Parameters.AddWithValue("@PledgeID", row("PledgeID"))
                    End If
                    For Each sColumn As String In aryColumns
                        ' Null fields are passed as DBNull, so empty columns are written as NULL.
                        cmd.Parameters.AddWithValue("@" & sColumn, row(sColumn))
                    Next
                    ' Each row runs as its own statement with no transaction. If one row fails,
                    ' rows written before it stay written, the catch shows the error, and
                    ' GetPledges is not run.
                    Dim result As Object = cmd.ExecuteScalar
                    ' The row in the changes copy still reads Added. Its new ID is appended so the
                    ' reload fetches it; otherwise the saved pledge would drop off the screen,
                    ' since GetPledges loads only listed IDs.
                    If row.RowState = DataRowState.Added AndAlso result IsNot Nothing AndAlso Not IsDBNull(result) AndAlso Not mary_PledgeIDs.Contains(CInt(result)) Then AddPledgeID(CInt(result))
                Next
            End Using
            ' The reload replaces the local rows with database rows, so new rows come back
            ' carrying their PledgeID and every row is Unchanged again.
            GetPledges()
            MessageBox.Show("Pledge Saved", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        Dim row As DataRow = CurrentPledgeRow
        If row Is Nothing Then Exit Sub
        If MessageBox.Show("Are you sure you want to delete this Pledge?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information) <> DialogResult.Yes Then Exit Sub
        ' An unsaved row has nothing to delete in the database. It still disappears because
        ' GetPledges clears the table; unsaved edits on other pledges are discarded by the same
        ' reload.
        If Not IsDBNull(row("PledgeID")) Then
            Dim objPledge As New IG_Pledge
            objPledge.PledgeID = CInt(row("PledgeID"))
            objPledge.DeletePledge()
            ' Taking the ID out of the list keeps the reload from fetching the deleted pledge.
            mary_PledgeIDs.Remove(CInt(row("PledgeID")))
        End If
        GetPledges()
    End Sub

    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        ' Each tab change re-reads the child rows from the database.
        GetPledgeChildRecords()
    End Sub

    ''' <summary>Creates the billing records that bill the pledge over its years (once only).</summary>
    Private Sub lnkCreateBillingRecords_LinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs) Handles lnkCreateBillingRecords.LinkClicked
        Dim row As DataRow = CurrentPledgeRow
        ' Billing records are tied to a PledgeID, so an unsaved pledge cannot have any.
        If row Is Nothing OrElse IsDBNull(row("PledgeID")) Then
            MessageBox.Show("Please save the pledge first.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Dim objPledge As New IG_Pledge
        If objPledge.BillingRecordsAlreadyCreated(CInt(row("PledgeID"))) Then
            MessageBox.Show("Billing records have already been created for this pledge.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        ' The text returned by CreateBillingRecordsForPledge is shown as is; the reload then shows
        ' the new billing rows.
        MessageBox.Show(objPledge.CreateBillingRecordsForPledge(CInt(row("PledgeID"))), "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
        GetPledgeChildRecords()
    End Sub

    ''' <summary>"View Profiles": opens the profiles of the selected billing items.</summary>
    Private Sub MenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        Dim objProfile As New IG_Profile
        Dim blnAny As Boolean = False
        For Each gridRow As Xceed.Grid.DataRow In dgBillings.DataRows
            If gridRow.IsSelected Then
                ' Not blnAny is True only for the first selected row, so the first call gets a
                ' different flag from the rest.
                objProfile.AddMultipleProfilesToProfileMainForm_Add(CInt(gridRow.Cells("ProfileID").Value), Not blnAny)
                blnAny = True
            End If
        Next
        ' The profiles form is shown once, after all selected rows are added, and only if at least
        ' one row was selected.
        If blnAny Then objProfile.AddMultipleProfilesToProfileMainFormShow()
    End Sub

    ''' <summary>"Select All" invoices.</summary>
    Private Sub MenuItem2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        For Each gridRow As Xceed.Grid.DataRow In dgLineItems.DataRows
            gridRow.IsSelected = True
        Next
    End Sub

    ''' <summary>"View Selected Invoices" in the invoice screen.</summary>
    Private Sub MenuItem4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem4.Click
        Dim lstInvoiceNums As New List(Of String)
        For Each gridRow As Xceed.Grid.DataRow In dgLineItems.DataRows
            ' Several line items can share one invoice, so each InvoiceNum is added once, in its
            ' CInt-converted text form.
            If gridRow.IsSelected AndAlso Not lstInvoiceNums.Contains(CInt(gridRow.Cells("InvoiceNum").Value).ToString) Then lstInvoiceNums.Add(CInt(gridRow.Cells("InvoiceNum").Value).ToString)
        Next
        If lstInvoiceNums.Count = 0 Then Exit Sub
        Dim frmInvoices As New frmInvoicesMain
        frmInvoices.MdiParent = Me.MdiParent
        frmInvoices.WindowState = FormWindowState.Maximized
        frmInvoices.InvoicesEditMode = frmInvoicesMain.EnumInvoicesEditMode.EditInvoice
        ' Selected line items on invoices 101, 101 and 205 give "... in (101, 205)".
        frmInvoices.txtSQLText.Text = "Select * From Invoice Where InvoiceNum in (" & String.Join(", ", lstInvoiceNums) & ")"
        frmInvoices.ShowInSelvaTix()
    End Sub

    ''' <summary>"Create Manual Pledge Invoice": a new invoice for the pledge's profile, tied to the pledge.</summary>
    Private Sub MenuItem6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem6.Click
        Dim row As DataRow = CurrentPledgeRow
        ' Needs a saved pledge that has a profile; otherwise it returns with no message.
        If row Is Nothing OrElse IsDBNull(row("PledgeID")) OrElse IsDBNull(row("ProfileID")) Then Exit Sub
        Dim objInvoice As New IG_Invoice
        objInvoice.CreateNewInvoiceRecord(Me.MdiParent, CInt(row("ProfileID")), CInt(row("PledgeID")))
    End Sub

End Class
