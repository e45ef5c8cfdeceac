''' <summary>
''' Typed DataSet dsSurveyAnswers: SurveyAnswers.
''' Tables and columns are those that frmSurveyMain select and read (designer TableMappings, SELECT text,
''' typed row members); the column types follow the adapters' SqlParameters.
''' </summary>
<System.Serializable(), System.ComponentModel.DesignerCategoryAttribute("code"), System.ComponentModel.ToolboxItem(True), System.Xml.Serialization.XmlRootAttribute("dsSurveyAnswers")>
Partial Public Class dsSurveyAnswers
    Inherits System.Data.DataSet

    ''' <summary>
    ''' Caches the one table so the SurveyAnswers property returns it without a name lookup. The
    ''' constructor sets it, and InitVars sets it again after Clone so that on the copy it refers to
    ''' the table held in the copy's own Tables collection.
    ''' </summary>
    Private tableSurveyAnswers As SurveyAnswersDataTable

    ''' <summary>
    ''' The table gets its name "SurveyAnswers" in the SurveyAnswersDataTable constructor, and
    ''' InitVars finds the table again by that same name. If you rename the table in one place,
    ''' rename it in the other.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsSurveyAnswers"
        Me.Namespace = "http://www.tempuri.org/dsSurveyAnswers.xsd"
        Me.tableSurveyAnswers = New SurveyAnswersDataTable()
        MyBase.Tables.Add(Me.tableSurveyAnswers)
    End Sub

    ''' <summary>
    ''' Browsable False hides the table from property grids. Content visibility makes a designer
    ''' serialize the table's contents rather than replace the reference, which matters because the
    ''' field is read-only from outside and set only here and in InitVars.
    ''' </summary>
    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property SurveyAnswers() As SurveyAnswersDataTable
        Get
            Return Me.tableSurveyAnswers
        End Get
    End Property

    ''' <summary>
    ''' The base DataSet.Clone copies structure but no rows. The CType assumes the copy it returns
    ''' has this derived type, and InitVars then rebinds the cached table field on the copy.
    ''' </summary>
    Public Overrides Function Clone() As System.Data.DataSet
        Dim cln As dsSurveyAnswers = CType(MyBase.Clone, dsSurveyAnswers)
        cln.InitVars()
        Return cln
    End Function

    ''' <summary>
    ''' If no table named "SurveyAnswers" exists, Tables returns Nothing and the field becomes
    ''' Nothing. If the table exists but is not a SurveyAnswersDataTable, the CType throws
    ''' InvalidCastException.
    ''' </summary>
    Friend Sub InitVars()
        Me.tableSurveyAnswers = CType(MyBase.Tables("SurveyAnswers"), SurveyAnswersDataTable)
    End Sub

    ''' <summary>
    ''' The four row events on the table all share this signature.
    ''' </summary>
    Public Delegate Sub SurveyAnswersRowChangeEventHandler(ByVal sender As Object, ByVal e As SurveyAnswersRowChangeEvent)

    <System.Serializable()>
    Partial Public Class SurveyAnswersDataTable
        Inherits System.Data.DataTable
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' The order in which the columns are added fixes their positions, and the ItemArray in
        ''' AddSurveyAnswersRow relies on that order. For example, position 4 is Answer and position
        ''' 7 is ResponseID. No primary key or AllowDBNull setting is made, so every column accepts
        ''' DBNull and duplicate AnswerID values are not rejected.
        ''' </summary>
        Public Sub New()
            MyBase.New("SurveyAnswers")
            Me.Columns.Add("AnswerID", GetType(Integer))
            Me.Columns.Add("SurveyID", GetType(Integer))
            Me.Columns.Add("QuestionID", GetType(Integer))
            Me.Columns.Add("ProfileID", GetType(Integer))
            Me.Columns.Add("Answer", GetType(String))
            Me.Columns.Add("DateCreated", GetType(Date))
            Me.Columns.Add("DateChanged", GetType(Date))
            Me.Columns.Add("ResponseID", GetType(Integer))
        End Sub

        ''' <summary>
        ''' Each column accessor looks its column up by name on every call. If you rename a column
        ''' in the constructor without changing the matching accessor, the accessor returns Nothing
        ''' and the row property that uses it fails.
        ''' </summary>
        Public ReadOnly Property AnswerIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("AnswerID")
            End Get
        End Property

        Public ReadOnly Property SurveyIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("SurveyID")
            End Get
        End Property

        Public ReadOnly Property QuestionIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("QuestionID")
            End Get
        End Property

        Public ReadOnly Property ProfileIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ProfileID")
            End Get
        End Property

        Public ReadOnly Property AnswerColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Answer")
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

        Public ReadOnly Property ResponseIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ResponseID")
            End Get
        End Property

        ''' <summary>
        ''' Count equals Rows.Count, so it includes rows marked Deleted until AcceptChanges removes
        ''' them.
        ''' </summary>
        <System.ComponentModel.Browsable(False)>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' The cast always holds because NewRowFromBuilder creates every row of this table as a
        ''' SurveyAnswersRow. An index outside 0 to Count - 1 throws from the Rows indexer.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As SurveyAnswersRow
            Get
                Return CType(Me.Rows(index), SurveyAnswersRow)
            End Get
        End Property

        ''' <summary>
        ''' The OnRow overrides raise these after the base handlers, so handlers of the plain
        ''' RowChanged and RowDeleting events run first.
        ''' </summary>
        Public Event SurveyAnswersRowChanging As SurveyAnswersRowChangeEventHandler
        Public Event SurveyAnswersRowChanged As SurveyAnswersRowChangeEventHandler
        Public Event SurveyAnswersRowDeleting As SurveyAnswersRowChangeEventHandler
        Public Event SurveyAnswersRowDeleted As SurveyAnswersRowChangeEventHandler

        ''' <summary>
        ''' Use this for a row obtained from NewSurveyAnswersRow and filled by property. Adding a
        ''' row that belongs to another table, or one already added, throws ArgumentException.
        ''' </summary>
        Public Overloads Sub AddSurveyAnswersRow(ByVal row As SurveyAnswersRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Creates a row, fills all eight columns at once in column order, then adds it. For
        ''' example, passing (1, 2, 3, 4, "Yes", d1, d2, 5) gives AnswerID 1, SurveyID 2, QuestionID
        ''' 3, ProfileID 4, Answer "Yes" and ResponseID 5. Apart from Answer, the parameters are
        ''' value types, so this overload cannot leave those columns null.
        ''' </summary>
        Public Overloads Function AddSurveyAnswersRow(ByVal AnswerID As Integer, ByVal SurveyID As Integer, ByVal QuestionID As Integer, ByVal ProfileID As Integer, ByVal Answer As String, ByVal DateCreated As Date, ByVal DateChanged As Date, ByVal ResponseID As Integer) As SurveyAnswersRow
            Dim row As SurveyAnswersRow = CType(Me.NewRow, SurveyAnswersRow)
            row.ItemArray = New Object() {AnswerID, SurveyID, QuestionID, ProfileID, Answer, DateCreated, DateChanged, ResponseID}
            Me.Rows.Add(row)
            Return row
        End Function

        ''' <summary>
        ''' The returned row is detached, and its columns read as DBNull until set. It stays outside
        ''' the table until AddSurveyAnswersRow(row) is called.
        ''' </summary>
        Public Function NewSurveyAnswersRow() As SurveyAnswersRow
            Return CType(Me.NewRow, SurveyAnswersRow)
        End Function

        ''' <summary>
        ''' Rows.Remove acts as Delete followed by AcceptChanges. The row leaves the table with no
        ''' Deleted state, so a later adapter update sends no delete for it.
        ''' </summary>
        Public Sub RemoveSurveyAnswersRow(ByVal row As SurveyAnswersRow)
            Me.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' Yields the rows as DataRow objects. A For Each with a SurveyAnswersRow loop variable
        ''' works because every row here is of that type.
        ''' </summary>
        Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator()
        End Function

        ''' <summary>
        ''' The base Clone and Copy call this to build the copied table. Without it, the copy would
        ''' be a plain DataTable and the casts in InitVars would fail.
        ''' </summary>
        Protected Overrides Function CreateInstance() As System.Data.DataTable
            Return New SurveyAnswersDataTable()
        End Function

        ''' <summary>
        ''' Every NewRow call reaches this, which is why the casts to SurveyAnswersRow in Item, the
        ''' events and the Add methods succeed.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New SurveyAnswersRow(builder)
        End Function

        ''' <summary>
        ''' The base uses this type when it creates arrays of rows for this table.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(SurveyAnswersRow)
        End Function

        ''' <summary>
        ''' Each override runs the base handling first, then raises the typed event with the same
        ''' row and e.Action, for example Add, Change, Delete or Commit.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent SurveyAnswersRowChanged(Me, New SurveyAnswersRowChangeEvent(CType(e.Row, SurveyAnswersRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent SurveyAnswersRowChanging(Me, New SurveyAnswersRowChangeEvent(CType(e.Row, SurveyAnswersRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent SurveyAnswersRowDeleted(Me, New SurveyAnswersRowChangeEvent(CType(e.Row, SurveyAnswersRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleting(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent SurveyAnswersRowDeleting(Me, New SurveyAnswersRowChangeEvent(CType(e.Row, SurveyAnswersRow), e.Action))
        End Sub
    End Class

    Partial Public Class SurveyAnswersRow
        Inherits System.Data.DataRow

        Private tableSurveyAnswers As SurveyAnswersDataTable

        ''' <summary>
        ''' Me.Table is already set by the base constructor from the builder, so the row keeps its
        ''' typed table for the column accessors.
        ''' </summary>
        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableSurveyAnswers = CType(Me.Table, SurveyAnswersDataTable)
        End Sub

        ''' <summary>
        ''' The getter throws InvalidCastException when the column holds DBNull, as it does on a
        ''' fresh row, so check IsAnswerIDNull first. The other typed getters below behave the same
        ''' way.
        ''' </summary>
        Public Property AnswerID() As Integer
            Get
                Return CType(Me(Me.tableSurveyAnswers.AnswerIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                ' Assigning a value outside BeginEdit raises the table's RowChanging and
                ' RowChanged events, and therefore the typed events too.
                Me(Me.tableSurveyAnswers.AnswerIDColumn) = value
            End Set
        End Property

        Public Function IsAnswerIDNull() As Boolean
            Return Me.IsNull(Me.tableSurveyAnswers.AnswerIDColumn)
        End Function

        ''' <summary>
        ''' DBNull is the only way to clear a column. Afterwards IsAnswerIDNull returns True and the
        ''' getter throws until a value is assigned.
        ''' </summary>
        Public Sub SetAnswerIDNull()
            Me(Me.tableSurveyAnswers.AnswerIDColumn) = System.Convert.DBNull
        End Sub

        Public Property SurveyID() As Integer
            Get
                Return CType(Me(Me.tableSurveyAnswers.SurveyIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableSurveyAnswers.SurveyIDColumn) = value
            End Set
        End Property

        Public Function IsSurveyIDNull() As Boolean
            Return Me.IsNull(Me.tableSurveyAnswers.SurveyIDColumn)
        End Function

        Public Sub SetSurveyIDNull()
            Me(Me.tableSurveyAnswers.SurveyIDColumn) = System.Convert.DBNull
        End Sub

        Public Property QuestionID() As Integer
            Get
                Return CType(Me(Me.tableSurveyAnswers.QuestionIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableSurveyAnswers.QuestionIDColumn) = value
            End Set
        End Property

        Public Function IsQuestionIDNull() As Boolean
            Return Me.IsNull(Me.tableSurveyAnswers.QuestionIDColumn)
        End Function

        Public Sub SetQuestionIDNull()
            Me(Me.tableSurveyAnswers.QuestionIDColumn) = System.Convert.DBNull
        End Sub

        Public Property ProfileID() As Integer
            Get
                Return CType(Me(Me.tableSurveyAnswers.ProfileIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableSurveyAnswers.ProfileIDColumn) = value
            End Set
        End Property

        Public Function IsProfileIDNull() As Boolean
            Return Me.IsNull(Me.tableSurveyAnswers.ProfileIDColumn)
        End Function

        Public Sub SetProfileIDNull()
            Me(Me.tableSurveyAnswers.ProfileIDColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' For a string column, reading DBNull still throws rather than returning Nothing, so call
        ''' IsAnswerNull before reading a row that may lack an answer.
        ''' </summary>
        Public Property Answer() As String
            Get
                Return CType(Me(Me.tableSurveyAnswers.AnswerColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableSurveyAnswers.AnswerColumn) = value
            End Set
        End Property

        Public Function IsAnswerNull() As Boolean
            Return Me.IsNull(Me.tableSurveyAnswers.AnswerColumn)
        End Function

        Public Sub SetAnswerNull()
            Me(Me.tableSurveyAnswers.AnswerColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' DateCreated and DateChanged are separate columns. Nothing here fills or updates either
        ''' of them, so they hold only what is loaded or assigned.
        ''' </summary>
        Public Property DateCreated() As Date
            Get
                Return CType(Me(Me.tableSurveyAnswers.DateCreatedColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableSurveyAnswers.DateCreatedColumn) = value
            End Set
        End Property

        Public Function IsDateCreatedNull() As Boolean
            Return Me.IsNull(Me.tableSurveyAnswers.DateCreatedColumn)
        End Function

        Public Sub SetDateCreatedNull()
            Me(Me.tableSurveyAnswers.DateCreatedColumn) = System.Convert.DBNull
        End Sub

        Public Property DateChanged() As Date
            Get
                Return CType(Me(Me.tableSurveyAnswers.DateChangedColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableSurveyAnswers.DateChangedColumn) = value
            End Set
        End Property

        Public Function IsDateChangedNull() As Boolean
            Return Me.IsNull(Me.tableSurveyAnswers.DateChangedColumn)
        End Function

        Public Sub SetDateChangedNull()
            Me(Me.tableSurveyAnswers.DateChangedColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' ResponseID is the last column, matching the last element of the ItemArray in
        ''' AddSurveyAnswersRow.
        ''' </summary>
        Public Property ResponseID() As Integer
            Get
                Return CType(Me(Me.tableSurveyAnswers.ResponseIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableSurveyAnswers.ResponseIDColumn) = value
            End Set
        End Property

        Public Function IsResponseIDNull() As Boolean
            Return Me.IsNull(Me.tableSurveyAnswers.ResponseIDColumn)
        End Function

        Public Sub SetResponseIDNull()
            Me(Me.tableSurveyAnswers.ResponseIDColumn) = System.Convert.DBNull
        End Sub
    End Class

    ''' <summary>
    ''' A new instance is made for each raised event and simply carries the row and the
    ''' DataRowAction passed to it.
    ''' </summary>
    Public Class SurveyAnswersRowChangeEvent
        Inherits System.EventArgs

        Private eventRow As SurveyAnswersRow
        Private eventAction As System.Data.DataRowAction

        Public Sub New(ByVal row As SurveyAnswersRow, ByVal action As System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As SurveyAnswersRow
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
