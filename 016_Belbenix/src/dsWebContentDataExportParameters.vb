''' <summary>
''' Typed DataSet dsWebContentDataExportParameters: WebContentDataExportParameters.
''' Tables and columns are those that frmWebContentMain select and read (designer TableMappings, SELECT text,
''' typed row members); the column types follow the adapters' SqlParameters.
''' </summary>
<System.Serializable(), System.ComponentModel.DesignerCategoryAttribute("code"), System.ComponentModel.ToolboxItem(True), System.Xml.Serialization.XmlRootAttribute("dsWebContentDataExportParameters")>
Partial Public Class dsWebContentDataExportParameters
    Inherits System.Data.DataSet

    ''' <summary>
    ''' Typed reference to the only table this DataSet creates. The constructor sets it and InitVars
    ''' resets it, so the WebContentDataExportParameters property never searches Tables by name.
    ''' </summary>
    Private tableWebContentDataExportParameters As WebContentDataExportParametersDataTable

    Public Sub New()
        MyBase.New()
        ' DataSetName and Namespace become the root element name and XML namespace when this
        ' DataSet is written or read as XML. Changing either changes the XML that readers of it
        ' must accept.
        Me.DataSetName = "dsWebContentDataExportParameters"
        Me.Namespace = "http://www.tempuri.org/dsWebContentDataExportParameters.xsd"
        Me.tableWebContentDataExportParameters = New WebContentDataExportParametersDataTable()
        ' Adding the table to the base Tables collection is what lets merges, XML reads and
        ' InitVars find it under the name "WebContentDataExportParameters".
        MyBase.Tables.Add(Me.tableWebContentDataExportParameters)
    End Sub

    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property WebContentDataExportParameters() As WebContentDataExportParametersDataTable
        Get
            Return Me.tableWebContentDataExportParameters
        End Get
    End Property

    Public Overrides Function Clone() As System.Data.DataSet
        ' The base Clone builds a new instance of this type and copies the schema into it. The
        ' clone's private field can therefore refer to a table other than the one in its Tables
        ' collection. InitVars re-reads it by name so the clone's typed property returns the
        ' clone's own table.
        Dim cln As dsWebContentDataExportParameters = CType(MyBase.Clone, dsWebContentDataExportParameters)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        ' Finds the table by name. If no table has that name the field becomes Nothing, and if a
        ' plain DataTable has it, CType throws InvalidCastException.
        Me.tableWebContentDataExportParameters = CType(MyBase.Tables("WebContentDataExportParameters"), WebContentDataExportParametersDataTable)
    End Sub

    Public Delegate Sub WebContentDataExportParametersRowChangeEventHandler(ByVal sender As Object, ByVal e As WebContentDataExportParametersRowChangeEvent)

    <System.Serializable()>
    Partial Public Class WebContentDataExportParametersDataTable
        Inherits System.Data.DataTable
        Implements System.Collections.IEnumerable

        Public Sub New()
            ' This name must stay the same as the one InitVars looks up. No columns are declared
            ' here, so a new table starts with an empty schema.
            MyBase.New("WebContentDataExportParameters")
        End Sub

        <System.ComponentModel.Browsable(False)>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As WebContentDataExportParametersRow
            Get
                ' Rows(index) throws IndexOutOfRangeException outside 0 to Count - 1. The cast
                ' succeeds because NewRowFromBuilder makes every row of this table a
                ' WebContentDataExportParametersRow.
                Return CType(Me.Rows(index), WebContentDataExportParametersRow)
            End Get
        End Property

        Public Event WebContentDataExportParametersRowChanging As WebContentDataExportParametersRowChangeEventHandler
        Public Event WebContentDataExportParametersRowChanged As WebContentDataExportParametersRowChangeEventHandler
        Public Event WebContentDataExportParametersRowDeleting As WebContentDataExportParametersRowChangeEventHandler
        Public Event WebContentDataExportParametersRowDeleted As WebContentDataExportParametersRowChangeEventHandler

        Public Overloads Sub AddWebContentDataExportParametersRow(ByVal row As WebContentDataExportParametersRow)
            ' Rows.Add throws ArgumentException if the row is already in a table or was created by
            ' another table's NewRow.
            Me.Rows.Add(row)
        End Sub

        Public Function NewWebContentDataExportParametersRow() As WebContentDataExportParametersRow
            ' NewRow goes through NewRowFromBuilder, so the cast holds. The row stays detached
            ' until it is passed to AddWebContentDataExportParametersRow.
            Return CType(Me.NewRow, WebContentDataExportParametersRow)
        End Function

        Public Sub RemoveWebContentDataExportParametersRow(ByVal row As WebContentDataExportParametersRow)
            ' Rows.Remove drops the row at once instead of marking it Deleted, so a later adapter
            ' update has no delete to send for it.
            Me.Rows.Remove(row)
        End Sub

        Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator()
        End Function

        Protected Overrides Function CreateInstance() As System.Data.DataTable
            ' DataTable.Clone and Copy call CreateInstance, so copies of this table keep this
            ' typed class instead of becoming a plain DataTable.
            Return New WebContentDataExportParametersDataTable()
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New WebContentDataExportParametersRow(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            Return GetType(WebContentDataExportParametersRow)
        End Function

        Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            ' The base handler runs first, so the standard RowChanged event fires before the typed
            ' one. The typed event only casts e.Row and passes e.Action through unchanged; the
            ' three overrides below follow the same pattern.
            RaiseEvent WebContentDataExportParametersRowChanged(Me, New WebContentDataExportParametersRowChangeEvent(CType(e.Row, WebContentDataExportParametersRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            ' Changing and Deleting fire before the edit is applied. An exception thrown by a
            ' handler propagates out of the edit that raised it.
            RaiseEvent WebContentDataExportParametersRowChanging(Me, New WebContentDataExportParametersRowChangeEvent(CType(e.Row, WebContentDataExportParametersRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent WebContentDataExportParametersRowDeleted(Me, New WebContentDataExportParametersRowChangeEvent(CType(e.Row, WebContentDataExportParametersRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleting(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent WebContentDataExportParametersRowDeleting(Me, New WebContentDataExportParametersRowChangeEvent(CType(e.Row, WebContentDataExportParametersRow), e.Action))
        End Sub
    End Class

    Partial Public Class WebContentDataExportParametersRow
        Inherits System.Data.DataRow

        Private tableWebContentDataExportParameters As WebContentDataExportParametersDataTable

        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' Caches the owning table, cast to its typed class, so members of this partial row
            ' class can reach the table without casting each time.
            Me.tableWebContentDataExportParameters = CType(Me.Table, WebContentDataExportParametersDataTable)
        End Sub
    End Class

    Public Class WebContentDataExportParametersRowChangeEvent
        Inherits System.EventArgs

        Private eventRow As WebContentDataExportParametersRow
        Private eventAction As System.Data.DataRowAction

        Public Sub New(ByVal row As WebContentDataExportParametersRow, ByVal action As System.Data.DataRowAction)
            MyBase.New()
            ' Keeps a reference, not a copy. Row points to the live row, whose values can change
            ' after the event.
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As WebContentDataExportParametersRow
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
