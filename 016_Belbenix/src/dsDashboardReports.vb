''' <summary>
''' Typed DataSet dsDashboardReports: DashboardReports.
''' Tables and columns are those that frmDashboardReports select and read (designer TableMappings, SELECT text,
''' typed row members); the column types follow the adapters' SqlParameters.
''' </summary>
<System.Serializable(), System.ComponentModel.DesignerCategoryAttribute("code"), System.ComponentModel.ToolboxItem(True), System.Xml.Serialization.XmlRootAttribute("dsDashboardReports")>
Partial Public Class dsDashboardReports
    Inherits System.Data.DataSet

    ''' <summary>
    ''' Cached typed table behind the DashboardReports property. It must be the object held in
    ''' Tables, which the constructor and InitVars ensure.
    ''' </summary>
    Private tableDashboardReports As DashboardReportsDataTable

    ''' <summary>
    ''' Creates the one DashboardReports table and registers it, so a new dsDashboardReports is
    ''' empty but complete.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsDashboardReports"
        Me.Namespace = "http://www.tempuri.org/dsDashboardReports.xsd"
        Me.tableDashboardReports = New DashboardReportsDataTable()
        ' Without this Add the table would not be in Tables, and fills, Clone and XML would not
        ' see it.
        MyBase.Tables.Add(Me.tableDashboardReports)
    End Sub

    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property DashboardReports() As DashboardReportsDataTable
        Get
            Return Me.tableDashboardReports
        End Get
    End Property

    ''' <summary>
    ''' The copy gets the schema, including the primary key on ID, but no rows. InitVars is needed
    ''' so the copy's property points at its own table.
    ''' </summary>
    Public Overrides Function Clone() As System.Data.DataSet
        Dim cln As dsDashboardReports = CType(MyBase.Clone, dsDashboardReports)
        cln.InitVars()
        Return cln
    End Function

    ''' <summary>
    ''' Looks the table up by the name "DashboardReports". This returns Nothing if that name is
    ''' absent, and the cast holds because cloned tables are made by CreateInstance.
    ''' </summary>
    Friend Sub InitVars()
        Me.tableDashboardReports = CType(MyBase.Tables("DashboardReports"), DashboardReportsDataTable)
    End Sub

    ''' <summary>
    ''' Handlers get the row already typed as DashboardReportsRow and the action that triggered the
    ''' event.
    ''' </summary>
    Public Delegate Sub DashboardReportsRowChangeEventHandler(ByVal sender As Object, ByVal e As DashboardReportsRowChangeEvent)

    <System.Serializable()>
    Partial Public Class DashboardReportsDataTable
        Inherits System.Data.DataTable
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Setting PrimaryKey makes ID unique and disallows DBNull in it. The other four columns
        ''' allow DBNull and have no default.
        ''' </summary>
        Public Sub New()
            MyBase.New("DashboardReports")
            ' These five Add calls fix the ItemArray order used by AddDashboardReportsRow: ID,
            ' UserNum, TabName, TabPosition, ReportPath.
            Me.Columns.Add("ID", GetType(Integer))
            Me.Columns.Add("UserNum", GetType(Integer))
            Me.Columns.Add("TabName", GetType(String))
            Me.Columns.Add("TabPosition", GetType(Integer))
            Me.Columns.Add("ReportPath", GetType(String))
            ' ID is the table's IDENTITY key: the form finds its rows by it (Rows.Find).
            Me.PrimaryKey = New System.Data.DataColumn() {Me.Columns("ID")}
        End Sub

        ''' <summary>
        ''' Column accessors look the column up by name each call and return Nothing if the name no
        ''' longer matches the constructor.
        ''' </summary>
        Public ReadOnly Property IDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ID")
            End Get
        End Property

        Public ReadOnly Property UserNumColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("UserNum")
            End Get
        End Property

        Public ReadOnly Property TabNameColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("TabName")
            End Get
        End Property

        Public ReadOnly Property TabPositionColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("TabPosition")
            End Get
        End Property

        Public ReadOnly Property ReportPathColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ReportPath")
            End Get
        End Property

        ''' <summary>
        ''' Equal to Rows.Count, so rows that are Deleted but not yet accepted are counted too.
        ''' </summary>
        <System.ComponentModel.Browsable(False)>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Zero-based positional access, not a lookup by ID. A row at index 0 can have any ID, and
        ''' an index past the end throws IndexOutOfRangeException.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As DashboardReportsRow
            Get
                Return CType(Me.Rows(index), DashboardReportsRow)
            End Get
        End Property

        ''' <summary>
        ''' Each event is raised by the matching override below, after the base DataTable event.
        ''' </summary>
        Public Event DashboardReportsRowChanging As DashboardReportsRowChangeEventHandler
        Public Event DashboardReportsRowChanged As DashboardReportsRowChangeEventHandler
        Public Event DashboardReportsRowDeleting As DashboardReportsRowChangeEventHandler
        Public Event DashboardReportsRowDeleted As DashboardReportsRowChangeEventHandler

        ''' <summary>
        ''' Accepts only a detached row made by this table. Its ID must be set and unused, or
        ''' Rows.Add throws NoNullAllowedException or ConstraintException.
        ''' </summary>
        Public Overloads Sub AddDashboardReportsRow(ByVal row As DashboardReportsRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Fills by position, then attaches. For example, (3, 12, "Sales", 0, path) puts 3 in ID
        ''' and 12 in UserNum. If a row with ID 3 is already in the table, the primary key makes
        ''' Rows.Add throw ConstraintException and the new row stays detached.
        ''' </summary>
        Public Overloads Function AddDashboardReportsRow(ByVal ID As Integer, ByVal UserNum As Integer, ByVal TabName As String, ByVal TabPosition As Integer, ByVal ReportPath As String) As DashboardReportsRow
            Dim row As DashboardReportsRow = CType(Me.NewRow, DashboardReportsRow)
            row.ItemArray = New Object() {ID, UserNum, TabName, TabPosition, ReportPath}
            Me.Rows.Add(row)
            Return row
        End Function

        ''' <summary>
        ''' The new row's ID is DBNull, so ID has to be set before the row is added, or the primary
        ''' key rejects it with NoNullAllowedException.
        ''' </summary>
        Public Function NewDashboardReportsRow() As DashboardReportsRow
            Return CType(Me.NewRow, DashboardReportsRow)
        End Function

        ''' <summary>
        ''' Removes the row outright instead of marking it Deleted, so the removal is not kept as a
        ''' pending change.
        ''' </summary>
        Public Sub RemoveDashboardReportsRow(ByVal row As DashboardReportsRow)
            Me.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' Enumerates Rows in collection order. Nothing here sorts by TabPosition or ID.
        ''' </summary>
        Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator()
        End Function

        ''' <summary>
        ''' Used by DataTable.Clone and Copy, so copies keep the typed class.
        ''' </summary>
        Protected Overrides Function CreateInstance() As System.Data.DataTable
            Return New DashboardReportsDataTable()
        End Function

        ''' <summary>
        ''' Every row this table creates, whether by NewRow or by loading, goes through here, so the
        ''' casts to DashboardReportsRow hold.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New DashboardReportsRow(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            Return GetType(DashboardReportsRow)
        End Function

        ''' <summary>
        ''' Plain RowChanged handlers run first, inside the base call, and then the typed event is
        ''' raised.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent DashboardReportsRowChanged(Me, New DashboardReportsRowChangeEvent(CType(e.Row, DashboardReportsRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent DashboardReportsRowChanging(Me, New DashboardReportsRowChangeEvent(CType(e.Row, DashboardReportsRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent DashboardReportsRowDeleted(Me, New DashboardReportsRowChangeEvent(CType(e.Row, DashboardReportsRow), e.Action))
        End Sub

        ''' <summary>
        ''' Raised before the row is marked Deleted, while its typed properties can still be read.
        ''' </summary>
        Protected Overrides Sub OnRowDeleting(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent DashboardReportsRowDeleting(Me, New DashboardReportsRowChangeEvent(CType(e.Row, DashboardReportsRow), e.Action))
        End Sub
    End Class

    Partial Public Class DashboardReportsRow
        Inherits System.Data.DataRow

        ''' <summary>
        ''' Cached typed table, so each property can reach its column accessor directly.
        ''' </summary>
        Private tableDashboardReports As DashboardReportsDataTable

        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableDashboardReports = CType(Me.Table, DashboardReportsDataTable)
        End Sub

        ''' <summary>
        ''' ID is the primary key, so for a row in the table it never holds DBNull and this getter
        ''' does not throw for that reason. On a new detached row it is still DBNull and the cast
        ''' throws.
        ''' </summary>
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tableDashboardReports.IDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableDashboardReports.IDColumn) = value
            End Set
        End Property

        Public Function IsIDNull() As Boolean
            Return Me.IsNull(Me.tableDashboardReports.IDColumn)
        End Function

        ''' <summary>
        ''' Storing DBNull in ID on a row that is in the table is rejected by the primary key with
        ''' NoNullAllowedException.
        ''' </summary>
        Public Sub SetIDNull()
            Me(Me.tableDashboardReports.IDColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Throws InvalidCastException when the column holds DBNull; check IsUserNumNull first.
        ''' </summary>
        Public Property UserNum() As Integer
            Get
                Return CType(Me(Me.tableDashboardReports.UserNumColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableDashboardReports.UserNumColumn) = value
            End Set
        End Property

        Public Function IsUserNumNull() As Boolean
            Return Me.IsNull(Me.tableDashboardReports.UserNumColumn)
        End Function

        Public Sub SetUserNumNull()
            Me(Me.tableDashboardReports.UserNumColumn) = System.Convert.DBNull
        End Sub

        Public Property TabName() As String
            Get
                Return CType(Me(Me.tableDashboardReports.TabNameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableDashboardReports.TabNameColumn) = value
            End Set
        End Property

        Public Function IsTabNameNull() As Boolean
            Return Me.IsNull(Me.tableDashboardReports.TabNameColumn)
        End Function

        Public Sub SetTabNameNull()
            Me(Me.tableDashboardReports.TabNameColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' The Integer cast fails on DBNull like the others. Nothing in the table keeps TabPosition
        ''' values unique or contiguous.
        ''' </summary>
        Public Property TabPosition() As Integer
            Get
                Return CType(Me(Me.tableDashboardReports.TabPositionColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableDashboardReports.TabPositionColumn) = value
            End Set
        End Property

        Public Function IsTabPositionNull() As Boolean
            Return Me.IsNull(Me.tableDashboardReports.TabPositionColumn)
        End Function

        Public Sub SetTabPositionNull()
            Me(Me.tableDashboardReports.TabPositionColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' An unset ReportPath is DBNull, not an empty string, and reading it throws;
        ''' IsReportPathNull tells the two apart.
        ''' </summary>
        Public Property ReportPath() As String
            Get
                Return CType(Me(Me.tableDashboardReports.ReportPathColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableDashboardReports.ReportPathColumn) = value
            End Set
        End Property

        Public Function IsReportPathNull() As Boolean
            Return Me.IsNull(Me.tableDashboardReports.ReportPathColumn)
        End Function

        Public Sub SetReportPathNull()
            Me(Me.tableDashboardReports.ReportPathColumn) = System.Convert.DBNull
        End Sub
    End Class

    ''' <summary>
    ''' Carries the typed row reference and its DataRowAction to handlers. A new instance is created
    ''' for each raise.
    ''' </summary>
    Public Class DashboardReportsRowChangeEvent
        Inherits System.EventArgs

        Private eventRow As DashboardReportsRow
        Private eventAction As System.Data.DataRowAction

        Public Sub New(ByVal row As DashboardReportsRow, ByVal action As System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As DashboardReportsRow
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
