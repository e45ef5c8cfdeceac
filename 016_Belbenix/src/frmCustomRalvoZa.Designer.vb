Imports BelreNo

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCustomRalvoZa
    Inherits WC_WindowsForm

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtFilePath As System.Windows.Forms.TextBox
    Friend WithEvents GroupByRow1 As Xceed.Grid.GroupByRow
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Friend WithEvents cmdGetPaymentData As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents cmdOpenFile As System.Windows.Forms.Button
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents dgData As Xceed.Grid.GridControl
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents txtBatchNum As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmdCreate As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ddPaymentType As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents DsPaymentTypePickList1 As Belbenix.dsPaymentTypePickList
    Friend WithEvents daPaymentTypePickList As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlDeleteCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlInsertCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlCommand2 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlUpdateCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents ddPaymentSource As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtPaymentAmountColumnName As System.Windows.Forms.TextBox
    Friend WithEvents txtLineItemIDColumnName As System.Windows.Forms.TextBox
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCustomRalvoZa))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtFilePath = New System.Windows.Forms.TextBox()
        Me.cmdOpenFile = New System.Windows.Forms.Button()
        Me.dgData = New Xceed.Grid.GridControl()
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.MenuItem2 = New System.Windows.Forms.MenuItem()
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
        Me.GroupByRow1 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
        Me.cmdGetPaymentData = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.txtBatchNum = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmdCreate = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ddPaymentType = New System.Windows.Forms.ComboBox()
        Me.DsPaymentTypePickList1 = New Belbenix.dsPaymentTypePickList()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.daPaymentTypePickList = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlDeleteCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlInsertCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlCommand2 = New System.Data.SqlClient.SqlCommand()
        Me.SqlUpdateCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.ddPaymentSource = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtPaymentAmountColumnName = New System.Windows.Forms.TextBox()
        Me.txtLineItemIDColumnName = New System.Windows.Forms.TextBox()
        CType(Me.dgData, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsPaymentTypePickList1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(16, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(480, 23)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "PAYMENT IMPORT "
        '
        'txtFilePath
        '
        Me.txtFilePath.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFilePath.Location = New System.Drawing.Point(16, 64)
        Me.txtFilePath.Name = "txtFilePath"
        Me.txtFilePath.Size = New System.Drawing.Size(704, 22)
        Me.txtFilePath.TabIndex = 1
        '
        'cmdOpenFile
        '
        Me.cmdOpenFile.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdOpenFile.Location = New System.Drawing.Point(720, 64)
        Me.cmdOpenFile.Name = "cmdOpenFile"
        Me.cmdOpenFile.Size = New System.Drawing.Size(32, 23)
        Me.cmdOpenFile.TabIndex = 2
        Me.cmdOpenFile.Text = "..."
        '
        'dgData
        '
        Me.dgData.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgData.ContextMenu = Me.ContextMenu1
        Me.dgData.DataRowTemplate = Me.dataRowTemplate1
        Me.dgData.FixedHeaderRows.Add(Me.GroupByRow1)
        Me.dgData.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.dgData.Location = New System.Drawing.Point(16, 184)
        Me.dgData.Name = "dgData"
        Me.dgData.Size = New System.Drawing.Size(736, 208)
        Me.dgData.TabIndex = 3
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.MenuItem2})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.Text = "View Selected Profiles"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 1
        Me.MenuItem2.Text = "View Selected Invoices"
        '
        'GroupByRow1
        '
        Me.GroupByRow1.BackColor = System.Drawing.SystemColors.Control
        Me.GroupByRow1.NoGroupText = "   Drag a column header here to group by that column."
        '
        'cmdGetPaymentData
        '
        Me.cmdGetPaymentData.Location = New System.Drawing.Point(16, 136)
        Me.cmdGetPaymentData.Name = "cmdGetPaymentData"
        Me.cmdGetPaymentData.Size = New System.Drawing.Size(160, 23)
        Me.cmdGetPaymentData.TabIndex = 4
        Me.cmdGetPaymentData.Text = "Get Payment Data"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(16, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(328, 16)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Excel Import File Path"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.DefaultExt = "xls"
        '
        'SqlConnection1
        '
        Me.SqlConnection1.ConnectionString = BelreNo.WC_ApplicationManager.ApplicationInstance.ConnectionString
        Me.SqlConnection1.FireInfoMessageEventOnUserErrors = False
        '
        'SqlCommand1
        '
        Me.SqlCommand1.Connection = Me.SqlConnection1
        '
        'txtBatchNum
        '
        Me.txtBatchNum.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBatchNum.Enabled = False
        Me.txtBatchNum.Location = New System.Drawing.Point(576, 40)
        Me.txtBatchNum.Name = "txtBatchNum"
        Me.txtBatchNum.Size = New System.Drawing.Size(144, 22)
        Me.txtBatchNum.TabIndex = 6
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.Location = New System.Drawing.Point(574, 24)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(136, 16)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Batch Number"
        '
        'cmdCreate
        '
        Me.cmdCreate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdCreate.Enabled = False
        Me.cmdCreate.Location = New System.Drawing.Point(16, 488)
        Me.cmdCreate.Name = "cmdCreate"
        Me.cmdCreate.Size = New System.Drawing.Size(208, 23)
        Me.cmdCreate.TabIndex = 8
        Me.cmdCreate.Text = "Create Payment Records"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(8, 24)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(256, 16)
        Me.Label4.TabIndex = 137
        Me.Label4.Text = "Payment Type"
        '
        'ddPaymentType
        '
        Me.ddPaymentType.DataSource = Me.DsPaymentTypePickList1
        Me.ddPaymentType.DisplayMember = "PaymentTypes.PaymentType"
        Me.ddPaymentType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddPaymentType.FormattingEnabled = True
        Me.ddPaymentType.Location = New System.Drawing.Point(8, 40)
        Me.ddPaymentType.MaxLength = 100
        Me.ddPaymentType.Name = "ddPaymentType"
        Me.ddPaymentType.Size = New System.Drawing.Size(272, 22)
        Me.ddPaymentType.TabIndex = 136
        Me.ddPaymentType.ValueMember = "PaymentTypes.PaymentTypeID"
        '
        'DsPaymentTypePickList1
        '
        Me.DsPaymentTypePickList1.DataSetName = "dsPaymentTypePickList"
        Me.DsPaymentTypePickList1.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DsPaymentTypePickList1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(16, 168)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(328, 16)
        Me.Label5.TabIndex = 138
        Me.Label5.Text = "Payment Records To Import"
        '
        'daPaymentTypePickList
        '
        Me.daPaymentTypePickList.DeleteCommand = Me.SqlDeleteCommand1
        Me.daPaymentTypePickList.InsertCommand = Me.SqlInsertCommand1
        Me.daPaymentTypePickList.SelectCommand = Me.SqlCommand2
        Me.daPaymentTypePickList.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "PaymentTypes", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("PaymentTypeID", "PaymentTypeID"), New System.Data.Common.DataColumnMapping("PaymentType", "PaymentType")})})
        Me.daPaymentTypePickList.UpdateCommand = Me.SqlUpdateCommand1
        '
        'SqlDeleteCommand1
        '
        Me.SqlDeleteCommand1.CommandText = "DELETE FROM PaymentTypes WHERE (PaymentTypeID = @Original_PaymentTypeID) AND (Pay" & _
    "mentType = @Original_PaymentType OR @Original_PaymentType IS NULL AND PaymentTyp" & _
    "e IS NULL)"
        Me.SqlDeleteCommand1.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@Original_PaymentTypeID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PaymentTypeID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_PaymentType", System.Data.SqlDbType.NVarChar, 100, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PaymentType", System.Data.DataRowVersion.Original, Nothing)})
        '
        'SqlInsertCommand1
        '
        Me.SqlInsertCommand1.CommandText = "INSERT INTO PaymentTypes(PaymentType) VALUES (@PaymentType); SELECT PaymentTypeI" & _
    "D, PaymentType FROM PaymentTypes WHERE (PaymentTypeID = @@IDENTITY)"
        Me.SqlInsertCommand1.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@PaymentType", System.Data.SqlDbType.NVarChar, 100, "PaymentType")})
        '
        'SqlCommand2
        '
        Me.SqlCommand2.CommandText = "SELECT PaymentTypeID, PaymentType FROM PaymentTypes"
        Me.SqlCommand2.Connection = Me.SqlConnection1
        '
        'SqlUpdateCommand1
        '
        Me.SqlUpdateCommand1.CommandText = resources.GetString("SqlUpdateCommand1.CommandText")
        Me.SqlUpdateCommand1.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@PaymentType", System.Data.SqlDbType.NVarChar, 100, "PaymentType"), New System.Data.SqlClient.SqlParameter("@Original_PaymentTypeID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PaymentTypeID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_PaymentType", System.Data.SqlDbType.NVarChar, 100, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PaymentType", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@PaymentTypeID", System.Data.SqlDbType.Int, 4, "PaymentTypeID")})
        '
        'ddPaymentSource
        '
        Me.ddPaymentSource.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddPaymentSource.FormattingEnabled = True
        Me.ddPaymentSource.Location = New System.Drawing.Point(288, 40)
        Me.ddPaymentSource.MaxLength = 100
        Me.ddPaymentSource.Name = "ddPaymentSource"
        Me.ddPaymentSource.Size = New System.Drawing.Size(272, 22)
        Me.ddPaymentSource.TabIndex = 139
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(288, 24)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(256, 16)
        Me.Label6.TabIndex = 140
        Me.Label6.Text = "Payment Source"
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.ddPaymentType)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.ddPaymentSource)
        Me.GroupBox1.Controls.Add(Me.txtBatchNum)
        Me.GroupBox1.Location = New System.Drawing.Point(16, 400)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(736, 80)
        Me.GroupBox1.TabIndex = 141
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Payment Record Import Information"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(16, 88)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(232, 24)
        Me.Label7.TabIndex = 144
        Me.Label7.Text = "Invoice Line Item ID Column Name"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(16, 112)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(232, 24)
        Me.Label8.TabIndex = 145
        Me.Label8.Text = "Payment Amount Column Name"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtPaymentAmountColumnName
        '
        Me.txtPaymentAmountColumnName.Location = New System.Drawing.Point(248, 112)
        Me.txtPaymentAmountColumnName.Name = "txtPaymentAmountColumnName"
        Me.txtPaymentAmountColumnName.Size = New System.Drawing.Size(160, 22)
        Me.txtPaymentAmountColumnName.TabIndex = 147
        Me.txtPaymentAmountColumnName.Text = "Total Due"
        '
        'txtLineItemIDColumnName
        '
        Me.txtLineItemIDColumnName.Location = New System.Drawing.Point(248, 88)
        Me.txtLineItemIDColumnName.Name = "txtLineItemIDColumnName"
        Me.txtLineItemIDColumnName.Size = New System.Drawing.Size(160, 22)
        Me.txtLineItemIDColumnName.TabIndex = 148
        Me.txtLineItemIDColumnName.Text = "Line Item No"
        '
        'frmCustomRalvoZa
        '
        Me.ClientSize = New System.Drawing.Size(772, 522)
        Me.Controls.Add(Me.txtLineItemIDColumnName)
        Me.Controls.Add(Me.txtPaymentAmountColumnName)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.cmdCreate)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cmdGetPaymentData)
        Me.Controls.Add(Me.dgData)
        Me.Controls.Add(Me.cmdOpenFile)
        Me.Controls.Add(Me.txtFilePath)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmCustomRalvoZa"
        Me.Text = "RalvoZa Custom Functions"
        CType(Me.dgData, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsPaymentTypePickList1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
