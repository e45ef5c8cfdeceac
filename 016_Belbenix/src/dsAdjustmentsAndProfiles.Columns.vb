' Completes the typed DataSet dsAdjustmentsAndProfiles where no piece holds it: the DataSet's constructor, tables and InitVars,
' the tables' column fields, XColumn properties, row events and plumbing, the rows' constructors and typed
' properties, and the row-event delegates and argument classes. The columns are those that the pieces name.
Partial Public Class dsAdjustmentsAndProfiles

    ''' <summary>
    ''' Cached reference to the Adjustments table. InitClass sets it and InitVars refreshes it, and
    ''' the Adjustments property returns it directly instead of looking the table up by name.
    ''' </summary>
    Private tableAdjustments As AdjustmentsDataTable

    ''' <summary>
    ''' Builds an empty set whose schema comes from InitClass. The BeginInit and EndInit around the
    ''' call defer the set's initialization-time work until InitClass has applied every setting and
    ''' added the table, so nothing sees a half-built set.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.BeginInit()
        Me.InitClass()
        Me.EndInit()
    End Sub

    Private Sub InitClass()
        ' DataSetName and Namespace are the root element name and namespace the DataSet uses when
        ' it writes or reads XML and XML schema. Changing either one changes which XML documents
        ' this set matches.
        Me.DataSetName = "dsAdjustmentsAndProfiles"
        ' An empty Prefix writes the namespace as the default namespace, with no prefix on the
        ' elements.
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dsAdjustmentsAndProfiles.xsd"
        ' With EnforceConstraints True, unique, foreign-key and null constraints are checked as
        ' each change is made. Setting it to False lets invalid rows in until it is switched back
        ' on; at that point the whole set is checked at once and any violation throws.
        Me.EnforceConstraints = True
        ' The table is created and stored in the field first, then added to Tables. The
        ' Adjustments property and InitVars both rely on the field pointing at the same object
        ' that Tables holds.
        Me.tableAdjustments = New AdjustmentsDataTable()
        MyBase.Tables.Add(Me.tableAdjustments)
    End Sub

    ''' <summary>
    ''' Browsable(False) keeps the table off property grids. Content serialization lets a designer
    ''' write out the table's contents instead of trying to assign this read-only property.
    ''' </summary>
    <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property Adjustments() As AdjustmentsDataTable
        Get
            ' Returns the cached field, not a lookup by name, so the result is right only while
            ' the field and Tables agree. Clone keeps them in step by calling InitVars.
            Return Me.tableAdjustments
        End Get
    End Property

    ''' <summary>
    ''' DataSet.Clone copies the structure (tables, columns, relations and constraints) but no rows,
    ''' into a new instance of this same type, so the cast to dsAdjustmentsAndProfiles holds.
    ''' </summary>
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As dsAdjustmentsAndProfiles = CType(MyBase.Clone, dsAdjustmentsAndProfiles)
        ' The clone's own constructor set its field to a table it created itself, but after the
        ' base copy the table held in the clone's Tables can be a different object. InitVars
        ' re-reads the field by name so it points at the table the clone really holds. Without
        ' this, the clone's Adjustments property could return a table that is not part of the
        ' clone.
        cln.InitVars()
        Return cln
    End Function

    ''' <summary>
    ''' Re-binds the typed field to the table named "Adjustments" in Tables, then has that table
    ''' re-bind its own column fields. Call it after anything that replaces the Tables contents, as
    ''' Clone does.
    ''' </summary>
    Friend Sub InitVars()
        ' Tables("Adjustments") returns Nothing when no table has that name, and CType passes
        ' Nothing through unchanged. A table with that name that is a plain DataTable rather than
        ' an AdjustmentsDataTable makes this cast throw InvalidCastException.
        Me.tableAdjustments = CType(MyBase.Tables("Adjustments"), AdjustmentsDataTable)
        ' When the table is absent, the guard skips the column re-binding, which would otherwise
        ' be a call on Nothing. The field stays Nothing and the Adjustments property returns
        ' Nothing.
        If (Not (Me.tableAdjustments) Is Nothing) Then
            Me.tableAdjustments.InitVars()
        End If
    End Sub

    Partial Public Class AdjustmentsDataTable
        ''' <summary>
        ''' One cached DataColumn per column of the table. InitVars fills each field by exact column
        ''' name and the matching XColumn property returns it, so every field, its name string in
        ''' InitVars and its property must stay in step when a column is added, renamed or removed.
        ''' </summary>
        Private columnAdjustmentID As Global.System.Data.DataColumn
        Private columnAdjustmentAmount As Global.System.Data.DataColumn
        Private columnAdjustmentDate As Global.System.Data.DataColumn
        Private columnDescr As Global.System.Data.DataColumn
        Private columnProfileID As Global.System.Data.DataColumn
        Private columnReferenceNum As Global.System.Data.DataColumn
        Private columnInvoiceNum As Global.System.Data.DataColumn
        Private columnPaymentID As Global.System.Data.DataColumn
        Private columnAdjustmentType As Global.System.Data.DataColumn
        Private columnDateCreated As Global.System.Data.DataColumn
        Private columnDateChanged As Global.System.Data.DataColumn
        Private columnChangedBy As Global.System.Data.DataColumn
        Private columnGLAccount As Global.System.Data.DataColumn
        Private columnPosted As Global.System.Data.DataColumn
        Private columnDatePosted As Global.System.Data.DataColumn
        Private columnExpr1 As Global.System.Data.DataColumn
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
        Private columnExpr2 As Global.System.Data.DataColumn
        Private columnExpr3 As Global.System.Data.DataColumn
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

        ''' <summary>
        ''' TableName is set before InitClass runs. "Adjustments" is the exact string the DataSet's
        ''' InitVars passes to Tables, so renaming the table in one place but not the other leaves
        ''' the DataSet's field Nothing after a Clone.
        ''' </summary>
        Public Sub New()
            MyBase.New()
            Me.TableName = "Adjustments"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        ''' <summary>
        ''' Looks each column up by name and caches the result, so later access through the XColumn
        ''' properties needs no string lookup. DataColumnCollection's name indexer returns Nothing
        ''' for a name the table does not have, so a renamed column silently leaves its field as
        ''' Nothing.
        ''' </summary>
        Friend Sub InitVars()
            ' For example, after Clone the copied table has its own DataColumn named AdjustmentID.
            ' This line points the clone's field at that copy, so the clone's AdjustmentIDColumn
            ' refers to the clone's column and not to the source table's.
            Me.columnAdjustmentID = MyBase.Columns("AdjustmentID")
            Me.columnAdjustmentAmount = MyBase.Columns("AdjustmentAmount")
            Me.columnAdjustmentDate = MyBase.Columns("AdjustmentDate")
            Me.columnDescr = MyBase.Columns("Descr")
            Me.columnProfileID = MyBase.Columns("ProfileID")
            Me.columnReferenceNum = MyBase.Columns("ReferenceNum")
            Me.columnInvoiceNum = MyBase.Columns("InvoiceNum")
            Me.columnPaymentID = MyBase.Columns("PaymentID")
            Me.columnAdjustmentType = MyBase.Columns("AdjustmentType")
            Me.columnDateCreated = MyBase.Columns("DateCreated")
            Me.columnDateChanged = MyBase.Columns("DateChanged")
            Me.columnChangedBy = MyBase.Columns("ChangedBy")
            Me.columnGLAccount = MyBase.Columns("GLAccount")
            Me.columnPosted = MyBase.Columns("Posted")
            Me.columnDatePosted = MyBase.Columns("DatePosted")
            Me.columnExpr1 = MyBase.Columns("Expr1")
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
            Me.columnExpr2 = MyBase.Columns("Expr2")
            Me.columnExpr3 = MyBase.Columns("Expr3")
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
            ' Each assignment stands alone: a name missing from Columns sets only that one field
            ' to Nothing, and every lookup after it still runs. A missing "Inactive", for example,
            ' leaves the DateInactive and CustStatus fields correctly set.
            Me.columnCustStatus = MyBase.Columns("CustStatus")
        End Sub

        ''' <summary>
        ''' Each XColumn accessor returns the field InitVars cached. The row class passes these
        ''' columns to IsNull and to the row indexer, so a Nothing here becomes an exception in
        ''' those calls rather than in the accessor itself.
        ''' </summary>
        Public ReadOnly Property AdjustmentIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAdjustmentID
            End Get
        End Property

        Public ReadOnly Property AdjustmentAmountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAdjustmentAmount
            End Get
        End Property

        Public ReadOnly Property AdjustmentDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAdjustmentDate
            End Get
        End Property

        Public ReadOnly Property DescrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescr
            End Get
        End Property

        Public ReadOnly Property ProfileIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProfileID
            End Get
        End Property

        Public ReadOnly Property ReferenceNumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnReferenceNum
            End Get
        End Property

        Public ReadOnly Property InvoiceNumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoiceNum
            End Get
        End Property

        Public ReadOnly Property PaymentIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPaymentID
            End Get
        End Property

        Public ReadOnly Property AdjustmentTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAdjustmentType
            End Get
        End Property

        Public ReadOnly Property DateCreatedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDateCreated
            End Get
        End Property

        Public ReadOnly Property DateChangedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDateChanged
            End Get
        End Property

        Public ReadOnly Property ChangedByColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnChangedBy
            End Get
        End Property

        Public ReadOnly Property GLAccountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGLAccount
            End Get
        End Property

        Public ReadOnly Property PostedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPosted
            End Get
        End Property

        Public ReadOnly Property DatePostedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDatePosted
            End Get
        End Property

        ''' <summary>
        ''' Expr1, Expr2 and Expr3 follow the same pattern as every other column. They are fetched
        ''' by exactly these names in InitVars and used as they stand.
        ''' </summary>
        Public ReadOnly Property Expr1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnExpr1
            End Get
        End Property

        Public ReadOnly Property OrgIndColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOrgInd
            End Get
        End Property

        Public ReadOnly Property OrgNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOrgName
            End Get
        End Property

        Public ReadOnly Property FirstNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFirstName
            End Get
        End Property

        Public ReadOnly Property LastNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLastName
            End Get
        End Property

        Public ReadOnly Property MiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMi
            End Get
        End Property

        Public ReadOnly Property PrefixColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPrefix
            End Get
        End Property

        Public ReadOnly Property SuffixColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSuffix
            End Get
        End Property

        Public ReadOnly Property TitleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTitle
            End Get
        End Property

        Public ReadOnly Property DepartmentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDepartment
            End Get
        End Property

        Public ReadOnly Property AddressIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAddressId
            End Get
        End Property

        Public ReadOnly Property Address1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnAddress1
            End Get
        End Property

        Public ReadOnly Property Address2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnAddress2
            End Get
        End Property

        Public ReadOnly Property CityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCity
            End Get
        End Property

        Public ReadOnly Property StateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnState
            End Get
        End Property

        Public ReadOnly Property ZipColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnZip
            End Get
        End Property

        Public ReadOnly Property ZipExtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnZipExt
            End Get
        End Property

        Public ReadOnly Property CountyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCounty
            End Get
        End Property

        Public ReadOnly Property CountryColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCountry
            End Get
        End Property

        Public ReadOnly Property WorkPhoneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWorkPhone
            End Get
        End Property

        Public ReadOnly Property PhoneDefaultColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPhoneDefault
            End Get
        End Property

        Public ReadOnly Property HomePhoneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHomePhone
            End Get
        End Property

        Public ReadOnly Property CellPhoneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCellPhone
            End Get
        End Property

        Public ReadOnly Property ExtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnExt
            End Get
        End Property

        Public ReadOnly Property FaxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFax
            End Get
        End Property

        Public ReadOnly Property EmailColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEmail
            End Get
        End Property

        Public ReadOnly Property WebsiteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWebsite
            End Get
        End Property

        Public ReadOnly Property MemberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMember
            End Get
        End Property

        Public ReadOnly Property ProspectColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProspect
            End Get
        End Property

        Public ReadOnly Property EmployeeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEmployee
            End Get
        End Property

        Public ReadOnly Property VendorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVendor
            End Get
        End Property

        Public ReadOnly Property ReportNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnReportName
            End Get
        End Property

        Public ReadOnly Property BusinessTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBusinessType
            End Get
        End Property

        Public ReadOnly Property ASFColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnASF
            End Get
        End Property

        Public ReadOnly Property EmployeesFTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEmployeesFT
            End Get
        End Property

        Public ReadOnly Property EmployeesPTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEmployeesPT
            End Get
        End Property

        Public ReadOnly Property NAICSCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNAICSCode
            End Get
        End Property

        Public ReadOnly Property SicCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSicCode
            End Get
        End Property

        Public ReadOnly Property ReferredbyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnReferredby
            End Get
        End Property

        Public ReadOnly Property SalFormalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSalFormal
            End Get
        End Property

        Public ReadOnly Property SalInformalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSalInformal
            End Get
        End Property

        Public ReadOnly Property SalMailLabelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSalMailLabel
            End Get
        End Property

        Public ReadOnly Property Sal4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSal4
            End Get
        End Property

        Public ReadOnly Property Sal5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSal5
            End Get
        End Property

        Public ReadOnly Property Sal6Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSal6
            End Get
        End Property

        Public ReadOnly Property GenderColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGender
            End Get
        End Property

        Public ReadOnly Property SSNColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSSN
            End Get
        End Property

        Public ReadOnly Property TaxIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTaxID
            End Get
        End Property

        Public ReadOnly Property BirthDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBirthDate
            End Get
        End Property

        Public ReadOnly Property Expr2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnExpr2
            End Get
        End Property

        Public ReadOnly Property Expr3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnExpr3
            End Get
        End Property

        Public ReadOnly Property UC1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnUC1
            End Get
        End Property

        Public ReadOnly Property UC2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnUC2
            End Get
        End Property

        Public ReadOnly Property UC3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnUC3
            End Get
        End Property

        Public ReadOnly Property UC4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnUC4
            End Get
        End Property

        Public ReadOnly Property UC5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnUC5
            End Get
        End Property

        Public ReadOnly Property UC6Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnUC6
            End Get
        End Property

        Public ReadOnly Property UC7Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnUC7
            End Get
        End Property

        Public ReadOnly Property UC8Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnUC8
            End Get
        End Property

        Public ReadOnly Property UC9Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnUC9
            End Get
        End Property

        Public ReadOnly Property UC10Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnUC10
            End Get
        End Property

        Public ReadOnly Property UserNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUserName
            End Get
        End Property

        Public ReadOnly Property PasswordColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPassword
            End Get
        End Property

        Public ReadOnly Property PreferedContactColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPreferedContact
            End Get
        End Property

        Public ReadOnly Property InactiveColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInactive
            End Get
        End Property

        Public ReadOnly Property DateInactiveColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDateInactive
            End Get
        End Property

        ''' <summary>
        ''' Returns Nothing if the table has no CustStatus column. A caller that hands that Nothing
        ''' to a row indexer or to IsNull gets an ArgumentNullException at that call.
        ''' </summary>
        Public ReadOnly Property CustStatusColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustStatus
            End Get
        End Property

        ''' <summary>
        ''' Returns Rows.Count, which still includes rows marked Deleted until AcceptChanges removes
        ''' them. For example, add three rows and delete one, and Count stays 3 until changes are
        ''' accepted, then drops to 2.
        ''' </summary>
        <Global.System.ComponentModel.Browsable(False)>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Default property, so table(0) returns the first row already typed as AdjustmentsRow.
        ''' With three rows, indexes 0 to 2 work, while 3 or -1 makes Rows throw
        ''' IndexOutOfRangeException.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As AdjustmentsRow
            Get
                ' The cast throws InvalidCastException if the stored row is a plain DataRow rather
                ' than an AdjustmentsRow.
                Return CType(Me.Rows(index), AdjustmentsRow)
            End Get
        End Property

        ''' <summary>
        ''' The four events share one handler type. Each subscriber receives an
        ''' AdjustmentsRowChangeEvent holding the row already typed as AdjustmentsRow plus its
        ''' DataRowAction, so handlers need no cast of their own.
        ''' </summary>
        Public Event AdjustmentsRowChanging As AdjustmentsRowChangeEventHandler

        Public Event AdjustmentsRowChanged As AdjustmentsRowChangeEventHandler

        Public Event AdjustmentsRowDeleting As AdjustmentsRowChangeEventHandler

        Public Event AdjustmentsRowDeleted As AdjustmentsRowChangeEventHandler

        ''' <summary>
        ''' Adds an already-built row to Rows. The base collection throws ArgumentException if the
        ''' row already belongs to this table or to another one. While constraints are enforced, it
        ''' also refuses a row that breaks a unique or null constraint. After a successful add, the
        ''' row's RowState is Added until AcceptChanges runs.
        ''' </summary>
        Public Overloads Sub AddAdjustmentsRow(ByVal row As AdjustmentsRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' DataTable.Clone builds its copy through CreateInstance, which is why the cast to
        ''' AdjustmentsDataTable holds. It then copies columns and constraints but no rows. InitVars
        ''' then points every column field at the copy's own columns instead of leaving them at
        ''' values set before the copy was filled.
        ''' </summary>
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As AdjustmentsDataTable = CType(MyBase.Clone, AdjustmentsDataTable)
            cln.InitVars()
            Return cln
        End Function

        ''' <summary>
        ''' Returning the typed table here makes base operations that build new tables, such as
        ''' Clone and Copy, produce an AdjustmentsDataTable instead of a plain DataTable. Without
        ''' it, the casts in Clone would fail.
        ''' </summary>
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New AdjustmentsDataTable()
        End Function
    End Class

    Partial Public Class AdjustmentsRow

        ''' <summary>
        ''' DataRow.IsNull is True when the field holds DBNull. It reads through the table's cached
        ''' AdjustmentIDColumn, so it depends on InitVars having found a column by that name.
        ''' </summary>
        Public Function IsAdjustmentIDNull() As Boolean
            ' Me.tableAdjustments here is a member of the row itself, distinct from the DataSet's
            ' field of the same name. Every Is and Set helper below reaches its column through it.
            Return Me.IsNull(Me.tableAdjustments.AdjustmentIDColumn)
        End Function

        ''' <summary>
        ''' Writes DBNull through the row indexer like any other assignment. An Unchanged row
        ''' becomes Modified and the table raises its change events. A column that disallows nulls
        ''' or is read-only rejects the write with an exception.
        ''' </summary>
        Public Sub SetAdjustmentIDNull()
            Me(Me.tableAdjustments.AdjustmentIDColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Clears DateCreated to DBNull. For example, on a row that was loaded and left Unchanged,
        ''' this call makes RowState Modified and keeps the earlier date as the Original version
        ''' until AcceptChanges or RejectChanges.
        ''' </summary>
        Public Sub SetDateCreatedNull()
            Me(Me.tableAdjustments.DateCreatedColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' IsNull reads the row's current version. On a row in the Deleted state there is no
        ''' current version, so this check throws DeletedRowInaccessibleException instead of
        ''' returning False. Test RowState first when deleted rows may be present.
        ''' </summary>
        Public Function IsDateChangedNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.DateChangedColumn)
        End Function

        Public Sub SetDateChangedNull()
            Me(Me.tableAdjustments.DateChangedColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Pairs with SetChangedByNull below: right after that call, this returns True, and after
        ''' RejectChanges on a previously Unchanged row it returns whatever the original value gave.
        ''' </summary>
        Public Function IsChangedByNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.ChangedByColumn)
        End Function

        Public Sub SetChangedByNull()
            Me(Me.tableAdjustments.ChangedByColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsGLAccountNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.GLAccountColumn)
        End Function

        Public Sub SetGLAccountNull()
            Me(Me.tableAdjustments.GLAccountColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' DBNull is distinct from any stored value, including an empty or zero one. Testing here
        ''' first tells an unset Posted apart from a Posted that holds a real value.
        ''' </summary>
        Public Function IsPostedNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.PostedColumn)
        End Function

        Public Sub SetPostedNull()
            Me(Me.tableAdjustments.PostedColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' DatePosted and Posted are tested and cleared separately, and nothing here ties one to
        ''' the other. A row can therefore hold a null in either one while the other keeps a value.
        ''' </summary>
        Public Function IsDatePostedNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.DatePostedColumn)
        End Function

        Public Sub SetDatePostedNull()
            Me(Me.tableAdjustments.DatePostedColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsExpr1Null() As Boolean
            Return Me.IsNull(Me.tableAdjustments.Expr1Column)
        End Function

        Public Sub SetExpr1Null()
            Me(Me.tableAdjustments.Expr1Column) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' The same pattern repeats for each nullable column: an Is helper that calls IsNull on the
        ''' cached column and a Set helper that writes DBNull through the row indexer.
        ''' </summary>
        Public Function IsOrgIndNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.OrgIndColumn)
        End Function

        Public Sub SetOrgIndNull()
            Me(Me.tableAdjustments.OrgIndColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsOrgNameNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.OrgNameColumn)
        End Function

        Public Sub SetOrgNameNull()
            Me(Me.tableAdjustments.OrgNameColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsFirstNameNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.FirstNameColumn)
        End Function

        Public Sub SetFirstNameNull()
            Me(Me.tableAdjustments.FirstNameColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsLastNameNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.LastNameColumn)
        End Function

        Public Sub SetLastNameNull()
            Me(Me.tableAdjustments.LastNameColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMiNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.MiColumn)
        End Function

        Public Sub SetMiNull()
            Me(Me.tableAdjustments.MiColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsPrefixNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.PrefixColumn)
        End Function

        Public Sub SetPrefixNull()
            Me(Me.tableAdjustments.PrefixColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsSuffixNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.SuffixColumn)
        End Function

        Public Sub SetSuffixNull()
            Me(Me.tableAdjustments.SuffixColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsTitleNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.TitleColumn)
        End Function

        Public Sub SetTitleNull()
            Me(Me.tableAdjustments.TitleColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsDepartmentNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.DepartmentColumn)
        End Function

        Public Sub SetDepartmentNull()
            Me(Me.tableAdjustments.DepartmentColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Clearing AddressId touches only that field. Address1, Address2, City and the other
        ''' address fields keep their values unless their own Set helpers are called.
        ''' </summary>
        Public Function IsAddressIdNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.AddressIdColumn)
        End Function

        Public Sub SetAddressIdNull()
            Me(Me.tableAdjustments.AddressIdColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsAddress1Null() As Boolean
            Return Me.IsNull(Me.tableAdjustments.Address1Column)
        End Function

        Public Sub SetAddress1Null()
            Me(Me.tableAdjustments.Address1Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsAddress2Null() As Boolean
            Return Me.IsNull(Me.tableAdjustments.Address2Column)
        End Function

        Public Sub SetAddress2Null()
            Me(Me.tableAdjustments.Address2Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCityNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.CityColumn)
        End Function

        Public Sub SetCityNull()
            Me(Me.tableAdjustments.CityColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsStateNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.StateColumn)
        End Function

        Public Sub SetStateNull()
            Me(Me.tableAdjustments.StateColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsZipNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.ZipColumn)
        End Function

        Public Sub SetZipNull()
            Me(Me.tableAdjustments.ZipColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsZipExtNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.ZipExtColumn)
        End Function

        Public Sub SetZipExtNull()
            Me(Me.tableAdjustments.ZipExtColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCountyNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.CountyColumn)
        End Function

        Public Sub SetCountyNull()
            Me(Me.tableAdjustments.CountyColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCountryNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.CountryColumn)
        End Function

        Public Sub SetCountryNull()
            Me(Me.tableAdjustments.CountryColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsWorkPhoneNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.WorkPhoneColumn)
        End Function

        Public Sub SetWorkPhoneNull()
            Me(Me.tableAdjustments.WorkPhoneColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Inside a BeginEdit block, a Set helper writes to the row's proposed version. The row
        ''' change events then wait until EndEdit, and CancelEdit discards the null along with the
        ''' other pending edits.
        ''' </summary>
        Public Function IsPhoneDefaultNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.PhoneDefaultColumn)
        End Function

        Public Sub SetPhoneDefaultNull()
            Me(Me.tableAdjustments.PhoneDefaultColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsHomePhoneNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.HomePhoneColumn)
        End Function

        Public Sub SetHomePhoneNull()
            Me(Me.tableAdjustments.HomePhoneColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCellPhoneNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.CellPhoneColumn)
        End Function

        Public Sub SetCellPhoneNull()
            Me(Me.tableAdjustments.CellPhoneColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsExtNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.ExtColumn)
        End Function

        Public Sub SetExtNull()
            Me(Me.tableAdjustments.ExtColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsFaxNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.FaxColumn)
        End Function

        Public Sub SetFaxNull()
            Me(Me.tableAdjustments.FaxColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Each Set helper is one assignment, so clearing several fields outside BeginEdit raises a
        ''' separate round of change events per field. For example, clearing Email, Fax and Website
        ''' gives three rounds.
        ''' </summary>
        Public Function IsEmailNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.EmailColumn)
        End Function

        Public Sub SetEmailNull()
            Me(Me.tableAdjustments.EmailColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsWebsiteNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.WebsiteColumn)
        End Function

        Public Sub SetWebsiteNull()
            Me(Me.tableAdjustments.WebsiteColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMemberNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.MemberColumn)
        End Function

        Public Sub SetMemberNull()
            Me(Me.tableAdjustments.MemberColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsProspectNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.ProspectColumn)
        End Function

        Public Sub SetProspectNull()
            Me(Me.tableAdjustments.ProspectColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsEmployeeNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.EmployeeColumn)
        End Function

        Public Sub SetEmployeeNull()
            Me(Me.tableAdjustments.EmployeeColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsVendorNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.VendorColumn)
        End Function

        Public Sub SetVendorNull()
            Me(Me.tableAdjustments.VendorColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsReportNameNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.ReportNameColumn)
        End Function

        Public Sub SetReportNameNull()
            Me(Me.tableAdjustments.ReportNameColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsBusinessTypeNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.BusinessTypeColumn)
        End Function

        Public Sub SetBusinessTypeNull()
            Me(Me.tableAdjustments.BusinessTypeColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsASFNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.ASFColumn)
        End Function

        Public Sub SetASFNull()
            Me(Me.tableAdjustments.ASFColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsEmployeesFTNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.EmployeesFTColumn)
        End Function

        Public Sub SetEmployeesFTNull()
            Me(Me.tableAdjustments.EmployeesFTColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsEmployeesPTNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.EmployeesPTColumn)
        End Function

        Public Sub SetEmployeesPTNull()
            Me(Me.tableAdjustments.EmployeesPTColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsNAICSCodeNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.NAICSCodeColumn)
        End Function

        Public Sub SetNAICSCodeNull()
            Me(Me.tableAdjustments.NAICSCodeColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsSicCodeNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.SicCodeColumn)
        End Function

        Public Sub SetSicCodeNull()
            Me(Me.tableAdjustments.SicCodeColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsReferredbyNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.ReferredbyColumn)
        End Function

        Public Sub SetReferredbyNull()
            Me(Me.tableAdjustments.ReferredbyColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsSalFormalNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.SalFormalColumn)
        End Function

        Public Sub SetSalFormalNull()
            Me(Me.tableAdjustments.SalFormalColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsSalInformalNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.SalInformalColumn)
        End Function

        Public Sub SetSalInformalNull()
            Me(Me.tableAdjustments.SalInformalColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsSalMailLabelNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.SalMailLabelColumn)
        End Function

        Public Sub SetSalMailLabelNull()
            Me(Me.tableAdjustments.SalMailLabelColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsSal4Null() As Boolean
            Return Me.IsNull(Me.tableAdjustments.Sal4Column)
        End Function

        Public Sub SetSal4Null()
            Me(Me.tableAdjustments.Sal4Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsSal5Null() As Boolean
            Return Me.IsNull(Me.tableAdjustments.Sal5Column)
        End Function

        Public Sub SetSal5Null()
            Me(Me.tableAdjustments.Sal5Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsSal6Null() As Boolean
            Return Me.IsNull(Me.tableAdjustments.Sal6Column)
        End Function

        Public Sub SetSal6Null()
            Me(Me.tableAdjustments.Sal6Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsGenderNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.GenderColumn)
        End Function

        Public Sub SetGenderNull()
            Me(Me.tableAdjustments.GenderColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Like the other Set helpers, SetSSNNull changes only the in-memory row. The earlier value
        ''' stays available as the Original version until AcceptChanges replaces it.
        ''' </summary>
        Public Function IsSSNNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.SSNColumn)
        End Function

        Public Sub SetSSNNull()
            Me(Me.tableAdjustments.SSNColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsTaxIDNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.TaxIDColumn)
        End Function

        Public Sub SetTaxIDNull()
            Me(Me.tableAdjustments.TaxIDColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsBirthDateNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.BirthDateColumn)
        End Function

        Public Sub SetBirthDateNull()
            Me(Me.tableAdjustments.BirthDateColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsExpr2Null() As Boolean
            Return Me.IsNull(Me.tableAdjustments.Expr2Column)
        End Function

        Public Sub SetExpr2Null()
            Me(Me.tableAdjustments.Expr2Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsExpr3Null() As Boolean
            Return Me.IsNull(Me.tableAdjustments.Expr3Column)
        End Function

        Public Sub SetExpr3Null()
            Me(Me.tableAdjustments.Expr3Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsUC1Null() As Boolean
            Return Me.IsNull(Me.tableAdjustments.UC1Column)
        End Function

        Public Sub SetUC1Null()
            Me(Me.tableAdjustments.UC1Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsUC2Null() As Boolean
            Return Me.IsNull(Me.tableAdjustments.UC2Column)
        End Function

        Public Sub SetUC2Null()
            Me(Me.tableAdjustments.UC2Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsUC3Null() As Boolean
            Return Me.IsNull(Me.tableAdjustments.UC3Column)
        End Function

        Public Sub SetUC3Null()
            Me(Me.tableAdjustments.UC3Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsUC4Null() As Boolean
            Return Me.IsNull(Me.tableAdjustments.UC4Column)
        End Function

        Public Sub SetUC4Null()
            Me(Me.tableAdjustments.UC4Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsUC5Null() As Boolean
            Return Me.IsNull(Me.tableAdjustments.UC5Column)
        End Function

        Public Sub SetUC5Null()
            Me(Me.tableAdjustments.UC5Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsUC6Null() As Boolean
            Return Me.IsNull(Me.tableAdjustments.UC6Column)
        End Function

        Public Sub SetUC6Null()
            Me(Me.tableAdjustments.UC6Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsUC7Null() As Boolean
            Return Me.IsNull(Me.tableAdjustments.UC7Column)
        End Function

        Public Sub SetUC7Null()
            Me(Me.tableAdjustments.UC7Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsUC8Null() As Boolean
            Return Me.IsNull(Me.tableAdjustments.UC8Column)
        End Function

        Public Sub SetUC8Null()
            Me(Me.tableAdjustments.UC8Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsUC9Null() As Boolean
            Return Me.IsNull(Me.tableAdjustments.UC9Column)
        End Function

        Public Sub SetUC9Null()
            Me(Me.tableAdjustments.UC9Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsUC10Null() As Boolean
            Return Me.IsNull(Me.tableAdjustments.UC10Column)
        End Function

        Public Sub SetUC10Null()
            Me(Me.tableAdjustments.UC10Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsUserNameNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.UserNameColumn)
        End Function

        Public Sub SetUserNameNull()
            Me(Me.tableAdjustments.UserNameColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' The Is test returns False for any non-DBNull content, so a field holding an empty value
        ''' counts as set here.
        ''' </summary>
        Public Function IsPasswordNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.PasswordColumn)
        End Function

        Public Sub SetPasswordNull()
            Me(Me.tableAdjustments.PasswordColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsPreferedContactNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.PreferedContactColumn)
        End Function

        Public Sub SetPreferedContactNull()
            Me(Me.tableAdjustments.PreferedContactColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Inactive and DateInactive each have their own helpers, and neither call touches the
        ''' other field.
        ''' </summary>
        Public Function IsInactiveNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.InactiveColumn)
        End Function

        Public Sub SetInactiveNull()
            Me(Me.tableAdjustments.InactiveColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsDateInactiveNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.DateInactiveColumn)
        End Function

        Public Sub SetDateInactiveNull()
            Me(Me.tableAdjustments.DateInactiveColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCustStatusNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.CustStatusColumn)
        End Function

        ''' <summary>
        ''' The last helper pair follows the same rules: CustStatus must exist for CustStatusColumn
        ''' to be non-Nothing, and the write is refused if that column disallows nulls.
        ''' </summary>
        Public Sub SetCustStatusNull()
            Me(Me.tableAdjustments.CustStatusColumn) = Global.System.Convert.DBNull
        End Sub
    End Class

    ''' <summary>
    ''' Handler signature for the four table events. The second argument carries the typed row and
    ''' the action in one object, so one handler can serve several events.
    ''' </summary>
    Public Delegate Sub AdjustmentsRowChangeEventHandler(ByVal sender As Object, ByVal e As AdjustmentsRowChangeEvent)

    ''' <summary>
    ''' Argument object whose row and action are fixed at construction and exposed only through
    ''' read-only properties. A handler cannot swap the row that later handlers see, though it can
    ''' still change that row's field values.
    ''' </summary>
    Public Class AdjustmentsRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As AdjustmentsRow
        Private eventAction As Global.System.Data.DataRowAction

        ''' <summary>
        ''' Stores both arguments without checking them. A Nothing row is kept as it is, and Row
        ''' then returns Nothing.
        ''' </summary>
        Public Sub New(ByVal row As AdjustmentsRow, ByVal action As Global.System.Data.DataRowAction)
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
        ''' DataRowAction says what happened to the row, for example Add, Change, Delete, Commit or
        ''' Rollback. The same argument type serves all four events, so a handler that cares only
        ''' about some actions should test this value.
        ''' </summary>
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
