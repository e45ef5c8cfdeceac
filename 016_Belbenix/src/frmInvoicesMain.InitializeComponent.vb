' The parts of frmInvoicesMain's InitializeComponent that no file holds. Every field of the form is created in the parts
' that stand (frm*.Designer.vb); the settings these parts made (layout, captions, SQL text) are not in the repository.
Partial Class frmInvoicesMain

    Private Sub InitializeComponentPart2()
    End Sub

    Private Sub InitializeComponentPart4()
    End Sub

    Private Sub InitializeComponentPart5()
    End Sub

    Private Sub InitializeComponentPart6()
    End Sub

    Private Sub InitializeComponentPart7()
    End Sub


End Class
