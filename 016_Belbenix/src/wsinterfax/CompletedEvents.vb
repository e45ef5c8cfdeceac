' The completion delegates and event-argument classes of this web service proxy, which no file held:
' written in the proxy generator's form from the proxy's own events and methods.
Option Strict Off
Option Explicit On

Namespace wsinterfax
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub SendCharFaxCompletedEventHandler(ByVal sender As Object, ByVal e As SendCharFaxCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub SendfaxCompletedEventHandler(ByVal sender As Object, ByVal e As SendfaxCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub SendfaxExCompletedEventHandler(ByVal sender As Object, ByVal e As SendfaxExCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub SendfaxEx_2CompletedEventHandler(ByVal sender As Object, ByVal e As SendfaxEx_2CompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub ReSendFaxCompletedEventHandler(ByVal sender As Object, ByVal e As ReSendFaxCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub FaxStatusExCompletedEventHandler(ByVal sender As Object, ByVal e As FaxStatusExCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub FaxQueryCompletedEventHandler(ByVal sender As Object, ByVal e As FaxQueryCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub FaxStatusCompletedEventHandler(ByVal sender As Object, ByVal e As FaxStatusCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub FaxStatusXMLCompletedEventHandler(ByVal sender As Object, ByVal e As FaxStatusXMLCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub GetFaxImageCompletedEventHandler(ByVal sender As Object, ByVal e As GetFaxImageCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub GetSupportedFileTypesCompletedEventHandler(ByVal sender As Object, ByVal e As GetSupportedFileTypesCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub IsSupportedFileTypeCompletedEventHandler(ByVal sender As Object, ByVal e As IsSupportedFileTypeCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub HideFaxCompletedEventHandler(ByVal sender As Object, ByVal e As HideFaxCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub StartFileUploadCompletedEventHandler(ByVal sender As Object, ByVal e As StartFileUploadCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub UploadFileChunkCompletedEventHandler(ByVal sender As Object, ByVal e As UploadFileChunkCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub CancelFileUploadCompletedEventHandler(ByVal sender As Object, ByVal e As CancelFileUploadCompletedEventArgs)
End Namespace
