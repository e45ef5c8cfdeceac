Imports System.Data.SqlClient
Imports Xceed.Grid.Printing
Imports Xceed.Grid.Persist

Partial Public Class frmInvoicesMain
    Inherits WC_WindowsForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' This is a class-level Dim, so it is Private. An enum field starts at the underlying value 0,
    ''' and that holds even when EnumInvoicesEditMode has no member equal to 0. Code that reads the
    ''' mode before assigning it gets whichever member has the value 0, or an unnamed value if none
    ''' does.
    ''' </summary>
    Dim mobj_InvoicesEditMode As EnumInvoicesEditMode
End Class
