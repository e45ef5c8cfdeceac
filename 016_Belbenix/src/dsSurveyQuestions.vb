''' <summary>
''' Typed DataSet dsSurveyQuestions: SurveyQuestions.
''' Tables and columns are those that frmSurveyMain select and read (designer TableMappings, SELECT text,
''' typed row members); the column types follow the adapters' SqlParameters.
''' </summary>
<System.Serializable(), System.ComponentModel.DesignerCategoryAttribute("code"), System.ComponentModel.ToolboxItem(True), System.Xml.Serialization.XmlRootAttribute("dsSurveyQuestions")>
Partial Public Class dsSurveyQuestions
    Inherits System.Data.DataSet

    ''' <summary>
    ''' Points to the single SurveyQuestions table. It is set once in the constructor and again by
    ''' InitVars, because a cloned DataSet needs this reference rebound to its own table.
    ''' </summary>
    Private tableSurveyQuestions As SurveyQuestionsDataTable

    ''' <summary>
    ''' The table's name comes from the SurveyQuestionsDataTable constructor, and InitVars depends
    ''' on that exact name when it looks the table up after Clone.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsSurveyQuestions"
        Me.Namespace = "http://www.tempuri.org/dsSurveyQuestions.xsd"
        Me.tableSurveyQuestions = New SurveyQuestionsDataTable()
        MyBase.Tables.Add(Me.tableSurveyQuestions)
    End Sub

    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property SurveyQuestions() As SurveyQuestionsDataTable
        Get
            Return Me.tableSurveyQuestions
        End Get
    End Property

    ''' <summary>
    ''' DataSet.Clone copies the table schema without rows. The cast relies on the base copy being a
    ''' dsSurveyQuestions, and InitVars then refreshes the cached table reference.
    ''' </summary>
    Public Overrides Function Clone() As System.Data.DataSet
        Dim cln As dsSurveyQuestions = CType(MyBase.Clone, dsSurveyQuestions)
        cln.InitVars()
        Return cln
    End Function

    ''' <summary>
    ''' If the name is missing, the field becomes Nothing. If the table is of the wrong type, CType
    ''' throws InvalidCastException.
    ''' </summary>
    Friend Sub InitVars()
        Me.tableSurveyQuestions = CType(MyBase.Tables("SurveyQuestions"), SurveyQuestionsDataTable)
    End Sub

    Public Delegate Sub SurveyQuestionsRowChangeEventHandler(ByVal sender As Object, ByVal e As SurveyQuestionsRowChangeEvent)

    <System.Serializable()>
    Partial Public Class SurveyQuestionsDataTable
        Inherits System.Data.DataTable
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' The five columns are added in the order the ItemArray in AddSurveyQuestionsRow expects:
        ''' QuestionID, SurveyID, Question, AnswerUI, AnswerOrder. With no key or null constraints,
        ''' duplicate QuestionID values and DBNull in any column are accepted.
        ''' </summary>
        Public Sub New()
            MyBase.New("SurveyQuestions")
            Me.Columns.Add("QuestionID", GetType(Integer))
            Me.Columns.Add("SurveyID", GetType(Integer))
            Me.Columns.Add("Question", GetType(String))
            Me.Columns.Add("AnswerUI", GetType(String))
            Me.Columns.Add("AnswerOrder", GetType(Integer))
        End Sub

        ''' <summary>
        ''' Each accessor looks its column up by name on every call, so the names here must match
        ''' the constructor or the typed row properties fail.
        ''' </summary>
        Public ReadOnly Property QuestionIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("QuestionID")
            End Get
        End Property

        Public ReadOnly Property SurveyIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("SurveyID")
            End Get
        End Property

        Public ReadOnly Property QuestionColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Question")
            End Get
        End Property

        Public ReadOnly Property AnswerUIColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("AnswerUI")
            End Get
        End Property

        Public ReadOnly Property AnswerOrderColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("AnswerOrder")
            End Get
        End Property

        ''' <summary>
        ''' Counts every entry in Rows, including rows marked Deleted but not yet accepted.
        ''' </summary>
        <System.ComponentModel.Browsable(False)>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' The cast cannot fail for rows of this table, because NewRowFromBuilder creates only
        ''' SurveyQuestionsRow objects. An index out of range throws.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As SurveyQuestionsRow
            Get
                Return CType(Me.Rows(index), SurveyQuestionsRow)
            End Get
        End Property

        ''' <summary>
        ''' Raised from the OnRow overrides after the untyped base events, each with a fresh
        ''' SurveyQuestionsRowChangeEvent.
        ''' </summary>
        Public Event SurveyQuestionsRowChanging As SurveyQuestionsRowChangeEventHandler
        Public Event SurveyQuestionsRowChanged As SurveyQuestionsRowChangeEventHandler
        Public Event SurveyQuestionsRowDeleting As SurveyQuestionsRowChangeEventHandler
        Public Event SurveyQuestionsRowDeleted As SurveyQuestionsRowChangeEventHandler

        ''' <summary>
        ''' The row must be detached and created by this table's NewSurveyQuestionsRow. A row from
        ''' another table, or one added twice, throws.
        ''' </summary>
        Public Overloads Sub AddSurveyQuestionsRow(ByVal row As SurveyQuestionsRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Fills all columns in one ItemArray assignment and adds the row. For example, (7, 2,
        ''' "Age?", ui, 3) gives QuestionID 7, SurveyID 2 and AnswerOrder 3. QuestionID, SurveyID
        ''' and AnswerOrder cannot be null through this overload.
        ''' </summary>
        Public Overloads Function AddSurveyQuestionsRow(ByVal QuestionID As Integer, ByVal SurveyID As Integer, ByVal Question As String, ByVal AnswerUI As String, ByVal AnswerOrder As Integer) As SurveyQuestionsRow
            Dim row As SurveyQuestionsRow = CType(Me.NewRow, SurveyQuestionsRow)
            row.ItemArray = New Object() {QuestionID, SurveyID, Question, AnswerUI, AnswerOrder}
            Me.Rows.Add(row)
            Return row
        End Function

        Public Function NewSurveyQuestionsRow() As SurveyQuestionsRow
            Return CType(Me.NewRow, SurveyQuestionsRow)
        End Function

        ''' <summary>
        ''' Removing a row commits its removal at once, so no Deleted row remains for an adapter to
        ''' send as a delete.
        ''' </summary>
        Public Sub RemoveSurveyQuestionsRow(ByVal row As SurveyQuestionsRow)
            Me.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' Returns the Rows enumerator, so loops see DataRow items that can be cast to
        ''' SurveyQuestionsRow.
        ''' </summary>
        Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator()
        End Function

        ''' <summary>
        ''' Lets the base Clone and Copy produce a SurveyQuestionsDataTable, which InitVars then
        ''' casts to.
        ''' </summary>
        Protected Overrides Function CreateInstance() As System.Data.DataTable
            Return New SurveyQuestionsDataTable()
        End Function

        ''' <summary>
        ''' This is the single point where rows are constructed, which keeps every typed cast in
        ''' this file valid.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New SurveyQuestionsRow(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            Return GetType(SurveyQuestionsRow)
        End Function

        ''' <summary>
        ''' The base runs first, and the typed event then repeats e.Action unchanged.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent SurveyQuestionsRowChanged(Me, New SurveyQuestionsRowChangeEvent(CType(e.Row, SurveyQuestionsRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent SurveyQuestionsRowChanging(Me, New SurveyQuestionsRowChangeEvent(CType(e.Row, SurveyQuestionsRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent SurveyQuestionsRowDeleted(Me, New SurveyQuestionsRowChangeEvent(CType(e.Row, SurveyQuestionsRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleting(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent SurveyQuestionsRowDeleting(Me, New SurveyQuestionsRowChangeEvent(CType(e.Row, SurveyQuestionsRow), e.Action))
        End Sub
    End Class

    Partial Public Class SurveyQuestionsRow
        Inherits System.Data.DataRow

        Private tableSurveyQuestions As SurveyQuestionsDataTable

        ''' <summary>
        ''' Caches the owning table that the base constructor set from the builder, so each property
        ''' reaches its column through the typed accessors.
        ''' </summary>
        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableSurveyQuestions = CType(Me.Table, SurveyQuestionsDataTable)
        End Sub

        ''' <summary>
        ''' Reading a column that holds DBNull throws InvalidCastException, so test IsQuestionIDNull
        ''' first. This holds for every typed getter in this row.
        ''' </summary>
        Public Property QuestionID() As Integer
            Get
                Return CType(Me(Me.tableSurveyQuestions.QuestionIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableSurveyQuestions.QuestionIDColumn) = value
            End Set
        End Property

        Public Function IsQuestionIDNull() As Boolean
            Return Me.IsNull(Me.tableSurveyQuestions.QuestionIDColumn)
        End Function

        Public Sub SetQuestionIDNull()
            Me(Me.tableSurveyQuestions.QuestionIDColumn) = System.Convert.DBNull
        End Sub

        Public Property SurveyID() As Integer
            Get
                Return CType(Me(Me.tableSurveyQuestions.SurveyIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableSurveyQuestions.SurveyIDColumn) = value
            End Set
        End Property

        Public Function IsSurveyIDNull() As Boolean
            Return Me.IsNull(Me.tableSurveyQuestions.SurveyIDColumn)
        End Function

        Public Sub SetSurveyIDNull()
            Me(Me.tableSurveyQuestions.SurveyIDColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Like the other columns, Question throws on DBNull instead of returning Nothing.
        ''' </summary>
        Public Property Question() As String
            Get
                Return CType(Me(Me.tableSurveyQuestions.QuestionColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableSurveyQuestions.QuestionColumn) = value
            End Set
        End Property

        Public Function IsQuestionNull() As Boolean
            Return Me.IsNull(Me.tableSurveyQuestions.QuestionColumn)
        End Function

        Public Sub SetQuestionNull()
            Me(Me.tableSurveyQuestions.QuestionColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' AnswerUI is stored as plain text. Nothing in this row class checks or interprets its
        ''' value.
        ''' </summary>
        Public Property AnswerUI() As String
            Get
                Return CType(Me(Me.tableSurveyQuestions.AnswerUIColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableSurveyQuestions.AnswerUIColumn) = value
            End Set
        End Property

        Public Function IsAnswerUINull() As Boolean
            Return Me.IsNull(Me.tableSurveyQuestions.AnswerUIColumn)
        End Function

        Public Sub SetAnswerUINull()
            Me(Me.tableSurveyQuestions.AnswerUIColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' AnswerOrder is read and written as an Integer. Nothing here orders rows by it or checks
        ''' for duplicate values.
        ''' </summary>
        Public Property AnswerOrder() As Integer
            Get
                Return CType(Me(Me.tableSurveyQuestions.AnswerOrderColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableSurveyQuestions.AnswerOrderColumn) = value
            End Set
        End Property

        Public Function IsAnswerOrderNull() As Boolean
            Return Me.IsNull(Me.tableSurveyQuestions.AnswerOrderColumn)
        End Function

        ''' <summary>
        ''' After this call, IsAnswerOrderNull returns True until a new value is assigned.
        ''' </summary>
        Public Sub SetAnswerOrderNull()
            Me(Me.tableSurveyQuestions.AnswerOrderColumn) = System.Convert.DBNull
        End Sub
    End Class

    ''' <summary>
    ''' Each raised row event gets its own instance holding the affected row and its DataRowAction.
    ''' </summary>
    Public Class SurveyQuestionsRowChangeEvent
        Inherits System.EventArgs

        Private eventRow As SurveyQuestionsRow
        Private eventAction As System.Data.DataRowAction

        Public Sub New(ByVal row As SurveyQuestionsRow, ByVal action As System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As SurveyQuestionsRow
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
