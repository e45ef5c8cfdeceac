Partial Class frmMailer
    Inherits WC_WindowsForm

    Friend WithEvents MenuItem42 As System.Windows.Forms.MenuItem
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents txtALTMembershipLevel As System.Windows.Forms.TextBox
    Friend WithEvents txtALTDuesAmount As System.Windows.Forms.TextBox
    Friend WithEvents txtALTDuesAnchorMonth As System.Windows.Forms.TextBox
    Friend WithEvents txtALTCustField As System.Windows.Forms.TextBox
    Friend WithEvents txtALTExternalID As System.Windows.Forms.TextBox
    Friend WithEvents MenuItem44 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem45 As System.Windows.Forms.MenuItem
    Friend WithEvents TabPage8 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents txtALTOwner As System.Windows.Forms.TextBox
    Friend WithEvents txtALTManagementCo As System.Windows.Forms.TextBox
    Friend WithEvents txtALTProfileType As System.Windows.Forms.TextBox
    Friend WithEvents txtALTNoOfUnits As System.Windows.Forms.TextBox
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents MenuItem31 As System.Windows.Forms.MenuItem
End Class
