Imports Belbenix.AppCache
Imports Belbenix.clsGeneral
Imports Belbenix.clsPrinting
Imports Belbenix.clsReadINI
Imports Xceed.Grid

Partial Public Class frmMailMerge
    Inherits WC_WindowsForm


End Class
