Imports Telerik.Windows
Imports Telerik.Windows.Controls
Imports BelreNo
Imports WelviNo
Imports BeltaNo

Public Class WC_WPFThemeManager

    Public Shared Function GetCurrentApplicationTheme() As Theme
        Return GetUserSpecificTheme()
    End Function

    Public Shared Function GetUserSpecificTheme() As Theme
        Dim objstandardTheme As New Windows7Theme()
        BeltaNo.WC_WPFThemeManager.SetCurrentApplicationTheme(objstandardTheme)
        Return objstandardTheme
    End Function

    Public Shared Sub SetApplicationTheme(Theme As Theme)
        StyleManager.ApplicationTheme = Theme
        WC_ApplicationManager.ApplicationInstance.WPF_Theme = Theme.ToString()
    End Sub

    Public Shared Sub ChangeApplicationTheme(Theme As Theme)
        SetApplicationTheme(Theme)
        WC_ApplicationManager.ApplicationInstance.SaveSettings()
        WC_WPFApplicationHelper.GetMainWindowControl().Content = Nothing
        WC_WPFApplicationHelper.GetMainWindowControl().Content = New ucMainContainer()
    End Sub

End Class
