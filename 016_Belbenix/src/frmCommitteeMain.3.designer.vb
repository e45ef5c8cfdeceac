Partial Class frmCommitteeMain
    Inherits WC_WindowsForm

End Class
