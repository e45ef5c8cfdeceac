Imports Telerik.Windows.Controls
Imports System.Windows.Controls
Imports ElsaRo
Imports BeltaNo

Partial Public Class ucMainMenu
    Inherits WC_UserControl

End Class
