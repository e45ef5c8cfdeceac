' Collects the pricing and access settings for a new event item, prefilled from a chosen revenue
' item, and saves it along with any affiliation codes. On load, GetSetup fills the revenue item
' picker and the affiliation dropdown. Each change of revenue item runs
' AutoPopulateRevenueItemInfo, which copies that item's prices, description and taxable flag into
' the editable fields. Saving inserts an IG_EventPrice first and then one IG_EventPriceAffCodes
' row per grid row, using the new EventPriceID. Closing the form refreshes the child records on
' frmEventsMain.
Imports System.Data.SqlClient

Public Class frmEventsItemInsert

    Private Sub frmEventsItemInsert_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        GetSetup()
    End Sub

    Private Sub frmEventsItemInsert_Close(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        'Refresh the form that started this
        Dim frm As Form
        ' As an MDI child, the form scans every open form and refreshes each one named
        ' frmEventsMain. Otherwise it looks frmEventsMain up by name in OpenForms.
        If Not Me.MdiParent Is Nothing Then
            For Each frm In WC_WindowsFormApplication.ApplicationInstance.OpenForms
                If frm.Name = "frmEventsMain" Then
                    CType(frm, frmEventsMain).GetEventChildRecords()
                End If
            Next
        Else
            CType(WC_WindowsFormApplication.ApplicationInstance.OpenForms("frmEventsMain"), frmEventsMain).GetEventChildRecords()
        End If

    End Sub
    Private Sub GetSetup()
        'Set the font for all the controls on this form
        Dim frmSetup As New FormSetUp
        ' Fonts are applied before any data is loaded, so the controls that are filled below are
        ' already styled.
        frmSetup.ApplyDefaults(Me)

        'Get the active revenue items from the database 
        GetRevenueItems()
        'Get the valid affiliations that can be granted access to event items
        Dim objIGCon As New IG_Data("")

        ' Fills the dropdown with every affiliation code in ascending order. The reader is closed
        ' and the data object disposed once the loop ends.
        objIGCon.OpenDataReader("Select AffCode From Affiliation Order By AffCode ASC")
        Do While objIGCon.DataReader.Read
            Me.ddAffCodes.Items.Add(objIGCon.DataReader.GetString(0))
        Loop
        objIGCon.CloseDataReader()
        objIGCon.Dispose()

        ' The revenue item has already been chosen by GetRevenueItems at this point, so on a
        ' legacy client the fields keep the first active item's values and its due date cannot be
        ' changed.
        If BelreNo.WC_ApplicationManager.ApplicationInstance.IsLegacyClient Then
            'Disable controls.
            ddRevenueItem.Enabled = False
            dteInvoiceDateDue.Enabled = False
        End If

    End Sub
    ''' <summary>
    ''' Reloads the active revenue items sorted by name, selects the first one and fills the price
    ''' fields from it. If there are no active items, the fields keep whatever they held before.
    ''' </summary>
    Friend Sub GetRevenueItems()
        'Import the revenue items from the database
        Try
            DsRevenueItemPickList1.Clear()
            daRevenueItemPickList.SelectCommand.CommandText = "Select ItemNum, ItemName From RevenueItems Where Inactive = 0 Order By ItemName ASC"
            Me.daRevenueItemPickList.Fill(DsRevenueItemPickList1)
            If DsRevenueItemPickList1.Tables(0).Rows.Count > 0 Then
                ' The explicit call below fills the fields even when setting the index raises no
                ' change event, for example when it was already 0 after binding.
                ddRevenueItem.SelectedIndex = 0
                AutoPopulateRevenueItemInfo()
            End If

        Catch ex As Exception
            Throw ex
        Finally
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try
    End Sub
    Private Sub ddRevenueItem_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddRevenueItem.SelectedIndexChanged
        ' SelectedValue can be Nothing while the list is being bound or cleared, so the lookup is
        ' skipped then.
        If Not Me.ddRevenueItem.SelectedValue Is Nothing Then
            Try
                AutoPopulateRevenueItemInfo()
            Catch ex As Exception
                Throw ex
            End Try
        End If
    End Sub
    Private Sub AutoPopulateRevenueItemInfo()
        'Revenue item chosen by user, autopopulate data
        Try
            ' SqlCommand1 is reused on every selection, so its parameters are cleared first.
            ' Otherwise AddWithValue would add a second @ItemNum.
            Me.SqlCommand1.CommandText = "Select * From RevenueItems Where ItemNum = @ItemNum"
            Me.SqlCommand1.Parameters.Clear()
            Me.SqlCommand1.Parameters.AddWithValue("@ItemNum", ddRevenueItem.SelectedValue.ToString)
            SqlConnection1.Open()
            Dim reader As SqlClient.SqlDataReader = SqlCommand1.ExecuteReader()
            Do While reader.Read
                ' Amounts are shown with two decimals, for example 12.5 becomes "12.50". CDec
                ' throws on a NULL column.
                Me.txtUnitPrice.Text = Format(CDec(reader("UnitPrice")), "0.00").ToString
                Me.txtBaseprice.Text = Format(CDec(reader("BasePrice")), "0.00").ToString
                Me.txtFlatFee.Text = Format(CDec(reader("FlatFee")), "0.00").ToString
                Me.txtPriceDescr.Text = reader("Descr").ToString
                ' Only the last row read sets the fields, though an ItemNum lookup is expected to
                ' return a single row.
                If CBool(reader("Taxable")) = True Then
                    Me.chkTaxable.Checked = True
                Else
                    Me.chkTaxable.Checked = False
                End If
            Loop
            reader.Close()
            Me.SqlConnection1.Close()
        Catch ex As Exception
            Throw ex
        Finally
            ' On success the connection is already closed. This branch closes it only when an
            ' exception left it open.
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try


    End Sub
    ''' <summary>
    ''' Builds the event item from the form fields after the user confirms. CInt and CDec throw on
    ''' blank or non-numeric text, before anything is inserted.
    ''' </summary>
    Private Sub cmdNewPrice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNewPrice.Click
        Me.Cursor = Cursors.WaitCursor
        Dim EventPrice As IG_EventPrice        'Initialize the object using the supplied information
        ' Any answer other than Yes saves nothing and leaves the form open.
        If MessageBox.Show("Are you sure you want to add this Event Item?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information).ToString = "Yes" Then
            EventPrice = New IG_EventPrice
            EventPrice.EventID = CInt(Me.txtEventID.Text)
            EventPrice.ItemNum = CInt(Me.ddRevenueItem.SelectedValue)
            EventPrice.UnitPrice = CDec(Me.txtUnitPrice.Text)
            EventPrice.BasePrice = CDec(Me.txtBaseprice.Text)
            EventPrice.FlatFee = CDec(Me.txtFlatFee.Text)
            EventPrice.DateCreated = DateTime.Now.ToString
            EventPrice.DateChanged = DateTime.Now.ToString
            EventPrice.Descr = Me.txtPriceDescr.Text
            EventPrice.AttendeesForItem = CInt(Me.txtAttendeesPerItem.Text)
            EventPrice.MaxItemsAvail = CInt(Me.txtMaxItemsAvail.Text)
            ' Every checkbox is stored as a 1 or 0 flag.
            If Me.chkTaxable.Checked Then
                EventPrice.Taxable = 1
            Else
                EventPrice.Taxable = 0
            End If
            If Me.chkPublicItem.Checked Then
                EventPrice.IsPublic = 1
            Else
                EventPrice.IsPublic = 0
            End If

            If Me.chkSponsorship.Checked Then
                EventPrice.IsSponsorship = 1
            Else
                EventPrice.IsSponsorship = 0
            End If

            ' Dates are stored as short date strings in the current culture. Start and end dates
            ' are recorded even when chkExpires is unchecked, because that only disables their
            ' group.
            EventPrice.InvoiceDateDue = Me.dteInvoiceDateDue.Value.ToShortDateString

            If Me.chkMembersOnly.Checked Then
                EventPrice.MembersOnly = 1
            Else
                EventPrice.MembersOnly = 0
            End If

            If Me.chkRestrictForAffiliations.Checked Then
                EventPrice.RestrictForAffiliations = 1
            Else
                EventPrice.RestrictForAffiliations = 0
            End If

            If Me.chkExpires.Checked Then
                EventPrice.Expires = 1
            Else
                EventPrice.Expires = 0
            End If

            If Me.chkShowAsTeaser.Checked Then
                EventPrice.ShowAsTeaserIfRestricted = 1
            Else
                EventPrice.ShowAsTeaserIfRestricted = 0
            End If


            EventPrice.StartDate = Me.dteStartDate.Value.ToShortDateString
            EventPrice.EndDate = Me.dteEndDate.Value.ToShortDateString
            EventPrice.TeaserMessage = Me.txtTeaserMessage.Text.Trim
            EventPrice.RestrictedMessage = Me.txtRestrictedMessage.Text.Trim

            ' The affiliation loop below reads EventPrice.EventPriceID after this insert, so the
            ' price row must be written first.
            EventPrice.InsertEventPrice()

            'Record all of the affiliation codes
            Dim EventPriceAffCode As IG_EventPriceAffCodes
            ' One object is reused: its AffCode and EventPriceID are overwritten and inserted for
            ' each grid row. A code added twice to the grid is inserted twice.
            EventPriceAffCode = New IG_EventPriceAffCodes
            For Each row As Xceed.Grid.DataRow In Me.dgAffCodes.DataRows
                EventPriceAffCode.AffCode = row.Cells(0).Value.ToString
                EventPriceAffCode.EventPriceID = EventPrice.EventPriceID
                EventPriceAffCode.InsertEventPriceAffCodes()
            Next


            MessageBox.Show("Event Item Saved.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' Closing raises the Closed handler, which refreshes frmEventsMain.
            Me.Close()
        End If

        Me.Cursor = Cursors.Default

    End Sub
    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Appends the selected code to the dataset table and rebinds the grid, sizing the single
    ''' column to the grid's width. Duplicate codes are not checked.
    ''' </summary>
    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        If ddAffCodes.SelectedItem Is Nothing Then
            Exit Sub
        End If
        Dim newRow As DataRow = Me.dsAffCodes.Tables(0).NewRow
        newRow(0) = ddAffCodes.SelectedItem.ToString
        Me.dsAffCodes.Tables(0).Rows.Add(newRow)
        Me.dgAffCodes.DataSource = Me.dsAffCodes.Tables(0)
        Me.dgAffCodes.Columns(0).Width = Me.dgAffCodes.Width
    End Sub

    ''' <summary>
    ''' Only the first selected row is removed.
    ''' </summary>
    Private Sub cmdRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRemove.Click
        If Me.dgAffCodes.SelectedRows.Count > 0 Then
            Me.dgAffCodes.SelectedRows(0).Remove()
        End If
    End Sub

    ''' <summary>
    ''' Unchecking clears the grid, so no affiliation codes are saved afterwards. grpTeaser is also
    ''' set by chkMembersOnly, so whichever box changed last decides it. For example, checking
    ''' Members Only and then unchecking this box leaves the teaser group disabled.
    ''' </summary>
    Private Sub chkRestrictForAffiliations_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkRestrictForAffiliations.CheckedChanged
        If Me.chkRestrictForAffiliations.Checked = True Then
            Me.grpAffiliations.Enabled = True
            Me.grpTeaser.Enabled = True
        Else
            Me.grpAffiliations.Enabled = False
            Me.dgAffCodes.DataRows.Clear()
            Me.grpTeaser.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Only enables or disables the date pickers; their values are saved either way.
    ''' </summary>
    Private Sub chkExpires_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkExpires.CheckedChanged
        If Me.chkExpires.Checked = True Then
            Me.grpExpireDates.Enabled = True
        Else
            Me.grpExpireDates.Enabled = False
        End If
    End Sub

    Private Sub chkMembersOnly_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMembersOnly.CheckedChanged
        If Me.chkMembersOnly.Checked = True Then
            Me.grpTeaser.Enabled = True
        Else
            Me.grpTeaser.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Reformats the entry as currency in the current culture, for example 12.5 shows as "$12.50"
    ''' under en-US. Text that cannot be converted is logged with the user, database and form name,
    ''' shown to the user, and left unchanged.
    ''' </summary>
    Private Sub txtUnitPrice_Leave(sender As System.Object, e As System.EventArgs) Handles txtUnitPrice.Leave
        Try
            txtUnitPrice.Text = Format(CDbl(txtUnitPrice.Text.Trim), "c")
        Catch ex As Exception
            Dim objError As New IG_Error
            objError.ErrorDate = DateTime.Now.ToString
            objError.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                objError.InnerException = ex.InnerException.ToString
            End If
            objError.FormName = Me.Name
            objError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


End Class
