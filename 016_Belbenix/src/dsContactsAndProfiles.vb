''' <summary>
''' Typed DataSet dsContactsAndProfiles: Profile.
''' Tables and columns are those that frmSalesOpportunityMain, frmTasksMain, sql:daContacts select and read (designer TableMappings, SELECT text,
''' typed row members); the column types follow the adapters' SqlParameters.
''' </summary>
<System.Serializable(), System.ComponentModel.DesignerCategoryAttribute("code"), System.ComponentModel.ToolboxItem(True), System.Xml.Serialization.XmlRootAttribute("dsContactsAndProfiles")>
Partial Public Class dsContactsAndProfiles
    Inherits System.Data.DataSet

    ''' <summary>
    ''' The only table this DataSet holds. The constructor fills it in, and InitVars fills it in
    ''' again after Clone. The Profile property and all outside access read it directly, so it must
    ''' always point at the table that is really in Tables.
    ''' </summary>
    Private tableProfile As ProfileDataTable

    ''' <summary>
    ''' Builds the schema right away. It sets the DataSet name and namespace, which become the root
    ''' element and namespace when the set is written as XML. Then it creates the Profile table and
    ''' adds it to Tables. The table must be added under the name "Profile", because InitVars later
    ''' finds it by that name.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsContactsAndProfiles"
        Me.Namespace = "http://www.tempuri.org/dsContactsAndProfiles.xsd"
        Me.tableProfile = New ProfileDataTable()
        MyBase.Tables.Add(Me.tableProfile)
    End Sub

    ''' <summary>
    ''' Returns the cached field without a lookup. Browsable(False) hides it from the property grid,
    ''' and Content tells the designer to serialize the table's contents rather than the property
    ''' itself.
    ''' </summary>
    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property Profile() As ProfileDataTable
        Get
            Return Me.tableProfile
        End Get
    End Property

    ''' <summary>
    ''' MyBase.Clone copies the schema but not the rows. It builds a new object of the runtime type,
    ''' which is why the CType to dsContactsAndProfiles succeeds. The clone's field is then set
    ''' again through InitVars so that it refers to the clone's own Profile table.
    ''' </summary>
    Public Overrides Function Clone() As System.Data.DataSet
        Dim cln As dsContactsAndProfiles = CType(MyBase.Clone, dsContactsAndProfiles)
        cln.InitVars()
        Return cln
    End Function

    ''' <summary>
    ''' Re-reads the table by name from Tables. If no table named "Profile" exists, the name lookup
    ''' returns Nothing, and the Profile property would then return Nothing as well.
    ''' </summary>
    Friend Sub InitVars()
        Me.tableProfile = CType(MyBase.Tables("Profile"), ProfileDataTable)
    End Sub

    ''' <summary>
    ''' One signature is shared by all four typed row events, so a single handler can serve
    ''' changing, changed, deleting and deleted.
    ''' </summary>
    Public Delegate Sub ProfileRowChangeEventHandler(ByVal sender As Object, ByVal e As ProfileRowChangeEvent)

    <System.Serializable()>
    Partial Public Class ProfileDataTable
        Inherits System.Data.DataTable
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Column order matters. The long AddProfileRow overload fills columns by position through
        ''' ItemArray, so ASF must stay at index 0 and Subject at index 12. Inserting or moving a
        ''' column here means changing that array too. No column sets AllowDBNull to False, so every
        ''' column accepts DBNull.
        ''' </summary>
        Public Sub New()
            MyBase.New("Profile")
            Me.Columns.Add("ASF", GetType(String))
            Me.Columns.Add("ContactId", GetType(Integer))
            Me.Columns.Add("ProfileId", GetType(Integer))
            Me.Columns.Add("ContactDate", GetType(Date))
            Me.Columns.Add("ContactType", GetType(String))
            Me.Columns.Add("Descr", GetType(String))
            Me.Columns.Add("DateCreated", GetType(Date))
            Me.Columns.Add("DateChanged", GetType(Date))
            Me.Columns.Add("ReminderDate", GetType(Date))
            Me.Columns.Add("TalkedWith", GetType(String))
            Me.Columns.Add("Contactee", GetType(String))
            Me.Columns.Add("ContacteeUserNum", GetType(Integer))
            Me.Columns.Add("Subject", GetType(String))
        End Sub

        ''' <summary>
        ''' Each column property looks up its column by name on every call. The ProfileRow accessors
        ''' go through these properties, so renaming a column in the constructor without renaming it
        ''' here would make the lookup return Nothing.
        ''' </summary>
        Public ReadOnly Property ASFColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ASF")
            End Get
        End Property

        Public ReadOnly Property ContactIdColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ContactId")
            End Get
        End Property

        Public ReadOnly Property ProfileIdColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ProfileId")
            End Get
        End Property

        Public ReadOnly Property ContactDateColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ContactDate")
            End Get
        End Property

        Public ReadOnly Property ContactTypeColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ContactType")
            End Get
        End Property

        Public ReadOnly Property DescrColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Descr")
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

        Public ReadOnly Property ReminderDateColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ReminderDate")
            End Get
        End Property

        Public ReadOnly Property TalkedWithColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("TalkedWith")
            End Get
        End Property

        Public ReadOnly Property ContacteeColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Contactee")
            End Get
        End Property

        Public ReadOnly Property ContacteeUserNumColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ContacteeUserNum")
            End Get
        End Property

        Public ReadOnly Property SubjectColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Subject")
            End Get
        End Property

        ''' <summary>
        ''' Gives the same number as Rows.Count. Browsable(False) keeps it out of the designer's
        ''' property grid.
        ''' </summary>
        <System.ComponentModel.Browsable(False)>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Casts the row at a zero-based position. An index outside 0 to Count-1 makes Rows throw.
        ''' The cast works because NewRowFromBuilder makes every row this table creates a
        ''' ProfileRow.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As ProfileRow
            Get
                Return CType(Me.Rows(index), ProfileRow)
            End Get
        End Property

        ''' <summary>
        ''' These typed events are raised by the On* overrides below. Each is raised only after the
        ''' base class has raised its untyped counterpart.
        ''' </summary>
        Public Event ProfileRowChanging As ProfileRowChangeEventHandler
        Public Event ProfileRowChanged As ProfileRowChangeEventHandler
        Public Event ProfileRowDeleting As ProfileRowChangeEventHandler
        Public Event ProfileRowDeleted As ProfileRowChangeEventHandler

        ''' <summary>
        ''' Takes a row already made by NewProfileRow. A row that belongs to a different table, or
        ''' that is already in this one, is rejected by Rows.Add.
        ''' </summary>
        Public Overloads Sub AddProfileRow(ByVal row As ProfileRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Builds and appends a row in one step, filling it by position. ContactId goes to index 1,
        ''' ReminderDate to 8 and ContacteeUserNum to 11. The Integer and Date parameters cannot be
        ''' Nothing, so this overload cannot leave them DBNull. For a row with missing ids or dates,
        ''' use NewProfileRow, set the known fields, call the SetXxxNull methods for the rest, then
        ''' call AddProfileRow(row).
        ''' </summary>
        Public Overloads Function AddProfileRow(ByVal ASF As String, ByVal ContactId As Integer, ByVal ProfileId As Integer, ByVal ContactDate As Date, ByVal ContactType As String, ByVal Descr As String, ByVal DateCreated As Date, ByVal DateChanged As Date, ByVal ReminderDate As Date, ByVal TalkedWith As String, ByVal Contactee As String, ByVal ContacteeUserNum As Integer, ByVal Subject As String) As ProfileRow
            Dim row As ProfileRow = CType(Me.NewRow, ProfileRow)
            row.ItemArray = New Object() {ASF, ContactId, ProfileId, ContactDate, ContactType, Descr, DateCreated, DateChanged, ReminderDate, TalkedWith, Contactee, ContacteeUserNum, Subject}
            Me.Rows.Add(row)
            Return row
        End Function

        ''' <summary>
        ''' Returns a detached row with this table's schema. The row is not counted or enumerated
        ''' until it is passed to AddProfileRow.
        ''' </summary>
        Public Function NewProfileRow() As ProfileRow
            Return CType(Me.NewRow, ProfileRow)
        End Function

        ''' <summary>
        ''' Rows.Remove takes the row out at once. Unlike calling Delete on the row, no pending
        ''' deletion is left behind for a later adapter update.
        ''' </summary>
        Public Sub RemoveProfileRow(ByVal row As ProfileRow)
            Me.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' Yields the rows in Rows order. Each item is typed Object but is a ProfileRow at run
        ''' time, so callers may cast it.
        ''' </summary>
        Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator()
        End Function

        ''' <summary>
        ''' The base class calls this when it needs a new table of the same kind, for example during
        ''' Clone or Copy. The copy is then a ProfileDataTable with the same columns.
        ''' </summary>
        Protected Overrides Function CreateInstance() As System.Data.DataTable
            Return New ProfileDataTable()
        End Function

        ''' <summary>
        ''' Every NewRow call, including those inside NewProfileRow and AddProfileRow, ends up here.
        ''' That is why the casts to ProfileRow across this file are valid.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New ProfileRow(builder)
        End Function

        ''' <summary>
        ''' Reports ProfileRow as the row type, so that row arrays the table builds for itself hold
        ''' the typed class.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(ProfileRow)
        End Function

        ''' <summary>
        ''' Runs after a value or row state has been committed. e.Action tells subscribers whether
        ''' the change was an add, a change, a commit or a rollback.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent ProfileRowChanged(Me, New ProfileRowChangeEvent(CType(e.Row, ProfileRow), e.Action))
        End Sub

        ''' <summary>
        ''' Runs before a change is applied, so subscribers see the row before the new value or
        ''' state takes effect.
        ''' </summary>
        Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent ProfileRowChanging(Me, New ProfileRowChangeEvent(CType(e.Row, ProfileRow), e.Action))
        End Sub

        ''' <summary>
        ''' Raised after a row is marked deleted. The row's current values can no longer be read at
        ''' that point.
        ''' </summary>
        Protected Overrides Sub OnRowDeleted(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent ProfileRowDeleted(Me, New ProfileRowChangeEvent(CType(e.Row, ProfileRow), e.Action))
        End Sub

        ''' <summary>
        ''' Raised before deletion, while the row's values can still be read.
        ''' </summary>
        Protected Overrides Sub OnRowDeleting(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent ProfileRowDeleting(Me, New ProfileRowChangeEvent(CType(e.Row, ProfileRow), e.Action))
        End Sub
    End Class

    Partial Public Class ProfileRow
        Inherits System.Data.DataRow

        ''' <summary>
        ''' A typed copy of Me.Table, stored once. Every property below uses it to reach its column
        ''' object without repeating the cast.
        ''' </summary>
        Private tableProfile As ProfileDataTable

        ''' <summary>
        ''' Only the table's NewRowFromBuilder calls this. The builder ties the row to its table, so
        ''' Me.Table already points at the table when the field is stored.
        ''' </summary>
        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableProfile = CType(Me.Table, ProfileDataTable)
        End Sub

        Public Property ASF() As String
            Get
                ' Casts the stored value straight to String. If the column holds DBNull, CType
                ' throws InvalidCastException instead of returning Nothing, so callers should test
                ' IsASFNull first.
                Return CType(Me(Me.tableProfile.ASFColumn), String)
            End Get
            Set(ByVal value As String)
                ' Setting a value raises the table's changing and changed events and marks an
                ' added row as modified.
                Me(Me.tableProfile.ASFColumn) = value
            End Set
        End Property

        Public Function IsASFNull() As Boolean
            ' Returns True only for DBNull. An empty string counts as a real value.
            Return Me.IsNull(Me.tableProfile.ASFColumn)
        End Function

        Public Sub SetASFNull()
            ' Stores DBNull, which the Is…Null method then reports as True. This is the only way
            ' to blank a typed column through this class.
            Me(Me.tableProfile.ASFColumn) = System.Convert.DBNull
        End Sub

        Public Property ContactId() As Integer
            Get
                ' Unboxes the stored value to Integer. For a row built with NewProfileRow and
                ' never given a ContactId, the column is DBNull and this throws, so check
                ' IsContactIdNull first.
                Return CType(Me(Me.tableProfile.ContactIdColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableProfile.ContactIdColumn) = value
            End Set
        End Property

        Public Function IsContactIdNull() As Boolean
            Return Me.IsNull(Me.tableProfile.ContactIdColumn)
        End Function

        Public Sub SetContactIdNull()
            Me(Me.tableProfile.ContactIdColumn) = System.Convert.DBNull
        End Sub

        Public Property ProfileId() As Integer
            Get
                Return CType(Me(Me.tableProfile.ProfileIdColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableProfile.ProfileIdColumn) = value
            End Set
        End Property

        Public Function IsProfileIdNull() As Boolean
            Return Me.IsNull(Me.tableProfile.ProfileIdColumn)
        End Function

        Public Sub SetProfileIdNull()
            Me(Me.tableProfile.ProfileIdColumn) = System.Convert.DBNull
        End Sub

        Public Property ContactDate() As Date
            Get
                ' The same DBNull rule applies to every Date column. ContactDate, DateCreated,
                ' DateChanged and ReminderDate each need their Is…Null check before reading.
                Return CType(Me(Me.tableProfile.ContactDateColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableProfile.ContactDateColumn) = value
            End Set
        End Property

        Public Function IsContactDateNull() As Boolean
            Return Me.IsNull(Me.tableProfile.ContactDateColumn)
        End Function

        Public Sub SetContactDateNull()
            Me(Me.tableProfile.ContactDateColumn) = System.Convert.DBNull
        End Sub

        Public Property ContactType() As String
            Get
                Return CType(Me(Me.tableProfile.ContactTypeColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfile.ContactTypeColumn) = value
            End Set
        End Property

        Public Function IsContactTypeNull() As Boolean
            Return Me.IsNull(Me.tableProfile.ContactTypeColumn)
        End Function

        Public Sub SetContactTypeNull()
            Me(Me.tableProfile.ContactTypeColumn) = System.Convert.DBNull
        End Sub

        Public Property Descr() As String
            Get
                Return CType(Me(Me.tableProfile.DescrColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfile.DescrColumn) = value
            End Set
        End Property

        Public Function IsDescrNull() As Boolean
            Return Me.IsNull(Me.tableProfile.DescrColumn)
        End Function

        Public Sub SetDescrNull()
            Me(Me.tableProfile.DescrColumn) = System.Convert.DBNull
        End Sub

        Public Property DateCreated() As Date
            Get
                Return CType(Me(Me.tableProfile.DateCreatedColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableProfile.DateCreatedColumn) = value
            End Set
        End Property

        Public Function IsDateCreatedNull() As Boolean
            Return Me.IsNull(Me.tableProfile.DateCreatedColumn)
        End Function

        Public Sub SetDateCreatedNull()
            Me(Me.tableProfile.DateCreatedColumn) = System.Convert.DBNull
        End Sub

        Public Property DateChanged() As Date
            Get
                Return CType(Me(Me.tableProfile.DateChangedColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableProfile.DateChangedColumn) = value
            End Set
        End Property

        Public Function IsDateChangedNull() As Boolean
            Return Me.IsNull(Me.tableProfile.DateChangedColumn)
        End Function

        Public Sub SetDateChangedNull()
            Me(Me.tableProfile.DateChangedColumn) = System.Convert.DBNull
        End Sub

        Public Property ReminderDate() As Date
            Get
                ' ReminderDate may well be left unset on many rows. A row without a reminder
                ' should be stored with SetReminderDateNull rather than a made-up date.
                Return CType(Me(Me.tableProfile.ReminderDateColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableProfile.ReminderDateColumn) = value
            End Set
        End Property

        Public Function IsReminderDateNull() As Boolean
            Return Me.IsNull(Me.tableProfile.ReminderDateColumn)
        End Function

        Public Sub SetReminderDateNull()
            Me(Me.tableProfile.ReminderDateColumn) = System.Convert.DBNull
        End Sub

        Public Property TalkedWith() As String
            Get
                Return CType(Me(Me.tableProfile.TalkedWithColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfile.TalkedWithColumn) = value
            End Set
        End Property

        Public Function IsTalkedWithNull() As Boolean
            Return Me.IsNull(Me.tableProfile.TalkedWithColumn)
        End Function

        Public Sub SetTalkedWithNull()
            Me(Me.tableProfile.TalkedWithColumn) = System.Convert.DBNull
        End Sub

        Public Property Contactee() As String
            Get
                Return CType(Me(Me.tableProfile.ContacteeColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfile.ContacteeColumn) = value
            End Set
        End Property

        Public Function IsContacteeNull() As Boolean
            Return Me.IsNull(Me.tableProfile.ContacteeColumn)
        End Function

        Public Sub SetContacteeNull()
            Me(Me.tableProfile.ContacteeColumn) = System.Convert.DBNull
        End Sub

        Public Property ContacteeUserNum() As Integer
            Get
                ' Unboxes as Integer. DBNull here throws just as it does for ContactId and
                ' ProfileId.
                Return CType(Me(Me.tableProfile.ContacteeUserNumColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableProfile.ContacteeUserNumColumn) = value
            End Set
        End Property

        Public Function IsContacteeUserNumNull() As Boolean
            Return Me.IsNull(Me.tableProfile.ContacteeUserNumColumn)
        End Function

        Public Sub SetContacteeUserNumNull()
            Me(Me.tableProfile.ContacteeUserNumColumn) = System.Convert.DBNull
        End Sub

        Public Property Subject() As String
            Get
                ' Subject is the last column, at index 12, and is the last value in the
                ' AddProfileRow array.
                Return CType(Me(Me.tableProfile.SubjectColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfile.SubjectColumn) = value
            End Set
        End Property

        Public Function IsSubjectNull() As Boolean
            Return Me.IsNull(Me.tableProfile.SubjectColumn)
        End Function

        Public Sub SetSubjectNull()
            Me(Me.tableProfile.SubjectColumn) = System.Convert.DBNull
        End Sub
    End Class

    Public Class ProfileRowChangeEvent
        Inherits System.EventArgs

        ''' <summary>
        ''' The row and the action, captured when the event is raised. Both are read-only after
        ''' construction.
        ''' </summary>
        Private eventRow As ProfileRow
        Private eventAction As System.Data.DataRowAction

        ''' <summary>
        ''' The table's On* overrides create a new instance for every event raised. It pairs the
        ''' typed row with the DataRowAction from the base event arguments.
        ''' </summary>
        Public Sub New(ByVal row As ProfileRow, ByVal action As System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As ProfileRow
            Get
                Return Me.eventRow
            End Get
        End Property

        ''' <summary>
        ''' The same DataRowAction the base event reported. Handlers can branch on Add, Change,
        ''' Delete or Commit without casting.
        ''' </summary>
        Public ReadOnly Property Action() As System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
