Partial Class frmSalesOpportunityMain
    Inherits WC_WindowsForm

    Friend WithEvents chkCustomizeProposal As System.Windows.Forms.CheckBox
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents txtDefaultAgreementDescr As System.Windows.Forms.TextBox
    Friend WithEvents chkCustomizeAgreement As System.Windows.Forms.CheckBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txtAgreementDescr As System.Windows.Forms.TextBox
    Friend WithEvents lnkAgreement As System.Windows.Forms.LinkLabel
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents txtPaymentTerms As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents bsSalesOpportunity As System.Windows.Forms.BindingSource
    Friend WithEvents TabPage8 As System.Windows.Forms.TabPage
    Friend WithEvents lnkProject As System.Windows.Forms.LinkLabel
    Friend WithEvents ddProject As System.Windows.Forms.ComboBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents txtActualRenewalAmount As System.Windows.Forms.TextBox
    Friend WithEvents Button5 As System.Windows.Forms.Button
End Class
