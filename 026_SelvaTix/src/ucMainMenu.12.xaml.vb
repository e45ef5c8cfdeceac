#Region " Imports "

Imports System.Windows.Controls.Primitives

#End Region

Partial Public Class ucMainMenu
    Inherits BeltaNo.WC_UserControl

#Region " XAML Controls "


#End Region


End Class
