''' <summary>
''' Converts membership data, read over OleDb from CSV-backed source tables, into typed destination
''' DataTables, then hands finished tables to the conversion gateway, which writes them to the SQL
''' Server destination. Callers first set both connection strings and the status message object,
''' then call InitializeConversion before RunConversion or any loader, because the connections,
''' adapters and gateway are built there from those strings. MapProfileDataRow is the hub: from one
''' organization row, or an individual plus its organization, it fans rows out into address, notes,
''' activity, billing, member, invoice, payment, event, relation and affiliation tables that
''' accumulate across calls. Every source query shares one adapter whose command text and positional
''' parameters are rewritten per query, so each parameterized Fill is followed by clearing the
''' parameters. Counters and lookup lists held in fields carry ids and duplicate checks from one
''' call to the next.
''' </summary>
Public Class _Conv_ChamberMaster
    ''' <summary>
    ''' Used as the ProfileId of every individual mapped by MapProfileDataRow and as the
    ''' individual's own profile in AddEventSignUpsForRep; organization profiles take their source
    ''' memid instead, so the two id ranges must not overlap.
    ''' </summary>
    Private mint_INDProfileAutoNumber As Integer = 10000
    Private mstr_TypeCodesNotConverted As String = "ZZZ"

    ''' <summary>
    ''' Holds strings, not numbers: ArrayList.Contains uses Equals, so the trimmed text of the
    ''' source "type" column must be exactly "2" to flag a member.
    ''' </summary>
    Dim marl_MemberCodes As New ArrayList(New Object() {"2"})
    ''' <summary>
    ''' Types 1, 4, 8 and 16 flag a prospect. A type in neither list sets neither Member nor
    ''' Prospect, and no type is in both lists.
    ''' </summary>
    Dim marl_ProspectCodes As New ArrayList(New Object() {"1", "4", "8", "16"})

    ''' <summary>
    ''' Created in InitializeConversion from the destination connection string; the mapping code
    ''' leans on its IFNull, IsValidDate and CheckDate helpers and its Populate*Table methods to
    ''' write finished tables.
    ''' </summary>
    Private mobj_ConversionGateway As Belbenix_Conversion
    Private mstr_SourceConnectionString As String = ""
    Private mstr_DestinationConnectionString As String = ""

    ''' <summary>
    ''' Only the connection string is captured here; DataAdapter.Fill opens and closes a closed
    ''' connection itself, so no explicit Open is needed before queries.
    ''' </summary>
    Private mobj_SourceConnectionObject As OleDb.OleDbConnection
    Private mobj_SourceDataAdapter As OleDb.OleDbDataAdapter

    ''' <summary>
    ''' Only read in AddContactsByName, to look up profile ids already written to the destination.
    ''' </summary>
    Private mobj_DestinationConnectionObject As SqlClient.SqlConnection
    Private mobj_DestinationDataAdapter As SqlClient.SqlDataAdapter

    ''' <summary>
    ''' Source tables filled through DataAdapter.Fill; Fill appends rows, so a loader run twice on
    ''' the same instance sees and converts each source row twice.
    ''' </summary>
    Private mobj_SourceTable_ORG As New DataTable
    ''' <summary>
    ''' GetWebUser and GetWebPW scan this table row by row; when it holds no rows both return
    ''' Nothing, and the profile gets no user name or password.
    ''' </summary>
    Private mobj_SourceTableWebCreds As New DataTable

    Private mobj_DestTable_Billing As New dsBilling.BillingDataTable
    ''' <summary>
    ''' Filled once by AddEventList and then iterated to build the event list and price rows.
    ''' </summary>
    Private mobj_SourceTable_Events As New DataTable
    Private mobj_SourceTable_EventPrice As New DataTable
    Private mobj_SourceTable_ListingCategory As New DataTable
    Private mobj_SourceTable_Listing As New DataTable
    Private mobj_SourceTable_Users As New DataTable

    ''' <summary>
    ''' Destination tables are filled row by row as profiles are mapped and keep growing for the
    ''' life of the instance; the gateway's Populate*Table calls take whole tables at once.
    ''' </summary>
    Private mobj_DestTable_Profile As New dsProfile.ProfileDataTable
    Private mobj_DestTable_ProfileAddress As New dsProfileAddress.ProfileAddressDataTable
    Private mobj_DestTable_ProfileNotes As New dsProfileNotes.ProfileNotesDataTable
    Private mobj_DestTable_ProfileRelations As New dsProfileRelations.ProfileRelationsDataTable
    Private mobj_DestTable_Member As New dsMember.MemberDataTable
    Private mobj_DestTable_MemberActivity As New dsMemberActivity.MemberActivityDataTable
    Private mobj_DestTable_ListingCategory As New dsListingCategory.ListingCategoryDataTable
    Private mobj_DestTable_Listing As New dsListing.ListingDataTable
    Private mobj_DestTable_RevenueItem As New DsRevenueItems.RevenueItemsDataTable
    Private mobj_DestTable_Users As New DsUsers.UsersDataTable
    Private mobj_DestTable_AffPro As New DsAffPro.AffProDataTable
    Private mobj_DestTable_Affiliation As New dsAffiliation1.AffiliationDataTable
    Private mobj_DestTable_ProfileCustomFields As New dsProfileCustomFields.ProfileCustomFieldsDataTable
    Private mobj_DestTable_EventList As New dsEventList.EventListDataTable
    Private mobj_DestTable_EventPrice As New dsEventPrice.EventPriceDataTable
    Private mobj_DestTable_EventSignUp As New dsEventSignUps.EventSignUpsDataTable
    Private mobj_DestTable_EventAttendees As New dsEventAttendees.EventAttendeesDataTable
    Private mobj_DestTable_Invoice As New dsInvoice.InvoiceDataTable
    Private mobj_DestTable_InvoiceLineItem As New dsInvoiceLineItem.InvoiceLineItemDataTable
    Private mobj_DestTable_InvoicePayments As New dsInvoicePayments.InvoicePaymentsDataTable
    Private mobj_DestTable_PaymentHeader As New dsPaymentHeader.PaymentHeaderDataTable

    Private mint_EventSignUpID As Integer = 1
    ''' <summary>
    ''' Running AttendeeID for both attendee loaders; it starts at 1 and is incremented after every
    ''' attendee row, so ids stay unique across all reps and registrations in one run.
    ''' </summary>
    Private mint_AttendeeID As Integer = 1
    Private mbol_FirstEventSignUpsInsert = True

    ''' <summary>
    ''' AddEventSignUpsForRep fetches extra attendees only for registration ids not held here.
    ''' </summary>
    Private marl_RegID As New ArrayList
    ''' <summary>
    ''' Keyed by Integer profile id or memid; a Hashtable miss returns Nothing, which every reader
    ''' treats as an empty county. A key stored as another type, such as a String "12", would not
    ''' match the Integer 12 used in lookups.
    ''' </summary>
    Private mhst_Counties As New Hashtable

    ''' <summary>
    ''' Affiliation codes already written to the affiliation table; "Member" and "All" are stored as
    ''' given, every other code in upper case, so codes differing only by case share one affiliation
    ''' row.
    ''' </summary>
    Private marl_Aff As New ArrayList

    ''' <summary>
    ''' Must be set through SetStatusMessage before RunConversion or MapProfileDataRow, since both
    ''' log through it unconditionally.
    ''' </summary>
    Private mobj_Message As StatusMessage

    ''' <summary>
    ''' Allow the form to give the converter class a status message object to pass information back to form
    ''' </summary>
    ''' <param name="StatusMessage"></param>
    ''' <remarks></remarks>
    Public Sub SetStatusMessage(ByVal StatusMessage As StatusMessage)
        mobj_Message = StatusMessage
    End Sub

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
    ''' Must run after both connection string properties are set: the connection objects and the
    ''' gateway copy the strings here, and later changes to the properties do not reach them.
    ''' </summary>
    Public Sub InitializeConversion()
        Try
            'Create Source Connection Object
            mobj_SourceConnectionObject = New OleDb.OleDbConnection(mstr_SourceConnectionString)
            ' One adapter and one command are reused by every source query; each loader replaces
            ' CommandText before its Fill.
            mobj_SourceDataAdapter = New OleDb.OleDbDataAdapter
            mobj_SourceDataAdapter.SelectCommand = New OleDb.OleDbCommand
            mobj_SourceDataAdapter.SelectCommand.Connection = mobj_SourceConnectionObject
            ' Timeouts are in seconds (six minutes), set on the command so every query sharing it
            ' inherits the value.
            mobj_SourceDataAdapter.SelectCommand.CommandTimeout = 360

            'Create Destination Connection Object
            mobj_DestinationConnectionObject = New SqlClient.SqlConnection(mstr_DestinationConnectionString)
            ' Only SelectCommand is created; writes go through the gateway rather than this
            ' adapter.
            mobj_DestinationDataAdapter = New SqlClient.SqlDataAdapter
            mobj_DestinationDataAdapter.SelectCommand = New SqlClient.SqlCommand
            mobj_DestinationDataAdapter.SelectCommand.Connection = mobj_DestinationConnectionObject
            mobj_DestinationDataAdapter.SelectCommand.CommandTimeout = 360

            'Create conversion gateway object
            mobj_ConversionGateway = New Belbenix_Conversion(mstr_DestinationConnectionString)

        Catch h As Exception
            Throw h
        End Try
    End Sub

    ''' <summary>
    ''' Logs the start time and process id, then runs only the contact import by organization name;
    ''' other loaders are separate methods this entry point does not call.
    ''' </summary>
    Public Sub RunConversion()
        Try
            ' Needs mobj_Message already set; otherwise this line throws before any conversion
            ' work starts.
            mobj_Message.AddMessage("Conversion Started:  " & Date.Now.ToString.Trim & " PID:  " & Process.GetCurrentProcess.Id, StatusMessage.MessageType.Message)

            AddContactsByName()

        Catch ex As Exception
            ' The rethrown exception is a plain Exception whose message is the full text of the
            ' innermost exception, including its type, message and stack trace.
            Throw New Exception(ex.GetBaseException.ToString)

        End Try
    End Sub


    ''' <summary>
    ''' Fills DestRow in place and returns the same row; it does not add DestRow to any table. An
    ''' organization needs only SourceRow_ORG, while an individual needs both rows, because the
    ''' individual branch reads the organization's phone and address as fallbacks and links the two
    ''' in the relations table.
    ''' </summary>
    Public Function MapProfileDataRow(ByVal SourceRow_ORG As DataRow, ByVal DestRow As dsProfile.ProfileRow, ByVal blnOrganization As Boolean, Optional ByVal SourceRow_IND As DataRow = Nothing) As dsProfile.ProfileRow
        Try
            ' OrgInd selects the branch below and, after the branches, whether relation rows are
            ' built.
            DestRow.OrgInd = blnOrganization

            If DestRow.OrgInd Then
                Dim strStatus As String = ""
                mobj_Message.AddMessage("ORG " & SourceRow_ORG.Item("companyname").ToString.Trim & " MEMID " & SourceRow_ORG.Item("memid").ToString.Trim, StatusMessage.MessageType.Message)

                ' Numeric Case values are compared through late binding, so a source value such as
                ' "2" converts to the number 2 and matches.
                Select Case SourceRow_ORG("type")
                    Case 1
                        strStatus = "Prospect"
                    Case 2
                        strStatus = "Active"
                    Case 4
                        strStatus = "Courtesy"
                    Case 8
                        strStatus = "Non-Member"
                    Case 16
                        strStatus = "Drop"
                End Select
                ' CustStatus stays empty for any type outside the five cases. The member and
                ' prospect flags below are set independently from the code lists, so type 8 gives
                ' CustStatus "Non-Member" with Prospect True.
                DestRow.CustStatus = strStatus

                'how to be a prospect vs member
                If marl_MemberCodes.Contains(SourceRow_ORG("type").ToString.Trim) Then
                    DestRow.Member = True
                End If
                If marl_ProspectCodes.Contains(SourceRow_ORG("type").ToString.Trim) Then
                    DestRow.Prospect = True
                End If
                ' Organization profile ids are the source memid, and the address, billing, county,
                ' invoice and relation lookups all key on this value.
                DestRow.ProfileId = SourceRow_ORG.Item("memid")
                DestRow.OrgName = SourceRow_ORG.Item("companyname").ToString.Trim
                DestRow.ReportName = DestRow.OrgName
                DestRow.ASF = SourceRow_ORG.Item("filebyname").ToString.Trim

                ' Both credentials come from a linear scan of the web credentials table, where the
                ' first row with a matching memid wins.
                DestRow.UserName = GetWebUser(DestRow.ProfileId)
                DestRow.Password = GetWebPW(DestRow.ProfileId)


                ' Each phone goes through IFNull so a null becomes empty text; FormatPhone then
                ' reformats only 10-character values. The 800 number lands in HomePhone.
                DestRow.WorkPhone = FormatPhone(mobj_ConversionGateway.IFNull(SourceRow_ORG.Item("phone1"), "").ToString.Trim)
                DestRow.HomePhone = FormatPhone(mobj_ConversionGateway.IFNull(SourceRow_ORG.Item("phone800"), "").ToString.Trim)
                DestRow.Ext = ""
                DestRow.Fax = FormatPhone(mobj_ConversionGateway.IFNull(SourceRow_ORG.Item("fax"), "").ToString.Trim)

                ' A PO box is detected when the first line, upper-cased, starts with "PO" or "P."
                ' and a second line exists; the street line moves to Address1 and the box becomes
                ' a separate mailing address row. Example: "P.O. Box 12" and "5 Main St" give
                ' Address1 "5 Main St" plus a mailing row with "P.O. Box 12". Any first line
                ' starting with those letters counts.
                If (mobj_ConversionGateway.IFNull(SourceRow_ORG.Item("physaddr1"), "").ToString.Trim.ToUpper.StartsWith("PO") Or mobj_ConversionGateway.IFNull(SourceRow_ORG.Item("physaddr1"), "").ToString.Trim.ToUpper.StartsWith("P.")) And mobj_ConversionGateway.IFNull(SourceRow_ORG.Item("physaddr2"), "").ToString.Trim <> "" Then
                    'Pull PO box to Po Box field and swap the address fields
                    DestRow.Address1 = mobj_ConversionGateway.IFNull(SourceRow_ORG.Item("physaddr2"), "").ToString.Trim
                    DestRow.Address2 = ""
                    MapAddress(SourceRow_ORG, "POB1_ORG", DestRow.ProfileId)
                Else
                    'Line 1 of physical address  
                    DestRow.Address1 = mobj_ConversionGateway.IFNull(SourceRow_ORG.Item("physaddr1"), "").ToString.Trim

                    'Add the line 2 as the proper City,State Zip
                    If mobj_ConversionGateway.IFNull(SourceRow_ORG.Item("physaddr2"), "").ToString.Trim.ToUpper.StartsWith("PO") Or mobj_ConversionGateway.IFNull(SourceRow_ORG.Item("physaddr2"), "").ToString.Trim.ToUpper.StartsWith("P.") Then
                        DestRow.Address2 = ""
                        MapAddress(SourceRow_ORG, "POB2_ORG", DestRow.ProfileId)
                    Else
                        ' DBNull.ToString returns an empty string, so a null second line gives an
                        ' empty Address2 without IFNull.
                        DestRow.Address2 = SourceRow_ORG.Item("physaddr2").ToString.Trim
                    End If
                End If

                DestRow.City = mobj_ConversionGateway.IFNull(SourceRow_ORG.Item("physcity"), "").ToString.Trim
                DestRow.State = mobj_ConversionGateway.IFNull(SourceRow_ORG.Item("physstate"), "").ToString.Trim
                DestRow.Country = mobj_ConversionGateway.IFNull(SourceRow_ORG.Item("physcountry"), "").ToString.Trim
                ' CInt throws on a non-numeric memid, and that error reaches the caller through
                ' the catch below. The county is looked up by memid and defaults to empty when the
                ' key is missing.
                If Not IsDBNull(mhst_Counties.Item(CInt(SourceRow_ORG.Item("memid")))) And Not mhst_Counties.Item(CInt(SourceRow_ORG.Item("memid"))) Is Nothing Then
                    DestRow.County = mhst_Counties.Item(CInt(SourceRow_ORG.Item("memid")))
                Else
                    DestRow.County = ""
                End If

                'Determine how to split the postal code into ZIP and ZIP Extension
                If Len(SourceRow_ORG.Item("physpostalcode").ToString.Trim) >= 5 Then
                    'Enough data to create a zip for the destination
                    'Pull first 5 digits for the Zip
                    DestRow.Zip = SourceRow_ORG.Item("physpostalcode").ToString.Trim.Substring(0, 5)

                    ' Example: a postal code "12345-6789" trims to 10 characters, giving Zip
                    ' "12345" and ZipExt "-6789", with the hyphen kept because Substring(5) takes
                    ' everything after the first five characters.
                    If Len(SourceRow_ORG.Item("physpostalcode").ToString.Trim) > 5 Then
                        'Also has a zip extension, pull this portion as well
                        DestRow.ZipExt = SourceRow_ORG.Item("physpostalcode").ToString.Trim.Substring(5)
                    Else
                        DestRow.ZipExt = ""
                    End If

                Else
                    'Not enough data to create a zip for the destination so blank both
                    DestRow.Zip = ""
                    DestRow.ZipExt = ""
                End If

                ' A separate mailing address row is written only when the source says the mailing
                ' address differs from the physical one.
                If Not CBool(SourceRow_ORG.Item("mailmatchphys")) Then
                    MapAddress(SourceRow_ORG, "Mailing", DestRow.ProfileId)
                End If

                ' Website is assigned only when a URL exists, otherwise the column keeps its
                ' default.
                If mobj_ConversionGateway.IFNull(SourceRow_ORG.Item("url"), "").ToString.Trim <> "" Then
                    DestRow.Website = SourceRow_ORG.Item("url").ToString.Trim
                End If
                ' Employee counts are set only for numeric input; CInt rounds fractional text, and
                ' a null or non-numeric value leaves the column untouched.
                If IsNumeric(SourceRow_ORG.Item("employeesft")) Then
                    DestRow.EmployeesFT = CInt(SourceRow_ORG.Item("employeesft").ToString.Trim)
                End If
                If IsNumeric(SourceRow_ORG.Item("employeespt")) Then
                    DestRow.EmployeesPT = CInt(SourceRow_ORG.Item("employeespt").ToString.Trim)
                End If
                DestRow.Email = mobj_ConversionGateway.IFNull(SourceRow_ORG.Item("email"), "").ToString.Trim

                'Add activity record of type join
                If mobj_ConversionGateway.IsValidDate(SourceRow_ORG.Item("joindate")) Then
                    ' The string literal is converted to a Date for the comparison, so a join date
                    ' equal to 1/1/1900 is treated as missing and adds no Join activity (type 1).
                    If CDate(SourceRow_ORG.Item("joindate")) > "1/1/1900" Then
                        AddMemberActivity(DestRow.ProfileId, "Join", CDate(SourceRow_ORG.Item("joindate")), 1)
                    End If
                End If

                'Add activity record of type drop
                If mobj_ConversionGateway.IsValidDate(SourceRow_ORG.Item("dropdate")) Then
                    ' Drop activities use type 3 and follow the same 1/1/1900 cut-off as joins.
                    If CDate(SourceRow_ORG.Item("dropdate")) > "1/1/1900" Then
                        AddMemberActivity(DestRow.ProfileId, "Drop", CDate(SourceRow_ORG.Item("dropdate")), 3, "")
                    End If
                End If

                Dim strMbrTYpe As String
                ' IFNull turns a null status type into 0, which falls to Case Else like any
                ' unlisted value such as 11.
                Select Case mobj_ConversionGateway.IFNull(SourceRow_ORG.Item("statustype"), 0)
                    Case 1
                        strMbrTYpe = "Standard"
                    Case 2
                        strMbrTYpe = "Professional"
                    Case 3
                        strMbrTYpe = "Industrial"
                    Case 4
                        strMbrTYpe = "Honorary"
                    Case 5
                        strMbrTYpe = "Banks/S&L"
                    Case 6
                        strMbrTYpe = "NonProfit"
                    Case 7
                        strMbrTYpe = "Basic Connect"
                    Case 8
                        strMbrTYpe = "Elite Market Client"
                    Case 9
                        strMbrTYpe = "Regional Advantage Primary"
                    Case 10
                        strMbrTYpe = "Basic Connect NP (NonProfit)"
                    Case 12
                        strMbrTYpe = "MMA - Member Benefits"
                    Case 13
                        strMbrTYpe = "MMA - No Contact"
                    Case 14
                        strMbrTYpe = "Lead Investor"
                    Case 15
                        strMbrTYpe = "Regional Advantage Secondary"
                    Case 16
                        strMbrTYpe = "Investor"
                    Case 17
                        strMbrTYpe = "Premier"
                    Case Else
                        strMbrTYpe = "No Membership Type"
                End Select

                ' Membership type affiliations are created with affiliation code type 2; groups
                ' and the billing rep use type 0.
                AddAffPro(DestRow.ProfileId, strMbrTYpe, 2)

                Dim strCommentCombined As String
                strCommentCombined = mobj_ConversionGateway.IFNull(SourceRow_ORG.Item("comment"), "").ToString.Trim
                ' Only a non-empty comment produces a notes row, keyed to the organization
                ' profile.
                If strCommentCombined <> "" Then
                    'Add Organization Notes if found on ORG record only....
                    'Add the company notes to the notes table regardless
                    'Note that DestRow will refer to the organization record
                    Dim ProfileNotesRow As dsProfileNotes.ProfileNotesRow
                    ProfileNotesRow = mobj_DestTable_ProfileNotes.NewProfileNotesRow
                    ProfileNotesRow.ProfileID = DestRow.ProfileId
                    ProfileNotesRow.Notes = strCommentCombined.Trim
                    mobj_DestTable_ProfileNotes.Rows.Add(ProfileNotesRow)
                End If

                ' The billing anchor month defaults to January and otherwise takes the join month,
                ' for example 3 for a join date of 3/15/2005.
                Dim intAnchorMonth As Integer = 1
                'Billing
                If mobj_ConversionGateway.IsValidDate(SourceRow_ORG.Item("joindate")) Then
                    intAnchorMonth = CDate(SourceRow_ORG.Item("joindate")).Month
                End If

                ' Billing rows are written for every organization, but they are marked inactive
                ' when the profile is not a member.
                AddBilling(SourceRow_ORG.Item("memid"), intAnchorMonth, DestRow.Member)


                'Member
                If DestRow.Member Then
                    ' Only members get a member row. Unlike the Join activity, any valid join date
                    ' is used here, with 1/1/1900 as the value when none is valid; the
                    ' organization's invoices and payments are converted right after.
                    If mobj_ConversionGateway.IsValidDate(SourceRow_ORG.Item("joindate")) Then
                        AddMember(DestRow.ProfileId, SourceRow_ORG.Item("joindate"))
                    Else
                        AddMember(DestRow.ProfileId, "1/1/1900")
                    End If

                End If

                'transactions
                AddTransactions_TXNMAP(SourceRow_ORG)


            Else
                ' The individual branch reads SourceRow_ORG for fallbacks, so SourceRow_ORG must
                ' be supplied here as well.
                mobj_Message.AddMessage("IND " & mobj_ConversionGateway.IFNull(SourceRow_IND.Item("firstname"), "").ToString.Trim & " " & mobj_ConversionGateway.IFNull(SourceRow_IND.Item("lastname"), "").ToString.Trim, StatusMessage.MessageType.Message)
                ' The source repid is kept in UC1 so the converted individual can be traced back
                ' to its source contact.
                DestRow.ProfileId = mint_INDProfileAutoNumber
                DestRow.UC1 = SourceRow_IND("repid").ToString.Trim
                DestRow.FirstName = mobj_ConversionGateway.IFNull(SourceRow_IND.Item("firstname"), "").ToString.Trim

                DestRow.LastName = mobj_ConversionGateway.IFNull(SourceRow_IND.Item("lastname"), "").ToString.Trim
                DestRow.Mi = mobj_ConversionGateway.IFNull(SourceRow_IND.Item("middlename"), "").ToString.Trim
                ' The prefix is cut to 20 characters before trimming.
                DestRow.Prefix = Left(mobj_ConversionGateway.IFNull(SourceRow_IND.Item("prefix"), ""), 20).ToString.Trim
                ' Example: prefix "Dr", first name "A", last name "B" gives ReportName "Dr A B"
                ' and ASF "B, A"; with no prefix ReportName is "A B".
                DestRow.ReportName = (IIf(DestRow.Prefix <> "", DestRow.Prefix & " ", "") & DestRow.FirstName & " " & DestRow.LastName).ToString.Trim
                DestRow.ASF = DestRow.LastName & ", " & DestRow.FirstName
                ' Assigned without conversion, so the source value must already be convertible to
                ' Boolean.
                DestRow.NoEmail = SourceRow_IND.Item("nounsolicitedmail")
                DestRow.CellPhone = SourceRow_IND.Item("cellphone").ToString.Trim
                DestRow.Fax = FormatPhone(mobj_ConversionGateway.IFNull(SourceRow_IND.Item("fax"), "").ToString.Trim)
                ' An individual with no work phone inherits the organization's main phone.
                If mobj_ConversionGateway.IFNull(SourceRow_IND.Item("workphone"), "") <> "" Then
                    DestRow.WorkPhone = FormatPhone(SourceRow_IND.Item("workphone").ToString.Trim)
                Else
                    DestRow.WorkPhone = FormatPhone(mobj_ConversionGateway.IFNull(SourceRow_ORG.Item("phone1"), "").ToString.Trim)
                End If
                DestRow.Title = mobj_ConversionGateway.IFNull(SourceRow_IND.Item("title"), "").ToString.Trim
                DestRow.Email = mobj_ConversionGateway.IFNull(SourceRow_IND.Item("email"), "").ToString.Trim

                'Add the line 1 and 2 of the physical address
                If SourceRow_IND.Item("addr1").ToString.Trim <> "" Then
                    ' With its own first address line, the individual keeps its own address and
                    ' uses the same PO box rules as organizations, tagging the mailing rows
                    ' POB1_IND or POB2_IND.
                    If (mobj_ConversionGateway.IFNull(SourceRow_IND.Item("addr1"), "").ToString.Trim.ToUpper.StartsWith("PO") Or mobj_ConversionGateway.IFNull(SourceRow_IND.Item("addr1"), "").ToString.Trim.ToUpper.StartsWith("P.")) And mobj_ConversionGateway.IFNull(SourceRow_IND.Item("addr2"), "").ToString.Trim <> "" Then
                        'Pull PO box to Po Box field and swap the address fields
                        DestRow.Address1 = mobj_ConversionGateway.IFNull(SourceRow_IND.Item("addr2"), "").ToString.Trim
                        DestRow.Address2 = ""
                        MapAddress(SourceRow_IND, "POB1_IND", DestRow.ProfileId)
                    Else
                        'Line 1 of physical address  
                        DestRow.Address1 = mobj_ConversionGateway.IFNull(SourceRow_IND.Item("addr1"), "").ToString.Trim

                        'Add the line 2 as the proper City,State Zip
                        If mobj_ConversionGateway.IFNull(SourceRow_IND.Item("addr2"), "").ToString.Trim.ToUpper.StartsWith("PO") Or mobj_ConversionGateway.IFNull(SourceRow_IND.Item("addr2"), "").ToString.Trim.ToUpper.StartsWith("P.") Then
                            ' Only the second line is a PO box, so it becomes the mailing row and
                            ' Address2 is blanked.
                            DestRow.Address2 = ""
                            MapAddress(SourceRow_IND, "POB2_IND", DestRow.ProfileId)
                        Else
                            DestRow.Address2 = SourceRow_IND.Item("addr2").ToString.Trim
                        End If
                    End If
                    DestRow.City = mobj_ConversionGateway.IFNull(SourceRow_IND.Item("city"), "").ToString.Trim
                    DestRow.State = mobj_ConversionGateway.IFNull(SourceRow_IND.Item("state"), "").ToString.Trim
                    'Determine how to split the postal code into ZIP and ZIP Extension
                    If Len(SourceRow_IND.Item("zip").ToString.Trim) >= 5 Then
                        'Enough data to create a zip for the destination
                        'Pull first 5 digits for the Zip
                        DestRow.Zip = SourceRow_IND.Item("zip").ToString.Trim.Substring(0, 5)

                        If Len(SourceRow_IND.Item("zip").ToString.Trim) > 5 Then
                            'Also has a zip extension, pull this portion as well
                            DestRow.ZipExt = SourceRow_IND.Item("zip").ToString.Trim.Substring(5)
                        Else
                            DestRow.ZipExt = ""
                        End If

                    Else
                        'Not enough data to create a zip for the destination so blank both
                        DestRow.Zip = ""
                        DestRow.ZipExt = ""
                    End If

                Else
                    ' With no first address line, the individual takes over the organization's
                    ' physical address. Any PO box rows are still built from the organization's
                    ' columns, but they are keyed to the individual's ProfileId.
                    If (mobj_ConversionGateway.IFNull(SourceRow_ORG.Item("physaddr1"), "").ToString.Trim.ToUpper.StartsWith("PO") Or mobj_ConversionGateway.IFNull(SourceRow_ORG.Item("physaddr1"), "").ToString.Trim.ToUpper.StartsWith("P.")) And mobj_ConversionGateway.IFNull(SourceRow_ORG.Item("physaddr2"), "").ToString.Trim <> "" Then
                        'Pull PO box to Po Box field and swap the address fields
                        DestRow.Address1 = mobj_ConversionGateway.IFNull(SourceRow_ORG.Item("physaddr2"), "").ToString.Trim
                        DestRow.Address2 = ""
                        MapAddress(SourceRow_ORG, "POB1_ORG", DestRow.ProfileId)
                    Else
                        'Line 1 of physical address  
                        DestRow.Address1 = mobj_ConversionGateway.IFNull(SourceRow_ORG.Item("physaddr1"), "").ToString.Trim

                        'Add the line 2 as the proper City,State Zip
                        If mobj_ConversionGateway.IFNull(SourceRow_ORG.Item("physaddr2"), "").ToString.Trim.ToUpper.StartsWith("PO") Or mobj_ConversionGateway.IFNull(SourceRow_ORG.Item("physaddr2"), "").ToString.Trim.ToUpper.StartsWith("P.") Then
                            DestRow.Address2 = ""
                            MapAddress(SourceRow_ORG, "POB2_ORG", DestRow.ProfileId)
                        Else
                            DestRow.Address2 = SourceRow_ORG.Item("physaddr2").ToString.Trim
                        End If
                    End If

                    DestRow.City = mobj_ConversionGateway.IFNull(SourceRow_ORG.Item("physcity"), "").ToString.Trim
                    DestRow.State = mobj_ConversionGateway.IFNull(SourceRow_ORG.Item("physstate"), "").ToString.Trim
                    DestRow.Country = mobj_ConversionGateway.IFNull(SourceRow_ORG.Item("physcountry"), "").ToString.Trim
                    ' The county comes from the organization's memid, because the address itself
                    ' is the organization's.
                    If Not IsDBNull(mhst_Counties.Item(CInt(SourceRow_ORG.Item("memid")))) And Not mhst_Counties.Item(CInt(SourceRow_ORG.Item("memid"))) Is Nothing Then
                        DestRow.County = mhst_Counties.Item(CInt(SourceRow_ORG.Item("memid")))
                    Else
                        DestRow.County = ""
                    End If

                    'Determine how to split the postal code into ZIP and ZIP Extension
                    If Len(SourceRow_ORG.Item("physpostalcode").ToString.Trim) >= 5 Then
                        'Enough data to create a zip for the destination
                        'Pull first 5 digits for the Zip
                        DestRow.Zip = SourceRow_ORG.Item("physpostalcode").ToString.Trim.Substring(0, 5)

                        If Len(SourceRow_ORG.Item("physpostalcode").ToString.Trim) > 5 Then
                            'Also has a zip extension, pull this portion as well
                            DestRow.ZipExt = SourceRow_ORG.Item("physpostalcode").ToString.Trim.Substring(5)
                        Else
                            DestRow.ZipExt = ""
                        End If

                    Else
                        'Not enough data to create a zip for the destination so blank both
                        DestRow.Zip = ""
                        DestRow.ZipExt = ""
                    End If
                End If

                ' Copied as-is from the source contact preference.
                DestRow.PreferedContact = SourceRow_IND.Item("contactpref").ToString.Trim

                'Add rest of notes if present
                Dim strLastNote As String
                strLastNote = mobj_ConversionGateway.IFNull(SourceRow_IND.Item("comments"), "").ToString.Trim
                ' Comments equal to the literal "Memo" are skipped along with empty ones.
                If strLastNote <> "" And (strLastNote <> "Memo") Then
                    'Add the notes to the notes table regardless
                    Dim ProfileNotesRow As dsProfileNotes.ProfileNotesRow
                    ProfileNotesRow = mobj_DestTable_ProfileNotes.NewProfileNotesRow
                    ProfileNotesRow.ProfileID = DestRow.ProfileId
                    ProfileNotesRow.Notes = strLastNote.Trim
                    mobj_DestTable_ProfileNotes.Rows.Add(ProfileNotesRow)
                End If

                ' Event registrations and group affiliations are keyed by the source repid, and
                ' they share the individual's ProfileId through mint_INDProfileAutoNumber and
                ' DestRow.ProfileId.
                AddEventSignUpsForRep(SourceRow_IND.Item("repid"))

                'All about affpro now
                'groups
                AffPro_RepGroups(SourceRow_IND.Item("repid"), DestRow.ProfileId)

            End If

            ' Applies to both branches; the creation and change stamps use the current time.
            DestRow.PhoneDefault = "Work"
            DestRow.DateCreated = Date.Now
            DestRow.DateChanged = Date.Now

            'ProfileRelations
            If Not DestRow.OrgInd And Not SourceRow_IND Is Nothing Then
                'Only add for IND possibly from ORG
                Dim drProfileRelations As dsProfileRelations.ProfileRelationsRow
                Dim drProfileRelationsInv As dsProfileRelations.ProfileRelationsRow

                ' Each individual gets two relation rows: organization to individual, and a mirror
                ' from individual to organization. Status 1 gives former employer/employee (types
                ' 3 and 4), any other status gives employer/employee (1 and 2).
                drProfileRelations = mobj_DestTable_ProfileRelations.NewProfileRelationsRow
                drProfileRelationsInv = mobj_DestTable_ProfileRelations.NewProfileRelationsRow
                drProfileRelations.ProfileID = SourceRow_ORG.Item("memid")

                drProfileRelations.RelProfileID = DestRow.ProfileId

                ' Late-bound comparison, so a status of "1" text also matches.
                If SourceRow_IND.Item("status") = 1 Then
                    drProfileRelations.RelationTypeID = 3
                    drProfileRelations.RelationType = "Former Employer"
                    drProfileRelations.InvRelationTypeID = 4
                    drProfileRelations.InvRelationType = "Former Employee"
                Else
                    drProfileRelations.RelationTypeID = 1
                    drProfileRelations.RelationType = "Employer"
                    drProfileRelations.InvRelationTypeID = 2
                    drProfileRelations.InvRelationType = "Employee"
                End If
                drProfileRelations.Title = DestRow.Title
                drProfileRelations.DateChanged = Date.Now
                drProfileRelations.DateCreated = Date.Now
                ' The individual's primary-rep flag becomes MainContact, and communication is off
                ' when the contact opted out of unsolicited mail.
                drProfileRelations.MainContact = SourceRow_IND.Item("primaryrep")
                If SourceRow_IND.Item("nounsolicitedmail") Then
                    drProfileRelations.ReceivesCommunication = False
                Else
                    drProfileRelations.ReceivesCommunication = True
                End If

                mobj_DestTable_ProfileRelations.Rows.Add(drProfileRelations)


                'Skeleton table for deriving the second relationship record
                drProfileRelationsInv.ProfileID = drProfileRelations.RelProfileID
                ' The mirror row swaps the profile ids and the type pairs of the first row, so the
                ' id and name of each pair stay matched; Title, MainContact and
                ' ReceivesCommunication are left unset on it.
                drProfileRelationsInv.RelProfileID = drProfileRelations.ProfileID
                drProfileRelationsInv.RelationTypeID = drProfileRelations.InvRelationTypeID
                drProfileRelationsInv.InvRelationTypeID = drProfileRelations.RelationTypeID
                drProfileRelationsInv.RelationType = drProfileRelations.InvRelationType
                drProfileRelationsInv.InvRelationType = drProfileRelations.RelationType

                drProfileRelationsInv.DateChanged = Date.Now
                drProfileRelationsInv.DateCreated = Date.Now

                mobj_DestTable_ProfileRelations.Rows.Add(drProfileRelationsInv)

                ' The different fallback values "X" and "Y" keep two null ids from counting as a
                ' match, so only a real repid equal to the organization's billing rep adds the
                ' Billing Rep affiliation.
                If mobj_ConversionGateway.IFNull(SourceRow_IND.Item("repid"), "X") = mobj_ConversionGateway.IFNull(SourceRow_ORG.Item("billingrep"), "Y") Then
                    AddAffPro(DestRow.ProfileId, "Billing Rep", 0)
                End If

            End If
            ' Returns the same row object it was given, now filled.
            MapProfileDataRow = DestRow
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Adds one member row; callers may pass a Date, a date string or a source value, which is
    ''' converted to Date on the call.
    ''' </summary>
    Private Sub AddMember(ByVal intProfileID As Integer, ByVal dteMemberSince As Date)
        Try
            Dim drMember As dsMember.MemberRow
            drMember = mobj_DestTable_Member.NewMemberRow
            drMember.ProfileID = intProfileID
            drMember.MemberSince = dteMemberSince
            drMember.DateCreated = Date.Now
            drMember.DateChanged = Date.Now

            mobj_DestTable_Member.Rows.Add(drMember)
        Catch e As Exception
            Throw New Exception(e.GetBaseException.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' Makes sure the "Member" and "All" affiliations and the requested code each exist once in the
    ''' affiliation table, then always adds a profile link row. Links are not deduplicated, so two
    ''' calls with the same profile and code give two rows.
    ''' </summary>
    Private Sub AddAffPro(ByVal intProfileID As Integer, ByVal strAFFCODE As String, ByVal intAffCodeTypeID As Integer)
        Try
            Dim drAffiliation As dsAffiliation1.AffiliationRow
            Dim drAffPro As DsAffPro.AffProRow

            ' The two base affiliations are written on the first call only, with type 0, whatever
            ' code is being added.
            If Not marl_Aff.Contains("Member") Then
                drAffiliation = mobj_DestTable_Affiliation.NewAffiliationRow
                drAffiliation.AffCode = "Member"
                drAffiliation.Descr = "Member Profiles"
                drAffiliation.AffCodeTypeID = 0
                mobj_DestTable_Affiliation.Rows.Add(drAffiliation)
                marl_Aff.Add("Member")
            End If

            If Not marl_Aff.Contains("All") Then
                drAffiliation = mobj_DestTable_Affiliation.NewAffiliationRow
                drAffiliation.AffCode = "All"
                drAffiliation.Descr = "All Profiles"
                drAffiliation.AffCodeTypeID = 0
                mobj_DestTable_Affiliation.Rows.Add(drAffiliation)
                marl_Aff.Add("All")
            End If

            ' The check uses the upper-case code, so "Billing Rep" and "BILLING REP" share one
            ' affiliation row holding the first spelling seen.
            If Not marl_Aff.Contains(strAFFCODE.ToUpper) Then
                drAffiliation = mobj_DestTable_Affiliation.NewAffiliationRow
                drAffiliation.AffCode = strAFFCODE
                drAffiliation.Descr = strAFFCODE
                drAffiliation.AffCodeTypeID = intAffCodeTypeID
                mobj_DestTable_Affiliation.Rows.Add(drAffiliation)
                marl_Aff.Add(strAFFCODE.ToUpper)
            End If

            ' The link keeps the caller's casing of the code.
            drAffPro = mobj_DestTable_AffPro.NewAffProRow
            drAffPro.AffCode = strAFFCODE
            drAffPro.ProfileID = intProfileID
            mobj_DestTable_AffPro.Rows.Add(drAffPro)

        Catch e As Exception
            Throw New Exception(e.GetBaseException.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Converts distinct category ids and names, skips blank names, then writes the whole table
    ''' through the gateway in one call.
    ''' </summary>
    Private Sub AddListingCategory()

        ' The provider reads the CSV file as a table, so the file name is used as the table name.
        mobj_SourceDataAdapter.SelectCommand.CommandText = "select distinct catgid, name from cmbackup_membercategories.csv"
        mobj_SourceDataAdapter.Fill(mobj_SourceTable_ListingCategory)

        For Each drListingCategory As DataRow In mobj_SourceTable_ListingCategory.Rows
            If drListingCategory.Item("name").ToString.Trim <> "" Then
                Dim drCategory As dsListingCategory.ListingCategoryRow
                drCategory = mobj_DestTable_ListingCategory.NewListingCategoryRow
                drCategory.CategoryID = drListingCategory.Item("catgid")
                drCategory.Category = drListingCategory.Item("name").ToString.Trim
                drCategory.DateCreated = Date.Now
                drCategory.DateChanged = Date.Now
                drCategory.ChangedBy = "wc conversion"
                mobj_DestTable_ListingCategory.Rows.Add(drCategory)
            End If
        Next drListingCategory

        ' Writes every category collected in the table, including any left from an earlier call.
        mobj_ConversionGateway.PopulateListingCategoryTable(mobj_DestTable_ListingCategory, True, True, True, Nothing)
    End Sub

    ''' <summary>
    ''' Builds one listing per member-category pair, using the member's full description, and writes
    ''' them through the gateway.
    ''' </summary>
    Public Sub AddListing()
        Try
            ' The join drops category rows whose memid has no member row.
            mobj_SourceDataAdapter.SelectCommand.CommandText = "select memcat.*, members.fulldescription from cmbackup_membercategories.csv memcat, cmbackup_members.csv members where memcat.memid = members.memid"
            mobj_SourceDataAdapter.Fill(mobj_SourceTable_Listing)
            Dim intRecords As Integer = mobj_SourceTable_Listing.Rows.Count

            For Each drListing As DataRow In mobj_SourceTable_Listing.Rows
                Dim drCategory As dsListing.ListingRow
                drCategory = mobj_DestTable_Listing.NewListingRow
                ' Val returns 0 for empty or non-numeric text, so those rows are skipped along
                ' with non-positive ids.
                If Val(drListing.Item("memid").ToString.Trim) > 0 Then
                    drCategory.ProfileID = drListing.Item("memid")
                    drCategory.CategoryID = drListing.Item("catgid")
                    drCategory.Descr = drListing.Item("fulldescription").ToString.Trim
                    drCategory.Expires = False
                    drCategory.WebListing = True
                    drCategory.PrintListing = True
                    drCategory.Active = True
                    drCategory.ListingPrefix = "ZZ"
                    drCategory.DefaultAppearance = True
                    drCategory.OverrideProfileSettings = False
                    drCategory.OverrideSystemPreferences = False
                    drCategory.DateCreated = Date.Now
                    drCategory.DateChanged = Date.Now
                    drCategory.ChangedBy = "wc conversion"
                    ' Every converted listing is marked primary, even when one profile has several
                    ' categories.
                    drCategory.PrimaryListing = True
                    mobj_DestTable_Listing.Rows.Add(drCategory)
                End If

            Next

            mobj_ConversionGateway.PopulateListingTable(mobj_DestTable_Listing, True, False, Nothing)
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Converts each billing fee of one member into a recurring billing row, splitting the yearly
    ''' amount by frequency.
    ''' </summary>
    Private Sub AddBilling(ByVal strMemID As String, ByVal intAnchorMonth As Integer, ByVal bolMember As Boolean)
        Try
            Dim drBilling As dsBilling.BillingRow
            Dim dtBillingSource As New DataTable

            ' OleDb parameters are positional, so the "?" is bound by order and the parameter name
            ' is ignored.
            mobj_SourceDataAdapter.SelectCommand.CommandText = "select feeid, billing.frequency, feeoverride, name from cmbackup_memberbilling.csv billing, cmbackup_billingfeeitems.csv where feeid = feeitemid and memid = ?"
            mobj_SourceDataAdapter.SelectCommand.Parameters.AddWithValue("@memid", strMemID)
            mobj_SourceDataAdapter.Fill(dtBillingSource)
            ' The command is shared, so parameters are cleared right after Fill; leftover
            ' parameters would be bound into the next query.
            mobj_SourceDataAdapter.SelectCommand.Parameters.Clear()

            For Each drSource As DataRow In dtBillingSource.Rows
                drBilling = mobj_DestTable_Billing.NewBillingRow
                drBilling.ProfileID = strMemID
                drBilling.AnchorMonth = intAnchorMonth
                drBilling.AnchorDay = 1
                ' Billing starts in the current year, whatever the join date.
                drBilling.StartingYear = DateTime.Now.Year
                drBilling.RevenueItem = drSource.Item("name").ToString.Trim
                drBilling.ItemNum = drSource.Item("feeid")
                drBilling.Quantity = 1
                ' Val reads leading numeric text, for example "250.00" as 250, and gives 0 when
                ' none is found.
                drBilling.YearlyAmount = Val(drSource.Item("feeoverride"))
                drBilling.Inactive = Not bolMember

                ' Frequency is the number of cycles per year. Example: a yearly amount of 250 with
                ' "12" gives 250/12 = 20.8333, rounded to 20.83 per month. Any other value,
                ' including "1" or empty, bills yearly.
                Select Case drSource.Item("frequency").ToString.Trim.ToUpper
                    Case "2"
                        'Every 6 months
                        drBilling.BillingCycle = "Every 6 Months"
                        ' Math.Round uses banker's rounding to two decimals, so a half cent rounds
                        ' to the even cent.
                        drBilling.AmountPerCycle = Math.Round(drBilling.YearlyAmount / 2, 2)
                    Case "4"
                        'Every 3 months
                        drBilling.BillingCycle = "Every 3 Months"
                        drBilling.AmountPerCycle = Math.Round(drBilling.YearlyAmount / 4, 2)
                    Case "12"
                        'Every month
                        drBilling.BillingCycle = "Every Month"
                        drBilling.AmountPerCycle = Math.Round(drBilling.YearlyAmount / 12, 2)
                    Case Else
                        'Once per year
                        drBilling.BillingCycle = "Every 12 Months"
                        drBilling.AmountPerCycle = drBilling.YearlyAmount
                End Select

                ' Quantity is always 1, so the unit price equals the per-cycle amount.
                drBilling.UnitPrice = drBilling.AmountPerCycle

                drBilling.DateCreated = DateTime.Now
                drBilling.DateChanged = DateTime.Now
                drBilling.ChangedBy = "wc conversion"
                mobj_DestTable_Billing.Rows.Add(drBilling)
            Next

        Catch e As Exception
            Throw New Exception(e.GetBaseException.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Converts one organization's invoices, their line items and the payments mapped to them,
    ''' filling invoice, line item, invoice payment and payment header tables.
    ''' </summary>
    Private Sub AddTransactions_TXNMAP(SourceRow_Profile As DataRow)
        Dim drSource As DataRow
        Dim dtInvoices As New DataTable
        Dim intInvoiceCount As Integer

        ' Only map rows with source type '100' whose source id is an invoice id of this member are
        ' returned, with the mapped amount attached.
        mobj_SourceDataAdapter.SelectCommand.CommandText = "select invoices.*, txnamount from cmbackup_billinginvoices.csv invoices inner join cmbackup_billingtxnmap.csv txn on invoices.memid = txn.memid and invoices.invoiceid = txn.sourcetxnid where sourcetxntype = '100' and invoices.memid = ?"
        mobj_SourceDataAdapter.SelectCommand.Parameters.AddWithValue("@memid", SourceRow_Profile.Item("memid").ToString)
        mobj_SourceDataAdapter.Fill(dtInvoices)
        mobj_SourceDataAdapter.SelectCommand.Parameters.Clear()

        ' The loop below walks the already-filled table, so rewriting the shared command inside it
        ' does not affect the iteration.
        intInvoiceCount = dtInvoices.Rows.Count

        For Each drSource In dtInvoices.Rows

            ' CheckDate falls back to 1/1/1900 for a bad date, so invoices before 2000 and
            ' invoices with unreadable dates are both skipped.
            If mobj_ConversionGateway.CheckDate(drSource("txndate"), "1/1/1900") >= "1/1/2000" Then

                Dim drInvoice As dsInvoice.InvoiceRow
                Dim intTotalAmount As Double = 0
                Dim intTotalPaid As Double = 0
                Dim intPaymentAmount As Double = 0
                ' When no payment has a valid date, payments keep 1/1/1900.
                Dim dtePaymentDate As Date = "1/1/1900"
                Dim strPayRefs As String = ""


                drInvoice = mobj_DestTable_Invoice.NewInvoiceRow

                Dim dtPayHeaders As New DataTable
                ' Payments are linked through the map's target id equal to this invoice id; their
                ' amounts are summed into one pool.
                mobj_SourceDataAdapter.SelectCommand.CommandText = "select payments.*, txnamount from cmbackup_billingpayments.csv payments inner join cmbackup_billingtxnmap.csv txn on payments.memid = txn.memid and payments.paymentid = txn.sourcetxnid where payments.memid = ? and targettxnid = ?"
                mobj_SourceDataAdapter.SelectCommand.Parameters.AddWithValue("@memid", SourceRow_Profile.Item("memid").ToString)
                mobj_SourceDataAdapter.SelectCommand.Parameters.AddWithValue("@targettxnid", drSource("invoiceid").ToString)
                mobj_SourceDataAdapter.Fill(dtPayHeaders)
                mobj_SourceDataAdapter.SelectCommand.Parameters.Clear()

                Dim intRecords As Integer = dtPayHeaders.Rows.Count

                ' Example: payments 7 and 9 for 100 and 50 give a pool of 150 and references "7
                ' 9"; the payment date is the last valid date seen.
                For Each drPay As DataRow In dtPayHeaders.Rows
                    intPaymentAmount = intPaymentAmount + CDbl(drPay("txnamount"))
                    strPayRefs = (strPayRefs & " " & drPay("paymentid").ToString).Trim
                    If mobj_ConversionGateway.IsValidDate(drPay("txndate")) Then
                        dtePaymentDate = drPay("txndate")
                    End If
                Next

                ' The invoice number keeps the source invoice id, and line items and payments
                ' reference it.
                drInvoice.ProfileID = SourceRow_Profile.Item("memid").ToString.Trim
                drInvoice.InvoiceNum = drSource("invoiceid")
                If mobj_ConversionGateway.IsValidDate(drSource("txndate")) Then
                    drInvoice.InvoiceDate = drSource("txndate")
                Else
                    drInvoice.InvoiceDate = "1/1/1900"
                End If
                drInvoice.Attention = ""
                ' The bill-to address always uses the organization's mailing columns, whether or
                ' not they match the physical address.
                drInvoice.BillToName = SourceRow_Profile.Item("companyname").ToString.Trim
                drInvoice.BillToAddress1 = mobj_ConversionGateway.IFNull(SourceRow_Profile.Item("mailaddr1"), "").ToString.Trim
                drInvoice.BillToAddress2 = mobj_ConversionGateway.IFNull(SourceRow_Profile.Item("mailaddr2"), "").ToString.Trim
                drInvoice.BillToCity = mobj_ConversionGateway.IFNull(SourceRow_Profile.Item("mailcity"), "").ToString.Trim
                drInvoice.BillToState = mobj_ConversionGateway.IFNull(SourceRow_Profile.Item("mailstate"), "").ToString.Trim

                'Determine how to split the postal code into ZIP and ZIP Extension
                If Len(SourceRow_Profile.Item("mailpostalcode").ToString.Trim) >= 5 Then
                    'Enough data to create a zip for the destination
                    'Pull first 5 digits for the Zip
                    drInvoice.BillToZip = SourceRow_Profile.Item("mailpostalcode").ToString.Trim.Substring(0, 5)

                    If Len(SourceRow_Profile.Item("mailpostalcode").ToString.Trim) > 5 Then
                        'Also has a zip extension, pull this portion as well
                        drInvoice.BillToZipExt = SourceRow_Profile.Item("mailpostalcode").ToString.Trim.Substring(5)
                    Else
                        drInvoice.BillToZipExt = ""
                    End If
                Else
                    'Not enough data to create a zip for the destination so blank both
                    drInvoice.BillToZip = ""
                    drInvoice.BillToZipExt = ""
                End If

                drInvoice.DiscountAmount = 0
                ' A missing or invalid due date becomes the invoice date.
                If mobj_ConversionGateway.IsValidDate(drSource("duedate")) Then
                    drInvoice.DateDue = drSource("duedate")
                Else
                    drInvoice.DateDue = drInvoice.InvoiceDate
                End If

                drInvoice.DateCreated = Date.Now
                drInvoice.DateChanged = Date.Now
                drInvoice.ChangedBy = "wc conversion"


                Dim dtInvItems As New DataTable

                mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from cmbackup_billinginvoiceitems.csv where invoiceid = ?"
                mobj_SourceDataAdapter.SelectCommand.Parameters.AddWithValue("@invoiceid", drSource.Item("invoiceid").ToString.Trim)
                mobj_SourceDataAdapter.Fill(dtInvItems)
                mobj_SourceDataAdapter.SelectCommand.Parameters.Clear()

                ' Line items take their source ids and are dated at the invoice date for both ends
                ' of the service period.
                For Each drInvItem As DataRow In dtInvItems.Rows
                    Dim drLineItem As dsInvoiceLineItem.InvoiceLineItemRow
                    drLineItem = mobj_DestTable_InvoiceLineItem.NewInvoiceLineItemRow
                    drLineItem.LineItemID = drInvItem("invoiceitemid")
                    drLineItem.InvoiceNum = drInvoice.InvoiceNum
                    drLineItem.Descr = CType(mobj_ConversionGateway.IFNull(drInvItem("descr"), ""), String)
                    drLineItem.ItemNum = drInvItem("feeitemid")
                    drLineItem.Item = ""
                    drLineItem.UnitPrice = drInvItem("rate")
                    drLineItem.Quantity = drInvItem("quantity")
                    ' Amount is rate times quantity, for example 25 × 3 = 75.
                    drLineItem.Amount = drLineItem.UnitPrice * drLineItem.Quantity
                    drLineItem.ApplyDate = drInvoice.InvoiceDate
                    drLineItem.ServicePeriod_StartPeriod = drLineItem.ApplyDate
                    drLineItem.ServicePeriod_EndPeriod = drLineItem.ApplyDate
                    drLineItem.DateCreated = Date.Now
                    drLineItem.DateChanged = Date.Now
                    drLineItem.ChangedBy = "wc conversion"

                    intTotalAmount = intTotalAmount + drLineItem.Amount


                    ' The payment pool is spread over line items in order. Example: a pool of 150
                    ' over items of 100 and 80 pays 100 then 50, giving AmountPaid 150 against
                    ' TotalCost 180; zero and negative items get nothing.
                    If intPaymentAmount > 0 And drLineItem.Amount > 0 Then
                        Dim drInvoicePayments As dsInvoicePayments.InvoicePaymentsRow
                        drInvoicePayments = mobj_DestTable_InvoicePayments.NewInvoicePaymentsRow

                        Dim drPaymentsHeader As dsPaymentHeader.PaymentHeaderRow
                        drPaymentsHeader = mobj_DestTable_PaymentHeader.NewPaymentHeaderRow


                        ' The line item id doubles as payment id and header id, giving one header
                        ' per paid line item.
                        drInvoicePayments.PaymentID = drLineItem.LineItemID
                        drInvoicePayments.PaymentHeaderID = drInvoicePayments.PaymentID
                        drInvoicePayments.Refno = Left(strPayRefs, mobj_DestTable_InvoicePayments.RefnoColumn.MaxLength)
                        drInvoicePayments.PaymentTypeID = 2
                        drInvoicePayments.PaymentType = "Check"
                        drInvoicePayments.ProfileID = drInvoice.ProfileID
                        ' Each item receives the smaller of its amount and what is left in the
                        ' pool.
                        If intPaymentAmount > drLineItem.Amount Then
                            drInvoicePayments.Amount = drLineItem.Amount
                        Else
                            drInvoicePayments.Amount = intPaymentAmount
                        End If
                        ' Decreasing the pool here is what makes later items receive only the
                        ' remainder.
                        intPaymentAmount = intPaymentAmount - drInvoicePayments.Amount
                        intTotalPaid = intTotalPaid + drInvoicePayments.Amount
                        drInvoicePayments.InvoiceNumber = drInvoice.InvoiceNum
                        drInvoicePayments.InvoiceLineItemID = drLineItem.LineItemID
                        drInvoicePayments.PaymentDate = dtePaymentDate
                        drInvoicePayments.ApplyDate = drInvoicePayments.PaymentDate
                        drInvoicePayments.DateCreated = Date.Now
                        drInvoicePayments.DateChanged = Date.Now
                        drInvoicePayments.ChangedBy = "wc conversion"

                        drPaymentsHeader.PaymentHeaderID = drInvoicePayments.PaymentID
                        drPaymentsHeader.PaymentTypeID = drInvoicePayments.PaymentTypeID
                        drPaymentsHeader.ProfileID = drInvoice.ProfileID
                        drPaymentsHeader.Amount = drInvoicePayments.Amount
                        drPaymentsHeader.PaymentDate = drInvoicePayments.PaymentDate
                        drPaymentsHeader.ApplyDate = drInvoicePayments.PaymentDate
                        drPaymentsHeader.DateCreated = Date.Now
                        drPaymentsHeader.DateChanged = Date.Now
                        drPaymentsHeader.ChangedBy = "wc conversion"

                        ' Zero-amount payments are built but never added.
                        If drInvoicePayments.Amount > 0 Then
                            mobj_DestTable_InvoicePayments.Rows.Add(drInvoicePayments)
                            mobj_DestTable_PaymentHeader.Rows.Add(drPaymentsHeader)
                        End If

                    End If

                    ' The running total is checked, not this item's amount. Example: items of -10
                    ' then 30 leave the first out (total -10) and add the second (total 20).
                    If intTotalAmount > 0 Then
                        mobj_DestTable_InvoiceLineItem.Rows.Add(drLineItem)
                    End If
                Next

                drInvoice.TotalCost = intTotalAmount
                drInvoice.AmountPaid = intTotalPaid

                ' The invoice is added only with a positive total; its totals cover every line
                ' item, including ones left out above.
                If intTotalAmount > 0 Then
                    mobj_DestTable_Invoice.Rows.Add(drInvoice)
                End If

            End If

        Next
    End Sub

    ''' <summary>
    ''' Adds one activity row; the description defaults to empty.
    ''' </summary>
    Private Sub AddMemberActivity(ByVal intProfileID As Integer, ByVal strType As String, ByVal dteActivityDate As Date, ByVal intActivityTypeID As Integer, Optional ByVal strDesc As String = "")
        Dim drMemberActivity As dsMemberActivity.MemberActivityRow

        drMemberActivity = mobj_DestTable_MemberActivity.NewMemberActivityRow
        drMemberActivity.ProfileID = intProfileID
        drMemberActivity.ActivityTypeID = intActivityTypeID
        drMemberActivity.ActivityType = strType
        drMemberActivity.ActivityDate = dteActivityDate
        drMemberActivity.Descr = strDesc
        drMemberActivity.DateChanged = Date.Now
        drMemberActivity.DateCreated = Date.Now
        drMemberActivity.ChangedBy = "wc conversion"
        mobj_DestTable_MemberActivity.Rows.Add(drMemberActivity)

    End Sub

    ''' <summary>
    ''' The parameter is untyped, so Length is resolved at run time on whatever value is passed.
    ''' </summary>
    Private Function FormatPhone(ByVal strPhone) As String
        ' Only exactly 10 characters are reformatted: "1234567890" becomes "(123) 456-7890", while
        ' "123-456-7890" is returned unchanged.
        If strPhone.Length = 10 Then
            strPhone = "(" & Left(strPhone, 3) & ") " & Mid(strPhone, 4, 3) & "-" & Mid(strPhone, 7, 4)
        End If

        Return strPhone
    End Function


    ''' <summary>
    ''' Converts fee items into revenue items and writes them through the gateway in one call.
    ''' </summary>
    Private Sub AddRevenueItems()
        Dim drRevItem As DsRevenueItems.RevenueItemsRow
        Dim dtOrgESource As New DataTable
        Dim drOrgESource As DataRow

        ' The cint in the query is run by the source provider, and only positive fee item ids are
        ' read.
        mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from cmbackup_billingfeeitems.csv where cint(feeitemid) > 0"
        mobj_SourceDataAdapter.Fill(dtOrgESource)

        For Each drOrgESource In dtOrgESource.Rows

            drRevItem = mobj_DestTable_RevenueItem.NewRevenueItemsRow
            drRevItem.ItemNum = drOrgESource.Item("feeitemid")
            drRevItem.ItemName = drOrgESource.Item("name").ToString.Trim
            drRevItem.Descr = drOrgESource.Item("descr").ToString.Trim
            ' Any name containing "DUES" in any case marks a dues item, for example "Annual Dues".
            If drRevItem.ItemName.ToString.ToUpper.IndexOf("DUES") >= 0 Then
                drRevItem.DuesType = True
            Else
                drRevItem.DuesType = False
            End If
            ' Val stops at the first non-numeric character, so "12.50" gives 12.5 and "$12" gives
            ' 0.
            drRevItem.UnitPrice = Val(drOrgESource.Item("price").ToString.Trim)

            drRevItem.CreditAccount = ""
            drRevItem.Inactive = False
            drRevItem.DateCreated = Date.Now
            drRevItem.DateChanged = Date.Now

            mobj_DestTable_RevenueItem.Rows.Add(drRevItem)
        Next drOrgESource

        ' Writes the whole revenue item table, including rows from earlier calls.
        mobj_ConversionGateway.PopulateRevenueItemsTable(mobj_DestTable_RevenueItem, True, True, Nothing)

    End Sub

    ''' <summary>
    ''' Adds one custom field value for a profile; errors are wrapped like the other loaders.
    ''' </summary>
    Private Sub AddProfileCustomFields(ByVal intProfileID As Integer, ByVal strFieldValue As String, ByVal intFieldID As Integer)

        Try
            Dim drProfileCustomFields As dsProfileCustomFields.ProfileCustomFieldsRow

            drProfileCustomFields = mobj_DestTable_ProfileCustomFields.NewProfileCustomFieldsRow
            drProfileCustomFields.CustomFieldID = intFieldID
            drProfileCustomFields.ProfileID = intProfileID

            drProfileCustomFields.FieldValue = strFieldValue

            mobj_DestTable_ProfileCustomFields.Rows.Add(drProfileCustomFields)

        Catch e As Exception
            Throw New Exception(e.GetBaseException.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Writes one extra address row per call, choosing source columns by the address type string.
    ''' Types other than the five handled still add a row, with no address fields set.
    ''' </summary>
    Private Sub MapAddress(ByVal Source_AddrRow As DataRow, ByVal strAddressType As String, ByVal intProfileID As Integer)

        Dim drDestTable As New DataTable
        Dim drDestRow As dsProfileAddress.ProfileAddressRow
        drDestRow = mobj_DestTable_ProfileAddress.NewProfileAddressRow
        drDestRow.ProfileID = intProfileID
        drDestRow.AddressType = strAddressType

        ' Matching is case-insensitive, but for the PO box types the stored AddressType is
        ' rewritten to "Mailing", so every row written here has type id 2.
        Select Case strAddressType.ToUpper
            Case "MAILING"
                drDestRow.AddressTypeID = 2
                drDestRow.Address1 = Source_AddrRow.Item("mailaddr1").ToString.Trim
                drDestRow.Address2 = Source_AddrRow.Item("mailaddr2").ToString.Trim
                drDestRow.City = Source_AddrRow.Item("mailcity").ToString.Trim
                drDestRow.State = Source_AddrRow.Item("mailstate").ToString.Trim
                drDestRow.Country = Source_AddrRow.Item("mailcountry").ToString.Trim
                ' County lookups here use intProfileID, the profile the row belongs to, not the
                ' source memid.
                If Not IsDBNull(mhst_Counties.Item(intProfileID)) And Not mhst_Counties.Item(intProfileID) Is Nothing Then
                    drDestRow.County = mhst_Counties.Item(intProfileID)
                Else
                    drDestRow.County = ""
                End If

                'Determine how to split the postal code into ZIP and ZIP Extension
                If Len(Source_AddrRow.Item("mailpostalcode").ToString.Trim) >= 5 Then
                    'Enough data to create a zip for the destination
                    'Pull first 5 digits for the Zip
                    drDestRow.Zip = Source_AddrRow.Item("mailpostalcode").ToString.Trim.Substring(0, 5)

                    If Len(Source_AddrRow.Item("mailpostalcode").ToString.Trim) > 5 Then
                        'Also has a zip extension, pull this portion as well
                        drDestRow.ZipExt = Source_AddrRow.Item("mailpostalcode").ToString.Trim.Substring(5)
                    Else
                        drDestRow.ZipExt = ""
                    End If

                Else
                    'Not enough data to create a zip for the destination so blank both
                    drDestRow.Zip = ""
                    drDestRow.ZipExt = ""
                End If

            Case "POB1_ORG"
                ' The PO box line becomes the only line of the mailing row; it keeps the physical
                ' city, state and postal code.
                drDestRow.AddressType = "Mailing"
                drDestRow.AddressTypeID = 2
                drDestRow.Address1 = Source_AddrRow.Item("physaddr1").ToString.Trim
                drDestRow.Address2 = ""
                drDestRow.City = Source_AddrRow.Item("physcity").ToString.Trim
                drDestRow.State = Source_AddrRow.Item("physstate").ToString.Trim
                drDestRow.Country = Source_AddrRow.Item("physcountry").ToString.Trim
                If Not IsDBNull(mhst_Counties.Item(intProfileID)) And Not mhst_Counties.Item(intProfileID) Is Nothing Then
                    drDestRow.County = mhst_Counties.Item(intProfileID)
                Else
                    drDestRow.County = ""
                End If

                'Determine how to split the postal code into ZIP and ZIP Extension
                If Len(Source_AddrRow.Item("physpostalcode").ToString.Trim) >= 5 Then
                    'Enough data to create a zip for the destination
                    'Pull first 5 digits for the Zip
                    drDestRow.Zip = Source_AddrRow.Item("physpostalcode").ToString.Trim.Substring(0, 5)

                    If Len(Source_AddrRow.Item("physpostalcode").ToString.Trim) > 5 Then
                        'Also has a zip extension, pull this portion as well
                        drDestRow.ZipExt = Source_AddrRow.Item("physpostalcode").ToString.Trim.Substring(5)
                    Else
                        drDestRow.ZipExt = ""
                    End If

                Else
                    'Not enough data to create a zip for the destination so blank both
                    drDestRow.Zip = ""
                    drDestRow.ZipExt = ""
                End If

            Case "POB2_ORG"
                drDestRow.AddressType = "Mailing"
                drDestRow.AddressTypeID = 2
                drDestRow.Address1 = Source_AddrRow.Item("physaddr2").ToString.Trim
                drDestRow.Address2 = ""
                drDestRow.City = Source_AddrRow.Item("physcity").ToString.Trim
                drDestRow.State = Source_AddrRow.Item("physstate").ToString.Trim
                drDestRow.Country = Source_AddrRow.Item("physcountry").ToString.Trim
                If Not IsDBNull(mhst_Counties.Item(intProfileID)) And Not mhst_Counties.Item(intProfileID) Is Nothing Then
                    drDestRow.County = mhst_Counties.Item(intProfileID)
                Else
                    drDestRow.County = ""
                End If

                'Determine how to split the postal code into ZIP and ZIP Extension
                If Len(Source_AddrRow.Item("physpostalcode").ToString.Trim) >= 5 Then
                    'Enough data to create a zip for the destination
                    'Pull first 5 digits for the Zip
                    drDestRow.Zip = Source_AddrRow.Item("physpostalcode").ToString.Trim.Substring(0, 5)

                    If Len(Source_AddrRow.Item("physpostalcode").ToString.Trim) > 5 Then
                        'Also has a zip extension, pull this portion as well
                        drDestRow.ZipExt = Source_AddrRow.Item("physpostalcode").ToString.Trim.Substring(5)
                    Else
                        drDestRow.ZipExt = ""
                    End If

                Else
                    'Not enough data to create a zip for the destination so blank both
                    drDestRow.Zip = ""
                    drDestRow.ZipExt = ""
                End If

            ' Individual PO box rows never get a county.
            Case "POB1_IND"
                drDestRow.AddressType = "Mailing"
                drDestRow.AddressTypeID = 2
                drDestRow.Address1 = Source_AddrRow.Item("addr1").ToString.Trim
                drDestRow.Address2 = ""
                drDestRow.City = Source_AddrRow.Item("city").ToString.Trim
                drDestRow.State = Source_AddrRow.Item("state").ToString.Trim
                drDestRow.Country = Source_AddrRow.Item("country").ToString.Trim
                drDestRow.County = ""
                'Determine how to split the postal code into ZIP and ZIP Extension
                If Len(Source_AddrRow.Item("zip").ToString.Trim) >= 5 Then
                    'Enough data to create a zip for the destination
                    'Pull first 5 digits for the Zip
                    drDestRow.Zip = Source_AddrRow.Item("zip").ToString.Trim.Substring(0, 5)

                    If Len(Source_AddrRow.Item("zip").ToString.Trim) > 5 Then
                        'Also has a zip extension, pull this portion as well
                        drDestRow.ZipExt = Source_AddrRow.Item("zip").ToString.Trim.Substring(5)
                    Else
                        drDestRow.ZipExt = ""
                    End If

                Else
                    'Not enough data to create a zip for the destination so blank both
                    drDestRow.Zip = ""
                    drDestRow.ZipExt = ""
                End If

            Case "POB2_IND"
                drDestRow.AddressType = "Mailing"
                drDestRow.AddressTypeID = 2
                drDestRow.Address1 = Source_AddrRow.Item("addr2").ToString.Trim
                drDestRow.Address2 = ""
                drDestRow.City = Source_AddrRow.Item("city").ToString.Trim
                drDestRow.State = Source_AddrRow.Item("state").ToString.Trim
                drDestRow.Country = Source_AddrRow.Item("country").ToString.Trim
                drDestRow.County = ""
                'Determine how to split the postal code into ZIP and ZIP Extension
                If Len(Source_AddrRow.Item("zip").ToString.Trim) >= 5 Then
                    'Enough data to create a zip for the destination
                    'Pull first 5 digits for the Zip
                    drDestRow.Zip = Source_AddrRow.Item("zip").ToString.Trim.Substring(0, 5)

                    If Len(Source_AddrRow.Item("zip").ToString.Trim) > 5 Then
                        'Also has a zip extension, pull this portion as well
                        drDestRow.ZipExt = Source_AddrRow.Item("zip").ToString.Trim.Substring(5)
                    Else
                        drDestRow.ZipExt = ""
                    End If

                Else
                    'Not enough data to create a zip for the destination so blank both
                    drDestRow.Zip = ""
                    drDestRow.ZipExt = ""
                End If
        End Select

        ' Extra addresses are never the profile default, and their start and end dates are set to
        ' 1/1/1900.
        drDestRow.ProfileDefault = False
        drDestRow.Descr = ""

        drDestRow.EndDate = "1/1/1900"
        drDestRow.StartDate = "1/1/1900"
        drDestRow.DateChanged = Date.Now
        drDestRow.DateCreated = Date.Now


        mobj_DestTable_ProfileAddress.Rows.Add(drDestRow)
    End Sub


    ''' <summary>
    ''' Writes two fixed users with no profile link, numbered 1 and 2 in order, through the gateway.
    ''' </summary>
    Private Sub AddUsers()


        Dim intUserNum As Integer = 1

        ' UserNum counts up from 1; any user added later must continue this numbering.
        Dim drWebSupport As DsUsers.UsersRow = mobj_DestTable_Users.NewUsersRow()
        drWebSupport.ProfileId = 0
        drWebSupport.UserNum = intUserNum
        drWebSupport.UserName = "supportadmin"
        drWebSupport.FullName = "Belbenix Support Account"
        drWebSupport.Pass = "<SUPPORT_PASSWORD>"
        drWebSupport.DateCreated = Date.Now
        drWebSupport.DateChanged = Date.Now
        mobj_DestTable_Users.Rows.Add(drWebSupport)

        intUserNum += 1
        Dim drAdmin As DsUsers.UsersRow = mobj_DestTable_Users.NewUsersRow()
        drAdmin.ProfileId = 0
        drAdmin.UserNum = intUserNum
        drAdmin.UserName = "admin"
        drAdmin.FullName = "Administrator **INACTIVATE THIS ACCOUNT**"
        drAdmin.Pass = "admin"
        drAdmin.DateCreated = Date.Now
        drAdmin.DateChanged = Date.Now
        mobj_DestTable_Users.Rows.Add(drAdmin)

        ' Writes the users table through the gateway in one call.
        mobj_ConversionGateway.PopulateUsersTable(mobj_DestTable_Users, True, False, Nothing)


    End Sub

    ''' <summary>
    ''' Returns the UserNum of the first user whose trimmed name matches exactly, case included, or
    ''' 0 when none matches.
    ''' </summary>
    Private Function GetUserNum(ByVal strUserName As String) As Integer
        Dim intCount As Integer
        Dim intReturn As Integer = 0
        For intCount = 0 To mobj_DestTable_Users.Rows.Count - 1
            If mobj_DestTable_Users.Rows(intCount).Item("UserName").ToString.Trim = strUserName.Trim Then
                intReturn = mobj_DestTable_Users.Rows(intCount).Item("UserNum")
                Exit For
            End If
        Next

        Return intReturn
    End Function

    ''' <summary>
    ''' Adds a group affiliation (type 0) for each distinct active group of the contact; blank group
    ''' names are skipped.
    ''' </summary>
    Private Function AffPro_RepGroups(ByVal strRepID As String, ByVal intProfileID As Integer)
        Dim dtGroups As New DataTable

        ' The active flag is compared as the text 'true', so only that stored spelling counts as
        ' active.
        mobj_SourceDataAdapter.SelectCommand.CommandText = "select distinct name from cmbackup_groups.csv groups inner join cmbackup_repgroups.csv reps on groups.groupid = reps.groupid where active = 'true' and contactid = ?"
        mobj_SourceDataAdapter.SelectCommand.Parameters.AddWithValue("@contactid", strRepID)
        mobj_SourceDataAdapter.Fill(dtGroups)
        mobj_SourceDataAdapter.SelectCommand.Parameters.Clear()

        For intCount As Integer = 0 To dtGroups.Rows.Count - 1
            If dtGroups.Rows.Item(intCount).Item("name").ToString.Trim <> "" Then
                AddAffPro(intProfileID, dtGroups.Rows.Item(intCount).Item("name").ToString.Trim, 0)
            End If
        Next

    End Function


    ''' <summary>
    ''' Converts events with a positive id and a name into event list rows, each with exactly one
    ''' price row, then writes both tables through the gateway when they hold rows.
    ''' </summary>
    Private Function AddEventList()
        Dim drEventPrice As dsEventPrice.EventPriceRow
        Dim drEventList As dsEventList.EventListRow


        ' val() in the query returns 0 for non-numeric ids, so those events are skipped.
        mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from cmbackup_events.csv where val(eventid) > 0 and name <> ''"
        mobj_SourceDataAdapter.Fill(mobj_SourceTable_Events)

        For Each drEventSource As DataRow In mobj_SourceTable_Events.Rows
            drEventList = mobj_DestTable_EventList.NewRow()

            drEventList.EventId = drEventSource.Item("eventid")
            drEventList.Version = 2
            drEventList.EventName = mobj_ConversionGateway.IFNull(drEventSource.Item("name"), "").ToString.Trim
            ' CDate runs before CheckDate, so start text that cannot be parsed throws here instead
            ' of falling back; a null start becomes 1/1/1900.
            drEventList.EventDate = mobj_ConversionGateway.CheckDate(CDate(mobj_ConversionGateway.IFNull(drEventSource.Item("startdate"), "1/1/1900")), "1/1/1900")
            If drEventList.EventDate < "1/1/1900" Then drEventList.EventDate = "1/1/1900"
            drEventList.EventEndDate = mobj_ConversionGateway.CheckDate(CDate(mobj_ConversionGateway.IFNull(drEventSource.Item("enddate"), "1/1/1900")), "1/1/1900")
            ' Example: a missing end date turns into 1/1/1900, is caught by this test, and takes
            ' the start date, so one-day events end on their start day.
            If drEventList.EventEndDate <= "1/2/1900" Then drEventList.EventEndDate = drEventList.EventDate
            drEventList.EventTime = mobj_ConversionGateway.IFNull(drEventSource.Item("starttime"), "").ToString.Trim
            drEventList.EndTime = mobj_ConversionGateway.IFNull(drEventSource.Item("endtime"), "").ToString.Trim
            drEventList.Descr = mobj_ConversionGateway.IFNull(drEventSource.Item("description"), "").ToString.Trim
            drEventList.Location = (mobj_ConversionGateway.IFNull(drEventSource.Item("mapaddr1"), "").ToString.Trim & " " & mobj_ConversionGateway.IFNull(drEventSource.Item("mapcity"), "").ToString.Trim).Trim
            drEventList.DateCreated = Date.Now
            drEventList.DateChanged = Date.Now
            ' Compared with the current date and time, so an event dated today at midnight is
            ' already closed, and closed events also disable registration.
            drEventList.Closed = IIf(drEventList.EventDate < Date.Now, True, False)
            drEventList.DisableRegistration = drEventList.Closed
            mobj_DestTable_EventList.Rows.Add(drEventList)

            ' The price id equals the event id, which lets sign-ups point at the price by event
            ' id.
            drEventPrice = mobj_DestTable_EventPrice.NewRow()
            drEventPrice.EventID = drEventList.EventId
            drEventPrice.EventPriceID = drEventList.EventId
            drEventPrice.DateChanged = Date.Now
            drEventPrice.DateCreated = Date.Now
            drEventPrice.ItemNum = 2
            drEventPrice.Descr = drEventList.EventName
            drEventPrice.AttendeesForItem = 1
            mobj_DestTable_EventPrice.Rows.Add(drEventPrice)

        Next

        ' Writes only tables that hold rows.
        If mobj_DestTable_EventList.Rows.Count() > 0 Then
            mobj_ConversionGateway.PopulateEventListTable(mobj_DestTable_EventList, True, True, Nothing)
        End If
        If mobj_DestTable_EventPrice.Rows.Count() > 0 Then
            mobj_ConversionGateway.PopulateEventPriceTable(mobj_DestTable_EventPrice, True, True, Nothing)
        End If
    End Function

    ''' <summary>
    ''' For each registration of one rep, adds a sign-up row and an attendee row for the rep, then
    ''' adds the other attendees of that registration.
    ''' </summary>
    Private Sub AddEventSignUpsForRep(ByVal strRepID As String, Optional ByVal strFirstName As String = "", Optional ByVal strLastName As String = "")
        Dim dtEventSignups As New DataTable
        mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from cmbackup_eventregistrations.csv where repid = ?"
        mobj_SourceDataAdapter.SelectCommand.Parameters.AddWithValue("@repid", strRepID)
        mobj_SourceDataAdapter.Fill(dtEventSignups)
        mobj_SourceDataAdapter.SelectCommand.Parameters.Clear()

        For Each drSource As DataRow In dtEventSignups.Rows
            Dim drEventSignups As dsEventSignUps.EventSignUpsRow
            Dim drEventAttendees As dsEventAttendees.EventAttendeesRow
            drEventSignups = mobj_DestTable_EventSignUp.NewEventSignUpsRow

            ' The IFNull default "0" is converted to Integer, so a non-numeric memid throws here.
            Dim intOrgProfileID As Integer = mobj_ConversionGateway.IFNull(drSource.Item("memid"), "0")
            Dim intCurrentProfileID As Integer = mint_INDProfileAutoNumber


            ' Sign-up ids are the source registration ids, so they must be unique in the source.
            drEventSignups.EventSignUpID = drSource.Item("regid")
            drEventSignups.EventID = mobj_ConversionGateway.IFNull(drSource.Item("eventid"), 0)
            ' The sign-up belongs to the organization when one is given, otherwise to the
            ' individual being converted.
            drEventSignups.ProfileID = IIf(intOrgProfileID > 0, intOrgProfileID, intCurrentProfileID)

            drEventSignups.OrgProfileID = intOrgProfileID
            drEventSignups.FName = Left(mobj_ConversionGateway.IFNull(drSource.Item("firstname"), "").ToString.Trim, 254)
            drEventSignups.LName = Left(mobj_ConversionGateway.IFNull(drSource.Item("lastname"), "").ToString.Trim, 254)
            drEventSignups.OrgName = Left(mobj_ConversionGateway.IFNull(drSource.Item("companyname"), "").ToString.Trim, 254)
            ' Matches the single price row per event written by AddEventList.
            drEventSignups.EventPriceID = drEventSignups.EventID
            drEventSignups.Quantity = 1

            drEventSignups.Attendees = 1
            drEventSignups.Address1 = mobj_ConversionGateway.IFNull(drSource.Item("addr1"), "").ToString.Trim
            drEventSignups.Address2 = mobj_ConversionGateway.IFNull(drSource.Item("addr2"), "").ToString.Trim
            drEventSignups.City = mobj_ConversionGateway.IFNull(drSource.Item("city"), "").ToString.Trim
            drEventSignups.State = mobj_ConversionGateway.IFNull(drSource.Item("state"), "").ToString.Trim

            If mobj_ConversionGateway.IFNull(drSource.Item("postalcode"), "").ToString.Trim <> "" Then
                ' Unlike the profile rules, a code of five characters or fewer is kept whole:
                ' "1234" gives Zip "1234", while "12345-6789" gives "12345" and "-6789".
                If Len(drSource.Item("postalcode").ToString.Trim) > 5 Then
                    drEventSignups.Zip = drSource.Item("postalcode").ToString.Trim.Substring(0, 5)
                    drEventSignups.ZipExt = drSource.Item("postalcode").ToString.Trim.Substring(5)
                Else
                    drEventSignups.Zip = drSource.Item("postalcode").ToString.Trim
                    drEventSignups.ZipExt = ""
                End If
            Else
                drEventSignups.Zip = ""
                drEventSignups.ZipExt = ""
            End If

            drEventSignups.DateCreated = Date.Now
            drEventSignups.DateChanged = Date.Now
            drEventSignups.ReminderType = ""

            mobj_DestTable_EventSignUp.Rows.Add(drEventSignups)

            drEventAttendees = mobj_DestTable_EventAttendees.NewEventAttendeesRow
            ' Takes the next running attendee id; the counter is bumped after the row is added.
            drEventAttendees.AttendeeID = mint_AttendeeID
            drEventAttendees.EventSignUpID = drEventSignups.EventSignUpID
            ' The rep's attendee row always points at the individual, even when the sign-up
            ' belongs to the organization.
            drEventAttendees.ProfileID = intCurrentProfileID
            drEventAttendees.EventID = drEventSignups.EventID
            drEventAttendees.Attended = True
            drEventAttendees.FName = Left(drEventSignups.FName, 100)
            drEventAttendees.LName = Left(drEventSignups.LName, 100)
            drEventAttendees.OrgName = drEventSignups.OrgName
            drEventAttendees.Notes = ""
            drEventAttendees.Address1 = drEventSignups.Address1
            drEventAttendees.Address2 = drEventSignups.Address2
            drEventAttendees.City = drEventSignups.City
            drEventAttendees.State = drEventSignups.State
            drEventAttendees.Zip = drEventSignups.Zip
            drEventAttendees.ZipExt = drEventSignups.ZipExt
            mobj_DestTable_EventAttendees.Rows.Add(drEventAttendees)
            mint_AttendeeID += 1

            ' The registration id is passed on so that attendees other than this rep are added
            ' under the same sign-up.
            If Not marl_RegID.Contains(drSource.Item("regid")) Then
                AddAdditionalAttendeesForREGID(drSource.Item("regid"), drSource.Item("repid"), drEventSignups.EventSignUpID, drEventSignups.EventID)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Adds attendees of one registration other than the given rep, with no profile link; the
    ''' source attendee id is kept in Custom5.
    ''' </summary>
    Private Sub AddAdditionalAttendeesForREGID(ByVal strRegID As String, ByVal strRepID As String, ByVal intEventSignUpID As Integer, ByVal intEventID As Integer)
        Dim dtAttendees As New DataTable
        Dim drSource As DataRow
        Dim drEventAttendees As dsEventAttendees.EventAttendeesRow

        'Attendees for REGID not represented by Rep
        mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from cmbackup_eventregistrationsattendees.csv where regid = ? and repid <> ?"
        ' Bound by position: first the registration id, then the rep id excluded by "repid <> ?".
        ' Under SQL null rules, attendees with a null repid are left out as well.
        mobj_SourceDataAdapter.SelectCommand.Parameters.AddWithValue("@regid", strRegID)
        mobj_SourceDataAdapter.SelectCommand.Parameters.AddWithValue("@repid", strRepID)
        mobj_SourceDataAdapter.Fill(dtAttendees)
        mobj_SourceDataAdapter.SelectCommand.Parameters.Clear()

        For Each drSource In dtAttendees.Rows
            'Add attendee to EventAttendee table
            drEventAttendees = mobj_DestTable_EventAttendees.NewEventAttendeesRow
            drEventAttendees.AttendeeID = mint_AttendeeID
            drEventAttendees.EventSignUpID = intEventSignUpID
            ' These attendees are not tied to any profile.
            drEventAttendees.ProfileID = 0
            drEventAttendees.EventID = intEventID
            drEventAttendees.Attended = True
            drEventAttendees.FName = Left(drSource.Item("firstname").ToString.Trim, 100)
            drEventAttendees.LName = Left(drSource.Item("lastname").ToString.Trim, 100)
            drEventAttendees.OrgName = drSource.Item("company").ToString.Trim
            drEventAttendees.Notes = ""
            drEventAttendees.Address1 = drSource.Item("addr1").ToString.Trim
            drEventAttendees.Address2 = drSource.Item("addr2").ToString.Trim
            drEventAttendees.City = drSource.Item("city").ToString.Trim
            drEventAttendees.State = drSource.Item("state").ToString.Trim
            ' The whole postal code goes into Zip, with no split into an extension.
            drEventAttendees.Zip = drSource.Item("postalcode").ToString.Trim
            drEventAttendees.Custom5 = drSource.Item("attendeeid").ToString.Trim
            mobj_DestTable_EventAttendees.Rows.Add(drEventAttendees)
            mint_AttendeeID += 1
        Next
    End Sub

    ''' <summary>
    ''' Converts communication log rows keyed by memid into contact rows and writes them through the
    ''' gateway.
    ''' </summary>
    Private Sub AddContacts()
        Try
            Dim dtSource As New DataTable
            Dim destTable As New dsContact.ContactDataTable

            ' Only rows whose memid converts to a positive integer are read.
            mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from communication_log.csv where cint(memid) > 0"
            mobj_SourceDataAdapter.Fill(dtSource)

            For Each srcRow As DataRow In dtSource.Rows
                Dim drContact As dsContact.ContactRow

                drContact = destTable.NewContactRow

                If mobj_ConversionGateway.IsValidDate(srcRow.Item("date")) Then
                    drContact.ContactDate = srcRow.Item("date")
                Else
                    drContact.ContactDate = CDate("1/1/1900")
                End If

                ' The value is already a trimmed string, so this only swaps empty text for
                ' "Unknown".
                drContact.ContactType = IIf(mobj_ConversionGateway.IFNull(srcRow.Item("category").ToString.Trim, "") <> "", srcRow.Item("category").ToString.Trim, "Unknown")

                drContact.Descr = srcRow.Item("notes").ToString.Trim
                drContact.Subject = srcRow.Item("subject").ToString.Trim
                drContact.DateCreated = DateTime.Now
                drContact.DateChanged = DateTime.Now
                drContact.ChangedBy = "wc conversion from chambermaster"
                drContact.TalkedWith = mobj_ConversionGateway.IFNull(srcRow.Item("representative"), "").ToString.Trim

                ' Rows are added only for a positive profile id.
                drContact.ProfileId = srcRow.Item("memid")
                drContact.Contactee = ""
                drContact.ReminderDate = DateTime.Now


                If drContact.ProfileId > 0 Then
                    destTable.Rows.Add(drContact)
                End If
            Next

            mobj_ConversionGateway.PopulateContactTable(destTable, True, False, Nothing)

        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Matches each log row to destination profiles by organization name instead of id, so the
    ''' profiles must already be written to the destination. Names with no match are reported once
    ''' each and written to a text file before the contacts are saved.
    ''' </summary>
    Private Sub AddContactsByName()
        Try
            Dim dtSource As New DataTable
            Dim destTable As New dsContact.ContactDataTable

            Dim strNameNotFound As New ArrayList
            Dim strProfileRecNotFound As New ArrayList
            Dim sb As New System.Text.StringBuilder("")

            ' Sorted by member name; the query skips rows with an empty member name.
            mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from communication_log.csv where member <> '' order by member"
            mobj_SourceDataAdapter.Fill(dtSource)

            For Each srcRow As DataRow In dtSource.Rows
                'Try to pull profileid from the destination database
                Dim dtProfile As New DataTable
                ' The name is upper-cased and each single quote doubled inside the literal, for
                ' example "Joe's Diner" becomes 'JOE''S DINER'; the match ignores case on both
                ' sides.
                mobj_DestinationDataAdapter.SelectCommand.CommandText = "select profileid from profile where upper(orgname) = '" + srcRow.Item("member").ToString.ToUpper.Replace("'", "''") + "'"
                dtProfile.Clear()
                mobj_DestinationDataAdapter.Fill(dtProfile)

                ' Each matching profile gets its own copy of the contact, so organizations sharing
                ' a name all receive it.
                If dtProfile.Rows.Count > 0 Then
                    For Each drDest As DataRow In dtProfile.Rows
                        mobj_Message.AddMessage("FOUND:  " & srcRow.Item("member").ToString.Trim, StatusMessage.MessageType.Message)
                        Dim drContact As dsContact.ContactRow

                        drContact = destTable.NewContactRow

                        If mobj_ConversionGateway.IsValidDate(srcRow.Item("date")) Then
                            drContact.ContactDate = srcRow.Item("date")
                        Else
                            drContact.ContactDate = CDate("1/1/1900")
                        End If

                        ' Unlike AddContacts, the type comes from the "type" column, who was
                        ' talked with from "contact", and the contactee from "staff contact".
                        drContact.ContactType = IIf(mobj_ConversionGateway.IFNull(srcRow.Item("type").ToString.Trim, "") <> "", srcRow.Item("type").ToString.Trim, "Unknown")

                        drContact.Descr = srcRow.Item("notes").ToString.Trim
                        drContact.Subject = srcRow.Item("subject").ToString.Trim
                        drContact.DateCreated = DateTime.Now
                        drContact.DateChanged = DateTime.Now
                        drContact.ChangedBy = "wc conversion from chambermaster"
                        drContact.TalkedWith = mobj_ConversionGateway.IFNull(srcRow.Item("contact"), "").ToString.Trim

                        ' The profile id comes from the destination lookup, not from the log.
                        drContact.ProfileId = drDest.Item("profileid")
                        drContact.Contactee = srcRow.Item("staff contact").ToString.Trim
                        drContact.ReminderDate = DateTime.Now


                        If drContact.ProfileId > 0 Then
                            destTable.Rows.Add(drContact)
                        End If
                    Next
                Else
                    ' The upper-case list keeps each unmatched name to one message and one file
                    ' line, whatever its casing.
                    If Not strNameNotFound.Contains(srcRow.Item("member").ToString.Trim.ToUpper) Then
                        mobj_Message.AddMessage("NOT FOUND:  " & srcRow.Item("member").ToString.Trim, StatusMessage.MessageType.Message)
                        If Not strProfileRecNotFound.Contains(srcRow.Item("member").ToString.Trim) Then
                            sb.Append(vbCrLf & srcRow.Item("member").ToString.Trim)
                            strProfileRecNotFound.Add((srcRow.Item("member").ToString.Trim))
                        End If
                        strNameNotFound.Add(srcRow.Item("member").ToString.Trim.ToUpper)
                    End If
                End If
            Next
            ' Overwrites the file each run; each name is preceded by a line break, so the file
            ' starts with an empty line.
            My.Computer.FileSystem.WriteAllText("D:\_TEMP\ProfilesNotFound.txt", sb.ToString, False)
            ' Every matched contact is written in one gateway call after the loop.
            mobj_ConversionGateway.PopulateContactTable(destTable, True, False, Nothing)

        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Converts deals with a positive memid into coupon rows and writes them through the gateway.
    ''' </summary>
    Private Sub AddCoupons()
        Try
            Dim dtSource As New DataTable
            Dim destTable As New dsCoupon.CouponDataTable

            ' Only rows whose memid converts to a positive integer are read.
            mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from cmbackup_hotdeals.csv where cint(memid) > 0"
            mobj_SourceDataAdapter.Fill(dtSource)

            For Each drSource As DataRow In dtSource.Rows
                Dim drHotDeal As dsCoupon.CouponRow

                drHotDeal = destTable.NewCouponRow
                drHotDeal.ProfileID = drSource("memid")
                drHotDeal.Title = mobj_ConversionGateway.IFNull(drSource("title"), "").ToString.Trim
                drHotDeal.Descr = mobj_ConversionGateway.IFNull(drSource.Item("longdesc"), "").ToString.Trim
                drHotDeal.Email = mobj_ConversionGateway.IFNull(drSource("dispemail"), "").ToString.Trim

                drHotDeal.URL = mobj_ConversionGateway.IFNull(drSource("dispurl"), "").ToString.Trim
                drHotDeal.Phone = mobj_ConversionGateway.IFNull(drSource("phone"), "").ToString.Trim

                ' Expires is set only for a valid date; otherwise the column keeps its default.
                If mobj_ConversionGateway.IsValidDate(drSource("expdate")) Then
                    drHotDeal.Expires = drSource("expdate")
                End If
                If drHotDeal.ProfileID > 0 Then
                    destTable.Rows.Add(drHotDeal)
                End If
            Next

            mobj_ConversionGateway.PopulateCouponTable(destTable, True, False, Nothing)
            dtSource.Dispose()

        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Linear scan of the web credentials table; returns the login of the first row whose memid
    ''' equals intMemID, or Nothing when none does.
    ''' </summary>
    Public Function GetWebUser(ByVal intMemID As Integer) As String

        Dim intCount As Integer
        Dim strUserName As String

        Try
            For intCount = 0 To mobj_SourceTableWebCreds.Rows.Count - 1
                ' The trimmed text is converted to a number for the comparison, so a non-numeric
                ' memid in the credentials throws, and the error reaches the caller through the
                ' catch below.
                If intMemID = mobj_SourceTableWebCreds.Rows.Item(intCount).Item("memid").ToString.Trim Then
                    strUserName = mobj_SourceTableWebCreds.Rows.Item(intCount).Item("loginname")
                    Exit For
                End If
            Next

            ' Still unassigned when no row matched, so the caller receives Nothing.
            Return strUserName
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try


    End Function

    ''' <summary>
    ''' Same scan as GetWebUser, returning the stored password of the first matching memid, or
    ''' Nothing.
    ''' </summary>
    Public Function GetWebPW(ByVal intMemID As Integer) As String

        Dim intCount As Integer
        Dim strPW As String
        Try

            For intCount = 0 To mobj_SourceTableWebCreds.Rows.Count - 1
                If intMemID = mobj_SourceTableWebCreds.Rows.Item(intCount).Item("memid").ToString.Trim Then
                    strPW = mobj_SourceTableWebCreds.Rows.Item(intCount).Item("loginpwd")
                    Exit For
                End If
            Next

            Return strPW
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Function


End Class
