''' <summary>
''' Shows the launcher's activity log; its DataContext is the WC_ActivityMonitor.
''' </summary>
Public Class ucActivity

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
