''' <summary>
''' Typed DataSet over COM_MessageQueue, the queued messages that WC_Communication.SendMessages
''' walks (016 fills one and hands it in). Only the columns the code reads typed are declared with
''' row properties; a "Select *" fill adds any other column of the table untyped.
''' </summary>
<Global.System.Serializable(), Global.System.ComponentModel.DesignerCategory("code")>
Partial Public Class dsMessageQueue
    Inherits Global.System.Data.DataSet

    ''' <summary>
    ''' Set in the constructor and bound again in Clone; the COM_MessageQueue property returns this
    ''' field rather than looking the table up in Tables.
    ''' </summary>
    Private tableCOM_MessageQueue As COM_MessageQueueDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsMessageQueue"
        Me.tableCOM_MessageQueue = New COM_MessageQueueDataTable
        Me.Tables.Add(Me.tableCOM_MessageQueue)
    End Sub

    ''' <summary>
    ''' Because this returns the field, it names the DataSet's real table only while Clone keeps the
    ''' field in step.
    ''' </summary>
    Public ReadOnly Property COM_MessageQueue() As COM_MessageQueueDataTable
        Get
            Return Me.tableCOM_MessageQueue
        End Get
    End Property

    ''' <summary>
    ''' Copy builds its result through Clone, whose tables are new objects: the field follows them.
    ''' </summary>
    Public Overrides Function Clone() As Global.System.Data.DataSet
        ' The CType succeeds only because CreateInstance makes the cloned table a
        ' COM_MessageQueueDataTable. A plain DataTable there would throw InvalidCastException.
        Dim cln As dsMessageQueue = CType(MyBase.Clone, dsMessageQueue)
        cln.tableCOM_MessageQueue = CType(cln.Tables("COM_MessageQueue"), COM_MessageQueueDataTable)
        Return cln
    End Function

    Partial Public Class COM_MessageQueueDataTable
        Inherits Global.System.Data.DataTable

        ''' <summary>
        ''' A fill matches columns by name, so these declarations set the type each named server
        ''' column is stored as. The order decides only positions: MessageID is 0 and EventID is 1.
        ''' </summary>
        Public Sub New()
            MyBase.New("COM_MessageQueue")
            Dim colMessageID As DataColumn = Me.Columns.Add("MessageID", GetType(Integer))
            ' Rows made locally get keys -1, -2, -3 in turn. Filled rows keep the MessageID values
            ' the query returns.
            colMessageID.AutoIncrement = True
            colMessageID.AutoIncrementSeed = -1
            colMessageID.AutoIncrementStep = -1
            ' With MessageID as the key, a fill that returns a MessageID already in the table
            ' updates that row instead of adding a second one, and Rows.Find(messageID) locates a
            ' message.
            Me.PrimaryKey = New DataColumn() {colMessageID}
            Me.Columns.Add("EventID", GetType(Integer))
            ' These eight text columns take positions 2 to 9, so DateAndTimeToSend lands at 10 and
            ' DateAndTimeActuallySent at 11.
            For Each sName As String In New String() {"Subject", "Message", "SendFrom", "SendFromDisplayName", "SendConfirmationTo", "SelectSQL", "ContactType", "Contactee"}
                Me.Columns.Add(sName, GetType(String))
            Next
            Me.Columns.Add("DateAndTimeToSend", GetType(Date))
            Me.Columns.Add("DateAndTimeActuallySent", GetType(Date))
            ' The nine flags take positions 12 to 20. Of these, only
            ' ReplaceGeneralInfoAndMainContactInfo has a typed property; the other flags are read
            ' through the row indexer.
            For Each sName As String In New String() {"MessageSent", "CommunicationRecordsCreated", "SendLocally", "HTML", "Text", "CreateContact", "IgnoreDoNotEmail", "EliminateDupEmails", "ReplaceGeneralInfoAndMainContactInfo"}
                Me.Columns.Add(sName, GetType(Boolean))
            Next
            ' The six counts take positions 21 to 26. DateCreated, DateChanged and ChangedBy
            ' follow at 27 to 29.
            For Each sName As String In New String() {"Priority", "QuantityOfMessagesSent", "QuantityOfEmailsSent", "QuantityOfFaxesSent", "QuantityOfMessagesReceived", "QuantityOfMessagesBad"}
                Me.Columns.Add(sName, GetType(Integer))
            Next
            Me.Columns.Add("DateCreated", GetType(Date))
            Me.Columns.Add("DateChanged", GetType(Date))
            Me.Columns.Add("ChangedBy", GetType(String))
            ' The fifteen ALT_ columns take positions 30 to 44, giving 45 declared columns. Any
            ' untyped column from a fill comes after them.
            For Each sName As String In New String() {"ALT_ReportName", "ALT_FName", "ALT_LName", "ALT_Address1", "ALT_Address2", "ALT_City", "ALT_State", "ALT_Zip", "ALT_Email", "ALT_HomePhone", "ALT_WorkPhone", "ALT_Fax", "ALT_Website", "ALT_OpenInvoicesLink", "ALT_PortalLoginLink"}
                Me.Columns.Add(sName, GetType(String))
            Next
        End Sub

        ''' <summary>
        ''' Table Clone and Copy create the new table here, which keeps the result typed for the
        ''' cast in the DataSet's Clone.
        ''' </summary>
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New COM_MessageQueueDataTable
        End Function

        ''' <summary>
        ''' Fills and NewRow build every row here, so each row casts to COM_MessageQueueRow.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New COM_MessageQueueRow(builder)
        End Function

        ''' <summary>
        ''' Lets the table build arrays of the typed row, such as the result of Select.
        ''' </summary>
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(COM_MessageQueueRow)
        End Function
    End Class

    ''' <summary>
    ''' Like a designer-made row, a property throws when its column holds DBNull.
    ''' </summary>
    Partial Public Class COM_MessageQueueRow
        Inherits Global.System.Data.DataRow

        ''' <summary>
        ''' Rows come only from the table, through NewRowFromBuilder.
        ''' </summary>
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property MessageID() As Integer
            Get
                Return CType(Me("MessageID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("MessageID") = value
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

        ''' <summary>
        ''' A null flag in the database reaches this getter as DBNull and throws, so it yields False
        ''' only when the stored value is False.
        ''' </summary>
        Public Property ReplaceGeneralInfoAndMainContactInfo() As Boolean
            Get
                Return CType(Me("ReplaceGeneralInfoAndMainContactInfo"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("ReplaceGeneralInfoAndMainContactInfo") = value
            End Set
        End Property

        ''' <summary>
        ''' Read-only, as are all fifteen ALT_ properties. A value can enter only through the fill
        ''' or the untyped indexer.
        ''' </summary>
        Public ReadOnly Property ALT_ReportName() As String
            Get
                Return CType(Me("ALT_ReportName"), String)
            End Get
        End Property

        Public ReadOnly Property ALT_FName() As String
            Get
                Return CType(Me("ALT_FName"), String)
            End Get
        End Property

        Public ReadOnly Property ALT_LName() As String
            Get
                Return CType(Me("ALT_LName"), String)
            End Get
        End Property

        Public ReadOnly Property ALT_Address1() As String
            Get
                Return CType(Me("ALT_Address1"), String)
            End Get
        End Property

        Public ReadOnly Property ALT_Address2() As String
            Get
                Return CType(Me("ALT_Address2"), String)
            End Get
        End Property

        Public ReadOnly Property ALT_City() As String
            Get
                Return CType(Me("ALT_City"), String)
            End Get
        End Property

        Public ReadOnly Property ALT_State() As String
            Get
                Return CType(Me("ALT_State"), String)
            End Get
        End Property

        Public ReadOnly Property ALT_Zip() As String
            Get
                Return CType(Me("ALT_Zip"), String)
            End Get
        End Property

        Public ReadOnly Property ALT_Email() As String
            Get
                Return CType(Me("ALT_Email"), String)
            End Get
        End Property

        Public ReadOnly Property ALT_HomePhone() As String
            Get
                Return CType(Me("ALT_HomePhone"), String)
            End Get
        End Property

        Public ReadOnly Property ALT_WorkPhone() As String
            Get
                Return CType(Me("ALT_WorkPhone"), String)
            End Get
        End Property

        Public ReadOnly Property ALT_Fax() As String
            Get
                Return CType(Me("ALT_Fax"), String)
            End Get
        End Property

        Public ReadOnly Property ALT_Website() As String
            Get
                Return CType(Me("ALT_Website"), String)
            End Get
        End Property

        Public ReadOnly Property ALT_OpenInvoicesLink() As String
            Get
                Return CType(Me("ALT_OpenInvoicesLink"), String)
            End Get
        End Property

        Public ReadOnly Property ALT_PortalLoginLink() As String
            Get
                Return CType(Me("ALT_PortalLoginLink"), String)
            End Get
        End Property
    End Class

End Class
