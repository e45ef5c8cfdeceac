' Provides an editor for help videos whose handlers all delegate to a WC_HelpVideoViewModel
' expected as the DataContext. New goes straight to the view model, while Save and delete first
' ask for a yes/no confirmation. The help image and link button open URLs in the default browser,
' and a row checkbox makes its row the grid's selected item.
Imports System.Windows
Imports System.Windows.Input
Imports WelviNo
Imports ElsaRo
Imports BeltaNo

Public Class ucVideoHelpEditor
    Inherits WC_UserControl

    Private Sub btnNew_Click(sender As Object, e As RoutedEventArgs) Handles btnNew.Click
        ' DirectCast throws if DataContext is not a WC_HelpVideoViewModel, and every handler here
        ' relies on that.
        DirectCast(DataContext, WC_HelpVideoViewModel).NewCommandMethod()
    End Sub

    Private Sub btnSave_Click(sender As Object, e As RoutedEventArgs) Handles btnSave.Click

        If WC_WPFDisplayMessage.DisplayYesNoQuestion("Are you sure you want to save your changes?", Nothing) = MessageBoxResult.Yes Then
            DirectCast(DataContext, WC_HelpVideoViewModel).SaveCommandMethod()
        End If

    End Sub

    Private Sub imgHelp_MouseDown(sender As Object, e As MouseEventArgs) Handles imgHelp.MouseDown
        WC_WPFCommands.WebBrowsing_ViewWebPageInDefaultBrowser(DirectCast(DataContext, WC_HelpVideoViewModel).KBURL)
    End Sub

    Private Sub dgDataActions_ExecuteAction(sender As Object, e As System.Windows.RoutedEventArgs) Handles dgDataActions.ExecuteAction

        ' Only the action at index 1 is handled, as a delete; any other index does nothing.
        If dgDataActions.SelectedActionItemIndex = 1 Then
            If WC_WPFDisplayMessage.DisplayYesNoQuestion("Are you sure you want to delete the selected items?", Nothing) = MessageBoxResult.Yes Then

                With DirectCast(DataContext, WC_HelpVideoViewModel)

                    Dim work As New List(Of WC_HelpVideo)

                    ' Rows are chosen by their ObjectIsSelected flag rather than grid selection.
                    ' They are gathered into a separate list before the delete call, and an empty
                    ' list skips that call.
                    For Each item As WC_HelpVideo In .HelpVideoCollectionView

                        If item.ObjectIsSelected Then
                            work.Add(item)
                        End If

                    Next

                    If work.Count > 0 Then
                        Call .DeleteCommandMethod(work)
                    End If

                End With

            End If
        End If

    End Sub

#Region "Grid checkbox"

    Private Sub chkSelect_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs)

        Dim objID = CType(sender, WC_CheckBox).DataContext

        dgData.SelectedItem = objID

    End Sub

#End Region

    Private Sub lnkURL_Click(sender As Object, e As RoutedEventArgs) Handles lnkURL.Click
        ' This opens whatever the text box currently holds, not a value read from the view model.
        WC_WPFCommands.WebBrowsing_ViewWebPageInDefaultBrowser(txtURL.Text)
    End Sub

End Class
