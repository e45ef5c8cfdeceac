' Completes the typed DataSet dsInvoicesAndProfiles where no piece holds it: the DataSet's constructor, tables and InitVars,
' the tables' column fields, XColumn properties, row events and plumbing, the rows' constructors and typed
' properties, and the row-event delegates and argument classes. The columns are those that the pieces name.
Partial Public Class dsInvoicesAndProfiles

    ''' <summary>
    ''' The single typed table this DataSet exposes. InitClass fills it when a new instance is
    ''' built. InitVars reads it again from the Tables collection by the name "Table", and that is
    ''' how a clone ends up with a field that points at its own table.
    ''' </summary>
    Private table_Table As _TableDataTable

    ''' <summary>
    ''' Builds an empty DataSet with its one table already registered, so callers can add rows or
    ''' fill it right after New without another setup call.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        ' BeginInit and EndInit bracket InitClass so that the DataSet's properties and its table
        ' are set up as one initialisation step. Keep the pair balanced if more setup is added
        ' between them.
        Me.BeginInit()
        Me.InitClass()
        Me.EndInit()
    End Sub

    ''' <summary>
    ''' Sets the DataSet's XML identity, then creates and registers the table. It must run once per
    ''' instance: the Tables collection rejects a second table named "Table" in the same namespace
    ''' with a DuplicateNameException.
    ''' </summary>
    Private Sub InitClass()
        ' DataSetName becomes the root element name when the DataSet is written as XML, and the
        ' name of the DataSet element in the schema it produces.
        Me.DataSetName = "dsInvoicesAndProfiles"
        ' With an empty Prefix, elements are written in the namespace set below and carry no
        ' prefix.
        Me.Prefix = ""
        ' The DataSet's XML output and schema use this namespace, and the table takes it on unless
        ' it sets its own. Changing it changes which XML documents ReadXml will match to this
        ' table.
        Me.Namespace = "http://tempuri.org/dsInvoicesAndProfiles.xsd"
        ' With EnforceConstraints on, the tables' constraints are checked as rows change. If it is
        ' switched off for a bulk load, switching it back on re-checks every row and throws
        ' ConstraintException when any row fails.
        Me.EnforceConstraints = True
        ' The table's own constructor names it "Table". InitVars uses that name as the key to find
        ' the table again.
        Me.table_Table = New _TableDataTable()
        ' Adding the table through MyBase.Tables ties it to this DataSet, so it takes part in
        ' Clone, Copy, XML output and the schema.
        MyBase.Tables.Add(Me.table_Table)
    End Sub

    ''' <summary>
    ''' Browsable(False) keeps the table out of a designer's property grid. Content visibility tells
    ''' designer serialisation to write the table's contents rather than a reference to the table.
    ''' </summary>
    <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property _Table() As _TableDataTable
        Get
            ' Returns the cached field. On a clone this is correct only because Clone calls
            ' InitVars before it hands the clone back.
            Return Me.table_Table
        End Get
    End Property

    ''' <summary>
    ''' Produces a DataSet with the same schema and no rows. The base Clone builds an object of this
    ''' same runtime type, which is why the cast succeeds, and copies the table structure into it.
    ''' The clone's field must then be bound again; otherwise _Table on the clone could refer to a
    ''' table other than the one in its Tables collection.
    ''' </summary>
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As dsInvoicesAndProfiles = CType(MyBase.Clone, dsInvoicesAndProfiles)
        ' InitVars must run before the clone is returned, because _Table and every row helper on
        ' the clone reach the table through the field that InitVars sets.
        cln.InitVars()
        Return cln
    End Function

    ''' <summary>
    ''' Binds the table field again from the Tables collection by the name "Table". If no table has
    ''' that name, the string indexer returns Nothing and the field becomes Nothing. If a table with
    ''' that name exists but is a plain DataTable, the CType throws InvalidCastException.
    ''' </summary>
    Friend Sub InitVars()
        Me.table_Table = CType(MyBase.Tables("Table"), _TableDataTable)
        ' In VB, Not is applied after Is, so this reads as "not (field Is Nothing)". The
        ' table-level InitVars runs only when the lookup found a table; a missing table leaves
        ' _Table as Nothing instead of raising an error here.
        If (Not (Me.table_Table) Is Nothing) Then
            ' Passes the binding step down to the table's own InitVars. The DataSet-level method
            ' itself goes no further than the table field.
            Me.table_Table.InitVars()
        End If
    End Sub

    Partial Public Class _TableDataTable

        ''' <summary>
        ''' Creates the table without any DataSet; the DataSet's InitClass adds it afterwards.
        ''' TableName is set before InitClass runs, so the name is already in place during the
        ''' table's initialisation.
        ''' </summary>
        Public Sub New()
            MyBase.New()
            ' This name must match the key that the DataSet's InitVars looks up. If they differ,
            ' the lookup after a clone returns Nothing and _Table on the clone is Nothing.
            Me.TableName = "Table"
            ' The same BeginInit/EndInit bracket as in the DataSet's constructor, here around the
            ' table's own InitClass.
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        ''' <summary>
        ''' Each XColumn property returns the DataColumn object itself, not a row's value. Use it as
        ''' a key: row(table.InvoiceNumColumn) reads the value, and
        ''' row.IsNull(table.InvoiceNumColumn) is exactly what IsInvoiceNumNull does.
        ''' </summary>
        Public ReadOnly Property InvoiceNumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoiceNum
            End Get
        End Property

        ''' <summary>
        ''' Indexing a row with the column object skips the name search that row("InvoiceDate")
        ''' performs. It also keeps working if the column's ColumnName is changed, because the field
        ''' still holds the same object.
        ''' </summary>
        Public ReadOnly Property InvoiceDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoiceDate
            End Get
        End Property

        ''' <summary>
        ''' Like every column getter here, this only returns the stored field. It never creates or
        ''' adds a column, so callers get whatever the table's field holds at the moment of the
        ''' call.
        ''' </summary>
        Public ReadOnly Property AmountPaidColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAmountPaid
            End Get
        End Property

        ''' <summary>
        ''' ProfileID and ProfileId1 are two distinct columns backed by two distinct fields. Pick
        ''' the property deliberately, because values and null checks for one say nothing about the
        ''' other.
        ''' </summary>
        Public ReadOnly Property ProfileIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProfileID
            End Get
        End Property

        ''' <summary>
        ''' When building a filter or sort string for Select or a DataView, take the name from
        ''' BillToNameColumn.ColumnName instead of typing a literal, so the expression follows the
        ''' column this property returns.
        ''' </summary>
        Public ReadOnly Property BillToNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBillToName
            End Get
        End Property

        Public ReadOnly Property BillToAddress1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnBillToAddress1
            End Get
        End Property

        Public ReadOnly Property BillToAddress2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnBillToAddress2
            End Get
        End Property

        Public ReadOnly Property BillToCityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBillToCity
            End Get
        End Property

        Public ReadOnly Property BillToStateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBillToState
            End Get
        End Property

        Public ReadOnly Property BillToZipColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBillToZip
            End Get
        End Property

        Public ReadOnly Property BillToZipExtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBillToZipExt
            End Get
        End Property

        ''' <summary>
        ''' The ShipTo getters return columns separate from the BillTo getters above. Reading or
        ''' nulling a ShipTo value touches only that column in the row.
        ''' </summary>
        Public ReadOnly Property ShipToNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnShipToName
            End Get
        End Property

        Public ReadOnly Property ShipToAddress1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnShipToAddress1
            End Get
        End Property

        Public ReadOnly Property ShipToAddress2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnShipToAddress2
            End Get
        End Property

        Public ReadOnly Property ShipToCityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnShipToCity
            End Get
        End Property

        Public ReadOnly Property ShipToStateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnShipToState
            End Get
        End Property

        Public ReadOnly Property ShipToZipColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnShipToZip
            End Get
        End Property

        Public ReadOnly Property ShipToZipExtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnShipToZipExt
            End Get
        End Property

        ''' <summary>
        ''' Passing DateDueColumn.ColumnName as the sort argument of Select, for example Select("",
        ''' DateDueColumn.ColumnName &amp; " ASC"), orders the returned rows by this column without
        ''' naming it literally.
        ''' </summary>
        Public ReadOnly Property DateDueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDateDue
            End Get
        End Property

        Public ReadOnly Property TermsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTerms
            End Get
        End Property

        Public ReadOnly Property POColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPO
            End Get
        End Property

        Public ReadOnly Property RepColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRep
            End Get
        End Property

        Public ReadOnly Property ShipViaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnShipVia
            End Get
        End Property

        Public ReadOnly Property DiscountTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDiscountType
            End Get
        End Property

        ''' <summary>
        ''' DiscountAmountColumn and DiscountTypeColumn are separate objects. Filtering on one does
        ''' not constrain the other unless the expression names both.
        ''' </summary>
        Public ReadOnly Property DiscountAmountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDiscountAmount
            End Get
        End Property

        Public ReadOnly Property TaxTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTaxType
            End Get
        End Property

        Public ReadOnly Property TaxAmountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTaxAmount
            End Get
        End Property

        Public ReadOnly Property ShippingCostColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnShippingCost
            End Get
        End Property

        ''' <summary>
        ''' To total this column over the table, pass its name to Compute, as in Compute("Sum("
        ''' &amp; TotalCostColumn.ColumnName &amp; ")", ""). DBNull values are skipped by Sum, and
        ''' an empty table gives DBNull rather than zero, so check the result before converting it.
        ''' </summary>
        Public ReadOnly Property TotalCostColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTotalCost
            End Get
        End Property

        Public ReadOnly Property ReferenceNumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnReferenceNum
            End Get
        End Property

        Public ReadOnly Property MemoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMemo
            End Get
        End Property

        Public ReadOnly Property CustCommentsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustComments
            End Get
        End Property

        Public ReadOnly Property DateCreatedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDateCreated
            End Get
        End Property

        ''' <summary>
        ''' DateChanged and DateChanged1 are different columns with different fields and different
        ''' null helpers. The same holds for DateCreated and DateCreated1.
        ''' </summary>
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

        ''' <summary>
        ''' A Select filter on this column should be built from PostedColumn.ColumnName, so the
        ''' filter string matches the column the table actually holds.
        ''' </summary>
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

        Public ReadOnly Property Batch_CreationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBatch_Creation
            End Get
        End Property

        Public ReadOnly Property Batch_PostingColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBatch_Posting
            End Get
        End Property

        ''' <summary>
        ''' ProfileId1 here and ProfileID earlier differ in more than letter case: they are separate
        ''' DataColumn objects reached through separate fields.
        ''' </summary>
        Public ReadOnly Property ProfileId1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnProfileId1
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

        ''' <summary>
        ''' Passing this column object to DataRow.IsNull, as IsAddressIdNull does, avoids the cost
        ''' and failure modes of a lookup by name string.
        ''' </summary>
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

        ''' <summary>
        ''' These getters are read-only properties. Changing which column one returns means changing
        ''' the field it reads, not assigning to the property.
        ''' </summary>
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

        ''' <summary>
        ''' Row values for this column are read through the row indexer with MemberColumn. Whether a
        ''' row holds DBNull there is answered by the row's IsMemberNull.
        ''' </summary>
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

        ''' <summary>
        ''' NAICSCodeColumn and SicCodeColumn are independent column objects; each has its own
        ''' IsXNull and SetXNull pair in the row class.
        ''' </summary>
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

        ''' <summary>
        ''' Separate from DateCreatedColumn. Code that reads a creation date must pick one of the
        ''' two properties explicitly.
        ''' </summary>
        Public ReadOnly Property DateCreated1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDateCreated1
            End Get
        End Property

        Public ReadOnly Property DateChanged1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDateChanged1
            End Get
        End Property

        ''' <summary>
        ''' UC1Column through UC10Column are ten separate getters, each over its own field, with a
        ''' matching IsUCnNull and SetUCnNull pair for every one in the row class.
        ''' </summary>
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
        ''' Like every getter here, this returns the column object only. No row data is read or
        ''' exposed by calling it.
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

        ''' <summary>
        ''' InactiveColumn and DateInactiveColumn are separate columns. A row's value in one is read
        ''' and nulled independently of the other through the row helpers.
        ''' </summary>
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

        Public ReadOnly Property CollectionRepNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCollectionRepName
            End Get
        End Property

        Public ReadOnly Property RevenueItemColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRevenueItem
            End Get
        End Property

        Public ReadOnly Property MemberSinceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMemberSince
            End Get
        End Property

        Public ReadOnly Property SoldByNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSoldByName
            End Get
        End Property

        ''' <summary>
        ''' InvoiceAnchorMonthColumn and ProfileDuesAnchorMonthColumn are distinct columns with
        ''' their own fields and null helpers.
        ''' </summary>
        Public ReadOnly Property InvoiceAnchorMonthColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoiceAnchorMonth
            End Get
        End Property

        Public ReadOnly Property ProfileDuesAnchorMonthColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProfileDuesAnchorMonth
            End Get
        End Property

        ''' <summary>
        ''' Last of the column getters. A new column needs a field, a getter like this one and, if
        ''' it may be DBNull, an IsXNull and SetXNull pair in the row class.
        ''' </summary>
        Public ReadOnly Property PreferredBillingMethodColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPreferredBillingMethod
            End Get
        End Property

        ''' <summary>
        ''' Browsable(False) keeps Count out of a designer's property grid.
        ''' </summary>
        <Global.System.ComponentModel.Browsable(False)>
        Public ReadOnly Property Count() As Integer
            Get
                ' This is simply the number of rows in the Rows collection, so it is zero for an
                ' empty table. Deleted rows that have not yet been accepted are still counted.
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' As the Default property, Item lets callers write table(i) to get a typed row. With three
        ''' rows, indexes 0 to 2 are valid and table(3) throws IndexOutOfRangeException from the
        ''' Rows collection.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As _TableRow
            Get
                ' The cast assumes every row in Rows is a _TableRow. A row of any other DataRow
                ' type would raise InvalidCastException here.
                Return CType(Me.Rows(index), _TableRow)
            End Get
        End Property

        ''' <summary>
        ''' All four row events share one delegate type, so a single handler method can subscribe to
        ''' several of them and tell the cases apart through e.Action.
        ''' </summary>
        Public Event _TableRowChanging As _TableRowChangeEventHandler

        ''' <summary>
        ''' Handlers receive the typed row through e.Row, so they need no cast from DataRow.
        ''' </summary>
        Public Event _TableRowChanged As _TableRowChangeEventHandler

        ''' <summary>
        ''' Like the other three, this event declares only the handler signature. Subscribers attach
        ''' with AddHandler or WithEvents and receive a _TableRowChangeEvent.
        ''' </summary>
        Public Event _TableRowDeleting As _TableRowChangeEventHandler

        ''' <summary>
        ''' Handlers get the affected row in e.Row. For a deleted row, its current values cannot be
        ''' read, so read them with DataRowVersion.Original instead.
        ''' </summary>
        Public Event _TableRowDeleted As _TableRowChangeEventHandler
    End Class

    Partial Public Class _TableRow

        ''' <summary>
        ''' IsXNull calls DataRow.IsNull with the column reached through the row's table_Table
        ''' field. It returns True only when the stored value is DBNull, so a value of zero or False
        ''' counts as not null. Check it before reading any value that may hold DBNull.
        ''' </summary>
        Public Function IsInvoiceNumNull() As Boolean
            Return Me.IsNull(Me.table_Table.InvoiceNumColumn)
        End Function

        ''' <summary>
        ''' SetXNull writes Convert.DBNull, the same object as DBNull.Value, through the ordinary
        ''' row indexer. The usual rules apply: column change events fire, an Unchanged row becomes
        ''' Modified, and a column with AllowDBNull set to False can reject the value with
        ''' NoNullAllowedException.
        ''' </summary>
        Public Sub SetInvoiceNumNull()
            Me(Me.table_Table.InvoiceNumColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' A row created with NewRow starts every column at its DefaultValue, which is DBNull
        ''' unless the column sets another. So this returns True for such a row until BillToState is
        ''' assigned.
        ''' </summary>
        Public Function IsBillToStateNull() As Boolean
            Return Me.IsNull(Me.table_Table.BillToStateColumn)
        End Function

        ''' <summary>
        ''' After SetBillToStateNull, RejectChanges restores the value the row had when changes were
        ''' last accepted, while AcceptChanges makes DBNull the new original value.
        ''' </summary>
        Public Sub SetBillToStateNull()
            Me(Me.table_Table.BillToStateColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsBillToZipNull() As Boolean
            Return Me.IsNull(Me.table_Table.BillToZipColumn)
        End Function

        Public Sub SetBillToZipNull()
            Me(Me.table_Table.BillToZipColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsBillToZipExtNull() As Boolean
            Return Me.IsNull(Me.table_Table.BillToZipExtColumn)
        End Function

        Public Sub SetBillToZipExtNull()
            Me(Me.table_Table.BillToZipExtColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Guard reads with this check, as in If Not row.IsShipToNameNull() Then ..., so code only
        ''' reads the column's value when a non-DBNull value is present.
        ''' </summary>
        Public Function IsShipToNameNull() As Boolean
            Return Me.IsNull(Me.table_Table.ShipToNameColumn)
        End Function

        ''' <summary>
        ''' Inside BeginEdit, the DBNull goes into the row's proposed version. EndEdit commits it
        ''' and CancelEdit drops it, leaving the earlier value in place.
        ''' </summary>
        Public Sub SetShipToNameNull()
            Me(Me.table_Table.ShipToNameColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsShipToAddress1Null() As Boolean
            Return Me.IsNull(Me.table_Table.ShipToAddress1Column)
        End Function

        Public Sub SetShipToAddress1Null()
            Me(Me.table_Table.ShipToAddress1Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsShipToAddress2Null() As Boolean
            Return Me.IsNull(Me.table_Table.ShipToAddress2Column)
        End Function

        Public Sub SetShipToAddress2Null()
            Me(Me.table_Table.ShipToAddress2Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsShipToCityNull() As Boolean
            Return Me.IsNull(Me.table_Table.ShipToCityColumn)
        End Function

        Public Sub SetShipToCityNull()
            Me(Me.table_Table.ShipToCityColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsShipToStateNull() As Boolean
            Return Me.IsNull(Me.table_Table.ShipToStateColumn)
        End Function

        Public Sub SetShipToStateNull()
            Me(Me.table_Table.ShipToStateColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsShipToZipNull() As Boolean
            Return Me.IsNull(Me.table_Table.ShipToZipColumn)
        End Function

        Public Sub SetShipToZipNull()
            Me(Me.table_Table.ShipToZipColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsShipToZipExtNull() As Boolean
            Return Me.IsNull(Me.table_Table.ShipToZipExtColumn)
        End Function

        Public Sub SetShipToZipExtNull()
            Me(Me.table_Table.ShipToZipExtColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' The check reads the row's default version: the proposed value during an edit, otherwise
        ''' the current value.
        ''' </summary>
        Public Function IsDateDueNull() As Boolean
            Return Me.IsNull(Me.table_Table.DateDueColumn)
        End Function

        ''' <summary>
        ''' On a row that has not been added to the table yet, setting DBNull changes only that
        ''' row's value. Its state stays Detached until it is added.
        ''' </summary>
        Public Sub SetDateDueNull()
            Me(Me.table_Table.DateDueColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsTermsNull() As Boolean
            Return Me.IsNull(Me.table_Table.TermsColumn)
        End Function

        Public Sub SetTermsNull()
            Me(Me.table_Table.TermsColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsPONull() As Boolean
            Return Me.IsNull(Me.table_Table.POColumn)
        End Function

        Public Sub SetPONull()
            Me(Me.table_Table.POColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsRepNull() As Boolean
            Return Me.IsNull(Me.table_Table.RepColumn)
        End Function

        Public Sub SetRepNull()
            Me(Me.table_Table.RepColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsShipViaNull() As Boolean
            Return Me.IsNull(Me.table_Table.ShipViaColumn)
        End Function

        Public Sub SetShipViaNull()
            Me(Me.table_Table.ShipViaColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsDiscountTypeNull() As Boolean
            Return Me.IsNull(Me.table_Table.DiscountTypeColumn)
        End Function

        Public Sub SetDiscountTypeNull()
            Me(Me.table_Table.DiscountTypeColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Returns False for a stored value of zero; zero and DBNull are different states for this
        ''' column.
        ''' </summary>
        Public Function IsDiscountAmountNull() As Boolean
            Return Me.IsNull(Me.table_Table.DiscountAmountColumn)
        End Function

        ''' <summary>
        ''' Clears only DiscountAmount. Other columns in the row keep their values unless they are
        ''' set separately.
        ''' </summary>
        Public Sub SetDiscountAmountNull()
            Me(Me.table_Table.DiscountAmountColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsTaxTypeNull() As Boolean
            Return Me.IsNull(Me.table_Table.TaxTypeColumn)
        End Function

        Public Sub SetTaxTypeNull()
            Me(Me.table_Table.TaxTypeColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsTaxAmountNull() As Boolean
            Return Me.IsNull(Me.table_Table.TaxAmountColumn)
        End Function

        Public Sub SetTaxAmountNull()
            Me(Me.table_Table.TaxAmountColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsShippingCostNull() As Boolean
            Return Me.IsNull(Me.table_Table.ShippingCostColumn)
        End Function

        Public Sub SetShippingCostNull()
            Me(Me.table_Table.ShippingCostColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Use this before converting the column's value to a number. Converting DBNull with CDec
        ''' or CDbl throws InvalidCastException.
        ''' </summary>
        Public Function IsTotalCostNull() As Boolean
            Return Me.IsNull(Me.table_Table.TotalCostColumn)
        End Function

        ''' <summary>
        ''' A Sum over TotalCost through Compute skips rows where this helper has set DBNull, so the
        ''' total covers non-null rows only.
        ''' </summary>
        Public Sub SetTotalCostNull()
            Me(Me.table_Table.TotalCostColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsReferenceNumNull() As Boolean
            Return Me.IsNull(Me.table_Table.ReferenceNumColumn)
        End Function

        Public Sub SetReferenceNumNull()
            Me(Me.table_Table.ReferenceNumColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMemoNull() As Boolean
            Return Me.IsNull(Me.table_Table.MemoColumn)
        End Function

        Public Sub SetMemoNull()
            Me(Me.table_Table.MemoColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCustCommentsNull() As Boolean
            Return Me.IsNull(Me.table_Table.CustCommentsColumn)
        End Function

        Public Sub SetCustCommentsNull()
            Me(Me.table_Table.CustCommentsColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsDateCreatedNull() As Boolean
            Return Me.IsNull(Me.table_Table.DateCreatedColumn)
        End Function

        Public Sub SetDateCreatedNull()
            Me(Me.table_Table.DateCreatedColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsDateChangedNull() As Boolean
            Return Me.IsNull(Me.table_Table.DateChangedColumn)
        End Function

        Public Sub SetDateChangedNull()
            Me(Me.table_Table.DateChangedColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsChangedByNull() As Boolean
            Return Me.IsNull(Me.table_Table.ChangedByColumn)
        End Function

        Public Sub SetChangedByNull()
            Me(Me.table_Table.ChangedByColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Returns False for a stored False value; only DBNull counts as null here.
        ''' </summary>
        Public Function IsPostedNull() As Boolean
            Return Me.IsNull(Me.table_Table.PostedColumn)
        End Function

        ''' <summary>
        ''' Setting DBNull here through the indexer raises the table's ColumnChanging and
        ''' ColumnChanged events, the same as assigning any other value.
        ''' </summary>
        Public Sub SetPostedNull()
            Me(Me.table_Table.PostedColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsDatePostedNull() As Boolean
            Return Me.IsNull(Me.table_Table.DatePostedColumn)
        End Function

        Public Sub SetDatePostedNull()
            Me(Me.table_Table.DatePostedColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsBatch_CreationNull() As Boolean
            Return Me.IsNull(Me.table_Table.Batch_CreationColumn)
        End Function

        Public Sub SetBatch_CreationNull()
            Me(Me.table_Table.Batch_CreationColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsBatch_PostingNull() As Boolean
            Return Me.IsNull(Me.table_Table.Batch_PostingColumn)
        End Function

        Public Sub SetBatch_PostingNull()
            Me(Me.table_Table.Batch_PostingColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Checks ProfileId1, not ProfileID. The two columns have separate helpers and separate
        ''' stored values.
        ''' </summary>
        Public Function IsProfileId1Null() As Boolean
            Return Me.IsNull(Me.table_Table.ProfileId1Column)
        End Function

        ''' <summary>
        ''' Affects only the ProfileId1 value in this row. The ProfileID column is untouched.
        ''' </summary>
        Public Sub SetProfileId1Null()
            Me(Me.table_Table.ProfileId1Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsOrgIndNull() As Boolean
            Return Me.IsNull(Me.table_Table.OrgIndColumn)
        End Function

        Public Sub SetOrgIndNull()
            Me(Me.table_Table.OrgIndColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsOrgNameNull() As Boolean
            Return Me.IsNull(Me.table_Table.OrgNameColumn)
        End Function

        Public Sub SetOrgNameNull()
            Me(Me.table_Table.OrgNameColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsFirstNameNull() As Boolean
            Return Me.IsNull(Me.table_Table.FirstNameColumn)
        End Function

        Public Sub SetFirstNameNull()
            Me(Me.table_Table.FirstNameColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsLastNameNull() As Boolean
            Return Me.IsNull(Me.table_Table.LastNameColumn)
        End Function

        Public Sub SetLastNameNull()
            Me(Me.table_Table.LastNameColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMiNull() As Boolean
            Return Me.IsNull(Me.table_Table.MiColumn)
        End Function

        Public Sub SetMiNull()
            Me(Me.table_Table.MiColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsPrefixNull() As Boolean
            Return Me.IsNull(Me.table_Table.PrefixColumn)
        End Function

        Public Sub SetPrefixNull()
            Me(Me.table_Table.PrefixColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsSuffixNull() As Boolean
            Return Me.IsNull(Me.table_Table.SuffixColumn)
        End Function

        Public Sub SetSuffixNull()
            Me(Me.table_Table.SuffixColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsTitleNull() As Boolean
            Return Me.IsNull(Me.table_Table.TitleColumn)
        End Function

        Public Sub SetTitleNull()
            Me(Me.table_Table.TitleColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsDepartmentNull() As Boolean
            Return Me.IsNull(Me.table_Table.DepartmentColumn)
        End Function

        Public Sub SetDepartmentNull()
            Me(Me.table_Table.DepartmentColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Works like the other IsXNull checks: the column object comes from the row's table_Table
        ''' field, and DataRow.IsNull compares the stored value against DBNull.
        ''' </summary>
        Public Function IsAddressIdNull() As Boolean
            Return Me.IsNull(Me.table_Table.AddressIdColumn)
        End Function

        ''' <summary>
        ''' After this call, IsAddressIdNull on the same row returns True until a non-null value is
        ''' assigned again.
        ''' </summary>
        Public Sub SetAddressIdNull()
            Me(Me.table_Table.AddressIdColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsAddress1Null() As Boolean
            Return Me.IsNull(Me.table_Table.Address1Column)
        End Function

        Public Sub SetAddress1Null()
            Me(Me.table_Table.Address1Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsAddress2Null() As Boolean
            Return Me.IsNull(Me.table_Table.Address2Column)
        End Function

        Public Sub SetAddress2Null()
            Me(Me.table_Table.Address2Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCityNull() As Boolean
            Return Me.IsNull(Me.table_Table.CityColumn)
        End Function

        Public Sub SetCityNull()
            Me(Me.table_Table.CityColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsStateNull() As Boolean
            Return Me.IsNull(Me.table_Table.StateColumn)
        End Function

        Public Sub SetStateNull()
            Me(Me.table_Table.StateColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsZipNull() As Boolean
            Return Me.IsNull(Me.table_Table.ZipColumn)
        End Function

        Public Sub SetZipNull()
            Me(Me.table_Table.ZipColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsZipExtNull() As Boolean
            Return Me.IsNull(Me.table_Table.ZipExtColumn)
        End Function

        Public Sub SetZipExtNull()
            Me(Me.table_Table.ZipExtColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCountyNull() As Boolean
            Return Me.IsNull(Me.table_Table.CountyColumn)
        End Function

        Public Sub SetCountyNull()
            Me(Me.table_Table.CountyColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCountryNull() As Boolean
            Return Me.IsNull(Me.table_Table.CountryColumn)
        End Function

        Public Sub SetCountryNull()
            Me(Me.table_Table.CountryColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Each phone-related column has its own pair of helpers. Checking WorkPhone says nothing
        ''' about HomePhone, CellPhone, Ext or Fax in the same row.
        ''' </summary>
        Public Function IsWorkPhoneNull() As Boolean
            Return Me.IsNull(Me.table_Table.WorkPhoneColumn)
        End Function

        Public Sub SetWorkPhoneNull()
            Me(Me.table_Table.WorkPhoneColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Returns True only when PhoneDefault holds DBNull in the row's default version.
        ''' </summary>
        Public Function IsPhoneDefaultNull() As Boolean
            Return Me.IsNull(Me.table_Table.PhoneDefaultColumn)
        End Function

        Public Sub SetPhoneDefaultNull()
            Me(Me.table_Table.PhoneDefaultColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsHomePhoneNull() As Boolean
            Return Me.IsNull(Me.table_Table.HomePhoneColumn)
        End Function

        Public Sub SetHomePhoneNull()
            Me(Me.table_Table.HomePhoneColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCellPhoneNull() As Boolean
            Return Me.IsNull(Me.table_Table.CellPhoneColumn)
        End Function

        Public Sub SetCellPhoneNull()
            Me(Me.table_Table.CellPhoneColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsExtNull() As Boolean
            Return Me.IsNull(Me.table_Table.ExtColumn)
        End Function

        Public Sub SetExtNull()
            Me(Me.table_Table.ExtColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsFaxNull() As Boolean
            Return Me.IsNull(Me.table_Table.FaxColumn)
        End Function

        Public Sub SetFaxNull()
            Me(Me.table_Table.FaxColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsEmailNull() As Boolean
            Return Me.IsNull(Me.table_Table.EmailColumn)
        End Function

        Public Sub SetEmailNull()
            Me(Me.table_Table.EmailColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsWebsiteNull() As Boolean
            Return Me.IsNull(Me.table_Table.WebsiteColumn)
        End Function

        Public Sub SetWebsiteNull()
            Me(Me.table_Table.WebsiteColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Returns False for a stored False value; only DBNull counts as null.
        ''' </summary>
        Public Function IsMemberNull() As Boolean
            Return Me.IsNull(Me.table_Table.MemberColumn)
        End Function

        Public Sub SetMemberNull()
            Me(Me.table_Table.MemberColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsProspectNull() As Boolean
            Return Me.IsNull(Me.table_Table.ProspectColumn)
        End Function

        Public Sub SetProspectNull()
            Me(Me.table_Table.ProspectColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsEmployeeNull() As Boolean
            Return Me.IsNull(Me.table_Table.EmployeeColumn)
        End Function

        Public Sub SetEmployeeNull()
            Me(Me.table_Table.EmployeeColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsVendorNull() As Boolean
            Return Me.IsNull(Me.table_Table.VendorColumn)
        End Function

        Public Sub SetVendorNull()
            Me(Me.table_Table.VendorColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsReportNameNull() As Boolean
            Return Me.IsNull(Me.table_Table.ReportNameColumn)
        End Function

        Public Sub SetReportNameNull()
            Me(Me.table_Table.ReportNameColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsBusinessTypeNull() As Boolean
            Return Me.IsNull(Me.table_Table.BusinessTypeColumn)
        End Function

        Public Sub SetBusinessTypeNull()
            Me(Me.table_Table.BusinessTypeColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Same pattern as the other checks, applied to the column returned by ASFColumn.
        ''' </summary>
        Public Function IsASFNull() As Boolean
            Return Me.IsNull(Me.table_Table.ASFColumn)
        End Function

        Public Sub SetASFNull()
            Me(Me.table_Table.ASFColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsEmployeesFTNull() As Boolean
            Return Me.IsNull(Me.table_Table.EmployeesFTColumn)
        End Function

        Public Sub SetEmployeesFTNull()
            Me(Me.table_Table.EmployeesFTColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsEmployeesPTNull() As Boolean
            Return Me.IsNull(Me.table_Table.EmployeesPTColumn)
        End Function

        Public Sub SetEmployeesPTNull()
            Me(Me.table_Table.EmployeesPTColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Guard numeric or text conversion of this column's value with this check, since
        ''' converting DBNull throws.
        ''' </summary>
        Public Function IsNAICSCodeNull() As Boolean
            Return Me.IsNull(Me.table_Table.NAICSCodeColumn)
        End Function

        Public Sub SetNAICSCodeNull()
            Me(Me.table_Table.NAICSCodeColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsSicCodeNull() As Boolean
            Return Me.IsNull(Me.table_Table.SicCodeColumn)
        End Function

        Public Sub SetSicCodeNull()
            Me(Me.table_Table.SicCodeColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsReferredbyNull() As Boolean
            Return Me.IsNull(Me.table_Table.ReferredbyColumn)
        End Function

        Public Sub SetReferredbyNull()
            Me(Me.table_Table.ReferredbyColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsSalFormalNull() As Boolean
            Return Me.IsNull(Me.table_Table.SalFormalColumn)
        End Function

        Public Sub SetSalFormalNull()
            Me(Me.table_Table.SalFormalColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsSalInformalNull() As Boolean
            Return Me.IsNull(Me.table_Table.SalInformalColumn)
        End Function

        Public Sub SetSalInformalNull()
            Me(Me.table_Table.SalInformalColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsSalMailLabelNull() As Boolean
            Return Me.IsNull(Me.table_Table.SalMailLabelColumn)
        End Function

        Public Sub SetSalMailLabelNull()
            Me(Me.table_Table.SalMailLabelColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsSal4Null() As Boolean
            Return Me.IsNull(Me.table_Table.Sal4Column)
        End Function

        Public Sub SetSal4Null()
            Me(Me.table_Table.Sal4Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsSal5Null() As Boolean
            Return Me.IsNull(Me.table_Table.Sal5Column)
        End Function

        Public Sub SetSal5Null()
            Me(Me.table_Table.Sal5Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsSal6Null() As Boolean
            Return Me.IsNull(Me.table_Table.Sal6Column)
        End Function

        Public Sub SetSal6Null()
            Me(Me.table_Table.Sal6Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsGenderNull() As Boolean
            Return Me.IsNull(Me.table_Table.GenderColumn)
        End Function

        Public Sub SetGenderNull()
            Me(Me.table_Table.GenderColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Answers only whether the value is DBNull; it does not read, format or return the value
        ''' itself.
        ''' </summary>
        Public Function IsSSNNull() As Boolean
            Return Me.IsNull(Me.table_Table.SSNColumn)
        End Function

        Public Sub SetSSNNull()
            Me(Me.table_Table.SSNColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsTaxIDNull() As Boolean
            Return Me.IsNull(Me.table_Table.TaxIDColumn)
        End Function

        Public Sub SetTaxIDNull()
            Me(Me.table_Table.TaxIDColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsBirthDateNull() As Boolean
            Return Me.IsNull(Me.table_Table.BirthDateColumn)
        End Function

        Public Sub SetBirthDateNull()
            Me(Me.table_Table.BirthDateColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Checks DateCreated1, a column separate from DateCreated with its own helper pair.
        ''' </summary>
        Public Function IsDateCreated1Null() As Boolean
            Return Me.IsNull(Me.table_Table.DateCreated1Column)
        End Function

        Public Sub SetDateCreated1Null()
            Me(Me.table_Table.DateCreated1Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsDateChanged1Null() As Boolean
            Return Me.IsNull(Me.table_Table.DateChanged1Column)
        End Function

        Public Sub SetDateChanged1Null()
            Me(Me.table_Table.DateChanged1Column) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' UC1 through UC10 each have a matching Is and Set pair. Each pair reads or writes only
        ''' its own column.
        ''' </summary>
        Public Function IsUC1Null() As Boolean
            Return Me.IsNull(Me.table_Table.UC1Column)
        End Function

        Public Sub SetUC1Null()
            Me(Me.table_Table.UC1Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsUC2Null() As Boolean
            Return Me.IsNull(Me.table_Table.UC2Column)
        End Function

        Public Sub SetUC2Null()
            Me(Me.table_Table.UC2Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsUC3Null() As Boolean
            Return Me.IsNull(Me.table_Table.UC3Column)
        End Function

        Public Sub SetUC3Null()
            Me(Me.table_Table.UC3Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsUC4Null() As Boolean
            Return Me.IsNull(Me.table_Table.UC4Column)
        End Function

        Public Sub SetUC4Null()
            Me(Me.table_Table.UC4Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsUC5Null() As Boolean
            Return Me.IsNull(Me.table_Table.UC5Column)
        End Function

        Public Sub SetUC5Null()
            Me(Me.table_Table.UC5Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsUC6Null() As Boolean
            Return Me.IsNull(Me.table_Table.UC6Column)
        End Function

        Public Sub SetUC6Null()
            Me(Me.table_Table.UC6Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsUC7Null() As Boolean
            Return Me.IsNull(Me.table_Table.UC7Column)
        End Function

        Public Sub SetUC7Null()
            Me(Me.table_Table.UC7Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsUC8Null() As Boolean
            Return Me.IsNull(Me.table_Table.UC8Column)
        End Function

        Public Sub SetUC8Null()
            Me(Me.table_Table.UC8Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsUC9Null() As Boolean
            Return Me.IsNull(Me.table_Table.UC9Column)
        End Function

        Public Sub SetUC9Null()
            Me(Me.table_Table.UC9Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsUC10Null() As Boolean
            Return Me.IsNull(Me.table_Table.UC10Column)
        End Function

        ''' <summary>
        ''' The last of the UC pairs. It writes DBNull into UC10 through the row indexer, with the
        ''' same event and row-state effects as the other setters.
        ''' </summary>
        Public Sub SetUC10Null()
            Me(Me.table_Table.UC10Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsUserNameNull() As Boolean
            Return Me.IsNull(Me.table_Table.UserNameColumn)
        End Function

        Public Sub SetUserNameNull()
            Me(Me.table_Table.UserNameColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Reports only whether the column holds DBNull, never the stored value.
        ''' </summary>
        Public Function IsPasswordNull() As Boolean
            Return Me.IsNull(Me.table_Table.PasswordColumn)
        End Function

        Public Sub SetPasswordNull()
            Me(Me.table_Table.PasswordColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsPreferedContactNull() As Boolean
            Return Me.IsNull(Me.table_Table.PreferedContactColumn)
        End Function

        Public Sub SetPreferedContactNull()
            Me(Me.table_Table.PreferedContactColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Returns False for a stored False value; only DBNull is null.
        ''' </summary>
        Public Function IsInactiveNull() As Boolean
            Return Me.IsNull(Me.table_Table.InactiveColumn)
        End Function

        Public Sub SetInactiveNull()
            Me(Me.table_Table.InactiveColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsDateInactiveNull() As Boolean
            Return Me.IsNull(Me.table_Table.DateInactiveColumn)
        End Function

        ''' <summary>
        ''' Nulls DateInactive alone. The Inactive column in the same row keeps its value.
        ''' </summary>
        Public Sub SetDateInactiveNull()
            Me(Me.table_Table.DateInactiveColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCustStatusNull() As Boolean
            Return Me.IsNull(Me.table_Table.CustStatusColumn)
        End Function

        Public Sub SetCustStatusNull()
            Me(Me.table_Table.CustStatusColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsSoldByNull() As Boolean
            Return Me.IsNull(Me.table_Table.SoldByColumn)
        End Function

        Public Sub SetSoldByNull()
            Me(Me.table_Table.SoldByColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsAssignedToNull() As Boolean
            Return Me.IsNull(Me.table_Table.AssignedToColumn)
        End Function

        Public Sub SetAssignedToNull()
            Me(Me.table_Table.AssignedToColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Returns True only for DBNull; a stored False counts as not null.
        ''' </summary>
        Public Function IsBillManuallyNull() As Boolean
            Return Me.IsNull(Me.table_Table.BillManuallyColumn)
        End Function

        Public Sub SetBillManuallyNull()
            Me(Me.table_Table.BillManuallyColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsPreferredPaymentMethodNull() As Boolean
            Return Me.IsNull(Me.table_Table.PreferredPaymentMethodColumn)
        End Function

        Public Sub SetPreferredPaymentMethodNull()
            Me(Me.table_Table.PreferredPaymentMethodColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCreditRatingNull() As Boolean
            Return Me.IsNull(Me.table_Table.CreditRatingColumn)
        End Function

        Public Sub SetCreditRatingNull()
            Me(Me.table_Table.CreditRatingColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsDBANull() As Boolean
            Return Me.IsNull(Me.table_Table.DBAColumn)
        End Function

        Public Sub SetDBANull()
            Me(Me.table_Table.DBAColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCollectionRepNameNull() As Boolean
            Return Me.IsNull(Me.table_Table.CollectionRepNameColumn)
        End Function

        Public Sub SetCollectionRepNameNull()
            Me(Me.table_Table.CollectionRepNameColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsRevenueItemNull() As Boolean
            Return Me.IsNull(Me.table_Table.RevenueItemColumn)
        End Function

        Public Sub SetRevenueItemNull()
            Me(Me.table_Table.RevenueItemColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Check this before converting the column's value to a date. Converting DBNull with CDate
        ''' throws InvalidCastException.
        ''' </summary>
        Public Function IsMemberSinceNull() As Boolean
            Return Me.IsNull(Me.table_Table.MemberSinceColumn)
        End Function

        Public Sub SetMemberSinceNull()
            Me(Me.table_Table.MemberSinceColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsSoldByNameNull() As Boolean
            Return Me.IsNull(Me.table_Table.SoldByNameColumn)
        End Function

        Public Sub SetSoldByNameNull()
            Me(Me.table_Table.SoldByNameColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Applies DataRow.IsNull to the column returned by InvoiceAnchorMonthColumn.
        ''' </summary>
        Public Function IsInvoiceAnchorMonthNull() As Boolean
            Return Me.IsNull(Me.table_Table.InvoiceAnchorMonthColumn)
        End Function

        Public Sub SetInvoiceAnchorMonthNull()
            Me(Me.table_Table.InvoiceAnchorMonthColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsProfileDuesAnchorMonthNull() As Boolean
            Return Me.IsNull(Me.table_Table.ProfileDuesAnchorMonthColumn)
        End Function

        Public Sub SetProfileDuesAnchorMonthNull()
            Me(Me.table_Table.ProfileDuesAnchorMonthColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' The last IsXNull check. Every check in this class follows the same pattern: the column
        ''' comes from the row's table_Table field, and DataRow.IsNull tests the value against
        ''' DBNull.
        ''' </summary>
        Public Function IsPreferredBillingMethodNull() As Boolean
            Return Me.IsNull(Me.table_Table.PreferredBillingMethodColumn)
        End Function

        ''' <summary>
        ''' The last SetXNull helper. Like the rest, it writes DBNull through the row indexer, so
        ''' the row state, events and the AllowDBNull check behave as for any assignment.
        ''' </summary>
        Public Sub SetPreferredBillingMethodNull()
            Me(Me.table_Table.PreferredBillingMethodColumn) = Global.System.Convert.DBNull
        End Sub
    End Class

    ''' <summary>
    ''' The signature shared by all four row events of _TableDataTable. It carries the sender and a
    ''' typed argument, so handlers reach the _TableRow without casting.
    ''' </summary>
    Public Delegate Sub _TableRowChangeEventHandler(ByVal sender As Object, ByVal e As _TableRowChangeEvent)

    ''' <summary>
    ''' Holds the row and the action for a row event. Both values are fixed when the object is
    ''' constructed and exposed through read-only properties only.
    ''' </summary>
    Public Class _TableRowChangeEvent
        Inherits Global.System.EventArgs

        ''' <summary>
        ''' The row the event concerns, stored as given. The constructor does not check it, so it is
        ''' Nothing if the creator passed Nothing.
        ''' </summary>
        Private eventRow As _TableRow
        ''' <summary>
        ''' The DataRowAction for the event, such as Add, Change or Delete. Handlers shared between
        ''' events switch on it.
        ''' </summary>
        Private eventAction As Global.System.Data.DataRowAction

        ''' <summary>
        ''' Stores both arguments as given, with no validation. Nothing can change them after
        ''' construction.
        ''' </summary>
        Public Sub New(ByVal row As _TableRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        ''' <summary>
        ''' The typed row passed to the constructor. Handlers can read and write columns through it
        ''' without a cast.
        ''' </summary>
        Public ReadOnly Property Row() As _TableRow
            Get
                Return Me.eventRow
            End Get
        End Property

        ''' <summary>
        ''' The action passed to the constructor. One handler attached to several events can compare
        ''' it with DataRowAction values to decide what to do.
        ''' </summary>
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
