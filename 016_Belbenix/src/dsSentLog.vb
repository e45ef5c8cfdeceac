''' <summary>
''' Typed DataSet dsSentLog: COM_SentLog.
''' Tables and columns are those that frmMessageStatus select and read (designer TableMappings, SELECT text,
''' typed row members); the column types follow the adapters' SqlParameters.
''' </summary>
<System.Serializable(), System.ComponentModel.DesignerCategoryAttribute("code"), System.ComponentModel.ToolboxItem(True), System.Xml.Serialization.XmlRootAttribute("dsSentLog")>
Partial Public Class dsSentLog
    Inherits System.Data.DataSet

    ''' <summary>
    ''' Holds the COM_SentLog table built by the constructor. After Clone, InitVars reads it again
    ''' from the copy's Tables, so it does not point at another instance's table.
    ''' </summary>
    Private tableCOM_SentLog As COM_SentLogDataTable

    Public Sub New()
        MyBase.New()
        ' These set the root element name and the XML namespace that WriteXml and ReadXml use for
        ' this DataSet.
        Me.DataSetName = "dsSentLog"
        Me.Namespace = "http://www.tempuri.org/dsSentLog.xsd"
        Me.tableCOM_SentLog = New COM_SentLogDataTable()
        ' Adding the table to Tables lets Clone, Merge and the XML methods reach it, and InitVars
        ' looks for it there by the name COM_SentLog.
        MyBase.Tables.Add(Me.tableCOM_SentLog)
    End Sub

    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property COM_SentLog() As COM_SentLogDataTable
        Get
            Return Me.tableCOM_SentLog
        End Get
    End Property

    Public Overrides Function Clone() As System.Data.DataSet
        ' DataSet.Clone copies tables and columns but no rows, so the copy starts empty. The CType
        ' holds because the clone is created as the same class.
        Dim cln As dsSentLog = CType(MyBase.Clone, dsSentLog)
        ' This call makes the copy's field refer to the table in the copy's own Tables.
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        ' Gives Nothing when no table named COM_SentLog is present. Throws InvalidCastException
        ' when that table is a plain DataTable.
        Me.tableCOM_SentLog = CType(MyBase.Tables("COM_SentLog"), COM_SentLogDataTable)
    End Sub

    ''' <summary>
    ''' Handler signature shared by the four COM_SentLog row events.
    ''' </summary>
    Public Delegate Sub COM_SentLogRowChangeEventHandler(ByVal sender As Object, ByVal e As COM_SentLogRowChangeEvent)

    <System.Serializable()>
    Partial Public Class COM_SentLogDataTable
        Inherits System.Data.DataTable
        Implements System.Collections.IEnumerable

        Public Sub New()
            ' The name passed to the base constructor is the key InitVars uses to find this table
            ' after Clone.
            MyBase.New("COM_SentLog")
            ' Fourteen columns are added in a fixed order, SentID at index 0 through TotalRead at
            ' index 13. The ItemArray in AddCOM_SentLogRow lists its values in the same order, so
            ' inserting, removing or reordering a column here means changing that array too.
            Me.Columns.Add("SentID", GetType(Integer))
            Me.Columns.Add("CommunicationID", GetType(Integer))
            Me.Columns.Add("MessageID", GetType(Integer))
            Me.Columns.Add("ProfileID", GetType(Integer))
            Me.Columns.Add("ContactID", GetType(Integer))
            ' No MaxLength is set, so the String columns accept text of any length. Each column
            ' keeps AllowDBNull at True, and no primary key or unique constraint is defined, so
            ' duplicate SentID values are accepted.
            Me.Columns.Add("ExpandedMessage", GetType(String))
            Me.Columns.Add("FaxTransactionID", GetType(Integer))
            Me.Columns.Add("EmailResponse", GetType(String))
            Me.Columns.Add("FaxReceived", GetType(Integer))
            Me.Columns.Add("EmailReceived", GetType(Integer))
            Me.Columns.Add("MessageRead", GetType(Integer))
            ' FirstRead and LastRead are String columns, so sorting or comparing them compares
            ' text. For example, "10" sorts before "9".
            Me.Columns.Add("FirstRead", GetType(String))
            Me.Columns.Add("LastRead", GetType(String))
            Me.Columns.Add("TotalRead", GetType(Integer))
        End Sub

        ''' <summary>
        ''' Each XColumn property looks its column up by name on every call instead of caching it. A
        ''' name that is not in Columns gives Nothing, and the row accessors that pass it on then
        ''' throw.
        ''' </summary>
        Public ReadOnly Property SentIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("SentID")
            End Get
        End Property

        Public ReadOnly Property CommunicationIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("CommunicationID")
            End Get
        End Property

        Public ReadOnly Property MessageIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("MessageID")
            End Get
        End Property

        Public ReadOnly Property ProfileIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ProfileID")
            End Get
        End Property

        Public ReadOnly Property ContactIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ContactID")
            End Get
        End Property

        Public ReadOnly Property ExpandedMessageColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ExpandedMessage")
            End Get
        End Property

        Public ReadOnly Property FaxTransactionIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("FaxTransactionID")
            End Get
        End Property

        Public ReadOnly Property EmailResponseColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("EmailResponse")
            End Get
        End Property

        Public ReadOnly Property FaxReceivedColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("FaxReceived")
            End Get
        End Property

        Public ReadOnly Property EmailReceivedColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("EmailReceived")
            End Get
        End Property

        Public ReadOnly Property MessageReadColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("MessageRead")
            End Get
        End Property

        Public ReadOnly Property FirstReadColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("FirstRead")
            End Get
        End Property

        Public ReadOnly Property LastReadColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("LastRead")
            End Get
        End Property

        Public ReadOnly Property TotalReadColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("TotalRead")
            End Get
        End Property

        <System.ComponentModel.Browsable(False)>
        Public ReadOnly Property Count() As Integer
            Get
                ' Includes rows whose state is Deleted until AcceptChanges removes them, so Count
                ' can exceed what a DataView with the default row-state filter shows.
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As COM_SentLogRow
            Get
                ' The index must lie in 0 to Count - 1, else IndexOutOfRangeException is thrown.
                ' Each row is a COM_SentLogRow because NewRowFromBuilder creates the rows.
                Return CType(Me.Rows(index), COM_SentLogRow)
            End Get
        End Property

        ''' <summary>
        ''' Raised from the On... overrides below, each just after the base table's own event of the
        ''' same kind.
        ''' </summary>
        Public Event COM_SentLogRowChanging As COM_SentLogRowChangeEventHandler
        Public Event COM_SentLogRowChanged As COM_SentLogRowChangeEventHandler
        Public Event COM_SentLogRowDeleting As COM_SentLogRowChangeEventHandler
        Public Event COM_SentLogRowDeleted As COM_SentLogRowChangeEventHandler

        Public Overloads Sub AddCOM_SentLogRow(ByVal row As COM_SentLogRow)
            ' Accepts only a detached row created by this table, for example from
            ' NewCOM_SentLogRow. A row already in a table makes Rows.Add throw ArgumentException.
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddCOM_SentLogRow(ByVal SentID As Integer, ByVal CommunicationID As Integer, ByVal MessageID As Integer, ByVal ProfileID As Integer, ByVal ContactID As Integer, ByVal ExpandedMessage As String, ByVal FaxTransactionID As Integer, ByVal EmailResponse As String, ByVal FaxReceived As Integer, ByVal EmailReceived As Integer, ByVal MessageRead As Integer, ByVal FirstRead As String, ByVal LastRead As String, ByVal TotalRead As Integer) As COM_SentLogRow
            ' The Integer parameters cannot carry DBNull, so a row added through this overload has
            ' a number in every Integer column, and passing 0 stores 0. To leave a column empty,
            ' build the row with NewCOM_SentLogRow, call the matching SetXNull method, then add
            ' the row.
            Dim row As COM_SentLogRow = CType(Me.NewRow, COM_SentLogRow)
            row.ItemArray = New Object() {SentID, CommunicationID, MessageID, ProfileID, ContactID, ExpandedMessage, FaxTransactionID, EmailResponse, FaxReceived, EmailReceived, MessageRead, FirstRead, LastRead, TotalRead}
            ' The values are in place before Rows.Add, so the row is added whole and
            ' COM_SentLogRowChanging and COM_SentLogRowChanged fire once with action Add.
            Me.Rows.Add(row)
            Return row
        End Function

        Public Function NewCOM_SentLogRow() As COM_SentLogRow
            ' The row is detached, and each column holds DBNull until it is set.
            Return CType(Me.NewRow, COM_SentLogRow)
        End Function

        Public Sub RemoveCOM_SentLogRow(ByVal row As COM_SentLogRow)
            ' Rows.Remove deletes the row and accepts the deletion together, so the row leaves
            ' Rows at once and GetChanges will not list it as Deleted. A row not in this table
            ' makes it throw ArgumentException.
            Me.Rows.Remove(row)
        End Sub

        Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            ' Lets For Each walk the table directly. Items come back as Object and need a cast to
            ' COM_SentLogRow.
            Return Me.Rows.GetEnumerator()
        End Function

        Protected Overrides Function CreateInstance() As System.Data.DataTable
            ' DataTable.Clone and Copy create the new table here, so the result stays a
            ' COM_SentLogDataTable and the cast in InitVars holds.
            Return New COM_SentLogDataTable()
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            ' Called by DataTable.NewRow, which is what makes CType(Me.NewRow, COM_SentLogRow)
            ' valid in NewCOM_SentLogRow and AddCOM_SentLogRow.
            Return New COM_SentLogRow(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            ' Reports COM_SentLogRow to the base table as the class of its rows.
            Return GetType(COM_SentLogRow)
        End Function

        Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
            ' Handlers of the base RowChanged event run first, then COM_SentLogRowChanged
            ' handlers. e.Action separates Add, Change, Commit, Rollback and the other actions.
            MyBase.OnRowChanged(e)
            RaiseEvent COM_SentLogRowChanged(Me, New COM_SentLogRowChangeEvent(CType(e.Row, COM_SentLogRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
            ' Raised while the change is still pending, after the base RowChanging handlers.
            MyBase.OnRowChanging(e)
            RaiseEvent COM_SentLogRowChanging(Me, New COM_SentLogRowChangeEvent(CType(e.Row, COM_SentLogRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As System.Data.DataRowChangeEventArgs)
            ' The row is Deleted here, so reading it through the typed properties throws
            ' DeletedRowInaccessibleException. If the row had been accepted before the deletion,
            ' its Original version can still be read through the row indexer.
            MyBase.OnRowDeleted(e)
            RaiseEvent COM_SentLogRowDeleted(Me, New COM_SentLogRowChangeEvent(CType(e.Row, COM_SentLogRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleting(ByVal e As System.Data.DataRowChangeEventArgs)
            ' Raised before the row's state changes, while its current values can still be read.
            MyBase.OnRowDeleting(e)
            RaiseEvent COM_SentLogRowDeleting(Me, New COM_SentLogRowChangeEvent(CType(e.Row, COM_SentLogRow), e.Action))
        End Sub
    End Class

    Partial Public Class COM_SentLogRow
        Inherits System.Data.DataRow

        ''' <summary>
        ''' Typed table captured at construction, so each accessor below reaches its column property
        ''' without casting Me.Table.
        ''' </summary>
        Private tableCOM_SentLog As COM_SentLogDataTable

        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' The builder has already attached the row to its table, so Me.Table is the
            ' COM_SentLogDataTable whose NewRowFromBuilder created it.
            Me.tableCOM_SentLog = CType(Me.Table, COM_SentLogDataTable)
        End Sub

        Public Property SentID() As Integer
            Get
                ' DBNull in the column makes this cast throw InvalidCastException rather than
                ' return 0. A stored 0 and an empty column can be told apart only through
                ' IsSentIDNull.
                Return CType(Me(Me.tableCOM_SentLog.SentIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                ' On a row in Rows, each assignment is a separate change and raises the typed row
                ' events. Inside BeginEdit those events wait until EndEdit.
                Me(Me.tableCOM_SentLog.SentIDColumn) = value
            End Set
        End Property

        Public Function IsSentIDNull() As Boolean
            Return Me.IsNull(Me.tableCOM_SentLog.SentIDColumn)
        End Function

        Public Sub SetSentIDNull()
            ' The column accepts DBNull because AllowDBNull kept its default. A row that was
            ' Unchanged becomes Modified.
            Me(Me.tableCOM_SentLog.SentIDColumn) = System.Convert.DBNull
        End Sub

        Public Property CommunicationID() As Integer
            Get
                Return CType(Me(Me.tableCOM_SentLog.CommunicationIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableCOM_SentLog.CommunicationIDColumn) = value
            End Set
        End Property

        Public Function IsCommunicationIDNull() As Boolean
            Return Me.IsNull(Me.tableCOM_SentLog.CommunicationIDColumn)
        End Function

        Public Sub SetCommunicationIDNull()
            Me(Me.tableCOM_SentLog.CommunicationIDColumn) = System.Convert.DBNull
        End Sub

        Public Property MessageID() As Integer
            Get
                Return CType(Me(Me.tableCOM_SentLog.MessageIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableCOM_SentLog.MessageIDColumn) = value
            End Set
        End Property

        Public Function IsMessageIDNull() As Boolean
            Return Me.IsNull(Me.tableCOM_SentLog.MessageIDColumn)
        End Function

        Public Sub SetMessageIDNull()
            Me(Me.tableCOM_SentLog.MessageIDColumn) = System.Convert.DBNull
        End Sub

        Public Property ProfileID() As Integer
            Get
                Return CType(Me(Me.tableCOM_SentLog.ProfileIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableCOM_SentLog.ProfileIDColumn) = value
            End Set
        End Property

        Public Function IsProfileIDNull() As Boolean
            Return Me.IsNull(Me.tableCOM_SentLog.ProfileIDColumn)
        End Function

        Public Sub SetProfileIDNull()
            Me(Me.tableCOM_SentLog.ProfileIDColumn) = System.Convert.DBNull
        End Sub

        Public Property ContactID() As Integer
            Get
                Return CType(Me(Me.tableCOM_SentLog.ContactIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableCOM_SentLog.ContactIDColumn) = value
            End Set
        End Property

        Public Function IsContactIDNull() As Boolean
            Return Me.IsNull(Me.tableCOM_SentLog.ContactIDColumn)
        End Function

        Public Sub SetContactIDNull()
            Me(Me.tableCOM_SentLog.ContactIDColumn) = System.Convert.DBNull
        End Sub

        Public Property ExpandedMessage() As String
            Get
                ' ExpandedMessage is read whole. DBNull here throws InvalidCastException like the
                ' Integer properties do, and does not come back as Nothing.
                Return CType(Me(Me.tableCOM_SentLog.ExpandedMessageColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCOM_SentLog.ExpandedMessageColumn) = value
            End Set
        End Property

        Public Function IsExpandedMessageNull() As Boolean
            Return Me.IsNull(Me.tableCOM_SentLog.ExpandedMessageColumn)
        End Function

        Public Sub SetExpandedMessageNull()
            Me(Me.tableCOM_SentLog.ExpandedMessageColumn) = System.Convert.DBNull
        End Sub

        Public Property FaxTransactionID() As Integer
            Get
                Return CType(Me(Me.tableCOM_SentLog.FaxTransactionIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableCOM_SentLog.FaxTransactionIDColumn) = value
            End Set
        End Property

        Public Function IsFaxTransactionIDNull() As Boolean
            Return Me.IsNull(Me.tableCOM_SentLog.FaxTransactionIDColumn)
        End Function

        Public Sub SetFaxTransactionIDNull()
            Me(Me.tableCOM_SentLog.FaxTransactionIDColumn) = System.Convert.DBNull
        End Sub

        Public Property EmailResponse() As String
            Get
                Return CType(Me(Me.tableCOM_SentLog.EmailResponseColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCOM_SentLog.EmailResponseColumn) = value
            End Set
        End Property

        Public Function IsEmailResponseNull() As Boolean
            Return Me.IsNull(Me.tableCOM_SentLog.EmailResponseColumn)
        End Function

        Public Sub SetEmailResponseNull()
            Me(Me.tableCOM_SentLog.EmailResponseColumn) = System.Convert.DBNull
        End Sub

        Public Property FaxReceived() As Integer
            Get
                ' FaxReceived, EmailReceived and MessageRead are Integer columns, not Boolean, so
                ' any whole number can be stored and read back unchanged.
                Return CType(Me(Me.tableCOM_SentLog.FaxReceivedColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableCOM_SentLog.FaxReceivedColumn) = value
            End Set
        End Property

        Public Function IsFaxReceivedNull() As Boolean
            Return Me.IsNull(Me.tableCOM_SentLog.FaxReceivedColumn)
        End Function

        Public Sub SetFaxReceivedNull()
            Me(Me.tableCOM_SentLog.FaxReceivedColumn) = System.Convert.DBNull
        End Sub

        Public Property EmailReceived() As Integer
            Get
                Return CType(Me(Me.tableCOM_SentLog.EmailReceivedColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableCOM_SentLog.EmailReceivedColumn) = value
            End Set
        End Property

        Public Function IsEmailReceivedNull() As Boolean
            Return Me.IsNull(Me.tableCOM_SentLog.EmailReceivedColumn)
        End Function

        Public Sub SetEmailReceivedNull()
            Me(Me.tableCOM_SentLog.EmailReceivedColumn) = System.Convert.DBNull
        End Sub

        Public Property MessageRead() As Integer
            Get
                Return CType(Me(Me.tableCOM_SentLog.MessageReadColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableCOM_SentLog.MessageReadColumn) = value
            End Set
        End Property

        Public Function IsMessageReadNull() As Boolean
            Return Me.IsNull(Me.tableCOM_SentLog.MessageReadColumn)
        End Function

        Public Sub SetMessageReadNull()
            Me(Me.tableCOM_SentLog.MessageReadColumn) = System.Convert.DBNull
        End Sub

        Public Property FirstRead() As String
            Get
                ' Returns the stored text as is and does no date parsing, so a caller that needs a
                ' date must convert the text and deal with text that does not parse.
                Return CType(Me(Me.tableCOM_SentLog.FirstReadColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCOM_SentLog.FirstReadColumn) = value
            End Set
        End Property

        Public Function IsFirstReadNull() As Boolean
            Return Me.IsNull(Me.tableCOM_SentLog.FirstReadColumn)
        End Function

        Public Sub SetFirstReadNull()
            Me(Me.tableCOM_SentLog.FirstReadColumn) = System.Convert.DBNull
        End Sub

        Public Property LastRead() As String
            Get
                Return CType(Me(Me.tableCOM_SentLog.LastReadColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCOM_SentLog.LastReadColumn) = value
            End Set
        End Property

        Public Function IsLastReadNull() As Boolean
            Return Me.IsNull(Me.tableCOM_SentLog.LastReadColumn)
        End Function

        Public Sub SetLastReadNull()
            Me(Me.tableCOM_SentLog.LastReadColumn) = System.Convert.DBNull
        End Sub

        Public Property TotalRead() As Integer
            Get
                ' A read-modify-write such as row.TotalRead += 1 reads first, so it throws on
                ' DBNull. With overflow checking on, as VB has by default, adding 1 to 2147483647
                ' throws OverflowException before the setter runs.
                Return CType(Me(Me.tableCOM_SentLog.TotalReadColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableCOM_SentLog.TotalReadColumn) = value
            End Set
        End Property

        Public Function IsTotalReadNull() As Boolean
            Return Me.IsNull(Me.tableCOM_SentLog.TotalReadColumn)
        End Function

        Public Sub SetTotalReadNull()
            Me(Me.tableCOM_SentLog.TotalReadColumn) = System.Convert.DBNull
        End Sub
    End Class

    ''' <summary>
    ''' Event arguments for one typed row event: the row and its DataRowAction, captured when the
    ''' event is raised and read-only afterwards.
    ''' </summary>
    Public Class COM_SentLogRowChangeEvent
        Inherits System.EventArgs

        Private eventRow As COM_SentLogRow
        Private eventAction As System.Data.DataRowAction

        Public Sub New(ByVal row As COM_SentLogRow, ByVal action As System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As COM_SentLogRow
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
