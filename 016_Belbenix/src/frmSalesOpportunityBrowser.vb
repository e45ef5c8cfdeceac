''' <summary>
''' Shows sales opportunities in a grid, with each row's profile, working-with profile, referred-by
''' profile, revenue item and assigned user names pulled in by subqueries. From the grid the user
''' can filter, open, email or reschedule opportunities. On load, GetSetUp fills the revenue-item,
''' user and probability drop-downs and then calls GetSales(True), which lists only the current
''' user's open, not-lost opportunities. Refresh calls GetSales(False), which instead builds a
''' parameterized WHERE clause from the drop-downs, the date picker and the two check boxes. All
''' queries share SqlConnection1, and each loader closes it in a Finally block if it is still open.
''' After each fill, FormatSalesDataGrid fills in a last activity date per row, and rows whose
''' estimated close has arrived are highlighted as they are added.
''' </summary>
Public Class frmSalesOpportunityBrowser

#Region " Events "

    ''' <summary>
    ''' All load-time work is delegated to GetSetUp so that its error handling covers it.
    ''' </summary>
    Private Sub frmSalesOpportunityBrowser_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GetSetUp()
    End Sub

#End Region ' End Events 

#Region " Methods "
    ''' <summary>
    ''' The three drop-down loaders rethrow their errors, so a failure in any of them lands in this
    ''' Catch and skips the grid load. GetSales(True) does not read the drop-downs, but the later
    ''' Refresh path does, so they must be filled here first.
    ''' </summary>
    Private Sub GetSetUp()
        Try
            Dim objSetup As New FormSetUp
            objSetup.ApplyDefaults(Me)
            ' Starting the picker at today means that a Refresh with no other changes shows
            ' opportunities whose estimated close is today or later.
            dteEstimatedClose.Value = Date.Today
            ' The context menu is attached before the grid-state items are added, because those
            ' items are appended to the grid's context menu.
            dgSales.ContextMenu = ContextMenu1
            objSetup.ApplyGridStateMenuItemsToGridContextMenu(dgSales)

            Call GetRevenueItems()
            Call GetUsers()
            Call GetProbability()
            Call GetSales(True)

            ' Hyperlinks are added after the data is filled so that they apply to loaded rows.
            Dim objDG As New IG_DataGridUtilities
            objDG.AddEmailAndURLHyperlinks(dgSales, Me)
        Catch ex As Exception
            ' Shared error pattern used across this form: the message, stack trace, any inner
            ' exception, the user, the database and the form name are recorded through IG_Error,
            ' then the message is shown to the user.
            Dim objError As New IG_Error
            objError.ErrorDate = Date.Now.ToString
            objError.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then objError.InnerException = ex.InnerException.ToString
            objError.FormName = Me.Name
            objError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' The nested Try lets the inner Catch log and show any error here, so failures do not reach
    ''' the caller, while the outer Finally always closes SqlConnection1. In both branches Employees
    ''' is counted as full-time plus half of part-time; for example, 10 full-time and 4 part-time
    ''' staff give 10 + 0.5 × 4 = 12.
    ''' </summary>
    Private Sub GetSales(ByVal IntialLoad As Boolean)
        Try
            Try
                ' Clearing first makes Fill replace the grid's rows instead of appending to them.
                Me.DsSalesOpportunitiesAndProfiles1.Clear()
                If IntialLoad Then
                    ' Initial view: the current user's number is joined into the text, only rows
                    ' with Closed = 0 and Lost = 0 are kept, and the earliest estimated close
                    ' comes first.
                    Me.daSales.SelectCommand.CommandText = "Select ISNULL((Select ASF From Profile Where Profile.ProfileID = SalesOpportunity.ProfileID), '') as ProfileName, ISNULL((Select Member From Profile Where Profile.ProfileID = SalesOpportunity.ProfileID), 0) as Member, ISNULL((Select Customers From Profile Where Profile.ProfileID = SalesOpportunity.ProfileID), 0) as Customers, ISNULL((Select SUM(EmployeesFt + (0.50 * EmployeesPT)) From Profile Where Profile.ProfileID = SalesOpportunity.ProfileID), 0) as Employees, " _
                                                         & "ISNULL((Select ASF From Profile Where Profile.ProfileID = " _
                                                         & "SalesOpportunity.WorkingWithProfileID), '') as WorkingWithProfileName, " _
                                                         & "ISNULL((Select ASF From Profile Where Profile.ProfileID = SalesOpportunity.ReferredByProfileID), '') as ReferredByProfileName, " _
                                                         & "ISNULL((Select ItemName From RevenueItems Where RevenueItems.itemNum = " _
                                                         & "SalesOpportunity.ItemNum), '') as RevenueItemName, ISNULL((Select Username from Users Where Users.UserNum = SalesOpportunity.AssignedTo), '') as AssignedToUserName, " _
                                                         & "SalesOpportunity.* From SalesOpportunity Where Closed = 0 and Lost = 0 And AssignedTo = " _
                                                         & BelreNo.WC_ApplicationManager.ApplicationInstance.WC_UserNum.ToString _
                                                         & " Order By EsitmatedClose ASC"
                Else
                    ' GetSalesWhereClause also resets and fills this same SelectCommand's
                    ' parameters, so it must run while this command text is being set, before
                    ' Fill.
                    Me.daSales.SelectCommand.CommandText = "Select ISNULL((Select ASF From Profile Where Profile.ProfileID = SalesOpportunity.ProfileID), '') as ProfileName, ISNULL((Select Member From Profile Where Profile.ProfileID = SalesOpportunity.ProfileID), 0) as Member, ISNULL((Select Customers From Profile Where Profile.ProfileID = SalesOpportunity.ProfileID), 0) as Customers, ISNULL((Select SUM(EmployeesFt + (0.50 * EmployeesPT)) From Profile Where Profile.ProfileID = SalesOpportunity.ProfileID), 0) as Employees, " _
                                                         & "ISNULL((Select ASF From Profile Where Profile.ProfileID = " _
                                                         & "SalesOpportunity.WorkingWithProfileID), '') as WorkingWithProfileName, " _
                                                         & "ISNULL((Select ASF From Profile Where Profile.ProfileID = SalesOpportunity.ReferredByProfileID), '') as ReferredByProfileName, " _
                                                         & "ISNULL((Select ItemName From RevenueItems Where RevenueItems.itemNum = " _
                                                         & "SalesOpportunity.ItemNum), '') as RevenueItemName, ISNULL((Select Username from Users Where Users.UserNum = SalesOpportunity.AssignedTo), '') as AssignedToUserName, " _
                                                         & "SalesOpportunity.* From SalesOpportunity " & GetSalesWhereClause() & " Order By EsitmatedClose"
                End If
                ' DataAdapter.Fill opens the connection itself when it is closed and closes it
                ' again afterwards.
                Me.daSales.Fill(Me.DsSalesOpportunitiesAndProfiles1)
                ' Runs after Fill because it walks the grid rows that the fill produced.
                Call FormatSalesDataGrid()
            Catch ex As Exception
                Dim objError As New IG_Error
                objError.ErrorDate = Date.Now.ToString
                objError.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
                objError.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
                objError.StackTrace = ex.StackTrace
                objError.ErrorMessage = ex.Message
                If ex.InnerException IsNot Nothing Then objError.InnerException = ex.InnerException.ToString
                objError.FormName = Me.Name
                objError.RecordError()
                MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Finally
            If Me.SqlConnection1.State = ConnectionState.Open Then Me.SqlConnection1.Close()
        End Try
    End Sub
    Private Function GetSalesWhereClause() As String
        GetSalesWhereClause = ""
        Try
            Dim sWhere As String
            Dim sRevenueItem As String = ""
            Dim sProbability As String = ""
            Dim sAssignedTo As String = ""
            Dim sEstimatedClose As String = ""
            Dim sClosed As String = ""
            Dim sLost As String = ""

            ' Clearing first keeps repeated refreshes from adding parameter names that are already
            ' present.
            Me.daSales.SelectCommand.Parameters.Clear()

            'Revenue Item
            If CInt(Me.ddRevenueItem.SelectedValue) <> 0 Then
                sRevenueItem = " AND ItemNum = @ItemNum"
                Me.daSales.SelectCommand.Parameters.AddWithValue("@ItemNum", CInt(Me.ddRevenueItem.SelectedValue))
            End If

            'Probability
            If Me.ddProbability.Text <> "" Then
                sProbability = " AND Probability = @Probability"
                Me.daSales.SelectCommand.Parameters.AddWithValue("@Probability", Me.ddProbability.Text)
            End If

            'Assigned To
            If CInt(Me.ddAssignedTo.SelectedValue) <> 0 Then
                sAssignedTo = " And AssignedTo = @AssignedTo"
                Me.daSales.SelectCommand.Parameters.AddWithValue("@AssignedTo", CInt(Me.ddAssignedTo.SelectedValue))
            End If

            'Estimated Close
            sEstimatedClose = " And  EsitmatedClose >= @EstimatedClose"
            ' .Date drops the picker's time of day, so opportunities closing on the chosen day are
            ' still included.
            Me.daSales.SelectCommand.Parameters.AddWithValue("@EstimatedClose", Me.dteEstimatedClose.Value.Date)

            'Closed
            If Me.chkClosed.Checked Then
                ' The box selects exactly one state, so checking it shows only closed rows, not
                ' closed and open together.
                sClosed = " And Closed = 1"
            Else
                sClosed = " And Closed = 0"
            End If

            'Lost
            If Me.chkLost.Checked Then
                sLost = " And Lost = 1"
            Else
                sLost = " And Lost = 0"
            End If


            sWhere = " WHERE 1 <> 2 " & sRevenueItem & sProbability & sAssignedTo & sEstimatedClose & sClosed & sLost
            GetSalesWhereClause = sWhere

        Catch ex As Exception
            ' The rethrown error is caught, logged and shown by GetSales.
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' A blank row with ItemNum 0 is added before the fill, so the drop-down offers an empty choice
    ''' that GetSalesWhereClause treats as no filter. Any error propagates to GetSetUp.
    ''' </summary>
    Private Sub GetRevenueItems()
        Try
            Try
                Me.DsSaleOpportunityRevenueItems1.Clear()
                Dim row As DataRow = Me.DsSaleOpportunityRevenueItems1.Tables(0).NewRow()
                row.Item("ItemNum") = 0
                row.Item("ItemName") = ""
                Me.DsSaleOpportunityRevenueItems1.Tables(0).Rows.Add(row)

                Me.daRevenueItems.SelectCommand.CommandText = "Select ItemNum, ItemName From RevenueItems Where Inactive = 0 Order By ItemName ASC"
                Me.daRevenueItems.Fill(Me.DsSaleOpportunityRevenueItems1)
            Catch ex As Exception
                Throw ex

            End Try
        Finally
            If Me.SqlConnection1.State = ConnectionState.Open Then Me.SqlConnection1.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Same pattern as GetRevenueItems: the blank row's UserNum of 0 means that Refresh does not
    ''' filter on assigned user.
    ''' </summary>
    Private Sub GetUsers()
        Try
            Try
                Me.DsSalesOpportunityUsers1.Clear()
                Dim row As DataRow = Me.DsSalesOpportunityUsers1.Tables(0).NewRow()
                row.Item("UserNum") = 0
                row.Item("UserName") = ""
                Me.DsSalesOpportunityUsers1.Tables(0).Rows.Add(row)

                Me.daUsers.SelectCommand.CommandText = "Select Username, UserNum From Users Where Inactive = 0 Order By Username ASC"
                Me.daUsers.Fill(Me.DsSalesOpportunityUsers1)
            Catch ex As Exception
                Throw ex

            End Try
        Finally
            If Me.SqlConnection1.State = ConnectionState.Open Then Me.SqlConnection1.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Items are appended without clearing, so each call adds another full set; GetSetUp calls it
    ''' once. The leading empty string is the choice that leaves probability unfiltered.
    ''' </summary>
    Private Sub GetProbability()
        Try
            Try
                Me.ddProbability.Items.Add("")
                Dim dr As SqlClient.SqlDataReader
                Me.SqlCommand1.CommandText = "Select Probability From SalesOpportunityProbability Order By Probability ASC"
                ' The connection is opened explicitly because ExecuteReader, unlike Fill, needs an
                ' open connection.
                Me.SqlConnection1.Open()
                dr = SqlCommand1.ExecuteReader()
                Do While dr.Read()
                    Me.ddProbability.Items.Add(dr.Item("Probability").ToString)
                Loop
                dr.Close()
                Me.SqlConnection1.Close()
            Catch ex As Exception
                Throw ex

            End Try
        Finally
            If Me.SqlConnection1.State = ConnectionState.Open Then Me.SqlConnection1.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Only rows that have a Column1 cell are processed. Each one takes its own query, built from
    ''' its ProfileID, that unions the change dates of contacts on related profiles, contacts on the
    ''' profile itself and tasks on the profile. The query sorts them newest first, so row 0 holds
    ''' the latest activity. If there is no activity, the row's estimated close date is shown
    ''' instead. BeginEdit and EndEdit wrap each row's change.
    ''' </summary>
    Private Sub FormatSalesDataGrid()
        'grab last activity data per profile
        Dim dg As IG_Data = New IG_Data("")
        ' One table is reused for every row and cleared before each query, so row 0 always belongs
        ' to the current profile.
        Dim dsLastActivity As DataTable = New DataTable()
        For Each r As Xceed.Grid.DataRow In dgSales.DataRows
            r.BeginEdit()
            If r.Cells("Column1") IsNot Nothing Then
                dsLastActivity.Clear()
                Dim sqltext As String = "SELECT Contact.DateChanged AS LastActivityDate FROM Contact WHERE Contact.ProfileID IN (SELECT RelProfileID FROM ProfileRelations WHERE ProfileID = " & r.Cells("ProfileID").Value.ToString & ") " _
                        & "UNION " _
                        & "SELECT Contact2.DateChanged AS LastActivityDate FROM Contact AS Contact2 WHERE Contact2.ProfileID = " & r.Cells("ProfileID").Value.ToString & " " _
                        & "UNION " _
                        & "SELECT Tasks.DateChanged AS LastActivityDate FROM Tasks WHERE Tasks.ProfileID = " & r.Cells("ProfileID").Value.ToString & " " _
                        & "ORDER BY LastActivityDate DESC"
                ' Fill runs on the adapter returned by GetDataAdapter for this query text.
                dg.GetDataAdapter(sqltext, Nothing, Nothing, CommandType.Text, Nothing).Fill(dsLastActivity)
                If dsLastActivity.Rows.Count > 0 Then
                    r.Cells("Column1").Value = dsLastActivity.Rows(0)("LastActivityDate").ToString()
                Else
                    If r.Cells("EsitmatedClose") IsNot Nothing Then
                        r.Cells("Column1").Value = r.Cells("EsitmatedClose").Value.ToString()
                    End If
                End If
            End If
            r.EndEdit()
        Next r

    End Sub
#End Region ' End Methods 

#Region "Events U'Methods"

    ''' <summary>
    ''' Always uses the filter path, so the current drop-downs, date and check boxes apply even if
    ''' none of them changed. The wait cursor covers the reload.
    ''' </summary>
    Private Sub cmdRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRefresh.Click
        Me.Cursor = Cursors.WaitCursor
        Call GetSales(False)
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Joins the SalesID of each selected row into an IN list. For example, selected IDs 12 and 40
    ''' give Select * From SalesOpportunity Where SalesID in (12, 40). The list is then passed to a
    ''' maximized frmSalesOpportunityMain in the same MDI parent.
    ''' </summary>
    Private Sub cmdSelect_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelect.Click
        Dim sql As String = ""
        For Each dr As Xceed.Grid.DataRow In dgSales.DataRows
            If dr.IsSelected Then
                If sql = "" Then
                    sql = "Select * From SalesOpportunity Where SalesID in (" & CType(dr.Cells("SalesID").Value, Object).ToString
                Else
                    sql &= ", " & CType(dr.Cells("SalesID").Value, Object).ToString
                End If
            End If
        Next
        sql &= ")"

        Dim frmSalesMain As New frmSalesOpportunityMain
        frmSalesMain.SQL = sql
        frmSalesMain.MdiParent = Me.MdiParent
        frmSalesMain.WindowState = FormWindowState.Maximized
        frmSalesMain.ShowInSelvaTix()
    End Sub
    ''' <summary>
    ''' Each row is formatted as the grid adds it during a fill, before FormatSalesDataGrid runs.
    ''' </summary>
    Private Sub dgSales_AddingDataRow(ByVal sender As Object, ByVal e As Xceed.Grid.AddingDataRowEventArgs) Handles dgSales.AddingDataRow
        Call FormatGridRow(e.DataRow)
    End Sub
    Private Sub FormatGridRow(ByVal Row As Xceed.Grid.DataRow)
        Try
            Dim r As Xceed.Grid.DataRow = Row
            ' The comparison is on or before today, so an opportunity estimated to close today is
            ' also shown in yellow. A value that cannot be cast to Date is logged through the
            ' Catch.
            If CType(r.Cells("EsitmatedClose").Value, Date) <= Date.Today Then r.BackColor = Color.Yellow
        Catch ex As Exception
            Dim objError As New IG_Error
            objError.ErrorDate = Date.Now.ToString
            objError.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then objError.InnerException = ex.InnerException.ToString
            objError.FormName = Me.Name
            objError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' The hand cursor marks the Column1 cell as clickable, and MouseLeave restores the default
    ''' cursor.
    ''' </summary>
    Private Sub celldataRowTemplate1Column1_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles celldataRowTemplate1Column1.MouseEnter

        Me.Cursor = Cursors.Hand

    End Sub

    Private Sub celldataRowTemplate1Column1_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles celldataRowTemplate1Column1.MouseLeave

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Every row is scanned, so when several are selected the last selected one in grid order
    ''' supplies the ProfileID, and with none selected PID stays empty. The ID is passed through
    ''' IG_Encryption before being put in the address.
    ''' </summary>
    Private Sub celldataRowTemplate1Column1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles celldataRowTemplate1Column1.Click
        Dim encrypt As New IG_Encryption
        Try
            Dim r As Xceed.Grid.DataRow
            Dim PID = ""
            For Each r In dgSales.DataRows
                If r.IsSelected Then
                    PID = encrypt.Encrypt(CType(r.Cells("ProfileID").Value, Object).ToString())
                End If
            Next r


            Dim sBookMark As String
            ' The encrypted ID is appended as the PID query-string value of a fixed web address,
            ' which is then opened in the in-app browser form.
            sBookMark = "http://portal.example/CALLANIX/External/WCPages/WCTasks/ClientStart.aspx?PID=" & PID

            Dim frmWebBrowser As New frmWebBrowser
            frmWebBrowser.MdiParent = Me.MdiParent
            frmWebBrowser.WindowState = FormWindowState.Maximized
            frmWebBrowser.URL = sBookMark
            frmWebBrowser.ShowInSelvaTix()

        Catch ex As Exception
            Dim objError As New IG_Error
            objError.ErrorDate = Date.Now.ToString
            objError.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then objError.InnerException = ex.InnerException.ToString
            objError.FormName = Me.Name
            objError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' For each selected row, WorkingWithProfileID is used when it is not "0"; otherwise ProfileID
    ''' is used, also only when it is not "0". IDs already in the list are skipped, so opportunities
    ''' that share a profile produce one recipient. Each profile is then read and added to the
    ''' mailer's recipient grid with email on and fax off, and the mailer opens maximized.
    ''' </summary>
    Private Sub MenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles MenuItem1.Click
        'Email selected profiles
        Dim frm As New frmMailer
        Dim dr As Xceed.Grid.DataRow
        Dim drFromSQL As SqlClient.SqlDataReader

        Dim ProfileArray As New ArrayList()

        Dim loopVar = New Object()
        Try
            For Each dr In dgSales.DataRows
                If dr.IsSelected Then
                    If dr.Cells("WorkingWithProfileID").Value.ToString() <> "0" Then
                        If Not ProfileArray.Contains(dr.Cells("WorkingWithProfileID").Value) Then
                            ProfileArray.Add(dr.Cells("WorkingWithProfileID").Value)
                        End If
                    Else
                        If dr.Cells("ProfileID").Value.ToString() <> "0" Then
                            If Not ProfileArray.Contains(dr.Cells("ProfileID").Value) Then
                                ProfileArray.Add(dr.Cells("ProfileID").Value)
                            End If
                        End If
                    End If
                End If
            Next dr

            ' The connection is opened and closed once per profile, because the reader must be
            ' closed before the next query.
            For Each loopVar In ProfileArray

                Me.SqlCommand1.CommandText = "SELECT ReportName, FirstName, LastName, Email, ProfileID FROM Profile WHERE ProfileID = @ProfileID"
                Me.SqlCommand1.Parameters.Clear()
                Me.SqlCommand1.Parameters.AddWithValue("@ProfileID", loopVar)

                Me.SqlConnection1.Open()
                drFromSQL = SqlCommand1.ExecuteReader()
                While drFromSQL.Read()
                    Dim drDisplay As Xceed.Grid.DataRow = frm.dgTo.DataRows.AddNew()
                    ' The full first and last name is used only when both are present; otherwise
                    ' ReportName is shown.
                    If drFromSQL("FirstName").ToString <> "" And drFromSQL("LastName").ToString <> "" Then
                        drDisplay.Cells("ProfileName").Value = drFromSQL("FirstName").ToString + " " + drFromSQL("LastName").ToString
                    Else
                        drDisplay.Cells("ProfileName").Value = drFromSQL("ReportName").ToString
                    End If
                    drDisplay.Cells("SendEmail").Value = True
                    drDisplay.Cells("SendFax").Value = False
                    drDisplay.Cells("Email").Value = drFromSQL("Email").ToString
                    drDisplay.Cells("Fax").Value = ""
                    ' ProfileID is stored as an integer so the mailer row holds the same key type
                    ' as the database.
                    drDisplay.Cells("ProfileID").Value = CInt(drFromSQL("ProfileID"))
                    drDisplay.EndEdit()
                End While
                drFromSQL.Close()
                Me.SqlConnection1.Close()
            Next
            frm.WindowState = FormWindowState.Maximized
            frm.MdiParent = Me.MdiParent
            frm.ShowInSelvaTix()
        Catch ex As Exception

            Dim objError As New IG_Error
            objError.ErrorDate = Date.Now.ToString
            objError.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then objError.InnerException = ex.InnerException.ToString
            objError.FormName = Me.Name
            objError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub

    ''' <summary>
    ''' Passes the SalesID of each selected row to the change dialog. After OK, GetSales(True) is
    ''' used only if the filters look untouched: both drop-downs at index 0, no probability
    ''' selected, both boxes unchecked and the picker on today. Otherwise the filter path reloads
    ''' the grid.
    ''' </summary>
    Private Sub MenuItem2_Click(sender As System.Object, e As System.EventArgs) Handles MenuItem2.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim frmDialog As New frmSalesOpportunityChangeEstimatedCloseDateDialog
            Dim dr As Xceed.Grid.DataRow

            For Each dr In dgSales.DataRows
                If dr.IsSelected Then
                    frmDialog.AddSalesID(CInt(dr.Cells("SalesID").Value))
                End If
            Next dr

            If frmDialog.ShowDialog = Windows.Forms.DialogResult.OK Then

                'refresh sales opportunities
                If Me.ddAssignedTo.SelectedIndex = 0 And Me.ddRevenueItem.SelectedIndex = 0 And Me.ddProbability.SelectedIndex = -1 And Me.chkClosed.Checked = False And Me.chkLost.Checked = False And Me.dteEstimatedClose.Value.ToShortDateString = Date.Now.ToShortDateString Then
                    Call GetSales(True)
                Else
                    Call GetSales(False)
                End If

                MessageBox.Show("Changes Saved.")

            End If

        Catch ex As Exception
            Dim objError As New IG_Error
            objError.ErrorDate = Date.Now.ToString
            objError.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then objError.InnerException = ex.InnerException.ToString
            objError.FormName = Me.Name
            objError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
        ' Placed after the Try so the cursor is reset whether or not an error occurred.
        Me.Cursor = Cursors.Default
    End Sub
#End Region
End Class
