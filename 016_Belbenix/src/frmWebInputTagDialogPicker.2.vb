' Holds the picker form's per-instance state (tag, control ID and identifier strings, a load flag
' and empty named DataTables) and releases designer components on disposal.
Partial Public Class frmWebInputTagDialogPicker
    Inherits WC_WindowsForm

#Region "Recall Dialog Multi Select Values"
    Private mstr_WebInputHTMLTag As String = ""
    Private mstr_WebInputControlID As String = ""
    Private mstr_WebInputControlTagIdentifier As String = "UC1"

    Private mbol_IntialLoadComplete As Boolean = False

    Dim mobj_AffCode As New DataTable("Affiliation")
    Dim mobj_RevenueItemsA As New DataTable("RevenueItems")
    ''' <summary>
    ''' Shares the TableName of mobj_RevenueItemsA, as the payment type pair also does, so the
    ''' tables are told apart by field, not by name.
    ''' </summary>
    Dim mobj_RevenueItemsB As New DataTable("RevenueItems")
#Region "Payment Type"
    Dim mobj_PaymentTypesA As New DataTable("PaymentTypes")
    Dim mobj_PaymentTypesB As New DataTable("PaymentTypes")
#End Region
#Region "Listings Items"
    Dim mobj_ListingCategory As New DataTable("ListingCategory")
    Dim mobj_ListingSubCategory As New DataTable("ListingSubCategory")
#End Region
#Region "Relation Type"
    Dim mobj_RelationType As New DataTable("RelationType")
#End Region
#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on explicit disposal and only when the container exists.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs whether or not disposing is set, so base cleanup always happens.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer

End Class
