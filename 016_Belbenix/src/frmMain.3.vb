Option Strict On


Imports Belbenix.Constants

Imports Xceed.Grid

Imports Belbenix.CreditCards

Imports Belbenix.Coupons.Models

Imports GrdViewMod

Partial Public Class frmMain
    Inherits WC_WindowsForm

End Class
