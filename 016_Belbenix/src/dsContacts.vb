''' <summary>
''' Typed DataSet dsContacts: Contact.
''' Tables and columns are those that frmContactsMain, frmProfilesMainContacts select and read (designer TableMappings, SELECT text,
''' typed row members); the column types follow the adapters' SqlParameters.
''' </summary>
<System.Serializable(), System.ComponentModel.DesignerCategoryAttribute("code"), System.ComponentModel.ToolboxItem(True), System.Xml.Serialization.XmlRootAttribute("dsContacts")>
Partial Public Class dsContacts
    Inherits System.Data.DataSet

    ''' <summary>
    ''' Cached reference to the set's only table. It must stay the same object as Tables("Contact");
    ''' the constructor and InitVars keep it so, and the Contact property exposes it.
    ''' </summary>
    Private tableContact As ContactDataTable

    ''' <summary>
    ''' Creates one empty Contact table and registers it. The field is assigned before Tables.Add,
    ''' so the typed property and the collection share the instance immediately.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsContacts"
        Me.Namespace = "http://www.tempuri.org/dsContacts.xsd"
        Me.tableContact = New ContactDataTable()
        MyBase.Tables.Add(Me.tableContact)
    End Sub

    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property Contact() As ContactDataTable
        Get
            Return Me.tableContact
        End Get
    End Property

    ''' <summary>
    ''' The base Clone copies schema only, so the result has the same eighteen columns and no rows.
    ''' InitVars then resets the clone's cached field so it names the table the new set actually
    ''' contains.
    ''' </summary>
    Public Overrides Function Clone() As System.Data.DataSet
        Dim cln As dsContacts = CType(MyBase.Clone, dsContacts)
        cln.InitVars()
        Return cln
    End Function

    ''' <summary>
    ''' Finds the table by its name. If the name in the ContactDataTable constructor changes and
    ''' this string does not, the field becomes Nothing.
    ''' </summary>
    Friend Sub InitVars()
        Me.tableContact = CType(MyBase.Tables("Contact"), ContactDataTable)
    End Sub

    ''' <summary>
    ''' Handler type for the ContactRow events; sender is the raising ContactDataTable.
    ''' </summary>
    Public Delegate Sub ContactRowChangeEventHandler(ByVal sender As Object, ByVal e As ContactRowChangeEvent)

    <System.Serializable()>
    Partial Public Class ContactDataTable
        Inherits System.Data.DataTable
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' The eighteen columns are added in the order AddContactRow's ItemArray expects, with
        ''' Subject first and ContactId second. No key, uniqueness rule, auto-increment or default
        ''' is declared. ContactId is therefore a plain Integer that callers or a fill must supply,
        ''' two rows may share it, and any column left unset holds DBNull.
        ''' </summary>
        Public Sub New()
            MyBase.New("Contact")
            Me.Columns.Add("Subject", GetType(String))
            Me.Columns.Add("ContactId", GetType(Integer))
            Me.Columns.Add("ContactType", GetType(String))
            Me.Columns.Add("Contactee", GetType(String))
            Me.Columns.Add("ProfileId", GetType(Integer))
            Me.Columns.Add("Descr", GetType(String))
            Me.Columns.Add("ReminderDate", GetType(Date))
            Me.Columns.Add("TalkedWith", GetType(String))
            Me.Columns.Add("Hours", GetType(Double))
            Me.Columns.Add("MessageID", GetType(Integer))
            Me.Columns.Add("SalesID", GetType(Integer))
            Me.Columns.Add("TaskID", GetType(Integer))
            Me.Columns.Add("IsPublic", GetType(Boolean))
            Me.Columns.Add("ProjectID", GetType(Integer))
            Me.Columns.Add("ContactDate", GetType(Date))
            Me.Columns.Add("DateCreated", GetType(Date))
            Me.Columns.Add("DateChanged", GetType(Date))
            Me.Columns.Add("ContacteeUserNum", GetType(Integer))
        End Sub

        ''' <summary>
        ''' Looked up by name on each call. The collection falls back to a case-insensitive match,
        ''' but a name that matches nothing yields Nothing and breaks the ContactRow members that
        ''' use this column.
        ''' </summary>
        Public ReadOnly Property SubjectColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Subject")
            End Get
        End Property

        Public ReadOnly Property ContactIdColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ContactId")
            End Get
        End Property

        Public ReadOnly Property ContactTypeColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ContactType")
            End Get
        End Property

        Public ReadOnly Property ContacteeColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Contactee")
            End Get
        End Property

        Public ReadOnly Property ProfileIdColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ProfileId")
            End Get
        End Property

        Public ReadOnly Property DescrColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Descr")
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

        ''' <summary>
        ''' Hours is a Double, so fractional values such as 1.5 are stored exactly, while values
        ''' such as 0.1 carry binary rounding.
        ''' </summary>
        Public ReadOnly Property HoursColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Hours")
            End Get
        End Property

        ''' <summary>
        ''' MessageID, SalesID, TaskID and ProjectID are plain Integer columns. No relation or
        ''' constraint exists in this set, so the table does not check that they refer to anything.
        ''' </summary>
        Public ReadOnly Property MessageIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("MessageID")
            End Get
        End Property

        Public ReadOnly Property SalesIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("SalesID")
            End Get
        End Property

        Public ReadOnly Property TaskIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("TaskID")
            End Get
        End Property

        Public ReadOnly Property IsPublicColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("IsPublic")
            End Get
        End Property

        Public ReadOnly Property ProjectIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ProjectID")
            End Get
        End Property

        Public ReadOnly Property ContactDateColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ContactDate")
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

        Public ReadOnly Property ContacteeUserNumColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ContacteeUserNum")
            End Get
        End Property

        ''' <summary>
        ''' Includes rows whose state is Deleted until their changes are accepted, so it may be
        ''' larger than the number of live contacts.
        ''' </summary>
        <System.ComponentModel.Browsable(False)>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' The cast holds because NewRowFromBuilder creates ContactRow instances. An index below
        ''' zero or at or above Count throws.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As ContactRow
            Get
                Return CType(Me.Rows(index), ContactRow)
            End Get
        End Property

        ''' <summary>
        ''' Raised by the overrides below, each after the base DataTable has raised its own untyped
        ''' event for the same change.
        ''' </summary>
        Public Event ContactRowChanging As ContactRowChangeEventHandler
        Public Event ContactRowChanged As ContactRowChangeEventHandler
        Public Event ContactRowDeleting As ContactRowChangeEventHandler
        Public Event ContactRowDeleted As ContactRowChangeEventHandler

        ''' <summary>
        ''' Accepts a row made by NewContactRow on this table. A row from another table, or one
        ''' already added, is rejected by the row collection with an exception.
        ''' </summary>
        Public Overloads Sub AddContactRow(ByVal row As ContactRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Maps its eighteen parameters onto the columns by position, so the argument order must
        ''' mirror the constructor. For example, a call with Subject "Call back" and ContactId 42
        ''' puts "Call back" in column 0 and 42 in column 1. Value-type parameters cannot express
        ''' DBNull. A contact without a ReminderDate or ProjectID must be built with NewContactRow
        ''' and the Set...Null methods.
        ''' </summary>
        Public Overloads Function AddContactRow(ByVal Subject As String, ByVal ContactId As Integer, ByVal ContactType As String, ByVal Contactee As String, ByVal ProfileId As Integer, ByVal Descr As String, ByVal ReminderDate As Date, ByVal TalkedWith As String, ByVal Hours As Double, ByVal MessageID As Integer, ByVal SalesID As Integer, ByVal TaskID As Integer, ByVal IsPublic As Boolean, ByVal ProjectID As Integer, ByVal ContactDate As Date, ByVal DateCreated As Date, ByVal DateChanged As Date, ByVal ContacteeUserNum As Integer) As ContactRow
            Dim row As ContactRow = CType(Me.NewRow, ContactRow)
            ' Assigning ItemArray before Rows.Add means all values are present when the add events
            ' fire, so ContactRowChanging handlers see a complete row.
            row.ItemArray = New Object() {Subject, ContactId, ContactType, Contactee, ProfileId, Descr, ReminderDate, TalkedWith, Hours, MessageID, SalesID, TaskID, IsPublic, ProjectID, ContactDate, DateCreated, DateChanged, ContacteeUserNum}
            Me.Rows.Add(row)
            Return row
        End Function

        ''' <summary>
        ''' The returned row is detached and all DBNull. It becomes part of the table only through
        ''' AddContactRow.
        ''' </summary>
        Public Function NewContactRow() As ContactRow
            Return CType(Me.NewRow, ContactRow)
        End Function

        ''' <summary>
        ''' Removal is immediate and final: Rows.Remove deletes and accepts in one step, so an
        ''' adapter update sends no delete for this contact. Call Delete on the row when the
        ''' deletion has to reach the database.
        ''' </summary>
        Public Sub RemoveContactRow(ByVal row As ContactRow)
            Me.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' Enumerates ContactRow objects typed as Object. Rows marked Deleted are returned too, and
        ''' reading their current values throws.
        ''' </summary>
        Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator()
        End Function

        ''' <summary>
        ''' Used by the base class whenever it clones or copies the table, so the copy is again a
        ''' ContactDataTable producing ContactRow instances.
        ''' </summary>
        Protected Overrides Function CreateInstance() As System.Data.DataTable
            Return New ContactDataTable()
        End Function

        ''' <summary>
        ''' The single point where rows are created. Every cast to ContactRow in this file relies on
        ''' it.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New ContactRow(builder)
        End Function

        ''' <summary>
        ''' Gives the base class the element type for row arrays, so arrays from Select are
        ''' ContactRow arrays.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(ContactRow)
        End Function

        ''' <summary>
        ''' Base first, then the typed event with the same row and action. If an untyped handler
        ''' throws, the typed event is never raised.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent ContactRowChanged(Me, New ContactRowChangeEvent(CType(e.Row, ContactRow), e.Action))
        End Sub

        ''' <summary>
        ''' Because the base call runs first, an untyped RowChanging handler that throws to veto the
        ''' change keeps ContactRowChanging from firing.
        ''' </summary>
        Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent ContactRowChanging(Me, New ContactRowChangeEvent(CType(e.Row, ContactRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent ContactRowDeleted(Me, New ContactRowChangeEvent(CType(e.Row, ContactRow), e.Action))
        End Sub

        ''' <summary>
        ''' Deleting fires before the row is marked Deleted, so ContactRowDeleting handlers can
        ''' still read current values. ContactRowDeleted handlers cannot, because the row is already
        ''' marked Deleted.
        ''' </summary>
        Protected Overrides Sub OnRowDeleting(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent ContactRowDeleting(Me, New ContactRowChangeEvent(CType(e.Row, ContactRow), e.Action))
        End Sub
    End Class

    Partial Public Class ContactRow
        Inherits System.Data.DataRow

        ''' <summary>
        ''' Owning table, cast once at construction. Every property accessor goes through it to
        ''' reach its DataColumn.
        ''' </summary>
        Private tableContact As ContactDataTable

        ''' <summary>
        ''' Called only from NewRowFromBuilder. The builder has already tied the row to its table,
        ''' which is why Me.Table can be cast here.
        ''' </summary>
        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableContact = CType(Me.Table, ContactDataTable)
        End Sub

        ''' <summary>
        ''' Every getter converts with CType, which throws InvalidCastException on DBNull, String
        ''' columns included. Check the matching Is...Null method first, for example IsSubjectNull
        ''' before reading Subject on a contact filled without a subject.
        ''' </summary>
        Public Property Subject() As String
            Get
                Return CType(Me(Me.tableContact.SubjectColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableContact.SubjectColumn) = value
            End Set
        End Property

        Public Function IsSubjectNull() As Boolean
            Return Me.IsNull(Me.tableContact.SubjectColumn)
        End Function

        ''' <summary>
        ''' Writing DBNull is the only way to clear a value, because the typed setters accept only
        ''' real values.
        ''' </summary>
        Public Sub SetSubjectNull()
            Me(Me.tableContact.SubjectColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' ContactId is an ordinary read-write value. Changing it on an attached row raises
        ''' ContactRowChanging and ContactRowChanged with action Change, and nothing checks it
        ''' against other rows.
        ''' </summary>
        Public Property ContactId() As Integer
            Get
                Return CType(Me(Me.tableContact.ContactIdColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableContact.ContactIdColumn) = value
            End Set
        End Property

        Public Function IsContactIdNull() As Boolean
            Return Me.IsNull(Me.tableContact.ContactIdColumn)
        End Function

        Public Sub SetContactIdNull()
            Me(Me.tableContact.ContactIdColumn) = System.Convert.DBNull
        End Sub

        Public Property ContactType() As String
            Get
                Return CType(Me(Me.tableContact.ContactTypeColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableContact.ContactTypeColumn) = value
            End Set
        End Property

        Public Function IsContactTypeNull() As Boolean
            Return Me.IsNull(Me.tableContact.ContactTypeColumn)
        End Function

        Public Sub SetContactTypeNull()
            Me(Me.tableContact.ContactTypeColumn) = System.Convert.DBNull
        End Sub

        Public Property Contactee() As String
            Get
                Return CType(Me(Me.tableContact.ContacteeColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableContact.ContacteeColumn) = value
            End Set
        End Property

        Public Function IsContacteeNull() As Boolean
            Return Me.IsNull(Me.tableContact.ContacteeColumn)
        End Function

        Public Sub SetContacteeNull()
            Me(Me.tableContact.ContacteeColumn) = System.Convert.DBNull
        End Sub

        Public Property ProfileId() As Integer
            Get
                Return CType(Me(Me.tableContact.ProfileIdColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableContact.ProfileIdColumn) = value
            End Set
        End Property

        Public Function IsProfileIdNull() As Boolean
            Return Me.IsNull(Me.tableContact.ProfileIdColumn)
        End Function

        Public Sub SetProfileIdNull()
            Me(Me.tableContact.ProfileIdColumn) = System.Convert.DBNull
        End Sub

        Public Property Descr() As String
            Get
                Return CType(Me(Me.tableContact.DescrColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableContact.DescrColumn) = value
            End Set
        End Property

        Public Function IsDescrNull() As Boolean
            Return Me.IsNull(Me.tableContact.DescrColumn)
        End Function

        Public Sub SetDescrNull()
            Me(Me.tableContact.DescrColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' ReminderDate holds a full Date including time of day. Nothing here compares it with
        ''' ContactDate or requires it to be set.
        ''' </summary>
        Public Property ReminderDate() As Date
            Get
                Return CType(Me(Me.tableContact.ReminderDateColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableContact.ReminderDateColumn) = value
            End Set
        End Property

        Public Function IsReminderDateNull() As Boolean
            Return Me.IsNull(Me.tableContact.ReminderDateColumn)
        End Function

        Public Sub SetReminderDateNull()
            Me(Me.tableContact.ReminderDateColumn) = System.Convert.DBNull
        End Sub

        Public Property TalkedWith() As String
            Get
                Return CType(Me(Me.tableContact.TalkedWithColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableContact.TalkedWithColumn) = value
            End Set
        End Property

        Public Function IsTalkedWithNull() As Boolean
            Return Me.IsNull(Me.tableContact.TalkedWithColumn)
        End Function

        Public Sub SetTalkedWithNull()
            Me(Me.tableContact.TalkedWithColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Reading Hours from a row where it is DBNull throws. Summing hours over several contacts
        ''' therefore needs an IsHoursNull check on each row.
        ''' </summary>
        Public Property Hours() As Double
            Get
                Return CType(Me(Me.tableContact.HoursColumn), Double)
            End Get
            Set(ByVal value As Double)
                Me(Me.tableContact.HoursColumn) = value
            End Set
        End Property

        Public Function IsHoursNull() As Boolean
            Return Me.IsNull(Me.tableContact.HoursColumn)
        End Function

        Public Sub SetHoursNull()
            Me(Me.tableContact.HoursColumn) = System.Convert.DBNull
        End Sub

        Public Property MessageID() As Integer
            Get
                Return CType(Me(Me.tableContact.MessageIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableContact.MessageIDColumn) = value
            End Set
        End Property

        Public Function IsMessageIDNull() As Boolean
            Return Me.IsNull(Me.tableContact.MessageIDColumn)
        End Function

        Public Sub SetMessageIDNull()
            Me(Me.tableContact.MessageIDColumn) = System.Convert.DBNull
        End Sub

        Public Property SalesID() As Integer
            Get
                Return CType(Me(Me.tableContact.SalesIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableContact.SalesIDColumn) = value
            End Set
        End Property

        Public Function IsSalesIDNull() As Boolean
            Return Me.IsNull(Me.tableContact.SalesIDColumn)
        End Function

        Public Sub SetSalesIDNull()
            Me(Me.tableContact.SalesIDColumn) = System.Convert.DBNull
        End Sub

        Public Property TaskID() As Integer
            Get
                Return CType(Me(Me.tableContact.TaskIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableContact.TaskIDColumn) = value
            End Set
        End Property

        Public Function IsTaskIDNull() As Boolean
            Return Me.IsNull(Me.tableContact.TaskIDColumn)
        End Function

        Public Sub SetTaskIDNull()
            Me(Me.tableContact.TaskIDColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' IsPublic has no default, so a row added through NewContactRow without setting it holds
        ''' DBNull rather than False.
        ''' </summary>
        Public Property IsPublic() As Boolean
            Get
                Return CType(Me(Me.tableContact.IsPublicColumn), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableContact.IsPublicColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Returns True only when the column holds DBNull, not when the flag is False.
        ''' </summary>
        Public Function IsIsPublicNull() As Boolean
            Return Me.IsNull(Me.tableContact.IsPublicColumn)
        End Function

        Public Sub SetIsPublicNull()
            Me(Me.tableContact.IsPublicColumn) = System.Convert.DBNull
        End Sub

        Public Property ProjectID() As Integer
            Get
                Return CType(Me(Me.tableContact.ProjectIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableContact.ProjectIDColumn) = value
            End Set
        End Property

        Public Function IsProjectIDNull() As Boolean
            Return Me.IsNull(Me.tableContact.ProjectIDColumn)
        End Function

        Public Sub SetProjectIDNull()
            Me(Me.tableContact.ProjectIDColumn) = System.Convert.DBNull
        End Sub

        Public Property ContactDate() As Date
            Get
                Return CType(Me(Me.tableContact.ContactDateColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableContact.ContactDateColumn) = value
            End Set
        End Property

        Public Function IsContactDateNull() As Boolean
            Return Me.IsNull(Me.tableContact.ContactDateColumn)
        End Function

        Public Sub SetContactDateNull()
            Me(Me.tableContact.ContactDateColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Nothing in this class fills DateCreated or DateChanged. A new row leaves both DBNull
        ''' until they are assigned.
        ''' </summary>
        Public Property DateCreated() As Date
            Get
                Return CType(Me(Me.tableContact.DateCreatedColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableContact.DateCreatedColumn) = value
            End Set
        End Property

        Public Function IsDateCreatedNull() As Boolean
            Return Me.IsNull(Me.tableContact.DateCreatedColumn)
        End Function

        Public Sub SetDateCreatedNull()
            Me(Me.tableContact.DateCreatedColumn) = System.Convert.DBNull
        End Sub

        Public Property DateChanged() As Date
            Get
                Return CType(Me(Me.tableContact.DateChangedColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableContact.DateChangedColumn) = value
            End Set
        End Property

        Public Function IsDateChangedNull() As Boolean
            Return Me.IsNull(Me.tableContact.DateChangedColumn)
        End Function

        Public Sub SetDateChangedNull()
            Me(Me.tableContact.DateChangedColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' ContacteeUserNum is independent of the Contactee text column, and nothing here keeps the
        ''' two consistent.
        ''' </summary>
        Public Property ContacteeUserNum() As Integer
            Get
                Return CType(Me(Me.tableContact.ContacteeUserNumColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableContact.ContacteeUserNumColumn) = value
            End Set
        End Property

        Public Function IsContacteeUserNumNull() As Boolean
            Return Me.IsNull(Me.tableContact.ContacteeUserNumColumn)
        End Function

        Public Sub SetContacteeUserNumNull()
            Me(Me.tableContact.ContacteeUserNumColumn) = System.Convert.DBNull
        End Sub
    End Class

    ''' <summary>
    ''' Event data for the ContactRow events: the affected row plus the DataRowAction from the base
    ''' table, such as Add, Change, Delete or Commit.
    ''' </summary>
    Public Class ContactRowChangeEvent
        Inherits System.EventArgs

        Private eventRow As ContactRow
        Private eventAction As System.Data.DataRowAction

        Public Sub New(ByVal row As ContactRow, ByVal action As System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As ContactRow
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
