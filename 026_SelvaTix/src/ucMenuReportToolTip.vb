Imports BeltaNo

''' <summary>
''' Tooltip for report menu entries; it adds no behaviour beyond its base control.
''' </summary>
Public Class ucMenuReportToolTip
    Inherits WC_UserControl

    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

End Class
