' Hosts a web browser in a dialog that opens a start URL once loaded and checks every navigation
' target for an authorization redirect. When a URL carries a "code" query value, the code and
' realm id are stored and the dialog ends with a true result, so callers read AuthCode and
' CompanyId afterwards. A WM_CLOSE from the browser ends the dialog with false. Script error
' popups are silenced after each page load.
Imports System.Runtime.InteropServices
Imports System.Reflection
Imports System.Windows
Imports System.Windows.Controls
Imports BelreNo

Public Class ucQuickBooksOnlineAuthorizeBrowser

    Public Property OauthVerifier As String = ""
    Public Property CompanyId As String = ""
    Public Property AuthCode As String = ""

    ''' <summary>
    ''' Kept from the constructor and used on Loaded, so navigation starts only once the control is
    ''' loaded.
    ''' </summary>
    Private _startUrl As String = ""

    Public Sub New(Optional StartUrl As String = "")
        InitializeComponent()

        _startUrl = StartUrl
    End Sub


    Private Sub HandleLoadComplete() Handles Me.Loaded
        urlBarUrlText.Text = ""
        If Not String.IsNullOrWhiteSpace(_startUrl) Then
            NavigateTo(_startUrl)
        End If
    End Sub

    Public Sub NavigateTo(url As String)
        If Not String.IsNullOrWhiteSpace(url) Then
            webBrowser.Navigate(url)
        End If
    End Sub

    Private Sub UpdateUrlBar(newUrl As String)
        urlBarUrlText.Text = If(newUrl, "")
    End Sub

    ''' <summary>
    ''' "...?code=X&amp;RealmId=Y" sets AuthCode to X and CompanyId to Y and ends the dialog; a URL
    ''' without "code" changes nothing.
    ''' </summary>
    Private Sub ProcessAndEndIfAtLastStep(url As String)

        If Not String.IsNullOrWhiteSpace(url) Then

            Dim nameValueCollection As Specialized.NameValueCollection = WC_QueryStringHelper.GetQueryStringCollection(url)

            If Not String.IsNullOrWhiteSpace(nameValueCollection("code")) Then
                'This is the last step of the phase 1 process
                AuthCode = nameValueCollection("code")
                CompanyId = nameValueCollection("RealmId")
                DialogResult = True
            End If

        End If

    End Sub

#Region "Event Handlers"
    ''' <summary>
    ''' Checking in Navigating catches the redirect URL before its page loads.
    ''' </summary>
    Private Sub HandleNavigating(sender As Object, e As Navigation.NavigatingCancelEventArgs) Handles webBrowser.Navigating
        UpdateUrlBar(If(e IsNot Nothing AndAlso e.Uri IsNot Nothing, e.Uri.ToString(), ""))
        If e.Uri IsNot Nothing Then
            ProcessAndEndIfAtLastStep(e.Uri.ToString())
        End If

    End Sub

    ''' <summary>
    ''' Hooks window messages of the browser host; every message falls through with IntPtr.Zero.
    ''' </summary>
    Private Function HandleClosing(hwnd As IntPtr, msg As Integer, wParam As IntPtr, lParam As IntPtr, ByRef handled As Boolean) As IntPtr Handles webBrowser.MessageHook
        Select Case msg
            Case &H10 'WM_CLOSE(16)
                'does not allow closing
                handled = True

                DialogResult = False

                'Don't bubble down.  This prevents closing the window
                'from proceeding.
            Case Else

        End Select

        Return IntPtr.Zero
    End Function

    Private Sub HideScriptErrors() Handles webBrowser.LoadCompleted
        ' Reads the browser's non-public ActiveX field and sets its Silent property; if the field
        ' is absent, nothing happens.
        Dim webBrowserField As FieldInfo = GetType(WebBrowser).GetField("_axIWebBrowser2", BindingFlags.Instance Or BindingFlags.NonPublic)
        If webBrowserField IsNot Nothing Then 'Got this from: https://stackoverflow.com/a/22417301/1104929
            Dim rawBrowser As Object = webBrowserField.GetValue(webBrowser)
            rawBrowser.GetType().InvokeMember("Silent",
                BindingFlags.SetProperty,
                Nothing,
                rawBrowser,
                New Object() {True})
        End If
    End Sub

#End Region

End Class
