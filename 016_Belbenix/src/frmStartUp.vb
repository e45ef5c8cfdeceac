Imports Xceed.Grid

Partial Public Class frmStartUp
    Inherits WC_WindowsForm

End Class
