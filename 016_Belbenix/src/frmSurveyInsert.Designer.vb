<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSurveyInsert
#Region "Windows Form Designer generated code"
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Private components As System.ComponentModel.IContainer
    Friend WithEvents txtSurveyID As System.Windows.Forms.TextBox
    Friend WithEvents lblSurveyID As System.Windows.Forms.Label
    Friend WithEvents txtTitle As System.Windows.Forms.TextBox
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents txtDescr As System.Windows.Forms.TextBox
    Friend WithEvents lblDescr As System.Windows.Forms.Label
    Friend WithEvents dteStartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblStartDate As System.Windows.Forms.Label
    Friend WithEvents dteEndDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblEndDate As System.Windows.Forms.Label
    Friend WithEvents chkIsOpen As System.Windows.Forms.CheckBox
    Friend WithEvents dgQuestions As System.Windows.Forms.DataGridView
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents cmdAddQuestion As System.Windows.Forms.Button
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.txtSurveyID = New System.Windows.Forms.TextBox()
        Me.lblSurveyID = New System.Windows.Forms.Label()
        Me.txtTitle = New System.Windows.Forms.TextBox()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.txtDescr = New System.Windows.Forms.TextBox()
        Me.lblDescr = New System.Windows.Forms.Label()
        Me.dteStartDate = New System.Windows.Forms.DateTimePicker()
        Me.lblStartDate = New System.Windows.Forms.Label()
        Me.dteEndDate = New System.Windows.Forms.DateTimePicker()
        Me.lblEndDate = New System.Windows.Forms.Label()
        Me.chkIsOpen = New System.Windows.Forms.CheckBox()
        Me.dgQuestions = New System.Windows.Forms.DataGridView()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.cmdAddQuestion = New System.Windows.Forms.Button()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblSurveyID
        '
        Me.lblSurveyID.AutoSize = True
        Me.lblSurveyID.Location = New System.Drawing.Point(12, 15)
        Me.lblSurveyID.Name = "lblSurveyID"
        Me.lblSurveyID.Text = "Survey ID"
        '
        'txtSurveyID
        '
        Me.txtSurveyID.Location = New System.Drawing.Point(140, 12)
        Me.txtSurveyID.Name = "txtSurveyID"
        Me.txtSurveyID.Size = New System.Drawing.Size(480, 20)
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Location = New System.Drawing.Point(12, 43)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Text = "Title"
        '
        'txtTitle
        '
        Me.txtTitle.Location = New System.Drawing.Point(140, 40)
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.Size = New System.Drawing.Size(480, 20)
        '
        'lblDescr
        '
        Me.lblDescr.AutoSize = True
        Me.lblDescr.Location = New System.Drawing.Point(12, 71)
        Me.lblDescr.Name = "lblDescr"
        Me.lblDescr.Text = "Description"
        '
        'txtDescr
        '
        Me.txtDescr.Location = New System.Drawing.Point(140, 68)
        Me.txtDescr.Name = "txtDescr"
        Me.txtDescr.Size = New System.Drawing.Size(480, 60)
        Me.txtDescr.Multiline = True
        Me.txtDescr.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        '
        'lblStartDate
        '
        Me.lblStartDate.AutoSize = True
        Me.lblStartDate.Location = New System.Drawing.Point(12, 139)
        Me.lblStartDate.Name = "lblStartDate"
        Me.lblStartDate.Text = "Start Date"
        '
        'dteStartDate
        '
        Me.dteStartDate.Location = New System.Drawing.Point(140, 136)
        Me.dteStartDate.Name = "dteStartDate"
        Me.dteStartDate.Size = New System.Drawing.Size(480, 20)
        '
        'lblEndDate
        '
        Me.lblEndDate.AutoSize = True
        Me.lblEndDate.Location = New System.Drawing.Point(12, 167)
        Me.lblEndDate.Name = "lblEndDate"
        Me.lblEndDate.Text = "End Date"
        '
        'dteEndDate
        '
        Me.dteEndDate.Location = New System.Drawing.Point(140, 164)
        Me.dteEndDate.Name = "dteEndDate"
        Me.dteEndDate.Size = New System.Drawing.Size(480, 20)
        '
        'chkIsOpen
        '
        Me.chkIsOpen.Location = New System.Drawing.Point(140, 192)
        Me.chkIsOpen.Name = "chkIsOpen"
        Me.chkIsOpen.Size = New System.Drawing.Size(480, 20)
        Me.chkIsOpen.Text = "Open"
        Me.chkIsOpen.AutoSize = True
        '
        'dgQuestions
        '
        Me.dgQuestions.Location = New System.Drawing.Point(12, 220)
        Me.dgQuestions.Name = "dgQuestions"
        Me.dgQuestions.Size = New System.Drawing.Size(600, 160)
        Me.dgQuestions.AllowUserToAddRows = False
        Me.dgQuestions.ReadOnly = True
        Me.dgQuestions.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'cmdClose
        '
        Me.cmdClose.Location = New System.Drawing.Point(541, 396)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(80, 24)
        Me.cmdClose.Text = "Close"
        '
        'cmdAddQuestion
        '
        Me.cmdAddQuestion.Location = New System.Drawing.Point(454, 396)
        Me.cmdAddQuestion.Name = "cmdAddQuestion"
        Me.cmdAddQuestion.Size = New System.Drawing.Size(80, 24)
        Me.cmdAddQuestion.Text = "Add Question"
        '
        'cmdSave
        '
        Me.cmdSave.Location = New System.Drawing.Point(367, 396)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(80, 24)
        Me.cmdSave.Text = "Save"
        '
        'frmSurveyInsert
        '
        Me.ClientSize = New System.Drawing.Size(640, 432)
        Me.Controls.Add(Me.lblSurveyID)
        Me.Controls.Add(Me.txtSurveyID)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.txtTitle)
        Me.Controls.Add(Me.lblDescr)
        Me.Controls.Add(Me.txtDescr)
        Me.Controls.Add(Me.lblStartDate)
        Me.Controls.Add(Me.dteStartDate)
        Me.Controls.Add(Me.lblEndDate)
        Me.Controls.Add(Me.dteEndDate)
        Me.Controls.Add(Me.chkIsOpen)
        Me.Controls.Add(Me.dgQuestions)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.cmdAddQuestion)
        Me.Controls.Add(Me.cmdSave)
        Me.Name = "frmSurveyInsert"
        Me.Text = "New Survey"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
#End Region
End Class
