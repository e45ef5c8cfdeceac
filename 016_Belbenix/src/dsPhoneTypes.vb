''' <summary>
''' Typed DataSet dsPhoneTypes: PhoneType.
''' Tables and columns are those that frmProfilePhoneInsert select and read (designer TableMappings, SELECT text,
''' typed row members); the column types follow the adapters' SqlParameters.
''' </summary>
<System.Serializable(), System.ComponentModel.DesignerCategoryAttribute("code"), System.ComponentModel.ToolboxItem(True), System.Xml.Serialization.XmlRootAttribute("dsPhoneTypes")>
Partial Public Class dsPhoneTypes
    Inherits System.Data.DataSet

    ''' <summary>
    ''' Points at the set's only table. The PhoneType property returns this field, and InitVars
    ''' resets it on a clone.
    ''' </summary>
    Private tablePhoneType As PhoneTypeDataTable

    ''' <summary>
    ''' Creates the set with the PhoneType table already registered, so callers never add tables
    ''' themselves. The table name "PhoneType" must match the name InitVars searches for.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsPhoneTypes"
        Me.Namespace = "http://www.tempuri.org/dsPhoneTypes.xsd"
        Me.tablePhoneType = New PhoneTypeDataTable()
        MyBase.Tables.Add(Me.tablePhoneType)
    End Sub

    ''' <summary>
    ''' Gives typed access to the table without a lookup by name. Browsable(False) keeps it out of
    ''' the property grid, and Content visibility lets the designer serialize its rows.
    ''' </summary>
    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property PhoneType() As PhoneTypeDataTable
        Get
            Return Me.tablePhoneType
        End Get
    End Property

    ''' <summary>
    ''' The base Clone returns a new set with the schema but no rows. InitVars then re-reads the
    ''' table from the copy's Tables, so the copy's typed property refers to its own table and not
    ''' the original's.
    ''' </summary>
    Public Overrides Function Clone() As System.Data.DataSet
        Dim cln As dsPhoneTypes = CType(MyBase.Clone, dsPhoneTypes)
        cln.InitVars()
        Return cln
    End Function

    ''' <summary>
    ''' If no table is named "PhoneType" the field is left as Nothing. A table of another class
    ''' under that name makes the CType throw.
    ''' </summary>
    Friend Sub InitVars()
        Me.tablePhoneType = CType(MyBase.Tables("PhoneType"), PhoneTypeDataTable)
    End Sub

    ''' <summary>
    ''' Handler type for the PhoneTypeRowChanging, Changed, Deleting and Deleted events.
    ''' </summary>
    Public Delegate Sub PhoneTypeRowChangeEventHandler(ByVal sender As Object, ByVal e As PhoneTypeRowChangeEvent)

    <System.Serializable()>
    Partial Public Class PhoneTypeDataTable
        Inherits System.Data.DataTable
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Five columns are added in the order PhoneTypeID, PhoneType, PhoneTypeDescr, DateCreated,
        ''' DateChanged. The five-argument AddPhoneTypeRow depends on this order. Nothing enforces
        ''' unique IDs, and both date columns accept DBNull.
        ''' </summary>
        Public Sub New()
            MyBase.New("PhoneType")
            Me.Columns.Add("PhoneTypeID", GetType(Integer))
            Me.Columns.Add("PhoneType", GetType(String))
            Me.Columns.Add("PhoneTypeDescr", GetType(String))
            Me.Columns.Add("DateCreated", GetType(Date))
            Me.Columns.Add("DateChanged", GetType(Date))
        End Sub

        ''' <summary>
        ''' Looks the column up by its name on every call, so these strings must match the names
        ''' used in the constructor.
        ''' </summary>
        Public ReadOnly Property PhoneTypeIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("PhoneTypeID")
            End Get
        End Property

        Public ReadOnly Property PhoneTypeColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("PhoneType")
            End Get
        End Property

        Public ReadOnly Property PhoneTypeDescrColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("PhoneTypeDescr")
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
        ''' Equals Rows.Count, including deleted rows that have not yet been accepted.
        ''' </summary>
        <System.ComponentModel.Browsable(False)>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Returns the row at a zero-based index, cast to PhoneTypeRow. An out-of-range index
        ''' throws. The cast holds for every row, because NewRowFromBuilder creates only
        ''' PhoneTypeRow objects.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As PhoneTypeRow
            Get
                Return CType(Me.Rows(index), PhoneTypeRow)
            End Get
        End Property

        ''' <summary>
        ''' The overrides below raise these typed events after the base DataTable has raised its own
        ''' event.
        ''' </summary>
        Public Event PhoneTypeRowChanging As PhoneTypeRowChangeEventHandler
        Public Event PhoneTypeRowChanged As PhoneTypeRowChangeEventHandler
        Public Event PhoneTypeRowDeleting As PhoneTypeRowChangeEventHandler
        Public Event PhoneTypeRowDeleted As PhoneTypeRowChangeEventHandler

        ''' <summary>
        ''' The row must come from NewPhoneTypeRow and must not already be in a table, or Rows.Add
        ''' throws.
        ''' </summary>
        Public Overloads Sub AddPhoneTypeRow(ByVal row As PhoneTypeRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Fills ItemArray by position, so (4, "Home", "", created, changed) puts 4 in PhoneTypeID
        ''' and the two Date values in columns 3 and 4. Both dates are required Date values here. To
        ''' leave a date empty, set it to DBNull afterwards with SetDateCreatedNull or
        ''' SetDateChangedNull.
        ''' </summary>
        Public Overloads Function AddPhoneTypeRow(ByVal PhoneTypeID As Integer, ByVal PhoneType As String, ByVal PhoneTypeDescr As String, ByVal DateCreated As Date, ByVal DateChanged As Date) As PhoneTypeRow
            Dim row As PhoneTypeRow = CType(Me.NewRow, PhoneTypeRow)
            row.ItemArray = New Object() {PhoneTypeID, PhoneType, PhoneTypeDescr, DateCreated, DateChanged}
            Me.Rows.Add(row)
            Return row
        End Function

        ''' <summary>
        ''' Creates a detached PhoneTypeRow with the table's columns. It is not counted or visible
        ''' in Rows until it is added.
        ''' </summary>
        Public Function NewPhoneTypeRow() As PhoneTypeRow
            Return CType(Me.NewRow, PhoneTypeRow)
        End Function

        ''' <summary>
        ''' Drops the row from Rows immediately instead of calling Delete on it, so no Deleted row
        ''' stays behind in the table.
        ''' </summary>
        Public Sub RemovePhoneTypeRow(ByVal row As PhoneTypeRow)
            Me.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' Enumerates Rows, so For Each over the table yields DataRow items that can be cast to
        ''' PhoneTypeRow.
        ''' </summary>
        Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator()
        End Function

        ''' <summary>
        ''' Lets the base class create another PhoneTypeDataTable when it copies this table.
        ''' </summary>
        Protected Overrides Function CreateInstance() As System.Data.DataTable
            Return New PhoneTypeDataTable()
        End Function

        ''' <summary>
        ''' DataTable.NewRow calls this, so each new row is a PhoneTypeRow.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New PhoneTypeRow(builder)
        End Function

        ''' <summary>
        ''' Reports PhoneTypeRow as the row class of this table.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(PhoneTypeRow)
        End Function

        ''' <summary>
        ''' Calls the base handler first, then raises the typed event with the same row and action.
        ''' For a newly added row the action is Add.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent PhoneTypeRowChanged(Me, New PhoneTypeRowChangeEvent(CType(e.Row, PhoneTypeRow), e.Action))
        End Sub

        ''' <summary>
        ''' Raised before the change is committed. Since the base runs first, untyped RowChanging
        ''' handlers have already seen the row.
        ''' </summary>
        Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent PhoneTypeRowChanging(Me, New PhoneTypeRowChangeEvent(CType(e.Row, PhoneTypeRow), e.Action))
        End Sub

        ''' <summary>
        ''' Fires after a row is deleted. The row passed in is then in the Deleted state, and
        ''' reading its current values throws.
        ''' </summary>
        Protected Overrides Sub OnRowDeleted(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent PhoneTypeRowDeleted(Me, New PhoneTypeRowChangeEvent(CType(e.Row, PhoneTypeRow), e.Action))
        End Sub

        ''' <summary>
        ''' Fires before the deletion, while the row's values can still be read.
        ''' </summary>
        Protected Overrides Sub OnRowDeleting(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent PhoneTypeRowDeleting(Me, New PhoneTypeRowChangeEvent(CType(e.Row, PhoneTypeRow), e.Action))
        End Sub
    End Class

    Partial Public Class PhoneTypeRow
        Inherits System.Data.DataRow

        ''' <summary>
        ''' The row's own table, cached so each property can reach its DataColumn directly.
        ''' </summary>
        Private tablePhoneType As PhoneTypeDataTable

        ''' <summary>
        ''' Only NewRowFromBuilder creates rows, since this constructor is Friend. Me.Table is valid
        ''' here because the builder supplies it.
        ''' </summary>
        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablePhoneType = CType(Me.Table, PhoneTypeDataTable)
        End Sub

        ''' <summary>
        ''' CType on the stored value fails with InvalidCastException when the field is DBNull. Test
        ''' IsPhoneTypeIDNull first when the value may be absent.
        ''' </summary>
        Public Property PhoneTypeID() As Integer
            Get
                Return CType(Me(Me.tablePhoneType.PhoneTypeIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tablePhoneType.PhoneTypeIDColumn) = value
            End Set
        End Property

        Public Function IsPhoneTypeIDNull() As Boolean
            Return Me.IsNull(Me.tablePhoneType.PhoneTypeIDColumn)
        End Function

        ''' <summary>
        ''' Writes DBNull, which the column allows because its AllowDBNull was never changed.
        ''' </summary>
        Public Sub SetPhoneTypeIDNull()
            Me(Me.tablePhoneType.PhoneTypeIDColumn) = System.Convert.DBNull
        End Sub

        Public Property PhoneType() As String
            Get
                Return CType(Me(Me.tablePhoneType.PhoneTypeColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tablePhoneType.PhoneTypeColumn) = value
            End Set
        End Property

        Public Function IsPhoneTypeNull() As Boolean
            Return Me.IsNull(Me.tablePhoneType.PhoneTypeColumn)
        End Function

        Public Sub SetPhoneTypeNull()
            Me(Me.tablePhoneType.PhoneTypeColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' The description can be DBNull. The getter throws in that case rather than returning
        ''' Nothing or an empty string.
        ''' </summary>
        Public Property PhoneTypeDescr() As String
            Get
                Return CType(Me(Me.tablePhoneType.PhoneTypeDescrColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tablePhoneType.PhoneTypeDescrColumn) = value
            End Set
        End Property

        Public Function IsPhoneTypeDescrNull() As Boolean
            Return Me.IsNull(Me.tablePhoneType.PhoneTypeDescrColumn)
        End Function

        Public Sub SetPhoneTypeDescrNull()
            Me(Me.tablePhoneType.PhoneTypeDescrColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Date is a value type, so the getter has no way to return "no date". A DBNull field
        ''' throws on read, and IsDateCreatedNull is the only way to detect it.
        ''' </summary>
        Public Property DateCreated() As Date
            Get
                Return CType(Me(Me.tablePhoneType.DateCreatedColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tablePhoneType.DateCreatedColumn) = value
            End Set
        End Property

        Public Function IsDateCreatedNull() As Boolean
            Return Me.IsNull(Me.tablePhoneType.DateCreatedColumn)
        End Function

        Public Sub SetDateCreatedNull()
            Me(Me.tablePhoneType.DateCreatedColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Same rule as DateCreated: check IsDateChangedNull before reading. The setter stores
        ''' whatever Date the caller passes and does not stamp the current time.
        ''' </summary>
        Public Property DateChanged() As Date
            Get
                Return CType(Me(Me.tablePhoneType.DateChangedColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tablePhoneType.DateChangedColumn) = value
            End Set
        End Property

        Public Function IsDateChangedNull() As Boolean
            Return Me.IsNull(Me.tablePhoneType.DateChangedColumn)
        End Function

        ''' <summary>
        ''' Clears DateChanged to DBNull. After this call, only IsDateChangedNull can be used safely
        ''' to read the field.
        ''' </summary>
        Public Sub SetDateChangedNull()
            Me(Me.tablePhoneType.DateChangedColumn) = System.Convert.DBNull
        End Sub
    End Class

    ''' <summary>
    ''' Event data fixed at construction: the PhoneTypeRow involved and the DataRowAction the table
    ''' reported for it.
    ''' </summary>
    Public Class PhoneTypeRowChangeEvent
        Inherits System.EventArgs

        Private eventRow As PhoneTypeRow
        Private eventAction As System.Data.DataRowAction

        Public Sub New(ByVal row As PhoneTypeRow, ByVal action As System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As PhoneTypeRow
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
