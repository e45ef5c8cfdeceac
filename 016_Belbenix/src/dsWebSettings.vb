' Defines the columns, key and length rules of a settings table inside a typed DataSet, with
' flags, numbers and text for the directory, member portal, coupon, community calendar,
' e-commerce, bulletin, email and banner features. InitClass builds the columns and then applies
' the key and string-length rules. The row-factory overrides make every row the table creates a
' WebSettingsRow, so the typed accessors and typed event arguments can cast without checks.
' GetTypedTableSchema describes the table for XML serialization and adds the dataset's schema to
' the caller's schema set only when an identical copy is not already there.
Imports Belbenix.dsWebSettings
Imports System.Xml.Schema
Imports System.IO
Imports System.Xml

Partial Public Class dsWebSettings
    Inherits DataSet

    Partial Public Class WebSettingsDataTable
        Inherits TypedTableBase(Of WebSettingsRow)


        ''' <summary>
        ''' Builds the schema in two passes: first every column is created and added, then the key
        ''' and per-column limits are applied. The first pass must finish before the second, because
        ''' the second pass refers to the column fields the first pass assigns. The order of the
        ''' Columns.Add calls fixes each column's ordinal, which in turn fixes the order of
        ''' ItemArray values and of elements in written XML. Reordering these calls changes
        ''' positional access for any code that reads values by index.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Private Sub InitClass()
            ' MappingType.Element makes each value serialize as a child element of the row's XML
            ' element rather than as an attribute; every column in this method uses the same
            ' mapping. Columns.Add throws DuplicateNameException if two columns share a name, so a
            ' new setting needs a name unused in this list.
            Me.columnID = New DataColumn("ID", GetType(Integer), Nothing, MappingType.Element)
            Me.Columns.Add(Me.columnID)
            ' Non-key columns keep the default AllowDBNull of True, so a freshly created row holds
            ' DBNull in each of them until a value is assigned. Code that reads the flags or
            ' numbers therefore has to handle DBNull as well as False or zero.
            Me.columnSettingsType = New DataColumn("SettingsType", GetType(String), Nothing, MappingType.Element)
            Me.Columns.Add(Me.columnSettingsType)
            Me.columnDIR_HighlightBoxColor = New DataColumn("DIR_HighlightBoxColor", GetType(String), Nothing, MappingType.Element)
            Me.Columns.Add(Me.columnDIR_HighlightBoxColor)
            Me.columnDIR_Format = New DataColumn("DIR_Format", GetType(Integer), Nothing, MappingType.Element)
            Me.Columns.Add(Me.columnDIR_Format)
            Me.columnDIR_MessageFont = New DataColumn("DIR_MessageFont", GetType(String), Nothing, MappingType.Element)
            Me.Columns.Add(Me.columnDIR_MessageFont)
            Me.columnDIR_IRReportCode = New DataColumn("DIR_IRReportCode", GetType(String), Nothing, MappingType.Element)
            Me.Columns.Add(Me.columnDIR_IRReportCode)
            Me.columnDIR_GenericAdBanner = New DataColumn("DIR_GenericAdBanner", GetType(String), Nothing, MappingType.Element)
            Me.Columns.Add(Me.columnDIR_GenericAdBanner)
            Me.columnDIR_Border = New DataColumn("DIR_Border", GetType(Integer), Nothing, MappingType.Element)
            Me.Columns.Add(Me.columnDIR_Border)
            Me.columnDIR_EmailFooter = New DataColumn("DIR_EmailFooter", GetType(String), Nothing, MappingType.Element)
            Me.Columns.Add(Me.columnDIR_EmailFooter)
            Me.columnDIR_MessagFontSize = New DataColumn("DIR_MessagFontSize", GetType(Integer), Nothing, MappingType.Element)
            Me.Columns.Add(Me.columnDIR_MessagFontSize)
            Me.columnDIRShowURL = New DataColumn("DIRShowURL", GetType(Boolean), Nothing, MappingType.Element)
            Me.Columns.Add(Me.columnDIRShowURL)
            Me.columnDIRShowMessage = New DataColumn("DIRShowMessage", GetType(Boolean), Nothing, MappingType.Element)
            Me.Columns.Add(Me.columnDIRShowMessage)
            Me.columnDIRShowEmail = New DataColumn("DIRShowEmail", GetType(Boolean), Nothing, MappingType.Element)
            Me.Columns.Add(Me.columnDIRShowEmail)
            Me.columnDIRShowFax = New DataColumn("DIRShowFax", GetType(Boolean), Nothing, MappingType.Element)
            Me.Columns.Add(Me.columnDIRShowFax)
            Me.columnDIRShowAllRep = New DataColumn("DIRShowAllRep", GetType(Boolean), Nothing, MappingType.Element)
            Me.Columns.Add(Me.columnDIRShowAllRep)
            Me.columnDIRShowRepPersonalEmail = New DataColumn("DIRShowRepPersonalEmail", GetType(Boolean), Nothing, MappingType.Element)
            Me.Columns.Add(Me.columnDIRShowRepPersonalEmail)
            Me.columnDIRShowMapLink = New DataColumn("DIRShowMapLink", GetType(Boolean), Nothing, MappingType.Element)
            Me.Columns.Add(Me.columnDIRShowMapLink)
            Me.columnDIRShowMemberSince = New DataColumn("DIRShowMemberSince", GetType(Boolean), Nothing, MappingType.Element)
            Me.Columns.Add(Me.columnDIRShowMemberSince)
            Me.columnDIRShowNewMemIconDays = New DataColumn("DIRShowNewMemIconDays", GetType(Integer), Nothing, MappingType.Element)
            Me.Columns.Add(Me.columnDIRShowNewMemIconDays)
            Me.columnDIR_RotateMembers = New DataColumn("DIR_RotateMembers", GetType(Boolean), Nothing, MappingType.Element)
            Me.Columns.Add(Me.columnDIR_RotateMembers)
            Me.columnDIRShowPhone = New DataColumn("DIRShowPhone", GetType(Boolean), Nothing, MappingType.Element)
            Me.Columns.Add(Me.columnDIRShowPhone)
            Me.columnDIRShowPhone2 = New DataColumn("DIRShowPhone2", GetType(Boolean), Nothing, MappingType.Element)
            Me.Columns.Add(Me.columnDIRShowPhone2)
            Me.columnDIRShowAllCategories = New DataColumn("DIRShowAllCategories", GetType(Boolean), Nothing, MappingType.Element)
            Me.Columns.Add(Me.columnDIRShowAllCategories)
            Me.columnDIRShowMainRepOnly = New DataColumn("DIRShowMainRepOnly", GetType(Boolean), Nothing, MappingType.Element)
            Me.Columns.Add(Me.columnDIRShowMainRepOnly)
            Me.columnDIR_HyperlinkMainRepEmail = New DataColumn("DIR_HyperlinkMainRepEmail", GetType(Boolean), Nothing, MappingType.Element)
            Me.Columns.Add(Me.columnDIR_HyperlinkMainRepEmail)
            Me.columnDIR_NewForDays = New DataColumn("DIR_NewForDays", GetType(Integer), Nothing, MappingType.Element)
            Me.Columns.Add(Me.columnDIR_NewForDays)
            Me.columnDIR_NewIconURL = New DataColumn("DIR_NewIconURL", GetType(String), Nothing, MappingType.Element)
            Me.Columns.Add(Me.columnDIR_NewIconURL)
            Me.columnDIR_NewIconImageName = New DataColumn("DIR_NewIconImageName", GetType(String), Nothing, MappingType.Element)
            Me.Columns.Add(Me.columnDIR_NewIconImageName)
            Me.columnDIR_MemberWebSiteTarget = New DataColumn("DIR_MemberWebSiteTarget", GetType(Boolean), Nothing, MappingType.Element)
            Me.Columns.Add(Me.columnDIR_MemberWebSiteTarget)
            Me.columnDIR_MapImage = New DataColumn("DIR_MapImage", GetType(String), Nothing, MappingType.Element)
            Me.Columns.Add(Me.columnDIR_MapImage)
            Me.columnDIR_MapFormat = New DataColumn("DIR_MapFormat", GetType(Integer), Nothing, MappingType.Element)
            Me.Columns.Add(Me.columnDIR_MapFormat)
            Me.columnDIR_MapFormatLegacyCode = New DataColumn("DIR_MapFormatLegacyCode", GetType(String), Nothing, MappingType.Element)
            Me.Columns.Add(Me.columnDIR_MapFormatLegacyCode)
            Me.columnDIR_MinReferralsForReport = New DataColumn("DIR_MinReferralsForReport", GetType(Integer), Nothing, MappingType.Element)
            Me.Columns.Add(Me.columnDIR_MinReferralsForReport)
            Me.columnDIR_DefaultReferralReportDays = New DataColumn("DIR_DefaultReferralReportDays", GetType(Integer), Nothing, MappingType.Element)
            Me.Columns.Add(Me.columnDIR_DefaultReferralReportDays)
            Me.columnMO_AdminEmail = New DataColumn("MO_AdminEmail", GetType(String), Nothing, MappingType.Element)
            Me.Columns.Add(Me.columnMO_AdminEmail)
            Me.columnMO_AdminPhone = New DataColumn("MO_AdminPhone", GetType(String), Nothing, MappingType.Element)
            Me.Columns.Add(Me.columnMO_AdminPhone)
            Me.columnMO_InfoURL = New DataColumn("MO_InfoURL", GetType(String), Nothing, MappingType.Element)
            Me.Columns.Add(Me.columnMO_InfoURL)
            Me.columnMO_PaymentNotifyEmail = New DataColumn("MO_PaymentNotifyEmail", GetType(String), Nothing, MappingType.Element)
            Me.Columns.Add(Me.columnMO_PaymentNotifyEmail)
            Me.columnMO_LogoURLGoodMembers = New DataColumn("MO_LogoURLGoodMembers", GetType(String), Nothing, MappingType.Element)
            Me.Columns.Add(Me.columnMO_LogoURLGoodMembers)
            Me.columnMO_LogoURLBadMembers = New DataColumn("MO_LogoURLBadMembers", GetType(String), Nothing, MappingType.Element)
            Me.Columns.Add(Me.columnMO_LogoURLBadMembers)
            Me.columnMO_KeepLoginCookieDays = New DataColumn("MO_KeepLoginCookieDays", GetType(Integer), Nothing, MappingType.Element)
            Me.Columns.Add(Me.columnMO_KeepLoginCookieDays)
            Me.columnMO_EnableWhosWho = New DataColumn("MO_EnableWhosWho", GetType(Boolean), Nothing, MappingType.Element)
            Me.Columns.Add(Me.columnMO_EnableWhosWho)
            Me.columnMO_EnableMOCalendar = New DataColumn("MO_EnableMOCalendar", GetType(Boolean), Nothing, MappingType.Element)
            Me.Columns.Add(Me.columnMO_EnableMOCalendar)
            Me.columnMO_EnableNews = New DataColumn("MO_EnableNews", GetType(Boolean), Nothing, MappingType.Element)
            Me.Columns.Add(Me.columnMO_EnableNews)
            Me.columnMO_AllowProfileUpdate = New DataColumn("MO_AllowProfileUpdate", GetType(Boolean), Nothing, MappingType.Element)
            Me.Columns.Add(Me.columnMO_AllowProfileUpdate)
            Me.columnMO_AllowCouponUpdate = New DataColumn("MO_AllowCouponUpdate", GetType(Boolean), Nothing, MappingType.Element)
            Me.Columns.Add(Me.columnMO_AllowCouponUpdate)
            Me.columnMO_AllowDuesPayOnline = New DataColumn("MO_AllowDuesPayOnline", GetType(Boolean), Nothing, MappingType.Element)
            Me.Columns.Add(Me.columnMO_AllowDuesPayOnline)
            Me.columnMO_PortalMessage = New DataColumn("MO_PortalMessage", GetType(String), Nothing, MappingType.Element)
            Me.Columns.Add(Me.columnMO_PortalMessage)
            Me.columnCPN_ModuleName = New DataColumn("CPN_ModuleName", GetType(String), Nothing, MappingType.Element)
            Me.Columns.Add(Me.columnCPN_ModuleName)
            Me.columnCPN_AdminEmail = New DataColumn("CPN_AdminEmail", GetType(String), Nothing, MappingType.Element)
            Me.Columns.Add(Me.columnCPN_AdminEmail)
            Me.columnCPN_AdminPhone = New DataColumn("CPN_AdminPhone", GetType(String), Nothing, MappingType.Element)
            Me.Columns.Add(Me.columnCPN_AdminPhone)
            Me.columnCPN_InfoURL = New DataColumn("CPN_InfoURL", GetType(String), Nothing, MappingType.Element)
            Me.Columns.Add(Me.columnCPN_InfoURL)
            Me.columnCPN_ApprovalRequired = New DataColumn("CPN_ApprovalRequired", GetType(Boolean), Nothing, MappingType.Element)
            Me.Columns.Add(Me.columnCPN_ApprovalRequired)
            Me.columnCPN_Icon = New DataColumn("CPN_Icon", GetType(String), Nothing, MappingType.Element)
            Me.Columns.Add(Me.columnCPN_Icon)
            Me.columnCOMCAL_AdminEmail = New DataColumn("COMCAL_AdminEmail", GetType(String), Nothing, MappingType.Element)
            Me.Columns.Add(Me.columnCOMCAL_AdminEmail)
            Me.columnCOMCAL_AdminPhone = New DataColumn("COMCAL_AdminPhone", GetType(String), Nothing, MappingType.Element)
            Me.Columns.Add(Me.columnCOMCAL_AdminPhone)
            Me.columnCOMCAL_InfoURL = New DataColumn("COMCAL_InfoURL", GetType(String), Nothing, MappingType.Element)
            Me.Columns.Add(Me.columnCOMCAL_InfoURL)
            Me.columnCOMCAL_AllowEventCategorySelect = New DataColumn("COMCAL_AllowEventCategorySelect", GetType(Boolean), Nothing, MappingType.Element)
            Me.Columns.Add(Me.columnCOMCAL_AllowEventCategorySelect)
            Me.columnCOMCAL_AllowEventSponsorSelect = New DataColumn("COMCAL_AllowEventSponsorSelect", GetType(Boolean), Nothing, MappingType.Element)
            Me.Columns.Add(Me.columnCOMCAL_AllowEventSponsorSelect)
            Me.columnCOMCAL_AllowUsersToAcceptReg = New DataColumn("COMCAL_AllowUsersToAcceptReg", GetType(Boolean), Nothing, MappingType.Element)
            Me.Columns.Add(Me.columnCOMCAL_AllowUsersToAcceptReg)
            Me.columnCOMCAL_AllowUsersToSetRelLink = New DataColumn("COMCAL_AllowUsersToSetRelLink", GetType(Boolean), Nothing, MappingType.Element)
            Me.Columns.Add(Me.columnCOMCAL_AllowUsersToSetRelLink)
            Me.columnCOMCAL_SendUserEventApprovalEmail = New DataColumn("COMCAL_SendUserEventApprovalEmail", GetType(Boolean), Nothing, MappingType.Element)
            Me.Columns.Add(Me.columnCOMCAL_SendUserEventApprovalEmail)
            Me.columnCOMCAL_NotifyCalAdminOnSubmit = New DataColumn("COMCAL_NotifyCalAdminOnSubmit", GetType(Boolean), Nothing, MappingType.Element)
            Me.Columns.Add(Me.columnCOMCAL_NotifyCalAdminOnSubmit)
            Me.columnCOMCAL_SubmitLoginsForApproval = New DataColumn("COMCAL_SubmitLoginsForApproval", GetType(Boolean), Nothing, MappingType.Element)
            Me.Columns.Add(Me.columnCOMCAL_SubmitLoginsForApproval)
            Me.columnECOM_AdminEmail = New DataColumn("ECOM_AdminEmail", GetType(String), Nothing, MappingType.Element)
            Me.Columns.Add(Me.columnECOM_AdminEmail)
            Me.columnECOM_AdminPhone = New DataColumn("ECOM_AdminPhone", GetType(String), Nothing, MappingType.Element)
            Me.Columns.Add(Me.columnECOM_AdminPhone)
            Me.columnECOM_InfoURL = New DataColumn("ECOM_InfoURL", GetType(String), Nothing, MappingType.Element)
            Me.Columns.Add(Me.columnECOM_InfoURL)
            Me.columnECOM_Password = New DataColumn("ECOM_Password", GetType(String), Nothing, MappingType.Element)
            Me.Columns.Add(Me.columnECOM_Password)
            Me.columnECOM_CCEmail = New DataColumn("ECOM_CCEmail", GetType(String), Nothing, MappingType.Element)
            Me.Columns.Add(Me.columnECOM_CCEmail)
            Me.columnECOM_AllowCanadaShipping = New DataColumn("ECOM_AllowCanadaShipping", GetType(Boolean), Nothing, MappingType.Element)
            Me.Columns.Add(Me.columnECOM_AllowCanadaShipping)
            Me.columnECOM_AllowUSMBShipping = New DataColumn("ECOM_AllowUSMBShipping", GetType(Boolean), Nothing, MappingType.Element)
            Me.Columns.Add(Me.columnECOM_AllowUSMBShipping)
            Me.columnECOM_AcceptVisa = New DataColumn("ECOM_AcceptVisa", GetType(Boolean), Nothing, MappingType.Element)
            Me.Columns.Add(Me.columnECOM_AcceptVisa)
            Me.columnECOM_AcceptMastercard = New DataColumn("ECOM_AcceptMastercard", GetType(Boolean), Nothing, MappingType.Element)
            Me.Columns.Add(Me.columnECOM_AcceptMastercard)
            Me.columnECOM_AcceptAmex = New DataColumn("ECOM_AcceptAmex", GetType(Boolean), Nothing, MappingType.Element)
            Me.Columns.Add(Me.columnECOM_AcceptAmex)
            Me.columnECOM_AcceptJapaneseCC = New DataColumn("ECOM_AcceptJapaneseCC", GetType(Boolean), Nothing, MappingType.Element)
            Me.Columns.Add(Me.columnECOM_AcceptJapaneseCC)
            Me.columnECOM_TPNClientCode = New DataColumn("ECOM_TPNClientCode", GetType(String), Nothing, MappingType.Element)
            Me.Columns.Add(Me.columnECOM_TPNClientCode)
            Me.columnBC_AdminEmail = New DataColumn("BC_AdminEmail", GetType(String), Nothing, MappingType.Element)
            Me.Columns.Add(Me.columnBC_AdminEmail)
            Me.columnBC_AdminPhone = New DataColumn("BC_AdminPhone", GetType(String), Nothing, MappingType.Element)
            Me.Columns.Add(Me.columnBC_AdminPhone)
            Me.columnBC_InfoURL = New DataColumn("BC_InfoURL", GetType(String), Nothing, MappingType.Element)
            Me.Columns.Add(Me.columnBC_InfoURL)
            Me.columnBC_ModuleName = New DataColumn("BC_ModuleName", GetType(String), Nothing, MappingType.Element)
            Me.Columns.Add(Me.columnBC_ModuleName)
            Me.columnBC_RequireApprovalOnSubmit = New DataColumn("BC_RequireApprovalOnSubmit", GetType(Boolean), Nothing, MappingType.Element)
            Me.Columns.Add(Me.columnBC_RequireApprovalOnSubmit)
            Me.columnBC_RequireApprovalOnAllResponses = New DataColumn("BC_RequireApprovalOnAllResponses", GetType(Boolean), Nothing, MappingType.Element)
            Me.Columns.Add(Me.columnBC_RequireApprovalOnAllResponses)
            Me.columnBC_AllowDocUpload = New DataColumn("BC_AllowDocUpload", GetType(Boolean), Nothing, MappingType.Element)
            Me.Columns.Add(Me.columnBC_AllowDocUpload)
            Me.columnBC_CategoryFreeForm = New DataColumn("BC_CategoryFreeForm", GetType(Boolean), Nothing, MappingType.Element)
            Me.Columns.Add(Me.columnBC_CategoryFreeForm)
            Me.columnBC_URL = New DataColumn("BC_URL", GetType(String), Nothing, MappingType.Element)
            Me.Columns.Add(Me.columnBC_URL)
            Me.columnEMAIL_UnsubscribeEmail = New DataColumn("EMAIL_UnsubscribeEmail", GetType(String), Nothing, MappingType.Element)
            Me.Columns.Add(Me.columnEMAIL_UnsubscribeEmail)
            Me.columnFD_EmailMessage = New DataColumn("FD_EmailMessage", GetType(String), Nothing, MappingType.Element)
            Me.Columns.Add(Me.columnFD_EmailMessage)
            Me.columnFD_MemberEmailMessage = New DataColumn("FD_MemberEmailMessage", GetType(String), Nothing, MappingType.Element)
            Me.Columns.Add(Me.columnFD_MemberEmailMessage)
            Me.columnBANNER_EnableRandomRotate = New DataColumn("BANNER_EnableRandomRotate", GetType(Boolean), Nothing, MappingType.Element)
            Me.Columns.Add(Me.columnBANNER_EnableRandomRotate)
            Me.columnDIR_EmailImage = New DataColumn("DIR_EmailImage", GetType(String), Nothing, MappingType.Element)
            Me.Columns.Add(Me.columnDIR_EmailImage)
            Me.columnDIR_EmailForm = New DataColumn("DIR_EmailForm", GetType(Boolean), Nothing, MappingType.Element)
            Me.Columns.Add(Me.columnDIR_EmailForm)
            Me.columnDIR_IncludeListingDescrInSearch = New DataColumn("DIR_IncludeListingDescrInSearch", GetType(Boolean), Nothing, MappingType.Element)
            Me.Columns.Add(Me.columnDIR_IncludeListingDescrInSearch)
            Me.columnDIR_AllowAnyActiveListingInDirectory = New DataColumn("DIR_AllowAnyActiveListingInDirectory", GetType(Boolean), Nothing, MappingType.Element)
            Me.Columns.Add(Me.columnDIR_AllowAnyActiveListingInDirectory)
            Me.columnDIR_IncludeBusinessListingInCategoryKeywordSearch = New DataColumn("DIR_IncludeBusinessListingInCategoryKeywordSearch", GetType(Boolean), Nothing, MappingType.Element)
            Me.Columns.Add(Me.columnDIR_IncludeBusinessListingInCategoryKeywordSearch)
            Me.columnCPNShowCategory = New DataColumn("CPNShowCategory", GetType(Boolean), Nothing, MappingType.Element)
            Me.Columns.Add(Me.columnCPNShowCategory)
            ' Passing True as the last argument makes this unique constraint the table's primary
            ' key on ID. Rows.Find then looks rows up by ID, and adding a row whose ID already
            ' exists in the table throws ConstraintException.
            Me.Constraints.Add(New UniqueConstraint("Constraint1", New DataColumn() {Me.columnID}, True))
            ' AutoIncrement keeps the default seed of 0 and step of 1, because neither is changed
            ' here. In an empty table the first new row therefore gets ID 0 and the next gets 1,
            ' unless IDs loaded from a data source move the counter past them.
            Me.columnID.AutoIncrement = True
            ' With AllowDBNull False, a row whose ID is DBNull is rejected when it is added.
            ' AutoIncrement normally supplies the value, so this only matters when code clears the
            ' ID explicitly.
            Me.columnID.AllowDBNull = False
            ' ReadOnly stops changes to the ID once the row belongs to the table; assigning it on
            ' an attached row throws ReadOnlyException. This keeps the primary key stable for
            ' lookups and for row matching during merges.
            Me.columnID.ReadOnly = True
            ' Unique repeats the rule the constraint above already enforces. Both the constraint
            ' and this setting describe the same single-column key, so changing one without the
            ' other leaves the schema inconsistent.
            Me.columnID.Unique = True
            ' Every string column gets a MaxLength in the lines below, and no numeric or Boolean
            ' column does. Assigning a longer string throws ArgumentException at the moment of
            ' assignment, not later when the data is saved. For example, a 51-character
            ' SettingsType fails here, and so does an 11-character DIR_HighlightBoxColor.
            Me.columnSettingsType.MaxLength = 50
            Me.columnDIR_HighlightBoxColor.MaxLength = 10
            Me.columnDIR_MessageFont.MaxLength = 20
            Me.columnDIR_IRReportCode.MaxLength = 10
            ' The long-text columns use 1073741823 as their limit, so in practice only the short
            ' fields are checked: the codes at 10 characters, fonts and phones at 20, module names
            ' and the password at 50, the unsubscribe address at 150 and the admin emails at 200.
            Me.columnDIR_GenericAdBanner.MaxLength = 1073741823
            Me.columnDIR_EmailFooter.MaxLength = 1073741823
            Me.columnDIR_NewIconURL.MaxLength = 1073741823
            Me.columnDIR_NewIconImageName.MaxLength = 1073741823
            Me.columnDIR_MapImage.MaxLength = 1073741823
            Me.columnDIR_MapFormatLegacyCode.MaxLength = 10
            Me.columnMO_AdminEmail.MaxLength = 200
            Me.columnMO_AdminPhone.MaxLength = 20
            Me.columnMO_InfoURL.MaxLength = 1073741823
            Me.columnMO_PaymentNotifyEmail.MaxLength = 200
            Me.columnMO_LogoURLGoodMembers.MaxLength = 1073741823
            Me.columnMO_LogoURLBadMembers.MaxLength = 1073741823
            Me.columnMO_PortalMessage.MaxLength = 1073741823
            Me.columnCPN_ModuleName.MaxLength = 50
            Me.columnCPN_AdminEmail.MaxLength = 200
            Me.columnCPN_AdminPhone.MaxLength = 20
            Me.columnCPN_InfoURL.MaxLength = 1073741823
            Me.columnCPN_Icon.MaxLength = 1073741823
            Me.columnCOMCAL_AdminEmail.MaxLength = 200
            Me.columnCOMCAL_AdminPhone.MaxLength = 20
            Me.columnCOMCAL_InfoURL.MaxLength = 1073741823
            Me.columnECOM_AdminEmail.MaxLength = 200
            Me.columnECOM_AdminPhone.MaxLength = 20
            Me.columnECOM_InfoURL.MaxLength = 1073741823
            Me.columnECOM_Password.MaxLength = 50
            Me.columnECOM_CCEmail.MaxLength = 200
            Me.columnECOM_TPNClientCode.MaxLength = 10
            Me.columnBC_AdminEmail.MaxLength = 200
            Me.columnBC_AdminPhone.MaxLength = 20
            Me.columnBC_InfoURL.MaxLength = 1073741823
            Me.columnBC_ModuleName.MaxLength = 50
            Me.columnBC_URL.MaxLength = 1073741823
            Me.columnEMAIL_UnsubscribeEmail.MaxLength = 150
            Me.columnFD_EmailMessage.MaxLength = 1073741823
            Me.columnFD_MemberEmailMessage.MaxLength = 1073741823
            Me.columnDIR_EmailImage.MaxLength = 1073741823

        End Sub

        ''' <summary>
        ''' Returns a detached row that already has this table's columns, but it is not in Rows
        ''' until passed to Rows.Add. The cast cannot fail, because NewRow always goes through
        ''' NewRowFromBuilder, which returns a WebSettingsRow.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Function NewWebSettingsRow() As WebSettingsRow
            Return CType(Me.NewRow, WebSettingsRow)
        End Function

        ''' <summary>
        ''' The base DataTable calls this factory whenever it creates a row, whether through NewRow
        ''' or while loading data. As a result, every row in the table is a WebSettingsRow, which
        ''' the casts in NewWebSettingsRow and in the event overrides below depend on.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New WebSettingsRow(builder)
        End Function

        ''' <summary>
        ''' Reports WebSettingsRow to the base table as its row class. This must stay consistent
        ''' with the type NewRowFromBuilder returns, because the base table uses it when it creates
        ''' arrays of rows.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(WebSettingsRow)
        End Function

        ''' <summary>
        ''' Calls the base method first, so handlers attached to the plain RowChanged event run
        ''' before the typed WebSettingsRowChanged handlers. The typed event receives the same row,
        ''' now cast to WebSettingsRow, and the same DataRowAction.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Protected Overrides Sub OnRowChanged(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            ' WebSettingsRowChangedEvent is the backing delegate field Visual Basic creates for
            ' the event. When no handler is attached it is Nothing, and the check skips building
            ' the typed event arguments.
            If (Not (Me.WebSettingsRowChangedEvent) Is Nothing) Then
                RaiseEvent WebSettingsRowChanged(Me, New WebSettingsRowChangeEvent(CType(e.Row, WebSettingsRow), e.Action))
            End If
        End Sub

        ''' <summary>
        ''' Runs before a proposed change is accepted and raises the typed WebSettingsRowChanging
        ''' event after the base RowChanging event. An exception thrown by either handler propagates
        ''' to the code that made the change, so handlers here can act as validation.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Protected Overrides Sub OnRowChanging(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.WebSettingsRowChangingEvent) Is Nothing) Then
                RaiseEvent WebSettingsRowChanging(Me, New WebSettingsRowChangeEvent(CType(e.Row, WebSettingsRow), e.Action))
            End If
        End Sub

        ''' <summary>
        ''' Raised after a row has been marked deleted. At that point the row's current values can
        ''' no longer be read; accessing them throws DeletedRowInaccessibleException. Typed handlers
        ''' must therefore read the Original version of a value or use only the row reference.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Protected Overrides Sub OnRowDeleted(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.WebSettingsRowDeletedEvent) Is Nothing) Then
                RaiseEvent WebSettingsRowDeleted(Me, New WebSettingsRowChangeEvent(CType(e.Row, WebSettingsRow), e.Action))
            End If
        End Sub

        ''' <summary>
        ''' Raised before the deletion takes effect, while the row's values can still be read. The
        ''' base handlers run first, then the typed WebSettingsRowDeleting handlers, following the
        ''' same order as the other three overrides.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Protected Overrides Sub OnRowDeleting(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.WebSettingsRowDeletingEvent) Is Nothing) Then
                RaiseEvent WebSettingsRowDeleting(Me, New WebSettingsRowChangeEvent(CType(e.Row, WebSettingsRow), e.Action))
            End If
        End Sub

        ''' <summary>
        ''' Rows.Remove takes the row out of the table completely rather than marking it Deleted. A
        ''' later data adapter update therefore sees no change for this row and issues no delete for
        ''' it. Use the row's Delete method instead when the removal must reach the data source.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Sub RemoveWebSettingsRow(ByVal row As WebSettingsRow)
            Me.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' Builds the XML schema type that describes this table when it is serialized on its own.
        ''' The type is a sequence of any number of XML Schema elements followed by one required
        ''' diffgram element, both checked laxly. It also carries two fixed attributes that name the
        ''' dataset namespace and this table type. As a side effect, the method makes sure the
        ''' caller's schema set holds the dataset's schema.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Shared Function GetTypedTableSchema(ByVal xs As XmlSchemaSet) As XmlSchemaComplexType
            Dim type As XmlSchemaComplexType = New XmlSchemaComplexType
            Dim sequence As XmlSchemaSequence = New XmlSchemaSequence
            ' A throwaway dsWebSettings instance is created only to read its Namespace and its
            ' serializable schema; nothing is stored in it.
            Dim ds As dsWebSettings = New dsWebSettings
            Dim any1 As XmlSchemaAny = New XmlSchemaAny
            ' Lax processing validates the matched elements only where a declaration for them is
            ' available. MinOccurs 0 and MaxOccurs Decimal.MaxValue allow any number of them,
            ' including none.
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            ' This second wildcard uses the DataSet diffgram namespace. Its MinOccurs of 1, with
            ' the default MaxOccurs, requires exactly one such element after the schema elements.
            Dim any2 As XmlSchemaAny = New XmlSchemaAny
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            ' The fixed attribute values let a reader confirm which dataset namespace and which
            ' table type the serialized content belongs to.
            Dim attribute1 As XmlSchemaAttribute = New XmlSchemaAttribute
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As XmlSchemaAttribute = New XmlSchemaAttribute
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "WebSettingsDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            ' The schema's TargetNamespace is used to decide whether the caller's set already has
            ' a schema that could be the same one.
            Dim dsSchema As XmlSchema = ds.GetSchemaSerializable
            ' When no schema with that target namespace is present, the comparison below is
            ' skipped and the dataset schema is added directly.
            If xs.Contains(dsSchema.TargetNamespace) Then
                ' Both streams are created before the Try, so the Finally block can close them
                ' whatever path the comparison takes.
                Dim s1 As MemoryStream = New MemoryStream
                Dim s2 As MemoryStream = New MemoryStream
                Try
                    Dim schema As XmlSchema = Nothing
                    ' The dataset schema is written once into s1, and each candidate schema from
                    ' the set is compared against that one serialized copy.
                    dsSchema.Write(s1)
                    ' Only schemas registered under the same target namespace are candidates; the
                    ' loop stops at the first one whose serialized bytes are identical.
                    Dim schemas As IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current, XmlSchema)
                        ' Truncating s2 before each write keeps bytes from a longer earlier
                        ' candidate out of the comparison with the current one.
                        s2.SetLength(0)
                        schema.Write(s2)
                        ' Equal length is checked first, so the byte-by-byte loop only runs for
                        ' candidates that could be identical.
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0

                            ' Both streams are read in step until a byte differs or s1 is used up.
                            ' For two 500-byte streams that differ at the 120th byte, the loop
                            ' stops with s1.Position at 120, which is not 500, so the next
                            ' candidate is tried.
                            Do While ((s1.Position <> s1.Length) _
                                        AndAlso (s1.ReadByte = s2.ReadByte))


                            Loop
                            ' Reaching the end of s1 means every byte matched. The method then
                            ' returns the type without adding a duplicate schema, and the Finally
                            ' block still closes both streams.
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If

                    Loop
                Finally
                    ' These checks run on every exit from the Try, including the early return
                    ' above and any exception thrown while a schema is written.
                    If (Not (s1) Is Nothing) Then
                        s1.Close()
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close()
                    End If
                End Try
            End If
            ' Reached when no schema shares the target namespace or no candidate matched byte for
            ' byte. In either case the dataset schema is added so the set contains it alongside
            ' the returned type.
            xs.Add(dsSchema)
            Return type
        End Function
    End Class


    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class WebSettingsRow
        Inherits DataRow


    End Class

End Class
