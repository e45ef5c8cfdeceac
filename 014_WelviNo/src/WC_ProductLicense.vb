' Holds one licence record: which product it covers, taken from the nested enum, a quantity, and a
' flag saying whether the licence is valid. Nothing here works out validity; callers set all three
' properties, each setter passing its name to OnPropertyChanged, and a new instance starts as
' None, 0 and False.
Imports System.Security.Cryptography

''' <summary>
''' The Serializable attribute lets the framework's serializers write and read this type's fields.
''' </summary>
<Serializable()> Public Class WC_ProductLicense
    Inherits WC_DataStructureBase

#Region "Enumerator"

    Public Enum WC_ProductName

        ''' <summary>
        ''' No member has an explicit value, so None is 0 and each member is one more than the one
        ''' before, with JobScheduler at 11; inserting or reordering members shifts every number
        ''' after that point.
        ''' </summary>
        None
        BelbenixLocalPlus 'Desktop
        BelbenixMobileApp
        CopyMe
        SyvaTixCore
        SyvaTixEnterprise
        BelbenixLocalRadiusSearch
        iPadApp
        GatewayAPI
        WebserviceAPI   'Web services API
        MultiDBSignon
        JobScheduler
        Bigcommerce
        MembershipLevelManagement
        SyvaTixPremium
        EntityManagement
        SyvaTixUnified
        SyvaTixAccelerate
        ALaCarteAPIAccess
        ALaCarteBigcommerce
        ALaCarteMemberBenefitAutomation
        ALaCarteProjectModule
        ALaCarteSalesOpportunities
        ALaCarteBelbenixLocal
        CQRollCall
        BenefitManagment
        CertificationManagment
        InvoiceImportTool
        SQLWriterTool
        AllReports
        ExtraAccountingPackage
        ECommerce
        VoterVoice
        ' Named by 021's WC_ProductLicenseManager and WC_WelraNoUtilities and 016's frmProfilesMainWeb; appended, so they take
        ' new numbers (33 to 39) that no stored licence holds.
        AdvancedLocal
        AllPlusAccount
        ApiAccessPremium
        BelbenixLocal
        DynamicGPIntegration
        WC_Corp
        WC_CoreLink

    End Enum
#End Region

#Region "Member Variables"

    Private mobj_ProductName As WC_ProductName = WC_ProductName.None
    ''' <summary>
    ''' A Double, so fractional quantities can be held.
    ''' </summary>
    Private mdbl_Quantity As Double = 0
    ''' <summary>
    ''' Stays False until a caller sets it.
    ''' </summary>
    Private mbol_HasValidLicense As Boolean = False

#End Region

#Region "Properties"

    Public Property ProductName As WC_ProductName
        Get
            Return mobj_ProductName
        End Get
        Set(value As WC_ProductName)
            mobj_ProductName = value
            OnPropertyChanged("ProductName")
        End Set
    End Property

    Public Property Quantity As Double
        Get
            Return mdbl_Quantity
        End Get
        Set(value As Double)
            mdbl_Quantity = value
            OnPropertyChanged("Quantity")
        End Set
    End Property

    Public Property HasValidLicense As Boolean
        Get
            Return mbol_HasValidLicense
        End Get
        Set(value As Boolean)
            mbol_HasValidLicense = value
            OnPropertyChanged("HasValidLicense")
        End Set
    End Property

#End Region

End Class
