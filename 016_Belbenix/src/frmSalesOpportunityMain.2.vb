' Builds the form's designer controls on construction, releases them on disposal, and holds
' per-instance state fields.
Partial Public Class frmSalesOpportunityMain
    Inherits WC_WindowsForm

#Region " 1.  Component  Designer generated code "

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Designer components are released only on an explicit Dispose; the base Dispose runs
        ' either way.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

#End Region

    Dim mbol_IntialLoadComplete As Boolean = False
    Friend mstr_SQL As String = ""
    ''' <summary>
    ''' Each form instance starts with its own empty DataSet.
    ''' </summary>
    Friend copy_DsSalesOpportunity As New DataSet
    Private mstr_WebsiteRootFolder As String = ""

End Class
