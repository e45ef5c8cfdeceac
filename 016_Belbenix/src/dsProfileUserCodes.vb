''' <summary>
''' Typed DataSet dsProfileUserCodes: ProfileUserCodes.
''' Tables and columns are those that frmProfilesMain select and read (designer TableMappings, SELECT text,
''' typed row members); the column types follow the adapters' SqlParameters.
''' </summary>
<System.Serializable(), System.ComponentModel.DesignerCategoryAttribute("code"), System.ComponentModel.ToolboxItem(True), System.Xml.Serialization.XmlRootAttribute("dsProfileUserCodes")>
Partial Public Class dsProfileUserCodes
    Inherits System.Data.DataSet

    ''' <summary>
    ''' Typed handle to this DataSet's only table. The constructor sets it, InitVars rebinds it
    ''' after Clone, and the ProfileUserCodes property returns it as it stands.
    ''' </summary>
    Private tableProfileUserCodes As ProfileUserCodesDataTable

    ''' <summary>
    ''' Names the DataSet, sets its XML namespace, then creates the ProfileUserCodes table and adds
    ''' it to Tables. A new instance therefore already holds an empty table reachable by the name
    ''' InitVars uses.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsProfileUserCodes"
        Me.Namespace = "http://www.tempuri.org/dsProfileUserCodes.xsd"
        Me.tableProfileUserCodes = New ProfileUserCodesDataTable()
        ' Registration under the table's name is what lets InitVars find it with
        ' MyBase.Tables("ProfileUserCodes").
        MyBase.Tables.Add(Me.tableProfileUserCodes)
    End Sub

    ''' <summary>
    ''' Hidden from property browsers, and serialized by designers as contents rather than as a
    ''' replaceable reference.
    ''' </summary>
    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property ProfileUserCodes() As ProfileUserCodesDataTable
        Get
            Return Me.tableProfileUserCodes
        End Get
    End Property

    ''' <summary>
    ''' The base Clone copies the schema, without rows, into a new dsProfileUserCodes. InitVars then
    ''' makes the clone's field refer to the table in the clone's own Tables, so the typed property
    ''' and the collection agree.
    ''' </summary>
    Public Overrides Function Clone() As System.Data.DataSet
        Dim cln As dsProfileUserCodes = CType(MyBase.Clone, dsProfileUserCodes)
        cln.InitVars()
        Return cln
    End Function

    ''' <summary>
    ''' Finds the table by name. An absent table leaves the field Nothing, and a table of that name
    ''' that is not a ProfileUserCodesDataTable makes the CType throw InvalidCastException.
    ''' </summary>
    Friend Sub InitVars()
        Me.tableProfileUserCodes = CType(MyBase.Tables("ProfileUserCodes"), ProfileUserCodesDataTable)
    End Sub

    ''' <summary>
    ''' Handler signature for the four typed events on ProfileUserCodesDataTable: the sender is the
    ''' table, and e exposes the row as ProfileUserCodesRow together with its DataRowAction.
    ''' </summary>
    Public Delegate Sub ProfileUserCodesRowChangeEventHandler(ByVal sender As Object, ByVal e As ProfileUserCodesRowChangeEvent)

    <System.Serializable()>
    Partial Public Class ProfileUserCodesDataTable
        Inherits System.Data.DataTable
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' The base constructor receives the table name that InitVars and the XColumn lookups rely
        ''' on. Seven columns are added in a fixed order, and the ItemArray in
        ''' AddProfileUserCodesRow fills them by position. Nothing here sets a primary key, unique
        ''' constraint or AllowDBNull False, so duplicate CodeID values and DBNull anywhere are
        ''' allowed.
        ''' </summary>
        Public Sub New()
            MyBase.New("ProfileUserCodes")
            ' Column 0. Every other position shifts if a column is inserted before it.
            Me.Columns.Add("CodeID", GetType(Integer))
            Me.Columns.Add("UserCode", GetType(String))
            Me.Columns.Add("Format", GetType(String))
            Me.Columns.Add("UIType", GetType(String))
            Me.Columns.Add("FieldName", GetType(String))
            Me.Columns.Add("DateCreated", GetType(Date))
            Me.Columns.Add("DateChanged", GetType(Date))
        End Sub

        ''' <summary>
        ''' Resolves the column by name on each call rather than caching it, so the result follows
        ''' the live Columns collection and is Nothing if the column was removed or renamed.
        ''' </summary>
        Public ReadOnly Property CodeIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("CodeID")
            End Get
        End Property

        Public ReadOnly Property UserCodeColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("UserCode")
            End Get
        End Property

        ''' <summary>
        ''' The column and its accessor carry the name Format, which is also the name of a VB
        ''' runtime function; inside the row class the name refers to this property.
        ''' </summary>
        Public ReadOnly Property FormatColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Format")
            End Get
        End Property

        Public ReadOnly Property UITypeColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("UIType")
            End Get
        End Property

        Public ReadOnly Property FieldNameColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("FieldName")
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
        ''' Equals Rows.Count, so rows marked Deleted but not yet accepted are counted too.
        ''' </summary>
        <System.ComponentModel.Browsable(False)>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Index is zero-based: with 4 rows, Item(3) is the last row and Item(4) fails in the Rows
        ''' indexer.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As ProfileUserCodesRow
            Get
                Return CType(Me.Rows(index), ProfileUserCodesRow)
            End Get
        End Property

        ''' <summary>
        ''' Each typed event is raised from the matching override below, immediately after the base
        ''' DataTable event.
        ''' </summary>
        Public Event ProfileUserCodesRowChanging As ProfileUserCodesRowChangeEventHandler
        Public Event ProfileUserCodesRowChanged As ProfileUserCodesRowChangeEventHandler
        Public Event ProfileUserCodesRowDeleting As ProfileUserCodesRowChangeEventHandler
        Public Event ProfileUserCodesRowDeleted As ProfileUserCodesRowChangeEventHandler

        ''' <summary>
        ''' Accepts only a detached row created by this table. A row already in Rows, or one created
        ''' by another table, makes Rows.Add throw.
        ''' </summary>
        Public Overloads Sub AddProfileUserCodesRow(ByVal row As ProfileUserCodesRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Creates and attaches a row in one call. The Date parameters cannot carry Nothing as a
        ''' null: Nothing arrives as Date.MinValue, so use SetDateCreatedNull or SetDateChangedNull
        ''' afterwards when DBNull is wanted.
        ''' </summary>
        Public Overloads Function AddProfileUserCodesRow(ByVal CodeID As Integer, ByVal UserCode As String, ByVal Format As String, ByVal UIType As String, ByVal FieldName As String, ByVal DateCreated As Date, ByVal DateChanged As Date) As ProfileUserCodesRow
            Dim row As ProfileUserCodesRow = CType(Me.NewRow, ProfileUserCodesRow)
            ' Array order follows the constructor's column order: CodeID at 0, UserCode at 1,
            ' Format at 2, UIType at 3, FieldName at 4, DateCreated at 5, DateChanged at 6. A
            ' mismatch would put values in the wrong columns, or fail the type conversion.
            row.ItemArray = New Object() {CodeID, UserCode, Format, UIType, FieldName, DateCreated, DateChanged}
            Me.Rows.Add(row)
            Return row
        End Function

        ''' <summary>
        ''' The returned row is detached; its values stay out of the table until it is passed to
        ''' AddProfileUserCodesRow.
        ''' </summary>
        Public Function NewProfileUserCodesRow() As ProfileUserCodesRow
            Return CType(Me.NewRow, ProfileUserCodesRow)
        End Function

        ''' <summary>
        ''' Removes the row from Rows outright instead of marking it Deleted, so no delete is left
        ''' to send to a database afterwards.
        ''' </summary>
        Public Sub RemoveProfileUserCodesRow(ByVal row As ProfileUserCodesRow)
            Me.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' For Each walks Rows in order, including rows in the Deleted state, whose current values
        ''' cannot be read.
        ''' </summary>
        Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator()
        End Function

        ''' <summary>
        ''' Used when DataTable needs a new instance, for example in Clone and Copy, so copies
        ''' remain ProfileUserCodesDataTable.
        ''' </summary>
        Protected Overrides Function CreateInstance() As System.Data.DataTable
            Return New ProfileUserCodesDataTable()
        End Function

        ''' <summary>
        ''' All rows the table creates pass through here, which is what makes the casts to
        ''' ProfileUserCodesRow in Item, NewProfileUserCodesRow and the event overrides valid.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New ProfileUserCodesRow(builder)
        End Function

        ''' <summary>
        ''' DataTable uses this type when it allocates row arrays, so arrays such as the result of
        ''' Select are typed as ProfileUserCodesRow.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(ProfileUserCodesRow)
        End Function

        ''' <summary>
        ''' Base first, so untyped RowChanged subscribers run before typed ones. An exception thrown
        ''' by a typed handler escapes from the call that changed the row.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent ProfileUserCodesRowChanged(Me, New ProfileUserCodesRowChangeEvent(CType(e.Row, ProfileUserCodesRow), e.Action))
        End Sub

        ''' <summary>
        ''' Runs before the change is applied, with the same DataRowAction the base event carried.
        ''' </summary>
        Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent ProfileUserCodesRowChanging(Me, New ProfileUserCodesRowChangeEvent(CType(e.Row, ProfileUserCodesRow), e.Action))
        End Sub

        ''' <summary>
        ''' By now the row is Deleted, and handlers cannot read its current values.
        ''' </summary>
        Protected Overrides Sub OnRowDeleted(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent ProfileUserCodesRowDeleted(Me, New ProfileUserCodesRowChangeEvent(CType(e.Row, ProfileUserCodesRow), e.Action))
        End Sub

        ''' <summary>
        ''' Handlers still see the row's current values here, before deletion completes.
        ''' </summary>
        Protected Overrides Sub OnRowDeleting(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent ProfileUserCodesRowDeleting(Me, New ProfileUserCodesRowChangeEvent(CType(e.Row, ProfileUserCodesRow), e.Action))
        End Sub
    End Class

    Partial Public Class ProfileUserCodesRow
        Inherits System.Data.DataRow

        ''' <summary>
        ''' Set once when the row is built and used by every accessor to obtain the column objects.
        ''' </summary>
        Private tableProfileUserCodes As ProfileUserCodesDataTable

        ''' <summary>
        ''' Friend constructor: rows are produced only by the table through a DataRowBuilder.
        ''' Me.Table is valid by the time the cast runs.
        ''' </summary>
        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableProfileUserCodes = CType(Me.Table, ProfileUserCodesDataTable)
        End Sub

        ''' <summary>
        ''' On DBNull the CType to Integer throws InvalidCastException, so check IsCodeIDNull first.
        ''' The setter goes through the DataRow indexer, raising the table's change events and
        ''' turning an Unchanged row into Modified.
        ''' </summary>
        Public Property CodeID() As Integer
            Get
                Return CType(Me(Me.tableProfileUserCodes.CodeIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableProfileUserCodes.CodeIDColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' True only for DBNull; a stored 0 is a value and gives False.
        ''' </summary>
        Public Function IsCodeIDNull() As Boolean
            Return Me.IsNull(Me.tableProfileUserCodes.CodeIDColumn)
        End Function

        Public Sub SetCodeIDNull()
            Me(Me.tableProfileUserCodes.CodeIDColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' An empty string is a stored value: IsUserCodeNull returns False for it, and only DBNull
        ''' makes the getter throw.
        ''' </summary>
        Public Property UserCode() As String
            Get
                Return CType(Me(Me.tableProfileUserCodes.UserCodeColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfileUserCodes.UserCodeColumn) = value
            End Set
        End Property

        Public Function IsUserCodeNull() As Boolean
            Return Me.IsNull(Me.tableProfileUserCodes.UserCodeColumn)
        End Function

        Public Sub SetUserCodeNull()
            Me(Me.tableProfileUserCodes.UserCodeColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Same null rule as UserCode: the getter throws InvalidCastException on DBNull, so pair it
        ''' with IsFormatNull.
        ''' </summary>
        Public Property Format() As String
            Get
                Return CType(Me(Me.tableProfileUserCodes.FormatColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfileUserCodes.FormatColumn) = value
            End Set
        End Property

        Public Function IsFormatNull() As Boolean
            Return Me.IsNull(Me.tableProfileUserCodes.FormatColumn)
        End Function

        Public Sub SetFormatNull()
            Me(Me.tableProfileUserCodes.FormatColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Reading a null UIType throws rather than returning Nothing, so test IsUITypeNull before
        ''' reading.
        ''' </summary>
        Public Property UIType() As String
            Get
                Return CType(Me(Me.tableProfileUserCodes.UITypeColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfileUserCodes.UITypeColumn) = value
            End Set
        End Property

        Public Function IsUITypeNull() As Boolean
            Return Me.IsNull(Me.tableProfileUserCodes.UITypeColumn)
        End Function

        Public Sub SetUITypeNull()
            Me(Me.tableProfileUserCodes.UITypeColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Writing a value replaces the current version; within BeginEdit it goes to the proposed
        ''' version until EndEdit.
        ''' </summary>
        Public Property FieldName() As String
            Get
                Return CType(Me(Me.tableProfileUserCodes.FieldNameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfileUserCodes.FieldNameColumn) = value
            End Set
        End Property

        Public Function IsFieldNameNull() As Boolean
            Return Me.IsNull(Me.tableProfileUserCodes.FieldNameColumn)
        End Function

        Public Sub SetFieldNameNull()
            Me(Me.tableProfileUserCodes.FieldNameColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' A Date argument of Nothing is stored as Date.MinValue, not as DBNull. SetDateCreatedNull
        ''' is the way to clear it.
        ''' </summary>
        Public Property DateCreated() As Date
            Get
                Return CType(Me(Me.tableProfileUserCodes.DateCreatedColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableProfileUserCodes.DateCreatedColumn) = value
            End Set
        End Property

        Public Function IsDateCreatedNull() As Boolean
            Return Me.IsNull(Me.tableProfileUserCodes.DateCreatedColumn)
        End Function

        Public Sub SetDateCreatedNull()
            Me(Me.tableProfileUserCodes.DateCreatedColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Same conversion rules as DateCreated: reading DBNull throws InvalidCastException, and
        ''' Nothing written through the setter becomes Date.MinValue.
        ''' </summary>
        Public Property DateChanged() As Date
            Get
                Return CType(Me(Me.tableProfileUserCodes.DateChangedColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableProfileUserCodes.DateChangedColumn) = value
            End Set
        End Property

        Public Function IsDateChangedNull() As Boolean
            Return Me.IsNull(Me.tableProfileUserCodes.DateChangedColumn)
        End Function

        ''' <summary>
        ''' Writes DBNull.Value, which the column accepts because the constructor left AllowDBNull
        ''' at True.
        ''' </summary>
        Public Sub SetDateChangedNull()
            Me(Me.tableProfileUserCodes.DateChangedColumn) = System.Convert.DBNull
        End Sub
    End Class

    ''' <summary>
    ''' EventArgs for the typed events; the row and action are captured at construction and only
    ''' read afterwards.
    ''' </summary>
    Public Class ProfileUserCodesRowChangeEvent
        Inherits System.EventArgs

        Private eventRow As ProfileUserCodesRow
        Private eventAction As System.Data.DataRowAction

        Public Sub New(ByVal row As ProfileUserCodesRow, ByVal action As System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As ProfileUserCodesRow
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
