' Checks how WC_BillingAutoGenViewModel derives its view-billing flag, view-invoice flag, invoice
' number list and notes text from AutoGenerateNotes. Each value is read again after a note is
' added.
Imports ElsaRo
Imports Xunit

' The review step of invoice auto-generation: which buttons the notes of a billing call for.
Public Class BillingAutoGenViewModelTests

    ''' <summary>
    ''' List arguments that are left out stay unset on the note, so a test can add a note with no
    ''' IDs.
    ''' </summary>
    Private Shared Function Note(reason As WC_AutoGenerateInvoicesViewModel.AutoGenerateWarningReason, Optional invoiceNums As Integer() = Nothing, Optional billingIDs As Integer() = Nothing, Optional text As String = "") As WC_AutoGenerateInfo
        Dim info As New WC_AutoGenerateInfo
        info.WarningReason = reason
        info.MessageText = text
        If invoiceNums IsNot Nothing Then info.InvoiceNums = New List(Of Integer)(invoiceNums)
        If billingIDs IsNot Nothing Then info.BillingIDs = New List(Of Integer)(billingIDs)
        Return info
    End Function

    <Fact>
    Public Sub DuplicateItemShowsViewBillingOnlyWithBillingIDs()
        Dim vm As New WC_BillingAutoGenViewModel
        ' A duplicate-item note without billing IDs gives no billing to open.
        vm.AutoGenerateNotes.Add(Note(WC_AutoGenerateInvoicesViewModel.AutoGenerateWarningReason.DuplicateBillingItem))
        Assert.False(vm.ShowViewBilling)

        vm.AutoGenerateNotes.Add(Note(WC_AutoGenerateInvoicesViewModel.AutoGenerateWarningReason.DuplicateBillingItem, billingIDs:={7}))
        Assert.True(vm.ShowViewBilling)
    End Sub

    <Fact>
    Public Sub ViewInvoiceNeedsAlreadyRunWarningAndInvoiceNumbers()
        Dim vm As New WC_BillingAutoGenViewModel
        vm.AutoGenerateNotes.Add(Note(WC_AutoGenerateInvoicesViewModel.AutoGenerateWarningReason.BillingExpired, invoiceNums:={101}))
        ' Invoice numbers alone are not enough, because an expired note is not an already-run
        ' warning.
        Assert.False(vm.ShowViewInvoice)

        vm.AutoGenerateNotes.Add(Note(WC_AutoGenerateInvoicesViewModel.AutoGenerateWarningReason.BillingAlreadyRun))
        Assert.True(vm.ShowViewInvoice)
        ' The number 101 came from the expired note, so InvoiceNumbers gathers numbers across all
        ' notes, not only from the already-run note.
        Assert.Equal(New List(Of Integer) From {101}, vm.InvoiceNumbers)
    End Sub

    <Fact>
    Public Sub NotesStringJoinsMessagesWithLineBreaks()
        Dim vm As New WC_BillingAutoGenViewModel
        vm.AutoGenerateNotes.Add(Note(WC_AutoGenerateInvoicesViewModel.AutoGenerateWarningReason.BillingExpired, text:="A"))
        vm.AutoGenerateNotes.Add(Note(WC_AutoGenerateInvoicesViewModel.AutoGenerateWarningReason.ProfileBillManually, text:="B"))
        ' The messages come in note order, separated by CRLF, with no break after the last one.
        Assert.Equal("A" & vbCrLf & "B", vm.AutoGenerateNotesString)
    End Sub

End Class
