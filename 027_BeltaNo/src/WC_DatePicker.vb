''' <summary>
''' Subclasses the Telerik RadDateTimePicker, adding only a constructor that calls the base one.
''' </summary>
Public Class WC_DatePicker
    Inherits Telerik.Windows.Controls.RadDateTimePicker

    Public Sub New()
        MyBase.New()
    End Sub

End Class
