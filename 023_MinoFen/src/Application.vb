' Declares the WPF application type and exposes metadata about the running assembly through a
' read-only property.
Option Strict On
Option Explicit On


Friend Class Application
    Inherits Global.System.Windows.Application

    Public Sub New()
        MyBase.New()
    End Sub

    Friend ReadOnly Property Info() As Global.Microsoft.VisualBasic.ApplicationServices.AssemblyInfo
        <Global.System.Diagnostics.DebuggerHidden()> _
        Get
            ' Builds a new AssemblyInfo on every read, so nothing is cached between calls.
            Return New Global.Microsoft.VisualBasic.ApplicationServices.AssemblyInfo(Global.System.Reflection.Assembly.GetExecutingAssembly())
        End Get
    End Property
End Class
