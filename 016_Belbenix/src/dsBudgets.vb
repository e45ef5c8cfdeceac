''' <summary>
''' Typed DataSet dsBudgets: Budget.
''' Tables and columns are those that frmBudget select and read (designer TableMappings, SELECT text,
''' typed row members); the column types follow the adapters' SqlParameters.
''' </summary>
<System.Serializable(), System.ComponentModel.DesignerCategoryAttribute("code"), System.ComponentModel.ToolboxItem(True), System.Xml.Serialization.XmlRootAttribute("dsBudgets")>
Partial Public Class dsBudgets
    Inherits System.Data.DataSet

    ''' <summary>
    ''' Holds the one Budget table; Clone relies on InitVars to point this field at the clone's own
    ''' table again.
    ''' </summary>
    Private tableBudget As BudgetDataTable

    Public Sub New()
        MyBase.New()
        ' The set name and namespace are used as the XML root element and namespace when the set
        ' is serialized, and they match the class attribute.
        Me.DataSetName = "dsBudgets"
        Me.Namespace = "http://www.tempuri.org/dsBudgets.xsd"
        ' Each new dsBudgets therefore starts with one empty Budget table carrying the full column
        ' schema.
        Me.tableBudget = New BudgetDataTable()
        MyBase.Tables.Add(Me.tableBudget)
    End Sub

    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property Budget() As BudgetDataTable
        Get
            Return Me.tableBudget
        End Get
    End Property

    ''' <summary>
    ''' The base clone rebuilds the tables from their schema, without rows, through CreateInstance.
    ''' Without InitVars, the Budget property could return the table the constructor made rather
    ''' than the one in the clone's Tables.
    ''' </summary>
    Public Overrides Function Clone() As System.Data.DataSet
        Dim cln As dsBudgets = CType(MyBase.Clone, dsBudgets)
        cln.InitVars()
        Return cln
    End Function

    ''' <summary>
    ''' Lookup is by the name "Budget", the name passed to the table's base constructor; a missing
    ''' table leaves the field Nothing.
    ''' </summary>
    Friend Sub InitVars()
        Me.tableBudget = CType(MyBase.Tables("Budget"), BudgetDataTable)
    End Sub

    Public Delegate Sub BudgetRowChangeEventHandler(ByVal sender As Object, ByVal e As BudgetRowChangeEvent)

    <System.Serializable()>
    Partial Public Class BudgetDataTable
        Inherits System.Data.DataTable
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Column order defines ItemArray positions 0 to 17, from BudgetID at 0 to BudgetTypeName
        ''' at 17. Inserting or moving a column here shifts every later position used by
        ''' AddBudgetRow.
        ''' </summary>
        Public Sub New()
            MyBase.New("Budget")
            ' BudgetID, BudgetTypeID, UserNum, ItemNum and ProfileID are all Integer columns, each
            ' sitting next to a String name column such as UserName or ProfileName.
            Me.Columns.Add("BudgetID", GetType(Integer))
            Me.Columns.Add("BudgetTypeID", GetType(Integer))
            Me.Columns.Add("Descr", GetType(String))
            Me.Columns.Add("UserNum", GetType(Integer))
            Me.Columns.Add("UserName", GetType(String))
            Me.Columns.Add("ItemNum", GetType(Integer))
            Me.Columns.Add("ItemName", GetType(String))
            Me.Columns.Add("ProfileID", GetType(Integer))
            Me.Columns.Add("ProfileName", GetType(String))
            ' Month and Year are kept as separate Integer columns rather than one Date value.
            Me.Columns.Add("Month", GetType(Integer))
            Me.Columns.Add("Year", GetType(Integer))
            ' Quota and Actual are Decimal, while Target between them is String, so Target holds
            ' text and not a number to compare with Actual.
            Me.Columns.Add("Quota", GetType(Decimal))
            Me.Columns.Add("Target", GetType(String))
            Me.Columns.Add("Actual", GetType(Decimal))
            ' DateCreated and DateChanged are Date columns and ChangedBy is String; the table
            ' itself fills none of them in.
            Me.Columns.Add("DateCreated", GetType(Date))
            Me.Columns.Add("DateChanged", GetType(Date))
            Me.Columns.Add("ChangedBy", GetType(String))
            Me.Columns.Add("BudgetTypeName", GetType(String))
        End Sub

        ''' <summary>
        ''' Like the other column properties, this one finds its column by name on each call;
        ''' renaming the column in the constructor without changing this string makes the lookup
        ''' return Nothing.
        ''' </summary>
        Public ReadOnly Property BudgetIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("BudgetID")
            End Get
        End Property

        Public ReadOnly Property BudgetTypeIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("BudgetTypeID")
            End Get
        End Property

        Public ReadOnly Property DescrColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Descr")
            End Get
        End Property

        Public ReadOnly Property UserNumColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("UserNum")
            End Get
        End Property

        Public ReadOnly Property UserNameColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("UserName")
            End Get
        End Property

        Public ReadOnly Property ItemNumColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ItemNum")
            End Get
        End Property

        Public ReadOnly Property ItemNameColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ItemName")
            End Get
        End Property

        Public ReadOnly Property ProfileIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ProfileID")
            End Get
        End Property

        Public ReadOnly Property ProfileNameColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ProfileName")
            End Get
        End Property

        Public ReadOnly Property MonthColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Month")
            End Get
        End Property

        Public ReadOnly Property YearColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Year")
            End Get
        End Property

        ''' <summary>
        ''' Quota and Actual are read through these Decimal columns by the row properties below.
        ''' </summary>
        Public ReadOnly Property QuotaColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Quota")
            End Get
        End Property

        ''' <summary>
        ''' Target is a String column, so assigning a number to the Target property means converting
        ''' it to text first.
        ''' </summary>
        Public ReadOnly Property TargetColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Target")
            End Get
        End Property

        Public ReadOnly Property ActualColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Actual")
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

        Public ReadOnly Property ChangedByColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ChangedBy")
            End Get
        End Property

        ''' <summary>
        ''' BudgetTypeName is the last column, position 17 in ItemArray.
        ''' </summary>
        Public ReadOnly Property BudgetTypeNameColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("BudgetTypeName")
            End Get
        End Property

        ''' <summary>
        ''' Count mirrors Rows.Count and is hidden from property grids.
        ''' </summary>
        <System.ComponentModel.Browsable(False)>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' The cast to BudgetRow holds because this table's NewRowFromBuilder creates only
        ''' BudgetRow; an out-of-range index throws from Rows.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As BudgetRow
            Get
                Return CType(Me.Rows(index), BudgetRow)
            End Get
        End Property

        Public Event BudgetRowChanging As BudgetRowChangeEventHandler
        Public Event BudgetRowChanged As BudgetRowChangeEventHandler
        Public Event BudgetRowDeleting As BudgetRowChangeEventHandler
        Public Event BudgetRowDeleted As BudgetRowChangeEventHandler

        ''' <summary>
        ''' Pass a row from NewBudgetRow on this table; a row that already belongs to a table is
        ''' rejected.
        ''' </summary>
        Public Overloads Sub AddBudgetRow(ByVal row As BudgetRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' All eighteen parameters are required and the numeric and date ones cannot be Nothing, so
        ''' this overload never stores DBNull in those columns. For a row with missing values, use
        ''' NewBudgetRow, the SetXxxNull methods and then the other AddBudgetRow.
        ''' </summary>
        Public Overloads Function AddBudgetRow(ByVal BudgetID As Integer, ByVal BudgetTypeID As Integer, ByVal Descr As String, ByVal UserNum As Integer, ByVal UserName As String, ByVal ItemNum As Integer, ByVal ItemName As String, ByVal ProfileID As Integer, ByVal ProfileName As String, ByVal Month As Integer, ByVal Year As Integer, ByVal Quota As Decimal, ByVal Target As String, ByVal Actual As Decimal, ByVal DateCreated As Date, ByVal DateChanged As Date, ByVal ChangedBy As String, ByVal BudgetTypeName As String) As BudgetRow
            Dim row As BudgetRow = CType(Me.NewRow, BudgetRow)
            ' Positions follow the constructor: the twelfth argument, Quota, lands at index 11 and
            ' the fourteenth, Actual, at index 13. Swapping two String arguments such as Target
            ' and ChangedBy would not fail; each would be stored in the other's column.
            row.ItemArray = New Object() {BudgetID, BudgetTypeID, Descr, UserNum, UserName, ItemNum, ItemName, ProfileID, ProfileName, Month, Year, Quota, Target, Actual, DateCreated, DateChanged, ChangedBy, BudgetTypeName}
            ' Adding raises BudgetRowChanging and then BudgetRowChanged with action Add; a handler
            ' that throws during Changing stops the add.
            Me.Rows.Add(row)
            Return row
        End Function

        ''' <summary>
        ''' The returned row is detached and holds DBNull in every column until values are set and
        ''' it is added.
        ''' </summary>
        Public Function NewBudgetRow() As BudgetRow
            Return CType(Me.NewRow, BudgetRow)
        End Function

        ''' <summary>
        ''' The row is removed outright rather than marked Deleted, so GetChanges will not report it
        ''' and an adapter will not delete it from the database.
        ''' </summary>
        Public Sub RemoveBudgetRow(ByVal row As BudgetRow)
            Me.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' Yields each row as Object; callers cast to BudgetRow.
        ''' </summary>
        Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator()
        End Function

        ''' <summary>
        ''' Used when the table is cloned or copied, which keeps the clone in dsBudgets.Clone typed.
        ''' </summary>
        Protected Overrides Function CreateInstance() As System.Data.DataTable
            Return New BudgetDataTable()
        End Function

        ''' <summary>
        ''' This is the single place where rows of this table are constructed, so every row in Rows
        ''' is a BudgetRow.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New BudgetRow(builder)
        End Function

        ''' <summary>
        ''' Lets arrays of rows produced by the table, such as Select results, be created as
        ''' BudgetRow arrays.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(BudgetRow)
        End Function

        ''' <summary>
        ''' Runs after any row change, including actions such as Commit when changes are accepted;
        ''' the base call notifies plain RowChanged handlers before the typed event is raised.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent BudgetRowChanged(Me, New BudgetRowChangeEvent(CType(e.Row, BudgetRow), e.Action))
        End Sub

        ''' <summary>
        ''' The typed Changing event fires before the value is stored; an exception from a handler
        ''' aborts the change.
        ''' </summary>
        Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent BudgetRowChanging(Me, New BudgetRowChangeEvent(CType(e.Row, BudgetRow), e.Action))
        End Sub

        ''' <summary>
        ''' By the time this fires, the row's state is Deleted, and reading its current values
        ''' throws; handlers should use Action and the row reference only.
        ''' </summary>
        Protected Overrides Sub OnRowDeleted(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent BudgetRowDeleted(Me, New BudgetRowChangeEvent(CType(e.Row, BudgetRow), e.Action))
        End Sub

        ''' <summary>
        ''' A handler that throws from BudgetRowDeleting stops the delete or remove.
        ''' </summary>
        Protected Overrides Sub OnRowDeleting(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent BudgetRowDeleting(Me, New BudgetRowChangeEvent(CType(e.Row, BudgetRow), e.Action))
        End Sub
    End Class

    Partial Public Class BudgetRow
        Inherits System.Data.DataRow

        Private tableBudget As BudgetDataTable

        ''' <summary>
        ''' The row gets its table from the builder, so the cached tableBudget is the owning
        ''' BudgetDataTable for all the column lookups below.
        ''' </summary>
        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableBudget = CType(Me.Table, BudgetDataTable)
        End Sub

        Public Property BudgetID() As Integer
            Get
                ' A BudgetID cell that holds DBNull makes this cast throw; IsBudgetIDNull tells
                ' the caller whether it is safe to read.
                Return CType(Me(Me.tableBudget.BudgetIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableBudget.BudgetIDColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Each IsXxxNull method checks for DBNull in one column; call it before the matching
        ''' getter whenever that column may be empty.
        ''' </summary>
        Public Function IsBudgetIDNull() As Boolean
            Return Me.IsNull(Me.tableBudget.BudgetIDColumn)
        End Function

        ''' <summary>
        ''' Writing DBNull counts as a change, so it raises the Changing and Changed events like any
        ''' setter.
        ''' </summary>
        Public Sub SetBudgetIDNull()
            Me(Me.tableBudget.BudgetIDColumn) = System.Convert.DBNull
        End Sub

        Public Property BudgetTypeID() As Integer
            Get
                Return CType(Me(Me.tableBudget.BudgetTypeIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableBudget.BudgetTypeIDColumn) = value
            End Set
        End Property

        Public Function IsBudgetTypeIDNull() As Boolean
            Return Me.IsNull(Me.tableBudget.BudgetTypeIDColumn)
        End Function

        Public Sub SetBudgetTypeIDNull()
            Me(Me.tableBudget.BudgetTypeIDColumn) = System.Convert.DBNull
        End Sub

        Public Property Descr() As String
            Get
                ' Descr is a String column, but its getter still throws on DBNull rather than
                ' returning Nothing.
                Return CType(Me(Me.tableBudget.DescrColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableBudget.DescrColumn) = value
            End Set
        End Property

        Public Function IsDescrNull() As Boolean
            Return Me.IsNull(Me.tableBudget.DescrColumn)
        End Function

        Public Sub SetDescrNull()
            Me(Me.tableBudget.DescrColumn) = System.Convert.DBNull
        End Sub

        Public Property UserNum() As Integer
            Get
                ' UserNum is stored in this table alongside UserName; nothing here ties either to
                ' the Users table of dsBudgetUsers.
                Return CType(Me(Me.tableBudget.UserNumColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableBudget.UserNumColumn) = value
            End Set
        End Property

        Public Function IsUserNumNull() As Boolean
            Return Me.IsNull(Me.tableBudget.UserNumColumn)
        End Function

        Public Sub SetUserNumNull()
            Me(Me.tableBudget.UserNumColumn) = System.Convert.DBNull
        End Sub

        Public Property UserName() As String
            Get
                Return CType(Me(Me.tableBudget.UserNameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableBudget.UserNameColumn) = value
            End Set
        End Property

        Public Function IsUserNameNull() As Boolean
            Return Me.IsNull(Me.tableBudget.UserNameColumn)
        End Function

        Public Sub SetUserNameNull()
            Me(Me.tableBudget.UserNameColumn) = System.Convert.DBNull
        End Sub

        Public Property ItemNum() As Integer
            Get
                ' ItemNum follows the same rule as the other Integer columns: DBNull makes this
                ' getter throw.
                Return CType(Me(Me.tableBudget.ItemNumColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableBudget.ItemNumColumn) = value
            End Set
        End Property

        Public Function IsItemNumNull() As Boolean
            Return Me.IsNull(Me.tableBudget.ItemNumColumn)
        End Function

        Public Sub SetItemNumNull()
            Me(Me.tableBudget.ItemNumColumn) = System.Convert.DBNull
        End Sub

        Public Property ItemName() As String
            Get
                Return CType(Me(Me.tableBudget.ItemNameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableBudget.ItemNameColumn) = value
            End Set
        End Property

        Public Function IsItemNameNull() As Boolean
            Return Me.IsNull(Me.tableBudget.ItemNameColumn)
        End Function

        Public Sub SetItemNameNull()
            Me(Me.tableBudget.ItemNameColumn) = System.Convert.DBNull
        End Sub

        Public Property ProfileID() As Integer
            Get
                ' ProfileID is read from column position 7 in ItemArray terms.
                Return CType(Me(Me.tableBudget.ProfileIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableBudget.ProfileIDColumn) = value
            End Set
        End Property

        Public Function IsProfileIDNull() As Boolean
            Return Me.IsNull(Me.tableBudget.ProfileIDColumn)
        End Function

        Public Sub SetProfileIDNull()
            Me(Me.tableBudget.ProfileIDColumn) = System.Convert.DBNull
        End Sub

        Public Property ProfileName() As String
            Get
                Return CType(Me(Me.tableBudget.ProfileNameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableBudget.ProfileNameColumn) = value
            End Set
        End Property

        Public Function IsProfileNameNull() As Boolean
            Return Me.IsNull(Me.tableBudget.ProfileNameColumn)
        End Function

        Public Sub SetProfileNameNull()
            Me(Me.tableBudget.ProfileNameColumn) = System.Convert.DBNull
        End Sub

        Public Property Month() As Integer
            Get
                ' Month is returned exactly as stored; no range check is made here, so any Integer
                ' can be read or written.
                Return CType(Me(Me.tableBudget.MonthColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableBudget.MonthColumn) = value
            End Set
        End Property

        Public Function IsMonthNull() As Boolean
            Return Me.IsNull(Me.tableBudget.MonthColumn)
        End Function

        Public Sub SetMonthNull()
            Me(Me.tableBudget.MonthColumn) = System.Convert.DBNull
        End Sub

        Public Property Year() As Integer
            Get
                Return CType(Me(Me.tableBudget.YearColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableBudget.YearColumn) = value
            End Set
        End Property

        Public Function IsYearNull() As Boolean
            Return Me.IsNull(Me.tableBudget.YearColumn)
        End Function

        Public Sub SetYearNull()
            Me(Me.tableBudget.YearColumn) = System.Convert.DBNull
        End Sub

        Public Property Quota() As Decimal
            Get
                ' Quota is read as Decimal; a DBNull cell throws, so check IsQuotaNull on rows
                ' that may lack it.
                Return CType(Me(Me.tableBudget.QuotaColumn), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableBudget.QuotaColumn) = value
            End Set
        End Property

        Public Function IsQuotaNull() As Boolean
            Return Me.IsNull(Me.tableBudget.QuotaColumn)
        End Function

        Public Sub SetQuotaNull()
            Me(Me.tableBudget.QuotaColumn) = System.Convert.DBNull
        End Sub

        Public Property Target() As String
            Get
                ' Target comes back as text; a caller comparing it with Quota or Actual has to
                ' convert it first.
                Return CType(Me(Me.tableBudget.TargetColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableBudget.TargetColumn) = value
            End Set
        End Property

        Public Function IsTargetNull() As Boolean
            Return Me.IsNull(Me.tableBudget.TargetColumn)
        End Function

        Public Sub SetTargetNull()
            Me(Me.tableBudget.TargetColumn) = System.Convert.DBNull
        End Sub

        Public Property Actual() As Decimal
            Get
                ' Actual shares Quota's Decimal type, so the two can be compared or subtracted
                ' directly once neither is DBNull.
                Return CType(Me(Me.tableBudget.ActualColumn), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableBudget.ActualColumn) = value
            End Set
        End Property

        Public Function IsActualNull() As Boolean
            Return Me.IsNull(Me.tableBudget.ActualColumn)
        End Function

        Public Sub SetActualNull()
            Me(Me.tableBudget.ActualColumn) = System.Convert.DBNull
        End Sub

        Public Property DateCreated() As Date
            Get
                ' A DBNull DateCreated cannot become a Date, so this getter throws; the Date type
                ' has no null of its own.
                Return CType(Me(Me.tableBudget.DateCreatedColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableBudget.DateCreatedColumn) = value
            End Set
        End Property

        Public Function IsDateCreatedNull() As Boolean
            Return Me.IsNull(Me.tableBudget.DateCreatedColumn)
        End Function

        Public Sub SetDateCreatedNull()
            Me(Me.tableBudget.DateCreatedColumn) = System.Convert.DBNull
        End Sub

        Public Property DateChanged() As Date
            Get
                ' Nothing here updates DateChanged when other columns change; it holds only what
                ' was last assigned or loaded.
                Return CType(Me(Me.tableBudget.DateChangedColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableBudget.DateChangedColumn) = value
            End Set
        End Property

        Public Function IsDateChangedNull() As Boolean
            Return Me.IsNull(Me.tableBudget.DateChangedColumn)
        End Function

        Public Sub SetDateChangedNull()
            Me(Me.tableBudget.DateChangedColumn) = System.Convert.DBNull
        End Sub

        Public Property ChangedBy() As String
            Get
                ' ChangedBy is plain text and is not filled in automatically by any setter.
                Return CType(Me(Me.tableBudget.ChangedByColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableBudget.ChangedByColumn) = value
            End Set
        End Property

        Public Function IsChangedByNull() As Boolean
            Return Me.IsNull(Me.tableBudget.ChangedByColumn)
        End Function

        Public Sub SetChangedByNull()
            Me(Me.tableBudget.ChangedByColumn) = System.Convert.DBNull
        End Sub

        Public Property BudgetTypeName() As String
            Get
                ' BudgetTypeName is stored independently of BudgetTypeID; the row does not keep
                ' the two consistent.
                Return CType(Me(Me.tableBudget.BudgetTypeNameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableBudget.BudgetTypeNameColumn) = value
            End Set
        End Property

        Public Function IsBudgetTypeNameNull() As Boolean
            Return Me.IsNull(Me.tableBudget.BudgetTypeNameColumn)
        End Function

        Public Sub SetBudgetTypeNameNull()
            Me(Me.tableBudget.BudgetTypeNameColumn) = System.Convert.DBNull
        End Sub
    End Class

    ''' <summary>
    ''' Carries the BudgetRow and the DataRowAction for each typed Budget event, built fresh for
    ''' each notification.
    ''' </summary>
    Public Class BudgetRowChangeEvent
        Inherits System.EventArgs

        Private eventRow As BudgetRow
        Private eventAction As System.Data.DataRowAction

        ''' <summary>
        ''' The row and action are stored as given, and the read-only properties below expose them
        ''' to handlers.
        ''' </summary>
        Public Sub New(ByVal row As BudgetRow, ByVal action As System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As BudgetRow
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
