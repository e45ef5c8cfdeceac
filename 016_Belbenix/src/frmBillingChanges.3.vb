' Collects billings into a grid, lets the user set new amounts, a revenue item, an anchor month
' and day and a start year, then either writes those values back to each billing or inactivates
' all of them. Loading sets the connection and calls GetSetUp, which seeds the grid's "New"
' columns from the current values and fills the dropdowns. GetBillings runs a SQL string into the
' dataset and reseeds the "New" columns. cmdRun_Click confirms with the user, then walks every
' grid row, inactivating billings or calling AutoUpdateBillingItem once per row.
Imports Xceed.Grid
Imports Xceed.Grid.Editors
Imports System.Globalization
Imports BelreNo

Partial Public Class frmBillingChanges
    Inherits WC_WindowsForm

#Region " Windows Form Designer generated code "

    Private Sub frmBillingChanges_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Set before any data access, so the fill in GetBillings, whose Finally closes this
        ' connection, runs against the application's database.
        SqlConnection1.ConnectionString = WC_ApplicationManager.ApplicationInstance.ConnectionString
        ' With OwnerDrawFixed the control does not paint its items itself; each item is painted
        ' through the DrawItem event at a fixed height.
        ddRevenueItems.DrawMode = DrawMode.OwnerDrawFixed

        Call GetSetUp()

        ' - hide the annoying scroll bar on panel1 - 
        Panel1.HorizontalScroll.Enabled = False
        Panel1.HorizontalScroll.Visible = False
    End Sub

    Private Sub frmBillingChanges_Close(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed

        MyBase.Dispose()
    End Sub

#End Region

    Private Sub GetSetUp()


        Dim Form As FormSetUp = New FormSetUp
        Form.ApplyDefaults(Me)


        ' Runs again in GetBillings after every fill, so the "New" columns always start equal to
        ' the fetched values.
        Call SetCalcColumnsDefaultValues()

        Call LoadRevenueItems()

        Call SubscribeCellsToValueChangingEvent()

        Dim dataSource As List(Of Object) = New List(Of Object)
        dataSource.Add("No Change")
        ' InvariantInfo.MonthNames has a blank thirteenth entry, which the filter drops, leaving
        ' twelve names after "No Change", so January sits at index 1.
        dataSource.AddRange(DateTimeFormatInfo.InvariantInfo.MonthNames.Where(Function(s) Not String.IsNullOrWhiteSpace(s)))
        cbAnchorMonth.DataSource = dataSource


        Dim dateSource As List(Of String) = New List(Of String)
        dateSource.Add("No Change")
        For i As Integer = 1 To 31
            ' dateSource holds strings, so each day number is stored as text, "1" through "31".
            dateSource.Add(i)
        Next
        cbAnchorDate.DataSource = dateSource


        Dim years As New List(Of String)
        ' i think 20 years should do for now.
        For i As Integer = DateTime.Now.Year - 20 To DateTime.Now.Year + 20
            years.Add(i)
            If i = DateTime.Now.Year Then
                years.Add("No Change")
            End If
        Next
        cbStartYear.DataSource = years
        ' Every entry is a string, so IndexOf finds "No Change" and it becomes the default
        ' selection instead of the oldest year.
        cbStartYear.SelectedIndex = cbStartYear.Items.IndexOf("No Change")

        ' The ARC option is hidden when the license includes SyvaTixCore.
        If WC_WindowsFormApplication.GetProductLicenseManager.HasSyvaTixCore = True Then
            chkARC.Visible = False
        End If

    End Sub

    Private Sub SetCalcColumnsDefaultValues()

        Dim dr As DataRow

        For Each dr In dgBillingItems.DataRows
            dr.BeginEdit()
            ' set default values
            dr.Cells("NewAmountPerCycle").Value = CDbl(dr.Cells("AmountPerCycle").Value)
            dr.Cells("NewYearlyAmount").Value = CDbl(dr.Cells("YearlyAmount").Value)
            dr.Cells("NewUnitPrice").Value = CDbl(dr.Cells("UnitPrice").Value)
            dr.Cells("NewBasePrice").Value = CDbl(dr.Cells("BasePrice").Value)
            dr.Cells("NewFlatFee").Value = CDbl(dr.Cells("FlatFee").Value)
            dr.Cells("NewQuantity").Value = CDbl(dr.Cells("Quantity").Value)
            dr.EndEdit()
        Next

    End Sub

    Private Sub LoadRevenueItems()

        Dim rim As WC_RevenueItemManager = New WC_RevenueItemManager
        Dim itms As List(Of WelviNo.WC_RevenueItem)
        itms = rim.GetActiveRevenueItems(True)

        If itms Is Nothing Then
            itms = New List(Of WelviNo.WC_RevenueItem)
        End If

        ' Only items whose TaxType is False are offered.
        itms = itms.Where(Function(ri) ri.TaxType = False).ToList()
        ' The placeholder at index 0 has ItemNum 0. cmdRun_Click treats index 0 as "no change" and
        ' never reads its values.
        itms.Insert(0, New WelviNo.WC_RevenueItem With {.ItemNum = 0, .ItemName = "-- No Change --"})

        ddRevenueItems.DataSource = itms
        ddRevenueItems.DisplayMember = "ItemName"
        ddRevenueItems.ValueMember = "ItemNum"
        ddRevenueItems.SelectedIndex = 0

    End Sub

    Private Sub cmdSelectBillings_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSelectBillings.Click
        ' display billings for selection
        Dim f As frmBillingBrowser = New frmBillingBrowser
        f.ExcludeArb = True
        f.CallingFormsName = "frmBillingChanges"
        f.MdiParent = Me.MdiParent
        f.WindowState = FormWindowState.Maximized

        f.ShowInSelvaTix()
    End Sub

    Public Sub GetBillings(ByVal SQL As String)

        Try
            ' Clearing first makes each fill replace the previous selection instead of appending
            ' to it.
            Call DsBillingSelector1.Clear()
            daBillingSelector.SelectCommand.CommandText = SQL
            Call daBillingSelector.Fill(DsBillingSelector1)

            ' Rows fetched by this SQL get their "New" columns seeded, so rows the user leaves
            ' alone are sent back with their current values.
            Call SetCalcColumnsDefaultValues()

        Catch ex As Exception
            Throw ex
        Finally
            ' Closes the connection only when it is open, whether the fill succeeded or threw.
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()

        End Try
    End Sub

    Private Sub cmdRun_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdRun.Click

        Me.Cursor = Cursors.WaitCursor

        Dim Answer As DialogResult
        Try
            ' The stronger confirmation dialog is used only when the checkbox is both enabled and
            ' checked. The same test is repeated below, so the action matches the dialog that was
            ' shown.
            If cbInactivateBillings.Enabled AndAlso cbInactivateBillings.Checked Then

                Dim diag As New dialogInactivateBillingsConfirmation()
                diag.StartPosition = FormStartPosition.CenterParent
                Answer = diag.ShowDialog(Me)
            Else
                Answer = MessageBox.Show("Are you sure you want to run the Auto Increase/Decrease" & _
                                         " routine for these billing items?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            End If


            ' Any answer other than Yes ends the handler with no changes and no completion
            ' message.
            If Answer = System.Windows.Forms.DialogResult.Yes Then
                If cbInactivateBillings.Enabled AndAlso cbInactivateBillings.Checked Then
                    Dim BillingIds As List(Of Integer) = New List(Of Integer)
                    For Each dr As DataRow In dgBillingItems.DataRows
                        ' Commits any cell edit still pending in the row, so the values read next
                        ' include what the user typed.
                        Call dr.EndEdit()
                        BillingIds.Add(dr.Cells.Item("BillingID").Value)
                    Next
                    Dim bm As New WC_BillingManager
                    bm.InactivateBillings(BillingIds)
                Else
                    Dim NewRevItemNum As Integer = 0
                    Dim NewRevItemName As String = ""
                    Dim NewRevItemDescr As String = Nothing
                    ' Index 0 is the "-- No Change --" placeholder. In that case the item number
                    ' stays 0, the name "" and the description Nothing.
                    If ddRevenueItems.SelectedIndex > 0 Then
                        NewRevItemNum = ddRevenueItems.SelectedValue
                        NewRevItemName = If(ddRevenueItems.Items(ddRevenueItems.SelectedIndex) Is Nothing, "", _
                                             CType(ddRevenueItems.Items(ddRevenueItems.SelectedIndex), WelviNo.WC_RevenueItem).ItemName)
                        NewRevItemDescr = If(ddRevenueItems.Items(ddRevenueItems.SelectedIndex) Is Nothing, "", _
                                             CType(ddRevenueItems.Items(ddRevenueItems.SelectedIndex), WelviNo.WC_RevenueItem).Descr)
                    End If

                    Dim progress As New IG_ProgressBar()
                    progress.ShowProgressBar()
                    For Each dr As DataRow In dgBillingItems.DataRows
                        Call dr.EndEdit()

                        Dim BillingItem As IG_Billing = New IG_Billing
                        ' One IG_Billing is created per row. It receives the row's "New" values
                        ' along with the form-wide notes and revenue-item choice, so every
                        ' selected billing gets the same notes and item.
                        Call BillingItem.AutoUpdateBillingItem(dr.Cells.Item("BillingID").Value, _
                                                               dr.Cells.Item("NewYearlyAmount").Value, _
                                                               dr.Cells.Item("NewAmountPerCycle").Value, _
                                                               dr.Cells.Item("NewUnitPrice").Value, dr.Cells.Item("NewBasePrice").Value, _
                                                               dr.Cells.Item("NewFlatFee").Value, dr.Cells.Item("NewQuantity").Value, _
                                                               txtNotes.Text, NewRevItemNum, NewRevItemName, NewRevItemDescr, _
                                                               dr.Cells.Item("NewAnchorMonth").Value, dr.Cells.Item("NewAnchorDay").Value, _
                                                               dr.Cells.Item("NewStartYear").Value)

                        BillingItem = Nothing
                    Next
                    progress.CloseProgressBar()
                End If
                MessageBox.Show("Billing Update Complete", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            Throw ex
        End Try

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Entering the fixed-amount box normalises a zero percent to "0", for example "0.000" becomes
    ''' "0". Text that is not numeric is left as typed.
    ''' </summary>
    Private Sub txtFixedAmount_Enter(sender As Object, e As EventArgs) Handles txtFixedAmount.Enter
        Dim tempValue As Double
        If Double.TryParse(txtPercent.Text, tempValue) Then
            If CDbl(txtPercent.Text) = 0 Then
                txtPercent.Text = "0"
            End If
        End If
    End Sub

    ''' <summary>
    ''' The mirror case: entering the percent box turns a zero fixed amount such as "0" into "0.00".
    ''' </summary>
    Private Sub txtPercent_Enter(sender As Object, e As EventArgs) Handles txtPercent.Enter
        Dim tempValue As Double
        If Double.TryParse(txtFixedAmount.Text, tempValue) Then
            If CDbl(txtFixedAmount.Text) = 0 Then
                txtFixedAmount.Text = "0.00"
            End If
        End If
    End Sub

End Class
