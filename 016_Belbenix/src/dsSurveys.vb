''' <summary>
''' Typed DataSet dsSurveys: Survey.
''' Tables and columns are those that frmSurveyBrowser, frmSurveyMain select and read (designer TableMappings, SELECT text,
''' typed row members); the column types follow the adapters' SqlParameters.
''' </summary>
<System.Serializable(), System.ComponentModel.DesignerCategoryAttribute("code"), System.ComponentModel.ToolboxItem(True), System.Xml.Serialization.XmlRootAttribute("dsSurveys")>
Partial Public Class dsSurveys
    Inherits System.Data.DataSet

    ''' <summary>
    ''' Cached reference to the single table this DataSet holds; the Survey property returns it, and
    ''' InitVars resets it after cloning.
    ''' </summary>
    Private tableSurvey As SurveyDataTable

    ''' <summary>
    ''' The DataSetName set here becomes the root element name when the set is written as XML. The
    ''' new table is both cached in the field and added to MyBase.Tables, so the property and the
    ''' Tables collection refer to one object.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsSurveys"
        Me.Namespace = "http://www.tempuri.org/dsSurveys.xsd"
        Me.tableSurvey = New SurveyDataTable()
        MyBase.Tables.Add(Me.tableSurvey)
    End Sub

    ''' <summary>
    ''' These attributes hide the property from property browsing and make a designer serialize the
    ''' table's contents rather than a reference to it.
    ''' </summary>
    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property Survey() As SurveyDataTable
        Get
            Return Me.tableSurvey
        End Get
    End Property

    ''' <summary>
    ''' MyBase.Clone yields a copy with the same schema but no rows. InitVars then re-reads the
    ''' cached field by name from the copy's own Tables, so Survey on the clone returns the table
    ''' that belongs to the clone.
    ''' </summary>
    Public Overrides Function Clone() As System.Data.DataSet
        Dim cln As dsSurveys = CType(MyBase.Clone, dsSurveys)
        cln.InitVars()
        Return cln
    End Function

    ''' <summary>
    ''' Tables("Survey") gives Nothing when no table has that name, leaving the field Nothing. A
    ''' table of that name that is not a SurveyDataTable makes the CType throw InvalidCastException.
    ''' </summary>
    Friend Sub InitVars()
        Me.tableSurvey = CType(MyBase.Tables("Survey"), SurveyDataTable)
    End Sub

    ''' <summary>
    ''' This is the signature shared by the four typed row events; e carries the row already cast to
    ''' SurveyRow.
    ''' </summary>
    Public Delegate Sub SurveyRowChangeEventHandler(ByVal sender As Object, ByVal e As SurveyRowChangeEvent)

    <System.Serializable()>
    Partial Public Class SurveyDataTable
        Inherits System.Data.DataTable
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' The order of these calls fixes each ordinal, from 0 for SurveyID to 7 for DateChanged,
        ''' and the ItemArray in AddSurveyRow depends on that order. Every column keeps the
        ''' defaults, so each allows DBNull and starts a new row as DBNull. No primary key or unique
        ''' constraint is set, so two rows with the same SurveyID are both accepted.
        ''' </summary>
        Public Sub New()
            MyBase.New("Survey")
            Me.Columns.Add("SurveyID", GetType(Integer))
            Me.Columns.Add("Title", GetType(String))
            Me.Columns.Add("Descr", GetType(String))
            Me.Columns.Add("IsOpen", GetType(Boolean))
            Me.Columns.Add("StartDate", GetType(Date))
            Me.Columns.Add("EndDate", GetType(Date))
            Me.Columns.Add("DateCreated", GetType(Date))
            Me.Columns.Add("DateChanged", GetType(Date))
        End Sub

        ''' <summary>
        ''' Each column accessor looks its column up by name on every call. If a name here stops
        ''' matching one added in the constructor, the accessor returns Nothing and the typed row
        ''' property that indexes with it fails.
        ''' </summary>
        Public ReadOnly Property SurveyIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("SurveyID")
            End Get
        End Property

        Public ReadOnly Property TitleColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Title")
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
        ''' Same figure as Rows.Count, which is 0 for an empty table.
        ''' </summary>
        <System.ComponentModel.Browsable(False)>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' The index is zero-based, and any index outside 0 to Count - 1 throws from the Rows
        ''' collection. The cast holds because NewRowFromBuilder makes this table's rows SurveyRow
        ''' objects.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As SurveyRow
            Get
                Return CType(Me.Rows(index), SurveyRow)
            End Get
        End Property

        ''' <summary>
        ''' These are typed counterparts of the base RowChanging, RowChanged, RowDeleting and
        ''' RowDeleted events. The On... overrides below raise each one after its base event.
        ''' </summary>
        Public Event SurveyRowChanging As SurveyRowChangeEventHandler
        Public Event SurveyRowChanged As SurveyRowChangeEventHandler
        Public Event SurveyRowDeleting As SurveyRowChangeEventHandler
        Public Event SurveyRowDeleted As SurveyRowChangeEventHandler

        ''' <summary>
        ''' Expects a row from NewSurveyRow that is in no table yet. Rows.Add throws
        ''' ArgumentException if the row already belongs to a table.
        ''' </summary>
        Public Overloads Sub AddSurveyRow(ByVal row As SurveyRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' NewRow supplies a SurveyRow, ItemArray fills all eight columns in ordinal order, and
        ''' then the row is appended. For example, AddSurveyRow(5, "Intake", ...) stores 5 at
        ''' ordinal 0 (SurveyID) and "Intake" at ordinal 1 (Title). Reordering the ItemArray would
        ''' put values in the wrong columns.
        ''' </summary>
        Public Overloads Function AddSurveyRow(ByVal SurveyID As Integer, ByVal Title As String, ByVal Descr As String, ByVal IsOpen As Boolean, ByVal StartDate As Date, ByVal EndDate As Date, ByVal DateCreated As Date, ByVal DateChanged As Date) As SurveyRow
            Dim row As SurveyRow = CType(Me.NewRow, SurveyRow)
            row.ItemArray = New Object() {SurveyID, Title, Descr, IsOpen, StartDate, EndDate, DateCreated, DateChanged}
            Me.Rows.Add(row)
            Return row
        End Function

        ''' <summary>
        ''' Returns a detached row whose columns all hold DBNull until set. The row is not in the
        ''' table until it is passed to AddSurveyRow(row).
        ''' </summary>
        Public Function NewSurveyRow() As SurveyRow
            Return CType(Me.NewRow, SurveyRow)
        End Function

        ''' <summary>
        ''' Rows.Remove drops the row at once, unlike Delete, which leaves the row in the table
        ''' marked Deleted for an adapter to send.
        ''' </summary>
        Public Sub RemoveSurveyRow(ByVal row As SurveyRow)
            Me.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' Yields the rows typed as Object; a For Each with a SurveyRow loop variable casts each
        ''' one.
        ''' </summary>
        Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator()
        End Function

        ''' <summary>
        ''' The base class calls this when it clones or copies the table, so the copy is a
        ''' SurveyDataTable.
        ''' </summary>
        Protected Overrides Function CreateInstance() As System.Data.DataTable
            Return New SurveyDataTable()
        End Function

        ''' <summary>
        ''' Makes NewRow create SurveyRow objects, which the casts in Item, NewSurveyRow and
        ''' AddSurveyRow rely on.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New SurveyRow(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            Return GetType(SurveyRow)
        End Function

        ''' <summary>
        ''' The base is called first, so handlers of the untyped RowChanged event run before
        ''' SurveyRowChanged.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent SurveyRowChanged(Me, New SurveyRowChangeEvent(CType(e.Row, SurveyRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent SurveyRowChanging(Me, New SurveyRowChangeEvent(CType(e.Row, SurveyRow), e.Action))
        End Sub

        ''' <summary>
        ''' The row in e is already in the Deleted state, so reading its typed properties throws
        ''' DeletedRowInaccessibleException.
        ''' </summary>
        Protected Overrides Sub OnRowDeleted(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent SurveyRowDeleted(Me, New SurveyRowChangeEvent(CType(e.Row, SurveyRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleting(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent SurveyRowDeleting(Me, New SurveyRowChangeEvent(CType(e.Row, SurveyRow), e.Action))
        End Sub
    End Class

    Partial Public Class SurveyRow
        Inherits System.Data.DataRow

        ''' <summary>
        ''' The owning table, cast once from Me.Table when the row is built, so each property
        ''' reaches its DataColumn directly.
        ''' </summary>
        Private tableSurvey As SurveyDataTable

        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableSurvey = CType(Me.Table, SurveyDataTable)
        End Sub

        ''' <summary>
        ''' Typed getters convert the stored object with CType, and a DBNull value makes the
        ''' conversion throw InvalidCastException. Check IsSurveyIDNull first on rows that may lack
        ''' a value.
        ''' </summary>
        Public Property SurveyID() As Integer
            Get
                Return CType(Me(Me.tableSurvey.SurveyIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableSurvey.SurveyIDColumn) = value
            End Set
        End Property

        Public Function IsSurveyIDNull() As Boolean
            Return Me.IsNull(Me.tableSurvey.SurveyIDColumn)
        End Function

        ''' <summary>
        ''' Stores DBNull, after which IsSurveyIDNull returns True and the SurveyID getter throws.
        ''' </summary>
        Public Sub SetSurveyIDNull()
            Me(Me.tableSurvey.SurveyIDColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Title and Descr follow the same rule: a DBNull value throws in the getter rather than
        ''' coming back as Nothing.
        ''' </summary>
        Public Property Title() As String
            Get
                Return CType(Me(Me.tableSurvey.TitleColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableSurvey.TitleColumn) = value
            End Set
        End Property

        Public Function IsTitleNull() As Boolean
            Return Me.IsNull(Me.tableSurvey.TitleColumn)
        End Function

        Public Sub SetTitleNull()
            Me(Me.tableSurvey.TitleColumn) = System.Convert.DBNull
        End Sub

        Public Property Descr() As String
            Get
                Return CType(Me(Me.tableSurvey.DescrColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableSurvey.DescrColumn) = value
            End Set
        End Property

        Public Function IsDescrNull() As Boolean
            Return Me.IsNull(Me.tableSurvey.DescrColumn)
        End Function

        Public Sub SetDescrNull()
            Me(Me.tableSurvey.DescrColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' DBNull here is neither True nor False; the getter throws on it, so test IsIsOpenNull
        ''' first.
        ''' </summary>
        Public Property IsOpen() As Boolean
            Get
                Return CType(Me(Me.tableSurvey.IsOpenColumn), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableSurvey.IsOpenColumn) = value
            End Set
        End Property

        Public Function IsIsOpenNull() As Boolean
            Return Me.IsNull(Me.tableSurvey.IsOpenColumn)
        End Function

        Public Sub SetIsOpenNull()
            Me(Me.tableSurvey.IsOpenColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' StartDate and EndDate are independent columns, and nothing here checks that EndDate is
        ''' not before StartDate.
        ''' </summary>
        Public Property StartDate() As Date
            Get
                Return CType(Me(Me.tableSurvey.StartDateColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableSurvey.StartDateColumn) = value
            End Set
        End Property

        Public Function IsStartDateNull() As Boolean
            Return Me.IsNull(Me.tableSurvey.StartDateColumn)
        End Function

        Public Sub SetStartDateNull()
            Me(Me.tableSurvey.StartDateColumn) = System.Convert.DBNull
        End Sub

        Public Property EndDate() As Date
            Get
                Return CType(Me(Me.tableSurvey.EndDateColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableSurvey.EndDateColumn) = value
            End Set
        End Property

        Public Function IsEndDateNull() As Boolean
            Return Me.IsNull(Me.tableSurvey.EndDateColumn)
        End Function

        Public Sub SetEndDateNull()
            Me(Me.tableSurvey.EndDateColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Nothing in this class stamps DateCreated or DateChanged; they hold only what callers or
        ''' a fill put there.
        ''' </summary>
        Public Property DateCreated() As Date
            Get
                Return CType(Me(Me.tableSurvey.DateCreatedColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableSurvey.DateCreatedColumn) = value
            End Set
        End Property

        Public Function IsDateCreatedNull() As Boolean
            Return Me.IsNull(Me.tableSurvey.DateCreatedColumn)
        End Function

        Public Sub SetDateCreatedNull()
            Me(Me.tableSurvey.DateCreatedColumn) = System.Convert.DBNull
        End Sub

        Public Property DateChanged() As Date
            Get
                Return CType(Me(Me.tableSurvey.DateChangedColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableSurvey.DateChangedColumn) = value
            End Set
        End Property

        Public Function IsDateChangedNull() As Boolean
            Return Me.IsNull(Me.tableSurvey.DateChangedColumn)
        End Function

        Public Sub SetDateChangedNull()
            Me(Me.tableSurvey.DateChangedColumn) = System.Convert.DBNull
        End Sub
    End Class

    ''' <summary>
    ''' Event arguments that capture the row and the DataRowAction at the moment the event is
    ''' raised, exposed read-only.
    ''' </summary>
    Public Class SurveyRowChangeEvent
        Inherits System.EventArgs

        Private eventRow As SurveyRow
        Private eventAction As System.Data.DataRowAction

        Public Sub New(ByVal row As SurveyRow, ByVal action As System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As SurveyRow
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
