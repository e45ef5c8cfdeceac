''' <summary>
''' Shows a confirmation whose OK button is enabled only while the confirm checkbox is checked,
''' through a binding set up after InitializeComponent. OK returns Yes, Cancel returns No, and
''' closing turns any other result into No.
''' </summary>
Public Class dialogInactivateBillingsConfirmation

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.btnOk.DataBindings.Add(New Binding("Enabled", cbConfirm, "Checked"))
    End Sub

    Private Sub dialogInactivateBillingsConfirmation_Load(sender As Object, e As EventArgs) Handles Me.Closing
        If Me.DialogResult <> DialogResult.Yes Then
            Me.DialogResult = DialogResult.No
        End If
    End Sub

    Private Sub btnOk_Click(sender As Object, e As EventArgs) Handles btnOk.Click
        Me.DialogResult = DialogResult.Yes
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.No
    End Sub

End Class
