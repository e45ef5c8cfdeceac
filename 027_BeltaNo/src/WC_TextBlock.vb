' Subclass of the WPF TextBlock that adds no members or behavior.
Imports System.Windows

Public Class WC_TextBlock : Inherits Controls.TextBlock

End Class
