Imports BeltaNo
Imports System.ComponentModel
Imports MinoFen
Imports WelviNo
Imports BelreNo

<System.Runtime.InteropServices.ComVisible(True)> _
Public Class ucWebClientBrowser
    Inherits WC_UserControl
    Implements SHDocVw.DWebBrowserEvents

#Region " Properties "

    Private lobj_ICP As System.Runtime.InteropServices.UCOMIConnectionPoint
    Private iCookie As Integer = -1
    Private mstr_URL As String = ""
    Private mbol_ShowNavigation As Boolean = False
    Private mbol_ShowURL As Boolean = False
    Private mbol_ShowOpenInBrowser As Boolean = False
    Private mbol_OpenLinksInNewWPFTab As Boolean = False

    Public Property URL() As String
        Get
            Return mstr_URL
        End Get
        Set(ByVal Value As String)
            mstr_URL = Value
        End Set
    End Property

    Public Property ShowNavigation() As Boolean
        Get
            Return mbol_ShowNavigation
        End Get
        Set(ByVal Value As Boolean)
            mbol_ShowNavigation = Value
        End Set
    End Property

    Public Property ShowURL() As Boolean
        Get
            Return mbol_ShowURL
        End Get
        Set(ByVal Value As Boolean)
            mbol_ShowURL = Value
        End Set
    End Property

    Public Property ShowOpenInBrowser() As Boolean
        Get
            Return mbol_ShowOpenInBrowser
        End Get
        Set(ByVal Value As Boolean)
            mbol_ShowOpenInBrowser = Value
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets a value indicating whether [open links in new WPF tab].
    ''' </summary>
    ''' <value>
    ''' 	<c>true</c> if [open links in new WPF tab]; otherwise, <c>false</c>.
    ''' </value>
    Public Property OpenLinksInNewWPFTab() As Boolean
        Get
            Return mbol_OpenLinksInNewWPFTab
        End Get
        Set(ByVal Value As Boolean)
            mbol_OpenLinksInNewWPFTab = Value
        End Set
    End Property

#End Region

#Region " Events "

    Public Sub New()

        MyBase.New()

        InitializeComponent()

        '   Add any initialization after the InitializeComponent() call.

        '   Get the ConnectionPoint for the WebBrowser control
        '   that supports the DWebBrowserEvents interface.
        Dim cpContainer As System.Runtime.InteropServices.UCOMIConnectionPointContainer = CType(wbWebBrowser.ActiveXInstance, System.Runtime.InteropServices.UCOMIConnectionPointContainer)

        '   Find the requested connection point in the container.
        Dim pGuid As New System.Guid("EAB22AC2-30C1-11CF-A7EB-0000C05BAE0B")
        'DIID_DWebBrowserEvents
        cpContainer.FindConnectionPoint(pGuid, lobj_ICP)

        '   Get a cookie for our connection point (sink interface).
        lobj_ICP.Advise(Me, iCookie)

    End Sub

    Private Sub WC_UserControl_Loaded(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles MyBase.LoadedInitally

        If ShowNavigation = False Then

            btnBack.Visibility = Windows.Visibility.Collapsed
            btnForward.Visibility = Windows.Visibility.Collapsed

        End If

        If ShowURL = False Then

            txtURL.Visibility = Windows.Visibility.Collapsed

        End If

        lnkOpenInBrowser.Visibility = Windows.Visibility.Collapsed

        If mstr_URL.Trim <> "" Then

            txtURL.Text = mstr_URL

            If WC_QueryStringHelper.QueyrstringParameterExists("mp", mstr_URL) = False Then
                mstr_URL = WC_QueryStringHelper.AppendQueryStringParameterToURL(mstr_URL, "mp", "SmartClient")
            End If

            If System.Diagnostics.Debugger.IsAttached = True Then

                wbWebBrowser.ScriptErrorsSuppressed = False

            Else

                wbWebBrowser.ScriptErrorsSuppressed = True

            End If

            wbWebBrowser.Navigate(New System.Uri(mstr_URL))

        End If

    End Sub

    Private Sub WebBrowser_DocumentCompleted(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles wbWebBrowser.DocumentCompleted

    End Sub

    Private Sub WebBrowserNavigating(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserNavigatingEventArgs) Handles wbWebBrowser.Navigating

        '   This event is triggered in the Web browser BEFORE attempting to navigate, giving you the
        '   ability to cancel the navigation, should you choose.

        Cursor = System.Windows.Input.Cursors.Wait

        Try
            '   E.Url is the URL being navigated to. If you need more information such as the TargetFrameName,
            '   it is available from this event as a property.
            Dim lstr_URL As String, lobj_Entry As WelviNo.WC_NameValue

            lstr_URL = e.Url.ToString

            If lstr_URL.ToLower.Trim.Contains("/crystalreportviewers") Then
                Exit Sub
            End If

            lobj_Entry = ProcessNavigation(lstr_URL)

            If lobj_Entry.Value = True Then

                If lobj_Entry.Name.Trim <> "" Then

                    If OpenLinksInNewWPFTab = True Then

                        WC_WPFCommands.WebBrowsing_ViewWebClientWebPageInApplication(lobj_Entry.Name.Trim, "", True, False)

                    ElseIf wbWebBrowser.IsDisposed = False AndAlso wbWebBrowser.IsBusy = False Then

                        wbWebBrowser.Navigate(New System.Uri(lobj_Entry.Name.Trim), e.TargetFrameName)

                    End If

                End If

                e.Cancel = True

            End If

        Catch lobj_Exception As System.Exception

            WC_WPFDisplayMessage.DisplayErrorMessage(lobj_Exception, "")

        Finally

            Cursor = System.Windows.Input.Cursors.Arrow

        End Try

    End Sub

    Private Sub WebBrowserNavigated(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserNavigatedEventArgs) Handles wbWebBrowser.Navigated

        WC_WPFApplicationHelper.StopStatusProgressBar()

        Cursor = System.Windows.Input.Cursors.Arrow

    End Sub

    Private Sub lnkOpenInBrowser_Click(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs) Handles lnkOpenInBrowser.Click

        '   Remove the SmartClient parameter from the URL before opening in the browser.

        WC_WPFCommands.WebBrowsing_ViewWebPageInDefaultBrowser(mstr_URL.ToLower.Replace("&mp=smartclient", "").Replace("?mp=smartclient", ""))

    End Sub

    Private Sub btnForward_Click(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs) Handles btnForward.Click

        If wbWebBrowser.CanGoForward = True Then

            wbWebBrowser.GoForward()

        End If

    End Sub

    Private Sub btnBack_Click(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs) Handles btnBack.Click

        If wbWebBrowser.CanGoBack = True Then

            wbWebBrowser.GoBack()

        End If

    End Sub

    ''' <summary>
    ''' Processes the navigation.
    ''' </summary>
    ''' <param name="strURL">The URL.</param>
    ''' <returns>WC_NameValue(strURL, True) if the URL must be handled by a webclient page</returns>
    Private Function ProcessNavigation(ByVal strURL As String) As WC_NameValue

        Dim obj_Return As New WC_NameValue(strURL, False)
        Dim isCoCS As Boolean = False

        '   Replacing the development host back to the local debug host so that debugger works.
        If System.Diagnostics.Debugger.IsAttached = True AndAlso (strURL.ToLower.Trim.Contains("devsite1.example") Or strURL.ToLower.Trim.Contains("devsite2.example")) Then

            strURL = strURL.Replace("devsite1.example", "debugsite.example")
            strURL = strURL.Replace("devsite2.example", "debugsite.example")

            isCoCS = True

        End If

        If isCoCS = True Then

            obj_Return.Name = strURL
            obj_Return.Value = True

        ElseIf WC_WPFCommands.Event_HandleBrowserNavigation(New Uri(strURL), Me) = True Then

            obj_Return.Name = ""
            obj_Return.Value = True

        ElseIf strURL.ToLower.Trim.StartsWith("http://") Or strURL.ToLower.Trim.StartsWith("https://") Then
            WC_WPFApplicationHelper.ShowStatusProgressBar()

            If WC_QueryStringHelper.QueyrstringParameterExists("mp", strURL) = True Then

                If WC_QueryStringHelper.GetQueryStringParameterValueIfExists("mp", WC_QueryStringHelper.ExpectedType.StringType, strURL).ToString.ToLower <> "smartclient" Then

                    '   Strip any mp parameter other than SmartClient for correct display in the web client.
                    strURL = WC_QueryStringHelper.RemoveQueryStringParameterFromURL(strURL, "mp")

                    isCoCS = True

                End If

            End If

            If strURL.ToLower.Trim.Contains("/webclient") = True Then

                If WC_QueryStringHelper.QueyrstringParameterExists("token", strURL) = False Then
                    '   Add a logon token to the web client URL if it does not have one.
                    Dim strToken As String = New BelreNo.WC_LogonManager().CreateLogonToken(WC_ApplicationManager.ApplicationInstance.WC_Username, WC_ApplicationManager.ApplicationInstance.Password, 1400, False, 0, WC_ApplicationManager.ApplicationInstance.WC_UserNum, WC_ApplicationManager.ApplicationInstance.InitialCatalog, WC_ApplicationManager.ApplicationInstance.ConnectionString, True)

                    strURL = WC_QueryStringHelper.AppendQueryStringParameterToURL(strURL, "token", strToken)

                    isCoCS = True

                End If

            End If

            If WC_QueryStringHelper.QueyrstringParameterExists("mp", strURL) = False Then
                '   Add the mp=smartclient to the query string to ensure that any mobile version will be disabled.
                strURL = WC_QueryStringHelper.AppendQueryStringParameterToURL(strURL, "mp", "SmartClient")
                isCoCS = True
            End If

            If isCoCS = True Then

                obj_Return.Name = strURL
                obj_Return.Value = True

            End If

        End If

        Return obj_Return

    End Function

#Region " Navigation Events triggered when WebBrowser's ActiveX control fires supported events "

    ''' <summary>
    ''' BeforeNavigate is triggered before the control starts Navigation.
    ''' </summary>
    Public Sub BeforeNavigate(ByVal url As String, ByVal flags As Integer, ByVal targetFrameName As String, ByRef postData As Object, ByVal headers As String, ByRef cancel As Boolean) Implements SHDocVw.DWebBrowserEvents.BeforeNavigate


    End Sub

    Public Sub FrameNewWindow(ByVal url As String, ByVal flags As Integer, ByVal targetFrameName As String, ByRef postData As Object, ByVal headers As String, ByRef processed As Boolean) Implements SHDocVw.DWebBrowserEvents.FrameNewWindow

    End Sub

    Public Sub DownloadComplete() Implements SHDocVw.DWebBrowserEvents.DownloadComplete
    End Sub

    Public Sub WindowMove() Implements SHDocVw.DWebBrowserEvents.WindowMove
    End Sub

    Public Sub DownloadBegin() Implements SHDocVw.DWebBrowserEvents.DownloadBegin
    End Sub

    Public Sub WindowResize() Implements SHDocVw.DWebBrowserEvents.WindowResize
    End Sub

    Public Sub CommandStateChange(ByVal command As Integer, ByVal enable As Boolean) Implements SHDocVw.DWebBrowserEvents.CommandStateChange
    End Sub

    Public Sub WindowActivate() Implements SHDocVw.DWebBrowserEvents.WindowActivate
        System.Windows.MessageBox.Show("DWebBrowser::WindowActivate event fired!", "DWebBrowser Event")
    End Sub

    Public Sub ProgressChange(ByVal Progress As Integer, ByVal ProgressMax As Integer) Implements SHDocVw.DWebBrowserEvents.ProgressChange
    End Sub

    Public Sub StatusTextChange(ByVal text As String) Implements SHDocVw.DWebBrowserEvents.StatusTextChange
    End Sub

    Public Sub TitleChange(ByVal text As String) Implements SHDocVw.DWebBrowserEvents.TitleChange
    End Sub

    Public Sub FrameBeforeNavigate(ByVal url As String, ByVal flags As Integer, ByVal targetFrameName As String, ByRef postData As Object, ByVal headers As String, ByRef cancel As Boolean) Implements SHDocVw.DWebBrowserEvents.FrameBeforeNavigate
    End Sub

    Public Sub FrameNavigateComplete(ByVal url As String) Implements SHDocVw.DWebBrowserEvents.FrameNavigateComplete
    End Sub

    Public Sub Quit(ByRef Cancel As Boolean) Implements SHDocVw.DWebBrowserEvents.Quit
    End Sub

    Public Sub PropertyChange(ByVal myProperty As String) Implements SHDocVw.DWebBrowserEvents.PropertyChange
    End Sub

    ''' <summary>
    ''' NewWindow is triggered when the user clicks a link with target="_blank" attribute or presses ctrl while clicking.
    ''' </summary>
    Public Sub NewWindow(ByVal url As String, ByVal flags As Integer, ByVal targetFrameName As String, ByRef postData As Object, ByVal headers As String, ByRef processed As Boolean) Implements SHDocVw.DWebBrowserEvents.NewWindow

        Dim lstr_URL As String = CType(url, String).ToLower.Trim, lobj_Entry As WC_NameValue = ProcessNavigation(lstr_URL)

        If lobj_Entry.Value = True Then

            '   The URL is handled here instead of opening a new window.
            processed = True

            If lobj_Entry.Name.Trim <> "" Then

                '   A URL with "DNH" in the querystring is treated as a file and opened in the default browser.
                If CType(WC_QueryStringHelper.GetQueryStringParameterValueIfExists("DNH", WC_QueryStringHelper.ExpectedType.BooleanType, lstr_URL), Boolean) = True Then

                    '   Launch file from browser.
                    WC_WPFCommands.WebBrowsing_ViewWebPageInDefaultBrowser(lstr_URL)

                    WC_WPFApplicationHelper.StopStatusProgressBar()

                    Exit Sub

                End If

                If WC_QueryStringHelper.GetQueryStringParameterValueIfExists("message", WC_QueryStringHelper.ExpectedType.StringType, lstr_URL) <> "" Then

                    '   A message is in the URL, so the message is shown here.
                    WC_WPFDisplayMessage.DisplayInformationMessage(WC_QueryStringHelper.GetQueryStringParameterValueIfExists("message", WC_QueryStringHelper.ExpectedType.StringType, lstr_URL), "Message")

                End If

                If WC_QueryStringHelper.GetQueryStringParameterValueIfExists("clipboard", WC_QueryStringHelper.ExpectedType.StringType, lstr_URL) <> "" Then

                    Dim lstr_ValueToPlaceIntoClipboard As String

                    lstr_ValueToPlaceIntoClipboard = WC_QueryStringHelper.Decode(CType(WC_QueryStringHelper.GetQueryStringParameterValueIfExists("clipboard", WC_QueryStringHelper.ExpectedType.StringType, lstr_URL), String))

                    System.Windows.Clipboard.SetData(System.Windows.DataFormats.Text, lstr_ValueToPlaceIntoClipboard)

                    WC_WPFDisplayMessage.DisplayInformationMessage(lstr_ValueToPlaceIntoClipboard, "The following text has been copied to the Clipboard:")

                    WC_WPFApplicationHelper.StopStatusProgressBar()

                    Exit Sub

                End If

                WC_WPFCommands.WebBrowsing_ViewWebClientWebPageInApplication(lobj_Entry.Name.Trim, "", True, False)

            End If

        End If

    End Sub

    ''' <summary>
    ''' NavigateComplete is triggered when a Navigation is cancelled or continued.
    ''' </summary>
    Public Sub NavigateComplete(ByVal url As String) Implements SHDocVw.DWebBrowserEvents.NavigateComplete

    End Sub

#End Region

    ''' <summary>
    ''' Handles the OnWorkspaceClosing event of the ucWebClientBrowser control.
    ''' </summary>
    ''' <param name="sender">The source of the event.</param>
    ''' <param name="e">The <see cref="System.Windows.RoutedEventArgs"/> instance containing the event data.</param>
    Private Sub ucWebClientBrowser_OnWorkspaceClosing(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs) Handles MyBase.OnWorkspaceClosing

        If wbWebBrowser.IsDisposed = False Then

            wbWebBrowser.Url = Nothing
            wbWebBrowser.Dispose()
            Content = Nothing

        End If

    End Sub

#End Region

End Class
