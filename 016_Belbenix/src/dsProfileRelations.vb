''' <summary>
''' Typed DataSet dsProfileRelations: ProfileRelations.
''' Tables and columns are those that frmProfilesMainRelatedProfiles select and read (designer TableMappings, SELECT text,
''' typed row members); the column types follow the adapters' SqlParameters.
''' </summary>
<System.Serializable(), System.ComponentModel.DesignerCategoryAttribute("code"), System.ComponentModel.ToolboxItem(True), System.Xml.Serialization.XmlRootAttribute("dsProfileRelations")>
Partial Public Class dsProfileRelations
    Inherits System.Data.DataSet

    ''' <summary>
    ''' Holds the one table the DataSet exposes. The constructor sets it, and InitVars re-reads it
    ''' on a clone, so it always names the instance that is actually in Tables.
    ''' </summary>
    Private tableProfileRelations As ProfileRelationsDataTable

    ''' <summary>
    ''' Gives the DataSet its name and XML namespace, builds the table and registers it. The table
    ''' is built under the name "ProfileRelations", and InitVars later looks it up by that exact
    ''' string, so the two names must stay equal.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsProfileRelations"
        ' This namespace is written into XML and schema output of the DataSet. Readers of that XML
        ' must use the same namespace to map elements back onto this table.
        Me.Namespace = "http://www.tempuri.org/dsProfileRelations.xsd"
        Me.tableProfileRelations = New ProfileRelationsDataTable()
        ' Registering the table in Tables is what makes Clone, Copy, Merge, Clear and XML reading
        ' or writing see it. Keeping it only in the private field would leave it outside every
        ' DataSet operation.
        MyBase.Tables.Add(Me.tableProfileRelations)
    End Sub

    ''' <summary>
    ''' Hidden from the property grid, while its content (the table) is what designer serialization
    ''' writes. Callers reach the typed table here instead of going through Tables by name and
    ''' casting.
    ''' </summary>
    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property ProfileRelations() As ProfileRelationsDataTable
        Get
            ' Returns the cached field. On a clone this is correct only because Clone runs
            ' InitVars before handing the copy out.
            Return Me.tableProfileRelations
        End Get
    End Property

    ''' <summary>
    ''' Clone copies the structure (tables and columns) but no rows. The base call builds the new
    ''' instance, so the copy's private field does not yet refer to the table held in the copy's own
    ''' Tables collection. InitVars re-points it, and without that step ProfileRelations on the
    ''' clone could return a table that is not part of the clone.
    ''' </summary>
    Public Overrides Function Clone() As System.Data.DataSet
        Dim cln As dsProfileRelations = CType(MyBase.Clone, dsProfileRelations)
        cln.InitVars()
        Return cln
    End Function

    ''' <summary>
    ''' Re-binds the field by table name. If no table of that name exists the field becomes Nothing.
    ''' If a table of that name exists but is a plain DataTable, the cast throws
    ''' InvalidCastException.
    ''' </summary>
    Friend Sub InitVars()
        Me.tableProfileRelations = CType(MyBase.Tables("ProfileRelations"), ProfileRelationsDataTable)
    End Sub

    ''' <summary>
    ''' Signature shared by the four typed row events. The argument carries the row already cast to
    ''' ProfileRelationsRow, so handlers need no cast.
    ''' </summary>
    Public Delegate Sub ProfileRelationsRowChangeEventHandler(ByVal sender As Object, ByVal e As ProfileRelationsRowChangeEvent)

    <System.Serializable()>
    Partial Public Class ProfileRelationsDataTable
        Inherits System.Data.DataTable
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' The order in which columns are added fixes their ordinal positions, and
        ''' AddProfileRelationsRow fills ItemArray by those positions. No primary key, unique
        ''' constraint, default value or AllowDBNull change is declared, so every column accepts
        ''' DBNull and duplicate IDs are accepted. Each name string here must match the string in
        ''' its column accessor below.
        ''' </summary>
        Public Sub New()
            MyBase.New("ProfileRelations")
            Me.Columns.Add("ASF", GetType(String))
            Me.Columns.Add("WorkPhone", GetType(String))
            Me.Columns.Add("HomePhone", GetType(String))
            Me.Columns.Add("Email", GetType(String))
            Me.Columns.Add("RelationType", GetType(String))
            Me.Columns.Add("InvRelationType", GetType(String))
            ' Boolean flag columns: the two primary-relation flags here, and further down
            ' MainContact, ReceivesCommunication, RelIsEditor, OrgInd and BillingContact. Their
            ' row getters cast to Boolean, so a DBNull value in them makes the getter throw.
            Me.Columns.Add("RelationTypePrimaryRelation", GetType(Boolean))
            Me.Columns.Add("InvRelationTypePrimaryRelation", GetType(Boolean))
            ' Integer key and reference columns. They are not auto-increment and not keyed, so the
            ' values come only from the caller or from a fill.
            Me.Columns.Add("RelationID", GetType(Integer))
            Me.Columns.Add("ProfileID", GetType(Integer))
            Me.Columns.Add("RelProfileID", GetType(Integer))
            Me.Columns.Add("RelationTypeID", GetType(Integer))
            Me.Columns.Add("InvRelationTypeID", GetType(Integer))
            ' Expr1 and Expr2 are kept as plain strings under the names they are given here.
            Me.Columns.Add("Expr1", GetType(String))
            Me.Columns.Add("Expr2", GetType(String))
            ' Date columns whose getters throw on DBNull, like the other value-type columns.
            Me.Columns.Add("DateCreated", GetType(Date))
            Me.Columns.Add("DateChanged", GetType(Date))
            Me.Columns.Add("MainContact", GetType(Boolean))
            Me.Columns.Add("ReceivesCommunication", GetType(Boolean))
            Me.Columns.Add("Title", GetType(String))
            Me.Columns.Add("RelIsEditor", GetType(Boolean))
            Me.Columns.Add("OrgInd", GetType(Boolean))
            Me.Columns.Add("ProfilePermissionId", GetType(Integer))
            Me.Columns.Add("BillingContact", GetType(Boolean))
        End Sub

        ''' <summary>
        ''' Every column accessor looks the column up by name on each call instead of caching it.
        ''' Renaming a column therefore needs both this string and the constructor string changed. A
        ''' mismatch makes the lookup return Nothing, and the row properties that pass that column
        ''' on would then fail.
        ''' </summary>
        Public ReadOnly Property ASFColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ASF")
            End Get
        End Property

        Public ReadOnly Property WorkPhoneColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("WorkPhone")
            End Get
        End Property

        Public ReadOnly Property HomePhoneColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("HomePhone")
            End Get
        End Property

        Public ReadOnly Property EmailColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Email")
            End Get
        End Property

        Public ReadOnly Property RelationTypeColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("RelationType")
            End Get
        End Property

        Public ReadOnly Property InvRelationTypeColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("InvRelationType")
            End Get
        End Property

        ''' <summary>
        ''' Accessor for one of the two Boolean primary-relation columns; the same name lookup
        ''' applies.
        ''' </summary>
        Public ReadOnly Property RelationTypePrimaryRelationColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("RelationTypePrimaryRelation")
            End Get
        End Property

        Public ReadOnly Property InvRelationTypePrimaryRelationColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("InvRelationTypePrimaryRelation")
            End Get
        End Property

        ''' <summary>
        ''' Integer ID column accessors start here; their row getters cast to Integer.
        ''' </summary>
        Public ReadOnly Property RelationIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("RelationID")
            End Get
        End Property

        Public ReadOnly Property ProfileIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ProfileID")
            End Get
        End Property

        Public ReadOnly Property RelProfileIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("RelProfileID")
            End Get
        End Property

        Public ReadOnly Property RelationTypeIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("RelationTypeID")
            End Get
        End Property

        Public ReadOnly Property InvRelationTypeIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("InvRelationTypeID")
            End Get
        End Property

        Public ReadOnly Property Expr1Column() As System.Data.DataColumn
            Get
                Return Me.Columns("Expr1")
            End Get
        End Property

        Public ReadOnly Property Expr2Column() As System.Data.DataColumn
            Get
                Return Me.Columns("Expr2")
            End Get
        End Property

        ''' <summary>
        ''' The date column accessors follow; they are read by the row's DateCreated and DateChanged
        ''' properties.
        ''' </summary>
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

        Public ReadOnly Property MainContactColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("MainContact")
            End Get
        End Property

        Public ReadOnly Property ReceivesCommunicationColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ReceivesCommunication")
            End Get
        End Property

        Public ReadOnly Property TitleColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Title")
            End Get
        End Property

        Public ReadOnly Property RelIsEditorColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("RelIsEditor")
            End Get
        End Property

        Public ReadOnly Property OrgIndColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("OrgInd")
            End Get
        End Property

        ''' <summary>
        ''' ProfilePermissionId is the only Integer column after the dates; its name keeps the
        ''' lower-case "Id" spelling, which the lookup must match exactly.
        ''' </summary>
        Public ReadOnly Property ProfilePermissionIdColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ProfilePermissionId")
            End Get
        End Property

        Public ReadOnly Property BillingContactColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("BillingContact")
            End Get
        End Property

        ''' <summary>
        ''' Counts everything in Rows, which includes rows marked Deleted until AcceptChanges runs.
        ''' Detached rows made by NewProfileRelationsRow are not counted.
        ''' </summary>
        <System.ComponentModel.Browsable(False)>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Typed indexer over Rows, e.g. table(0) gives the first row as ProfileRelationsRow. An
        ''' index outside 0 to Count - 1 throws. The cast holds because NewRowFromBuilder makes
        ''' every row of this table a ProfileRelationsRow.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As ProfileRelationsRow
            Get
                Return CType(Me.Rows(index), ProfileRelationsRow)
            End Get
        End Property

        ''' <summary>
        ''' Raised from the OnRow overrides below, after the base DataTable events. They fire for
        ''' every add, change, delete and commit, including those caused by a fill.
        ''' </summary>
        Public Event ProfileRelationsRowChanging As ProfileRelationsRowChangeEventHandler
        Public Event ProfileRelationsRowChanged As ProfileRelationsRowChangeEventHandler
        Public Event ProfileRelationsRowDeleting As ProfileRelationsRowChangeEventHandler
        Public Event ProfileRelationsRowDeleted As ProfileRelationsRowChangeEventHandler

        ''' <summary>
        ''' Adds a row that this table created, normally via NewProfileRelationsRow. A row that
        ''' already belongs to a table, this one or another, is rejected by Rows.Add.
        ''' </summary>
        Public Overloads Sub AddProfileRelationsRow(ByVal row As ProfileRelationsRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Builds and adds a row in one call. The parameters are value types for the Boolean,
        ''' Integer and Date columns, so this overload cannot store DBNull in them. To leave such a
        ''' column null, add the row this way and then call the matching SetXNull, or use
        ''' NewProfileRelationsRow instead.
        ''' </summary>
        Public Overloads Function AddProfileRelationsRow(ByVal ASF As String, ByVal WorkPhone As String, ByVal HomePhone As String, ByVal Email As String, ByVal RelationType As String, ByVal InvRelationType As String, ByVal RelationTypePrimaryRelation As Boolean, ByVal InvRelationTypePrimaryRelation As Boolean, ByVal RelationID As Integer, ByVal ProfileID As Integer, ByVal RelProfileID As Integer, ByVal RelationTypeID As Integer, ByVal InvRelationTypeID As Integer, ByVal Expr1 As String, ByVal Expr2 As String, ByVal DateCreated As Date, ByVal DateChanged As Date, ByVal MainContact As Boolean, ByVal ReceivesCommunication As Boolean, ByVal Title As String, ByVal RelIsEditor As Boolean, ByVal OrgInd As Boolean, ByVal ProfilePermissionId As Integer, ByVal BillingContact As Boolean) As ProfileRelationsRow
            Dim row As ProfileRelationsRow = CType(Me.NewRow, ProfileRelationsRow)
            ' ItemArray is positional. ASF goes to ordinal 0, BillingContact to ordinal 23, and
            ' ProfileID to ordinal 9 after the six strings, two Booleans and RelationID.
            ' Reordering either this array or the constructor's column list shifts every value
            ' into the wrong column.
            row.ItemArray = New Object() {ASF, WorkPhone, HomePhone, Email, RelationType, InvRelationType, RelationTypePrimaryRelation, InvRelationTypePrimaryRelation, RelationID, ProfileID, RelProfileID, RelationTypeID, InvRelationTypeID, Expr1, Expr2, DateCreated, DateChanged, MainContact, ReceivesCommunication, Title, RelIsEditor, OrgInd, ProfilePermissionId, BillingContact}
            ' Adding raises ProfileRelationsRowChanging and ProfileRelationsRowChanged with action
            ' Add. The row enters state Added.
            Me.Rows.Add(row)
            Return row
        End Function

        ''' <summary>
        ''' Returns a detached row that has this table's schema. It is not in Rows, is not counted,
        ''' and raises no event until it is passed to AddProfileRelationsRow.
        ''' </summary>
        Public Function NewProfileRelationsRow() As ProfileRelationsRow
            Return CType(Me.NewRow, ProfileRelationsRow)
        End Function

        ''' <summary>
        ''' Rows.Remove takes the row out of the collection outright, unlike Delete, which keeps it
        ''' with state Deleted. A data adapter update therefore never sees a removed row as a
        ''' deletion.
        ''' </summary>
        Public Sub RemoveProfileRelationsRow(ByVal row As ProfileRelationsRow)
            Me.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' Enumerates Rows, so a For Each over the table yields the rows, including Deleted ones,
        ''' each of runtime type ProfileRelationsRow.
        ''' </summary>
        Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator()
        End Function

        ''' <summary>
        ''' The base DataTable calls this when it needs a fresh table of the same type, as in Clone
        ''' and Copy. That keeps cloned tables typed, which InitVars' cast depends on.
        ''' </summary>
        Protected Overrides Function CreateInstance() As System.Data.DataTable
            Return New ProfileRelationsDataTable()
        End Function

        ''' <summary>
        ''' Every path that creates a row goes through this factory, including NewRow, Rows.Add with
        ''' values and adapter fills. That is why each cast to ProfileRelationsRow elsewhere in this
        ''' table succeeds.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New ProfileRelationsRow(builder)
        End Function

        ''' <summary>
        ''' Reports the typed row class to the base DataTable, to match the factory above.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(ProfileRelationsRow)
        End Function

        ''' <summary>
        ''' The base call runs first, so handlers on the plain RowChanged event see the change
        ''' before handlers on the typed event. Both receive the same row and action.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent ProfileRelationsRowChanged(Me, New ProfileRelationsRowChangeEvent(CType(e.Row, ProfileRelationsRow), e.Action))
        End Sub

        ''' <summary>
        ''' Raised before the change is committed to the row. A handler that throws here stops the
        ''' add or change.
        ''' </summary>
        Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent ProfileRelationsRowChanging(Me, New ProfileRelationsRowChangeEvent(CType(e.Row, ProfileRelationsRow), e.Action))
        End Sub

        ''' <summary>
        ''' Fires after a row is marked Deleted; reading its current column values then throws,
        ''' because a deleted row has no current version.
        ''' </summary>
        Protected Overrides Sub OnRowDeleted(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent ProfileRelationsRowDeleted(Me, New ProfileRelationsRowChangeEvent(CType(e.Row, ProfileRelationsRow), e.Action))
        End Sub

        ''' <summary>
        ''' Fires before deletion, while the row's values can still be read.
        ''' </summary>
        Protected Overrides Sub OnRowDeleting(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent ProfileRelationsRowDeleting(Me, New ProfileRelationsRowChangeEvent(CType(e.Row, ProfileRelationsRow), e.Action))
        End Sub
    End Class

    Partial Public Class ProfileRelationsRow
        Inherits System.Data.DataRow

        ''' <summary>
        ''' Caches the owning typed table so that each property can use the typed column accessors
        ''' without casting Me.Table every time.
        ''' </summary>
        Private tableProfileRelations As ProfileRelationsDataTable

        ''' <summary>
        ''' Friend, so rows are built only through NewRowFromBuilder and never stand alone without a
        ''' table.
        ''' </summary>
        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' Me.Table is set from the builder, so the cast succeeds for rows made by
            ' ProfileRelationsDataTable.
            Me.tableProfileRelations = CType(Me.Table, ProfileRelationsDataTable)
        End Sub

        ''' <summary>
        ''' The getter casts the stored value. When the column holds DBNull the cast throws
        ''' InvalidCastException, so callers check IsASFNull first when the value may be null. The
        ''' other string properties below follow the same rule.
        ''' </summary>
        Public Property ASF() As String
            Get
                Return CType(Me(Me.tableProfileRelations.ASFColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfileRelations.ASFColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Each IsXNull function tests the current value for DBNull. It is the only check to make
        ''' before reading a column that may hold no value.
        ''' </summary>
        Public Function IsASFNull() As Boolean
            Return Me.IsNull(Me.tableProfileRelations.ASFColumn)
        End Function

        ''' <summary>
        ''' Each SetXNull method stores DBNull, which is how a column is cleared. For the Boolean,
        ''' Integer and Date columns it is the only way, because those property setters take value
        ''' types.
        ''' </summary>
        Public Sub SetASFNull()
            Me(Me.tableProfileRelations.ASFColumn) = System.Convert.DBNull
        End Sub

        Public Property WorkPhone() As String
            Get
                Return CType(Me(Me.tableProfileRelations.WorkPhoneColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfileRelations.WorkPhoneColumn) = value
            End Set
        End Property

        Public Function IsWorkPhoneNull() As Boolean
            Return Me.IsNull(Me.tableProfileRelations.WorkPhoneColumn)
        End Function

        Public Sub SetWorkPhoneNull()
            Me(Me.tableProfileRelations.WorkPhoneColumn) = System.Convert.DBNull
        End Sub

        Public Property HomePhone() As String
            Get
                Return CType(Me(Me.tableProfileRelations.HomePhoneColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfileRelations.HomePhoneColumn) = value
            End Set
        End Property

        Public Function IsHomePhoneNull() As Boolean
            Return Me.IsNull(Me.tableProfileRelations.HomePhoneColumn)
        End Function

        Public Sub SetHomePhoneNull()
            Me(Me.tableProfileRelations.HomePhoneColumn) = System.Convert.DBNull
        End Sub

        Public Property Email() As String
            Get
                Return CType(Me(Me.tableProfileRelations.EmailColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfileRelations.EmailColumn) = value
            End Set
        End Property

        Public Function IsEmailNull() As Boolean
            Return Me.IsNull(Me.tableProfileRelations.EmailColumn)
        End Function

        Public Sub SetEmailNull()
            Me(Me.tableProfileRelations.EmailColumn) = System.Convert.DBNull
        End Sub

        Public Property RelationType() As String
            Get
                Return CType(Me(Me.tableProfileRelations.RelationTypeColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfileRelations.RelationTypeColumn) = value
            End Set
        End Property

        Public Function IsRelationTypeNull() As Boolean
            Return Me.IsNull(Me.tableProfileRelations.RelationTypeColumn)
        End Function

        Public Sub SetRelationTypeNull()
            Me(Me.tableProfileRelations.RelationTypeColumn) = System.Convert.DBNull
        End Sub

        Public Property InvRelationType() As String
            Get
                Return CType(Me(Me.tableProfileRelations.InvRelationTypeColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfileRelations.InvRelationTypeColumn) = value
            End Set
        End Property

        Public Function IsInvRelationTypeNull() As Boolean
            Return Me.IsNull(Me.tableProfileRelations.InvRelationTypeColumn)
        End Function

        Public Sub SetInvRelationTypeNull()
            Me(Me.tableProfileRelations.InvRelationTypeColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Reading this Boolean when the column holds DBNull throws instead of returning False. A
        ''' null flag and a False flag are different states here.
        ''' </summary>
        Public Property RelationTypePrimaryRelation() As Boolean
            Get
                Return CType(Me(Me.tableProfileRelations.RelationTypePrimaryRelationColumn), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableProfileRelations.RelationTypePrimaryRelationColumn) = value
            End Set
        End Property

        Public Function IsRelationTypePrimaryRelationNull() As Boolean
            Return Me.IsNull(Me.tableProfileRelations.RelationTypePrimaryRelationColumn)
        End Function

        Public Sub SetRelationTypePrimaryRelationNull()
            Me(Me.tableProfileRelations.RelationTypePrimaryRelationColumn) = System.Convert.DBNull
        End Sub

        Public Property InvRelationTypePrimaryRelation() As Boolean
            Get
                Return CType(Me(Me.tableProfileRelations.InvRelationTypePrimaryRelationColumn), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableProfileRelations.InvRelationTypePrimaryRelationColumn) = value
            End Set
        End Property

        Public Function IsInvRelationTypePrimaryRelationNull() As Boolean
            Return Me.IsNull(Me.tableProfileRelations.InvRelationTypePrimaryRelationColumn)
        End Function

        Public Sub SetInvRelationTypePrimaryRelationNull()
            Me(Me.tableProfileRelations.InvRelationTypePrimaryRelationColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Integer getter: a DBNull RelationID throws instead of reading as 0, so a row added
        ''' without an ID must be tested with IsRelationIDNull.
        ''' </summary>
        Public Property RelationID() As Integer
            Get
                Return CType(Me(Me.tableProfileRelations.RelationIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableProfileRelations.RelationIDColumn) = value
            End Set
        End Property

        Public Function IsRelationIDNull() As Boolean
            Return Me.IsNull(Me.tableProfileRelations.RelationIDColumn)
        End Function

        Public Sub SetRelationIDNull()
            Me(Me.tableProfileRelations.RelationIDColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' ProfileID and RelProfileID both hold integer profile keys; neither is checked against
        ''' any other table.
        ''' </summary>
        Public Property ProfileID() As Integer
            Get
                Return CType(Me(Me.tableProfileRelations.ProfileIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableProfileRelations.ProfileIDColumn) = value
            End Set
        End Property

        Public Function IsProfileIDNull() As Boolean
            Return Me.IsNull(Me.tableProfileRelations.ProfileIDColumn)
        End Function

        Public Sub SetProfileIDNull()
            Me(Me.tableProfileRelations.ProfileIDColumn) = System.Convert.DBNull
        End Sub

        Public Property RelProfileID() As Integer
            Get
                Return CType(Me(Me.tableProfileRelations.RelProfileIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableProfileRelations.RelProfileIDColumn) = value
            End Set
        End Property

        Public Function IsRelProfileIDNull() As Boolean
            Return Me.IsNull(Me.tableProfileRelations.RelProfileIDColumn)
        End Function

        Public Sub SetRelProfileIDNull()
            Me(Me.tableProfileRelations.RelProfileIDColumn) = System.Convert.DBNull
        End Sub

        Public Property RelationTypeID() As Integer
            Get
                Return CType(Me(Me.tableProfileRelations.RelationTypeIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableProfileRelations.RelationTypeIDColumn) = value
            End Set
        End Property

        Public Function IsRelationTypeIDNull() As Boolean
            Return Me.IsNull(Me.tableProfileRelations.RelationTypeIDColumn)
        End Function

        Public Sub SetRelationTypeIDNull()
            Me(Me.tableProfileRelations.RelationTypeIDColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Same cast-on-read rule: a DBNull value throws instead of giving a default Integer.
        ''' </summary>
        Public Property InvRelationTypeID() As Integer
            Get
                Return CType(Me(Me.tableProfileRelations.InvRelationTypeIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableProfileRelations.InvRelationTypeIDColumn) = value
            End Set
        End Property

        Public Function IsInvRelationTypeIDNull() As Boolean
            Return Me.IsNull(Me.tableProfileRelations.InvRelationTypeIDColumn)
        End Function

        Public Sub SetInvRelationTypeIDNull()
            Me(Me.tableProfileRelations.InvRelationTypeIDColumn) = System.Convert.DBNull
        End Sub

        Public Property Expr1() As String
            Get
                Return CType(Me(Me.tableProfileRelations.Expr1Column), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfileRelations.Expr1Column) = value
            End Set
        End Property

        Public Function IsExpr1Null() As Boolean
            Return Me.IsNull(Me.tableProfileRelations.Expr1Column)
        End Function

        Public Sub SetExpr1Null()
            Me(Me.tableProfileRelations.Expr1Column) = System.Convert.DBNull
        End Sub

        Public Property Expr2() As String
            Get
                Return CType(Me(Me.tableProfileRelations.Expr2Column), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfileRelations.Expr2Column) = value
            End Set
        End Property

        Public Function IsExpr2Null() As Boolean
            Return Me.IsNull(Me.tableProfileRelations.Expr2Column)
        End Function

        Public Sub SetExpr2Null()
            Me(Me.tableProfileRelations.Expr2Column) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Date getter. A DBNull value throws, it does not return Date.MinValue, so a missing
        ''' creation date must be tested with IsDateCreatedNull.
        ''' </summary>
        Public Property DateCreated() As Date
            Get
                Return CType(Me(Me.tableProfileRelations.DateCreatedColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableProfileRelations.DateCreatedColumn) = value
            End Set
        End Property

        Public Function IsDateCreatedNull() As Boolean
            Return Me.IsNull(Me.tableProfileRelations.DateCreatedColumn)
        End Function

        Public Sub SetDateCreatedNull()
            Me(Me.tableProfileRelations.DateCreatedColumn) = System.Convert.DBNull
        End Sub

        Public Property DateChanged() As Date
            Get
                Return CType(Me(Me.tableProfileRelations.DateChangedColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableProfileRelations.DateChangedColumn) = value
            End Set
        End Property

        Public Function IsDateChangedNull() As Boolean
            Return Me.IsNull(Me.tableProfileRelations.DateChangedColumn)
        End Function

        Public Sub SetDateChangedNull()
            Me(Me.tableProfileRelations.DateChangedColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' One of several Boolean flags stored per row; nothing in this class keeps MainContact
        ''' unique across rows.
        ''' </summary>
        Public Property MainContact() As Boolean
            Get
                Return CType(Me(Me.tableProfileRelations.MainContactColumn), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableProfileRelations.MainContactColumn) = value
            End Set
        End Property

        Public Function IsMainContactNull() As Boolean
            Return Me.IsNull(Me.tableProfileRelations.MainContactColumn)
        End Function

        Public Sub SetMainContactNull()
            Me(Me.tableProfileRelations.MainContactColumn) = System.Convert.DBNull
        End Sub

        Public Property ReceivesCommunication() As Boolean
            Get
                Return CType(Me(Me.tableProfileRelations.ReceivesCommunicationColumn), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableProfileRelations.ReceivesCommunicationColumn) = value
            End Set
        End Property

        Public Function IsReceivesCommunicationNull() As Boolean
            Return Me.IsNull(Me.tableProfileRelations.ReceivesCommunicationColumn)
        End Function

        Public Sub SetReceivesCommunicationNull()
            Me(Me.tableProfileRelations.ReceivesCommunicationColumn) = System.Convert.DBNull
        End Sub

        Public Property Title() As String
            Get
                Return CType(Me(Me.tableProfileRelations.TitleColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfileRelations.TitleColumn) = value
            End Set
        End Property

        Public Function IsTitleNull() As Boolean
            Return Me.IsNull(Me.tableProfileRelations.TitleColumn)
        End Function

        Public Sub SetTitleNull()
            Me(Me.tableProfileRelations.TitleColumn) = System.Convert.DBNull
        End Sub

        Public Property RelIsEditor() As Boolean
            Get
                Return CType(Me(Me.tableProfileRelations.RelIsEditorColumn), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableProfileRelations.RelIsEditorColumn) = value
            End Set
        End Property

        Public Function IsRelIsEditorNull() As Boolean
            Return Me.IsNull(Me.tableProfileRelations.RelIsEditorColumn)
        End Function

        Public Sub SetRelIsEditorNull()
            Me(Me.tableProfileRelations.RelIsEditorColumn) = System.Convert.DBNull
        End Sub

        Public Property OrgInd() As Boolean
            Get
                Return CType(Me(Me.tableProfileRelations.OrgIndColumn), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableProfileRelations.OrgIndColumn) = value
            End Set
        End Property

        Public Function IsOrgIndNull() As Boolean
            Return Me.IsNull(Me.tableProfileRelations.OrgIndColumn)
        End Function

        Public Sub SetOrgIndNull()
            Me(Me.tableProfileRelations.OrgIndColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Integer accessor for ProfilePermissionId; it uses the same cast and null rule as the
        ''' other ID columns.
        ''' </summary>
        Public Property ProfilePermissionId() As Integer
            Get
                Return CType(Me(Me.tableProfileRelations.ProfilePermissionIdColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableProfileRelations.ProfilePermissionIdColumn) = value
            End Set
        End Property

        Public Function IsProfilePermissionIdNull() As Boolean
            Return Me.IsNull(Me.tableProfileRelations.ProfilePermissionIdColumn)
        End Function

        Public Sub SetProfilePermissionIdNull()
            Me(Me.tableProfileRelations.ProfilePermissionIdColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Last column, at ordinal 23, matching the final element of the AddProfileRelationsRow
        ''' value array.
        ''' </summary>
        Public Property BillingContact() As Boolean
            Get
                Return CType(Me(Me.tableProfileRelations.BillingContactColumn), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableProfileRelations.BillingContactColumn) = value
            End Set
        End Property

        Public Function IsBillingContactNull() As Boolean
            Return Me.IsNull(Me.tableProfileRelations.BillingContactColumn)
        End Function

        Public Sub SetBillingContactNull()
            Me(Me.tableProfileRelations.BillingContactColumn) = System.Convert.DBNull
        End Sub
    End Class

    ''' <summary>
    ''' Event arguments for the four typed row events; they are built inside the table's OnRow
    ''' overrides.
    ''' </summary>
    Public Class ProfileRelationsRowChangeEvent
        Inherits System.EventArgs

        Private eventRow As ProfileRelationsRow
        Private eventAction As System.Data.DataRowAction

        ''' <summary>
        ''' Stores the row and action as they are when the event is raised. The row is held by
        ''' reference, so later changes to it show through Row.
        ''' </summary>
        Public Sub New(ByVal row As ProfileRelationsRow, ByVal action As System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        ''' <summary>
        ''' The affected row, already typed. During a Deleted event its current values cannot be
        ''' read.
        ''' </summary>
        Public ReadOnly Property Row() As ProfileRelationsRow
            Get
                Return Me.eventRow
            End Get
        End Property

        ''' <summary>
        ''' The kind of change, such as Add, Change, Delete or Commit, copied from the base event
        ''' arguments.
        ''' </summary>
        Public ReadOnly Property Action() As System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
