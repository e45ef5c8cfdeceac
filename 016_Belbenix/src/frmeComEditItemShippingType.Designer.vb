<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmeComEditItemShippingType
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ddShippingType = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtShippingUnits = New System.Windows.Forms.TextBox()
        Me.txtFixedAmount = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtFormula = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.txtVariableAmount = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtShippingUnitLabel = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(13, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(215, 14)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "eCommerce item Shipping Type"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(13, 47)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 14)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Shipping Type:"
        '
        'ddShippingType
        '
        Me.ddShippingType.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ddShippingType.FormattingEnabled = True
        Me.ddShippingType.Location = New System.Drawing.Point(189, 44)
        Me.ddShippingType.Name = "ddShippingType"
        Me.ddShippingType.Size = New System.Drawing.Size(648, 22)
        Me.ddShippingType.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(16, 103)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(160, 14)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Shipping Units Per Item:"
        '
        'txtShippingUnits
        '
        Me.txtShippingUnits.Location = New System.Drawing.Point(189, 100)
        Me.txtShippingUnits.Name = "txtShippingUnits"
        Me.txtShippingUnits.Size = New System.Drawing.Size(100, 22)
        Me.txtShippingUnits.TabIndex = 4
        Me.txtShippingUnits.Text = "0"
        Me.txtShippingUnits.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtFixedAmount
        '
        Me.txtFixedAmount.Location = New System.Drawing.Point(189, 72)
        Me.txtFixedAmount.Name = "txtFixedAmount"
        Me.txtFixedAmount.Size = New System.Drawing.Size(100, 22)
        Me.txtFixedAmount.TabIndex = 6
        Me.txtFixedAmount.Text = "0.00"
        Me.txtFixedAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(16, 75)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(97, 14)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "Fixed Amount:"
        '
        'txtFormula
        '
        Me.txtFormula.Location = New System.Drawing.Point(457, 188)
        Me.txtFormula.Multiline = True
        Me.txtFormula.Name = "txtFormula"
        Me.txtFormula.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtFormula.Size = New System.Drawing.Size(352, 28)
        Me.txtFormula.TabIndex = 8
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(269, 202)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(172, 14)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "Shipping Amount Formula:"
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.Location = New System.Drawing.Point(100, 192)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 10
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdSave.Location = New System.Drawing.Point(19, 192)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(75, 23)
        Me.cmdSave.TabIndex = 9
        Me.cmdSave.Text = "Save"
        Me.cmdSave.UseVisualStyleBackColor = True
        '
        'txtVariableAmount
        '
        Me.txtVariableAmount.Location = New System.Drawing.Point(189, 128)
        Me.txtVariableAmount.Name = "txtVariableAmount"
        Me.txtVariableAmount.Size = New System.Drawing.Size(100, 22)
        Me.txtVariableAmount.TabIndex = 12
        Me.txtVariableAmount.Text = "0.00"
        Me.txtVariableAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(16, 131)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(169, 14)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "Variable Amount Per Unit:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(310, 103)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(536, 14)
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "(if the shipping cost is per pound and this item weighs 5.5 pounds then enter ""5." & _
    "5"")"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(310, 131)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(374, 14)
        Me.Label8.TabIndex = 14
        Me.Label8.Text = "(if the shipping cost is $1.10 per pound then enter ""1.10"")"
        '
        'txtShippingUnitLabel
        '
        Me.txtShippingUnitLabel.Location = New System.Drawing.Point(189, 156)
        Me.txtShippingUnitLabel.Name = "txtShippingUnitLabel"
        Me.txtShippingUnitLabel.Size = New System.Drawing.Size(100, 22)
        Me.txtShippingUnitLabel.TabIndex = 16
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(16, 159)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(133, 14)
        Me.Label9.TabIndex = 15
        Me.Label9.Text = "Shipping Unit Label:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(310, 159)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(346, 14)
        Me.Label10.TabIndex = 17
        Me.Label10.Text = "(if the shipping cost is per pound then enter ""Pound"")"
        '
        'frmeComEditItemShippingType
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(849, 227)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txtShippingUnitLabel)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtVariableAmount)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.txtFormula)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtFixedAmount)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtShippingUnits)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.ddShippingType)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Name = "frmeComEditItemShippingType"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "eCommerce Item Shipping Type"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ddShippingType As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtShippingUnits As System.Windows.Forms.TextBox
    Friend WithEvents txtFixedAmount As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtFormula As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents txtVariableAmount As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtShippingUnitLabel As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
End Class
