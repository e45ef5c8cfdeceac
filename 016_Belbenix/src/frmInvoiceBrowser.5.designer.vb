Partial Class frmInvoiceBrowser
    Inherits WC_WindowsForm

    Friend WithEvents MenuItem20 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem21 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem23 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem24 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem25 As System.Windows.Forms.MenuItem
    Friend WithEvents cmdExcelExport As System.Windows.Forms.Button
    Friend WithEvents lnkPreferredBillingMethod As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkEmailSelectedInvoices As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkPrintSelectedInvoices As System.Windows.Forms.LinkLabel
    Friend WithEvents celldataRowTemplate1ProfileDuesAnchorMonth As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1PreferredBillingMethod As Xceed.Grid.DataCell
End Class
