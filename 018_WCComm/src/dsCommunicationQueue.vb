''' <summary>
''' Typed DataSet over COM_CommunicationQueue: one row per recipient of a queued message.
''' SendMessages bulk-copies new rows to the server table, which maps columns by position, so the
''' columns keep the table's order with the identity CommunicationID first.
''' </summary>
<Global.System.Serializable(), Global.System.ComponentModel.DesignerCategory("code")>
Partial Public Class dsCommunicationQueue
    Inherits Global.System.Data.DataSet

    ''' <summary>
    ''' Bound in the constructor and bound again in Clone. The COM_CommunicationQueue property hands
    ''' out this object, so rows added through it are the rows held in Tables.
    ''' </summary>
    Private tableCOM_CommunicationQueue As COM_CommunicationQueueDataTable

    ''' <summary>
    ''' Each instance owns exactly one table, so Tables(0) and the COM_CommunicationQueue property
    ''' name the same object.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsCommunicationQueue"
        Me.tableCOM_CommunicationQueue = New COM_CommunicationQueueDataTable
        Me.Tables.Add(Me.tableCOM_CommunicationQueue)
    End Sub

    Public ReadOnly Property COM_CommunicationQueue() As COM_CommunicationQueueDataTable
        Get
            Return Me.tableCOM_CommunicationQueue
        End Get
    End Property

    ''' <summary>
    ''' The base Clone builds new table objects through CreateInstance, so the field set by the
    ''' constructor cannot be relied on. Looking the table up by name binds the field to the copy.
    ''' The CType succeeds only because CreateInstance keeps the copied table typed.
    ''' </summary>
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As dsCommunicationQueue = CType(MyBase.Clone, dsCommunicationQueue)
        cln.tableCOM_CommunicationQueue = CType(cln.Tables("COM_CommunicationQueue"), COM_CommunicationQueueDataTable)
        Return cln
    End Function

    Partial Public Class COM_CommunicationQueueDataTable
        Inherits Global.System.Data.DataTable

        ''' <summary>
        ''' Column positions run 0 CommunicationID, 1 MessageID, 2 ProfileID, 3 ContactID, 4 FaxNum,
        ''' and on up to 13 ChangedBy. Inserting or moving a column here shifts every later position
        ''' that the bulk copy writes.
        ''' </summary>
        Public Sub New()
            MyBase.New("COM_CommunicationQueue")
            Dim colCommunicationID As DataColumn = Me.Columns.Add("CommunicationID", GetType(Integer))
            ' Local keys count down: the first row added gets -1 and the next gets -2. New rows
            ' therefore never share a key, which the primary key below demands.
            colCommunicationID.AutoIncrement = True
            colCommunicationID.AutoIncrementSeed = -1
            colCommunicationID.AutoIncrementStep = -1
            ' Making the identity the key makes it unique and non-null. Adding a row whose
            ' CommunicationID repeats another throws ConstraintException, and Rows.Find looks rows
            ' up by this value.
            Me.PrimaryKey = New DataColumn() {colCommunicationID}
            Me.Columns.Add("MessageID", GetType(Integer))
            Me.Columns.Add("ProfileID", GetType(Integer))
            Me.Columns.Add("ContactID", GetType(Integer))
            Me.Columns.Add("FaxNum", GetType(String))
            ' Email and Fax are independent flags on one row, so a recipient can be marked for
            ' either channel, both or neither.
            Me.Columns.Add("Email", GetType(Boolean))
            Me.Columns.Add("Fax", GetType(Boolean))
            Me.Columns.Add("SendTO", GetType(String))
            Me.Columns.Add("SendTODisplayName", GetType(String))
            Me.Columns.Add("SendCC", GetType(String))
            Me.Columns.Add("SendBCC", GetType(String))
            ' No column but the key has a default. A fresh row therefore holds DBNull in
            ' DateCreated, DateChanged and every other column until the caller sets them.
            Me.Columns.Add("DateCreated", GetType(Date))
            Me.Columns.Add("DateChanged", GetType(Date))
            Me.Columns.Add("ChangedBy", GetType(String))
        End Sub

        ''' <summary>
        ''' DataTable.Clone and Copy create their new table through this override, which keeps a
        ''' cloned table castable to COM_CommunicationQueueDataTable.
        ''' </summary>
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New COM_CommunicationQueueDataTable
        End Function

        ''' <summary>
        ''' NewRow, Rows.Add with values and adapter fills all build their rows here, so every row
        ''' in the table casts to COM_CommunicationQueueRow.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New COM_CommunicationQueueRow(builder)
        End Function

        ''' <summary>
        ''' Lets the table build arrays of the typed row, such as the result of Select.
        ''' </summary>
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(COM_CommunicationQueueRow)
        End Function
    End Class

    Partial Public Class COM_CommunicationQueueRow
        Inherits Global.System.Data.DataRow

        ''' <summary>
        ''' Rows are made only by the table through NewRowFromBuilder.
        ''' </summary>
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        ''' <summary>
        ''' Each getter casts the stored value straight to the property type. Reading a column that
        ''' still holds DBNull, as on a new row, throws InvalidCastException, so callers test IsNull
        ''' first.
        ''' </summary>
        Public Property MessageID() As Integer
            Get
                Return CType(Me("MessageID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("MessageID") = value
            End Set
        End Property

        Public Property ProfileID() As Integer
            Get
                Return CType(Me("ProfileID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("ProfileID") = value
            End Set
        End Property

        Public Property ContactID() As Integer
            Get
                Return CType(Me("ContactID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("ContactID") = value
            End Set
        End Property

        Public Property FaxNum() As String
            Get
                Return CType(Me("FaxNum"), String)
            End Get
            Set(ByVal value As String)
                Me("FaxNum") = value
            End Set
        End Property

        Public Property Email() As Boolean
            Get
                Return CType(Me("Email"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("Email") = value
            End Set
        End Property

        Public Property Fax() As Boolean
            Get
                Return CType(Me("Fax"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("Fax") = value
            End Set
        End Property

        Public Property SendTO() As String
            Get
                Return CType(Me("SendTO"), String)
            End Get
            Set(ByVal value As String)
                Me("SendTO") = value
            End Set
        End Property

        Public Property SendTODisplayName() As String
            Get
                Return CType(Me("SendTODisplayName"), String)
            End Get
            Set(ByVal value As String)
                Me("SendTODisplayName") = value
            End Set
        End Property

        Public Property SendCC() As String
            Get
                Return CType(Me("SendCC"), String)
            End Get
            Set(ByVal value As String)
                Me("SendCC") = value
            End Set
        End Property

        Public Property SendBCC() As String
            Get
                Return CType(Me("SendBCC"), String)
            End Get
            Set(ByVal value As String)
                Me("SendBCC") = value
            End Set
        End Property

        Public Property DateCreated() As Date
            Get
                Return CType(Me("DateCreated"), Date)
            End Get
            Set(ByVal value As Date)
                Me("DateCreated") = value
            End Set
        End Property

        Public Property DateChanged() As Date
            Get
                Return CType(Me("DateChanged"), Date)
            End Get
            Set(ByVal value As Date)
                Me("DateChanged") = value
            End Set
        End Property

        Public Property ChangedBy() As String
            Get
                Return CType(Me("ChangedBy"), String)
            End Get
            Set(ByVal value As String)
                Me("ChangedBy") = value
            End Set
        End Property
    End Class

End Class
