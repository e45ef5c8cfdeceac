''' <summary>
''' The adjustment wizard's first page: what kind of transaction is adjusted, and how. Its fields are bound to the wizard's view model (WC_AdjustmentWizardViewModel).
''' </summary>
Public Class ucAdjustmentWizardStart
    Inherits BeltaNo.WC_WizardPage

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
