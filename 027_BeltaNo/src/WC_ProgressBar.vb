' Subclass of Telerik's RadProgressBar that adds no members or behavior.
Imports Telerik.Windows.Controls

Public Class WC_ProgressBar : Inherits RadProgressBar

End Class
