Partial Class frmProfileChangeRequests
    Inherits WC_WindowsForm

End Class
