' Converts a flat contact list read over OLE DB into in-memory profile, relation, member, billing,
' activity, note, listing and address tables, then passes each table to a Belbenix_Conversion
' gateway, which writes them to the destination database. A caller sets both connection strings
' and calls InitializeConversion to build the source adapter and the gateway. It then supplies a
' StatusMessage through SetStatusMessage and calls RunConversion. RunConversion loads and numbers
' listing categories first, then walks the sorted source rows. It creates one organization profile
' for each distinct company and one individual profile for each non-blank contact.
' MapProfileDataRow fills each profile and, as side effects, appends the related rows to the
' shared destination tables. Profile IDs come from two running counters held in fields, so the
' rows must be processed in the order the query returns them.
Imports System.Data.OleDb
Imports System.ComponentModel

''' <summary>
''' All conversion state lives in the instance fields below, and the destination tables only grow
''' across calls.
''' </summary>
Public Class _Conv_Act_SQL
    Inherits System.ComponentModel.Component

#Region " Component Designer generated code "

    ''' <summary>
    ''' Adds the new instance to the supplied container so that the container disposes it along with
    ''' its other components; Container must not be Nothing.
    ''' </summary>
    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        ' MyClass.New runs this class's own parameterless constructor, so InitializeComponent has
        ' run before the instance is registered with the container.
        MyClass.New()

        'Required for Windows.Forms Class Composition Designer support
        Container.Add(Me)
    End Sub

    Public Sub New()
        MyBase.New()

        'This call is required by the Component Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    'Component overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Owned components are released only on an explicit Dispose, not during finalization.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.  Do not modify it
    'using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
    End Sub

#End Region

    ''' <summary>
    ''' Created in InitializeConversion. Every destination write goes through it, and so do the
    ''' IFNull, IsValidDate and ParseFullName helpers, so it must exist before RunConversion or
    ''' MapProfileDataRow runs.
    ''' </summary>
    Private mobj_ConversionGateway As Belbenix_Conversion

    ''' <summary>
    ''' Both strings are read only by InitializeConversion, so changing them afterwards has no
    ''' effect until that method runs again.
    ''' </summary>
    Dim mstr_SourceConnectionString As String = ""
    Dim mstr_DestinationConnectionString As String = ""

    ''' <summary>
    ''' The connection is never opened explicitly here; OleDbDataAdapter.Fill opens and closes a
    ''' closed connection itself around each query.
    ''' </summary>
    Private mobj_SourceConnectionObject As OleDbConnection
    Private mobj_SourceDataAdapter As OleDbDataAdapter

    ''' <summary>
    ''' Filled once by RunConversion and then iterated in query order, so its row order drives ID
    ''' assignment and relation linking.
    ''' </summary>
    Private mobj_SourceTable_Profile As New DataTable
    ''' <summary>
    ''' These destination tables exist only in memory until RunConversion hands each one to the
    ''' gateway; MapProfileDataRow and the Add helpers append rows to them.
    ''' </summary>
    Private mobj_DestTable_Profile As New dsProfile.ProfileDataTable
    Private mobj_DestTable_ProfileAddress As New dsProfileAddress.ProfileAddressDataTable
    Private mobj_DestTable_ProfileRelations As New dsProfileRelations.ProfileRelationsDataTable
    Private mobj_DestTable_ProfileNotes As New dsProfileNotes.ProfileNotesDataTable
    Private mobj_DestTable_Billing As New dsBilling.BillingDataTable
    Private mobj_DestTable_Member As New dsMember.MemberDataTable
    Private mobj_DestTable_MemberActivity As New dsMemberActivity.MemberActivityDataTable
    Private mobj_SourceTable_ListingCategory As New DataTable
    Private mobj_DestTable_ListingCategory As New dsListingCategory.ListingCategoryDataTable
    Private mobj_DestTable_Listing As New dsListing.ListingDataTable
    Private mobj_DestTable_ProfileCustomFields As New dsProfileCustomFields.ProfileCustomFieldsDataTable
    Private mobj_DestTable_AffPro As New DsAffPro.AffProDataTable
    Private mobj_DestTable_Affiliation As New dsAffiliation1.AffiliationDataTable
    Private marl_Aff As New ArrayList
    Private mobj_Message As StatusMessage
    ''' <summary>
    ''' Holds the trimmed, upper-cased company names that already have an organization profile, so
    ''' names that differ only in case or in surrounding spaces share one organization.
    ''' </summary>
    Private marl_Company As New ArrayList
    ''' <summary>
    ''' Running ID counters, each incremented before its row is mapped: the first company gets
    ''' organization ID 1 and the first contact gets individual ID 1001. MapProfileDataRow reads
    ''' these fields directly instead of taking an ID argument.
    ''' </summary>
    Private mint_ORGProfileNumber As Integer = 0
    Private mint_INDProfileNumber As Integer = 1000
    ''' <summary>
    ''' Set when a new organization is created and cleared after the first individual relation is
    ''' written, so only the first contact mapped after each organization is flagged as its main
    ''' contact.
    ''' </summary>
    Private mbol_MainContact As Boolean = False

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
    ''' Must run after both connection strings are set and before RunConversion. The source
    ''' connection is only constructed here, not opened, so a bad source string first surfaces at
    ''' the first Fill.
    ''' </summary>
    Sub InitializeConversion()
        '****************************************
        '*Purpose:To initialize class object
        '*****************************************
        Try

            mobj_SourceConnectionObject = New OleDbConnection(mstr_SourceConnectionString)

            mobj_SourceDataAdapter = New OleDbDataAdapter
            mobj_SourceDataAdapter.SelectCommand = New OleDb.OleDbCommand
            mobj_SourceDataAdapter.SelectCommand.Connection = mobj_SourceConnectionObject
            ' CommandTimeout is in seconds, which gives each source query six minutes.
            mobj_SourceDataAdapter.SelectCommand.CommandTimeout = 360

            mobj_ConversionGateway = New Belbenix_Conversion(mstr_DestinationConnectionString)


        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Must be called before RunConversion, because RunConversion and MapProfileDataRow write
    ''' progress lines to this object without checking it for Nothing.
    ''' </summary>
    Sub SetStatusMessage(ByVal StatusMessage As StatusMessage)
        '****************************************
        '*Purpose:To set status message
        '*Input:StatusMessage
        '*****************************************
        mobj_Message = StatusMessage
    End Sub

    Sub RunConversion()
        Try
            Dim drSource As DataRow
            ' Categories are loaded and numbered before any profile is mapped, because AddListing,
            ' reached from MapProfileDataRow inside the loop, looks up category IDs in the table
            ' this call fills.
            AddListingCategory()


            ' Sorting by company keeps each company's rows together. Every contact row therefore
            ' follows the row that created its organization, and it is linked to the current value
            ' of mint_ORGProfileNumber; contact desc only orders contacts within one company.
            mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from data where company is not null and contact is not null order by company,contact  desc"

            mobj_SourceDataAdapter.Fill(mobj_SourceTable_Profile)

            Dim mint_drcount As Integer = 0
            mint_drcount = mobj_SourceTable_Profile.Rows.Count
            'Creating Profile Object,setting values and populating Destination Profile Table
            For Each drSource In mobj_SourceTable_Profile.Rows


                Dim drDest As dsProfile.ProfileRow
                ' A company gets an organization profile only on its first row, and that same row
                ' then also yields an individual below. For example, two rows for one company with
                ' contacts X and Y produce one organization, two individuals and four relation
                ' rows.
                If Not marl_Company.Contains(drSource("company").ToString.Trim.ToUpper) Then
                    marl_Company.Add(drSource("company").ToString.Trim.ToUpper)
                    mint_ORGProfileNumber = mint_ORGProfileNumber + 1
                    drDest = mobj_DestTable_Profile.NewProfileRow
                    drDest = MapProfileDataRow(drSource, drDest, True)
                    mobj_DestTable_Profile.Rows.Add(drDest)
                    mbol_MainContact = True
                End If

                ' A row whose contact is blank after trimming yields at most the new organization
                ' and no individual; the query already drops rows where contact is null.
                If drSource("contact").ToString.Trim <> "" Then
                    mint_INDProfileNumber = mint_INDProfileNumber + 1
                    drDest = mobj_DestTable_Profile.NewProfileRow
                    drDest = MapProfileDataRow(drSource, drDest, False)
                    mobj_DestTable_Profile.Rows.Add(drDest)
                End If


            Next

            ' Existing affiliation-profile records at the destination are cleared before any table
            ' is written.
            mobj_ConversionGateway.ClearAllAffProRecords(Nothing)

            ' The profile table is written first, ahead of the tables whose rows refer to profiles
            ' through ProfileID.
            mobj_ConversionGateway.PopulateProfileTable(mobj_DestTable_Profile, True, True, Nothing)

            'Populating Destination Address Table

            mobj_ConversionGateway.PopulateProfileAddressTable(mobj_DestTable_ProfileAddress, False, False, Nothing)

            mobj_ConversionGateway.PopulateProfileRelations(mobj_DestTable_ProfileRelations, True, False, Nothing)
            mobj_ConversionGateway.PopulateProfileCustomFieldsTable(mobj_DestTable_ProfileCustomFields, True, False, Nothing)
            mobj_ConversionGateway.PopulateProfileNotesTable(mobj_DestTable_ProfileNotes, True, False, Nothing)
            mobj_ConversionGateway.PopulateBillingTable(mobj_DestTable_Billing, True, False, Nothing)
            mobj_ConversionGateway.PopulateMemberTable(mobj_DestTable_Member, True, False, Nothing)
            mobj_ConversionGateway.PopulateMemberActivityTable(mobj_DestTable_MemberActivity, True, False, Nothing)

            ' Affiliation codes are written before the affiliation-profile rows that refer to
            ' them.
            mobj_ConversionGateway.PopulateAffiliationTable(mobj_DestTable_Affiliation, True, False, Nothing)
            mobj_ConversionGateway.PopulateAffProTable(mobj_DestTable_AffPro, False, False, Nothing)
            mobj_ConversionGateway.PopulateListingTable(mobj_DestTable_Listing, True, False, Nothing)
            ' Reached only when every gateway call has returned without throwing.
            mobj_Message.AddMessage("Conversion Completed", StatusMessage.MessageType.Message)
        Catch ex As Exception
            ' Each catch in this class rethrows a plain Exception whose message is the full
            ' ToString text (type, message and stack trace) of the innermost exception, so nested
            ' calls keep flattening the error down to its root cause.
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Fills DestRow from one source row, either as an organization or as an individual, and
    ''' returns that same row. It also appends the matching member, billing, activity, note,
    ''' listing, alternate-address and relation rows to the shared tables. It takes its ID from the
    ''' counter that RunConversion has just incremented, so it must be called right after that
    ''' increment.
    ''' </summary>
    Function MapProfileDataRow(ByVal SourceRow As DataRow, ByVal DestRow As dsProfile.ProfileRow, ByVal bolOrganization As Boolean, Optional ByVal bolINDFullName As Boolean = False) As dsProfile.ProfileRow
        '****************************************
        '*Purpose:To map profile datatable
        '*Input:DataRow,DataTable
        '*****************************************
        Try
            DestRow.OrgInd = bolOrganization
            Dim strCode As String = "FALSE"
            If DestRow.OrgInd = True Then
                mobj_Message.AddMessage("ORG " & SourceRow.Item("company").ToString.Trim, StatusMessage.MessageType.Message)

                DestRow.ProfileId = mint_ORGProfileNumber
                DestRow.OrgName = SourceRow.Item("company").ToString.Trim
                DestRow.ReportName = DestRow.OrgName

                ' The sort field drops a leading "The " with a case-sensitive match: "The Corner
                ' Shop" sorts as "Corner Shop", but "the Corner Shop" is kept whole.
                If DestRow.OrgName.StartsWith("The ") Then
                    DestRow.ASF = DestRow.OrgName.Substring(4)
                Else
                    DestRow.ASF = DestRow.OrgName
                End If

                If strCode.ToString.ToUpper <> "FALSE" AndAlso mobj_ConversionGateway.IFNull(SourceRow.Item(strCode), "") <> "" Then
                    If IsNumeric(SourceRow.Item(strCode).ToString.Trim) Then
                        DestRow.EmployeesFT = CInt(SourceRow.Item(strCode).ToString.Trim)
                    End If
                End If

                ' handle column for member
                ' IF (M) THEN "Current Member"
                ' IF (A) THEN DestRow.Member = TRUE
                ' IF (X) OR (NULL) THEN DestRow.Member = FALSE 
                Const strAuxiliaryMember As String = "A"
                Const strCurrentMember As String = "M"
                Const strNotPaid As String = "X"

                ' The code is trimmed and upper-cased, so " m" counts as M. X sets a status but
                ' not Member, and any value other than M, X or A leaves both CustStatus and Member
                ' unassigned here.
                Select Case SourceRow.Item("Member?").ToString.ToUpper.Trim
                    Case strCurrentMember
                        DestRow.CustStatus = "Current Member"
                        DestRow.Member = True
                    Case strNotPaid
                        DestRow.CustStatus = "Not Paid"
                    Case strAuxiliaryMember
                        DestRow.CustStatus = "Auxiliary Member"
                        DestRow.Member = True
                End Select

                'Creating and populating member and billing table
                If (DestRow.Member) Then
                    Dim intMonth As Integer = 1
                    If mobj_ConversionGateway.IsValidDate(SourceRow.Item("date joined")) Then
                        AddMember(DestRow.ProfileId, CDate(SourceRow.Item("date joined")))
                        intMonth = CDate(SourceRow.Item("date joined")).Month
                    Else
                        AddMember(DestRow.ProfileId, CDate("1/1/1900"))
                    End If
                    ' Billing is created only when the dues value, after IFNull, is above 0; CDbl
                    ' then converts the raw dues value, so that value must be numeric.
                    If mobj_ConversionGateway.IFNull(SourceRow.Item("dues"), 0) > 0 Then

                        AddBilling(DestRow.ProfileId, intMonth, CDbl(SourceRow.Item("dues")))
                    End If
                End If
                ' The Joined activity is recorded for any organization with a valid join date,
                ' whether or not its member code marked it as a member.
                If mobj_ConversionGateway.IsValidDate(SourceRow.Item("date joined")) Then
                    AddMemberActivity(DestRow.ProfileId, CDate(SourceRow.Item("date joined")), 1)
                End If

                ' Adds at most one notes row per organization, holding the trimmed notes text.
                If SourceRow.Item("notes").ToString.Trim <> "" Then

                    Dim myProfileNotesRow As dsProfileNotes.ProfileNotesRow
                    myProfileNotesRow = mobj_DestTable_ProfileNotes.NewProfileNotesRow
                    myProfileNotesRow.ProfileID = DestRow.ProfileId
                    myProfileNotesRow.Notes = SourceRow.Item("notes").ToString.Trim
                    mobj_DestTable_ProfileNotes.Rows.Add(myProfileNotesRow)

                End If

                ' A category with no exact match among those loaded by AddListingCategory is
                ' skipped quietly inside AddListing.
                If SourceRow.Item("category").ToString.Trim <> "" Then
                    AddListing(SourceRow.Item("category").ToString.Trim, DestRow.ProfileId)
                End If


            Else

                ' Individuals take their ID from mint_INDProfileNumber, and organization-only
                ' fields such as CustStatus and Member are not set on them.
                mobj_Message.AddMessage("IND " & SourceRow.Item("first name").ToString.Trim & " " & SourceRow.Item("last name").ToString.Trim, StatusMessage.MessageType.Message)


                DestRow.ProfileId = mint_INDProfileNumber
                ' With the default False, the names come from the separate first-name and
                ' last-name columns. Otherwise the contact text is split by the gateway's
                ' ParseFullName, whose Hashtable must hold all five keys read below, because a
                ' missing key fails on ToString.
                If bolINDFullName = False Then
                    DestRow.FirstName = SourceRow.Item("first name").ToString.Trim()
                    DestRow.LastName = SourceRow.Item("last name").ToString.Trim()
                Else
                    Dim hash As Hashtable = mobj_ConversionGateway.ParseFullName(SourceRow.Item("contact").ToString.Trim)
                    DestRow.FirstName = hash.Item("mstr_FName").ToString.Trim
                    DestRow.LastName = hash.Item("mstr_LName").ToString.Trim
                    DestRow.Mi = hash.Item("mstr_MI").ToString.Trim
                    DestRow.Prefix = hash.Item("mstr_Prefix").ToString.Trim
                    DestRow.Suffix = hash.Item("mstr_Suffix").ToString.Trim
                End If
                DestRow.SalFormal = SourceRow.Item("salutation").ToString.Trim
                ' For first name A and last name B this gives ReportName "A B" and ASF "B, A";
                ' when both names are empty the results are " " and ", ".
                DestRow.ReportName = DestRow.FirstName & " " & DestRow.LastName
                DestRow.ASF = DestRow.LastName & ", " & DestRow.FirstName
                ' Left returns at most 50 characters, and the whole string when it is shorter.
                DestRow.Title = Left(SourceRow.Item("title").ToString.Trim, 50)

            End If


            ' The address, phone, email and date fields are filled the same way for organizations
            ' and individuals, so each contact carries the address of its own source row.
            DestRow.Address1 = SourceRow.Item("address").ToString.Trim

            DestRow.Address2 = ""
            DestRow.City = SourceRow.Item("city").ToString.Trim
            DestRow.State = SourceRow.Item("state").ToString.Trim
            ' Expects five digits, optionally followed by one separator and an extension.
            ' "12345-6789" gives Zip "12345" and ZipExt "6789", "123456" gives Zip "12345" and an
            ' empty ZipExt, and anything shorter than five characters clears both.
            If Len(SourceRow.Item("zip").ToString.Trim) >= 5 Then
                DestRow.Zip = SourceRow.Item("zip").ToString.Trim.Substring(0, 5)
                If Len(SourceRow.Item("zip").ToString.Trim) > 6 Then
                    DestRow.ZipExt = SourceRow.Item("zip").ToString.Trim.Substring(6)
                Else
                    DestRow.ZipExt = ""
                End If
            Else
                DestRow.Zip = ""
                DestRow.ZipExt = ""
            End If


            ' A non-empty alternate address column adds a separate address row of type Alternate
            ' for this profile through MapAddress.
            If mobj_ConversionGateway.IFNull(SourceRow.Item("alternate address"), "") <> "" Then
                MapAddress(DestRow.ProfileId, SourceRow, "Alternate")

            End If
            ' Phone, fax and other number pass through IFNull before trimming; email and web rely
            ' on DBNull.ToString returning an empty string.
            DestRow.WorkPhone = mobj_ConversionGateway.IFNull(SourceRow.Item("phone"), "").ToString.Trim
            DestRow.Ext = ""
            DestRow.Fax = mobj_ConversionGateway.IFNull(SourceRow.Item("fax"), "").ToString.Trim
            DestRow.HomePhone = mobj_ConversionGateway.IFNull(SourceRow.Item("other #"), "").ToString.Trim
            DestRow.Email = SourceRow.Item("email").ToString.Trim
            DestRow.Website = SourceRow.Item("web").ToString.Trim
            DestRow.PhoneDefault = "Work"

            DestRow.DateCreated = Date.Now
            DestRow.DateChanged = Date.Now

            ' Each individual gets a pair of relation rows linking it to the most recently created
            ' organization, which depends on RunConversion having mapped that organization just
            ' before its contacts.
            If DestRow.OrgInd = False Then
                Dim myProfileRelationsRow As dsProfileRelations.ProfileRelationsRow
                Dim myProfileRelationsInvRow As dsProfileRelations.ProfileRelationsRow
                myProfileRelationsRow = mobj_DestTable_ProfileRelations.NewProfileRelationsRow
                myProfileRelationsInvRow = mobj_DestTable_ProfileRelations.NewProfileRelationsRow

                myProfileRelationsRow.ProfileID = mint_ORGProfileNumber
                myProfileRelationsRow.RelProfileID = mint_INDProfileNumber
                ' Type 1 (Employer) is the organization-to-person direction and type 2 (Employee)
                ' is its inverse; the second row below swaps the IDs and the types.
                myProfileRelationsRow.RelationTypeID = 1
                myProfileRelationsRow.RelationType = "Employer"
                myProfileRelationsRow.InvRelationTypeID = 2
                myProfileRelationsRow.InvRelationType = "Employee"
                ' True only for the first individual after a new organization; the flag is reset
                ' right after, so later contacts of the same company get False.
                myProfileRelationsRow.MainContact = mbol_MainContact
                myProfileRelationsRow.ReceivesCommunication = True
                myProfileRelationsRow.Title = DestRow.Title
                myProfileRelationsRow.DateChanged = Date.Now
                myProfileRelationsRow.DateCreated = Date.Now
                mobj_DestTable_ProfileRelations.Rows.Add(myProfileRelationsRow)

                mbol_MainContact = False

                ' now add inverse relationships
                myProfileRelationsInvRow.ProfileID = myProfileRelationsRow.RelProfileID
                ' The inverse row mirrors the IDs and relation types but does not set MainContact,
                ' ReceivesCommunication or Title.
                myProfileRelationsInvRow.RelProfileID = myProfileRelationsRow.ProfileID
                myProfileRelationsInvRow.RelationTypeID = myProfileRelationsRow.InvRelationTypeID
                myProfileRelationsInvRow.InvRelationTypeID = myProfileRelationsRow.RelationTypeID
                myProfileRelationsInvRow.RelationType = myProfileRelationsRow.InvRelationType
                myProfileRelationsInvRow.InvRelationType = myProfileRelationsRow.RelationType
                myProfileRelationsInvRow.DateChanged = Date.Now
                myProfileRelationsInvRow.DateCreated = Date.Now
                mobj_DestTable_ProfileRelations.Rows.Add(myProfileRelationsInvRow)

            End If

            Return DestRow
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try

    End Function

    ''' <summary>
    ''' Adds one yearly dues item for a profile, anchored on day 1 of intAnchorMonth and starting in
    ''' the current year. Unit price, per-cycle amount and yearly amount all equal dblAmount: dues
    ''' of 150 with anchor month 3 yield one item of 150 billed every 12 months from the first of
    ''' March.
    ''' </summary>
    Private Sub AddBilling(ByVal intProfileID As Integer, ByVal intAnchorMonth As Integer, ByVal dblAmount As Double)

        Try

            Dim oRow As dsBilling.BillingRow
            oRow = Me.mobj_DestTable_Billing.NewBillingRow


            oRow.ProfileID = intProfileID
            oRow.AnchorMonth = intAnchorMonth
            oRow.AnchorDay = 1
            oRow.StartingYear = Date.Now.Year
            oRow.ItemNum = 1
            oRow.RevenueItem = "Member Dues"
            oRow.Quantity = 1
            oRow.BillingCycle = "Every 12 Months"
            oRow.DateCreated = Date.Now
            oRow.DateChanged = Date.Now
            oRow.ChangedBy = "wc conversion"
            oRow.AmountPerCycle = dblAmount
            oRow.YearlyAmount = oRow.AmountPerCycle
            oRow.UnitPrice = oRow.AmountPerCycle

            Me.mobj_DestTable_Billing.Rows.Add(oRow)
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' Adds one member row; MapProfileDataRow passes either the join date or its fixed default date
    ''' as the member-since date.
    ''' </summary>
    Private Sub AddMember(ByVal intProfileID As Integer, ByVal dteMemberSinceDate As Date)
        Try

            Dim oRow As dsMember.MemberRow
            oRow = Me.mobj_DestTable_Member.NewMemberRow

            oRow.ProfileID = intProfileID
            oRow.MemberSince = dteMemberSinceDate
            oRow.DateCreated = Date.Now
            oRow.DateChanged = Date.Now

            Me.mobj_DestTable_Member.Rows.Add(oRow)
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Only activity types 1 and 3 get a type name and description; other IDs are stored with those
    ''' two fields unset. Unlike the other Add helpers, this method lets exceptions propagate
    ''' without rewrapping them.
    ''' </summary>
    Private Sub AddMemberActivity(ByVal intProfileID As Integer, ByVal dteActivityDate As Date, ByVal intActivityTypeID As Integer)

        Dim oRow As dsMemberActivity.MemberActivityRow
        oRow = Me.mobj_DestTable_MemberActivity.NewMemberActivityRow

        oRow.ProfileID = intProfileID
        oRow.ActivityTypeID = intActivityTypeID

        Select Case oRow.ActivityTypeID

            Case 1  ' joined

                oRow.ActivityType = "Joined"
                oRow.Descr = "Initial Member Signup"


            Case 3  ' dropped
                oRow.ActivityType = "Dropped"
                oRow.Descr = "Member Dropped"

        End Select
        oRow.ActivityDate = dteActivityDate

        oRow.DateChanged = Date.Now
        oRow.DateCreated = Date.Now
        oRow.ChangedBy = "wc conversion"

        Me.mobj_DestTable_MemberActivity.Rows.Add(oRow)

    End Sub

    Private Sub AddProfileCustomFields(ByVal intProfileID As Integer, ByVal strFieldValue As String, ByVal CustomFieldID As Integer)
        '****************************************
        '*Purpose:To add CustomFields
        '*Input: ProfileID,FieldValue,CustomFieldID
        '*****************************************
        Try
            Dim oRow As dsProfileCustomFields.ProfileCustomFieldsRow
            oRow = Me.mobj_DestTable_ProfileCustomFields.NewProfileCustomFieldsRow
            oRow.CustomFieldID = CustomFieldID
            oRow.ProfileID = intProfileID
            oRow.FieldValue = strFieldValue

            Me.mobj_DestTable_ProfileCustomFields.Rows.Add(oRow)
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

    Private Sub MapAffPro(ByVal intProfileID As Integer, ByVal strAffCode As String, Optional ByVal intAffCodeTypeID As Integer = 0)
        '****************************************
        '*Purpose:To map AffPro datatable
        '*Input: ProfileID,AffCode,AffCodeTypeID
        '*****************************************
        Try
            If marl_Aff.Contains("Member") = False Then
                Dim dr As dsAffiliation1.AffiliationRow
                dr = mobj_DestTable_Affiliation.NewAffiliationRow
                dr.AffCode = "Member"
                dr.Descr = "Member Profiles"
                mobj_DestTable_Affiliation.Rows.Add(dr)
                marl_Aff.Add("Member")
            End If
            If marl_Aff.Contains("All") = False Then
                Dim dr As dsAffiliation1.AffiliationRow
                dr = mobj_DestTable_Affiliation.NewAffiliationRow
                dr.AffCode = "All"
                dr.Descr = "All Profiles"
                mobj_DestTable_Affiliation.Rows.Add(dr)
                marl_Aff.Add("All")
            End If
            If marl_Aff.Contains(strAffCode.ToUpper) = False Then
                Dim dr As dsAffiliation1.AffiliationRow
                dr = mobj_DestTable_Affiliation.NewAffiliationRow
                dr.AffCode = strAffCode
                dr.AffCodeTypeID = intAffCodeTypeID
                dr.Descr = strAffCode
                mobj_DestTable_Affiliation.Rows.Add(dr)
                marl_Aff.Add(strAffCode.ToUpper)
            End If

            Dim myAffProRow As DsAffPro.AffProRow
            myAffProRow = mobj_DestTable_AffPro.NewAffProRow
            myAffProRow.AffCode = strAffCode
            myAffProRow.ProfileID = intProfileID
            mobj_DestTable_AffPro.Rows.Add(myAffProRow)
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Appends one address row for a profile. Only the Mailing case fills street, city, state and
    ''' ZIP, reading the street from the address2 column and splitting the ZIP as the profile does.
    ''' For other types, only the common fields set after the Select are filled.
    ''' </summary>
    Private Sub MapAddress(ByVal intProfileID As Integer, ByVal SourceRow As DataRow, ByVal strAddressType As String)


        Dim oRow As dsProfileAddress.ProfileAddressRow
        oRow = Me.mobj_DestTable_ProfileAddress.NewProfileAddressRow

        oRow.AddressType = strAddressType
        oRow.ProfileID = intProfileID
        Select Case strAddressType
            Case "Mailing"
                oRow.AddressTypeID = 2
                oRow.Address1 = SourceRow.Item("address2").ToString.Trim
                oRow.Address2 = ""
                oRow.City = SourceRow.Item("city").ToString.Trim
                oRow.State = SourceRow.Item("state").ToString.Trim
                If Len(SourceRow.Item("zip").ToString.Trim) >= 5 Then
                    oRow.Zip = SourceRow.Item("zip").ToString.Trim.Substring(0, 5)
                    If Len(SourceRow.Item("zip").ToString.Trim) > 6 Then
                        oRow.ZipExt = SourceRow.Item("zip").ToString.Trim.Substring(6)
                    Else
                        oRow.ZipExt = ""
                    End If
                Else
                    oRow.Zip = ""
                    oRow.ZipExt = ""
                End If
                oRow.Country = ""
                oRow.County = ""
        End Select
        oRow.DateChanged = Date.Now
        oRow.DateCreated = Date.Now
        oRow.Descr = ""
        ' Start and end dates share one fixed value, and ProfileDefault is False for every address
        ' row added here.
        oRow.EndDate = CDate("1/1/1900")
        oRow.ProfileDefault = False
        oRow.StartDate = CDate("1/1/1900")

        Me.mobj_DestTable_ProfileAddress.Rows.Add(oRow)


    End Sub

    ''' <summary>
    ''' Adds one primary, active listing, shown both on the web and in print, for the profile in the
    ''' given category. Nothing is added when GetSourceCategoryID returns 0 or less, which happens
    ''' when the category text has no exact match; the unused new row is then simply dropped.
    ''' </summary>
    Sub AddListing(ByVal strCategory As String, ByVal intProfileId As Integer)

        Try
            Dim oRow As dsListing.ListingRow

            oRow = Me.mobj_DestTable_Listing.NewListingRow
            Dim intCategoryID As Integer = GetSourceCategoryID(strCategory)

            If intCategoryID <= 0 Then
                Return
            End If

            oRow.ProfileID = intProfileId
            oRow.CategoryID = intCategoryID
            oRow.SubCategoryID = 0
            oRow.Descr = ""
            oRow.Expires = False
            oRow.WebListing = True
            oRow.PrintListing = True
            oRow.PrimaryListing = True
            oRow.Active = True
            oRow.Directions = ""
            oRow.ListingPrefix = "ZZ"
            oRow.DefaultAppearance = True
            oRow.OverrideProfileSettings = False
            oRow.OverrideSystemPreferences = False
            oRow.ListingTypeID = 0
            ' The details listing type mirrors the main listing type, so both are 0.
            oRow.DetailsListingTypeID = oRow.ListingTypeID
            oRow.DateCreated = Date.Now
            oRow.DateChanged = Date.Now
            oRow.ChangedBy = "wc conversion"
            Me.mobj_DestTable_Listing.Rows.Add(oRow)
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Reads the distinct non-empty categories from the [Sheet1$] worksheet (the OLE DB naming for
    ''' an Excel sheet) and numbers them 1, 2, 3 in the order returned. It then writes them through
    ''' the gateway before any profile is mapped. Values that are blank after trimming are skipped
    ''' and use no ID, so source values " ", "Dining" and "Retail" give Dining 1 and Retail 2.
    ''' </summary>
    Private Sub AddListingCategory()
        '****************************************
        '*Purpose:To add listing category
        '*****************************************
        mobj_SourceDataAdapter.SelectCommand.CommandText = "select distinct[category] from [Sheet1$] where category <> ''"
        ' Clearing first means a repeated call refills the source category table instead of adding
        ' to its old rows.
        mobj_SourceTable_ListingCategory.Clear()
        mobj_SourceDataAdapter.Fill(mobj_SourceTable_ListingCategory)

        Dim drSource As DataRow

        Dim i As Integer = 1
        For Each drSource In mobj_SourceTable_ListingCategory.Rows
            If drSource.Item("category").ToString.Trim <> "" Then
                Dim myListingCategoryRow As dsListingCategory.ListingCategoryRow
                myListingCategoryRow = Me.mobj_DestTable_ListingCategory.NewListingCategoryRow
                myListingCategoryRow.CategoryID = i
                myListingCategoryRow.Category = drSource.Item("category").ToString.Trim
                myListingCategoryRow.DateChanged = Date.Now
                myListingCategoryRow.DateCreated = Date.Now
                myListingCategoryRow.ChangedBy = "wc conversion"
                mobj_DestTable_ListingCategory.Rows.Add(myListingCategoryRow)
                i = i + 1
            End If
        Next
        mobj_ConversionGateway.PopulateListingCategoryTable(mobj_DestTable_ListingCategory, True, True, True, Nothing)
    End Sub

    ''' <summary>
    ''' A linear search of the loaded categories that compares the argument exactly, and
    ''' case-sensitively, with each trimmed stored name. It returns the first matching CategoryID,
    ''' or 0 (the Integer default) when nothing matches.
    ''' </summary>
    Public Function GetSourceCategoryID(ByVal strCategory As String) As Integer
        '****************************************
        '*Purpose:To get source category id
        '*Input: Category
        '*Output: CategoryID
        '*****************************************
        Try
            Dim intCategoryID As Integer
            For i As Integer = 0 To mobj_DestTable_ListingCategory.Rows.Count - 1

                If strCategory = mobj_DestTable_ListingCategory.Rows(i).Item("category").ToString.Trim Then
                    intCategoryID = CInt(mobj_DestTable_ListingCategory.Rows(i).Item("categoryid"))
                    Exit For
                End If
            Next
            Return intCategoryID
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Function

    Function hash(ByVal s As String) As String
        '****************************************
        '*Purpose: hash the string
        '*Input: String
        '*Output: Hash String
        '*****************************************
        Return s.ToUpper.Replace(" ", "").Replace(".", "").Replace("-", "")
    End Function


End Class
