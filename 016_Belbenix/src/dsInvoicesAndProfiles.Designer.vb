Partial Public Class dsInvoicesAndProfiles
    Inherits Global.System.Data.DataSet
    
    Partial Public Class _TableDataTable
        Inherits Global.System.Data.TypedTableBase(Of _TableRow)
        
        Private columnInvoiceNum As Global.System.Data.DataColumn
        
        Private columnInvoiceDate As Global.System.Data.DataColumn
        
        Private columnAmountPaid As Global.System.Data.DataColumn
        
        Private columnProfileID As Global.System.Data.DataColumn
        
        Private columnBillToName As Global.System.Data.DataColumn
        
        Private columnBillToAddress1 As Global.System.Data.DataColumn
        
        Private columnBillToAddress2 As Global.System.Data.DataColumn
        
        Private columnBillToCity As Global.System.Data.DataColumn
        
        Private columnBillToState As Global.System.Data.DataColumn
        
        Private columnBillToZip As Global.System.Data.DataColumn
        
        Private columnBillToZipExt As Global.System.Data.DataColumn
        
        Private columnShipToName As Global.System.Data.DataColumn
        
        Private columnShipToAddress1 As Global.System.Data.DataColumn
        
        Private columnShipToAddress2 As Global.System.Data.DataColumn
        
        Private columnShipToCity As Global.System.Data.DataColumn
        
        Private columnShipToState As Global.System.Data.DataColumn
        
        Private columnShipToZip As Global.System.Data.DataColumn
        
        Private columnShipToZipExt As Global.System.Data.DataColumn
        
        Private columnDateDue As Global.System.Data.DataColumn
        
        Private columnTerms As Global.System.Data.DataColumn
        
        Private columnPO As Global.System.Data.DataColumn
        
        Private columnRep As Global.System.Data.DataColumn
        
        Private columnShipVia As Global.System.Data.DataColumn
        
        Private columnDiscountType As Global.System.Data.DataColumn
        
        Private columnDiscountAmount As Global.System.Data.DataColumn
        
        Private columnTaxType As Global.System.Data.DataColumn
        
        Private columnTaxAmount As Global.System.Data.DataColumn
        
        Private columnShippingCost As Global.System.Data.DataColumn
        
        Private columnTotalCost As Global.System.Data.DataColumn
        
        Private columnReferenceNum As Global.System.Data.DataColumn
        
        Private columnMemo As Global.System.Data.DataColumn
        
        Private columnCustComments As Global.System.Data.DataColumn
        
        Private columnDateCreated As Global.System.Data.DataColumn
        
        Private columnDateChanged As Global.System.Data.DataColumn
        
        Private columnChangedBy As Global.System.Data.DataColumn
        
        Private columnPosted As Global.System.Data.DataColumn
        
        Private columnDatePosted As Global.System.Data.DataColumn
        
        Private columnBatch_Creation As Global.System.Data.DataColumn
        
        Private columnBatch_Posting As Global.System.Data.DataColumn
        
        Private columnProfileId1 As Global.System.Data.DataColumn
        
        Private columnOrgInd As Global.System.Data.DataColumn
        
        Private columnOrgName As Global.System.Data.DataColumn
        
        Private columnFirstName As Global.System.Data.DataColumn
        
        Private columnLastName As Global.System.Data.DataColumn
        
        Private columnMi As Global.System.Data.DataColumn
        
        Private columnPrefix As Global.System.Data.DataColumn
        
        Private columnSuffix As Global.System.Data.DataColumn
        
        Private columnTitle As Global.System.Data.DataColumn
        
        Private columnDepartment As Global.System.Data.DataColumn
        
        Private columnAddressId As Global.System.Data.DataColumn
        
        Private columnAddress1 As Global.System.Data.DataColumn
        
        Private columnAddress2 As Global.System.Data.DataColumn
        
        Private columnCity As Global.System.Data.DataColumn
        
        Private columnState As Global.System.Data.DataColumn
        
        Private columnZip As Global.System.Data.DataColumn
        
        Private columnZipExt As Global.System.Data.DataColumn
        
        Private columnCounty As Global.System.Data.DataColumn
        
        Private columnCountry As Global.System.Data.DataColumn
        
        Private columnWorkPhone As Global.System.Data.DataColumn
        
        Private columnPhoneDefault As Global.System.Data.DataColumn
        
        Private columnHomePhone As Global.System.Data.DataColumn
        
        Private columnCellPhone As Global.System.Data.DataColumn
        
        Private columnExt As Global.System.Data.DataColumn
        
        Private columnFax As Global.System.Data.DataColumn
        
        Private columnEmail As Global.System.Data.DataColumn
        
        Private columnWebsite As Global.System.Data.DataColumn
        
        Private columnMember As Global.System.Data.DataColumn
        
        Private columnProspect As Global.System.Data.DataColumn
        
        Private columnEmployee As Global.System.Data.DataColumn
        
        Private columnVendor As Global.System.Data.DataColumn
        
        Private columnReportName As Global.System.Data.DataColumn
        
        Private columnBusinessType As Global.System.Data.DataColumn
        
        Private columnASF As Global.System.Data.DataColumn
        
        Private columnEmployeesFT As Global.System.Data.DataColumn
        
        Private columnEmployeesPT As Global.System.Data.DataColumn
        
        Private columnNAICSCode As Global.System.Data.DataColumn
        
        Private columnSicCode As Global.System.Data.DataColumn
        
        Private columnReferredby As Global.System.Data.DataColumn
        
        Private columnSalFormal As Global.System.Data.DataColumn
        
        Private columnSalInformal As Global.System.Data.DataColumn
        
        Private columnSalMailLabel As Global.System.Data.DataColumn
        
        Private columnSal4 As Global.System.Data.DataColumn
        
        Private columnSal5 As Global.System.Data.DataColumn
        
        Private columnSal6 As Global.System.Data.DataColumn
        
        Private columnGender As Global.System.Data.DataColumn
        
        Private columnSSN As Global.System.Data.DataColumn
        
        Private columnTaxID As Global.System.Data.DataColumn
        
        Private columnBirthDate As Global.System.Data.DataColumn
        
        Private columnDateCreated1 As Global.System.Data.DataColumn
        
        Private columnDateChanged1 As Global.System.Data.DataColumn
        
        Private columnUC1 As Global.System.Data.DataColumn
        
        Private columnUC2 As Global.System.Data.DataColumn
        
        Private columnUC3 As Global.System.Data.DataColumn
        
        Private columnUC4 As Global.System.Data.DataColumn
        
        Private columnUC5 As Global.System.Data.DataColumn
        
        Private columnUC6 As Global.System.Data.DataColumn
        
        Private columnUC7 As Global.System.Data.DataColumn
        
        Private columnUC8 As Global.System.Data.DataColumn
        
        Private columnUC9 As Global.System.Data.DataColumn
        
        Private columnUC10 As Global.System.Data.DataColumn
        
        Private columnUserName As Global.System.Data.DataColumn
        
        Private columnPassword As Global.System.Data.DataColumn
        
        Private columnPreferedContact As Global.System.Data.DataColumn
        
        Private columnInactive As Global.System.Data.DataColumn
        
        Private columnDateInactive As Global.System.Data.DataColumn
        
        Private columnCustStatus As Global.System.Data.DataColumn
        
        Private columnSoldBy As Global.System.Data.DataColumn
        
        Private columnAssignedTo As Global.System.Data.DataColumn
        
        Private columnBillManually As Global.System.Data.DataColumn
        
        Private columnPreferredPaymentMethod As Global.System.Data.DataColumn
        
        Private columnCreditRating As Global.System.Data.DataColumn
        
        Private columnDBA As Global.System.Data.DataColumn
        
        Private columnCollectionRepName As Global.System.Data.DataColumn
        
        Private columnRevenueItem As Global.System.Data.DataColumn
        
        Private columnMemberSince As Global.System.Data.DataColumn
        
        Private columnSoldByName As Global.System.Data.DataColumn
        
        Private columnInvoiceAnchorMonth As Global.System.Data.DataColumn
        
        Private columnProfileDuesAnchorMonth As Global.System.Data.DataColumn
        
        Private columnPreferredBillingMethod As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub Add_TableRow(ByVal row As _TableRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function Add_TableRow( _
                    ByVal InvoiceDate As Date,  _
                    ByVal AmountPaid As Double,  _
                    ByVal ProfileID As Integer,  _
                    ByVal BillToName As String,  _
                    ByVal BillToAddress1 As String,  _
                    ByVal BillToAddress2 As String,  _
                    ByVal BillToCity As String,  _
                    ByVal BillToState As String,  _
                    ByVal BillToZip As String,  _
                    ByVal BillToZipExt As String,  _
                    ByVal ShipToName As String,  _
                    ByVal ShipToAddress1 As String,  _
                    ByVal ShipToAddress2 As String,  _
                    ByVal ShipToCity As String,  _
                    ByVal ShipToState As String,  _
                    ByVal ShipToZip As String,  _
                    ByVal ShipToZipExt As String,  _
                    ByVal DateDue As Date,  _
                    ByVal Terms As String,  _
                    ByVal PO As String,  _
                    ByVal Rep As String,  _
                    ByVal ShipVia As String,  _
                    ByVal DiscountType As String,  _
                    ByVal DiscountAmount As Double,  _
                    ByVal TaxType As String,  _
                    ByVal TaxAmount As Double,  _
                    ByVal ShippingCost As Double,  _
                    ByVal TotalCost As Double,  _
                    ByVal ReferenceNum As String,  _
                    ByVal Memo As String,  _
                    ByVal CustComments As String,  _
                    ByVal DateCreated As Date,  _
                    ByVal DateChanged As Date,  _
                    ByVal ChangedBy As String,  _
                    ByVal Posted As Boolean,  _
                    ByVal DatePosted As Date,  _
                    ByVal Batch_Creation As String,  _
                    ByVal Batch_Posting As String,  _
                    ByVal OrgInd As Boolean,  _
                    ByVal OrgName As String,  _
                    ByVal FirstName As String,  _
                    ByVal LastName As String,  _
                    ByVal Mi As String,  _
                    ByVal Prefix As String,  _
                    ByVal Suffix As String,  _
                    ByVal Title As String,  _
                    ByVal Department As String,  _
                    ByVal AddressId As Decimal,  _
                    ByVal Address1 As String,  _
                    ByVal Address2 As String,  _
                    ByVal City As String,  _
                    ByVal State As String,  _
                    ByVal Zip As String,  _
                    ByVal ZipExt As String,  _
                    ByVal County As String,  _
                    ByVal Country As String,  _
                    ByVal WorkPhone As String,  _
                    ByVal PhoneDefault As String,  _
                    ByVal HomePhone As String,  _
                    ByVal CellPhone As String,  _
                    ByVal Ext As String,  _
                    ByVal Fax As String,  _
                    ByVal Email As String,  _
                    ByVal Website As String,  _
                    ByVal Member As Boolean,  _
                    ByVal Prospect As Boolean,  _
                    ByVal Employee As Boolean,  _
                    ByVal Vendor As Boolean,  _
                    ByVal ReportName As String,  _
                    ByVal BusinessType As String,  _
                    ByVal ASF As String,  _
                    ByVal EmployeesFT As Decimal,  _
                    ByVal EmployeesPT As Decimal,  _
                    ByVal NAICSCode As String,  _
                    ByVal SicCode As String,  _
                    ByVal Referredby As String,  _
                    ByVal SalFormal As String,  _
                    ByVal SalInformal As String,  _
                    ByVal SalMailLabel As String,  _
                    ByVal Sal4 As String,  _
                    ByVal Sal5 As String,  _
                    ByVal Sal6 As String,  _
                    ByVal Gender As String,  _
                    ByVal SSN As String,  _
                    ByVal TaxID As String,  _
                    ByVal BirthDate As Date,  _
                    ByVal DateCreated1 As Date,  _
                    ByVal DateChanged1 As Date,  _
                    ByVal UC1 As String,  _
                    ByVal UC2 As String,  _
                    ByVal UC3 As String,  _
                    ByVal UC4 As String,  _
                    ByVal UC5 As String,  _
                    ByVal UC6 As String,  _
                    ByVal UC7 As String,  _
                    ByVal UC8 As String,  _
                    ByVal UC9 As String,  _
                    ByVal UC10 As String,  _
                    ByVal UserName As String,  _
                    ByVal Password As String,  _
                    ByVal PreferedContact As String,  _
                    ByVal Inactive As Boolean,  _
                    ByVal DateInactive As Date,  _
                    ByVal CustStatus As String,  _
                    ByVal SoldBy As String,  _
                    ByVal AssignedTo As String,  _
                    ByVal BillManually As Boolean,  _
                    ByVal PreferredPaymentMethod As String,  _
                    ByVal CreditRating As String,  _
                    ByVal DBA As String,  _
                    ByVal CollectionRepName As String,  _
                    ByVal RevenueItem As String,  _
                    ByVal MemberSince As Date,  _
                    ByVal SoldByName As String,  _
                    ByVal InvoiceAnchorMonth As Integer,  _
                    ByVal ProfileDuesAnchorMonth As Integer,  _
                    ByVal PreferredBillingMethod As String) As _TableRow
            Dim row_TableRow As _TableRow = CType(Me.NewRow,_TableRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, InvoiceDate, AmountPaid, ProfileID, BillToName, BillToAddress1, BillToAddress2, BillToCity, BillToState, BillToZip, BillToZipExt, ShipToName, ShipToAddress1, ShipToAddress2, ShipToCity, ShipToState, ShipToZip, ShipToZipExt, DateDue, Terms, PO, Rep, ShipVia, DiscountType, DiscountAmount, TaxType, TaxAmount, ShippingCost, TotalCost, ReferenceNum, Memo, CustComments, DateCreated, DateChanged, ChangedBy, Posted, DatePosted, Batch_Creation, Batch_Posting, Nothing, OrgInd, OrgName, FirstName, LastName, Mi, Prefix, Suffix, Title, Department, AddressId, Address1, Address2, City, State, Zip, ZipExt, County, Country, WorkPhone, PhoneDefault, HomePhone, CellPhone, Ext, Fax, Email, Website, Member, Prospect, Employee, Vendor, ReportName, BusinessType, ASF, EmployeesFT, EmployeesPT, NAICSCode, SicCode, Referredby, SalFormal, SalInformal, SalMailLabel, Sal4, Sal5, Sal6, Gender, SSN, TaxID, BirthDate, DateCreated1, DateChanged1, UC1, UC2, UC3, UC4, UC5, UC6, UC7, UC8, UC9, UC10, UserName, Password, PreferedContact, Inactive, DateInactive, CustStatus, SoldBy, AssignedTo, BillManually, PreferredPaymentMethod, CreditRating, DBA, CollectionRepName, RevenueItem, MemberSince, SoldByName, InvoiceAnchorMonth, ProfileDuesAnchorMonth, PreferredBillingMethod}
            row_TableRow.ItemArray = columnValuesArray
            Me.Rows.Add(row_TableRow)
            Return row_TableRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function FindByInvoiceNumProfileId1(ByVal InvoiceNum As Integer, ByVal ProfileId1 As Integer) As _TableRow
            Return CType(Me.Rows.Find(New Object() {InvoiceNum, ProfileId1}),_TableRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As _TableDataTable = CType(MyBase.Clone,_TableDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New _TableDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnInvoiceNum = MyBase.Columns("InvoiceNum")
            Me.columnInvoiceDate = MyBase.Columns("InvoiceDate")
            Me.columnAmountPaid = MyBase.Columns("AmountPaid")
            Me.columnProfileID = MyBase.Columns("ProfileID")
            Me.columnBillToName = MyBase.Columns("BillToName")
            Me.columnBillToAddress1 = MyBase.Columns("BillToAddress1")
            Me.columnBillToAddress2 = MyBase.Columns("BillToAddress2")
            Me.columnBillToCity = MyBase.Columns("BillToCity")
            Me.columnBillToState = MyBase.Columns("BillToState")
            Me.columnBillToZip = MyBase.Columns("BillToZip")
            Me.columnBillToZipExt = MyBase.Columns("BillToZipExt")
            Me.columnShipToName = MyBase.Columns("ShipToName")
            Me.columnShipToAddress1 = MyBase.Columns("ShipToAddress1")
            Me.columnShipToAddress2 = MyBase.Columns("ShipToAddress2")
            Me.columnShipToCity = MyBase.Columns("ShipToCity")
            Me.columnShipToState = MyBase.Columns("ShipToState")
            Me.columnShipToZip = MyBase.Columns("ShipToZip")
            Me.columnShipToZipExt = MyBase.Columns("ShipToZipExt")
            Me.columnDateDue = MyBase.Columns("DateDue")
            Me.columnTerms = MyBase.Columns("Terms")
            Me.columnPO = MyBase.Columns("PO")
            Me.columnRep = MyBase.Columns("Rep")
            Me.columnShipVia = MyBase.Columns("ShipVia")
            Me.columnDiscountType = MyBase.Columns("DiscountType")
            Me.columnDiscountAmount = MyBase.Columns("DiscountAmount")
            Me.columnTaxType = MyBase.Columns("TaxType")
            Me.columnTaxAmount = MyBase.Columns("TaxAmount")
            Me.columnShippingCost = MyBase.Columns("ShippingCost")
            Me.columnTotalCost = MyBase.Columns("TotalCost")
            Me.columnReferenceNum = MyBase.Columns("ReferenceNum")
            Me.columnMemo = MyBase.Columns("Memo")
            Me.columnCustComments = MyBase.Columns("CustComments")
            Me.columnDateCreated = MyBase.Columns("DateCreated")
            Me.columnDateChanged = MyBase.Columns("DateChanged")
            Me.columnChangedBy = MyBase.Columns("ChangedBy")
            Me.columnPosted = MyBase.Columns("Posted")
            Me.columnDatePosted = MyBase.Columns("DatePosted")
            Me.columnBatch_Creation = MyBase.Columns("Batch_Creation")
            Me.columnBatch_Posting = MyBase.Columns("Batch_Posting")
            Me.columnProfileId1 = MyBase.Columns("ProfileId1")
            Me.columnOrgInd = MyBase.Columns("OrgInd")
            Me.columnOrgName = MyBase.Columns("OrgName")
            Me.columnFirstName = MyBase.Columns("FirstName")
            Me.columnLastName = MyBase.Columns("LastName")
            Me.columnMi = MyBase.Columns("Mi")
            Me.columnPrefix = MyBase.Columns("Prefix")
            Me.columnSuffix = MyBase.Columns("Suffix")
            Me.columnTitle = MyBase.Columns("Title")
            Me.columnDepartment = MyBase.Columns("Department")
            Me.columnAddressId = MyBase.Columns("AddressId")
            Me.columnAddress1 = MyBase.Columns("Address1")
            Me.columnAddress2 = MyBase.Columns("Address2")
            Me.columnCity = MyBase.Columns("City")
            Me.columnState = MyBase.Columns("State")
            Me.columnZip = MyBase.Columns("Zip")
            Me.columnZipExt = MyBase.Columns("ZipExt")
            Me.columnCounty = MyBase.Columns("County")
            Me.columnCountry = MyBase.Columns("Country")
            Me.columnWorkPhone = MyBase.Columns("WorkPhone")
            Me.columnPhoneDefault = MyBase.Columns("PhoneDefault")
            Me.columnHomePhone = MyBase.Columns("HomePhone")
            Me.columnCellPhone = MyBase.Columns("CellPhone")
            Me.columnExt = MyBase.Columns("Ext")
            Me.columnFax = MyBase.Columns("Fax")
            Me.columnEmail = MyBase.Columns("Email")
            Me.columnWebsite = MyBase.Columns("Website")
            Me.columnMember = MyBase.Columns("Member")
            Me.columnProspect = MyBase.Columns("Prospect")
            Me.columnEmployee = MyBase.Columns("Employee")
            Me.columnVendor = MyBase.Columns("Vendor")
            Me.columnReportName = MyBase.Columns("ReportName")
            Me.columnBusinessType = MyBase.Columns("BusinessType")
            Me.columnASF = MyBase.Columns("ASF")
            Me.columnEmployeesFT = MyBase.Columns("EmployeesFT")
            Me.columnEmployeesPT = MyBase.Columns("EmployeesPT")
            Me.columnNAICSCode = MyBase.Columns("NAICSCode")
            Me.columnSicCode = MyBase.Columns("SicCode")
            Me.columnReferredby = MyBase.Columns("Referredby")
            Me.columnSalFormal = MyBase.Columns("SalFormal")
            Me.columnSalInformal = MyBase.Columns("SalInformal")
            Me.columnSalMailLabel = MyBase.Columns("SalMailLabel")
            Me.columnSal4 = MyBase.Columns("Sal4")
            Me.columnSal5 = MyBase.Columns("Sal5")
            Me.columnSal6 = MyBase.Columns("Sal6")
            Me.columnGender = MyBase.Columns("Gender")
            Me.columnSSN = MyBase.Columns("SSN")
            Me.columnTaxID = MyBase.Columns("TaxID")
            Me.columnBirthDate = MyBase.Columns("BirthDate")
            Me.columnDateCreated1 = MyBase.Columns("DateCreated1")
            Me.columnDateChanged1 = MyBase.Columns("DateChanged1")
            Me.columnUC1 = MyBase.Columns("UC1")
            Me.columnUC2 = MyBase.Columns("UC2")
            Me.columnUC3 = MyBase.Columns("UC3")
            Me.columnUC4 = MyBase.Columns("UC4")
            Me.columnUC5 = MyBase.Columns("UC5")
            Me.columnUC6 = MyBase.Columns("UC6")
            Me.columnUC7 = MyBase.Columns("UC7")
            Me.columnUC8 = MyBase.Columns("UC8")
            Me.columnUC9 = MyBase.Columns("UC9")
            Me.columnUC10 = MyBase.Columns("UC10")
            Me.columnUserName = MyBase.Columns("UserName")
            Me.columnPassword = MyBase.Columns("Password")
            Me.columnPreferedContact = MyBase.Columns("PreferedContact")
            Me.columnInactive = MyBase.Columns("Inactive")
            Me.columnDateInactive = MyBase.Columns("DateInactive")
            Me.columnCustStatus = MyBase.Columns("CustStatus")
            Me.columnSoldBy = MyBase.Columns("SoldBy")
            Me.columnAssignedTo = MyBase.Columns("AssignedTo")
            Me.columnBillManually = MyBase.Columns("BillManually")
            Me.columnPreferredPaymentMethod = MyBase.Columns("PreferredPaymentMethod")
            Me.columnCreditRating = MyBase.Columns("CreditRating")
            Me.columnDBA = MyBase.Columns("DBA")
            Me.columnCollectionRepName = MyBase.Columns("CollectionRepName")
            Me.columnRevenueItem = MyBase.Columns("RevenueItem")
            Me.columnMemberSince = MyBase.Columns("MemberSince")
            Me.columnSoldByName = MyBase.Columns("SoldByName")
            Me.columnInvoiceAnchorMonth = MyBase.Columns("InvoiceAnchorMonth")
            Me.columnProfileDuesAnchorMonth = MyBase.Columns("ProfileDuesAnchorMonth")
            Me.columnPreferredBillingMethod = MyBase.Columns("PreferredBillingMethod")
        End Sub
        
    End Class
    
End Class
