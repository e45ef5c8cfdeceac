' Encrypts or decrypts the upper text box's contents through IG_Encryption and writes the result
' into the lower box; the rdoEncrypt radio button picks the direction. Loading applies shared form
' defaults, and two menu items copy either box to the clipboard.
Option Strict Off
Option Explicit On

Public Class frmEncryption
    Inherits WC_WindowsForm


	
    Private Sub frmEncryption_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call GetSetUp()

    End Sub


    Private Sub frmEncryption_Close(sender As Object, e As EventArgs) Handles Me.Closed
        Call MyBase.Dispose()

    End Sub


    Private Sub GetSetUp()
        Dim oFormSetUp = New FormSetUp()

        oFormSetUp.ApplyDefaults(Me)

    End Sub

    Private Sub MenuItem1_Click(sender As Object, e As EventArgs) Handles MenuItem1.Click
        Clipboard.SetDataObject(txtPlainText.Text)

    End Sub


    Private Sub MenuItem2_Click(sender As Object, e As EventArgs) Handles MenuItem2.Click
        Clipboard.SetDataObject(txtEncryptedText.Text)

    End Sub


    Private Sub cmdRun_Click(sender As Object, e As EventArgs) Handles cmdRun.Click
        Cursor = Cursors.WaitCursor

        ' An empty input only shows a message and leaves the output box untouched.
        If txtPlainText.Text <> "" Then

            If rdoEncrypt.Checked Then

                Dim oIG_Encrypt = New IG_Encryption()

                txtEncryptedText.Text = oIG_Encrypt.Encrypt(txtPlainText.Text)

                oIG_Encrypt = Nothing

            Else

                ' Decrypt mode also reads from txtPlainText, so the decrypted result lands in
                ' txtEncryptedText.
                Dim oIG_Encrypt = New IG_Encryption()

                txtEncryptedText.Text = oIG_Encrypt.Decrypt(txtPlainText.Text)

                oIG_Encrypt = Nothing

            End If

        Else

            MessageBox.Show("Please enter some text to encrypt/decrypt.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End If

        ' Reached after both the conversion and the empty-input message.
        Cursor = Cursors.Default

    End Sub


End Class
