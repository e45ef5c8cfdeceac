<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProfilesMainListings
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmProfilesMainListings))
        Me.mnuListings = New System.Windows.Forms.ContextMenu
        Me.MenuItem45 = New System.Windows.Forms.MenuItem
        Me.MenuItem46 = New System.Windows.Forms.MenuItem
        Me.MenuItem47 = New System.Windows.Forms.MenuItem
        Me.MenuItem48 = New System.Windows.Forms.MenuItem
        Me.DsListingsAndCategories1 = New Belbenix.dsListingsAndCategories
        Me.Label56 = New System.Windows.Forms.Label
        Me.daListingsAndCategories = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlSelectCommand22 = New System.Data.SqlClient.SqlCommand
        Me.dgListings = New Xceed.Grid.GridControl
        Me.colProfileID = New Xceed.Grid.DataBoundColumn
        Me.colCategoryID = New Xceed.Grid.DataBoundColumn
        Me.colSubCategoryID = New Xceed.Grid.DataBoundColumn
        Me.colCategory = New Xceed.Grid.DataBoundColumn
        Me.colSubCategory = New Xceed.Grid.DataBoundColumn
        Me.colListingID = New Xceed.Grid.DataBoundColumn
        Me.colDescr = New Xceed.Grid.DataBoundColumn
        Me.colPrimaryListing = New Xceed.Grid.DataBoundColumn
        Me.colPrintListing = New Xceed.Grid.DataBoundColumn
        Me.colWebListing = New Xceed.Grid.DataBoundColumn
        Me.colActive = New Xceed.Grid.DataBoundColumn
        Me.DataRow6 = New Xceed.Grid.DataRow
        Me.celldataRowTemplate10ProfileID = New Xceed.Grid.DataCell
        Me.celldataRowTemplate10CategoryID = New Xceed.Grid.DataCell
        Me.celldataRowTemplate10SubCategoryID = New Xceed.Grid.DataCell
        Me.celldataRowTemplate10Category = New Xceed.Grid.DataCell
        Me.celldataRowTemplate10SubCategory = New Xceed.Grid.DataCell
        Me.celldataRowTemplate10ListingID = New Xceed.Grid.DataCell
        Me.celldataRowTemplate10Descr = New Xceed.Grid.DataCell
        Me.celldataRowTemplate10PrimaryListing = New Xceed.Grid.DataCell
        Me.celldataRowTemplate10PrintListing = New Xceed.Grid.DataCell
        Me.celldataRowTemplate10WebListing = New Xceed.Grid.DataCell
        Me.celldataRowTemplate10Active = New Xceed.Grid.DataCell
        Me.GroupByRow6 = New Xceed.Grid.GroupByRow
        Me.ColumnManagerRow6 = New Xceed.Grid.ColumnManagerRow
        Me.cellColumnManagerRow13ProfileID = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow13CategoryID = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow13SubCategoryID = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow13Category = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow13SubCategory = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow13ListingID = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow13Descr = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow13PrimaryListing = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow13PrintListing = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow13WebListing = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow13Active = New Xceed.Grid.ColumnManagerCell
        Me.Label40 = New System.Windows.Forms.Label
        Me.pnlLeftSecondLine = New System.Windows.Forms.FlowLayoutPanel
        Me.chkCGIGoCast = New System.Windows.Forms.CheckBox
        Me.cmdExcelListings = New System.Windows.Forms.Button
        CType(Me.DsListingsAndCategories1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgListings, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataRow6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlLeftSecondLine.SuspendLayout()
        Me.SuspendLayout()
        '
        'mnuListings
        '
        Me.mnuListings.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem45, Me.MenuItem46, Me.MenuItem47, Me.MenuItem48})
        '
        'MenuItem45
        '
        Me.MenuItem45.Index = 0
        Me.MenuItem45.Text = "New Listing"
        '
        'MenuItem46
        '
        Me.MenuItem46.Index = 1
        Me.MenuItem46.Text = "Delete Listing"
        '
        'MenuItem47
        '
        Me.MenuItem47.Index = 2
        Me.MenuItem47.Text = "-"
        '
        'MenuItem48
        '
        Me.MenuItem48.Index = 3
        Me.MenuItem48.Text = "View Selected Listings"
        '
        'DsListingsAndCategories1
        '
        Me.DsListingsAndCategories1.DataSetName = "dsListingsAndCategories"
        Me.DsListingsAndCategories1.EnforceConstraints = False
        Me.DsListingsAndCategories1.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DsListingsAndCategories1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'Label56
        '
        Me.Label56.Location = New System.Drawing.Point(0, 0)
        Me.Label56.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(195, 13)
        Me.Label56.TabIndex = 0
        Me.Label56.Text = "RIGHT CLICK TO ADD/EDIT/DELETE"
        '
        'daListingsAndCategories
        '
        Me.daListingsAndCategories.SelectCommand = Me.SqlSelectCommand22
        Me.daListingsAndCategories.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Listing", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("ProfileID", "ProfileID"), New System.Data.Common.DataColumnMapping("CategoryID", "CategoryID"), New System.Data.Common.DataColumnMapping("SubCategoryID", "SubCategoryID"), New System.Data.Common.DataColumnMapping("Category", "Category"), New System.Data.Common.DataColumnMapping("SubCategory", "SubCategory"), New System.Data.Common.DataColumnMapping("Descr", "Descr"), New System.Data.Common.DataColumnMapping("Expr1", "Expr1"), New System.Data.Common.DataColumnMapping("ListingID", "ListingID"), New System.Data.Common.DataColumnMapping("Expr2", "Expr2")})})
        '
        'SqlSelectCommand22
        '
        Me.SqlSelectCommand22.CommandText = resources.GetString("SqlSelectCommand22.CommandText")
        '
        'dgListings
        '
        Me.dgListings.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.dgListings.Columns.Add(Me.colProfileID)
        Me.dgListings.Columns.Add(Me.colCategoryID)
        Me.dgListings.Columns.Add(Me.colSubCategoryID)
        Me.dgListings.Columns.Add(Me.colCategory)
        Me.dgListings.Columns.Add(Me.colSubCategory)
        Me.dgListings.Columns.Add(Me.colListingID)
        Me.dgListings.Columns.Add(Me.colDescr)
        Me.dgListings.Columns.Add(Me.colPrimaryListing)
        Me.dgListings.Columns.Add(Me.colPrintListing)
        Me.dgListings.Columns.Add(Me.colWebListing)
        Me.dgListings.Columns.Add(Me.colActive)
        Me.dgListings.ContextMenu = Me.mnuListings
        Me.dgListings.DataMember = "Listing"
        Me.dgListings.DataRowTemplate = Me.DataRow6
        Me.dgListings.DataSource = Me.DsListingsAndCategories1
        Me.dgListings.FixedHeaderRows.Add(Me.GroupByRow6)
        Me.dgListings.FixedHeaderRows.Add(Me.ColumnManagerRow6)
        Me.dgListings.Location = New System.Drawing.Point(3, 39)
        Me.dgListings.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.dgListings.Name = "dgListings"
        Me.dgListings.ReadOnly = True
        Me.dgListings.Size = New System.Drawing.Size(483, 401)
        Me.dgListings.TabIndex = 43
        '
        'colProfileID
        '
        Me.colProfileID.Title = "ProfileID"
        Me.colProfileID.Visible = False
        Me.colProfileID.VisibleIndex = 6
        Me.colProfileID.Initialize("ProfileID")
        '
        'colCategoryID
        '
        Me.colCategoryID.Title = "Category ID"
        Me.colCategoryID.VisibleIndex = 3
        Me.colCategoryID.Initialize("CategoryID")
        '
        'colSubCategoryID
        '
        Me.colSubCategoryID.Title = "SubCategory ID"
        Me.colSubCategoryID.VisibleIndex = 4
        Me.colSubCategoryID.Width = 148
        Me.colSubCategoryID.Initialize("SubCategoryID")
        '
        'colCategory
        '
        Me.colCategory.Title = "Category"
        Me.colCategory.VisibleIndex = 0
        Me.colCategory.Width = 256
        Me.colCategory.Initialize("Category")
        '
        'colSubCategory
        '
        Me.colSubCategory.Title = "SubCategory"
        Me.colSubCategory.VisibleIndex = 1
        Me.colSubCategory.Width = 305
        Me.colSubCategory.Initialize("SubCategory")
        '
        'colListingID
        '
        Me.colListingID.Title = "Listing ID"
        Me.colListingID.VisibleIndex = 5
        Me.colListingID.Width = 121
        Me.colListingID.Initialize("ListingID")
        '
        'colDescr
        '
        Me.colDescr.Title = "Description"
        Me.colDescr.VisibleIndex = 2
        Me.colDescr.Width = 493
        Me.colDescr.Initialize("Descr")
        '
        'colPrimaryListing
        '
        Me.colPrimaryListing.Title = "Primary Listing"
        Me.colPrimaryListing.VisibleIndex = 7
        Me.colPrimaryListing.Width = 118
        Me.colPrimaryListing.Initialize("PrimaryListing")
        '
        'colPrintListing
        '
        Me.colPrintListing.Title = "Print Listing"
        Me.colPrintListing.VisibleIndex = 8
        Me.colPrintListing.Initialize("PrintListing")
        '
        'colWebListing
        '
        Me.colWebListing.Title = "Web Listing"
        Me.colWebListing.VisibleIndex = 9
        Me.colWebListing.Initialize("WebListing")
        '
        'colActive
        '
        Me.colActive.Title = "Active"
        Me.colActive.VisibleIndex = 10
        Me.colActive.Initialize("Active")
        '
        'DataRow6
        '
        Me.DataRow6.Cells.Add(Me.celldataRowTemplate10ProfileID)
        Me.DataRow6.Cells.Add(Me.celldataRowTemplate10CategoryID)
        Me.DataRow6.Cells.Add(Me.celldataRowTemplate10SubCategoryID)
        Me.DataRow6.Cells.Add(Me.celldataRowTemplate10Category)
        Me.DataRow6.Cells.Add(Me.celldataRowTemplate10SubCategory)
        Me.DataRow6.Cells.Add(Me.celldataRowTemplate10ListingID)
        Me.DataRow6.Cells.Add(Me.celldataRowTemplate10Descr)
        Me.DataRow6.Cells.Add(Me.celldataRowTemplate10PrimaryListing)
        Me.DataRow6.Cells.Add(Me.celldataRowTemplate10PrintListing)
        Me.DataRow6.Cells.Add(Me.celldataRowTemplate10WebListing)
        Me.DataRow6.Cells.Add(Me.celldataRowTemplate10Active)
        '
        'celldataRowTemplate10ProfileID
        '
        Me.celldataRowTemplate10ProfileID.Initialize("ProfileID")
        '
        'celldataRowTemplate10CategoryID
        '
        Me.celldataRowTemplate10CategoryID.Initialize("CategoryID")
        '
        'celldataRowTemplate10SubCategoryID
        '
        Me.celldataRowTemplate10SubCategoryID.Initialize("SubCategoryID")
        '
        'celldataRowTemplate10Category
        '
        Me.celldataRowTemplate10Category.Initialize("Category")
        '
        'celldataRowTemplate10SubCategory
        '
        Me.celldataRowTemplate10SubCategory.Initialize("SubCategory")
        '
        'celldataRowTemplate10ListingID
        '
        Me.celldataRowTemplate10ListingID.Initialize("ListingID")
        '
        'celldataRowTemplate10Descr
        '
        Me.celldataRowTemplate10Descr.Initialize("Descr")
        '
        'celldataRowTemplate10PrimaryListing
        '
        Me.celldataRowTemplate10PrimaryListing.Initialize("PrimaryListing")
        '
        'celldataRowTemplate10PrintListing
        '
        Me.celldataRowTemplate10PrintListing.Initialize("PrintListing")
        '
        'celldataRowTemplate10WebListing
        '
        Me.celldataRowTemplate10WebListing.Initialize("WebListing")
        '
        'celldataRowTemplate10Active
        '
        Me.celldataRowTemplate10Active.Initialize("Active")
        '
        'GroupByRow6
        '
        Me.GroupByRow6.BackColor = System.Drawing.SystemColors.Control
        '
        'ColumnManagerRow6
        '
        Me.ColumnManagerRow6.Cells.Add(Me.cellColumnManagerRow13ProfileID)
        Me.ColumnManagerRow6.Cells.Add(Me.cellColumnManagerRow13CategoryID)
        Me.ColumnManagerRow6.Cells.Add(Me.cellColumnManagerRow13SubCategoryID)
        Me.ColumnManagerRow6.Cells.Add(Me.cellColumnManagerRow13Category)
        Me.ColumnManagerRow6.Cells.Add(Me.cellColumnManagerRow13SubCategory)
        Me.ColumnManagerRow6.Cells.Add(Me.cellColumnManagerRow13ListingID)
        Me.ColumnManagerRow6.Cells.Add(Me.cellColumnManagerRow13Descr)
        Me.ColumnManagerRow6.Cells.Add(Me.cellColumnManagerRow13PrimaryListing)
        Me.ColumnManagerRow6.Cells.Add(Me.cellColumnManagerRow13PrintListing)
        Me.ColumnManagerRow6.Cells.Add(Me.cellColumnManagerRow13WebListing)
        Me.ColumnManagerRow6.Cells.Add(Me.cellColumnManagerRow13Active)
        '
        'cellColumnManagerRow13ProfileID
        '
        Me.cellColumnManagerRow13ProfileID.Initialize("ProfileID")
        '
        'cellColumnManagerRow13CategoryID
        '
        Me.cellColumnManagerRow13CategoryID.Initialize("CategoryID")
        '
        'cellColumnManagerRow13SubCategoryID
        '
        Me.cellColumnManagerRow13SubCategoryID.Initialize("SubCategoryID")
        '
        'cellColumnManagerRow13Category
        '
        Me.cellColumnManagerRow13Category.Initialize("Category")
        '
        'cellColumnManagerRow13SubCategory
        '
        Me.cellColumnManagerRow13SubCategory.Initialize("SubCategory")
        '
        'cellColumnManagerRow13ListingID
        '
        Me.cellColumnManagerRow13ListingID.Initialize("ListingID")
        '
        'cellColumnManagerRow13Descr
        '
        Me.cellColumnManagerRow13Descr.Initialize("Descr")
        '
        'cellColumnManagerRow13PrimaryListing
        '
        Me.cellColumnManagerRow13PrimaryListing.Initialize("PrimaryListing")
        '
        'cellColumnManagerRow13PrintListing
        '
        Me.cellColumnManagerRow13PrintListing.Initialize("PrintListing")
        '
        'cellColumnManagerRow13WebListing
        '
        Me.cellColumnManagerRow13WebListing.Initialize("WebListing")
        '
        'cellColumnManagerRow13Active
        '
        Me.cellColumnManagerRow13Active.Initialize("Active")
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(3, 2)
        Me.Label40.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(118, 13)
        Me.Label40.TabIndex = 42
        Me.Label40.Text = "MEMBER'S LISTINGS:"
        '
        'pnlLeftSecondLine
        '
        Me.pnlLeftSecondLine.Controls.Add(Me.Label56)
        Me.pnlLeftSecondLine.Controls.Add(Me.chkCGIGoCast)
        Me.pnlLeftSecondLine.Location = New System.Drawing.Point(3, 20)
        Me.pnlLeftSecondLine.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlLeftSecondLine.Name = "pnlLeftSecondLine"
        Me.pnlLeftSecondLine.Size = New System.Drawing.Size(350, 16)
        Me.pnlLeftSecondLine.TabIndex = 42
        '
        'chkCGIGoCast
        '
        Me.chkCGIGoCast.AutoSize = True
        Me.chkCGIGoCast.Location = New System.Drawing.Point(198, 0)
        Me.chkCGIGoCast.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.chkCGIGoCast.Name = "chkCGIGoCast"
        Me.chkCGIGoCast.Size = New System.Drawing.Size(118, 13)
        Me.chkCGIGoCast.TabIndex = 1
        Me.chkCGIGoCast.Text = "Enable CGI GoCast"
        '
        'cmdExcelListings
        '
        Me.cmdExcelListings.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdExcelListings.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdExcelListings.Image = CType(resources.GetObject("cmdExcelListings.Image"), System.Drawing.Image)
        Me.cmdExcelListings.Location = New System.Drawing.Point(468, 18)
        Me.cmdExcelListings.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.cmdExcelListings.Name = "cmdExcelListings"
        Me.cmdExcelListings.Size = New System.Drawing.Size(18, 21)
        Me.cmdExcelListings.TabIndex = 41
        '
        'frmProfilesMainListings
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(489, 443)
        Me.Controls.Add(Me.pnlLeftSecondLine)
        Me.Controls.Add(Me.dgListings)
        Me.Controls.Add(Me.Label40)
        Me.Controls.Add(Me.cmdExcelListings)
        Me.Name = "frmProfilesMainListings"
        Me.Text = "Listings"
        CType(Me.DsListingsAndCategories1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgListings, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataRow6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlLeftSecondLine.ResumeLayout(False)
        Me.pnlLeftSecondLine.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents mnuListings As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuItem45 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem46 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem47 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem48 As System.Windows.Forms.MenuItem
    Friend WithEvents DsListingsAndCategories1 As Belbenix.dsListingsAndCategories
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents daListingsAndCategories As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlSelectCommand22 As System.Data.SqlClient.SqlCommand
    Friend WithEvents dgListings As Xceed.Grid.GridControl
    Friend WithEvents colProfileID As Xceed.Grid.DataBoundColumn
    Friend WithEvents colCategoryID As Xceed.Grid.DataBoundColumn
    Friend WithEvents colSubCategoryID As Xceed.Grid.DataBoundColumn
    Friend WithEvents colCategory As Xceed.Grid.DataBoundColumn
    Friend WithEvents colSubCategory As Xceed.Grid.DataBoundColumn
    Friend WithEvents colListingID As Xceed.Grid.DataBoundColumn
    Friend WithEvents colDescr As Xceed.Grid.DataBoundColumn
    Friend WithEvents colPrimaryListing As Xceed.Grid.DataBoundColumn
    Friend WithEvents colPrintListing As Xceed.Grid.DataBoundColumn
    Friend WithEvents colWebListing As Xceed.Grid.DataBoundColumn
    Friend WithEvents colActive As Xceed.Grid.DataBoundColumn
    Friend WithEvents DataRow6 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate10ProfileID As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate10CategoryID As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate10SubCategoryID As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate10Category As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate10SubCategory As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate10ListingID As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate10Descr As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate10PrimaryListing As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate10PrintListing As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate10WebListing As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate10Active As Xceed.Grid.DataCell
    Friend WithEvents GroupByRow6 As Xceed.Grid.GroupByRow
    Friend WithEvents ColumnManagerRow6 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow13ProfileID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow13CategoryID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow13SubCategoryID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow13Category As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow13SubCategory As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow13ListingID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow13Descr As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow13PrimaryListing As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow13PrintListing As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow13WebListing As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow13Active As Xceed.Grid.ColumnManagerCell
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents cmdExcelListings As System.Windows.Forms.Button
    Friend WithEvents pnlLeftSecondLine As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents chkCGIGoCast As System.Windows.Forms.CheckBox
End Class
