<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBillingBrowser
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
    Friend WithEvents ddRevenueItem As System.Windows.Forms.ComboBox
    Friend WithEvents lblRevenueItem As System.Windows.Forms.Label
    Friend WithEvents txtASF As System.Windows.Forms.TextBox
    Friend WithEvents lblASF As System.Windows.Forms.Label
    Friend WithEvents chkIncludeInactive As System.Windows.Forms.CheckBox
    Friend WithEvents dgBillings As System.Windows.Forms.DataGridView
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents cmdOpen As System.Windows.Forms.Button
    Friend WithEvents cmdSearch As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.ddRevenueItem = New System.Windows.Forms.ComboBox()
        Me.lblRevenueItem = New System.Windows.Forms.Label()
        Me.txtASF = New System.Windows.Forms.TextBox()
        Me.lblASF = New System.Windows.Forms.Label()
        Me.chkIncludeInactive = New System.Windows.Forms.CheckBox()
        Me.dgBillings = New System.Windows.Forms.DataGridView()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.cmdOpen = New System.Windows.Forms.Button()
        Me.cmdSearch = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblRevenueItem
        '
        Me.lblRevenueItem.AutoSize = True
        Me.lblRevenueItem.Location = New System.Drawing.Point(12, 15)
        Me.lblRevenueItem.Name = "lblRevenueItem"
        Me.lblRevenueItem.Text = "Revenue Item"
        '
        'ddRevenueItem
        '
        Me.ddRevenueItem.Location = New System.Drawing.Point(140, 12)
        Me.ddRevenueItem.Name = "ddRevenueItem"
        Me.ddRevenueItem.Size = New System.Drawing.Size(600, 20)
        Me.ddRevenueItem.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'lblASF
        '
        Me.lblASF.AutoSize = True
        Me.lblASF.Location = New System.Drawing.Point(12, 43)
        Me.lblASF.Name = "lblASF"
        Me.lblASF.Text = "Profile ASF starts with"
        '
        'txtASF
        '
        Me.txtASF.Location = New System.Drawing.Point(140, 40)
        Me.txtASF.Name = "txtASF"
        Me.txtASF.Size = New System.Drawing.Size(600, 20)
        '
        'chkIncludeInactive
        '
        Me.chkIncludeInactive.Location = New System.Drawing.Point(140, 68)
        Me.chkIncludeInactive.Name = "chkIncludeInactive"
        Me.chkIncludeInactive.Size = New System.Drawing.Size(600, 20)
        Me.chkIncludeInactive.Text = "Include inactive billings"
        Me.chkIncludeInactive.AutoSize = True
        '
        'dgBillings
        '
        Me.dgBillings.Location = New System.Drawing.Point(12, 96)
        Me.dgBillings.Name = "dgBillings"
        Me.dgBillings.Size = New System.Drawing.Size(720, 160)
        Me.dgBillings.AllowUserToAddRows = False
        Me.dgBillings.ReadOnly = True
        Me.dgBillings.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'cmdClose
        '
        Me.cmdClose.Location = New System.Drawing.Point(661, 272)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(80, 24)
        Me.cmdClose.Text = "Close"
        '
        'cmdOpen
        '
        Me.cmdOpen.Location = New System.Drawing.Point(574, 272)
        Me.cmdOpen.Name = "cmdOpen"
        Me.cmdOpen.Size = New System.Drawing.Size(80, 24)
        Me.cmdOpen.Text = "Open Selected"
        '
        'cmdSearch
        '
        Me.cmdSearch.Location = New System.Drawing.Point(487, 272)
        Me.cmdSearch.Name = "cmdSearch"
        Me.cmdSearch.Size = New System.Drawing.Size(80, 24)
        Me.cmdSearch.Text = "Search"
        '
        'frmBillingBrowser
        '
        Me.ClientSize = New System.Drawing.Size(760, 308)
        Me.Controls.Add(Me.lblRevenueItem)
        Me.Controls.Add(Me.ddRevenueItem)
        Me.Controls.Add(Me.lblASF)
        Me.Controls.Add(Me.txtASF)
        Me.Controls.Add(Me.chkIncludeInactive)
        Me.Controls.Add(Me.dgBillings)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.cmdOpen)
        Me.Controls.Add(Me.cmdSearch)
        Me.Name = "frmBillingBrowser"
        Me.Text = "Find Billing Records"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
#End Region
End Class
