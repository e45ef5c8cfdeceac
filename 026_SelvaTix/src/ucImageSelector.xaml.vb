Imports System.Windows

Public Class ucImageSelector
    Inherits BeltaNo.WC_UserControl

    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
    End Sub

    Private Sub lnkSelect_Click(sender As Object, e As RoutedEventArgs) Handles lnkSelect.Click
        ' Without a selection nothing happens. The selected item must be a WC_WebContent and
        ' Parent a WC_DialogWindow.
        If Me.trvImages.SelectedItem IsNot Nothing Then
            CType(Me.Parent, WC_DialogWindow).DialogResult = CType(Me.trvImages.SelectedItem, WelviNo.WC_WebContent)
            CType(Me.DataContext, ElsaRo.WC_WebContentImageSelectorViewModel).Dispose()
            CType(Me.Parent, WC_DialogWindow).Close()
        End If
    End Sub
End Class
