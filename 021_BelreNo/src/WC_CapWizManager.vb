' Connects local member profiles to a remote officials and user service over its REST API. It
' authenticates with stored or supplied credentials, keeps the returned session id and client id,
' and re-authenticates before a call when no session exists or an hour has passed. Officials are
' looked up by address and written to local tables through ProcessOfficialsUpdateOnly. Local
' profiles are pushed to the service as a JSON array built from text templates. Remote users are
' pulled page by page into ProcessInboundCapWizData, which writes profiles, officials, their
' offices and profile-to-official links through the manager classes. Action events are imported
' last and separately.
Imports System.Xml

Imports Newtonsoft.Json.Linq
Imports System.Text
Imports System.Web
Imports WelviNo

''' <summary>
''' Each instance holds its own session id, client id and refresh time, so a new instance
''' authenticates again on its first remote call.
''' </summary>
Public Class WC_CapWizManager
    Inherits BelreNo.WC_DataManagerBase

#Region "Constructors"
    ''' <summary>
    ''' Takes the login name and password from the system settings; no session is opened until a
    ''' method first needs one.
    ''' </summary>
    Public Sub New()
        Dim sysMan As New WC_SystemSettingsManager
        Dim systemSettings As WC_SystemSettings = WC_SystemSettingsManager.GetSystemSettings
        Username = systemSettings.CapWiz_Username
        Password = systemSettings.CapWiz_Password

    End Sub

    ''' <summary>
    ''' Uses the caller's credentials instead of the system settings; the session is still opened
    ''' lazily on first use.
    ''' </summary>
    Public Sub New(Username As String, Password As String)
        Me.Username = Username
        Me.Password = Password
    End Sub

#End Region

#Region "Enums"
    ''' <summary>
    ''' GetUserUpsertJSON writes the numeric value of the chosen member into the subscriptionStatus
    ''' field, so the numbers matter as much as the names.
    ''' </summary>
    Public Enum CapWizSubscriptionType
        NeverSubscribed = 1
        Subscribed = 2
        AwaitingConfirmation = 3
        Unsubscribed = 4
        Disabled = 5
        AutomaticallyDisabled = 6
    End Enum

#End Region

#Region "Public Properties"

    ''' <summary>
    ''' Username and Password are sent only as query parameters of the authentication request in
    ''' InitializeCapWizSession.
    ''' </summary>
    Private mstr_Username As String = ""
    Private mstr_Password As String = ""
    ''' <summary>
    ''' An empty SessionID is the signal, checked before every remote call, that authentication must
    ''' run first.
    ''' </summary>
    Private mstr_SessionID As String = ""
    ''' <summary>
    ''' ClientID is filled from the authentication response and is placed in the path of every user
    ''' and activity URL, so those calls need a session first.
    ''' </summary>
    Private mstr_ClientID As String = ""

    Public Property Username As String
        Get
            Return mstr_Username
        End Get
        Set(value As String)
            mstr_Username = value
        End Set
    End Property

    Public Property Password As String
        Get
            Return mstr_Password
        End Get
        Set(value As String)
            mstr_Password = value
        End Set
    End Property

    Public Property SessionID As String
        Get
            Return mstr_SessionID
        End Get
        Set(value As String)
            mstr_SessionID = value
        End Set
    End Property

    Public Property ClientID As String
        Get
            Return mstr_ClientID
        End Get
        Set(value As String)
            mstr_ClientID = value
        End Set
    End Property

#End Region

#Region "Public Functions"
    ''' <summary>
    ''' Set at construction as well as after each login, so for a fresh instance it is the empty
    ''' SessionID check, not the one-hour check, that triggers the first authentication.
    ''' </summary>
    Private mdte_LastSessionRefresh As Date = Date.Now

    ''' <summary>
    ''' Sends the credentials as loginName and password query parameters and reads the session id
    ''' from "id" and the client id from "application.clientId" of the JSON reply. There is no Try
    ''' here, so a failed request or a reply without these keys raises to the caller. SessionID is
    ''' assigned before ClientID is read, so a reply with "id" but no application block changes only
    ''' SessionID.
    ''' </summary>
    Public Sub InitializeCapWizSession()
        Dim oJCapWizObject As JObject = Nothing
        oJCapWizObject = WC_JSONUtilities.GetObject(BelreNo.WC_WebUtilities.GetHTMLFromURLWithExceptions(AppendQueryStringParameterToURL(AppendQueryStringParameterToURL("https://connect.capwiz.com/api/auth/v1/authenticate", "loginName", Username), "password", Password), False, "Mozilla/4.0"), True)
        SessionID = oJCapWizObject.Item("id").ToString
        ClientID = oJCapWizObject.Item("application").Item("clientId").ToString
        ' Recorded only after both values were read, so the one-hour window starts from a
        ' completed login.
        mdte_LastSessionRefresh = Date.Now
    End Sub

    ''' <summary>
    ''' Builds one lookup query from the inputs and returns the parsed JSON reply, or Nothing when
    ''' no query can be formed, the reply is empty, or the request fails with a timeout or
    ''' bad-request message. Mode precedence: Zip and ZipExt both present sends only "zip" as ZIP+4
    ''' (for example "12345" and "6789" become "12345-6789") and ignores the address; otherwise a
    ''' non-empty Address sends address, city, state and zip; otherwise a non-empty State sends only
    ''' the state.
    ''' </summary>
    Public Function GetPersonOfficials(Address As String, City As String, State As String, Zip As String, Optional ZipExt As String = "") As JObject
        Dim oJCapWizObject As JObject = Nothing
        Try
            Dim strReturnString As String = ""
            ' Re-authenticates when no session exists yet or at least one hour has passed since
            ' the last login; the same check is repeated before each remote call in this class.
            If SessionID = "" Or DateDiff(DateInterval.Hour, mdte_LastSessionRefresh, Date.Now) >= 1 Then
                InitializeCapWizSession()
            End If

            Dim strURL As String = "https://connect.capwiz.com/api/lookup/v1/officials"

            ' Both parts are required; a Zip with an empty ZipExt falls through to the address or
            ' state branches, where Zip is sent without the extension only together with an
            ' address.
            If Zip <> "" And ZipExt <> "" Then
                Zip = Zip & "-" & ZipExt
                strURL = AppendQueryStringParameterToURL(strURL, "zip", Zip)
            ElseIf Address <> "" Then
                strURL = AppendQueryStringParameterToURL(strURL, "addr1", Address)
                strURL = AppendQueryStringParameterToURL(strURL, "city", City)
                strURL = AppendQueryStringParameterToURL(strURL, "state", State)
                strURL = AppendQueryStringParameterToURL(strURL, "zip", Zip)
            ElseIf State <> "" Then
                strURL = AppendQueryStringParameterToURL(strURL, "state", State)
            Else
                ' With no zip pair, address or state, the function returns Nothing without a
                ' remote call, and callers treat that the same as a failed lookup.
                Exit Function
            End If
            ' The session id is appended after the lookup terms, so each of the three query modes
            ' carries it.
            strURL = AppendQueryStringParameterToURL(strURL, "sessionId", SessionID)

            strReturnString = WC_WebUtilities.GetHTMLFromURLWithExceptions(strURL, False, "Mozilla/4.0")
            ' An empty reply leaves the result as Nothing instead of parsing an empty string.
            If strReturnString <> "" Then
                oJCapWizObject = WC_JSONUtilities.GetObject(strReturnString, True)
            End If

        Catch ex As Exception
            ' Errors are classified by lower-cased message text; only messages containing "timed
            ' out", "bad request" or "timeout expired" give a Nothing result, and any other
            ' exception is raised to the caller.
            If ex.Message.ToLower.Contains("timed out") Or ex.Message.ToLower.Contains("bad request") Or ex.Message.ToLower.Contains("timeout expired") Then
                Exit Function
            Else
                Throw ex
            End If
        End Try

        Return oJCapWizObject
    End Function

    ''' <summary>
    ''' Looks up the officials for one address and stores them against ProfileID through
    ''' ProcessOfficialsUpdateOnly. False comes back only when the lookup yields Nothing (no usable
    ''' inputs, an empty reply, or a timeout or bad-request failure); otherwise the result is the
    ''' one ProcessOfficialsUpdateOnly gives.
    ''' </summary>
    Public Function UpdatePersonOfficials(Address As String, City As String, State As String, Zip As String, ZipExt As String, ProfileID As Integer) As Boolean
        Dim oJCapWizObject As New JObject

        oJCapWizObject = GetPersonOfficials(Address, City, State, Zip, ZipExt)

        If Not oJCapWizObject Is Nothing Then
            Dim capWizObject As New WC_CapWiz_JSON
            ' The JSON is mapped onto WC_CapWiz_JSON so the officials list can be read as typed
            ' objects.
            capWizObject = oJCapWizObject.ToObject(Of WC_CapWiz_JSON)
            Return ProcessOfficialsUpdateOnly(capWizObject, ProfileID)
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Returns state reps
    ''' </summary>
    Public Function GetStateHouseReps(Address As String, City As String, State As String, Zip As String) As List(Of String)
        ' The lookup has no ZipExt here, so a zip is sent only in the full-address mode; with no
        ' Address and no State there is no lookup, and the result of GetPersonOfficials is used
        ' below without a Nothing check.
        Dim lstOfficials As New List(Of String)
        Dim oJCapWizObject As JObject

        oJCapWizObject = GetPersonOfficials(Address, City, State, Zip)
        Dim capWizObject As WC_CapWiz_JSON = oJCapWizObject.ToObject(Of WC_CapWiz_JSON)

        ' Official ids are matched by their lower-cased first two letters; "sh" selects the
        ' entries for this method, while the sibling methods use "ss", "nh" and "ns". Each match
        ' gives its fullDescription text.
        lstOfficials = (From data In capWizObject.officials
                        Where (data.id.ToString.ToLower.StartsWith("sh"))
                        Select data.fullDescription).ToList

        Return lstOfficials
    End Function

    ''' <summary>
    ''' Returns state senators
    ''' </summary>
    Public Function GetStateSenators(Address As String, City As String, State As String, Zip As String) As List(Of String)
        Dim lstOfficials As New List(Of String)
        Dim oJCapWizObject As JObject

        ' Same lookup and precondition as GetStateHouseReps; only the id prefix in the filter
        ' below differs.
        oJCapWizObject = GetPersonOfficials(Address, City, State, Zip)
        Dim capWizObject As WC_CapWiz_JSON = oJCapWizObject.ToObject(Of WC_CapWiz_JSON)

        ' "ss" prefix, compared after lower-casing, so an id such as "SS12" also matches.
        lstOfficials = (From data In capWizObject.officials
                        Where (data.id.ToLower.StartsWith("ss"))
                        Select data.fullDescription).ToList

        Return lstOfficials
    End Function

    ''' <summary>
    ''' Returns federal house reps
    ''' </summary>
    Public Function GetFederalHouseReps(Address As String, City As String, State As String, Zip As String) As List(Of String)
        Dim lstOfficials As New List(Of String)
        Dim oJCapWizObject As JObject

        oJCapWizObject = GetPersonOfficials(Address, City, State, Zip)
        Dim capWizObject As WC_CapWiz_JSON = oJCapWizObject.ToObject(Of WC_CapWiz_JSON)

        ' "nh" prefix selects the entries returned by this method.
        lstOfficials = (From data In capWizObject.officials
                        Where (data.id.ToLower.StartsWith("nh"))
                        Select data.fullDescription).ToList

        Return lstOfficials
    End Function

    ''' <summary>
    ''' Returns federal senators
    ''' </summary>
    Public Function GetFederalSenators(Address As String, City As String, State As String, Zip As String) As List(Of String)
        Dim lstOfficials As New List(Of String)
        Dim oJCapWizObject As JObject

        oJCapWizObject = GetPersonOfficials(Address, City, State, Zip)
        Dim capWizObject As WC_CapWiz_JSON = oJCapWizObject.ToObject(Of WC_CapWiz_JSON)

        ' "ns" prefix selects the entries returned by this method.
        lstOfficials = (From data In capWizObject.officials
                        Where (data.id.ToLower.StartsWith("ns"))
                        Select data.fullDescription).ToList

        Return lstOfficials
    End Function

    ''' <summary>
    ''' Fetches one remote user by external id, which is the local ProfileID written as externalId
    ''' by GetUserUpsertJSON, and imports it. Passing True to ProcessInboundCapWizData makes it
    ''' delete the stored rows for this profile and its officials before saving the new ones. Any
    ''' exception, including a failed login, gives False.
    ''' </summary>
    Public Function GetCapWizUser(ProfileID As Integer) As Boolean
        Dim _returnValue As Boolean = False
        Try
            If SessionID = "" Or DateDiff(DateInterval.Hour, mdte_LastSessionRefresh, Date.Now) >= 1 Then
                InitializeCapWizSession()
            End If
            Dim oJCapWizObject As JObject
            Dim capWizObject As WC_CapWiz_JSON
            Dim strReturnString As String = String.Empty
            Dim capUser As WC_CapWiz_JSONUser
            ' The client id and profile id are placed in the URL path and the session id in the
            ' query, so the session check above must run first.
            strReturnString = WC_WebUtilities.GetHTMLFromURLWithExceptions(AppendQueryStringParameterToURL("https://connect.capwiz.com/api/users/v1/client/" & Me.ClientID & "/user/externalId/" & ProfileID.ToString, "sessionId", Me.SessionID), False, "Mozilla/4.0")

            oJCapWizObject = BelreNo.WC_JSONUtilities.GetObject(strReturnString, True)

            capUser = oJCapWizObject.ToObject(Of WC_CapWiz_JSONUser)
            capWizObject = New WC_CapWiz_JSON
            ' The single user is wrapped in a batch object so it goes through the same import path
            ' as paged synchronisation.
            capWizObject.users.Add(capUser)
            _returnValue = ProcessInboundCapWizData(capWizObject, True)
        Catch ex As Exception
            _returnValue = False
        End Try
        Return _returnValue
    End Function

    ''' <summary>
    ''' Same as GetCapWizUser but addressed by the remote user id. It passes False with FirstPass
    ''' left False, so ProcessInboundCapWizData saves without first deleting matching stored rows or
    ''' truncating tables.
    ''' </summary>
    Public Function GetCapWizUserByCapWizID(CapWizID As Integer) As Boolean
        Dim _returnValue As Boolean = False
        Try
            If SessionID = "" Or DateDiff(DateInterval.Hour, mdte_LastSessionRefresh, Date.Now) >= 1 Then
                InitializeCapWizSession()
            End If
            Dim oJCapWizObject As JObject
            Dim capWizObject As WC_CapWiz_JSON
            Dim strReturnString As String = String.Empty
            Dim capUser As WC_CapWiz_JSONUser
            strReturnString = WC_WebUtilities.GetHTMLFromURLWithExceptions(AppendQueryStringParameterToURL("https://connect.capwiz.com/api/users/v1/client/" & Me.ClientID & "/user/" & CapWizID.ToString, "sessionId", Me.SessionID), False, "Mozilla/4.0")

            oJCapWizObject = BelreNo.WC_JSONUtilities.GetObject(strReturnString, True)

            capUser = oJCapWizObject.ToObject(Of WC_CapWiz_JSONUser)
            capWizObject = New WC_CapWiz_JSON
            capWizObject.users.Add(capUser)
            _returnValue = ProcessInboundCapWizData(capWizObject, False)
        Catch ex As Exception
            _returnValue = False
        End Try
        Return _returnValue
    End Function

    ''' <summary>
    ''' Posts the JSON from GetUserUpsertJSON to the insert endpoint and returns the status code
    ''' string from PostTextToURLAndReturnStatusCode. The JSON is built before the session check, so
    ''' a database error while building raises before any login. Exceptions are raised to the
    ''' caller.
    ''' </summary>
    Public Function CapWizSync_InsertProfiles(Profiles As List(Of WC_Profile), Optional subscriptionType As CapWizSubscriptionType = CapWizSubscriptionType.Subscribed) As String
        Dim _returnValue As String = ""
        Dim strJSON As String = ""
        Try
            strJSON = Me.GetUserUpsertJSON(Profiles, subscriptionType)

            If SessionID = "" Or DateDiff(DateInterval.Hour, mdte_LastSessionRefresh, Date.Now) >= 1 Then
                InitializeCapWizSession()
            End If

            _returnValue = WC_WebUtilities.PostTextToURLAndReturnStatusCode(AppendQueryStringParameterToURL("https://connect.capwiz.com/api/users/v1/client/" & Me.ClientID & "/users/insert", "sessionId", Me.SessionID),
                                                    strJSON, "application/json;charset=UTF-8", 1, 20)
        Catch ex As Exception
            Throw ex
        End Try

        Return _returnValue
    End Function

    ''' <summary>
    ''' Identical to CapWizSync_InsertProfiles except that it posts to the update endpoint.
    ''' </summary>
    Public Function CapWizSync_UpdateProfiles(Profiles As List(Of WC_Profile), Optional subscriptionType As CapWizSubscriptionType = CapWizSubscriptionType.Subscribed) As String
        Dim _returnValue As String = ""
        Try
            Dim strJSON As String = Me.GetUserUpsertJSON(Profiles, subscriptionType)

            If SessionID = "" Or DateDiff(DateInterval.Hour, mdte_LastSessionRefresh, Date.Now) >= 1 Then
                InitializeCapWizSession()
            End If

            _returnValue = WC_WebUtilities.PostTextToURLAndReturnStatusCode(AppendQueryStringParameterToURL("https://connect.capwiz.com/api/users/v1/client/" & Me.ClientID & "/users/update", "sessionId", Me.SessionID),
                                                    strJSON, "application/json;charset=UTF-8", 1, 20)

        Catch ex As Exception
            Throw ex
        End Try

        Return _returnValue
    End Function

    ''' <summary>
    ''' Identical to CapWizSync_InsertProfiles except that it posts to the upsert endpoint.
    ''' </summary>
    Public Function CapWizSync_UpsertProfiles(Profiles As List(Of WC_Profile), Optional subscriptionType As CapWizSubscriptionType = CapWizSubscriptionType.Subscribed) As String
        Dim _returnValue As String = ""

        Try
            Dim strJSON As String = Me.GetUserUpsertJSON(Profiles, subscriptionType)

            If SessionID = "" Or DateDiff(DateInterval.Hour, mdte_LastSessionRefresh, Date.Now) >= 1 Then
                InitializeCapWizSession()
            End If

            _returnValue = WC_WebUtilities.PostTextToURLAndReturnStatusCode(AppendQueryStringParameterToURL("https://connect.capwiz.com/api/users/v1/client/" & Me.ClientID & "/users/upsert", "sessionId", Me.SessionID),
                                                    strJSON, "application/json;charset=UTF-8", 1, 20)

        Catch ex As Exception
            Throw ex
        End Try

        Return _returnValue
    End Function

    ''' <summary>
    ''' Builds a JSON array with one entry per profile whose trimmed Zip passes IsValidZipCode;
    ''' other profiles are skipped with no entry. XElement objects are used only as text holders,
    ''' because an element's Value returns all its descendant text joined, so adding text nodes and
    ''' child elements in order and then reading Value gives the assembled template. Placeholders of
    ''' the form [[name]] are then replaced with escaped profile values.
    ''' </summary>
    Public Function GetUserUpsertJSON(Profiles As List(Of WC_Profile), Optional subscriptionType As CapWizSubscriptionType = CapWizSubscriptionType.Subscribed) As String
        ' Stored mapping rows give each local ProfileID its remote id, which decides below whether
        ' an entry carries an "id" field.
        Dim lstCapwizProfiles As List(Of WC_CapWiz_Profile) = GetCapWizIDFromProfiles(Profiles)

        Dim xelUpdate As New XElement(XName.Get("xml", ""))

        ' The "id" prefix template is kept apart from the per-profile text and added only for
        ' profiles that already have a remote id.
        xelUpdate.Add("
                ""id"": ""[[id]]"",
            ")
        Dim xproperty = xelUpdate
        Dim sbTextToInsert As New StringBuilder
        sbTextToInsert.Append("[")
        ' Despite its name, this flag becomes True once any entry has been written, and it decides
        ' whether the next entry needs a leading comma.
        Dim blnFirstProfile As Boolean = False
        For i As Integer = 0 To Profiles.Count - 1
            Dim xObjectSet As XElement
            Dim xelSubObject As XElement
            If WC_AddressUtilities.IsValidZipCode(Profiles(i).Zip.Trim) Then
                'insert

                xelSubObject = New XElement(XName.Get("xml", ""))
                ' Every entry has the user fields; honorificId has no quotes in the template
                ' because the number 1 is put in unquoted.
                xelSubObject.Add("""user"": {""firstName"": ""[[firstname]]"",""lastName"": ""[[lastname]]"",""honorificId"": [[honorificId]],""externalId"": ""[[externalid]]"",""emailAddress"": ""[[emailaddress]]"",""subscriptionStatus"": ""[[subscriptionstatus]]""")
                xObjectSet = xelSubObject
                ' The phones block is added only when an area code can be taken from WorkPhone;
                ' its placeholders are replaced below in any case, which does nothing when the
                ' block is absent.
                If WC_PhoneUtilities.GetUSAreaCode(Profiles(i).WorkPhone).Trim <> "" Then
                    xObjectSet.Add(New XElement(XName.Get("xml", ""), ",""phones"": [{""phoneTypeId"": 1,""areaCode"": ""[[areacode]]"",""localNumber"": ""[[localnumber]]"",""fullNumber"": ""[[fullnumber]]"",""countryCode"": ""[[countrycode]]""}]"))
                End If
                ' Zip already passed validation above, so in practice a non-empty State decides
                ' whether the addresses block is written.
                If Profiles(i).Zip.Trim <> "" And Profiles(i).State.Trim <> "" Then

                    xObjectSet.Add(New XElement(XName.Get("xml", ""), ",""addresses"": [{""addressTypeId"": 1,""city"": ""[[city]]"",""postCode"": ""[[postcode]]"","))
                    ' The untrimmed ZipExt decides whether the postCodePlus field exists; whether
                    ' it receives a value is decided separately by IsValidZipCodeExt below.
                    If Profiles(i).ZipExt <> "" Then
                        xObjectSet.Add(New XElement(XName.Get("xml", ""), """postCodePlus"": ""[[postcodeplus]]"","))
                    End If
                    xObjectSet.Add(New XElement(XName.Get("xml", ""), """state"": ""[[state]]"",""street1"": ""[[street]]""}]"))
                End If
                ' This closing brace ends the "user" object; the brace of the outer entry is
                ' appended after the replacements.
                xObjectSet.Add(New XElement(XName.Get("xml", ""), "}
"))

                ' Trim removes the template's leading and trailing whitespace and newline, so the
                ' prefixes inserted next sit right against the text.
                Dim sbProfileUpdate As New StringBuilder(xObjectSet.Value.Trim)

                Dim intCapWizID As Integer
                ' FirstOrDefault gives 0 when no mapping row exists, so 0 means "no known remote
                ' id".
                intCapWizID = (From capProfile In lstCapwizProfiles
                           Where capProfile.ProfileID = Profiles(i).ProfileId
                           Select capProfile.capwiz_id).FirstOrDefault
                ' With a remote id, for example 4711, the entry begins with "id": "4711", before
                ' "user"; without one, only the user object is sent.
                If intCapWizID > 0 Then
                    sbProfileUpdate.Insert(0, xproperty.Value.Trim)
                    sbProfileUpdate.Replace("[[id]]", intCapWizID.ToString.Trim)
                End If
                ' Example: for two valid profiles the first entry starts with "{" and the second
                ' with ",{", giving [{...},{...}] with no comma before the first entry or after
                ' the last.
                If blnFirstProfile Then
                    sbProfileUpdate.Insert(0, ",{")
                Else
                    sbProfileUpdate.Insert(0, "{")
                End If

                ' The local ProfileId becomes externalId, which ProcessInboundCapWizData later
                ' reads back as ProfileID when importing users.
                sbProfileUpdate.Replace("[[externalid]]", Profiles(i).ProfileId.ToString.Trim)
                sbProfileUpdate.Replace("[[honorificId]]", "1")
                ' The enum's number is written, for example Subscribed becomes "2".
                sbProfileUpdate.Replace("[[subscriptionstatus]]", CInt(subscriptionType).ToString.Trim)
                ' String values go through JsonStringContent because they are placed between
                ' quotes that are already in the template.
                sbProfileUpdate.Replace("[[firstname]]", JsonStringContent(Profiles(i).FirstName.Trim))
                sbProfileUpdate.Replace("[[lastname]]", JsonStringContent(Profiles(i).LastName.Trim))
                sbProfileUpdate.Replace("[[emailaddress]]", JsonStringContent(Profiles(i).Email.Trim))
                sbProfileUpdate.Replace("[[areacode]]", JsonStringContent(WC_PhoneUtilities.GetUSAreaCode(Profiles(i).WorkPhone).Trim))
                sbProfileUpdate.Replace("[[localnumber]]", JsonStringContent(WC_PhoneUtilities.GetUSPhoneNumberWithoutAreaCode(Profiles(i).WorkPhone).Trim))
                sbProfileUpdate.Replace("[[fullnumber]]", JsonStringContent(Profiles(i).WorkPhone.Trim))
                sbProfileUpdate.Replace("[[countrycode]]", "US")
                sbProfileUpdate.Replace("[[city]]", JsonStringContent(Profiles(i).City.Trim))
                If WC_AddressUtilities.IsValidZipCode(Profiles(i).Zip.Trim) Then
                    sbProfileUpdate.Replace("[[postcode]]", JsonStringContent(Profiles(i).Zip.Trim))
                End If
                ' A postCodePlus that exists but fails validation is set to an empty string rather
                ' than removed.
                If WC_AddressUtilities.IsValidZipCodeExt(Profiles(i).ZipExt.Trim) Then
                    sbProfileUpdate.Replace("[[postcodeplus]]", JsonStringContent(Profiles(i).ZipExt.Trim))
                Else
                    sbProfileUpdate.Replace("[[postcodeplus]]", "")
                End If
                sbProfileUpdate.Replace("[[state]]", JsonStringContent(WC_AddressUtilities.GetValidUSStateCode(Profiles(i).State.Trim)))
                sbProfileUpdate.Replace("[[street]]", JsonStringContent(Profiles(i).Address1.Trim))

                ' Closes the outer entry opened by "{" or ",{" above.
                sbProfileUpdate.Append(vbNewLine & "}")
                sbTextToInsert.Append(sbProfileUpdate.ToString)

                blnFirstProfile = True
            End If

        Next
        ' With no valid profile the result is "[" and a newline followed by "]"; the final Trim
        ' affects only the ends of the text.
        sbTextToInsert.Append(vbNewLine & "]")


        Return sbTextToInsert.ToString.Trim

    End Function

    ''' <summary>
    ''' Escapes text for use inside an existing pair of JSON quotes: JsonConvert.ToString returns a
    ''' fully quoted JSON string, and the first and last characters are cut off. Example: He said
    ''' "hi" becomes "He said \"hi\"" and then He said \"hi\". Nothing gives an empty string.
    ''' </summary>
    Private Shared Function JsonStringContent(value As String) As String
        If value Is Nothing Then
            Return ""
        End If
        Dim quoted As String = Newtonsoft.Json.JsonConvert.ToString(value)
        Return quoted.Substring(1, quoted.Length - 2)
    End Function

    ''' <summary>
    ''' Projects the profiles to their ids and returns the stored mapping rows for them, which pair
    ''' each ProfileID with a remote id; the list passed in is not changed.
    ''' </summary>
    Public Function GetCapWizIDFromProfiles(ByRef Profiles As List(Of WC_Profile)) As List(Of WC_CapWiz_Profile)
        Dim lstProfileIDs As New List(Of WC_CapWiz_Profile)
        Dim capProfMan As New WC_CapWiz_ProfileManager

        Dim lstProfiles As List(Of Integer)
        lstProfiles = (From profile In Profiles
                       Select profile.ProfileId).ToList

        Return capProfMan.GetCapWiz_ProfilesListByProfileID(lstProfiles)

    End Function

    ''' <summary>
    ''' Stores the officials from one address lookup for one local profile. It reloads the stored
    ''' profile rows for cwProfileID, fills their district fields from House and Senate officials,
    ''' collects officials, their offices and profile-official links without duplicates, and then
    ''' replaces the stored rows keyed by those official and profile ids. With no stored profile row
    ''' for the id, nothing is collected or saved. The result is True on every path.
    ''' </summary>
    Private Function ProcessOfficialsUpdateOnly(deserializedCapWiz As WC_CapWiz_JSON, cwProfileID As Integer) As Boolean
        Dim _returnValue As Boolean = True

        Try
            'declare collections for bulk saves
            Dim capWizProfile As WelviNo.WC_CapWiz_Profile
            Dim lstProfiles As New List(Of WelviNo.WC_CapWiz_Profile)
            Dim lstProfilesToSave As New List(Of WelviNo.WC_CapWiz_Profile)
            Dim lstOfficials As New List(Of WelviNo.WC_CapWiz_Officials)
            Dim lstRepOffices As New List(Of WelviNo.WC_CapWiz_RepOffice)
            Dim lstProfileOfficials As New List(Of WC_CapWiz_ProfileOfficial)
            Dim profManager As New WC_CapWiz_ProfileManager
            Dim officialsManager As New WC_CapWiz_OfficialsManager
            Dim repOfficesManager As New WC_CapWiz_RepOfficesManager
            Dim profOfficialsManager As New WC_CapWiz_ProfileOfficialManager
            capWizProfile = New WC_CapWiz_Profile
            capWizProfile.ProfileID = cwProfileID
            lstProfiles.Add(capWizProfile)

            Dim intProfileIDs As List(Of Integer) = (From prof In lstProfiles
                                                 Select prof.ProfileID).ToList


            'Get existing data for the profiles
            Dim lstCurrentProfiles As New List(Of WC_CapWiz_Profile)
            ' Existing rows are loaded rather than created, so district values saved by an earlier
            ' run take part in the empty checks below; for example a stored federal_district_upper
            ' makes the next first senator go to federal_district_upper2.
            lstCurrentProfiles = profManager.GetCapWiz_ProfilesListByProfileID(intProfileIDs)

            'for each profile
            For Each currentProfile In lstCurrentProfiles

                'process officials
                If Not deserializedCapWiz.officials Is Nothing Then
                    'process user officials
                    For Each off In deserializedCapWiz.officials
                        ' Only officials whose position label is "senate" or "house" (any case)
                        ' are processed; every other position is ignored for districts, officials,
                        ' offices and links.
                        If off.position.label.ToLower.Equals("senate") Or off.position.label.ToLower.Equals("house") Then
                            Dim capOfficial As WelviNo.WC_CapWiz_Officials
                            Dim profileOfficial As WC_CapWiz_ProfileOfficial
                            capOfficial = New WC_CapWiz_Officials
                            capOfficial.officialId = off.id
                            capOfficial.title = off.title
                            capOfficial.first_name = off.firstName
                            capOfficial.last_name = off.lastName
                            capOfficial.party = off.party
                            capOfficial.full_description = off.fullDescription
                            capOfficial.url = off.url
                            capOfficial.seat_id = off.seatId
                            capOfficial.rank = off.position.rank
                            capOfficial.term = off.position.term
                            capOfficial.ChamberLabel = off.position.chamber.label
                            capOfficial.photoUrl = off.photo.url
                            ' Gives text such as "National Senate" or "State House" from the level
                            ' and position labels.
                            capOfficial.office = off.level.label & " " & off.position.label

                            ' Slot rules: the national Senate fills federal_district_upper, then
                            ' federal_district_upper2, with later senators overwriting the second
                            ' slot. The national House fills federal_district only when it is
                            ' empty. The state Senate overwrites state_district_upper each time,
                            ' so the last one wins. The state House fills lower, lower2, then
                            ' keeps overwriting lower3.
                            If off.level.label.ToLower.Equals("national") Then
                                If off.position.label.ToLower.Equals("senate") Then
                                    If currentProfile.federal_district_upper = "" Then
                                        currentProfile.federal_district_upper = off.seatId
                                    Else
                                        currentProfile.federal_district_upper2 = off.seatId
                                    End If

                                ElseIf off.position.label.ToLower.Equals("house") Then
                                    If currentProfile.federal_district = "" Then
                                        currentProfile.federal_district = off.seatId
                                    End If
                                End If
                            ElseIf off.level.label.ToLower.Equals("state") Then
                                If off.position.label.ToLower.Equals("senate") Then
                                    currentProfile.state_district_upper = off.seatId

                                ElseIf off.position.label.ToLower.Equals("house") Then
                                    If currentProfile.state_district_lower = "" Then
                                        currentProfile.state_district_lower = off.seatId
                                    ElseIf currentProfile.state_district_lower2 = "" Then
                                        currentProfile.state_district_lower2 = off.seatId
                                    Else
                                        currentProfile.state_district_lower3 = off.seatId
                                    End If
                                End If
                            Else
                                'local officials below state level
                            End If
                            ' The link ties the official to the stored profile's ProfileID rather
                            ' than to the cwProfileID argument; the two are equal because the rows
                            ' were loaded by that id.
                            profileOfficial = New WC_CapWiz_ProfileOfficial
                            profileOfficial.officialId = off.id
                            profileOfficial.ProfileID = currentProfile.ProfileID

                            If Not off.offices Is Nothing Then
                                For Each office In off.offices
                                    Dim capOffice As WelviNo.WC_CapWiz_RepOffice
                                    capOffice = New WC_CapWiz_RepOffice
                                    capOffice.officialId = off.id
                                    capOffice.city = office.city
                                    capOffice.state = office.state
                                    capOffice.zip = office.postCode
                                    capOffice.phone = office.phone
                                    capOffice.room = office.room
                                    capOffice.street1 = office.street1
                                    capOffice.street2 = office.street2
                                    capOffice.officeType = office.officeType.label
                                    ' An office counts as a duplicate when city, state, zip, both
                                    ' street lines, official id and office type all match; phone
                                    ' and room are not compared, so an office differing only in
                                    ' phone is dropped and the first one kept.
                                    Dim existingOffice = (From qOffice In lstRepOffices
                                                          Where qOffice.city = capOffice.city _
                                                          And qOffice.state = capOffice.state _
                                                          And qOffice.zip = capOffice.zip _
                                                          And qOffice.street1 = capOffice.street1 _
                                                          And qOffice.street2 = capOffice.street2 _
                                                          And qOffice.officialId = capOfficial.officialId _
                                                          And qOffice.officeType = capOffice.officeType
                                                          Select qOffice).Distinct.ToList
                                    If existingOffice.Count = 0 Then
                                        lstRepOffices.Add(capOffice)
                                    End If
                                Next
                            End If
                            ' Officials are kept once per official id, the first occurrence
                            ' winning, because several profiles or lookups can name the same
                            ' official.
                            Dim existingOfficial = (From qOfficial In lstOfficials
                                                    Where qOfficial.officialId = capOfficial.officialId
                                                    Select qOfficial).Distinct.ToList
                            If existingOfficial.Count = 0 Then
                                lstOfficials.Add(capOfficial)
                            End If
                            ' One link per profile and official pair.
                            Dim lstCurrentProfileOfficial = (From qProfOff In lstProfileOfficials
                                                    Where qProfOff.ProfileID = profileOfficial.ProfileID _
                                                    And qProfOff.officialId = profileOfficial.officialId
                                                    Select qProfOff).Distinct.ToList
                            If lstCurrentProfileOfficial.Count = 0 Then
                                lstProfileOfficials.Add(profileOfficial)
                            End If
                        End If

                    Next
                End If

                ' Every loaded profile is saved, including one that received no officials, so its
                ' district fields are written back as they now stand.
                lstProfilesToSave.Add(currentProfile)
            Next

            'persist changes

            If lstOfficials.Count > 0 Then
                ' Replace-by-key: the stored officials whose ids appear in this batch are deleted
                ' one by one and the batch is saved, so stored officials not named in the lookup
                ' are left as they are.
                Dim lstOfficialIDs As List(Of String) = (From off As WC_CapWiz_Officials In lstOfficials
                                                      Select off.officialId).ToList

                intProfileIDs.Clear()
                intProfileIDs = (From off As WC_CapWiz_ProfileOfficial In lstProfileOfficials
                                 Select off.ProfileID).ToList

                Dim lstCurrentListOfOfficials As List(Of WC_CapWiz_Officials) = officialsManager.GetCapWiz_OfficialsListByOfficialID(lstOfficialIDs)
                For Each official In lstCurrentListOfOfficials
                    officialsManager.Delete(official, Nothing, Nothing)
                Next

                officialsManager.Save(lstOfficials)
            End If

            If lstRepOffices.Count > 0 Then
                Dim lstOfficialIDs As List(Of String) = (From off As WC_CapWiz_RepOffice In lstRepOffices
                                                      Select off.officialId).ToList


                ' All stored offices of the batch's officials are deleted before saving, so an
                ' office that no longer appears in the lookup disappears for those officials.
                Dim lstCurrentListOfRepOffices = repOfficesManager.GetCapWiz_RepOfficesListByOfficialID(lstOfficialIDs)
                For Each office In lstCurrentListOfRepOffices
                    repOfficesManager.Delete(office, Nothing, Nothing)
                Next

                repOfficesManager.Save(lstRepOffices)
            End If

            If lstProfileOfficials.Count > 0 Then
                Dim lstOfficialIDs As List(Of String) = (From off As WC_CapWiz_ProfileOfficial In lstProfileOfficials
                                                      Select off.officialId).ToList

                intProfileIDs.Clear()
                intProfileIDs = (From off As WC_CapWiz_ProfileOfficial In lstProfileOfficials
                                 Select off.ProfileID).ToList

                ' Links are removed by profile id, not official id, so every stored link of the
                ' profile is replaced, including links to officials this method skipped because of
                ' their position label.
                Dim lstCurrentProfileOfficial As List(Of WC_CapWiz_ProfileOfficial) = profOfficialsManager.GetCapwiz_ProfileOfficialsListByProfileID(intProfileIDs)

                For Each pod In lstCurrentProfileOfficial
                    profOfficialsManager.Delete(pod, Nothing, Nothing)
                Next

                profOfficialsManager.Save(lstProfileOfficials)
            End If

            ' Profiles are saved last, after the official, office and link tables have been
            ' replaced.
            profManager.Save(lstProfilesToSave)

        Catch ex As Exception

        End Try


        Return _returnValue
    End Function
    ''' <summary>
    ''' Converts a batch of remote users into profile rows, officials, offices and links and writes
    ''' them. With GetLatestChangesOnly True, stored rows matching the batch keys are deleted before
    ''' each save. With it False and FirstPass True, each affected table is truncated before its
    ''' save. With both False, rows are saved with no deletion. PopulateCapWizUserData passes True
    ''' whenever a date filter is in use.
    ''' </summary>
    Public Function ProcessInboundCapWizData(deserializedCapWiz As WC_CapWiz_JSON, GetLatestChangesOnly As Boolean, Optional FirstPass As Boolean = False) As Boolean
        Dim _returnValue As Boolean = True

        Try
            'declare collections for bulk saves
            Dim lstProfiles As New List(Of WelviNo.WC_CapWiz_Profile)
            Dim lstOfficials As New List(Of WC_CapWiz_Officials)
            Dim lstRepOffices As New List(Of WC_CapWiz_RepOffice)
            Dim lstProfileOfficials As New List(Of WC_CapWiz_ProfileOfficial)


            If deserializedCapWiz Is Nothing Then
                Throw New Exception("No data could be retrieved from CapWiz")
            End If

            If Not deserializedCapWiz.users Is Nothing Then
                For Each usr In deserializedCapWiz.users
                    Dim capWizProfile As WelviNo.WC_CapWiz_Profile
                    capWizProfile = New WelviNo.WC_CapWiz_Profile
                    ' ProfileID comes from externalId, the local id sent by GetUserUpsertJSON,
                    ' which ties the remote user back to the local profile.
                    capWizProfile.capwiz_id = usr.id
                    capWizProfile.ProfileID = usr.externalId
                    ' Only the first subscription's status label is used; with no subscriptions
                    ' the field keeps the value the new object starts with.
                    Dim subscriptionStatus As String = (From subScription In usr.subscriptions
                                               Select subScription.status.label).FirstOrDefault
                    If subscriptionStatus IsNot Nothing Then
                        capWizProfile.subscription_status = subscriptionStatus
                    End If

                    If Not usr.districtInfo Is Nothing AndAlso Not usr.districtInfo.stateLower Is Nothing Then
                        ' The list is walked from its end: ["A","B","C"] gives lower "C", lower2
                        ' "B", lower3 "A". A fourth entry at the front would overwrite lower3. The
                        ' empty tests also hold when the fields start as Nothing, because VB
                        ' string comparison treats Nothing as equal to "".
                        For j As Integer = usr.districtInfo.stateLower.Count - 1 To 0 Step -1
                            If capWizProfile.state_district_lower = "" Then
                                capWizProfile.state_district_lower = usr.districtInfo.stateLower(j)
                            ElseIf capWizProfile.state_district_lower2 = "" Then
                                capWizProfile.state_district_lower2 = usr.districtInfo.stateLower(j)
                            Else
                                capWizProfile.state_district_lower3 = usr.districtInfo.stateLower(j)
                            End If
                        Next
                    End If

                    ' Only the first upper-house district is kept; k just marks the first pass, so
                    ' ["10","11"] gives "10".
                    Dim k As Integer = 0
                    If Not usr.districtInfo Is Nothing AndAlso Not usr.districtInfo.stateUpper Is Nothing Then
                        For Each upperDistrict In usr.districtInfo.stateUpper
                            If k = 0 Then
                                capWizProfile.state_district_upper = upperDistrict
                            End If
                            k = k + 1
                        Next
                    End If

                    If Not usr.districtInfo Is Nothing AndAlso Not usr.districtInfo.national Is Nothing Then
                        capWizProfile.federal_district = usr.districtInfo.national
                    End If

                    ' The remote update time is stored per profile row.
                    capWizProfile.last_update = usr.dtUpdated
                    If Not usr.officials Is Nothing Then
                        'process user officials
                        For Each off In usr.officials
                            Dim capOfficial As WC_CapWiz_Officials
                            Dim profileOfficial As WC_CapWiz_ProfileOfficial
                            capOfficial = New WC_CapWiz_Officials
                            capOfficial.officialId = off.id
                            capOfficial.title = off.title
                            capOfficial.first_name = off.firstName
                            capOfficial.last_name = off.lastName
                            capOfficial.party = off.party
                            capOfficial.full_description = off.fullDescription
                            capOfficial.url = off.url
                            capOfficial.seat_id = off.seatId
                            capOfficial.rank = off.position.rank
                            capOfficial.term = off.position.term
                            capOfficial.ChamberLabel = off.position.chamber.label
                            capOfficial.photoUrl = off.photo.url

                            ' "And" evaluates both label checks; an official whose level or
                            ' position is Nothing fails here before its rows are added.
                            If off.level.label.ToLower.Equals("national") And off.position.label.ToLower.Equals("senate") Then
                                If capWizProfile.federal_district_upper = "" Then
                                    capWizProfile.federal_district_upper = off.seatId
                                Else
                                    capWizProfile.federal_district_upper2 = off.seatId
                                End If
                            End If
                            profileOfficial = New WC_CapWiz_ProfileOfficial
                            profileOfficial.officialId = off.id
                            profileOfficial.ProfileID = capWizProfile.ProfileID

                            If Not off.offices Is Nothing Then
                                For Each office In off.offices
                                    Dim capOffice As WC_CapWiz_RepOffice
                                    capOffice = New WC_CapWiz_RepOffice
                                    capOffice.officialId = off.id
                                    capOffice.city = office.city
                                    capOffice.state = office.state
                                    capOffice.zip = office.postCode
                                    capOffice.phone = office.phone
                                    capOffice.room = office.room
                                    capOffice.street1 = office.street1
                                    capOffice.street2 = office.street2
                                    capOffice.officeType = office.officeType.label
                                    Dim existingOffice = (From qOffice In lstRepOffices
                                                          Where qOffice.city = capOffice.city _
                                                          And qOffice.state = capOffice.state _
                                                          And qOffice.zip = capOffice.zip _
                                                          And qOffice.street1 = capOffice.street1 _
                                                          And qOffice.street2 = capOffice.street2 _
                                                          And qOffice.officialId = capOfficial.officialId _
                                                          And qOffice.officeType = capOffice.officeType
                                                          Select qOffice).Distinct.ToList
                                    If existingOffice.Count = 0 Then
                                        lstRepOffices.Add(capOffice)
                                    End If
                                Next
                            End If
                            Dim existingOfficial = (From qOfficial In lstOfficials
                                                    Where qOfficial.officialId = capOfficial.officialId
                                                    Select qOfficial).Distinct.ToList
                            If existingOfficial.Count = 0 Then
                                lstOfficials.Add(capOfficial)
                            End If
                            Dim lstCurrentProfileOfficial = (From qProfOff In lstProfileOfficials
                                                    Where qProfOff.ProfileID = profileOfficial.ProfileID _
                                                    And qProfOff.officialId = profileOfficial.officialId
                                                    Select qProfOff).Distinct.ToList
                            If lstCurrentProfileOfficial.Count = 0 Then
                                lstProfileOfficials.Add(profileOfficial)
                            End If
                        Next
                    End If

                    ' A profile is added once per ProfileID and remote id pair, so repeated users
                    ' in one page do not produce duplicate rows.
                    Dim lstCurrentProfile = (From qProfile In lstProfiles
                                            Where qProfile.ProfileID = capWizProfile.ProfileID _
                                            And qProfile.capwiz_id = capWizProfile.capwiz_id
                                            Select qProfile).Distinct.ToList
                    If lstCurrentProfile.Count = 0 Then
                        lstProfiles.Add(capWizProfile)
                    End If
                Next

                'persist changes
                Dim profManager As New WC_CapWiz_ProfileManager
                Dim officialsManager As New WC_CapWiz_OfficialsManager

                Dim repOfficesManager As New WC_CapWiz_RepOfficesManager

                Dim profOfficialsManager As New WC_CapWiz_ProfileOfficialManager

                ' The four blocks below share one pattern per table: gather the keys of the batch,
                ' load the matching stored rows, then delete those rows, truncate the whole table,
                ' or do neither according to GetLatestChangesOnly and FirstPass, and save the
                ' batch.
                If lstProfiles.Count > 0 Then
                    Dim lstProfileIDs As List(Of Integer) = (From prof In lstProfiles
                                                         Select prof.ProfileID).ToList

                    Dim lstCurrentProfiles As New List(Of WC_CapWiz_Profile)
                    lstCurrentProfiles = profManager.GetCapWiz_ProfilesListByProfileID(lstProfileIDs)

                    'If flag is set to true, remove all current profiles for intProfileIDs
                    If GetLatestChangesOnly Then
                        For Each proToDelete In lstCurrentProfiles
                            profManager.Delete(proToDelete, Nothing, Nothing)
                        Next
                    Else
                        If FirstPass Then
                            ' Truncation clears every stored profile, not just those in the batch,
                            ' which is why PopulateCapWizUserData lets FirstPass hold only for its
                            ' first page.
                            profManager.TruncateTable(Nothing, Nothing)
                        End If
                    End If

                    profManager.Save(lstProfiles)

                End If
                If lstOfficials.Count > 0 Then
                    Dim lstOfficialIDs As List(Of String) = (From off As WC_CapWiz_Officials In lstOfficials
                                                          Select off.officialId).ToList

                    Dim lstProfileIDs_Off As List(Of Integer) = (From off As WC_CapWiz_ProfileOfficial In lstProfileOfficials
                                                          Select off.ProfileID).ToList

                    Dim lstCurrentListOfOfficials As New List(Of WC_CapWiz_Officials)
                    ' Officials are matched by official id; offices below are too, while links are
                    ' matched by profile id.
                    lstCurrentListOfOfficials = officialsManager.GetCapWiz_OfficialsListByOfficialID(lstOfficialIDs)

                    'If flag is set to true, remove all current officials for these official IDs
                    If GetLatestChangesOnly Then
                        For Each officialToDelete In lstCurrentListOfOfficials
                            officialsManager.Delete(officialToDelete, Nothing, Nothing)
                        Next
                    Else
                        If FirstPass Then
                            officialsManager.TruncateTable(Nothing, Nothing)
                        End If
                    End If

                    officialsManager.Save(lstOfficials)
                End If

                If lstRepOffices.Count > 0 Then
                    Dim lstOfficialIDs As List(Of String) = (From off As WC_CapWiz_RepOffice In lstRepOffices
                                                          Select off.officialId).ToList

                    Dim lstCurrentListOfRepOffices As New List(Of WC_CapWiz_RepOffice)
                    lstCurrentListOfRepOffices = repOfficesManager.GetCapWiz_RepOfficesListByOfficialID(lstOfficialIDs)

                    'If flag is set to true, remove all current offices for these official IDs
                    If GetLatestChangesOnly Then
                        For Each repOfficeToDelete In lstCurrentListOfRepOffices
                            repOfficesManager.Delete(repOfficeToDelete, Nothing, Nothing)
                        Next
                    Else
                        If FirstPass Then
                            repOfficesManager.TruncateTable(Nothing, Nothing)
                        End If
                    End If

                    repOfficesManager.Save(lstRepOffices)
                End If

                If lstProfileOfficials.Count > 0 Then
                    Dim lstOfficialIDs As List(Of String) = (From off As WC_CapWiz_ProfileOfficial In lstProfileOfficials
                                                          Select off.officialId).ToList

                    Dim lstProfileIDs_Off As List(Of Integer) = (From off As WC_CapWiz_ProfileOfficial In lstProfileOfficials
                                                          Select off.ProfileID).ToList

                    Dim lstCurrentProfileOfficial As New List(Of WC_CapWiz_ProfileOfficial)
                    ' Stored links are loaded by the profile ids of the new links, so in delete
                    ' mode all earlier links of those profiles are removed, not only the links to
                    ' officials in this batch.
                    lstCurrentProfileOfficial = profOfficialsManager.GetCapwiz_ProfileOfficialsListByProfileID(lstProfileIDs_Off)

                    'If flag is set to true, remove all current profile officials for these profile IDs
                    If GetLatestChangesOnly Then
                        For Each repOfficeToDelete In lstCurrentProfileOfficial
                            profOfficialsManager.Delete(repOfficeToDelete, Nothing, Nothing)
                        Next
                    Else
                        If FirstPass Then
                            profOfficialsManager.TruncateTable(Nothing, Nothing)
                        End If
                    End If

                    profOfficialsManager.Save(lstProfileOfficials)
                End If

            Else
                ' A batch without a users list writes nothing and reports success.
                _returnValue = True
            End If


        Catch ex As Exception

        End Try


        Return _returnValue
    End Function

    ''' <summary>
    ''' Chooses the updatedSince watermark: the stored last update date when GetLatestChanges is
    ''' True, otherwise 1900-01-01 so every user is requested. UpdatedSince is set in both cases, so
    ''' the import always runs in the delete-matching-rows mode and never truncates.
    ''' </summary>
    Public Function RefreshCapWizData(IncludeActionData As Boolean, GetOfficials As Boolean, Optional GetLatestChanges As Boolean = True) As Boolean
        Dim _returnValue As Boolean = True
        Dim datLastUpdate As Date = New Date(1900, 01, 01)
        If GetLatestChanges Then
            Dim capProfMan As New WC_CapWiz_ProfileManager
            datLastUpdate = capProfMan.GetCapWiz_LastUpdateDate

        End If
        _returnValue = RefreshCapWizData(IncludeActionData, GetOfficials, New WC_CapWizUserQueryParameters With {.UpdatedSince = datLastUpdate})

        Return _returnValue
    End Function
    ''' <summary>
    ''' Pulls user data starting from CapWizUserQueryTerms.Start, treating a start of 0 or less as
    ''' the first pass, then optionally refreshes officials and imports action data. _returnValue is
    ''' overwritten at each step, so it reflects the last step run.
    ''' </summary>
    Public Function RefreshCapWizData(IncludeActionData As Boolean, GetOfficials As Boolean, CapWizUserQueryTerms As WC_CapWizUserQueryParameters) As Boolean
        Dim _returnValue As Boolean = True
        PopulateCapWizUserData(CapWizUserQueryTerms, CapWizUserQueryTerms.Start <= 0)

        If GetOfficials Then
            Dim capProfManager As New WC_CapWiz_ProfileManager

            Dim lstCapProfiles As New List(Of WC_CapWiz_Profile)
            Dim listOfProfiles As New List(Of Integer)

            Dim profMan As New WC_ProfileManager
            Dim lstProfiles As New List(Of WC_Profile)
            ' Every stored profile mapping row is taken, so the official refresh below makes one
            ' remote lookup per mapped profile.
            lstCapProfiles = capProfManager.GetCapWiz_ProfilesList

            For Each profile As WC_CapWiz_Profile In lstCapProfiles
                listOfProfiles.Add(profile.ProfileID)
            Next

            'get profile data
            profMan.CustomProfileListMappingFieldList = "Profile_ProfileId, Profile_Address1, Profile_City, Profile_State, Profile_Zip, Profile_ZipExt"
            profMan.ProfileListMappingFieldListScope = WC_ProfileManager.ProfileListObjectMappingFieldListScope.Custom
            lstProfiles = profMan.GetProfileList(listOfProfiles, "")


            For Each profile As WC_Profile In lstProfiles
                ' Each call replaces the previous result, so the returned value reflects only the
                ' last profile processed.
                _returnValue = UpdatePersonOfficials(profile.Address1, profile.City, profile.State, profile.Zip, profile.ZipExt, profile.ProfileId)
            Next

        End If

        If IncludeActionData Then
            ' Action data is fetched after the user and official steps; its result replaces
            ' theirs.
            _returnValue = PopulateCapWizActionData()
        End If

        Return _returnValue
    End Function
    ''' <summary>
    ''' Like the other RefreshCapWizData overload, it uses either the stored last update date or
    ''' 1900-01-01 as updatedSince, and StartCount sets the first page offset.
    ''' </summary>
    Public Function PopulateCapWizUserData(GetLatestChangesOnly As Boolean, FirstPass As Boolean, Optional StartCount As Integer = 0) As Boolean
        Dim _returnValue As Boolean = True
        Dim datLastUpdate As Date = New Date(1900, 01, 01)
        If GetLatestChangesOnly Then
            Dim capProfMan As New WC_CapWiz_ProfileManager
            datLastUpdate = capProfMan.GetCapWiz_LastUpdateDate

        End If

        Return PopulateCapWizUserData(New WelviNo.WC_CapWizUserQueryParameters With {.UpdatedSince = datLastUpdate, .Start = StartCount}, FirstPass)
    End Function
    ''' <summary>
    ''' Pages through remote users 100 at a time, importing each page before fetching the next,
    ''' until the reply says no more data is left. Query precedence: UpdatedSince wins; otherwise
    ''' both UpdatedMin and UpdatedMax must be set, and they are swapped when given in reverse
    ''' order; with neither, no date filter is sent. On an error the exception is raised, and pages
    ''' already imported stay saved.
    ''' </summary>
    Public Function PopulateCapWizUserData(CapWizUserQueryTerms As WC_CapWizUserQueryParameters, FirstPass As Boolean) As Boolean
        If CapWizUserQueryTerms Is Nothing Then
            CapWizUserQueryTerms = New WelviNo.WC_CapWizUserQueryParameters
        End If
        Dim _returnValue As Boolean = True
        Dim _moreData As Boolean = True
        Dim counter As Integer = 0
        ' A negative start is raised to 0.
        Dim startCount As Integer = Math.Max(0, CapWizUserQueryTerms.Start)
        While _moreData
            ' FirstPass can hold only in the first iteration, because counter is 0 only then, so
            ' truncation can happen at most once per run.
            FirstPass = FirstPass AndAlso counter <= 0
            counter = counter + 1
            ' The session is checked on every page, so a long run re-authenticates once an hour
            ' has passed since the last login.
            If SessionID = "" Or DateDiff(DateInterval.Hour, mdte_LastSessionRefresh, Date.Now) >= 1 Then
                InitializeCapWizSession()
            End If
            Try
                Dim strReturnString As String = ""

                Dim strURL As String = "https://connect.capwiz.com/api/users/v1/client/" & Me.ClientID & "/users"
                strURL = AppendQueryStringParameterToURL(strURL, "sessionId", Me.SessionID)

                ' Sent as "0" on the user list request and on the events request.
                strURL = AppendQueryStringParameterToURL(strURL, "force200Response", "0")
                ' This local flag stays True only when no date filter is sent, and its negation is
                ' passed to ProcessInboundCapWizData: with a filter the import deletes matching
                ' rows, without one it truncates on the first pass.
                Dim GetLatestChangesOnly As Boolean = True
                If Not CapWizUserQueryTerms.UpdatedSince Is Nothing Then
                    Dim strUpdatetWatermark = ""
                    strUpdatetWatermark = Format(CapWizUserQueryTerms.UpdatedSince.Value, "yyyy-MM-ddTHH:mm:ss.sZ").ToString
                    strURL = AppendQueryStringParameterToURL(strURL, "updatedSince", strUpdatetWatermark)
                    GetLatestChangesOnly = False
                ElseIf Not CapWizUserQueryTerms.UpdatedMin Is Nothing Then
                    If Not CapWizUserQueryTerms.UpdatedMax Is Nothing Then
                        Dim datBeginDate As Date = CapWizUserQueryTerms.UpdatedMin
                        Dim datEndDate As Date = CapWizUserQueryTerms.UpdatedMax
                        If datBeginDate > datEndDate Then
                            datBeginDate = datEndDate
                            datEndDate = CapWizUserQueryTerms.UpdatedMin
                        End If
                        strURL = AppendQueryStringParameterToURL(strURL, "updatedMin", datBeginDate.ToString("yyyy-MM-ddTHH:mm:ss.sZ"))
                        strURL = AppendQueryStringParameterToURL(strURL, "updatedMax", datEndDate.ToString("yyyy-MM-ddTHH:mm:ss.sZ"))
                        GetLatestChangesOnly = False
                    End If
                End If
                ' Example: a start of 0 sends start=0 and end=100, and the next page sends
                ' start=100 and end=200.
                strURL = AppendQueryStringParameterToURL(strURL, "start", startCount.ToString)
                strURL = AppendQueryStringParameterToURL(strURL, "end", (startCount + 100).ToString)
                Dim capData As WC_CapWiz_JSON = WC_JSONUtilities.GetObject(WC_WebUtilities.GetHTMLFromURLWithExceptions(strURL, False, "Mozilla/4.0"), True).ToObject(Of WC_CapWiz_JSON)
                _returnValue = ProcessInboundCapWizData(capData, Not GetLatestChangesOnly, FirstPass)
                ' The moreData flag of the reply alone ends the loop; an empty page with moreData
                ' set would still fetch the next page.
                _moreData = capData.moreData

                startCount = startCount + 100
                strReturnString = ""
                capData = Nothing

                If _moreData = True Then
                    ' Waits one second between pages; there is no wait after the last page.
                    Threading.Thread.Sleep(1000)
                End If

            Catch ex As Exception
                _returnValue = False
                _moreData = False
                ' The flags are reset before the exception is raised again, which ends the loop
                ' and passes the error to the caller.
                Throw
            End Try
        End While


        Return _returnValue
    End Function

    ''' <summary>
    ''' Fetches the client's action events in one request and saves each as an action row with
    ''' ProfileID 0 and empty delivery fields; the remote user id is stored in capwiz_id. The
    ''' session check sits outside the Try, so an authentication failure raises to the caller, while
    ''' failures in fetching, mapping or saving give False.
    ''' </summary>
    Public Function PopulateCapWizActionData() As Boolean
        Dim _returnValue As Boolean = True
        If SessionID = "" Or DateDiff(DateInterval.Hour, mdte_LastSessionRefresh, Date.Now) >= 1 Then
            InitializeCapWizSession()
        End If
        Try
            Dim lstActions As New List(Of WC_CapWiz_Action)
            Dim capActionObject As WC_CapWiz_JSON = BelreNo.WC_JSONUtilities.GetObject(BelreNo.WC_WebUtilities.GetHTMLFromURLWithExceptions(AppendQueryStringParameterToURL(AppendQueryStringParameterToURL("https://connect.capwiz.com/api/activity/v1/client/" & Me.ClientID & "/events", "sessionId", Me.SessionID), "force200Response", "0"), False, "Mozilla/4.0"), True).ToObject(Of WC_CapWiz_JSON)
            For Each capEvent In capActionObject.events
                Dim capAction As New WC_CapWiz_Action
                capAction.alert_id = capEvent.alertId
                capAction.alert = capEvent.alertTitle
                ' The alert title is written to both alert and subject.
                capAction.subject = capEvent.alertTitle
                capAction.action_date = capEvent.dtAction
                capAction.message_id = capEvent.messageId
                capAction.recipient_full = capEvent.recipient
                capAction.ProfileID = 0
                capAction.delivery_status = String.Empty
                capAction.actual_delivery_method = String.Empty
                capAction.capwiz_id = capEvent.userId
                capAction.delivery_status = String.Empty
                lstActions.Add(capAction)
            Next
            Dim capActionMan As New WC_CapWiz_ActionManager
            ' All events are saved in one call after mapping, so an error while mapping any event
            ' means none are saved.
            capActionMan.Save(lstActions)

        Catch ex As Exception
            _returnValue = False
        End Try
        Return _returnValue
    End Function
#End Region
End Class
