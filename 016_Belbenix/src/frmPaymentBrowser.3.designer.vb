Partial Class frmPaymentBrowser
    Inherits WC_WindowsForm
    
End Class
