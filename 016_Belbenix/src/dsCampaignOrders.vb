''' <summary>
''' Typed DataSet dsCampaignOrders: AdCampaignOrder.
''' Tables and columns are those that AdCampaignOrderTableAdapter, IG_AdCampaignOrder, frmAdCampaign, frmAdCampaignOrderCompletedDialog select and read (designer TableMappings, SELECT text,
''' typed row members); the column types follow the adapters' SqlParameters.
''' </summary>
<System.Serializable(), System.ComponentModel.DesignerCategoryAttribute("code"), System.ComponentModel.ToolboxItem(True), System.Xml.Serialization.XmlRootAttribute("dsCampaignOrders")>
Partial Public Class dsCampaignOrders
    Inherits System.Data.DataSet

    ''' <summary>
    ''' Cached typed reference to the AdCampaignOrder table. The AdCampaignOrder property returns
    ''' it, and InitVars refreshes it after Clone so that it matches the table actually held in
    ''' Tables.
    ''' </summary>
    Private tableAdCampaignOrder As AdCampaignOrderDataTable

    ''' <summary>
    ''' Creates the one table, whose constructor defines all 66 columns, and then registers it. A
    ''' new instance can take rows at once without loading any schema.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsCampaignOrders"
        Me.Namespace = "http://www.tempuri.org/dsCampaignOrders.xsd"
        Me.tableAdCampaignOrder = New AdCampaignOrderDataTable()
        ' Registration in Tables is what lets InitVars find the table again by its name
        ' "AdCampaignOrder".
        MyBase.Tables.Add(Me.tableAdCampaignOrder)
    End Sub

    ''' <summary>
    ''' Hidden from property grids. The code serializer writes the table's contents instead of
    ''' assigning the property, since the property is read-only.
    ''' </summary>
    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property AdCampaignOrder() As AdCampaignOrderDataTable
        Get
            Return Me.tableAdCampaignOrder
        End Get
    End Property

    ''' <summary>
    ''' The base Clone produces the copy's table collection itself, so the copy's cached field is
    ''' re-read by InitVars before the copy is returned. The clone carries the 66 columns and their
    ''' types but no rows.
    ''' </summary>
    Public Overrides Function Clone() As System.Data.DataSet
        Dim cln As dsCampaignOrders = CType(MyBase.Clone, dsCampaignOrders)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        ' Name lookup: a missing table leaves the field Nothing, and a table of another class
        ' throws InvalidCastException at the CType.
        Me.tableAdCampaignOrder = CType(MyBase.Tables("AdCampaignOrder"), AdCampaignOrderDataTable)
    End Sub

    ''' <summary>
    ''' Signature shared by the four typed row events that the table's change overrides raise.
    ''' </summary>
    Public Delegate Sub AdCampaignOrderRowChangeEventHandler(ByVal sender As Object, ByVal e As AdCampaignOrderRowChangeEvent)

    <System.Serializable()>
    Partial Public Class AdCampaignOrderDataTable
        Inherits System.Data.DataTable
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Columns are added in a fixed order that sets their ordinals, from 0 for ReportName to 65
        ''' for CompletedBy. AddAdCampaignOrderRow fills them by position, so inserting, removing or
        ''' reordering a line here shifts every later argument into the wrong column.
        ''' </summary>
        Public Sub New()
            ' No AllowDBNull, DefaultValue, MaxLength, unique or primary-key settings follow.
            ' Every column therefore accepts DBNull, a new row starts with DBNull everywhere,
            ' duplicate rows are allowed, and Rows.Find has no key to search.
            MyBase.New("AdCampaignOrder")
            Me.Columns.Add("ReportName", GetType(String))
            Me.Columns.Add("Campaign", GetType(String))
            Me.Columns.Add("CampaignItem", GetType(String))
            ' OrderID sits at ordinal 3. A separate OrderID1 column is added later at ordinal 42,
            ' and no constraint relates the two.
            Me.Columns.Add("OrderID", GetType(Integer))
            Me.Columns.Add("AdCampaignID", GetType(Integer))
            ' SoldBy is an Integer column, while SoldByName further down is a separate String
            ' column. Nothing keeps the two consistent.
            Me.Columns.Add("SoldBy", GetType(Integer))
            Me.Columns.Add("OrgName", GetType(String))
            Me.Columns.Add("BusinessCategory", GetType(String))
            Me.Columns.Add("ContactPerson", GetType(String))
            Me.Columns.Add("Title", GetType(String))
            Me.Columns.Add("Address1", GetType(String))
            Me.Columns.Add("Address2", GetType(String))
            Me.Columns.Add("City", GetType(String))
            Me.Columns.Add("State", GetType(String))
            Me.Columns.Add("Zip", GetType(String))
            Me.Columns.Add("Phone", GetType(String))
            Me.Columns.Add("Fax", GetType(String))
            Me.Columns.Add("Mobile", GetType(String))
            Me.Columns.Add("Email", GetType(String))
            Me.Columns.Add("Website", GetType(String))
            Me.Columns.Add("PaymentType", GetType(String))
            Me.Columns.Add("CardType", GetType(String))
            ' Card fields from CardType to PIN are plain strings at ordinals 21 to 24, with no
            ' length or format rule applied by the table.
            Me.Columns.Add("CardNumber", GetType(String))
            Me.Columns.Add("NameOnCard", GetType(String))
            Me.Columns.Add("PIN", GetType(String))
            ' Both ValidThru columns are plain Integers with no range check, so a month of 13 or a
            ' year of 0 is stored exactly as given.
            Me.Columns.Add("ValidThruMonth", GetType(Integer))
            Me.Columns.Add("ValidThruYear", GetType(Integer))
            Me.Columns.Add("CC_Address1", GetType(String))
            Me.Columns.Add("CC_Address2", GetType(String))
            Me.Columns.Add("CC_City", GetType(String))
            Me.Columns.Add("CC_State", GetType(String))
            Me.Columns.Add("CC_Zip", GetType(String))
            Me.Columns.Add("CC_Phone", GetType(String))
            Me.Columns.Add("CheckNumber", GetType(String))
            ' InvoiceNum is Decimal rather than Integer, so readers receive a Decimal even when it
            ' holds a whole number such as 1001.
            Me.Columns.Add("InvoiceNum", GetType(Decimal))
            Me.Columns.Add("ClientProfileID", GetType(Integer))
            Me.Columns.Add("ProfileID", GetType(Integer))
            Me.Columns.Add("Comments", GetType(String))
            Me.Columns.Add("Tax", GetType(Decimal))
            Me.Columns.Add("InitialPayment", GetType(Decimal))
            ' Date columns here and below hold DateTime values. A Date argument always carries a
            ' value, so only the SetXxxNull methods can leave one of these columns null.
            Me.Columns.Add("OrderDate", GetType(Date))
            Me.Columns.Add("OrderDetailID", GetType(Integer))
            Me.Columns.Add("OrderID1", GetType(Integer))
            Me.Columns.Add("Descr", GetType(String))
            Me.Columns.Add("ItemNum", GetType(Integer))
            Me.Columns.Add("Category", GetType(String))
            ' Quantity, and Amount below, are Double, while Rate, Tax and InitialPayment are
            ' Decimal. In Visual Basic an expression mixing them, such as Quantity 2.0 times Rate
            ' 19.99, yields a Double, so exact Decimal arithmetic needs an explicit conversion.
            Me.Columns.Add("Quantity", GetType(Double))
            Me.Columns.Add("Rate", GetType(Decimal))
            Me.Columns.Add("LineItemID", GetType(Integer))
            Me.Columns.Add("AdCampaignItemID", GetType(Integer))
            Me.Columns.Add("BillingID", GetType(Integer))
            Me.Columns.Add("URL", GetType(String))
            Me.Columns.Add("Amount", GetType(Double))
            Me.Columns.Add("ItemName", GetType(String))
            ' The end period is added before the start period, so ordinal 54 is the end date and
            ' 55 the start date. Any positional code must follow that order.
            Me.Columns.Add("ServicePeriod_EndPeriod", GetType(Date))
            Me.Columns.Add("ServicePeriod_StartPeriod", GetType(Date))
            Me.Columns.Add("SalesID", GetType(Integer))
            Me.Columns.Add("BillingCycle", GetType(String))
            Me.Columns.Add("SoldByName", GetType(String))
            Me.Columns.Add("BannerID", GetType(Integer))
            Me.Columns.Add("ListingID", GetType(Integer))
            Me.Columns.Add("DateCompleted", GetType(Date))
            ' Completed and Cancelled are independent Boolean columns. Nothing here keeps them
            ' exclusive or ties them to DateCompleted or DateCancelled.
            Me.Columns.Add("Completed", GetType(Boolean))
            Me.Columns.Add("Cancelled", GetType(Boolean))
            Me.Columns.Add("DateCancelled", GetType(Date))
            ' Last column, at ordinal 65. It must stay the last element of the ItemArray built in
            ' AddAdCampaignOrderRow.
            Me.Columns.Add("CompletedBy", GetType(String))
        End Sub

        ''' <summary>
        ''' Each column accessor looks its column up by name on every call rather than caching it.
        ''' If the column has been removed the result is Nothing, and the row members that depend on
        ''' it fail.
        ''' </summary>
        Public ReadOnly Property ReportNameColumn() As System.Data.DataColumn
            Get
                ' The string must match the name used in the constructor. The collection also
                ' accepts a different letter case when exactly one column matches.
                Return Me.Columns("ReportName")
            End Get
        End Property

        Public ReadOnly Property CampaignColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Campaign")
            End Get
        End Property

        Public ReadOnly Property CampaignItemColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("CampaignItem")
            End Get
        End Property

        ''' <summary>
        ''' The row's OrderID getter, setter and null helpers all go through this lookup, so
        ''' renaming the column in the constructor without changing this string breaks all four.
        ''' </summary>
        Public ReadOnly Property OrderIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("OrderID")
            End Get
        End Property

        Public ReadOnly Property AdCampaignIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("AdCampaignID")
            End Get
        End Property

        Public ReadOnly Property SoldByColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("SoldBy")
            End Get
        End Property

        Public ReadOnly Property OrgNameColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("OrgName")
            End Get
        End Property

        Public ReadOnly Property BusinessCategoryColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("BusinessCategory")
            End Get
        End Property

        Public ReadOnly Property ContactPersonColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ContactPerson")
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

        Public ReadOnly Property PhoneColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Phone")
            End Get
        End Property

        Public ReadOnly Property FaxColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Fax")
            End Get
        End Property

        Public ReadOnly Property MobileColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Mobile")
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

        Public ReadOnly Property PaymentTypeColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("PaymentType")
            End Get
        End Property

        Public ReadOnly Property CardTypeColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("CardType")
            End Get
        End Property

        ''' <summary>
        ''' Like every accessor here, this returns the DataColumn object itself. Callers can use it
        ''' with a row's IsNull or indexer to read the value without the typed cast.
        ''' </summary>
        Public ReadOnly Property CardNumberColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("CardNumber")
            End Get
        End Property

        Public ReadOnly Property NameOnCardColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("NameOnCard")
            End Get
        End Property

        Public ReadOnly Property PINColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("PIN")
            End Get
        End Property

        Public ReadOnly Property ValidThruMonthColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ValidThruMonth")
            End Get
        End Property

        Public ReadOnly Property ValidThruYearColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ValidThruYear")
            End Get
        End Property

        Public ReadOnly Property CC_Address1Column() As System.Data.DataColumn
            Get
                Return Me.Columns("CC_Address1")
            End Get
        End Property

        Public ReadOnly Property CC_Address2Column() As System.Data.DataColumn
            Get
                Return Me.Columns("CC_Address2")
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

        Public ReadOnly Property CC_PhoneColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("CC_Phone")
            End Get
        End Property

        Public ReadOnly Property CheckNumberColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("CheckNumber")
            End Get
        End Property

        Public ReadOnly Property InvoiceNumColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("InvoiceNum")
            End Get
        End Property

        Public ReadOnly Property ClientProfileIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ClientProfileID")
            End Get
        End Property

        Public ReadOnly Property ProfileIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ProfileID")
            End Get
        End Property

        Public ReadOnly Property CommentsColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Comments")
            End Get
        End Property

        Public ReadOnly Property TaxColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Tax")
            End Get
        End Property

        Public ReadOnly Property InitialPaymentColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("InitialPayment")
            End Get
        End Property

        Public ReadOnly Property OrderDateColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("OrderDate")
            End Get
        End Property

        Public ReadOnly Property OrderDetailIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("OrderDetailID")
            End Get
        End Property

        ''' <summary>
        ''' Resolves to the column at ordinal 42, not to the one returned by OrderIDColumn.
        ''' </summary>
        Public ReadOnly Property OrderID1Column() As System.Data.DataColumn
            Get
                Return Me.Columns("OrderID1")
            End Get
        End Property

        Public ReadOnly Property DescrColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Descr")
            End Get
        End Property

        Public ReadOnly Property ItemNumColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ItemNum")
            End Get
        End Property

        Public ReadOnly Property CategoryColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Category")
            End Get
        End Property

        Public ReadOnly Property QuantityColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Quantity")
            End Get
        End Property

        Public ReadOnly Property RateColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Rate")
            End Get
        End Property

        Public ReadOnly Property LineItemIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("LineItemID")
            End Get
        End Property

        Public ReadOnly Property AdCampaignItemIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("AdCampaignItemID")
            End Get
        End Property

        Public ReadOnly Property BillingIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("BillingID")
            End Get
        End Property

        Public ReadOnly Property URLColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("URL")
            End Get
        End Property

        Public ReadOnly Property AmountColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Amount")
            End Get
        End Property

        Public ReadOnly Property ItemNameColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ItemName")
            End Get
        End Property

        ''' <summary>
        ''' Returns ordinal 54. ServicePeriod_StartPeriodColumn below returns 55, the reverse of
        ''' what a start-then-end reading of the names suggests.
        ''' </summary>
        Public ReadOnly Property ServicePeriod_EndPeriodColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ServicePeriod_EndPeriod")
            End Get
        End Property

        Public ReadOnly Property ServicePeriod_StartPeriodColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ServicePeriod_StartPeriod")
            End Get
        End Property

        Public ReadOnly Property SalesIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("SalesID")
            End Get
        End Property

        Public ReadOnly Property BillingCycleColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("BillingCycle")
            End Get
        End Property

        Public ReadOnly Property SoldByNameColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("SoldByName")
            End Get
        End Property

        Public ReadOnly Property BannerIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("BannerID")
            End Get
        End Property

        Public ReadOnly Property ListingIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ListingID")
            End Get
        End Property

        Public ReadOnly Property DateCompletedColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("DateCompleted")
            End Get
        End Property

        ''' <summary>
        ''' Used by both the Completed getter and IsCompletedNull. Reading one of these Boolean
        ''' columns safely means checking IsNull through this column first.
        ''' </summary>
        Public ReadOnly Property CompletedColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Completed")
            End Get
        End Property

        Public ReadOnly Property CancelledColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Cancelled")
            End Get
        End Property

        Public ReadOnly Property DateCancelledColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("DateCancelled")
            End Get
        End Property

        ''' <summary>
        ''' Last of the 66 accessors, mirroring the last column added in the constructor.
        ''' </summary>
        Public ReadOnly Property CompletedByColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("CompletedBy")
            End Get
        End Property

        ''' <summary>
        ''' Counts all rows in the collection, including Deleted rows until their changes are
        ''' accepted.
        ''' </summary>
        <System.ComponentModel.Browsable(False)>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Zero-based over the same collection Count measures, so it can return a Deleted row,
        ''' whose typed members then throw on read.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As AdCampaignOrderRow
            Get
                Return CType(Me.Rows(index), AdCampaignOrderRow)
            End Get
        End Property

        ''' <summary>
        ''' The four typed events below are raised from the On... overrides, each after the base
        ''' event. The row is passed cast to AdCampaignOrderRow, together with the same
        ''' DataRowAction.
        ''' </summary>
        Public Event AdCampaignOrderRowChanging As AdCampaignOrderRowChangeEventHandler
        Public Event AdCampaignOrderRowChanged As AdCampaignOrderRowChangeEventHandler
        Public Event AdCampaignOrderRowDeleting As AdCampaignOrderRowChangeEventHandler
        Public Event AdCampaignOrderRowDeleted As AdCampaignOrderRowChangeEventHandler

        ''' <summary>
        ''' The row must come from this table's NewAdCampaignOrderRow or NewRow and must not already
        ''' belong to a table, otherwise Rows.Add throws.
        ''' </summary>
        Public Overloads Sub AddAdCampaignOrderRow(ByVal row As AdCampaignOrderRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Parameters follow the constructor's column order exactly. Value-type arguments cannot
        ''' carry DBNull, so every Integer, Decimal, Double, Date and Boolean column filled this way
        ''' gets a real value. To leave such a column null, create the row with
        ''' NewAdCampaignOrderRow and call the matching SetXxxNull instead.
        ''' </summary>
        Public Overloads Function AddAdCampaignOrderRow(ByVal ReportName As String, ByVal Campaign As String, ByVal CampaignItem As String, ByVal OrderID As Integer, ByVal AdCampaignID As Integer, ByVal SoldBy As Integer, ByVal OrgName As String, ByVal BusinessCategory As String, ByVal ContactPerson As String, ByVal Title As String, ByVal Address1 As String, ByVal Address2 As String, ByVal City As String, ByVal State As String, ByVal Zip As String, ByVal Phone As String, ByVal Fax As String, ByVal Mobile As String, ByVal Email As String, ByVal Website As String, ByVal PaymentType As String, ByVal CardType As String, ByVal CardNumber As String, ByVal NameOnCard As String, ByVal PIN As String, ByVal ValidThruMonth As Integer, ByVal ValidThruYear As Integer, ByVal CC_Address1 As String, ByVal CC_Address2 As String, ByVal CC_City As String, ByVal CC_State As String, ByVal CC_Zip As String, ByVal CC_Phone As String, ByVal CheckNumber As String, ByVal InvoiceNum As Decimal, ByVal ClientProfileID As Integer, ByVal ProfileID As Integer, ByVal Comments As String, ByVal Tax As Decimal, ByVal InitialPayment As Decimal, ByVal OrderDate As Date, ByVal OrderDetailID As Integer, ByVal OrderID1 As Integer, ByVal Descr As String, ByVal ItemNum As Integer, ByVal Category As String, ByVal Quantity As Double, ByVal Rate As Decimal, ByVal LineItemID As Integer, ByVal AdCampaignItemID As Integer, ByVal BillingID As Integer, ByVal URL As String, ByVal Amount As Double, ByVal ItemName As String, ByVal ServicePeriod_EndPeriod As Date, ByVal ServicePeriod_StartPeriod As Date, ByVal SalesID As Integer, ByVal BillingCycle As String, ByVal SoldByName As String, ByVal BannerID As Integer, ByVal ListingID As Integer, ByVal DateCompleted As Date, ByVal Completed As Boolean, ByVal Cancelled As Boolean, ByVal DateCancelled As Date, ByVal CompletedBy As String) As AdCampaignOrderRow
            ' NewRow goes through NewRowFromBuilder, so this cast cannot fail.
            Dim row As AdCampaignOrderRow = CType(Me.NewRow, AdCampaignOrderRow)
            ' Element i goes to the column at ordinal i. For example, index 3 receives OrderID, 40
            ' OrderDate, 54 ServicePeriod_EndPeriod, 62 Completed and 65 CompletedBy. The row is
            ' still detached here, so no row-change events fire yet.
            row.ItemArray = New Object() {ReportName, Campaign, CampaignItem, OrderID, AdCampaignID, SoldBy, OrgName, BusinessCategory, ContactPerson, Title, Address1, Address2, City, State, Zip, Phone, Fax, Mobile, Email, Website, PaymentType, CardType, CardNumber, NameOnCard, PIN, ValidThruMonth, ValidThruYear, CC_Address1, CC_Address2, CC_City, CC_State, CC_Zip, CC_Phone, CheckNumber, InvoiceNum, ClientProfileID, ProfileID, Comments, Tax, InitialPayment, OrderDate, OrderDetailID, OrderID1, Descr, ItemNum, Category, Quantity, Rate, LineItemID, AdCampaignItemID, BillingID, URL, Amount, ItemName, ServicePeriod_EndPeriod, ServicePeriod_StartPeriod, SalesID, BillingCycle, SoldByName, BannerID, ListingID, DateCompleted, Completed, Cancelled, DateCancelled, CompletedBy}
            ' Adding raises RowChanging and RowChanged with action Add, which reach the typed
            ' events through the overrides below.
            Me.Rows.Add(row)
            ' Returns the same row, now attached, so the caller can go on editing it.
            Return row
        End Function

        ''' <summary>
        ''' The row comes back detached, with every column DBNull. It joins the table only when
        ''' passed to AddAdCampaignOrderRow.
        ''' </summary>
        Public Function NewAdCampaignOrderRow() As AdCampaignOrderRow
            Return CType(Me.NewRow, AdCampaignOrderRow)
        End Function

        ''' <summary>
        ''' Removes the row from the collection at once. By contrast, the row's own Delete keeps it
        ''' in the collection as Deleted until changes are accepted.
        ''' </summary>
        Public Sub RemoveAdCampaignOrderRow(ByVal row As AdCampaignOrderRow)
            Me.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' Enumerates the untyped Rows collection. Items are typed as Object but are each an
        ''' AdCampaignOrderRow at run time, so For Each with that type works.
        ''' </summary>
        Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator()
        End Function

        ''' <summary>
        ''' The table calls this when it clones or copies itself, so the copy is again an
        ''' AdCampaignOrderDataTable with the typed members.
        ''' </summary>
        Protected Overrides Function CreateInstance() As System.Data.DataTable
            Return New AdCampaignOrderDataTable()
        End Function

        ''' <summary>
        ''' Every row the table makes, through NewRow or while loading data, is built here. That is
        ''' what lets Item, the events and the Add overload cast to AdCampaignOrderRow.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New AdCampaignOrderRow(builder)
        End Function

        ''' <summary>
        ''' Tells the table which row class to use for arrays of rows, so arrays such as those
        ''' returned by Select can be cast to AdCampaignOrderRow().
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(AdCampaignOrderRow)
        End Function

        Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
            ' Base RowChanged handlers run before the typed event. e.Action tells whether the row
            ' was added, changed, committed or rolled back.
            MyBase.OnRowChanged(e)
            RaiseEvent AdCampaignOrderRowChanged(Me, New AdCampaignOrderRowChangeEvent(CType(e.Row, AdCampaignOrderRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            ' Fires before the change takes effect. An exception thrown by a handler propagates to
            ' the code that made the change.
            RaiseEvent AdCampaignOrderRowChanging(Me, New AdCampaignOrderRowChangeEvent(CType(e.Row, AdCampaignOrderRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            ' When this fires the row is already Deleted, so reading its typed properties throws
            ' DeletedRowInaccessibleException. Only the row reference and its original version can
            ' still be read.
            RaiseEvent AdCampaignOrderRowDeleted(Me, New AdCampaignOrderRowChangeEvent(CType(e.Row, AdCampaignOrderRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleting(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            ' Fires before the deletion, while the row's current values can still be read through
            ' the typed properties.
            RaiseEvent AdCampaignOrderRowDeleting(Me, New AdCampaignOrderRowChangeEvent(CType(e.Row, AdCampaignOrderRow), e.Action))
        End Sub
    End Class

    Partial Public Class AdCampaignOrderRow
        Inherits System.Data.DataRow

        ''' <summary>
        ''' Typed owner table, cached once so that each property reaches its column accessor without
        ''' a cast.
        ''' </summary>
        Private tableAdCampaignOrder As AdCampaignOrderDataTable

        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' Me.Table is already this row's AdCampaignOrderDataTable when NewRowFromBuilder
            ' constructs the row, and the cast relies on that.
            Me.tableAdCampaignOrder = CType(Me.Table, AdCampaignOrderDataTable)
        End Sub

        ''' <summary>
        ''' Each typed property reads or writes its column through the table's name-based accessor.
        ''' The getter converts the stored object with CType, which throws InvalidCastException when
        ''' the column holds DBNull, as every column does on a new row.
        ''' </summary>
        Public Property ReportName() As String
            Get
                ' Check IsReportNameNull first whenever the value may be missing.
                Return CType(Me(Me.tableAdCampaignOrder.ReportNameColumn), String)
            End Get
            Set(ByVal value As String)
                ' On a row that belongs to the table, each assignment raises RowChanging and
                ' RowChanged with action Change, so typed handlers run once per property set.
                Me(Me.tableAdCampaignOrder.ReportNameColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Returns True for DBNull, which includes a newly created row that has not been assigned.
        ''' </summary>
        Public Function IsReportNameNull() As Boolean
            Return Me.IsNull(Me.tableAdCampaignOrder.ReportNameColumn)
        End Function

        ''' <summary>
        ''' Convert.DBNull is DBNull.Value. This is the only way these members provide to clear a
        ''' column.
        ''' </summary>
        Public Sub SetReportNameNull()
            Me(Me.tableAdCampaignOrder.ReportNameColumn) = System.Convert.DBNull
        End Sub

        Public Property Campaign() As String
            Get
                ' Throws on DBNull just like ReportName, so reading Campaign needs IsCampaignNull
                ' first on rows where the value may be missing.
                Return CType(Me(Me.tableAdCampaignOrder.CampaignColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableAdCampaignOrder.CampaignColumn) = value
            End Set
        End Property

        Public Function IsCampaignNull() As Boolean
            Return Me.IsNull(Me.tableAdCampaignOrder.CampaignColumn)
        End Function

        Public Sub SetCampaignNull()
            Me(Me.tableAdCampaignOrder.CampaignColumn) = System.Convert.DBNull
        End Sub

        Public Property CampaignItem() As String
            Get
                ' String columns return the stored text unchanged. An empty string is a value and
                ' is distinct from DBNull, so IsCampaignItemNull returns False for it.
                Return CType(Me(Me.tableAdCampaignOrder.CampaignItemColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableAdCampaignOrder.CampaignItemColumn) = value
            End Set
        End Property

        Public Function IsCampaignItemNull() As Boolean
            Return Me.IsNull(Me.tableAdCampaignOrder.CampaignItemColumn)
        End Function

        Public Sub SetCampaignItemNull()
            Me(Me.tableAdCampaignOrder.CampaignItemColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Integer getter: the stored value is unboxed to Integer. For example, on a row fresh from
        ''' NewAdCampaignOrderRow this throws, but after OrderID = 1042 it returns 1042 and
        ''' IsOrderIDNull returns False.
        ''' </summary>
        Public Property OrderID() As Integer
            Get
                Return CType(Me(Me.tableAdCampaignOrder.OrderIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                ' The Integer is boxed into the column at ordinal 3. Setting the same value again
                ' still raises the change events.
                Me(Me.tableAdCampaignOrder.OrderIDColumn) = value
            End Set
        End Property

        Public Function IsOrderIDNull() As Boolean
            Return Me.IsNull(Me.tableAdCampaignOrder.OrderIDColumn)
        End Function

        ''' <summary>
        ''' An Integer cannot hold DBNull, so this is the only way back to null for OrderID.
        ''' </summary>
        Public Sub SetOrderIDNull()
            Me(Me.tableAdCampaignOrder.OrderIDColumn) = System.Convert.DBNull
        End Sub

        Public Property AdCampaignID() As Integer
            Get
                ' Same unboxing as OrderID. A null AdCampaignID throws here rather than reading as
                ' 0.
                Return CType(Me(Me.tableAdCampaignOrder.AdCampaignIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableAdCampaignOrder.AdCampaignIDColumn) = value
            End Set
        End Property

        Public Function IsAdCampaignIDNull() As Boolean
            Return Me.IsNull(Me.tableAdCampaignOrder.AdCampaignIDColumn)
        End Function

        Public Sub SetAdCampaignIDNull()
            Me(Me.tableAdCampaignOrder.AdCampaignIDColumn) = System.Convert.DBNull
        End Sub

        Public Property SoldBy() As Integer
            Get
                ' Returns only the Integer stored in SoldBy. The text shown for the seller lives
                ' in the separate SoldByName column.
                Return CType(Me(Me.tableAdCampaignOrder.SoldByColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableAdCampaignOrder.SoldByColumn) = value
            End Set
        End Property

        Public Function IsSoldByNull() As Boolean
            Return Me.IsNull(Me.tableAdCampaignOrder.SoldByColumn)
        End Function

        Public Sub SetSoldByNull()
            Me(Me.tableAdCampaignOrder.SoldByColumn) = System.Convert.DBNull
        End Sub

        Public Property OrgName() As String
            Get
                ' Throws InvalidCastException on DBNull, like every String getter here. Code that
                ' builds display text should test IsOrgNameNull before reading.
                Return CType(Me(Me.tableAdCampaignOrder.OrgNameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableAdCampaignOrder.OrgNameColumn) = value
            End Set
        End Property

        Public Function IsOrgNameNull() As Boolean
            Return Me.IsNull(Me.tableAdCampaignOrder.OrgNameColumn)
        End Function

        Public Sub SetOrgNameNull()
            Me(Me.tableAdCampaignOrder.OrgNameColumn) = System.Convert.DBNull
        End Sub

        Public Property BusinessCategory() As String
            Get
                Return CType(Me(Me.tableAdCampaignOrder.BusinessCategoryColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableAdCampaignOrder.BusinessCategoryColumn) = value
            End Set
        End Property

        Public Function IsBusinessCategoryNull() As Boolean
            Return Me.IsNull(Me.tableAdCampaignOrder.BusinessCategoryColumn)
        End Function

        Public Sub SetBusinessCategoryNull()
            Me(Me.tableAdCampaignOrder.BusinessCategoryColumn) = System.Convert.DBNull
        End Sub

        Public Property ContactPerson() As String
            Get
                Return CType(Me(Me.tableAdCampaignOrder.ContactPersonColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableAdCampaignOrder.ContactPersonColumn) = value
            End Set
        End Property

        Public Function IsContactPersonNull() As Boolean
            Return Me.IsNull(Me.tableAdCampaignOrder.ContactPersonColumn)
        End Function

        Public Sub SetContactPersonNull()
            Me(Me.tableAdCampaignOrder.ContactPersonColumn) = System.Convert.DBNull
        End Sub

        Public Property Title() As String
            Get
                Return CType(Me(Me.tableAdCampaignOrder.TitleColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableAdCampaignOrder.TitleColumn) = value
            End Set
        End Property

        Public Function IsTitleNull() As Boolean
            Return Me.IsNull(Me.tableAdCampaignOrder.TitleColumn)
        End Function

        Public Sub SetTitleNull()
            Me(Me.tableAdCampaignOrder.TitleColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Address1 and Address2 are independent columns. Either may be null while the other holds
        ''' text.
        ''' </summary>
        Public Property Address1() As String
            Get
                Return CType(Me(Me.tableAdCampaignOrder.Address1Column), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableAdCampaignOrder.Address1Column) = value
            End Set
        End Property

        Public Function IsAddress1Null() As Boolean
            Return Me.IsNull(Me.tableAdCampaignOrder.Address1Column)
        End Function

        Public Sub SetAddress1Null()
            Me(Me.tableAdCampaignOrder.Address1Column) = System.Convert.DBNull
        End Sub

        Public Property Address2() As String
            Get
                Return CType(Me(Me.tableAdCampaignOrder.Address2Column), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableAdCampaignOrder.Address2Column) = value
            End Set
        End Property

        Public Function IsAddress2Null() As Boolean
            Return Me.IsNull(Me.tableAdCampaignOrder.Address2Column)
        End Function

        Public Sub SetAddress2Null()
            Me(Me.tableAdCampaignOrder.Address2Column) = System.Convert.DBNull
        End Sub

        Public Property City() As String
            Get
                Return CType(Me(Me.tableAdCampaignOrder.CityColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableAdCampaignOrder.CityColumn) = value
            End Set
        End Property

        Public Function IsCityNull() As Boolean
            Return Me.IsNull(Me.tableAdCampaignOrder.CityColumn)
        End Function

        Public Sub SetCityNull()
            Me(Me.tableAdCampaignOrder.CityColumn) = System.Convert.DBNull
        End Sub

        Public Property State() As String
            Get
                Return CType(Me(Me.tableAdCampaignOrder.StateColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableAdCampaignOrder.StateColumn) = value
            End Set
        End Property

        Public Function IsStateNull() As Boolean
            Return Me.IsNull(Me.tableAdCampaignOrder.StateColumn)
        End Function

        Public Sub SetStateNull()
            Me(Me.tableAdCampaignOrder.StateColumn) = System.Convert.DBNull
        End Sub

        Public Property Zip() As String
            Get
                Return CType(Me(Me.tableAdCampaignOrder.ZipColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableAdCampaignOrder.ZipColumn) = value
            End Set
        End Property

        Public Function IsZipNull() As Boolean
            Return Me.IsNull(Me.tableAdCampaignOrder.ZipColumn)
        End Function

        Public Sub SetZipNull()
            Me(Me.tableAdCampaignOrder.ZipColumn) = System.Convert.DBNull
        End Sub

        Public Property Phone() As String
            Get
                ' Phone, Fax and Mobile are stored as text, so formatting characters and leading
                ' zeros stay exactly as written.
                Return CType(Me(Me.tableAdCampaignOrder.PhoneColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableAdCampaignOrder.PhoneColumn) = value
            End Set
        End Property

        Public Function IsPhoneNull() As Boolean
            Return Me.IsNull(Me.tableAdCampaignOrder.PhoneColumn)
        End Function

        Public Sub SetPhoneNull()
            Me(Me.tableAdCampaignOrder.PhoneColumn) = System.Convert.DBNull
        End Sub

        Public Property Fax() As String
            Get
                Return CType(Me(Me.tableAdCampaignOrder.FaxColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableAdCampaignOrder.FaxColumn) = value
            End Set
        End Property

        Public Function IsFaxNull() As Boolean
            Return Me.IsNull(Me.tableAdCampaignOrder.FaxColumn)
        End Function

        Public Sub SetFaxNull()
            Me(Me.tableAdCampaignOrder.FaxColumn) = System.Convert.DBNull
        End Sub

        Public Property Mobile() As String
            Get
                Return CType(Me(Me.tableAdCampaignOrder.MobileColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableAdCampaignOrder.MobileColumn) = value
            End Set
        End Property

        Public Function IsMobileNull() As Boolean
            Return Me.IsNull(Me.tableAdCampaignOrder.MobileColumn)
        End Function

        Public Sub SetMobileNull()
            Me(Me.tableAdCampaignOrder.MobileColumn) = System.Convert.DBNull
        End Sub

        Public Property Email() As String
            Get
                Return CType(Me(Me.tableAdCampaignOrder.EmailColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableAdCampaignOrder.EmailColumn) = value
            End Set
        End Property

        Public Function IsEmailNull() As Boolean
            Return Me.IsNull(Me.tableAdCampaignOrder.EmailColumn)
        End Function

        Public Sub SetEmailNull()
            Me(Me.tableAdCampaignOrder.EmailColumn) = System.Convert.DBNull
        End Sub

        Public Property Website() As String
            Get
                Return CType(Me(Me.tableAdCampaignOrder.WebsiteColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableAdCampaignOrder.WebsiteColumn) = value
            End Set
        End Property

        Public Function IsWebsiteNull() As Boolean
            Return Me.IsNull(Me.tableAdCampaignOrder.WebsiteColumn)
        End Function

        Public Sub SetWebsiteNull()
            Me(Me.tableAdCampaignOrder.WebsiteColumn) = System.Convert.DBNull
        End Sub

        Public Property PaymentType() As String
            Get
                ' PaymentType is free text with no list of allowed values here, so comparisons
                ' against it must match the stored spelling and case.
                Return CType(Me(Me.tableAdCampaignOrder.PaymentTypeColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableAdCampaignOrder.PaymentTypeColumn) = value
            End Set
        End Property

        Public Function IsPaymentTypeNull() As Boolean
            Return Me.IsNull(Me.tableAdCampaignOrder.PaymentTypeColumn)
        End Function

        Public Sub SetPaymentTypeNull()
            Me(Me.tableAdCampaignOrder.PaymentTypeColumn) = System.Convert.DBNull
        End Sub

        Public Property CardType() As String
            Get
                Return CType(Me(Me.tableAdCampaignOrder.CardTypeColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableAdCampaignOrder.CardTypeColumn) = value
            End Set
        End Property

        Public Function IsCardTypeNull() As Boolean
            Return Me.IsNull(Me.tableAdCampaignOrder.CardTypeColumn)
        End Function

        Public Sub SetCardTypeNull()
            Me(Me.tableAdCampaignOrder.CardTypeColumn) = System.Convert.DBNull
        End Sub

        Public Property CardNumber() As String
            Get
                ' Stored as String, so a number with leading zeros keeps them. No masking or
                ' validation happens in this class.
                Return CType(Me(Me.tableAdCampaignOrder.CardNumberColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableAdCampaignOrder.CardNumberColumn) = value
            End Set
        End Property

        Public Function IsCardNumberNull() As Boolean
            Return Me.IsNull(Me.tableAdCampaignOrder.CardNumberColumn)
        End Function

        Public Sub SetCardNumberNull()
            Me(Me.tableAdCampaignOrder.CardNumberColumn) = System.Convert.DBNull
        End Sub

        Public Property NameOnCard() As String
            Get
                Return CType(Me(Me.tableAdCampaignOrder.NameOnCardColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableAdCampaignOrder.NameOnCardColumn) = value
            End Set
        End Property

        Public Function IsNameOnCardNull() As Boolean
            Return Me.IsNull(Me.tableAdCampaignOrder.NameOnCardColumn)
        End Function

        Public Sub SetNameOnCardNull()
            Me(Me.tableAdCampaignOrder.NameOnCardColumn) = System.Convert.DBNull
        End Sub

        Public Property PIN() As String
            Get
                ' Plain String column like the others. Nothing in this class changes the value on
                ' read or write.
                Return CType(Me(Me.tableAdCampaignOrder.PINColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableAdCampaignOrder.PINColumn) = value
            End Set
        End Property

        Public Function IsPINNull() As Boolean
            Return Me.IsNull(Me.tableAdCampaignOrder.PINColumn)
        End Function

        Public Sub SetPINNull()
            Me(Me.tableAdCampaignOrder.PINColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Returns whatever Integer was stored. 0 and 13 read back as readily as 1 to 12, because
        ''' the column applies no range.
        ''' </summary>
        Public Property ValidThruMonth() As Integer
            Get
                Return CType(Me(Me.tableAdCampaignOrder.ValidThruMonthColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableAdCampaignOrder.ValidThruMonthColumn) = value
            End Set
        End Property

        Public Function IsValidThruMonthNull() As Boolean
            Return Me.IsNull(Me.tableAdCampaignOrder.ValidThruMonthColumn)
        End Function

        Public Sub SetValidThruMonthNull()
            Me(Me.tableAdCampaignOrder.ValidThruMonthColumn) = System.Convert.DBNull
        End Sub

        Public Property ValidThruYear() As Integer
            Get
                ' Not related to ValidThruMonth by any check. A two-digit 25 and a four-digit 2025
                ' are both stored as given.
                Return CType(Me(Me.tableAdCampaignOrder.ValidThruYearColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableAdCampaignOrder.ValidThruYearColumn) = value
            End Set
        End Property

        Public Function IsValidThruYearNull() As Boolean
            Return Me.IsNull(Me.tableAdCampaignOrder.ValidThruYearColumn)
        End Function

        Public Sub SetValidThruYearNull()
            Me(Me.tableAdCampaignOrder.ValidThruYearColumn) = System.Convert.DBNull
        End Sub

        Public Property CC_Address1() As String
            Get
                ' The CC_ address columns, at ordinals 27 to 32, are separate from Address1 to
                ' Zip. Setting one group does not fill the other.
                Return CType(Me(Me.tableAdCampaignOrder.CC_Address1Column), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableAdCampaignOrder.CC_Address1Column) = value
            End Set
        End Property

        Public Function IsCC_Address1Null() As Boolean
            Return Me.IsNull(Me.tableAdCampaignOrder.CC_Address1Column)
        End Function

        Public Sub SetCC_Address1Null()
            Me(Me.tableAdCampaignOrder.CC_Address1Column) = System.Convert.DBNull
        End Sub

        Public Property CC_Address2() As String
            Get
                Return CType(Me(Me.tableAdCampaignOrder.CC_Address2Column), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableAdCampaignOrder.CC_Address2Column) = value
            End Set
        End Property

        Public Function IsCC_Address2Null() As Boolean
            Return Me.IsNull(Me.tableAdCampaignOrder.CC_Address2Column)
        End Function

        Public Sub SetCC_Address2Null()
            Me(Me.tableAdCampaignOrder.CC_Address2Column) = System.Convert.DBNull
        End Sub

        Public Property CC_City() As String
            Get
                Return CType(Me(Me.tableAdCampaignOrder.CC_CityColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableAdCampaignOrder.CC_CityColumn) = value
            End Set
        End Property

        Public Function IsCC_CityNull() As Boolean
            Return Me.IsNull(Me.tableAdCampaignOrder.CC_CityColumn)
        End Function

        Public Sub SetCC_CityNull()
            Me(Me.tableAdCampaignOrder.CC_CityColumn) = System.Convert.DBNull
        End Sub

        Public Property CC_State() As String
            Get
                Return CType(Me(Me.tableAdCampaignOrder.CC_StateColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableAdCampaignOrder.CC_StateColumn) = value
            End Set
        End Property

        Public Function IsCC_StateNull() As Boolean
            Return Me.IsNull(Me.tableAdCampaignOrder.CC_StateColumn)
        End Function

        Public Sub SetCC_StateNull()
            Me(Me.tableAdCampaignOrder.CC_StateColumn) = System.Convert.DBNull
        End Sub

        Public Property CC_Zip() As String
            Get
                Return CType(Me(Me.tableAdCampaignOrder.CC_ZipColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableAdCampaignOrder.CC_ZipColumn) = value
            End Set
        End Property

        Public Function IsCC_ZipNull() As Boolean
            Return Me.IsNull(Me.tableAdCampaignOrder.CC_ZipColumn)
        End Function

        Public Sub SetCC_ZipNull()
            Me(Me.tableAdCampaignOrder.CC_ZipColumn) = System.Convert.DBNull
        End Sub

        Public Property CC_Phone() As String
            Get
                Return CType(Me(Me.tableAdCampaignOrder.CC_PhoneColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableAdCampaignOrder.CC_PhoneColumn) = value
            End Set
        End Property

        Public Function IsCC_PhoneNull() As Boolean
            Return Me.IsNull(Me.tableAdCampaignOrder.CC_PhoneColumn)
        End Function

        Public Sub SetCC_PhoneNull()
            Me(Me.tableAdCampaignOrder.CC_PhoneColumn) = System.Convert.DBNull
        End Sub

        Public Property CheckNumber() As String
            Get
                ' Plain text. A null CheckNumber and an empty one are distinguished only by
                ' IsCheckNumberNull.
                Return CType(Me(Me.tableAdCampaignOrder.CheckNumberColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableAdCampaignOrder.CheckNumberColumn) = value
            End Set
        End Property

        Public Function IsCheckNumberNull() As Boolean
            Return Me.IsNull(Me.tableAdCampaignOrder.CheckNumberColumn)
        End Function

        Public Sub SetCheckNumberNull()
            Me(Me.tableAdCampaignOrder.CheckNumberColumn) = System.Convert.DBNull
        End Sub

        Public Property InvoiceNum() As Decimal
            Get
                ' Unboxes a Decimal. Assigning to an Integer variable needs a conversion, and
                ' under Option Strict a fractional value such as 1001.5 would be rounded by CInt.
                Return CType(Me(Me.tableAdCampaignOrder.InvoiceNumColumn), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableAdCampaignOrder.InvoiceNumColumn) = value
            End Set
        End Property

        Public Function IsInvoiceNumNull() As Boolean
            Return Me.IsNull(Me.tableAdCampaignOrder.InvoiceNumColumn)
        End Function

        Public Sub SetInvoiceNumNull()
            Me(Me.tableAdCampaignOrder.InvoiceNumColumn) = System.Convert.DBNull
        End Sub

        Public Property ClientProfileID() As Integer
            Get
                ' ClientProfileID and ProfileID are separate Integer columns at ordinals 35 and
                ' 36. Nothing here links them.
                Return CType(Me(Me.tableAdCampaignOrder.ClientProfileIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableAdCampaignOrder.ClientProfileIDColumn) = value
            End Set
        End Property

        Public Function IsClientProfileIDNull() As Boolean
            Return Me.IsNull(Me.tableAdCampaignOrder.ClientProfileIDColumn)
        End Function

        Public Sub SetClientProfileIDNull()
            Me(Me.tableAdCampaignOrder.ClientProfileIDColumn) = System.Convert.DBNull
        End Sub

        Public Property ProfileID() As Integer
            Get
                Return CType(Me(Me.tableAdCampaignOrder.ProfileIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableAdCampaignOrder.ProfileIDColumn) = value
            End Set
        End Property

        Public Function IsProfileIDNull() As Boolean
            Return Me.IsNull(Me.tableAdCampaignOrder.ProfileIDColumn)
        End Function

        Public Sub SetProfileIDNull()
            Me(Me.tableAdCampaignOrder.ProfileIDColumn) = System.Convert.DBNull
        End Sub

        Public Property Comments() As String
            Get
                Return CType(Me(Me.tableAdCampaignOrder.CommentsColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableAdCampaignOrder.CommentsColumn) = value
            End Set
        End Property

        Public Function IsCommentsNull() As Boolean
            Return Me.IsNull(Me.tableAdCampaignOrder.CommentsColumn)
        End Function

        Public Sub SetCommentsNull()
            Me(Me.tableAdCampaignOrder.CommentsColumn) = System.Convert.DBNull
        End Sub

        Public Property Tax() As Decimal
            Get
                ' Decimal keeps cents exact. For example, Tax 1.50 plus InitialPayment 100.00
                ' gives exactly 101.50 when both are read as Decimal.
                Return CType(Me(Me.tableAdCampaignOrder.TaxColumn), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableAdCampaignOrder.TaxColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Checking here before adding Tax to a total avoids the InvalidCastException that a null
        ''' Tax would raise in the getter.
        ''' </summary>
        Public Function IsTaxNull() As Boolean
            Return Me.IsNull(Me.tableAdCampaignOrder.TaxColumn)
        End Function

        Public Sub SetTaxNull()
            Me(Me.tableAdCampaignOrder.TaxColumn) = System.Convert.DBNull
        End Sub

        Public Property InitialPayment() As Decimal
            Get
                Return CType(Me(Me.tableAdCampaignOrder.InitialPaymentColumn), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableAdCampaignOrder.InitialPaymentColumn) = value
            End Set
        End Property

        Public Function IsInitialPaymentNull() As Boolean
            Return Me.IsNull(Me.tableAdCampaignOrder.InitialPaymentColumn)
        End Function

        Public Sub SetInitialPaymentNull()
            Me(Me.tableAdCampaignOrder.InitialPaymentColumn) = System.Convert.DBNull
        End Sub

        Public Property OrderDate() As Date
            Get
                ' Returns the stored DateTime as is. This class applies no time-zone or date-only
                ' conversion.
                Return CType(Me(Me.tableAdCampaignOrder.OrderDateColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableAdCampaignOrder.OrderDateColumn) = value
            End Set
        End Property

        Public Function IsOrderDateNull() As Boolean
            Return Me.IsNull(Me.tableAdCampaignOrder.OrderDateColumn)
        End Function

        Public Sub SetOrderDateNull()
            Me(Me.tableAdCampaignOrder.OrderDateColumn) = System.Convert.DBNull
        End Sub

        Public Property OrderDetailID() As Integer
            Get
                Return CType(Me(Me.tableAdCampaignOrder.OrderDetailIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableAdCampaignOrder.OrderDetailIDColumn) = value
            End Set
        End Property

        Public Function IsOrderDetailIDNull() As Boolean
            Return Me.IsNull(Me.tableAdCampaignOrder.OrderDetailIDColumn)
        End Function

        Public Sub SetOrderDetailIDNull()
            Me(Me.tableAdCampaignOrder.OrderDetailIDColumn) = System.Convert.DBNull
        End Sub

        Public Property OrderID1() As Integer
            Get
                ' Reads ordinal 42, a different column from OrderID at ordinal 3. The two may hold
                ' different values or be null independently.
                Return CType(Me(Me.tableAdCampaignOrder.OrderID1Column), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableAdCampaignOrder.OrderID1Column) = value
            End Set
        End Property

        Public Function IsOrderID1Null() As Boolean
            Return Me.IsNull(Me.tableAdCampaignOrder.OrderID1Column)
        End Function

        Public Sub SetOrderID1Null()
            Me(Me.tableAdCampaignOrder.OrderID1Column) = System.Convert.DBNull
        End Sub

        Public Property Descr() As String
            Get
                Return CType(Me(Me.tableAdCampaignOrder.DescrColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableAdCampaignOrder.DescrColumn) = value
            End Set
        End Property

        Public Function IsDescrNull() As Boolean
            Return Me.IsNull(Me.tableAdCampaignOrder.DescrColumn)
        End Function

        Public Sub SetDescrNull()
            Me(Me.tableAdCampaignOrder.DescrColumn) = System.Convert.DBNull
        End Sub

        Public Property ItemNum() As Integer
            Get
                ' ItemNum is an Integer with no uniqueness rule, so two rows may share the same
                ' number.
                Return CType(Me(Me.tableAdCampaignOrder.ItemNumColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableAdCampaignOrder.ItemNumColumn) = value
            End Set
        End Property

        Public Function IsItemNumNull() As Boolean
            Return Me.IsNull(Me.tableAdCampaignOrder.ItemNumColumn)
        End Function

        Public Sub SetItemNumNull()
            Me(Me.tableAdCampaignOrder.ItemNumColumn) = System.Convert.DBNull
        End Sub

        Public Property Category() As String
            Get
                Return CType(Me(Me.tableAdCampaignOrder.CategoryColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableAdCampaignOrder.CategoryColumn) = value
            End Set
        End Property

        Public Function IsCategoryNull() As Boolean
            Return Me.IsNull(Me.tableAdCampaignOrder.CategoryColumn)
        End Function

        Public Sub SetCategoryNull()
            Me(Me.tableAdCampaignOrder.CategoryColumn) = System.Convert.DBNull
        End Sub

        Public Property Quantity() As Double
            Get
                ' Double allows fractional quantities such as 0.5. Sums of many Doubles may differ
                ' from the decimal figure in the last places.
                Return CType(Me(Me.tableAdCampaignOrder.QuantityColumn), Double)
            End Get
            Set(ByVal value As Double)
                Me(Me.tableAdCampaignOrder.QuantityColumn) = value
            End Set
        End Property

        Public Function IsQuantityNull() As Boolean
            Return Me.IsNull(Me.tableAdCampaignOrder.QuantityColumn)
        End Function

        Public Sub SetQuantityNull()
            Me(Me.tableAdCampaignOrder.QuantityColumn) = System.Convert.DBNull
        End Sub

        Public Property Rate() As Decimal
            Get
                ' Decimal getter. Multiplying by Quantity produces a Double in Visual Basic, so a
                ' product such as 2.0 times 19.99 comes back as a Double.
                Return CType(Me(Me.tableAdCampaignOrder.RateColumn), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableAdCampaignOrder.RateColumn) = value
            End Set
        End Property

        Public Function IsRateNull() As Boolean
            Return Me.IsNull(Me.tableAdCampaignOrder.RateColumn)
        End Function

        Public Sub SetRateNull()
            Me(Me.tableAdCampaignOrder.RateColumn) = System.Convert.DBNull
        End Sub

        Public Property LineItemID() As Integer
            Get
                ' LineItemID, AdCampaignItemID and BillingID are three independent Integer columns
                ' at ordinals 48 to 50.
                Return CType(Me(Me.tableAdCampaignOrder.LineItemIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableAdCampaignOrder.LineItemIDColumn) = value
            End Set
        End Property

        Public Function IsLineItemIDNull() As Boolean
            Return Me.IsNull(Me.tableAdCampaignOrder.LineItemIDColumn)
        End Function

        Public Sub SetLineItemIDNull()
            Me(Me.tableAdCampaignOrder.LineItemIDColumn) = System.Convert.DBNull
        End Sub

        Public Property AdCampaignItemID() As Integer
            Get
                Return CType(Me(Me.tableAdCampaignOrder.AdCampaignItemIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableAdCampaignOrder.AdCampaignItemIDColumn) = value
            End Set
        End Property

        Public Function IsAdCampaignItemIDNull() As Boolean
            Return Me.IsNull(Me.tableAdCampaignOrder.AdCampaignItemIDColumn)
        End Function

        Public Sub SetAdCampaignItemIDNull()
            Me(Me.tableAdCampaignOrder.AdCampaignItemIDColumn) = System.Convert.DBNull
        End Sub

        Public Property BillingID() As Integer
            Get
                Return CType(Me(Me.tableAdCampaignOrder.BillingIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableAdCampaignOrder.BillingIDColumn) = value
            End Set
        End Property

        Public Function IsBillingIDNull() As Boolean
            Return Me.IsNull(Me.tableAdCampaignOrder.BillingIDColumn)
        End Function

        Public Sub SetBillingIDNull()
            Me(Me.tableAdCampaignOrder.BillingIDColumn) = System.Convert.DBNull
        End Sub

        Public Property URL() As String
            Get
                Return CType(Me(Me.tableAdCampaignOrder.URLColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableAdCampaignOrder.URLColumn) = value
            End Set
        End Property

        Public Function IsURLNull() As Boolean
            Return Me.IsNull(Me.tableAdCampaignOrder.URLColumn)
        End Function

        Public Sub SetURLNull()
            Me(Me.tableAdCampaignOrder.URLColumn) = System.Convert.DBNull
        End Sub

        Public Property Amount() As Double
            Get
                ' Amount is stored, not computed. Nothing here derives it from Quantity and Rate
                ' or keeps it equal to their product.
                Return CType(Me(Me.tableAdCampaignOrder.AmountColumn), Double)
            End Get
            Set(ByVal value As Double)
                Me(Me.tableAdCampaignOrder.AmountColumn) = value
            End Set
        End Property

        Public Function IsAmountNull() As Boolean
            Return Me.IsNull(Me.tableAdCampaignOrder.AmountColumn)
        End Function

        Public Sub SetAmountNull()
            Me(Me.tableAdCampaignOrder.AmountColumn) = System.Convert.DBNull
        End Sub

        Public Property ItemName() As String
            Get
                Return CType(Me(Me.tableAdCampaignOrder.ItemNameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableAdCampaignOrder.ItemNameColumn) = value
            End Set
        End Property

        Public Function IsItemNameNull() As Boolean
            Return Me.IsNull(Me.tableAdCampaignOrder.ItemNameColumn)
        End Function

        Public Sub SetItemNameNull()
            Me(Me.tableAdCampaignOrder.ItemNameColumn) = System.Convert.DBNull
        End Sub

        Public Property ServicePeriod_EndPeriod() As Date
            Get
                ' Reads ordinal 54. No check keeps it on or after ServicePeriod_StartPeriod.
                Return CType(Me(Me.tableAdCampaignOrder.ServicePeriod_EndPeriodColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableAdCampaignOrder.ServicePeriod_EndPeriodColumn) = value
            End Set
        End Property

        Public Function IsServicePeriod_EndPeriodNull() As Boolean
            Return Me.IsNull(Me.tableAdCampaignOrder.ServicePeriod_EndPeriodColumn)
        End Function

        Public Sub SetServicePeriod_EndPeriodNull()
            Me(Me.tableAdCampaignOrder.ServicePeriod_EndPeriodColumn) = System.Convert.DBNull
        End Sub

        Public Property ServicePeriod_StartPeriod() As Date
            Get
                ' Reads ordinal 55, the column added after the end period. Both dates may be null
                ' independently.
                Return CType(Me(Me.tableAdCampaignOrder.ServicePeriod_StartPeriodColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableAdCampaignOrder.ServicePeriod_StartPeriodColumn) = value
            End Set
        End Property

        Public Function IsServicePeriod_StartPeriodNull() As Boolean
            Return Me.IsNull(Me.tableAdCampaignOrder.ServicePeriod_StartPeriodColumn)
        End Function

        Public Sub SetServicePeriod_StartPeriodNull()
            Me(Me.tableAdCampaignOrder.ServicePeriod_StartPeriodColumn) = System.Convert.DBNull
        End Sub

        Public Property SalesID() As Integer
            Get
                ' Unboxes the Integer at ordinal 56. A null SalesID throws here, so test
                ' IsSalesIDNull first.
                Return CType(Me(Me.tableAdCampaignOrder.SalesIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableAdCampaignOrder.SalesIDColumn) = value
            End Set
        End Property

        Public Function IsSalesIDNull() As Boolean
            Return Me.IsNull(Me.tableAdCampaignOrder.SalesIDColumn)
        End Function

        Public Sub SetSalesIDNull()
            Me(Me.tableAdCampaignOrder.SalesIDColumn) = System.Convert.DBNull
        End Sub

        Public Property BillingCycle() As String
            Get
                ' BillingCycle is free text with no allowed-value list, so comparisons depend on
                ' the exact stored string.
                Return CType(Me(Me.tableAdCampaignOrder.BillingCycleColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableAdCampaignOrder.BillingCycleColumn) = value
            End Set
        End Property

        Public Function IsBillingCycleNull() As Boolean
            Return Me.IsNull(Me.tableAdCampaignOrder.BillingCycleColumn)
        End Function

        Public Sub SetBillingCycleNull()
            Me(Me.tableAdCampaignOrder.BillingCycleColumn) = System.Convert.DBNull
        End Sub

        Public Property SoldByName() As String
            Get
                Return CType(Me(Me.tableAdCampaignOrder.SoldByNameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableAdCampaignOrder.SoldByNameColumn) = value
            End Set
        End Property

        Public Function IsSoldByNameNull() As Boolean
            Return Me.IsNull(Me.tableAdCampaignOrder.SoldByNameColumn)
        End Function

        Public Sub SetSoldByNameNull()
            Me(Me.tableAdCampaignOrder.SoldByNameColumn) = System.Convert.DBNull
        End Sub

        Public Property BannerID() As Integer
            Get
                ' BannerID and ListingID are independent Integer columns. Both may be set, or both
                ' may be null, on the same row.
                Return CType(Me(Me.tableAdCampaignOrder.BannerIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableAdCampaignOrder.BannerIDColumn) = value
            End Set
        End Property

        Public Function IsBannerIDNull() As Boolean
            Return Me.IsNull(Me.tableAdCampaignOrder.BannerIDColumn)
        End Function

        Public Sub SetBannerIDNull()
            Me(Me.tableAdCampaignOrder.BannerIDColumn) = System.Convert.DBNull
        End Sub

        Public Property ListingID() As Integer
            Get
                Return CType(Me(Me.tableAdCampaignOrder.ListingIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableAdCampaignOrder.ListingIDColumn) = value
            End Set
        End Property

        Public Function IsListingIDNull() As Boolean
            Return Me.IsNull(Me.tableAdCampaignOrder.ListingIDColumn)
        End Function

        Public Sub SetListingIDNull()
            Me(Me.tableAdCampaignOrder.ListingIDColumn) = System.Convert.DBNull
        End Sub

        Public Property DateCompleted() As Date
            Get
                ' No link to Completed: DateCompleted may hold a date while Completed is False or
                ' null.
                Return CType(Me(Me.tableAdCampaignOrder.DateCompletedColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableAdCampaignOrder.DateCompletedColumn) = value
            End Set
        End Property

        Public Function IsDateCompletedNull() As Boolean
            Return Me.IsNull(Me.tableAdCampaignOrder.DateCompletedColumn)
        End Function

        Public Sub SetDateCompletedNull()
            Me(Me.tableAdCampaignOrder.DateCompletedColumn) = System.Convert.DBNull
        End Sub

        Public Property Completed() As Boolean
            Get
                ' Throws on DBNull instead of reading False, so an expression like Not
                ' row.Completed fails on a fresh row. Test IsCompletedNull first.
                Return CType(Me(Me.tableAdCampaignOrder.CompletedColumn), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableAdCampaignOrder.CompletedColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Returns True until Completed has been assigned or loaded, since new rows start with
        ''' DBNull in every column.
        ''' </summary>
        Public Function IsCompletedNull() As Boolean
            Return Me.IsNull(Me.tableAdCampaignOrder.CompletedColumn)
        End Function

        Public Sub SetCompletedNull()
            Me(Me.tableAdCampaignOrder.CompletedColumn) = System.Convert.DBNull
        End Sub

        Public Property Cancelled() As Boolean
            Get
                ' Same rule as Completed: a null Cancelled throws on read. The table also allows
                ' Completed and Cancelled to be True together.
                Return CType(Me(Me.tableAdCampaignOrder.CancelledColumn), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableAdCampaignOrder.CancelledColumn) = value
            End Set
        End Property

        Public Function IsCancelledNull() As Boolean
            Return Me.IsNull(Me.tableAdCampaignOrder.CancelledColumn)
        End Function

        Public Sub SetCancelledNull()
            Me(Me.tableAdCampaignOrder.CancelledColumn) = System.Convert.DBNull
        End Sub

        Public Property DateCancelled() As Date
            Get
                ' Unboxes the DateTime at ordinal 64. Assigning it does not touch Cancelled.
                Return CType(Me(Me.tableAdCampaignOrder.DateCancelledColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableAdCampaignOrder.DateCancelledColumn) = value
            End Set
        End Property

        Public Function IsDateCancelledNull() As Boolean
            Return Me.IsNull(Me.tableAdCampaignOrder.DateCancelledColumn)
        End Function

        Public Sub SetDateCancelledNull()
            Me(Me.tableAdCampaignOrder.DateCancelledColumn) = System.Convert.DBNull
        End Sub

        Public Property CompletedBy() As String
            Get
                ' Text column, unlike the Integer SoldBy. Reading it when it is null throws like
                ' every other getter here.
                Return CType(Me(Me.tableAdCampaignOrder.CompletedByColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableAdCampaignOrder.CompletedByColumn) = value
            End Set
        End Property

        Public Function IsCompletedByNull() As Boolean
            Return Me.IsNull(Me.tableAdCampaignOrder.CompletedByColumn)
        End Function

        ''' <summary>
        ''' Last null helper. Like the others, it assigns through the indexer, so on an attached row
        ''' it raises the change events.
        ''' </summary>
        Public Sub SetCompletedByNull()
            Me(Me.tableAdCampaignOrder.CompletedByColumn) = System.Convert.DBNull
        End Sub
    End Class

    ''' <summary>
    ''' Immutable event data passed to the four typed table events. The row and action are fixed
    ''' when the override creates the object.
    ''' </summary>
    Public Class AdCampaignOrderRowChangeEvent
        Inherits System.EventArgs

        Private eventRow As AdCampaignOrderRow
        Private eventAction As System.Data.DataRowAction

        ''' <summary>
        ''' Stores the row already cast by the raising override, together with the action passed on
        ''' from the base event arguments.
        ''' </summary>
        Public Sub New(ByVal row As AdCampaignOrderRow, ByVal action As System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As AdCampaignOrderRow
            Get
                ' The same row object the table holds. During RowDeleted it is already Deleted, so
                ' its typed properties throw.
                Return Me.eventRow
            End Get
        End Property

        Public ReadOnly Property Action() As System.Data.DataRowAction
            Get
                ' Add, Change, Delete, Commit and similar values come straight from the base
                ' DataRowChangeEventArgs.
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
