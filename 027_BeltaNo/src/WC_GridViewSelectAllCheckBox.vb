' Ties a checkbox to the WC_GridView that contains it: checking selects every row, and unchecking
' clears the selection.
Imports Telerik.Windows.Controls.GridView

Public Class WC_GridViewSelectAllCheckBox
    Inherits WC_CheckBox

    'Checks the rows that are in the grid or clears them.
    Private Sub chkSelectAll_Click(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs) Handles Me.Checked, Me.Unchecked
        Dim me_CheckBox As WC_CheckBox = CType(sender, WC_CheckBox)
        ' When no enclosing WC_GridView is found, the result is Nothing and the click changes
        ' nothing; a null IsChecked takes the clearing branch.
        Dim me_GridView As WC_GridView = WC_WPFVisualTreeHelper.TryFindParent(Of WC_GridView)(sender)

        If me_GridView IsNot Nothing Then
            If me_CheckBox.IsChecked Then
                me_GridView.SelectAll()
            Else
                me_GridView.SelectedItems.Clear()
            End If
        End If
    End Sub

End Class
