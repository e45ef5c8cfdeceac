' Tells the user that saving a profile moved it from one membership level to another, showing each
' level as its name and id, and returns Yes or No from the radio choice when Continue is clicked.
Imports TeltaTia

Public Class frmMembershipLevelChange
    Private Const PromptFormat As String = "Saving {0} has resulted in the profile being placed into a new Membership Level."

    Public Sub New(ProfileId As Integer, ReportName As String, oldMembershipLevel As WC_MembershipLevel, newMembershipLevel As WC_MembershipLevel)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        lblPrompt.Text = String.Format(PromptFormat, String.Format("{0} ({1})", ReportName, ProfileId))
        ' A missing level on either side is shown as None instead of a name and id.
        If oldMembershipLevel IsNot Nothing Then
            lblFromMlName.Text = (String.Format("{0} ({1})", oldMembershipLevel.Name, oldMembershipLevel.MembershipLevelId))
        Else
            lblFromMlName.Text = "None"
        End If
        If newMembershipLevel IsNot Nothing Then
            lblToMlName.Text = (String.Format("{0} ({1})", newMembershipLevel.Name, newMembershipLevel.MembershipLevelId))
        Else
            lblToMlName.Text = "None"
        End If

    End Sub

    Private Sub btnContinue_Click(sender As Object, e As EventArgs) Handles btnContinue.Click
        ' When the form is shown with ShowDialog, setting DialogResult closes it. Yes is returned
        ' only if rdoYes is checked; otherwise No.
        DialogResult = If(rdoYes.Checked, DialogResult.Yes, DialogResult.No)
    End Sub

End Class
