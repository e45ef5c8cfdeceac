' Converts a membership database read through SQL Server into typed destination DataTables and
' passes each finished table to a Belbenix_Conversion gateway. After InitializeConversion and
' SetStatusMessage, RunConversion first builds lookup data (revenue items, listing categories,
' listings, events and event prices) that later steps search. It then walks two profile queries
' and turns each row into organization or individual profile rows. For each row, MapProfileDataRow
' fans out into member, billing, activity, address, notes, affiliation, relation, event and
' invoice rows. Every source query runs through one shared SqlDataAdapter whose CommandText and
' parameters each helper overwrites just before its own Fill, so loops always iterate over tables
' that are already filled. Counters and hashtables held in fields carry IDs from one step to the
' next, and most destination tables are written only at the end of RunConversion, with profiles
' first.
Imports BraraLin

''' <summary>
''' Reads the source membership tables and builds typed destination tables, then hands them to
''' Belbenix_Conversion for writing. All lookup state lives in fields and is never reset, so use
''' one instance per run; a second RunConversion meets keys left from the first, and
''' Hashtable.Add throws on repeated event codes.
''' </summary>
Public Class _Conv_iMIS_SQL
    ''' <summary>
    ''' Created in InitializeConversion from the destination connection string. Every IFNull,
    ''' IsValidDate and Populate call goes through it, so InitializeConversion must run before any
    ''' other method that touches source rows.
    ''' </summary>
    Private mobj_ConversionGateway As Belbenix_Conversion
    Private mstr_SourceConnectionString As String = ""
    Private mstr_DestinationConnectionString As String = ""
    Private mobj_SourceConnectionObject As SqlClient.SqlConnection
    ''' <summary>
    ''' A single adapter serves every source query in this class. Fill opens and closes the
    ''' connection itself when it is closed, so no explicit Open is needed here. Because helpers
    ''' called from inside loops replace CommandText and Parameters, each caller sets both
    ''' immediately before its own Fill.
    ''' </summary>
    Private mobj_SourceDataAdapter As System.Data.SqlClient.SqlDataAdapter
    ''' <summary>
    ''' Assigned only by SetStatusMessage. RunConversion and AddTransactionsFromTrans call
    ''' AddMessage on it without a check, so it must be set before RunConversion.
    ''' </summary>
    Private mobj_Message As StatusMessage
    ''' <summary>
    ''' Holds the ProfileId of the individual currently being mapped. It is seeded from GetMaxId,
    ''' read by the employer relation and by AddEventHistory, and incremented only at the end of
    ''' MapProfileDataRow for individuals. All rows written for one person therefore share the same
    ''' number.
    ''' </summary>
    Private mint_INDNumber As Integer = 0
    ''' <summary>
    ''' Raised when a new organization row is created and lowered by the next employer relation
    ''' written. That relation is marked MainContact, so the first individual mapped under a company
    ''' after its organization row becomes its main contact.
    ''' </summary>
    Private mbol_MainContact As Boolean = False
    ''' <summary>
    ''' Maps a trimmed company name to that organization's source id, which is also its ProfileId.
    ''' Keys are case-sensitive. Item returns Nothing for an unknown name, and CInt turns Nothing
    ''' into 0, which callers treat as "no organization".
    ''' </summary>
    Private mhst_ORG As New Collections.Hashtable
    ''' <summary>
    ''' Holds the upper-cased, trimmed dup_match_key values already converted. It is shared by both
    ''' profile passes, so a person seen in the company pass is not added again in the unrelated
    ''' pass.
    ''' </summary>
    Private marl_IND As New Collections.ArrayList

    'Profile
    Private mobj_SourceTable_Profile As New DataTable
    Private mobj_DestTable_Profile As New dsProfile.ProfileDataTable
    Private mobj_DestTable_ProfileRelations As New dsProfileRelations.ProfileRelationsDataTable
    Private mobj_DestTableProfileAddress As New dsProfileAddress.ProfileAddressDataTable
    ''' <summary>
    ''' Passes a value from Add_Name_Demo_IND to MapProfileDataRow, which reads it right after that
    ''' call. It is reset on each call, so one person's number cannot carry over to the next person.
    ''' </summary>
    Private mstr_CellPhone As String = ""
    Private mobj_DestTable_ProfileNotes As New dsProfileNotes.ProfileNotesDataTable
    Private mobj_DestTable_Billing As New dsBilling.BillingDataTable
    Private mobj_DestTable_Member As New dsMember.MemberDataTable
    Private mobj_DestTable_ProfileCustomFields As New dsProfileCustomFields.ProfileCustomFieldsDataTable
    Private mobj_DestTable_AffPro As New DsAffPro.AffProDataTable
    Private mobj_DestTable_Affiliation As New dsAffiliation1.AffiliationDataTable
    ''' <summary>
    ''' Records the affiliation codes already added to the affiliation table. Codes are stored
    ''' upper-cased, except for the two fixed entries "Member" and "All".
    ''' </summary>
    Private marl_Aff As New Collections.ArrayList
    Private mobj_DestTable_RevenueItems As New DsRevenueItems.RevenueItemsDataTable
    Private mobj_DestTable_MemberActivity As New dsMemberActivity.MemberActivityDataTable
    Private mobj_DestTable_ListingCategory As New dsListingCategory.ListingCategoryDataTable
    Private mobj_DestTable_Invoice As New dsInvoice.InvoiceDataTable
    Private mobj_DestTable_InvoiceLineItem As New dsInvoiceLineItem.InvoiceLineItemDataTable
    Private mobj_DestTable_InvoicePayments As New dsInvoicePayments.InvoicePaymentsDataTable
    Private mobj_DestTable_PaymentHeader As New dsPaymentHeader.PaymentHeaderDataTable
    Private mobj_DestTable_Adjustments As New dsAdjustments.AdjustmentsDataTable
    ''' <summary>
    ''' Counts the invoices kept. The InvoiceNum written on each row comes from the source
    ''' reference, not from this counter.
    ''' </summary>
    Private mint_InvoiceNum As Integer = 1
    ''' <summary>
    ''' One counter supplies LineItemID for each kept line item. The same value is reused as
    ''' PaymentID, PaymentHeaderID and AdjustmentID, so a line item has at most one payment and one
    ''' adjustment.
    ''' </summary>
    Private mint_LineItemID As Integer = 1

    'Event    
    Private mobj_DestTable_EventPrice As New dsEventPrice.EventPriceDataTable
    Private mobj_DestTable_EventSignUps As New dsEventSignUps.EventSignUpsDataTable
    Private mobj_DestTable_EventAttendees As New dsEventAttendees.EventAttendeesDataTable
    ''' <summary>
    ''' Runs across all events rather than restarting per event, so each EventPriceID is unique
    ''' within the run.
    ''' </summary>
    Private mint_EventPriceID As Integer = 1
    ''' <summary>
    ''' Maps an upper-cased meeting code to the EventId that AddEventList assigned. AddEventHistory
    ''' reads it to attach sign-ups to events.
    ''' </summary>
    Private mhst_Event As New Collections.Hashtable
    ''' <summary>
    ''' Keyed by the upper-cased meeting code followed directly by the upper-cased registrant class,
    ''' with the value being the EventPriceID. AddEventPrice fills it and AddEventHistory reads it.
    ''' </summary>
    Private mhst_EventPrice As New Collections.Hashtable
    ''' <summary>
    ''' Holds trimmed order numbers already turned into sign-ups. It is shared across all
    ''' individuals, so an order that appears again under another person is skipped.
    ''' </summary>
    Private marl_EventSignUpID As New Collections.ArrayList

    Public Property SourceConnectionString() As String
        Get
            SourceConnectionString = mstr_SourceConnectionString
        End Get
        Set(ByVal Value As String)
            mstr_SourceConnectionString = Value
        End Set
    End Property
    Public Property DestinationConnectionString() As String
        Get
            DestinationConnectionString = mstr_DestinationConnectionString
        End Get
        Set(ByVal Value As String)
            mstr_DestinationConnectionString = Value
        End Set
    End Property

    ''' <summary>
    ''' Both connection strings must be set before this runs, because they are read here once. It
    ''' builds the shared adapter with a 360-second command timeout and the gateway, and it opens
    ''' nothing.
    ''' </summary>
    Public Sub InitializeConversion()
        Try
            mobj_SourceConnectionObject = New SqlClient.SqlConnection(mstr_SourceConnectionString)
            mobj_SourceDataAdapter = New System.Data.SqlClient.SqlDataAdapter
            mobj_SourceDataAdapter.SelectCommand = New SqlClient.SqlCommand
            mobj_SourceDataAdapter.SelectCommand.Connection = mobj_SourceConnectionObject
            mobj_SourceDataAdapter.SelectCommand.CommandTimeout = 360
            mobj_ConversionGateway = New Belbenix_Conversion(mstr_DestinationConnectionString)
        Catch ex As Exception
            Throw ex

        End Try
    End Sub
    Public Sub SetStatusMessage(ByVal StatusMessage As StatusMessage)
        mobj_Message = StatusMessage
    End Sub

    ''' <summary>
    ''' Expects InitializeConversion and SetStatusMessage to have run first. Lookup data is built
    ''' before any profile is mapped, because MapProfileDataRow and its helpers search the
    ''' revenue-item, category and event tables. The collected destination tables are written
    ''' together at the end.
    ''' </summary>
    Public Sub RunConversion()
        Try
            mobj_Message.AddMessage("Conversion Started:  " & DateTime.Now.ToString.Trim & " PID:  " & System.Diagnostics.Process.GetCurrentProcess().Id, StatusMessage.MessageType.Message)
            ' Individual ProfileIds are numbered upward from the highest source id, so this must
            ' run before any individual is mapped.
            mint_INDNumber = GetMaxId()
            ' Must come before the profile passes, because GetRevenueItemNum and
            ' GetRevenueItemDesc scan this table while invoice line items are built.
            AddRevenueItem()
            ' Must precede AddListing, because GetCategoryID searches the category table this call
            ' fills.
            AddListingCategory()
            AddListing()
            ' Fills mhst_Event and mhst_EventPrice, which AddEventHistory reads for each
            ' individual. Running this later would leave every sign-up with EventID 0.
            AddEventList()

            ' Ordering by co_id and then company decides which individual is mapped first after
            ' each new organization, and therefore which one receives MainContact.
            mobj_SourceDataAdapter.SelectCommand.CommandText = "select name.*, member_types.description, name_note.note, name_fin.renew_months, name_fin.renewed_thru from name" _
                                                             & " left outer join member_types on member_types.member_type = name.member_type" _
                                                             & " left outer join name_note on name_note.id = name.id" _
                                                             & " left outer join name_fin on name_fin.id = name.id" _
                                                             & " where name.member_type not in ('ZZZ') and name.status not in ('ZZZ') and (cast(name.id as integer) > 0)" _
                                                             & " order by name.co_id, name.company"

            mobj_SourceDataAdapter.Fill(mobj_SourceTable_Profile)
            Dim iRows As Integer = mobj_SourceTable_Profile.Rows.Count
            ' Only rows with a non-empty company are handled in this pass. A row can yield both an
            ' organization, the first time its company name is seen, and an individual. The
            ' organization is always handled first, so its name is already in mhst_ORG when the
            ' individual from the same row looks it up.
            For Each dr As DataRow In mobj_SourceTable_Profile.Rows
                If mobj_ConversionGateway.IFNull(dr.Item("company"), "").ToString.Trim <> "" Then
                    If Not mhst_ORG.Contains(mobj_ConversionGateway.IFNull(dr.Item("company"), "").ToString.Trim) Then
                        mobj_Message.AddMessage("ORG " & dr.Item("id").ToString & " " & dr.Item("company").ToString.Trim, StatusMessage.MessageType.Message)
                        Dim drProfile As dsProfile.ProfileRow = mobj_DestTable_Profile.NewProfileRow
                        drProfile = MapProfileDataRow(dr, drProfile, True)
                        mobj_DestTable_Profile.Rows.Add(drProfile)
                        mhst_ORG.Add(mobj_ConversionGateway.IFNull(dr.Item("company"), "").ToString.Trim, CInt(dr.Item("id")))
                        mbol_MainContact = True
                    End If

                    ' Both first and last name must be non-empty after trimming. A company row
                    ' without a person's name creates at most the organization.
                    If mobj_ConversionGateway.IFNull(dr.Item("first_name"), "").ToString.Trim <> "" And mobj_ConversionGateway.IFNull(dr.Item("last_name"), "").ToString.Trim <> "" Then
                        ' Duplicates are detected by the upper-cased, trimmed dup_match_key. For
                        ' two source rows with the same key, only the first produces a profile,
                        ' and only its relation, events and notes are kept.
                        If Not marl_IND.Contains(dr("dup_match_key").ToString.ToUpper.Trim) Then
                            mobj_Message.AddMessage("IND " & dr.Item("first_name").ToString.Trim & " " & dr.Item("last_name").ToString.Trim, StatusMessage.MessageType.Message)
                            Dim drProfile As dsProfile.ProfileRow = mobj_DestTable_Profile.NewProfileRow
                            drProfile = MapProfileDataRow(dr, drProfile, False)
                            mobj_DestTable_Profile.Rows.Add(drProfile)
                            marl_IND.Add(dr("dup_match_key").ToString.ToUpper.Trim)
                        End If
                    End If
                End If
            Next
            mobj_SourceTable_Profile.Dispose()

            Dim dtTable As New DataTable
            ' The second pass picks up people with an empty company. Without an organization to
            ' link to, they receive no employer relation.
            mobj_SourceDataAdapter.SelectCommand.CommandText = "select name.*, name_note.note, member_types.description from name" _
                                                               & " left outer join member_types on member_types.member_type = name.member_type" _
                                                               & " left outer join name_note on name_note.id = name.id" _
                                                               & " where company = '' and (cast(name.id as integer) > 0)"

            mobj_SourceDataAdapter.Fill(dtTable)
            For Each dr As DataRow In dtTable.Rows
                If mobj_ConversionGateway.IFNull(dr.Item("first_name"), "").ToString.Trim <> "" And mobj_ConversionGateway.IFNull(dr.Item("last_name"), "").ToString.Trim <> "" Then
                    If Not marl_IND.Contains(dr("dup_match_key").ToString.ToUpper.Trim) Then
                        Dim drProfile As dsProfile.ProfileRow = mobj_DestTable_Profile.NewProfileRow
                        ' The fourth argument is True here, so MapProfileDataRow also pulls
                        ' invoices for these individuals. In the company pass, invoices are pulled
                        ' only for organizations.
                        drProfile = MapProfileDataRow(dr, drProfile, False, True)
                        mobj_DestTable_Profile.Rows.Add(drProfile)
                        marl_IND.Add(dr("dup_match_key").ToString.ToUpper.Trim)
                    End If
                End If
            Next
            dtTable.Dispose()

            ' Existing AffPro records are cleared before any table is written. Profiles are
            ' populated before the tables that refer to them by ProfileID.
            mobj_ConversionGateway.ClearAllAffProRecords(Nothing)
            mobj_ConversionGateway.PopulateProfileTable(mobj_DestTable_Profile, True, True, Nothing)
            mobj_ConversionGateway.PopulateProfileRelations(mobj_DestTable_ProfileRelations, True, False, Nothing)
            mobj_ConversionGateway.PopulateMemberActivityTable(mobj_DestTable_MemberActivity, True, False, Nothing)
            mobj_ConversionGateway.PopulateBillingTable(mobj_DestTable_Billing, True, False, Nothing)
            mobj_ConversionGateway.PopulateMemberTable(mobj_DestTable_Member, True, False, Nothing)
            mobj_ConversionGateway.PopulateProfileCustomFieldsTable(mobj_DestTable_ProfileCustomFields, True, False, Nothing)
            mobj_ConversionGateway.PopulateProfileAddressTable(mobj_DestTableProfileAddress, False, False, Nothing)
            mobj_ConversionGateway.PopulateProfileNotesTable(mobj_DestTable_ProfileNotes, True, False, Nothing)
            mobj_ConversionGateway.PopulateAffiliationTable(mobj_DestTable_Affiliation, True, False, Nothing)
            mobj_ConversionGateway.PopulateAffProTable(mobj_DestTable_AffPro, False, False, Nothing)
            mobj_ConversionGateway.PopulateEventSignUpsTable(mobj_DestTable_EventSignUps, True, True, Nothing)
            mobj_ConversionGateway.PopulateEventAttendeesTable(mobj_DestTable_EventAttendees, True, False, Nothing)
            mobj_ConversionGateway.PopulateInvoiceTable(mobj_DestTable_Invoice, True, True, Nothing)
            mobj_ConversionGateway.PopulateInvoiceLineItemTable(mobj_DestTable_InvoiceLineItem, True, True, Nothing)
            mobj_ConversionGateway.PopulateInvoicePaymentsTable(mobj_DestTable_InvoicePayments, True, True, Nothing)
            mobj_ConversionGateway.PopulatePaymentHeaderTable(mobj_DestTable_PaymentHeader, True, True, Nothing)
            mobj_ConversionGateway.PopulateAdjustmentsTable(mobj_DestTable_Adjustments, True, True, Nothing)
            mobj_Message.AddMessage("Conversion Completed", StatusMessage.MessageType.Message)
        Catch exp As Exception
            ' The rethrown exception is a plain Exception whose message is the text of the
            ' innermost exception, stack trace included. The original exception type does not
            ' reach the caller.
            Throw New Exception(exp.GetBaseException.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Fills one profile row and, as side effects, adds rows to the member, billing, activity,
    ''' affiliation, address, notes, relation, event and invoice tables. Organizations keep their
    ''' source id as ProfileId. Individuals take mint_INDNumber, which is advanced only at the end.
    ''' The same row object is returned after being filled, and the caller adds it to the profile
    ''' table.
    ''' </summary>
    Public Function MapProfileDataRow(ByVal SourceRow As DataRow, ByVal DestRow As dsProfile.ProfileRow, ByVal blnOrganization As Boolean, Optional ByVal bolINDUnrelated As Boolean = False) As dsProfile.ProfileRow
        Try
            DestRow.OrgInd = blnOrganization
            DestRow.CustStatus = mobj_ConversionGateway.IFNull(SourceRow("member_type"), "").ToString.Trim
            DestRow.UC2 = mobj_ConversionGateway.IFNull(SourceRow("description"), "").ToString.Trim
            DestRow.UC3 = mobj_ConversionGateway.IFNull(SourceRow("org_code"), "").ToString.Trim
            ' A True exclude_mail sets PreferedContact to "None". That value later turns off
            ' ReceivesCommunication on the employer relation.
            If CBool(SourceRow("exclude_mail")) = True Then DestRow.PreferedContact = "None"
            ' Member is only ever set to True here. Otherwise the row keeps its default, which
            ' decides below whether member and billing rows are created.
            If CBool(SourceRow("member_record")) = True Then DestRow.Member = True

            If DestRow.OrgInd = True Then
                ' Organizations keep their numeric source id. That is why mhst_ORG, the listing
                ' rows and the parent/subsidiary relations can use source ids directly as
                ' ProfileIds.
                DestRow.ProfileId = CInt(SourceRow("id"))
                DestRow.OrgName = SourceRow("company").ToString.Trim
                DestRow.ReportName = SourceRow("company").ToString.Trim
                DestRow.ASF = SourceRow("company").ToString.Trim
                If SourceRow("toll_free").ToString.Trim <> "" Then DestRow.HomePhone = FormatPhone(SourceRow("toll_free").ToString.Trim)

                ' A valid join date always produces a "Join" activity with type 1. Member and
                ' billing rows follow only for members. For example, a join date of 10 March 2015
                ' gives MemberSince 10 March 2015 and a billing AnchorMonth of 3.
                If mobj_ConversionGateway.IsValidDate(SourceRow("join_date")) = True Then
                    AddMemberActivity(DestRow.ProfileId, 1, "Join", CDate(SourceRow("join_date")), "Initial Member Signup")

                    If DestRow.Member = True Then
                        AddMember(DestRow.ProfileId, CDate(SourceRow("Join_Date")))
                        AddBilling(DestRow.ProfileId, CDate(SourceRow("Join_Date")).Month)
                    End If
                ElseIf DestRow.Member = True Then
                    ' A member without a valid join date still receives member and billing rows,
                    ' using 1/1/1900 as MemberSince and January as the anchor month.
                    AddMember(DestRow.ProfileId, CDate("1/1/1900"))
                    AddBilling(DestRow.ProfileId, 1)
                End If

                ' A member_status of "D" adds a "Drop" activity with type 3, dated from
                ' member_status_date.
                If mobj_ConversionGateway.IFNull(SourceRow("member_status"), "").ToString.Trim = "D" Then
                    AddMemberActivity(DestRow.ProfileId, 3, "Drop", CDate(SourceRow("member_status_date")), "Drop Membership")
                End If
                ' A non-empty chapter becomes an affiliation code of type 5 on this profile.
                ' Individuals get the same treatment below, and their functional_title also
                ' becomes a type-0 code.
                If mobj_ConversionGateway.IFNull(SourceRow("chapter"), "").ToString.Trim <> "" Then MapAffPro(DestRow.ProfileId, SourceRow("chapter").ToString.Trim, 5)
            Else
                'Create Profile Record and Add Affiliation Codes
                DestRow.ProfileId = mint_INDNumber
                ' The source id is kept in UC1 because ProfileId is renumbered. Add_Name_Demo_IND
                ' and AddEventHistory use this value to find the person's source rows.
                DestRow.UC1 = SourceRow("id").ToString.Trim
                DestRow.OrgName = ""
                ' Left cuts the title to the destination column's MaxLength, so a value that is
                ' too long is shortened rather than rejected. Mi and Website below are handled the
                ' same way.
                DestRow.Title = Left(mobj_ConversionGateway.IFNull(SourceRow("title"), "").ToString.Trim, mobj_DestTable_Profile.TitleColumn.MaxLength)
                DestRow.Email = mobj_ConversionGateway.IFNull(SourceRow("email"), "").ToString.Trim
                DestRow.HomePhone = FormatPhone(mobj_ConversionGateway.IFNull(SourceRow("home_phone"), "").ToString.Trim)
                DestRow.Prefix = mobj_ConversionGateway.IFNull(SourceRow("prefix"), "").ToString.Trim
                DestRow.Suffix = mobj_ConversionGateway.IFNull(SourceRow("suffix"), "").ToString.Trim
                DestRow.Mi = Left(mobj_ConversionGateway.IFNull(SourceRow("middle_name"), "").ToString.Trim, mobj_DestTable_Profile.MiColumn.MaxLength)
                DestRow.FirstName = mobj_ConversionGateway.IFNull(SourceRow("first_name"), "").ToString.Trim
                DestRow.LastName = mobj_ConversionGateway.IFNull(SourceRow("last_name"), "").ToString.Trim
                ' Empty parts add no separator. For example, prefix "Dr", first "Ann", middle "B",
                ' last "Lee" and suffix "Jr" give "Dr Ann B Lee, Jr".
                DestRow.ReportName = IIf(DestRow.Prefix = "", "", DestRow.Prefix & " ") & mobj_ConversionGateway.IFNull(SourceRow("first_name"), "").ToString.Trim & IIf(DestRow.Mi = "", "", " " & DestRow.Mi & " ") & SourceRow("last_name").ToString.Trim & IIf(DestRow.Suffix = "", "", ", " & DestRow.Suffix)
                ' The sort form is last name, comma, first name. For example, "Lee, Ann".
                DestRow.ASF = DestRow.LastName & ", " & DestRow.FirstName
                DestRow.Gender = mobj_ConversionGateway.IFNull(SourceRow("gender"), "").ToString.Trim
                DestRow.SalInformal = mobj_ConversionGateway.IFNull(SourceRow("informal"), "").ToString.Trim
                If mobj_ConversionGateway.IsValidDate(SourceRow("birth_date")) = True Then DestRow.BirthDate = CDate(SourceRow("birth_date"))

                If mobj_ConversionGateway.IFNull(SourceRow("functional_title"), "").ToString.Trim <> "" Then MapAffPro(DestRow.ProfileId, SourceRow("functional_title").ToString.Trim, 0)

                If mobj_ConversionGateway.IsValidDate(SourceRow("join_date")) Then
                    AddMemberActivity(DestRow.ProfileId, 1, "Join", CDate(SourceRow("join_date")), "Initial Member Signup")
                    If DestRow.Member Then
                        AddMember(DestRow.ProfileId, CDate(SourceRow("Join_Date")))
                        AddBilling(DestRow.ProfileId, CDate(SourceRow("Join_Date")).Month)
                    End If
                ElseIf DestRow.Member = True Then
                    AddMember(DestRow.ProfileId, CDate("1/1/1900"))
                    AddBilling(DestRow.ProfileId, 1)
                End If

                If mobj_ConversionGateway.IFNull(SourceRow("member_status"), "").ToString.Trim = "D" Then
                    AddMemberActivity(DestRow.ProfileId, 3, "Drop", CDate(SourceRow("member_status_date")), "Drop Membership")
                End If

                If mobj_ConversionGateway.IFNull(SourceRow("chapter"), "").ToString.Trim <> "" Then MapAffPro(DestRow.ProfileId, SourceRow("chapter").ToString.Trim, 5)

                ' Must come before the next line, which copies the cell phone that this call
                ' leaves in mstr_CellPhone.
                Add_Name_Demo_IND(DestRow.UC1, DestRow.ProfileId)
                DestRow.CellPhone = mstr_CellPhone

                Dim intOrgID As Integer = 0
                ' In the company pass, the company was added to mhst_ORG earlier in the same loop
                ' iteration. For unrelated individuals the company is empty, the lookup yields
                ' Nothing, and CInt gives 0.
                intOrgID = CInt(mhst_ORG.Item(SourceRow("company").ToString.Trim))
                AddEventHistory(DestRow.UC1, intOrgID)
            End If

            Dim dtAddress As New DataTable
            ' The shared command may still carry parameters from an earlier query, so they are
            ' cleared before @address_num is bound.
            mobj_SourceDataAdapter.SelectCommand.Parameters.Clear()
            mobj_SourceDataAdapter.SelectCommand.Parameters.AddWithValue("@address_num", SourceRow("address_num_1"))
            mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from name_address where name_address.address_num = @address_num"
            mobj_SourceDataAdapter.Fill(dtAddress)
            ' Only the first matching address row is used. When none is found, the profile's
            ' address fields stay unset.
            If dtAddress.Rows.Count > 0 Then
                Dim drAddress As DataRow = dtAddress.Rows(0)
                DestRow.Address1 = mobj_ConversionGateway.IFNull(drAddress("address_1"), "").ToString.Trim
                DestRow.Address2 = mobj_ConversionGateway.IFNull(drAddress("address_2"), "")
                DestRow.City = mobj_ConversionGateway.IFNull(drAddress("city"), "")
                DestRow.State = mobj_ConversionGateway.IFNull(drAddress("state_province"), "")
                DestRow.Country = mobj_ConversionGateway.IFNull(drAddress("country"), "")
                DestRow.County = mobj_ConversionGateway.IFNull(drAddress("county"), "")

                ' A ZIP code is split into a 5-character base and an extension. For example,
                ' "12345-6789" gives Zip "12345" and ZipExt "6789" (the dash is removed before
                ' taking the tail). "123456" keeps ZipExt empty because its length is not above 6,
                ' and "1234" leaves both fields empty.
                If Len(drAddress("zip").ToString.Trim) >= 5 Then
                    DestRow.Zip = drAddress("zip").ToString.Trim.Substring(0, 5)
                    If Len(drAddress("zip").ToString.Trim) > 6 Then
                        DestRow.ZipExt = drAddress("zip").ToString.Trim.Replace("-", "").Substring(5)
                    Else
                        DestRow.ZipExt = ""
                    End If
                Else
                    DestRow.Zip = ""
                    DestRow.ZipExt = ""
                End If
            End If
            dtAddress.Dispose()

            ' The primary address number goes onto the profile row itself. A mailing or billing
            ' number that differs from it gets its own ProfileAddress row. Numbers equal to the
            ' primary add nothing.
            If SourceRow("address_num_1") <> SourceRow("mail_address_num") Then
                MapAddress("Mailing", CInt(SourceRow("mail_address_num")), DestRow.ProfileId)
            End If

            If SourceRow("address_num_1") <> SourceRow("bill_address_num") Then
                MapAddress("Billing", CInt(SourceRow("bill_address_num")), DestRow.ProfileId)
            End If

            DestRow.WorkPhone = FormatPhone(SourceRow("work_phone").ToString.Trim)
            ' The default phone is always "Work" here, even when the work phone is empty.
            DestRow.PhoneDefault = "Work"
            DestRow.Fax = FormatPhone(mobj_ConversionGateway.IFNull(SourceRow("fax"), "").ToString.Trim)
            DestRow.Website = Left(mobj_ConversionGateway.IFNull(SourceRow("website"), "").ToString.Trim, mobj_DestTable_Profile.WebsiteColumn.MaxLength)
            ' A note is copied to a notes row only when it is non-empty after trimming. At most
            ' one notes row is created per profile.
            If mobj_ConversionGateway.IFNull(SourceRow("note"), "").ToString.Trim <> "" Then
                Dim NotesRow As dsProfileNotes.ProfileNotesRow = mobj_DestTable_ProfileNotes.NewProfileNotesRow
                NotesRow.ProfileID = DestRow.ProfileId
                NotesRow.Notes = SourceRow("note").ToString.Trim
                mobj_DestTable_ProfileNotes.Rows.Add(NotesRow)
            End If

            ' Invoices are pulled by bt_id for organizations and for unrelated individuals only.
            ' People mapped under a company get no invoices of their own.
            If DestRow.OrgInd = True Or bolINDUnrelated = True Then AddTransactionsFromTrans(DestRow, SourceRow("id"))
            DestRow.DateCreated = Date.Now
            DestRow.DateChanged = Date.Now

            ' Only individuals with a company get an employer relation. The check on the next line
            ' skips it when the company lookup returned 0.
            If blnOrganization = False And (mobj_ConversionGateway.IFNull(SourceRow("company"), "").ToString.Trim <> "") Then
                Dim intORGID As Integer = CInt(mhst_ORG.Item(SourceRow("company").ToString.Trim))
                If intORGID > 0 Then
                    Dim drProfileRelations As dsProfileRelations.ProfileRelationsRow = mobj_DestTable_ProfileRelations.NewProfileRelationsRow
                    Dim drInverseProfileRelations As dsProfileRelations.ProfileRelationsRow = mobj_DestTable_ProfileRelations.NewProfileRelationsRow

                    'Populate Profile Relations Table with Employer/Employee combination
                    drProfileRelations.ProfileID = intORGID
                    ' mint_INDNumber has not been advanced yet at this point, so it still equals
                    ' this individual's ProfileId.
                    drProfileRelations.RelProfileID = mint_INDNumber
                    drProfileRelations.RelationTypeID = 1
                    drProfileRelations.RelationType = "Employer"
                    drProfileRelations.InvRelationTypeID = 2
                    drProfileRelations.InvRelationType = "Employee"
                    drProfileRelations.Title = DestRow.Title
                    drProfileRelations.DateChanged = Date.Now
                    drProfileRelations.DateCreated = Date.Now
                    ' The flag is consumed here, so later individuals of the same organization are
                    ' not marked as main contact.
                    drProfileRelations.MainContact = mbol_MainContact
                    mbol_MainContact = False

                    ' Communication is turned on unless exclude_mail set PreferedContact to
                    ' "None".
                    drProfileRelations.ReceivesCommunication = IIf(DestRow.PreferedContact = "None", False, True)
                    mobj_DestTable_ProfileRelations.Rows.Add(drProfileRelations)

                    ' Each relation is stored in both directions. The inverse row swaps the
                    ' profile ids and relation types, has no title, and receives no communication.
                    drInverseProfileRelations.ProfileID = drProfileRelations.RelProfileID
                    drInverseProfileRelations.RelProfileID = drProfileRelations.ProfileID
                    drInverseProfileRelations.RelationTypeID = drProfileRelations.InvRelationTypeID
                    drInverseProfileRelations.RelationType = drProfileRelations.InvRelationType
                    drInverseProfileRelations.InvRelationTypeID = drProfileRelations.RelationTypeID
                    drInverseProfileRelations.InvRelationType = drProfileRelations.RelationType
                    drInverseProfileRelations.Title = ""
                    drInverseProfileRelations.DateChanged = Date.Now
                    drInverseProfileRelations.DateCreated = Date.Now
                    drInverseProfileRelations.MainContact = False
                    drInverseProfileRelations.ReceivesCommunication = False
                    mobj_DestTable_ProfileRelations.Rows.Add(drInverseProfileRelations)
                End If
            End If
            ' Advanced only after the relation, event history and all other rows for this
            ' individual have been written with the current number.
            If blnOrganization = False Then mint_INDNumber += 1
            Return DestRow
        Catch exp As Exception
            Throw New Exception(exp.GetBaseException.ToString)
        End Try
    End Function
    ''' <summary>
    ''' Adds one yearly billing schedule for a membership: the "Membership Investment" item,
    ''' quantity 1, amount 0, anchored on day 1 of the given month and starting in the current year.
    ''' </summary>
    Private Sub AddBilling(ByVal intProfileID As Integer, ByVal intAnchorMonth As Integer)
        Try
            Dim dblAmountPerCycle As Double = 0.0
            Dim drBilling As dsBilling.BillingRow = mobj_DestTable_Billing.NewBillingRow
            drBilling.ProfileID = intProfileID
            drBilling.AnchorDay = 1
            drBilling.StartingYear = DateTime.Now.Year
            drBilling.ItemNum = 0
            drBilling.RevenueItem = "Membership Investment"
            drBilling.Quantity = 1.0
            drBilling.BillingCycle = "Every 12 Months"
            drBilling.AnchorMonth = intAnchorMonth
            drBilling.DateCreated = DateTime.Now
            drBilling.DateChanged = DateTime.Now
            drBilling.AmountPerCycle = dblAmountPerCycle
            drBilling.YearlyAmount = dblAmountPerCycle
            mobj_DestTable_Billing.Rows.Add(drBilling)
        Catch exp As Exception
            Throw New Exception(exp.GetBaseException.ToString)

        End Try
    End Sub
    ''' <summary>
    ''' Records one membership start date per call. A profile gets a member row each time this is
    ''' called for it.
    ''' </summary>
    Private Sub AddMember(ByVal intProfileID As Integer, ByVal dteMemberSince As Date)
        Try
            Dim drMember As dsMember.MemberRow = mobj_DestTable_Member.NewMemberRow
            drMember.ProfileID = intProfileID
            drMember.MemberSince = dteMemberSince
            drMember.DateCreated = DateTime.Now
            drMember.DateChanged = DateTime.Now
            mobj_DestTable_Member.Rows.Add(drMember)
        Catch exp As Exception
            Throw New Exception(exp.GetBaseException.ToString)

        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds invoices for one source id from its positive AR invoice transactions. Each invoice
    ''' reference yields one invoice. Its positive DIST charges become line items, and the invoice's
    ''' total payments and adjustments are spent across those line items in order.
    ''' </summary>
    Private Sub AddTransactionsFromTrans(ByVal DestRow As dsProfile.ProfileRow, ByVal strSourceID As String)
        Dim dtTrans As New DataTable
        Dim arlInvoiceRef As New Collections.ArrayList

        mobj_SourceDataAdapter.SelectCommand.Parameters.Clear()
        mobj_SourceDataAdapter.SelectCommand.Parameters.AddWithValue("@bt_id", strSourceID)
        ' Sorting by invoice reference and then transaction number makes the earliest transaction
        ' of each reference come first. Its date becomes the invoice date.
        mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from trans where transaction_type = 'AR' and journal_type = 'IN' and amount > 0 and bt_id = cast(@bt_id as integer) order by invoice_reference_num, trans_number"
        mobj_SourceDataAdapter.Fill(dtTrans)
        Dim iRows As Integer = dtTrans.Rows.Count
        For Each dr As DataRow In dtTrans.Rows
            ' arlInvoiceRef is local to this call, so the deduplication applies per source id.
            ' Later rows of a reference already seen are skipped.
            If Not arlInvoiceRef.Contains(dr("invoice_reference_num").ToString.Trim) Then
                arlInvoiceRef.Add(dr("invoice_reference_num").ToString.Trim)

                Dim drInvoice As dsInvoice.InvoiceRow = mobj_DestTable_Invoice.NewInvoiceRow
                mobj_Message.AddMessage("bt_id " & dr("bt_id") & " INV trans_number " & dr("trans_number").ToString.Trim & " invoice_reference_num " & mobj_ConversionGateway.IFNull(dr("invoice_reference_num"), "").ToString.Trim, StatusMessage.MessageType.Message)

                mobj_SourceDataAdapter.SelectCommand.Parameters.Clear()
                ' The outer trans table is already filled, so the payment, adjustment and
                ' line-item queries below can reuse the shared command with this single
                ' @invoice_ref parameter.
                mobj_SourceDataAdapter.SelectCommand.Parameters.AddWithValue("@invoice_ref", dr("invoice_reference_num"))

                '====================
                'PAYMENTS
                Dim dtPayments As New DataTable
                Dim drcPayments As DataRowCollection
                Dim drTransPayments As DataRow
                Dim dblBalPayments As Double = 0.0
                mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from trans where ((transaction_type = 'AR' and journal_type = 'PAY') or (transaction_type = 'TR' and journal_type = 'IN')) and invoice_credits > 0 and invoice_reference_num = @invoice_ref"
                mobj_SourceDataAdapter.Fill(dtPayments)
                drcPayments = dtPayments.Rows
                For Each drTransPayments In drcPayments
                    ' Sums invoice_credits over all qualifying payment rows. Any positive sum
                    ' means at least one payment row exists, so drTransPayments is not Nothing
                    ' when it is used below.
                    dblBalPayments += CDbl(drTransPayments("invoice_credits"))
                Next

                '====================
                'ADJUSTMENTS
                Dim dtAdjustments As New DataTable
                Dim drcAdjustments As DataRowCollection
                Dim drTransAdjustments As DataRow
                Dim dblBalAdjustments As Double = 0.0
                mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from trans where (journal_type in ('CM', 'DM') or (journal_type = 'IN' and invoice_charges < 0)) and transaction_type = 'DIST' and invoice_reference_num = @invoice_ref"
                mobj_SourceDataAdapter.Fill(dtAdjustments)
                drcAdjustments = dtAdjustments.Rows
                For Each drTransAdjustments In drcAdjustments
                    ' Each row subtracts its credits and adds its charges. For example, a CM row
                    ' crediting 25 and an IN row charging -10 give a total of -35, which reduces
                    ' what the line items owe.
                    dblBalAdjustments = dblBalAdjustments - CDbl(drTransAdjustments("invoice_credits")) + CDbl(drTransAdjustments("invoice_charges"))
                Next

                mobj_Message.AddMessage("Payments:  " & dblBalPayments & " Adjustments:  " & dblBalAdjustments, StatusMessage.MessageType.Message)
                drInvoice.ProfileID = DestRow.ProfileId
                ' The invoice number is the source invoice reference itself.
                drInvoice.InvoiceNum = dr("invoice_reference_num")
                If mobj_ConversionGateway.IsValidDate(dr("transaction_date")) Then
                    drInvoice.InvoiceDate = CDate(dr("transaction_date"))
                Else
                    ' When the transaction date is not valid, the invoice falls back to 1/1/1900.
                    ' DateDue always equals InvoiceDate.
                    drInvoice.InvoiceDate = CDate("1/1/1900")
                End If
                drInvoice.DateDue = drInvoice.InvoiceDate
                drInvoice.Attention = ""
                drInvoice.BillToName = DestRow.ReportName
                drInvoice.BillToAddress1 = DestRow.Address1
                drInvoice.BillToAddress2 = DestRow.Address2
                drInvoice.BillToCity = DestRow.City
                drInvoice.BillToState = DestRow.State
                drInvoice.BillToZip = DestRow.Zip
                drInvoice.BillToZipExt = DestRow.ZipExt
                drInvoice.DiscountAmount = 0.0
                drInvoice.AmountPaid = 0.0
                drInvoice.DateCreated = Date.Now
                drInvoice.DateChanged = Date.Now
                drInvoice.TotalCost = 0.0
                drInvoice.ReferenceNum = "iMIS Reference:  " & mobj_ConversionGateway.IFNull(dr("invoice_reference_num"), "").ToString.Trim


                '======Find Line Items which are records with positive visible charges
                Dim dtLineItems As New DataTable
                ' Only DIST rows with positive charges become line items. Their amounts build up
                ' TotalCost.
                mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from trans where transaction_type = 'DIST' and journal_type = 'IN' and invoice_charges > 0 and invoice_reference_num = @invoice_ref"
                mobj_SourceDataAdapter.Fill(dtLineItems)
                Dim intRowCount As Integer = dtLineItems.Rows.Count
                For Each drLineItem As DataRow In dtLineItems.Rows
                    Dim drInvLineItems As dsInvoiceLineItem.InvoiceLineItemRow = mobj_DestTable_InvoiceLineItem.NewInvoiceLineItemRow
                    Dim dblBalLineItems As Double = 0.0
                    '======Populate Line Items into Invoice Line Items Table
                    mobj_Message.AddMessage("LI trans_number " & drLineItem("trans_number").ToString.Trim & " invoice_reference_num " & mobj_ConversionGateway.IFNull(drLineItem("invoice_reference_num"), "").ToString.Trim & " " & drLineItem("invoice_charges").ToString, StatusMessage.MessageType.Message)

                    ' LineItemID also serves below as PaymentID, PaymentHeaderID and AdjustmentID
                    ' for this line.
                    drInvLineItems.LineItemID = mint_LineItemID
                    drInvLineItems.InvoiceNum = drInvoice.InvoiceNum
                    drInvLineItems.Descr = (mobj_ConversionGateway.IFNull(drLineItem("description"), "").ToString.Trim & " " & mobj_ConversionGateway.IFNull(drLineItem("reference_1"), "").ToString.Trim).Trim
                    ' The product code is matched against GLAccountNum in the revenue-item table.
                    ' An unknown code gives ItemNum 0 and an empty item description.
                    drInvLineItems.ItemNum = GetRevenueItemNum(drLineItem("product_code").ToString.Trim)
                    drInvLineItems.Item = GetRevenueItemDesc(drLineItem("product_code").ToString.Trim)
                    drInvLineItems.Amount = CDbl(drLineItem("invoice_charges"))
                    dblBalLineItems = drInvLineItems.Amount
                    drInvoice.TotalCost += drInvLineItems.Amount
                    drInvLineItems.UnitPrice = CDbl(drLineItem("unit_price"))
                    ' A quantity of zero or less is written as 1.
                    drInvLineItems.Quantity = IIf(drLineItem("quantity") > 0, drLineItem("quantity"), 1)

                    ' ApplyDate falls back to the invoice date. The service period starts at
                    ' ApplyDate and ends at paid_thru, or at ApplyDate when paid_thru is not
                    ' valid.
                    If mobj_ConversionGateway.IsValidDate(drLineItem("effective_date")) = True Then
                        drInvLineItems.ApplyDate = CDate(drLineItem("effective_date"))
                    Else
                        drInvLineItems.ApplyDate = drInvoice.InvoiceDate
                    End If
                    drInvLineItems.ServicePeriod_StartPeriod = drInvLineItems.ApplyDate

                    If mobj_ConversionGateway.IsValidDate(drLineItem("paid_thru")) = True Then
                        drInvLineItems.ServicePeriod_EndPeriod = CDate(drLineItem("paid_thru"))
                    Else
                        drInvLineItems.ServicePeriod_EndPeriod = drInvLineItems.ApplyDate
                    End If
                    drInvLineItems.DateCreated = Date.Now
                    drInvLineItems.DateChanged = Date.Now

                    ' The remaining payment balance is spent on line items in order, and each line
                    ' takes at most its own amount. For example, payments of 120 against lines of
                    ' 100 and 50 pay 100 on the first line and 20 on the second, leaving 30 open
                    ' on the second line.
                    If dblBalPayments > 0.0 And dblBalLineItems > 0.0 Then
                        '=======Update Payments
                        Dim drPaymentHeader As dsPaymentHeader.PaymentHeaderRow = mobj_DestTable_PaymentHeader.NewPaymentHeaderRow
                        Dim drInvoicePayments As dsInvoicePayments.InvoicePaymentsRow = mobj_DestTable_InvoicePayments.NewInvoicePaymentsRow
                        ' drTransPayments still refers to the last row read by the payment loop
                        ' above. Its check number and date are used for every payment split made
                        ' from this invoice.
                        mobj_Message.AddMessage("PAY transaction_date " & drTransPayments("transaction_date").ToString.Trim & " dblBalPayments " & dblBalPayments.ToString, StatusMessage.MessageType.Message)

                        drInvoicePayments.PaymentID = drInvLineItems.LineItemID
                        drInvoicePayments.PaymentHeaderID = drInvoicePayments.PaymentID

                        ' A check number starting with "V", "M" or "A" gives payment type 3. Any
                        ' other value gives type 2.
                        If drTransPayments("check_number").ToString.StartsWith("V") Or drTransPayments("check_number").ToString.StartsWith("M") Or drTransPayments("check_number").ToString.StartsWith("A") Then
                            drInvoicePayments.PaymentTypeID = 3 'Credit Card
                            drInvoicePayments.PaymentType = "Credit Card"
                        Else
                            drInvoicePayments.PaymentTypeID = 2 'Check
                            drInvoicePayments.PaymentType = "Check"
                        End If

                        drInvoicePayments.CheckNum = drTransPayments("check_number").ToString.Trim
                        drInvoicePayments.ProfileID = drInvoice.ProfileID
                        If dblBalPayments > drInvLineItems.Amount Then
                            drInvoicePayments.Amount = drInvLineItems.Amount
                        Else
                            drInvoicePayments.Amount = dblBalPayments
                        End If
                        dblBalPayments -= drInvoicePayments.Amount
                        dblBalLineItems -= drInvoicePayments.Amount
                        ' AmountPaid on the invoice grows by each split. It can never exceed
                        ' TotalCost, because each split is capped by its line's amount.
                        drInvoice.AmountPaid += drInvoicePayments.Amount
                        drInvoicePayments.InvoiceNumber = drInvoice.InvoiceNum
                        drInvoicePayments.InvoiceLineItemID = drInvLineItems.LineItemID
                        If mobj_ConversionGateway.IsValidDate(drTransPayments("transaction_date")) = True Then
                            drInvoicePayments.ApplyDate = CDate(drTransPayments("transaction_date"))
                        Else
                            drInvoicePayments.ApplyDate = drInvoice.DateDue
                        End If
                        drInvoicePayments.PaymentDate = drInvoicePayments.ApplyDate
                        drInvoicePayments.DateCreated = Date.Now
                        drInvoicePayments.DateChanged = Date.Now
                        mobj_DestTable_InvoicePayments.Rows.Add(drInvoicePayments)

                        drPaymentHeader.PaymentHeaderID = drInvoicePayments.PaymentID
                        drPaymentHeader.PaymentTypeID = drInvoicePayments.PaymentTypeID
                        drPaymentHeader.ProfileID = drInvoice.ProfileID
                        drPaymentHeader.PaymentDate = drInvoicePayments.PaymentDate
                        drPaymentHeader.ApplyDate = drInvoicePayments.PaymentDate
                        drPaymentHeader.Amount = drInvoicePayments.Amount
                        drPaymentHeader.DateCreated = DateTime.Now
                        drPaymentHeader.DateChanged = DateTime.Now
                        mobj_DestTable_PaymentHeader.Rows.Add(drPaymentHeader)
                    End If
                    dtPayments.Dispose()

                    ' An adjustment is applied only while the line still has an open balance after
                    ' payment. A line fully paid above gets no adjustment.
                    If dblBalAdjustments <> 0.0 And dblBalLineItems > 0.0 Then
                        '=======Update Adjustments
                        mobj_Message.AddMessage("ADJ transaction_date " & drTransAdjustments("transaction_date").ToString.Trim & " dblBalAdjustments " & dblBalAdjustments.ToString, StatusMessage.MessageType.Message)

                        Dim drAdjustments As dsAdjustments.AdjustmentsRow = mobj_DestTable_Adjustments.NewAdjustmentsRow
                        drAdjustments.AdjustmentID = drInvLineItems.LineItemID
                        drAdjustments.AdjustmentTypeID = 1 'Line Item Adjustment
                        drAdjustments.AdjustmentType = "Line Item Adjustment"
                        drAdjustments.ProfileID = drInvoice.ProfileID
                        ' A positive total is applied in full. A negative total is capped at the
                        ' line's open balance. For example, -40 against 30 open writes -30 and
                        ' leaves -10 for the next line.
                        If dblBalAdjustments > 0.0 Then
                            drAdjustments.AdjustmentAmount = dblBalAdjustments
                        ElseIf -dblBalAdjustments > dblBalLineItems Then
                            drAdjustments.AdjustmentAmount = -dblBalLineItems
                        Else
                            drAdjustments.AdjustmentAmount = dblBalAdjustments
                        End If
                        ' The remaining total shrinks by what was applied, so later lines receive
                        ' only the rest.
                        dblBalAdjustments -= drAdjustments.AdjustmentAmount
                        dblBalLineItems += drAdjustments.AdjustmentAmount
                        drAdjustments.InvoiceNum = drInvoice.InvoiceNum
                        drAdjustments.InvoiceLineItemID = drInvLineItems.LineItemID
                        If mobj_ConversionGateway.IsValidDate(drTransAdjustments("transaction_date")) = True Then
                            drAdjustments.ApplyDate = CDate(drTransAdjustments("transaction_date"))
                        Else
                            drAdjustments.ApplyDate = drInvoice.DateDue
                        End If
                        drAdjustments.AdjustmentDate = drAdjustments.ApplyDate
                        drAdjustments.DateCreated = Date.Now
                        drAdjustments.DateChanged = Date.Now
                        mobj_DestTable_Adjustments.Rows.Add(drAdjustments)

                    End If
                    dtAdjustments.Dispose()

                    ' The query returns only positive charges, so TotalCost is positive from the
                    ' first line onward and every returned line is kept.
                    If drInvoice.TotalCost > 0 Then
                        mobj_DestTable_InvoiceLineItem.Rows.Add(drInvLineItems)
                        mint_LineItemID += 1
                    End If
                Next

                dtLineItems.Dispose()

                ' An invoice with no line items keeps TotalCost at 0 and is dropped.
                If drInvoice.TotalCost > 0 Then
                    mobj_DestTable_Invoice.Rows.Add(drInvoice)
                    mint_InvoiceNum += 1
                End If
            End If
        Next

        dtTrans.Dispose()
    End Sub
    ''' <summary>
    ''' Adds one extra address of the given type from the source address number. Nothing is added
    ''' when that number matches no row. The type names "Mailing", "Home" and "Billing" map to IDs
    ''' 2, 3 and 4, whatever their letter case.
    ''' </summary>
    Private Sub MapAddress(ByVal strAddressType As String, ByVal intAddressNum As Integer, ByVal intProfileID As Integer)

        Dim dtAddress As New DataTable
        mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from name_address where address_num = " & intAddressNum.ToString
        mobj_SourceDataAdapter.Fill(dtAddress)
        If dtAddress.Rows.Count > 0 Then
            Dim drAddress As DataRow = dtAddress.Rows(0)
            Dim drnewAddress As dsProfileAddress.ProfileAddressRow = mobj_DestTableProfileAddress.NewProfileAddressRow
            ' Any other type name leaves AddressTypeID at its default while AddressType keeps the
            ' name that was passed in.
            Select Case strAddressType.ToUpper
                Case "MAILING"
                    drnewAddress.AddressTypeID = 2
                Case "HOME"
                    drnewAddress.AddressTypeID = 3
                Case "BILLING"
                    drnewAddress.AddressTypeID = 4
            End Select
            drnewAddress.AddressType = strAddressType
            drnewAddress.Address1 = mobj_ConversionGateway.IFNull(drAddress("address_1"), "").ToString.Trim
            drnewAddress.Address2 = mobj_ConversionGateway.IFNull(drAddress("address_2"), "").ToString.Trim
            drnewAddress.City = mobj_ConversionGateway.IFNull(drAddress("city"), "").ToString.Trim
            drnewAddress.State = mobj_ConversionGateway.IFNull(drAddress("state_province"), "")
            drnewAddress.Country = mobj_ConversionGateway.IFNull(drAddress("country"), "")
            drnewAddress.County = mobj_ConversionGateway.IFNull(drAddress("county"), "")
            If Len(drAddress("zip").ToString.Trim) >= 5 Then
                drnewAddress.Zip = drAddress("zip").ToString.Trim.Substring(0, 5)
                If Len(drAddress("zip").ToString.Trim) > 6 Then
                    drnewAddress.ZipExt = drAddress("zip").ToString.Trim.Replace("-", "").Substring(5)
                Else
                    drnewAddress.ZipExt = ""
                End If
            Else
                drnewAddress.Zip = ""
                drnewAddress.ZipExt = ""
            End If
            drnewAddress.DateChanged = DateTime.Now
            drnewAddress.DateCreated = DateTime.Now
            drnewAddress.Descr = ""
            ' Start and end dates use the 1/1/1900 placeholder. ProfileDefault is False because
            ' the main address already sits on the profile row.
            drnewAddress.EndDate = CDate("1/1/1900")
            drnewAddress.ProfileDefault = False
            drnewAddress.ProfileID = intProfileID
            drnewAddress.StartDate = CDate("1/1/1900")
            mobj_DestTableProfileAddress.Rows.Add(drnewAddress)
            dtAddress.Dispose()
        End If

    End Sub
    ''' <summary>
    ''' Adds one custom-field value for a profile, with the value trimmed.
    ''' </summary>
    Private Sub AddProfileCustomFields(ByVal intProfileID As Integer, ByVal strFieldValue As String, ByVal intCustomFieldID As Integer)
        Try
            Dim drProfileCustomFields As dsProfileCustomFields.ProfileCustomFieldsRow = mobj_DestTable_ProfileCustomFields.NewProfileCustomFieldsRow
            drProfileCustomFields.ProfileID = intProfileID
            drProfileCustomFields.CustomFieldID = intCustomFieldID
            drProfileCustomFields.FieldValue = strFieldValue.Trim
            mobj_DestTable_ProfileCustomFields.Rows.Add(drProfileCustomFields)
            Dim RowsCount As Integer = mobj_DestTable_ProfileCustomFields.Rows.Count
        Catch exp As Exception
            Throw New Exception(exp.GetBaseException.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Ensures the "Member" and "All" codes and the given code exist in the affiliation table, then
    ''' links the profile to the code. The code check is case-insensitive, so "Board" and "BOARD"
    ''' share one affiliation row, named as first seen. Every call adds a new AffPro row, even when
    ''' a profile repeats a code.
    ''' </summary>
    Private Sub MapAffPro(ByVal intProfileid As Integer, ByVal strAffCode As String, ByVal intAffCodeTypeID As Integer)
        Try
            ' The two fixed codes of type 0 are added on the first call of the run and never
            ' again.
            If Not marl_Aff.Contains("Member") Then
                Dim drAff As dsAffiliation1.AffiliationRow = mobj_DestTable_Affiliation.NewAffiliationRow
                drAff.AffCode = "Member"
                drAff.Descr = "Member Profiles"
                drAff.AffCodeTypeID = 0
                mobj_DestTable_Affiliation.Rows.Add(drAff)
                marl_Aff.Add("Member")
            End If
            If Not marl_Aff.Contains("All") Then
                Dim drAff As dsAffiliation1.AffiliationRow = mobj_DestTable_Affiliation.NewAffiliationRow
                drAff.AffCode = "All"
                drAff.Descr = "All Profiles"
                drAff.AffCodeTypeID = 0
                mobj_DestTable_Affiliation.Rows.Add(drAff)
                marl_Aff.Add("All")
            End If
            If Not marl_Aff.Contains(strAffCode.ToUpper) Then
                Dim drAff As dsAffiliation1.AffiliationRow = mobj_DestTable_Affiliation.NewAffiliationRow
                drAff.AffCode = strAffCode
                drAff.Descr = strAffCode
                drAff.AffCodeTypeID = intAffCodeTypeID
                mobj_DestTable_Affiliation.Rows.Add(drAff)
                marl_Aff.Add(strAffCode.ToUpper)
            End If

            ' The link keeps the casing passed by the caller, which can differ from the casing
            ' stored on the affiliation row.
            Dim drAffPro As DsAffPro.AffProRow = mobj_DestTable_AffPro.NewAffProRow
            drAffPro.AffCode = strAffCode
            drAffPro.ProfileID = intProfileid
            mobj_DestTable_AffPro.Rows.Add(drAffPro)
        Catch exp As Exception
            Throw New Exception(exp.GetBaseException.ToString)

        End Try
    End Sub
    ''' <summary>
    ''' Converts e-mail and call activities into contact rows and writes them straight to the
    ''' gateway. The source id is used as ProfileId, which lines up with organization profiles.
    ''' </summary>
    Private Sub AddContact()
        Try
            Dim dtActivity As New DataTable
            Dim dstContact As New dsContact.ContactDataTable
            mobj_SourceDataAdapter.SelectCommand.CommandText = "select first_name, last_name, activity.* from activity left outer join name on activity.id = name.id where activity_type in ('e-mail', 'call')"
            mobj_SourceDataAdapter.Fill(dtActivity)
            For Each drActivity As DataRow In dtActivity.Rows
                Dim drContact As dsContact.ContactRow = dstContact.NewContactRow
                drContact.ProfileId = CInt(drActivity("id"))
                If mobj_ConversionGateway.IsValidDate(drActivity("transaction_date")) = True Then drContact.ContactDate = CDate(drActivity("transaction_date"))
                ' The reminder date copies the contact date. The contact date is set only when
                ' transaction_date is valid.
                drContact.ReminderDate = drContact.ContactDate
                drContact.ContactType = (drActivity("activity_type") & " " & drActivity("product_code")).ToString.Trim
                drContact.Descr = drActivity("note").ToString.Trim
                drContact.DateCreated = DateTime.Now
                drContact.DateChanged = DateTime.Now
                drContact.TalkedWith = (mobj_ConversionGateway.IFNull(drActivity("first_name"), "").ToString.Trim & " " & mobj_ConversionGateway.IFNull(drActivity("last_name"), "").ToString.Trim).ToString.Trim
                drContact.Contactee = ""
                drContact.Subject = drActivity("note_2").ToString.Trim
                dstContact.Rows.Add(drContact)
            Next
            mobj_ConversionGateway.PopulateContactTable(dstContact, True, False, Nothing)
            dtActivity.Dispose()
        Catch exp As Exception
            Throw New Exception(exp.GetBaseException.ToString)

        End Try
    End Sub
    ''' <summary>
    ''' Strips dashes, parentheses, dots and spaces, then formats 10 digits as "(555) 123-4567". For
    ''' example, "555-123-4567 x12" becomes "5551234567x12" and then "(555) 123-4567 x12". Values of
    ''' other lengths are returned stripped but otherwise unchanged.
    ''' </summary>
    Private Function FormatPhone(ByVal strPhone As Object) As String
        If strPhone.ToString.Trim.IndexOf("-") > 0 Then strPhone = strPhone.ToString.Trim.Replace("-", "")
        If strPhone.ToString.Trim.IndexOf("(") > -1 Then strPhone = strPhone.ToString.Trim.Replace("(", "")
        If strPhone.ToString.Trim.IndexOf(")") > -1 Then strPhone = strPhone.ToString.Trim.Replace(")", "")
        If strPhone.ToString.Trim.IndexOf(".") > -1 Then strPhone = strPhone.ToString.Trim.Replace(".", "")
        If strPhone.ToString.Trim.IndexOf(" ") > 0 Then strPhone = strPhone.ToString.Trim.Replace(" ", "")

        ' Anything after the tenth character is treated as an extension and appended after a
        ' space.
        If strPhone.ToString.Trim.Length > 10 Then strPhone = "(" & Left(CStr(strPhone), 3) & ") " & Mid(CStr(strPhone), 4, 3) & "-" & Mid(CStr(strPhone), 7, 4) & " " & Mid(CStr(strPhone), 11)
        If strPhone.ToString.Trim.Length = 10 Then strPhone = "(" & Left(CStr(strPhone), 3) & ") " & Mid(CStr(strPhone), 4, 3) & "-" & Mid(CStr(strPhone), 7, 4)
        Return CStr(strPhone)
    End Function
    ''' <summary>
    ''' Appends one dated activity, such as "Join" with type 1 or "Drop" with type 3, for a profile.
    ''' </summary>
    Private Sub AddMemberActivity(ByVal intProfileid As Integer, ByVal intActivityTypeID As Integer, ByVal strActivityType As String, ByVal dteActivityDate As Date, ByVal strDescr As String)
        Dim drMemberActivity As dsMemberActivity.MemberActivityRow = mobj_DestTable_MemberActivity.NewMemberActivityRow
        drMemberActivity.ProfileID = intProfileid
        drMemberActivity.ActivityTypeID = intActivityTypeID
        drMemberActivity.ActivityType = strActivityType
        drMemberActivity.ActivityDate = dteActivityDate
        drMemberActivity.Descr = strDescr
        drMemberActivity.DateChanged = DateTime.Now
        drMemberActivity.DateCreated = DateTime.Now
        mobj_DestTable_MemberActivity.Rows.Add(drMemberActivity)
    End Sub
    ''' <summary>
    ''' Builds listing rows from two category views appended into one table, then writes them at
    ''' once. ProfileID is the source id, which matches ProfileId only for organizations, since
    ''' individuals are renumbered.
    ''' </summary>
    Public Sub AddListing()
        Try
            Dim dtListing As New DataTable
            Dim dstListing As New dsListing.ListingDataTable

            ' Each view adds the first directory description found for the id as strdescr, or an
            ' empty string when there is none.
            mobj_SourceDataAdapter.SelectCommand.CommandText = "select *, isnull((select top 1 dir_desc from name_demo where name_demo.id = vw_agency_cat.id),'') as strdescr from vw_agency_cat order by id"
            mobj_SourceDataAdapter.Fill(dtListing)
            mobj_SourceDataAdapter.SelectCommand.CommandText = "select *, isnull((select top 1 dir_desc from name_demo where name_demo.id = vw_assoc_cat.id),'') as strdescr from vw_assoc_cat order by id"
            mobj_SourceDataAdapter.Fill(dtListing)
            Dim intMainID As Integer = 0
            For Each drList As DataRow In dtListing.Rows

                Dim drListing As dsListing.ListingRow = dstListing.NewListingRow
                drListing.ProfileID = CInt(drList("id"))
                drListing.CategoryID = GetCategoryID(drList("code").ToString.Trim)
                drListing.Descr = drList("strdescr").ToString.Trim
                drListing.WebListing = True

                ' A listing is primary when its id differs from the previous row's id. For
                ' example, ids 10, 10, 12 give True, False, True. Each view is sorted on its own,
                ' so an id present in both views can have a primary row in each.
                If drListing.ProfileID <> intMainID Then
                    drListing.PrimaryListing = True
                Else
                    drListing.PrimaryListing = False
                End If
                intMainID = drListing.ProfileID
                drListing.PrintListing = True
                drListing.ListingPrefix = "ZZ"
                drListing.DateCreated = DateTime.Now
                drListing.DateChanged = DateTime.Now
                dstListing.Rows.Add(drListing)
            Next
            mobj_ConversionGateway.PopulateListingTable(dstListing, True, False, Nothing)
            dtListing.Dispose()

        Catch exp As Exception
            Throw New Exception(exp.GetBaseException.ToString)

        End Try
    End Sub
    ''' <summary>
    ''' Adds a Parent/Subsidiary relation pair (types 3 and 4) for each source row whose co_id is
    ''' numeric. The rows go into mobj_DestTable_ProfileRelations, the table RunConversion passes to
    ''' PopulateProfileRelations.
    ''' </summary>
    Public Sub MapParentSubsidiaryRelation()
        Try
            Dim dtRelate As New DataTable
            Dim iIndex As Integer
            mobj_SourceDataAdapter.SelectCommand.CommandText = "select co_id, id from name order by name.co_id, name.company"
            mobj_SourceDataAdapter.Fill(dtRelate)
            Dim iRows As Integer = dtRelate.Rows.Count
            For Each dr As DataRow In dtRelate.Rows
                ' Blank or non-numeric co_id values are skipped. Both ids are taken as ProfileIds
                ' unchanged.
                If IsNumeric(dr("co_id")) Then
                    Dim drProfileRelations As dsProfileRelations.ProfileRelationsRow = mobj_DestTable_ProfileRelations.NewProfileRelationsRow
                    Dim drInverseProfileRelations As dsProfileRelations.ProfileRelationsRow = mobj_DestTable_ProfileRelations.NewProfileRelationsRow

                    drProfileRelations.ProfileID = CInt(dr("co_id"))
                    drProfileRelations.RelProfileID = CInt(dr("id"))
                    drProfileRelations.RelationTypeID = 3
                    drProfileRelations.RelationType = "Parent"
                    drProfileRelations.InvRelationType = "Subsidiary"
                    drProfileRelations.InvRelationTypeID = 4
                    drProfileRelations.DateChanged = DateTime.Now
                    drProfileRelations.DateCreated = DateTime.Now
                    drProfileRelations.MainContact = False
                    drProfileRelations.ReceivesCommunication = False
                    mobj_DestTable_ProfileRelations.Rows.Add(drProfileRelations)

                    drInverseProfileRelations.ProfileID = drProfileRelations.RelProfileID
                    drInverseProfileRelations.RelProfileID = drProfileRelations.ProfileID
                    drInverseProfileRelations.RelationTypeID = drProfileRelations.InvRelationTypeID
                    drInverseProfileRelations.RelationType = drProfileRelations.InvRelationType
                    drInverseProfileRelations.InvRelationTypeID = drProfileRelations.RelationTypeID
                    drInverseProfileRelations.InvRelationType = drProfileRelations.RelationType
                    drInverseProfileRelations.MainContact = False
                    drInverseProfileRelations.ReceivesCommunication = False
                    drInverseProfileRelations.DateChanged = DateTime.Now
                    drInverseProfileRelations.DateCreated = DateTime.Now
                    mobj_DestTable_ProfileRelations.Rows.Add(drInverseProfileRelations)
                End If
            Next

            dtRelate.Dispose()

        Catch exp As Exception
            Throw New Exception(exp.GetBaseException.ToString)

        End Try
    End Sub
    ''' <summary>
    ''' Reads all demographic rows for one source id only to pick up a cell phone for
    ''' MapProfileDataRow.
    ''' </summary>
    Private Sub Add_Name_Demo_IND(ByVal strSourceID As String, ByVal intProfileID As Integer)
        Dim dtTable As New DataTable
        mobj_SourceDataAdapter.SelectCommand.Parameters.Clear()
        mobj_SourceDataAdapter.SelectCommand.Parameters.AddWithValue("@id", strSourceID)
        mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from name_demo where id = @id"
        mobj_SourceDataAdapter.Fill(dtTable)
        ' Cleared first, so a person with no demographic rows ends up with an empty cell phone.
        mstr_CellPhone = ""

        For Each dr As DataRow In dtTable.Rows
            ' When several rows carry a number, the last non-empty one wins.
            If mobj_ConversionGateway.IFNull(dr("cell_phone"), "").ToString.Trim <> "" Then mstr_CellPhone = dr("cell_phone").ToString.Trim

        Next
        dtTable.Dispose()
    End Sub
    ''' <summary>
    ''' Builds the event list and its price rows from every meeting with a non-empty code, numbering
    ''' events from 1 in the order read. It records each meeting code's EventId in mhst_Event for
    ''' AddEventHistory.
    ''' </summary>
    Private Sub AddEventList()
        Dim dtEvent As New DataTable
        Dim dst_EventList As New dsEventList.EventListDataTable
        Dim intEventID As Integer = 1
        mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from meet_master where meeting <> ''"
        mobj_SourceDataAdapter.Fill(dtEvent)
        For Each drEvent As DataRow In dtEvent.Rows
            Dim drEventList As dsEventList.EventListRow = CType(dst_EventList.NewRow, dsEventList.EventListRow)
            drEventList.EventId = intEventID
            drEventList.Version = 2
            drEventList.EventName = mobj_ConversionGateway.IFNull(drEvent("title"), "").ToString.Trim
            drEventList.EventType = mobj_ConversionGateway.IFNull(drEvent("meeting_type"), "").ToString.Trim.ToUpper

            ' The event date is the begin date when it is valid, else the end date, else the
            ' current time.
            If mobj_ConversionGateway.IsValidDate(mobj_ConversionGateway.IFNull(drEvent.Item("begin_date"), "")) Then
                drEventList.EventDate = CDate(drEvent.Item("begin_date").ToString.Trim)
            ElseIf mobj_ConversionGateway.IsValidDate(mobj_ConversionGateway.IFNull(drEvent.Item("end_date"), "")) Then
                drEventList.EventDate = CDate(drEvent.Item("end_date").ToString.Trim)
            Else
                drEventList.EventDate = Date.Now
            End If
            ' An end date that is invalid, or not later than 1/1/1900, falls back to the event
            ' date.
            If mobj_ConversionGateway.IsValidDate(drEvent.Item("end_date")) = True Then
                If drEvent.Item("end_date") > CDate("1/1/1900") Then
                    drEventList.EventEndDate = CDate(drEvent.Item("end_date").ToString.Trim)
                Else
                    drEventList.EventEndDate = drEventList.EventDate
                End If
            Else
                drEventList.EventEndDate = drEventList.EventDate
            End If
            drEventList.EventTime = ""
            drEventList.EndTime = ""
            drEventList.Descr = mobj_ConversionGateway.IFNull(drEvent("description"), "").ToString.Trim
            drEventList.Location = mobj_ConversionGateway.IFNull(drEvent("directions"), "").ToString.Trim
            drEventList.Address1 = mobj_ConversionGateway.IFNull(drEvent("address_1"), "").ToString.Trim
            drEventList.Address2 = mobj_ConversionGateway.IFNull(drEvent("address_2"), "").ToString.Trim
            drEventList.City = mobj_ConversionGateway.IFNull(drEvent("city"), "").ToString.Trim
            drEventList.State = mobj_ConversionGateway.IFNull(drEvent("state_province"), "").ToString.Trim
            If Len(mobj_ConversionGateway.IFNull(drEvent("zip"), "").ToString.Trim) >= 5 Then
                drEventList.Zip = mobj_ConversionGateway.IFNull(drEvent("zip"), "").ToString.Trim.Substring(0, 5)
                If Len(mobj_ConversionGateway.IFNull(drEvent("zip"), "").ToString.Trim) > 6 Then
                    drEventList.ZipExt = mobj_ConversionGateway.IFNull(drEvent("zip"), "").ToString.Trim.Replace("-", "").Substring(5)
                Else
                    drEventList.ZipExt = ""
                End If
            Else
                drEventList.Zip = ""
                drEventList.ZipExt = ""
            End If

            drEventList.Zip = mobj_ConversionGateway.IFNull(drEvent("zip"), "").ToString.Trim
            ' CInt on max_registrants requires that column to hold a number for every meeting.
            drEventList.MaxAttendees = CInt(drEvent("max_registrants"))
            drEventList.OrgEvent = True
            ' Events dated before now are closed, and registration is disabled with them.
            drEventList.Closed = IIf(drEventList.EventDate < Date.Now, True, False)
            drEventList.DisableRegistration = drEventList.Closed
            drEventList.DateCreated = DateTime.Now
            drEventList.DateChanged = DateTime.Now

            ' Prices are built before the event row is added and use the EventId already assigned.
            ' The price keys use the same upper-cased code as mhst_Event.
            AddEventPrice(drEvent("meeting").ToString.Trim.ToUpper, drEventList.EventId)
            dst_EventList.Rows.Add(drEventList)
            ' Hashtable.Add throws when two meetings share a code after trimming and upper-casing.
            mhst_Event.Add(drEvent("meeting").ToString.Trim.ToUpper, drEventList.EventId)

            intEventID += 1
        Next

        ' Each table is written only when it has rows.
        If dst_EventList.Rows.Count > 0 Then mobj_ConversionGateway.PopulateEventListTable(dst_EventList, True, True, Nothing)
        If mobj_DestTable_EventPrice.Rows.Count > 0 Then mobj_ConversionGateway.PopulateEventPriceTable(mobj_DestTable_EventPrice, True, True, Nothing)
        dtEvent.Dispose()
    End Sub
    ''' <summary>
    ''' Adds one zero-priced, public price row for each distinct registrant class and description of
    ''' a meeting. Each row is recorded under the meeting code plus the upper-cased class.
    ''' </summary>
    Private Sub AddEventPrice(ByVal strMeeting As String, ByVal intEventID As Integer)
        Dim dtorder_meet As New DataTable
        mobj_SourceDataAdapter.SelectCommand.Parameters.Clear()
        mobj_SourceDataAdapter.SelectCommand.Parameters.AddWithValue("@meeting", strMeeting)
        ' The distinct applies to class and description together, so one class with two
        ' descriptions yields two rows under the same key, and the Add below throws.
        mobj_SourceDataAdapter.SelectCommand.CommandText = "select distinct order_meet.registrant_class, description from order_meet inner join meet_reg_class on order_meet.registrant_class = meet_reg_class.registrant_class where meeting = @meeting"
        mobj_SourceDataAdapter.Fill(dtorder_meet)
        For Each dr As DataRow In dtorder_meet.Rows
            Dim drEventPrice As dsEventPrice.EventPriceRow = CType(mobj_DestTable_EventPrice.NewRow, dsEventPrice.EventPriceRow)
            drEventPrice.EventID = intEventID
            drEventPrice.EventPriceID = mint_EventPriceID
            drEventPrice.ItemNum = 3
            drEventPrice.Descr = mobj_ConversionGateway.IFNull(dr("description"), "").ToString.Trim
            drEventPrice.Teasermessage = ""
            drEventPrice.UnitPrice = 0
            drEventPrice.IsPublic = True
            ' A price is flagged as sponsorship when its description contains "SPONSOR" in any
            ' letter case.
            drEventPrice.IsSponsorShip = IIf(drEventPrice.Descr.ToUpper.ToUpper.Contains("SPONSOR"), True, False)
            drEventPrice.AttendeesForItem = 1
            drEventPrice.MaxItemsAvail = 0
            drEventPrice.DateChanged = DateTime.Now
            drEventPrice.DateCreated = DateTime.Now
            mobj_DestTable_EventPrice.Rows.Add(drEventPrice)
            mhst_EventPrice.Add(strMeeting & dr("registrant_class").ToString.Trim.ToUpper, drEventPrice.EventPriceID)
            mint_EventPriceID += 1
        Next
        dtorder_meet.Dispose()

    End Sub
    ''' <summary>
    ''' Turns one person's meeting orders into sign-up and attendee rows. The sign-up belongs to the
    ''' organization when there is one, otherwise to the individual. The attendee is always the
    ''' individual currently being mapped.
    ''' </summary>
    Private Sub AddEventHistory(ByVal strSourceID As String, ByVal intOrgID As Integer)
        Dim dtOrderMeet As New DataTable
        mobj_SourceDataAdapter.SelectCommand.Parameters.Clear()
        mobj_SourceDataAdapter.SelectCommand.Parameters.AddWithValue("@bt_id", strSourceID)
        mobj_SourceDataAdapter.SelectCommand.CommandText = "select orders.order_number, meeting, first_name, last_name, registrant_class, total_charges, company, address_1, address_2, city, state_province, zip from orders inner join order_meet on orders.order_number = order_meet.order_number where bt_id = @bt_id"
        mobj_SourceDataAdapter.Fill(dtOrderMeet)
        For Each dr As DataRow In dtOrderMeet.Rows
            ' Each order number is converted at most once per run. The order number itself becomes
            ' EventSignUpID.
            If Not marl_EventSignUpID.Contains(dr("order_number").ToString.Trim()) Then
                Dim drEventSignUp As dsEventSignUps.EventSignUpsRow = mobj_DestTable_EventSignUps.NewEventSignUpsRow

                drEventSignUp.EventSignUpID = CInt(dr.Item("order_number"))
                ' A meeting missing from mhst_Event yields Nothing, which CInt turns into EventID
                ' 0. The EventPriceID lookup below behaves the same way.
                drEventSignUp.EventID = CInt(mhst_Event.Item(dr("meeting").ToString.Trim.ToUpper))
                ' intOrgID is 0 for unrelated individuals, so their own ProfileId, held in
                ' mint_INDNumber, owns the sign-up.
                drEventSignUp.ProfileID = IIf(intOrgID > 0, intOrgID, mint_INDNumber)
                drEventSignUp.OrgProfileID = intOrgID
                drEventSignUp.Attendees = 1
                drEventSignUp.FName = Left(dr.Item("first_name").ToString.Trim, mobj_DestTable_EventSignUps.FNameColumn.MaxLength)
                drEventSignUp.LName = Left(dr.Item("last_name").ToString.Trim, mobj_DestTable_EventSignUps.LNameColumn.MaxLength)
                drEventSignUp.OrgName = mobj_ConversionGateway.IFNull(dr.Item("company"), "").ToString.Trim
                drEventSignUp.Address1 = mobj_ConversionGateway.IFNull(dr.Item("address_1"), "").ToString.Trim
                drEventSignUp.Address2 = mobj_ConversionGateway.IFNull(dr.Item("address_2"), "").ToString.Trim
                drEventSignUp.City = mobj_ConversionGateway.IFNull(dr.Item("city"), "").ToString.Trim
                drEventSignUp.State = mobj_ConversionGateway.IFNull(dr.Item("state_province"), "").ToString.Trim
                If Len(mobj_ConversionGateway.IFNull(dr.Item("zip"), "").ToString.Trim) >= 5 Then
                    drEventSignUp.Zip = mobj_ConversionGateway.IFNull(dr.Item("zip"), "").ToString.Trim.Substring(0, 5)
                    If Len(mobj_ConversionGateway.IFNull(dr.Item("zip"), "").ToString.Trim) > 6 Then
                        drEventSignUp.ZipExt = mobj_ConversionGateway.IFNull(dr.Item("zip"), "").ToString.Trim.Replace("-", "").Substring(5)
                    Else
                        drEventSignUp.ZipExt = ""
                    End If
                Else
                    drEventSignUp.Zip = ""
                    drEventSignUp.ZipExt = ""
                End If
                drEventSignUp.EventPriceID = CInt(mhst_EventPrice.Item(dr("meeting").ToString.Trim.ToUpper & dr("registrant_class").ToString.Trim.ToUpper))
                drEventSignUp.Quantity = 1
                drEventSignUp.Amount = CDbl(dr.Item("total_charges"))
                drEventSignUp.Comments = ""
                drEventSignUp.DateCreated = DateTime.Now
                drEventSignUp.DateChanged = DateTime.Now
                marl_EventSignUpID.Add(drEventSignUp.EventSignUpID.ToString.Trim)
                mobj_DestTable_EventSignUps.Rows.Add(drEventSignUp)

                Dim drEventAttendees As dsEventAttendees.EventAttendeesRow = mobj_DestTable_EventAttendees.NewEventAttendeesRow
                drEventAttendees.EventSignUpID = drEventSignUp.EventSignUpID
                ' Still the current individual's number, because MapProfileDataRow advances it
                ' only after this call returns.
                drEventAttendees.ProfileID = mint_INDNumber
                drEventAttendees.EventID = drEventSignUp.EventID
                drEventAttendees.Attended = True
                drEventAttendees.FName = Left(drEventSignUp.FName, mobj_DestTable_EventAttendees.FNameColumn.MaxLength)
                drEventAttendees.LName = Left(drEventSignUp.LName, mobj_DestTable_EventAttendees.LNameColumn.MaxLength)
                drEventAttendees.OrgName = drEventSignUp.OrgName
                drEventAttendees.Address1 = drEventSignUp.Address1
                drEventAttendees.Address2 = drEventSignUp.Address2
                drEventAttendees.City = drEventSignUp.City
                drEventAttendees.State = drEventSignUp.State
                drEventAttendees.Zip = drEventSignUp.Zip

                drEventAttendees.ZipExt = drEventSignUp.ZipExt
                mobj_DestTable_EventAttendees.Rows.Add(drEventAttendees)
            End If
        Next

        dtOrderMeet.Dispose()

    End Sub
    ''' <summary>
    ''' Loads products other than chapters and committees as revenue items and writes them at once.
    ''' The product code serves as both ItemName and GLAccountNum, and that is the key
    ''' GetRevenueItemNum and GetRevenueItemDesc search on.
    ''' </summary>
    Private Sub AddRevenueItem()
        Dim dtProduct As New DataTable
        mobj_SourceDataAdapter.SelectCommand.CommandText = "select product_code, prod_type, category, title, income_account, org_code from product where product_code <> '' and prod_type <> 'CHAPT' and prod_type <> 'COMMITTEE'"
        mobj_SourceDataAdapter.Fill(dtProduct)

        ' The counter advances for every source row, including skipped ones, so ItemNum always
        ' reflects the row's position in the query result.
        Dim iCount As Integer = 1
        For Each dr As DataRow In dtProduct.Rows
            If dr("product_code").ToString.Trim <> "" Then
                Dim drRevItem As DsRevenueItems.RevenueItemsRow = mobj_DestTable_RevenueItems.NewRevenueItemsRow
                drRevItem.ItemNum = iCount
                drRevItem.ItemName = dr("product_code").ToString.Trim
                drRevItem.Descr = dr("title").ToString.Trim
                drRevItem.CreditAccount = dr("income_account").ToString.Trim
                drRevItem.GLAccountNum = dr("product_code").ToString.Trim
                ' Only the "DUES" product type is marked as dues and as deferred revenue.
                If dr("prod_type").ToString.Trim = "DUES" Then
                    drRevItem.DuesType = True
                    drRevItem.DeferredRevenue = True
                Else
                    drRevItem.DuesType = False
                    drRevItem.DeferredRevenue = False
                End If
                drRevItem.DateCreated = DateTime.Now
                drRevItem.DateChanged = DateTime.Now
                mobj_DestTable_RevenueItems.Rows.Add(drRevItem)
            End If
            iCount += 1
        Next
        mobj_ConversionGateway.PopulateRevenueItemsTable(mobj_DestTable_RevenueItems, True, True, Nothing)
        dtProduct.Dispose()
    End Sub
    ''' <summary>
    ''' Scans the revenue items in order and returns the ItemNum of the first one whose GLAccountNum
    ''' equals the trimmed code. It returns 0 when nothing matches.
    ''' </summary>
    Private Function GetRevenueItemNum(ByVal strProdCode As String) As Integer
        Dim iCount As Integer
        Dim iItemNum As Integer = 0
        For iCount = 0 To mobj_DestTable_RevenueItems.Rows.Count - 1
            If mobj_DestTable_RevenueItems.Rows(iCount)("glaccountnum").ToString.Trim = strProdCode.Trim Then
                iItemNum = CInt(mobj_DestTable_RevenueItems.Rows(iCount)("itemnum"))
                Exit For
            End If
        Next
        Return iItemNum
    End Function
    ''' <summary>
    ''' Same scan as GetRevenueItemNum, but it returns the description, or an empty string when
    ''' nothing matches.
    ''' </summary>
    Private Function GetRevenueItemDesc(ByVal strProdCode As String) As String
        Dim iCount As Integer
        Dim strItemDesc As String = ""
        For iCount = 0 To mobj_DestTable_RevenueItems.Rows.Count - 1
            If mobj_DestTable_RevenueItems.Rows(iCount)("glaccountnum").ToString.Trim = strProdCode.Trim Then
                strItemDesc = CStr(mobj_DestTable_RevenueItems.Rows(iCount)("descr"))
                Exit For
            End If
        Next
        Return strItemDesc
    End Function
    ''' <summary>
    ''' Builds categories from the distinct code and description pairs of both views, numbered from
    ''' 1 in fill order, with the source code kept in OtherCode1.
    ''' </summary>
    Private Sub AddListingCategory()
        Try
            Dim dtList As New DataTable
            Dim drCode As DataRow
            mobj_SourceDataAdapter.SelectCommand.CommandText = "select distinct code, description from vw_agency_cat"
            mobj_SourceDataAdapter.Fill(dtList)
            mobj_SourceDataAdapter.SelectCommand.CommandText = "select distinct code, description from vw_assoc_cat"
            ' Fill appends, so a pair found in both views becomes two categories. GetCategoryID
            ' then returns the lower ID of the two.
            mobj_SourceDataAdapter.Fill(dtList)
            Dim iCtr As Integer = 1

            For Each drCode In dtList.Rows
                Dim drNew As dsListingCategory.ListingCategoryRow = mobj_DestTable_ListingCategory.NewListingCategoryRow
                drNew.CategoryID = iCtr
                drNew.Category = drCode("description").ToString.Trim
                drNew.Descr = drNew.Category
                drNew.DateChanged = Date.Now
                drNew.DateCreated = Date.Now
                drNew.ChangedBy = "wc conversion"
                drNew.OtherCode1 = drCode("code").ToString.Trim
                mobj_DestTable_ListingCategory.Rows.Add(drNew)
                iCtr += 1
            Next
            mobj_ConversionGateway.PopulateListingCategoryTable(mobj_DestTable_ListingCategory, True, True, True, Nothing)

            dtList.Dispose()
        Catch exp As Exception
            Throw New Exception(exp.GetBaseException.ToString)

        End Try
    End Sub
    ''' <summary>
    ''' Linear search on OtherCode1. It returns the first matching CategoryID, or 0 for an unknown
    ''' code.
    ''' </summary>
    Private Function GetCategoryID(ByVal ID As String) As Integer
        Dim iCtr As Integer
        Dim iCategoryID As Integer = 0
        For iCtr = 0 To mobj_DestTable_ListingCategory.Rows.Count - 1
            If mobj_DestTable_ListingCategory.Rows(iCtr)("othercode1").ToString.Trim = ID.Trim Then
                iCategoryID = CInt(mobj_DestTable_ListingCategory.Rows(iCtr)("categoryid"))
                Exit For
            End If
        Next

        Return iCategoryID

    End Function
    ''' <summary>
    ''' Returns the highest source id, on its own adapter and connection, opening and closing that
    ''' connection itself. An empty name table makes the query return NULL, and CInt then throws.
    ''' </summary>
    Public Overridable Function GetMaxId() As Integer

        Dim ada As System.Data.SqlClient.SqlDataAdapter = GetSourceDataAdapter()
        If ada.SelectCommand.Connection.State <> ConnectionState.Open Then ada.SelectCommand.Connection.Open()

        ada.SelectCommand.CommandText = "select max(cast ([id] as integer)) from name"
        Dim intMaxNum As Integer = CInt(ada.SelectCommand.ExecuteScalar())

        If ada.SelectCommand.Connection.State <> ConnectionState.Closed Then ada.SelectCommand.Connection.Close()
        ada.Dispose()
        Return intMaxNum

    End Function
    ''' <summary>
    ''' Builds a new adapter with its own connection on the current SourceConnectionString and the
    ''' same 360-second timeout as the shared adapter. GetMaxId depends on this and can be
    ''' redirected by overriding it.
    ''' </summary>
    Public Overridable Function GetSourceDataAdapter() As System.Data.SqlClient.SqlDataAdapter
        Dim ada As New System.Data.SqlClient.SqlDataAdapter()
        ada.SelectCommand = New SqlClient.SqlCommand
        ada.SelectCommand.Connection = New SqlClient.SqlConnection(SourceConnectionString)
        ada.SelectCommand.CommandTimeout = 360
        Return ada
    End Function

End Class
