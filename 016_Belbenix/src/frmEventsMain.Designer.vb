<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEventsMain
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
    Friend WithEvents txtEventID As System.Windows.Forms.TextBox
    Friend WithEvents lblEventID As System.Windows.Forms.Label
    Friend WithEvents txtEventName As System.Windows.Forms.TextBox
    Friend WithEvents lblEventName As System.Windows.Forms.Label
    Friend WithEvents txtEventDate As System.Windows.Forms.TextBox
    Friend WithEvents lblEventDate As System.Windows.Forms.Label
    Friend WithEvents txtEventTime As System.Windows.Forms.TextBox
    Friend WithEvents lblEventTime As System.Windows.Forms.Label
    Friend WithEvents txtLocation As System.Windows.Forms.TextBox
    Friend WithEvents lblLocation As System.Windows.Forms.Label
    Friend WithEvents txtDescr As System.Windows.Forms.TextBox
    Friend WithEvents lblDescr As System.Windows.Forms.Label
    Friend WithEvents txtMaxAttendees As System.Windows.Forms.TextBox
    Friend WithEvents lblMaxAttendees As System.Windows.Forms.Label
    Friend WithEvents lblRecordPosition As System.Windows.Forms.Label
    Friend WithEvents dgEventSignUps As System.Windows.Forms.DataGridView
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmdLast As System.Windows.Forms.Button
    Friend WithEvents cmdNext As System.Windows.Forms.Button
    Friend WithEvents cmdPrevious As System.Windows.Forms.Button
    Friend WithEvents cmdFirst As System.Windows.Forms.Button
    Friend WithEvents DsEvents1 As Belbenix.dsEventsMain
    Friend WithEvents DsEventSignUps1 As Belbenix.dsEventSignUps
    Friend WithEvents cmdAddItem As System.Windows.Forms.Button
    Friend WithEvents cmdAddSponsor As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.txtEventID = New System.Windows.Forms.TextBox()
        Me.lblEventID = New System.Windows.Forms.Label()
        Me.txtEventName = New System.Windows.Forms.TextBox()
        Me.lblEventName = New System.Windows.Forms.Label()
        Me.txtEventDate = New System.Windows.Forms.TextBox()
        Me.lblEventDate = New System.Windows.Forms.Label()
        Me.txtEventTime = New System.Windows.Forms.TextBox()
        Me.lblEventTime = New System.Windows.Forms.Label()
        Me.txtLocation = New System.Windows.Forms.TextBox()
        Me.lblLocation = New System.Windows.Forms.Label()
        Me.txtDescr = New System.Windows.Forms.TextBox()
        Me.lblDescr = New System.Windows.Forms.Label()
        Me.txtMaxAttendees = New System.Windows.Forms.TextBox()
        Me.lblMaxAttendees = New System.Windows.Forms.Label()
        Me.lblRecordPosition = New System.Windows.Forms.Label()
        Me.dgEventSignUps = New System.Windows.Forms.DataGridView()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.cmdLast = New System.Windows.Forms.Button()
        Me.cmdNext = New System.Windows.Forms.Button()
        Me.cmdPrevious = New System.Windows.Forms.Button()
        Me.cmdFirst = New System.Windows.Forms.Button()
        Me.cmdAddItem = New System.Windows.Forms.Button()
        Me.cmdAddSponsor = New System.Windows.Forms.Button()
        Me.DsEvents1 = New Belbenix.dsEventsMain()
        Me.DsEventSignUps1 = New Belbenix.dsEventSignUps()
        Me.SuspendLayout()
        '
        'lblEventID
        '
        Me.lblEventID.AutoSize = True
        Me.lblEventID.Location = New System.Drawing.Point(12, 15)
        Me.lblEventID.Name = "lblEventID"
        Me.lblEventID.Text = "Event ID"
        '
        'txtEventID
        '
        Me.txtEventID.Location = New System.Drawing.Point(140, 12)
        Me.txtEventID.Name = "txtEventID"
        Me.txtEventID.Size = New System.Drawing.Size(560, 20)
        '
        'lblEventName
        '
        Me.lblEventName.AutoSize = True
        Me.lblEventName.Location = New System.Drawing.Point(12, 43)
        Me.lblEventName.Name = "lblEventName"
        Me.lblEventName.Text = "Event Name"
        '
        'txtEventName
        '
        Me.txtEventName.Location = New System.Drawing.Point(140, 40)
        Me.txtEventName.Name = "txtEventName"
        Me.txtEventName.Size = New System.Drawing.Size(560, 20)
        '
        'lblEventDate
        '
        Me.lblEventDate.AutoSize = True
        Me.lblEventDate.Location = New System.Drawing.Point(12, 71)
        Me.lblEventDate.Name = "lblEventDate"
        Me.lblEventDate.Text = "Event Date"
        '
        'txtEventDate
        '
        Me.txtEventDate.Location = New System.Drawing.Point(140, 68)
        Me.txtEventDate.Name = "txtEventDate"
        Me.txtEventDate.Size = New System.Drawing.Size(560, 20)
        '
        'lblEventTime
        '
        Me.lblEventTime.AutoSize = True
        Me.lblEventTime.Location = New System.Drawing.Point(12, 99)
        Me.lblEventTime.Name = "lblEventTime"
        Me.lblEventTime.Text = "Time"
        '
        'txtEventTime
        '
        Me.txtEventTime.Location = New System.Drawing.Point(140, 96)
        Me.txtEventTime.Name = "txtEventTime"
        Me.txtEventTime.Size = New System.Drawing.Size(560, 20)
        '
        'lblLocation
        '
        Me.lblLocation.AutoSize = True
        Me.lblLocation.Location = New System.Drawing.Point(12, 127)
        Me.lblLocation.Name = "lblLocation"
        Me.lblLocation.Text = "Location"
        '
        'txtLocation
        '
        Me.txtLocation.Location = New System.Drawing.Point(140, 124)
        Me.txtLocation.Name = "txtLocation"
        Me.txtLocation.Size = New System.Drawing.Size(560, 20)
        '
        'lblDescr
        '
        Me.lblDescr.AutoSize = True
        Me.lblDescr.Location = New System.Drawing.Point(12, 155)
        Me.lblDescr.Name = "lblDescr"
        Me.lblDescr.Text = "Description"
        '
        'txtDescr
        '
        Me.txtDescr.Location = New System.Drawing.Point(140, 152)
        Me.txtDescr.Name = "txtDescr"
        Me.txtDescr.Size = New System.Drawing.Size(560, 60)
        Me.txtDescr.Multiline = True
        Me.txtDescr.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        '
        'lblMaxAttendees
        '
        Me.lblMaxAttendees.AutoSize = True
        Me.lblMaxAttendees.Location = New System.Drawing.Point(12, 223)
        Me.lblMaxAttendees.Name = "lblMaxAttendees"
        Me.lblMaxAttendees.Text = "Max Attendees"
        '
        'txtMaxAttendees
        '
        Me.txtMaxAttendees.Location = New System.Drawing.Point(140, 220)
        Me.txtMaxAttendees.Name = "txtMaxAttendees"
        Me.txtMaxAttendees.Size = New System.Drawing.Size(560, 20)
        '
        'lblRecordPosition
        '
        Me.lblRecordPosition.Location = New System.Drawing.Point(140, 248)
        Me.lblRecordPosition.Name = "lblRecordPosition"
        Me.lblRecordPosition.Size = New System.Drawing.Size(560, 20)
        Me.lblRecordPosition.Text = ""
        Me.lblRecordPosition.AutoSize = True
        '
        'dgEventSignUps
        '
        Me.dgEventSignUps.Location = New System.Drawing.Point(12, 276)
        Me.dgEventSignUps.Name = "dgEventSignUps"
        Me.dgEventSignUps.Size = New System.Drawing.Size(680, 160)
        Me.dgEventSignUps.AllowUserToAddRows = False
        Me.dgEventSignUps.ReadOnly = True
        Me.dgEventSignUps.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'cmdClose
        '
        Me.cmdClose.Location = New System.Drawing.Point(621, 452)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(80, 24)
        Me.cmdClose.Text = "Close"
        '
        'cmdSave
        '
        Me.cmdSave.Location = New System.Drawing.Point(534, 452)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(80, 24)
        Me.cmdSave.Text = "Save"
        '
        'cmdLast
        '
        Me.cmdLast.Location = New System.Drawing.Point(447, 452)
        Me.cmdLast.Name = "cmdLast"
        Me.cmdLast.Size = New System.Drawing.Size(80, 24)
        Me.cmdLast.Text = ">>"
        '
        'cmdNext
        '
        Me.cmdNext.Location = New System.Drawing.Point(360, 452)
        Me.cmdNext.Name = "cmdNext"
        Me.cmdNext.Size = New System.Drawing.Size(80, 24)
        Me.cmdNext.Text = ">"
        '
        'cmdPrevious
        '
        Me.cmdPrevious.Location = New System.Drawing.Point(273, 452)
        Me.cmdPrevious.Name = "cmdPrevious"
        Me.cmdPrevious.Size = New System.Drawing.Size(80, 24)
        Me.cmdPrevious.Text = "<"
        '
        'cmdFirst
        '
        Me.cmdFirst.Location = New System.Drawing.Point(186, 452)
        Me.cmdFirst.Name = "cmdFirst"
        Me.cmdFirst.Size = New System.Drawing.Size(80, 24)
        Me.cmdFirst.Text = "<<"
        '
        'cmdAddItem
        '
        Me.cmdAddItem.Location = New System.Drawing.Point(12, 452)
        Me.cmdAddItem.Name = "cmdAddItem"
        Me.cmdAddItem.Size = New System.Drawing.Size(80, 24)
        Me.cmdAddItem.Text = "Add Item"
        '
        'cmdAddSponsor
        '
        Me.cmdAddSponsor.Location = New System.Drawing.Point(99, 452)
        Me.cmdAddSponsor.Name = "cmdAddSponsor"
        Me.cmdAddSponsor.Size = New System.Drawing.Size(80, 24)
        Me.cmdAddSponsor.Text = "Add Sponsor"
        '
        'frmEventsMain
        '
        Me.ClientSize = New System.Drawing.Size(720, 488)
        Me.Controls.Add(Me.lblEventID)
        Me.Controls.Add(Me.txtEventID)
        Me.Controls.Add(Me.lblEventName)
        Me.Controls.Add(Me.txtEventName)
        Me.Controls.Add(Me.lblEventDate)
        Me.Controls.Add(Me.txtEventDate)
        Me.Controls.Add(Me.lblEventTime)
        Me.Controls.Add(Me.txtEventTime)
        Me.Controls.Add(Me.lblLocation)
        Me.Controls.Add(Me.txtLocation)
        Me.Controls.Add(Me.lblDescr)
        Me.Controls.Add(Me.txtDescr)
        Me.Controls.Add(Me.lblMaxAttendees)
        Me.Controls.Add(Me.txtMaxAttendees)
        Me.Controls.Add(Me.lblRecordPosition)
        Me.Controls.Add(Me.dgEventSignUps)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.cmdLast)
        Me.Controls.Add(Me.cmdNext)
        Me.Controls.Add(Me.cmdPrevious)
        Me.Controls.Add(Me.cmdFirst)
        Me.Controls.Add(Me.cmdAddItem)
        Me.Controls.Add(Me.cmdAddSponsor)
        Me.Name = "frmEventsMain"
        Me.Text = "Events"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
#End Region
End Class
