Imports BelreNo

''' <summary>
''' Adds an address of a chosen type (AddressType) to the profile in txtProfileID (IG_ProfileAddress),
''' then refreshes the profile's Addresses tab if it is open.
''' </summary>
Public Class frmProfileAddressInsert
    Inherits WC_WindowsForm

    Private Sub frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim fs As New FormSetUp
        fs.ApplyDefaults(Me)
        txtProfileID.ReadOnly = True
        Dim dt As New DataTable
        Using da As New SqlClient.SqlDataAdapter("SELECT AddressTypeID, AddressType FROM AddressType ORDER BY AddressType", WC_ApplicationManager.ApplicationInstance.ConnectionString)
            da.Fill(dt)
        End Using
        ddAddressType.DisplayMember = "AddressType"
        ddAddressType.ValueMember = "AddressTypeID"
        ddAddressType.DataSource = dt
    End Sub

    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Dim iProfileID As Integer = 0
        If Not Integer.TryParse(txtProfileID.Text.Trim, iProfileID) OrElse ddAddressType.SelectedValue Is Nothing Then
            MessageBox.Show("Please choose an address type.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Dim objAddress As New IG_ProfileAddress
        objAddress.ProfileID = iProfileID
        objAddress.AddressTypeID = CInt(ddAddressType.SelectedValue)
        objAddress.AddressType = ddAddressType.Text
        objAddress.Address1 = txtAddress1.Text.Trim
        objAddress.Address2 = txtAddress2.Text.Trim
        objAddress.City = txtCity.Text.Trim
        objAddress.State = ddState.Text.Trim
        objAddress.Zip = txtZip.Text.Trim
        objAddress.ZipExt = txtZipExt.Text.Trim
        objAddress.County = txtCounty.Text.Trim
        objAddress.Country = txtCountry.Text.Trim
        objAddress.DateCreated = Date.Now.ToString
        objAddress.DateChanged = Date.Now.ToString
        Dim strResult As String = objAddress.InsertProfilePhoneAddress()
        If strResult <> "Address Saved" Then
            MessageBox.Show(strResult, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        For Each frm As Form In WC_WindowsFormApplication.ApplicationInstance.OpenForms()
            If TypeOf frm Is frmProfilesMainAddresses Then CType(frm, frmProfilesMainAddresses).GetData()
        Next
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

End Class
