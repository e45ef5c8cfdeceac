''' <summary>
''' Typed DataSet dsARC: AutoRevCalc.
''' Tables and columns are those that IG_ARC, frmARCMain select and read (designer TableMappings, SELECT text,
''' typed row members); the column types follow the adapters' SqlParameters.
''' </summary>
<System.Serializable(), System.ComponentModel.DesignerCategoryAttribute("code"), System.ComponentModel.ToolboxItem(True), System.Xml.Serialization.XmlRootAttribute("dsARC")>
Partial Public Class dsARC
    Inherits System.Data.DataSet

    ''' <summary>
    ''' The data set's only table. Clone, through InitVars, re-points this field at the table
    ''' actually held in Tables.
    ''' </summary>
    Private tableAutoRevCalc As AutoRevCalcDataTable

    Public Sub New()
        MyBase.New()
        ' DataSetName and Namespace set the XML root name and namespace used when the set is
        ' written or read as XML.
        Me.DataSetName = "dsARC"
        Me.Namespace = "http://www.tempuri.org/dsARC.xsd"
        ' The table and its columns are built in code, not read from a schema.
        Me.tableAutoRevCalc = New AutoRevCalcDataTable()
        ' Added to Tables under the name "AutoRevCalc", the name InitVars uses to look it up.
        MyBase.Tables.Add(Me.tableAutoRevCalc)
    End Sub

    ''' <summary>
    ''' Hidden from the property grid; the designer serializes the table's content rather than the
    ''' property itself.
    ''' </summary>
    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property AutoRevCalc() As AutoRevCalcDataTable
        Get
            Return Me.tableAutoRevCalc
        End Get
    End Property

    Public Overrides Function Clone() As System.Data.DataSet
        ' Base Clone builds a fresh dsARC and copies the schema into it, so the field set by that
        ' copy's constructor may not point to the table the clone ends up with. InitVars resets
        ' the field from the clone's Tables. No rows are copied.
        Dim cln As dsARC = CType(MyBase.Clone, dsARC)
        cln.InitVars()
        Return cln
    End Function

    ''' <summary>
    ''' Looks the table up by name; if Tables has no "AutoRevCalc", the field becomes Nothing and
    ''' the AutoRevCalc property returns Nothing.
    ''' </summary>
    Friend Sub InitVars()
        Me.tableAutoRevCalc = CType(MyBase.Tables("AutoRevCalc"), AutoRevCalcDataTable)
    End Sub

    ''' <summary>
    ''' The signature of the four typed row events of AutoRevCalcDataTable.
    ''' </summary>
    Public Delegate Sub AutoRevCalcRowChangeEventHandler(ByVal sender As Object, ByVal e As AutoRevCalcRowChangeEvent)

    <System.Serializable()>
    Partial Public Class AutoRevCalcDataTable
        Inherits System.Data.DataTable
        Implements System.Collections.IEnumerable

        Public Sub New()
            ' Columns are added in a fixed order, which the ItemArray in AddAutoRevCalcRow relies
            ' on. No primary key, unique constraint or AllowDBNull = False is set, so every
            ' column, ArcID included, accepts DBNull and duplicate values.
            MyBase.New("AutoRevCalc")
            ' ArcID has no AutoIncrement, so a new row's ArcID is whatever the caller or a fill
            ' puts in it.
            Me.Columns.Add("ArcID", GetType(Integer))
            Me.Columns.Add("Descr", GetType(String))
            Me.Columns.Add("ProfileWhere", GetType(String))
            Me.Columns.Add("Formula", GetType(String))
            Me.Columns.Add("ItemNum", GetType(Integer))
            Me.Columns.Add("Inactive", GetType(Boolean))
            Me.Columns.Add("Notes", GetType(String))
            Me.Columns.Add("ChangedBy", GetType(String))
            ' DateCreated and DateChanged hold Date values; text assigned to them is converted on
            ' assignment and fails when it is not a date.
            Me.Columns.Add("DateCreated", GetType(Date))
            Me.Columns.Add("DateChanged", GetType(Date))
        End Sub

        Public ReadOnly Property ArcIDColumn() As System.Data.DataColumn
            Get
                ' Each accessor looks its column up by name on every call, so renaming a column in
                ' the constructor breaks the matching accessor and row property.
                Return Me.Columns("ArcID")
            End Get
        End Property

        Public ReadOnly Property DescrColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Descr")
            End Get
        End Property

        Public ReadOnly Property ProfileWhereColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ProfileWhere")
            End Get
        End Property

        Public ReadOnly Property FormulaColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Formula")
            End Get
        End Property

        Public ReadOnly Property ItemNumColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ItemNum")
            End Get
        End Property

        Public ReadOnly Property InactiveColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Inactive")
            End Get
        End Property

        Public ReadOnly Property NotesColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Notes")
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

        <System.ComponentModel.Browsable(False)>
        Public ReadOnly Property Count() As Integer
            Get
                ' The same as Rows.Count, which includes rows marked Deleted but not yet accepted.
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As AutoRevCalcRow
            Get
                ' Valid for 0 to Count - 1. The cast succeeds because NewRowFromBuilder makes
                ' every row an AutoRevCalcRow.
                Return CType(Me.Rows(index), AutoRevCalcRow)
            End Get
        End Property

        ''' <summary>
        ''' Raised by the On... overrides below, each after the base DataTable event for the same
        ''' step.
        ''' </summary>
        Public Event AutoRevCalcRowChanging As AutoRevCalcRowChangeEventHandler
        Public Event AutoRevCalcRowChanged As AutoRevCalcRowChangeEventHandler
        Public Event AutoRevCalcRowDeleting As AutoRevCalcRowChangeEventHandler
        Public Event AutoRevCalcRowDeleted As AutoRevCalcRowChangeEventHandler

        ''' <summary>
        ''' The row should come from this table's NewAutoRevCalcRow; Rows.Add refuses a row that
        ''' already belongs to a table.
        ''' </summary>
        Public Overloads Sub AddAutoRevCalcRow(ByVal row As AutoRevCalcRow)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddAutoRevCalcRow(ByVal ArcID As Integer, ByVal Descr As String, ByVal ProfileWhere As String, ByVal Formula As String, ByVal ItemNum As Integer, ByVal Inactive As Boolean, ByVal Notes As String, ByVal ChangedBy As String, ByVal DateCreated As Date, ByVal DateChanged As Date) As AutoRevCalcRow
            Dim row As AutoRevCalcRow = CType(Me.NewRow, AutoRevCalcRow)
            ' Values follow the column order, so (5, "Descr", ..., Date.Today, Date.Today) puts 5
            ' in ArcID. Both dates are Date parameters, so this overload can't store a NULL date.
            row.ItemArray = New Object() {ArcID, Descr, ProfileWhere, Formula, ItemNum, Inactive, Notes, ChangedBy, DateCreated, DateChanged}
            Me.Rows.Add(row)
            Return row
        End Function

        Public Function NewAutoRevCalcRow() As AutoRevCalcRow
            ' The row is detached and holds no values until the caller fills it and passes it to
            ' AddAutoRevCalcRow.
            Return CType(Me.NewRow, AutoRevCalcRow)
        End Function

        Public Sub RemoveAutoRevCalcRow(ByVal row As AutoRevCalcRow)
            ' Removes the row outright rather than marking it Deleted, so a later adapter update
            ' sends no DELETE for it.
            Me.Rows.Remove(row)
        End Sub

        Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            ' Enumerates the Rows collection, so For Each over the table yields AutoRevCalcRow
            ' objects typed as DataRow.
            Return Me.Rows.GetEnumerator()
        End Function

        Protected Overrides Function CreateInstance() As System.Data.DataTable
            ' Called by the base table when it copies or clones itself, so the copy is again an
            ' AutoRevCalcDataTable.
            Return New AutoRevCalcDataTable()
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            ' Makes every row created by NewRow, Fill or ImportRow an AutoRevCalcRow; the casts in
            ' Item, in the events and in NewAutoRevCalcRow depend on this.
            Return New AutoRevCalcRow(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            Return GetType(AutoRevCalcRow)
        End Function

        Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            ' e.Action tells which kind of change fired the event, such as Add, Change or Commit.
            RaiseEvent AutoRevCalcRowChanged(Me, New AutoRevCalcRowChangeEvent(CType(e.Row, AutoRevCalcRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent AutoRevCalcRowChanging(Me, New AutoRevCalcRowChangeEvent(CType(e.Row, AutoRevCalcRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            ' The row passed here is already in the Deleted state, so reading its typed properties
            ' (the current version) throws; handlers must read the Original version instead.
            RaiseEvent AutoRevCalcRowDeleted(Me, New AutoRevCalcRowChangeEvent(CType(e.Row, AutoRevCalcRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleting(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            ' Raised before the row is marked Deleted, while its values can still be read.
            RaiseEvent AutoRevCalcRowDeleting(Me, New AutoRevCalcRowChangeEvent(CType(e.Row, AutoRevCalcRow), e.Action))
        End Sub
    End Class

    Partial Public Class AutoRevCalcRow
        Inherits System.Data.DataRow

        Private tableAutoRevCalc As AutoRevCalcDataTable

        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' Caches the typed table so each property reaches its column without casting Table
            ' again.
            Me.tableAutoRevCalc = CType(Me.Table, AutoRevCalcDataTable)
        End Sub

        Public Property ArcID() As Integer
            Get
                ' The getter casts the stored value directly, and CType of DBNull throws
                ' InvalidCastException, so check IsArcIDNull first. The same holds for every
                ' property below.
                Return CType(Me(Me.tableAutoRevCalc.ArcIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableAutoRevCalc.ArcIDColumn) = value
            End Set
        End Property

        Public Function IsArcIDNull() As Boolean
            Return Me.IsNull(Me.tableAutoRevCalc.ArcIDColumn)
        End Function

        Public Sub SetArcIDNull()
            ' Convert.DBNull is DBNull.Value, which IsArcIDNull then reports as null.
            Me(Me.tableAutoRevCalc.ArcIDColumn) = System.Convert.DBNull
        End Sub

        Public Property Descr() As String
            Get
                ' A NULL Descr throws as well, rather than returning Nothing or "".
                Return CType(Me(Me.tableAutoRevCalc.DescrColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableAutoRevCalc.DescrColumn) = value
            End Set
        End Property

        Public Function IsDescrNull() As Boolean
            Return Me.IsNull(Me.tableAutoRevCalc.DescrColumn)
        End Function

        Public Sub SetDescrNull()
            Me(Me.tableAutoRevCalc.DescrColumn) = System.Convert.DBNull
        End Sub

        Public Property ProfileWhere() As String
            Get
                Return CType(Me(Me.tableAutoRevCalc.ProfileWhereColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableAutoRevCalc.ProfileWhereColumn) = value
            End Set
        End Property

        Public Function IsProfileWhereNull() As Boolean
            Return Me.IsNull(Me.tableAutoRevCalc.ProfileWhereColumn)
        End Function

        Public Sub SetProfileWhereNull()
            Me(Me.tableAutoRevCalc.ProfileWhereColumn) = System.Convert.DBNull
        End Sub

        Public Property Formula() As String
            Get
                Return CType(Me(Me.tableAutoRevCalc.FormulaColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableAutoRevCalc.FormulaColumn) = value
            End Set
        End Property

        Public Function IsFormulaNull() As Boolean
            Return Me.IsNull(Me.tableAutoRevCalc.FormulaColumn)
        End Function

        Public Sub SetFormulaNull()
            Me(Me.tableAutoRevCalc.FormulaColumn) = System.Convert.DBNull
        End Sub

        Public Property ItemNum() As Integer
            Get
                Return CType(Me(Me.tableAutoRevCalc.ItemNumColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableAutoRevCalc.ItemNumColumn) = value
            End Set
        End Property

        Public Function IsItemNumNull() As Boolean
            Return Me.IsNull(Me.tableAutoRevCalc.ItemNumColumn)
        End Function

        Public Sub SetItemNumNull()
            Me(Me.tableAutoRevCalc.ItemNumColumn) = System.Convert.DBNull
        End Sub

        Public Property Inactive() As Boolean
            Get
                ' Inactive has no default, so on a new row this getter throws until a value is
                ' set.
                Return CType(Me(Me.tableAutoRevCalc.InactiveColumn), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableAutoRevCalc.InactiveColumn) = value
            End Set
        End Property

        Public Function IsInactiveNull() As Boolean
            Return Me.IsNull(Me.tableAutoRevCalc.InactiveColumn)
        End Function

        Public Sub SetInactiveNull()
            Me(Me.tableAutoRevCalc.InactiveColumn) = System.Convert.DBNull
        End Sub

        Public Property Notes() As String
            Get
                Return CType(Me(Me.tableAutoRevCalc.NotesColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableAutoRevCalc.NotesColumn) = value
            End Set
        End Property

        Public Function IsNotesNull() As Boolean
            Return Me.IsNull(Me.tableAutoRevCalc.NotesColumn)
        End Function

        Public Sub SetNotesNull()
            Me(Me.tableAutoRevCalc.NotesColumn) = System.Convert.DBNull
        End Sub

        Public Property ChangedBy() As String
            Get
                Return CType(Me(Me.tableAutoRevCalc.ChangedByColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableAutoRevCalc.ChangedByColumn) = value
            End Set
        End Property

        Public Function IsChangedByNull() As Boolean
            Return Me.IsNull(Me.tableAutoRevCalc.ChangedByColumn)
        End Function

        Public Sub SetChangedByNull()
            Me(Me.tableAutoRevCalc.ChangedByColumn) = System.Convert.DBNull
        End Sub

        Public Property DateCreated() As Date
            Get
                ' A NULL date throws like the other columns, so test IsDateCreatedNull first.
                Return CType(Me(Me.tableAutoRevCalc.DateCreatedColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableAutoRevCalc.DateCreatedColumn) = value
            End Set
        End Property

        Public Function IsDateCreatedNull() As Boolean
            Return Me.IsNull(Me.tableAutoRevCalc.DateCreatedColumn)
        End Function

        Public Sub SetDateCreatedNull()
            Me(Me.tableAutoRevCalc.DateCreatedColumn) = System.Convert.DBNull
        End Sub

        Public Property DateChanged() As Date
            Get
                Return CType(Me(Me.tableAutoRevCalc.DateChangedColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableAutoRevCalc.DateChangedColumn) = value
            End Set
        End Property

        Public Function IsDateChangedNull() As Boolean
            Return Me.IsNull(Me.tableAutoRevCalc.DateChangedColumn)
        End Function

        Public Sub SetDateChangedNull()
            Me(Me.tableAutoRevCalc.DateChangedColumn) = System.Convert.DBNull
        End Sub
    End Class

    ''' <summary>
    ''' Carries the typed row and the DataRowAction of one change to the typed row event handlers.
    ''' </summary>
    Public Class AutoRevCalcRowChangeEvent
        Inherits System.EventArgs

        Private eventRow As AutoRevCalcRow
        Private eventAction As System.Data.DataRowAction

        Public Sub New(ByVal row As AutoRevCalcRow, ByVal action As System.Data.DataRowAction)
            MyBase.New()
            ' Stores a reference to the row itself, so handlers see the row as it is at the moment
            ' they read it.
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As AutoRevCalcRow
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
