''' <summary>
''' A dialog that sends one email built from its text boxes, with an optional attachment picked
''' through a file dialog. On load it applies shared form defaults, and Look Up copies the chosen
''' file's path into the attachment box. Send passes the trimmed fields to IG_Email.SendEmail and
''' sets DialogResult to OK only when that call returns True. Any exception is logged through
''' IG_Error with user and database details, then shown to the user.
''' </summary>
Public Class frmSendEmail

    Private Sub frmSendEmail_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim mySetup As New FormSetUp
        mySetup.ApplyDefaults(Me)
    End Sub

    Private Sub cmdLookUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLookUp.Click
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtFilePath.Text = OpenFileDialog1.FileName
        End If

    End Sub

    Private Sub cmdSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSend.Click

        ' The cursor is reset after the Try block, so it is restored whether the send succeeds,
        ' fails or throws.
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim newEmail As New IG_Email
            Dim blnTest As Boolean = False
            ' Every field is trimmed and the empty strings fill the arguments this form doesn't
            ' use. An attachment box left blank passes an empty path.
            blnTest = newEmail.SendEmail(txtTo.Text.Trim, "", txtFrom.Text.Trim, "", txtSubject.Text.Trim, txtMessage.Text.Trim, chkHTML.Checked, txtFilePath.Text.Trim, "", "", "")
            If blnTest = True Then
                MessageBox.Show("Message sent.")
                Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Else
                MessageBox.Show("There was an error sending your email.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        Catch ex As Exception
            Dim newError As New IG_Error
            newError.ErrorDate = Date.Now.ToString
            newError.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            newError.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            newError.StackTrace = ex.StackTrace
            newError.ErrorMessage = ex.Message
            ' InnerException is only filled in when one exists; otherwise that field of the record
            ' stays unset.
            If ex.InnerException IsNot Nothing Then
                newError.InnerException = ex.InnerException.ToString
            End If
            newError.FormName = Me.Name
            newError.RecordError()


            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End Try


        Me.Cursor = Cursors.Default
    End Sub
End Class
