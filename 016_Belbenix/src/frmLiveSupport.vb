Imports BelreNo

''' <summary>
''' The conversation ID box holds "0" until the first message is sent, and the refresh, send and
''' close steps all read their ID from that box.
''' </summary>
Public Class frmLiveSupport

    'Class Properties
    Private mstr_FullName         As String = ""         'Full name of user
    Private mbol_Running          As Boolean = False     'Flag if currently running the conversation querry
    Private mstr_Conversation     As String = ""         'Holder for Conversation

    Private Sub frmLiveSupport_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'Purpose : On Form Load


        Dim lobj_Data As IG_Data

        Try

            'Set Initial Focus
            txtMessage.Focus()

            'Format Form
            Dim lobj_FormSetup As New FormSetUp
            lobj_FormSetup.ApplyDefaults(Me)

            'Get the Full name of the user
            lobj_Data = New IG_Data("")
            ' The refresh timer is enabled only after this lookup, so if it throws, the catch
            ' leaves polling off for this window.
            mstr_FullName = lobj_Data.ExecuteScalarCommand("Select FullName From USers Where UserNum = " & WC_ApplicationManager.ApplicationInstance.WC_UserNum.ToString,
                                                           IG_Data.ExpectedType.StringType, Nothing, Nothing).ToString
            lobj_Data.Dispose()
            ' A blank full name falls back to the login name so sent messages always carry a name.
            If mstr_FullName.Trim = "" Then
                mstr_FullName = WC_ApplicationManager.ApplicationInstance.WC_Username
            End If


            'Set Timer to Enabled to pull Conversation
            Timer1.Enabled = True


        Catch ex As Exception

            'Build Error Object and display message for user
            Dim lobj_Error As New IG_Error
            lobj_Error.ErrorDate = Date.Now.ToString
            lobj_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            lobj_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            lobj_Error.StackTrace = ex.StackTrace
            lobj_Error.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then lobj_Error.InnerException = ex.InnerException.ToString
            lobj_Error.FormName = Me.Name
            lobj_Error.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub

    Private Sub frmLiveSupport_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        'Purpose : Close Out the support conversation

        Try

            Dim lobj_Support As New IG_LiveSupport
            ' Errors are swallowed so that a failed close never stops the window from closing.
            lobj_Support.CloseConversation(CInt(txtConversationID.Text))

            'Clean-Up
            lobj_Support = Nothing

        Catch ex As Exception

        End Try

    End Sub

    Private Sub cmdSend_Click(sender As Object, e As EventArgs) Handles cmdSend.Click
        'Purpose : Send the message to the customer support center

        Me.Cursor = Cursors.WaitCursor

        Try

            Dim lobj_Support As New IG_LiveSupport
            ' Before the first send the ID is 0, and the ID returned afterwards is used from then
            ' on.
            lobj_Support.SendMessage(mstr_FullName, txtMessage.Text.Trim, CInt(txtConversationID.Text))
            txtMessage.Text = ""        'Clear out the message box
            txtMessage.Focus()          'Send focus back for a new message
            If txtConversationID.Text = "0" Then                        'If this is the first time thru ad the conversation id to the UI
                txtConversationID.Text = lobj_Support.ConversationID.ToString
            End If

            lobj_Support = Nothing      'Clean-up (This does not close teh conversation)

        Catch ex As Exception

            'Build Error Object and display message for user
            Dim lobj_Error As New IG_Error
            lobj_Error.ErrorDate = Date.Now.ToString
            lobj_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            lobj_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            lobj_Error.StackTrace = ex.StackTrace
            lobj_Error.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then lobj_Error.InnerException = ex.InnerException.ToString
            lobj_Error.FormName = Me.Name
            lobj_Error.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

        Me.Cursor = Cursors.Default

    End Sub

    Private Sub Timer1_Tick(ByVal sender As Object, e As EventArgs) Handles Timer1.Tick
        'Purpose : Trigger the Conversation update

        Try

            'Get the conversation if Currently idle and no activeness running
            If mbol_Running = False Then
                ' RunWorkerAsync throws if the worker is still busy, so both checks must pass.
                If Me.BackgroundWorker1.IsBusy = False Then
                    Me.BackgroundWorker1.RunWorkerAsync()
                End If
            End If

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    Private Sub BackgroundWorker1_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        'Purpose : Pull the new information for the converstion

        Try

            ' IsBusy already reads False while RunWorkerCompleted runs, so this flag is what stops
            ' ticks from starting another pull while the error box is open.
            mbol_Running = True     'Set Running to True so that we only run one instance at a time
            Dim lobj_Support As New IG_LiveSupport
            ' This returns the whole conversation, which replaces the displayed text on each
            ' refresh rather than being appended.
            mstr_Conversation = lobj_Support.GetConversation(CInt(txtConversationID.Text))
            lobj_Support = Nothing

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    Private Sub BackgroundWorker1_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        'Purpose : Display the conversation for the user

        Try

            If Not e.Error Is Nothing Then
                MessageBox.Show(e.Error.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                txtConversation.Text = mstr_Conversation
                txtConversation.ScrollToCaret()
            End If

            ' This is cleared on the error path too, so polling resumes after a failed pull.
            mbol_Running = False        'Set Running to false so that we can run another

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

End Class
