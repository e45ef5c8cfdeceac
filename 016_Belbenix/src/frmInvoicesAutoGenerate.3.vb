' Builds and submits recurring-invoice runs from a form. GetBillingWhereClause turns the chosen
' anchor month, apply year and revenue item into a SQL filter over billing and profile rows. The
' preview button enables Generate only when DsBillingsAndProfiles1's first table has rows, and the
' code treats that table's row positions as matching the dgInvoicesToCreate grid's rows.
' Generation copies the selected rows into a new dataset and passes it to an asynchronous
' web-service call, whose completion handler reports errors and then detaches itself. Other
' methods remove rows from the bound table, open the matching profiles, or launch reports filtered
' by billing IDs.
Imports System
Imports System.Collections
Imports Microsoft.VisualBasic
Imports System.Runtime.InteropServices
Imports System.Data.sqlClient
Imports System.data
Imports System.IO
Imports BelreNo


Partial Public Class frmInvoicesAutoGenerate
    Inherits WC_WindowsForm

#Region " Shared Tables and Variables and Objects "

#End Region
    ''' <summary>
    ''' Returns a SQL fragment that starts with " Where " for the caller to append. It reads
    ''' ddAnchorMonth, txtApplyYear and ddRevenueItem, so CInt throws if the apply year box or the
    ''' first two characters of the anchor-month text are not numeric.
    ''' </summary>
    Public Function GetBillingWhereClause() As String
        Dim igB As New IG_Billing
        ' Only the first two characters of the dropdown text are used, trimmed, so text beginning
        ' "3 " gives 3 and text beginning "11" gives 11. SendOffBillingRecords reads the same
        ' prefix with Strings.Left.
        Dim anchorMonth As Integer = CInt(Trim(Mid(ddAnchorMonth.Text, 1, 2)))
        Dim Every12MonthsAnchorMonths As String = ""
        Dim Every6MonthsAnchorMonths As String = ""
        Dim Every3MonthsAnchorMonths As String = ""
        Dim EveryMonthsAnchorMonths As String = ""
        ' Builds the first day of the anchor month as month/01/year text, for example "3/01/Y" for
        ' anchor month 3 and apply year Y. The database interprets this string when comparing it
        ' with BillingExpireDate.
        Dim ApplyDate As String = anchorMonth.ToString & "/01/" & CInt(txtApplyYear.Text).ToString

        ' Each of the four loops builds one cycle's condition from the months that
        ' IG_Billing.GetAnchorMonths returns for that cycle and the chosen anchor month. The first
        ' month opens the text with the year, cycle and "IN(" prefix, and later months are
        ' appended after commas. For example, months 3 and 9 give "... BillingCycle = 'Every 6
        ' Months' AND AnchorMonth IN(3,9)".
        For Each month As Integer In igB.GetAnchorMonths("Every 12 Months", anchorMonth)
            If Every12MonthsAnchorMonths = "" Then
                Every12MonthsAnchorMonths = " StartingYear <= " & CInt(txtApplyYear.Text) & " AND BillingCycle = 'Every 12 Months' AND AnchorMonth IN(" & month.ToString
            Else
                Every12MonthsAnchorMonths = Every12MonthsAnchorMonths & "," & month.ToString
            End If
        Next
        ' Closes the IN list opened by the first month in the loop above. The same closing step
        ' follows each of the other three loops.
        Every12MonthsAnchorMonths = Every12MonthsAnchorMonths & ")"

        For Each month As Integer In igB.GetAnchorMonths("Every 6 Months", anchorMonth)
            If Every6MonthsAnchorMonths = "" Then
                Every6MonthsAnchorMonths = " StartingYear <= " & CInt(txtApplyYear.Text) & " AND BillingCycle = 'Every 6 Months' AND AnchorMonth IN(" & month.ToString
            Else
                Every6MonthsAnchorMonths = Every6MonthsAnchorMonths & "," & month.ToString
            End If
        Next
        Every6MonthsAnchorMonths = Every6MonthsAnchorMonths & ")"

        For Each month As Integer In igB.GetAnchorMonths("Every 3 Months", anchorMonth)
            If Every3MonthsAnchorMonths = "" Then
                Every3MonthsAnchorMonths = " StartingYear <= " & CInt(txtApplyYear.Text) & " AND BillingCycle = 'Every 3 Months' AND AnchorMonth IN(" & month.ToString
            Else
                Every3MonthsAnchorMonths = Every3MonthsAnchorMonths & "," & month.ToString
            End If
        Next
        Every3MonthsAnchorMonths = Every3MonthsAnchorMonths & ")"

        For Each month As Integer In igB.GetAnchorMonths("Every Month", anchorMonth)
            If EveryMonthsAnchorMonths = "" Then
                EveryMonthsAnchorMonths = " StartingYear <= " & CInt(txtApplyYear.Text) & " AND BillingCycle = 'Every Month' AND AnchorMonth IN(" & month.ToString
            Else
                EveryMonthsAnchorMonths = EveryMonthsAnchorMonths & "," & month.ToString
            End If
        Next
        EveryMonthsAnchorMonths = EveryMonthsAnchorMonths & ")"
        
        ' A selected value of 0 adds no revenue-item filter, so all items match. Any other value
        ' restricts the results to that Billing.ItemNum.
        Dim RevenueItemWhereClause As String = ""
        If CInt(ddRevenueItem.SelectedValue) <> 0 Then
            RevenueItemWhereClause = " AND (Billing.ItemNum = " & ddRevenueItem.SelectedValue.ToString & ")"
        End If

        ' Combines fixed filters (active profile, active billing, not ARB, started by the apply
        ' year) with an expiry test and the four cycle conditions joined by OR. A billing row
        ' passes the expiry test if it never expires or if it expires on or after the first day of
        ' the anchor month. The four cycle conditions are wrapped in one pair of parentheses so
        ' that the ORs do not escape the preceding ANDs.
        Dim WhereClause As String = " Where " & _
                                    "(Profile.Inactive = 0) " & _
                                    "AND (Billing.Inactive = 0) " & _
                                    "AND (Billing.IsARB = 0) " & _
"AND (Billing.StartingYear <= " & CInt(txtApplyYear.Text) & ") " & _
"AND (Billing.BillingExpires = 0 OR " &
    "(Billing.BillingExpires = 1 AND Billing.BillingExpireDate >= '" & ApplyDate & "')" &
    ") " & _
                                    "AND " & _
                                            "(" & _
                                                Every12MonthsAnchorMonths & " OR " & _
                                                Every6MonthsAnchorMonths & " OR " & _
                                                Every3MonthsAnchorMonths & " OR " & _
                                                EveryMonthsAnchorMonths & ")" & _
                                            RevenueItemWhereClause

        Return WhereClause
    End Function

    ''' <summary>
    ''' Shows a wait cursor while GetReacurringInvoices runs. Generate is then enabled only if the
    ''' first table of DsBillingsAndProfiles1 has rows.
    ''' </summary>
    Private Sub cmdPreviewInvoices_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPreviewInvoices.Click
        Me.Cursor = Cursors.WaitCursor
        Call GetReacurringInvoices()
        If DsBillingsAndProfiles1.Tables(0).Rows.Count = 0 Then
            cmdGenerate.Enabled = False
        Else
            cmdGenerate.Enabled = True
        End If
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub cmdDone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDone.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Exports the grid as it is currently displayed through IG_ExcelExport.
    ''' </summary>
    Private Sub cmdExcelExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExcelExport.Click
        Dim excelExport As New IG_ExcelExport
        excelExport.CreateExcelFileFromXceedGrid(dgInvoicesToCreate)
        excelExport = Nothing
    End Sub

    ''' <summary>
    ''' Asks for confirmation first and warns about ARB records, which this process skips. It then
    ''' validates the data, email, batch number and year, and submits only the selected rows. Each
    ''' early exit restores the cursor, and the last line does so for the normal path.
    ''' </summary>
    Private Sub cmdGenerate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGenerate.Click
        Me.Cursor = Cursors.WaitCursor
        If MessageBox.Show("Are you sure you want to generate invoices?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information).ToString = "Yes" Then

            ' GetARBRecordCount is only reported to the user here; it does not change which rows
            ' are sent.
            Dim arbCount As Integer = GetARBRecordCount()
            If arbCount > 0 Then
                MessageBox.Show("You have " & arbCount.ToString & " ARB billing records for this time period that will not be generated through this process.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

            Try
                Try
                    ' Disables Generate and lets the UI repaint before the work starts, which
                    ' stops a second click while the request is being prepared.
                    cmdGenerate.Enabled = False
                    Application.DoEvents()

                    If DsBillingsAndProfiles1.Tables(0).Rows.Count = 0 Then
                        MessageBox.Show("You must select one or more invoices to generate.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Me.Cursor = Cursors.Default
                        Exit Sub
                    End If

                    If IG_Email.IsValidEmail(txtEmail.Text) = False Then
                        MessageBox.Show("The email you entered is invalid.  Please enter a valid email address", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Me.Cursor = Cursors.Default
                        Exit Sub
                    End If

                    If (txtCreationBatchNum.Text.Trim = "") Then
                        MessageBox.Show("The batch number is invalid", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Me.Cursor = Cursors.Default
                        Exit Sub
                    End If
                    ' CInt throws if the text is not numeric; a number below 1900 gets a message
                    ' instead.
                    If CInt(txtApplyYear.Text) < 1900 Then
                        MessageBox.Show("Please enter a valid apply year", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Me.Cursor = Cursors.Default
                        Exit Sub
                    End If

                    Try

                        ' The new dataset has the same typed schema as the grid's source, so
                        ' ImportRow can copy rows into its first table.
                        Dim ds_Gridview As dsBillingsAndProfiles = New dsBillingsAndProfiles

                        ' Rows are matched by position: the grid row's Index is used as the row
                        ' index in the bound table. This depends on the grid showing the table's
                        ' rows in the same order.
                        For Each Datarow As Xceed.Grid.DataRow In dgInvoicesToCreate.DataRows
                            If Datarow.IsSelected Then
                                ds_Gridview.Tables(0).ImportRow(DsBillingsAndProfiles1.Tables(0).Rows(Datarow.Index))
                            End If
                        Next

                        If txtEmail.Text = "" Then
                            Throw New System.Exception("Return Email Must Be Filled Out")
                        End If

                        If txtCreationBatchNum.Text = "" Then
                            Throw New System.Exception("Batch Number Must Be Filled Out")
                        End If

                        ' The XML is written before the send and opened afterwards, so the file
                        ' shows exactly the dataset that was submitted.
                        If chkViewXML.Checked = True Then
                            ds_Gridview.WriteXml(Path.GetTempPath() & "\Billing.xml")
                        End If
                        SendOffBillingRecords(ds_Gridview)

                        If chkViewXML.Checked = True Then
                            System.Diagnostics.Process.Start(Path.GetTempPath() & "\Billing.xml")
                        End If

                    Catch exception As Exception
                        Throw exception
                    Finally

                    End Try

                Catch err1 As Exception
                    Throw err1
                Finally

                End Try
            Finally
            End Try
        End If
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Runs when the asynchronous AutoGenerateInvoices call finishes. Errors are shown unless the
    ''' message contains "Request timed out.", and those timeouts are ignored.
    ''' </summary>
    Private Sub AutoGenerateInvoicesCompletedHandler(ByVal sender As Object, ByVal e As ws_WCInternalService.AutoGenerateInvoicesCompletedEventArgs)
        If e.Error IsNot Nothing Then
            If Not e.Error.Message.Contains("Request timed out.") Then
                MessageBox.Show(e.Error.Message, "Auto Generate Invoices Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If
        
        ' Detaches this handler from the shared service instance so the next send, which attaches
        ' it again, does not cause it to run twice.
        RemoveHandler WC_ApplicationManager.ApplicationInstance.WCInternalService().AutoGenerateInvoicesCompleted, AddressOf AutoGenerateInvoicesCompletedHandler
    End Sub

    ''' <summary>
    ''' Starts the service call and returns at once. The confirmation message below appears before
    ''' the server finishes, and final results arrive by the email named in the message.
    ''' </summary>
    Private Sub SendOffBillingRecords(ByVal ds As DataSet)
        Try
            Dim r As New Random
            ' Random.Next(50) gives a value from 0 to 49, which is passed as the last argument of
            ' the service call.
            Dim v As Integer = r.Next(50)

            ' The handler must be attached before the asynchronous call starts so that a quick
            ' completion is not missed. The handler removes itself once it runs.
            AddHandler WC_ApplicationManager.ApplicationInstance.WCInternalService().AutoGenerateInvoicesCompleted, AddressOf AutoGenerateInvoicesCompletedHandler
            ' Sends the selected rows with the application's license key, catalog, user name and
            ' connection string. It also sends the form's batch number, invoice date, anchor
            ' month, apply year, the include-manual flag, and the memo, which is HTML-encoded.
            WC_ApplicationManager.ApplicationInstance.WCInternalService().AutoGenerateInvoicesAsync("evrator_request", ds, WC_ApplicationManager.ApplicationInstance.LicKey, WC_ApplicationManager.ApplicationInstance.InitialCatalog, txtEmail.Text, WC_ApplicationManager.ApplicationInstance.WC_Username, WC_ApplicationManager.ApplicationInstance.ConnectionString, txtCreationBatchNum.Text, dteInvoiceDatePicker.Value, CInt(Strings.Left(ddAnchorMonth.Text, 2).Trim), CInt(txtApplyYear.Text), System.Web.HttpUtility.HtmlEncode(txtMemo.Text.Trim), chkIncludeManual.Checked, v)
            MessageBox.Show("The Billing Items you selected are being processed.  An email will be sent to " & txtEmail.Text & " when they are complete.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Appends one created-invoice row. On first use, the target dataset is taken from the
    ''' DataSource of the dgInvoicesGenerated grid on a newly constructed results form. That
    ''' dataset's first table must have the five columns set below.
    ''' </summary>
    Public Sub InvoicesCreatedDatasetAddRow(ByVal ProfileName As String, ByVal RevenueItem As String, ByVal LineItemAmount As Double, ByVal InvoiceNum As Integer, ByVal ProfileID As Integer)
        If mds_InvoicesCreated Is Nothing Then
            Dim frmResults As New frmInvoicesAutoGenerateResults
            ' Only the dataset is kept; the form reference is dropped on the next line, so later
            ' calls reuse the same dataset.
            mds_InvoicesCreated = frmResults.dgInvoicesGenerated.DataSource
            frmResults = Nothing
        End If
        Dim dr As DataRow = mds_InvoicesCreated.Tables(0).NewRow()
        dr("ProfileName") = ProfileName
        dr("RevenueItem") = RevenueItem
        dr("LineItemAmount") = LineItemAmount
        dr("InvoiceNum") = InvoiceNum
        dr("ProfileID") = ProfileID
        mds_InvoicesCreated.Tables(0).Rows.Add(dr)
    End Sub

    ''' <summary>
    ''' Works like InvoicesCreatedDatasetAddRow, but its dataset comes from the dgManualHandling
    ''' grid and needs only name, item and ProfileID columns.
    ''' </summary>
    Public Sub InvoicesNotCreatedManualDatasetAddRow(ByVal ProfileName As String, ByVal RevenueItem As String, ByVal ProfileID As Integer)
        If mds_InvoicesNotCreatedManual Is Nothing Then
            Dim frmResults As New frmInvoicesAutoGenerateResults
            mds_InvoicesNotCreatedManual = frmResults.dgManualHandling.DataSource
            frmResults = Nothing
        End If
        Dim dr As DataRow = mds_InvoicesNotCreatedManual.Tables(0).NewRow()
        dr("ProfileName") = ProfileName
        dr("RevenueItem") = RevenueItem
        dr("ProfileID") = ProfileID
        mds_InvoicesNotCreatedManual.Tables(0).Rows.Add(dr)
    End Sub

    ''' <summary>
    ''' Same pattern, using the dgServicePeriod grid's dataset.
    ''' </summary>
    Public Sub InvoicesNotCreatedServicePeriodDatasetAddRow(ByVal ProfileName As String, ByVal RevenueItem As String, ByVal ProfileID As Integer)
        If mds_InvoicesNotCreatedServicePeriod Is Nothing Then
            Dim frmResults As New frmInvoicesAutoGenerateResults
            mds_InvoicesNotCreatedServicePeriod = frmResults.dgServicePeriod.DataSource
            frmResults = Nothing
        End If
        Dim dr As DataRow = mds_InvoicesNotCreatedServicePeriod.Tables(0).NewRow()
        dr("ProfileName") = ProfileName
        dr("RevenueItem") = RevenueItem
        dr("ProfileID") = ProfileID
        mds_InvoicesNotCreatedServicePeriod.Tables(0).Rows.Add(dr)
    End Sub

    ''' <summary>
    ''' Collects the ProfileIDs of the selected grid rows. If a profiles main form is already open,
    ''' they are added to it; otherwise a new profiles form is opened with a query for them.
    ''' </summary>
    Public Sub ViewProfiles()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim ProfilesSelected As Integer = 0
            ' Grows into an SQL list: selected IDs 5 and 7 give " (5,7)", with the closing
            ' parenthesis added only after at least one row was found.
            Dim tmbSQL As String = " ("
            Dim ar As ArrayList = New ArrayList
            For Each Datarow As Xceed.Grid.DataRow In dgInvoicesToCreate.DataRows
                If Datarow.IsSelected Then
                    ProfilesSelected += 1
                    ar.Add(Datarow.Cells("ProfileID").Value.ToString)
                    If ProfilesSelected = 1 Then
                        tmbSQL = tmbSQL & Datarow.Cells("ProfileID").Value.ToString
                    Else
                        tmbSQL = tmbSQL & "," & Datarow.Cells("ProfileID").Value.ToString
                    End If
                End If
            Next Datarow

            If ProfilesSelected = 0 Then
                MessageBox.Show("Please select 1 or more datarows in the grid", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                tmbSQL = tmbSQL & ")"

                If WC_WindowsFormApplication.ApplicationInstance.OpenForms("frmProfilesMain") IsNot Nothing Then
                    Dim igProfile As New IG_Profile
                    For Each prof As String In ar
                        ' Compares each entry with the first one, so the first ID, and any later
                        ' entry with the same value, is added with True and the rest with False.
                        If prof = ar(0).ToString Then
                            igProfile.AddMultipleProfilesToProfileMainForm_Add(CInt(prof), True, -1)
                        Else
                            igProfile.AddMultipleProfilesToProfileMainForm_Add(CInt(prof), False, -1)
                        End If
                    Next
                    ' Shows the open profiles form after all IDs have been added.
                    igProfile.AddMultipleProfilesToProfileMainFormShow(-1)

                Else
                    Dim frmMod As New frmProfilesMain
                    frmMod.MdiParent = Me.MdiParent
                    ' For IDs 5 and 7 this produces "Select * From Profile Where ProfileID in
                    ' (5,7)".
                    frmMod.txtSQLText.Text = "Select * From Profile Where ProfileID in " & tmbSQL
                    frmMod.WindowState = FormWindowState.Maximized
                    frmMod.ShowInSelvaTix()

                End If

            End If
        Catch ex As Exception
            Throw ex
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Removes the selected rows from the bound table. BillingIDs are collected first because
    ''' deleting while looping over the grid's DataRows would change the collection being looped
    ''' over.
    ''' </summary>
    Public Sub RemoveItems()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim Billingsselected As Integer = 0
            Dim ar As ArrayList = New ArrayList
            For Each Datarow As Xceed.Grid.DataRow In dgInvoicesToCreate.DataRows
                If Datarow.IsSelected Then
                    Billingsselected += 1
                    ar.Add(CType(Datarow.Cells("BillingID").Value, Integer))
                End If
            Next Datarow

            If Billingsselected = 0 Then
                MessageBox.Show("Please select 1 or more datarows in the grid", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.Cursor = Cursors.Default
                Exit Sub
            End If

            For Each BillingID As Integer In ar
                ' Delete followed by AcceptChanges removes the row from the table right away, so
                ' Rows.Count shrinks. Exit For leaves the loop before the index range fixed at
                ' loop start can run past the end. Only the first row with a given BillingID is
                ' removed.
                For rows As Integer = 0 To DsBillingsAndProfiles1.Tables(0).Rows.Count - 1
                    If CInt(DsBillingsAndProfiles1.Tables(0).Rows(rows)("BillingID")) = BillingID Then
                        DsBillingsAndProfiles1.Tables(0).Rows(rows).Delete()
                        DsBillingsAndProfiles1.Tables(0).AcceptChanges()
                        Exit For
                    End If
                Next
            Next

        Catch ex As Exception
            Throw ex
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Same removal as RemoveItems, but rows are chosen by their BillManually cell, whether or not
    ''' they are selected.
    ''' </summary>
    Public Sub RemoveAllBillManuallyItems()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim Billingsselected As Integer = 0
            Dim ar As ArrayList = New ArrayList
            For Each Datarow As Xceed.Grid.DataRow In dgInvoicesToCreate.DataRows
                If CType(Datarow.Cells("BillManually").Value, Boolean) Then
                    Billingsselected += 1
                    ar.Add(CType(Datarow.Cells("BillingID").Value, Integer))
                End If
            Next Datarow

            If Billingsselected = 0 Then
                MessageBox.Show("There are no Bill Manually Items to remove", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.Cursor = Cursors.Default
                Exit Sub
            End If

            For Each BillingID As Integer In ar
                For rows As Integer = 0 To DsBillingsAndProfiles1.Tables(0).Rows.Count - 1
                    If CInt(DsBillingsAndProfiles1.Tables(0).Rows(rows)("BillingID")) = BillingID Then
                        DsBillingsAndProfiles1.Tables(0).Rows(rows).Delete()
                        DsBillingsAndProfiles1.Tables(0).AcceptChanges()
                        Exit For
                    End If
                Next
            Next

        Catch ex As Exception
            Throw ex
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Lists every grid row's ProfileID, selected or not. It also lists the BillingIDs of rows
    ''' flagged BillManually. It counts the matching profiles and opens the profiles form only if
    ''' the count is not zero.
    ''' </summary>
    Public Sub ViewAllBillManuallyProfiles()
        Me.Cursor = Cursors.WaitCursor
        Try
            If dgInvoicesToCreate.DataRows.Count > 0 Then
                Dim billingsselected As Integer = 0
                Dim ProfilesSelected As Integer = 0
                Dim tmbSQLProfiles As String = ""
                Dim tmbSQLBillingItems As String = ""
                For Each Datarow As Xceed.Grid.DataRow In dgInvoicesToCreate.DataRows
                    ProfilesSelected += 1
                    If ProfilesSelected = 1 Then
                        tmbSQLProfiles = tmbSQLProfiles & Datarow.Cells("ProfileID").Value.ToString
                    Else
                        tmbSQLProfiles = tmbSQLProfiles & "," & Datarow.Cells("ProfileID").Value.ToString
                    End If
                    If CType(Datarow.Cells("BillManually").Value, Boolean) Then
                        billingsselected += 1
                        If billingsselected = 1 Then
                            tmbSQLBillingItems = tmbSQLBillingItems & Datarow.Cells("BillingID").Value.ToString
                        Else
                            tmbSQLBillingItems = tmbSQLBillingItems & ", " & Datarow.Cells("BillingID").Value.ToString
                        End If
                        billingsselected += 1
                    End If
                Next Datarow

                ' For example, profiles 5 and 7 with manual billing 12 give " Where
                ' (Profile.ProfileID in (5,7) AND Profile.BillManually = 1) or Profile.ProfileID
                ' in (Select Billing.ProfileID From Billing Where Billing.BillingID in (12) AND
                ' Billing.BillManually = 1)".
                Dim WhereClause As String = " Where "
                If tmbSQLProfiles <> "" Then
                    tmbSQLProfiles = "(" & tmbSQLProfiles & ")"
                    WhereClause = WhereClause & " (Profile.ProfileID in " & tmbSQLProfiles & " AND Profile.BillManually = 1)"
                End If

                If tmbSQLBillingItems <> "" Then
                    tmbSQLBillingItems = "(" & tmbSQLBillingItems & ")"
                    WhereClause = WhereClause & " or Profile.ProfileID in (Select Billing.ProfileID From Billing Where Billing.BillingID in " & tmbSQLBillingItems & " AND Billing.BillManually = 1)"
                End If

                ' Because of the outer join, a profile is counted once for each of its billing
                ' rows. The total is only compared with zero.
                SqlCommand1.CommandText = "Select count(Profile.ProfileID) from Profile Left Outer Join Billing ON Profile.ProfileID = Billing.ProfileID" & WhereClause
                SqlConnection1.Open()
                Dim total As Integer = CInt(SqlCommand1.ExecuteScalar)
                SqlConnection1.Close()
                If total = 0 Then
                    MessageBox.Show("There are no Bill Manually Items", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    tmbSQLProfiles = tmbSQLProfiles & ")"

                    Dim frmMod As New frmProfilesMain
                    frmMod.MdiParent = Me.MdiParent
                    ' The form receives the same WHERE clause that the count used.
                    frmMod.txtSQLText.Text = "Select * from Profile " & WhereClause
                    frmMod.WindowState = FormWindowState.Maximized
                    frmMod.ShowInSelvaTix()
                End If
            End If
        Catch ex As Exception
            Throw ex
        End Try
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Opens the selected-billing-items report for every BillingID in the grid, not just the
    ''' selected rows. Its filter is in the report engine's formula syntax, with the IDs inside
    ''' square brackets.
    ''' </summary>
    Public Sub GetManualBillingReport()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim al As New ArrayList
            For Each Row As Xceed.Grid.DataRow In Me.dgInvoicesToCreate.DataRows
                al.Add(CType(Row.Cells("BillingID").Value, Integer))
            Next
            Dim billingsselected As Integer = 0
            Dim billingIDs As String = ""
            Dim myLoopResult As Integer
            For Each myLoopResult In al
                billingsselected = billingsselected + 1
                If billingsselected = 1 Then
                    billingIDs = billingIDs & myLoopResult.ToString
                Else
                    billingIDs = billingIDs & "," & myLoopResult.ToString
                End If
            Next
            Dim rptPath As String = "/Reports/private_Revenue_SelectedlBillingItems.rpt"
            ' With IDs 12 and 14, both bracketed lists read "[12,14]". A row then matches if its
            ' billing or its profile is marked BillManually.
            Dim where_clause As String = "({Billing.BillingID} in [" & billingIDs & "] AND {Billing.BillManually} = True) OR ({Billing.BillingID} in [" & billingIDs & "] AND {Profile.BillManually}) = true"
            Call WC_WindowsFormApplication.GetWPFCommandObject.Report_ViewReport(rptPath, where_clause)

        Catch ex As Exception
            Throw ex
        End Try
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Same report, limited to the selected rows' BillingIDs. If nothing is selected, a message is
    ''' shown and no report opens.
    ''' </summary>
    Public Sub GetSelectedBillingItemsReport()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim al As New ArrayList
            For Each Datarow As Xceed.Grid.DataRow In dgInvoicesToCreate.DataRows
                If Datarow.IsSelected Then
                    al.Add(CType(Datarow.Cells("BillingID").Value, Integer))
                End If
            Next
            Dim billingsselected As Integer = 0
            Dim billingIDs As String = ""
            Dim myLoopResult As Integer
            For Each myLoopResult In al
                billingsselected = billingsselected + 1
                If billingsselected = 1 Then
                    billingIDs = billingIDs & myLoopResult.ToString
                Else
                    billingIDs = billingIDs & "," & myLoopResult.ToString
                End If
            Next
            If billingsselected = 0 Then
                MessageBox.Show("There are no Selected Billing Items toShow", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                Dim rptPath As String = "/Reports/private_Revenue_SelectedlBillingItems.rpt"
                Dim where_clause As String = "{Billing.BillingID} in [" & billingIDs & "]"
                Call WC_WindowsFormApplication.GetWPFCommandObject.Report_ViewReport(rptPath, where_clause)
            End If

        Catch ex As Exception
            Throw ex
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Context-menu entry that opens the selected rows' profiles.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        ViewProfiles()
    End Sub

    ''' <summary>
    ''' Context-menu entry that removes the selected rows from the list that will be generated.
    ''' </summary>
    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        RemoveItems()
    End Sub
End Class
