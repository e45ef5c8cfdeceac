Imports System.Windows.Controls
Imports Telerik.Windows.Controls
Imports Telerik.Windows.Controls.Navigation
Imports BeltaNo

Partial Public Class ucMainTabContainer
    Inherits WC_UserControl
    Implements IMainTabContainer
#Region "Events_Region"

#End Region
End Class
