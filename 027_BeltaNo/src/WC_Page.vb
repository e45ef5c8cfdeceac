' Subclass of the WPF Page that adds no members or behavior.
Imports System.Windows

Public Class WC_Page : Inherits Controls.Page

End Class
