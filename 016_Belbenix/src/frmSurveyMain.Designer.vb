Partial Class frmSurveyMain
    Inherits WC_WindowsForm

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents cmdLast As System.Windows.Forms.Button
    Friend WithEvents cmdNext As System.Windows.Forms.Button
    Friend WithEvents cmdPrevious As System.Windows.Forms.Button
    Friend WithEvents cmdFirst As System.Windows.Forms.Button
    Public WithEvents txtSQLText As System.Windows.Forms.TextBox
    Friend WithEvents cmdNew As System.Windows.Forms.Button
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmdDelete As System.Windows.Forms.Button
    Friend WithEvents cmdLookup As System.Windows.Forms.Button
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtDescr As System.Windows.Forms.TextBox
    Friend WithEvents lblID As System.Windows.Forms.Label
    Friend WithEvents txtSurveyID As System.Windows.Forms.TextBox
    Friend WithEvents txtTitle As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dteEndDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dteStartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents daSurveys As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlDeleteCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlInsertCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlSelectCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlUpdateCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents DsSurveys1 As Belbenix.dsSurveys
    Friend WithEvents daSurveyQuestions As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlSelectCommand2 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlInsertCommand2 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlUpdateCommand2 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlDeleteCommand2 As System.Data.SqlClient.SqlCommand
    Friend WithEvents DsSurveyQuestions1 As Belbenix.dsSurveyQuestions
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents DsSurveyAnswers1 As Belbenix.dsSurveyAnswers
    Friend WithEvents cmdExcelExportQuestions As System.Windows.Forms.Button
    Friend WithEvents cmdExcelExportAnswers As System.Windows.Forms.Button
    Friend WithEvents SqlSelectCommand3 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlInsertCommand3 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlUpdateCommand3 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlDeleteCommand3 As System.Data.SqlClient.SqlCommand
    Friend WithEvents daSurveyAnswers As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents dgQuestions As Xceed.Grid.GridControl
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Friend WithEvents GroupByRow1 As Xceed.Grid.GroupByRow
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents colQuestionID As Xceed.Grid.DataBoundColumn
    Friend WithEvents colSurveyID As Xceed.Grid.DataBoundColumn
    Friend WithEvents colQuestion As Xceed.Grid.DataBoundColumn
    Friend WithEvents colAnswerUI As Xceed.Grid.DataBoundColumn
    Friend WithEvents colAnswerOrder As Xceed.Grid.DataBoundColumn
    Friend WithEvents celldataRowTemplate1QuestionID As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1SurveyID As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Question As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1AnswerUI As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1AnswerOrder As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1QuestionID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1SurveyID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Question As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1AnswerUI As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1AnswerOrder As Xceed.Grid.ColumnManagerCell
    Friend WithEvents dgAnswers As Xceed.Grid.GridControl
    Friend WithEvents dataRowTemplate2 As Xceed.Grid.DataRow
    Friend WithEvents GroupByRow2 As Xceed.Grid.GroupByRow
    Friend WithEvents ColumnManagerRow2 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents colAnswerID As Xceed.Grid.DataBoundColumn
    Friend WithEvents colSurveyID1 As Xceed.Grid.DataBoundColumn
    Friend WithEvents colQuestionID1 As Xceed.Grid.DataBoundColumn
    Friend WithEvents colProfileID As Xceed.Grid.DataBoundColumn
    Friend WithEvents colAnswer As Xceed.Grid.DataBoundColumn
    Friend WithEvents colDateCreated As Xceed.Grid.DataBoundColumn
    Friend WithEvents colDateChanged As Xceed.Grid.DataBoundColumn
    Friend WithEvents colResponseID As Xceed.Grid.DataBoundColumn
    Friend WithEvents celldataRowTemplate2AnswerID As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2SurveyID As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2QuestionID As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2ProfileID As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2Answer As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2DateCreated As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2DateChanged As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2ResponseID As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow2AnswerID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow2SurveyID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow2QuestionID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow2ProfileID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow2Answer As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow2DateCreated As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow2DateChanged As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow2ResponseID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lnkViewSurvey As System.Windows.Forms.LinkLabel
    Friend WithEvents ddNavigator As System.Windows.Forms.ComboBox
    Friend WithEvents chkOpen As System.Windows.Forms.CheckBox

    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSurveyMain))
        Me.txtSurveyID = New System.Windows.Forms.TextBox()
        Me.DsSurveys1 = New Belbenix.dsSurveys()
        Me.lblID = New System.Windows.Forms.Label()
        Me.cmdLast = New System.Windows.Forms.Button()
        Me.cmdNext = New System.Windows.Forms.Button()
        Me.cmdPrevious = New System.Windows.Forms.Button()
        Me.cmdFirst = New System.Windows.Forms.Button()
        Me.txtSQLText = New System.Windows.Forms.TextBox()
        Me.cmdNew = New System.Windows.Forms.Button()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.cmdDelete = New System.Windows.Forms.Button()
        Me.cmdLookup = New System.Windows.Forms.Button()
        Me.txtDescr = New System.Windows.Forms.TextBox()
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtTitle = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dteEndDate = New System.Windows.Forms.DateTimePicker()
        Me.dteStartDate = New System.Windows.Forms.DateTimePicker()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.daSurveys = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlDeleteCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlInsertCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlUpdateCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.daSurveyQuestions = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlDeleteCommand2 = New System.Data.SqlClient.SqlCommand()
        Me.SqlInsertCommand2 = New System.Data.SqlClient.SqlCommand()
        Me.SqlSelectCommand2 = New System.Data.SqlClient.SqlCommand()
        Me.SqlUpdateCommand2 = New System.Data.SqlClient.SqlCommand()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dgQuestions = New Xceed.Grid.GridControl()
        Me.colQuestionID = New Xceed.Grid.DataBoundColumn()
        Me.colSurveyID = New Xceed.Grid.DataBoundColumn()
        Me.colQuestion = New Xceed.Grid.DataBoundColumn()
        Me.colAnswerUI = New Xceed.Grid.DataBoundColumn()
        Me.colAnswerOrder = New Xceed.Grid.DataBoundColumn()
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate1QuestionID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1SurveyID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Question = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1AnswerUI = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1AnswerOrder = New Xceed.Grid.DataCell()
        Me.DsSurveyQuestions1 = New Belbenix.dsSurveyQuestions()
        Me.GroupByRow1 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow1QuestionID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1SurveyID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Question = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1AnswerUI = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1AnswerOrder = New Xceed.Grid.ColumnManagerCell()
        Me.cmdExcelExportQuestions = New System.Windows.Forms.Button()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.dgAnswers = New Xceed.Grid.GridControl()
        Me.colAnswerID = New Xceed.Grid.DataBoundColumn()
        Me.colSurveyID1 = New Xceed.Grid.DataBoundColumn()
        Me.colQuestionID1 = New Xceed.Grid.DataBoundColumn()
        Me.colProfileID = New Xceed.Grid.DataBoundColumn()
        Me.colAnswer = New Xceed.Grid.DataBoundColumn()
        Me.colDateCreated = New Xceed.Grid.DataBoundColumn()
        Me.colDateChanged = New Xceed.Grid.DataBoundColumn()
        Me.colResponseID = New Xceed.Grid.DataBoundColumn()
        Me.dataRowTemplate2 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate2AnswerID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2SurveyID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2QuestionID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2ProfileID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Answer = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2DateCreated = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2DateChanged = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2ResponseID = New Xceed.Grid.DataCell()
        Me.DsSurveyAnswers1 = New Belbenix.dsSurveyAnswers()
        Me.GroupByRow2 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow2 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow2AnswerID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2SurveyID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2QuestionID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2ProfileID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Answer = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2DateCreated = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2DateChanged = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2ResponseID = New Xceed.Grid.ColumnManagerCell()
        Me.cmdExcelExportAnswers = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.daSurveyAnswers = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlDeleteCommand3 = New System.Data.SqlClient.SqlCommand()
        Me.SqlInsertCommand3 = New System.Data.SqlClient.SqlCommand()
        Me.SqlSelectCommand3 = New System.Data.SqlClient.SqlCommand()
        Me.SqlUpdateCommand3 = New System.Data.SqlClient.SqlCommand()
        Me.chkOpen = New System.Windows.Forms.CheckBox()
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.MenuItem2 = New System.Windows.Forms.MenuItem()
        Me.MenuItem3 = New System.Windows.Forms.MenuItem()
        Me.MenuItem4 = New System.Windows.Forms.MenuItem()
        Me.lnkViewSurvey = New System.Windows.Forms.LinkLabel()
        Me.ddNavigator = New System.Windows.Forms.ComboBox()
        CType(Me.DsSurveys1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.dgQuestions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsSurveyQuestions1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        CType(Me.dgAnswers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsSurveyAnswers1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtSurveyID
        '
        Me.txtSurveyID.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSurveyID.BackColor = System.Drawing.SystemColors.Control
        Me.txtSurveyID.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtSurveyID.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsSurveys1, "Survey.SurveyID", True))
        Me.txtSurveyID.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSurveyID.Location = New System.Drawing.Point(684, 24)
        Me.txtSurveyID.Name = "txtSurveyID"
        Me.txtSurveyID.ReadOnly = True
        Me.txtSurveyID.Size = New System.Drawing.Size(86, 15)
        Me.txtSurveyID.TabIndex = 22
        '
        'DsSurveys1
        '
        Me.DsSurveys1.DataSetName = "dsSurveys"
        Me.DsSurveys1.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DsSurveys1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'lblID
        '
        Me.lblID.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblID.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblID.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblID.Location = New System.Drawing.Point(602, 24)
        Me.lblID.Name = "lblID"
        Me.lblID.Size = New System.Drawing.Size(80, 16)
        Me.lblID.TabIndex = 21
        Me.lblID.Text = "Survey ID"
        Me.lblID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmdLast
        '
        Me.cmdLast.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdLast.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdLast.Location = New System.Drawing.Point(732, 0)
        Me.cmdLast.Name = "cmdLast"
        Me.cmdLast.Size = New System.Drawing.Size(40, 23)
        Me.cmdLast.TabIndex = 20
        Me.cmdLast.Text = ">>"
        '
        'cmdNext
        '
        Me.cmdNext.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdNext.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdNext.Location = New System.Drawing.Point(692, 0)
        Me.cmdNext.Name = "cmdNext"
        Me.cmdNext.Size = New System.Drawing.Size(40, 23)
        Me.cmdNext.TabIndex = 19
        Me.cmdNext.Text = ">"
        '
        'cmdPrevious
        '
        Me.cmdPrevious.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdPrevious.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrevious.Location = New System.Drawing.Point(652, 0)
        Me.cmdPrevious.Name = "cmdPrevious"
        Me.cmdPrevious.Size = New System.Drawing.Size(40, 23)
        Me.cmdPrevious.TabIndex = 18
        Me.cmdPrevious.Text = "<"
        '
        'cmdFirst
        '
        Me.cmdFirst.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdFirst.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdFirst.Location = New System.Drawing.Point(612, 0)
        Me.cmdFirst.Name = "cmdFirst"
        Me.cmdFirst.Size = New System.Drawing.Size(40, 23)
        Me.cmdFirst.TabIndex = 17
        Me.cmdFirst.Text = "<<"
        '
        'txtSQLText
        '
        Me.txtSQLText.Location = New System.Drawing.Point(536, 22)
        Me.txtSQLText.Name = "txtSQLText"
        Me.txtSQLText.Size = New System.Drawing.Size(32, 22)
        Me.txtSQLText.TabIndex = 38
        Me.txtSQLText.Visible = False
        '
        'cmdNew
        '
        Me.cmdNew.Location = New System.Drawing.Point(0, 0)
        Me.cmdNew.Name = "cmdNew"
        Me.cmdNew.Size = New System.Drawing.Size(60, 25)
        Me.cmdNew.TabIndex = 39
        Me.cmdNew.Text = "New"
        '
        'cmdSave
        '
        Me.cmdSave.Location = New System.Drawing.Point(59, 0)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(60, 25)
        Me.cmdSave.TabIndex = 43
        Me.cmdSave.Text = "Save"
        '
        'cmdDelete
        '
        Me.cmdDelete.Location = New System.Drawing.Point(177, 0)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(60, 25)
        Me.cmdDelete.TabIndex = 40
        Me.cmdDelete.Text = "Delete"
        '
        'cmdLookup
        '
        Me.cmdLookup.Location = New System.Drawing.Point(118, 0)
        Me.cmdLookup.Name = "cmdLookup"
        Me.cmdLookup.Size = New System.Drawing.Size(60, 25)
        Me.cmdLookup.TabIndex = 41
        Me.cmdLookup.Text = "Search"
        '
        'txtDescr
        '
        Me.txtDescr.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDescr.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsSurveys1, "Survey.Descr", True))
        Me.txtDescr.Location = New System.Drawing.Point(12, 156)
        Me.txtDescr.MaxLength = 4000
        Me.txtDescr.Multiline = True
        Me.txtDescr.Name = "txtDescr"
        Me.txtDescr.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDescr.Size = New System.Drawing.Size(756, 104)
        Me.txtDescr.TabIndex = 45
        '
        'SqlConnection1
        '
        Me.SqlConnection1.ConnectionString = BelreNo.WC_ApplicationManager.ApplicationInstance.ConnectionString
        Me.SqlConnection1.FireInfoMessageEventOnUserErrors = False
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(16, 140)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(296, 16)
        Me.Label3.TabIndex = 50
        Me.Label3.Text = "Survey Description"
        '
        'txtTitle
        '
        Me.txtTitle.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTitle.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsSurveys1, "Survey.Title", True))
        Me.txtTitle.Location = New System.Drawing.Point(16, 45)
        Me.txtTitle.MaxLength = 4000
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.Size = New System.Drawing.Size(756, 22)
        Me.txtTitle.TabIndex = 59
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(16, 28)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(296, 14)
        Me.Label2.TabIndex = 60
        Me.Label2.Text = "Survey Title"
        '
        'dteEndDate
        '
        Me.dteEndDate.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.DsSurveys1, "Survey.EndDate", True))
        Me.dteEndDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dteEndDate.Location = New System.Drawing.Point(142, 111)
        Me.dteEndDate.Name = "dteEndDate"
        Me.dteEndDate.Size = New System.Drawing.Size(120, 22)
        Me.dteEndDate.TabIndex = 62
        '
        'dteStartDate
        '
        Me.dteStartDate.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.DsSurveys1, "Survey.StartDate", True))
        Me.dteStartDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dteStartDate.Location = New System.Drawing.Point(16, 111)
        Me.dteStartDate.Name = "dteStartDate"
        Me.dteStartDate.Size = New System.Drawing.Size(120, 22)
        Me.dteStartDate.TabIndex = 61
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(16, 95)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(96, 16)
        Me.Label4.TabIndex = 63
        Me.Label4.Text = "Start Date"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(142, 95)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(96, 16)
        Me.Label5.TabIndex = 64
        Me.Label5.Text = "End Date"
        '
        'daSurveys
        '
        Me.daSurveys.DeleteCommand = Me.SqlDeleteCommand1
        Me.daSurveys.InsertCommand = Me.SqlInsertCommand1
        Me.daSurveys.SelectCommand = Me.SqlSelectCommand1
        Me.daSurveys.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Survey", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("SurveyID", "SurveyID"), New System.Data.Common.DataColumnMapping("Title", "Title"), New System.Data.Common.DataColumnMapping("Descr", "Descr"), New System.Data.Common.DataColumnMapping("IsOpen", "IsOpen"), New System.Data.Common.DataColumnMapping("StartDate", "StartDate"), New System.Data.Common.DataColumnMapping("EndDate", "EndDate"), New System.Data.Common.DataColumnMapping("DateCreated", "DateCreated"), New System.Data.Common.DataColumnMapping("DateChanged", "DateChanged")})})
        Me.daSurveys.UpdateCommand = Me.SqlUpdateCommand1
        '
        'SqlDeleteCommand1
        '
        Me.SqlDeleteCommand1.CommandText = resources.GetString("SqlDeleteCommand1.CommandText")
        Me.SqlDeleteCommand1.Connection = Me.SqlConnection1
        Me.SqlDeleteCommand1.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@Original_SurveyID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SurveyID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_DateChanged", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateChanged", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_DateCreated", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateCreated", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_EndDate", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EndDate", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_IsOpen", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsOpen", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_StartDate", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "StartDate", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Title", System.Data.SqlDbType.NVarChar, 254, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Title", System.Data.DataRowVersion.Original, Nothing)})
        '
        'SqlInsertCommand1
        '
        Me.SqlInsertCommand1.CommandText = resources.GetString("SqlInsertCommand1.CommandText")
        Me.SqlInsertCommand1.Connection = Me.SqlConnection1
        Me.SqlInsertCommand1.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@Title", System.Data.SqlDbType.NVarChar, 254, "Title"), New System.Data.SqlClient.SqlParameter("@Descr", System.Data.SqlDbType.VarChar, 2147483647, "Descr"), New System.Data.SqlClient.SqlParameter("@IsOpen", System.Data.SqlDbType.Bit, 1, "IsOpen"), New System.Data.SqlClient.SqlParameter("@StartDate", System.Data.SqlDbType.DateTime, 8, "StartDate"), New System.Data.SqlClient.SqlParameter("@EndDate", System.Data.SqlDbType.DateTime, 8, "EndDate"), New System.Data.SqlClient.SqlParameter("@DateCreated", System.Data.SqlDbType.DateTime, 8, "DateCreated"), New System.Data.SqlClient.SqlParameter("@DateChanged", System.Data.SqlDbType.DateTime, 8, "DateChanged")})
        '
        'SqlSelectCommand1
        '
        Me.SqlSelectCommand1.CommandText = "SELECT SurveyID, Title, Descr, IsOpen, StartDate, EndDate, DateCreated, DateChanged FROM Survey"
        Me.SqlSelectCommand1.Connection = Me.SqlConnection1
        '
        'SqlUpdateCommand1
        '
        Me.SqlUpdateCommand1.CommandText = resources.GetString("SqlUpdateCommand1.CommandText")
        Me.SqlUpdateCommand1.Connection = Me.SqlConnection1
        Me.SqlUpdateCommand1.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@Title", System.Data.SqlDbType.NVarChar, 254, "Title"), New System.Data.SqlClient.SqlParameter("@Descr", System.Data.SqlDbType.VarChar, 2147483647, "Descr"), New System.Data.SqlClient.SqlParameter("@IsOpen", System.Data.SqlDbType.Bit, 1, "IsOpen"), New System.Data.SqlClient.SqlParameter("@StartDate", System.Data.SqlDbType.DateTime, 8, "StartDate"), New System.Data.SqlClient.SqlParameter("@EndDate", System.Data.SqlDbType.DateTime, 8, "EndDate"), New System.Data.SqlClient.SqlParameter("@DateCreated", System.Data.SqlDbType.DateTime, 8, "DateCreated"), New System.Data.SqlClient.SqlParameter("@DateChanged", System.Data.SqlDbType.DateTime, 8, "DateChanged"), New System.Data.SqlClient.SqlParameter("@Original_SurveyID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SurveyID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_DateChanged", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateChanged", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_DateCreated", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateCreated", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_EndDate", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EndDate", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_IsOpen", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsOpen", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_StartDate", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "StartDate", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Title", System.Data.SqlDbType.NVarChar, 254, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Title", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@SurveyID", System.Data.SqlDbType.Int, 4, "SurveyID")})
        '
        'daSurveyQuestions
        '
        Me.daSurveyQuestions.DeleteCommand = Me.SqlDeleteCommand2
        Me.daSurveyQuestions.InsertCommand = Me.SqlInsertCommand2
        Me.daSurveyQuestions.SelectCommand = Me.SqlSelectCommand2
        Me.daSurveyQuestions.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "SurveyQuestions", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("QuestionID", "QuestionID"), New System.Data.Common.DataColumnMapping("SurveyID", "SurveyID"), New System.Data.Common.DataColumnMapping("Question", "Question"), New System.Data.Common.DataColumnMapping("AnswerUI", "AnswerUI"), New System.Data.Common.DataColumnMapping("AnswerOrder", "AnswerOrder")})})
        Me.daSurveyQuestions.UpdateCommand = Me.SqlUpdateCommand2
        '
        'SqlDeleteCommand2
        '
        Me.SqlDeleteCommand2.CommandText = resources.GetString("SqlDeleteCommand2.CommandText")
        Me.SqlDeleteCommand2.Connection = Me.SqlConnection1
        Me.SqlDeleteCommand2.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@Original_QuestionID", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "QuestionID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_SurveyID", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SurveyID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@IsNull_AnswerUI", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "AnswerUI", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), New System.Data.SqlClient.SqlParameter("@Original_AnswerUI", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AnswerUI", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@IsNull_AnswerOrder", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "AnswerOrder", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), New System.Data.SqlClient.SqlParameter("@Original_AnswerOrder", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AnswerOrder", System.Data.DataRowVersion.Original, Nothing)})
        '
        'SqlInsertCommand2
        '
        Me.SqlInsertCommand2.CommandText = resources.GetString("SqlInsertCommand2.CommandText")
        Me.SqlInsertCommand2.Connection = Me.SqlConnection1
        Me.SqlInsertCommand2.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@SurveyID", System.Data.SqlDbType.Int, 0, "SurveyID"), New System.Data.SqlClient.SqlParameter("@Question", System.Data.SqlDbType.Text, 0, "Question"), New System.Data.SqlClient.SqlParameter("@AnswerUI", System.Data.SqlDbType.NVarChar, 0, "AnswerUI"), New System.Data.SqlClient.SqlParameter("@AnswerOrder", System.Data.SqlDbType.Int, 0, "AnswerOrder")})
        '
        'SqlSelectCommand2
        '
        Me.SqlSelectCommand2.CommandText = "SELECT * FROM SurveyQuestions"
        Me.SqlSelectCommand2.Connection = Me.SqlConnection1
        '
        'SqlUpdateCommand2
        '
        Me.SqlUpdateCommand2.CommandText = resources.GetString("SqlUpdateCommand2.CommandText")
        Me.SqlUpdateCommand2.Connection = Me.SqlConnection1
        Me.SqlUpdateCommand2.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@SurveyID", System.Data.SqlDbType.Int, 0, "SurveyID"), New System.Data.SqlClient.SqlParameter("@Question", System.Data.SqlDbType.Text, 0, "Question"), New System.Data.SqlClient.SqlParameter("@AnswerUI", System.Data.SqlDbType.NVarChar, 0, "AnswerUI"), New System.Data.SqlClient.SqlParameter("@AnswerOrder", System.Data.SqlDbType.Int, 0, "AnswerOrder"), New System.Data.SqlClient.SqlParameter("@Original_QuestionID", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "QuestionID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_SurveyID", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SurveyID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@IsNull_AnswerUI", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "AnswerUI", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), New System.Data.SqlClient.SqlParameter("@Original_AnswerUI", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AnswerUI", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@IsNull_AnswerOrder", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "AnswerOrder", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), New System.Data.SqlClient.SqlParameter("@Original_AnswerOrder", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AnswerOrder", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@QuestionID", System.Data.SqlDbType.Int, 4, "QuestionID")})
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Location = New System.Drawing.Point(12, 266)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(764, 238)
        Me.TabControl1.TabIndex = 67
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Label1)
        Me.TabPage2.Controls.Add(Me.dgQuestions)
        Me.TabPage2.Controls.Add(Me.cmdExcelExportQuestions)
        Me.TabPage2.Location = New System.Drawing.Point(4, 23)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(756, 211)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Questions"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(5, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(296, 16)
        Me.Label1.TabIndex = 70
        Me.Label1.Text = "Survey Answers"
        '
        'dgQuestions
        '
        Me.dgQuestions.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgQuestions.Columns.Add(Me.colQuestionID)
        Me.dgQuestions.Columns.Add(Me.colSurveyID)
        Me.dgQuestions.Columns.Add(Me.colQuestion)
        Me.dgQuestions.Columns.Add(Me.colAnswerUI)
        Me.dgQuestions.Columns.Add(Me.colAnswerOrder)
        Me.dgQuestions.DataMember = "SurveyQuestions"
        Me.dgQuestions.DataRowTemplate = Me.dataRowTemplate1
        Me.dgQuestions.DataSource = Me.DsSurveyQuestions1
        Me.dgQuestions.FixedHeaderRows.Add(Me.GroupByRow1)
        Me.dgQuestions.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.dgQuestions.Location = New System.Drawing.Point(8, 27)
        Me.dgQuestions.Name = "dgQuestions"
        Me.dgQuestions.SelectionMode = System.Windows.Forms.SelectionMode.One
        Me.dgQuestions.Size = New System.Drawing.Size(740, 170)
        Me.dgQuestions.TabIndex = 69
        '
        'colQuestionID
        '
        Me.colQuestionID.ReadOnly = True
        Me.colQuestionID.Title = "QuestionID"
        Me.colQuestionID.VisibleIndex = 3
        Me.colQuestionID.Initialize("QuestionID")
        '
        'colSurveyID
        '
        Me.colSurveyID.Title = "SurveyID"
        Me.colSurveyID.Visible = False
        Me.colSurveyID.VisibleIndex = 4
        Me.colSurveyID.Initialize("SurveyID")
        '
        'colQuestion
        '
        Me.colQuestion.Title = "Question"
        Me.colQuestion.VisibleIndex = 0
        Me.colQuestion.Width = 452
        Me.colQuestion.Initialize("Question")
        '
        'colAnswerUI
        '
        Me.colAnswerUI.ReadOnly = True
        Me.colAnswerUI.Title = "Answer User Interface"
        Me.colAnswerUI.VisibleIndex = 2
        Me.colAnswerUI.Width = 157
        Me.colAnswerUI.Initialize("AnswerUI")
        '
        'colAnswerOrder
        '
        Me.colAnswerOrder.Title = "Answer Order"
        Me.colAnswerOrder.VisibleIndex = 1
        Me.colAnswerOrder.Width = 113
        Me.colAnswerOrder.Initialize("AnswerOrder")
        '
        'dataRowTemplate1
        '
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1QuestionID)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1SurveyID)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Question)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1AnswerUI)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1AnswerOrder)
        Me.celldataRowTemplate1QuestionID.Initialize("QuestionID")
        Me.celldataRowTemplate1SurveyID.Initialize("SurveyID")
        Me.celldataRowTemplate1Question.Initialize("Question")
        Me.celldataRowTemplate1AnswerUI.Initialize("AnswerUI")
        Me.celldataRowTemplate1AnswerOrder.Initialize("AnswerOrder")
        '
        'DsSurveyQuestions1
        '
        Me.DsSurveyQuestions1.DataSetName = "dsSurveyQuestions"
        Me.DsSurveyQuestions1.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DsSurveyQuestions1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'GroupByRow1
        '
        Me.GroupByRow1.BackColor = System.Drawing.SystemColors.Control
        '
        'ColumnManagerRow1
        '
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1QuestionID)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1SurveyID)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Question)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1AnswerUI)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1AnswerOrder)
        Me.cellColumnManagerRow1QuestionID.Initialize("QuestionID")
        Me.cellColumnManagerRow1SurveyID.Initialize("SurveyID")
        Me.cellColumnManagerRow1Question.Initialize("Question")
        Me.cellColumnManagerRow1AnswerUI.Initialize("AnswerUI")
        Me.cellColumnManagerRow1AnswerOrder.Initialize("AnswerOrder")
        '
        'cmdExcelExportQuestions
        '
        Me.cmdExcelExportQuestions.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdExcelExportQuestions.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdExcelExportQuestions.Image = CType(resources.GetObject("cmdExcelExportQuestions.Image"), System.Drawing.Image)
        Me.cmdExcelExportQuestions.Location = New System.Drawing.Point(724, 4)
        Me.cmdExcelExportQuestions.Name = "cmdExcelExportQuestions"
        Me.cmdExcelExportQuestions.Size = New System.Drawing.Size(24, 23)
        Me.cmdExcelExportQuestions.TabIndex = 68
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.dgAnswers)
        Me.TabPage3.Controls.Add(Me.cmdExcelExportAnswers)
        Me.TabPage3.Controls.Add(Me.Label6)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(756, 212)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Answers"
        '
        'dgAnswers
        '
        Me.dgAnswers.Columns.Add(Me.colAnswerID)
        Me.dgAnswers.Columns.Add(Me.colSurveyID1)
        Me.dgAnswers.Columns.Add(Me.colQuestionID1)
        Me.dgAnswers.Columns.Add(Me.colProfileID)
        Me.dgAnswers.Columns.Add(Me.colAnswer)
        Me.dgAnswers.Columns.Add(Me.colDateCreated)
        Me.dgAnswers.Columns.Add(Me.colDateChanged)
        Me.dgAnswers.Columns.Add(Me.colResponseID)
        Me.dgAnswers.DataMember = "SurveyAnswers"
        Me.dgAnswers.DataRowTemplate = Me.dataRowTemplate2
        Me.dgAnswers.DataSource = Me.DsSurveyAnswers1
        Me.dgAnswers.FixedHeaderRows.Add(Me.GroupByRow2)
        Me.dgAnswers.FixedHeaderRows.Add(Me.ColumnManagerRow2)
        Me.dgAnswers.Location = New System.Drawing.Point(8, 27)
        Me.dgAnswers.Name = "dgAnswers"
        Me.dgAnswers.ReadOnly = True
        Me.dgAnswers.SelectionMode = System.Windows.Forms.SelectionMode.One
        Me.dgAnswers.SingleClickEdit = False
        Me.dgAnswers.Size = New System.Drawing.Size(736, 178)
        Me.dgAnswers.TabIndex = 71
        '
        'colAnswerID
        '
        Me.colAnswerID.Title = "Answer ID"
        Me.colAnswerID.VisibleIndex = 3
        Me.colAnswerID.Initialize("AnswerID")
        '
        'colSurveyID1
        '
        Me.colSurveyID1.Title = "SurveyID"
        Me.colSurveyID1.Visible = False
        Me.colSurveyID1.VisibleIndex = 4
        Me.colSurveyID1.Initialize("SurveyID")
        '
        'colQuestionID1
        '
        Me.colQuestionID1.Title = "Question ID"
        Me.colQuestionID1.VisibleIndex = 5
        Me.colQuestionID1.Initialize("QuestionID")
        '
        'colProfileID
        '
        Me.colProfileID.Title = "ProfileID"
        Me.colProfileID.VisibleIndex = 2
        Me.colProfileID.Initialize("ProfileID")
        '
        'colAnswer
        '
        Me.colAnswer.Title = "Answer"
        Me.colAnswer.VisibleIndex = 1
        Me.colAnswer.Width = 505
        Me.colAnswer.Initialize("Answer")
        '
        'colDateCreated
        '
        Me.colDateCreated.FormatSpecifier = "d"
        Me.colDateCreated.Title = "Date Created"
        Me.colDateCreated.VisibleIndex = 6
        Me.colDateCreated.Initialize("DateCreated")
        '
        'colDateChanged
        '
        Me.colDateChanged.FormatSpecifier = "d"
        Me.colDateChanged.Title = "Date Changed"
        Me.colDateChanged.VisibleIndex = 7
        Me.colDateChanged.Initialize("DateChanged")
        '
        'colResponseID
        '
        Me.colResponseID.Title = "Response ID"
        Me.colResponseID.VisibleIndex = 0
        Me.colResponseID.Initialize("ResponseID")
        '
        'dataRowTemplate2
        '
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2AnswerID)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2SurveyID)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2QuestionID)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2ProfileID)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Answer)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2DateCreated)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2DateChanged)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2ResponseID)
        Me.celldataRowTemplate2AnswerID.Initialize("AnswerID")
        Me.celldataRowTemplate2SurveyID.Initialize("SurveyID")
        Me.celldataRowTemplate2QuestionID.Initialize("QuestionID")
        Me.celldataRowTemplate2ProfileID.Initialize("ProfileID")
        Me.celldataRowTemplate2Answer.Initialize("Answer")
        Me.celldataRowTemplate2DateCreated.Initialize("DateCreated")
        Me.celldataRowTemplate2DateChanged.Initialize("DateChanged")
        Me.celldataRowTemplate2ResponseID.Initialize("ResponseID")
        '
        'DsSurveyAnswers1
        '
        Me.DsSurveyAnswers1.DataSetName = "dsSurveyAnswers"
        Me.DsSurveyAnswers1.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DsSurveyAnswers1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'GroupByRow2
        '
        Me.GroupByRow2.BackColor = System.Drawing.SystemColors.Control
        '
        'ColumnManagerRow2
        '
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2AnswerID)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2SurveyID)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2QuestionID)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2ProfileID)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Answer)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2DateCreated)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2DateChanged)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2ResponseID)
        Me.cellColumnManagerRow2AnswerID.Initialize("AnswerID")
        Me.cellColumnManagerRow2SurveyID.Initialize("SurveyID")
        Me.cellColumnManagerRow2QuestionID.Initialize("QuestionID")
        Me.cellColumnManagerRow2ProfileID.Initialize("ProfileID")
        Me.cellColumnManagerRow2Answer.Initialize("Answer")
        Me.cellColumnManagerRow2DateCreated.Initialize("DateCreated")
        Me.cellColumnManagerRow2DateChanged.Initialize("DateChanged")
        Me.cellColumnManagerRow2ResponseID.Initialize("ResponseID")
        '
        'cmdExcelExportAnswers
        '
        Me.cmdExcelExportAnswers.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdExcelExportAnswers.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdExcelExportAnswers.Image = CType(resources.GetObject("cmdExcelExportAnswers.Image"), System.Drawing.Image)
        Me.cmdExcelExportAnswers.Location = New System.Drawing.Point(720, 4)
        Me.cmdExcelExportAnswers.Name = "cmdExcelExportAnswers"
        Me.cmdExcelExportAnswers.Size = New System.Drawing.Size(24, 23)
        Me.cmdExcelExportAnswers.TabIndex = 70
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(8, 8)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(296, 16)
        Me.Label6.TabIndex = 69
        Me.Label6.Text = "Survey Answers"
        '
        'daSurveyAnswers
        '
        Me.daSurveyAnswers.DeleteCommand = Me.SqlDeleteCommand3
        Me.daSurveyAnswers.InsertCommand = Me.SqlInsertCommand3
        Me.daSurveyAnswers.SelectCommand = Me.SqlSelectCommand3
        Me.daSurveyAnswers.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "SurveyAnswers", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("AnswerID", "AnswerID"), New System.Data.Common.DataColumnMapping("SurveyID", "SurveyID"), New System.Data.Common.DataColumnMapping("QuestionID", "QuestionID"), New System.Data.Common.DataColumnMapping("ProfileID", "ProfileID"), New System.Data.Common.DataColumnMapping("Answer", "Answer"), New System.Data.Common.DataColumnMapping("DateCreated", "DateCreated"), New System.Data.Common.DataColumnMapping("DateChanged", "DateChanged"), New System.Data.Common.DataColumnMapping("ResponseID", "ResponseID")})})
        Me.daSurveyAnswers.UpdateCommand = Me.SqlUpdateCommand3
        '
        'SqlDeleteCommand3
        '
        Me.SqlDeleteCommand3.CommandText = resources.GetString("SqlDeleteCommand3.CommandText")
        Me.SqlDeleteCommand3.Connection = Me.SqlConnection1
        Me.SqlDeleteCommand3.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@Original_AnswerID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AnswerID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_DateChanged", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateChanged", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_DateCreated", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateCreated", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_ProfileID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ProfileID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_QuestionID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "QuestionID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_ResponseID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ResponseID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_SurveyID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SurveyID", System.Data.DataRowVersion.Original, Nothing)})
        '
        'SqlInsertCommand3
        '
        Me.SqlInsertCommand3.CommandText = resources.GetString("SqlInsertCommand3.CommandText")
        Me.SqlInsertCommand3.Connection = Me.SqlConnection1
        Me.SqlInsertCommand3.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@SurveyID", System.Data.SqlDbType.Int, 4, "SurveyID"), New System.Data.SqlClient.SqlParameter("@QuestionID", System.Data.SqlDbType.Int, 4, "QuestionID"), New System.Data.SqlClient.SqlParameter("@ProfileID", System.Data.SqlDbType.Int, 4, "ProfileID"), New System.Data.SqlClient.SqlParameter("@Answer", System.Data.SqlDbType.VarChar, 2147483647, "Answer"), New System.Data.SqlClient.SqlParameter("@DateCreated", System.Data.SqlDbType.DateTime, 8, "DateCreated"), New System.Data.SqlClient.SqlParameter("@DateChanged", System.Data.SqlDbType.DateTime, 8, "DateChanged"), New System.Data.SqlClient.SqlParameter("@ResponseID", System.Data.SqlDbType.Int, 4, "ResponseID")})
        '
        'SqlSelectCommand3
        '
        Me.SqlSelectCommand3.CommandText = "SELECT AnswerID, SurveyID, QuestionID, ProfileID, Answer, DateCreated, DateChanged, ResponseID FROM SurveyAnswers"
        Me.SqlSelectCommand3.Connection = Me.SqlConnection1
        '
        'SqlUpdateCommand3
        '
        Me.SqlUpdateCommand3.CommandText = resources.GetString("SqlUpdateCommand3.CommandText")
        Me.SqlUpdateCommand3.Connection = Me.SqlConnection1
        Me.SqlUpdateCommand3.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@SurveyID", System.Data.SqlDbType.Int, 4, "SurveyID"), New System.Data.SqlClient.SqlParameter("@QuestionID", System.Data.SqlDbType.Int, 4, "QuestionID"), New System.Data.SqlClient.SqlParameter("@ProfileID", System.Data.SqlDbType.Int, 4, "ProfileID"), New System.Data.SqlClient.SqlParameter("@Answer", System.Data.SqlDbType.VarChar, 2147483647, "Answer"), New System.Data.SqlClient.SqlParameter("@DateCreated", System.Data.SqlDbType.DateTime, 8, "DateCreated"), New System.Data.SqlClient.SqlParameter("@DateChanged", System.Data.SqlDbType.DateTime, 8, "DateChanged"), New System.Data.SqlClient.SqlParameter("@ResponseID", System.Data.SqlDbType.Int, 4, "ResponseID"), New System.Data.SqlClient.SqlParameter("@Original_AnswerID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AnswerID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_DateChanged", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateChanged", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_DateCreated", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateCreated", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_ProfileID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ProfileID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_QuestionID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "QuestionID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_ResponseID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ResponseID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_SurveyID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SurveyID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@AnswerID", System.Data.SqlDbType.Int, 4, "AnswerID")})
        '
        'chkOpen
        '
        Me.chkOpen.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.DsSurveys1, "Survey.IsOpen", True))
        Me.chkOpen.Location = New System.Drawing.Point(16, 71)
        Me.chkOpen.Name = "chkOpen"
        Me.chkOpen.Size = New System.Drawing.Size(120, 24)
        Me.chkOpen.TabIndex = 68
        Me.chkOpen.Text = "Open Survey"
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.MenuItem2, Me.MenuItem3, Me.MenuItem4})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.Text = "New Question"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 1
        Me.MenuItem2.Text = "Delete Question"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 2
        Me.MenuItem3.Text = "-"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 3
        Me.MenuItem4.Text = "Save Changes"
        '
        'lnkViewSurvey
        '
        Me.lnkViewSurvey.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lnkViewSurvey.AutoSize = True
        Me.lnkViewSurvey.Location = New System.Drawing.Point(653, 139)
        Me.lnkViewSurvey.Name = "lnkViewSurvey"
        Me.lnkViewSurvey.Size = New System.Drawing.Size(117, 14)
        Me.lnkViewSurvey.TabIndex = 69
        Me.lnkViewSurvey.TabStop = True
        Me.lnkViewSurvey.Text = "View Web Survey"
        Me.lnkViewSurvey.VisitedLinkColor = System.Drawing.Color.Blue
        '
        'ddNavigator
        '
        Me.ddNavigator.DataSource = Me.DsSurveys1
        Me.ddNavigator.DisplayMember = "Survey.Title"
        Me.ddNavigator.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddNavigator.FormattingEnabled = True
        Me.ddNavigator.Location = New System.Drawing.Point(238, 1)
        Me.ddNavigator.Name = "ddNavigator"
        Me.ddNavigator.Size = New System.Drawing.Size(371, 22)
        Me.ddNavigator.TabIndex = 70
        Me.ddNavigator.ValueMember = "Survey.SurveyID"
        '
        'frmSurveyMain
        '
        Me.ClientSize = New System.Drawing.Size(776, 506)
        Me.Controls.Add(Me.ddNavigator)
        Me.Controls.Add(Me.lnkViewSurvey)
        Me.Controls.Add(Me.chkOpen)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.dteEndDate)
        Me.Controls.Add(Me.dteStartDate)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtTitle)
        Me.Controls.Add(Me.txtDescr)
        Me.Controls.Add(Me.txtSQLText)
        Me.Controls.Add(Me.txtSurveyID)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cmdNew)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.cmdDelete)
        Me.Controls.Add(Me.cmdLookup)
        Me.Controls.Add(Me.lblID)
        Me.Controls.Add(Me.cmdLast)
        Me.Controls.Add(Me.cmdNext)
        Me.Controls.Add(Me.cmdPrevious)
        Me.Controls.Add(Me.cmdFirst)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmSurveyMain"
        Me.Text = "Survey Main"
        CType(Me.DsSurveys1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        CType(Me.dgQuestions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsSurveyQuestions1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        CType(Me.dgAnswers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsSurveyAnswers1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
