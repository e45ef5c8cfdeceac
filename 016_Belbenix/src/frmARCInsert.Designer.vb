<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmARCInsert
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
    Friend WithEvents txtDescr As System.Windows.Forms.TextBox
    Friend WithEvents lblDescr As System.Windows.Forms.Label
    Friend WithEvents ddRevenueItem As System.Windows.Forms.ComboBox
    Friend WithEvents lblRevenueItem As System.Windows.Forms.Label
    Friend WithEvents txtProfileWhere As System.Windows.Forms.TextBox
    Friend WithEvents lblProfileWhere As System.Windows.Forms.Label
    Friend WithEvents txtFormula As System.Windows.Forms.TextBox
    Friend WithEvents lblFormula As System.Windows.Forms.Label
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents lblNotes As System.Windows.Forms.Label
    Friend WithEvents chkInactive As System.Windows.Forms.CheckBox
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.txtDescr = New System.Windows.Forms.TextBox()
        Me.lblDescr = New System.Windows.Forms.Label()
        Me.ddRevenueItem = New System.Windows.Forms.ComboBox()
        Me.lblRevenueItem = New System.Windows.Forms.Label()
        Me.txtProfileWhere = New System.Windows.Forms.TextBox()
        Me.lblProfileWhere = New System.Windows.Forms.Label()
        Me.txtFormula = New System.Windows.Forms.TextBox()
        Me.lblFormula = New System.Windows.Forms.Label()
        Me.txtNotes = New System.Windows.Forms.TextBox()
        Me.lblNotes = New System.Windows.Forms.Label()
        Me.chkInactive = New System.Windows.Forms.CheckBox()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblDescr
        '
        Me.lblDescr.AutoSize = True
        Me.lblDescr.Location = New System.Drawing.Point(12, 15)
        Me.lblDescr.Name = "lblDescr"
        Me.lblDescr.Text = "Description"
        '
        'txtDescr
        '
        Me.txtDescr.Location = New System.Drawing.Point(140, 12)
        Me.txtDescr.Name = "txtDescr"
        Me.txtDescr.Size = New System.Drawing.Size(460, 20)
        '
        'lblRevenueItem
        '
        Me.lblRevenueItem.AutoSize = True
        Me.lblRevenueItem.Location = New System.Drawing.Point(12, 43)
        Me.lblRevenueItem.Name = "lblRevenueItem"
        Me.lblRevenueItem.Text = "Revenue Item"
        '
        'ddRevenueItem
        '
        Me.ddRevenueItem.Location = New System.Drawing.Point(140, 40)
        Me.ddRevenueItem.Name = "ddRevenueItem"
        Me.ddRevenueItem.Size = New System.Drawing.Size(460, 20)
        Me.ddRevenueItem.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'lblProfileWhere
        '
        Me.lblProfileWhere.AutoSize = True
        Me.lblProfileWhere.Location = New System.Drawing.Point(12, 71)
        Me.lblProfileWhere.Name = "lblProfileWhere"
        Me.lblProfileWhere.Text = "Profile Criteria"
        '
        'txtProfileWhere
        '
        Me.txtProfileWhere.Location = New System.Drawing.Point(140, 68)
        Me.txtProfileWhere.Name = "txtProfileWhere"
        Me.txtProfileWhere.Size = New System.Drawing.Size(460, 60)
        Me.txtProfileWhere.Multiline = True
        Me.txtProfileWhere.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        '
        'lblFormula
        '
        Me.lblFormula.AutoSize = True
        Me.lblFormula.Location = New System.Drawing.Point(12, 139)
        Me.lblFormula.Name = "lblFormula"
        Me.lblFormula.Text = "ARC Formula"
        '
        'txtFormula
        '
        Me.txtFormula.Location = New System.Drawing.Point(140, 136)
        Me.txtFormula.Name = "txtFormula"
        Me.txtFormula.Size = New System.Drawing.Size(460, 60)
        Me.txtFormula.Multiline = True
        Me.txtFormula.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        '
        'lblNotes
        '
        Me.lblNotes.AutoSize = True
        Me.lblNotes.Location = New System.Drawing.Point(12, 207)
        Me.lblNotes.Name = "lblNotes"
        Me.lblNotes.Text = "Notes"
        '
        'txtNotes
        '
        Me.txtNotes.Location = New System.Drawing.Point(140, 204)
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.Size = New System.Drawing.Size(460, 60)
        Me.txtNotes.Multiline = True
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        '
        'chkInactive
        '
        Me.chkInactive.Location = New System.Drawing.Point(140, 272)
        Me.chkInactive.Name = "chkInactive"
        Me.chkInactive.Size = New System.Drawing.Size(460, 20)
        Me.chkInactive.Text = "Inactive"
        Me.chkInactive.AutoSize = True
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(521, 308)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(80, 24)
        Me.cmdCancel.Text = "Cancel"
        '
        'cmdSave
        '
        Me.cmdSave.Location = New System.Drawing.Point(434, 308)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(80, 24)
        Me.cmdSave.Text = "Save"
        '
        'frmARCInsert
        '
        Me.ClientSize = New System.Drawing.Size(620, 344)
        Me.Controls.Add(Me.lblDescr)
        Me.Controls.Add(Me.txtDescr)
        Me.Controls.Add(Me.lblRevenueItem)
        Me.Controls.Add(Me.ddRevenueItem)
        Me.Controls.Add(Me.lblProfileWhere)
        Me.Controls.Add(Me.txtProfileWhere)
        Me.Controls.Add(Me.lblFormula)
        Me.Controls.Add(Me.txtFormula)
        Me.Controls.Add(Me.lblNotes)
        Me.Controls.Add(Me.txtNotes)
        Me.Controls.Add(Me.chkInactive)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdSave)
        Me.Name = "frmARCInsert"
        Me.Text = "New Automatic Revenue Calculation"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
#End Region
End Class
