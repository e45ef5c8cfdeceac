''' <summary>
''' Read-only: the checkbox is disabled in the designer.
''' </summary>
Public Class ucMainTabSuppliersSection

#Region "Constructors and Destructors"
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

#End Region
End Class
