<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSelectPayments
    Inherits WC_WindowsForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents cmdSelect As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdPreview As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents dteStartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dteEndDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents daProfilesAndPayments As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    Friend WithEvents DsProfilesAndPayments1 As Belbenix.dsProfilesAndPayments
    Friend WithEvents SqlSelectCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents GroupByRow1 As Xceed.Grid.GroupByRow
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Friend WithEvents colASF As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1ASF As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1ASF As Xceed.Grid.DataCell
    Friend WithEvents colPaymentType As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1PaymentType As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1PaymentType As Xceed.Grid.DataCell
    Friend WithEvents colPaymentHeaderID As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1PaymentHeaderID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1PaymentHeaderID As Xceed.Grid.DataCell
    Friend WithEvents colProfileID As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1ProfileID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1ProfileID As Xceed.Grid.DataCell
    Friend WithEvents colPaymentDate As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1PaymentDate As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1PaymentDate As Xceed.Grid.DataCell
    Friend WithEvents colApplyDate As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1ApplyDate As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1ApplyDate As Xceed.Grid.DataCell
    Friend WithEvents colPaymentTypeID As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1PaymentTypeID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1PaymentTypeID As Xceed.Grid.DataCell
    Friend WithEvents colAmount As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1Amount As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1Amount As Xceed.Grid.DataCell
    Friend WithEvents colRefno As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1Refno As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1Refno As Xceed.Grid.DataCell
    Friend WithEvents colCheckNum As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1CheckNum As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1CheckNum As Xceed.Grid.DataCell
    Friend WithEvents colNotes As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1Notes As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1Notes As Xceed.Grid.DataCell
    Friend WithEvents colDateCreated As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1DateCreated As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1DateCreated As Xceed.Grid.DataCell
    Friend WithEvents colDateChanged As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1DateChanged As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1DateChanged As Xceed.Grid.DataCell
    Friend WithEvents colChangedBy As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1ChangedBy As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1ChangedBy As Xceed.Grid.DataCell
    Friend WithEvents colPosted As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1Posted As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1Posted As Xceed.Grid.DataCell
    Friend WithEvents colDatePosted As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1DatePosted As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1DatePosted As Xceed.Grid.DataCell
    Friend WithEvents colBatch_Creation As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1Batch_Creation As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1Batch_Creation As Xceed.Grid.DataCell
    Friend WithEvents colBatch_Posting As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1Batch_Posting As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1Batch_Posting As Xceed.Grid.DataCell
    Friend WithEvents colPaymentSource As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1PaymentSource As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1PaymentSource As Xceed.Grid.DataCell
    Friend WithEvents colCC_CreditCardNum As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1CC_CreditCardNum As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1CC_CreditCardNum As Xceed.Grid.DataCell
    Friend WithEvents colCC_ValidThrough As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1CC_ValidThrough As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1CC_ValidThrough As Xceed.Grid.DataCell
    Friend WithEvents colCC_NameOnCard As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1CC_NameOnCard As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1CC_NameOnCard As Xceed.Grid.DataCell
    Friend WithEvents colCC_BillingAddress1 As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1CC_BillingAddress1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1CC_BillingAddress1 As Xceed.Grid.DataCell
    Friend WithEvents colCC_BillingAddress2 As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1CC_BillingAddress2 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1CC_BillingAddress2 As Xceed.Grid.DataCell
    Friend WithEvents colCC_BillingCity As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1CC_BillingCity As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1CC_BillingCity As Xceed.Grid.DataCell
    Friend WithEvents colCC_BillingState As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1CC_BillingState As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1CC_BillingState As Xceed.Grid.DataCell
    Friend WithEvents colCC_BillingZip As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1CC_BillingZip As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1CC_BillingZip As Xceed.Grid.DataCell
    Friend WithEvents colCC_BillingZipExt As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1CC_BillingZipExt As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1CC_BillingZipExt As Xceed.Grid.DataCell
    Friend WithEvents colCC_PIN As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1CC_PIN As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1CC_PIN As Xceed.Grid.DataCell
    Friend WithEvents colCC_PhoneNum As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1CC_PhoneNum As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1CC_PhoneNum As Xceed.Grid.DataCell
    Friend WithEvents dgResults As Xceed.Grid.GridControl

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSelectPayments))
        Me.DsProfilesAndPayments1 = New Belbenix.dsProfilesAndPayments()
        Me.cmdPreview = New System.Windows.Forms.Button()
        Me.cmdSelect = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.dteEndDate = New System.Windows.Forms.DateTimePicker()
        Me.dteStartDate = New System.Windows.Forms.DateTimePicker()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.daProfilesAndPayments = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
        Me.dgResults = New Xceed.Grid.GridControl()
        Me.colASF = New Xceed.Grid.DataBoundColumn()
        Me.colPaymentType = New Xceed.Grid.DataBoundColumn()
        Me.colPaymentHeaderID = New Xceed.Grid.DataBoundColumn()
        Me.colProfileID = New Xceed.Grid.DataBoundColumn()
        Me.colPaymentDate = New Xceed.Grid.DataBoundColumn()
        Me.colApplyDate = New Xceed.Grid.DataBoundColumn()
        Me.colPaymentTypeID = New Xceed.Grid.DataBoundColumn()
        Me.colAmount = New Xceed.Grid.DataBoundColumn()
        Me.colRefno = New Xceed.Grid.DataBoundColumn()
        Me.colCheckNum = New Xceed.Grid.DataBoundColumn()
        Me.colNotes = New Xceed.Grid.DataBoundColumn()
        Me.colDateCreated = New Xceed.Grid.DataBoundColumn()
        Me.colDateChanged = New Xceed.Grid.DataBoundColumn()
        Me.colChangedBy = New Xceed.Grid.DataBoundColumn()
        Me.colPosted = New Xceed.Grid.DataBoundColumn()
        Me.colDatePosted = New Xceed.Grid.DataBoundColumn()
        Me.colBatch_Creation = New Xceed.Grid.DataBoundColumn()
        Me.colBatch_Posting = New Xceed.Grid.DataBoundColumn()
        Me.colPaymentSource = New Xceed.Grid.DataBoundColumn()
        Me.colCC_CreditCardNum = New Xceed.Grid.DataBoundColumn()
        Me.colCC_ValidThrough = New Xceed.Grid.DataBoundColumn()
        Me.colCC_NameOnCard = New Xceed.Grid.DataBoundColumn()
        Me.colCC_BillingAddress1 = New Xceed.Grid.DataBoundColumn()
        Me.colCC_BillingAddress2 = New Xceed.Grid.DataBoundColumn()
        Me.colCC_BillingCity = New Xceed.Grid.DataBoundColumn()
        Me.colCC_BillingState = New Xceed.Grid.DataBoundColumn()
        Me.colCC_BillingZip = New Xceed.Grid.DataBoundColumn()
        Me.colCC_BillingZipExt = New Xceed.Grid.DataBoundColumn()
        Me.colCC_PIN = New Xceed.Grid.DataBoundColumn()
        Me.colCC_PhoneNum = New Xceed.Grid.DataBoundColumn()
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate1ASF = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1PaymentType = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1PaymentHeaderID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ProfileID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1PaymentDate = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ApplyDate = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1PaymentTypeID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Amount = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Refno = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1CheckNum = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Notes = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1DateCreated = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1DateChanged = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ChangedBy = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Posted = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1DatePosted = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Batch_Creation = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Batch_Posting = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1PaymentSource = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1CC_CreditCardNum = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1CC_ValidThrough = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1CC_NameOnCard = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1CC_BillingAddress1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1CC_BillingAddress2 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1CC_BillingCity = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1CC_BillingState = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1CC_BillingZip = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1CC_BillingZipExt = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1CC_PIN = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1CC_PhoneNum = New Xceed.Grid.DataCell()
        Me.GroupByRow1 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow1ASF = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1PaymentType = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1PaymentHeaderID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ProfileID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1PaymentDate = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ApplyDate = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1PaymentTypeID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Amount = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Refno = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1CheckNum = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Notes = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1DateCreated = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1DateChanged = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ChangedBy = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Posted = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1DatePosted = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Batch_Creation = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Batch_Posting = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1PaymentSource = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1CC_CreditCardNum = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1CC_ValidThrough = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1CC_NameOnCard = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1CC_BillingAddress1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1CC_BillingAddress2 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1CC_BillingCity = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1CC_BillingState = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1CC_BillingZip = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1CC_BillingZipExt = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1CC_PIN = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1CC_PhoneNum = New Xceed.Grid.ColumnManagerCell()
        CType(Me.DsProfilesAndPayments1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        CType(Me.dgResults, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DsProfilesAndPayments1
        '
        Me.DsProfilesAndPayments1.DataSetName = "dsProfilesAndPayments"
        Me.DsProfilesAndPayments1.EnforceConstraints = False
        Me.DsProfilesAndPayments1.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DsProfilesAndPayments1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'cmdPreview
        '
        Me.cmdPreview.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.cmdPreview.Location = New System.Drawing.Point(16, 516)
        Me.cmdPreview.Name = "cmdPreview"
        Me.cmdPreview.Size = New System.Drawing.Size(120, 24)
        Me.cmdPreview.TabIndex = 0
        Me.cmdPreview.Text = "Preview"
        '
        'cmdSelect
        '
        Me.cmdSelect.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.cmdSelect.Location = New System.Drawing.Point(144, 516)
        Me.cmdSelect.Name = "cmdSelect"
        Me.cmdSelect.Size = New System.Drawing.Size(120, 24)
        Me.cmdSelect.TabIndex = 1
        Me.cmdSelect.Text = "Select"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(16, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(336, 24)
        Me.Label1.TabIndex = 18
        Me.Label1.Text = "Select Payments to Post"
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Location = New System.Drawing.Point(16, 32)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(740, 208)
        Me.TabControl1.TabIndex = 23
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.Label7)
        Me.TabPage4.Controls.Add(Me.Label6)
        Me.TabPage4.Controls.Add(Me.Label5)
        Me.TabPage4.Controls.Add(Me.dteEndDate)
        Me.TabPage4.Controls.Add(Me.dteStartDate)
        Me.TabPage4.Location = New System.Drawing.Point(4, 23)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(732, 181)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Payment Dates"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(24, 16)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(264, 16)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "Payment Dates Between:"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(184, 40)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(128, 16)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "End Date"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(24, 40)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(128, 16)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Start Date"
        '
        'dteEndDate
        '
        Me.dteEndDate.Checked = False
        Me.dteEndDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dteEndDate.Location = New System.Drawing.Point(184, 56)
        Me.dteEndDate.Name = "dteEndDate"
        Me.dteEndDate.Size = New System.Drawing.Size(128, 22)
        Me.dteEndDate.TabIndex = 3
        '
        'dteStartDate
        '
        Me.dteStartDate.Checked = False
        Me.dteStartDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dteStartDate.Location = New System.Drawing.Point(24, 56)
        Me.dteStartDate.Name = "dteStartDate"
        Me.dteStartDate.Size = New System.Drawing.Size(128, 22)
        Me.dteStartDate.TabIndex = 1
        '
        'Button1
        '
        Me.Button1.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.Button1.Location = New System.Drawing.Point(280, 516)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(120, 24)
        Me.Button1.TabIndex = 24
        Me.Button1.Text = "Get SQL"
        Me.Button1.Visible = False
        '
        'daProfilesAndPayments
        '
        Me.daProfilesAndPayments.SelectCommand = Me.SqlSelectCommand1
        Me.daProfilesAndPayments.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "PaymentHeader", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("ASF", "ASF"), New System.Data.Common.DataColumnMapping("PaymentType", "PaymentType"), New System.Data.Common.DataColumnMapping("PaymentHeaderID", "PaymentHeaderID"), New System.Data.Common.DataColumnMapping("ProfileID", "ProfileID"), New System.Data.Common.DataColumnMapping("PaymentDate", "PaymentDate"), New System.Data.Common.DataColumnMapping("ApplyDate", "ApplyDate"), New System.Data.Common.DataColumnMapping("PaymentTypeID", "PaymentTypeID"), New System.Data.Common.DataColumnMapping("Amount", "Amount"), New System.Data.Common.DataColumnMapping("Refno", "Refno"), New System.Data.Common.DataColumnMapping("CheckNum", "CheckNum"), New System.Data.Common.DataColumnMapping("Notes", "Notes"), New System.Data.Common.DataColumnMapping("DateCreated", "DateCreated"), New System.Data.Common.DataColumnMapping("DateChanged", "DateChanged"), New System.Data.Common.DataColumnMapping("ChangedBy", "ChangedBy"), New System.Data.Common.DataColumnMapping("Posted", "Posted"), New System.Data.Common.DataColumnMapping("DatePosted", "DatePosted"), New System.Data.Common.DataColumnMapping("Batch_Creation", "Batch_Creation"), New System.Data.Common.DataColumnMapping("Batch_Posting", "Batch_Posting"), New System.Data.Common.DataColumnMapping("PaymentSource", "PaymentSource"), New System.Data.Common.DataColumnMapping("CC_CreditCardNum", "CC_CreditCardNum"), New System.Data.Common.DataColumnMapping("CC_ValidThrough", "CC_ValidThrough"), New System.Data.Common.DataColumnMapping("CC_NameOnCard", "CC_NameOnCard"), New System.Data.Common.DataColumnMapping("CC_BillingAddress1", "CC_BillingAddress1"), New System.Data.Common.DataColumnMapping("CC_BillingAddress2", "CC_BillingAddress2"), New System.Data.Common.DataColumnMapping("CC_BillingCity", "CC_BillingCity"), New System.Data.Common.DataColumnMapping("CC_BillingState", "CC_BillingState"), New System.Data.Common.DataColumnMapping("CC_BillingZip", "CC_BillingZip"), New System.Data.Common.DataColumnMapping("CC_BillingZipExt", "CC_BillingZipExt"), New System.Data.Common.DataColumnMapping("CC_PIN", "CC_PIN"), New System.Data.Common.DataColumnMapping("CC_PhoneNum", "CC_PhoneNum")})})
        '
        'SqlSelectCommand1
        '
        Me.SqlSelectCommand1.CommandText = resources.GetString("SqlSelectCommand1.CommandText")
        Me.SqlSelectCommand1.Connection = Me.SqlConnection1
        '
        'SqlConnection1
        '
        Me.SqlConnection1.ConnectionString = BelreNo.WC_ApplicationManager.ApplicationInstance.ConnectionString
        Me.SqlConnection1.FireInfoMessageEventOnUserErrors = False
        '
        'dgResults
        '
        Me.dgResults.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.dgResults.Columns.Add(Me.colASF)
        Me.dgResults.Columns.Add(Me.colPaymentType)
        Me.dgResults.Columns.Add(Me.colPaymentHeaderID)
        Me.dgResults.Columns.Add(Me.colProfileID)
        Me.dgResults.Columns.Add(Me.colPaymentDate)
        Me.dgResults.Columns.Add(Me.colApplyDate)
        Me.dgResults.Columns.Add(Me.colPaymentTypeID)
        Me.dgResults.Columns.Add(Me.colAmount)
        Me.dgResults.Columns.Add(Me.colRefno)
        Me.dgResults.Columns.Add(Me.colCheckNum)
        Me.dgResults.Columns.Add(Me.colNotes)
        Me.dgResults.Columns.Add(Me.colDateCreated)
        Me.dgResults.Columns.Add(Me.colDateChanged)
        Me.dgResults.Columns.Add(Me.colChangedBy)
        Me.dgResults.Columns.Add(Me.colPosted)
        Me.dgResults.Columns.Add(Me.colDatePosted)
        Me.dgResults.Columns.Add(Me.colBatch_Creation)
        Me.dgResults.Columns.Add(Me.colBatch_Posting)
        Me.dgResults.Columns.Add(Me.colPaymentSource)
        Me.dgResults.Columns.Add(Me.colCC_CreditCardNum)
        Me.dgResults.Columns.Add(Me.colCC_ValidThrough)
        Me.dgResults.Columns.Add(Me.colCC_NameOnCard)
        Me.dgResults.Columns.Add(Me.colCC_BillingAddress1)
        Me.dgResults.Columns.Add(Me.colCC_BillingAddress2)
        Me.dgResults.Columns.Add(Me.colCC_BillingCity)
        Me.dgResults.Columns.Add(Me.colCC_BillingState)
        Me.dgResults.Columns.Add(Me.colCC_BillingZip)
        Me.dgResults.Columns.Add(Me.colCC_BillingZipExt)
        Me.dgResults.Columns.Add(Me.colCC_PIN)
        Me.dgResults.Columns.Add(Me.colCC_PhoneNum)
        Me.dgResults.DataMember = "PaymentHeader"
        Me.dgResults.DataRowTemplate = Me.dataRowTemplate1
        Me.dgResults.DataSource = Me.DsProfilesAndPayments1
        Me.dgResults.FixedHeaderRows.Add(Me.GroupByRow1)
        Me.dgResults.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.dgResults.Location = New System.Drawing.Point(16, 248)
        Me.dgResults.Name = "dgResults"
        Me.dgResults.ReadOnly = True
        Me.dgResults.Size = New System.Drawing.Size(736, 264)
        Me.dgResults.TabIndex = 25
        '
        'colASF
        '
        Me.colASF.Title = "Profile Name"
        Me.colASF.VisibleIndex = 1
        Me.colASF.Width = 254
        Me.colASF.Initialize("ASF")
        '
        'colPaymentType
        '
        Me.colPaymentType.Title = "Payment Type"
        Me.colPaymentType.VisibleIndex = 2
        Me.colPaymentType.Width = 146
        Me.colPaymentType.Initialize("PaymentType")
        '
        'colPaymentHeaderID
        '
        Me.colPaymentHeaderID.Title = "PaymentHeaderID"
        Me.colPaymentHeaderID.Visible = False
        Me.colPaymentHeaderID.VisibleIndex = 4
        Me.colPaymentHeaderID.Width = 174
        Me.colPaymentHeaderID.Initialize("PaymentHeaderID")
        '
        'colProfileID
        '
        Me.colProfileID.Title = "ProfileID"
        Me.colProfileID.VisibleIndex = 9
        Me.colProfileID.Initialize("ProfileID")
        '
        'colPaymentDate
        '
        Me.colPaymentDate.FormatSpecifier = "d"
        Me.colPaymentDate.Title = "Payment Date"
        Me.colPaymentDate.VisibleIndex = 0
        Me.colPaymentDate.Initialize("PaymentDate")
        '
        'colApplyDate
        '
        Me.colApplyDate.FormatSpecifier = "d"
        Me.colApplyDate.Title = "Apply Date"
        Me.colApplyDate.VisibleIndex = 5
        Me.colApplyDate.Initialize("ApplyDate")
        '
        'colPaymentTypeID
        '
        Me.colPaymentTypeID.Title = "PaymentTypeID"
        Me.colPaymentTypeID.Visible = False
        Me.colPaymentTypeID.VisibleIndex = 10
        Me.colPaymentTypeID.Width = 134
        Me.colPaymentTypeID.Initialize("PaymentTypeID")
        '
        'colAmount
        '
        Me.colAmount.FormatSpecifier = "c"
        Me.colAmount.Title = "Amount"
        Me.colAmount.VisibleIndex = 3
        Me.colAmount.Initialize("Amount")
        '
        'colRefno
        '
        Me.colRefno.Title = "Refno"
        Me.colRefno.VisibleIndex = 7
        Me.colRefno.Initialize("Refno")
        '
        'colCheckNum
        '
        Me.colCheckNum.Title = "Check Num"
        Me.colCheckNum.VisibleIndex = 6
        Me.colCheckNum.Initialize("CheckNum")
        '
        'colNotes
        '
        Me.colNotes.Title = "Notes"
        Me.colNotes.VisibleIndex = 8
        Me.colNotes.Width = 295
        Me.colNotes.Initialize("Notes")
        '
        'colDateCreated
        '
        Me.colDateCreated.FormatSpecifier = "d"
        Me.colDateCreated.Title = "Date Created"
        Me.colDateCreated.VisibleIndex = 11
        Me.colDateCreated.Width = 106
        Me.colDateCreated.Initialize("DateCreated")
        '
        'colDateChanged
        '
        Me.colDateChanged.FormatSpecifier = "d"
        Me.colDateChanged.Title = "Date Changed"
        Me.colDateChanged.VisibleIndex = 12
        Me.colDateChanged.Width = 103
        Me.colDateChanged.Initialize("DateChanged")
        '
        'colChangedBy
        '
        Me.colChangedBy.Title = "Changed By"
        Me.colChangedBy.VisibleIndex = 13
        Me.colChangedBy.Initialize("ChangedBy")
        '
        'colPosted
        '
        Me.colPosted.Title = "Posted"
        Me.colPosted.Visible = False
        Me.colPosted.VisibleIndex = 14
        Me.colPosted.Initialize("Posted")
        '
        'colDatePosted
        '
        Me.colDatePosted.Title = "DatePosted"
        Me.colDatePosted.Visible = False
        Me.colDatePosted.VisibleIndex = 15
        Me.colDatePosted.Initialize("DatePosted")
        '
        'colBatch_Creation
        '
        Me.colBatch_Creation.Title = "Batch Creation"
        Me.colBatch_Creation.VisibleIndex = 16
        Me.colBatch_Creation.Width = 114
        Me.colBatch_Creation.Initialize("Batch_Creation")
        '
        'colBatch_Posting
        '
        Me.colBatch_Posting.Title = "Batch Posting"
        Me.colBatch_Posting.Visible = False
        Me.colBatch_Posting.VisibleIndex = 17
        Me.colBatch_Posting.Initialize("Batch_Posting")
        '
        'colPaymentSource
        '
        Me.colPaymentSource.Title = "Payment Source"
        Me.colPaymentSource.VisibleIndex = 18
        Me.colPaymentSource.Width = 147
        Me.colPaymentSource.Initialize("PaymentSource")
        '
        'colCC_CreditCardNum
        '
        Me.colCC_CreditCardNum.Title = "CC_CreditCardNum"
        Me.colCC_CreditCardNum.Visible = False
        Me.colCC_CreditCardNum.VisibleIndex = 19
        Me.colCC_CreditCardNum.Initialize("CC_CreditCardNum")
        '
        'colCC_ValidThrough
        '
        Me.colCC_ValidThrough.Title = "CC_ValidThrough"
        Me.colCC_ValidThrough.Visible = False
        Me.colCC_ValidThrough.VisibleIndex = 20
        Me.colCC_ValidThrough.Initialize("CC_ValidThrough")
        '
        'colCC_NameOnCard
        '
        Me.colCC_NameOnCard.Title = "CC_NameOnCard"
        Me.colCC_NameOnCard.Visible = False
        Me.colCC_NameOnCard.VisibleIndex = 21
        Me.colCC_NameOnCard.Initialize("CC_NameOnCard")
        '
        'colCC_BillingAddress1
        '
        Me.colCC_BillingAddress1.Title = "CC_BillingAddress1"
        Me.colCC_BillingAddress1.Visible = False
        Me.colCC_BillingAddress1.VisibleIndex = 22
        Me.colCC_BillingAddress1.Initialize("CC_BillingAddress1")
        '
        'colCC_BillingAddress2
        '
        Me.colCC_BillingAddress2.Title = "CC_BillingAddress2"
        Me.colCC_BillingAddress2.Visible = False
        Me.colCC_BillingAddress2.VisibleIndex = 23
        Me.colCC_BillingAddress2.Initialize("CC_BillingAddress2")
        '
        'colCC_BillingCity
        '
        Me.colCC_BillingCity.Title = "CC_BillingCity"
        Me.colCC_BillingCity.Visible = False
        Me.colCC_BillingCity.VisibleIndex = 24
        Me.colCC_BillingCity.Initialize("CC_BillingCity")
        '
        'colCC_BillingState
        '
        Me.colCC_BillingState.Title = "CC_BillingState"
        Me.colCC_BillingState.Visible = False
        Me.colCC_BillingState.VisibleIndex = 25
        Me.colCC_BillingState.Initialize("CC_BillingState")
        '
        'colCC_BillingZip
        '
        Me.colCC_BillingZip.Title = "CC_BillingZip"
        Me.colCC_BillingZip.Visible = False
        Me.colCC_BillingZip.VisibleIndex = 26
        Me.colCC_BillingZip.Initialize("CC_BillingZip")
        '
        'colCC_BillingZipExt
        '
        Me.colCC_BillingZipExt.Title = "CC_BillingZipExt"
        Me.colCC_BillingZipExt.Visible = False
        Me.colCC_BillingZipExt.VisibleIndex = 27
        Me.colCC_BillingZipExt.Initialize("CC_BillingZipExt")
        '
        'colCC_PIN
        '
        Me.colCC_PIN.Title = "CC_PIN"
        Me.colCC_PIN.Visible = False
        Me.colCC_PIN.VisibleIndex = 28
        Me.colCC_PIN.Initialize("CC_PIN")
        '
        'colCC_PhoneNum
        '
        Me.colCC_PhoneNum.Title = "CC_PhoneNum"
        Me.colCC_PhoneNum.Visible = False
        Me.colCC_PhoneNum.VisibleIndex = 29
        Me.colCC_PhoneNum.Initialize("CC_PhoneNum")
        '
        'dataRowTemplate1
        '
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ASF)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1PaymentType)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1PaymentHeaderID)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ProfileID)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1PaymentDate)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ApplyDate)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1PaymentTypeID)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Amount)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Refno)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1CheckNum)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Notes)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1DateCreated)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1DateChanged)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ChangedBy)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Posted)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1DatePosted)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Batch_Creation)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Batch_Posting)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1PaymentSource)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1CC_CreditCardNum)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1CC_ValidThrough)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1CC_NameOnCard)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1CC_BillingAddress1)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1CC_BillingAddress2)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1CC_BillingCity)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1CC_BillingState)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1CC_BillingZip)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1CC_BillingZipExt)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1CC_PIN)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1CC_PhoneNum)
        Me.celldataRowTemplate1ASF.Initialize("ASF")
        Me.celldataRowTemplate1PaymentType.Initialize("PaymentType")
        Me.celldataRowTemplate1PaymentHeaderID.Initialize("PaymentHeaderID")
        Me.celldataRowTemplate1ProfileID.Initialize("ProfileID")
        Me.celldataRowTemplate1PaymentDate.Initialize("PaymentDate")
        Me.celldataRowTemplate1ApplyDate.Initialize("ApplyDate")
        Me.celldataRowTemplate1PaymentTypeID.Initialize("PaymentTypeID")
        Me.celldataRowTemplate1Amount.Initialize("Amount")
        Me.celldataRowTemplate1Refno.Initialize("Refno")
        Me.celldataRowTemplate1CheckNum.Initialize("CheckNum")
        Me.celldataRowTemplate1Notes.Initialize("Notes")
        Me.celldataRowTemplate1DateCreated.Initialize("DateCreated")
        Me.celldataRowTemplate1DateChanged.Initialize("DateChanged")
        Me.celldataRowTemplate1ChangedBy.Initialize("ChangedBy")
        Me.celldataRowTemplate1Posted.Initialize("Posted")
        Me.celldataRowTemplate1DatePosted.Initialize("DatePosted")
        Me.celldataRowTemplate1Batch_Creation.Initialize("Batch_Creation")
        Me.celldataRowTemplate1Batch_Posting.Initialize("Batch_Posting")
        Me.celldataRowTemplate1PaymentSource.Initialize("PaymentSource")
        Me.celldataRowTemplate1CC_CreditCardNum.Initialize("CC_CreditCardNum")
        Me.celldataRowTemplate1CC_ValidThrough.Initialize("CC_ValidThrough")
        Me.celldataRowTemplate1CC_NameOnCard.Initialize("CC_NameOnCard")
        Me.celldataRowTemplate1CC_BillingAddress1.Initialize("CC_BillingAddress1")
        Me.celldataRowTemplate1CC_BillingAddress2.Initialize("CC_BillingAddress2")
        Me.celldataRowTemplate1CC_BillingCity.Initialize("CC_BillingCity")
        Me.celldataRowTemplate1CC_BillingState.Initialize("CC_BillingState")
        Me.celldataRowTemplate1CC_BillingZip.Initialize("CC_BillingZip")
        Me.celldataRowTemplate1CC_BillingZipExt.Initialize("CC_BillingZipExt")
        Me.celldataRowTemplate1CC_PIN.Initialize("CC_PIN")
        Me.celldataRowTemplate1CC_PhoneNum.Initialize("CC_PhoneNum")
        '
        'GroupByRow1
        '
        Me.GroupByRow1.BackColor = System.Drawing.SystemColors.Control
        '
        'ColumnManagerRow1
        '
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ASF)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1PaymentType)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1PaymentHeaderID)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ProfileID)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1PaymentDate)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ApplyDate)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1PaymentTypeID)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Amount)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Refno)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1CheckNum)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Notes)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1DateCreated)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1DateChanged)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ChangedBy)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Posted)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1DatePosted)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Batch_Creation)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Batch_Posting)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1PaymentSource)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1CC_CreditCardNum)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1CC_ValidThrough)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1CC_NameOnCard)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1CC_BillingAddress1)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1CC_BillingAddress2)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1CC_BillingCity)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1CC_BillingState)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1CC_BillingZip)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1CC_BillingZipExt)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1CC_PIN)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1CC_PhoneNum)
        Me.cellColumnManagerRow1ASF.Initialize("ASF")
        Me.cellColumnManagerRow1PaymentType.Initialize("PaymentType")
        Me.cellColumnManagerRow1PaymentHeaderID.Initialize("PaymentHeaderID")
        Me.cellColumnManagerRow1ProfileID.Initialize("ProfileID")
        Me.cellColumnManagerRow1PaymentDate.Initialize("PaymentDate")
        Me.cellColumnManagerRow1ApplyDate.Initialize("ApplyDate")
        Me.cellColumnManagerRow1PaymentTypeID.Initialize("PaymentTypeID")
        Me.cellColumnManagerRow1Amount.Initialize("Amount")
        Me.cellColumnManagerRow1Refno.Initialize("Refno")
        Me.cellColumnManagerRow1CheckNum.Initialize("CheckNum")
        Me.cellColumnManagerRow1Notes.Initialize("Notes")
        Me.cellColumnManagerRow1DateCreated.Initialize("DateCreated")
        Me.cellColumnManagerRow1DateChanged.Initialize("DateChanged")
        Me.cellColumnManagerRow1ChangedBy.Initialize("ChangedBy")
        Me.cellColumnManagerRow1Posted.Initialize("Posted")
        Me.cellColumnManagerRow1DatePosted.Initialize("DatePosted")
        Me.cellColumnManagerRow1Batch_Creation.Initialize("Batch_Creation")
        Me.cellColumnManagerRow1Batch_Posting.Initialize("Batch_Posting")
        Me.cellColumnManagerRow1PaymentSource.Initialize("PaymentSource")
        Me.cellColumnManagerRow1CC_CreditCardNum.Initialize("CC_CreditCardNum")
        Me.cellColumnManagerRow1CC_ValidThrough.Initialize("CC_ValidThrough")
        Me.cellColumnManagerRow1CC_NameOnCard.Initialize("CC_NameOnCard")
        Me.cellColumnManagerRow1CC_BillingAddress1.Initialize("CC_BillingAddress1")
        Me.cellColumnManagerRow1CC_BillingAddress2.Initialize("CC_BillingAddress2")
        Me.cellColumnManagerRow1CC_BillingCity.Initialize("CC_BillingCity")
        Me.cellColumnManagerRow1CC_BillingState.Initialize("CC_BillingState")
        Me.cellColumnManagerRow1CC_BillingZip.Initialize("CC_BillingZip")
        Me.cellColumnManagerRow1CC_BillingZipExt.Initialize("CC_BillingZipExt")
        Me.cellColumnManagerRow1CC_PIN.Initialize("CC_PIN")
        Me.cellColumnManagerRow1CC_PhoneNum.Initialize("CC_PhoneNum")
        '
        'frmSelectPayments
        '
        Me.AcceptButton = Me.cmdPreview
        Me.ClientSize = New System.Drawing.Size(772, 550)
        Me.Controls.Add(Me.dgResults)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmdSelect)
        Me.Controls.Add(Me.cmdPreview)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmSelectPayments"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Select Payments to Post"
        CType(Me.DsProfilesAndPayments1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        CType(Me.dgResults, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
