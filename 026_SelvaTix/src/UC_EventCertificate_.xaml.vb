Imports BeltaNo

''' <summary>
''' Certificate view; its XAML holds only an empty three-by-three grid.
''' </summary>
Public Class ucEventCertificate
    Inherits WC_UserControl

#Region "Constructors"

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

    End Sub

#End Region

End Class
