' Shared by the screens whose lost designer code bound their date pickers (frmTasksMain, frmProjectMain).
Partial Public Class WC_WindowsForm

    ''' <summary>
    ''' Binds a date picker to a date column. A picker can't show NULL: an empty date shows today, as an unbound picker
    ''' would.
    ''' </summary>
    Protected Sub BindDatePicker(ByVal Picker As System.Windows.Forms.DateTimePicker, ByVal DataSource As Object, ByVal DataMember As String)
        Dim objBinding As New System.Windows.Forms.Binding("Value", DataSource, DataMember, True)
        AddHandler objBinding.Format, AddressOf DatePickerNullAsToday
        Picker.DataBindings.Add(objBinding)
    End Sub

    Private Sub DatePickerNullAsToday(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs)
        If e.Value Is Nothing OrElse IsDBNull(e.Value) Then e.Value = Date.Today
    End Sub

End Class
