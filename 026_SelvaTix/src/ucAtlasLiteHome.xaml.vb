''' <summary>
''' The home tab of the lite window (winAtlasLiteContainer).
''' </summary>
Public Class ucAtlasLiteHome
    Inherits BeltaNo.WC_UserControl

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
