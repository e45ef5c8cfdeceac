''' <summary>
''' Typed DataSet dsReferrals: MemberReferrals.
''' Tables and columns are those that frmProfilesMainReferrals select and read (designer TableMappings, SELECT text,
''' typed row members); the column types follow the adapters' SqlParameters.
''' </summary>
<System.Serializable(), System.ComponentModel.DesignerCategoryAttribute("code"), System.ComponentModel.ToolboxItem(True), System.Xml.Serialization.XmlRootAttribute("dsReferrals")>
Partial Public Class dsReferrals
    Inherits System.Data.DataSet

    ''' <summary>
    ''' Cached reference to the one MemberReferrals table. The MemberReferrals property returns it
    ''' without a lookup by name, so it must be the same object that sits in Tables. The constructor
    ''' sets it that way, and InitVars restores it after a clone.
    ''' </summary>
    Private tableMemberReferrals As MemberReferralsDataTable

    ''' <summary>
    ''' The table is built and registered in Tables in the same step, so a new dsReferrals starts
    ''' with one empty MemberReferrals table. The DataSetName and Namespace set here are what the
    ''' DataSet uses when it reads or writes XML.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsReferrals"
        Me.Namespace = "http://www.tempuri.org/dsReferrals.xsd"
        Me.tableMemberReferrals = New MemberReferralsDataTable()
        MyBase.Tables.Add(Me.tableMemberReferrals)
    End Sub

    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property MemberReferrals() As MemberReferralsDataTable
        Get
            Return Me.tableMemberReferrals
        End Get
    End Property

    ''' <summary>
    ''' MyBase.Clone builds a new dsReferrals and copies only the table structure into it, with no
    ''' rows. The copied table is a MemberReferralsDataTable because the table overrides
    ''' CreateInstance. InitVars then points the clone's field at that copied table. Without it, the
    ''' clone's MemberReferrals property would return a table that is not the one in its own Tables
    ''' collection.
    ''' </summary>
    Public Overrides Function Clone() As System.Data.DataSet
        Dim cln As dsReferrals = CType(MyBase.Clone, dsReferrals)
        cln.InitVars()
        Return cln
    End Function

    ''' <summary>
    ''' Rebinds the field by table name. If Tables held no table named MemberReferrals, the field
    ''' would become Nothing. If the table found there were a plain DataTable, the CType would throw
    ''' InvalidCastException.
    ''' </summary>
    Friend Sub InitVars()
        Me.tableMemberReferrals = CType(MyBase.Tables("MemberReferrals"), MemberReferralsDataTable)
    End Sub

    ''' <summary>
    ''' Signature shared by the four typed row events of MemberReferralsDataTable.
    ''' </summary>
    Public Delegate Sub MemberReferralsRowChangeEventHandler(ByVal sender As Object, ByVal e As MemberReferralsRowChangeEvent)

    <System.Serializable()>
    Partial Public Class MemberReferralsDataTable
        Inherits System.Data.DataTable
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Columns are added in a fixed order, and AddMemberReferralsRow fills ItemArray by
        ''' position, so ReferralID must stay first and ReferralNotes last. Reordering or inserting
        ''' a column here shifts values into the wrong columns or makes the type conversion fail. No
        ''' default values are set, so a fresh row holds DBNull in all six columns.
        ''' </summary>
        Public Sub New()
            MyBase.New("MemberReferrals")
            Me.Columns.Add("ReferralID", GetType(Integer))
            Me.Columns.Add("ReferralType", GetType(String))
            Me.Columns.Add("UserName", GetType(String))
            Me.Columns.Add("ProfileID", GetType(Integer))
            Me.Columns.Add("ReferralDate", GetType(Date))
            Me.Columns.Add("ReferralNotes", GetType(String))
        End Sub

        ''' <summary>
        ''' Each XColumn property looks its column up by name on every call. Renaming a column in
        ''' the constructor makes the matching property return Nothing, and every typed row accessor
        ''' that uses it then fails.
        ''' </summary>
        Public ReadOnly Property ReferralIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ReferralID")
            End Get
        End Property

        Public ReadOnly Property ReferralTypeColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ReferralType")
            End Get
        End Property

        Public ReadOnly Property UserNameColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("UserName")
            End Get
        End Property

        Public ReadOnly Property ProfileIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ProfileID")
            End Get
        End Property

        Public ReadOnly Property ReferralDateColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ReferralDate")
            End Get
        End Property

        Public ReadOnly Property ReferralNotesColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ReferralNotes")
            End Get
        End Property

        ''' <summary>
        ''' Same value as Rows.Count. Browsable(False) keeps it out of the designer's property grid.
        ''' </summary>
        <System.ComponentModel.Browsable(False)>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Zero-based index into Rows, so an index below zero or equal to Count throws. The cast
        ''' holds because every row of this table is built by NewRowFromBuilder as a
        ''' MemberReferralsRow.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As MemberReferralsRow
            Get
                Return CType(Me.Rows(index), MemberReferralsRow)
            End Get
        End Property

        ''' <summary>
        ''' Typed counterparts of DataTable's RowChanging, RowChanged, RowDeleting and RowDeleted.
        ''' They are raised by the overrides below, each after the matching base event.
        ''' </summary>
        Public Event MemberReferralsRowChanging As MemberReferralsRowChangeEventHandler
        Public Event MemberReferralsRowChanged As MemberReferralsRowChangeEventHandler
        Public Event MemberReferralsRowDeleting As MemberReferralsRowChangeEventHandler
        Public Event MemberReferralsRowDeleted As MemberReferralsRowChangeEventHandler

        ''' <summary>
        ''' The row must come from this table, for example through NewMemberReferralsRow, and must
        ''' not already be added. A row that belongs to another table makes Rows.Add throw
        ''' ArgumentException.
        ''' </summary>
        Public Overloads Sub AddMemberReferralsRow(ByVal row As MemberReferralsRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Values are placed by column position. For arguments (7, "Web", "user1", 42, d, "note"),
        ''' ItemArray becomes {7, "Web", "user1", 42, d, "note"}, so ReferralID receives 7 and
        ''' ProfileID, at position 3, receives 42. Because the Integer and Date parameters always
        ''' carry a value, this overload never leaves those columns at DBNull.
        ''' </summary>
        Public Overloads Function AddMemberReferralsRow(ByVal ReferralID As Integer, ByVal ReferralType As String, ByVal UserName As String, ByVal ProfileID As Integer, ByVal ReferralDate As Date, ByVal ReferralNotes As String) As MemberReferralsRow
            Dim row As MemberReferralsRow = CType(Me.NewRow, MemberReferralsRow)
            row.ItemArray = New Object() {ReferralID, ReferralType, UserName, ProfileID, ReferralDate, ReferralNotes}
            Me.Rows.Add(row)
            Return row
        End Function

        ''' <summary>
        ''' The returned row is detached. It is not counted, not enumerated and raises no table
        ''' events until it is passed to AddMemberReferralsRow, and until then its columns hold
        ''' DBNull.
        ''' </summary>
        Public Function NewMemberReferralsRow() As MemberReferralsRow
            Return CType(Me.NewRow, MemberReferralsRow)
        End Function

        ''' <summary>
        ''' Rows.Remove takes the row out entirely instead of marking it Deleted. A data adapter
        ''' updating from this table therefore sees no delete for it; calling the row's Delete is
        ''' what records one.
        ''' </summary>
        Public Sub RemoveMemberReferralsRow(ByVal row As MemberReferralsRow)
            Me.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' Enumerates the rows as Object, so For Each callers must cast each item to
        ''' MemberReferralsRow.
        ''' </summary>
        Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator()
        End Function

        ''' <summary>
        ''' The framework calls this when it needs a fresh table of this kind, as during Clone or
        ''' Copy, so the copies stay typed.
        ''' </summary>
        Protected Overrides Function CreateInstance() As System.Data.DataTable
            Return New MemberReferralsDataTable()
        End Function

        ''' <summary>
        ''' Every row this table creates passes through here. That is why the casts in Item,
        ''' NewMemberReferralsRow and the event overrides succeed.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New MemberReferralsRow(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            Return GetType(MemberReferralsRow)
        End Function

        ''' <summary>
        ''' The base call runs first, so handlers of the plain RowChanged event run before handlers
        ''' of the typed one. The three overrides below keep the same order.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent MemberReferralsRowChanged(Me, New MemberReferralsRowChangeEvent(CType(e.Row, MemberReferralsRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent MemberReferralsRowChanging(Me, New MemberReferralsRowChangeEvent(CType(e.Row, MemberReferralsRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent MemberReferralsRowDeleted(Me, New MemberReferralsRowChangeEvent(CType(e.Row, MemberReferralsRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleting(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent MemberReferralsRowDeleting(Me, New MemberReferralsRowChangeEvent(CType(e.Row, MemberReferralsRow), e.Action))
        End Sub
    End Class

    Partial Public Class MemberReferralsRow
        Inherits System.Data.DataRow

        ''' <summary>
        ''' Set once, in the constructor, from the table that builds the row. The typed properties
        ''' use it to reach their column objects directly.
        ''' </summary>
        Private tableMemberReferrals As MemberReferralsDataTable

        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableMemberReferrals = CType(Me.Table, MemberReferralsDataTable)
        End Sub

        ''' <summary>
        ''' The getter throws InvalidCastException when the value is DBNull, which is the state of
        ''' every new row, so call IsReferralIDNull first. Setting the value on an attached row
        ''' raises the table's change events and turns an Unchanged row into Modified.
        ''' </summary>
        Public Property ReferralID() As Integer
            Get
                Return CType(Me(Me.tableMemberReferrals.ReferralIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableMemberReferrals.ReferralIDColumn) = value
            End Set
        End Property

        Public Function IsReferralIDNull() As Boolean
            Return Me.IsNull(Me.tableMemberReferrals.ReferralIDColumn)
        End Function

        ''' <summary>
        ''' Storing DBNull is the only way to mark the ID as absent, because the Integer setter
        ''' always writes a number.
        ''' </summary>
        Public Sub SetReferralIDNull()
            Me(Me.tableMemberReferrals.ReferralIDColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Converting DBNull to String with CType throws; it does not yield Nothing or an empty
        ''' string. IsReferralTypeNull is the way to detect a missing value before reading.
        ''' </summary>
        Public Property ReferralType() As String
            Get
                Return CType(Me(Me.tableMemberReferrals.ReferralTypeColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableMemberReferrals.ReferralTypeColumn) = value
            End Set
        End Property

        Public Function IsReferralTypeNull() As Boolean
            Return Me.IsNull(Me.tableMemberReferrals.ReferralTypeColumn)
        End Function

        Public Sub SetReferralTypeNull()
            Me(Me.tableMemberReferrals.ReferralTypeColumn) = System.Convert.DBNull
        End Sub

        Public Property UserName() As String
            Get
                Return CType(Me(Me.tableMemberReferrals.UserNameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableMemberReferrals.UserNameColumn) = value
            End Set
        End Property

        Public Function IsUserNameNull() As Boolean
            Return Me.IsNull(Me.tableMemberReferrals.UserNameColumn)
        End Function

        Public Sub SetUserNameNull()
            Me(Me.tableMemberReferrals.UserNameColumn) = System.Convert.DBNull
        End Sub

        Public Property ProfileID() As Integer
            Get
                Return CType(Me(Me.tableMemberReferrals.ProfileIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableMemberReferrals.ProfileIDColumn) = value
            End Set
        End Property

        Public Function IsProfileIDNull() As Boolean
            Return Me.IsNull(Me.tableMemberReferrals.ProfileIDColumn)
        End Function

        Public Sub SetProfileIDNull()
            Me(Me.tableMemberReferrals.ProfileIDColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' The same null rule applies here: DBNull is not turned into Date.MinValue, so the getter
        ''' throws on an unset date.
        ''' </summary>
        Public Property ReferralDate() As Date
            Get
                Return CType(Me(Me.tableMemberReferrals.ReferralDateColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableMemberReferrals.ReferralDateColumn) = value
            End Set
        End Property

        Public Function IsReferralDateNull() As Boolean
            Return Me.IsNull(Me.tableMemberReferrals.ReferralDateColumn)
        End Function

        Public Sub SetReferralDateNull()
            Me(Me.tableMemberReferrals.ReferralDateColumn) = System.Convert.DBNull
        End Sub

        Public Property ReferralNotes() As String
            Get
                Return CType(Me(Me.tableMemberReferrals.ReferralNotesColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableMemberReferrals.ReferralNotesColumn) = value
            End Set
        End Property

        Public Function IsReferralNotesNull() As Boolean
            Return Me.IsNull(Me.tableMemberReferrals.ReferralNotesColumn)
        End Function

        Public Sub SetReferralNotesNull()
            Me(Me.tableMemberReferrals.ReferralNotesColumn) = System.Convert.DBNull
        End Sub
    End Class

    ''' <summary>
    ''' Carries the affected row and the DataRowAction, such as Add, Change or Delete, passed to the
    ''' four typed events. Both values are fixed when the object is constructed.
    ''' </summary>
    Public Class MemberReferralsRowChangeEvent
        Inherits System.EventArgs

        Private eventRow As MemberReferralsRow
        Private eventAction As System.Data.DataRowAction

        Public Sub New(ByVal row As MemberReferralsRow, ByVal action As System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As MemberReferralsRow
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
