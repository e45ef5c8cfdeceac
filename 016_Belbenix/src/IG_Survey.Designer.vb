Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.Threading

Public Class IG_Survey
    Inherits System.ComponentModel.Component

    'Component overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents SqlCommand1 As SqlClient.SqlCommand
    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        MyClass.New()

        'Required for Windows.Forms Class Composition Designer support
        Container.Add(Me)
    End Sub

    Public Sub New()
        MyBase.New()

        'This call is required by the Component Designer.
        InitializeComponent()

    End Sub

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.  Do not modify it
    'using the code editor.
    Friend WithEvents SqlConnection1 As SqlClient.SqlConnection
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
        Dim AppReader As System.Configuration.AppSettingsReader = New System.Configuration.AppSettingsReader
        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection
        '
        'SqlCommand1
        '
        Me.SqlCommand1.Connection = Me.SqlConnection1
        '
        'SqlConnection1
        '
        Me.SqlConnection1.ConnectionString = BelreNo.WC_ApplicationManager.ApplicationInstance.ConnectionString

    End Sub

    Function InsertSurveyRecord(ByVal Title As String, ByVal Descr As String, ByVal IsOpen As Integer, ByVal StartDate As String, ByVal EndDate As String) As String

        Dim sTitle, sDescr, sStartDate, sEndDate, sDate As String

        sTitle = If(Title, "")
        sDescr = If(Descr, "")
        sStartDate = If(StartDate, "")
        sEndDate = If(EndDate, "")
        sDate = Today.ToShortDateString

        Dim newID As Integer = 0

        Try
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
            SqlCommand1.Parameters.Clear()
            SqlCommand1.Parameters.AddWithValue("@Title", sTitle)
            SqlCommand1.Parameters.AddWithValue("@Descr", sDescr)
            SqlCommand1.Parameters.AddWithValue("@StartDate", sStartDate)
            SqlCommand1.Parameters.AddWithValue("@EndDate", sEndDate)
            SqlCommand1.Parameters.AddWithValue("@Date", sDate)
            SqlCommand1.CommandText = "INSERT INTO Survey(Title, Descr, IsOpen, StartDate, EndDate, DateCreated, DateChanged)" & _
                                      "Values(@Title, @Descr, " & IsOpen & ", @StartDate, @EndDate, @Date, @Date)"
            SqlConnection1.Open()
            SqlCommand1.ExecuteNonQuery()

            'Get SurveyID
            SqlCommand1.CommandText = "Select @@Identity"
            newID = CInt(SqlCommand1.ExecuteScalar)

            SqlConnection1.Close()
            Return "Record Saved - Survey ID " & newID.ToString

        Catch ex As Exception
            Return ex.Message
        End Try

    End Function
    Function UpdateSurveyRecord(ByVal SurveyID As Integer, ByVal Title As String, ByVal Descr As String, ByVal IsOpen As Integer, ByVal StartDate As String, ByVal EndDate As String) As String

        Dim sTitle, sDescr, sStartDate, sEndDate, sDate As String

        sTitle = If(Title, "")
        sDescr = If(Descr, "")
        sStartDate = If(StartDate, "")
        sEndDate = If(EndDate, "")
        sDate = Today.ToShortDateString


        Try
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
            SqlCommand1.Parameters.Clear()
            SqlCommand1.Parameters.AddWithValue("@Title", sTitle)
            SqlCommand1.Parameters.AddWithValue("@Descr", sDescr)
            SqlCommand1.Parameters.AddWithValue("@StartDate", sStartDate)
            SqlCommand1.Parameters.AddWithValue("@EndDate", sEndDate)
            SqlCommand1.Parameters.AddWithValue("@Date", sDate)
            SqlCommand1.CommandText = "Update Survey " & _
                                      "set Title = @Title, " & _
                                          "Descr = @Descr, " & _
                                          "IsOpen = " & IsOpen & ", " & _
                                          "StartDate = @StartDate, " & _
                                          "EndDate = @EndDate, " & _
                                          "DateChanged = @Date " & _
                                    "Where SurveyID = " & SurveyID
            SqlConnection1.Open()
            SqlCommand1.ExecuteNonQuery()

            SqlConnection1.Close()
            Return "Survey Saved"

        Catch ex As Exception
            Return ex.Message
        End Try

    End Function
    Function DeleteSurveyRecord(ByVal SurveyID As Integer) As String


        Try
            SqlCommand1.CommandText = "Delete From Survey Where SurveyID = " & SurveyID & _
                                      " Delete From SurveyQuestions Where SurveyID = " & SurveyID & _
                                      " Delete From SurveyAnswers Where SurveyID = " & SurveyID & _
                                      " Delete From SurveyQuestionPickList Where SurveyID = " & SurveyID
            SqlConnection1.Open()
            SqlCommand1.ExecuteNonQuery()
            SqlConnection1.Close()

            Return "Survey Deleted"

        Catch ex As Exception
            Return ex.Message
        End Try

    End Function
    Function InsertSurveyQuestion(ByVal SurveyID As Integer, ByVal Question As String, ByVal AnswerUI As String, ByVal AnswerOrder As Integer) As String

        Dim sSurveyID As Integer
        Dim sQuestion, sAnswerUI As String
        Dim lAnswerOrder As Integer

        sSurveyID = SurveyID
        sQuestion = If(Question, "")
        sAnswerUI = If(AnswerUI, "")
        lAnswerOrder = AnswerOrder

        Dim newID As Integer = 0

        Try
            SqlCommand1.Parameters.Clear()
            SqlCommand1.Parameters.AddWithValue("@Question", sQuestion)
            SqlCommand1.Parameters.AddWithValue("@AnswerUI", sAnswerUI)
            SqlCommand1.CommandText = "INSERT INTO SurveyQuestions(SurveyID, Question, AnswerUI, AnswerOrder)" & _
                                      "Values(" & sSurveyID & ", @Question, @AnswerUI, " & lAnswerOrder.ToString & ")"
            SqlConnection1.Open()
            SqlCommand1.ExecuteNonQuery()

            'Get QuestionID
            SqlCommand1.CommandText = "Select @@Identity"
            newID = CInt(SqlCommand1.ExecuteScalar)

            SqlConnection1.Close()
            Return "Question Saved - Question ID " & newID.ToString

        Catch ex As Exception
            Throw ex
        End Try

    End Function
    Function UpdateSurveyQuestion(ByVal QuestionID As Integer, ByVal SurveyID As Integer, ByVal Question As String, ByVal AnswerUI As String) As String

        Dim sSurveyID As Integer
        Dim sQuestion, sAnswerUI As String

        sSurveyID = SurveyID
        sQuestion = If(Question, "")
        sAnswerUI = If(AnswerUI, "")

        Try
            SqlCommand1.Parameters.Clear()
            SqlCommand1.Parameters.AddWithValue("@Question", sQuestion)
            SqlCommand1.Parameters.AddWithValue("@AnswerUI", sAnswerUI)
            SqlCommand1.CommandText = "Update SurveyQuestions Set SurveyID = " & sSurveyID & ", Question = @Question, AnswerUI = @AnswerUI Where QuestionID = " & QuestionID
            SqlConnection1.Open()
            SqlCommand1.ExecuteNonQuery()
            SqlConnection1.Close()

            Return "Question Saved"

        Catch ex As Exception
            Return ex.Message
        End Try

    End Function
    Function DeleteSurveyQuestionRecord(ByVal QuestionID As Integer) As String


        Try
            SqlCommand1.CommandText = "Delete From SurveyQuestions Where QuestionID = " & QuestionID & _
                                      " Delete From SurveyQuestionPickList Where QuestionID = " & QuestionID & _
                                      " Delete From SurveyAnswers Where QuestionID = " & QuestionID
            SqlConnection1.Open()
            SqlCommand1.ExecuteNonQuery()
            SqlConnection1.Close()

            Return "Question Deleted"

        Catch ex As Exception
            Return ex.Message
        End Try

    End Function
    Function InsertSurveyQuestionPickListItem(ByVal SurveyID As Integer, ByVal QuestionID As Integer, ByVal Sequence As Integer, ByVal Response As String) As String

        Dim sSurveyID, sQuestionID, sSequence As Integer
        Dim sResponse As String

        sSurveyID = SurveyID
        sQuestionID = QuestionID
        sSequence = Sequence
        sResponse = If(Response, "")

        Try
            SqlCommand1.Parameters.Clear()
            SqlCommand1.Parameters.AddWithValue("@Response", sResponse)
            SqlCommand1.CommandText = "INSERT INTO SurveyQuestionPickList(SurveyID, QuestionID, Sequence, Response)" & _
                                      "Values(" & sSurveyID & ", " & sQuestionID & ", " & sSequence & ", @Response)"
            SqlConnection1.Open()
            SqlCommand1.ExecuteNonQuery()

            SqlConnection1.Close()
            Return "Record Saved"

        Catch ex As Exception
            Return ex.Message
        End Try

    End Function
    Function UpdateSurveyQuestionPickListItem(ByVal PickListID As Integer, ByVal SurveyID As Integer, ByVal QuestionID As Integer, ByVal Sequence As Integer, ByVal Response As String) As String

        Dim sSurveyID, sQuestionID, sSequence As Integer
        Dim sResponse As String

        sSurveyID = SurveyID
        sQuestionID = QuestionID
        sSequence = Sequence
        sResponse = If(Response, "")

        Try
            SqlCommand1.Parameters.Clear()
            SqlCommand1.Parameters.AddWithValue("@Response", sResponse)
            SqlCommand1.CommandText = "Update SurveyQuestionPickList Set SurveyID = " & sSurveyID & _
                                      ", QuestionID = " & sQuestionID & _
                                      ", Sequence = " & sSequence & _
                                      ", Response = @Response" & _
                                      " Where PickListID = " & PickListID
            SqlConnection1.Open()
            SqlCommand1.ExecuteNonQuery()

            SqlConnection1.Close()
            Return "Record Saved"

        Catch ex As Exception
            Return ex.Message
        End Try

    End Function
    Function DeleteSurveyQuestionPickListItem(ByVal QuestionID As Integer, ByVal Response As String) As String

        Dim sResponse As String
        sResponse = If(Response, "")

        Try
            SqlCommand1.Parameters.Clear()
            SqlCommand1.Parameters.AddWithValue("@Response", sResponse)
            SqlCommand1.CommandText = "Delete From SurveyQuestionPickList Where QuestionID = " & QuestionID & " AND Response = @Response"
            SqlConnection1.Open()
            SqlCommand1.ExecuteNonQuery()

            SqlConnection1.Close()
            Return "Record Deleted"

        Catch ex As Exception
            Return ex.Message
        End Try

    End Function
    Function DeleteALLSurveyQuestionPickListItems(ByVal QuestionID As Integer) As String


        Try
            SqlCommand1.CommandText = "Delete From SurveyQuestionPickList Where QuestionID = " & QuestionID
            SqlConnection1.Open()
            SqlCommand1.ExecuteNonQuery()

            SqlConnection1.Close()
            Return "Records Deleted"

        Catch ex As Exception
            Return ex.Message
        End Try

    End Function
    Function InsertSurveyAnswerRecord(ByVal SurveyID As Integer, ByVal QuestionID As Integer, ByVal ProfileID As Integer, ByVal Answer As String, ByVal ResponseID As Integer) As String

        Dim sSurveyID, sQuestionID, sProfileID As Integer
        Dim sAnswer, sDate As String

        sSurveyID = SurveyID
        sQuestionID = QuestionID
        sProfileID = ProfileID
        sAnswer = If(Answer, "")
        sDate = Today.ToShortDateString


        Try
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()

            SqlCommand1.Parameters.Clear()
            SqlCommand1.Parameters.AddWithValue("@Answer", sAnswer)
            SqlCommand1.Parameters.AddWithValue("@Date", sDate)
            SqlCommand1.CommandText = "INSERT INTO SurveyAnswers(SurveyID, QuestionID, ProfileID, Answer, DateCreated, DateChanged, ResponseID)" & _
                                      "Values(" & sSurveyID & ", " & sQuestionID & ", " & sProfileID & ", @Answer, @Date, @Date, " & ResponseID.ToString & ")"
            SqlConnection1.Open()
            SqlCommand1.ExecuteNonQuery()

            SqlConnection1.Close()
            Return "Survey Saved"

        Catch ex As Exception
            Return ex.Message
        End Try


    End Function
    Function UpdateSurveyAnswerRecord(ByVal AnswerID As Integer, ByVal SurveyID As Integer, ByVal QuestionID As Integer, ByVal ProfileID As Integer, ByVal Answer As String, ByVal ResponseID As Integer) As String

        Dim sSurveyID, sQuestionID, sProfileID As Integer
        Dim sAnswer, sDate As String

        sSurveyID = SurveyID
        sQuestionID = QuestionID
        sProfileID = ProfileID
        sAnswer = If(Answer, "")
        sDate = Today.ToShortDateString


        Try

            SqlCommand1.Parameters.Clear()
            SqlCommand1.Parameters.AddWithValue("@Answer", sAnswer)
            SqlCommand1.Parameters.AddWithValue("@Date", sDate)
            SqlCommand1.CommandText = "Update SurveyAnswer " & _
                                      "set SurveyID = " & sSurveyID & ", " & _
                                          "QuestionID = " & sQuestionID & ", " & _
                                          "ProfileID = " & sProfileID & ", " & _
                                          "Answer = @Answer, " & _
                                          "DateChanged = @Date, " & _
                                          "ResponseID = " & ResponseID.ToString & _
                                    " Where AnswerID = " & AnswerID
            SqlConnection1.Open()
            SqlCommand1.ExecuteNonQuery()

            SqlConnection1.Close()
            Return "Survey Saved"

        Catch ex As Exception
            Return ex.Message
        End Try

    End Function
    Function DeleteSurveyAnswerRecord(ByVal AnswerID As Integer) As String

        Try
            SqlCommand1.CommandText = "Delete From SurveyAnswer Where AnswerID = " & AnswerID
            SqlConnection1.Open()
            SqlCommand1.ExecuteNonQuery()
            SqlConnection1.Close()

            Return "Answer Deleted"

        Catch ex As Exception
            Return ex.Message
        End Try

    End Function


End Class
