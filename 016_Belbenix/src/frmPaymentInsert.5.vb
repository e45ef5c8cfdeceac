' Handles the payment-entry form's events. When the amount field loses focus, the entered amount
' is applied and reformatted. A profile browser can be opened to fill the profile ID box, and a
' receipt report can be shown for the last saved payment. The credit-card checkbox follows the
' chosen payment type, and this form is marked as the active payment form when activated. Saving
' is passed to SavePayment from the menu item. Most handlers rethrow errors, but the payment-type
' change logs the error and shows it instead.
Imports BelreNo.WC_ApplicationManager
Imports WelviNo
Imports TeltaTia

Partial Public Class frmPaymentInsert
    Inherits WC_WindowsForm

#Region " Variables "
#End Region

#Region "Properties"


#End Region

#Region " Form Events "

    Private Sub txtAmount_leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAmount.Leave

        Try
            If txtAmount.Text <> "" Then
                ' CDec throws on non-numeric text, and the Try rethrows it. A zero amount skips
                ' both applying and reformatting, so "0" stays as typed.
                If CDec(txtAmount.Text) <> 0 Then
                    ' Values are applied before the text is reformatted, so "12.5" is passed as
                    ' 12.5 and then shown as "12.50".
                    PopulatePaymentToApplyValues(CDec(txtAmount.Text))
                    txtAmount.Text = Format(CDec(txtAmount.Text), "0.00")
                End If
            End If
        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    Private Sub cmdProfileLookUp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdProfileLookUp.Click

        Cursor = Cursors.WaitCursor
        Dim frm As New frmProfilesBrowser
        frm.MdiParent = Me.MdiParent
        frm.WindowState = FormWindowState.Maximized
        frm.CallingFormsName = "frmPaymentInsert"
        ' The browser is given this form's name and the target control's name so the single chosen
        ' profile can be written back into txtProfileID.
        frm.CallingFormsControlToPopulate = "txtProfileID"
        frm.MultipleProfilesToReturn = False
        frm.ShowInSelvaTix()
        Cursor = Cursors.Default

    End Sub

    Private Sub cmdViewReceipt_Click(sender As Object, e As EventArgs) Handles cmdViewReceipt.Click

        Cursor = Cursors.WaitCursor
        OpenPaymentReceiptReport()
        Cursor = Cursors.Default

    End Sub

    Private Sub OpenPaymentReceiptReport()

        Try
            Dim alParameters As New ArrayList()
            Dim reportPath As String = "/Reports/Revenue_PaymentReceiptPaymentHeaderIDParam.rpt"

            ' Each report parameter is a three-slot array holding a name, an empty slot and a
            ' value. Here the value is the payment header ID saved earlier on this form.
            Dim palParameter(2) As Object
            palParameter(0) = "PaymentHeaderID"
            palParameter(1) = ""
            palParameter(2) = mint_SavedPaymentHeaderID
            alParameters.Add(palParameter)

            WC_WindowsFormApplication.GetWPFCommandObject().Report_ViewReport(reportPath, alParameters)

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    Private Sub txtNotes_Keydown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNotes.KeyDown
        ' Pressing Tab in the notes box moves to the second tab page.
        If e.KeyCode = Keys.Tab Then
            Me.TabControl1.SelectedIndex = 1
        End If
    End Sub

#End Region

#Region " Button Events "
    ' Insert
    Private Sub MenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        SavePayment()
    End Sub

    Private Sub frmPaymentInsert_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The form is hidden, but the close is not cancelled here, so it still proceeds.
        MyBase.Hide()
    End Sub

#End Region

#Region " Control Events "

    Private Sub ddPaymentType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ddPaymentType.SelectedIndexChanged

        Try
            SetCreditCardPaymentCheckBoxValue()
        Catch ex As Exception

            ' The failure is recorded with the user, database and form name and then shown, so it
            ' is not rethrown.
            Dim alError As New IG_Error
            alError.ErrorDate = Date.Now.ToString()
            alError.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            alError.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            alError.StackTrace = ex.StackTrace
            alError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then alError.InnerException = ex.InnerException.ToString()
            alError.FormName = Me.Name
            alError.RecordError()


            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub

    Private Sub SetCreditCardPaymentCheckBoxValue()

        Try
            Dim li_CreditCardPayment As Boolean
            ' Reads the CreditCardType column of the selected row. A value that CBool cannot
            ' convert throws, and the caller handles it.
            li_CreditCardPayment = CBool(CType(ddPaymentType.SelectedItem, DataRowView)("CreditCardType")) ' Check if payment is credit card
            If li_CreditCardPayment Then
                Me.chkCreditCardPayment.Checked = True
            Else
                Me.chkCreditCardPayment.Checked = False
            End If

        Catch ex As Exception
            Throw ex
        End Try

    End Sub
#End Region

#Region " Form Functions - Add + Update "

    Private Sub frmPaymentInsert_Activated(sender As Object, e As EventArgs) Handles Me.Activated

        ' Clears the active flag on every open payment insert form, including this one, and then
        ' sets it only on this instance, so just one is marked active.
        For Each openForm As Form In WC_WindowsFormApplication.ApplicationInstance.OpenForms()
            If openForm.Name = "frmPaymentInsert" Then
                CType(CObj(openForm), Belbenix.frmPaymentInsert).IsActiveForm = False
            End If
        Next
        Me.mbol_IsActiveForm = True

    End Sub

#End Region

End Class
