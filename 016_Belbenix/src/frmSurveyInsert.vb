Imports System.Data.SqlClient
Imports BelreNo

''' <summary>
''' Creates a survey (Survey: title, description, dates, open) and then takes its questions: Add
''' Question opens frmQuestionInsert for the saved survey, which calls GetQuestions here when it closes.
''' </summary>
Public Class frmSurveyInsert
    Inherits WC_WindowsForm

    Private Sub frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim fs As New FormSetUp
        fs.ApplyDefaults(Me)
        txtSurveyID.ReadOnly = True
        dteEndDate.Value = Date.Today.AddMonths(1)
        chkIsOpen.Checked = True
        cmdAddQuestion.Enabled = False
    End Sub

    ''' <summary>Lists the questions of the saved survey in their order.</summary>
    Public Sub GetQuestions()
        If txtSurveyID.Text.Trim = "" Then Exit Sub
        Dim dt As New DataTable
        Using da As New SqlDataAdapter("SELECT QuestionID, AnswerOrder, CAST(Question AS NVARCHAR(4000)) AS Question, AnswerUI FROM SurveyQuestions WHERE SurveyID = @SurveyID ORDER BY AnswerOrder", WC_ApplicationManager.ApplicationInstance.ConnectionString)
            da.SelectCommand.Parameters.AddWithValue("@SurveyID", CInt(txtSurveyID.Text))
            da.Fill(dt)
        End Using
        dgQuestions.DataSource = dt
    End Sub

    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        If txtTitle.Text.Trim = "" Then
            MessageBox.Show("Please enter a title.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Try
            Using cn As New SqlConnection(WC_ApplicationManager.ApplicationInstance.ConnectionString)
                Dim cmd As New SqlCommand("", cn)
                If txtSurveyID.Text.Trim = "" Then
                    cmd.CommandText = "INSERT INTO Survey(Title, Descr, IsOpen, StartDate, EndDate, DateCreated, DateChanged) VALUES(@Title, @Descr, @IsOpen, @StartDate, @EndDate, @DateChanged, @DateChanged); SELECT CAST(SCOPE_IDENTITY() AS int)"
                Else
                    cmd.CommandText = "UPDATE Survey SET Title = @Title, Descr = @Descr, IsOpen = @IsOpen, StartDate = @StartDate, EndDate = @EndDate, DateChanged = @DateChanged WHERE SurveyID = @SurveyID; SELECT @SurveyID"
                    cmd.Parameters.AddWithValue("@SurveyID", CInt(txtSurveyID.Text))
                End If
                cmd.Parameters.AddWithValue("@Title", txtTitle.Text.Trim)
                cmd.Parameters.AddWithValue("@Descr", txtDescr.Text)
                cmd.Parameters.AddWithValue("@IsOpen", chkIsOpen.Checked)
                cmd.Parameters.AddWithValue("@StartDate", dteStartDate.Value.Date)
                cmd.Parameters.AddWithValue("@EndDate", dteEndDate.Value.Date)
                cmd.Parameters.AddWithValue("@DateChanged", Date.Now)
                cn.Open()
                txtSurveyID.Text = CInt(cmd.ExecuteScalar).ToString
            End Using
            cmdAddQuestion.Enabled = True
            GetQuestions()
            For Each frm As Form In WC_WindowsFormApplication.ApplicationInstance.OpenForms()
                If frm.Name = "frmSurveyMain" Then CType(frm, frmSurveyMain).GetSurveyChildRecords()
            Next
            MessageBox.Show("Survey Saved", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub cmdAddQuestion_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAddQuestion.Click
        Dim frm As New frmQuestionInsert
        frm.MdiParent = Me.MdiParent
        frm.WindowState = FormWindowState.Maximized
        frm.txtSurveyID.Text = txtSurveyID.Text
        frm.ShowInSelvaTix()
    End Sub

    Private Sub cmdClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

End Class
