' Completes the typed DataSet dsProfileSelector where no piece holds it: the DataSet's constructor, tables and InitVars,
' the tables' column fields, XColumn properties, row events and plumbing, the rows' constructors and typed
' properties, and the row-event delegates and argument classes. The columns are those that the pieces name.
Partial Public Class dsProfileSelector

    Private tableProfile As ProfileDataTable

    ''' <summary>
    ''' Builds an empty set that holds one empty Profile table. InitClass runs between BeginInit and
    ''' EndInit, so the set takes its schema in one initialization pass. Work the DataSet holds back
    ''' while it is initializing runs once at EndInit, not after each property is set.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.BeginInit()
        Me.InitClass()
        ' EndInit has to follow InitClass. Without it the set stays marked as initializing.
        Me.EndInit()
    End Sub

    ''' <summary>
    ''' Names the set, turns on constraint checking and adds the one table. The table's own
    ''' constructor gives it the name "Profile", and InitVars uses that same name to find it again.
    ''' If the name changes in only one of those places, rebinding after Clone finds nothing.
    ''' </summary>
    Private Sub InitClass()
        ' When the set is written with WriteXml, DataSetName becomes the name of the root element.
        Me.DataSetName = "dsProfileSelector"
        Me.Prefix = ""
        ' This namespace is written on XML output. Incoming XML must use it for ReadXml to map its
        ' elements onto the Profile table.
        Me.Namespace = "http://tempuri.org/dsProfileSelector.xsd"
        ' With enforcement on, a change that breaks a unique or foreign-key constraint throws
        ' ConstraintException at the moment it is made. If this is set to False, checking waits
        ' until it is set back to True, and any violation present then throws at that point.
        Me.EnforceConstraints = True
        ' The table comes out of its constructor with its columns already in place. It is added
        ' only after that, so the set receives a finished schema.
        Me.tableProfile = New ProfileDataTable()
        ' After Add, the table's DataSet is this instance, and set-level settings such as
        ' EnforceConstraints apply to it. Add throws ArgumentException if the table already
        ' belongs to another DataSet, and DuplicateNameException if a table with the same name and
        ' namespace is already present.
        MyBase.Tables.Add(Me.tableProfile)
    End Sub

    ''' <summary>
    ''' These attributes hide the property from the property grid and tell designer serialization to
    ''' write the table's contents rather than the property reference.
    ''' </summary>
    <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property Profile() As ProfileDataTable
        Get
            ' Returns the cached field, not a lookup in Tables. It is Nothing whenever InitVars
            ' found no table named "Profile".
            Return Me.tableProfile
        End Get
    End Property

    ''' <summary>
    ''' DataSet.Clone copies tables, relations and constraints but no rows. It builds the copy as an
    ''' instance of the same runtime type, which is why the CType to dsProfileSelector succeeds.
    ''' </summary>
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As dsProfileSelector = CType(MyBase.Clone, dsProfileSelector)
        ' The copy's tableProfile field has to be pointed at the Profile table that now sits in
        ' the copy's own Tables, and that table's column fields rebound. Without this call,
        ' cln.Profile and its XColumn properties could refer to objects that are not part of the
        ' copy.
        cln.InitVars()
        Return cln
    End Function

    ''' <summary>
    ''' Rebinds the typed table field by name, then has that table rebind its own column fields. The
    ''' order matters: the nested call goes through the field set on the line before it.
    ''' </summary>
    Friend Sub InitVars()
        ' The CType holds only while the object stored under "Profile" is a ProfileDataTable,
        ' which is what CreateInstance supplies when tables are cloned. A plain DataTable under
        ' that name throws InvalidCastException here.
        Me.tableProfile = CType(MyBase.Tables("Profile"), ProfileDataTable)
        ' Tables("Profile") yields Nothing when the set holds no table of that name, for example
        ' after Reset has cleared the set. In that case the field stays Nothing and no column
        ' rebinding is tried.
        If (Not (Me.tableProfile) Is Nothing) Then
            Me.tableProfile.InitVars()
        End If
    End Sub

    Partial Public Class ProfileDataTable
        ''' <summary>
        ''' Cached DataColumn objects, one for each column of the Profile table. The XColumn
        ''' properties expose them, and ProfileRow's null helpers use them. InitVars assigns each
        ''' one by name, so the name it uses must match a column actually present in Columns, or the
        ''' field ends up Nothing.
        ''' </summary>
        Private columnAssignToUserNum As Global.System.Data.DataColumn
        Private columnAssignedToUsername As Global.System.Data.DataColumn
        Private columnSoldByUserNum As Global.System.Data.DataColumn
        Private columnSoldByUsername As Global.System.Data.DataColumn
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
        Private columnMainContactName As Global.System.Data.DataColumn
        Private columnMainContactWorkPhone As Global.System.Data.DataColumn
        Private columnMainContactHomePhone As Global.System.Data.DataColumn
        Private columnMainContactEmail As Global.System.Data.DataColumn
        Private columnNextContactDate As Global.System.Data.DataColumn
        Private columnMainContactPrefix As Global.System.Data.DataColumn
        Private columnMainContactFirstName As Global.System.Data.DataColumn
        Private columnMainContactMI As Global.System.Data.DataColumn
        Private columnMainContactLastName As Global.System.Data.DataColumn
        Private columnMainContactSuffix As Global.System.Data.DataColumn
        Private columnAnnualDues As Global.System.Data.DataColumn

        ''' <summary>
        ''' TableName is set before InitClass, so the table is already called "Profile" while it
        ''' gets its columns and when the set's InitClass adds it. In WriteXml output that name is
        ''' also the element name of each row. The same BeginInit/EndInit bracket as in the set lets
        ''' schema building finish as one initialization.
        ''' </summary>
        Public Sub New()
            MyBase.New()
            Me.TableName = "Profile"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        ''' <summary>
        ''' Reassigns every cached column field from Columns by name. It is called by Clone here and
        ''' by the set's InitVars. It only reads Columns and changes no schema, so calling it more
        ''' than once gives the same result. A name that Columns does not hold leaves that field
        ''' Nothing. The matching XColumn property and ProfileRow helpers then fail when they are
        ''' used, not here.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnAssignToUserNum = MyBase.Columns("AssignToUserNum")
            Me.columnAssignedToUsername = MyBase.Columns("AssignedToUsername")
            Me.columnSoldByUserNum = MyBase.Columns("SoldByUserNum")
            Me.columnSoldByUsername = MyBase.Columns("SoldByUsername")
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
            Me.columnMainContactName = MyBase.Columns("MainContactName")
            Me.columnMainContactWorkPhone = MyBase.Columns("MainContactWorkPhone")
            Me.columnMainContactHomePhone = MyBase.Columns("MainContactHomePhone")
            Me.columnMainContactEmail = MyBase.Columns("MainContactEmail")
            Me.columnNextContactDate = MyBase.Columns("NextContactDate")
            Me.columnMainContactPrefix = MyBase.Columns("MainContactPrefix")
            Me.columnMainContactFirstName = MyBase.Columns("MainContactFirstName")
            Me.columnMainContactMI = MyBase.Columns("MainContactMI")
            Me.columnMainContactLastName = MyBase.Columns("MainContactLastName")
            Me.columnMainContactSuffix = MyBase.Columns("MainContactSuffix")
            Me.columnAnnualDues = MyBase.Columns("AnnualDues")
        End Sub

        ''' <summary>
        ''' Like each XColumn property that follows, this returns the cached field without any
        ''' lookup. Callers can index rows or pass the column to other DataTable members without
        ''' repeated string searches. The result is whatever InitVars last bound, including Nothing.
        ''' </summary>
        Public ReadOnly Property AssignToUserNumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAssignToUserNum
            End Get
        End Property

        Public ReadOnly Property AssignedToUsernameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAssignedToUsername
            End Get
        End Property

        Public ReadOnly Property SoldByUserNumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSoldByUserNum
            End Get
        End Property

        Public ReadOnly Property SoldByUsernameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSoldByUsername
            End Get
        End Property

        Public ReadOnly Property ProfileIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProfileId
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

        Public ReadOnly Property CustStatusColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustStatus
            End Get
        End Property

        Public ReadOnly Property SoldByColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSoldBy
            End Get
        End Property

        Public ReadOnly Property AssignedToColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAssignedTo
            End Get
        End Property

        Public ReadOnly Property BillManuallyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBillManually
            End Get
        End Property

        Public ReadOnly Property PreferredPaymentMethodColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPreferredPaymentMethod
            End Get
        End Property

        Public ReadOnly Property CreditRatingColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCreditRating
            End Get
        End Property

        Public ReadOnly Property DBAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDBA
            End Get
        End Property

        Public ReadOnly Property NoEmailColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNoEmail
            End Get
        End Property

        Public ReadOnly Property ImageURLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnImageURL
            End Get
        End Property

        Public ReadOnly Property NoFaxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNoFax
            End Get
        End Property

        Public ReadOnly Property MainContactNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMainContactName
            End Get
        End Property

        Public ReadOnly Property MainContactWorkPhoneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMainContactWorkPhone
            End Get
        End Property

        Public ReadOnly Property MainContactHomePhoneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMainContactHomePhone
            End Get
        End Property

        Public ReadOnly Property MainContactEmailColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMainContactEmail
            End Get
        End Property

        Public ReadOnly Property NextContactDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNextContactDate
            End Get
        End Property

        Public ReadOnly Property MainContactPrefixColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMainContactPrefix
            End Get
        End Property

        Public ReadOnly Property MainContactFirstNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMainContactFirstName
            End Get
        End Property

        Public ReadOnly Property MainContactMIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMainContactMI
            End Get
        End Property

        Public ReadOnly Property MainContactLastNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMainContactLastName
            End Get
        End Property

        Public ReadOnly Property MainContactSuffixColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMainContactSuffix
            End Get
        End Property

        ''' <summary>
        ''' These properties return the DataColumn, not a value. A value is read through the row
        ''' indexer, as in row(table.AnnualDuesColumn), which returns DBNull.Value for an empty
        ''' field rather than Nothing.
        ''' </summary>
        Public ReadOnly Property AnnualDuesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAnnualDues
            End Get
        End Property

        ''' <summary>
        ''' Counts every object in Rows, which includes rows marked Deleted until AcceptChanges
        ''' removes them. For example, with 3 rows loaded as Unchanged, calling Delete on one leaves
        ''' Count at 3, and after AcceptChanges it is 2. A row that was added and then deleted
        ''' before any AcceptChanges leaves Rows at once, so Count drops straight away.
        ''' </summary>
        <Global.System.ComponentModel.Browsable(False)>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Positional access in Rows order, valid from 0 to Count - 1; any other index raises
        ''' IndexOutOfRangeException. The CType expects the stored row to be a ProfileRow and throws
        ''' InvalidCastException otherwise. A row in Deleted state is still returned, but reading
        ''' its current values throws DeletedRowInaccessibleException.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As ProfileRow
            Get
                Return CType(Me.Rows(index), ProfileRow)
            End Get
        End Property

        ''' <summary>
        ''' Typed row-change events. Handlers receive a ProfileRowChangeEvent holding the ProfileRow
        ''' and the DataRowAction, instead of the untyped DataRowChangeEventArgs, so they need no
        ''' cast to reach the row's typed members.
        ''' </summary>
        Public Event ProfileRowChanging As ProfileRowChangeEventHandler

        Public Event ProfileRowChanged As ProfileRowChangeEventHandler

        Public Event ProfileRowDeleting As ProfileRowChangeEventHandler

        Public Event ProfileRowDeleted As ProfileRowChangeEventHandler

        ''' <summary>
        ''' Attaches a row that is still Detached, normally one obtained from this table's NewRow.
        ''' Rows.Add throws ArgumentException if the row belongs to another table or is already in
        ''' this one. It throws NoNullAllowedException for an empty column that forbids nulls, and
        ''' ConstraintException for a duplicate key while constraints are enforced. An added row
        ''' stays in Added state until AcceptChanges.
        ''' </summary>
        Public Overloads Sub AddProfileRow(ByVal row As ProfileRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Looks up one row by key: the id is put into a one-element array and handed to Rows.Find,
        ''' which matches it against the table's primary key. Find needs a primary key of exactly
        ''' one column. With no primary key it throws MissingPrimaryKeyException; with a key of a
        ''' different length it throws ArgumentException.
        ''' </summary>
        Public Function FindByProfileId(ByVal ProfileId As Integer) As ProfileRow
            ' Example: FindByProfileId(42) calls Find({42}) and returns that ProfileRow, or
            ' Nothing if no row has key 42. CType of Nothing is Nothing, so a miss never raises an
            ' exception and callers must test the result.
            Return CType(Me.Rows.Find(New Object() {ProfileId}), ProfileRow)
        End Function

        ''' <summary>
        ''' Copies the table's schema and constraints but no rows. The base Clone builds the copy
        ''' through CreateInstance and then rebuilds its columns from this table. The column fields
        ''' set by the copy's constructor could therefore refer to column objects no longer in its
        ''' Columns, so InitVars re-reads them by name.
        ''' </summary>
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ProfileDataTable = CType(MyBase.Clone, ProfileDataTable)
            cln.InitVars()
            Return cln
        End Function

        ''' <summary>
        ''' DataTable.Clone and Copy call this to get the new instance. Returning a ProfileDataTable
        ''' is what makes the CType in Clone succeed and gives the copy its typed members.
        ''' </summary>
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ProfileDataTable()
        End Function
    End Class

    Partial Public Class ProfileRow

        ''' <summary>
        ''' Each Is...Null helper calls DataRow.IsNull through the row's tableProfile field, so it
        ''' checks the column that table's InitVars last bound. It reads the row's default version:
        ''' the proposed value during BeginEdit, the current value otherwise. On a Deleted row it
        ''' throws DeletedRowInaccessibleException. On a new row whose column was never given a
        ''' value, it returns True unless that column has a DefaultValue.
        ''' </summary>
        Public Function IsSoldByUserNumNull() As Boolean
            Return Me.IsNull(Me.tableProfile.SoldByUserNumColumn)
        End Function

        ''' <summary>
        ''' Each Set...Null helper writes Convert.DBNull through the row indexer, so it behaves like
        ''' any other assignment. The table's column-change events fire, and inside BeginEdit the
        ''' change waits for EndEdit or is dropped by CancelEdit. The write throws
        ''' NoNullAllowedException when the column's AllowDBNull is False, and ReadOnlyException
        ''' when the column is ReadOnly.
        ''' </summary>
        Public Sub SetSoldByUserNumNull()
            Me(Me.tableProfile.SoldByUserNumColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsSoldByUsernameNull() As Boolean
            Return Me.IsNull(Me.tableProfile.SoldByUsernameColumn)
        End Function

        Public Sub SetSoldByUsernameNull()
            Me(Me.tableProfile.SoldByUsernameColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsProfileIdNull() As Boolean
            Return Me.IsNull(Me.tableProfile.ProfileIdColumn)
        End Function

        ''' <summary>
        ''' FindByProfileId searches by ProfileId. If this column is the table's single-column
        ''' primary key, its AllowDBNull is False, and this helper throws NoNullAllowedException
        ''' instead of clearing the value.
        ''' </summary>
        Public Sub SetProfileIdNull()
            Me(Me.tableProfile.ProfileIdColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsOrgIndNull() As Boolean
            Return Me.IsNull(Me.tableProfile.OrgIndColumn)
        End Function

        Public Sub SetOrgIndNull()
            Me(Me.tableProfile.OrgIndColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsOrgNameNull() As Boolean
            Return Me.IsNull(Me.tableProfile.OrgNameColumn)
        End Function

        Public Sub SetOrgNameNull()
            Me(Me.tableProfile.OrgNameColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsFirstNameNull() As Boolean
            Return Me.IsNull(Me.tableProfile.FirstNameColumn)
        End Function

        Public Sub SetFirstNameNull()
            Me(Me.tableProfile.FirstNameColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsLastNameNull() As Boolean
            Return Me.IsNull(Me.tableProfile.LastNameColumn)
        End Function

        Public Sub SetLastNameNull()
            Me(Me.tableProfile.LastNameColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMiNull() As Boolean
            Return Me.IsNull(Me.tableProfile.MiColumn)
        End Function

        Public Sub SetMiNull()
            Me(Me.tableProfile.MiColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsPrefixNull() As Boolean
            Return Me.IsNull(Me.tableProfile.PrefixColumn)
        End Function

        Public Sub SetPrefixNull()
            Me(Me.tableProfile.PrefixColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsSuffixNull() As Boolean
            Return Me.IsNull(Me.tableProfile.SuffixColumn)
        End Function

        Public Sub SetSuffixNull()
            Me(Me.tableProfile.SuffixColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsTitleNull() As Boolean
            Return Me.IsNull(Me.tableProfile.TitleColumn)
        End Function

        Public Sub SetTitleNull()
            Me(Me.tableProfile.TitleColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsAddress1Null() As Boolean
            Return Me.IsNull(Me.tableProfile.Address1Column)
        End Function

        Public Sub SetAddress1Null()
            Me(Me.tableProfile.Address1Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsAddress2Null() As Boolean
            Return Me.IsNull(Me.tableProfile.Address2Column)
        End Function

        Public Sub SetAddress2Null()
            Me(Me.tableProfile.Address2Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCityNull() As Boolean
            Return Me.IsNull(Me.tableProfile.CityColumn)
        End Function

        Public Sub SetCityNull()
            Me(Me.tableProfile.CityColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsStateNull() As Boolean
            Return Me.IsNull(Me.tableProfile.StateColumn)
        End Function

        Public Sub SetStateNull()
            Me(Me.tableProfile.StateColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsZipNull() As Boolean
            Return Me.IsNull(Me.tableProfile.ZipColumn)
        End Function

        Public Sub SetZipNull()
            Me(Me.tableProfile.ZipColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsZipExtNull() As Boolean
            Return Me.IsNull(Me.tableProfile.ZipExtColumn)
        End Function

        Public Sub SetZipExtNull()
            Me(Me.tableProfile.ZipExtColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCountyNull() As Boolean
            Return Me.IsNull(Me.tableProfile.CountyColumn)
        End Function

        Public Sub SetCountyNull()
            Me(Me.tableProfile.CountyColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCountryNull() As Boolean
            Return Me.IsNull(Me.tableProfile.CountryColumn)
        End Function

        Public Sub SetCountryNull()
            Me(Me.tableProfile.CountryColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsWorkPhoneNull() As Boolean
            Return Me.IsNull(Me.tableProfile.WorkPhoneColumn)
        End Function

        Public Sub SetWorkPhoneNull()
            Me(Me.tableProfile.WorkPhoneColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsPhoneDefaultNull() As Boolean
            Return Me.IsNull(Me.tableProfile.PhoneDefaultColumn)
        End Function

        Public Sub SetPhoneDefaultNull()
            Me(Me.tableProfile.PhoneDefaultColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsHomePhoneNull() As Boolean
            Return Me.IsNull(Me.tableProfile.HomePhoneColumn)
        End Function

        Public Sub SetHomePhoneNull()
            Me(Me.tableProfile.HomePhoneColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCellPhoneNull() As Boolean
            Return Me.IsNull(Me.tableProfile.CellPhoneColumn)
        End Function

        Public Sub SetCellPhoneNull()
            Me(Me.tableProfile.CellPhoneColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsExtNull() As Boolean
            Return Me.IsNull(Me.tableProfile.ExtColumn)
        End Function

        Public Sub SetExtNull()
            Me(Me.tableProfile.ExtColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsFaxNull() As Boolean
            Return Me.IsNull(Me.tableProfile.FaxColumn)
        End Function

        Public Sub SetFaxNull()
            Me(Me.tableProfile.FaxColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsEmailNull() As Boolean
            Return Me.IsNull(Me.tableProfile.EmailColumn)
        End Function

        Public Sub SetEmailNull()
            Me(Me.tableProfile.EmailColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsWebsiteNull() As Boolean
            Return Me.IsNull(Me.tableProfile.WebsiteColumn)
        End Function

        Public Sub SetWebsiteNull()
            Me(Me.tableProfile.WebsiteColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Example: a row loaded as Unchanged that calls SetMemberNull becomes Modified. Its
        ''' Original version keeps the loaded value and its Current version holds DBNull, so
        ''' IsMemberNull now returns True while the old value is still reachable through
        ''' DataRowVersion.Original.
        ''' </summary>
        Public Function IsMemberNull() As Boolean
            Return Me.IsNull(Me.tableProfile.MemberColumn)
        End Function

        Public Sub SetMemberNull()
            Me(Me.tableProfile.MemberColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsProspectNull() As Boolean
            Return Me.IsNull(Me.tableProfile.ProspectColumn)
        End Function

        Public Sub SetProspectNull()
            Me(Me.tableProfile.ProspectColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsEmployeeNull() As Boolean
            Return Me.IsNull(Me.tableProfile.EmployeeColumn)
        End Function

        Public Sub SetEmployeeNull()
            Me(Me.tableProfile.EmployeeColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsVendorNull() As Boolean
            Return Me.IsNull(Me.tableProfile.VendorColumn)
        End Function

        Public Sub SetVendorNull()
            Me(Me.tableProfile.VendorColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsReportNameNull() As Boolean
            Return Me.IsNull(Me.tableProfile.ReportNameColumn)
        End Function

        Public Sub SetReportNameNull()
            Me(Me.tableProfile.ReportNameColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsASFNull() As Boolean
            Return Me.IsNull(Me.tableProfile.ASFColumn)
        End Function

        Public Sub SetASFNull()
            Me(Me.tableProfile.ASFColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsEmployeesFTNull() As Boolean
            Return Me.IsNull(Me.tableProfile.EmployeesFTColumn)
        End Function

        Public Sub SetEmployeesFTNull()
            Me(Me.tableProfile.EmployeesFTColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsEmployeesPTNull() As Boolean
            Return Me.IsNull(Me.tableProfile.EmployeesPTColumn)
        End Function

        Public Sub SetEmployeesPTNull()
            Me(Me.tableProfile.EmployeesPTColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsNAICSCodeNull() As Boolean
            Return Me.IsNull(Me.tableProfile.NAICSCodeColumn)
        End Function

        Public Sub SetNAICSCodeNull()
            Me(Me.tableProfile.NAICSCodeColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsSicCodeNull() As Boolean
            Return Me.IsNull(Me.tableProfile.SicCodeColumn)
        End Function

        Public Sub SetSicCodeNull()
            Me(Me.tableProfile.SicCodeColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsReferredbyNull() As Boolean
            Return Me.IsNull(Me.tableProfile.ReferredbyColumn)
        End Function

        Public Sub SetReferredbyNull()
            Me(Me.tableProfile.ReferredbyColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsSalFormalNull() As Boolean
            Return Me.IsNull(Me.tableProfile.SalFormalColumn)
        End Function

        Public Sub SetSalFormalNull()
            Me(Me.tableProfile.SalFormalColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsSalInformalNull() As Boolean
            Return Me.IsNull(Me.tableProfile.SalInformalColumn)
        End Function

        Public Sub SetSalInformalNull()
            Me(Me.tableProfile.SalInformalColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsSalMailLabelNull() As Boolean
            Return Me.IsNull(Me.tableProfile.SalMailLabelColumn)
        End Function

        Public Sub SetSalMailLabelNull()
            Me(Me.tableProfile.SalMailLabelColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsSal4Null() As Boolean
            Return Me.IsNull(Me.tableProfile.Sal4Column)
        End Function

        Public Sub SetSal4Null()
            Me(Me.tableProfile.Sal4Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsSal5Null() As Boolean
            Return Me.IsNull(Me.tableProfile.Sal5Column)
        End Function

        Public Sub SetSal5Null()
            Me(Me.tableProfile.Sal5Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsSal6Null() As Boolean
            Return Me.IsNull(Me.tableProfile.Sal6Column)
        End Function

        Public Sub SetSal6Null()
            Me(Me.tableProfile.Sal6Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsGenderNull() As Boolean
            Return Me.IsNull(Me.tableProfile.GenderColumn)
        End Function

        Public Sub SetGenderNull()
            Me(Me.tableProfile.GenderColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsSSNNull() As Boolean
            Return Me.IsNull(Me.tableProfile.SSNColumn)
        End Function

        Public Sub SetSSNNull()
            Me(Me.tableProfile.SSNColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsTaxIDNull() As Boolean
            Return Me.IsNull(Me.tableProfile.TaxIDColumn)
        End Function

        Public Sub SetTaxIDNull()
            Me(Me.tableProfile.TaxIDColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' A cleared field holds DBNull.Value, not Nothing. A test such as row(column) Is Nothing
        ''' returns False for it, which is why these Is...Null helpers are the way to detect an
        ''' empty field.
        ''' </summary>
        Public Function IsBirthDateNull() As Boolean
            Return Me.IsNull(Me.tableProfile.BirthDateColumn)
        End Function

        Public Sub SetBirthDateNull()
            Me(Me.tableProfile.BirthDateColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsDateCreatedNull() As Boolean
            Return Me.IsNull(Me.tableProfile.DateCreatedColumn)
        End Function

        Public Sub SetDateCreatedNull()
            Me(Me.tableProfile.DateCreatedColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsDateChangedNull() As Boolean
            Return Me.IsNull(Me.tableProfile.DateChangedColumn)
        End Function

        Public Sub SetDateChangedNull()
            Me(Me.tableProfile.DateChangedColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsUC1Null() As Boolean
            Return Me.IsNull(Me.tableProfile.UC1Column)
        End Function

        Public Sub SetUC1Null()
            Me(Me.tableProfile.UC1Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsUC2Null() As Boolean
            Return Me.IsNull(Me.tableProfile.UC2Column)
        End Function

        Public Sub SetUC2Null()
            Me(Me.tableProfile.UC2Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsUC3Null() As Boolean
            Return Me.IsNull(Me.tableProfile.UC3Column)
        End Function

        Public Sub SetUC3Null()
            Me(Me.tableProfile.UC3Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsUC4Null() As Boolean
            Return Me.IsNull(Me.tableProfile.UC4Column)
        End Function

        Public Sub SetUC4Null()
            Me(Me.tableProfile.UC4Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsUC5Null() As Boolean
            Return Me.IsNull(Me.tableProfile.UC5Column)
        End Function

        Public Sub SetUC5Null()
            Me(Me.tableProfile.UC5Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsUC6Null() As Boolean
            Return Me.IsNull(Me.tableProfile.UC6Column)
        End Function

        Public Sub SetUC6Null()
            Me(Me.tableProfile.UC6Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsUC7Null() As Boolean
            Return Me.IsNull(Me.tableProfile.UC7Column)
        End Function

        Public Sub SetUC7Null()
            Me(Me.tableProfile.UC7Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsUC8Null() As Boolean
            Return Me.IsNull(Me.tableProfile.UC8Column)
        End Function

        Public Sub SetUC8Null()
            Me(Me.tableProfile.UC8Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsUC9Null() As Boolean
            Return Me.IsNull(Me.tableProfile.UC9Column)
        End Function

        Public Sub SetUC9Null()
            Me(Me.tableProfile.UC9Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsUC10Null() As Boolean
            Return Me.IsNull(Me.tableProfile.UC10Column)
        End Function

        Public Sub SetUC10Null()
            Me(Me.tableProfile.UC10Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsUserNameNull() As Boolean
            Return Me.IsNull(Me.tableProfile.UserNameColumn)
        End Function

        Public Sub SetUserNameNull()
            Me(Me.tableProfile.UserNameColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsPasswordNull() As Boolean
            Return Me.IsNull(Me.tableProfile.PasswordColumn)
        End Function

        Public Sub SetPasswordNull()
            Me(Me.tableProfile.PasswordColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsPreferedContactNull() As Boolean
            Return Me.IsNull(Me.tableProfile.PreferedContactColumn)
        End Function

        Public Sub SetPreferedContactNull()
            Me(Me.tableProfile.PreferedContactColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' RejectChanges restores the value that a Set...Null call overwrote, as long as
        ''' AcceptChanges has not run since the change. An Added row is removed from the table by
        ''' RejectChanges instead.
        ''' </summary>
        Public Function IsInactiveNull() As Boolean
            Return Me.IsNull(Me.tableProfile.InactiveColumn)
        End Function

        Public Sub SetInactiveNull()
            Me(Me.tableProfile.InactiveColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsDateInactiveNull() As Boolean
            Return Me.IsNull(Me.tableProfile.DateInactiveColumn)
        End Function

        Public Sub SetDateInactiveNull()
            Me(Me.tableProfile.DateInactiveColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCustStatusNull() As Boolean
            Return Me.IsNull(Me.tableProfile.CustStatusColumn)
        End Function

        Public Sub SetCustStatusNull()
            Me(Me.tableProfile.CustStatusColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsSoldByNull() As Boolean
            Return Me.IsNull(Me.tableProfile.SoldByColumn)
        End Function

        Public Sub SetSoldByNull()
            Me(Me.tableProfile.SoldByColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsAssignedToNull() As Boolean
            Return Me.IsNull(Me.tableProfile.AssignedToColumn)
        End Function

        Public Sub SetAssignedToNull()
            Me(Me.tableProfile.AssignedToColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsBillManuallyNull() As Boolean
            Return Me.IsNull(Me.tableProfile.BillManuallyColumn)
        End Function

        Public Sub SetBillManuallyNull()
            Me(Me.tableProfile.BillManuallyColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsPreferredPaymentMethodNull() As Boolean
            Return Me.IsNull(Me.tableProfile.PreferredPaymentMethodColumn)
        End Function

        Public Sub SetPreferredPaymentMethodNull()
            Me(Me.tableProfile.PreferredPaymentMethodColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCreditRatingNull() As Boolean
            Return Me.IsNull(Me.tableProfile.CreditRatingColumn)
        End Function

        Public Sub SetCreditRatingNull()
            Me(Me.tableProfile.CreditRatingColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsDBANull() As Boolean
            Return Me.IsNull(Me.tableProfile.DBAColumn)
        End Function

        Public Sub SetDBANull()
            Me(Me.tableProfile.DBAColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsNoEmailNull() As Boolean
            Return Me.IsNull(Me.tableProfile.NoEmailColumn)
        End Function

        Public Sub SetNoEmailNull()
            Me(Me.tableProfile.NoEmailColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsImageURLNull() As Boolean
            Return Me.IsNull(Me.tableProfile.ImageURLColumn)
        End Function

        Public Sub SetImageURLNull()
            Me(Me.tableProfile.ImageURLColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsNoFaxNull() As Boolean
            Return Me.IsNull(Me.tableProfile.NoFaxColumn)
        End Function

        Public Sub SetNoFaxNull()
            Me(Me.tableProfile.NoFaxColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' IsNull tests for DBNull only. A text column holding an empty string counts as not null:
        ''' IsMainContactNameNull returns False for "" and True only after SetMainContactNameNull or
        ''' a load that left the field empty.
        ''' </summary>
        Public Function IsMainContactNameNull() As Boolean
            Return Me.IsNull(Me.tableProfile.MainContactNameColumn)
        End Function

        Public Sub SetMainContactNameNull()
            Me(Me.tableProfile.MainContactNameColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMainContactWorkPhoneNull() As Boolean
            Return Me.IsNull(Me.tableProfile.MainContactWorkPhoneColumn)
        End Function

        Public Sub SetMainContactWorkPhoneNull()
            Me(Me.tableProfile.MainContactWorkPhoneColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMainContactHomePhoneNull() As Boolean
            Return Me.IsNull(Me.tableProfile.MainContactHomePhoneColumn)
        End Function

        Public Sub SetMainContactHomePhoneNull()
            Me(Me.tableProfile.MainContactHomePhoneColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMainContactEmailNull() As Boolean
            Return Me.IsNull(Me.tableProfile.MainContactEmailColumn)
        End Function

        Public Sub SetMainContactEmailNull()
            Me(Me.tableProfile.MainContactEmailColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsNextContactDateNull() As Boolean
            Return Me.IsNull(Me.tableProfile.NextContactDateColumn)
        End Function

        Public Sub SetNextContactDateNull()
            Me(Me.tableProfile.NextContactDateColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMainContactPrefixNull() As Boolean
            Return Me.IsNull(Me.tableProfile.MainContactPrefixColumn)
        End Function

        Public Sub SetMainContactPrefixNull()
            Me(Me.tableProfile.MainContactPrefixColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMainContactFirstNameNull() As Boolean
            Return Me.IsNull(Me.tableProfile.MainContactFirstNameColumn)
        End Function

        Public Sub SetMainContactFirstNameNull()
            Me(Me.tableProfile.MainContactFirstNameColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMainContactMINull() As Boolean
            Return Me.IsNull(Me.tableProfile.MainContactMIColumn)
        End Function

        Public Sub SetMainContactMINull()
            Me(Me.tableProfile.MainContactMIColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMainContactLastNameNull() As Boolean
            Return Me.IsNull(Me.tableProfile.MainContactLastNameColumn)
        End Function

        Public Sub SetMainContactLastNameNull()
            Me(Me.tableProfile.MainContactLastNameColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMainContactSuffixNull() As Boolean
            Return Me.IsNull(Me.tableProfile.MainContactSuffixColumn)
        End Function

        Public Sub SetMainContactSuffixNull()
            Me(Me.tableProfile.MainContactSuffixColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsAnnualDuesNull() As Boolean
            Return Me.IsNull(Me.tableProfile.AnnualDuesColumn)
        End Function

        ''' <summary>
        ''' After AcceptChanges, a DBNull written by this helper becomes the row's original value
        ''' too. From then on RejectChanges can no longer bring back the earlier amount, and the row
        ''' is Unchanged again.
        ''' </summary>
        Public Sub SetAnnualDuesNull()
            Me(Me.tableProfile.AnnualDuesColumn) = Global.System.Convert.DBNull
        End Sub
    End Class

    ''' <summary>
    ''' Signature shared by the typed row events. The first argument is the object that raises the
    ''' event, and the second carries the affected ProfileRow and its action.
    ''' </summary>
    Public Delegate Sub ProfileRowChangeEventHandler(ByVal sender As Object, ByVal e As ProfileRowChangeEvent)

    ''' <summary>
    ''' Event data for the typed row events: the affected row and the DataRowAction, both fixed at
    ''' construction and exposed read-only.
    ''' </summary>
    Public Class ProfileRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As ProfileRow
        Private eventAction As Global.System.Data.DataRowAction

        ''' <summary>
        ''' Stores both arguments as given, with no checks. A row passed as Nothing is kept and
        ''' later returned by Row.
        ''' </summary>
        Public Sub New(ByVal row As ProfileRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        ''' <summary>
        ''' The same ProfileRow instance passed to the constructor, so handlers see its live state.
        ''' When the action concerns a deletion the row may already be Deleted, and reading its
        ''' values then throws DeletedRowInaccessibleException.
        ''' </summary>
        Public ReadOnly Property Row() As ProfileRow
            Get
                Return Me.eventRow
            End Get
        End Property

        ''' <summary>
        ''' One of the DataRowAction values, such as Add, Change, Delete, Commit or Rollback.
        ''' Handlers can branch on it to tell, for example, a newly attached row from an edit of an
        ''' existing one.
        ''' </summary>
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
