Namespace WCWS

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub DecryptCompletedEventHandler(ByVal sender As Object, ByVal e As DecryptCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub EncryptCompletedEventHandler(ByVal sender As Object, ByVal e As EncryptCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetAllClientConnectionStringsCompletedEventHandler(ByVal sender As Object, ByVal e As GetAllClientConnectionStringsCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetBandwidthTestURLCompletedEventHandler(ByVal sender As Object, ByVal e As GetBandwidthTestURLCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetConfigDatasetCompletedEventHandler(ByVal sender As Object, ByVal e As GetConfigDatasetCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetConfigFileCompletedEventHandler(ByVal sender As Object, ByVal e As GetConfigFileCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetConnectionStringCompletedEventHandler(ByVal sender As Object, ByVal e As GetConnectionStringCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetDataSetCompletedEventHandler(ByVal sender As Object, ByVal e As GetDataSetCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetDatabaseServerCompletedEventHandler(ByVal sender As Object, ByVal e As GetDatabaseServerCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetInitialCatalogCompletedEventHandler(ByVal sender As Object, ByVal e As GetInitialCatalogCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetPasswordCompletedEventHandler(ByVal sender As Object, ByVal e As GetPasswordCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetUserLicensesCompletedEventHandler(ByVal sender As Object, ByVal e As GetUserLicensesCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetUsernameCompletedEventHandler(ByVal sender As Object, ByVal e As GetUsernameCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetWelraNoProfileIDCompletedEventHandler(ByVal sender As Object, ByVal e As GetWelraNoProfileIDCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetWebRootCompletedEventHandler(ByVal sender As Object, ByVal e As GetWebRootCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetSyvaTixBetaVersionCompletedEventHandler(ByVal sender As Object, ByVal e As GetSyvaTixBetaVersionCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetSyvaTixCompressedBETAEXEURL2CompletedEventHandler(ByVal sender As Object, ByVal e As GetSyvaTixCompressedBETAEXEURL2CompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetSyvaTixCompressedEXEURL2CompletedEventHandler(ByVal sender As Object, ByVal e As GetSyvaTixCompressedEXEURL2CompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetSyvaTixCompressedEXEURLCompletedEventHandler(ByVal sender As Object, ByVal e As GetSyvaTixCompressedEXEURLCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetSyvaTixLoginFormURL2CompletedEventHandler(ByVal sender As Object, ByVal e As GetSyvaTixLoginFormURL2CompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetSyvaTixLoginFormURLCompletedEventHandler(ByVal sender As Object, ByVal e As GetSyvaTixLoginFormURLCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetSyvaTixVersion2CompletedEventHandler(ByVal sender As Object, ByVal e As GetSyvaTixVersion2CompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetSyvaTixVersionCompletedEventHandler(ByVal sender As Object, ByVal e As GetSyvaTixVersionCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub IsLegacyClientCompletedEventHandler(ByVal sender As Object, ByVal e As IsLegacyClientCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub IsLegacyClientWithCalendarCompletedEventHandler(ByVal sender As Object, ByVal e As IsLegacyClientWithCalendarCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub IsLegacyClientWithDirectoryCompletedEventHandler(ByVal sender As Object, ByVal e As IsLegacyClientWithDirectoryCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub IsLegacyClientWithENewsCompletedEventHandler(ByVal sender As Object, ByVal e As IsLegacyClientWithENewsCompletedEventArgs)
End Namespace
