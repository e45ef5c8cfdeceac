''' <summary>
''' Typed DataSet dsProfileNotes: ProfileNotes.
''' Tables and columns are those that frmProfilesMain select and read (designer TableMappings, SELECT text,
''' typed row members); the column types follow the adapters' SqlParameters.
''' </summary>
<System.Serializable(), System.ComponentModel.DesignerCategoryAttribute("code"), System.ComponentModel.ToolboxItem(True), System.Xml.Serialization.XmlRootAttribute("dsProfileNotes")>
Partial Public Class dsProfileNotes
    Inherits System.Data.DataSet

    ''' <summary>
    ''' Cached reference to the single table, so the ProfileNotes property needs no lookup by name;
    ''' Clone and InitVars keep it pointing at the table this instance actually holds.
    ''' </summary>
    Private tableProfileNotes As ProfileNotesDataTable

    ''' <summary>
    ''' Builds the one-table set; the table is created and added here, so a new dsProfileNotes can
    ''' be filled with no further setup.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsProfileNotes"
        Me.Namespace = "http://www.tempuri.org/dsProfileNotes.xsd"
        Me.tableProfileNotes = New ProfileNotesDataTable()
        MyBase.Tables.Add(Me.tableProfileNotes)
    End Sub

    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property ProfileNotes() As ProfileNotesDataTable
        Get
            Return Me.tableProfileNotes
        End Get
    End Property

    ''' <summary>
    ''' The base Clone builds the copy's tables itself, so the field set by the copy's constructor
    ''' may not refer to the table inside the copy; InitVars re-reads it by name. The copy carries
    ''' the schema but no rows.
    ''' </summary>
    Public Overrides Function Clone() As System.Data.DataSet
        Dim cln As dsProfileNotes = CType(MyBase.Clone, dsProfileNotes)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        ' Looks the table up by the name given in the table constructor; if no table has that name
        ' the field becomes Nothing.
        Me.tableProfileNotes = CType(MyBase.Tables("ProfileNotes"), ProfileNotesDataTable)
    End Sub

    Public Delegate Sub ProfileNotesRowChangeEventHandler(ByVal sender As Object, ByVal e As ProfileNotesRowChangeEvent)

    <System.Serializable()>
    Partial Public Class ProfileNotesDataTable
        Inherits System.Data.DataTable
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Column order here is ProfileID, Notes, noteid, and anything that fills rows by position
        ''' depends on it.
        ''' </summary>
        Public Sub New()
            MyBase.New("ProfileNotes")
            Me.Columns.Add("ProfileID", GetType(Integer))
            Me.Columns.Add("Notes", GetType(String))
            ' noteid is the table's identity key (daProfileNotes reads it back after an insert).
            Dim colNoteID As System.Data.DataColumn = Me.Columns.Add("noteid", GetType(Integer))
            ' New rows get keys counting down from -1: the first three rows added receive -1, -2
            ' and -3, so keys made locally stay negative and cannot equal any positive key already
            ' loaded into the table.
            colNoteID.AutoIncrement = True
            colNoteID.AutoIncrementSeed = -1
            colNoteID.AutoIncrementStep = -1
            ' With nulls disallowed and noteid as primary key, each row needs a distinct, non-null
            ' noteid; adding a row that repeats a key already in the table throws a
            ' ConstraintException.
            colNoteID.AllowDBNull = False
            Me.PrimaryKey = New System.Data.DataColumn() {colNoteID}
        End Sub

        ''' <summary>
        ''' Looked up by name on every call; the row's Notes members read and write through it.
        ''' </summary>
        Public ReadOnly Property NotesColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Notes")
            End Get
        End Property

        <System.ComponentModel.Browsable(False)>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Casts the row at that position; an index outside 0 to Count-1 throws from the Rows
        ''' collection.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As ProfileNotesRow
            Get
                Return CType(Me.Rows(index), ProfileNotesRow)
            End Get
        End Property

        Public Event ProfileNotesRowChanging As ProfileNotesRowChangeEventHandler
        Public Event ProfileNotesRowChanged As ProfileNotesRowChangeEventHandler
        Public Event ProfileNotesRowDeleting As ProfileNotesRowChangeEventHandler
        Public Event ProfileNotesRowDeleted As ProfileNotesRowChangeEventHandler

        Public Overloads Sub AddProfileNotesRow(ByVal row As ProfileNotesRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Sets only Notes: ProfileID stays DBNull and noteid takes the next negative auto value.
        ''' Adding raises the changing and changed events with action Add.
        ''' </summary>
        Public Overloads Function AddProfileNotesRow(ByVal Notes As String) As ProfileNotesRow
            Dim row As ProfileNotesRow = CType(Me.NewRow, ProfileNotesRow)
            row("Notes") = Notes
            Me.Rows.Add(row)
            Return row
        End Function

        ''' <summary>
        ''' The row is detached until passed to AddProfileNotesRow, so it fires no events and takes
        ''' no part in updates before then.
        ''' </summary>
        Public Function NewProfileNotesRow() As ProfileNotesRow
            Return CType(Me.NewRow, ProfileNotesRow)
        End Function

        ''' <summary>
        ''' Rows.Remove drops the row outright instead of marking it Deleted, so a later adapter
        ''' update sends no delete for it; the row's Delete is the way to have the removal saved.
        ''' </summary>
        Public Sub RemoveProfileNotesRow(ByVal row As ProfileNotesRow)
            Me.Rows.Remove(row)
        End Sub

        Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator()
        End Function

        ''' <summary>
        ''' Lets Clone and Copy of the table produce a ProfileNotesDataTable, keeping typed access
        ''' on copies.
        ''' </summary>
        Protected Overrides Function CreateInstance() As System.Data.DataTable
            Return New ProfileNotesDataTable()
        End Function

        ''' <summary>
        ''' Makes NewRow return a ProfileNotesRow; the casts in AddProfileNotesRow and
        ''' NewProfileNotesRow depend on it.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New ProfileNotesRow(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            Return GetType(ProfileNotesRow)
        End Function

        Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
            ' The base call runs first so ordinary RowChanged handlers see the change before the
            ' typed event is raised with the same row and action.
            MyBase.OnRowChanged(e)
            RaiseEvent ProfileNotesRowChanged(Me, New ProfileNotesRowChangeEvent(CType(e.Row, ProfileNotesRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent ProfileNotesRowChanging(Me, New ProfileNotesRowChangeEvent(CType(e.Row, ProfileNotesRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent ProfileNotesRowDeleted(Me, New ProfileNotesRowChangeEvent(CType(e.Row, ProfileNotesRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleting(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent ProfileNotesRowDeleting(Me, New ProfileNotesRowChangeEvent(CType(e.Row, ProfileNotesRow), e.Action))
        End Sub
    End Class

    Partial Public Class ProfileNotesRow
        Inherits System.Data.DataRow

        ''' <summary>
        ''' Set once from the owning table when the row is built; every typed member reaches its
        ''' column through it.
        ''' </summary>
        Private tableProfileNotes As ProfileNotesDataTable

        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableProfileNotes = CType(Me.Table, ProfileNotesDataTable)
        End Sub

        Public Property Notes() As String
            Get
                ' A DBNull value cannot be cast to String and throws InvalidCastException, so
                ' callers check IsNotesNull first.
                Return CType(Me(Me.tableProfileNotes.NotesColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfileNotes.NotesColumn) = value
            End Set
        End Property

        Public Function IsNotesNull() As Boolean
            Return Me.IsNull(Me.tableProfileNotes.NotesColumn)
        End Function

        Public Sub SetNotesNull()
            Me(Me.tableProfileNotes.NotesColumn) = System.Convert.DBNull
        End Sub
    End Class

    Public Class ProfileNotesRowChangeEvent
        Inherits System.EventArgs

        Private eventRow As ProfileNotesRow
        Private eventAction As System.Data.DataRowAction

        ''' <summary>
        ''' Holds the row and action taken from the DataRowChangeEventArgs so handlers receive the
        ''' row already typed.
        ''' </summary>
        Public Sub New(ByVal row As ProfileNotesRow, ByVal action As System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As ProfileNotesRow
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
