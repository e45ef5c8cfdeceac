Imports System.Windows.Forms
Imports System.Windows.Markup
Imports Telerik.Windows.Controls
Imports ElsaRo
Imports BeltaNo

Partial Public Class ucMainMenu
    Inherits WC_UserControl
End Class
