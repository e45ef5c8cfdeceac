<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUSPSAddressVerification
    Inherits WC_WindowsForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmdSync = New System.Windows.Forms.Button()
        Me.cmdSelectProfiles = New System.Windows.Forms.Button()
        Me.dgProfiles = New Xceed.Grid.GridControl()
        Me.colAddress1 = New Xceed.Grid.DataBoundColumn()
        Me.colCity = New Xceed.Grid.DataBoundColumn()
        Me.colState = New Xceed.Grid.DataBoundColumn()
        Me.colZip = New Xceed.Grid.DataBoundColumn()
        Me.colZipExt = New Xceed.Grid.DataBoundColumn()
        Me.colReportName = New Xceed.Grid.DataBoundColumn()
        Me.colAddress2 = New Xceed.Grid.DataBoundColumn()
        Me.colProfileID = New Xceed.Grid.DataBoundColumn()
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate1Address1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1City = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1State = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Zip = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ZipExt = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ReportName = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Address2 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ProfileID = New Xceed.Grid.DataCell()
        Me.dsAddresses = New System.Data.DataSet()
        Me.DataTable1 = New System.Data.DataTable()
        Me.DataColumn5 = New System.Data.DataColumn()
        Me.DataColumn6 = New System.Data.DataColumn()
        Me.DataColumn7 = New System.Data.DataColumn()
        Me.DataColumn8 = New System.Data.DataColumn()
        Me.DataColumn9 = New System.Data.DataColumn()
        Me.DataColumn10 = New System.Data.DataColumn()
        Me.DataColumn1 = New System.Data.DataColumn()
        Me.DataColumn2 = New System.Data.DataColumn()
        Me.GroupByRow1 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow1Address1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1City = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1State = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Zip = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ZipExt = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ReportName = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Address2 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ProfileID = New Xceed.Grid.ColumnManagerCell()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        CType(Me.dgProfiles, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dsAddresses, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataTable1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(12, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(642, 14)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "Update Profile addresses to confirm with USPS standards and include the valid Zip" & _
    " +4 extension"
        '
        'cmdSync
        '
        Me.cmdSync.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdSync.Location = New System.Drawing.Point(11, 517)
        Me.cmdSync.Name = "cmdSync"
        Me.cmdSync.Size = New System.Drawing.Size(172, 23)
        Me.cmdSync.TabIndex = 9
        Me.cmdSync.Text = "Update Addresses"
        Me.cmdSync.UseVisualStyleBackColor = True
        '
        'cmdSelectProfiles
        '
        Me.cmdSelectProfiles.Location = New System.Drawing.Point(11, 36)
        Me.cmdSelectProfiles.Name = "cmdSelectProfiles"
        Me.cmdSelectProfiles.Size = New System.Drawing.Size(138, 23)
        Me.cmdSelectProfiles.TabIndex = 8
        Me.cmdSelectProfiles.Text = "Select Profiles..."
        Me.cmdSelectProfiles.UseVisualStyleBackColor = True
        '
        'dgProfiles
        '
        Me.dgProfiles.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.dgProfiles.Columns.Add(Me.colAddress1)
        Me.dgProfiles.Columns.Add(Me.colCity)
        Me.dgProfiles.Columns.Add(Me.colState)
        Me.dgProfiles.Columns.Add(Me.colZip)
        Me.dgProfiles.Columns.Add(Me.colZipExt)
        Me.dgProfiles.Columns.Add(Me.colReportName)
        Me.dgProfiles.Columns.Add(Me.colAddress2)
        Me.dgProfiles.Columns.Add(Me.colProfileID)
        Me.dgProfiles.DataMember = "Table1"
        Me.dgProfiles.DataRowTemplate = Me.dataRowTemplate1
        Me.dgProfiles.DataSource = Me.dsAddresses
        Me.dgProfiles.FixedHeaderRows.Add(Me.GroupByRow1)
        Me.dgProfiles.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.dgProfiles.Location = New System.Drawing.Point(11, 65)
        Me.dgProfiles.Name = "dgProfiles"
        Me.dgProfiles.Size = New System.Drawing.Size(776, 446)
        Me.dgProfiles.TabIndex = 7
        '
        'colAddress1
        '
        Me.colAddress1.Title = "Address1"
        Me.colAddress1.VisibleIndex = 1
        Me.colAddress1.Width = 198
        Me.colAddress1.Initialize("Address1")
        '
        'colCity
        '
        Me.colCity.Title = "City"
        Me.colCity.VisibleIndex = 3
        Me.colCity.Initialize("City")
        '
        'colState
        '
        Me.colState.Title = "State"
        Me.colState.VisibleIndex = 4
        Me.colState.Initialize("State")
        '
        'colZip
        '
        Me.colZip.Title = "Zip"
        Me.colZip.VisibleIndex = 5
        Me.colZip.Initialize("Zip")
        '
        'colZipExt
        '
        Me.colZipExt.Title = "ZipExt"
        Me.colZipExt.VisibleIndex = 6
        Me.colZipExt.Initialize("ZipExt")
        '
        'colReportName
        '
        Me.colReportName.Title = "Report Name"
        Me.colReportName.VisibleIndex = 0
        Me.colReportName.Width = 201
        Me.colReportName.Initialize("ReportName")
        '
        'colAddress2
        '
        Me.colAddress2.Title = "Address2"
        Me.colAddress2.VisibleIndex = 2
        Me.colAddress2.Width = 200
        Me.colAddress2.Initialize("Address2")
        '
        'colProfileID
        '
        Me.colProfileID.Title = "ProfileID"
        Me.colProfileID.VisibleIndex = 7
        Me.colProfileID.Initialize("ProfileID")
        '
        'dataRowTemplate1
        '
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Address1)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1City)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1State)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Zip)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ZipExt)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ReportName)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Address2)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ProfileID)
        '
        'celldataRowTemplate1Address1
        '
        Me.celldataRowTemplate1Address1.Initialize("Address1")
        '
        'celldataRowTemplate1City
        '
        Me.celldataRowTemplate1City.Initialize("City")
        '
        'celldataRowTemplate1State
        '
        Me.celldataRowTemplate1State.Initialize("State")
        '
        'celldataRowTemplate1Zip
        '
        Me.celldataRowTemplate1Zip.Initialize("Zip")
        '
        'celldataRowTemplate1ZipExt
        '
        Me.celldataRowTemplate1ZipExt.Initialize("ZipExt")
        '
        'celldataRowTemplate1ReportName
        '
        Me.celldataRowTemplate1ReportName.Initialize("ReportName")
        '
        'celldataRowTemplate1Address2
        '
        Me.celldataRowTemplate1Address2.Initialize("Address2")
        '
        'celldataRowTemplate1ProfileID
        '
        Me.celldataRowTemplate1ProfileID.Initialize("ProfileID")
        '
        'dsAddresses
        '
        Me.dsAddresses.DataSetName = "NewDataSet"
        Me.dsAddresses.Tables.AddRange(New System.Data.DataTable() {Me.DataTable1})
        '
        'DataTable1
        '
        Me.DataTable1.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn5, Me.DataColumn6, Me.DataColumn7, Me.DataColumn8, Me.DataColumn9, Me.DataColumn10, Me.DataColumn1, Me.DataColumn2})
        Me.DataTable1.TableName = "Table1"
        '
        'DataColumn5
        '
        Me.DataColumn5.ColumnName = "Address1"
        '
        'DataColumn6
        '
        Me.DataColumn6.ColumnName = "City"
        '
        'DataColumn7
        '
        Me.DataColumn7.Caption = "State"
        Me.DataColumn7.ColumnName = "State"
        '
        'DataColumn8
        '
        Me.DataColumn8.Caption = "Zip"
        Me.DataColumn8.ColumnName = "Zip"
        '
        'DataColumn9
        '
        Me.DataColumn9.ColumnName = "ZipExt"
        '
        'DataColumn10
        '
        Me.DataColumn10.ColumnName = "ReportName"
        '
        'DataColumn1
        '
        Me.DataColumn1.ColumnName = "Address2"
        '
        'DataColumn2
        '
        Me.DataColumn2.ColumnName = "ProfileID"
        Me.DataColumn2.DataType = GetType(Integer)
        '
        'GroupByRow1
        '
        Me.GroupByRow1.BackColor = System.Drawing.SystemColors.Control
        '
        'ColumnManagerRow1
        '
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Address1)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1City)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1State)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Zip)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ZipExt)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ReportName)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Address2)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ProfileID)
        '
        'cellColumnManagerRow1Address1
        '
        Me.cellColumnManagerRow1Address1.Initialize("Address1")
        '
        'cellColumnManagerRow1City
        '
        Me.cellColumnManagerRow1City.Initialize("City")
        '
        'cellColumnManagerRow1State
        '
        Me.cellColumnManagerRow1State.Initialize("State")
        '
        'cellColumnManagerRow1Zip
        '
        Me.cellColumnManagerRow1Zip.Initialize("Zip")
        '
        'cellColumnManagerRow1ZipExt
        '
        Me.cellColumnManagerRow1ZipExt.Initialize("ZipExt")
        '
        'cellColumnManagerRow1ReportName
        '
        Me.cellColumnManagerRow1ReportName.Initialize("ReportName")
        '
        'cellColumnManagerRow1Address2
        '
        Me.cellColumnManagerRow1Address2.Initialize("Address2")
        '
        'cellColumnManagerRow1ProfileID
        '
        Me.cellColumnManagerRow1ProfileID.Initialize("ProfileID")
        '
        'BackgroundWorker1
        '
        '
        'frmUSPSAddressVerification
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(799, 552)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cmdSync)
        Me.Controls.Add(Me.cmdSelectProfiles)
        Me.Controls.Add(Me.dgProfiles)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Name = "frmUSPSAddressVerification"
        Me.Text = "USPS Address Verification"
        CType(Me.dgProfiles, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dsAddresses, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataTable1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmdSync As System.Windows.Forms.Button
    Friend WithEvents cmdSelectProfiles As System.Windows.Forms.Button
    Friend WithEvents dgProfiles As Xceed.Grid.GridControl
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Friend WithEvents GroupByRow1 As Xceed.Grid.GroupByRow
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents dsAddresses As System.Data.DataSet
    Friend WithEvents DataTable1 As System.Data.DataTable
    Friend WithEvents DataColumn5 As System.Data.DataColumn
    Friend WithEvents DataColumn6 As System.Data.DataColumn
    Friend WithEvents DataColumn7 As System.Data.DataColumn
    Friend WithEvents DataColumn8 As System.Data.DataColumn
    Friend WithEvents DataColumn9 As System.Data.DataColumn
    Friend WithEvents DataColumn10 As System.Data.DataColumn
    Friend WithEvents DataColumn1 As System.Data.DataColumn
    Friend WithEvents colAddress1 As Xceed.Grid.DataBoundColumn
    Friend WithEvents colCity As Xceed.Grid.DataBoundColumn
    Friend WithEvents colState As Xceed.Grid.DataBoundColumn
    Friend WithEvents colZip As Xceed.Grid.DataBoundColumn
    Friend WithEvents colZipExt As Xceed.Grid.DataBoundColumn
    Friend WithEvents colReportName As Xceed.Grid.DataBoundColumn
    Friend WithEvents colAddress2 As Xceed.Grid.DataBoundColumn
    Friend WithEvents colProfileID As Xceed.Grid.DataBoundColumn
    Friend WithEvents celldataRowTemplate1Address1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1City As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1State As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Zip As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1ZipExt As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1ReportName As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Address2 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1ProfileID As Xceed.Grid.DataCell
    Friend WithEvents DataColumn2 As System.Data.DataColumn
    Friend WithEvents cellColumnManagerRow1Address1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1City As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1State As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Zip As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1ZipExt As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1ReportName As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Address2 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1ProfileID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
End Class
