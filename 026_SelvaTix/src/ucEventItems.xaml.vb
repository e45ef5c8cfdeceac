''' <summary>
''' An event's items and prices: list, edit, new and save through the view model's commands.
''' </summary>
Public Class ucEventItems
    Inherits BeltaNo.WC_UserControl

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
