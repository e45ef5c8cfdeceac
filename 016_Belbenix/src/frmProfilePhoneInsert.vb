''' <summary>
''' Provides a form for adding a phone number to a profile. On load it applies the default form
''' setup and fills the phone-type dataset sorted by type name. Save asks for confirmation, builds
''' an IG_ProfilePhone from the fields, inserts it and shows the returned message before closing.
''' Closing refreshes the child records of any open frmProfilesMain.
''' </summary>
Public Class frmProfilePhoneInsert
    Inherits WC_WindowsForm

    Private Sub frmProfilePhoneInsert_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        GetSetUp()
    End Sub

    Private Sub frmProfilePhoneInsert_close(sender As Object, e As EventArgs) Handles Me.Closed
        For Each frm As System.Windows.Forms.Form In WC_WindowsFormApplication.ApplicationInstance.OpenForms()
            If frm.Name = "frmProfilesMain" Then
                ' Every open form named frmProfilesMain is refreshed, so the newly inserted phone
                ' number appears there.
                CType(frm, frmProfilesMain).GetProfileChildRecords(True, Nothing)
            End If
        Next
        Me.Dispose()
    End Sub

    Private Sub GetSetUp()
        Try
            Dim formSetUp As New FormSetUp()
            formSetUp.ApplyDefaults(Me)

            ' Ascending sort lists phone types alphabetically once filled.
            daPhoneTypes.SelectCommand.CommandText = "Select * From PhoneType Order By "
            daPhoneTypes.SelectCommand.CommandText = daPhoneTypes.SelectCommand.CommandText & "PhoneType ASC"
            Me.daPhoneTypes.Fill(CType(Me.DsPhoneTypes1, System.Data.DataSet))
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        If MessageBox.Show("Are you sure you want to save this phone number?", "Message", _
                MessageBoxButtons.YesNo, MessageBoxIcon.Asterisk).ToString = "Yes" Then
            Dim entProfile As New IG_ProfilePhone
            ' Profile ID text must convert to an integer, or CType throws.
            entProfile.ProfileID = CType(txtProfileID.Text, Integer)
            entProfile.PhoneNumber = txtPhoneMask.Text
            entProfile.PhoneType = ddPhoneType.Text
            entProfile.Descr = txtDescr.Text
            ' Timestamps are stored as text in the current culture's format.
            entProfile.DateCreated = Date.Now.ToString
            entProfile.DateChanged = Date.Now.ToString
            MessageBox.Show(entProfile.InsertProfilePhoneNumber, "Message", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            entProfile = Nothing
            Me.Close()
        End If
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub
End Class
