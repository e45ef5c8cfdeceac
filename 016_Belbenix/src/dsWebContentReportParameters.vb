''' <summary>
''' Typed DataSet dsWebContentReportParameters: WebContentReportParameters.
''' Tables and columns are those that frmWebContentMain select and read (designer TableMappings, SELECT text,
''' typed row members); the column types follow the adapters' SqlParameters.
''' </summary>
<System.Serializable(), System.ComponentModel.DesignerCategoryAttribute("code"), System.ComponentModel.ToolboxItem(True), System.Xml.Serialization.XmlRootAttribute("dsWebContentReportParameters")>
Partial Public Class dsWebContentReportParameters
    Inherits System.Data.DataSet

    ''' <summary>
    ''' Typed reference to the single table. It is set in the constructor and reset by InitVars
    ''' after Clone, so the property below returns it without a name lookup.
    ''' </summary>
    Private tableWebContentReportParameters As WebContentReportParametersDataTable

    Public Sub New()
        MyBase.New()
        ' These become the root element name and namespace of this DataSet's XML, so renaming them
        ' changes what earlier saved XML must match.
        Me.DataSetName = "dsWebContentReportParameters"
        Me.Namespace = "http://www.tempuri.org/dsWebContentReportParameters.xsd"
        Me.tableWebContentReportParameters = New WebContentReportParametersDataTable()
        ' Registering the table in Tables is what lets XML reads, merges and InitVars find it by
        ' the name "WebContentReportParameters".
        MyBase.Tables.Add(Me.tableWebContentReportParameters)
    End Sub

    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property WebContentReportParameters() As WebContentReportParametersDataTable
        Get
            Return Me.tableWebContentReportParameters
        End Get
    End Property

    Public Overrides Function Clone() As System.Data.DataSet
        ' The base Clone creates a fresh instance and copies the schema, which can leave the
        ' private field on a table other than the clone's. InitVars rebinds it so the clone's
        ' typed property returns the clone's table.
        Dim cln As dsWebContentReportParameters = CType(MyBase.Clone, dsWebContentReportParameters)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        ' The lookup is by name. A missing table yields Nothing, and an untyped table with that
        ' name makes CType throw InvalidCastException.
        Me.tableWebContentReportParameters = CType(MyBase.Tables("WebContentReportParameters"), WebContentReportParametersDataTable)
    End Sub

    Public Delegate Sub WebContentReportParametersRowChangeEventHandler(ByVal sender As Object, ByVal e As WebContentReportParametersRowChangeEvent)

    <System.Serializable()>
    Partial Public Class WebContentReportParametersDataTable
        Inherits System.Data.DataTable
        Implements System.Collections.IEnumerable

        Public Sub New()
            MyBase.New("WebContentReportParameters")
            ' the report's parameters are listed before any are saved (frmWebContentMain writes these by name)
            Me.Columns.Add("ID", GetType(Integer))
            ' This class defines no typed column properties, so rows are read by name or ordinal:
            ' ID 0, ContentID 1, ParameterName 2, ParameterValues 3. The DataRow string indexer
            ' throws ArgumentException for a name that is not a column.
            Me.Columns.Add("ContentID", GetType(Integer))
            Me.Columns.Add("ParameterName", GetType(String))
            ' ParameterValues is one String column, so all values for a parameter have to be held
            ' in that one string per row.
            Me.Columns.Add("ParameterValues", GetType(String))
        End Sub

        <System.ComponentModel.Browsable(False)>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As WebContentReportParametersRow
            Get
                ' Rows(index) throws IndexOutOfRangeException for an index outside 0 to Count - 1.
                ' The cast holds because NewRowFromBuilder creates every row as a
                ' WebContentReportParametersRow.
                Return CType(Me.Rows(index), WebContentReportParametersRow)
            End Get
        End Property

        Public Event WebContentReportParametersRowChanging As WebContentReportParametersRowChangeEventHandler
        Public Event WebContentReportParametersRowChanged As WebContentReportParametersRowChangeEventHandler
        Public Event WebContentReportParametersRowDeleting As WebContentReportParametersRowChangeEventHandler
        Public Event WebContentReportParametersRowDeleted As WebContentReportParametersRowChangeEventHandler

        Public Overloads Sub AddWebContentReportParametersRow(ByVal row As WebContentReportParametersRow)
            ' The row must be detached and created by this table. A row already in a table makes
            ' Rows.Add throw ArgumentException.
            Me.Rows.Add(row)
        End Sub

        Public Function NewWebContentReportParametersRow() As WebContentReportParametersRow
            ' The new row is detached and its four columns hold their defaults (DBNull unless a
            ' default is set) until values are written and the row is added.
            Return CType(Me.NewRow, WebContentReportParametersRow)
        End Function

        Public Sub RemoveWebContentReportParametersRow(ByVal row As WebContentReportParametersRow)
            ' Remove takes the row out immediately rather than marking it Deleted, so nothing
            ' about it remains for an adapter update.
            Me.Rows.Remove(row)
        End Sub

        Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator()
        End Function

        Protected Overrides Function CreateInstance() As System.Data.DataTable
            ' Called by DataTable.Clone and Copy so that copies of this table keep the four
            ' columns and this typed class.
            Return New WebContentReportParametersDataTable()
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New WebContentReportParametersRow(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            Return GetType(WebContentReportParametersRow)
        End Function

        Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            ' Base first, then the typed event with the row cast to the typed class and the same
            ' DataRowAction. The other three overrides follow this order.
            RaiseEvent WebContentReportParametersRowChanged(Me, New WebContentReportParametersRowChangeEvent(CType(e.Row, WebContentReportParametersRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            ' Changing and Deleting fire before the edit takes effect, so an exception from a
            ' handler propagates out of the edit that raised it.
            RaiseEvent WebContentReportParametersRowChanging(Me, New WebContentReportParametersRowChangeEvent(CType(e.Row, WebContentReportParametersRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent WebContentReportParametersRowDeleted(Me, New WebContentReportParametersRowChangeEvent(CType(e.Row, WebContentReportParametersRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleting(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent WebContentReportParametersRowDeleting(Me, New WebContentReportParametersRowChangeEvent(CType(e.Row, WebContentReportParametersRow), e.Action))
        End Sub
    End Class

    Partial Public Class WebContentReportParametersRow
        Inherits System.Data.DataRow

        Private tableWebContentReportParameters As WebContentReportParametersDataTable

        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' Keeps the owning table typed, so row members in this partial class can use it
            ' without casting.
            Me.tableWebContentReportParameters = CType(Me.Table, WebContentReportParametersDataTable)
        End Sub
    End Class

    Public Class WebContentReportParametersRowChangeEvent
        Inherits System.EventArgs

        Private eventRow As WebContentReportParametersRow
        Private eventAction As System.Data.DataRowAction

        Public Sub New(ByVal row As WebContentReportParametersRow, ByVal action As System.Data.DataRowAction)
            MyBase.New()
            ' Stores references only. Row is the live row and may show later edits.
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As WebContentReportParametersRow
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
