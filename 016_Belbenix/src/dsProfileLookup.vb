''' <summary>
''' Typed DataSet dsProfileLookup: Profile.
''' Tables and columns are those that frmProfilesBrowser select and read (designer TableMappings, SELECT text,
''' typed row members); the column types follow the adapters' SqlParameters.
''' </summary>
<System.Serializable(), System.ComponentModel.DesignerCategoryAttribute("code"), System.ComponentModel.ToolboxItem(True), System.Xml.Serialization.XmlRootAttribute("dsProfileLookup")>
Partial Public Class dsProfileLookup
    Inherits System.Data.DataSet

    ''' <summary>
    ''' Holds the single ProfileDataTable this set exposes, so the Profile property can return it
    ''' without a lookup in Tables. The constructor fills it and InitVars refills it, and both have
    ''' to run for the property to refer to the same object that Tables actually holds.
    ''' </summary>
    Private tableProfile As ProfileDataTable

    ''' <summary>
    ''' Builds the set in a fixed order: first the name and namespace, then the single Profile
    ''' table. That table is both cached in tableProfile and registered in Tables, so the typed
    ''' property and name-based lookups such as Tables("Profile") reach one and the same object.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        ' DataSetName is the name that the DataSet XML methods use for the root element. It
        ' matches the XmlRoot attribute on this class, so XML written by WriteXml and by the
        ' XmlSerializer share the same root name.
        Me.DataSetName = "dsProfileLookup"
        ' The namespace qualifies the elements and the schema that WriteXml and WriteXmlSchema
        ' produce. XML read back through ReadXml has to carry the same namespace for its elements
        ' to map onto the Profile table.
        Me.Namespace = "http://www.tempuri.org/dsProfileLookup.xsd"
        ' The table is created before it is added, so the cached field and the Tables entry are a
        ' single instance. By the time it is added, ProfileDataTable's own constructor has already
        ' created all 102 columns.
        Me.tableProfile = New ProfileDataTable()
        ' Adding through MyBase.Tables makes this set the table's DataSet. DataTableCollection
        ' rejects duplicate table names, so a second table called Profile could not be added
        ' beside this one.
        MyBase.Tables.Add(Me.tableProfile)
    End Sub

    ''' <summary>
    ''' Browsable(False) keeps the property out of the designer's property grid.
    ''' DesignerSerializationVisibility.Content makes the designer serialize the table's contents
    ''' rather than the property value itself.
    ''' </summary>
    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property Profile() As ProfileDataTable
        Get
            ' Returns the cached field rather than looking up MyBase.Tables("Profile"). If the
            ' table were removed from or replaced in Tables, this property would keep returning
            ' the old object until InitVars runs again.
            Return Me.tableProfile
        End Get
    End Property

    ''' <summary>
    ''' Returns a new dsProfileLookup with the same schema but no rows, since DataSet.Clone copies
    ''' structure only. DataSet.Copy calls this overridable Clone and then copies the data, so
    ''' copies also pass through the InitVars step below.
    ''' </summary>
    Public Overrides Function Clone() As System.Data.DataSet
        ' The cast holds because the base clone creates an instance of the runtime type, here
        ' dsProfileLookup. Its Profile table is a ProfileDataTable because table cloning goes
        ' through ProfileDataTable.CreateInstance.
        Dim cln As dsProfileLookup = CType(MyBase.Clone, dsProfileLookup)
        ' The clone's constructor set tableProfile to a table of its own, while the tables the
        ' clone ends up holding come from the cloning step. The field is therefore re-read from
        ' Tables here; without this call, clone.Profile could return a table that is not in
        ' clone.Tables.
        cln.InitVars()
        Return cln
    End Function

    ''' <summary>
    ''' Re-points tableProfile at whatever Tables holds under the name Profile, the name
    ''' ProfileDataTable gives itself. If no table has that name, the field becomes Nothing; if a
    ''' table of another class has that name, the CType throws InvalidCastException.
    ''' </summary>
    Friend Sub InitVars()
        Me.tableProfile = CType(MyBase.Tables("Profile"), ProfileDataTable)
    End Sub

    ''' <summary>
    ''' This is the signature of all four typed row events of ProfileDataTable. The sender is the
    ''' table, and e carries the row already cast to ProfileRow together with the DataRowAction
    ''' reported by the base event.
    ''' </summary>
    Public Delegate Sub ProfileRowChangeEventHandler(ByVal sender As Object, ByVal e As ProfileRowChangeEvent)

    <System.Serializable()>
    Partial Public Class ProfileDataTable
        Inherits System.Data.DataTable
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Sets the table name and the complete column list. The order of the Columns.Add calls
        ''' fixes each column's ordinal, and AddProfileRow's ItemArray has to follow that order
        ''' element for element.
        ''' </summary>
        Public Sub New()
            ' The name Profile given here is the key InitVars uses to find this table in the
            ' parent set's Tables, so the two strings have to stay identical.
            MyBase.New("Profile")
            ' Each column is created with only a name and a type and keeps the DataColumn
            ' defaults. So every column accepts DBNull, has DBNull as its default value, has no
            ' length limit, and the table has no primary key or unique constraint. ASF is ordinal
            ' 0.
            Me.Columns.Add("ASF", GetType(String))
            ' ProfileId is ordinal 1 and is typed Integer, but nothing makes it unique or a key.
            ' Two rows with the same ProfileId are both accepted, and Rows.Find throws
            ' MissingPrimaryKeyException because PrimaryKey is empty.
            Me.Columns.Add("ProfileId", GetType(Integer))
            ' OrgInd is the first of twelve Boolean columns. Like all of them it can also hold
            ' DBNull, so the value has three states, and callers check IsOrgIndNull before reading
            ' OrgInd.
            Me.Columns.Add("OrgInd", GetType(Boolean))
            Me.Columns.Add("OrgName", GetType(String))
            Me.Columns.Add("FirstName", GetType(String))
            Me.Columns.Add("LastName", GetType(String))
            Me.Columns.Add("Mi", GetType(String))
            Me.Columns.Add("Prefix", GetType(String))
            Me.Columns.Add("Suffix", GetType(String))
            Me.Columns.Add("Title", GetType(String))
            ' Columns from Address1 through Website, ordinals 10 to 25, are all String. No format
            ' is enforced on any of them, so the table stores phone numbers, postal codes and
            ' addresses exactly as supplied, with leading zeros kept.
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
            ' Member, Prospect, Employee and Vendor sit at ordinals 26 to 29 in that order. This
            ' is also the order of the four consecutive Boolean parameters of AddProfileRow, so
            ' swapping two of those arguments goes unnoticed by the compiler.
            Me.Columns.Add("Member", GetType(Boolean))
            Me.Columns.Add("Prospect", GetType(Boolean))
            Me.Columns.Add("Employee", GetType(Boolean))
            Me.Columns.Add("Vendor", GetType(Boolean))
            Me.Columns.Add("ReportName", GetType(String))
            ' EmployeesFT and EmployeesPT are Integer columns at ordinals 31 and 32. No range
            ' check applies, so negative values are stored as given, and nothing ties either count
            ' to any other column.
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
            ' BirthDate, DateCreated and DateChanged are the first three of five Date columns, at
            ' ordinals 45 to 47. The other two are DateInactive at ordinal 62 and NextContactDate
            ' at ordinal 86.
            Me.Columns.Add("BirthDate", GetType(Date))
            Me.Columns.Add("DateCreated", GetType(Date))
            Me.Columns.Add("DateChanged", GetType(Date))
            ' UC1 to UC10 occupy ordinals 48 to 57 as ten consecutive String columns, so UCn sits
            ' at ordinal 47 + n; for example, UC10 is at 57.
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
            Me.Columns.Add("CustStatus", GetType(String))
            ' SoldBy at ordinal 64 is an Integer column, while AssignedTo at ordinal 65 is a
            ' String column. Nothing in this table relates them to SoldByUserNum, SoldByUsername,
            ' AssignToUserNum or AssignedToUsername further down.
            Me.Columns.Add("SoldBy", GetType(Integer))
            Me.Columns.Add("AssignedTo", GetType(String))
            Me.Columns.Add("BillManually", GetType(Boolean))
            Me.Columns.Add("PreferredPaymentMethod", GetType(String))
            Me.Columns.Add("CreditRating", GetType(String))
            Me.Columns.Add("DBA", GetType(String))
            Me.Columns.Add("NoEmail", GetType(Boolean))
            Me.Columns.Add("ImageURL", GetType(String))
            Me.Columns.Add("NoFax", GetType(Boolean))
            ' RelationID at ordinal 73 and RelProfileID at ordinal 75 are plain Integer columns.
            ' The set defines no DataRelation or foreign key, so RelProfileID is not checked
            ' against any ProfileId.
            Me.Columns.Add("RelationID", GetType(Integer))
            ' Expr1 at ordinal 74 sits between RelationID and RelProfileID. Expr2, Expr3 and Expr4
            ' follow at ordinals 78, 79 and 82, and all four are String columns.
            Me.Columns.Add("Expr1", GetType(String))
            Me.Columns.Add("RelProfileID", GetType(Integer))
            Me.Columns.Add("RelationType", GetType(String))
            Me.Columns.Add("InvRelationType", GetType(String))
            Me.Columns.Add("Expr2", GetType(String))
            Me.Columns.Add("Expr3", GetType(String))
            Me.Columns.Add("MainContact", GetType(Boolean))
            Me.Columns.Add("ReceivesCommunication", GetType(Boolean))
            Me.Columns.Add("Expr4", GetType(String))
            Me.Columns.Add("InheritAddressFrom", GetType(String))
            Me.Columns.Add("PreferredEmailType", GetType(String))
            Me.Columns.Add("InheritPhoneFrom", GetType(String))
            Me.Columns.Add("NextContactDate", GetType(Date))
            Me.Columns.Add("FD_RotateOrder", GetType(String))
            Me.Columns.Add("Customers", GetType(Boolean))
            Me.Columns.Add("EncryptedProfileID", GetType(String))
            Me.Columns.Add("ProfileTypeId", GetType(Integer))
            Me.Columns.Add("ExternalId", GetType(String))
            Me.Columns.Add("PreferredBillingMethod", GetType(String))
            Me.Columns.Add("MembershipLevelId", GetType(Integer))
            Me.Columns.Add("AssignToUserNum", GetType(Integer))
            Me.Columns.Add("AssignedToUsername", GetType(String))
            Me.Columns.Add("SoldByUserNum", GetType(Integer))
            Me.Columns.Add("SoldByUsername", GetType(String))
            Me.Columns.Add("MainContactName", GetType(String))
            Me.Columns.Add("MainContactWorkPhone", GetType(String))
            Me.Columns.Add("MainContactHomePhone", GetType(String))
            ' MainContactEmail is the last column, ordinal 101, giving 102 columns in all.
            ' AddProfileRow takes 102 arguments in the same order, so a column added or moved here
            ' has to be added or moved there as well.
            Me.Columns.Add("MainContactEmail", GetType(String))
        End Sub

        ''' <summary>
        ''' Each column accessor looks up its column by name on every call instead of caching it. If
        ''' this name and the name passed to Columns.Add ever differ, the lookup returns Nothing and
        ''' every ProfileRow member that uses the accessor fails.
        ''' </summary>
        Public ReadOnly Property ASFColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ASF")
            End Get
        End Property

        Public ReadOnly Property ProfileIdColumn() As System.Data.DataColumn
            Get
                ' Because the lookup is by name, changing ProfileIdColumn.ColumnName at run time
                ' breaks this accessor and the ProfileId members of ProfileRow that depend on it.
                Return Me.Columns("ProfileId")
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

        Public ReadOnly Property UC1Column() As System.Data.DataColumn
            Get
                ' UC1Column through UC10Column follow the same by-name lookup. Each depends only
                ' on its own string, so renaming one UC column affects only that column's members.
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
                Return Me.Columns("CustStatus")
            End Get
        End Property

        Public ReadOnly Property SoldByColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("SoldBy")
            End Get
        End Property

        Public ReadOnly Property AssignedToColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("AssignedTo")
            End Get
        End Property

        Public ReadOnly Property BillManuallyColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("BillManually")
            End Get
        End Property

        Public ReadOnly Property PreferredPaymentMethodColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("PreferredPaymentMethod")
            End Get
        End Property

        Public ReadOnly Property CreditRatingColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("CreditRating")
            End Get
        End Property

        Public ReadOnly Property DBAColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("DBA")
            End Get
        End Property

        Public ReadOnly Property NoEmailColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("NoEmail")
            End Get
        End Property

        Public ReadOnly Property ImageURLColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ImageURL")
            End Get
        End Property

        Public ReadOnly Property NoFaxColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("NoFax")
            End Get
        End Property

        Public ReadOnly Property RelationIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("RelationID")
            End Get
        End Property

        Public ReadOnly Property Expr1Column() As System.Data.DataColumn
            Get
                Return Me.Columns("Expr1")
            End Get
        End Property

        Public ReadOnly Property RelProfileIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("RelProfileID")
            End Get
        End Property

        Public ReadOnly Property RelationTypeColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("RelationType")
            End Get
        End Property

        Public ReadOnly Property InvRelationTypeColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("InvRelationType")
            End Get
        End Property

        Public ReadOnly Property Expr2Column() As System.Data.DataColumn
            Get
                Return Me.Columns("Expr2")
            End Get
        End Property

        Public ReadOnly Property Expr3Column() As System.Data.DataColumn
            Get
                Return Me.Columns("Expr3")
            End Get
        End Property

        Public ReadOnly Property MainContactColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("MainContact")
            End Get
        End Property

        Public ReadOnly Property ReceivesCommunicationColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ReceivesCommunication")
            End Get
        End Property

        Public ReadOnly Property Expr4Column() As System.Data.DataColumn
            Get
                Return Me.Columns("Expr4")
            End Get
        End Property

        Public ReadOnly Property InheritAddressFromColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("InheritAddressFrom")
            End Get
        End Property

        Public ReadOnly Property PreferredEmailTypeColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("PreferredEmailType")
            End Get
        End Property

        Public ReadOnly Property InheritPhoneFromColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("InheritPhoneFrom")
            End Get
        End Property

        Public ReadOnly Property NextContactDateColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("NextContactDate")
            End Get
        End Property

        Public ReadOnly Property FD_RotateOrderColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("FD_RotateOrder")
            End Get
        End Property

        Public ReadOnly Property CustomersColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Customers")
            End Get
        End Property

        Public ReadOnly Property EncryptedProfileIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("EncryptedProfileID")
            End Get
        End Property

        Public ReadOnly Property ProfileTypeIdColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ProfileTypeId")
            End Get
        End Property

        Public ReadOnly Property ExternalIdColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ExternalId")
            End Get
        End Property

        Public ReadOnly Property PreferredBillingMethodColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("PreferredBillingMethod")
            End Get
        End Property

        Public ReadOnly Property MembershipLevelIdColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("MembershipLevelId")
            End Get
        End Property

        Public ReadOnly Property AssignToUserNumColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("AssignToUserNum")
            End Get
        End Property

        Public ReadOnly Property AssignedToUsernameColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("AssignedToUsername")
            End Get
        End Property

        Public ReadOnly Property SoldByUserNumColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("SoldByUserNum")
            End Get
        End Property

        Public ReadOnly Property SoldByUsernameColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("SoldByUsername")
            End Get
        End Property

        Public ReadOnly Property MainContactNameColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("MainContactName")
            End Get
        End Property

        Public ReadOnly Property MainContactWorkPhoneColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("MainContactWorkPhone")
            End Get
        End Property

        Public ReadOnly Property MainContactHomePhoneColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("MainContactHomePhone")
            End Get
        End Property

        Public ReadOnly Property MainContactEmailColumn() As System.Data.DataColumn
            Get
                ' Like every accessor above, this property returns the live DataColumn. Setting
                ' properties such as AllowDBNull or MaxLength on it changes the schema for all
                ' rows of this table.
                Return Me.Columns("MainContactEmail")
            End Get
        End Property

        <System.ComponentModel.Browsable(False)>
        Public ReadOnly Property Count() As Integer
            Get
                ' Returns Rows.Count. That count includes rows marked Deleted, which stay in Rows
                ' until AcceptChanges, and excludes detached rows made by NewProfileRow.
                ' Browsable(False) keeps the property out of designer grids.
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' As the default property, table(i) returns a ProfileRow. The index follows Rows order
        ''' from 0 to Count - 1, and any index outside that range throws from the Rows indexer.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As ProfileRow
            Get
                ' The CType cannot fail for rows this table created, since NewRowFromBuilder makes
                ' each of them a ProfileRow.
                Return CType(Me.Rows(index), ProfileRow)
            End Get
        End Property

        ''' <summary>
        ''' Raised from OnRowChanging before an add or edit is applied. An exception thrown by a
        ''' handler propagates to the code that made the change, which stops the change from being
        ''' applied.
        ''' </summary>
        Public Event ProfileRowChanging As ProfileRowChangeEventHandler
        ''' <summary>
        ''' Raised from OnRowChanged after the base RowChanged event has run. It carries the same
        ''' DataRowAction as the base event, for example Add from AddProfileRow or Change from a
        ''' property setter.
        ''' </summary>
        Public Event ProfileRowChanged As ProfileRowChangeEventHandler
        ''' <summary>
        ''' Raised while the row is still readable, before its RowState becomes Deleted. This is the
        ''' point at which handlers can still read its current values through ProfileRow properties.
        ''' </summary>
        Public Event ProfileRowDeleting As ProfileRowChangeEventHandler
        ''' <summary>
        ''' Raised once the row is Deleted. Reading its current values through ProfileRow properties
        ''' then throws DeletedRowInaccessibleException, so handlers that need the values use
        ''' ProfileRowDeleting instead.
        ''' </summary>
        Public Event ProfileRowDeleted As ProfileRowChangeEventHandler

        ''' <summary>
        ''' Adds an already built row, typically one from NewProfileRow. Rows.Add throws if the row
        ''' already belongs to this or another table, and on success it raises ProfileRowChanging
        ''' and ProfileRowChanged with Action Add.
        ''' </summary>
        Public Overloads Sub AddProfileRow(ByVal row As ProfileRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Builds, fills and adds a row in one call. The Integer, Boolean and Date parameters are
        ''' value types, so none of those 27 columns can be left DBNull through this overload:
        ''' passing Nothing stores 0, False or Date.MinValue, and the matching IsNull checks then
        ''' return False.
        ''' </summary>
        Public Overloads Function AddProfileRow(ByVal ASF As String, ByVal ProfileId As Integer, ByVal OrgInd As Boolean, ByVal OrgName As String, ByVal FirstName As String, ByVal LastName As String, ByVal Mi As String, ByVal Prefix As String, ByVal Suffix As String, ByVal Title As String, ByVal Address1 As String, ByVal Address2 As String, ByVal City As String, ByVal State As String, ByVal Zip As String, ByVal ZipExt As String, ByVal County As String, ByVal Country As String, ByVal WorkPhone As String, ByVal PhoneDefault As String, ByVal HomePhone As String, ByVal CellPhone As String, ByVal Ext As String, ByVal Fax As String, ByVal Email As String, ByVal Website As String, ByVal Member As Boolean, ByVal Prospect As Boolean, ByVal Employee As Boolean, ByVal Vendor As Boolean, ByVal ReportName As String, ByVal EmployeesFT As Integer, ByVal EmployeesPT As Integer, ByVal NAICSCode As String, ByVal SicCode As String, ByVal Referredby As String, ByVal SalFormal As String, ByVal SalInformal As String, ByVal SalMailLabel As String, ByVal Sal4 As String, ByVal Sal5 As String, ByVal Sal6 As String, ByVal Gender As String, ByVal SSN As String, ByVal TaxID As String, ByVal BirthDate As Date, ByVal DateCreated As Date, ByVal DateChanged As Date, ByVal UC1 As String, ByVal UC2 As String, ByVal UC3 As String, ByVal UC4 As String, ByVal UC5 As String, ByVal UC6 As String, ByVal UC7 As String, ByVal UC8 As String, ByVal UC9 As String, ByVal UC10 As String, ByVal UserName As String, ByVal Password As String, ByVal PreferedContact As String, ByVal Inactive As Boolean, ByVal DateInactive As Date, ByVal CustStatus As String, ByVal SoldBy As Integer, ByVal AssignedTo As String, ByVal BillManually As Boolean, ByVal PreferredPaymentMethod As String, ByVal CreditRating As String, ByVal DBA As String, ByVal NoEmail As Boolean, ByVal ImageURL As String, ByVal NoFax As Boolean, ByVal RelationID As Integer, ByVal Expr1 As String, ByVal RelProfileID As Integer, ByVal RelationType As String, ByVal InvRelationType As String, ByVal Expr2 As String, ByVal Expr3 As String, ByVal MainContact As Boolean, ByVal ReceivesCommunication As Boolean, ByVal Expr4 As String, ByVal InheritAddressFrom As String, ByVal PreferredEmailType As String, ByVal InheritPhoneFrom As String, ByVal NextContactDate As Date, ByVal FD_RotateOrder As String, ByVal Customers As Boolean, ByVal EncryptedProfileID As String, ByVal ProfileTypeId As Integer, ByVal ExternalId As String, ByVal PreferredBillingMethod As String, ByVal MembershipLevelId As Integer, ByVal AssignToUserNum As Integer, ByVal AssignedToUsername As String, ByVal SoldByUserNum As Integer, ByVal SoldByUsername As String, ByVal MainContactName As String, ByVal MainContactWorkPhone As String, ByVal MainContactHomePhone As String, ByVal MainContactEmail As String) As ProfileRow
            ' NewRow goes through NewRowFromBuilder, so the cast to ProfileRow holds. The row
            ' stays detached, raising no table events, until Rows.Add below.
            Dim row As ProfileRow = CType(Me.NewRow, ProfileRow)
            ' ItemArray assigns by position, so the 102 elements have to match the 102 columns in
            ' constructor order. Swapping two arguments of the same type, such as FirstName and
            ' LastName, is not detected and stores each value under the other column. The second
            ' element, ProfileId, lands at ordinal 1.
            row.ItemArray = New Object() {ASF, ProfileId, OrgInd, OrgName, FirstName, LastName, Mi, Prefix, Suffix, Title, Address1, Address2, City, State, Zip, ZipExt, County, Country, WorkPhone, PhoneDefault, HomePhone, CellPhone, Ext, Fax, Email, Website, Member, Prospect, Employee, Vendor, ReportName, EmployeesFT, EmployeesPT, NAICSCode, SicCode, Referredby, SalFormal, SalInformal, SalMailLabel, Sal4, Sal5, Sal6, Gender, SSN, TaxID, BirthDate, DateCreated, DateChanged, UC1, UC2, UC3, UC4, UC5, UC6, UC7, UC8, UC9, UC10, UserName, Password, PreferedContact, Inactive, DateInactive, CustStatus, SoldBy, AssignedTo, BillManually, PreferredPaymentMethod, CreditRating, DBA, NoEmail, ImageURL, NoFax, RelationID, Expr1, RelProfileID, RelationType, InvRelationType, Expr2, Expr3, MainContact, ReceivesCommunication, Expr4, InheritAddressFrom, PreferredEmailType, InheritPhoneFrom, NextContactDate, FD_RotateOrder, Customers, EncryptedProfileID, ProfileTypeId, ExternalId, PreferredBillingMethod, MembershipLevelId, AssignToUserNum, AssignedToUsername, SoldByUserNum, SoldByUsername, MainContactName, MainContactWorkPhone, MainContactHomePhone, MainContactEmail}
            ' Adding the row raises RowChanging and then RowChanged with Action Add, so both typed
            ' and untyped handlers run before this function returns.
            Me.Rows.Add(row)
            ' The returned row is the one now in Rows, with RowState Added. Later assignments
            ' through its properties raise Change events, and the row keeps the Added state until
            ' AcceptChanges.
            Return row
        End Function

        ''' <summary>
        ''' Returns a detached ProfileRow with every column set to its default, DBNull. This is the
        ''' way to build a row whose Integer, Boolean or Date columns should stay null; the row
        ''' joins the table only when passed to AddProfileRow.
        ''' </summary>
        Public Function NewProfileRow() As ProfileRow
            Return CType(Me.NewRow, ProfileRow)
        End Function

        ''' <summary>
        ''' Rows.Remove takes the row out at once, which DataRowCollection treats as Delete followed
        ''' by AcceptChanges. The row therefore leaves no Deleted entry behind for GetChanges or
        ''' RejectChanges, and ProfileRowDeleting and ProfileRowDeleted still fire.
        ''' </summary>
        Public Sub RemoveProfileRow(ByVal row As ProfileRow)
            Me.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' Lets For Each run directly over the table. It yields the Rows elements in order, typed
        ''' as Object, so For Each row As ProfileRow In table casts each element; rows marked
        ''' Deleted are included in the enumeration.
        ''' </summary>
        Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator()
        End Function

        ''' <summary>
        ''' DataTable.Clone and Copy call CreateInstance to obtain the new table. Copies of this
        ''' table, including the ones made when the parent set is cloned, are therefore
        ''' ProfileDataTable and keep its typed members.
        ''' </summary>
        Protected Overrides Function CreateInstance() As System.Data.DataTable
            Return New ProfileDataTable()
        End Function

        ''' <summary>
        ''' NewRow calls this for every row the table creates, so each row in this table is a
        ''' ProfileRow. The casts in Item, in AddProfileRow and in the four event overrides rely on
        ''' it.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New ProfileRow(builder)
        End Function

        ''' <summary>
        ''' Tells DataTable which row type to use when it builds row arrays internally, so those
        ''' arrays hold ProfileRow elements.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(ProfileRow)
        End Function

        ''' <summary>
        ''' Calls the base first, so the untyped RowChanged event and its handlers run before
        ''' ProfileRowChanged is raised with the same row and action.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent ProfileRowChanged(Me, New ProfileRowChangeEvent(CType(e.Row, ProfileRow), e.Action))
        End Sub

        ''' <summary>
        ''' Runs the base first, so untyped RowChanging handlers see the change before
        ''' ProfileRowChanging handlers do. An exception from either kind of handler stops the add
        ''' or edit from being applied.
        ''' </summary>
        Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent ProfileRowChanging(Me, New ProfileRowChangeEvent(CType(e.Row, ProfileRow), e.Action))
        End Sub

        ''' <summary>
        ''' By the time this runs, the row's state is Deleted. A handler that reads a column through
        ''' the ProfileRow passed in the event gets DeletedRowInaccessibleException; only the
        ''' original version of the row is still available.
        ''' </summary>
        Protected Overrides Sub OnRowDeleted(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent ProfileRowDeleted(Me, New ProfileRowChangeEvent(CType(e.Row, ProfileRow), e.Action))
        End Sub

        ''' <summary>
        ''' Base first, then the typed event, while the row still has its current values. A handler
        ''' that throws here stops the delete.
        ''' </summary>
        Protected Overrides Sub OnRowDeleting(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent ProfileRowDeleting(Me, New ProfileRowChangeEvent(CType(e.Row, ProfileRow), e.Action))
        End Sub
    End Class

    Partial Public Class ProfileRow
        Inherits System.Data.DataRow

        ''' <summary>
        ''' Each row caches its owning ProfileDataTable so the typed properties can reach the column
        ''' accessors without casting Me.Table on every access.
        ''' </summary>
        Private tableProfile As ProfileDataTable

        ''' <summary>
        ''' Friend, so rows are made through the table, normally by NewRow via NewRowFromBuilder,
        ''' rather than constructed directly by outside code.
        ''' </summary>
        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' Me.Table is the table that supplied the DataRowBuilder, which is always a
            ' ProfileDataTable because only its NewRowFromBuilder calls this constructor. The cast
            ' therefore holds and is done only once per row.
            Me.tableProfile = CType(Me.Table, ProfileDataTable)
        End Sub

        ''' <summary>
        ''' Every typed property follows this pattern. The getter casts the stored object, and the
        ''' setter writes through the DataRow indexer. On a row that is in the table, each
        ''' assignment raises ColumnChanging, ColumnChanged, RowChanging and RowChanged (the last
        ''' two only outside BeginEdit), and it moves RowState from Unchanged to Modified.
        ''' </summary>
        Public Property ASF() As String
            Get
                ' If the column holds DBNull, this CType throws InvalidCastException instead of
                ' returning Nothing, so rows that may lack ASF are checked with IsASFNull first.
                Return CType(Me(Me.tableProfile.ASFColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfile.ASFColumn) = value
            End Set
        End Property

        Public Function IsASFNull() As Boolean
            ' IsNull returns True only for DBNull, which is what SetASFNull stores and what every
            ' column of a row from NewProfileRow holds.
            Return Me.IsNull(Me.tableProfile.ASFColumn)
        End Function

        Public Sub SetASFNull()
            ' Stores DBNull rather than Nothing, the form IsNull recognizes. On an attached row it
            ' raises the same change events as any other assignment.
            Me(Me.tableProfile.ASFColumn) = System.Convert.DBNull
        End Sub

        Public Property ProfileId() As Integer
            Get
                ' Unboxes the stored Integer. A row fresh from NewProfileRow throws
                ' InvalidCastException here until ProfileId is assigned, whereas a row added
                ' through the long AddProfileRow overload with Nothing passed holds 0.
                Return CType(Me(Me.tableProfile.ProfileIdColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableProfile.ProfileIdColumn) = value
            End Set
        End Property

        Public Function IsProfileIdNull() As Boolean
            Return Me.IsNull(Me.tableProfile.ProfileIdColumn)
        End Function

        Public Sub SetProfileIdNull()
            Me(Me.tableProfile.ProfileIdColumn) = System.Convert.DBNull
        End Sub

        Public Property OrgInd() As Boolean
            Get
                ' A DBNull OrgInd throws here rather than reading as False, so code such as If
                ' row.OrgInd Then needs an IsOrgIndNull guard on rows where the flag may be unset.
                Return CType(Me(Me.tableProfile.OrgIndColumn), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableProfile.OrgIndColumn) = value
            End Set
        End Property

        Public Function IsOrgIndNull() As Boolean
            Return Me.IsNull(Me.tableProfile.OrgIndColumn)
        End Function

        Public Sub SetOrgIndNull()
            Me(Me.tableProfile.OrgIndColumn) = System.Convert.DBNull
        End Sub

        Public Property OrgName() As String
            Get
                ' OrgName is independent of OrgInd: nothing in the row requires or clears one
                ' depending on the other, so any combination of values and nulls can occur.
                Return CType(Me(Me.tableProfile.OrgNameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfile.OrgNameColumn) = value
            End Set
        End Property

        Public Function IsOrgNameNull() As Boolean
            Return Me.IsNull(Me.tableProfile.OrgNameColumn)
        End Function

        Public Sub SetOrgNameNull()
            Me(Me.tableProfile.OrgNameColumn) = System.Convert.DBNull
        End Sub

        Public Property FirstName() As String
            Get
                ' FirstName, LastName and Mi are stored separately, and nothing in this class
                ' joins them. Code that wants a display name has to combine them itself and handle
                ' each possible DBNull.
                Return CType(Me(Me.tableProfile.FirstNameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfile.FirstNameColumn) = value
            End Set
        End Property

        Public Function IsFirstNameNull() As Boolean
            Return Me.IsNull(Me.tableProfile.FirstNameColumn)
        End Function

        Public Sub SetFirstNameNull()
            Me(Me.tableProfile.FirstNameColumn) = System.Convert.DBNull
        End Sub

        Public Property LastName() As String
            Get
                Return CType(Me(Me.tableProfile.LastNameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfile.LastNameColumn) = value
            End Set
        End Property

        Public Function IsLastNameNull() As Boolean
            Return Me.IsNull(Me.tableProfile.LastNameColumn)
        End Function

        Public Sub SetLastNameNull()
            Me(Me.tableProfile.LastNameColumn) = System.Convert.DBNull
        End Sub

        Public Property Mi() As String
            Get
                Return CType(Me(Me.tableProfile.MiColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfile.MiColumn) = value
            End Set
        End Property

        Public Function IsMiNull() As Boolean
            Return Me.IsNull(Me.tableProfile.MiColumn)
        End Function

        Public Sub SetMiNull()
            Me(Me.tableProfile.MiColumn) = System.Convert.DBNull
        End Sub

        Public Property Prefix() As String
            Get
                Return CType(Me(Me.tableProfile.PrefixColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfile.PrefixColumn) = value
            End Set
        End Property

        Public Function IsPrefixNull() As Boolean
            Return Me.IsNull(Me.tableProfile.PrefixColumn)
        End Function

        Public Sub SetPrefixNull()
            Me(Me.tableProfile.PrefixColumn) = System.Convert.DBNull
        End Sub

        Public Property Suffix() As String
            Get
                Return CType(Me(Me.tableProfile.SuffixColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfile.SuffixColumn) = value
            End Set
        End Property

        Public Function IsSuffixNull() As Boolean
            Return Me.IsNull(Me.tableProfile.SuffixColumn)
        End Function

        Public Sub SetSuffixNull()
            Me(Me.tableProfile.SuffixColumn) = System.Convert.DBNull
        End Sub

        Public Property Title() As String
            Get
                Return CType(Me(Me.tableProfile.TitleColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfile.TitleColumn) = value
            End Set
        End Property

        Public Function IsTitleNull() As Boolean
            Return Me.IsNull(Me.tableProfile.TitleColumn)
        End Function

        Public Sub SetTitleNull()
            Me(Me.tableProfile.TitleColumn) = System.Convert.DBNull
        End Sub

        Public Property Address1() As String
            Get
                ' Address1 and Address2 are separate strings with no length limit. Assigning one
                ' does not touch the other, and neither is copied from any other row by this
                ' class.
                Return CType(Me(Me.tableProfile.Address1Column), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfile.Address1Column) = value
            End Set
        End Property

        Public Function IsAddress1Null() As Boolean
            Return Me.IsNull(Me.tableProfile.Address1Column)
        End Function

        Public Sub SetAddress1Null()
            Me(Me.tableProfile.Address1Column) = System.Convert.DBNull
        End Sub

        Public Property Address2() As String
            Get
                Return CType(Me(Me.tableProfile.Address2Column), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfile.Address2Column) = value
            End Set
        End Property

        Public Function IsAddress2Null() As Boolean
            Return Me.IsNull(Me.tableProfile.Address2Column)
        End Function

        Public Sub SetAddress2Null()
            Me(Me.tableProfile.Address2Column) = System.Convert.DBNull
        End Sub

        Public Property City() As String
            Get
                Return CType(Me(Me.tableProfile.CityColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfile.CityColumn) = value
            End Set
        End Property

        Public Function IsCityNull() As Boolean
            Return Me.IsNull(Me.tableProfile.CityColumn)
        End Function

        Public Sub SetCityNull()
            Me(Me.tableProfile.CityColumn) = System.Convert.DBNull
        End Sub

        Public Property State() As String
            Get
                Return CType(Me(Me.tableProfile.StateColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfile.StateColumn) = value
            End Set
        End Property

        Public Function IsStateNull() As Boolean
            Return Me.IsNull(Me.tableProfile.StateColumn)
        End Function

        Public Sub SetStateNull()
            Me(Me.tableProfile.StateColumn) = System.Convert.DBNull
        End Sub

        Public Property Zip() As String
            Get
                ' Zip is a String column, so a value keeps leading zeros and any punctuation.
                ' ZipExt is held apart and is not combined with it here.
                Return CType(Me(Me.tableProfile.ZipColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfile.ZipColumn) = value
            End Set
        End Property

        Public Function IsZipNull() As Boolean
            Return Me.IsNull(Me.tableProfile.ZipColumn)
        End Function

        Public Sub SetZipNull()
            Me(Me.tableProfile.ZipColumn) = System.Convert.DBNull
        End Sub

        Public Property ZipExt() As String
            Get
                Return CType(Me(Me.tableProfile.ZipExtColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfile.ZipExtColumn) = value
            End Set
        End Property

        Public Function IsZipExtNull() As Boolean
            Return Me.IsNull(Me.tableProfile.ZipExtColumn)
        End Function

        Public Sub SetZipExtNull()
            Me(Me.tableProfile.ZipExtColumn) = System.Convert.DBNull
        End Sub

        Public Property County() As String
            Get
                Return CType(Me(Me.tableProfile.CountyColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfile.CountyColumn) = value
            End Set
        End Property

        Public Function IsCountyNull() As Boolean
            Return Me.IsNull(Me.tableProfile.CountyColumn)
        End Function

        Public Sub SetCountyNull()
            Me(Me.tableProfile.CountyColumn) = System.Convert.DBNull
        End Sub

        Public Property Country() As String
            Get
                Return CType(Me(Me.tableProfile.CountryColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfile.CountryColumn) = value
            End Set
        End Property

        Public Function IsCountryNull() As Boolean
            Return Me.IsNull(Me.tableProfile.CountryColumn)
        End Function

        Public Sub SetCountryNull()
            Me(Me.tableProfile.CountryColumn) = System.Convert.DBNull
        End Sub

        Public Property WorkPhone() As String
            Get
                Return CType(Me(Me.tableProfile.WorkPhoneColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfile.WorkPhoneColumn) = value
            End Set
        End Property

        Public Function IsWorkPhoneNull() As Boolean
            Return Me.IsNull(Me.tableProfile.WorkPhoneColumn)
        End Function

        Public Sub SetWorkPhoneNull()
            Me(Me.tableProfile.WorkPhoneColumn) = System.Convert.DBNull
        End Sub

        Public Property PhoneDefault() As String
            Get
                ' PhoneDefault is a String like the phone columns around it. Nothing in this row
                ' links its value to WorkPhone, HomePhone or CellPhone, so the row does not check
                ' that it names one of them.
                Return CType(Me(Me.tableProfile.PhoneDefaultColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfile.PhoneDefaultColumn) = value
            End Set
        End Property

        Public Function IsPhoneDefaultNull() As Boolean
            Return Me.IsNull(Me.tableProfile.PhoneDefaultColumn)
        End Function

        Public Sub SetPhoneDefaultNull()
            Me(Me.tableProfile.PhoneDefaultColumn) = System.Convert.DBNull
        End Sub

        Public Property HomePhone() As String
            Get
                Return CType(Me(Me.tableProfile.HomePhoneColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfile.HomePhoneColumn) = value
            End Set
        End Property

        Public Function IsHomePhoneNull() As Boolean
            Return Me.IsNull(Me.tableProfile.HomePhoneColumn)
        End Function

        Public Sub SetHomePhoneNull()
            Me(Me.tableProfile.HomePhoneColumn) = System.Convert.DBNull
        End Sub

        Public Property CellPhone() As String
            Get
                Return CType(Me(Me.tableProfile.CellPhoneColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfile.CellPhoneColumn) = value
            End Set
        End Property

        Public Function IsCellPhoneNull() As Boolean
            Return Me.IsNull(Me.tableProfile.CellPhoneColumn)
        End Function

        Public Sub SetCellPhoneNull()
            Me(Me.tableProfile.CellPhoneColumn) = System.Convert.DBNull
        End Sub

        Public Property Ext() As String
            Get
                Return CType(Me(Me.tableProfile.ExtColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfile.ExtColumn) = value
            End Set
        End Property

        Public Function IsExtNull() As Boolean
            Return Me.IsNull(Me.tableProfile.ExtColumn)
        End Function

        Public Sub SetExtNull()
            Me(Me.tableProfile.ExtColumn) = System.Convert.DBNull
        End Sub

        Public Property Fax() As String
            Get
                Return CType(Me(Me.tableProfile.FaxColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfile.FaxColumn) = value
            End Set
        End Property

        Public Function IsFaxNull() As Boolean
            Return Me.IsNull(Me.tableProfile.FaxColumn)
        End Function

        Public Sub SetFaxNull()
            Me(Me.tableProfile.FaxColumn) = System.Convert.DBNull
        End Sub

        Public Property Email() As String
            Get
                ' Email is stored as given, with no format check. NoEmail further down is a
                ' separate Boolean, and setting one leaves the other unchanged.
                Return CType(Me(Me.tableProfile.EmailColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfile.EmailColumn) = value
            End Set
        End Property

        Public Function IsEmailNull() As Boolean
            Return Me.IsNull(Me.tableProfile.EmailColumn)
        End Function

        Public Sub SetEmailNull()
            Me(Me.tableProfile.EmailColumn) = System.Convert.DBNull
        End Sub

        Public Property Website() As String
            Get
                Return CType(Me(Me.tableProfile.WebsiteColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfile.WebsiteColumn) = value
            End Set
        End Property

        Public Function IsWebsiteNull() As Boolean
            Return Me.IsNull(Me.tableProfile.WebsiteColumn)
        End Function

        Public Sub SetWebsiteNull()
            Me(Me.tableProfile.WebsiteColumn) = System.Convert.DBNull
        End Sub

        Public Property Member() As Boolean
            Get
                ' Member, Prospect, Employee and Vendor are four independent Boolean columns. Any
                ' number of them can be True at once, and each can also be DBNull.
                Return CType(Me(Me.tableProfile.MemberColumn), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableProfile.MemberColumn) = value
            End Set
        End Property

        Public Function IsMemberNull() As Boolean
            Return Me.IsNull(Me.tableProfile.MemberColumn)
        End Function

        Public Sub SetMemberNull()
            Me(Me.tableProfile.MemberColumn) = System.Convert.DBNull
        End Sub

        Public Property Prospect() As Boolean
            Get
                Return CType(Me(Me.tableProfile.ProspectColumn), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableProfile.ProspectColumn) = value
            End Set
        End Property

        Public Function IsProspectNull() As Boolean
            Return Me.IsNull(Me.tableProfile.ProspectColumn)
        End Function

        Public Sub SetProspectNull()
            Me(Me.tableProfile.ProspectColumn) = System.Convert.DBNull
        End Sub

        Public Property Employee() As Boolean
            Get
                Return CType(Me(Me.tableProfile.EmployeeColumn), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableProfile.EmployeeColumn) = value
            End Set
        End Property

        Public Function IsEmployeeNull() As Boolean
            Return Me.IsNull(Me.tableProfile.EmployeeColumn)
        End Function

        Public Sub SetEmployeeNull()
            Me(Me.tableProfile.EmployeeColumn) = System.Convert.DBNull
        End Sub

        Public Property Vendor() As Boolean
            Get
                Return CType(Me(Me.tableProfile.VendorColumn), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableProfile.VendorColumn) = value
            End Set
        End Property

        Public Function IsVendorNull() As Boolean
            Return Me.IsNull(Me.tableProfile.VendorColumn)
        End Function

        Public Sub SetVendorNull()
            Me(Me.tableProfile.VendorColumn) = System.Convert.DBNull
        End Sub

        Public Property ReportName() As String
            Get
                Return CType(Me(Me.tableProfile.ReportNameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfile.ReportNameColumn) = value
            End Set
        End Property

        Public Function IsReportNameNull() As Boolean
            Return Me.IsNull(Me.tableProfile.ReportNameColumn)
        End Function

        Public Sub SetReportNameNull()
            Me(Me.tableProfile.ReportNameColumn) = System.Convert.DBNull
        End Sub

        Public Property EmployeesFT() As Integer
            Get
                ' Unboxes the stored Integer. A DBNull EmployeesFT throws InvalidCastException, so
                ' a sum such as row.EmployeesFT + row.EmployeesPT needs both IsNull checks first.
                Return CType(Me(Me.tableProfile.EmployeesFTColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableProfile.EmployeesFTColumn) = value
            End Set
        End Property

        Public Function IsEmployeesFTNull() As Boolean
            Return Me.IsNull(Me.tableProfile.EmployeesFTColumn)
        End Function

        Public Sub SetEmployeesFTNull()
            Me(Me.tableProfile.EmployeesFTColumn) = System.Convert.DBNull
        End Sub

        Public Property EmployeesPT() As Integer
            Get
                Return CType(Me(Me.tableProfile.EmployeesPTColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableProfile.EmployeesPTColumn) = value
            End Set
        End Property

        Public Function IsEmployeesPTNull() As Boolean
            Return Me.IsNull(Me.tableProfile.EmployeesPTColumn)
        End Function

        Public Sub SetEmployeesPTNull()
            Me(Me.tableProfile.EmployeesPTColumn) = System.Convert.DBNull
        End Sub

        Public Property NAICSCode() As String
            Get
                Return CType(Me(Me.tableProfile.NAICSCodeColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfile.NAICSCodeColumn) = value
            End Set
        End Property

        Public Function IsNAICSCodeNull() As Boolean
            Return Me.IsNull(Me.tableProfile.NAICSCodeColumn)
        End Function

        Public Sub SetNAICSCodeNull()
            Me(Me.tableProfile.NAICSCodeColumn) = System.Convert.DBNull
        End Sub

        Public Property SicCode() As String
            Get
                Return CType(Me(Me.tableProfile.SicCodeColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfile.SicCodeColumn) = value
            End Set
        End Property

        Public Function IsSicCodeNull() As Boolean
            Return Me.IsNull(Me.tableProfile.SicCodeColumn)
        End Function

        Public Sub SetSicCodeNull()
            Me(Me.tableProfile.SicCodeColumn) = System.Convert.DBNull
        End Sub

        Public Property Referredby() As String
            Get
                Return CType(Me(Me.tableProfile.ReferredbyColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfile.ReferredbyColumn) = value
            End Set
        End Property

        Public Function IsReferredbyNull() As Boolean
            Return Me.IsNull(Me.tableProfile.ReferredbyColumn)
        End Function

        Public Sub SetReferredbyNull()
            Me(Me.tableProfile.ReferredbyColumn) = System.Convert.DBNull
        End Sub

        Public Property SalFormal() As String
            Get
                ' SalFormal, SalInformal and SalMailLabel, followed by Sal4, Sal5 and Sal6, are
                ' six separate String columns, and none of them is derived from the name columns
                ' inside this class.
                Return CType(Me(Me.tableProfile.SalFormalColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfile.SalFormalColumn) = value
            End Set
        End Property

        Public Function IsSalFormalNull() As Boolean
            Return Me.IsNull(Me.tableProfile.SalFormalColumn)
        End Function

        Public Sub SetSalFormalNull()
            Me(Me.tableProfile.SalFormalColumn) = System.Convert.DBNull
        End Sub

        Public Property SalInformal() As String
            Get
                Return CType(Me(Me.tableProfile.SalInformalColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfile.SalInformalColumn) = value
            End Set
        End Property

        Public Function IsSalInformalNull() As Boolean
            Return Me.IsNull(Me.tableProfile.SalInformalColumn)
        End Function

        Public Sub SetSalInformalNull()
            Me(Me.tableProfile.SalInformalColumn) = System.Convert.DBNull
        End Sub

        Public Property SalMailLabel() As String
            Get
                Return CType(Me(Me.tableProfile.SalMailLabelColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfile.SalMailLabelColumn) = value
            End Set
        End Property

        Public Function IsSalMailLabelNull() As Boolean
            Return Me.IsNull(Me.tableProfile.SalMailLabelColumn)
        End Function

        Public Sub SetSalMailLabelNull()
            Me(Me.tableProfile.SalMailLabelColumn) = System.Convert.DBNull
        End Sub

        Public Property Sal4() As String
            Get
                Return CType(Me(Me.tableProfile.Sal4Column), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfile.Sal4Column) = value
            End Set
        End Property

        Public Function IsSal4Null() As Boolean
            Return Me.IsNull(Me.tableProfile.Sal4Column)
        End Function

        Public Sub SetSal4Null()
            Me(Me.tableProfile.Sal4Column) = System.Convert.DBNull
        End Sub

        Public Property Sal5() As String
            Get
                Return CType(Me(Me.tableProfile.Sal5Column), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfile.Sal5Column) = value
            End Set
        End Property

        Public Function IsSal5Null() As Boolean
            Return Me.IsNull(Me.tableProfile.Sal5Column)
        End Function

        Public Sub SetSal5Null()
            Me(Me.tableProfile.Sal5Column) = System.Convert.DBNull
        End Sub

        Public Property Sal6() As String
            Get
                Return CType(Me(Me.tableProfile.Sal6Column), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfile.Sal6Column) = value
            End Set
        End Property

        Public Function IsSal6Null() As Boolean
            Return Me.IsNull(Me.tableProfile.Sal6Column)
        End Function

        Public Sub SetSal6Null()
            Me(Me.tableProfile.Sal6Column) = System.Convert.DBNull
        End Sub

        Public Property Gender() As String
            Get
                ' Gender is a free String column, and the class does not restrict it to any set of
                ' values.
                Return CType(Me(Me.tableProfile.GenderColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfile.GenderColumn) = value
            End Set
        End Property

        Public Function IsGenderNull() As Boolean
            Return Me.IsNull(Me.tableProfile.GenderColumn)
        End Function

        Public Sub SetGenderNull()
            Me(Me.tableProfile.GenderColumn) = System.Convert.DBNull
        End Sub

        Public Property SSN() As String
            Get
                Return CType(Me(Me.tableProfile.SSNColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfile.SSNColumn) = value
            End Set
        End Property

        Public Function IsSSNNull() As Boolean
            Return Me.IsNull(Me.tableProfile.SSNColumn)
        End Function

        Public Sub SetSSNNull()
            Me(Me.tableProfile.SSNColumn) = System.Convert.DBNull
        End Sub

        Public Property TaxID() As String
            Get
                Return CType(Me(Me.tableProfile.TaxIDColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfile.TaxIDColumn) = value
            End Set
        End Property

        Public Function IsTaxIDNull() As Boolean
            Return Me.IsNull(Me.tableProfile.TaxIDColumn)
        End Function

        Public Sub SetTaxIDNull()
            Me(Me.tableProfile.TaxIDColumn) = System.Convert.DBNull
        End Sub

        Public Property BirthDate() As Date
            Get
                ' Returns the stored Date. A row added through the long AddProfileRow overload
                ' with Nothing for BirthDate holds Date.MinValue, which IsBirthDateNull reports as
                ' not null.
                Return CType(Me(Me.tableProfile.BirthDateColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableProfile.BirthDateColumn) = value
            End Set
        End Property

        Public Function IsBirthDateNull() As Boolean
            Return Me.IsNull(Me.tableProfile.BirthDateColumn)
        End Function

        Public Sub SetBirthDateNull()
            Me(Me.tableProfile.BirthDateColumn) = System.Convert.DBNull
        End Sub

        Public Property DateCreated() As Date
            Get
                Return CType(Me(Me.tableProfile.DateCreatedColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableProfile.DateCreatedColumn) = value
            End Set
        End Property

        Public Function IsDateCreatedNull() As Boolean
            Return Me.IsNull(Me.tableProfile.DateCreatedColumn)
        End Function

        Public Sub SetDateCreatedNull()
            Me(Me.tableProfile.DateCreatedColumn) = System.Convert.DBNull
        End Sub

        Public Property DateChanged() As Date
            Get
                ' Nothing in this class updates DateCreated or DateChanged. Assigning other
                ' columns leaves DateChanged as it was, so any timestamping has to be done by the
                ' caller.
                Return CType(Me(Me.tableProfile.DateChangedColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableProfile.DateChangedColumn) = value
            End Set
        End Property

        Public Function IsDateChangedNull() As Boolean
            Return Me.IsNull(Me.tableProfile.DateChangedColumn)
        End Function

        Public Sub SetDateChangedNull()
            Me(Me.tableProfile.DateChangedColumn) = System.Convert.DBNull
        End Sub

        Public Property UC1() As String
            Get
                ' UC1 to UC10 share one pattern: String columns that start as DBNull on a new row
                ' and throw on read until they are assigned.
                Return CType(Me(Me.tableProfile.UC1Column), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfile.UC1Column) = value
            End Set
        End Property

        Public Function IsUC1Null() As Boolean
            Return Me.IsNull(Me.tableProfile.UC1Column)
        End Function

        Public Sub SetUC1Null()
            Me(Me.tableProfile.UC1Column) = System.Convert.DBNull
        End Sub

        Public Property UC2() As String
            Get
                Return CType(Me(Me.tableProfile.UC2Column), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfile.UC2Column) = value
            End Set
        End Property

        Public Function IsUC2Null() As Boolean
            Return Me.IsNull(Me.tableProfile.UC2Column)
        End Function

        Public Sub SetUC2Null()
            Me(Me.tableProfile.UC2Column) = System.Convert.DBNull
        End Sub

        Public Property UC3() As String
            Get
                Return CType(Me(Me.tableProfile.UC3Column), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfile.UC3Column) = value
            End Set
        End Property

        Public Function IsUC3Null() As Boolean
            Return Me.IsNull(Me.tableProfile.UC3Column)
        End Function

        Public Sub SetUC3Null()
            Me(Me.tableProfile.UC3Column) = System.Convert.DBNull
        End Sub

        Public Property UC4() As String
            Get
                Return CType(Me(Me.tableProfile.UC4Column), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfile.UC4Column) = value
            End Set
        End Property

        Public Function IsUC4Null() As Boolean
            Return Me.IsNull(Me.tableProfile.UC4Column)
        End Function

        Public Sub SetUC4Null()
            Me(Me.tableProfile.UC4Column) = System.Convert.DBNull
        End Sub

        Public Property UC5() As String
            Get
                Return CType(Me(Me.tableProfile.UC5Column), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfile.UC5Column) = value
            End Set
        End Property

        Public Function IsUC5Null() As Boolean
            Return Me.IsNull(Me.tableProfile.UC5Column)
        End Function

        Public Sub SetUC5Null()
            Me(Me.tableProfile.UC5Column) = System.Convert.DBNull
        End Sub

        Public Property UC6() As String
            Get
                Return CType(Me(Me.tableProfile.UC6Column), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfile.UC6Column) = value
            End Set
        End Property

        Public Function IsUC6Null() As Boolean
            Return Me.IsNull(Me.tableProfile.UC6Column)
        End Function

        Public Sub SetUC6Null()
            Me(Me.tableProfile.UC6Column) = System.Convert.DBNull
        End Sub

        Public Property UC7() As String
            Get
                Return CType(Me(Me.tableProfile.UC7Column), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfile.UC7Column) = value
            End Set
        End Property

        Public Function IsUC7Null() As Boolean
            Return Me.IsNull(Me.tableProfile.UC7Column)
        End Function

        Public Sub SetUC7Null()
            Me(Me.tableProfile.UC7Column) = System.Convert.DBNull
        End Sub

        Public Property UC8() As String
            Get
                Return CType(Me(Me.tableProfile.UC8Column), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfile.UC8Column) = value
            End Set
        End Property

        Public Function IsUC8Null() As Boolean
            Return Me.IsNull(Me.tableProfile.UC8Column)
        End Function

        Public Sub SetUC8Null()
            Me(Me.tableProfile.UC8Column) = System.Convert.DBNull
        End Sub

        Public Property UC9() As String
            Get
                Return CType(Me(Me.tableProfile.UC9Column), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfile.UC9Column) = value
            End Set
        End Property

        Public Function IsUC9Null() As Boolean
            Return Me.IsNull(Me.tableProfile.UC9Column)
        End Function

        Public Sub SetUC9Null()
            Me(Me.tableProfile.UC9Column) = System.Convert.DBNull
        End Sub

        Public Property UC10() As String
            Get
                Return CType(Me(Me.tableProfile.UC10Column), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfile.UC10Column) = value
            End Set
        End Property

        Public Function IsUC10Null() As Boolean
            Return Me.IsNull(Me.tableProfile.UC10Column)
        End Function

        Public Sub SetUC10Null()
            Me(Me.tableProfile.UC10Column) = System.Convert.DBNull
        End Sub

        Public Property UserName() As String
            Get
                ' UserName is a plain String column with no uniqueness constraint, so two rows can
                ' hold the same value.
                Return CType(Me(Me.tableProfile.UserNameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfile.UserNameColumn) = value
            End Set
        End Property

        Public Function IsUserNameNull() As Boolean
            Return Me.IsNull(Me.tableProfile.UserNameColumn)
        End Function

        Public Sub SetUserNameNull()
            Me(Me.tableProfile.UserNameColumn) = System.Convert.DBNull
        End Sub

        Public Property Password() As String
            Get
                Return CType(Me(Me.tableProfile.PasswordColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfile.PasswordColumn) = value
            End Set
        End Property

        Public Function IsPasswordNull() As Boolean
            Return Me.IsNull(Me.tableProfile.PasswordColumn)
        End Function

        Public Sub SetPasswordNull()
            Me(Me.tableProfile.PasswordColumn) = System.Convert.DBNull
        End Sub

        Public Property PreferedContact() As String
            Get
                Return CType(Me(Me.tableProfile.PreferedContactColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfile.PreferedContactColumn) = value
            End Set
        End Property

        Public Function IsPreferedContactNull() As Boolean
            Return Me.IsNull(Me.tableProfile.PreferedContactColumn)
        End Function

        Public Sub SetPreferedContactNull()
            Me(Me.tableProfile.PreferedContactColumn) = System.Convert.DBNull
        End Sub

        Public Property Inactive() As Boolean
            Get
                ' Inactive and DateInactive are separate columns. Setting Inactive to True does
                ' not set DateInactive, and clearing DateInactive does not change Inactive.
                Return CType(Me(Me.tableProfile.InactiveColumn), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableProfile.InactiveColumn) = value
            End Set
        End Property

        Public Function IsInactiveNull() As Boolean
            Return Me.IsNull(Me.tableProfile.InactiveColumn)
        End Function

        Public Sub SetInactiveNull()
            Me(Me.tableProfile.InactiveColumn) = System.Convert.DBNull
        End Sub

        Public Property DateInactive() As Date
            Get
                Return CType(Me(Me.tableProfile.DateInactiveColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableProfile.DateInactiveColumn) = value
            End Set
        End Property

        Public Function IsDateInactiveNull() As Boolean
            Return Me.IsNull(Me.tableProfile.DateInactiveColumn)
        End Function

        Public Sub SetDateInactiveNull()
            Me(Me.tableProfile.DateInactiveColumn) = System.Convert.DBNull
        End Sub

        Public Property CustStatus() As String
            Get
                Return CType(Me(Me.tableProfile.CustStatusColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfile.CustStatusColumn) = value
            End Set
        End Property

        Public Function IsCustStatusNull() As Boolean
            Return Me.IsNull(Me.tableProfile.CustStatusColumn)
        End Function

        Public Sub SetCustStatusNull()
            Me(Me.tableProfile.CustStatusColumn) = System.Convert.DBNull
        End Sub

        Public Property SoldBy() As Integer
            Get
                ' SoldBy is an Integer, unlike the String AssignedTo. Nothing keeps it consistent
                ' with SoldByUserNum or SoldByUsername.
                Return CType(Me(Me.tableProfile.SoldByColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableProfile.SoldByColumn) = value
            End Set
        End Property

        Public Function IsSoldByNull() As Boolean
            Return Me.IsNull(Me.tableProfile.SoldByColumn)
        End Function

        Public Sub SetSoldByNull()
            Me(Me.tableProfile.SoldByColumn) = System.Convert.DBNull
        End Sub

        Public Property AssignedTo() As String
            Get
                Return CType(Me(Me.tableProfile.AssignedToColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfile.AssignedToColumn) = value
            End Set
        End Property

        Public Function IsAssignedToNull() As Boolean
            Return Me.IsNull(Me.tableProfile.AssignedToColumn)
        End Function

        Public Sub SetAssignedToNull()
            Me(Me.tableProfile.AssignedToColumn) = System.Convert.DBNull
        End Sub

        Public Property BillManually() As Boolean
            Get
                Return CType(Me(Me.tableProfile.BillManuallyColumn), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableProfile.BillManuallyColumn) = value
            End Set
        End Property

        Public Function IsBillManuallyNull() As Boolean
            Return Me.IsNull(Me.tableProfile.BillManuallyColumn)
        End Function

        Public Sub SetBillManuallyNull()
            Me(Me.tableProfile.BillManuallyColumn) = System.Convert.DBNull
        End Sub

        Public Property PreferredPaymentMethod() As String
            Get
                Return CType(Me(Me.tableProfile.PreferredPaymentMethodColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfile.PreferredPaymentMethodColumn) = value
            End Set
        End Property

        Public Function IsPreferredPaymentMethodNull() As Boolean
            Return Me.IsNull(Me.tableProfile.PreferredPaymentMethodColumn)
        End Function

        Public Sub SetPreferredPaymentMethodNull()
            Me(Me.tableProfile.PreferredPaymentMethodColumn) = System.Convert.DBNull
        End Sub

        Public Property CreditRating() As String
            Get
                Return CType(Me(Me.tableProfile.CreditRatingColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfile.CreditRatingColumn) = value
            End Set
        End Property

        Public Function IsCreditRatingNull() As Boolean
            Return Me.IsNull(Me.tableProfile.CreditRatingColumn)
        End Function

        Public Sub SetCreditRatingNull()
            Me(Me.tableProfile.CreditRatingColumn) = System.Convert.DBNull
        End Sub

        Public Property DBA() As String
            Get
                Return CType(Me(Me.tableProfile.DBAColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfile.DBAColumn) = value
            End Set
        End Property

        Public Function IsDBANull() As Boolean
            Return Me.IsNull(Me.tableProfile.DBAColumn)
        End Function

        Public Sub SetDBANull()
            Me(Me.tableProfile.DBAColumn) = System.Convert.DBNull
        End Sub

        Public Property NoEmail() As Boolean
            Get
                ' A DBNull NoEmail throws here. The flag is not consulted by Email, which can be
                ' read and written whatever NoEmail holds.
                Return CType(Me(Me.tableProfile.NoEmailColumn), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableProfile.NoEmailColumn) = value
            End Set
        End Property

        Public Function IsNoEmailNull() As Boolean
            Return Me.IsNull(Me.tableProfile.NoEmailColumn)
        End Function

        Public Sub SetNoEmailNull()
            Me(Me.tableProfile.NoEmailColumn) = System.Convert.DBNull
        End Sub

        Public Property ImageURL() As String
            Get
                Return CType(Me(Me.tableProfile.ImageURLColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfile.ImageURLColumn) = value
            End Set
        End Property

        Public Function IsImageURLNull() As Boolean
            Return Me.IsNull(Me.tableProfile.ImageURLColumn)
        End Function

        Public Sub SetImageURLNull()
            Me(Me.tableProfile.ImageURLColumn) = System.Convert.DBNull
        End Sub

        Public Property NoFax() As Boolean
            Get
                Return CType(Me(Me.tableProfile.NoFaxColumn), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableProfile.NoFaxColumn) = value
            End Set
        End Property

        Public Function IsNoFaxNull() As Boolean
            Return Me.IsNull(Me.tableProfile.NoFaxColumn)
        End Function

        Public Sub SetNoFaxNull()
            Me(Me.tableProfile.NoFaxColumn) = System.Convert.DBNull
        End Sub

        Public Property RelationID() As Integer
            Get
                ' RelationID is a plain Integer. No relation or constraint in this set connects it
                ' to any other row, so GetChildRows or GetParentRows have nothing to follow from
                ' here.
                Return CType(Me(Me.tableProfile.RelationIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableProfile.RelationIDColumn) = value
            End Set
        End Property

        Public Function IsRelationIDNull() As Boolean
            Return Me.IsNull(Me.tableProfile.RelationIDColumn)
        End Function

        Public Sub SetRelationIDNull()
            Me(Me.tableProfile.RelationIDColumn) = System.Convert.DBNull
        End Sub

        Public Property Expr1() As String
            Get
                Return CType(Me(Me.tableProfile.Expr1Column), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfile.Expr1Column) = value
            End Set
        End Property

        Public Function IsExpr1Null() As Boolean
            Return Me.IsNull(Me.tableProfile.Expr1Column)
        End Function

        Public Sub SetExpr1Null()
            Me(Me.tableProfile.Expr1Column) = System.Convert.DBNull
        End Sub

        Public Property RelProfileID() As Integer
            Get
                ' RelProfileID is not checked against the ProfileId values in this table, so it
                ' can name a profile that has no row here.
                Return CType(Me(Me.tableProfile.RelProfileIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableProfile.RelProfileIDColumn) = value
            End Set
        End Property

        Public Function IsRelProfileIDNull() As Boolean
            Return Me.IsNull(Me.tableProfile.RelProfileIDColumn)
        End Function

        Public Sub SetRelProfileIDNull()
            Me(Me.tableProfile.RelProfileIDColumn) = System.Convert.DBNull
        End Sub

        Public Property RelationType() As String
            Get
                Return CType(Me(Me.tableProfile.RelationTypeColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfile.RelationTypeColumn) = value
            End Set
        End Property

        Public Function IsRelationTypeNull() As Boolean
            Return Me.IsNull(Me.tableProfile.RelationTypeColumn)
        End Function

        Public Sub SetRelationTypeNull()
            Me(Me.tableProfile.RelationTypeColumn) = System.Convert.DBNull
        End Sub

        Public Property InvRelationType() As String
            Get
                ' InvRelationType and RelationType are independent strings. Assigning one does not
                ' change the other.
                Return CType(Me(Me.tableProfile.InvRelationTypeColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfile.InvRelationTypeColumn) = value
            End Set
        End Property

        Public Function IsInvRelationTypeNull() As Boolean
            Return Me.IsNull(Me.tableProfile.InvRelationTypeColumn)
        End Function

        Public Sub SetInvRelationTypeNull()
            Me(Me.tableProfile.InvRelationTypeColumn) = System.Convert.DBNull
        End Sub

        Public Property Expr2() As String
            Get
                Return CType(Me(Me.tableProfile.Expr2Column), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfile.Expr2Column) = value
            End Set
        End Property

        Public Function IsExpr2Null() As Boolean
            Return Me.IsNull(Me.tableProfile.Expr2Column)
        End Function

        Public Sub SetExpr2Null()
            Me(Me.tableProfile.Expr2Column) = System.Convert.DBNull
        End Sub

        Public Property Expr3() As String
            Get
                Return CType(Me(Me.tableProfile.Expr3Column), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfile.Expr3Column) = value
            End Set
        End Property

        Public Function IsExpr3Null() As Boolean
            Return Me.IsNull(Me.tableProfile.Expr3Column)
        End Function

        Public Sub SetExpr3Null()
            Me(Me.tableProfile.Expr3Column) = System.Convert.DBNull
        End Sub

        Public Property MainContact() As Boolean
            Get
                ' MainContact is a Boolean of this row. MainContactName, MainContactWorkPhone,
                ' MainContactHomePhone and MainContactEmail are separate String columns that this
                ' class never fills from other rows.
                Return CType(Me(Me.tableProfile.MainContactColumn), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableProfile.MainContactColumn) = value
            End Set
        End Property

        Public Function IsMainContactNull() As Boolean
            Return Me.IsNull(Me.tableProfile.MainContactColumn)
        End Function

        Public Sub SetMainContactNull()
            Me(Me.tableProfile.MainContactColumn) = System.Convert.DBNull
        End Sub

        Public Property ReceivesCommunication() As Boolean
            Get
                Return CType(Me(Me.tableProfile.ReceivesCommunicationColumn), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableProfile.ReceivesCommunicationColumn) = value
            End Set
        End Property

        Public Function IsReceivesCommunicationNull() As Boolean
            Return Me.IsNull(Me.tableProfile.ReceivesCommunicationColumn)
        End Function

        Public Sub SetReceivesCommunicationNull()
            Me(Me.tableProfile.ReceivesCommunicationColumn) = System.Convert.DBNull
        End Sub

        Public Property Expr4() As String
            Get
                Return CType(Me(Me.tableProfile.Expr4Column), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfile.Expr4Column) = value
            End Set
        End Property

        Public Function IsExpr4Null() As Boolean
            Return Me.IsNull(Me.tableProfile.Expr4Column)
        End Function

        Public Sub SetExpr4Null()
            Me(Me.tableProfile.Expr4Column) = System.Convert.DBNull
        End Sub

        Public Property InheritAddressFrom() As String
            Get
                ' InheritAddressFrom and InheritPhoneFrom are stored strings only. This class
                ' copies no address or phone values because of them.
                Return CType(Me(Me.tableProfile.InheritAddressFromColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfile.InheritAddressFromColumn) = value
            End Set
        End Property

        Public Function IsInheritAddressFromNull() As Boolean
            Return Me.IsNull(Me.tableProfile.InheritAddressFromColumn)
        End Function

        Public Sub SetInheritAddressFromNull()
            Me(Me.tableProfile.InheritAddressFromColumn) = System.Convert.DBNull
        End Sub

        Public Property PreferredEmailType() As String
            Get
                Return CType(Me(Me.tableProfile.PreferredEmailTypeColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfile.PreferredEmailTypeColumn) = value
            End Set
        End Property

        Public Function IsPreferredEmailTypeNull() As Boolean
            Return Me.IsNull(Me.tableProfile.PreferredEmailTypeColumn)
        End Function

        Public Sub SetPreferredEmailTypeNull()
            Me(Me.tableProfile.PreferredEmailTypeColumn) = System.Convert.DBNull
        End Sub

        Public Property InheritPhoneFrom() As String
            Get
                Return CType(Me(Me.tableProfile.InheritPhoneFromColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfile.InheritPhoneFromColumn) = value
            End Set
        End Property

        Public Function IsInheritPhoneFromNull() As Boolean
            Return Me.IsNull(Me.tableProfile.InheritPhoneFromColumn)
        End Function

        Public Sub SetInheritPhoneFromNull()
            Me(Me.tableProfile.InheritPhoneFromColumn) = System.Convert.DBNull
        End Sub

        Public Property NextContactDate() As Date
            Get
                ' NextContactDate, like the other Date columns, throws InvalidCastException on
                ' DBNull. A row from NewProfileRow starts in that state until a date is assigned.
                Return CType(Me(Me.tableProfile.NextContactDateColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableProfile.NextContactDateColumn) = value
            End Set
        End Property

        Public Function IsNextContactDateNull() As Boolean
            Return Me.IsNull(Me.tableProfile.NextContactDateColumn)
        End Function

        Public Sub SetNextContactDateNull()
            Me(Me.tableProfile.NextContactDateColumn) = System.Convert.DBNull
        End Sub

        Public Property FD_RotateOrder() As String
            Get
                Return CType(Me(Me.tableProfile.FD_RotateOrderColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfile.FD_RotateOrderColumn) = value
            End Set
        End Property

        Public Function IsFD_RotateOrderNull() As Boolean
            Return Me.IsNull(Me.tableProfile.FD_RotateOrderColumn)
        End Function

        Public Sub SetFD_RotateOrderNull()
            Me(Me.tableProfile.FD_RotateOrderColumn) = System.Convert.DBNull
        End Sub

        Public Property Customers() As Boolean
            Get
                Return CType(Me(Me.tableProfile.CustomersColumn), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableProfile.CustomersColumn) = value
            End Set
        End Property

        Public Function IsCustomersNull() As Boolean
            Return Me.IsNull(Me.tableProfile.CustomersColumn)
        End Function

        Public Sub SetCustomersNull()
            Me(Me.tableProfile.CustomersColumn) = System.Convert.DBNull
        End Sub

        Public Property EncryptedProfileID() As String
            Get
                ' EncryptedProfileID is an ordinary String column. Nothing here derives it from
                ' ProfileId or updates it when ProfileId changes.
                Return CType(Me(Me.tableProfile.EncryptedProfileIDColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfile.EncryptedProfileIDColumn) = value
            End Set
        End Property

        Public Function IsEncryptedProfileIDNull() As Boolean
            Return Me.IsNull(Me.tableProfile.EncryptedProfileIDColumn)
        End Function

        Public Sub SetEncryptedProfileIDNull()
            Me(Me.tableProfile.EncryptedProfileIDColumn) = System.Convert.DBNull
        End Sub

        Public Property ProfileTypeId() As Integer
            Get
                ' ProfileTypeId and MembershipLevelId are Integer columns with no constraint. Any
                ' Integer, including 0 and negative values, is accepted.
                Return CType(Me(Me.tableProfile.ProfileTypeIdColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableProfile.ProfileTypeIdColumn) = value
            End Set
        End Property

        Public Function IsProfileTypeIdNull() As Boolean
            Return Me.IsNull(Me.tableProfile.ProfileTypeIdColumn)
        End Function

        Public Sub SetProfileTypeIdNull()
            Me(Me.tableProfile.ProfileTypeIdColumn) = System.Convert.DBNull
        End Sub

        Public Property ExternalId() As String
            Get
                Return CType(Me(Me.tableProfile.ExternalIdColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfile.ExternalIdColumn) = value
            End Set
        End Property

        Public Function IsExternalIdNull() As Boolean
            Return Me.IsNull(Me.tableProfile.ExternalIdColumn)
        End Function

        Public Sub SetExternalIdNull()
            Me(Me.tableProfile.ExternalIdColumn) = System.Convert.DBNull
        End Sub

        Public Property PreferredBillingMethod() As String
            Get
                Return CType(Me(Me.tableProfile.PreferredBillingMethodColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfile.PreferredBillingMethodColumn) = value
            End Set
        End Property

        Public Function IsPreferredBillingMethodNull() As Boolean
            Return Me.IsNull(Me.tableProfile.PreferredBillingMethodColumn)
        End Function

        Public Sub SetPreferredBillingMethodNull()
            Me(Me.tableProfile.PreferredBillingMethodColumn) = System.Convert.DBNull
        End Sub

        Public Property MembershipLevelId() As Integer
            Get
                Return CType(Me(Me.tableProfile.MembershipLevelIdColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableProfile.MembershipLevelIdColumn) = value
            End Set
        End Property

        Public Function IsMembershipLevelIdNull() As Boolean
            Return Me.IsNull(Me.tableProfile.MembershipLevelIdColumn)
        End Function

        Public Sub SetMembershipLevelIdNull()
            Me(Me.tableProfile.MembershipLevelIdColumn) = System.Convert.DBNull
        End Sub

        Public Property AssignToUserNum() As Integer
            Get
                ' AssignToUserNum (Integer) and AssignedToUsername (String) are separate columns.
                ' Setting one does not look up or update the other, nor AssignedTo.
                Return CType(Me(Me.tableProfile.AssignToUserNumColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableProfile.AssignToUserNumColumn) = value
            End Set
        End Property

        Public Function IsAssignToUserNumNull() As Boolean
            Return Me.IsNull(Me.tableProfile.AssignToUserNumColumn)
        End Function

        Public Sub SetAssignToUserNumNull()
            Me(Me.tableProfile.AssignToUserNumColumn) = System.Convert.DBNull
        End Sub

        Public Property AssignedToUsername() As String
            Get
                Return CType(Me(Me.tableProfile.AssignedToUsernameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfile.AssignedToUsernameColumn) = value
            End Set
        End Property

        Public Function IsAssignedToUsernameNull() As Boolean
            Return Me.IsNull(Me.tableProfile.AssignedToUsernameColumn)
        End Function

        Public Sub SetAssignedToUsernameNull()
            Me(Me.tableProfile.AssignedToUsernameColumn) = System.Convert.DBNull
        End Sub

        Public Property SoldByUserNum() As Integer
            Get
                Return CType(Me(Me.tableProfile.SoldByUserNumColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableProfile.SoldByUserNumColumn) = value
            End Set
        End Property

        Public Function IsSoldByUserNumNull() As Boolean
            Return Me.IsNull(Me.tableProfile.SoldByUserNumColumn)
        End Function

        Public Sub SetSoldByUserNumNull()
            Me(Me.tableProfile.SoldByUserNumColumn) = System.Convert.DBNull
        End Sub

        Public Property SoldByUsername() As String
            Get
                ' SoldByUsername is independent of SoldByUserNum and SoldBy. A row can hold values
                ' in any of them, or DBNull in each.
                Return CType(Me(Me.tableProfile.SoldByUsernameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfile.SoldByUsernameColumn) = value
            End Set
        End Property

        Public Function IsSoldByUsernameNull() As Boolean
            Return Me.IsNull(Me.tableProfile.SoldByUsernameColumn)
        End Function

        Public Sub SetSoldByUsernameNull()
            Me(Me.tableProfile.SoldByUsernameColumn) = System.Convert.DBNull
        End Sub

        Public Property MainContactName() As String
            Get
                Return CType(Me(Me.tableProfile.MainContactNameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfile.MainContactNameColumn) = value
            End Set
        End Property

        Public Function IsMainContactNameNull() As Boolean
            Return Me.IsNull(Me.tableProfile.MainContactNameColumn)
        End Function

        Public Sub SetMainContactNameNull()
            Me(Me.tableProfile.MainContactNameColumn) = System.Convert.DBNull
        End Sub

        Public Property MainContactWorkPhone() As String
            Get
                Return CType(Me(Me.tableProfile.MainContactWorkPhoneColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfile.MainContactWorkPhoneColumn) = value
            End Set
        End Property

        Public Function IsMainContactWorkPhoneNull() As Boolean
            Return Me.IsNull(Me.tableProfile.MainContactWorkPhoneColumn)
        End Function

        Public Sub SetMainContactWorkPhoneNull()
            Me(Me.tableProfile.MainContactWorkPhoneColumn) = System.Convert.DBNull
        End Sub

        Public Property MainContactHomePhone() As String
            Get
                Return CType(Me(Me.tableProfile.MainContactHomePhoneColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfile.MainContactHomePhoneColumn) = value
            End Set
        End Property

        Public Function IsMainContactHomePhoneNull() As Boolean
            Return Me.IsNull(Me.tableProfile.MainContactHomePhoneColumn)
        End Function

        Public Sub SetMainContactHomePhoneNull()
            Me(Me.tableProfile.MainContactHomePhoneColumn) = System.Convert.DBNull
        End Sub

        Public Property MainContactEmail() As String
            Get
                ' MainContactEmail is the last typed property, at ordinal 101, and it follows the
                ' same DBNull rule as the rest: check IsMainContactEmailNull before reading.
                Return CType(Me(Me.tableProfile.MainContactEmailColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfile.MainContactEmailColumn) = value
            End Set
        End Property

        Public Function IsMainContactEmailNull() As Boolean
            Return Me.IsNull(Me.tableProfile.MainContactEmailColumn)
        End Function

        Public Sub SetMainContactEmailNull()
            ' Like each SetXNull method, this writes DBNull through the indexer. On an attached
            ' row that raises change events, and IsMainContactEmailNull then returns True.
            Me(Me.tableProfile.MainContactEmailColumn) = System.Convert.DBNull
        End Sub
    End Class

    ''' <summary>
    ''' Event argument for the four typed row events. It pairs the affected ProfileRow with the
    ''' DataRowAction that the base DataRowChangeEventArgs reported.
    ''' </summary>
    Public Class ProfileRowChangeEvent
        Inherits System.EventArgs

        ''' <summary>
        ''' The row is stored as passed, already cast by the raising table. For ProfileRowDeleted it
        ''' refers to a row whose current values can no longer be read.
        ''' </summary>
        Private eventRow As ProfileRow
        ''' <summary>
        ''' Holds the action from the base event, for example Add, Change, Delete, Commit or
        ''' Rollback, without translating it.
        ''' </summary>
        Private eventAction As System.Data.DataRowAction

        ''' <summary>
        ''' Both values are assigned once here and exposed only through read-only properties, so a
        ''' handler cannot replace the row or action seen by later handlers.
        ''' </summary>
        Public Sub New(ByVal row As ProfileRow, ByVal action As System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        ''' <summary>
        ''' Returns the same ProfileRow object that is in the table, not a copy. Assigning its
        ''' properties inside a handler changes the table and raises further change events.
        ''' </summary>
        Public ReadOnly Property Row() As ProfileRow
            Get
                Return Me.eventRow
            End Get
        End Property

        ''' <summary>
        ''' Lets one handler tell the cases apart, for instance an Add from AddProfileRow versus a
        ''' Change from a property setter on the same ProfileRowChanged event.
        ''' </summary>
        Public ReadOnly Property Action() As System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
