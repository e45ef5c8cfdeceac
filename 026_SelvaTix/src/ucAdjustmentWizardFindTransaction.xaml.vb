''' <summary>
''' The adjustment wizard's second page: finds the profile or invoice whose transaction is adjusted. Its fields are bound to the wizard's view model (WC_AdjustmentWizardViewModel).
''' </summary>
Public Class ucAdjustmentWizardFindTransaction
    Inherits BeltaNo.WC_WizardPage

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Runs the search for what the view model holds: the invoices of the chosen profile, else the
    ''' profiles whose organisation name matches the search text. An invoice number needs no search.
    ''' </summary>
    Public Sub TriggerSearch()
        Dim vm As ElsaRo.WC_AdjustmentWizardViewModel = TryCast(DataContext, ElsaRo.WC_AdjustmentWizardViewModel)
        If vm Is Nothing OrElse vm.FindByInvoiceNumber Then Exit Sub
        If vm.SelectedProfileID > 0 Then
            vm.GetInvoicesBySelectedProfile()
        Else
            vm.GetProfilesByOrgName()
        End If
    End Sub

    Private Sub btnSearch_Click(sender As Object, e As RoutedEventArgs) Handles btnSearch.Click
        TriggerSearch()
    End Sub

End Class
