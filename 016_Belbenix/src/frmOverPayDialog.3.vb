Imports Xceed.Grid
Partial Public Class frmOverPayDialog
    Inherits WC_WindowsForm


End Class
