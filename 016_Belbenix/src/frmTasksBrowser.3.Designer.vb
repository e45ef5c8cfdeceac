Partial Class frmTasksBrowser
    Inherits Belbenix.WC_WindowsForm

End Class
