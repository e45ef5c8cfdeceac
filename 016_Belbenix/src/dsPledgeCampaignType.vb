''' <summary>
''' Typed DataSet dsPledgeCampaignType: PledgeCampaignType.
''' Tables and columns are those that frmPledgeCampaignInsert, frmPledgeCampaignMain select and read (designer TableMappings, SELECT text,
''' typed row members); the column types follow the adapters' SqlParameters.
''' </summary>
<System.Serializable(), System.ComponentModel.DesignerCategoryAttribute("code"), System.ComponentModel.ToolboxItem(True), System.Xml.Serialization.XmlRootAttribute("dsPledgeCampaignType")>
Partial Public Class dsPledgeCampaignType
    Inherits System.Data.DataSet

    ''' <summary>
    ''' Cached reference to the one table, returned by the PledgeCampaignType property and refreshed
    ''' by InitVars after Clone.
    ''' </summary>
    Private tablePledgeCampaignType As PledgeCampaignTypeDataTable

    ''' <summary>
    ''' Creates the three-column table and adds it to Tables under the name PledgeCampaignType,
    ''' which InitVars relies on to find it again.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsPledgeCampaignType"
        Me.Namespace = "http://www.tempuri.org/dsPledgeCampaignType.xsd"
        Me.tablePledgeCampaignType = New PledgeCampaignTypeDataTable()
        MyBase.Tables.Add(Me.tablePledgeCampaignType)
    End Sub

    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property PledgeCampaignType() As PledgeCampaignTypeDataTable
        Get
            Return Me.tablePledgeCampaignType
        End Get
    End Property

    ''' <summary>
    ''' The base Clone builds the copy's tables itself, so InitVars rebinds the copy's field to the
    ''' table it actually holds. The copy has the same columns and no rows.
    ''' </summary>
    Public Overrides Function Clone() As System.Data.DataSet
        Dim cln As dsPledgeCampaignType = CType(MyBase.Clone, dsPledgeCampaignType)
        cln.InitVars()
        Return cln
    End Function

    ''' <summary>
    ''' Looks the table up by name; if no table has that name, the field and the property become
    ''' Nothing.
    ''' </summary>
    Friend Sub InitVars()
        Me.tablePledgeCampaignType = CType(MyBase.Tables("PledgeCampaignType"), PledgeCampaignTypeDataTable)
    End Sub

    Public Delegate Sub PledgeCampaignTypeRowChangeEventHandler(ByVal sender As Object, ByVal e As PledgeCampaignTypeRowChangeEvent)

    <System.Serializable()>
    Partial Public Class PledgeCampaignTypeDataTable
        Inherits System.Data.DataTable
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Column order must match AddPledgeCampaignTypeRow's ItemArray: 0 is PledgeCampaignTypeID,
        ''' 1 is PledgeCampaignType and 2 is Descr. No key or non-null rule is set, so duplicate IDs
        ''' and DBNull are accepted. The ID shares its name with the campaign table's type column,
        ''' but the two tables live in separate DataSets, so no constraint ties them together here.
        ''' </summary>
        Public Sub New()
            MyBase.New("PledgeCampaignType")
            Me.Columns.Add("PledgeCampaignTypeID", GetType(Integer))
            Me.Columns.Add("PledgeCampaignType", GetType(String))
            Me.Columns.Add("Descr", GetType(String))
        End Sub

        Public ReadOnly Property PledgeCampaignTypeIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("PledgeCampaignTypeID")
            End Get
        End Property

        ''' <summary>
        ''' This column has the same name as the table. Columns("PledgeCampaignType") looks only
        ''' among columns, so it finds the column, not the table.
        ''' </summary>
        Public ReadOnly Property PledgeCampaignTypeColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("PledgeCampaignType")
            End Get
        End Property

        Public ReadOnly Property DescrColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Descr")
            End Get
        End Property

        ''' <summary>
        ''' Includes rows marked Deleted that have not yet been accepted.
        ''' </summary>
        <System.ComponentModel.Browsable(False)>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Zero-based into Rows. The cast holds because NewRowFromBuilder creates only
        ''' PledgeCampaignTypeRow instances.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As PledgeCampaignTypeRow
            Get
                Return CType(Me.Rows(index), PledgeCampaignTypeRow)
            End Get
        End Property

        Public Event PledgeCampaignTypeRowChanging As PledgeCampaignTypeRowChangeEventHandler
        Public Event PledgeCampaignTypeRowChanged As PledgeCampaignTypeRowChangeEventHandler
        Public Event PledgeCampaignTypeRowDeleting As PledgeCampaignTypeRowChangeEventHandler
        Public Event PledgeCampaignTypeRowDeleted As PledgeCampaignTypeRowChangeEventHandler

        Public Overloads Sub AddPledgeCampaignTypeRow(ByVal row As PledgeCampaignTypeRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Fills the columns by position and attaches the row as Added. For example, (3, "Capital",
        ''' "Building fund") gives ItemArray {3, "Capital", "Building fund"}.
        ''' </summary>
        Public Overloads Function AddPledgeCampaignTypeRow(ByVal PledgeCampaignTypeID As Integer, ByVal PledgeCampaignType As String, ByVal Descr As String) As PledgeCampaignTypeRow
            Dim row As PledgeCampaignTypeRow = CType(Me.NewRow, PledgeCampaignTypeRow)
            row.ItemArray = New Object() {PledgeCampaignTypeID, PledgeCampaignType, Descr}
            Me.Rows.Add(row)
            Return row
        End Function

        ''' <summary>
        ''' The row stays detached until it is passed to AddPledgeCampaignTypeRow.
        ''' </summary>
        Public Function NewPledgeCampaignTypeRow() As PledgeCampaignTypeRow
            Return CType(Me.NewRow, PledgeCampaignTypeRow)
        End Function

        ''' <summary>
        ''' Remove deletes and accepts in one step, so a later adapter Update sends no DELETE for
        ''' this row.
        ''' </summary>
        Public Sub RemovePledgeCampaignTypeRow(ByVal row As PledgeCampaignTypeRow)
            Me.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' Untyped enumeration over Rows, including deleted rows. Each item must be cast to
        ''' PledgeCampaignTypeRow.
        ''' </summary>
        Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator()
        End Function

        ''' <summary>
        ''' Keeps copies and clones of the table typed.
        ''' </summary>
        Protected Overrides Function CreateInstance() As System.Data.DataTable
            Return New PledgeCampaignTypeDataTable()
        End Function

        ''' <summary>
        ''' Makes NewRow produce typed rows, which every CType cast to PledgeCampaignTypeRow in this
        ''' class depends on.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New PledgeCampaignTypeRow(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            Return GetType(PledgeCampaignTypeRow)
        End Function

        ''' <summary>
        ''' The base event is raised before the typed event, here and in the three overrides below.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent PledgeCampaignTypeRowChanged(Me, New PledgeCampaignTypeRowChangeEvent(CType(e.Row, PledgeCampaignTypeRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent PledgeCampaignTypeRowChanging(Me, New PledgeCampaignTypeRowChangeEvent(CType(e.Row, PledgeCampaignTypeRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent PledgeCampaignTypeRowDeleted(Me, New PledgeCampaignTypeRowChangeEvent(CType(e.Row, PledgeCampaignTypeRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleting(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent PledgeCampaignTypeRowDeleting(Me, New PledgeCampaignTypeRowChangeEvent(CType(e.Row, PledgeCampaignTypeRow), e.Action))
        End Sub
    End Class

    Partial Public Class PledgeCampaignTypeRow
        Inherits System.Data.DataRow

        ''' <summary>
        ''' The owning typed table, cached once so the properties can reach their columns.
        ''' </summary>
        Private tablePledgeCampaignType As PledgeCampaignTypeDataTable

        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablePledgeCampaignType = CType(Me.Table, PledgeCampaignTypeDataTable)
        End Sub

        ''' <summary>
        ''' Throws InvalidCastException when the column holds DBNull; check
        ''' IsPledgeCampaignTypeIDNull first. The other properties behave the same way.
        ''' </summary>
        Public Property PledgeCampaignTypeID() As Integer
            Get
                Return CType(Me(Me.tablePledgeCampaignType.PledgeCampaignTypeIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tablePledgeCampaignType.PledgeCampaignTypeIDColumn) = value
            End Set
        End Property

        Public Function IsPledgeCampaignTypeIDNull() As Boolean
            Return Me.IsNull(Me.tablePledgeCampaignType.PledgeCampaignTypeIDColumn)
        End Function

        Public Sub SetPledgeCampaignTypeIDNull()
            Me(Me.tablePledgeCampaignType.PledgeCampaignTypeIDColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' The text value of the type. A DBNull value makes the String cast throw rather than
        ''' return Nothing.
        ''' </summary>
        Public Property PledgeCampaignType() As String
            Get
                Return CType(Me(Me.tablePledgeCampaignType.PledgeCampaignTypeColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tablePledgeCampaignType.PledgeCampaignTypeColumn) = value
            End Set
        End Property

        Public Function IsPledgeCampaignTypeNull() As Boolean
            Return Me.IsNull(Me.tablePledgeCampaignType.PledgeCampaignTypeColumn)
        End Function

        Public Sub SetPledgeCampaignTypeNull()
            Me(Me.tablePledgeCampaignType.PledgeCampaignTypeColumn) = System.Convert.DBNull
        End Sub

        Public Property Descr() As String
            Get
                Return CType(Me(Me.tablePledgeCampaignType.DescrColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tablePledgeCampaignType.DescrColumn) = value
            End Set
        End Property

        Public Function IsDescrNull() As Boolean
            Return Me.IsNull(Me.tablePledgeCampaignType.DescrColumn)
        End Function

        ''' <summary>
        ''' Stores DBNull.Value, after which IsDescrNull returns True and the Descr getter throws.
        ''' </summary>
        Public Sub SetDescrNull()
            Me(Me.tablePledgeCampaignType.DescrColumn) = System.Convert.DBNull
        End Sub
    End Class

    ''' <summary>
    ''' Read-only event arguments carrying the typed row and the DataRowAction, set in the
    ''' constructor.
    ''' </summary>
    Public Class PledgeCampaignTypeRowChangeEvent
        Inherits System.EventArgs

        Private eventRow As PledgeCampaignTypeRow
        Private eventAction As System.Data.DataRowAction

        Public Sub New(ByVal row As PledgeCampaignTypeRow, ByVal action As System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As PledgeCampaignTypeRow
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
