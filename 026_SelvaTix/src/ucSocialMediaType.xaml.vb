' Code-behind for a social media type list screen: the New button and help image call into the
' view model, and the grid's action handler asks for confirmation before deleting. Clicking a row
' checkbox also selects that row in the grid.
Imports System.Windows
Imports System.Windows.Input
Imports BeltaNo
Imports ElsaRo
Imports WelviNo
Public Class ucSocialMediaType
    Inherits BeltaNo.WC_UserControl

    Private Sub btnNew_Click(sender As Object, e As RoutedEventArgs) Handles btnNew.Click

        CType(Me.DataContext, WC_SocialMediaTypeViewModel).NewCommandMethod()

    End Sub

    Private Sub imgHelp_MouseDown(sender As Object, e As MouseEventArgs) Handles imgHelp.MouseDown
        WC_WPFCommands.WebBrowsing_ViewWebPageInDefaultBrowser(CType(Me.DataContext, WC_SocialMediaTypeViewModel).KBURL)
    End Sub

    Private Sub dgDataActions_ExecuteAction(sender As Object, e As RoutedEventArgs) Handles dgDataActions.ExecuteAction

        ' Because of AndAlso, the confirmation appears only for action index 1.
        If dgDataActions.SelectedActionItemIndex = 1 AndAlso WC_WPFDisplayMessage.DisplayYesNoQuestion("Are you sure you want to delete the selected items?", Nothing) = MessageBoxResult.Yes Then

            Dim vm = CType(Me.DataContext, WC_SocialMediaTypeViewModel)
            Dim dsList As New List(Of WC_SocialMediaType)

            ' Collects the rows whose ObjectIsSelected flag is set, walking the view model's
            ' collection view.
            For Each ds As WC_SocialMediaType In vm.SocialMediaTypeCollectionView
                If ds.ObjectIsSelected Then
                    dsList.Add(ds)
                End If
            Next

        End If

    End Sub

    Private Sub chkSelect_Click(sender As Object, e As RoutedEventArgs)

        ' The clicked checkbox's DataContext becomes the grid's SelectedItem.
        Dim selectedItem = DirectCast(DirectCast(sender, WC_CheckBox).DataContext, Object)
        dgData.SelectedItem = selectedItem

    End Sub

End Class
