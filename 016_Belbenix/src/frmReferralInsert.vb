' Records one referral for a single profile typed into txtProfileID. Load applies the form
' defaults, limits the count to whole numbers from 1 and binds the type list from ReferralType.
' Each text change looks up the profile's name. Save validates the ID and the type, builds a
' WelviNo.WC_Referral, hands it to WC_ReferralManager.Insert and closes with OK. Exceptions are
' only shown, and the form stays open so the user can retry.
Imports BelreNo

''' <summary>
''' Records a referral given to the profile in txtProfileID (for instance a front-desk referral): its
''' type (ReferralType), date, count and notes, added to the referral summary (WC_ReferralManager).
''' </summary>
Public Class frmReferralInsert
    Inherits WC_WindowsForm

    Private Sub frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim fs As New FormSetUp
        fs.ApplyDefaults(Me)
        txtProfileName.ReadOnly = True
        ' With no decimals and a minimum of 1, CInt on the count later never rounds and never
        ' yields zero.
        numReferralCount.DecimalPlaces = 0
        numReferralCount.Minimum = 1
        numReferralCount.Value = 1
        Dim dt As New DataTable
        Using da As New SqlClient.SqlDataAdapter("SELECT ReferralType FROM ReferralType ORDER BY ReferralType", WC_ApplicationManager.ApplicationInstance.ConnectionString)
            da.Fill(dt)
        End Using
        ddReferralType.DisplayMember = "ReferralType"
        ddReferralType.ValueMember = "ReferralType"
        ddReferralType.DataSource = dt
    End Sub

    Private Sub txtProfileID_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtProfileID.TextChanged
        Dim iProfileID As Integer = 0
        ' Only a positive whole number triggers a lookup: " 12 " is trimmed and looks up 12, while
        ' "abc", "0" or "-3" leave the name box with its previous text.
        If Integer.TryParse(txtProfileID.Text.Trim, iProfileID) AndAlso iProfileID > 0 Then
            Dim objProfile As New IG_Profile
            txtProfileName.Text = objProfile.GetProfileName(iProfileID)
        End If
    End Sub

    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Dim iProfileID As Integer = 0
        ' The same parse as the lookup, so a name can be shown for an ID that Save accepts; an
        ' empty or blank type is refused before anything is built.
        If Not Integer.TryParse(txtProfileID.Text.Trim, iProfileID) OrElse iProfileID < 1 OrElse ddReferralType.Text.Trim = "" Then
            MessageBox.Show("Please enter a profile and choose a referral type.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Try
            Dim objReferral As New WelviNo.WC_Referral
            objReferral.ProfileID = iProfileID
            objReferral.ReferralType = ddReferralType.Text
            ' ReferralDate drops the time while both timestamps keep it: a picker at 2:30 PM gives
            ' midnight of that day and 2:30 PM for first and last, one referral starting and
            ' ending together.
            objReferral.ReferralDate = dteReferralDate.Value.Date
            objReferral.FirstReferralDateTime = dteReferralDate.Value
            objReferral.LastReferralDateTime = dteReferralDate.Value
            objReferral.ReferralCount = CInt(numReferralCount.Value)
            objReferral.ReferralNotes = txtNotes.Text
            objReferral.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            Dim objManager As New WC_ReferralManager
            objManager.Insert(objReferral)
            Me.DialogResult = DialogResult.OK
            Me.Close()
        Catch ex As Exception
            ' Nothing is logged; the dialog stays open with its inputs intact.
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

End Class
