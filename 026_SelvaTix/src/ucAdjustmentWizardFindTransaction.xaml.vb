''' <summary>
''' The adjustment wizard's second page: finds the profile or invoice whose transaction is adjusted. Its fields are bound to the wizard's view model (WC_AdjustmentWizardViewModel).
''' </summary>
Public Class ucAdjustmentWizardFindTransaction
    Inherits BeltaNo.WC_WizardPage

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
