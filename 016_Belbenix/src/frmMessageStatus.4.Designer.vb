Partial Class frmMessageStatus
    Inherits WC_WindowsForm

End Class
