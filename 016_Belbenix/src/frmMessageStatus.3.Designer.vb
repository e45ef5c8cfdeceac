Partial Class frmMessageStatus
    Inherits Belbenix.WC_WindowsForm

End Class
