''' <summary>
''' Asks for the e-mail address(es), separated by ";", that a task's completion message goes to when
''' the task names none. OK hands them to the calling frmTaskUserTime through its EmailTo (the form that
''' was active when this dialog opened), which then sends to them; Cancel sends nothing.
''' </summary>
Public Class frmTasksAddEmailAddress

    Private mobj_CallingForm As Form = Nothing

    Private Sub frmTasksAddEmailAddress_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Read before this dialog is activated: the caller is still the active form.
        mobj_CallingForm = Form.ActiveForm
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        If txtEmailAddresses.Text.Trim = "" Then
            MessageBox.Show("Please enter one or more email addresses, separated by ;", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Dim frmCaller As frmTaskUserTime = TryCast(mobj_CallingForm, frmTaskUserTime)
        If frmCaller Is Nothing Then
            For Each frmOpen As Form In Application.OpenForms
                If TypeOf frmOpen Is frmTaskUserTime Then frmCaller = CType(frmOpen, frmTaskUserTime)
            Next
        End If
        If frmCaller IsNot Nothing Then frmCaller.EmailTo = txtEmailAddresses.Text.Trim
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

End Class
