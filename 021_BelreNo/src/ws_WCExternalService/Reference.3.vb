' Declares the completion-callback signatures and shared enumerations used by several SOAP
' web-service client proxies, grouped into four namespaces, one per service. Each delegate has the
' standard .NET event shape: an Object sender plus an argument object. Each is meant to be the
' type of a completion event raised when the matching asynchronous call finishes. The stem before
' CompletedEventHandler pairs each delegate with an argument type of the same stem. Two delegates
' take the plain AsyncCompletedEventArgs and so carry no typed result. The three enumerations are
' XML-serializable, and their member names travel as text in SOAP messages, so their spelling must
' match what the service expects.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ws_WCExternalService

    ''' <summary>
    ''' The sender arrives typed as Object, so a handler that needs the proxy instance must cast it.
    ''' The second parameter is fixed to GetProfileEventSignUpsCompletedEventArgs, so a handler
    ''' written for another operation's argument type will not bind to this delegate.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")> _
    Public Delegate Sub GetProfileEventSignUpsCompletedEventHandler(ByVal sender As Object, ByVal e As GetProfileEventSignUpsCompletedEventArgs)

    ''' <summary>
    ''' The delegate and its argument type share the stem GetProfileIDFromPortalLogin. Renaming the
    ''' operation means renaming both types together, along with every event declaration and
    ''' AddHandler that names either one.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")> _
    Public Delegate Sub GetProfileIDFromPortalLoginCompletedEventHandler(ByVal sender As Object, ByVal e As GetProfileIDFromPortalLoginCompletedEventArgs)

    ''' <summary>
    ''' Like every delegate here, this is a Sub, so the handler returns nothing to the caller.
    ''' Anything a caller wants from GetProfileIDsByUserName has to be read from e inside the
    ''' handler.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")> _
    Public Delegate Sub GetProfileIDsByUserNameCompletedEventHandler(ByVal sender As Object, ByVal e As GetProfileIDsByUserNameCompletedEventArgs)

    ''' <summary>
    ''' This delegate has its own argument type, separate from the ByProfileID delegate declared
    ''' next. Handlers for the two operations are therefore not interchangeable without two methods.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")> _
    Public Delegate Sub GetProfileNAByEncryptedProfileIDCompletedEventHandler(ByVal sender As Object, ByVal e As GetProfileNAByEncryptedProfileIDCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")> _
    Public Delegate Sub GetProfileNAByProfileIDCompletedEventHandler(ByVal sender As Object, ByVal e As GetProfileNAByProfileIDCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")> _
    Public Delegate Sub GetProfileNAByUsernameAndPasswordCompletedEventHandler(ByVal sender As Object, ByVal e As GetProfileNAByUsernameAndPasswordCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")> _
    Public Delegate Sub GetProfileOfficialsCompletedEventHandler(ByVal sender As Object, ByVal e As GetProfileOfficialsCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")> _
    Public Delegate Sub GetProfileRelationTypesCompletedEventHandler(ByVal sender As Object, ByVal e As GetProfileRelationTypesCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")> _
    Public Delegate Sub GetRelatedProfileListCompletedEventHandler(ByVal sender As Object, ByVal e As GetRelatedProfileListCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")> _
    Public Delegate Sub GetSystemReferralTypesCompletedEventHandler(ByVal sender As Object, ByVal e As GetSystemReferralTypesCompletedEventArgs)

    ''' <summary>
    ''' Declaring a delegate has no runtime effect by itself; it only fixes the signature of events
    ''' typed with it. Raising such an event through RaiseEvent when no handler is attached does
    ''' nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")> _
    Public Delegate Sub RecordReferralCompletedEventHandler(ByVal sender As Object, ByVal e As RecordReferralCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")> _
    Public Delegate Sub UpdateInvoiceTrackingInformationCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateInvoiceTrackingInformationCompletedEventArgs)

    ''' <summary>
    ''' UpdateMembers is paired with a WithoutUpdatingUsernameAndPasswordFields variant on the next
    ''' declaration. The same pairing repeats for Profiles and Prospects, and each of the six
    ''' operations has a distinct argument type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")> _
    Public Delegate Sub UpdateMembersCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateMembersCompletedEventArgs)

    ''' <summary>
    ''' Because this argument type differs from UpdateMembersCompletedEventArgs, code that handles
    ''' both the full and the partial update must attach separate methods.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")> _
    Public Delegate Sub UpdateMembersWithoutUpdatingUsernameAndPasswordFieldsCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateMembersWithoutUpdatingUsernameAndPasswordFieldsCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")> _
    Public Delegate Sub UpdateProfileAffCodesCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateProfileAffCodesCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")> _
    Public Delegate Sub UpdateProfilesCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateProfilesCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")> _
    Public Delegate Sub UpdateProfilesWithoutUpdatingUsernameAndPasswordFieldsCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateProfilesWithoutUpdatingUsernameAndPasswordFieldsCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")> _
    Public Delegate Sub UpdateProspectsCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateProspectsCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")> _
    Public Delegate Sub UpdateProspectsWithoutUpdatingUsernameAndPasswordFieldsCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateProspectsWithoutUpdatingUsernameAndPasswordFieldsCompletedEventArgs)

    ''' <summary>
    ''' UpdateUsernameAndPassword gets its own completion signature, apart from the six Update
    ''' operations above. It is the last delegate in this namespace.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")> _
    Public Delegate Sub UpdateUsernameAndPasswordCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateUsernameAndPasswordCompletedEventArgs)

End Namespace

Namespace ws_WCInternalService

    ''' <summary>
    ''' This block sits in a separate namespace from the external-service delegates, so names only
    ''' need to be unique within each namespace. Code outside must qualify or import
    ''' ws_WCInternalService to reach these types.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")> _
    Public Delegate Sub AutoGenerateEventInvoicesCompletedEventHandler(ByVal sender As Object, ByVal e As AutoGenerateEventInvoicesCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")> _
    Public Delegate Sub AutoGenerateInvoicesCompletedEventHandler(ByVal sender As Object, ByVal e As AutoGenerateInvoicesCompletedEventArgs)

    ''' <summary>
    ''' The three AutoGenerate operations (event, regular and one-time invoices) each have a
    ''' distinct delegate and argument type, so their completions cannot share one typed handler.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")> _
    Public Delegate Sub AutoGenerateOneTimeInvoicesCompletedEventHandler(ByVal sender As Object, ByVal e As AutoGenerateOneTimeInvoicesCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")> _
    Public Delegate Sub CheckForWPFSyvaTixCompletedEventHandler(ByVal sender As Object, ByVal e As CheckForWPFSyvaTixCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")> _
    Public Delegate Sub CheckSyvaTixVersionAccessCompletedEventHandler(ByVal sender As Object, ByVal e As CheckSyvaTixVersionAccessCompletedEventArgs)

    ''' <summary>
    ''' The underscore is part of the identifier DataQuery_GetViewNamesXML. The argument type
    ''' repeats it exactly, and renaming must keep the two spellings aligned.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")> _
    Public Delegate Sub DataQuery_GetViewNamesXMLCompletedEventHandler(ByVal sender As Object, ByVal e As DataQuery_GetViewNamesXMLCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")> _
    Public Delegate Sub GetAllDependencyFileVersionsCompletedEventHandler(ByVal sender As Object, ByVal e As GetAllDependencyFileVersionsCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")> _
    Public Delegate Sub GetBandWidthTestURLCompletedEventHandler(ByVal sender As Object, ByVal e As GetBandWidthTestURLCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")> _
    Public Delegate Sub GetBannerAdsCompletedEventHandler(ByVal sender As Object, ByVal e As GetBannerAdsCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")> _
    Public Delegate Sub GetCharacterToReplaceSpacesWithInURLPathCompletedEventHandler(ByVal sender As Object, ByVal e As GetCharacterToReplaceSpacesWithInURLPathCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")> _
    Public Delegate Sub GetCommonAndCustomVirtualURLSCompletedEventHandler(ByVal sender As Object, ByVal e As GetCommonAndCustomVirtualURLSCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")> _
    Public Delegate Sub GetConnectionStringCompletedEventHandler(ByVal sender As Object, ByVal e As GetConnectionStringCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")> _
    Public Delegate Sub GetCustomReportsCompletedEventHandler(ByVal sender As Object, ByVal e As GetCustomReportsCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")> _
    Public Delegate Sub GetFileVersionCompletedEventHandler(ByVal sender As Object, ByVal e As GetFileVersionCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")> _
    Public Delegate Sub GetLatestSyvaTixFileVersionCompletedEventHandler(ByVal sender As Object, ByVal e As GetLatestSyvaTixFileVersionCompletedEventArgs)

    ''' <summary>
    ''' The WPF file-version lookup and its _SpecifyVersion variant that follows are two separate
    ''' signatures. A handler for one cannot be attached to the other's event.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")> _
    Public Delegate Sub GetLatestSyvaTixWPFFileVersionCompletedEventHandler(ByVal sender As Object, ByVal e As GetLatestSyvaTixWPFFileVersionCompletedEventArgs)

    ''' <summary>
    ''' The _SpecifyVersion variant has its own EventArgs type, separate from
    ''' GetLatestSyvaTixWPFFileVersionCompletedEventArgs, so its handlers are written
    ''' separately.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")> _
    Public Delegate Sub GetLatestSyvaTixWPFFileVersion_SpecifyVersionCompletedEventHandler(ByVal sender As Object, ByVal e As GetLatestSyvaTixWPFFileVersion_SpecifyVersionCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")> _
    Public Delegate Sub GetLogFileFolderSizeCompletedEventHandler(ByVal sender As Object, ByVal e As GetLogFileFolderSizeCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")> _
    Public Delegate Sub GetRestrictedURLCharactersCompletedEventHandler(ByVal sender As Object, ByVal e As GetRestrictedURLCharactersCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")> _
    Public Delegate Sub GetStandardCategoriesCompletedEventHandler(ByVal sender As Object, ByVal e As GetStandardCategoriesCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")> _
    Public Delegate Sub GetStandardReportsCompletedEventHandler(ByVal sender As Object, ByVal e As GetStandardReportsCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")> _
    Public Delegate Sub GetURLSafeStringWithSpaceCharacterReplacementCompletedEventHandler(ByVal sender As Object, ByVal e As GetURLSafeStringWithSpaceCharacterReplacementCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")> _
    Public Delegate Sub GetUpdateDateAndOverrideDataSetCompletedEventHandler(ByVal sender As Object, ByVal e As GetUpdateDateAndOverrideDataSetCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")> _
    Public Delegate Sub GetWCIISLogDataCompletedEventHandler(ByVal sender As Object, ByVal e As GetWCIISLogDataCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")> _
    Public Delegate Sub GetWCSettingsCompletedEventHandler(ByVal sender As Object, ByVal e As GetWCSettingsCompletedEventArgs)

    ''' <summary>
    ''' GetWCSettings, GetWCSettingsEncrypted and GetWCSettingsValue each complete through their own
    ''' delegate. Code reacting to more than one of them needs one handler per argument type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")> _
    Public Delegate Sub GetWCSettingsEncryptedCompletedEventHandler(ByVal sender As Object, ByVal e As GetWCSettingsEncryptedCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")> _
    Public Delegate Sub GetWCSettingsValueCompletedEventHandler(ByVal sender As Object, ByVal e As GetWCSettingsValueCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")> _
    Public Delegate Sub GetBelbeNixDownloadZipURLCompletedEventHandler(ByVal sender As Object, ByVal e As GetBelbeNixDownloadZipURLCompletedEventArgs)

    ''' <summary>
    ''' The plain SelvaTix download URL delegate is paired with the _SpecifyVersion delegate that
    ''' follows. Each has its own argument class, as the comment there notes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")> _
    Public Delegate Sub GetSelvaTixDownloadZipURLCompletedEventHandler(ByVal sender As Object, ByVal e As GetSelvaTixDownloadZipURLCompletedEventArgs)

    ''' <summary>
    ''' The _SpecifyVersion variant has its own EventArgs type, separate from
    ''' GetSelvaTixDownloadZipURLCompletedEventArgs.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")> _
    Public Delegate Sub GetSelvaTixDownloadZipURL_SpecifyVersionCompletedEventHandler(ByVal sender As Object, ByVal e As GetSelvaTixDownloadZipURL_SpecifyVersionCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")> _
    Public Delegate Sub GetWebSiteFolderSizeCompletedEventHandler(ByVal sender As Object, ByVal e As GetWebSiteFolderSizeCompletedEventArgs)

    ''' <summary>
    ''' The three folder-size operations (with log files, without log files, and log files only) use
    ''' separate delegates. The InGigs wording in two of the names is part of each identifier.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")> _
    Public Delegate Sub GetWebSiteFolderSizeWithoutLogFilesInGigsCompletedEventHandler(ByVal sender As Object, ByVal e As GetWebSiteFolderSizeWithoutLogFilesInGigsCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")> _
    Public Delegate Sub GetWebsiteLogFileFolderSizeInGigsCompletedEventHandler(ByVal sender As Object, ByVal e As GetWebsiteLogFileFolderSizeInGigsCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")> _
    Public Delegate Sub GetZipCodeDataCompletedEventHandler(ByVal sender As Object, ByVal e As GetZipCodeDataCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")> _
    Public Delegate Sub RecordUserDataCompletedEventHandler(ByVal sender As Object, ByVal e As RecordUserDataCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")> _
    Public Delegate Sub RecordWCErrorCompletedEventHandler(ByVal sender As Object, ByVal e As RecordWCErrorCompletedEventArgs)

    ''' <summary>
    ''' This delegate takes the base AsyncCompletedEventArgs, so a handler can read only Error,
    ''' Cancelled and UserState. A failed call is reported through e.Error rather than as a thrown
    ''' exception in the handler, and there is no result value to read.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")> _
    Public Delegate Sub RunARBProcessCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    ''' <summary>
    ''' SendMailBasic and SendMail on the next declaration each have their own argument type, so
    ''' mail-completion handlers are written per operation.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")> _
    Public Delegate Sub SendMailBasicCompletedEventHandler(ByVal sender As Object, ByVal e As SendMailBasicCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")> _
    Public Delegate Sub SendMailCompletedEventHandler(ByVal sender As Object, ByVal e As SendMailCompletedEventArgs)

    ''' <summary>
    ''' Twitter_RecordTweet also uses the base AsyncCompletedEventArgs. One method with the
    ''' signature (Object, AsyncCompletedEventArgs) can therefore be attached to both this event and
    ''' the RunARBProcess completion event.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")> _
    Public Delegate Sub Twitter_RecordTweetCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    ''' <summary>
    ''' XmlSerializer writes each member of this enum as its name, so the wire text for Beta is
    ''' "Beta", not a number. The XmlType namespace places the type in the XML namespace the service
    ''' schema uses, and SerializableAttribute also allows runtime serialization.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.syvatix.com/")> _
    Public Enum SyvaTixWPFVersion

        ''' <summary>
        ''' Release is first, so it has the implicit value 0. That is also the default of an
        ''' unassigned field or variable of this type, so an uninitialized value reads as Release.
        ''' </summary>
        Release

        ''' <summary>
        ''' Beta has the implicit value 1. Reordering members would change these integers but not
        ''' the XML text, so only code that casts or stores the numbers would notice.
        ''' </summary>
        Beta

        ''' <summary>
        ''' Alpha has the implicit value 2. .NET lets a cast store an integer with no matching
        ''' member, such as 3, but XmlSerializer cannot write such a value and fails when
        ''' serializing it.
        ''' </summary>
        Alpha
    End Enum

End Namespace

Namespace ws_WCWebControlService

    ''' <summary>
    ''' The web-control service has three completion signatures: all control properties, all
    ''' controls, and properties of a single control. Each has a distinct argument type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")> _
    Public Delegate Sub GetAllWebControlPropertiesCompletedEventHandler(ByVal sender As Object, ByVal e As GetAllWebControlPropertiesCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")> _
    Public Delegate Sub GetAllWebControlsCompletedEventHandler(ByVal sender As Object, ByVal e As GetAllWebControlsCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")> _
    Public Delegate Sub GetWebControlPropertiesCompletedEventHandler(ByVal sender As Object, ByVal e As GetWebControlPropertiesCompletedEventArgs)

End Namespace

Namespace wsinterfax

    ''' <summary>
    ''' The wsinterfax namespace starts here. Its delegates follow the same
    ''' sender-plus-typed-argument shape as the others, each paired with an argument class of the
    ''' same stem.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")> _
    Public Delegate Sub CancelBatchCompletedEventHandler(ByVal sender As Object, ByVal e As CancelBatchCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")> _
    Public Delegate Sub CancelFaxCompletedEventHandler(ByVal sender As Object, ByVal e As CancelFaxCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")> _
    Public Delegate Sub CancelFileUploadCompletedEventHandler(ByVal sender As Object, ByVal e As CancelFileUploadCompletedEventArgs)

    ''' <summary>
    ''' The 2 suffix in FaxQuery2 is part of the name. This delegate and the FaxQuery delegate on
    ''' the next declaration are unrelated types with different argument classes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")> _
    Public Delegate Sub FaxQuery2CompletedEventHandler(ByVal sender As Object, ByVal e As FaxQuery2CompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")> _
    Public Delegate Sub FaxQueryCompletedEventHandler(ByVal sender As Object, ByVal e As FaxQueryCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")> _
    Public Delegate Sub FaxStatusCompletedEventHandler(ByVal sender As Object, ByVal e As FaxStatusCompletedEventArgs)

    ''' <summary>
    ''' FaxStatus, FaxStatusEx and FaxStatusXML each complete through a different delegate.
    ''' Switching a caller between them requires changing the handler's parameter type too.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")> _
    Public Delegate Sub FaxStatusExCompletedEventHandler(ByVal sender As Object, ByVal e As FaxStatusExCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")> _
    Public Delegate Sub FaxStatusXMLCompletedEventHandler(ByVal sender As Object, ByVal e As FaxStatusXMLCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")> _
    Public Delegate Sub GetFaxImageCompletedEventHandler(ByVal sender As Object, ByVal e As GetFaxImageCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")> _
    Public Delegate Sub GetListPPCompletedEventHandler(ByVal sender As Object, ByVal e As GetListPPCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")> _
    Public Delegate Sub GetPPCardDetailsCompletedEventHandler(ByVal sender As Object, ByVal e As GetPPCardDetailsCompletedEventArgs)

    ''' <summary>
    ''' The AsByteArray transaction lookup and the plain GetPPCardTransactions lookup below have
    ''' separate argument types, so one handler cannot serve both.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")> _
    Public Delegate Sub GetPPCardTransactionsAsByteArrayCompletedEventHandler(ByVal sender As Object, ByVal e As GetPPCardTransactionsAsByteArrayCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")> _
    Public Delegate Sub GetPPCardTransactionsCompletedEventHandler(ByVal sender As Object, ByVal e As GetPPCardTransactionsCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")> _
    Public Delegate Sub GetSupportedFileTypesCompletedEventHandler(ByVal sender As Object, ByVal e As GetSupportedFileTypesCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")> _
    Public Delegate Sub HideBatchCompletedEventHandler(ByVal sender As Object, ByVal e As HideBatchCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")> _
    Public Delegate Sub HideFaxCompletedEventHandler(ByVal sender As Object, ByVal e As HideFaxCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")> _
    Public Delegate Sub IsSupportedFileTypeCompletedEventHandler(ByVal sender As Object, ByVal e As IsSupportedFileTypeCompletedEventArgs)

    ''' <summary>
    ''' OrderByColumnEnum has nine members with implicit values 0 through 8. As with the other
    ''' enums, XmlSerializer sends the member name as text, so renaming a member changes what the
    ''' service receives.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.interfax.cc")> _
    Public Enum OrderByColumnEnum

        ''' <summary>
        ''' TransactionID is first, with the value 0, so it is the default for an unassigned value
        ''' of this type.
        ''' </summary>
        TransactionID

        SubmitTime

        CompletionTime

        Status

        DestinationFax

        Subject

        PagesSent

        UserID

        ''' <summary>
        ''' ReplyEmail is last, with the value 8. Appending a member after it would give that member
        ''' 9 and leave the existing values unchanged.
        ''' </summary>
        ReplyEmail
    End Enum

    ''' <summary>
    ''' ReSendFax and ResendBroadcastFax on the next declaration differ in more than letter case.
    ''' That matters because Visual Basic identifiers are case-insensitive, so names differing only
    ''' by case would clash.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")> _
    Public Delegate Sub ReSendFaxCompletedEventHandler(ByVal sender As Object, ByVal e As ReSendFaxCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")> _
    Public Delegate Sub ResendBroadcastFaxCompletedEventHandler(ByVal sender As Object, ByVal e As ResendBroadcastFaxCompletedEventArgs)

    ''' <summary>
    ''' SQLOperatorEnum has eight members with implicit values 0 through 7. The serialized text of
    ''' each is its name, shared with the service through the same XML namespace as
    ''' OrderByColumnEnum.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.interfax.cc")> _
    Public Enum SQLOperatorEnum

        ''' <summary>
        ''' The brackets escape the identifier without changing its name. The member is still called
        ''' Equals in code and serializes as "Equals".
        ''' </summary>
        [Equals]

        GreaterThan

        GreaterOrEqual

        LessThan

        LessOrEqual

        ''' <summary>
        ''' Like is a reserved Visual Basic operator keyword, so this member can only be declared
        ''' with brackets. Its serialized text is "Like".
        ''' </summary>
        [Like]

        IncludedIn

        ''' <summary>
        ''' Between is last, with the value 7. Removing or reordering any member above it would
        ''' shift its integer but not its XML text.
        ''' </summary>
        Between
    End Enum

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")> _
    Public Delegate Sub SendCharFaxCompletedEventHandler(ByVal sender As Object, ByVal e As SendCharFaxCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")> _
    Public Delegate Sub SendWordMailMergeCompletedEventHandler(ByVal sender As Object, ByVal e As SendWordMailMergeCompletedEventArgs)

    ''' <summary>
    ''' The lowercase f in Sendfax is part of the name, and the argument type repeats it. Because
    ''' Visual Basic ignores case, a second delegate spelled SendFaxCompletedEventHandler could not
    ''' be declared in this namespace.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")> _
    Public Delegate Sub SendfaxCompletedEventHandler(ByVal sender As Object, ByVal e As SendfaxCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")> _
    Public Delegate Sub SendfaxExCompletedEventHandler(ByVal sender As Object, ByVal e As SendfaxExCompletedEventArgs)

    ''' <summary>
    ''' SendfaxEx and SendfaxEx_2 are two independent delegates, each with its own argument type.
    ''' The _2 suffix is part of the identifier.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")> _
    Public Delegate Sub SendfaxEx_2CompletedEventHandler(ByVal sender As Object, ByVal e As SendfaxEx_2CompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")> _
    Public Delegate Sub StartFileUploadCompletedEventHandler(ByVal sender As Object, ByVal e As StartFileUploadCompletedEventArgs)

    ''' <summary>
    ''' StartFileUpload on the previous declaration and UploadFileChunk complete through separate
    ''' delegates. A caller using both attaches one handler to each event, typed to that event's
    ''' argument class.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")> _
    Public Delegate Sub UploadFileChunkCompletedEventHandler(ByVal sender As Object, ByVal e As UploadFileChunkCompletedEventArgs)

End Namespace
