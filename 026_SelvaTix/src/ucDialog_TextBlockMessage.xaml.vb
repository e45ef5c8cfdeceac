' Configures a message dialog body from plain properties and reports which button the user
' pressed. Callers set the button set, icon, subject, message and button captions before the
' control loads. The load handler then reads them once to show the matching buttons and icon and
' to fill in the text. Each button click writes a MsgBoxResult into the hosting WC_DialogWindow's
' DialogResult and closes that window, so the control's Parent must be a WC_DialogWindow.
Imports System.Windows.Controls
Imports BeltaNo

Partial Public Class ucDialog_TextBlockMessage
    Inherits WC_UserControl

#Region "Enums"
    ''' <summary>
    ''' Chooses which buttons the load handler shows; any value other than OK or YesNo is treated as
    ''' YesNoCancel.
    ''' </summary>
    Public Enum ucDialog_TextBlockMessageButtonType
        OK
        YesNo
        YesNoCancel
    End Enum

    ''' <summary>
    ''' Chooses which single image of information, warning and error is made visible on load.
    ''' </summary>
    Public Enum ucDialog_TextBlockMessageIconType
        InformationIcon
        WarningIcon
        ErrorIcon
    End Enum
#End Region 'Enums

#Region "Fields"
    ''' <summary>
    ''' These defaults give a single OK button with the information icon when the caller sets
    ''' nothing.
    ''' </summary>
    Private mobj_ButtonType As ucDialog_TextBlockMessageButtonType = ucDialog_TextBlockMessageButtonType.OK
    Private mobj_IconType As ucDialog_TextBlockMessageIconType = ucDialog_TextBlockMessageIconType.InformationIcon
    Private mstr_Subject As String = ""
    Private mstr_Message As String = ""
    ''' <summary>
    ''' Caption defaults; each is copied to its button only when that button is shown.
    ''' </summary>
    Private mstr_OKButtonContent As String = "OK"
    Private mstr_YesButtonContent As String = "Yes"
    Private mstr_NoButtonContent As String = "No"
    Private mstr_CancelButtonContent As String = "Cancel"
#End Region 'Fields

#Region "Properties"
    ''' <summary>
    ''' This and the other properties are read only in the load handler, so changing them after the
    ''' control has loaded does not update the buttons, icon or text.
    ''' </summary>
    Public Property ButtonType As ucDialog_TextBlockMessageButtonType
        Get
            Return mobj_ButtonType
        End Get
        Set(value As ucDialog_TextBlockMessageButtonType)
            mobj_ButtonType = value
        End Set
    End Property
    Public Property IconType As ucDialog_TextBlockMessageIconType
        Get
            Return mobj_IconType
        End Get
        Set(value As ucDialog_TextBlockMessageIconType)
            mobj_IconType = value
        End Set
    End Property
    Public Property Subject As String
        Get
            Return mstr_Subject
        End Get
        Set(value As String)
            mstr_Subject = value
        End Set
    End Property
    Public Property Message As String
        Get
            Return mstr_Message
        End Get
        Set(value As String)
            mstr_Message = value
        End Set
    End Property
    Public Property OKButtonContent As String
        Get
            Return mstr_OKButtonContent
        End Get
        Set(value As String)
            mstr_OKButtonContent = value
        End Set
    End Property
    Public Property YesButtonContent As String
        Get
            Return mstr_YesButtonContent
        End Get
        Set(value As String)
            mstr_YesButtonContent = value
        End Set
    End Property
    Public Property NoButtonContent As String
        Get
            Return mstr_NoButtonContent
        End Get
        Set(value As String)
            mstr_NoButtonContent = value
        End Set
    End Property
    Public Property CancelButtonContent As String
        Get
            Return mstr_CancelButtonContent
        End Get
        Set(value As String)
            mstr_CancelButtonContent = value
        End Set
    End Property
#End Region 'Properties

#Region "Control Events"
    ''' <summary>
    ''' Runs on the LoadedInitally event and pushes the stored settings onto the buttons, images and
    ''' text elements; a collapsed button keeps whatever content it already had.
    ''' </summary>
    Private Sub UserControl_Loaded(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs) Handles MyBase.LoadedInitally
        If mobj_ButtonType = ucDialog_TextBlockMessageButtonType.OK Then
            btnOK.Visibility = Windows.Visibility.Visible
            btnOK.Content = mstr_OKButtonContent
            btnYes.Visibility = Windows.Visibility.Collapsed
            btnNo.Visibility = Windows.Visibility.Collapsed
            btnCancel.Visibility = Windows.Visibility.Collapsed
        ElseIf mobj_ButtonType = ucDialog_TextBlockMessageButtonType.YesNo Then
            btnOK.Visibility = Windows.Visibility.Collapsed
            btnYes.Visibility = Windows.Visibility.Visible
            btnYes.Content = mstr_YesButtonContent
            btnNo.Visibility = Windows.Visibility.Visible
            btnNo.Content = mstr_NoButtonContent
            btnCancel.Visibility = Windows.Visibility.Collapsed
        Else
            ' This branch covers YesNoCancel and any other value, so Yes, No and Cancel are all
            ' shown.
            btnOK.Visibility = Windows.Visibility.Collapsed
            btnYes.Visibility = Windows.Visibility.Visible
            btnYes.Content = mstr_YesButtonContent
            btnNo.Visibility = Windows.Visibility.Visible
            btnNo.Content = mstr_NoButtonContent
            btnCancel.Visibility = Windows.Visibility.Visible
            btnCancel.Content = mstr_CancelButtonContent
        End If

        If mobj_IconType = ucDialog_TextBlockMessageIconType.InformationIcon Then
            imgInformation.Visibility = Windows.Visibility.Visible
            imgWarning.Visibility = Windows.Visibility.Collapsed
            imgError.Visibility = Windows.Visibility.Collapsed
        ElseIf mobj_IconType = ucDialog_TextBlockMessageIconType.WarningIcon Then
            imgInformation.Visibility = Windows.Visibility.Collapsed
            imgWarning.Visibility = Windows.Visibility.Visible
            imgError.Visibility = Windows.Visibility.Collapsed
        ElseIf mobj_IconType = ucDialog_TextBlockMessageIconType.ErrorIcon Then
            imgInformation.Visibility = Windows.Visibility.Collapsed
            imgWarning.Visibility = Windows.Visibility.Collapsed
            imgError.Visibility = Windows.Visibility.Visible
        Else
            ' Only a value cast into the enum from outside its three members reaches here, and
            ' then no icon is shown.
            imgInformation.Visibility = Windows.Visibility.Collapsed
            imgWarning.Visibility = Windows.Visibility.Collapsed
            imgError.Visibility = Windows.Visibility.Collapsed
        End If

        ' The label is made visible for a non-empty subject but is never collapsed here, so with
        ' an empty subject it keeps the visibility it already had.
        If mstr_Subject <> "" Then
            lblSubject.Visibility = Windows.Visibility.Visible
        End If
        lblSubject.Content = mstr_Subject

        txtMessage.Text = mstr_Message
    End Sub

    ''' <summary>
    ''' Each click handler records the answer and then closes the window. The cast throws
    ''' InvalidCastException if Parent is some other element, and if Parent is Nothing the property
    ''' set fails with NullReferenceException.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles btnOK.Click
        ' DialogResult is set before Close so the code that opened the window can read which
        ' button ended it.
        CType(Parent, WC_DialogWindow).DialogResult = MsgBoxResult.Ok
        CType(Parent, WC_DialogWindow).Close()
    End Sub

    Private Sub btnYes_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles btnYes.Click
        CType(Parent, WC_DialogWindow).DialogResult = MsgBoxResult.Yes
        CType(Parent, WC_DialogWindow).Close()
    End Sub

    Private Sub btnNo_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles btnNo.Click
        CType(Parent, WC_DialogWindow).DialogResult = MsgBoxResult.No
        CType(Parent, WC_DialogWindow).Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles btnCancel.Click
        CType(Parent, WC_DialogWindow).DialogResult = MsgBoxResult.Cancel
        CType(Parent, WC_DialogWindow).Close()
    End Sub
#End Region 'Control Events

End Class
