Partial Class frmInvoiceBrowser
    Inherits WC_WindowsForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmInvoiceBrowser))
        Me.DsInvoicesAndProfiles1 = New Belbenix.dsInvoicesAndProfiles()
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
        Me.cmdPreview = New System.Windows.Forms.Button()
        Me.cmdSelect = New System.Windows.Forms.Button()
        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.cmdAdd = New System.Windows.Forms.Button()
        Me.cmdRemove = New System.Windows.Forms.Button()
        Me.txtInvoiceNum = New System.Windows.Forms.TextBox()
        Me.lstInvoiceNumbers = New System.Windows.Forms.ListBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.rdoPostingBatch = New System.Windows.Forms.RadioButton()
        Me.rdoCreationBatch = New System.Windows.Forms.RadioButton()
        Me.cmdAddBatchNumber = New System.Windows.Forms.Button()
        Me.cmdRemoveBatchNumber = New System.Windows.Forms.Button()
        Me.txtBatchNumber = New System.Windows.Forms.TextBox()
        Me.lstBatchNumbers = New System.Windows.Forms.ListBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.rdoNotSent = New System.Windows.Forms.RadioButton()
        Me.rdoSent = New System.Windows.Forms.RadioButton()
        Me.rdoSentNoPreference = New System.Windows.Forms.RadioButton()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.dteEndDate = New System.Windows.Forms.DateTimePicker()
        Me.dteStartDate = New System.Windows.Forms.DateTimePicker()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.rdoAll = New System.Windows.Forms.RadioButton()
        Me.rdo120 = New System.Windows.Forms.RadioButton()
        Me.rdo90 = New System.Windows.Forms.RadioButton()
        Me.rdo60 = New System.Windows.Forms.RadioButton()
        Me.rdo30 = New System.Windows.Forms.RadioButton()
        Me.rdoCurrent = New System.Windows.Forms.RadioButton()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.daInvoicesAndProfiles = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlSelectCommand2 = New System.Data.SqlClient.SqlCommand()
        Me.dgInvoices = New Xceed.Grid.GridControl()
        Me.colInvoiceNum = New Xceed.Grid.DataBoundColumn()
        Me.colInvoiceDate = New Xceed.Grid.DataBoundColumn()
        Me.colAmountPaid = New Xceed.Grid.DataBoundColumn()
        Me.colProfileID = New Xceed.Grid.DataBoundColumn()
        Me.colBillToName = New Xceed.Grid.DataBoundColumn()
        Me.colBillToAddress1 = New Xceed.Grid.DataBoundColumn()
        Me.colBillToAddress2 = New Xceed.Grid.DataBoundColumn()
        Me.colBillToCity = New Xceed.Grid.DataBoundColumn()
        Me.colBillToState = New Xceed.Grid.DataBoundColumn()
        Me.colBillToZip = New Xceed.Grid.DataBoundColumn()
        Me.colBillToZipExt = New Xceed.Grid.DataBoundColumn()
        Me.colShipToName = New Xceed.Grid.DataBoundColumn()
        Me.colShipToAddress1 = New Xceed.Grid.DataBoundColumn()
        Me.colShipToAddress2 = New Xceed.Grid.DataBoundColumn()
        Me.colShipToCity = New Xceed.Grid.DataBoundColumn()
        Me.colShipToState = New Xceed.Grid.DataBoundColumn()
        Me.colShipToZip = New Xceed.Grid.DataBoundColumn()
        Me.colShipToZipExt = New Xceed.Grid.DataBoundColumn()
        Me.colDateDue = New Xceed.Grid.DataBoundColumn()
        Me.colTerms = New Xceed.Grid.DataBoundColumn()
        Me.colPO = New Xceed.Grid.DataBoundColumn()
        Me.colRep = New Xceed.Grid.DataBoundColumn()
        Me.colShipVia = New Xceed.Grid.DataBoundColumn()
        Me.colDiscountType = New Xceed.Grid.DataBoundColumn()
        Me.colDiscountAmount = New Xceed.Grid.DataBoundColumn()
        Me.colTaxType = New Xceed.Grid.DataBoundColumn()
        Me.colTaxAmount = New Xceed.Grid.DataBoundColumn()
        Me.colShippingCost = New Xceed.Grid.DataBoundColumn()
        Me.colTotalCost = New Xceed.Grid.DataBoundColumn()
        Me.colReferenceNum = New Xceed.Grid.DataBoundColumn()
        Me.colMemo = New Xceed.Grid.DataBoundColumn()
        Me.colCustComments = New Xceed.Grid.DataBoundColumn()
        Me.colDateCreated = New Xceed.Grid.DataBoundColumn()
        Me.colDateChanged = New Xceed.Grid.DataBoundColumn()
        Me.colChangedBy = New Xceed.Grid.DataBoundColumn()
        Me.colPosted = New Xceed.Grid.DataBoundColumn()
        Me.colDatePosted = New Xceed.Grid.DataBoundColumn()
        Me.colBatch_Creation = New Xceed.Grid.DataBoundColumn()
        Me.colBatch_Posting = New Xceed.Grid.DataBoundColumn()
        Me.colProfileId1 = New Xceed.Grid.DataBoundColumn()
        Me.colOrgInd = New Xceed.Grid.DataBoundColumn()
        Me.colOrgName = New Xceed.Grid.DataBoundColumn()
        Me.colFirstName = New Xceed.Grid.DataBoundColumn()
        Me.colLastName = New Xceed.Grid.DataBoundColumn()
        Me.colMi = New Xceed.Grid.DataBoundColumn()
        Me.colPrefix = New Xceed.Grid.DataBoundColumn()
        Me.colSuffix = New Xceed.Grid.DataBoundColumn()
        Me.colTitle = New Xceed.Grid.DataBoundColumn()
        Me.colDepartment = New Xceed.Grid.DataBoundColumn()
        Me.colAddressId = New Xceed.Grid.DataBoundColumn()
        Me.colAddress1 = New Xceed.Grid.DataBoundColumn()
        Me.colAddress2 = New Xceed.Grid.DataBoundColumn()
        Me.colCity = New Xceed.Grid.DataBoundColumn()
        Me.colState = New Xceed.Grid.DataBoundColumn()
        Me.colZip = New Xceed.Grid.DataBoundColumn()
        Me.colZipExt = New Xceed.Grid.DataBoundColumn()
        Me.colCounty = New Xceed.Grid.DataBoundColumn()
        Me.colCountry = New Xceed.Grid.DataBoundColumn()
        Me.colWorkPhone = New Xceed.Grid.DataBoundColumn()
        Me.colPhoneDefault = New Xceed.Grid.DataBoundColumn()
        Me.colHomePhone = New Xceed.Grid.DataBoundColumn()
        Me.colCellPhone = New Xceed.Grid.DataBoundColumn()
        Me.colExt = New Xceed.Grid.DataBoundColumn()
        Me.colFax = New Xceed.Grid.DataBoundColumn()
        Me.colEmail = New Xceed.Grid.DataBoundColumn()
        Me.colWebsite = New Xceed.Grid.DataBoundColumn()
        Me.colMember = New Xceed.Grid.DataBoundColumn()
        Me.colProspect = New Xceed.Grid.DataBoundColumn()
        Me.colEmployee = New Xceed.Grid.DataBoundColumn()
        Me.colVendor = New Xceed.Grid.DataBoundColumn()
        Me.colReportName = New Xceed.Grid.DataBoundColumn()
        Me.colBusinessType = New Xceed.Grid.DataBoundColumn()
        Me.colASF = New Xceed.Grid.DataBoundColumn()
        Me.colEmployeesFT = New Xceed.Grid.DataBoundColumn()
        Me.colEmployeesPT = New Xceed.Grid.DataBoundColumn()
        Me.colNAICSCode = New Xceed.Grid.DataBoundColumn()
        Me.colSicCode = New Xceed.Grid.DataBoundColumn()
        Me.colReferredby = New Xceed.Grid.DataBoundColumn()
        Me.colSalFormal = New Xceed.Grid.DataBoundColumn()
        Me.colSalInformal = New Xceed.Grid.DataBoundColumn()
        Me.colSalMailLabel = New Xceed.Grid.DataBoundColumn()
        Me.colSal4 = New Xceed.Grid.DataBoundColumn()
        Me.colSal5 = New Xceed.Grid.DataBoundColumn()
        Me.colSal6 = New Xceed.Grid.DataBoundColumn()
        Me.colGender = New Xceed.Grid.DataBoundColumn()
        Me.colSSN = New Xceed.Grid.DataBoundColumn()
        Me.colTaxID = New Xceed.Grid.DataBoundColumn()
        Me.colBirthDate = New Xceed.Grid.DataBoundColumn()
        Me.colDateCreated1 = New Xceed.Grid.DataBoundColumn()
        Me.colDateChanged1 = New Xceed.Grid.DataBoundColumn()
        Me.colUC1 = New Xceed.Grid.DataBoundColumn()
        Me.colUC2 = New Xceed.Grid.DataBoundColumn()
        Me.colUC3 = New Xceed.Grid.DataBoundColumn()
        Me.colUC4 = New Xceed.Grid.DataBoundColumn()
        Me.colUC5 = New Xceed.Grid.DataBoundColumn()
        Me.colUC6 = New Xceed.Grid.DataBoundColumn()
        Me.colUC7 = New Xceed.Grid.DataBoundColumn()
        Me.colUC8 = New Xceed.Grid.DataBoundColumn()
        Me.colUC9 = New Xceed.Grid.DataBoundColumn()
        Me.colUC10 = New Xceed.Grid.DataBoundColumn()
        Me.colUserName = New Xceed.Grid.DataBoundColumn()
        Me.colPassword = New Xceed.Grid.DataBoundColumn()
        Me.colPreferedContact = New Xceed.Grid.DataBoundColumn()
        Me.colInactive = New Xceed.Grid.DataBoundColumn()
        Me.colDateInactive = New Xceed.Grid.DataBoundColumn()
        Me.colCustStatus = New Xceed.Grid.DataBoundColumn()
        Me.colSoldBy = New Xceed.Grid.DataBoundColumn()
        Me.colAssignedTo = New Xceed.Grid.DataBoundColumn()
        Me.colBillManually = New Xceed.Grid.DataBoundColumn()
        Me.colPreferredPaymentMethod = New Xceed.Grid.DataBoundColumn()
        Me.colCreditRating = New Xceed.Grid.DataBoundColumn()
        Me.colDBA = New Xceed.Grid.DataBoundColumn()
        Me.colRevenueItem = New Xceed.Grid.DataBoundColumn()
        Me.colMemberSince = New Xceed.Grid.DataBoundColumn()
        Me.colSoldByName = New Xceed.Grid.DataBoundColumn()
        Me.colCollectionRepName = New Xceed.Grid.DataBoundColumn()
        Me.colInvoiceAnchorMonth = New Xceed.Grid.DataBoundColumn()
        Me.colProfileDuesAnchorMonth = New Xceed.Grid.DataBoundColumn()
        Me.colPreferredBillingMethod = New Xceed.Grid.DataBoundColumn()
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.MenuItem2 = New System.Windows.Forms.MenuItem()
        Me.MenuItem3 = New System.Windows.Forms.MenuItem()
        Me.MenuItem19 = New System.Windows.Forms.MenuItem()
        Me.MenuItem22 = New System.Windows.Forms.MenuItem()
        Me.MenuItem20 = New System.Windows.Forms.MenuItem()
        Me.MenuItem4 = New System.Windows.Forms.MenuItem()
        Me.MenuItem5 = New System.Windows.Forms.MenuItem()
        Me.MenuItem6 = New System.Windows.Forms.MenuItem()
        Me.MenuItem7 = New System.Windows.Forms.MenuItem()
        Me.MenuItem8 = New System.Windows.Forms.MenuItem()
        Me.MenuItem12 = New System.Windows.Forms.MenuItem()
        Me.MenuItem16 = New System.Windows.Forms.MenuItem()
        Me.MenuItem9 = New System.Windows.Forms.MenuItem()
        Me.MenuItem13 = New System.Windows.Forms.MenuItem()
        Me.MenuItem17 = New System.Windows.Forms.MenuItem()
        Me.MenuItem10 = New System.Windows.Forms.MenuItem()
        Me.MenuItem14 = New System.Windows.Forms.MenuItem()
        Me.MenuItem18 = New System.Windows.Forms.MenuItem()
        Me.MenuItem11 = New System.Windows.Forms.MenuItem()
        Me.MenuItem15 = New System.Windows.Forms.MenuItem()
        Me.MenuItem21 = New System.Windows.Forms.MenuItem()
        Me.MenuItem23 = New System.Windows.Forms.MenuItem()
        Me.MenuItem24 = New System.Windows.Forms.MenuItem()
        Me.MenuItem25 = New System.Windows.Forms.MenuItem()
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate1InvoiceNum = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1InvoiceDate = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1AmountPaid = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ProfileID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1BillToName = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1BillToAddress1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1BillToAddress2 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1BillToCity = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1BillToState = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1BillToZip = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1BillToZipExt = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ShipToName = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ShipToAddress1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ShipToAddress2 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ShipToCity = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ShipToState = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ShipToZip = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ShipToZipExt = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1DateDue = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Terms = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1PO = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Rep = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ShipVia = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1DiscountType = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1DiscountAmount = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1TaxType = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1TaxAmount = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ShippingCost = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1TotalCost = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ReferenceNum = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Memo = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1CustComments = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1DateCreated = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1DateChanged = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ChangedBy = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Posted = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1DatePosted = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Batch_Creation = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Batch_Posting = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ProfileId1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1OrgInd = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1OrgName = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1FirstName = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1LastName = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Mi = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Prefix = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Suffix = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Title = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Department = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1AddressId = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Address1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Address2 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1City = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1State = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Zip = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ZipExt = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1County = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Country = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1WorkPhone = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1PhoneDefault = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1HomePhone = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1CellPhone = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Ext = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Fax = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Email = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Website = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Member = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Prospect = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Employee = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Vendor = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ReportName = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1BusinessType = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ASF = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1EmployeesFT = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1EmployeesPT = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1NAICSCode = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1SicCode = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Referredby = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1SalFormal = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1SalInformal = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1SalMailLabel = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Sal4 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Sal5 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Sal6 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Gender = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1SSN = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1TaxID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1BirthDate = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1DateCreated1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1DateChanged1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1UC1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1UC2 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1UC3 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1UC4 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1UC5 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1UC6 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1UC7 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1UC8 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1UC9 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1UC10 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1UserName = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Password = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1PreferedContact = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Inactive = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1DateInactive = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1CustStatus = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1SoldBy = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1AssignedTo = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1BillManually = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1PreferredPaymentMethod = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1CreditRating = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1DBA = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1RevenueItem = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1MemberSince = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1SoldByName = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1CollectionRepName = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1InvoiceAnchorMonth = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ProfileDuesAnchorMonth = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1PreferredBillingMethod = New Xceed.Grid.DataCell()
        Me.GroupByRow1 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow1InvoiceNum = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1InvoiceDate = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1AmountPaid = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ProfileID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1BillToName = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1BillToAddress1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1BillToAddress2 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1BillToCity = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1BillToState = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1BillToZip = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1BillToZipExt = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ShipToName = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ShipToAddress1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ShipToAddress2 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ShipToCity = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ShipToState = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ShipToZip = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ShipToZipExt = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1DateDue = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Terms = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1PO = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Rep = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ShipVia = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1DiscountType = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1DiscountAmount = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1TaxType = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1TaxAmount = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ShippingCost = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1TotalCost = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ReferenceNum = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Memo = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1CustComments = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1DateCreated = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1DateChanged = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ChangedBy = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Posted = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1DatePosted = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Batch_Creation = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Batch_Posting = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ProfileId1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1OrgInd = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1OrgName = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1FirstName = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1LastName = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Mi = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Prefix = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Suffix = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Title = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Department = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1AddressId = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Address1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Address2 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1City = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1State = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Zip = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ZipExt = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1County = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Country = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1WorkPhone = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1PhoneDefault = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1HomePhone = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1CellPhone = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Ext = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Fax = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Email = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Website = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Member = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Prospect = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Employee = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Vendor = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ReportName = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1BusinessType = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ASF = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1EmployeesFT = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1EmployeesPT = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1NAICSCode = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1SicCode = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Referredby = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1SalFormal = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1SalInformal = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1SalMailLabel = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Sal4 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Sal5 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Sal6 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Gender = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1SSN = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1TaxID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1BirthDate = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1DateCreated1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1DateChanged1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1UC1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1UC2 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1UC3 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1UC4 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1UC5 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1UC6 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1UC7 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1UC8 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1UC9 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1UC10 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1UserName = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Password = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1PreferedContact = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Inactive = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1DateInactive = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1CustStatus = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1SoldBy = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1AssignedTo = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1BillManually = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1PreferredPaymentMethod = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1CreditRating = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1DBA = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1RevenueItem = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1MemberSince = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1SoldByName = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1CollectionRepName = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1InvoiceAnchorMonth = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ProfileDuesAnchorMonth = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1PreferredBillingMethod = New Xceed.Grid.ColumnManagerCell()
        Me.cmdExcelExport = New System.Windows.Forms.Button()
        Me.lnkPreferredBillingMethod = New System.Windows.Forms.LinkLabel()
        Me.lnkEmailSelectedInvoices = New System.Windows.Forms.LinkLabel()
        Me.lnkPrintSelectedInvoices = New System.Windows.Forms.LinkLabel()
        CType(Me.DsInvoicesAndProfiles1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.dgInvoices, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DsInvoicesAndProfiles1
        '
        Me.DsInvoicesAndProfiles1.DataSetName = "dsInvoicesAndProfiles"
        Me.DsInvoicesAndProfiles1.EnforceConstraints = False
        Me.DsInvoicesAndProfiles1.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DsInvoicesAndProfiles1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'SqlConnection1
        '
        Me.SqlConnection1.ConnectionString = Global.BelreNo.WC_ApplicationManager.ApplicationInstance.ConnectionString
        Me.SqlConnection1.FireInfoMessageEventOnUserErrors = False
        '
        'cmdPreview
        '
        Me.cmdPreview.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdPreview.Location = New System.Drawing.Point(16, 480)
        Me.cmdPreview.Name = "cmdPreview"
        Me.cmdPreview.Size = New System.Drawing.Size(120, 24)
        Me.cmdPreview.TabIndex = 0
        Me.cmdPreview.Text = "Preview"
        '
        'cmdSelect
        '
        Me.cmdSelect.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdSelect.Location = New System.Drawing.Point(144, 480)
        Me.cmdSelect.Name = "cmdSelect"
        Me.cmdSelect.Size = New System.Drawing.Size(120, 24)
        Me.cmdSelect.TabIndex = 1
        Me.cmdSelect.Text = "Select"
        '
        'SqlCommand1
        '
        Me.SqlCommand1.Connection = Me.SqlConnection1
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(16, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(168, 16)
        Me.Label1.TabIndex = 18
        Me.Label1.Text = "Select Invoices"
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(8, 32)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(648, 208)
        Me.TabControl1.TabIndex = 23
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.cmdAdd)
        Me.TabPage1.Controls.Add(Me.cmdRemove)
        Me.TabPage1.Controls.Add(Me.txtInvoiceNum)
        Me.TabPage1.Controls.Add(Me.lstInvoiceNumbers)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Location = New System.Drawing.Point(4, 23)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(640, 181)
        Me.TabPage1.TabIndex = 4
        Me.TabPage1.Text = "Invoice Numbers"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'cmdAdd
        '
        Me.cmdAdd.Location = New System.Drawing.Point(152, 32)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(75, 23)
        Me.cmdAdd.TabIndex = 1
        Me.cmdAdd.Text = "Add"
        '
        'cmdRemove
        '
        Me.cmdRemove.Location = New System.Drawing.Point(224, 32)
        Me.cmdRemove.Name = "cmdRemove"
        Me.cmdRemove.Size = New System.Drawing.Size(75, 23)
        Me.cmdRemove.TabIndex = 2
        Me.cmdRemove.Text = "Remove"
        '
        'txtInvoiceNum
        '
        Me.txtInvoiceNum.Location = New System.Drawing.Point(8, 32)
        Me.txtInvoiceNum.Name = "txtInvoiceNum"
        Me.txtInvoiceNum.Size = New System.Drawing.Size(144, 22)
        Me.txtInvoiceNum.TabIndex = 0
        '
        'lstInvoiceNumbers
        '
        Me.lstInvoiceNumbers.ItemHeight = 14
        Me.lstInvoiceNumbers.Location = New System.Drawing.Point(8, 56)
        Me.lstInvoiceNumbers.Name = "lstInvoiceNumbers"
        Me.lstInvoiceNumbers.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.lstInvoiceNumbers.Size = New System.Drawing.Size(288, 116)
        Me.lstInvoiceNumbers.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(8, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(320, 16)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Invoice Numbers (ignores all other criteria)"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Label8)
        Me.TabPage3.Controls.Add(Me.rdoPostingBatch)
        Me.TabPage3.Controls.Add(Me.rdoCreationBatch)
        Me.TabPage3.Controls.Add(Me.cmdAddBatchNumber)
        Me.TabPage3.Controls.Add(Me.cmdRemoveBatchNumber)
        Me.TabPage3.Controls.Add(Me.txtBatchNumber)
        Me.TabPage3.Controls.Add(Me.lstBatchNumbers)
        Me.TabPage3.Controls.Add(Me.Label4)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(640, 182)
        Me.TabPage3.TabIndex = 6
        Me.TabPage3.Text = "Batch Numbers"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(317, 56)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(128, 14)
        Me.Label8.TabIndex = 15
        Me.Label8.Text = "Batch Type Search:"
        '
        'rdoPostingBatch
        '
        Me.rdoPostingBatch.AutoSize = True
        Me.rdoPostingBatch.Location = New System.Drawing.Point(317, 99)
        Me.rdoPostingBatch.Name = "rdoPostingBatch"
        Me.rdoPostingBatch.Size = New System.Drawing.Size(111, 18)
        Me.rdoPostingBatch.TabIndex = 14
        Me.rdoPostingBatch.Text = "Posting Batch"
        Me.rdoPostingBatch.UseVisualStyleBackColor = True
        '
        'rdoCreationBatch
        '
        Me.rdoCreationBatch.AutoSize = True
        Me.rdoCreationBatch.Checked = True
        Me.rdoCreationBatch.Location = New System.Drawing.Point(317, 75)
        Me.rdoCreationBatch.Name = "rdoCreationBatch"
        Me.rdoCreationBatch.Size = New System.Drawing.Size(118, 18)
        Me.rdoCreationBatch.TabIndex = 13
        Me.rdoCreationBatch.TabStop = True
        Me.rdoCreationBatch.Text = "Creation Batch"
        Me.rdoCreationBatch.UseVisualStyleBackColor = True
        '
        'cmdAddBatchNumber
        '
        Me.cmdAddBatchNumber.Location = New System.Drawing.Point(152, 32)
        Me.cmdAddBatchNumber.Name = "cmdAddBatchNumber"
        Me.cmdAddBatchNumber.Size = New System.Drawing.Size(75, 23)
        Me.cmdAddBatchNumber.TabIndex = 9
        Me.cmdAddBatchNumber.Text = "Add"
        '
        'cmdRemoveBatchNumber
        '
        Me.cmdRemoveBatchNumber.Location = New System.Drawing.Point(224, 32)
        Me.cmdRemoveBatchNumber.Name = "cmdRemoveBatchNumber"
        Me.cmdRemoveBatchNumber.Size = New System.Drawing.Size(75, 23)
        Me.cmdRemoveBatchNumber.TabIndex = 10
        Me.cmdRemoveBatchNumber.Text = "Remove"
        '
        'txtBatchNumber
        '
        Me.txtBatchNumber.Location = New System.Drawing.Point(8, 32)
        Me.txtBatchNumber.Name = "txtBatchNumber"
        Me.txtBatchNumber.Size = New System.Drawing.Size(144, 22)
        Me.txtBatchNumber.TabIndex = 8
        '
        'lstBatchNumbers
        '
        Me.lstBatchNumbers.ItemHeight = 14
        Me.lstBatchNumbers.Location = New System.Drawing.Point(8, 56)
        Me.lstBatchNumbers.Name = "lstBatchNumbers"
        Me.lstBatchNumbers.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.lstBatchNumbers.Size = New System.Drawing.Size(288, 116)
        Me.lstBatchNumbers.TabIndex = 11
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(8, 8)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(320, 16)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "Batch Numbers (ignores all other criteria)"
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.Label9)
        Me.TabPage4.Controls.Add(Me.rdoNotSent)
        Me.TabPage4.Controls.Add(Me.rdoSent)
        Me.TabPage4.Controls.Add(Me.rdoSentNoPreference)
        Me.TabPage4.Controls.Add(Me.Label7)
        Me.TabPage4.Controls.Add(Me.Label6)
        Me.TabPage4.Controls.Add(Me.Label5)
        Me.TabPage4.Controls.Add(Me.dteEndDate)
        Me.TabPage4.Controls.Add(Me.dteStartDate)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(640, 182)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Invoice Dates"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(8, 84)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(264, 16)
        Me.Label9.TabIndex = 10
        Me.Label9.Text = "Sent Status:"
        '
        'rdoNotSent
        '
        Me.rdoNotSent.AutoSize = True
        Me.rdoNotSent.Location = New System.Drawing.Point(11, 151)
        Me.rdoNotSent.Name = "rdoNotSent"
        Me.rdoNotSent.Size = New System.Drawing.Size(80, 18)
        Me.rdoNotSent.TabIndex = 9
        Me.rdoNotSent.Text = "Not Sent"
        Me.rdoNotSent.UseVisualStyleBackColor = True
        '
        'rdoSent
        '
        Me.rdoSent.AutoSize = True
        Me.rdoSent.Location = New System.Drawing.Point(11, 127)
        Me.rdoSent.Name = "rdoSent"
        Me.rdoSent.Size = New System.Drawing.Size(54, 18)
        Me.rdoSent.TabIndex = 8
        Me.rdoSent.Text = "Sent"
        Me.rdoSent.UseVisualStyleBackColor = True
        '
        'rdoSentNoPreference
        '
        Me.rdoSentNoPreference.AutoSize = True
        Me.rdoSentNoPreference.Checked = True
        Me.rdoSentNoPreference.Location = New System.Drawing.Point(11, 103)
        Me.rdoSentNoPreference.Name = "rdoSentNoPreference"
        Me.rdoSentNoPreference.Size = New System.Drawing.Size(114, 18)
        Me.rdoSentNoPreference.TabIndex = 7
        Me.rdoSentNoPreference.TabStop = True
        Me.rdoSentNoPreference.Text = "No Preference"
        Me.rdoSentNoPreference.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(8, 8)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(264, 16)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "Invoice Dates Between:"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(168, 32)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(128, 16)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "End Date"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(8, 32)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(128, 16)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Start Date"
        '
        'dteEndDate
        '
        Me.dteEndDate.Checked = False
        Me.dteEndDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteEndDate.Location = New System.Drawing.Point(168, 48)
        Me.dteEndDate.Name = "dteEndDate"
        Me.dteEndDate.Size = New System.Drawing.Size(128, 22)
        Me.dteEndDate.TabIndex = 3
        '
        'dteStartDate
        '
        Me.dteStartDate.Checked = False
        Me.dteStartDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteStartDate.Location = New System.Drawing.Point(8, 48)
        Me.dteStartDate.Name = "dteStartDate"
        Me.dteStartDate.Size = New System.Drawing.Size(128, 22)
        Me.dteStartDate.TabIndex = 1
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Label3)
        Me.TabPage2.Controls.Add(Me.rdoAll)
        Me.TabPage2.Controls.Add(Me.rdo120)
        Me.TabPage2.Controls.Add(Me.rdo90)
        Me.TabPage2.Controls.Add(Me.rdo60)
        Me.TabPage2.Controls.Add(Me.rdo30)
        Me.TabPage2.Controls.Add(Me.rdoCurrent)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(640, 182)
        Me.TabPage2.TabIndex = 5
        Me.TabPage2.Text = "Open Invoices"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(16, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(288, 16)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Open Invoices (ignores all other criteria)"
        '
        'rdoAll
        '
        Me.rdoAll.Location = New System.Drawing.Point(16, 32)
        Me.rdoAll.Name = "rdoAll"
        Me.rdoAll.Size = New System.Drawing.Size(192, 24)
        Me.rdoAll.TabIndex = 5
        Me.rdoAll.Text = "All Invoices Past Due"
        '
        'rdo120
        '
        Me.rdo120.Location = New System.Drawing.Point(16, 152)
        Me.rdo120.Name = "rdo120"
        Me.rdo120.Size = New System.Drawing.Size(152, 24)
        Me.rdo120.TabIndex = 4
        Me.rdo120.Text = "120+ Days Past Due"
        '
        'rdo90
        '
        Me.rdo90.Location = New System.Drawing.Point(16, 128)
        Me.rdo90.Name = "rdo90"
        Me.rdo90.Size = New System.Drawing.Size(152, 24)
        Me.rdo90.TabIndex = 3
        Me.rdo90.Text = "90 Days Past Due"
        '
        'rdo60
        '
        Me.rdo60.Location = New System.Drawing.Point(16, 104)
        Me.rdo60.Name = "rdo60"
        Me.rdo60.Size = New System.Drawing.Size(152, 24)
        Me.rdo60.TabIndex = 2
        Me.rdo60.Text = "60 Days Past Due"
        '
        'rdo30
        '
        Me.rdo30.Location = New System.Drawing.Point(16, 80)
        Me.rdo30.Name = "rdo30"
        Me.rdo30.Size = New System.Drawing.Size(152, 24)
        Me.rdo30.TabIndex = 1
        Me.rdo30.Text = "30 Days Past Due"
        '
        'rdoCurrent
        '
        Me.rdoCurrent.Location = New System.Drawing.Point(16, 56)
        Me.rdoCurrent.Name = "rdoCurrent"
        Me.rdoCurrent.Size = New System.Drawing.Size(280, 24)
        Me.rdoCurrent.TabIndex = 0
        Me.rdoCurrent.Text = "Current (Less Than 30 Days Past Due)"
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button1.Location = New System.Drawing.Point(280, 480)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(120, 24)
        Me.Button1.TabIndex = 24
        Me.Button1.Text = "Get SQL"
        Me.Button1.Visible = False
        '
        'daInvoicesAndProfiles
        '
        Me.daInvoicesAndProfiles.SelectCommand = Me.SqlSelectCommand2
        '
        'SqlSelectCommand2
        '
        Me.SqlSelectCommand2.CommandText = "SELECT * FROM dbo.Invoice INNER JOIN dbo.Profile ON dbo.Invoice.ProfileID = dbo.P" &
    "rofile.ProfileId"
        Me.SqlSelectCommand2.Connection = Me.SqlConnection1
        '
        'dgInvoices
        '
        Me.dgInvoices.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgInvoices.Columns.Add(Me.colInvoiceNum)
        Me.dgInvoices.Columns.Add(Me.colInvoiceDate)
        Me.dgInvoices.Columns.Add(Me.colAmountPaid)
        Me.dgInvoices.Columns.Add(Me.colProfileID)
        Me.dgInvoices.Columns.Add(Me.colBillToName)
        Me.dgInvoices.Columns.Add(Me.colBillToAddress1)
        Me.dgInvoices.Columns.Add(Me.colBillToAddress2)
        Me.dgInvoices.Columns.Add(Me.colBillToCity)
        Me.dgInvoices.Columns.Add(Me.colBillToState)
        Me.dgInvoices.Columns.Add(Me.colBillToZip)
        Me.dgInvoices.Columns.Add(Me.colBillToZipExt)
        Me.dgInvoices.Columns.Add(Me.colShipToName)
        Me.dgInvoices.Columns.Add(Me.colShipToAddress1)
        Me.dgInvoices.Columns.Add(Me.colShipToAddress2)
        Me.dgInvoices.Columns.Add(Me.colShipToCity)
        Me.dgInvoices.Columns.Add(Me.colShipToState)
        Me.dgInvoices.Columns.Add(Me.colShipToZip)
        Me.dgInvoices.Columns.Add(Me.colShipToZipExt)
        Me.dgInvoices.Columns.Add(Me.colDateDue)
        Me.dgInvoices.Columns.Add(Me.colTerms)
        Me.dgInvoices.Columns.Add(Me.colPO)
        Me.dgInvoices.Columns.Add(Me.colRep)
        Me.dgInvoices.Columns.Add(Me.colShipVia)
        Me.dgInvoices.Columns.Add(Me.colDiscountType)
        Me.dgInvoices.Columns.Add(Me.colDiscountAmount)
        Me.dgInvoices.Columns.Add(Me.colTaxType)
        Me.dgInvoices.Columns.Add(Me.colTaxAmount)
        Me.dgInvoices.Columns.Add(Me.colShippingCost)
        Me.dgInvoices.Columns.Add(Me.colTotalCost)
        Me.dgInvoices.Columns.Add(Me.colReferenceNum)
        Me.dgInvoices.Columns.Add(Me.colMemo)
        Me.dgInvoices.Columns.Add(Me.colCustComments)
        Me.dgInvoices.Columns.Add(Me.colDateCreated)
        Me.dgInvoices.Columns.Add(Me.colDateChanged)
        Me.dgInvoices.Columns.Add(Me.colChangedBy)
        Me.dgInvoices.Columns.Add(Me.colPosted)
        Me.dgInvoices.Columns.Add(Me.colDatePosted)
        Me.dgInvoices.Columns.Add(Me.colBatch_Creation)
        Me.dgInvoices.Columns.Add(Me.colBatch_Posting)
        Me.dgInvoices.Columns.Add(Me.colProfileId1)
        Me.dgInvoices.Columns.Add(Me.colOrgInd)
        Me.dgInvoices.Columns.Add(Me.colOrgName)
        Me.dgInvoices.Columns.Add(Me.colFirstName)
        Me.dgInvoices.Columns.Add(Me.colLastName)
        Me.dgInvoices.Columns.Add(Me.colMi)
        Me.dgInvoices.Columns.Add(Me.colPrefix)
        Me.dgInvoices.Columns.Add(Me.colSuffix)
        Me.dgInvoices.Columns.Add(Me.colTitle)
        Me.dgInvoices.Columns.Add(Me.colDepartment)
        Me.dgInvoices.Columns.Add(Me.colAddressId)
        Me.dgInvoices.Columns.Add(Me.colAddress1)
        Me.dgInvoices.Columns.Add(Me.colAddress2)
        Me.dgInvoices.Columns.Add(Me.colCity)
        Me.dgInvoices.Columns.Add(Me.colState)
        Me.dgInvoices.Columns.Add(Me.colZip)
        Me.dgInvoices.Columns.Add(Me.colZipExt)
        Me.dgInvoices.Columns.Add(Me.colCounty)
        Me.dgInvoices.Columns.Add(Me.colCountry)
        Me.dgInvoices.Columns.Add(Me.colWorkPhone)
        Me.dgInvoices.Columns.Add(Me.colPhoneDefault)
        Me.dgInvoices.Columns.Add(Me.colHomePhone)
        Me.dgInvoices.Columns.Add(Me.colCellPhone)
        Me.dgInvoices.Columns.Add(Me.colExt)
        Me.dgInvoices.Columns.Add(Me.colFax)
        Me.dgInvoices.Columns.Add(Me.colEmail)
        Me.dgInvoices.Columns.Add(Me.colWebsite)
        Me.dgInvoices.Columns.Add(Me.colMember)
        Me.dgInvoices.Columns.Add(Me.colProspect)
        Me.dgInvoices.Columns.Add(Me.colEmployee)
        Me.dgInvoices.Columns.Add(Me.colVendor)
        Me.dgInvoices.Columns.Add(Me.colReportName)
        Me.dgInvoices.Columns.Add(Me.colBusinessType)
        Me.dgInvoices.Columns.Add(Me.colASF)
        Me.dgInvoices.Columns.Add(Me.colEmployeesFT)
        Me.dgInvoices.Columns.Add(Me.colEmployeesPT)
        Me.dgInvoices.Columns.Add(Me.colNAICSCode)
        Me.dgInvoices.Columns.Add(Me.colSicCode)
        Me.dgInvoices.Columns.Add(Me.colReferredby)
        Me.dgInvoices.Columns.Add(Me.colSalFormal)
        Me.dgInvoices.Columns.Add(Me.colSalInformal)
        Me.dgInvoices.Columns.Add(Me.colSalMailLabel)
        Me.dgInvoices.Columns.Add(Me.colSal4)
        Me.dgInvoices.Columns.Add(Me.colSal5)
        Me.dgInvoices.Columns.Add(Me.colSal6)
        Me.dgInvoices.Columns.Add(Me.colGender)
        Me.dgInvoices.Columns.Add(Me.colSSN)
        Me.dgInvoices.Columns.Add(Me.colTaxID)
        Me.dgInvoices.Columns.Add(Me.colBirthDate)
        Me.dgInvoices.Columns.Add(Me.colDateCreated1)
        Me.dgInvoices.Columns.Add(Me.colDateChanged1)
        Me.dgInvoices.Columns.Add(Me.colUC1)
        Me.dgInvoices.Columns.Add(Me.colUC2)
        Me.dgInvoices.Columns.Add(Me.colUC3)
        Me.dgInvoices.Columns.Add(Me.colUC4)
        Me.dgInvoices.Columns.Add(Me.colUC5)
        Me.dgInvoices.Columns.Add(Me.colUC6)
        Me.dgInvoices.Columns.Add(Me.colUC7)
        Me.dgInvoices.Columns.Add(Me.colUC8)
        Me.dgInvoices.Columns.Add(Me.colUC9)
        Me.dgInvoices.Columns.Add(Me.colUC10)
        Me.dgInvoices.Columns.Add(Me.colUserName)
        Me.dgInvoices.Columns.Add(Me.colPassword)
        Me.dgInvoices.Columns.Add(Me.colPreferedContact)
        Me.dgInvoices.Columns.Add(Me.colInactive)
        Me.dgInvoices.Columns.Add(Me.colDateInactive)
        Me.dgInvoices.Columns.Add(Me.colCustStatus)
        Me.dgInvoices.Columns.Add(Me.colSoldBy)
        Me.dgInvoices.Columns.Add(Me.colAssignedTo)
        Me.dgInvoices.Columns.Add(Me.colBillManually)
        Me.dgInvoices.Columns.Add(Me.colPreferredPaymentMethod)
        Me.dgInvoices.Columns.Add(Me.colCreditRating)
        Me.dgInvoices.Columns.Add(Me.colDBA)
        Me.dgInvoices.Columns.Add(Me.colRevenueItem)
        Me.dgInvoices.Columns.Add(Me.colMemberSince)
        Me.dgInvoices.Columns.Add(Me.colSoldByName)
        Me.dgInvoices.Columns.Add(Me.colCollectionRepName)
        Me.dgInvoices.Columns.Add(Me.colInvoiceAnchorMonth)
        Me.dgInvoices.Columns.Add(Me.colProfileDuesAnchorMonth)
        Me.dgInvoices.Columns.Add(Me.colPreferredBillingMethod)
        Me.dgInvoices.ContextMenu = Me.ContextMenu1
        Me.dgInvoices.DataMember = "Table"
        Me.dgInvoices.DataRowTemplate = Me.dataRowTemplate1
        Me.dgInvoices.DataSource = Me.DsInvoicesAndProfiles1
        Me.dgInvoices.FixedHeaderRows.Add(Me.GroupByRow1)
        Me.dgInvoices.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.dgInvoices.Location = New System.Drawing.Point(8, 264)
        Me.dgInvoices.Name = "dgInvoices"
        Me.dgInvoices.ReadOnly = True
        Me.dgInvoices.Size = New System.Drawing.Size(648, 208)
        Me.dgInvoices.TabIndex = 25
        '
        'colInvoiceNum
        '
        Me.colInvoiceNum.SortDirection = Xceed.Grid.SortDirection.None
        Me.colInvoiceNum.Title = "Invoice Num"
        Me.colInvoiceNum.VisibleIndex = 0
        Me.colInvoiceNum.Width = 122
        Me.colInvoiceNum.Initialize("InvoiceNum")
        '
        'colInvoiceDate
        '
        Me.colInvoiceDate.FormatSpecifier = "d"
        Me.colInvoiceDate.SortDirection = Xceed.Grid.SortDirection.None
        Me.colInvoiceDate.Title = "Invoice Date"
        Me.colInvoiceDate.VisibleIndex = 2
        Me.colInvoiceDate.Width = 112
        Me.colInvoiceDate.Initialize("InvoiceDate")
        '
        'colAmountPaid
        '
        Me.colAmountPaid.FormatSpecifier = "c"
        Me.colAmountPaid.SortDirection = Xceed.Grid.SortDirection.None
        Me.colAmountPaid.Title = "Amount Paid"
        Me.colAmountPaid.VisibleIndex = 6
        Me.colAmountPaid.Width = 171
        Me.colAmountPaid.Initialize("AmountPaid")
        '
        'colProfileID
        '
        Me.colProfileID.SortDirection = Xceed.Grid.SortDirection.None
        Me.colProfileID.Title = "ProfileID"
        Me.colProfileID.VisibleIndex = 10
        Me.colProfileID.Initialize("ProfileID")
        '
        'colBillToName
        '
        Me.colBillToName.SortDirection = Xceed.Grid.SortDirection.None
        Me.colBillToName.Title = "BillToName"
        Me.colBillToName.VisibleIndex = 11
        Me.colBillToName.Initialize("BillToName")
        '
        'colBillToAddress1
        '
        Me.colBillToAddress1.SortDirection = Xceed.Grid.SortDirection.None
        Me.colBillToAddress1.Title = "BillToAddress1"
        Me.colBillToAddress1.VisibleIndex = 12
        Me.colBillToAddress1.Initialize("BillToAddress1")
        '
        'colBillToAddress2
        '
        Me.colBillToAddress2.SortDirection = Xceed.Grid.SortDirection.None
        Me.colBillToAddress2.Title = "BillToAddress2"
        Me.colBillToAddress2.VisibleIndex = 13
        Me.colBillToAddress2.Initialize("BillToAddress2")
        '
        'colBillToCity
        '
        Me.colBillToCity.SortDirection = Xceed.Grid.SortDirection.None
        Me.colBillToCity.Title = "BillToCity"
        Me.colBillToCity.VisibleIndex = 14
        Me.colBillToCity.Initialize("BillToCity")
        '
        'colBillToState
        '
        Me.colBillToState.SortDirection = Xceed.Grid.SortDirection.None
        Me.colBillToState.Title = "BillToState"
        Me.colBillToState.VisibleIndex = 15
        Me.colBillToState.Initialize("BillToState")
        '
        'colBillToZip
        '
        Me.colBillToZip.SortDirection = Xceed.Grid.SortDirection.None
        Me.colBillToZip.Title = "BillToZip"
        Me.colBillToZip.VisibleIndex = 16
        Me.colBillToZip.Initialize("BillToZip")
        '
        'colBillToZipExt
        '
        Me.colBillToZipExt.SortDirection = Xceed.Grid.SortDirection.None
        Me.colBillToZipExt.Title = "BillToZipExt"
        Me.colBillToZipExt.VisibleIndex = 17
        Me.colBillToZipExt.Initialize("BillToZipExt")
        '
        'colShipToName
        '
        Me.colShipToName.SortDirection = Xceed.Grid.SortDirection.None
        Me.colShipToName.Title = "ShipToName"
        Me.colShipToName.VisibleIndex = 18
        Me.colShipToName.Initialize("ShipToName")
        '
        'colShipToAddress1
        '
        Me.colShipToAddress1.SortDirection = Xceed.Grid.SortDirection.None
        Me.colShipToAddress1.Title = "ShipToAddress1"
        Me.colShipToAddress1.VisibleIndex = 19
        Me.colShipToAddress1.Initialize("ShipToAddress1")
        '
        'colShipToAddress2
        '
        Me.colShipToAddress2.SortDirection = Xceed.Grid.SortDirection.None
        Me.colShipToAddress2.Title = "ShipToAddress2"
        Me.colShipToAddress2.VisibleIndex = 20
        Me.colShipToAddress2.Initialize("ShipToAddress2")
        '
        'colShipToCity
        '
        Me.colShipToCity.SortDirection = Xceed.Grid.SortDirection.None
        Me.colShipToCity.Title = "ShipToCity"
        Me.colShipToCity.VisibleIndex = 21
        Me.colShipToCity.Initialize("ShipToCity")
        '
        'colShipToState
        '
        Me.colShipToState.SortDirection = Xceed.Grid.SortDirection.None
        Me.colShipToState.Title = "ShipToState"
        Me.colShipToState.VisibleIndex = 22
        Me.colShipToState.Initialize("ShipToState")
        '
        'colShipToZip
        '
        Me.colShipToZip.SortDirection = Xceed.Grid.SortDirection.None
        Me.colShipToZip.Title = "ShipToZip"
        Me.colShipToZip.VisibleIndex = 23
        Me.colShipToZip.Initialize("ShipToZip")
        '
        'colShipToZipExt
        '
        Me.colShipToZipExt.SortDirection = Xceed.Grid.SortDirection.None
        Me.colShipToZipExt.Title = "ShipToZipExt"
        Me.colShipToZipExt.VisibleIndex = 24
        Me.colShipToZipExt.Initialize("ShipToZipExt")
        '
        'colDateDue
        '
        Me.colDateDue.FormatSpecifier = "d"
        Me.colDateDue.SortDirection = Xceed.Grid.SortDirection.None
        Me.colDateDue.Title = "Date Due"
        Me.colDateDue.VisibleIndex = 4
        Me.colDateDue.Width = 116
        Me.colDateDue.Initialize("DateDue")
        '
        'colTerms
        '
        Me.colTerms.SortDirection = Xceed.Grid.SortDirection.None
        Me.colTerms.Title = "Terms"
        Me.colTerms.VisibleIndex = 25
        Me.colTerms.Initialize("Terms")
        '
        'colPO
        '
        Me.colPO.SortDirection = Xceed.Grid.SortDirection.None
        Me.colPO.Title = "PO"
        Me.colPO.VisibleIndex = 26
        Me.colPO.Initialize("PO")
        '
        'colRep
        '
        Me.colRep.SortDirection = Xceed.Grid.SortDirection.None
        Me.colRep.Title = "Rep"
        Me.colRep.VisibleIndex = 27
        Me.colRep.Initialize("Rep")
        '
        'colShipVia
        '
        Me.colShipVia.SortDirection = Xceed.Grid.SortDirection.None
        Me.colShipVia.Title = "ShipVia"
        Me.colShipVia.VisibleIndex = 28
        Me.colShipVia.Initialize("ShipVia")
        '
        'colDiscountType
        '
        Me.colDiscountType.SortDirection = Xceed.Grid.SortDirection.None
        Me.colDiscountType.Title = "DiscountType"
        Me.colDiscountType.VisibleIndex = 29
        Me.colDiscountType.Initialize("DiscountType")
        '
        'colDiscountAmount
        '
        Me.colDiscountAmount.SortDirection = Xceed.Grid.SortDirection.None
        Me.colDiscountAmount.Title = "DiscountAmount"
        Me.colDiscountAmount.VisibleIndex = 30
        Me.colDiscountAmount.Initialize("DiscountAmount")
        '
        'colTaxType
        '
        Me.colTaxType.SortDirection = Xceed.Grid.SortDirection.None
        Me.colTaxType.Title = "TaxType"
        Me.colTaxType.VisibleIndex = 31
        Me.colTaxType.Initialize("TaxType")
        '
        'colTaxAmount
        '
        Me.colTaxAmount.SortDirection = Xceed.Grid.SortDirection.None
        Me.colTaxAmount.Title = "TaxAmount"
        Me.colTaxAmount.VisibleIndex = 32
        Me.colTaxAmount.Initialize("TaxAmount")
        '
        'colShippingCost
        '
        Me.colShippingCost.SortDirection = Xceed.Grid.SortDirection.None
        Me.colShippingCost.Title = "ShippingCost"
        Me.colShippingCost.VisibleIndex = 33
        Me.colShippingCost.Initialize("ShippingCost")
        '
        'colTotalCost
        '
        Me.colTotalCost.FormatSpecifier = "c"
        Me.colTotalCost.SortDirection = Xceed.Grid.SortDirection.None
        Me.colTotalCost.Title = "Total Cost"
        Me.colTotalCost.VisibleIndex = 5
        Me.colTotalCost.Width = 159
        Me.colTotalCost.Initialize("TotalCost")
        '
        'colReferenceNum
        '
        Me.colReferenceNum.SortDirection = Xceed.Grid.SortDirection.None
        Me.colReferenceNum.Title = "ReferenceNum"
        Me.colReferenceNum.VisibleIndex = 34
        Me.colReferenceNum.Initialize("ReferenceNum")
        '
        'colMemo
        '
        Me.colMemo.SortDirection = Xceed.Grid.SortDirection.None
        Me.colMemo.Title = "Memo"
        Me.colMemo.VisibleIndex = 35
        Me.colMemo.Initialize("Memo")
        '
        'colCustComments
        '
        Me.colCustComments.SortDirection = Xceed.Grid.SortDirection.None
        Me.colCustComments.Title = "CustComments"
        Me.colCustComments.VisibleIndex = 36
        Me.colCustComments.Initialize("CustComments")
        '
        'colDateCreated
        '
        Me.colDateCreated.SortDirection = Xceed.Grid.SortDirection.None
        Me.colDateCreated.Title = "DateCreated"
        Me.colDateCreated.VisibleIndex = 37
        Me.colDateCreated.Initialize("DateCreated")
        '
        'colDateChanged
        '
        Me.colDateChanged.SortDirection = Xceed.Grid.SortDirection.None
        Me.colDateChanged.Title = "DateChanged"
        Me.colDateChanged.VisibleIndex = 38
        Me.colDateChanged.Initialize("DateChanged")
        '
        'colChangedBy
        '
        Me.colChangedBy.SortDirection = Xceed.Grid.SortDirection.None
        Me.colChangedBy.Title = "ChangedBy"
        Me.colChangedBy.VisibleIndex = 39
        Me.colChangedBy.Initialize("ChangedBy")
        '
        'colPosted
        '
        Me.colPosted.SortDirection = Xceed.Grid.SortDirection.None
        Me.colPosted.Title = "Posted"
        Me.colPosted.VisibleIndex = 9
        Me.colPosted.Initialize("Posted")
        '
        'colDatePosted
        '
        Me.colDatePosted.SortDirection = Xceed.Grid.SortDirection.None
        Me.colDatePosted.Title = "DatePosted"
        Me.colDatePosted.VisibleIndex = 40
        Me.colDatePosted.Initialize("DatePosted")
        '
        'colBatch_Creation
        '
        Me.colBatch_Creation.SortDirection = Xceed.Grid.SortDirection.None
        Me.colBatch_Creation.Title = "Batch Creation"
        Me.colBatch_Creation.VisibleIndex = 7
        Me.colBatch_Creation.Width = 150
        Me.colBatch_Creation.Initialize("Batch_Creation")
        '
        'colBatch_Posting
        '
        Me.colBatch_Posting.SortDirection = Xceed.Grid.SortDirection.None
        Me.colBatch_Posting.Title = "Batch Posting"
        Me.colBatch_Posting.VisibleIndex = 8
        Me.colBatch_Posting.Width = 155
        Me.colBatch_Posting.Initialize("Batch_Posting")
        '
        'colProfileId1
        '
        Me.colProfileId1.SortDirection = Xceed.Grid.SortDirection.None
        Me.colProfileId1.Title = "ProfileId1"
        Me.colProfileId1.VisibleIndex = 41
        Me.colProfileId1.Initialize("ProfileId1")
        '
        'colOrgInd
        '
        Me.colOrgInd.SortDirection = Xceed.Grid.SortDirection.None
        Me.colOrgInd.Title = "OrgInd"
        Me.colOrgInd.VisibleIndex = 42
        Me.colOrgInd.Initialize("OrgInd")
        '
        'colOrgName
        '
        Me.colOrgName.SortDirection = Xceed.Grid.SortDirection.None
        Me.colOrgName.Title = "OrgName"
        Me.colOrgName.VisibleIndex = 43
        Me.colOrgName.Initialize("OrgName")
        '
        'colFirstName
        '
        Me.colFirstName.SortDirection = Xceed.Grid.SortDirection.None
        Me.colFirstName.Title = "FirstName"
        Me.colFirstName.VisibleIndex = 44
        Me.colFirstName.Initialize("FirstName")
        '
        'colLastName
        '
        Me.colLastName.SortDirection = Xceed.Grid.SortDirection.None
        Me.colLastName.Title = "LastName"
        Me.colLastName.VisibleIndex = 45
        Me.colLastName.Initialize("LastName")
        '
        'colMi
        '
        Me.colMi.SortDirection = Xceed.Grid.SortDirection.None
        Me.colMi.Title = "Mi"
        Me.colMi.VisibleIndex = 46
        Me.colMi.Initialize("Mi")
        '
        'colPrefix
        '
        Me.colPrefix.SortDirection = Xceed.Grid.SortDirection.None
        Me.colPrefix.Title = "Prefix"
        Me.colPrefix.VisibleIndex = 47
        Me.colPrefix.Initialize("Prefix")
        '
        'colSuffix
        '
        Me.colSuffix.SortDirection = Xceed.Grid.SortDirection.None
        Me.colSuffix.Title = "Suffix"
        Me.colSuffix.VisibleIndex = 48
        Me.colSuffix.Initialize("Suffix")
        '
        'colTitle
        '
        Me.colTitle.SortDirection = Xceed.Grid.SortDirection.None
        Me.colTitle.Title = "Title"
        Me.colTitle.VisibleIndex = 49
        Me.colTitle.Initialize("Title")
        '
        'colDepartment
        '
        Me.colDepartment.SortDirection = Xceed.Grid.SortDirection.None
        Me.colDepartment.Title = "Department"
        Me.colDepartment.VisibleIndex = 50
        Me.colDepartment.Initialize("Department")
        '
        'colAddressId
        '
        Me.colAddressId.SortDirection = Xceed.Grid.SortDirection.None
        Me.colAddressId.Title = "AddressId"
        Me.colAddressId.VisibleIndex = 51
        Me.colAddressId.Initialize("AddressId")
        '
        'colAddress1
        '
        Me.colAddress1.SortDirection = Xceed.Grid.SortDirection.None
        Me.colAddress1.Title = "Address1"
        Me.colAddress1.VisibleIndex = 52
        Me.colAddress1.Initialize("Address1")
        '
        'colAddress2
        '
        Me.colAddress2.SortDirection = Xceed.Grid.SortDirection.None
        Me.colAddress2.Title = "Address2"
        Me.colAddress2.VisibleIndex = 53
        Me.colAddress2.Initialize("Address2")
        '
        'colCity
        '
        Me.colCity.SortDirection = Xceed.Grid.SortDirection.None
        Me.colCity.Title = "City"
        Me.colCity.VisibleIndex = 54
        Me.colCity.Initialize("City")
        '
        'colState
        '
        Me.colState.SortDirection = Xceed.Grid.SortDirection.None
        Me.colState.Title = "State/Prov"
        Me.colState.VisibleIndex = 55
        Me.colState.Initialize("State")
        '
        'colZip
        '
        Me.colZip.SortDirection = Xceed.Grid.SortDirection.None
        Me.colZip.Title = "Zip/Postal Code"
        Me.colZip.VisibleIndex = 56
        Me.colZip.Width = 112
        Me.colZip.Initialize("Zip")
        '
        'colZipExt
        '
        Me.colZipExt.SortDirection = Xceed.Grid.SortDirection.None
        Me.colZipExt.Title = "ZipExt"
        Me.colZipExt.VisibleIndex = 57
        Me.colZipExt.Initialize("ZipExt")
        '
        'colCounty
        '
        Me.colCounty.SortDirection = Xceed.Grid.SortDirection.None
        Me.colCounty.Title = "County"
        Me.colCounty.VisibleIndex = 58
        Me.colCounty.Initialize("County")
        '
        'colCountry
        '
        Me.colCountry.SortDirection = Xceed.Grid.SortDirection.None
        Me.colCountry.Title = "Country"
        Me.colCountry.VisibleIndex = 59
        Me.colCountry.Initialize("Country")
        '
        'colWorkPhone
        '
        Me.colWorkPhone.SortDirection = Xceed.Grid.SortDirection.None
        Me.colWorkPhone.Title = "WorkPhone"
        Me.colWorkPhone.VisibleIndex = 60
        Me.colWorkPhone.Initialize("WorkPhone")
        '
        'colPhoneDefault
        '
        Me.colPhoneDefault.SortDirection = Xceed.Grid.SortDirection.None
        Me.colPhoneDefault.Title = "PhoneDefault"
        Me.colPhoneDefault.VisibleIndex = 61
        Me.colPhoneDefault.Initialize("PhoneDefault")
        '
        'colHomePhone
        '
        Me.colHomePhone.SortDirection = Xceed.Grid.SortDirection.None
        Me.colHomePhone.Title = "HomePhone"
        Me.colHomePhone.VisibleIndex = 62
        Me.colHomePhone.Initialize("HomePhone")
        '
        'colCellPhone
        '
        Me.colCellPhone.SortDirection = Xceed.Grid.SortDirection.None
        Me.colCellPhone.Title = "CellPhone"
        Me.colCellPhone.VisibleIndex = 63
        Me.colCellPhone.Initialize("CellPhone")
        '
        'colExt
        '
        Me.colExt.SortDirection = Xceed.Grid.SortDirection.None
        Me.colExt.Title = "Ext"
        Me.colExt.VisibleIndex = 64
        Me.colExt.Initialize("Ext")
        '
        'colFax
        '
        Me.colFax.SortDirection = Xceed.Grid.SortDirection.None
        Me.colFax.Title = "Fax"
        Me.colFax.VisibleIndex = 65
        Me.colFax.Initialize("Fax")
        '
        'colEmail
        '
        Me.colEmail.SortDirection = Xceed.Grid.SortDirection.None
        Me.colEmail.Title = "Email"
        Me.colEmail.VisibleIndex = 66
        Me.colEmail.Initialize("Email")
        '
        'colWebsite
        '
        Me.colWebsite.SortDirection = Xceed.Grid.SortDirection.None
        Me.colWebsite.Title = "Website"
        Me.colWebsite.VisibleIndex = 67
        Me.colWebsite.Initialize("Website")
        '
        'colMember
        '
        Me.colMember.SortDirection = Xceed.Grid.SortDirection.None
        Me.colMember.Title = "Member"
        Me.colMember.VisibleIndex = 68
        Me.colMember.Initialize("Member")
        '
        'colProspect
        '
        Me.colProspect.SortDirection = Xceed.Grid.SortDirection.None
        Me.colProspect.Title = "Prospect"
        Me.colProspect.VisibleIndex = 69
        Me.colProspect.Initialize("Prospect")
        '
        'colEmployee
        '
        Me.colEmployee.SortDirection = Xceed.Grid.SortDirection.None
        Me.colEmployee.Title = "Employee"
        Me.colEmployee.VisibleIndex = 70
        Me.colEmployee.Initialize("Employee")
        '
        'colVendor
        '
        Me.colVendor.SortDirection = Xceed.Grid.SortDirection.None
        Me.colVendor.Title = "Vendor"
        Me.colVendor.VisibleIndex = 71
        Me.colVendor.Initialize("Vendor")
        '
        'colReportName
        '
        Me.colReportName.SortDirection = Xceed.Grid.SortDirection.None
        Me.colReportName.Title = "ReportName"
        Me.colReportName.VisibleIndex = 72
        Me.colReportName.Initialize("ReportName")
        '
        'colBusinessType
        '
        Me.colBusinessType.SortDirection = Xceed.Grid.SortDirection.None
        Me.colBusinessType.Title = "BusinessType"
        Me.colBusinessType.VisibleIndex = 73
        Me.colBusinessType.Initialize("BusinessType")
        '
        'colASF
        '
        Me.colASF.SortDirection = Xceed.Grid.SortDirection.None
        Me.colASF.Title = "Profile Name"
        Me.colASF.VisibleIndex = 1
        Me.colASF.Width = 302
        Me.colASF.Initialize("ASF")
        '
        'colEmployeesFT
        '
        Me.colEmployeesFT.SortDirection = Xceed.Grid.SortDirection.None
        Me.colEmployeesFT.Title = "EmployeesFT"
        Me.colEmployeesFT.VisibleIndex = 74
        Me.colEmployeesFT.Initialize("EmployeesFT")
        '
        'colEmployeesPT
        '
        Me.colEmployeesPT.SortDirection = Xceed.Grid.SortDirection.None
        Me.colEmployeesPT.Title = "EmployeesPT"
        Me.colEmployeesPT.VisibleIndex = 75
        Me.colEmployeesPT.Initialize("EmployeesPT")
        '
        'colNAICSCode
        '
        Me.colNAICSCode.SortDirection = Xceed.Grid.SortDirection.None
        Me.colNAICSCode.Title = "NAICSCode"
        Me.colNAICSCode.VisibleIndex = 76
        Me.colNAICSCode.Initialize("NAICSCode")
        '
        'colSicCode
        '
        Me.colSicCode.SortDirection = Xceed.Grid.SortDirection.None
        Me.colSicCode.Title = "SicCode"
        Me.colSicCode.VisibleIndex = 77
        Me.colSicCode.Initialize("SicCode")
        '
        'colReferredby
        '
        Me.colReferredby.SortDirection = Xceed.Grid.SortDirection.None
        Me.colReferredby.Title = "Referredby"
        Me.colReferredby.VisibleIndex = 78
        Me.colReferredby.Initialize("Referredby")
        '
        'colSalFormal
        '
        Me.colSalFormal.SortDirection = Xceed.Grid.SortDirection.None
        Me.colSalFormal.Title = "SalFormal"
        Me.colSalFormal.VisibleIndex = 79
        Me.colSalFormal.Initialize("SalFormal")
        '
        'colSalInformal
        '
        Me.colSalInformal.SortDirection = Xceed.Grid.SortDirection.None
        Me.colSalInformal.Title = "SalInformal"
        Me.colSalInformal.VisibleIndex = 80
        Me.colSalInformal.Initialize("SalInformal")
        '
        'colSalMailLabel
        '
        Me.colSalMailLabel.SortDirection = Xceed.Grid.SortDirection.None
        Me.colSalMailLabel.Title = "SalMailLabel"
        Me.colSalMailLabel.VisibleIndex = 81
        Me.colSalMailLabel.Initialize("SalMailLabel")
        '
        'colSal4
        '
        Me.colSal4.SortDirection = Xceed.Grid.SortDirection.None
        Me.colSal4.Title = "Sal4"
        Me.colSal4.VisibleIndex = 82
        Me.colSal4.Initialize("Sal4")
        '
        'colSal5
        '
        Me.colSal5.SortDirection = Xceed.Grid.SortDirection.None
        Me.colSal5.Title = "Sal5"
        Me.colSal5.VisibleIndex = 83
        Me.colSal5.Initialize("Sal5")
        '
        'colSal6
        '
        Me.colSal6.SortDirection = Xceed.Grid.SortDirection.None
        Me.colSal6.Title = "Sal6"
        Me.colSal6.VisibleIndex = 84
        Me.colSal6.Initialize("Sal6")
        '
        'colGender
        '
        Me.colGender.SortDirection = Xceed.Grid.SortDirection.None
        Me.colGender.Title = "Gender"
        Me.colGender.VisibleIndex = 85
        Me.colGender.Initialize("Gender")
        '
        'colSSN
        '
        Me.colSSN.SortDirection = Xceed.Grid.SortDirection.None
        Me.colSSN.Title = "SSN"
        Me.colSSN.VisibleIndex = 86
        Me.colSSN.Initialize("SSN")
        '
        'colTaxID
        '
        Me.colTaxID.SortDirection = Xceed.Grid.SortDirection.None
        Me.colTaxID.Title = "TaxID"
        Me.colTaxID.VisibleIndex = 87
        Me.colTaxID.Initialize("TaxID")
        '
        'colBirthDate
        '
        Me.colBirthDate.SortDirection = Xceed.Grid.SortDirection.None
        Me.colBirthDate.Title = "BirthDate"
        Me.colBirthDate.VisibleIndex = 88
        Me.colBirthDate.Initialize("BirthDate")
        '
        'colDateCreated1
        '
        Me.colDateCreated1.SortDirection = Xceed.Grid.SortDirection.None
        Me.colDateCreated1.Title = "DateCreated1"
        Me.colDateCreated1.VisibleIndex = 89
        Me.colDateCreated1.Initialize("DateCreated1")
        '
        'colDateChanged1
        '
        Me.colDateChanged1.SortDirection = Xceed.Grid.SortDirection.None
        Me.colDateChanged1.Title = "DateChanged1"
        Me.colDateChanged1.VisibleIndex = 90
        Me.colDateChanged1.Initialize("DateChanged1")
        '
        'colUC1
        '
        Me.colUC1.SortDirection = Xceed.Grid.SortDirection.None
        Me.colUC1.Title = "UC1"
        Me.colUC1.VisibleIndex = 91
        Me.colUC1.Initialize("UC1")
        '
        'colUC2
        '
        Me.colUC2.SortDirection = Xceed.Grid.SortDirection.None
        Me.colUC2.Title = "UC2"
        Me.colUC2.VisibleIndex = 92
        Me.colUC2.Initialize("UC2")
        '
        'colUC3
        '
        Me.colUC3.SortDirection = Xceed.Grid.SortDirection.None
        Me.colUC3.Title = "UC3"
        Me.colUC3.VisibleIndex = 93
        Me.colUC3.Initialize("UC3")
        '
        'colUC4
        '
        Me.colUC4.SortDirection = Xceed.Grid.SortDirection.None
        Me.colUC4.Title = "UC4"
        Me.colUC4.VisibleIndex = 94
        Me.colUC4.Initialize("UC4")
        '
        'colUC5
        '
        Me.colUC5.SortDirection = Xceed.Grid.SortDirection.None
        Me.colUC5.Title = "UC5"
        Me.colUC5.VisibleIndex = 95
        Me.colUC5.Initialize("UC5")
        '
        'colUC6
        '
        Me.colUC6.SortDirection = Xceed.Grid.SortDirection.None
        Me.colUC6.Title = "UC6"
        Me.colUC6.VisibleIndex = 96
        Me.colUC6.Initialize("UC6")
        '
        'colUC7
        '
        Me.colUC7.SortDirection = Xceed.Grid.SortDirection.None
        Me.colUC7.Title = "UC7"
        Me.colUC7.VisibleIndex = 97
        Me.colUC7.Initialize("UC7")
        '
        'colUC8
        '
        Me.colUC8.SortDirection = Xceed.Grid.SortDirection.None
        Me.colUC8.Title = "UC8"
        Me.colUC8.VisibleIndex = 98
        Me.colUC8.Initialize("UC8")
        '
        'colUC9
        '
        Me.colUC9.SortDirection = Xceed.Grid.SortDirection.None
        Me.colUC9.Title = "UC9"
        Me.colUC9.VisibleIndex = 99
        Me.colUC9.Initialize("UC9")
        '
        'colUC10
        '
        Me.colUC10.SortDirection = Xceed.Grid.SortDirection.None
        Me.colUC10.Title = "UC10"
        Me.colUC10.VisibleIndex = 100
        Me.colUC10.Initialize("UC10")
        '
        'colUserName
        '
        Me.colUserName.SortDirection = Xceed.Grid.SortDirection.None
        Me.colUserName.Title = "UserName"
        Me.colUserName.VisibleIndex = 101
        Me.colUserName.Initialize("UserName")
        '
        'colPassword
        '
        Me.colPassword.SortDirection = Xceed.Grid.SortDirection.None
        Me.colPassword.Title = "Password"
        Me.colPassword.VisibleIndex = 102
        Me.colPassword.Initialize("Password")
        '
        'colPreferedContact
        '
        Me.colPreferedContact.SortDirection = Xceed.Grid.SortDirection.None
        Me.colPreferedContact.Title = "PreferedContact"
        Me.colPreferedContact.VisibleIndex = 103
        Me.colPreferedContact.Initialize("PreferedContact")
        '
        'colInactive
        '
        Me.colInactive.SortDirection = Xceed.Grid.SortDirection.None
        Me.colInactive.Title = "Inactive"
        Me.colInactive.VisibleIndex = 104
        Me.colInactive.Initialize("Inactive")
        '
        'colDateInactive
        '
        Me.colDateInactive.SortDirection = Xceed.Grid.SortDirection.None
        Me.colDateInactive.Title = "DateInactive"
        Me.colDateInactive.VisibleIndex = 105
        Me.colDateInactive.Initialize("DateInactive")
        '
        'colCustStatus
        '
        Me.colCustStatus.SortDirection = Xceed.Grid.SortDirection.None
        Me.colCustStatus.Title = "CustStatus"
        Me.colCustStatus.VisibleIndex = 106
        Me.colCustStatus.Initialize("CustStatus")
        '
        'colSoldBy
        '
        Me.colSoldBy.SortDirection = Xceed.Grid.SortDirection.None
        Me.colSoldBy.Title = "SoldBy"
        Me.colSoldBy.VisibleIndex = 107
        Me.colSoldBy.Initialize("SoldBy")
        '
        'colAssignedTo
        '
        Me.colAssignedTo.SortDirection = Xceed.Grid.SortDirection.None
        Me.colAssignedTo.Title = "AssignedTo"
        Me.colAssignedTo.VisibleIndex = 108
        Me.colAssignedTo.Initialize("AssignedTo")
        '
        'colBillManually
        '
        Me.colBillManually.SortDirection = Xceed.Grid.SortDirection.None
        Me.colBillManually.Title = "BillManually"
        Me.colBillManually.VisibleIndex = 109
        Me.colBillManually.Initialize("BillManually")
        '
        'colPreferredPaymentMethod
        '
        Me.colPreferredPaymentMethod.SortDirection = Xceed.Grid.SortDirection.None
        Me.colPreferredPaymentMethod.Title = "PreferredPaymentMethod"
        Me.colPreferredPaymentMethod.VisibleIndex = 110
        Me.colPreferredPaymentMethod.Initialize("PreferredPaymentMethod")
        '
        'colCreditRating
        '
        Me.colCreditRating.SortDirection = Xceed.Grid.SortDirection.None
        Me.colCreditRating.Title = "CreditRating"
        Me.colCreditRating.VisibleIndex = 111
        Me.colCreditRating.Initialize("CreditRating")
        '
        'colDBA
        '
        Me.colDBA.SortDirection = Xceed.Grid.SortDirection.None
        Me.colDBA.Title = "DBA"
        Me.colDBA.VisibleIndex = 112
        Me.colDBA.Initialize("DBA")
        '
        'colRevenueItem
        '
        Me.colRevenueItem.SortDirection = Xceed.Grid.SortDirection.None
        Me.colRevenueItem.Title = "Revenue Item (First Item)"
        Me.colRevenueItem.VisibleIndex = 3
        Me.colRevenueItem.Width = 203
        Me.colRevenueItem.Initialize("RevenueItem")
        '
        'colMemberSince
        '
        Me.colMemberSince.FormatSpecifier = "d"
        Me.colMemberSince.SortDirection = Xceed.Grid.SortDirection.None
        Me.colMemberSince.Title = "Member Since"
        Me.colMemberSince.VisibleIndex = 113
        Me.colMemberSince.Width = 160
        Me.colMemberSince.Initialize("MemberSince")
        '
        'colSoldByName
        '
        Me.colSoldByName.SortDirection = Xceed.Grid.SortDirection.None
        Me.colSoldByName.Title = "Sold By Name"
        Me.colSoldByName.VisibleIndex = 114
        Me.colSoldByName.Width = 140
        Me.colSoldByName.Initialize("SoldByName")
        '
        'colCollectionRepName
        '
        Me.colCollectionRepName.Title = "Collection Rep Name"
        Me.colCollectionRepName.VisibleIndex = 115
        Me.colCollectionRepName.Width = 149
        Me.colCollectionRepName.Initialize("CollectionRepName")
        '
        'colInvoiceAnchorMonth
        '
        Me.colInvoiceAnchorMonth.Title = "Invoice Anchor Month"
        Me.colInvoiceAnchorMonth.VisibleIndex = 116
        Me.colInvoiceAnchorMonth.Width = 154
        Me.colInvoiceAnchorMonth.Initialize("InvoiceAnchorMonth")
        '
        'colProfileDuesAnchorMonth
        '
        Me.colProfileDuesAnchorMonth.Title = "Profile Dues Anchor Month"
        Me.colProfileDuesAnchorMonth.VisibleIndex = 117
        Me.colProfileDuesAnchorMonth.Width = 174
        Me.colProfileDuesAnchorMonth.Initialize("ProfileDuesAnchorMonth")
        '
        'colPreferredBillingMethod
        '
        Me.colPreferredBillingMethod.Title = "Preferred Billing Method"
        Me.colPreferredBillingMethod.VisibleIndex = 118
        Me.colPreferredBillingMethod.Width = 174
        Me.colPreferredBillingMethod.Initialize("PreferredBillingMethod")
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.MenuItem2, Me.MenuItem3, Me.MenuItem19, Me.MenuItem22, Me.MenuItem20, Me.MenuItem4, Me.MenuItem5, Me.MenuItem6, Me.MenuItem7, Me.MenuItem8, Me.MenuItem12, Me.MenuItem16, Me.MenuItem9, Me.MenuItem13, Me.MenuItem17, Me.MenuItem10, Me.MenuItem14, Me.MenuItem18, Me.MenuItem11, Me.MenuItem15, Me.MenuItem21, Me.MenuItem23, Me.MenuItem24, Me.MenuItem25})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.Text = "Select All"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 1
        Me.MenuItem2.Text = "-"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 2
        Me.MenuItem3.Text = "Assign Collection Rep To Selected Invoices"
        '
        'MenuItem19
        '
        Me.MenuItem19.Index = 3
        Me.MenuItem19.Text = "Set Invoice Date Sent For Selected Invoices"
        '
        'MenuItem22
        '
        Me.MenuItem22.Index = 4
        Me.MenuItem22.Text = "-"
        '
        'MenuItem20
        '
        Me.MenuItem20.Index = 5
        Me.MenuItem20.Text = "Update Invoice Date Due For Selected Invoices"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 6
        Me.MenuItem4.Text = "-"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 7
        Me.MenuItem5.Text = "Email Profiles of Selected Invoices"
        '
        'MenuItem6
        '
        Me.MenuItem6.Index = 8
        Me.MenuItem6.Text = "-"
        '
        'MenuItem7
        '
        Me.MenuItem7.Index = 9
        Me.MenuItem7.Text = "Print Selected Invoices"
        '
        'MenuItem8
        '
        Me.MenuItem8.Index = 10
        Me.MenuItem8.Text = "-"
        '
        'MenuItem12
        '
        Me.MenuItem12.Index = 11
        Me.MenuItem12.Text = "Set Notification Message On Selected Invoices"
        '
        'MenuItem16
        '
        Me.MenuItem16.Index = 12
        Me.MenuItem16.Text = "-"
        '
        'MenuItem9
        '
        Me.MenuItem9.Index = 13
        Me.MenuItem9.Text = "Flag Selected Invoices ToShow The Notification Message In Members Only If Unpaid"
        '
        'MenuItem13
        '
        Me.MenuItem13.Index = 14
        Me.MenuItem13.Text = "Flag Selected Invoices NOT toShow The Notification Message In Members Only If Un" &
    "paid"
        '
        'MenuItem17
        '
        Me.MenuItem17.Index = 15
        Me.MenuItem17.Text = "-"
        '
        'MenuItem10
        '
        Me.MenuItem10.Index = 16
        Me.MenuItem10.Text = "Flag Selected Invoices ToShow A Payment Link In The Notification Message"
        '
        'MenuItem14
        '
        Me.MenuItem14.Index = 17
        Me.MenuItem14.Text = "Flag Selected Invoices NOT ToShow A Payment Link In The Notification Message"
        '
        'MenuItem18
        '
        Me.MenuItem18.Index = 18
        Me.MenuItem18.Text = "-"
        '
        'MenuItem11
        '
        Me.MenuItem11.Index = 19
        Me.MenuItem11.Text = "Flag Selected Invoices To Disable Members Only Access If Unpaid"
        '
        'MenuItem15
        '
        Me.MenuItem15.Index = 20
        Me.MenuItem15.Text = "Flag Selected Invoices NOT To Disable Members Only Access If Unpaid"
        '
        'MenuItem21
        '
        Me.MenuItem21.Index = 21
        Me.MenuItem21.Text = "-"
        '
        'MenuItem23
        '
        Me.MenuItem23.Index = 22
        Me.MenuItem23.Text = "Auto-Generate A Payment Record For Selected Invoices' Line Items"
        '
        'MenuItem24
        '
        Me.MenuItem24.Index = 23
        Me.MenuItem24.Text = "-"
        '
        'MenuItem25
        '
        Me.MenuItem25.Index = 24
        Me.MenuItem25.Text = "Add Tax To Selected Unposted Invoices"
        '
        'dataRowTemplate1
        '
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1InvoiceNum)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1InvoiceDate)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1AmountPaid)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ProfileID)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1BillToName)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1BillToAddress1)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1BillToAddress2)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1BillToCity)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1BillToState)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1BillToZip)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1BillToZipExt)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ShipToName)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ShipToAddress1)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ShipToAddress2)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ShipToCity)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ShipToState)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ShipToZip)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ShipToZipExt)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1DateDue)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Terms)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1PO)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Rep)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ShipVia)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1DiscountType)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1DiscountAmount)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1TaxType)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1TaxAmount)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ShippingCost)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1TotalCost)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ReferenceNum)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Memo)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1CustComments)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1DateCreated)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1DateChanged)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ChangedBy)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Posted)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1DatePosted)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Batch_Creation)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Batch_Posting)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ProfileId1)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1OrgInd)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1OrgName)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1FirstName)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1LastName)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Mi)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Prefix)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Suffix)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Title)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Department)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1AddressId)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Address1)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Address2)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1City)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1State)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Zip)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ZipExt)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1County)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Country)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1WorkPhone)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1PhoneDefault)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1HomePhone)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1CellPhone)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Ext)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Fax)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Email)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Website)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Member)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Prospect)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Employee)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Vendor)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ReportName)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1BusinessType)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ASF)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1EmployeesFT)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1EmployeesPT)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1NAICSCode)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1SicCode)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Referredby)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1SalFormal)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1SalInformal)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1SalMailLabel)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Sal4)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Sal5)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Sal6)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Gender)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1SSN)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1TaxID)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1BirthDate)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1DateCreated1)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1DateChanged1)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1UC1)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1UC2)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1UC3)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1UC4)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1UC5)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1UC6)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1UC7)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1UC8)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1UC9)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1UC10)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1UserName)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Password)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1PreferedContact)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Inactive)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1DateInactive)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1CustStatus)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1SoldBy)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1AssignedTo)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1BillManually)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1PreferredPaymentMethod)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1CreditRating)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1DBA)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1RevenueItem)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1MemberSince)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1SoldByName)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1CollectionRepName)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1InvoiceAnchorMonth)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ProfileDuesAnchorMonth)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1PreferredBillingMethod)
        '
        'celldataRowTemplate1InvoiceNum
        '
        Me.celldataRowTemplate1InvoiceNum.Initialize("InvoiceNum")
        '
        'celldataRowTemplate1InvoiceDate
        '
        Me.celldataRowTemplate1InvoiceDate.Initialize("InvoiceDate")
        '
        'celldataRowTemplate1AmountPaid
        '
        Me.celldataRowTemplate1AmountPaid.Initialize("AmountPaid")
        '
        'celldataRowTemplate1ProfileID
        '
        Me.celldataRowTemplate1ProfileID.Initialize("ProfileID")
        '
        'celldataRowTemplate1BillToName
        '
        Me.celldataRowTemplate1BillToName.Initialize("BillToName")
        '
        'celldataRowTemplate1BillToAddress1
        '
        Me.celldataRowTemplate1BillToAddress1.Initialize("BillToAddress1")
        '
        'celldataRowTemplate1BillToAddress2
        '
        Me.celldataRowTemplate1BillToAddress2.Initialize("BillToAddress2")
        '
        'celldataRowTemplate1BillToCity
        '
        Me.celldataRowTemplate1BillToCity.Initialize("BillToCity")
        '
        'celldataRowTemplate1BillToState
        '
        Me.celldataRowTemplate1BillToState.Initialize("BillToState")
        '
        'celldataRowTemplate1BillToZip
        '
        Me.celldataRowTemplate1BillToZip.Initialize("BillToZip")
        '
        'celldataRowTemplate1BillToZipExt
        '
        Me.celldataRowTemplate1BillToZipExt.Initialize("BillToZipExt")
        '
        'celldataRowTemplate1ShipToName
        '
        Me.celldataRowTemplate1ShipToName.Initialize("ShipToName")
        '
        'celldataRowTemplate1ShipToAddress1
        '
        Me.celldataRowTemplate1ShipToAddress1.Initialize("ShipToAddress1")
        '
        'celldataRowTemplate1ShipToAddress2
        '
        Me.celldataRowTemplate1ShipToAddress2.Initialize("ShipToAddress2")
        '
        'celldataRowTemplate1ShipToCity
        '
        Me.celldataRowTemplate1ShipToCity.Initialize("ShipToCity")
        '
        'celldataRowTemplate1ShipToState
        '
        Me.celldataRowTemplate1ShipToState.Initialize("ShipToState")
        '
        'celldataRowTemplate1ShipToZip
        '
        Me.celldataRowTemplate1ShipToZip.Initialize("ShipToZip")
        '
        'celldataRowTemplate1ShipToZipExt
        '
        Me.celldataRowTemplate1ShipToZipExt.Initialize("ShipToZipExt")
        '
        'celldataRowTemplate1DateDue
        '
        Me.celldataRowTemplate1DateDue.Initialize("DateDue")
        '
        'celldataRowTemplate1Terms
        '
        Me.celldataRowTemplate1Terms.Initialize("Terms")
        '
        'celldataRowTemplate1PO
        '
        Me.celldataRowTemplate1PO.Initialize("PO")
        '
        'celldataRowTemplate1Rep
        '
        Me.celldataRowTemplate1Rep.Initialize("Rep")
        '
        'celldataRowTemplate1ShipVia
        '
        Me.celldataRowTemplate1ShipVia.Initialize("ShipVia")
        '
        'celldataRowTemplate1DiscountType
        '
        Me.celldataRowTemplate1DiscountType.Initialize("DiscountType")
        '
        'celldataRowTemplate1DiscountAmount
        '
        Me.celldataRowTemplate1DiscountAmount.Initialize("DiscountAmount")
        '
        'celldataRowTemplate1TaxType
        '
        Me.celldataRowTemplate1TaxType.Initialize("TaxType")
        '
        'celldataRowTemplate1TaxAmount
        '
        Me.celldataRowTemplate1TaxAmount.Initialize("TaxAmount")
        '
        'celldataRowTemplate1ShippingCost
        '
        Me.celldataRowTemplate1ShippingCost.Initialize("ShippingCost")
        '
        'celldataRowTemplate1TotalCost
        '
        Me.celldataRowTemplate1TotalCost.Initialize("TotalCost")
        '
        'celldataRowTemplate1ReferenceNum
        '
        Me.celldataRowTemplate1ReferenceNum.Initialize("ReferenceNum")
        '
        'celldataRowTemplate1Memo
        '
        Me.celldataRowTemplate1Memo.Initialize("Memo")
        '
        'celldataRowTemplate1CustComments
        '
        Me.celldataRowTemplate1CustComments.Initialize("CustComments")
        '
        'celldataRowTemplate1DateCreated
        '
        Me.celldataRowTemplate1DateCreated.Initialize("DateCreated")
        '
        'celldataRowTemplate1DateChanged
        '
        Me.celldataRowTemplate1DateChanged.Initialize("DateChanged")
        '
        'celldataRowTemplate1ChangedBy
        '
        Me.celldataRowTemplate1ChangedBy.Initialize("ChangedBy")
        '
        'celldataRowTemplate1Posted
        '
        Me.celldataRowTemplate1Posted.Initialize("Posted")
        '
        'celldataRowTemplate1DatePosted
        '
        Me.celldataRowTemplate1DatePosted.Initialize("DatePosted")
        '
        'celldataRowTemplate1Batch_Creation
        '
        Me.celldataRowTemplate1Batch_Creation.Initialize("Batch_Creation")
        '
        'celldataRowTemplate1Batch_Posting
        '
        Me.celldataRowTemplate1Batch_Posting.Initialize("Batch_Posting")
        '
        'celldataRowTemplate1ProfileId1
        '
        Me.celldataRowTemplate1ProfileId1.Initialize("ProfileId1")
        '
        'celldataRowTemplate1OrgInd
        '
        Me.celldataRowTemplate1OrgInd.Initialize("OrgInd")
        '
        'celldataRowTemplate1OrgName
        '
        Me.celldataRowTemplate1OrgName.Initialize("OrgName")
        '
        'celldataRowTemplate1FirstName
        '
        Me.celldataRowTemplate1FirstName.Initialize("FirstName")
        '
        'celldataRowTemplate1LastName
        '
        Me.celldataRowTemplate1LastName.Initialize("LastName")
        '
        'celldataRowTemplate1Mi
        '
        Me.celldataRowTemplate1Mi.Initialize("Mi")
        '
        'celldataRowTemplate1Prefix
        '
        Me.celldataRowTemplate1Prefix.Initialize("Prefix")
        '
        'celldataRowTemplate1Suffix
        '
        Me.celldataRowTemplate1Suffix.Initialize("Suffix")
        '
        'celldataRowTemplate1Title
        '
        Me.celldataRowTemplate1Title.Initialize("Title")
        '
        'celldataRowTemplate1Department
        '
        Me.celldataRowTemplate1Department.Initialize("Department")
        '
        'celldataRowTemplate1AddressId
        '
        Me.celldataRowTemplate1AddressId.Initialize("AddressId")
        '
        'celldataRowTemplate1Address1
        '
        Me.celldataRowTemplate1Address1.Initialize("Address1")
        '
        'celldataRowTemplate1Address2
        '
        Me.celldataRowTemplate1Address2.Initialize("Address2")
        '
        'celldataRowTemplate1City
        '
        Me.celldataRowTemplate1City.Initialize("City")
        '
        'celldataRowTemplate1State
        '
        Me.celldataRowTemplate1State.Initialize("State")
        '
        'celldataRowTemplate1Zip
        '
        Me.celldataRowTemplate1Zip.Initialize("Zip")
        '
        'celldataRowTemplate1ZipExt
        '
        Me.celldataRowTemplate1ZipExt.Initialize("ZipExt")
        '
        'celldataRowTemplate1County
        '
        Me.celldataRowTemplate1County.Initialize("County")
        '
        'celldataRowTemplate1Country
        '
        Me.celldataRowTemplate1Country.Initialize("Country")
        '
        'celldataRowTemplate1WorkPhone
        '
        Me.celldataRowTemplate1WorkPhone.Initialize("WorkPhone")
        '
        'celldataRowTemplate1PhoneDefault
        '
        Me.celldataRowTemplate1PhoneDefault.Initialize("PhoneDefault")
        '
        'celldataRowTemplate1HomePhone
        '
        Me.celldataRowTemplate1HomePhone.Initialize("HomePhone")
        '
        'celldataRowTemplate1CellPhone
        '
        Me.celldataRowTemplate1CellPhone.Initialize("CellPhone")
        '
        'celldataRowTemplate1Ext
        '
        Me.celldataRowTemplate1Ext.Initialize("Ext")
        '
        'celldataRowTemplate1Fax
        '
        Me.celldataRowTemplate1Fax.Initialize("Fax")
        '
        'celldataRowTemplate1Email
        '
        Me.celldataRowTemplate1Email.Initialize("Email")
        '
        'celldataRowTemplate1Website
        '
        Me.celldataRowTemplate1Website.Initialize("Website")
        '
        'celldataRowTemplate1Member
        '
        Me.celldataRowTemplate1Member.Initialize("Member")
        '
        'celldataRowTemplate1Prospect
        '
        Me.celldataRowTemplate1Prospect.Initialize("Prospect")
        '
        'celldataRowTemplate1Employee
        '
        Me.celldataRowTemplate1Employee.Initialize("Employee")
        '
        'celldataRowTemplate1Vendor
        '
        Me.celldataRowTemplate1Vendor.Initialize("Vendor")
        '
        'celldataRowTemplate1ReportName
        '
        Me.celldataRowTemplate1ReportName.Initialize("ReportName")
        '
        'celldataRowTemplate1BusinessType
        '
        Me.celldataRowTemplate1BusinessType.Initialize("BusinessType")
        '
        'celldataRowTemplate1ASF
        '
        Me.celldataRowTemplate1ASF.Initialize("ASF")
        '
        'celldataRowTemplate1EmployeesFT
        '
        Me.celldataRowTemplate1EmployeesFT.Initialize("EmployeesFT")
        '
        'celldataRowTemplate1EmployeesPT
        '
        Me.celldataRowTemplate1EmployeesPT.Initialize("EmployeesPT")
        '
        'celldataRowTemplate1NAICSCode
        '
        Me.celldataRowTemplate1NAICSCode.Initialize("NAICSCode")
        '
        'celldataRowTemplate1SicCode
        '
        Me.celldataRowTemplate1SicCode.Initialize("SicCode")
        '
        'celldataRowTemplate1Referredby
        '
        Me.celldataRowTemplate1Referredby.Initialize("Referredby")
        '
        'celldataRowTemplate1SalFormal
        '
        Me.celldataRowTemplate1SalFormal.Initialize("SalFormal")
        '
        'celldataRowTemplate1SalInformal
        '
        Me.celldataRowTemplate1SalInformal.Initialize("SalInformal")
        '
        'celldataRowTemplate1SalMailLabel
        '
        Me.celldataRowTemplate1SalMailLabel.Initialize("SalMailLabel")
        '
        'celldataRowTemplate1Sal4
        '
        Me.celldataRowTemplate1Sal4.Initialize("Sal4")
        '
        'celldataRowTemplate1Sal5
        '
        Me.celldataRowTemplate1Sal5.Initialize("Sal5")
        '
        'celldataRowTemplate1Sal6
        '
        Me.celldataRowTemplate1Sal6.Initialize("Sal6")
        '
        'celldataRowTemplate1Gender
        '
        Me.celldataRowTemplate1Gender.Initialize("Gender")
        '
        'celldataRowTemplate1SSN
        '
        Me.celldataRowTemplate1SSN.Initialize("SSN")
        '
        'celldataRowTemplate1TaxID
        '
        Me.celldataRowTemplate1TaxID.Initialize("TaxID")
        '
        'celldataRowTemplate1BirthDate
        '
        Me.celldataRowTemplate1BirthDate.Initialize("BirthDate")
        '
        'celldataRowTemplate1DateCreated1
        '
        Me.celldataRowTemplate1DateCreated1.Initialize("DateCreated1")
        '
        'celldataRowTemplate1DateChanged1
        '
        Me.celldataRowTemplate1DateChanged1.Initialize("DateChanged1")
        '
        'celldataRowTemplate1UC1
        '
        Me.celldataRowTemplate1UC1.Initialize("UC1")
        '
        'celldataRowTemplate1UC2
        '
        Me.celldataRowTemplate1UC2.Initialize("UC2")
        '
        'celldataRowTemplate1UC3
        '
        Me.celldataRowTemplate1UC3.Initialize("UC3")
        '
        'celldataRowTemplate1UC4
        '
        Me.celldataRowTemplate1UC4.Initialize("UC4")
        '
        'celldataRowTemplate1UC5
        '
        Me.celldataRowTemplate1UC5.Initialize("UC5")
        '
        'celldataRowTemplate1UC6
        '
        Me.celldataRowTemplate1UC6.Initialize("UC6")
        '
        'celldataRowTemplate1UC7
        '
        Me.celldataRowTemplate1UC7.Initialize("UC7")
        '
        'celldataRowTemplate1UC8
        '
        Me.celldataRowTemplate1UC8.Initialize("UC8")
        '
        'celldataRowTemplate1UC9
        '
        Me.celldataRowTemplate1UC9.Initialize("UC9")
        '
        'celldataRowTemplate1UC10
        '
        Me.celldataRowTemplate1UC10.Initialize("UC10")
        '
        'celldataRowTemplate1UserName
        '
        Me.celldataRowTemplate1UserName.Initialize("UserName")
        '
        'celldataRowTemplate1Password
        '
        Me.celldataRowTemplate1Password.Initialize("Password")
        '
        'celldataRowTemplate1PreferedContact
        '
        Me.celldataRowTemplate1PreferedContact.Initialize("PreferedContact")
        '
        'celldataRowTemplate1Inactive
        '
        Me.celldataRowTemplate1Inactive.Initialize("Inactive")
        '
        'celldataRowTemplate1DateInactive
        '
        Me.celldataRowTemplate1DateInactive.Initialize("DateInactive")
        '
        'celldataRowTemplate1CustStatus
        '
        Me.celldataRowTemplate1CustStatus.Initialize("CustStatus")
        '
        'celldataRowTemplate1SoldBy
        '
        Me.celldataRowTemplate1SoldBy.Initialize("SoldBy")
        '
        'celldataRowTemplate1AssignedTo
        '
        Me.celldataRowTemplate1AssignedTo.Initialize("AssignedTo")
        '
        'celldataRowTemplate1BillManually
        '
        Me.celldataRowTemplate1BillManually.Initialize("BillManually")
        '
        'celldataRowTemplate1PreferredPaymentMethod
        '
        Me.celldataRowTemplate1PreferredPaymentMethod.Initialize("PreferredPaymentMethod")
        '
        'celldataRowTemplate1CreditRating
        '
        Me.celldataRowTemplate1CreditRating.Initialize("CreditRating")
        '
        'celldataRowTemplate1DBA
        '
        Me.celldataRowTemplate1DBA.Initialize("DBA")
        '
        'celldataRowTemplate1RevenueItem
        '
        Me.celldataRowTemplate1RevenueItem.Initialize("RevenueItem")
        '
        'celldataRowTemplate1MemberSince
        '
        Me.celldataRowTemplate1MemberSince.Initialize("MemberSince")
        '
        'celldataRowTemplate1SoldByName
        '
        Me.celldataRowTemplate1SoldByName.Initialize("SoldByName")
        '
        'celldataRowTemplate1CollectionRepName
        '
        Me.celldataRowTemplate1CollectionRepName.Initialize("CollectionRepName")
        '
        'celldataRowTemplate1InvoiceAnchorMonth
        '
        Me.celldataRowTemplate1InvoiceAnchorMonth.Initialize("InvoiceAnchorMonth")
        '
        'celldataRowTemplate1ProfileDuesAnchorMonth
        '
        Me.celldataRowTemplate1ProfileDuesAnchorMonth.Initialize("ProfileDuesAnchorMonth")
        '
        'celldataRowTemplate1PreferredBillingMethod
        '
        Me.celldataRowTemplate1PreferredBillingMethod.Initialize("PreferredBillingMethod")
        '
        'GroupByRow1
        '
        Me.GroupByRow1.BackColor = System.Drawing.SystemColors.Control
        '
        'ColumnManagerRow1
        '
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1InvoiceNum)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1InvoiceDate)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1AmountPaid)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ProfileID)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1BillToName)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1BillToAddress1)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1BillToAddress2)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1BillToCity)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1BillToState)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1BillToZip)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1BillToZipExt)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ShipToName)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ShipToAddress1)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ShipToAddress2)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ShipToCity)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ShipToState)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ShipToZip)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ShipToZipExt)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1DateDue)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Terms)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1PO)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Rep)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ShipVia)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1DiscountType)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1DiscountAmount)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1TaxType)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1TaxAmount)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ShippingCost)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1TotalCost)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ReferenceNum)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Memo)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1CustComments)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1DateCreated)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1DateChanged)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ChangedBy)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Posted)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1DatePosted)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Batch_Creation)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Batch_Posting)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ProfileId1)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1OrgInd)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1OrgName)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1FirstName)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1LastName)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Mi)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Prefix)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Suffix)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Title)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Department)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1AddressId)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Address1)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Address2)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1City)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1State)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Zip)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ZipExt)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1County)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Country)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1WorkPhone)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1PhoneDefault)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1HomePhone)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1CellPhone)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Ext)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Fax)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Email)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Website)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Member)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Prospect)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Employee)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Vendor)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ReportName)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1BusinessType)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ASF)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1EmployeesFT)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1EmployeesPT)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1NAICSCode)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1SicCode)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Referredby)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1SalFormal)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1SalInformal)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1SalMailLabel)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Sal4)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Sal5)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Sal6)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Gender)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1SSN)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1TaxID)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1BirthDate)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1DateCreated1)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1DateChanged1)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1UC1)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1UC2)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1UC3)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1UC4)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1UC5)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1UC6)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1UC7)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1UC8)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1UC9)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1UC10)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1UserName)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Password)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1PreferedContact)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Inactive)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1DateInactive)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1CustStatus)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1SoldBy)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1AssignedTo)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1BillManually)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1PreferredPaymentMethod)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1CreditRating)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1DBA)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1RevenueItem)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1MemberSince)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1SoldByName)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1CollectionRepName)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1InvoiceAnchorMonth)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ProfileDuesAnchorMonth)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1PreferredBillingMethod)
        '
        'cellColumnManagerRow1InvoiceNum
        '
        Me.cellColumnManagerRow1InvoiceNum.Initialize("InvoiceNum")
        '
        'cellColumnManagerRow1InvoiceDate
        '
        Me.cellColumnManagerRow1InvoiceDate.Initialize("InvoiceDate")
        '
        'cellColumnManagerRow1AmountPaid
        '
        Me.cellColumnManagerRow1AmountPaid.Initialize("AmountPaid")
        '
        'cellColumnManagerRow1ProfileID
        '
        Me.cellColumnManagerRow1ProfileID.Initialize("ProfileID")
        '
        'cellColumnManagerRow1BillToName
        '
        Me.cellColumnManagerRow1BillToName.Initialize("BillToName")
        '
        'cellColumnManagerRow1BillToAddress1
        '
        Me.cellColumnManagerRow1BillToAddress1.Initialize("BillToAddress1")
        '
        'cellColumnManagerRow1BillToAddress2
        '
        Me.cellColumnManagerRow1BillToAddress2.Initialize("BillToAddress2")
        '
        'cellColumnManagerRow1BillToCity
        '
        Me.cellColumnManagerRow1BillToCity.Initialize("BillToCity")
        '
        'cellColumnManagerRow1BillToState
        '
        Me.cellColumnManagerRow1BillToState.Initialize("BillToState")
        '
        'cellColumnManagerRow1BillToZip
        '
        Me.cellColumnManagerRow1BillToZip.Initialize("BillToZip")
        '
        'cellColumnManagerRow1BillToZipExt
        '
        Me.cellColumnManagerRow1BillToZipExt.Initialize("BillToZipExt")
        '
        'cellColumnManagerRow1ShipToName
        '
        Me.cellColumnManagerRow1ShipToName.Initialize("ShipToName")
        '
        'cellColumnManagerRow1ShipToAddress1
        '
        Me.cellColumnManagerRow1ShipToAddress1.Initialize("ShipToAddress1")
        '
        'cellColumnManagerRow1ShipToAddress2
        '
        Me.cellColumnManagerRow1ShipToAddress2.Initialize("ShipToAddress2")
        '
        'cellColumnManagerRow1ShipToCity
        '
        Me.cellColumnManagerRow1ShipToCity.Initialize("ShipToCity")
        '
        'cellColumnManagerRow1ShipToState
        '
        Me.cellColumnManagerRow1ShipToState.Initialize("ShipToState")
        '
        'cellColumnManagerRow1ShipToZip
        '
        Me.cellColumnManagerRow1ShipToZip.Initialize("ShipToZip")
        '
        'cellColumnManagerRow1ShipToZipExt
        '
        Me.cellColumnManagerRow1ShipToZipExt.Initialize("ShipToZipExt")
        '
        'cellColumnManagerRow1DateDue
        '
        Me.cellColumnManagerRow1DateDue.Initialize("DateDue")
        '
        'cellColumnManagerRow1Terms
        '
        Me.cellColumnManagerRow1Terms.Initialize("Terms")
        '
        'cellColumnManagerRow1PO
        '
        Me.cellColumnManagerRow1PO.Initialize("PO")
        '
        'cellColumnManagerRow1Rep
        '
        Me.cellColumnManagerRow1Rep.Initialize("Rep")
        '
        'cellColumnManagerRow1ShipVia
        '
        Me.cellColumnManagerRow1ShipVia.Initialize("ShipVia")
        '
        'cellColumnManagerRow1DiscountType
        '
        Me.cellColumnManagerRow1DiscountType.Initialize("DiscountType")
        '
        'cellColumnManagerRow1DiscountAmount
        '
        Me.cellColumnManagerRow1DiscountAmount.Initialize("DiscountAmount")
        '
        'cellColumnManagerRow1TaxType
        '
        Me.cellColumnManagerRow1TaxType.Initialize("TaxType")
        '
        'cellColumnManagerRow1TaxAmount
        '
        Me.cellColumnManagerRow1TaxAmount.Initialize("TaxAmount")
        '
        'cellColumnManagerRow1ShippingCost
        '
        Me.cellColumnManagerRow1ShippingCost.Initialize("ShippingCost")
        '
        'cellColumnManagerRow1TotalCost
        '
        Me.cellColumnManagerRow1TotalCost.Initialize("TotalCost")
        '
        'cellColumnManagerRow1ReferenceNum
        '
        Me.cellColumnManagerRow1ReferenceNum.Initialize("ReferenceNum")
        '
        'cellColumnManagerRow1Memo
        '
        Me.cellColumnManagerRow1Memo.Initialize("Memo")
        '
        'cellColumnManagerRow1CustComments
        '
        Me.cellColumnManagerRow1CustComments.Initialize("CustComments")
        '
        'cellColumnManagerRow1DateCreated
        '
        Me.cellColumnManagerRow1DateCreated.Initialize("DateCreated")
        '
        'cellColumnManagerRow1DateChanged
        '
        Me.cellColumnManagerRow1DateChanged.Initialize("DateChanged")
        '
        'cellColumnManagerRow1ChangedBy
        '
        Me.cellColumnManagerRow1ChangedBy.Initialize("ChangedBy")
        '
        'cellColumnManagerRow1Posted
        '
        Me.cellColumnManagerRow1Posted.Initialize("Posted")
        '
        'cellColumnManagerRow1DatePosted
        '
        Me.cellColumnManagerRow1DatePosted.Initialize("DatePosted")
        '
        'cellColumnManagerRow1Batch_Creation
        '
        Me.cellColumnManagerRow1Batch_Creation.Initialize("Batch_Creation")
        '
        'cellColumnManagerRow1Batch_Posting
        '
        Me.cellColumnManagerRow1Batch_Posting.Initialize("Batch_Posting")
        '
        'cellColumnManagerRow1ProfileId1
        '
        Me.cellColumnManagerRow1ProfileId1.Initialize("ProfileId1")
        '
        'cellColumnManagerRow1OrgInd
        '
        Me.cellColumnManagerRow1OrgInd.Initialize("OrgInd")
        '
        'cellColumnManagerRow1OrgName
        '
        Me.cellColumnManagerRow1OrgName.Initialize("OrgName")
        '
        'cellColumnManagerRow1FirstName
        '
        Me.cellColumnManagerRow1FirstName.Initialize("FirstName")
        '
        'cellColumnManagerRow1LastName
        '
        Me.cellColumnManagerRow1LastName.Initialize("LastName")
        '
        'cellColumnManagerRow1Mi
        '
        Me.cellColumnManagerRow1Mi.Initialize("Mi")
        '
        'cellColumnManagerRow1Prefix
        '
        Me.cellColumnManagerRow1Prefix.Initialize("Prefix")
        '
        'cellColumnManagerRow1Suffix
        '
        Me.cellColumnManagerRow1Suffix.Initialize("Suffix")
        '
        'cellColumnManagerRow1Title
        '
        Me.cellColumnManagerRow1Title.Initialize("Title")
        '
        'cellColumnManagerRow1Department
        '
        Me.cellColumnManagerRow1Department.Initialize("Department")
        '
        'cellColumnManagerRow1AddressId
        '
        Me.cellColumnManagerRow1AddressId.Initialize("AddressId")
        '
        'cellColumnManagerRow1Address1
        '
        Me.cellColumnManagerRow1Address1.Initialize("Address1")
        '
        'cellColumnManagerRow1Address2
        '
        Me.cellColumnManagerRow1Address2.Initialize("Address2")
        '
        'cellColumnManagerRow1City
        '
        Me.cellColumnManagerRow1City.Initialize("City")
        '
        'cellColumnManagerRow1State
        '
        Me.cellColumnManagerRow1State.Initialize("State")
        '
        'cellColumnManagerRow1Zip
        '
        Me.cellColumnManagerRow1Zip.Initialize("Zip")
        '
        'cellColumnManagerRow1ZipExt
        '
        Me.cellColumnManagerRow1ZipExt.Initialize("ZipExt")
        '
        'cellColumnManagerRow1County
        '
        Me.cellColumnManagerRow1County.Initialize("County")
        '
        'cellColumnManagerRow1Country
        '
        Me.cellColumnManagerRow1Country.Initialize("Country")
        '
        'cellColumnManagerRow1WorkPhone
        '
        Me.cellColumnManagerRow1WorkPhone.Initialize("WorkPhone")
        '
        'cellColumnManagerRow1PhoneDefault
        '
        Me.cellColumnManagerRow1PhoneDefault.Initialize("PhoneDefault")
        '
        'cellColumnManagerRow1HomePhone
        '
        Me.cellColumnManagerRow1HomePhone.Initialize("HomePhone")
        '
        'cellColumnManagerRow1CellPhone
        '
        Me.cellColumnManagerRow1CellPhone.Initialize("CellPhone")
        '
        'cellColumnManagerRow1Ext
        '
        Me.cellColumnManagerRow1Ext.Initialize("Ext")
        '
        'cellColumnManagerRow1Fax
        '
        Me.cellColumnManagerRow1Fax.Initialize("Fax")
        '
        'cellColumnManagerRow1Email
        '
        Me.cellColumnManagerRow1Email.Initialize("Email")
        '
        'cellColumnManagerRow1Website
        '
        Me.cellColumnManagerRow1Website.Initialize("Website")
        '
        'cellColumnManagerRow1Member
        '
        Me.cellColumnManagerRow1Member.Initialize("Member")
        '
        'cellColumnManagerRow1Prospect
        '
        Me.cellColumnManagerRow1Prospect.Initialize("Prospect")
        '
        'cellColumnManagerRow1Employee
        '
        Me.cellColumnManagerRow1Employee.Initialize("Employee")
        '
        'cellColumnManagerRow1Vendor
        '
        Me.cellColumnManagerRow1Vendor.Initialize("Vendor")
        '
        'cellColumnManagerRow1ReportName
        '
        Me.cellColumnManagerRow1ReportName.Initialize("ReportName")
        '
        'cellColumnManagerRow1BusinessType
        '
        Me.cellColumnManagerRow1BusinessType.Initialize("BusinessType")
        '
        'cellColumnManagerRow1ASF
        '
        Me.cellColumnManagerRow1ASF.Initialize("ASF")
        '
        'cellColumnManagerRow1EmployeesFT
        '
        Me.cellColumnManagerRow1EmployeesFT.Initialize("EmployeesFT")
        '
        'cellColumnManagerRow1EmployeesPT
        '
        Me.cellColumnManagerRow1EmployeesPT.Initialize("EmployeesPT")
        '
        'cellColumnManagerRow1NAICSCode
        '
        Me.cellColumnManagerRow1NAICSCode.Initialize("NAICSCode")
        '
        'cellColumnManagerRow1SicCode
        '
        Me.cellColumnManagerRow1SicCode.Initialize("SicCode")
        '
        'cellColumnManagerRow1Referredby
        '
        Me.cellColumnManagerRow1Referredby.Initialize("Referredby")
        '
        'cellColumnManagerRow1SalFormal
        '
        Me.cellColumnManagerRow1SalFormal.Initialize("SalFormal")
        '
        'cellColumnManagerRow1SalInformal
        '
        Me.cellColumnManagerRow1SalInformal.Initialize("SalInformal")
        '
        'cellColumnManagerRow1SalMailLabel
        '
        Me.cellColumnManagerRow1SalMailLabel.Initialize("SalMailLabel")
        '
        'cellColumnManagerRow1Sal4
        '
        Me.cellColumnManagerRow1Sal4.Initialize("Sal4")
        '
        'cellColumnManagerRow1Sal5
        '
        Me.cellColumnManagerRow1Sal5.Initialize("Sal5")
        '
        'cellColumnManagerRow1Sal6
        '
        Me.cellColumnManagerRow1Sal6.Initialize("Sal6")
        '
        'cellColumnManagerRow1Gender
        '
        Me.cellColumnManagerRow1Gender.Initialize("Gender")
        '
        'cellColumnManagerRow1SSN
        '
        Me.cellColumnManagerRow1SSN.Initialize("SSN")
        '
        'cellColumnManagerRow1TaxID
        '
        Me.cellColumnManagerRow1TaxID.Initialize("TaxID")
        '
        'cellColumnManagerRow1BirthDate
        '
        Me.cellColumnManagerRow1BirthDate.Initialize("BirthDate")
        '
        'cellColumnManagerRow1DateCreated1
        '
        Me.cellColumnManagerRow1DateCreated1.Initialize("DateCreated1")
        '
        'cellColumnManagerRow1DateChanged1
        '
        Me.cellColumnManagerRow1DateChanged1.Initialize("DateChanged1")
        '
        'cellColumnManagerRow1UC1
        '
        Me.cellColumnManagerRow1UC1.Initialize("UC1")
        '
        'cellColumnManagerRow1UC2
        '
        Me.cellColumnManagerRow1UC2.Initialize("UC2")
        '
        'cellColumnManagerRow1UC3
        '
        Me.cellColumnManagerRow1UC3.Initialize("UC3")
        '
        'cellColumnManagerRow1UC4
        '
        Me.cellColumnManagerRow1UC4.Initialize("UC4")
        '
        'cellColumnManagerRow1UC5
        '
        Me.cellColumnManagerRow1UC5.Initialize("UC5")
        '
        'cellColumnManagerRow1UC6
        '
        Me.cellColumnManagerRow1UC6.Initialize("UC6")
        '
        'cellColumnManagerRow1UC7
        '
        Me.cellColumnManagerRow1UC7.Initialize("UC7")
        '
        'cellColumnManagerRow1UC8
        '
        Me.cellColumnManagerRow1UC8.Initialize("UC8")
        '
        'cellColumnManagerRow1UC9
        '
        Me.cellColumnManagerRow1UC9.Initialize("UC9")
        '
        'cellColumnManagerRow1UC10
        '
        Me.cellColumnManagerRow1UC10.Initialize("UC10")
        '
        'cellColumnManagerRow1UserName
        '
        Me.cellColumnManagerRow1UserName.Initialize("UserName")
        '
        'cellColumnManagerRow1Password
        '
        Me.cellColumnManagerRow1Password.Initialize("Password")
        '
        'cellColumnManagerRow1PreferedContact
        '
        Me.cellColumnManagerRow1PreferedContact.Initialize("PreferedContact")
        '
        'cellColumnManagerRow1Inactive
        '
        Me.cellColumnManagerRow1Inactive.Initialize("Inactive")
        '
        'cellColumnManagerRow1DateInactive
        '
        Me.cellColumnManagerRow1DateInactive.Initialize("DateInactive")
        '
        'cellColumnManagerRow1CustStatus
        '
        Me.cellColumnManagerRow1CustStatus.Initialize("CustStatus")
        '
        'cellColumnManagerRow1SoldBy
        '
        Me.cellColumnManagerRow1SoldBy.Initialize("SoldBy")
        '
        'cellColumnManagerRow1AssignedTo
        '
        Me.cellColumnManagerRow1AssignedTo.Initialize("AssignedTo")
        '
        'cellColumnManagerRow1BillManually
        '
        Me.cellColumnManagerRow1BillManually.Initialize("BillManually")
        '
        'cellColumnManagerRow1PreferredPaymentMethod
        '
        Me.cellColumnManagerRow1PreferredPaymentMethod.Initialize("PreferredPaymentMethod")
        '
        'cellColumnManagerRow1CreditRating
        '
        Me.cellColumnManagerRow1CreditRating.Initialize("CreditRating")
        '
        'cellColumnManagerRow1DBA
        '
        Me.cellColumnManagerRow1DBA.Initialize("DBA")
        '
        'cellColumnManagerRow1RevenueItem
        '
        Me.cellColumnManagerRow1RevenueItem.Initialize("RevenueItem")
        '
        'cellColumnManagerRow1MemberSince
        '
        Me.cellColumnManagerRow1MemberSince.Initialize("MemberSince")
        '
        'cellColumnManagerRow1SoldByName
        '
        Me.cellColumnManagerRow1SoldByName.Initialize("SoldByName")
        '
        'cellColumnManagerRow1CollectionRepName
        '
        Me.cellColumnManagerRow1CollectionRepName.Initialize("CollectionRepName")
        '
        'cellColumnManagerRow1InvoiceAnchorMonth
        '
        Me.cellColumnManagerRow1InvoiceAnchorMonth.Initialize("InvoiceAnchorMonth")
        '
        'cellColumnManagerRow1ProfileDuesAnchorMonth
        '
        Me.cellColumnManagerRow1ProfileDuesAnchorMonth.Initialize("ProfileDuesAnchorMonth")
        '
        'cellColumnManagerRow1PreferredBillingMethod
        '
        Me.cellColumnManagerRow1PreferredBillingMethod.Initialize("PreferredBillingMethod")
        '
        'cmdExcelExport
        '
        Me.cmdExcelExport.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdExcelExport.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdExcelExport.Image = CType(resources.GetObject("cmdExcelExport.Image"), System.Drawing.Image)
        Me.cmdExcelExport.Location = New System.Drawing.Point(632, 242)
        Me.cmdExcelExport.Name = "cmdExcelExport"
        Me.cmdExcelExport.Size = New System.Drawing.Size(24, 23)
        Me.cmdExcelExport.TabIndex = 31
        '
        'lnkPreferredBillingMethod
        '
        Me.lnkPreferredBillingMethod.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lnkPreferredBillingMethod.AutoSize = True
        Me.lnkPreferredBillingMethod.Location = New System.Drawing.Point(360, 246)
        Me.lnkPreferredBillingMethod.Name = "lnkPreferredBillingMethod"
        Me.lnkPreferredBillingMethod.Size = New System.Drawing.Size(266, 14)
        Me.lnkPreferredBillingMethod.TabIndex = 32
        Me.lnkPreferredBillingMethod.TabStop = True
        Me.lnkPreferredBillingMethod.Text = "Print/Send Invoices Via Preferred Method"
        '
        'lnkEmailSelectedInvoices
        '
        Me.lnkEmailSelectedInvoices.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lnkEmailSelectedInvoices.AutoSize = True
        Me.lnkEmailSelectedInvoices.Location = New System.Drawing.Point(30, 246)
        Me.lnkEmailSelectedInvoices.Name = "lnkEmailSelectedInvoices"
        Me.lnkEmailSelectedInvoices.Size = New System.Drawing.Size(154, 14)
        Me.lnkEmailSelectedInvoices.TabIndex = 33
        Me.lnkEmailSelectedInvoices.TabStop = True
        Me.lnkEmailSelectedInvoices.Text = "Email Selected Invoices"
        '
        'lnkPrintSelectedInvoices
        '
        Me.lnkPrintSelectedInvoices.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lnkPrintSelectedInvoices.AutoSize = True
        Me.lnkPrintSelectedInvoices.Location = New System.Drawing.Point(197, 246)
        Me.lnkPrintSelectedInvoices.Name = "lnkPrintSelectedInvoices"
        Me.lnkPrintSelectedInvoices.Size = New System.Drawing.Size(150, 14)
        Me.lnkPrintSelectedInvoices.TabIndex = 34
        Me.lnkPrintSelectedInvoices.TabStop = True
        Me.lnkPrintSelectedInvoices.Text = "Print Selected Invoices"
        '
        'frmInvoiceBrowser
        '
        Me.AcceptButton = Me.cmdAdd
        Me.ClientSize = New System.Drawing.Size(664, 514)
        Me.Controls.Add(Me.lnkPrintSelectedInvoices)
        Me.Controls.Add(Me.lnkEmailSelectedInvoices)
        Me.Controls.Add(Me.lnkPreferredBillingMethod)
        Me.Controls.Add(Me.cmdExcelExport)
        Me.Controls.Add(Me.dgInvoices)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmdSelect)
        Me.Controls.Add(Me.cmdPreview)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmInvoiceBrowser"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Invoice Selector"
        CType(Me.DsInvoicesAndProfiles1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        CType(Me.dgInvoices, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
