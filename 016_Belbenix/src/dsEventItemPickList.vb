''' <summary>
''' Typed DataSet dsEventItemPickList: EventPrice.
''' Tables and columns are those that frmEventSignUpInsert, frmEventSignUpMain, sql:daEventItemPickList select and read (designer TableMappings, SELECT text,
''' typed row members); the column types follow the adapters' SqlParameters.
''' </summary>
<System.Serializable(), System.ComponentModel.DesignerCategoryAttribute("code"), System.ComponentModel.ToolboxItem(True), System.Xml.Serialization.XmlRootAttribute("dsEventItemPickList")>
Partial Public Class dsEventItemPickList
    Inherits System.Data.DataSet

    ''' <summary>
    ''' Cached reference to the set's one typed table. The constructor and InitVars set it, and the
    ''' EventPrice property returns it without any lookup, so it must refer to the instance actually
    ''' held in Tables or callers would read and fill a table the set does not contain.
    ''' </summary>
    Private tableEventPrice As EventPriceDataTable

    ''' <summary>
    ''' Builds the set with its single table already in place, so callers and fill code can use
    ''' EventPrice at once without creating or adding a table themselves.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        ' DataSetName and Namespace become the root element name and the XML namespace when the
        ' set is written or read as XML, matching the XmlRoot name given on the class.
        Me.DataSetName = "dsEventItemPickList"
        Me.Namespace = "http://www.tempuri.org/dsEventItemPickList.xsd"
        ' The table's own constructor defines all 62 columns before the table is added, so the set
        ' never holds a partly built table.
        Me.tableEventPrice = New EventPriceDataTable()
        ' Adding the table to Tables is what gives it a DataSet. Without this step it would stay
        ' standalone, and it would not be serialized, cloned or cleared together with the set.
        MyBase.Tables.Add(Me.tableEventPrice)
    End Sub

    ''' <summary>
    ''' Hidden from the property grid. Content visibility makes the designer serialize the table's
    ''' contents instead of assigning a new table object to this read-only property.
    ''' </summary>
    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property EventPrice() As EventPriceDataTable
        Get
            ' Returns the cached field. After Clone this is the clone's own table only because
            ' Clone calls InitVars before handing the new set back.
            Return Me.tableEventPrice
        End Get
    End Property

    ''' <summary>
    ''' Typed clone of the schema. The base call copies tables and columns but no rows, and the
    ''' cached field is then rebound so that the clone's EventPrice property points into the clone
    ''' and not back into this set.
    ''' </summary>
    Public Overrides Function Clone() As System.Data.DataSet
        ' The base clone produces an object of this runtime type, which is why the CType to
        ' dsEventItemPickList succeeds here.
        Dim cln As dsEventItemPickList = CType(MyBase.Clone, dsEventItemPickList)
        ' Without this call the clone's cached field would not be taken from the clone's Tables
        ' collection, so EventPrice could return a table that the clone does not hold.
        cln.InitVars()
        Return cln
    End Function

    ''' <summary>
    ''' Re-reads the cached table from Tables by the name "EventPrice", the name the table's
    ''' constructor gives itself. If no table of that name exists, the field becomes Nothing. If one
    ''' exists but is a plain DataTable, the CType throws InvalidCastException.
    ''' </summary>
    Friend Sub InitVars()
        Me.tableEventPrice = CType(MyBase.Tables("EventPrice"), EventPriceDataTable)
    End Sub

    ''' <summary>
    ''' Signature shared by the four typed row events of EventPriceDataTable. Handlers receive the
    ''' table as sender and an EventPriceRowChangeEvent that carries the row already cast to
    ''' EventPriceRow, together with the DataRowAction.
    ''' </summary>
    Public Delegate Sub EventPriceRowChangeEventHandler(ByVal sender As Object, ByVal e As EventPriceRowChangeEvent)

    <System.Serializable()>
    Partial Public Class EventPriceDataTable
        Inherits System.Data.DataTable
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Names the table "EventPrice" and defines 62 columns in a fixed order, and
        ''' AddEventPriceRow's ItemArray depends on that order. For example, index 0 is
        ''' EventPriceID, index 5 is UnitPrice and index 61 is Expr4. No primary key, constraint,
        ''' DefaultValue or AllowDBNull=False is set, so every column of a new row starts as DBNull
        ''' and any column accepts DBNull.
        ''' </summary>
        Public Sub New()
            MyBase.New("EventPrice")
            ' Integer columns such as this one hold Int32 values. A database value outside the
            ' Int32 range cannot be stored here and fails on conversion rather than being
            ' truncated.
            Me.Columns.Add("EventPriceID", GetType(Integer))
            Me.Columns.Add("EventID", GetType(Integer))
            ' DateCreated, DateChanged and SignUpDate are the only Date columns. Nothing in this
            ' class fills or updates them on its own.
            Me.Columns.Add("DateCreated", GetType(Date))
            Me.Columns.Add("DateChanged", GetType(Date))
            Me.Columns.Add("ItemNum", GetType(Integer))
            ' UnitPrice, BasePrice and FlatFee are Double, so sums on them are binary floating
            ' point. For example, 0.1 plus 0.2 read back from these columns does not equal 0.3
            ' exactly, and any rounding for display has to be done by the caller.
            Me.Columns.Add("UnitPrice", GetType(Double))
            Me.Columns.Add("BasePrice", GetType(Double))
            Me.Columns.Add("FlatFee", GetType(Double))
            Me.Columns.Add("Descr", GetType(String))
            Me.Columns.Add("AttendeesForItem", GetType(Integer))
            ' Taxable, IsPublic and IsSponsorShip are the first Boolean columns. Reading any of
            ' them through the typed property while the stored value is DBNull throws, so a
            ' missing value cannot be mistaken for False.
            Me.Columns.Add("Taxable", GetType(Boolean))
            Me.Columns.Add("IsPublic", GetType(Boolean))
            Me.Columns.Add("IsSponsorShip", GetType(Boolean))
            Me.Columns.Add("MaxItemsAvail", GetType(Integer))
            ' EventSignUpID and ProfileID, at indexes 14 and 15, are plain Integer columns. No
            ' relation or foreign key ties them to any other table in this set.
            Me.Columns.Add("EventSignUpID", GetType(Integer))
            Me.Columns.Add("ProfileID", GetType(Integer))
            Me.Columns.Add("FName", GetType(String))
            Me.Columns.Add("LName", GetType(String))
            Me.Columns.Add("Phone", GetType(String))
            Me.Columns.Add("Ext", GetType(String))
            Me.Columns.Add("Email", GetType(String))
            Me.Columns.Add("Address1", GetType(String))
            Me.Columns.Add("Address2", GetType(String))
            Me.Columns.Add("City", GetType(String))
            Me.Columns.Add("State", GetType(String))
            Me.Columns.Add("Zip", GetType(String))
            Me.Columns.Add("ZipExt", GetType(String))
            Me.Columns.Add("Comments", GetType(String))
            Me.Columns.Add("ReminderType", GetType(String))
            Me.Columns.Add("Prefix", GetType(String))
            Me.Columns.Add("Suffix", GetType(String))
            ' Attendees (index 31) is a separate column from AttendeesForItem (index 9). Nothing
            ' in this class derives one from the other.
            Me.Columns.Add("Attendees", GetType(Integer))
            Me.Columns.Add("OrgProfileID", GetType(Integer))
            Me.Columns.Add("Paid", GetType(Boolean))
            Me.Columns.Add("Attended", GetType(Boolean))
            ' Comp and DoNotInvoice are String columns, even though Paid, Attended and OrgInd next
            ' to them are Boolean. Tests on Comp and DoNotInvoice are therefore string
            ' comparisons.
            Me.Columns.Add("Comp", GetType(String))
            Me.Columns.Add("DoNotInvoice", GetType(String))
            Me.Columns.Add("Amount", GetType(Double))
            ' Quantity is Double, not Integer, so a fractional value such as 1.5 is stored exactly
            ' as given.
            Me.Columns.Add("Quantity", GetType(Double))
            Me.Columns.Add("OrgInd", GetType(Boolean))
            Me.Columns.Add("OrgName", GetType(String))
            Me.Columns.Add("Title", GetType(String))
            ' CC_NameOnCard through CC_TypeOfCard (indexes 42 to 51) are all String columns, with
            ' no length, format or pattern rule set on them here.
            Me.Columns.Add("CC_NameOnCard", GetType(String))
            Me.Columns.Add("CC_BillingAddress", GetType(String))
            Me.Columns.Add("CC_City", GetType(String))
            Me.Columns.Add("CC_State", GetType(String))
            Me.Columns.Add("CC_Zip", GetType(String))
            Me.Columns.Add("CC_CardNumber", GetType(String))
            Me.Columns.Add("CC_SecurityCode", GetType(String))
            Me.Columns.Add("CC_MonthExpire", GetType(String))
            Me.Columns.Add("CC_YearExpire", GetType(String))
            Me.Columns.Add("CC_TypeOfCard", GetType(String))
            ' PaymentOption is the only Decimal column. Combining it with the Double columns
            ' produces a Double, because Decimal widens to Double in VB. Storing such a result
            ' back into PaymentOption needs an explicit CDec under Option Strict.
            Me.Columns.Add("PaymentOption", GetType(Decimal))
            Me.Columns.Add("PaymentTypeID", GetType(Integer))
            Me.Columns.Add("CheckNum", GetType(String))
            Me.Columns.Add("RefNo", GetType(String))
            Me.Columns.Add("SignUpDate", GetType(Date))
            Me.Columns.Add("SurveyResponseID", GetType(Integer))
            ' Expr1 through Expr4 close the column list, so they occupy ItemArray indexes 58 to
            ' 61.
            Me.Columns.Add("Expr1", GetType(String))
            Me.Columns.Add("Expr2", GetType(String))
            Me.Columns.Add("Expr3", GetType(String))
            Me.Columns.Add("Expr4", GetType(String))
        End Sub

        ''' <summary>
        ''' Each column accessor looks the column up by name in Columns on every call rather than
        ''' caching it. If a column is renamed or removed, the accessor returns Nothing and every
        ''' row property that relies on it fails. EventPriceIDColumn is the column at index 0.
        ''' </summary>
        Public ReadOnly Property EventPriceIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("EventPriceID")
            End Get
        End Property

        Public ReadOnly Property EventIDColumn() As System.Data.DataColumn
            Get
                ' The row properties pass this column object to the DataRow indexer. Passing the
                ' object instead of a name or position keeps the row code independent of column
                ' order.
                Return Me.Columns("EventID")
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

        Public ReadOnly Property ItemNumColumn() As System.Data.DataColumn
            Get
                ' ItemNum sits at index 4 and is an Integer column. No uniqueness rule is set on
                ' it, so two rows may carry the same ItemNum.
                Return Me.Columns("ItemNum")
            End Get
        End Property

        Public ReadOnly Property UnitPriceColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("UnitPrice")
            End Get
        End Property

        Public ReadOnly Property BasePriceColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("BasePrice")
            End Get
        End Property

        Public ReadOnly Property FlatFeeColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("FlatFee")
            End Get
        End Property

        Public ReadOnly Property DescrColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Descr")
            End Get
        End Property

        Public ReadOnly Property AttendeesForItemColumn() As System.Data.DataColumn
            Get
                ' AttendeesForItem is at index 9. Its neighbour Descr at index 8 is a String, so
                ' swapping these two in an ItemArray fails on type conversion.
                Return Me.Columns("AttendeesForItem")
            End Get
        End Property

        Public ReadOnly Property TaxableColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Taxable")
            End Get
        End Property

        Public ReadOnly Property IsPublicColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("IsPublic")
            End Get
        End Property

        Public ReadOnly Property IsSponsorShipColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("IsSponsorShip")
            End Get
        End Property

        Public ReadOnly Property MaxItemsAvailColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("MaxItemsAvail")
            End Get
        End Property

        Public ReadOnly Property EventSignUpIDColumn() As System.Data.DataColumn
            Get
                ' EventSignUpID is at index 14. Because it has no key or constraint, duplicate or
                ' missing values are accepted.
                Return Me.Columns("EventSignUpID")
            End Get
        End Property

        Public ReadOnly Property ProfileIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ProfileID")
            End Get
        End Property

        Public ReadOnly Property FNameColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("FName")
            End Get
        End Property

        Public ReadOnly Property LNameColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("LName")
            End Get
        End Property

        Public ReadOnly Property PhoneColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Phone")
            End Get
        End Property

        Public ReadOnly Property ExtColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Ext")
            End Get
        End Property

        Public ReadOnly Property EmailColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Email")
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

        Public ReadOnly Property CommentsColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Comments")
            End Get
        End Property

        Public ReadOnly Property ReminderTypeColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ReminderType")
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

        Public ReadOnly Property AttendeesColumn() As System.Data.DataColumn
            Get
                ' Attendees is at index 31, OrgProfileID at 32, and Paid and Attended at 33 and
                ' 34.
                Return Me.Columns("Attendees")
            End Get
        End Property

        Public ReadOnly Property OrgProfileIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("OrgProfileID")
            End Get
        End Property

        Public ReadOnly Property PaidColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Paid")
            End Get
        End Property

        Public ReadOnly Property AttendedColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Attended")
            End Get
        End Property

        Public ReadOnly Property CompColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Comp")
            End Get
        End Property

        Public ReadOnly Property DoNotInvoiceColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("DoNotInvoice")
            End Get
        End Property

        Public ReadOnly Property AmountColumn() As System.Data.DataColumn
            Get
                ' Amount is at index 37 and Quantity at 38, both Double. OrgInd follows at 39.
                Return Me.Columns("Amount")
            End Get
        End Property

        Public ReadOnly Property QuantityColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Quantity")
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

        Public ReadOnly Property TitleColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Title")
            End Get
        End Property

        Public ReadOnly Property CC_NameOnCardColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("CC_NameOnCard")
            End Get
        End Property

        Public ReadOnly Property CC_BillingAddressColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("CC_BillingAddress")
            End Get
        End Property

        Public ReadOnly Property CC_CityColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("CC_City")
            End Get
        End Property

        Public ReadOnly Property CC_StateColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("CC_State")
            End Get
        End Property

        Public ReadOnly Property CC_ZipColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("CC_Zip")
            End Get
        End Property

        Public ReadOnly Property CC_CardNumberColumn() As System.Data.DataColumn
            Get
                ' CC_CardNumber is a String column at index 47, so leading zeros and separators
                ' are kept exactly as they are stored.
                Return Me.Columns("CC_CardNumber")
            End Get
        End Property

        Public ReadOnly Property CC_SecurityCodeColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("CC_SecurityCode")
            End Get
        End Property

        Public ReadOnly Property CC_MonthExpireColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("CC_MonthExpire")
            End Get
        End Property

        Public ReadOnly Property CC_YearExpireColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("CC_YearExpire")
            End Get
        End Property

        Public ReadOnly Property CC_TypeOfCardColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("CC_TypeOfCard")
            End Get
        End Property

        Public ReadOnly Property PaymentOptionColumn() As System.Data.DataColumn
            Get
                ' PaymentOption is at index 52, the single Decimal position in the ItemArray. The
                ' next column, PaymentTypeID at 53, is Integer.
                Return Me.Columns("PaymentOption")
            End Get
        End Property

        Public ReadOnly Property PaymentTypeIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("PaymentTypeID")
            End Get
        End Property

        Public ReadOnly Property CheckNumColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("CheckNum")
            End Get
        End Property

        Public ReadOnly Property RefNoColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("RefNo")
            End Get
        End Property

        Public ReadOnly Property SignUpDateColumn() As System.Data.DataColumn
            Get
                ' SignUpDate is at index 56, followed by SurveyResponseID at 57.
                Return Me.Columns("SignUpDate")
            End Get
        End Property

        Public ReadOnly Property SurveyResponseIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("SurveyResponseID")
            End Get
        End Property

        Public ReadOnly Property Expr1Column() As System.Data.DataColumn
            Get
                Return Me.Columns("Expr1")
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

        Public ReadOnly Property Expr4Column() As System.Data.DataColumn
            Get
                ' Expr4 is the last column, at index 61. A column added after it would also need a
                ' new last element in AddEventPriceRow's array.
                Return Me.Columns("Expr4")
            End Get
        End Property

        ''' <summary>
        ''' Row count from Rows.Count. It is 0 for an empty table and includes rows in the Deleted
        ''' state until AcceptChanges removes them.
        ''' </summary>
        <System.ComponentModel.Browsable(False)>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Default indexer, so table(0) returns the first row already typed. An index outside 0 to
        ''' Count - 1 throws from the Rows collection. The cast holds because NewRowFromBuilder
        ''' creates every row of this table.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As EventPriceRow
            Get
                Return CType(Me.Rows(index), EventPriceRow)
            End Get
        End Property

        ''' <summary>
        ''' Typed counterparts of the base RowChanging, RowChanged, RowDeleting and RowDeleted
        ''' events. Each one is raised by the matching override further down, after the base event's
        ''' handlers have run.
        ''' </summary>
        Public Event EventPriceRowChanging As EventPriceRowChangeEventHandler
        Public Event EventPriceRowChanged As EventPriceRowChangeEventHandler
        Public Event EventPriceRowDeleting As EventPriceRowChangeEventHandler
        Public Event EventPriceRowDeleted As EventPriceRowChangeEventHandler

        ''' <summary>
        ''' Appends a row built earlier by NewEventPriceRow. The row must be detached and must come
        ''' from this table, otherwise Rows.Add throws instead of adding it.
        ''' </summary>
        Public Overloads Sub AddEventPriceRow(ByVal row As EventPriceRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Builds, fills and appends a row in one call. Value-type parameters cannot be Nothing, so
        ''' the Integer, Double, Boolean, Date and Decimal columns get a real value: passing 0 or a
        ''' default Date stores 0 or that date, not DBNull. Only String parameters passed as Nothing
        ''' leave their columns at DBNull. To keep a numeric or date column null, use
        ''' NewEventPriceRow and AddEventPriceRow(row) instead.
        ''' </summary>
        Public Overloads Function AddEventPriceRow(ByVal EventPriceID As Integer, ByVal EventID As Integer, ByVal DateCreated As Date, ByVal DateChanged As Date, ByVal ItemNum As Integer, ByVal UnitPrice As Double, ByVal BasePrice As Double, ByVal FlatFee As Double, ByVal Descr As String, ByVal AttendeesForItem As Integer, ByVal Taxable As Boolean, ByVal IsPublic As Boolean, ByVal IsSponsorShip As Boolean, ByVal MaxItemsAvail As Integer, ByVal EventSignUpID As Integer, ByVal ProfileID As Integer, ByVal FName As String, ByVal LName As String, ByVal Phone As String, ByVal Ext As String, ByVal Email As String, ByVal Address1 As String, ByVal Address2 As String, ByVal City As String, ByVal State As String, ByVal Zip As String, ByVal ZipExt As String, ByVal Comments As String, ByVal ReminderType As String, ByVal Prefix As String, ByVal Suffix As String, ByVal Attendees As Integer, ByVal OrgProfileID As Integer, ByVal Paid As Boolean, ByVal Attended As Boolean, ByVal Comp As String, ByVal DoNotInvoice As String, ByVal Amount As Double, ByVal Quantity As Double, ByVal OrgInd As Boolean, ByVal OrgName As String, ByVal Title As String, ByVal CC_NameOnCard As String, ByVal CC_BillingAddress As String, ByVal CC_City As String, ByVal CC_State As String, ByVal CC_Zip As String, ByVal CC_CardNumber As String, ByVal CC_SecurityCode As String, ByVal CC_MonthExpire As String, ByVal CC_YearExpire As String, ByVal CC_TypeOfCard As String, ByVal PaymentOption As Decimal, ByVal PaymentTypeID As Integer, ByVal CheckNum As String, ByVal RefNo As String, ByVal SignUpDate As Date, ByVal SurveyResponseID As Integer, ByVal Expr1 As String, ByVal Expr2 As String, ByVal Expr3 As String, ByVal Expr4 As String) As EventPriceRow
            ' NewRow goes through NewRowFromBuilder, which is why the cast to EventPriceRow
            ' succeeds.
            Dim row As EventPriceRow = CType(Me.NewRow, EventPriceRow)
            ' Values must appear in exactly the Columns.Add order, and the array length must equal
            ' the 62 columns. A value shifted by one slot either lands in the wrong column or
            ' fails conversion. For example, swapping Descr (index 8) and AttendeesForItem (index
            ' 9) would try to put a String into an Integer column.
            row.ItemArray = New Object() {EventPriceID, EventID, DateCreated, DateChanged, ItemNum, UnitPrice, BasePrice, FlatFee, Descr, AttendeesForItem, Taxable, IsPublic, IsSponsorShip, MaxItemsAvail, EventSignUpID, ProfileID, FName, LName, Phone, Ext, Email, Address1, Address2, City, State, Zip, ZipExt, Comments, ReminderType, Prefix, Suffix, Attendees, OrgProfileID, Paid, Attended, Comp, DoNotInvoice, Amount, Quantity, OrgInd, OrgName, Title, CC_NameOnCard, CC_BillingAddress, CC_City, CC_State, CC_Zip, CC_CardNumber, CC_SecurityCode, CC_MonthExpire, CC_YearExpire, CC_TypeOfCard, PaymentOption, PaymentTypeID, CheckNum, RefNo, SignUpDate, SurveyResponseID, Expr1, Expr2, Expr3, Expr4}
            ' The row is filled completely before it is added, so handlers of the Add notification
            ' see every value in place.
            Me.Rows.Add(row)
            ' The returned row is attached to the table and has RowState Added until AcceptChanges
            ' is called.
            Return row
        End Function

        ''' <summary>
        ''' Returns a detached row whose 62 columns are all DBNull. It joins the table only when
        ''' passed to AddEventPriceRow(row) or Rows.Add. For example, on a fresh row
        ''' IsEventPriceIDNull returns True and reading EventPriceID throws InvalidCastException.
        ''' </summary>
        Public Function NewEventPriceRow() As EventPriceRow
            Return CType(Me.NewRow, EventPriceRow)
        End Function

        ''' <summary>
        ''' Rows.Remove acts as Delete followed by AcceptChanges for that row. The row leaves the
        ''' table at once and no Deleted row remains to be sent back to a database. Calling the
        ''' row's Delete instead keeps the deletion pending.
        ''' </summary>
        Public Sub RemoveEventPriceRow(ByVal row As EventPriceRow)
            Me.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' Lets For Each run over the table. Items come from the Rows enumerator as Object, so
        ''' loops should declare the variable as EventPriceRow. Rows in the Deleted state are
        ''' included, and reading their typed properties throws.
        ''' </summary>
        Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator()
        End Function

        ''' <summary>
        ''' The base Clone and Copy call this to create the new table, so copies remain
        ''' EventPriceDataTable instances that make typed rows.
        ''' </summary>
        Protected Overrides Function CreateInstance() As System.Data.DataTable
            Return New EventPriceDataTable()
        End Function

        ''' <summary>
        ''' Called by the base NewRow. This is what makes every row of the table an EventPriceRow,
        ''' so the casts in Item, AddEventPriceRow, NewEventPriceRow and the event overrides
        ''' succeed.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New EventPriceRow(builder)
        End Function

        ''' <summary>
        ''' Reports the row type to the base class, so row arrays it builds for this table, such as
        ''' the results of Select, can be cast to EventPriceRow arrays.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(EventPriceRow)
        End Function

        ''' <summary>
        ''' The base call runs first, so ordinary RowChanged subscribers are notified before the
        ''' typed event. e.Action tells which change happened, for example Add, Change, Commit or
        ''' Rollback.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent EventPriceRowChanged(Me, New EventPriceRowChangeEvent(CType(e.Row, EventPriceRow), e.Action))
        End Sub

        ''' <summary>
        ''' Raised before a change is applied to the row. An exception thrown by a handler of either
        ''' the base or the typed event propagates to the code that made the change.
        ''' </summary>
        Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent EventPriceRowChanging(Me, New EventPriceRowChangeEvent(CType(e.Row, EventPriceRow), e.Action))
        End Sub

        ''' <summary>
        ''' By the time this runs, the row is in the Deleted state. Its current values are no longer
        ''' readable, so handlers calling the typed properties on it throw.
        ''' </summary>
        Protected Overrides Sub OnRowDeleted(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent EventPriceRowDeleted(Me, New EventPriceRowChangeEvent(CType(e.Row, EventPriceRow), e.Action))
        End Sub

        ''' <summary>
        ''' Raised while the row is still intact, so handlers can still read its values through the
        ''' typed properties before the deletion takes effect.
        ''' </summary>
        Protected Overrides Sub OnRowDeleting(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent EventPriceRowDeleting(Me, New EventPriceRowChangeEvent(CType(e.Row, EventPriceRow), e.Action))
        End Sub
    End Class

    Partial Public Class EventPriceRow
        Inherits System.Data.DataRow

        ''' <summary>
        ''' Reference to the owning table, taken once when the row is built. Each property reaches
        ''' its column through it without casting Me.Table again.
        ''' </summary>
        Private tableEventPrice As EventPriceDataTable

        ''' <summary>
        ''' Friend, so code outside this assembly cannot create rows directly and has to go through
        ''' NewEventPriceRow or AddEventPriceRow. The builder comes from the base NewRow.
        ''' </summary>
        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' The cast holds because the only caller of this constructor is
            ' EventPriceDataTable.NewRowFromBuilder, so Me.Table is always that typed table.
            Me.tableEventPrice = CType(Me.Table, EventPriceDataTable)
        End Sub

        ''' <summary>
        ''' Reads and writes the current version of the value through the column object. The getter
        ''' throws InvalidCastException on DBNull, the state of every column in a new row, so call
        ''' IsEventPriceIDNull first when the value may be missing.
        ''' </summary>
        Public Property EventPriceID() As Integer
            Get
                Return CType(Me(Me.tableEventPrice.EventPriceIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                ' On a row attached to the table and not inside BeginEdit, each assignment raises
                ' RowChanging and RowChanged at once, and with them the typed events of the table.
                ' A detached row raises none.
                Me(Me.tableEventPrice.EventPriceIDColumn) = value
            End Set
        End Property

        Public Function IsEventPriceIDNull() As Boolean
            ' IsNull checks the current version and returns True only for DBNull. A stored 0
            ' counts as a value.
            Return Me.IsNull(Me.tableEventPrice.EventPriceIDColumn)
        End Function

        Public Sub SetEventPriceIDNull()
            ' Writing DBNull is the only way the typed API clears a column. The typed setter
            ' cannot store null because its parameter is a value type.
            Me(Me.tableEventPrice.EventPriceIDColumn) = System.Convert.DBNull
        End Sub

        Public Property EventID() As Integer
            Get
                ' For example, a row filled with EventID 7 returns 7. After SetEventIDNull, the
                ' same read throws InvalidCastException.
                Return CType(Me(Me.tableEventPrice.EventIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableEventPrice.EventIDColumn) = value
            End Set
        End Property

        Public Function IsEventIDNull() As Boolean
            Return Me.IsNull(Me.tableEventPrice.EventIDColumn)
        End Function

        Public Sub SetEventIDNull()
            Me(Me.tableEventPrice.EventIDColumn) = System.Convert.DBNull
        End Sub

        Public Property DateCreated() As Date
            Get
                ' Date is a value type, so assigning Nothing through the setter stores midnight on
                ' 1 January of year 1, not DBNull. Use SetDateCreatedNull to clear the column.
                Return CType(Me(Me.tableEventPrice.DateCreatedColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableEventPrice.DateCreatedColumn) = value
            End Set
        End Property

        Public Function IsDateCreatedNull() As Boolean
            Return Me.IsNull(Me.tableEventPrice.DateCreatedColumn)
        End Function

        Public Sub SetDateCreatedNull()
            Me(Me.tableEventPrice.DateCreatedColumn) = System.Convert.DBNull
        End Sub

        Public Property DateChanged() As Date
            Get
                ' Nothing in this class changes DateChanged when other columns are edited. Callers
                ' must set it themselves if they need it kept current.
                Return CType(Me(Me.tableEventPrice.DateChangedColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableEventPrice.DateChangedColumn) = value
            End Set
        End Property

        Public Function IsDateChangedNull() As Boolean
            Return Me.IsNull(Me.tableEventPrice.DateChangedColumn)
        End Function

        Public Sub SetDateChangedNull()
            Me(Me.tableEventPrice.DateChangedColumn) = System.Convert.DBNull
        End Sub

        Public Property ItemNum() As Integer
            Get
                ' No range or uniqueness check is made, so negative and duplicate item numbers are
                ' stored as given.
                Return CType(Me(Me.tableEventPrice.ItemNumColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableEventPrice.ItemNumColumn) = value
            End Set
        End Property

        Public Function IsItemNumNull() As Boolean
            Return Me.IsNull(Me.tableEventPrice.ItemNumColumn)
        End Function

        Public Sub SetItemNumNull()
            Me(Me.tableEventPrice.ItemNumColumn) = System.Convert.DBNull
        End Sub

        Public Property UnitPrice() As Double
            Get
                ' Assigning Nothing stores 0.0, which is a real value, so IsUnitPriceNull then
                ' returns False.
                Return CType(Me(Me.tableEventPrice.UnitPriceColumn), Double)
            End Get
            Set(ByVal value As Double)
                Me(Me.tableEventPrice.UnitPriceColumn) = value
            End Set
        End Property

        Public Function IsUnitPriceNull() As Boolean
            Return Me.IsNull(Me.tableEventPrice.UnitPriceColumn)
        End Function

        Public Sub SetUnitPriceNull()
            Me(Me.tableEventPrice.UnitPriceColumn) = System.Convert.DBNull
        End Sub

        Public Property BasePrice() As Double
            Get
                ' BasePrice is stored independently of UnitPrice and FlatFee. This class computes
                ' no price from the others.
                Return CType(Me(Me.tableEventPrice.BasePriceColumn), Double)
            End Get
            Set(ByVal value As Double)
                Me(Me.tableEventPrice.BasePriceColumn) = value
            End Set
        End Property

        Public Function IsBasePriceNull() As Boolean
            Return Me.IsNull(Me.tableEventPrice.BasePriceColumn)
        End Function

        Public Sub SetBasePriceNull()
            Me(Me.tableEventPrice.BasePriceColumn) = System.Convert.DBNull
        End Sub

        Public Property FlatFee() As Double
            Get
                ' The getter returns the Double exactly as stored. Any rounding to cents has to be
                ' done by the caller.
                Return CType(Me(Me.tableEventPrice.FlatFeeColumn), Double)
            End Get
            Set(ByVal value As Double)
                Me(Me.tableEventPrice.FlatFeeColumn) = value
            End Set
        End Property

        Public Function IsFlatFeeNull() As Boolean
            Return Me.IsNull(Me.tableEventPrice.FlatFeeColumn)
        End Function

        Public Sub SetFlatFeeNull()
            Me(Me.tableEventPrice.FlatFeeColumn) = System.Convert.DBNull
        End Sub

        Public Property Descr() As String
            Get
                ' Even though String is a reference type, the getter throws on DBNull rather than
                ' returning Nothing, because the VB conversion from DBNull to String fails.
                Return CType(Me(Me.tableEventPrice.DescrColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableEventPrice.DescrColumn) = value
            End Set
        End Property

        Public Function IsDescrNull() As Boolean
            Return Me.IsNull(Me.tableEventPrice.DescrColumn)
        End Function

        Public Sub SetDescrNull()
            Me(Me.tableEventPrice.DescrColumn) = System.Convert.DBNull
        End Sub

        Public Property AttendeesForItem() As Integer
            Get
                ' Reads the Integer at column index 9. It throws when that column is DBNull, for
                ' example on a row added through AddEventPriceRow(row) without this value set.
                Return CType(Me(Me.tableEventPrice.AttendeesForItemColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableEventPrice.AttendeesForItemColumn) = value
            End Set
        End Property

        Public Function IsAttendeesForItemNull() As Boolean
            Return Me.IsNull(Me.tableEventPrice.AttendeesForItemColumn)
        End Function

        Public Sub SetAttendeesForItemNull()
            Me(Me.tableEventPrice.AttendeesForItemColumn) = System.Convert.DBNull
        End Sub

        Public Property Taxable() As Boolean
            Get
                ' Assigning Nothing stores False, so a caller cannot use this setter to record an
                ' unknown value. SetTaxableNull does that.
                Return CType(Me(Me.tableEventPrice.TaxableColumn), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableEventPrice.TaxableColumn) = value
            End Set
        End Property

        Public Function IsTaxableNull() As Boolean
            Return Me.IsNull(Me.tableEventPrice.TaxableColumn)
        End Function

        Public Sub SetTaxableNull()
            Me(Me.tableEventPrice.TaxableColumn) = System.Convert.DBNull
        End Sub

        Public Property IsPublic() As Boolean
            Get
                Return CType(Me(Me.tableEventPrice.IsPublicColumn), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableEventPrice.IsPublicColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Named Is plus the column name plus Null, which doubles the prefix for the IsPublic
        ''' column.
        ''' </summary>
        Public Function IsIsPublicNull() As Boolean
            Return Me.IsNull(Me.tableEventPrice.IsPublicColumn)
        End Function

        Public Sub SetIsPublicNull()
            Me(Me.tableEventPrice.IsPublicColumn) = System.Convert.DBNull
        End Sub

        Public Property IsSponsorShip() As Boolean
            Get
                Return CType(Me(Me.tableEventPrice.IsSponsorShipColumn), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableEventPrice.IsSponsorShipColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' As with IsPublic, the column name already starts with Is, hence the doubled prefix in
        ''' this test.
        ''' </summary>
        Public Function IsIsSponsorShipNull() As Boolean
            Return Me.IsNull(Me.tableEventPrice.IsSponsorShipColumn)
        End Function

        Public Sub SetIsSponsorShipNull()
            Me(Me.tableEventPrice.IsSponsorShipColumn) = System.Convert.DBNull
        End Sub

        Public Property MaxItemsAvail() As Integer
            Get
                ' No lower or upper bound is enforced here. A value of 0 or below is stored as
                ' given.
                Return CType(Me(Me.tableEventPrice.MaxItemsAvailColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableEventPrice.MaxItemsAvailColumn) = value
            End Set
        End Property

        Public Function IsMaxItemsAvailNull() As Boolean
            Return Me.IsNull(Me.tableEventPrice.MaxItemsAvailColumn)
        End Function

        Public Sub SetMaxItemsAvailNull()
            Me(Me.tableEventPrice.MaxItemsAvailColumn) = System.Convert.DBNull
        End Sub

        Public Property EventSignUpID() As Integer
            Get
                ' Holds the value at index 14. No key or constraint is set on the column, so
                ' several rows may share one EventSignUpID.
                Return CType(Me(Me.tableEventPrice.EventSignUpIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableEventPrice.EventSignUpIDColumn) = value
            End Set
        End Property

        Public Function IsEventSignUpIDNull() As Boolean
            Return Me.IsNull(Me.tableEventPrice.EventSignUpIDColumn)
        End Function

        Public Sub SetEventSignUpIDNull()
            Me(Me.tableEventPrice.EventSignUpIDColumn) = System.Convert.DBNull
        End Sub

        Public Property ProfileID() As Integer
            Get
                ' ProfileID and OrgProfileID are separate Integer columns. Neither is checked
                ' against the other here.
                Return CType(Me(Me.tableEventPrice.ProfileIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableEventPrice.ProfileIDColumn) = value
            End Set
        End Property

        Public Function IsProfileIDNull() As Boolean
            Return Me.IsNull(Me.tableEventPrice.ProfileIDColumn)
        End Function

        Public Sub SetProfileIDNull()
            Me(Me.tableEventPrice.ProfileIDColumn) = System.Convert.DBNull
        End Sub

        Public Property FName() As String
            Get
                ' FName and LName are stored separately, and nothing here joins them into one
                ' name.
                Return CType(Me(Me.tableEventPrice.FNameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableEventPrice.FNameColumn) = value
            End Set
        End Property

        Public Function IsFNameNull() As Boolean
            Return Me.IsNull(Me.tableEventPrice.FNameColumn)
        End Function

        Public Sub SetFNameNull()
            Me(Me.tableEventPrice.FNameColumn) = System.Convert.DBNull
        End Sub

        Public Property LName() As String
            Get
                Return CType(Me(Me.tableEventPrice.LNameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableEventPrice.LNameColumn) = value
            End Set
        End Property

        Public Function IsLNameNull() As Boolean
            Return Me.IsNull(Me.tableEventPrice.LNameColumn)
        End Function

        Public Sub SetLNameNull()
            Me(Me.tableEventPrice.LNameColumn) = System.Convert.DBNull
        End Sub

        Public Property Phone() As String
            Get
                ' Phone and Ext are separate String columns. Their text is kept exactly as
                ' assigned.
                Return CType(Me(Me.tableEventPrice.PhoneColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableEventPrice.PhoneColumn) = value
            End Set
        End Property

        Public Function IsPhoneNull() As Boolean
            Return Me.IsNull(Me.tableEventPrice.PhoneColumn)
        End Function

        Public Sub SetPhoneNull()
            Me(Me.tableEventPrice.PhoneColumn) = System.Convert.DBNull
        End Sub

        Public Property Ext() As String
            Get
                Return CType(Me(Me.tableEventPrice.ExtColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableEventPrice.ExtColumn) = value
            End Set
        End Property

        Public Function IsExtNull() As Boolean
            Return Me.IsNull(Me.tableEventPrice.ExtColumn)
        End Function

        Public Sub SetExtNull()
            Me(Me.tableEventPrice.ExtColumn) = System.Convert.DBNull
        End Sub

        Public Property Email() As String
            Get
                ' Any string is accepted. No format check is made on the value in this class.
                Return CType(Me(Me.tableEventPrice.EmailColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableEventPrice.EmailColumn) = value
            End Set
        End Property

        Public Function IsEmailNull() As Boolean
            Return Me.IsNull(Me.tableEventPrice.EmailColumn)
        End Function

        Public Sub SetEmailNull()
            Me(Me.tableEventPrice.EmailColumn) = System.Convert.DBNull
        End Sub

        Public Property Address1() As String
            Get
                ' Address1, Address2, City, State, Zip and ZipExt are independent String columns
                ' with no length rule set here.
                Return CType(Me(Me.tableEventPrice.Address1Column), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableEventPrice.Address1Column) = value
            End Set
        End Property

        Public Function IsAddress1Null() As Boolean
            Return Me.IsNull(Me.tableEventPrice.Address1Column)
        End Function

        Public Sub SetAddress1Null()
            Me(Me.tableEventPrice.Address1Column) = System.Convert.DBNull
        End Sub

        Public Property Address2() As String
            Get
                Return CType(Me(Me.tableEventPrice.Address2Column), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableEventPrice.Address2Column) = value
            End Set
        End Property

        Public Function IsAddress2Null() As Boolean
            Return Me.IsNull(Me.tableEventPrice.Address2Column)
        End Function

        Public Sub SetAddress2Null()
            Me(Me.tableEventPrice.Address2Column) = System.Convert.DBNull
        End Sub

        Public Property City() As String
            Get
                Return CType(Me(Me.tableEventPrice.CityColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableEventPrice.CityColumn) = value
            End Set
        End Property

        Public Function IsCityNull() As Boolean
            Return Me.IsNull(Me.tableEventPrice.CityColumn)
        End Function

        Public Sub SetCityNull()
            Me(Me.tableEventPrice.CityColumn) = System.Convert.DBNull
        End Sub

        Public Property State() As String
            Get
                Return CType(Me(Me.tableEventPrice.StateColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableEventPrice.StateColumn) = value
            End Set
        End Property

        Public Function IsStateNull() As Boolean
            Return Me.IsNull(Me.tableEventPrice.StateColumn)
        End Function

        Public Sub SetStateNull()
            Me(Me.tableEventPrice.StateColumn) = System.Convert.DBNull
        End Sub

        Public Property Zip() As String
            Get
                ' Zip and ZipExt are Strings, so leading zeros survive a round trip through this
                ' row.
                Return CType(Me(Me.tableEventPrice.ZipColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableEventPrice.ZipColumn) = value
            End Set
        End Property

        Public Function IsZipNull() As Boolean
            Return Me.IsNull(Me.tableEventPrice.ZipColumn)
        End Function

        Public Sub SetZipNull()
            Me(Me.tableEventPrice.ZipColumn) = System.Convert.DBNull
        End Sub

        Public Property ZipExt() As String
            Get
                Return CType(Me(Me.tableEventPrice.ZipExtColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableEventPrice.ZipExtColumn) = value
            End Set
        End Property

        Public Function IsZipExtNull() As Boolean
            Return Me.IsNull(Me.tableEventPrice.ZipExtColumn)
        End Function

        Public Sub SetZipExtNull()
            Me(Me.tableEventPrice.ZipExtColumn) = System.Convert.DBNull
        End Sub

        Public Property Comments() As String
            Get
                ' Comments is an ordinary String column with no length limit set on it in this
                ' table.
                Return CType(Me(Me.tableEventPrice.CommentsColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableEventPrice.CommentsColumn) = value
            End Set
        End Property

        Public Function IsCommentsNull() As Boolean
            Return Me.IsNull(Me.tableEventPrice.CommentsColumn)
        End Function

        Public Sub SetCommentsNull()
            Me(Me.tableEventPrice.CommentsColumn) = System.Convert.DBNull
        End Sub

        Public Property ReminderType() As String
            Get
                ' ReminderType is stored as free text. No list of allowed values is checked here.
                Return CType(Me(Me.tableEventPrice.ReminderTypeColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableEventPrice.ReminderTypeColumn) = value
            End Set
        End Property

        Public Function IsReminderTypeNull() As Boolean
            Return Me.IsNull(Me.tableEventPrice.ReminderTypeColumn)
        End Function

        Public Sub SetReminderTypeNull()
            Me(Me.tableEventPrice.ReminderTypeColumn) = System.Convert.DBNull
        End Sub

        Public Property Prefix() As String
            Get
                ' Prefix and Suffix, like Title, are free-text String columns.
                Return CType(Me(Me.tableEventPrice.PrefixColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableEventPrice.PrefixColumn) = value
            End Set
        End Property

        Public Function IsPrefixNull() As Boolean
            Return Me.IsNull(Me.tableEventPrice.PrefixColumn)
        End Function

        Public Sub SetPrefixNull()
            Me(Me.tableEventPrice.PrefixColumn) = System.Convert.DBNull
        End Sub

        Public Property Suffix() As String
            Get
                Return CType(Me(Me.tableEventPrice.SuffixColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableEventPrice.SuffixColumn) = value
            End Set
        End Property

        Public Function IsSuffixNull() As Boolean
            Return Me.IsNull(Me.tableEventPrice.SuffixColumn)
        End Function

        Public Sub SetSuffixNull()
            Me(Me.tableEventPrice.SuffixColumn) = System.Convert.DBNull
        End Sub

        Public Property Attendees() As Integer
            Get
                ' Reads index 31. It is unrelated in this class to AttendeesForItem, and neither
                ' value is checked against MaxItemsAvail.
                Return CType(Me(Me.tableEventPrice.AttendeesColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableEventPrice.AttendeesColumn) = value
            End Set
        End Property

        Public Function IsAttendeesNull() As Boolean
            Return Me.IsNull(Me.tableEventPrice.AttendeesColumn)
        End Function

        Public Sub SetAttendeesNull()
            Me(Me.tableEventPrice.AttendeesColumn) = System.Convert.DBNull
        End Sub

        Public Property OrgProfileID() As Integer
            Get
                ' Reads index 32 and throws on DBNull, like the other Integer columns.
                Return CType(Me(Me.tableEventPrice.OrgProfileIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableEventPrice.OrgProfileIDColumn) = value
            End Set
        End Property

        Public Function IsOrgProfileIDNull() As Boolean
            Return Me.IsNull(Me.tableEventPrice.OrgProfileIDColumn)
        End Function

        Public Sub SetOrgProfileIDNull()
            Me(Me.tableEventPrice.OrgProfileIDColumn) = System.Convert.DBNull
        End Sub

        Public Property Paid() As Boolean
            Get
                ' Paid is a Boolean at index 33. Reading it while it is DBNull throws rather than
                ' reporting False.
                Return CType(Me(Me.tableEventPrice.PaidColumn), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableEventPrice.PaidColumn) = value
            End Set
        End Property

        Public Function IsPaidNull() As Boolean
            Return Me.IsNull(Me.tableEventPrice.PaidColumn)
        End Function

        Public Sub SetPaidNull()
            Me(Me.tableEventPrice.PaidColumn) = System.Convert.DBNull
        End Sub

        Public Property Attended() As Boolean
            Get
                ' Attended is a Boolean at index 34. Setting Nothing stores False.
                Return CType(Me(Me.tableEventPrice.AttendedColumn), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableEventPrice.AttendedColumn) = value
            End Set
        End Property

        Public Function IsAttendedNull() As Boolean
            Return Me.IsNull(Me.tableEventPrice.AttendedColumn)
        End Function

        Public Sub SetAttendedNull()
            Me(Me.tableEventPrice.AttendedColumn) = System.Convert.DBNull
        End Sub

        Public Property Comp() As String
            Get
                ' Comp holds a String, not a Boolean, so a test on it compares text.
                Return CType(Me(Me.tableEventPrice.CompColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableEventPrice.CompColumn) = value
            End Set
        End Property

        Public Function IsCompNull() As Boolean
            Return Me.IsNull(Me.tableEventPrice.CompColumn)
        End Function

        Public Sub SetCompNull()
            Me(Me.tableEventPrice.CompColumn) = System.Convert.DBNull
        End Sub

        Public Property DoNotInvoice() As String
            Get
                ' DoNotInvoice is also a String column, read and written as text with no
                ' conversion.
                Return CType(Me(Me.tableEventPrice.DoNotInvoiceColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableEventPrice.DoNotInvoiceColumn) = value
            End Set
        End Property

        Public Function IsDoNotInvoiceNull() As Boolean
            Return Me.IsNull(Me.tableEventPrice.DoNotInvoiceColumn)
        End Function

        Public Sub SetDoNotInvoiceNull()
            Me(Me.tableEventPrice.DoNotInvoiceColumn) = System.Convert.DBNull
        End Sub

        Public Property Amount() As Double
            Get
                ' Amount is stored as a Double. Nothing here computes it from Quantity, UnitPrice,
                ' BasePrice or FlatFee.
                Return CType(Me(Me.tableEventPrice.AmountColumn), Double)
            End Get
            Set(ByVal value As Double)
                Me(Me.tableEventPrice.AmountColumn) = value
            End Set
        End Property

        Public Function IsAmountNull() As Boolean
            Return Me.IsNull(Me.tableEventPrice.AmountColumn)
        End Function

        Public Sub SetAmountNull()
            Me(Me.tableEventPrice.AmountColumn) = System.Convert.DBNull
        End Sub

        Public Property Quantity() As Double
            Get
                ' Quantity returns a Double, so code expecting a count must convert it. For
                ' example, CInt(2.5) gives 2 under VB's banker's rounding.
                Return CType(Me(Me.tableEventPrice.QuantityColumn), Double)
            End Get
            Set(ByVal value As Double)
                Me(Me.tableEventPrice.QuantityColumn) = value
            End Set
        End Property

        Public Function IsQuantityNull() As Boolean
            Return Me.IsNull(Me.tableEventPrice.QuantityColumn)
        End Function

        Public Sub SetQuantityNull()
            Me(Me.tableEventPrice.QuantityColumn) = System.Convert.DBNull
        End Sub

        Public Property OrgInd() As Boolean
            Get
                ' OrgInd is a Boolean at index 39. It stands beside OrgName, but nothing here
                ' requires OrgName to be set when OrgInd is True.
                Return CType(Me(Me.tableEventPrice.OrgIndColumn), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableEventPrice.OrgIndColumn) = value
            End Set
        End Property

        Public Function IsOrgIndNull() As Boolean
            Return Me.IsNull(Me.tableEventPrice.OrgIndColumn)
        End Function

        Public Sub SetOrgIndNull()
            Me(Me.tableEventPrice.OrgIndColumn) = System.Convert.DBNull
        End Sub

        Public Property OrgName() As String
            Get
                ' OrgName is free text, stored separately from OrgProfileID.
                Return CType(Me(Me.tableEventPrice.OrgNameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableEventPrice.OrgNameColumn) = value
            End Set
        End Property

        Public Function IsOrgNameNull() As Boolean
            Return Me.IsNull(Me.tableEventPrice.OrgNameColumn)
        End Function

        Public Sub SetOrgNameNull()
            Me(Me.tableEventPrice.OrgNameColumn) = System.Convert.DBNull
        End Sub

        Public Property Title() As String
            Get
                ' Title is a String column at index 41, just before the CC_ columns.
                Return CType(Me(Me.tableEventPrice.TitleColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableEventPrice.TitleColumn) = value
            End Set
        End Property

        Public Function IsTitleNull() As Boolean
            Return Me.IsNull(Me.tableEventPrice.TitleColumn)
        End Function

        Public Sub SetTitleNull()
            Me(Me.tableEventPrice.TitleColumn) = System.Convert.DBNull
        End Sub

        Public Property CC_NameOnCard() As String
            Get
                ' The CC_ properties read and write plain strings. This class applies no
                ' formatting, trimming or masking to them.
                Return CType(Me(Me.tableEventPrice.CC_NameOnCardColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableEventPrice.CC_NameOnCardColumn) = value
            End Set
        End Property

        Public Function IsCC_NameOnCardNull() As Boolean
            Return Me.IsNull(Me.tableEventPrice.CC_NameOnCardColumn)
        End Function

        Public Sub SetCC_NameOnCardNull()
            Me(Me.tableEventPrice.CC_NameOnCardColumn) = System.Convert.DBNull
        End Sub

        Public Property CC_BillingAddress() As String
            Get
                ' CC_BillingAddress, CC_City, CC_State and CC_Zip are separate from Address1,
                ' City, State and Zip, and nothing here copies values between the two sets.
                Return CType(Me(Me.tableEventPrice.CC_BillingAddressColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableEventPrice.CC_BillingAddressColumn) = value
            End Set
        End Property

        Public Function IsCC_BillingAddressNull() As Boolean
            Return Me.IsNull(Me.tableEventPrice.CC_BillingAddressColumn)
        End Function

        Public Sub SetCC_BillingAddressNull()
            Me(Me.tableEventPrice.CC_BillingAddressColumn) = System.Convert.DBNull
        End Sub

        Public Property CC_City() As String
            Get
                Return CType(Me(Me.tableEventPrice.CC_CityColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableEventPrice.CC_CityColumn) = value
            End Set
        End Property

        Public Function IsCC_CityNull() As Boolean
            Return Me.IsNull(Me.tableEventPrice.CC_CityColumn)
        End Function

        Public Sub SetCC_CityNull()
            Me(Me.tableEventPrice.CC_CityColumn) = System.Convert.DBNull
        End Sub

        Public Property CC_State() As String
            Get
                Return CType(Me(Me.tableEventPrice.CC_StateColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableEventPrice.CC_StateColumn) = value
            End Set
        End Property

        Public Function IsCC_StateNull() As Boolean
            Return Me.IsNull(Me.tableEventPrice.CC_StateColumn)
        End Function

        Public Sub SetCC_StateNull()
            Me(Me.tableEventPrice.CC_StateColumn) = System.Convert.DBNull
        End Sub

        Public Property CC_Zip() As String
            Get
                Return CType(Me(Me.tableEventPrice.CC_ZipColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableEventPrice.CC_ZipColumn) = value
            End Set
        End Property

        Public Function IsCC_ZipNull() As Boolean
            Return Me.IsNull(Me.tableEventPrice.CC_ZipColumn)
        End Function

        Public Sub SetCC_ZipNull()
            Me(Me.tableEventPrice.CC_ZipColumn) = System.Convert.DBNull
        End Sub

        Public Property CC_CardNumber() As String
            Get
                ' The value comes back exactly as stored, including any spaces or separators.
                Return CType(Me(Me.tableEventPrice.CC_CardNumberColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableEventPrice.CC_CardNumberColumn) = value
            End Set
        End Property

        Public Function IsCC_CardNumberNull() As Boolean
            Return Me.IsNull(Me.tableEventPrice.CC_CardNumberColumn)
        End Function

        Public Sub SetCC_CardNumberNull()
            Me(Me.tableEventPrice.CC_CardNumberColumn) = System.Convert.DBNull
        End Sub

        Public Property CC_SecurityCode() As String
            Get
                ' Stored as a String, so leading zeros are kept.
                Return CType(Me(Me.tableEventPrice.CC_SecurityCodeColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableEventPrice.CC_SecurityCodeColumn) = value
            End Set
        End Property

        Public Function IsCC_SecurityCodeNull() As Boolean
            Return Me.IsNull(Me.tableEventPrice.CC_SecurityCodeColumn)
        End Function

        Public Sub SetCC_SecurityCodeNull()
            Me(Me.tableEventPrice.CC_SecurityCodeColumn) = System.Convert.DBNull
        End Sub

        Public Property CC_MonthExpire() As String
            Get
                ' Month and year of expiry are separate Strings. Compared as text, "10" sorts
                ' before "9", so convert them to numbers before comparing.
                Return CType(Me(Me.tableEventPrice.CC_MonthExpireColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableEventPrice.CC_MonthExpireColumn) = value
            End Set
        End Property

        Public Function IsCC_MonthExpireNull() As Boolean
            Return Me.IsNull(Me.tableEventPrice.CC_MonthExpireColumn)
        End Function

        Public Sub SetCC_MonthExpireNull()
            Me(Me.tableEventPrice.CC_MonthExpireColumn) = System.Convert.DBNull
        End Sub

        Public Property CC_YearExpire() As String
            Get
                ' CC_YearExpire is also text. A two-digit and a four-digit year are not made
                ' comparable here.
                Return CType(Me(Me.tableEventPrice.CC_YearExpireColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableEventPrice.CC_YearExpireColumn) = value
            End Set
        End Property

        Public Function IsCC_YearExpireNull() As Boolean
            Return Me.IsNull(Me.tableEventPrice.CC_YearExpireColumn)
        End Function

        Public Sub SetCC_YearExpireNull()
            Me(Me.tableEventPrice.CC_YearExpireColumn) = System.Convert.DBNull
        End Sub

        Public Property CC_TypeOfCard() As String
            Get
                ' CC_TypeOfCard is free text. No list of allowed values is checked.
                Return CType(Me(Me.tableEventPrice.CC_TypeOfCardColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableEventPrice.CC_TypeOfCardColumn) = value
            End Set
        End Property

        Public Function IsCC_TypeOfCardNull() As Boolean
            Return Me.IsNull(Me.tableEventPrice.CC_TypeOfCardColumn)
        End Function

        Public Sub SetCC_TypeOfCardNull()
            Me(Me.tableEventPrice.CC_TypeOfCardColumn) = System.Convert.DBNull
        End Sub

        Public Property PaymentOption() As Decimal
            Get
                ' The only Decimal property. Assigning Nothing stores 0D.
                Return CType(Me(Me.tableEventPrice.PaymentOptionColumn), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableEventPrice.PaymentOptionColumn) = value
            End Set
        End Property

        Public Function IsPaymentOptionNull() As Boolean
            Return Me.IsNull(Me.tableEventPrice.PaymentOptionColumn)
        End Function

        Public Sub SetPaymentOptionNull()
            Me(Me.tableEventPrice.PaymentOptionColumn) = System.Convert.DBNull
        End Sub

        Public Property PaymentTypeID() As Integer
            Get
                ' PaymentTypeID is an Integer at index 53, independent of PaymentOption and
                ' CheckNum.
                Return CType(Me(Me.tableEventPrice.PaymentTypeIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableEventPrice.PaymentTypeIDColumn) = value
            End Set
        End Property

        Public Function IsPaymentTypeIDNull() As Boolean
            Return Me.IsNull(Me.tableEventPrice.PaymentTypeIDColumn)
        End Function

        Public Sub SetPaymentTypeIDNull()
            Me(Me.tableEventPrice.PaymentTypeIDColumn) = System.Convert.DBNull
        End Sub

        Public Property CheckNum() As String
            Get
                ' CheckNum and RefNo are Strings, so leading zeros and letters are kept as given.
                Return CType(Me(Me.tableEventPrice.CheckNumColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableEventPrice.CheckNumColumn) = value
            End Set
        End Property

        Public Function IsCheckNumNull() As Boolean
            Return Me.IsNull(Me.tableEventPrice.CheckNumColumn)
        End Function

        Public Sub SetCheckNumNull()
            Me(Me.tableEventPrice.CheckNumColumn) = System.Convert.DBNull
        End Sub

        Public Property RefNo() As String
            Get
                Return CType(Me(Me.tableEventPrice.RefNoColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableEventPrice.RefNoColumn) = value
            End Set
        End Property

        Public Function IsRefNoNull() As Boolean
            Return Me.IsNull(Me.tableEventPrice.RefNoColumn)
        End Function

        Public Sub SetRefNoNull()
            Me(Me.tableEventPrice.RefNoColumn) = System.Convert.DBNull
        End Sub

        Public Property SignUpDate() As Date
            Get
                ' Assigning Nothing stores the year-1 default date rather than DBNull. Use
                ' SetSignUpDateNull to clear the column.
                Return CType(Me(Me.tableEventPrice.SignUpDateColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableEventPrice.SignUpDateColumn) = value
            End Set
        End Property

        Public Function IsSignUpDateNull() As Boolean
            Return Me.IsNull(Me.tableEventPrice.SignUpDateColumn)
        End Function

        Public Sub SetSignUpDateNull()
            Me(Me.tableEventPrice.SignUpDateColumn) = System.Convert.DBNull
        End Sub

        Public Property SurveyResponseID() As Integer
            Get
                ' SurveyResponseID is an Integer at index 57 and throws on DBNull.
                Return CType(Me(Me.tableEventPrice.SurveyResponseIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableEventPrice.SurveyResponseIDColumn) = value
            End Set
        End Property

        Public Function IsSurveyResponseIDNull() As Boolean
            Return Me.IsNull(Me.tableEventPrice.SurveyResponseIDColumn)
        End Function

        Public Sub SetSurveyResponseIDNull()
            Me(Me.tableEventPrice.SurveyResponseIDColumn) = System.Convert.DBNull
        End Sub

        Public Property Expr1() As String
            Get
                ' Expr1 at index 58 is a String column. Like Expr2 to Expr4, it is read and
                ' written with no conversion.
                Return CType(Me(Me.tableEventPrice.Expr1Column), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableEventPrice.Expr1Column) = value
            End Set
        End Property

        Public Function IsExpr1Null() As Boolean
            Return Me.IsNull(Me.tableEventPrice.Expr1Column)
        End Function

        Public Sub SetExpr1Null()
            Me(Me.tableEventPrice.Expr1Column) = System.Convert.DBNull
        End Sub

        Public Property Expr2() As String
            Get
                ' Expr2 is at index 59.
                Return CType(Me(Me.tableEventPrice.Expr2Column), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableEventPrice.Expr2Column) = value
            End Set
        End Property

        Public Function IsExpr2Null() As Boolean
            Return Me.IsNull(Me.tableEventPrice.Expr2Column)
        End Function

        Public Sub SetExpr2Null()
            Me(Me.tableEventPrice.Expr2Column) = System.Convert.DBNull
        End Sub

        Public Property Expr3() As String
            Get
                ' Expr3 is at index 60.
                Return CType(Me(Me.tableEventPrice.Expr3Column), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableEventPrice.Expr3Column) = value
            End Set
        End Property

        Public Function IsExpr3Null() As Boolean
            Return Me.IsNull(Me.tableEventPrice.Expr3Column)
        End Function

        Public Sub SetExpr3Null()
            Me(Me.tableEventPrice.Expr3Column) = System.Convert.DBNull
        End Sub

        Public Property Expr4() As String
            Get
                ' Expr4 is at index 61, the last value AddEventPriceRow places in its array.
                Return CType(Me(Me.tableEventPrice.Expr4Column), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableEventPrice.Expr4Column) = value
            End Set
        End Property

        Public Function IsExpr4Null() As Boolean
            ' Returns True when Expr4 holds DBNull, which is its state on a new row until
            ' something is assigned.
            Return Me.IsNull(Me.tableEventPrice.Expr4Column)
        End Function

        Public Sub SetExpr4Null()
            ' Clearing the column on an attached row raises the table's change events, just as a
            ' normal assignment does.
            Me(Me.tableEventPrice.Expr4Column) = System.Convert.DBNull
        End Sub
    End Class

    ''' <summary>
    ''' Event data for the typed row events. It pairs the affected row with the DataRowAction
    ''' reported by the base event.
    ''' </summary>
    Public Class EventPriceRowChangeEvent
        Inherits System.EventArgs

        ''' <summary>
        ''' Set once in the constructor and never changed, so handlers all see the same row and
        ''' action.
        ''' </summary>
        Private eventRow As EventPriceRow
        Private eventAction As System.Data.DataRowAction

        ''' <summary>
        ''' Built by the four On... overrides of EventPriceDataTable, each passing the base event's
        ''' row cast to EventPriceRow together with e.Action.
        ''' </summary>
        Public Sub New(ByVal row As EventPriceRow, ByVal action As System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As EventPriceRow
            Get
                ' The row may be in the Deleted state when the args come from the Deleted event.
                ' Its typed properties then throw.
                Return Me.eventRow
            End Get
        End Property

        Public ReadOnly Property Action() As System.Data.DataRowAction
            Get
                ' Tells handlers which kind of change caused the event, for example Add, Change,
                ' Delete or Commit.
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
