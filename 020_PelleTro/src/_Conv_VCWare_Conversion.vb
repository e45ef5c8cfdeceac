''' <summary>
''' Converts a legacy membership database, read through OleDb from tables such as cwmems, cwreps,
''' cwar and cwod, into typed destination DataTables that a Belbenix_Conversion gateway writes to
''' SQL Server. Callers first call SetStatusMessage and set both connection strings, then call
''' InitializeConversion, then RunConversion, which drives every other step. RunConversion first
''' writes lookup data (users, listing categories, revenue items, billing). It then walks each
''' qualifying company and its reps, mapping them through MapProfileDataRow, which adds rows to
''' shared class-level tables for addresses, notes, relations, affiliations, activities, custom
''' fields and invoices. Those tables fill up over the whole run and are written in one batch near
''' the end, followed by listings and a cleanup delete. Private counters and hashtables carry state
''' between these methods, and one shared data adapter serves every source query.
''' </summary>
Public Class _Conv_VCWare_Conversion

    '===================================================================================================================
    '   CLASS:  _Conv_VCWare_Conversion
    '-------------------------------------------------------------------------------------------------------------------
    ' EVENTS: 
    '   None
    '===================================================================================================================

    '--- Data Variables ------------------------------------------------------------------------------------------------
    Private mint_INDProfileAutoNumber As Int32 = 0
    ''' <summary>
    ''' Status codes left out by the main cwmems query in RunConversion. The value is pasted between
    ''' the quotes of a NOT IN list, so two or more codes must include their own separators. For
    ''' example, the text D','N produces not in ('D','N').
    ''' </summary>
    Private mstr_StatusCodesNotToConvert As String = ""
    ''' <summary>
    ''' Status codes treated as members. A profile with one of them gets Member = True, its listings
    ''' are Active, and its billing row is not Inactive. Lookups compare against the trimmed status
    ''' text.
    ''' </summary>
    Private marl_Member As New ArrayList(New Object() {"A", "C", "L"})
    ''' <summary>
    ''' Status codes that mark a profile as a prospect in RunConversion.
    ''' </summary>
    Private marl_Prospect As New ArrayList(New Object() {"P"})

    '--- Conversion Object ---------------------------------------------------------------------------------------------
    Private mobj_ConversionGateway As Belbenix_Conversion

    '--- Connection Object ---------------------------------------------------------------------------------------------
    Private mstr_SourceConnectionString As String = ""
    ''' <summary>
    ''' Read by InitializeConversion to build the gateway, and read again by
    ''' DeleteListingWithoutProfile, which opens its own SqlConnection with it.
    ''' </summary>
    Private mstr_DestinationConnectionString As String = ""

    '--- OleDb Data Objects --------------------------------------------------------------------------------------------
    Private mobj_SourceConnectionObject As System.Data.OleDb.OleDbConnection
    ''' <summary>
    ''' One adapter serves every source query. Each method sets SelectCommand.CommandText just
    ''' before its own Fill, so when a nested call such as AddTransactions or AffPro_Groups
    ''' overwrites the text, a table that was already filled is not affected.
    ''' </summary>
    Private mobj_SourceDataAdapter As System.Data.OleDb.OleDbDataAdapter

    '--- SQL Server Data Tables ----------------------------------------------------------------------------------------
    Private mobj_DestTable_Profile As New dsProfile.ProfileDataTable
    ''' <summary>
    ''' Filled once with the selected cwmems rows and disposed after the company loop.
    ''' </summary>
    Private mobj_SourceTable_Profile As New DataTable

    ''' <summary>
    ''' Address rows added by MapAddress and MapAddress_FromRep for both organizations and
    ''' individuals.
    ''' </summary>
    Private mobj_DestTable_ProfileAddress As New dsProfileAddress.ProfileAddressDataTable

    ''' <summary>
    ''' Notes rows for organizations (notes plus memos) and for individuals (rnotes).
    ''' </summary>
    Private mobj_DestTable_ProfileNotes As New dsProfileNotes.ProfileNotesDataTable
    ''' <summary>
    ''' Employer/Employee relation rows, two per individual: one from each side.
    ''' </summary>
    Private mobj_DestTable_ProfileRelations As New dsProfileRelations.ProfileRelationsDataTable

    ''' <summary>
    ''' Member rows, one per organization whose Member flag was set before mapping.
    ''' </summary>
    Private mobj_DestTable_Member As New dsMember.MemberDataTable

    ''' <summary>
    ''' Maps a trimmed gs_code to the ItemNum that AddRevenueItem assigned. AddTransactions reads it
    ''' for line items, so it must be filled first.
    ''' </summary>
    Private mhst_RevItemNum As New Hashtable
    ''' <summary>
    ''' Maps the same trimmed gs_code keys to the item description used on line items.
    ''' </summary>
    Private mhst_RevItemDescr As New Hashtable

    ''' <summary>
    ''' Links from a profile to an affiliation code, created by MapAffPro on every call.
    ''' </summary>
    Private mobj_DestTable_AffPro As New DsAffPro.AffProDataTable
    ''' <summary>
    ''' Distinct affiliation codes; each is added once, guarded by the marl_Aff check.
    ''' </summary>
    Private mobj_DestTable_Affiliation As New dsAffiliation1.AffiliationDataTable
    ''' <summary>
    ''' Codes already placed in the affiliation table. Codes passed to MapAffPro are stored
    ''' upper-cased, so repeats that differ only in case add no second row, and the first spelling
    ''' seen is the one written.
    ''' </summary>
    Private marl_Aff As New ArrayList

    ''' <summary>
    ''' Join, Drop and Date Established activities queued by AddMemberActivity.
    ''' </summary>
    Private mobj_DestTable_MemberActivity As New dsMemberActivity.MemberActivityDataTable

    ''' <summary>
    ''' Sponsor and salesperson values queued by AddProfileCustomFields.
    ''' </summary>
    Private mobj_DestTable_ProfileCustomFields As New dsProfileCustomFields.ProfileCustomFieldsDataTable

    '--- Status Message Object -----------------------------------------------------------------------------------------
    Private mobj_Message As StatusMessage

    '--- Private Class Variables: --------------------------------------------------------------------------------------
    Private mint_MainContactID As Int32 = 0
    ''' <summary>
    ''' Set for each company in RunConversion from bill_repid. When True, MapProfileDataRow skips
    ''' mapping the organization's own BillAdd fields.
    ''' </summary>
    Private mbol_RepBillingAddress As Boolean = False

    ''' <summary>
    ''' Invoice, line item, payment, payment header and adjustment rows are built by AddTransactions
    ''' for each organization and written together at the end of RunConversion.
    ''' </summary>
    Private mobj_DestTable_Invoice As New dsInvoice.InvoiceDataTable
    Private mobj_DestTable_InvoiceLineItem As New dsInvoiceLineItem.InvoiceLineItemDataTable
    Private mobj_DestTable_InvoicePayments As New dsInvoicePayments.InvoicePaymentsDataTable
    Private mobj_DestTable_PaymentHeader As New dsPaymentHeader.PaymentHeaderDataTable
    Private mobj_DestTable_Adjustments As New dsAdjustments.AdjustmentsDataTable

    ''' <summary>
    ''' Next IDs handed out for line items, payments and adjustments. They start at 1 and are never
    ''' reset, so the IDs run across all invoices of the run and stay unique within it.
    ''' </summary>
    Private mint_LineItemID As Int32 = 1
    Private mint_PaymentID As Int32 = 1
    Private mint_AdjustmentID As Int32 = 1

    '===================================================================================================================
    '   SUB:  SetStatusMessage
    '-------------------------------------------------------------------------------------------------------------------
    ' PROLOGUE:  
    '   Set the pointer to the message object so we can add messages to the status screen.
    '-------------------------------------------------------------------------------------------------------------------
    ' EVENTS:
    '   Public Sub SetStatusMessage(ByVal StatusMessage As StatusMessage)
    ' PARAMETERS:
    '   Status Message
    '-------------------------------------------------------------------------------------------------------------------
    ' CALLED BY:
    '   See EVENTS
    '===================================================================================================================
    Public Sub SetStatusMessage(ByVal StatusMessage As StatusMessage)
        ' Must be called before RunConversion, because RunConversion and MapProfileDataRow write
        ' progress messages through this object without checking it.
        mobj_Message = StatusMessage
    End Sub

#Region "Parameter Properties"

    '===================================================================================================================
    '   PROPERTY:  SourceConnectionString
    '-------------------------------------------------------------------------------------------------------------------
    ' PROLOGUE:  
    '   Set/Return value for the Source Connection String
    '-------------------------------------------------------------------------------------------------------------------
    ' EVENTS:
    '   Public Property SourceConnectionString() As String
    ' PARAMETERS:  N/A
    '-------------------------------------------------------------------------------------------------------------------
    Public Property SourceConnectionString() As String
        Get
            Return mstr_SourceConnectionString
        End Get
        Set(ByVal value As String)
            ' Must be set before InitializeConversion, which builds the OleDb connection from the
            ' value held at that moment; later changes do not reach the existing connection.
            mstr_SourceConnectionString = value
        End Set
    End Property

    '===================================================================================================================
    '   PROPERTY:  DestinationConnectionString
    '-------------------------------------------------------------------------------------------------------------------
    ' PROLOGUE:  
    '   Set/Return value for the Destination Connection String
    '-------------------------------------------------------------------------------------------------------------------
    ' EVENTS:
    '   Public Property DestinationConnectionString() As String
    ' PARAMETERS:  N/A
    '-------------------------------------------------------------------------------------------------------------------
    Public Property DestinationConnectionString() As String
        Get
            Return mstr_DestinationConnectionString
        End Get
        Set(ByVal value As String)
            ' InitializeConversion reads this value for the gateway, while
            ' DeleteListingWithoutProfile reads whatever value is current when it runs.
            mstr_DestinationConnectionString = value
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Builds the source OleDb connection, the adapter and the destination gateway; RunConversion
    ''' depends on all three, so this must run first. The connection is not opened here, because
    ''' DataAdapter.Fill opens a closed connection for each query and closes it again afterwards.
    ''' </summary>
    Public Sub InitializeConversion()

        'This sub connects to the Source DBF files and the destination SQL Server data that will get populated

        '----------------------------
        ' Connecting to source data
        '----------------------------

        Try
            ' Open the Connection to the Source Database
            '---------------------------------------------
            mobj_SourceConnectionObject = New System.Data.OleDb.OleDbConnection(Me.mstr_SourceConnectionString)

            ' Initialize Data Adapter
            '-------------------------
            mobj_SourceDataAdapter = New System.Data.OleDb.OleDbDataAdapter
            ' The adapter gets an empty command bound to the source connection; each conversion
            ' step only replaces CommandText before filling.
            mobj_SourceDataAdapter.SelectCommand = New System.Data.OleDb.OleDbCommand
            mobj_SourceDataAdapter.SelectCommand.Connection = mobj_SourceConnectionObject
            ' Each source query may run for up to 360 seconds before the provider raises a
            ' timeout.
            mobj_SourceDataAdapter.SelectCommand.CommandTimeout = 360

            '---------------------------------
            ' Connect to Destination Database
            '---------------------------------
            mobj_ConversionGateway = New Belbenix_Conversion(Me.mstr_DestinationConnectionString)

        Catch ex As Exception

            ' Any failure while building the objects is passed to the caller with its original
            ' exception type.
            Throw ex

        End Try

    End Sub


    '==================================================================================================================
    '   SUB:  RunConversion
    '------------------------------------------------------------------------------------------------------------------
    '
    ' PROLOGUE:
    '
    '   This is where all the action happens!
    '
    '------------------------------------------------------------------------------------------------------------------
    ' EVENTS:
    '
    '  Public Sub RunConversion()
    '
    ' PARAMETERS:
    '
    '   None
    '
    '==================================================================================================================
    Public Sub RunConversion()

        ' Steps run in a fixed order: lookup tables first, then profiles and their dependent rows
        ' held in memory, then the batch writes, then listings and the cleanup delete. Any
        ' exception is rewrapped at the bottom, so a failure part-way through stops every later
        ' step.
        Try

            '---------------------------------------------------------
            '   Update message panel to show conversion has started
            '---------------------------------------------------------
            mobj_Message.AddMessage("Conversion Started:  " & DateTime.Now.ToString.Trim & " PID:  " & System.Diagnostics.Process.GetCurrentProcess().Id, StatusMessage.MessageType.Message)

            '---------------------------------------------
            ' Add System Users
            '---------------------------------------------
            AddUsers()

            ' Categories are written before AddListing runs, since listing rows carry a CategoryID
            ' taken from the same source codes.
            AddListingCategory()

            ' Must come before the company loop, because AddTransactions looks up line item codes
            ' in the two hashtables this fills.
            AddRevenueItem()

            ' Billing rows are built from a separate cwmems query for dues above zero, independent
            ' of the profile filter below.
            AddBilling()

            '---------------------------------------------
            ' Convert all the Members/Prospects
            '---------------------------------------------
            '--- The main dues person is in the cwmems table
            '--- Create an organization record for each record in the cwmems table
            '--- Then find all individuals who are associated to the organization in the cwreps table
            '--- Create an individual record for each record in the cwreps table

            ' First add main organization record
            mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from cwmems where status not in ('" & mstr_StatusCodesNotToConvert & "') or (status = 'ZZ' and dropdate >= CTOD('01/01/2006')) order by memid"
            ' Keeps rows whose status is outside mstr_StatusCodesNotToConvert, plus ZZ rows whose
            ' dropdate is on or after the cutoff given by CTOD. Ordering by memid adds
            ' organization profiles in ID order.
            mobj_SourceDataAdapter.Fill(mobj_SourceTable_Profile)

            Dim intRows As Int32 = mobj_SourceTable_Profile.Rows.Count

            ' Each qualifying company yields one organization profile, followed by one profile per
            ' cwreps row whose r_memid matches.
            For Each objRowCompany As DataRow In mobj_SourceTable_Profile.Rows

                ' Cleared for each company so that a rep from an earlier company is never flagged
                ' as main contact here.
                mint_MainContactID = 0

                ' A row is skipped, along with all its reps, when the company name is blank or
                ' when Val of memid is zero or less; non-numeric text gives 0.
                If objRowCompany("company").ToString.Trim <> "" _
                        AndAlso Val(objRowCompany("memid").ToString.Trim) > 0 Then

                    '--------------------
                    ' Profile Row
                    '--------------------
                    Dim pRow As dsProfile.ProfileRow = mobj_DestTable_Profile.NewProfileRow

                    ' Only these seven codes set CustStatus; any other status, including ZZ,
                    ' leaves the column at its default.
                    Select Case objRowCompany("status").ToString.Trim
                        Case "A"
                            pRow.CustStatus = "Active"
                        Case "C"
                            pRow.CustStatus = "Courtesy"
                        Case "D"
                            pRow.CustStatus = "Dropped"
                        Case "L"
                            pRow.CustStatus = "Lifetime"
                        Case "N"
                            pRow.CustStatus = "Non-Member"
                        Case "O"
                            pRow.CustStatus = "Other"
                        Case "P"
                            pRow.CustStatus = "Prospective"
                    End Select

                    ' Member and Prospect must be set here, before MapProfileDataRow, because the
                    ' membership mapping inside it tests DestRow.Member.
                    If marl_Member.Contains(objRowCompany("status").ToString.Trim) Then
                        pRow.Member = True
                    End If

                    If marl_Prospect.Contains(objRowCompany("status").ToString.Trim) Then
                        pRow.Prospect = True
                    End If

                    ' A positive bill_repid means the company bills through one of its reps; a
                    ' null is treated as 0, which means no billing rep.
                    If mobj_ConversionGateway.IFNull(objRowCompany("bill_repid"), 0) > 0 Then
                        mbol_RepBillingAddress = True
                    Else
                        mbol_RepBillingAddress = False
                    End If

                    ' Update the main contact in the profile table
                    mint_MainContactID = objRowCompany("main_repid").ToString.Trim

                    ' Maps the organization with memid as its ProfileId. This also queues its
                    ' addresses, notes, activities, custom fields, membership and invoices.
                    pRow = MapProfileDataRow(objRowCompany, pRow, True)
                    mobj_DestTable_Profile.Rows.Add(pRow)

                    ' Populate all individuals from the source cwreps table
                    Dim objCurSouceIndivTable As New System.Data.DataTable

                    ' Selects only the reps whose r_memid equals this company's memid.
                    mobj_SourceDataAdapter.SelectCommand.CommandText = "SELECT * FROM cwreps WHERE r_memid = " & objRowCompany("memid")
                    mobj_SourceDataAdapter.Fill(objCurSouceIndivTable)

                    For Each objRowIndiv As DataRow In objCurSouceIndivTable.Rows

                        ' The running counter is increased before mapping because
                        ' MapProfileDataRow reads it as the individual's ProfileId. The first rep
                        ' of the run gets 1, the next gets 2, and numbering continues across all
                        ' companies.
                        mint_INDProfileAutoNumber += 1

                        pRow = mobj_DestTable_Profile.NewProfileRow
                        ' The company row is passed along with the rep row so the individual can
                        ' fall back to the company's phone and address, and can be related to the
                        ' company's memid.
                        pRow = MapProfileDataRow(objRowCompany, pRow, False, objRowIndiv)

                        mobj_DestTable_Profile.Rows.Add(pRow)

                    Next objRowIndiv

                    ' A new rep table is created for each company and disposed after its rows are
                    ' mapped, so reps never pile up across companies.
                    objCurSouceIndivTable.Dispose()

                End If

            Next objRowCompany

            mobj_SourceTable_Profile.Dispose()

            '--- END: Loop Through all RecNos to Spin Through All Records ---------------------------------------------

            '------------------------------------------------
            ' Clear out affpro records (we re-map these)
            '------------------------------------------------
            mobj_ConversionGateway.ClearAllAffProRecords(Nothing)

            '-------------------------------------------
            ' Call the tables that we have populated
            '-------------------------------------------
            mobj_ConversionGateway.PopulateProfileTable(mobj_DestTable_Profile, True, True, Nothing)
            ' Profiles are written first, then the tables that refer to them by ProfileID. The
            ' Boolean flags are chosen per table and passed to the gateway.
            mobj_ConversionGateway.PopulateProfileRelations(mobj_DestTable_ProfileRelations, True, False, Nothing)
            mobj_ConversionGateway.PopulateAffiliationTable(mobj_DestTable_Affiliation, True, False, Nothing)
            mobj_ConversionGateway.PopulateAffProTable(mobj_DestTable_AffPro, False, False, Nothing)
            mobj_ConversionGateway.PopulateMemberActivityTable(mobj_DestTable_MemberActivity, True, False, Nothing)
            mobj_ConversionGateway.PopulateProfileAddressTable(mobj_DestTable_ProfileAddress, False, False, Nothing)
            mobj_ConversionGateway.PopulateProfileCustomFieldsTable(mobj_DestTable_ProfileCustomFields, True, True, Nothing)
            mobj_ConversionGateway.PopulateProfileNotesTable(mobj_DestTable_ProfileNotes, True, False, Nothing)
            mobj_ConversionGateway.PopulateMemberTable(mobj_DestTable_Member, True, False, Nothing)

            ' The invoice tables are written after the profile tables, with invoices ahead of
            ' their line items, payments, headers and adjustments.
            mobj_ConversionGateway.PopulateInvoiceTable(mobj_DestTable_Invoice, True, True, Nothing)
            mobj_ConversionGateway.PopulateInvoiceLineItemTable(mobj_DestTable_InvoiceLineItem, True, True, Nothing)
            mobj_ConversionGateway.PopulateInvoicePaymentsTable(mobj_DestTable_InvoicePayments, True, True, Nothing)
            mobj_ConversionGateway.PopulatePaymentHeaderTable(mobj_DestTable_PaymentHeader, True, True, Nothing)
            mobj_ConversionGateway.PopulateAdjustmentsTable(mobj_DestTable_Adjustments, True, True, Nothing)

            ' Listings are converted only after profiles exist in the destination, so the cleanup
            ' below can compare against the written profile table.
            AddListing()

            '---------------------------------------------
            ' Delete any listing records w/o a profileid
            '---------------------------------------------
            DeleteListingWithoutProfile()

            '---------------------------------------------------------
            '   Update message panel to show conversion is complete
            '---------------------------------------------------------
            mobj_Message.AddMessage("Conversion Completed:  " & DateTime.Now.ToString.Trim, StatusMessage.MessageType.Message)


        Catch ex As Exception

            ' Rewraps the innermost exception's full text (type, message and stack) as the message
            ' of a plain Exception, so callers see one generic type that still carries the root
            ' cause.
            Throw New Exception(ex.GetBaseException.ToString)

        End Try

    End Sub

    '==================================================================================================================
    '   FUNCTION:  MapProfileDataRow
    '==================================================================================================================
    Public Function MapProfileDataRow(ByVal SourceRow As DataRow, ByVal DestRow As dsProfile.ProfileRow, ByVal blnOrganization As Boolean, Optional ByVal IndivSourceRow As DataRow = Nothing) As dsProfile.ProfileRow

        ' Maps one source row into DestRow and queues every related row. With blnOrganization True
        ' it reads only SourceRow, a cwmems row. With False it needs IndivSourceRow, a cwreps row,
        ' and uses SourceRow for fallbacks and for the relation. It returns the same DestRow it
        ' was given.
        Try

            ' setup the relationship from the organization to the individual
            Dim RelRowOrg As dsProfileRelations.ProfileRelationsRow = mobj_DestTable_ProfileRelations.NewProfileRelationsRow
            ' Both relation rows and the notes row are created up front but added only when
            ' needed; a row that is never added stays detached and is simply dropped.
            Dim RelRowInd As dsProfileRelations.ProfileRelationsRow = mobj_DestTable_ProfileRelations.NewProfileRelationsRow

            Dim pnRow As dsProfileNotes.ProfileNotesRow = mobj_DestTable_ProfileNotes.NewProfileNotesRow

            '--------------------
            ' Profile Row
            '--------------------
            DestRow.OrgInd = blnOrganization

            ' Organization IDs come from memid. Individual IDs come from
            ' mint_INDProfileAutoNumber, which RunConversion has already increased for this rep.
            If DestRow.OrgInd Then
                mobj_Message.AddMessage("ORG " & SourceRow("company").ToString.Trim, StatusMessage.MessageType.Message)
                DestRow.ProfileId = SourceRow("memid")
            Else
                mobj_Message.AddMessage("IND " & mobj_ConversionGateway.IFNull(IndivSourceRow("firstname"), "").ToString.Trim & " " & mobj_ConversionGateway.IFNull(IndivSourceRow("lastname"), "").ToString.Trim, StatusMessage.MessageType.Message)
                DestRow.ProfileId = mint_INDProfileAutoNumber
                ' UC1 keeps the source repid on the individual profile.
                DestRow.UC1 = IndivSourceRow("repid").ToString.Trim
            End If

            '----------------------------
            ' Organization Level Fields
            '----------------------------
            If DestRow.OrgInd Then

                ' ReportName and ASF both repeat the company name for organizations; individuals
                ' get ASF in the form Last, First instead.
                DestRow.OrgName = SourceRow("company").ToString.Trim
                DestRow.ReportName = DestRow.OrgName
                DestRow.ASF = DestRow.OrgName
                ' Work, home and fax numbers go through FormatPhone, which reformats only values
                ' of exactly ten characters; the extension is copied as it is.
                DestRow.WorkPhone = FormatPhone(mobj_ConversionGateway.IFNull(SourceRow("phone"), "").ToString.Trim)
                DestRow.HomePhone = FormatPhone(mobj_ConversionGateway.IFNull(SourceRow("phone2"), "").ToString.Trim)
                DestRow.Ext = mobj_ConversionGateway.IFNull(SourceRow("extn").ToString.Trim, "")
                DestRow.Fax = FormatPhone(mobj_ConversionGateway.IFNull(SourceRow("fax"), "").ToString.Trim)

                ' Handle the Mailing Address Replacement
                DestRow.Address1 = mobj_ConversionGateway.IFNull(SourceRow("address"), "").ToString.Trim

                ' An address2 that starts with PO is treated as a separate post-office mailing
                ' address: MapAddress writes it as its own Mailing row, and Address2 on the
                ' profile stays unset. For example, PO Box 12 becomes the Mailing row's Address1.
                If mobj_ConversionGateway.IFNull(SourceRow("address2"), "").ToString.Trim.StartsWith("PO") Then
                    MapAddress(SourceRow, "Mailing", DestRow.ProfileId)
                Else
                    DestRow.Address2 = mobj_ConversionGateway.IFNull(SourceRow("address2"), "").ToString.Trim
                End If

                DestRow.City = mobj_ConversionGateway.IFNull(SourceRow("city"), "").ToString.Trim
                DestRow.State = mobj_ConversionGateway.IFNull(SourceRow("state"), "").ToString.Trim
                DestRow.Country = mobj_ConversionGateway.IFNull(SourceRow("countrycode"), "").ToString.Trim
                DestRow.County = ""

                ' Only populate zip/zipext if zip is valid format
                If Len(SourceRow("zip").ToString.Trim) >= 5 Then
                    ' Zip text of at least 5 characters gives Zip as the first five. When the text
                    ' is longer than 6, everything from index 6 becomes ZipExt, skipping the
                    ' separator at index 5. For example, 12345-6789 gives 12345 and 6789; 123456
                    ' gives 12345 and an empty ZipExt; 1234 leaves both empty.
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

                ' Website falls back to website2 only when website is null or blank.
                If mobj_ConversionGateway.IFNull(SourceRow("website"), "").ToString.Trim <> "" Then
                    DestRow.Website = SourceRow("website").ToString.Trim
                Else
                    DestRow.Website = mobj_ConversionGateway.IFNull(SourceRow("website2"), "").ToString.Trim
                End If

                ' fulltime and parttime must hold numeric text; CInt raises on anything else, and
                ' the run stops through the Catch.
                DestRow.EmployeesFT = CInt(SourceRow("fulltime").ToString.Trim)
                DestRow.EmployeesPT = CInt(SourceRow("parttime").ToString.Trim)

                ' Organization email comes from webemail, not from a rep's email.
                DestRow.Email = mobj_ConversionGateway.IFNull(SourceRow("webemail"), "").ToString.Trim

                ' Each of the three dates produces an activity only when the gateway accepts it as
                ' a valid date and it is later than the fixed floor date; the floor date itself
                ' creates no activity.
                If mobj_ConversionGateway.IsValidDate(SourceRow("joindate")) Then
                    If CDate(SourceRow("joindate")) > CDate("1/1/1900") Then
                        AddMemberActivity(DestRow.ProfileId, "Join", CDate(SourceRow("joindate")), 1)
                    End If
                End If

                If mobj_ConversionGateway.IsValidDate(SourceRow("dropdate")) Then
                    If CDate(SourceRow("dropdate")) > CDate("1/1/1900") Then
                        ' The drop reason is cut to the MaxLength of the activity Descr column so
                        ' that it fits.
                        AddMemberActivity(DestRow.ProfileId, "Drop", CDate(SourceRow("dropdate")), 3, Left(SourceRow("DropReason").ToString.Trim, mobj_DestTable_MemberActivity.DescrColumn.MaxLength))
                    End If
                End If

                If mobj_ConversionGateway.IsValidDate(SourceRow("establishd")) Then
                    If CDate(SourceRow("establishd")) > CDate("1/1/1900") Then
                        AddMemberActivity(DestRow.ProfileId, "Date Established", CDate(SourceRow("establishd")), 8)
                    End If
                End If

                ' --- Profile Field Mapping (ProfileCustomFieldsTable) ----
                Dim strProfileCustFieldValue As String = ""

                ' notes and memos are joined with a carriage return into one notes row. If only
                ' memos has text, the value starts with vbCr, which the later Trim removes.
                If SourceRow("notes").ToString.Trim <> "" Then strProfileCustFieldValue = SourceRow("notes").ToString.Trim
                If SourceRow("memos").ToString.Trim <> "" Then strProfileCustFieldValue = strProfileCustFieldValue & vbCr & SourceRow("memos").ToString.Trim

                If strProfileCustFieldValue <> "" Then
                    pnRow.ProfileID = DestRow.ProfileId
                    pnRow.Notes = strProfileCustFieldValue.Trim
                    mobj_DestTable_ProfileNotes.Rows.Add(pnRow)
                End If

                ' A non-blank sponsor becomes custom field 1 and a non-blank salesperson becomes
                ' custom field 2.
                If SourceRow("sponsor").ToString.Trim <> "" Then
                    AddProfileCustomFields(DestRow.ProfileId, SourceRow("sponsor").ToString.Trim, 1)
                End If

                If SourceRow("salesperson").ToString.Trim <> "" Then
                    AddProfileCustomFields(DestRow.ProfileId, SourceRow("salesperson").ToString.Trim, 2)
                End If

                ' --- MEMBERSHIP MAPPING  ---------------------------------------------
                If DestRow.Member Then
                    ' Only organizations flagged as members in RunConversion get a Member row.
                    ' AddMember converts the join date to text and back; an invalid join date is
                    ' replaced by the fixed floor date.
                    If mobj_ConversionGateway.IsValidDate(SourceRow("joindate")) Then
                        AddMember(DestRow.ProfileId, CDate(SourceRow("joindate")).ToString)
                    Else
                        AddMember(DestRow.ProfileId, CDate("1/1/1900"))
                    End If
                End If

                ' --- ADDRESS MAPPING  --------------------------------------------------
                If Not mbol_RepBillingAddress Then MapAddress(SourceRow, "Billing", DestRow.ProfileId.ToString)

                ' Invoices, payments and adjustments for this memid are built now, while the
                ' organization row is available for the bill-to columns.
                AddTransactions(SourceRow)

            Else

                '------------------------
                ' Individual Level Fields
                '------------------------

                ' UC1 is used for the repid for the individual, but does not need "populating" since we assign it at the beginning
                ' ID is used in the Member table for the MemberID (also the AffPro table for UC1, ProfileID)

                DestRow.FirstName = mobj_ConversionGateway.IFNull(IndivSourceRow("firstname"), "").ToString.Trim
                ' Null names become empty strings here. ASF reads the raw columns, where a DBNull
                ' also turns into empty text through ToString; for example, Smith and Jane give
                ' Smith, Jane.
                DestRow.LastName = mobj_ConversionGateway.IFNull(IndivSourceRow("lastname"), "").ToString.Trim
                DestRow.ASF = IndivSourceRow("lastname").ToString.Trim & ", " & IndivSourceRow("firstname").ToString.Trim
                ' noemail goes through IFNull first and nofax does not. Both must hold text that
                ' CBool accepts, such as True, False or a number; empty text also makes CBool
                ' raise.
                DestRow.NoEmail = CBool(mobj_ConversionGateway.IFNull(IndivSourceRow("noemail"), "").ToString.Trim)
                DestRow.NoFax = CBool(IndivSourceRow("nofax").ToString.Trim)
                DestRow.CellPhone = IndivSourceRow("repcell").ToString.Trim
                DestRow.Fax = FormatPhone(mobj_ConversionGateway.IFNull(IndivSourceRow("repfax"), "").ToString.Trim)

                ' The rep's own phone is used when present, together with its extension; otherwise
                ' the company phone is used and Ext stays unset.
                If mobj_ConversionGateway.IFNull(IndivSourceRow("repphone"), "").ToString.Trim <> "" Then
                    DestRow.WorkPhone = FormatPhone(IndivSourceRow("repphone").ToString.Trim)
                    DestRow.Ext = mobj_ConversionGateway.IFNull(IndivSourceRow("repextn"), "").ToString.Trim
                Else
                    DestRow.WorkPhone = FormatPhone(mobj_ConversionGateway.IFNull(SourceRow("phone"), "").ToString.Trim)
                End If

                ' title is cut to 20 characters before it is trimmed, so leading spaces count
                ' toward the 20.
                DestRow.Prefix = Left(mobj_ConversionGateway.IFNull(IndivSourceRow("title"), ""), 20).ToString.Trim
                DestRow.Title = mobj_ConversionGateway.IFNull(IndivSourceRow("position"), "").ToString.Trim
                DestRow.Email = mobj_ConversionGateway.IFNull(IndivSourceRow("email"), "").ToString.Trim

                ' Address B Option Populate
                ' If not blank, populate based on the repids home address
                If IndivSourceRow("r_address").ToString.Trim <> "" Then
                    ' When the rep has its own r_address, the individual's address comes entirely
                    ' from the r_ fields and Country stays unset. Otherwise every address field,
                    ' including Country, is copied from the company.
                    DestRow.Address1 = mobj_ConversionGateway.IFNull(IndivSourceRow("r_address"), "").ToString.Trim
                    DestRow.Address2 = mobj_ConversionGateway.IFNull(IndivSourceRow("r_address2"), "").ToString.Trim
                    DestRow.City = mobj_ConversionGateway.IFNull(IndivSourceRow("r_city"), "").ToString.Trim
                    DestRow.State = mobj_ConversionGateway.IFNull(IndivSourceRow("r_state"), "").ToString.Trim

                    If Len(IndivSourceRow("r_Zip").ToString.Trim) >= 5 Then
                        DestRow.Zip = IndivSourceRow("r_Zip").ToString.Trim.Substring(0, 5)
                        If Len(IndivSourceRow("r_Zip").ToString.Trim) > 6 Then
                            DestRow.ZipExt = IndivSourceRow("r_Zip").ToString.Trim.Substring(6)
                        Else
                            DestRow.ZipExt = ""
                        End If
                    Else
                        DestRow.Zip = ""
                        DestRow.ZipExt = ""
                    End If
                Else
                    DestRow.Address1 = mobj_ConversionGateway.IFNull(SourceRow("address"), "").ToString.Trim
                    DestRow.Address2 = mobj_ConversionGateway.IFNull(SourceRow("address2"), "").ToString.Trim
                    DestRow.City = mobj_ConversionGateway.IFNull(SourceRow("city"), "").ToString.Trim
                    DestRow.State = mobj_ConversionGateway.IFNull(SourceRow("state"), "").ToString.Trim
                    DestRow.Country = mobj_ConversionGateway.IFNull(SourceRow("countrycode"), "").ToString.Trim
                    DestRow.County = ""

                    If Len(SourceRow("Zip").ToString.Trim) >= 5 Then
                        DestRow.Zip = SourceRow("Zip").ToString.Trim.Substring(0, 5)
                        If Len(SourceRow("Zip").ToString.Trim) > 6 Then
                            DestRow.ZipExt = SourceRow("Zip").ToString.Trim.Substring(6)
                        Else
                            DestRow.ZipExt = ""
                        End If
                    Else
                        DestRow.Zip = ""
                        DestRow.ZipExt = ""
                    End If
                End If

                ' --- Profile Field Mapping (ProfileCustomFieldsTable) ----
                If IndivSourceRow("rnotes").ToString.Trim <> "" Then
                    ' The individual's notes row is keyed by the same counter used as its
                    ' ProfileId.
                    pnRow.ProfileID = mint_INDProfileAutoNumber
                    pnRow.Notes = IndivSourceRow("rnotes").ToString.Trim
                    mobj_DestTable_ProfileNotes.Rows.Add(pnRow)
                End If

                ' --- AFFPRO Mapping  ---------------------------------------------
                AffPro_Groups(IndivSourceRow("repid"), DestRow.ProfileId)

            End If

            '----------------------------------------------------
            ' Typical Values to Populate for Org or Individual
            '----------------------------------------------------

            DestRow.PhoneDefault = "Work"
            ' These defaults apply to both kinds of profile, and the timestamps come from the
            ' local clock at mapping time.
            DestRow.DateCreated = Date.Now
            DestRow.DateChanged = Date.Now

            ' Now we need to add the Rep Record's Address if:
            '   1) This Source is an Organization Record and
            '   2) There is a Individual Source Row (IndivSourceRow array)

            If Not DestRow.OrgInd And Not IndivSourceRow Is Nothing Then

                ' Setup the Profile Relationship between the Employer/Employee
                RelRowOrg.ProfileID = SourceRow("memid").ToString.Trim
                ' Relations are added only for individuals. The first row points from the
                ' company's memid to the new individual ID as Employer/Employee, with type IDs 1
                ' and 2. The second row, built below, swaps each pair so the link can be read from
                ' either side.
                RelRowOrg.RelProfileID = mint_INDProfileAutoNumber
                RelRowOrg.RelationTypeID = 1
                RelRowOrg.RelationType = "Employer"
                RelRowOrg.InvRelationType = "Employee"
                RelRowOrg.Title = IndivSourceRow("position").ToString.Trim
                RelRowOrg.DateChanged = Date.Now
                RelRowOrg.DateCreated = Date.Now

                ' The rep is marked as main contact when its repid equals the company's main_repid
                ' captured in RunConversion; CInt raises if repid is not numeric.
                If mint_MainContactID = CInt(IndivSourceRow("repid")) Then
                    RelRowOrg.MainContact = True
                Else
                    RelRowOrg.MainContact = False
                End If

                RelRowOrg.InvRelationTypeID = 2
                ' A rep with nomail set gets ReceivesCommunication False. Only the
                ' organization-side row carries this flag, MainContact and Title.
                RelRowOrg.ReceivesCommunication = Not IndivSourceRow("nomail")

                mobj_DestTable_ProfileRelations.Rows.Add(RelRowOrg)

                ' setup the Inverse of the employer/employee (i.e. employers employee) relationship
                '   INVERSES: RelID, ProfileID, InvRelationTypeID, RelationTypeID, InvRelationType, RelationType, DateChanged, DateCreated
                RelRowInd.ProfileID = RelRowOrg.RelProfileID
                ' Each inverse field is copied from the organization-side row, so a change to a
                ' type ID or label above changes both rows the same way.
                RelRowInd.RelProfileID = RelRowOrg.ProfileID
                RelRowInd.RelationTypeID = RelRowOrg.InvRelationTypeID
                RelRowInd.InvRelationTypeID = RelRowOrg.RelationTypeID
                RelRowInd.RelationType = RelRowOrg.InvRelationType
                RelRowInd.InvRelationType = RelRowOrg.RelationType
                RelRowInd.DateChanged = Date.Now
                RelRowInd.DateCreated = Date.Now

                mobj_DestTable_ProfileRelations.Rows.Add(RelRowInd)

                '---------------------------------------------
                ' Handle the Related Billing Rep Address
                '---------------------------------------------
                '   Add Billing Address for Rep and add to AffPro
                '---------------------------------------------
                '    - AffPro: RepID (UC1) and add BILL_REPID AffCode
                '    - Profile Address: Use BillAdd fields, "," and "." in the State field
                '---------------------------------------------

                ' If Billing Rep, add a Billing Address
                If IndivSourceRow("repid") = SourceRow("bill_repid") Then
                    ' When this rep is the company's billing rep, the individual profile gets the
                    ' Billing Rep affiliation with type 0, and billing address rows are built from
                    ' the rep's r_ fields, provided those fields are not both blank.
                    MapAffPro(DestRow.ProfileId, "Billing Rep", 0)
                    MapAddress_FromRep(IndivSourceRow, "Billing", DestRow.ProfileId) ' populates the Organizations Billing Address
                    MapAddress_FromRep(IndivSourceRow, "Billing", RelRowInd.ProfileID) ' populates the Individual's Billing Address
                End If

            End If

            ' Returns the row that was passed in; the caller still has to add it to the profile
            ' table.
            Return DestRow

        Catch ex As Exception

            Throw New Exception(ex.GetBaseException.ToString)

        End Try

    End Function


#Region "DataMap Functions"


    '==================================================================================================================
    '   SUB:  AddMember
    '------------------------------------------------------------------------------------------------------------------
    ' EVENTS:
    '
    '      Private Sub AddMember(ByVal intProfileID As Int32, _
    '                            ByVal dteMemberSince As String)
    '
    '==================================================================================================================
    Private Sub AddMember(ByVal intProfileID As Int32, _
                            ByVal dteMemberSince As String)

        ' Adds one Member row for an organization. The date arrives as text and CDate parses it
        ' with the current culture, so it reverses the string the caller made from a Date; text
        ' that does not parse raises.
        Try
            Dim dRowMember As dsMember.MemberRow = mobj_DestTable_Member.NewMemberRow

            dRowMember.ProfileID = intProfileID
            dRowMember.MemberSince = CDate(dteMemberSince)
            dRowMember.DateCreated = Date.Now
            dRowMember.DateChanged = Date.Now

            mobj_DestTable_Member.Rows.Add(dRowMember)

        Catch ex As Exception

            Throw New Exception(ex.GetBaseException.ToString)

        End Try

    End Sub

    '==================================================================================================================
    '   SUB:  MapAffPro
    '------------------------------------------------------------------------------------------------------------------
    '
    ' PROLOGUE:
    '
    '   Create an Affiliation Value for Each Value Found in the Code field (MAIN_CODE)
    '       - Populate the Affiliation table and map all of the codes to the AffPro Table
    '
    '------------------------------------------------------------------------------------------------------------------
    ' EVENTS:
    '
    '      Private Sub MapAffPro(ByVal intProfileID As Int32, _
    '                            ByVal strAFFCODE As String, _
    '                            ByVal intAffCodeTypeID As Int32)
    '
    '==================================================================================================================
    Private Sub MapAffPro(ByVal intProfileID As Int32, _
                          ByVal strAFFCODE As String, _
                          ByVal intAffCodeTypeID As Int32)

        ' Makes sure the two fixed affiliations, Member and All, exist once, then the given code,
        ' and finally links the profile to that code. For example, two reps in group Sales and one
        ' in SALES give one affiliation row, spelled as first seen, and three AffPro rows.
        Try

            ' This table holds all of the affilations that will be brought in from the
            ' while pulling the data from the DBF files.
            Dim dRow As dsAffiliation1.AffiliationRow

            Dim dRowAffPro As DsAffPro.AffProRow

            ' Member and All are created only here, the first time any code is mapped, so a run
            ' with no affiliations writes neither.
            If Not marl_Aff.Contains("Member") Then
                dRow = mobj_DestTable_Affiliation.NewAffiliationRow
                dRow.AffCode = "Member"
                dRow.Descr = "Member Profiles"
                dRow.AffCodeTypeID = 0
                mobj_DestTable_Affiliation.Rows.Add(dRow)
                marl_Aff.Add("Member")
            End If


            If Not marl_Aff.Contains("All") Then
                dRow = mobj_DestTable_Affiliation.NewAffiliationRow
                dRow.AffCode = "All"
                dRow.Descr = "All Profiles"
                dRow.AffCodeTypeID = 0
                mobj_DestTable_Affiliation.Rows.Add(dRow)
                marl_Aff.Add("All")
            End If

            If Not marl_Aff.Contains(strAFFCODE.ToUpper) Then
                dRow = mobj_DestTable_Affiliation.NewAffiliationRow
                dRow.AffCode = strAFFCODE
                dRow.Descr = strAFFCODE
                dRow.AffCodeTypeID = intAffCodeTypeID
                mobj_DestTable_Affiliation.Rows.Add(dRow)
                marl_Aff.Add(strAFFCODE.ToUpper)
            End If

            ' A link row is added on every call, even when the same code is already linked to the
            ' same profile.
            dRowAffPro = mobj_DestTable_AffPro.NewAffProRow
            dRowAffPro.AffCode = strAFFCODE
            dRowAffPro.ProfileID = intProfileID
            mobj_DestTable_AffPro.Rows.Add(dRowAffPro)


        Catch ex As Exception

            Throw New Exception(ex.GetBaseException.ToString)

        End Try

    End Sub


    '==================================================================================================================
    '   SUB:  AddListingCategory
    '------------------------------------------------------------------------------------------------------------------
    ' EVENTS:
    '
    '      Private Sub AddListingCategory()
    '
    '==================================================================================================================
    Private Sub AddListingCategory()

        ' Loads listing categories from cwtc and writes them at once, before any profiles.
        ' CategoryID is taken directly from bc_code, so AddListing can store cd_bccode as the
        ' category without a lookup.
        Dim objDTDirectoryCategories As New System.Data.DataTable

        Dim objDTListingCategory As New dsListingCategory.ListingCategoryDataTable

        mobj_SourceDataAdapter.SelectCommand.CommandText = "select bc_code, bc_text from cwtc where bc_text <> ''"
        mobj_SourceDataAdapter.Fill(objDTDirectoryCategories)

        Dim dRow As dsListingCategory.ListingCategoryRow

        For Each objRow As DataRow In objDTDirectoryCategories.Rows
            ' Rows whose text is only spaces are dropped here after trimming.
            If objRow("bc_text").ToString.Trim <> "" Then

                dRow = objDTListingCategory.NewListingCategoryRow

                dRow.CategoryID = objRow("bc_code")
                dRow.Category = objRow("bc_text").ToString.Trim
                dRow.DateCreated = Date.Now
                dRow.DateChanged = Date.Now
                dRow.ChangedBy = "wc conversion"

                objDTListingCategory.Rows.Add(dRow)

            End If
        Next

        objDTDirectoryCategories.Dispose()

        mobj_ConversionGateway.PopulateListingCategoryTable(objDTListingCategory, True, True, True, Nothing)

    End Sub


    '===================================================================================================================
    '   SUB:  AddListing
    '-------------------------------------------------------------------------------------------------------------------
    ' EVENTS:
    '   Public Sub AddListing()
    '-------------------------------------------------------------------------------------------------------------------
    Public Sub AddListing()

        ' Builds one listing for each cwcd row joined to its cwmems company. The join does not
        ' apply the status rules used for profiles, so a listing can point at a memid that has no
        ' profile; DeleteListingWithoutProfile removes those after this step writes.
        Try

            Dim objDTListing As New System.Data.DataTable
            Dim dfListing As New dsListing.ListingDataTable

            mobj_SourceDataAdapter.SelectCommand.CommandText = "select cwmems.webtext, cwmems.maincode, cwmems.status, cwcd.* from cwmems, cwcd where cwcd.cd_memid = cwmems.memid"

            mobj_SourceDataAdapter.Fill(objDTListing)

            Dim dRow As dsListing.ListingRow

            For Each objRow As DataRow In objDTListing.Rows

                dRow = dfListing.NewListingRow

                ' Rows whose memid is not a positive number are skipped.
                If Val(objRow("cd_memid").ToString.Trim) > 0 Then

                    dRow.ProfileID = objRow("cd_memid")
                    dRow.CategoryID = objRow("cd_bccode")
                    ' Every listing of a company uses the company's webtext as its description.
                    dRow.Descr = objRow("webtext")
                    dRow.Expires = False
                    dRow.WebListing = True
                    dRow.PrintListing = True

                    ' A listing is Active only when the company's status is one of the member
                    ' statuses.
                    If marl_Member.Contains(objRow("status").ToString.Trim) Then
                        dRow.Active = True
                    Else
                        dRow.Active = False
                    End If

                    dRow.ListingPrefix = "ZZ"
                    dRow.DefaultAppearance = True
                    dRow.OverrideProfileSettings = False
                    dRow.OverrideSystemPreferences = False
                    dRow.DateCreated = Date.Now
                    dRow.DateChanged = Date.Now
                    dRow.ChangedBy = "wc conversion"

                    ' The listing whose category equals the company's maincode is marked primary.
                    ' Both values must be numeric for CInt, and the other listings leave
                    ' PrimaryListing at its default.
                    If CInt(objRow("cd_bccode")) = CInt(objRow("maincode")) Then dRow.PrimaryListing = True

                    dfListing.Rows.Add(dRow)
                End If

            Next

            objDTListing.Dispose()

            '-------------------------------------------
            ' Call the tables that we have populated
            '-------------------------------------------
            mobj_ConversionGateway.PopulateListingTable(dfListing, True, False, Nothing)

        Catch ex As Exception

            Throw New Exception(ex.GetBaseException.ToString)

        End Try

    End Sub


    '==================================================================================================================
    '   SUB:  AddBilling
    '------------------------------------------------------------------------------------------------------------------
    ' EVENTS:
    '
    '  Private Sub AddBilling()
    '
    '==================================================================================================================
    Private Sub AddBilling()

        ' Builds one billing row for each cwmems row with dues above zero, whether or not that
        ' company passes the profile filter.
        Try

            Dim objDTBilling As New System.Data.DataTable
            Dim objDFBilling As New dsBilling.BillingDataTable

            mobj_SourceDataAdapter.SelectCommand.CommandText = "select memid, nextbill, billfreq, status, dues from cwmems where dues > 0"
            mobj_SourceDataAdapter.Fill(objDTBilling)

            Dim dRow As dsBilling.BillingRow

            For Each objRow As DataRow In objDTBilling.Rows
                ' This second dues check also covers a null dues value, which IFNull turns into 0.
                If mobj_ConversionGateway.IFNull(objRow("dues"), 0) > 0 Then

                    dRow = objDFBilling.NewBillingRow

                    dRow.ProfileID = objRow("memid")
                    ' nextbill supplies only the anchor month; the day is fixed at 1 and the
                    ' starting year is the year the conversion runs. CDate raises if nextbill is
                    ' not a date.
                    dRow.AnchorMonth = CDate(objRow("nextbill")).Month
                    dRow.AnchorDay = 1
                    dRow.StartingYear = Date.Now.Year
                    ' Every billing row uses the same item name and ItemNum 1 rather than a lookup
                    ' in the revenue item hashtables.
                    dRow.RevenueItem = "Membership Dues"
                    dRow.ItemNum = 1
                    dRow.Quantity = 1

                    If marl_Member.Contains(objRow("status").ToString.Trim) Then
                        dRow.Inactive = False
                    Else
                        dRow.Inactive = True
                    End If

                    ' billfreq picks the cycle, and the yearly dues are split evenly and rounded
                    ' to cents. For example, dues of 250 with billfreq 1 give 250/12 = 20.8333,
                    ' stored as 20.83, and billfreq 6 gives 125. Any other value, including blank,
                    ' bills the full 250 every 12 months.
                    Select Case objRow("billfreq").ToString.Trim.ToUpper
                        Case "6"
                            dRow.BillingCycle = "Every 6 Months"
                            dRow.AmountPerCycle = Math.Round(Val(objRow("dues").ToString.Trim) / 2, 2)
                        Case "3"
                            dRow.BillingCycle = "Every 3 Months"
                            dRow.AmountPerCycle = Math.Round(Val(objRow("dues").ToString.Trim) / 4, 2)
                        Case "1"
                            dRow.BillingCycle = "Every Month"
                            dRow.AmountPerCycle = Math.Round(Val(objRow("dues").ToString.Trim) / 12, 2)
                        Case Else
                            dRow.BillingCycle = "Every 12 Months"
                            dRow.AmountPerCycle = Math.Round(Val(objRow("dues")), 2)
                    End Select

                    dRow.UnitPrice = dRow.AmountPerCycle

                    ' YearlyAmount keeps the unrounded yearly dues, so it can differ from the sum
                    ' of the rounded cycle amounts; for example, 12 × 20.83 = 249.96.
                    dRow.YearlyAmount = Val(objRow("dues"))
                    dRow.DateCreated = Date.Now
                    dRow.DateChanged = Date.Now
                    dRow.ChangedBy = "wc conversion"

                    objDFBilling.Rows.Add(dRow)
                End If
            Next

            objDTBilling.Dispose()

            mobj_ConversionGateway.PopulateBillingTable(objDFBilling, True, False, Nothing)

        Catch ex As Exception

            Throw New Exception(ex.GetBaseException.ToString)

        End Try

    End Sub

    ''' <summary>
    ''' Turns each positive cwar invoice of one organization into an invoice row, its cwod line
    ''' items, and payment and credit rows spread across those line items. MapProfileDataRow calls
    ''' it once for each organization; it relies on the revenue item hashtables from AddRevenueItem
    ''' and on the three ID counters.
    ''' </summary>
    Private Sub AddTransactions(ByVal SourceRow_Profile As DataRow)

        Dim objDTTransactions As New System.Data.DataTable

        ' Only IV rows with a positive amount count as invoices. The left join to cwreps brings in
        ' the rep's title and names for Attention; when the invoice has no rep those columns are
        ' null, and Attention trims down to blank.
        mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from cwar left outer join cwreps on cwar.ar_repid = cwreps.repid where ar_typetx = 'IV' and ar_amount > 0 and ar_memid = " & SourceRow_Profile("memid").ToString & " order by ar_ivn"

        mobj_SourceDataAdapter.Fill(objDTTransactions)

        Dim intRows As Int32 = objDTTransactions.Rows.Count

        ' For each invoice, the payment total and the credit total are gathered first and then
        ' used up across the line items, in the order the line item query returns them.
        For Each objRowInv As DataRow In objDTTransactions.Rows

            Dim dblApplyToInv As Double = 0
            Dim dblAmountPaid As Double = 0
            Dim strApplyToInv_RefNo As String = ""
            Dim strApplyToInv_TxDate As Date = CDate("1/1/1900")

            Dim objDTApplyToInv As New System.Data.DataTable
            mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from cwar where ar_typetx = 'PA' and ar_ivn = " & objRowInv("ar_ivn") & " order by ar_txdate"
            mobj_SourceDataAdapter.Fill(objDTApplyToInv)

            Dim intApplyToInvRows As Int32 = objDTApplyToInv.Rows.Count

            For Each objRowApplyToInv As DataRow In objDTApplyToInv.Rows

                ' PA amounts are subtracted, so payments stored as negative amounts add up to a
                ' positive amount to apply. For example, PA rows of -100 and -50 give 150.
                dblApplyToInv -= objRowApplyToInv("ar_amount")

                ' The ref types of all payments are joined with commas into one note, shared by
                ' every payment row this invoice creates.
                If strApplyToInv_RefNo = "" Then
                    strApplyToInv_RefNo = objRowApplyToInv("ar_reftype").ToString.Trim
                Else
                    strApplyToInv_RefNo = strApplyToInv_RefNo & ", " & objRowApplyToInv("ar_reftype").ToString.Trim
                End If

                ' Rows arrive in ar_txdate order, so the last valid date kept is that of the
                ' latest payment.
                If mobj_ConversionGateway.IsValidDate(objRowApplyToInv("ar_txdate")) Then
                    strApplyToInv_TxDate = CDate(objRowApplyToInv("ar_txdate"))
                End If

            Next

            objDTApplyToInv.Dispose()

            Dim dblAppliedFromAdj As Double = 0
            Dim strAppliedFromAdj_RefNo As String = ""
            Dim strAppliedFromAdj_TxDate As Date = CDate("1/1/1900")

            Dim objDTApplyFromAdj As New System.Data.DataTable
            ' Credits come from two queries filled into the same table: negative CR rows and
            ' negative-price cwod lines. The column aliases give both results the same three
            ' column names, so the second Fill appends rows under the first query's columns
            ' instead of adding new ones.
            mobj_SourceDataAdapter.SelectCommand.CommandText = "select ar_amount as adjamount, ar_reftype as adjref, ar_txdate as adjdate from cwar where ar_typetx = 'CR' and ar_amount < 0 and ar_ivn = " & objRowInv("ar_ivn") & " order by ar_txdate"
            mobj_SourceDataAdapter.Fill(objDTApplyFromAdj)
            mobj_SourceDataAdapter.SelectCommand.CommandText = "select (li_qty * li_price) as adjamount, 'CWOD Reversal' as adjref, li_lastchange as adjdate from cwod where li_price < 0 and li_ivn = " & objRowInv("ar_ivn") & " order by li_lastchange"
            mobj_SourceDataAdapter.Fill(objDTApplyFromAdj)

            For Each objRowApplyFromAdj As DataRow In objDTApplyFromAdj.Rows

                ' Credit amounts are summed as they are, so the total stays negative when credits
                ' exist. For example, a CR of -30 and a reversal of 1 × -10 give -40.
                dblAppliedFromAdj += objRowApplyFromAdj("adjamount")

                If strAppliedFromAdj_RefNo = "" Then
                    strAppliedFromAdj_RefNo = objRowApplyFromAdj("adjref").ToString.Trim
                Else
                    strAppliedFromAdj_RefNo = strAppliedFromAdj_RefNo & ", " & objRowApplyFromAdj("adjref").ToString.Trim
                End If

                If mobj_ConversionGateway.IsValidDate(objRowApplyFromAdj("adjdate")) Then
                    strAppliedFromAdj_TxDate = CDate(objRowApplyFromAdj("adjdate"))
                End If

            Next

            objDTApplyFromAdj.Dispose()

            ' Create the Invoice
            Dim invRow = mobj_DestTable_Invoice.NewInvoiceRow

            ' The invoice row is created now but added only after its line items are processed,
            ' once AmountPaid is known.
            invRow.ProfileID = SourceRow_Profile("memid").ToString.Trim
            invRow.InvoiceNum = CInt(objRowInv("ar_ivn"))
            invRow.TotalCost = CDec(objRowInv("ar_amount"))

            ' A null or invalid ar_txdate leaves the fixed floor date as the invoice date. That
            ' date also feeds DateDue, the line item dates and the payment dates below.
            If Not IsDBNull(objRowInv("ar_txdate")) Then
                If mobj_ConversionGateway.IsValidDate(objRowInv("ar_txdate")) Then
                    invRow.InvoiceDate = CDate(objRowInv("ar_txdate"))
                Else
                    invRow.InvoiceDate = CDate("1/1/1900")
                End If
            Else
                invRow.InvoiceDate = CDate("1/1/1900")
            End If

            invRow.Attention = (objRowInv("title").ToString.Trim & " " & objRowInv("firstname").ToString.Trim & " " & objRowInv("lastname").ToString.Trim).Trim
            invRow.BillToName = SourceRow_Profile("company").ToString.Trim
            invRow.BillToAddress1 = mobj_ConversionGateway.IFNull(SourceRow_Profile("address"), "").ToString.Trim
            invRow.BillToAddress2 = mobj_ConversionGateway.IFNull(SourceRow_Profile("address2"), "").ToString.Trim
            invRow.BillToCity = mobj_ConversionGateway.IFNull(SourceRow_Profile("city"), "").ToString.Trim
            invRow.BillToState = mobj_ConversionGateway.IFNull(SourceRow_Profile("state"), "").ToString.Trim

            ' Uses the same zip split as MapProfileDataRow: the first five characters, then
            ' anything from index 6 as the extension.
            If Len(SourceRow_Profile("zip").ToString.Trim) >= 5 Then
                invRow.BillToZip = SourceRow_Profile("zip").ToString.Trim.Substring(0, 5)
                If Len(SourceRow_Profile("zip").ToString.Trim) > 6 Then
                    invRow.BillToZipExt = SourceRow_Profile("zip").ToString.Trim.Substring(6)
                Else
                    invRow.BillToZipExt = ""
                End If
            Else
                invRow.BillToZip = ""
                invRow.BillToZipExt = ""
            End If

            invRow.DiscountAmount = 0

            ' An invalid due date falls back to the invoice date.
            If mobj_ConversionGateway.IsValidDate(objRowInv("ar_datedue")) Then
                invRow.DateDue = CDate(objRowInv("ar_datedue"))
            Else
                invRow.DateDue = invRow.InvoiceDate
            End If

            invRow.DateCreated = Date.Now
            invRow.DateChanged = Date.Now
            invRow.ChangedBy = "wc conversion"

            ' Add the invoice line items
            Dim objDTLineItems As New System.Data.DataTable
            ' Only non-voluntary line items with a positive price are converted; negative-price
            ' lines were already counted as credits above.
            mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from cwod where li_volntry = 0 and li_price > 0 and li_ivn = " & objRowInv("ar_ivn")

            mobj_SourceDataAdapter.Fill(objDTLineItems)

            Dim intLIRows As Integer = objDTLineItems.Rows.Count

            For Each objRowLI As DataRow In objDTLineItems.Rows

                Dim lineItemRow = mobj_DestTable_InvoiceLineItem.NewInvoiceLineItemRow

                ' Line item IDs come from the run-wide counter, not from the source.
                lineItemRow.LineItemID = mint_LineItemID
                lineItemRow.InvoiceNum = invRow.InvoiceNum

                Dim strItemID As String = ""

                strItemID = objRowLI("li_code").ToString.Trim

                ' The code is looked up in the hashtables filled by AddRevenueItem; a Hashtable
                ' returns Nothing for a key it does not hold.
                lineItemRow.ItemNum = mhst_RevItemNum(strItemID)
                lineItemRow.Item = strItemID
                lineItemRow.Descr = mhst_RevItemDescr(strItemID)
                ' Amount is price times quantity, and the Quantity column uses 1 when li_qty is
                ' null.
                lineItemRow.Amount = Val(objRowLI("li_price")) * Val(objRowLI("li_qty"))
                lineItemRow.UnitPrice = CDbl(objRowLI("li_price"))
                lineItemRow.Quantity = Val(mobj_ConversionGateway.IFNull(objRowLI("li_qty"), 1))
                lineItemRow.ApplyDate = invRow.InvoiceDate

                ' The service period starts and ends on the invoice date.
                lineItemRow.ServicePeriod_StartPeriod = lineItemRow.ApplyDate
                lineItemRow.ServicePeriod_EndPeriod = lineItemRow.ApplyDate

                lineItemRow.DateCreated = Date.Now
                lineItemRow.DateChanged = Date.Now
                lineItemRow.ChangedBy = "wc conversion"


                ' Tracks what remains unpaid on this line as payment and then credit are applied.
                Dim dblLineItemBalance As Double = lineItemRow.Amount

                mobj_DestTable_InvoiceLineItem.Rows.Add(lineItemRow)

                ' Apply applytoinv to the line items
                If dblApplyToInv > 0 And dblLineItemBalance > 0 Then
                    Dim iprow = mobj_DestTable_InvoicePayments.NewInvoicePaymentsRow
                    Dim phrow = mobj_DestTable_PaymentHeader.NewPaymentHeaderRow

                    iprow.PaymentID = mint_PaymentID
                    iprow.PaymentHeaderID = iprow.PaymentID
                    iprow.Refno = ""
                    iprow.Notes = strApplyToInv_RefNo

                    ' The payment type is inferred from the joined ref text. Card words are tested
                    ' first, then CASH, and anything else counts as a check. Because MC is matched
                    ' as a substring, any note containing those two letters is typed as a credit
                    ' card.
                    If iprow.Notes.ToUpper.Contains("VISA") _
                            Or iprow.Notes.ToUpper.Contains("MASTER") _
                            Or iprow.Notes.ToUpper.Contains("AMERICAN") _
                            Or iprow.Notes.ToUpper.Contains("MC") _
                            Or iprow.Notes.ToUpper.Contains("AMEX") _
                            Or iprow.Notes.ToUpper.Contains("DISCOVER") Then
                        iprow.PaymentTypeID = 3
                        iprow.PaymentType = "Credit Card"
                    ElseIf iprow.Notes.ToUpper.Contains("CASH") Then
                        iprow.PaymentTypeID = 1
                        iprow.PaymentType = "Cash"
                    Else
                        iprow.PaymentTypeID = 2
                        iprow.PaymentType = "Check"
                    End If

                    iprow.ProfileID = invRow.ProfileID

                    If dblApplyToInv > dblLineItemBalance Then
                        iprow.Amount = dblLineItemBalance
                    Else
                        iprow.Amount = dblApplyToInv
                    End If

                    dblAmountPaid += iprow.Amount
                    dblApplyToInv -= iprow.Amount
                    dblLineItemBalance -= iprow.Amount

                    iprow.InvoiceNumber = invRow.InvoiceNum
                    iprow.InvoiceLineItemID = lineItemRow.LineItemID

                    ' The latest payment date is used when one was found; otherwise the payment is
                    ' dated on the invoice date.
                    If strApplyToInv_TxDate > CDate("1/1/1900") Then
                        iprow.PaymentDate = strApplyToInv_TxDate
                    Else
                        iprow.PaymentDate = invRow.InvoiceDate
                    End If

                    iprow.ApplyDate = iprow.PaymentDate

                    iprow.DateCreated = Date.Now
                    iprow.DateChanged = Date.Now
                    iprow.ChangedBy = "wc conversion"

                    mobj_DestTable_InvoicePayments.Rows.Add(iprow)

                    ' Create the parent payment
                    phrow.PaymentHeaderID = iprow.PaymentID
                    ' Each payment row gets its own header with the same ID and amount, so headers
                    ' and payments match one to one.
                    phrow.PaymentTypeID = iprow.PaymentTypeID
                    phrow.ProfileID = invRow.ProfileID
                    phrow.Amount = iprow.Amount
                    phrow.PaymentDate = iprow.PaymentDate
                    phrow.ApplyDate = iprow.PaymentDate
                    phrow.DateCreated = Date.Now
                    phrow.DateChanged = Date.Now
                    phrow.ChangedBy = "wc conversion"

                    mobj_DestTable_PaymentHeader.Rows.Add(phrow)

                    ' The payment counter advances only when a payment row has been written.
                    mint_PaymentID += 1
                End If

                ' Apply any available credit to the line item
                If dblAppliedFromAdj < 0 And dblLineItemBalance > 0 Then
                    ' Credit is applied after payment, and only to what the payment left unpaid.
                    ' The credit total is negative, so each line takes whichever is closer to
                    ' zero: the remaining credit or minus the balance. For example, credits of -40
                    ' against a remaining balance of 30 give an adjustment of -30 and leave -10
                    ' for the next line.
                    Dim adjrow = mobj_DestTable_Adjustments.NewAdjustmentsRow

                    adjrow.AdjustmentID = mint_AdjustmentID
                    adjrow.ProfileID = invRow.ProfileID
                    adjrow.InvoiceNum = invRow.InvoiceNum
                    adjrow.InvoiceLineItemID = lineItemRow.LineItemID
                    adjrow.AdjustmentTypeID = 1
                    adjrow.AdjustmentType = "CWAR CR"

                    adjrow.ReferenceNum = strAppliedFromAdj_RefNo

                    ' The adjustment is dated on the latest valid credit date, or on the fixed
                    ' floor date when none was valid; unlike payments, it does not fall back to
                    ' the invoice date.
                    adjrow.AdjustmentDate = strAppliedFromAdj_TxDate

                    adjrow.ApplyDate = adjrow.AdjustmentDate
                    adjrow.Descr = ""

                    If dblAppliedFromAdj < -dblLineItemBalance Then
                        adjrow.AdjustmentAmount = -dblLineItemBalance
                    Else
                        adjrow.AdjustmentAmount = dblAppliedFromAdj
                    End If

                    dblAppliedFromAdj -= adjrow.AdjustmentAmount
                    dblLineItemBalance += adjrow.AdjustmentAmount

                    adjrow.DateCreated = Date.Now
                    adjrow.DateChanged = Date.Now
                    adjrow.ChangedBy = "wc conversion"

                    mobj_DestTable_Adjustments.Rows.Add(adjrow)

                    mint_AdjustmentID += 1
                End If
                ' Increased for every line item, whether or not a payment or credit was applied to
                ' it.
                mint_LineItemID += 1
            Next

            objDTLineItems.Dispose()

            ' AmountPaid is the sum of the payment rows only; credits are recorded as adjustments
            ' and do not change it.
            invRow.AmountPaid = dblAmountPaid
            mobj_DestTable_Invoice.Rows.Add(invRow)
        Next


        objDTTransactions.Dispose()

    End Sub


    ''' <summary>
    ''' Queues one MemberActivity row. The callers in MapProfileDataRow pass the activity name with
    ''' its type ID and have already checked the date.
    ''' </summary>
    Private Sub AddMemberActivity(ByVal intProfileID As Int32, _
                                  ByVal strType As String, _
                                  ByVal dteActivityDate As DateTime, _
                                  ByVal intActivityTypeID As Int32, _
                                  Optional ByVal strDesc As String = "")

        Dim dRowMA As dsMemberActivity.MemberActivityRow 'This is a way for the application to utilize the recordsource

        dRowMA = mobj_DestTable_MemberActivity.NewMemberActivityRow
        dRowMA.ProfileID = intProfileID
        dRowMA.ActivityTypeID = intActivityTypeID
        dRowMA.ActivityType = strType
        dRowMA.ActivityDate = dteActivityDate
        dRowMA.Descr = strDesc
        dRowMA.DateChanged = Date.Now
        dRowMA.DateCreated = Date.Now
        dRowMA.ChangedBy = "wc conversion"
        mobj_DestTable_MemberActivity.Rows.Add(dRowMA)

    End Sub


    ''' <summary>
    ''' Formats a value of exactly ten characters as (XXX) XXX-XXXX and returns anything else
    ''' unchanged, including numbers that already contain punctuation. For example, 1234567890 gives
    ''' (123) 456-7890. The parameter is an Object, so Length and the string functions are resolved
    ''' at run time.
    ''' </summary>
    Private Function FormatPhone(ByVal strPhone As Object) As String

        If strPhone.Length = 10 Then
            strPhone = "(" & Left(strPhone, 3) & ") " & Mid(strPhone, 4, 3) & "-" & Mid(strPhone, 7, 4)
        End If

        Return strPhone

    End Function

    '==================================================================================================================
    '   SUB:  DeleteListingWithoutProfile
    '------------------------------------------------------------------------------------------------------------------
    '
    ' PROLOGUE:
    '
    '   Delete from the Listing Table where ProfileID is not in the Profile Table
    '
    '------------------------------------------------------------------------------------------------------------------
    ' EVENTS:
    '
    '  Private Sub DeleteListingWithoutProfile()
    '
    '==================================================================================================================
    Private Sub DeleteListingWithoutProfile()

        ' Runs directly against the destination database, using its own SqlConnection, after the
        ' Populate calls. It removes listings whose ProfileID matches no profile, such as listings
        ' for companies the profile query filtered out.
        Try

            Const strDeleteSQL As String = "delete from listing where profileid not in (select profileid from profile)"


            Dim conn As New System.Data.SqlClient.SqlConnection(mstr_DestinationConnectionString)
            conn.Open()

            Dim comm As New System.Data.SqlClient.SqlCommand
            comm.Connection = conn

            comm.CommandText = strDeleteSQL
            comm.ExecuteNonQuery()


        Catch ex As Exception

            Throw New Exception(ex.GetBaseException.ToString)

        End Try

    End Sub


    '==================================================================================================================
    '   SUB:  AddRevenueItem
    '------------------------------------------------------------------------------------------------------------------
    ' EVENTS:
    '
    '  Private Sub AddRevenueItem()
    '
    ' PARAMETERS:
    '
    '   None
    '
    '==================================================================================================================
    Private Sub AddRevenueItem()

        ' Loads cwgs into revenue items numbered 1, 2, 3 in source order. Blank codes are skipped,
        ' and a repeated code keeps its first row because the hashtable check runs before the add.
        ' The two hashtables filled here are what AddTransactions uses to turn li_code into an
        ' ItemNum and a description.
        Dim objRevenueTable As New System.Data.DataTable 'This is how the program will talk to the dbf file
        Dim objDFRevItems As New DsRevenueItems.RevenueItemsDataTable

        mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from cwgs"
        mobj_SourceDataAdapter.Fill(objRevenueTable)

        Dim dRow As DsRevenueItems.RevenueItemsRow
        Dim intItemNum As Int32 = 1

        For Each objRow As DataRow In objRevenueTable.Rows

            If objRow("gs_code").ToString.Trim <> "" Then

                If Not mhst_RevItemNum.Contains(objRow("gs_code").ToString.Trim) Then

                    dRow = objDFRevItems.NewRevenueItemsRow

                    dRow.ItemNum = intItemNum
                    dRow.ItemName = objRow("gs_code").ToString.Trim
                    dRow.Descr = objRow("gs_text").ToString.Trim
                    ' Any description that contains DUES, in any case, marks the item as a dues
                    ' type.
                    If dRow.Descr.ToString.ToUpper.IndexOf("DUES") >= 0 Then
                        dRow.DuesType = True
                    Else
                        dRow.DuesType = False
                    End If
                    dRow.UnitPrice = Val(objRow("gs_price").ToString.Trim)
                    dRow.CreditAccount = mobj_ConversionGateway.IFNull(objRow("gs_glcode"), "").ToString.Trim
                    ' gs_inactive must convert through CBool; a null value makes CBool raise.
                    dRow.Inactive = CBool(objRow("gs_inactive"))
                    dRow.DateCreated = Date.Now
                    dRow.DateChanged = Date.Now

                    objDFRevItems.Rows.Add(dRow)

                    ' Both hashtables are keyed by the trimmed code, so the lookups in
                    ' AddTransactions, which also trim li_code, match.
                    mhst_RevItemNum.Add(objRow("gs_code").ToString.Trim, dRow.ItemNum)
                    mhst_RevItemDescr.Add(objRow("gs_code").ToString.Trim, dRow.Descr)

                    intItemNum += 1

                End If

            End If

        Next

        objRevenueTable.Dispose()

        '--- Write the Revenue Items --------------------------------------------------------------------------------------------------------
        mobj_ConversionGateway.PopulateRevenueItemsTable(objDFRevItems, True, False, Nothing)

    End Sub


    Private Sub AddProfileCustomFields(ByVal intProfileID As Int32, _
                                       ByVal strFieldValue As String, _
                                       ByVal intFieldID As Int32)

        ' Queues one custom field value for a profile; MapProfileDataRow uses field ID 1 for
        ' sponsor and 2 for salesperson.
        Try

            Dim dRowCustomFields As dsProfileCustomFields.ProfileCustomFieldsRow
            dRowCustomFields = mobj_DestTable_ProfileCustomFields.NewProfileCustomFieldsRow

            dRowCustomFields.CustomFieldID = intFieldID
            dRowCustomFields.ProfileID = intProfileID
            dRowCustomFields.FieldValue = strFieldValue

            mobj_DestTable_ProfileCustomFields.Rows.Add(dRowCustomFields)

        Catch ex As Exception

            Throw New Exception(ex.GetBaseException.ToString)

        End Try

    End Sub

    ''' <summary>
    ''' Builds one secondary address row, with ProfileDefault False and start and end dates set to
    ''' the fixed floor date. strAddressType, compared without regard to case, decides which source
    ''' columns are read.
    ''' </summary>
    Private Sub MapAddress(ByVal Source_AddrRow As DataRow, ByVal strAddressType As String, ByVal intProfileID As Int32)

        Dim dRowAddr As dsProfileAddress.ProfileAddressRow 'This is a way for the application to utilize the recordsource

        dRowAddr = mobj_DestTable_ProfileAddress.NewProfileAddressRow

        dRowAddr.BeginEdit()

        dRowAddr.ProfileID = intProfileID
        dRowAddr.ProfileDefault = False
        dRowAddr.AddressType = strAddressType

        dRowAddr.County = ""
        dRowAddr.Descr = ""
        dRowAddr.EndDate = CDate("1/1/1900")
        dRowAddr.StartDate = CDate("1/1/1900")
        dRowAddr.DateChanged = Date.Now
        dRowAddr.DateCreated = Date.Now

        ' A type not listed here leaves the address columns unset, but the row is still added.
        Select Case strAddressType.ToUpper

            Case "MAILING"

                dRowAddr.AddressTypeID = 2
                ' For Mailing, the PO text from address2 becomes Address1, while city, state,
                ' country and zip are shared with the main address.
                dRowAddr.Address1 = Source_AddrRow("address2").ToString.Trim
                dRowAddr.Address2 = ""
                dRowAddr.City = Source_AddrRow("city").ToString.Trim
                dRowAddr.State = Source_AddrRow("state").ToString.Trim
                dRowAddr.Country = Source_AddrRow("countrycode").ToString.Trim

                If Len(Source_AddrRow("Zip").ToString.Trim) >= 5 Then
                    dRowAddr.Zip = Source_AddrRow("Zip").ToString.Trim.Substring(0, 5)
                    If Len(Source_AddrRow("Zip").ToString.Trim) > 6 Then
                        dRowAddr.ZipExt = Source_AddrRow("Zip").ToString.Trim.Substring(6)
                    Else
                        dRowAddr.ZipExt = ""
                    End If
                Else
                    dRowAddr.Zip = ""
                    dRowAddr.ZipExt = ""
                End If

            Case "MAILINGREP"

                dRowAddr.AddressType = "Mailing"
                dRowAddr.AddressTypeID = 2
                dRowAddr.Address1 = Source_AddrRow("r_address2").ToString.Trim
                dRowAddr.Address2 = ""
                dRowAddr.City = Source_AddrRow("r_city").ToString.Trim
                dRowAddr.State = Source_AddrRow("r_state").ToString.Trim
                dRowAddr.Country = ""

                If Len(Source_AddrRow("r_zip").ToString.Trim) >= 5 Then
                    dRowAddr.Zip = Source_AddrRow("r_zip").ToString.Trim.Substring(0, 5)
                    If Len(Source_AddrRow("r_zip").ToString.Trim) > 6 Then
                        dRowAddr.ZipExt = Source_AddrRow("r_zip").ToString.Trim.Substring(6)
                    Else
                        dRowAddr.ZipExt = ""
                    End If
                Else
                    dRowAddr.Zip = ""
                    dRowAddr.ZipExt = ""
                End If

            Case "BILLING"

                dRowAddr.AddressTypeID = 4

                ' When both BillAdd lines are blank, the sub exits before EndEdit and Add, so no
                ' billing row is written and the new row is discarded.
                If Source_AddrRow("BillAdd").ToString.Trim = "" AndAlso Source_AddrRow("BillAdd2").ToString.Trim = "" Then
                    Exit Sub
                Else
                    dRowAddr.Address1 = Source_AddrRow("BillAdd").ToString.Trim
                    dRowAddr.Address2 = Source_AddrRow("BillAdd2").ToString.Trim
                    dRowAddr.City = Source_AddrRow("BillCity").ToString.Trim
                    dRowAddr.State = Source_AddrRow("BillSt").ToString.Trim
                    dRowAddr.Country = ""

                    If Len(Source_AddrRow("BillZip").ToString.Trim) >= 5 Then
                        dRowAddr.Zip = Source_AddrRow("BillZip").ToString.Trim.Substring(0, 5)
                        If Len(Source_AddrRow("BillZip").ToString.Trim) > 6 Then
                            dRowAddr.ZipExt = Source_AddrRow("BillZip").ToString.Trim.Substring(6)
                        Else
                            dRowAddr.ZipExt = ""
                        End If
                    Else
                        dRowAddr.Zip = ""
                        dRowAddr.ZipExt = ""
                    End If
                End If

        End Select

        dRowAddr.EndEdit()
        mobj_DestTable_ProfileAddress.Rows.Add(dRowAddr)

    End Sub

    ''' <summary>
    ''' Adds an address row built from the rep's r_ fields, but only when r_address or r_address2
    ''' has text. The type name sets AddressTypeID for Mailing, Home and Billing.
    ''' </summary>
    Private Sub MapAddress_FromRep(ByVal Source_AddrRow As DataRow, ByVal strAddressType As String, ByVal intProfileID As Int32)

        Dim objDTBillingAddress As New System.Data.DataTable

        If Source_AddrRow("r_address").ToString.Trim <> "" OrElse Source_AddrRow("r_address2").ToString.Trim <> "" Then
            '-------------------
            ' Billing Address
            '-------------------

            Dim dRowAddr As dsProfileAddress.ProfileAddressRow 'This is a way for the application to utilize the recordsource

            dRowAddr = mobj_DestTable_ProfileAddress.NewProfileAddressRow

            dRowAddr.BeginEdit()

            Select Case strAddressType.ToUpper

                Case "MAILING"
                    dRowAddr.AddressTypeID = 2
                Case "HOME"
                    dRowAddr.AddressTypeID = 3
                Case "BILLING"
                    dRowAddr.AddressTypeID = 4

            End Select

            dRowAddr.Address1 = Source_AddrRow("r_address").ToString.Trim
            dRowAddr.Address2 = Source_AddrRow("r_address2").ToString.Trim
            dRowAddr.AddressType = strAddressType
            dRowAddr.City = Source_AddrRow("r_city").ToString.Trim
            dRowAddr.State = Source_AddrRow("r_state").ToString.Trim
            dRowAddr.Country = ""
            dRowAddr.County = ""
            dRowAddr.Descr = ""
            dRowAddr.EndDate = CDate("1/1/1900")
            dRowAddr.ProfileID = intProfileID
            dRowAddr.StartDate = CDate("1/1/1900")
            dRowAddr.ProfileDefault = False
            dRowAddr.DateCreated = Date.Now
            dRowAddr.DateChanged = Date.Now

            If Len(Source_AddrRow("r_Zip").ToString.Trim) >= 5 Then
                dRowAddr.Zip = Source_AddrRow("r_Zip").ToString.Trim.Substring(0, 5)
                If Len(Source_AddrRow("r_Zip").ToString.Trim) > 6 Then
                    dRowAddr.ZipExt = Source_AddrRow("r_Zip").ToString.Trim.Substring(6)
                Else
                    dRowAddr.ZipExt = ""
                End If
            Else
                dRowAddr.Zip = ""
                dRowAddr.ZipExt = ""
            End If

            dRowAddr.EndEdit()
            mobj_DestTable_ProfileAddress.Rows.Add(dRowAddr)

            objDTBillingAddress.Dispose()

        End If

    End Sub

    '==================================================================================================================
    '   SUB:  AddUsers
    '------------------------------------------------------------------------------------------------------------------
    ' EVENTS:
    '
    '  Private Sub AddUsers()
    '
    '==================================================================================================================
    Private Sub AddUsers()

        ' Writes two fixed login rows, numbered 1 and 2 and both with ProfileId 0, before any
        ' other data.
        Dim dfUsers As New DsUsers.UsersDataTable
        Dim dRow As DsUsers.UsersRow
        Dim intUserNum As Int32 = 1

        dRow = dfUsers.NewUsersRow()
        dRow.ProfileId = 0
        dRow.UserNum = intUserNum
        dRow.UserName = "wlcadmin"
        dRow.FullName = "Belbenix Support Account"
        dRow.Pass = "<SUPPORT_ACCOUNT_PASSWORD>"
        dRow.DateCreated = Date.Now
        dRow.DateChanged = Date.Now
        dfUsers.Rows.Add(dRow)

        intUserNum += 1

        dRow = dfUsers.NewUsersRow()
        dRow.ProfileId = 0
        dRow.UserNum = intUserNum
        dRow.UserName = "admin"
        dRow.FullName = "Administrator **INACTIVATE THIS ACCOUNT**"
        dRow.Pass = "<ADMIN_ACCOUNT_PASSWORD>"
        dRow.DateCreated = Date.Now
        dRow.DateChanged = Date.Now

        dfUsers.Rows.Add(dRow)

        mobj_ConversionGateway.PopulateUsersTable(dfUsers, True, False, Nothing)

    End Sub


    ''' <summary>
    ''' Finds the names of every group the rep belongs to, through cwgd rows carrying the repid, and
    ''' maps each non-blank name as an affiliation of the individual's profile with type 0.
    ''' </summary>
    Private Function AffPro_Groups(ByVal intRepID As Int32, ByVal intProfileID As Int32) As Object

        Dim objDtGroups As New System.Data.DataTable 'This is how the program will talk to the dbf file

        mobj_SourceDataAdapter.SelectCommand.CommandText = "SELECT g_name FROM cwgm WHERE cwgm.g_pk in (SELECT gd_g_pk FROM cwgd WHERE cwgd.gd_repid =" & intRepID.ToString & ")"
        mobj_SourceDataAdapter.Fill(objDtGroups)

        For i As Integer = 0 To objDtGroups.Rows.Count - 1

            If objDtGroups.Rows(i).Item("g_name").ToString.Trim <> "" Then
                MapAffPro(intProfileID, objDtGroups.Rows(i).Item("g_name").ToString.Trim, 0)
            End If

        Next

        objDtGroups.Dispose()

    End Function

#End Region


End Class
