' Shows a subject and a message text in a dialog with either a single OK button or a Yes/No pair,
' and reports the user's choice through the DialogResult of the hosting WC_DialogWindow. Callers
' set ButtonType, Subject and Message first. The handler for the base class's LoadedInitally event
' then copies those values into the controls once, so setting a property afterwards only changes
' its field. Each button sets DialogResult and then closes the parent.
Imports BelreNo
Imports MinoFen
Imports WelviNo
Imports BeltaNo
Imports Telerik.Windows.Controls

Partial Public Class ucDialog_ScrollableMessage
    Inherits WC_UserControl


    ' Constructor
    Public Sub New()


        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub


#Region " Enums "
    Public Enum ucDialog_ScrollableMessageButtonType
        OK
        YesNo
    End Enum

#End Region

#Region " Variables - Public "

    ''' <summary>
    ''' Defaults to OK, so a caller that never sets ButtonType gets the single-button layout.
    ''' </summary>
    Dim mobj_ButtonType As ucDialog_ScrollableMessageButtonType = ucDialog_ScrollableMessageButtonType.OK
    Dim mstr_Subject As String = ""
    Dim mstr_Message As String = ""


#End Region

#Region " Properties - Public "

    Public Property ButtonType As ucDialog_ScrollableMessageButtonType
        Get
            Return mobj_ButtonType
        End Get
        Set(ByVal Value As ucDialog_ScrollableMessageButtonType)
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

#End Region


#Region " Functions / Subs - Private "

    Private Sub UserControl_Loaded(sender As Object, e As RoutedEventArgs) Handles MyBase.LoadedInitally


        ' Any value other than OK takes the Yes/No branch. Hidden rather than Collapsed keeps the
        ' space the unused buttons would take in the layout.
        If mobj_ButtonType = ucDialog_ScrollableMessageButtonType.OK Then
            btnOK.Visibility = Windows.Visibility.Visible
            btnYes.Visibility = Windows.Visibility.Hidden
            btnNo.Visibility = Windows.Visibility.Hidden
        Else
            btnOK.Visibility = Windows.Visibility.Hidden
            btnYes.Visibility = Windows.Visibility.Visible
            btnNo.Visibility = Windows.Visibility.Visible
        End If

        lblSubject.Content = mstr_Subject

        txtMessage.Text = mstr_Message


    End Sub


#End Region


#Region " Functions / Subs - Event "

    Private Sub btnOK_Click(sender As Object, e As RoutedEventArgs) Handles btnOK.Click
        ' Me.Parent must be a WC_DialogWindow for these casts to succeed. DialogResult is set
        ' before Close so the code that showed the window can read the True result.
        CType(Me.Parent, WC_DialogWindow).DialogResult = True
        CType(Me.Parent, WC_DialogWindow).Close()
    End Sub

    Private Sub btnYes_Click(sender As Object, e As RoutedEventArgs) Handles btnYes.Click
        CType(Me.Parent, WC_DialogWindow).DialogResult = True
        CType(Me.Parent, WC_DialogWindow).Close()
    End Sub

    Private Sub btnNo_Click(sender As Object, e As RoutedEventArgs) Handles btnNo.Click
        ' No is the only button that reports False, which lets the caller tell a refusal from OK
        ' or Yes.
        CType(Me.Parent, WC_DialogWindow).DialogResult = False
        CType(Me.Parent, WC_DialogWindow).Close()
    End Sub


#End Region

End Class
