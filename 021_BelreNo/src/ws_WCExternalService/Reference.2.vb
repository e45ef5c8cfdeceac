Option Strict On
Option Explicit On


Namespace ws_WCExternalService
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub CreateMembersCompletedEventHandler(ByVal sender As Object, ByVal e As CreateMembersCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub CreateProfileAffCodesCompletedEventHandler(ByVal sender As Object, ByVal e As CreateProfileAffCodesCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub CreateProfileRelationshipsCompletedEventHandler(ByVal sender As Object, ByVal e As CreateProfileRelationshipsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub CreateProfilesCompletedEventHandler(ByVal sender As Object, ByVal e As CreateProfilesCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub CreateProspectsCompletedEventHandler(ByVal sender As Object, ByVal e As CreateProspectsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub DecryptCompletedEventHandler(ByVal sender As Object, ByVal e As DecryptCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub EncryptCompletedEventHandler(ByVal sender As Object, ByVal e As EncryptCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetAffiliationCodesCompletedEventHandler(ByVal sender As Object, ByVal e As GetAffiliationCodesCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetBannerAdsCompletedEventHandler(ByVal sender As Object, ByVal e As GetBannerAdsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetEventsAndEventItemsCompletedEventHandler(ByVal sender As Object, ByVal e As GetEventsAndEventItemsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetEventsCompletedEventHandler(ByVal sender As Object, ByVal e As GetEventsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetProfileAffiliationCodesCompletedEventHandler(ByVal sender As Object, ByVal e As GetProfileAffiliationCodesCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetProfileByEncryptedProfileIDCompletedEventHandler(ByVal sender As Object, ByVal e As GetProfileByEncryptedProfileIDCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetProfileByProfileIDCompletedEventHandler(ByVal sender As Object, ByVal e As GetProfileByProfileIDCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetProfileByUsernameAndPasswordCompletedEventHandler(ByVal sender As Object, ByVal e As GetProfileByUsernameAndPasswordCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetProfileDistrictsCompletedEventHandler(ByVal sender As Object, ByVal e As GetProfileDistrictsCompletedEventArgs)
    
End Namespace
