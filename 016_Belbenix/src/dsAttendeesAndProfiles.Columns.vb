' Completes the typed DataSet dsAttendeesAndProfiles where no piece holds it: the DataSet's constructor, tables and InitVars,
' the tables' column fields, XColumn properties, row events and plumbing, the rows' constructors and typed
' properties, and the row-event delegates and argument classes. The columns are those that the pieces name.
Partial Public Class dsAttendeesAndProfiles

    ''' <summary>
    ''' Backing field for CommitteeMeetingAttendee. InitClass creates it, and InitVars rebinds it on
    ''' a cloned DataSet.
    ''' </summary>
    Private tableCommitteeMeetingAttendee As CommitteeMeetingAttendeeDataTable

    ''' <summary>
    ''' BeginInit and EndInit bracket InitClass, so the DataSet treats the whole setup as one
    ''' initialization and finishes any deferred initialization work once, at EndInit.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.BeginInit()
        Me.InitClass()
        Me.EndInit()
    End Sub

    ''' <summary>
    ''' The empty prefix and the namespace apply when the DataSet is written to or read from XML.
    ''' The table is created and added last, after the DataSet-level settings.
    ''' </summary>
    Private Sub InitClass()
        Me.DataSetName = "dsAttendeesAndProfiles"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dsAttendeesAndProfiles.xsd"
        ' With constraints enforced, a row that breaks a unique or key constraint is rejected with
        ' an exception as soon as it is added or changed, rather than at a later check.
        Me.EnforceConstraints = True
        Me.tableCommitteeMeetingAttendee = New CommitteeMeetingAttendeeDataTable()
        MyBase.Tables.Add(Me.tableCommitteeMeetingAttendee)
    End Sub

    ''' <summary>
    ''' Hidden from the property grid. Content visibility tells the designer to serialize the
    ''' table's contents.
    ''' </summary>
    <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property CommitteeMeetingAttendee() As CommitteeMeetingAttendeeDataTable
        Get
            Return Me.tableCommitteeMeetingAttendee
        End Get
    End Property

    ''' <summary>
    ''' MyBase.Clone copies the schema. InitVars then rebinds the DataSet's table field and, through
    ''' it, the table's column fields, so the clone's properties refer to the clone's own table and
    ''' columns.
    ''' </summary>
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As dsAttendeesAndProfiles = CType(MyBase.Clone, dsAttendeesAndProfiles)
        cln.InitVars()
        Return cln
    End Function

    ''' <summary>
    ''' Resolves the table by the name "CommitteeMeetingAttendee", which must match the TableName
    ''' set in the table's constructor.
    ''' </summary>
    Friend Sub InitVars()
        Me.tableCommitteeMeetingAttendee = CType(MyBase.Tables("CommitteeMeetingAttendee"), CommitteeMeetingAttendeeDataTable)
        ' Not binds more loosely than Is, so this tests that the table was found. When it wasn't,
        ' the field stays Nothing and no column fields are rebound.
        If (Not (Me.tableCommitteeMeetingAttendee) Is Nothing) Then
            Me.tableCommitteeMeetingAttendee.InitVars()
        End If
    End Sub

    Partial Public Class CommitteeMeetingAttendeeDataTable
        ''' <summary>
        ''' Cached column references, one per column. Each holds whatever was last assigned to it,
        ''' for example by InitVars, and is only valid for the table whose Columns it was read from.
        ''' </summary>
        Private columnAttendeeID As Global.System.Data.DataColumn
        Private columnMeetingID As Global.System.Data.DataColumn
        Private columnProfileID As Global.System.Data.DataColumn
        Private columnDateCreated As Global.System.Data.DataColumn
        Private columnDateChanged As Global.System.Data.DataColumn
        Private columnChangedBy As Global.System.Data.DataColumn
        Private columnExpr1 As Global.System.Data.DataColumn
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
        Private columnSoldBy As Global.System.Data.DataColumn
        Private columnAssignedTo As Global.System.Data.DataColumn
        Private columnBillManually As Global.System.Data.DataColumn
        Private columnPreferredPaymentMethod As Global.System.Data.DataColumn
        Private columnCreditRating As Global.System.Data.DataColumn
        Private columnDBA As Global.System.Data.DataColumn

        ''' <summary>
        ''' TableName is set before BeginInit, InitClass and EndInit run, so everything done during
        ''' initialization already sees the final name.
        ''' </summary>
        Public Sub New()
            MyBase.New()
            Me.TableName = "CommitteeMeetingAttendee"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        ''' <summary>
        ''' Re-reads every column by name from this table's Columns. DataColumnCollection returns
        ''' Nothing for an unknown name, so a renamed column leaves its field Nothing; the failure
        ''' only shows later, at the first accessor that uses that field.
        ''' </summary>
        Friend Sub InitVars()
            ' AttendeeID and Expr1 are the pair that FindByAttendeeIDExpr1 passes to Rows.Find, in
            ' that order.
            Me.columnAttendeeID = MyBase.Columns("AttendeeID")
            Me.columnMeetingID = MyBase.Columns("MeetingID")
            Me.columnProfileID = MyBase.Columns("ProfileID")
            Me.columnDateCreated = MyBase.Columns("DateCreated")
            Me.columnDateChanged = MyBase.Columns("DateChanged")
            Me.columnChangedBy = MyBase.Columns("ChangedBy")
            ' Expr1 is bound by its own name. Expr2 and Expr3 are separate columns, bound further
            ' down.
            Me.columnExpr1 = MyBase.Columns("Expr1")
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
            Me.columnCustStatus = MyBase.Columns("CustStatus")
            Me.columnSoldBy = MyBase.Columns("SoldBy")
            Me.columnAssignedTo = MyBase.Columns("AssignedTo")
            Me.columnBillManually = MyBase.Columns("BillManually")
            Me.columnPreferredPaymentMethod = MyBase.Columns("PreferredPaymentMethod")
            Me.columnCreditRating = MyBase.Columns("CreditRating")
            ' Every field declared above has a line in this method. A new column therefore needs a
            ' field, a line here and an XColumn property, or its property returns Nothing.
            Me.columnDBA = MyBase.Columns("DBA")
        End Sub

        ''' <summary>
        ''' Returns the cached field instead of searching Columns. It is Nothing until the field has
        ''' been assigned, and after a clone it is correct only once InitVars has run.
        ''' </summary>
        Public ReadOnly Property AttendeeIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAttendeeID
            End Get
        End Property

        Public ReadOnly Property MeetingIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMeetingID
            End Get
        End Property

        Public ReadOnly Property ProfileIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProfileID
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

        ''' <summary>
        ''' The second key column that FindByAttendeeIDExpr1 relies on; its key value is passed as
        ''' an Integer.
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

        ''' <summary>
        ''' Same value as Rows.Count, hidden from the property grid.
        ''' </summary>
        <Global.System.ComponentModel.Browsable(False)>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Zero-based cast of Rows(index). With 4 rows, indices 0 to 3 are valid and 4 throws from
        ''' Rows.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As CommitteeMeetingAttendeeRow
            Get
                Return CType(Me.Rows(index), CommitteeMeetingAttendeeRow)
            End Get
        End Property

        ''' <summary>
        ''' One of four typed row events. Each handler receives a
        ''' CommitteeMeetingAttendeeRowChangeEvent holding the row and its action.
        ''' </summary>
        Public Event CommitteeMeetingAttendeeRowChanging As CommitteeMeetingAttendeeRowChangeEventHandler

        Public Event CommitteeMeetingAttendeeRowChanged As CommitteeMeetingAttendeeRowChangeEventHandler

        Public Event CommitteeMeetingAttendeeRowDeleting As CommitteeMeetingAttendeeRowChangeEventHandler

        Public Event CommitteeMeetingAttendeeRowDeleted As CommitteeMeetingAttendeeRowChangeEventHandler

        ''' <summary>
        ''' The row must be detached and created for this table. A row that already belongs to a
        ''' table makes Rows.Add throw, and with EnforceConstraints on, a duplicate key is rejected.
        ''' </summary>
        Public Overloads Sub AddCommitteeMeetingAttendeeRow(ByVal row As CommitteeMeetingAttendeeRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Rows.Find needs a primary key on the table, made of AttendeeID and then Expr1 in that
        ''' order; with no key it throws MissingPrimaryKeyException. FindByAttendeeIDExpr1(12, 3)
        ''' returns the row whose key is {12, 3}, or Nothing when no row matches.
        ''' </summary>
        Public Function FindByAttendeeIDExpr1(ByVal AttendeeID As Integer, ByVal Expr1 As Integer) As CommitteeMeetingAttendeeRow
            Return CType(Me.Rows.Find(New Object() {AttendeeID, Expr1}), CommitteeMeetingAttendeeRow)
        End Function

        ''' <summary>
        ''' MyBase.Clone copies the schema into an instance obtained from CreateInstance. InitVars
        ''' then points the column fields at the clone's own columns, so the clone's XColumn
        ''' properties don't return columns that belong to a different table.
        ''' </summary>
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As CommitteeMeetingAttendeeDataTable = CType(MyBase.Clone, CommitteeMeetingAttendeeDataTable)
            cln.InitVars()
            Return cln
        End Function

        ''' <summary>
        ''' Lets the base class's copy operations create this same typed table rather than a plain
        ''' DataTable.
        ''' </summary>
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New CommitteeMeetingAttendeeDataTable()
        End Function
    End Class

    Partial Public Class CommitteeMeetingAttendeeRow

        ''' <summary>
        ''' Each IsXNull and SetXNull pair works through the row's table reference and that table's
        ''' cached column. If InitVars left a column field Nothing, these calls fail instead of
        ''' reporting a null.
        ''' </summary>
        Public Function IsAttendeeIDNull() As Boolean
            Return Me.IsNull(Me.tableCommitteeMeetingAttendee.AttendeeIDColumn)
        End Function

        ''' <summary>
        ''' If AttendeeID is part of the primary key, as FindByAttendeeIDExpr1 assumes, key columns
        ''' do not allow DBNull, and this assignment can be refused with NoNullAllowedException.
        ''' </summary>
        Public Sub SetAttendeeIDNull()
            Me(Me.tableCommitteeMeetingAttendee.AttendeeIDColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Expr1 is the other key part, so the rule for SetAttendeeIDNull applies here as well.
        ''' </summary>
        Public Function IsExpr1Null() As Boolean
            Return Me.IsNull(Me.tableCommitteeMeetingAttendee.Expr1Column)
        End Function

        ''' <summary>
        ''' The same key rule applies here as for SetAttendeeIDNull: storing DBNull in a key column
        ''' can be refused.
        ''' </summary>
        Public Sub SetExpr1Null()
            Me(Me.tableCommitteeMeetingAttendee.Expr1Column) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Writes DBNull to Prefix. An attached row that was Unchanged becomes Modified, and
        ''' RejectChanges restores the original value.
        ''' </summary>
        Public Sub SetPrefixNull()
            Me(Me.tableCommitteeMeetingAttendee.PrefixColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' IsNull reads the row's default version, which is the Proposed value during BeginEdit and
        ''' the Current value otherwise.
        ''' </summary>
        Public Function IsSuffixNull() As Boolean
            Return Me.IsNull(Me.tableCommitteeMeetingAttendee.SuffixColumn)
        End Function

        ''' <summary>
        ''' Inside BeginEdit the DBNull is only proposed: EndEdit commits it and CancelEdit restores
        ''' the previous value.
        ''' </summary>
        Public Sub SetSuffixNull()
            Me(Me.tableCommitteeMeetingAttendee.SuffixColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' On a row in the Deleted state this check throws, because the Current version can no
        ''' longer be read.
        ''' </summary>
        Public Function IsTitleNull() As Boolean
            Return Me.IsNull(Me.tableCommitteeMeetingAttendee.TitleColumn)
        End Function

        Public Sub SetTitleNull()
            Me(Me.tableCommitteeMeetingAttendee.TitleColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Each check covers one column. Address1 and Address2 are tested separately, and one being
        ''' DBNull says nothing about the other.
        ''' </summary>
        Public Function IsAddress1Null() As Boolean
            Return Me.IsNull(Me.tableCommitteeMeetingAttendee.Address1Column)
        End Function

        ''' <summary>
        ''' Like any column assignment, storing DBNull raises the table's row changing and changed
        ''' events.
        ''' </summary>
        Public Sub SetAddress1Null()
            Me(Me.tableCommitteeMeetingAttendee.Address1Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsAddress2Null() As Boolean
            Return Me.IsNull(Me.tableCommitteeMeetingAttendee.Address2Column)
        End Function

        Public Sub SetAddress2Null()
            Me(Me.tableCommitteeMeetingAttendee.Address2Column) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Test this before reading City through a typed cast, since a DBNull value can't be cast
        ''' to a non-object type.
        ''' </summary>
        Public Function IsCityNull() As Boolean
            Return Me.IsNull(Me.tableCommitteeMeetingAttendee.CityColumn)
        End Function

        Public Sub SetCityNull()
            Me(Me.tableCommitteeMeetingAttendee.CityColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsStateNull() As Boolean
            Return Me.IsNull(Me.tableCommitteeMeetingAttendee.StateColumn)
        End Function

        Public Sub SetStateNull()
            Me(Me.tableCommitteeMeetingAttendee.StateColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Zip and ZipExt are separate columns with separate null checks; a row can hold one
        ''' without the other.
        ''' </summary>
        Public Function IsZipNull() As Boolean
            Return Me.IsNull(Me.tableCommitteeMeetingAttendee.ZipColumn)
        End Function

        Public Sub SetZipNull()
            Me(Me.tableCommitteeMeetingAttendee.ZipColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsZipExtNull() As Boolean
            Return Me.IsNull(Me.tableCommitteeMeetingAttendee.ZipExtColumn)
        End Function

        Public Sub SetZipExtNull()
            Me(Me.tableCommitteeMeetingAttendee.ZipExtColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCountyNull() As Boolean
            Return Me.IsNull(Me.tableCommitteeMeetingAttendee.CountyColumn)
        End Function

        Public Sub SetCountyNull()
            Me(Me.tableCommitteeMeetingAttendee.CountyColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCountryNull() As Boolean
            Return Me.IsNull(Me.tableCommitteeMeetingAttendee.CountryColumn)
        End Function

        Public Sub SetCountryNull()
            Me(Me.tableCommitteeMeetingAttendee.CountryColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' WorkPhone, HomePhone, CellPhone, Ext and Fax each have their own pair. PhoneDefault is
        ''' checked separately from the numbers themselves.
        ''' </summary>
        Public Function IsWorkPhoneNull() As Boolean
            Return Me.IsNull(Me.tableCommitteeMeetingAttendee.WorkPhoneColumn)
        End Function

        Public Sub SetWorkPhoneNull()
            Me(Me.tableCommitteeMeetingAttendee.WorkPhoneColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsPhoneDefaultNull() As Boolean
            Return Me.IsNull(Me.tableCommitteeMeetingAttendee.PhoneDefaultColumn)
        End Function

        Public Sub SetPhoneDefaultNull()
            Me(Me.tableCommitteeMeetingAttendee.PhoneDefaultColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsHomePhoneNull() As Boolean
            Return Me.IsNull(Me.tableCommitteeMeetingAttendee.HomePhoneColumn)
        End Function

        Public Sub SetHomePhoneNull()
            Me(Me.tableCommitteeMeetingAttendee.HomePhoneColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCellPhoneNull() As Boolean
            Return Me.IsNull(Me.tableCommitteeMeetingAttendee.CellPhoneColumn)
        End Function

        Public Sub SetCellPhoneNull()
            Me(Me.tableCommitteeMeetingAttendee.CellPhoneColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsExtNull() As Boolean
            Return Me.IsNull(Me.tableCommitteeMeetingAttendee.ExtColumn)
        End Function

        Public Sub SetExtNull()
            Me(Me.tableCommitteeMeetingAttendee.ExtColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsFaxNull() As Boolean
            Return Me.IsNull(Me.tableCommitteeMeetingAttendee.FaxColumn)
        End Function

        Public Sub SetFaxNull()
            Me(Me.tableCommitteeMeetingAttendee.FaxColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsEmailNull() As Boolean
            Return Me.IsNull(Me.tableCommitteeMeetingAttendee.EmailColumn)
        End Function

        Public Sub SetEmailNull()
            Me(Me.tableCommitteeMeetingAttendee.EmailColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsWebsiteNull() As Boolean
            Return Me.IsNull(Me.tableCommitteeMeetingAttendee.WebsiteColumn)
        End Function

        Public Sub SetWebsiteNull()
            Me(Me.tableCommitteeMeetingAttendee.WebsiteColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Member, Prospect, Employee and Vendor are tested one by one; DBNull in one leaves the
        ''' others as they are.
        ''' </summary>
        Public Function IsMemberNull() As Boolean
            Return Me.IsNull(Me.tableCommitteeMeetingAttendee.MemberColumn)
        End Function

        Public Sub SetMemberNull()
            Me(Me.tableCommitteeMeetingAttendee.MemberColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsProspectNull() As Boolean
            Return Me.IsNull(Me.tableCommitteeMeetingAttendee.ProspectColumn)
        End Function

        Public Sub SetProspectNull()
            Me(Me.tableCommitteeMeetingAttendee.ProspectColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsEmployeeNull() As Boolean
            Return Me.IsNull(Me.tableCommitteeMeetingAttendee.EmployeeColumn)
        End Function

        Public Sub SetEmployeeNull()
            Me(Me.tableCommitteeMeetingAttendee.EmployeeColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsVendorNull() As Boolean
            Return Me.IsNull(Me.tableCommitteeMeetingAttendee.VendorColumn)
        End Function

        Public Sub SetVendorNull()
            Me(Me.tableCommitteeMeetingAttendee.VendorColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsReportNameNull() As Boolean
            Return Me.IsNull(Me.tableCommitteeMeetingAttendee.ReportNameColumn)
        End Function

        Public Sub SetReportNameNull()
            Me(Me.tableCommitteeMeetingAttendee.ReportNameColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Returns True only for DBNull. An empty string or zero stored in the column counts as a
        ''' value.
        ''' </summary>
        Public Function IsASFNull() As Boolean
            Return Me.IsNull(Me.tableCommitteeMeetingAttendee.ASFColumn)
        End Function

        Public Sub SetASFNull()
            Me(Me.tableCommitteeMeetingAttendee.ASFColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' EmployeesFT and EmployeesPT are independent columns; nulling one keeps the other.
        ''' </summary>
        Public Function IsEmployeesFTNull() As Boolean
            Return Me.IsNull(Me.tableCommitteeMeetingAttendee.EmployeesFTColumn)
        End Function

        Public Sub SetEmployeesFTNull()
            Me(Me.tableCommitteeMeetingAttendee.EmployeesFTColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsEmployeesPTNull() As Boolean
            Return Me.IsNull(Me.tableCommitteeMeetingAttendee.EmployeesPTColumn)
        End Function

        Public Sub SetEmployeesPTNull()
            Me(Me.tableCommitteeMeetingAttendee.EmployeesPTColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsNAICSCodeNull() As Boolean
            Return Me.IsNull(Me.tableCommitteeMeetingAttendee.NAICSCodeColumn)
        End Function

        Public Sub SetNAICSCodeNull()
            Me(Me.tableCommitteeMeetingAttendee.NAICSCodeColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsSicCodeNull() As Boolean
            Return Me.IsNull(Me.tableCommitteeMeetingAttendee.SicCodeColumn)
        End Function

        Public Sub SetSicCodeNull()
            Me(Me.tableCommitteeMeetingAttendee.SicCodeColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsReferredbyNull() As Boolean
            Return Me.IsNull(Me.tableCommitteeMeetingAttendee.ReferredbyColumn)
        End Function

        Public Sub SetReferredbyNull()
            Me(Me.tableCommitteeMeetingAttendee.ReferredbyColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' The salutation columns SalFormal, SalInformal, SalMailLabel, Sal4, Sal5 and Sal6 each
        ''' carry their own null state.
        ''' </summary>
        Public Function IsSalFormalNull() As Boolean
            Return Me.IsNull(Me.tableCommitteeMeetingAttendee.SalFormalColumn)
        End Function

        Public Sub SetSalFormalNull()
            Me(Me.tableCommitteeMeetingAttendee.SalFormalColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsSalInformalNull() As Boolean
            Return Me.IsNull(Me.tableCommitteeMeetingAttendee.SalInformalColumn)
        End Function

        Public Sub SetSalInformalNull()
            Me(Me.tableCommitteeMeetingAttendee.SalInformalColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsSalMailLabelNull() As Boolean
            Return Me.IsNull(Me.tableCommitteeMeetingAttendee.SalMailLabelColumn)
        End Function

        Public Sub SetSalMailLabelNull()
            Me(Me.tableCommitteeMeetingAttendee.SalMailLabelColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsSal4Null() As Boolean
            Return Me.IsNull(Me.tableCommitteeMeetingAttendee.Sal4Column)
        End Function

        Public Sub SetSal4Null()
            Me(Me.tableCommitteeMeetingAttendee.Sal4Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsSal5Null() As Boolean
            Return Me.IsNull(Me.tableCommitteeMeetingAttendee.Sal5Column)
        End Function

        Public Sub SetSal5Null()
            Me(Me.tableCommitteeMeetingAttendee.Sal5Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsSal6Null() As Boolean
            Return Me.IsNull(Me.tableCommitteeMeetingAttendee.Sal6Column)
        End Function

        Public Sub SetSal6Null()
            Me(Me.tableCommitteeMeetingAttendee.Sal6Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsGenderNull() As Boolean
            Return Me.IsNull(Me.tableCommitteeMeetingAttendee.GenderColumn)
        End Function

        Public Sub SetGenderNull()
            Me(Me.tableCommitteeMeetingAttendee.GenderColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsSSNNull() As Boolean
            Return Me.IsNull(Me.tableCommitteeMeetingAttendee.SSNColumn)
        End Function

        Public Sub SetSSNNull()
            Me(Me.tableCommitteeMeetingAttendee.SSNColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsTaxIDNull() As Boolean
            Return Me.IsNull(Me.tableCommitteeMeetingAttendee.TaxIDColumn)
        End Function

        Public Sub SetTaxIDNull()
            Me(Me.tableCommitteeMeetingAttendee.TaxIDColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsBirthDateNull() As Boolean
            Return Me.IsNull(Me.tableCommitteeMeetingAttendee.BirthDateColumn)
        End Function

        Public Sub SetBirthDateNull()
            Me(Me.tableCommitteeMeetingAttendee.BirthDateColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Expr2 and Expr3 are plain columns here; unlike Expr1 they take no part in
        ''' FindByAttendeeIDExpr1.
        ''' </summary>
        Public Function IsExpr2Null() As Boolean
            Return Me.IsNull(Me.tableCommitteeMeetingAttendee.Expr2Column)
        End Function

        Public Sub SetExpr2Null()
            Me(Me.tableCommitteeMeetingAttendee.Expr2Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsExpr3Null() As Boolean
            Return Me.IsNull(Me.tableCommitteeMeetingAttendee.Expr3Column)
        End Function

        Public Sub SetExpr3Null()
            Me(Me.tableCommitteeMeetingAttendee.Expr3Column) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' UC1 through UC10 follow the same pattern, one IsXNull and SetXNull pair per column.
        ''' </summary>
        Public Function IsUC1Null() As Boolean
            Return Me.IsNull(Me.tableCommitteeMeetingAttendee.UC1Column)
        End Function

        Public Sub SetUC1Null()
            Me(Me.tableCommitteeMeetingAttendee.UC1Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsUC2Null() As Boolean
            Return Me.IsNull(Me.tableCommitteeMeetingAttendee.UC2Column)
        End Function

        Public Sub SetUC2Null()
            Me(Me.tableCommitteeMeetingAttendee.UC2Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsUC3Null() As Boolean
            Return Me.IsNull(Me.tableCommitteeMeetingAttendee.UC3Column)
        End Function

        Public Sub SetUC3Null()
            Me(Me.tableCommitteeMeetingAttendee.UC3Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsUC4Null() As Boolean
            Return Me.IsNull(Me.tableCommitteeMeetingAttendee.UC4Column)
        End Function

        Public Sub SetUC4Null()
            Me(Me.tableCommitteeMeetingAttendee.UC4Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsUC5Null() As Boolean
            Return Me.IsNull(Me.tableCommitteeMeetingAttendee.UC5Column)
        End Function

        Public Sub SetUC5Null()
            Me(Me.tableCommitteeMeetingAttendee.UC5Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsUC6Null() As Boolean
            Return Me.IsNull(Me.tableCommitteeMeetingAttendee.UC6Column)
        End Function

        Public Sub SetUC6Null()
            Me(Me.tableCommitteeMeetingAttendee.UC6Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsUC7Null() As Boolean
            Return Me.IsNull(Me.tableCommitteeMeetingAttendee.UC7Column)
        End Function

        Public Sub SetUC7Null()
            Me(Me.tableCommitteeMeetingAttendee.UC7Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsUC8Null() As Boolean
            Return Me.IsNull(Me.tableCommitteeMeetingAttendee.UC8Column)
        End Function

        Public Sub SetUC8Null()
            Me(Me.tableCommitteeMeetingAttendee.UC8Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsUC9Null() As Boolean
            Return Me.IsNull(Me.tableCommitteeMeetingAttendee.UC9Column)
        End Function

        Public Sub SetUC9Null()
            Me(Me.tableCommitteeMeetingAttendee.UC9Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsUC10Null() As Boolean
            Return Me.IsNull(Me.tableCommitteeMeetingAttendee.UC10Column)
        End Function

        Public Sub SetUC10Null()
            Me(Me.tableCommitteeMeetingAttendee.UC10Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsUserNameNull() As Boolean
            Return Me.IsNull(Me.tableCommitteeMeetingAttendee.UserNameColumn)
        End Function

        Public Sub SetUserNameNull()
            Me(Me.tableCommitteeMeetingAttendee.UserNameColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsPasswordNull() As Boolean
            Return Me.IsNull(Me.tableCommitteeMeetingAttendee.PasswordColumn)
        End Function

        Public Sub SetPasswordNull()
            Me(Me.tableCommitteeMeetingAttendee.PasswordColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsPreferedContactNull() As Boolean
            Return Me.IsNull(Me.tableCommitteeMeetingAttendee.PreferedContactColumn)
        End Function

        Public Sub SetPreferedContactNull()
            Me(Me.tableCommitteeMeetingAttendee.PreferedContactColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Inactive and DateInactive are stored and nulled independently; clearing one does not
        ''' clear the other.
        ''' </summary>
        Public Function IsInactiveNull() As Boolean
            Return Me.IsNull(Me.tableCommitteeMeetingAttendee.InactiveColumn)
        End Function

        Public Sub SetInactiveNull()
            Me(Me.tableCommitteeMeetingAttendee.InactiveColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsDateInactiveNull() As Boolean
            Return Me.IsNull(Me.tableCommitteeMeetingAttendee.DateInactiveColumn)
        End Function

        Public Sub SetDateInactiveNull()
            Me(Me.tableCommitteeMeetingAttendee.DateInactiveColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCustStatusNull() As Boolean
            Return Me.IsNull(Me.tableCommitteeMeetingAttendee.CustStatusColumn)
        End Function

        Public Sub SetCustStatusNull()
            Me(Me.tableCommitteeMeetingAttendee.CustStatusColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsSoldByNull() As Boolean
            Return Me.IsNull(Me.tableCommitteeMeetingAttendee.SoldByColumn)
        End Function

        Public Sub SetSoldByNull()
            Me(Me.tableCommitteeMeetingAttendee.SoldByColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsAssignedToNull() As Boolean
            Return Me.IsNull(Me.tableCommitteeMeetingAttendee.AssignedToColumn)
        End Function

        Public Sub SetAssignedToNull()
            Me(Me.tableCommitteeMeetingAttendee.AssignedToColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' IsNull reads the Current version outside an edit; after AcceptChanges that is also the
        ''' Original value.
        ''' </summary>
        Public Function IsBillManuallyNull() As Boolean
            Return Me.IsNull(Me.tableCommitteeMeetingAttendee.BillManuallyColumn)
        End Function

        Public Sub SetBillManuallyNull()
            Me(Me.tableCommitteeMeetingAttendee.BillManuallyColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsPreferredPaymentMethodNull() As Boolean
            Return Me.IsNull(Me.tableCommitteeMeetingAttendee.PreferredPaymentMethodColumn)
        End Function

        Public Sub SetPreferredPaymentMethodNull()
            Me(Me.tableCommitteeMeetingAttendee.PreferredPaymentMethodColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' The check runs against the row's default version, so during an open edit it reports the
        ''' proposed value.
        ''' </summary>
        Public Function IsCreditRatingNull() As Boolean
            Return Me.IsNull(Me.tableCommitteeMeetingAttendee.CreditRatingColumn)
        End Function

        Public Sub SetCreditRatingNull()
            Me(Me.tableCommitteeMeetingAttendee.CreditRatingColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsDBANull() As Boolean
            Return Me.IsNull(Me.tableCommitteeMeetingAttendee.DBAColumn)
        End Function

        ''' <summary>
        ''' DBA is the last column in InitVars, and its field is bound like all the others.
        ''' </summary>
        Public Sub SetDBANull()
            Me(Me.tableCommitteeMeetingAttendee.DBAColumn) = Global.System.Convert.DBNull
        End Sub
    End Class

    ''' <summary>
    ''' Signature for the four typed row events declared on the table.
    ''' </summary>
    Public Delegate Sub CommitteeMeetingAttendeeRowChangeEventHandler(ByVal sender As Object, ByVal e As CommitteeMeetingAttendeeRowChangeEvent)

    ''' <summary>
    ''' Event argument handed to typed handlers, holding the row and action fixed when the event was
    ''' raised.
    ''' </summary>
    Public Class CommitteeMeetingAttendeeRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As CommitteeMeetingAttendeeRow
        Private eventAction As Global.System.Data.DataRowAction

        ''' <summary>
        ''' Stores the row and action as given; neither is checked or copied.
        ''' </summary>
        Public Sub New(ByVal row As CommitteeMeetingAttendeeRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As CommitteeMeetingAttendeeRow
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
