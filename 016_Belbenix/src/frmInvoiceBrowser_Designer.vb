Partial Class frmInvoiceBrowser
    Inherits WC_WindowsForm

End Class
