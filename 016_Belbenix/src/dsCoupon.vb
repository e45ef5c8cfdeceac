''' <summary>
''' Typed DataSet dsCoupon: Coupon.
''' Tables and columns are those that frmCoupons, frmProfilesMainWeb, sql:daCoupons select and read (designer TableMappings, SELECT text,
''' typed row members); the column types follow the adapters' SqlParameters.
''' </summary>
<System.Serializable(), System.ComponentModel.DesignerCategoryAttribute("code"), System.ComponentModel.ToolboxItem(True), System.Xml.Serialization.XmlRootAttribute("dsCoupon")>
Partial Public Class dsCoupon
    Inherits System.Data.DataSet

    ''' <summary>
    ''' Typed handle on the set's only table. The constructor sets it and InitVars resets it, so it
    ''' must refer to the entry named "Coupon" in Tables.
    ''' </summary>
    Private tableCoupon As CouponDataTable

    ''' <summary>
    ''' Names the set and its XML namespace, which WriteXml and ReadXml use for the root element. It
    ''' then creates the one table and registers it in Tables, so the table takes part in merges,
    ''' serialization and Clone.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsCoupon"
        Me.Namespace = "http://www.tempuri.org/dsCoupon.xsd"
        Me.tableCoupon = New CouponDataTable()
        MyBase.Tables.Add(Me.tableCoupon)
    End Sub

    ''' <summary>
    ''' Hidden from the property grid. Content visibility makes the designer serialize the table's
    ''' contents rather than the reference.
    ''' </summary>
    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property Coupon() As CouponDataTable
        Get
            Return Me.tableCoupon
        End Get
    End Property

    ''' <summary>
    ''' The base Clone builds a new dsCoupon and copies the schema into it, so the new object's
    ''' field can still point at the table its own constructor made. InitVars rereads the field by
    ''' name so that Coupon returns the table the clone actually holds.
    ''' </summary>
    Public Overrides Function Clone() As System.Data.DataSet
        Dim cln As dsCoupon = CType(MyBase.Clone, dsCoupon)
        cln.InitVars()
        Return cln
    End Function

    ''' <summary>
    ''' Looks the table up by name. If Tables has no "Coupon" entry, the field becomes Nothing; if
    ''' that entry is a plain DataTable, the cast throws InvalidCastException.
    ''' </summary>
    Friend Sub InitVars()
        Me.tableCoupon = CType(MyBase.Tables("Coupon"), CouponDataTable)
    End Sub

    Public Delegate Sub CouponRowChangeEventHandler(ByVal sender As Object, ByVal e As CouponRowChangeEvent)

    <System.Serializable()>
    Partial Public Class CouponDataTable
        Inherits System.Data.DataTable
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Only the table name is set here. Columns are added by whatever loads the table, such as
        ''' a DataAdapter Fill, which by default adds the columns it reads.
        ''' </summary>
        Public Sub New()
            MyBase.New("Coupon")
        End Sub

        <System.ComponentModel.Browsable(False)>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Index is zero-based; any value outside 0 to Count - 1 throws from the row collection.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As CouponRow
            Get
                Return CType(Me.Rows(index), CouponRow)
            End Get
        End Property

        Public Event CouponRowChanging As CouponRowChangeEventHandler
        Public Event CouponRowChanged As CouponRowChangeEventHandler
        Public Event CouponRowDeleting As CouponRowChangeEventHandler
        Public Event CouponRowDeleted As CouponRowChangeEventHandler

        ''' <summary>
        ''' The row must come from NewCouponRow on this table. Adding a row that already belongs to
        ''' a table throws ArgumentException.
        ''' </summary>
        Public Overloads Sub AddCouponRow(ByVal row As CouponRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewCouponRow() As CouponRow
            Return CType(Me.NewRow, CouponRow)
        End Function

        ''' <summary>
        ''' Takes the row out of the collection instead of marking it deleted, so an adapter update
        ''' sends no delete for it. Call Delete on the row when the database must see the removal.
        ''' </summary>
        Public Sub RemoveCouponRow(ByVal row As CouponRow)
            Me.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' Rows come back typed as Object, so callers cast each one to CouponRow.
        ''' </summary>
        Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator()
        End Function

        ''' <summary>
        ''' The base calls this when it clones or copies the table, so copies stay CouponDataTable.
        ''' </summary>
        Protected Overrides Function CreateInstance() As System.Data.DataTable
            Return New CouponDataTable()
        End Function

        ''' <summary>
        ''' NewRow builds every row through this factory, which is what makes the casts to CouponRow
        ''' in this class succeed.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New CouponRow(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            Return GetType(CouponRow)
        End Function

        ''' <summary>
        ''' The base runs first, so plain RowChanged subscribers hear of the change before the typed
        ''' event, which carries the same row and action.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent CouponRowChanged(Me, New CouponRowChangeEvent(CType(e.Row, CouponRow), e.Action))
        End Sub

        ''' <summary>
        ''' An exception thrown by a Changing handler, plain or typed, propagates to the code that
        ''' changed the row.
        ''' </summary>
        Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent CouponRowChanging(Me, New CouponRowChangeEvent(CType(e.Row, CouponRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent CouponRowDeleted(Me, New CouponRowChangeEvent(CType(e.Row, CouponRow), e.Action))
        End Sub

        ''' <summary>
        ''' Raised before the row is marked deleted, so its current values can still be read here.
        ''' </summary>
        Protected Overrides Sub OnRowDeleting(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent CouponRowDeleting(Me, New CouponRowChangeEvent(CType(e.Row, CouponRow), e.Action))
        End Sub
    End Class

    Partial Public Class CouponRow
        Inherits System.Data.DataRow

        Private tableCoupon As CouponDataTable

        ''' <summary>
        ''' Caches the owning table in its typed form for the row's own members.
        ''' </summary>
        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableCoupon = CType(Me.Table, CouponDataTable)
        End Sub
    End Class

    ''' <summary>
    ''' The row and action are set once in the constructor and are only read afterwards.
    ''' </summary>
    Public Class CouponRowChangeEvent
        Inherits System.EventArgs

        Private eventRow As CouponRow
        Private eventAction As System.Data.DataRowAction

        Public Sub New(ByVal row As CouponRow, ByVal action As System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As CouponRow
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
