''' <summary>
''' Typed DataSet dsAdjustments: Adjustments.
''' Tables and columns are those that frmInvoicesMain, sql:daAdjustments select and read (designer TableMappings, SELECT text,
''' typed row members); the column types follow the adapters' SqlParameters.
''' </summary>
<System.Serializable(), System.ComponentModel.DesignerCategoryAttribute("code"), System.ComponentModel.ToolboxItem(True), System.Xml.Serialization.XmlRootAttribute("dsAdjustments")>
Partial Public Class dsAdjustments
    Inherits System.Data.DataSet

    ''' <summary>
    ''' Field for the single Adjustments table. The constructor sets it, the Adjustments property
    ''' returns it, and InitVars refreshes it after Clone so it always names the table now in
    ''' Tables.
    ''' </summary>
    Private tableAdjustments As AdjustmentsDataTable

    ''' <summary>
    ''' Creates the set with a single Adjustments table of 83 columns and registers it in Tables. No
    ''' primary key, unique constraint or relation is declared, so two rows may share an
    ''' AdjustmentID and Rows.Find throws MissingPrimaryKeyException. Lookups have to go through
    ''' Select or a loop over the rows.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsAdjustments"
        ' The root element name and XML namespace that WriteXml and ReadXml use come from these
        ' two assignments.
        Me.Namespace = "http://www.tempuri.org/dsAdjustments.xsd"
        Me.tableAdjustments = New AdjustmentsDataTable()
        ' The table name "Adjustments" registered here must match the name InitVars looks up, or
        ' the field becomes Nothing in a clone.
        MyBase.Tables.Add(Me.tableAdjustments)
    End Sub

    ''' <summary>
    ''' Hidden from the property grid. Content visibility makes the designer serialise the table's
    ''' contents instead of assigning a new table to the property.
    ''' </summary>
    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property Adjustments() As AdjustmentsDataTable
        Get
            Return Me.tableAdjustments
        End Get
    End Property

    Public Overrides Function Clone() As System.Data.DataSet
        ' The base Clone creates a fresh dsAdjustments and copies the schema only, building the
        ' table through AdjustmentsDataTable.CreateInstance. Both casts therefore succeed, and the
        ' clone starts with the same 83 columns and no rows.
        Dim cln As dsAdjustments = CType(MyBase.Clone, dsAdjustments)
        ' Re-reads the table field so the clone's Adjustments property returns the clone's own
        ' table and not one that is absent from its Tables collection.
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        ' Yields Nothing when the name is missing, and throws InvalidCastException when the table
        ' found is not an AdjustmentsDataTable.
        Me.tableAdjustments = CType(MyBase.Tables("Adjustments"), AdjustmentsDataTable)
    End Sub

    ''' <summary>
    ''' Shared by the four typed events. Its e argument carries the typed row and the DataRowAction
    ''' the base table reported.
    ''' </summary>
    Public Delegate Sub AdjustmentsRowChangeEventHandler(ByVal sender As Object, ByVal e As AdjustmentsRowChangeEvent)

    <System.Serializable()>
    Partial Public Class AdjustmentsDataTable
        Inherits System.Data.DataTable
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' The Columns.Add calls below fix the column order, and that order is the contract for
        ''' ItemArray. AddAdjustmentsRow builds its array in exactly this sequence, so inserting,
        ''' removing or moving a column here means changing the parameter list and the array
        ''' together. No column changes AllowDBNull or DefaultValue, so every column accepts DBNull
        ''' and a new row starts with DBNull in all 83 cells.
        ''' </summary>
        Public Sub New()
            MyBase.New("Adjustments")
            ' AdjustmentTypeDisplay is index 0 and is a separate column from AdjustmentType at
            ' index 9. Setting one leaves the other unchanged.
            Me.Columns.Add("AdjustmentTypeDisplay", GetType(String))
            Me.Columns.Add("AdjustmentID", GetType(Integer))
            ' Amounts are kept as Decimal, so a value such as 12.35 is stored exactly rather than
            ' as a binary fraction.
            Me.Columns.Add("AdjustmentAmount", GetType(Decimal))
            Me.Columns.Add("AdjustmentDate", GetType(Date))
            Me.Columns.Add("Descr", GetType(String))
            Me.Columns.Add("ProfileID", GetType(Integer))
            Me.Columns.Add("ReferenceNum", GetType(String))
            ' InvoiceNum is Decimal while ReferenceNum above it is String, so comparing or
            ' filtering one against the other needs an explicit conversion.
            Me.Columns.Add("InvoiceNum", GetType(Decimal))
            Me.Columns.Add("PaymentID", GetType(Integer))
            Me.Columns.Add("AdjustmentType", GetType(String))
            Me.Columns.Add("DateCreated", GetType(Date))
            Me.Columns.Add("DateChanged", GetType(Date))
            Me.Columns.Add("ChangedBy", GetType(String))
            Me.Columns.Add("GLAccount", GetType(String))
            Me.Columns.Add("Posted", GetType(Boolean))
            Me.Columns.Add("DatePosted", GetType(Date))
            ' ProfileId1 at index 16 is a different column from ProfileID at index 5. The table
            ' does not keep the two in step.
            Me.Columns.Add("ProfileId1", GetType(Integer))
            Me.Columns.Add("OrgInd", GetType(Boolean))
            Me.Columns.Add("OrgName", GetType(String))
            Me.Columns.Add("FirstName", GetType(String))
            Me.Columns.Add("LastName", GetType(String))
            Me.Columns.Add("Mi", GetType(String))
            Me.Columns.Add("Prefix", GetType(String))
            Me.Columns.Add("Suffix", GetType(String))
            Me.Columns.Add("Title", GetType(String))
            Me.Columns.Add("Department", GetType(String))
            ' AddressId, at index 26, is an Integer like the other ID columns, while the address
            ' parts that follow it are all strings.
            Me.Columns.Add("AddressId", GetType(Integer))
            Me.Columns.Add("Address1", GetType(String))
            Me.Columns.Add("Address2", GetType(String))
            Me.Columns.Add("City", GetType(String))
            Me.Columns.Add("State", GetType(String))
            Me.Columns.Add("Zip", GetType(String))
            Me.Columns.Add("ZipExt", GetType(String))
            Me.Columns.Add("County", GetType(String))
            Me.Columns.Add("Country", GetType(String))
            Me.Columns.Add("WorkPhone", GetType(String))
            Me.Columns.Add("PhoneDefault", GetType(String))
            Me.Columns.Add("HomePhone", GetType(String))
            Me.Columns.Add("CellPhone", GetType(String))
            Me.Columns.Add("Ext", GetType(String))
            Me.Columns.Add("Fax", GetType(String))
            Me.Columns.Add("Email", GetType(String))
            Me.Columns.Add("Website", GetType(String))
            Me.Columns.Add("Member", GetType(Boolean))
            Me.Columns.Add("Prospect", GetType(Boolean))
            Me.Columns.Add("Employee", GetType(Boolean))
            Me.Columns.Add("Vendor", GetType(Boolean))
            Me.Columns.Add("ReportName", GetType(String))
            Me.Columns.Add("BusinessType", GetType(String))
            Me.Columns.Add("ASF", GetType(String))
            ' In the run from ReportName (index 47) to TaxID (index 63), the two employee counts
            ' are the only Integer columns; all the others are String.
            Me.Columns.Add("EmployeesFT", GetType(Integer))
            Me.Columns.Add("EmployeesPT", GetType(Integer))
            Me.Columns.Add("NAICSCode", GetType(String))
            Me.Columns.Add("SicCode", GetType(String))
            Me.Columns.Add("Referredby", GetType(String))
            Me.Columns.Add("SalFormal", GetType(String))
            Me.Columns.Add("SalInformal", GetType(String))
            Me.Columns.Add("SalMailLabel", GetType(String))
            Me.Columns.Add("Sal4", GetType(String))
            Me.Columns.Add("Sal5", GetType(String))
            Me.Columns.Add("Sal6", GetType(String))
            Me.Columns.Add("Gender", GetType(String))
            Me.Columns.Add("SSN", GetType(String))
            Me.Columns.Add("TaxID", GetType(String))
            Me.Columns.Add("BirthDate", GetType(Date))
            ' DateCreated1 and DateChanged1, at indexes 65 and 66, are separate from DateCreated
            ' and DateChanged at indexes 10 and 11.
            Me.Columns.Add("DateCreated1", GetType(Date))
            Me.Columns.Add("DateChanged1", GetType(Date))
            ' UC1 through UC10 occupy indexes 67 to 76, and all are String.
            Me.Columns.Add("UC1", GetType(String))
            Me.Columns.Add("UC2", GetType(String))
            Me.Columns.Add("UC3", GetType(String))
            Me.Columns.Add("UC4", GetType(String))
            Me.Columns.Add("UC5", GetType(String))
            Me.Columns.Add("UC6", GetType(String))
            Me.Columns.Add("UC7", GetType(String))
            Me.Columns.Add("UC8", GetType(String))
            Me.Columns.Add("UC9", GetType(String))
            Me.Columns.Add("UC10", GetType(String))
            Me.Columns.Add("UserName", GetType(String))
            Me.Columns.Add("Password", GetType(String))
            Me.Columns.Add("PreferedContact", GetType(String))
            Me.Columns.Add("Inactive", GetType(Boolean))
            Me.Columns.Add("DateInactive", GetType(Date))
            ' CustStatus is the last column, at index 82, so the ItemArray built in
            ' AddAdjustmentsRow has 83 elements.
            Me.Columns.Add("CustStatus", GetType(String))
        End Sub

        Public ReadOnly Property AdjustmentTypeDisplayColumn() As System.Data.DataColumn
            Get
                ' Looks the column up by name on each call. If the constructor's name and this
                ' string drift apart, the result is Nothing and the row accessors fail.
                Return Me.Columns("AdjustmentTypeDisplay")
            End Get
        End Property

        Public ReadOnly Property AdjustmentIDColumn() As System.Data.DataColumn
            Get
                ' There is no primary key on AdjustmentID, so Rows.Find cannot search by it and
                ' throws MissingPrimaryKeyException.
                Return Me.Columns("AdjustmentID")
            End Get
        End Property

        Public ReadOnly Property AdjustmentAmountColumn() As System.Data.DataColumn
            Get
                ' The returned column has DataType Decimal, so a Compute expression such as
                ' Sum(AdjustmentAmount) gives a Decimal result and leaves out rows where the
                ' amount is DBNull.
                Return Me.Columns("AdjustmentAmount")
            End Get
        End Property

        Public ReadOnly Property AdjustmentDateColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("AdjustmentDate")
            End Get
        End Property

        Public ReadOnly Property DescrColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Descr")
            End Get
        End Property

        Public ReadOnly Property ProfileIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ProfileID")
            End Get
        End Property

        Public ReadOnly Property ReferenceNumColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ReferenceNum")
            End Get
        End Property

        Public ReadOnly Property InvoiceNumColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("InvoiceNum")
            End Get
        End Property

        Public ReadOnly Property PaymentIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("PaymentID")
            End Get
        End Property

        Public ReadOnly Property AdjustmentTypeColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("AdjustmentType")
            End Get
        End Property

        Public ReadOnly Property DateCreatedColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("DateCreated")
            End Get
        End Property

        Public ReadOnly Property DateChangedColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("DateChanged")
            End Get
        End Property

        Public ReadOnly Property ChangedByColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ChangedBy")
            End Get
        End Property

        Public ReadOnly Property GLAccountColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("GLAccount")
            End Get
        End Property

        Public ReadOnly Property PostedColumn() As System.Data.DataColumn
            Get
                ' A Boolean column, so a Select filter over it compares against True or False
                ' literals, as in Posted = False.
                Return Me.Columns("Posted")
            End Get
        End Property

        ''' <summary>
        ''' A filter such as DatePosted IS NULL works through this column's DBNull state, which the
        ''' Date getter on the row cannot express.
        ''' </summary>
        Public ReadOnly Property DatePostedColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("DatePosted")
            End Get
        End Property

        Public ReadOnly Property ProfileId1Column() As System.Data.DataColumn
            Get
                ' Returns the ProfileId1 column, which is a different DataColumn object from the
                ' one ProfileIDColumn returns.
                Return Me.Columns("ProfileId1")
            End Get
        End Property

        Public ReadOnly Property OrgIndColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("OrgInd")
            End Get
        End Property

        Public ReadOnly Property OrgNameColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("OrgName")
            End Get
        End Property

        Public ReadOnly Property FirstNameColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("FirstName")
            End Get
        End Property

        Public ReadOnly Property LastNameColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("LastName")
            End Get
        End Property

        Public ReadOnly Property MiColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Mi")
            End Get
        End Property

        Public ReadOnly Property PrefixColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Prefix")
            End Get
        End Property

        Public ReadOnly Property SuffixColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Suffix")
            End Get
        End Property

        Public ReadOnly Property TitleColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Title")
            End Get
        End Property

        Public ReadOnly Property DepartmentColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Department")
            End Get
        End Property

        Public ReadOnly Property AddressIdColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("AddressId")
            End Get
        End Property

        Public ReadOnly Property Address1Column() As System.Data.DataColumn
            Get
                Return Me.Columns("Address1")
            End Get
        End Property

        Public ReadOnly Property Address2Column() As System.Data.DataColumn
            Get
                Return Me.Columns("Address2")
            End Get
        End Property

        Public ReadOnly Property CityColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("City")
            End Get
        End Property

        Public ReadOnly Property StateColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("State")
            End Get
        End Property

        Public ReadOnly Property ZipColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Zip")
            End Get
        End Property

        Public ReadOnly Property ZipExtColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ZipExt")
            End Get
        End Property

        Public ReadOnly Property CountyColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("County")
            End Get
        End Property

        Public ReadOnly Property CountryColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Country")
            End Get
        End Property

        Public ReadOnly Property WorkPhoneColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("WorkPhone")
            End Get
        End Property

        Public ReadOnly Property PhoneDefaultColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("PhoneDefault")
            End Get
        End Property

        Public ReadOnly Property HomePhoneColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("HomePhone")
            End Get
        End Property

        Public ReadOnly Property CellPhoneColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("CellPhone")
            End Get
        End Property

        Public ReadOnly Property ExtColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Ext")
            End Get
        End Property

        Public ReadOnly Property FaxColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Fax")
            End Get
        End Property

        Public ReadOnly Property EmailColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Email")
            End Get
        End Property

        Public ReadOnly Property WebsiteColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Website")
            End Get
        End Property

        Public ReadOnly Property MemberColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Member")
            End Get
        End Property

        Public ReadOnly Property ProspectColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Prospect")
            End Get
        End Property

        Public ReadOnly Property EmployeeColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Employee")
            End Get
        End Property

        Public ReadOnly Property VendorColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Vendor")
            End Get
        End Property

        Public ReadOnly Property ReportNameColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ReportName")
            End Get
        End Property

        Public ReadOnly Property BusinessTypeColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("BusinessType")
            End Get
        End Property

        Public ReadOnly Property ASFColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ASF")
            End Get
        End Property

        Public ReadOnly Property EmployeesFTColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("EmployeesFT")
            End Get
        End Property

        Public ReadOnly Property EmployeesPTColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("EmployeesPT")
            End Get
        End Property

        Public ReadOnly Property NAICSCodeColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("NAICSCode")
            End Get
        End Property

        Public ReadOnly Property SicCodeColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("SicCode")
            End Get
        End Property

        Public ReadOnly Property ReferredbyColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Referredby")
            End Get
        End Property

        Public ReadOnly Property SalFormalColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("SalFormal")
            End Get
        End Property

        Public ReadOnly Property SalInformalColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("SalInformal")
            End Get
        End Property

        Public ReadOnly Property SalMailLabelColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("SalMailLabel")
            End Get
        End Property

        Public ReadOnly Property Sal4Column() As System.Data.DataColumn
            Get
                Return Me.Columns("Sal4")
            End Get
        End Property

        Public ReadOnly Property Sal5Column() As System.Data.DataColumn
            Get
                Return Me.Columns("Sal5")
            End Get
        End Property

        Public ReadOnly Property Sal6Column() As System.Data.DataColumn
            Get
                Return Me.Columns("Sal6")
            End Get
        End Property

        Public ReadOnly Property GenderColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Gender")
            End Get
        End Property

        Public ReadOnly Property SSNColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("SSN")
            End Get
        End Property

        Public ReadOnly Property TaxIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("TaxID")
            End Get
        End Property

        Public ReadOnly Property BirthDateColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("BirthDate")
            End Get
        End Property

        Public ReadOnly Property DateCreated1Column() As System.Data.DataColumn
            Get
                ' Points at index 65. Code that needs the DateCreated column at index 10 must use
                ' DateCreatedColumn instead.
                Return Me.Columns("DateCreated1")
            End Get
        End Property

        Public ReadOnly Property DateChanged1Column() As System.Data.DataColumn
            Get
                Return Me.Columns("DateChanged1")
            End Get
        End Property

        Public ReadOnly Property UC1Column() As System.Data.DataColumn
            Get
                Return Me.Columns("UC1")
            End Get
        End Property

        Public ReadOnly Property UC2Column() As System.Data.DataColumn
            Get
                Return Me.Columns("UC2")
            End Get
        End Property

        Public ReadOnly Property UC3Column() As System.Data.DataColumn
            Get
                Return Me.Columns("UC3")
            End Get
        End Property

        Public ReadOnly Property UC4Column() As System.Data.DataColumn
            Get
                Return Me.Columns("UC4")
            End Get
        End Property

        Public ReadOnly Property UC5Column() As System.Data.DataColumn
            Get
                Return Me.Columns("UC5")
            End Get
        End Property

        Public ReadOnly Property UC6Column() As System.Data.DataColumn
            Get
                Return Me.Columns("UC6")
            End Get
        End Property

        Public ReadOnly Property UC7Column() As System.Data.DataColumn
            Get
                Return Me.Columns("UC7")
            End Get
        End Property

        Public ReadOnly Property UC8Column() As System.Data.DataColumn
            Get
                Return Me.Columns("UC8")
            End Get
        End Property

        Public ReadOnly Property UC9Column() As System.Data.DataColumn
            Get
                Return Me.Columns("UC9")
            End Get
        End Property

        Public ReadOnly Property UC10Column() As System.Data.DataColumn
            Get
                Return Me.Columns("UC10")
            End Get
        End Property

        Public ReadOnly Property UserNameColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("UserName")
            End Get
        End Property

        Public ReadOnly Property PasswordColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Password")
            End Get
        End Property

        Public ReadOnly Property PreferedContactColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("PreferedContact")
            End Get
        End Property

        Public ReadOnly Property InactiveColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Inactive")
            End Get
        End Property

        Public ReadOnly Property DateInactiveColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("DateInactive")
            End Get
        End Property

        Public ReadOnly Property CustStatusColumn() As System.Data.DataColumn
            Get
                ' The last accessor; its column is index 82, the final element of the ItemArray.
                Return Me.Columns("CustStatus")
            End Get
        End Property

        <System.ComponentModel.Browsable(False)>
        Public ReadOnly Property Count() As Integer
            Get
                ' Includes rows marked Deleted whose changes are not yet accepted, so this can be
                ' larger than the number of rows a default DataView shows.
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As AdjustmentsRow
            Get
                ' Throws IndexOutOfRangeException for any index outside 0 to Count - 1. The cast
                ' holds for every row this table created.
                Return CType(Me.Rows(index), AdjustmentsRow)
            End Get
        End Property

        ''' <summary>
        ''' Each typed event fires right after its base DataTable event, for the same row and
        ''' action.
        ''' </summary>
        Public Event AdjustmentsRowChanging As AdjustmentsRowChangeEventHandler
        Public Event AdjustmentsRowChanged As AdjustmentsRowChangeEventHandler
        Public Event AdjustmentsRowDeleting As AdjustmentsRowChangeEventHandler
        Public Event AdjustmentsRowDeleted As AdjustmentsRowChangeEventHandler

        Public Overloads Sub AddAdjustmentsRow(ByVal row As AdjustmentsRow)
            ' Attaches a detached row. A row already in this table or another one makes Rows.Add
            ' throw ArgumentException.
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Takes one argument per column, 83 in all, in constructor order. The Integer, Decimal,
        ''' Boolean and Date parameters are value types, so the columns behind them always get a
        ''' value. Passing 0 for PaymentID stores 0, passing Nothing for DatePosted stores
        ''' Date.MinValue, and the matching IsNull method then returns False. To keep such a column
        ''' null, create the row with NewAdjustmentsRow, set only what is known, and attach it with
        ''' the single-argument overload.
        ''' </summary>
        Public Overloads Function AddAdjustmentsRow(ByVal AdjustmentTypeDisplay As String, ByVal AdjustmentID As Integer, ByVal AdjustmentAmount As Decimal, ByVal AdjustmentDate As Date, ByVal Descr As String, ByVal ProfileID As Integer, ByVal ReferenceNum As String, ByVal InvoiceNum As Decimal, ByVal PaymentID As Integer, ByVal AdjustmentType As String, ByVal DateCreated As Date, ByVal DateChanged As Date, ByVal ChangedBy As String, ByVal GLAccount As String, ByVal Posted As Boolean, ByVal DatePosted As Date, ByVal ProfileId1 As Integer, ByVal OrgInd As Boolean, ByVal OrgName As String, ByVal FirstName As String, ByVal LastName As String, ByVal Mi As String, ByVal Prefix As String, ByVal Suffix As String, ByVal Title As String, ByVal Department As String, ByVal AddressId As Integer, ByVal Address1 As String, ByVal Address2 As String, ByVal City As String, ByVal State As String, ByVal Zip As String, ByVal ZipExt As String, ByVal County As String, ByVal Country As String, ByVal WorkPhone As String, ByVal PhoneDefault As String, ByVal HomePhone As String, ByVal CellPhone As String, ByVal Ext As String, ByVal Fax As String, ByVal Email As String, ByVal Website As String, ByVal Member As Boolean, ByVal Prospect As Boolean, ByVal Employee As Boolean, ByVal Vendor As Boolean, ByVal ReportName As String, ByVal BusinessType As String, ByVal ASF As String, ByVal EmployeesFT As Integer, ByVal EmployeesPT As Integer, ByVal NAICSCode As String, ByVal SicCode As String, ByVal Referredby As String, ByVal SalFormal As String, ByVal SalInformal As String, ByVal SalMailLabel As String, ByVal Sal4 As String, ByVal Sal5 As String, ByVal Sal6 As String, ByVal Gender As String, ByVal SSN As String, ByVal TaxID As String, ByVal BirthDate As Date, ByVal DateCreated1 As Date, ByVal DateChanged1 As Date, ByVal UC1 As String, ByVal UC2 As String, ByVal UC3 As String, ByVal UC4 As String, ByVal UC5 As String, ByVal UC6 As String, ByVal UC7 As String, ByVal UC8 As String, ByVal UC9 As String, ByVal UC10 As String, ByVal UserName As String, ByVal Password As String, ByVal PreferedContact As String, ByVal Inactive As Boolean, ByVal DateInactive As Date, ByVal CustStatus As String) As AdjustmentsRow
            Dim row As AdjustmentsRow = CType(Me.NewRow, AdjustmentsRow)
            ' The array lists all 83 values in column order. A Nothing element for a String column
            ' leaves that cell at its DBNull default. A value that cannot convert to its column's
            ' type makes the assignment throw ArgumentException, and an array longer than the
            ' column count is rejected.
            row.ItemArray = New Object() {AdjustmentTypeDisplay, AdjustmentID, AdjustmentAmount, AdjustmentDate, Descr, ProfileID, ReferenceNum, InvoiceNum, PaymentID, AdjustmentType, DateCreated, DateChanged, ChangedBy, GLAccount, Posted, DatePosted, ProfileId1, OrgInd, OrgName, FirstName, LastName, Mi, Prefix, Suffix, Title, Department, AddressId, Address1, Address2, City, State, Zip, ZipExt, County, Country, WorkPhone, PhoneDefault, HomePhone, CellPhone, Ext, Fax, Email, Website, Member, Prospect, Employee, Vendor, ReportName, BusinessType, ASF, EmployeesFT, EmployeesPT, NAICSCode, SicCode, Referredby, SalFormal, SalInformal, SalMailLabel, Sal4, Sal5, Sal6, Gender, SSN, TaxID, BirthDate, DateCreated1, DateChanged1, UC1, UC2, UC3, UC4, UC5, UC6, UC7, UC8, UC9, UC10, UserName, Password, PreferedContact, Inactive, DateInactive, CustStatus}
            ' Attaching the row raises RowChanging and RowChanged with action Add, and through
            ' them AdjustmentsRowChanging and AdjustmentsRowChanged.
            Me.Rows.Add(row)
            Return row
        End Function

        Public Function NewAdjustmentsRow() As AdjustmentsRow
            ' Every column of the returned detached row is DBNull, so each typed getter throws
            ' until its value is set.
            Return CType(Me.NewRow, AdjustmentsRow)
        End Function

        Public Sub RemoveAdjustmentsRow(ByVal row As AdjustmentsRow)
            ' Rows.Remove deletes the row and drops it at once instead of leaving it marked
            ' Deleted, so no pending deletion remains for an adapter to send.
            Me.Rows.Remove(row)
        End Sub

        Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            ' Enumerates Rows as Object, each item an AdjustmentsRow. Adding or removing rows
            ' during the loop throws InvalidOperationException.
            Return Me.Rows.GetEnumerator()
        End Function

        Protected Overrides Function CreateInstance() As System.Data.DataTable
            ' Lets the base Copy and Clone produce AdjustmentsDataTable instances, which InitVars
            ' and the typed casts rely on.
            Return New AdjustmentsDataTable()
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            ' Every row created by NewRow or by loading data passes through here, so every row in
            ' the table is an AdjustmentsRow and the CType calls in this file cannot fail.
            Return New AdjustmentsRow(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            Return GetType(AdjustmentsRow)
        End Function

        Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            ' Base RowChanged handlers run first. An exception from one of them stops the typed
            ' event from firing.
            RaiseEvent AdjustmentsRowChanged(Me, New AdjustmentsRowChangeEvent(CType(e.Row, AdjustmentsRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            ' A handler that throws from either changing event passes the exception back to the
            ' code that assigned the value or added the row.
            RaiseEvent AdjustmentsRowChanging(Me, New AdjustmentsRowChangeEvent(CType(e.Row, AdjustmentsRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            ' By the time this fires, e.Row is Deleted or already removed from the table, so its
            ' current values can no longer be read through the typed getters.
            RaiseEvent AdjustmentsRowDeleted(Me, New AdjustmentsRowChangeEvent(CType(e.Row, AdjustmentsRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleting(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            ' RowDeleting fires before the row's state changes, so handlers can still read its
            ' current values here.
            RaiseEvent AdjustmentsRowDeleting(Me, New AdjustmentsRowChangeEvent(CType(e.Row, AdjustmentsRow), e.Action))
        End Sub
    End Class

    Partial Public Class AdjustmentsRow
        Inherits System.Data.DataRow

        ''' <summary>
        ''' The typed table is cached so each accessor can reach its column without casting Me.Table
        ''' on every call.
        ''' </summary>
        Private tableAdjustments As AdjustmentsDataTable

        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            ' The builder ties the row to its table. Because this constructor is Friend, only
            ' NewRowFromBuilder creates rows.
            MyBase.New(rb)
            Me.tableAdjustments = CType(Me.Table, AdjustmentsDataTable)
        End Sub

        ''' <summary>
        ''' Reads index 0 as String. A DBNull cell makes the CType throw InvalidCastException, so
        ''' check IsAdjustmentTypeDisplayNull first.
        ''' </summary>
        Public Property AdjustmentTypeDisplay() As String
            Get
                Return CType(Me(Me.tableAdjustments.AdjustmentTypeDisplayColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableAdjustments.AdjustmentTypeDisplayColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' True when the cell holds DBNull. That includes every row made by NewAdjustmentsRow until
        ''' this column is set.
        ''' </summary>
        Public Function IsAdjustmentTypeDisplayNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.AdjustmentTypeDisplayColumn)
        End Function

        Public Sub SetAdjustmentTypeDisplayNull()
            Me(Me.tableAdjustments.AdjustmentTypeDisplayColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Integer at index 1. Because nothing in the table enforces uniqueness, two rows may
        ''' return the same AdjustmentID.
        ''' </summary>
        Public Property AdjustmentID() As Integer
            Get
                ' A DBNull cell makes CType throw instead of returning 0.
                Return CType(Me(Me.tableAdjustments.AdjustmentIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableAdjustments.AdjustmentIDColumn) = value
            End Set
        End Property

        Public Function IsAdjustmentIDNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.AdjustmentIDColumn)
        End Function

        Public Sub SetAdjustmentIDNull()
            Me(Me.tableAdjustments.AdjustmentIDColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Decimal at index 2. An amount such as 100.10 round-trips exactly, and a DBNull cell
        ''' throws instead of reading as 0.
        ''' </summary>
        Public Property AdjustmentAmount() As Decimal
            Get
                Return CType(Me(Me.tableAdjustments.AdjustmentAmountColumn), Decimal)
            End Get
            Set(ByVal value As Decimal)
                ' On a row already in the table, this assignment raises the changing and changed
                ' events with action Change.
                Me(Me.tableAdjustments.AdjustmentAmountColumn) = value
            End Set
        End Property

        Public Function IsAdjustmentAmountNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.AdjustmentAmountColumn)
        End Function

        ''' <summary>
        ''' Writes DBNull.Value, which is not the same as assigning 0. Afterwards
        ''' IsAdjustmentAmountNull is True and the getter throws.
        ''' </summary>
        Public Sub SetAdjustmentAmountNull()
            Me(Me.tableAdjustments.AdjustmentAmountColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Date at index 3. Null and Date.MinValue are different states, and IsAdjustmentDateNull
        ''' tells them apart.
        ''' </summary>
        Public Property AdjustmentDate() As Date
            Get
                Return CType(Me(Me.tableAdjustments.AdjustmentDateColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableAdjustments.AdjustmentDateColumn) = value
            End Set
        End Property

        Public Function IsAdjustmentDateNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.AdjustmentDateColumn)
        End Function

        Public Sub SetAdjustmentDateNull()
            Me(Me.tableAdjustments.AdjustmentDateColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' String at index 4. Like every String getter here, it throws on DBNull rather than
        ''' returning Nothing.
        ''' </summary>
        Public Property Descr() As String
            Get
                Return CType(Me(Me.tableAdjustments.DescrColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableAdjustments.DescrColumn) = value
            End Set
        End Property

        Public Function IsDescrNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.DescrColumn)
        End Function

        Public Sub SetDescrNull()
            Me(Me.tableAdjustments.DescrColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Integer at index 5, held apart from ProfileId1 at index 16. Writing here does not update
        ''' that column.
        ''' </summary>
        Public Property ProfileID() As Integer
            Get
                Return CType(Me(Me.tableAdjustments.ProfileIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableAdjustments.ProfileIDColumn) = value
            End Set
        End Property

        Public Function IsProfileIDNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.ProfileIDColumn)
        End Function

        Public Sub SetProfileIDNull()
            Me(Me.tableAdjustments.ProfileIDColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Kept as String, so a reference such as 00042 keeps its exact characters, leading zeros
        ''' included.
        ''' </summary>
        Public Property ReferenceNum() As String
            Get
                Return CType(Me(Me.tableAdjustments.ReferenceNumColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableAdjustments.ReferenceNumColumn) = value
            End Set
        End Property

        Public Function IsReferenceNumNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.ReferenceNumColumn)
        End Function

        Public Sub SetReferenceNumNull()
            Me(Me.tableAdjustments.ReferenceNumColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Decimal at index 7, not Integer, so a value like 1001 comes back as Decimal and needs a
        ''' conversion before integer arithmetic.
        ''' </summary>
        Public Property InvoiceNum() As Decimal
            Get
                Return CType(Me(Me.tableAdjustments.InvoiceNumColumn), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableAdjustments.InvoiceNumColumn) = value
            End Set
        End Property

        Public Function IsInvoiceNumNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.InvoiceNumColumn)
        End Function

        Public Sub SetInvoiceNumNull()
            Me(Me.tableAdjustments.InvoiceNumColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Integer at index 8. To record no value, use SetPaymentIDNull; assigning 0 stores 0, and
        ''' IsPaymentIDNull then returns False.
        ''' </summary>
        Public Property PaymentID() As Integer
            Get
                Return CType(Me(Me.tableAdjustments.PaymentIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableAdjustments.PaymentIDColumn) = value
            End Set
        End Property

        Public Function IsPaymentIDNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.PaymentIDColumn)
        End Function

        Public Sub SetPaymentIDNull()
            Me(Me.tableAdjustments.PaymentIDColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' String at index 9, independent of AdjustmentTypeDisplay at index 0.
        ''' </summary>
        Public Property AdjustmentType() As String
            Get
                Return CType(Me(Me.tableAdjustments.AdjustmentTypeColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableAdjustments.AdjustmentTypeColumn) = value
            End Set
        End Property

        Public Function IsAdjustmentTypeNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.AdjustmentTypeColumn)
        End Function

        Public Sub SetAdjustmentTypeNull()
            Me(Me.tableAdjustments.AdjustmentTypeColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Date at index 10. Its counterpart DateCreated1, at index 65, is a separate column.
        ''' </summary>
        Public Property DateCreated() As Date
            Get
                Return CType(Me(Me.tableAdjustments.DateCreatedColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableAdjustments.DateCreatedColumn) = value
            End Set
        End Property

        Public Function IsDateCreatedNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.DateCreatedColumn)
        End Function

        Public Sub SetDateCreatedNull()
            Me(Me.tableAdjustments.DateCreatedColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Date at index 11, separate from DateChanged1 at index 66. Nothing in the row sets it
        ''' automatically when other columns change.
        ''' </summary>
        Public Property DateChanged() As Date
            Get
                Return CType(Me(Me.tableAdjustments.DateChangedColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableAdjustments.DateChangedColumn) = value
            End Set
        End Property

        Public Function IsDateChangedNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.DateChangedColumn)
        End Function

        Public Sub SetDateChangedNull()
            Me(Me.tableAdjustments.DateChangedColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' String at index 12. The row does not fill it in when values change, so callers set it
        ''' themselves.
        ''' </summary>
        Public Property ChangedBy() As String
            Get
                Return CType(Me(Me.tableAdjustments.ChangedByColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableAdjustments.ChangedByColumn) = value
            End Set
        End Property

        Public Function IsChangedByNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.ChangedByColumn)
        End Function

        Public Sub SetChangedByNull()
            Me(Me.tableAdjustments.ChangedByColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' String at index 13. A new row holds DBNull here, and the getter throws until a value is
        ''' assigned.
        ''' </summary>
        Public Property GLAccount() As String
            Get
                Return CType(Me(Me.tableAdjustments.GLAccountColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableAdjustments.GLAccountColumn) = value
            End Set
        End Property

        Public Function IsGLAccountNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.GLAccountColumn)
        End Function

        Public Sub SetGLAccountNull()
            Me(Me.tableAdjustments.GLAccountColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Boolean at index 14. An unset cell is DBNull, not False, so reading it on a new row
        ''' throws until Posted is assigned.
        ''' </summary>
        Public Property Posted() As Boolean
            Get
                Return CType(Me(Me.tableAdjustments.PostedColumn), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableAdjustments.PostedColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Separates the unset state from False, which the Boolean getter cannot express.
        ''' </summary>
        Public Function IsPostedNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.PostedColumn)
        End Function

        Public Sub SetPostedNull()
            Me(Me.tableAdjustments.PostedColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Date at index 15. The table does not tie it to Posted, so a row can have Posted set to
        ''' True while DatePosted is null.
        ''' </summary>
        Public Property DatePosted() As Date
            Get
                Return CType(Me(Me.tableAdjustments.DatePostedColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableAdjustments.DatePostedColumn) = value
            End Set
        End Property

        Public Function IsDatePostedNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.DatePostedColumn)
        End Function

        ''' <summary>
        ''' Clears the date without touching Posted.
        ''' </summary>
        Public Sub SetDatePostedNull()
            Me(Me.tableAdjustments.DatePostedColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Integer at index 16. It is filled and changed independently of ProfileID.
        ''' </summary>
        Public Property ProfileId1() As Integer
            Get
                Return CType(Me(Me.tableAdjustments.ProfileId1Column), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableAdjustments.ProfileId1Column) = value
            End Set
        End Property

        Public Function IsProfileId1Null() As Boolean
            Return Me.IsNull(Me.tableAdjustments.ProfileId1Column)
        End Function

        Public Sub SetProfileId1Null()
            Me(Me.tableAdjustments.ProfileId1Column) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Boolean at index 17. DBNull throws on read, so use IsOrgIndNull before relying on it in
        ''' a condition.
        ''' </summary>
        Public Property OrgInd() As Boolean
            Get
                Return CType(Me(Me.tableAdjustments.OrgIndColumn), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableAdjustments.OrgIndColumn) = value
            End Set
        End Property

        Public Function IsOrgIndNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.OrgIndColumn)
        End Function

        Public Sub SetOrgIndNull()
            Me(Me.tableAdjustments.OrgIndColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' String at index 18. No link to OrgInd is enforced, so it can be filled whatever OrgInd
        ''' holds.
        ''' </summary>
        Public Property OrgName() As String
            Get
                Return CType(Me(Me.tableAdjustments.OrgNameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableAdjustments.OrgNameColumn) = value
            End Set
        End Property

        Public Function IsOrgNameNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.OrgNameColumn)
        End Function

        Public Sub SetOrgNameNull()
            Me(Me.tableAdjustments.OrgNameColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' FirstName and LastName are Strings at indexes 19 and 20, and the table requires neither.
        ''' </summary>
        Public Property FirstName() As String
            Get
                Return CType(Me(Me.tableAdjustments.FirstNameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableAdjustments.FirstNameColumn) = value
            End Set
        End Property

        Public Function IsFirstNameNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.FirstNameColumn)
        End Function

        Public Sub SetFirstNameNull()
            Me(Me.tableAdjustments.FirstNameColumn) = System.Convert.DBNull
        End Sub

        Public Property LastName() As String
            Get
                Return CType(Me(Me.tableAdjustments.LastNameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableAdjustments.LastNameColumn) = value
            End Set
        End Property

        Public Function IsLastNameNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.LastNameColumn)
        End Function

        Public Sub SetLastNameNull()
            Me(Me.tableAdjustments.LastNameColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' String at index 21. The getter throws on DBNull like the others.
        ''' </summary>
        Public Property Mi() As String
            Get
                Return CType(Me(Me.tableAdjustments.MiColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableAdjustments.MiColumn) = value
            End Set
        End Property

        Public Function IsMiNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.MiColumn)
        End Function

        Public Sub SetMiNull()
            Me(Me.tableAdjustments.MiColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Prefix, Suffix and Title take indexes 22 to 24, all String.
        ''' </summary>
        Public Property Prefix() As String
            Get
                Return CType(Me(Me.tableAdjustments.PrefixColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableAdjustments.PrefixColumn) = value
            End Set
        End Property

        Public Function IsPrefixNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.PrefixColumn)
        End Function

        Public Sub SetPrefixNull()
            Me(Me.tableAdjustments.PrefixColumn) = System.Convert.DBNull
        End Sub

        Public Property Suffix() As String
            Get
                Return CType(Me(Me.tableAdjustments.SuffixColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableAdjustments.SuffixColumn) = value
            End Set
        End Property

        Public Function IsSuffixNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.SuffixColumn)
        End Function

        Public Sub SetSuffixNull()
            Me(Me.tableAdjustments.SuffixColumn) = System.Convert.DBNull
        End Sub

        Public Property Title() As String
            Get
                Return CType(Me(Me.tableAdjustments.TitleColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableAdjustments.TitleColumn) = value
            End Set
        End Property

        Public Function IsTitleNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.TitleColumn)
        End Function

        Public Sub SetTitleNull()
            Me(Me.tableAdjustments.TitleColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' String at index 25, the last column before AddressId.
        ''' </summary>
        Public Property Department() As String
            Get
                Return CType(Me(Me.tableAdjustments.DepartmentColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableAdjustments.DepartmentColumn) = value
            End Set
        End Property

        Public Function IsDepartmentNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.DepartmentColumn)
        End Function

        Public Sub SetDepartmentNull()
            Me(Me.tableAdjustments.DepartmentColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Integer at index 26. A DBNull cell throws on read instead of returning 0.
        ''' </summary>
        Public Property AddressId() As Integer
            Get
                Return CType(Me(Me.tableAdjustments.AddressIdColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableAdjustments.AddressIdColumn) = value
            End Set
        End Property

        Public Function IsAddressIdNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.AddressIdColumn)
        End Function

        Public Sub SetAddressIdNull()
            Me(Me.tableAdjustments.AddressIdColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Address1 through Country occupy indexes 27 to 34, all String.
        ''' </summary>
        Public Property Address1() As String
            Get
                Return CType(Me(Me.tableAdjustments.Address1Column), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableAdjustments.Address1Column) = value
            End Set
        End Property

        Public Function IsAddress1Null() As Boolean
            Return Me.IsNull(Me.tableAdjustments.Address1Column)
        End Function

        Public Sub SetAddress1Null()
            Me(Me.tableAdjustments.Address1Column) = System.Convert.DBNull
        End Sub

        Public Property Address2() As String
            Get
                Return CType(Me(Me.tableAdjustments.Address2Column), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableAdjustments.Address2Column) = value
            End Set
        End Property

        Public Function IsAddress2Null() As Boolean
            Return Me.IsNull(Me.tableAdjustments.Address2Column)
        End Function

        Public Sub SetAddress2Null()
            Me(Me.tableAdjustments.Address2Column) = System.Convert.DBNull
        End Sub

        Public Property City() As String
            Get
                Return CType(Me(Me.tableAdjustments.CityColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableAdjustments.CityColumn) = value
            End Set
        End Property

        Public Function IsCityNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.CityColumn)
        End Function

        Public Sub SetCityNull()
            Me(Me.tableAdjustments.CityColumn) = System.Convert.DBNull
        End Sub

        Public Property State() As String
            Get
                Return CType(Me(Me.tableAdjustments.StateColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableAdjustments.StateColumn) = value
            End Set
        End Property

        Public Function IsStateNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.StateColumn)
        End Function

        Public Sub SetStateNull()
            Me(Me.tableAdjustments.StateColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Zip (index 31) and ZipExt (index 32) are separate String columns, and the row never
        ''' joins them.
        ''' </summary>
        Public Property Zip() As String
            Get
                Return CType(Me(Me.tableAdjustments.ZipColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableAdjustments.ZipColumn) = value
            End Set
        End Property

        Public Function IsZipNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.ZipColumn)
        End Function

        Public Sub SetZipNull()
            Me(Me.tableAdjustments.ZipColumn) = System.Convert.DBNull
        End Sub

        Public Property ZipExt() As String
            Get
                Return CType(Me(Me.tableAdjustments.ZipExtColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableAdjustments.ZipExtColumn) = value
            End Set
        End Property

        Public Function IsZipExtNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.ZipExtColumn)
        End Function

        Public Sub SetZipExtNull()
            Me(Me.tableAdjustments.ZipExtColumn) = System.Convert.DBNull
        End Sub

        Public Property County() As String
            Get
                Return CType(Me(Me.tableAdjustments.CountyColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableAdjustments.CountyColumn) = value
            End Set
        End Property

        Public Function IsCountyNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.CountyColumn)
        End Function

        Public Sub SetCountyNull()
            Me(Me.tableAdjustments.CountyColumn) = System.Convert.DBNull
        End Sub

        Public Property Country() As String
            Get
                Return CType(Me(Me.tableAdjustments.CountryColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableAdjustments.CountryColumn) = value
            End Set
        End Property

        Public Function IsCountryNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.CountryColumn)
        End Function

        Public Sub SetCountryNull()
            Me(Me.tableAdjustments.CountryColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' The phone and contact strings run from WorkPhone at index 35 to Website at index 42.
        ''' </summary>
        Public Property WorkPhone() As String
            Get
                Return CType(Me(Me.tableAdjustments.WorkPhoneColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableAdjustments.WorkPhoneColumn) = value
            End Set
        End Property

        Public Function IsWorkPhoneNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.WorkPhoneColumn)
        End Function

        Public Sub SetWorkPhoneNull()
            Me(Me.tableAdjustments.WorkPhoneColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' String at index 36. The table does not check its value against the phone columns.
        ''' </summary>
        Public Property PhoneDefault() As String
            Get
                Return CType(Me(Me.tableAdjustments.PhoneDefaultColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableAdjustments.PhoneDefaultColumn) = value
            End Set
        End Property

        Public Function IsPhoneDefaultNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.PhoneDefaultColumn)
        End Function

        Public Sub SetPhoneDefaultNull()
            Me(Me.tableAdjustments.PhoneDefaultColumn) = System.Convert.DBNull
        End Sub

        Public Property HomePhone() As String
            Get
                Return CType(Me(Me.tableAdjustments.HomePhoneColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableAdjustments.HomePhoneColumn) = value
            End Set
        End Property

        Public Function IsHomePhoneNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.HomePhoneColumn)
        End Function

        Public Sub SetHomePhoneNull()
            Me(Me.tableAdjustments.HomePhoneColumn) = System.Convert.DBNull
        End Sub

        Public Property CellPhone() As String
            Get
                Return CType(Me(Me.tableAdjustments.CellPhoneColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableAdjustments.CellPhoneColumn) = value
            End Set
        End Property

        Public Function IsCellPhoneNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.CellPhoneColumn)
        End Function

        Public Sub SetCellPhoneNull()
            Me(Me.tableAdjustments.CellPhoneColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' String at index 39, stored separately from the phone numbers around it.
        ''' </summary>
        Public Property Ext() As String
            Get
                Return CType(Me(Me.tableAdjustments.ExtColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableAdjustments.ExtColumn) = value
            End Set
        End Property

        Public Function IsExtNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.ExtColumn)
        End Function

        Public Sub SetExtNull()
            Me(Me.tableAdjustments.ExtColumn) = System.Convert.DBNull
        End Sub

        Public Property Fax() As String
            Get
                Return CType(Me(Me.tableAdjustments.FaxColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableAdjustments.FaxColumn) = value
            End Set
        End Property

        Public Function IsFaxNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.FaxColumn)
        End Function

        Public Sub SetFaxNull()
            Me(Me.tableAdjustments.FaxColumn) = System.Convert.DBNull
        End Sub

        Public Property Email() As String
            Get
                Return CType(Me(Me.tableAdjustments.EmailColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableAdjustments.EmailColumn) = value
            End Set
        End Property

        Public Function IsEmailNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.EmailColumn)
        End Function

        Public Sub SetEmailNull()
            Me(Me.tableAdjustments.EmailColumn) = System.Convert.DBNull
        End Sub

        Public Property Website() As String
            Get
                Return CType(Me(Me.tableAdjustments.WebsiteColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableAdjustments.WebsiteColumn) = value
            End Set
        End Property

        Public Function IsWebsiteNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.WebsiteColumn)
        End Function

        Public Sub SetWebsiteNull()
            Me(Me.tableAdjustments.WebsiteColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Member, Prospect, Employee and Vendor, at indexes 43 to 46, are independent Booleans, so
        ''' any combination is accepted, including several set to True.
        ''' </summary>
        Public Property Member() As Boolean
            Get
                Return CType(Me(Me.tableAdjustments.MemberColumn), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableAdjustments.MemberColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Needed before the getter on rows where the Boolean was never set, since DBNull cannot
        ''' convert to Boolean.
        ''' </summary>
        Public Function IsMemberNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.MemberColumn)
        End Function

        Public Sub SetMemberNull()
            Me(Me.tableAdjustments.MemberColumn) = System.Convert.DBNull
        End Sub

        Public Property Prospect() As Boolean
            Get
                Return CType(Me(Me.tableAdjustments.ProspectColumn), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableAdjustments.ProspectColumn) = value
            End Set
        End Property

        Public Function IsProspectNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.ProspectColumn)
        End Function

        Public Sub SetProspectNull()
            Me(Me.tableAdjustments.ProspectColumn) = System.Convert.DBNull
        End Sub

        Public Property Employee() As Boolean
            Get
                Return CType(Me(Me.tableAdjustments.EmployeeColumn), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableAdjustments.EmployeeColumn) = value
            End Set
        End Property

        Public Function IsEmployeeNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.EmployeeColumn)
        End Function

        Public Sub SetEmployeeNull()
            Me(Me.tableAdjustments.EmployeeColumn) = System.Convert.DBNull
        End Sub

        Public Property Vendor() As Boolean
            Get
                Return CType(Me(Me.tableAdjustments.VendorColumn), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableAdjustments.VendorColumn) = value
            End Set
        End Property

        Public Function IsVendorNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.VendorColumn)
        End Function

        Public Sub SetVendorNull()
            Me(Me.tableAdjustments.VendorColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' String at index 47. It is not derived from the name columns, so changing FirstName or
        ''' OrgName leaves it as it was.
        ''' </summary>
        Public Property ReportName() As String
            Get
                Return CType(Me(Me.tableAdjustments.ReportNameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableAdjustments.ReportNameColumn) = value
            End Set
        End Property

        Public Function IsReportNameNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.ReportNameColumn)
        End Function

        Public Sub SetReportNameNull()
            Me(Me.tableAdjustments.ReportNameColumn) = System.Convert.DBNull
        End Sub

        Public Property BusinessType() As String
            Get
                Return CType(Me(Me.tableAdjustments.BusinessTypeColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableAdjustments.BusinessTypeColumn) = value
            End Set
        End Property

        Public Function IsBusinessTypeNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.BusinessTypeColumn)
        End Function

        Public Sub SetBusinessTypeNull()
            Me(Me.tableAdjustments.BusinessTypeColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' String at index 49. The getter casts with CType and throws InvalidCastException when the
        ''' cell is DBNull.
        ''' </summary>
        Public Property ASF() As String
            Get
                Return CType(Me(Me.tableAdjustments.ASFColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableAdjustments.ASFColumn) = value
            End Set
        End Property

        Public Function IsASFNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.ASFColumn)
        End Function

        Public Sub SetASFNull()
            Me(Me.tableAdjustments.ASFColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Integer at index 50. Summing it with EmployeesPT means checking both for DBNull first,
        ''' since either getter throws on a null cell.
        ''' </summary>
        Public Property EmployeesFT() As Integer
            Get
                Return CType(Me(Me.tableAdjustments.EmployeesFTColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableAdjustments.EmployeesFTColumn) = value
            End Set
        End Property

        Public Function IsEmployeesFTNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.EmployeesFTColumn)
        End Function

        Public Sub SetEmployeesFTNull()
            Me(Me.tableAdjustments.EmployeesFTColumn) = System.Convert.DBNull
        End Sub

        Public Property EmployeesPT() As Integer
            Get
                Return CType(Me(Me.tableAdjustments.EmployeesPTColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableAdjustments.EmployeesPTColumn) = value
            End Set
        End Property

        Public Function IsEmployeesPTNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.EmployeesPTColumn)
        End Function

        Public Sub SetEmployeesPTNull()
            Me(Me.tableAdjustments.EmployeesPTColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' NAICSCode and SicCode, at indexes 52 and 53, are String, so any leading zeros are kept.
        ''' </summary>
        Public Property NAICSCode() As String
            Get
                Return CType(Me(Me.tableAdjustments.NAICSCodeColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableAdjustments.NAICSCodeColumn) = value
            End Set
        End Property

        Public Function IsNAICSCodeNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.NAICSCodeColumn)
        End Function

        Public Sub SetNAICSCodeNull()
            Me(Me.tableAdjustments.NAICSCodeColumn) = System.Convert.DBNull
        End Sub

        Public Property SicCode() As String
            Get
                Return CType(Me(Me.tableAdjustments.SicCodeColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableAdjustments.SicCodeColumn) = value
            End Set
        End Property

        Public Function IsSicCodeNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.SicCodeColumn)
        End Function

        Public Sub SetSicCodeNull()
            Me(Me.tableAdjustments.SicCodeColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' String at index 54, with no link to any profile column.
        ''' </summary>
        Public Property Referredby() As String
            Get
                Return CType(Me(Me.tableAdjustments.ReferredbyColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableAdjustments.ReferredbyColumn) = value
            End Set
        End Property

        Public Function IsReferredbyNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.ReferredbyColumn)
        End Function

        Public Sub SetReferredbyNull()
            Me(Me.tableAdjustments.ReferredbyColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' SalFormal through Sal6 take indexes 55 to 60, all String. None is computed from the name
        ''' columns.
        ''' </summary>
        Public Property SalFormal() As String
            Get
                Return CType(Me(Me.tableAdjustments.SalFormalColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableAdjustments.SalFormalColumn) = value
            End Set
        End Property

        Public Function IsSalFormalNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.SalFormalColumn)
        End Function

        Public Sub SetSalFormalNull()
            Me(Me.tableAdjustments.SalFormalColumn) = System.Convert.DBNull
        End Sub

        Public Property SalInformal() As String
            Get
                Return CType(Me(Me.tableAdjustments.SalInformalColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableAdjustments.SalInformalColumn) = value
            End Set
        End Property

        Public Function IsSalInformalNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.SalInformalColumn)
        End Function

        Public Sub SetSalInformalNull()
            Me(Me.tableAdjustments.SalInformalColumn) = System.Convert.DBNull
        End Sub

        Public Property SalMailLabel() As String
            Get
                Return CType(Me(Me.tableAdjustments.SalMailLabelColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableAdjustments.SalMailLabelColumn) = value
            End Set
        End Property

        Public Function IsSalMailLabelNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.SalMailLabelColumn)
        End Function

        Public Sub SetSalMailLabelNull()
            Me(Me.tableAdjustments.SalMailLabelColumn) = System.Convert.DBNull
        End Sub

        Public Property Sal4() As String
            Get
                Return CType(Me(Me.tableAdjustments.Sal4Column), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableAdjustments.Sal4Column) = value
            End Set
        End Property

        Public Function IsSal4Null() As Boolean
            Return Me.IsNull(Me.tableAdjustments.Sal4Column)
        End Function

        Public Sub SetSal4Null()
            Me(Me.tableAdjustments.Sal4Column) = System.Convert.DBNull
        End Sub

        Public Property Sal5() As String
            Get
                Return CType(Me(Me.tableAdjustments.Sal5Column), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableAdjustments.Sal5Column) = value
            End Set
        End Property

        Public Function IsSal5Null() As Boolean
            Return Me.IsNull(Me.tableAdjustments.Sal5Column)
        End Function

        Public Sub SetSal5Null()
            Me(Me.tableAdjustments.Sal5Column) = System.Convert.DBNull
        End Sub

        Public Property Sal6() As String
            Get
                Return CType(Me(Me.tableAdjustments.Sal6Column), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableAdjustments.Sal6Column) = value
            End Set
        End Property

        Public Function IsSal6Null() As Boolean
            Return Me.IsNull(Me.tableAdjustments.Sal6Column)
        End Function

        Public Sub SetSal6Null()
            Me(Me.tableAdjustments.Sal6Column) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' String at index 61. The column enforces no set of allowed values.
        ''' </summary>
        Public Property Gender() As String
            Get
                Return CType(Me(Me.tableAdjustments.GenderColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableAdjustments.GenderColumn) = value
            End Set
        End Property

        Public Function IsGenderNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.GenderColumn)
        End Function

        Public Sub SetGenderNull()
            Me(Me.tableAdjustments.GenderColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' String at index 62. The typed row applies no format check, so the value returned is
        ''' exactly what was stored.
        ''' </summary>
        Public Property SSN() As String
            Get
                Return CType(Me(Me.tableAdjustments.SSNColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableAdjustments.SSNColumn) = value
            End Set
        End Property

        Public Function IsSSNNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.SSNColumn)
        End Function

        Public Sub SetSSNNull()
            Me(Me.tableAdjustments.SSNColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' String at index 63. Check IsTaxIDNull before reading.
        ''' </summary>
        Public Property TaxID() As String
            Get
                Return CType(Me(Me.tableAdjustments.TaxIDColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableAdjustments.TaxIDColumn) = value
            End Set
        End Property

        Public Function IsTaxIDNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.TaxIDColumn)
        End Function

        Public Sub SetTaxIDNull()
            Me(Me.tableAdjustments.TaxIDColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Date at index 64. A missing birth date must be tested with IsBirthDateNull, because the
        ''' getter cannot return a null Date.
        ''' </summary>
        Public Property BirthDate() As Date
            Get
                Return CType(Me(Me.tableAdjustments.BirthDateColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableAdjustments.BirthDateColumn) = value
            End Set
        End Property

        Public Function IsBirthDateNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.BirthDateColumn)
        End Function

        Public Sub SetBirthDateNull()
            Me(Me.tableAdjustments.BirthDateColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Date at index 65. Reading it never falls back to DateCreated when it is null.
        ''' </summary>
        Public Property DateCreated1() As Date
            Get
                Return CType(Me(Me.tableAdjustments.DateCreated1Column), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableAdjustments.DateCreated1Column) = value
            End Set
        End Property

        Public Function IsDateCreated1Null() As Boolean
            Return Me.IsNull(Me.tableAdjustments.DateCreated1Column)
        End Function

        Public Sub SetDateCreated1Null()
            Me(Me.tableAdjustments.DateCreated1Column) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Date at index 66, kept apart from DateChanged at index 11.
        ''' </summary>
        Public Property DateChanged1() As Date
            Get
                Return CType(Me(Me.tableAdjustments.DateChanged1Column), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableAdjustments.DateChanged1Column) = value
            End Set
        End Property

        Public Function IsDateChanged1Null() As Boolean
            Return Me.IsNull(Me.tableAdjustments.DateChanged1Column)
        End Function

        Public Sub SetDateChanged1Null()
            Me(Me.tableAdjustments.DateChanged1Column) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' UC1 to UC10, at indexes 67 to 76, are String columns with the same null rules: each
        ''' getter throws on DBNull, and each Set...Null method clears only its own column.
        ''' </summary>
        Public Property UC1() As String
            Get
                Return CType(Me(Me.tableAdjustments.UC1Column), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableAdjustments.UC1Column) = value
            End Set
        End Property

        Public Function IsUC1Null() As Boolean
            Return Me.IsNull(Me.tableAdjustments.UC1Column)
        End Function

        Public Sub SetUC1Null()
            Me(Me.tableAdjustments.UC1Column) = System.Convert.DBNull
        End Sub

        Public Property UC2() As String
            Get
                Return CType(Me(Me.tableAdjustments.UC2Column), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableAdjustments.UC2Column) = value
            End Set
        End Property

        Public Function IsUC2Null() As Boolean
            Return Me.IsNull(Me.tableAdjustments.UC2Column)
        End Function

        Public Sub SetUC2Null()
            Me(Me.tableAdjustments.UC2Column) = System.Convert.DBNull
        End Sub

        Public Property UC3() As String
            Get
                Return CType(Me(Me.tableAdjustments.UC3Column), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableAdjustments.UC3Column) = value
            End Set
        End Property

        Public Function IsUC3Null() As Boolean
            Return Me.IsNull(Me.tableAdjustments.UC3Column)
        End Function

        Public Sub SetUC3Null()
            Me(Me.tableAdjustments.UC3Column) = System.Convert.DBNull
        End Sub

        Public Property UC4() As String
            Get
                Return CType(Me(Me.tableAdjustments.UC4Column), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableAdjustments.UC4Column) = value
            End Set
        End Property

        Public Function IsUC4Null() As Boolean
            Return Me.IsNull(Me.tableAdjustments.UC4Column)
        End Function

        Public Sub SetUC4Null()
            Me(Me.tableAdjustments.UC4Column) = System.Convert.DBNull
        End Sub

        Public Property UC5() As String
            Get
                Return CType(Me(Me.tableAdjustments.UC5Column), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableAdjustments.UC5Column) = value
            End Set
        End Property

        Public Function IsUC5Null() As Boolean
            Return Me.IsNull(Me.tableAdjustments.UC5Column)
        End Function

        Public Sub SetUC5Null()
            Me(Me.tableAdjustments.UC5Column) = System.Convert.DBNull
        End Sub

        Public Property UC6() As String
            Get
                Return CType(Me(Me.tableAdjustments.UC6Column), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableAdjustments.UC6Column) = value
            End Set
        End Property

        Public Function IsUC6Null() As Boolean
            Return Me.IsNull(Me.tableAdjustments.UC6Column)
        End Function

        Public Sub SetUC6Null()
            Me(Me.tableAdjustments.UC6Column) = System.Convert.DBNull
        End Sub

        Public Property UC7() As String
            Get
                Return CType(Me(Me.tableAdjustments.UC7Column), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableAdjustments.UC7Column) = value
            End Set
        End Property

        Public Function IsUC7Null() As Boolean
            Return Me.IsNull(Me.tableAdjustments.UC7Column)
        End Function

        Public Sub SetUC7Null()
            Me(Me.tableAdjustments.UC7Column) = System.Convert.DBNull
        End Sub

        Public Property UC8() As String
            Get
                Return CType(Me(Me.tableAdjustments.UC8Column), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableAdjustments.UC8Column) = value
            End Set
        End Property

        Public Function IsUC8Null() As Boolean
            Return Me.IsNull(Me.tableAdjustments.UC8Column)
        End Function

        Public Sub SetUC8Null()
            Me(Me.tableAdjustments.UC8Column) = System.Convert.DBNull
        End Sub

        Public Property UC9() As String
            Get
                Return CType(Me(Me.tableAdjustments.UC9Column), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableAdjustments.UC9Column) = value
            End Set
        End Property

        Public Function IsUC9Null() As Boolean
            Return Me.IsNull(Me.tableAdjustments.UC9Column)
        End Function

        Public Sub SetUC9Null()
            Me(Me.tableAdjustments.UC9Column) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' The last of the UC columns, at index 76.
        ''' </summary>
        Public Property UC10() As String
            Get
                Return CType(Me(Me.tableAdjustments.UC10Column), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableAdjustments.UC10Column) = value
            End Set
        End Property

        Public Function IsUC10Null() As Boolean
            Return Me.IsNull(Me.tableAdjustments.UC10Column)
        End Function

        Public Sub SetUC10Null()
            Me(Me.tableAdjustments.UC10Column) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' String at index 77. This table does not enforce uniqueness for it.
        ''' </summary>
        Public Property UserName() As String
            Get
                Return CType(Me(Me.tableAdjustments.UserNameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableAdjustments.UserNameColumn) = value
            End Set
        End Property

        Public Function IsUserNameNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.UserNameColumn)
        End Function

        Public Sub SetUserNameNull()
            Me(Me.tableAdjustments.UserNameColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' String at index 78. The row stores and returns the value exactly as given, with no
        ''' transformation.
        ''' </summary>
        Public Property Password() As String
            Get
                Return CType(Me(Me.tableAdjustments.PasswordColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableAdjustments.PasswordColumn) = value
            End Set
        End Property

        Public Function IsPasswordNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.PasswordColumn)
        End Function

        Public Sub SetPasswordNull()
            Me(Me.tableAdjustments.PasswordColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' String at index 79. The property, the column accessor and the constructor must all spell
        ''' the name the same way for the lookup to succeed.
        ''' </summary>
        Public Property PreferedContact() As String
            Get
                Return CType(Me(Me.tableAdjustments.PreferedContactColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableAdjustments.PreferedContactColumn) = value
            End Set
        End Property

        Public Function IsPreferedContactNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.PreferedContactColumn)
        End Function

        Public Sub SetPreferedContactNull()
            Me(Me.tableAdjustments.PreferedContactColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Boolean at index 80. A DBNull cell throws on read, so unset and False must be told apart
        ''' with IsInactiveNull.
        ''' </summary>
        Public Property Inactive() As Boolean
            Get
                Return CType(Me(Me.tableAdjustments.InactiveColumn), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableAdjustments.InactiveColumn) = value
            End Set
        End Property

        Public Function IsInactiveNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.InactiveColumn)
        End Function

        Public Sub SetInactiveNull()
            Me(Me.tableAdjustments.InactiveColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Date at index 81, not kept in step with Inactive, so a row can be Inactive with no
        ''' DateInactive.
        ''' </summary>
        Public Property DateInactive() As Date
            Get
                Return CType(Me(Me.tableAdjustments.DateInactiveColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableAdjustments.DateInactiveColumn) = value
            End Set
        End Property

        Public Function IsDateInactiveNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.DateInactiveColumn)
        End Function

        Public Sub SetDateInactiveNull()
            Me(Me.tableAdjustments.DateInactiveColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' String at index 82, the last column of the table.
        ''' </summary>
        Public Property CustStatus() As String
            Get
                Return CType(Me(Me.tableAdjustments.CustStatusColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableAdjustments.CustStatusColumn) = value
            End Set
        End Property

        Public Function IsCustStatusNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.CustStatusColumn)
        End Function

        ''' <summary>
        ''' Stores DBNull.Value. Afterwards IsCustStatusNull returns True and the getter throws
        ''' until a value is set again.
        ''' </summary>
        Public Sub SetCustStatusNull()
            Me(Me.tableAdjustments.CustStatusColumn) = System.Convert.DBNull
        End Sub
    End Class

    ''' <summary>
    ''' The argument object for the typed events. It keeps the row and action passed in and exposes
    ''' them unchanged.
    ''' </summary>
    Public Class AdjustmentsRowChangeEvent
        Inherits System.EventArgs

        Private eventRow As AdjustmentsRow
        Private eventAction As System.Data.DataRowAction

        ''' <summary>
        ''' The row is held by reference, so values read from e.Row in a handler reflect the row's
        ''' state at that moment.
        ''' </summary>
        Public Sub New(ByVal row As AdjustmentsRow, ByVal action As System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As AdjustmentsRow
            Get
                Return Me.eventRow
            End Get
        End Property

        ''' <summary>
        ''' Add, Change, Delete, Commit, Rollback and the other DataRowAction values come straight
        ''' from the base event's Action.
        ''' </summary>
        Public ReadOnly Property Action() As System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
