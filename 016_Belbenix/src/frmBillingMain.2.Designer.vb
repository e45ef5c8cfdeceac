Partial Class frmBillingMain
    Inherits WC_WindowsForm

    Friend WithEvents imgARBHelp As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents lblTaxAmount As System.Windows.Forms.Label
    Friend WithEvents txtTaxAmount As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblHideRevenueItem As System.Windows.Forms.Label

End Class
