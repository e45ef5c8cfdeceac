' Admin console for live support chats. On load it finds the display name of the signed-in user,
' then a timer keeps refilling the conversation list, colors each row as open or closed, and shows
' the text of one conversation. The conversation ID text box is the shared state: entering a grid
' row writes it, each tick reads it to choose which conversation to show, and Send and Close act
' on the ID it holds. Each handler records a failure through IG_Error, then shows its message.
Imports BelreNo

Public Class frmLiveSupportAdmin

    Private mstr_FullName As String = ""
    Private mstr_Conversation As String = ""
    Private mint_CurrentConversationID As Integer = 0
    ''' <summary>
    ''' Set at the start of a tick and cleared at its end, so a tick that fires while another is
    ''' still running does nothing.
    ''' </summary>
    Private mbol_Running As Boolean = False

    Private Sub frmLiveSupport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            txtMessage.Focus()

            Dim oFormSetUp As FormSetUp
            oFormSetUp = New FormSetUp
            oFormSetUp.ApplyDefaults(Me)

            Dim oData As IG_Data
            oData = New IG_Data("")

            ' Messages sent from this form carry this name, so it must be set before the timer
            ' starts polling.
            mstr_FullName = oData.ExecuteScalarCommand("Select FullName From Users Where UserNum = " & WC_ApplicationManager.ApplicationInstance.WC_UserNum.ToString, IG_Data.ExpectedType.StringType, Nothing, Nothing).ToString

            oData.Dispose()

            ' A user with a blank FullName falls back to the login name, so the sender name is
            ' never blank.
            If mstr_FullName.Trim = "" Then
                mstr_FullName = WC_ApplicationManager.ApplicationInstance.WC_Username
            End If

            ' Enabled as the last step, so the first tick runs only after the display name is
            ' resolved.
            Timer1.Enabled = True

        Catch ex As Exception
            'Record the error
            Dim oError As IG_Error
            ' Saves the time, user, database, stack trace, message, any inner exception and form
            ' name, then tells the user.
            oError = New IG_Error
            oError.ErrorDate = Date.Now.ToString
            oError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            oError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            oError.StackTrace = ex.StackTrace
            oError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then oError.InnerException = ex.InnerException.ToString
            oError.FormName = Me.Name
            oError.RecordError()


            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub cmdSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSend.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' CInt on an empty or non-numeric ID throws and ends in the error handler below. A
            ' zero or negative ID gets the notice in the Else branch instead.
            If CInt(txtConversationID.Text) > 0 Then
                Dim oLiveSupport As IG_LiveSupport
                oLiveSupport = New IG_LiveSupport
                oLiveSupport.ConversationID = CInt(txtConversationID.Text)
                ' The message text is trimmed before it is sent, and the display name from load is
                ' the sender. The shown transcript changes only when the next tick reloads it.
                oLiveSupport.SendMessage(mstr_FullName, txtMessage.Text.Trim, CInt(txtConversationID.Text))
                oLiveSupport = Nothing
                ' The box is cleared only after SendMessage returns, so a failed send keeps the
                ' typed text.
                txtMessage.Text = ""
                txtMessage.Focus()

            Else
                MessageBox.Show("There must be a valid conversation ID to respond.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            'Record the error
            Dim oError As IG_Error
            oError = New IG_Error
            oError.ErrorDate = Date.Now.ToString
            oError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            oError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            oError.StackTrace = ex.StackTrace
            oError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then oError.InnerException = ex.InnerException.ToString
            oError.FormName = Me.Name
            oError.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Try
            If mbol_Running = False Then
                mbol_Running = True
                Dim oLiveSupport As IG_LiveSupport
                oLiveSupport = New IG_LiveSupport

                ' The ID is read before the list refill. The selection the admin made is then kept
                ' even if the grid rows change.
                Dim int_OldConversationID As Integer = CInt(txtConversationID.Text)

                oLiveSupport.FillConversationListAdmin(dsConversations.Tables(0))
                ' False sorts before True, so open conversations come first. With rows Closed =
                ' True, False, True, the open one becomes row 0.
                dgConversations.Sort(Closed, ComponentModel.ListSortDirection.Ascending)
                ' Rows come back unstyled after the refill and sort, so the colors are applied
                ' again on every tick.
                FormatGrid()

                ' Only when no conversation is chosen yet (ID 0) does the tick pick the first grid
                ' row. After the sort above, that row is an open conversation if any exist.
                If int_OldConversationID = 0 Then
                    If dgConversations.Rows.Count > 0 Then
                        int_OldConversationID = CInt(dgConversations.Rows(0).Cells.Item("ConversationIDDataGridViewTextBoxColumn").Value)
                        txtConversationID.Text = int_OldConversationID.ToString
                    End If
                End If

                ' The transcript is reloaded whole on each tick, so new messages from either side
                ' show up without user action.
                txtConversation.Text = oLiveSupport.GetConversation(int_OldConversationID)

                oLiveSupport = Nothing
                mbol_Running = False
            End If

        Catch ex As Exception
            'Record the error
            Dim oError As IG_Error
            oError = New IG_Error
            oError.ErrorDate = Date.Now.ToString
            oError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            oError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            oError.StackTrace = ex.StackTrace
            oError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then oError.InnerException = ex.InnerException.ToString
            oError.FormName = Me.Name
            oError.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' Stopping the timer means a repeating fault is reported once and not on every tick.
            Timer1.Enabled = False
        End Try

    End Sub

    Private Sub FormatGrid()

        Try
            Dim thisRow As DataGridViewRow
            Dim NewStyle As DataGridViewCellStyle
            NewStyle = New DataGridViewCellStyle

            Dim UnreadStyle As DataGridViewCellStyle
            UnreadStyle = New DataGridViewCellStyle

            ' Two style objects are shared: each closed row gets the same instance, and each open
            ' row gets the other.
            For Each thisRow In dgConversations.Rows
                ' Closed rows use plain control colors. Open rows use the tooltip-style Info
                ' colors so they stand out.
                If CBool(thisRow.Cells("Closed").Value) Then
                    'Closed conversation
                    NewStyle.BackColor = SystemColors.Control
                    NewStyle.ForeColor = SystemColors.ControlText

                    thisRow.DefaultCellStyle = NewStyle
                Else
                    'Open conversation
                    UnreadStyle.BackColor = SystemColors.Info
                    UnreadStyle.ForeColor = SystemColors.InfoText

                    thisRow.DefaultCellStyle = UnreadStyle

                End If
            Next thisRow

        Catch ex As Exception
            ' Rethrown so that the calling tick records the error and stops the timer.
            Throw ex
        End Try

    End Sub

    Private Sub dgConversations_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgConversations.RowEnter

        Try
            ' The conversation ID comes from the grid column bound to ConversationID.
            Dim id As Integer = CInt(dgConversations.Rows(e.RowIndex).Cells.Item("ConversationIDDataGridViewTextBoxColumn").Value)

            ' Only the ID is set here. The text of the chosen conversation appears on the next
            ' timer tick.
            txtConversationID.Text = id.ToString

        Catch ex As Exception
            'Record the error
            Dim oError As IG_Error
            oError = New IG_Error
            oError.ErrorDate = Date.Now.ToString
            oError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            oError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            oError.StackTrace = ex.StackTrace
            oError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then oError.InnerException = ex.InnerException.ToString
            oError.FormName = Me.Name
            oError.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub lnkClose_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkClose.LinkClicked

        'Close the existing conversation.
        Try
            Dim dlgResult As DialogResult
            dlgResult = New DialogResult

            dlgResult = MessageBox.Show("Are you sure you want to close this conversation?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

            If dlgResult = Windows.Forms.DialogResult.Yes Then
                Dim oLiveSupport As IG_LiveSupport
                oLiveSupport = New IG_LiveSupport
                ' Acts on the ID in the text box, not on the grid selection itself. The row
                ' changes to the closed colors only after a later tick refills the list.
                oLiveSupport.CloseConversation(CInt(txtConversationID.Text))

                MessageBox.Show("Conversation closed.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)

            End If
        Catch ex As Exception
            'Record the error
            Dim oError As IG_Error
            oError = New IG_Error
            oError.ErrorDate = Date.Now.ToString
            oError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            oError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            oError.StackTrace = ex.StackTrace
            oError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then oError.InnerException = ex.InnerException.ToString
            oError.FormName = Me.Name
            oError.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

End Class
