' A Windows form for adding a question to a survey and, for drop-down questions, building the
' question's pick list of answers. On load it applies form defaults and proposes an answer order
' one past the survey's current question count. Saving, or adding the first pick-list item,
' inserts the question through IG_Survey and stores the new question ID taken from the returned
' message. While a question ID is present, Save stays disabled. Each pick-list add or remove
' reloads the list from the database. On close, any open survey forms are told to refresh.
Imports BelreNo
Imports WelviNo
Imports System.Data
Imports System.Data.SqlClient

Public Class frmQuestionInsert
    Inherits WC_WindowsForm

    Private Sub frmMain_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        GetSetUp()

    End Sub

    ''' <summary>
    ''' Finds open forms by their Name and refreshes them, so the survey screens show questions
    ''' added here. Then it disposes this form.
    ''' </summary>
    Private Sub frmMain_Close(sender As System.Object, e As System.EventArgs) Handles MyBase.Closed
        Dim aWin As Form
        For Each aWin In WC_WindowsFormApplication.ApplicationInstance.OpenForms()
            If aWin.Name = "frmSurveyInsert" Then
                CType(aWin, frmSurveyInsert).GetQuestions()
            End If
            If aWin.Name = "frmSurveyMain" Then
                CType(aWin, frmSurveyMain).GetSurveyChildRecords()
            End If
        Next
        MyBase.Dispose()
    End Sub

    Friend Sub GetSetUp()

        Dim aForm As New FormSetUp
        aForm.ApplyDefaults(Me)


        ' get the next answer Order Value
        txtAnswerOrder.Text = GetNextAnswerOrder().ToString()

        ddAnswerType.SelectedIndex = 0

    End Sub


    ''' <summary>
    ''' Returns the survey's question count plus one. For example, 3 existing questions gives 4. If
    ''' no row is read, the default of 1 is returned. Finally closes the connection even when the
    ''' query throws.
    ''' </summary>
    Private Function GetNextAnswerOrder() As Integer
        Dim nRtn As Integer = 1
        Try
            'get next answer order
            SqlCommand1.CommandText = "Select Count(*) From SurveyQuestions Where SurveyID = @SurveyID"
            ' SqlCommand1 is shared with GetAnswerPickList, so parameters left from the other
            ' query must be cleared first.
            SqlCommand1.Parameters.Clear()
            SqlCommand1.Parameters.AddWithValue("@SurveyID", txtSurveyID.Text)
            SqlConnection1.Open()
            Dim reader As SqlDataReader = SqlCommand1.ExecuteReader

            Do While reader.Read
                ' COUNT(*) yields exactly one row, so this runs once.
                nRtn = reader.GetInt32(0) + 1
            Loop

            reader.Close()
            SqlConnection1.Close()

        Catch ex As Exception
            Throw ex
        Finally
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try

        Return nRtn

    End Function

    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSave.Click

        Dim sMsg As String

        ' Get user confirmation on save
        sMsg = MessageBox.Show("Are you sure you want to save this survey?", "Message", MessageBoxButtons.YesNo, _
            MessageBoxIcon.Information).ToString()

        ' DialogResult.Yes converts to the string "Yes", so this is the confirmation test.
        If sMsg = "Yes" Then
            Dim aSurvey As New IG_Survey
            Dim sReturn As String
            Dim sQID As String
            sReturn = aSurvey.InsertSurveyQuestion(CInt(txtSurveyID.Text), txtQuestion.Text, ddAnswerType.Text, CInt(txtAnswerOrder.Text))
            ' Takes everything after the 12-character marker "Question ID " to the end. For
            ' example, "... Question ID 57" gives "57". If the marker is missing, InStr returns 0
            ' and the text from character 12 onward is taken instead.
            sQID = Mid(sReturn, InStr(sReturn, "Question ID ") + 12)
            MessageBox.Show(sReturn, "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            txtQuestionID.Text = sQID
            ' Clearing txtQuestionID fires its TextChanged handler, which re-enables Save for the
            ' next question.
            ClearForm()
        End If

    End Sub

    Private Sub ddAnswerType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddAnswerType.SelectedIndexChanged

        ' Index 2 is the drop-down list answer type. Only that type can have pick-list items.
        Select Case ddAnswerType.SelectedIndex
            Case 2  ' Drop Down List
                grpPicklist.Enabled = True
            Case Else
                grpPicklist.Enabled = False
        End Select

    End Sub

    Private Sub cmdAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAdd.Click

        Dim sMsg As String

        ' Get user confirmation
        sMsg = MessageBox.Show("Are you sure you want to add this Answer?", "Message", MessageBoxButtons.YesNo, _
            MessageBoxIcon.Information).ToString()

        If sMsg = "Yes" Then
            Try
                ' insert the question if we need to
                If Trim(txtQuestionID.Text) = "" Then
                    Dim aSurvey As New IG_Survey
                    Dim sReturn As String
                    Dim sQID As String
                    sReturn = aSurvey.InsertSurveyQuestion(CInt(txtSurveyID.Text), txtQuestion.Text, ddAnswerType.Text, CInt(txtAnswerOrder.Text))
                    sQID = Mid(sReturn, InStr(sReturn, "Question ID ") + 12)
                    MessageBox.Show(sReturn, "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    txtQuestionID.Text = sQID
                End If

                Dim aSurvey1 As New IG_Survey
                ' The new item's order is the current list count plus one. For example, two listed
                ' items gives order 3.
                aSurvey1.InsertSurveyQuestionPickListItem(CInt(txtSurveyID.Text), CInt(txtQuestionID.Text), lstPickList.Items.Count + 1, txtPicklistItem.Text)
                GetAnswerPickList()

            Catch ex As Exception
                Throw ex

            End Try

        End If
    End Sub

    Private Sub cmdRemove_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdRemove.Click

        Dim sMsg As String

        ' Get user confirmation
        sMsg = MessageBox.Show("Are you sure you want to delete this Answer?", "Message", MessageBoxButtons.YesNo, _
            MessageBoxIcon.Information).ToString()

        If sMsg = "Yes" Then

            ' if line isn't selected get outta here
            If lstPickList.SelectedIndex < 0 Then
                Exit Sub
            End If

            Try
                Dim aSurvey As New IG_Survey
                ' The item is identified by the question ID and the displayed response text.
                aSurvey.DeleteSurveyQuestionPickListItem(CInt(txtQuestionID.Text), lstPickList.SelectedItem.ToString())
                GetAnswerPickList()

            Catch ex As Exception
                Throw ex

            End Try

        End If

    End Sub

    ''' <summary>
    ''' Clears the list and the entry box, then reloads all responses for the current question ID.
    ''' </summary>
    Private Sub GetAnswerPickList()
        Try
            lstPickList.Items.Clear()
            txtPicklistItem.Text = ""
            SqlCommand1.CommandText = "Select Response From SurveyQuestionPickList Where QuestionID = @QuestionID"
            SqlCommand1.Parameters.Clear()
            SqlCommand1.Parameters.AddWithValue("@QuestionID", txtQuestionID.Text)
            SqlConnection1.Open()
            Dim reader As SqlDataReader = SqlCommand1.ExecuteReader

            Do While reader.Read
                lstPickList.Items.Add(reader.Item("Response").ToString())
            Loop

            reader.Close()
            SqlConnection1.Close()

        Catch ex As Exception
            Throw ex

        End Try

    End Sub

    Private Sub ClearForm()

        ' clear the form
        txtQuestion.Text = ""
        txtQuestionID.Text = ""
        ddAnswerType.SelectedIndex = 0
        lstPickList.Items.Clear()

    End Sub

    Private Sub cmdDone_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdDone.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' Save is disabled once a question ID exists and enabled again when the ID is cleared.
    ''' </summary>
    Private Sub txtQuestionID_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtQuestionID.TextChanged

        If txtQuestionID.Text <> "" Then
            cmdSave.Enabled = False
        Else
            cmdSave.Enabled = True
        End If

    End Sub

End Class
