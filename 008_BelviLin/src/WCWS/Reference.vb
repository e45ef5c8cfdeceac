' Declares the handler signatures used for completion callbacks: each delegate is a Sub taking the
' object that raised the callback and an arguments object of its own paired type. None of these
' run anything by themselves; an event declared with one of these types decides when handlers
' fire, and the delegate fixes what a subscriber receives. Every pairing follows one naming rule,
' the delegate name with EventHandler replaced by EventArgs, so renaming either side alone breaks
' every handler that refers to it.
Namespace WCWS

    ''' <summary>
    ''' The attribute only records, for reflection and code-analysis tools, which tool produced the
    ''' declaration; removing or editing it leaves the delegate's signature and invocation
    ''' unchanged.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1055.0")> _
    Public Delegate Sub DecryptCompletedEventHandler(ByVal sender As Object, ByVal e As DecryptCompletedEventArgs)

    ''' <summary>
    ''' Because e is typed to the specific arguments class rather than a shared base, a handler
    ''' reads that class's members directly without a cast or type test.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1055.0")> _
    Public Delegate Sub EncryptCompletedEventHandler(ByVal sender As Object, ByVal e As EncryptCompletedEventArgs)

    ''' <summary>
    ''' The sender is typed Object, following the usual .NET event convention, so a handler that
    ''' needs the raising instance must cast it to the expected type first.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1055.0")> _
    Public Delegate Sub GetAllClientConnectionStringsCompletedEventHandler(ByVal sender As Object, ByVal e As GetAllClientConnectionStringsCompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1055.0")> _
    Public Delegate Sub GetBandwidthTestURLCompletedEventHandler(ByVal sender As Object, ByVal e As GetBandwidthTestURLCompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1055.0")> _
    Public Delegate Sub GetConfigDatasetCompletedEventHandler(ByVal sender As Object, ByVal e As GetConfigDatasetCompletedEventArgs)

    ''' <summary>
    ''' Delegate types are not interchangeable even when their parameters look alike: an instance of
    ''' GetConfigDatasetCompletedEventHandler cannot be stored where a
    ''' GetConfigFileCompletedEventHandler is expected, though one method may be bound to both
    ''' through AddressOf if its parameters accept both argument types.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1055.0")> _
    Public Delegate Sub GetConfigFileCompletedEventHandler(ByVal sender As Object, ByVal e As GetConfigFileCompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1055.0")> _
    Public Delegate Sub GetDataSetCompletedEventHandler(ByVal sender As Object, ByVal e As GetDataSetCompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1055.0")> _
    Public Delegate Sub GetDatabaseServerCompletedEventHandler(ByVal sender As Object, ByVal e As GetDatabaseServerCompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1055.0")> _
    Public Delegate Sub GetInitialCatalogCompletedEventHandler(ByVal sender As Object, ByVal e As GetInitialCatalogCompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1055.0")> _
    Public Delegate Sub GetPasswordCompletedEventHandler(ByVal sender As Object, ByVal e As GetPasswordCompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1055.0")> _
    Public Delegate Sub GetUserLicensesCompletedEventHandler(ByVal sender As Object, ByVal e As GetUserLicensesCompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1055.0")> _
    Public Delegate Sub GetUsernameCompletedEventHandler(ByVal sender As Object, ByVal e As GetUsernameCompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1055.0")> _
    Public Delegate Sub GetWelraNoProfileIDCompletedEventHandler(ByVal sender As Object, ByVal e As GetWelraNoProfileIDCompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1055.0")> _
    Public Delegate Sub GetWebRootCompletedEventHandler(ByVal sender As Object, ByVal e As GetWebRootCompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1055.0")> _
    Public Delegate Sub GetSyvaTixBetaVersionCompletedEventHandler(ByVal sender As Object, ByVal e As GetSyvaTixBetaVersionCompletedEventArgs)

    ''' <summary>
    ''' The names with and without the 2 suffix, here and for the login form URL and version
    ''' callbacks, are distinct types with distinct argument classes, so each needs its own handler
    ''' binding.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1055.0")> _
    Public Delegate Sub GetSyvaTixCompressedBETAEXEURL2CompletedEventHandler(ByVal sender As Object, ByVal e As GetSyvaTixCompressedBETAEXEURL2CompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1055.0")> _
    Public Delegate Sub GetSyvaTixCompressedEXEURL2CompletedEventHandler(ByVal sender As Object, ByVal e As GetSyvaTixCompressedEXEURL2CompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1055.0")> _
    Public Delegate Sub GetSyvaTixCompressedEXEURLCompletedEventHandler(ByVal sender As Object, ByVal e As GetSyvaTixCompressedEXEURLCompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1055.0")> _
    Public Delegate Sub GetSyvaTixLoginFormURL2CompletedEventHandler(ByVal sender As Object, ByVal e As GetSyvaTixLoginFormURL2CompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1055.0")> _
    Public Delegate Sub GetSyvaTixLoginFormURLCompletedEventHandler(ByVal sender As Object, ByVal e As GetSyvaTixLoginFormURLCompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1055.0")> _
    Public Delegate Sub GetSyvaTixVersion2CompletedEventHandler(ByVal sender As Object, ByVal e As GetSyvaTixVersion2CompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1055.0")> _
    Public Delegate Sub GetSyvaTixVersionCompletedEventHandler(ByVal sender As Object, ByVal e As GetSyvaTixVersionCompletedEventArgs)

    ''' <summary>
    ''' The four IsLegacyClient callbacks each carry a different argument type; one shared method
    ''' can serve them all only if its second parameter is wide enough to accept every one, such as
    ''' Object, since Visual Basic's relaxed delegate conversion permits widening parameters.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1055.0")> _
    Public Delegate Sub IsLegacyClientCompletedEventHandler(ByVal sender As Object, ByVal e As IsLegacyClientCompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1055.0")> _
    Public Delegate Sub IsLegacyClientWithCalendarCompletedEventHandler(ByVal sender As Object, ByVal e As IsLegacyClientWithCalendarCompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1055.0")> _
    Public Delegate Sub IsLegacyClientWithDirectoryCompletedEventHandler(ByVal sender As Object, ByVal e As IsLegacyClientWithDirectoryCompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1055.0")> _
    Public Delegate Sub IsLegacyClientWithENewsCompletedEventHandler(ByVal sender As Object, ByVal e As IsLegacyClientWithENewsCompletedEventArgs)

End Namespace
