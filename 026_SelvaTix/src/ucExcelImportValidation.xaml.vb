''' <summary>
''' This view is empty, with a bare Grid and a designer-only constructor.
''' </summary>
Public Class ucExcelImportValidation
    Inherits BeltaNo.WC_UserControl

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
End Class
