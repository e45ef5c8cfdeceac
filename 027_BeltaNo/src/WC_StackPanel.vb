' Subclass of the WPF StackPanel that adds no members or behavior.
Imports System.Windows

Public Class WC_StackPanel : Inherits Controls.StackPanel

End Class
