' Code-behind for a dialog that asks whether to post to Facebook and Twitter and leaves the
' posting itself to the view model's PostCommand. Post runs the command and closes the host
' window. Don't Post clears only the networks flagged as needing a prompt, then still posts to any
' network left selected. When both networks need prompting, checkbox changes keep Post enabled
' only while one is checked.
Imports System.Windows
Imports BeltaNo
Imports ElsaRo
Imports WelviNo

Public Class ucSocialMediaPostingDialog
    Inherits BeltaNo.WC_UserControl

    Private Sub btnPost_Click(sender As Object, e As RoutedEventArgs) Handles btnPost.Click

        If TypeOf Me.DataContext Is WC_SocialMediaPostingDialogViewModel Then

            CType(Me.DataContext, WC_SocialMediaPostingDialogViewModel).PostCommand.Execute(Nothing)

            ' GetWindow returns Nothing when the control has no host window, and closing is then
            ' skipped.
            If Window.GetWindow(Me) IsNot Nothing Then Window.GetWindow(Me).Close()

        End If

    End Sub

    Private Sub btnDontPost_Click(sender As Object, e As RoutedEventArgs) Handles btnDontPost.Click

        If TypeOf Me.DataContext Is WC_SocialMediaPostingDialogViewModel Then

            Dim vmSocialMedia = CType(Me.DataContext, WC_SocialMediaPostingDialogViewModel)

            ' Only networks that need a prompt are cleared. For example, if Facebook is prompted,
            ' Twitter is not, and Twitter is checked, the command below still posts to Twitter.
            If vmSocialMedia.PromptingIsRequiredForFacebook Then
                vmSocialMedia.PostToFacebook = False
            End If

            If vmSocialMedia.PromptingIsRequiredForTwitter Then
                vmSocialMedia.PostToTwitter = False
            End If

            If vmSocialMedia.PostToFacebook Or vmSocialMedia.PostToTwitter Then
                vmSocialMedia.PostCommand.Execute(Nothing)
            End If

            If Window.GetWindow(Me) IsNot Nothing Then Window.GetWindow(Me).Close()

        End If

    End Sub

    Private Sub chk_PostCheckChanged(sender As Object, e As RoutedEventArgs) Handles chkPostToTwitter.Checked, chkPostToFacebook.Checked, chkPostToFacebook.Unchecked, chkPostToTwitter.Unchecked

        ' The cast throws if the DataContext is any other type.
        Dim vmSocialMedia = CType(Me.DataContext, WC_SocialMediaPostingDialogViewModel)

        ' The button state changes only when both networks need prompting; otherwise it keeps its
        ' current value.
        If vmSocialMedia.PromptingIsRequiredForFacebook And vmSocialMedia.PromptingIsRequiredForTwitter Then
            If Not vmSocialMedia.PostToFacebook And Not vmSocialMedia.PostToTwitter Then
                btnPost.IsEnabled = False
            Else
                btnPost.IsEnabled = True
            End If
        End If


    End Sub

End Class
