' Shows survey answers, filtered by survey, question and response IDs that the caller adds through
' the public Add methods before the form loads. On load, the form applies its defaults and then
' builds one SQL query from those lists. The query fills the typed dataset that the form's
' controls read from. When no ID was added, the query returns no rows instead of every answer.
' Fill errors are recorded with the user, database and form name, then shown in a message box.
Imports BelreNo

Public Class frmSurveyResponses
    Inherits WC_WindowsForm
    ''' <summary>
    ''' Each list turns into its own IN clause only when it is non-empty. The SQL is built only
    ''' during Load, so IDs added after the form is shown have no effect.
    ''' </summary>
    Private mary_SurveyIDs As New ArrayList
    Private mary_QuestionIDs As New ArrayList
    Private mary_ResponseIDs As New ArrayList

#Region "Public Interface"

    ''' <summary>
    ''' Duplicate IDs are allowed; they appear twice in the IN list, which does not change the rows
    ''' returned.
    ''' </summary>
    Public Sub AddSurvey(ByVal SurveyID As Integer)
        mary_SurveyIDs.Add(SurveyID)
    End Sub
    ''' <summary>
    ''' The value goes into the question filter and is matched against SurveyAnswers.QuestionID.
    ''' </summary>
    Public Sub AddQuestion(ByVal EventSignUpID As Integer)
        mary_QuestionIDs.Add(EventSignUpID)
    End Sub
    ''' <summary>
    ''' The value goes into the response filter and is matched against SurveyAnswers.ResponseID.
    ''' </summary>
    Public Sub AddResponse(ByVal AttendeeID As Integer)
        mary_ResponseIDs.Add(AttendeeID)
    End Sub

#End Region

#Region "Form Events"

    Private Sub frmSurveyResponses_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        GetSetUp()
    End Sub
    Private Sub frmSurveyResponses_Close(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Closed
        ' The form is disposed once it closes, so a closed instance cannot be shown again.
        Me.Dispose()
    End Sub

#End Region

#Region "Form Setup"

    Private Sub GetSetUp()

        Dim mobj_FormSetup As New FormSetUp
        mobj_FormSetup.ApplyDefaults(Me)

        ' Records are fetched only after the form defaults have been applied.
        Call GetSurveyResponses()

    End Sub

#End Region

#Region "SQL To Get Records From DB"

    Private Sub GetSurveyResponses()
        Try
            ' Clearing first stops a repeated fill from mixing old rows with the new result.
            Me.DsSurveyResponses1.Clear()
            ' The command text is replaced on every fill, so the query always reflects the current
            ' filter lists.
            Me.daSurveyResponses.SelectCommand.CommandText = GetSQL()
            daSurveyResponses.Fill(DsSurveyResponses1)

        Catch ex As Exception
            Dim objError As New IG_Error
            objError.ErrorDate = Date.Now.ToString
            objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                objError.InnerException = ex.InnerException.ToString
            End If
            objError.FormName = Me.Name
            objError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' This runs whether or not the fill succeeded, so an open connection is never left
            ' behind.
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try
    End Sub

    Private Function GetSQL() As String
        Dim returnSQL As String = ""
        ' Each name column uses a TOP 1 subquery, so a response linked to several sign-ups or
        ' attendees still gives one row per answer. ISNULL turns a missing match into an empty
        ' string. The left joins keep answers that have no profile or question.
        Dim selectSQL As String = "Select SurveyAnswers.*, ISNULL(Profile.ASF, '') as ASF, ISNULL(SurveyQuestions.Question, '') as Question, " & _
                                  "ISNULL((Select TOP 1 EventSignUps.Fname From EventSignUps Where SurveyAnswers.ResponseID = EventSignUps.SurveyResponseID), '') as EventSignUpFName, " & _
                                  "ISNULL((Select TOP 1 EventSignUps.Lname From EventSignUps Where SurveyAnswers.ResponseID = EventSignUps.SurveyResponseID), '') as EventSignUpLName, " & _
                                  "ISNULL((Select TOP 1 EventSignUps.OrgName From EventSignUps Where SurveyAnswers.ResponseID = EventSignUps.SurveyResponseID), '') as EventSignUpOrganization, " & _
                                  "ISNULL((Select TOP 1 EventAttendees.Fname From EventAttendees Where SurveyAnswers.ResponseID = EventAttendees.SurveyResponseID), '') as EventAttendeeFName, " & _
                                  "ISNULL((Select TOP 1 EventAttendees.Lname From EventAttendees Where SurveyAnswers.ResponseID = EventAttendees.SurveyResponseID), '') as EventAttendeeLName, " & _
                                  "ISNULL((Select TOP 1 EventAttendees.OrgName From EventAttendees Where SurveyAnswers.ResponseID = EventAttendees.SurveyResponseID), '') as EventAttendeeOrganization " & _
                                  "From SurveyAnswers Left Outer Join Profile On SurveyAnswers.profileID = Profile.ProfileID " & _
                                  "Left Outer Join SurveyQuestions On SurveyAnswers.QuestionID = SurveyQuestions.QuestionID"
        Dim whereSQL_SurveyIDs As String = ""
        Dim whereSQL_QuestionIDs As String = ""
        Dim whereSQL_ResponseIDs As String = ""
        Dim whereSQL As String = ""

        If mary_SurveyIDs.Count > 0 Then
            whereSQL_SurveyIDs = " AND SurveyID in " & ConvertArrayListToCommaList(mary_SurveyIDs)
        End If
        If mary_QuestionIDs.Count > 0 Then
            whereSQL_QuestionIDs = " AND SurveyAnswers.QuestionID in " & ConvertArrayListToCommaList(mary_QuestionIDs)
        End If
        If mary_ResponseIDs.Count > 0 Then
            whereSQL_ResponseIDs = " AND ResponseID in " & ConvertArrayListToCommaList(mary_ResponseIDs)
        End If
        ' For example, survey IDs {3} and response IDs {7,9} give " WHERE 1=1  AND SurveyID in (3)
        ' AND ResponseID in (7,9)". The 1=1 lets every clause start with AND.
        whereSQL = whereSQL_SurveyIDs & whereSQL_QuestionIDs & whereSQL_ResponseIDs
        If whereSQL.Trim <> "" Then
            whereSQL = " WHERE 1=1 " & whereSQL
        Else
            ' With no filters at all, the always-false condition returns an empty result instead
            ' of the whole table.
            whereSQL = " WHERE 1=2 "
        End If

        returnSQL = selectSQL & whereSQL

        Return returnSQL
    End Function

    Private Function ConvertArrayListToCommaList(ByVal Ary As ArrayList) As String
        Dim mint_value As Integer
        Dim mstr_list As String = ""
        ' For example, [4,8] builds "(4", then "(4,8", and finally "(4,8)". An empty list returns
        ' "", but callers only call this when Count is greater than zero.
        For Each mint_value In Ary
            If mstr_list = "" Then
                mstr_list = "(" & mint_value.ToString
            Else
                mstr_list = mstr_list & "," & mint_value.ToString
            End If
        Next
        If mstr_list <> "" Then
            mstr_list = mstr_list & ")"
        End If
        Return mstr_list
    End Function

#End Region

#Region "Grid Events"

    Private Sub colEventSignUpFName_SortDirectionChanged(sender As Object, e As EventArgs) Handles colEventSignUpFName.SortDirectionChanged

    End Sub

#End Region

End Class
