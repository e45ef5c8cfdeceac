<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCreditCardProcess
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
    Friend WithEvents txtAmount As System.Windows.Forms.TextBox
    Friend WithEvents lblAmount As System.Windows.Forms.Label
    Friend WithEvents txtPurchaseDescr As System.Windows.Forms.TextBox
    Friend WithEvents lblPurchaseDescr As System.Windows.Forms.Label
    Friend WithEvents txtNameOnCard As System.Windows.Forms.TextBox
    Friend WithEvents lblNameOnCard As System.Windows.Forms.Label
    Friend WithEvents ddTypeOfCard As System.Windows.Forms.ComboBox
    Friend WithEvents lblTypeOfCard As System.Windows.Forms.Label
    Friend WithEvents txtCardNumber As System.Windows.Forms.TextBox
    Friend WithEvents lblCardNumber As System.Windows.Forms.Label
    Friend WithEvents txtSecurityCode As System.Windows.Forms.TextBox
    Friend WithEvents lblSecurityCode As System.Windows.Forms.Label
    Friend WithEvents ddMonthExpire As System.Windows.Forms.ComboBox
    Friend WithEvents lblMonthExpire As System.Windows.Forms.Label
    Friend WithEvents ddYearExpire As System.Windows.Forms.ComboBox
    Friend WithEvents lblYearExpire As System.Windows.Forms.Label
    Friend WithEvents txtAddress1 As System.Windows.Forms.TextBox
    Friend WithEvents lblAddress1 As System.Windows.Forms.Label
    Friend WithEvents txtAddress2 As System.Windows.Forms.TextBox
    Friend WithEvents lblAddress2 As System.Windows.Forms.Label
    Friend WithEvents txtCity As System.Windows.Forms.TextBox
    Friend WithEvents lblCity As System.Windows.Forms.Label
    Friend WithEvents txtState As System.Windows.Forms.TextBox
    Friend WithEvents lblState As System.Windows.Forms.Label
    Friend WithEvents txtZip As System.Windows.Forms.TextBox
    Friend WithEvents lblZip As System.Windows.Forms.Label
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents lblEmail As System.Windows.Forms.Label
    Friend WithEvents txtPhone As System.Windows.Forms.TextBox
    Friend WithEvents lblPhone As System.Windows.Forms.Label
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents cmdProcess As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.txtAmount = New System.Windows.Forms.TextBox()
        Me.lblAmount = New System.Windows.Forms.Label()
        Me.txtPurchaseDescr = New System.Windows.Forms.TextBox()
        Me.lblPurchaseDescr = New System.Windows.Forms.Label()
        Me.txtNameOnCard = New System.Windows.Forms.TextBox()
        Me.lblNameOnCard = New System.Windows.Forms.Label()
        Me.ddTypeOfCard = New System.Windows.Forms.ComboBox()
        Me.lblTypeOfCard = New System.Windows.Forms.Label()
        Me.txtCardNumber = New System.Windows.Forms.TextBox()
        Me.lblCardNumber = New System.Windows.Forms.Label()
        Me.txtSecurityCode = New System.Windows.Forms.TextBox()
        Me.lblSecurityCode = New System.Windows.Forms.Label()
        Me.ddMonthExpire = New System.Windows.Forms.ComboBox()
        Me.lblMonthExpire = New System.Windows.Forms.Label()
        Me.ddYearExpire = New System.Windows.Forms.ComboBox()
        Me.lblYearExpire = New System.Windows.Forms.Label()
        Me.txtAddress1 = New System.Windows.Forms.TextBox()
        Me.lblAddress1 = New System.Windows.Forms.Label()
        Me.txtAddress2 = New System.Windows.Forms.TextBox()
        Me.lblAddress2 = New System.Windows.Forms.Label()
        Me.txtCity = New System.Windows.Forms.TextBox()
        Me.lblCity = New System.Windows.Forms.Label()
        Me.txtState = New System.Windows.Forms.TextBox()
        Me.lblState = New System.Windows.Forms.Label()
        Me.txtZip = New System.Windows.Forms.TextBox()
        Me.lblZip = New System.Windows.Forms.Label()
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.lblEmail = New System.Windows.Forms.Label()
        Me.txtPhone = New System.Windows.Forms.TextBox()
        Me.lblPhone = New System.Windows.Forms.Label()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdProcess = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblAmount
        '
        Me.lblAmount.AutoSize = True
        Me.lblAmount.Location = New System.Drawing.Point(12, 15)
        Me.lblAmount.Name = "lblAmount"
        Me.lblAmount.Text = "Amount"
        '
        'txtAmount
        '
        Me.txtAmount.Location = New System.Drawing.Point(140, 12)
        Me.txtAmount.Name = "txtAmount"
        Me.txtAmount.Size = New System.Drawing.Size(260, 20)
        '
        'lblPurchaseDescr
        '
        Me.lblPurchaseDescr.AutoSize = True
        Me.lblPurchaseDescr.Location = New System.Drawing.Point(12, 43)
        Me.lblPurchaseDescr.Name = "lblPurchaseDescr"
        Me.lblPurchaseDescr.Text = "Purchase"
        '
        'txtPurchaseDescr
        '
        Me.txtPurchaseDescr.Location = New System.Drawing.Point(140, 40)
        Me.txtPurchaseDescr.Name = "txtPurchaseDescr"
        Me.txtPurchaseDescr.Size = New System.Drawing.Size(260, 20)
        '
        'lblNameOnCard
        '
        Me.lblNameOnCard.AutoSize = True
        Me.lblNameOnCard.Location = New System.Drawing.Point(12, 71)
        Me.lblNameOnCard.Name = "lblNameOnCard"
        Me.lblNameOnCard.Text = "Name On Card"
        '
        'txtNameOnCard
        '
        Me.txtNameOnCard.Location = New System.Drawing.Point(140, 68)
        Me.txtNameOnCard.Name = "txtNameOnCard"
        Me.txtNameOnCard.Size = New System.Drawing.Size(260, 20)
        '
        'lblTypeOfCard
        '
        Me.lblTypeOfCard.AutoSize = True
        Me.lblTypeOfCard.Location = New System.Drawing.Point(12, 99)
        Me.lblTypeOfCard.Name = "lblTypeOfCard"
        Me.lblTypeOfCard.Text = "Type Of Card"
        '
        'ddTypeOfCard
        '
        Me.ddTypeOfCard.Location = New System.Drawing.Point(140, 96)
        Me.ddTypeOfCard.Name = "ddTypeOfCard"
        Me.ddTypeOfCard.Size = New System.Drawing.Size(260, 20)
        Me.ddTypeOfCard.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'lblCardNumber
        '
        Me.lblCardNumber.AutoSize = True
        Me.lblCardNumber.Location = New System.Drawing.Point(12, 127)
        Me.lblCardNumber.Name = "lblCardNumber"
        Me.lblCardNumber.Text = "Card Number"
        '
        'txtCardNumber
        '
        Me.txtCardNumber.Location = New System.Drawing.Point(140, 124)
        Me.txtCardNumber.Name = "txtCardNumber"
        Me.txtCardNumber.Size = New System.Drawing.Size(260, 20)
        '
        'lblSecurityCode
        '
        Me.lblSecurityCode.AutoSize = True
        Me.lblSecurityCode.Location = New System.Drawing.Point(12, 155)
        Me.lblSecurityCode.Name = "lblSecurityCode"
        Me.lblSecurityCode.Text = "Security Code"
        '
        'txtSecurityCode
        '
        Me.txtSecurityCode.Location = New System.Drawing.Point(140, 152)
        Me.txtSecurityCode.Name = "txtSecurityCode"
        Me.txtSecurityCode.Size = New System.Drawing.Size(260, 20)
        '
        'lblMonthExpire
        '
        Me.lblMonthExpire.AutoSize = True
        Me.lblMonthExpire.Location = New System.Drawing.Point(12, 183)
        Me.lblMonthExpire.Name = "lblMonthExpire"
        Me.lblMonthExpire.Text = "Expires Month"
        '
        'ddMonthExpire
        '
        Me.ddMonthExpire.Location = New System.Drawing.Point(140, 180)
        Me.ddMonthExpire.Name = "ddMonthExpire"
        Me.ddMonthExpire.Size = New System.Drawing.Size(260, 20)
        Me.ddMonthExpire.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'lblYearExpire
        '
        Me.lblYearExpire.AutoSize = True
        Me.lblYearExpire.Location = New System.Drawing.Point(12, 211)
        Me.lblYearExpire.Name = "lblYearExpire"
        Me.lblYearExpire.Text = "Expires Year"
        '
        'ddYearExpire
        '
        Me.ddYearExpire.Location = New System.Drawing.Point(140, 208)
        Me.ddYearExpire.Name = "ddYearExpire"
        Me.ddYearExpire.Size = New System.Drawing.Size(260, 20)
        Me.ddYearExpire.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'lblAddress1
        '
        Me.lblAddress1.AutoSize = True
        Me.lblAddress1.Location = New System.Drawing.Point(12, 239)
        Me.lblAddress1.Name = "lblAddress1"
        Me.lblAddress1.Text = "Address 1"
        '
        'txtAddress1
        '
        Me.txtAddress1.Location = New System.Drawing.Point(140, 236)
        Me.txtAddress1.Name = "txtAddress1"
        Me.txtAddress1.Size = New System.Drawing.Size(260, 20)
        '
        'lblAddress2
        '
        Me.lblAddress2.AutoSize = True
        Me.lblAddress2.Location = New System.Drawing.Point(12, 267)
        Me.lblAddress2.Name = "lblAddress2"
        Me.lblAddress2.Text = "Address 2"
        '
        'txtAddress2
        '
        Me.txtAddress2.Location = New System.Drawing.Point(140, 264)
        Me.txtAddress2.Name = "txtAddress2"
        Me.txtAddress2.Size = New System.Drawing.Size(260, 20)
        '
        'lblCity
        '
        Me.lblCity.AutoSize = True
        Me.lblCity.Location = New System.Drawing.Point(12, 295)
        Me.lblCity.Name = "lblCity"
        Me.lblCity.Text = "City"
        '
        'txtCity
        '
        Me.txtCity.Location = New System.Drawing.Point(140, 292)
        Me.txtCity.Name = "txtCity"
        Me.txtCity.Size = New System.Drawing.Size(260, 20)
        '
        'lblState
        '
        Me.lblState.AutoSize = True
        Me.lblState.Location = New System.Drawing.Point(12, 323)
        Me.lblState.Name = "lblState"
        Me.lblState.Text = "State"
        '
        'txtState
        '
        Me.txtState.Location = New System.Drawing.Point(140, 320)
        Me.txtState.Name = "txtState"
        Me.txtState.Size = New System.Drawing.Size(260, 20)
        '
        'lblZip
        '
        Me.lblZip.AutoSize = True
        Me.lblZip.Location = New System.Drawing.Point(12, 351)
        Me.lblZip.Name = "lblZip"
        Me.lblZip.Text = "Zip"
        '
        'txtZip
        '
        Me.txtZip.Location = New System.Drawing.Point(140, 348)
        Me.txtZip.Name = "txtZip"
        Me.txtZip.Size = New System.Drawing.Size(260, 20)
        '
        'lblEmail
        '
        Me.lblEmail.AutoSize = True
        Me.lblEmail.Location = New System.Drawing.Point(12, 379)
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.Text = "Email"
        '
        'txtEmail
        '
        Me.txtEmail.Location = New System.Drawing.Point(140, 376)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(260, 20)
        '
        'lblPhone
        '
        Me.lblPhone.AutoSize = True
        Me.lblPhone.Location = New System.Drawing.Point(12, 407)
        Me.lblPhone.Name = "lblPhone"
        Me.lblPhone.Text = "Phone"
        '
        'txtPhone
        '
        Me.txtPhone.Location = New System.Drawing.Point(140, 404)
        Me.txtPhone.Name = "txtPhone"
        Me.txtPhone.Size = New System.Drawing.Size(260, 20)
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(321, 440)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(80, 24)
        Me.cmdCancel.Text = "Cancel"
        '
        'cmdProcess
        '
        Me.cmdProcess.Location = New System.Drawing.Point(234, 440)
        Me.cmdProcess.Name = "cmdProcess"
        Me.cmdProcess.Size = New System.Drawing.Size(80, 24)
        Me.cmdProcess.Text = "Process"
        '
        'frmCreditCardProcess
        '
        Me.ClientSize = New System.Drawing.Size(420, 476)
        Me.Controls.Add(Me.lblAmount)
        Me.Controls.Add(Me.txtAmount)
        Me.Controls.Add(Me.lblPurchaseDescr)
        Me.Controls.Add(Me.txtPurchaseDescr)
        Me.Controls.Add(Me.lblNameOnCard)
        Me.Controls.Add(Me.txtNameOnCard)
        Me.Controls.Add(Me.lblTypeOfCard)
        Me.Controls.Add(Me.ddTypeOfCard)
        Me.Controls.Add(Me.lblCardNumber)
        Me.Controls.Add(Me.txtCardNumber)
        Me.Controls.Add(Me.lblSecurityCode)
        Me.Controls.Add(Me.txtSecurityCode)
        Me.Controls.Add(Me.lblMonthExpire)
        Me.Controls.Add(Me.ddMonthExpire)
        Me.Controls.Add(Me.lblYearExpire)
        Me.Controls.Add(Me.ddYearExpire)
        Me.Controls.Add(Me.lblAddress1)
        Me.Controls.Add(Me.txtAddress1)
        Me.Controls.Add(Me.lblAddress2)
        Me.Controls.Add(Me.txtAddress2)
        Me.Controls.Add(Me.lblCity)
        Me.Controls.Add(Me.txtCity)
        Me.Controls.Add(Me.lblState)
        Me.Controls.Add(Me.txtState)
        Me.Controls.Add(Me.lblZip)
        Me.Controls.Add(Me.txtZip)
        Me.Controls.Add(Me.lblEmail)
        Me.Controls.Add(Me.txtEmail)
        Me.Controls.Add(Me.lblPhone)
        Me.Controls.Add(Me.txtPhone)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdProcess)
        Me.Name = "frmCreditCardProcess"
        Me.Text = "Process Credit Card"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
#End Region
End Class
