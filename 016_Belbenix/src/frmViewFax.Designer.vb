Partial Class frmViewFax
    Inherits WC_WindowsForm

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents pictureFaxImage As System.Windows.Forms.PictureBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.pictureFaxImage = New System.Windows.Forms.PictureBox
        Me.cmdPrint = New System.Windows.Forms.Button
        CType(Me.pictureFaxImage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pictureFaxImage
        '
        Me.pictureFaxImage.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pictureFaxImage.BackColor = System.Drawing.SystemColors.Window
        Me.pictureFaxImage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pictureFaxImage.Location = New System.Drawing.Point(8, 24)
        Me.pictureFaxImage.Name = "pictureFaxImage"
        Me.pictureFaxImage.Size = New System.Drawing.Size(744, 520)
        Me.pictureFaxImage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pictureFaxImage.TabIndex = 0
        Me.pictureFaxImage.TabStop = False
        '
        'cmdPrint
        '
        Me.cmdPrint.Location = New System.Drawing.Point(8, 0)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Size = New System.Drawing.Size(104, 23)
        Me.cmdPrint.TabIndex = 1
        Me.cmdPrint.Text = "Print"
        '
        'frmViewFax
        '
        Me.ClientSize = New System.Drawing.Size(760, 550)
        Me.Controls.Add(Me.cmdPrint)
        Me.Controls.Add(Me.pictureFaxImage)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmViewFax"
        Me.Text = "View Fax"
        CType(Me.pictureFaxImage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmdPrint As System.Windows.Forms.Button
End Class
