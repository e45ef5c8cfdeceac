' The completion delegates and event-argument classes of this web service proxy, which no file held:
' written in the proxy generator's form from the proxy's own events and methods.
Option Strict Off
Option Explicit On

Namespace wsReports
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub GetReportsListCompletedEventHandler(ByVal sender As Object, ByVal e As GetReportsListCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub GetCustomReportsCompletedEventHandler(ByVal sender As Object, ByVal e As GetCustomReportsCompletedEventArgs)
End Namespace
