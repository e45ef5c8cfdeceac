<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmContactsBrowser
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
    Friend WithEvents dteStartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblStartDate As System.Windows.Forms.Label
    Friend WithEvents dteEndDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblEndDate As System.Windows.Forms.Label
    Friend WithEvents txtSubject As System.Windows.Forms.TextBox
    Friend WithEvents lblSubject As System.Windows.Forms.Label
    Friend WithEvents dgContacts As System.Windows.Forms.DataGridView
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents cmdOpen As System.Windows.Forms.Button
    Friend WithEvents cmdSearch As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.dteStartDate = New System.Windows.Forms.DateTimePicker()
        Me.lblStartDate = New System.Windows.Forms.Label()
        Me.dteEndDate = New System.Windows.Forms.DateTimePicker()
        Me.lblEndDate = New System.Windows.Forms.Label()
        Me.txtSubject = New System.Windows.Forms.TextBox()
        Me.lblSubject = New System.Windows.Forms.Label()
        Me.dgContacts = New System.Windows.Forms.DataGridView()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.cmdOpen = New System.Windows.Forms.Button()
        Me.cmdSearch = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblStartDate
        '
        Me.lblStartDate.AutoSize = True
        Me.lblStartDate.Location = New System.Drawing.Point(12, 15)
        Me.lblStartDate.Name = "lblStartDate"
        Me.lblStartDate.Text = "Contact Date From"
        '
        'dteStartDate
        '
        Me.dteStartDate.Location = New System.Drawing.Point(140, 12)
        Me.dteStartDate.Name = "dteStartDate"
        Me.dteStartDate.Size = New System.Drawing.Size(600, 20)
        '
        'lblEndDate
        '
        Me.lblEndDate.AutoSize = True
        Me.lblEndDate.Location = New System.Drawing.Point(12, 43)
        Me.lblEndDate.Name = "lblEndDate"
        Me.lblEndDate.Text = "Contact Date To"
        '
        'dteEndDate
        '
        Me.dteEndDate.Location = New System.Drawing.Point(140, 40)
        Me.dteEndDate.Name = "dteEndDate"
        Me.dteEndDate.Size = New System.Drawing.Size(600, 20)
        '
        'lblSubject
        '
        Me.lblSubject.AutoSize = True
        Me.lblSubject.Location = New System.Drawing.Point(12, 71)
        Me.lblSubject.Name = "lblSubject"
        Me.lblSubject.Text = "Subject contains"
        '
        'txtSubject
        '
        Me.txtSubject.Location = New System.Drawing.Point(140, 68)
        Me.txtSubject.Name = "txtSubject"
        Me.txtSubject.Size = New System.Drawing.Size(600, 20)
        '
        'dgContacts
        '
        Me.dgContacts.Location = New System.Drawing.Point(12, 96)
        Me.dgContacts.Name = "dgContacts"
        Me.dgContacts.Size = New System.Drawing.Size(720, 160)
        Me.dgContacts.AllowUserToAddRows = False
        Me.dgContacts.ReadOnly = True
        Me.dgContacts.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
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
        'frmContactsBrowser
        '
        Me.ClientSize = New System.Drawing.Size(760, 308)
        Me.Controls.Add(Me.lblStartDate)
        Me.Controls.Add(Me.dteStartDate)
        Me.Controls.Add(Me.lblEndDate)
        Me.Controls.Add(Me.dteEndDate)
        Me.Controls.Add(Me.lblSubject)
        Me.Controls.Add(Me.txtSubject)
        Me.Controls.Add(Me.dgContacts)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.cmdOpen)
        Me.Controls.Add(Me.cmdSearch)
        Me.Name = "frmContactsBrowser"
        Me.Text = "Find Contacts"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
#End Region
End Class
