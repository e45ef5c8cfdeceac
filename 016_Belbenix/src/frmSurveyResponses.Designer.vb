<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSurveyResponses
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSurveyResponses))
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
        Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.daSurveyResponses = New System.Data.SqlClient.SqlDataAdapter()
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dgSurveyResponses = New Xceed.Grid.GridControl()
        Me.colAnswerID = New Xceed.Grid.DataBoundColumn()
        Me.colSurveyID = New Xceed.Grid.DataBoundColumn()
        Me.colQuestionID = New Xceed.Grid.DataBoundColumn()
        Me.colProfileID = New Xceed.Grid.DataBoundColumn()
        Me.colAnswer = New Xceed.Grid.DataBoundColumn()
        Me.colDateCreated = New Xceed.Grid.DataBoundColumn()
        Me.colDateChanged = New Xceed.Grid.DataBoundColumn()
        Me.colResponseID = New Xceed.Grid.DataBoundColumn()
        Me.colASF = New Xceed.Grid.DataBoundColumn()
        Me.colQuestion = New Xceed.Grid.DataBoundColumn()
        Me.colEventSignUpFName = New Xceed.Grid.DataBoundColumn()
        Me.colEventSignUpLName = New Xceed.Grid.DataBoundColumn()
        Me.colEventSignUpOrganization = New Xceed.Grid.DataBoundColumn()
        Me.colEventAttendeeFName = New Xceed.Grid.DataBoundColumn()
        Me.colEventAttendeeLName = New Xceed.Grid.DataBoundColumn()
        Me.colEventAttendeeOrganization = New Xceed.Grid.DataBoundColumn()
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate1AnswerID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1SurveyID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1QuestionID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ProfileID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Answer = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1DateCreated = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1DateChanged = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ResponseID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ASF = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Question = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1EventSignUpFName = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1EventSignUpLName = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1EventSignUpOrganization = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1EventAttendeeFName = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1EventAttendeeLName = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1EventAttendeeOrganization = New Xceed.Grid.DataCell()
        Me.DsSurveyResponses1 = New Belbenix.dsSurveyResponses()
        Me.GroupByRow1 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow1AnswerID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1SurveyID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1QuestionID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ProfileID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Answer = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1DateCreated = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1DateChanged = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ResponseID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ASF = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Question = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1EventSignUpFName = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1EventSignUpLName = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1EventSignUpOrganization = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1EventAttendeeFName = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1EventAttendeeLName = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1EventAttendeeOrganization = New Xceed.Grid.ColumnManagerCell()
        CType(Me.dgSurveyResponses, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsSurveyResponses1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SqlConnection1
        '
        Me.SqlConnection1.ConnectionString = Global.BelreNo.WC_ApplicationManager.ApplicationInstance.ConnectionString
        Me.SqlConnection1.FireInfoMessageEventOnUserErrors = False
        '
        'SqlSelectCommand1
        '
        Me.SqlSelectCommand1.CommandText = resources.GetString("SqlSelectCommand1.CommandText")
        Me.SqlSelectCommand1.Connection = Me.SqlConnection1
        '
        'daSurveyResponses
        '
        Me.daSurveyResponses.SelectCommand = Me.SqlSelectCommand1
        Me.daSurveyResponses.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "SurveyAnswers", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("AnswerID", "AnswerID"), New System.Data.Common.DataColumnMapping("SurveyID", "SurveyID"), New System.Data.Common.DataColumnMapping("QuestionID", "QuestionID"), New System.Data.Common.DataColumnMapping("ProfileID", "ProfileID"), New System.Data.Common.DataColumnMapping("Answer", "Answer"), New System.Data.Common.DataColumnMapping("DateCreated", "DateCreated"), New System.Data.Common.DataColumnMapping("DateChanged", "DateChanged"), New System.Data.Common.DataColumnMapping("ResponseID", "ResponseID"), New System.Data.Common.DataColumnMapping("ASF", "ASF"), New System.Data.Common.DataColumnMapping("Question", "Question"), New System.Data.Common.DataColumnMapping("EventSignUpFName", "EventSignUpFName"), New System.Data.Common.DataColumnMapping("EventSignUpLName", "EventSignUpLName"), New System.Data.Common.DataColumnMapping("EventSignUpOrganization", "EventSignUpOrganization"), New System.Data.Common.DataColumnMapping("EventAttendeeFName", "EventAttendeeFName"), New System.Data.Common.DataColumnMapping("EventAttendeeLName", "EventAttendeeLName"), New System.Data.Common.DataColumnMapping("EventAttendeeOrganization", "EventAttendeeOrganization")})})
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(13, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(148, 14)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "SURVEY RESPONSES"
        '
        'dgSurveyResponses
        '
        Me.dgSurveyResponses.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
        Me.dgSurveyResponses.Columns.Add(Me.colAnswerID)
        Me.dgSurveyResponses.Columns.Add(Me.colSurveyID)
        Me.dgSurveyResponses.Columns.Add(Me.colQuestionID)
        Me.dgSurveyResponses.Columns.Add(Me.colProfileID)
        Me.dgSurveyResponses.Columns.Add(Me.colAnswer)
        Me.dgSurveyResponses.Columns.Add(Me.colDateCreated)
        Me.dgSurveyResponses.Columns.Add(Me.colDateChanged)
        Me.dgSurveyResponses.Columns.Add(Me.colResponseID)
        Me.dgSurveyResponses.Columns.Add(Me.colASF)
        Me.dgSurveyResponses.Columns.Add(Me.colQuestion)
        Me.dgSurveyResponses.Columns.Add(Me.colEventSignUpFName)
        Me.dgSurveyResponses.Columns.Add(Me.colEventSignUpLName)
        Me.dgSurveyResponses.Columns.Add(Me.colEventSignUpOrganization)
        Me.dgSurveyResponses.Columns.Add(Me.colEventAttendeeFName)
        Me.dgSurveyResponses.Columns.Add(Me.colEventAttendeeLName)
        Me.dgSurveyResponses.Columns.Add(Me.colEventAttendeeOrganization)
        Me.dgSurveyResponses.DataMember = "SurveyAnswers"
        Me.dgSurveyResponses.DataRowTemplate = Me.dataRowTemplate1
        Me.dgSurveyResponses.DataSource = Me.DsSurveyResponses1
        Me.dgSurveyResponses.FixedHeaderRows.Add(Me.GroupByRow1)
        Me.dgSurveyResponses.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.dgSurveyResponses.Location = New System.Drawing.Point(12, 30)
        Me.dgSurveyResponses.Name = "dgSurveyResponses"
        Me.dgSurveyResponses.ReadOnly = True
        Me.dgSurveyResponses.Size = New System.Drawing.Size(718, 470)
        Me.dgSurveyResponses.TabIndex = 0
        '
        'colAnswerID
        '
        Me.colAnswerID.SortDirection = Xceed.Grid.SortDirection.None
        Me.colAnswerID.Title = "AnswerID"
        Me.colAnswerID.VisibleIndex = 10
        Me.colAnswerID.Initialize("AnswerID")
        '
        'colSurveyID
        '
        Me.colSurveyID.SortDirection = Xceed.Grid.SortDirection.None
        Me.colSurveyID.Title = "SurveyID"
        Me.colSurveyID.VisibleIndex = 11
        Me.colSurveyID.Initialize("SurveyID")
        '
        'colQuestionID
        '
        Me.colQuestionID.SortDirection = Xceed.Grid.SortDirection.None
        Me.colQuestionID.Title = "QuestionID"
        Me.colQuestionID.VisibleIndex = 12
        Me.colQuestionID.Initialize("QuestionID")
        '
        'colProfileID
        '
        Me.colProfileID.SortDirection = Xceed.Grid.SortDirection.None
        Me.colProfileID.Title = "ProfileID"
        Me.colProfileID.VisibleIndex = 13
        Me.colProfileID.Initialize("ProfileID")
        '
        'colAnswer
        '
        Me.colAnswer.SortDirection = Xceed.Grid.SortDirection.None
        Me.colAnswer.Title = "Answer"
        Me.colAnswer.VisibleIndex = 2
        Me.colAnswer.Width = 326
        Me.colAnswer.Initialize("Answer")
        '
        'colDateCreated
        '
        Me.colDateCreated.SortDirection = Xceed.Grid.SortDirection.None
        Me.colDateCreated.Title = "DateCreated"
        Me.colDateCreated.VisibleIndex = 14
        Me.colDateCreated.Initialize("DateCreated")
        '
        'colDateChanged
        '
        Me.colDateChanged.SortDirection = Xceed.Grid.SortDirection.None
        Me.colDateChanged.Title = "DateChanged"
        Me.colDateChanged.Visible = False
        Me.colDateChanged.VisibleIndex = 15
        Me.colDateChanged.Initialize("DateChanged")
        '
        'colResponseID
        '
        Me.colResponseID.SortDirection = Xceed.Grid.SortDirection.None
        Me.colResponseID.Title = "Response ID"
        Me.colResponseID.VisibleIndex = 0
        Me.colResponseID.Initialize("ResponseID")
        '
        'colASF
        '
        Me.colASF.SortDirection = Xceed.Grid.SortDirection.None
        Me.colASF.Title = "Profile Name"
        Me.colASF.VisibleIndex = 3
        Me.colASF.Width = 252
        Me.colASF.Initialize("ASF")
        '
        'colQuestion
        '
        Me.colQuestion.SortDirection = Xceed.Grid.SortDirection.None
        Me.colQuestion.Title = "Question"
        Me.colQuestion.VisibleIndex = 1
        Me.colQuestion.Width = 302
        Me.colQuestion.Initialize("Question")
        '
        'colEventSignUpFName
        '
        Me.colEventSignUpFName.SortDirection = Xceed.Grid.SortDirection.None
        Me.colEventSignUpFName.Title = "Event Sign Up First Name"
        Me.colEventSignUpFName.VisibleIndex = 4
        Me.colEventSignUpFName.Width = 174
        Me.colEventSignUpFName.Initialize("EventSignUpFName")
        '
        'colEventSignUpLName
        '
        Me.colEventSignUpLName.SortDirection = Xceed.Grid.SortDirection.None
        Me.colEventSignUpLName.Title = "Event Sign Up Last Name"
        Me.colEventSignUpLName.VisibleIndex = 5
        Me.colEventSignUpLName.Width = 192
        Me.colEventSignUpLName.Initialize("EventSignUpLName")
        '
        'colEventSignUpOrganization
        '
        Me.colEventSignUpOrganization.SortDirection = Xceed.Grid.SortDirection.None
        Me.colEventSignUpOrganization.Title = "Event Sign Up Organization"
        Me.colEventSignUpOrganization.VisibleIndex = 6
        Me.colEventSignUpOrganization.Width = 230
        Me.colEventSignUpOrganization.Initialize("EventSignUpOrganization")
        '
        'colEventAttendeeFName
        '
        Me.colEventAttendeeFName.SortDirection = Xceed.Grid.SortDirection.None
        Me.colEventAttendeeFName.Title = "Event Attendee First Name"
        Me.colEventAttendeeFName.VisibleIndex = 7
        Me.colEventAttendeeFName.Width = 204
        Me.colEventAttendeeFName.Initialize("EventAttendeeFName")
        '
        'colEventAttendeeLName
        '
        Me.colEventAttendeeLName.SortDirection = Xceed.Grid.SortDirection.None
        Me.colEventAttendeeLName.Title = "Event Attendee Last Name"
        Me.colEventAttendeeLName.VisibleIndex = 8
        Me.colEventAttendeeLName.Width = 218
        Me.colEventAttendeeLName.Initialize("EventAttendeeLName")
        '
        'colEventAttendeeOrganization
        '
        Me.colEventAttendeeOrganization.SortDirection = Xceed.Grid.SortDirection.None
        Me.colEventAttendeeOrganization.Title = "Event Attendee Organization"
        Me.colEventAttendeeOrganization.VisibleIndex = 9
        Me.colEventAttendeeOrganization.Width = 263
        Me.colEventAttendeeOrganization.Initialize("EventAttendeeOrganization")
        '
        'dataRowTemplate1
        '
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1AnswerID)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1SurveyID)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1QuestionID)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ProfileID)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Answer)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1DateCreated)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1DateChanged)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ResponseID)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ASF)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Question)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1EventSignUpFName)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1EventSignUpLName)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1EventSignUpOrganization)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1EventAttendeeFName)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1EventAttendeeLName)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1EventAttendeeOrganization)
        '
        'celldataRowTemplate1AnswerID
        '
        Me.celldataRowTemplate1AnswerID.Initialize("AnswerID")
        '
        'celldataRowTemplate1SurveyID
        '
        Me.celldataRowTemplate1SurveyID.Initialize("SurveyID")
        '
        'celldataRowTemplate1QuestionID
        '
        Me.celldataRowTemplate1QuestionID.Initialize("QuestionID")
        '
        'celldataRowTemplate1ProfileID
        '
        Me.celldataRowTemplate1ProfileID.Initialize("ProfileID")
        '
        'celldataRowTemplate1Answer
        '
        Me.celldataRowTemplate1Answer.Initialize("Answer")
        '
        'celldataRowTemplate1DateCreated
        '
        Me.celldataRowTemplate1DateCreated.Initialize("DateCreated")
        '
        'celldataRowTemplate1DateChanged
        '
        Me.celldataRowTemplate1DateChanged.Initialize("DateChanged")
        '
        'celldataRowTemplate1ResponseID
        '
        Me.celldataRowTemplate1ResponseID.Initialize("ResponseID")
        '
        'celldataRowTemplate1ASF
        '
        Me.celldataRowTemplate1ASF.Initialize("ASF")
        '
        'celldataRowTemplate1Question
        '
        Me.celldataRowTemplate1Question.Initialize("Question")
        '
        'celldataRowTemplate1EventSignUpFName
        '
        Me.celldataRowTemplate1EventSignUpFName.Initialize("EventSignUpFName")
        '
        'celldataRowTemplate1EventSignUpLName
        '
        Me.celldataRowTemplate1EventSignUpLName.Initialize("EventSignUpLName")
        '
        'celldataRowTemplate1EventSignUpOrganization
        '
        Me.celldataRowTemplate1EventSignUpOrganization.Initialize("EventSignUpOrganization")
        '
        'celldataRowTemplate1EventAttendeeFName
        '
        Me.celldataRowTemplate1EventAttendeeFName.Initialize("EventAttendeeFName")
        '
        'celldataRowTemplate1EventAttendeeLName
        '
        Me.celldataRowTemplate1EventAttendeeLName.Initialize("EventAttendeeLName")
        '
        'celldataRowTemplate1EventAttendeeOrganization
        '
        Me.celldataRowTemplate1EventAttendeeOrganization.Initialize("EventAttendeeOrganization")
        '
        'DsSurveyResponses1
        '
        Me.DsSurveyResponses1.DataSetName = "dsSurveyResponses"
        Me.DsSurveyResponses1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'GroupByRow1
        '
        Me.GroupByRow1.BackColor = System.Drawing.SystemColors.Control
        '
        'ColumnManagerRow1
        '
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1AnswerID)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1SurveyID)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1QuestionID)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ProfileID)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Answer)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1DateCreated)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1DateChanged)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ResponseID)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ASF)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Question)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1EventSignUpFName)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1EventSignUpLName)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1EventSignUpOrganization)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1EventAttendeeFName)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1EventAttendeeLName)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1EventAttendeeOrganization)
        '
        'cellColumnManagerRow1AnswerID
        '
        Me.cellColumnManagerRow1AnswerID.Initialize("AnswerID")
        '
        'cellColumnManagerRow1SurveyID
        '
        Me.cellColumnManagerRow1SurveyID.Initialize("SurveyID")
        '
        'cellColumnManagerRow1QuestionID
        '
        Me.cellColumnManagerRow1QuestionID.Initialize("QuestionID")
        '
        'cellColumnManagerRow1ProfileID
        '
        Me.cellColumnManagerRow1ProfileID.Initialize("ProfileID")
        '
        'cellColumnManagerRow1Answer
        '
        Me.cellColumnManagerRow1Answer.Initialize("Answer")
        '
        'cellColumnManagerRow1DateCreated
        '
        Me.cellColumnManagerRow1DateCreated.Initialize("DateCreated")
        '
        'cellColumnManagerRow1DateChanged
        '
        Me.cellColumnManagerRow1DateChanged.Initialize("DateChanged")
        '
        'cellColumnManagerRow1ResponseID
        '
        Me.cellColumnManagerRow1ResponseID.Initialize("ResponseID")
        '
        'cellColumnManagerRow1ASF
        '
        Me.cellColumnManagerRow1ASF.Initialize("ASF")
        '
        'cellColumnManagerRow1Question
        '
        Me.cellColumnManagerRow1Question.Initialize("Question")
        '
        'cellColumnManagerRow1EventSignUpFName
        '
        Me.cellColumnManagerRow1EventSignUpFName.Initialize("EventSignUpFName")
        '
        'cellColumnManagerRow1EventSignUpLName
        '
        Me.cellColumnManagerRow1EventSignUpLName.Initialize("EventSignUpLName")
        '
        'cellColumnManagerRow1EventSignUpOrganization
        '
        Me.cellColumnManagerRow1EventSignUpOrganization.Initialize("EventSignUpOrganization")
        '
        'cellColumnManagerRow1EventAttendeeFName
        '
        Me.cellColumnManagerRow1EventAttendeeFName.Initialize("EventAttendeeFName")
        '
        'cellColumnManagerRow1EventAttendeeLName
        '
        Me.cellColumnManagerRow1EventAttendeeLName.Initialize("EventAttendeeLName")
        '
        'cellColumnManagerRow1EventAttendeeOrganization
        '
        Me.cellColumnManagerRow1EventAttendeeOrganization.Initialize("EventAttendeeOrganization")
        '
        'frmSurveyResponses
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(742, 512)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.dgSurveyResponses)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Name = "frmSurveyResponses"
        Me.Text = "Survey Responses"
        CType(Me.dgSurveyResponses, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsSurveyResponses1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dgSurveyResponses As Xceed.Grid.GridControl
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Friend WithEvents GroupByRow1 As Xceed.Grid.GroupByRow
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    Friend WithEvents SqlSelectCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents daSurveyResponses As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents DsSurveyResponses1 As dsSurveyResponses
    Friend WithEvents celldataRowTemplate1AnswerID As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1SurveyID As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1QuestionID As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1ProfileID As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Answer As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1DateCreated As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1DateChanged As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1ResponseID As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1ASF As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1AnswerID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1SurveyID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1QuestionID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1ProfileID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Answer As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1DateCreated As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1DateChanged As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1ResponseID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1ASF As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1Question As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Question As Xceed.Grid.ColumnManagerCell
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents colAnswerID As Xceed.Grid.DataBoundColumn
    Friend WithEvents colSurveyID As Xceed.Grid.DataBoundColumn
    Friend WithEvents colQuestionID As Xceed.Grid.DataBoundColumn
    Friend WithEvents colProfileID As Xceed.Grid.DataBoundColumn
    Friend WithEvents colAnswer As Xceed.Grid.DataBoundColumn
    Friend WithEvents colDateCreated As Xceed.Grid.DataBoundColumn
    Friend WithEvents colDateChanged As Xceed.Grid.DataBoundColumn
    Friend WithEvents colResponseID As Xceed.Grid.DataBoundColumn
    Friend WithEvents colASF As Xceed.Grid.DataBoundColumn
    Friend WithEvents colQuestion As Xceed.Grid.DataBoundColumn
    Friend WithEvents colEventSignUpFName As Xceed.Grid.DataBoundColumn
    Friend WithEvents colEventSignUpLName As Xceed.Grid.DataBoundColumn
    Friend WithEvents colEventSignUpOrganization As Xceed.Grid.DataBoundColumn
    Friend WithEvents colEventAttendeeFName As Xceed.Grid.DataBoundColumn
    Friend WithEvents colEventAttendeeLName As Xceed.Grid.DataBoundColumn
    Friend WithEvents colEventAttendeeOrganization As Xceed.Grid.DataBoundColumn
    Friend WithEvents celldataRowTemplate1EventSignUpFName As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1EventSignUpLName As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1EventSignUpOrganization As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1EventAttendeeFName As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1EventAttendeeLName As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1EventAttendeeOrganization As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1EventSignUpFName As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1EventSignUpLName As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1EventSignUpOrganization As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1EventAttendeeFName As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1EventAttendeeLName As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1EventAttendeeOrganization As Xceed.Grid.ColumnManagerCell
End Class
