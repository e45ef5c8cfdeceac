' Sets up the billing insert form, binding its SQL connection to the application-wide connection
' string and freeing designer components on dispose.
Imports System.Data.SqlClient

Partial Public Class frmBillingInsert
    Inherits WC_WindowsForm

    Public Sub New()


        InitializeComponent()
        ' Must follow InitializeComponent, which creates SqlConnection1; the designer's connection
        ' string is overwritten here.
        Me.SqlConnection1.ConnectionString = BelreNo.WC_ApplicationManager.ApplicationInstance.ConnectionString
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Dim mstr_Gateway As String = ""
    Friend WithEvents mobj_tokenizer As TokenizerInputListener = New TokenizerInputListener

End Class
