' Lists queued messages whose send time falls in the picked date range, and loads the selected
' message's recipients, sent log and attachments into detail tabs when asked. Each loader empties
' its dataset, rebuilds its adapter's query and parameters, fills it, then closes the shared
' SqlConnection1 if it is still open. Changing the grid selection empties the details and disables
' the tabs until the details button is pressed again. Menu items resend or delete the selected
' message through IG_COMMessageQueue and then reload the list.
Imports System.Data.SqlClient
Imports Xceed.Grid
Partial Public Class frmMessageStatus
    Inherits WC_WindowsForm

    Private Sub frmMessageStatus_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call GetSetUp()
    End Sub
    ''' <summary>
    ''' Applies the shared form defaults before the first load.
    ''' </summary>
    Private Sub GetSetUp()
        Try
            Dim setUp As New FormSetUp
            setUp.ApplyDefaults(Me)
            Call GetMessages()

        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    Private Sub GetMessages()
        Me.Cursor = Cursors.WaitCursor
        Try
            ' The flag is lowered while the grid is refilled and raised only after the fill
            ' finishes, so it stays False if the query throws.
            mbol_IntialLoadDone = False
            DsMessageQueue1.Clear()
            Me.daMessageQueue.SelectCommand.CommandText = "Select * From COM_MessageQueue Where DateAndTimeToSend >= @StartDate AND DateAndTimeToSend < @EndDate Order By DateAndTimeToSend DESC "
            ' The same command object is reused on every reload, so old parameters are removed
            ' before the named ones are added again.
            Me.daMessageQueue.SelectCommand.Parameters.Clear()
            Me.daMessageQueue.SelectCommand.Parameters.AddWithValue("@StartDate", dteStartDate.Value.Date)
            ' The upper bound is one day past the end picker's value and is compared with <, so a
            ' picker at day D midnight takes rows up to but not including day D+1 midnight, which
            ' is the whole of day D.
            Me.daMessageQueue.SelectCommand.Parameters.AddWithValue("@EndDate", dteEndDate.Value.AddDays(1))
            Me.daMessageQueue.Fill(DsMessageQueue1)
            'get the current message ID
            Dim intMessageID As Integer = 0

            Dim dr As DataRow

            For Each dr In dgMessages.DataRows
                If dr.IsSelected Then
                    intMessageID = dr.Cells("MessageID").Value
                End If
            Next

            mbol_IntialLoadDone = True

        Catch ex As Exception
            Throw ex
        Finally
            ' Fill opens and closes a closed connection by itself; this only closes one that was
            ' left open.
            If Me.SqlConnection1.State = ConnectionState.Open Then
                Me.SqlConnection1.Close()
            End If
        End Try
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Empties all three detail datasets and locks the tabs, so no stale details show for a row
    ''' that was not loaded.
    ''' </summary>
    Private Sub ClearMessageDetails()
        Try
            DsCommunicationQueue1.Clear()
            DsSentLog1.Clear()
            DsMessageAttachment1.Clear()
            ' Only the details button turns the tabs back on.
            Me.TabControl1.Enabled = False

        Catch ex As Exception
            Throw ex
        End Try
    End Sub


    Private Sub GetCommunication(ByVal MessageID As Integer)
        Me.Cursor = Cursors.WaitCursor
        Try

            DsCommunicationQueue1.Clear()
            ' Recipients come back sorted by SendTo.
            Me.daCommunicationQueue.SelectCommand.CommandText = "Select * From COM_CommunicationQueue Where MessageID = @MessageID Order By SendTo ASC"
            Me.daCommunicationQueue.SelectCommand.Parameters.Clear()
            Me.daCommunicationQueue.SelectCommand.Parameters.AddWithValue("@MessageID", MessageID)
            Me.daCommunicationQueue.Fill(DsCommunicationQueue1)

        Catch ex As Exception
            Throw ex
        Finally
            If Me.SqlConnection1.State = ConnectionState.Open Then
                Me.SqlConnection1.Close()
            End If
        End Try
        Me.Cursor = Cursors.Default

    End Sub
    Private Sub GetSentLog(ByVal MessageID As Integer)
        Me.Cursor = Cursors.WaitCursor
        Try

            DsSentLog1.Clear()
            Me.daSentLog.SelectCommand.CommandText = "Select * From COM_SentLog Where MessageID = @MessageID"
            Me.daSentLog.SelectCommand.Parameters.Clear()
            Me.daSentLog.SelectCommand.Parameters.AddWithValue("@MessageID", MessageID)
            Me.daSentLog.Fill(DsSentLog1)

        Catch ex As Exception
            Throw ex
        Finally
            If Me.SqlConnection1.State = ConnectionState.Open Then
                Me.SqlConnection1.Close()
            End If
        End Try
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Sets no wait cursor, unlike the other two detail loaders.
    ''' </summary>
    Private Sub GetAttachments(ByVal MessageID As Integer)

        Try

            DsMessageAttachment1.Clear()
            Me.daMessageAttachment.SelectCommand.CommandText = "Select * From COM_MessageAttachement Where MessageID = @MessageID"
            Me.daMessageAttachment.SelectCommand.Parameters.Clear()
            Me.daMessageAttachment.SelectCommand.Parameters.AddWithValue("@MessageID", MessageID)
            Me.daMessageAttachment.Fill(DsMessageAttachment1)

        Catch ex As Exception
            Throw ex
        Finally
            If Me.SqlConnection1.State = ConnectionState.Open Then
                Me.SqlConnection1.Close()
            End If
        End Try

    End Sub

    Private Sub dgMessages_SelectedRowsChanged(sender As Object, e As EventArgs) Handles dgMessages.SelectedRowsChanged
        Try
            ' Any change of selection drops the loaded details, so the tabs never show another
            ' row's data.
            ClearMessageDetails()

        Catch ex As Exception
            ' An error while clearing is swallowed here once the connection is closed.
            If Me.SqlConnection1.State = ConnectionState.Open Then Me.SqlConnection1.Close()
        End Try
    End Sub

    Private Sub cmdrefresh_Click(sender As Object, e As EventArgs) Handles cmdrefresh.Click
        Call GetMessages()
    End Sub

    Private Sub MenuItem1_Click(sender As Object, e As EventArgs) Handles MenuItem1.Click
        ' The dialog result is compared by its name, so only a Yes answer continues.
        If MessageBox.Show("Are you sure you want to re-send this message?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information).ToString = "Yes" Then
            Dim dr As DataRow
            ' Each selected row is resent in turn with its own result box, after a single
            ' confirmation, and the list is then reloaded.
            For Each dr In dgMessages.DataRows
                If dr.IsSelected Then
                    Dim objMessage As New IG_COMMessageQueue
                    MessageBox.Show(objMessage.ResendCOMMessageQueue(dr.Cells("MessageID").Value), "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Next
            Call GetMessages()
        End If
    End Sub

    Private Sub cmdgetMessageDetails_Click(sender As Object, e As EventArgs) Handles cmdgetMessageDetails.Click
        'get the current message ID
        Me.TabControl1.Enabled = True
        Dim intMessageID As Integer = 0
        Dim dr As DataRow
        ' With several rows selected, the last one in grid order wins; with none, 0 is passed to
        ' all three loaders.
        For Each dr In dgMessages.DataRows
            If dr.IsSelected Then
                intMessageID = dr.Cells("MessageID").Value
            End If
        Next

        ' Each loader clears and refills only its own dataset, so these three calls can run in any
        ' order.
        Call GetCommunication(intMessageID)
        Call GetSentLog(intMessageID)
        Call GetAttachments(intMessageID)
    End Sub

    Private Sub MenuItem2_Click(sender As Object, e As EventArgs) Handles MenuItem2.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim dlgresult As DialogResult = MessageBox.Show("Are you sure you want delete this message?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

            If dlgresult = Windows.Forms.DialogResult.Yes Then
                Dim objMessage As New IG_COMMessageQueue
                'get the message ID
                Dim intMessageID As Integer = 0
                Dim dr As DataRow
                ' The same last-selected rule applies here; with no selection, MessageID 0 is set
                ' before the delete.
                For Each dr In dgMessages.DataRows
                    If dr.IsSelected Then
                        intMessageID = dr.Cells("MessageID").Value
                    End If
                Next

                objMessage.MessageID = intMessageID
                objMessage.DeleteCOMMessageQueue()
                objMessage = Nothing
                ' The list is reloaded first and then the details are cleared, so the tabs do not
                ' keep the deleted message's rows.
                Call GetMessages()
                Call ClearMessageDetails()
                MessageBox.Show("Message Deleted.", "message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        Catch ex As Exception

            ' Failures are recorded through IG_Error with the time, user, database, stack trace,
            ' inner exception and form name, then shown to the user instead of being rethrown.
            Dim objError As New IG_Error
            objError.ErrorDate = DateTime.Now.ToString
            objError.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                objError.InnerException = ex.InnerException.ToString
            End If
            objError.FormName = Me.Name
            objError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

End Class
