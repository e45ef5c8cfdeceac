''' <summary>
''' Typed DataSet dsAdCampaignItem: AdCampaignItem.
''' Tables and columns are those that frmAdCampaign select and read (designer TableMappings, SELECT text,
''' typed row members); the column types follow the adapters' SqlParameters.
''' </summary>
<System.Serializable(), System.ComponentModel.DesignerCategoryAttribute("code"), System.ComponentModel.ToolboxItem(True), System.Xml.Serialization.XmlRootAttribute("dsAdCampaignItem")>
Partial Public Class dsAdCampaignItem
    Inherits System.Data.DataSet

    ''' <summary>
    ''' Cached reference to the one table, which the AdCampaignItem property returns. After a clone
    ''' it must be re-read from Tables by InitVars, or it would keep pointing at the table the
    ''' constructor built instead of the one the copy holds.
    ''' </summary>
    Private tableAdCampaignItem As AdCampaignItemDataTable

    ''' <summary>
    ''' Creates the one table and adds it to Tables under the name AdCampaignItem, the name InitVars
    ''' later looks up. No relations, keys or constraints are set up here.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        ' DataSetName is the root element name used when the set is written as XML.
        Me.DataSetName = "dsAdCampaignItem"
        Me.Namespace = "http://www.tempuri.org/dsAdCampaignItem.xsd"
        Me.tableAdCampaignItem = New AdCampaignItemDataTable()
        MyBase.Tables.Add(Me.tableAdCampaignItem)
    End Sub

    ''' <summary>
    ''' Content visibility has the designer persist the table's contents rather than assign the
    ''' reference, and Browsable(False) hides the property from the property grid.
    ''' </summary>
    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property AdCampaignItem() As AdCampaignItemDataTable
        Get
            Return Me.tableAdCampaignItem
        End Get
    End Property

    ''' <summary>
    ''' The base Clone copies the schema, without rows, into a new dsAdCampaignItem and builds the
    ''' table copy through AdCampaignItemDataTable.CreateInstance. InitVars then points the cached
    ''' field at that copy, so the typed property matches the clone's own Tables.
    ''' </summary>
    Public Overrides Function Clone() As System.Data.DataSet
        Dim cln As dsAdCampaignItem = CType(MyBase.Clone, dsAdCampaignItem)
        cln.InitVars()
        Return cln
    End Function

    ''' <summary>
    ''' Looks the table up by name. If no table called AdCampaignItem is present the field becomes
    ''' Nothing, and if one is present but is not the typed class the CType fails.
    ''' </summary>
    Friend Sub InitVars()
        Me.tableAdCampaignItem = CType(MyBase.Tables("AdCampaignItem"), AdCampaignItemDataTable)
    End Sub

    ''' <summary>
    ''' Signature shared by the four typed row events; handlers receive the table as sender, plus
    ''' the typed row and its DataRowAction.
    ''' </summary>
    Public Delegate Sub AdCampaignItemRowChangeEventHandler(ByVal sender As Object, ByVal e As AdCampaignItemRowChangeEvent)

    <System.Serializable()>
    Partial Public Class AdCampaignItemDataTable
        Inherits System.Data.DataTable
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Adds the 21 columns in a fixed order that AddAdCampaignItemRow's ItemArray relies on:
        ''' position 0 is InitialInvestmentRecoup, 12 is AdCampaignItemID and 20 is ItemsSold.
        ''' Inserting or moving a column here shifts every later value. No key, default or
        ''' AllowDBNull limit is set, so every column accepts DBNull and duplicate IDs are allowed.
        ''' </summary>
        Public Sub New()
            MyBase.New("AdCampaignItem")
            Me.Columns.Add("InitialInvestmentRecoup", GetType(Decimal))
            Me.Columns.Add("ProfileID", GetType(Integer))
            Me.Columns.Add("Quota", GetType(Decimal))
            Me.Columns.Add("SalesID", GetType(Integer))
            Me.Columns.Add("Split_Client", GetType(String))
            Me.Columns.Add("Split_Seller", GetType(String))
            Me.Columns.Add("Target", GetType(String))
            Me.Columns.Add("WorkingWithProfileID", GetType(Integer))
            Me.Columns.Add("ReportName", GetType(String))
            Me.Columns.Add("AgreementID", GetType(Integer))
            Me.Columns.Add("AdCampaignID", GetType(Integer))
            Me.Columns.Add("Email_WorkingWith", GetType(String))
            Me.Columns.Add("AdCampaignItemID", GetType(Integer))
            Me.Columns.Add("Descr", GetType(String))
            Me.Columns.Add("ItemNum", GetType(Integer))
            Me.Columns.Add("Quantity", GetType(Double))
            Me.Columns.Add("Rate", GetType(Decimal))
            Me.Columns.Add("TaxPercent", GetType(Decimal))
            Me.Columns.Add("TaxFlatFee", GetType(Decimal))
            Me.Columns.Add("DefaultServicePeriodMonths", GetType(Integer))
            Me.Columns.Add("ItemsSold", GetType(Integer))
        End Sub

        ''' <summary>
        ''' Each column property finds its column by name on every call. A column renamed in the
        ''' constructor makes the matching property return Nothing, and the row accessors that use
        ''' it then fail.
        ''' </summary>
        Public ReadOnly Property InitialInvestmentRecoupColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("InitialInvestmentRecoup")
            End Get
        End Property

        Public ReadOnly Property ProfileIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ProfileID")
            End Get
        End Property

        Public ReadOnly Property QuotaColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Quota")
            End Get
        End Property

        Public ReadOnly Property SalesIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("SalesID")
            End Get
        End Property

        Public ReadOnly Property Split_ClientColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Split_Client")
            End Get
        End Property

        Public ReadOnly Property Split_SellerColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Split_Seller")
            End Get
        End Property

        Public ReadOnly Property TargetColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Target")
            End Get
        End Property

        Public ReadOnly Property WorkingWithProfileIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("WorkingWithProfileID")
            End Get
        End Property

        Public ReadOnly Property ReportNameColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ReportName")
            End Get
        End Property

        Public ReadOnly Property AgreementIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("AgreementID")
            End Get
        End Property

        Public ReadOnly Property AdCampaignIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("AdCampaignID")
            End Get
        End Property

        Public ReadOnly Property Email_WorkingWithColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Email_WorkingWith")
            End Get
        End Property

        Public ReadOnly Property AdCampaignItemIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("AdCampaignItemID")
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

        Public ReadOnly Property TaxPercentColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("TaxPercent")
            End Get
        End Property

        Public ReadOnly Property TaxFlatFeeColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("TaxFlatFee")
            End Get
        End Property

        Public ReadOnly Property DefaultServicePeriodMonthsColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("DefaultServicePeriodMonths")
            End Get
        End Property

        Public ReadOnly Property ItemsSoldColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ItemsSold")
            End Get
        End Property

        ''' <summary>
        ''' Just Rows.Count, so it includes rows marked deleted that have not yet been accepted.
        ''' </summary>
        <System.ComponentModel.Browsable(False)>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Zero-based; an index outside 0 to Count - 1 throws from Rows. The CType holds because
        ''' NewRowFromBuilder makes every row of this table an AdCampaignItemRow.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As AdCampaignItemRow
            Get
                Return CType(Me.Rows(index), AdCampaignItemRow)
            End Get
        End Property

        ''' <summary>
        ''' These four events are raised by the On* overrides below, each one after the base
        ''' DataTable has raised its own untyped event.
        ''' </summary>
        Public Event AdCampaignItemRowChanging As AdCampaignItemRowChangeEventHandler
        Public Event AdCampaignItemRowChanged As AdCampaignItemRowChangeEventHandler
        Public Event AdCampaignItemRowDeleting As AdCampaignItemRowChangeEventHandler
        Public Event AdCampaignItemRowDeleted As AdCampaignItemRowChangeEventHandler

        ''' <summary>
        ''' The row must come from this table, normally through NewAdCampaignItemRow, and must not
        ''' already be in Rows; Rows.Add rejects a row that belongs to another table.
        ''' </summary>
        Public Overloads Sub AddAdCampaignItemRow(ByVal row As AdCampaignItemRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Sets all 21 values at once through ItemArray, in constructor column order, then adds the
        ''' row. The ID and numeric parameters are value types, so a caller cannot pass null for
        ''' them; an AdCampaignItemID of 0 is stored as 0. For a row that needs DBNull in those
        ''' columns, use NewAdCampaignItemRow, the property setters and the SetXxxNull methods
        ''' instead.
        ''' </summary>
        Public Overloads Function AddAdCampaignItemRow(ByVal InitialInvestmentRecoup As Decimal, ByVal ProfileID As Integer, ByVal Quota As Decimal, ByVal SalesID As Integer, ByVal Split_Client As String, ByVal Split_Seller As String, ByVal Target As String, ByVal WorkingWithProfileID As Integer, ByVal ReportName As String, ByVal AgreementID As Integer, ByVal AdCampaignID As Integer, ByVal Email_WorkingWith As String, ByVal AdCampaignItemID As Integer, ByVal Descr As String, ByVal ItemNum As Integer, ByVal Quantity As Double, ByVal Rate As Decimal, ByVal TaxPercent As Decimal, ByVal TaxFlatFee As Decimal, ByVal DefaultServicePeriodMonths As Integer, ByVal ItemsSold As Integer) As AdCampaignItemRow
            Dim row As AdCampaignItemRow = CType(Me.NewRow, AdCampaignItemRow)
            row.ItemArray = New Object() {InitialInvestmentRecoup, ProfileID, Quota, SalesID, Split_Client, Split_Seller, Target, WorkingWithProfileID, ReportName, AgreementID, AdCampaignID, Email_WorkingWith, AdCampaignItemID, Descr, ItemNum, Quantity, Rate, TaxPercent, TaxFlatFee, DefaultServicePeriodMonths, ItemsSold}
            Me.Rows.Add(row)
            Return row
        End Function

        ''' <summary>
        ''' Returns a detached row whose columns all start as DBNull; it joins the table only when
        ''' passed to AddAdCampaignItemRow.
        ''' </summary>
        Public Function NewAdCampaignItemRow() As AdCampaignItemRow
            Return CType(Me.NewRow, AdCampaignItemRow)
        End Function

        ''' <summary>
        ''' Rows.Remove deletes and accepts in one step, so the row leaves the table with no Deleted
        ''' state an adapter could later act on. Calling Delete on the row instead keeps that change
        ''' pending.
        ''' </summary>
        Public Sub RemoveAdCampaignItemRow(ByVal row As AdCampaignItemRow)
            Me.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' Yields untyped DataRow items in Rows order, and rows marked deleted are included, so a
        ''' loop sees those as well.
        ''' </summary>
        Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator()
        End Function

        ''' <summary>
        ''' The base Clone and Copy call this, so copies of the table are AdCampaignItemDataTable
        ''' and their rows are typed.
        ''' </summary>
        Protected Overrides Function CreateInstance() As System.Data.DataTable
            Return New AdCampaignItemDataTable()
        End Function

        ''' <summary>
        ''' Makes NewRow and row loading produce AdCampaignItemRow, which every CType to the row
        ''' type in this table depends on.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New AdCampaignItemRow(builder)
        End Function

        ''' <summary>
        ''' Reports the typed row class to DataTable, matching what NewRowFromBuilder creates.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(AdCampaignItemRow)
        End Function

        ''' <summary>
        ''' The base call comes first, so plain RowChanged handlers run before the typed event.
        ''' e.Action tells what happened, such as Add or Change.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent AdCampaignItemRowChanged(Me, New AdCampaignItemRowChangeEvent(CType(e.Row, AdCampaignItemRow), e.Action))
        End Sub

        ''' <summary>
        ''' Fires before a change is committed, base handlers first and then the typed event; an
        ''' exception thrown by a handler stops the change.
        ''' </summary>
        Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent AdCampaignItemRowChanging(Me, New AdCampaignItemRowChangeEvent(CType(e.Row, AdCampaignItemRow), e.Action))
        End Sub

        ''' <summary>
        ''' Fires after Delete, when the row's current values can no longer be read, so handlers can
        ''' use Row for its RowState but not for column values.
        ''' </summary>
        Protected Overrides Sub OnRowDeleted(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent AdCampaignItemRowDeleted(Me, New AdCampaignItemRowChangeEvent(CType(e.Row, AdCampaignItemRow), e.Action))
        End Sub

        ''' <summary>
        ''' Fires before the row is marked deleted, while its values can still be read.
        ''' </summary>
        Protected Overrides Sub OnRowDeleting(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent AdCampaignItemRowDeleting(Me, New AdCampaignItemRowChangeEvent(CType(e.Row, AdCampaignItemRow), e.Action))
        End Sub
    End Class

    Partial Public Class AdCampaignItemRow
        Inherits System.Data.DataRow

        ''' <summary>
        ''' Set once in the constructor from the owning table; it gives the accessors below their
        ''' column objects.
        ''' </summary>
        Private tableAdCampaignItem As AdCampaignItemDataTable

        ''' <summary>
        ''' Friend, so rows are created only through the table's builder path and not from outside
        ''' the assembly.
        ''' </summary>
        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' The CType holds because the builder here always belongs to an
            ' AdCampaignItemDataTable, and caching it spares every accessor the cast.
            Me.tableAdCampaignItem = CType(Me.Table, AdCampaignItemDataTable)
        End Sub

        ''' <summary>
        ''' Reads the boxed value and converts it to Decimal. DBNull cannot be converted, so on a
        ''' freshly made row this fails until InitialInvestmentRecoup is set; check
        ''' IsInitialInvestmentRecoupNull first when the value may be missing.
        ''' </summary>
        Public Property InitialInvestmentRecoup() As Decimal
            Get
                Return CType(Me(Me.tableAdCampaignItem.InitialInvestmentRecoupColumn), Decimal)
            End Get
            Set(ByVal value As Decimal)
                ' Assigning to a column of a row in the table raises the Changing and Changed
                ' events with action Change.
                Me(Me.tableAdCampaignItem.InitialInvestmentRecoupColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' True while the column holds DBNull, the state every column starts in on a new row.
        ''' </summary>
        Public Function IsInitialInvestmentRecoupNull() As Boolean
            Return Me.IsNull(Me.tableAdCampaignItem.InitialInvestmentRecoupColumn)
        End Function

        ''' <summary>
        ''' The only way to store a null here, since the setter takes a non-nullable Decimal.
        ''' </summary>
        Public Sub SetInitialInvestmentRecoupNull()
            Me(Me.tableAdCampaignItem.InitialInvestmentRecoupColumn) = System.Convert.DBNull
        End Sub

        Public Property ProfileID() As Integer
            Get
                ' The same DBNull rule applies to every Integer getter: the conversion fails on
                ' DBNull, so IsProfileIDNull has to be checked before reading a row that may lack
                ' it.
                Return CType(Me(Me.tableAdCampaignItem.ProfileIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableAdCampaignItem.ProfileIDColumn) = value
            End Set
        End Property

        Public Function IsProfileIDNull() As Boolean
            Return Me.IsNull(Me.tableAdCampaignItem.ProfileIDColumn)
        End Function

        Public Sub SetProfileIDNull()
            Me(Me.tableAdCampaignItem.ProfileIDColumn) = System.Convert.DBNull
        End Sub

        Public Property Quota() As Decimal
            Get
                Return CType(Me(Me.tableAdCampaignItem.QuotaColumn), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableAdCampaignItem.QuotaColumn) = value
            End Set
        End Property

        Public Function IsQuotaNull() As Boolean
            Return Me.IsNull(Me.tableAdCampaignItem.QuotaColumn)
        End Function

        Public Sub SetQuotaNull()
            Me(Me.tableAdCampaignItem.QuotaColumn) = System.Convert.DBNull
        End Sub

        Public Property SalesID() As Integer
            Get
                Return CType(Me(Me.tableAdCampaignItem.SalesIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableAdCampaignItem.SalesIDColumn) = value
            End Set
        End Property

        Public Function IsSalesIDNull() As Boolean
            Return Me.IsNull(Me.tableAdCampaignItem.SalesIDColumn)
        End Function

        Public Sub SetSalesIDNull()
            Me(Me.tableAdCampaignItem.SalesIDColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Split_Client and Split_Seller are held as text, not numbers, so any arithmetic on a
        ''' split value has to parse the string first.
        ''' </summary>
        Public Property Split_Client() As String
            Get
                Return CType(Me(Me.tableAdCampaignItem.Split_ClientColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableAdCampaignItem.Split_ClientColumn) = value
            End Set
        End Property

        Public Function IsSplit_ClientNull() As Boolean
            Return Me.IsNull(Me.tableAdCampaignItem.Split_ClientColumn)
        End Function

        Public Sub SetSplit_ClientNull()
            Me(Me.tableAdCampaignItem.Split_ClientColumn) = System.Convert.DBNull
        End Sub

        Public Property Split_Seller() As String
            Get
                Return CType(Me(Me.tableAdCampaignItem.Split_SellerColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableAdCampaignItem.Split_SellerColumn) = value
            End Set
        End Property

        Public Function IsSplit_SellerNull() As Boolean
            Return Me.IsNull(Me.tableAdCampaignItem.Split_SellerColumn)
        End Function

        Public Sub SetSplit_SellerNull()
            Me(Me.tableAdCampaignItem.Split_SellerColumn) = System.Convert.DBNull
        End Sub

        Public Property Target() As String
            Get
                Return CType(Me(Me.tableAdCampaignItem.TargetColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableAdCampaignItem.TargetColumn) = value
            End Set
        End Property

        Public Function IsTargetNull() As Boolean
            Return Me.IsNull(Me.tableAdCampaignItem.TargetColumn)
        End Function

        Public Sub SetTargetNull()
            Me(Me.tableAdCampaignItem.TargetColumn) = System.Convert.DBNull
        End Sub

        Public Property WorkingWithProfileID() As Integer
            Get
                Return CType(Me(Me.tableAdCampaignItem.WorkingWithProfileIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableAdCampaignItem.WorkingWithProfileIDColumn) = value
            End Set
        End Property

        Public Function IsWorkingWithProfileIDNull() As Boolean
            Return Me.IsNull(Me.tableAdCampaignItem.WorkingWithProfileIDColumn)
        End Function

        Public Sub SetWorkingWithProfileIDNull()
            Me(Me.tableAdCampaignItem.WorkingWithProfileIDColumn) = System.Convert.DBNull
        End Sub

        Public Property ReportName() As String
            Get
                Return CType(Me(Me.tableAdCampaignItem.ReportNameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableAdCampaignItem.ReportNameColumn) = value
            End Set
        End Property

        Public Function IsReportNameNull() As Boolean
            Return Me.IsNull(Me.tableAdCampaignItem.ReportNameColumn)
        End Function

        Public Sub SetReportNameNull()
            Me(Me.tableAdCampaignItem.ReportNameColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' AgreementID and AdCampaignID are plain integers, and no relation is defined in this
        ''' dataset, so nothing here checks them against rows elsewhere.
        ''' </summary>
        Public Property AgreementID() As Integer
            Get
                Return CType(Me(Me.tableAdCampaignItem.AgreementIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableAdCampaignItem.AgreementIDColumn) = value
            End Set
        End Property

        Public Function IsAgreementIDNull() As Boolean
            Return Me.IsNull(Me.tableAdCampaignItem.AgreementIDColumn)
        End Function

        Public Sub SetAgreementIDNull()
            Me(Me.tableAdCampaignItem.AgreementIDColumn) = System.Convert.DBNull
        End Sub

        Public Property AdCampaignID() As Integer
            Get
                Return CType(Me(Me.tableAdCampaignItem.AdCampaignIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableAdCampaignItem.AdCampaignIDColumn) = value
            End Set
        End Property

        Public Function IsAdCampaignIDNull() As Boolean
            Return Me.IsNull(Me.tableAdCampaignItem.AdCampaignIDColumn)
        End Function

        Public Sub SetAdCampaignIDNull()
            Me(Me.tableAdCampaignItem.AdCampaignIDColumn) = System.Convert.DBNull
        End Sub

        Public Property Email_WorkingWith() As String
            Get
                Return CType(Me(Me.tableAdCampaignItem.Email_WorkingWithColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableAdCampaignItem.Email_WorkingWithColumn) = value
            End Set
        End Property

        Public Function IsEmail_WorkingWithNull() As Boolean
            Return Me.IsNull(Me.tableAdCampaignItem.Email_WorkingWithColumn)
        End Function

        Public Sub SetEmail_WorkingWithNull()
            Me(Me.tableAdCampaignItem.Email_WorkingWithColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' No auto-increment or key is set on this column, so a value has to be supplied. A row
        ''' left with DBNull here can only be recognised through IsAdCampaignItemIDNull.
        ''' </summary>
        Public Property AdCampaignItemID() As Integer
            Get
                Return CType(Me(Me.tableAdCampaignItem.AdCampaignItemIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableAdCampaignItem.AdCampaignItemIDColumn) = value
            End Set
        End Property

        Public Function IsAdCampaignItemIDNull() As Boolean
            Return Me.IsNull(Me.tableAdCampaignItem.AdCampaignItemIDColumn)
        End Function

        Public Sub SetAdCampaignItemIDNull()
            Me(Me.tableAdCampaignItem.AdCampaignItemIDColumn) = System.Convert.DBNull
        End Sub

        Public Property Descr() As String
            Get
                Return CType(Me(Me.tableAdCampaignItem.DescrColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableAdCampaignItem.DescrColumn) = value
            End Set
        End Property

        Public Function IsDescrNull() As Boolean
            Return Me.IsNull(Me.tableAdCampaignItem.DescrColumn)
        End Function

        Public Sub SetDescrNull()
            Me(Me.tableAdCampaignItem.DescrColumn) = System.Convert.DBNull
        End Sub

        Public Property ItemNum() As Integer
            Get
                Return CType(Me(Me.tableAdCampaignItem.ItemNumColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableAdCampaignItem.ItemNumColumn) = value
            End Set
        End Property

        Public Function IsItemNumNull() As Boolean
            Return Me.IsNull(Me.tableAdCampaignItem.ItemNumColumn)
        End Function

        Public Sub SetItemNumNull()
            Me(Me.tableAdCampaignItem.ItemNumColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Quantity is stored as Double while Rate, TaxPercent and TaxFlatFee are Decimal, so
        ''' combining them needs an explicit conversion. A Quantity such as 0.1 is held as a binary
        ''' approximation, not exactly.
        ''' </summary>
        Public Property Quantity() As Double
            Get
                Return CType(Me(Me.tableAdCampaignItem.QuantityColumn), Double)
            End Get
            Set(ByVal value As Double)
                Me(Me.tableAdCampaignItem.QuantityColumn) = value
            End Set
        End Property

        Public Function IsQuantityNull() As Boolean
            Return Me.IsNull(Me.tableAdCampaignItem.QuantityColumn)
        End Function

        Public Sub SetQuantityNull()
            Me(Me.tableAdCampaignItem.QuantityColumn) = System.Convert.DBNull
        End Sub

        Public Property Rate() As Decimal
            Get
                Return CType(Me(Me.tableAdCampaignItem.RateColumn), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableAdCampaignItem.RateColumn) = value
            End Set
        End Property

        Public Function IsRateNull() As Boolean
            Return Me.IsNull(Me.tableAdCampaignItem.RateColumn)
        End Function

        Public Sub SetRateNull()
            Me(Me.tableAdCampaignItem.RateColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Stored exactly as given; nothing here scales it, so whether 8.25 or 0.0825 is meant is
        ''' left to the code that reads it.
        ''' </summary>
        Public Property TaxPercent() As Decimal
            Get
                Return CType(Me(Me.tableAdCampaignItem.TaxPercentColumn), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableAdCampaignItem.TaxPercentColumn) = value
            End Set
        End Property

        Public Function IsTaxPercentNull() As Boolean
            Return Me.IsNull(Me.tableAdCampaignItem.TaxPercentColumn)
        End Function

        Public Sub SetTaxPercentNull()
            Me(Me.tableAdCampaignItem.TaxPercentColumn) = System.Convert.DBNull
        End Sub

        Public Property TaxFlatFee() As Decimal
            Get
                Return CType(Me(Me.tableAdCampaignItem.TaxFlatFeeColumn), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableAdCampaignItem.TaxFlatFeeColumn) = value
            End Set
        End Property

        Public Function IsTaxFlatFeeNull() As Boolean
            Return Me.IsNull(Me.tableAdCampaignItem.TaxFlatFeeColumn)
        End Function

        Public Sub SetTaxFlatFeeNull()
            Me(Me.tableAdCampaignItem.TaxFlatFeeColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' A whole number of months with no range enforced, so 0 or negative values are accepted.
        ''' </summary>
        Public Property DefaultServicePeriodMonths() As Integer
            Get
                Return CType(Me(Me.tableAdCampaignItem.DefaultServicePeriodMonthsColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableAdCampaignItem.DefaultServicePeriodMonthsColumn) = value
            End Set
        End Property

        Public Function IsDefaultServicePeriodMonthsNull() As Boolean
            Return Me.IsNull(Me.tableAdCampaignItem.DefaultServicePeriodMonthsColumn)
        End Function

        Public Sub SetDefaultServicePeriodMonthsNull()
            Me(Me.tableAdCampaignItem.DefaultServicePeriodMonthsColumn) = System.Convert.DBNull
        End Sub

        Public Property ItemsSold() As Integer
            Get
                Return CType(Me(Me.tableAdCampaignItem.ItemsSoldColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableAdCampaignItem.ItemsSoldColumn) = value
            End Set
        End Property

        Public Function IsItemsSoldNull() As Boolean
            Return Me.IsNull(Me.tableAdCampaignItem.ItemsSoldColumn)
        End Function

        ''' <summary>
        ''' Like the other SetXxxNull methods this is a column change, so on a row in the table it
        ''' raises the typed changing and changed events.
        ''' </summary>
        Public Sub SetItemsSoldNull()
            Me(Me.tableAdCampaignItem.ItemsSoldColumn) = System.Convert.DBNull
        End Sub
    End Class

    ''' <summary>
    ''' Carries the row and the DataRowAction into the typed handlers; both are set once in the
    ''' constructor and exposed read-only.
    ''' </summary>
    Public Class AdCampaignItemRowChangeEvent
        Inherits System.EventArgs

        Private eventRow As AdCampaignItemRow
        Private eventAction As System.Data.DataRowAction

        Public Sub New(ByVal row As AdCampaignItemRow, ByVal action As System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As AdCampaignItemRow
            Get
                Return Me.eventRow
            End Get
        End Property

        ''' <summary>
        ''' Values such as Add, Change or Delete come straight from the DataRowChangeEventArgs
        ''' passed to the table's On* overrides.
        ''' </summary>
        Public ReadOnly Property Action() As System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
