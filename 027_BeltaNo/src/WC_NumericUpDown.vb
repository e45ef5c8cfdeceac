' Subclass of Telerik's RadNumericUpDown that adds no members or behavior.
Imports Telerik.Windows.Controls

Public Class WC_NumericUpDown : Inherits RadNumericUpDown

End Class
