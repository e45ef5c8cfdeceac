<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucCardConnectTokenizer
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.tokenizerBrowser = New System.Windows.Forms.WebBrowser()
        Me.SuspendLayout()
        '
        'tokenizerBrowser
        '
        Me.tokenizerBrowser.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tokenizerBrowser.IsWebBrowserContextMenuEnabled = False
        Me.tokenizerBrowser.Location = New System.Drawing.Point(0, 0)
        Me.tokenizerBrowser.MinimumSize = New System.Drawing.Size(20, 20)
        Me.tokenizerBrowser.Name = "tokenizerBrowser"
        Me.tokenizerBrowser.ScrollBarsEnabled = False
        Me.tokenizerBrowser.Size = New System.Drawing.Size(577, 86)
        Me.tokenizerBrowser.TabIndex = 161
        Me.tokenizerBrowser.WebBrowserShortcutsEnabled = False
        '
        'ucCardConnectTokenizer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.tokenizerBrowser)
        Me.Name = "ucCardConnectTokenizer"
        Me.Size = New System.Drawing.Size(577, 86)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents tokenizerBrowser As WebBrowser
End Class
