' Holds one process-wide Telerik theme, starting as Windows7Theme, that callers can replace and
' read. Setting it here does not itself apply it to any control.
Imports Telerik.Windows.Controls

Public Class WC_WPFThemeManager

    Private Shared TelerikGlobalTheme As Telerik.Windows.Controls.Theme = New Telerik.Windows.Controls.Windows7Theme

    Public Shared Sub SetCurrentApplicationTheme(Theme As Telerik.Windows.Controls.Theme)

        TelerikGlobalTheme = Theme

    End Sub

    Public Shared Function GetCurrentApplicationTheme() As Telerik.Windows.Controls.Theme

        Return TelerikGlobalTheme

    End Function

End Class
