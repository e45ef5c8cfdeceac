' Converts rows from a worksheet named Sheet1 into organization and individual profiles, plus
' their member, billing, activity, note, relation, address and listing rows, and writes them
' through a conversion gateway to the destination database. The caller sets both connection
' strings, calls InitializeConversion, passes a StatusMessage to SetStatusMessage, and then calls
' RunConversion. RunConversion first loads and saves the listing categories, then fills the
' profile source table sorted by company, and calls MapProfileDataRow for each new company and
' each named contact. MapProfileDataRow and its helpers add rows to the in-memory destination
' tables. Once the loop ends, RunConversion hands every destination table to the gateway in a
' fixed order.
Imports System.ComponentModel
Public Class _Conv_EXCEL_Conversion
    Inherits System.ComponentModel.Component

#Region " Component Designer generated code "

    ''' <summary>
    ''' Runs the parameterless constructor first, then registers this component with the given
    ''' container so the container's disposal reaches it.
    ''' </summary>
    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        MyClass.New()

        'Required for Windows.Forms Class Composition Designer support
        Container.Add(Me)
    End Sub

    Public Sub New()
        MyBase.New()

        'This call is required by the Component Designer.
        InitializeComponent()

    End Sub

    'Component overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Disposes the designer container only on an explicit Dispose, not during finalization.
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
    'It can be modified using the Component Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
    End Sub

#End Region

    ''' <summary>
    ''' Created in InitializeConversion from the destination connection string; every Populate call,
    ''' IFNull, IsValidDate and ParseFullName go through it.
    ''' </summary>
    Private mobj_ConversionGateway As Belbenix_Conversion
    Private mstr_SourceConnectionString As String = ""
    ''' <summary>
    ''' Used for OLE DB access to the workbook and read only when InitializeConversion runs, so a
    ''' change after that point has no effect until InitializeConversion is called again.
    ''' </summary>
    Public Property SourceConnectionString() As String
        Get
            Return mstr_SourceConnectionString
        End Get
        Set(ByVal Value As String)
            mstr_SourceConnectionString = Value
        End Set
    End Property
    Private mstr_DestinationConnectionString As String = ""
    ''' <summary>
    ''' Passed to the gateway constructor in InitializeConversion, so it must be set before that
    ''' call.
    ''' </summary>
    Public Property DestinationConnectionString() As String
        Get
            Return mstr_DestinationConnectionString
        End Get
        Set(ByVal Value As String)
            mstr_DestinationConnectionString = Value
        End Set
    End Property
    Private mobj_SourceConnectionObject As OleDb.OleDbConnection
    Private mobj_SourceDataAdapter As OleDb.OleDbDataAdapter


    ''' <summary>
    ''' Receives every worksheet row in RunConversion; the destination tables below only collect
    ''' rows in memory until RunConversion passes them to the gateway.
    ''' </summary>
    Private mobj_SourceTable_Profile As New DataTable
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
    ''' <summary>
    ''' Affiliation codes already given an Affiliation row, so MapAffPro creates each code once;
    ''' caller-supplied codes are stored upper-cased.
    ''' </summary>
    Private marl_Aff As New ArrayList
    Private mobj_Message As StatusMessage

    ''' <summary>
    ''' Trimmed, upper-cased company names already turned into organization profiles, so "Acme " and
    ''' "ACME" count as the same company.
    ''' </summary>
    Private marl_Company As New ArrayList
    ''' <summary>
    ''' Organization IDs count up from 1 and individual IDs from 1001; each counter is increased
    ''' before its row is mapped, so the mapping code reads the new ID from the field.
    ''' </summary>
    Private mint_ORGProfileNumber As Integer = 0
    Private mint_INDProfileNumber As Integer = 1000
    ''' <summary>
    ''' Set to True when an organization is created and cleared after its first individual relation,
    ''' so only the first contact under each company becomes the main contact.
    ''' </summary>
    Private mbol_MainContact As Boolean = False

    ''' <summary>
    ''' Builds the workbook connection and a reusable adapter whose command text is replaced before
    ''' each Fill, then creates the gateway. Both must exist before RunConversion or
    ''' AddListingCategory runs.
    ''' </summary>
    Sub InitializeConversion()
        Try

            mobj_SourceConnectionObject = New OleDb.OleDbConnection(mstr_SourceConnectionString)

            mobj_SourceDataAdapter = New OleDb.OleDbDataAdapter

            mobj_SourceDataAdapter.SelectCommand = New OleDb.OleDbCommand
            mobj_SourceDataAdapter.SelectCommand.Connection = mobj_SourceConnectionObject
            ' The timeout is in seconds, so each worksheet query can run for up to six minutes.
            mobj_SourceDataAdapter.SelectCommand.CommandTimeout = 360
            'Create the Conversion Gateway
            mobj_ConversionGateway = New Belbenix_Conversion(mstr_DestinationConnectionString)

        Catch eInitialize As Exception
            ' Rethrows the caught exception to the caller with no extra handling.
            Throw eInitialize
        End Try
    End Sub
    ''' <summary>
    ''' Must be called before RunConversion, because MapProfileDataRow and the end of RunConversion
    ''' write to this object without checking for Nothing.
    ''' </summary>
    Sub SetStatusMessage(ByVal StatusMessage As StatusMessage)
        mobj_Message = StatusMessage
    End Sub
    ''' <summary>
    ''' Reads the whole sheet, makes one organization per distinct company and one individual per
    ''' row with a contact, then saves all the collected tables. Because the profile numbers and the
    ''' company list are fields, a second run on the same instance continues numbering from where
    ''' the first run stopped.
    ''' </summary>
    Sub RunConversion()
        Dim objRow As DataRow
        Dim objProfileRow As dsProfile.ProfileRow

        Try
            ' Categories are saved and their IDs fixed before any profile is mapped, because
            ' AddListing looks up IDs in the category table this call fills.
            AddListingCategory()
            ' Sorting by company keeps each company's rows together, so each individual is linked
            ' to the organization created just before it through mint_ORGProfileNumber.
            mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from [sheet1$] order by [company]"

            mobj_SourceDataAdapter.Fill(mobj_SourceTable_Profile)

            Dim total As Integer = mobj_SourceTable_Profile.Rows.Count

            For Each objRow In mobj_SourceTable_Profile.Rows
                'first add org
                If Not marl_Company.Contains(DirectCast(objRow("company").ToString.Trim.ToUpper, Object)) Then
                    marl_Company.Add(DirectCast(objRow("company").ToString.Trim.ToUpper, Object))
                    mint_ORGProfileNumber = mint_ORGProfileNumber + 1
                    objProfileRow = mobj_DestTable_Profile.NewProfileRow
                    objProfileRow = MapProfileDataRow(objRow, objProfileRow, True)
                    mobj_DestTable_Profile.Rows.Add(objProfileRow)
                    mbol_MainContact = True
                End If
                ' A row with a blank contact adds nothing beyond its organization, but a non-blank
                ' one always adds an individual, even for the row that just created the
                ' organization.
                If objRow("contact").ToString.Trim <> "" Then


                    mint_INDProfileNumber = mint_INDProfileNumber + 1
                    objProfileRow = mobj_DestTable_Profile.NewProfileRow
                    objProfileRow = MapProfileDataRow(objRow, objProfileRow, False)
                    mobj_DestTable_Profile.Rows.Add(objProfileRow)
                End If
            Next

            ' Existing AffPro records are cleared before anything is written; profiles are saved
            ' before the tables whose rows carry their ProfileIDs.
            mobj_ConversionGateway.ClearAllAffProRecords(Nothing)
            mobj_ConversionGateway.PopulateProfileTable(mobj_DestTable_Profile, True, True, Nothing)
            mobj_ConversionGateway.PopulateProfileAddressTable(mobj_DestTable_ProfileAddress, False, False, Nothing)
            mobj_ConversionGateway.PopulateProfileRelations(mobj_DestTable_ProfileRelations, True, False, Nothing)
            mobj_ConversionGateway.PopulateProfileCustomFieldsTable(mobj_DestTable_ProfileCustomFields, True, False, Nothing)
            mobj_ConversionGateway.PopulateProfileNotesTable(mobj_DestTable_ProfileNotes, True, False, Nothing)
            mobj_ConversionGateway.PopulateBillingTable(mobj_DestTable_Billing, True, False, Nothing)
            mobj_ConversionGateway.PopulateMemberTable(mobj_DestTable_Member, True, False, Nothing)
            mobj_ConversionGateway.PopulateMemberActivityTable(mobj_DestTable_MemberActivity, True, False, Nothing)
            mobj_ConversionGateway.PopulateAffiliationTable(mobj_DestTable_Affiliation, True, False, Nothing)


            mobj_ConversionGateway.PopulateAffProTable(mobj_DestTable_AffPro, False, False, Nothing)
            mobj_ConversionGateway.PopulateListingTable(mobj_DestTable_Listing, True, False, Nothing)

            ' Reached only when every gateway call returned without an exception.
            mobj_Message.AddMessage("Conversion Completed", StatusMessage.MessageType.Message)

        Catch eConversion As Exception
            ' Any failure is raised again as a plain Exception whose message holds the innermost
            ' exception's full text, so the caller cannot catch it by its original type.
            Throw New Exception(eConversion.GetBaseException.ToString)
        End Try

    End Sub
    ''' <summary>
    ''' Fills DestRow and returns the same row; as side effects it adds member, billing, activity,
    ''' note, listing, address and relation rows to the field tables. The ID comes from the matching
    ''' profile counter, which the caller must already have increased.
    ''' </summary>
    Function MapProfileDataRow(ByVal SourceRow As DataRow, ByVal DestRow As dsProfile.ProfileRow, ByVal bolOrganization As Boolean, Optional ByVal bolINDFullName As Boolean = False) As dsProfile.ProfileRow
        Try

            DestRow.OrgInd = bolOrganization
            If DestRow.OrgInd Then
                'Organizations
                mobj_Message.AddMessage("ORG " & SourceRow("company").ToString.Trim, StatusMessage.MessageType.Message)
                DestRow.ProfileId = mint_ORGProfileNumber
                DestRow.OrgName = SourceRow("company").ToString.Trim
                DestRow.ReportName = DestRow.OrgName
                ' "The Harbor Club" gets the sort name "Harbor Club"; only a capitalized "The "
                ' followed by a space is removed.
                If DestRow.OrgName.StartsWith("The ") = True Then
                    DestRow.ASF = DestRow.OrgName.Substring(4)
                Else
                    DestRow.ASF = DestRow.OrgName
                End If

                ' Blank or non-numeric employee counts leave EmployeesFT unset rather than failing
                ' the row.
                If mobj_ConversionGateway.IFNull(SourceRow("# of employees"), "").ToString.Trim <> "" Then
                    If IsNumeric(SourceRow("# of employees").ToString.Trim) = True Then
                        DestRow.EmployeesFT = CInt(SourceRow("# of employees").ToString.Trim)
                    End If

                End If


                ' Only M and A mark a member; X sets a status without membership, and any other
                ' value leaves both CustStatus and Member unset.
                Select Case SourceRow("Member?").ToString.ToUpper.Trim
                    Case "M"
                        DestRow.CustStatus = "Current Member"
                        DestRow.Member = True
                    Case "X"
                        DestRow.CustStatus = "Not Paid"
                    Case "A"
                        DestRow.CustStatus = "Auxiliary Member"
                        DestRow.Member = True
                End Select
                If DestRow.Member = True Then
                    'Member Processing

                    Dim intJoinedMonth As Integer = 1
                    ' A valid join date sets the member-since date and the billing anchor month;
                    ' otherwise the member gets 1/1/1900 and anchor month 1.
                    If mobj_ConversionGateway.IsValidDate(SourceRow("date joined")) = True Then
                        AddMember(DestRow.ProfileId, CDate(SourceRow("date joined")))
                        intJoinedMonth = CDate(SourceRow("date joined")).Month
                    Else
                        Call AddMember(DestRow.ProfileId, CDate("1/1/1900"))
                    End If


                    ' Billing is added only for members with positive dues: joined 3/15 with dues
                    ' 250 gives one yearly 250 row anchored on March 1.
                    If mobj_ConversionGateway.IFNull(SourceRow("dues"), 0) > 0 Then
                        AddBilling(DestRow.ProfileId, intJoinedMonth, CDbl(SourceRow("dues")))
                    End If
                End If
                ' The join activity is recorded for any organization with a valid join date,
                ' whether or not it is a member.
                If mobj_ConversionGateway.IsValidDate(SourceRow("date joined")) = True Then
                    Call AddMemberActivity(DestRow.ProfileId, CDate(SourceRow("date joined")), 1)
                End If

                ' Each non-blank note becomes a single notes row tied to this organization.
                If SourceRow("notes").ToString.Trim <> "" Then
                    Dim objFriendRow As dsProfileNotes.ProfileNotesRow
                    objFriendRow = mobj_DestTable_ProfileNotes.NewProfileNotesRow
                    objFriendRow.ProfileID = DestRow.ProfileId
                    objFriendRow.Notes = SourceRow("notes").ToString.Trim
                    mobj_DestTable_ProfileNotes.Rows.Add(objFriendRow)
                End If

                ' AddListing adds no row when the category is not in the category table built by
                ' AddListingCategory.
                If SourceRow("category").ToString.Trim <> "" Then
                    AddListing(SourceRow("category").ToString.Trim, DestRow.ProfileId)
                End If

            Else
                'Individual

                mobj_Message.AddMessage("IND " & SourceRow("first name").ToString.Trim & " " & SourceRow("last name").ToString.Trim, StatusMessage.MessageType.Message)

                ' Individuals always take their names from the first and last name columns here,
                ' because RunConversion never passes bolINDFullName.
                DestRow.ProfileId = mint_INDProfileNumber
                If bolINDFullName = False Then
                    DestRow.FirstName = SourceRow("first name").ToString.Trim
                    DestRow.LastName = SourceRow("last name").ToString.Trim
                Else
                    ' The gateway returns a Hashtable keyed by the mstr_ names read below; a
                    ' missing key would make the ToString calls fail.
                    Dim hshProfileFullName As Hashtable = mobj_ConversionGateway.ParseFullName(SourceRow("contact").ToString.Trim)
                    DestRow.FirstName = hshProfileFullName.Item("mstr_FName").ToString.Trim
                    DestRow.LastName = hshProfileFullName.Item("mstr_LName").ToString.Trim
                    DestRow.Mi = hshProfileFullName.Item("mstr_MI").ToString.Trim
                    DestRow.Prefix = hshProfileFullName.Item("mstr_Prefix").ToString.Trim
                    DestRow.Suffix = hshProfileFullName.Item("mstr_Suffix").ToString.Trim
                End If
                DestRow.SalFormal = SourceRow("salutation").ToString.Trim
                DestRow.ReportName = DestRow.FirstName & " " & DestRow.LastName
                DestRow.ASF = DestRow.LastName & ", " & DestRow.FirstName
                ' Left caps the title at 50 characters, and the same value is later copied into
                ' the employer relation.
                DestRow.Title = Left(SourceRow("title").ToString.Trim, 50)

            End If

            DestRow.Address1 = SourceRow("address").ToString.Trim
            DestRow.Address2 = ""
            DestRow.City = SourceRow("city").ToString.Trim
            DestRow.State = SourceRow("state").ToString.Trim
            ' "12345-6789" gives Zip "12345" and ZipExt "6789", because the text after index 5 is
            ' taken. Values of five or six characters get no extension, and shorter values clear
            ' both.
            If Len(SourceRow("zip").ToString.Trim) >= 5 Then
                DestRow.Zip = SourceRow("zip").ToString.Trim.Substring(0, 5)
                If Len(SourceRow("zip").ToString.Trim) > 6 Then
                    DestRow.ZipExt = SourceRow("zip").ToString.Trim.Substring(6)
                Else
                    DestRow.ZipExt = ""
                End If
            Else
                DestRow.Zip = ""
                DestRow.ZipExt = ""
            End If


            ' MapAddress handles only the "Mailing" type in full, so this "Alternate" row gets
            ' just the profile, the type and the fixed defaults.
            If mobj_ConversionGateway.IFNull(SourceRow("alternate address"), "") <> "" Then
                Call MapAddress(DestRow.ProfileId, SourceRow, "Alternate")

            End If

            DestRow.WorkPhone = mobj_ConversionGateway.IFNull(SourceRow("phone"), "").ToString.Trim
            DestRow.Ext = ""
            DestRow.Fax = mobj_ConversionGateway.IFNull(SourceRow("fax"), "").ToString.Trim

            DestRow.HomePhone = mobj_ConversionGateway.IFNull(SourceRow("other #"), "").ToString.Trim
            DestRow.Email = SourceRow("email").ToString.Trim
            DestRow.Website = SourceRow("web").ToString.Trim

            ' Both timestamps come from separate Now calls, so they can differ slightly.
            DestRow.PhoneDefault = "Work"
            DestRow.DateCreated = System.DateTime.Now
            DestRow.DateChanged = System.DateTime.Now

            ' Each individual gets two relation rows: organization to person as Employer/Employee
            ' (types 1 and 2), and the reverse with the types swapped. The link uses the most
            ' recent organization ID.
            If DestRow.OrgInd = False Then
                Dim drNew As dsProfileRelations.ProfileRelationsRow
                Dim drNew2 As dsProfileRelations.ProfileRelationsRow
                drNew = mobj_DestTable_ProfileRelations.NewProfileRelationsRow

                drNew2 = mobj_DestTable_ProfileRelations.NewProfileRelationsRow

                drNew.ProfileID = mint_ORGProfileNumber
                drNew.RelProfileID = mint_INDProfileNumber
                drNew.RelationTypeID = 1
                drNew.RelationType = "Employer"
                drNew.InvRelationTypeID = 2
                drNew.InvRelationType = "Employee"
                ' True only for the first individual mapped after a new organization, because the
                ' flag is cleared right after this row is added.
                drNew.MainContact = mbol_MainContact
                drNew.ReceivesCommunication = True
                drNew.Title = DestRow.Title
                drNew.DateChanged = System.DateTime.Now
                drNew.DateCreated = System.DateTime.Now
                mobj_DestTable_ProfileRelations.Rows.Add(drNew)
                mbol_MainContact = False
                ' The reverse row copies only the swapped IDs and relation types; MainContact,
                ' ReceivesCommunication and Title are set only on the first row.
                drNew2.ProfileID = drNew.RelProfileID
                drNew2.RelProfileID = drNew.ProfileID
                drNew2.RelationTypeID = drNew.InvRelationTypeID
                drNew2.InvRelationTypeID = drNew.RelationTypeID
                drNew2.RelationType = drNew.InvRelationType
                drNew2.InvRelationType = drNew.RelationType
                drNew2.DateChanged = System.DateTime.Now
                drNew2.DateCreated = System.DateTime.Now
                mobj_DestTable_ProfileRelations.Rows.Add(drNew2)



            End If

            ' Returns the same row object that was passed in; the caller adds it to the profile
            ' table.
            Return DestRow

        Catch eTestConversion As Exception
            Throw New Exception(eTestConversion.GetBaseException.ToString)
        End Try
    End Function
    ''' <summary>
    ''' Adds one yearly "Member Dues" line starting in the current year, on day 1 of the anchor
    ''' month. The per-cycle, yearly and unit amounts are all the given dues.
    ''' </summary>
    Private Sub AddBilling(ByVal intProfileID As Integer, ByVal intAnchorMonth As Integer, ByVal dblAmount As Double)
        Try
            Dim drNew As dsBilling.BillingRow
            drNew = mobj_DestTable_Billing.NewBillingRow
            drNew.ProfileID = intProfileID
            drNew.AnchorMonth = intAnchorMonth
            drNew.AnchorDay = 1
            drNew.StartingYear = System.DateTime.Now.Year
            drNew.ItemNum = 1
            drNew.RevenueItem = "Member Dues"
            drNew.Quantity = 1
            drNew.BillingCycle = "Every 12 Months"
            drNew.DateCreated = System.DateTime.Now
            drNew.DateChanged = System.DateTime.Now
            drNew.ChangedBy = "wc conversion"
            drNew.AmountPerCycle = dblAmount
            drNew.YearlyAmount = drNew.AmountPerCycle
            drNew.UnitPrice = drNew.AmountPerCycle
            mobj_DestTable_Billing.Rows.Add(drNew)

        Catch eTestConversion As Exception
            Throw New Exception(eTestConversion.GetBaseException.ToString)
        End Try
    End Sub

    Private Sub AddMember(ByVal intProfileID As Integer, ByVal dteMemberSinceDate As Date)
        Try
            Dim drNew As dsMember.MemberRow
            drNew = mobj_DestTable_Member.NewMemberRow
            drNew.ProfileID = intProfileID
            drNew.MemberSince = dteMemberSinceDate
            drNew.DateCreated = System.DateTime.Now
            drNew.DateChanged = System.DateTime.Now
            mobj_DestTable_Member.Rows.Add(drNew)

        Catch eTestConversion As Exception
            Throw New Exception(eTestConversion.GetBaseException.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Adds one activity row. Type 1 is labelled Joined and type 3 Dropped; any other ID leaves the
    ''' label and description unset. Unlike its neighbours it has no Try, so errors reach the caller
    ''' unwrapped.
    ''' </summary>
    Private Sub AddMemberActivity(ByVal intProfileID As Integer, ByVal dteActivityDate As DateTime, ByVal intActivityTypeID As Integer)
        ' Add 1st Activity record
        Dim drNew As dsMemberActivity.MemberActivityRow
        drNew = mobj_DestTable_MemberActivity.NewMemberActivityRow
        drNew.ProfileID = intProfileID
        drNew.ActivityTypeID = intActivityTypeID
        Select Case drNew.ActivityTypeID
            Case 1
                drNew.ActivityType = "Joined"
                drNew.Descr = "Initial Member Signup"
            Case 3
                drNew.ActivityType = "Dropped"
                drNew.Descr = "Member Dropped"
        End Select

        drNew.ActivityDate = dteActivityDate
        drNew.DateChanged = System.DateTime.Now
        drNew.DateCreated = System.DateTime.Now
        drNew.ChangedBy = "wc conversion"
        mobj_DestTable_MemberActivity.Rows.Add(drNew)


    End Sub

    ''' <summary>
    ''' Adds one custom field value for a profile; rows reach the database through
    ''' PopulateProfileCustomFieldsTable in RunConversion.
    ''' </summary>
    Private Sub AddProfileCustomFields(ByVal intProfileID As Integer, ByVal strFieldValue As String, ByVal CustomFieldID As Integer)
        Try
            Dim drRow As dsProfileCustomFields.ProfileCustomFieldsRow
            drRow = mobj_DestTable_ProfileCustomFields.NewProfileCustomFieldsRow
            drRow.CustomFieldID = CustomFieldID
            drRow.ProfileID = intProfileID
            drRow.FieldValue = strFieldValue
            mobj_DestTable_ProfileCustomFields.Rows.Add(drRow)

        Catch eTestConversion As Exception
            Throw New Exception(eTestConversion.GetBaseException.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Makes sure the Member and All affiliations and the given code exist once in the Affiliation
    ''' table, then always adds one AffPro row linking the profile to the code.
    ''' </summary>
    Private Sub MapAffPro(ByVal intProfileID As Integer, ByVal strAffCode As String, Optional ByVal intAffCodeTypeID As Integer = 0)
        Try
            Dim drRow As dsAffiliation1.AffiliationRow
            If marl_Aff.Contains("Member") = False Then
                drRow = mobj_DestTable_Affiliation.NewAffiliationRow
                drRow.AffCode = "Member"
                drRow.Descr = "Member Profiles"
                mobj_DestTable_Affiliation.Rows.Add(drRow)
                marl_Aff.Add("Member")
            End If

            If marl_Aff.Contains("All") = False Then
                drRow = mobj_DestTable_Affiliation.NewAffiliationRow
                drRow.AffCode = "All"
                drRow.Descr = "All Profiles"
                mobj_DestTable_Affiliation.Rows.Add(drRow)
                marl_Aff.Add("All")
            End If


            ' The check and the stored key use upper case, so "board" and "BOARD" share one
            ' Affiliation row, which keeps the first spelling seen.
            If marl_Aff.Contains(strAffCode.ToUpper) = False Then
                drRow = mobj_DestTable_Affiliation.NewAffiliationRow
                drRow.AffCode = strAffCode
                drRow.AffCodeTypeID = intAffCodeTypeID
                drRow.Descr = strAffCode
                mobj_DestTable_Affiliation.Rows.Add(drRow)
                marl_Aff.Add(strAffCode.ToUpper)
            End If

            ' An AffPro row is added on every call, so calling twice with the same profile and
            ' code adds two rows.
            Dim drNewAffPro As DsAffPro.AffProRow
            drNewAffPro = mobj_DestTable_AffPro.NewAffProRow
            drNewAffPro.AffCode = strAffCode
            drNewAffPro.ProfileID = intProfileID
            mobj_DestTable_AffPro.Rows.Add(drNewAffPro)
        Catch eTestConversion As Exception
            Throw New Exception(eTestConversion.GetBaseException.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Adds one address row for a profile. Only the "Mailing" type reads the address2, city, state
    ''' and zip columns, using the same zip split as the main profile.
    ''' </summary>
    Private Sub MapAddress(ByVal intProfileID As Integer, ByVal SourceRow As DataRow, ByVal strAddressType As String)

        Dim drProfileAddress As dsProfileAddress.ProfileAddressRow
        drProfileAddress = mobj_DestTable_ProfileAddress.NewProfileAddressRow
        drProfileAddress.AddressType = strAddressType
        drProfileAddress.ProfileID = intProfileID
        ' Mailing gets AddressTypeID 2; other types leave the ID and address fields unset.
        Select Case strAddressType
            Case "Mailing"
                drProfileAddress.AddressTypeID = 2
                drProfileAddress.Address1 = SourceRow("address2").ToString.Trim
                drProfileAddress.Address2 = ""
                drProfileAddress.City = SourceRow("city").ToString.Trim
                drProfileAddress.State = SourceRow("state").ToString.Trim
                If Len(SourceRow("zip").ToString.Trim) >= 5 Then
                    drProfileAddress.Zip = SourceRow("zip").ToString.Trim.Substring(0, 5)
                    If Len(SourceRow("zip").ToString.Trim) > 6 Then
                        drProfileAddress.ZipExt = SourceRow("zip").ToString.Trim.Substring(6)
                    Else
                        drProfileAddress.ZipExt = ""
                    End If
                Else
                    drProfileAddress.Zip = ""
                    drProfileAddress.ZipExt = ""
                End If
                drProfileAddress.Country = ""
                drProfileAddress.County = ""
        End Select

        drProfileAddress.DateChanged = System.DateTime.Now
        drProfileAddress.DateCreated = System.DateTime.Now
        drProfileAddress.Descr = ""
        ' Start and end dates are fixed at 1/1/1900 for every converted address.
        drProfileAddress.EndDate = CDate("1/1/1900")
        drProfileAddress.ProfileDefault = False
        drProfileAddress.StartDate = CDate("1/1/1900")
        mobj_DestTable_ProfileAddress.Rows.Add(drProfileAddress)

    End Sub

    ''' <summary>
    ''' Adds one active web and print listing under the category's ID. The row is created first but
    ''' added to the table only after the lookup succeeds.
    ''' </summary>
    Sub AddListing(ByVal strCategory As String, ByVal intProfileId As Integer)
        Try
            Dim drNew As dsListing.ListingRow
            drNew = mobj_DestTable_Listing.NewListingRow
            Dim intCategoryID As Integer = GetSourceCategoryID(strCategory)
            ' GetSourceCategoryID returns 0 for an unknown category, so the listing is silently
            ' skipped.
            If intCategoryID <= 0 Then
                Exit Sub
            End If
            drNew.ProfileID = intProfileId
            drNew.CategoryID = intCategoryID
            drNew.SubCategoryID = 0
            drNew.Descr = ""
            drNew.Expires = False
            drNew.WebListing = True
            drNew.PrintListing = True
            drNew.PrimaryListing = True
            drNew.Active = True
            drNew.Directions = ""
            drNew.ListingPrefix = "ZZ"
            drNew.DefaultAppearance = True
            drNew.OverrideProfileSettings = False
            drNew.OverrideSystemPreferences = False
            drNew.ListingTypeID = 0
            drNew.DetailsListingTypeID = drNew.ListingTypeID
            drNew.DateCreated = System.DateTime.Now
            drNew.DateChanged = System.DateTime.Now
            drNew.ChangedBy = "wc conversion"
            mobj_DestTable_Listing.Rows.Add(drNew)
        Catch eTestConversion As Exception
            Throw New Exception(eTestConversion.GetBaseException.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Reads the distinct non-empty categories from the sheet, numbers them from 1, and saves them
    ''' at once, so AddListing can map names to IDs later in the run.
    ''' </summary>
    Private Sub AddListingCategory()


        ' Blank categories are filtered both here and by the Trim check below, so whitespace-only
        ' values also get no ID.
        mobj_SourceDataAdapter.SelectCommand.CommandText = "select distinct[category] from [Sheet1$] where category <> ''"

        ' Clears the source rows from any earlier call so that Fill does not append duplicates.
        mobj_SourceTable_ListingCategory.Clear()
        mobj_SourceDataAdapter.Fill(mobj_SourceTable_ListingCategory)
        ' IDs follow the order the query returns: with categories "Dining" and "Retail", Dining
        ' gets 1 and Retail gets 2.
        Dim intCategoryID As Integer = 1
        For Each objRow As DataRow In mobj_SourceTable_ListingCategory.Rows
            If objRow("category").ToString.Trim <> "" Then


                Dim objCategoryRow As dsListingCategory.ListingCategoryRow
                objCategoryRow = mobj_DestTable_ListingCategory.NewListingCategoryRow

                objCategoryRow.CategoryID = intCategoryID
                objCategoryRow.Category = objRow("category").ToString.Trim
                objCategoryRow.DateChanged = System.DateTime.Now
                objCategoryRow.DateCreated = System.DateTime.Now
                objCategoryRow.ChangedBy = "wc conversion"

                mobj_DestTable_ListingCategory.Rows.Add(objCategoryRow)
                intCategoryID = intCategoryID + 1
            End If
        Next
        ' Saved before the profile pass, so the category rows exist in the destination before any
        ' listing that refers to them.
        mobj_ConversionGateway.PopulateListingCategoryTable(mobj_DestTable_ListingCategory, True, True, True, Nothing)

    End Sub


    ''' <summary>
    ''' Finds a category's ID by scanning the destination category table in order.
    ''' </summary>
    Function GetSourceCategoryID(ByVal strCategory As String) As Integer
        Try
            Dim i As Integer
            Dim intCategoryID As Integer
            For i = 0 To mobj_DestTable_ListingCategory.Rows.Count - 1

                ' The match is exact and case-sensitive; only the stored value is trimmed, so the
                ' caller passes trimmed text.
                If strCategory = mobj_DestTable_ListingCategory.Rows(i)("category").ToString.Trim Then
                    intCategoryID = CInt(mobj_DestTable_ListingCategory.Rows(i)("categoryid"))
                    Exit For
                End If
            Next
            ' The ID stays 0 when nothing matches, and AddListing treats 0 as no category.
            Return intCategoryID

        Catch eTestConversion As Exception
            Throw New Exception(eTestConversion.GetBaseException.ToString)
        End Try
    End Function

End Class
