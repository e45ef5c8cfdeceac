' Declares completion-callback signatures for a second set of operations, in the same form as the
' WCWS namespace: a Sub receiving the raising object and a typed arguments object whose class name
' is the delegate name with EventHandler replaced by EventArgs. They hold no state and require no
' call order; they only fix what a subscriber's method must accept.
Namespace ws_WCInternalService

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1055.0")> _
    Public Delegate Sub AutoGenerateEventInvoicesCompletedEventHandler(ByVal sender As Object, ByVal e As AutoGenerateEventInvoicesCompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1055.0")> _
    Public Delegate Sub AutoGenerateInvoicesCompletedEventHandler(ByVal sender As Object, ByVal e As AutoGenerateInvoicesCompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1055.0")> _
    Public Delegate Sub AutoGenerateOneTimeInvoicesCompletedEventHandler(ByVal sender As Object, ByVal e As AutoGenerateOneTimeInvoicesCompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1055.0")> _
    Public Delegate Sub CheckForWPFSyvaTixCompletedEventHandler(ByVal sender As Object, ByVal e As CheckForWPFSyvaTixCompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1055.0")> _
    Public Delegate Sub CheckSyvaTixVersionAccessCompletedEventHandler(ByVal sender As Object, ByVal e As CheckSyvaTixVersionAccessCompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1055.0")> _
    Public Delegate Sub DataQuery_GetViewNamesXMLCompletedEventHandler(ByVal sender As Object, ByVal e As DataQuery_GetViewNamesXMLCompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1055.0")> _
    Public Delegate Sub GetAllDependencyFileVersionsCompletedEventHandler(ByVal sender As Object, ByVal e As GetAllDependencyFileVersionsCompletedEventArgs)

    ''' <summary>
    ''' This name differs from WCWS.GetBandwidthTestURLCompletedEventHandler only in letter case,
    ''' and Visual Basic identifiers are case-insensitive, so the namespace qualifier is what keeps
    ''' them apart; importing both namespaces makes the unqualified name ambiguous.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1055.0")> _
    Public Delegate Sub GetBandWidthTestURLCompletedEventHandler(ByVal sender As Object, ByVal e As GetBandWidthTestURLCompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1055.0")> _
    Public Delegate Sub GetBannerAdsCompletedEventHandler(ByVal sender As Object, ByVal e As GetBannerAdsCompletedEventArgs)

End Namespace
