Partial Class frmPaymentBrowser
    Inherits Belbenix.WC_WindowsForm

End Class
