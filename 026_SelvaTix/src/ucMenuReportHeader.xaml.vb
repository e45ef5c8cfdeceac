Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Input
Imports BelreNo
Imports WelviNo
Imports BeltaNo

Public Class ucReportMenuHeader
    Inherits WC_UserControl

    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
    End Sub

    ''' <summary>
    ''' Resets the image before checking, so it shows only when the current DataContext has a valid
    ''' help link.
    ''' </summary>
    Private Sub lnkHelpLink_Load(Sender As Object, e As RoutedEventArgs) Handles Me.LoadedInitally
        'Default the lnk to collapsed
        imgHelpLink.Visibility = Visibility.Collapsed

        lnkHelpLink_ShowImgIfDataIsAvailable(Sender, e)
    End Sub

    Public Sub lnkHelpLink_ShowImgIfDataIsAvailable(Sender As Object, e As RoutedEventArgs)
        ' DataContext must be a WC_ReportMeta; any other non-null type makes CType throw. This
        ' never hides the image.
        If Me.DataContext Is Nothing = False Then
            'Show the lnk image if relevant data exists
            If WC_WebUtilities.IsValidURL(CType(Me.DataContext, WC_ReportMeta).HelpLink) Then
                imgHelpLink.Visibility = Visibility.Visible
            End If
        End If
    End Sub

    Private Sub lnkHelpLink_Click(Sender As Object, e As Input.MouseButtonEventArgs) Handles imgHelpLink.MouseDown
        ' The link is validated again at click time because DataContext may have changed since
        ' load.
        If Me.DataContext Is Nothing = False Then
            Dim reportMeta As WC_ReportMeta = CType(Me.DataContext, WC_ReportMeta)

            'view the web page at the help link
            If WC_WebUtilities.IsValidURL(reportMeta.HelpLink) Then
                ' Trimmed only here; validation ran on the untrimmed value.
                WC_WPFCommands.WebBrowsing_ViewWebPageInDefaultBrowser(CStr(reportMeta.HelpLink).Trim)
            End If
        End If

        'don't bubble any further or drop through to higher levels
        e.Handled = True
    End Sub

    ''' <summary>
    ''' MouseUp is handled too so the release also stays out of parent handlers.
    ''' </summary>
    Private Sub lnkHelpLink_ClickUp(Sender As Object, e As Input.MouseButtonEventArgs) Handles imgHelpLink.MouseUp
        'don't bubble any further or drop through to higher levels
        e.Handled = True
    End Sub

End Class
