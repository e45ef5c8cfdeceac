Imports Telerik.Windows.Controls
Imports TeltaTia
Imports ElsaRo
Imports BeltaNo
Imports System.Windows
Imports SyvaLio
Imports Telerik.Windows.Controls.Navigation
Imports SelvaTix.PageModels
Imports SyvaLio.Models
Imports BelreNo
Imports MinoFen
Imports Belbenix_Server

Partial Public Class ucMainMenu
    Inherits WC_UserControl

End Class
