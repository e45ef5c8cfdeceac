' A Windows form for viewing and editing the association's contact and profile record. On load it
' sets the connection string, applies form defaults, fills the state and time zone drop-downs, and
' then copies the manager's record into the controls. The loaded record object is kept in a field.
' Save writes the trimmed control values back onto that same object and hands it to the manager.
' Leaving the website box adds a scheme prefix when one is missing.
Imports BelreNo
Imports WelviNo
Imports ElsaRo.SystemConfiguration

Public Class frmAssociationInfo


#Region "class level Data"
	Private mobj_AssociationInfoManager As New WC_AssociationInfoManager
	''' <summary>
	''' Replaced by the record LoadData fetches. Save edits this instance, so any properties the
	''' form does not show keep their loaded values.
	''' </summary>
	Private mobj_AssociationInfo As New WC_AssociationInfo

    Private mobj_TimeZoneManager As New WC_TimeZoneManager


#End Region


	Private Sub frmAssociationInfo_Load(sender As Object, e As EventArgs) Handles MyBase.Load

		' Set from the application instance before GetSetUp, which loads the data.
		SqlConnection1.ConnectionString = WC_ApplicationManager.ApplicationInstance.ConnectionString
		GetSetUp()

	End Sub
	Private Sub frmAssociationInfo_Close(sender As Object, e As EventArgs) Handles MyBase.Closed

		MyBase.Dispose()

	End Sub



	Private Sub GetSetUp()

		Dim objFormSetUp As New FormSetUp
		objFormSetUp.ApplyDefaults(Me)
		Dim objList As New CALLANIXStateList

		' Both drop-downs are filled before LoadData, because LoadData selects items by
		' ddState.Text and ddTimeZone.SelectedValue, and those need the items and ValueMember to
		' be in place.
		objList.PopulateDropDownListWithStates(ddState)

        ddTimeZone.DataSource = mobj_TimeZoneManager.TimeZones
        ddTimeZone.DisplayMember = "Name"
        ddTimeZone.ValueMember = "UniqueID"

		' Only the label text changes; otherwise the designer's caption stays.
		If WC_AssociationInfoManager.IsHba() Then
			lblExternalId.Text = "HBA Number"
		End If

		LoadData()

	End Sub


	Private Sub cmdDone_Click(sender As Object, e As EventArgs) Handles cmdClose.Click

		Close()

	End Sub

	
	Private Sub LoadData()

		Dim objAssociationInfo As WC_AssociationInfo = _
		 mobj_AssociationInfoManager.GetAssociationInfo()
		txtOrgName.Text = objAssociationInfo.OrgName
		txtAddress1.Text = objAssociationInfo.Address1
		txtAddress2.Text = objAssociationInfo.Address2
		txtCity.Text = objAssociationInfo.City
		ddState.Text = objAssociationInfo.State
		txtZip.Text = objAssociationInfo.Zip
		txtZipExt.Text = objAssociationInfo.ZipExt
		txtLogoURL.Text = objAssociationInfo.LogoPath
		txtMission.Text = objAssociationInfo.Mission
		txtPayPalEmail.Text = objAssociationInfo.PayPalEmail
		txtEmail.Text = objAssociationInfo.Email
		txtPhone.Text = objAssociationInfo.Phone
		txtCounty.Text = objAssociationInfo.County
		txtFax.Text = objAssociationInfo.Fax
		txtTPNCode.Text = objAssociationInfo.TPNCode
		txtWebsite.Text = objAssociationInfo.Website
        txtReportLogoURL.Text = objAssociationInfo.ReportLogoPath
        txtCountry.Text = objAssociationInfo.Country
		txtAreasServed.Text = objAssociationInfo.AreasServed
		txtExternalId.Text = objAssociationInfo.ExternalId

		' The stored TimeZoneID is resolved through the manager, which may return a default time
		' zone. Its UniqueID then selects the matching entry from TimeZones.
		Dim objTimeZone As WC_TimeZone = mobj_TimeZoneManager.GetTimeZoneOrDefaultTimeZone(objAssociationInfo.TimeZoneID)

		ddTimeZone.SelectedValue = objTimeZone.UniqueID

		' Kept so that cmdSave_Click updates this loaded object rather than a fresh one.
		mobj_AssociationInfo = objAssociationInfo

	End Sub

    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click

        Cursor = Windows.Forms.Cursors.WaitCursor
        ' Compares the DialogResult's name with "Yes". Choosing No skips the save and only resets
        ' the cursor.
        If MessageBox.Show("Are you sure you want to save this Association Information?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information).ToString() = "Yes" Then
            Try
				With mobj_AssociationInfo
					.Address1 = txtAddress1.Text.Trim
					.Address2 = txtAddress2.Text.Trim
					.City = txtCity.Text.Trim
					.County = txtCounty.Text.Trim
					.Email = txtEmail.Text.Trim
					.LogoPath = txtLogoURL.Text.Trim
					.Mission = txtMission.Text.Trim
					.OrgName = txtOrgName.Text.Trim
					.PayPalEmail = txtPayPalEmail.Text.Trim
					.Phone = txtPhone.Text.Trim
					.State = ddState.Text.Trim
					.Zip = txtZip.Text.Trim
					.ZipExt = txtZipExt.Text.Trim
					.Fax = txtFax.Text.Trim
					.TPNCode = txtTPNCode.Text.Trim
					.Website = txtWebsite.Text.Trim
					.ReportLogoPath = txtReportLogoURL.Text.Trim
					.Country = txtCountry.Text.Trim
					.AreasServed = txtAreasServed.Text.Trim
                    ' SelectedItem is typed Object, so UniqueID is read late-bound and converted
                    ' with CInt.
                    .TimeZoneID = CInt(ddTimeZone.SelectedItem.UniqueID)
                    ' Unlike the other fields, this value is saved without trimming.
                    .ExternalId = txtExternalId.Text
				End With
				mobj_AssociationInfoManager.SaveAssociationInfo(mobj_AssociationInfo)
                MessageBox.Show("Association Info Saved.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)

            Catch ex As Exception
                Throw ex
            End Try

        End If
		Cursor = Windows.Forms.Cursors.Default

    End Sub


    Private Sub txtWebsite_leave(sender As Object, e As EventArgs) Handles txtWebsite.Leave

        Try
            If txtWebsite.Text.ToUpper.Trim.StartsWith("HTTP://") = False And txtWebsite.Text.ToUpper.Trim.StartsWith("HTTPS://") = False Then

                txtWebsite.Text = "http://" & txtWebsite.Text

            End If
        Catch ex As Exception
            ' A failure is logged with the user, database and form name, then shown to the user
            ' and not rethrown.
            Dim objError As New IG_Error
            objError.ErrorDate = Date.Now.ToString
            objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then objError.InnerException = ex.InnerException.ToString
            objError.FormName = Name
            objError.RecordError()
            MessageBox.Show(ex.Message)
        End Try

    End Sub
End Class
