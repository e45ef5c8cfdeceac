''' <summary>
''' Typed DataSet dsECommerceItemOptionsDisplay: eCom_ItemOptions.
''' Tables and columns are those that frmEComEditItem, frmEComEditItems select and read (designer TableMappings, SELECT text,
''' typed row members); the column types follow the adapters' SqlParameters.
''' </summary>
<System.Serializable(), System.ComponentModel.DesignerCategoryAttribute("code"), System.ComponentModel.ToolboxItem(True), System.Xml.Serialization.XmlRootAttribute("dsECommerceItemOptionsDisplay")>
Partial Public Class dsECommerceItemOptionsDisplay
    Inherits System.Data.DataSet

    ''' <summary>
    ''' Typed handle on the one table the constructor registers in Tables. InitVars keeps it aligned
    ''' after Clone.
    ''' </summary>
    Private tableeCom_ItemOptions As eCom_ItemOptionsDataTable

    ''' <summary>
    ''' Creates the dataset with one table, eCom_ItemOptions, which callers fill by that name and
    ''' read through the typed property.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsECommerceItemOptionsDisplay"
        Me.Namespace = "http://www.tempuri.org/dsECommerceItemOptionsDisplay.xsd"
        Me.tableeCom_ItemOptions = New eCom_ItemOptionsDataTable()
        ' Without this Add the table would exist only in the private field and be invisible to
        ' adapters, Clone and XML serialization.
        MyBase.Tables.Add(Me.tableeCom_ItemOptions)
    End Sub

    ''' <summary>
    ''' Returns the same table object held in Tables. Browsable False hides it from the property
    ''' grid, and Content visibility makes the designer serialize its contents.
    ''' </summary>
    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property eCom_ItemOptions() As eCom_ItemOptionsDataTable
        Get
            Return Me.tableeCom_ItemOptions
        End Get
    End Property

    ''' <summary>
    ''' The base Clone builds a new dsECommerceItemOptionsDisplay with the schema copied and no
    ''' rows. InitVars then re-binds the clone's private field to the table in the clone's own
    ''' Tables, so the typed property does not return a table outside the clone.
    ''' </summary>
    Public Overrides Function Clone() As System.Data.DataSet
        Dim cln As dsECommerceItemOptionsDisplay = CType(MyBase.Clone, dsECommerceItemOptionsDisplay)
        cln.InitVars()
        Return cln
    End Function

    ''' <summary>
    ''' A missing table name leaves the field Nothing, and a table of another type makes the CType
    ''' throw InvalidCastException.
    ''' </summary>
    Friend Sub InitVars()
        Me.tableeCom_ItemOptions = CType(MyBase.Tables("eCom_ItemOptions"), eCom_ItemOptionsDataTable)
    End Sub

    ''' <summary>
    ''' Signature for the four typed row events. The argument pairs the typed row with the
    ''' DataRowAction.
    ''' </summary>
    Public Delegate Sub eCom_ItemOptionsRowChangeEventHandler(ByVal sender As Object, ByVal e As eCom_ItemOptionsRowChangeEvent)

    <System.Serializable()>
    Partial Public Class eCom_ItemOptionsDataTable
        Inherits System.Data.DataTable
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Twelve columns in fixed order, from OptionID through OptionTypeDisplayTitle. The
        ''' positional AddeCom_ItemOptionsRow overload writes ItemArray by the same positions, so
        ''' any reorder here must be matched there.
        ''' </summary>
        Public Sub New()
            MyBase.New("eCom_ItemOptions")
            ' No key or uniqueness constraint is defined, so two rows may share an OptionID.
            Me.Columns.Add("OptionID", GetType(Integer))
            Me.Columns.Add("ItemID", GetType(Integer))
            Me.Columns.Add("OptionTypeID", GetType(Integer))
            Me.Columns.Add("Title", GetType(String))
            Me.Columns.Add("Descr", GetType(String))
            ' Decimal holds money-like values exactly, without the rounding of binary floating
            ' point.
            Me.Columns.Add("AddToPrice", GetType(Decimal))
            ' Unlike the Decimal price columns around it, this column is a String, so arithmetic
            ' on it needs an explicit conversion, which throws on text that is not a number.
            Me.Columns.Add("AddToShippingUnits", GetType(String))
            Me.Columns.Add("AddToShippingPrice", GetType(Decimal))
            ' A String, not a Boolean, so code testing it compares text values rather than True or
            ' False.
            Me.Columns.Add("Required", GetType(String))
            ' A String column, so sorting on it is textual: "10" sorts before "9". Convert to a
            ' number when numeric order matters.
            Me.Columns.Add("SortOrder", GetType(String))
            ' Stored separately from OptionTypeID. Nothing in this table ties the two together, so
            ' they can disagree if filled independently.
            Me.Columns.Add("OptionType", GetType(String))
            Me.Columns.Add("OptionTypeDisplayTitle", GetType(String))
        End Sub

        ''' <summary>
        ''' Each accessor looks its column up by name on every call. The string must match the
        ''' constructor, or the accessor returns Nothing and the row property using it fails.
        ''' </summary>
        Public ReadOnly Property OptionIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("OptionID")
            End Get
        End Property

        Public ReadOnly Property ItemIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ItemID")
            End Get
        End Property

        Public ReadOnly Property OptionTypeIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("OptionTypeID")
            End Get
        End Property

        Public ReadOnly Property TitleColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Title")
            End Get
        End Property

        Public ReadOnly Property DescrColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Descr")
            End Get
        End Property

        Public ReadOnly Property AddToPriceColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("AddToPrice")
            End Get
        End Property

        Public ReadOnly Property AddToShippingUnitsColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("AddToShippingUnits")
            End Get
        End Property

        Public ReadOnly Property AddToShippingPriceColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("AddToShippingPrice")
            End Get
        End Property

        Public ReadOnly Property RequiredColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Required")
            End Get
        End Property

        Public ReadOnly Property SortOrderColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("SortOrder")
            End Get
        End Property

        Public ReadOnly Property OptionTypeColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("OptionType")
            End Get
        End Property

        Public ReadOnly Property OptionTypeDisplayTitleColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("OptionTypeDisplayTitle")
            End Get
        End Property

        ''' <summary>
        ''' Equals Rows.Count, which includes rows marked Deleted until changes are accepted.
        ''' </summary>
        <System.ComponentModel.Browsable(False)>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' The cast is valid because NewRowFromBuilder makes every row an eCom_ItemOptionsRow. An
        ''' index outside 0 to Count - 1 throws.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As eCom_ItemOptionsRow
            Get
                Return CType(Me.Rows(index), eCom_ItemOptionsRow)
            End Get
        End Property

        Public Event eCom_ItemOptionsRowChanging As eCom_ItemOptionsRowChangeEventHandler
        Public Event eCom_ItemOptionsRowChanged As eCom_ItemOptionsRowChangeEventHandler
        Public Event eCom_ItemOptionsRowDeleting As eCom_ItemOptionsRowChangeEventHandler
        Public Event eCom_ItemOptionsRowDeleted As eCom_ItemOptionsRowChangeEventHandler

        ''' <summary>
        ''' Accepts only a detached row created by this table. Rows.Add throws if the row is already
        ''' in a table.
        ''' </summary>
        Public Overloads Sub AddeCom_ItemOptionsRow(ByVal row As eCom_ItemOptionsRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' For example, (7, 3, 1, "Size", "", 2.50D, "0", 0D, "Y", "1", "List", "Choose size")
        ''' fills all twelve columns in constructor order. A value that cannot be converted to its
        ''' column's type makes the assignment throw.
        ''' </summary>
        Public Overloads Function AddeCom_ItemOptionsRow(ByVal OptionID As Integer, ByVal ItemID As Integer, ByVal OptionTypeID As Integer, ByVal Title As String, ByVal Descr As String, ByVal AddToPrice As Decimal, ByVal AddToShippingUnits As String, ByVal AddToShippingPrice As Decimal, ByVal Required As String, ByVal SortOrder As String, ByVal OptionType As String, ByVal OptionTypeDisplayTitle As String) As eCom_ItemOptionsRow
            Dim row As eCom_ItemOptionsRow = CType(Me.NewRow, eCom_ItemOptionsRow)
            row.ItemArray = New Object() {OptionID, ItemID, OptionTypeID, Title, Descr, AddToPrice, AddToShippingUnits, AddToShippingPrice, Required, SortOrder, OptionType, OptionTypeDisplayTitle}
            Me.Rows.Add(row)
            Return row
        End Function

        ''' <summary>
        ''' The row is detached and holds column defaults until AddeCom_ItemOptionsRow attaches it.
        ''' </summary>
        Public Function NeweCom_ItemOptionsRow() As eCom_ItemOptionsRow
            Return CType(Me.NewRow, eCom_ItemOptionsRow)
        End Function

        ''' <summary>
        ''' Rows.Remove discards the row rather than marking it Deleted, so no delete reaches the
        ''' database through an adapter update.
        ''' </summary>
        Public Sub RemoveeCom_ItemOptionsRow(ByVal row As eCom_ItemOptionsRow)
            Me.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' Enumerates Rows, yielding eCom_ItemOptionsRow objects as Object. Modifying Rows during
        ''' the loop throws.
        ''' </summary>
        Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator()
        End Function

        ''' <summary>
        ''' Used when the base class clones or copies the table, so copies keep this typed class and
        ''' its members.
        ''' </summary>
        Protected Overrides Function CreateInstance() As System.Data.DataTable
            Return New eCom_ItemOptionsDataTable()
        End Function

        ''' <summary>
        ''' The only point where rows are constructed, which guarantees the typed row class for
        ''' every row and makes the CType casts elsewhere valid.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New eCom_ItemOptionsRow(builder)
        End Function

        ''' <summary>
        ''' Gives the base table the row type it uses when it builds arrays of rows.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(eCom_ItemOptionsRow)
        End Function

        ''' <summary>
        ''' The base handler runs before the typed event, so untyped subscribers are notified first.
        ''' The three overrides below follow the same order.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent eCom_ItemOptionsRowChanged(Me, New eCom_ItemOptionsRowChangeEvent(CType(e.Row, eCom_ItemOptionsRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent eCom_ItemOptionsRowChanging(Me, New eCom_ItemOptionsRowChangeEvent(CType(e.Row, eCom_ItemOptionsRow), e.Action))
        End Sub

        ''' <summary>
        ''' After a deletion the row's current values are inaccessible, so handlers must not read
        ''' e.Row's typed properties here.
        ''' </summary>
        Protected Overrides Sub OnRowDeleted(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent eCom_ItemOptionsRowDeleted(Me, New eCom_ItemOptionsRowChangeEvent(CType(e.Row, eCom_ItemOptionsRow), e.Action))
        End Sub

        ''' <summary>
        ''' Fires before the row is marked Deleted, while its values can still be read. An exception
        ''' from a subscriber cancels the delete.
        ''' </summary>
        Protected Overrides Sub OnRowDeleting(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent eCom_ItemOptionsRowDeleting(Me, New eCom_ItemOptionsRowChangeEvent(CType(e.Row, eCom_ItemOptionsRow), e.Action))
        End Sub
    End Class

    Partial Public Class eCom_ItemOptionsRow
        Inherits System.Data.DataRow

        ''' <summary>
        ''' Typed table captured once so the properties need not cast Me.Table on each access.
        ''' </summary>
        Private tableeCom_ItemOptions As eCom_ItemOptionsDataTable

        ''' <summary>
        ''' Friend, so rows come only from the table's NewRow path, and Me.Table is already set when
        ''' the cast runs.
        ''' </summary>
        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableeCom_ItemOptions = CType(Me.Table, eCom_ItemOptionsDataTable)
        End Sub

        Public Property OptionID() As Integer
            Get
                ' A DBNull value makes the CType throw InvalidCastException, so test
                ' IsOptionIDNull first. This applies to every getter in this class.
                Return CType(Me(Me.tableeCom_ItemOptions.OptionIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableeCom_ItemOptions.OptionIDColumn) = value
            End Set
        End Property

        Public Function IsOptionIDNull() As Boolean
            Return Me.IsNull(Me.tableeCom_ItemOptions.OptionIDColumn)
        End Function

        Public Sub SetOptionIDNull()
            Me(Me.tableeCom_ItemOptions.OptionIDColumn) = System.Convert.DBNull
        End Sub

        Public Property ItemID() As Integer
            Get
                Return CType(Me(Me.tableeCom_ItemOptions.ItemIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableeCom_ItemOptions.ItemIDColumn) = value
            End Set
        End Property

        Public Function IsItemIDNull() As Boolean
            Return Me.IsNull(Me.tableeCom_ItemOptions.ItemIDColumn)
        End Function

        Public Sub SetItemIDNull()
            Me(Me.tableeCom_ItemOptions.ItemIDColumn) = System.Convert.DBNull
        End Sub

        Public Property OptionTypeID() As Integer
            Get
                Return CType(Me(Me.tableeCom_ItemOptions.OptionTypeIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableeCom_ItemOptions.OptionTypeIDColumn) = value
            End Set
        End Property

        Public Function IsOptionTypeIDNull() As Boolean
            Return Me.IsNull(Me.tableeCom_ItemOptions.OptionTypeIDColumn)
        End Function

        Public Sub SetOptionTypeIDNull()
            Me(Me.tableeCom_ItemOptions.OptionTypeIDColumn) = System.Convert.DBNull
        End Sub

        Public Property Title() As String
            Get
                Return CType(Me(Me.tableeCom_ItemOptions.TitleColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableeCom_ItemOptions.TitleColumn) = value
            End Set
        End Property

        Public Function IsTitleNull() As Boolean
            Return Me.IsNull(Me.tableeCom_ItemOptions.TitleColumn)
        End Function

        Public Sub SetTitleNull()
            Me(Me.tableeCom_ItemOptions.TitleColumn) = System.Convert.DBNull
        End Sub

        Public Property Descr() As String
            Get
                Return CType(Me(Me.tableeCom_ItemOptions.DescrColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableeCom_ItemOptions.DescrColumn) = value
            End Set
        End Property

        Public Function IsDescrNull() As Boolean
            Return Me.IsNull(Me.tableeCom_ItemOptions.DescrColumn)
        End Function

        Public Sub SetDescrNull()
            Me(Me.tableeCom_ItemOptions.DescrColumn) = System.Convert.DBNull
        End Sub

        Public Property AddToPrice() As Decimal
            Get
                ' Reading a null AddToPrice throws rather than yielding 0, so callers totalling
                ' prices should check IsAddToPriceNull first.
                Return CType(Me(Me.tableeCom_ItemOptions.AddToPriceColumn), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableeCom_ItemOptions.AddToPriceColumn) = value
            End Set
        End Property

        Public Function IsAddToPriceNull() As Boolean
            Return Me.IsNull(Me.tableeCom_ItemOptions.AddToPriceColumn)
        End Function

        Public Sub SetAddToPriceNull()
            Me(Me.tableeCom_ItemOptions.AddToPriceColumn) = System.Convert.DBNull
        End Sub

        Public Property AddToShippingUnits() As String
            Get
                ' Returned as text exactly as stored. No numeric parsing happens here.
                Return CType(Me(Me.tableeCom_ItemOptions.AddToShippingUnitsColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableeCom_ItemOptions.AddToShippingUnitsColumn) = value
            End Set
        End Property

        Public Function IsAddToShippingUnitsNull() As Boolean
            Return Me.IsNull(Me.tableeCom_ItemOptions.AddToShippingUnitsColumn)
        End Function

        Public Sub SetAddToShippingUnitsNull()
            Me(Me.tableeCom_ItemOptions.AddToShippingUnitsColumn) = System.Convert.DBNull
        End Sub

        Public Property AddToShippingPrice() As Decimal
            Get
                Return CType(Me(Me.tableeCom_ItemOptions.AddToShippingPriceColumn), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableeCom_ItemOptions.AddToShippingPriceColumn) = value
            End Set
        End Property

        Public Function IsAddToShippingPriceNull() As Boolean
            Return Me.IsNull(Me.tableeCom_ItemOptions.AddToShippingPriceColumn)
        End Function

        Public Sub SetAddToShippingPriceNull()
            Me(Me.tableeCom_ItemOptions.AddToShippingPriceColumn) = System.Convert.DBNull
        End Sub

        Public Property Required() As String
            Get
                ' Returns the raw stored text. Any meaning of particular values is left to the
                ' caller.
                Return CType(Me(Me.tableeCom_ItemOptions.RequiredColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableeCom_ItemOptions.RequiredColumn) = value
            End Set
        End Property

        Public Function IsRequiredNull() As Boolean
            Return Me.IsNull(Me.tableeCom_ItemOptions.RequiredColumn)
        End Function

        Public Sub SetRequiredNull()
            Me(Me.tableeCom_ItemOptions.RequiredColumn) = System.Convert.DBNull
        End Sub

        Public Property SortOrder() As String
            Get
                ' Returned as text, so comparisons between rows are string comparisons unless the
                ' caller converts them.
                Return CType(Me(Me.tableeCom_ItemOptions.SortOrderColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableeCom_ItemOptions.SortOrderColumn) = value
            End Set
        End Property

        Public Function IsSortOrderNull() As Boolean
            Return Me.IsNull(Me.tableeCom_ItemOptions.SortOrderColumn)
        End Function

        Public Sub SetSortOrderNull()
            Me(Me.tableeCom_ItemOptions.SortOrderColumn) = System.Convert.DBNull
        End Sub

        Public Property OptionType() As String
            Get
                Return CType(Me(Me.tableeCom_ItemOptions.OptionTypeColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableeCom_ItemOptions.OptionTypeColumn) = value
            End Set
        End Property

        Public Function IsOptionTypeNull() As Boolean
            Return Me.IsNull(Me.tableeCom_ItemOptions.OptionTypeColumn)
        End Function

        Public Sub SetOptionTypeNull()
            Me(Me.tableeCom_ItemOptions.OptionTypeColumn) = System.Convert.DBNull
        End Sub

        Public Property OptionTypeDisplayTitle() As String
            Get
                Return CType(Me(Me.tableeCom_ItemOptions.OptionTypeDisplayTitleColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableeCom_ItemOptions.OptionTypeDisplayTitleColumn) = value
            End Set
        End Property

        Public Function IsOptionTypeDisplayTitleNull() As Boolean
            Return Me.IsNull(Me.tableeCom_ItemOptions.OptionTypeDisplayTitleColumn)
        End Function

        Public Sub SetOptionTypeDisplayTitleNull()
            ' Stores DBNull.Value. Afterwards the OptionTypeDisplayTitle getter throws until a
            ' string is assigned again.
            Me(Me.tableeCom_ItemOptions.OptionTypeDisplayTitleColumn) = System.Convert.DBNull
        End Sub
    End Class

    ''' <summary>
    ''' Event arguments for the typed row events, holding the row and action fixed at construction.
    ''' </summary>
    Public Class eCom_ItemOptionsRowChangeEvent
        Inherits System.EventArgs

        Private eventRow As eCom_ItemOptionsRow
        Private eventAction As System.Data.DataRowAction

        Public Sub New(ByVal row As eCom_ItemOptionsRow, ByVal action As System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As eCom_ItemOptionsRow
            Get
                Return Me.eventRow
            End Get
        End Property

        ''' <summary>
        ''' The DataRowAction from the base event, such as Add, Change, Delete or Commit.
        ''' </summary>
        Public ReadOnly Property Action() As System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
