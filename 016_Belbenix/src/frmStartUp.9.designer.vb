Imports Xceed.Editors
Imports Xceed.Grid
Imports Xceed.Grid.Collections
Imports UserVariables.UserPermission

Partial Public Class frmStartUp
    Inherits WC_WindowsForm

End Class
