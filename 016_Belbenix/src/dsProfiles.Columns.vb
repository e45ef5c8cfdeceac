' Completes the typed DataSet dsProfiles where no piece holds it: the DataSet's constructor, tables and InitVars,
' the tables' column fields, XColumn properties, row events and plumbing, the rows' constructors and typed
' properties, and the row-event delegates and argument classes. The columns are those that the pieces name.
Partial Public Class dsProfiles

    ''' <summary>
    ''' Typed handles to the two tables. InitClass fills them when the DataSet is built and InitVars
    ''' rebinds them after Clone; the Profile and ProfileTypes properties return them as they stand.
    ''' </summary>
    Private tableProfile As ProfileDataTable
    Private tableProfileTypes As ProfileTypesDataTable

    ''' <summary>
    ''' Runs InitClass between BeginInit and EndInit, the DataSet's ISupportInitialize pair, so both
    ''' tables are added within one initialization.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.BeginInit()
        Me.InitClass()
        Me.EndInit()
    End Sub

    ''' <summary>
    ''' Profile is added first, so Tables(0) is Profile and Tables(1) is ProfileTypes. With
    ''' EnforceConstraints True, key, uniqueness and null constraints on the tables are checked as
    ''' rows change rather than held back.
    ''' </summary>
    Private Sub InitClass()
        Me.DataSetName = "dsProfiles"
        ' An empty Prefix writes the DataSet's XML elements without a namespace prefix.
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dsProfiles.xsd"
        Me.EnforceConstraints = True
        Me.tableProfile = New ProfileDataTable()
        MyBase.Tables.Add(Me.tableProfile)
        Me.tableProfileTypes = New ProfileTypesDataTable()
        MyBase.Tables.Add(Me.tableProfileTypes)
    End Sub

    ''' <summary>
    ''' Hidden from property browsers; designers serialize the table's contents rather than assign a
    ''' new table.
    ''' </summary>
    <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property Profile() As ProfileDataTable
        Get
            Return Me.tableProfile
        End Get
    End Property

    ''' <summary>
    ''' Same visibility rules as Profile. The getter returns the cached field, which Clone refreshes
    ''' through InitVars.
    ''' </summary>
    <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property ProfileTypes() As ProfileTypesDataTable
        Get
            Return Me.tableProfileTypes
        End Get
    End Property

    ''' <summary>
    ''' The base Clone yields a new dsProfiles with the schema but no rows. InitVars then points the
    ''' clone's table fields, and through them each table's column fields, at the clone's own
    ''' objects, so the typed properties and accessors work on the clone and not on objects created
    ''' before the schema was copied.
    ''' </summary>
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As dsProfiles = CType(MyBase.Clone, dsProfiles)
        cln.InitVars()
        Return cln
    End Function

    ''' <summary>
    ''' Each table is found by name and its column fields are then rebound. A missing table leaves
    ''' its field Nothing and skips its InitVars; a table with the right name but of another class
    ''' makes the CType throw InvalidCastException.
    ''' </summary>
    Friend Sub InitVars()
        Me.tableProfile = CType(MyBase.Tables("Profile"), ProfileDataTable)
        ' The guard is needed because the Tables collection may lack the table, and calling
        ' InitVars on Nothing would throw NullReferenceException.
        If (Not (Me.tableProfile) Is Nothing) Then
            Me.tableProfile.InitVars()
        End If
        ' Handled like Profile: found by name, then its own column fields are rebound if it
        ' exists.
        Me.tableProfileTypes = CType(MyBase.Tables("ProfileTypes"), ProfileTypesDataTable)
        If (Not (Me.tableProfileTypes) Is Nothing) Then
            Me.tableProfileTypes.InitVars()
        End If
    End Sub

    Partial Public Class ProfileDataTable
        ''' <summary>
        ''' Cached column objects, one for each of the 84 columns named in InitVars. The XColumn
        ''' properties and every ProfileRow accessor reach a column through these fields without a
        ''' name lookup.
        ''' </summary>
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
        Private columnInheritAddressFrom As Global.System.Data.DataColumn
        Private columnPreferredEmailType As Global.System.Data.DataColumn
        Private columnInheritPhoneFrom As Global.System.Data.DataColumn
        Private columnNextContactDate As Global.System.Data.DataColumn
        Private columnFD_RotateOrder As Global.System.Data.DataColumn
        Private columnCustomers As Global.System.Data.DataColumn
        Private columnEncryptedProfileID As Global.System.Data.DataColumn
        Private columnProfileTypeId As Global.System.Data.DataColumn
        Private columnExternalId As Global.System.Data.DataColumn
        Private columnPreferredBillingMethod As Global.System.Data.DataColumn
        Private columnMembershipLevelId As Global.System.Data.DataColumn

        ''' <summary>
        ''' TableName is set before InitClass, so the table already carries the name "Profile" that
        ''' dsProfiles.InitVars looks up. InitClass runs between BeginInit and EndInit, the table's
        ''' ISupportInitialize pair.
        ''' </summary>
        Public Sub New()
            MyBase.New()
            Me.TableName = "Profile"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        ''' <summary>
        ''' Binds each of the 84 fields to the column of the same name in Columns. A name with no
        ''' matching column leaves its field Nothing, and every XColumn property and row accessor
        ''' using that field then gets Nothing as its column. It has to run again whenever the
        ''' column objects are replaced, which is why Clone calls it.
        ''' </summary>
        Friend Sub InitVars()
            ' DataColumnCollection's name lookup falls back to a case-insensitive match when
            ' exactly one column matches, so a column spelled profileid would also bind here.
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
            Me.columnInheritAddressFrom = MyBase.Columns("InheritAddressFrom")
            Me.columnPreferredEmailType = MyBase.Columns("PreferredEmailType")
            Me.columnInheritPhoneFrom = MyBase.Columns("InheritPhoneFrom")
            Me.columnNextContactDate = MyBase.Columns("NextContactDate")
            Me.columnFD_RotateOrder = MyBase.Columns("FD_RotateOrder")
            Me.columnCustomers = MyBase.Columns("Customers")
            Me.columnEncryptedProfileID = MyBase.Columns("EncryptedProfileID")
            Me.columnProfileTypeId = MyBase.Columns("ProfileTypeId")
            Me.columnExternalId = MyBase.Columns("ExternalId")
            Me.columnPreferredBillingMethod = MyBase.Columns("PreferredBillingMethod")
            ' Last of the 84 bindings. A column added to the table later gets no field here unless
            ' a field and a line for it are added too.
            Me.columnMembershipLevelId = MyBase.Columns("MembershipLevelId")
        End Sub

        ''' <summary>
        ''' Returns the cached field, not a fresh lookup, so after the columns change it may refer
        ''' to an old column until InitVars runs again.
        ''' </summary>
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

        ''' <summary>
        ''' Like every XColumn property here, it yields Nothing if InitVars found no column named
        ''' Vendor.
        ''' </summary>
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

        ''' <summary>
        ''' A plain column reference. Whatever the row stores in this column is kept and serialized
        ''' as an ordinary value of the table.
        ''' </summary>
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

        Public ReadOnly Property InheritAddressFromColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInheritAddressFrom
            End Get
        End Property

        Public ReadOnly Property PreferredEmailTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPreferredEmailType
            End Get
        End Property

        Public ReadOnly Property InheritPhoneFromColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInheritPhoneFrom
            End Get
        End Property

        Public ReadOnly Property NextContactDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNextContactDate
            End Get
        End Property

        Public ReadOnly Property FD_RotateOrderColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFD_RotateOrder
            End Get
        End Property

        Public ReadOnly Property CustomersColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustomers
            End Get
        End Property

        Public ReadOnly Property EncryptedProfileIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEncryptedProfileID
            End Get
        End Property

        ''' <summary>
        ''' Returns the bound column object; it is the same object that ProfileRow's
        ''' IsProfileTypeIdNull and SetProfileTypeIdNull pass to the row.
        ''' </summary>
        Public ReadOnly Property ProfileTypeIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProfileTypeId
            End Get
        End Property

        Public ReadOnly Property ExternalIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnExternalId
            End Get
        End Property

        Public ReadOnly Property PreferredBillingMethodColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPreferredBillingMethod
            End Get
        End Property

        Public ReadOnly Property MembershipLevelIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMembershipLevelId
            End Get
        End Property

        ''' <summary>
        ''' Equals Rows.Count, which includes rows marked Deleted until AcceptChanges removes them.
        ''' </summary>
        <Global.System.ComponentModel.Browsable(False)>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Zero-based: with 10 rows, Item(9) is the last one and Item(10) fails in the Rows
        ''' indexer. The cast succeeds only for rows of type ProfileRow.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As ProfileRow
            Get
                Return CType(Me.Rows(index), ProfileRow)
            End Get
        End Property

        ''' <summary>
        ''' Handlers receive the row as ProfileRow through ProfileRowChangeEvent.Row, together with
        ''' the DataRowAction.
        ''' </summary>
        Public Event ProfileRowChanging As ProfileRowChangeEventHandler

        Public Event ProfileRowChanged As ProfileRowChangeEventHandler

        Public Event ProfileRowDeleting As ProfileRowChangeEventHandler

        Public Event ProfileRowDeleted As ProfileRowChangeEventHandler

        ''' <summary>
        ''' The row must be detached and created by this table; attaching a row that is already in
        ''' Rows or belongs to another table throws.
        ''' </summary>
        Public Overloads Sub AddProfileRow(ByVal row As ProfileRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Rows.Find searches the table's primary key, so the table must have one, and because only
        ''' one value is passed, that key must be a single column. Without a key it throws
        ''' MissingPrimaryKeyException. When no row has the key, it returns Nothing: on a table
        ''' holding keys 1 and 2, FindByProfileId(3) returns Nothing.
        ''' </summary>
        Public Function FindByProfileId(ByVal ProfileId As Integer) As ProfileRow
            Return CType(Me.Rows.Find(New Object() {ProfileId}), ProfileRow)
        End Function

        ''' <summary>
        ''' The base Clone copies the schema, without rows, into an instance from CreateInstance.
        ''' InitVars then rebinds the 84 column fields to the clone's own columns, so the clone's
        ''' XColumn properties do not refer to the original's columns or to ones made before the
        ''' copy.
        ''' </summary>
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ProfileDataTable = CType(MyBase.Clone, ProfileDataTable)
            cln.InitVars()
            Return cln
        End Function

        ''' <summary>
        ''' Keeps Clone and Copy producing ProfileDataTable, which the cast in Clone requires.
        ''' </summary>
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ProfileDataTable()
        End Function
    End Class

    Partial Public Class ProfileRow

        ''' <summary>
        ''' Reads the current version. For a row whose RowState is Deleted there is no current
        ''' version and IsNull throws DeletedRowInaccessibleException, so check RowState first when
        ''' walking Rows.
        ''' </summary>
        Public Function IsProfileIdNull() As Boolean
            Return Me.IsNull(Me.tableProfile.ProfileIdColumn)
        End Function

        ''' <summary>
        ''' If ProfileId is the table's primary key column, key columns reject DBNull and this
        ''' assignment throws NoNullAllowedException.
        ''' </summary>
        Public Sub SetProfileIdNull()
            Me(Me.tableProfile.ProfileIdColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Assigns through the DataRow indexer, which raises ColumnChanging and ColumnChanged and,
        ''' outside BeginEdit, RowChanging and RowChanged. The change becomes current at once, and
        ''' an Unchanged row turns Modified.
        ''' </summary>
        Public Sub SetWorkPhoneNull()
            Me(Me.tableProfile.WorkPhoneColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' True only for DBNull. An empty string or a 0 stored in the column is a value and gives
        ''' False.
        ''' </summary>
        Public Function IsPhoneDefaultNull() As Boolean
            Return Me.IsNull(Me.tableProfile.PhoneDefaultColumn)
        End Function

        ''' <summary>
        ''' Inside a BeginEdit block the DBNull goes to the proposed version and becomes current
        ''' only on EndEdit; CancelEdit discards it.
        ''' </summary>
        Public Sub SetPhoneDefaultNull()
            Me(Me.tableProfile.PhoneDefaultColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' For a detached row fresh from NewRow, IsNull reads that row's own values, which start
        ''' from each column's DefaultValue (DBNull unless a default is set). Such a row therefore
        ''' reports True until the column is written.
        ''' </summary>
        Public Function IsHomePhoneNull() As Boolean
            Return Me.IsNull(Me.tableProfile.HomePhoneColumn)
        End Function

        ''' <summary>
        ''' RejectChanges on the row restores the value this call replaced; after AcceptChanges,
        ''' DBNull becomes the row's original value.
        ''' </summary>
        Public Sub SetHomePhoneNull()
            Me(Me.tableProfile.HomePhoneColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Reading has no side effects: no events are raised and RowState does not change.
        ''' </summary>
        Public Function IsCellPhoneNull() As Boolean
            Return Me.IsNull(Me.tableProfile.CellPhoneColumn)
        End Function

        ''' <summary>
        ''' On a Deleted row this assignment throws DeletedRowInaccessibleException, like any write
        ''' to a deleted row.
        ''' </summary>
        Public Sub SetCellPhoneNull()
            Me(Me.tableProfile.CellPhoneColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Tests only the column's null state, not its content, so a caller treating empty and
        ''' missing alike must also compare the value with an empty string.
        ''' </summary>
        Public Function IsExtNull() As Boolean
            Return Me.IsNull(Me.tableProfile.ExtColumn)
        End Function

        ''' <summary>
        ''' If the column were ReadOnly this write would throw ReadOnlyException; for a column with
        ''' an Expression it fails as well, since computed columns cannot be assigned.
        ''' </summary>
        Public Sub SetExtNull()
            Me(Me.tableProfile.ExtColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsFaxNull() As Boolean
            Return Me.IsNull(Me.tableProfile.FaxColumn)
        End Function

        Public Sub SetFaxNull()
            Me(Me.tableProfile.FaxColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' An empty Email and a null Email are different states here: only SetEmailNull makes this
        ''' return True.
        ''' </summary>
        Public Function IsEmailNull() As Boolean
            Return Me.IsNull(Me.tableProfile.EmailColumn)
        End Function

        ''' <summary>
        ''' After this call a data adapter sees the row as Modified and would send DBNull for this
        ''' column in its update.
        ''' </summary>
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
        ''' Null test on the current version, so an edit pending inside BeginEdit is not seen until
        ''' EndEdit.
        ''' </summary>
        Public Function IsMemberNull() As Boolean
            Return Me.IsNull(Me.tableProfile.MemberColumn)
        End Function

        ''' <summary>
        ''' If constraints on Profile disallow DBNull in this column, the EnforceConstraints True
        ''' set in InitClass makes the violation raise an exception rather than wait.
        ''' </summary>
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

        ''' <summary>
        ''' Returns True only for DBNull; any stored text, including whitespace, is a value.
        ''' </summary>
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

        ''' <summary>
        ''' Null checks work on the stored object alone, whatever the column's DataType, so this is
        ''' safe to call before any typed read of the value.
        ''' </summary>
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

        ''' <summary>
        ''' Like the other Is and Set pairs here, it uses the column cached by InitVars. If that
        ''' field is Nothing, the call passes Nothing as the column and fails.
        ''' </summary>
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

        Public Function IsBirthDateNull() As Boolean
            Return Me.IsNull(Me.tableProfile.BirthDateColumn)
        End Function

        Public Sub SetBirthDateNull()
            Me(Me.tableProfile.BirthDateColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Reports DBNull only. A Date value such as Date.MinValue is a stored value and gives
        ''' False.
        ''' </summary>
        Public Function IsDateCreatedNull() As Boolean
            Return Me.IsNull(Me.tableProfile.DateCreatedColumn)
        End Function

        ''' <summary>
        ''' Clears the value to DBNull in the current version. Writing the same DBNull again still
        ''' goes through the indexer and its events.
        ''' </summary>
        Public Sub SetDateCreatedNull()
            Me(Me.tableProfile.DateCreatedColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsDateChangedNull() As Boolean
            Return Me.IsNull(Me.tableProfile.DateChangedColumn)
        End Function

        Public Sub SetDateChangedNull()
            Me(Me.tableProfile.DateChangedColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' UC1 through UC10 each have an identical Is and Set pair bound to their own column; the
        ''' pairs differ only in the column field they use.
        ''' </summary>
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

        ''' <summary>
        ''' Last of the ten UC pairs; it writes DBNull through the indexer like the rest.
        ''' </summary>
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
        ''' True only when the column holds DBNull; a stored False or 0 is a value and gives False
        ''' here.
        ''' </summary>
        Public Function IsInactiveNull() As Boolean
            Return Me.IsNull(Me.tableProfile.InactiveColumn)
        End Function

        Public Sub SetInactiveNull()
            Me(Me.tableProfile.InactiveColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Separate from Inactive: each column has its own null state, and nothing here links the
        ''' two.
        ''' </summary>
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

        ''' <summary>
        ''' Reads the row's current version. On a Deleted row it throws rather than answering.
        ''' </summary>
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

        Public Function IsInheritAddressFromNull() As Boolean
            Return Me.IsNull(Me.tableProfile.InheritAddressFromColumn)
        End Function

        Public Sub SetInheritAddressFromNull()
            Me(Me.tableProfile.InheritAddressFromColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsPreferredEmailTypeNull() As Boolean
            Return Me.IsNull(Me.tableProfile.PreferredEmailTypeColumn)
        End Function

        Public Sub SetPreferredEmailTypeNull()
            Me(Me.tableProfile.PreferredEmailTypeColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsInheritPhoneFromNull() As Boolean
            Return Me.IsNull(Me.tableProfile.InheritPhoneFromColumn)
        End Function

        Public Sub SetInheritPhoneFromNull()
            Me(Me.tableProfile.InheritPhoneFromColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Tells an unset value apart from any stored date, since the row keeps DBNull rather than
        ''' a sentinel.
        ''' </summary>
        Public Function IsNextContactDateNull() As Boolean
            Return Me.IsNull(Me.tableProfile.NextContactDateColumn)
        End Function

        Public Sub SetNextContactDateNull()
            Me(Me.tableProfile.NextContactDateColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsFD_RotateOrderNull() As Boolean
            Return Me.IsNull(Me.tableProfile.FD_RotateOrderColumn)
        End Function

        Public Sub SetFD_RotateOrderNull()
            Me(Me.tableProfile.FD_RotateOrderColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCustomersNull() As Boolean
            Return Me.IsNull(Me.tableProfile.CustomersColumn)
        End Function

        Public Sub SetCustomersNull()
            Me(Me.tableProfile.CustomersColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsEncryptedProfileIDNull() As Boolean
            Return Me.IsNull(Me.tableProfile.EncryptedProfileIDColumn)
        End Function

        Public Sub SetEncryptedProfileIDNull()
            Me(Me.tableProfile.EncryptedProfileIDColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Tests the value that refers to a ProfileTypes row by its identifier. No DataRelation is
        ''' set up here, so a null or unmatched value is not checked against ProfileTypes.
        ''' </summary>
        Public Function IsProfileTypeIdNull() As Boolean
            Return Me.IsNull(Me.tableProfile.ProfileTypeIdColumn)
        End Function

        Public Sub SetProfileTypeIdNull()
            Me(Me.tableProfile.ProfileTypeIdColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsExternalIdNull() As Boolean
            Return Me.IsNull(Me.tableProfile.ExternalIdColumn)
        End Function

        Public Sub SetExternalIdNull()
            Me(Me.tableProfile.ExternalIdColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsPreferredBillingMethodNull() As Boolean
            Return Me.IsNull(Me.tableProfile.PreferredBillingMethodColumn)
        End Function

        Public Sub SetPreferredBillingMethodNull()
            Me(Me.tableProfile.PreferredBillingMethodColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Last pair of the table. It checks the cached MembershipLevelId column, bound by the
        ''' final line of InitVars.
        ''' </summary>
        Public Function IsMembershipLevelIdNull() As Boolean
            Return Me.IsNull(Me.tableProfile.MembershipLevelIdColumn)
        End Function

        ''' <summary>
        ''' Writes DBNull through the indexer, with the same events, edit-mode and RowState effects
        ''' as the other Set methods.
        ''' </summary>
        Public Sub SetMembershipLevelIdNull()
            Me(Me.tableProfile.MembershipLevelIdColumn) = Global.System.Convert.DBNull
        End Sub
    End Class

    ''' <summary>
    ''' Signature of the four Profile row events: the sender is the table, and e carries the typed
    ''' row and its action.
    ''' </summary>
    Public Delegate Sub ProfileRowChangeEventHandler(ByVal sender As Object, ByVal e As ProfileRowChangeEvent)

    ''' <summary>
    ''' Immutable event data; the row and DataRowAction are captured at construction and only read
    ''' afterwards.
    ''' </summary>
    Public Class ProfileRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As ProfileRow
        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As ProfileRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As ProfileRow
            Get
                Return Me.eventRow
            End Get
        End Property

        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    Partial Public Class ProfileTypesRow
        Inherits Global.System.Data.DataRow

        ''' <summary>
        ''' The ProfileTypes table this row belongs to, cached in the constructor and used by every
        ''' accessor to reach its columns.
        ''' </summary>
        Private tableProfileTypes As ProfileTypesDataTable

        ''' <summary>
        ''' Friend, so code outside the assembly gets rows from the table rather than with New;
        ''' Me.Table is already set by the base constructor when the cast runs.
        ''' </summary>
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableProfileTypes = CType(Me.Table, ProfileTypesDataTable)
        End Sub

        ''' <summary>
        ''' Unlike the other typed DataSets here, the getter wraps the failed conversion of DBNull
        ''' in a StrongTypingException. The setter writes through the indexer, raising change events
        ''' and marking an Unchanged row Modified.
        ''' </summary>
        Public Property ProfileTypeID() As Integer
            Get
                ' CType to Integer fails with InvalidCastException when the stored value is
                ' DBNull; that is the case the Catch turns into a clearer error.
                Try
                    Return CType(Me(Me.tableProfileTypes.ProfileTypeIDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    ' Keeps the original exception as the inner exception and names both the
                    ' column and the table, so a null ProfileTypeID read shows where it came from.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ProfileTypeID' in table 'ProfileTypes' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableProfileTypes.ProfileTypeIDColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Call this before reading ProfileTypeID: True means the getter would throw
        ''' StrongTypingException.
        ''' </summary>
        Public Function IsProfileTypeIDNull() As Boolean
            Return Me.IsNull(Me.tableProfileTypes.ProfileTypeIDColumn)
        End Function

        ''' <summary>
        ''' Writes DBNull.Value. If ProfileTypeID belongs to a primary key, key columns reject
        ''' DBNull and this throws NoNullAllowedException.
        ''' </summary>
        Public Sub SetProfileTypeIDNull()
            Me(Me.tableProfileTypes.ProfileTypeIDColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Reading a null ProfileType throws StrongTypingException rather than returning Nothing.
        ''' An empty string is a stored value and is returned as "".
        ''' </summary>
        Public Property ProfileType() As String
            Get
                Try
                    Return CType(Me(Me.tableProfileTypes.ProfileTypeColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ProfileType' in table 'ProfileTypes' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfileTypes.ProfileTypeColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' True only for DBNull; use it to decide whether ProfileType can be read.
        ''' </summary>
        Public Function IsProfileTypeNull() As Boolean
            Return Me.IsNull(Me.tableProfileTypes.ProfileTypeColumn)
        End Function

        Public Sub SetProfileTypeNull()
            Me(Me.tableProfileTypes.ProfileTypeColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Same pattern as the other two properties: DBNull on read becomes a StrongTypingException
        ''' that names Descr, and writes go through the DataRow indexer.
        ''' </summary>
        Public Property Descr() As String
            Get
                Try
                    Return CType(Me(Me.tableProfileTypes.DescrColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Descr' in table 'ProfileTypes' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfileTypes.DescrColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Lets a caller read Descr without the exception path: when this is True, the getter would
        ''' throw.
        ''' </summary>
        Public Function IsDescrNull() As Boolean
            Return Me.IsNull(Me.tableProfileTypes.DescrColumn)
        End Function

        ''' <summary>
        ''' Stores DBNull; afterwards IsDescrNull returns True and the Descr getter throws until a
        ''' value is written.
        ''' </summary>
        Public Sub SetDescrNull()
            Me(Me.tableProfileTypes.DescrColumn) = Global.System.Convert.DBNull
        End Sub
    End Class

    ''' <summary>
    ''' Handler signature for the typed ProfileTypes row events: the sender is the table, and e
    ''' carries the ProfileTypesRow and its action.
    ''' </summary>
    Public Delegate Sub ProfileTypesRowChangeEventHandler(ByVal sender As Object, ByVal e As ProfileTypesRowChangeEvent)

    ''' <summary>
    ''' Immutable argument object; the row and action are set once in the constructor and exposed
    ''' read-only.
    ''' </summary>
    Public Class ProfileTypesRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As ProfileTypesRow
        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As ProfileTypesRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As ProfileTypesRow
            Get
                Return Me.eventRow
            End Get
        End Property

        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
