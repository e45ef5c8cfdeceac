' Shows Message in a browser control, with an optional short note underneath, and offers either OK
' or Yes/No, returning the choice through the parent WC_DialogWindow's DialogResult. Callers set
' the properties before LoadedInitally. The handler then applies button visibility, decides
' whether the bottom note is shown, and loads the message into the browser. The click handlers set
' DialogResult through a cast to WC_DialogWindow and close through a cast to Window, so the parent
' must satisfy both casts.
Imports BelreNo
Imports MinoFen
Imports WelviNo
Imports BeltaNo
Imports Telerik.Windows.Controls

Partial Public Class ucDialog_WebBrowserMessage
    Inherits WC_UserControl


    ' Constructor
    Public Sub New()


        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub


#Region " Enums "
    Public Enum ucDialog_WebBrowserMessageButtonType
        OK
        YesNo
    End Enum

#End Region

#Region " Variables - Public "

    ''' <summary>
    ''' Defaults to OK, which is also the only layout in which the bottom note can appear.
    ''' </summary>
    Dim mobj_ButtonType As ucDialog_WebBrowserMessageButtonType = ucDialog_WebBrowserMessageButtonType.OK
    Dim mstr_Subject As String = ""
    Dim mstr_Message As String = ""
    ''' <summary>
    ''' Empty by default, which keeps the bottom note hidden unless a caller supplies text.
    ''' </summary>
    Dim mstr_BottomShortMessage As String = ""


#End Region

#Region " Properties - Public "

    Public Property ButtonType As ucDialog_WebBrowserMessageButtonType
        Get
            Return mobj_ButtonType
        End Get
        Set(ByVal Value As ucDialog_WebBrowserMessageButtonType)
            mobj_ButtonType = Value
        End Set
    End Property

    Public Property Subject As String
        Get
            Return mstr_Subject
        End Get
        Set(ByVal Value As String)
            mstr_Subject = Value
        End Set
    End Property

    Public Property Message As String
        Get
            Return mstr_Message
        End Get
        Set(ByVal Value As String)
            mstr_Message = Value
        End Set
    End Property

    Public Property BottomShortMessage As String
        Get
            Return mstr_BottomShortMessage
        End Get
        Set(ByVal Value As String)
            mstr_BottomShortMessage = Value
        End Set
    End Property

#End Region


#Region " Functions / Subs - Private "

    Private Sub UserControl_Loaded(sender As Object, e As RoutedEventArgs) Handles MyBase.LoadedInitally


        ' Any value other than OK shows Yes and No. Hidden reserves the layout space of the
        ' buttons that are not shown.
        If mobj_ButtonType = ucDialog_WebBrowserMessageButtonType.OK Then
            btnOK.Visibility = Windows.Visibility.Visible
            btnYes.Visibility = Windows.Visibility.Hidden
            btnNo.Visibility = Windows.Visibility.Hidden
        Else
            btnOK.Visibility = Windows.Visibility.Hidden
            btnYes.Visibility = Windows.Visibility.Visible
            btnNo.Visibility = Windows.Visibility.Visible
        End If

        ' The note is shown only with the OK layout and non-blank text. For example, YesNo with
        ' "See details" hides it, and so does OK with "   ", because IsNullOrWhiteSpace treats
        ' text made only of spaces as blank.
        If mobj_ButtonType = ucDialog_WebBrowserMessageButtonType.OK AndAlso String.IsNullOrWhiteSpace(mstr_BottomShortMessage) = False Then
            lblSmallOuterMessage.Text = Me.BottomShortMessage
            lblSmallOuterMessage.Visibility = Windows.Visibility.Visible
        Else
            lblSmallOuterMessage.Visibility = Windows.Visibility.Hidden
        End If


        ' NavigateToString loads the string as document content rather than as an address, so
        ' markup in Message is rendered instead of shown literally.
        wbBrowser.NavigateToString(mstr_Message)


    End Sub


#End Region


#Region " Functions / Subs - Event "

    Private Sub btnOK_Click(sender As Object, e As RoutedEventArgs) Handles btnOK.Click
        CType(Me.Parent, WC_DialogWindow).DialogResult = True
        ' DialogResult is set through the WC_DialogWindow cast before the window is closed, so the
        ' caller sees True.
        CType(Me.Parent, Window).Close()
    End Sub

    Private Sub btnYes_Click(sender As Object, e As RoutedEventArgs) Handles btnYes.Click
        CType(Me.Parent, WC_DialogWindow).DialogResult = True
        CType(Me.Parent, Window).Close()
    End Sub

    Private Sub btnNo_Click(sender As Object, e As RoutedEventArgs) Handles btnNo.Click
        ' False is reported only by No, marking the refusal in the Yes/No layout.
        CType(Me.Parent, WC_DialogWindow).DialogResult = False
        CType(Me.Parent, Window).Close()
    End Sub


#End Region

End Class
