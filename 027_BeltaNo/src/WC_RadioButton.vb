' Subclass of the WPF RadioButton that adds no members or behavior.
Imports System.Windows

Public Class WC_RadioButton : Inherits Controls.RadioButton

End Class
