' Holds zip code, city, state and county values as a typed DataSet with one table, ZipCodes. The
' table has four String columns and no key or constraint, so it accepts duplicate rows and null
' fields. The outer class owns the table and reaches it through a cached field, which InitVars
' looks up again by name after deserialization or cloning. The table creates every row as a
' ZipCodesRow through NewRowFromBuilder, so its typed accessors can cast any of its rows to that
' type. Each row caches its table to reach the column objects, and the table passes the base row
' events on as typed events that carry a ZipCodesRowChangeEvent.
Option Strict Off
Option Explicit On

' The typed DataSet dsZipCodes that the service's zip-code methods return (moved here from
' 016_Belbenix/src/dsZipCodes.vb, where it stood as a second copy of this class): the ZipCodes table
' with the columns its readers use (IG_ZipCode, frmManageCommunity, frmNewProfileWizard, frmProfilesMain).
Namespace ws_WCInternalService


    ''' <summary>
    ''' Typed DataSet dsZipCodes: ZipCodes.
    ''' The service's answer carries its schema inline; the table and columns here are those that IG_ZipCode, frmManageCommunity, frmNewProfileWizard, frmProfilesMain read.
    ''' </summary>
    <System.Serializable(), System.ComponentModel.DesignerCategoryAttribute("code"), System.ComponentModel.ToolboxItem(True), System.Xml.Serialization.XmlRootAttribute("dsZipCodes")>
    Partial Public Class dsZipCodes
        Inherits System.Data.DataSet

        ''' <summary>
        ''' Cached reference to the ZipCodes table; the default constructor sets it directly,
        ''' InitVars sets it on the other paths, and ZipCodes returns it as is.
        ''' </summary>
        Private tableZipCodes As ZipCodesDataTable

        Public Sub New()
            MyBase.New()
            Me.DataSetName = "dsZipCodes"
            ' The table must be added under the name ZipCodes, because InitVars finds it again by
            ' that name after Clone or deserialization.
            Me.tableZipCodes = New ZipCodesDataTable()
            MyBase.Tables.Add(Me.tableZipCodes)
        End Sub

        ''' <summary>
        ''' The base constructor rebuilds the set from the serialized data but does not set
        ''' tableZipCodes, so InitVars has to run afterwards or ZipCodes would return Nothing.
        ''' </summary>
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars()
        End Sub

        <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>
        Public ReadOnly Property ZipCodes() As ZipCodesDataTable
            Get
                ' Is Nothing when InitVars found no table named ZipCodes of type
                ' ZipCodesDataTable, so callers on the Clone and deserialization paths can get
                ' Nothing here.
                Return Me.tableZipCodes
            End Get
        End Property

        Public Overrides Function Clone() As System.Data.DataSet
            ' After the base clone builds the new dsZipCodes, InitVars looks up the clone's table
            ' by name, so the clone's ZipCodes returns the table the clone holds in its own
            ' Tables.
            Dim cln As dsZipCodes = CType(MyBase.Clone, dsZipCodes)
            cln.InitVars()
            Return cln
        End Function

        Friend Sub InitVars()
            ' TryCast rather than CType: if the table is missing or is a plain DataTable, the
            ' field becomes Nothing instead of throwing.
            Me.tableZipCodes = TryCast(MyBase.Tables("ZipCodes"), ZipCodesDataTable)
        End Sub

        ''' <summary>
        ''' Signature shared by the four typed row events of ZipCodesDataTable.
        ''' </summary>
        Public Delegate Sub ZipCodesRowChangeEventHandler(ByVal sender As Object, ByVal e As ZipCodesRowChangeEvent)

        <System.Serializable()>
        Partial Public Class ZipCodesDataTable
            Inherits System.Data.DataTable
            Implements System.Collections.IEnumerable

            Public Sub New()
                MyBase.New("ZipCodes")
                ' The order of these Add calls fixes the position order that AddZipCodesRow relies
                ' on: ZipCode, City, State, County. No column is made to refuse DBNull, which the
                ' Set...Null methods of the row depend on.
                Me.Columns.Add("ZipCode", GetType(String))
                Me.Columns.Add("City", GetType(String))
                Me.Columns.Add("State", GetType(String))
                Me.Columns.Add("County", GetType(String))
            End Sub

            Public ReadOnly Property ZipCodeColumn() As System.Data.DataColumn
                Get
                    Return Me.Columns("ZipCode")
                End Get
            End Property

            Public ReadOnly Property CityColumn() As System.Data.DataColumn
                Get
                    Return Me.Columns("City")
                End Get
            End Property

            Public ReadOnly Property StateColumn() As System.Data.DataColumn
                Get
                    Return Me.Columns("State")
                End Get
            End Property

            Public ReadOnly Property CountyColumn() As System.Data.DataColumn
                Get
                    Return Me.Columns("County")
                End Get
            End Property

            ''' <summary>
            ''' Same number as Rows.Count; kept out of the designer's property grid.
            ''' </summary>
            <System.ComponentModel.Browsable(False)>
            Public ReadOnly Property Count() As Integer
                Get
                    Return Me.Rows.Count
                End Get
            End Property

            Default Public ReadOnly Property Item(ByVal index As Integer) As ZipCodesRow
                Get
                    ' The cast succeeds for every row of this table because NewRowFromBuilder
                    ' creates each one as a ZipCodesRow; an index outside 0 to Count - 1 throws
                    ' from Rows.
                    Return CType(Me.Rows(index), ZipCodesRow)
                End Get
            End Property

            Public Event ZipCodesRowChanging As ZipCodesRowChangeEventHandler
            Public Event ZipCodesRowChanged As ZipCodesRowChangeEventHandler
            Public Event ZipCodesRowDeleting As ZipCodesRowChangeEventHandler
            Public Event ZipCodesRowDeleted As ZipCodesRowChangeEventHandler

            ''' <summary>
            ''' The row must come from NewZipCodesRow on this table and must not be added yet;
            ''' Rows.Add throws for a row that already belongs to a table.
            ''' </summary>
            Public Overloads Sub AddZipCodesRow(ByVal row As ZipCodesRow)
                Me.Rows.Add(row)
            End Sub

            Public Overloads Function AddZipCodesRow(ByVal ZipCode As String, ByVal City As String, ByVal State As String, ByVal County As String) As ZipCodesRow
                Dim row As ZipCodesRow = CType(Me.NewRow, ZipCodesRow)
                ' Values are placed by position, so the argument order must match the
                ' constructor's column order; for example the arguments ("A", "B", "C", "D") set
                ' ZipCode = "A", City = "B", State = "C" and County = "D".
                row.ItemArray = New Object() {ZipCode, City, State, County}
                Me.Rows.Add(row)
                Return row
            End Function

            ''' <summary>
            ''' Returns a detached row that is not in Rows until it is passed to AddZipCodesRow.
            ''' </summary>
            Public Function NewZipCodesRow() As ZipCodesRow
                Return CType(Me.NewRow, ZipCodesRow)
            End Function

            ''' <summary>
            ''' Rows.Remove takes the row out of the collection at once rather than marking it
            ''' Deleted, so no deleted row stays behind for change tracking.
            ''' </summary>
            Public Sub RemoveZipCodesRow(ByVal row As ZipCodesRow)
                Me.Rows.Remove(row)
            End Sub

            ''' <summary>
            ''' Yields the rows typed as Object; each one can be cast to ZipCodesRow.
            ''' </summary>
            Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
                Return Me.Rows.GetEnumerator()
            End Function

            ''' <summary>
            ''' The base DataTable calls this when it copies or clones the table, so the copy is
            ''' again a ZipCodesDataTable.
            ''' </summary>
            Protected Overrides Function CreateInstance() As System.Data.DataTable
                Return New ZipCodesDataTable()
            End Function

            ''' <summary>
            ''' Every row this table makes, through NewRow or while loading data, is built here,
            ''' which is what makes the casts to ZipCodesRow in this class hold.
            ''' </summary>
            Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
                Return New ZipCodesRow(builder)
            End Function

            Protected Overrides Function GetRowType() As System.Type
                Return GetType(ZipCodesRow)
            End Function

            Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
                ' The base handler runs first, so the plain RowChanged event is raised before the
                ' typed ZipCodesRowChanged; e.Action passes through unchanged, for example Add
                ' after Rows.Add.
                MyBase.OnRowChanged(e)
                RaiseEvent ZipCodesRowChanged(Me, New ZipCodesRowChangeEvent(CType(e.Row, ZipCodesRow), e.Action))
            End Sub

            Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
                ' If a handler of the base RowChanging event throws, the exception leaves this
                ' method before the typed ZipCodesRowChanging event is raised.
                MyBase.OnRowChanging(e)
                RaiseEvent ZipCodesRowChanging(Me, New ZipCodesRowChangeEvent(CType(e.Row, ZipCodesRow), e.Action))
            End Sub

            Protected Overrides Sub OnRowDeleted(ByVal e As System.Data.DataRowChangeEventArgs)
                ' Same order as OnRowChanged: the base RowDeleted event fires first, then
                ' ZipCodesRowDeleted with the same row and action.
                MyBase.OnRowDeleted(e)
                RaiseEvent ZipCodesRowDeleted(Me, New ZipCodesRowChangeEvent(CType(e.Row, ZipCodesRow), e.Action))
            End Sub

            Protected Overrides Sub OnRowDeleting(ByVal e As System.Data.DataRowChangeEventArgs)
                ' Raised before the deletion takes effect, after the base RowDeleting event.
                MyBase.OnRowDeleting(e)
                RaiseEvent ZipCodesRowDeleting(Me, New ZipCodesRowChangeEvent(CType(e.Row, ZipCodesRow), e.Action))
            End Sub
        End Class

        Partial Public Class ZipCodesRow
            Inherits System.Data.DataRow

            ''' <summary>
            ''' Set once when the row is built, so the accessors reach the column objects without
            ''' casting Me.Table each time.
            ''' </summary>
            Private tableZipCodes As ZipCodesDataTable

            Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
                MyBase.New(rb)
                Me.tableZipCodes = CType(Me.Table, ZipCodesDataTable)
            End Sub

            Public Property ZipCode() As String
                Get
                    ' CType cannot turn DBNull into a String, so this throws InvalidCastException
                    ' for a null field; check IsZipCodeNull first.
                    Return CType(Me(Me.tableZipCodes.ZipCodeColumn), String)
                End Get
                Set(ByVal value As String)
                    Me(Me.tableZipCodes.ZipCodeColumn) = value
                End Set
            End Property

            Public Function IsZipCodeNull() As Boolean
                Return Me.IsNull(Me.tableZipCodes.ZipCodeColumn)
            End Function

            Public Sub SetZipCodeNull()
                ' Stores DBNull; afterwards IsZipCodeNull returns True and the ZipCode getter
                ' throws.
                Me(Me.tableZipCodes.ZipCodeColumn) = System.Convert.DBNull
            End Sub

            Public Property City() As String
                Get
                    ' Throws for a DBNull field like the ZipCode getter; test IsCityNull first.
                    Return CType(Me(Me.tableZipCodes.CityColumn), String)
                End Get
                Set(ByVal value As String)
                    Me(Me.tableZipCodes.CityColumn) = value
                End Set
            End Property

            Public Function IsCityNull() As Boolean
                Return Me.IsNull(Me.tableZipCodes.CityColumn)
            End Function

            Public Sub SetCityNull()
                Me(Me.tableZipCodes.CityColumn) = System.Convert.DBNull
            End Sub

            Public Property State() As String
                Get
                    ' Throws for a DBNull field; test IsStateNull first.
                    Return CType(Me(Me.tableZipCodes.StateColumn), String)
                End Get
                Set(ByVal value As String)
                    Me(Me.tableZipCodes.StateColumn) = value
                End Set
            End Property

            Public Function IsStateNull() As Boolean
                Return Me.IsNull(Me.tableZipCodes.StateColumn)
            End Function

            Public Sub SetStateNull()
                Me(Me.tableZipCodes.StateColumn) = System.Convert.DBNull
            End Sub

            Public Property County() As String
                Get
                    ' Throws for a DBNull field; test IsCountyNull first.
                    Return CType(Me(Me.tableZipCodes.CountyColumn), String)
                End Get
                Set(ByVal value As String)
                    Me(Me.tableZipCodes.CountyColumn) = value
                End Set
            End Property

            Public Function IsCountyNull() As Boolean
                Return Me.IsNull(Me.tableZipCodes.CountyColumn)
            End Function

            Public Sub SetCountyNull()
                Me(Me.tableZipCodes.CountyColumn) = System.Convert.DBNull
            End Sub
        End Class

        Public Class ZipCodesRowChangeEvent
            Inherits System.EventArgs

            ''' <summary>
            ''' Both fields are set only by the constructor, so a handler sees the row and action as
            ''' they were when the event was raised.
            ''' </summary>
            Private eventRow As ZipCodesRow
            Private eventAction As System.Data.DataRowAction

            Public Sub New(ByVal row As ZipCodesRow, ByVal action As System.Data.DataRowAction)
                MyBase.New()
                Me.eventRow = row
                Me.eventAction = action
            End Sub

            Public ReadOnly Property Row() As ZipCodesRow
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

End Namespace
