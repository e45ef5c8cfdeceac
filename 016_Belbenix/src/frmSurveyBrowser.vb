' Lets the user filter surveys by start-date range and an optional description keyword, preview
' the matches in a grid, and open frmSurveyMain for a chosen set. On load the grid shows only open
' surveys. Preview re-queries with SQL text from GetSQLText, and GetSurveys binds its parameters.
' Select builds an IN list of SurveyIDs from the highlighted grid rows, or from every loaded row
' if none are highlighted. The DsSurveys1 dataset is the state that both paths share.
Imports System.Data.SqlClient


Public Class frmSurveyBrowser
    Inherits WC_WindowsForm


#Region "Form Events/Load"

	Private Sub frm_Browser_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		GetSetup()
	End Sub

	Private Sub GetSetup()
		Dim setup As New FormSetUp
		setup.ApplyDefaults(Me)
        'NOTE: This form does NOT need a hide system field check box...

        GetSurveys(True)
	End Sub

#End Region

#Region "Methods"

    Friend Function GetSQLText(IntialLoad As Boolean) As String
        Dim intTmp As Integer = 0

        Dim sqlDate As String = " StartDate Between @StartDate AND @EndDate "
        Dim sqlDesc As String = ""
        Dim sqlSearchCombo As String = ""
        Dim sqlText As String = ""

        If IntialLoad = True Then
            sqlText = "Select * From Survey Where IsOpen = 1"
            Return sqlText
        End If

        If Trim(txtSearch.Text) <> "" Then sqlDesc = " Descr LIKE '%' + @Keyword + '%'"
        'Checking for an empty strings...
        If sqlDesc <> "" And sqlDate <> "" Then sqlSearchCombo = " AND "
        sqlText = "Select * from Survey Where " & sqlDate & sqlSearchCombo & sqlDesc & " Order By StartDate ASC"
        Return sqlText

    End Function

    Friend Sub GetSurveys(IntialLoad As Boolean)
        Try
            ' Clearing first makes Fill replace the grid's rows instead of appending to them.
            DsSurveys1.Tables(0).Clear()
            daSurveys.SelectCommand.CommandText = GetSQLText(IntialLoad)
            daSurveys.SelectCommand.Parameters.Clear()
            ' Parameters are bound only for the filtered query. @Keyword is always added, and it
            ' goes unused when the SQL has no keyword clause. Both dates are cut to midnight with
            ' .Date before binding.
            If Not IntialLoad Then
                daSurveys.SelectCommand.Parameters.Add("@StartDate", SqlDbType.DateTime).Value = dteStartDate.Value.Date
                daSurveys.SelectCommand.Parameters.Add("@EndDate", SqlDbType.DateTime).Value = dteEndDate.Value.Date
                daSurveys.SelectCommand.Parameters.Add("@Keyword", SqlDbType.VarChar, -1).Value = txtSearch.Text
            End If
            daSurveys.Fill(DsSurveys1)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

#End Region

#Region "Buttons/Combos"

    Private Sub cmdSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelect.Click
        Cursor = Cursors.WaitCursor

        Try
            ' This checks loaded rows, not highlighted ones. An empty result stops here. If rows
            ' are loaded but none are highlighted, every loaded survey is passed on.
            If DsSurveys1.Tables(0).Rows.Count < 1 Then
                MessageBox.Show("Please select 1 or more Surveys", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Cursor = Cursors.Default
                Exit Sub
            End If
            Dim surveyMain As New frmSurveyMain
            surveyMain.MdiParent = ParentForm
            surveyMain.WindowState = FormWindowState.Maximized
            surveyMain.txtSQLText.Text = GetSQLToPassToMainForm()
            surveyMain.ShowInSelvaTix()
        Catch ex As Exception
            Throw ex
        End Try
        Cursor = Cursors.Default
    End Sub

    Private Sub cmdPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPreview.Click
        Cursor = Cursors.WaitCursor
        GetSurveys(False)
        Cursor = Cursors.Default
    End Sub

#End Region

#Region "SP Sub Functions"

    ''' <summary>
    ''' With highlighted rows, this returns the text of grid column 1 for each highlighted row
    ''' index, in row order. Otherwise it returns SurveyID from every row in the dataset.
    ''' </summary>
    Public Function GetSurveyIDs(ByVal bolDataGridHasSelectedRows As Boolean) As ArrayList

        Dim arReturnSurveyIDs As New ArrayList
        Dim dr As DataRow

        'If no records from the datagrid were selected...
        If bolDataGridHasSelectedRows = False Then
            For Each dr In DsSurveys1.Tables(0).Rows
                'Build array list of all SurveyIDs...
                arReturnSurveyIDs.Add(dr("SurveyID").ToString)
            Next
        Else
            Dim intLoopCount As Integer = 0
            Dim intLoopSelectedCount As Integer = 0

            ' Indexes run from 0 to the row count minus 1. dgSurveys.DataSource must be a DataSet,
            ' or the CType fails.
            Do While intLoopCount <= CType(dgSurveys.DataSource, DataSet).Tables(0).Rows.Count - 1
                If dgSurveys.IsSelected(intLoopCount) = True Then
                    arReturnSurveyIDs.Add(dgSurveys.Item(intLoopCount, 1).ToString)
                    intLoopSelectedCount += 1
                End If
                intLoopCount += 1
            Loop
        End If
        Return arReturnSurveyIDs

    End Function

    ''' <summary>
    ''' Scans every row index of the bound table. The result is True as soon as the count of
    ''' highlighted rows is above zero.
    ''' </summary>
    Public Function DataGridHasSelectedRows() As Boolean
        Dim intLoopCount As Integer = 0
        Dim intLoopSelectedCount As Integer = 0

        Do While intLoopCount < CType(dgSurveys.DataSource, DataSet).Tables(0).Rows.Count
            If dgSurveys.IsSelected(intLoopCount) = True Then
                intLoopSelectedCount += 1
            End If
            intLoopCount += 1
        Loop

        'If any records were selected (highlighted) in the datagrid...
        If intLoopSelectedCount > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

#End Region

#Region "SP Functions"

    ''' <summary>
    ''' IDs are joined unquoted and comma-separated, and the bracket closes after the loop. For
    ''' example, IDs 4 and 9 give "Select * From Survey Where SurveyID in (4, 9)". cmdSelect_Click
    ''' makes sure at least one row is loaded, so the list is never empty.
    ''' </summary>
    Public Function GetSQLToPassToMainForm() As String
        Dim strSurveyID As String
        Dim strSQLTextToPassToMainForm As String = "Select * From Survey Where SurveyID in"
        Dim intTmp As Integer = 0

        For Each strSurveyID In GetSurveyIDs(DataGridHasSelectedRows)
            intTmp += 1
            If intTmp = 1 Then
                strSQLTextToPassToMainForm = strSQLTextToPassToMainForm & " (" & strSurveyID
            Else
                strSQLTextToPassToMainForm = strSQLTextToPassToMainForm & ", " & strSurveyID
            End If
        Next
        strSQLTextToPassToMainForm = strSQLTextToPassToMainForm & ")"
        Return strSQLTextToPassToMainForm
    End Function

#End Region


End Class
