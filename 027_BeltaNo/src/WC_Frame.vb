' WPF Frame subclass whose constructor only calls the base one.
Imports System.Windows

Public Class WC_Frame
    Inherits Controls.Frame

    Public Sub New()
        MyBase.new()
    End Sub


End Class
