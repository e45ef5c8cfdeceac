' Closes whichever window hosts the control, either directly or after opening a fixed web address
' through Process.Start.
Imports System.Windows

Public Class ucMessage

    Private Sub cmdOK_Click(sender As Object, e As RoutedEventArgs) Handles cmdOK.Click
        Window.GetWindow(Me).Close()
    End Sub

    Private Sub cmdGo_Click(sender As Object, e As RoutedEventArgs) Handles cmdGo.Click
        Process.Start("http://www.microsoft.com/downloads/en/details.aspx?familyid=ab99342f-5d1a-413d-8319-81da479ab0d7")
        Window.GetWindow(Me).Close()
    End Sub

End Class
