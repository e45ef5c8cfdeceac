' Keeps local profiles, events and registrations in step with the CVENT SOAP API. It sends
' individual profiles out as CVENT contacts. It brings upcoming CVENT events in as local events
' with one price item. It brings registrations and their guests in as sign-ups, attendees,
' invoices and payments. Each method that calls the service first runs LoginIfNecessary, which
' loads CVENT settings from the config store, logs in, puts the session header on the shared
' client and resolves the custom field that carries an organisation profile id. External system
' map rows link local ids to CVENT ids, and each import reads them to choose between insert and
' update.
Imports WelviNo
Imports System.DirectoryServices
Imports System.Xml.Linq
Imports System.Text

''' <summary>
''' One instance holds one CVENT client and one set of local data managers. All the managers share
''' the connection string worked out in the constructor. The session fields below let repeated calls
''' on the same instance reuse one login until it is treated as expired.
''' </summary>
Public Class WC_CVentManager
    Inherits WC_DataManagerBase
    ''' <summary>
    ''' The two endpoints are chosen between by APIURL according to the sandbox flag. Account
    ''' number, username and password start empty and are filled from the config store by
    ''' LoginIfNecessary before the first login.
    ''' </summary>
    Private mstr_APIUrl As String = "https://api.cvent.com/soap/V200611.ASMX", mstr_APIURLSandbox As String = "https://sandbox-api.cvent.com/soap/V200611.ASMX", mstr_AccountNumber As String = "", mstr_Username As String = "", mstr_Password As String = ""
    ''' <summary>
    ''' RevenueItemNum, EventItemName, DefaultCountryCode, ContactTypeCode and CVentAdminEmail are
    ''' loaded by LoginIfNecessary and then checked there. If any is missing or invalid, that method
    ''' throws, and every sync method stops before it does any work.
    ''' </summary>
    Private mint_RevenueItemNum As Integer = 0, mint_PaymentTypeID As Integer = 0, mstr_EventItemName As String = "", mstr_DefaultCountryCode As String = "", mstr_ContactTypeCode As String = "", mstr_CVentAdminEmail As String = "", mobj_CVENTGlobalInfo As New ws_CVENT.DescribeGlobalResult
    ''' <summary>
    ''' The first field holds the configured custom field name. LoginIfNecessary compares it with
    ''' each custom field's Name, not its Id. The GUID field gets the matching field's Id, which
    ''' export writes on contacts and registration import compares against.
    ''' </summary>
    Private mstr_CompanySourceIDCustomFieldID As String = "", mstr_CompanySourceIDGUID As String = ""
    ''' <summary>
    ''' CVentServerURL is set from the ServerURL returned by a successful login.
    ''' </summary>
    Private mstr_SessionHeaderValue As String = "", mstr_CVentServerURL As String = ""
    Private mobj_CVENTClient As New WC_CVENTClient
    ''' <summary>
    ''' Header, created flag and expiry together make up the cached login. SessionIsActive reads the
    ''' flag and the expiry. Only a successful login in LoginIfNecessary sets them, so a failed
    ''' login leaves them unchanged and the next call tries again.
    ''' </summary>
    Private mobj_SessionHeader As New ws_CVENT.CventSessionHeader, mbol_SessionCreated As Boolean = False, mdte_SessionExprires As Date
    ''' <summary>
    ''' Starts True, so the constructor points the client at the sandbox endpoint. The real value
    ''' comes from config at login, and the client URL is reset right after.
    ''' </summary>
    Private mbol_SandboxMode As Boolean = True
    ''' <summary>
    ''' These managers are created with the instance. The constructor gives each of them a copy of
    ''' this class's connection string.
    ''' </summary>
    Private mobj_ExternalSystemManager As New WC_ExternalSystemMapManager, mobj_EventManager As New WC_EventManager, mobj_EventSignUpManager As New WC_EventSignUpManager, mobj_EventAttendeeManager As New WC_EventAttendeeManager
    Private mobj_EventItemManager As New WC_EventPriceManager, mobj_ProfileManager As New WC_ProfileManager
    ReadOnly Property SandboxMode As Boolean
        Get
            Return mbol_SandboxMode
        End Get
    End Property
    ReadOnly Property APIURL As String
        Get
            ' Read on every access, so changing mbol_SandboxMode changes the result at once. The
            ' client only picks up the new endpoint when its Url is assigned again.
            If SandboxMode Then
                Return mstr_APIURLSandbox
            Else
                Return mstr_APIUrl
            End If
        End Get
    End Property
    Property AccountNumber As String
        Get
            Return mstr_AccountNumber
        End Get
        Set(value As String)
            mstr_AccountNumber = value
        End Set
    End Property
    Property Username As String
        Get
            Return mstr_Username
        End Get
        Set(value As String)
            mstr_Username = value
        End Set
    End Property
    Property Password As String
        Get
            Return mstr_Password
        End Get
        Set(value As String)
            mstr_Password = value
        End Set
    End Property
    Property RevenueItemNum As Integer
        Get
            Return mint_RevenueItemNum
        End Get
        Set(value As Integer)
            mint_RevenueItemNum = value
        End Set
    End Property
    Property PaymentTypeID As Integer
        Get
            Return mint_PaymentTypeID
        End Get
        Set(value As Integer)
            mint_PaymentTypeID = value
        End Set
    End Property
    Property EventItemName As String
        Get
            Return mstr_EventItemName
        End Get
        Set(value As String)
            mstr_EventItemName = value
        End Set
    End Property
    Property DefaultCountryCode As String
        Get
            Return mstr_DefaultCountryCode
        End Get
        Set(value As String)
            mstr_DefaultCountryCode = value
        End Set
    End Property
    Property ContactTypeCode As String
        Get
            Return mstr_ContactTypeCode
        End Get
        Set(value As String)
            mstr_ContactTypeCode = value
        End Set
    End Property
    Property CVentAdminEmail As String
        Get
            Return mstr_CVentAdminEmail
        End Get
        Set(value As String)
            mstr_CVentAdminEmail = value
        End Set
    End Property
    Property CVENTGlobalInfo As ws_CVENT.DescribeGlobalResult
        Get
            Return mobj_CVENTGlobalInfo
        End Get
        Set(value As ws_CVENT.DescribeGlobalResult)
            mobj_CVENTGlobalInfo = value
        End Set
    End Property
    Property CompanySourceIDCustomFieldID As String
        Get
            Return mstr_CompanySourceIDCustomFieldID
        End Get
        Set(value As String)
            mstr_CompanySourceIDCustomFieldID = value
        End Set
    End Property
    Property CompanySourceIDGUID As String
        Get
            Return mstr_CompanySourceIDGUID
        End Get
        Set(value As String)
            mstr_CompanySourceIDGUID = value
        End Set
    End Property
    ReadOnly Property SessionHeaderValue As String
        Get
            Return mstr_SessionHeaderValue
        End Get
    End Property
    ReadOnly Property SessionIsActive As Boolean
        Get
            ' A session counts as active only if a login has succeeded and the current time is
            ' before the stored expiry. Example: a login at 10:00 sets the expiry to 10:58, so a
            ' call at 10:57 reuses the session and a call at 10:58 or later logs in again.
            If mbol_SessionCreated And DateTime.Now < mdte_SessionExprires Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property
    ''' <summary>
    ''' The shared client carries the session header after login, so callers that use it directly
    ''' must call LoginIfNecessary first.
    ''' </summary>
    ReadOnly Property CVENTClient As WC_CVENTClient
        Get
            Return mobj_CVENTClient
        End Get
    End Property
    Property CVentServerURL As String
        Get
            Return mstr_CVentServerURL
        End Get
        Set(value As String)
            mstr_CVentServerURL = value
        End Set
    End Property
    Public Sub New()
        ' Uses the default sandbox flag because config has not been read yet. LoginIfNecessary
        ' sets the Url again after loading the real flag.
        mobj_CVENTClient.Url = APIURL
        ' Sign-ups created or updated by the registration import go through this manager, so they
        ' are saved without sign-up notifications.
        mobj_EventSignUpManager.DoNotSendSignUpNotification = True
        ' The inferred connection string is copied into each manager as a string. If
        ' ConnectionString is changed on this instance later, the managers keep the value copied
        ' here.
        Me.ConnectionString = Me.GetInferredConnectionString
        mobj_ExternalSystemManager.ConnectionString = Me.ConnectionString
        mobj_EventManager.ConnectionString = Me.ConnectionString
        mobj_EventSignUpManager.ConnectionString = Me.ConnectionString
        mobj_EventAttendeeManager.ConnectionString = Me.ConnectionString
        mobj_EventItemManager.ConnectionString = Me.ConnectionString
        mobj_ProfileManager.ConnectionString = Me.ConnectionString
    End Sub
    ''' <summary>
    ''' Reloads settings and logs in only when SessionIsActive is false. The validation block after
    ''' it runs on every call, so a bad setting fails each sync even while a session is still live.
    ''' Checks run in a fixed order and only the first failure is reported.
    ''' </summary>
    Public Sub LoginIfNecessary()
        Try
            If Not Me.SessionIsActive Then
                Dim objConfigSettingManager As New WC_ConfigSettingManager
                objConfigSettingManager.ConnectionString = Me.ConnectionString
                ' Every setting is read from the CVENT settings group of the config store, using
                ' the same connection string as the managers.
                Me.AccountNumber = objConfigSettingManager.GetConfigSettingValue(WC_ConfigSetting.SettingGroupEnum.CVENT, WC_ConfigSetting.CVENTSettings.CVENT_AccountNumber).ToString
                Me.Username = objConfigSettingManager.GetConfigSettingValue(WC_ConfigSetting.SettingGroupEnum.CVENT, WC_ConfigSetting.CVENTSettings.CVENT_Username).ToString
                Me.Password = objConfigSettingManager.GetConfigSettingValue(WC_ConfigSetting.SettingGroupEnum.CVENT, WC_ConfigSetting.CVENTSettings.CVENT_Password).ToString
                ' No ToString here, so the value is converted to Integer implicitly. A non-numeric
                ' stored value raises a cast exception that leaves this method through the rethrow
                ' below.
                Me.RevenueItemNum = objConfigSettingManager.GetConfigSettingValue(WC_ConfigSetting.SettingGroupEnum.CVENT, WC_ConfigSetting.CVENTSettings.CVENT_RevenueItemNum)
                Me.EventItemName = objConfigSettingManager.GetConfigSettingValue(WC_ConfigSetting.SettingGroupEnum.CVENT, WC_ConfigSetting.CVENTSettings.CVENT_EventItemName).ToString
                Me.DefaultCountryCode = objConfigSettingManager.GetConfigSettingValue(WC_ConfigSetting.SettingGroupEnum.CVENT, WC_ConfigSetting.CVENTSettings.CVENT_DefaultCountryCode).ToString
                Me.ContactTypeCode = objConfigSettingManager.GetConfigSettingValue(WC_ConfigSetting.SettingGroupEnum.CVENT, WC_ConfigSetting.CVENTSettings.CVENT_ContactTypeCode).ToString
                Me.CVentAdminEmail = objConfigSettingManager.GetConfigSettingValue(WC_ConfigSetting.SettingGroupEnum.CVENT, WC_ConfigSetting.CVENTSettings.CVENT_CVentAdminEmail).ToString
                Me.CompanySourceIDCustomFieldID = objConfigSettingManager.GetConfigSettingValue(WC_ConfigSetting.SettingGroupEnum.CVENT, WC_ConfigSetting.CVENTSettings.CVENT_CompanySourceIDCustomFieldID).ToString
                Me.PaymentTypeID = objConfigSettingManager.GetConfigSettingValue(WC_ConfigSetting.SettingGroupEnum.CVENT, WC_ConfigSetting.CVENTSettings.CVENT_PaymentTypeID)
                ' Read before the Url assignment on the next line, so the login call goes to the
                ' endpoint that matches this config value.
                Me.mbol_SandboxMode = objConfigSettingManager.GetConfigSettingValue(WC_ConfigSetting.SettingGroupEnum.CVENT, WC_ConfigSetting.CVENTSettings.CVENT_SandBoxMode)
                Me.mobj_CVENTClient.Url = Me.APIURL

                ' Uses the credentials just loaded. The result says whether login succeeded and
                ' carries the session header and the server URL.
                Dim objLoginResult As ws_CVENT.LoginResult = Me.mobj_CVENTClient.Login(Me.AccountNumber, Me.Username, Me.Password)
                If objLoginResult.LoginSuccess Then
                    ' Putting the returned header on the client makes every later call on
                    ' mobj_CVENTClient carry this session.
                    Me.mobj_SessionHeader.CventSessionValue = objLoginResult.CventSessionHeader
                    Me.mobj_CVENTClient.CventSessionHeaderValue = Me.mobj_SessionHeader
                    ' The session is treated as expiring 58 minutes after login, counted from
                    ' local time. SessionIsActive compares against this value.
                    Me.mdte_SessionExprires = DateTime.Now.AddMinutes(58)
                    Me.mbol_SessionCreated = True
                    Me.CVentServerURL = objLoginResult.ServerURL
                    ' A one-element array is passed, with its single entry left at the enum's
                    ' default value. Only the first describe result's custom fields are scanned.
                    Dim eventObjectType(0) As ws_CVENT.CvObjectType
                    Dim describeObjectsResults() As ws_CVENT.DescribeCvObjectResult = Me.mobj_CVENTClient.DescribeCvObject(eventObjectType)
                    If describeObjectsResults IsNot Nothing Then
                        Dim describeEventObjectResult As ws_CVENT.DescribeCvObjectResult = describeObjectsResults(0)
                        If describeEventObjectResult.CustomField IsNot Nothing Then
                            For Each customField In describeEventObjectResult.CustomField
                                ' Both sides are lowercased and trimmed, so a configured value of
                                ' " Company ID " matches a field named "company id". The first
                                ' match wins, and the loop stops there.
                                If customField.Name.ToLower.Trim = Me.CompanySourceIDCustomFieldID.ToLower.Trim Then
                                    ' If no field matches, CompanySourceIDGUID keeps whatever it
                                    ' held before, which is empty on a new instance. Export and
                                    ' import then work against that value.
                                    Me.CompanySourceIDGUID = customField.Id
                                    Exit For
                                End If
                            Next
                        End If
                    End If
                Else
                    ' The session flags are not set on this path, so the next call tries a full
                    ' login again. The service's error message is appended to the exception text.
                    Throw New Exception("CVENT Login failed.  " + objLoginResult.ErrorMessage)
                End If
            End If

            ' A revenue item number of zero or less counts as missing, because the default is 0
            ' and config supplied nothing usable.
            If Me.RevenueItemNum <= 0 Then
                Throw New Exception("CVENT RevenueItemNum setting was not found.")
            ElseIf Me.EventItemName.Trim = "" Then
                Throw New Exception("CVENT EventItemName setting was not found.")
            ElseIf Me.DefaultCountryCode.Trim = "" Then
                Throw New Exception("CVENT DefaultCountryCode setting was not found.")
            ElseIf Me.ContactTypeCode.Trim = "" Then
                Throw New Exception("CVENT ContactTypeCode setting was not found.")
            ElseIf Me.CompanySourceIDCustomFieldID.Trim = "" Then
                Throw New Exception("CVENT CompanySourceIDCustomFieldID setting was not found.")
            ElseIf Not WC_EmailUtilities.IsValidEmailOrSemicolonSeperatedListOfEmails(Me.CVentAdminEmail) Then
                Throw New Exception("CVENT Admin Email setting was not valid.")
            End If
        Catch ex As Exception
            ' Every failure is passed on. Each public sync method catches it and adds its message
            ' to the returned result instead of letting it escape.
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Creates or updates a CVENT contact for each individual profile that has a valid e-mail and
    ''' needs syncing. It records the link in an external system map. An error on one profile is
    ''' added to the result message and the loop continues. Login or setup failures, and anything
    ''' thrown outside the per-profile try, end the run with Value False.
    ''' </summary>
    Public Function ExportProfilesToCVENT(Optional ForceUpdate As Boolean = False) As WC_BooleanWithMessage
        Dim objResult As New WC_BooleanWithMessage
        Try
            Me.LoginIfNecessary()
            ' Minimal mapping scope: only the profile fields this export reads need to be loaded.
            mobj_ProfileManager.DataListMappingFieldListScope() = WC_DataManagerBase.DataListObjectMappingFieldListScope.Minimal
            ' Each profile comes with its primary related profile. The MC_ fields used below, such
            ' as MC_ReportName, MC_ProfileID and MC_DateChanged, describe that related profile.
            Dim lstProfiles As List(Of WC_Profile) = mobj_ProfileManager.GetAllProfilesAndTheirPrimaryRelatedProfiles()
            Dim lstContactsToAdd As New List(Of ws_CVENT.Contact)
            Dim strDefaultCountryCode As String = Me.DefaultCountryCode
            Try
                objResult.Value = True
                Dim intExportCount As Integer = 0
                Dim intUpdateCount As Integer = 0
                ' Organisation profiles (OrgInd true) are skipped. Only individuals become
                ' contacts, and their organisation is carried through Company and the custom
                ' field.
                For Each objProfile In lstProfiles.FindAll(Function(x) Not x.OrgInd)
                    ' Long runs can outlast the 58-minute session, so it is checked on each
                    ' profile and renewed when it expires.
                    If Not Me.SessionIsActive Then
                        Me.LoginIfNecessary()
                    End If
                    If WC_EmailUtilities.IsValidEmail(objProfile.Email) Then
                        Dim objWCMapExisting As WC_ExternalSystemMap
                        Dim objExternalSystemMapManager As New WC_ExternalSystemMapManager
                        objWCMapExisting = objExternalSystemMapManager.GetWCSystemMapFromWCID(objProfile.ProfileId, WC_ExternalSystemMap.WCIDTypeEnum.Profile, WC_ExternalSystemMap.ExternalIDTypeEnum.CVentContact)
                        ' Exports when forced, or when no map exists yet, or when an existing map
                        ' with a positive ID was last stamped before the profile's own change time
                        ' or the related profile's change time. Example: a map stamped on day 5
                        ' with the related profile changed on day 7 is exported again. A map
                        ' object with ID zero or less is skipped unless ForceUpdate is set.
                        If ForceUpdate Or (objWCMapExisting IsNot Nothing AndAlso objWCMapExisting.ID > 0 AndAlso (objWCMapExisting.DateChanged < objProfile.DateChanged Or
                            objWCMapExisting.DateChanged < objProfile.MC_DateChanged)) Or (objWCMapExisting Is Nothing) Then
                            WC_JobSchedulerManager.LogSchedulerAction("Exporting Profile " + objProfile.ReportName + "(" + objProfile.ProfileId.ToString + ")", WC_JobSchedulerManager.WC_JobScheduler_LogType.Info)

                            ' Starts from a contact whose string fields are all empty, so the
                            ' fields not set below go to the service as empty strings rather than
                            ' null.
                            Dim objContactAdd As ws_CVENT.Contact = GetEmptyCVentContact()
                            ' SourceId is set to the local profile id. The registration import
                            ' reads a numeric SourceId back as the attendee's profile id, so this
                            ' link must stay numeric.
                            Try
                                'set fields
                                objContactAdd.SourceId = objProfile.ProfileId
                                objContactAdd.FirstName = objProfile.FirstName
                                objContactAdd.LastName = objProfile.LastName
                                objContactAdd.EmailAddress = objProfile.Email
                                objContactAdd.HomePhone = objProfile.HomePhone
                                objContactAdd.WorkPhone = objProfile.WorkPhone
                                objContactAdd.MobilePhone = objProfile.CellPhone
                                objContactAdd.HomeAddress1 = objProfile.Address1
                                objContactAdd.HomeAddress2 = objProfile.Address2
                                objContactAdd.HomeCity = objProfile.City
                                objContactAdd.HomeState = objProfile.State
                                objContactAdd.HomePostalCode = objProfile.Zip
                                ' OptedInSpecified must be set along with OptedIn. Without it the
                                ' serializer leaves the OptedIn value out of the request.
                                objContactAdd.OptedIn = True
                                objContactAdd.OptedInSpecified = True
                                objContactAdd.Title = objProfile.Title
                                objContactAdd.Company = objProfile.MC_ReportName
                                ' When the profile has a related profile, its id goes into the
                                ' custom field resolved at login. The registration import reads
                                ' that field back by FieldId to find the organisation for a new
                                ' sign-up.
                                If objProfile.MC_ProfileID > 0 Then
                                    Dim lstCustomFieldDetails(0) As ws_CVENT.CustomFieldDetail
                                    lstCustomFieldDetails(0) = New ws_CVENT.CustomFieldDetail
                                    lstCustomFieldDetails(0).FieldId = Me.CompanySourceIDGUID
                                    lstCustomFieldDetails(0).FieldName = Me.CompanySourceIDCustomFieldID
                                    lstCustomFieldDetails(0).FieldValue = objProfile.MC_ProfileID.ToString
                                    objContactAdd.CustomFieldDetail = lstCustomFieldDetails
                                End If
                                ' The list is reused across profiles and cleared first, so each
                                ' upsert call sends exactly one contact.
                                lstContactsToAdd.Clear()
                                lstContactsToAdd.Add(objContactAdd)
                                Dim arrContactsToAdd() As ws_CVENT.Contact = lstContactsToAdd.ToArray

                                Dim objReturnResults() As ws_CVENT.UpsertContactResult = Me.CVENTClient.UpsertContact(arrContactsToAdd)
                                If objReturnResults IsNot Nothing AndAlso objReturnResults.Length > 0 Then
                                    ' A non-empty Id means CVENT accepted the contact. Only then
                                    ' is the map written, so a rejected contact gets no map and is
                                    ' tried again on the next run.
                                    If objReturnResults(0).Id <> "" Then
                                        'insert or update map
                                        If objWCMapExisting IsNot Nothing AndAlso objWCMapExisting.ID > 0 Then
                                            objWCMapExisting.DateChanged = DateTime.Now
                                            WC_JobSchedulerManager.LogSchedulerAction("Attempting to Update Map for Profile " + objProfile.ReportName + "(" + objProfile.ProfileId.ToString + ")", WC_JobSchedulerManager.WC_JobScheduler_LogType.Info)
                                            objExternalSystemMapManager.Update(objWCMapExisting)
                                            intUpdateCount += 1
                                        Else
                                            objWCMapExisting = New WC_ExternalSystemMap
                                            objWCMapExisting.DateCreated = DateTime.Now
                                            objWCMapExisting.DateChanged = DateTime.Now
                                            objWCMapExisting.ExternalIDType = WC_ExternalSystemMap.ExternalIDTypeEnum.CVentContact
                                            ' The CVENT contact id from the upsert result is
                                            ' stored so that this profile can be recognised later.
                                            objWCMapExisting.ExternalID = objReturnResults(0).Id
                                            objWCMapExisting.WCIDType = WC_ExternalSystemMap.WCIDTypeEnum.Profile
                                            objWCMapExisting.WCID = objProfile.ProfileId
                                            WC_JobSchedulerManager.LogSchedulerAction("Attempting to Insert Map for Profile " + objProfile.ReportName + "(" + objProfile.ProfileId.ToString + ")", WC_JobSchedulerManager.WC_JobScheduler_LogType.Info)
                                            objExternalSystemMapManager.Insert(objWCMapExisting)
                                            intExportCount += 1
                                        End If
                                    End If

                                    ' Only the first error in the result is examined. The error is
                                    ' logged even when the Id above was non-empty and the map was
                                    ' already written.
                                    If objReturnResults(0).Errors IsNot Nothing AndAlso objReturnResults(0).Errors.Length > 0 Then
                                        'if there was an error, send an email
                                        Dim objError As ws_CVENT.Error = objReturnResults(0).Errors(0)
                                        Dim strError As String = objError.Description + " - " + objError.Code
                                        ' For this code the message also names the custom field id
                                        ' and name that were sent, which helps when the configured
                                        ' field does not match.
                                        If objError.Code = "CV40111" Then
                                            If objContactAdd.CustomFieldDetail IsNot Nothing Then
                                                strError = strError + " - Custom Field ID = " + objContactAdd.CustomFieldDetail(0).FieldId + " - Custom Field Name = " + objContactAdd.CustomFieldDetail(0).FieldName
                                            End If
                                        ElseIf objError.Code = "CV30100" Then
                                            ' These throws are caught by the per-profile catch
                                            ' below. The limit message is added to the result, and
                                            ' the loop goes on with the next profile.
                                            Throw New Exception("cvent API call limit reached.")
                                        ElseIf objError.Code = "CV30101" Then
                                            Throw New Exception("cvent create contact limit exceeded.")
                                        ElseIf objError.Code = "CV30102" Then
                                            Throw New Exception("cvent update contact limit exceeded.")
                                        End If
                                        WC_JobSchedulerManager.LogSchedulerAction("cvent response contained errors for Profile " + objProfile.ReportName + "(" + objProfile.ProfileId.ToString + "): " + strError, WC_JobSchedulerManager.WC_JobScheduler_LogType.Info)
                                    End If

                                    If objReturnResults(0).Errors Is Nothing AndAlso objReturnResults(0).Id <> "" Then
                                        WC_JobSchedulerManager.LogSchedulerAction("Cvent has stopped responding to contact uploads." + intExportCount.ToString + " contacts were exported, " + intUpdateCount.ToString + " contacts were updated.", WC_JobSchedulerManager.WC_JobScheduler_LogType.Info)
                                    End If
                                End If
                            Catch ex As Exception
                                ' A failure on one profile sets Value False and adds a line to the
                                ' message but does not stop the export.
                                objResult.Value = False
                                objResult.Message = objResult.Message + vbCrLf + ex.Message
                            End Try
                        End If
                    End If
                Next
            Catch ex As Exception
                ' Anything thrown in the loop outside the per-profile try, such as a failed
                ' re-login or map lookup, is wrapped with this prefix. The outer catch records it.
                Throw New Exception("Error trying to pre-process the Profiles to send to CVENT.  " + ex.Message)
            End Try
        Catch ex As Exception
            objResult.Value = False
            objResult.Message = objResult.Message + vbCrLf + ex.Message
        End Try
        Return objResult
    End Function
    ''' <summary>
    ''' Searches CVENT for events that start today or later and pulls each one in. An event with no
    ''' event map gets a new local event, one price item and a map. A mapped event is reloaded and
    ''' has its name, location and any changed dates updated. An error on one event is added to the
    ''' result message and the loop continues.
    ''' </summary>
    Public Function ImportUpcomingEventsFromCVENT() As WC_BooleanWithMessage
        Dim objResult As New WC_BooleanWithMessage
        objResult.Value = True
        WC_JobSchedulerManager.LogSchedulerAction("****Importing Upcoming Events From CVENT****", WC_JobSchedulerManager.WC_JobScheduler_LogType.Info)
        Try
            Me.LoginIfNecessary()
            Dim objSearchEventsForUpcomingCriteria As New ws_CVENT.CvSearch
            ' A single filter: the event start date must be on or after today's date, with the
            ' time at midnight.
            objSearchEventsForUpcomingCriteria.Filter = {New ws_CVENT.Filter}
            objSearchEventsForUpcomingCriteria.Filter(0).Field = "EventStartDate"
            objSearchEventsForUpcomingCriteria.Filter(0).Value = Date.Today
            objSearchEventsForUpcomingCriteria.Filter(0).Operator = ws_CVENT.CvSearchOperatorType.GreaterthanorEqualto
            Dim arrEventsForUpcoming() As String = mobj_CVENTClient.Search(ws_CVENT.CvObjectType.Event, objSearchEventsForUpcomingCriteria)
            If arrEventsForUpcoming IsNot Nothing Then
                For Each strEventId As String In arrEventsForUpcoming
                    Try
                        ' Each id is fetched in its own Retrieve call, which wraps the single id
                        ' in the array form Retrieve expects.
                        Dim arrEventObjects() As ws_CVENT.CvObject = mobj_CVENTClient.Retrieve(ws_CVENT.CvObjectType.Event, WC_ListHelper.ConvertStringToListOfString(strEventId).ToArray)
                        If arrEventObjects IsNot Nothing Then
                            For Each objEvent As ws_CVENT.Event In arrEventObjects
                                Dim objWCEvent As New WC_Event
                                objWCEvent.EventName = objEvent.EventTitle
                                ' The CVENT date is moved forward 12 hours. Example: a start value
                                ' at midnight becomes noon of the same day, and the update branch
                                ' later compares only the .Date part of it.
                                objWCEvent.EventDate = objEvent.EventStartDate + TimeSpan.FromHours(12)
                                objWCEvent.EventEndDate = objEvent.EventEndDate + TimeSpan.FromHours(12)
                                objWCEvent.Location = objEvent.Location
                                objWCEvent.Version = 3
                                objWCEvent.StartDateTimeUtc = New DateTime(1900, 1, 1)
                                objWCEvent.EndDateTimeUtc = New DateTime(1900, 1, 1)
                                ' The map lookup by CVENT event id decides the branch. Without it,
                                ' every run would insert a duplicate event.
                                If Not mobj_ExternalSystemManager.HasExternalSystemMapFromExternalID(objEvent.Id, WC_ExternalSystemMap.WCIDTypeEnum.Event, WC_ExternalSystemMap.ExternalIDTypeEnum.CVentEvent) Then
                                    WC_JobSchedulerManager.LogSchedulerAction("Importing " + objWCEvent.EventName + " (" + objEvent.Id.ToString + ")", WC_JobSchedulerManager.WC_JobScheduler_LogType.Info)
                                    ' The event is inserted first because the price row and the
                                    ' map both take objWCEvent.EventId after this call.
                                    mobj_EventManager.Insert(objWCEvent)
                                    Dim objWCEventPrice As New WC_EventPrice
                                    objWCEventPrice.Descr = Me.EventItemName
                                    objWCEventPrice.ItemNum = Me.RevenueItemNum
                                    objWCEventPrice.EventID = objWCEvent.EventId
                                    ' The single price item counts one attendee, and the
                                    ' registration import later takes this first item's
                                    ' EventPriceID for new sign-ups.
                                    objWCEventPrice.AttendeesForItem = 1
                                    mobj_EventItemManager.Insert(objWCEventPrice)
                                    Dim objWCMap As New WC_ExternalSystemMap
                                    objWCMap.WCIDType = WC_ExternalSystemMap.WCIDTypeEnum.Event
                                    objWCMap.ExternalIDType = WC_ExternalSystemMap.ExternalIDTypeEnum.CVentEvent
                                    objWCMap.WCID = objWCEvent.EventId
                                    objWCMap.ExternalID = objEvent.Id
                                    mobj_ExternalSystemManager.Insert(objWCMap)
                                Else
                                    WC_JobSchedulerManager.LogSchedulerAction("Updating " + objWCEvent.EventName + " (" + objEvent.Id.ToString + ")", WC_JobSchedulerManager.WC_JobScheduler_LogType.Info)
                                    ' The update branch throws away the object built above and
                                    ' reloads the stored event, so only name, location and changed
                                    ' dates are written back.
                                    Dim intEventID As Integer = mobj_ExternalSystemManager.GetExternalSystemMapFromExternalID(objEvent.Id, WC_ExternalSystemMap.WCIDTypeEnum.Event, WC_ExternalSystemMap.ExternalIDTypeEnum.CVentEvent).WCID
                                    objWCEvent = mobj_EventManager.GetEvent(intEventID)
                                    objWCEvent.EventName = objEvent.EventTitle
                                    objWCEvent.Location = objEvent.Location
                                    ' Example: a stored event dated noon on day 10 with a CVENT
                                    ' start of day 10 is left alone. A CVENT start of day 11 moves
                                    ' it to day 11 at noon and resets its UTC start.
                                    If objWCEvent.EventDate.Date <> objEvent.EventStartDate Then
                                        objWCEvent.EventDate = objEvent.EventStartDate + TimeSpan.FromHours(12)
                                        objWCEvent.StartDateTimeUtc = New DateTime(1900, 1, 1)
                                    End If
                                    If objWCEvent.EventEndDate.Date <> objEvent.EventEndDate Then
                                        objWCEvent.EventEndDate = objEvent.EventEndDate + TimeSpan.FromHours(12)
                                        objWCEvent.EndDateTimeUtc = New DateTime(1900, 1, 1)
                                    End If
                                    mobj_EventManager.Update(objWCEvent)
                                End If
                            Next
                        End If
                    Catch ex As Exception
                        ' One bad event only marks the result False and adds its message. The
                        ' other events are still processed.
                        objResult.Value = False
                        objResult.Message = objResult.Message + vbCrLf + ex.Message
                    End Try
                Next
            End If
        Catch ex As Exception
            objResult.Value = False
            objResult.Message = objResult.Message + vbCrLf + ex.Message
        End Try
        WC_JobSchedulerManager.LogSchedulerAction("****Finished Importing Upcoming Events From CVENT****", WC_JobSchedulerManager.WC_JobScheduler_LogType.Info)
        Return objResult
    End Function
    ''' <summary>
    ''' For each CVENT event that has a local map and ends more than two days from today, fetches
    ''' its registrations one at a time. It matches each to an existing sign-up by map, or else by
    ''' name and e-mail. It updates matches, guests included, and creates new sign-ups with
    ''' attendees, invoice or payment, and maps. Sign-ups and attendees left without a profile id
    ''' are collected and e-mailed as one report after the loop.
    ''' </summary>
    Public Function ImportRegistrationsFromCVENT() As WC_BooleanWithMessage
        Dim objResult As New WC_BooleanWithMessage
        WC_JobSchedulerManager.LogSchedulerAction("****Importing Registrations From CVENT****", WC_JobSchedulerManager.WC_JobScheduler_LogType.Info)
        Try
            Me.LoginIfNecessary()
            ' Only events already brought in by ImportUpcomingEventsFromCVENT have maps. A
            ' registration for an unmapped event is never reached from here.
            Dim lstExternalSystemMapsForEvents As List(Of WC_ExternalSystemMap) = mobj_ExternalSystemManager.GetAllExternalSystemMapsForWCIDTypeAndExternalIDType(WC_ExternalSystemMap.WCIDTypeEnum.Event, WC_ExternalSystemMap.ExternalIDTypeEnum.CVentEvent)
            Dim lstRegistrationImportExceptions As New List(Of Dictionary(Of String, Object))

            For Each objExternalSystemMap As WC_ExternalSystemMap In lstExternalSystemMapsForEvents
                Dim objSearchRegistrationsForEventCriteria As New ws_CVENT.CvSearch
                objSearchRegistrationsForEventCriteria.Filter = {New ws_CVENT.Filter}
                objSearchRegistrationsForEventCriteria.Filter(0).Field = "Id"
                objSearchRegistrationsForEventCriteria.Filter(0).Value = objExternalSystemMap.ExternalID
                objSearchRegistrationsForEventCriteria.Filter(0).Operator = ws_CVENT.CvSearchOperatorType.Equals
                ' Searching by Id checks that the mapped event still exists in CVENT before its
                ' details are retrieved.
                Dim arrSearchEventResults() As String = mobj_CVENTClient.Search(ws_CVENT.CvObjectType.Event, objSearchRegistrationsForEventCriteria)
                If arrSearchEventResults IsNot Nothing AndAlso arrSearchEventResults.Length > 0 Then
                    Dim strEventID As String = arrSearchEventResults(0)
                    Dim arrEvent() As ws_CVENT.CvObject = mobj_CVENTClient.Retrieve(ws_CVENT.CvObjectType.Event, WC_ListHelper.ConvertStringToListOfString(strEventID).ToArray)
                    If arrEvent IsNot Nothing AndAlso arrEvent.Length > 0 Then
                        Dim objEvent As ws_CVENT.Event = arrEvent(0)
                        ' Example: if today is day 10, the cut-off is day 12 at midnight. An event
                        ' ending exactly then is skipped, and one ending later on day 12 or after
                        ' has its registrations synced.
                        If objEvent.EventEndDate > Date.Today.AddDays(2) Then
                            Dim objSearchCriteria As New ws_CVENT.CvSearch()
                            objSearchCriteria.Filter = {New ws_CVENT.Filter}
                            objSearchCriteria.Filter(0).Field = "EventId"
                            objSearchCriteria.Filter(0).Value = objExternalSystemMap.ExternalID
                            objSearchCriteria.Filter(0).Operator = ws_CVENT.CvSearchOperatorType.Equals
                            ' Only one filter is given, so AndSearch just returns every
                            ' registration whose EventId equals the mapped CVENT event id.
                            objSearchCriteria.SearchType = ws_CVENT.CvSearchType.AndSearch
                            Dim arrInviteeObjects() As String = mobj_CVENTClient.Search(ws_CVENT.CvObjectType.Registration, objSearchCriteria)
                            If arrInviteeObjects IsNot Nothing Then
                                For Each strInviteeIDString As String In arrInviteeObjects
                                    ' Each registration has its own try, so a failure, such as an
                                    ' unmapped event or an event with no items, skips only that
                                    ' registration and adds its message to the result.
                                    Try
                                        Dim arrInviteeObject() As ws_CVENT.CvObject = mobj_CVENTClient.Retrieve(ws_CVENT.CvObjectType.Registration, WC_ListHelper.ConvertStringToListOfString(strInviteeIDString).ToArray)
                                        If arrInviteeObject IsNot Nothing Then
                                            For Each objInvitee As ws_CVENT.Registration In arrInviteeObject
                                                'insert or update EventSignUp
                                                'see if the EventSignUp already exists
                                                Dim objWCEventSignUp As New WC_EventSignUp
                                                Dim intEventID As Integer = 0

                                                ' Checked again per registration, against the
                                                ' registration's own EventId. A missing map throws
                                                ' and is recorded by the catch below.
                                                If Not mobj_ExternalSystemManager.HasExternalSystemMapFromExternalID(objInvitee.EventId, WC_ExternalSystemMap.WCIDTypeEnum.Event, WC_ExternalSystemMap.ExternalIDTypeEnum.CVentEvent) Then
                                                    Throw New Exception("CVENT EventId " + objInvitee.EventId + " has not been synced with SyvaTix yet.  Please sync it before importing Registrations.")
                                                End If

                                                intEventID = mobj_ExternalSystemManager.GetExternalSystemMapFromExternalID(objInvitee.EventId, WC_ExternalSystemMap.WCIDTypeEnum.Event, WC_ExternalSystemMap.ExternalIDTypeEnum.CVentEvent).WCID
                                                objWCEventSignUp.EventID = intEventID
                                                ' Must be set before GetEvent so that EventItems is
                                                ' filled. Both the zero-items check and the new
                                                ' sign-up's EventPriceID read it.
                                                mobj_EventManager.IncludeEventItemsInDataMapping = True
                                                Dim objEventFromDB As WC_Event = Me.mobj_EventManager.GetEvent(intEventID)
                                                If objEventFromDB.EventItems.Count = 0 Then
                                                    Throw New Exception("Event must have 1 or more event items.")
                                                End If
                                                Dim intEventSignUpID As Integer = 0
                                                ' Matching order: first the registration map by
                                                ' CVENT registration id, then a sign-up in this
                                                ' event with the same first name, last name and
                                                ' e-mail. Zero from both means a new sign-up.
                                                If mobj_ExternalSystemManager.HasExternalSystemMapFromExternalID(strInviteeIDString, WC_ExternalSystemMap.WCIDTypeEnum.EventSignUp, WC_ExternalSystemMap.ExternalIDTypeEnum.CVentRegistration) Then
                                                    intEventSignUpID = mobj_ExternalSystemManager.GetExternalSystemMapFromExternalID(strInviteeIDString, WC_ExternalSystemMap.WCIDTypeEnum.EventSignUp, WC_ExternalSystemMap.ExternalIDTypeEnum.CVentRegistration).WCID
                                                End If
                                                If intEventSignUpID = 0 Then
                                                    intEventSignUpID = mobj_EventSignUpManager.GetEventSignUpIDInEventForNameAndEmail(intEventID,
                                                    objInvitee.FirstName, objInvitee.LastName, objInvitee.EmailAddress)
                                                End If
                                                If intEventSignUpID > 0 Then
                                                    'found it
                                                    WC_JobSchedulerManager.LogSchedulerAction("Syncing " + objInvitee.EmailAddress + " (" + objEvent.Id.ToString + ")", WC_JobSchedulerManager.WC_JobScheduler_LogType.Info)
                                                    objWCEventSignUp = mobj_EventSignUpManager.GetEventSignUp(intEventSignUpID)
                                                    WC_JobSchedulerManager.LogSchedulerAction(objInvitee.EmailAddress + " was found at EventSignUpID " + objWCEventSignUp.EventSignUpID.ToString, WC_JobSchedulerManager.WC_JobScheduler_LogType.Info)
                                                    'update
                                                    objWCEventSignUp.FName = objInvitee.FirstName
                                                    objWCEventSignUp.LName = objInvitee.LastName
                                                    objWCEventSignUp.Email = objInvitee.EmailAddress
                                                    objWCEventSignUp.OrgName = objInvitee.Company
                                                    objWCEventSignUp.Phone = objInvitee.WorkPhone
                                                    ' Quantity counts the registrant plus each guest.
                                                    ' Example: two guest entries give 3, and no guest
                                                    ' array gives 1.
                                                    objWCEventSignUp.Quantity = 1 + If(objInvitee.GuestDetail Is Nothing, 0, objInvitee.GuestDetail.Length)
                                                    ' The update branch never changes ProfileID. A
                                                    ' sign-up that still has none is added to the report
                                                    ' on every run until someone assigns it.
                                                    If objWCEventSignUp.ProfileID <= 0 Then
                                                        lstRegistrationImportExceptions.Add(Me.GetRegistrationImportExceptionDictionary(True, objEventFromDB.EventName, objEventFromDB.EventDate, objWCEventSignUp.Email, objWCEventSignUp.FName, objWCEventSignUp.LName, objWCEventSignUp.OrgName, objWCEventSignUp.Address1, objWCEventSignUp.Address2, objWCEventSignUp.City, objWCEventSignUp.State, objWCEventSignUp.Zip))
                                                    End If
                                                    ' Attendees are not saved with the sign-up here,
                                                    ' because the guest loop below updates or inserts
                                                    ' each guest on its own.
                                                    mobj_EventSignUpManager.SaveAttendees = False
                                                    mobj_EventSignUpManager.Update(objWCEventSignUp)
                                                    Try
                                                        ' Any failure while applying the CVENT payment to
                                                        ' the existing invoice is swallowed, so the guest
                                                        ' sync below still runs.
                                                        UpdateExistingWcEventInvoicePaymentForCventEventIfNecessary(objWCEventSignUp, objEvent, objInvitee)
                                                    Catch
                                                    End Try

                                                    'now update guests
                                                    If objInvitee.GuestDetail IsNot Nothing Then
                                                        For Each objGuest In objInvitee.GuestDetail
                                                            Dim objWCEventAttendee As New WC_EventAttendee
                                                            Dim intAttendeeID As Integer = 0
                                                            ' Guests are matched the same way as sign-ups: first
                                                            ' by guest map, then by name and e-mail within this
                                                            ' sign-up. A guest with no match is inserted and
                                                            ' mapped.
                                                            If mobj_ExternalSystemManager.HasExternalSystemMapFromExternalID(objGuest.GuestId, WC_ExternalSystemMap.WCIDTypeEnum.EventAttendee, WC_ExternalSystemMap.ExternalIDTypeEnum.CVentGuest) Then
                                                                intAttendeeID = mobj_ExternalSystemManager.GetExternalSystemMapFromExternalID(objGuest.GuestId, WC_ExternalSystemMap.WCIDTypeEnum.EventAttendee, WC_ExternalSystemMap.ExternalIDTypeEnum.CVentGuest).WCID
                                                            End If
                                                            If intAttendeeID = 0 Then
                                                                intAttendeeID = mobj_EventSignUpManager.GetAttendeeIDInSignUpForNameAndEmail(objWCEventSignUp.EventSignUpID,
                                                                objGuest.FirstName, objGuest.LastName, objGuest.EmailAddress)
                                                            End If
                                                            If intAttendeeID > 0 Then
                                                                objWCEventAttendee = mobj_EventAttendeeManager.GetEventAttendee(intAttendeeID)
                                                                objWCEventAttendee.FName = objGuest.FirstName
                                                                objWCEventAttendee.LName = objGuest.LastName
                                                                objWCEventAttendee.Email = objGuest.EmailAddress
                                                                objWCEventAttendee.Address1 = objGuest.Address1
                                                                objWCEventAttendee.Address2 = objGuest.Address2
                                                                objWCEventAttendee.City = objGuest.City
                                                                objWCEventAttendee.State = objGuest.State
                                                                objWCEventAttendee.Zip = objGuest.PostalCode
                                                                objWCEventAttendee.Title = objGuest.Title
                                                                objWCEventAttendee.Phone = objGuest.Phone
                                                                ' The guest's confirmation number is kept in Notes
                                                                ' on both the update and insert paths.
                                                                objWCEventAttendee.Notes = objGuest.ConfirmationNumber
                                                                If objWCEventAttendee.ProfileID <= 0 Then
                                                                    lstRegistrationImportExceptions.Add(Me.GetRegistrationImportExceptionDictionary(False, objEventFromDB.EventName, objEventFromDB.EventDate, objWCEventAttendee.Email, objWCEventAttendee.FName, objWCEventAttendee.LName, objWCEventAttendee.OrgName, objWCEventAttendee.Address1, objWCEventAttendee.Address2, objWCEventAttendee.City, objWCEventAttendee.State, objWCEventAttendee.Zip))
                                                                End If
                                                                WC_JobSchedulerManager.LogSchedulerAction("Updating EventAttendees for " + objInvitee.EmailAddress + " (" + objEvent.Id.ToString + ")'s Guests", WC_JobSchedulerManager.WC_JobScheduler_LogType.Info)
                                                                mobj_EventAttendeeManager.Update(objWCEventAttendee)
                                                            Else
                                                                'insert
                                                                objWCEventAttendee.EventSignUpID = objWCEventSignUp.EventSignUpID
                                                                objWCEventAttendee.EventID = objWCEventSignUp.EventID
                                                                objWCEventAttendee.FName = objGuest.FirstName
                                                                objWCEventAttendee.LName = objGuest.LastName
                                                                objWCEventAttendee.Email = objGuest.EmailAddress
                                                                objWCEventAttendee.Address1 = objGuest.Address1
                                                                objWCEventAttendee.Address2 = objGuest.Address2
                                                                objWCEventAttendee.City = objGuest.City
                                                                objWCEventAttendee.State = objGuest.State
                                                                objWCEventAttendee.Zip = objGuest.PostalCode
                                                                objWCEventAttendee.Title = objGuest.Title
                                                                objWCEventAttendee.Phone = objGuest.Phone
                                                                objWCEventAttendee.Notes = objGuest.ConfirmationNumber
                                                                ' GuestId is put on ObjectData so that after Insert
                                                                ' the map below can take the external id from the
                                                                ' saved attendee.
                                                                objWCEventAttendee.ObjectData = objGuest.GuestId
                                                                If objWCEventAttendee.ProfileID <= 0 Then
                                                                    lstRegistrationImportExceptions.Add(Me.GetRegistrationImportExceptionDictionary(False, objEventFromDB.EventName, objEventFromDB.EventDate, objWCEventAttendee.Email, objWCEventAttendee.FName, objWCEventAttendee.LName, objWCEventAttendee.OrgName, objWCEventAttendee.Address1, objWCEventAttendee.Address2, objWCEventAttendee.City, objWCEventAttendee.State, objWCEventAttendee.Zip))
                                                                End If
                                                                WC_JobSchedulerManager.LogSchedulerAction("Inserting EventAttendees for " + objInvitee.EmailAddress + " (" + objEvent.Id.ToString + ")'s Guests", WC_JobSchedulerManager.WC_JobScheduler_LogType.Info)
                                                                mobj_EventAttendeeManager.Insert(objWCEventAttendee)

                                                                'create ExternalSystemMap
                                                                Dim objWCMap As New WC_ExternalSystemMap
                                                                objWCMap.WCIDType = WC_ExternalSystemMap.WCIDTypeEnum.EventAttendee
                                                                objWCMap.ExternalIDType = WC_ExternalSystemMap.ExternalIDTypeEnum.CVentGuest
                                                                ' Takes AttendeeID from the attendee after Insert,
                                                                ' so the map must be built after the insert call.
                                                                objWCMap.WCID = objWCEventAttendee.AttendeeID
                                                                objWCMap.ExternalID = objWCEventAttendee.ObjectData.ToString
                                                                mobj_ExternalSystemManager.Insert(objWCMap)

                                                            End If
                                                        Next
                                                    End If
                                                Else
                                                    WC_JobSchedulerManager.LogSchedulerAction("cvent registration not found in WC, inserting new EventSignUp and EventAttendees", WC_JobSchedulerManager.WC_JobScheduler_LogType.Info)
                                                    'create new eventsignup and sign up attendees
                                                    'note only 1 price type is supported at a time and cvent does not support multiple price types in events either, so we will just go for the first one that exists in WC
                                                    'figure out eventprimaryprofileid and eventprofileid
                                                    'first change to individual profile, retrieve contactid

                                                    Dim intProfileID1 As Integer = 0
                                                    Dim intProfileID2 As Integer = 0
                                                    ' Reads the registrant's CVENT contact to get the
                                                    ' organisation id that export wrote into the custom
                                                    ' field identified by CompanySourceIDGUID.
                                                    Dim arrContact() As ws_CVENT.CvObject = mobj_CVENTClient.Retrieve(ws_CVENT.CvObjectType.Contact, WC_ListHelper.ConvertStringToListOfString(objInvitee.ContactId).ToArray)
                                                    If arrContact IsNot Nothing Then
                                                        WC_JobSchedulerManager.LogSchedulerAction("cvent registration contacts found", WC_JobSchedulerManager.WC_JobScheduler_LogType.Info)
                                                        For Each objContact As ws_CVENT.Contact In arrContact
                                                            If objContact.CustomFieldDetail IsNot Nothing Then
                                                                For Each objCustomFieldDetail As ws_CVENT.CustomFieldDetail In objContact.CustomFieldDetail
                                                                    ' Only a numeric value is taken. If several contacts
                                                                    ' or fields match, the last one seen overwrites the
                                                                    ' earlier ones.
                                                                    If objCustomFieldDetail.FieldId = Me.CompanySourceIDGUID AndAlso WC_TextUtilities.IsOnlyNumericCharacters(objCustomFieldDetail.FieldValue.ToLower.Trim) Then
                                                                        intProfileID2 = objCustomFieldDetail.FieldValue.ToLower.Trim
                                                                    End If
                                                                Next
                                                            End If
                                                        Next
                                                    End If

                                                    ' A numeric SourceId is the local profile id that
                                                    ' export put on the contact.
                                                    If WC_TextUtilities.IsOnlyNumericCharacters(objInvitee.SourceId) Then
                                                        intProfileID1 = objInvitee.SourceId
                                                    End If


                                                    Dim intPrimaryProfileID As Integer = 0
                                                    Dim intEventProfileID As Integer = 0
                                                    ' Each candidate is sorted by kind. The individual
                                                    ' becomes the attendee profile and the organisation
                                                    ' becomes the sign-up profile. Example: SourceId 42
                                                    ' (individual) and custom field 7 (organisation)
                                                    ' give a sign-up on 7 and an attendee on 42. With
                                                    ' only 42, both fall back to 42. With neither, both
                                                    ' stay 0 and go to the report.
                                                    If mobj_ProfileManager.IsIndProfile(intProfileID1) Then
                                                        intEventProfileID = intProfileID1
                                                    ElseIf mobj_ProfileManager.IsIndProfile(intProfileID2) Then
                                                        intEventProfileID = intProfileID2
                                                    End If
                                                    If mobj_ProfileManager.IsOrgProfile(intProfileID1) Then
                                                        intPrimaryProfileID = intProfileID1
                                                    ElseIf mobj_ProfileManager.IsOrgProfile(intProfileID2) Then
                                                        intPrimaryProfileID = intProfileID2
                                                    End If

                                                    If intPrimaryProfileID > 0 Then
                                                        objWCEventSignUp.ProfileID = intPrimaryProfileID
                                                    Else
                                                        objWCEventSignUp.ProfileID = intEventProfileID
                                                    End If
                                                    WC_JobSchedulerManager.LogSchedulerAction("Creating EventSignUp for " + objInvitee.EmailAddress + " (" + objEvent.Id.ToString + ")", WC_JobSchedulerManager.WC_JobScheduler_LogType.Info)
                                                    objWCEventSignUp.EventID = intEventID
                                                    objWCEventSignUp.FName = objInvitee.FirstName
                                                    objWCEventSignUp.LName = objInvitee.LastName
                                                    objWCEventSignUp.Email = objInvitee.EmailAddress
                                                    objWCEventSignUp.OrgName = objInvitee.Company
                                                    objWCEventSignUp.Phone = objInvitee.WorkPhone
                                                    objWCEventSignUp.Quantity = 1 + If(objInvitee.GuestDetail Is Nothing, 0, objInvitee.GuestDetail.Length)
                                                    ' SignUpDate is set only when CVENT marks
                                                    ' RegistrationDate as specified. Otherwise the
                                                    ' sign-up keeps the value it was created with.
                                                    If objInvitee.RegistrationDateSpecified Then
                                                        objWCEventSignUp.SignUpDate = objInvitee.RegistrationDate
                                                    End If
                                                    If objEventFromDB.EventItems.Count > 0 Then
                                                        ' New sign-ups always use the event's first price
                                                        ' item, matching the single item that the event
                                                        ' import creates.
                                                        objWCEventSignUp.EventPriceID = objEventFromDB.EventItems(0).EventPriceID
                                                    Else
                                                        Throw New Exception("Event must have 1 or more event items.")
                                                    End If
                                                    objWCEventSignUp.RefNo = objInvitee.ConfirmationNumber
                                                    ' The registrant becomes the first attendee. It
                                                    ' copies the sign-up's name, e-mail, address and
                                                    ' phone fields, and the title and confirmation
                                                    ' number come from the registration.
                                                    Dim objEventAttendee As New WC_EventAttendee
                                                    objEventAttendee.FName = objWCEventSignUp.FName
                                                    objEventAttendee.LName = objWCEventSignUp.LName
                                                    objEventAttendee.Email = objWCEventSignUp.Email
                                                    objEventAttendee.Address1 = objWCEventSignUp.Address1
                                                    objEventAttendee.Address2 = objWCEventSignUp.Address2
                                                    objEventAttendee.City = objWCEventSignUp.City
                                                    objEventAttendee.State = objWCEventSignUp.State
                                                    objEventAttendee.Zip = objWCEventSignUp.Zip
                                                    objEventAttendee.Title = objInvitee.Title
                                                    objEventAttendee.Phone = objWCEventSignUp.Phone
                                                    objEventAttendee.Notes = objInvitee.ConfirmationNumber
                                                    ' The attendee prefers the individual profile and
                                                    ' falls back to the organisation, the reverse of the
                                                    ' sign-up's preference above.
                                                    If intEventProfileID > 0 Then
                                                        objEventAttendee.ProfileID = intEventProfileID
                                                    Else
                                                        objEventAttendee.ProfileID = intPrimaryProfileID
                                                    End If
                                                    If objEventAttendee.ProfileID <= 0 Then
                                                        lstRegistrationImportExceptions.Add(Me.GetRegistrationImportExceptionDictionary(False, objEventFromDB.EventName, objEventFromDB.EventDate, objEventAttendee.Email, objEventAttendee.FName, objEventAttendee.LName, objEventAttendee.OrgName, objEventAttendee.Address1, objEventAttendee.Address2, objEventAttendee.City, objEventAttendee.State, objEventAttendee.Zip))
                                                    End If
                                                    objWCEventSignUp.AttendeesForSignUp.Add(objEventAttendee)

                                                    If objInvitee.GuestDetail IsNot Nothing Then
                                                        'add attendees
                                                        For Each objGuest In objInvitee.GuestDetail
                                                            WC_JobSchedulerManager.LogSchedulerAction("Creating EventAttendees for " + objInvitee.EmailAddress + " (" + objEvent.Id.ToString + ")'s Guests", WC_JobSchedulerManager.WC_JobScheduler_LogType.Info)

                                                            objEventAttendee = New WC_EventAttendee
                                                            objEventAttendee.FName = objGuest.FirstName
                                                            objEventAttendee.LName = objGuest.LastName
                                                            objEventAttendee.Email = objGuest.EmailAddress
                                                            objEventAttendee.Address1 = objGuest.Address1
                                                            objEventAttendee.Address2 = objGuest.Address2
                                                            objEventAttendee.City = objGuest.City
                                                            objEventAttendee.State = objGuest.State
                                                            objEventAttendee.Zip = objGuest.PostalCode
                                                            objEventAttendee.Title = objGuest.Title
                                                            objEventAttendee.Phone = objGuest.Phone
                                                            objEventAttendee.Notes = objGuest.ConfirmationNumber
                                                            objEventAttendee.ObjectData = objGuest.GuestId

                                                            ' The guest's profile is found only through an exact
                                                            ' e-mail search among CVENT contacts. If more than
                                                            ' one matching contact has a numeric SourceId, the
                                                            ' last one wins.
                                                            If WC_EmailUtilities.IsValidEmail(objGuest.EmailAddress) Then
                                                                Dim objSearchContactCriteria As New ws_CVENT.CvSearch
                                                                objSearchContactCriteria.Filter = {New ws_CVENT.Filter}
                                                                objSearchContactCriteria.Filter(0).Field = "EmailAddress"
                                                                objSearchContactCriteria.Filter(0).Value = objGuest.EmailAddress
                                                                objSearchContactCriteria.Filter(0).Operator = ws_CVENT.CvSearchOperatorType.Equals
                                                                objSearchContactCriteria.SearchType = ws_CVENT.CvSearchType.AndSearch
                                                                Dim arrContacts = mobj_CVENTClient.Search(ws_CVENT.CvObjectType.Contact, objSearchContactCriteria)
                                                                If arrContacts IsNot Nothing Then
                                                                    Dim arrContactObjects() As ws_CVENT.CvObject = mobj_CVENTClient.Retrieve(ws_CVENT.CvObjectType.Contact, arrContacts)
                                                                    If arrContactObjects IsNot Nothing Then
                                                                        For Each objContactObject In arrContactObjects
                                                                            Dim objContact As ws_CVENT.Contact = objContactObject
                                                                            If WC_TextUtilities.IsOnlyNumericCharacters(objContact.SourceId) Then
                                                                                objEventAttendee.ProfileID = objContact.SourceId
                                                                            End If
                                                                        Next
                                                                    End If
                                                                End If
                                                            End If

                                                            ' Each guest without a resolved profile is reported
                                                            ' as an attendee exception, separately from the
                                                            ' sign-up.
                                                            If objEventAttendee.ProfileID <= 0 Then
                                                                lstRegistrationImportExceptions.Add(Me.GetRegistrationImportExceptionDictionary(False, objEventFromDB.EventName, objEventFromDB.EventDate, objEventAttendee.Email, objEventAttendee.FName, objEventAttendee.LName, objEventAttendee.OrgName, objEventAttendee.Address1, objEventAttendee.Address2, objEventAttendee.City, objEventAttendee.State, objEventAttendee.Zip))
                                                            End If


                                                            objWCEventSignUp.AttendeesForSignUp.Add(objEventAttendee)
                                                        Next
                                                    End If
                                                    If objWCEventSignUp.ProfileID <= 0 Then
                                                        WC_JobSchedulerManager.LogSchedulerAction("Adding " + objInvitee.EmailAddress + " (" + objEvent.Id.ToString + ") to exception list.", WC_JobSchedulerManager.WC_JobScheduler_LogType.Info)
                                                        lstRegistrationImportExceptions.Add(Me.GetRegistrationImportExceptionDictionary(True, objEventFromDB.EventName, objEventFromDB.EventDate, objWCEventSignUp.Email, objWCEventSignUp.FName, objWCEventSignUp.LName, objWCEventSignUp.OrgName, objWCEventSignUp.Address1, objWCEventSignUp.Address2, objWCEventSignUp.City, objWCEventSignUp.State, objWCEventSignUp.Zip))
                                                    End If
                                                    'find the payment for this registration
                                                    Dim dblInvoiceTotal As Double = 0
                                                    Dim dblAmountPaid As Double = 0
                                                    Dim objPayment As New WC_Payment
                                                    ' All order detail lines are summed. Example: lines
                                                    ' of 100 billed and 60 paid plus 50 billed and 50
                                                    ' paid give an invoice of 150 and a payment of 110.
                                                    ' With no order detail the sign-up amount is left
                                                    ' unset and the payment stays 0.
                                                    If objInvitee.OrderDetail IsNot Nothing Then
                                                        WC_JobSchedulerManager.LogSchedulerAction("Finding cvent order detail for " + objInvitee.EmailAddress + " (" + objEvent.Id.ToString + ").", WC_JobSchedulerManager.WC_JobScheduler_LogType.Info)

                                                        'should be 1 payment for this registration
                                                        'assumes 1 payment even if 2 payments were made, it will show 1 orderdetail that shows both amounts in it
                                                        For Each objOrderDetail In objInvitee.OrderDetail
                                                            dblInvoiceTotal += objOrderDetail.Amount
                                                            dblAmountPaid += objOrderDetail.AmountPaid
                                                        Next
                                                        objWCEventSignUp.Amount = dblInvoiceTotal
                                                    End If
                                                    objPayment.Amount = dblAmountPaid
                                                    ' The payment uses the configured payment type id,
                                                    ' the same one used when paying existing invoices.
                                                    objPayment.PaymentTypeID = Me.PaymentTypeID
                                                    objPayment.PayType = WC_Payment.PayTypeEnum.EventPayment
                                                    Dim lstEventSignUps As New List(Of WC_EventSignUp)
                                                    lstEventSignUps.Add(objWCEventSignUp)
                                                    Dim objResult2 As New WC_BooleanWithMessage
                                                    ' A positive paid amount takes the accept-payment
                                                    ' path. Zero takes the invoice-only path, so an
                                                    ' unpaid registration still gets an invoice.
                                                    If objPayment.Amount > 0 Then
                                                        objResult2 = mobj_EventSignUpManager.AddEventSignUpsAndAttendeesAndAcceptPayment(lstEventSignUps, objPayment)
                                                    Else
                                                        objResult2 = mobj_EventSignUpManager.AddEventSignUpsAndAttendeesAndCreateInvoiceWithoutPayment(lstEventSignUps)
                                                    End If
                                                    WC_JobSchedulerManager.LogSchedulerAction("Created EventSignUpID " + objResult2.Value.ToString + ".", WC_JobSchedulerManager.WC_JobScheduler_LogType.Info)
                                                    'create ExternalSystemMap
                                                    Dim objWCMap As New WC_ExternalSystemMap
                                                    objWCMap.WCIDType = WC_ExternalSystemMap.WCIDTypeEnum.EventSignUp
                                                    objWCMap.ExternalIDType = WC_ExternalSystemMap.ExternalIDTypeEnum.CVentRegistration
                                                    ' EventSignUpID is read after the add call, so the
                                                    ' map links the registration id to the sign-up that
                                                    ' was just saved.
                                                    objWCMap.WCID = objWCEventSignUp.EventSignUpID
                                                    objWCMap.ExternalID = strInviteeIDString
                                                    mobj_ExternalSystemManager.Insert(objWCMap)
                                                    ' Every attendee gets a guest map, the registrant
                                                    ' included. The registrant has no ObjectData, so its
                                                    ' map's external id is an empty string.
                                                    For Each objWCEventAttendee In objWCEventSignUp.AttendeesForSignUp
                                                        'create ExternalSystemMap for each attendee
                                                        Dim objWCMap2 As New WC_ExternalSystemMap
                                                        objWCMap2.WCIDType = WC_ExternalSystemMap.WCIDTypeEnum.EventAttendee
                                                        objWCMap2.ExternalIDType = WC_ExternalSystemMap.ExternalIDTypeEnum.CVentGuest
                                                        objWCMap2.WCID = objWCEventAttendee.AttendeeID
                                                        objWCMap2.ExternalID = If(objWCEventAttendee.ObjectData Is Nothing, "", objWCEventAttendee.ObjectData.ToString)
                                                        mobj_ExternalSystemManager.Insert(objWCMap2)
                                                    Next
                                                End If
                                            Next
                                        End If
                                    Catch ex As Exception
                                        objResult.Value = False
                                        objResult.Message = objResult.Message + vbCrLf + ex.Message
                                    End Try
                                Next
                            End If
                        End If
                    End If
                End If

            Next

            ' The report is sent once per run, after every event, and only when at least one
            ' exception was collected.
            If lstRegistrationImportExceptions.Count > 0 Then
                Me.SendImportedRegistrationsWithNoProfileIDExceptionEmail(lstRegistrationImportExceptions)
            End If
            objResult.Value = True
        Catch ex As Exception
            objResult.Value = False
            objResult.Message = objResult.Message + vbCrLf + ex.Message
        End Try
        WC_JobSchedulerManager.LogSchedulerAction("****Finished Importing Registrations From CVENT****", WC_JobSchedulerManager.WC_JobScheduler_LogType.Info)
        Return objResult
    End Function
    ''' <summary>
    ''' Applies the amount paid in CVENT to an existing local invoice, but only when CVENT shows a
    ''' positive paid total, nothing has been paid locally for the sign-up and invoice line items
    ''' exist. The amount is spread over the line items in order. One payment header and its invoice
    ''' payments are then written in a single transaction.
    ''' </summary>
    Private Sub UpdateExistingWcEventInvoicePaymentForCventEventIfNecessary(objWCEventSignUp As WC_EventSignUp, objCVentEventObject As ws_CVENT.Event, objCVentRegistrationObject As ws_CVENT.Registration)
        If objWCEventSignUp Is Nothing Then
            Throw New InvalidOperationException("Event Signup cannot be null when updating invoice amount")
        End If

        If objCVentEventObject Is Nothing Then
            Throw New InvalidOperationException("Cvent cannot be null when updating invoice amount")
        End If

        If objCVentRegistrationObject Is Nothing Then
            Throw New InvalidOperationException("Event Registration cannot be null when updating invoice amount")
        End If
        Dim cVentTotalAmountPaid As Double = 0
        If objCVentRegistrationObject.OrderDetail IsNot Nothing Then
            ' Sums AmountPaid over all order detail lines. A registration without order detail
            ' counts as 0 and returns at the next check.
            cVentTotalAmountPaid = objCVentRegistrationObject.OrderDetail.Sum(Function(x) x.AmountPaid)
        End If

        If cVentTotalAmountPaid <= 0 Then
            Exit Sub
        End If

        ' Any positive amount already paid locally ends the method, so rerunning the import does
        ' not apply the same CVENT payment twice.
        Dim alreadyPaid As Boolean = (mobj_EventSignUpManager.GetAmountPaidForEventSignUps(New List(Of Integer) From {objWCEventSignUp.EventSignUpID}) > 0) = True

        If alreadyPaid Then
            Exit Sub
        End If

        Dim mobjInvoiceLineItemManager As New WC_InvoiceLineItemManager()
        ' The line items belong to the sign-up. The first item's invoice number is used to load
        ' the invoice and its profile id.
        Dim lstWcItems = mobjInvoiceLineItemManager.GetInvoiceLineItemsForEventSignUpID(objWCEventSignUp.EventSignUpID)

        ' Payment existing
        If lstWcItems Is Nothing OrElse lstWcItems.Count = 0 Then
            Exit Sub
        End If

        WC_JobSchedulerManager.LogSchedulerAction("Paying existing invoice " & lstWcItems(0).InvoiceNum & " for " + objCVentRegistrationObject.EmailAddress + " Cevent Eventid (" + objCVentEventObject.Id.ToString + ").", WC_JobSchedulerManager.WC_JobScheduler_LogType.Info)

        Dim obInvoiceMgr As New WC_InvoiceManager()
        Dim mobjPaymentTypeManager As New WC_PaymentTypesManager()
        obInvoiceMgr.IncludeInvoiceLineItemsInDataMapping = False
        Dim wcInvoice As WC_Invoice = obInvoiceMgr.GetInvoiceByInvoiceNum(lstWcItems(0).InvoiceNum, String.Empty)

        If wcInvoice Is Nothing Then
            Throw New InvalidOperationException($"Invoice ({lstWcItems(0).InvoiceNum}) not found")
        End If

        ' Uses the configured PaymentTypeID. A type that cannot be found throws, and the caller's
        ' empty catch swallows it.
        Dim paymentType As WC_PaymentTypes = mobjPaymentTypeManager.GetPaymentType(PaymentTypeID)

        If paymentType Is Nothing Then
            Throw New InvalidOperationException($"Payment type ({PaymentTypeID}) not found")
        End If

        Dim paymentTotal As Double = 0.0
        Dim paymentHeader As New WC_PaymentHeader()
        Dim amountRemainingToApply = cVentTotalAmountPaid

        ' Each line item gets the smaller of its amount and what remains. Example: 150 paid over
        ' items of 100 and 80 gives payments of 100 and 50. The remainder goes 50, then -30, and
        ' the loop stops.
        For Each lineItem In lstWcItems
            If amountRemainingToApply <= 0 Then
                Exit For
            End If

            Dim invoicePayment As New WC_InvoicePayment()

            If amountRemainingToApply > lineItem.Amount Then
                invoicePayment.Amount = lineItem.Amount
            Else
                invoicePayment.Amount = amountRemainingToApply
            End If

            ' The full line amount is subtracted even when only part of it was applied, so once
            ' the remainder is used up the next pass exits.
            amountRemainingToApply -= lineItem.Amount

            ' Line items with a zero amount give a zero payment and are skipped, so no empty
            ' invoice payment rows are written.
            If invoicePayment.Amount <= 0 Then
                Continue For
            End If

            paymentTotal += invoicePayment.Amount
            invoicePayment.PaymentDate = DateTime.Now
            invoicePayment.DateCreated = DateTime.Now
            invoicePayment.DateChanged = DateTime.Now
            invoicePayment.ApplyDate = DateTime.Now
            invoicePayment.InvoiceNumber = lineItem.InvoiceNum
            invoicePayment.InvoiceLineItemID = lineItem.LineItemID
            invoicePayment.Notes = ""
            invoicePayment.PaymentTypeID = PaymentTypeID
            invoicePayment.PaymentType = paymentType.PaymentType
            invoicePayment.PaymentSource = ""
            invoicePayment.Refno = ""
            invoicePayment.ProfileID = wcInvoice.ProfileID
            invoicePayment.CheckNum = ""
            invoicePayment.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username
            invoicePayment.Batch_Creation = ""
            invoicePayment.Batch_Posting = ""
            invoicePayment.AppliedFromUnappliedPaymentID = 0

            paymentHeader.InvoicePayments.Add(invoicePayment)
        Next
        ' The header total is the sum actually applied. Example: 200 paid over items of 100 and 80
        ' gives a header of 180.
        paymentHeader.Amount = paymentTotal
        paymentHeader.PaymentDate = DateTime.Today
        paymentHeader.DateChanged = DateTime.Now
        paymentHeader.DateCreated = DateTime.Now
        paymentHeader.Notes = ""
        paymentHeader.PaymentTypeID = PaymentTypeID
        ' The CVENT confirmation number goes on the header as its reference.
        paymentHeader.Refno = objCVentRegistrationObject.ConfirmationNumber
        paymentHeader.ProfileID = wcInvoice.ProfileID
        paymentHeader.CheckNum = ""
        paymentHeader.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username
        paymentHeader.PaymentSource = ""
        paymentHeader.Batch_Creation = ""
        paymentHeader.Batch_Posting = ""
        paymentHeader.ApplyDate = Date.Today

        ' If the base class already holds a transaction, the inserts join it and commit or
        ' rollback is left to whoever owns it. Otherwise this method opens a data access layer,
        ' starts its own transaction, and commits, rolls back and disposes it itself.
        Dim trans As System.Data.SqlClient.SqlTransaction = TransactionObject
        Dim conn As SqlClient.SqlConnection = TransactionConnection

        Dim vdal As WC_Data = Nothing

        If trans Is Nothing Then
            vdal = Me.InitializeDataAccessLayer
            vdal.Connection.Open()
            trans = vdal.Connection.BeginTransaction
        End If

        Try
            Dim objPaymentHeaderManager As New WC_PaymentHeaderManager
            ' The header is inserted first, because each invoice payment needs the PaymentHeaderID
            ' that the insert assigns.
            objPaymentHeaderManager.Insert(paymentHeader, conn, trans)
            Dim objInvoicePaymentManager As New WC_InvoicePaymentManager

            For Each invoicePayment In paymentHeader.InvoicePayments
                invoicePayment.PaymentHeaderID = paymentHeader.PaymentHeaderID
                objInvoicePaymentManager.Insert(invoicePayment, conn, trans)
            Next

            ' Commits only a transaction this method started. A caller's transaction stays open
            ' for the caller.
            If Me.TransactionObject Is Nothing AndAlso trans IsNot Nothing Then
                trans.Commit()
            End If
        Catch

            If Me.TransactionObject Is Nothing AndAlso trans IsNot Nothing Then
                trans.Rollback()
            End If

            ' The original exception is rethrown after the rollback, so the caller sees why the
            ' payment failed.
            Throw
        Finally
            ' Only a data access layer created here is disposed, and it is never created when a
            ' caller's transaction is in use.
            If Me.TransactionObject Is Nothing AndAlso vdal IsNot Nothing Then
                vdal.Dispose()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Builds an HTML table with one row per sign-up or attendee that lacks a profile id and sends
    ''' it to the configured admin address. If that address is not valid, nothing is sent and the
    ''' result still reports success. Failures set Value False and replace the message with the
    ''' exception text.
    ''' </summary>
    Public Function SendImportedRegistrationsWithNoProfileIDExceptionEmail(lstRegistrationImportExceptions As List(Of Dictionary(Of String, Object))) As WC_BooleanWithMessage
        Dim objResult As New WC_BooleanWithMessage
        objResult.Value = True
        Try
            Dim strSubject As String = "CVENT Imported Registrations Needing Profile IDs"
            Dim strBody As New StringBuilder("")
            ' An empty list still produces a short HTML body, and that body is sent if the address
            ' is valid. Only the registration import skips the call when it has nothing to report.
            If lstRegistrationImportExceptions.Count = 0 Then
                strBody.Append("<html><body><h2>No Registrations Needed ProfileIDs</h2></body></html>")
                objResult.Message = "There were no exceptions to send."
            Else
                objResult.Message = "There were " + lstRegistrationImportExceptions.Count.ToString + " exceptions found."
                ' The header row is built as an XML literal, so its markup is checked by the
                ' compiler and turned into text with ToString.
                Dim xeyRow = <tr>
                                     <td>
                                         Exception Type
                                     </td>
                                     <td>
                                         Event Name
                                     </td>
                                     <td>
                                         Event Date
                                     </td>
                                     <td>
                                         Email
                                     </td>
                                     <td>
                                         First Name
                                     </td>
                                     <td>
                                         Last Name
                                     </td>
                                     <td>
                                         Company Name
                                     </td>
                                     <td>
                                         Address 1
                                     </td>
                                     <td>
                                         Address 2
                                     </td>
                                     <td>
                                         City
                                     </td>
                                     <td>
                                         State
                                     </td>
                                     <td>
                                         Zip
                                     </td>
                                 </tr>
                Dim html = xeyRow
                strBody.Append("<html><body><h2>" + strSubject + "</h2>")
                strBody.Append("<table>" + html.ToString)
                ' Each dictionary must hold the keys written by
                ' GetRegistrationImportExceptionDictionary. A missing key throws
                ' KeyNotFoundException, which ends the method through its catch.
                For Each objAddFail As Dictionary(Of String, Object) In lstRegistrationImportExceptions
                    Dim strExceptionType As String = "Attendee"
                    ' The IsSignUp flag picks the label: True gives "Sign Up" and False gives
                    ' "Attendee".
                    If CBool(objAddFail.Item("IsSignUp")) = True Then
                        strExceptionType = "Sign Up"
                    End If
                    ' Values in embedded expressions become XML text, so characters such as "<" or
                    ' "&" in names or addresses are escaped in the output instead of breaking the
                    ' table.
                    Dim xeyAdmFail = <tr>
                                             <td>
                                                 <%= strExceptionType %>
                                             </td>
                                             <td>
                                                 <%= objAddFail.Item("EventName").ToString %>
                                             </td>
                                             <td>
                                                 <%= CDate(objAddFail.Item("EventDate")).ToShortDateString %>
                                             </td>
                                             <td>
                                                 <%= objAddFail.Item("Email").ToString %>
                                             </td>
                                             <td>
                                                 <%= objAddFail.Item("FirstName").ToString %>
                                             </td>
                                             <td>
                                                 <%= objAddFail.Item("LastName").ToString %>
                                             </td>
                                             <td>
                                                 <%= objAddFail.Item("CompanyName").ToString %>
                                             </td>
                                             <td>
                                                 <%= objAddFail.Item("Address1").ToString %>
                                             </td>
                                             <td>
                                                 <%= objAddFail.Item("Address2").ToString %>
                                             </td>
                                             <td>
                                                 <%= objAddFail.Item("City").ToString %>
                                             </td>
                                             <td>
                                                 <%= objAddFail.Item("State").ToString %>
                                             </td>
                                             <td>
                                                 <%= objAddFail.Item("Zip").ToString %>
                                             </td>
                                         </tr>
                    strBody.Append(xeyAdmFail.ToString)
                Next
                strBody.Append("</table></body></html>")
            End If
            Dim strBodyFinal As String = strBody.ToString
            ' The same list check is used as at login, so a semicolon-separated list of admins is
            ' accepted. The list is passed as the recipient argument and as the argument beside
            ' it.
            If WC_EmailUtilities.IsValidEmailOrSemicolonSeperatedListOfEmails(Me.CVentAdminEmail) Then
                Dim objEmailSend As New WC_EmailManager
                objEmailSend.SendEmail(Me.CVentAdminEmail, Me.CVentAdminEmail, WC_EmailUtilities.DefaultSyvaTixEmailAddress, WC_EmailUtilities.DefaultSyvaTixEmailAddress, strSubject, strBodyFinal, True)
            End If
        Catch ex As Exception
            objResult.Value = False
            objResult.Message = ex.Message
        End Try
        Return objResult
    End Function

    ''' <summary>
    ''' Packs one report row into a dictionary. The key strings must match those read in
    ''' SendImportedRegistrationsWithNoProfileIDExceptionEmail. IsSignUp is True for sign-up rows
    ''' and False for attendee rows.
    ''' </summary>
    Public Function GetRegistrationImportExceptionDictionary(IsSignUp As Boolean, EventName As String, EventDate As Date, Email As String, FirstName As String, LastName As String, CompanyName As String, Address1 As String, Address2 As String, City As String, State As String, Zip As String) As Dictionary(Of String, Object)
        Dim dicReturn As New Dictionary(Of String, Object)
        dicReturn.Add("IsSignUp", IsSignUp)
        dicReturn.Add("EventName", EventName)
        dicReturn.Add("EventDate", EventDate)
        dicReturn.Add("Email", Email)
        dicReturn.Add("FirstName", FirstName)
        dicReturn.Add("LastName", LastName)
        dicReturn.Add("CompanyName", CompanyName)
        dicReturn.Add("Address1", Address1)
        dicReturn.Add("Address2", Address2)
        dicReturn.Add("City", City)
        dicReturn.Add("State", State)
        dicReturn.Add("Zip", Zip)
        Return dicReturn
    End Function
    ''' <summary>
    ''' Returns the CVENT contacts that the search with an empty SourceId filter finds. These are
    ''' contacts carrying no local profile id from the export. Each contact is retrieved in its own
    ''' call and returned as Object, and any failure, login included, is passed on to the caller.
    ''' </summary>
    Public Function GetContactsFromCVENTWithNoSourceID() As List(Of Object)
        Dim objReturns As New List(Of Object)
        Try
            Me.LoginIfNecessary()
            Dim objSearchEventsForUpcomingCriteria As New ws_CVENT.CvSearch
            objSearchEventsForUpcomingCriteria.Filter = {New ws_CVENT.Filter}
            objSearchEventsForUpcomingCriteria.Filter(0).Field = "SourceId"
            objSearchEventsForUpcomingCriteria.Filter(0).Value = ""
            objSearchEventsForUpcomingCriteria.Filter(0).Operator = ws_CVENT.CvSearchOperatorType.Equals
            ' Although the variable names speak of events, the search and retrieve calls below
            ' work on the Contact object type.
            Dim arrEventsForUpcoming() As String = mobj_CVENTClient.Search(ws_CVENT.CvObjectType.Contact, objSearchEventsForUpcomingCriteria)
            If arrEventsForUpcoming IsNot Nothing Then
                For Each strEventId As String In arrEventsForUpcoming
                    Try
                        Dim arrEventObjects() As ws_CVENT.CvObject = mobj_CVENTClient.Retrieve(ws_CVENT.CvObjectType.Contact, WC_ListHelper.ConvertStringToListOfString(strEventId).ToArray)
                        If arrEventObjects IsNot Nothing Then
                            For Each objContact As ws_CVENT.Contact In arrEventObjects
                                objReturns.Add(objContact)
                            Next
                        End If
                    Catch ex As Exception
                        Throw ex
                    End Try
                Next
            End If
        Catch ex As Exception
            Throw ex
        End Try
        Return objReturns
    End Function

    ''' <summary>
    ''' Asks CVENT to copy an existing event under a new title with the given planner name. The
    ''' title is built from the current year, month, day, hour and minute without zero padding, for
    ''' example "_3_7_" for a single-digit month and day. Both catches only record the message, so
    ''' the caller checks Value instead of handling an exception.
    ''' </summary>
    Public Function CreateCopyOfExistingCVENTEventInCVENT(CVENTEventId As String, EventPlannerFirstName As String, EventPlannerLastName As String) As WC_BooleanWithMessage
        Dim objResult As New WC_BooleanWithMessage
        objResult.Value = True
        Try
            Me.LoginIfNecessary()
            Try
                Dim eventNew As New ws_CVENT.EventParameters
                eventNew.Title = "Test Event " + Date.Today.Year.ToString + "_" + Date.Today.Month.ToString + "_" + Date.Today.Day.ToString + "_" + Date.Now.Hour.ToString + "_" + Date.Now.Minute.ToString
                eventNew.PlannerFirstName = EventPlannerFirstName
                eventNew.PlannerLastName = EventPlannerLastName
                Dim arrEvents() As ws_CVENT.EventParameters = {eventNew}
                ' The result of CopyEvent is not kept, so success here means only that the call
                ' did not throw.
                mobj_CVENTClient.CopyEvent(CVENTEventId, arrEvents)
            Catch ex As Exception
                objResult.Value = False
                objResult.Message = objResult.Message + vbCrLf + ex.Message
            End Try
        Catch ex As Exception
            objResult.Value = False
            objResult.Message = objResult.Message + vbCrLf + ex.Message
        End Try
        Return objResult
    End Function

    ''' <summary>
    ''' Gives a contact whose string fields are all set to empty strings. Export starts from it so
    ''' that the fields it leaves alone go to the upsert as empty strings, not null.
    ''' </summary>
    Public Function GetEmptyCVentContact() As ws_CVENT.Contact
        Dim objContact As New ws_CVENT.Contact
        objContact.Id = ""
        objContact.MessageId = ""
        objContact.TransactionID = ""
        objContact.SourceId = ""
        objContact.FirstName = ""
        objContact.LastName = ""
        objContact.EmailAddress = ""
        objContact.CCEmailAddress = ""
        objContact.Company = ""
        objContact.Title = ""
        objContact.ContactType = ""
        objContact.ContactTypeCode = ""
        objContact.Salutation = ""
        objContact.Nickname = ""
        objContact.MiddleName = ""
        objContact.Designation = ""
        objContact.LastOptOutBy = ""
        objContact.CreatedBy = ""
        objContact.LastModifiedBy = ""
        objContact.EmailAddressStatus = ""
        objContact.LogReason = ""
        objContact.LogResponse = ""
        objContact.HomeAddress1 = ""
        objContact.HomeAddress2 = ""
        objContact.HomeAddress3 = ""
        objContact.HomeCity = ""
        objContact.HomeState = ""
        objContact.HomeStateCode = ""
        objContact.HomePostalCode = ""
        objContact.HomeCountry = ""
        objContact.HomeCountryCode = ""
        objContact.HomePhone = ""
        objContact.HomeFax = ""
        objContact.WorkAddress1 = ""
        objContact.WorkAddress2 = ""
        objContact.WorkAddress3 = ""
        objContact.WorkCity = ""
        objContact.WorkState = ""
        objContact.WorkStateCode = ""
        objContact.WorkPostalCode = ""
        objContact.WorkCountry = ""
        objContact.WorkCountryCode = ""
        objContact.WorkPhone = ""
        objContact.WorkFax = ""
        objContact.MobilePhone = ""
        objContact.Pager = ""
        objContact.SMTPCode = ""
        objContact.FacebookURL = ""
        objContact.TwitterURL = ""
        objContact.LinkedInURL = ""
        objContact.Gender = ""
        objContact.SocialSecurityNumber = ""
        objContact.NationalIdentificationNumber = ""
        objContact.PassportNumber = ""
        objContact.PassportCountry = ""
        objContact.PassportCountryCode = ""
        objContact.ActivityId = ""
        objContact.ParentContactId = ""
        objContact.ImageURL = ""
        Return objContact
    End Function
End Class
