''' <summary>
''' Typed DataSet dsBudgetTypes: BudgetType.
''' Tables and columns are those that frmBudget select and read (designer TableMappings, SELECT text,
''' typed row members); the column types follow the adapters' SqlParameters.
''' </summary>
<System.Serializable(), System.ComponentModel.DesignerCategoryAttribute("code"), System.ComponentModel.ToolboxItem(True), System.Xml.Serialization.XmlRootAttribute("dsBudgetTypes")>
Partial Public Class dsBudgetTypes
    Inherits System.Data.DataSet

    ''' <summary>
    ''' Holds the BudgetType table so the typed property can return it without a lookup; InitVars
    ''' resets it after Clone.
    ''' </summary>
    Private tableBudgetType As BudgetTypeDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsBudgetTypes"
        Me.Namespace = "http://www.tempuri.org/dsBudgetTypes.xsd"
        ' Created under the name "BudgetType", the same name InitVars searches for; the table and
        ' one of its columns share that name.
        Me.tableBudgetType = New BudgetTypeDataTable()
        MyBase.Tables.Add(Me.tableBudgetType)
    End Sub

    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property BudgetType() As BudgetTypeDataTable
        Get
            Return Me.tableBudgetType
        End Get
    End Property

    Public Overrides Function Clone() As System.Data.DataSet
        Dim cln As dsBudgetTypes = CType(MyBase.Clone, dsBudgetTypes)
        ' Without this call the clone's BudgetType property would not return the table that is
        ' actually in the clone's Tables collection, which the base Clone filled with an empty
        ' copy of the schema.
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        ' A missing table named BudgetType leaves the field set to Nothing rather than raising an
        ' error.
        Me.tableBudgetType = CType(MyBase.Tables("BudgetType"), BudgetTypeDataTable)
    End Sub

    Public Delegate Sub BudgetTypeRowChangeEventHandler(ByVal sender As Object, ByVal e As BudgetTypeRowChangeEvent)

    <System.Serializable()>
    Partial Public Class BudgetTypeDataTable
        Inherits System.Data.DataTable
        Implements System.Collections.IEnumerable

        Public Sub New()
            MyBase.New("BudgetType")
            ' The order here fixes ItemArray positions: BudgetType is position 0 and BudgetTypeID
            ' position 1. No key or uniqueness is set, so duplicate IDs are accepted.
            Me.Columns.Add("BudgetType", GetType(String))
            Me.Columns.Add("BudgetTypeID", GetType(Integer))
        End Sub

        Public ReadOnly Property BudgetTypeColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("BudgetType")
            End Get
        End Property

        Public ReadOnly Property BudgetTypeIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("BudgetTypeID")
            End Get
        End Property

        <System.ComponentModel.Browsable(False)>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As BudgetTypeRow
            Get
                ' The cast holds because every row this table creates comes from NewRowFromBuilder
                ' as a BudgetTypeRow; an out-of-range index throws.
                Return CType(Me.Rows(index), BudgetTypeRow)
            End Get
        End Property

        ''' <summary>
        ''' Each is raised from the matching OnRow override once the base DataTable has raised its
        ''' own event.
        ''' </summary>
        Public Event BudgetTypeRowChanging As BudgetTypeRowChangeEventHandler
        Public Event BudgetTypeRowChanged As BudgetTypeRowChangeEventHandler
        Public Event BudgetTypeRowDeleting As BudgetTypeRowChangeEventHandler
        Public Event BudgetTypeRowDeleted As BudgetTypeRowChangeEventHandler

        Public Overloads Sub AddBudgetTypeRow(ByVal row As BudgetTypeRow)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddBudgetTypeRow(ByVal BudgetType As String, ByVal BudgetTypeID As Integer) As BudgetTypeRow
            Dim row As BudgetTypeRow = CType(Me.NewRow, BudgetTypeRow)
            ' Positional assignment: AddBudgetTypeRow("Operating", 2) sets BudgetType to
            ' "Operating" and BudgetTypeID to 2, then Rows.Add attaches it and raises the
            ' row-changed events.
            row.ItemArray = New Object() {BudgetType, BudgetTypeID}
            Me.Rows.Add(row)
            Return row
        End Function

        Public Function NewBudgetTypeRow() As BudgetTypeRow
            ' The new row is detached; its columns hold DBNull until set, and it joins the table
            ' only through AddBudgetTypeRow.
            Return CType(Me.NewRow, BudgetTypeRow)
        End Function

        Public Sub RemoveBudgetTypeRow(ByVal row As BudgetTypeRow)
            ' Removes the row from the collection outright, unlike Delete, so an adapter update
            ' will not see it as a deletion.
            Me.Rows.Remove(row)
        End Sub

        Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            ' Enumerates the underlying DataRow objects, so a For Each needs a cast to
            ' BudgetTypeRow.
            Return Me.Rows.GetEnumerator()
        End Function

        Protected Overrides Function CreateInstance() As System.Data.DataTable
            ' Used by the base class when copying or cloning the table so the copy is a
            ' BudgetTypeDataTable.
            Return New BudgetTypeDataTable()
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New BudgetTypeRow(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            Return GetType(BudgetTypeRow)
        End Function

        Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent BudgetTypeRowChanged(Me, New BudgetTypeRowChangeEvent(CType(e.Row, BudgetTypeRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent BudgetTypeRowChanging(Me, New BudgetTypeRowChangeEvent(CType(e.Row, BudgetTypeRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent BudgetTypeRowDeleted(Me, New BudgetTypeRowChangeEvent(CType(e.Row, BudgetTypeRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleting(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            ' Raised before the row is marked Deleted, so handlers can still read its values.
            RaiseEvent BudgetTypeRowDeleting(Me, New BudgetTypeRowChangeEvent(CType(e.Row, BudgetTypeRow), e.Action))
        End Sub
    End Class

    Partial Public Class BudgetTypeRow
        Inherits System.Data.DataRow

        Private tableBudgetType As BudgetTypeDataTable

        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' The row holds its table so the accessors can use that table's column objects
            ' directly.
            Me.tableBudgetType = CType(Me.Table, BudgetTypeDataTable)
        End Sub

        Public Property BudgetType() As String
            Get
                ' Throws InvalidCastException when the column holds DBNull; test IsBudgetTypeNull
                ' first.
                Return CType(Me(Me.tableBudgetType.BudgetTypeColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableBudgetType.BudgetTypeColumn) = value
            End Set
        End Property

        Public Function IsBudgetTypeNull() As Boolean
            Return Me.IsNull(Me.tableBudgetType.BudgetTypeColumn)
        End Function

        Public Sub SetBudgetTypeNull()
            Me(Me.tableBudgetType.BudgetTypeColumn) = System.Convert.DBNull
        End Sub

        Public Property BudgetTypeID() As Integer
            Get
                ' An unset BudgetTypeID is DBNull, which cannot be cast to Integer; check
                ' IsBudgetTypeIDNull before reading.
                Return CType(Me(Me.tableBudgetType.BudgetTypeIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableBudgetType.BudgetTypeIDColumn) = value
            End Set
        End Property

        Public Function IsBudgetTypeIDNull() As Boolean
            Return Me.IsNull(Me.tableBudgetType.BudgetTypeIDColumn)
        End Function

        Public Sub SetBudgetTypeIDNull()
            ' Assigning DBNull marks the value missing; after this IsBudgetTypeIDNull returns True
            ' and the BudgetTypeID getter throws.
            Me(Me.tableBudgetType.BudgetTypeIDColumn) = System.Convert.DBNull
        End Sub
    End Class

    Public Class BudgetTypeRowChangeEvent
        Inherits System.EventArgs

        ''' <summary>
        ''' Set once by the constructor; the read-only Row and Action properties expose them to
        ''' handlers.
        ''' </summary>
        Private eventRow As BudgetTypeRow
        Private eventAction As System.Data.DataRowAction

        Public Sub New(ByVal row As BudgetTypeRow, ByVal action As System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As BudgetTypeRow
            Get
                Return Me.eventRow
            End Get
        End Property

        Public ReadOnly Property Action() As System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
