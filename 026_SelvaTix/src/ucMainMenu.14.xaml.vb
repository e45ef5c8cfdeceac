#Region " Imports "

Imports System.Windows.Forms
Imports System.Windows.Interop
Imports System.Windows.Markup

Imports BelreNo.Enums
Imports MinoFen
Imports BeltaNo
Imports BeltaNo.WC_WindowPanel.WindowWidth

Imports Telerik.Windows.Controls

#End Region

Partial Public Class ucMainMenu
    Inherits WC_UserControl
    Implements IComponentConnector
End Class
