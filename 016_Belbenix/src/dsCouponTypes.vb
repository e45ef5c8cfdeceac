''' <summary>
''' Typed DataSet dsCouponTypes: CouponType.
''' Tables and columns are those that frmCouponTypes select and read (designer TableMappings, SELECT text,
''' typed row members); the column types follow the adapters' SqlParameters.
''' </summary>
<System.Serializable(), System.ComponentModel.DesignerCategoryAttribute("code"), System.ComponentModel.ToolboxItem(True), System.Xml.Serialization.XmlRootAttribute("dsCouponTypes")>
Partial Public Class dsCouponTypes
    Inherits System.Data.DataSet

    ''' <summary>
    ''' Typed handle on the set's only table. It has to stay in step with the "CouponType" entry in
    ''' Tables, which the constructor and InitVars both ensure.
    ''' </summary>
    Private tableCouponType As CouponTypeDataTable

    ''' <summary>
    ''' Sets the DataSet name and XML namespace used as the root when the set is written or read as
    ''' XML. It then creates the single table and adds it to Tables, which is what makes it visible
    ''' to merges, serialization and cloning.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsCouponTypes"
        Me.Namespace = "http://www.tempuri.org/dsCouponTypes.xsd"
        Me.tableCouponType = New CouponTypeDataTable()
        MyBase.Tables.Add(Me.tableCouponType)
    End Sub

    ''' <summary>
    ''' Not browsable in the designer. Content visibility serializes what the table holds rather
    ''' than the reference itself.
    ''' </summary>
    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property CouponType() As CouponTypeDataTable
        Get
            Return Me.tableCouponType
        End Get
    End Property

    ''' <summary>
    ''' After the base copies the schema into a new dsCouponTypes, the field in that copy may not
    ''' refer to the table the copy now holds. InitVars repoints it, so callers of CouponType on the
    ''' clone see the cloned table.
    ''' </summary>
    Public Overrides Function Clone() As System.Data.DataSet
        Dim cln As dsCouponTypes = CType(MyBase.Clone, dsCouponTypes)
        cln.InitVars()
        Return cln
    End Function

    ''' <summary>
    ''' Name lookup in Tables. A missing "CouponType" table leaves the field Nothing, and a table of
    ''' another class there makes the cast throw InvalidCastException.
    ''' </summary>
    Friend Sub InitVars()
        Me.tableCouponType = CType(MyBase.Tables("CouponType"), CouponTypeDataTable)
    End Sub

    Public Delegate Sub CouponTypeRowChangeEventHandler(ByVal sender As Object, ByVal e As CouponTypeRowChangeEvent)

    <System.Serializable()>
    Partial Public Class CouponTypeDataTable
        Inherits System.Data.DataTable
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' The constructor gives the table its name and no columns. A loader such as a DataAdapter
        ''' Fill adds the columns it reads, which is its default behaviour.
        ''' </summary>
        Public Sub New()
            MyBase.New("CouponType")
        End Sub

        ''' <summary>
        ''' Hidden from the designer; it simply reports how many rows the collection holds, deleted
        ''' ones included until AcceptChanges.
        ''' </summary>
        <System.ComponentModel.Browsable(False)>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Zero-based typed access. An out-of-range index throws from Rows before the cast is
        ''' reached.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As CouponTypeRow
            Get
                Return CType(Me.Rows(index), CouponTypeRow)
            End Get
        End Property

        Public Event CouponTypeRowChanging As CouponTypeRowChangeEventHandler
        Public Event CouponTypeRowChanged As CouponTypeRowChangeEventHandler
        Public Event CouponTypeRowDeleting As CouponTypeRowChangeEventHandler
        Public Event CouponTypeRowDeleted As CouponTypeRowChangeEventHandler

        ''' <summary>
        ''' Accepts only a row not yet in any table, normally one from NewCouponTypeRow. A second
        ''' add of the same row throws ArgumentException.
        ''' </summary>
        Public Overloads Sub AddCouponTypeRow(ByVal row As CouponTypeRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' The new row is detached. It exists in no collection until AddCouponTypeRow is called.
        ''' </summary>
        Public Function NewCouponTypeRow() As CouponTypeRow
            Return CType(Me.NewRow, CouponTypeRow)
        End Function

        ''' <summary>
        ''' Removal here detaches the row without a deleted state, so an adapter update has nothing
        ''' to delete. Use the row's Delete when the removal must reach the database.
        ''' </summary>
        Public Sub RemoveCouponTypeRow(ByVal row As CouponTypeRow)
            Me.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' Enumeration yields rows typed as Object, each needing a cast to CouponTypeRow.
        ''' </summary>
        Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator()
        End Function

        ''' <summary>
        ''' Used by the base Clone and Copy of the table so the result keeps this class.
        ''' </summary>
        Protected Overrides Function CreateInstance() As System.Data.DataTable
            Return New CouponTypeDataTable()
        End Function

        ''' <summary>
        ''' Every NewRow call ends here, which guarantees the CouponTypeRow casts above hold for
        ''' rows this table creates.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New CouponTypeRow(builder)
        End Function

        ''' <summary>
        ''' Row type the base uses when it builds typed row arrays, such as the result of Select.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(CouponTypeRow)
        End Function

        ''' <summary>
        ''' Plain RowChanged handlers run inside the base call, ahead of the typed event.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent CouponTypeRowChanged(Me, New CouponTypeRowChangeEvent(CType(e.Row, CouponTypeRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent CouponTypeRowChanging(Me, New CouponTypeRowChangeEvent(CType(e.Row, CouponTypeRow), e.Action))
        End Sub

        ''' <summary>
        ''' Raised after the row is marked deleted. Reading its current values then throws
        ''' DeletedRowInaccessibleException, though its original version is still readable.
        ''' </summary>
        Protected Overrides Sub OnRowDeleted(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent CouponTypeRowDeleted(Me, New CouponTypeRowChangeEvent(CType(e.Row, CouponTypeRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleting(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent CouponTypeRowDeleting(Me, New CouponTypeRowChangeEvent(CType(e.Row, CouponTypeRow), e.Action))
        End Sub
    End Class

    Partial Public Class CouponTypeRow
        Inherits System.Data.DataRow

        Private tableCouponType As CouponTypeDataTable

        ''' <summary>
        ''' Keeps the owning table cast to its typed class for use by the row's members.
        ''' </summary>
        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableCouponType = CType(Me.Table, CouponTypeDataTable)
        End Sub
    End Class

    ''' <summary>
    ''' Carries one row and the DataRowAction that caused the event. Neither can change after
    ''' construction.
    ''' </summary>
    Public Class CouponTypeRowChangeEvent
        Inherits System.EventArgs

        Private eventRow As CouponTypeRow
        Private eventAction As System.Data.DataRowAction

        Public Sub New(ByVal row As CouponTypeRow, ByVal action As System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As CouponTypeRow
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
