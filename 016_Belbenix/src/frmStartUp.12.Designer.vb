Partial Class frmStartUp
    Inherits WC_WindowsForm

End Class
