''' <summary>
''' Borderless window that starts a drag move whenever a mouse button is pressed on it; DragMove
''' raises an error unless the left button is held down, so those errors are ignored.
''' </summary>
Public Class WC_DialogWindowNoBorder
    Inherits BeltaNo.WC_Window

#Region " Constructors "
    Sub New()
        InitializeComponent()
    End Sub
#End Region

#Region " Event Handlers "
    Private Sub Window_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Input.MouseButtonEventArgs) Handles Me.MouseDown
        Try
            Me.DragMove()
        Catch ex As Exception
            ' Do Nothing, needed for when current window lacks focus
        End Try
    End Sub
#End Region

End Class
