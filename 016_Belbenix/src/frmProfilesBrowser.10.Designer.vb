Partial Class frmProfilesBrowser
    Inherits WC_WindowsForm

    'REQUIRED BY THE WINDOWS FORM DESIGNER
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()


        dgProfileCriteria.Columns.Add(Column2)
        dgProfileCriteria.Columns.Add(Column3)
        dgProfileCriteria.Columns.Add(Column6)
        dgProfileCriteria.DataRowTemplate = DataRowTemplate1
        dgProfileCriteria.FixedHeaderRows.Add(ColumnManagerRow1)
        Me.dgProfileCriteria.Location = New System.Drawing.Point(16, 80)
        Me.dgProfileCriteria.Name = "dgProfileCriteria"
        Me.dgProfileCriteria.SelectionMode = System.Windows.Forms.SelectionMode.One
        Me.dgProfileCriteria.Size = New System.Drawing.Size(709, 119)
        Me.dgProfileCriteria.TabIndex = 20
        Me.dgProfileCriteria.TabStop = False
        Column1.CanBeSorted = False
        Column1.CellEditorManager = Me.ComboBoxEditor1
        Column1.ReadOnly = False
        Column1.SortDirection = Xceed.Grid.SortDirection.Ascending
        Column1.Title = "Profile Field"
        Column1.VisibleIndex = 0
        Column1.Width = 191
        Column1.Initialize("ProfileField", GetType(System.String))
        Me.ComboBoxEditor1.TemplateControl.AllowFreeText = False
        Me.ComboBoxEditor1.TemplateControl.BorderStyle = Xceed.Editors.EnhancedBorderStyle.None
        Me.ComboBoxEditor1.TemplateControl.ColumnWidthAdjustment = Xceed.Editors.ColumnWidthAdjustment.None
        Me.ComboBoxEditor1.TemplateControl.Controls.Add(Me.ComboBoxEditor1.TemplateControl.TextBoxArea)
        Me.ComboBoxEditor1.TemplateControl.DropDownControl.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxEditor1.TemplateControl.DropDownControl.TabIndex = 0
        Me.ComboBoxEditor1.TemplateControl.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxEditor1.TemplateControl.Location = New System.Drawing.Point(0, 0)
        Me.ComboBoxEditor1.TemplateControl.Name = ""
        Me.ComboBoxEditor1.TemplateControl.TabIndex = 0
        Me.ComboBoxEditor1.TemplateControl.TextPadding = New Xceed.Editors.Margins(2, 2, 0, 0)
        Column2.CanBeSorted = False
        Column2.CellEditorManager = Me.ComboBoxEditor2
        Column2.ReadOnly = False
        Column2.SortDirection = Xceed.Grid.SortDirection.Ascending
        Column2.VisibleIndex = 1
        Column2.Width = 135
        Column2.Initialize("Expression", GetType(System.String))
        Me.ComboBoxEditor2.TemplateControl.AllowFreeText = False
        Me.ComboBoxEditor2.TemplateControl.BorderStyle = Xceed.Editors.EnhancedBorderStyle.None
        Me.ComboBoxEditor2.TemplateControl.ColumnWidthAdjustment = Xceed.Editors.ColumnWidthAdjustment.None
        Me.ComboBoxEditor2.TemplateControl.Controls.Add(Me.ComboBoxEditor2.TemplateControl.TextBoxArea)
        Me.ComboBoxEditor2.TemplateControl.DropDownControl.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxEditor2.TemplateControl.DropDownControl.TabIndex = 0
        Me.ComboBoxEditor2.TemplateControl.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxEditor2.TemplateControl.Location = New System.Drawing.Point(0, 0)
        Me.ComboBoxEditor2.TemplateControl.Name = ""
        Me.ComboBoxEditor2.TemplateControl.TabIndex = 0
        Me.ComboBoxEditor2.TemplateControl.TextPadding = New Xceed.Editors.Margins(2, 2, 0, 0)
        Column3.CanBeSorted = False
        Column3.ReadOnly = False
        Column3.SortDirection = Xceed.Grid.SortDirection.Ascending
        Column3.Title = "Value"
        Column3.VisibleIndex = 2
        Column3.Width = 233
        Column3.Initialize("Value", GetType(System.String))
        Column6.CanBeSorted = False
        Column6.CellEditorManager = Me.ComboBoxEditor3
        Column6.SortDirection = Xceed.Grid.SortDirection.Ascending
        Column6.Title = "And/Or"
        Column6.VisibleIndex = 3
        Column6.Initialize("AndOr", GetType(System.String))
        Me.ComboBoxEditor3.TemplateControl.AllowFreeText = False
        Me.ComboBoxEditor3.TemplateControl.BorderStyle = Xceed.Editors.EnhancedBorderStyle.None
        Me.ComboBoxEditor3.TemplateControl.ColumnWidthAdjustment = Xceed.Editors.ColumnWidthAdjustment.None
        Me.ComboBoxEditor3.TemplateControl.Controls.Add(Me.ComboBoxEditor3.TemplateControl.TextBoxArea)
        Me.ComboBoxEditor3.TemplateControl.DropDownControl.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxEditor3.TemplateControl.DropDownControl.TabIndex = 0
        Me.ComboBoxEditor3.TemplateControl.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxEditor3.TemplateControl.Location = New System.Drawing.Point(0, 0)
        Me.ComboBoxEditor3.TemplateControl.MaxDropDownItems = 2
        Me.ComboBoxEditor3.TemplateControl.Name = ""
        Me.ComboBoxEditor3.TemplateControl.TabIndex = 0
        Me.ComboBoxEditor3.TemplateControl.TextPadding = New Xceed.Editors.Margins(2, 2, 0, 0)
        DataRowTemplate1.Cells.Add(celldataRowTemplate1Column1)
        DataRowTemplate1.Cells.Add(celldataRowTemplate1Column2)
        DataRowTemplate1.Cells.Add(celldataRowTemplate1Column3)
        DataRowTemplate1.Cells.Add(celldataRowTemplate1Column6)
        celldataRowTemplate1Column1.Initialize("ProfileField")
        celldataRowTemplate1Column2.Initialize("Expression")
        celldataRowTemplate1Column3.Initialize("Value")
        celldataRowTemplate1Column6.Initialize("AndOr")
        ColumnManagerRow1.Cells.Add(cellColumnManagerRow1Column1)
        ColumnManagerRow1.Cells.Add(cellColumnManagerRow1Column2)
        ColumnManagerRow1.Cells.Add(cellColumnManagerRow1Column3)
        ColumnManagerRow1.Cells.Add(cellColumnManagerRow1Column6)
        cellColumnManagerRow1Column1.Initialize("ProfileField")
        cellColumnManagerRow1Column2.Initialize("Expression")
        cellColumnManagerRow1Column3.Initialize("Value")
        cellColumnManagerRow1Column6.Initialize("AndOr")
        Me.ddOperator.CausesValidation = False
        Me.ddOperator.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddOperator.FormattingEnabled = True
        Me.ddOperator.Items.AddRange(New Object() {"Starts With", "Contains", "Does Not Contain", "Equals", "Greater Than Or Equal", "Less Than Or Equal", "Not Equal To"})
        Me.ddOperator.Location = New System.Drawing.Point(214, 27)
        Me.ddOperator.Name = "ddOperator"
        Me.ddOperator.Size = New System.Drawing.Size(168, 22)
        Me.ddOperator.TabIndex = 1
        Me.txtSearch.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSearch.CausesValidation = False
        Me.txtSearch.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSearch.Location = New System.Drawing.Point(390, 27)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(335, 22)
        Me.txtSearch.TabIndex = 2
        Me.Label2.AutoSize = True
        Me.Label2.CausesValidation = False
        Me.Label2.Location = New System.Drawing.Point(16, 6)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(134, 14)
        Me.Label2.TabIndex = 19
        Me.Label2.Text = "Find Profiles Where:"
        Me.ddProfileFields.CausesValidation = False
        Me.ddProfileFields.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddProfileFields.DropDownWidth = 400
        Me.ddProfileFields.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ddProfileFields.Items.AddRange(New Object() {"Sort Name", "Organization Name", "First Name", "Last Name", "Report Name", "City", "State/Prov", "Member", "Prospect", "Inactive", "Organization Indicator", "Address1", "Address2", "Zip", "DBA", "County", "Country", "Work Phone", "Home Phone", "Assigned To", "Sold By", "Email", "Website", "Employees FT", "Employees PT", "ProfileID", "Profile Status", "Date Changed", "Member Since", "Member Source", "Membership Level", "Personal Title", "Next Contact Date", "Customers", "Preferred Method Of Contact"})
        Me.ddProfileFields.Location = New System.Drawing.Point(16, 27)
        Me.ddProfileFields.MaxDropDownItems = 20
        Me.ddProfileFields.Name = "ddProfileFields"
        Me.ddProfileFields.Size = New System.Drawing.Size(192, 22)
        Me.ddProfileFields.TabIndex = 0
        Me.rdoTrue.Checked = True
        Me.rdoTrue.Location = New System.Drawing.Point(392, 24)
        Me.rdoTrue.Name = "rdoTrue"
        Me.rdoTrue.Size = New System.Drawing.Size(56, 24)
        Me.rdoTrue.TabIndex = 4
        Me.rdoTrue.TabStop = True
        Me.rdoTrue.Text = "True"
        Me.rdoTrue.Visible = False
        Me.rdoFalse.Location = New System.Drawing.Point(454, 24)
        Me.rdoFalse.Name = "rdoFalse"
        Me.rdoFalse.Size = New System.Drawing.Size(76, 24)
        Me.rdoFalse.TabIndex = 5
        Me.rdoFalse.Text = "False"
        Me.rdoFalse.Visible = False
        Me.TabPage2.Controls.Add(Me.grpAffCodeSelection)
        Me.TabPage2.Location = New System.Drawing.Point(4, 40)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(738, 210)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Affiliation Code Info"
        Me.TabPage2.ToolTipText = "Add Affiliation Codes to Search"
        Me.TabPage2.UseVisualStyleBackColor = True
        Me.TabPage2.Visible = False
        Me.grpAffCodeSelection.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpAffCodeSelection.AutoSize = True
        Me.grpAffCodeSelection.Controls.Add(Me.Label16)
        Me.grpAffCodeSelection.Controls.Add(Me.Label15)
        Me.grpAffCodeSelection.Controls.Add(Me.chkAffCodeExcludeOr)
        Me.grpAffCodeSelection.Controls.Add(Me.chkAffCodExcludeAnd)
        Me.grpAffCodeSelection.Controls.Add(Me.chkAffCodeIncludeOr)
        Me.grpAffCodeSelection.Controls.Add(Me.chkAffCodeIncludeAnd)
        Me.grpAffCodeSelection.Controls.Add(Me.chkCommitteeOnly)
        Me.grpAffCodeSelection.Controls.Add(Me.chkActiveCommitteeOnly)
        Me.grpAffCodeSelection.Controls.Add(Me.cmdAddAffCode)
        Me.grpAffCodeSelection.Controls.Add(Me.rdoIncludeAffCode)
        Me.grpAffCodeSelection.Controls.Add(Me.rdoExcludeAffCode)
        Me.grpAffCodeSelection.Controls.Add(Me.lstIncludeAffCode)
        Me.grpAffCodeSelection.Controls.Add(Me.lstExcludeAffCode)
        Me.grpAffCodeSelection.Controls.Add(Me.ddAffCodes)
        Me.grpAffCodeSelection.Controls.Add(Me.lblExcludedAffCodes)
        Me.grpAffCodeSelection.Controls.Add(Me.lblIncludeAffCodes)
        Me.grpAffCodeSelection.Location = New System.Drawing.Point(8, 8)
        Me.grpAffCodeSelection.Name = "grpAffCodeSelection"
        Me.grpAffCodeSelection.Size = New System.Drawing.Size(695, 197)
        Me.grpAffCodeSelection.TabIndex = 16
        Me.grpAffCodeSelection.TabStop = False
        Me.grpAffCodeSelection.Text = "Affiliation Codes:"
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(648, 61)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(24, 14)
        Me.Label16.TabIndex = 23
        Me.Label16.Text = "of:"
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(238, 61)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(24, 14)
        Me.Label15.TabIndex = 22
        Me.Label15.Text = "of:"
        Me.chkAffCodeExcludeOr.AutoSize = True
        Me.chkAffCodeExcludeOr.Location = New System.Drawing.Point(593, 61)
        Me.chkAffCodeExcludeOr.Name = "chkAffCodeExcludeOr"
        Me.chkAffCodeExcludeOr.Size = New System.Drawing.Size(49, 17)
        Me.chkAffCodeExcludeOr.TabIndex = 21
        Me.chkAffCodeExcludeOr.Text = "ONE"
        Me.chkAffCodeExcludeOr.UseVisualStyleBackColor = True
        Me.chkAffCodExcludeAnd.AutoSize = True
        Me.chkAffCodExcludeAnd.Checked = True
        Me.chkAffCodExcludeAnd.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAffCodExcludeAnd.Location = New System.Drawing.Point(539, 61)
        Me.chkAffCodExcludeAnd.Name = "chkAffCodExcludeAnd"
        Me.chkAffCodExcludeAnd.Size = New System.Drawing.Size(45, 17)
        Me.chkAffCodExcludeAnd.TabIndex = 20
        Me.chkAffCodExcludeAnd.Text = "ALL"
        Me.chkAffCodExcludeAnd.UseVisualStyleBackColor = True
        Me.chkAffCodeIncludeOr.AutoSize = True
        Me.chkAffCodeIncludeOr.Location = New System.Drawing.Point(183, 61)
        Me.chkAffCodeIncludeOr.Name = "chkAffCodeIncludeOr"
        Me.chkAffCodeIncludeOr.Size = New System.Drawing.Size(49, 17)
        Me.chkAffCodeIncludeOr.TabIndex = 19
        Me.chkAffCodeIncludeOr.Text = "ONE"
        Me.chkAffCodeIncludeOr.UseVisualStyleBackColor = True
        Me.chkAffCodeIncludeAnd.AutoSize = True
        Me.chkAffCodeIncludeAnd.Checked = True
        Me.chkAffCodeIncludeAnd.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAffCodeIncludeAnd.Location = New System.Drawing.Point(136, 61)
        Me.chkAffCodeIncludeAnd.Name = "chkAffCodeIncludeAnd"
        Me.chkAffCodeIncludeAnd.Size = New System.Drawing.Size(45, 17)
        Me.chkAffCodeIncludeAnd.TabIndex = 18
        Me.chkAffCodeIncludeAnd.Text = "ALL"
        Me.chkAffCodeIncludeAnd.UseVisualStyleBackColor = True
        Me.chkCommitteeOnly.AutoSize = True
        Me.chkCommitteeOnly.Location = New System.Drawing.Point(464, 14)
        Me.chkCommitteeOnly.Name = "chkCommitteeOnly"
        Me.chkCommitteeOnly.Size = New System.Drawing.Size(149, 17)
        Me.chkCommitteeOnly.TabIndex = 17
        Me.chkCommitteeOnly.Text = "Committee Affiliations Only"
        Me.chkActiveCommitteeOnly.AutoSize = True
        Me.chkActiveCommitteeOnly.Enabled = False
        Me.chkActiveCommitteeOnly.Location = New System.Drawing.Point(464, 38)
        Me.chkActiveCommitteeOnly.Name = "chkActiveCommitteeOnly"
        Me.chkActiveCommitteeOnly.Size = New System.Drawing.Size(178, 17)
        Me.chkActiveCommitteeOnly.TabIndex = 16
        Me.chkActiveCommitteeOnly.Text = "Active Committee Members Only"
        Me.chkActiveCommitteeOnly.Visible = False
        Me.cmdAddAffCode.Location = New System.Drawing.Point(308, 15)
        Me.cmdAddAffCode.Name = "cmdAddAffCode"
        Me.cmdAddAffCode.Size = New System.Drawing.Size(56, 23)
        Me.cmdAddAffCode.TabIndex = 1
        Me.cmdAddAffCode.Text = ">>"
        Me.rdoIncludeAffCode.AutoSize = True
        Me.rdoIncludeAffCode.Checked = True
        Me.rdoIncludeAffCode.Location = New System.Drawing.Point(8, 39)
        Me.rdoIncludeAffCode.Name = "rdoIncludeAffCode"
        Me.rdoIncludeAffCode.Size = New System.Drawing.Size(60, 17)
        Me.rdoIncludeAffCode.TabIndex = 11
        Me.rdoIncludeAffCode.TabStop = True
        Me.rdoIncludeAffCode.Text = "Include"
        Me.rdoExcludeAffCode.AutoSize = True
        Me.rdoExcludeAffCode.Location = New System.Drawing.Point(78, 39)
        Me.rdoExcludeAffCode.Name = "rdoExcludeAffCode"
        Me.rdoExcludeAffCode.Size = New System.Drawing.Size(63, 17)
        Me.rdoExcludeAffCode.TabIndex = 12
        Me.rdoExcludeAffCode.Text = "Exclude"
        Me.lstIncludeAffCode.FormattingEnabled = True
        Me.lstIncludeAffCode.ItemHeight = 14
        Me.lstIncludeAffCode.Location = New System.Drawing.Point(11, 83)
        Me.lstIncludeAffCode.Name = "lstIncludeAffCode"
        Me.lstIncludeAffCode.Size = New System.Drawing.Size(290, 88)
        Me.lstIncludeAffCode.TabIndex = 2
        Me.lstExcludeAffCode.FormattingEnabled = True
        Me.lstExcludeAffCode.ItemHeight = 14
        Me.lstExcludeAffCode.Location = New System.Drawing.Point(387, 83)
        Me.lstExcludeAffCode.Name = "lstExcludeAffCode"
        Me.lstExcludeAffCode.Size = New System.Drawing.Size(290, 88)
        Me.lstExcludeAffCode.TabIndex = 3
        Me.ddAffCodes.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ddAffCodes.FormattingEnabled = True
        Me.ddAffCodes.Location = New System.Drawing.Point(8, 16)
        Me.ddAffCodes.Name = "ddAffCodes"
        Me.ddAffCodes.Size = New System.Drawing.Size(293, 22)
        Me.ddAffCodes.TabIndex = 0
        Me.lblExcludedAffCodes.AutoSize = True
        Me.lblExcludedAffCodes.Location = New System.Drawing.Point(384, 64)
        Me.lblExcludedAffCodes.Name = "lblExcludedAffCodes"
        Me.lblExcludedAffCodes.Size = New System.Drawing.Size(153, 14)
        Me.lblExcludedAffCodes.TabIndex = 15
        Me.lblExcludedAffCodes.Text = "Profiles must NOT have"
        Me.lblIncludeAffCodes.Location = New System.Drawing.Point(8, 64)
        Me.lblIncludeAffCodes.Name = "lblIncludeAffCodes"
        Me.lblIncludeAffCodes.Size = New System.Drawing.Size(133, 16)
        Me.lblIncludeAffCodes.TabIndex = 14
        Me.lblIncludeAffCodes.Text = "Profiles must have "
        Me.TabPage3.Controls.Add(Me.GroupBox1)
        Me.TabPage3.Location = New System.Drawing.Point(4, 50)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(738, 200)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Category Info"
        Me.TabPage3.UseVisualStyleBackColor = True
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.AutoSize = True
        Me.GroupBox1.Controls.Add(Me.cmdAddCatCode)
        Me.GroupBox1.Controls.Add(Me.rdoIncludeCatCode)
        Me.GroupBox1.Controls.Add(Me.rdoExcludeCatCode)
        Me.GroupBox1.Controls.Add(Me.lstIncludeCatCode)
        Me.GroupBox1.Controls.Add(Me.lstExcludeCatCode)
        Me.GroupBox1.Controls.Add(Me.ddCatCodes)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(723, 208)
        Me.GroupBox1.TabIndex = 17
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Category Codes:"
        Me.cmdAddCatCode.AutoSize = True
        Me.cmdAddCatCode.Location = New System.Drawing.Point(565, 23)
        Me.cmdAddCatCode.Name = "cmdAddCatCode"
        Me.cmdAddCatCode.Size = New System.Drawing.Size(56, 28)
        Me.cmdAddCatCode.TabIndex = 1
        Me.cmdAddCatCode.Text = ">>"
        Me.rdoIncludeCatCode.AutoSize = True
        Me.rdoIncludeCatCode.Checked = True
        Me.rdoIncludeCatCode.Location = New System.Drawing.Point(387, 26)
        Me.rdoIncludeCatCode.Name = "rdoIncludeCatCode"
        Me.rdoIncludeCatCode.Size = New System.Drawing.Size(81, 22)
        Me.rdoIncludeCatCode.TabIndex = 11
        Me.rdoIncludeCatCode.TabStop = True
        Me.rdoIncludeCatCode.Text = "Include"
        Me.rdoExcludeCatCode.AutoSize = True
        Me.rdoExcludeCatCode.Location = New System.Drawing.Point(474, 26)
        Me.rdoExcludeCatCode.Name = "rdoExcludeCatCode"
        Me.rdoExcludeCatCode.Size = New System.Drawing.Size(85, 22)
        Me.rdoExcludeCatCode.TabIndex = 12
        Me.rdoExcludeCatCode.Text = "Exclude"
        Me.lstIncludeCatCode.FormattingEnabled = True
        Me.lstIncludeCatCode.ItemHeight = 18
        Me.lstIncludeCatCode.Location = New System.Drawing.Point(6, 87)
        Me.lstIncludeCatCode.Name = "lstIncludeCatCode"
        Me.lstIncludeCatCode.Size = New System.Drawing.Size(330, 94)
        Me.lstIncludeCatCode.TabIndex = 2
        Me.lstExcludeCatCode.FormattingEnabled = True
        Me.lstExcludeCatCode.ItemHeight = 18
        Me.lstExcludeCatCode.Location = New System.Drawing.Point(387, 89)
        Me.lstExcludeCatCode.Name = "lstExcludeCatCode"
        Me.lstExcludeCatCode.Size = New System.Drawing.Size(330, 94)
        Me.lstExcludeCatCode.TabIndex = 3
        Me.ddCatCodes.DataSource = Me.DsCategoryAndSubCategory1
        Me.ddCatCodes.DisplayMember = "ListingCategory.Category"
        Me.ddCatCodes.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ddCatCodes.FormattingEnabled = True
        Me.ddCatCodes.Location = New System.Drawing.Point(6, 25)
        Me.ddCatCodes.Name = "ddCatCodes"
        Me.ddCatCodes.Size = New System.Drawing.Size(330, 26)
        Me.ddCatCodes.TabIndex = 0
        Me.ddCatCodes.ValueMember = "ListingCategory.CategoryID"
        Me.DsCategoryAndSubCategory1.DataSetName = "dsCategoryAndSubCategory"
        Me.DsCategoryAndSubCategory1.EnforceConstraints = False
        Me.DsCategoryAndSubCategory1.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DsCategoryAndSubCategory1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(384, 66)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(199, 18)
        Me.Label3.TabIndex = 15
        Me.Label3.Text = "Category Codes Excluded"
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(3, 66)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(195, 18)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "Category Codes Included"
        Me.TabPage4.Controls.Add(Me.GroupBox2)
        Me.TabPage4.Location = New System.Drawing.Point(4, 50)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(738, 200)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Sub-Category Info"
        Me.TabPage4.UseVisualStyleBackColor = True
        Me.GroupBox2.AutoSize = True
        Me.GroupBox2.Controls.Add(Me.rdoAddSubCatCode)
        Me.GroupBox2.Controls.Add(Me.rdoIncludeSubCatCode)
        Me.GroupBox2.Controls.Add(Me.rdoExcludeSubCatCode)
        Me.GroupBox2.Controls.Add(Me.lstIncludeSubCatCode)
        Me.GroupBox2.Controls.Add(Me.lstExcludeSubCatCode)
        Me.GroupBox2.Controls.Add(Me.ddSubCatCodes)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(723, 208)
        Me.GroupBox2.TabIndex = 18
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Sub-Category Codes:"
        Me.rdoAddSubCatCode.AutoSize = True
        Me.rdoAddSubCatCode.Location = New System.Drawing.Point(565, 23)
        Me.rdoAddSubCatCode.Name = "rdoAddSubCatCode"
        Me.rdoAddSubCatCode.Size = New System.Drawing.Size(56, 28)
        Me.rdoAddSubCatCode.TabIndex = 1
        Me.rdoAddSubCatCode.Text = ">>"
        Me.rdoIncludeSubCatCode.AutoSize = True
        Me.rdoIncludeSubCatCode.Checked = True
        Me.rdoIncludeSubCatCode.Location = New System.Drawing.Point(387, 25)
        Me.rdoIncludeSubCatCode.Name = "rdoIncludeSubCatCode"
        Me.rdoIncludeSubCatCode.Size = New System.Drawing.Size(81, 22)
        Me.rdoIncludeSubCatCode.TabIndex = 11
        Me.rdoIncludeSubCatCode.TabStop = True
        Me.rdoIncludeSubCatCode.Text = "Include"
        Me.rdoExcludeSubCatCode.AutoSize = True
        Me.rdoExcludeSubCatCode.Location = New System.Drawing.Point(474, 25)
        Me.rdoExcludeSubCatCode.Name = "rdoExcludeSubCatCode"
        Me.rdoExcludeSubCatCode.Size = New System.Drawing.Size(85, 22)
        Me.rdoExcludeSubCatCode.TabIndex = 12
        Me.rdoExcludeSubCatCode.Text = "Exclude"
        Me.lstIncludeSubCatCode.FormattingEnabled = True
        Me.lstIncludeSubCatCode.ItemHeight = 18
        Me.lstIncludeSubCatCode.Location = New System.Drawing.Point(6, 88)
        Me.lstIncludeSubCatCode.Name = "lstIncludeSubCatCode"
        Me.lstIncludeSubCatCode.Size = New System.Drawing.Size(330, 94)
        Me.lstIncludeSubCatCode.TabIndex = 2
        Me.lstExcludeSubCatCode.FormattingEnabled = True
        Me.lstExcludeSubCatCode.ItemHeight = 18
        Me.lstExcludeSubCatCode.Location = New System.Drawing.Point(387, 89)
        Me.lstExcludeSubCatCode.Name = "lstExcludeSubCatCode"
        Me.lstExcludeSubCatCode.Size = New System.Drawing.Size(330, 94)
        Me.lstExcludeSubCatCode.TabIndex = 3
        Me.ddSubCatCodes.DataSource = Me.DsCategoryAndSubCategory1
        Me.ddSubCatCodes.DisplayMember = "ListingSubCategory.SubCategory"
        Me.ddSubCatCodes.FormattingEnabled = True
        Me.ddSubCatCodes.Location = New System.Drawing.Point(6, 25)
        Me.ddSubCatCodes.Name = "ddSubCatCodes"
        Me.ddSubCatCodes.Size = New System.Drawing.Size(330, 26)
        Me.ddSubCatCodes.TabIndex = 0
        Me.ddSubCatCodes.ValueMember = "ListingSubCategory.SubCategoryID"
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(386, 69)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(234, 18)
        Me.Label5.TabIndex = 15
        Me.Label5.Text = "Sub-Category Codes Excluded"
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(3, 67)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(230, 18)
        Me.Label6.TabIndex = 14
        Me.Label6.Text = "Sub-Category Codes Included"
        Me.TabPage5.Controls.Add(Me.chkARB)
        Me.TabPage5.Controls.Add(Me.chkInactiveBilling)
        Me.TabPage5.Controls.Add(Me.Label13)
        Me.TabPage5.Controls.Add(Me.Label14)
        Me.TabPage5.Controls.Add(Me.ddAmtPerCycleOperator2)
        Me.TabPage5.Controls.Add(Me.txtAmountPerCycle2)
        Me.TabPage5.Controls.Add(Me.ddYearlyAmtOperator2)
        Me.TabPage5.Controls.Add(Me.txtYearlyAmount2)
        Me.TabPage5.Controls.Add(Me.Label11)
        Me.TabPage5.Controls.Add(Me.Label12)
        Me.TabPage5.Controls.Add(Me.ddYearlyAmtOperator)
        Me.TabPage5.Controls.Add(Me.ddAmtPerCycleOperator)
        Me.TabPage5.Controls.Add(Me.txtAmountPerCycle)
        Me.TabPage5.Controls.Add(Me.txtYearlyAmount)
        Me.TabPage5.Controls.Add(Me.ddAnchorMonth)
        Me.TabPage5.Controls.Add(Me.Label23)
        Me.TabPage5.Controls.Add(Me.Label21)
        Me.TabPage5.Controls.Add(Me.ddBillingCycle)
        Me.TabPage5.Controls.Add(Me.Label20)
        Me.TabPage5.Controls.Add(Me.ddRevenueItem)
        Me.TabPage5.Controls.Add(Me.ddAnchorDay)
        Me.TabPage5.Controls.Add(Me.Label9)
        Me.TabPage5.Controls.Add(Me.ddSoldBy)
        Me.TabPage5.Controls.Add(Me.Label7)
        Me.TabPage5.Location = New System.Drawing.Point(4, 42)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(738, 208)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Billing Info"
        Me.TabPage5.UseVisualStyleBackColor = True
        Me.chkInactiveBilling.AutoSize = True
        Me.chkInactiveBilling.Location = New System.Drawing.Point(16, 172)
        Me.chkInactiveBilling.Name = "chkInactiveBilling"
        Me.chkInactiveBilling.Size = New System.Drawing.Size(173, 18)
        Me.chkInactiveBilling.TabIndex = 151
        Me.chkInactiveBilling.Text = "Include Inactive Billings"
        Me.chkInactiveBilling.UseVisualStyleBackColor = True
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(16, 144)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(97, 14)
        Me.Label13.TabIndex = 150
        Me.Label13.Text = "Yearly Amount"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(16, 112)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(117, 14)
        Me.Label14.TabIndex = 149
        Me.Label14.Text = "Amount Per Cycle"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ddAmtPerCycleOperator2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddAmtPerCycleOperator2.FormattingEnabled = True
        Me.ddAmtPerCycleOperator2.Items.AddRange(New Object() {"<=", "<", ">=", ">", "=", "<>"})
        Me.ddAmtPerCycleOperator2.Location = New System.Drawing.Point(408, 112)
        Me.ddAmtPerCycleOperator2.Name = "ddAmtPerCycleOperator2"
        Me.ddAmtPerCycleOperator2.Size = New System.Drawing.Size(72, 22)
        Me.ddAmtPerCycleOperator2.TabIndex = 7
        Me.txtAmountPerCycle2.Location = New System.Drawing.Point(488, 112)
        Me.txtAmountPerCycle2.Name = "txtAmountPerCycle2"
        Me.txtAmountPerCycle2.Size = New System.Drawing.Size(120, 22)
        Me.txtAmountPerCycle2.TabIndex = 8
        Me.txtAmountPerCycle2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ddYearlyAmtOperator2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddYearlyAmtOperator2.FormattingEnabled = True
        Me.ddYearlyAmtOperator2.Items.AddRange(New Object() {"<=", "<", ">=", ">", "=", "<>"})
        Me.ddYearlyAmtOperator2.Location = New System.Drawing.Point(408, 144)
        Me.ddYearlyAmtOperator2.Name = "ddYearlyAmtOperator2"
        Me.ddYearlyAmtOperator2.Size = New System.Drawing.Size(72, 22)
        Me.ddYearlyAmtOperator2.TabIndex = 11
        Me.txtYearlyAmount2.Location = New System.Drawing.Point(488, 144)
        Me.txtYearlyAmount2.Name = "txtYearlyAmount2"
        Me.txtYearlyAmount2.Size = New System.Drawing.Size(120, 22)
        Me.txtYearlyAmount2.TabIndex = 12
        Me.txtYearlyAmount2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(357, 144)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(33, 14)
        Me.Label11.TabIndex = 144
        Me.Label11.Text = "AND"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(357, 112)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(33, 14)
        Me.Label12.TabIndex = 143
        Me.Label12.Text = "AND"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ddYearlyAmtOperator.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddYearlyAmtOperator.FormattingEnabled = True
        Me.ddYearlyAmtOperator.Items.AddRange(New Object() {">=", ">", "<=", "<", "=", "<>"})
        Me.ddYearlyAmtOperator.Location = New System.Drawing.Point(147, 144)
        Me.ddYearlyAmtOperator.Name = "ddYearlyAmtOperator"
        Me.ddYearlyAmtOperator.Size = New System.Drawing.Size(72, 22)
        Me.ddYearlyAmtOperator.TabIndex = 9
        Me.ddAmtPerCycleOperator.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddAmtPerCycleOperator.FormattingEnabled = True
        Me.ddAmtPerCycleOperator.Items.AddRange(New Object() {">=", ">", "<=", "<", "=", "<>"})
        Me.ddAmtPerCycleOperator.Location = New System.Drawing.Point(147, 112)
        Me.ddAmtPerCycleOperator.Name = "ddAmtPerCycleOperator"
        Me.ddAmtPerCycleOperator.Size = New System.Drawing.Size(72, 22)
        Me.ddAmtPerCycleOperator.TabIndex = 5
        Me.txtAmountPerCycle.Location = New System.Drawing.Point(227, 112)
        Me.txtAmountPerCycle.Name = "txtAmountPerCycle"
        Me.txtAmountPerCycle.Size = New System.Drawing.Size(120, 22)
        Me.txtAmountPerCycle.TabIndex = 6
        Me.txtAmountPerCycle.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtYearlyAmount.Location = New System.Drawing.Point(227, 144)
        Me.txtYearlyAmount.Name = "txtYearlyAmount"
        Me.txtYearlyAmount.Size = New System.Drawing.Size(120, 22)
        Me.txtYearlyAmount.TabIndex = 10
        Me.txtYearlyAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ddAnchorMonth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddAnchorMonth.FormattingEnabled = True
        Me.ddAnchorMonth.Items.AddRange(New Object() {"", "1  - January", "2  - February", "3  - March", "4  - April", "5  - May", "6  - June", "7  - July", "8  - August", "9  - September", "10 - October", "11 - November", "12 - December"})
        Me.ddAnchorMonth.Location = New System.Drawing.Point(16, 32)
        Me.ddAnchorMonth.Name = "ddAnchorMonth"
        Me.ddAnchorMonth.Size = New System.Drawing.Size(136, 22)
        Me.ddAnchorMonth.TabIndex = 0
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(288, 12)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(80, 14)
        Me.Label23.TabIndex = 107
        Me.Label23.Text = "Billing Cycle"
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(16, 12)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(133, 14)
        Me.Label21.TabIndex = 109
        Me.Label21.Text = "Billing Anchor Month"
        Me.ddBillingCycle.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddBillingCycle.FormattingEnabled = True
        Me.ddBillingCycle.Items.AddRange(New Object() {"", "Every 12 Months", "Every 6 Months", "Every 3 Months", "Every Month"})
        Me.ddBillingCycle.Location = New System.Drawing.Point(288, 32)
        Me.ddBillingCycle.Name = "ddBillingCycle"
        Me.ddBillingCycle.Size = New System.Drawing.Size(168, 22)
        Me.ddBillingCycle.TabIndex = 2
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(16, 60)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(95, 14)
        Me.Label20.TabIndex = 106
        Me.Label20.Text = "Revenue Item"
        Me.ddRevenueItem.DataSource = Me.DsRevenueItemPickList1
        Me.ddRevenueItem.DisplayMember = "RevenueItems.ItemName"
        Me.ddRevenueItem.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddRevenueItem.FormattingEnabled = True
        Me.ddRevenueItem.Location = New System.Drawing.Point(16, 80)
        Me.ddRevenueItem.Name = "ddRevenueItem"
        Me.ddRevenueItem.Size = New System.Drawing.Size(440, 22)
        Me.ddRevenueItem.TabIndex = 3
        Me.ddRevenueItem.ValueMember = "RevenueItems.ItemNum"
        Me.DsRevenueItemPickList1.DataSetName = "dsRevenueItemPickList"
        Me.DsRevenueItemPickList1.EnforceConstraints = False
        Me.DsRevenueItemPickList1.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DsRevenueItemPickList1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        Me.ddAnchorDay.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddAnchorDay.FormattingEnabled = True
        Me.ddAnchorDay.Items.AddRange(New Object() {"", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31"})
        Me.ddAnchorDay.Location = New System.Drawing.Point(160, 32)
        Me.ddAnchorDay.Name = "ddAnchorDay"
        Me.ddAnchorDay.Size = New System.Drawing.Size(112, 22)
        Me.ddAnchorDay.TabIndex = 1
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(160, 12)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(118, 14)
        Me.Label9.TabIndex = 113
        Me.Label9.Text = "Billing Anchor Day"
        Me.ddSoldBy.DataSource = Me.DsUserPickList1
        Me.ddSoldBy.DisplayMember = "Users.UserName"
        Me.ddSoldBy.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddSoldBy.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ddSoldBy.FormattingEnabled = True
        Me.ddSoldBy.ItemHeight = 14
        Me.ddSoldBy.Location = New System.Drawing.Point(464, 80)
        Me.ddSoldBy.Name = "ddSoldBy"
        Me.ddSoldBy.Size = New System.Drawing.Size(144, 22)
        Me.ddSoldBy.TabIndex = 4
        Me.ddSoldBy.ValueMember = "Users.UserNum"
        Me.DsUserPickList1.DataSetName = "dsUserPickList"
        Me.DsUserPickList1.EnforceConstraints = False
        Me.DsUserPickList1.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DsUserPickList1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(464, 60)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(53, 14)
        Me.Label7.TabIndex = 111
        Me.Label7.Text = "Sold By"
        Me.TabPage8.Controls.Add(Me.GroupBox3)
        Me.TabPage8.Location = New System.Drawing.Point(4, 40)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Size = New System.Drawing.Size(738, 210)
        Me.TabPage8.TabIndex = 7
        Me.TabPage8.Text = "Member Activity"
        Me.TabPage8.UseVisualStyleBackColor = True
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.AutoSize = True
        Me.GroupBox3.Controls.Add(Me.Label27)
        Me.GroupBox3.Controls.Add(Me.Label26)
        Me.GroupBox3.Controls.Add(Me.Label25)
        Me.GroupBox3.Controls.Add(Me.Label24)
        Me.GroupBox3.Controls.Add(Me.dteMemberActivityEndDate)
        Me.GroupBox3.Controls.Add(Me.dteMemberActivityStartDate)
        Me.GroupBox3.Controls.Add(Me.Label17)
        Me.GroupBox3.Controls.Add(Me.Label18)
        Me.GroupBox3.Controls.Add(Me.chkMemberActivityExcludeOr)
        Me.GroupBox3.Controls.Add(Me.chkMemberActivityExcludeAnd)
        Me.GroupBox3.Controls.Add(Me.chkMemberActivityIncludeOr)
        Me.GroupBox3.Controls.Add(Me.chkMemberActivityIncludeAnd)
        Me.GroupBox3.Controls.Add(Me.cmdAddMemberActivity)
        Me.GroupBox3.Controls.Add(Me.rdoIncludeMemberActivity)
        Me.GroupBox3.Controls.Add(Me.rdoExcludeMemberActivity)
        Me.GroupBox3.Controls.Add(Me.lstIncludeMemberActivity)
        Me.GroupBox3.Controls.Add(Me.lstExcludeMemberActivity)
        Me.GroupBox3.Controls.Add(Me.ddMemberActivity)
        Me.GroupBox3.Controls.Add(Me.Label19)
        Me.GroupBox3.Controls.Add(Me.Label22)
        Me.GroupBox3.Location = New System.Drawing.Point(10, 6)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(702, 204)
        Me.GroupBox3.TabIndex = 1
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Member Activity"
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(554, 11)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(65, 14)
        Me.Label27.TabIndex = 43
        Me.Label27.Text = "End Date"
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(382, 11)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(72, 14)
        Me.Label26.TabIndex = 42
        Me.Label26.Text = "Start Date"
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(6, 11)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(85, 14)
        Me.Label25.TabIndex = 41
        Me.Label25.Text = "Activity Type"
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(524, 36)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(22, 14)
        Me.Label24.TabIndex = 40
        Me.Label24.Text = "To"
        Me.dteMemberActivityEndDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteMemberActivityEndDate.Location = New System.Drawing.Point(560, 32)
        Me.dteMemberActivityEndDate.Name = "dteMemberActivityEndDate"
        Me.dteMemberActivityEndDate.Size = New System.Drawing.Size(118, 22)
        Me.dteMemberActivityEndDate.TabIndex = 39
        Me.dteMemberActivityStartDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteMemberActivityStartDate.Location = New System.Drawing.Point(388, 32)
        Me.dteMemberActivityStartDate.Name = "dteMemberActivityStartDate"
        Me.dteMemberActivityStartDate.Size = New System.Drawing.Size(118, 22)
        Me.dteMemberActivityStartDate.TabIndex = 38
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(642, 82)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(24, 14)
        Me.Label17.TabIndex = 37
        Me.Label17.Text = "of:"
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(229, 82)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(24, 14)
        Me.Label18.TabIndex = 36
        Me.Label18.Text = "of:"
        Me.chkMemberActivityExcludeOr.AutoSize = True
        Me.chkMemberActivityExcludeOr.Location = New System.Drawing.Point(591, 81)
        Me.chkMemberActivityExcludeOr.Name = "chkMemberActivityExcludeOr"
        Me.chkMemberActivityExcludeOr.Size = New System.Drawing.Size(49, 17)
        Me.chkMemberActivityExcludeOr.TabIndex = 35
        Me.chkMemberActivityExcludeOr.Text = "ONE"
        Me.chkMemberActivityExcludeOr.UseVisualStyleBackColor = True
        Me.chkMemberActivityExcludeAnd.AutoSize = True
        Me.chkMemberActivityExcludeAnd.Checked = True
        Me.chkMemberActivityExcludeAnd.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkMemberActivityExcludeAnd.Location = New System.Drawing.Point(537, 81)
        Me.chkMemberActivityExcludeAnd.Name = "chkMemberActivityExcludeAnd"
        Me.chkMemberActivityExcludeAnd.Size = New System.Drawing.Size(45, 17)
        Me.chkMemberActivityExcludeAnd.TabIndex = 34
        Me.chkMemberActivityExcludeAnd.Text = "ALL"
        Me.chkMemberActivityExcludeAnd.UseVisualStyleBackColor = True
        Me.chkMemberActivityIncludeOr.AutoSize = True
        Me.chkMemberActivityIncludeOr.Location = New System.Drawing.Point(181, 81)
        Me.chkMemberActivityIncludeOr.Name = "chkMemberActivityIncludeOr"
        Me.chkMemberActivityIncludeOr.Size = New System.Drawing.Size(49, 17)
        Me.chkMemberActivityIncludeOr.TabIndex = 33
        Me.chkMemberActivityIncludeOr.Text = "ONE"
        Me.chkMemberActivityIncludeOr.UseVisualStyleBackColor = True
        Me.chkMemberActivityIncludeAnd.AutoSize = True
        Me.chkMemberActivityIncludeAnd.Checked = True
        Me.chkMemberActivityIncludeAnd.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkMemberActivityIncludeAnd.Location = New System.Drawing.Point(134, 81)
        Me.chkMemberActivityIncludeAnd.Name = "chkMemberActivityIncludeAnd"
        Me.chkMemberActivityIncludeAnd.Size = New System.Drawing.Size(45, 17)
        Me.chkMemberActivityIncludeAnd.TabIndex = 32
        Me.chkMemberActivityIncludeAnd.Text = "ALL"
        Me.chkMemberActivityIncludeAnd.UseVisualStyleBackColor = True
        Me.cmdAddMemberActivity.Location = New System.Drawing.Point(309, 31)
        Me.cmdAddMemberActivity.Name = "cmdAddMemberActivity"
        Me.cmdAddMemberActivity.Size = New System.Drawing.Size(56, 23)
        Me.cmdAddMemberActivity.TabIndex = 25
        Me.cmdAddMemberActivity.Text = ">>"
        Me.rdoIncludeMemberActivity.Checked = True
        Me.rdoIncludeMemberActivity.Location = New System.Drawing.Point(6, 57)
        Me.rdoIncludeMemberActivity.Name = "rdoIncludeMemberActivity"
        Me.rdoIncludeMemberActivity.Size = New System.Drawing.Size(72, 24)
        Me.rdoIncludeMemberActivity.TabIndex = 28
        Me.rdoIncludeMemberActivity.TabStop = True
        Me.rdoIncludeMemberActivity.Text = "Include"
        Me.rdoExcludeMemberActivity.Location = New System.Drawing.Point(84, 56)
        Me.rdoExcludeMemberActivity.Name = "rdoExcludeMemberActivity"
        Me.rdoExcludeMemberActivity.Size = New System.Drawing.Size(82, 24)
        Me.rdoExcludeMemberActivity.TabIndex = 29
        Me.rdoExcludeMemberActivity.Text = "Exclude"
        Me.lstIncludeMemberActivity.FormattingEnabled = True
        Me.lstIncludeMemberActivity.ItemHeight = 14
        Me.lstIncludeMemberActivity.Location = New System.Drawing.Point(9, 103)
        Me.lstIncludeMemberActivity.Name = "lstIncludeMemberActivity"
        Me.lstIncludeMemberActivity.Size = New System.Drawing.Size(290, 74)
        Me.lstIncludeMemberActivity.TabIndex = 26
        Me.lstExcludeMemberActivity.FormattingEnabled = True
        Me.lstExcludeMemberActivity.ItemHeight = 14
        Me.lstExcludeMemberActivity.Location = New System.Drawing.Point(385, 103)
        Me.lstExcludeMemberActivity.Name = "lstExcludeMemberActivity"
        Me.lstExcludeMemberActivity.Size = New System.Drawing.Size(290, 74)
        Me.lstExcludeMemberActivity.TabIndex = 27
        Me.ddMemberActivity.FormattingEnabled = True
        Me.ddMemberActivity.Location = New System.Drawing.Point(9, 32)
        Me.ddMemberActivity.Name = "ddMemberActivity"
        Me.ddMemberActivity.Size = New System.Drawing.Size(293, 22)
        Me.ddMemberActivity.TabIndex = 24
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(382, 82)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(153, 14)
        Me.Label19.TabIndex = 31
        Me.Label19.Text = "Profiles must NOT have"
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(6, 82)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(127, 14)
        Me.Label22.TabIndex = 30
        Me.Label22.Text = "Profiles must have "
        Me.TabPage9.Controls.Add(Me.TabControl2)
        Me.TabPage9.Location = New System.Drawing.Point(4, 40)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Size = New System.Drawing.Size(738, 210)
        Me.TabPage9.TabIndex = 8
        Me.TabPage9.Text = "Related Profiles"
        Me.TabPage9.UseVisualStyleBackColor = True
        Me.TabControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl2.Controls.Add(Me.TabPage12)
        Me.TabControl2.Controls.Add(Me.TabPage10)
        Me.TabControl2.Controls.Add(Me.TabPage11)
        Me.TabControl2.Location = New System.Drawing.Point(3, 3)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(732, 285)
        Me.TabControl2.TabIndex = 8
        Me.TabPage12.Controls.Add(Me.ddRelatedToMemberRelationRole)
        Me.TabPage12.Controls.Add(Me.lblRelatedToMemberRelationRole)
        Me.TabPage12.Controls.Add(Me.ddRelatedToMemberRelationType)
        Me.TabPage12.Controls.Add(Me.lblRelatedToMemberRelationType)
        Me.TabPage12.Controls.Add(Me.chkAllowOrDisallowRelatedMemberInResults)
        Me.TabPage12.Controls.Add(Me.chkProfileMustNOTReceiveCommunicationFromAMember)
        Me.TabPage12.Controls.Add(Me.chkProfileMustReceiveCommunicationFromAMember)
        Me.TabPage12.Controls.Add(Me.chkProfileMustNOTBeMainContactOfAMember)
        Me.TabPage12.Controls.Add(Me.chkProfileMustBeMainContactOfAMember)
        Me.TabPage12.Controls.Add(Me.chkProfileMustNOTBeRelatedToAMember)
        Me.TabPage12.Controls.Add(Me.chkProfileMustBeRelatedToAMember)
        Me.TabPage12.Location = New System.Drawing.Point(4, 23)
        Me.TabPage12.Name = "TabPage12"
        Me.TabPage12.Size = New System.Drawing.Size(724, 258)
        Me.TabPage12.TabIndex = 2
        Me.TabPage12.Text = "Standard Related Profile Criteria"
        Me.TabPage12.UseVisualStyleBackColor = True
        Me.TabPage12.AutoScroll = True
        Me.ddRelatedToMemberRelationRole.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddRelatedToMemberRelationRole.FormattingEnabled = True
        Me.ddRelatedToMemberRelationRole.Location = New System.Drawing.Point(14, 242)
        Me.ddRelatedToMemberRelationRole.Name = "ddRelatedToMemberRelationRole"
        Me.ddRelatedToMemberRelationRole.Size = New System.Drawing.Size(200, 22)
        Me.ddRelatedToMemberRelationRole.TabIndex = 10
        Me.lblRelatedToMemberRelationRole.AutoSize = True
        Me.lblRelatedToMemberRelationRole.Location = New System.Drawing.Point(12, 223)
        Me.lblRelatedToMemberRelationRole.Name = "lblRelatedToMemberRelationRole"
        Me.lblRelatedToMemberRelationRole.Size = New System.Drawing.Size(153, 14)
        Me.lblRelatedToMemberRelationRole.TabIndex = 9
        Me.lblRelatedToMemberRelationRole.Text = "Related to a member by the selected Role:"
        Me.ddRelatedToMemberRelationType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddRelatedToMemberRelationType.FormattingEnabled = True
        Me.ddRelatedToMemberRelationType.Location = New System.Drawing.Point(14, 191)
        Me.ddRelatedToMemberRelationType.Name = "ddRelatedToMemberRelationType"
        Me.ddRelatedToMemberRelationType.Size = New System.Drawing.Size(200, 22)
        Me.ddRelatedToMemberRelationType.TabIndex = 8
        Me.lblRelatedToMemberRelationType.AutoSize = True
        Me.lblRelatedToMemberRelationType.Location = New System.Drawing.Point(12, 172)
        Me.lblRelatedToMemberRelationType.Name = "lblRelatedToMemberRelationType"
        Me.lblRelatedToMemberRelationType.Size = New System.Drawing.Size(153, 14)
        Me.lblRelatedToMemberRelationType.TabIndex = 7
        Me.lblRelatedToMemberRelationType.Text = "Related to a member by the selected Relation Type:"
        Me.chkAllowOrDisallowRelatedMemberInResults.AutoSize = True
        Me.chkAllowOrDisallowRelatedMemberInResults.Enabled = False
        Me.chkAllowOrDisallowRelatedMemberInResults.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAllowOrDisallowRelatedMemberInResults.Location = New System.Drawing.Point(14, 147)
        Me.chkAllowOrDisallowRelatedMemberInResults.Name = "chkAllowOrDisallowRelatedMemberInResults"
        Me.chkAllowOrDisallowRelatedMemberInResults.Size = New System.Drawing.Size(334, 18)
        Me.chkAllowOrDisallowRelatedMemberInResults.TabIndex = 6
        Me.chkAllowOrDisallowRelatedMemberInResults.Text = "Include profiles that are themselves a member"
        Me.chkAllowOrDisallowRelatedMemberInResults.UseVisualStyleBackColor = True
        Me.chkProfileMustNOTReceiveCommunicationFromAMember.AutoSize = True
        Me.chkProfileMustNOTReceiveCommunicationFromAMember.Location = New System.Drawing.Point(14, 75)
        Me.chkProfileMustNOTReceiveCommunicationFromAMember.Name = "chkProfileMustNOTReceiveCommunicationFromAMember"
        Me.chkProfileMustNOTReceiveCommunicationFromAMember.Size = New System.Drawing.Size(405, 17)
        Me.chkProfileMustNOTReceiveCommunicationFromAMember.TabIndex = 5
        Me.chkProfileMustNOTReceiveCommunicationFromAMember.Text = "Profiles MUST NOT be flagged to receive communication on behalf of a member"
        Me.chkProfileMustNOTReceiveCommunicationFromAMember.UseVisualStyleBackColor = True
        Me.chkProfileMustReceiveCommunicationFromAMember.AutoSize = True
        Me.chkProfileMustReceiveCommunicationFromAMember.Location = New System.Drawing.Point(14, 51)
        Me.chkProfileMustReceiveCommunicationFromAMember.Name = "chkProfileMustReceiveCommunicationFromAMember"
        Me.chkProfileMustReceiveCommunicationFromAMember.Size = New System.Drawing.Size(379, 17)
        Me.chkProfileMustReceiveCommunicationFromAMember.TabIndex = 4
        Me.chkProfileMustReceiveCommunicationFromAMember.Text = "Profiles MUST be flagged to receive communication on behalf of a member"
        Me.chkProfileMustReceiveCommunicationFromAMember.UseVisualStyleBackColor = True
        Me.chkProfileMustNOTBeMainContactOfAMember.AutoSize = True
        Me.chkProfileMustNOTBeMainContactOfAMember.Location = New System.Drawing.Point(14, 27)
        Me.chkProfileMustNOTBeMainContactOfAMember.Name = "chkProfileMustNOTBeMainContactOfAMember"
        Me.chkProfileMustNOTBeMainContactOfAMember.Size = New System.Drawing.Size(278, 17)
        Me.chkProfileMustNOTBeMainContactOfAMember.TabIndex = 3
        Me.chkProfileMustNOTBeMainContactOfAMember.Text = "Profiles MUST NOT be the main contact of a member"
        Me.chkProfileMustNOTBeMainContactOfAMember.UseVisualStyleBackColor = True
        Me.chkProfileMustBeMainContactOfAMember.AutoSize = True
        Me.chkProfileMustBeMainContactOfAMember.Location = New System.Drawing.Point(14, 3)
        Me.chkProfileMustBeMainContactOfAMember.Name = "chkProfileMustBeMainContactOfAMember"
        Me.chkProfileMustBeMainContactOfAMember.Size = New System.Drawing.Size(252, 17)
    End Sub

End Class
