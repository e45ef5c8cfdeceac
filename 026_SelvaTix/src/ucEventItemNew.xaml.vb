''' <summary>
''' A new event item: its fields are bound to the view model's EventPrice; Save runs its SaveCommand.
''' </summary>
Public Class ucEventItemNew
    Inherits BeltaNo.WC_UserControl

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
