''' <summary>
''' Preview window. Callers fill txtURL before showing it, and Load navigates to that address.
''' </summary>
Public Class frmProfileURLWebBrowser

    Private Sub frmProfileURLInsert_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim objFormAppearance As New FormSetUp
        objFormAppearance.ApplyDefaults(Me)
        NavigateToURL()
    End Sub

    Private Sub cmdRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRefresh.Click
        ' Refresh the URL, in case it is a page with dynamic content
        NavigateToURL()
    End Sub

    Private Sub NavigateToURL()
        ' Navigate to the URL
        Dim strURL As String

        strURL = Trim(txtURL.Text)
        ' A blank or whitespace URL closes the window, even on the first Load.
        If strURL = "" Then
            Me.Close()
        Else
            WebBrowser1.Visible = True
            WebBrowser1.Navigate(strURL, False)
        End If

    End Sub
End Class
