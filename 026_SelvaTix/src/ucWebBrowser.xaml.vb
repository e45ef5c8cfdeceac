' Hosts a WPF WebBrowser inside a user control. ucWebBrowser reads its URL, ShowNavigation and
' ShowURL properties once, when it loads, to hide controls and start the first navigation; its
' Back and Forward buttons then move through the browser's history. ucEventsWebBrowser throws as
' soon as it loads. Its Navigating handler adds an mp query parameter where one is missing and
' lets WC_WPFCommands cancel a navigation.
Imports System.Runtime.InteropServices
Imports System.Windows
Imports BelreNo
Imports BeltaNo

<ComVisible(True)>
Partial Public Class ucWebBrowser
    Inherits WC_UserControl

    'Class level variables
    Private mstr_URL As String = ""
    ''' <summary>
    ''' Both flags default to False, so the back/forward buttons and the address box stay hidden
    ''' unless the host sets them to True.
    ''' </summary>
    Private mbol_ShowNavigation As Boolean = False
    Private mbol_ShowURL As Boolean = False

    Sub New()
        InitializeComponent()
    End Sub

#Region "Properties"

    Public Property URL As String
        Get
            Return mstr_URL
        End Get
        Set(value As String)
            mstr_URL = value
        End Set
    End Property

    Public Property ShowNavigation As Boolean
        Get
            Return mbol_ShowNavigation
        End Get
        Set(value As Boolean)
            mbol_ShowNavigation = value
        End Set
    End Property

    Public Property ShowURL As Boolean
        Get
            Return mbol_ShowURL
        End Get
        Set(value As Boolean)
            mbol_ShowURL = value
        End Set
    End Property

#End Region

#Region "Events"

    ''' <summary>
    ''' The properties are read only here, so they must be set before the control loads; changing
    ''' them afterwards neither shows nor hides anything and starts no navigation.
    ''' </summary>
    Private Sub WC_UserControl_Loaded(sender As Object, e As System.Windows.RoutedEventArgs) Handles Me.Loaded
        If Not ShowNavigation Then
            btnBack.Visibility = Visibility.Collapsed
            btnForward.Visibility = Visibility.Collapsed
        End If
        If Not ShowURL Then
            txtURL.Visibility = Visibility.Collapsed
        End If
        ' A blank or whitespace-only URL leaves the browser empty; any other value must be an
        ' absolute address, or New Uri throws.
        If mstr_URL.Trim <> "" Then
            txtURL.Text = mstr_URL
            wbWebBrowser.SuppressScriptErrors(True)
            wbWebBrowser.Navigate(New Uri(mstr_URL))
        End If
    End Sub

#End Region

    Private Sub btnForward_Click(sender As Object, e As System.Windows.RoutedEventArgs) Handles btnForward.Click
        ' CanGoForward is checked first, so a click with no forward history does nothing.
        If Me.wbWebBrowser.CanGoForward Then
            Me.wbWebBrowser.GoForward()
        End If

    End Sub

    Private Sub btnBack_Click(sender As Object, e As System.Windows.RoutedEventArgs) Handles btnBack.Click
        If Me.wbWebBrowser.CanGoBack Then
            Me.wbWebBrowser.GoBack()
        End If

    End Sub

End Class

<ComVisible(True)>
Partial Public Class ucEventsWebBrowser
    Inherits WC_UserControl

    'Class level variables
    Private mstr_URL As String = ""
    Private mbol_ShowNavigation As Boolean = False
    Private mbol_ShowURL As Boolean = False

    Sub New()
        InitializeComponent()
    End Sub

#Region "Properties"

    Public Property URL As String
        Get
            Return mstr_URL
        End Get
        Set(value As String)
            mstr_URL = value
        End Set
    End Property

    Public Property ShowNavigation As Boolean
        Get
            Return mbol_ShowNavigation
        End Get
        Set(value As Boolean)
            mbol_ShowNavigation = value
        End Set
    End Property

    Public Property ShowURL As Boolean
        Get
            Return mbol_ShowURL
        End Get
        Set(value As Boolean)
            mbol_ShowURL = value
        End Set
    End Property

#End Region

#Region "Events"

    Private Sub WC_UserControl_Loaded(sender As Object, e As System.Windows.RoutedEventArgs) Handles Me.Loaded
        ' Loading this control always throws, so no code after this line in its load runs.
        Throw New Exception("Developer: Use ucWebClientBrowser instead. ucEventsWebBrowser.xaml has been depricated. Location: SelvaTix/UserControls/Browser")
    End Sub

#End Region

    Private Sub WebBrowserNavigating(sender As Object, e As Navigation.NavigatingCancelEventArgs) Handles wbWebBrowser.Navigating
        ' The test works on the lower-cased address, so "?MP=1" also counts; an address with
        ' neither "?mp=" nor "&mp=" starts a new navigation to that address with mp=SmartClient
        ' appended.
        If Not (((e.Uri.OriginalString.ToString.ToLower.Contains("?mp="))) Or (e.Uri.OriginalString.ToString.ToLower.Contains("&mp="))) Then
            Me.wbWebBrowser.Navigate(New Uri(WC_QueryStringHelper.AppendQueryStringParameterToURL(e.Uri.OriginalString, "mp", "SmartClient")))
        End If

        ' This runs for every navigation, including one that just triggered the mp rewrite; a True
        ' result from the helper cancels the current navigation.
        If WC_WPFCommands.Event_HandleBrowserNavigation(e.Uri, Nothing) Then
            e.Cancel = True
        End If
    End Sub

End Class
