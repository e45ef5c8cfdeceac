Imports System.Data.SqlClient
Imports System.Reflection
Imports BelreNo
Imports Belbenix
Imports Xunit

''' <summary>
''' Saving surveys and their questions on frmSurveyMain against the SQL Server stand-in: the form loads its
''' surveys as it does on opening (GetSurveys), then its own adapters write the survey (daSurveys, as
''' UpdateSurveyTable does) and its questions (daSurveyQuestions, as the questions grid's save does) with the
''' insert, update and delete commands that the form's designer reads from frmSurveyMain.resx.
''' </summary>
Public Class FormAdapterSqlDTests
    Implements IClassFixture(Of SqlServerFixture), IDisposable

    Private ReadOnly mstr_ConnectionString As String
    Private ReadOnly mstr_OldConnectionString As String
    Private ReadOnly mobj_OldLicenseContext As System.ComponentModel.LicenseContext

    Public Sub New(fixture As SqlServerFixture)
        mstr_ConnectionString = fixture.ConnectionString
        mstr_OldConnectionString = WC_ApplicationManager.ApplicationInstance.ConnectionString
        WC_ApplicationManager.ApplicationInstance.ConnectionString = fixture.ConnectionString
        ' Design time: WC_WindowsForm's constructor then does not ask the WPF main window (none under Mono) for the session ID.
        mobj_OldLicenseContext = System.ComponentModel.LicenseManager.CurrentContext
        System.ComponentModel.LicenseManager.CurrentContext = New System.ComponentModel.Design.DesigntimeLicenseContext()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        WC_ApplicationManager.ApplicationInstance.ConnectionString = mstr_OldConnectionString
        System.ComponentModel.LicenseManager.CurrentContext = mobj_OldLicenseContext
    End Sub

    ''' <summary>A Friend member of the form (its designer's components).</summary>
    Private Shared Function Member(frm As Object, name As String) As Object
        Return frm.GetType().GetProperty(name, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).GetValue(frm, Nothing)
    End Function

    Private Function Scalar(sql As String, id As Integer) As Object
        Using cn As New SqlConnection(mstr_ConnectionString)
            cn.Open()
            Using cmd As New SqlCommand(sql, cn)
                cmd.Parameters.AddWithValue("@ID", id)
                Return cmd.ExecuteScalar()
            End Using
        End Using
    End Function

    <Fact>
    Public Sub Saving_a_survey_and_its_questions_goes_through_the_forms_adapters()
        ' The form is made by name, so the tests need no reference to System.Windows.Forms.
        Using frm As IDisposable = CType(Activator.CreateInstance(GetType(dsSurveys).Assembly.GetType("Belbenix.frmSurveyMain")), IDisposable)
            frm.GetType().GetMethod("GetSurveys", BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).Invoke(frm, New Object() {"Select * From Survey"})
            Dim dsSurveys As DataSet = CType(Member(frm, "DsSurveys1"), DataSet)
            Dim daSurveys As SqlDataAdapter = CType(Member(frm, "daSurveys"), SqlDataAdapter)
            Dim surveys As DataTable = dsSurveys.Tables("Survey")

            Dim survey As DataRow = surveys.NewRow()
            survey("Title") = "Member satisfaction"
            survey("Descr") = "Yearly"
            survey("IsOpen") = True
            survey("StartDate") = New Date(2026, 1, 1)
            survey("EndDate") = New Date(2026, 12, 31)
            survey("DateCreated") = New Date(2026, 1, 1)
            survey("DateChanged") = New Date(2026, 1, 1)
            surveys.Rows.Add(survey)
            daSurveys.Update(dsSurveys, "Survey")

            ' The insert's refresh select hands the new SurveyID back to the row.
            Dim surveyID As Integer = CInt(survey("SurveyID"))
            Assert.True(surveyID > 0)
            Assert.Equal("Member satisfaction", Scalar("Select Title From Survey Where SurveyID = @ID", surveyID).ToString())

            survey("Title") = "Member survey"
            survey("IsOpen") = False
            daSurveys.Update(dsSurveys, "Survey")
            Assert.Equal("Member survey", Scalar("Select Title From Survey Where SurveyID = @ID", surveyID).ToString())
            Assert.False(CBool(Scalar("Select IsOpen From Survey Where SurveyID = @ID", surveyID)))

            Dim dsQuestions As DataSet = CType(Member(frm, "DsSurveyQuestions1"), DataSet)
            Dim daQuestions As SqlDataAdapter = CType(Member(frm, "daSurveyQuestions"), SqlDataAdapter)
            Dim question As DataRow = dsQuestions.Tables("SurveyQuestions").NewRow()
            question("SurveyID") = surveyID
            question("Question") = "How did you hear of us?"
            question("AnswerUI") = "TextBox"
            question("AnswerOrder") = 1
            dsQuestions.Tables("SurveyQuestions").Rows.Add(question)
            daQuestions.Update(dsQuestions)
            Dim questionID As Integer = CInt(question("QuestionID"))
            Assert.True(questionID > 0)

            question("Question") = "Who referred you?"
            daQuestions.Update(dsQuestions)
            Assert.Equal("Who referred you?", Scalar("Select Question From SurveyQuestions Where QuestionID = @ID", questionID).ToString())
            Assert.Equal(surveyID, CInt(Scalar("Select SurveyID From SurveyQuestions Where QuestionID = @ID", questionID)))

            question.Delete()
            daQuestions.Update(dsQuestions)
            Assert.Equal(0, CInt(Scalar("Select Count(*) From SurveyQuestions Where QuestionID = @ID", questionID)))

            survey.Delete()
            daSurveys.Update(dsSurveys, "Survey")
            Assert.Equal(0, CInt(Scalar("Select Count(*) From Survey Where SurveyID = @ID", surveyID)))
        End Using
    End Sub
End Class
