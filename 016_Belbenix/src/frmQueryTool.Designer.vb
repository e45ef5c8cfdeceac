<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmQueryTool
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

    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents cmdRun As System.Windows.Forms.Button
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lstvFields As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader12 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lstvSelectedFields As System.Windows.Forms.ListView
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents ddFieldsToSetValue As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblFromValue As System.Windows.Forms.Label
    Friend WithEvents cmdSetValue As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents ddExpression As System.Windows.Forms.ComboBox
    Friend WithEvents lblToValue As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents rdoAnd As System.Windows.Forms.RadioButton
    Friend WithEvents rdoOr As System.Windows.Forms.RadioButton
    Friend WithEvents txtFromValue As System.Windows.Forms.TextBox
    Friend WithEvents txtToValue As System.Windows.Forms.TextBox
    Friend WithEvents lstSelectionCriteria As System.Windows.Forms.ListBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents lstSortOrder As System.Windows.Forms.ListBox
    Friend WithEvents ddSortField As System.Windows.Forms.ComboBox
    Friend WithEvents cmdAddSort As System.Windows.Forms.Button
    Friend WithEvents ddSortDirection As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents cmdClearSelectionCriteria As System.Windows.Forms.Button
    Friend WithEvents cmdClearSortOrder As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents View As System.Windows.Forms.ColumnHeader
    Friend WithEvents ddViews As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmdSelectFields As System.Windows.Forms.Button
    Friend WithEvents lnShowSQL As System.Windows.Forms.LinkLabel
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents cmdGetSQL As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtSQL As System.Windows.Forms.TextBox
    Friend WithEvents cmdClearSelectedFields As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lstvSelectedFields = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader12 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ddExpression = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtFromValue = New System.Windows.Forms.TextBox()
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.cmdRun = New System.Windows.Forms.Button()
        Me.lstvFields = New System.Windows.Forms.ListView()
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader10 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.View = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.cmdSelectFields = New System.Windows.Forms.Button()
        Me.cmdClearSelectedFields = New System.Windows.Forms.Button()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.cmdClearSelectionCriteria = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.rdoOr = New System.Windows.Forms.RadioButton()
        Me.rdoAnd = New System.Windows.Forms.RadioButton()
        Me.lblToValue = New System.Windows.Forms.Label()
        Me.txtToValue = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lstSelectionCriteria = New System.Windows.Forms.ListBox()
        Me.lblFromValue = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ddFieldsToSetValue = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmdSetValue = New System.Windows.Forms.Button()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.cmdClearSortOrder = New System.Windows.Forms.Button()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.cmdAddSort = New System.Windows.Forms.Button()
        Me.ddSortDirection = New System.Windows.Forms.ComboBox()
        Me.ddSortField = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lstSortOrder = New System.Windows.Forms.ListBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.cmdGetSQL = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtSQL = New System.Windows.Forms.TextBox()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.ddViews = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lnShowSQL = New System.Windows.Forms.LinkLabel()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.SuspendLayout()
        '
        'lstvSelectedFields
        '
        Me.lstvSelectedFields.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstvSelectedFields.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader12, Me.ColumnHeader2})
        Me.lstvSelectedFields.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstvSelectedFields.FullRowSelect = True
        Me.lstvSelectedFields.HideSelection = False
        Me.lstvSelectedFields.Location = New System.Drawing.Point(467, 40)
        Me.lstvSelectedFields.MultiSelect = False
        Me.lstvSelectedFields.Name = "lstvSelectedFields"
        Me.lstvSelectedFields.Size = New System.Drawing.Size(300, 478)
        Me.lstvSelectedFields.TabIndex = 5
        Me.lstvSelectedFields.UseCompatibleStateImageBehavior = False
        Me.lstvSelectedFields.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Field"
        Me.ColumnHeader1.Width = 500
        '
        'ColumnHeader12
        '
        Me.ColumnHeader12.Text = "View"
        Me.ColumnHeader12.Width = 125
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Data Type"
        Me.ColumnHeader2.Width = 80
        '
        'ddExpression
        '
        Me.ddExpression.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddExpression.Items.AddRange(New Object() {"=", "<>", ">", "<", "In", "Not In"})
        Me.ddExpression.Location = New System.Drawing.Point(6, 123)
        Me.ddExpression.Name = "ddExpression"
        Me.ddExpression.Size = New System.Drawing.Size(96, 22)
        Me.ddExpression.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 39)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(343, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Available Data Views:"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(8, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(296, 16)
        Me.Label2.TabIndex = 14
        Me.Label2.Text = "Available Fields:"
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(464, 23)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(136, 16)
        Me.Label3.TabIndex = 15
        Me.Label3.Text = "Selected Fields:"
        '
        'txtFromValue
        '
        Me.txtFromValue.Location = New System.Drawing.Point(108, 123)
        Me.txtFromValue.Name = "txtFromValue"
        Me.txtFromValue.Size = New System.Drawing.Size(250, 22)
        Me.txtFromValue.TabIndex = 4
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
        'cmdRun
        '
        Me.cmdRun.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdRun.Location = New System.Drawing.Point(8, 648)
        Me.cmdRun.Name = "cmdRun"
        Me.cmdRun.Size = New System.Drawing.Size(112, 23)
        Me.cmdRun.TabIndex = 23
        Me.cmdRun.Text = "Run Query"
        '
        'lstvFields
        '
        Me.lstvFields.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstvFields.BackColor = System.Drawing.SystemColors.Window
        Me.lstvFields.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader8, Me.ColumnHeader10, Me.View})
        Me.lstvFields.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstvFields.FullRowSelect = True
        Me.lstvFields.HideSelection = False
        Me.lstvFields.Location = New System.Drawing.Point(8, 40)
        Me.lstvFields.Name = "lstvFields"
        Me.lstvFields.Size = New System.Drawing.Size(391, 478)
        Me.lstvFields.TabIndex = 26
        Me.lstvFields.UseCompatibleStateImageBehavior = False
        Me.lstvFields.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "Field"
        Me.ColumnHeader8.Width = 500
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "Data Type"
        Me.ColumnHeader10.Width = 80
        '
        'View
        '
        Me.View.Text = "View"
        Me.View.Width = 200
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Location = New System.Drawing.Point(8, 87)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(783, 553)
        Me.TabControl1.TabIndex = 27
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.cmdSelectFields)
        Me.TabPage1.Controls.Add(Me.lstvFields)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.lstvSelectedFields)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.cmdClearSelectedFields)
        Me.TabPage1.Location = New System.Drawing.Point(4, 23)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(775, 526)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Fields"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'cmdSelectFields
        '
        Me.cmdSelectFields.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSelectFields.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSelectFields.Location = New System.Drawing.Point(405, 221)
        Me.cmdSelectFields.Name = "cmdSelectFields"
        Me.cmdSelectFields.Size = New System.Drawing.Size(56, 23)
        Me.cmdSelectFields.TabIndex = 46
        Me.cmdSelectFields.Text = ">>"
        Me.cmdSelectFields.UseVisualStyleBackColor = True
        '
        'cmdClearSelectedFields
        '
        Me.cmdClearSelectedFields.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdClearSelectedFields.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClearSelectedFields.Location = New System.Drawing.Point(687, 16)
        Me.cmdClearSelectedFields.Name = "cmdClearSelectedFields"
        Me.cmdClearSelectedFields.Size = New System.Drawing.Size(80, 23)
        Me.cmdClearSelectedFields.TabIndex = 45
        Me.cmdClearSelectedFields.Text = "Clear"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.cmdClearSelectionCriteria)
        Me.TabPage2.Controls.Add(Me.Label10)
        Me.TabPage2.Controls.Add(Me.rdoOr)
        Me.TabPage2.Controls.Add(Me.rdoAnd)
        Me.TabPage2.Controls.Add(Me.lblToValue)
        Me.TabPage2.Controls.Add(Me.txtToValue)
        Me.TabPage2.Controls.Add(Me.Label8)
        Me.TabPage2.Controls.Add(Me.lstSelectionCriteria)
        Me.TabPage2.Controls.Add(Me.lblFromValue)
        Me.TabPage2.Controls.Add(Me.Label6)
        Me.TabPage2.Controls.Add(Me.ddFieldsToSetValue)
        Me.TabPage2.Controls.Add(Me.ddExpression)
        Me.TabPage2.Controls.Add(Me.txtFromValue)
        Me.TabPage2.Controls.Add(Me.Label5)
        Me.TabPage2.Controls.Add(Me.cmdSetValue)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(775, 527)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Selection"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'cmdClearSelectionCriteria
        '
        Me.cmdClearSelectionCriteria.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdClearSelectionCriteria.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClearSelectionCriteria.Location = New System.Drawing.Point(687, 194)
        Me.cmdClearSelectionCriteria.Name = "cmdClearSelectionCriteria"
        Me.cmdClearSelectionCriteria.Size = New System.Drawing.Size(80, 23)
        Me.cmdClearSelectionCriteria.TabIndex = 7
        Me.cmdClearSelectionCriteria.Text = "Clear"
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(6, 16)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(296, 16)
        Me.Label10.TabIndex = 39
        Me.Label10.Text = "Add to Selection Criteria:"
        '
        'rdoOr
        '
        Me.rdoOr.Location = New System.Drawing.Point(62, 35)
        Me.rdoOr.Name = "rdoOr"
        Me.rdoOr.Size = New System.Drawing.Size(56, 24)
        Me.rdoOr.TabIndex = 1
        Me.rdoOr.Text = "Or"
        '
        'rdoAnd
        '
        Me.rdoAnd.Checked = True
        Me.rdoAnd.Location = New System.Drawing.Point(6, 35)
        Me.rdoAnd.Name = "rdoAnd"
        Me.rdoAnd.Size = New System.Drawing.Size(56, 24)
        Me.rdoAnd.TabIndex = 0
        Me.rdoAnd.TabStop = True
        Me.rdoAnd.Text = "And"
        '
        'lblToValue
        '
        Me.lblToValue.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblToValue.Location = New System.Drawing.Point(365, 107)
        Me.lblToValue.Name = "lblToValue"
        Me.lblToValue.Size = New System.Drawing.Size(96, 16)
        Me.lblToValue.TabIndex = 36
        Me.lblToValue.Text = "To Value:"
        '
        'txtToValue
        '
        Me.txtToValue.Location = New System.Drawing.Point(364, 123)
        Me.txtToValue.Name = "txtToValue"
        Me.txtToValue.Size = New System.Drawing.Size(250, 22)
        Me.txtToValue.TabIndex = 5
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(0, 204)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(160, 16)
        Me.Label8.TabIndex = 34
        Me.Label8.Text = "Selection Criteria:"
        '
        'lstSelectionCriteria
        '
        Me.lstSelectionCriteria.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstSelectionCriteria.ItemHeight = 14
        Me.lstSelectionCriteria.Location = New System.Drawing.Point(3, 223)
        Me.lstSelectionCriteria.Name = "lstSelectionCriteria"
        Me.lstSelectionCriteria.Size = New System.Drawing.Size(764, 270)
        Me.lstSelectionCriteria.TabIndex = 8
        '
        'lblFromValue
        '
        Me.lblFromValue.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFromValue.Location = New System.Drawing.Point(108, 107)
        Me.lblFromValue.Name = "lblFromValue"
        Me.lblFromValue.Size = New System.Drawing.Size(96, 16)
        Me.lblFromValue.TabIndex = 32
        Me.lblFromValue.Text = "From Value:"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(6, 107)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(96, 16)
        Me.Label6.TabIndex = 31
        Me.Label6.Text = "Expression:"
        '
        'ddFieldsToSetValue
        '
        Me.ddFieldsToSetValue.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddFieldsToSetValue.Location = New System.Drawing.Point(6, 75)
        Me.ddFieldsToSetValue.Name = "ddFieldsToSetValue"
        Me.ddFieldsToSetValue.Size = New System.Drawing.Size(608, 22)
        Me.ddFieldsToSetValue.TabIndex = 2
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(6, 59)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(296, 16)
        Me.Label5.TabIndex = 28
        Me.Label5.Text = "Selected Fields:"
        '
        'cmdSetValue
        '
        Me.cmdSetValue.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSetValue.Location = New System.Drawing.Point(6, 151)
        Me.cmdSetValue.Name = "cmdSetValue"
        Me.cmdSetValue.Size = New System.Drawing.Size(96, 23)
        Me.cmdSetValue.TabIndex = 6
        Me.cmdSetValue.Text = "Set Value"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.cmdClearSortOrder)
        Me.TabPage3.Controls.Add(Me.Label13)
        Me.TabPage3.Controls.Add(Me.cmdAddSort)
        Me.TabPage3.Controls.Add(Me.ddSortDirection)
        Me.TabPage3.Controls.Add(Me.ddSortField)
        Me.TabPage3.Controls.Add(Me.Label11)
        Me.TabPage3.Controls.Add(Me.lstSortOrder)
        Me.TabPage3.Controls.Add(Me.Label12)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(775, 527)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Sort Order"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'cmdClearSortOrder
        '
        Me.cmdClearSortOrder.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdClearSortOrder.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClearSortOrder.Location = New System.Drawing.Point(687, 59)
        Me.cmdClearSortOrder.Name = "cmdClearSortOrder"
        Me.cmdClearSortOrder.Size = New System.Drawing.Size(80, 23)
        Me.cmdClearSortOrder.TabIndex = 3
        Me.cmdClearSortOrder.Text = "Clear"
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(289, 16)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(104, 16)
        Me.Label13.TabIndex = 41
        Me.Label13.Text = "Sort Direction:"
        '
        'cmdAddSort
        '
        Me.cmdAddSort.Location = New System.Drawing.Point(399, 31)
        Me.cmdAddSort.Name = "cmdAddSort"
        Me.cmdAddSort.Size = New System.Drawing.Size(75, 23)
        Me.cmdAddSort.TabIndex = 2
        Me.cmdAddSort.Text = "Add"
        '
        'ddSortDirection
        '
        Me.ddSortDirection.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddSortDirection.Items.AddRange(New Object() {"ASC", "DESC"})
        Me.ddSortDirection.Location = New System.Drawing.Point(289, 32)
        Me.ddSortDirection.Name = "ddSortDirection"
        Me.ddSortDirection.Size = New System.Drawing.Size(104, 22)
        Me.ddSortDirection.TabIndex = 1
        '
        'ddSortField
        '
        Me.ddSortField.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddSortField.Location = New System.Drawing.Point(3, 32)
        Me.ddSortField.Name = "ddSortField"
        Me.ddSortField.Size = New System.Drawing.Size(280, 22)
        Me.ddSortField.TabIndex = 0
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(3, 63)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(296, 16)
        Me.Label11.TabIndex = 36
        Me.Label11.Text = "Sort Order"
        '
        'lstSortOrder
        '
        Me.lstSortOrder.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstSortOrder.ItemHeight = 14
        Me.lstSortOrder.Location = New System.Drawing.Point(3, 82)
        Me.lstSortOrder.Name = "lstSortOrder"
        Me.lstSortOrder.Size = New System.Drawing.Size(764, 410)
        Me.lstSortOrder.TabIndex = 4
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(3, 16)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(256, 16)
        Me.Label12.TabIndex = 40
        Me.Label12.Text = "Sort Fields:"
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.cmdGetSQL)
        Me.TabPage4.Controls.Add(Me.Label7)
        Me.TabPage4.Controls.Add(Me.txtSQL)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(775, 527)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "SQL"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'cmdGetSQL
        '
        Me.cmdGetSQL.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdGetSQL.Location = New System.Drawing.Point(693, 3)
        Me.cmdGetSQL.Name = "cmdGetSQL"
        Me.cmdGetSQL.Size = New System.Drawing.Size(75, 23)
        Me.cmdGetSQL.TabIndex = 2
        Me.cmdGetSQL.Text = "Get SQL"
        Me.cmdGetSQL.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(8, 9)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(103, 14)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "Generated SQL"
        '
        'txtSQL
        '
        Me.txtSQL.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSQL.Location = New System.Drawing.Point(8, 28)
        Me.txtSQL.MaxLength = 2147483647
        Me.txtSQL.Multiline = True
        Me.txtSQL.Name = "txtSQL"
        Me.txtSQL.ReadOnly = True
        Me.txtSQL.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtSQL.Size = New System.Drawing.Size(760, 495)
        Me.txtSQL.TabIndex = 0
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.Location = New System.Drawing.Point(128, 648)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(112, 23)
        Me.cmdCancel.TabIndex = 44
        Me.cmdCancel.Text = "Cancel"
        '
        'ddViews
        '
        Me.ddViews.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddViews.FormattingEnabled = True
        Me.ddViews.Location = New System.Drawing.Point(11, 58)
        Me.ddViews.Name = "ddViews"
        Me.ddViews.Size = New System.Drawing.Size(369, 22)
        Me.ddViews.TabIndex = 45
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(12, 13)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(97, 14)
        Me.Label4.TabIndex = 46
        Me.Label4.Text = "QUERY TOOL"
        '
        'lnShowSQL
        '
        Me.lnShowSQL.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lnShowSQL.AutoSize = True
        Me.lnShowSQL.DisabledLinkColor = System.Drawing.Color.Blue
        Me.lnShowSQL.Font = New System.Drawing.Font("Verdana", 7.0!, System.Drawing.FontStyle.Bold)
        Me.lnShowSQL.Location = New System.Drawing.Point(717, 652)
        Me.lnShowSQL.Name = "lnShowSQL"
        Me.lnShowSQL.Size = New System.Drawing.Size(63, 12)
        Me.lnShowSQL.TabIndex = 47
        Me.lnShowSQL.TabStop = True
        Me.lnShowSQL.Text = "VIEW SQL"
        Me.lnShowSQL.VisitedLinkColor = System.Drawing.Color.Blue
        '
        'frmQueryTool
        '
        Me.ClientSize = New System.Drawing.Size(803, 682)
        Me.Controls.Add(Me.lnShowSQL)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.ddViews)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmdRun)
        Me.Controls.Add(Me.cmdCancel)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmQueryTool"
        Me.Text = "Query Tool"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
