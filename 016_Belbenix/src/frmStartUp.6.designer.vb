Partial Class frmStartUp
    Inherits Belbenix.WC_WindowsForm

End Class
