''' <summary>
''' Typed DataSet dsAlerts: Alerts.
''' Tables and columns are those that frmAlertsBrowser, frmAlertsMain select and read (designer TableMappings, SELECT text,
''' typed row members); the column types follow the adapters' SqlParameters.
''' </summary>
<System.Serializable(), System.ComponentModel.DesignerCategoryAttribute("code"), System.ComponentModel.ToolboxItem(True), System.Xml.Serialization.XmlRootAttribute("dsAlerts")>
Partial Public Class dsAlerts
    Inherits System.Data.DataSet

    ''' <summary>
    ''' Holds the table that the Alerts property returns. The constructor sets it and InitVars
    ''' resets it, so it must stay the same object as Tables("Alerts").
    ''' </summary>
    Private tableAlerts As AlertsDataTable

    ''' <summary>
    ''' Sets the DataSet's name and XML namespace, then creates the single Alerts table and adds it
    ''' to Tables, so a new dsAlerts always starts with that table in place.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsAlerts"
        Me.Namespace = "http://www.tempuri.org/dsAlerts.xsd"
        Me.tableAlerts = New AlertsDataTable()
        MyBase.Tables.Add(Me.tableAlerts)
    End Sub

    ''' <summary>
    ''' Keeps the property off the property grid. Content visibility lets the designer serialize the
    ''' table's contents rather than replace the table object.
    ''' </summary>
    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property Alerts() As AlertsDataTable
        Get
            Return Me.tableAlerts
        End Get
    End Property

    ''' <summary>
    ''' MyBase.Clone copies the schema into a new dsAlerts. InitVars then looks the table up again
    ''' by name, so the copy's Alerts property returns the table held in the copy's own Tables
    ''' collection.
    ''' </summary>
    Public Overrides Function Clone() As System.Data.DataSet
        Dim cln As dsAlerts = CType(MyBase.Clone, dsAlerts)
        cln.InitVars()
        Return cln
    End Function

    ''' <summary>
    ''' Finds the table by the literal "Alerts", which must match the name given in
    ''' AlertsDataTable's constructor. If the name is missing, the field becomes Nothing; a table of
    ''' another type under that name makes the cast throw.
    ''' </summary>
    Friend Sub InitVars()
        Me.tableAlerts = CType(MyBase.Tables("Alerts"), AlertsDataTable)
    End Sub

    ''' <summary>
    ''' Shared signature for the four typed row events. Handlers receive an AlertsRowChangeEvent
    ''' instead of the plain DataRowChangeEventArgs.
    ''' </summary>
    Public Delegate Sub AlertsRowChangeEventHandler(ByVal sender As Object, ByVal e As AlertsRowChangeEvent)

    <System.Serializable()>
    Partial Public Class AlertsDataTable
        Inherits System.Data.DataTable
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Adds the five columns in this order. AddAlertsRow fills them by position, so the order
        ''' here and the order of its ItemArray must change together.
        ''' </summary>
        Public Sub New()
            MyBase.New("Alerts")
            Me.Columns.Add("AlertID", GetType(Integer))
            Me.Columns.Add("Descr", GetType(String))
            Me.Columns.Add("IsOpen", GetType(Boolean))
            Me.Columns.Add("DateCreated", GetType(Date))
            Me.Columns.Add("DateChanged", GetType(Date))
        End Sub

        ''' <summary>
        ''' Each XColumn property searches Columns by name on every call. If a name changes in the
        ''' constructor, the matching property returns Nothing and every row accessor built on it
        ''' fails.
        ''' </summary>
        Public ReadOnly Property AlertIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("AlertID")
            End Get
        End Property

        Public ReadOnly Property DescrColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Descr")
            End Get
        End Property

        Public ReadOnly Property IsOpenColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("IsOpen")
            End Get
        End Property

        Public ReadOnly Property DateCreatedColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("DateCreated")
            End Get
        End Property

        Public ReadOnly Property DateChangedColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("DateChanged")
            End Get
        End Property

        <System.ComponentModel.Browsable(False)>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Casts the row at a zero-based index. With 3 rows, indices 0 to 2 are valid and 3 throws
        ''' from Rows. Rows are created through NewRowFromBuilder, which is why the cast holds.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As AlertsRow
            Get
                Return CType(Me.Rows(index), AlertsRow)
            End Get
        End Property

        ''' <summary>
        ''' The On... overrides below raise these events, each one after the base DataTable event of
        ''' the same kind.
        ''' </summary>
        Public Event AlertsRowChanging As AlertsRowChangeEventHandler
        Public Event AlertsRowChanged As AlertsRowChangeEventHandler
        Public Event AlertsRowDeleting As AlertsRowChangeEventHandler
        Public Event AlertsRowDeleted As AlertsRowChangeEventHandler

        ''' <summary>
        ''' The row must come from this table's NewAlertsRow and must not be in any table yet. A row
        ''' that already belongs to a table makes Rows.Add throw.
        ''' </summary>
        Public Overloads Sub AddAlertsRow(ByVal row As AlertsRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Fills ItemArray by position. AddAlertsRow(7, "Low disk", True, d1, d2) stores 7 in
        ''' AlertID and d2 in DateChanged. DateCreated and DateChanged are both Date, so swapping
        ''' those two arguments still compiles but puts each date in the wrong column.
        ''' </summary>
        Public Overloads Function AddAlertsRow(ByVal AlertID As Integer, ByVal Descr As String, ByVal IsOpen As Boolean, ByVal DateCreated As Date, ByVal DateChanged As Date) As AlertsRow
            Dim row As AlertsRow = CType(Me.NewRow, AlertsRow)
            row.ItemArray = New Object() {AlertID, Descr, IsOpen, DateCreated, DateChanged}
            Me.Rows.Add(row)
            Return row
        End Function

        ''' <summary>
        ''' The new row has this table's schema but stays detached, outside Rows, until it is passed
        ''' to AddAlertsRow.
        ''' </summary>
        Public Function NewAlertsRow() As AlertsRow
            Return CType(Me.NewRow, AlertsRow)
        End Function

        ''' <summary>
        ''' Takes the row out of Rows entirely rather than marking it Deleted, so the row no longer
        ''' appears among the table's changes.
        ''' </summary>
        Public Sub RemoveAlertsRow(ByVal row As AlertsRow)
            Me.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' Enumerates Rows. Items come out as Object and need a cast to AlertsRow.
        ''' </summary>
        Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator()
        End Function

        ''' <summary>
        ''' The base class calls this when it copies the table, so copies are AlertsDataTable too.
        ''' </summary>
        Protected Overrides Function CreateInstance() As System.Data.DataTable
            Return New AlertsDataTable()
        End Function

        ''' <summary>
        ''' Every NewRow call comes through here, which is what lets the CType calls to AlertsRow in
        ''' this class succeed.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New AlertsRow(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            Return GetType(AlertsRow)
        End Function

        ''' <summary>
        ''' The base call runs first, so untyped RowChanged handlers run before AlertsRowChanged
        ''' handlers; both see the same row and action.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent AlertsRowChanged(Me, New AlertsRowChangeEvent(CType(e.Row, AlertsRow), e.Action))
        End Sub

        ''' <summary>
        ''' Raised before the change is committed. A handler that throws here stops the change.
        ''' </summary>
        Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent AlertsRowChanging(Me, New AlertsRowChangeEvent(CType(e.Row, AlertsRow), e.Action))
        End Sub

        ''' <summary>
        ''' By this point the row is in the Deleted state. Reading its current values in a handler
        ''' throws; only its Original version can be read.
        ''' </summary>
        Protected Overrides Sub OnRowDeleted(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent AlertsRowDeleted(Me, New AlertsRowChangeEvent(CType(e.Row, AlertsRow), e.Action))
        End Sub

        ''' <summary>
        ''' Raised before the row is marked deleted, so handlers can still read its values.
        ''' </summary>
        Protected Overrides Sub OnRowDeleting(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent AlertsRowDeleting(Me, New AlertsRowChangeEvent(CType(e.Row, AlertsRow), e.Action))
        End Sub
    End Class

    Partial Public Class AlertsRow
        Inherits System.Data.DataRow

        ''' <summary>
        ''' The owning table, captured from Me.Table when the row is built. Every accessor gets its
        ''' column through this field.
        ''' </summary>
        Private tableAlerts As AlertsDataTable

        ''' <summary>
        ''' Friend, so code outside the assembly can't build rows directly; they come from the
        ''' table's NewRowFromBuilder.
        ''' </summary>
        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableAlerts = CType(Me.Table, AlertsDataTable)
        End Sub

        Public Property AlertID() As Integer
            Get
                ' A DBNull value makes this cast throw InvalidCastException. Call IsAlertIDNull
                ' first when the column can be empty.
                Return CType(Me(Me.tableAlerts.AlertIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableAlerts.AlertIDColumn) = value
            End Set
        End Property

        Public Function IsAlertIDNull() As Boolean
            Return Me.IsNull(Me.tableAlerts.AlertIDColumn)
        End Function

        ''' <summary>
        ''' Stores DBNull. Afterwards IsAlertIDNull returns True, and the AlertID getter throws
        ''' until a value is set again.
        ''' </summary>
        Public Sub SetAlertIDNull()
            Me(Me.tableAlerts.AlertIDColumn) = System.Convert.DBNull
        End Sub

        Public Property Descr() As String
            Get
                ' For strings the same rule applies: a DBNull Descr throws here rather than
                ' returning Nothing, so test IsDescrNull first.
                Return CType(Me(Me.tableAlerts.DescrColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableAlerts.DescrColumn) = value
            End Set
        End Property

        Public Function IsDescrNull() As Boolean
            Return Me.IsNull(Me.tableAlerts.DescrColumn)
        End Function

        Public Sub SetDescrNull()
            Me(Me.tableAlerts.DescrColumn) = System.Convert.DBNull
        End Sub

        Public Property IsOpen() As Boolean
            Get
                ' A DBNull IsOpen throws when read; it is not read as False.
                Return CType(Me(Me.tableAlerts.IsOpenColumn), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableAlerts.IsOpenColumn) = value
            End Set
        End Property

        Public Function IsIsOpenNull() As Boolean
            Return Me.IsNull(Me.tableAlerts.IsOpenColumn)
        End Function

        Public Sub SetIsOpenNull()
            Me(Me.tableAlerts.IsOpenColumn) = System.Convert.DBNull
        End Sub

        Public Property DateCreated() As Date
            Get
                ' DateCreated and DateChanged throw on DBNull in the same way; no default date is
                ' substituted.
                Return CType(Me(Me.tableAlerts.DateCreatedColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableAlerts.DateCreatedColumn) = value
            End Set
        End Property

        Public Function IsDateCreatedNull() As Boolean
            Return Me.IsNull(Me.tableAlerts.DateCreatedColumn)
        End Function

        Public Sub SetDateCreatedNull()
            Me(Me.tableAlerts.DateCreatedColumn) = System.Convert.DBNull
        End Sub

        Public Property DateChanged() As Date
            Get
                Return CType(Me(Me.tableAlerts.DateChangedColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableAlerts.DateChangedColumn) = value
            End Set
        End Property

        Public Function IsDateChangedNull() As Boolean
            Return Me.IsNull(Me.tableAlerts.DateChangedColumn)
        End Function

        Public Sub SetDateChangedNull()
            Me(Me.tableAlerts.DateChangedColumn) = System.Convert.DBNull
        End Sub
    End Class

    ''' <summary>
    ''' Passed to typed event handlers. It holds the row and the DataRowAction exactly as they were
    ''' when the table raised the event.
    ''' </summary>
    Public Class AlertsRowChangeEvent
        Inherits System.EventArgs

        Private eventRow As AlertsRow
        Private eventAction As System.Data.DataRowAction

        Public Sub New(ByVal row As AlertsRow, ByVal action As System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As AlertsRow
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
