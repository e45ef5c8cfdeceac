' Wraps an email-list service's XML-over-HTTP API and builds the portal links that are stored on
' subscribers. The constructor loads and checks credentials from IG_Settings, and every other call
' depends on them. Each request method puts the encoded credentials and an XML command into one
' query-string URL and hands it to GetDataSet. GetDataSet fetches the reply, turns it into a
' DataSet, and raises any service error while recording its code in the shared error fields.
' Callers then read named tables out of that DataSet, copying rows into grid-shaped DataTables or
' pulling out a single ID; bulk loads go through FTP first and then an import command.
Imports System.IO
Imports System.Net
Imports System.Web
Imports BelreNo
Imports Xceed.Ftp
Public Class IG_ExactTarget

#Region "Class Variable"
	''' <summary>
	''' Only GetAllLists and GetSubscribers read this field; the other request methods build the
	''' same endpoint from their own string literals, so a change here does not reach them.
	''' </summary>
	Private mstr_RootExactTargetURL As String = "https://www.exacttarget.com/api/integrate.asp"
	''' <summary>
	''' Holds the HTML-encoded then URL-encoded value, so it can be pasted directly between XML tags
	''' inside the query string.
	''' </summary>
	Private mstr_Username As String = ""
	Private mstr_Password As String = ""
	''' <summary>
	''' Zero means no entity was configured, and the constructor rejects that.
	''' </summary>
	Private mint_EntityID As Integer = 0
	''' <summary>
	''' The FTP credentials are stored raw, not encoded, because they go to the FTP client rather
	''' than into a URL.
	''' </summary>
	Private mstr_FTPUsername As String = ""
	Private mstr_FTPPassword As String = ""
	''' <summary>
	''' Lists the attributes the account must define, in the same order as the file_mapping fields
	''' sent by UploadMultipleSubscribers.
	''' </summary>
	Private mary_Attributes_WC As New System.Collections.ArrayList
	''' <summary>
	''' Filled by CheckForAttributes with the uppercased names of account attributes that are not in
	''' the required list.
	''' </summary>
	Private mary_Attributes_Other As New System.Collections.ArrayList
	''' <summary>
	''' Reset to 0 at the start of every GetDataSet call and set from the reply's error column, so
	''' it only describes the most recent request.
	''' </summary>
	Private mint_ErrorCode As Integer = 0
	Private mstr_ErrorDescription As String = ""
#End Region

#Region "Functions / Properties"
	Public ReadOnly Property Username() As String
		Get
			Return mstr_Username
		End Get
	End Property
	Public ReadOnly Property Password() As String
		Get
			Return mstr_Password
		End Get
	End Property
	Public ReadOnly Property FTPUsername() As String
		Get
			Return mstr_FTPUsername
		End Get
	End Property
	Public ReadOnly Property FTPPassword() As String
		Get
			Return mstr_FTPPassword
		End Get
	End Property
	Public ReadOnly Property EntityID() As Integer
		Get
			Return mint_EntityID
		End Get
	End Property
	''' <summary>
	''' Loads credentials, validates them and seeds the required-attribute list; a failure here
	''' leaves the caller without an instance.
	''' </summary>
	Public Sub New()
		Try
			' Forcing en-US makes the later CDate and CInt conversions of reply text parse with US
			' formats, whatever the machine's culture is.
			System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
			Dim objSettings As New IG_Settings
			objSettings.GetSettingsData()
			' HtmlEncode escapes characters that would break the XML, and UrlEncode then protects
			' the query string; for example a&b becomes a&amp;b and then a%26amp%3bb.
			mstr_Username = HttpUtility.UrlEncode(HttpUtility.HtmlEncode(objSettings.GetSettingsValue("ET_Username").ToString))
			mstr_Password = HttpUtility.UrlEncode(HttpUtility.HtmlEncode(objSettings.GetSettingsValue("ET_Password").ToString))
			' CInt throws if the stored value is not numeric, and that exception propagates out of
			' the constructor.
			mint_EntityID = CInt(objSettings.GetSettingsValue("ET_EntityID"))
			mstr_FTPUsername = objSettings.GetSettingsValue("ET_FTPUsername").ToString
			mstr_FTPPassword = objSettings.GetSettingsValue("ET_FTPPassword").ToString
			' Username, password and entity ID are mandatory, and each missing one stops
			' construction with a message for the user; the FTP values are optional.
			If Me.Username.Trim = "" Then Throw New System.Exception("A valid Exact Target Username was not found in the Settings area.  Please enter your Exact Target username and password in the SyvaTix settings area.")
			If Me.Password.Trim = "" Then Throw New System.Exception("A valid Exact Target Password was not found in the Settings area.  Please enter your Exact Target username and password in the SyvaTix settings area.")
			If Me.EntityID = 0 Then Throw New System.Exception("A valid Exact Target Entity ID was not found in the Settings area.  Please enter your Exact Target username and password in the SyvaTix settings area.")
			' Empty FTP credentials fall back to a fixed default account name and password.
			If Me.FTPUsername = "" Then
				mstr_FTPUsername = "import"
			End If
			If Me.FTPPassword = "" Then
				mstr_FTPPassword = "import"
			End If
			' If this order changes, the file_mapping block in UploadMultipleSubscribers must
			' change with it, because the import maps file columns by position.
			mary_Attributes_WC.Add("ProfileID")
			mary_Attributes_WC.Add("MainContactProfileID")
			mary_Attributes_WC.Add("Email Address")
			mary_Attributes_WC.Add("ReportName")
			mary_Attributes_WC.Add("FirstName")
			mary_Attributes_WC.Add("LastName")
			mary_Attributes_WC.Add("RelatedOrgName")
			mary_Attributes_WC.Add("MainContactReportName")
			mary_Attributes_WC.Add("MainContactFirstName")
			mary_Attributes_WC.Add("MainContactLastName")
			mary_Attributes_WC.Add("MainContactEmail")
		Catch ex As Exception
			Throw ex
		End Try
	End Sub
	Public ReadOnly Property Attributes_WC() As Collections.ArrayList
		Get
			Return mary_Attributes_WC
		End Get
	End Property
	Public ReadOnly Property Attributes_Other() As Collections.ArrayList
		Get
			Return mary_Attributes_Other
		End Get
	End Property
	''' <summary>
	''' Returns one row per list with its counts, built from a summary request followed by a detail
	''' request for each list.
	''' </summary>
	Public Function GetAllLists() As Data.DataTable
		Dim dt_AllLists As New Data.DataTable("ExactTargetLists")
		Try
			Dim dc_ListID As Data.DataColumn = New Data.DataColumn("ListID", GetType(System.Int32))
			Dim dc_ListName As Data.DataColumn = New Data.DataColumn("ListName", GetType(System.String))
			Dim dc_ListType As Data.DataColumn = New Data.DataColumn("ListType", GetType(System.String))
			Dim dc_DateModified As Data.DataColumn = New Data.DataColumn("DateModified", GetType(System.DateTime))
			Dim dc_SubscriberCount As Data.DataColumn = New Data.DataColumn("SubscriberCount", GetType(System.Int32))
			Dim dc_ActiveTotal As Data.DataColumn = New Data.DataColumn("ActiveTotal", GetType(System.Int32))
			Dim dc_HeldCount As Data.DataColumn = New Data.DataColumn("HeldCount", GetType(System.Int32))
			Dim dc_BounceCount As Data.DataColumn = New Data.DataColumn("BounceCount", GetType(System.Int32))
			Dim dc_UnsubscribeCount As Data.DataColumn = New Data.DataColumn("UnsubscribeCount", GetType(System.Int32))
			dt_AllLists.Columns.Add(dc_ListID)
			dt_AllLists.Columns.Add(dc_ListName)
			dt_AllLists.Columns.Add(dc_ListType)
			dt_AllLists.Columns.Add(dc_DateModified)
			dt_AllLists.Columns.Add(dc_SubscriberCount)
			dt_AllLists.Columns.Add(dc_ActiveTotal)
			dt_AllLists.Columns.Add(dc_HeldCount)
			dt_AllLists.Columns.Add(dc_BounceCount)
			dt_AllLists.Columns.Add(dc_UnsubscribeCount)
			' An empty search_value under the listname search returns every list, and the reply
			' infers a "listid" table whose text column holds each ID.
			Dim ds_AllLists As Data.DataSet = Me.GetDataSet(Me.mstr_RootExactTargetURL &
				"?qf=xml&xml=<exacttarget><authorization><username>" & mstr_Username & "</username><password>" & mstr_Password & "</password></authorization>" &
				"<system><system_name>list</system_name><action>retrieve</action>" &
				"<search_type>listname</search_type><search_value></search_value></system></exacttarget>")
			For Each dr_AllLists As Data.DataRow In ds_AllLists.Tables("listid").Rows
				Dim dr_Grid As Data.DataRow = dt_AllLists.NewRow
				If dr_AllLists("listid_text") IsNot Nothing Then
					dr_Grid("ListID") = CInt(dr_AllLists("listid_text"))

					' Each list ID triggers its own detail request, so N lists cost N+1 round
					' trips.
					Dim ds_List As Data.DataSet = Me.GetDataSet(Me.mstr_RootExactTargetURL &
						"?qf=xml&xml=<exacttarget><authorization><username>" & mstr_Username & "</username><password>" & mstr_Password & "</password></authorization>" &
						"<system><system_name>list</system_name><action>retrieve</action>" &
						"<search_type>listid</search_type>" &
						"<search_value>" & dr_Grid("ListID").ToString & "</search_value></system></exacttarget>")
					' If the detail reply holds several rows, the values from the last one are the
					' ones kept.
					For Each dr_List As Data.DataRow In ds_List.Tables("List").Rows
						dr_Grid("ListName") = dr_List("list_name").ToString
						dr_Grid("ListType") = dr_List("list_type").ToString
						' CDate parses this using the en-US culture set in the constructor.
						dr_Grid("DateModified") = CDate(dr_List("modified"))
						dr_Grid("SubscriberCount") = CInt(dr_List("subscriber_count"))
						dr_Grid("ActiveTotal") = CInt(dr_List("active_total"))
						dr_Grid("HeldCount") = CInt(dr_List("held_count"))
						dr_Grid("BounceCount") = CInt(dr_List("bounce_count"))
						dr_Grid("UnsubscribeCount") = CInt(dr_List("unsub_count"))
					Next

					dt_AllLists.Rows.Add(dr_Grid)
				Else
					'Happens for an empty recordset
				End If
			Next
		Catch ex As System.Exception
			Throw ex
		End Try
		Return dt_AllLists
	End Function

	''' <summary>
	''' Retrieves the subscribers of one list and copies six fields into a new table with simpler
	''' column names.
	''' </summary>
	Public Function GetSubscribers(ByVal ListID As Integer) As Data.DataTable
		Dim dt_Subscribers As New Data.DataTable("ExactTargetListSubscribers")
		Try
			Dim dc_FullName As Data.DataColumn = New Data.DataColumn("FullName", GetType(System.String))
			Dim dc_OrgName As Data.DataColumn = New Data.DataColumn("OrgName", GetType(System.String))
			Dim dc_EmailAddress As Data.DataColumn = New Data.DataColumn("EmailAddress", GetType(System.String))
			Dim dc_UserDefined As Data.DataColumn = New Data.DataColumn("UserDefined", GetType(System.String))
			Dim dc_EmailType As Data.DataColumn = New Data.DataColumn("EmailType", GetType(System.String))
			Dim dc_Status As Data.DataColumn = New Data.DataColumn("Status", GetType(System.String))
			dt_Subscribers.Columns.Add(dc_FullName)
			dt_Subscribers.Columns.Add(dc_OrgName)
			dt_Subscribers.Columns.Add(dc_EmailAddress)
			dt_Subscribers.Columns.Add(dc_UserDefined)
			dt_Subscribers.Columns.Add(dc_EmailType)
			dt_Subscribers.Columns.Add(dc_Status)

			Dim ds_Subscribers As Data.DataSet = Me.GetDataSet(Me.mstr_RootExactTargetURL &
				"?qf=xml&xml=<exacttarget><authorization><username>" & mstr_Username & "</username><password>" & mstr_Password & "</password></authorization><system><system_name>list</system_name><action>retrieve_sub</action>" &
				"<search_type>listid</search_type>" &
				"<search_value>" & ListID.ToString & "</search_value></system></exacttarget>")
			For Each dr_Subscribers As Data.DataRow In ds_Subscribers.Tables("subscriber").Rows
				Dim dr_Grid As Data.DataRow = dt_Subscribers.NewRow
				' The double-underscore column names are the attribute names exactly as they
				' appear in the reply's XML elements.
				dr_Grid("FullName") = dr_Subscribers("Full__Name").ToString
				dr_Grid("OrgName") = dr_Subscribers("Org__Name").ToString
				dr_Grid("EmailAddress") = dr_Subscribers("Email__Address").ToString
				dr_Grid("UserDefined") = dr_Subscribers("User__Defined").ToString
				dr_Grid("EmailType") = dr_Subscribers("EmailType").ToString
				dr_Grid("Status") = dr_Subscribers("Status").ToString
				dt_Subscribers.Rows.Add(dr_Grid)
			Next
		Catch ex As System.Exception
			Throw ex
		End Try
		Return dt_Subscribers
	End Function

	''' <summary>
	''' Creates a list and returns the new list's ID, or 0 if the reply does not carry one.
	''' </summary>
	Public Function AddList(ByVal ListName As String, ByVal ListType As String) As Integer
		AddList = 0
		Try
			' The check ignores case and surrounding spaces, but the value sent to the service is
			' the original string, not a normalized one.
			If ListType.ToUpper.Trim <> "PUBLIC" And ListType.ToUpper.Trim <> "PRIVATE" Then Throw New System.Exception("List Type Must Be Public or Private")
			Dim listNameEncoded As String = HttpUtility.UrlEncode(HttpUtility.HtmlEncode(ListName))
			Dim listTypeEncoded As String = HttpUtility.UrlEncode(HttpUtility.HtmlEncode(ListType))

			Dim URL As String = "https://www.exacttarget.com/api/integrate.asp?qf=xml&xml=<exacttarget><authorization><username>" & mstr_Username & "</username><password>" & mstr_Password & "</password></authorization><system><system_name>list</system_name><action>add</action>" & _
								"<search_type></search_type><search_value></search_value><list_name>" & listNameEncoded & "</list_name>" & _
								"<list_type>" & listTypeEncoded & "</list_type></system></exacttarget>"
			Dim ds_ListID As Data.DataSet = Me.GetDataSet(URL)
			' The new ID arrives in the list_description column, so the code reads it only when
			' that column is present; otherwise the result stays 0.
			If ds_ListID.Tables("list") IsNot Nothing Then
				For Each dc_Column As Data.DataColumn In ds_ListID.Tables("list").Columns
					If dc_Column.ColumnName.Trim.ToUpper = "LIST_DESCRIPTION" Then
						AddList = CInt(ds_ListID.Tables("list").Rows(0)("list_description"))
					End If
				Next
			End If
		Catch ex As System.Exception
			Throw ex
		End Try
	End Function

	''' <summary>
	''' Adds one subscriber to a list, storing the four portal links as custom attributes, and
	''' retries the request when it fails.
	''' </summary>
	Public Sub UploadSubscriber(ByVal ListID As Integer, ByVal Email As String, ByVal FullName As String, ByVal PaymentLink As String, ByVal ProfileUpdateLink As String, ByVal AffiliationUpdateLink As String, ByVal PortalLoginLink As String)
		Dim URL As String = ""
		Try
			' Every value gets the same two-step encoding as the credentials so it can sit inside
			' the XML in the URL.
			Dim EmailEncoded As String = HttpUtility.UrlEncode(HttpUtility.HtmlEncode(Email))
			Dim FullNameEncoded As String = HttpUtility.UrlEncode(HttpUtility.HtmlEncode(FullName))
			Dim PaymentLinkEncoded As String = HttpUtility.UrlEncode(HttpUtility.HtmlEncode(PaymentLink))
			Dim ProfileUpdateLinkEncoded As String = HttpUtility.UrlEncode(HttpUtility.HtmlEncode(ProfileUpdateLink))
			Dim AffiliationUpdateLinkEncoded As String = HttpUtility.UrlEncode(HttpUtility.HtmlEncode(AffiliationUpdateLink))
			Dim PortalLoginLinkEncoded As String = HttpUtility.UrlEncode(HttpUtility.HtmlEncode(PortalLoginLink))


			' search_value2 is sent empty because this is an add and there is no lookup key.
			URL = "https://www.exacttarget.com/api/integrate.asp?qf=xml&xml=<exacttarget><authorization><username>" & _
			mstr_Username & "</username><password>" & _
			mstr_Password & "</password></authorization><system><system_name>subscriber</system_name><action>add</action>" & _
					"<search_type>listid</search_type>" & _
					"<search_value>" & ListID.ToString & "</search_value><search_value2></search_value2>" & _
					"<values><Email__Address>" & EmailEncoded & "</Email__Address><Full__Name>" & FullNameEncoded & "</Full__Name>" & _
					"<PaymentLink>" & PaymentLinkEncoded & "</PaymentLink>" & _
					"<ProfileUpdateLink>" & ProfileUpdateLinkEncoded & "</ProfileUpdateLink>" & _
					"<AffiliationUpdateLink>" & AffiliationUpdateLinkEncoded & "</AffiliationUpdateLink>" & _
					"<PortalLoginLink>" & PortalLoginLinkEncoded & "</PortalLoginLink>" & _
					"</values></system></exacttarget>"

			Dim ds_Results As Data.DataSet
			Dim intAttempts As Integer = 0

			' Up to three attempts. Attempt 1 fails and is swallowed (count 1), attempt 2 fails
			' and is swallowed (count 2), and a failure on attempt 3 rethrows. Any success sets
			' the count to 4, which ends the loop.
			While intAttempts <= 3
				Try
					intAttempts = intAttempts + 1
					'Exact Target may be busy or time out temporarily,
					'so we will try 3 times to connect to the web service and then throw an error.
					ds_Results = Me.GetDataSet(URL)
					intAttempts = 4 'stops the loop
				Catch ex As System.Exception
					If intAttempts >= 3 Then
						'We've exhausted our attempts.  Generate the error
						Throw ex
					End If
				End Try
			End While
		Catch ex As System.Exception
			' The URL is copied to the clipboard and added to the new exception's message so the
			' failing request can be inspected.
			Clipboard.SetText(URL)
			Throw New Exception(ex.Message & vbCrLf & vbCrLf & "URL:  " & URL)
		End Try
	End Sub

	''' <summary>
	''' Reports whether an email address belongs to a list; the service's "not found" error is
	''' turned into False instead of an exception.
	''' </summary>
	Public Function IsEmailInList(ByVal ListID As Integer, ByVal Email As String) As Boolean
		IsEmailInList = False
		Try
			' Only URL encoding is applied here, unlike UploadSubscriber, which HTML-encodes
			' first.
			Dim EmailEncoded As String = HttpUtility.UrlEncode(Email)

			Dim URL As String = "https://www.exacttarget.com/api/integrate.asp?qf=xml&xml=<exacttarget><authorization><username>" & _
			mstr_Username & "</username><password>" & _
			mstr_Password & "</password></authorization><system><system_name>subscriber</system_name><action>retrieve</action>" & _
					"<search_type>listid</search_type>" & _
					"<search_value>" & ListID.ToString & "</search_value><search_value2>" & EmailEncoded & "</search_value2></system></exacttarget>"

			Dim ds_Results As Data.DataSet = Nothing

			Dim intAttempts As Integer = 0

			' Uses the same three-attempt retry as UploadSubscriber.
			While intAttempts <= 3
				Try
					intAttempts = intAttempts + 1
					'Exact Target may be busy or time out temporarily,
					'so we will try 3 times to connect to the web service and then throw an error.
					ds_Results = Me.GetDataSet(URL)
					intAttempts = 4 'stops the loop
				Catch ex As System.Exception
					If intAttempts >= 3 Then
						'We've exhausted our attempts.  Generate the error
						Throw ex
					End If
				End Try
			End While

			' A match is detected when the subscriber table in the reply has a LISTID column; a
			' reply without that column leaves the result False.
			If ds_Results.Tables("subscriber") IsNot Nothing Then
				For Each dc_Column As Data.DataColumn In ds_Results.Tables("subscriber").Columns
					If dc_Column.ColumnName.ToUpper.Trim = "LISTID" Then
						IsEmailInList = True
					End If
				Next
			End If
		Catch ex As System.Exception
			' GetDataSet recorded the service's error code before throwing, and code 1 is the
			' service's way of saying the subscriber is absent.
			If Me.mint_ErrorCode = 1 Then  '1 = Subscriber not found in Exact Target
				IsEmailInList = False
			Else
				Throw ex
			End If
		End Try
	End Function

	''' <summary>
	''' Fetches the account's attribute definitions, records the non-required ones, and throws if
	''' any required attribute is missing.
	''' </summary>
	Public Sub CheckForAttributes()
		Try
			Dim URL_Attributes As String = "https://www.exacttarget.com/api/integrate.asp?qf=xml&xml=<exacttarget><authorization><username>" & _
			mstr_Username & "</username><password>" & _
			mstr_Password & "</password></authorization><system><system_name>accountinfo</system_name><action>retrieve_attrbs</action>" & _
					"<search_type></search_type><search_value></search_value></system></exacttarget>"
			Dim ds_Attributes As Data.DataSet = Me.GetDataSet(URL_Attributes)
			If ds_Attributes.Tables("attribute") IsNot Nothing Then
				' Attributes_Other is rebuilt only when the reply contains an attribute table;
				' otherwise the previous contents remain.
				Me.mary_Attributes_Other.Clear()

				'Look for Custom attributes
				For Each dr_Attributes As Data.DataRow In ds_Attributes.Tables("attribute").Rows
					' Names are trimmed and uppercased before the lookup in the required list, and
					' that comparison is case-sensitive.
					If mary_Attributes_WC.IndexOf(dr_Attributes("name").ToString.ToUpper.Trim) < 0 Then
						Me.mary_Attributes_Other.Add(dr_Attributes("name").ToString.ToUpper.Trim)
					End If
				Next

				'Look for missing attributes
				For Each strAttributeName As String In mary_Attributes_WC
					' The flag becomes True once a matching account attribute is found, so False
					' after the inner loop means the attribute is missing.
					Dim BlnIsAttributeMissing As Boolean = False
					For Each dr_Attributes As Data.DataRow In ds_Attributes.Tables("attribute").Rows
						If dr_Attributes("name").ToString.ToUpper.Trim = strAttributeName.ToUpper.Trim Then
							BlnIsAttributeMissing = True
						End If
					Next
					' Stops at the first missing required attribute, so only that one is reported,
					' in the order of the required list.
					If BlnIsAttributeMissing = False Then
						Throw New System.Exception(strAttributeName & " is a required attribute in Exact Target.  Please add this attribute." & vbCrLf & vbCrLf)
					End If
				Next
			End If
		Catch ex As System.Exception
			Throw ex
		End Try
	End Sub


	''' <summary>
	''' Deletes a list by ID; the reply is not used, and a service error reaches the caller through
	''' the exception GetDataSet throws.
	''' </summary>
	Public Sub DeleteList(ByVal ListID As Integer)
		Try
			Dim strEmailListXML As String = "https://www.exacttarget.com/api/integrate.asp?qf=xml&xml=<exacttarget><authorization><username>" & _
					mstr_Username & "</username><password>" & _
					mstr_Password & "</password></authorization><system><system_name>list</system_name><action>delete</action>" & _
							"<search_type>listid</search_type>" & _
							"<search_value>" & ListID.ToString & "</search_value></system></exacttarget>"
			Dim ds_SubscriberImporting As Data.DataSet = Me.GetDataSet(strEmailListXML)
		Catch ex As System.Exception
			Throw ex
		End Try
	End Sub

	''' <summary>
	''' Uploads a column-headed subscriber file by FTP, asks the service to import it into a list,
	''' and returns the import ID or 0.
	''' </summary>
	Public Function UploadMultipleSubscribers(ByVal ListID As Integer, ByVal TabSeperatedTextFileFullName As String, ByVal EmailToNotify As String) As Integer
		UploadMultipleSubscribers = 0
		Try
			' The FTP library's license key must be set before any FTP object is used.
			Xceed.Ftp.Licenser.LicenseKey = IG_Xceed.FTPLicenseKey

			'-----------------------------------------------------------------------------------
			'Upload the text file to the FTP server
			'-----------------------------------------------------------------------------------
			Dim objFTPUtils As New WC_FTPUtilities
			objFTPUtils.Host = "ftp.exacttarget.com"
			objFTPUtils.UserName = Me.mstr_FTPUsername
			objFTPUtils.Password = Me.mstr_FTPPassword
			' An upload failure only shows a message box; the import request below is still sent.
			Try
				objFTPUtils.UploadFileToServer("", TabSeperatedTextFileFullName)
			Catch ex As Exception
				MessageBox.Show("Could not upload Belbenix Connect's email list file to Exact Target's FTP site.", "Error", MessageBoxButtons.OK)
			End Try
			'-----------------------------------------------------------------------------------
			'Tell Exact Target to import the file on the FTP server
			'-----------------------------------------------------------------------------------
			Dim emailToAddress As String = HttpUtility.UrlEncode(EmailToNotify)
			' The service looks for the uploaded file by its bare file name, so the local folder
			' path is removed.
			Dim fileName As String = HttpUtility.UrlEncode(IO.Path.GetFileName(TabSeperatedTextFileFullName))
			' The file_mapping fields repeat mary_Attributes_WC in the same order (Email%20Address
			' is the URL-encoded Email Address). update_add=1 together with returnid=1 asks the
			' service to update existing subscribers and to return an import ID.
			Dim strEmailListXML As String = "https://www.exacttarget.com/api/integrate.asp?qf=xml&xml=<exacttarget><authorization><username>" & _
					mstr_Username & "</username><password>" & _
					mstr_Password & "</password></authorization><system><system_name>list</system_name><action>import</action>" & _
							"<search_type>listid</search_type>" & _
					"<search_values><search_value>" & ListID.ToString & "</search_value></search_values><file_name>" & fileName & "</file_name>" & _
					"<email_address>" & emailToAddress & "</email_address><file_type>csv</file_type><column_headings>True</column_headings>" & _
					"<file_mapping>" & _
					"<field>ProfileID</field>" & _
					"<field>MainContactProfileID</field>" & _
					"<field>Email%20Address</field>" & _
					"<field>ReportName</field>" & _
					"<field>FirstName</field>" & _
					"<field>LastName</field>" & _
					"<field>RelatedOrgName</field>" & _
					"<field>MainContactReportName</field>" & _
					"<field>MainContactFirstName</field>" & _
					"<field>MainContactLastName</field>" & _
					"<field>MainContactEmail</field>" & _
					"</file_mapping>" & _
					"<autosort_list></autosort_list><update_add>1</update_add><encrypted>False</encrypted><returnid>1</returnid></system></exacttarget>"
			Dim ds_SubscriberImporting As Data.DataSet = Me.GetDataSet(strEmailListXML)
			' The ID is read only when the reply has an importid column; otherwise the result
			' stays 0.
			If ds_SubscriberImporting.Tables("list") IsNot Nothing Then
				For Each dc_Column As Data.DataColumn In ds_SubscriberImporting.Tables("list").Columns
					If dc_Column.ColumnName.ToUpper.Trim = "IMPORTID" Then
						UploadMultipleSubscribers = CInt(ds_SubscriberImporting.Tables("list").Rows(0)("importid"))
					End If
				Next
			End If
		Catch ex As System.Exception
			Throw ex
		End Try
	End Function
	''' <summary>
	''' Holds the error code of the most recent request, or 0 if that request returned no error.
	''' </summary>
	Public ReadOnly Property ErrorCode() As Integer
		Get
			Return mint_ErrorCode
		End Get
	End Property
	Public ReadOnly Property ErrorDescription() As String
		Get
			Return mstr_ErrorDescription
		End Get
	End Property
#End Region

#Region "Private Functions"
	''' <summary>
	''' The single network path for every API call: sends a GET, parses the XML reply, and turns any
	''' service-reported error into an exception after storing it in the error fields.
	''' </summary>
	Private Function GetDataSet(ByVal URL As String) As System.Data.DataSet
		Dim ds_XMLData As New System.Data.DataSet
		' Clearing the error state first means a stale code from an earlier call cannot be
		' mistaken for this call's result.
		mint_ErrorCode = 0
		mstr_ErrorDescription = ""
		Try
			Dim strRequest As String = URL
			Dim strResponse As String = ""

			Dim objWebRequest As WebRequest
			Dim objWebResponse As WebResponse
			Dim objStreamReader As StreamReader

			objWebRequest = WebRequest.Create(strRequest)
			' Timeout is in milliseconds, so 120000 allows two minutes per request.
			objWebRequest.Timeout = 120000
			objWebResponse = objWebRequest.GetResponse()
			objStreamReader = New StreamReader(objWebResponse.GetResponseStream(), System.Text.Encoding.UTF8)

			strResponse = objStreamReader.ReadToEnd
			objStreamReader.Close()

			Dim sr_xml As New IO.StringReader(strResponse)

			' InferSchema builds tables from element names, which is why callers look up tables
			' such as "list", "subscriber" or "attribute" by name and check for nulls or columns.
			ds_XMLData.ReadXml(sr_xml, XmlReadMode.InferSchema)

			' Every table is scanned; the first one with an ERROR column supplies the code and
			' description from its first row, and then the method throws.
			For Each dt_XML As Data.DataTable In ds_XMLData.Tables
				For Each dc_Column As Data.DataColumn In dt_XML.Columns
					If dc_Column.ColumnName.Trim.ToUpper = "ERROR" Then
						mint_ErrorCode = CInt(dt_XML.Rows(0)("error"))
						mstr_ErrorDescription = dt_XML.Rows(0)("error_description").ToString
						Throw New System.Exception("Exact Target Error Code " & dt_XML.Rows(0)("error").ToString & _
											vbCrLf & dt_XML.Rows(0)("error_description").ToString)
					End If
				Next
			Next
		Catch ex As Exception
			Throw ex
		End Try
		Return ds_XMLData
	End Function


	''' <summary>
	''' Builds a line per table and column of a reply DataSet and shows them in a message box, which
	''' is handy for learning a reply's shape.
	''' </summary>
	Private Sub GetTableInfo(ByVal DataSet As DataSet)
		Try
			Dim strTableInfo As String = ""
			For Each dt_XML As DataTable In DataSet.Tables
				For Each dc_Column As DataColumn In dt_XML.Columns
					strTableInfo += vbCrLf & dt_XML.TableName & " " & dc_Column.ColumnName
				Next
			Next
			MessageBox.Show(strTableInfo)
		Catch ex As Exception
			Throw ex
		End Try
	End Sub

	''' <summary>
	''' Builds the bill-pay URL with both the application license key and the profile ID encrypted
	''' by IG_Encryption.
	''' </summary>
	Public Function GetOpenInvoicesLink(ByVal ProfileID As Integer) As String
		Dim strOutput As String = ""
		Try
			Dim objEncryption As New IG_Encryption
			Dim strEncryptedProfileID As String = objEncryption.Encrypt(ProfileID.ToString)
			Dim strEncryptedLK As String = objEncryption.Encrypt(WC_ApplicationManager.ApplicationInstance.LicKey)
			Dim strURL As String = "https://billpay.example/WC_eCommerce/OnlineBillPay/OnlineBillPay.aspx?LK=" & strEncryptedLK & "&ProfileID=" & strEncryptedProfileID
			strOutput = strURL
		Catch ex As System.Exception
			Throw ex
		End Try
		Return strOutput
	End Function

	''' <summary>
	''' Builds the portal profile-update URL from the application web root, the site folder and the
	''' encrypted profile ID.
	''' </summary>
	Public Function GetProfileUpdateLink(ByVal ProfileID As Integer) As String
		Dim strOutput As String = ""
		Try
			Dim objWebUtilities As New IG_WebUtilities
			Dim objEncryption As New IG_Encryption
			Dim strWebRoot As String = WC_ApplicationManager.ApplicationInstance.WebRoot
			Dim strEncryptedProfileID As String = objEncryption.Encrypt(ProfileID.ToString)
			Dim strFolderName As String = objWebUtilities.GetWebsiteRootFolder()
			Dim strProfileUpdateURL As String = strWebRoot & strFolderName & "/WCPages/WCPortal/PortalUpdateProfile.aspx?ProfileID=" & strEncryptedProfileID
			strOutput = strProfileUpdateURL
		Catch ex As System.Exception
			Throw ex
		End Try
		Return strOutput
	End Function

	''' <summary>
	''' Unlike the other link builders, this one puts the profile ID in plain text, uppercases the
	''' folder and page path, and inserts the date strings as given, without encoding.
	''' </summary>
	Public Function GetReferralReportLink(ByVal ProfileID As Integer, ByVal StartDate As String, ByVal EndDate As String) As String
		Dim strOutput As String = ""
		Try
			Dim objWebUtilities As New IG_WebUtilities
			Dim strWebRoot As String = WC_ApplicationManager.ApplicationInstance.WebRoot
			Dim strStartDate As String = StartDate
			Dim strEndDate As String = EndDate
			Dim strFolderName As String = objWebUtilities.GetWebsiteRootFolder()
			Dim strReferralReportURL As String = strWebRoot & strFolderName.ToUpper & "/WCPAGES/WCDIRECTORY/DIRECTORYREPORTPAGE.ASPX?ProfileID=" & ProfileID.ToString & "&StartDate=" & strStartDate & "&EndDate=" & strEndDate
			strOutput = strReferralReportURL
		Catch ex As System.Exception
			Throw ex
		End Try
		Return strOutput
	End Function

	''' <summary>
	''' Same construction as GetProfileUpdateLink, but pointing at the affiliation-update page.
	''' </summary>
	Public Function GetAffiliationUpdateLink(ByVal ProfileID As Integer) As String
		Dim strOutput As String = ""
		Try
			Dim objWebUtilities As New IG_WebUtilities
			Dim objEncryption As New IG_Encryption
			Dim strWebRoot As String = WC_ApplicationManager.ApplicationInstance.WebRoot
			Dim strEncryptedProfileID As String = objEncryption.Encrypt(ProfileID.ToString)
			Dim strFolderName As String = objWebUtilities.GetWebsiteRootFolder()
			Dim strAffiliationUpdateURL As String = strWebRoot & strFolderName & "/WCPages/WCPortal/PortalUpdateAffiliations.aspx?ProfileID=" & strEncryptedProfileID
			strOutput = strAffiliationUpdateURL
		Catch ex As System.Exception
			Throw ex
		End Try
		Return strOutput
	End Function

	''' <summary>
	''' Same construction as GetProfileUpdateLink, but pointing at the portal login page.
	''' </summary>
	Public Function GetPortalLoginLink(ByVal ProfileID As Integer) As String
		Dim strOutput As String = ""
		Try
			Dim objWebUtilities As New IG_WebUtilities
			Dim objEncryption As New IG_Encryption
			Dim strWebRoot As String = WC_ApplicationManager.ApplicationInstance.WebRoot
			Dim strEncryptedProfileID As String = objEncryption.Encrypt(ProfileID.ToString)
			Dim strFolderName As String = objWebUtilities.GetWebsiteRootFolder()
			Dim strPortalLoginURL As String = strWebRoot & strFolderName & "/WCPages/WCPortal/PortalLogin.aspx?ProfileID=" & strEncryptedProfileID
			strOutput = strPortalLoginURL
		Catch ex As System.Exception
			Throw ex
		End Try
		Return strOutput
	End Function

#End Region

End Class
