' A dialog body that shows a DataTable in a grid under a subject line, with either a single OK
' button or a Yes/No pair, meant to sit inside a WC_DialogWindow. The caller sets ButtonType,
' Subject, Data and ShowExports first, and the load handler copies them onto the controls once.
' Each button sets the parent window's DialogResult, True for OK and Yes and False for No, and
' then closes it, so the caller cannot tell OK from Yes.
Imports System.Data
Imports System.Windows
Imports BeltaNo

Public Class ucDialog_ScrollableDataTableMessage
    Inherits WC_UserControl

    Public Enum ucDialog_ScrollableNameValuesButtonType
        OK
        YesNo
    End Enum

    ''' <summary>
    ''' Defaults to OK, so a caller that never sets ButtonType gets one OK button.
    ''' </summary>
    Private mobj_ButtonType As ucDialog_ScrollableNameValuesButtonType = ucDialog_ScrollableNameValuesButtonType.OK
    Public Property ButtonType As ucDialog_ScrollableNameValuesButtonType
        Set(value As ucDialog_ScrollableNameValuesButtonType)
            mobj_ButtonType = value
        End Set
        Get
            Return mobj_ButtonType
        End Get
    End Property

    Private mstr_Subject As String = ""
    Public Property Subject() As String
        Get
            Return mstr_Subject
        End Get
        Set(ByVal value As String)
            mstr_Subject = value
        End Set
    End Property

    ''' <summary>
    ''' Starts as an empty table, so the grid shows no rows if nothing is assigned. Setting Data
    ''' after load only stores the new table, and the grid keeps the one it was given at load.
    ''' </summary>
    Private mdt_Data As DataTable = New DataTable
    Public Property Data() As DataTable
        Get
            Return mdt_Data
        End Get
        Set(ByVal value As DataTable)
            mdt_Data = value
        End Set
    End Property

    Private mbol_ShowExports As Boolean = False
    Public Property ShowExports() As Boolean
        Get
            Return mbol_ShowExports
        End Get
        Set(ByVal value As Boolean)
            mbol_ShowExports = value
        End Set
    End Property

    Public Sub New()
        MyBase.New()
        ' This call is required by the designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' These settings are read only here, so changes to ButtonType, Subject, Data or ShowExports
    ''' made after this handler runs never reach the screen.
    ''' </summary>
    Private Sub UserControl_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.LoadedInitally
        Select Case mobj_ButtonType
            Case ucDialog_ScrollableNameValuesButtonType.OK
                btnOK.Visibility = Windows.Visibility.Visible
                btnYes.Visibility = Windows.Visibility.Collapsed
                btnNo.Visibility = Windows.Visibility.Collapsed
            ' Case Else covers YesNo, the only other member of the enum.
            Case Else
                btnOK.Visibility = Windows.Visibility.Collapsed
                btnYes.Visibility = Windows.Visibility.Visible
                btnNo.Visibility = Windows.Visibility.Visible
        End Select

        ' This line only collapses the drop-down. When ShowExports is True, the drop-down keeps
        ' whatever visibility the markup gives it.
        If Not mbol_ShowExports Then ddAction.Visibility = Windows.Visibility.Collapsed

        txtblkSubject.Text = mstr_Subject
        dgData.ItemsSource = Data
    End Sub

    Private Sub btnOK_Click(sender As Object, e As RoutedEventArgs) Handles btnOK.Click
        ' DialogResult is set before Close so the caller can read True once the window is gone.
        ' The cast requires Parent to be a WC_DialogWindow.
        Dim oController As WC_DialogWindow = DirectCast(Me.Parent, WC_DialogWindow)
        oController.DialogResult = True
        oController.Close()
    End Sub

    Private Sub btnYes_Click(sender As Object, e As RoutedEventArgs) Handles btnYes.Click
        Dim oController As WC_DialogWindow = DirectCast(Me.Parent, WC_DialogWindow)
        oController.DialogResult = True
        oController.Close()
    End Sub

    Private Sub btnNo_Click(sender As Object, e As RoutedEventArgs) Handles btnNo.Click
        Dim oController As WC_DialogWindow = DirectCast(Me.Parent, WC_DialogWindow)
        ' False is the only result that separates the No path from OK and Yes.
        oController.DialogResult = False
        oController.Close()
    End Sub

End Class
