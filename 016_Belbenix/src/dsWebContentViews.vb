''' <summary>
''' Typed DataSet dsWebContentViews: WebContentViews.
''' Tables and columns are those that frmWebContentMain select and read (designer TableMappings, SELECT text,
''' typed row members); the column types follow the adapters' SqlParameters.
''' </summary>
<System.Serializable(), System.ComponentModel.DesignerCategoryAttribute("code"), System.ComponentModel.ToolboxItem(True), System.Xml.Serialization.XmlRootAttribute("dsWebContentViews")>
Partial Public Class dsWebContentViews
    Inherits System.Data.DataSet

    ''' <summary>
    ''' Cached reference to the set's only table, kept equal to Tables("WebContentViews") by the
    ''' constructor and by InitVars.
    ''' </summary>
    Private tableWebContentViews As WebContentViewsDataTable

    ''' <summary>
    ''' Creates the set with one table. DataSetName and Namespace are used when the set is read or
    ''' written as XML.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsWebContentViews"
        Me.Namespace = "http://www.tempuri.org/dsWebContentViews.xsd"
        Me.tableWebContentViews = New WebContentViewsDataTable()
        MyBase.Tables.Add(Me.tableWebContentViews)
    End Sub

    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property WebContentViews() As WebContentViewsDataTable
        Get
            Return Me.tableWebContentViews
        End Get
    End Property

    ''' <summary>
    ''' MyBase.Clone builds the copy's tables itself, so InitVars re-reads the field by name. This
    ''' way the clone's WebContentViews property returns the table it actually holds.
    ''' </summary>
    Public Overrides Function Clone() As System.Data.DataSet
        Dim cln As dsWebContentViews = CType(MyBase.Clone, dsWebContentViews)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        ' The name must match the one passed in the table constructor, or the field becomes
        ' Nothing.
        Me.tableWebContentViews = CType(MyBase.Tables("WebContentViews"), WebContentViewsDataTable)
    End Sub

    Public Delegate Sub WebContentViewsRowChangeEventHandler(ByVal sender As Object, ByVal e As WebContentViewsRowChangeEvent)

    <System.Serializable()>
    Partial Public Class WebContentViewsDataTable
        Inherits System.Data.DataTable
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' The table starts with no columns, so its rows carry no values until columns are added.
        ''' For example, a DataAdapter.Fill with the default MissingSchemaAction adds the columns of
        ''' the result.
        ''' </summary>
        Public Sub New()
            MyBase.New("WebContentViews")
        End Sub

        <System.ComponentModel.Browsable(False)>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' An index outside 0 to Count - 1 throws IndexOutOfRangeException. The cast holds because
        ''' NewRowFromBuilder creates every row.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As WebContentViewsRow
            Get
                Return CType(Me.Rows(index), WebContentViewsRow)
            End Get
        End Property

        Public Event WebContentViewsRowChanging As WebContentViewsRowChangeEventHandler
        Public Event WebContentViewsRowChanged As WebContentViewsRowChangeEventHandler
        Public Event WebContentViewsRowDeleting As WebContentViewsRowChangeEventHandler
        Public Event WebContentViewsRowDeleted As WebContentViewsRowChangeEventHandler

        ''' <summary>
        ''' Takes a row made by NewWebContentViewsRow that is not yet in the table.
        ''' </summary>
        Public Overloads Sub AddWebContentViewsRow(ByVal row As WebContentViewsRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' The detached row gets a slot for each column present when it is created.
        ''' </summary>
        Public Function NewWebContentViewsRow() As WebContentViewsRow
            Return CType(Me.NewRow, WebContentViewsRow)
        End Function

        ''' <summary>
        ''' Removes the row outright rather than marking it Deleted, so no deletion is left for an
        ''' adapter update.
        ''' </summary>
        Public Sub RemoveWebContentViewsRow(ByVal row As WebContentViewsRow)
            Me.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' Yields untyped DataRow objects that callers cast to WebContentViewsRow.
        ''' </summary>
        Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator()
        End Function

        ''' <summary>
        ''' Lets table Clone and Copy return the typed subclass.
        ''' </summary>
        Protected Overrides Function CreateInstance() As System.Data.DataTable
            Return New WebContentViewsDataTable()
        End Function

        ''' <summary>
        ''' Routing every NewRow through here is what makes the casts in Item and
        ''' NewWebContentViewsRow succeed.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New WebContentViewsRow(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            Return GetType(WebContentViewsRow)
        End Function

        ''' <summary>
        ''' The standard RowChanged event fires first, then the typed event with the same row and
        ''' action.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent WebContentViewsRowChanged(Me, New WebContentViewsRowChangeEvent(CType(e.Row, WebContentViewsRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent WebContentViewsRowChanging(Me, New WebContentViewsRowChangeEvent(CType(e.Row, WebContentViewsRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent WebContentViewsRowDeleted(Me, New WebContentViewsRowChangeEvent(CType(e.Row, WebContentViewsRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleting(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent WebContentViewsRowDeleting(Me, New WebContentViewsRowChangeEvent(CType(e.Row, WebContentViewsRow), e.Action))
        End Sub
    End Class

    Partial Public Class WebContentViewsRow
        Inherits System.Data.DataRow

        Private tableWebContentViews As WebContentViewsDataTable

        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' Cast once from the builder-assigned Me.Table, even though this row type exposes no
            ' typed column members.
            Me.tableWebContentViews = CType(Me.Table, WebContentViewsDataTable)
        End Sub
    End Class

    ''' <summary>
    ''' Passes the typed row and the action from the On* overrides to the handlers.
    ''' </summary>
    Public Class WebContentViewsRowChangeEvent
        Inherits System.EventArgs

        Private eventRow As WebContentViewsRow
        Private eventAction As System.Data.DataRowAction

        Public Sub New(ByVal row As WebContentViewsRow, ByVal action As System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As WebContentViewsRow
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
