' Browses survey records through a bound dataset and, for the current survey, shows either its
' questions or its responses on two tabs, with save, delete, export and view actions. On load,
' GetSetUp fills the Survey table from the SQL text in txtSQLText. Every later navigation, tab
' change or delete calls GetSurveyChildRecords, which reads the current SurveyID from the bound
' text box and refills only the child dataset for the visible tab. Survey edits go back through
' daSurveys and question edits through daSurveyQuestions. Failures in the handlers are logged
' through IG_Error and shown in a message box.
Imports BelreNo

Public Class frmSurveyMain
    Inherits WC_WindowsForm
    ''' <summary>
    ''' Set once in GetSetUp and joined into the survey page address in lnkViewSurvey_LinkClicked,
    ''' so it stays empty until the form has loaded.
    ''' </summary>
    Private mstr_WebsiteRootFolder As String = ""

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Setup runs here rather than in the constructor, after InitializeComponent has created the
    ''' controls and data adapters it uses.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GetSetUp()
    End Sub

    Private Sub frm_Close(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        MyBase.Dispose()
    End Sub

    ''' <summary>
    ''' The order matters: defaults are applied, the root folder is read and the grid menu is
    ''' attached before any data is fetched. GetSurveys already calls GetSurveyChildRecords, so the
    ''' call after it runs the child query a second time.
    ''' </summary>
    Friend Sub GetSetUp()
        Dim oFormSetup As New FormSetUp
        oFormSetup.ApplyDefaults(Me)
        Dim IGWebUtilities = New IG_WebUtilities()
        mstr_WebsiteRootFolder = IGWebUtilities.GetWebsiteRootFolder()
        dgQuestions.ContextMenu = ContextMenu1
        ' The survey query is whatever text txtSQLText holds at load time. GetSurveys rethrows its
        ' errors and nothing in this method catches them.
        GetSurveys(txtSQLText.Text)
        GetSurveyChildRecords()
    End Sub

    Private Sub cmdNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNext.Click
        ' Changing the Survey binding position changes the record shown in the bound controls,
        ' including txtSurveyID, so the child rows are reloaded after every move.
        BindingContext.Item(DsSurveys1, "Survey").Position += 1
        GetSurveyChildRecords()
    End Sub

    Private Sub cmdPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrevious.Click
        BindingContext.Item(DsSurveys1, "Survey").Position -= 1
        GetSurveyChildRecords()
    End Sub

    Private Sub cmdFirst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFirst.Click
        BindingContext.Item(DsSurveys1, "Survey").Position = 0
        GetSurveyChildRecords()
    End Sub

    Private Sub cmdLast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLast.Click
        ' Without this guard an empty table would give a position of -1.
        If (Me.DsSurveys1.Tables.Item("Survey").Rows.Count > 0) Then
            BindingContext.Item(DsSurveys1, "Survey").Position = DsSurveys1.Tables.Item("Survey").Rows.Count - 1
            GetSurveyChildRecords()
        End If
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Try
            ' The DialogResult enum is turned into its name, so the check compares against the
            ' text "Yes".
            Dim Msg As String = System.Windows.Forms.MessageBox.Show("Are you sure you want to save the data?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation).ToString
            If Msg = "Yes" Then
                UpdateSurveyTable()
            Else
                Exit Sub
            End If
        Catch ex As Exception
            ' Errors rethrown by UpdateSurveyTable end up here, where they are logged with the
            ' user, database and form name and then shown.
            Dim MyErr As New IG_Error
            MyErr.ErrorDate = Date.Now.ToString()
            MyErr.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            MyErr.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            MyErr.StackTrace = ex.StackTrace
            MyErr.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                MyErr.InnerException = ex.InnerException.ToString
            End If
            MyErr.FormName = Me.Name
            MyErr.RecordError()
            MessageBox.Show(ex.Message.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        End Try
    End Sub

    ''' <summary>
    ''' Clearing the whole dataset first keeps rows from an earlier query from mixing with the new
    ''' result. The passed text becomes the select command exactly as given.
    ''' </summary>
    Friend Sub GetSurveys(ByVal sSQLSelectCommand As String)
        Try
            DsSurveys1.Clear()
            daSurveys.SelectCommand.CommandText = sSQLSelectCommand
            daSurveys.Fill(DsSurveys1, "Survey")
            GetSurveyChildRecords()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Only the visible tab is loaded: index 0 fills questions and index 1 fills answers. The
    ''' hidden tab's dataset keeps whatever it last held. When txtSurveyID is blank, nothing is
    ''' queried.
    ''' </summary>
    Friend Sub GetSurveyChildRecords()
        If Trim(txtSurveyID.Text) <> "" Then
            Try
                If TabControl1.SelectedIndex = 0 Then
                    DsSurveyQuestions1.Clear()
                    daSurveyQuestions.SelectCommand.CommandText = "Select * From SurveyQuestions Where SurveyID = " & CInt(txtSurveyID.Text) & "Order By AnswerOrder ASC"
                    daSurveyQuestions.Fill(DsSurveyQuestions1, "SurveyQuestions")
                End If
                If TabControl1.SelectedIndex = 1 Then
                    DsSurveyAnswers1.Clear()
                    ' For SurveyID 12 the command reads "Select * From SurveyAnswers Where
                    ' SurveyID = 12 Order By ResponseID ASC". Non-numeric text makes CInt throw,
                    ' and that error is caught below.
                    daSurveyAnswers.SelectCommand.CommandText = "Select * From SurveyAnswers Where SurveyID = " & CInt(txtSurveyID.Text) & " Order By ResponseID ASC"
                    daSurveyAnswers.Fill(DsSurveyAnswers1, "SurveyAnswers")
                End If

            Catch ex As Exception
                Dim MyErr As New IG_Error
                MyErr.ErrorDate = Date.Now.ToString()
                MyErr.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
                MyErr.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
                MyErr.StackTrace = ex.StackTrace
                MyErr.ErrorMessage = ex.Message
                If Not ex.InnerException Is Nothing Then
                    MyErr.InnerException = ex.InnerException.ToString
                End If
                MyErr.FormName = Me.Name
                MyErr.RecordError()
                MessageBox.Show(ex.GetBaseException.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                ' Closes the shared connection if a failure left it open.
                If SqlConnection1.State = ConnectionState.Open Then
                    SqlConnection1.Close()
                End If
            End Try
        End If
    End Sub

    ''' <summary>
    ''' EndCurrentEdit pushes any value still being edited in a bound control into its DataRow.
    ''' Without it, HasChanges could miss the last edit. When nothing changed, no update is sent and
    ''' no message appears.
    ''' </summary>
    Friend Sub UpdateSurveyTable()
        Dim iChanges As Int32 = 0
        Try
            BindingContext.Item(DsSurveys1, "Survey").EndCurrentEdit()
            If DsSurveys1.HasChanges() Then
                iChanges = DsSurveys1.Tables("Survey").GetChanges.Rows.Count()
                daSurveys.Update(DsSurveys1, "Survey")
                MessageBox.Show("Survey Record Saved", "Message", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' The insert form opens as a sibling under the same MDI parent. The wait cursor covers its
    ''' construction.
    ''' </summary>
    Private Sub cmdNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNew.Click
        Me.Cursor = Cursors.WaitCursor
        Dim frm As New frmSurveyInsert
        frm.MdiParent = MdiParent
        frm.WindowState = FormWindowState.Maximized
        frm.ShowInSelvaTix()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub cmdLookup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLookup.Click
        Dim frm As New frmSurveyBrowser
        frm.MdiParent = Me.ParentForm
        frm.WindowState = FormWindowState.Maximized
        frm.ShowInSelvaTix()
    End Sub

    ''' <summary>
    ''' The current survey is deleted by its ID through IG_Survey, and the returned text is shown to
    ''' the user. The survey query then runs again so the deleted row drops out of the list. The
    ''' cursor is reset whichever button is chosen.
    ''' </summary>
    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        Dim strResponse As String
        Me.Cursor = Cursors.WaitCursor
        strResponse = MessageBox.Show("Are you sure you want to delete this Survey?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information).ToString()
        If strResponse = "Yes" Then
            Dim o_Survey As New IG_Survey
            Dim strMessage As String = o_Survey.DeleteSurveyRecord(CInt(txtSurveyID.Text))
            MessageBox.Show(strMessage, "Message", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            GetSurveys(txtSQLText.Text)
        End If
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' GetSurveyChildRecords loads only the visible tab, so switching tabs has to trigger a fresh
    ''' load.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        If Trim(txtSurveyID.Text) <> "" Then
            GetSurveyChildRecords()
        End If
    End Sub

    ''' <summary>
    ''' Exports whatever rows the answers grid currently shows.
    ''' </summary>
    Private Sub cmdExcelExportAnswers_Click(sender As Object, e As EventArgs) Handles cmdExcelExportAnswers.Click
        Dim o_excel As New IG_ExcelExport
        o_excel.CreateExcelFileFromXceedGrid(Me.dgAnswers)
        o_excel = Nothing
    End Sub

    Private Sub cmdExcelExportQuestions_Click(sender As Object, e As EventArgs) Handles cmdExcelExportQuestions.Click
        Dim o_excel As New IG_ExcelExport
        o_excel.CreateExcelFileFromXceedGrid(Me.dgQuestions)
        o_excel = Nothing
    End Sub

    ''' <summary>
    ''' Saves the question grid's edits. Calling EndEdit on each grid row first commits cell edits
    ''' still in progress into DsSurveyQuestions1, so the adapter Update can see them. Afterward the
    ''' questions are reloaded from the database.
    ''' </summary>
    Private Sub MenuItem4_Click(sender As Object, e As EventArgs) Handles MenuItem4.Click
        Dim dlgResult As DialogResult
        Dim objDataRow As Xceed.Grid.DataRow
        Try
            dlgResult = MessageBox.Show("Are you sure you want to save these changes?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If dlgResult = Windows.Forms.DialogResult.Yes Then
                For Each objDataRow In Me.dgQuestions.DataRows
                    objDataRow.EndEdit()
                Next objDataRow
                Me.daSurveyQuestions.Update(DsSurveyQuestions1)
                MessageBox.Show("ChangesSaved", "Message", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                GetSurveyChildRecords()
            Else
                Exit Sub
            End If
        Catch ex As Exception
            Dim MyErr As New IG_Error
            MyErr.ErrorDate = Date.Now.ToString()
            MyErr.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            MyErr.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            MyErr.StackTrace = ex.StackTrace
            MyErr.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                MyErr.InnerException = ex.InnerException.ToString
            End If
            MyErr.FormName = Me.Name
            MyErr.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' The insert form is prefilled with the current survey's ID, so the new question is tied to
    ''' that survey.
    ''' </summary>
    Private Sub MenuItem1_Click(sender As Object, e As EventArgs) Handles MenuItem1.Click
        Dim frm As New frmQuestionInsert
        frm.MdiParent = MdiParent
        frm.WindowState = FormWindowState.Maximized
        frm.txtSurveyID.Text = txtSurveyID.Text
        frm.ShowInSelvaTix()
    End Sub

    ''' <summary>
    ''' All selected question IDs are collected first, then each is deleted by ID, with no
    ''' confirmation. An empty selection deletes nothing but still reloads the grid.
    ''' </summary>
    Private Sub MenuItem2_Click(sender As Object, e As EventArgs) Handles MenuItem2.Click
        Dim objDataRow As Xceed.Grid.DataRow
        Dim arySelectedQuestions As New ArrayList
        Dim ix As Integer

        For Each objDataRow In Me.dgQuestions.DataRows
            If objDataRow.IsSelected Then
                arySelectedQuestions.Add(CInt(objDataRow.Cells("QuestionID").Value))
            End If
        Next objDataRow

        For ix = 0 To arySelectedQuestions.Count() - 1
            Dim o_survey As New IG_Survey()
            o_survey.DeleteSurveyQuestionRecord(CInt(arySelectedQuestions.Item(ix)))
        Next
        GetSurveyChildRecords()
    End Sub

    ''' <summary>
    ''' The address is built as WebRoot, then the website root folder, then the survey page path
    ''' with the current SurveyID as a query value. Process.Start passes it to the shell's default
    ''' handler.
    ''' </summary>
    Private Sub lnkViewSurvey_LinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs) Handles lnkViewSurvey.LinkClicked
        Dim mainPath As String
        mainPath = WC_ApplicationManager.ApplicationInstance.WebRoot() & mstr_WebsiteRootFolder & "/WCPages/WCSurveys/Survey.aspx?SurveyID=" & txtSurveyID.Text
        Process.Start(mainPath)
    End Sub
End Class
