Option Strict Off
Option Explicit On

Partial Public Class dsRelatedProfilesPickList
    Inherits Global.System.Data.DataSet
    
    Partial Public Class ProfileDataTable
        Inherits Global.System.Data.TypedTableBase(Of ProfileRow)
        
        Private columnProfileId As Global.System.Data.DataColumn
        
        Private columnOrgInd As Global.System.Data.DataColumn
        
        Private columnOrgName As Global.System.Data.DataColumn
        
        Private columnFirstName As Global.System.Data.DataColumn
        
        Private columnLastName As Global.System.Data.DataColumn
        
        Private columnMi As Global.System.Data.DataColumn
        
        Private columnPrefix As Global.System.Data.DataColumn
        
        Private columnSuffix As Global.System.Data.DataColumn
        
        Private columnTitle As Global.System.Data.DataColumn
        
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
        
        Private columnDateCreated As Global.System.Data.DataColumn
        
        Private columnDateChanged As Global.System.Data.DataColumn
        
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
        
        Private columnNoEmail As Global.System.Data.DataColumn
        
        Private columnImageURL As Global.System.Data.DataColumn
        
        Private columnNoFax As Global.System.Data.DataColumn
        
        Private columnRelationID As Global.System.Data.DataColumn
        
        Private columnExpr1 As Global.System.Data.DataColumn
        
        Private columnRelProfileID As Global.System.Data.DataColumn
        
        Private columnRelationType As Global.System.Data.DataColumn
        
        Private columnInvRelationType As Global.System.Data.DataColumn
        
        Private columnExpr2 As Global.System.Data.DataColumn
        
        Private columnExpr3 As Global.System.Data.DataColumn
        
        Private columnMainContact As Global.System.Data.DataColumn
        
        Private columnReceivesCommunication As Global.System.Data.DataColumn
        
        Private columnExpr4 As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property TaxIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTaxID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property BirthDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBirthDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DateCreatedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDateCreated
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DateChangedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDateChanged
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property UC1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnUC1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property UC2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnUC2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property UC3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnUC3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property UC4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnUC4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property UC5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnUC5
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property UC6Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnUC6
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property UC7Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnUC7
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property UC8Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnUC8
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property UC9Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnUC9
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property UC10Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnUC10
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property UserNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUserName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PasswordColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPassword
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PreferedContactColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPreferedContact
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property InactiveColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInactive
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DateInactiveColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDateInactive
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property CustStatusColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustStatus
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property SoldByColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSoldBy
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property AssignedToColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAssignedTo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property BillManuallyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBillManually
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PreferredPaymentMethodColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPreferredPaymentMethod
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property CreditRatingColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCreditRating
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DBAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDBA
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property NoEmailColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNoEmail
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ImageURLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnImageURL
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property NoFaxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNoFax
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property RelationIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRelationID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Expr1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnExpr1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property RelProfileIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRelProfileID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property RelationTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRelationType
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property InvRelationTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvRelationType
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Expr2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnExpr2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Expr3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnExpr3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property MainContactColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMainContact
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ReceivesCommunicationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnReceivesCommunication
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Expr4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnExpr4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Browsable(False)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As ProfileRow
            Get
                Return CType(Me.Rows(index),ProfileRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event ProfileRowChanging As ProfileRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event ProfileRowChanged As ProfileRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event ProfileRowDeleting As ProfileRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event ProfileRowDeleted As ProfileRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddProfileRow(ByVal row As ProfileRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddProfileRow( _
                    ByVal OrgInd As Boolean,  _
                    ByVal OrgName As String,  _
                    ByVal FirstName As String,  _
                    ByVal LastName As String,  _
                    ByVal Mi As String,  _
                    ByVal Prefix As String,  _
                    ByVal Suffix As String,  _
                    ByVal Title As String,  _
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
                    ByVal DateCreated As Date,  _
                    ByVal DateChanged As Date,  _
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
                    ByVal SoldBy As Integer,  _
                    ByVal AssignedTo As Integer,  _
                    ByVal BillManually As Boolean,  _
                    ByVal PreferredPaymentMethod As String,  _
                    ByVal CreditRating As String,  _
                    ByVal DBA As String,  _
                    ByVal NoEmail As Boolean,  _
                    ByVal ImageURL As String,  _
                    ByVal NoFax As Boolean,  _
                    ByVal Expr1 As Integer,  _
                    ByVal RelProfileID As Integer,  _
                    ByVal RelationType As String,  _
                    ByVal InvRelationType As String,  _
                    ByVal Expr2 As Date,  _
                    ByVal Expr3 As Date,  _
                    ByVal MainContact As Boolean,  _
                    ByVal ReceivesCommunication As Boolean,  _
                    ByVal Expr4 As String) As ProfileRow
            Dim rowProfileRow As ProfileRow = CType(Me.NewRow,ProfileRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, OrgInd, OrgName, FirstName, LastName, Mi, Prefix, Suffix, Title, Address1, Address2, City, State, Zip, ZipExt, County, Country, WorkPhone, PhoneDefault, HomePhone, CellPhone, Ext, Fax, Email, Website, Member, Prospect, Employee, Vendor, ReportName, ASF, EmployeesFT, EmployeesPT, NAICSCode, SicCode, Referredby, SalFormal, SalInformal, SalMailLabel, Sal4, Sal5, Sal6, Gender, SSN, TaxID, BirthDate, DateCreated, DateChanged, UC1, UC2, UC3, UC4, UC5, UC6, UC7, UC8, UC9, UC10, UserName, Password, PreferedContact, Inactive, DateInactive, CustStatus, SoldBy, AssignedTo, BillManually, PreferredPaymentMethod, CreditRating, DBA, NoEmail, ImageURL, NoFax, Nothing, Expr1, RelProfileID, RelationType, InvRelationType, Expr2, Expr3, MainContact, ReceivesCommunication, Expr4}
            rowProfileRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowProfileRow)
            Return rowProfileRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function FindByRelationID(ByVal RelationID As Integer) As ProfileRow
            Return CType(Me.Rows.Find(New Object() {RelationID}),ProfileRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ProfileDataTable = CType(MyBase.Clone,ProfileDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ProfileDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnProfileId = MyBase.Columns("ProfileId")
            Me.columnOrgInd = MyBase.Columns("OrgInd")
            Me.columnOrgName = MyBase.Columns("OrgName")
            Me.columnFirstName = MyBase.Columns("FirstName")
            Me.columnLastName = MyBase.Columns("LastName")
            Me.columnMi = MyBase.Columns("Mi")
            Me.columnPrefix = MyBase.Columns("Prefix")
            Me.columnSuffix = MyBase.Columns("Suffix")
            Me.columnTitle = MyBase.Columns("Title")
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
            Me.columnDateCreated = MyBase.Columns("DateCreated")
            Me.columnDateChanged = MyBase.Columns("DateChanged")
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
            Me.columnNoEmail = MyBase.Columns("NoEmail")
            Me.columnImageURL = MyBase.Columns("ImageURL")
            Me.columnNoFax = MyBase.Columns("NoFax")
            Me.columnRelationID = MyBase.Columns("RelationID")
            Me.columnExpr1 = MyBase.Columns("Expr1")
            Me.columnRelProfileID = MyBase.Columns("RelProfileID")
            Me.columnRelationType = MyBase.Columns("RelationType")
            Me.columnInvRelationType = MyBase.Columns("InvRelationType")
            Me.columnExpr2 = MyBase.Columns("Expr2")
            Me.columnExpr3 = MyBase.Columns("Expr3")
            Me.columnMainContact = MyBase.Columns("MainContact")
            Me.columnReceivesCommunication = MyBase.Columns("ReceivesCommunication")
            Me.columnExpr4 = MyBase.Columns("Expr4")
        End Sub
        
    End Class
    
End Class
