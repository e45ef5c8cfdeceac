''' <summary>
''' Shows Message in a label and sizes the container from MessageWidth on load, so set both before
''' loading; clicking OK raises Closed, passing this control.
''' </summary>
Public Class ucOverlayDialogue


    Public Property Message() As String = ""
    Public Property MessageWidth() As Double = 450

    Public Event Closed(ByVal self As ucOverlayDialogue)

    Public Sub handleLoad() Handles MyBase.Load
        lblMessage.Text = Message
        tblDialogContainer.Width = CInt(MessageWidth)
    End Sub

    Private Sub btnOk_Click(sender As Object, e As EventArgs) Handles btnOk.Click
        RaiseEvent Closed(Me)
    End Sub
End Class
