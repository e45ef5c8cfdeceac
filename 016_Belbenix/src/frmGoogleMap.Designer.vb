<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGoogleMap
    Inherits WC_WindowsForm

    'Form overrides dispose to clean up the component list.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGoogleMap))
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cmdPrint = New System.Windows.Forms.Button()
        Me.pbxRedMarker = New System.Windows.Forms.PictureBox()
        Me.pbxYellowMarker = New System.Windows.Forms.PictureBox()
        Me.pbxBlueMarker = New System.Windows.Forms.PictureBox()
        Me.lblRedMarker = New System.Windows.Forms.Label()
        Me.lblYellowMarker = New System.Windows.Forms.Label()
        Me.lblBlueMarker = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        CType(Me.pbxRedMarker, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbxYellowMarker, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbxBlueMarker, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'WebBrowser1
        '
        Me.WebBrowser1.AllowNavigation = False
        Me.WebBrowser1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.WebBrowser1.Location = New System.Drawing.Point(0, 0)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(26, 22)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.Size = New System.Drawing.Size(690, 540)
        Me.WebBrowser1.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.WebBrowser1)
        Me.Panel1.Location = New System.Drawing.Point(16, 42)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(692, 542)
        Me.Panel1.TabIndex = 1
        '
        'cmdPrint
        '
        Me.cmdPrint.Location = New System.Drawing.Point(17, 11)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Size = New System.Drawing.Size(74, 25)
        Me.cmdPrint.TabIndex = 2
        Me.cmdPrint.Text = "Print"
        Me.cmdPrint.UseVisualStyleBackColor = True
        '
        'pbxRedMarker
        '
        Me.pbxRedMarker.BackgroundImage = CType(resources.GetObject("pbxRedMarker.BackgroundImage"), System.Drawing.Image)
        Me.pbxRedMarker.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.pbxRedMarker.Location = New System.Drawing.Point(236, 11)
        Me.pbxRedMarker.Name = "pbxRedMarker"
        Me.pbxRedMarker.Size = New System.Drawing.Size(25, 25)
        Me.pbxRedMarker.TabIndex = 3
        Me.pbxRedMarker.TabStop = False
        '
        'pbxYellowMarker
        '
        Me.pbxYellowMarker.BackgroundImage = CType(resources.GetObject("pbxYellowMarker.BackgroundImage"), System.Drawing.Image)
        Me.pbxYellowMarker.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.pbxYellowMarker.Location = New System.Drawing.Point(335, 11)
        Me.pbxYellowMarker.Name = "pbxYellowMarker"
        Me.pbxYellowMarker.Size = New System.Drawing.Size(25, 25)
        Me.pbxYellowMarker.TabIndex = 4
        Me.pbxYellowMarker.TabStop = False
        '
        'pbxBlueMarker
        '
        Me.pbxBlueMarker.BackgroundImage = CType(resources.GetObject("pbxBlueMarker.BackgroundImage"), System.Drawing.Image)
        Me.pbxBlueMarker.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.pbxBlueMarker.Location = New System.Drawing.Point(441, 11)
        Me.pbxBlueMarker.Name = "pbxBlueMarker"
        Me.pbxBlueMarker.Size = New System.Drawing.Size(25, 25)
        Me.pbxBlueMarker.TabIndex = 5
        Me.pbxBlueMarker.TabStop = False
        '
        'lblRedMarker
        '
        Me.lblRedMarker.AutoSize = True
        Me.lblRedMarker.Location = New System.Drawing.Point(265, 16)
        Me.lblRedMarker.Name = "lblRedMarker"
        Me.lblRedMarker.Size = New System.Drawing.Size(64, 14)
        Me.lblRedMarker.TabIndex = 6
        Me.lblRedMarker.Text = "Members"
        '
        'lblYellowMarker
        '
        Me.lblYellowMarker.AutoSize = True
        Me.lblYellowMarker.Location = New System.Drawing.Point(366, 16)
        Me.lblYellowMarker.Name = "lblYellowMarker"
        Me.lblYellowMarker.Size = New System.Drawing.Size(69, 14)
        Me.lblYellowMarker.TabIndex = 7
        Me.lblYellowMarker.Text = "Prospects"
        '
        'lblBlueMarker
        '
        Me.lblBlueMarker.AutoSize = True
        Me.lblBlueMarker.Location = New System.Drawing.Point(472, 16)
        Me.lblBlueMarker.Name = "lblBlueMarker"
        Me.lblBlueMarker.Size = New System.Drawing.Size(43, 14)
        Me.lblBlueMarker.TabIndex = 8
        Me.lblBlueMarker.Text = "Other"
        '
        'frmGoogleMap
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(720, 597)
        Me.Controls.Add(Me.lblBlueMarker)
        Me.Controls.Add(Me.lblYellowMarker)
        Me.Controls.Add(Me.lblRedMarker)
        Me.Controls.Add(Me.pbxBlueMarker)
        Me.Controls.Add(Me.pbxYellowMarker)
        Me.Controls.Add(Me.pbxRedMarker)
        Me.Controls.Add(Me.cmdPrint)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmGoogleMap"
        Me.Text = "Map"
        Me.Panel1.ResumeLayout(False)
        CType(Me.pbxRedMarker, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbxYellowMarker, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbxBlueMarker, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents WebBrowser1 As System.Windows.Forms.WebBrowser
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cmdPrint As System.Windows.Forms.Button
    Friend WithEvents pbxRedMarker As System.Windows.Forms.PictureBox
    Friend WithEvents pbxYellowMarker As System.Windows.Forms.PictureBox
    Friend WithEvents pbxBlueMarker As System.Windows.Forms.PictureBox
    Friend WithEvents lblRedMarker As System.Windows.Forms.Label
    Friend WithEvents lblYellowMarker As System.Windows.Forms.Label
    Friend WithEvents lblBlueMarker As System.Windows.Forms.Label
End Class
