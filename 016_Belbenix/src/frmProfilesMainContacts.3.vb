' Handles the sales opportunity and contact lists shown for one profile, whose ID comes from the
' shared field mint_ProfileID. GetSalesOpportunities refills DsProfileSalesOpportunity1, and the
' menu handlers read the selected rows' SalesID or ContactId cells in the dgSalesOpportunities and
' dgContacts grids to decide what to open. Selected IDs leave the form in three ways: as text
' written into another form's text boxes before it is shown, as an SQL IN list handed to a list
' form, or as filter entries passed to the report viewer. After the close-date dialog returns OK,
' the opportunities are reloaded so they show the saved dates. The next-contact date picker writes
' its value back into the matching row of the profile list held by the open frmProfilesMain form.
Option Explicit On 

Imports System.Windows.Forms
Imports Xceed.Grid
Imports System.Collections
Imports System.Text
Imports Belbenix.WC_WindowsFormApplication

Partial Public Class frmProfilesMainContacts
    Inherits WC_WindowsForm

#Region "Sales Opportunity Maint"

    ''' <summary>
    ''' Reloads the sales opportunities for the current profile; the left outer joins keep an
    ''' opportunity even when it has no revenue item, working-with or referred-by profile, or
    ''' assigned user, and those joined columns then come back as DBNull.
    ''' </summary>
    Private Sub GetSalesOpportunities()
        'ADO.NET Version
        'Gets all Sales Opportunities       
        Try
            ' Clearing first means rows from an earlier load do not remain alongside the newly
            ' filled ones.
            DsProfileSalesOpportunity1.Clear()
            Dim mobj_Data As IG_Data = New IG_Data("")
            Dim strSQL As String
            ' Profile is joined twice under the aliases Profile1 and Profile2 so the ASF of both
            ' the working-with and the referred-by profile can appear in one row under distinct
            ' column names.
            strSQL = "SELECT RevenueItems.ItemName, Profile1.ASF AS WorkingWithASF, Profile2.ASF AS ReferredByASF, " & _
                            "Users.UserName, SalesOpportunity.SalesID, SalesOpportunity.* FROM SalesOpportunity " & _
                            "LEFT OUTER JOIN RevenueItems ON SalesOpportunity.ItemNum = RevenueItems.ItemNum " & _
                            "LEFT OUTER JOIN Profile Profile1 ON SalesOpportunity.WorkingWithProfileID = Profile1.ProfileId " & _
                            "LEFT OUTER JOIN Profile Profile2 ON SalesOpportunity.ReferredByProfileID = Profile2.ProfileId " & _
                            "LEFT OUTER JOIN Users ON SalesOpportunity.AssignedTo = Users.UserNum " & _
                            "WHERE SalesOpportunity.ProfileID = " & mint_ProfileID.ToString

            ' Only the first table of the dataset is filled.
            mobj_Data.GetDataAdapter(strSQL, Nothing, Nothing, CommandType.Text, Nothing).Fill(DsProfileSalesOpportunity1.Tables(0))
            mobj_Data.Dispose()
        Catch ex As Exception
            ' Any failure is passed on, so the caller's own handler decides how it is reported.
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Counts the selected opportunities; with none selected the ID stays 0, and with exactly one
    ''' it holds that row's SalesID, so selecting the row with SalesID 57 passes "57" to the insert
    ''' form.
    ''' </summary>
    Private Sub MenuItem40_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem40.Click
        'Called to Add a Sales Opportunity to a Contact
        Dim objRow As Xceed.Grid.DataRow
        Dim intNumberOfSalesOpportunitys As Integer = 0
        Dim lngSalesOpportunityID As Integer = 0

        For Each objRow In dgSalesOpportunities.DataRows
            If objRow.IsSelected Then
                ' Each selected row overwrites the ID, so with several selected only the last
                ' would remain, which is why the count is checked below.
                lngSalesOpportunityID = CType(CType(objRow, Xceed.Grid.CellRow).Cells("SalesID").Value, Integer)
                intNumberOfSalesOpportunitys += 1
            End If
        Next

        ' Two or more selections stop here with a message; zero or one go on to open the insert
        ' form.
        If intNumberOfSalesOpportunitys > 1 Then
            MessageBox.Show("Please select only 1 Sales Opportunity", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            'USE CROSS THREAD (WPF) BELBENIX CONTROL -------------------------------------------------------
            Me.Cursor = Cursors.WaitCursor

            Dim frm As New frmContactsInsert
            'Using cross thread (WPF) Belbenix control - ProfileID / SalesID combination used to insert is passed through the form's text boxes.
            frm.MdiParent = WC_WindowsFormApplication.ApplicationInstance.OpenForms("frmMain")
            frm.WindowState = Windows.Forms.FormWindowState.Maximized
            ' The profile and sales IDs are written into the insert form's text boxes before it is
            ' shown, which is how that form receives them.
            frm.txtProfileID.Text = mint_ProfileID.ToString()
            frm.txtSalesID.Text = lngSalesOpportunityID.ToString()
            frm.ShowInSelvaTix()

            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Builds the report arguments: a parameter named "Revenue Items" whose values are the names of
    ''' all active revenue items in alphabetical order, plus a list of filters.
    ''' </summary>
    Private Sub lnkProposal_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkProposal.LinkClicked
        'Called to Print the Sales Proposal Report
        'Sales Proposal Crystal Reports Section

        Try
            'Adding crystal report print function

            Dim mobj_DataRevenue As ArrayList = New ArrayList
            Dim strSQL As String
            strSQL = "Select ItemName From RevenueItems Where Inactive = 0 Order By ItemName ASC"
            Dim mobj_Data As IG_Data = New IG_Data("")

            ' Reads the names one at a time through the data reader; the reader is closed before
            ' the data object is disposed.
            mobj_Data.OpenDataReader(strSQL)
            Do While mobj_Data.DataReader.Read
                mobj_DataRevenue.Add(mobj_Data.DataReader.GetString(0))
            Loop
            mobj_Data.CloseDataReader()
            mobj_Data.Dispose()

            Dim strReportFile As String = "/Reports/Sales_Proposal.rpt"
            Dim parameterfields As New ArrayList

            parameterfields.Add("Revenue Items")
            parameterfields.Add(mobj_DataRevenue)

            'Build GroupFilter area
            Dim TableFilters As New ArrayList
            ' Each filter is a three-element array of field name, an empty middle entry and a
            ' value; the first one always names ProfileID with the current profile's ID.
            Dim Fields(2) As Object
            Fields(0) = "ProfileID"
            Fields(1) = ""
            Fields(2) = mint_ProfileID
            TableFilters.Add(Fields)

            Dim blnOkToPrint As Boolean = False
            Dim objRow As Xceed.Grid.DataRow
            ' One SalesID filter is appended per selected row, so selecting rows 12 and 15 for
            ' profile 4 gives three filters: ProfileID 4, SalesID 12, SalesID 15.
            For Each objRow In dgSalesOpportunities.DataRows
                If objRow.IsSelected Then
                    blnOkToPrint = True
                    Dim Fields2(2) As Object
                    Fields2(0) = "SalesID"
                    Fields2(1) = ""
                    Fields2(2) = CType(CType(objRow, Xceed.Grid.CellRow).Cells("SalesID").Value, Integer)
                    TableFilters.Add(Fields2)
                End If
            Next

            ' The report is shown only when at least one opportunity is selected; otherwise the
            ' user gets a message and nothing is printed.
            If blnOkToPrint Then
                WC_WindowsFormApplication.GetWPFCommandObject().Report_ViewReport(strReportFile, TableFilters, parameterfields.ToArray)
            Else
                MessageBox.Show("There are no Sales Opportunities Selected.")
            End If
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            ' Errors are recorded through IG_Error with the time, user, database, stack trace,
            ' message, any inner exception and this form's name, then shown, and are not rethrown.
            Dim ie As New IG_Error
            ie.ErrorDate = Date.Now.ToString
            ie.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            ie.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            ie.StackTrace = ex.StackTrace
            ie.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                ie.InnerException = ex.InnerException.ToString
            End If
            ie.FormName = Me.Name
            ie.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' The cursor is set before the Try and reset after it, so it returns to normal whether the
    ''' dialog succeeds or an error is caught.
    ''' </summary>
    Private Sub MenuItem68_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem68.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            'Change the Estimated Close Date of the selected Sales Opportunities
            Dim SalesOpportunityChangedCloseDateDialog As New frmSalesOpportunityChangeEstimatedCloseDateDialog
            Dim objRow As Xceed.Grid.DataRow
            For Each objRow In dgSalesOpportunities.DataRows
                If objRow.IsSelected Then
                    ' Every selected row's SalesID is handed to the dialog before it is shown;
                    ' with none selected the dialog still opens with no IDs added.
                    SalesOpportunityChangedCloseDateDialog.AddSalesID(CType(CType(objRow, Xceed.Grid.CellRow).Cells("SalesID").Value, Integer))
                End If
            Next
            ' Only an OK result reloads the opportunities from the database so they show the
            ' changed close dates; cancelling leaves the grid as it was.
            If SalesOpportunityChangedCloseDateDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                GetSalesOpportunities()
                MessageBox.Show("Changes Saved.")
            End If
        Catch ex As Exception
            Dim ie As New IG_Error
            ie.ErrorDate = Date.Now.ToString
            ie.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            ie.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            ie.StackTrace = ex.StackTrace
            ie.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                ie.InnerException = ex.InnerException.ToString
            End If
            ie.FormName = Me.Name
            ie.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Exports whatever the contacts grid holds; the sales opportunity button below does the same
    ''' for its own grid.
    ''' </summary>
    Private Sub cmdExcelContacts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExcelContacts.Click
        Dim obj_Export As New IG_ExcelExport
        obj_Export.CreateExcelFileFromXceedGrid(dgContacts)
        obj_Export = Nothing
    End Sub

    Private Sub cmdExcelSalesOpportunity_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExcelSalesOpportunity.Click
        Dim obj_Export As New IG_ExcelExport
        obj_Export.CreateExcelFileFromXceedGrid(dgSalesOpportunities)
        obj_Export = Nothing
    End Sub

#End Region

    ''' <summary>
    ''' Opens the insert form with only the profile ID filled in, unlike the earlier handler that
    ''' also passes a SalesID.
    ''' </summary>
    Private Sub MenuItem14_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem14.Click
        'Adds a new Sales Opportunity entry
        Dim frm As New frmSalesOpportunityInsert
        frm.MdiParent = WC_WindowsFormApplication.ApplicationInstance.OpenForms("frmMain")
        frm.WindowState = Windows.Forms.FormWindowState.Maximized
        frm.txtProfileID.Text = mint_ProfileID.ToString()
        frm.ShowInSelvaTix()
    End Sub

    ''' <summary>
    ''' Does nothing when the dataset has no rows or no row is selected.
    ''' </summary>
    Private Sub MenuItem16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem16.Click
        'Called to display the details of a highlighted Sales Opportunity Or opportunities
        Try
            Dim intA As Integer
            Dim strSalesOpportunityIds As String

            If DsProfileSalesOpportunity1.Tables(0).Rows.Count > 0 Then
                intA = 0 : strSalesOpportunityIds = ""
                ' Builds a parenthesised, comma-separated ID list from the selected rows in grid
                ' order, so selected SalesIDs 3 and 9 give "(3,9)".
                Do Until intA > dgSalesOpportunities.DataRows.Count - 1
                    If dgSalesOpportunities.DataRows(intA).IsSelected Then
                        If strSalesOpportunityIds = "" Then
                            strSalesOpportunityIds = "(" & CType(CType(dgSalesOpportunities.DataRows(intA), Xceed.Grid.CellRow).Cells("SalesID").Value, Integer).ToString
                        Else
                            strSalesOpportunityIds = strSalesOpportunityIds & "," & CType(CType(dgSalesOpportunities.DataRows(intA), Xceed.Grid.CellRow).Cells("SalesID").Value, Integer).ToString
                        End If
                    End If
                    intA = intA + 1
                Loop

                If strSalesOpportunityIds <> "" Then
                    ' The closing parenthesis is added only once the list is known to be
                    ' non-empty, so the IN clause is never "()".
                    strSalesOpportunityIds = strSalesOpportunityIds & ")"

                    Dim frm As New frmSalesOpportunityMain
                    frm.MdiParent = WC_WindowsFormApplication.ApplicationInstance.OpenForms("frmMain")
                    frm.WindowState = Windows.Forms.FormWindowState.Maximized
                    ' The list form receives the query text through its SQL property rather than
                    ' the IDs themselves.
                    frm.SQL = "Select * From SalesOpportunity Where SalesID IN " & strSalesOpportunityIds
                    frm.ShowInSelvaTix()
                End If
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub MenuItem17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem17.Click
        'Called to Add a contact to the Contact file
        Me.Cursor = Cursors.WaitCursor
        Dim frm As New frmContactsInsert
        frm.MdiParent = WC_WindowsFormApplication.ApplicationInstance.OpenForms("frmMain")
        frm.WindowState = Windows.Forms.FormWindowState.Maximized
        frm.txtProfileID.Text = mint_ProfileID.ToString()
        frm.ShowInSelvaTix()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Checks that the contacts dataset has rows, gathers the selected ContactId values as strings,
    ''' and leaves early with the cursor restored when nothing is selected.
    ''' </summary>
    Private Sub MenuItem18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem18.Click
        'This code is being used to open up a Windows form to edit a selected Contact on the Profile Contact tab
        Me.Cursor = Cursors.WaitCursor
        If DsContacts1.Tables(0).Rows.Count > 0 Then
            Dim alContacts As New ArrayList
            Dim lngCtr As Integer
            Dim selectedRowCount As Integer
            selectedRowCount = 0
            For lngCtr = 0 To (dgContacts.DataRows.Count - 1)
                If CType(dgContacts.DataRows(lngCtr), Xceed.Grid.Row).IsSelected Then
                    alContacts.Add(CType(CType(dgContacts.DataRows(lngCtr), Xceed.Grid.CellRow).Cells("ContactId").Value, Integer).ToString)
                    selectedRowCount += 1
                End If
            Next

            If selectedRowCount = 0 Then
                Me.Cursor = Cursors.Default
                Exit Sub
            End If

            ' The first ID opens the parenthesis and later IDs add ", ", so contacts 5 and 8 give
            ' "Select * From Contact Where ContactID in (5, 8)".
            Dim strSQLText As String = "Select * From Contact Where ContactID in"
            Dim strID As String
            Dim iCount As Integer = 0
            For Each strID In alContacts
                iCount += 1
                If iCount = 1 Then
                    strSQLText = strSQLText & " (" & strID
                Else
                    strSQLText = strSQLText & ", " & strID
                End If
            Next

            strSQLText = strSQLText & ")"

            Dim frm As New frmContactsMain
            ' The query reaches the contact list form through its txtSQLText box, set before the
            ' form is shown.
            frm.txtSQLText.Text = strSQLText
            frm.MdiParent = WC_WindowsFormApplication.ApplicationInstance.OpenForms("frmMain")
            frm.WindowState = Windows.Forms.FormWindowState.Maximized
            frm.ShowInSelvaTix()
        End If
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Finds the row for this profile in the dataset of the open frmProfilesMain form and copies
    ''' the picked date into its NextContactDate.
    ''' </summary>
    Private Sub dteNextContact_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dteNextContact.ValueChanged

        Dim DrProfiles As System.Data.DataRow

        For Each DrProfiles In CType(WC_WindowsFormApplication.ApplicationInstance.OpenForms("frmProfilesMain"), frmProfilesMain).DsProfiles1.Tables("Profile").Rows
            If CInt(DrProfiles("ProfileID")) = mint_ProfileID Then
                ' Comparing the string forms first means the field is assigned only when the
                ' stored text differs from the picker's value.
                If DrProfiles("NextContactDate").ToString() <> dteNextContact.Value.ToString() Then
                    DrProfiles("NextContactDate") = dteNextContact.Value
                End If
            End If
        Next

    End Sub

End Class
