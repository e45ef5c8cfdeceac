''' <summary>
''' The adjustment wizard's third page: picks the invoice of the chosen profile. Its fields are bound to the wizard's view model (WC_AdjustmentWizardViewModel).
''' </summary>
Public Class ucAdjustmentWizardSelectInvoice
    Inherits BeltaNo.WC_WizardPage

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
