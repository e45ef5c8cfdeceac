#Region " Imports "

Imports System.Windows.Forms
Imports TeltaTia
#End Region

Partial Public Class frmTasksMain
    Inherits WC_WindowsForm


End Class
