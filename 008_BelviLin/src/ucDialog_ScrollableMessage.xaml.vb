' Shows a message in a dialog body with one of three button layouts and reports the user's choice
' through the hosting window's DialogResult. The caller sets ButtonType, Message and the button
' captions before the control loads. The Loaded handler then reads these fields once to pick the
' visible buttons and fill the text box. Each button click casts the direct Parent to
' WC_DialogWindowNoBorder, sets True for OK, Yes or OK2 and False for No or Cancel, and closes
' that window.
Imports System.Windows

Public Class ucDialog_ScrollableMessage

    Public Enum ucDialog_ScrollableMessageButtonType
        OK
        YesNo
        OKCancel
    End Enum

    ''' <summary>
    ''' Zero maps to OK, the first enum member, so an unset ButtonType shows the single OK button.
    ''' </summary>
    Private mobj_ButtonType As ucDialog_ScrollableMessageButtonType = 0
    Private mstr_Subject As String = ""
    Private mstr_Message As String = ""
    Private mstr_OKButtonContent As String = "OK"
    Private mstr_CancelButtonContent As String = "Cancel"

    Public Property ButtonType() As ucDialog_ScrollableMessageButtonType
        Get
            Return mobj_ButtonType
        End Get
        Set(value As ucDialog_ScrollableMessageButtonType)
            mobj_ButtonType = value
        End Set
    End Property

    Public Property Subject() As String
        Get
            Return mstr_Subject
        End Get
        Set(value As String)
            mstr_Subject = value
        End Set
    End Property

    Public Property Message() As String
        Get
            Return mstr_Message
        End Get
        Set(value As String)
            mstr_Message = value
        End Set
    End Property

    Public Property OKButtonContent() As String
        Get
            Return mstr_OKButtonContent
        End Get
        Set(value As String)
            mstr_OKButtonContent = value
        End Set
    End Property

    Public Property CancelButtonContent() As String
        Get
            Return mstr_CancelButtonContent
        End Get
        Set(value As String)
            mstr_CancelButtonContent = value
        End Set
    End Property

    ''' <summary>
    ''' Runs when the control loads. Property changes made after this point are not pushed to the
    ''' buttons or the text box, since the setters only store fields.
    ''' </summary>
    Private Sub UserControl_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
        Select Case mobj_ButtonType
            Case ucDialog_ScrollableMessageButtonType.OK
                btnOK.Visibility = Windows.Visibility.Visible
                btnOK.Content = mstr_OKButtonContent
                btnYes.Visibility = Windows.Visibility.Collapsed
                btnNo.Visibility = Windows.Visibility.Collapsed
                btnOK2.Visibility = Windows.Visibility.Collapsed
                btnCancel.Visibility = Windows.Visibility.Collapsed
            ' OKCancel uses the separate btnOK2 rather than btnOK, so both captions come from the
            ' content properties while btnOK stays hidden.
            Case ucDialog_ScrollableMessageButtonType.OKCancel
                btnOK.Visibility = Windows.Visibility.Collapsed
                btnYes.Visibility = Windows.Visibility.Collapsed
                btnNo.Visibility = Windows.Visibility.Collapsed
                btnOK2.Visibility = Windows.Visibility.Visible
                btnOK2.Content = mstr_OKButtonContent
                btnCancel.Visibility = Windows.Visibility.Visible
                btnCancel.Content = mstr_CancelButtonContent
            ' YesNo only toggles visibility. The Yes and No captions keep whatever the markup
            ' gives them and ignore both content properties.
            Case ucDialog_ScrollableMessageButtonType.YesNo
                btnOK.Visibility = Windows.Visibility.Collapsed
                btnYes.Visibility = Windows.Visibility.Visible
                btnNo.Visibility = Windows.Visibility.Visible
                btnOK2.Visibility = Windows.Visibility.Collapsed
                btnCancel.Visibility = Windows.Visibility.Collapsed
        End Select
        txtMessage.Text = mstr_Message
    End Sub

    Private Sub btnOK_Click(sender As Object, e As RoutedEventArgs) Handles btnOK.Click
        ' The cast needs the control's direct Parent to be a WC_DialogWindowNoBorder. Any other
        ' parent makes CType fail, because Parent is not searched upward.
        CType(Parent, WC_DialogWindowNoBorder).DialogResult = True
        CType(Parent, WC_DialogWindowNoBorder).Close()
    End Sub

    Private Sub btnYes_Click(sender As Object, e As RoutedEventArgs) Handles btnYes.Click
        CType(Parent, WC_DialogWindowNoBorder).DialogResult = True
        CType(Parent, WC_DialogWindowNoBorder).Close()
    End Sub

    Private Sub btnNo_Click(sender As Object, e As RoutedEventArgs) Handles btnNo.Click
        ' False marks a refusal, so the caller can tell No and Cancel from the affirmative
        ' buttons.
        CType(Parent, WC_DialogWindowNoBorder).DialogResult = False
        CType(Parent, WC_DialogWindowNoBorder).Close()
    End Sub

    Private Sub btnOK2_Click(sender As Object, e As RoutedEventArgs) Handles btnOK2.Click
        CType(Parent, WC_DialogWindowNoBorder).DialogResult = True
        CType(Parent, WC_DialogWindowNoBorder).Close()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As RoutedEventArgs) Handles btnCancel.Click
        CType(Parent, WC_DialogWindowNoBorder).DialogResult = False
        CType(Parent, WC_DialogWindowNoBorder).Close()
    End Sub


End Class
