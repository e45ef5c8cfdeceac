''' <summary>
''' Login window whose code only builds its markup-defined content when it is constructed.
''' </summary>
Public Class WC_LoginWindow
    Inherits BeltaNo.WC_Window

#Region " Constructors "
    Sub New()
        InitializeComponent()
    End Sub
#End Region

#Region " Event Handlers "
    Private Sub Window_Loaded(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs) Handles Me.Loaded

    End Sub
#End Region

End Class
