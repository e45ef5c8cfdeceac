' Moves web settings records between WC_WebSettings objects and the WebSettings table. Insert,
' Update and Delete each build one SQL statement by concatenating values from the object. Each can
' run alone or join a caller's connection and transaction, which is how Save groups a whole list
' into one commit or rollback. The two GetWebSettingsList overloads read rows through
' MapDataReaderToObject and snapshot each object's loaded values. Two narrow update methods change
' a few columns by ID without touching the rest of the row.
Imports WelviNo
Imports System.Data.SqlClient

''' <summary>
''' The manager keeps no fields of its own. Every method asks the base class for a fresh WC_Data
''' through InitializeDataAccessLayer, so the methods share no state between calls apart from a
''' connection and transaction passed in explicitly.
''' </summary>
Public Class WC_WebSettingsManager
    Inherits WC_DataManagerBase

#Region "Base Methods"
    ''' <summary>
    ''' Writes every column except ID, ECOM_EnableAdvancedDetailPage and
    ''' MO_DisableTransactionHistory, then stores the returned key in obj.ID. Any object can be
    ''' inserted; nothing checks whether its ID is already nonzero. A second Insert of the same
    ''' object adds a second row and overwrites obj.ID with the newer key.
    ''' </summary>
    Public Sub Insert(obj As WC_WebSettings, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)
        Try
            Dim strSQL As String

            ' The column list and the VALUES list are matched only by position. To add or remove a
            ' column, edit both lists at the same index, and also edit the Update statement and
            ' MapDataReaderToObject. Otherwise values land in the wrong columns or the statement
            ' fails. String properties go through WC_Data.GetStringSQLValue with a per-column
            ' length and booleans through GetBooleanSQLValue. Numeric properties (Integer,
            ' Decimal, Byte) are written with ToString and no quoting.
            strSQL = "Insert Into WebSettings(SettingsType, DIR_HighlightBoxColor, DIR_Format, DIR_MessageFont, DIR_IRReportCode, DIR_GenericAdBanner, DIR_Border, DIR_EmailFooter, DIR_MessagFontSize, DIR_ShowURL, DIR_ShowMessage, DIR_ShowEmail, DIR_ShowFax, DIR_ShowAllRep, DIR_ShowRepPersonalEmail, DIR_ShowMapLink, DIR_ShowMemberSince, DIR_ShowNewMemIconDays, DIR_RotateMembers, DIR_ShowPhone, DIR_ShowPhone2, DIR_ShowAllCategories, DIR_ShowMainRepOnly, DIR_HyperlinkMainRepEmail, DIR_NewForDays, DIR_NewIconURL, DIR_NewIconImageName, DIR_EmailImage, DIR_MemberWebSiteTarget, DIR_MapImage, DIR_MapFormat, DIR_MapFormatLegacyCode, DIR_MinReferralsForReport, DIR_DefaultReferralReportDays, DIR_EmailForm, DIR_IncludeListingDescrInSearch, DIR_AllowAnyActiveListingInDirectory, DIR_IncludeBusinessListingInCategoryKeywordSearch, MO_AdminEmail, MO_AdminPhone, MO_InfoURL, MO_PaymentNotifyEmail, MO_LogoURLGoodMembers, MO_LogoURLBadMembers, MO_KeepLoginCookieDays, MO_EnableWhosWho, MO_EnableMOCalendar, MO_EnableNews, MO_AllowProfileUpdate, MO_AllowCouponUpdate, MO_AllowDuesPayOnline, MO_PortalMessage, CPN_ModuleName, CPN_AdminEmail, CPN_AdminPhone, CPN_InfoURL, CPN_ApprovalRequired, CPN_Icon, CPN_ShowCategory, COMCAL_AdminEmail, COMCAL_AdminPhone, COMCAL_InfoURL, COMCAL_AllowEventCategorySelect, COMCAL_AllowEventSponsorSelect, COMCAL_AllowUsersToAcceptReg, COMCAL_AllowUsersToSetRelLink, COMCAL_SendUserEventApprovalEmail, COMCAL_NotifyCalAdminOnSubmit, COMCAL_SubmitLoginsForApproval, ECOM_AdminEmail, ECOM_AdminPhone, ECOM_InfoURL, ECOM_Password, ECOM_CCEmail, ECOM_AllowMemberPricing, ECOM_AllowChangeQuantity, ECOM_AllowCanadaShipping, ECOM_AllowUSMBShipping, ECOM_AcceptVisa, ECOM_AcceptMastercard, ECOM_AcceptAmex, ECOM_AcceptJapaneseCC, ECOM_AcceptDiscover, ECOM_StartOrderNumber, ECOM_SalesTax, ECOM_DisplayFormat, ECOM_TPNClientCode, BC_AdminEmail, BC_AdminPhone, BC_InfoURL, BC_ModuleName, BC_RequireApprovalOnSubmit, BC_RequireApprovalOnAllResponses, BC_AllowDocUpload, BC_CategoryFreeForm, BC_URL, EMAIL_UnsubscribeEmail, FD_EmailMessage, FD_MemberEmailMessage, BANNER_EnableRandomRotate, DIR_ShowActualURL, ECOM_EnableGlobalSH, ECOM_GlobalSHFormula, ECOM_GlobalSHItemNum)" & _
           "VALUES(" & WC_Data.GetStringSQLValue(obj.SettingsType, 50) & ", " & WC_Data.GetStringSQLValue(obj.DIR_HighlightBoxColor, 10) & ", " & obj.DIR_Format.ToString & ", " & WC_Data.GetStringSQLValue(obj.DIR_MessageFont, 20) & ", " & WC_Data.GetStringSQLValue(obj.DIR_IRReportCode, 10) & ", " & WC_Data.GetStringSQLValue(obj.DIR_GenericAdBanner, 1073741823) & ", " & obj.DIR_Border.ToString & ", " & WC_Data.GetStringSQLValue(obj.DIR_EmailFooter, 1073741823) & ", " & obj.DIR_MessagFontSize.ToString & ", " & WC_Data.GetBooleanSQLValue(obj.DIR_ShowURL) & ", " & WC_Data.GetBooleanSQLValue(obj.DIR_ShowMessage) & ", " & WC_Data.GetBooleanSQLValue(obj.DIR_ShowEmail) & ", " & WC_Data.GetBooleanSQLValue(obj.DIR_ShowFax) & ", " & WC_Data.GetBooleanSQLValue(obj.DIR_ShowAllRep) & ", " & WC_Data.GetBooleanSQLValue(obj.DIR_ShowRepPersonalEmail) & ", " & WC_Data.GetBooleanSQLValue(obj.DIR_ShowMapLink) & ", " & WC_Data.GetBooleanSQLValue(obj.DIR_ShowMemberSince) & ", " & obj.DIR_ShowNewMemIconDays.ToString & ", " & WC_Data.GetBooleanSQLValue(obj.DIR_RotateMembers) & ", " & WC_Data.GetBooleanSQLValue(obj.DIR_ShowPhone) & ", " & WC_Data.GetBooleanSQLValue(obj.DIR_ShowPhone2) & ", " & WC_Data.GetBooleanSQLValue(obj.DIR_ShowAllCategories) & ", " & WC_Data.GetBooleanSQLValue(obj.DIR_ShowMainRepOnly) & ", " & WC_Data.GetBooleanSQLValue(obj.DIR_HyperlinkMainRepEmail) & ", " & obj.DIR_NewForDays.ToString & ", " & WC_Data.GetStringSQLValue(obj.DIR_NewIconURL, 1073741823) & ", " & WC_Data.GetStringSQLValue(obj.DIR_NewIconImageName, 1073741823) & ", " & WC_Data.GetStringSQLValue(obj.DIR_EmailImage, 1073741823) & ", " & WC_Data.GetBooleanSQLValue(obj.DIR_MemberWebSiteTarget) & ", " & WC_Data.GetStringSQLValue(obj.DIR_MapImage, 1073741823) & ", " & obj.DIR_MapFormat.ToString & ", " & WC_Data.GetStringSQLValue(obj.DIR_MapFormatLegacyCode, 10) & ", " & obj.DIR_MinReferralsForReport.ToString & ", " & obj.DIR_DefaultReferralReportDays.ToString & ", " & WC_Data.GetBooleanSQLValue(obj.DIR_EmailForm) & ", " & WC_Data.GetBooleanSQLValue(obj.DIR_IncludeListingDescrInSearch) & ", " & WC_Data.GetBooleanSQLValue(obj.DIR_AllowAnyActiveListingInDirectory) & ", " & WC_Data.GetBooleanSQLValue(obj.DIR_IncludeBusinessListingInCategoryKeywordSearch) & ", " & WC_Data.GetStringSQLValue(obj.MO_AdminEmail, 200) & ", " & WC_Data.GetStringSQLValue(obj.MO_AdminPhone, 20) & ", " & WC_Data.GetStringSQLValue(obj.MO_InfoURL, 1073741823) & ", " & WC_Data.GetStringSQLValue(obj.MO_PaymentNotifyEmail, 200) & ", " & WC_Data.GetStringSQLValue(obj.MO_LogoURLGoodMembers, 1073741823) & ", " & WC_Data.GetStringSQLValue(obj.MO_LogoURLBadMembers, 1073741823) & ", " & obj.MO_KeepLoginCookieDays.ToString & ", " & WC_Data.GetBooleanSQLValue(obj.MO_EnableWhosWho) & ", " & WC_Data.GetBooleanSQLValue(obj.MO_EnableMOCalendar) & ", " & WC_Data.GetBooleanSQLValue(obj.MO_EnableNews) & ", " & WC_Data.GetBooleanSQLValue(obj.MO_AllowProfileUpdate) & ", " & WC_Data.GetBooleanSQLValue(obj.MO_AllowCouponUpdate) & ", " & WC_Data.GetBooleanSQLValue(obj.MO_AllowDuesPayOnline) & ", " & WC_Data.GetStringSQLValue(obj.MO_PortalMessage, 1073741823) & ", " & WC_Data.GetStringSQLValue(obj.CPN_ModuleName, 50) & ", " & WC_Data.GetStringSQLValue(obj.CPN_AdminEmail, 200) & ", " & WC_Data.GetStringSQLValue(obj.CPN_AdminPhone, 20) & ", " & WC_Data.GetStringSQLValue(obj.CPN_InfoURL, 1073741823) & ", " & WC_Data.GetBooleanSQLValue(obj.CPN_ApprovalRequired) & ", " & WC_Data.GetStringSQLValue(obj.CPN_Icon, 1073741823) & ", " & WC_Data.GetBooleanSQLValue(obj.CPN_ShowCategory) & ", " & WC_Data.GetStringSQLValue(obj.COMCAL_AdminEmail, 200) & ", " & WC_Data.GetStringSQLValue(obj.COMCAL_AdminPhone, 20) & ", " & WC_Data.GetStringSQLValue(obj.COMCAL_InfoURL, 1073741823) & ", " & WC_Data.GetBooleanSQLValue(obj.COMCAL_AllowEventCategorySelect) & ", " & WC_Data.GetBooleanSQLValue(obj.COMCAL_AllowEventSponsorSelect) & ", " & WC_Data.GetBooleanSQLValue(obj.COMCAL_AllowUsersToAcceptReg) & ", " & WC_Data.GetBooleanSQLValue(obj.COMCAL_AllowUsersToSetRelLink) & ", " & WC_Data.GetBooleanSQLValue(obj.COMCAL_SendUserEventApprovalEmail) & ", " & WC_Data.GetBooleanSQLValue(obj.COMCAL_NotifyCalAdminOnSubmit) & ", " & WC_Data.GetBooleanSQLValue(obj.COMCAL_SubmitLoginsForApproval) & ", " & WC_Data.GetStringSQLValue(obj.ECOM_AdminEmail, 200) & ", " & WC_Data.GetStringSQLValue(obj.ECOM_AdminPhone, 20) & ", " & WC_Data.GetStringSQLValue(obj.ECOM_InfoURL, 1073741823) & ", " & WC_Data.GetStringSQLValue(obj.ECOM_Password, 50) & ", " & WC_Data.GetStringSQLValue(obj.ECOM_CCEmail, 200) & ", " & WC_Data.GetBooleanSQLValue(obj.ECOM_AllowMemberPricing) & ", " & WC_Data.GetBooleanSQLValue(obj.ECOM_AllowChangeQuantity) & ", " & WC_Data.GetBooleanSQLValue(obj.ECOM_AllowCanadaShipping) & ", " & WC_Data.GetBooleanSQLValue(obj.ECOM_AllowUSMBShipping) & ", " & WC_Data.GetBooleanSQLValue(obj.ECOM_AcceptVisa) & ", " & WC_Data.GetBooleanSQLValue(obj.ECOM_AcceptMastercard) & ", " & WC_Data.GetBooleanSQLValue(obj.ECOM_AcceptAmex) & ", " & WC_Data.GetBooleanSQLValue(obj.ECOM_AcceptJapaneseCC) & ", " & WC_Data.GetBooleanSQLValue(obj.ECOM_AcceptDiscover) & ", " & obj.ECOM_StartOrderNumber.ToString & ", " & obj.ECOM_SalesTax.ToString & ", " & obj.ECOM_DisplayFormat.ToString & ", " & WC_Data.GetStringSQLValue(obj.ECOM_TPNClientCode, 10) & ", " & WC_Data.GetStringSQLValue(obj.BC_AdminEmail, 200) & ", " & WC_Data.GetStringSQLValue(obj.BC_AdminPhone, 20) & ", " & WC_Data.GetStringSQLValue(obj.BC_InfoURL, 1073741823) & ", " & WC_Data.GetStringSQLValue(obj.BC_ModuleName, 50) & ", " & WC_Data.GetBooleanSQLValue(obj.BC_RequireApprovalOnSubmit) & ", " & WC_Data.GetBooleanSQLValue(obj.BC_RequireApprovalOnAllResponses) & ", " & WC_Data.GetBooleanSQLValue(obj.BC_AllowDocUpload) & ", " & WC_Data.GetBooleanSQLValue(obj.BC_CategoryFreeForm) & ", " & WC_Data.GetStringSQLValue(obj.BC_URL, 1073741823) & ", " & WC_Data.GetStringSQLValue(obj.EMAIL_UnsubscribeEmail, 150) & ", " & WC_Data.GetStringSQLValue(obj.FD_EmailMessage, 1073741823) & ", " & WC_Data.GetStringSQLValue(obj.FD_MemberEmailMessage, 1073741823) & ", " & WC_Data.GetBooleanSQLValue(obj.BANNER_EnableRandomRotate) & ", " & WC_Data.GetBooleanSQLValue(obj.DIR_ShowActualURL) & ", " & WC_Data.GetBooleanSQLValue(obj.ECOM_EnableGlobalSH) & ", " & WC_Data.GetStringSQLValue(obj.ECOM_GlobalSHFormula, 4000) & ", " & obj.ECOM_GlobalSHItemNum.ToString & ")"
            ' A separate WC_Data is created even when a connection and transaction are supplied.
            ' It only runs the command, and the supplied connection stays owned by the caller.
            Dim genericDAL As WC_Data = Me.InitializeDataAccessLayer

            ' The connection alone decides the branch. If a connection is given without a
            ' transaction, TransactionObject is still Nothing, and that Nothing is passed on as it
            ' is.
            If TransactionConnection IsNot Nothing Then
                ' Only the returned value from ExecuteInsertCommand ties the object to its new
                ' row. Later Update or Delete calls build their Where clause from obj.ID, so they
                ' depend on this assignment.
                obj.ID = genericDAL.ExecuteInsertCommand(strSQL, TransactionConnection, TransactionObject)
            Else
                ' With no caller connection, Nothing is passed for both arguments and WC_Data
                ' handles its own connection for this single statement.
                obj.ID = genericDAL.ExecuteInsertCommand(strSQL, Nothing, Nothing)
            End If

            ' Dispose is reached only when the command succeeds. On an exception, control jumps
            ' straight to the Catch block.
            genericDAL.Dispose()


        Catch ex As Exception
            ' Any failure from building the SQL or running it is passed on to the caller. When
            ' Save is the caller, its own Catch then starts the rollback.
            Throw (ex)
        End Try
    End Sub

    ''' <summary>
    ''' Updates an existing WC_WebSettings
    ''' </summary>
    ''' <param name="obj">WC_WebSettings object to be updated</param>
    Public Sub Update(obj As WC_WebSettings, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)
        ' Overwrites the full row matched by obj.ID with the object's current values. Columns left
        ' unchanged in memory are still rewritten. ECOM_EnableAdvancedDetailPage and
        ' MO_DisableTransactionHistory are not in the Set list, so this method leaves them as they
        ' are in the database.
        Try
            Dim strSQL As String


            ' The Set list must stay in step with the Insert column list and with
            ' MapDataReaderToObject. A property added to only one of them is either never saved or
            ' never loaded. The trailing space before Where separates the last value from the
            ' clause. For example, obj.ID = 12 ends the statement with ECOM_GlobalSHItemNum = <n>
            ' Where ID = 12. If obj.ID is 0, or no row has that ID, the statement matches nothing,
            ' and this method has no check that would report it.
            strSQL = "Update WebSettings Set " & _
                   "SettingsType = " & WC_Data.GetStringSQLValue(obj.SettingsType, 50) & ", " & _
"DIR_HighlightBoxColor = " & WC_Data.GetStringSQLValue(obj.DIR_HighlightBoxColor, 10) & ", " & _
"DIR_Format = " & obj.DIR_Format.ToString & ", " & _
"DIR_MessageFont = " & WC_Data.GetStringSQLValue(obj.DIR_MessageFont, 20) & ", " & _
"DIR_IRReportCode = " & WC_Data.GetStringSQLValue(obj.DIR_IRReportCode, 10) & ", " & _
"DIR_GenericAdBanner = " & WC_Data.GetStringSQLValue(obj.DIR_GenericAdBanner, 1073741823) & ", " & _
"DIR_Border = " & obj.DIR_Border.ToString & ", " & _
"DIR_EmailFooter = " & WC_Data.GetStringSQLValue(obj.DIR_EmailFooter, 1073741823) & ", " & _
"DIR_MessagFontSize = " & obj.DIR_MessagFontSize.ToString & ", " & _
"DIR_ShowURL = " & WC_Data.GetBooleanSQLValue(obj.DIR_ShowURL) & ", " & _
"DIR_ShowMessage = " & WC_Data.GetBooleanSQLValue(obj.DIR_ShowMessage) & ", " & _
"DIR_ShowEmail = " & WC_Data.GetBooleanSQLValue(obj.DIR_ShowEmail) & ", " & _
"DIR_ShowFax = " & WC_Data.GetBooleanSQLValue(obj.DIR_ShowFax) & ", " & _
"DIR_ShowAllRep = " & WC_Data.GetBooleanSQLValue(obj.DIR_ShowAllRep) & ", " & _
"DIR_ShowRepPersonalEmail = " & WC_Data.GetBooleanSQLValue(obj.DIR_ShowRepPersonalEmail) & ", " & _
"DIR_ShowMapLink = " & WC_Data.GetBooleanSQLValue(obj.DIR_ShowMapLink) & ", " & _
"DIR_ShowMemberSince = " & WC_Data.GetBooleanSQLValue(obj.DIR_ShowMemberSince) & ", " & _
"DIR_ShowNewMemIconDays = " & obj.DIR_ShowNewMemIconDays.ToString & ", " & _
"DIR_RotateMembers = " & WC_Data.GetBooleanSQLValue(obj.DIR_RotateMembers) & ", " & _
"DIR_ShowPhone = " & WC_Data.GetBooleanSQLValue(obj.DIR_ShowPhone) & ", " & _
"DIR_ShowPhone2 = " & WC_Data.GetBooleanSQLValue(obj.DIR_ShowPhone2) & ", " & _
"DIR_ShowAllCategories = " & WC_Data.GetBooleanSQLValue(obj.DIR_ShowAllCategories) & ", " & _
"DIR_ShowMainRepOnly = " & WC_Data.GetBooleanSQLValue(obj.DIR_ShowMainRepOnly) & ", " & _
"DIR_HyperlinkMainRepEmail = " & WC_Data.GetBooleanSQLValue(obj.DIR_HyperlinkMainRepEmail) & ", " & _
"DIR_NewForDays = " & obj.DIR_NewForDays.ToString & ", " & _
"DIR_NewIconURL = " & WC_Data.GetStringSQLValue(obj.DIR_NewIconURL, 1073741823) & ", " & _
"DIR_NewIconImageName = " & WC_Data.GetStringSQLValue(obj.DIR_NewIconImageName, 1073741823) & ", " & _
"DIR_EmailImage = " & WC_Data.GetStringSQLValue(obj.DIR_EmailImage, 1073741823) & ", " & _
"DIR_MemberWebSiteTarget = " & WC_Data.GetBooleanSQLValue(obj.DIR_MemberWebSiteTarget) & ", " & _
"DIR_MapImage = " & WC_Data.GetStringSQLValue(obj.DIR_MapImage, 1073741823) & ", " & _
"DIR_MapFormat = " & obj.DIR_MapFormat.ToString & ", " & _
"DIR_MapFormatLegacyCode = " & WC_Data.GetStringSQLValue(obj.DIR_MapFormatLegacyCode, 10) & ", " & _
"DIR_MinReferralsForReport = " & obj.DIR_MinReferralsForReport.ToString & ", " & _
"DIR_DefaultReferralReportDays = " & obj.DIR_DefaultReferralReportDays.ToString & ", " & _
"DIR_EmailForm = " & WC_Data.GetBooleanSQLValue(obj.DIR_EmailForm) & ", " & _
"DIR_IncludeListingDescrInSearch = " & WC_Data.GetBooleanSQLValue(obj.DIR_IncludeListingDescrInSearch) & ", " & _
"DIR_AllowAnyActiveListingInDirectory = " & WC_Data.GetBooleanSQLValue(obj.DIR_AllowAnyActiveListingInDirectory) & ", " & _
"DIR_IncludeBusinessListingInCategoryKeywordSearch = " & WC_Data.GetBooleanSQLValue(obj.DIR_IncludeBusinessListingInCategoryKeywordSearch) & ", " & _
"MO_AdminEmail = " & WC_Data.GetStringSQLValue(obj.MO_AdminEmail, 200) & ", " & _
"MO_AdminPhone = " & WC_Data.GetStringSQLValue(obj.MO_AdminPhone, 20) & ", " & _
"MO_InfoURL = " & WC_Data.GetStringSQLValue(obj.MO_InfoURL, 1073741823) & ", " & _
"MO_PaymentNotifyEmail = " & WC_Data.GetStringSQLValue(obj.MO_PaymentNotifyEmail, 200) & ", " & _
"MO_LogoURLGoodMembers = " & WC_Data.GetStringSQLValue(obj.MO_LogoURLGoodMembers, 1073741823) & ", " & _
"MO_LogoURLBadMembers = " & WC_Data.GetStringSQLValue(obj.MO_LogoURLBadMembers, 1073741823) & ", " & _
"MO_KeepLoginCookieDays = " & obj.MO_KeepLoginCookieDays.ToString & ", " & _
"MO_EnableWhosWho = " & WC_Data.GetBooleanSQLValue(obj.MO_EnableWhosWho) & ", " & _
"MO_EnableMOCalendar = " & WC_Data.GetBooleanSQLValue(obj.MO_EnableMOCalendar) & ", " & _
"MO_EnableNews = " & WC_Data.GetBooleanSQLValue(obj.MO_EnableNews) & ", " & _
"MO_AllowProfileUpdate = " & WC_Data.GetBooleanSQLValue(obj.MO_AllowProfileUpdate) & ", " & _
"MO_AllowCouponUpdate = " & WC_Data.GetBooleanSQLValue(obj.MO_AllowCouponUpdate) & ", " & _
"MO_AllowDuesPayOnline = " & WC_Data.GetBooleanSQLValue(obj.MO_AllowDuesPayOnline) & ", " & _
"MO_PortalMessage = " & WC_Data.GetStringSQLValue(obj.MO_PortalMessage, 1073741823) & ", " & _
"CPN_ModuleName = " & WC_Data.GetStringSQLValue(obj.CPN_ModuleName, 50) & ", " & _
"CPN_AdminEmail = " & WC_Data.GetStringSQLValue(obj.CPN_AdminEmail, 200) & ", " & _
"CPN_AdminPhone = " & WC_Data.GetStringSQLValue(obj.CPN_AdminPhone, 20) & ", " & _
"CPN_InfoURL = " & WC_Data.GetStringSQLValue(obj.CPN_InfoURL, 1073741823) & ", " & _
"CPN_ApprovalRequired = " & WC_Data.GetBooleanSQLValue(obj.CPN_ApprovalRequired) & ", " & _
"CPN_Icon = " & WC_Data.GetStringSQLValue(obj.CPN_Icon, 1073741823) & ", " & _
"CPN_ShowCategory = " & WC_Data.GetBooleanSQLValue(obj.CPN_ShowCategory) & ", " & _
"COMCAL_AdminEmail = " & WC_Data.GetStringSQLValue(obj.COMCAL_AdminEmail, 200) & ", " & _
"COMCAL_AdminPhone = " & WC_Data.GetStringSQLValue(obj.COMCAL_AdminPhone, 20) & ", " & _
"COMCAL_InfoURL = " & WC_Data.GetStringSQLValue(obj.COMCAL_InfoURL, 1073741823) & ", " & _
"COMCAL_AllowEventCategorySelect = " & WC_Data.GetBooleanSQLValue(obj.COMCAL_AllowEventCategorySelect) & ", " & _
"COMCAL_AllowEventSponsorSelect = " & WC_Data.GetBooleanSQLValue(obj.COMCAL_AllowEventSponsorSelect) & ", " & _
"COMCAL_AllowUsersToAcceptReg = " & WC_Data.GetBooleanSQLValue(obj.COMCAL_AllowUsersToAcceptReg) & ", " & _
"COMCAL_AllowUsersToSetRelLink = " & WC_Data.GetBooleanSQLValue(obj.COMCAL_AllowUsersToSetRelLink) & ", " & _
"COMCAL_SendUserEventApprovalEmail = " & WC_Data.GetBooleanSQLValue(obj.COMCAL_SendUserEventApprovalEmail) & ", " & _
"COMCAL_NotifyCalAdminOnSubmit = " & WC_Data.GetBooleanSQLValue(obj.COMCAL_NotifyCalAdminOnSubmit) & ", " & _
"COMCAL_SubmitLoginsForApproval = " & WC_Data.GetBooleanSQLValue(obj.COMCAL_SubmitLoginsForApproval) & ", " & _
"ECOM_AdminEmail = " & WC_Data.GetStringSQLValue(obj.ECOM_AdminEmail, 200) & ", " & _
"ECOM_AdminPhone = " & WC_Data.GetStringSQLValue(obj.ECOM_AdminPhone, 20) & ", " & _
"ECOM_InfoURL = " & WC_Data.GetStringSQLValue(obj.ECOM_InfoURL, 1073741823) & ", " & _
"ECOM_Password = " & WC_Data.GetStringSQLValue(obj.ECOM_Password, 50) & ", " & _
"ECOM_CCEmail = " & WC_Data.GetStringSQLValue(obj.ECOM_CCEmail, 200) & ", " & _
"ECOM_AllowMemberPricing = " & WC_Data.GetBooleanSQLValue(obj.ECOM_AllowMemberPricing) & ", " & _
"ECOM_AllowChangeQuantity = " & WC_Data.GetBooleanSQLValue(obj.ECOM_AllowChangeQuantity) & ", " & _
"ECOM_AllowCanadaShipping = " & WC_Data.GetBooleanSQLValue(obj.ECOM_AllowCanadaShipping) & ", " & _
"ECOM_AllowUSMBShipping = " & WC_Data.GetBooleanSQLValue(obj.ECOM_AllowUSMBShipping) & ", " & _
"ECOM_AcceptVisa = " & WC_Data.GetBooleanSQLValue(obj.ECOM_AcceptVisa) & ", " & _
"ECOM_AcceptMastercard = " & WC_Data.GetBooleanSQLValue(obj.ECOM_AcceptMastercard) & ", " & _
"ECOM_AcceptAmex = " & WC_Data.GetBooleanSQLValue(obj.ECOM_AcceptAmex) & ", " & _
"ECOM_AcceptJapaneseCC = " & WC_Data.GetBooleanSQLValue(obj.ECOM_AcceptJapaneseCC) & ", " & _
"ECOM_AcceptDiscover = " & WC_Data.GetBooleanSQLValue(obj.ECOM_AcceptDiscover) & ", " & _
"ECOM_StartOrderNumber = " & obj.ECOM_StartOrderNumber.ToString & ", " & _
"ECOM_SalesTax = " & obj.ECOM_SalesTax.ToString & ", " & _
"ECOM_DisplayFormat = " & obj.ECOM_DisplayFormat.ToString & ", " & _
"ECOM_TPNClientCode = " & WC_Data.GetStringSQLValue(obj.ECOM_TPNClientCode, 10) & ", " & _
"BC_AdminEmail = " & WC_Data.GetStringSQLValue(obj.BC_AdminEmail, 200) & ", " & _
"BC_AdminPhone = " & WC_Data.GetStringSQLValue(obj.BC_AdminPhone, 20) & ", " & _
"BC_InfoURL = " & WC_Data.GetStringSQLValue(obj.BC_InfoURL, 1073741823) & ", " & _
"BC_ModuleName = " & WC_Data.GetStringSQLValue(obj.BC_ModuleName, 50) & ", " & _
"BC_RequireApprovalOnSubmit = " & WC_Data.GetBooleanSQLValue(obj.BC_RequireApprovalOnSubmit) & ", " & _
"BC_RequireApprovalOnAllResponses = " & WC_Data.GetBooleanSQLValue(obj.BC_RequireApprovalOnAllResponses) & ", " & _
"BC_AllowDocUpload = " & WC_Data.GetBooleanSQLValue(obj.BC_AllowDocUpload) & ", " & _
"BC_CategoryFreeForm = " & WC_Data.GetBooleanSQLValue(obj.BC_CategoryFreeForm) & ", " & _
"BC_URL = " & WC_Data.GetStringSQLValue(obj.BC_URL, 1073741823) & ", " & _
"EMAIL_UnsubscribeEmail = " & WC_Data.GetStringSQLValue(obj.EMAIL_UnsubscribeEmail, 150) & ", " & _
"FD_EmailMessage = " & WC_Data.GetStringSQLValue(obj.FD_EmailMessage, 1073741823) & ", " & _
"FD_MemberEmailMessage = " & WC_Data.GetStringSQLValue(obj.FD_MemberEmailMessage, 1073741823) & ", " & _
"BANNER_EnableRandomRotate = " & WC_Data.GetBooleanSQLValue(obj.BANNER_EnableRandomRotate) & ", " & _
"DIR_ShowActualURL = " & WC_Data.GetBooleanSQLValue(obj.DIR_ShowActualURL) & ", " & _
"ECOM_EnableGlobalSH = " & WC_Data.GetBooleanSQLValue(obj.ECOM_EnableGlobalSH) & ", " & _
"ECOM_GlobalSHFormula = " & WC_Data.GetStringSQLValue(obj.ECOM_GlobalSHFormula, 4000) & ", " & _
"ECOM_GlobalSHItemNum = " & obj.ECOM_GlobalSHItemNum.ToString & " " & _
            "Where ID = " & obj.ID.ToString
            ' The data layer object is created here for this one command, as in Insert. With a
            ' caller connection it just executes on that connection.
            Dim genericDAL As WC_Data = Me.InitializeDataAccessLayer

            ' Same branching as Insert: a non-Nothing connection joins the caller's transaction,
            ' otherwise WC_Data runs the statement on its own.
            If TransactionConnection IsNot Nothing Then
                genericDAL.ExecuteUpdateCommand(strSQL, TransactionConnection, TransactionObject)
            Else
                genericDAL.ExecuteUpdateCommand(strSQL, Nothing, Nothing)
            End If

            ' Reached only if ExecuteUpdateCommand returns without throwing.
            genericDAL.Dispose()


        Catch ex As Exception
            ' The exception goes back to the caller unchanged in type, so Save can roll back the
            ' whole batch.
            Throw (ex)
        End Try
    End Sub

    ''' <summary>
    ''' Removes the row whose ID equals obj.ID. Only the ID property is read, so the rest of the
    ''' object may hold any values.
    ''' </summary>
    Public Sub Delete(obj As WC_WebSettings, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)
        Try
            Dim strSQL As String

            ' The key is the only part of the object in the statement. For obj.ID = 5 the text is
            ' Delete From WebSettings Where ID = 5. An ID with no matching row deletes nothing,
            ' and this method does not raise an error for it.
            strSQL = "Delete From WebSettings Where ID = " & obj.ID.ToString

            ' This WC_Data only executes the delete. Within Save, the connection and transaction
            ' still belong to Save's own WC_Data.
            Dim genericDAL As WC_Data = Me.InitializeDataAccessLayer

            ' Joins the caller's transaction when a connection is given, so the delete is undone
            ' if a later step in Save fails.
            If TransactionConnection IsNot Nothing Then
                genericDAL.ExecuteDeleteCommand(strSQL, TransactionConnection, TransactionObject)
            Else
                genericDAL.ExecuteDeleteCommand(strSQL, Nothing, Nothing)
            End If
            ' As in Insert and Update, this Dispose is skipped when the delete throws, because it
            ' sits inside the Try rather than a Finally.
            genericDAL.Dispose()

        Catch ex As Exception
            ' Lets the caller see the failure, which is what makes Save roll back.
            Throw (ex)
        End Try
    End Sub

    ''' <summary>
    '''Executes Insert, Update or Delete action of a collection of objects as single atomic transaction
    ''' </summary>
    ''' <param name="objCollection">Collection of objects</param>
    Public Sub Save(objCollection As List(Of WC_WebSettings))
        ' This WC_Data owns the connection and transaction for the whole batch. Insert, Update and
        ' Delete each make their own WC_Data but run their commands on this connection.
        Dim genericDAL As WC_Data = Me.InitializeDataAccessLayer

        ' The connection must be open before BeginTransaction, so the order of these two lines
        ' matters. If Open throws, the Try below has not started, so neither the rollback nor the
        ' Finally Dispose runs.
        genericDAL.Connection.Open()
        ' ReadUncommitted applies to reads made inside this transaction. It lets those reads see
        ' rows other sessions have not yet committed. Every statement in the loop runs under this
        ' one transaction, so either all of them commit or the rollback handles all of them.
        Dim Transaction As SqlTransaction = genericDAL.Connection.BeginTransaction(System.Data.IsolationLevel.ReadUncommitted)

        Try
            ' Objects are processed in list order. Inserts, updates and deletes are mixed
            ' according to each object's position, not grouped by kind.
            For Each obj As WC_WebSettings In objCollection
                ' An ID of 0 means the row does not exist yet, so the object is always treated as
                ' Added whatever state it held. For example, an object with ID 0 and state Removed
                ' is inserted, not deleted. An object with ID 0 and state Modified is also
                ' inserted.
                If obj.ID = 0 Then obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added

                ' Only Added, Modified and Removed cause SQL. Any other state, such as Unchanged,
                ' is skipped without touching the database.
                Select Case obj.ObjectCollectionState
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Added
                        ' Insert assigns obj.ID during the loop, before the commit. If a later
                        ' object fails and the batch rolls back, earlier objects keep those new
                        ' IDs in memory even though their rows were undone.
                        Insert(obj, genericDAL.Connection, Transaction)

                    Case WC_DataStructureBase.WC_ObjectCollectionState.Modified
                        ' Passing Save's connection and transaction makes this update part of the
                        ' batch rather than a separate commit.
                        Update(obj, genericDAL.Connection, Transaction)

                    Case WC_DataStructureBase.WC_ObjectCollectionState.Removed
                        ' Deletes use the same shared transaction, so a delete followed by a
                        ' failing insert in the same list is rolled back too.
                        Delete(obj, genericDAL.Connection, Transaction)
                End Select
            Next

            ' The commit happens once, after every object has been processed. Nothing is made
            ' permanent until the entire loop has finished without an exception.
            Transaction.Commit()
            ' States are reset only after a successful commit. For example, a list of one Added
            ' and one Modified object ends with both Unchanged, and a second Save call then issues
            ' no SQL for them. After a failure the loop is never reached, so the objects keep
            ' their states for a retry.
            For Each obj As WC_WebSettings In objCollection
                obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Unchanged
            Next

        Catch ex As Exception
            ' The transaction and the exception are handed to
            ' WC_SQLTransaction.RollBackTransaction. This Catch does not rethrow by itself.
            WC_SQLTransaction.RollBackTransaction(Transaction, ex)
        Finally
            ' Disposing in Finally releases the batch's data layer on success and on failure
            ' alike. The WC_Data instances inside Insert, Update and Delete are separate and are
            ' disposed there.
            genericDAL.Dispose()
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Returns a collection of objects
    ''' </summary>
    Public Function GetWebSettingsList(Optional ByVal ConnectionString As String = "") As List(Of WC_WebSettings)
        ' The list is created before any database work, so an empty WebSettings table gives back
        ' an empty list, not Nothing.
        Dim retObjCollection As New List(Of WC_WebSettings)

        ' Only this overload passes a connection string to the base class, so settings can be read
        ' from a database other than the default one.
        Dim genericDAL As WC_Data = Me.InitializeDataAccessLayer(ConnectionString)

        Try

            ' Top 1 means the result has at most one object. There is no Order By, so when the
            ' table holds several rows, the one returned is whichever the server yields first.
            Dim strSQL As String = "Select top 1 * From WebSettings "
            ' The query is plain text with no parameters, so CommandType.Text is passed and the
            ' parameter argument is Nothing.
            genericDAL.OpenDataReader(strSQL, CommandType.Text, Nothing)

            ' With Top 1 this loop runs at most once. It keeps the same shape as the ID-list
            ' overload.
            While genericDAL.DataReader.Read

                Dim obj As New WC_WebSettings

                ' Every column of the row is offered to the mapper, because the query selects all
                ' columns.
                MapDataReaderToObject(genericDAL.DataReader, obj)
                ' Called after mapping so the snapshot captures the loaded database values rather
                ' than the defaults of a new object.
                obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                retObjCollection.Add(obj)

            End While

            ' The reader is closed only on the success path. On an exception, control goes to
            ' Catch and then to the Finally Dispose.
            genericDAL.CloseDataReader()
        Catch ex As Exception
            Throw (ex)
        Finally
            ' Dispose runs whether the read succeeded or threw, so the data layer is released in
            ' both cases.
            genericDAL.Dispose()
        End Try

        ' At most one element, and none when the table is empty.
        Return retObjCollection

    End Function

    ''' <summary>
    ''' Returns a collection of objects
    ''' </summary>
    Public Function GetWebSettingsList(IDs As List(Of Integer)) As List(Of WC_WebSettings)
        ' Gives back one object per matching row. IDs with no row are left out, and no error is
        ' raised for them.
        Dim retObjCollection As New List(Of WC_WebSettings)

        ' Unlike the other overload, this one takes no connection string and always uses the base
        ' class default.
        Dim genericDAL As WC_Data = Me.InitializeDataAccessLayer

        Try

            ' The ID list is turned into text by WC_ListHelper.ConvertListToCommaSeperatedString
            ' and placed inside In (...). There is no Order By, so the list order follows the rows
            ' as the server returns them, not the order of the IDs passed in.
            Dim strSQL As String = "Select * From WebSettings Where ID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(IDs, False) & ")"

            ' The whole statement is sent as text with no command parameters.
            genericDAL.OpenDataReader(strSQL, CommandType.Text, Nothing)

            ' One object is built per returned row, each mapped and snapshotted the same way as in
            ' the single-row overload.
            While genericDAL.DataReader.Read

                Dim obj As New WC_WebSettings

                ' Select * supplies every column, so each property with a matching column is
                ' filled.
                MapDataReaderToObject(genericDAL.DataReader, obj)
                ' The snapshot is taken after mapping, so it reflects the database values.
                obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                retObjCollection.Add(obj)

            End While

            ' Closing the reader before Finally keeps the order the same as in the other overload:
            ' close, then dispose.
            genericDAL.CloseDataReader()
        Catch ex As Exception
            ' Read errors propagate to the caller after the Finally block has disposed the data
            ' layer.
            Throw (ex)
        Finally
            genericDAL.Dispose()
        End Try

        ' An empty list means no IDs matched.
        Return retObjCollection

    End Function

    ''' <summary>
    ''' Maps a IDataReader to a WC_WebSettings object
    ''' </summary>
    Public Sub MapDataReaderToObject(ByVal DataReader As SqlDataReader, ByVal obj As WC_WebSettings)
        ' Every property is guarded by a column check, so a query that returns only some columns
        ' leaves the other properties at their current values instead of failing. The same method
        ' serves Select * and narrower selects alike.
        If WC_Data.DataReaderHasColumn("ID", DataReader) = True Then
            ' ID is read here but never written by Insert or Update. It comes only from the
            ' database or from the value Insert returns.
            obj.ID = CType(WC_Data.GetDataReaderItemValue("ID", DataReader), Integer)
        End If
        If WC_Data.DataReaderHasColumn("SettingsType", DataReader) = True Then
            obj.SettingsType = CType(WC_Data.GetDataReaderItemValue("SettingsType", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("DIR_HighlightBoxColor", DataReader) = True Then
            obj.DIR_HighlightBoxColor = CType(WC_Data.GetDataReaderItemValue("DIR_HighlightBoxColor", DataReader), String)
        End If
        ' Integer columns are converted with CType. The result must fit in an Integer, or the
        ' conversion throws and the rest of the mapping does not run.
        If WC_Data.DataReaderHasColumn("DIR_Format", DataReader) = True Then
            obj.DIR_Format = CType(WC_Data.GetDataReaderItemValue("DIR_Format", DataReader), Integer)
        End If
        If WC_Data.DataReaderHasColumn("DIR_MessageFont", DataReader) = True Then
            obj.DIR_MessageFont = CType(WC_Data.GetDataReaderItemValue("DIR_MessageFont", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("DIR_IRReportCode", DataReader) = True Then
            obj.DIR_IRReportCode = CType(WC_Data.GetDataReaderItemValue("DIR_IRReportCode", DataReader), String)
        End If
        ' Long text columns are read as String. On the write side, Insert and Update pass these
        ' columns with the largest length argument used in this class.
        If WC_Data.DataReaderHasColumn("DIR_GenericAdBanner", DataReader) = True Then
            obj.DIR_GenericAdBanner = CType(WC_Data.GetDataReaderItemValue("DIR_GenericAdBanner", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("DIR_Border", DataReader) = True Then
            obj.DIR_Border = CType(WC_Data.GetDataReaderItemValue("DIR_Border", DataReader), Integer)
        End If
        If WC_Data.DataReaderHasColumn("DIR_EmailFooter", DataReader) = True Then
            obj.DIR_EmailFooter = CType(WC_Data.GetDataReaderItemValue("DIR_EmailFooter", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("DIR_MessagFontSize", DataReader) = True Then
            obj.DIR_MessagFontSize = CType(WC_Data.GetDataReaderItemValue("DIR_MessagFontSize", DataReader), Integer)
        End If
        If WC_Data.DataReaderHasColumn("DIR_ShowURL", DataReader) = True Then
            obj.DIR_ShowURL = CType(WC_Data.GetDataReaderItemValue("DIR_ShowURL", DataReader), Boolean)
        End If
        If WC_Data.DataReaderHasColumn("DIR_ShowMessage", DataReader) = True Then
            obj.DIR_ShowMessage = CType(WC_Data.GetDataReaderItemValue("DIR_ShowMessage", DataReader), Boolean)
        End If
        If WC_Data.DataReaderHasColumn("DIR_ShowEmail", DataReader) = True Then
            obj.DIR_ShowEmail = CType(WC_Data.GetDataReaderItemValue("DIR_ShowEmail", DataReader), Boolean)
        End If
        If WC_Data.DataReaderHasColumn("DIR_ShowFax", DataReader) = True Then
            obj.DIR_ShowFax = CType(WC_Data.GetDataReaderItemValue("DIR_ShowFax", DataReader), Boolean)
        End If
        If WC_Data.DataReaderHasColumn("DIR_ShowAllRep", DataReader) = True Then
            obj.DIR_ShowAllRep = CType(WC_Data.GetDataReaderItemValue("DIR_ShowAllRep", DataReader), Boolean)
        End If
        If WC_Data.DataReaderHasColumn("DIR_ShowRepPersonalEmail", DataReader) = True Then
            obj.DIR_ShowRepPersonalEmail = CType(WC_Data.GetDataReaderItemValue("DIR_ShowRepPersonalEmail", DataReader), Boolean)
        End If
        If WC_Data.DataReaderHasColumn("DIR_ShowMapLink", DataReader) = True Then
            obj.DIR_ShowMapLink = CType(WC_Data.GetDataReaderItemValue("DIR_ShowMapLink", DataReader), Boolean)
        End If
        If WC_Data.DataReaderHasColumn("DIR_ShowMemberSince", DataReader) = True Then
            obj.DIR_ShowMemberSince = CType(WC_Data.GetDataReaderItemValue("DIR_ShowMemberSince", DataReader), Boolean)
        End If
        If WC_Data.DataReaderHasColumn("DIR_ShowNewMemIconDays", DataReader) = True Then
            obj.DIR_ShowNewMemIconDays = CType(WC_Data.GetDataReaderItemValue("DIR_ShowNewMemIconDays", DataReader), Integer)
        End If
        If WC_Data.DataReaderHasColumn("DIR_RotateMembers", DataReader) = True Then
            obj.DIR_RotateMembers = CType(WC_Data.GetDataReaderItemValue("DIR_RotateMembers", DataReader), Boolean)
        End If
        If WC_Data.DataReaderHasColumn("DIR_ShowPhone", DataReader) = True Then
            obj.DIR_ShowPhone = CType(WC_Data.GetDataReaderItemValue("DIR_ShowPhone", DataReader), Boolean)
        End If
        If WC_Data.DataReaderHasColumn("DIR_ShowPhone2", DataReader) = True Then
            obj.DIR_ShowPhone2 = CType(WC_Data.GetDataReaderItemValue("DIR_ShowPhone2", DataReader), Boolean)
        End If
        If WC_Data.DataReaderHasColumn("DIR_ShowAllCategories", DataReader) = True Then
            obj.DIR_ShowAllCategories = CType(WC_Data.GetDataReaderItemValue("DIR_ShowAllCategories", DataReader), Boolean)
        End If
        If WC_Data.DataReaderHasColumn("DIR_ShowMainRepOnly", DataReader) = True Then
            obj.DIR_ShowMainRepOnly = CType(WC_Data.GetDataReaderItemValue("DIR_ShowMainRepOnly", DataReader), Boolean)
        End If
        If WC_Data.DataReaderHasColumn("DIR_HyperlinkMainRepEmail", DataReader) = True Then
            obj.DIR_HyperlinkMainRepEmail = CType(WC_Data.GetDataReaderItemValue("DIR_HyperlinkMainRepEmail", DataReader), Boolean)
        End If
        If WC_Data.DataReaderHasColumn("DIR_NewForDays", DataReader) = True Then
            obj.DIR_NewForDays = CType(WC_Data.GetDataReaderItemValue("DIR_NewForDays", DataReader), Integer)
        End If
        If WC_Data.DataReaderHasColumn("DIR_NewIconURL", DataReader) = True Then
            obj.DIR_NewIconURL = CType(WC_Data.GetDataReaderItemValue("DIR_NewIconURL", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("DIR_NewIconImageName", DataReader) = True Then
            obj.DIR_NewIconImageName = CType(WC_Data.GetDataReaderItemValue("DIR_NewIconImageName", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("DIR_EmailImage", DataReader) = True Then
            obj.DIR_EmailImage = CType(WC_Data.GetDataReaderItemValue("DIR_EmailImage", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("DIR_MemberWebSiteTarget", DataReader) = True Then
            obj.DIR_MemberWebSiteTarget = CType(WC_Data.GetDataReaderItemValue("DIR_MemberWebSiteTarget", DataReader), Boolean)
        End If
        If WC_Data.DataReaderHasColumn("DIR_MapImage", DataReader) = True Then
            obj.DIR_MapImage = CType(WC_Data.GetDataReaderItemValue("DIR_MapImage", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("DIR_MapFormat", DataReader) = True Then
            obj.DIR_MapFormat = CType(WC_Data.GetDataReaderItemValue("DIR_MapFormat", DataReader), Integer)
        End If
        If WC_Data.DataReaderHasColumn("DIR_MapFormatLegacyCode", DataReader) = True Then
            obj.DIR_MapFormatLegacyCode = CType(WC_Data.GetDataReaderItemValue("DIR_MapFormatLegacyCode", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("DIR_MinReferralsForReport", DataReader) = True Then
            obj.DIR_MinReferralsForReport = CType(WC_Data.GetDataReaderItemValue("DIR_MinReferralsForReport", DataReader), Integer)
        End If
        If WC_Data.DataReaderHasColumn("DIR_DefaultReferralReportDays", DataReader) = True Then
            obj.DIR_DefaultReferralReportDays = CType(WC_Data.GetDataReaderItemValue("DIR_DefaultReferralReportDays", DataReader), Integer)
        End If
        If WC_Data.DataReaderHasColumn("DIR_EmailForm", DataReader) = True Then
            obj.DIR_EmailForm = CType(WC_Data.GetDataReaderItemValue("DIR_EmailForm", DataReader), Boolean)
        End If
        If WC_Data.DataReaderHasColumn("DIR_IncludeListingDescrInSearch", DataReader) = True Then
            obj.DIR_IncludeListingDescrInSearch = CType(WC_Data.GetDataReaderItemValue("DIR_IncludeListingDescrInSearch", DataReader), Boolean)
        End If
        If WC_Data.DataReaderHasColumn("DIR_AllowAnyActiveListingInDirectory", DataReader) = True Then
            obj.DIR_AllowAnyActiveListingInDirectory = CType(WC_Data.GetDataReaderItemValue("DIR_AllowAnyActiveListingInDirectory", DataReader), Boolean)
        End If
        If WC_Data.DataReaderHasColumn("DIR_IncludeBusinessListingInCategoryKeywordSearch", DataReader) = True Then
            obj.DIR_IncludeBusinessListingInCategoryKeywordSearch = CType(WC_Data.GetDataReaderItemValue("DIR_IncludeBusinessListingInCategoryKeywordSearch", DataReader), Boolean)
        End If
        If WC_Data.DataReaderHasColumn("MO_AdminEmail", DataReader) = True Then
            obj.MO_AdminEmail = CType(WC_Data.GetDataReaderItemValue("MO_AdminEmail", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("MO_AdminPhone", DataReader) = True Then
            obj.MO_AdminPhone = CType(WC_Data.GetDataReaderItemValue("MO_AdminPhone", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("MO_InfoURL", DataReader) = True Then
            obj.MO_InfoURL = CType(WC_Data.GetDataReaderItemValue("MO_InfoURL", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("MO_PaymentNotifyEmail", DataReader) = True Then
            obj.MO_PaymentNotifyEmail = CType(WC_Data.GetDataReaderItemValue("MO_PaymentNotifyEmail", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("MO_LogoURLGoodMembers", DataReader) = True Then
            obj.MO_LogoURLGoodMembers = CType(WC_Data.GetDataReaderItemValue("MO_LogoURLGoodMembers", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("MO_LogoURLBadMembers", DataReader) = True Then
            obj.MO_LogoURLBadMembers = CType(WC_Data.GetDataReaderItemValue("MO_LogoURLBadMembers", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("MO_KeepLoginCookieDays", DataReader) = True Then
            obj.MO_KeepLoginCookieDays = CType(WC_Data.GetDataReaderItemValue("MO_KeepLoginCookieDays", DataReader), Integer)
        End If
        If WC_Data.DataReaderHasColumn("MO_EnableWhosWho", DataReader) = True Then
            obj.MO_EnableWhosWho = CType(WC_Data.GetDataReaderItemValue("MO_EnableWhosWho", DataReader), Boolean)
        End If
        If WC_Data.DataReaderHasColumn("MO_EnableMOCalendar", DataReader) = True Then
            obj.MO_EnableMOCalendar = CType(WC_Data.GetDataReaderItemValue("MO_EnableMOCalendar", DataReader), Boolean)
        End If
        If WC_Data.DataReaderHasColumn("MO_EnableNews", DataReader) = True Then
            obj.MO_EnableNews = CType(WC_Data.GetDataReaderItemValue("MO_EnableNews", DataReader), Boolean)
        End If
        If WC_Data.DataReaderHasColumn("MO_AllowProfileUpdate", DataReader) = True Then
            obj.MO_AllowProfileUpdate = CType(WC_Data.GetDataReaderItemValue("MO_AllowProfileUpdate", DataReader), Boolean)
        End If
        If WC_Data.DataReaderHasColumn("MO_AllowCouponUpdate", DataReader) = True Then
            obj.MO_AllowCouponUpdate = CType(WC_Data.GetDataReaderItemValue("MO_AllowCouponUpdate", DataReader), Boolean)
        End If
        If WC_Data.DataReaderHasColumn("MO_AllowDuesPayOnline", DataReader) = True Then
            obj.MO_AllowDuesPayOnline = CType(WC_Data.GetDataReaderItemValue("MO_AllowDuesPayOnline", DataReader), Boolean)
        End If
        If WC_Data.DataReaderHasColumn("MO_PortalMessage", DataReader) = True Then
            obj.MO_PortalMessage = CType(WC_Data.GetDataReaderItemValue("MO_PortalMessage", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("CPN_ModuleName", DataReader) = True Then
            obj.CPN_ModuleName = CType(WC_Data.GetDataReaderItemValue("CPN_ModuleName", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("CPN_AdminEmail", DataReader) = True Then
            obj.CPN_AdminEmail = CType(WC_Data.GetDataReaderItemValue("CPN_AdminEmail", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("CPN_AdminPhone", DataReader) = True Then
            obj.CPN_AdminPhone = CType(WC_Data.GetDataReaderItemValue("CPN_AdminPhone", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("CPN_InfoURL", DataReader) = True Then
            obj.CPN_InfoURL = CType(WC_Data.GetDataReaderItemValue("CPN_InfoURL", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("CPN_ApprovalRequired", DataReader) = True Then
            obj.CPN_ApprovalRequired = CType(WC_Data.GetDataReaderItemValue("CPN_ApprovalRequired", DataReader), Boolean)
        End If
        If WC_Data.DataReaderHasColumn("CPN_Icon", DataReader) = True Then
            obj.CPN_Icon = CType(WC_Data.GetDataReaderItemValue("CPN_Icon", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("CPN_ShowCategory", DataReader) = True Then
            obj.CPN_ShowCategory = CType(WC_Data.GetDataReaderItemValue("CPN_ShowCategory", DataReader), Boolean)
        End If
        If WC_Data.DataReaderHasColumn("COMCAL_AdminEmail", DataReader) = True Then
            obj.COMCAL_AdminEmail = CType(WC_Data.GetDataReaderItemValue("COMCAL_AdminEmail", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("COMCAL_AdminPhone", DataReader) = True Then
            obj.COMCAL_AdminPhone = CType(WC_Data.GetDataReaderItemValue("COMCAL_AdminPhone", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("COMCAL_InfoURL", DataReader) = True Then
            obj.COMCAL_InfoURL = CType(WC_Data.GetDataReaderItemValue("COMCAL_InfoURL", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("COMCAL_AllowEventCategorySelect", DataReader) = True Then
            obj.COMCAL_AllowEventCategorySelect = CType(WC_Data.GetDataReaderItemValue("COMCAL_AllowEventCategorySelect", DataReader), Boolean)
        End If
        If WC_Data.DataReaderHasColumn("COMCAL_AllowEventSponsorSelect", DataReader) = True Then
            obj.COMCAL_AllowEventSponsorSelect = CType(WC_Data.GetDataReaderItemValue("COMCAL_AllowEventSponsorSelect", DataReader), Boolean)
        End If
        If WC_Data.DataReaderHasColumn("COMCAL_AllowUsersToAcceptReg", DataReader) = True Then
            obj.COMCAL_AllowUsersToAcceptReg = CType(WC_Data.GetDataReaderItemValue("COMCAL_AllowUsersToAcceptReg", DataReader), Boolean)
        End If
        If WC_Data.DataReaderHasColumn("COMCAL_AllowUsersToSetRelLink", DataReader) = True Then
            obj.COMCAL_AllowUsersToSetRelLink = CType(WC_Data.GetDataReaderItemValue("COMCAL_AllowUsersToSetRelLink", DataReader), Boolean)
        End If
        If WC_Data.DataReaderHasColumn("COMCAL_SendUserEventApprovalEmail", DataReader) = True Then
            obj.COMCAL_SendUserEventApprovalEmail = CType(WC_Data.GetDataReaderItemValue("COMCAL_SendUserEventApprovalEmail", DataReader), Boolean)
        End If
        If WC_Data.DataReaderHasColumn("COMCAL_NotifyCalAdminOnSubmit", DataReader) = True Then
            obj.COMCAL_NotifyCalAdminOnSubmit = CType(WC_Data.GetDataReaderItemValue("COMCAL_NotifyCalAdminOnSubmit", DataReader), Boolean)
        End If
        If WC_Data.DataReaderHasColumn("COMCAL_SubmitLoginsForApproval", DataReader) = True Then
            obj.COMCAL_SubmitLoginsForApproval = CType(WC_Data.GetDataReaderItemValue("COMCAL_SubmitLoginsForApproval", DataReader), Boolean)
        End If
        If WC_Data.DataReaderHasColumn("ECOM_AdminEmail", DataReader) = True Then
            obj.ECOM_AdminEmail = CType(WC_Data.GetDataReaderItemValue("ECOM_AdminEmail", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("ECOM_AdminPhone", DataReader) = True Then
            obj.ECOM_AdminPhone = CType(WC_Data.GetDataReaderItemValue("ECOM_AdminPhone", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("ECOM_InfoURL", DataReader) = True Then
            obj.ECOM_InfoURL = CType(WC_Data.GetDataReaderItemValue("ECOM_InfoURL", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("ECOM_Password", DataReader) = True Then
            obj.ECOM_Password = CType(WC_Data.GetDataReaderItemValue("ECOM_Password", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("ECOM_CCEmail", DataReader) = True Then
            obj.ECOM_CCEmail = CType(WC_Data.GetDataReaderItemValue("ECOM_CCEmail", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("ECOM_AllowMemberPricing", DataReader) = True Then
            obj.ECOM_AllowMemberPricing = CType(WC_Data.GetDataReaderItemValue("ECOM_AllowMemberPricing", DataReader), Boolean)
        End If
        If WC_Data.DataReaderHasColumn("ECOM_AllowChangeQuantity", DataReader) = True Then
            obj.ECOM_AllowChangeQuantity = CType(WC_Data.GetDataReaderItemValue("ECOM_AllowChangeQuantity", DataReader), Boolean)
        End If
        If WC_Data.DataReaderHasColumn("ECOM_AllowCanadaShipping", DataReader) = True Then
            obj.ECOM_AllowCanadaShipping = CType(WC_Data.GetDataReaderItemValue("ECOM_AllowCanadaShipping", DataReader), Boolean)
        End If
        If WC_Data.DataReaderHasColumn("ECOM_AllowUSMBShipping", DataReader) = True Then
            obj.ECOM_AllowUSMBShipping = CType(WC_Data.GetDataReaderItemValue("ECOM_AllowUSMBShipping", DataReader), Boolean)
        End If
        If WC_Data.DataReaderHasColumn("ECOM_AcceptVisa", DataReader) = True Then
            obj.ECOM_AcceptVisa = CType(WC_Data.GetDataReaderItemValue("ECOM_AcceptVisa", DataReader), Boolean)
        End If
        If WC_Data.DataReaderHasColumn("ECOM_AcceptMastercard", DataReader) = True Then
            obj.ECOM_AcceptMastercard = CType(WC_Data.GetDataReaderItemValue("ECOM_AcceptMastercard", DataReader), Boolean)
        End If
        If WC_Data.DataReaderHasColumn("ECOM_AcceptAmex", DataReader) = True Then
            obj.ECOM_AcceptAmex = CType(WC_Data.GetDataReaderItemValue("ECOM_AcceptAmex", DataReader), Boolean)
        End If
        If WC_Data.DataReaderHasColumn("ECOM_AcceptJapaneseCC", DataReader) = True Then
            obj.ECOM_AcceptJapaneseCC = CType(WC_Data.GetDataReaderItemValue("ECOM_AcceptJapaneseCC", DataReader), Boolean)
        End If
        If WC_Data.DataReaderHasColumn("ECOM_AcceptDiscover", DataReader) = True Then
            obj.ECOM_AcceptDiscover = CType(WC_Data.GetDataReaderItemValue("ECOM_AcceptDiscover", DataReader), Boolean)
        End If
        If WC_Data.DataReaderHasColumn("ECOM_StartOrderNumber", DataReader) = True Then
            obj.ECOM_StartOrderNumber = CType(WC_Data.GetDataReaderItemValue("ECOM_StartOrderNumber", DataReader), Integer)
        End If
        If WC_Data.DataReaderHasColumn("ECOM_SalesTax", DataReader) = True Then
            ' ECOM_SalesTax is converted to Decimal here. Insert and Update write it back with
            ' Decimal.ToString.
            obj.ECOM_SalesTax = CType(WC_Data.GetDataReaderItemValue("ECOM_SalesTax", DataReader), Decimal)
        End If
        If WC_Data.DataReaderHasColumn("ECOM_DisplayFormat", DataReader) = True Then
            ' ECOM_DisplayFormat is converted to Byte, so a stored value outside 0 to 255 makes
            ' this CType throw.
            obj.ECOM_DisplayFormat = CType(WC_Data.GetDataReaderItemValue("ECOM_DisplayFormat", DataReader), Byte)
        End If
        If WC_Data.DataReaderHasColumn("ECOM_TPNClientCode", DataReader) = True Then
            obj.ECOM_TPNClientCode = CType(WC_Data.GetDataReaderItemValue("ECOM_TPNClientCode", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("BC_AdminEmail", DataReader) = True Then
            obj.BC_AdminEmail = CType(WC_Data.GetDataReaderItemValue("BC_AdminEmail", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("BC_AdminPhone", DataReader) = True Then
            obj.BC_AdminPhone = CType(WC_Data.GetDataReaderItemValue("BC_AdminPhone", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("BC_InfoURL", DataReader) = True Then
            obj.BC_InfoURL = CType(WC_Data.GetDataReaderItemValue("BC_InfoURL", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("BC_ModuleName", DataReader) = True Then
            obj.BC_ModuleName = CType(WC_Data.GetDataReaderItemValue("BC_ModuleName", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("BC_RequireApprovalOnSubmit", DataReader) = True Then
            obj.BC_RequireApprovalOnSubmit = CType(WC_Data.GetDataReaderItemValue("BC_RequireApprovalOnSubmit", DataReader), Boolean)
        End If
        If WC_Data.DataReaderHasColumn("BC_RequireApprovalOnAllResponses", DataReader) = True Then
            obj.BC_RequireApprovalOnAllResponses = CType(WC_Data.GetDataReaderItemValue("BC_RequireApprovalOnAllResponses", DataReader), Boolean)
        End If
        If WC_Data.DataReaderHasColumn("BC_AllowDocUpload", DataReader) = True Then
            obj.BC_AllowDocUpload = CType(WC_Data.GetDataReaderItemValue("BC_AllowDocUpload", DataReader), Boolean)
        End If
        If WC_Data.DataReaderHasColumn("BC_CategoryFreeForm", DataReader) = True Then
            obj.BC_CategoryFreeForm = CType(WC_Data.GetDataReaderItemValue("BC_CategoryFreeForm", DataReader), Boolean)
        End If
        If WC_Data.DataReaderHasColumn("BC_URL", DataReader) = True Then
            obj.BC_URL = CType(WC_Data.GetDataReaderItemValue("BC_URL", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("EMAIL_UnsubscribeEmail", DataReader) = True Then
            obj.EMAIL_UnsubscribeEmail = CType(WC_Data.GetDataReaderItemValue("EMAIL_UnsubscribeEmail", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("FD_EmailMessage", DataReader) = True Then
            obj.FD_EmailMessage = CType(WC_Data.GetDataReaderItemValue("FD_EmailMessage", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("FD_MemberEmailMessage", DataReader) = True Then
            obj.FD_MemberEmailMessage = CType(WC_Data.GetDataReaderItemValue("FD_MemberEmailMessage", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("BANNER_EnableRandomRotate", DataReader) = True Then
            obj.BANNER_EnableRandomRotate = CType(WC_Data.GetDataReaderItemValue("BANNER_EnableRandomRotate", DataReader), Boolean)
        End If
        If WC_Data.DataReaderHasColumn("DIR_ShowActualURL", DataReader) = True Then
            obj.DIR_ShowActualURL = CType(WC_Data.GetDataReaderItemValue("DIR_ShowActualURL", DataReader), Boolean)
        End If
        If WC_Data.DataReaderHasColumn("ECOM_EnableGlobalSH", DataReader) = True Then
            obj.ECOM_EnableGlobalSH = CType(WC_Data.GetDataReaderItemValue("ECOM_EnableGlobalSH", DataReader), Boolean)
        End If
        If WC_Data.DataReaderHasColumn("ECOM_GlobalSHFormula", DataReader) = True Then
            ' Read with no length handling. On writes, both Update and UpdateGlobalSHValues pass
            ' this column with a length argument of 4000.
            obj.ECOM_GlobalSHFormula = CType(WC_Data.GetDataReaderItemValue("ECOM_GlobalSHFormula", DataReader), String)
        End If
        ' Insert and Update never write this column. Within this class, only
        ' UpdateAdvancedDetailPage changes it, so a value set on the object reaches the database
        ' only through that method.
        If WC_Data.DataReaderHasColumn("ECOM_EnableAdvancedDetailPage", DataReader) = True Then
            obj.ECOM_EnableAdvancedDetailPage = CType(WC_Data.GetDataReaderItemValue("ECOM_EnableAdvancedDetailPage", DataReader), Boolean)
        End If
        ' Like ECOM_EnableAdvancedDetailPage, this column is filled on read but is not in the
        ' Insert or Update column lists. No method here writes it.
        If WC_Data.DataReaderHasColumn("MO_DisableTransactionHistory", DataReader) = True Then
            obj.MO_DisableTransactionHistory = CType(WC_Data.GetDataReaderItemValue("MO_DisableTransactionHistory", DataReader), Boolean)
        End If
        ' Mapped last, although it sits beside ECOM_GlobalSHFormula in the write statements. The
        ' order of these blocks does not matter, because each reads its column by name.
        If WC_Data.DataReaderHasColumn("ECOM_GlobalSHItemNum", DataReader) = True Then
            obj.ECOM_GlobalSHItemNum = CType(WC_Data.GetDataReaderItemValue("ECOM_GlobalSHItemNum", DataReader), Integer)
        End If

    End Sub

    ''' <summary>
    ''' Changes only the three global shipping-and-handling columns of one row and leaves all other
    ''' settings untouched. The row ID is the third argument, between the formula and the item
    ''' number, so callers must keep the positions straight. There is no transaction parameter, so
    ''' the update always runs on its own.
    ''' </summary>
    Public Sub UpdateGlobalSHValues(EnableGlobalSH As Boolean, GlobalSHFormula As String, ID As Integer, GlobalSHItemNum As Integer)
        Try
            Dim strSQL As String
            ' These three assignments match the last three entries of the full Update. The formula
            ' uses the same 4000 length argument, so both write paths treat the column alike. A
            ' nonexistent ID matches no row, and no error is raised for it.
            strSQL = "Update WebSettings Set " & _
                    "ECOM_EnableGlobalSH = " & WC_Data.GetBooleanSQLValue(EnableGlobalSH) & ", " & _
                    "ECOM_GlobalSHFormula = " & WC_Data.GetStringSQLValue(GlobalSHFormula, 4000) & ", " & _
                    "ECOM_GlobalSHItemNum = " & GlobalSHItemNum.ToString & " " & _
                    "Where ID = " & ID.ToString

            ' A fresh data layer is used for this single statement.
            Dim genericDAL As WC_Data = Me.InitializeDataAccessLayer

            ' Nothing is passed for both connection and transaction, so WC_Data runs the statement
            ' outside any caller's transaction.
            genericDAL.ExecuteUpdateCommand(strSQL, Nothing, Nothing)

            ' Reached only when the update succeeds.
            genericDAL.Dispose()


        Catch ex As Exception
            ' Passes the failure back to the caller unchanged in type.
            Throw (ex)
        End Try
    End Sub

    ''' <summary>
    ''' Sets ECOM_EnableAdvancedDetailPage for the row with the given ID. This is the only method in
    ''' this class that writes that column.
    ''' </summary>
    Public Sub UpdateAdvancedDetailPage(ECOM_EnableAdvancedDetailPage As Boolean, ID As Integer)
        Try
            Dim strSQL As String
            ' One column and one key. For example, True and ID 3 give an update of
            ' ECOM_EnableAdvancedDetailPage to the boolean text from GetBooleanSQLValue, where ID
            ' equals 3.
            strSQL = "Update WebSettings Set ECOM_EnableAdvancedDetailPage = " & WC_Data.GetBooleanSQLValue(ECOM_EnableAdvancedDetailPage) & " Where ID = " & ID.ToString

            ' A new data layer is created for this one statement.
            Dim genericDAL As WC_Data = Me.InitializeDataAccessLayer

            ' Runs on its own connection handling with no transaction, like UpdateGlobalSHValues.
            genericDAL.ExecuteUpdateCommand(strSQL, Nothing, Nothing)

            ' Disposal happens only after a successful update.
            genericDAL.Dispose()


        Catch ex As Exception
            ' Any failure reaches the caller.
            Throw (ex)
        End Try
    End Sub
End Class
