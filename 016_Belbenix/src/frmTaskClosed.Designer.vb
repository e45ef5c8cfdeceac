<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTaskClosed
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
    Public WithEvents lblTaskID As System.Windows.Forms.Label
    Public WithEvents txtTO As System.Windows.Forms.TextBox
    Public WithEvents lblTO As System.Windows.Forms.Label
    Public WithEvents txtSubject As System.Windows.Forms.TextBox
    Public WithEvents lblSubject As System.Windows.Forms.Label
    Public WithEvents txtMessage As System.Windows.Forms.TextBox
    Public WithEvents lblMessage As System.Windows.Forms.Label
    Public WithEvents cmdCancel As System.Windows.Forms.Button
    Public WithEvents cmdSend As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.lblTaskID = New System.Windows.Forms.Label()
        Me.txtTO = New System.Windows.Forms.TextBox()
        Me.lblTO = New System.Windows.Forms.Label()
        Me.txtSubject = New System.Windows.Forms.TextBox()
        Me.lblSubject = New System.Windows.Forms.Label()
        Me.txtMessage = New System.Windows.Forms.TextBox()
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdSend = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblTaskID
        '
        Me.lblTaskID.Location = New System.Drawing.Point(140, 12)
        Me.lblTaskID.Name = "lblTaskID"
        Me.lblTaskID.Size = New System.Drawing.Size(460, 20)
        Me.lblTaskID.Text = ""
        Me.lblTaskID.AutoSize = True
        '
        'lblTO
        '
        Me.lblTO.AutoSize = True
        Me.lblTO.Location = New System.Drawing.Point(12, 43)
        Me.lblTO.Name = "lblTO"
        Me.lblTO.Text = "To"
        '
        'txtTO
        '
        Me.txtTO.Location = New System.Drawing.Point(140, 40)
        Me.txtTO.Name = "txtTO"
        Me.txtTO.Size = New System.Drawing.Size(460, 20)
        '
        'lblSubject
        '
        Me.lblSubject.AutoSize = True
        Me.lblSubject.Location = New System.Drawing.Point(12, 71)
        Me.lblSubject.Name = "lblSubject"
        Me.lblSubject.Text = "Subject"
        '
        'txtSubject
        '
        Me.txtSubject.Location = New System.Drawing.Point(140, 68)
        Me.txtSubject.Name = "txtSubject"
        Me.txtSubject.Size = New System.Drawing.Size(460, 20)
        '
        'lblMessage
        '
        Me.lblMessage.AutoSize = True
        Me.lblMessage.Location = New System.Drawing.Point(12, 99)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Text = "Message"
        '
        'txtMessage
        '
        Me.txtMessage.Location = New System.Drawing.Point(140, 96)
        Me.txtMessage.Name = "txtMessage"
        Me.txtMessage.Size = New System.Drawing.Size(460, 60)
        Me.txtMessage.Multiline = True
        Me.txtMessage.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(521, 172)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(80, 24)
        Me.cmdCancel.Text = "Cancel"
        '
        'cmdSend
        '
        Me.cmdSend.Location = New System.Drawing.Point(434, 172)
        Me.cmdSend.Name = "cmdSend"
        Me.cmdSend.Size = New System.Drawing.Size(80, 24)
        Me.cmdSend.Text = "Send"
        '
        'frmTaskClosed
        '
        Me.ClientSize = New System.Drawing.Size(620, 208)
        Me.Controls.Add(Me.lblTaskID)
        Me.Controls.Add(Me.lblTO)
        Me.Controls.Add(Me.txtTO)
        Me.Controls.Add(Me.lblSubject)
        Me.Controls.Add(Me.txtSubject)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.txtMessage)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdSend)
        Me.Name = "frmTaskClosed"
        Me.Text = "Task Completed"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
#End Region
End Class
