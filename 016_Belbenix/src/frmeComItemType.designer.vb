<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmeComItemType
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
		Me.Label4 = New System.Windows.Forms.Label()
		Me.cmdClose = New System.Windows.Forms.Button()
		Me.cmdDelete = New System.Windows.Forms.Button()
		Me.cmdSave = New System.Windows.Forms.Button()
		Me.cmdNew = New System.Windows.Forms.Button()
		Me.txtItemType = New System.Windows.Forms.TextBox()
		Me.txtItemTypeDescr = New System.Windows.Forms.TextBox()
		Me.Label1 = New System.Windows.Forms.Label()
		Me.Label2 = New System.Windows.Forms.Label()
		Me.Label3 = New System.Windows.Forms.Label()
		Me.GroupBox1 = New System.Windows.Forms.GroupBox()
		Me.grpCustomFields = New System.Windows.Forms.GroupBox()
		Me.btnChosenCustomFieldSortToBottom = New System.Windows.Forms.Button()
		Me.btnChosenCustomFieldSortToTop = New System.Windows.Forms.Button()
		Me.btnCustomFieldsRemoveAll = New System.Windows.Forms.Button()
		Me.btnCustomFieldsAddAll = New System.Windows.Forms.Button()
		Me.btnChosenCustomFieldSortDown = New System.Windows.Forms.Button()
		Me.btnChosenCustomFieldSortUp = New System.Windows.Forms.Button()
		Me.btnCustomFieldsRemove = New System.Windows.Forms.Button()
		Me.btnCustomFieldsAdd = New System.Windows.Forms.Button()
		Me.Label5 = New System.Windows.Forms.Label()
		Me.lstChosenCustomFields = New System.Windows.Forms.ListBox()
		Me.Label10 = New System.Windows.Forms.Label()
		Me.lstAvailableCustomFields = New System.Windows.Forms.ListBox()
		Me.txtItemTypeID = New System.Windows.Forms.TextBox()
		Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
		Me.GroupByRow1 = New Xceed.Grid.GroupByRow()
		Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
		Me.dgCodes = New Xceed.Grid.GridControl()
		Me.GroupBox1.SuspendLayout()
		Me.grpCustomFields.SuspendLayout()
		CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.dgCodes, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'Label4
		'
		Me.Label4.AutoSize = True
		Me.Label4.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label4.Location = New System.Drawing.Point(18, 9)
		Me.Label4.Name = "Label4"
		Me.Label4.Size = New System.Drawing.Size(163, 14)
		Me.Label4.TabIndex = 2
		Me.Label4.Text = "eCommerce Item Types"
		'
		'cmdClose
		'
		Me.cmdClose.Location = New System.Drawing.Point(174, 34)
		Me.cmdClose.Name = "cmdClose"
		Me.cmdClose.Size = New System.Drawing.Size(75, 28)
		Me.cmdClose.TabIndex = 5
		Me.cmdClose.Text = "Close"
		Me.cmdClose.UseVisualStyleBackColor = True
		'
		'cmdDelete
		'
		Me.cmdDelete.Location = New System.Drawing.Point(255, 34)
		Me.cmdDelete.Name = "cmdDelete"
		Me.cmdDelete.Size = New System.Drawing.Size(75, 28)
		Me.cmdDelete.TabIndex = 6
		Me.cmdDelete.Text = "Delete"
		Me.cmdDelete.UseVisualStyleBackColor = True
		'
		'cmdSave
		'
		Me.cmdSave.Location = New System.Drawing.Point(93, 34)
		Me.cmdSave.Name = "cmdSave"
		Me.cmdSave.Size = New System.Drawing.Size(75, 28)
		Me.cmdSave.TabIndex = 4
		Me.cmdSave.Text = "Save"
		Me.cmdSave.UseVisualStyleBackColor = True
		'
		'cmdNew
		'
		Me.cmdNew.Location = New System.Drawing.Point(12, 34)
		Me.cmdNew.Name = "cmdNew"
		Me.cmdNew.Size = New System.Drawing.Size(75, 28)
		Me.cmdNew.TabIndex = 3
		Me.cmdNew.Text = "New"
		Me.cmdNew.UseVisualStyleBackColor = True
		'
		'txtItemType
		'
		Me.txtItemType.Location = New System.Drawing.Point(6, 52)
		Me.txtItemType.Name = "txtItemType"
		Me.txtItemType.Size = New System.Drawing.Size(193, 22)
		Me.txtItemType.TabIndex = 1
		'
		'txtItemTypeDescr
		'
		Me.txtItemTypeDescr.Location = New System.Drawing.Point(221, 52)
		Me.txtItemTypeDescr.Name = "txtItemTypeDescr"
		Me.txtItemTypeDescr.Size = New System.Drawing.Size(424, 22)
		Me.txtItemTypeDescr.TabIndex = 2
		'
		'Label1
		'
		Me.Label1.AutoSize = True
		Me.Label1.Location = New System.Drawing.Point(6, 31)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(70, 14)
		Me.Label1.TabIndex = 0
		Me.Label1.Text = "Item Type"
		'
		'Label2
		'
		Me.Label2.AutoSize = True
		Me.Label2.Location = New System.Drawing.Point(218, 31)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(77, 14)
		Me.Label2.TabIndex = 0
		Me.Label2.Text = "Description"
		'
		'Label3
		'
		Me.Label3.AutoSize = True
		Me.Label3.Location = New System.Drawing.Point(723, 31)
		Me.Label3.Name = "Label3"
		Me.Label3.Size = New System.Drawing.Size(21, 14)
		Me.Label3.TabIndex = 0
		Me.Label3.Text = "ID"
		'
		'GroupBox1
		'
		Me.GroupBox1.Controls.Add(Me.grpCustomFields)
		Me.GroupBox1.Controls.Add(Me.Label3)
		Me.GroupBox1.Controls.Add(Me.Label2)
		Me.GroupBox1.Controls.Add(Me.Label1)
		Me.GroupBox1.Controls.Add(Me.txtItemTypeID)
		Me.GroupBox1.Controls.Add(Me.txtItemTypeDescr)
		Me.GroupBox1.Controls.Add(Me.txtItemType)
		Me.GroupBox1.Location = New System.Drawing.Point(12, 78)
		Me.GroupBox1.Name = "GroupBox1"
		Me.GroupBox1.Size = New System.Drawing.Size(768, 266)
		Me.GroupBox1.TabIndex = 0
		Me.GroupBox1.TabStop = False
		Me.GroupBox1.Text = "Selected Item Type:"
		'
		'grpCustomFields
		'
		Me.grpCustomFields.Controls.Add(Me.btnChosenCustomFieldSortToBottom)
		Me.grpCustomFields.Controls.Add(Me.btnChosenCustomFieldSortToTop)
		Me.grpCustomFields.Controls.Add(Me.btnCustomFieldsRemoveAll)
		Me.grpCustomFields.Controls.Add(Me.btnCustomFieldsAddAll)
		Me.grpCustomFields.Controls.Add(Me.btnChosenCustomFieldSortDown)
		Me.grpCustomFields.Controls.Add(Me.btnChosenCustomFieldSortUp)
		Me.grpCustomFields.Controls.Add(Me.btnCustomFieldsRemove)
		Me.grpCustomFields.Controls.Add(Me.btnCustomFieldsAdd)
		Me.grpCustomFields.Controls.Add(Me.Label5)
		Me.grpCustomFields.Controls.Add(Me.lstChosenCustomFields)
		Me.grpCustomFields.Controls.Add(Me.Label10)
		Me.grpCustomFields.Controls.Add(Me.lstAvailableCustomFields)
		Me.grpCustomFields.Cursor = System.Windows.Forms.Cursors.Default
		Me.grpCustomFields.Location = New System.Drawing.Point(9, 80)
		Me.grpCustomFields.Name = "grpCustomFields"
		Me.grpCustomFields.Size = New System.Drawing.Size(738, 180)
		Me.grpCustomFields.TabIndex = 0
		Me.grpCustomFields.TabStop = False
		Me.grpCustomFields.Text = "CUSTOM FIELDS"
		'
		'btnChosenCustomFieldSortToBottom
		'
		Me.btnChosenCustomFieldSortToBottom.BackgroundImage = Global.Belbenix.My.Resources.Resources.double_arrow_Down_16xMD
		Me.btnChosenCustomFieldSortToBottom.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
		Me.btnChosenCustomFieldSortToBottom.Location = New System.Drawing.Point(628, 137)
		Me.btnChosenCustomFieldSortToBottom.Name = "btnChosenCustomFieldSortToBottom"
		Me.btnChosenCustomFieldSortToBottom.Size = New System.Drawing.Size(30, 28)
		Me.btnChosenCustomFieldSortToBottom.TabIndex = 13
		Me.btnChosenCustomFieldSortToBottom.UseVisualStyleBackColor = True
		'
		'btnChosenCustomFieldSortToTop
		'
		Me.btnChosenCustomFieldSortToTop.BackgroundImage = Global.Belbenix.My.Resources.Resources.double_arrow_Up_16xMD
		Me.btnChosenCustomFieldSortToTop.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
		Me.btnChosenCustomFieldSortToTop.Location = New System.Drawing.Point(628, 35)
		Me.btnChosenCustomFieldSortToTop.Name = "btnChosenCustomFieldSortToTop"
		Me.btnChosenCustomFieldSortToTop.Size = New System.Drawing.Size(30, 28)
		Me.btnChosenCustomFieldSortToTop.TabIndex = 10
		Me.btnChosenCustomFieldSortToTop.UseVisualStyleBackColor = True
		'
		'btnCustomFieldsRemoveAll
		'
		Me.btnCustomFieldsRemoveAll.Location = New System.Drawing.Point(295, 137)
		Me.btnCustomFieldsRemoveAll.Name = "btnCustomFieldsRemoveAll"
		Me.btnCustomFieldsRemoveAll.Size = New System.Drawing.Size(39, 28)
		Me.btnCustomFieldsRemoveAll.TabIndex = 8
		Me.btnCustomFieldsRemoveAll.Text = "<<"
		Me.btnCustomFieldsRemoveAll.UseVisualStyleBackColor = True
		'
		'btnCustomFieldsAddAll
		'
		Me.btnCustomFieldsAddAll.Location = New System.Drawing.Point(295, 35)
		Me.btnCustomFieldsAddAll.Name = "btnCustomFieldsAddAll"
		Me.btnCustomFieldsAddAll.Size = New System.Drawing.Size(39, 28)
		Me.btnCustomFieldsAddAll.TabIndex = 5
		Me.btnCustomFieldsAddAll.Text = ">>"
		Me.btnCustomFieldsAddAll.UseVisualStyleBackColor = True
		'
		'btnChosenCustomFieldSortDown
		'
		Me.btnChosenCustomFieldSortDown.BackgroundImage = Global.Belbenix.My.Resources.Resources.arrow_Down_16xSM
		Me.btnChosenCustomFieldSortDown.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
		Me.btnChosenCustomFieldSortDown.Location = New System.Drawing.Point(628, 104)
		Me.btnChosenCustomFieldSortDown.Name = "btnChosenCustomFieldSortDown"
		Me.btnChosenCustomFieldSortDown.Size = New System.Drawing.Size(30, 28)
		Me.btnChosenCustomFieldSortDown.TabIndex = 12
		Me.btnChosenCustomFieldSortDown.UseVisualStyleBackColor = True
		'
		'btnChosenCustomFieldSortUp
		'
		Me.btnChosenCustomFieldSortUp.BackgroundImage = Global.Belbenix.My.Resources.Resources.arrow_Up_16xSM
		Me.btnChosenCustomFieldSortUp.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
		Me.btnChosenCustomFieldSortUp.Location = New System.Drawing.Point(628, 69)
		Me.btnChosenCustomFieldSortUp.Name = "btnChosenCustomFieldSortUp"
		Me.btnChosenCustomFieldSortUp.Size = New System.Drawing.Size(30, 28)
		Me.btnChosenCustomFieldSortUp.TabIndex = 11
		Me.btnChosenCustomFieldSortUp.UseVisualStyleBackColor = True
		'
		'btnCustomFieldsRemove
		'
		Me.btnCustomFieldsRemove.Location = New System.Drawing.Point(270, 103)
		Me.btnCustomFieldsRemove.Name = "btnCustomFieldsRemove"
		Me.btnCustomFieldsRemove.Size = New System.Drawing.Size(91, 28)
		Me.btnCustomFieldsRemove.TabIndex = 7
		Me.btnCustomFieldsRemove.Text = "< Remove"
		Me.btnCustomFieldsRemove.UseVisualStyleBackColor = True
		'
		'btnCustomFieldsAdd
		'
		Me.btnCustomFieldsAdd.Location = New System.Drawing.Point(270, 69)
		Me.btnCustomFieldsAdd.Name = "btnCustomFieldsAdd"
		Me.btnCustomFieldsAdd.Size = New System.Drawing.Size(91, 28)
		Me.btnCustomFieldsAdd.TabIndex = 6
		Me.btnCustomFieldsAdd.Text = "Add >"
		Me.btnCustomFieldsAdd.UseVisualStyleBackColor = True
		'
		'Label5
		'
		Me.Label5.AutoSize = True
		Me.Label5.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label5.Location = New System.Drawing.Point(364, 18)
		Me.Label5.Name = "Label5"
		Me.Label5.Size = New System.Drawing.Size(156, 14)
		Me.Label5.TabIndex = 0
		Me.Label5.Text = "Chosen Custom Fields:"
		'
		'lstChosenCustomFields
		'
		Me.lstChosenCustomFields.Cursor = System.Windows.Forms.Cursors.Default
		Me.lstChosenCustomFields.FormattingEnabled = True
		Me.lstChosenCustomFields.ItemHeight = 14
		Me.lstChosenCustomFields.Location = New System.Drawing.Point(367, 35)
		Me.lstChosenCustomFields.Name = "lstChosenCustomFields"
		Me.lstChosenCustomFields.Size = New System.Drawing.Size(255, 130)
		Me.lstChosenCustomFields.TabIndex = 9
		'
		'Label10
		'
		Me.Label10.AutoSize = True
		Me.Label10.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label10.Location = New System.Drawing.Point(6, 18)
		Me.Label10.Name = "Label10"
		Me.Label10.Size = New System.Drawing.Size(169, 14)
		Me.Label10.TabIndex = 0
		Me.Label10.Text = "Available Custom Fields:"
		'
		'lstAvailableCustomFields
		'
		Me.lstAvailableCustomFields.Cursor = System.Windows.Forms.Cursors.Default
		Me.lstAvailableCustomFields.FormattingEnabled = True
		Me.lstAvailableCustomFields.ItemHeight = 14
		Me.lstAvailableCustomFields.Location = New System.Drawing.Point(9, 35)
		Me.lstAvailableCustomFields.Name = "lstAvailableCustomFields"
		Me.lstAvailableCustomFields.Size = New System.Drawing.Size(255, 130)
		Me.lstAvailableCustomFields.TabIndex = 4
		'
		'txtItemTypeID
		'
		Me.txtItemTypeID.Location = New System.Drawing.Point(662, 52)
		Me.txtItemTypeID.Name = "txtItemTypeID"
		Me.txtItemTypeID.ReadOnly = True
		Me.txtItemTypeID.Size = New System.Drawing.Size(85, 22)
		Me.txtItemTypeID.TabIndex = 0
		Me.txtItemTypeID.TabStop = False
		Me.txtItemTypeID.Text = "0"
		Me.txtItemTypeID.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'dataRowTemplate1
		'
		'
		'GroupByRow1
		'
		Me.GroupByRow1.BackColor = System.Drawing.SystemColors.Control
		'
		'ColumnManagerRow1
		'
		'
		'dgCodes
		'
		Me.dgCodes.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.dgCodes.DataRowTemplate = Me.dataRowTemplate1
		Me.dgCodes.FixedHeaderRows.Add(Me.GroupByRow1)
		Me.dgCodes.FixedHeaderRows.Add(Me.ColumnManagerRow1)
		Me.dgCodes.Location = New System.Drawing.Point(12, 346)
		Me.dgCodes.Name = "dgCodes"
		Me.dgCodes.ReadOnly = True
		Me.dgCodes.SelectionMode = System.Windows.Forms.SelectionMode.One
		Me.dgCodes.ShowFocusRectangle = True
		Me.dgCodes.SingleClickEdit = True
		Me.dgCodes.Size = New System.Drawing.Size(768, 200)
		Me.dgCodes.TabIndex = 20
		'
		'frmeComItemType
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
		Me.ClientSize = New System.Drawing.Size(792, 562)
		Me.Controls.Add(Me.cmdDelete)
		Me.Controls.Add(Me.cmdClose)
		Me.Controls.Add(Me.cmdSave)
		Me.Controls.Add(Me.cmdNew)
		Me.Controls.Add(Me.Label4)
		Me.Controls.Add(Me.GroupBox1)
		Me.Controls.Add(Me.dgCodes)
		Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
		Me.Name = "frmeComItemType"
		Me.ShowInTaskbar = False
		Me.Text = "eCommerce Item Types"
		Me.GroupBox1.ResumeLayout(False)
		Me.GroupBox1.PerformLayout()
		Me.grpCustomFields.ResumeLayout(False)
		Me.grpCustomFields.PerformLayout()
		CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.dgCodes, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Friend WithEvents Label4 As System.Windows.Forms.Label
	Friend WithEvents cmdClose As System.Windows.Forms.Button
	Friend WithEvents cmdDelete As System.Windows.Forms.Button
	Friend WithEvents cmdSave As System.Windows.Forms.Button
	Friend WithEvents cmdNew As System.Windows.Forms.Button
	Friend WithEvents txtItemType As System.Windows.Forms.TextBox
	Friend WithEvents txtItemTypeDescr As System.Windows.Forms.TextBox
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents Label3 As System.Windows.Forms.Label
	Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
	Private WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
	Private WithEvents GroupByRow1 As Xceed.Grid.GroupByRow
	Private WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
	Private WithEvents dgCodes As Xceed.Grid.GridControl
	Friend WithEvents lstAvailableCustomFields As ListBox
	Friend WithEvents grpCustomFields As GroupBox
	Friend WithEvents Label10 As Label
	Friend WithEvents txtItemTypeID As TextBox
	Friend WithEvents btnChosenCustomFieldSortDown As Button
	Friend WithEvents btnChosenCustomFieldSortUp As Button
	Friend WithEvents btnCustomFieldsRemove As Button
	Friend WithEvents btnCustomFieldsAdd As Button
	Friend WithEvents Label5 As Label
	Friend WithEvents lstChosenCustomFields As ListBox
	Friend WithEvents btnChosenCustomFieldSortToBottom As Button
	Friend WithEvents btnChosenCustomFieldSortToTop As Button
	Friend WithEvents btnCustomFieldsRemoveAll As Button
	Friend WithEvents btnCustomFieldsAddAll As Button
End Class
