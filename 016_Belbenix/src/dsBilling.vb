''' <summary>
''' Typed DataSet dsBilling: Billing.
''' Tables and columns are those that frmBillingMain select and read (designer TableMappings, SELECT text,
''' typed row members); the column types follow the adapters' SqlParameters.
''' </summary>
<System.Serializable(), System.ComponentModel.DesignerCategoryAttribute("code"), System.ComponentModel.ToolboxItem(True), System.Xml.Serialization.XmlRootAttribute("dsBilling")>
Partial Public Class dsBilling
    Inherits System.Data.DataSet

    ''' <summary>
    ''' Cached typed reference that Billing returns; the constructor points it at the table it adds,
    ''' and Clone calls InitVars to point it again, since otherwise a clone's Billing would return a
    ''' table outside the clone's Tables collection.
    ''' </summary>
    Private tableBilling As BillingDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsBilling"
        Me.Namespace = "http://www.tempuri.org/dsBilling.xsd"
        ' This table's constructor adds no columns, so a row created from it carries only columns
        ' added to the table after construction.
        Me.tableBilling = New BillingDataTable()
        MyBase.Tables.Add(Me.tableBilling)
    End Sub

    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property Billing() As BillingDataTable
        Get
            Return Me.tableBilling
        End Get
    End Property

    Public Overrides Function Clone() As System.Data.DataSet
        ' The base Clone copies the schema into a new dsBilling; InitVars then reads the copy's
        ' own table named "Billing", so the copy's Billing property and its Tables entry are the
        ' same object.
        Dim cln As dsBilling = CType(MyBase.Clone, dsBilling)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        ' The cast works on clones because CreateInstance makes table cloning produce a
        ' BillingDataTable; a table of another type under this name throws InvalidCastException,
        ' and a missing one leaves the field Nothing.
        Me.tableBilling = CType(MyBase.Tables("Billing"), BillingDataTable)
    End Sub

    Public Delegate Sub BillingRowChangeEventHandler(ByVal sender As Object, ByVal e As BillingRowChangeEvent)

    <System.Serializable()>
    Partial Public Class BillingDataTable
        Inherits System.Data.DataTable
        Implements System.Collections.IEnumerable

        Public Sub New()
            MyBase.New("Billing")
        End Sub

        <System.ComponentModel.Browsable(False)>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As BillingRow
            Get
                ' The cast holds for rows this table creates, since NewRowFromBuilder returns
                ' BillingRow; an index below 0, or at or past Count, throws
                ' IndexOutOfRangeException.
                Return CType(Me.Rows(index), BillingRow)
            End Get
        End Property

        Public Event BillingRowChanging As BillingRowChangeEventHandler
        Public Event BillingRowChanged As BillingRowChangeEventHandler
        Public Event BillingRowDeleting As BillingRowChangeEventHandler
        Public Event BillingRowDeleted As BillingRowChangeEventHandler

        Public Overloads Sub AddBillingRow(ByVal row As BillingRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewBillingRow() As BillingRow
            Return CType(Me.NewRow, BillingRow)
        End Function

        Public Sub RemoveBillingRow(ByVal row As BillingRow)
            ' Rows.Remove takes the row out entirely instead of marking it Deleted, so a later
            ' adapter update has no deleted row to send for it.
            Me.Rows.Remove(row)
        End Sub

        Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator()
        End Function

        Protected Overrides Function CreateInstance() As System.Data.DataTable
            ' DataTable's Clone and Copy create their new table through this override, which keeps
            ' copies typed as BillingDataTable.
            Return New BillingDataTable()
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New BillingRow(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            Return GetType(BillingRow)
        End Function

        Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            ' The base call raises the untyped RowChanged event first; the typed event then
            ' follows with the same row and action, and the other three overrides keep that same
            ' order.
            RaiseEvent BillingRowChanged(Me, New BillingRowChangeEvent(CType(e.Row, BillingRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent BillingRowChanging(Me, New BillingRowChangeEvent(CType(e.Row, BillingRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent BillingRowDeleted(Me, New BillingRowChangeEvent(CType(e.Row, BillingRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleting(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent BillingRowDeleting(Me, New BillingRowChangeEvent(CType(e.Row, BillingRow), e.Action))
        End Sub
    End Class

    Partial Public Class BillingRow
        Inherits System.Data.DataRow

        Private tableBilling As BillingDataTable

        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' The builder has already attached the row to its table, so Me.Table is the creating
            ' BillingDataTable and the cast succeeds.
            Me.tableBilling = CType(Me.Table, BillingDataTable)
        End Sub
    End Class

    Public Class BillingRowChangeEvent
        Inherits System.EventArgs

        Private eventRow As BillingRow
        Private eventAction As System.Data.DataRowAction

        Public Sub New(ByVal row As BillingRow, ByVal action As System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As BillingRow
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
