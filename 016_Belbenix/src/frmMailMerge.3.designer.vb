Partial Class frmMailMerge
    Inherits WC_WindowsForm

End Class
