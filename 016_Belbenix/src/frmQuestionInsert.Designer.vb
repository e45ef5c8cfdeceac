<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmQuestionInsert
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
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmdDone As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ddAnswerType As System.Windows.Forms.ComboBox
    Friend WithEvents txtPicklistItem As System.Windows.Forms.TextBox
    Friend WithEvents lstPickList As System.Windows.Forms.ListBox
    Friend WithEvents cmdAdd As System.Windows.Forms.Button
    Friend WithEvents cmdRemove As System.Windows.Forms.Button
    Friend WithEvents grpPicklist As System.Windows.Forms.GroupBox
    Friend WithEvents txtQuestion As System.Windows.Forms.TextBox
    Friend WithEvents txtSurveyID As System.Windows.Forms.TextBox
    Friend WithEvents txtQuestionID As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents txtAnswerOrder As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.cmdDone = New System.Windows.Forms.Button()
        Me.txtQuestion = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ddAnswerType = New System.Windows.Forms.ComboBox()
        Me.txtPicklistItem = New System.Windows.Forms.TextBox()
        Me.grpPicklist = New System.Windows.Forms.GroupBox()
        Me.cmdRemove = New System.Windows.Forms.Button()
        Me.cmdAdd = New System.Windows.Forms.Button()
        Me.lstPickList = New System.Windows.Forms.ListBox()
        Me.txtSurveyID = New System.Windows.Forms.TextBox()
        Me.txtQuestionID = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
        Me.txtAnswerOrder = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.grpPicklist.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(296, 16)
        Me.Label1.TabIndex = 54
        Me.Label1.Text = "CREATE A NEW SURVEY QUESTION"
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdSave.Location = New System.Drawing.Point(16, 464)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(120, 23)
        Me.cmdSave.TabIndex = 2
        Me.cmdSave.Text = "Save"
        '
        'cmdDone
        '
        Me.cmdDone.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdDone.Location = New System.Drawing.Point(152, 464)
        Me.cmdDone.Name = "cmdDone"
        Me.cmdDone.Size = New System.Drawing.Size(120, 23)
        Me.cmdDone.TabIndex = 3
        Me.cmdDone.Text = "Done"
        '
        'txtQuestion
        '
        Me.txtQuestion.Location = New System.Drawing.Point(8, 48)
        Me.txtQuestion.Multiline = True
        Me.txtQuestion.Name = "txtQuestion"
        Me.txtQuestion.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtQuestion.Size = New System.Drawing.Size(760, 128)
        Me.txtQuestion.TabIndex = 0
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(8, 32)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(280, 16)
        Me.Label4.TabIndex = 65
        Me.Label4.Text = "Survey Question"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 184)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(280, 16)
        Me.Label2.TabIndex = 66
        Me.Label2.Text = "Answer Input Type"
        '
        'ddAnswerType
        '
        Me.ddAnswerType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddAnswerType.Items.AddRange(New Object() {"TextBoxSingleLine", "TextBoxMultiLine", "DropDownList", "CheckBox"})
        Me.ddAnswerType.Location = New System.Drawing.Point(8, 200)
        Me.ddAnswerType.Name = "ddAnswerType"
        Me.ddAnswerType.Size = New System.Drawing.Size(280, 22)
        Me.ddAnswerType.TabIndex = 1
        '
        'txtPicklistItem
        '
        Me.txtPicklistItem.Location = New System.Drawing.Point(16, 24)
        Me.txtPicklistItem.Name = "txtPicklistItem"
        Me.txtPicklistItem.Size = New System.Drawing.Size(288, 22)
        Me.txtPicklistItem.TabIndex = 0
        '
        'grpPicklist
        '
        Me.grpPicklist.Controls.Add(Me.cmdRemove)
        Me.grpPicklist.Controls.Add(Me.cmdAdd)
        Me.grpPicklist.Controls.Add(Me.lstPickList)
        Me.grpPicklist.Controls.Add(Me.txtPicklistItem)
        Me.grpPicklist.Location = New System.Drawing.Point(8, 240)
        Me.grpPicklist.Name = "grpPicklist"
        Me.grpPicklist.Size = New System.Drawing.Size(480, 200)
        Me.grpPicklist.TabIndex = 69
        Me.grpPicklist.TabStop = False
        Me.grpPicklist.Text = "Answer Picklist"
        '
        'cmdRemove
        '
        Me.cmdRemove.Location = New System.Drawing.Point(384, 24)
        Me.cmdRemove.Name = "cmdRemove"
        Me.cmdRemove.Size = New System.Drawing.Size(75, 23)
        Me.cmdRemove.TabIndex = 2
        Me.cmdRemove.Text = "Remove"
        '
        'cmdAdd
        '
        Me.cmdAdd.Location = New System.Drawing.Point(304, 24)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(75, 23)
        Me.cmdAdd.TabIndex = 1
        Me.cmdAdd.Text = "Add"
        '
        'lstPickList
        '
        Me.lstPickList.BackColor = System.Drawing.SystemColors.Control
        Me.lstPickList.ItemHeight = 14
        Me.lstPickList.Location = New System.Drawing.Point(16, 48)
        Me.lstPickList.Name = "lstPickList"
        Me.lstPickList.Size = New System.Drawing.Size(440, 130)
        Me.lstPickList.TabIndex = 69
        '
        'txtSurveyID
        '
        Me.txtSurveyID.Location = New System.Drawing.Point(496, 8)
        Me.txtSurveyID.Name = "txtSurveyID"
        Me.txtSurveyID.ReadOnly = True
        Me.txtSurveyID.Size = New System.Drawing.Size(80, 22)
        Me.txtSurveyID.TabIndex = 70
        Me.txtSurveyID.Visible = False
        '
        'txtQuestionID
        '
        Me.txtQuestionID.Location = New System.Drawing.Point(688, 8)
        Me.txtQuestionID.Name = "txtQuestionID"
        Me.txtQuestionID.ReadOnly = True
        Me.txtQuestionID.Size = New System.Drawing.Size(80, 22)
        Me.txtQuestionID.TabIndex = 71
        Me.txtQuestionID.Visible = False
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(424, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(72, 16)
        Me.Label3.TabIndex = 72
        Me.Label3.Text = "Survey ID"
        Me.Label3.Visible = False
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(600, 16)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(80, 16)
        Me.Label5.TabIndex = 73
        Me.Label5.Text = "Question ID"
        Me.Label5.Visible = False
        '
        'SqlCommand1
        '
        Me.SqlCommand1.Connection = Me.SqlConnection1
        '
        'SqlConnection1
        '
        Me.SqlConnection1.ConnectionString = BelreNo.WC_ApplicationManager.ApplicationInstance.ConnectionString
        Me.SqlConnection1.FireInfoMessageEventOnUserErrors = false
        '
        'txtAnswerOrder
        '
        Me.txtAnswerOrder.Location = New System.Drawing.Point(312, 200)
        Me.txtAnswerOrder.Name = "txtAnswerOrder"
        Me.txtAnswerOrder.Size = New System.Drawing.Size(86, 22)
        Me.txtAnswerOrder.TabIndex = 74
        Me.txtAnswerOrder.Text = "1"
        Me.txtAnswerOrder.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(309, 184)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(132, 13)
        Me.Label6.TabIndex = 75
        Me.Label6.Text = "Answer Order"
        '
        'frmQuestionInsert
        '
        Me.ClientSize = New System.Drawing.Size(776, 493)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtAnswerOrder)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtQuestionID)
        Me.Controls.Add(Me.txtSurveyID)
        Me.Controls.Add(Me.grpPicklist)
        Me.Controls.Add(Me.ddAnswerType)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtQuestion)
        Me.Controls.Add(Me.cmdDone)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmQuestionInsert"
        Me.Text = "New Survey Question"
        Me.grpPicklist.ResumeLayout(false)
        Me.grpPicklist.PerformLayout
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub

End Class
