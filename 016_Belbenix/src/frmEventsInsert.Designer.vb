<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEventsInsert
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
    Friend WithEvents txtEventName As System.Windows.Forms.TextBox
    Friend WithEvents lblEventName As System.Windows.Forms.Label
    Friend WithEvents dteEventDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblEventDate As System.Windows.Forms.Label
    Friend WithEvents txtEventTime As System.Windows.Forms.TextBox
    Friend WithEvents lblEventTime As System.Windows.Forms.Label
    Friend WithEvents txtLocation As System.Windows.Forms.TextBox
    Friend WithEvents lblLocation As System.Windows.Forms.Label
    Friend WithEvents txtDescr As System.Windows.Forms.TextBox
    Friend WithEvents lblDescr As System.Windows.Forms.Label
    Friend WithEvents txtMaxAttendees As System.Windows.Forms.TextBox
    Friend WithEvents lblMaxAttendees As System.Windows.Forms.Label
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.txtEventName = New System.Windows.Forms.TextBox()
        Me.lblEventName = New System.Windows.Forms.Label()
        Me.dteEventDate = New System.Windows.Forms.DateTimePicker()
        Me.lblEventDate = New System.Windows.Forms.Label()
        Me.txtEventTime = New System.Windows.Forms.TextBox()
        Me.lblEventTime = New System.Windows.Forms.Label()
        Me.txtLocation = New System.Windows.Forms.TextBox()
        Me.lblLocation = New System.Windows.Forms.Label()
        Me.txtDescr = New System.Windows.Forms.TextBox()
        Me.lblDescr = New System.Windows.Forms.Label()
        Me.txtMaxAttendees = New System.Windows.Forms.TextBox()
        Me.lblMaxAttendees = New System.Windows.Forms.Label()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblEventName
        '
        Me.lblEventName.AutoSize = True
        Me.lblEventName.Location = New System.Drawing.Point(12, 15)
        Me.lblEventName.Name = "lblEventName"
        Me.lblEventName.Text = "Event Name"
        '
        'txtEventName
        '
        Me.txtEventName.Location = New System.Drawing.Point(140, 12)
        Me.txtEventName.Name = "txtEventName"
        Me.txtEventName.Size = New System.Drawing.Size(260, 20)
        '
        'lblEventDate
        '
        Me.lblEventDate.AutoSize = True
        Me.lblEventDate.Location = New System.Drawing.Point(12, 43)
        Me.lblEventDate.Name = "lblEventDate"
        Me.lblEventDate.Text = "Event Date"
        '
        'dteEventDate
        '
        Me.dteEventDate.Location = New System.Drawing.Point(140, 40)
        Me.dteEventDate.Name = "dteEventDate"
        Me.dteEventDate.Size = New System.Drawing.Size(260, 20)
        '
        'lblEventTime
        '
        Me.lblEventTime.AutoSize = True
        Me.lblEventTime.Location = New System.Drawing.Point(12, 71)
        Me.lblEventTime.Name = "lblEventTime"
        Me.lblEventTime.Text = "Time"
        '
        'txtEventTime
        '
        Me.txtEventTime.Location = New System.Drawing.Point(140, 68)
        Me.txtEventTime.Name = "txtEventTime"
        Me.txtEventTime.Size = New System.Drawing.Size(260, 20)
        '
        'lblLocation
        '
        Me.lblLocation.AutoSize = True
        Me.lblLocation.Location = New System.Drawing.Point(12, 99)
        Me.lblLocation.Name = "lblLocation"
        Me.lblLocation.Text = "Location"
        '
        'txtLocation
        '
        Me.txtLocation.Location = New System.Drawing.Point(140, 96)
        Me.txtLocation.Name = "txtLocation"
        Me.txtLocation.Size = New System.Drawing.Size(260, 20)
        '
        'lblDescr
        '
        Me.lblDescr.AutoSize = True
        Me.lblDescr.Location = New System.Drawing.Point(12, 127)
        Me.lblDescr.Name = "lblDescr"
        Me.lblDescr.Text = "Description"
        '
        'txtDescr
        '
        Me.txtDescr.Location = New System.Drawing.Point(140, 124)
        Me.txtDescr.Name = "txtDescr"
        Me.txtDescr.Size = New System.Drawing.Size(260, 60)
        Me.txtDescr.Multiline = True
        Me.txtDescr.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        '
        'lblMaxAttendees
        '
        Me.lblMaxAttendees.AutoSize = True
        Me.lblMaxAttendees.Location = New System.Drawing.Point(12, 195)
        Me.lblMaxAttendees.Name = "lblMaxAttendees"
        Me.lblMaxAttendees.Text = "Max Attendees"
        '
        'txtMaxAttendees
        '
        Me.txtMaxAttendees.Location = New System.Drawing.Point(140, 192)
        Me.txtMaxAttendees.Name = "txtMaxAttendees"
        Me.txtMaxAttendees.Size = New System.Drawing.Size(260, 20)
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(321, 228)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(80, 24)
        Me.cmdCancel.Text = "Cancel"
        '
        'cmdSave
        '
        Me.cmdSave.Location = New System.Drawing.Point(234, 228)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(80, 24)
        Me.cmdSave.Text = "Save"
        '
        'frmEventsInsert
        '
        Me.ClientSize = New System.Drawing.Size(420, 264)
        Me.Controls.Add(Me.lblEventName)
        Me.Controls.Add(Me.txtEventName)
        Me.Controls.Add(Me.lblEventDate)
        Me.Controls.Add(Me.dteEventDate)
        Me.Controls.Add(Me.lblEventTime)
        Me.Controls.Add(Me.txtEventTime)
        Me.Controls.Add(Me.lblLocation)
        Me.Controls.Add(Me.txtLocation)
        Me.Controls.Add(Me.lblDescr)
        Me.Controls.Add(Me.txtDescr)
        Me.Controls.Add(Me.lblMaxAttendees)
        Me.Controls.Add(Me.txtMaxAttendees)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdSave)
        Me.Name = "frmEventsInsert"
        Me.Text = "New Event"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
#End Region
End Class
