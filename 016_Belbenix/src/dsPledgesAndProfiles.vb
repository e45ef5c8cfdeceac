''' <summary>
''' Typed DataSet dsPledgesAndProfiles: Pledge.
''' Tables and columns are those that frmPledgeCampaignMain select and read (designer TableMappings, SELECT text,
''' typed row members); the column types follow the adapters' SqlParameters.
''' </summary>
<System.Serializable(), System.ComponentModel.DesignerCategoryAttribute("code"), System.ComponentModel.ToolboxItem(True), System.Xml.Serialization.XmlRootAttribute("dsPledgesAndProfiles")>
Partial Public Class dsPledgesAndProfiles
    Inherits System.Data.DataSet

    Private tablePledge As PledgeDataTable

    ''' <summary>
    ''' Builds the set with exactly one table, named "Pledge". InitVars later finds that table by
    ''' the same name, so the two strings must stay in step.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsPledgesAndProfiles"
        Me.Namespace = "http://www.tempuri.org/dsPledgesAndProfiles.xsd"
        ' The table is created first and then added, so the cached field and the Tables collection
        ' hold the same object from the start.
        Me.tablePledge = New PledgeDataTable()
        MyBase.Tables.Add(Me.tablePledge)
    End Sub

    ''' <summary>
    ''' Browsable(False) hides the table from the designer's property grid. Content tells the
    ''' designer to serialize what the table holds rather than the reference itself.
    ''' </summary>
    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property Pledge() As PledgeDataTable
        Get
            Return Me.tablePledge
        End Get
    End Property

    ''' <summary>
    ''' The base Clone returns a new instance of this same type that carries the schema but no rows,
    ''' so the CType succeeds. The copy's cached field must then be pointed at the table its own
    ''' Tables collection actually holds, which is the job of InitVars.
    ''' </summary>
    Public Overrides Function Clone() As System.Data.DataSet
        Dim cln As dsPledgesAndProfiles = CType(MyBase.Clone, dsPledgesAndProfiles)
        cln.InitVars()
        Return cln
    End Function

    ''' <summary>
    ''' Looks the table up by the name passed to PledgeDataTable's constructor. If that name changed
    ''' in only one place, the lookup would yield Nothing and the Pledge property of a clone would
    ''' return Nothing.
    ''' </summary>
    Friend Sub InitVars()
        Me.tablePledge = CType(MyBase.Tables("Pledge"), PledgeDataTable)
    End Sub

    ''' <summary>
    ''' Signature shared by the four typed row events of PledgeDataTable, so handlers receive the
    ''' row already cast to PledgeRow instead of a plain DataRow.
    ''' </summary>
    Public Delegate Sub PledgeRowChangeEventHandler(ByVal sender As Object, ByVal e As PledgeRowChangeEvent)

    <System.Serializable()>
    Partial Public Class PledgeDataTable
        Inherits System.Data.DataTable
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Adds nineteen columns in a fixed order. No key, default value or AllowDBNull restriction
        ''' is set, so every column accepts DBNull and starts as DBNull in a new row. The positional
        ''' AddPledgeRow overload fills columns by index, so index 0 is ASF, 3 is PledgeID and 18 is
        ''' Custom5; reordering here shifts every value written there.
        ''' </summary>
        Public Sub New()
            MyBase.New("Pledge")
            Me.Columns.Add("ASF", GetType(String))
            Me.Columns.Add("UserName", GetType(String))
            Me.Columns.Add("ItemName", GetType(String))
            ' PledgeID is a plain Integer column, and the table defines no primary key or unique
            ' constraint, so duplicate IDs are accepted in memory.
            Me.Columns.Add("PledgeID", GetType(Integer))
            Me.Columns.Add("ProfileID", GetType(Integer))
            Me.Columns.Add("StartDate", GetType(Date))
            Me.Columns.Add("EndDate", GetType(Date))
            Me.Columns.Add("PledgeLevel", GetType(String))
            Me.Columns.Add("AssignedTo", GetType(String))
            ' PledgeTotal and PledgeYears are Double, so a fractional value such as 2.5 years is
            ' kept as given rather than rounded.
            Me.Columns.Add("PledgeTotal", GetType(Double))
            Me.Columns.Add("PledgeYears", GetType(Double))
            Me.Columns.Add("Notes", GetType(String))
            Me.Columns.Add("ItemNum", GetType(Integer))
            Me.Columns.Add("BillingCycle", GetType(String))
            Me.Columns.Add("Custom1", GetType(String))
            Me.Columns.Add("Custom2", GetType(String))
            Me.Columns.Add("Custom3", GetType(String))
            Me.Columns.Add("Custom4", GetType(String))
            Me.Columns.Add("Custom5", GetType(String))
        End Sub

        ''' <summary>
        ''' Each column accessor looks the column up by name on every call instead of caching it.
        ''' The string must match the constructor's, or the lookup returns Nothing and every row
        ''' property that uses it fails.
        ''' </summary>
        Public ReadOnly Property ASFColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ASF")
            End Get
        End Property

        Public ReadOnly Property UserNameColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("UserName")
            End Get
        End Property

        Public ReadOnly Property ItemNameColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ItemName")
            End Get
        End Property

        Public ReadOnly Property PledgeIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("PledgeID")
            End Get
        End Property

        Public ReadOnly Property ProfileIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ProfileID")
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

        Public ReadOnly Property PledgeLevelColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("PledgeLevel")
            End Get
        End Property

        Public ReadOnly Property AssignedToColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("AssignedTo")
            End Get
        End Property

        Public ReadOnly Property PledgeTotalColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("PledgeTotal")
            End Get
        End Property

        Public ReadOnly Property PledgeYearsColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("PledgeYears")
            End Get
        End Property

        Public ReadOnly Property NotesColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Notes")
            End Get
        End Property

        Public ReadOnly Property ItemNumColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ItemNum")
            End Get
        End Property

        Public ReadOnly Property BillingCycleColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("BillingCycle")
            End Get
        End Property

        Public ReadOnly Property Custom1Column() As System.Data.DataColumn
            Get
                Return Me.Columns("Custom1")
            End Get
        End Property

        Public ReadOnly Property Custom2Column() As System.Data.DataColumn
            Get
                Return Me.Columns("Custom2")
            End Get
        End Property

        Public ReadOnly Property Custom3Column() As System.Data.DataColumn
            Get
                Return Me.Columns("Custom3")
            End Get
        End Property

        Public ReadOnly Property Custom4Column() As System.Data.DataColumn
            Get
                Return Me.Columns("Custom4")
            End Get
        End Property

        Public ReadOnly Property Custom5Column() As System.Data.DataColumn
            Get
                Return Me.Columns("Custom5")
            End Get
        End Property

        ''' <summary>
        ''' Mirrors Rows.Count, which also counts rows marked Deleted until their changes are
        ''' accepted, so it is not necessarily the number of live pledges.
        ''' </summary>
        <System.ComponentModel.Browsable(False)>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' The cast holds because NewRowFromBuilder creates each row as a PledgeRow. An index
        ''' outside 0 to Count - 1 makes Rows(index) throw.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As PledgeRow
            Get
                Return CType(Me.Rows(index), PledgeRow)
            End Get
        End Property

        ''' <summary>
        ''' Typed counterparts of the base row events, raised by the overrides below after the base
        ''' table's own events.
        ''' </summary>
        Public Event PledgeRowChanging As PledgeRowChangeEventHandler
        Public Event PledgeRowChanged As PledgeRowChangeEventHandler
        Public Event PledgeRowDeleting As PledgeRowChangeEventHandler
        Public Event PledgeRowDeleted As PledgeRowChangeEventHandler

        ''' <summary>
        ''' Expects a row made by NewPledgeRow. The row collection rejects a row that already
        ''' belongs to a table, this one or another.
        ''' </summary>
        Public Overloads Sub AddPledgeRow(ByVal row As PledgeRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Creates and attaches a row in one call. Integer, Date and Double parameters are value
        ''' types, so this overload cannot leave those columns null. To get nulls, call the matching
        ''' SetXxxNull methods afterwards, or build the row with NewPledgeRow and set only the
        ''' wanted columns.
        ''' </summary>
        Public Overloads Function AddPledgeRow(ByVal ASF As String, ByVal UserName As String, ByVal ItemName As String, ByVal PledgeID As Integer, ByVal ProfileID As Integer, ByVal StartDate As Date, ByVal EndDate As Date, ByVal PledgeLevel As String, ByVal AssignedTo As String, ByVal PledgeTotal As Double, ByVal PledgeYears As Double, ByVal Notes As String, ByVal ItemNum As Integer, ByVal BillingCycle As String, ByVal Custom1 As String, ByVal Custom2 As String, ByVal Custom3 As String, ByVal Custom4 As String, ByVal Custom5 As String) As PledgeRow
            Dim row As PledgeRow = CType(Me.NewRow, PledgeRow)
            ' The array must follow the constructor's column order. For example, a PledgeTotal of
            ' 500.0 sits at index 9 and lands in PledgeTotal only because that column was added
            ' tenth.
            row.ItemArray = New Object() {ASF, UserName, ItemName, PledgeID, ProfileID, StartDate, EndDate, PledgeLevel, AssignedTo, PledgeTotal, PledgeYears, Notes, ItemNum, BillingCycle, Custom1, Custom2, Custom3, Custom4, Custom5}
            ' Attaching the row raises RowChanging and RowChanged with Action Add, which reach
            ' typed handlers as PledgeRowChanging and PledgeRowChanged.
            Me.Rows.Add(row)
            Return row
        End Function

        ''' <summary>
        ''' Returns a detached row with every column DBNull. It is not in Rows and not counted by
        ''' Count until it is passed to AddPledgeRow.
        ''' </summary>
        Public Function NewPledgeRow() As PledgeRow
            Return CType(Me.NewRow, PledgeRow)
        End Function

        ''' <summary>
        ''' Takes the row out of the collection outright instead of marking it Deleted, so a later
        ''' adapter update has no row from which to issue a delete. Use the row's Delete method when
        ''' the stored pledge itself must go.
        ''' </summary>
        Public Sub RemovePledgeRow(ByVal row As PledgeRow)
            Me.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' Enumerates Rows directly. Each item is a PledgeRow, so For Each can declare its loop
        ''' variable as PledgeRow.
        ''' </summary>
        Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator()
        End Function

        ''' <summary>
        ''' The base table calls this when it clones or copies itself, which keeps the new table
        ''' typed as PledgeDataTable.
        ''' </summary>
        Protected Overrides Function CreateInstance() As System.Data.DataTable
            Return New PledgeDataTable()
        End Function

        ''' <summary>
        ''' Rows the table creates, including those from NewRow, come through here. This is what
        ''' makes the casts in Item, NewPledgeRow and AddPledgeRow valid.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New PledgeRow(builder)
        End Function

        ''' <summary>
        ''' Tells the base table which row type to use when it builds row arrays, such as the result
        ''' of Select, so those arrays can be cast to PledgeRow().
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(PledgeRow)
        End Function

        ''' <summary>
        ''' The base handler runs first, so untyped RowChanged subscribers are notified before typed
        ''' PledgeRowChanged subscribers.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent PledgeRowChanged(Me, New PledgeRowChangeEvent(CType(e.Row, PledgeRow), e.Action))
        End Sub

        ''' <summary>
        ''' Raised before a change is applied. An exception thrown by a PledgeRowChanging handler
        ''' propagates to the code that made the change.
        ''' </summary>
        Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent PledgeRowChanging(Me, New PledgeRowChangeEvent(CType(e.Row, PledgeRow), e.Action))
        End Sub

        ''' <summary>
        ''' Raised after the row is marked Deleted. Reading its current values then throws, so
        ''' handlers can rely only on the row reference and its original version.
        ''' </summary>
        Protected Overrides Sub OnRowDeleted(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent PledgeRowDeleted(Me, New PledgeRowChangeEvent(CType(e.Row, PledgeRow), e.Action))
        End Sub

        ''' <summary>
        ''' Raised while the row still holds its current values, so this is the last event in which
        ''' a handler can read them normally.
        ''' </summary>
        Protected Overrides Sub OnRowDeleting(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent PledgeRowDeleting(Me, New PledgeRowChangeEvent(CType(e.Row, PledgeRow), e.Action))
        End Sub
    End Class

    Partial Public Class PledgeRow
        Inherits System.Data.DataRow

        ''' <summary>
        ''' Owner table cached once at construction, so each property reaches its column without
        ''' casting Me.Table again.
        ''' </summary>
        Private tablePledge As PledgeDataTable

        ''' <summary>
        ''' Friend, so outside code cannot create rows directly and must go through the table. The
        ''' base constructor has already attached the row to the table that builds it, so the cast
        ''' here yields that table.
        ''' </summary>
        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablePledge = CType(Me.Table, PledgeDataTable)
        End Sub

        ''' <summary>
        ''' The getter casts the stored value, and CType of DBNull to String throws
        ''' InvalidCastException, so call IsASFNull first whenever the column may be empty.
        ''' </summary>
        Public Property ASF() As String
            Get
                Return CType(Me(Me.tablePledge.ASFColumn), String)
            End Get
            Set(ByVal value As String)
                ' On an attached row outside BeginEdit, each assignment raises the row changing
                ' and changed events immediately, with Action Change.
                Me(Me.tablePledge.ASFColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Each IsXxxNull method is the guard for the getter of the same name; this one checks the
        ''' ASF column.
        ''' </summary>
        Public Function IsASFNull() As Boolean
            Return Me.IsNull(Me.tablePledge.ASFColumn)
        End Function

        ''' <summary>
        ''' Stores DBNull rather than an empty string, so IsASFNull returns True afterwards and the
        ''' ASF getter throws.
        ''' </summary>
        Public Sub SetASFNull()
            Me(Me.tablePledge.ASFColumn) = System.Convert.DBNull
        End Sub

        Public Property UserName() As String
            Get
                Return CType(Me(Me.tablePledge.UserNameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tablePledge.UserNameColumn) = value
            End Set
        End Property

        Public Function IsUserNameNull() As Boolean
            Return Me.IsNull(Me.tablePledge.UserNameColumn)
        End Function

        Public Sub SetUserNameNull()
            Me(Me.tablePledge.UserNameColumn) = System.Convert.DBNull
        End Sub

        Public Property ItemName() As String
            Get
                Return CType(Me(Me.tablePledge.ItemNameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tablePledge.ItemNameColumn) = value
            End Set
        End Property

        Public Function IsItemNameNull() As Boolean
            Return Me.IsNull(Me.tablePledge.ItemNameColumn)
        End Function

        Public Sub SetItemNameNull()
            Me(Me.tablePledge.ItemNameColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' CType of DBNull to Integer throws, so a row whose PledgeID was never set or was loaded
        ''' as null can only be detected through IsPledgeIDNull.
        ''' </summary>
        Public Property PledgeID() As Integer
            Get
                Return CType(Me(Me.tablePledge.PledgeIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tablePledge.PledgeIDColumn) = value
            End Set
        End Property

        Public Function IsPledgeIDNull() As Boolean
            Return Me.IsNull(Me.tablePledge.PledgeIDColumn)
        End Function

        Public Sub SetPledgeIDNull()
            Me(Me.tablePledge.PledgeIDColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' ProfileID is a plain Integer here. Nothing in this set relates it to another table, so
        ''' any value is accepted.
        ''' </summary>
        Public Property ProfileID() As Integer
            Get
                Return CType(Me(Me.tablePledge.ProfileIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tablePledge.ProfileIDColumn) = value
            End Set
        End Property

        Public Function IsProfileIDNull() As Boolean
            Return Me.IsNull(Me.tablePledge.ProfileIDColumn)
        End Function

        Public Sub SetProfileIDNull()
            Me(Me.tablePledge.ProfileIDColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' A null StartDate throws from this getter rather than yielding a default date, so check
        ''' IsStartDateNull first.
        ''' </summary>
        Public Property StartDate() As Date
            Get
                Return CType(Me(Me.tablePledge.StartDateColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tablePledge.StartDateColumn) = value
            End Set
        End Property

        Public Function IsStartDateNull() As Boolean
            Return Me.IsNull(Me.tablePledge.StartDateColumn)
        End Function

        Public Sub SetStartDateNull()
            Me(Me.tablePledge.StartDateColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Nothing here compares EndDate with StartDate, so an EndDate earlier than StartDate is
        ''' stored as given.
        ''' </summary>
        Public Property EndDate() As Date
            Get
                Return CType(Me(Me.tablePledge.EndDateColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tablePledge.EndDateColumn) = value
            End Set
        End Property

        Public Function IsEndDateNull() As Boolean
            Return Me.IsNull(Me.tablePledge.EndDateColumn)
        End Function

        Public Sub SetEndDateNull()
            Me(Me.tablePledge.EndDateColumn) = System.Convert.DBNull
        End Sub

        Public Property PledgeLevel() As String
            Get
                Return CType(Me(Me.tablePledge.PledgeLevelColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tablePledge.PledgeLevelColumn) = value
            End Set
        End Property

        Public Function IsPledgeLevelNull() As Boolean
            Return Me.IsNull(Me.tablePledge.PledgeLevelColumn)
        End Function

        Public Sub SetPledgeLevelNull()
            Me(Me.tablePledge.PledgeLevelColumn) = System.Convert.DBNull
        End Sub

        Public Property AssignedTo() As String
            Get
                Return CType(Me(Me.tablePledge.AssignedToColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tablePledge.AssignedToColumn) = value
            End Set
        End Property

        Public Function IsAssignedToNull() As Boolean
            Return Me.IsNull(Me.tablePledge.AssignedToColumn)
        End Function

        Public Sub SetAssignedToNull()
            Me(Me.tablePledge.AssignedToColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' PledgeTotal and PledgeYears are stored independently. For example, a total of 1200 over
        ''' 3 years is kept as 1200 and 3; no per-year figure is derived in this class.
        ''' </summary>
        Public Property PledgeTotal() As Double
            Get
                Return CType(Me(Me.tablePledge.PledgeTotalColumn), Double)
            End Get
            Set(ByVal value As Double)
                Me(Me.tablePledge.PledgeTotalColumn) = value
            End Set
        End Property

        Public Function IsPledgeTotalNull() As Boolean
            Return Me.IsNull(Me.tablePledge.PledgeTotalColumn)
        End Function

        Public Sub SetPledgeTotalNull()
            Me(Me.tablePledge.PledgeTotalColumn) = System.Convert.DBNull
        End Sub

        Public Property PledgeYears() As Double
            Get
                Return CType(Me(Me.tablePledge.PledgeYearsColumn), Double)
            End Get
            Set(ByVal value As Double)
                Me(Me.tablePledge.PledgeYearsColumn) = value
            End Set
        End Property

        Public Function IsPledgeYearsNull() As Boolean
            Return Me.IsNull(Me.tablePledge.PledgeYearsColumn)
        End Function

        Public Sub SetPledgeYearsNull()
            Me(Me.tablePledge.PledgeYearsColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' No MaxLength is set on the Notes column, so long text is held in memory without
        ''' truncation.
        ''' </summary>
        Public Property Notes() As String
            Get
                Return CType(Me(Me.tablePledge.NotesColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tablePledge.NotesColumn) = value
            End Set
        End Property

        Public Function IsNotesNull() As Boolean
            Return Me.IsNull(Me.tablePledge.NotesColumn)
        End Function

        Public Sub SetNotesNull()
            Me(Me.tablePledge.NotesColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' ItemNum and ItemName are separate columns with no relation between them in this set, so
        ''' changing one leaves the other untouched.
        ''' </summary>
        Public Property ItemNum() As Integer
            Get
                Return CType(Me(Me.tablePledge.ItemNumColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tablePledge.ItemNumColumn) = value
            End Set
        End Property

        Public Function IsItemNumNull() As Boolean
            Return Me.IsNull(Me.tablePledge.ItemNumColumn)
        End Function

        Public Sub SetItemNumNull()
            Me(Me.tablePledge.ItemNumColumn) = System.Convert.DBNull
        End Sub

        Public Property BillingCycle() As String
            Get
                Return CType(Me(Me.tablePledge.BillingCycleColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tablePledge.BillingCycleColumn) = value
            End Set
        End Property

        Public Function IsBillingCycleNull() As Boolean
            Return Me.IsNull(Me.tablePledge.BillingCycleColumn)
        End Function

        Public Sub SetBillingCycleNull()
            Me(Me.tablePledge.BillingCycleColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Custom1 through Custom5 are identical String columns. Their meaning comes from whoever
        ''' fills them, not from this class.
        ''' </summary>
        Public Property Custom1() As String
            Get
                Return CType(Me(Me.tablePledge.Custom1Column), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tablePledge.Custom1Column) = value
            End Set
        End Property

        Public Function IsCustom1Null() As Boolean
            Return Me.IsNull(Me.tablePledge.Custom1Column)
        End Function

        Public Sub SetCustom1Null()
            Me(Me.tablePledge.Custom1Column) = System.Convert.DBNull
        End Sub

        Public Property Custom2() As String
            Get
                Return CType(Me(Me.tablePledge.Custom2Column), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tablePledge.Custom2Column) = value
            End Set
        End Property

        Public Function IsCustom2Null() As Boolean
            Return Me.IsNull(Me.tablePledge.Custom2Column)
        End Function

        Public Sub SetCustom2Null()
            Me(Me.tablePledge.Custom2Column) = System.Convert.DBNull
        End Sub

        Public Property Custom3() As String
            Get
                Return CType(Me(Me.tablePledge.Custom3Column), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tablePledge.Custom3Column) = value
            End Set
        End Property

        Public Function IsCustom3Null() As Boolean
            Return Me.IsNull(Me.tablePledge.Custom3Column)
        End Function

        Public Sub SetCustom3Null()
            Me(Me.tablePledge.Custom3Column) = System.Convert.DBNull
        End Sub

        Public Property Custom4() As String
            Get
                Return CType(Me(Me.tablePledge.Custom4Column), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tablePledge.Custom4Column) = value
            End Set
        End Property

        Public Function IsCustom4Null() As Boolean
            Return Me.IsNull(Me.tablePledge.Custom4Column)
        End Function

        Public Sub SetCustom4Null()
            Me(Me.tablePledge.Custom4Column) = System.Convert.DBNull
        End Sub

        Public Property Custom5() As String
            Get
                Return CType(Me(Me.tablePledge.Custom5Column), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tablePledge.Custom5Column) = value
            End Set
        End Property

        Public Function IsCustom5Null() As Boolean
            Return Me.IsNull(Me.tablePledge.Custom5Column)
        End Function

        Public Sub SetCustom5Null()
            Me(Me.tablePledge.Custom5Column) = System.Convert.DBNull
        End Sub
    End Class

    ''' <summary>
    ''' Event data for the typed row events. The row and action are fixed at construction and
    ''' exposed read-only.
    ''' </summary>
    Public Class PledgeRowChangeEvent
        Inherits System.EventArgs

        Private eventRow As PledgeRow
        Private eventAction As System.Data.DataRowAction

        Public Sub New(ByVal row As PledgeRow, ByVal action As System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As PledgeRow
            Get
                Return Me.eventRow
            End Get
        End Property

        ''' <summary>
        ''' The base row event's action, such as Add, Change, Delete, Commit or Rollback, so one
        ''' handler can tell the kinds of change apart.
        ''' </summary>
        Public ReadOnly Property Action() As System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
