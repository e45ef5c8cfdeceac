Partial Class frmStartUp
    Inherits WC_WindowsForm

    Friend WithEvents WebBrowser2 As System.Windows.Forms.WebBrowser
End Class
