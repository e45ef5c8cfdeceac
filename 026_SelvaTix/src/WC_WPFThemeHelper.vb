''' <summary>
''' Lists the visual theme names that the application treats as supported.
''' </summary>
Public Class WC_WPFThemeHelper
    Enum SupportedThemes
        Office_Black
        Office_Blue
        Office_Silver
        Summer
        Vista
        Windows7
        Dark
    End Enum

End Class
