<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmQuickBooksOnlineAccounts
    Inherits Belbenix.WC_WindowsForm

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
    Friend WithEvents cmdImport As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents cellColumnManagerRow1Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column2 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1Column1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column2 As Xceed.Grid.DataCell
    Friend WithEvents cellDataRowAccount As Xceed.Grid.DataCell
    Friend WithEvents cellDataRowDescr As Xceed.Grid.DataCell
    Friend WithEvents dgAccounts As Xceed.Grid.GridControl
    Friend WithEvents GroupByRow1 As Xceed.Grid.GroupByRow
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    Friend WithEvents cmdGetAccounts As System.Windows.Forms.Button
    Friend WithEvents ddAccountingPackage As System.Windows.Forms.ComboBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.cmdImport = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cellColumnManagerRow1Column1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column2 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1Column1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column2 = New Xceed.Grid.DataCell()
        Me.cellDataRowAccount = New Xceed.Grid.DataCell()
        Me.cellDataRowDescr = New Xceed.Grid.DataCell()
        Me.dgAccounts = New Xceed.Grid.GridControl()
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu()
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
        Me.GroupByRow1 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
        Me.cmdGetAccounts = New System.Windows.Forms.Button()
        Me.ddAccountingPackage = New System.Windows.Forms.ComboBox()
        Me.Label21 = New System.Windows.Forms.Label()
        CType(Me.dgAccounts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdImport
        '
        Me.cmdImport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdImport.Location = New System.Drawing.Point(8, 486)
        Me.cmdImport.Name = "cmdImport"
        Me.cmdImport.Size = New System.Drawing.Size(192, 24)
        Me.cmdImport.TabIndex = 1
        Me.cmdImport.Text = "Import Selected Accounts"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(8, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(455, 14)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "QUICKBOOKS ONLINE ACCOUNTS NOT IN SYVATIX"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(8, 84)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(416, 16)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Select 1 or more accounts to import"
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.Location = New System.Drawing.Point(208, 486)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(112, 24)
        Me.cmdCancel.TabIndex = 6
        Me.cmdCancel.Text = "Cancel"
        '
        'dgAccounts
        '
        Me.dgAccounts.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgAccounts.ContextMenu = Me.ContextMenu1
        Me.dgAccounts.DataRowTemplate = Me.dataRowTemplate1
        Me.dgAccounts.FixedHeaderRows.Add(Me.GroupByRow1)
        Me.dgAccounts.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.dgAccounts.Location = New System.Drawing.Point(8, 103)
        Me.dgAccounts.Name = "dgAccounts"
        Me.dgAccounts.Size = New System.Drawing.Size(728, 377)
        Me.dgAccounts.TabIndex = 7
        '
        'GroupByRow1
        '
        Me.GroupByRow1.BackColor = System.Drawing.SystemColors.Control
        '
        'SqlConnection1
        '
        Me.SqlConnection1.ConnectionString = BelreNo.WC_ApplicationManager.ApplicationInstance.ConnectionString
        Me.SqlConnection1.FireInfoMessageEventOnUserErrors = False
        '
        'cmdGetAccounts
        '
        Me.cmdGetAccounts.Location = New System.Drawing.Point(629, 47)
        Me.cmdGetAccounts.Name = "cmdGetAccounts"
        Me.cmdGetAccounts.Size = New System.Drawing.Size(105, 23)
        Me.cmdGetAccounts.TabIndex = 56
        Me.cmdGetAccounts.Text = "Get Accounts"
        Me.cmdGetAccounts.UseVisualStyleBackColor = True
        '
        'ddAccountingPackage
        '
        Me.ddAccountingPackage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddAccountingPackage.FormattingEnabled = True
        Me.ddAccountingPackage.Location = New System.Drawing.Point(12, 48)
        Me.ddAccountingPackage.Name = "ddAccountingPackage"
        Me.ddAccountingPackage.Size = New System.Drawing.Size(611, 22)
        Me.ddAccountingPackage.TabIndex = 55
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(12, 31)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(137, 14)
        Me.Label21.TabIndex = 54
        Me.Label21.Text = "Accounting Package:"
        '
        'frmQuickBooksOnlineAccounts
        '
        Me.ClientSize = New System.Drawing.Size(742, 512)
        Me.Controls.Add(Me.cmdGetAccounts)
        Me.Controls.Add(Me.ddAccountingPackage)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.dgAccounts)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cmdImport)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmQuickBooksOnlineAccounts"
        Me.Text = "Import QuickBooks Online Accounts"
        CType(Me.dgAccounts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
