' Subclass of the WPF Panel that adds no members or behavior.
Imports System.Windows

Public Class WC_Panel : Inherits Controls.Panel

End Class
