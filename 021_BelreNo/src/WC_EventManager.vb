' Loads, searches, saves, copies and deletes event records with their child data, and produces
' calendar (ICS) text for an event. Writes are built as SQL strings. Insert, Update and Delete
' handle the EventList row, while Save, SaveBatchEventSetupData and
' AcceptEventHTSignUpAndAttendees each wrap several writes in one transaction; child managers
' share it through their TransactionConnection and TransactionObject properties. Methods that
' return events first collect event IDs and pass them to GetEventList, which runs one aggregate
' query and maps each row through MapDataToObject. The Include…InDataMapping flags are instance
' state, set by the GetEventWith… loaders and never reset, and they decide which child collections
' MapDataToObject fetches.
Imports System.Web
Imports System.Web.UI.WebControls
Imports System.Xml
Imports System.Xml.Linq
Imports WelviNo


''' <summary>
''' Manager for WC_Event. From WC_DataManagerBase it uses InitializeDataAccessLayer,
''' ConnectionString, TransactionConnection and TransactionObject. One instance keeps its mapping
''' flags and lazily created child managers between calls, so a flag set by one GetEventWith… call
''' still applies to later GetEventList calls on the same instance.
''' </summary>
Public Class WC_EventManager
    Inherits WC_DataManagerBase

#Region "Properties"

    'Data Mapping Properties
    Private mbol_IncludeEventItemsInDataMapping As Boolean = False
    ''' <summary>
    ''' Like the items flag above, this flag and the ones below are read only inside MapDataToObject
    ''' and start False. When a flag is True, every mapped event triggers extra queries through a
    ''' child manager, one set per event returned.
    ''' </summary>
    Private mbol_IncludeEventSponsorsInDataMapping As Boolean = False
    Private mbol_IncludeEventCustomFieldsInDataMapping As Boolean = False
    Private mbol_IncludeEventPromoCodesInDataMapping As Boolean = False
    Private mbol_IncludeEventEventSignUpNotificationsInDataMapping As Boolean = False
    Private mbol_IncludeEventItemRestrictionsInDataMapping As Boolean = False
    Private mbol_IncludeEventItemCEUsInDataMapping As Boolean = False
    Private mbol_IncludeURLInDataMapping As Boolean = False
    Private mbol_IncludeAttendeesInDataMapping As Boolean = False
    Private mbol_IncludeSignUpsInDataMapping As Boolean = False
    ''' <summary>
    ''' This flag has no initializer, so it also starts False. In MapDataToObject its False branch
    ''' still assigns an empty list to EventFees, so a mapped event never carries Nothing there.
    ''' Delete loads fees itself only when EventFees is Nothing, which happens for events not built
    ''' by MapDataToObject.
    ''' </summary>
    Private mbol_IncludeEventFeesInDataMapping As Boolean

    ''' <summary>
    ''' The child managers below start as Nothing and are created on first use in MapDataToObject,
    ''' then reused for every later event this instance maps. Each gets ConnectionString only when
    ''' created (the URL manager through its constructor), so a later change to this instance's
    ''' ConnectionString does not reach a child manager that already exists.
    ''' </summary>
    Private mobj_URLManager As WC_SystemURLManager = Nothing
    Private mobj_NotifyManager As WC_EventSignUpNotificationManager = Nothing
    ''' <summary>
    ''' The GetEventWith…RegFields loaders replace this with a manager whose association, use-count
    ''' and adjustment-type flags are set. MapDataToObject creates its own plain manager only while
    ''' this field is still Nothing.
    ''' </summary>
    Private mobj_PromoManager As WC_PromoCodeManager = Nothing
    Private mobj_CustomFieldManager As WC_EventCustomRegFieldManager = Nothing
    Private mobj_EventSponsorManager As WC_EventSponsorManager = Nothing
    Private mobj_RestrictionManager As WC_EventPriceAffCodeManager = Nothing
    Private mobj_CEUManager As WC_EventPriceCreditTypeManager = Nothing
    ''' <summary>
    ''' Created with items-sold and custom-field data enabled, so every item list it returns carries
    ''' those extras.
    ''' </summary>
    Private mobj_EventPriceManager As WC_EventPriceManager = Nothing
    Private mobj_EventAttendeesManager As WC_EventAttendeeManager = Nothing
    Private mobj_EventSignUpManager As WC_EventSignUpManager = Nothing

    ''' <summary>
    ''' Setting this adds one price-list query per mapped event. GetEventWithEventItems and the
    ''' other item loaders set it to True and never turn it back off.
    ''' </summary>
    Public Property IncludeEventItemsInDataMapping() As Boolean
        Get
            Return mbol_IncludeEventItemsInDataMapping
        End Get
        Set(ByVal value As Boolean)
            mbol_IncludeEventItemsInDataMapping = value
        End Set
    End Property

    Public Property IncludeEventSponsorsInDataMapping() As Boolean
        Get
            Return mbol_IncludeEventSponsorsInDataMapping
        End Get
        Set(ByVal value As Boolean)
            mbol_IncludeEventSponsorsInDataMapping = value
        End Set
    End Property

    Public Property IncludeEventCustomFieldsInDataMapping() As Boolean
        Get
            Return mbol_IncludeEventCustomFieldsInDataMapping
        End Get
        Set(ByVal value As Boolean)
            mbol_IncludeEventCustomFieldsInDataMapping = value
        End Set
    End Property

    Public Property IncludeEventPromoCodesInDataMapping() As Boolean
        Get
            Return mbol_IncludeEventPromoCodesInDataMapping
        End Get
        Set(ByVal value As Boolean)
            mbol_IncludeEventPromoCodesInDataMapping = value
        End Set
    End Property

    Public Property IncludeEventEventSignUpNotificationsInDataMapping() As Boolean
        Get
            Return mbol_IncludeEventEventSignUpNotificationsInDataMapping
        End Get
        Set(ByVal value As Boolean)
            mbol_IncludeEventEventSignUpNotificationsInDataMapping = value
        End Set
    End Property

    ''' <summary>
    ''' Read only inside the event-items branch of MapDataToObject, so it has no effect unless
    ''' IncludeEventItemsInDataMapping is also True. When both hold, one restriction query runs per
    ''' item.
    ''' </summary>
    Public Property IncludeEventItemRestrictionsInDataMapping() As Boolean
        Get
            Return mbol_IncludeEventItemRestrictionsInDataMapping
        End Get
        Set(ByVal value As Boolean)
            mbol_IncludeEventItemRestrictionsInDataMapping = value
        End Set
    End Property

    ''' <summary>
    ''' Also nested under the items flag. When active, each mapped item gets its CECreditTypes
    ''' filled by a separate query; SaveBatchEventSetupData later walks that list to prune and save
    ''' credit types.
    ''' </summary>
    Public Property IncludeEventItemCEUsInDataMapping() As Boolean
        Get
            Return mbol_IncludeEventItemCEUsInDataMapping
        End Get
        Set(ByVal value As Boolean)
            mbol_IncludeEventItemCEUsInDataMapping = value
        End Set
    End Property

    ''' <summary>
    ''' Only the …AndAttendees loader turns this on, and only the …RegFields loader turns it off.
    ''' The other loaders leave whatever value the instance already had.
    ''' </summary>
    Public Property IncludeAttendeesInDataMapping() As Boolean
        Get
            Return mbol_IncludeAttendeesInDataMapping
        End Get
        Set(ByVal value As Boolean)
            mbol_IncludeAttendeesInDataMapping = value
        End Set
    End Property

    ''' <summary>
    ''' No method of this class sets this flag, so sign-ups are mapped only when a caller sets it
    ''' directly.
    ''' </summary>
    Public Property IncludeSignUpsInDataMapping() As Boolean
        Get
            Return mbol_IncludeSignUpsInDataMapping
        End Get
        Set(ByVal value As Boolean)
            mbol_IncludeSignUpsInDataMapping = value
        End Set
    End Property

    ''' <summary>
    ''' When True, MapDataToObject fills URL and RegistrationURL and rewrites MapLink and
    ''' WeatherLink. When False, those link fields keep the raw stored text.
    ''' </summary>
    Public Property IncludeURLInDataMapping() As Boolean
        Get
            Return mbol_IncludeURLInDataMapping
        End Get
        Set(ByVal value As Boolean)
            mbol_IncludeURLInDataMapping = value
        End Set
    End Property

    ''' <summary>
    ''' Set to True by the …AndRegFields loader that CopyEvent uses, which needs the fee list that
    ''' SaveBatchEventSetupData saves.
    ''' </summary>
    Public Property IncludeEventFeesInDataMapping() As Boolean
        Get
            Return mbol_IncludeEventFeesInDataMapping
        End Get
        Set(value As Boolean)
            mbol_IncludeEventFeesInDataMapping = value
        End Set
    End Property
#End Region

#Region "CRUD Methods"

    ''' <summary>
    ''' Creates a copy of an EventSignUpsHT Record, its attendee records, and it's associated sign up record. Once the copy is made, EventSignUpsHT information is deleted.
    ''' </summary>
    ''' <param name="objEventSignUpsHT"></param>
    Public Function AcceptEventHTSignUpAndAttendees(ByVal objEventSignUpsHT As WC_EventSignUpsHT, ByVal PaymentTypeIDToApplyForCreditCards As Integer, ByVal PaymentOption As WC_EventSignUp.PaymentOptions)
        'Declare Variables
        Dim objEventSignUp As New WC_EventSignUp
        ' objEventSignUp starts empty and CreateSignUpRecordFromHT fills it. Its EventSignUpID
        ' exists only after that call and becomes the parent key for every copied attendee.
        Dim objEventSignUpsHTManager As New WC_EventSignUpsHTManager
        Dim objHTAttendeeManager As New WC_EventAttendeesHTManager
        Dim objHTAttendeeList As New List(Of WC_EventAttendeesHT)

        'Open DB Connections
        Dim objData As WC_Data = InitializeDataAccessLayer()
        ' BeginTransaction needs an open connection. Every later write is passed this connection
        ' and transaction, so the copy and the deletes commit or roll back together.
        objData.Connection.Open()
        Dim objTransaction As System.Data.SqlClient.SqlTransaction = objData.Connection.BeginTransaction(System.Data.IsolationLevel.ReadUncommitted)

        ' The attendee read below is called without the connection and transaction, so it goes
        ' through the attendee manager's own data access and runs before any write in this
        ' transaction.
        Try
            'Step 0: Get eventsignuphtattendee records.
            objHTAttendeeList = objHTAttendeeManager.GetEventAttendeesHTListFromSignUpID(objEventSignUpsHT.EventSignUpID)

            'Step 1: Copy Event Item Sign Ups
            objEventSignUpsHTManager.CreateSignUpRecordFromHT(objEventSignUpsHT, objEventSignUp, PaymentTypeIDToApplyForCreditCards, PaymentOption, objData.Connection, objTransaction)

            'Step 2: Copy Attendee records then delete event sign up HT attendees records.
            For Each objSignUpHTAttendee In objHTAttendeeList
                ' The sign-up copy above must run first, because only it sets
                ' objEventSignUp.EventSignUpID. Each held attendee is copied under that new
                ' sign-up ID and then deleted straight away in the same transaction.
                objHTAttendeeManager.CreateSignUpAttendeeRecordFromHT(objSignUpHTAttendee, objEventSignUp.EventSignUpID, objData.Connection, objTransaction)
                objHTAttendeeManager.Delete(objSignUpHTAttendee, objData.Connection, objTransaction)
            Next

            'Step 3: Delete Event Item Sign Up HT
            objEventSignUpsHTManager.Delete(objEventSignUpsHT, objData.Connection, objTransaction)

            ' Reached only if every copy and delete succeeded. An exception at any step skips the
            ' commit, so neither the new rows nor the removal of held rows becomes permanent.
            objTransaction.Commit()

        Catch ex As Exception
            ' The exception is passed to the rollback helper and then rethrown, so the caller
            ' still sees the failure.
            WC_SQLTransaction.RollBackTransaction(objTransaction, ex)
            Throw ex
        End Try


    End Function

    ''' <summary>
    ''' Inserts supplied WC_Event object instance into the database. The primary key of the supplied WC_Event object instance 
    ''' will be automatically populated..
    ''' </summary>
    Public Sub Insert(ByVal obj As WC_Event, Optional ByVal TransactionConnection As System.Data.SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As System.Data.SqlClient.SqlTransaction = Nothing)
        ' Both timestamps are overwritten with the current time before the SQL is built. Any
        ' values the caller set are ignored, and the object matches what gets stored.
        obj.DateCreated = System.DateTime.Now.ToString()
        obj.DateChanged = System.DateTime.Now.ToString()

        Try

            ' Columns and VALUES are paired only by position: adding, removing or reordering a
            ' column means changing both lists at the same spot. Update lists the same columns by
            ' name and MapDataToObject reads them back. Strings, dates and booleans go through
            ' WC_Data helpers, several strings with a second numeric argument; numeric fields and
            ' the Reg… values are appended with ToString.
            Dim sql = "Insert Into EventList(EventTime, EndTime, EventDate, EventEndDate, EventType, Descr, DateCreated, " & _
                "DateChanged, Location, Phone, Email, RelatedWebsite, EventName, MaxAttendees, Address1, Address2, City, " & _
                "State, Zip, ZipExt, OrgEvent, IsPublic, MembersOnly, Internal, ProfileID, Closed, AssignedTo, DisableRegistration, " & _
                "SendQuestionsToEmail, SpecialRegistrationURL, ProjectID, FreeEvent, AcceptAmex, AcceptMasterCard, AcceptVisa, " & _
                "AcceptDiscover, AcceptBillSignUp, AcceptPayAtDoor, MapLink, WeatherLink, EntityID, ConfirmationMessage, MinAttendees, " & _
                "MinAttendeesActionDate, ImageFileName, ImageCaption, ShortDescr, ShowMap, UseOrgAddress, ImageURL, RepeatingEventID, " & _
                "FeaturedEvent, CCGatewayID, RegEmailVisible, RegEmailRequired, RegPrefixVisible, RegPrefixRequired, RegFNameVisible, " & _
                "RegFNameRequired, RegLNameVisible, RegLNameRequired, RegNameForBadgeVisible, RegNameForBadgeRequired, RegCompanyNameVisible, " & _
                "RegCompanyNameRequired, RegAddressVisible, RegAddressRequired, RegPhoneVisible, RegPhoneRequired, RegMobileVisible, " & _
                "RegMobileRequired, ShowAttendeeDetail, AttendeeDetailThreshold, Venue, Version, AcceptCreditCard, AcceptPO, AttendeeGoal, SalesGoal, RegTitleVisible, RegTitleRequired, ShareEnabled, ShareInstructions, SpecialDetailsPageURL)" & _
                "VALUES(" & WC_Data.GetStringSQLValue(obj.EventTime, 50) & _
                ", " & WC_Data.GetStringSQLValue(obj.EndTime, 50) & _
                ", " & WC_Data.GetDateSQLValue(obj.EventDate) & _
                ", " & WC_Data.GetDateSQLValue(obj.EventEndDate) & _
                ", " & WC_Data.GetStringSQLValue(obj.EventType, 100) & _
                ", " & WC_Data.GetStringSQLValue(obj.Descr, Integer.MaxValue) & _
                ", " & WC_Data.GetDateSQLValueWithTime(obj.DateCreated) & _
                ", " & WC_Data.GetDateSQLValueWithTime(obj.DateChanged) & _
                ", " & WC_Data.GetStringSQLValue(obj.Location, 1073741823) & _
                ", " & WC_Data.GetStringSQLValue(obj.Phone, 50) & _
                ", " & WC_Data.GetStringSQLValue(obj.Email, 254) & _
                ", " & WC_Data.GetStringSQLValue(obj.RelatedWebsite, 254) & _
                ", " & WC_Data.GetStringSQLValue(obj.EventName, 254) & _
                ", " & obj.MaxAttendees.ToString & _
                ", " & WC_Data.GetStringSQLValue(obj.Address1, 150) & _
                ", " & WC_Data.GetStringSQLValue(obj.Address2, 150) & _
                ", " & WC_Data.GetStringSQLValue(obj.City, 50) & _
                ", " & WC_Data.GetStringSQLValue(obj.State, 50) & _
                ", " & WC_Data.GetStringSQLValue(obj.Zip, 50) & _
                ", " & WC_Data.GetStringSQLValue(obj.ZipExt, 10) & _
                ", " & WC_Data.GetBooleanSQLValue(obj.OrgEvent) & _
                ", " & WC_Data.GetBooleanSQLValue(obj.IsPublic) & _
                ", " & WC_Data.GetBooleanSQLValue(obj.MembersOnly) & _
                ", " & WC_Data.GetBooleanSQLValue(obj.Internal) & _
                ", " & obj.ProfileID.ToString & _
                ", " & WC_Data.GetBooleanSQLValue(obj.Closed) & _
                ", " & obj.AssignedTo.ToString & _
                ", " & WC_Data.GetBooleanSQLValue(obj.DisableRegistration) & _
                ", " & WC_Data.GetStringSQLValue(obj.SendQuestionsToEmail, 150) & _
                ", " & WC_Data.GetStringSQLValue(obj.SpecialRegistrationURL, 1073741823) & _
                ", " & obj.ProjectID.ToString & _
                ", " & WC_Data.GetBooleanSQLValue(obj.FreeEvent) & _
                ", " & WC_Data.GetBooleanSQLValue(obj.AcceptAmex) & _
                ", " & WC_Data.GetBooleanSQLValue(obj.AcceptMasterCard) & _
                ", " & WC_Data.GetBooleanSQLValue(obj.AcceptVisa) & _
                ", " & WC_Data.GetBooleanSQLValue(obj.AcceptDiscover) & _
                ", " & WC_Data.GetBooleanSQLValue(obj.AcceptBillSignUp) & _
                ", " & WC_Data.GetBooleanSQLValue(obj.AcceptPayAtDoor) & _
                ", " & WC_Data.GetStringSQLValue(obj.MapLink, 1073741823) & _
                ", " & WC_Data.GetStringSQLValue(obj.WeatherLink, 1073741823) & _
                ", " & obj.EntityID.ToString & _
                ", " & WC_Data.GetStringSQLValue(obj.ConfirmationMessage) & _
                ", " & obj.MinAttendees.ToString & _
                ", " & WC_Data.GetDateSQLValue(obj.MinAttendeesActionDate) & _
                ", " & WC_Data.GetStringSQLValue(obj.ImageFileName, 200) & _
                ", " & WC_Data.GetStringSQLValue(obj.ImageCaption, 4000) & _
                ", " & WC_Data.GetStringSQLValue(obj.ShortDescr, 254) & _
                ", " & WC_Data.GetBooleanSQLValue(obj.ShowMap) & _
                ", " & WC_Data.GetBooleanSQLValue(obj.UseOrgAddress) & _
                ", " & WC_Data.GetStringSQLValue(obj.ImageURL, 4000) & _
                ", " & obj.RepeatingEventID.ToString & _
                ", " & WC_Data.GetBooleanSQLValue(obj.FeaturedEvent) & _
                ", " & obj.CCGatewayID.ToString & _
                ", " & obj.RegEmailVisible.ToString & _
                ", " & obj.RegEmailRequired.ToString & _
                ", " & obj.RegPrefixVisible.ToString & _
                ", " & obj.RegPrefixRequired.ToString & _
                ", " & obj.RegFNameVisible.ToString & _
                ", " & obj.RegFNameRequired.ToString & _
                ", " & obj.RegLNameVisible.ToString & _
                ", " & obj.RegLNameRequired.ToString & _
                ", " & obj.RegNameForBadgeVisible.ToString & _
                ", " & obj.RegNameForBadgeRequired.ToString & _
                ", " & obj.RegCompanyNameVisible.ToString & _
                ", " & obj.RegCompanyNameRequired.ToString & _
                ", " & obj.RegAddressVisible.ToString & _
                ", " & obj.RegAddressRequired.ToString & _
                ", " & obj.RegPhoneVisible.ToString & _
                ", " & obj.RegPhoneRequired.ToString & _
                ", " & obj.RegMobileVisible.ToString & _
                ", " & obj.RegMobileRequired.ToString & _
                ", " & WC_Data.GetBooleanSQLValue(obj.ShowAttendeeDetail) & _
                ", " & obj.AttendeeDetailThreshold.ToString & _
                ", " & WC_Data.GetStringSQLValue(obj.Venue, 150) & _
                ", " & obj.Version.ToString() & _
                ", " & WC_Data.GetBooleanSQLValue(obj.AcceptCreditCard) & _
                ", " & WC_Data.GetBooleanSQLValue(obj.AcceptPO) & _
                ", " & obj.AttendeeGoal.ToString() & _
                ", " & obj.SalesGoal.ToString() & _
                ", " & obj.RegTitleVisible.ToString & _
                ", " & obj.RegTitleRequired.ToString & _
                ", " & WC_Data.GetBooleanSQLValue(obj.ShareEnabled) & _
                ", " & WC_Data.GetStringSQLValue(obj.ShareInstructions) & _
                ", " & WC_Data.GetStringSQLValue(obj.SpecialDetailsPageURL) & _
                ")"

            Dim objData As WC_Data = InitializeDataAccessLayer()

            ' With a connection passed, the insert joins the caller's transaction, as Save and
            ' SaveBatchEventSetupData do; otherwise WC_Data runs it alone. The value returned by
            ' ExecuteInsertCommand is written to EventId, which is how SaveBatchEventSetupData and
            ' Save learn the new key.
            If Not TransactionConnection Is Nothing Then
                obj.EventId = objData.ExecuteInsertCommand(sql, TransactionConnection, TransactionObject)
            Else
                obj.EventId = objData.ExecuteInsertCommand(sql)
            End If
            objData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try


    End Sub

    ''' <summary>
    ''' Updates the record in the database with the specified primary key based on the values in the given instance.
    ''' </summary>
    Public Sub Update(ByVal obj As WC_Event, Optional ByVal TransactionConnection As System.Data.SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As System.Data.SqlClient.SqlTransaction = Nothing)
        ' Only DateChanged is refreshed. DateCreated is written back from the object, so the
        ' object must hold the loaded creation time; an object built from scratch overwrites the
        ' stored value with whatever it carries.
        obj.DateChanged = System.DateTime.Now.ToString()

        Try
            ' The SET list mirrors Insert column for column, and the row is chosen only by
            ' EventId. SaveBatchEventSetupData calls this only when EventId is above zero, and
            ' Save only for objects marked Modified with a nonzero ID.
            Dim sql = "Update EventList Set EventTime = " & WC_Data.GetStringSQLValue(obj.EventTime, 50) & _
                ", EndTime = " & WC_Data.GetStringSQLValue(obj.EndTime, 50) & _
                ", EventDate = " & WC_Data.GetDateSQLValue(obj.EventDate) & _
                ", EventEndDate = " & WC_Data.GetDateSQLValue(obj.EventEndDate) & _
                ", EventType = " & WC_Data.GetStringSQLValue(obj.EventType, 100) & _
                ", Descr = " & WC_Data.GetStringSQLValue(obj.Descr, Integer.MaxValue) & _
                ", DateCreated = " & WC_Data.GetDateSQLValueWithTime(obj.DateCreated) & _
                ", DateChanged = " & WC_Data.GetDateSQLValueWithTime(obj.DateChanged) & _
                ", Location = " & WC_Data.GetStringSQLValue(obj.Location, 1073741823) & _
                ", Phone = " & WC_Data.GetStringSQLValue(obj.Phone, 50) & _
                ", Email = " & WC_Data.GetStringSQLValue(obj.Email, 254) & _
                ", RelatedWebsite = " & WC_Data.GetStringSQLValue(obj.RelatedWebsite, 254) & _
                ", EventName = " & WC_Data.GetStringSQLValue(obj.EventName, 254) & _
                ", MaxAttendees = " & obj.MaxAttendees.ToString & _
                ", Address1 = " & WC_Data.GetStringSQLValue(obj.Address1, 150) & _
                ", Address2 = " & WC_Data.GetStringSQLValue(obj.Address2, 150) & _
                ", City = " & WC_Data.GetStringSQLValue(obj.City, 50) & _
                ", State = " & WC_Data.GetStringSQLValue(obj.State, 50) & _
                ", Zip = " & WC_Data.GetStringSQLValue(obj.Zip, 50) & _
                ", ZipExt = " & WC_Data.GetStringSQLValue(obj.ZipExt, 10) & _
                ", OrgEvent = " & WC_Data.GetBooleanSQLValue(obj.OrgEvent) & _
                ", IsPublic = " & WC_Data.GetBooleanSQLValue(obj.IsPublic) & _
                ", MembersOnly = " & WC_Data.GetBooleanSQLValue(obj.MembersOnly) & _
                ", Internal = " & WC_Data.GetBooleanSQLValue(obj.Internal) & _
                ", ProfileID = " & obj.ProfileID.ToString & _
                ", Closed = " & WC_Data.GetBooleanSQLValue(obj.Closed) & _
                ", AssignedTo = " & obj.AssignedTo.ToString & _
                ", DisableRegistration = " & WC_Data.GetBooleanSQLValue(obj.DisableRegistration) & _
                ", SendQuestionsToEmail = " & WC_Data.GetStringSQLValue(obj.SendQuestionsToEmail, 150) & _
                ", SpecialRegistrationURL = " & WC_Data.GetStringSQLValue(obj.SpecialRegistrationURL, 1073741823) & _
                ", ProjectID = " & obj.ProjectID.ToString & _
                ", FreeEvent = " & WC_Data.GetBooleanSQLValue(obj.FreeEvent) & _
                ", AcceptAmex = " & WC_Data.GetBooleanSQLValue(obj.AcceptAmex) & _
                ", AcceptMasterCard = " & WC_Data.GetBooleanSQLValue(obj.AcceptMasterCard) & _
                ", AcceptVisa = " & WC_Data.GetBooleanSQLValue(obj.AcceptVisa) & _
                ", AcceptDiscover = " & WC_Data.GetBooleanSQLValue(obj.AcceptDiscover) & _
                ", AcceptBillSignUp = " & WC_Data.GetBooleanSQLValue(obj.AcceptBillSignUp) & _
                ", AcceptPayAtDoor = " & WC_Data.GetBooleanSQLValue(obj.AcceptPayAtDoor) & _
                ", MapLink = " & WC_Data.GetStringSQLValue(obj.MapLink, 1073741823) & _
                ", WeatherLink = " & WC_Data.GetStringSQLValue(obj.WeatherLink, 1073741823) & _
                ", EntityID = " & obj.EntityID.ToString & _
                ", ConfirmationMessage = " & WC_Data.GetStringSQLValue(obj.ConfirmationMessage) & _
                ", MinAttendees = " & obj.MinAttendees.ToString & _
                ", MinAttendeesActionDate = " & WC_Data.GetDateSQLValue(obj.MinAttendeesActionDate) & _
                ", ImageFileName = " & WC_Data.GetStringSQLValue(obj.ImageFileName, 200) & _
                ", ImageCaption = " & WC_Data.GetStringSQLValue(obj.ImageCaption, 4000) & _
                ", ShortDescr = " & WC_Data.GetStringSQLValue(obj.ShortDescr, 254) & _
                ", ShowMap = " & WC_Data.GetBooleanSQLValue(obj.ShowMap) & _
                ", UseOrgAddress = " & WC_Data.GetBooleanSQLValue(obj.UseOrgAddress) & _
                ", ImageURL = " & WC_Data.GetStringSQLValue(obj.ImageURL, 4000) & _
                ", RepeatingEventID = " & obj.RepeatingEventID.ToString & _
                ", FeaturedEvent = " & WC_Data.GetBooleanSQLValue(obj.FeaturedEvent) & _
                ", CCGatewayID = " & obj.CCGatewayID.ToString & _
                ", RegEmailVisible = " & obj.RegEmailVisible.ToString & _
                ", RegEmailRequired = " & obj.RegEmailRequired.ToString & _
                ", RegPrefixVisible = " & obj.RegPrefixVisible.ToString & _
                ", RegPrefixRequired = " & obj.RegPrefixRequired.ToString & _
                ", RegFNameVisible = " & obj.RegFNameVisible.ToString & _
                ", RegFNameRequired = " & obj.RegFNameRequired.ToString & _
                ", RegLNameVisible = " & obj.RegLNameVisible.ToString & _
                ", RegLNameRequired = " & obj.RegLNameRequired.ToString & _
                ", RegNameForBadgeVisible = " & obj.RegNameForBadgeVisible.ToString & _
                ", RegNameForBadgeRequired = " & obj.RegNameForBadgeRequired.ToString & _
                ", RegCompanyNameVisible = " & obj.RegCompanyNameVisible.ToString & _
                ", RegCompanyNameRequired = " & obj.RegCompanyNameRequired.ToString & _
                ", RegAddressVisible = " & obj.RegAddressVisible.ToString & _
                ", RegAddressRequired = " & obj.RegAddressRequired.ToString & _
                ", RegPhoneVisible = " & obj.RegPhoneVisible.ToString & _
                ", RegPhoneRequired = " & obj.RegPhoneRequired.ToString & _
                ", RegMobileVisible = " & obj.RegMobileVisible.ToString & _
                ", RegMobileRequired = " & obj.RegMobileRequired.ToString & _
                ", ShowAttendeeDetail = " & WC_Data.GetBooleanSQLValue(obj.ShowAttendeeDetail) & _
                ", AttendeeDetailThreshold = " & obj.AttendeeDetailThreshold.ToString() & _
                ", Venue = " & WC_Data.GetStringSQLValue(obj.Venue, 150) & _
                ", Version = " & obj.Version.ToString() & _
                ", AcceptCreditCard = " & WC_Data.GetBooleanSQLValue(obj.AcceptCreditCard) & _
                ",  AcceptPO = " & WC_Data.GetBooleanSQLValue(obj.AcceptPO) & _
                ", AttendeeGoal = " & obj.AttendeeGoal.ToString() & _
                ", SalesGoal = " & obj.SalesGoal.ToString() & _
                ", RegTitleVisible = " & obj.RegTitleVisible.ToString & _
                ", RegTitleRequired = " & obj.RegTitleRequired.ToString & _
                ", ShareEnabled = " & WC_Data.GetBooleanSQLValue(obj.ShareEnabled) & _
                ", ShareInstructions = " & WC_Data.GetStringSQLValue(obj.ShareInstructions) & _
                ", SpecialDetailsPageURL = " & WC_Data.GetStringSQLValue(obj.SpecialDetailsPageURL) & _
                " Where EventId = " & obj.EventId.ToString

            Dim objData As WC_Data = InitializeDataAccessLayer()

            ' Same rule as Insert: a supplied connection makes this statement part of the caller's
            ' transaction.
            If Not TransactionConnection Is Nothing Then
                objData.ExecuteUpdateCommand(sql, TransactionConnection, TransactionObject)
            Else
                objData.ExecuteUpdateCommand(sql)
            End If
            objData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Deletes the database record with the primary key matching that of the supplied object instance.
    ''' </summary>
    Public Sub Delete(ByVal obj As WC_Event, Optional ByVal TransactionConnection As System.Data.SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As System.Data.SqlClient.SqlTransaction = Nothing)
        Try
            'Load the event fees if they have not been loaded yet
            If obj.EventFees Is Nothing Then
                ' Fees are loaded first, before any row is removed, so the list is still available
                ' for the Removed marking at the end. This fee manager gets the caller's
                ' connection, transaction and connection string.
                Dim objFeeManager As New WC_EventFeeManager
                objFeeManager.TransactionConnection = TransactionConnection
                objFeeManager.TransactionObject = TransactionObject
                objFeeManager.ConnectionString = Me.ConnectionString
                obj.EventFees = objFeeManager.GetEventFeesByEventId(obj.EventId)
            End If

            Dim objData As WC_Data = InitializeDataAccessLayer()

            'Ensure that there are no event sign up records associated with the event being deleted. If there are not, then delete event.
            Dim intEventSignUpCount As Integer = objData.ExecuteScalarCommand("Select Count(*) from EventSignUps Where EventID = " & obj.EventId.ToString, WC_Data.ExpectedType.NumberType, TransactionConnection, TransactionObject)
            ' This sign-up count guards the whole delete. If any sign-up exists, the plain
            ' Exception's message goes back to the caller and nothing is deleted, because the
            ' promo-code deletes and the SQL batch come after this check. As a result, the later
            ' DELETE FROM EVENTSIGNUPS normally finds no rows.
            If intEventSignUpCount > 0 Then
                Throw New Exception("You cannot delete an event that has event sign up records.")
            End If

            'Delete all promocodes for the event
            Dim objPromoManager As New WC_PromoCodeManager
            ' Each promo code is deleted one at a time through the promo manager, with the
            ' caller's transaction set on it, rather than inside the SQL batch below.
            objPromoManager.TransactionConnection = TransactionConnection
            objPromoManager.TransactionObject = TransactionObject
            objPromoManager.GetPromoCodesByEventID(obj.EventId).ForEach(Sub(objPromoCode As WC_PromoCode)
                                                                            objPromoManager.Delete(objPromoCode)
                                                                        End Sub)

            ' All statements are sent as one batch. The two EventPrice child tables must be
            ' cleared before EVENTPRICE, because they find their rows through a subquery on
            ' EventPrice; if they ran after it, the subquery would find nothing and those rows
            ' would remain. The other statements filter on EventID directly, so their relative
            ' order does not matter.
            Dim delStr = ""

            ' Delete EventPriceAffCodes Info
            delStr = delStr & " DELETE from EventPriceAffCodes Where EventPriceID in (Select EventPrice.EventPriceID From EventPrice Where EventPrice.EventID = " & obj.EventId.ToString & ")"
            ' Delete EventPriceCreditType Info
            delStr = delStr & " DELETE from EventPriceCreditType Where EventPriceID in (Select EventPrice.EventPriceID From EventPrice Where EventPrice.EventID = " & obj.EventId.ToString & ")"
            ' Delete Event Info
            delStr = delStr & " DELETE FROM EVENTLIST WHERE EventID = " & obj.EventId.ToString()
            ' Delete Event SignUps Info
            delStr = delStr & " DELETE FROM EVENTSIGNUPS WHERE EventID = " & obj.EventId.ToString
            ' Delete Event Sponsors Info
            delStr = delStr & " DELETE FROM EVENTSPONSORS WHERE EventID = " & obj.EventId.ToString()
            ' Delete Event Price Info
            delStr = delStr & " DELETE FROM EVENTPRICE WHERE EVentID = " & obj.EventId.ToString
            ' Delete Event Attendees Info
            delStr = delStr & " DELETE FROM EVENTATTENDEES WHERE EventID = " & obj.EventId.ToString()
            ' Delete any event sign up notifications for the event.
            delStr = delStr & " DELETE from EventSignUpNotifications Where EventID = " & obj.EventId.ToString
            ' Delete any event sponsors for the Event
            delStr = delStr & " DELETE from EventSponsors Where EventID = " & obj.EventId.ToString
            ' Delete any custom registration fields for the event.
            delStr = delStr & " DELETE from EventCustomRegField  Where EventID = " & obj.EventId.ToString

            ' The whole batch runs in the caller's transaction when one is given; otherwise
            ' WC_Data issues it as a single command.
            If Not TransactionConnection Is Nothing Then
                objData.ExecuteDeleteCommand(delStr, TransactionConnection, TransactionObject)
            Else
                objData.ExecuteDeleteCommand(delStr)
            End If
            objData.Dispose()

            ' Fees are removed last: each one is marked Removed and the list goes to a new fee
            ' manager's Save. That manager is not given the caller's connection or transaction.
            If Not obj.EventFees Is Nothing AndAlso obj.EventFees.Count > 0 Then
                For Each objEventFee In obj.EventFees
                    objEventFee.ObjectCollectionState = WC_EventFee.WC_ObjectCollectionState.Removed
                Next

                Dim objEventFeeManager As New WC_EventFeeManager()
                objEventFeeManager.Save(obj.EventFees)
            End If

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Sub Save(ByVal objCollection As List(Of WC_Event))

        Dim objData As WC_Data = InitializeDataAccessLayer()
        objData.Connection.Open()

        Dim objTransaction As System.Data.SqlClient.SqlTransaction = objData.Connection.BeginTransaction(System.Data.IsolationLevel.ReadUncommitted)

        Try

            For Each obj In objCollection
                ' An EventId of 0 forces Added whatever state was set, so an unsaved event is
                ' always inserted; for example, an unsaved event marked Removed is inserted, not
                ' deleted. Unchanged objects match no Case and are skipped.
                If obj.EventId = 0 Then
                    obj.ObjectCollectionState = WC_Event.WC_ObjectCollectionState.Added
                End If

                Select Case obj.ObjectCollectionState
                    Case WC_Event.WC_ObjectCollectionState.Added
                        Insert(obj, objData.Connection, objTransaction)
                    Case WC_Event.WC_ObjectCollectionState.Modified
                        Update(obj, objData.Connection, objTransaction)
                    Case WC_Event.WC_ObjectCollectionState.Removed
                        Delete(obj, objData.Connection, objTransaction)
                End Select
            Next

            ' States are reset to Unchanged only after the commit. After a failure every object
            ' keeps its pending state and can be passed in again.
            objTransaction.Commit()

            For Each obj In objCollection
                obj.ObjectCollectionState = WC_Event.WC_ObjectCollectionState.Unchanged
            Next

        Catch ex As Exception
            ' The exception goes to the rollback helper and is not rethrown, so Save returns
            ' normally after a rollback. The caller cannot tell from the return whether the batch
            ' was applied.
            WC_SQLTransaction.RollBackTransaction(objTransaction, ex)
        Finally
            objData.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' This method saves all events setup information - items, custom fields, promos, sponsors, and notifications.
    ''' It accepts an event to save, and returns an integer - which if new event is the new event id of the newly created event.
    ''' If updating an event then the event id of the existing event is returned.
    ''' </summary>
    Public Function SaveBatchEventSetupData(ByVal [Event] As WC_Event) As Integer
        ' objEvent is the caller's instance. The event ID assigned during the save is stamped onto
        ' the caller's notifications, sponsors, fees, items and fields below.
        Dim objEvent As WC_Event = [Event]
        ' Returned at the end. Every failure rethrows, so a normal return always carries the saved
        ' event's ID.
        Dim intEventID As Integer = 0
        Dim objTransaction As System.Data.SqlClient.SqlTransaction = Nothing
        ' Maps the ID an event item had on entry to its ID after saving: existing item 12 maps 12
        ' to 12, and a new item entering as -1 maps -1 to its inserted ID. Promo-code associations
        ' and new custom fields are translated through it. New items that all enter with ID 0
        ' share key 0, so only the last one's ID is kept; CopyEvent therefore gives each item a
        ' distinct negative ID.
        Dim dictItemIdMapping As New Dictionary(Of Integer, Integer)

        Dim objFeeMgr As WC_EventFeeManager

        Try

            ' EventId above zero means update, otherwise insert. The same mode gates every prune
            ' ("not specified") call below, since a brand-new event has no stored children to
            ' prune.
            Dim enumCRUDActionType As WC_Data.CRUDActionType = WC_Data.CRUDActionType.Insert
            If objEvent.EventId > 0 Then
                enumCRUDActionType = WC_Data.CRUDActionType.Update
            Else
                enumCRUDActionType = WC_Data.CRUDActionType.Insert
            End If

            Dim objData As WC_Data = InitializeDataAccessLayer()
            objData.Connection.Open()

            ' The transaction is stored on this instance's TransactionObject and
            ' TransactionConnection and handed from there to each child manager, so all writes
            ' commit together. These properties are not cleared afterwards.
            objTransaction = objData.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)
            Me.TransactionObject = objTransaction
            Me.TransactionConnection = objData.Connection

            ' This must run before any child work: for a new event, Insert sets objEvent.EventId,
            ' which every child record below is stamped with.
            If enumCRUDActionType = WC_Data.CRUDActionType.Update Then
                Me.Update(objEvent, Me.TransactionConnection, Me.TransactionObject)
            Else
                Me.Insert(objEvent, Me.TransactionConnection, Me.TransactionObject)
            End If

            intEventID = objEvent.EventId
            Dim objCustomRegFieldMan As New WC_EventCustomRegFieldManager
            objCustomRegFieldMan.TransactionObject = TransactionObject
            objCustomRegFieldMan.TransactionConnection = TransactionConnection
            objCustomRegFieldMan.ConnectionString = Me.ConnectionString

            Dim objCustomRegFieldValueAvailManager As New WC_EventCustomRegFieldAvailValueManager
            objCustomRegFieldValueAvailManager.TransactionObject = TransactionObject
            objCustomRegFieldValueAvailManager.TransactionConnection = TransactionConnection
            objCustomRegFieldValueAvailManager.ConnectionString = Me.ConnectionString

            Dim objCustomRegFieldValueAvailCreditTypeManager As New WC_EventCustomRegFieldAvailValuesCreditTypeManager
            objCustomRegFieldValueAvailCreditTypeManager.TransactionObject = TransactionObject
            objCustomRegFieldValueAvailCreditTypeManager.TransactionConnection = TransactionConnection
            objCustomRegFieldValueAvailCreditTypeManager.ConnectionString = Me.ConnectionString

            Dim listOfAvailCustomFieldValuesCreditTypeIDs As New List(Of Integer)
            Dim listOfAvailCustomFieldValueIDs As New List(Of Integer)
            Dim listOfAvailCustomFieldIDs As New List(Of Integer)

            ' Custom-field pruning happens here, before items are saved, while the field rows
            ' themselves are saved last. Deletion goes deepest first (credit types, then available
            ' values, then fields), so child rows go before their parents.
            If enumCRUDActionType = WC_Data.CRUDActionType.Update Then

                ' With no fields on the event, all three calls receive the same empty list.
                If objEvent.CustomRegistrationFields.Count = 0 Then
                    objCustomRegFieldValueAvailCreditTypeManager.DeleteCustomRegFieldAvailValuesCreditTypeNotSpecifiedForEvent(objEvent.EventId, listOfAvailCustomFieldIDs)
                    objCustomRegFieldValueAvailManager.DeleteCustomRegFieldAvailValuesNotSpecifiedForEvent(objEvent.EventId, listOfAvailCustomFieldIDs)
                    objCustomRegFieldMan.DeleteCustomRegFieldsNotSpecifiedForEvent(objEvent.EventId, listOfAvailCustomFieldIDs)
                Else
                    ' Walks all three levels and collects the IDs to keep at each one; unsaved
                    ' entries contribute 0.
                    For Each objCustomField In objEvent.CustomRegistrationFields
                        listOfAvailCustomFieldIDs.Add(objCustomField.ID)

                        For Each objAvailValue In objCustomField.AvailableValues
                            listOfAvailCustomFieldValueIDs.Add(objAvailValue.ID)
                            For Each objCreditType In objAvailValue.CECreditTypes
                                listOfAvailCustomFieldValuesCreditTypeIDs.Add(objCreditType.ID)
                            Next
                        Next
                    Next

                    objCustomRegFieldValueAvailCreditTypeManager.DeleteCustomRegFieldAvailValuesCreditTypeNotSpecifiedForEvent(objEvent.EventId, listOfAvailCustomFieldValuesCreditTypeIDs)
                    objCustomRegFieldValueAvailManager.DeleteCustomRegFieldAvailValuesNotSpecifiedForEvent(objEvent.EventId, listOfAvailCustomFieldValueIDs)
                    objCustomRegFieldMan.DeleteCustomRegFieldsNotSpecifiedForEvent(objEvent.EventId, listOfAvailCustomFieldIDs)
                End If
            End If

            '' Save Notifications
            Dim objEvSignUpNotifyMgr As New WC_EventSignUpNotificationManager
            objEvSignUpNotifyMgr.TransactionObject = TransactionObject
            objEvSignUpNotifyMgr.TransactionConnection = TransactionConnection
            objEvSignUpNotifyMgr.ConnectionString = Me.ConnectionString

            Dim listOfNotificationIDs As New List(Of Integer)

            ' Notifications are pruned against the event's list (update mode only), then entries
            ' with an ID above zero are updated and the rest inserted. Their manager's Update and
            ' Insert get no connection arguments and rely on the TransactionObject and
            ' TransactionConnection properties set above.
            If enumCRUDActionType = WC_Data.CRUDActionType.Update Then
                If objEvent.SignUpNotifications.Count = 0 Then
                    objEvSignUpNotifyMgr.DeleteEventSignUpNotificationsNotSpecifiedForEvent(objEvent.EventId, listOfNotificationIDs)
                Else
                    For Each obj In objEvent.SignUpNotifications
                        listOfNotificationIDs.Add(obj.EventSignUpNotificationID)
                    Next
                    objEvSignUpNotifyMgr.DeleteEventSignUpNotificationsNotSpecifiedForEvent(objEvent.EventId, listOfNotificationIDs)
                End If
            End If

            For Each objEvSignUpNotify In objEvent.SignUpNotifications

                'Update EventID on Sign Up Notification object
                objEvSignUpNotify.EventID = objEvent.EventId
                ' Each notification is stamped with the event's ID before this choice, so new
                ' notifications of a new event get their parent key.
                If objEvSignUpNotify.EventSignUpNotificationID > 0 Then
                    objEvSignUpNotifyMgr.Update(objEvSignUpNotify)
                Else
                    objEvSignUpNotifyMgr.Insert(objEvSignUpNotify)
                End If

            Next

            '' Save sponsors

            Dim objEventSponsorMgr As New WC_EventSponsorManager
            objEventSponsorMgr.TransactionObject = TransactionObject
            objEventSponsorMgr.TransactionConnection = TransactionConnection
            objEventSponsorMgr.ConnectionString = Me.ConnectionString

            Dim listOfEventSponsorIDs As New List(Of Integer)

            ' Sponsors follow the same prune-then-upsert pattern keyed on SponserID, but here
            ' Update and Insert receive the transaction explicitly.
            If enumCRUDActionType = WC_Data.CRUDActionType.Update Then
                If objEvent.Sponsors.Count = 0 Then
                    objEventSponsorMgr.DeleteEventSponsorsNotSpecifiedForEvent(objEvent.EventId, listOfEventSponsorIDs)
                Else
                    For Each obj In objEvent.Sponsors
                        listOfEventSponsorIDs.Add(obj.SponserID)
                    Next
                    objEventSponsorMgr.DeleteEventSponsorsNotSpecifiedForEvent(objEvent.EventId, listOfEventSponsorIDs)
                End If
            End If

            For Each objEventSponsor In objEvent.Sponsors

                'Update EventID on Sponsor object
                objEventSponsor.EventID = objEvent.EventId
                If objEventSponsor.SponserID > 0 Then
                    objEventSponsorMgr.Update(objEventSponsor, Me.TransactionConnection, Me.TransactionObject)
                Else
                    objEventSponsorMgr.Insert(objEventSponsor, Me.TransactionConnection, Me.TransactionObject)
                End If
            Next

            ' Save Fees --------------------------------------

            objFeeMgr = New WC_EventFeeManager()
            objFeeMgr.TransactionObject = TransactionObject
            objFeeMgr.TransactionConnection = TransactionConnection
            objFeeMgr.ConnectionString = Me.ConnectionString

            Dim listOfFeeIDs As New List(Of Integer)

            If enumCRUDActionType = WC_Data.CRUDActionType.Update Then
                ' EventFees must not be Nothing here. Events loaded through MapDataToObject always
                ' have a list, and the …AndRegFields loader supplies an empty list even when the
                ' event is not found.
                If objEvent.EventFees.Count = 0 Then
                    objFeeMgr.DeleteEventFeesNotSpecifiedForEvent(objEvent.EventId, listOfFeeIDs)
                Else
                    For Each obj In objEvent.EventFees
                        listOfFeeIDs.Add(obj.EventFeeId)
                    Next
                    objFeeMgr.DeleteEventFeesNotSpecifiedForEvent(objEvent.EventId, listOfFeeIDs)
                End If
            End If

            ' Each fee is stamped with the event's ID before saving, which gives fees of a newly
            ' inserted event their parent key. An ID above zero means update, otherwise insert.
            For Each objEventFee In objEvent.EventFees

                'Update EventID on Fee object
                objEventFee.EventId = objEvent.EventId
                If objEventFee.EventFeeId > 0 Then
                    objFeeMgr.Update(objEventFee, Me.TransactionConnection, Me.TransactionObject)
                Else
                    objFeeMgr.Insert(objEventFee, Me.TransactionConnection, Me.TransactionObject)
                End If
            Next

            'Save Event Price Information

            Dim objEventPriceMgr As New WC_EventPriceManager
            Dim objEventPriceAffCodeMgr As New WC_EventPriceAffCodeManager
            Dim objEventPriceCreditTypeMgr As New WC_EventPriceCreditTypeManager

            objEventPriceMgr.TransactionObject = TransactionObject
            objEventPriceMgr.TransactionConnection = TransactionConnection
            objEventPriceMgr.ConnectionString = Me.ConnectionString

            objEventPriceAffCodeMgr.TransactionObject = TransactionObject
            objEventPriceAffCodeMgr.TransactionConnection = TransactionConnection
            objEventPriceAffCodeMgr.ConnectionString = Me.ConnectionString

            objEventPriceCreditTypeMgr.TransactionObject = TransactionObject
            objEventPriceCreditTypeMgr.TransactionConnection = TransactionConnection
            objEventPriceCreditTypeMgr.ConnectionString = Me.ConnectionString

            Dim listOfEventPriceIDs As New List(Of Integer)

            ' Item pruning runs before the item loop, using the IDs the items carry now. Temporary
            ' negative IDs from CopyEvent match no stored item.
            If enumCRUDActionType = WC_Data.CRUDActionType.Update Then
                If objEvent.EventItems.Count = 0 Then
                    objEventPriceMgr.DeleteEventPricesNotSpecifiedForEvent(objEvent.EventId, listOfEventPriceIDs)
                Else
                    For Each objEventPrice In objEvent.EventItems
                        listOfEventPriceIDs.Add(objEventPrice.EventPriceID)
                    Next
                    objEventPriceMgr.DeleteEventPricesNotSpecifiedForEvent(objEvent.EventId, listOfEventPriceIDs)
                End If
            End If

            'Save Event Price Info and their associated child records - Restrictions and CE credit types.
            ' New event items may carry temporary (negative) IDs. When an event item is saved, it is assigned
            ' a new legitimate event item ID. The map of old ID to new ID is used to transfer custom registration field
            ' and promo code information to the newly created event item IDs. In the code block below, each event item is saved then the mapping of old to new ID is
            ' updated in a dictionary. This is then used as the custom registration fields are created or updated.

            For Each objEventPrice In objEvent.EventItems
                objEventPrice.EventID = objEvent.EventId
                ' Captures the item's ID before saving (0, a temporary negative or an existing
                ' ID). After Update or Insert, EventPriceID is read again as the saved ID, and the
                ' pair goes into dictItemIdMapping.
                Dim intNewEventPriceID As Integer = objEventPrice.EventPriceID
                If objEventPrice.EventPriceID > 0 Then
                    objEventPriceMgr.Update(objEventPrice, Me.TransactionConnection, Me.TransactionObject)
                Else
                    objEventPriceMgr.Insert(objEventPrice, Me.TransactionConnection, Me.TransactionObject)
                End If

                ' Example: an item entering as -2 and saved as 57 gives dictItemIdMapping(-2) =
                ' 57, and an existing item 12 gives 12 = 12. Index assignment overwrites, so a
                ' repeated key keeps the last value.
                dictItemIdMapping(intNewEventPriceID) = objEventPrice.EventPriceID

                ' Save Event Price Restrictions
                Dim listOfEventPriceAffCodeIDs As New List(Of Integer)
                ' Restrictions are pruned against the item's saved ID. Each restriction is then
                ' pointed at that ID and updated if its own ID is above zero, otherwise inserted.
                If enumCRUDActionType = WC_Data.CRUDActionType.Update Then
                    If objEventPrice.AffCodeRestrictions.Count = 0 Then
                        objEventPriceAffCodeMgr.DeleteEventPriceAffCodeNotSpecifiedForEventPriceID(objEventPrice.EventPriceID, listOfEventPriceAffCodeIDs)
                    Else
                        For Each objRestriction In objEventPrice.AffCodeRestrictions
                            listOfEventPriceAffCodeIDs.Add(objRestriction.ID)
                        Next
                        objEventPriceAffCodeMgr.DeleteEventPriceAffCodeNotSpecifiedForEventPriceID(objEventPrice.EventPriceID, listOfEventPriceAffCodeIDs)
                    End If
                End If

                For Each objRestriction In objEventPrice.AffCodeRestrictions
                    objRestriction.EventPriceID = objEventPrice.EventPriceID

                    If objRestriction.ID > 0 Then
                        objEventPriceAffCodeMgr.Update(objRestriction, Me.TransactionConnection, Me.TransactionObject)
                    Else
                        objEventPriceAffCodeMgr.Insert(objRestriction, Me.TransactionConnection, Me.TransactionObject)
                    End If

                Next

                ' Save CE Credit Types
                Dim listOfCECreditTypeIDs As New List(Of Integer)
                ' The CE credit pruning list holds CECreditTypeID values, while the
                ' update-or-insert choice below uses EventPriceCreditTypeID, a different key on
                ' the same object.
                If enumCRUDActionType = WC_Data.CRUDActionType.Update Then
                    If objEventPrice.CECreditTypes.Count = 0 Then
                        objEventPriceCreditTypeMgr.DeleteEventPriceCreditTypeNotSpecifiedForEventPriceID(objEventPrice.EventPriceID, listOfCECreditTypeIDs)
                    Else
                        For Each objCECreditType In objEventPrice.CECreditTypes
                            listOfCECreditTypeIDs.Add(objCECreditType.CECreditTypeID)
                        Next
                        objEventPriceCreditTypeMgr.DeleteEventPriceCreditTypeNotSpecifiedForEventPriceID(objEventPrice.EventPriceID, listOfCECreditTypeIDs)
                    End If
                End If

                For Each objCECreditType In objEventPrice.CECreditTypes
                    objCECreditType.EventPriceID = objEventPrice.EventPriceID
                    If objCECreditType.EventPriceCreditTypeID > 0 Then
                        objEventPriceCreditTypeMgr.Update(objCECreditType, Me.TransactionConnection, Me.TransactionObject)
                    Else
                        objEventPriceCreditTypeMgr.Insert(objCECreditType, Me.TransactionConnection, Me.TransactionObject)
                    End If
                Next

            Next

            '' Save Promo Codes and Promo Code Associations

            Dim objPromoManager As New WC_PromoCodeManager
            Dim objEventPromoCodeManager As New WC_EventPromoCodeManager
            Dim objEventPricePromoCodeManager As New WC_EventPricePromoCodeManager
            Dim objAdjustmentTypePromoCodeManager As New WC_AdjustmentTypePromoCodeManager

            objPromoManager.TransactionObject = TransactionObject
            objPromoManager.TransactionConnection = TransactionConnection
            objPromoManager.ConnectionString = Me.ConnectionString

            objEventPromoCodeManager.TransactionObject = TransactionObject
            objEventPromoCodeManager.TransactionConnection = TransactionConnection
            objEventPromoCodeManager.ConnectionString = Me.ConnectionString

            objEventPricePromoCodeManager.TransactionObject = TransactionObject
            objEventPricePromoCodeManager.TransactionConnection = TransactionConnection
            objEventPricePromoCodeManager.ConnectionString = Me.ConnectionString

            objAdjustmentTypePromoCodeManager.TransactionObject = TransactionObject
            objAdjustmentTypePromoCodeManager.TransactionConnection = TransactionConnection
            objAdjustmentTypePromoCodeManager.ConnectionString = Me.ConnectionString

            ' First delete any promo codes no longer associated with the event.
            If enumCRUDActionType = WC_Data.CRUDActionType.Update Then
                ' A Nothing PromoCodes list prunes with an empty list. The loop below still
                ' enumerates PromoCodes, so it must not be Nothing.
                Dim listOfPromoCodeIDs As New List(Of Int32)
                If Not objEvent.PromoCodes Is Nothing Then
                    listOfPromoCodeIDs = objEvent.PromoCodes.Select(Function(objPromoCode As WC_PromoCode)
                                                                        Return objPromoCode.PromoCodeID
                                                                    End Function).ToList()
                End If
                objPromoManager.DeletePromoCodesNotSpecifiedForEventID(objEvent.EventId, listOfPromoCodeIDs)
            End If

            For Each objPromoCode In objEvent.PromoCodes
                Dim objEventPromoCodeObject As WC_EventPromoCode
                ' First insert promo code
                If objPromoCode.PromoCodeID > 0 Then
                    ' An existing promo code is updated and its existing event link fetched. A new
                    ' one is inserted first and then, with its new PromoCodeID, linked to the
                    ' event. Either way, the link object supplies EventPromoCodeID for the item
                    ' associations.
                    objPromoManager.Update(objPromoCode)
                    objEventPromoCodeObject = objEventPromoCodeManager.GetEventPromoCodeByEventIDAndPromoCodeID(objEvent.EventId, objPromoCode.PromoCodeID)
                Else
                    objPromoManager.Insert(objPromoCode)
                    objEventPromoCodeObject = objEventPromoCodeManager.AssociateEventToPromoCode(objEvent.EventId, objPromoCode.PromoCodeID)
                End If

                ' A missing association list is treated as empty, so the translation below always
                ' runs on a list.
                If objPromoCode.AssociatedEventPriceIDs Is Nothing Then
                    objPromoCode.AssociatedEventPriceIDs = New List(Of Integer)
                End If

                ' Translates the promo code's item IDs through dictItemIdMapping and drops any ID
                ' not saved in this call. Example: {-1, 99} with mapping {-1→57} gives {57}.
                Dim listOfEventPriceIDOnPromoCode As List(Of Integer) = objPromoCode.AssociatedEventPriceIDs.Where(Function(intGivenEventItemID) dictItemIdMapping.ContainsKey(intGivenEventItemID)).Select(Function(intGivenEventItemID) dictItemIdMapping(intGivenEventItemID)).ToList()
                ' The translated list is passed as the full set of item associations for this
                ' event link.
                objEventPricePromoCodeManager.SetEventPriceToEventPromoCodeAssociations(objEventPromoCodeObject.EventPromoCodeID, listOfEventPriceIDOnPromoCode)

                ' Every promo code must have an AdjustmentType; a Nothing value fails here and
                ' rolls back the whole save.
                objAdjustmentTypePromoCodeManager.SetPromoCodeToAdjustmentTypeAssociation(objPromoCode.PromoCodeID, objPromoCode.AdjustmentType.AdjustmentTypeID)
            Next

            'Save Custom Registration Fields

            For Each objCustomField In objEvent.CustomRegistrationFields

                ' Custom fields are saved last because a new field may point at an item through a
                ' temporary ID, which can only be resolved once the items are saved.
                objCustomField.EventID = objEvent.EventId

                ' Existing fields keep their EventPriceID as is. Their available values and credit
                ' types are upserted, each given its parent's ID first.
                If objCustomField.ID > 0 Then
                    objCustomRegFieldMan.Update(objCustomField)

                    For Each objAvailValue In objCustomField.AvailableValues
                        objAvailValue.EventCustomRegFieldID = objCustomField.ID
                        objCustomRegFieldValueAvailManager.Upsert(objAvailValue)

                        For Each objCreditType In objAvailValue.CECreditTypes
                            objCreditType.EventCustomRegFieldAvailValuesID = objAvailValue.ID
                            objCustomRegFieldValueAvailCreditTypeManager.Upsert(objCreditType)
                        Next
                    Next
                Else
                    ' For a new field, a temporary or old item ID is swapped for the saved one,
                    ' e.g. -1 becomes 57; an ID not in the mapping stays unchanged. Children of a
                    ' new field are always inserted, whatever IDs they carry.
                    If dictItemIdMapping.ContainsKey(objCustomField.EventPriceID) Then
                        objCustomField.EventPriceID = dictItemIdMapping(objCustomField.EventPriceID)
                    End If
                    objCustomRegFieldMan.Insert(objCustomField)

                    For Each objAvailValue In objCustomField.AvailableValues
                        objAvailValue.EventCustomRegFieldID = objCustomField.ID
                        objCustomRegFieldValueAvailManager.Insert(objAvailValue)

                        For Each objCreditType In objAvailValue.CECreditTypes
                            objCreditType.EventCustomRegFieldAvailValuesID = objAvailValue.ID
                            objCustomRegFieldValueAvailCreditTypeManager.Insert(objCreditType)
                        Next
                    Next
                End If

            Next

            ' Commit, close and dispose run only on the success path.
            objTransaction.Commit()
            objData.Connection.Close()
            objData.Dispose()

        Catch ex As Exception

            ' objTransaction is Nothing if the failure came before BeginTransaction, for example
            ' while opening the connection. Otherwise the whole batch is rolled back and the
            ' exception rethrown.
            If Not objTransaction Is Nothing Then
                objTransaction.Rollback()
            End If

            Throw ex

        End Try

        Return intEventID
    End Function

    ''' <summary>
    ''' Given an event ID, copies an event to create an exact duplicate, including items, sign up notifications, promo codes, etc.
    ''' The new event id is returned.
    ''' </summary>
    ''' <param name="EventID"></param>
    ''' <returns></returns>
    Public Function CopyEvent(ByVal EventID As Integer) As Integer
        Dim intNewEventID As Integer = 0

        Try

            Dim objEvent As WC_Event

            ' Loads the source event with every child collection. This sets the mapping flags on
            ' this instance, and they stay on for later calls.
            objEvent = GetEventWithEventItemsSponsorsPromoCodesSignUpNotificationsAndRegFields(EventID)
            ' Makes the name distinct: "Gala" becomes "Gala_347 (Copy)" when the current
            ' millisecond is 347.
            objEvent.EventName = objEvent.EventName & "_" & System.DateTime.Now.Millisecond.ToString & " (Copy)"
            ' EventId 0 makes SaveBatchEventSetupData insert a new event and skip all pruning, so
            ' the source event's stored children are left untouched.
            objEvent.EventId = 0

            ' Start and end dates are each raised to today if they are in the past. An event that
            ' started and ended last month gets both set to today; one that started yesterday and
            ' ends next week keeps its end date.
            If objEvent.EventDate < Date.Today Then
                objEvent.EventDate = Date.Today
            End If
            If objEvent.EventEndDate < Date.Today Then
                objEvent.EventEndDate = Date.Today
            End If

            ' Zeroed IDs make the save insert new sponsor and notification rows instead of
            ' updating the source event's rows.
            For Each objSponsor In objEvent.Sponsors
                objSponsor.SponserID = 0
            Next

            For Each objNotifier In objEvent.SignUpNotifications
                objNotifier.EventSignUpNotificationID = 0
            Next

            Dim dictItemIdMapping As New Dictionary(Of Integer, Integer)
            For Each objEventItem In objEvent.EventItems
                ' Gives each item a distinct temporary negative ID based on the mapping's current
                ' size: first item -1, second -2, third -3. Keys are the source item IDs, so promo
                ' codes and fields can be translated below, and distinct values keep
                ' SaveBatchEventSetupData's own mapping free of collisions.
                Dim intNewEventPriceID As Integer = dictItemIdMapping.Keys.Count * -1 - 1
                dictItemIdMapping(objEventItem.EventPriceID) = intNewEventPriceID
                objEventItem.EventPriceID = intNewEventPriceID

                ' Restriction IDs are zeroed so the save inserts copies under the new item.
                For Each objEventItemPriceRestriction In objEventItem.AffCodeRestrictions
                    objEventItemPriceRestriction.ID = 0
                Next
            Next

            ' Promo codes become new rows: a zeroed ID makes the save insert the code and create a
            ' new event link.
            For Each objPromoCode In objEvent.PromoCodes
                objPromoCode.PromoCodeID = 0
                If objPromoCode.AssociatedEventPriceIDs Is Nothing Then
                    objPromoCode.AssociatedEventPriceIDs = New List(Of Integer)
                End If
                ' Source item IDs are swapped for the temporary negatives: {12, 15} with mapping
                ' {12→-1, 15→-2} becomes {-1, -2}, and the save then maps these to the real new
                ' IDs. IDs not among this event's items are dropped.
                objPromoCode.AssociatedEventPriceIDs = objPromoCode.AssociatedEventPriceIDs.Where(Function(eventItemIDonPromo) dictItemIdMapping.ContainsKey(eventItemIDonPromo)).Select(Function(eventItemIDonPromo) dictItemIdMapping(eventItemIDonPromo)).ToList()
            Next

            ' Fields get ID 0 so the save takes its insert branch. Their item link moves to the
            ' temporary negative ID, which the save resolves a second time.
            For Each objCusomField In objEvent.CustomRegistrationFields
                objCusomField.ID = 0

                If dictItemIdMapping.ContainsKey(objCusomField.EventPriceID) Then
                    objCusomField.EventPriceID = dictItemIdMapping(objCusomField.EventPriceID)
                End If
            Next

            ' Returns the inserted event's ID. Any failure inside the save rolls back the whole
            ' copy and is rethrown.
            intNewEventID = SaveBatchEventSetupData(objEvent)

        Catch ex As Exception
            Throw ex
        End Try

        Return intNewEventID

    End Function

    ''' <summary>
    ''' Sets Version to 2 and then converts the items through the price manager. Neither call is
    ''' given a transaction here, and IDs of zero or below do nothing.
    ''' </summary>
    <Obsolete("This method is deprecated. Use UpdateEventToVersion3 instead.")>
    Public Sub UpdateEventToVersion2(ByVal EventID As Integer)
        Dim objData As WC_Data = InitializeDataAccessLayer()


        Try
            If EventID > 0 Then
                Dim sql As String = "Update Eventlist Set Version = 2 Where EventID = " & EventID.ToString
                objData.ExecuteUpdateCommand(sql)

                Dim objEventPriceMgr As New WC_EventPriceManager
                objEventPriceMgr.ConvertEventItemsToVersion2(EventID)
            End If

        Catch ex As Exception

            Throw ex

        End Try

    End Sub

    ''' <summary>
    ''' Update the version number of an event.
    ''' </summary>
    ''' <param name="EventID"></param>
    ''' <remarks></remarks>
    Public Sub UpdateEventToVersion3(ByVal EventID As Integer)

        ' Non-positive IDs skip all work. The stored procedure does the conversion; the DataTable
        ' it fills is discarded, so only the procedure's side effects matter.
        If EventID > 0 Then
            Dim objData As WC_Data = InitializeDataAccessLayer()


            Try
                Dim listSqlParams As New List(Of SqlClient.SqlParameter)
                listSqlParams.Add(New SqlClient.SqlParameter("@EventId", EventID))

                Dim data As New DataTable
                Dim dataAdapter As SqlClient.SqlDataAdapter

                dataAdapter = objData.GetDataAdapter("WC_EventListConvertV0ToV3", Nothing, Nothing, CommandType.StoredProcedure, listSqlParams)
                dataAdapter.Fill(data)

            Finally
                objData.Dispose()
            End Try
        End If

    End Sub

    Public Function GetEventListKeywordQuickSearchResults(ByVal Keyword As String) As List(Of WC_Event)
        Dim objData As WC_Data = InitializeDataAccessLayer()
        Dim objList As New List(Of WC_Event)
        Dim listOfEventIDs As New List(Of Integer)

        Try

            Dim sql As String = ""

            ' A keyword made only of digits is treated as an event ID; anything else becomes a
            ' name prefix search.
            If WC_TextUtilities.IsOnlyNumericCharacters(Keyword) Then
                sql = "Select EventId From EventList with(nolock) Where EventID = " & WC_TextUtilities.RemoveNonNumericCharacters(Keyword)
            Else
                ' Matches names that start with the keyword among events dated within the last 365
                ' days. Single quotes are doubled, so O'Neil becomes 'O''Neil%'. The date literal
                ' uses the current culture's short date format, which the database must be able to
                ' read.
                sql = "Select EventId From EventList with(nolock) Where EventDate >= '" & (Date.Today.AddDays(-365)).ToShortDateString & "' And EventName Like '" & Keyword.Replace("'", "''") & "%'"
            End If

            objData.OpenDataReader(sql)
            Do While objData.DataReader.Read
                listOfEventIDs.Add(objData.DataReader.GetInt32(0))
            Loop
            objData.CloseDataReader()

            objList = Me.GetEventList(listOfEventIDs)

        Catch ex As Exception
            Throw ex
        Finally
            objData.Dispose()
        End Try
        Return objList
    End Function

    Public Function GetEventListFromKeywordAndDateRange(ByVal Keyword As String, ByVal StartDate As Date, ByVal EndDate As Date) As List(Of WC_Event)
        Dim objData As WC_Data = InitializeDataAccessLayer()
        Dim objList As New List(Of WC_Event)
        Dim listOfEventIDs As New List(Of Integer)

        Try

            Dim sql As String = ""

            If WC_TextUtilities.IsOnlyNumericCharacters(Keyword) Then
                ' The numeric branch ignores the date range and returns the event with that ID, if
                ' any.
                sql = "Select EventId From EventList Where EventID = " & WC_TextUtilities.RemoveNonNumericCharacters(Keyword)
            Else
                ' The name must contain the keyword anywhere, and both start and end dates must
                ' fall inside the range. An event starting on day 30 and ending on day 2 of the
                ' next month is excluded from a range that ends on day 31.
                sql = "Select EventId From EventList Where EventDate >= '" & StartDate & "' And EventDate <= '" & EndDate & "' And EventEndDate <= '" & EndDate & "' And EventEndDate >= '" & StartDate & "' And EventName Like '%" & Keyword.Replace("'", "''") & "%'"
            End If

            objData.OpenDataReader(sql)
            Do While objData.DataReader.Read
                listOfEventIDs.Add(objData.DataReader.GetInt32(0))
            Loop
            objData.CloseDataReader()

            objList = Me.GetEventList(listOfEventIDs)

        Catch ex As Exception
            Throw ex
        Finally
            objData.Dispose()
        End Try
        Return objList
    End Function

    Public Function GetEventListFromKeywordDateRangeEventTypeAndEntityID(ByVal Keyword As String, ByVal StartDate As Date, ByVal EndDate As Date, ByVal OrgEvent As Boolean, ByVal MOEvent As Boolean, ByVal InternalEvent As Boolean, ByVal CommunityEvent As Boolean, ByVal EntityID As Integer) As List(Of WC_Event)
        Dim objData As WC_Data = InitializeDataAccessLayer()
        Dim objList As New List(Of WC_Event)
        Dim listOfEventIDs As New List(Of Integer)

        Try

            Dim sql As String = ""

            If WC_TextUtilities.IsOnlyNumericCharacters(Keyword) Then
                sql = "Select EventId From EventList Where EventID = " & WC_TextUtilities.RemoveNonNumericCharacters(Keyword)
            Else
                ' Assigning the short date string back to a Date drops the time. EndDate moves to
                ' midnight of the next day so the strict less-than covers the whole end day: day 5
                ' at 14:30 becomes day 6 at 00:00.
                StartDate = StartDate.ToShortDateString
                EndDate = EndDate.AddDays(1).ToShortDateString

                ' Unlike the previous search, only EventDate is filtered here; the end date is not
                ' checked. A blank keyword adds no name filter, and an EntityID of zero or below
                ' adds no entity filter.
                sql = "Select EventId From EventList Where EventDate >= " & WC_Data.GetDateSQLValue(StartDate) & " And EventDate < " & WC_Data.GetDateSQLValue(EndDate)
                If Keyword.Trim <> "" Then
                    sql = sql & " And EventName Like '%" & Keyword.Replace("'", "''") & "%'"
                End If
                If EntityID > 0 Then
                    sql = sql & " And EntityID = " & EntityID.ToString()
                End If
                ' Checked types are ORed inside one pair of parentheses. str starts empty and
                ' becomes " OR " after the first term, so only later terms get the connector; with
                ' OrgEvent and InternalEvent checked the clause reads And ( OrgEvent = … OR
                ' Internal = …). With no type checked, no type filter is added.
                If OrgEvent Or MOEvent Or InternalEvent Or CommunityEvent Then
                    sql = sql & " And ("
                    Dim str As String = ""
                    If OrgEvent Then
                        sql = sql & " " & str & " OrgEvent = " & WC_Data.GetBooleanSQLValue(OrgEvent)
                        str = " OR "
                    End If
                    If MOEvent Then
                        sql = sql & " " & str & " MembersOnly = " & WC_Data.GetBooleanSQLValue(MOEvent)
                        str = " OR "
                    End If
                    If InternalEvent Then
                        sql = sql & " " & str & " Internal = " & WC_Data.GetBooleanSQLValue(InternalEvent)
                        str = " OR "
                    End If
                    If CommunityEvent Then
                        sql = sql & " " & str & " IsPublic = " & WC_Data.GetBooleanSQLValue(CommunityEvent)
                        str = " OR "
                    End If
                    sql = sql & ")"
                End If
            End If

            objData.OpenDataReader(sql)
            Do While objData.DataReader.Read
                listOfEventIDs.Add(objData.DataReader.GetInt32(0))
            Loop
            objData.CloseDataReader()

            objList = Me.GetEventList(listOfEventIDs)

        Catch ex As Exception
            Throw ex
        Finally
            objData.Dispose()
        End Try
        Return objList
    End Function

    ''' <summary>
    ''' Returns a collection of WC_Event objects. This function takes in a list of event IDs to load.
    ''' </summary>
    ''' <param name="EventIds"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetEventList(ByVal EventIds As List(Of Integer), Optional ByVal IncludeAll As Boolean = False) As List(Of WC_Event)
        Dim objOutputList As New List(Of WC_Event)
        Dim objData As WC_Data = InitializeDataAccessLayer()

        Try
            ' IncludeAll puts a placeholder named "All Events" with ID 0 at the front, ahead of
            ' the sorted results. It has no mapped data and is added even when EventIds is empty.
            If IncludeAll Then
                Dim objTempEvent As New WC_Event
                objTempEvent.EventName = "All Events"
                objTempEvent.EventId = 0
                objOutputList.Add(objTempEvent)
            End If

            ' An empty ID list skips the query, since an empty IN list is not valid SQL.
            If EventIds.Count > 0 Then

                ' Rather than query one event at a time to extract item information
                ' we query one query to pull back a list of items. Likewise, we write
                ' one query to pull back all event price restrictions, and promo codes.

                Dim xmlCommand As XElement = <xml>
WITH tmpRevenue as (
	SELECT EventSignUps.EventID, SUM(AdjustedLineItemAmount) as InvoicedAmount, SUM(AdjustedPaymentAmount) as PaidAmount
	FROM Invoice_View WITH(NOLOCK)
		LEFT JOIN EventSignUps ON InvoiceLineItem_EventSignUpID = EventSignUps.EventSignUpID
	GROUP BY EventSignUps.EventID
)
SELECT EventList.*
	, ISNULL(Profile.ReportName, '') as ProfileName
	, tmpRevenue.InvoicedAmount 
	, tmpRevenue.PaidAmount 
	, SignUpCount = ISNULL((SELECT Count(*) FROM EventSignUps WITH(NOLOCK) WHERE EventSignUps.EventID = EventList.EventID), 0)
	, AttendeeCount = 
			CASE EventList.Version
                WHEN 3 THEN
                    ISNULL((SELECT Count(*) FROM EventAttendeeHeader WITH(NOLOCK) WHERE EventAttendeeHeader.EventID = EventList.EventID), 0)
                ELSE
                    ISNULL((SELECT Count(*) FROM EventAttendees WITH(NOLOCK) WHERE EventAttendees.EventID = EventList.EventID), 0)
            END
	, PendingRegistrations = ISNULL((
			SELECT CASE EventList.Version
                WHEN 3 THEN (
                    SELECT Count(*)
                    FROM EventRegistrationHeader WITH(NOLOCK)
					WHERE EventRegistrationHeader.EventID = EventList.EventID And (EventRegistrationHeader.ProfileID = 0 Or EventRegistrationHeader.ProfileID is null)
                )
				WHEN 2 THEN (
					SELECT Count(*) 
					FROM EventSignUps WITH(NOLOCK) 
					WHERE EventSignUps.EventID = EventList.EventID And EventSignUps.ProfileID = 0
				)
				WHEN 0 THEN (
					SELECT COUNT(*)
					FROM EventSignUpsHT WITH(NOLOCK)
					WHERE EventSignUpsHT.EventID = EventList.EventID
				)
			END			
		), 0)
	, PotentialAttendeeCount = ISNULL((SELECT SUM(EventPrice.AttendeesForItem * EventSignUps.Quantity) FROM EventPrice WITH(NOLOCK) Inner JOIN EventSignUps WITH(NOLOCK) on EventPrice.EventPriceID = EventSignUps.EventPriceID WHERE EventSignUps.EventID = EventList.EventID), 0)
	, ItemHasCECredits = (SELECT CASE WHEN (SELECT COUNT(*) FROM EventPriceCreditType WHERE EventPriceID in (SELECT EventPriceID FROM EventPrice WITH(NOLOCK) WHERE EventID = EventList.EventId)) > 0 THEN CAST(1 as Bit) ELSE Cast(0 as bit) END)
	, CalendarTypes = ((SELECT CASE WHEN OrgEvent = 1 THEN 'Organizational ' ELSE '' END) + (SELECT CASE WHEN IsPublic = 1 THEN 'Public ' ELSE '' END) + (SELECT CASE WHEN Membersonly = 1 THEN 'Member ' ELSE '' END) + (SELECT CASE WHEN Internal = 1 THEN 'Internal' ELSE '' END)) 
FROM EventList WITH(NOLOCK) 
	LEFT OUTER JOIN Profile WITH(NOLOCK) on EventList.ProfileID = Profile.ProfileID
	LEFT JOIN tmpRevenue ON EventList.EventId = tmpRevenue.EventId
WHERE EventList.EventId in ([[EventIDs]])
ORDER BY EventDate ASC
                                                       </xml>

                ' The SQL is held in a VB XML literal and read through .Value. Any < or & added to
                ' it must be written as &lt; or &amp;, or the literal will not parse. [[EventIDs]]
                ' is replaced with the comma-separated IDs.
                Dim sql = xmlCommand.Value.Replace("[[EventIDs]]", WC_ListHelper.ConvertListToCommaSeperatedString(EventIds, False))

                ' Each event comes back with computed columns: invoiced and paid sums grouped by
                ' event, a sign-up count, and attendee and pending counts chosen by Version.
                ' Version 3 counts attendee headers and other versions count EventAttendees.
                ' Pending handles versions 3, 2 and 0; any other version yields NULL, which
                ' becomes 0. PotentialAttendeeCount sums AttendeesForItem times Quantity, so an
                ' item for 2 attendees bought 3 times adds 6. Rows are ordered by EventDate.
                objData.OpenDataReader(sql)
                Do While objData.DataReader.Read
                    Dim objEvent As New WC_Event
                    ' Depending on this instance's Include flags, mapping may start several more
                    ' queries for each event, so the cost grows with both the number of IDs and
                    ' the number of flags turned on.
                    Me.MapDataToObject(objData.DataReader, objEvent)
                    ' The snapshot is taken after mapping, so derived values such as rewritten
                    ' links count as part of the loaded state.
                    objEvent.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    objOutputList.Add(objEvent)
                Loop
                objData.CloseDataReader()
            End If


        Catch ex As Exception
            Throw ex
        Finally
            objData.Dispose()
        End Try

        Return objOutputList
    End Function

    Public Function GetEvent(ByVal EventID As Integer) As WC_Event

        ' Starts as an empty WC_Event and is returned that way when the ID is not found, so
        ' callers get an object with EventId 0 rather than Nothing. The flags in effect are
        ' whatever this instance already holds.
        Dim objOutput As New WC_Event

        Dim objEventList As New List(Of WC_Event)
        Dim listOfEventIDs As New List(Of Integer)
        Dim objData As WC_Data = InitializeDataAccessLayer()

        Try
            listOfEventIDs.Add(EventID)
            objEventList = Me.GetEventList(listOfEventIDs)
        Catch ex As Exception
            Throw ex
        Finally
            objData.Dispose()
        End Try

        If objEventList.Count <> 0 Then
            objOutput = objEventList(0)
        End If

        Return objOutput

    End Function

    Public Function GetEventWithEventItems(ByVal EventID As Integer) As WC_Event

        ' Only these flags are set. CE credits, restrictions, fees, attendees and sign-ups keep
        ' their earlier values, so the result depends on what this instance was used for before.
        Me.IncludeEventItemsInDataMapping = True
        Me.IncludeEventSponsorsInDataMapping = False
        Me.IncludeEventCustomFieldsInDataMapping = False
        Me.IncludeEventPromoCodesInDataMapping = False
        Me.IncludeEventEventSignUpNotificationsInDataMapping = False
        Me.IncludeURLInDataMapping = True

        Dim objOutput As New WC_Event
        Dim objEventList As New List(Of WC_Event)
        Dim listOfEventIDs As New List(Of Integer)
        Dim objData As WC_Data = InitializeDataAccessLayer()

        Try
            listOfEventIDs.Add(EventID)
            objEventList = Me.GetEventList(listOfEventIDs)
        Catch ex As Exception
            Throw ex
        Finally
            objData.Dispose()
        End Try

        If objEventList.Count <> 0 Then
            objOutput = objEventList(0)
        End If

        Return objOutput


    End Function

    Public Function GetEventWithEventItemsAndSponsors(ByVal EventID As Integer) As WC_Event

        ' Same as GetEventWithEventItems plus sponsors; the other flags and any cached promo
        ' manager stay as they were.
        Me.IncludeEventItemsInDataMapping = True
        Me.IncludeEventSponsorsInDataMapping = True
        Me.IncludeEventCustomFieldsInDataMapping = False
        Me.IncludeEventPromoCodesInDataMapping = False
        Me.IncludeEventEventSignUpNotificationsInDataMapping = False
        Me.IncludeURLInDataMapping = True
        Dim objOutput As New WC_Event

        Dim objEventList As New List(Of WC_Event)
        Dim listOfEventIDs As New List(Of Integer)
        Dim objData As WC_Data = InitializeDataAccessLayer()

        Try
            listOfEventIDs.Add(EventID)
            objEventList = Me.GetEventList(listOfEventIDs)
        Catch ex As Exception
            Throw ex
        Finally
            objData.Dispose()
        End Try

        If objEventList.Count <> 0 Then
            objOutput = objEventList(0)
        End If

        Return objOutput


    End Function

    ''' <summary>
    ''' Retrieves event and associated record children (event items, event sponsor, event custom reg fields, 
    ''' event promo codes, and event sign up notifications.
    ''' </summary>
    ''' <param name="EventID"></param>
    ''' <returns></returns>
    Public Function GetEventWithEventItemsSponsorsPromoCodesSignUpNotificationsAndRegFields(ByVal EventID As Integer) As WC_Event

        ' Sets every flag that CopyEvent and SaveBatchEventSetupData rely on: items with CE
        ' credits and restrictions, sponsors, fields, promo codes, notifications and fees. The
        ' attendee and sign-up flags are left as they were.
        Me.IncludeEventItemsInDataMapping = True
        Me.IncludeEventSponsorsInDataMapping = True
        Me.IncludeEventCustomFieldsInDataMapping = True
        Me.IncludeEventPromoCodesInDataMapping = True
        Me.IncludeEventEventSignUpNotificationsInDataMapping = True
        Me.IncludeEventItemCEUsInDataMapping = True
        Me.IncludeEventItemRestrictionsInDataMapping = True
        Me.IncludeEventFeesInDataMapping = True
        Me.IncludeURLInDataMapping = True

        'Include these by default since we are in details screen
        Me.mobj_PromoManager = New WC_PromoCodeManager
        ' A fresh promo manager replaces any cached one. The loaded promo codes then include the
        ' item associations and adjustment type that SaveBatchEventSetupData uses, plus use counts
        ' and discount aggregates.
        Me.mobj_PromoManager.IncludeEventPriceIDAssociationsInDataMapping = True
        Me.mobj_PromoManager.IncludeEventUseCountInDataMapping = True
        Me.mobj_PromoManager.IncludeAdjustementTypeInDataMapping = True
        Me.mobj_PromoManager.IncludeEventDiscountAggregateInDataMapping = True


        Dim objEvent As New WC_Event
        Dim objEventList As New List(Of WC_Event)
        Dim listOfEventIDs As New List(Of Integer)
        Dim objData As WC_Data = InitializeDataAccessLayer()

        Try
            listOfEventIDs.Add(EventID)
            objEventList = Me.GetEventList(listOfEventIDs)
        Catch ex As Exception
            Throw ex
        Finally
            objData.Dispose()
        End Try

        ' If the event is not found, the empty result still gets an empty fee list, so code that
        ' counts EventFees does not hit Nothing.
        If objEventList.Count > 0 Then
            objEvent = objEventList(0)
        Else
            objEvent.EventFees = New List(Of WC_EventFee)
        End If

        Return objEvent
    End Function

    Public Function GetEventsFromEventSignUpIDs(ByVal EventSignUpIDs As List(Of Integer)) As List(Of WC_Event)
        Dim objOutput As New List(Of WC_Event)
        Dim listOfEventIDs As New List(Of Integer)
        Dim objData As WC_Data = InitializeDataAccessLayer()

        Try
            Dim SQL As String = "Select EventID From EventSignUps Where EventSignUpID in (" & WC_ListHelper.ConvertListOfIntegerToCSV(EventSignUpIDs) & ")"

            objData.OpenDataReader(SQL)
            Do While objData.DataReader.Read
                listOfEventIDs.Add(objData.DataReader.GetInt32(0))
            Loop
            objData.CloseDataReader()

            objOutput = Me.GetEventList(listOfEventIDs)

        Catch ex As Exception
            Throw ex
        Finally
            objData.Dispose()
        End Try

        Return objOutput
    End Function

    ''' <summary>
    ''' This method returns the IDs of the events of the given version from the database.
    ''' </summary>
    ''' <param name="Version">Specify the version of object to return</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function GetEventIDsByVersion(Version As Integer) As List(Of Integer)
        Dim listOfEventIDs As New List(Of Integer)
        Dim strVersions = "0,1"
        If Version = 2 Then
            strVersions = "2"
        End If

        If Version = 0 Or Version = 1 Or Version = 2 Or Version = 3 Then
            Dim objData As New WC_Data("")

            Try

                Dim strSQL As String

                strSQL = "Select EventID From EventList Where Version in (" & strVersions.ToString() & ")"

                objData.OpenDataReader(strSQL)
                Do While objData.DataReader.Read
                    listOfEventIDs.Add(objData.DataReader.GetInt32(0))
                Loop
                objData.CloseDataReader()

            Catch ex As Exception
                Throw ex
            Finally
                objData.Dispose()
            End Try
        End If
        Return listOfEventIDs
    End Function

    Public Function GetEventFromEventSignUpID(ByVal EventSignUpID As Integer) As WC_Event
        Dim objOutput As New WC_Event
        Dim objEvent As New List(Of WC_Event)
        Dim listOfEventIDs As New List(Of Integer)
        Dim objData As WC_Data = InitializeDataAccessLayer()

        Try

            Dim SQL As String = "Select EventID From EventSignUps Where EventSignUpID = " & EventSignUpID.ToString

            objData.OpenDataReader(SQL)
            Do While objData.DataReader.Read
                listOfEventIDs.Add(objData.DataReader.GetInt32(0))
            Loop
            objData.CloseDataReader()

            objEvent = Me.GetEventList(listOfEventIDs)

            If objEvent.Count > 0 Then
                objOutput = objEvent(0)
            End If

        Catch ex As Exception
            Throw ex
        Finally
            objData.Dispose()
        End Try

        Return objOutput
    End Function

    ''' <summary>
    ''' Retrieves event and associated record children (event items, event sponsor, event custom reg fields, 
    ''' event promo codes, and event sign up notifications.
    ''' </summary>
    ''' <param name="EventID"></param>
    ''' <returns></returns>
    Public Function GetEventWithEventItemsSponsorsPromoCodesSignUpNotificationsRegFields(ByVal EventID As Integer) As WC_Event

        ' Like the …AndRegFields loader, but it leaves the fee flag unchanged and turns attendees
        ' off. Its promo manager also omits the discount aggregate.
        Me.IncludeEventItemsInDataMapping = True
        Me.IncludeEventSponsorsInDataMapping = True
        Me.IncludeEventCustomFieldsInDataMapping = True
        Me.IncludeEventPromoCodesInDataMapping = True
        Me.IncludeEventEventSignUpNotificationsInDataMapping = True
        Me.IncludeEventItemCEUsInDataMapping = True
        Me.IncludeEventItemRestrictionsInDataMapping = True
        Me.IncludeAttendeesInDataMapping = False
        Me.IncludeURLInDataMapping = True

        'Include these by default since we are in details screen
        Me.mobj_PromoManager = New WC_PromoCodeManager
        Me.mobj_PromoManager.IncludeEventPriceIDAssociationsInDataMapping = True
        Me.mobj_PromoManager.IncludeEventUseCountInDataMapping = True
        Me.mobj_PromoManager.IncludeAdjustementTypeInDataMapping = True

        Dim objOutput As New WC_Event
        Dim objEvent As New List(Of WC_Event)
        Dim listOfEventIDs As New List(Of Integer)
        Dim objData As WC_Data = InitializeDataAccessLayer()

        Try
            listOfEventIDs.Add(EventID)
            objEvent = Me.GetEventList(listOfEventIDs)
        Catch ex As Exception
            Throw ex
        Finally
            objData.Dispose()
        End Try

        If objEvent.Count > 0 Then
            objOutput = objEvent(0)
        End If

        Return objOutput
    End Function

    ''' <summary>
    ''' Retrieves event and associated record children (event items, event sponsor, event custom reg fields, 
    ''' event promo codes, and event sign up notifications.
    ''' </summary>
    ''' <param name="EventID"></param>
    ''' <returns></returns>
    Public Function GetEventWithEventItemsSponsorsPromoCodesSignUpNotificationsRegFieldsAndAttendees(ByVal EventID As Integer) As WC_Event

        Me.IncludeEventItemsInDataMapping = True
        Me.IncludeEventSponsorsInDataMapping = True
        Me.IncludeEventCustomFieldsInDataMapping = True
        Me.IncludeEventPromoCodesInDataMapping = True
        Me.IncludeEventEventSignUpNotificationsInDataMapping = True
        Me.IncludeEventItemCEUsInDataMapping = True
        Me.IncludeEventItemRestrictionsInDataMapping = True
        ' The only loader that turns attendees on; otherwise it matches the …RegFields variant.
        Me.IncludeAttendeesInDataMapping = True
        Me.IncludeURLInDataMapping = True

        'Include these by default since we are in details screen
        Me.mobj_PromoManager = New WC_PromoCodeManager
        Me.mobj_PromoManager.IncludeEventPriceIDAssociationsInDataMapping = True
        Me.mobj_PromoManager.IncludeEventUseCountInDataMapping = True
        Me.mobj_PromoManager.IncludeAdjustementTypeInDataMapping = True

        Dim objOutput As New WC_Event
        Dim objEvent As New List(Of WC_Event)
        Dim listOfEventIDs As New List(Of Integer)
        Dim objData As WC_Data = InitializeDataAccessLayer()

        Try
            listOfEventIDs.Add(EventID)
            objEvent = Me.GetEventList(listOfEventIDs)
        Catch ex As Exception
            Throw ex
        Finally
            objData.Dispose()
        End Try

        If objEvent.Count > 0 Then
            objOutput = objEvent(0)
        End If

        Return objOutput
    End Function

    Public Function GetEventAsListOfEvents(ByVal EventID As Integer) As List(Of WC_Event)

        ' Returns the list from GetEventList as is: empty when the ID is not found, one event
        ' otherwise.
        Dim objOutput As New List(Of WC_Event)

        Dim listOfEventIDs As New List(Of Integer)
        Dim objData As WC_Data = InitializeDataAccessLayer()

        Try
            listOfEventIDs.Add(EventID)
            objOutput = Me.GetEventList(listOfEventIDs)
        Catch ex As Exception
            Throw ex
        Finally
            objData.Dispose()
        End Try

        Return objOutput

    End Function

    Public Function GetUpcomingEvents() As List(Of WC_Event)
        Dim objOutputList As New List(Of WC_Event)
        Dim listOfEventIDs As New List(Of Integer)
        Dim objData As WC_Data = InitializeDataAccessLayer()

        Try

            ' "Upcoming" here means a start date of today or later, so an event that started
            ' yesterday and runs all week is left out.
            Dim SQL As String = "Select EventID From EventList Where EventDate  >= '" & Date.Today.ToShortDateString() & "'"

            objData.OpenDataReader(SQL)
            Do While objData.DataReader.Read
                listOfEventIDs.Add(objData.DataReader.GetInt32(0))
            Loop
            objData.CloseDataReader()

            objOutputList = Me.GetEventList(listOfEventIDs)

        Catch ex As Exception
            Throw ex
        Finally
            objData.Dispose()
        End Try

        Return objOutputList
    End Function

    Public Function GetUpcomingEventsThatAreNotCommunityEvents() As List(Of WC_Event)
        Dim objOutputList As New List(Of WC_Event)
        Dim listOfEventIDs As New List(Of Integer)
        Dim objData As WC_Data = InitializeDataAccessLayer()

        Try

            ' Excludes events flagged public and nothing else: public plus organizational stays,
            ' public only is dropped. The filter uses EventEndDate, so an event already under way
            ' but not yet ended is included.
            Dim SQL As String = "Select EventID From EventList Where not(IsPublic = 1 And OrgEvent = 0 And MembersOnly = 0 And Internal = 0 ) And EventEndDate  >= '" & Date.Today.ToShortDateString() & "'"

            objData.OpenDataReader(SQL)
            Do While objData.DataReader.Read
                listOfEventIDs.Add(objData.DataReader.GetInt32(0))
            Loop
            objData.CloseDataReader()

            objOutputList = Me.GetEventList(listOfEventIDs)

        Catch ex As Exception
            Throw ex
        Finally
            objData.Dispose()
        End Try

        Return objOutputList
    End Function

    Public Function GetEventsThatAreNotCommunityEventsStartingOnAGivenDate(ByVal EventStartDate As Date) As List(Of WC_Event)
        Dim objOutputList As New List(Of WC_Event)
        Dim listOfEventIDs As New List(Of Integer)
        Dim objData As WC_Data = InitializeDataAccessLayer()

        Try

            ' Selects events whose start falls on the given calendar day, from that day's midnight
            ' up to but not including the next midnight. The query filters by date only.
            Dim SQL As String = "Select EventId From EventList Where EventDate >= '" & EventStartDate.ToShortDateString & "' And EventDate < '" & CDate(EventStartDate.ToShortDateString).AddDays(1) & "'"

            objData.OpenDataReader(SQL)
            Do While objData.DataReader.Read
                listOfEventIDs.Add(objData.DataReader.GetInt32(0))
            Loop
            objData.CloseDataReader()

            objOutputList = Me.GetEventList(listOfEventIDs)

        Catch ex As Exception
            Throw ex
        Finally
            objData.Dispose()
        End Try

        Return objOutputList
    End Function

    Public Function GetEventsWithPendingRegistrations() As List(Of WC_Event)
        Dim objOutputList As New List(Of WC_Event)
        Dim listOfEventIDs As New List(Of Integer)
        Dim objData As WC_Data = InitializeDataAccessLayer()

        Try

            ' Returns one ID per held sign-up, so an event with three pending rows appears three
            ' times; GetEventList's IN clause still loads it once.
            Dim SQL As String = "Select EventID From EventSignUpsHT"

            objData.OpenDataReader(SQL)
            Do While objData.DataReader.Read
                listOfEventIDs.Add(objData.DataReader.GetInt32(0))
            Loop
            objData.CloseDataReader()

            objOutputList = Me.GetEventList(listOfEventIDs)

        Catch ex As Exception
            Throw ex
        Finally
            objData.Dispose()
        End Try

        Return objOutputList
    End Function

    Public Shared Function GetEventStartAndEndDate(ByVal EventID As Integer, Optional ByVal ConnectionString As String = "") As List(Of Date)
        Dim listOfDates As New List(Of Date)
        Dim objData As WC_Data
        If ConnectionString <> "" Then
            objData = New WC_Data(ConnectionString)
        Else
            objData = New WC_Data("")
        End If


        Try

            Dim SQL As String


            ' Adds start then end for the matching row, so a found event gives a two-item list and
            ' an unknown ID an empty one. GetDateTime throws if either column is NULL.
            SQL = "Select EventDate, EventEndDate From EventList Where EventID = " & EventID.ToString

            objData.OpenDataReader(SQL)
            Do While objData.DataReader.Read
                listOfDates.Add(objData.DataReader.GetDateTime(0))
                listOfDates.Add(objData.DataReader.GetDateTime(1))
            Loop

        Catch ex As Exception
            Throw ex
        Finally
            objData.Dispose()
        End Try

        Return listOfDates
    End Function

    ''' <summary>
    ''' Retrieves total amount under an event - adjusted line item amounts (also includes associated custom reg fields)
    ''' </summary>
    ''' <param name="EventID">ID of event for which invoiced total is being retrieved</param>
    Public Function GetEventAdjustedInvoiceTotal(ByVal EventID As Integer) As Double
        Dim dblTotalValue As Double = 0

        Dim objData As WC_Data = InitializeDataAccessLayer()

        Try

            ' Sums the adjusted line amounts of every invoice line tied to any sign-up of the
            ' event.
            Dim sql As String = "SELECT SUM(AdjustedLineItemAmount) FROM Invoice_View WHERE InvoiceLineItem_EventSignUpID IN (SELECT EventSignUpID FROM EventSignUps WHERE EventSignUps.EventID = " & EventID.ToString & ")"
            dblTotalValue = objData.ExecuteScalarCommand(sql, WC_Data.ExpectedType.NumberType)
        Catch ex As Exception
            Throw ex
        End Try


        Return dblTotalValue
    End Function

    Public Function GetEventMaximumAttendees(ByVal EventID As Integer) As Integer
        Dim intMaximumAttendees As Integer = 0

        Dim objData As WC_Data = InitializeDataAccessLayer()

        Try

            ' Capacity is the sum over items of attendees per item times items available: 50
            ' single-attendee items plus 10 two-person items give 70.
            Dim sql As String = "SELECT SUM(AttendeesForItem * MaxItemsAvail) FROM EventPrice WHERE EventID = " & EventID
            intMaximumAttendees = objData.ExecuteScalarCommand(sql, WC_Data.ExpectedType.NumberType)
        Catch ex As Exception
            Throw ex
        End Try

        Return intMaximumAttendees

    End Function

    ''' <summary>
    ''' This method accepts an event ID and returns the number of surveys associated with the event item.
    ''' </summary>
    ''' <param name="EventID">ID of event for which survey count is being retrieved</param>
    ''' <returns></returns>
    Public Function GetEventSurveyCount(ByVal EventID As Integer) As Integer
        Dim intSurveyCount As Integer = 0

        Dim objData As WC_Data = InitializeDataAccessLayer()

        Try
            ' Each Survey row is matched once by the IN list, so a survey shared by several items
            ' counts once. IDs of zero or below return 0 without a query.
            If EventID > 0 Then
                Dim sql As String = "Select count(*) from Survey where SurveyID in (select EventPrice.SurveyID from EventPrice Where EventPrice.EventID = " & EventID.ToString & ")"

                intSurveyCount = objData.ExecuteScalarCommand(sql, WC_Data.ExpectedType.NumberType)
            End If

        Catch ex As Exception
            Throw ex
        End Try

        Return intSurveyCount
    End Function

    ''' <summary>
    ''' Checks if an event id has any sign ups which have not all been invoiced and also
    ''' cost money.
    ''' </summary>
    ''' <param name="EventID">The ID of event.</param>
    ''' <returns>True if the event contains any sign ups which need invoices.</returns>
    ''' <remarks></remarks>
    Public Function CheckIfEventHasSignUpsNeedingInvoices(ByVal EventID As Integer) As Boolean
        Dim intCount As Integer = 0

        Dim objData As WC_Data = InitializeDataAccessLayer()

        Try

            If EventID > 0 Then
                ' A sign-up counts when it has no invoice line items, is not marked DoNotInvoice
                ' and is for an item with a nonzero unit price. Of three sign-ups where one is
                ' invoiced, one is DoNotInvoice and one is for a free item, none count, and the
                ' result is False.
                Dim sql As String = "SELECT COUNT(*) FROM EventSignUps INNER JOIN EventList ON EventSignUps.EventID = EventList.EventId INNER JOIN EventPrice ON EventSignUps.EventPriceID = EventPrice.EventPriceID WHERE (SELECT COUNT(LineItemID) FROM InvoiceLineItem WHERE InvoiceLineItem.EventSignUpID = EventSignUps.EventSignUpID) = 0 AND EventSignUps.DoNotInvoice <> 1 AND EventPrice.UnitPrice <> 0 AND EventList.EventID = " & EventID.ToString

                intCount = objData.ExecuteScalarCommand(sql, WC_Data.ExpectedType.NumberType)

            End If

        Catch ex As Exception
            Throw ex
        Finally
            objData.Dispose()
        End Try

        If intCount > 0 Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Gets the count of pending registrations associated with a given event
    ''' </summary>
    ''' <param name="EventID"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetEventPendingRegistrationCount(ByVal EventID As Integer) As Integer
        Dim intCount As Integer = 0

        Dim objData As WC_Data = InitializeDataAccessLayer()

        Try
            If EventID > 0 Then
                ' Counts only EventSignUpsHT rows, whatever the event's Version, whereas
                ' GetEventList's PendingRegistrations column picks its table by Version.
                Dim sql As String = "SELECT COUNT(*) FROM EventSignUpsHT WHERE EventID = " & EventID.ToString
                intCount = objData.ExecuteScalarCommand(sql, WC_Data.ExpectedType.NumberType)
            End If
        Catch ex As Exception
            Throw ex
        Finally
            objData.Dispose()
        End Try


        Return intCount
    End Function

    Public Sub MapDataToObject(ByVal DataReader As SqlClient.SqlDataReader, ByVal obj As WC_Event)

        ' Every column is guarded by a presence check, so this method maps any SELECT that returns
        ' a subset of these names. Absent columns leave the object's values untouched.
        If WC_Data.DataReaderHasColumn("EventId", DataReader) = True Then obj.EventId = WC_Data.GetDataReaderItemValue("EventId", DataReader)
        If WC_Data.DataReaderHasColumn("EventTime", DataReader) = True Then obj.EventTime = WC_Data.GetDataReaderItemValue("EventTime", DataReader)
        If WC_Data.DataReaderHasColumn("EndTime", DataReader) = True Then obj.EndTime = WC_Data.GetDataReaderItemValue("EndTime", DataReader)
        If WC_Data.DataReaderHasColumn("EventDate", DataReader) = True Then obj.EventDate = WC_Data.GetDataReaderItemValue("EventDate", DataReader)
        If WC_Data.DataReaderHasColumn("EventEndDate", DataReader) = True Then obj.EventEndDate = WC_Data.GetDataReaderItemValue("EventEndDate", DataReader)
        If WC_Data.DataReaderHasColumn("EventType", DataReader) = True Then obj.EventType = WC_Data.GetDataReaderItemValue("EventType", DataReader)
        ' Keeps the stored HTML in Descr and an HTML-stripped copy in DescrTextOnly.
        If WC_Data.DataReaderHasColumn("Descr", DataReader) = True Then
            obj.Descr = WC_Data.GetDataReaderItemValue("Descr", DataReader)
            obj.DescrTextOnly = WC_HTMLUtilities.StripHTMLTags(obj.Descr)
        End If
        If WC_Data.DataReaderHasColumn("DateCreated", DataReader) = True Then obj.DateCreated = WC_Data.GetDataReaderItemValue("DateCreated", DataReader)
        If WC_Data.DataReaderHasColumn("DateChanged", DataReader) = True Then obj.DateChanged = WC_Data.GetDataReaderItemValue("DateChanged", DataReader)
        If WC_Data.DataReaderHasColumn("Location", DataReader) = True Then obj.Location = WC_Data.GetDataReaderItemValue("Location", DataReader)
        If WC_Data.DataReaderHasColumn("Phone", DataReader) = True Then obj.Phone = WC_Data.GetDataReaderItemValue("Phone", DataReader)
        If WC_Data.DataReaderHasColumn("Email", DataReader) = True Then obj.Email = WC_Data.GetDataReaderItemValue("Email", DataReader)
        If WC_Data.DataReaderHasColumn("RelatedWebsite", DataReader) = True Then
            obj.RelatedWebsite = WC_Data.GetDataReaderItemValue("RelatedWebsite", DataReader)
            ' The stored website text is passed through WC_URLUtilities.GetValidExternalURL before
            ' it is kept.
            obj.RelatedWebsite = WC_URLUtilities.GetValidExternalURL(obj.RelatedWebsite)
        End If
        If WC_Data.DataReaderHasColumn("EventName", DataReader) = True Then obj.EventName = WC_Data.GetDataReaderItemValue("EventName", DataReader)
        If WC_Data.DataReaderHasColumn("MaxAttendees", DataReader) = True Then obj.MaxAttendees = WC_Data.GetDataReaderItemValue("MaxAttendees", DataReader)
        If WC_Data.DataReaderHasColumn("Address1", DataReader) = True Then obj.Address1 = WC_Data.GetDataReaderItemValue("Address1", DataReader)
        If WC_Data.DataReaderHasColumn("Address2", DataReader) = True Then obj.Address2 = WC_Data.GetDataReaderItemValue("Address2", DataReader)
        If WC_Data.DataReaderHasColumn("City", DataReader) = True Then obj.City = WC_Data.GetDataReaderItemValue("City", DataReader)
        If WC_Data.DataReaderHasColumn("State", DataReader) = True Then obj.State = WC_Data.GetDataReaderItemValue("State", DataReader)
        If WC_Data.DataReaderHasColumn("Zip", DataReader) = True Then obj.Zip = WC_Data.GetDataReaderItemValue("Zip", DataReader)
        If WC_Data.DataReaderHasColumn("ZipExt", DataReader) = True Then obj.ZipExt = WC_Data.GetDataReaderItemValue("ZipExt", DataReader)
        If WC_Data.DataReaderHasColumn("OrgEvent", DataReader) = True Then obj.OrgEvent = WC_Data.GetDataReaderItemValue("OrgEvent", DataReader)
        If WC_Data.DataReaderHasColumn("IsPublic", DataReader) = True Then obj.IsPublic = WC_Data.GetDataReaderItemValue("IsPublic", DataReader)
        If WC_Data.DataReaderHasColumn("MembersOnly", DataReader) = True Then obj.MembersOnly = WC_Data.GetDataReaderItemValue("MembersOnly", DataReader)
        If WC_Data.DataReaderHasColumn("Internal", DataReader) = True Then obj.Internal = WC_Data.GetDataReaderItemValue("Internal", DataReader)
        If WC_Data.DataReaderHasColumn("ProfileID", DataReader) = True Then obj.ProfileID = WC_Data.GetDataReaderItemValue("ProfileID", DataReader)
        If WC_Data.DataReaderHasColumn("Closed", DataReader) = True Then obj.Closed = WC_Data.GetDataReaderItemValue("Closed", DataReader)
        If WC_Data.DataReaderHasColumn("AssignedTo", DataReader) = True Then obj.AssignedTo = WC_Data.GetDataReaderItemValue("AssignedTo", DataReader)
        If WC_Data.DataReaderHasColumn("DisableRegistration", DataReader) = True Then obj.DisableRegistration = WC_Data.GetDataReaderItemValue("DisableRegistration", DataReader)
        If WC_Data.DataReaderHasColumn("SendQuestionsToEmail", DataReader) = True Then obj.SendQuestionsToEmail = WC_Data.GetDataReaderItemValue("SendQuestionsToEmail", DataReader)
        If WC_Data.DataReaderHasColumn("SpecialRegistrationURL", DataReader) = True Then obj.SpecialRegistrationURL = WC_Data.GetDataReaderItemValue("SpecialRegistrationURL", DataReader)
        If WC_Data.DataReaderHasColumn("ProjectID", DataReader) = True Then obj.ProjectID = WC_Data.GetDataReaderItemValue("ProjectID", DataReader)
        If WC_Data.DataReaderHasColumn("FreeEvent", DataReader) = True Then obj.FreeEvent = WC_Data.GetDataReaderItemValue("FreeEvent", DataReader)
        If WC_Data.DataReaderHasColumn("AcceptAmex", DataReader) = True Then obj.AcceptAmex = WC_Data.GetDataReaderItemValue("AcceptAmex", DataReader)
        If WC_Data.DataReaderHasColumn("AcceptMasterCard", DataReader) = True Then obj.AcceptMasterCard = WC_Data.GetDataReaderItemValue("AcceptMasterCard", DataReader)
        If WC_Data.DataReaderHasColumn("AcceptVisa", DataReader) = True Then obj.AcceptVisa = WC_Data.GetDataReaderItemValue("AcceptVisa", DataReader)
        If WC_Data.DataReaderHasColumn("AcceptDiscover", DataReader) = True Then obj.AcceptDiscover = WC_Data.GetDataReaderItemValue("AcceptDiscover", DataReader)
        If WC_Data.DataReaderHasColumn("AcceptBillSignUp", DataReader) = True Then obj.AcceptBillSignUp = WC_Data.GetDataReaderItemValue("AcceptBillSignUp", DataReader)
        If WC_Data.DataReaderHasColumn("AcceptPayAtDoor", DataReader) = True Then obj.AcceptPayAtDoor = WC_Data.GetDataReaderItemValue("AcceptPayAtDoor", DataReader)
        If WC_Data.DataReaderHasColumn("MapLink", DataReader) = True Then obj.MapLink = WC_Data.GetDataReaderItemValue("MapLink", DataReader)
        If WC_Data.DataReaderHasColumn("WeatherLink", DataReader) = True Then obj.WeatherLink = WC_Data.GetDataReaderItemValue("WeatherLink", DataReader)
        If WC_Data.DataReaderHasColumn("EntityID", DataReader) = True Then obj.EntityID = WC_Data.GetDataReaderItemValue("EntityID", DataReader)
        If WC_Data.DataReaderHasColumn("ConfirmationMessage", DataReader) = True Then obj.ConfirmationMessage = WC_Data.GetDataReaderItemValue("ConfirmationMessage", DataReader)
        If WC_Data.DataReaderHasColumn("MinAttendees", DataReader) = True Then obj.MinAttendees = WC_Data.GetDataReaderItemValue("MinAttendees", DataReader)
        If WC_Data.DataReaderHasColumn("MinAttendeesActionDate", DataReader) = True Then obj.MinAttendeesActionDate = WC_Data.GetDataReaderItemValue("MinAttendeesActionDate", DataReader)
        If WC_Data.DataReaderHasColumn("ImageFileName", DataReader) = True Then obj.ImageFileName = WC_Data.GetDataReaderItemValue("ImageFileName", DataReader)
        If WC_Data.DataReaderHasColumn("ImageCaption", DataReader) = True Then obj.ImageCaption = WC_Data.GetDataReaderItemValue("ImageCaption", DataReader)
        If WC_Data.DataReaderHasColumn("ShortDescr", DataReader) = True Then obj.ShortDescr = WC_Data.GetDataReaderItemValue("ShortDescr", DataReader)
        If WC_Data.DataReaderHasColumn("ShowMap", DataReader) = True Then obj.ShowMap = WC_Data.GetDataReaderItemValue("ShowMap", DataReader)
        If WC_Data.DataReaderHasColumn("UseOrgAddress", DataReader) = True Then obj.UseOrgAddress = WC_Data.GetDataReaderItemValue("UseOrgAddress", DataReader)
        If WC_Data.DataReaderHasColumn("ImageURL", DataReader) = True Then obj.ImageURL = WC_Data.GetDataReaderItemValue("ImageURL", DataReader)
        If WC_Data.DataReaderHasColumn("RepeatingEventID", DataReader) = True Then obj.RepeatingEventID = WC_Data.GetDataReaderItemValue("RepeatingEventID", DataReader)
        If WC_Data.DataReaderHasColumn("FeaturedEvent", DataReader) = True Then obj.FeaturedEvent = WC_Data.GetDataReaderItemValue("FeaturedEvent", DataReader)
        If WC_Data.DataReaderHasColumn("CCGatewayID", DataReader) = True Then obj.CCGatewayID = WC_Data.GetDataReaderItemValue("CCGatewayID", DataReader)
        If WC_Data.DataReaderHasColumn("RegEmailVisible", DataReader) = True Then obj.RegEmailVisible = WC_Data.GetDataReaderItemValue("RegEmailVisible", DataReader)
        If WC_Data.DataReaderHasColumn("RegEmailRequired", DataReader) = True Then obj.RegEmailRequired = WC_Data.GetDataReaderItemValue("RegEmailRequired", DataReader)
        If WC_Data.DataReaderHasColumn("RegPrefixVisible", DataReader) = True Then obj.RegPrefixVisible = WC_Data.GetDataReaderItemValue("RegPrefixVisible", DataReader)
        If WC_Data.DataReaderHasColumn("RegPrefixRequired", DataReader) = True Then obj.RegPrefixRequired = WC_Data.GetDataReaderItemValue("RegPrefixRequired", DataReader)
        If WC_Data.DataReaderHasColumn("RegFNameVisible", DataReader) = True Then obj.RegFNameVisible = WC_Data.GetDataReaderItemValue("RegFNameVisible", DataReader)
        If WC_Data.DataReaderHasColumn("RegFNameRequired", DataReader) = True Then obj.RegFNameRequired = WC_Data.GetDataReaderItemValue("RegFNameRequired", DataReader)
        If WC_Data.DataReaderHasColumn("RegLNameVisible", DataReader) = True Then obj.RegLNameVisible = WC_Data.GetDataReaderItemValue("RegLNameVisible", DataReader)
        If WC_Data.DataReaderHasColumn("RegLNameRequired", DataReader) = True Then obj.RegLNameRequired = WC_Data.GetDataReaderItemValue("RegLNameRequired", DataReader)
        If WC_Data.DataReaderHasColumn("RegNameForBadgeVisible", DataReader) = True Then obj.RegNameForBadgeVisible = WC_Data.GetDataReaderItemValue("RegNameForBadgeVisible", DataReader)
        If WC_Data.DataReaderHasColumn("RegNameForBadgeRequired", DataReader) = True Then obj.RegNameForBadgeRequired = WC_Data.GetDataReaderItemValue("RegNameForBadgeRequired", DataReader)
        If WC_Data.DataReaderHasColumn("RegCompanyNameVisible", DataReader) = True Then obj.RegCompanyNameVisible = WC_Data.GetDataReaderItemValue("RegCompanyNameVisible", DataReader)
        If WC_Data.DataReaderHasColumn("RegCompanyNameRequired", DataReader) = True Then obj.RegCompanyNameRequired = WC_Data.GetDataReaderItemValue("RegCompanyNameRequired", DataReader)
        If WC_Data.DataReaderHasColumn("RegAddressVisible", DataReader) = True Then obj.RegAddressVisible = WC_Data.GetDataReaderItemValue("RegAddressVisible", DataReader)
        If WC_Data.DataReaderHasColumn("RegAddressRequired", DataReader) = True Then obj.RegAddressRequired = WC_Data.GetDataReaderItemValue("RegAddressRequired", DataReader)
        If WC_Data.DataReaderHasColumn("RegPhoneVisible", DataReader) = True Then obj.RegPhoneVisible = WC_Data.GetDataReaderItemValue("RegPhoneVisible", DataReader)
        If WC_Data.DataReaderHasColumn("RegPhoneRequired", DataReader) = True Then obj.RegPhoneRequired = WC_Data.GetDataReaderItemValue("RegPhoneRequired", DataReader)
        If WC_Data.DataReaderHasColumn("RegMobileVisible", DataReader) = True Then obj.RegMobileVisible = WC_Data.GetDataReaderItemValue("RegMobileVisible", DataReader)
        If WC_Data.DataReaderHasColumn("RegMobileRequired", DataReader) = True Then obj.RegMobileRequired = WC_Data.GetDataReaderItemValue("RegMobileRequired", DataReader)
        If WC_Data.DataReaderHasColumn("RegTitleVisible", DataReader) = True Then obj.RegTitleVisible = WC_Data.GetDataReaderItemValue("RegTitleVisible", DataReader)
        If WC_Data.DataReaderHasColumn("RegTitleRequired", DataReader) = True Then obj.RegTitleRequired = WC_Data.GetDataReaderItemValue("RegTitleRequired", DataReader)
        If WC_Data.DataReaderHasColumn("Venue", DataReader) = True Then obj.Venue = WC_Data.GetDataReaderItemValue("Venue", DataReader)
        ' Version and ShareEnabled are converted with CInt, and InvoicedAmount and PaidAmount
        ' below with CStr; the other values are assigned as GetDataReaderItemValue returns them.
        If WC_Data.DataReaderHasColumn("Version", DataReader) = True Then obj.Version = CInt(WC_Data.GetDataReaderItemValue("Version", DataReader))
        If WC_Data.DataReaderHasColumn("AcceptCreditCard", DataReader) = True Then obj.AcceptCreditCard = WC_Data.GetDataReaderItemValue("AcceptCreditCard", DataReader)
        If WC_Data.DataReaderHasColumn("AcceptPO", DataReader) = True Then obj.AcceptPO = WC_Data.GetDataReaderItemValue("AcceptPO", DataReader)
        If WC_Data.DataReaderHasColumn("AttendeeGoal", DataReader) = True Then obj.AttendeeGoal = WC_Data.GetDataReaderItemValue("AttendeeGoal", DataReader)
        If WC_Data.DataReaderHasColumn("SalesGoal", DataReader) = True Then obj.SalesGoal = WC_Data.GetDataReaderItemValue("SalesGoal", DataReader)
        If WC_Data.DataReaderHasColumn("ShareEnabled", DataReader) = True Then obj.ShareEnabled = CInt(WC_Data.GetDataReaderItemValue("ShareEnabled", DataReader))
        If WC_Data.DataReaderHasColumn("ShareInstructions", DataReader) = True Then obj.ShareInstructions = WC_Data.GetDataReaderItemValue("ShareInstructions", DataReader)
        If WC_Data.DataReaderHasColumn("SpecialDetailsPageURL", DataReader) = True Then obj.SpecialDetailsPageURL = WC_Data.GetDataReaderItemValue("SpecialDetailsPageURL", DataReader)
        If WC_Data.DataReaderHasColumn("TimeZoneId", DataReader) = True Then obj.TimeZoneId = WC_Data.GetDataReaderItemValue("TimeZoneId", DataReader)

        If WC_Data.DataReaderHasColumn("ProfileName", DataReader) = True Then obj.ProfileName = WC_Data.GetDataReaderItemValue("ProfileName", DataReader)
        If WC_Data.DataReaderHasColumn("SignUpCount", DataReader) = True Then obj.SignUpCount = WC_Data.GetDataReaderItemValue("SignUpCount", DataReader)
        If WC_Data.DataReaderHasColumn("AttendeeCount", DataReader) = True Then obj.AttendeeCount = WC_Data.GetDataReaderItemValue("AttendeeCount", DataReader)
        If WC_Data.DataReaderHasColumn("PotentialAttendeeCount", DataReader) = True Then obj.PotentialAttendeeCount = WC_Data.GetDataReaderItemValue("PotentialAttendeeCount", DataReader)
        If WC_Data.DataReaderHasColumn("InvoicedAmount", DataReader) = True Then obj.InvoicedAmount = CStr(WC_Data.GetDataReaderItemValue("InvoicedAmount", DataReader))
        If WC_Data.DataReaderHasColumn("PaidAmount", DataReader) = True Then obj.PaidAmount = CStr(WC_Data.GetDataReaderItemValue("PaidAmount", DataReader))
        If WC_Data.DataReaderHasColumn("PendingRegistrations", DataReader) = True Then obj.PendingRegistrations = WC_Data.GetDataReaderItemValue("PendingRegistrations", DataReader)
        If WC_Data.DataReaderHasColumn("ShowAttendeeDetail", DataReader) = True Then obj.ShowAttendeeDetail = WC_Data.GetDataReaderItemValue("ShowAttendeeDetail", DataReader)
        If WC_Data.DataReaderHasColumn("AttendeeDetailThreshold", DataReader) = True Then obj.AttendeeDetailThreshold = WC_Data.GetDataReaderItemValue("AttendeeDetailThreshold", DataReader)
        If WC_Data.DataReaderHasColumn("ItemHasCECredits", DataReader) = True Then obj.ItemHasCECredits = WC_Data.GetDataReaderItemValue("ItemHasCECredits", DataReader)
        If WC_Data.DataReaderHasColumn("CalendarTypes", DataReader) = True Then obj.CalendarTypes = WC_Data.GetDataReaderItemValue("CalendarTypes", DataReader)
        If WC_Data.DataReaderHasColumn("StartDateTimeUtc", DataReader) = True Then obj.StartDateTimeUtc = WC_Data.GetDataReaderItemValue("StartDateTimeUtc", DataReader)
        If WC_Data.DataReaderHasColumn("EndDateTimeUtc", DataReader) = True Then obj.EndDateTimeUtc = WC_Data.GetDataReaderItemValue("EndDateTimeUtc", DataReader)
        If WC_Data.DataReaderHasColumn("PublicRegistrationEndDateUtc", DataReader) = True Then
            Dim exprirationDateUtc As Date = WC_Data.GetDataReaderItemValue("PublicRegistrationEndDateUtc", DataReader)
            ' "Expired" means more than one day past the stored UTC end: an end 2 days ago counts
            ' as expired, 12 hours ago does not. Dates in the year 1900 or earlier never count as
            ' expired.
            obj.PublicRegistrationExpired = exprirationDateUtc.Year > 1900 AndAlso Date.UtcNow.AddDays(-1) > exprirationDateUtc
        End If

        If Me.IncludeURLInDataMapping = True Then

            ' Created once per instance with this instance's ConnectionString and reused for every
            ' later event.
            If mobj_URLManager Is Nothing Then
                mobj_URLManager = New WC_SystemURLManager(ConnectionString)
            End If

            obj.URL = mobj_URLManager.GetEventsDetailPageURL_RootRelative(obj.EventId, obj.Version, obj.EventName, True, "")

            ' A non-blank SpecialRegistrationURL wins. Otherwise the SSL base URL is prefixed to
            ' the registration page path, and both version branches build it the same way. Calling
            ' Trim requires SpecialRegistrationURL not to be Nothing.
            If obj.SpecialRegistrationURL.Trim <> "" Then
                obj.RegistrationURL = obj.SpecialRegistrationURL
            Else
                If obj.Version >= 2 Then
                    obj.RegistrationURL = WC_ApplicationManager.ApplicationInstance.SSL_HTTPS_URL & mobj_URLManager.GetEventRegistrationPageURL_RootRelative(obj.EventId, obj.Version, "")
                Else
                    obj.RegistrationURL = WC_ApplicationManager.ApplicationInstance.SSL_HTTPS_URL & mobj_URLManager.GetEventRegistrationPageURL_RootRelative(obj.EventId, obj.Version, "")
                End If
            End If

            ' The map link is handled only when ShowMap is on: a stored link is normalized, and a
            ' blank one is replaced by a map search for the address.
            If obj.ShowMap Then
                If obj.MapLink.Trim <> "" Then
                    obj.MapLink = WC_URLUtilities.GetValidExternalURL(obj.MapLink)
                Else
                    ' Address1 and Address2 are joined with no space, then city, state and zip
                    ' follow with spaces: "A1", blank, "C", "S", "Z" gives "A1 C S Z".
                    Dim strFullAddress As String = (obj.Address1 & obj.Address2).Trim & " " & obj.City & " " & obj.State & " " & obj.Zip
                    Dim strMapLink As String = WC_QueryStringHelper.AppendQueryStringParameterToURL("http://maps.google.com/maps", "q", strFullAddress)
                    obj.MapLink = strMapLink
                End If
            End If

            ' The weather link is handled whether or not ShowMap is set. A blank link is built
            ' from the first available of: zip; city and state; city alone; state alone. With none
            ' of these, it stays blank.
            If obj.WeatherLink.Trim <> "" Then
                obj.WeatherLink = WC_URLUtilities.GetValidExternalURL(obj.WeatherLink)
            Else
                Dim strWeatherAddress As String = ""
                If obj.Zip.Trim <> "" Then
                    strWeatherAddress = obj.Zip
                Else
                    If obj.City.Trim <> "" And obj.State.Trim <> "" Then
                        strWeatherAddress = obj.City & ", " & obj.State
                    Else
                        If obj.City.Trim <> "" Then
                            strWeatherAddress = obj.City
                        Else
                            If obj.State.Trim <> "" Then
                                strWeatherAddress = obj.State
                            Else
                                strWeatherAddress = ""
                            End If
                        End If
                    End If
                End If

                If strWeatherAddress.Trim <> "" Then
                    Dim strWeatherLink As String = WC_QueryStringHelper.AppendQueryStringParameterToURL("http://www.weather.com/search/enhancedlocalsearch", "where", strWeatherAddress)
                    obj.WeatherLink = strWeatherLink
                Else
                    obj.WeatherLink = ""
                End If
            End If

        End If

        ' Loads items and, nested inside, their CE credit types and restrictions; each nested
        ' option adds one query per item.
        If Me.IncludeEventItemsInDataMapping = True Then

            If mobj_EventPriceManager Is Nothing Then
                mobj_EventPriceManager = New WC_EventPriceManager()
                mobj_EventPriceManager.IncludeItemsSoldDataInDataMapping = True
                mobj_EventPriceManager.IncludeCustomFieldDataInDataMapping = True
                mobj_EventPriceManager.ConnectionString = Me.ConnectionString
            End If

            obj.EventItems = mobj_EventPriceManager.GetEventPriceListFromEventID(obj.EventId)

            If Me.IncludeEventItemCEUsInDataMapping = True Then

                If mobj_CEUManager Is Nothing Then
                    mobj_CEUManager = New WC_EventPriceCreditTypeManager
                    mobj_CEUManager.ConnectionString = Me.ConnectionString
                End If
                For Each objEventItem In obj.EventItems
                    objEventItem.CECreditTypes = mobj_CEUManager.GetEventPriceCreditTypeListFromEventPriceID(objEventItem.EventPriceID)
                Next

            End If

            If Me.IncludeEventItemRestrictionsInDataMapping = True Then

                If mobj_RestrictionManager Is Nothing Then
                    mobj_RestrictionManager = New WC_EventPriceAffCodeManager
                    mobj_RestrictionManager.ConnectionString = Me.ConnectionString
                End If

                For Each objEventItem In obj.EventItems
                    objEventItem.AffCodeRestrictions = mobj_RestrictionManager.GetEventPriceAffCodesListFromEventPriceID(objEventItem.EventPriceID)
                Next

            End If

        End If

        If Me.IncludeEventSponsorsInDataMapping = True Then
            If mobj_EventSponsorManager Is Nothing Then
                mobj_EventSponsorManager = New WC_EventSponsorManager
                mobj_EventSponsorManager.ConnectionString = Me.ConnectionString
            End If
            obj.Sponsors = mobj_EventSponsorManager.GetEventSponsors(obj.EventId)
        End If

        ' Fields are loaded with their available values and those values' credit types, the same
        ' three levels that SaveBatchEventSetupData prunes and saves.
        If Me.IncludeEventCustomFieldsInDataMapping = True Then
            If mobj_CustomFieldManager Is Nothing Then
                mobj_CustomFieldManager = New WC_EventCustomRegFieldManager
                mobj_CustomFieldManager.ConnectionString = Me.ConnectionString
                mobj_CustomFieldManager.IncludeEventCustomRegFieldAvailValuesInDataMapping = True
                mobj_CustomFieldManager.IncludeEventCustomRegFieldAvailValuesCreditTypeInDataMapping = True
            End If
            obj.CustomRegistrationFields = mobj_CustomFieldManager.GetEventCustomRegFieldsForEventID(obj.EventId)
        End If

        ' Uses whichever promo manager is cached, including the preconfigured one a detail loader
        ' placed here.
        If Me.IncludeEventPromoCodesInDataMapping = True Then
            If mobj_PromoManager Is Nothing Then
                mobj_PromoManager = New WC_PromoCodeManager
                mobj_PromoManager.ConnectionString = Me.ConnectionString
            End If
            obj.PromoCodes = mobj_PromoManager.GetPromoCodesByEventID(obj.EventId)
        End If

        If Me.IncludeEventEventSignUpNotificationsInDataMapping = True Then
            If mobj_NotifyManager Is Nothing Then
                mobj_NotifyManager = New WC_EventSignUpNotificationManager
                mobj_NotifyManager.ConnectionString = Me.ConnectionString
            End If
            obj.SignUpNotifications = mobj_NotifyManager.GetEventSignUpNotificationsForEventID(obj.EventId)
        End If

        ' Attendees and sign-ups each use their own cached manager, created with this instance's
        ' ConnectionString on first need.
        If Me.IncludeAttendeesInDataMapping = True Then

            If mobj_EventAttendeesManager Is Nothing Then
                mobj_EventAttendeesManager = New WC_EventAttendeeManager
                mobj_EventAttendeesManager.ConnectionString = Me.ConnectionString
            End If

            obj.Attendees = mobj_EventAttendeesManager.GetEventAttendeesForEventID(obj.EventId)

        End If

        If Me.IncludeSignUpsInDataMapping = True Then

            If mobj_EventSignUpManager Is Nothing Then
                mobj_EventSignUpManager = New WC_EventSignUpManager
                mobj_EventSignUpManager.ConnectionString = Me.ConnectionString
            End If

            obj.SignUps = mobj_EventSignUpManager.GetEventSignUpsFromEventID(obj.EventId)

        End If

        ' Fees use a new manager on every call rather than a cached one. When the flag is False,
        ' EventFees is set to an empty list, replacing anything the object held.
        If Me.IncludeEventFeesInDataMapping Then

            Dim objManager As New WC_EventFeeManager()

            objManager.ConnectionString = Me.ConnectionString

            obj.EventFees = objManager.GetEventFeesByEventId(obj.EventId)

        Else
            obj.EventFees = New List(Of WC_EventFee)
        End If

    End Sub


    ''' <summary>
    ''' Maps with a fresh manager, so every Include flag is at its default: no links rewritten, no
    ''' children loaded, and EventFees set to an empty list.
    ''' </summary>
    Public Shared Sub MapDataReaderToObject(ByVal DataReader As SqlClient.SqlDataReader, ByVal obj As WC_Event)
        Dim manager As New WC_EventManager
        manager.MapDataToObject(DataReader, obj)
    End Sub

    ''' <summary>
    ''' Maps a smaller column set from the row's current version. It derives nothing (no HTML
    ''' stripping, no link rewriting), loads no children and leaves EventFees untouched.
    ''' </summary>
    Public Shared Sub MapDataRowToObject(ByVal row As DataRow, ByVal obj As WC_Event)
        If WC_Data.DataRowHasColumn("EventId", row) = True Then obj.EventId = WC_Data.GetDataRowItemValue("EventId", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("EventTime", row) = True Then obj.EventTime = WC_Data.GetDataRowItemValue("EventTime", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("EndTime", row) = True Then obj.EndTime = WC_Data.GetDataRowItemValue("EndTime", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("EventDate", row) = True Then obj.EventDate = WC_Data.GetDataRowItemValue("EventDate", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("EventEndDate", row) = True Then obj.EventEndDate = WC_Data.GetDataRowItemValue("EventEndDate", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("EventType", row) = True Then obj.EventType = WC_Data.GetDataRowItemValue("EventType", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("Descr", row) = True Then obj.Descr = WC_Data.GetDataRowItemValue("Descr", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("DateCreated", row) = True Then obj.DateCreated = WC_Data.GetDataRowItemValue("DateCreated", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("DateChanged", row) = True Then obj.DateChanged = WC_Data.GetDataRowItemValue("DateChanged", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("Location", row) = True Then obj.Location = WC_Data.GetDataRowItemValue("Location", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("Phone", row) = True Then obj.Phone = WC_Data.GetDataRowItemValue("Phone", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("Email", row) = True Then obj.Email = WC_Data.GetDataRowItemValue("Email", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("RelatedWebsite", row) = True Then obj.RelatedWebsite = WC_Data.GetDataRowItemValue("RelatedWebsite", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("EventName", row) = True Then obj.EventName = WC_Data.GetDataRowItemValue("EventName", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("MaxAttendees", row) = True Then obj.MaxAttendees = WC_Data.GetDataRowItemValue("MaxAttendees", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("Address1", row) = True Then obj.Address1 = WC_Data.GetDataRowItemValue("Address1", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("Address2", row) = True Then obj.Address2 = WC_Data.GetDataRowItemValue("Address2", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("City", row) = True Then obj.City = WC_Data.GetDataRowItemValue("City", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("State", row) = True Then obj.State = WC_Data.GetDataRowItemValue("State", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("Zip", row) = True Then obj.Zip = WC_Data.GetDataRowItemValue("Zip", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("ZipExt", row) = True Then obj.ZipExt = WC_Data.GetDataRowItemValue("ZipExt", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("OrgEvent", row) = True Then obj.OrgEvent = WC_Data.GetDataRowItemValue("OrgEvent", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("IsPublic", row) = True Then obj.IsPublic = WC_Data.GetDataRowItemValue("IsPublic", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("MembersOnly", row) = True Then obj.MembersOnly = WC_Data.GetDataRowItemValue("MembersOnly", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("Internal", row) = True Then obj.Internal = WC_Data.GetDataRowItemValue("Internal", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("ProfileID", row) = True Then obj.ProfileID = WC_Data.GetDataRowItemValue("ProfileID", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("Closed", row) = True Then obj.Closed = WC_Data.GetDataRowItemValue("Closed", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("AssignedTo", row) = True Then obj.AssignedTo = WC_Data.GetDataRowItemValue("AssignedTo", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("DisableRegistration", row) = True Then obj.DisableRegistration = WC_Data.GetDataRowItemValue("DisableRegistration", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("SendQuestionsToEmail", row) = True Then obj.SendQuestionsToEmail = WC_Data.GetDataRowItemValue("SendQuestionsToEmail", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("SpecialRegistrationURL", row) = True Then obj.SpecialRegistrationURL = WC_Data.GetDataRowItemValue("SpecialRegistrationURL", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("ProjectID", row) = True Then obj.ProjectID = WC_Data.GetDataRowItemValue("ProjectID", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("FreeEvent", row) = True Then obj.FreeEvent = WC_Data.GetDataRowItemValue("FreeEvent", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("AcceptAmex", row) = True Then obj.AcceptAmex = WC_Data.GetDataRowItemValue("AcceptAmex", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("AcceptMasterCard", row) = True Then obj.AcceptMasterCard = WC_Data.GetDataRowItemValue("AcceptMasterCard", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("AcceptVisa", row) = True Then obj.AcceptVisa = WC_Data.GetDataRowItemValue("AcceptVisa", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("AcceptDiscover", row) = True Then obj.AcceptDiscover = WC_Data.GetDataRowItemValue("AcceptDiscover", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("AcceptBillSignUp", row) = True Then obj.AcceptBillSignUp = WC_Data.GetDataRowItemValue("AcceptBillSignUp", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("AcceptPayAtDoor", row) = True Then obj.AcceptPayAtDoor = WC_Data.GetDataRowItemValue("AcceptPayAtDoor", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("MapLink", row) = True Then obj.MapLink = WC_Data.GetDataRowItemValue("MapLink", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("WeatherLink", row) = True Then obj.WeatherLink = WC_Data.GetDataRowItemValue("WeatherLink", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("EntityID", row) = True Then obj.EntityID = WC_Data.GetDataRowItemValue("EntityID", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("ConfirmationMessage", row) = True Then obj.ConfirmationMessage = WC_Data.GetDataRowItemValue("ConfirmationMessage", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("MinAttendees", row) = True Then obj.MinAttendees = WC_Data.GetDataRowItemValue("MinAttendees", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("MinAttendeesActionDate", row) = True Then obj.MinAttendeesActionDate = WC_Data.GetDataRowItemValue("MinAttendeesActionDate", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("ImageFileName", row) = True Then obj.ImageFileName = WC_Data.GetDataRowItemValue("ImageFileName", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("ImageCaption", row) = True Then obj.ImageCaption = WC_Data.GetDataRowItemValue("ImageCaption", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("ShareEnabled", row) = True Then obj.ShareEnabled = WC_Data.GetDataRowItemValue("ShareEnabled", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("ShareInstructions", row) = True Then obj.ShareInstructions = WC_Data.GetDataRowItemValue("ShareInstructions", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("SpecialDetailsPageURL", row) = True Then obj.SpecialDetailsPageURL = WC_Data.GetDataRowItemValue("SpecialDetailsPageURL", row, DataRowVersion.Current)

        If WC_Data.DataRowHasColumn("ProfileName", row) = True Then obj.ProfileName = WC_Data.GetDataRowItemValue("ProfileName", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("SignUpCount", row) = True Then obj.SignUpCount = WC_Data.GetDataRowItemValue("SignUpCount", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("AttendeeCount", row) = True Then obj.AttendeeCount = WC_Data.GetDataRowItemValue("AttendeeCount", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("PotentialAttendeeCount", row) = True Then obj.PotentialAttendeeCount = WC_Data.GetDataRowItemValue("PotentialAttendeeCount", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("InvoicedAmount", row) = True Then obj.InvoicedAmount = CStr(WC_Data.GetDataRowItemValue("InvoicedAmount", row, DataRowVersion.Current))
        If WC_Data.DataRowHasColumn("PaidAmount", row) = True Then obj.PaidAmount = CStr(WC_Data.GetDataRowItemValue("PaidAmount", row, DataRowVersion.Current))
        If WC_Data.DataRowHasColumn("CalendarTypes", row) = True Then obj.CalendarTypes = WC_Data.GetDataRowItemValue("CalendarTypes", row, DataRowVersion.Current)
    End Sub

    ''' <summary>
    ''' Returns the number of events submitted through the public site that are pending approval
    ''' </summary>
    ''' <returns>An integer indicating the number of pending events.</returns>
    ''' <remarks>Public events are converted to private events, and are placed
    ''' into the EventListHT table. If they are approved, then they are moved from the EventListHT table
    ''' and into the EventList table.</remarks>
    Public Shared Function GetPendingEventSubmissions() As Integer
        Dim intPendingEvents As Integer = 0

        Dim objData As New WC_Data("")

        Try

            ' Counts held submissions that are neither approved nor rejected.
            Dim sql As String = "Select count(*) From EventListHT Where Approved = 0 and Rejected = 0 "
            intPendingEvents = objData.ExecuteScalarCommand(sql, WC_Data.ExpectedType.NumberType)

        Catch ex As Exception
            Throw ex
        Finally
            objData.Dispose()
        End Try

        Return intPendingEvents
    End Function

    Public Shared Function GetSecureEventRegistrationURL(ByVal EventID As Integer) As String
        Dim objEncryption As New WC_Encryption
        ' The event ID is encrypted by WC_Encryption and placed in the query string after the
        ' HTTPS path to the pages directory.
        Return WC_ApplicationManager.ApplicationInstance.WebsiteFullHTTPSPathToWCPagesDirectory & "/wcevents/eventregistration.aspx?eventID=" & objEncryption.Encrypt(EventID)
    End Function

    Public Shared Function GetSecureOrSpecialEventRegistrationURL(ByVal EventObject As WC_Event) As String
        Dim objEncryption As New WC_Encryption
        ' A non-blank special URL is returned as is. Otherwise the URL is built from the SSL base
        ' plus the pages directory path, unlike GetSecureEventRegistrationURL, which uses the full
        ' HTTPS path setting.
        If EventObject.SpecialRegistrationURL.Trim <> "" Then
            Return EventObject.SpecialRegistrationURL
        Else
            Return WC_ApplicationManager.ApplicationInstance.SSL_HTTPS_URL & WC_ApplicationManager.ApplicationInstance.WebsiteFullPathToWCPagesDirectory & "/wcevents/eventregistration.aspx?eventID=" & objEncryption.Encrypt(EventObject.EventId)
        End If
    End Function

    Public Shared Function GetEventName(ByVal EventID As Integer) As String
        Dim strEventName As String = ""
        Dim objData As New WC_Data("")
        Try
            Dim sql As String = "Select EventName From EventList Where EventID = " & EventID.ToString
            ' ToString is applied to the scalar result before it is returned.
            strEventName = objData.ExecuteScalarCommand(sql, WC_Data.ExpectedType.StringType).ToString

        Catch ex As Exception
            Throw ex
        Finally
            objData.Dispose()
        End Try
        Return strEventName
    End Function

    Public Shared Function GetEventVersion(ByVal EventID As Integer) As Double
        Dim dblEventVersion As Double = 0
        Dim objData As New WC_Data("")
        Try
            Dim sql As String = "Select Version From EventList Where EventID = " & EventID.ToString
            ' Returned as a Double, although MapDataToObject converts the same column with CInt.
            dblEventVersion = objData.ExecuteScalarCommand(sql, WC_Data.ExpectedType.NumberType)

        Catch ex As Exception
            Throw ex
        Finally
            objData.Dispose()
        End Try
        Return dblEventVersion
    End Function

    Public Shared Function GetProfileIDForEventID(ByVal EventID As Integer) As Integer
        Dim objData As New WC_Data("")
        Dim sql As String = "SELECT ProfileID FROM EventList WHERE EventID = " & EventID.ToString
        Dim intProfileID As Integer = 0
        Try
            intProfileID = objData.ExecuteScalarCommand(sql, WC_Data.ExpectedType.NumberType)

        Catch ex As Exception
            Throw ex
        Finally
            objData.Dispose()
        End Try
        Return intProfileID
    End Function

    Public Function GetICSFileText(ByVal Subject As String, ByVal Location As String, ByVal Description As String, ByVal StartDate As Date, ByVal StartTime As String, ByVal EndDate As Date, ByVal EndTime As String, ByVal Email As String, ByVal UniqueID As String) As String
        Dim strIcsFileText As New System.Text.StringBuilder
        Dim dtStartDate As Date = StartDate
        Dim dtEndDate As Date = EndDate
        ' The time text is joined to the date and used only if the combination parses. StartDate
        ' at midnight with "6:30 PM" becomes 6:30 PM that day; text that does not parse, such as
        ' "TBD", leaves StartDate as passed. The end time follows the same rule.
        If StartTime.Trim <> "" Then
            Dim strTime As String = StartDate.ToShortDateString & " " & StartTime.Trim
            If Date.TryParse(strTime, New Date()) = True Then
                dtStartDate = CDate(strTime)
            End If
        End If
        If EndTime.Trim <> "" Then
            Dim strTime As String = EndDate.ToShortDateString & " " & EndTime.Trim
            If Date.TryParse(strTime, New Date()) = True Then
                dtEndDate = CDate(strTime)
            End If
        End If

        Dim strStart As String = WC_EventManager.ConvertToVCalendarDateString(dtStartDate)
        Dim strEnd As String = WC_EventManager.ConvertToVCalendarDateString(dtEndDate)
        Dim strUniqueTimeStamp As String = WC_EventManager.ConvertToVCalendarDateString(System.DateTime.Now)

        Dim strID As String = UniqueID
        ' A blank UniqueID falls back to the current millisecond, a value from 0 to 999.
        If strID.Trim = "" Then
            strID = System.DateTime.Now.Millisecond.ToString
        End If

        ' Lines are joined with LF only, and subject, location, description and organizer are
        ' inserted exactly as given.
        strIcsFileText.Append("BEGIN:VCALENDAR")
        strIcsFileText.Append(vbLf & "VERSION:2.0")
        strIcsFileText.Append(vbLf & "METHOD:PUBLISH")
        strIcsFileText.Append(vbLf & "BEGIN:VEVENT")
        strIcsFileText.Append(vbLf & "ORGANIZER:MAILTO:" & Email)
        strIcsFileText.Append(vbLf & "DTSTART:" & strStart)
        strIcsFileText.Append(vbLf & "DTEND:" & strEnd)
        strIcsFileText.Append(vbLf & "LOCATION:" & Location)
        strIcsFileText.Append(vbLf & "UID:" & strID)
        strIcsFileText.Append(vbLf & "DTSTAMP:" & strUniqueTimeStamp)
        strIcsFileText.Append(vbLf & "SUMMARY:" & Subject)
        strIcsFileText.Append(vbLf & "DESCRIPTION:" & Description)
        strIcsFileText.Append(vbLf & "PRIORITY:5")
        strIcsFileText.Append(vbLf & "CLASS:PUBLIC")
        strIcsFileText.Append(vbLf & "END:VEVENT")
        strIcsFileText.Append(vbLf & "END:VCALENDAR")

        Return strIcsFileText.ToString
    End Function

    Public Shared Function ConvertToVCalendarDateString(ByVal d As System.DateTime) As String
        ' The value is converted to UTC first; ToUniversalTime treats a DateTime of unspecified
        ' kind as local time.
        d = d.ToUniversalTime
        Dim strYear As String = d.Year.ToString
        Dim strMonth As String = d.Month.ToString("D2")
        Dim strDay As String = d.Day.ToString("D2")
        Dim strHours As String = d.Hour.ToString("D2")
        Dim strMins As String = d.Minute.ToString("D2")
        Dim strSecs As String = d.Second.ToString("D2")

        ' Every part except the year is zero-padded to two digits, so month 3, day 7 and 14:05:09
        ' UTC give the digits 03 and 07 followed by T140509Z.
        Dim strConvertedDate As String = strYear & strMonth & strDay & "T" & strHours & strMins & strSecs & "Z"
        Return strConvertedDate
    End Function

    Public Function GetICSFileText(ByVal objEvent As WC_Event) As String
        ' Uses LocationDisplay, whereas CreateICSFile uses LocationDisplaySingleLine; the event ID
        ' becomes the UID.
        Return GetICSFileText(objEvent.EventName, objEvent.LocationDisplay, objEvent.ShortDescr, objEvent.EventDate, objEvent.EventTime, objEvent.EventEndDate, objEvent.EndTime, objEvent.Email, objEvent.EventId.ToString)
    End Function

    Public Function GetICSFilePath(ByVal objEvent As WC_Event) As String
        Dim manger As New WC_SystemURLManager
        ' The file name depends only on the event ID, so every call for the same event targets the
        ' same file.
        Return manger.GetTempFolder_FullyQualifiedLocalPath() & "\reminder_" & objEvent.EventId.ToString & ".ics"
    End Function

    Public Function CreateICSFile(ByVal objEvent As WC_Event, ByVal FilePath As String) As String
        Dim ics As String = Me.GetICSFileText(objEvent.EventName, objEvent.LocationDisplaySingleLine, objEvent.ShortDescr, objEvent.EventDate, objEvent.EventTime, objEvent.EventEndDate, objEvent.EndTime, objEvent.Email, objEvent.EventId.ToString)
        ' Overwrites any existing file, since append is False.
        My.Computer.FileSystem.WriteAllText(FilePath, ics, False)
        Return FilePath
    End Function

    Public Function CreateICSFileFromEvent(ByVal objEvent As WC_Event) As String
        Return CreateICSFile(objEvent, Me.GetICSFilePath(objEvent))
    End Function

    Public Function CreateICSFileFromEventID(ByVal EventID As Integer) As String
        ' An unknown ID yields an empty event, so a file is still written, for event 0.
        Dim objEvent As WC_Event = GetEvent(EventID)
        Return CreateICSFileFromEvent(objEvent)
    End Function

    Public Function GetProjectForEventID(ByVal EventID As Integer) As WC_Project
        Dim objProject As New WC_Project
        Dim objData As New WC_Data("")

        Try

            Dim sql As String = "Select ProjectID From Project Where EventID  = " & EventID.ToString
            Dim intProjectID As Integer = objData.ExecuteScalarCommand(sql, WC_Data.ExpectedType.NumberType)
            ' Returns an empty WC_Project when no project row references the event.
            If intProjectID > 0 Then
                Dim objProjectMgr As New WC_ProjectManager
                objProject = objProjectMgr.GetProject(intProjectID)
            End If

        Catch ex As Exception
            Throw ex
        Finally
            objData.Dispose()
        End Try

        Return objProject
    End Function

    Public Function CreateProjectForEvent(ByVal objEvent As WC_Event) As WC_Project
        Dim objProject As WC_Project = Nothing

        Return objProject
    End Function

#End Region




End Class
