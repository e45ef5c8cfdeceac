' Windows Forms dialog that sends a chosen file as a fax through IG_Fax. On load it shows the
' stored fax credentials, fills the contact-type list from the database and applies form defaults.
' Choosing a profile, either typed or returned by the profile browser into txtProfileID, fills in
' that profile's name and fax number. Sending checks four required fields, passes the file size
' and form values to SendFax and shows whatever text it returns. Failures while sending are logged
' through IG_Error and then shown to the user.
Imports System.IO
Imports BelreNo.WC_ApplicationManager

Public Class frmFax


    Private Sub Form1_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        GetSetup()

    End Sub
    Private Sub Form1_Close(sender As Object, e As EventArgs) Handles MyBase.Closed
        MyBase.Dispose()
    End Sub
    ''' <summary>
    ''' Must run before the user can send, because it fills the contact-type list whose text SendFax
    ''' receives.
    ''' </summary>
    Private Sub GetSetup()
        Dim clsFax As New IG_Fax
        clsFax.GetFaxSettings()
        Me.txtUsername.Text = clsFax.GetFaxUsername
        Me.txtPassword.Text = clsFax.GetFaxPassword

        clsFax = Nothing

        GetContactTypes()

        Dim defaults As New FormSetUp
        defaults.ApplyDefaults(Me)

    End Sub

    Private Sub cmdSelectFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelectFile.Click

        OpenFileDialog1.ShowDialog()

        txtFilename.Text = OpenFileDialog1.FileName


    End Sub

    Private Sub cmdSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSend.Click

        Cursor = Cursors.WaitCursor

        Try

            ' Each failed check resets the cursor itself, because Exit Sub skips the reset at the
            ' end of the method.
            If Trim(Me.txtUsername.Text) = "" Then
                MessageBox.Show("You must have an interfax username to send a fax", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Cursor = Cursors.Default
                Exit Sub
            End If

            If Trim(Me.txtPassword.Text) = "" Then
                MessageBox.Show("You must have an interfax password to send a fax", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Cursor = Cursors.Default
                Exit Sub
            End If

            If Trim(Me.txtFaxNumber.Text) = "" Then
                MessageBox.Show("You must have a fax number to send a fax", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Cursor = Cursors.Default
                Exit Sub
            End If

            If Trim(txtFilename.Text) = "" Then
                MessageBox.Show("You must have a filename to send a fax", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Cursor = Cursors.Default
                Exit Sub
            End If

            ' The button is re-enabled only after SendFax returns normally.
            Me.cmdSend.Enabled = False

            Dim clsFax As New IG_Fax
            clsFax.GetFaxSettings()

            Dim fi As FileInfo = New FileInfo(txtFilename.Text)
            ' Length is in bytes, so a 20480-byte file is sent as "20480"; a missing file throws
            ' here and goes to the Catch block.
            Dim filesize As String = fi.Length.ToString()

            ' Credentials come from a fresh GetFaxSettings call, not the text boxes, so editing
            ' those boxes only affects the empty checks above. CInt throws on blank or non-numeric
            ' profile text, which also ends in the Catch block.
            MessageBox.Show(clsFax.SendFax(clsFax.GetFaxUsername, clsFax.GetFaxPassword, Me.txtFaxNumber.Text, Me.txtFilename.Text, Me.chkCreateContact.Checked, Me.ddContactType.Text, CInt(Me.txtProfileID.Text), filesize, Me.txtSubject.Text))

            Me.cmdSend.Enabled = True

        Catch ex As Exception
            Dim clsError As New IG_Error

            clsError.ErrorDate = Date.Now.ToString
            clsError.UserName = ApplicationInstance.WC_Username
            clsError.DBName = ApplicationInstance.InitialCatalog

            clsError.StackTrace = ex.StackTrace
            clsError.ErrorMessage = ex.Message

            ' InnerException is recorded only when one exists, which avoids a null reference.
            If IsNothing(ex.InnerException) = False Then

                clsError.InnerException = ex.InnerException.ToString

            End If

            clsError.FormName = Me.Name

            clsError.RecordError()

            ' Shows the innermost exception, which can differ from the message logged above.
            MessageBox.Show(ex.GetBaseException().ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

        Cursor = Cursors.Default


    End Sub

    Private Sub cmdDone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDone.Click


        Me.Close()

    End Sub

    Private Sub txtProfileID_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtProfileID.TextChanged

        ' "0" and blank mean no profile, so the lookup is skipped and the previous name and fax
        ' number stay on screen.
        If Me.txtProfileID.Text <> "0" And Trim(Me.txtProfileID.Text) <> "" Then


            Dim clsProfile As New IG_Profile
            Me.lblProfileName.Text = clsProfile.GetProfileName(CInt(Me.txtProfileID.Text))
            Me.txtFaxNumber.Text = clsProfile.GetProfileFax(CInt(Me.txtProfileID.Text))
            clsProfile = Nothing
        End If


    End Sub

    Private Sub cmdProfileLookUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdProfileLookUp.Click

        Cursor = Cursors.WaitCursor

        Dim frmProfileBrowser As New frmProfilesBrowser

        frmProfileBrowser.MdiParent = Me.MdiParent
        frmProfileBrowser.WindowState = FormWindowState.Maximized
        ' Tells the browser which form and control should receive the selected profile ID. Only
        ' one profile may be returned.
        frmProfileBrowser.CallingFormsName = "frmFax"
        frmProfileBrowser.CallingFormsControlToPopulate = "txtProfileID"
        frmProfileBrowser.MultipleProfilesToReturn = False
        frmProfileBrowser.ShowInSelvaTix()

        Cursor = Cursors.Default

    End Sub

    Private Sub GetContactTypes()
        Try

            ' Sorted ascending, so the item selected below is the alphabetically first contact
            ' type.
            Me.SqlCommand1.CommandText = "Select ContactType From ContactType Order By ContactType ASC"
            Me.SqlConnection1.Open()
            'Get Data
            Dim rdr As SqlClient.SqlDataReader = Me.SqlCommand1.ExecuteReader()

            'Read it
            While rdr.Read

                Me.ddContactType.Items.Add(rdr("ContactType").ToString())

            End While

            'CleanUp
            rdr.Close()

            Me.SqlConnection1.Close()


            ' An empty table leaves no selection, so the contact type sent is blank.
            If Me.ddContactType.Items.Count > 0 Then

                Me.ddContactType.SelectedIndex = 0

            End If



        Catch ex As Exception

            ' Rethrows to GetSetup and from there to the Load handler, which has no handler of its
            ' own.
            Throw ex
        End Try
    End Sub

End Class
