' When the control first loads with a social media settings view model as its data context, it
' opens that model's settings page in the embedded browser. Every later navigation is checked, and
' when the browser lands on the auth landing page with a non-blank "code" query value, the
' settings page is reloaded with that code appended. The help image opens a fixed support page in
' the default browser.
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Input
Imports BelreNo
Imports ElsaRo

Public Class ucSocilaMediaSettings

    Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub Me_LoadedInitally(sender As Object, e As RoutedEventArgs) Handles Me.LoadedInitally

        ' With any other data context, or none, the browser stays blank.
        If TypeOf DataContext Is WC_SocialMediaSettingsViewModel Then
            Dim oViewModel As WC_SocialMediaSettingsViewModel = DataContext
            wbSocialMediaSettings.Navigate(oViewModel.SocialMediaSettingsPageURL)
        End If

    End Sub


    Private Sub imgHelp_MouseDown(sender As Object, e As MouseEventArgs) Handles imgHelp.MouseDown
        WC_WPFCommands.WebBrowsing_ViewWebPageInDefaultBrowser(URL:="http://support.helpdesk.example/default.asp?id=1229&Lang=1&SID=")
    End Sub

    Private Sub wbSocialMediaSettings_Navigated(sender As Object, e As Windows.Navigation.NavigationEventArgs) Handles wbSocialMediaSettings.Navigated

        ' The path is lowercased before the check, so the landing page name matches in any casing;
        ' every other page is ignored.
        If Not e.Uri.AbsolutePath.ToLower().EndsWith("facebookauthlanding.aspx") Then Return

        Dim code As Object = WC_QueryStringHelper.GetQueryStringParameterValueIfExists(ParameterName:="code", ExpectedType:=WC_QueryStringHelper.ExpectedType.StringType, URL:=e.Uri.AbsoluteUri)
        ' A missing or blank code ends here, leaving the browser on the landing page.
        If String.IsNullOrWhiteSpace(code) Then Return

        ' The cast expects the data context to still be the settings view model and fails at
        ' runtime otherwise.
        Dim url As String = CType(DataContext, WC_SocialMediaSettingsViewModel).SocialMediaSettingsPageURL
        ' For example, a code of abc123 goes back to the settings page as its "code" query
        ' parameter.
        url = WC_QueryStringHelper.AppendQueryStringParameterToURL(url, "code", CStr(code))
        wbSocialMediaSettings.Navigate(url)

    End Sub

End Class
