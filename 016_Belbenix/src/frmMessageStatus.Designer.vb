Partial Class frmMessageStatus
    Inherits Belbenix.WC_WindowsForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents GroupByRow1 As Xceed.Grid.GroupByRow
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents DataRow1 As Xceed.Grid.DataRow
    Friend WithEvents GroupByRow2 As Xceed.Grid.GroupByRow
    Friend WithEvents ColumnManagerRow2 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents DataRow2 As Xceed.Grid.DataRow
    Friend WithEvents GroupByRow3 As Xceed.Grid.GroupByRow
    Friend WithEvents ColumnManagerRow3 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents DataRow3 As Xceed.Grid.DataRow
    Friend WithEvents GroupByRow4 As Xceed.Grid.GroupByRow
    Friend WithEvents ColumnManagerRow4 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents dgMessages As Xceed.Grid.GridControl
    Friend WithEvents dgCommunications As Xceed.Grid.GridControl
    Friend WithEvents dgSentLog As Xceed.Grid.GridControl
    Friend WithEvents dgAttachments As Xceed.Grid.GridControl
    Friend WithEvents daMessageQueue As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    Friend WithEvents daCommunicationQueue As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlSelectCommand2 As System.Data.SqlClient.SqlCommand
    Friend WithEvents daSentLog As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlSelectCommand3 As System.Data.SqlClient.SqlCommand
    Friend WithEvents DsMessageQueue1 As Belbenix.dsMessageQueue
    Friend WithEvents DsCommunicationQueue1 As WC_Comm.dsCommunicationQueue
    Friend WithEvents DsSentLog1 As Belbenix.dsSentLog

    Friend WithEvents colMessageID As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1MessageID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1MessageID As Xceed.Grid.DataCell
    Friend WithEvents colEventID As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1EventID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1EventID As Xceed.Grid.DataCell
    Friend WithEvents colSubject As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1Subject As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1Subject As Xceed.Grid.DataCell

    Friend WithEvents colMessage As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1Message As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1Message As Xceed.Grid.DataCell

    Friend WithEvents colSendFrom As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1SendFrom As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1SendFrom As Xceed.Grid.DataCell

    Friend WithEvents colDateAndTimeToSend As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1DateAndTimeToSend As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1DateAndTimeToSend As Xceed.Grid.DataCell

    Friend WithEvents colMessageSent As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1MessageSent As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1MessageSent As Xceed.Grid.DataCell

    Friend WithEvents colDateAndTimeActuallySent As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1DateAndTimeActuallySent As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1DateAndTimeActuallySent As Xceed.Grid.DataCell

    Friend WithEvents colSendConfirmationTo As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1SendConfirmationTo As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1SendConfirmationTo As Xceed.Grid.DataCell

    Friend WithEvents colHTML As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1HTML As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1HTML As Xceed.Grid.DataCell

    Friend WithEvents colText As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1Text As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1Text As Xceed.Grid.DataCell

    Friend WithEvents colPriority As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1Priority As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1Priority As Xceed.Grid.DataCell

    Friend WithEvents colQuantityOfMessagesSent As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1QuantityOfMessagesSent As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1QuantityOfMessagesSent As Xceed.Grid.DataCell

    Friend WithEvents colQuantityOfEmailsSent As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1QuantityOfEmailsSent As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1QuantityOfEmailsSent As Xceed.Grid.DataCell

    Friend WithEvents colQuantityOfFaxesSent As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1QuantityOfFaxesSent As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1QuantityOfFaxesSent As Xceed.Grid.DataCell

    Friend WithEvents colQuantityOfMessagesReceived As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1QuantityOfMessagesReceived As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1QuantityOfMessagesReceived As Xceed.Grid.DataCell

    Friend WithEvents colQuantityOfMessagesBad As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1QuantityOfMessagesBad As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1QuantityOfMessagesBad As Xceed.Grid.DataCell

    Friend WithEvents colDateCreated As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1DateCreated As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1DateCreated As Xceed.Grid.DataCell

    Friend WithEvents colDateChanged As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1DateChanged As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1DateChanged As Xceed.Grid.DataCell

    Friend WithEvents colChangedBy As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1ChangedBy As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1ChangedBy As Xceed.Grid.DataCell

    Friend WithEvents colALT_ReportName As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1ALT_ReportName As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1ALT_ReportName As Xceed.Grid.DataCell

    Friend WithEvents colALT_FName As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1ALT_FName As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1ALT_FName As Xceed.Grid.DataCell

    Friend WithEvents colALT_LName As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1ALT_LName As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1ALT_LName As Xceed.Grid.DataCell

    Friend WithEvents colALT_Address1 As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1ALT_Address1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1ALT_Address1 As Xceed.Grid.DataCell

    Friend WithEvents colALT_Address2 As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1ALT_Address2 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1ALT_Address2 As Xceed.Grid.DataCell

    Friend WithEvents colALT_City As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1ALT_City As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1ALT_City As Xceed.Grid.DataCell

    Friend WithEvents colALT_State As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1ALT_State As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1ALT_State As Xceed.Grid.DataCell

    Friend WithEvents colALT_Zip As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1ALT_Zip As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1ALT_Zip As Xceed.Grid.DataCell

    Friend WithEvents colALT_Email As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1ALT_Email As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1ALT_Email As Xceed.Grid.DataCell

    Friend WithEvents colALT_HomePhone As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1ALT_HomePhone As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1ALT_HomePhone As Xceed.Grid.DataCell

    Friend WithEvents colALT_WorkPhone As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1ALT_WorkPhone As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1ALT_WorkPhone As Xceed.Grid.DataCell

    Friend WithEvents colALT_Fax As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1ALT_Fax As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1ALT_Fax As Xceed.Grid.DataCell

    Friend WithEvents colALT_Website As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1ALT_Website As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1ALT_Website As Xceed.Grid.DataCell

    Friend WithEvents colALT_OpenInvoicesLink As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1ALT_OpenInvoicesLink As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1ALT_OpenInvoicesLink As Xceed.Grid.DataCell

    Friend WithEvents colALT_PortalLoginLink As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1ALT_PortalLoginLink As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1ALT_PortalLoginLink As Xceed.Grid.DataCell

    Friend WithEvents colCommunicationID As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow2CommunicationID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellDataRow1CommunicationID As Xceed.Grid.DataCell
    Friend WithEvents colMessageID1 As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow2MessageID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellDataRow1MessageID As Xceed.Grid.DataCell
    Friend WithEvents colProfileID As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow2ProfileID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellDataRow1ProfileID As Xceed.Grid.DataCell
    Friend WithEvents colContactID As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow2ContactID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellDataRow1ContactID As Xceed.Grid.DataCell
    Friend WithEvents colEmail As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow2Email As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellDataRow1Email As Xceed.Grid.DataCell
    Friend WithEvents colFax As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow2Fax As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellDataRow1Fax As Xceed.Grid.DataCell
    Friend WithEvents colSendTO As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow2SendTO As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellDataRow1SendTO As Xceed.Grid.DataCell
    Friend WithEvents colSendCC As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow2SendCC As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellDataRow1SendCC As Xceed.Grid.DataCell
    Friend WithEvents colSendBCC As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow2SendBCC As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellDataRow1SendBCC As Xceed.Grid.DataCell
    Friend WithEvents colFaxNum As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow2FaxNum As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellDataRow1FaxNum As Xceed.Grid.DataCell
    Friend WithEvents colDateCreated1 As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow2DateCreated As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellDataRow1DateCreated As Xceed.Grid.DataCell
    Friend WithEvents colDateChanged1 As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow2DateChanged As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellDataRow1DateChanged As Xceed.Grid.DataCell
    Friend WithEvents colChangedBy1 As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow2ChangedBy As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellDataRow1ChangedBy As Xceed.Grid.DataCell
    Friend WithEvents colSentID As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow3SentID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellDataRow2SentID As Xceed.Grid.DataCell
    Friend WithEvents colCommunicationID1 As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow3CommunicationID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellDataRow2CommunicationID As Xceed.Grid.DataCell
    Friend WithEvents colMessageID2 As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow3MessageID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellDataRow2MessageID As Xceed.Grid.DataCell
    Friend WithEvents colProfileID1 As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow3ProfileID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellDataRow2ProfileID As Xceed.Grid.DataCell
    Friend WithEvents colContactID1 As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow3ContactID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellDataRow2ContactID As Xceed.Grid.DataCell
    Friend WithEvents colExpandedMessage As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow3ExpandedMessage As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellDataRow2ExpandedMessage As Xceed.Grid.DataCell
    Friend WithEvents colFaxTransactionID As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow3FaxTransactionID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellDataRow2FaxTransactionID As Xceed.Grid.DataCell
    Friend WithEvents colEmailResponse As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow3EmailResponse As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellDataRow2EmailResponse As Xceed.Grid.DataCell
    Friend WithEvents colFaxReceived As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow3FaxReceived As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellDataRow2FaxReceived As Xceed.Grid.DataCell
    Friend WithEvents colEmailReceived As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow3EmailReceived As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellDataRow2EmailReceived As Xceed.Grid.DataCell
    Friend WithEvents colMessageRead As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow3MessageRead As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellDataRow2MessageRead As Xceed.Grid.DataCell
    Friend WithEvents colFirstRead As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow3FirstRead As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellDataRow2FirstRead As Xceed.Grid.DataCell
    Friend WithEvents colLastRead As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow3LastRead As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellDataRow2LastRead As Xceed.Grid.DataCell
    Friend WithEvents colTotalRead As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow3TotalRead As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellDataRow2TotalRead As Xceed.Grid.DataCell
    Friend WithEvents daMessageAttachment As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlSelectCommand4 As System.Data.SqlClient.SqlCommand
    Friend WithEvents DsMessageAttachment1 As Belbenix.dsMessageAttachment
    Friend WithEvents colAttachementID As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow4AttachementID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellDataRow3AttachementID As Xceed.Grid.DataCell
    Friend WithEvents colMessageID3 As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow4MessageID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellDataRow3MessageID As Xceed.Grid.DataCell
    Friend WithEvents colAttachementPath As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow4AttachementPath As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellDataRow3AttachementPath As Xceed.Grid.DataCell
    Friend WithEvents colFileName As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow4FileName As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellDataRow3FileName As Xceed.Grid.DataCell
    Friend WithEvents colDateCreated2 As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow4DateCreated As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellDataRow3DateCreated As Xceed.Grid.DataCell
    Friend WithEvents colDateChanged2 As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow4DateChanged As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellDataRow3DateChanged As Xceed.Grid.DataCell
    Friend WithEvents colChangedBy2 As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow4ChangedBy As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellDataRow3ChangedBy As Xceed.Grid.DataCell
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents dteStartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dteEndDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents cmdrefresh As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents mnuMessage As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents SqlSelectCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents colCommunicationRecordsCreated As Xceed.Grid.DataBoundColumn
    Friend WithEvents celldataRowTemplate1CommunicationRecordsCreated As Xceed.Grid.DataCell
    Friend WithEvents cmdgetMessageDetails As System.Windows.Forms.Button
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents cellColumnManagerRow1CommunicationRecordsCreated As Xceed.Grid.ColumnManagerCell

    Private mbol_IntialLoadDone As Boolean
End Class
