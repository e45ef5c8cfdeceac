Public Class MainWindow
    ''' <summary>
    ''' Named elements such as ucSplashScreen1 stay Nothing until InitializeComponent has loaded the
    ''' XAML.
    ''' </summary>
    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
    End Sub

End Class
