''' <summary>
''' Keeps a screen from being opened twice: IsFormAlreadyOpened finds an open form of that name and
''' brings it forward (its workspace tab in the main window) instead.
''' </summary>
Public Class FormOpener

    Public Function IsFormAlreadyOpened(ByVal FormName As String, ByVal CallingForm As Form) As Boolean
        For Each frm As Form In WC_WindowsFormApplication.ApplicationInstance.OpenForms()
            If frm IsNot CallingForm AndAlso String.Equals(frm.Name, FormName, StringComparison.OrdinalIgnoreCase) Then
                Try
                    WC_WindowsFormApplication.GetWPFApplicationHelperObject().SetSelectedWorkspaceTab(frm)
                Catch ex As Exception
                    ' Outside the WPF main window the form is simply activated.
                    frm.Activate()
                End Try
                Return True
            End If
        Next
        Return False
    End Function

End Class
