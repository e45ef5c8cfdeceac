' Asks the user to retype a confirmation word before an action goes ahead. The Okay button is
' enabled only while the typed text matches ConfirmationText, ignoring case. Clicking it sets
' DialogResult to True and closes the window. The load handler copies the message properties into
' the text blocks, so they must be set before loading.
Imports System.Windows.Controls

Partial Public Class ucDialog_ThoughtfulConfirmation
    Inherits System.Windows.Window

    Private mstr_Message As String = "This task reuqires thoughtful consideration."
    Private mstr_ConfirmationMessage As String = "Type ""Okay"" below to confirm"
    Private mstr_ConfirmationText As String = "okay"
    Private mstr_UserEntry As String

    Public Property Message() As String
        Get
            Return mstr_Message
        End Get
        Set(value As String)
            mstr_Message = value
        End Set
    End Property
    Public Property ConfirmationMessage() As String
        Get
            Return mstr_ConfirmationMessage
        End Get
        Set(value As String)
            mstr_ConfirmationMessage = value
        End Set
    End Property
    Public Property ConfirmationText() As String
        Get
            Return mstr_ConfirmationText
        End Get
        Set(value As String)
            mstr_ConfirmationText = value
        End Set
    End Property
    ''' <summary>
    ''' Width estimate returned as a string: 100 plus 12 per character, so the default "okay" gives
    ''' 100 + 4 * 12 = "148".
    ''' </summary>
    Public ReadOnly Property ConfirmWidth() As String
        Get
            Return CStr(100 + (mstr_ConfirmationText.Length * 12))
        End Get
    End Property

    Private Sub TextBox_TextChanged(sender As Object, e As Windows.Controls.TextChangedEventArgs)
        ' Both sides are lowered, so typing "Okay" or "OKAY" matches the default; any other text,
        ' including extra spaces, disables the button again.
        btnOkay.IsEnabled = (CType(sender, TextBox).Text.ToLower = ConfirmationText.ToLower)
    End Sub

    Private Sub btnOkay_Click(sender As Object, e As Windows.RoutedEventArgs) Handles btnOkay.Click
        DialogResult = True
        Close()
    End Sub

    Private Sub ThoughtFullDialog_Loaded(sender As Object, e As Windows.RoutedEventArgs) Handles Me.Loaded
        ' Switching to Manual and back to WidthAndHeight around the text updates makes the window
        ' size itself again to the new content.
        SizeToContent = Windows.SizeToContent.Manual
        txtMessage.Text = Me.Message
        txtConfirmationMessage.Text = Me.ConfirmationMessage
        tbUserInput.Focus()
        SizeToContent = Windows.SizeToContent.WidthAndHeight
    End Sub

    Private Sub ThoughtFullDialog_SizeChanged(sender As Object, e As Windows.SizeChangedEventArgs)
        ' Caps the width at twice the current height; for example, a window 200 high can grow no
        ' wider than 400.
        MaxWidth = ActualHeight * 2
    End Sub

End Class
