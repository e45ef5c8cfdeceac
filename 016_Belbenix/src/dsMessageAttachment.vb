''' <summary>
''' Typed DataSet dsMessageAttachment: COM_MessageAttachement.
''' Tables and columns are those that frmMessageStatus select and read (designer TableMappings, SELECT text,
''' typed row members); the column types follow the adapters' SqlParameters.
''' </summary>
<System.Serializable(), System.ComponentModel.DesignerCategoryAttribute("code"), System.ComponentModel.ToolboxItem(True), System.Xml.Serialization.XmlRootAttribute("dsMessageAttachment")>
Partial Public Class dsMessageAttachment
    Inherits System.Data.DataSet

    ''' <summary>
    ''' Cached table reference. The COM_MessageAttachement property returns it, and InitVars rebinds
    ''' it after Clone.
    ''' </summary>
    Private tableCOM_MessageAttachement As COM_MessageAttachementDataTable

    ''' <summary>
    ''' Registers one table named "COM_MessageAttachement". InitVars relies on that exact name, so
    ''' renaming it here alone makes InitVars set the field to Nothing.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsMessageAttachment"
        Me.Namespace = "http://www.tempuri.org/dsMessageAttachment.xsd"
        Me.tableCOM_MessageAttachement = New COM_MessageAttachementDataTable()
        MyBase.Tables.Add(Me.tableCOM_MessageAttachement)
    End Sub

    ''' <summary>
    ''' Returns the field without a lookup. The designer serializes the table's content, not the
    ''' reference.
    ''' </summary>
    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property COM_MessageAttachement() As COM_MessageAttachementDataTable
        Get
            Return Me.tableCOM_MessageAttachement
        End Get
    End Property

    ''' <summary>
    ''' The copy has this DataSet's schema but no rows. InitVars makes the copy's field refer to the
    ''' table in the copy's own Tables collection, so the typed property works on the copy.
    ''' </summary>
    Public Overrides Function Clone() As System.Data.DataSet
        Dim cln As dsMessageAttachment = CType(MyBase.Clone, dsMessageAttachment)
        cln.InitVars()
        Return cln
    End Function

    ''' <summary>
    ''' Yields Nothing when no table has the name. The cast throws InvalidCastException when a table
    ''' of another class holds it.
    ''' </summary>
    Friend Sub InitVars()
        Me.tableCOM_MessageAttachement = CType(MyBase.Tables("COM_MessageAttachement"), COM_MessageAttachementDataTable)
    End Sub

    ''' <summary>
    ''' Handler type for the four typed events. The argument gives the row already cast to
    ''' COM_MessageAttachementRow.
    ''' </summary>
    Public Delegate Sub COM_MessageAttachementRowChangeEventHandler(ByVal sender As Object, ByVal e As COM_MessageAttachementRowChangeEvent)

    <System.Serializable()>
    Partial Public Class COM_MessageAttachementDataTable
        Inherits System.Data.DataTable
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Seven columns: two Integer IDs, three Strings and two Dates. Their order must match the
        ''' positional ItemArray in the value overload of AddCOM_MessageAttachementRow. No key or
        ''' uniqueness is defined, so two rows with the same AttachementID are accepted.
        ''' </summary>
        Public Sub New()
            MyBase.New("COM_MessageAttachement")
            Me.Columns.Add("AttachementID", GetType(Integer))
            Me.Columns.Add("MessageID", GetType(Integer))
            Me.Columns.Add("AttachementPath", GetType(String))
            Me.Columns.Add("FileName", GetType(String))
            Me.Columns.Add("DateCreated", GetType(Date))
            Me.Columns.Add("DateChanged", GetType(Date))
            Me.Columns.Add("ChangedBy", GetType(String))
        End Sub

        ''' <summary>
        ''' Each column property resolves its column by name at call time. A name no longer present
        ''' in Columns returns Nothing, and the row accessors that use it then fail.
        ''' </summary>
        Public ReadOnly Property AttachementIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("AttachementID")
            End Get
        End Property

        Public ReadOnly Property MessageIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("MessageID")
            End Get
        End Property

        Public ReadOnly Property AttachementPathColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("AttachementPath")
            End Get
        End Property

        Public ReadOnly Property FileNameColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("FileName")
            End Get
        End Property

        ''' <summary>
        ''' DateCreated and DateChanged are not filled automatically. A new row holds DBNull in both
        ''' until code or an adapter sets them.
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

        Public ReadOnly Property ChangedByColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ChangedBy")
            End Get
        End Property

        ''' <summary>
        ''' Counts every row in Rows, including rows marked Deleted that have not been accepted yet.
        ''' It is 0 for an empty table.
        ''' </summary>
        <System.ComponentModel.Browsable(False)>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Positional access that throws for an index outside 0 to Count - 1. The cast is valid
        ''' because NewRowFromBuilder produces every row.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As COM_MessageAttachementRow
            Get
                Return CType(Me.Rows(index), COM_MessageAttachementRow)
            End Get
        End Property

        ''' <summary>
        ''' Raised by the On... overrides below, after the untyped DataTable events for the same
        ''' change.
        ''' </summary>
        Public Event COM_MessageAttachementRowChanging As COM_MessageAttachementRowChangeEventHandler
        Public Event COM_MessageAttachementRowChanged As COM_MessageAttachementRowChangeEventHandler
        Public Event COM_MessageAttachementRowDeleting As COM_MessageAttachementRowChangeEventHandler
        Public Event COM_MessageAttachementRowDeleted As COM_MessageAttachementRowChangeEventHandler

        ''' <summary>
        ''' Accepts only a detached row that this table created. A row already in a table is
        ''' rejected by DataRowCollection.Add.
        ''' </summary>
        Public Overloads Sub AddCOM_MessageAttachementRow(ByVal row As COM_MessageAttachementRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Fills by position: the second argument, MessageID, goes to ItemArray index 1. Date
        ''' parameters cannot carry null, so passing Nothing stores Date.MinValue rather than
        ''' DBNull. The row is added at once, raising the Changing and Changed events with action
        ''' Add.
        ''' </summary>
        Public Overloads Function AddCOM_MessageAttachementRow(ByVal AttachementID As Integer, ByVal MessageID As Integer, ByVal AttachementPath As String, ByVal FileName As String, ByVal DateCreated As Date, ByVal DateChanged As Date, ByVal ChangedBy As String) As COM_MessageAttachementRow
            Dim row As COM_MessageAttachementRow = CType(Me.NewRow, COM_MessageAttachementRow)
            row.ItemArray = New Object() {AttachementID, MessageID, AttachementPath, FileName, DateCreated, DateChanged, ChangedBy}
            Me.Rows.Add(row)
            Return row
        End Function

        ''' <summary>
        ''' Returns a detached row with all seven columns DBNull. Set its values and pass it to
        ''' AddCOM_MessageAttachementRow to include it in the table.
        ''' </summary>
        Public Function NewCOM_MessageAttachementRow() As COM_MessageAttachementRow
            Return CType(Me.NewRow, COM_MessageAttachementRow)
        End Function

        ''' <summary>
        ''' Detaches the row instead of marking it Deleted, so an adapter update will not issue a
        ''' delete for it.
        ''' </summary>
        Public Sub RemoveCOM_MessageAttachementRow(ByVal row As COM_MessageAttachementRow)
            Me.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' Non-generic enumerator over Rows. The elements are COM_MessageAttachementRow at run time
        ''' but typed as Object.
        ''' </summary>
        Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator()
        End Function

        ''' <summary>
        ''' Lets Clone and Copy build a COM_MessageAttachementDataTable, whose constructor adds the
        ''' same seven columns.
        ''' </summary>
        Protected Overrides Function CreateInstance() As System.Data.DataTable
            Return New COM_MessageAttachementDataTable()
        End Function

        ''' <summary>
        ''' The single factory for rows of this table, which keeps every cast to
        ''' COM_MessageAttachementRow in this class valid.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New COM_MessageAttachementRow(builder)
        End Function

        ''' <summary>
        ''' Reports the same row class that the factory above creates.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(COM_MessageAttachementRow)
        End Function

        ''' <summary>
        ''' Untyped RowChanged handlers run first. Then the typed event fires with a new argument
        ''' object wrapping e.Row and e.Action.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent COM_MessageAttachementRowChanged(Me, New COM_MessageAttachementRowChangeEvent(CType(e.Row, COM_MessageAttachementRow), e.Action))
        End Sub

        ''' <summary>
        ''' An exception thrown by a typed Changing handler propagates to the code that made the
        ''' edit, and the change is not applied.
        ''' </summary>
        Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent COM_MessageAttachementRowChanging(Me, New COM_MessageAttachementRowChangeEvent(CType(e.Row, COM_MessageAttachementRow), e.Action))
        End Sub

        ''' <summary>
        ''' Raised after deletion. The row's current values can no longer be read, so handlers
        ''' should not use the typed getters on it.
        ''' </summary>
        Protected Overrides Sub OnRowDeleted(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent COM_MessageAttachementRowDeleted(Me, New COM_MessageAttachementRowChangeEvent(CType(e.Row, COM_MessageAttachementRow), e.Action))
        End Sub

        ''' <summary>
        ''' Raised while the row still has readable current values, before it is marked Deleted or
        ''' detached.
        ''' </summary>
        Protected Overrides Sub OnRowDeleting(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent COM_MessageAttachementRowDeleting(Me, New COM_MessageAttachementRowChangeEvent(CType(e.Row, COM_MessageAttachementRow), e.Action))
        End Sub
    End Class

    Partial Public Class COM_MessageAttachementRow
        Inherits System.Data.DataRow

        ''' <summary>
        ''' Owning table, cached once in the constructor. All typed properties reach their columns
        ''' through it.
        ''' </summary>
        Private tableCOM_MessageAttachement As COM_MessageAttachementDataTable

        ''' <summary>
        ''' The cast assumes the builder came from a COM_MessageAttachementDataTable, as it does
        ''' through NewRowFromBuilder.
        ''' </summary>
        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableCOM_MessageAttachement = CType(Me.Table, COM_MessageAttachementDataTable)
        End Sub

        ''' <summary>
        ''' The getter casts directly, so a DBNull value throws InvalidCastException; call
        ''' IsAttachementIDNull first. Writing 0 stores zero, not null.
        ''' </summary>
        Public Property AttachementID() As Integer
            Get
                Return CType(Me(Me.tableCOM_MessageAttachement.AttachementIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableCOM_MessageAttachement.AttachementIDColumn) = value
            End Set
        End Property

        Public Function IsAttachementIDNull() As Boolean
            Return Me.IsNull(Me.tableCOM_MessageAttachement.AttachementIDColumn)
        End Function

        Public Sub SetAttachementIDNull()
            Me(Me.tableCOM_MessageAttachement.AttachementIDColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' MessageID is an ordinary Integer column. Nothing in this DataSet links it to another
        ''' table or checks that the message exists.
        ''' </summary>
        Public Property MessageID() As Integer
            Get
                Return CType(Me(Me.tableCOM_MessageAttachement.MessageIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableCOM_MessageAttachement.MessageIDColumn) = value
            End Set
        End Property

        Public Function IsMessageIDNull() As Boolean
            Return Me.IsNull(Me.tableCOM_MessageAttachement.MessageIDColumn)
        End Function

        Public Sub SetMessageIDNull()
            Me(Me.tableCOM_MessageAttachement.MessageIDColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' AttachementPath and FileName are independent String columns. The table neither combines
        ''' nor validates them.
        ''' </summary>
        Public Property AttachementPath() As String
            Get
                Return CType(Me(Me.tableCOM_MessageAttachement.AttachementPathColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCOM_MessageAttachement.AttachementPathColumn) = value
            End Set
        End Property

        Public Function IsAttachementPathNull() As Boolean
            Return Me.IsNull(Me.tableCOM_MessageAttachement.AttachementPathColumn)
        End Function

        Public Sub SetAttachementPathNull()
            Me(Me.tableCOM_MessageAttachement.AttachementPathColumn) = System.Convert.DBNull
        End Sub

        Public Property FileName() As String
            Get
                Return CType(Me(Me.tableCOM_MessageAttachement.FileNameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCOM_MessageAttachement.FileNameColumn) = value
            End Set
        End Property

        Public Function IsFileNameNull() As Boolean
            Return Me.IsNull(Me.tableCOM_MessageAttachement.FileNameColumn)
        End Function

        Public Sub SetFileNameNull()
            Me(Me.tableCOM_MessageAttachement.FileNameColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Reading DateCreated on a row that holds DBNull throws InvalidCastException. Unlike a
        ''' Date variable, the column can hold no date at all.
        ''' </summary>
        Public Property DateCreated() As Date
            Get
                Return CType(Me(Me.tableCOM_MessageAttachement.DateCreatedColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableCOM_MessageAttachement.DateCreatedColumn) = value
            End Set
        End Property

        Public Function IsDateCreatedNull() As Boolean
            Return Me.IsNull(Me.tableCOM_MessageAttachement.DateCreatedColumn)
        End Function

        ''' <summary>
        ''' DBNull is the only way to clear a Date column, since the typed setter always stores an
        ''' actual Date value.
        ''' </summary>
        Public Sub SetDateCreatedNull()
            Me(Me.tableCOM_MessageAttachement.DateCreatedColumn) = System.Convert.DBNull
        End Sub

        Public Property DateChanged() As Date
            Get
                Return CType(Me(Me.tableCOM_MessageAttachement.DateChangedColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableCOM_MessageAttachement.DateChangedColumn) = value
            End Set
        End Property

        Public Function IsDateChangedNull() As Boolean
            Return Me.IsNull(Me.tableCOM_MessageAttachement.DateChangedColumn)
        End Function

        Public Sub SetDateChangedNull()
            Me(Me.tableCOM_MessageAttachement.DateChangedColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' ChangedBy is an ordinary String column. No code here fills it when a row is edited.
        ''' </summary>
        Public Property ChangedBy() As String
            Get
                Return CType(Me(Me.tableCOM_MessageAttachement.ChangedByColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCOM_MessageAttachement.ChangedByColumn) = value
            End Set
        End Property

        Public Function IsChangedByNull() As Boolean
            Return Me.IsNull(Me.tableCOM_MessageAttachement.ChangedByColumn)
        End Function

        Public Sub SetChangedByNull()
            Me(Me.tableCOM_MessageAttachement.ChangedByColumn) = System.Convert.DBNull
        End Sub
    End Class

    ''' <summary>
    ''' Arguments fixed at construction. Handlers receive the row and the DataRowAction through the
    ''' two read-only properties.
    ''' </summary>
    Public Class COM_MessageAttachementRowChangeEvent
        Inherits System.EventArgs

        Private eventRow As COM_MessageAttachementRow
        Private eventAction As System.Data.DataRowAction

        Public Sub New(ByVal row As COM_MessageAttachementRow, ByVal action As System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As COM_MessageAttachementRow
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
