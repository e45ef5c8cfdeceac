' Completes the typed DataSet dsWebSettings where no piece holds it: the DataSet's constructor, tables and InitVars,
' the tables' column fields, XColumn properties, row events and plumbing, the rows' constructors and typed
' properties, and the row-event delegates and argument classes. The columns are those that the pieces name.
Partial Public Class dsWebSettings

    ''' <summary>
    ''' Typed handle on the WebSettings table. It is assigned in InitClass and re-read by name in
    ''' InitVars, so it must refer to the table actually held in Tables.
    ''' </summary>
    Private tableWebSettings As WebSettingsDataTable

    ''' <summary>
    ''' Wraps InitClass in BeginInit and EndInit, the DataSet's ISupportInitialize pair, so the
    ''' schema is set up while the DataSet is in its initializing state and completed when EndInit
    ''' runs.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.BeginInit()
        Me.InitClass()
        Me.EndInit()
    End Sub

    ''' <summary>
    ''' Sets DataSet-level metadata, then creates and registers the single table. EnforceConstraints
    ''' = True means any constraint on the table is checked as rows are added or changed, and a
    ''' violation throws ConstraintException at that moment instead of waiting. Prefix and Namespace
    ''' govern how WriteXml and GetXmlSchema qualify elements.
    ''' </summary>
    Private Sub InitClass()
        Me.DataSetName = "dsWebSettings"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dsWebSettings.xsd"
        Me.EnforceConstraints = True
        ' The table is added only after its constructor has finished. Its TableName, set in that
        ' constructor, is what InitVars uses to find it again.
        Me.tableWebSettings = New WebSettingsDataTable()
        MyBase.Tables.Add(Me.tableWebSettings)
    End Sub

    ''' <summary>
    ''' Hidden from property grids. With Content visibility, designer serialization writes the
    ''' table's contents rather than swapping the reference.
    ''' </summary>
    <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property WebSettings() As WebSettingsDataTable
        Get
            Return Me.tableWebSettings
        End Get
    End Property

    ''' <summary>
    ''' DataSet.Clone copies structure but no rows. The base call returns a new dsWebSettings, and
    ''' InitVars then re-reads the typed field from the clone's own Tables, so the WebSettings
    ''' property on the clone returns the table in that collection.
    ''' </summary>
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As dsWebSettings = CType(MyBase.Clone, dsWebSettings)
        cln.InitVars()
        Return cln
    End Function

    ''' <summary>
    ''' Looks the table up by the exact name WebSettings. If it is absent, the field becomes Nothing
    ''' and the table's InitVars is skipped. If the table under that name is not a
    ''' WebSettingsDataTable, the CType throws InvalidCastException.
    ''' </summary>
    Friend Sub InitVars()
        Me.tableWebSettings = CType(MyBase.Tables("WebSettings"), WebSettingsDataTable)
        If (Not (Me.tableWebSettings) Is Nothing) Then
            ' Passes the rebind down so the table's own InitVars runs against the instance now
            ' held in Tables. The Nothing check keeps a missing table from causing a
            ' NullReferenceException here.
            Me.tableWebSettings.InitVars()
        End If
    End Sub

    Partial Public Class WebSettingsDataTable

        ''' <summary>
        ''' TableName is set after the parameterless base constructor and must stay WebSettings,
        ''' because the dataset's InitVars finds the table by that string. InitClass then runs
        ''' between the table's own BeginInit and EndInit.
        ''' </summary>
        Public Sub New()
            MyBase.New()
            Me.TableName = "WebSettings"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        ''' <summary>
        ''' Column accessors return the cached columnX fields rather than looking columns up by
        ''' name. Each one is only as current as the last assignment of its field; if the field was
        ''' never set, the property returns Nothing and a row indexer given that Nothing throws.
        ''' </summary>
        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property

        ''' <summary>
        ''' The returned column can be used directly as a DataRow index key. Its ColumnName can go
        ''' into Select filters or DataView sort strings for this table.
        ''' </summary>
        Public ReadOnly Property SettingsTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSettingsType
            End Get
        End Property

        ''' <summary>
        ''' First of the DIR_ columns. The prefix is part of the column name, so filters and sort
        ''' strings must give the full name, such as DIR_HighlightBoxColor, not only the part after
        ''' the underscore.
        ''' </summary>
        Public ReadOnly Property DIR_HighlightBoxColorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDIR_HighlightBoxColor
            End Get
        End Property

        ''' <summary>
        ''' Like every accessor in this table, this neither creates nor looks up a column; it hands
        ''' back whatever columnDIR_Format holds at the moment of the call.
        ''' </summary>
        Public ReadOnly Property DIR_FormatColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDIR_Format
            End Get
        End Property

        Public ReadOnly Property DIR_MessageFontColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDIR_MessageFont
            End Get
        End Property

        Public ReadOnly Property DIR_IRReportCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDIR_IRReportCode
            End Get
        End Property

        Public ReadOnly Property DIR_GenericAdBannerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDIR_GenericAdBanner
            End Get
        End Property

        Public ReadOnly Property DIR_BorderColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDIR_Border
            End Get
        End Property

        Public ReadOnly Property DIR_EmailFooterColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDIR_EmailFooter
            End Get
        End Property

        ''' <summary>
        ''' The name is spelled DIR_MessagFontSize. The property, its field and any filter text must
        ''' use that same spelling for the column to resolve.
        ''' </summary>
        Public ReadOnly Property DIR_MessagFontSizeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDIR_MessagFontSize
            End Get
        End Property

        ''' <summary>
        ''' DIRShowURL and the other DIRShow... columns have no underscore after DIR, unlike
        ''' DIR_Border just above. Code that builds column names from a prefix must follow each name
        ''' as spelled.
        ''' </summary>
        Public ReadOnly Property DIRShowURLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDIRShowURL
            End Get
        End Property

        Public ReadOnly Property DIRShowMessageColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDIRShowMessage
            End Get
        End Property

        Public ReadOnly Property DIRShowEmailColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDIRShowEmail
            End Get
        End Property

        Public ReadOnly Property DIRShowFaxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDIRShowFax
            End Get
        End Property

        Public ReadOnly Property DIRShowAllRepColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDIRShowAllRep
            End Get
        End Property

        Public ReadOnly Property DIRShowRepPersonalEmailColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDIRShowRepPersonalEmail
            End Get
        End Property

        Public ReadOnly Property DIRShowMapLinkColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDIRShowMapLink
            End Get
        End Property

        Public ReadOnly Property DIRShowMemberSinceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDIRShowMemberSince
            End Get
        End Property

        ''' <summary>
        ''' DIRShowNewMemIconDays and DIR_NewForDays are separate columns with separate fields;
        ''' assigning or nulling one leaves the other untouched.
        ''' </summary>
        Public ReadOnly Property DIRShowNewMemIconDaysColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDIRShowNewMemIconDays
            End Get
        End Property

        ''' <summary>
        ''' DIR_RotateMembers returns to the underscore form in the middle of the DIRShow... run, so
        ''' alphabetical or prefix-based lookups will not keep these columns together.
        ''' </summary>
        Public ReadOnly Property DIR_RotateMembersColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDIR_RotateMembers
            End Get
        End Property

        Public ReadOnly Property DIRShowPhoneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDIRShowPhone
            End Get
        End Property

        Public ReadOnly Property DIRShowPhone2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDIRShowPhone2
            End Get
        End Property

        Public ReadOnly Property DIRShowAllCategoriesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDIRShowAllCategories
            End Get
        End Property

        Public ReadOnly Property DIRShowMainRepOnlyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDIRShowMainRepOnly
            End Get
        End Property

        Public ReadOnly Property DIR_HyperlinkMainRepEmailColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDIR_HyperlinkMainRepEmail
            End Get
        End Property

        Public ReadOnly Property DIR_NewForDaysColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDIR_NewForDays
            End Get
        End Property

        Public ReadOnly Property DIR_NewIconURLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDIR_NewIconURL
            End Get
        End Property

        Public ReadOnly Property DIR_NewIconImageNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDIR_NewIconImageName
            End Get
        End Property

        Public ReadOnly Property DIR_MemberWebSiteTargetColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDIR_MemberWebSiteTarget
            End Get
        End Property

        Public ReadOnly Property DIR_MapImageColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDIR_MapImage
            End Get
        End Property

        Public ReadOnly Property DIR_MapFormatColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDIR_MapFormat
            End Get
        End Property

        ''' <summary>
        ''' DIR_MapFormatLegacyCode is its own column, apart from DIR_MapFormat; each has its own
        ''' field and its own Is…Null and Set…Null pair on the row.
        ''' </summary>
        Public ReadOnly Property DIR_MapFormatLegacyCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDIR_MapFormatLegacyCode
            End Get
        End Property

        Public ReadOnly Property DIR_MinReferralsForReportColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDIR_MinReferralsForReport
            End Get
        End Property

        Public ReadOnly Property DIR_DefaultReferralReportDaysColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDIR_DefaultReferralReportDays
            End Get
        End Property

        ''' <summary>
        ''' The MO_ group starts here. Grouping exists only in the names; the table holds all of
        ''' these as flat columns of one row type.
        ''' </summary>
        Public ReadOnly Property MO_AdminEmailColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMO_AdminEmail
            End Get
        End Property

        Public ReadOnly Property MO_AdminPhoneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMO_AdminPhone
            End Get
        End Property

        Public ReadOnly Property MO_InfoURLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMO_InfoURL
            End Get
        End Property

        Public ReadOnly Property MO_PaymentNotifyEmailColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMO_PaymentNotifyEmail
            End Get
        End Property

        Public ReadOnly Property MO_LogoURLGoodMembersColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMO_LogoURLGoodMembers
            End Get
        End Property

        Public ReadOnly Property MO_LogoURLBadMembersColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMO_LogoURLBadMembers
            End Get
        End Property

        Public ReadOnly Property MO_KeepLoginCookieDaysColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMO_KeepLoginCookieDays
            End Get
        End Property

        Public ReadOnly Property MO_EnableWhosWhoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMO_EnableWhosWho
            End Get
        End Property

        Public ReadOnly Property MO_EnableMOCalendarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMO_EnableMOCalendar
            End Get
        End Property

        Public ReadOnly Property MO_EnableNewsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMO_EnableNews
            End Get
        End Property

        Public ReadOnly Property MO_AllowProfileUpdateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMO_AllowProfileUpdate
            End Get
        End Property

        Public ReadOnly Property MO_AllowCouponUpdateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMO_AllowCouponUpdate
            End Get
        End Property

        Public ReadOnly Property MO_AllowDuesPayOnlineColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMO_AllowDuesPayOnline
            End Get
        End Property

        Public ReadOnly Property MO_PortalMessageColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMO_PortalMessage
            End Get
        End Property

        ''' <summary>
        ''' The CPN_ group starts here. CPNShowCategory further down shares the letters but has no
        ''' underscore, so a search for the CPN_ prefix will not find it.
        ''' </summary>
        Public ReadOnly Property CPN_ModuleNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCPN_ModuleName
            End Get
        End Property

        Public ReadOnly Property CPN_AdminEmailColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCPN_AdminEmail
            End Get
        End Property

        Public ReadOnly Property CPN_AdminPhoneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCPN_AdminPhone
            End Get
        End Property

        Public ReadOnly Property CPN_InfoURLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCPN_InfoURL
            End Get
        End Property

        Public ReadOnly Property CPN_ApprovalRequiredColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCPN_ApprovalRequired
            End Get
        End Property

        Public ReadOnly Property CPN_IconColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCPN_Icon
            End Get
        End Property

        ''' <summary>
        ''' The COMCAL_ group. Like every group, its accessors return columns of this same table, so
        ''' its values live on the same WebSettingsRow as the other groups' values.
        ''' </summary>
        Public ReadOnly Property COMCAL_AdminEmailColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOMCAL_AdminEmail
            End Get
        End Property

        Public ReadOnly Property COMCAL_AdminPhoneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOMCAL_AdminPhone
            End Get
        End Property

        Public ReadOnly Property COMCAL_InfoURLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOMCAL_InfoURL
            End Get
        End Property

        Public ReadOnly Property COMCAL_AllowEventCategorySelectColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOMCAL_AllowEventCategorySelect
            End Get
        End Property

        Public ReadOnly Property COMCAL_AllowEventSponsorSelectColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOMCAL_AllowEventSponsorSelect
            End Get
        End Property

        Public ReadOnly Property COMCAL_AllowUsersToAcceptRegColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOMCAL_AllowUsersToAcceptReg
            End Get
        End Property

        Public ReadOnly Property COMCAL_AllowUsersToSetRelLinkColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOMCAL_AllowUsersToSetRelLink
            End Get
        End Property

        Public ReadOnly Property COMCAL_SendUserEventApprovalEmailColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOMCAL_SendUserEventApprovalEmail
            End Get
        End Property

        Public ReadOnly Property COMCAL_NotifyCalAdminOnSubmitColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOMCAL_NotifyCalAdminOnSubmit
            End Get
        End Property

        Public ReadOnly Property COMCAL_SubmitLoginsForApprovalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOMCAL_SubmitLoginsForApproval
            End Get
        End Property

        ''' <summary>
        ''' The ECOM_ group starts here. Its values sit on the same row as every other setting, so a
        ''' row copied or serialized carries these columns along with the rest.
        ''' </summary>
        Public ReadOnly Property ECOM_AdminEmailColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnECOM_AdminEmail
            End Get
        End Property

        Public ReadOnly Property ECOM_AdminPhoneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnECOM_AdminPhone
            End Get
        End Property

        Public ReadOnly Property ECOM_InfoURLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnECOM_InfoURL
            End Get
        End Property

        Public ReadOnly Property ECOM_PasswordColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnECOM_Password
            End Get
        End Property

        Public ReadOnly Property ECOM_CCEmailColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnECOM_CCEmail
            End Get
        End Property

        Public ReadOnly Property ECOM_AllowCanadaShippingColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnECOM_AllowCanadaShipping
            End Get
        End Property

        Public ReadOnly Property ECOM_AllowUSMBShippingColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnECOM_AllowUSMBShipping
            End Get
        End Property

        Public ReadOnly Property ECOM_AcceptVisaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnECOM_AcceptVisa
            End Get
        End Property

        Public ReadOnly Property ECOM_AcceptMastercardColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnECOM_AcceptMastercard
            End Get
        End Property

        Public ReadOnly Property ECOM_AcceptAmexColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnECOM_AcceptAmex
            End Get
        End Property

        Public ReadOnly Property ECOM_AcceptJapaneseCCColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnECOM_AcceptJapaneseCC
            End Get
        End Property

        Public ReadOnly Property ECOM_TPNClientCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnECOM_TPNClientCode
            End Get
        End Property

        ''' <summary>
        ''' The BC_ group. BC_ModuleName and CPN_ModuleName are distinct columns even though their
        ''' suffixes match.
        ''' </summary>
        Public ReadOnly Property BC_AdminEmailColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBC_AdminEmail
            End Get
        End Property

        Public ReadOnly Property BC_AdminPhoneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBC_AdminPhone
            End Get
        End Property

        Public ReadOnly Property BC_InfoURLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBC_InfoURL
            End Get
        End Property

        Public ReadOnly Property BC_ModuleNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBC_ModuleName
            End Get
        End Property

        Public ReadOnly Property BC_RequireApprovalOnSubmitColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBC_RequireApprovalOnSubmit
            End Get
        End Property

        Public ReadOnly Property BC_RequireApprovalOnAllResponsesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBC_RequireApprovalOnAllResponses
            End Get
        End Property

        Public ReadOnly Property BC_AllowDocUploadColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBC_AllowDocUpload
            End Get
        End Property

        Public ReadOnly Property BC_CategoryFreeFormColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBC_CategoryFreeForm
            End Get
        End Property

        Public ReadOnly Property BC_URLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBC_URL
            End Get
        End Property

        ''' <summary>
        ''' EMAIL_UnsubscribeEmail is the only column with this prefix among the accessors here.
        ''' </summary>
        Public ReadOnly Property EMAIL_UnsubscribeEmailColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEMAIL_UnsubscribeEmail
            End Get
        End Property

        Public ReadOnly Property FD_EmailMessageColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFD_EmailMessage
            End Get
        End Property

        Public ReadOnly Property FD_MemberEmailMessageColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFD_MemberEmailMessage
            End Get
        End Property

        ''' <summary>
        ''' The one BANNER_ column. The FD_ pair just above and this accessor follow the same
        ''' cached-field pattern as the rest.
        ''' </summary>
        Public ReadOnly Property BANNER_EnableRandomRotateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBANNER_EnableRandomRotate
            End Get
        End Property

        ''' <summary>
        ''' DIR_ columns resume after the other groups. The order of these accessors says nothing
        ''' about column ordinals, which ItemArray and Columns(index) depend on.
        ''' </summary>
        Public ReadOnly Property DIR_EmailImageColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDIR_EmailImage
            End Get
        End Property

        Public ReadOnly Property DIR_EmailFormColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDIR_EmailForm
            End Get
        End Property

        Public ReadOnly Property DIR_IncludeListingDescrInSearchColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDIR_IncludeListingDescrInSearch
            End Get
        End Property

        Public ReadOnly Property DIR_AllowAnyActiveListingInDirectoryColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDIR_AllowAnyActiveListingInDirectory
            End Get
        End Property

        Public ReadOnly Property DIR_IncludeBusinessListingInCategoryKeywordSearchColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDIR_IncludeBusinessListingInCategoryKeywordSearch
            End Get
        End Property

        ''' <summary>
        ''' CPNShowCategory is the last column accessor. Its name follows the DIRShow... style
        ''' without an underscore rather than the CPN_ style.
        ''' </summary>
        Public ReadOnly Property CPNShowCategoryColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCPNShowCategory
            End Get
        End Property

        ''' <summary>
        ''' Same as Rows.Count; hidden from the designer's property list.
        ''' </summary>
        <Global.System.ComponentModel.Browsable(False)>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Zero-based cast of Rows(index). An out-of-range index throws IndexOutOfRangeException,
        ''' and the CType succeeds only for rows that are WebSettingsRow instances.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As WebSettingsRow
            Get
                Return CType(Me.Rows(index), WebSettingsRow)
            End Get
        End Property

        ''' <summary>
        ''' Typed row events. Each handler receives a WebSettingsRowChangeEvent holding the affected
        ''' row and its DataRowAction.
        ''' </summary>
        Public Event WebSettingsRowChanging As WebSettingsRowChangeEventHandler

        Public Event WebSettingsRowChanged As WebSettingsRowChangeEventHandler

        Public Event WebSettingsRowDeleting As WebSettingsRowChangeEventHandler

        Public Event WebSettingsRowDeleted As WebSettingsRowChangeEventHandler

        ''' <summary>
        ''' Rows.Add attaches a row obtained from this table's NewRow. A row that already belongs to
        ''' this or another table makes Add throw ArgumentException. Because the dataset sets
        ''' EnforceConstraints to True, any constraint on the table is checked here and a violation
        ''' throws.
        ''' </summary>
        Public Overloads Sub AddWebSettingsRow(ByVal row As WebSettingsRow)
            Me.Rows.Add(row)
        End Sub
    End Class

    Partial Public Class WebSettingsRow

        ''' <summary>
        ''' Is…Null methods read through DataRow.IsNull. They have no side effects and leave
        ''' RowState unchanged. On a row whose state is Deleted, the current version is gone and the
        ''' call throws DeletedRowInaccessibleException.
        ''' </summary>
        Public Function IsIDNull() As Boolean
            Return Me.IsNull(Me.tableWebSettings.IDColumn)
        End Function

        ''' <summary>
        ''' Set…Null methods write DBNull through the row indexer. If the column disallows DBNull,
        ''' the write throws NoNullAllowedException. For an attached row it raises the table's
        ''' column-change and row-change events; inside BeginEdit the row-changed notification waits
        ''' until EndEdit.
        ''' </summary>
        Public Sub SetIDNull()
            Me(Me.tableWebSettings.IDColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' After this call, IsNull on the DIRShowRepPersonalEmail column reports True until a value
        ''' is written again.
        ''' </summary>
        Public Sub SetDIRShowRepPersonalEmailNull()
            Me(Me.tableWebSettings.DIRShowRepPersonalEmailColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Example: a row holding a value in DIRShowMapLink gives False here; after
        ''' SetDIRShowMapLinkNull, the same row gives True.
        ''' </summary>
        Public Function IsDIRShowMapLinkNull() As Boolean
            Return Me.IsNull(Me.tableWebSettings.DIRShowMapLinkColumn)
        End Function

        Public Sub SetDIRShowMapLinkNull()
            Me(Me.tableWebSettings.DIRShowMapLinkColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Inside BeginEdit, IsNull reads the proposed value, so a SetDIRShowMemberSinceNull made
        ''' earlier in the same edit is already visible here.
        ''' </summary>
        Public Function IsDIRShowMemberSinceNull() As Boolean
            Return Me.IsNull(Me.tableWebSettings.DIRShowMemberSinceColumn)
        End Function

        Public Sub SetDIRShowMemberSinceNull()
            Me(Me.tableWebSettings.DIRShowMemberSinceColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Each Is…Null check and its matching Set…Null call go through the same column accessor,
        ''' so both fail the same way if that accessor returns Nothing.
        ''' </summary>
        Public Function IsDIRShowNewMemIconDaysNull() As Boolean
            Return Me.IsNull(Me.tableWebSettings.DIRShowNewMemIconDaysColumn)
        End Function

        Public Sub SetDIRShowNewMemIconDaysNull()
            Me(Me.tableWebSettings.DIRShowNewMemIconDaysColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Indexing a row with a column from a different table throws ArgumentException. These
        ''' methods avoid that by taking the column from the row's own table field.
        ''' </summary>
        Public Function IsDIR_RotateMembersNull() As Boolean
            Return Me.IsNull(Me.tableWebSettings.DIR_RotateMembersColumn)
        End Function

        Public Sub SetDIR_RotateMembersNull()
            Me(Me.tableWebSettings.DIR_RotateMembersColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' On an attached row in Unchanged state, the DBNull write moves RowState to Modified. The
        ''' row then shows up in GetChanges and is sent by a DataAdapter update.
        ''' </summary>
        Public Function IsDIRShowPhoneNull() As Boolean
            Return Me.IsNull(Me.tableWebSettings.DIRShowPhoneColumn)
        End Function

        ''' <summary>
        ''' Before AcceptChanges, RejectChanges puts back the value that SetDIRShowPhoneNull
        ''' replaced; after AcceptChanges, DBNull becomes the row's original value.
        ''' </summary>
        Public Sub SetDIRShowPhoneNull()
            Me(Me.tableWebSettings.DIRShowPhoneColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsDIRShowPhone2Null() As Boolean
            Return Me.IsNull(Me.tableWebSettings.DIRShowPhone2Column)
        End Function

        ''' <summary>
        ''' On a row from NewRow that has not been added yet, DBNull is stored in the row and stays
        ''' there when the row is later passed to AddWebSettingsRow.
        ''' </summary>
        Public Sub SetDIRShowPhone2Null()
            Me(Me.tableWebSettings.DIRShowPhone2Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsDIRShowAllCategoriesNull() As Boolean
            Return Me.IsNull(Me.tableWebSettings.DIRShowAllCategoriesColumn)
        End Function

        Public Sub SetDIRShowAllCategoriesNull()
            Me(Me.tableWebSettings.DIRShowAllCategoriesColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Works on the default row version. During an edit that is the proposed value, and
        ''' otherwise it is the current value.
        ''' </summary>
        Public Function IsDIRShowMainRepOnlyNull() As Boolean
            Return Me.IsNull(Me.tableWebSettings.DIRShowMainRepOnlyColumn)
        End Function

        Public Sub SetDIRShowMainRepOnlyNull()
            Me(Me.tableWebSettings.DIRShowMainRepOnlyColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsDIR_HyperlinkMainRepEmailNull() As Boolean
            Return Me.IsNull(Me.tableWebSettings.DIR_HyperlinkMainRepEmailColumn)
        End Function

        Public Sub SetDIR_HyperlinkMainRepEmailNull()
            Me(Me.tableWebSettings.DIR_HyperlinkMainRepEmailColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Example: SetDIR_NewForDaysNull followed by IsDIR_NewForDaysNull returns True. Writing
        ''' any non-DBNull value afterwards turns it back to False.
        ''' </summary>
        Public Function IsDIR_NewForDaysNull() As Boolean
            Return Me.IsNull(Me.tableWebSettings.DIR_NewForDaysColumn)
        End Function

        Public Sub SetDIR_NewForDaysNull()
            Me(Me.tableWebSettings.DIR_NewForDaysColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsDIR_NewIconURLNull() As Boolean
            Return Me.IsNull(Me.tableWebSettings.DIR_NewIconURLColumn)
        End Function

        Public Sub SetDIR_NewIconURLNull()
            Me(Me.tableWebSettings.DIR_NewIconURLColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Reads nothing but the null state, so it costs no conversion and cannot throw a cast
        ''' exception, unlike a typed read of the same cell.
        ''' </summary>
        Public Function IsDIR_NewIconImageNameNull() As Boolean
            Return Me.IsNull(Me.tableWebSettings.DIR_NewIconImageNameColumn)
        End Function

        Public Sub SetDIR_NewIconImageNameNull()
            Me(Me.tableWebSettings.DIR_NewIconImageNameColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsDIR_MemberWebSiteTargetNull() As Boolean
            Return Me.IsNull(Me.tableWebSettings.DIR_MemberWebSiteTargetColumn)
        End Function

        Public Sub SetDIR_MemberWebSiteTargetNull()
            Me(Me.tableWebSettings.DIR_MemberWebSiteTargetColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' DIR_MapImage is nulled independently of DIR_MapFormat and DIR_MapFormatLegacyCode; each
        ''' has its own pair of methods.
        ''' </summary>
        Public Function IsDIR_MapImageNull() As Boolean
            Return Me.IsNull(Me.tableWebSettings.DIR_MapImageColumn)
        End Function

        Public Sub SetDIR_MapImageNull()
            Me(Me.tableWebSettings.DIR_MapImageColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsDIR_MapFormatNull() As Boolean
            Return Me.IsNull(Me.tableWebSettings.DIR_MapFormatColumn)
        End Function

        Public Sub SetDIR_MapFormatNull()
            Me(Me.tableWebSettings.DIR_MapFormatColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' If a constraint on the table covers this column, EnforceConstraints on the dataset makes
        ''' a conflicting DBNull write throw as soon as it is made.
        ''' </summary>
        Public Function IsDIR_MapFormatLegacyCodeNull() As Boolean
            Return Me.IsNull(Me.tableWebSettings.DIR_MapFormatLegacyCodeColumn)
        End Function

        Public Sub SetDIR_MapFormatLegacyCodeNull()
            Me(Me.tableWebSettings.DIR_MapFormatLegacyCodeColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsDIR_MinReferralsForReportNull() As Boolean
            Return Me.IsNull(Me.tableWebSettings.DIR_MinReferralsForReportColumn)
        End Function

        ''' <summary>
        ''' The write goes through tableWebSettings, the row's cached table reference, so it
        ''' resolves columns of the table the row was built for.
        ''' </summary>
        Public Sub SetDIR_MinReferralsForReportNull()
            Me(Me.tableWebSettings.DIR_MinReferralsForReportColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsDIR_DefaultReferralReportDaysNull() As Boolean
            Return Me.IsNull(Me.tableWebSettings.DIR_DefaultReferralReportDaysColumn)
        End Function

        Public Sub SetDIR_DefaultReferralReportDaysNull()
            Me(Me.tableWebSettings.DIR_DefaultReferralReportDaysColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' The MO_ group's methods begin here and follow exactly the same IsNull and DBNull pattern
        ''' as the DIR_ methods above.
        ''' </summary>
        Public Function IsMO_AdminEmailNull() As Boolean
            Return Me.IsNull(Me.tableWebSettings.MO_AdminEmailColumn)
        End Function

        Public Sub SetMO_AdminEmailNull()
            Me(Me.tableWebSettings.MO_AdminEmailColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMO_AdminPhoneNull() As Boolean
            Return Me.IsNull(Me.tableWebSettings.MO_AdminPhoneColumn)
        End Function

        ''' <summary>
        ''' Example: a row changed only by this call moves from Unchanged to Modified. A following
        ''' RejectChanges returns MO_AdminPhone to its earlier value and the row to Unchanged.
        ''' </summary>
        Public Sub SetMO_AdminPhoneNull()
            Me(Me.tableWebSettings.MO_AdminPhoneColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMO_InfoURLNull() As Boolean
            Return Me.IsNull(Me.tableWebSettings.MO_InfoURLColumn)
        End Function

        Public Sub SetMO_InfoURLNull()
            Me(Me.tableWebSettings.MO_InfoURLColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMO_PaymentNotifyEmailNull() As Boolean
            Return Me.IsNull(Me.tableWebSettings.MO_PaymentNotifyEmailColumn)
        End Function

        Public Sub SetMO_PaymentNotifyEmailNull()
            Me(Me.tableWebSettings.MO_PaymentNotifyEmailColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMO_LogoURLGoodMembersNull() As Boolean
            Return Me.IsNull(Me.tableWebSettings.MO_LogoURLGoodMembersColumn)
        End Function

        Public Sub SetMO_LogoURLGoodMembersNull()
            Me(Me.tableWebSettings.MO_LogoURLGoodMembersColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMO_LogoURLBadMembersNull() As Boolean
            Return Me.IsNull(Me.tableWebSettings.MO_LogoURLBadMembersColumn)
        End Function

        Public Sub SetMO_LogoURLBadMembersNull()
            Me(Me.tableWebSettings.MO_LogoURLBadMembersColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' IsNull on a Detached row from NewRow still answers from that row's values, so the check
        ''' can run before the row is added.
        ''' </summary>
        Public Function IsMO_KeepLoginCookieDaysNull() As Boolean
            Return Me.IsNull(Me.tableWebSettings.MO_KeepLoginCookieDaysColumn)
        End Function

        Public Sub SetMO_KeepLoginCookieDaysNull()
            Me(Me.tableWebSettings.MO_KeepLoginCookieDaysColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMO_EnableWhosWhoNull() As Boolean
            Return Me.IsNull(Me.tableWebSettings.MO_EnableWhosWhoColumn)
        End Function

        Public Sub SetMO_EnableWhosWhoNull()
            Me(Me.tableWebSettings.MO_EnableWhosWhoColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' DataRow and DataTable are not safe for concurrent writes, so Set…Null calls on rows of a
        ''' shared table need the callers' own synchronization.
        ''' </summary>
        Public Function IsMO_EnableMOCalendarNull() As Boolean
            Return Me.IsNull(Me.tableWebSettings.MO_EnableMOCalendarColumn)
        End Function

        Public Sub SetMO_EnableMOCalendarNull()
            Me(Me.tableWebSettings.MO_EnableMOCalendarColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMO_EnableNewsNull() As Boolean
            Return Me.IsNull(Me.tableWebSettings.MO_EnableNewsColumn)
        End Function

        Public Sub SetMO_EnableNewsNull()
            Me(Me.tableWebSettings.MO_EnableNewsColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMO_AllowProfileUpdateNull() As Boolean
            Return Me.IsNull(Me.tableWebSettings.MO_AllowProfileUpdateColumn)
        End Function

        Public Sub SetMO_AllowProfileUpdateNull()
            Me(Me.tableWebSettings.MO_AllowProfileUpdateColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMO_AllowCouponUpdateNull() As Boolean
            Return Me.IsNull(Me.tableWebSettings.MO_AllowCouponUpdateColumn)
        End Function

        Public Sub SetMO_AllowCouponUpdateNull()
            Me(Me.tableWebSettings.MO_AllowCouponUpdateColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMO_AllowDuesPayOnlineNull() As Boolean
            Return Me.IsNull(Me.tableWebSettings.MO_AllowDuesPayOnlineColumn)
        End Function

        Public Sub SetMO_AllowDuesPayOnlineNull()
            Me(Me.tableWebSettings.MO_AllowDuesPayOnlineColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Each Set…Null call changes exactly one column; clearing a whole group takes one call per
        ''' column.
        ''' </summary>
        Public Function IsMO_PortalMessageNull() As Boolean
            Return Me.IsNull(Me.tableWebSettings.MO_PortalMessageColumn)
        End Function

        Public Sub SetMO_PortalMessageNull()
            Me(Me.tableWebSettings.MO_PortalMessageColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' The CPN_ group's methods begin here. CPNShowCategory's pair sits at the end of this
        ''' class rather than with this group.
        ''' </summary>
        Public Function IsCPN_ModuleNameNull() As Boolean
            Return Me.IsNull(Me.tableWebSettings.CPN_ModuleNameColumn)
        End Function

        Public Sub SetCPN_ModuleNameNull()
            Me(Me.tableWebSettings.CPN_ModuleNameColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCPN_AdminEmailNull() As Boolean
            Return Me.IsNull(Me.tableWebSettings.CPN_AdminEmailColumn)
        End Function

        Public Sub SetCPN_AdminEmailNull()
            Me(Me.tableWebSettings.CPN_AdminEmailColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCPN_AdminPhoneNull() As Boolean
            Return Me.IsNull(Me.tableWebSettings.CPN_AdminPhoneColumn)
        End Function

        Public Sub SetCPN_AdminPhoneNull()
            Me(Me.tableWebSettings.CPN_AdminPhoneColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCPN_InfoURLNull() As Boolean
            Return Me.IsNull(Me.tableWebSettings.CPN_InfoURLColumn)
        End Function

        Public Sub SetCPN_InfoURLNull()
            Me(Me.tableWebSettings.CPN_InfoURLColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCPN_ApprovalRequiredNull() As Boolean
            Return Me.IsNull(Me.tableWebSettings.CPN_ApprovalRequiredColumn)
        End Function

        ''' <summary>
        ''' DBNull is stored directly, with no conversion through the column's DataType, so the
        ''' write succeeds whatever type the column holds, provided it allows DBNull.
        ''' </summary>
        Public Sub SetCPN_ApprovalRequiredNull()
            Me(Me.tableWebSettings.CPN_ApprovalRequiredColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCPN_IconNull() As Boolean
            Return Me.IsNull(Me.tableWebSettings.CPN_IconColumn)
        End Function

        Public Sub SetCPN_IconNull()
            Me(Me.tableWebSettings.CPN_IconColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' The COMCAL_ group's methods begin here. Each of them reaches its column through the
        ''' matching COMCAL_ accessor on the table.
        ''' </summary>
        Public Function IsCOMCAL_AdminEmailNull() As Boolean
            Return Me.IsNull(Me.tableWebSettings.COMCAL_AdminEmailColumn)
        End Function

        Public Sub SetCOMCAL_AdminEmailNull()
            Me(Me.tableWebSettings.COMCAL_AdminEmailColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCOMCAL_AdminPhoneNull() As Boolean
            Return Me.IsNull(Me.tableWebSettings.COMCAL_AdminPhoneColumn)
        End Function

        Public Sub SetCOMCAL_AdminPhoneNull()
            Me(Me.tableWebSettings.COMCAL_AdminPhoneColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCOMCAL_InfoURLNull() As Boolean
            Return Me.IsNull(Me.tableWebSettings.COMCAL_InfoURLColumn)
        End Function

        Public Sub SetCOMCAL_InfoURLNull()
            Me(Me.tableWebSettings.COMCAL_InfoURLColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCOMCAL_AllowEventCategorySelectNull() As Boolean
            Return Me.IsNull(Me.tableWebSettings.COMCAL_AllowEventCategorySelectColumn)
        End Function

        Public Sub SetCOMCAL_AllowEventCategorySelectNull()
            Me(Me.tableWebSettings.COMCAL_AllowEventCategorySelectColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCOMCAL_AllowEventSponsorSelectNull() As Boolean
            Return Me.IsNull(Me.tableWebSettings.COMCAL_AllowEventSponsorSelectColumn)
        End Function

        Public Sub SetCOMCAL_AllowEventSponsorSelectNull()
            Me(Me.tableWebSettings.COMCAL_AllowEventSponsorSelectColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCOMCAL_AllowUsersToAcceptRegNull() As Boolean
            Return Me.IsNull(Me.tableWebSettings.COMCAL_AllowUsersToAcceptRegColumn)
        End Function

        Public Sub SetCOMCAL_AllowUsersToAcceptRegNull()
            Me(Me.tableWebSettings.COMCAL_AllowUsersToAcceptRegColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCOMCAL_AllowUsersToSetRelLinkNull() As Boolean
            Return Me.IsNull(Me.tableWebSettings.COMCAL_AllowUsersToSetRelLinkColumn)
        End Function

        Public Sub SetCOMCAL_AllowUsersToSetRelLinkNull()
            Me(Me.tableWebSettings.COMCAL_AllowUsersToSetRelLinkColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCOMCAL_SendUserEventApprovalEmailNull() As Boolean
            Return Me.IsNull(Me.tableWebSettings.COMCAL_SendUserEventApprovalEmailColumn)
        End Function

        ''' <summary>
        ''' If the row is inside BeginEdit, this write changes only the proposed value. CancelEdit
        ''' discards it, and EndEdit commits it to the current version.
        ''' </summary>
        Public Sub SetCOMCAL_SendUserEventApprovalEmailNull()
            Me(Me.tableWebSettings.COMCAL_SendUserEventApprovalEmailColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCOMCAL_NotifyCalAdminOnSubmitNull() As Boolean
            Return Me.IsNull(Me.tableWebSettings.COMCAL_NotifyCalAdminOnSubmitColumn)
        End Function

        Public Sub SetCOMCAL_NotifyCalAdminOnSubmitNull()
            Me(Me.tableWebSettings.COMCAL_NotifyCalAdminOnSubmitColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCOMCAL_SubmitLoginsForApprovalNull() As Boolean
            Return Me.IsNull(Me.tableWebSettings.COMCAL_SubmitLoginsForApprovalColumn)
        End Function

        Public Sub SetCOMCAL_SubmitLoginsForApprovalNull()
            Me(Me.tableWebSettings.COMCAL_SubmitLoginsForApprovalColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' The ECOM_ group's methods begin here; as with the others, every null check reads only
        ''' the row's default version.
        ''' </summary>
        Public Function IsECOM_AdminEmailNull() As Boolean
            Return Me.IsNull(Me.tableWebSettings.ECOM_AdminEmailColumn)
        End Function

        Public Sub SetECOM_AdminEmailNull()
            Me(Me.tableWebSettings.ECOM_AdminEmailColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsECOM_AdminPhoneNull() As Boolean
            Return Me.IsNull(Me.tableWebSettings.ECOM_AdminPhoneColumn)
        End Function

        Public Sub SetECOM_AdminPhoneNull()
            Me(Me.tableWebSettings.ECOM_AdminPhoneColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsECOM_InfoURLNull() As Boolean
            Return Me.IsNull(Me.tableWebSettings.ECOM_InfoURLColumn)
        End Function

        Public Sub SetECOM_InfoURLNull()
            Me(Me.tableWebSettings.ECOM_InfoURLColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsECOM_PasswordNull() As Boolean
            Return Me.IsNull(Me.tableWebSettings.ECOM_PasswordColumn)
        End Function

        Public Sub SetECOM_PasswordNull()
            Me(Me.tableWebSettings.ECOM_PasswordColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsECOM_CCEmailNull() As Boolean
            Return Me.IsNull(Me.tableWebSettings.ECOM_CCEmailColumn)
        End Function

        Public Sub SetECOM_CCEmailNull()
            Me(Me.tableWebSettings.ECOM_CCEmailColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsECOM_AllowCanadaShippingNull() As Boolean
            Return Me.IsNull(Me.tableWebSettings.ECOM_AllowCanadaShippingColumn)
        End Function

        Public Sub SetECOM_AllowCanadaShippingNull()
            Me(Me.tableWebSettings.ECOM_AllowCanadaShippingColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsECOM_AllowUSMBShippingNull() As Boolean
            Return Me.IsNull(Me.tableWebSettings.ECOM_AllowUSMBShippingColumn)
        End Function

        Public Sub SetECOM_AllowUSMBShippingNull()
            Me(Me.tableWebSettings.ECOM_AllowUSMBShippingColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Example: calling SetECOM_AcceptVisaNull twice leaves the cell DBNull both times; the
        ''' second call writes the same DBNull again.
        ''' </summary>
        Public Function IsECOM_AcceptVisaNull() As Boolean
            Return Me.IsNull(Me.tableWebSettings.ECOM_AcceptVisaColumn)
        End Function

        Public Sub SetECOM_AcceptVisaNull()
            Me(Me.tableWebSettings.ECOM_AcceptVisaColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsECOM_AcceptMastercardNull() As Boolean
            Return Me.IsNull(Me.tableWebSettings.ECOM_AcceptMastercardColumn)
        End Function

        Public Sub SetECOM_AcceptMastercardNull()
            Me(Me.tableWebSettings.ECOM_AcceptMastercardColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsECOM_AcceptAmexNull() As Boolean
            Return Me.IsNull(Me.tableWebSettings.ECOM_AcceptAmexColumn)
        End Function

        Public Sub SetECOM_AcceptAmexNull()
            Me(Me.tableWebSettings.ECOM_AcceptAmexColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsECOM_AcceptJapaneseCCNull() As Boolean
            Return Me.IsNull(Me.tableWebSettings.ECOM_AcceptJapaneseCCColumn)
        End Function

        Public Sub SetECOM_AcceptJapaneseCCNull()
            Me(Me.tableWebSettings.ECOM_AcceptJapaneseCCColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsECOM_TPNClientCodeNull() As Boolean
            Return Me.IsNull(Me.tableWebSettings.ECOM_TPNClientCodeColumn)
        End Function

        Public Sub SetECOM_TPNClientCodeNull()
            Me(Me.tableWebSettings.ECOM_TPNClientCodeColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' The BC_ group's methods begin here, followed by the single EMAIL_, FD_ and BANNER_ pairs
        ''' and then the late DIR_ pairs.
        ''' </summary>
        Public Function IsBC_AdminEmailNull() As Boolean
            Return Me.IsNull(Me.tableWebSettings.BC_AdminEmailColumn)
        End Function

        Public Sub SetBC_AdminEmailNull()
            Me(Me.tableWebSettings.BC_AdminEmailColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsBC_AdminPhoneNull() As Boolean
            Return Me.IsNull(Me.tableWebSettings.BC_AdminPhoneColumn)
        End Function

        Public Sub SetBC_AdminPhoneNull()
            Me(Me.tableWebSettings.BC_AdminPhoneColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsBC_InfoURLNull() As Boolean
            Return Me.IsNull(Me.tableWebSettings.BC_InfoURLColumn)
        End Function

        Public Sub SetBC_InfoURLNull()
            Me(Me.tableWebSettings.BC_InfoURLColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsBC_ModuleNameNull() As Boolean
            Return Me.IsNull(Me.tableWebSettings.BC_ModuleNameColumn)
        End Function

        Public Sub SetBC_ModuleNameNull()
            Me(Me.tableWebSettings.BC_ModuleNameColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsBC_RequireApprovalOnSubmitNull() As Boolean
            Return Me.IsNull(Me.tableWebSettings.BC_RequireApprovalOnSubmitColumn)
        End Function

        Public Sub SetBC_RequireApprovalOnSubmitNull()
            Me(Me.tableWebSettings.BC_RequireApprovalOnSubmitColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Like every Is…Null here, this throws DeletedRowInaccessibleException on a Deleted row.
        ''' Check RowState first when iterating rows that may have been deleted.
        ''' </summary>
        Public Function IsBC_RequireApprovalOnAllResponsesNull() As Boolean
            Return Me.IsNull(Me.tableWebSettings.BC_RequireApprovalOnAllResponsesColumn)
        End Function

        Public Sub SetBC_RequireApprovalOnAllResponsesNull()
            Me(Me.tableWebSettings.BC_RequireApprovalOnAllResponsesColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsBC_AllowDocUploadNull() As Boolean
            Return Me.IsNull(Me.tableWebSettings.BC_AllowDocUploadColumn)
        End Function

        Public Sub SetBC_AllowDocUploadNull()
            Me(Me.tableWebSettings.BC_AllowDocUploadColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsBC_CategoryFreeFormNull() As Boolean
            Return Me.IsNull(Me.tableWebSettings.BC_CategoryFreeFormColumn)
        End Function

        Public Sub SetBC_CategoryFreeFormNull()
            Me(Me.tableWebSettings.BC_CategoryFreeFormColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsBC_URLNull() As Boolean
            Return Me.IsNull(Me.tableWebSettings.BC_URLColumn)
        End Function

        Public Sub SetBC_URLNull()
            Me(Me.tableWebSettings.BC_URLColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' The only EMAIL_ pair. It uses the column that EMAIL_UnsubscribeEmailColumn returns, as
        ''' the table accessor shows.
        ''' </summary>
        Public Function IsEMAIL_UnsubscribeEmailNull() As Boolean
            Return Me.IsNull(Me.tableWebSettings.EMAIL_UnsubscribeEmailColumn)
        End Function

        Public Sub SetEMAIL_UnsubscribeEmailNull()
            Me(Me.tableWebSettings.EMAIL_UnsubscribeEmailColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsFD_EmailMessageNull() As Boolean
            Return Me.IsNull(Me.tableWebSettings.FD_EmailMessageColumn)
        End Function

        Public Sub SetFD_EmailMessageNull()
            Me(Me.tableWebSettings.FD_EmailMessageColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsFD_MemberEmailMessageNull() As Boolean
            Return Me.IsNull(Me.tableWebSettings.FD_MemberEmailMessageColumn)
        End Function

        Public Sub SetFD_MemberEmailMessageNull()
            Me(Me.tableWebSettings.FD_MemberEmailMessageColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' The single BANNER_ column's check. It reports True both for a never-set cell in a new
        ''' row and after an explicit SetBANNER_EnableRandomRotateNull.
        ''' </summary>
        Public Function IsBANNER_EnableRandomRotateNull() As Boolean
            Return Me.IsNull(Me.tableWebSettings.BANNER_EnableRandomRotateColumn)
        End Function

        Public Sub SetBANNER_EnableRandomRotateNull()
            Me(Me.tableWebSettings.BANNER_EnableRandomRotateColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsDIR_EmailImageNull() As Boolean
            Return Me.IsNull(Me.tableWebSettings.DIR_EmailImageColumn)
        End Function

        Public Sub SetDIR_EmailImageNull()
            Me(Me.tableWebSettings.DIR_EmailImageColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsDIR_EmailFormNull() As Boolean
            Return Me.IsNull(Me.tableWebSettings.DIR_EmailFormColumn)
        End Function

        Public Sub SetDIR_EmailFormNull()
            Me(Me.tableWebSettings.DIR_EmailFormColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsDIR_IncludeListingDescrInSearchNull() As Boolean
            Return Me.IsNull(Me.tableWebSettings.DIR_IncludeListingDescrInSearchColumn)
        End Function

        Public Sub SetDIR_IncludeListingDescrInSearchNull()
            Me(Me.tableWebSettings.DIR_IncludeListingDescrInSearchColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsDIR_AllowAnyActiveListingInDirectoryNull() As Boolean
            Return Me.IsNull(Me.tableWebSettings.DIR_AllowAnyActiveListingInDirectoryColumn)
        End Function

        Public Sub SetDIR_AllowAnyActiveListingInDirectoryNull()
            Me(Me.tableWebSettings.DIR_AllowAnyActiveListingInDirectoryColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' The longest column name in the table. The method names embed it verbatim, so renaming
        ''' the column means renaming both methods and the table accessor together.
        ''' </summary>
        Public Function IsDIR_IncludeBusinessListingInCategoryKeywordSearchNull() As Boolean
            Return Me.IsNull(Me.tableWebSettings.DIR_IncludeBusinessListingInCategoryKeywordSearchColumn)
        End Function

        Public Sub SetDIR_IncludeBusinessListingInCategoryKeywordSearchNull()
            Me(Me.tableWebSettings.DIR_IncludeBusinessListingInCategoryKeywordSearchColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCPNShowCategoryNull() As Boolean
            Return Me.IsNull(Me.tableWebSettings.CPNShowCategoryColumn)
        End Function

        ''' <summary>
        ''' The last pair in the row class. CPNShowCategory is nulled through CPNShowCategoryColumn,
        ''' the final accessor on the table.
        ''' </summary>
        Public Sub SetCPNShowCategoryNull()
            Me(Me.tableWebSettings.CPNShowCategoryColumn) = Global.System.Convert.DBNull
        End Sub
    End Class

    ''' <summary>
    ''' Handler signature for the four WebSettings row events. The sender is the table and the
    ''' argument carries the typed row.
    ''' </summary>
    Public Delegate Sub WebSettingsRowChangeEventHandler(ByVal sender As Object, ByVal e As WebSettingsRowChangeEvent)

    ''' <summary>
    ''' Immutable event argument: the row and the action are fixed in the constructor and only
    ''' exposed through read-only properties.
    ''' </summary>
    Public Class WebSettingsRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As WebSettingsRow
        Private eventAction As Global.System.Data.DataRowAction

        ''' <summary>
        ''' Stores the references as given, with no null check, so a handler may receive Nothing for
        ''' Row if a caller passes it.
        ''' </summary>
        Public Sub New(ByVal row As WebSettingsRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        ''' <summary>
        ''' The row the event concerns, already typed as WebSettingsRow, so handlers need no cast.
        ''' </summary>
        Public ReadOnly Property Row() As WebSettingsRow
            Get
                Return Me.eventRow
            End Get
        End Property

        ''' <summary>
        ''' The DataRowAction passed to the constructor, such as Add, Change or Delete, telling
        ''' handlers what happened to Row.
        ''' </summary>
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
