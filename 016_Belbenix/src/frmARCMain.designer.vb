<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmARCMain
    Inherits WC_WindowsForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmARCMain))
        Me.txtDescr = New System.Windows.Forms.TextBox
        Me.bsARC = New System.Windows.Forms.BindingSource(Me.components)
        Me.DsARC1 = New Belbenix.dsARC
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtProfileWhere = New System.Windows.Forms.TextBox
        Me.txtARCFormula = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.ddRevenueItem = New System.Windows.Forms.ComboBox
        Me.DsRevenueItemPickList1 = New Belbenix.dsRevenueItemPickList
        Me.Label5 = New System.Windows.Forms.Label
        Me.chkInactive = New System.Windows.Forms.CheckBox
        Me.txtNotes = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.cmdFieldLookUp1 = New System.Windows.Forms.Button
        Me.cmdCheckSyntaxProfileCriteria = New System.Windows.Forms.Button
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.cmdFieldLookUp2 = New System.Windows.Forms.Button
        Me.cmdCheckSyntaxARC = New System.Windows.Forms.Button
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection
        Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand
        Me.daRevenueItems = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand
        Me.ddNavigator = New System.Windows.Forms.ComboBox
        Me.lblID = New System.Windows.Forms.Label
        Me.cmdNew = New System.Windows.Forms.Button
        Me.cmdSave = New System.Windows.Forms.Button
        Me.cmdDelete = New System.Windows.Forms.Button
        Me.txtARCID = New System.Windows.Forms.TextBox
        Me.cmdLast = New System.Windows.Forms.Button
        Me.cmdNext = New System.Windows.Forms.Button
        Me.cmdPrevious = New System.Windows.Forms.Button
        Me.cmdFirst = New System.Windows.Forms.Button
        Me.SqlSelectCommand2 = New System.Data.SqlClient.SqlCommand
        Me.SqlInsertCommand1 = New System.Data.SqlClient.SqlCommand
        Me.SqlUpdateCommand1 = New System.Data.SqlClient.SqlCommand
        Me.SqlDeleteCommand1 = New System.Data.SqlClient.SqlCommand
        Me.daArc = New System.Data.SqlClient.SqlDataAdapter
        CType(Me.bsARC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsARC1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsRevenueItemPickList1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtDescr
        '
        Me.txtDescr.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsARC, "Descr", True))
        Me.txtDescr.Location = New System.Drawing.Point(12, 58)
        Me.txtDescr.Name = "txtDescr"
        Me.txtDescr.Size = New System.Drawing.Size(728, 22)
        Me.txtDescr.TabIndex = 1
        '
        'bsARC
        '
        Me.bsARC.DataMember = "AutoRevCalc"
        Me.bsARC.DataSource = Me.DsARC1
        '
        'DsARC1
        '
        Me.DsARC1.DataSetName = "dsARC"
        Me.DsARC1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 41)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(77, 14)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Description"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 15)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(664, 14)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Profile Criteria Formula (a valid SQL select WHERE clause that can be executed aga" & _
            "inst the Profile_View)"
        '
        'txtProfileWhere
        '
        Me.txtProfileWhere.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtProfileWhere.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsARC, "ProfileWhere", True))
        Me.txtProfileWhere.Location = New System.Drawing.Point(6, 32)
        Me.txtProfileWhere.Multiline = True
        Me.txtProfileWhere.Name = "txtProfileWhere"
        Me.txtProfileWhere.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtProfileWhere.Size = New System.Drawing.Size(708, 227)
        Me.txtProfileWhere.TabIndex = 4
        '
        'txtARCFormula
        '
        Me.txtARCFormula.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtARCFormula.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsARC, "Formula", True))
        Me.txtARCFormula.Location = New System.Drawing.Point(6, 31)
        Me.txtARCFormula.Multiline = True
        Me.txtARCFormula.Name = "txtARCFormula"
        Me.txtARCFormula.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtARCFormula.Size = New System.Drawing.Size(708, 228)
        Me.txtARCFormula.TabIndex = 6
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 14)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(697, 14)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "Automatic Revenue Calulation Formula (A valid SQL statement that can be executed " & _
            "against the Profile_View)"
        '
        'ddRevenueItem
        '
        Me.ddRevenueItem.DataBindings.Add(New System.Windows.Forms.Binding("SelectedValue", Me.bsARC, "ItemNum", True))
        Me.ddRevenueItem.DataSource = Me.DsRevenueItemPickList1
        Me.ddRevenueItem.DisplayMember = "RevenueItems.ItemName"
        Me.ddRevenueItem.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddRevenueItem.FormattingEnabled = True
        Me.ddRevenueItem.Location = New System.Drawing.Point(12, 100)
        Me.ddRevenueItem.Name = "ddRevenueItem"
        Me.ddRevenueItem.Size = New System.Drawing.Size(460, 22)
        Me.ddRevenueItem.TabIndex = 7
        Me.ddRevenueItem.ValueMember = "RevenueItems.ItemNum"
        '
        'DsRevenueItemPickList1
        '
        Me.DsRevenueItemPickList1.DataSetName = "dsRevenueItemPickList"
        Me.DsRevenueItemPickList1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(9, 83)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(95, 14)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Revenue Item"
        '
        'chkInactive
        '
        Me.chkInactive.AutoSize = True
        Me.chkInactive.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.bsARC, "Inactive", True))
        Me.chkInactive.Location = New System.Drawing.Point(505, 104)
        Me.chkInactive.Name = "chkInactive"
        Me.chkInactive.Size = New System.Drawing.Size(76, 18)
        Me.chkInactive.TabIndex = 9
        Me.chkInactive.Text = "Inactive"
        Me.chkInactive.UseVisualStyleBackColor = True
        '
        'txtNotes
        '
        Me.txtNotes.AcceptsReturn = True
        Me.txtNotes.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsARC, "Notes", True))
        Me.txtNotes.Location = New System.Drawing.Point(12, 142)
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotes.Size = New System.Drawing.Size(728, 41)
        Me.txtNotes.TabIndex = 11
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 125)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(44, 14)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "Notes"
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(12, 189)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(728, 321)
        Me.TabControl1.TabIndex = 12
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.cmdFieldLookUp1)
        Me.TabPage1.Controls.Add(Me.cmdCheckSyntaxProfileCriteria)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.txtProfileWhere)
        Me.TabPage1.Location = New System.Drawing.Point(4, 23)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(720, 294)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Profile Criteria Formula"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'cmdFieldLookUp1
        '
        Me.cmdFieldLookUp1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdFieldLookUp1.Location = New System.Drawing.Point(506, 265)
        Me.cmdFieldLookUp1.Name = "cmdFieldLookUp1"
        Me.cmdFieldLookUp1.Size = New System.Drawing.Size(96, 23)
        Me.cmdFieldLookUp1.TabIndex = 6
        Me.cmdFieldLookUp1.Text = "Field Lookup"
        Me.cmdFieldLookUp1.UseVisualStyleBackColor = True
        '
        'cmdCheckSyntaxProfileCriteria
        '
        Me.cmdCheckSyntaxProfileCriteria.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCheckSyntaxProfileCriteria.Location = New System.Drawing.Point(608, 265)
        Me.cmdCheckSyntaxProfileCriteria.Name = "cmdCheckSyntaxProfileCriteria"
        Me.cmdCheckSyntaxProfileCriteria.Size = New System.Drawing.Size(106, 23)
        Me.cmdCheckSyntaxProfileCriteria.TabIndex = 5
        Me.cmdCheckSyntaxProfileCriteria.Text = "Check Syntax"
        Me.cmdCheckSyntaxProfileCriteria.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.cmdFieldLookUp2)
        Me.TabPage2.Controls.Add(Me.cmdCheckSyntaxARC)
        Me.TabPage2.Controls.Add(Me.Label4)
        Me.TabPage2.Controls.Add(Me.txtARCFormula)
        Me.TabPage2.Location = New System.Drawing.Point(4, 23)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(720, 294)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Automatic Revenue Calculation Formula (ARC)"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'cmdFieldLookUp2
        '
        Me.cmdFieldLookUp2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdFieldLookUp2.Location = New System.Drawing.Point(506, 265)
        Me.cmdFieldLookUp2.Name = "cmdFieldLookUp2"
        Me.cmdFieldLookUp2.Size = New System.Drawing.Size(96, 23)
        Me.cmdFieldLookUp2.TabIndex = 8
        Me.cmdFieldLookUp2.Text = "Field Lookup"
        Me.cmdFieldLookUp2.UseVisualStyleBackColor = True
        '
        'cmdCheckSyntaxARC
        '
        Me.cmdCheckSyntaxARC.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCheckSyntaxARC.Location = New System.Drawing.Point(608, 265)
        Me.cmdCheckSyntaxARC.Name = "cmdCheckSyntaxARC"
        Me.cmdCheckSyntaxARC.Size = New System.Drawing.Size(106, 23)
        Me.cmdCheckSyntaxARC.TabIndex = 7
        Me.cmdCheckSyntaxARC.Text = "Check Syntax"
        Me.cmdCheckSyntaxARC.UseVisualStyleBackColor = True
        '
        'SqlConnection1
        '
        Me.SqlConnection1.ConnectionString = Global.BelreNo.WC_ApplicationManager.ApplicationInstance.ConnectionString
        Me.SqlConnection1.FireInfoMessageEventOnUserErrors = False
        '
        'SqlSelectCommand1
        '
        Me.SqlSelectCommand1.CommandText = "Select ItemName, ItemNum From revenueItems"
        Me.SqlSelectCommand1.Connection = Me.SqlConnection1
        '
        'daRevenueItems
        '
        Me.daRevenueItems.SelectCommand = Me.SqlSelectCommand1
        Me.daRevenueItems.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "RevenueItems", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("ItemName", "ItemName"), New System.Data.Common.DataColumnMapping("ItemNum", "ItemNum")})})
        '
        'SqlCommand1
        '
        Me.SqlCommand1.Connection = Me.SqlConnection1
        '
        'ddNavigator
        '
        Me.ddNavigator.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.ddNavigator.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ddNavigator.BackColor = System.Drawing.SystemColors.Window
        Me.ddNavigator.DataSource = Me.bsARC
        Me.ddNavigator.DisplayMember = "Descr"
        Me.ddNavigator.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddNavigator.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold)
        Me.ddNavigator.FormattingEnabled = True
        Me.ddNavigator.Location = New System.Drawing.Point(180, 1)
        Me.ddNavigator.MaxDropDownItems = 25
        Me.ddNavigator.Name = "ddNavigator"
        Me.ddNavigator.Size = New System.Drawing.Size(402, 24)
        Me.ddNavigator.TabIndex = 138
        Me.ddNavigator.ValueMember = "ArcID"
        '
        'lblID
        '
        Me.lblID.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblID.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblID.Location = New System.Drawing.Point(536, 33)
        Me.lblID.Name = "lblID"
        Me.lblID.Size = New System.Drawing.Size(100, 16)
        Me.lblID.TabIndex = 139
        Me.lblID.Text = "ARC ID"
        Me.lblID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmdNew
        '
        Me.cmdNew.Location = New System.Drawing.Point(0, 1)
        Me.cmdNew.Name = "cmdNew"
        Me.cmdNew.Size = New System.Drawing.Size(60, 25)
        Me.cmdNew.TabIndex = 134
        Me.cmdNew.Text = "New"
        '
        'cmdSave
        '
        Me.cmdSave.Location = New System.Drawing.Point(59, 1)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(60, 25)
        Me.cmdSave.TabIndex = 137
        Me.cmdSave.Text = "Save"
        '
        'cmdDelete
        '
        Me.cmdDelete.Location = New System.Drawing.Point(118, 1)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(60, 25)
        Me.cmdDelete.TabIndex = 135
        Me.cmdDelete.Text = "Delete"
        '
        'txtARCID
        '
        Me.txtARCID.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtARCID.BackColor = System.Drawing.SystemColors.Control
        Me.txtARCID.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtARCID.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsARC, "ArcID", True))
        Me.txtARCID.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtARCID.Location = New System.Drawing.Point(640, 33)
        Me.txtARCID.Name = "txtARCID"
        Me.txtARCID.ReadOnly = True
        Me.txtARCID.Size = New System.Drawing.Size(96, 15)
        Me.txtARCID.TabIndex = 133
        Me.txtARCID.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmdLast
        '
        Me.cmdLast.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdLast.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdLast.Location = New System.Drawing.Point(704, 1)
        Me.cmdLast.Name = "cmdLast"
        Me.cmdLast.Size = New System.Drawing.Size(40, 25)
        Me.cmdLast.TabIndex = 132
        Me.cmdLast.Text = ">>"
        '
        'cmdNext
        '
        Me.cmdNext.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdNext.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdNext.Location = New System.Drawing.Point(664, 1)
        Me.cmdNext.Name = "cmdNext"
        Me.cmdNext.Size = New System.Drawing.Size(40, 25)
        Me.cmdNext.TabIndex = 131
        Me.cmdNext.Text = ">"
        '
        'cmdPrevious
        '
        Me.cmdPrevious.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdPrevious.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrevious.Location = New System.Drawing.Point(624, 1)
        Me.cmdPrevious.Name = "cmdPrevious"
        Me.cmdPrevious.Size = New System.Drawing.Size(40, 25)
        Me.cmdPrevious.TabIndex = 130
        Me.cmdPrevious.Text = "<"
        '
        'cmdFirst
        '
        Me.cmdFirst.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdFirst.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdFirst.Location = New System.Drawing.Point(584, 1)
        Me.cmdFirst.Name = "cmdFirst"
        Me.cmdFirst.Size = New System.Drawing.Size(40, 25)
        Me.cmdFirst.TabIndex = 129
        Me.cmdFirst.Text = "<<"
        '
        'SqlSelectCommand2
        '
        Me.SqlSelectCommand2.CommandText = "Select * From AutoRevCalc"
        Me.SqlSelectCommand2.Connection = Me.SqlConnection1
        '
        'SqlInsertCommand1
        '
        Me.SqlInsertCommand1.CommandText = resources.GetString("SqlInsertCommand1.CommandText")
        Me.SqlInsertCommand1.Connection = Me.SqlConnection1
        Me.SqlInsertCommand1.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@Descr", System.Data.SqlDbType.NVarChar, 0, "Descr"), New System.Data.SqlClient.SqlParameter("@ProfileWhere", System.Data.SqlDbType.NText, 0, "ProfileWhere"), New System.Data.SqlClient.SqlParameter("@Formula", System.Data.SqlDbType.NText, 0, "Formula"), New System.Data.SqlClient.SqlParameter("@ItemNum", System.Data.SqlDbType.Int, 0, "ItemNum"), New System.Data.SqlClient.SqlParameter("@Inactive", System.Data.SqlDbType.Bit, 0, "Inactive"), New System.Data.SqlClient.SqlParameter("@Notes", System.Data.SqlDbType.NVarChar, 0, "Notes"), New System.Data.SqlClient.SqlParameter("@ChangedBy", System.Data.SqlDbType.NVarChar, 0, "ChangedBy"), New System.Data.SqlClient.SqlParameter("@DateCreated", System.Data.SqlDbType.DateTime, 0, "DateCreated"), New System.Data.SqlClient.SqlParameter("@DateChanged", System.Data.SqlDbType.DateTime, 0, "DateChanged")})
        '
        'SqlUpdateCommand1
        '
        Me.SqlUpdateCommand1.CommandText = resources.GetString("SqlUpdateCommand1.CommandText")
        Me.SqlUpdateCommand1.Connection = Me.SqlConnection1
        Me.SqlUpdateCommand1.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@Descr", System.Data.SqlDbType.NVarChar, 0, "Descr"), New System.Data.SqlClient.SqlParameter("@ProfileWhere", System.Data.SqlDbType.NText, 0, "ProfileWhere"), New System.Data.SqlClient.SqlParameter("@Formula", System.Data.SqlDbType.NText, 0, "Formula"), New System.Data.SqlClient.SqlParameter("@ItemNum", System.Data.SqlDbType.Int, 0, "ItemNum"), New System.Data.SqlClient.SqlParameter("@Inactive", System.Data.SqlDbType.Bit, 0, "Inactive"), New System.Data.SqlClient.SqlParameter("@Notes", System.Data.SqlDbType.NVarChar, 0, "Notes"), New System.Data.SqlClient.SqlParameter("@ChangedBy", System.Data.SqlDbType.NVarChar, 0, "ChangedBy"), New System.Data.SqlClient.SqlParameter("@DateCreated", System.Data.SqlDbType.DateTime, 0, "DateCreated"), New System.Data.SqlClient.SqlParameter("@DateChanged", System.Data.SqlDbType.DateTime, 0, "DateChanged"), New System.Data.SqlClient.SqlParameter("@Original_ArcID", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ArcID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@IsNull_Descr", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "Descr", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), New System.Data.SqlClient.SqlParameter("@Original_Descr", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Descr", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@IsNull_ItemNum", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "ItemNum", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), New System.Data.SqlClient.SqlParameter("@Original_ItemNum", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ItemNum", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@IsNull_Inactive", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "Inactive", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), New System.Data.SqlClient.SqlParameter("@Original_Inactive", System.Data.SqlDbType.Bit, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Inactive", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@IsNull_Notes", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "Notes", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), New System.Data.SqlClient.SqlParameter("@Original_Notes", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Notes", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@IsNull_ChangedBy", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "ChangedBy", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), New System.Data.SqlClient.SqlParameter("@Original_ChangedBy", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ChangedBy", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@IsNull_DateCreated", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "DateCreated", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), New System.Data.SqlClient.SqlParameter("@Original_DateCreated", System.Data.SqlDbType.DateTime, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateCreated", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@IsNull_DateChanged", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "DateChanged", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), New System.Data.SqlClient.SqlParameter("@Original_DateChanged", System.Data.SqlDbType.DateTime, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateChanged", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@ArcID", System.Data.SqlDbType.Int, 4, "ArcID")})
        '
        'SqlDeleteCommand1
        '
        Me.SqlDeleteCommand1.CommandText = resources.GetString("SqlDeleteCommand1.CommandText")
        Me.SqlDeleteCommand1.Connection = Me.SqlConnection1
        Me.SqlDeleteCommand1.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@Original_ArcID", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ArcID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@IsNull_Descr", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "Descr", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), New System.Data.SqlClient.SqlParameter("@Original_Descr", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Descr", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@IsNull_ItemNum", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "ItemNum", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), New System.Data.SqlClient.SqlParameter("@Original_ItemNum", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ItemNum", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@IsNull_Inactive", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "Inactive", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), New System.Data.SqlClient.SqlParameter("@Original_Inactive", System.Data.SqlDbType.Bit, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Inactive", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@IsNull_Notes", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "Notes", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), New System.Data.SqlClient.SqlParameter("@Original_Notes", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Notes", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@IsNull_ChangedBy", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "ChangedBy", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), New System.Data.SqlClient.SqlParameter("@Original_ChangedBy", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ChangedBy", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@IsNull_DateCreated", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "DateCreated", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), New System.Data.SqlClient.SqlParameter("@Original_DateCreated", System.Data.SqlDbType.DateTime, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateCreated", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@IsNull_DateChanged", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "DateChanged", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), New System.Data.SqlClient.SqlParameter("@Original_DateChanged", System.Data.SqlDbType.DateTime, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateChanged", System.Data.DataRowVersion.Original, Nothing)})
        '
        'daArc
        '
        Me.daArc.DeleteCommand = Me.SqlDeleteCommand1
        Me.daArc.InsertCommand = Me.SqlInsertCommand1
        Me.daArc.SelectCommand = Me.SqlSelectCommand2
        Me.daArc.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "AutoRevCalc", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("ArcID", "ArcID"), New System.Data.Common.DataColumnMapping("Descr", "Descr"), New System.Data.Common.DataColumnMapping("ProfileWhere", "ProfileWhere"), New System.Data.Common.DataColumnMapping("Formula", "Formula"), New System.Data.Common.DataColumnMapping("ItemNum", "ItemNum"), New System.Data.Common.DataColumnMapping("Inactive", "Inactive"), New System.Data.Common.DataColumnMapping("Notes", "Notes"), New System.Data.Common.DataColumnMapping("ChangedBy", "ChangedBy"), New System.Data.Common.DataColumnMapping("DateCreated", "DateCreated"), New System.Data.Common.DataColumnMapping("DateChanged", "DateChanged")})})
        Me.daArc.UpdateCommand = Me.SqlUpdateCommand1
        '
        'frmARCMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(752, 522)
        Me.Controls.Add(Me.ddNavigator)
        Me.Controls.Add(Me.lblID)
        Me.Controls.Add(Me.cmdNew)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.cmdDelete)
        Me.Controls.Add(Me.txtARCID)
        Me.Controls.Add(Me.cmdLast)
        Me.Controls.Add(Me.cmdNext)
        Me.Controls.Add(Me.cmdPrevious)
        Me.Controls.Add(Me.cmdFirst)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.txtNotes)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.chkInactive)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.ddRevenueItem)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtDescr)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Name = "frmARCMain"
        Me.Text = "Automatic Revenue Calculation (ARC)"
        CType(Me.bsARC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsARC1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsRevenueItemPickList1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtDescr As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtProfileWhere As System.Windows.Forms.TextBox
    Friend WithEvents txtARCFormula As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ddRevenueItem As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents chkInactive As System.Windows.Forms.CheckBox
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    Friend WithEvents SqlSelectCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents daRevenueItems As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents cmdCheckSyntaxProfileCriteria As System.Windows.Forms.Button
    Friend WithEvents cmdCheckSyntaxARC As System.Windows.Forms.Button
    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents DsRevenueItemPickList1 As Belbenix.dsRevenueItemPickList
    Friend WithEvents ddNavigator As System.Windows.Forms.ComboBox
    Friend WithEvents DsARC1 As Belbenix.dsARC
    Friend WithEvents lblID As System.Windows.Forms.Label
    Friend WithEvents cmdNew As System.Windows.Forms.Button
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmdDelete As System.Windows.Forms.Button
    Friend WithEvents txtARCID As System.Windows.Forms.TextBox
    Friend WithEvents cmdLast As System.Windows.Forms.Button
    Friend WithEvents cmdNext As System.Windows.Forms.Button
    Friend WithEvents cmdPrevious As System.Windows.Forms.Button
    Friend WithEvents cmdFirst As System.Windows.Forms.Button
    Friend WithEvents SqlSelectCommand2 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlInsertCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlUpdateCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlDeleteCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents daArc As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents bsARC As System.Windows.Forms.BindingSource
    Friend WithEvents cmdFieldLookUp1 As System.Windows.Forms.Button
    Friend WithEvents cmdFieldLookUp2 As System.Windows.Forms.Button
End Class
