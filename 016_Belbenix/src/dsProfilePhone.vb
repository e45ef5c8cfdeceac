''' <summary>
''' Typed DataSet dsProfilePhone: ProfilePhone.
''' Tables and columns are those that frmProfilesMainPhoneNumbers select and read (designer TableMappings, SELECT text,
''' typed row members); the column types follow the adapters' SqlParameters.
''' </summary>
<System.Serializable(), System.ComponentModel.DesignerCategoryAttribute("code"), System.ComponentModel.ToolboxItem(True), System.Xml.Serialization.XmlRootAttribute("dsProfilePhone")>
Partial Public Class dsProfilePhone
    Inherits System.Data.DataSet

    ''' <summary>
    ''' Cached reference to the single table; Clone and InitVars keep it pointing at the table this
    ''' instance holds.
    ''' </summary>
    Private tableProfilePhone As ProfilePhoneDataTable

    ''' <summary>
    ''' Creates and adds the one table, so a new dsProfilePhone can be filled without further setup.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsProfilePhone"
        Me.Namespace = "http://www.tempuri.org/dsProfilePhone.xsd"
        Me.tableProfilePhone = New ProfilePhoneDataTable()
        MyBase.Tables.Add(Me.tableProfilePhone)
    End Sub

    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property ProfilePhone() As ProfilePhoneDataTable
        Get
            Return Me.tableProfilePhone
        End Get
    End Property

    ''' <summary>
    ''' The base Clone builds the copy's tables itself, so the copy's field may not refer to its own
    ''' table until InitVars re-reads it by name; the copy carries the schema without rows.
    ''' </summary>
    Public Overrides Function Clone() As System.Data.DataSet
        Dim cln As dsProfilePhone = CType(MyBase.Clone, dsProfilePhone)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        ' The field becomes Nothing if no table is named ProfilePhone.
        Me.tableProfilePhone = CType(MyBase.Tables("ProfilePhone"), ProfilePhoneDataTable)
    End Sub

    Public Delegate Sub ProfilePhoneRowChangeEventHandler(ByVal sender As Object, ByVal e As ProfilePhoneRowChangeEvent)

    <System.Serializable()>
    Partial Public Class ProfilePhoneDataTable
        Inherits System.Data.DataTable
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Seven plain columns with no primary key, auto-increment or null rule, so rows may repeat
        ''' a ProfilePhoneID and every column accepts DBNull. This order is the one
        ''' AddProfilePhoneRow relies on.
        ''' </summary>
        Public Sub New()
            MyBase.New("ProfilePhone")
            Me.Columns.Add("ProfilePhoneID", GetType(Integer))
            Me.Columns.Add("ProfileID", GetType(Integer))
            Me.Columns.Add("Phone", GetType(String))
            Me.Columns.Add("PhoneType", GetType(String))
            Me.Columns.Add("Descr", GetType(String))
            Me.Columns.Add("DateCreated", GetType(Date))
            Me.Columns.Add("DateChanged", GetType(Date))
        End Sub

        ''' <summary>
        ''' Each column property looks its column up by name on every call; the row members read and
        ''' write through these.
        ''' </summary>
        Public ReadOnly Property ProfilePhoneIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ProfilePhoneID")
            End Get
        End Property

        Public ReadOnly Property ProfileIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ProfileID")
            End Get
        End Property

        Public ReadOnly Property PhoneColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Phone")
            End Get
        End Property

        Public ReadOnly Property PhoneTypeColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("PhoneType")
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

        ''' <summary>
        ''' Equals Rows.Count, which includes rows marked Deleted but not yet accepted.
        ''' </summary>
        <System.ComponentModel.Browsable(False)>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Casts the row at that position; an index outside 0 to Count-1 throws.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As ProfilePhoneRow
            Get
                Return CType(Me.Rows(index), ProfilePhoneRow)
            End Get
        End Property

        Public Event ProfilePhoneRowChanging As ProfilePhoneRowChangeEventHandler
        Public Event ProfilePhoneRowChanged As ProfilePhoneRowChangeEventHandler
        Public Event ProfilePhoneRowDeleting As ProfilePhoneRowChangeEventHandler
        Public Event ProfilePhoneRowDeleted As ProfilePhoneRowChangeEventHandler

        Public Overloads Sub AddProfilePhoneRow(ByVal row As ProfilePhoneRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Fills the row by position through ItemArray, so the array order must match the columns
        ''' created in the constructor: passing 7 and 12 first gives ProfilePhoneID 7 and ProfileID
        ''' 12. Both dates are non-nullable parameters, so this overload cannot store DBNull in
        ''' them.
        ''' </summary>
        Public Overloads Function AddProfilePhoneRow(ByVal ProfilePhoneID As Integer, ByVal ProfileID As Integer, ByVal Phone As String, ByVal PhoneType As String, ByVal Descr As String, ByVal DateCreated As Date, ByVal DateChanged As Date) As ProfilePhoneRow
            Dim row As ProfilePhoneRow = CType(Me.NewRow, ProfilePhoneRow)
            row.ItemArray = New Object() {ProfilePhoneID, ProfileID, Phone, PhoneType, Descr, DateCreated, DateChanged}
            Me.Rows.Add(row)
            Return row
        End Function

        ''' <summary>
        ''' The new row stays detached, with every column DBNull, until it is added.
        ''' </summary>
        Public Function NewProfilePhoneRow() As ProfilePhoneRow
            Return CType(Me.NewRow, ProfilePhoneRow)
        End Function

        ''' <summary>
        ''' Rows.Remove drops the row outright rather than marking it Deleted, so a later adapter
        ''' update sends no delete for it; the row's Delete is the way to have the removal saved.
        ''' </summary>
        Public Sub RemoveProfilePhoneRow(ByVal row As ProfilePhoneRow)
            Me.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' Enumerates the underlying rows; each item is a ProfilePhoneRow because of
        ''' NewRowFromBuilder.
        ''' </summary>
        Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator()
        End Function

        ''' <summary>
        ''' Lets Clone and Copy of the table yield a ProfilePhoneDataTable, so copies keep typed
        ''' access.
        ''' </summary>
        Protected Overrides Function CreateInstance() As System.Data.DataTable
            Return New ProfilePhoneDataTable()
        End Function

        ''' <summary>
        ''' Makes NewRow return a ProfilePhoneRow, which the casts in the add and new-row methods
        ''' need.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New ProfilePhoneRow(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            Return GetType(ProfilePhoneRow)
        End Function

        Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
            ' Base handlers run before the typed event, which carries the same row and action.
            MyBase.OnRowChanged(e)
            RaiseEvent ProfilePhoneRowChanged(Me, New ProfilePhoneRowChangeEvent(CType(e.Row, ProfilePhoneRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent ProfilePhoneRowChanging(Me, New ProfilePhoneRowChangeEvent(CType(e.Row, ProfilePhoneRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As System.Data.DataRowChangeEventArgs)
            ' By the time this fires the row is Deleted, so reading its current values through the
            ' typed getters throws DeletedRowInaccessibleException; only the original version
            ' stays readable.
            MyBase.OnRowDeleted(e)
            RaiseEvent ProfilePhoneRowDeleted(Me, New ProfilePhoneRowChangeEvent(CType(e.Row, ProfilePhoneRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleting(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent ProfilePhoneRowDeleting(Me, New ProfilePhoneRowChangeEvent(CType(e.Row, ProfilePhoneRow), e.Action))
        End Sub
    End Class

    Partial Public Class ProfilePhoneRow
        Inherits System.Data.DataRow

        ''' <summary>
        ''' Set once from the owning table when the row is built; all members reach their columns
        ''' through it.
        ''' </summary>
        Private tableProfilePhone As ProfilePhoneDataTable

        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableProfilePhone = CType(Me.Table, ProfilePhoneDataTable)
        End Sub

        Public Property ProfilePhoneID() As Integer
            Get
                ' Integer cannot hold DBNull, so this cast throws InvalidCastException on a null
                ' value; check IsProfilePhoneIDNull first.
                Return CType(Me(Me.tableProfilePhone.ProfilePhoneIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableProfilePhone.ProfilePhoneIDColumn) = value
            End Set
        End Property

        Public Function IsProfilePhoneIDNull() As Boolean
            Return Me.IsNull(Me.tableProfilePhone.ProfilePhoneIDColumn)
        End Function

        Public Sub SetProfilePhoneIDNull()
            ' Stores DBNull; the getter then throws until a value is set again.
            Me(Me.tableProfilePhone.ProfilePhoneIDColumn) = System.Convert.DBNull
        End Sub

        Public Property ProfileID() As Integer
            Get
                ' As with ProfilePhoneID, a null ProfileID throws here, so test IsProfileIDNull
                ' first.
                Return CType(Me(Me.tableProfilePhone.ProfileIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableProfilePhone.ProfileIDColumn) = value
            End Set
        End Property

        Public Function IsProfileIDNull() As Boolean
            Return Me.IsNull(Me.tableProfilePhone.ProfileIDColumn)
        End Function

        Public Sub SetProfileIDNull()
            Me(Me.tableProfilePhone.ProfileIDColumn) = System.Convert.DBNull
        End Sub

        Public Property Phone() As String
            Get
                ' String getters throw on DBNull rather than returning Nothing, so IsPhoneNull
                ' must be checked before reading.
                Return CType(Me(Me.tableProfilePhone.PhoneColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfilePhone.PhoneColumn) = value
            End Set
        End Property

        Public Function IsPhoneNull() As Boolean
            Return Me.IsNull(Me.tableProfilePhone.PhoneColumn)
        End Function

        Public Sub SetPhoneNull()
            Me(Me.tableProfilePhone.PhoneColumn) = System.Convert.DBNull
        End Sub

        Public Property PhoneType() As String
            Get
                Return CType(Me(Me.tableProfilePhone.PhoneTypeColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfilePhone.PhoneTypeColumn) = value
            End Set
        End Property

        Public Function IsPhoneTypeNull() As Boolean
            Return Me.IsNull(Me.tableProfilePhone.PhoneTypeColumn)
        End Function

        Public Sub SetPhoneTypeNull()
            Me(Me.tableProfilePhone.PhoneTypeColumn) = System.Convert.DBNull
        End Sub

        Public Property Descr() As String
            Get
                Return CType(Me(Me.tableProfilePhone.DescrColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfilePhone.DescrColumn) = value
            End Set
        End Property

        Public Function IsDescrNull() As Boolean
            Return Me.IsNull(Me.tableProfilePhone.DescrColumn)
        End Function

        Public Sub SetDescrNull()
            Me(Me.tableProfilePhone.DescrColumn) = System.Convert.DBNull
        End Sub

        Public Property DateCreated() As Date
            Get
                ' Date is a value type, so a null DateCreated throws here; IsDateCreatedNull tells
                ' whether a read will succeed.
                Return CType(Me(Me.tableProfilePhone.DateCreatedColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableProfilePhone.DateCreatedColumn) = value
            End Set
        End Property

        Public Function IsDateCreatedNull() As Boolean
            Return Me.IsNull(Me.tableProfilePhone.DateCreatedColumn)
        End Function

        Public Sub SetDateCreatedNull()
            Me(Me.tableProfilePhone.DateCreatedColumn) = System.Convert.DBNull
        End Sub

        Public Property DateChanged() As Date
            Get
                ' The same rule holds for DateChanged: test IsDateChangedNull before reading.
                Return CType(Me(Me.tableProfilePhone.DateChangedColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableProfilePhone.DateChangedColumn) = value
            End Set
        End Property

        Public Function IsDateChangedNull() As Boolean
            Return Me.IsNull(Me.tableProfilePhone.DateChangedColumn)
        End Function

        Public Sub SetDateChangedNull()
            Me(Me.tableProfilePhone.DateChangedColumn) = System.Convert.DBNull
        End Sub
    End Class

    Public Class ProfilePhoneRowChangeEvent
        Inherits System.EventArgs

        Private eventRow As ProfilePhoneRow
        Private eventAction As System.Data.DataRowAction

        ''' <summary>
        ''' Holds the row and action so handlers receive the row already typed as ProfilePhoneRow.
        ''' </summary>
        Public Sub New(ByVal row As ProfilePhoneRow, ByVal action As System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As ProfilePhoneRow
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
