Imports BeltaNo
Imports ElsaRo

Public Class ucDialog_DotNet46NotifyPrompt
    Inherits WC_UserControl

#Region " Events "

    Public Sub New()

        MyBase.New()

        InitializeComponent()

        '   Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub Install_Click(sender As Object, e As Windows.RoutedEventArgs)
        ' Open the download page of the framework.
        Process.Start(New ProcessStartInfo("http://www.microsoft.com/en-us/download/details.aspx?id=42643"))
        e.Handled = True
    End Sub


#End Region

End Class
