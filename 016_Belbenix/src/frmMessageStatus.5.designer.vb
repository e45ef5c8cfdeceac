Partial Public Class frmMessageStatus
    Inherits Belbenix.WC_WindowsForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMessageStatus))
        Me.dgMessages = New Xceed.Grid.GridControl()
        Me.colMessageID = New Xceed.Grid.DataBoundColumn()
        Me.colEventID = New Xceed.Grid.DataBoundColumn()
        Me.colSubject = New Xceed.Grid.DataBoundColumn()
        Me.colMessage = New Xceed.Grid.DataBoundColumn()
        Me.colSendFrom = New Xceed.Grid.DataBoundColumn()
        Me.colDateAndTimeToSend = New Xceed.Grid.DataBoundColumn()
        Me.colMessageSent = New Xceed.Grid.DataBoundColumn()
        Me.colDateAndTimeActuallySent = New Xceed.Grid.DataBoundColumn()
        Me.colSendConfirmationTo = New Xceed.Grid.DataBoundColumn()
        Me.colHTML = New Xceed.Grid.DataBoundColumn()
        Me.colText = New Xceed.Grid.DataBoundColumn()
        Me.colPriority = New Xceed.Grid.DataBoundColumn()
        Me.colQuantityOfMessagesSent = New Xceed.Grid.DataBoundColumn()
        Me.colQuantityOfEmailsSent = New Xceed.Grid.DataBoundColumn()
        Me.colQuantityOfFaxesSent = New Xceed.Grid.DataBoundColumn()
        Me.colQuantityOfMessagesReceived = New Xceed.Grid.DataBoundColumn()
        Me.colQuantityOfMessagesBad = New Xceed.Grid.DataBoundColumn()
        Me.colDateCreated = New Xceed.Grid.DataBoundColumn()
        Me.colDateChanged = New Xceed.Grid.DataBoundColumn()
        Me.colChangedBy = New Xceed.Grid.DataBoundColumn()
        Me.colALT_ReportName = New Xceed.Grid.DataBoundColumn()
        Me.colALT_FName = New Xceed.Grid.DataBoundColumn()
        Me.colALT_LName = New Xceed.Grid.DataBoundColumn()
        Me.colALT_Address1 = New Xceed.Grid.DataBoundColumn()
        Me.colALT_Address2 = New Xceed.Grid.DataBoundColumn()
        Me.colALT_City = New Xceed.Grid.DataBoundColumn()
        Me.colALT_State = New Xceed.Grid.DataBoundColumn()
        Me.colALT_Zip = New Xceed.Grid.DataBoundColumn()
        Me.colALT_Email = New Xceed.Grid.DataBoundColumn()
        Me.colALT_HomePhone = New Xceed.Grid.DataBoundColumn()
        Me.colALT_WorkPhone = New Xceed.Grid.DataBoundColumn()
        Me.colALT_Fax = New Xceed.Grid.DataBoundColumn()
        Me.colALT_Website = New Xceed.Grid.DataBoundColumn()
        Me.colALT_OpenInvoicesLink = New Xceed.Grid.DataBoundColumn()
        Me.colALT_PortalLoginLink = New Xceed.Grid.DataBoundColumn()
        Me.colCommunicationRecordsCreated = New Xceed.Grid.DataBoundColumn()
        Me.mnuMessage = New System.Windows.Forms.ContextMenu()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.MenuItem2 = New System.Windows.Forms.MenuItem()
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate1MessageID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1EventID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Subject = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Message = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1SendFrom = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1DateAndTimeToSend = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1MessageSent = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1DateAndTimeActuallySent = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1SendConfirmationTo = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1HTML = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Text = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Priority = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1QuantityOfMessagesSent = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1QuantityOfEmailsSent = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1QuantityOfFaxesSent = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1QuantityOfMessagesReceived = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1QuantityOfMessagesBad = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1DateCreated = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1DateChanged = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ChangedBy = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ALT_ReportName = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ALT_FName = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ALT_LName = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ALT_Address1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ALT_Address2 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ALT_City = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ALT_State = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ALT_Zip = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ALT_Email = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ALT_HomePhone = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ALT_WorkPhone = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ALT_Fax = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ALT_Website = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ALT_OpenInvoicesLink = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ALT_PortalLoginLink = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1CommunicationRecordsCreated = New Xceed.Grid.DataCell()
        Me.DsMessageQueue1 = New Belbenix.dsMessageQueue()
        Me.GroupByRow1 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow1MessageID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1EventID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Subject = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Message = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1SendFrom = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1DateAndTimeToSend = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1MessageSent = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1DateAndTimeActuallySent = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1SendConfirmationTo = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1HTML = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Text = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Priority = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1QuantityOfMessagesSent = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1QuantityOfEmailsSent = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1QuantityOfFaxesSent = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1QuantityOfMessagesReceived = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1QuantityOfMessagesBad = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1DateCreated = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1DateChanged = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ChangedBy = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ALT_ReportName = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ALT_FName = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ALT_LName = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ALT_Address1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ALT_Address2 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ALT_City = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ALT_State = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ALT_Zip = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ALT_Email = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ALT_HomePhone = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ALT_WorkPhone = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ALT_Fax = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ALT_Website = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ALT_OpenInvoicesLink = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ALT_PortalLoginLink = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1CommunicationRecordsCreated = New Xceed.Grid.ColumnManagerCell()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dgCommunications = New Xceed.Grid.GridControl()
        Me.colCommunicationID = New Xceed.Grid.DataBoundColumn()
        Me.colMessageID1 = New Xceed.Grid.DataBoundColumn()
        Me.colProfileID = New Xceed.Grid.DataBoundColumn()
        Me.colContactID = New Xceed.Grid.DataBoundColumn()
        Me.colEmail = New Xceed.Grid.DataBoundColumn()
        Me.colFax = New Xceed.Grid.DataBoundColumn()
        Me.colSendTO = New Xceed.Grid.DataBoundColumn()
        Me.colSendCC = New Xceed.Grid.DataBoundColumn()
        Me.colSendBCC = New Xceed.Grid.DataBoundColumn()
        Me.colFaxNum = New Xceed.Grid.DataBoundColumn()
        Me.colDateCreated1 = New Xceed.Grid.DataBoundColumn()
        Me.colDateChanged1 = New Xceed.Grid.DataBoundColumn()
        Me.colChangedBy1 = New Xceed.Grid.DataBoundColumn()
        Me.DataRow1 = New Xceed.Grid.DataRow()
        Me.cellDataRow1CommunicationID = New Xceed.Grid.DataCell()
        Me.cellDataRow1MessageID = New Xceed.Grid.DataCell()
        Me.cellDataRow1ProfileID = New Xceed.Grid.DataCell()
        Me.cellDataRow1ContactID = New Xceed.Grid.DataCell()
        Me.cellDataRow1Email = New Xceed.Grid.DataCell()
        Me.cellDataRow1Fax = New Xceed.Grid.DataCell()
        Me.cellDataRow1SendTO = New Xceed.Grid.DataCell()
        Me.cellDataRow1SendCC = New Xceed.Grid.DataCell()
        Me.cellDataRow1SendBCC = New Xceed.Grid.DataCell()
        Me.cellDataRow1FaxNum = New Xceed.Grid.DataCell()
        Me.cellDataRow1DateCreated = New Xceed.Grid.DataCell()
        Me.cellDataRow1DateChanged = New Xceed.Grid.DataCell()
        Me.cellDataRow1ChangedBy = New Xceed.Grid.DataCell()
        Me.DsCommunicationQueue1 = New WC_Comm.dsCommunicationQueue()
        Me.GroupByRow2 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow2 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow2CommunicationID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2MessageID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2ProfileID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2ContactID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Email = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Fax = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2SendTO = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2SendCC = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2SendBCC = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2FaxNum = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2DateCreated = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2DateChanged = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2ChangedBy = New Xceed.Grid.ColumnManagerCell()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.dgSentLog = New Xceed.Grid.GridControl()
        Me.colSentID = New Xceed.Grid.DataBoundColumn()
        Me.colCommunicationID1 = New Xceed.Grid.DataBoundColumn()
        Me.colMessageID2 = New Xceed.Grid.DataBoundColumn()
        Me.colProfileID1 = New Xceed.Grid.DataBoundColumn()
        Me.colContactID1 = New Xceed.Grid.DataBoundColumn()
        Me.colExpandedMessage = New Xceed.Grid.DataBoundColumn()
        Me.colFaxTransactionID = New Xceed.Grid.DataBoundColumn()
        Me.colEmailResponse = New Xceed.Grid.DataBoundColumn()
        Me.colFaxReceived = New Xceed.Grid.DataBoundColumn()
        Me.colEmailReceived = New Xceed.Grid.DataBoundColumn()
        Me.colMessageRead = New Xceed.Grid.DataBoundColumn()
        Me.colFirstRead = New Xceed.Grid.DataBoundColumn()
        Me.colLastRead = New Xceed.Grid.DataBoundColumn()
        Me.colTotalRead = New Xceed.Grid.DataBoundColumn()
        Me.DataRow2 = New Xceed.Grid.DataRow()
        Me.cellDataRow2SentID = New Xceed.Grid.DataCell()
        Me.cellDataRow2CommunicationID = New Xceed.Grid.DataCell()
        Me.cellDataRow2MessageID = New Xceed.Grid.DataCell()
        Me.cellDataRow2ProfileID = New Xceed.Grid.DataCell()
        Me.cellDataRow2ContactID = New Xceed.Grid.DataCell()
        Me.cellDataRow2ExpandedMessage = New Xceed.Grid.DataCell()
        Me.cellDataRow2FaxTransactionID = New Xceed.Grid.DataCell()
        Me.cellDataRow2EmailResponse = New Xceed.Grid.DataCell()
        Me.cellDataRow2FaxReceived = New Xceed.Grid.DataCell()
        Me.cellDataRow2EmailReceived = New Xceed.Grid.DataCell()
        Me.cellDataRow2MessageRead = New Xceed.Grid.DataCell()
        Me.cellDataRow2FirstRead = New Xceed.Grid.DataCell()
        Me.cellDataRow2LastRead = New Xceed.Grid.DataCell()
        Me.cellDataRow2TotalRead = New Xceed.Grid.DataCell()
        Me.DsSentLog1 = New Belbenix.dsSentLog()
        Me.GroupByRow3 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow3 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow3SentID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3CommunicationID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3MessageID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3ProfileID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3ContactID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3ExpandedMessage = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3FaxTransactionID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3EmailResponse = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3FaxReceived = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3EmailReceived = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3MessageRead = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3FirstRead = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3LastRead = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3TotalRead = New Xceed.Grid.ColumnManagerCell()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.dgAttachments = New Xceed.Grid.GridControl()
        Me.colAttachementID = New Xceed.Grid.DataBoundColumn()
        Me.colMessageID3 = New Xceed.Grid.DataBoundColumn()
        Me.colAttachementPath = New Xceed.Grid.DataBoundColumn()
        Me.colFileName = New Xceed.Grid.DataBoundColumn()
        Me.colDateCreated2 = New Xceed.Grid.DataBoundColumn()
        Me.colDateChanged2 = New Xceed.Grid.DataBoundColumn()
        Me.colChangedBy2 = New Xceed.Grid.DataBoundColumn()
        Me.DataRow3 = New Xceed.Grid.DataRow()
        Me.cellDataRow3AttachementID = New Xceed.Grid.DataCell()
        Me.cellDataRow3MessageID = New Xceed.Grid.DataCell()
        Me.cellDataRow3AttachementPath = New Xceed.Grid.DataCell()
        Me.cellDataRow3FileName = New Xceed.Grid.DataCell()
        Me.cellDataRow3DateCreated = New Xceed.Grid.DataCell()
        Me.cellDataRow3DateChanged = New Xceed.Grid.DataCell()
        Me.cellDataRow3ChangedBy = New Xceed.Grid.DataCell()
        Me.DsMessageAttachment1 = New Belbenix.dsMessageAttachment()
        Me.GroupByRow4 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow4 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow4AttachementID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow4MessageID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow4AttachementPath = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow4FileName = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow4DateCreated = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow4DateChanged = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow4ChangedBy = New Xceed.Grid.ColumnManagerCell()
        Me.daMessageQueue = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
        Me.daCommunicationQueue = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlSelectCommand2 = New System.Data.SqlClient.SqlCommand()
        Me.daSentLog = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlSelectCommand3 = New System.Data.SqlClient.SqlCommand()
        Me.daMessageAttachment = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlSelectCommand4 = New System.Data.SqlClient.SqlCommand()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dteStartDate = New System.Windows.Forms.DateTimePicker()
        Me.dteEndDate = New System.Windows.Forms.DateTimePicker()
        Me.cmdrefresh = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmdgetMessageDetails = New System.Windows.Forms.Button()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        CType(Me.dgMessages, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsMessageQueue1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.dgCommunications, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsCommunicationQueue1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        CType(Me.dgSentLog, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataRow2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsSentLog1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        CType(Me.dgAttachments, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataRow3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsMessageAttachment1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgMessages
        '
        Me.dgMessages.Columns.Add(Me.colMessageID)
        Me.dgMessages.Columns.Add(Me.colEventID)
        Me.dgMessages.Columns.Add(Me.colSubject)
        Me.dgMessages.Columns.Add(Me.colMessage)
        Me.dgMessages.Columns.Add(Me.colSendFrom)
        Me.dgMessages.Columns.Add(Me.colDateAndTimeToSend)
        Me.dgMessages.Columns.Add(Me.colMessageSent)
        Me.dgMessages.Columns.Add(Me.colDateAndTimeActuallySent)
        Me.dgMessages.Columns.Add(Me.colSendConfirmationTo)
        Me.dgMessages.Columns.Add(Me.colHTML)
        Me.dgMessages.Columns.Add(Me.colText)
        Me.dgMessages.Columns.Add(Me.colPriority)
        Me.dgMessages.Columns.Add(Me.colQuantityOfMessagesSent)
        Me.dgMessages.Columns.Add(Me.colQuantityOfEmailsSent)
        Me.dgMessages.Columns.Add(Me.colQuantityOfFaxesSent)
        Me.dgMessages.Columns.Add(Me.colQuantityOfMessagesReceived)
        Me.dgMessages.Columns.Add(Me.colQuantityOfMessagesBad)
        Me.dgMessages.Columns.Add(Me.colDateCreated)
        Me.dgMessages.Columns.Add(Me.colDateChanged)
        Me.dgMessages.Columns.Add(Me.colChangedBy)
        Me.dgMessages.Columns.Add(Me.colALT_ReportName)
        Me.dgMessages.Columns.Add(Me.colALT_FName)
        Me.dgMessages.Columns.Add(Me.colALT_LName)
        Me.dgMessages.Columns.Add(Me.colALT_Address1)
        Me.dgMessages.Columns.Add(Me.colALT_Address2)
        Me.dgMessages.Columns.Add(Me.colALT_City)
        Me.dgMessages.Columns.Add(Me.colALT_State)
        Me.dgMessages.Columns.Add(Me.colALT_Zip)
        Me.dgMessages.Columns.Add(Me.colALT_Email)
        Me.dgMessages.Columns.Add(Me.colALT_HomePhone)
        Me.dgMessages.Columns.Add(Me.colALT_WorkPhone)
        Me.dgMessages.Columns.Add(Me.colALT_Fax)
        Me.dgMessages.Columns.Add(Me.colALT_Website)
        Me.dgMessages.Columns.Add(Me.colALT_OpenInvoicesLink)
        Me.dgMessages.Columns.Add(Me.colALT_PortalLoginLink)
        Me.dgMessages.Columns.Add(Me.colCommunicationRecordsCreated)
        Me.dgMessages.ContextMenu = Me.mnuMessage
        Me.dgMessages.DataMember = "COM_MessageQueue"
        Me.dgMessages.DataRowTemplate = Me.dataRowTemplate1
        Me.dgMessages.DataSource = Me.DsMessageQueue1
        Me.dgMessages.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgMessages.FixedHeaderRows.Add(Me.GroupByRow1)
        Me.dgMessages.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.dgMessages.Location = New System.Drawing.Point(0, 0)
        Me.dgMessages.Name = "dgMessages"
        Me.dgMessages.ReadOnly = True
        Me.dgMessages.SelectionMode = System.Windows.Forms.SelectionMode.One
        Me.dgMessages.Size = New System.Drawing.Size(765, 128)
        Me.dgMessages.TabIndex = 0
        '
        'colMessageID
        '
        Me.colMessageID.SortDirection = Xceed.Grid.SortDirection.None
        Me.colMessageID.Title = "MessageID"
        Me.colMessageID.VisibleIndex = 0
        Me.colMessageID.Initialize("MessageID")
        '
        'colEventID
        '
        Me.colEventID.SortDirection = Xceed.Grid.SortDirection.None
        Me.colEventID.Title = "EventID"
        Me.colEventID.Visible = False
        Me.colEventID.VisibleIndex = 8
        Me.colEventID.Initialize("EventID")
        '
        'colSubject
        '
        Me.colSubject.SortDirection = Xceed.Grid.SortDirection.None
        Me.colSubject.Title = "Subject"
        Me.colSubject.VisibleIndex = 1
        Me.colSubject.Width = 349
        Me.colSubject.Initialize("Subject")
        '
        'colMessage
        '
        Me.colMessage.SortDirection = Xceed.Grid.SortDirection.None
        Me.colMessage.Title = "Message"
        Me.colMessage.VisibleIndex = 3
        Me.colMessage.Width = 459
        Me.colMessage.Initialize("Message")
        '
        'colSendFrom
        '
        Me.colSendFrom.SortDirection = Xceed.Grid.SortDirection.None
        Me.colSendFrom.Title = "Send From"
        Me.colSendFrom.VisibleIndex = 2
        Me.colSendFrom.Width = 264
        Me.colSendFrom.Initialize("SendFrom")
        '
        'colDateAndTimeToSend
        '
        Me.colDateAndTimeToSend.CellViewerManager = Nothing
        Me.colDateAndTimeToSend.SortDirection = Xceed.Grid.SortDirection.None
        Me.colDateAndTimeToSend.Title = "Date And Time To Send"
        Me.colDateAndTimeToSend.VisibleIndex = 4
        Me.colDateAndTimeToSend.Width = 215
        Me.colDateAndTimeToSend.Initialize("DateAndTimeToSend")
        '
        'colMessageSent
        '
        Me.colMessageSent.SortDirection = Xceed.Grid.SortDirection.None
        Me.colMessageSent.Title = "Message Sent"
        Me.colMessageSent.VisibleIndex = 5
        Me.colMessageSent.Initialize("MessageSent")
        '
        'colDateAndTimeActuallySent
        '
        Me.colDateAndTimeActuallySent.CellViewerManager = Nothing
        Me.colDateAndTimeActuallySent.SortDirection = Xceed.Grid.SortDirection.None
        Me.colDateAndTimeActuallySent.Title = "Date And Time Actually Sent"
        Me.colDateAndTimeActuallySent.VisibleIndex = 6
        Me.colDateAndTimeActuallySent.Width = 227
        Me.colDateAndTimeActuallySent.Initialize("DateAndTimeActuallySent")
        '
        'colSendConfirmationTo
        '
        Me.colSendConfirmationTo.SortDirection = Xceed.Grid.SortDirection.None
        Me.colSendConfirmationTo.Title = "Send Confirmation To"
        Me.colSendConfirmationTo.VisibleIndex = 7
        Me.colSendConfirmationTo.Width = 186
        Me.colSendConfirmationTo.Initialize("SendConfirmationTo")
        '
        'colHTML
        '
        Me.colHTML.SortDirection = Xceed.Grid.SortDirection.None
        Me.colHTML.Title = "HTML"
        Me.colHTML.VisibleIndex = 9
        Me.colHTML.Initialize("HTML")
        '
        'colText
        '
        Me.colText.SortDirection = Xceed.Grid.SortDirection.None
        Me.colText.Title = "Text"
        Me.colText.VisibleIndex = 10
        Me.colText.Initialize("Text")
        '
        'colPriority
        '
        Me.colPriority.SortDirection = Xceed.Grid.SortDirection.None
        Me.colPriority.Title = "Priority"
        Me.colPriority.VisibleIndex = 11
        Me.colPriority.Initialize("Priority")
        '
        'colQuantityOfMessagesSent
        '
        Me.colQuantityOfMessagesSent.SortDirection = Xceed.Grid.SortDirection.None
        Me.colQuantityOfMessagesSent.Title = "Number of Messages Sent"
        Me.colQuantityOfMessagesSent.VisibleIndex = 12
        Me.colQuantityOfMessagesSent.Width = 179
        Me.colQuantityOfMessagesSent.Initialize("QuantityOfMessagesSent")
        '
        'colQuantityOfEmailsSent
        '
        Me.colQuantityOfEmailsSent.SortDirection = Xceed.Grid.SortDirection.None
        Me.colQuantityOfEmailsSent.Title = "Number of EMails Sent"
        Me.colQuantityOfEmailsSent.VisibleIndex = 13
        Me.colQuantityOfEmailsSent.Width = 201
        Me.colQuantityOfEmailsSent.Initialize("QuantityOfEmailsSent")
        '
        'colQuantityOfFaxesSent
        '
        Me.colQuantityOfFaxesSent.SortDirection = Xceed.Grid.SortDirection.None
        Me.colQuantityOfFaxesSent.Title = "Number of Faxes Sent"
        Me.colQuantityOfFaxesSent.VisibleIndex = 14
        Me.colQuantityOfFaxesSent.Width = 155
        Me.colQuantityOfFaxesSent.Initialize("QuantityOfFaxesSent")
        '
        'colQuantityOfMessagesReceived
        '
        Me.colQuantityOfMessagesReceived.SortDirection = Xceed.Grid.SortDirection.None
        Me.colQuantityOfMessagesReceived.Title = "Number of Messages Received"
        Me.colQuantityOfMessagesReceived.Visible = False
        Me.colQuantityOfMessagesReceived.VisibleIndex = 15
        Me.colQuantityOfMessagesReceived.Width = 252
        Me.colQuantityOfMessagesReceived.Initialize("QuantityOfMessagesReceived")
        '
        'colQuantityOfMessagesBad
        '
        Me.colQuantityOfMessagesBad.SortDirection = Xceed.Grid.SortDirection.None
        Me.colQuantityOfMessagesBad.Title = "Quantity Of Messages Bad"
        Me.colQuantityOfMessagesBad.VisibleIndex = 16
        Me.colQuantityOfMessagesBad.Width = 221
        Me.colQuantityOfMessagesBad.Initialize("QuantityOfMessagesBad")
        '
        'colDateCreated
        '
        Me.colDateCreated.SortDirection = Xceed.Grid.SortDirection.None
        Me.colDateCreated.Title = "DateCreated"
        Me.colDateCreated.Visible = False
        Me.colDateCreated.VisibleIndex = 17
        Me.colDateCreated.Width = 148
        Me.colDateCreated.Initialize("DateCreated")
        '
        'colDateChanged
        '
        Me.colDateChanged.SortDirection = Xceed.Grid.SortDirection.None
        Me.colDateChanged.Title = "DateChanged"
        Me.colDateChanged.Visible = False
        Me.colDateChanged.VisibleIndex = 18
        Me.colDateChanged.Initialize("DateChanged")
        '
        'colChangedBy
        '
        Me.colChangedBy.SortDirection = Xceed.Grid.SortDirection.None
        Me.colChangedBy.Title = "Changed By"
        Me.colChangedBy.VisibleIndex = 19
        Me.colChangedBy.Width = 121
        Me.colChangedBy.Initialize("ChangedBy")
        '
        'colALT_ReportName
        '
        Me.colALT_ReportName.SortDirection = Xceed.Grid.SortDirection.None
        Me.colALT_ReportName.Title = "ALT_ReportName"
        Me.colALT_ReportName.Visible = False
        Me.colALT_ReportName.VisibleIndex = 20
        Me.colALT_ReportName.Width = 199
        Me.colALT_ReportName.Initialize("ALT_ReportName")
        '
        'colALT_FName
        '
        Me.colALT_FName.SortDirection = Xceed.Grid.SortDirection.None
        Me.colALT_FName.Title = "ALT_FName"
        Me.colALT_FName.Visible = False
        Me.colALT_FName.VisibleIndex = 21
        Me.colALT_FName.Width = 189
        Me.colALT_FName.Initialize("ALT_FName")
        '
        'colALT_LName
        '
        Me.colALT_LName.SortDirection = Xceed.Grid.SortDirection.None
        Me.colALT_LName.Title = "ALT_LName"
        Me.colALT_LName.Visible = False
        Me.colALT_LName.VisibleIndex = 22
        Me.colALT_LName.Width = 175
        Me.colALT_LName.Initialize("ALT_LName")
        '
        'colALT_Address1
        '
        Me.colALT_Address1.SortDirection = Xceed.Grid.SortDirection.None
        Me.colALT_Address1.Title = "ALT_Address1"
        Me.colALT_Address1.Visible = False
        Me.colALT_Address1.VisibleIndex = 23
        Me.colALT_Address1.Width = 177
        Me.colALT_Address1.Initialize("ALT_Address1")
        '
        'colALT_Address2
        '
        Me.colALT_Address2.SortDirection = Xceed.Grid.SortDirection.None
        Me.colALT_Address2.Title = "ALT_Address2"
        Me.colALT_Address2.Visible = False
        Me.colALT_Address2.VisibleIndex = 24
        Me.colALT_Address2.Width = 167
        Me.colALT_Address2.Initialize("ALT_Address2")
        '
        'colALT_City
        '
        Me.colALT_City.SortDirection = Xceed.Grid.SortDirection.None
        Me.colALT_City.Title = "ALT_City"
        Me.colALT_City.Visible = False
        Me.colALT_City.VisibleIndex = 25
        Me.colALT_City.Width = 127
        Me.colALT_City.Initialize("ALT_City")
        '
        'colALT_State
        '
        Me.colALT_State.SortDirection = Xceed.Grid.SortDirection.None
        Me.colALT_State.Title = "ALT_State"
        Me.colALT_State.Visible = False
        Me.colALT_State.VisibleIndex = 26
        Me.colALT_State.Initialize("ALT_State")
        '
        'colALT_Zip
        '
        Me.colALT_Zip.SortDirection = Xceed.Grid.SortDirection.None
        Me.colALT_Zip.Title = "ALT_Zip"
        Me.colALT_Zip.Visible = False
        Me.colALT_Zip.VisibleIndex = 27
        Me.colALT_Zip.Initialize("ALT_Zip")
        '
        'colALT_Email
        '
        Me.colALT_Email.SortDirection = Xceed.Grid.SortDirection.None
        Me.colALT_Email.Title = "ALT_Email"
        Me.colALT_Email.Visible = False
        Me.colALT_Email.VisibleIndex = 28
        Me.colALT_Email.Width = 163
        Me.colALT_Email.Initialize("ALT_Email")
        '
        'colALT_HomePhone
        '
        Me.colALT_HomePhone.SortDirection = Xceed.Grid.SortDirection.None
        Me.colALT_HomePhone.Title = "ALT_HomePhone"
        Me.colALT_HomePhone.Visible = False
        Me.colALT_HomePhone.VisibleIndex = 29
        Me.colALT_HomePhone.Width = 169
        Me.colALT_HomePhone.Initialize("ALT_HomePhone")
        '
        'colALT_WorkPhone
        '
        Me.colALT_WorkPhone.SortDirection = Xceed.Grid.SortDirection.None
        Me.colALT_WorkPhone.Title = "ALT_WorkPhone"
        Me.colALT_WorkPhone.Visible = False
        Me.colALT_WorkPhone.VisibleIndex = 30
        Me.colALT_WorkPhone.Width = 141
        Me.colALT_WorkPhone.Initialize("ALT_WorkPhone")
        '
        'colALT_Fax
        '
        Me.colALT_Fax.SortDirection = Xceed.Grid.SortDirection.None
        Me.colALT_Fax.Title = "ALT_Fax"
        Me.colALT_Fax.Visible = False
        Me.colALT_Fax.VisibleIndex = 31
        Me.colALT_Fax.Width = 162
        Me.colALT_Fax.Initialize("ALT_Fax")
        '
        'colALT_Website
        '
        Me.colALT_Website.SortDirection = Xceed.Grid.SortDirection.None
        Me.colALT_Website.Title = "ALT_Website"
        Me.colALT_Website.Visible = False
        Me.colALT_Website.VisibleIndex = 32
        Me.colALT_Website.Width = 170
        Me.colALT_Website.Initialize("ALT_Website")
        '
        'colALT_OpenInvoicesLink
        '
        Me.colALT_OpenInvoicesLink.SortDirection = Xceed.Grid.SortDirection.None
        Me.colALT_OpenInvoicesLink.Title = "ALT_OpenInvoicesLink"
        Me.colALT_OpenInvoicesLink.Visible = False
        Me.colALT_OpenInvoicesLink.VisibleIndex = 33
        Me.colALT_OpenInvoicesLink.Width = 157
        Me.colALT_OpenInvoicesLink.Initialize("ALT_OpenInvoicesLink")
        '
        'colALT_PortalLoginLink
        '
        Me.colALT_PortalLoginLink.SortDirection = Xceed.Grid.SortDirection.None
        Me.colALT_PortalLoginLink.Title = "ALT_PortalLoginLink"
        Me.colALT_PortalLoginLink.Visible = False
        Me.colALT_PortalLoginLink.VisibleIndex = 34
        Me.colALT_PortalLoginLink.Initialize("ALT_PortalLoginLink")
        '
        'colCommunicationRecordsCreated
        '
        Me.colCommunicationRecordsCreated.SortDirection = Xceed.Grid.SortDirection.None
        Me.colCommunicationRecordsCreated.Title = "CommunicationRecordsCreated"
        Me.colCommunicationRecordsCreated.Visible = False
        Me.colCommunicationRecordsCreated.VisibleIndex = 35
        Me.colCommunicationRecordsCreated.Width = 211
        Me.colCommunicationRecordsCreated.Initialize("CommunicationRecordsCreated")
        '
        'mnuMessage
        '
        Me.mnuMessage.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.MenuItem2})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.Text = "Resend Message"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 1
        Me.MenuItem2.Text = "Delete Message"
        '
        'dataRowTemplate1
        '
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1MessageID)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1EventID)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Subject)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Message)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1SendFrom)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1DateAndTimeToSend)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1MessageSent)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1DateAndTimeActuallySent)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1SendConfirmationTo)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1HTML)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Text)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Priority)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1QuantityOfMessagesSent)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1QuantityOfEmailsSent)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1QuantityOfFaxesSent)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1QuantityOfMessagesReceived)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1QuantityOfMessagesBad)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1DateCreated)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1DateChanged)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ChangedBy)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ALT_ReportName)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ALT_FName)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ALT_LName)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ALT_Address1)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ALT_Address2)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ALT_City)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ALT_State)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ALT_Zip)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ALT_Email)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ALT_HomePhone)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ALT_WorkPhone)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ALT_Fax)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ALT_Website)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ALT_OpenInvoicesLink)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ALT_PortalLoginLink)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1CommunicationRecordsCreated)
        '
        'celldataRowTemplate1MessageID
        '
        Me.celldataRowTemplate1MessageID.Initialize("MessageID")
        '
        'celldataRowTemplate1EventID
        '
        Me.celldataRowTemplate1EventID.Initialize("EventID")
        '
        'celldataRowTemplate1Subject
        '
        Me.celldataRowTemplate1Subject.Initialize("Subject")
        '
        'celldataRowTemplate1Message
        '
        Me.celldataRowTemplate1Message.Initialize("Message")
        '
        'celldataRowTemplate1SendFrom
        '
        Me.celldataRowTemplate1SendFrom.Initialize("SendFrom")
        '
        'celldataRowTemplate1DateAndTimeToSend
        '
        Me.celldataRowTemplate1DateAndTimeToSend.Initialize("DateAndTimeToSend")
        '
        'celldataRowTemplate1MessageSent
        '
        Me.celldataRowTemplate1MessageSent.Initialize("MessageSent")
        '
        'celldataRowTemplate1DateAndTimeActuallySent
        '
        Me.celldataRowTemplate1DateAndTimeActuallySent.Initialize("DateAndTimeActuallySent")
        '
        'celldataRowTemplate1SendConfirmationTo
        '
        Me.celldataRowTemplate1SendConfirmationTo.Initialize("SendConfirmationTo")
        '
        'celldataRowTemplate1HTML
        '
        Me.celldataRowTemplate1HTML.Initialize("HTML")
        '
        'celldataRowTemplate1Text
        '
        Me.celldataRowTemplate1Text.Initialize("Text")
        '
        'celldataRowTemplate1Priority
        '
        Me.celldataRowTemplate1Priority.Initialize("Priority")
        '
        'celldataRowTemplate1QuantityOfMessagesSent
        '
        Me.celldataRowTemplate1QuantityOfMessagesSent.Initialize("QuantityOfMessagesSent")
        '
        'celldataRowTemplate1QuantityOfEmailsSent
        '
        Me.celldataRowTemplate1QuantityOfEmailsSent.Initialize("QuantityOfEmailsSent")
        '
        'celldataRowTemplate1QuantityOfFaxesSent
        '
        Me.celldataRowTemplate1QuantityOfFaxesSent.Initialize("QuantityOfFaxesSent")
        '
        'celldataRowTemplate1QuantityOfMessagesReceived
        '
        Me.celldataRowTemplate1QuantityOfMessagesReceived.Initialize("QuantityOfMessagesReceived")
        '
        'celldataRowTemplate1QuantityOfMessagesBad
        '
        Me.celldataRowTemplate1QuantityOfMessagesBad.Initialize("QuantityOfMessagesBad")
        '
        'celldataRowTemplate1DateCreated
        '
        Me.celldataRowTemplate1DateCreated.Initialize("DateCreated")
        '
        'celldataRowTemplate1DateChanged
        '
        Me.celldataRowTemplate1DateChanged.Initialize("DateChanged")
        '
        'celldataRowTemplate1ChangedBy
        '
        Me.celldataRowTemplate1ChangedBy.Initialize("ChangedBy")
        '
        'celldataRowTemplate1ALT_ReportName
        '
        Me.celldataRowTemplate1ALT_ReportName.Initialize("ALT_ReportName")
        '
        'celldataRowTemplate1ALT_FName
        '
        Me.celldataRowTemplate1ALT_FName.Initialize("ALT_FName")
        '
        'celldataRowTemplate1ALT_LName
        '
        Me.celldataRowTemplate1ALT_LName.Initialize("ALT_LName")
        '
        'celldataRowTemplate1ALT_Address1
        '
        Me.celldataRowTemplate1ALT_Address1.Initialize("ALT_Address1")
        '
        'celldataRowTemplate1ALT_Address2
        '
        Me.celldataRowTemplate1ALT_Address2.Initialize("ALT_Address2")
        '
        'celldataRowTemplate1ALT_City
        '
        Me.celldataRowTemplate1ALT_City.Initialize("ALT_City")
        '
        'celldataRowTemplate1ALT_State
        '
        Me.celldataRowTemplate1ALT_State.Initialize("ALT_State")
        '
        'celldataRowTemplate1ALT_Zip
        '
        Me.celldataRowTemplate1ALT_Zip.Initialize("ALT_Zip")
        '
        'celldataRowTemplate1ALT_Email
        '
        Me.celldataRowTemplate1ALT_Email.Initialize("ALT_Email")
        '
        'celldataRowTemplate1ALT_HomePhone
        '
        Me.celldataRowTemplate1ALT_HomePhone.Initialize("ALT_HomePhone")
        '
        'celldataRowTemplate1ALT_WorkPhone
        '
        Me.celldataRowTemplate1ALT_WorkPhone.Initialize("ALT_WorkPhone")
        '
        'celldataRowTemplate1ALT_Fax
        '
        Me.celldataRowTemplate1ALT_Fax.Initialize("ALT_Fax")
        '
        'celldataRowTemplate1ALT_Website
        '
        Me.celldataRowTemplate1ALT_Website.Initialize("ALT_Website")
        '
        'celldataRowTemplate1ALT_OpenInvoicesLink
        '
        Me.celldataRowTemplate1ALT_OpenInvoicesLink.Initialize("ALT_OpenInvoicesLink")
        '
        'celldataRowTemplate1ALT_PortalLoginLink
        '
        Me.celldataRowTemplate1ALT_PortalLoginLink.Initialize("ALT_PortalLoginLink")
        '
        'celldataRowTemplate1CommunicationRecordsCreated
        '
        Me.celldataRowTemplate1CommunicationRecordsCreated.Initialize("CommunicationRecordsCreated")
        '
        'DsMessageQueue1
        '
        Me.DsMessageQueue1.DataSetName = "dsMessageQueue"
        Me.DsMessageQueue1.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DsMessageQueue1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'GroupByRow1
        '
        Me.GroupByRow1.BackColor = System.Drawing.SystemColors.Control
        '
        'ColumnManagerRow1
        '
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1MessageID)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1EventID)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Subject)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Message)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1SendFrom)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1DateAndTimeToSend)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1MessageSent)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1DateAndTimeActuallySent)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1SendConfirmationTo)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1HTML)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Text)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Priority)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1QuantityOfMessagesSent)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1QuantityOfEmailsSent)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1QuantityOfFaxesSent)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1QuantityOfMessagesReceived)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1QuantityOfMessagesBad)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1DateCreated)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1DateChanged)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ChangedBy)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ALT_ReportName)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ALT_FName)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ALT_LName)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ALT_Address1)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ALT_Address2)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ALT_City)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ALT_State)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ALT_Zip)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ALT_Email)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ALT_HomePhone)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ALT_WorkPhone)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ALT_Fax)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ALT_Website)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ALT_OpenInvoicesLink)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ALT_PortalLoginLink)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1CommunicationRecordsCreated)
        '
        'cellColumnManagerRow1MessageID
        '
        Me.cellColumnManagerRow1MessageID.Initialize("MessageID")
        '
        'cellColumnManagerRow1EventID
        '
        Me.cellColumnManagerRow1EventID.Initialize("EventID")
        '
        'cellColumnManagerRow1Subject
        '
        Me.cellColumnManagerRow1Subject.Initialize("Subject")
        '
        'cellColumnManagerRow1Message
        '
        Me.cellColumnManagerRow1Message.Initialize("Message")
        '
        'cellColumnManagerRow1SendFrom
        '
        Me.cellColumnManagerRow1SendFrom.Initialize("SendFrom")
        '
        'cellColumnManagerRow1DateAndTimeToSend
        '
        Me.cellColumnManagerRow1DateAndTimeToSend.Initialize("DateAndTimeToSend")
        '
        'cellColumnManagerRow1MessageSent
        '
        Me.cellColumnManagerRow1MessageSent.Initialize("MessageSent")
        '
        'cellColumnManagerRow1DateAndTimeActuallySent
        '
        Me.cellColumnManagerRow1DateAndTimeActuallySent.Initialize("DateAndTimeActuallySent")
        '
        'cellColumnManagerRow1SendConfirmationTo
        '
        Me.cellColumnManagerRow1SendConfirmationTo.Initialize("SendConfirmationTo")
        '
        'cellColumnManagerRow1HTML
        '
        Me.cellColumnManagerRow1HTML.Initialize("HTML")
        '
        'cellColumnManagerRow1Text
        '
        Me.cellColumnManagerRow1Text.Initialize("Text")
        '
        'cellColumnManagerRow1Priority
        '
        Me.cellColumnManagerRow1Priority.Initialize("Priority")
        '
        'cellColumnManagerRow1QuantityOfMessagesSent
        '
        Me.cellColumnManagerRow1QuantityOfMessagesSent.Initialize("QuantityOfMessagesSent")
        '
        'cellColumnManagerRow1QuantityOfEmailsSent
        '
        Me.cellColumnManagerRow1QuantityOfEmailsSent.Initialize("QuantityOfEmailsSent")
        '
        'cellColumnManagerRow1QuantityOfFaxesSent
        '
        Me.cellColumnManagerRow1QuantityOfFaxesSent.Initialize("QuantityOfFaxesSent")
        '
        'cellColumnManagerRow1QuantityOfMessagesReceived
        '
        Me.cellColumnManagerRow1QuantityOfMessagesReceived.Initialize("QuantityOfMessagesReceived")
        '
        'cellColumnManagerRow1QuantityOfMessagesBad
        '
        Me.cellColumnManagerRow1QuantityOfMessagesBad.Initialize("QuantityOfMessagesBad")
        '
        'cellColumnManagerRow1DateCreated
        '
        Me.cellColumnManagerRow1DateCreated.Initialize("DateCreated")
        '
        'cellColumnManagerRow1DateChanged
        '
        Me.cellColumnManagerRow1DateChanged.Initialize("DateChanged")
        '
        'cellColumnManagerRow1ChangedBy
        '
        Me.cellColumnManagerRow1ChangedBy.Initialize("ChangedBy")
        '
        'cellColumnManagerRow1ALT_ReportName
        '
        Me.cellColumnManagerRow1ALT_ReportName.Initialize("ALT_ReportName")
        '
        'cellColumnManagerRow1ALT_FName
        '
        Me.cellColumnManagerRow1ALT_FName.Initialize("ALT_FName")
        '
        'cellColumnManagerRow1ALT_LName
        '
        Me.cellColumnManagerRow1ALT_LName.Initialize("ALT_LName")
        '
        'cellColumnManagerRow1ALT_Address1
        '
        Me.cellColumnManagerRow1ALT_Address1.Initialize("ALT_Address1")
        '
        'cellColumnManagerRow1ALT_Address2
        '
        Me.cellColumnManagerRow1ALT_Address2.Initialize("ALT_Address2")
        '
        'cellColumnManagerRow1ALT_City
        '
        Me.cellColumnManagerRow1ALT_City.Initialize("ALT_City")
        '
        'cellColumnManagerRow1ALT_State
        '
        Me.cellColumnManagerRow1ALT_State.Initialize("ALT_State")
        '
        'cellColumnManagerRow1ALT_Zip
        '
        Me.cellColumnManagerRow1ALT_Zip.Initialize("ALT_Zip")
        '
        'cellColumnManagerRow1ALT_Email
        '
        Me.cellColumnManagerRow1ALT_Email.Initialize("ALT_Email")
        '
        'cellColumnManagerRow1ALT_HomePhone
        '
        Me.cellColumnManagerRow1ALT_HomePhone.Initialize("ALT_HomePhone")
        '
        'cellColumnManagerRow1ALT_WorkPhone
        '
        Me.cellColumnManagerRow1ALT_WorkPhone.Initialize("ALT_WorkPhone")
        '
        'cellColumnManagerRow1ALT_Fax
        '
        Me.cellColumnManagerRow1ALT_Fax.Initialize("ALT_Fax")
        '
        'cellColumnManagerRow1ALT_Website
        '
        Me.cellColumnManagerRow1ALT_Website.Initialize("ALT_Website")
        '
        'cellColumnManagerRow1ALT_OpenInvoicesLink
        '
        Me.cellColumnManagerRow1ALT_OpenInvoicesLink.Initialize("ALT_OpenInvoicesLink")
        '
        'cellColumnManagerRow1ALT_PortalLoginLink
        '
        Me.cellColumnManagerRow1ALT_PortalLoginLink.Initialize("ALT_PortalLoginLink")
        '
        'cellColumnManagerRow1CommunicationRecordsCreated
        '
        Me.cellColumnManagerRow1CommunicationRecordsCreated.Initialize("CommunicationRecordsCreated")
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Enabled = False
        Me.TabControl1.Location = New System.Drawing.Point(5, 32)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(760, 266)
        Me.TabControl1.TabIndex = 1
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Label2)
        Me.TabPage2.Controls.Add(Me.dgCommunications)
        Me.TabPage2.Location = New System.Drawing.Point(4, 23)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(752, 239)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Communications"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(8, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(256, 23)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "COMMUNICATIONS"
        '
        'dgCommunications
        '
        Me.dgCommunications.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgCommunications.Columns.Add(Me.colCommunicationID)
        Me.dgCommunications.Columns.Add(Me.colMessageID1)
        Me.dgCommunications.Columns.Add(Me.colProfileID)
        Me.dgCommunications.Columns.Add(Me.colContactID)
        Me.dgCommunications.Columns.Add(Me.colEmail)
        Me.dgCommunications.Columns.Add(Me.colFax)
        Me.dgCommunications.Columns.Add(Me.colSendTO)
        Me.dgCommunications.Columns.Add(Me.colSendCC)
        Me.dgCommunications.Columns.Add(Me.colSendBCC)
        Me.dgCommunications.Columns.Add(Me.colFaxNum)
        Me.dgCommunications.Columns.Add(Me.colDateCreated1)
        Me.dgCommunications.Columns.Add(Me.colDateChanged1)
        Me.dgCommunications.Columns.Add(Me.colChangedBy1)
        Me.dgCommunications.DataMember = "COM_CommunicationQueue"
        Me.dgCommunications.DataRowTemplate = Me.DataRow1
        Me.dgCommunications.DataSource = Me.DsCommunicationQueue1
        Me.dgCommunications.FixedHeaderRows.Add(Me.GroupByRow2)
        Me.dgCommunications.FixedHeaderRows.Add(Me.ColumnManagerRow2)
        Me.dgCommunications.Location = New System.Drawing.Point(8, 34)
        Me.dgCommunications.Name = "dgCommunications"
        Me.dgCommunications.ReadOnly = True
        Me.dgCommunications.SelectionMode = System.Windows.Forms.SelectionMode.One
        Me.dgCommunications.Size = New System.Drawing.Size(739, 193)
        Me.dgCommunications.TabIndex = 1
        '
        'colCommunicationID
        '
        Me.colCommunicationID.Title = "CommunicationID"
        Me.colCommunicationID.VisibleIndex = 0
        Me.colCommunicationID.Width = 130
        Me.colCommunicationID.Initialize("CommunicationID")
        '
        'colMessageID1
        '
        Me.colMessageID1.Title = "MessageID"
        Me.colMessageID1.Visible = False
        Me.colMessageID1.VisibleIndex = 7
        Me.colMessageID1.Initialize("MessageID")
        '
        'colProfileID
        '
        Me.colProfileID.Title = "ProfileID"
        Me.colProfileID.VisibleIndex = 3
        Me.colProfileID.Initialize("ProfileID")
        '
        'colContactID
        '
        Me.colContactID.Title = "ContactID"
        Me.colContactID.VisibleIndex = 6
        Me.colContactID.Initialize("ContactID")
        '
        'colEmail
        '
        Me.colEmail.Title = "Email"
        Me.colEmail.VisibleIndex = 5
        Me.colEmail.Initialize("Email")
        '
        'colFax
        '
        Me.colFax.Title = "Fax"
        Me.colFax.VisibleIndex = 4
        Me.colFax.Initialize("Fax")
        '
        'colSendTO
        '
        Me.colSendTO.Title = "SendTO"
        Me.colSendTO.VisibleIndex = 1
        Me.colSendTO.Width = 247
        Me.colSendTO.Initialize("SendTO")
        '
        'colSendCC
        '
        Me.colSendCC.Title = "SendCC"
        Me.colSendCC.Visible = False
        Me.colSendCC.VisibleIndex = 8
        Me.colSendCC.Initialize("SendCC")
        '
        'colSendBCC
        '
        Me.colSendBCC.Title = "SendBCC"
        Me.colSendBCC.Visible = False
        Me.colSendBCC.VisibleIndex = 9
        Me.colSendBCC.Initialize("SendBCC")
        '
        'colFaxNum
        '
        Me.colFaxNum.Title = "FaxNum"
        Me.colFaxNum.VisibleIndex = 2
        Me.colFaxNum.Initialize("FaxNum")
        '
        'colDateCreated1
        '
        Me.colDateCreated1.Title = "DateCreated"
        Me.colDateCreated1.Visible = False
        Me.colDateCreated1.VisibleIndex = 10
        Me.colDateCreated1.Initialize("DateCreated")
        '
        'colDateChanged1
        '
        Me.colDateChanged1.Title = "DateChanged"
        Me.colDateChanged1.Visible = False
        Me.colDateChanged1.VisibleIndex = 11
        Me.colDateChanged1.Initialize("DateChanged")
        '
        'colChangedBy1
        '
        Me.colChangedBy1.Title = "ChangedBy"
        Me.colChangedBy1.Visible = False
        Me.colChangedBy1.VisibleIndex = 12
        Me.colChangedBy1.Initialize("ChangedBy")
        '
        'DataRow1
        '
        Me.DataRow1.Cells.Add(Me.cellDataRow1CommunicationID)
        Me.DataRow1.Cells.Add(Me.cellDataRow1MessageID)
        Me.DataRow1.Cells.Add(Me.cellDataRow1ProfileID)
        Me.DataRow1.Cells.Add(Me.cellDataRow1ContactID)
        Me.DataRow1.Cells.Add(Me.cellDataRow1Email)
        Me.DataRow1.Cells.Add(Me.cellDataRow1Fax)
        Me.DataRow1.Cells.Add(Me.cellDataRow1SendTO)
        Me.DataRow1.Cells.Add(Me.cellDataRow1SendCC)
        Me.DataRow1.Cells.Add(Me.cellDataRow1SendBCC)
        Me.DataRow1.Cells.Add(Me.cellDataRow1FaxNum)
        Me.DataRow1.Cells.Add(Me.cellDataRow1DateCreated)
        Me.DataRow1.Cells.Add(Me.cellDataRow1DateChanged)
        Me.DataRow1.Cells.Add(Me.cellDataRow1ChangedBy)
        '
        'cellDataRow1CommunicationID
        '
        Me.cellDataRow1CommunicationID.Initialize("CommunicationID")
        '
        'cellDataRow1MessageID
        '
        Me.cellDataRow1MessageID.Initialize("MessageID")
        '
        'cellDataRow1ProfileID
        '
        Me.cellDataRow1ProfileID.Initialize("ProfileID")
        '
        'cellDataRow1ContactID
        '
        Me.cellDataRow1ContactID.Initialize("ContactID")
        '
        'cellDataRow1Email
        '
        Me.cellDataRow1Email.Initialize("Email")
        '
        'cellDataRow1Fax
        '
        Me.cellDataRow1Fax.Initialize("Fax")
        '
        'cellDataRow1SendTO
        '
        Me.cellDataRow1SendTO.Initialize("SendTO")
        '
        'cellDataRow1SendCC
        '
        Me.cellDataRow1SendCC.Initialize("SendCC")
        '
        'cellDataRow1SendBCC
        '
        Me.cellDataRow1SendBCC.Initialize("SendBCC")
        '
        'cellDataRow1FaxNum
        '
        Me.cellDataRow1FaxNum.Initialize("FaxNum")
        '
        'cellDataRow1DateCreated
        '
        Me.cellDataRow1DateCreated.Initialize("DateCreated")
        '
        'cellDataRow1DateChanged
        '
        Me.cellDataRow1DateChanged.Initialize("DateChanged")
        '
        'cellDataRow1ChangedBy
        '
        Me.cellDataRow1ChangedBy.Initialize("ChangedBy")
        '
        'DsCommunicationQueue1
        '
        Me.DsCommunicationQueue1.DataSetName = "dsCommunicationQueue"
        Me.DsCommunicationQueue1.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DsCommunicationQueue1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'GroupByRow2
        '
        Me.GroupByRow2.BackColor = System.Drawing.SystemColors.Control
        '
        'ColumnManagerRow2
        '
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2CommunicationID)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2MessageID)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2ProfileID)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2ContactID)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Email)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Fax)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2SendTO)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2SendCC)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2SendBCC)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2FaxNum)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2DateCreated)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2DateChanged)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2ChangedBy)
        '
        'cellColumnManagerRow2CommunicationID
        '
        Me.cellColumnManagerRow2CommunicationID.Initialize("CommunicationID")
        '
        'cellColumnManagerRow2MessageID
        '
        Me.cellColumnManagerRow2MessageID.Initialize("MessageID")
        '
        'cellColumnManagerRow2ProfileID
        '
        Me.cellColumnManagerRow2ProfileID.Initialize("ProfileID")
        '
        'cellColumnManagerRow2ContactID
        '
        Me.cellColumnManagerRow2ContactID.Initialize("ContactID")
        '
        'cellColumnManagerRow2Email
        '
        Me.cellColumnManagerRow2Email.Initialize("Email")
        '
        'cellColumnManagerRow2Fax
        '
        Me.cellColumnManagerRow2Fax.Initialize("Fax")
        '
        'cellColumnManagerRow2SendTO
        '
        Me.cellColumnManagerRow2SendTO.Initialize("SendTO")
        '
        'cellColumnManagerRow2SendCC
        '
        Me.cellColumnManagerRow2SendCC.Initialize("SendCC")
        '
        'cellColumnManagerRow2SendBCC
        '
        Me.cellColumnManagerRow2SendBCC.Initialize("SendBCC")
        '
        'cellColumnManagerRow2FaxNum
        '
        Me.cellColumnManagerRow2FaxNum.Initialize("FaxNum")
        '
        'cellColumnManagerRow2DateCreated
        '
        Me.cellColumnManagerRow2DateCreated.Initialize("DateCreated")
        '
        'cellColumnManagerRow2DateChanged
        '
        Me.cellColumnManagerRow2DateChanged.Initialize("DateChanged")
        '
        'cellColumnManagerRow2ChangedBy
        '
        Me.cellColumnManagerRow2ChangedBy.Initialize("ChangedBy")
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Label3)
        Me.TabPage3.Controls.Add(Me.dgSentLog)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(752, 240)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Sent Log"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(8, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(256, 23)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "SENT LOG"
        '
        'dgSentLog
        '
        Me.dgSentLog.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgSentLog.Columns.Add(Me.colSentID)
        Me.dgSentLog.Columns.Add(Me.colCommunicationID1)
        Me.dgSentLog.Columns.Add(Me.colMessageID2)
        Me.dgSentLog.Columns.Add(Me.colProfileID1)
        Me.dgSentLog.Columns.Add(Me.colContactID1)
        Me.dgSentLog.Columns.Add(Me.colExpandedMessage)
        Me.dgSentLog.Columns.Add(Me.colFaxTransactionID)
        Me.dgSentLog.Columns.Add(Me.colEmailResponse)
        Me.dgSentLog.Columns.Add(Me.colFaxReceived)
        Me.dgSentLog.Columns.Add(Me.colEmailReceived)
        Me.dgSentLog.Columns.Add(Me.colMessageRead)
        Me.dgSentLog.Columns.Add(Me.colFirstRead)
        Me.dgSentLog.Columns.Add(Me.colLastRead)
        Me.dgSentLog.Columns.Add(Me.colTotalRead)
        Me.dgSentLog.DataMember = "COM_SentLog"
        Me.dgSentLog.DataRowTemplate = Me.DataRow2
        Me.dgSentLog.DataSource = Me.DsSentLog1
        Me.dgSentLog.FixedHeaderRows.Add(Me.GroupByRow3)
        Me.dgSentLog.FixedHeaderRows.Add(Me.ColumnManagerRow3)
        Me.dgSentLog.Location = New System.Drawing.Point(8, 34)
        Me.dgSentLog.Name = "dgSentLog"
        Me.dgSentLog.ReadOnly = True
        Me.dgSentLog.SelectionMode = System.Windows.Forms.SelectionMode.One
        Me.dgSentLog.Size = New System.Drawing.Size(741, 198)
        Me.dgSentLog.TabIndex = 1
        '
        'colSentID
        '
        Me.colSentID.Title = "SentID"
        Me.colSentID.VisibleIndex = 0
        Me.colSentID.Initialize("SentID")
        '
        'colCommunicationID1
        '
        Me.colCommunicationID1.Title = "CommunicationID"
        Me.colCommunicationID1.VisibleIndex = 1
        Me.colCommunicationID1.Width = 144
        Me.colCommunicationID1.Initialize("CommunicationID")
        '
        'colMessageID2
        '
        Me.colMessageID2.Title = "MessageID"
        Me.colMessageID2.Visible = False
        Me.colMessageID2.VisibleIndex = 5
        Me.colMessageID2.Initialize("MessageID")
        '
        'colProfileID1
        '
        Me.colProfileID1.Title = "ProfileID"
        Me.colProfileID1.VisibleIndex = 6
        Me.colProfileID1.Initialize("ProfileID")
        '
        'colContactID1
        '
        Me.colContactID1.Title = "ContactID"
        Me.colContactID1.VisibleIndex = 7
        Me.colContactID1.Initialize("ContactID")
        '
        'colExpandedMessage
        '
        Me.colExpandedMessage.Title = "Expanded Message"
        Me.colExpandedMessage.VisibleIndex = 4
        Me.colExpandedMessage.Width = 439
        Me.colExpandedMessage.Initialize("ExpandedMessage")
        '
        'colFaxTransactionID
        '
        Me.colFaxTransactionID.Title = "Fax Transaction ID"
        Me.colFaxTransactionID.VisibleIndex = 3
        Me.colFaxTransactionID.Width = 202
        Me.colFaxTransactionID.Initialize("FaxTransactionID")
        '
        'colEmailResponse
        '
        Me.colEmailResponse.Title = "Email Response"
        Me.colEmailResponse.VisibleIndex = 2
        Me.colEmailResponse.Width = 187
        Me.colEmailResponse.Initialize("EmailResponse")
        '
        'colFaxReceived
        '
        Me.colFaxReceived.Title = "Fax Received"
        Me.colFaxReceived.Visible = False
        Me.colFaxReceived.VisibleIndex = 8
        Me.colFaxReceived.Initialize("FaxReceived")
        '
        'colEmailReceived
        '
        Me.colEmailReceived.Title = "Email Received"
        Me.colEmailReceived.Visible = False
        Me.colEmailReceived.VisibleIndex = 9
        Me.colEmailReceived.Initialize("EmailReceived")
        '
        'colMessageRead
        '
        Me.colMessageRead.Title = "Message Read"
        Me.colMessageRead.Visible = False
        Me.colMessageRead.VisibleIndex = 10
        Me.colMessageRead.Initialize("MessageRead")
        '
        'colFirstRead
        '
        Me.colFirstRead.Title = "First Read"
        Me.colFirstRead.Visible = False
        Me.colFirstRead.VisibleIndex = 11
        Me.colFirstRead.Width = 147
        Me.colFirstRead.Initialize("FirstRead")
        '
        'colLastRead
        '
        Me.colLastRead.Title = "Last Read"
        Me.colLastRead.Visible = False
        Me.colLastRead.VisibleIndex = 12
        Me.colLastRead.Initialize("LastRead")
        '
        'colTotalRead
        '
        Me.colTotalRead.Title = "Total Read"
        Me.colTotalRead.Visible = False
        Me.colTotalRead.VisibleIndex = 13
        Me.colTotalRead.Initialize("TotalRead")
        '
        'DataRow2
        '
        Me.DataRow2.Cells.Add(Me.cellDataRow2SentID)
        Me.DataRow2.Cells.Add(Me.cellDataRow2CommunicationID)
        Me.DataRow2.Cells.Add(Me.cellDataRow2MessageID)
        Me.DataRow2.Cells.Add(Me.cellDataRow2ProfileID)
        Me.DataRow2.Cells.Add(Me.cellDataRow2ContactID)
        Me.DataRow2.Cells.Add(Me.cellDataRow2ExpandedMessage)
        Me.DataRow2.Cells.Add(Me.cellDataRow2FaxTransactionID)
        Me.DataRow2.Cells.Add(Me.cellDataRow2EmailResponse)
        Me.DataRow2.Cells.Add(Me.cellDataRow2FaxReceived)
        Me.DataRow2.Cells.Add(Me.cellDataRow2EmailReceived)
        Me.DataRow2.Cells.Add(Me.cellDataRow2MessageRead)
        Me.DataRow2.Cells.Add(Me.cellDataRow2FirstRead)
        Me.DataRow2.Cells.Add(Me.cellDataRow2LastRead)
        Me.DataRow2.Cells.Add(Me.cellDataRow2TotalRead)
        '
        'cellDataRow2SentID
        '
        Me.cellDataRow2SentID.Initialize("SentID")
        '
        'cellDataRow2CommunicationID
        '
        Me.cellDataRow2CommunicationID.Initialize("CommunicationID")
        '
        'cellDataRow2MessageID
        '
        Me.cellDataRow2MessageID.Initialize("MessageID")
        '
        'cellDataRow2ProfileID
        '
        Me.cellDataRow2ProfileID.Initialize("ProfileID")
        '
        'cellDataRow2ContactID
        '
        Me.cellDataRow2ContactID.Initialize("ContactID")
        '
        'cellDataRow2ExpandedMessage
        '
        Me.cellDataRow2ExpandedMessage.Initialize("ExpandedMessage")
        '
        'cellDataRow2FaxTransactionID
        '
        Me.cellDataRow2FaxTransactionID.Initialize("FaxTransactionID")
        '
        'cellDataRow2EmailResponse
        '
        Me.cellDataRow2EmailResponse.Initialize("EmailResponse")
        '
        'cellDataRow2FaxReceived
        '
        Me.cellDataRow2FaxReceived.Initialize("FaxReceived")
        '
        'cellDataRow2EmailReceived
        '
        Me.cellDataRow2EmailReceived.Initialize("EmailReceived")
        '
        'cellDataRow2MessageRead
        '
        Me.cellDataRow2MessageRead.Initialize("MessageRead")
        '
        'cellDataRow2FirstRead
        '
        Me.cellDataRow2FirstRead.Initialize("FirstRead")
        '
        'cellDataRow2LastRead
        '
        Me.cellDataRow2LastRead.Initialize("LastRead")
        '
        'cellDataRow2TotalRead
        '
        Me.cellDataRow2TotalRead.Initialize("TotalRead")
        '
        'DsSentLog1
        '
        Me.DsSentLog1.DataSetName = "dsSentLog"
        Me.DsSentLog1.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DsSentLog1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'GroupByRow3
        '
        Me.GroupByRow3.BackColor = System.Drawing.SystemColors.Control
        '
        'ColumnManagerRow3
        '
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3SentID)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3CommunicationID)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3MessageID)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3ProfileID)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3ContactID)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3ExpandedMessage)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3FaxTransactionID)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3EmailResponse)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3FaxReceived)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3EmailReceived)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3MessageRead)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3FirstRead)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3LastRead)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3TotalRead)
        '
        'cellColumnManagerRow3SentID
        '
        Me.cellColumnManagerRow3SentID.Initialize("SentID")
        '
        'cellColumnManagerRow3CommunicationID
        '
        Me.cellColumnManagerRow3CommunicationID.Initialize("CommunicationID")
        '
        'cellColumnManagerRow3MessageID
        '
        Me.cellColumnManagerRow3MessageID.Initialize("MessageID")
        '
        'cellColumnManagerRow3ProfileID
        '
        Me.cellColumnManagerRow3ProfileID.Initialize("ProfileID")
        '
        'cellColumnManagerRow3ContactID
        '
        Me.cellColumnManagerRow3ContactID.Initialize("ContactID")
        '
        'cellColumnManagerRow3ExpandedMessage
        '
        Me.cellColumnManagerRow3ExpandedMessage.Initialize("ExpandedMessage")
        '
        'cellColumnManagerRow3FaxTransactionID
        '
        Me.cellColumnManagerRow3FaxTransactionID.Initialize("FaxTransactionID")
        '
        'cellColumnManagerRow3EmailResponse
        '
        Me.cellColumnManagerRow3EmailResponse.Initialize("EmailResponse")
        '
        'cellColumnManagerRow3FaxReceived
        '
        Me.cellColumnManagerRow3FaxReceived.Initialize("FaxReceived")
        '
        'cellColumnManagerRow3EmailReceived
        '
        Me.cellColumnManagerRow3EmailReceived.Initialize("EmailReceived")
        '
        'cellColumnManagerRow3MessageRead
        '
        Me.cellColumnManagerRow3MessageRead.Initialize("MessageRead")
        '
        'cellColumnManagerRow3FirstRead
        '
        Me.cellColumnManagerRow3FirstRead.Initialize("FirstRead")
        '
        'cellColumnManagerRow3LastRead
        '
        Me.cellColumnManagerRow3LastRead.Initialize("LastRead")
        '
        'cellColumnManagerRow3TotalRead
        '
        Me.cellColumnManagerRow3TotalRead.Initialize("TotalRead")
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.Label4)
        Me.TabPage4.Controls.Add(Me.dgAttachments)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(752, 240)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Attachments"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(8, 8)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(256, 23)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "ATTACHMENTS"
        '
        'dgAttachments
        '
        Me.dgAttachments.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgAttachments.Columns.Add(Me.colAttachementID)
        Me.dgAttachments.Columns.Add(Me.colMessageID3)
        Me.dgAttachments.Columns.Add(Me.colAttachementPath)
        Me.dgAttachments.Columns.Add(Me.colFileName)
        Me.dgAttachments.Columns.Add(Me.colDateCreated2)
        Me.dgAttachments.Columns.Add(Me.colDateChanged2)
        Me.dgAttachments.Columns.Add(Me.colChangedBy2)
        Me.dgAttachments.DataMember = "COM_MessageAttachement"
        Me.dgAttachments.DataRowTemplate = Me.DataRow3
        Me.dgAttachments.DataSource = Me.DsMessageAttachment1
        Me.dgAttachments.FixedHeaderRows.Add(Me.GroupByRow4)
        Me.dgAttachments.FixedHeaderRows.Add(Me.ColumnManagerRow4)
        Me.dgAttachments.Location = New System.Drawing.Point(8, 34)
        Me.dgAttachments.Name = "dgAttachments"
        Me.dgAttachments.ReadOnly = True
        Me.dgAttachments.SelectionMode = System.Windows.Forms.SelectionMode.One
        Me.dgAttachments.Size = New System.Drawing.Size(741, 198)
        Me.dgAttachments.SortedColumns.AddRange(New Xceed.Grid.Column() {Me.colAttachementPath})
        Me.dgAttachments.TabIndex = 1
        '
        'colAttachementID
        '
        Me.colAttachementID.SortDirection = Xceed.Grid.SortDirection.None
        Me.colAttachementID.Title = "AttachmentID"
        Me.colAttachementID.VisibleIndex = 0
        Me.colAttachementID.Width = 154
        Me.colAttachementID.Initialize("AttachementID")
        '
        'colMessageID3
        '
        Me.colMessageID3.SortDirection = Xceed.Grid.SortDirection.None
        Me.colMessageID3.Title = "MessageID"
        Me.colMessageID3.Visible = False
        Me.colMessageID3.VisibleIndex = 5
        Me.colMessageID3.Initialize("MessageID")
        '
        'colAttachementPath
        '
        Me.colAttachementPath.SortDirection = Xceed.Grid.SortDirection.Descending
        Me.colAttachementPath.Title = "Attachment Path"
        Me.colAttachementPath.VisibleIndex = 2
        Me.colAttachementPath.Width = 409
        Me.colAttachementPath.Initialize("AttachementPath")
        '
        'colFileName
        '
        Me.colFileName.SortDirection = Xceed.Grid.SortDirection.None
        Me.colFileName.Title = "File Name"
        Me.colFileName.VisibleIndex = 1
        Me.colFileName.Width = 564
        Me.colFileName.Initialize("FileName")
        '
        'colDateCreated2
        '
        Me.colDateCreated2.SortDirection = Xceed.Grid.SortDirection.None
        Me.colDateCreated2.Title = "DateCreated"
        Me.colDateCreated2.Visible = False
        Me.colDateCreated2.VisibleIndex = 3
        Me.colDateCreated2.Initialize("DateCreated")
        '
        'colDateChanged2
        '
        Me.colDateChanged2.SortDirection = Xceed.Grid.SortDirection.None
        Me.colDateChanged2.Title = "DateChanged"
        Me.colDateChanged2.Visible = False
        Me.colDateChanged2.VisibleIndex = 4
        Me.colDateChanged2.Initialize("DateChanged")
        '
        'colChangedBy2
        '
        Me.colChangedBy2.SortDirection = Xceed.Grid.SortDirection.None
        Me.colChangedBy2.Title = "ChangedBy"
        Me.colChangedBy2.Visible = False
        Me.colChangedBy2.VisibleIndex = 6
        Me.colChangedBy2.Initialize("ChangedBy")
        '
        'DataRow3
        '
        Me.DataRow3.Cells.Add(Me.cellDataRow3AttachementID)
        Me.DataRow3.Cells.Add(Me.cellDataRow3MessageID)
        Me.DataRow3.Cells.Add(Me.cellDataRow3AttachementPath)
        Me.DataRow3.Cells.Add(Me.cellDataRow3FileName)
        Me.DataRow3.Cells.Add(Me.cellDataRow3DateCreated)
        Me.DataRow3.Cells.Add(Me.cellDataRow3DateChanged)
        Me.DataRow3.Cells.Add(Me.cellDataRow3ChangedBy)
        '
        'cellDataRow3AttachementID
        '
        Me.cellDataRow3AttachementID.Initialize("AttachementID")
        '
        'cellDataRow3MessageID
        '
        Me.cellDataRow3MessageID.Initialize("MessageID")
        '
        'cellDataRow3AttachementPath
        '
        Me.cellDataRow3AttachementPath.Initialize("AttachementPath")
        '
        'cellDataRow3FileName
        '
        Me.cellDataRow3FileName.Initialize("FileName")
        '
        'cellDataRow3DateCreated
        '
        Me.cellDataRow3DateCreated.Initialize("DateCreated")
        '
        'cellDataRow3DateChanged
        '
        Me.cellDataRow3DateChanged.Initialize("DateChanged")
        '
        'cellDataRow3ChangedBy
        '
        Me.cellDataRow3ChangedBy.Initialize("ChangedBy")
        '
        'DsMessageAttachment1
        '
        Me.DsMessageAttachment1.DataSetName = "dsMessageAttachment"
        Me.DsMessageAttachment1.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DsMessageAttachment1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'GroupByRow4
        '
        Me.GroupByRow4.BackColor = System.Drawing.SystemColors.Control
        '
        'ColumnManagerRow4
        '
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4AttachementID)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4MessageID)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4AttachementPath)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4FileName)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4DateCreated)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4DateChanged)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4ChangedBy)
        '
        'cellColumnManagerRow4AttachementID
        '
        Me.cellColumnManagerRow4AttachementID.Initialize("AttachementID")
        '
        'cellColumnManagerRow4MessageID
        '
        Me.cellColumnManagerRow4MessageID.Initialize("MessageID")
        '
        'cellColumnManagerRow4AttachementPath
        '
        Me.cellColumnManagerRow4AttachementPath.Initialize("AttachementPath")
        '
        'cellColumnManagerRow4FileName
        '
        Me.cellColumnManagerRow4FileName.Initialize("FileName")
        '
        'cellColumnManagerRow4DateCreated
        '
        Me.cellColumnManagerRow4DateCreated.Initialize("DateCreated")
        '
        'cellColumnManagerRow4DateChanged
        '
        Me.cellColumnManagerRow4DateChanged.Initialize("DateChanged")
        '
        'cellColumnManagerRow4ChangedBy
        '
        Me.cellColumnManagerRow4ChangedBy.Initialize("ChangedBy")
        '
        'daMessageQueue
        '
        Me.daMessageQueue.SelectCommand = Me.SqlSelectCommand1
        Me.daMessageQueue.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "COM_MessageQueue", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("MessageID", "MessageID"), New System.Data.Common.DataColumnMapping("EventID", "EventID"), New System.Data.Common.DataColumnMapping("Subject", "Subject"), New System.Data.Common.DataColumnMapping("Message", "Message"), New System.Data.Common.DataColumnMapping("SendFrom", "SendFrom"), New System.Data.Common.DataColumnMapping("DateAndTimeToSend", "DateAndTimeToSend"), New System.Data.Common.DataColumnMapping("MessageSent", "MessageSent"), New System.Data.Common.DataColumnMapping("CommunicationRecordsCreated", "CommunicationRecordsCreated"), New System.Data.Common.DataColumnMapping("DateAndTimeActuallySent", "DateAndTimeActuallySent"), New System.Data.Common.DataColumnMapping("SendConfirmationTo", "SendConfirmationTo"), New System.Data.Common.DataColumnMapping("HTML", "HTML"), New System.Data.Common.DataColumnMapping("Text", "Text"), New System.Data.Common.DataColumnMapping("Priority", "Priority"), New System.Data.Common.DataColumnMapping("QuantityOfMessagesSent", "QuantityOfMessagesSent"), New System.Data.Common.DataColumnMapping("QuantityOfEmailsSent", "QuantityOfEmailsSent"), New System.Data.Common.DataColumnMapping("QuantityOfFaxesSent", "QuantityOfFaxesSent"), New System.Data.Common.DataColumnMapping("QuantityOfMessagesReceived", "QuantityOfMessagesReceived"), New System.Data.Common.DataColumnMapping("QuantityOfMessagesBad", "QuantityOfMessagesBad"), New System.Data.Common.DataColumnMapping("DateCreated", "DateCreated"), New System.Data.Common.DataColumnMapping("DateChanged", "DateChanged"), New System.Data.Common.DataColumnMapping("ChangedBy", "ChangedBy"), New System.Data.Common.DataColumnMapping("ALT_ReportName", "ALT_ReportName"), New System.Data.Common.DataColumnMapping("ALT_FName", "ALT_FName"), New System.Data.Common.DataColumnMapping("ALT_LName", "ALT_LName"), New System.Data.Common.DataColumnMapping("ALT_Address1", "ALT_Address1"), New System.Data.Common.DataColumnMapping("ALT_Address2", "ALT_Address2"), New System.Data.Common.DataColumnMapping("ALT_City", "ALT_City"), New System.Data.Common.DataColumnMapping("ALT_State", "ALT_State"), New System.Data.Common.DataColumnMapping("ALT_Zip", "ALT_Zip"), New System.Data.Common.DataColumnMapping("ALT_Email", "ALT_Email"), New System.Data.Common.DataColumnMapping("ALT_HomePhone", "ALT_HomePhone"), New System.Data.Common.DataColumnMapping("ALT_WorkPhone", "ALT_WorkPhone"), New System.Data.Common.DataColumnMapping("ALT_Fax", "ALT_Fax"), New System.Data.Common.DataColumnMapping("ALT_Website", "ALT_Website"), New System.Data.Common.DataColumnMapping("ALT_OpenInvoicesLink", "ALT_OpenInvoicesLink"), New System.Data.Common.DataColumnMapping("ALT_PortalLoginLink", "ALT_PortalLoginLink")})})
        '
        'SqlSelectCommand1
        '
        Me.SqlSelectCommand1.CommandText = resources.GetString("SqlSelectCommand1.CommandText")
        Me.SqlSelectCommand1.Connection = Me.SqlConnection1
        '
        'SqlConnection1
        '
        Me.SqlConnection1.ConnectionString = Global.BelreNo.WC_ApplicationManager.ApplicationInstance.ConnectionString
        Me.SqlConnection1.FireInfoMessageEventOnUserErrors = False
        '
        'daCommunicationQueue
        '
        Me.daCommunicationQueue.SelectCommand = Me.SqlSelectCommand2
        Me.daCommunicationQueue.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "COM_CommunicationQueue", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("CommunicationID", "CommunicationID"), New System.Data.Common.DataColumnMapping("MessageID", "MessageID"), New System.Data.Common.DataColumnMapping("ProfileID", "ProfileID"), New System.Data.Common.DataColumnMapping("ContactID", "ContactID"), New System.Data.Common.DataColumnMapping("Email", "Email"), New System.Data.Common.DataColumnMapping("Fax", "Fax"), New System.Data.Common.DataColumnMapping("SendTO", "SendTO"), New System.Data.Common.DataColumnMapping("SendCC", "SendCC"), New System.Data.Common.DataColumnMapping("SendBCC", "SendBCC"), New System.Data.Common.DataColumnMapping("FaxNum", "FaxNum"), New System.Data.Common.DataColumnMapping("DateCreated", "DateCreated"), New System.Data.Common.DataColumnMapping("DateChanged", "DateChanged"), New System.Data.Common.DataColumnMapping("ChangedBy", "ChangedBy")})})
        '
        'SqlSelectCommand2
        '
        Me.SqlSelectCommand2.CommandText = "SELECT CommunicationID, MessageID, ProfileID, ContactID, Email, Fax, SendTO, Sen" & _
            "dCC, SendBCC, FaxNum, DateCreated, DateChanged, ChangedBy FROM COM_CommunicationQue" & _
            "ue"
        Me.SqlSelectCommand2.Connection = Me.SqlConnection1
        '
        'daSentLog
        '
        Me.daSentLog.SelectCommand = Me.SqlSelectCommand3
        Me.daSentLog.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "COM_SentLog", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("SentID", "SentID"), New System.Data.Common.DataColumnMapping("CommunicationID", "CommunicationID"), New System.Data.Common.DataColumnMapping("MessageID", "MessageID"), New System.Data.Common.DataColumnMapping("ProfileID", "ProfileID"), New System.Data.Common.DataColumnMapping("ContactID", "ContactID"), New System.Data.Common.DataColumnMapping("ExpandedMessage", "ExpandedMessage"), New System.Data.Common.DataColumnMapping("FaxTransactionID", "FaxTransactionID"), New System.Data.Common.DataColumnMapping("EmailResponse", "EmailResponse"), New System.Data.Common.DataColumnMapping("FaxReceived", "FaxReceived"), New System.Data.Common.DataColumnMapping("EmailReceived", "EmailReceived"), New System.Data.Common.DataColumnMapping("MessageRead", "MessageRead"), New System.Data.Common.DataColumnMapping("FirstRead", "FirstRead"), New System.Data.Common.DataColumnMapping("LastRead", "LastRead"), New System.Data.Common.DataColumnMapping("TotalRead", "TotalRead")})})
        '
        'SqlSelectCommand3
        '
        Me.SqlSelectCommand3.CommandText = resources.GetString("SqlSelectCommand3.CommandText")
        Me.SqlSelectCommand3.Connection = Me.SqlConnection1
        '
        'daMessageAttachment
        '
        Me.daMessageAttachment.SelectCommand = Me.SqlSelectCommand4
        Me.daMessageAttachment.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "COM_MessageAttachement", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("AttachementID", "AttachementID"), New System.Data.Common.DataColumnMapping("MessageID", "MessageID"), New System.Data.Common.DataColumnMapping("AttachementPath", "AttachementPath"), New System.Data.Common.DataColumnMapping("FileName", "FileName"), New System.Data.Common.DataColumnMapping("DateCreated", "DateCreated"), New System.Data.Common.DataColumnMapping("DateChanged", "DateChanged"), New System.Data.Common.DataColumnMapping("ChangedBy", "ChangedBy")})})
        '
        'SqlSelectCommand4
        '
        Me.SqlSelectCommand4.CommandText = "SELECT AttachementID, MessageID, AttachementPath, FileName, DateCreated, DateChan" & _
            "ged, ChangedBy FROM COM_MessageAttachement"
        Me.SqlSelectCommand4.Connection = Me.SqlConnection1
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(256, 16)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "MESSAGES"
        '
        'dteStartDate
        '
        Me.dteStartDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteStartDate.Location = New System.Drawing.Point(8, 40)
        Me.dteStartDate.Name = "dteStartDate"
        Me.dteStartDate.Size = New System.Drawing.Size(112, 22)
        Me.dteStartDate.TabIndex = 3
        '
        'dteEndDate
        '
        Me.dteEndDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteEndDate.Location = New System.Drawing.Point(200, 40)
        Me.dteEndDate.Name = "dteEndDate"
        Me.dteEndDate.Size = New System.Drawing.Size(120, 22)
        Me.dteEndDate.TabIndex = 4
        '
        'cmdrefresh
        '
        Me.cmdrefresh.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdrefresh.Location = New System.Drawing.Point(696, 40)
        Me.cmdrefresh.Name = "cmdrefresh"
        Me.cmdrefresh.Size = New System.Drawing.Size(64, 23)
        Me.cmdrefresh.TabIndex = 5
        Me.cmdrefresh.Text = "Refresh"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(8, 24)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(208, 16)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "Show Messages Sent From:"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(128, 40)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(64, 24)
        Me.Label6.TabIndex = 7
        Me.Label6.Text = "Through"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdgetMessageDetails
        '
        Me.cmdgetMessageDetails.Location = New System.Drawing.Point(5, 3)
        Me.cmdgetMessageDetails.Name = "cmdgetMessageDetails"
        Me.cmdgetMessageDetails.Size = New System.Drawing.Size(164, 23)
        Me.cmdgetMessageDetails.TabIndex = 8
        Me.cmdgetMessageDetails.Text = "Get Message Details"
        Me.cmdgetMessageDetails.UseVisualStyleBackColor = True
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 69)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.dgMessages)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.TabControl1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.cmdgetMessageDetails)
        Me.SplitContainer1.Size = New System.Drawing.Size(769, 441)
        Me.SplitContainer1.SplitterDistance = 132
        Me.SplitContainer1.TabIndex = 9
        '
        'frmMessageStatus
        '
        Me.ClientSize = New System.Drawing.Size(772, 506)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.cmdrefresh)
        Me.Controls.Add(Me.dteEndDate)
        Me.Controls.Add(Me.dteStartDate)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmMessageStatus"
        Me.Text = "Message Status"
        CType(Me.dgMessages, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsMessageQueue1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        CType(Me.dgCommunications, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataRow1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsCommunicationQueue1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        CType(Me.dgSentLog, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataRow2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsSentLog1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        CType(Me.dgAttachments, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataRow3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsMessageAttachment1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
