''' <summary>
''' The adjustment wizard's fourth page: the amounts, dates and description of the adjustment to save. Its fields are bound to the wizard's view model (WC_AdjustmentWizardViewModel).
''' </summary>
Public Class ucAdjustmentWizardSaveAdjustment
    Inherits BeltaNo.WC_WizardPage

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
