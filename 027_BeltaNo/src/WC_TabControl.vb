' Subclass of Telerik's RadTabControl that adds no members or behavior.
Imports Telerik.Windows.Controls

Public Class WC_TabControl : Inherits RadTabControl

End Class
