' Computes aggregate statistics (sum, average, count, maximum, minimum, standard deviation,
' variance) over billing, referral or profile columns in SQL Server, optionally limited to chosen
' profile and billing IDs, and appends each result as a row in the results grid. On load two
' dataset tables are filled with display text and SQL text pairs that back the two drop-downs. On
' calculate, the field's display text picks one of three query builders, which insert the selected
' operation and field text into the SQL and call the ID clause builders. Those builders add their
' parameters to the shared SqlCommand1, so its parameters must be cleared before each query is
' built and executed. The ID lists are filled through the browser forms opened from this form.
Imports System.Data.SqlClient

Public Class frmSummaryStatistics
    Inherits WC_WindowsForm

    Private Sub frmSummaryStatistics_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        'Setup any defaults beyound what just gets show on screen.
        GetSetUp()
    End Sub

    Private Sub frmSummaryStatistics_Close(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles Me.Closed
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Applies the shared form defaults, then fills both drop-down source tables before the user
    ''' can pick an operation or field.
    ''' </summary>
    Private Sub GetSetUp()

        Dim clsSetup As New FormSetUp()
        clsSetup.ApplyDefaults(Me)

        'Get Summary Operations
        GetSummaryOperations()

        'Get Fields To Calculate
        GetFieldsToCalculate()

    End Sub

    Private Sub cmdCalculate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCalculate.Click

        CalculateStats()

    End Sub

    ''' <summary>
    ''' Runs one query for the current selection, or seven queries when "Calculate All Functions" is
    ''' chosen, adding one grid row per query.
    ''' </summary>
    Private Sub CalculateStats()

        Try

            ' With Start and Stop both 0 the loop runs once, using whatever operation is selected.
            Dim Start As Integer = 0
            Dim Stop_Renamed As Integer = 0
            Dim blnAllFunctions As Boolean = False

            'If they want to calculate all functions, it will start at index 0 and go up until the item before the calculate all functions item in the list.
            If ddSummaryOperation.Text = "Calculate All Functions" Then
                ' With the eight operation rows, Stop is 6, so indexes 0 to 6 (SUM through VAR)
                ' run and the "CALCAll" row at index 7 is never sent as SQL.
                Stop_Renamed = ddSummaryOperation.Items.Count - 2
                blnAllFunctions = True
            End If

            While Start <= Stop_Renamed
                If blnAllFunctions Then
                    ' Selecting each operation in turn makes Text and SelectedValue below return
                    ' that operation, and DoEvents lets the drop-down repaint during the loop.
                    ddSummaryOperation.SelectedIndex = Start
                    Application.DoEvents()
                End If

                Dim strSql As String = ""
                Dim strResult As String = ""
                Dim strFieldText As String = ddFieldToCalculate.Text
                Dim strFieldValue As String = ddFieldToCalculate.SelectedValue.ToString
                Dim strSummaryText As String = ddSummaryOperation.Text
                Dim strSummaryValue As String = ddSummaryOperation.SelectedValue.ToString

                ' The ID clause builders restart their parameter names at @ProfileID0 and
                ' @BillingID0 on every pass, so the previous pass's parameters must be removed
                ' first.
                SqlCommand1.Parameters.Clear()

                ' These display texts must match the rows built in GetFieldsToCalculate; only
                ' billing fields get the billing query and the billing ID filter.
                If strFieldText = "Billing Yearly Amount" Or _
                   strFieldText = "Billing Cycle Amount" Or _
                   strFieldText = "Billing Cycle Quantity" Then
                    strSql = GetBillingSQL(strSummaryValue, strFieldValue)

                ElseIf strFieldText = "Referrals" Then
                    strSql = GetReferralsSQL(strSummaryValue, strFieldValue)
                Else
                    ' Employee fields fall through to the profile query, so
                    ' "EmployeesFT+EmployeesPT" becomes SUM(EmployeesFT+EmployeesPT) when Sum is
                    ' chosen.
                    strSql = GetProfileFieldSQL(strSummaryValue, strFieldValue)
                End If

                SqlCommand1.CommandText = strSql
                SqlConnection1.Open()
                Dim MyReader2 As SqlDataReader = SqlCommand1.ExecuteReader()

                ' The aggregate query returns one row, and ISNULL turns an empty match into 0,
                ' shown as "0.00"; a count of 12 shows as "12.00".
                While MyReader2.Read()
                    strResult = Format(CDbl(MyReader2.Item(0)), "0.00")
                End While

                'Clean up the reader
                MyReader2.Close()
                'Close the Connection - I had no more need of it
                SqlConnection1.Close()

                'Add Result to Result Grid
                Dim aDataRow As New Xceed.Grid.DataRow()
                aDataRow = Me.dgResults.DataRows.AddNew()
                aDataRow.BeginEdit()
                aDataRow.Cells(0).Value = strSummaryText
                aDataRow.Cells(1).Value = strResult
                aDataRow.EndEdit()

                Start += 1
            End While

            ' Puts the selection back on "Calculate All Functions" so a second click repeats the
            ' full run.
            If blnAllFunctions Then _
                ddSummaryOperation.SelectedIndex = ddSummaryOperation.Items.Count - 1

        Catch ex As Exception

            Throw (ex)

        Finally

            ' Closes the connection when an exception skipped the normal close inside the loop.
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()

        End Try
    End Sub

    Private Sub GetSummaryOperations()

        Try


            ' Column 0 is the text shown to the user and column 1 is inserted directly into the
            ' SQL as the aggregate function name.
            Dim drAVG As DataRow = Me.dsSummaryOperations.Tables(0).NewRow
            'Populate Row 1
            drAVG(0) = "Total (Sum)"
            drAVG(1) = "SUM"

            Dim drAVGARG As DataRow = Me.dsSummaryOperations.Tables(0).NewRow
            drAVGARG(0) = "Average"
            drAVGARG(1) = "AVG"


            Dim drCount As DataRow = Me.dsSummaryOperations.Tables(0).NewRow
            drCount(0) = "Count"
            drCount(1) = "COUNT"

            Dim drMax As DataRow = Me.dsSummaryOperations.Tables(0).NewRow
            drMax(0) = "Maximum Value"
            drMax(1) = "MAX"

            Dim drMin As DataRow = Me.dsSummaryOperations.Tables(0).NewRow
            drMin(0) = "Minimum Value"
            drMin(1) = "MIN"

            Dim drStdev As DataRow = Me.dsSummaryOperations.Tables(0).NewRow
            drStdev(0) = "Standard Deviation"
            drStdev(1) = "STDEV"

            Dim drVar As DataRow = Me.dsSummaryOperations.Tables(0).NewRow
            drVar(0) = "Variance"
            drVar(1) = "VAR"

            ' This row must be added last: CalculateStats runs every index below Count - 1 and
            ' then reselects Count - 1.
            Dim drAllFunctions As DataRow = Me.dsSummaryOperations.Tables(0).NewRow
            drAllFunctions(0) = "Calculate All Functions"
            drAllFunctions(1) = "CALCAll"

            Me.dsSummaryOperations.Tables(0).Rows.Add(drAVG)
            Me.dsSummaryOperations.Tables(0).Rows.Add(drAVGARG)
            Me.dsSummaryOperations.Tables(0).Rows.Add(drCount)
            Me.dsSummaryOperations.Tables(0).Rows.Add(drMax)
            Me.dsSummaryOperations.Tables(0).Rows.Add(drMin)
            Me.dsSummaryOperations.Tables(0).Rows.Add(drStdev)
            Me.dsSummaryOperations.Tables(0).Rows.Add(drVar)
            Me.dsSummaryOperations.Tables(0).Rows.Add(drAllFunctions)

        Catch ex As Exception

            Throw (ex)

        End Try
    End Sub

    Private Sub GetFieldsToCalculate()

        Try


            ' Column 1 is a column name or expression inserted inside the aggregate call; column 0
            ' is matched by literal text in CalculateStats and the field selection handler.
            Dim drBill As DataRow = Me.dsFieldsToCalculate.Tables(0).NewRow
            'Populate Row 1
            drBill(0) = "Billing Yearly Amount"
            drBill(1) = "YearlyAmount"

            Dim drBillCycleAmount As DataRow = Me.dsFieldsToCalculate.Tables(0).NewRow
            drBillCycleAmount(0) = "Billing Cycle Amount"
            drBillCycleAmount(1) = "AmountPerCycle"

            Dim drBillQty As DataRow = Me.dsFieldsToCalculate.Tables(0).NewRow
            drBillQty(0) = "Billing Cycle Quantity"
            drBillQty(1) = "Quantity"

            Dim drEmp As DataRow = Me.dsFieldsToCalculate.Tables(0).NewRow
            drEmp(0) = "Employees"
            drEmp(1) = "EmployeesFT+EmployeesPT"

            Dim drEmpFT As DataRow = Me.dsFieldsToCalculate.Tables(0).NewRow
            drEmpFT(0) = "Employees Full-Time"
            drEmpFT(1) = "EmployeesFT"

            Dim drEmpPT As DataRow = Me.dsFieldsToCalculate.Tables(0).NewRow
            drEmpPT(0) = "Employees Part-Time"
            drEmpPT(1) = "EmployeesPT"

            Dim drReferrals As DataRow = Me.dsFieldsToCalculate.Tables(0).NewRow
            drReferrals(0) = "Referrals"
            drReferrals(1) = "ReferralID"

            Me.dsFieldsToCalculate.Tables(0).Rows.Add(drBill)
            Me.dsFieldsToCalculate.Tables(0).Rows.Add(drBillCycleAmount)
            Me.dsFieldsToCalculate.Tables(0).Rows.Add(drBillQty)
            ' Referrals is added fourth, so the drop-down order differs from the order in which
            ' the rows are declared above.
            Me.dsFieldsToCalculate.Tables(0).Rows.Add(drReferrals)
            Me.dsFieldsToCalculate.Tables(0).Rows.Add(drEmp)
            Me.dsFieldsToCalculate.Tables(0).Rows.Add(drEmpFT)
            Me.dsFieldsToCalculate.Tables(0).Rows.Add(drEmpPT)


        Catch ex As Exception

            Throw (ex)

        End Try

    End Sub

    Private Function GetBillingSQL(Operation As String, Field As String) As String
        Try
            ' Limits the data to active profiles, dues-type revenue items and active billing rows
            ' that either never expire or expire after the current server time, then appends the
            ' optional profile and billing ID filters.
            Dim strSql As String = "Select ISNULL(" & Operation & "(" & Field & "), 0) From Billing " _
            & "Inner Join RevenueItems On Billing.ItemNum = RevenueItems.ItemNum " _
            & "Inner Join Profile On Profile.ProfileID = Billing.ProfileID " _
            & "Where Profile.Inactive = 0 " _
            & "And RevenueItems.DuesType = 1 " _
            & "And Billing.Inactive = 0 " _
            & "And (Billing.BillingExpires = 0 Or (Billing.BillingExpires = 1 and Billing.BillingExpireDate > GetDate()))" _
            & GetProfileIDWhereClause() _
            & GetBillingIDWhereClause()

            Return strSql

        Catch ex As Exception

            Throw (ex)

        End Try
    End Function

    Private Function GetReferralsSQL(Operation As String, Field As String) As String
        Try
            ' Only the profile ID filter applies here; billing IDs are not used for referrals.
            Dim strSql As String = "Select ISNULL(" & Operation & "(" & Field & "),0) From MemberReferrals " _
            & "Inner Join Profile On Profile.ProfileID = MemberReferrals.ProfileID " _
            & "Where Profile.Inactive = 0 " _
            & GetProfileIDWhereClause()

            Return strSql

        Catch ex As Exception

            Throw (ex)

        End Try
    End Function

    Private Function GetProfileFieldSQL(Operation As String, Field As String) As String
        Try
            Dim strSql As String = "Select ISNULL(" & Operation & "(" & Field & "),0) From Profile " _
            & "Where Profile.Inactive = 0 " _
            & GetProfileIDWhereClause()

            Return strSql

        Catch ex As Exception

            Throw (ex)

        End Try
    End Function

    Private Function GetProfileIDWhereClause() As String
        Try
            Dim strWhereClause As String = ""
            Dim strProfileID As String
            Dim intParam As Integer = 0

            If Me.lstProfileIDs.Items.Count > 0 Then

                ' Each list item is read as a String by the loop variable.
                For Each strProfileID In lstProfileIDs.Items
                    Dim strParamName As String = "@ProfileID" & intParam
                    SqlCommand1.Parameters.AddWithValue(strParamName, strProfileID)
                    intParam += 1
                    If strWhereClause = "" Then
                        strWhereClause = " And Profile.ProfileID IN(" & strParamName
                    Else
                        strWhereClause = strWhereClause & "," & strParamName
                    End If
                Next
                strWhereClause = strWhereClause & ")"
            End If
            Return strWhereClause

        Catch ex As Exception

            Throw (ex)

        End Try
    End Function

    Private Function GetBillingIDWhereClause() As String
        Try
            Dim strWhereClause As String = ""
            Dim strBillingID As String
            Dim intParam As Integer = 0

            If Me.lstBillingIDs.Items.Count > 0 Then

                For Each strBillingID In lstBillingIDs.Items
                    Dim strParamName As String = "@BillingID" & intParam
                    SqlCommand1.Parameters.AddWithValue(strParamName, strBillingID)
                    intParam += 1
                    If strWhereClause = "" Then
                        strWhereClause = " And Billing.BillingID IN(" & strParamName
                    Else
                        strWhereClause = strWhereClause & "," & strParamName
                    End If
                Next
                strWhereClause = strWhereClause & ")"
            End If
            Return strWhereClause

        Catch ex As Exception

            Throw (ex)

        End Try
    End Function

    ''' <summary>
    ''' Opens the profile browser maximised inside the same MDI parent, passing this form's name,
    ''' the lstProfileIDs control name as its target and permission to return several profiles.
    ''' </summary>
    Private Sub cmdSelectProfiles_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelectProfiles.Click

        Me.Cursor = Cursors.WaitCursor

        Dim frmProfileBrowser As New frmProfilesBrowser

        frmProfileBrowser.MdiParent = Me.ParentForm
        frmProfileBrowser.WindowState = FormWindowState.Maximized
        frmProfileBrowser.CallingFormsName = "frmSummaryStatistics"
        frmProfileBrowser.CallingFormsControlToPopulate = "lstProfileIDs"
        frmProfileBrowser.MultipleProfilesToReturn = True
        frmProfileBrowser.ShowInSelvaTix()

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Clears all results from the grid; the ID lists and drop-down selections are left unchanged.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click

        Try

            Me.dgResults.DataRows.Clear()

        Catch ex As Exception

            Throw (ex)

        End Try
    End Sub


    ''' <summary>
    ''' Opens the billing browser the same way, but passes only this form's name and no target
    ''' control name.
    ''' </summary>
    Private Sub cmdSelectBillingItems_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelectBillingItems.Click

        Me.Cursor = Cursors.WaitCursor

        Dim frmBi As New frmBillingBrowser
        frmBi.MdiParent = Me.ParentForm
        frmBi.WindowState = FormWindowState.Maximized
        frmBi.CallingFormsName = "frmSummaryStatistics"
        frmBi.ShowInSelvaTix()

        Me.Cursor = Cursors.Default
    End Sub


    ''' <summary>
    ''' The billing item selector is enabled only for the three billing fields, because only the
    ''' billing query applies the billing ID filter.
    ''' </summary>
    Private Sub ddddFieldToCalculate_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddFieldToCalculate.SelectedIndexChanged

        Dim strText As String = ddFieldToCalculate.Text
        If strText = "Billing Yearly Amount" Or
           strText = "Billing Cycle Amount" Or
           strText = "Billing Cycle Quantity" Then
            cmdSelectBillingItems.Enabled = True
        Else
            cmdSelectBillingItems.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Writes the current result grid rows to a spreadsheet file through IG_ExcelExport.
    ''' </summary>
    Private Sub cmdExcelExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExcelExport.Click
        Dim clsResource As New IG_ExcelExport

        clsResource.CreateExcelFileFromXceedGrid(dgResults)
        clsResource = Nothing

    End Sub
End Class
