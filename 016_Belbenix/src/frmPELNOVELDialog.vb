' On load, the dialog applies default form setup, shows the client invoice messages and, when
' required, reveals a payment link whose URL is kept in mstr_PaymentLink for the link-click
' handler to open. If the utilities object says access must be disabled, it closes the main form's
' MDI children and then disables the main form. Any exception in loading or opening the link is
' recorded through IG_Error and shown in a message box.
Imports BelreNo
Public Class frmPELNOVELDialog
    Inherits WC_WindowsForm

    ''' <summary>
    ''' Set only when the pay-link flag is on, which is also the only case where the link label is
    ''' made visible.
    ''' </summary>
    Dim mstr_PaymentLink As String = ""

    Private Sub frmPELNOVELDialog_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim vferrorLog As IG_Error
        Dim vfformSetUp As FormSetUp
        Dim vfcorpUtilities As IG_WelraNoUtilities
        Dim vfmain As Form
        Try
            vfformSetUp = New FormSetUp
            vfformSetUp.ApplyDefaults(Me)

            vfcorpUtilities = New IG_WelraNoUtilities
            txtMessage.Text = vfcorpUtilities.GetClientInvoiceMessages
            If vfcorpUtilities.ClientInvoiceMessagesRequirePayLink = True Then
                lnkPayLink.Visible = True
                mstr_PaymentLink = vfcorpUtilities.GetClientPayLinkURL
            End If

            If vfcorpUtilities.ClientInvoiceMessagesRequireDisableAccess = True Then
                'close all open forms except frmMain
                'disable frmMain
                For Each vfmain In WC_WindowsFormApplication.ApplicationInstance.OpenForms("frmMain").MdiChildren
                    vfmain.Close()
                Next

                WC_WindowsFormApplication.ApplicationInstance.OpenForms("frmMain").Enabled = False
            End If

        Catch vex_Ex As Exception
            ' Records user, database, stack trace and any inner exception, then reports the
            ' message instead of letting the load fail.
            vferrorLog = New IG_Error
            vferrorLog.ErrorDate = Date.Now.ToString
            vferrorLog.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            vferrorLog.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            vferrorLog.StackTrace = vex_Ex.StackTrace
            vferrorLog.ErrorMessage = vex_Ex.Message
            If Not vex_Ex.InnerException Is Nothing Then
                vferrorLog.InnerException = vex_Ex.InnerException.ToString()
            End If
            vferrorLog.FormName = Me.Name
            vferrorLog.RecordError()

            MessageBox.Show(vex_Ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub

    Private Sub cmdAccept_Click(sender As Object, e As EventArgs) Handles cmdAccept.Click
        ' Setting DialogResult on a modally shown form closes it and returns OK to the ShowDialog
        ' caller.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub lnkPayLink_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkPayLink.LinkClicked
        Dim vferrorLog As IG_Error
        Try
            ' Hands the stored URL to the shell; any launch failure is logged and shown by the
            ' catch block.
            Process.Start(mstr_PaymentLink)

        Catch vex_Ex As Exception
            vferrorLog = New IG_Error
            vferrorLog.ErrorDate = Date.Now.ToString
            vferrorLog.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            vferrorLog.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            vferrorLog.StackTrace = vex_Ex.StackTrace
            vferrorLog.ErrorMessage = vex_Ex.Message
            If Not vex_Ex.InnerException Is Nothing Then
                vferrorLog.InnerException = vex_Ex.InnerException.ToString()
            End If
            vferrorLog.FormName = Me.Name
            vferrorLog.RecordError()

            MessageBox.Show(vex_Ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub

End Class
