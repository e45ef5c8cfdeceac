Imports Xceed.Grid

Partial Public Class frmTemplateManager
    Inherits Belbenix.WC_WindowsForm
End Class
