' Edits HTML in a WebBrowser that loads htmleditor.aspx from the application's web pages
' directory. Content moves in and out through the page's script functions setHtml, showHtml and
' pasteHtml. HTML set before load is pushed into the page once it finishes loading. Accept reads
' the edited HTML back into the HTML property and closes the dialog. The template and image links
' insert content at the cursor. mbol_LoadCompleted keeps Accept and the image picker from calling
' scripts before the page exists.
Imports System.Windows
Imports Belbenix
Imports BelreNo
Imports BeltaNo
Public Class ucHTMLEditor
    Inherits WC_UserControl

#Region "Private Variables"
    ''' <summary>
    ''' Set on LoadCompleted. Until then Accept and the image link ignore clicks.
    ''' </summary>
    Private mbol_LoadCompleted As Boolean = False
    ''' <summary>
    ''' Holds the caller's HTML before load, and after Accept holds the HTML read back from the
    ''' page. The template link also overwrites it with the chosen template.
    ''' </summary>
    Private mstr_HTMl As String = ""

#End Region

#Region " Public Properties "
    Public Property HTML As String
        Get
            Return mstr_HTMl
        End Get
        Set(ByVal value As String)
            mstr_HTMl = value
        End Set
    End Property

#End Region


#Region " Event Handlers "

    Private Sub Me_Loaded(ByVal Sender As Object, ByVal e As RoutedEventArgs) Handles Me.LoadedInitally

        ' For example, a path of X gives the editor URL X/htmleditor.aspx.
        Dim strWebSites As String = WC_ApplicationManager.ApplicationInstance.WebsiteFullPathToWCPagesDirectory
        Dim strLocation As String = String.Format("{0}/htmleditor.aspx", strWebSites)
        WC_WebBrowserExtensions.SuppressScriptErrors(wbWebBrowser, True)
        wbWebBrowser.Source = New Uri(strLocation)

        Dim lno_PM As WC_ProductLicenseManager = WC_WindowsFormApplication.GetProductLicenseManager()

        ' Visibility.Hidden hides the templates link when the license lacks HTML templates but
        ' keeps its layout space.
        If lno_PM.HasHtmlTemplates = False Then lnkHTMLTemplates.Visibility = Visibility.Hidden

    End Sub

    Private Sub wbWebBrowser_LoadCompleted(ByVal Sender As Object, ByVal e As System.Windows.Navigation.NavigationEventArgs) Handles wbWebBrowser.LoadCompleted
        mbol_LoadCompleted = True
        ' The HTML is pushed only after the page has loaded. It is queued at Background priority,
        ' so it runs after pending dispatcher work of higher priority.
        BeginSetHTMLDelegate()
        wbWebBrowser.Visibility = Windows.Visibility.Visible
        Me.IsEnabled = True
    End Sub

    Private Sub BeginSetHTMLDelegate()

        Dim lno_Delegate As New SetHTMLDelegate(AddressOf SetHTML)

        'Delegate invocation is placed on the WPF Dispatcher's queue to be invoked at background priority.
        Dispatcher.BeginInvoke(lno_Delegate, System.Windows.Threading.DispatcherPriority.Background)

    End Sub

    Private Sub SetHTML()
        Try
            ' A failed setHtml is retried once. A second failure is swallowed, leaving the editor
            ' as the page loaded it.
            wbWebBrowser.InvokeScript("setHtml", {mstr_HTMl})
        Catch ex As Exception
            Try
                wbWebBrowser.InvokeScript("setHtml", {mstr_HTMl})
            Catch ex2 As Exception
            End Try
        End Try

    End Sub

    Private Sub lnkAccept_Click(ByVal sender As Object, ByVal e As RoutedEventArgs) Handles lnkAccept.Click
        If Not mbol_LoadCompleted Then Exit Sub
        ' showHtml's result becomes the HTML property, which the caller reads once DialogResult is
        ' True.
        mstr_HTMl = CStr(wbWebBrowser.InvokeScript("showHtml"))
        DirectCast(Me.Parent, WC_DialogWindow).DialogResult = True
        DirectCast(Me.Parent, WC_DialogWindow).Close()
    End Sub

    Private Sub lnkHTMLTemplates_Click(ByVal Sender As Object, ByVal e As RoutedEventArgs) Handles lnkHTMLTemplates.Click
        Dim bol_HasContent As Boolean = False
        ' Checks whether the editor already has content before mstr_HTMl is replaced by the chosen
        ' template. InvokeScript returns Object, so Trim here is late-bound.
        If wbWebBrowser.InvokeScript("showHtml").trim <> "" Then bol_HasContent = True

        mstr_HTMl = WC_WPFCommands.HTMLTemplate_FindtemplateHTML()

        ' The user is asked only when the template is a full page and the editor already has
        ' content. Yes replaces everything through setHtml and No inserts at the cursor. A
        ' snippet, or any template into an empty editor, is simply pasted.
        If WC_WebUtilities.IsHTMLSnippet(mstr_HTMl) = False And bol_HasContent = True Then

            If WC_WPFDisplayMessage.DisplayYesNoQuestion("The HTML template you selected appears to be a full page or message." & _
                                                         "  Would you like to replace the entire content with this template rather than insert this template at the cursor location?", Nothing) = MessageBoxResult.Yes Then
                wbWebBrowser.InvokeScript("setHtml", {mstr_HTMl})
            Else
                wbWebBrowser.InvokeScript("pasteHtml", {mstr_HTMl})
            End If
        Else
            wbWebBrowser.InvokeScript("pasteHtml", {mstr_HTMl})
        End If
    End Sub

    Private Sub lnkImageSelector_Click(ByVal sender As Object, ByVal e As RoutedEventArgs) Handles lnkImageSelector.Click

        If mbol_LoadCompleted = False Then Exit Sub
        Dim strHTMLTag As String = WC_WPFCommands.WebContent_FindWebContentImageHTMLTag()
        ' The image tag from the picker is inserted at the cursor position.
        wbWebBrowser.InvokeScript("pasteHtml", {strHTMLTag})

    End Sub

    Private Sub imgHelp_Click(ByVal Sender As Object, ByVal e As System.Windows.Input.MouseEventArgs) Handles imgHelp.MouseDown

        WC_WPFCommands.WebBrowsing_ViewWebPageInDefaultBrowser("http://help.example/default.asp?id=371&SID=&Lang=1")

    End Sub


#End Region

#Region " Delegates "

    ''' <summary>
    ''' Delegate type used by BeginSetHTMLDelegate to queue SetHTML on the Dispatcher.
    ''' </summary>
    Public Delegate Sub SetHTMLDelegate()

#End Region

End Class
