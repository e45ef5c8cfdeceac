' Reads organization and contact rows from a spreadsheet through OleDb, maps them into typed
' in-memory profile, custom-field, listing, affiliation and relation tables, then hands each table
' to the conversion gateway. Callers set both connection strings, call InitializeConversion,
' supply a StatusMessage through SetStatusMessage, and then call RunConversion. Each source row
' can yield an organization profile when name is non-blank and an individual profile when lname is
' non-blank. MapProfileDataRow fills the profile row and also appends the related rows to the
' shared destination tables. Profile IDs come from two running counters that RunConversion
' increments before each mapping call.
Imports System.ComponentModel
Imports PelleTro.Belbenix_Conversion
Imports System.Data.OleDb

Public Class _Conv_PELNOVEL_Import
	Inherits Component

	Private mstr_SourceConnectionString As String = ""
	Private mstr_DestinationConnectionString As String = ""
	Dim mobj_ConversionGateway As Belbenix_Conversion
	Dim mobj_SourceConnectionObject As OleDbConnection
	Dim mobj_SourceDataAdapter As OleDbDataAdapter
	Dim mobj_SourceTable_ProfileNew As New DataTable
	''' <summary>
	''' These destination tables are filled in memory during mapping and are sent to the gateway
	''' only at the end of RunConversion.
	''' </summary>
	Dim mobj_DestTable_Profile As New dsProfile.ProfileDataTable
	Dim mobj_DestTable_ProfileAddress As New dsProfileAddress.ProfileAddressDataTable
	Dim mobj_DestTable_AffPro As New DsAffPro.AffProDataTable
	Dim mobj_DestTable_ProfileRelations As New dsProfileRelations.ProfileRelationsDataTable
	Dim mobj_DestTable_ProfileCustomFields As New dsProfileCustomFields.ProfileCustomFieldsDataTable
	Dim mobj_DestTable_Listing As New dsListing.ListingDataTable
	''' <summary>
	''' These are running ID counters, and RunConversion increments them before each mapping call,
	''' so the first organization gets 214516 and the first individual gets 217516.
	''' </summary>
	Dim mint_ORGProfileNumber As Integer = 214515
	Dim mint_INDProfileNumber As Integer = 217515
	Dim mobj_Message As StatusMessage

	Public Property SourceConnectionString() As String
		Get
			Return mstr_SourceConnectionString
		End Get
		Set(ByVal Value As String)
			mstr_SourceConnectionString = Value
		End Set
	End Property

	Public Property DestinationConnectionString() As String
		Get
			Return mstr_DestinationConnectionString
		End Get
		Set(ByVal Value As String)
			mstr_DestinationConnectionString = Value
		End Set
	End Property

	''' <summary>
	''' This must run before RunConversion, which uses the adapter and gateway built here. The
	''' connection is not opened here, because Fill opens and closes a closed connection itself.
	''' CommandTimeout is given in seconds.
	''' </summary>
	Public Sub InitializeConversion()
		Try
			mobj_SourceConnectionObject = New OleDbConnection(mstr_SourceConnectionString)
			mobj_SourceDataAdapter = New OleDbDataAdapter
			mobj_SourceDataAdapter.SelectCommand = New OleDbCommand
			mobj_SourceDataAdapter.SelectCommand.Connection = mobj_SourceConnectionObject
			mobj_SourceDataAdapter.SelectCommand.CommandTimeout = 360
			mobj_ConversionGateway = New Belbenix_Conversion(mstr_DestinationConnectionString)
		Catch e As Exception
			Throw e
		End Try
	End Sub

	''' <summary>
	''' This must be set before RunConversion, which reports through this object for every source
	''' row.
	''' </summary>
	Public Sub SetStatusMessage(ByVal StatusMessage As StatusMessage)
		mobj_Message = StatusMessage
	End Sub


	Public Sub RunConversion()
		Dim sourceRow As DataRow
		Dim destRow_Profile As dsProfile.ProfileRow


		Try

			' The query skips rows with an empty name and sorts by name. The bracketed name with a
			' trailing $ is how the OleDb spreadsheet provider addresses a worksheet.
			mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from [sheet1$] where name <> '' order by name"
			mobj_SourceDataAdapter.Fill(mobj_SourceTable_ProfileNew)

			Dim org As Integer = mobj_SourceTable_ProfileNew.Rows.Count
			mobj_Message.AddMessage("New count " & org, StatusMessage.MessageType.Message)

			'============  profiles


			For Each sourceRow In mobj_SourceTable_ProfileNew.Rows
				' The trimmed check also skips names that are only whitespace, which the query
				' lets through. On such a row no organization is created, so an individual on the
				' same row links to the previous organization's ID.
				If sourceRow("name").ToString.Trim <> "" Then
					mobj_Message.AddMessage("ORG ", StatusMessage.MessageType.Message)
					' The counter is bumped before mapping because MapProfileDataRow reads it as
					' the new ProfileId.
					mint_ORGProfileNumber = mint_ORGProfileNumber + 1
					destRow_Profile = mobj_DestTable_Profile.NewProfileRow()
					' MapProfileDataRow fills and returns the same row object. For an organization
					' it also appends custom-field, listing and affiliation rows, and for an
					' individual it appends relation rows.
					destRow_Profile = MapProfileDataRow(sourceRow, destRow_Profile, True)
					mobj_DestTable_Profile.Rows.Add(destRow_Profile)
				End If
				' When a row has both names, the organization is mapped first, so the contact's
				' relations point at the organization just created.
				If sourceRow("lname").ToString.Trim <> "" Then
					mobj_Message.AddMessage("IND " & sourceRow("lname").ToString.Trim, StatusMessage.MessageType.Message)
					mint_INDProfileNumber = mint_INDProfileNumber + 1
					destRow_Profile = mobj_DestTable_Profile.NewProfileRow()
					destRow_Profile = MapProfileDataRow(sourceRow, destRow_Profile, False)
					mobj_DestTable_Profile.Rows.Add(destRow_Profile)
				End If

			Next

			'*****************************************

			mobj_ConversionGateway.PopulateProfileTable(mobj_DestTable_Profile, False, True, Nothing)
			' Each table goes to the gateway after all rows are mapped, starting with profiles on
			' the line above. Only that profiles call passes True as its third argument.
			mobj_ConversionGateway.PopulateProfileAddressTable(mobj_DestTable_ProfileAddress, False, False, Nothing)
			mobj_ConversionGateway.PopulateAffProTable(mobj_DestTable_AffPro, False, False, Nothing)
			mobj_ConversionGateway.PopulateProfileRelations(mobj_DestTable_ProfileRelations, False, False, Nothing)
			mobj_ConversionGateway.PopulateProfileCustomFieldsTable(mobj_DestTable_ProfileCustomFields, False, False, Nothing)
			mobj_ConversionGateway.PopulateListingTable(mobj_DestTable_Listing, False, False, Nothing)

			mobj_Message.AddMessage("Conversion Completed", StatusMessage.MessageType.Message)

		Catch ex As Exception
			' This rewraps the error as a plain Exception whose message is the innermost
			' exception's full text, so callers see the root cause only as text.
			Throw New Exception(ex.GetBaseException.ToString)
		End Try
	End Sub


	Function MapProfileDataRow(ByVal SourceRow As DataRow, ByVal DestRow_Profile As dsProfile.ProfileRow, ByVal blnOrganization As Boolean) As dsProfile.ProfileRow
		Try

			' OrgInd is set first because the branch below reads it back to choose organization or
			' individual mapping.
			DestRow_Profile.OrgInd = blnOrganization

			'************  address fields 


			DestRow_Profile.Address1 = SourceRow("address1").ToString.Trim
			DestRow_Profile.Address2 = SourceRow("address2").ToString.Trim
			DestRow_Profile.City = SourceRow("city").ToString.Trim
			DestRow_Profile.County = SourceRow("county").ToString.Trim
			DestRow_Profile.Country = SourceRow("country").ToString.Trim
			DestRow_Profile.State = SourceRow("state").ToString.Trim
			' Zips shorter than 5 characters give empty Zip and ZipExt. Otherwise Zip takes the
			' first 5 characters.
			If Len(SourceRow("zip").ToString.Trim) >= 5 Then
				DestRow_Profile.Zip = SourceRow("zip").ToString.Trim.Substring(0, 5)
				If Len(SourceRow("zip").ToString.Trim) > 6 Then
					' Substring(6) skips the separator at index 5, so "12345-6789" gives ZipExt
					' "6789". A 6-character zip such as "123456" gets an empty ZipExt.
					DestRow_Profile.ZipExt = SourceRow("zip").ToString.Trim.Substring(6)
				Else
					DestRow_Profile.ZipExt = ""
				End If
			Else
				DestRow_Profile.Zip = ""
				DestRow_Profile.ZipExt = ""
			End If
			DestRow_Profile.WorkPhone = SourceRow("phone").ToString.Trim
			DestRow_Profile.Fax = SourceRow("fax").ToString.Trim
			DestRow_Profile.Email = SourceRow("email").ToString.Trim
			DestRow_Profile.Website = SourceRow("url").ToString.Trim

			If DestRow_Profile.OrgInd Then
				' The counter was already incremented by RunConversion, so each organization gets
				' a new ID.
				DestRow_Profile.ProfileId = mint_ORGProfileNumber

				DestRow_Profile.OrgName = SourceRow("name").ToString.Trim
				DestRow_Profile.ReportName = DestRow_Profile.OrgName
				DestRow_Profile.ASF = DestRow_Profile.OrgName


				' Numeric columns go through the gateway's IFNull with 0 as the fallback argument.
				DestRow_Profile.Customers = mobj_ConversionGateway.IFNull(SourceRow("membership"), 0)
				DestRow_Profile.EmployeesFT = mobj_ConversionGateway.IFNull(SourceRow("staff size"), 0)

				' Each non-blank optional column adds one custom-field row, keyed by this
				' organization's ID and the fixed custom field ID in the third argument. Blank
				' columns add nothing.
				If mobj_ConversionGateway.IFNull(SourceRow("membership type"), "").ToString.Trim <> "" Then
					AddProfileCustomFields(DestRow_Profile.ProfileId, SourceRow("membership type").ToString.Trim, 89)
				End If


				If mobj_ConversionGateway.IFNull(SourceRow("budget"), "").ToString.Trim <> "" Then
					If IsNumeric(SourceRow("budget")) Then
						' A numeric budget is formatted as currency under the current culture and
						' ".00" is removed. For example, 150000 becomes "$150,000.00" and then
						' "$150,000" under a US culture. Non-numeric text is stored as trimmed.
						AddProfileCustomFields(DestRow_Profile.ProfileId, FormatCurrency(SourceRow("budget")).ToString.Trim.Replace(".00", ""), 88)
					Else
						AddProfileCustomFields(DestRow_Profile.ProfileId, SourceRow("budget").ToString.Trim, 88)
					End If
				End If

				If mobj_ConversionGateway.IFNull(SourceRow("category"), "").ToString.Trim <> "" Then
					AddProfileCustomFields(DestRow_Profile.ProfileId, SourceRow("category").ToString.Trim, 92)
				End If

				If mobj_ConversionGateway.IFNull(SourceRow("sic code"), "").ToString.Trim <> "" Then
					AddProfileCustomFields(DestRow_Profile.ProfileId, SourceRow("sic code").ToString.Trim, 91)
				End If

				If mobj_ConversionGateway.IFNull(SourceRow("year founded"), "").ToString.Trim <> "" Then
					AddProfileCustomFields(DestRow_Profile.ProfileId, SourceRow("year founded").ToString.Trim, 90)
				End If

				' Every organization gets one listing and one affiliation row, even when its
				' description is blank.
				AddListing(DestRow_Profile.ProfileId, SourceRow("description").ToString.Trim)
				MapAffPro(DestRow_Profile.ProfileId, "Associations - May 2011")

			Else
				' The individual's ID comes from the IND counter, while the relation rows below
				' take the ORG counter's current value.
				DestRow_Profile.ProfileId = mint_INDProfileNumber
				DestRow_Profile.Prefix = SourceRow("prefix").ToString.Trim
				DestRow_Profile.FirstName = SourceRow("fname").ToString.Trim
				DestRow_Profile.LastName = SourceRow("lname").ToString.Trim
				' The title is cut to 50 characters, and the cut value is also copied into the
				' forward relation row.
				DestRow_Profile.Title = Left(SourceRow("title").ToString.Trim, 50)

				' A contact named John Doe gets ASF "Doe, John" and ReportName "John Doe".
				DestRow_Profile.ASF = DestRow_Profile.LastName & ", " & DestRow_Profile.FirstName
				DestRow_Profile.ReportName = DestRow_Profile.FirstName & " " & DestRow_Profile.LastName
				DestRow_Profile.UC1 = "5/27/2011"
				DestRow_Profile.DateChanged = Date.Now
				DestRow_Profile.DateCreated = Date.Now

				Dim rel As dsProfileRelations.ProfileRelationsRow
				Dim OpprelRelation As dsProfileRelations.ProfileRelationsRow

				' Each individual gets two relation rows: one from the organization to the
				' individual, and a mirror with the IDs and relation-type pairs swapped.
				rel = mobj_DestTable_ProfileRelations.NewProfileRelationsRow
				OpprelRelation = mobj_DestTable_ProfileRelations.NewProfileRelationsRow

				rel.ProfileID = mint_ORGProfileNumber
				rel.RelProfileID = mint_INDProfileNumber
				rel.RelationTypeID = 1
				rel.RelationType = "Employer"
				rel.InvRelationTypeID = 2
				rel.InvRelationType = "Employee"
				rel.Title = DestRow_Profile.Title
				' Only the forward row is marked as main contact and as receiving communication.
				' The mirror sets MainContact False and does not set ReceivesCommunication.
				rel.MainContact = True
				rel.ReceivesCommunication = True

				rel.DateChanged = Date.Now
				rel.DateCreated = Date.Now
				mobj_DestTable_ProfileRelations.Rows.Add(rel)

				' The mirror reads its values from rel, so rel must be fully filled before these
				' lines run.
				OpprelRelation.ProfileID = rel.RelProfileID
				OpprelRelation.RelProfileID = rel.ProfileID
				OpprelRelation.RelationTypeID = rel.InvRelationTypeID
				OpprelRelation.RelationType = rel.InvRelationType
				OpprelRelation.InvRelationTypeID = rel.RelationTypeID
				OpprelRelation.InvRelationType = rel.RelationType
				OpprelRelation.MainContact = False
				OpprelRelation.DateChanged = Date.Now
				OpprelRelation.DateCreated = Date.Now
				mobj_DestTable_ProfileRelations.Rows.Add(OpprelRelation)


			End If


			' This returns the row that was passed in, and the caller adds it to the profile
			' table.
			Return DestRow_Profile

		Catch ex As Exception
			Throw New Exception(ex.GetBaseException.ToString)
		End Try
	End Function

	''' <summary>
	''' Each call appends exactly one affiliation row linking the profile ID to the given code.
	''' </summary>
	Private Sub MapAffPro(ByVal intProfileID As Integer, ByVal strAffCode As String)
		Dim destRow_AffPro As DsAffPro.AffProRow

		Try
			destRow_AffPro = mobj_DestTable_AffPro.NewAffProRow
			destRow_AffPro.AffCode = strAffCode
			destRow_AffPro.ProfileID = intProfileID
			mobj_DestTable_AffPro.Rows.Add(destRow_AffPro)

		Catch ex As Exception
			Throw New Exception(ex.GetBaseException.ToString)
		End Try
	End Sub

	''' <summary>
	''' Each call appends one custom-field row. No duplicate check is made, so repeated calls add
	''' repeated rows.
	''' </summary>
	Private Sub AddProfileCustomFields(ByVal intProfileID As Integer, ByVal strFieldValue As String, ByVal CustomFieldID As Integer)
		Dim destRow_CustomFields As dsProfileCustomFields.ProfileCustomFieldsRow
		Try

			destRow_CustomFields = mobj_DestTable_ProfileCustomFields.NewProfileCustomFieldsRow

			destRow_CustomFields.CustomFieldID = CustomFieldID
			destRow_CustomFields.ProfileID = intProfileID
			destRow_CustomFields.FieldValue = strFieldValue
			mobj_DestTable_ProfileCustomFields.Rows.Add(destRow_CustomFields)

		Catch ex As Exception
			Throw New Exception(ex.GetBaseException.ToString)
		End Try
	End Sub

	''' <summary>
	''' Every listing uses the fixed category 75, subcategory 0 and the same flags. Only the profile
	''' ID and the description vary.
	''' </summary>
	Sub AddListing(ByVal intProfileId As Integer, ByVal strDescr As String)

		Try


			Dim destRow As dsListing.ListingRow
			destRow = mobj_DestTable_Listing.NewListingRow

			destRow.ProfileID = intProfileId
			destRow.CategoryID = 75
			destRow.SubCategoryID = 0
			destRow.Descr = strDescr
			destRow.Expires = False
			destRow.WebListing = True
			destRow.PrintListing = True
			destRow.PrimaryListing = True
			destRow.Active = True
			destRow.Directions = ""
			destRow.ListingPrefix = "ZZ"
			destRow.DefaultAppearance = True
			destRow.OverrideProfileSettings = False
			destRow.OverrideSystemPreferences = False
			destRow.DateCreated = Date.Now
			destRow.DateChanged = Date.Now
			destRow.ChangedBy = "wc conversion"

			mobj_DestTable_Listing.Rows.Add(destRow)
		Catch ex As Exception
			Throw New Exception(ex.GetBaseException.ToString)
		End Try
	End Sub


End Class
