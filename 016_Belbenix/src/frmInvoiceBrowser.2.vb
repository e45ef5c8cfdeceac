' Form part holding two flags that start False and a list of integers; the constructor builds the
' controls, and Dispose frees the component container before the base form does.
Imports System.Data.SqlClient
Imports Belbenix.General
Imports Belbenix.WC_Library
Imports Telerik.Windows.Controls

Partial Public Class frmInvoiceBrowser
    Inherits WC_WindowsForm

    Private mbol_OpenInvoiceWriteOffForm As Boolean = False
    ''' <summary>
    ''' Created with the form, so it starts empty and never Nothing.
    ''' </summary>
    Private mlst_SelectedInvoiceNumbers As New List(Of Integer)
    Private mbol_IsLookUpForm As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on an explicit dispose, not when called from the finalizer.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer

    Public WithEvents TabControl1 As System.Windows.Forms.TabControl

End Class
