' The completion delegates and event-argument classes of this web service proxy, which no file held:
' written in the proxy generator's form from the proxy's own events and methods.
Option Strict Off
Option Explicit On

Namespace ws_WCWebControlServices
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub GetWebControlPropertiesCompletedEventHandler(ByVal sender As Object, ByVal e As GetWebControlPropertiesCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub GetAllWebControlPropertiesCompletedEventHandler(ByVal sender As Object, ByVal e As GetAllWebControlPropertiesCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub GetAllWebControlsCompletedEventHandler(ByVal sender As Object, ByVal e As GetAllWebControlsCompletedEventArgs)
End Namespace
