''' <summary>
''' Typed DataSet dsWebContentAffCodes: WebContentAffCodes.
''' Tables and columns are those that frmWebContentMain select and read (designer TableMappings, SELECT text,
''' typed row members); the column types follow the adapters' SqlParameters.
''' </summary>
<System.Serializable(), System.ComponentModel.DesignerCategoryAttribute("code"), System.ComponentModel.ToolboxItem(True), System.Xml.Serialization.XmlRootAttribute("dsWebContentAffCodes")>
Partial Public Class dsWebContentAffCodes
    Inherits System.Data.DataSet

    ''' <summary>
    ''' Holds the typed table that the WebContentAffCodes property returns. It is set in the
    ''' constructor, and InitVars sets it again after a clone, so it always points at a table inside
    ''' this DataSet's own Tables collection.
    ''' </summary>
    Private tableWebContentAffCodes As WebContentAffCodesDataTable

    Public Sub New()
        MyBase.New()
        ' DataSetName and Namespace become the root element name and XML namespace when the
        ' DataSet is written to or read from XML.
        Me.DataSetName = "dsWebContentAffCodes"
        Me.Namespace = "http://www.tempuri.org/dsWebContentAffCodes.xsd"
        Me.tableWebContentAffCodes = New WebContentAffCodesDataTable()
        ' Registering the table under its name is what lets InitVars find it again with
        ' Tables("WebContentAffCodes").
        MyBase.Tables.Add(Me.tableWebContentAffCodes)
    End Sub

    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property WebContentAffCodes() As WebContentAffCodesDataTable
        Get
            Return Me.tableWebContentAffCodes
        End Get
    End Property

    Public Overrides Function Clone() As System.Data.DataSet
        ' MyBase.Clone copies the schema into a new dsWebContentAffCodes but does not set this
        ' class's private field, so InitVars must run before the clone is returned. Otherwise the
        ' WebContentAffCodes property of the copy could return the wrong table.
        Dim cln As dsWebContentAffCodes = CType(MyBase.Clone, dsWebContentAffCodes)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        ' The lookup is by name, so it depends on the name passed to MyBase.New in the table's
        ' constructor. With a different name the field would become Nothing.
        Me.tableWebContentAffCodes = CType(MyBase.Tables("WebContentAffCodes"), WebContentAffCodesDataTable)
    End Sub

    Public Delegate Sub WebContentAffCodesRowChangeEventHandler(ByVal sender As Object, ByVal e As WebContentAffCodesRowChangeEvent)

    <System.Serializable()>
    Partial Public Class WebContentAffCodesDataTable
        Inherits System.Data.DataTable
        Implements System.Collections.IEnumerable

        Public Sub New()
            ' This name is the key that InitVars and the containing DataSet use to find the table.
            MyBase.New("WebContentAffCodes")
        End Sub

        <System.ComponentModel.Browsable(False)>
        Public ReadOnly Property Count() As Integer
            Get
                ' Count is the same as Rows.Count, including rows marked deleted that have not yet
                ' been accepted.
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As WebContentAffCodesRow
            Get
                ' The cast works because NewRowFromBuilder makes every row of this table a
                ' WebContentAffCodesRow. An index outside 0 to Count-1 raises the Rows
                ' collection's own exception.
                Return CType(Me.Rows(index), WebContentAffCodesRow)
            End Get
        End Property

        Public Event WebContentAffCodesRowChanging As WebContentAffCodesRowChangeEventHandler
        Public Event WebContentAffCodesRowChanged As WebContentAffCodesRowChangeEventHandler
        Public Event WebContentAffCodesRowDeleting As WebContentAffCodesRowChangeEventHandler
        Public Event WebContentAffCodesRowDeleted As WebContentAffCodesRowChangeEventHandler

        ''' <summary>
        ''' The row must come from NewWebContentAffCodesRow of this table. Adding it raises the
        ''' changing and changed events.
        ''' </summary>
        Public Overloads Sub AddWebContentAffCodesRow(ByVal row As WebContentAffCodesRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewWebContentAffCodesRow() As WebContentAffCodesRow
            ' NewRow calls NewRowFromBuilder, so the row is typed but detached until
            ' AddWebContentAffCodesRow adds it.
            Return CType(Me.NewRow, WebContentAffCodesRow)
        End Function

        Public Sub RemoveWebContentAffCodesRow(ByVal row As WebContentAffCodesRow)
            Me.Rows.Remove(row)
        End Sub

        Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            ' Lets For Each run over the table directly and yield its DataRow objects.
            Return Me.Rows.GetEnumerator()
        End Function

        Protected Overrides Function CreateInstance() As System.Data.DataTable
            ' Table Clone and Copy call this, so copies stay WebContentAffCodesDataTable instead
            ' of a plain DataTable.
            Return New WebContentAffCodesDataTable()
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New WebContentAffCodesRow(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            Return GetType(WebContentAffCodesRow)
        End Function

        Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            ' The base handler runs first, then the typed event is raised with the same row and
            ' action. The same order holds in the three overrides below.
            RaiseEvent WebContentAffCodesRowChanged(Me, New WebContentAffCodesRowChangeEvent(CType(e.Row, WebContentAffCodesRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent WebContentAffCodesRowChanging(Me, New WebContentAffCodesRowChangeEvent(CType(e.Row, WebContentAffCodesRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent WebContentAffCodesRowDeleted(Me, New WebContentAffCodesRowChangeEvent(CType(e.Row, WebContentAffCodesRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleting(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent WebContentAffCodesRowDeleting(Me, New WebContentAffCodesRowChangeEvent(CType(e.Row, WebContentAffCodesRow), e.Action))
        End Sub
    End Class

    Partial Public Class WebContentAffCodesRow
        Inherits System.Data.DataRow

        Private tableWebContentAffCodes As WebContentAffCodesDataTable

        ''' <summary>
        ''' Friend access means rows come only from the table's NewRowFromBuilder, not from outside
        ''' callers.
        ''' </summary>
        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' The row keeps its owning table already cast to the typed table.
            Me.tableWebContentAffCodes = CType(Me.Table, WebContentAffCodesDataTable)
        End Sub
    End Class

    ''' <summary>
    ''' Pairs the typed row with the DataRowAction that was reported by the matching DataTable
    ''' event.
    ''' </summary>
    Public Class WebContentAffCodesRowChangeEvent
        Inherits System.EventArgs

        Private eventRow As WebContentAffCodesRow
        Private eventAction As System.Data.DataRowAction

        Public Sub New(ByVal row As WebContentAffCodesRow, ByVal action As System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As WebContentAffCodesRow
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
