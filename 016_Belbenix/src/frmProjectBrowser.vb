' Lets a user filter projects by type, date field and range, status, keyword, assigned user or a
' typed list of project IDs, and shows the matches in an Xceed grid bound to a dataset filled
' through a data adapter. On load it applies form defaults, fills the user pick list, sets default
' filters and lists every uncompleted project by due date. Preview rebuilds the query from the
' controls with GetSQLText and refills the grid, while Select opens a project main form with a
' query built only from the grid rows the user selected. Context menu items open a client web page
' for each selected row and reassign selected projects to a chosen user.
Imports System.Data.SQLClient
Imports System.Windows.Forms
Imports BelreNo
Imports Belbenix.DomainEntities

Public Class frmProjectBrowser
    Inherits Belbenix.WC_WindowsForm

    ''' <summary>
    ''' Read once in GetSetUp and placed between the application web root and the page path in
    ''' MenuItem1_Click; it stays empty until the form has loaded.
    ''' </summary>
    Dim mstr_WebsiteRootFolder As String = ""

    Private Sub frmTasksBrowser_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GetSetUp()
    End Sub

    ''' <summary>
    ''' GetUsers must run before ddUser is read, because it adds the "All Users" row that GetSQLText
    ''' tests for. The date pickers default to a window from 30 days before now to 30 days after.
    ''' </summary>
    Friend Sub GetSetUp()
        Dim fs As New FormSetUp
        fs.ApplyDefaults(Me)

        Dim wcw As New IG_WebUtilities
        mstr_WebsiteRootFolder = wcw.GetWebsiteRootFolder()

        GetUsers()

        ' GetSQLText treats status index 0 as no status filter.
        ddProjectField.SelectedIndex = 0
        ddStatus.SelectedIndex = 0

        dteStartDate.Value = Date.Now.AddDays(-30)
        dteEndDate.Value = Date.Now.AddDays(30)

        Dim vo As New IG_ProjectType
        ' Display and value members are both the ProjectType column, so SelectedValue is the type
        ' text placed in the SQL filter.
        ddProjectType.DataSource = vo.GetProjectTypes(True)
        ddProjectType.DisplayMember = "ProjectType"
        ddProjectType.ValueMember = "ProjectType"
        GetProjectsAtFormLoad()

        'Set up the ToolTip text for the Object.
        ToolTip1.SetToolTip(ddProjectField, "Select Project Field to Search By.")
        ToolTip1.SetToolTip(cmdSelect, "Click To Select Results Above.")
        ToolTip1.SetToolTip(cmdPreview, "Click To Preview.")
        ToolTip1.SetToolTip(ddUser, "Search Projects by User.")
        ToolTip1.SetToolTip(cmdExcelExport, "This will Export The Results Below Into a Microsoft Excel Spreadsheet on your Computer (You Must have Excel Installed To Use This Feature)")
        ToolTip1.SetToolTip(dteStartDate, "Click Down Arrow to Pick Date From Calendar.")
        ToolTip1.SetToolTip(dteEndDate, "Click Down Arrow to Pick Date From Calendar.")
        ToolTip1.SetToolTip(txtKeyword, "Enter Your Search Criteria Here.")
        ToolTip1.SetToolTip(ddStatus, "Search By Project Status.")
    End Sub


    ''' <summary>
    ''' Active users are sorted by name, then a synthetic "All Users" row with UserNum 0 is appended
    ''' after the fill, so it is added last, and selected. Items 0 and 1 follow the column order of
    ''' the SELECT, UserName then UserNum.
    ''' </summary>
    Friend Sub GetUsers()
        Try
            DsUserPickList1.Clear()
            daUserPickList.SelectCommand.CommandText = "Select UserName, UserNum From Users Where Inactive = 0 Order by Username ASC"
            daUserPickList.Fill(DsUserPickList1)

            Dim wr As DataRow = DsUserPickList1.Tables(0).NewRow()
            wr.Item(0) = "All Users"
            wr.Item(1) = 0

            DsUserPickList1.Tables(0).Rows.Add(wr)
            ddUser.SelectedValue = 0
        Catch ex As Exception
            Throw ex
        Finally
            ' Runs whether or not the fill succeeded, so the shared connection is not left open.
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Each filter is a fragment starting with " AND ", so any combination, including none, can be
    ''' appended after "WHERE 1=1" without special cases.
    ''' </summary>
    Friend Function GetSQLText() As String
        Dim strSQLText As String = ""
        Try
            Dim strProjectField As String = ""
            Dim strAssignedTo As String = ""
            Dim strKeyWords As String = ""
            Dim strStatus As String = ""
            Dim strProjectType As String = ""
            Dim strDateFields As String = ""
            Dim strProjectIDs As String = ""

            If ddProjectType.SelectedValue.ToString() <> "" Then
                ' Single quotes are doubled so a type name containing an apostrophe stays inside
                ' the SQL string literal.
                strProjectType = " AND Project.ProjectType = '" & ddProjectType.SelectedValue.ToString().Replace("'", "''") & "' "
            End If

            ' Maps the visible label to a column name; any other label leaves strProjectField
            ' empty and skips the date filter.
            Select Case ddProjectField.Text
                Case "Date Due" : strProjectField = "DateDue"
                Case "Date Started" : strProjectField = "DateStarted"
                Case "Date Completed" : strProjectField = "DateCompleted"
                Case Else : strProjectField = ""
            End Select

            'Setting up date fields for select statement.
            If strProjectField <> "" Then
                ' The end date gets one extra day and a strict "<", so every time on the end day
                ' is included: an end of day N becomes "< day N+1". Dates are written with
                ' ToShortDateString, so their format follows the current culture.
                strDateFields = " AND " & strProjectField & " >= '" & dteStartDate.Value.ToShortDateString & "' AND " & strProjectField & " < '" & dteEndDate.Value.AddDays(1).ToShortDateString & "' "
            End If


            'setting up task Status field 
            If ddStatus.SelectedIndex > 0 Then
                ' Only "Open" and "Completed" set a filter, as Completed = 0 or 1; any other text
                ' at an index above 0 leaves strStatus empty.
                If ddStatus.Text = "Open" Then strStatus = " AND Project.Completed = 0 "
                If ddStatus.Text = "Completed" Then strStatus = " AND Project.Completed = 1 "
            Else
                strStatus = ""
            End If


            'setting up key word field.
            If Trim(txtKeyword.Text) <> "" Then
                ' The keyword is matched as a substring in the name and the three notes columns;
                ' the parentheses keep the ORs from escaping the AND chain.
                strKeyWords = " AND (Project.ProjectName LIKE '%" & Replace(txtKeyword.Text, "'", "''") & "%' OR Project.NotesA LIKE '%" & Replace(txtKeyword.Text, "'", "''") & "%' OR Project.NotesB LIKE '%" & Replace(txtKeyword.Text, "'", "''") & "%' OR Project.NotesC LIKE '%" & Replace(txtKeyword.Text, "'", "''") & "%') "

            Else
                strKeyWords = ""
            End If

            If ddUser.Text <> "All Users" Then
                ' SelectedValue is the UserNum from the pick list.
                strAssignedTo = " AND Project.AssignedTo = " & ddUser.SelectedValue.ToString()
            End If

            'ProjectID
            If txtProjectIDs.Text.Trim() <> String.Empty Then
                Dim strID As String
                Dim intID As Integer
                Dim strIDs As String = ""
                Dim strArrayID As String() = txtProjectIDs.Text.Trim().Split(",".ToCharArray())

                For Each strID In strArrayID
                    If Integer.TryParse(strID.Trim(), intID) Then
                        If strIDs = String.Empty Then
                            strIDs = intID.ToString()
                        Else
                            strIDs = strIDs & ", " & intID.ToString()
                        End If
                    End If
                Next

                strSQLText = "Select Project.*, Profile.ASF, Profile.ProfileID From Project  Left Outer Join Profile On Project.ProfileID = Profile.ProfileiD WHERE 1=1 AND (Project.ProjectID IN (" & strIDs & ")) Order By ProjectName ASC"
            Else
                strSQLText = "Select Project.*, Profile.ASF, Profile.ProfileID From Project  Left Outer Join Profile On Project.ProfileID = Profile.ProfileiD WHERE 1=1 " & strProjectType & strDateFields & strAssignedTo & strKeyWords & strStatus & strProjectIDs & " Order By ProjectName ASC"
            End If
        Catch ex As Exception
            Throw ex
        End Try

        Return strSQLText
    End Function

    ''' <summary>
    ''' Clears the table first so repeated fills replace the rows instead of appending. Errors are
    ''' recorded and shown rather than rethrown, so callers go on and check the row count
    ''' themselves.
    ''' </summary>
    Friend Sub GetProjects()
        Try
            DsProjectsAndProfiles1.Tables(0).Clear()
            daProjects.SelectCommand.CommandText = GetSQLText()
            daProjects.Fill(DsProjectsAndProfiles1)

        Catch ex As Exception
            Dim objError As New IG_Error

            objError.ErrorDate = Date.Now.ToString
            objError.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message

            If ex.InnerException IsNot Nothing Then
                objError.InnerException = ex.InnerException.ToString
            End If

            objError.FormName = Me.Name
            objError.RecordError()
            MessageBox.Show(ex.Message & Chr(13) & Chr(13) & ex.GetBaseException.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Uses a fixed query over Project alone, without the Profile join used by GetSQLText, so the
    ''' filter controls have no effect on the first list.
    ''' </summary>
    Friend Sub GetProjectsAtFormLoad()
        Try
            DsProjectsAndProfiles1.Tables(0).Clear()
            daProjects.SelectCommand.CommandText = "Select * From Project Where Completed = 0 Order By DateDue ASC"
            daProjects.Fill(DsProjectsAndProfiles1)

        Catch ex As Exception
            Dim objError As New IG_Error

            objError.ErrorDate = Date.Now.ToString
            objError.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message

            If ex.InnerException IsNot Nothing Then
                objError.InnerException = ex.InnerException.ToString
            End If

            objError.FormName = Me.Name
            objError.RecordError()
            MessageBox.Show(ex.Message & Chr(13) & Chr(13) & ex.GetBaseException.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


    ''' <summary>
    ''' The query passed on lists only the selected grid rows, not the current filter, so the main
    ''' form shows exactly what was highlighted. The cursor is reset on both the early exit and the
    ''' normal path.
    ''' </summary>
    Private Sub cmdSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelect.Click

        Me.Cursor = Cursors.WaitCursor

        Try
            If CheckIfDatasetHasRecords() = False Then
                Me.Cursor = Cursors.Default
                Exit Sub
            End If

            Dim frmProM As New frmProjectMain
            frmProM.MdiParent = Me.ParentForm
            frmProM.WindowState = FormWindowState.Maximized
            frmProM.txtSQLText.Text = GetSQLToPassToMainForm()
            frmProM.ShowInSelvaTix()

        Catch ex As Exception
            Dim objError As New IG_Error

            objError.ErrorDate = Date.Now.ToString
            objError.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message

            If ex.InnerException IsNot Nothing Then
                objError.InnerException = ex.InnerException.ToString
            End If

            objError.FormName = Me.Name
            objError.RecordError()

            MessageBox.Show(ex.GetBaseException.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Always refills from the current filters; the row check only warns the user when nothing
    ''' matched.
    ''' </summary>
    Private Sub cmdPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPreview.Click
        Me.Cursor = Cursors.WaitCursor

        GetProjects()

        If CheckIfDatasetHasRecords() = False Then
            Me.Cursor = Cursors.Default
            Exit Sub
        Else
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Shows the "no results" message itself, so callers only need to stop when it returns False.
    ''' </summary>
    Private Function CheckIfDatasetHasRecords() As Boolean
        Try
            If DsProjectsAndProfiles1.Tables(0).Rows.Count = 0 Then
                MessageBox.Show("Your Selection produces no results.  Please select at least 1 Project before proceeding", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return (False)
            Else
                Return (True)
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Exports whatever rows the grid currently holds, whether from the load query or the last
    ''' preview.
    ''' </summary>
    Private Sub cmdExcelExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExcelExport.Click
        Dim vo As New IG_ExcelExport

        vo.CreateExcelFileFromXceedGrid(dgProjects)
        vo = Nothing

    End Sub

#Region "Xceed Grid Methods"

    ''' <summary>
    ''' Collects ProjectID values as strings, in grid order, from rows the user has selected.
    ''' </summary>
    Public Function GetProjectIDs() As ArrayList
        Try
            Dim list As New ArrayList()

            For Each dr As Xceed.Grid.DataRow In dgProjects.DataRows
                If (dr.IsSelected = True) Then
                    list.Add(dr.Cells.Item("ProjectID").Value.ToString())
                End If
            Next

            Return (list)

        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' IDs are joined with commas inside one pair of parentheses: selected IDs 5 and 9 give "Select
    ''' * From Project Where ProjectID in  (5, 9) ORDER By ProjectName ASC".
    ''' </summary>
    Public Function GetSQLToPassToMainForm() As String
        Try
            Dim strProjectID As String
            Dim Count As Integer
            Dim strSQLText As String = "Select * From Project Where ProjectID in "
            Count = 0
            For Each strProjectID In GetProjectIDs()
                Count = Count + 1
                If Count = 1 Then
                    strSQLText = strSQLText & " (" + strProjectID
                Else
                    strSQLText = strSQLText & ", " + strProjectID
                End If
            Next
            strSQLText = strSQLText + ") ORDER By ProjectName ASC"
            Return (strSQLText)

        Catch ex As Exception
            Throw ex
        End Try
    End Function

#End Region

    ''' <summary>
    ''' For each selected row, the page address is built from the application web root, the website
    ''' root folder and the encrypted ProfileID, and then opened with Process.Start, so several
    ''' selected rows open several pages.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        Me.Cursor = Cursors.WaitCursor

        Dim vo As New IG_Encryption
        Dim dr As Xceed.Grid.DataRow
        For Each dr In dgProjects.DataRows
            If (dr.IsSelected = True) Then
                Dim strHtml As String = BelreNo.WC_ApplicationManager.ApplicationInstance.WebRoot & mstr_WebsiteRootFolder & "/WCPages/WCTasks/ClientStart.aspx?PID=" & vo.Encrypt(dr.Cells.Item("ProfileID").Value.ToString())
                System.Diagnostics.Process.Start(strHtml)
            End If
        Next
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Runs only when the user picker returns OK. Selected ProjectIDs are converted to Integer
    ''' before being passed to AssignProjectToUser.
    ''' </summary>
    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        Dim frm As New frmUserSelector

        If (frm.ShowDialog() = DialogResult.OK) Then


            Me.Cursor = Cursors.WaitCursor

            Try
                Dim list As New ArrayList()
                For Each dr As Xceed.Grid.DataRow In dgProjects.DataRows
                    If (dr.IsSelected = True) Then
                        list.Add(CType(dr.Cells.Item("ProjectID").Value, Integer))
                    End If
                Next

                Dim vo As New IG_Project

                vo.AssignProjectToUser(frm.SelectedUserNum, list)

                ' The refresh reruns GetSQLText with the current filter controls, not the
                ' load-time query, so the grid can change from what was shown before.
                GetProjects()
                MessageBox.Show("Changes Saved.")

            Catch ex As Exception
                Dim objError As New IG_Error

                objError.ErrorDate = Date.Now.ToString
                objError.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
                objError.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
                objError.StackTrace = ex.StackTrace
                objError.ErrorMessage = ex.Message

                If ex.InnerException IsNot Nothing Then
                    objError.InnerException = ex.InnerException.ToString
                End If

                objError.FormName = Me.Name
                objError.RecordError()

                MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End Try

            Me.Cursor = Cursors.Default

        End If
    End Sub

End Class
