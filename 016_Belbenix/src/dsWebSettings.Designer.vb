Option Strict Off
Option Explicit On

Partial Public Class dsWebSettings
    Inherits Global.System.Data.DataSet
    
    Partial Public Class WebSettingsDataTable
        Inherits Global.System.Data.TypedTableBase(Of WebSettingsRow)
        
        Private columnID As Global.System.Data.DataColumn
        
        Private columnSettingsType As Global.System.Data.DataColumn
        
        Private columnDIR_HighlightBoxColor As Global.System.Data.DataColumn
        
        Private columnDIR_Format As Global.System.Data.DataColumn
        
        Private columnDIR_MessageFont As Global.System.Data.DataColumn
        
        Private columnDIR_IRReportCode As Global.System.Data.DataColumn
        
        Private columnDIR_GenericAdBanner As Global.System.Data.DataColumn
        
        Private columnDIR_Border As Global.System.Data.DataColumn
        
        Private columnDIR_EmailFooter As Global.System.Data.DataColumn
        
        Private columnDIR_MessagFontSize As Global.System.Data.DataColumn
        
        Private columnDIRShowURL As Global.System.Data.DataColumn
        
        Private columnDIRShowMessage As Global.System.Data.DataColumn
        
        Private columnDIRShowEmail As Global.System.Data.DataColumn
        
        Private columnDIRShowFax As Global.System.Data.DataColumn
        
        Private columnDIRShowAllRep As Global.System.Data.DataColumn
        
        Private columnDIRShowRepPersonalEmail As Global.System.Data.DataColumn
        
        Private columnDIRShowMapLink As Global.System.Data.DataColumn
        
        Private columnDIRShowMemberSince As Global.System.Data.DataColumn
        
        Private columnDIRShowNewMemIconDays As Global.System.Data.DataColumn
        
        Private columnDIR_RotateMembers As Global.System.Data.DataColumn
        
        Private columnDIRShowPhone As Global.System.Data.DataColumn
        
        Private columnDIRShowPhone2 As Global.System.Data.DataColumn
        
        Private columnDIRShowAllCategories As Global.System.Data.DataColumn
        
        Private columnDIRShowMainRepOnly As Global.System.Data.DataColumn
        
        Private columnDIR_HyperlinkMainRepEmail As Global.System.Data.DataColumn
        
        Private columnDIR_NewForDays As Global.System.Data.DataColumn
        
        Private columnDIR_NewIconURL As Global.System.Data.DataColumn
        
        Private columnDIR_NewIconImageName As Global.System.Data.DataColumn
        
        Private columnDIR_MemberWebSiteTarget As Global.System.Data.DataColumn
        
        Private columnDIR_MapImage As Global.System.Data.DataColumn
        
        Private columnDIR_MapFormat As Global.System.Data.DataColumn
        
        Private columnDIR_MapFormatLegacyCode As Global.System.Data.DataColumn
        
        Private columnDIR_MinReferralsForReport As Global.System.Data.DataColumn
        
        Private columnDIR_DefaultReferralReportDays As Global.System.Data.DataColumn
        
        Private columnMO_AdminEmail As Global.System.Data.DataColumn
        
        Private columnMO_AdminPhone As Global.System.Data.DataColumn
        
        Private columnMO_InfoURL As Global.System.Data.DataColumn
        
        Private columnMO_PaymentNotifyEmail As Global.System.Data.DataColumn
        
        Private columnMO_LogoURLGoodMembers As Global.System.Data.DataColumn
        
        Private columnMO_LogoURLBadMembers As Global.System.Data.DataColumn
        
        Private columnMO_KeepLoginCookieDays As Global.System.Data.DataColumn
        
        Private columnMO_EnableWhosWho As Global.System.Data.DataColumn
        
        Private columnMO_EnableMOCalendar As Global.System.Data.DataColumn
        
        Private columnMO_EnableNews As Global.System.Data.DataColumn
        
        Private columnMO_AllowProfileUpdate As Global.System.Data.DataColumn
        
        Private columnMO_AllowCouponUpdate As Global.System.Data.DataColumn
        
        Private columnMO_AllowDuesPayOnline As Global.System.Data.DataColumn
        
        Private columnMO_PortalMessage As Global.System.Data.DataColumn
        
        Private columnCPN_ModuleName As Global.System.Data.DataColumn
        
        Private columnCPN_AdminEmail As Global.System.Data.DataColumn
        
        Private columnCPN_AdminPhone As Global.System.Data.DataColumn
        
        Private columnCPN_InfoURL As Global.System.Data.DataColumn
        
        Private columnCPN_ApprovalRequired As Global.System.Data.DataColumn
        
        Private columnCPN_Icon As Global.System.Data.DataColumn
        
        Private columnCOMCAL_AdminEmail As Global.System.Data.DataColumn
        
        Private columnCOMCAL_AdminPhone As Global.System.Data.DataColumn
        
        Private columnCOMCAL_InfoURL As Global.System.Data.DataColumn
        
        Private columnCOMCAL_AllowEventCategorySelect As Global.System.Data.DataColumn
        
        Private columnCOMCAL_AllowEventSponsorSelect As Global.System.Data.DataColumn
        
        Private columnCOMCAL_AllowUsersToAcceptReg As Global.System.Data.DataColumn
        
        Private columnCOMCAL_AllowUsersToSetRelLink As Global.System.Data.DataColumn
        
        Private columnCOMCAL_SendUserEventApprovalEmail As Global.System.Data.DataColumn
        
        Private columnCOMCAL_NotifyCalAdminOnSubmit As Global.System.Data.DataColumn
        
        Private columnCOMCAL_SubmitLoginsForApproval As Global.System.Data.DataColumn
        
        Private columnECOM_AdminEmail As Global.System.Data.DataColumn
        
        Private columnECOM_AdminPhone As Global.System.Data.DataColumn
        
        Private columnECOM_InfoURL As Global.System.Data.DataColumn
        
        Private columnECOM_Password As Global.System.Data.DataColumn
        
        Private columnECOM_CCEmail As Global.System.Data.DataColumn
        
        Private columnECOM_AllowCanadaShipping As Global.System.Data.DataColumn
        
        Private columnECOM_AllowUSMBShipping As Global.System.Data.DataColumn
        
        Private columnECOM_AcceptVisa As Global.System.Data.DataColumn
        
        Private columnECOM_AcceptMastercard As Global.System.Data.DataColumn
        
        Private columnECOM_AcceptAmex As Global.System.Data.DataColumn
        
        Private columnECOM_AcceptJapaneseCC As Global.System.Data.DataColumn
        
        Private columnECOM_TPNClientCode As Global.System.Data.DataColumn
        
        Private columnBC_AdminEmail As Global.System.Data.DataColumn
        
        Private columnBC_AdminPhone As Global.System.Data.DataColumn
        
        Private columnBC_InfoURL As Global.System.Data.DataColumn
        
        Private columnBC_ModuleName As Global.System.Data.DataColumn
        
        Private columnBC_RequireApprovalOnSubmit As Global.System.Data.DataColumn
        
        Private columnBC_RequireApprovalOnAllResponses As Global.System.Data.DataColumn
        
        Private columnBC_AllowDocUpload As Global.System.Data.DataColumn
        
        Private columnBC_CategoryFreeForm As Global.System.Data.DataColumn
        
        Private columnBC_URL As Global.System.Data.DataColumn
        
        Private columnEMAIL_UnsubscribeEmail As Global.System.Data.DataColumn
        
        Private columnFD_EmailMessage As Global.System.Data.DataColumn
        
        Private columnFD_MemberEmailMessage As Global.System.Data.DataColumn
        
        Private columnBANNER_EnableRandomRotate As Global.System.Data.DataColumn
        
        Private columnDIR_EmailImage As Global.System.Data.DataColumn
        
        Private columnDIR_EmailForm As Global.System.Data.DataColumn
        
        Private columnDIR_IncludeListingDescrInSearch As Global.System.Data.DataColumn
        
        Private columnDIR_AllowAnyActiveListingInDirectory As Global.System.Data.DataColumn
        
        Private columnDIR_IncludeBusinessListingInCategoryKeywordSearch As Global.System.Data.DataColumn
        
        Private columnCPNShowCategory As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddWebSettingsRow( _
                    ByVal SettingsType As String,  _
                    ByVal DIR_HighlightBoxColor As String,  _
                    ByVal DIR_Format As Integer,  _
                    ByVal DIR_MessageFont As String,  _
                    ByVal DIR_IRReportCode As String,  _
                    ByVal DIR_GenericAdBanner As String,  _
                    ByVal DIR_Border As Integer,  _
                    ByVal DIR_EmailFooter As String,  _
                    ByVal DIR_MessagFontSize As Integer,  _
                    ByVal DIRShowURL As Boolean,  _
                    ByVal DIRShowMessage As Boolean,  _
                    ByVal DIRShowEmail As Boolean,  _
                    ByVal DIRShowFax As Boolean,  _
                    ByVal DIRShowAllRep As Boolean,  _
                    ByVal DIRShowRepPersonalEmail As Boolean,  _
                    ByVal DIRShowMapLink As Boolean,  _
                    ByVal DIRShowMemberSince As Boolean,  _
                    ByVal DIRShowNewMemIconDays As Integer,  _
                    ByVal DIR_RotateMembers As Boolean,  _
                    ByVal DIRShowPhone As Boolean,  _
                    ByVal DIRShowPhone2 As Boolean,  _
                    ByVal DIRShowAllCategories As Boolean,  _
                    ByVal DIRShowMainRepOnly As Boolean,  _
                    ByVal DIR_HyperlinkMainRepEmail As Boolean,  _
                    ByVal DIR_NewForDays As Integer,  _
                    ByVal DIR_NewIconURL As String,  _
                    ByVal DIR_NewIconImageName As String,  _
                    ByVal DIR_MemberWebSiteTarget As Boolean,  _
                    ByVal DIR_MapImage As String,  _
                    ByVal DIR_MapFormat As Integer,  _
                    ByVal DIR_MapFormatLegacyCode As String,  _
                    ByVal DIR_MinReferralsForReport As Integer,  _
                    ByVal DIR_DefaultReferralReportDays As Integer,  _
                    ByVal MO_AdminEmail As String,  _
                    ByVal MO_AdminPhone As String,  _
                    ByVal MO_InfoURL As String,  _
                    ByVal MO_PaymentNotifyEmail As String,  _
                    ByVal MO_LogoURLGoodMembers As String,  _
                    ByVal MO_LogoURLBadMembers As String,  _
                    ByVal MO_KeepLoginCookieDays As Integer,  _
                    ByVal MO_EnableWhosWho As Boolean,  _
                    ByVal MO_EnableMOCalendar As Boolean,  _
                    ByVal MO_EnableNews As Boolean,  _
                    ByVal MO_AllowProfileUpdate As Boolean,  _
                    ByVal MO_AllowCouponUpdate As Boolean,  _
                    ByVal MO_AllowDuesPayOnline As Boolean,  _
                    ByVal MO_PortalMessage As String,  _
                    ByVal CPN_ModuleName As String,  _
                    ByVal CPN_AdminEmail As String,  _
                    ByVal CPN_AdminPhone As String,  _
                    ByVal CPN_InfoURL As String,  _
                    ByVal CPN_ApprovalRequired As Boolean,  _
                    ByVal CPN_Icon As String,  _
                    ByVal COMCAL_AdminEmail As String,  _
                    ByVal COMCAL_AdminPhone As String,  _
                    ByVal COMCAL_InfoURL As String,  _
                    ByVal COMCAL_AllowEventCategorySelect As Boolean,  _
                    ByVal COMCAL_AllowEventSponsorSelect As Boolean,  _
                    ByVal COMCAL_AllowUsersToAcceptReg As Boolean,  _
                    ByVal COMCAL_AllowUsersToSetRelLink As Boolean,  _
                    ByVal COMCAL_SendUserEventApprovalEmail As Boolean,  _
                    ByVal COMCAL_NotifyCalAdminOnSubmit As Boolean,  _
                    ByVal COMCAL_SubmitLoginsForApproval As Boolean,  _
                    ByVal ECOM_AdminEmail As String,  _
                    ByVal ECOM_AdminPhone As String,  _
                    ByVal ECOM_InfoURL As String,  _
                    ByVal ECOM_Password As String,  _
                    ByVal ECOM_CCEmail As String,  _
                    ByVal ECOM_AllowCanadaShipping As Boolean,  _
                    ByVal ECOM_AllowUSMBShipping As Boolean,  _
                    ByVal ECOM_AcceptVisa As Boolean,  _
                    ByVal ECOM_AcceptMastercard As Boolean,  _
                    ByVal ECOM_AcceptAmex As Boolean,  _
                    ByVal ECOM_AcceptJapaneseCC As Boolean,  _
                    ByVal ECOM_TPNClientCode As String,  _
                    ByVal BC_AdminEmail As String,  _
                    ByVal BC_AdminPhone As String,  _
                    ByVal BC_InfoURL As String,  _
                    ByVal BC_ModuleName As String,  _
                    ByVal BC_RequireApprovalOnSubmit As Boolean,  _
                    ByVal BC_RequireApprovalOnAllResponses As Boolean,  _
                    ByVal BC_AllowDocUpload As Boolean,  _
                    ByVal BC_CategoryFreeForm As Boolean,  _
                    ByVal BC_URL As String,  _
                    ByVal EMAIL_UnsubscribeEmail As String,  _
                    ByVal FD_EmailMessage As String,  _
                    ByVal FD_MemberEmailMessage As String,  _
                    ByVal BANNER_EnableRandomRotate As Boolean,  _
                    ByVal DIR_EmailImage As String,  _
                    ByVal DIR_EmailForm As Boolean,  _
                    ByVal DIR_IncludeListingDescrInSearch As Boolean,  _
                    ByVal DIR_AllowAnyActiveListingInDirectory As Boolean,  _
                    ByVal DIR_IncludeBusinessListingInCategoryKeywordSearch As Boolean,  _
                    ByVal CPNShowCategory As Boolean) As WebSettingsRow
            Dim rowWebSettingsRow As WebSettingsRow = CType(Me.NewRow,WebSettingsRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, SettingsType, DIR_HighlightBoxColor, DIR_Format, DIR_MessageFont, DIR_IRReportCode, DIR_GenericAdBanner, DIR_Border, DIR_EmailFooter, DIR_MessagFontSize, DIRShowURL, DIRShowMessage, DIRShowEmail, DIRShowFax, DIRShowAllRep, DIRShowRepPersonalEmail, DIRShowMapLink, DIRShowMemberSince, DIRShowNewMemIconDays, DIR_RotateMembers, DIRShowPhone, DIRShowPhone2, DIRShowAllCategories, DIRShowMainRepOnly, DIR_HyperlinkMainRepEmail, DIR_NewForDays, DIR_NewIconURL, DIR_NewIconImageName, DIR_MemberWebSiteTarget, DIR_MapImage, DIR_MapFormat, DIR_MapFormatLegacyCode, DIR_MinReferralsForReport, DIR_DefaultReferralReportDays, MO_AdminEmail, MO_AdminPhone, MO_InfoURL, MO_PaymentNotifyEmail, MO_LogoURLGoodMembers, MO_LogoURLBadMembers, MO_KeepLoginCookieDays, MO_EnableWhosWho, MO_EnableMOCalendar, MO_EnableNews, MO_AllowProfileUpdate, MO_AllowCouponUpdate, MO_AllowDuesPayOnline, MO_PortalMessage, CPN_ModuleName, CPN_AdminEmail, CPN_AdminPhone, CPN_InfoURL, CPN_ApprovalRequired, CPN_Icon, COMCAL_AdminEmail, COMCAL_AdminPhone, COMCAL_InfoURL, COMCAL_AllowEventCategorySelect, COMCAL_AllowEventSponsorSelect, COMCAL_AllowUsersToAcceptReg, COMCAL_AllowUsersToSetRelLink, COMCAL_SendUserEventApprovalEmail, COMCAL_NotifyCalAdminOnSubmit, COMCAL_SubmitLoginsForApproval, ECOM_AdminEmail, ECOM_AdminPhone, ECOM_InfoURL, ECOM_Password, ECOM_CCEmail, ECOM_AllowCanadaShipping, ECOM_AllowUSMBShipping, ECOM_AcceptVisa, ECOM_AcceptMastercard, ECOM_AcceptAmex, ECOM_AcceptJapaneseCC, ECOM_TPNClientCode, BC_AdminEmail, BC_AdminPhone, BC_InfoURL, BC_ModuleName, BC_RequireApprovalOnSubmit, BC_RequireApprovalOnAllResponses, BC_AllowDocUpload, BC_CategoryFreeForm, BC_URL, EMAIL_UnsubscribeEmail, FD_EmailMessage, FD_MemberEmailMessage, BANNER_EnableRandomRotate, DIR_EmailImage, DIR_EmailForm, DIR_IncludeListingDescrInSearch, DIR_AllowAnyActiveListingInDirectory, DIR_IncludeBusinessListingInCategoryKeywordSearch, CPNShowCategory}
            rowWebSettingsRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowWebSettingsRow)
            Return rowWebSettingsRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function FindByID(ByVal ID As Integer) As WebSettingsRow
            Return CType(Me.Rows.Find(New Object() {ID}),WebSettingsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As WebSettingsDataTable = CType(MyBase.Clone,WebSettingsDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New WebSettingsDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnSettingsType = MyBase.Columns("SettingsType")
            Me.columnDIR_HighlightBoxColor = MyBase.Columns("DIR_HighlightBoxColor")
            Me.columnDIR_Format = MyBase.Columns("DIR_Format")
            Me.columnDIR_MessageFont = MyBase.Columns("DIR_MessageFont")
            Me.columnDIR_IRReportCode = MyBase.Columns("DIR_IRReportCode")
            Me.columnDIR_GenericAdBanner = MyBase.Columns("DIR_GenericAdBanner")
            Me.columnDIR_Border = MyBase.Columns("DIR_Border")
            Me.columnDIR_EmailFooter = MyBase.Columns("DIR_EmailFooter")
            Me.columnDIR_MessagFontSize = MyBase.Columns("DIR_MessagFontSize")
            Me.columnDIRShowURL = MyBase.Columns("DIRShowURL")
            Me.columnDIRShowMessage = MyBase.Columns("DIRShowMessage")
            Me.columnDIRShowEmail = MyBase.Columns("DIRShowEmail")
            Me.columnDIRShowFax = MyBase.Columns("DIRShowFax")
            Me.columnDIRShowAllRep = MyBase.Columns("DIRShowAllRep")
            Me.columnDIRShowRepPersonalEmail = MyBase.Columns("DIRShowRepPersonalEmail")
            Me.columnDIRShowMapLink = MyBase.Columns("DIRShowMapLink")
            Me.columnDIRShowMemberSince = MyBase.Columns("DIRShowMemberSince")
            Me.columnDIRShowNewMemIconDays = MyBase.Columns("DIRShowNewMemIconDays")
            Me.columnDIR_RotateMembers = MyBase.Columns("DIR_RotateMembers")
            Me.columnDIRShowPhone = MyBase.Columns("DIRShowPhone")
            Me.columnDIRShowPhone2 = MyBase.Columns("DIRShowPhone2")
            Me.columnDIRShowAllCategories = MyBase.Columns("DIRShowAllCategories")
            Me.columnDIRShowMainRepOnly = MyBase.Columns("DIRShowMainRepOnly")
            Me.columnDIR_HyperlinkMainRepEmail = MyBase.Columns("DIR_HyperlinkMainRepEmail")
            Me.columnDIR_NewForDays = MyBase.Columns("DIR_NewForDays")
            Me.columnDIR_NewIconURL = MyBase.Columns("DIR_NewIconURL")
            Me.columnDIR_NewIconImageName = MyBase.Columns("DIR_NewIconImageName")
            Me.columnDIR_MemberWebSiteTarget = MyBase.Columns("DIR_MemberWebSiteTarget")
            Me.columnDIR_MapImage = MyBase.Columns("DIR_MapImage")
            Me.columnDIR_MapFormat = MyBase.Columns("DIR_MapFormat")
            Me.columnDIR_MapFormatLegacyCode = MyBase.Columns("DIR_MapFormatLegacyCode")
            Me.columnDIR_MinReferralsForReport = MyBase.Columns("DIR_MinReferralsForReport")
            Me.columnDIR_DefaultReferralReportDays = MyBase.Columns("DIR_DefaultReferralReportDays")
            Me.columnMO_AdminEmail = MyBase.Columns("MO_AdminEmail")
            Me.columnMO_AdminPhone = MyBase.Columns("MO_AdminPhone")
            Me.columnMO_InfoURL = MyBase.Columns("MO_InfoURL")
            Me.columnMO_PaymentNotifyEmail = MyBase.Columns("MO_PaymentNotifyEmail")
            Me.columnMO_LogoURLGoodMembers = MyBase.Columns("MO_LogoURLGoodMembers")
            Me.columnMO_LogoURLBadMembers = MyBase.Columns("MO_LogoURLBadMembers")
            Me.columnMO_KeepLoginCookieDays = MyBase.Columns("MO_KeepLoginCookieDays")
            Me.columnMO_EnableWhosWho = MyBase.Columns("MO_EnableWhosWho")
            Me.columnMO_EnableMOCalendar = MyBase.Columns("MO_EnableMOCalendar")
            Me.columnMO_EnableNews = MyBase.Columns("MO_EnableNews")
            Me.columnMO_AllowProfileUpdate = MyBase.Columns("MO_AllowProfileUpdate")
            Me.columnMO_AllowCouponUpdate = MyBase.Columns("MO_AllowCouponUpdate")
            Me.columnMO_AllowDuesPayOnline = MyBase.Columns("MO_AllowDuesPayOnline")
            Me.columnMO_PortalMessage = MyBase.Columns("MO_PortalMessage")
            Me.columnCPN_ModuleName = MyBase.Columns("CPN_ModuleName")
            Me.columnCPN_AdminEmail = MyBase.Columns("CPN_AdminEmail")
            Me.columnCPN_AdminPhone = MyBase.Columns("CPN_AdminPhone")
            Me.columnCPN_InfoURL = MyBase.Columns("CPN_InfoURL")
            Me.columnCPN_ApprovalRequired = MyBase.Columns("CPN_ApprovalRequired")
            Me.columnCPN_Icon = MyBase.Columns("CPN_Icon")
            Me.columnCOMCAL_AdminEmail = MyBase.Columns("COMCAL_AdminEmail")
            Me.columnCOMCAL_AdminPhone = MyBase.Columns("COMCAL_AdminPhone")
            Me.columnCOMCAL_InfoURL = MyBase.Columns("COMCAL_InfoURL")
            Me.columnCOMCAL_AllowEventCategorySelect = MyBase.Columns("COMCAL_AllowEventCategorySelect")
            Me.columnCOMCAL_AllowEventSponsorSelect = MyBase.Columns("COMCAL_AllowEventSponsorSelect")
            Me.columnCOMCAL_AllowUsersToAcceptReg = MyBase.Columns("COMCAL_AllowUsersToAcceptReg")
            Me.columnCOMCAL_AllowUsersToSetRelLink = MyBase.Columns("COMCAL_AllowUsersToSetRelLink")
            Me.columnCOMCAL_SendUserEventApprovalEmail = MyBase.Columns("COMCAL_SendUserEventApprovalEmail")
            Me.columnCOMCAL_NotifyCalAdminOnSubmit = MyBase.Columns("COMCAL_NotifyCalAdminOnSubmit")
            Me.columnCOMCAL_SubmitLoginsForApproval = MyBase.Columns("COMCAL_SubmitLoginsForApproval")
            Me.columnECOM_AdminEmail = MyBase.Columns("ECOM_AdminEmail")
            Me.columnECOM_AdminPhone = MyBase.Columns("ECOM_AdminPhone")
            Me.columnECOM_InfoURL = MyBase.Columns("ECOM_InfoURL")
            Me.columnECOM_Password = MyBase.Columns("ECOM_Password")
            Me.columnECOM_CCEmail = MyBase.Columns("ECOM_CCEmail")
            Me.columnECOM_AllowCanadaShipping = MyBase.Columns("ECOM_AllowCanadaShipping")
            Me.columnECOM_AllowUSMBShipping = MyBase.Columns("ECOM_AllowUSMBShipping")
            Me.columnECOM_AcceptVisa = MyBase.Columns("ECOM_AcceptVisa")
            Me.columnECOM_AcceptMastercard = MyBase.Columns("ECOM_AcceptMastercard")
            Me.columnECOM_AcceptAmex = MyBase.Columns("ECOM_AcceptAmex")
            Me.columnECOM_AcceptJapaneseCC = MyBase.Columns("ECOM_AcceptJapaneseCC")
            Me.columnECOM_TPNClientCode = MyBase.Columns("ECOM_TPNClientCode")
            Me.columnBC_AdminEmail = MyBase.Columns("BC_AdminEmail")
            Me.columnBC_AdminPhone = MyBase.Columns("BC_AdminPhone")
            Me.columnBC_InfoURL = MyBase.Columns("BC_InfoURL")
            Me.columnBC_ModuleName = MyBase.Columns("BC_ModuleName")
            Me.columnBC_RequireApprovalOnSubmit = MyBase.Columns("BC_RequireApprovalOnSubmit")
            Me.columnBC_RequireApprovalOnAllResponses = MyBase.Columns("BC_RequireApprovalOnAllResponses")
            Me.columnBC_AllowDocUpload = MyBase.Columns("BC_AllowDocUpload")
            Me.columnBC_CategoryFreeForm = MyBase.Columns("BC_CategoryFreeForm")
            Me.columnBC_URL = MyBase.Columns("BC_URL")
            Me.columnEMAIL_UnsubscribeEmail = MyBase.Columns("EMAIL_UnsubscribeEmail")
            Me.columnFD_EmailMessage = MyBase.Columns("FD_EmailMessage")
            Me.columnFD_MemberEmailMessage = MyBase.Columns("FD_MemberEmailMessage")
            Me.columnBANNER_EnableRandomRotate = MyBase.Columns("BANNER_EnableRandomRotate")
            Me.columnDIR_EmailImage = MyBase.Columns("DIR_EmailImage")
            Me.columnDIR_EmailForm = MyBase.Columns("DIR_EmailForm")
            Me.columnDIR_IncludeListingDescrInSearch = MyBase.Columns("DIR_IncludeListingDescrInSearch")
            Me.columnDIR_AllowAnyActiveListingInDirectory = MyBase.Columns("DIR_AllowAnyActiveListingInDirectory")
            Me.columnDIR_IncludeBusinessListingInCategoryKeywordSearch = MyBase.Columns("DIR_IncludeBusinessListingInCategoryKeywordSearch")
            Me.columnCPNShowCategory = MyBase.Columns("CPNShowCategory")
        End Sub
        
    End Class
    
End Class
