Option Strict Off
Option Explicit On

Partial Public Class dsExcelDIY
    Inherits Global.System.Data.DataSet
    
    Partial Public Class ProfilesDataTable
        Inherits Global.System.Data.TypedTableBase(Of ProfilesRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property Contact5PrefixColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnContact5Prefix
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property Contact5FirstColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnContact5First
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property Contact5MIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnContact5MI
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property Contact5LastColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnContact5Last
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property Contact5SuffixColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnContact5Suffix
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property Contact5TitleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnContact5Title
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property Contact5EMailColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnContact5EMail
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property Contact5WorkPhoneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnContact5WorkPhone
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property Contact5CellPhoneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnContact5CellPhone
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property Billing1BaseFeeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBilling1BaseFee
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property Invoice1NumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoice1Number
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property Invoice1DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoice1Description
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property Invoice1AmountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoice1Amount
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property Invoice1AmountPaidColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoice1AmountPaid
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property Invoice1RevenueCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoice1RevenueCode
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property Invoice1PaymentCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoice1PaymentCode
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property Invoice1InvoiceDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoice1InvoiceDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As ProfilesRow
            Get
                Return CType(Me.Rows(index),ProfilesRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event ProfilesRowChanging As ProfilesRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event ProfilesRowChanged As ProfilesRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event ProfilesRowDeleting As ProfilesRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event ProfilesRowDeleted As ProfilesRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overloads Sub AddProfilesRow(ByVal row As ProfilesRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overloads Function AddProfilesRow( _
                    ByVal ID As Double,  _
                    ByVal OrgName As String,  _
                    ByVal SortName As String,  _
                    ByVal ReportName As String,  _
                    ByVal DBA As String,  _
                    ByVal PhysAddress1 As String,  _
                    ByVal PhysAddress2 As String,  _
                    ByVal PhysCity As String,  _
                    ByVal PhysState As String,  _
                    ByVal PhysZip As Object,  _
                    ByVal PhysZipExt As Object,  _
                    ByVal PhysCounty As String,  _
                    ByVal PhysCountry As String,  _
                    ByVal MailAddress1 As String,  _
                    ByVal MailAddress2 As Object,  _
                    ByVal MailCity As String,  _
                    ByVal MailState As String,  _
                    ByVal MailZip As Object,  _
                    ByVal MailZipExt As String,  _
                    ByVal MailCounty As String,  _
                    ByVal MailCountry As String,  _
                    ByVal BillAddress1 As String,  _
                    ByVal BillAddress2 As String,  _
                    ByVal BillCity As String,  _
                    ByVal BillState As String,  _
                    ByVal BillZip As Double,  _
                    ByVal BillZipExt As Object,  _
                    ByVal BillCounty As Object,  _
                    ByVal BillCountry As Object,  _
                    ByVal WorkPhone As String,  _
                    ByVal Ext As Object,  _
                    ByVal TollFreePhone As String,  _
                    ByVal CellPhone As String,  _
                    ByVal Fax As String,  _
                    ByVal Email As String,  _
                    ByVal Website As String,  _
                    ByVal Member As Boolean,  _
                    ByVal Prospect As Boolean,  _
                    ByVal EmployeesFT As Double,  _
                    ByVal EmployeesPT As Double,  _
                    ByVal TaxID As Object,  _
                    ByVal UserName As Object,  _
                    ByVal Password As Object,  _
                    ByVal PreferredContact As String,  _
                    ByVal Inactive As Boolean,  _
                    ByVal DateInactive As Date,  _
                    ByVal CustStatus As String,  _
                    ByVal NoEmail As Boolean,  _
                    ByVal NoFax As Boolean,  _
                    ByVal ImageURL As String,  _
                    ByVal NextContactDate As Date,  _
                    ByVal Customers As Double,  _
                    ByVal Notes As String,  _
                    ByVal JoinDate As Date,  _
                    ByVal DropDate As Date,  _
                    ByVal Billing1UnitPrice As Double,  _
                    ByVal Billing1Quantity As Double,  _
                    ByVal Billing1Type As String,  _
                    ByVal Billing1MonthNumber As Double,  _
                    ByVal Billing1BillManually As String,  _
                    ByVal BusinessDescription As String,  _
                    ByVal PrimaryCategory As String,  _
                    ByVal Category2 As String,  _
                    ByVal Category3 As Object,  _
                    ByVal Category4 As Object,  _
                    ByVal Category5 As Object,  _
                    ByVal AffCode1 As String,  _
                    ByVal AffCode2 As String,  _
                    ByVal AffCode3 As Object,  _
                    ByVal AffCode4 As Object,  _
                    ByVal AffCode5 As Object,  _
                    ByVal AffCode6 As Object,  _
                    ByVal AffCode7 As Object,  _
                    ByVal AffCode8 As Object,  _
                    ByVal AffCode9 As Object,  _
                    ByVal AffCode10 As Object,  _
                    ByVal Custom1 As String,  _
                    ByVal Custom2 As Object,  _
                    ByVal Custom3 As Object,  _
                    ByVal Custom4 As Object,  _
                    ByVal Custom5 As Object,  _
                    ByVal Custom6 As Object,  _
                    ByVal Custom7 As Object,  _
                    ByVal Custom8 As Object,  _
                    ByVal Custom9 As Object,  _
                    ByVal Custom10 As Object,  _
                    ByVal MainContactPrefix As String,  _
                    ByVal MainContactFirst As String,  _
                    ByVal MainContactMI As String,  _
                    ByVal MainContactLast As String,  _
                    ByVal MainContactSuffix As String,  _
                    ByVal MainContactTitle As String,  _
                    ByVal MainContactEMail As String,  _
                    ByVal MainContactWorkPhone As String,  _
                    ByVal MainContactCellPhone As Object,  _
                    ByVal Contact2Prefix As String,  _
                    ByVal Contact2First As String,  _
                    ByVal Contact2MI As Object,  _
                    ByVal Contact2Last As String,  _
                    ByVal Contact2Suffix As Object,  _
                    ByVal Contact2Title As String,  _
                    ByVal Contact2EMail As String,  _
                    ByVal Contact2WorkPhone As String,  _
                    ByVal Contact2CellPhone As Object,  _
                    ByVal Contact3Prefix As Object,  _
                    ByVal Contact3First As Object,  _
                    ByVal Contact3MI As Object,  _
                    ByVal Contact3Last As Object,  _
                    ByVal Contact3Suffix As Object,  _
                    ByVal Contact3Title As Object,  _
                    ByVal Contact3EMail As Object,  _
                    ByVal Contact3WorkPhone As Object,  _
                    ByVal Contact3CellPhone As Object,  _
                    ByVal Contact4Prefix As Object,  _
                    ByVal Contact4First As Object,  _
                    ByVal Contact4MI As Object,  _
                    ByVal Contact4Last As Object,  _
                    ByVal Contact4Suffix As Object,  _
                    ByVal Contact4Title As Object,  _
                    ByVal Contact4EMail As Object,  _
                    ByVal Contact4WorkPhone As Object,  _
                    ByVal Contact4CellPhone As Object,  _
                    ByVal Contact5Prefix As Object,  _
                    ByVal Contact5First As Object,  _
                    ByVal Contact5MI As Object,  _
                    ByVal Contact5Last As Object,  _
                    ByVal Contact5Suffix As Object,  _
                    ByVal Contact5Title As Object,  _
                    ByVal Contact5EMail As Object,  _
                    ByVal Contact5WorkPhone As Object,  _
                    ByVal Contact5CellPhone As Object,  _
                    ByVal Billing1BaseFee As Double,  _
                    ByVal Invoice1Number As String,  _
                    ByVal Invoice1Description As String,  _
                    ByVal Invoice1Amount As Double,  _
                    ByVal Invoice1AmountPaid As Double,  _
                    ByVal Invoice1RevenueCode As String,  _
                    ByVal Invoice1PaymentCode As String,  _
                    ByVal Invoice1InvoiceDate As Date) As ProfilesRow
            Dim rowProfilesRow As ProfilesRow = CType(Me.NewRow,ProfilesRow)
            Dim columnValuesArray() As Object = New Object() {ID, OrgName, SortName, ReportName, DBA, PhysAddress1, PhysAddress2, PhysCity, PhysState, PhysZip, PhysZipExt, PhysCounty, PhysCountry, MailAddress1, MailAddress2, MailCity, MailState, MailZip, MailZipExt, MailCounty, MailCountry, BillAddress1, BillAddress2, BillCity, BillState, BillZip, BillZipExt, BillCounty, BillCountry, WorkPhone, Ext, TollFreePhone, CellPhone, Fax, Email, Website, Member, Prospect, EmployeesFT, EmployeesPT, TaxID, UserName, Password, PreferredContact, Inactive, DateInactive, CustStatus, NoEmail, NoFax, ImageURL, NextContactDate, Customers, Notes, JoinDate, DropDate, Billing1UnitPrice, Billing1Quantity, Billing1Type, Billing1MonthNumber, Billing1BillManually, BusinessDescription, PrimaryCategory, Category2, Category3, Category4, Category5, AffCode1, AffCode2, AffCode3, AffCode4, AffCode5, AffCode6, AffCode7, AffCode8, AffCode9, AffCode10, Custom1, Custom2, Custom3, Custom4, Custom5, Custom6, Custom7, Custom8, Custom9, Custom10, MainContactPrefix, MainContactFirst, MainContactMI, MainContactLast, MainContactSuffix, MainContactTitle, MainContactEMail, MainContactWorkPhone, MainContactCellPhone, Contact2Prefix, Contact2First, Contact2MI, Contact2Last, Contact2Suffix, Contact2Title, Contact2EMail, Contact2WorkPhone, Contact2CellPhone, Contact3Prefix, Contact3First, Contact3MI, Contact3Last, Contact3Suffix, Contact3Title, Contact3EMail, Contact3WorkPhone, Contact3CellPhone, Contact4Prefix, Contact4First, Contact4MI, Contact4Last, Contact4Suffix, Contact4Title, Contact4EMail, Contact4WorkPhone, Contact4CellPhone, Contact5Prefix, Contact5First, Contact5MI, Contact5Last, Contact5Suffix, Contact5Title, Contact5EMail, Contact5WorkPhone, Contact5CellPhone, Billing1BaseFee, Invoice1Number, Invoice1Description, Invoice1Amount, Invoice1AmountPaid, Invoice1RevenueCode, Invoice1PaymentCode, Invoice1InvoiceDate}
            rowProfilesRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowProfilesRow)
            Return rowProfilesRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ProfilesDataTable = CType(MyBase.Clone,ProfilesDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ProfilesDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnOrgName = MyBase.Columns("OrgName")
            Me.columnSortName = MyBase.Columns("SortName")
            Me.columnReportName = MyBase.Columns("ReportName")
            Me.columnDBA = MyBase.Columns("DBA")
            Me.columnPhysAddress1 = MyBase.Columns("PhysAddress1")
            Me.columnPhysAddress2 = MyBase.Columns("PhysAddress2")
            Me.columnPhysCity = MyBase.Columns("PhysCity")
            Me.columnPhysState = MyBase.Columns("PhysState")
            Me.columnPhysZip = MyBase.Columns("PhysZip")
            Me.columnPhysZipExt = MyBase.Columns("PhysZipExt")
            Me.columnPhysCounty = MyBase.Columns("PhysCounty")
            Me.columnPhysCountry = MyBase.Columns("PhysCountry")
            Me.columnMailAddress1 = MyBase.Columns("MailAddress1")
            Me.columnMailAddress2 = MyBase.Columns("MailAddress2")
            Me.columnMailCity = MyBase.Columns("MailCity")
            Me.columnMailState = MyBase.Columns("MailState")
            Me.columnMailZip = MyBase.Columns("MailZip")
            Me.columnMailZipExt = MyBase.Columns("MailZipExt")
            Me.columnMailCounty = MyBase.Columns("MailCounty")
            Me.columnMailCountry = MyBase.Columns("MailCountry")
            Me.columnBillAddress1 = MyBase.Columns("BillAddress1")
            Me.columnBillAddress2 = MyBase.Columns("BillAddress2")
            Me.columnBillCity = MyBase.Columns("BillCity")
            Me.columnBillState = MyBase.Columns("BillState")
            Me.columnBillZip = MyBase.Columns("BillZip")
            Me.columnBillZipExt = MyBase.Columns("BillZipExt")
            Me.columnBillCounty = MyBase.Columns("BillCounty")
            Me.columnBillCountry = MyBase.Columns("BillCountry")
            Me.columnWorkPhone = MyBase.Columns("WorkPhone")
            Me.columnExt = MyBase.Columns("Ext")
            Me.columnTollFreePhone = MyBase.Columns("TollFreePhone")
            Me.columnCellPhone = MyBase.Columns("CellPhone")
            Me.columnFax = MyBase.Columns("Fax")
            Me.columnEmail = MyBase.Columns("Email")
            Me.columnWebsite = MyBase.Columns("Website")
            Me.columnMember = MyBase.Columns("Member")
            Me.columnProspect = MyBase.Columns("Prospect")
            Me.columnEmployeesFT = MyBase.Columns("EmployeesFT")
            Me.columnEmployeesPT = MyBase.Columns("EmployeesPT")
            Me.columnTaxID = MyBase.Columns("TaxID")
            Me.columnUserName = MyBase.Columns("UserName")
            Me.columnPassword = MyBase.Columns("Password")
            Me.columnPreferredContact = MyBase.Columns("PreferredContact")
            Me.columnInactive = MyBase.Columns("Inactive")
            Me.columnDateInactive = MyBase.Columns("DateInactive")
            Me.columnCustStatus = MyBase.Columns("CustStatus")
            Me.columnNoEmail = MyBase.Columns("NoEmail")
            Me.columnNoFax = MyBase.Columns("NoFax")
            Me.columnImageURL = MyBase.Columns("ImageURL")
            Me.columnNextContactDate = MyBase.Columns("NextContactDate")
            Me.columnCustomers = MyBase.Columns("Customers")
            Me.columnNotes = MyBase.Columns("Notes")
            Me.columnJoinDate = MyBase.Columns("JoinDate")
            Me.columnDropDate = MyBase.Columns("DropDate")
            Me.columnBilling1UnitPrice = MyBase.Columns("Billing1UnitPrice")
            Me.columnBilling1Quantity = MyBase.Columns("Billing1Quantity")
            Me.columnBilling1Type = MyBase.Columns("Billing1Type")
            Me.columnBilling1MonthNumber = MyBase.Columns("Billing1MonthNumber")
            Me.columnBilling1BillManually = MyBase.Columns("Billing1BillManually")
            Me.columnBusinessDescription = MyBase.Columns("BusinessDescription")
            Me.columnPrimaryCategory = MyBase.Columns("PrimaryCategory")
            Me.columnCategory2 = MyBase.Columns("Category2")
            Me.columnCategory3 = MyBase.Columns("Category3")
            Me.columnCategory4 = MyBase.Columns("Category4")
            Me.columnCategory5 = MyBase.Columns("Category5")
            Me.columnAffCode1 = MyBase.Columns("AffCode1")
            Me.columnAffCode2 = MyBase.Columns("AffCode2")
            Me.columnAffCode3 = MyBase.Columns("AffCode3")
            Me.columnAffCode4 = MyBase.Columns("AffCode4")
            Me.columnAffCode5 = MyBase.Columns("AffCode5")
            Me.columnAffCode6 = MyBase.Columns("AffCode6")
            Me.columnAffCode7 = MyBase.Columns("AffCode7")
            Me.columnAffCode8 = MyBase.Columns("AffCode8")
            Me.columnAffCode9 = MyBase.Columns("AffCode9")
            Me.columnAffCode10 = MyBase.Columns("AffCode10")
            Me.columnCustom1 = MyBase.Columns("Custom1")
            Me.columnCustom2 = MyBase.Columns("Custom2")
            Me.columnCustom3 = MyBase.Columns("Custom3")
            Me.columnCustom4 = MyBase.Columns("Custom4")
            Me.columnCustom5 = MyBase.Columns("Custom5")
            Me.columnCustom6 = MyBase.Columns("Custom6")
            Me.columnCustom7 = MyBase.Columns("Custom7")
            Me.columnCustom8 = MyBase.Columns("Custom8")
            Me.columnCustom9 = MyBase.Columns("Custom9")
            Me.columnCustom10 = MyBase.Columns("Custom10")
            Me.columnMainContactPrefix = MyBase.Columns("MainContactPrefix")
            Me.columnMainContactFirst = MyBase.Columns("MainContactFirst")
            Me.columnMainContactMI = MyBase.Columns("MainContactMI")
            Me.columnMainContactLast = MyBase.Columns("MainContactLast")
            Me.columnMainContactSuffix = MyBase.Columns("MainContactSuffix")
            Me.columnMainContactTitle = MyBase.Columns("MainContactTitle")
            Me.columnMainContactEMail = MyBase.Columns("MainContactEMail")
            Me.columnMainContactWorkPhone = MyBase.Columns("MainContactWorkPhone")
            Me.columnMainContactCellPhone = MyBase.Columns("MainContactCellPhone")
            Me.columnContact2Prefix = MyBase.Columns("Contact2Prefix")
            Me.columnContact2First = MyBase.Columns("Contact2First")
            Me.columnContact2MI = MyBase.Columns("Contact2MI")
            Me.columnContact2Last = MyBase.Columns("Contact2Last")
            Me.columnContact2Suffix = MyBase.Columns("Contact2Suffix")
            Me.columnContact2Title = MyBase.Columns("Contact2Title")
            Me.columnContact2EMail = MyBase.Columns("Contact2EMail")
            Me.columnContact2WorkPhone = MyBase.Columns("Contact2WorkPhone")
            Me.columnContact2CellPhone = MyBase.Columns("Contact2CellPhone")
            Me.columnContact3Prefix = MyBase.Columns("Contact3Prefix")
            Me.columnContact3First = MyBase.Columns("Contact3First")
            Me.columnContact3MI = MyBase.Columns("Contact3MI")
            Me.columnContact3Last = MyBase.Columns("Contact3Last")
            Me.columnContact3Suffix = MyBase.Columns("Contact3Suffix")
            Me.columnContact3Title = MyBase.Columns("Contact3Title")
            Me.columnContact3EMail = MyBase.Columns("Contact3EMail")
            Me.columnContact3WorkPhone = MyBase.Columns("Contact3WorkPhone")
            Me.columnContact3CellPhone = MyBase.Columns("Contact3CellPhone")
            Me.columnContact4Prefix = MyBase.Columns("Contact4Prefix")
            Me.columnContact4First = MyBase.Columns("Contact4First")
            Me.columnContact4MI = MyBase.Columns("Contact4MI")
            Me.columnContact4Last = MyBase.Columns("Contact4Last")
            Me.columnContact4Suffix = MyBase.Columns("Contact4Suffix")
            Me.columnContact4Title = MyBase.Columns("Contact4Title")
            Me.columnContact4EMail = MyBase.Columns("Contact4EMail")
            Me.columnContact4WorkPhone = MyBase.Columns("Contact4WorkPhone")
            Me.columnContact4CellPhone = MyBase.Columns("Contact4CellPhone")
            Me.columnContact5Prefix = MyBase.Columns("Contact5Prefix")
            Me.columnContact5First = MyBase.Columns("Contact5First")
            Me.columnContact5MI = MyBase.Columns("Contact5MI")
            Me.columnContact5Last = MyBase.Columns("Contact5Last")
            Me.columnContact5Suffix = MyBase.Columns("Contact5Suffix")
            Me.columnContact5Title = MyBase.Columns("Contact5Title")
            Me.columnContact5EMail = MyBase.Columns("Contact5EMail")
            Me.columnContact5WorkPhone = MyBase.Columns("Contact5WorkPhone")
            Me.columnContact5CellPhone = MyBase.Columns("Contact5CellPhone")
            Me.columnBilling1BaseFee = MyBase.Columns("Billing1BaseFee")
            Me.columnInvoice1Number = MyBase.Columns("Invoice1Number")
            Me.columnInvoice1Description = MyBase.Columns("Invoice1Description")
            Me.columnInvoice1Amount = MyBase.Columns("Invoice1Amount")
            Me.columnInvoice1AmountPaid = MyBase.Columns("Invoice1AmountPaid")
            Me.columnInvoice1RevenueCode = MyBase.Columns("Invoice1RevenueCode")
            Me.columnInvoice1PaymentCode = MyBase.Columns("Invoice1PaymentCode")
            Me.columnInvoice1InvoiceDate = MyBase.Columns("Invoice1InvoiceDate")
        End Sub
        
    End Class
    
End Class
