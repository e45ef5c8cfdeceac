''' <summary>
''' Typed DataSet dsPledgeCampaign: PledgeCampaign.
''' Tables and columns are those that frmPledgeCampaignBrowser, frmPledgeCampaignMain, sql:daPledgeCampaign select and read (designer TableMappings, SELECT text,
''' typed row members); the column types follow the adapters' SqlParameters.
''' </summary>
<System.Serializable(), System.ComponentModel.DesignerCategoryAttribute("code"), System.ComponentModel.ToolboxItem(True), System.Xml.Serialization.XmlRootAttribute("dsPledgeCampaign")>
Partial Public Class dsPledgeCampaign
    Inherits System.Data.DataSet

    Private tablePledgeCampaign As PledgeCampaignDataTable

    ''' <summary>
    ''' Builds the table with its eleven columns and adds it to Tables under the name
    ''' PledgeCampaign, the name InitVars later uses to find it again.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsPledgeCampaign"
        Me.Namespace = "http://www.tempuri.org/dsPledgeCampaign.xsd"
        Me.tablePledgeCampaign = New PledgeCampaignDataTable()
        MyBase.Tables.Add(Me.tablePledgeCampaign)
    End Sub

    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property PledgeCampaign() As PledgeCampaignDataTable
        Get
            Return Me.tablePledgeCampaign
        End Get
    End Property

    ''' <summary>
    ''' The base Clone builds the copy's tables itself, so the field set by the copy's constructor
    ''' may not point at the table the copy actually holds. InitVars re-reads it by name, so the
    ''' copy's PledgeCampaign property returns the copy's own table, which has the same columns but
    ''' no rows.
    ''' </summary>
    Public Overrides Function Clone() As System.Data.DataSet
        Dim cln As dsPledgeCampaign = CType(MyBase.Clone, dsPledgeCampaign)
        cln.InitVars()
        Return cln
    End Function

    ''' <summary>
    ''' Looks the table up by the name PledgeCampaign. If no table has that name, the cast of
    ''' Nothing leaves the field Nothing, and the PledgeCampaign property then returns Nothing.
    ''' </summary>
    Friend Sub InitVars()
        Me.tablePledgeCampaign = CType(MyBase.Tables("PledgeCampaign"), PledgeCampaignDataTable)
    End Sub

    ''' <summary>
    ''' Signature shared by the four typed row events of PledgeCampaignDataTable; the event argument
    ''' carries the row already cast to PledgeCampaignRow.
    ''' </summary>
    Public Delegate Sub PledgeCampaignRowChangeEventHandler(ByVal sender As Object, ByVal e As PledgeCampaignRowChangeEvent)

    <System.Serializable()>
    Partial Public Class PledgeCampaignDataTable
        Inherits System.Data.DataTable
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Column order is part of the contract, because AddPledgeCampaignRow fills ItemArray by
        ''' position: index 0 is PledgeCampaignID, index 6 is Goal and index 10 is DateChanged.
        ''' Reordering these lines without reordering that array puts values in the wrong columns or
        ''' fails type conversion. No primary key is set and AllowDBNull keeps its default, so
        ''' duplicate PledgeCampaignID values and DBNull in any column are accepted.
        ''' </summary>
        Public Sub New()
            MyBase.New("PledgeCampaign")
            Me.Columns.Add("PledgeCampaignID", GetType(Integer))
            Me.Columns.Add("CampaignName", GetType(String))
            Me.Columns.Add("PledgeCampaignTypeID", GetType(Integer))
            Me.Columns.Add("Descr", GetType(String))
            Me.Columns.Add("StartDate", GetType(Date))
            Me.Columns.Add("EndDate", GetType(Date))
            Me.Columns.Add("Goal", GetType(Double))
            Me.Columns.Add("CampaignYear", GetType(Integer))
            Me.Columns.Add("ChangedBy", GetType(String))
            Me.Columns.Add("DateCreated", GetType(Date))
            Me.Columns.Add("DateChanged", GetType(Date))
        End Sub

        ''' <summary>
        ''' Each column accessor looks its column up by name on every call. If a name in the
        ''' constructor is renamed without updating the accessor, the accessor returns Nothing and
        ''' every row property that uses it fails.
        ''' </summary>
        Public ReadOnly Property PledgeCampaignIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("PledgeCampaignID")
            End Get
        End Property

        Public ReadOnly Property CampaignNameColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("CampaignName")
            End Get
        End Property

        Public ReadOnly Property PledgeCampaignTypeIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("PledgeCampaignTypeID")
            End Get
        End Property

        Public ReadOnly Property DescrColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Descr")
            End Get
        End Property

        Public ReadOnly Property StartDateColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("StartDate")
            End Get
        End Property

        Public ReadOnly Property EndDateColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("EndDate")
            End Get
        End Property

        Public ReadOnly Property GoalColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Goal")
            End Get
        End Property

        Public ReadOnly Property CampaignYearColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("CampaignYear")
            End Get
        End Property

        Public ReadOnly Property ChangedByColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ChangedBy")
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

        ''' <summary>
        ''' Rows.Count also counts rows marked Deleted that have not yet been accepted, so after a
        ''' Delete it can exceed the number of campaigns still shown.
        ''' </summary>
        <System.ComponentModel.Browsable(False)>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' The index is zero-based into Rows, and an out-of-range index throws from the row
        ''' collection. The cast succeeds because NewRowFromBuilder makes every row of this table a
        ''' PledgeCampaignRow.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As PledgeCampaignRow
            Get
                Return CType(Me.Rows(index), PledgeCampaignRow)
            End Get
        End Property

        ''' <summary>
        ''' Raised by the OnRow overrides below, each time after the matching base event has run,
        ''' with the typed row and the DataRowAction.
        ''' </summary>
        Public Event PledgeCampaignRowChanging As PledgeCampaignRowChangeEventHandler
        Public Event PledgeCampaignRowChanged As PledgeCampaignRowChangeEventHandler
        Public Event PledgeCampaignRowDeleting As PledgeCampaignRowChangeEventHandler
        Public Event PledgeCampaignRowDeleted As PledgeCampaignRowChangeEventHandler

        ''' <summary>
        ''' The row must come from NewPledgeCampaignRow on this same table and must still be
        ''' detached. Adding a row that belongs to another table, or one already added, throws.
        ''' </summary>
        Public Overloads Sub AddPledgeCampaignRow(ByVal row As PledgeCampaignRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Fills all eleven columns at once by position and attaches the row with RowState Added.
        ''' For example, passing PledgeCampaignID 5 and Goal 50000 gives ItemArray(0) = 5 and
        ''' ItemArray(6) = 50000.0. Integer, Date and Double parameters cannot carry DBNull, so to
        ''' store a null in those columns use NewPledgeCampaignRow with the SetXNull methods
        ''' instead.
        ''' </summary>
        Public Overloads Function AddPledgeCampaignRow(ByVal PledgeCampaignID As Integer, ByVal CampaignName As String, ByVal PledgeCampaignTypeID As Integer, ByVal Descr As String, ByVal StartDate As Date, ByVal EndDate As Date, ByVal Goal As Double, ByVal CampaignYear As Integer, ByVal ChangedBy As String, ByVal DateCreated As Date, ByVal DateChanged As Date) As PledgeCampaignRow
            Dim row As PledgeCampaignRow = CType(Me.NewRow, PledgeCampaignRow)
            row.ItemArray = New Object() {PledgeCampaignID, CampaignName, PledgeCampaignTypeID, Descr, StartDate, EndDate, Goal, CampaignYear, ChangedBy, DateCreated, DateChanged}
            Me.Rows.Add(row)
            Return row
        End Function

        ''' <summary>
        ''' Returns a detached row with the table's columns. Count does not change until the row is
        ''' passed to AddPledgeCampaignRow.
        ''' </summary>
        Public Function NewPledgeCampaignRow() As PledgeCampaignRow
            Return CType(Me.NewRow, PledgeCampaignRow)
        End Function

        ''' <summary>
        ''' Rows.Remove deletes the row and accepts the deletion in one step, so the row disappears
        ''' without ever being in the Deleted state. A later adapter Update therefore sends no
        ''' DELETE for it; calling Delete on the row keeps the deletion pending so it can be saved.
        ''' </summary>
        Public Sub RemovePledgeCampaignRow(ByVal row As PledgeCampaignRow)
            Me.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' Enumerates Rows untyped, so each item needs a cast to PledgeCampaignRow. Rows marked
        ''' Deleted are included.
        ''' </summary>
        Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator()
        End Function

        ''' <summary>
        ''' The base class calls this when it copies or clones the table, so the copy is again a
        ''' PledgeCampaignDataTable with the typed accessors.
        ''' </summary>
        Protected Overrides Function CreateInstance() As System.Data.DataTable
            Return New PledgeCampaignDataTable()
        End Function

        ''' <summary>
        ''' This override is what makes NewRow return a PledgeCampaignRow. Without it, the CType
        ''' casts in NewPledgeCampaignRow, Item and the event overrides would throw
        ''' InvalidCastException.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New PledgeCampaignRow(builder)
        End Function

        ''' <summary>
        ''' The base class uses this type when it builds arrays of rows, for example the array
        ''' returned by Select.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(PledgeCampaignRow)
        End Function

        ''' <summary>
        ''' The base handler runs first, so plain RowChanged subscribers are notified before the
        ''' typed event; the three overrides below keep the same order.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent PledgeCampaignRowChanged(Me, New PledgeCampaignRowChangeEvent(CType(e.Row, PledgeCampaignRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent PledgeCampaignRowChanging(Me, New PledgeCampaignRowChangeEvent(CType(e.Row, PledgeCampaignRow), e.Action))
        End Sub

        ''' <summary>
        ''' Raised after the row is marked Deleted. Reading its current values inside a handler
        ''' throws DeletedRowInaccessibleException, so use the Original version there.
        ''' </summary>
        Protected Overrides Sub OnRowDeleted(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent PledgeCampaignRowDeleted(Me, New PledgeCampaignRowChangeEvent(CType(e.Row, PledgeCampaignRow), e.Action))
        End Sub

        ''' <summary>
        ''' Raised before the row is marked Deleted, while its current values can still be read.
        ''' </summary>
        Protected Overrides Sub OnRowDeleting(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent PledgeCampaignRowDeleting(Me, New PledgeCampaignRowChangeEvent(CType(e.Row, PledgeCampaignRow), e.Action))
        End Sub
    End Class

    Partial Public Class PledgeCampaignRow
        Inherits System.Data.DataRow

        ''' <summary>
        ''' The typed table that owns this row, set once in the constructor. Every property here
        ''' goes through it to find its column.
        ''' </summary>
        Private tablePledgeCampaign As PledgeCampaignDataTable

        ''' <summary>
        ''' Friend, because rows are created only by the table through NewRowFromBuilder. Me.Table
        ''' has already been set by the base constructor when the cast runs.
        ''' </summary>
        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablePledgeCampaign = CType(Me.Table, PledgeCampaignDataTable)
        End Sub

        ''' <summary>
        ''' The getter casts the stored value, so when the column holds DBNull (for example on a
        ''' fresh row from NewPledgeCampaignRow) it throws InvalidCastException; check
        ''' IsPledgeCampaignIDNull first. Every property below follows the same pattern.
        ''' </summary>
        Public Property PledgeCampaignID() As Integer
            Get
                Return CType(Me(Me.tablePledgeCampaign.PledgeCampaignIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tablePledgeCampaign.PledgeCampaignIDColumn) = value
            End Set
        End Property

        Public Function IsPledgeCampaignIDNull() As Boolean
            Return Me.IsNull(Me.tablePledgeCampaign.PledgeCampaignIDColumn)
        End Function

        ''' <summary>
        ''' Convert.DBNull is DBNull.Value, so this row's IsPledgeCampaignIDNull returns True
        ''' afterwards.
        ''' </summary>
        Public Sub SetPledgeCampaignIDNull()
            Me(Me.tablePledgeCampaign.PledgeCampaignIDColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' The String getters throw too when the value is DBNull, because the VB conversion from
        ''' DBNull to String fails rather than returning Nothing.
        ''' </summary>
        Public Property CampaignName() As String
            Get
                Return CType(Me(Me.tablePledgeCampaign.CampaignNameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tablePledgeCampaign.CampaignNameColumn) = value
            End Set
        End Property

        Public Function IsCampaignNameNull() As Boolean
            Return Me.IsNull(Me.tablePledgeCampaign.CampaignNameColumn)
        End Function

        Public Sub SetCampaignNameNull()
            Me(Me.tablePledgeCampaign.CampaignNameColumn) = System.Convert.DBNull
        End Sub

        Public Property PledgeCampaignTypeID() As Integer
            Get
                Return CType(Me(Me.tablePledgeCampaign.PledgeCampaignTypeIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tablePledgeCampaign.PledgeCampaignTypeIDColumn) = value
            End Set
        End Property

        Public Function IsPledgeCampaignTypeIDNull() As Boolean
            Return Me.IsNull(Me.tablePledgeCampaign.PledgeCampaignTypeIDColumn)
        End Function

        Public Sub SetPledgeCampaignTypeIDNull()
            Me(Me.tablePledgeCampaign.PledgeCampaignTypeIDColumn) = System.Convert.DBNull
        End Sub

        Public Property Descr() As String
            Get
                Return CType(Me(Me.tablePledgeCampaign.DescrColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tablePledgeCampaign.DescrColumn) = value
            End Set
        End Property

        Public Function IsDescrNull() As Boolean
            Return Me.IsNull(Me.tablePledgeCampaign.DescrColumn)
        End Function

        Public Sub SetDescrNull()
            Me(Me.tablePledgeCampaign.DescrColumn) = System.Convert.DBNull
        End Sub

        Public Property StartDate() As Date
            Get
                Return CType(Me(Me.tablePledgeCampaign.StartDateColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tablePledgeCampaign.StartDateColumn) = value
            End Set
        End Property

        Public Function IsStartDateNull() As Boolean
            Return Me.IsNull(Me.tablePledgeCampaign.StartDateColumn)
        End Function

        Public Sub SetStartDateNull()
            Me(Me.tablePledgeCampaign.StartDateColumn) = System.Convert.DBNull
        End Sub

        Public Property EndDate() As Date
            Get
                Return CType(Me(Me.tablePledgeCampaign.EndDateColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tablePledgeCampaign.EndDateColumn) = value
            End Set
        End Property

        Public Function IsEndDateNull() As Boolean
            Return Me.IsNull(Me.tablePledgeCampaign.EndDateColumn)
        End Function

        Public Sub SetEndDateNull()
            Me(Me.tablePledgeCampaign.EndDateColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Goal is stored as a Double. Reading it for a campaign saved without a goal throws, so a
        ''' caller that shows blank goals must test IsGoalNull first.
        ''' </summary>
        Public Property Goal() As Double
            Get
                Return CType(Me(Me.tablePledgeCampaign.GoalColumn), Double)
            End Get
            Set(ByVal value As Double)
                Me(Me.tablePledgeCampaign.GoalColumn) = value
            End Set
        End Property

        Public Function IsGoalNull() As Boolean
            Return Me.IsNull(Me.tablePledgeCampaign.GoalColumn)
        End Function

        Public Sub SetGoalNull()
            Me(Me.tablePledgeCampaign.GoalColumn) = System.Convert.DBNull
        End Sub

        Public Property CampaignYear() As Integer
            Get
                Return CType(Me(Me.tablePledgeCampaign.CampaignYearColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tablePledgeCampaign.CampaignYearColumn) = value
            End Set
        End Property

        Public Function IsCampaignYearNull() As Boolean
            Return Me.IsNull(Me.tablePledgeCampaign.CampaignYearColumn)
        End Function

        Public Sub SetCampaignYearNull()
            Me(Me.tablePledgeCampaign.CampaignYearColumn) = System.Convert.DBNull
        End Sub

        Public Property ChangedBy() As String
            Get
                Return CType(Me(Me.tablePledgeCampaign.ChangedByColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tablePledgeCampaign.ChangedByColumn) = value
            End Set
        End Property

        Public Function IsChangedByNull() As Boolean
            Return Me.IsNull(Me.tablePledgeCampaign.ChangedByColumn)
        End Function

        Public Sub SetChangedByNull()
            Me(Me.tablePledgeCampaign.ChangedByColumn) = System.Convert.DBNull
        End Sub

        Public Property DateCreated() As Date
            Get
                Return CType(Me(Me.tablePledgeCampaign.DateCreatedColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tablePledgeCampaign.DateCreatedColumn) = value
            End Set
        End Property

        Public Function IsDateCreatedNull() As Boolean
            Return Me.IsNull(Me.tablePledgeCampaign.DateCreatedColumn)
        End Function

        Public Sub SetDateCreatedNull()
            Me(Me.tablePledgeCampaign.DateCreatedColumn) = System.Convert.DBNull
        End Sub

        Public Property DateChanged() As Date
            Get
                Return CType(Me(Me.tablePledgeCampaign.DateChangedColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tablePledgeCampaign.DateChangedColumn) = value
            End Set
        End Property

        Public Function IsDateChangedNull() As Boolean
            Return Me.IsNull(Me.tablePledgeCampaign.DateChangedColumn)
        End Function

        Public Sub SetDateChangedNull()
            Me(Me.tablePledgeCampaign.DateChangedColumn) = System.Convert.DBNull
        End Sub
    End Class

    ''' <summary>
    ''' Event arguments carrying the typed row and the action that triggered the event. Both are
    ''' fixed at construction and exposed read-only.
    ''' </summary>
    Public Class PledgeCampaignRowChangeEvent
        Inherits System.EventArgs

        Private eventRow As PledgeCampaignRow
        Private eventAction As System.Data.DataRowAction

        Public Sub New(ByVal row As PledgeCampaignRow, ByVal action As System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As PledgeCampaignRow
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
