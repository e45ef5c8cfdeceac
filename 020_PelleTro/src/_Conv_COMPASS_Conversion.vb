' Copies member records from an OLE DB source database into a destination database by filling
' typed DataTables in memory and handing them to a conversion gateway's Populate methods. Callers
' set both connection strings, pass a StatusMessage to SetStatusMessage, call InitializeConversion
' and then RunConversion. RunConversion loads listing categories and committees, walks each
' organization row and its individuals through MapProfileDataRow, which in turn fills addresses,
' affiliations, custom fields, activities and transactions, and then writes the collected tables
' and links parent and subsidiary organizations. Shared counters and lookup tables keep the IDs of
' these rows consistent with one another.
Imports PelleTro.Belbenix_Conversion
Imports System.data.oledb
Imports PelleTro.Belbenix_Conversion.mcsEventArgs

#Region " Compass Conversion "
Public Class _Conv_COMPASS_Conversion
    ''' <summary>
    ''' Gateway to the destination database, created in InitializeConversion; it supplies IFNull and
    ''' IsValidDate and performs every Populate call, so no mapping method can run before
    ''' InitializeConversion.
    ''' </summary>
    Private mobj_ConversionGateway As Belbenix_Conversion
    Private mstr_SourceConnectionString As String = ""
    Private mstr_DestinationConnectionString As String = ""
    ''' <summary>
    ''' One connection and one adapter are reused for every source query; SetSourceQuery or a direct
    ''' CommandText assignment replaces the command text before each Fill.
    ''' </summary>
    Private mobj_SourceConnectionObject As OleDbConnection
    Private mobj_SourceDataAdapter As OleDbDataAdapter
    ''' <summary>
    ''' Carries the source row and the destination profile row by reference; objConv_OnNewProfileRow
    ''' in this class handles it.
    ''' </summary>
    Public Event OnNextProfileRow(ByRef SourceRow As DataRow, ByRef DestinationRow As dsProfile.ProfileRow)
    ''' <summary>
    ''' Source tables kept as fields are filled by DataAdapter.Fill, which appends rows to whatever
    ''' a table already holds, so each of them is meant to be filled once per run.
    ''' </summary>
    Private mobj_SourceTable_Profile As New DataTable
    Private mobj_DestTable_Profile As New dsProfile.ProfileDataTable
    Private mobj_DestTable_ProfileAddress As New dsProfileAddress.ProfileAddressDataTable
    Private mobj_DestTable_ProfileNotes As New dsProfileNotes.ProfileNotesDataTable

    ''' <summary>
    ''' Maps an organization's trimmed upper-case sort_by key to its ProfileId; it prevents
    ''' duplicate organizations and is the lookup AddListing, AddBilling and
    ''' MapParentSubsidiaryRelation use to attach their rows to profiles.
    ''' </summary>
    Private mhst_ORG As New Hashtable
    ''' <summary>
    ''' Keyed by upper-case mem_keynam; Fill_mhst_BUSDESC fills it and AddListing reads it for the
    ''' listing description.
    ''' </summary>
    Private mhst_BUSDESC As New Hashtable
    ''' <summary>
    ''' Upper-case organization names read back from the destination by FillCompanyArrayList;
    ''' MapParentSubsidiaryRelation relates two organizations only when both names are here.
    ''' </summary>
    Private marl_Company As New ArrayList
    ''' <summary>
    ''' Upper-case indkeys already converted, so an individual reached through more than one
    ''' organization row becomes a single profile.
    ''' </summary>
    Private marl_IND As New ArrayList
    ''' <summary>
    ''' ind_status of the individual currently being mapped; RunConversion sets it just before
    ''' MapProfileDataRow, which reads it for the Member Employee affiliation and the relation
    ''' flags.
    ''' </summary>
    Private mstr_INDStatus As String = ""
    ''' <summary>
    ''' Contact name from the current organization's billing address; it is cleared when a new
    ''' organization row is created and compared with each individual's first and last name that
    ''' follows.
    ''' </summary>
    Private mstr_BillingContact As String = ""

    Private mobj_SourceTable_ListingCategory As New DataTable
    Private mobj_DestTable_ListingCategory As New dsListingCategory.ListingCategoryDataTable

    Private mobj_SourceTable_Listing As New DataTable
    Private mobj_DestTable_Listing As New dsListing.ListingDataTable
    ''' <summary>
    ''' Trimmed business category description to CategoryID, filled by AddListingCategory and read
    ''' by AddListing, so categories must be loaded before listings.
    ''' </summary>
    Private mhst_CatDesc As New Hashtable

    Private mobj_SourceTable_Billing As New DataTable
    Private mobj_DestTable_Billing As New dsBilling.BillingDataTable
    Private mobj_DestTable_RevenueItem As New DsRevenueItems.RevenueItemsDataTable

    Private mobj_SourceTable_Contact As New DataTable
    Private mobj_DestTable_Contact As New dsContact.ContactDataTable

    Private mobj_DestTable_AffPro As New DsAffPro.AffProDataTable
    Private mobj_DestTable_Affiliation As New dsAffiliation1.AffiliationDataTable
    ''' <summary>
    ''' Affiliation codes already added to the affiliation table, stored upper-case apart from the
    ''' fixed Member and All entries, so each code gets one affiliation row no matter how many
    ''' profiles use it.
    ''' </summary>
    Private marl_Aff As New ArrayList

    Private mobj_DestTable_MemberActivity As New dsMemberActivity.MemberActivityDataTable

    Private mobj_SourceTable_Committee As New DataTable
    Private mobj_DestTable_Committee As New DsCommittee.CommitteeDataTable

    Private mobj_SourceTable_CommitteeMember As New DataTable
    Private mobj_DestTable_CommitteeMember As New DsCommitteeMember.CommitteeMemberDataTable
    ''' <summary>
    ''' Running ID for committee member rows, shared across all individuals so IDs do not repeat
    ''' within a run.
    ''' </summary>
    Private mint_CommitteeMemberID As Integer = 1

    Private mobj_DestTable_ProfileCustomFields As New dsProfileCustomFields.ProfileCustomFieldsDataTable
    Private mobj_SourceTable_Users As New DataTable
    Private mobj_DestTable_Users As New DsUsers.UsersDataTable
    Private mobj_Message As StatusMessage
    ''' <summary>
    ''' Next organization ProfileId, starting at 1; individuals draw from a separate range starting
    ''' at 10001, so the two sets of IDs stay apart while there are fewer than 10001 organization
    ''' numbers.
    ''' </summary>
    Private mint_ORGNumber As Integer = 1
    ''' <summary>
    ''' Next individual ProfileId; it is read as the current individual's ID by MapProfileDataRow
    ''' and AddCommitteeMember and only advanced after both have run.
    ''' </summary>
    Private mint_INDNumber As Integer = 10001

    ''' <summary>
    ''' Each First flag marks whether the matching per-profile batch is the first one sent to the
    ''' gateway in this run; the flag is passed as the second argument and then cleared, so only the
    ''' first batch of each table gets True.
    ''' </summary>
    Private mbol_FirstProfileRelationInsert As Boolean = True
    Private mbol_FirstMemberInsert As Boolean = True
    Private mbol_FirstBillingInsert As Boolean = True
    ''' <summary>
    ''' Line item and payment IDs run across all invoices of all profiles, so each invoice's rows
    ''' continue the numbering of the previous one.
    ''' </summary>
    Private mint_LineItemID As Integer = 1
    Private mint_PaymentID As Integer = 1
    Private mbol_FirstInvoiceInsert As Boolean = True
    Private mbol_FirstInvoiceLineItemInsert As Boolean = True
    Private mbol_FirstInvoicePaymentInsert As Boolean = True
    Private mbol_FirstPaymentHeaderInsert As Boolean = True
    ''' <summary>
    ''' Invoice numbers already converted for any profile; AddTransactions skips an invoice number
    ''' seen before.
    ''' </summary>
    Private marl_InvNo As New ArrayList
    Private mbol_FirstAdjustmentInsert As Boolean = True
    ''' <summary>
    ''' SQL list fragment placed as text after "not in" in the profile and billing queries;
    ''' RunConversion sets it before either query runs.
    ''' </summary>
    Private mstr_StatusCodesOmitted As String = ""

#Region " Properties "
#Region " Source DB Connection String "
    Public Property SourceConnectionString() As String
        Get
            Return mstr_SourceConnectionString
        End Get
        Set(ByVal Value As String)
            mstr_SourceConnectionString = Value
        End Set
    End Property
#End Region

#Region " Destination DB Connection String "
    Public Property DestinationConnectionString() As String
        Get
            Return mstr_DestinationConnectionString
        End Get
        Set(ByVal Value As String)
            mstr_DestinationConnectionString = Value
        End Set
    End Property
#End Region
#End Region

#Region " Initialize Conversion "
    ''' <summary>
    ''' Builds the source connection, adapter and command and the destination gateway from the
    ''' current connection strings, so the strings must be set before this call and a later change
    ''' to them needs another call.
    ''' </summary>
    Public Sub InitializeConversion()
        Try

            mobj_SourceConnectionObject = New OleDbConnection(mstr_SourceConnectionString)
            mobj_SourceDataAdapter = New OleDbDataAdapter
            mobj_SourceDataAdapter.SelectCommand = New OleDbCommand
            mobj_SourceDataAdapter.SelectCommand.Connection = mobj_SourceConnectionObject
            ' Allows each source query up to 360 seconds.
            mobj_SourceDataAdapter.SelectCommand.CommandTimeout = 360
            mobj_ConversionGateway = New Belbenix_Conversion(mstr_DestinationConnectionString)

        Catch ex As Exception
            Throw ex
        End Try
    End Sub
#End Region

#Region " Set Status Message "
    ''' <summary>
    ''' RunConversion and the mapping methods log through this object, so it must be set before
    ''' RunConversion.
    ''' </summary>
    Public Sub SetStatusMessage(ByVal StatusMessage As StatusMessage)
        mobj_Message = StatusMessage
    End Sub

    ''' <summary>
    ''' Replaces the shared command's text and binds arrValues in order to its "?" placeholders; OLE
    ''' DB parameters are positional, so the values must be given in the same order as the
    ''' placeholders in the text.
    ''' </summary>
    Private Sub SetSourceQuery(ByVal strCommandText As String, ByVal ParamArray arrValues() As Object)
        mobj_SourceDataAdapter.SelectCommand.CommandText = strCommandText
        ' Removes the previous query's parameters so that none carry over to a query with fewer
        ' placeholders.
        mobj_SourceDataAdapter.SelectCommand.Parameters.Clear()
        For Each objValue As Object In arrValues
            mobj_SourceDataAdapter.SelectCommand.Parameters.AddWithValue("?", objValue)
        Next
    End Sub
#End Region

#Region " Run Conversion "
    ''' <summary>
    ''' Runs the whole conversion in a fixed order: categories and committees first, then
    ''' organizations and their individuals, then listings and billing once every organization ID is
    ''' known, then the gateway writes, clean-up deletes and parent/subsidiary relations.
    ''' </summary>
    Public Sub RunConversion()
        Try
            mobj_Message.AddMessage("Conversion Started:  " & Date.Now.ToString.Trim & " PID:  " & Process.GetCurrentProcess.Id, StatusMessage.MessageType.Message)
            ' Must be set before the profile query below and before AddBilling, both of which
            ' build their SQL from it.
            mstr_StatusCodesOmitted = "('99')"
            ' Categories must exist before AddListing reads mhst_CatDesc, and committees are
            ' loaded before any committee member is mapped. Neither method uses SetSourceQuery, so
            ' no parameters are left on the command when the query below sets CommandText
            ' directly.
            AddListingCategory()
            AddCommittee()
            ' The subquery collapses membill rows per name and equity category/factor, taking the
            ' earliest join date, lowest status and latest last_paid, so one organization can
            ' appear on several rows. Rows are ordered by last_paid descending, so the duplicate
            ' check below keeps the most recently paid row.
            mobj_SourceDataAdapter.SelectCommand.CommandText = "select memb.*, mbill.*, memsale.orig_sale from memb inner join (select name, MIN(join_date) as join_date, MIN(membill.status) as status, MAX(membill.last_paid) as last_paid, membill.equity_cat, membill.equity_fac from membill left outer join mstat_cb on mstat_cb.Status = membill.status and membill.status not in" & mstr_StatusCodesOmitted & "group by name, membill.equity_cat, membill.equity_fac) as mbill on memb.sort_by = mbill.name left outer join memsale on memb.name = memsale.name where mbill.status not in" & mstr_StatusCodesOmitted & " and memb.ID > '000000' order by last_paid desc "
            ' All organization rows are loaded before the loop, so the source queries the loop
            ' runs through SetSourceQuery do not disturb this result.
            mobj_SourceDataAdapter.Fill(mobj_SourceTable_Profile)

            Dim objRow_Profile As DataRow
            Dim objProfileRow As dsProfile.ProfileRow
            For Each objRow_Profile In mobj_SourceTable_Profile.Rows

                ' A row becomes a profile only when its sort_by key is new and both name and
                ' status are non-blank; the individuals query below still runs for a row that
                ' fails this test.
                If Not mhst_ORG.Contains(objRow_Profile.Item("sort_by").ToString.Trim.ToUpper) And objRow_Profile.Item("name").ToString.Trim <> "" And objRow_Profile.Item("status").ToString.Trim <> "" Then
                    objProfileRow = mobj_DestTable_Profile.NewProfileRow ' ** Create a new profile object
                    mstr_BillingContact = ""
                    objProfileRow.ProfileId = mint_ORGNumber ' ** Set the ProfileId of the profile
                    ' Status 1 sets Member and Active, 3 sets Prospect and Prospective, 90 sets
                    ' Cancelled; any other value sets none of them. Member has to be set here
                    ' because MapProfileDataRow reads it to decide on member records and
                    ' transactions.
                    Select Case CInt(objRow_Profile.Item("status")) ' ** Set row as Member, Prospect, or other cust status
                        Case 1
                            objProfileRow.Member = True
                            objProfileRow.CustStatus = "Active"
                        Case 3
                            objProfileRow.Prospect = True
                            objProfileRow.CustStatus = "Prospective"
                        Case 90
                            objProfileRow.CustStatus = "Cancelled"
                    End Select

                    ' Populate the Profile Row data
                    objProfileRow = MapProfileDataRow(objRow_Profile, objProfileRow, True, Nothing, "")

                    ' ** Hash Table of Imis_ID to profileId. ProfileRelations uses this.
                    mhst_ORG.Add(objRow_Profile.Item("sort_by").ToString.Trim.ToUpper, objProfileRow.ProfileId)

                    ' The profile row stays in memory until PopulateProfileTable after the loop.
                    mobj_DestTable_Profile.Rows.Add(objProfileRow)
                End If

                Dim dtbl_Ind As New DataTable
                ' Fetches the individuals whose Mem_KeyNam equals this organization's sort_by key.
                SetSourceQuery("select id, indkey, aff_list, fname, mi, lname, title, pname, fname2, gender, email, addr1, city, st, zip, country, phone1, ext, fax, email from ind WHERE Mem_KeyNam = ? group by id, ind.indkey, aff_list, fname, mi, lname, title, pname, fname2, gender, email, addr1, city, st, zip, country, phone1, ext, fax, email", CType(objRow_Profile.Item("Sort_By"), String).Trim)
                mobj_SourceDataAdapter.Fill(dtbl_Ind)
                Dim objRow_Ind As DataRow

                Dim objProfileRow_Ind As dsProfile.ProfileRow
                For Each objRow_Ind In dtbl_Ind.Rows

                    ' Each indkey is converted once, upper-cased and trimmed, even when several
                    ' organization rows list the same person.
                    If Not marl_IND.Contains(objRow_Ind("indkey").ToString.Trim.ToUpper) Then
                        marl_IND.Add(objRow_Ind("indkey").ToString.Trim.ToUpper)

                        ' Logs the indkey and the position of its first double quote, or -1 when
                        ' it has none.
                        mobj_Message.AddMessage("INDKEY " & objRow_Ind("indkey").ToString.Trim & " " & objRow_Ind("indkey").ToString.Trim.IndexOf("""").ToString, StatusMessage.MessageType.Message)

                        Dim strRepStatus As String = "" ' ** Format is ind_status-rep_status
                        mstr_INDStatus = ""

                        Dim dtbl_IndAff As New DataTable
                        ' One aggregated row per indkey: the lowest ind_status and the highest
                        ' contact value.
                        SetSourceQuery("select min(ind_status) as ind_status, max(contact) as rep_status from indaff WHERE indkey = ? group by indkey", CType(objRow_Ind("indkey"), String).Trim)
                        mobj_SourceDataAdapter.Fill(dtbl_IndAff)
                        Dim objRow_IndAff As DataRow
                        For Each objRow_IndAff In dtbl_IndAff.Rows
                            ' Joins the two values with a hyphen, e.g. ind_status K and contact Y
                            ' give "K-Y"; with no indaff row both stay empty. This string becomes
                            ' the individual's CustStatus.
                            strRepStatus = objRow_IndAff.Item("ind_status").ToString.Trim() & "-" & objRow_IndAff.Item("rep_status").ToString.Trim()
                            mstr_INDStatus = objRow_IndAff.Item("ind_status").ToString.Trim
                        Next

                        mobj_Message.AddMessage("    Status:  " & strRepStatus, StatusMessage.MessageType.Message)

                        objProfileRow_Ind = mobj_DestTable_Profile.NewProfileRow
                        ' Takes the current individual number; MapProfileDataRow and
                        ' AddCommitteeMember read the same field, so it must not change before
                        ' both have run.
                        objProfileRow_Ind.ProfileId = mint_INDNumber ' ** Set the ProfileId of the profile

                        ' Populate the Profile Row data
                        objProfileRow_Ind = MapProfileDataRow(objRow_Profile, objProfileRow_Ind, False, objRow_Ind, strRepStatus)

                        ' Runs before mint_INDNumber is advanced because AddCommitteeMember uses
                        ' that field as the member's ProfileID.
                        AddCommitteeMember(objRow_Ind.Item("indKey").ToString(), mint_ORGNumber)
                        mobj_DestTable_Profile.Rows.Add(objProfileRow_Ind)
                        ' Advancing here, after the row and its relations and committee rows are
                        ' built, gives the next individual a fresh ID.
                        mint_INDNumber = mint_INDNumber + 1
                    End If

                Next

                ' Advances after the individuals are handled, so every relation and committee row
                ' built for this organization's people carries the same organization number.
                mint_ORGNumber = mint_ORGNumber + 1

            Next

            ' Listings and billing rows are built after the loop because they look up ProfileIds
            ' in mhst_ORG, which is complete only now.
            AddListing()

            AddBilling()
            ''''''''''''''''''' Make Proc calls here to fill the tables. 
            mobj_ConversionGateway.ClearAllAffProRecords(Nothing)

            ' Individuals' relation, member and transaction rows were already written during the
            ' loop; the remaining batched tables are written here.
            mobj_ConversionGateway.PopulateProfileTable(mobj_DestTable_Profile, True, True, Nothing)
            mobj_ConversionGateway.PopulateAffiliationTable(mobj_DestTable_Affiliation, True, False, Nothing)
            mobj_ConversionGateway.PopulateAffProTable(mobj_DestTable_AffPro, False, False, Nothing)


            ' Member activity rows include the Join and Drop entries collected in
            ' MapProfileDataRow and MemberActivityForDropDate.
            mobj_ConversionGateway.PopulateMemberActivityTable(mobj_DestTable_MemberActivity, True, False, Nothing)

            mobj_ConversionGateway.PopulateCommitteeMemberTable(mobj_DestTable_CommitteeMember, True, True, Nothing)
            mobj_ConversionGateway.PopulateProfileCustomFieldsTable(mobj_DestTable_ProfileCustomFields, True, False, Nothing)

            mobj_ConversionGateway.PopulateProfileAddressTable(mobj_DestTable_ProfileAddress, False, False, Nothing)
            mobj_ConversionGateway.PopulateProfileNotesTable(mobj_DestTable_ProfileNotes, True, False, Nothing)

            ' Listing and billing rows were written before the profiles existed; these deletes
            ' remove the ones whose ProfileID matches no profile, such as rows whose name was not
            ' in mhst_ORG.
            DeleteListingWithoutProfile()
            DeleteBillingWithoutProfile()

            ' ** For using in the mapping of parent subsidiary relation
            FillCompanyArrayList()

            ' Must follow FillCompanyArrayList, which reads organization names from the
            ' destination profile table written above.
            MapParentSubsidiaryRelation()

            mobj_Message.AddMessage("Conversion Completed:  " & Date.Now.ToString.Trim, StatusMessage.MessageType.Message)

        Catch ex As Exception
            ' Callers receive a plain Exception whose message is the innermost exception's
            ' ToString, including its stack trace text.
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Logs the ProfileID column of the source row passed with the event.
    ''' </summary>
    Private Sub objConv_OnNewProfileRow(ByRef SourceRow As System.Data.DataRow, ByRef DestRow As dsProfile.ProfileRow) Handles Me.OnNextProfileRow
        mobj_Message.AddMessage("Mapping ProfileID " & CType(SourceRow.Item("ProfileID"), Integer), StatusMessage.MessageType.Message)
        ' ** This code is here like this to keep code cleaner
        ' ** If this event does not handle something, it is mapped on MapProfileDataRow function by default. 
    End Sub

#Region " Map Profile Data Row "
    ''' <summary>
    ''' Fills DestRow from an organization row (blnOrganization True) or from an individual row
    ''' (False, with IndivSourceRow and strRepStatus); side rows for members, activities,
    ''' affiliations, addresses, notes and transactions are added as it goes, and for an individual
    ''' the employer and employee relation pair is written at once. Returns the same DestRow it was
    ''' given.
    ''' </summary>
    Public Function MapProfileDataRow(ByVal SourceRow As DataRow, ByVal DestRow As dsProfile.ProfileRow, ByVal blnOrganization As Boolean, Optional ByVal IndivSourceRow As DataRow = Nothing, Optional ByVal strRepStatus As String = "") As dsProfile.ProfileRow
        Try

            Dim objDTabl_ProfileRelation As New dsProfileRelations.ProfileRelationsDataTable
            ' Both relation rows are created for every call but added to the table only for
            ' individuals, so organizations write no relation here.
            Dim objRow_ProfileRelation As dsProfileRelations.ProfileRelationsRow = objDTabl_ProfileRelation.NewProfileRelationsRow
            Dim objRow_InvProfileRelation As dsProfileRelations.ProfileRelationsRow = objDTabl_ProfileRelation.NewProfileRelationsRow

            ' ** Set the OrgInd variable
            DestRow.OrgInd = blnOrganization

            ' Organization branch: fields come from SourceRow, the combined memb, membill and
            ' memsale row of the profile query.
            If DestRow.OrgInd Then
                mobj_Message.AddMessage("ORG " & SourceRow.Item("sort_by").ToString.Trim, StatusMessage.MessageType.Message)
                DestRow.UC1 = SourceRow.Item("id").ToString.Trim

                ' ** Name and ASF
                DestRow.OrgName = mobj_ConversionGateway.IFNull(SourceRow.Item("name"), "").ToString.Trim & " " & mobj_ConversionGateway.IFNull(SourceRow.Item("name2"), "").ToString.Trim
                ' Trimming after joining removes the separating space when name2 is empty, e.g.
                ' "Acme" and "" give "Acme".
                DestRow.OrgName = DestRow.OrgName.ToString.Trim
                DestRow.ReportName = DestRow.OrgName
                ' ASF is the sort_by key when present, otherwise the organization name.
                If mobj_ConversionGateway.IFNull(SourceRow.Item("sort_by"), "").ToString.Trim <> "" Then
                    DestRow.ASF = SourceRow.Item("sort_by").ToString.Trim
                Else
                    DestRow.ASF = DestRow.OrgName
                End If

                DestRow.Email = mobj_ConversionGateway.IFNull(SourceRow.Item("email"), "").ToString.Trim

                ' ** Custom Profile Fields [year_estab, equity_fac]
                If IsNumeric(SourceRow.Item("year_estab").ToString.Trim()) Then
                    ' Custom field 1 takes year_estab only when it is numeric; custom field 2
                    ' takes equity_fac when it is non-blank.
                    AddProfileCustomFields(DestRow.ProfileId, SourceRow.Item("year_estab").ToString.Trim(), 1)
                End If

                If mobj_ConversionGateway.IFNull(SourceRow.Item("equity_fac"), "").ToString.Trim <> "" Then
                    AddProfileCustomFields(DestRow.ProfileId, SourceRow.Item("equity_fac").ToString.Trim(), 2)
                End If

                ' * End date
                Dim strEndDate As String = GetDateByFormat(SourceRow.Item("join_date")).ToString.Trim()

                ' With a valid join date, members get a member record dated then and every
                ' organization gets a Join activity; with an empty or invalid date, members get a
                ' record dated 1/1/1900 and no Join activity is added.
                If strEndDate <> "" Then
                    If mobj_ConversionGateway.IsValidDate(strEndDate) Then
                        If DestRow.Member Then
                            AddMember(DestRow.ProfileId, CDate(strEndDate))
                        End If
                        AddMemberActivity(DestRow.ProfileId, "Join", CDate(strEndDate), 1)
                    Else
                        If DestRow.Member Then
                            AddMember(DestRow.ProfileId, CDate("1/1/1900"))
                        End If
                    End If
                Else
                    If DestRow.Member Then
                        AddMember(DestRow.ProfileId, CDate("1/1/1900"))
                    End If
                End If

                ' Adds one Drop activity per resignation row with a valid date.
                MemberActivityForDropDate(SourceRow.Item("sort_by").ToString.Trim, DestRow.ProfileId)

                ' Combines this organization's comment rows into one notes record.
                AddORGProfileNotes(SourceRow.Item("sort_by").ToString.Trim, DestRow.ProfileId)

                ' Each non-blank character of aff_list is treated as a separate code; see
                ' AddAffProFrom_Aff_List.
                If mobj_ConversionGateway.IFNull(SourceRow.Item("aff_list"), "").ToString.Trim <> "" Then
                    AddAffProFrom_Aff_List(SourceRow.Item("aff_list").ToString.Trim, DestRow.ProfileId)
                End If

                Dim strMinority As String
                strMinority = mobj_ConversionGateway.IFNull(SourceRow.Item("minority"), "").ToString.Trim.ToUpper
                ' Only B, Y and W add an affiliation, all with type 6; A, F, L, T and any other
                ' value add nothing.
                Select Case strMinority
                    Case "A" ' Nothing
                    Case "B" ' Minority - Woman Owned
                        MapAffPro(DestRow.ProfileId, "Minority - Woman Owned", 6)
                    Case "F" ' Nothing
                    Case "L" ' Nothing
                    Case "T" ' Nothing
                    Case "Y" ' Minority Owned
                        MapAffPro(DestRow.ProfileId, "Minority Owned", 6)
                    Case "W" ' Woman Owned
                        MapAffPro(DestRow.ProfileId, "Woman Owned", 6)
                End Select

                ' For example equity_cat 3 adds the affiliation code "Equity Category 3" with type
                ' 1.
                If mobj_ConversionGateway.IFNull(SourceRow.Item("equity_cat"), "").ToString.Trim <> "" Then
                    MapAffPro(DestRow.ProfileId, "Equity Category " & SourceRow.Item("equity_cat").ToString.Trim, 1)
                End If

                ' ** Address
                DestRow.Address1 = mobj_ConversionGateway.IFNull(SourceRow.Item("loc_addr1"), "").ToString.Trim
                ' Profile address fields come from the loc_ columns; the mailing and billing
                ' addresses become separate address rows below.
                DestRow.Address2 = mobj_ConversionGateway.IFNull(SourceRow.Item("loc_addr2"), "").ToString.Trim
                DestRow.City = mobj_ConversionGateway.IFNull(SourceRow.Item("loc_city"), "").ToString.Trim
                DestRow.State = mobj_ConversionGateway.IFNull(SourceRow.Item("loc_st"), "").ToString.Trim
                ' FormatPhone formats 10-character values only; other values are stored as they
                ' are.
                DestRow.HomePhone = FormatPhone(SourceRow.Item("phone2").ToString.Trim)
                DestRow.WorkPhone = FormatPhone(SourceRow.Item("phone1").ToString.Trim)
                DestRow.Fax = FormatPhone(SourceRow.Item("fax1").ToString.Trim)

                DestRow.Website = mobj_ConversionGateway.IFNull(SourceRow.Item("url"), "").ToString.Trim

                DestRow.Country = mobj_ConversionGateway.IFNull(SourceRow.Item("loc_countr"), "").ToString.Trim
                DestRow.County = ""

                ' ** Zip, Zip-Ext
                If Len(SourceRow.Item("loc_zip").ToString.Trim) >= 5 Then ' ** 99999-9999
                    ' The first five characters form the zip and anything after index 5 forms the
                    ' extension, so "12345-6789" gives 12345 and 6789; a value shorter than five
                    ' characters leaves both empty.
                    DestRow.Zip = SourceRow.Item("loc_zip").ToString.Trim.Substring(0, 5)
                    If Len(SourceRow.Item("loc_zip").ToString.Trim) > 6 Then ' ** Extension
                        DestRow.ZipExt = SourceRow.Item("loc_zip").ToString.Trim.Substring(6)
                    Else
                        DestRow.ZipExt = ""
                    End If
                Else
                    DestRow.Zip = ""
                    DestRow.ZipExt = ""
                End If

                DestRow.EmployeesFT = CDec(GetNumericValue(SourceRow.Item("emp_ft")))
                DestRow.EmployeesPT = CDec(GetNumericValue(SourceRow.Item("emp_pt")))
                ' orig_sale comes from the outer-joined memsale table, so a missing value becomes
                ' 0.
                DestRow.SoldBy = CInt(mobj_ConversionGateway.IFNull(SourceRow.Item("orig_sale"), CInt(0)).ToString.Trim())

                ' ** Add the mailing Address 
                If mobj_ConversionGateway.IFNull(SourceRow.Item("mail_addr"), "").ToString.Trim <> "" Then ' ** Mailing address set
                    ' A mailing address row is added only when mail_addr is set and differs from
                    ' loc_addr1, keeping it from repeating the main address.
                    If SourceRow.Item("mail_addr").ToString.Trim <> SourceRow.Item("loc_addr1").ToString.Trim Then ' ** Mailing and Home address are different
                        MapAddress("Mailing", SourceRow, CInt(DestRow.ProfileId))
                    End If
                End If

                ' ** Add Billing Address
                Dim dtbl_BillAddress As New DataTable
                ' Column aliases add1, add2, city, state and zip match the names MapAddress reads
                ' for a Billing address.
                SetSourceQuery("select billaddr1 as add1, billaddr2 as add2, city ,st as state, zip, contact from mbilladd where mem_keynam = ?", CType(SourceRow.Item("sort_by"), String).Trim)

                mobj_SourceDataAdapter.Fill(dtbl_BillAddress)
                If dtbl_BillAddress.Rows.Count > 0 Then
                    ' Only the first billing address row is used; its contact is stored for the
                    ' individuals of this organization, which are mapped after this call.
                    mstr_BillingContact = mobj_ConversionGateway.IFNull(dtbl_BillAddress.Rows(0).Item("contact"), "").ToString.Trim()
                    If dtbl_BillAddress.Rows(0).Item("add1").ToString.Trim <> "" Then
                        MapAddress("Billing", dtbl_BillAddress.Rows(0), CInt(DestRow.ProfileId.ToString))
                    End If
                End If

                ' Invoices, payments and adjustments are converted only for members.
                If DestRow.Member Then
                    AddTransactions(mobj_ConversionGateway.IFNull(SourceRow.Item("sort_by"), "").ToString(), DestRow.ProfileId, DestRow) ' ** Arguments: KeyName of source table, ProfileID of destination table, destination profile row
                End If

            Else ' ** Set Profile Row values if it is an Individual 

                ' Individual branch: fields come from IndivSourceRow, while SourceRow is still the
                ' organization row.
                DestRow.UC1 = IndivSourceRow.Item("id").ToString.Trim

                ' Sal6 keeps the indkey, cut to 100 characters.
                DestRow.Sal6 = Left(mobj_ConversionGateway.IFNull(IndivSourceRow.Item("indkey"), "").ToString().Trim, 100)

                ' ** Individual Row variables
                Dim strFirstName As String = mobj_ConversionGateway.IFNull(IndivSourceRow.Item("fname"), "").ToString().Trim

                ' With a space in fname, a period after the space keeps the part before the space,
                ' e.g. "John A." gives John; otherwise the part after the space is kept, e.g. "A.
                ' John" gives John. Without a space fname is used whole.
                If strFirstName.IndexOf(" ") > 0 Then
                    If strFirstName.IndexOf(".") > 0 And strFirstName.IndexOf(".") > strFirstName.IndexOf(" ") Then
                        DestRow.FirstName = strFirstName.Substring(0, strFirstName.IndexOf(" "))
                    Else
                        DestRow.FirstName = strFirstName.Substring(strFirstName.IndexOf(" ") + 1)
                    End If
                Else
                    DestRow.FirstName = strFirstName
                End If

                'ind.mi, ind.lname
                If strFirstName.IndexOf(".") > 0 Then
                    ' A period takes the character before it plus the period, e.g. "John A." gives
                    ' "A."; otherwise the text after a space is used, and with neither the mi
                    ' column is used, cut to 10 characters.
                    DestRow.Mi = strFirstName.Substring(strFirstName.IndexOf(".") - 1, 2).ToString.Trim
                ElseIf strFirstName.IndexOf(" ") > 0 Then
                    DestRow.Mi = strFirstName.Substring(strFirstName.IndexOf(" ") + 1).ToString.Trim
                Else
                    If Len(IndivSourceRow.Item("mi").ToString.Trim) > 10 Then
                        DestRow.Mi = Left(IndivSourceRow.Item("mi").ToString.Trim, 10)
                    Else
                        DestRow.Mi = mobj_ConversionGateway.IFNull(IndivSourceRow.Item("mi"), "").ToString.Trim()
                    End If
                End If

                Dim strLastName As String = mobj_ConversionGateway.IFNull(IndivSourceRow.Item("lname"), "").ToString().Trim
                ' A comma splits off a suffix that starts two characters after it, e.g. "Smith,
                ' Jr." gives Smith and Jr.; without a comma the text before the first space is the
                ' last name.
                If strLastName.IndexOf(",") > 0 Then
                    DestRow.LastName = strLastName.Substring(0, strLastName.IndexOf(","))
                    DestRow.Suffix = strLastName.Substring(strLastName.IndexOf(",") + 2).ToString.Trim
                ElseIf strLastName.IndexOf(" ") > 0 Then
                    DestRow.LastName = strLastName.Substring(0, strLastName.IndexOf(" "))
                Else
                    DestRow.LastName = strLastName
                End If

                ' ** Add AffPro
                If mstr_BillingContact = DestRow.FirstName & " " & DestRow.LastName Then
                    ' Matches the organization's billing contact text exactly against "FirstName
                    ' LastName" as parsed above.
                    MapAffPro(DestRow.ProfileId, "Billing Contact")
                End If


                ' Title is cut to 100 characters.
                DestRow.Title = Left(CType(IndivSourceRow.Item("title"), String), 100)

                ' * Try to put suffix from mi field if mi value is too big like 20110901  (or suffix)
                If Len(mobj_ConversionGateway.IFNull(IndivSourceRow.Item("mi"), "").ToString) > 30 And DestRow.Suffix = "" Then ' ** In case substring has the Suffix in it. 
                    DestRow.Suffix = IndivSourceRow.Item("mi").ToString.Substring(0, 2)
                End If
                If DestRow.Suffix.Length > 10 Then ' ** To fix stringtoobig error
                    DestRow.Suffix = Left(DestRow.Suffix, 20)
                End If

                DestRow.SalFormal = mobj_ConversionGateway.IFNull(IndivSourceRow.Item("pname"), "").ToString().Trim
                DestRow.SalInformal = mobj_ConversionGateway.IFNull(IndivSourceRow.Item("fname2"), "").ToString().Trim

                Dim strPrefix As String = mobj_ConversionGateway.IFNull(IndivSourceRow.Item("pname"), "").ToString().Trim
                ' Keeps pname up to and including its first period, e.g. "Dr. Jane Doe" gives
                ' "Dr.", then cuts it to 20 characters.
                If strPrefix.IndexOf(".") > 0 Then
                    strPrefix = strPrefix.Substring(0, strPrefix.IndexOf(".") + 1)
                End If
                DestRow.Prefix = Left(strPrefix, 20)

                ' ASF reads "Last, First", and ReportName "Prefix First Last".
                DestRow.ASF = DestRow.LastName & ", " & DestRow.FirstName
                DestRow.ReportName = DestRow.Prefix & " " & DestRow.FirstName & " " & DestRow.LastName

                mobj_Message.AddMessage("IND " & DestRow.ASF, StatusMessage.MessageType.Message)
                DestRow.Gender = mobj_ConversionGateway.IFNull(IndivSourceRow.Item("gender"), "").ToString.Trim

                ' CustStatus is the "ind_status-contact" string built in RunConversion.
                DestRow.CustStatus = strRepStatus

                ' mstr_INDStatus was set by RunConversion for this individual before this call.
                If mstr_INDStatus = "M" Then
                    MapAffPro(DestRow.ProfileId, "Member Employee")
                End If

                'AffList
                If mobj_ConversionGateway.IFNull(IndivSourceRow.Item("aff_list"), "").ToString.Trim <> "" Then
                    AddAffProFrom_Aff_List(IndivSourceRow.Item("aff_list").ToString.Trim, DestRow.ProfileId)
                End If


                ' ** AffCodes for Profile and InvProfile
                AddIndividualAffiliation(IndivSourceRow.Item("indkey").ToString(), DestRow.ProfileId)
                ' ** Address
                DestRow.Address1 = mobj_ConversionGateway.IFNull(IndivSourceRow.Item("addr1"), "").ToString.Trim

                DestRow.City = mobj_ConversionGateway.IFNull(IndivSourceRow.Item("city"), "").ToString.Trim

                DestRow.State = mobj_ConversionGateway.IFNull(IndivSourceRow.Item("st"), "").ToString.Trim

                ' Same zip split as for organizations: five characters, then whatever follows
                ' index 5.
                If Len(IndivSourceRow.Item("zip").ToString.Trim) >= 5 Then ' ** 99999-9999
                    DestRow.Zip = IndivSourceRow.Item("zip").ToString.Trim.Substring(0, 5)
                    If Len(IndivSourceRow.Item("zip").ToString.Trim) > 6 Then ' ** Extension
                        DestRow.ZipExt = IndivSourceRow.Item("zip").ToString.Trim.Substring(6)
                    Else
                        DestRow.ZipExt = ""
                    End If
                Else
                    DestRow.Zip = ""
                    DestRow.ZipExt = ""
                End If

                DestRow.Country = mobj_ConversionGateway.IFNull(IndivSourceRow.Item("country"), "").ToString.Trim

                DestRow.WorkPhone = FormatPhone(IndivSourceRow.Item("phone1").ToString.Trim)
                DestRow.Ext = mobj_ConversionGateway.IFNull(IndivSourceRow.Item("ext"), "").ToString.Trim

                DestRow.Fax = FormatPhone(IndivSourceRow.Item("fax").ToString.Trim)
                DestRow.Email = mobj_ConversionGateway.IFNull(IndivSourceRow.Item("email"), "").ToString.Trim

                ''' **** Address for Home Type Address
                Dim dtbl_IndHomeAddress As New DataTable
                ' Column aliases add1, add2, city, state and zip match the names MapAddress reads
                ' for a Home address; only the first indhome row is used.
                SetSourceQuery("select home_add1 as add1, home_add2 as add2, home_city as city, home_state as state, home_zip as zip, home_cntry as country, home_phone from indhome where indkey = ?", CType(IndivSourceRow.Item("IndKey"), String).Trim)

                mobj_SourceDataAdapter.Fill(dtbl_IndHomeAddress)
                If dtbl_IndHomeAddress.Rows.Count > 0 Then
                    DestRow.HomePhone = FormatPhone(dtbl_IndHomeAddress.Rows(0).Item("home_phone").ToString.Trim)

                    If dtbl_IndHomeAddress.Rows(0).Item("add1").ToString.Trim <> "" Then
                        MapAddress("Home", dtbl_IndHomeAddress.Rows(0), CInt(DestRow.ProfileId.ToString))
                    End If
                End If

            End If

            ' Set for both branches.
            DestRow.DateCreated = Date.Now
            DestRow.DateChanged = Date.Now
            DestRow.PhoneDefault = "Work"

            ' ** Setting ProfileRelation Row values 
            If Not DestRow.OrgInd And Not IndivSourceRow Is Nothing Then
                ' The relation links the current organization number to the current individual
                ' number; both are still the values RunConversion assigned to this pair, because
                ' neither counter has advanced yet.
                objRow_ProfileRelation.ProfileID = mint_ORGNumber
                objRow_ProfileRelation.RelProfileID = mint_INDNumber
                objRow_ProfileRelation.RelationTypeID = 1
                objRow_ProfileRelation.RelationType = "Employer"
                objRow_ProfileRelation.InvRelationType = "Employee"
                objRow_ProfileRelation.InvRelationTypeID = 2
                objRow_ProfileRelation.DateChanged = Date.Now
                objRow_ProfileRelation.DateCreated = Date.Now

                ' ** Inverted ProfileRelations Row (i.e. ProfileRow is Organization so Inverse will have Individual.)
                Dim strMI1 As String = ""
                strMI1 = IIf(IndivSourceRow.Item("mi").ToString.Trim <> "", IndivSourceRow.Item("mi").ToString.Trim & " ", "")
                Dim strFullName As String = IndivSourceRow.Item("fname").ToString.Trim & strMI1 & " " & IndivSourceRow.Item("lname").ToString.Trim

                ' Status K makes the person the main contact and a communication recipient; status
                ' M makes them a recipient only.
                If mstr_INDStatus = "K" Then
                    objRow_ProfileRelation.MainContact = True
                    objRow_ProfileRelation.ReceivesCommunication = True
                End If
                If mstr_INDStatus = "M" Then
                    objRow_ProfileRelation.ReceivesCommunication = True
                End If
                objRow_ProfileRelation.Title = DestRow.Title


                objDTabl_ProfileRelation.Rows.Add(objRow_ProfileRelation)


                ' The inverse row swaps the two profiles and the two relation types, so each side
                ' of the pair can be found from its own ProfileID.
                objRow_InvProfileRelation.ProfileID = objRow_ProfileRelation.RelProfileID
                objRow_InvProfileRelation.RelProfileID = objRow_ProfileRelation.ProfileID
                objRow_InvProfileRelation.RelationTypeID = objRow_ProfileRelation.InvRelationTypeID
                objRow_InvProfileRelation.InvRelationTypeID = objRow_ProfileRelation.RelationTypeID
                objRow_InvProfileRelation.RelationType = objRow_ProfileRelation.InvRelationType
                objRow_InvProfileRelation.InvRelationType = objRow_ProfileRelation.RelationType
                objRow_InvProfileRelation.DateCreated = Date.Now
                objRow_InvProfileRelation.DateChanged = Date.Now

                objDTabl_ProfileRelation.Rows.Add(objRow_InvProfileRelation)

            End If

            ' ** Insert ProfileRelations data
            If objDTabl_ProfileRelation.Rows.Count > 0 Then
                Dim bolInsert As Boolean = False
                ' The first relation batch of the run passes True; later ones and
                ' MapParentSubsidiaryRelation pass False.
                If mbol_FirstProfileRelationInsert Then
                    bolInsert = True
                Else
                    bolInsert = False
                End If

                ' Relations are written per individual instead of being batched in RunConversion.
                mobj_ConversionGateway.PopulateProfileRelations(objDTabl_ProfileRelation, bolInsert, False, Nothing)
                mbol_FirstProfileRelationInsert = False
            End If

            Return DestRow

        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Reads the resignation rows for one organization key and adds a Drop activity (type 3) for
    ''' each valid resignation date, with the joined description as Descr.
    ''' </summary>
    Private Sub MemberActivityForDropDate(ByVal strKeyName As String, ByVal intProfileID As Integer)
        Dim dtbl_Resign As New DataTable
        ' The inner join keeps only resignations whose code matches a row in resgn_cb.
        SetSourceQuery("select res_date, * from mresign inner join resgn_cb on resgn_cb.dpjn = mresign.resign_cod where mem_keynam  = ?", strKeyName)
        mobj_SourceDataAdapter.Fill(dtbl_Resign)
        Dim intCountResign As Integer = dtbl_Resign.Rows.Count
        If dtbl_Resign.Rows.Count > 0 Then
            Dim objDataRow_Resign As DataRow
            Dim strDate As String
            For Each objDataRow_Resign In dtbl_Resign.Rows
                strDate = GetDateByFormat(objDataRow_Resign.Item("res_date")).ToString.Trim()
                If strDate <> "" Then
                    If mobj_ConversionGateway.IsValidDate(strDate) Then
                        ' Dates in the 8-character form are reformatted by GetDateByFormat before
                        ' IsValidDate checks them; rows with an empty or invalid date are skipped.
                        AddMemberActivity(intProfileID, "Drop", CDate(strDate), 3, mobj_ConversionGateway.IFNull(objDataRow_Resign.Item("desc"), "").ToString.Trim)
                    End If
                End If
            Next
        End If
    End Sub
#End Region

#Region "Member Population"

    ''' <summary>
    ''' Builds a one-row member table and writes it at once, so each member record reaches the
    ''' gateway in its own call.
    ''' </summary>
    Private Sub AddMember(ByVal intProfileID As Integer, ByVal dteMemberSince As Date)
        Try
            Dim objDTable_Member As New dsMember.MemberDataTable
            Dim objMemberRow As dsMember.MemberRow = objDTable_Member.NewMemberRow

            objMemberRow.ProfileID = intProfileID
            objMemberRow.MemberSince = dteMemberSince
            objMemberRow.DateCreated = Date.Now
            objMemberRow.DateChanged = Date.Now

            objDTable_Member.Rows.Add(objMemberRow)

            If objDTable_Member.Rows.Count > 0 Then
                Dim bolInsert As Boolean = False
                If mbol_FirstMemberInsert Then
                    bolInsert = True
                Else
                    bolInsert = False
                End If

                ' Only the first member write of the run passes True as the second argument.
                mobj_ConversionGateway.PopulateMemberTable(objDTable_Member, bolInsert, False, Nothing)
                mbol_FirstMemberInsert = False
            End If

        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

#End Region

#Region " Affiliation And AffPro Population "
    ''' <summary>
    ''' Adds the affiliation definition for strAffCode if it is new, then a profile link for
    ''' intProfileID; the Member and All definitions are added on the first call of any kind.
    ''' </summary>
    Private Sub MapAffPro(ByVal intProfileID As Integer, ByVal strAffCode As String, Optional ByVal intAffCodeTypeID As Integer = 0, Optional ByVal strAffDescr As String = "")
        Try
            Dim objRow As dsAffiliation1.AffiliationRow

            ' Member and All are stored in their mixed-case form, apart from the upper-case form
            ' used for other codes.
            If Not marl_Aff.Contains("Member") Then
                objRow = mobj_DestTable_Affiliation.NewAffiliationRow

                objRow.AffCode = "Member"
                objRow.Descr = "Member Profiles"
                mobj_DestTable_Affiliation.Rows.Add(objRow)
                marl_Aff.Add("Member")
            End If

            If Not marl_Aff.Contains("All") Then
                objRow = mobj_DestTable_Affiliation.NewAffiliationRow

                objRow.AffCode = "All"
                objRow.Descr = "All Profiles"
                mobj_DestTable_Affiliation.Rows.Add(objRow)
                marl_Aff.Add("All")
            End If

            ' The lookup uses the upper-case code, so codes differing only in case share one
            ' affiliation row, which keeps the spelling of its first use.
            If Not marl_Aff.Contains(strAffCode.ToUpper()) Then
                objRow = mobj_DestTable_Affiliation.NewAffiliationRow

                objRow.AffCode = strAffCode
                If strAffDescr <> "" Then
                    objRow.Descr = strAffDescr
                Else
                    objRow.Descr = strAffCode
                End If
                If intAffCodeTypeID > 0 Then
                    objRow.AffCodeTypeID = intAffCodeTypeID
                End If
                mobj_DestTable_Affiliation.Rows.Add(objRow)
                marl_Aff.Add(strAffCode.ToUpper())
            End If

            Dim objaffproRow As DsAffPro.AffProRow = mobj_DestTable_AffPro.NewAffProRow()
            ' The profile link keeps at most 254 characters of the code.
            If Len(strAffCode) > 254 Then
                objaffproRow.AffCode = Left(strAffCode, 254)
            Else
                objaffproRow.AffCode = strAffCode
            End If
            objaffproRow.ProfileID = intProfileID

            mobj_DestTable_AffPro.Rows.Add(objaffproRow)
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub
#End Region

#Region " Add Listing and Listing Population for COMPASS Conversion "
    ''' <summary>
    ''' Builds listing categories from buscat, numbering distinct trimmed descriptions from 1 in
    ''' read order, and writes them at once.
    ''' </summary>
    Private Sub AddListingCategory()
        Dim objRow_BusCat As DataRow
        Dim intOrgCounter As Integer = 1
        Dim objProfileRow As dsListingCategory.ListingCategoryRow

        ' Set directly instead of through SetSourceQuery; this method runs first in RunConversion,
        ' before any parameters have been added to the command.
        mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from buscat"
        mobj_SourceDataAdapter.Fill(mobj_SourceTable_ListingCategory)

        For Each objRow_BusCat In mobj_SourceTable_ListingCategory.Rows
            ' Descriptions are compared after trimming but with case kept, so "Retail" and
            ' "RETAIL" become two categories.
            If Not mhst_CatDesc.Contains(mobj_ConversionGateway.IFNull(objRow_BusCat.Item("desc"), "").ToString.Trim) Then

                objProfileRow = mobj_DestTable_ListingCategory.NewListingCategoryRow
                objProfileRow.CategoryID = intOrgCounter

                objProfileRow.Category = objRow_BusCat.Item("desc").ToString.Trim
                ' ** Timestamps
                objProfileRow.DateChanged = Date.Now
                objProfileRow.DateCreated = Date.Now
                objProfileRow.ChangedBy = "wc conversion"

                mobj_DestTable_ListingCategory.Rows.Add(objProfileRow)
                mhst_CatDesc.Add(mobj_ConversionGateway.IFNull(objRow_BusCat.Item("desc"), "").ToString.Trim, intOrgCounter)

                intOrgCounter = intOrgCounter + 1
            End If
        Next

        ' Written at once so categories exist in the destination before listings are written.
        mobj_ConversionGateway.PopulateListingCategoryTable(mobj_DestTable_ListingCategory, True, True, True, Nothing)
    End Sub
    ''' <summary>
    ''' Creates one primary listing per membus row whose category description is non-blank, linking
    ''' it to the organization and category through mhst_ORG and mhst_CatDesc.
    ''' </summary>
    Public Sub AddListing()
        Try
            Dim objRow_Listing As DataRow

            ' ** Select Query to Get the Listing Info.
            SetSourceQuery("select name, buscat.buscode, buscat.desc from membus, buscat where membus.bus_code = buscat.buscode order by name")
            mobj_SourceDataAdapter.Fill(mobj_SourceTable_Listing)

            For Each objRow_Listing In mobj_SourceTable_Listing.Rows
                If mobj_ConversionGateway.IFNull(objRow_Listing.Item("desc"), "").ToString.Trim <> "" Then
                    ' A name missing from mhst_ORG gives ProfileID 0, which matches no profile,
                    ' since profile numbering starts at 1; DeleteListingWithoutProfile removes
                    ' such rows after the profiles are written.
                    Dim objProfileRow As dsListing.ListingRow = mobj_DestTable_Listing.NewListingRow()

                    ' ** ProfileID 
                    objProfileRow.ProfileID = mhst_ORG(objRow_Listing.Item("name").ToString.Trim.ToUpper())
                    ' ** CategoryID 
                    objProfileRow.CategoryID = mhst_CatDesc(objRow_Listing.Item("desc").ToString.Trim)
                    ' ** Descr  [There may not be ProfileID and CategoryID combination repeated]
                    objProfileRow.Descr = mhst_BUSDESC(objRow_Listing.Item("name").ToString.Trim.ToUpper())

                    ' ** Defaults
                    objProfileRow.ListingPrefix = "ZZ"
                    objProfileRow.WebListing = True
                    objProfileRow.PrintListing = True
                    objProfileRow.Active = True

                    ' ** Timestamps
                    objProfileRow.DateCreated = Date.Now
                    objProfileRow.DateChanged = Date.Now
                    objProfileRow.ChangedBy = "wc conversion"

                    ' ** Set PrimaryListing = true as these are the first listing entries for an organization
                    objProfileRow.PrimaryListing = True

                    ' ** Add the listing row to listing datatable
                    mobj_DestTable_Listing.Rows.Add(objProfileRow)
                End If
            Next
            ' ** Populate Listing Table
            mobj_ConversionGateway.PopulateListingTable(mobj_DestTable_Listing, True, False, Nothing)

        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub
#End Region

#Region " Add Billing Information "
    ''' <summary>
    ''' Creates one billing row per membill row not in the omitted statuses; the ProfileID comes
    ''' from mhst_ORG, so it must run after the profile loop.
    ''' </summary>
    Private Sub AddBilling() ' ** Billing information should be earlier than created profile.
        Try
            Dim objRow_BillingInfo As DataRow

            ' ** Select Query to Get the Billing Info.
            SetSourceQuery("select membill.* from membill where membill.status not in" & mstr_StatusCodesOmitted & " order by last_paid desc")
            mobj_SourceDataAdapter.Fill(mobj_SourceTable_Billing)

            For Each objRow_BillingInfo In mobj_SourceTable_Billing.Rows
                Dim objProfileRow As dsBilling.BillingRow = mobj_DestTable_Billing.NewBillingRow()

                ' ** ProfileID
                objProfileRow.ProfileID = mhst_ORG(objRow_BillingInfo.Item("name").ToString.Trim.ToUpper())

                Dim strMonthOfJoin As String = ""
                ' GetDateByFormat turns an 8-character value such as 20080315 into 03/15/2008; an
                ' invalid result sets January of the current year instead.
                strMonthOfJoin = GetDateByFormat(objRow_BillingInfo.Item("join_date"))

                If mobj_ConversionGateway.IsValidDate(strMonthOfJoin) Then
                    objProfileRow.AnchorMonth = CDate(strMonthOfJoin).Month
                    objProfileRow.StartingYear = CDate(strMonthOfJoin).Year
                Else
                    objProfileRow.AnchorMonth = 1
                    objProfileRow.StartingYear = Date.Now.Year
                End If

                ' ** Hard Coded Values
                objProfileRow.AnchorDay = 1
                objProfileRow.RevenueItem = "Membership Investment"
                objProfileRow.ItemNum = 1
                objProfileRow.Quantity = 1
                objProfileRow.Attention = objRow_BillingInfo.Item("main_rep").ToString.Trim
                ' Val of ANNUAL_DUE divided by 10, e.g. 12000 gives a yearly amount of 1200.
                objProfileRow.YearlyAmount = Val(mobj_ConversionGateway.IFNull(objRow_BillingInfo.Item("ANNUAL_DUE"), CInt(0))) / 10
                ' S, Q and M divide the yearly amount by 2, 4 and 12, rounded to cents, e.g. 1200
                ' with Q gives 300; A and N bill the whole amount once a year.
                Select Case objRow_BillingInfo.Item("Bill_Cyc").ToString.Trim.ToUpper
                    Case "S"
                        objProfileRow.BillingCycle = "Every 6 Months"
                        objProfileRow.AmountPerCycle = Math.Round(objProfileRow.YearlyAmount / 2, 2)
                    Case "Q"
                        objProfileRow.BillingCycle = "Every 3 Months"
                        objProfileRow.AmountPerCycle = Math.Round(objProfileRow.YearlyAmount / 4, 2)
                    Case "M"
                        objProfileRow.BillingCycle = "Every Month"
                        objProfileRow.AmountPerCycle = Math.Round(objProfileRow.YearlyAmount / 12, 2)
                    Case "A", "N"
                        objProfileRow.BillingCycle = "Every 12 Months"
                        objProfileRow.AmountPerCycle = objProfileRow.YearlyAmount
                End Select

                ' With a quantity of 1, the unit price equals the per-cycle amount.
                objProfileRow.UnitPrice = objProfileRow.AmountPerCycle

                ' ** Timestamps
                objProfileRow.DateCreated = Date.Now
                objProfileRow.DateChanged = Date.Now
                objProfileRow.ChangedBy = "wc conversion"

                mobj_DestTable_Billing.Rows.Add(objProfileRow)
            Next
            ' ** Populate Billing Table
            mobj_ConversionGateway.PopulateBillingTable(mobj_DestTable_Billing, True, False, Nothing)

        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub
#End Region

#Region " Add Transactions "
    ''' <summary>
    ''' Converts one member's open invoices from memar into invoice, line item, payment, payment
    ''' header and adjustment rows, and writes each non-empty table before returning. Payments and
    ''' adjustments are spread across the line items in order, as traced below.
    ''' </summary>
    Private Sub AddTransactions(ByVal strKeyName As String, ByVal intProfileID As Integer, ByVal DestRow As dsProfile.ProfileRow)
        Dim objTableInvoice As New dsInvoice.InvoiceDataTable
        Dim objInvoiceRow As dsInvoice.InvoiceRow
        Dim objTableInvoiceLineItem As New dsInvoiceLineItem.InvoiceLineItemDataTable
        Dim objInvoiceLineItemRow As dsInvoiceLineItem.InvoiceLineItemRow
        Dim objTablePayments As New dsInvoicePayments.InvoicePaymentsDataTable
        Dim objPaymentRow As dsInvoicePayments.InvoicePaymentsRow
        Dim objTablePaymentHeader As New dsPaymentHeader.PaymentHeaderDataTable
        Dim objPaymentHeaderRow As dsPaymentHeader.PaymentHeaderRow
        Dim objTableAdjustments As New dsAdjustments.AdjustmentsDataTable
        Dim objRowAdjustments As dsAdjustments.AdjustmentsRow
        ' ** Open Item
        Dim dtblOpenItem As New DataTable

        ' Invoices are the positive amounts of item codes 1 and 2 whose date starts with 2007
        ' through 2010, summed per invoice number, date and close date.
        SetSourceQuery("select name, inv_no, date, close_date, SUM(my_amount) as my_amount from memar where my_amount > 0 and name = ? and item_code in ('1','2') and (date like '2007%' or date like '2008%' or date like '2009%' or date like '2010%') group by name, inv_no, date, close_date order by inv_no, date desc", strKeyName)
        mobj_SourceDataAdapter.Fill(dtblOpenItem)
        Dim intCountOpenItem As Integer = dtblOpenItem.Rows.Count
        Dim objDataRow_Payments As DataRow
        Dim objDataRow_Adjustment As DataRow
        If dtblOpenItem.Rows.Count > 0 Then
            Dim objDataRow As DataRow
            For Each objDataRow In dtblOpenItem.Rows
                ' Skips invoice numbers of 0 or below and any number already converted for any
                ' profile.
                If Not marl_InvNo.Contains(CType(objDataRow.Item("inv_no"), Integer)) And CType(objDataRow.Item("inv_no"), Integer) > 0 Then
                    Dim dblTotalCost As Double = 0.0
                    Dim dblPayments As Double = 0.0
                    Dim dblAdjustments As Double = 0.0
                    Dim dblPaid As Double = 0.0

                    ' ** See if payments need to be proportioned 
                    SetSourceQuery("select date, SUM(my_amount) as my_amount from memar where inv_no = ? and my_amount < 0 and item_code in ('7') group by date", objDataRow.Item("inv_no").ToString)
                    Dim dtblPayments As New DataTable
                    mobj_SourceDataAdapter.Fill(dtblPayments)
                    Dim intCountPayments As Integer = dtblPayments.Rows.Count

                    ' Sums the absolute values of the negative item code 7 amounts as the money
                    ' available to pay line items.
                    If dtblPayments.Rows.Count > 0 Then
                        For Each objDataRow_Payments In dtblPayments.Rows
                            dblPayments = dblPayments + Math.Abs(objDataRow_Payments.Item("my_amount"))
                        Next
                    End If

                    ' Adjustments
                    Dim dtblAdjustments As New DataTable
                    SetSourceQuery("select date, SUM(my_amount) as my_amount from memar where inv_no = ? and my_amount < 0 and item_code in ('1','2','5','9') group by date", objDataRow.Item("inv_no").ToString)
                    mobj_SourceDataAdapter.Fill(dtblAdjustments)
                    Dim intCountAdjustments As Integer = dtblAdjustments.Rows.Count

                    If dtblAdjustments.Rows.Count > 0 Then
                        For Each objDataRow_Adjustment In dtblAdjustments.Rows
                            ' Adjustments stay negative: the negative amounts of item codes 1, 2,
                            ' 5 and 9 are summed as they are.
                            dblAdjustments = dblAdjustments + objDataRow_Adjustment.Item("my_amount")
                        Next
                    End If

                    objInvoiceRow = objTableInvoice.NewInvoiceRow()
                    objInvoiceRow.ProfileID = intProfileID
                    objInvoiceRow.InvoiceNum = CType(objDataRow.Item("inv_no"), Integer)
                    ' Recorded before the line items are built, so a repeat of this invoice number
                    ' later in the loop or for another profile is skipped.
                    marl_InvNo.Add(CType(objDataRow.Item("inv_no"), Integer))
                    ' ** 
                    Dim strTempDate As String = GetDateByFormat(objDataRow.Item("date"))
                    If mobj_ConversionGateway.IsValidDate(strTempDate) Then
                        objInvoiceRow.InvoiceDate = CDate(strTempDate)
                    Else
                        objInvoiceRow.InvoiceDate = CDate("1/1/1900")
                    End If

                    Dim dtblbilladdr As New DataTable
                    ' The first billing address row supplies the bill-to fields; with none, the
                    ' profile's own name and address are used.
                    SetSourceQuery("select * from mbilladd where mem_keynam = ?", strKeyName)
                    dtblbilladdr.Clear()
                    mobj_SourceDataAdapter.Fill(dtblbilladdr)
                    If dtblbilladdr.Rows.Count > 0 Then
                        Dim objBillToAddrRow As DataRow = dtblbilladdr.Rows(0)

                        objInvoiceRow.BillToName = mobj_ConversionGateway.IFNull(objBillToAddrRow.Item("billname"), "").ToString.Trim
                        objInvoiceRow.Attention = mobj_ConversionGateway.IFNull(objBillToAddrRow.Item("contact"), "").ToString.Trim

                        objInvoiceRow.BillToAddress1 = mobj_ConversionGateway.IFNull(objBillToAddrRow.Item("billaddr1"), "").ToString.Trim
                        objInvoiceRow.BillToAddress2 = mobj_ConversionGateway.IFNull(objBillToAddrRow.Item("billaddr2"), "").ToString.Trim
                        objInvoiceRow.BillToCity = mobj_ConversionGateway.IFNull(objBillToAddrRow.Item("city"), "").ToString.Trim
                        objInvoiceRow.BillToState = mobj_ConversionGateway.IFNull(objBillToAddrRow.Item("st"), "").ToString.Trim

                        If Len(objBillToAddrRow.Item("zip").ToString.Trim) >= 5 Then ' ** 99999-9999
                            objInvoiceRow.BillToZip = objBillToAddrRow.Item("zip").ToString.Trim.Substring(0, 5)
                            If Len(objBillToAddrRow.Item("zip").ToString.Trim) > 6 Then ' ** Extension
                                objInvoiceRow.BillToZipExt = objBillToAddrRow.Item("zip").ToString.Trim.Substring(6)
                            Else
                                objInvoiceRow.BillToZipExt = ""
                            End If
                        Else
                            objInvoiceRow.BillToZip = ""
                            objInvoiceRow.BillToZipExt = ""
                        End If
                    Else
                        ' Uses the values DestRow already holds, which is why AddTransactions runs
                        ' after the address fields are set.
                        objInvoiceRow.BillToName = DestRow.OrgName
                        objInvoiceRow.BillToAddress1 = DestRow.Address1
                        objInvoiceRow.BillToAddress2 = DestRow.Address2
                        objInvoiceRow.BillToCity = DestRow.City
                        objInvoiceRow.BillToState = DestRow.State

                        objInvoiceRow.BillToZip = DestRow.Zip
                        objInvoiceRow.BillToZipExt = DestRow.ZipExt
                    End If

                    objInvoiceRow.DiscountAmount = 0.0
                    Dim strDateDueTemp As String = GetDateByFormat(objDataRow.Item("close_date"))
                    ' With no valid close date the invoice falls due on its invoice date.
                    If mobj_ConversionGateway.IsValidDate(strDateDueTemp) Then
                        objInvoiceRow.DateDue = CDate(strDateDueTemp)
                    Else
                        objInvoiceRow.DateDue = objInvoiceRow.InvoiceDate
                    End If

                    objInvoiceRow.DateCreated = Date.Now
                    objInvoiceRow.DateChanged = Date.Now
                    objInvoiceRow.ChangedBy = "wc conversion"

                    ' ** Invoice Line Item and InvoicePayments

                    Dim dtblInvoiceLineItem As New DataTable
                    ' Line items are the individual positive item code 1 and 2 rows of this
                    ' invoice, not the summed amount.
                    SetSourceQuery("select * from memar where my_amount > 0 and item_code in ('1','2') and inv_no = ?", objDataRow.Item("inv_no").ToString)
                    mobj_SourceDataAdapter.Fill(dtblInvoiceLineItem)
                    Dim intCountLineItems As Integer = dtblInvoiceLineItem.Rows.Count

                    If dtblInvoiceLineItem.Rows.Count > 0 Then
                        Dim objDataRowLineItem As DataRow
                        For Each objDataRowLineItem In dtblInvoiceLineItem.Rows
                            Dim dblLineItemAmount As Double = 0.0
                            objInvoiceLineItemRow = objTableInvoiceLineItem.NewInvoiceLineItemRow
                            objInvoiceLineItemRow.LineItemID = mint_LineItemID
                            objInvoiceLineItemRow.InvoiceNum = objInvoiceRow.InvoiceNum
                            objInvoiceLineItemRow.Descr = objDataRowLineItem.Item("desc").ToString.Trim
                            ' ItemNum is 1 when DUES appears after the first character of the
                            ' upper-cased description, otherwise 0.
                            If objInvoiceLineItemRow.Descr.ToUpper.IndexOf("DUES") > 0 Then
                                objInvoiceLineItemRow.ItemNum = 1
                            Else
                                objInvoiceLineItemRow.ItemNum = 0
                            End If
                            objInvoiceLineItemRow.Item = objInvoiceLineItemRow.Descr
                            objInvoiceLineItemRow.Amount = Math.Abs(Val(objDataRowLineItem.Item("my_amount")))
                            objInvoiceLineItemRow.UnitPrice = objInvoiceLineItemRow.Amount
                            objInvoiceLineItemRow.Quantity = 1.0
                            objInvoiceLineItemRow.ApplyDate = objInvoiceRow.InvoiceDate
                            objInvoiceLineItemRow.ServicePeriod_StartPeriod = objInvoiceLineItemRow.ApplyDate
                            objInvoiceLineItemRow.ServicePeriod_EndPeriod = objInvoiceLineItemRow.ApplyDate
                            ' ** Timestamps
                            objInvoiceLineItemRow.DateCreated = Date.Now
                            objInvoiceLineItemRow.DateChanged = Date.Now
                            objInvoiceLineItemRow.ChangedBy = "wc conversion"

                            dblLineItemAmount = objInvoiceLineItemRow.Amount
                            dblTotalCost = dblTotalCost + objInvoiceLineItemRow.Amount

                            objTableInvoiceLineItem.Rows.Add(objInvoiceLineItemRow)

                            ' Payments are spent in line item order: with 150 paid and items of
                            ' 100 and 80, the first gets 100 and the second 50, leaving 30 owed on
                            ' it. Each allocation gets its own payment and payment header with the
                            ' same ID.
                            If dblPayments > 0.0 And dblLineItemAmount > 0.0 Then
                                ' ** InvoicePayments
                                objPaymentRow = objTablePayments.NewInvoicePaymentsRow()
                                objPaymentHeaderRow = objTablePaymentHeader.NewPaymentHeaderRow()
                                objPaymentRow.PaymentID = mint_PaymentID
                                objPaymentRow.PaymentHeaderID = mint_PaymentID
                                objPaymentRow.PaymentTypeID = 2
                                objPaymentRow.PaymentType = "Check"
                                objPaymentRow.ProfileID = objInvoiceRow.ProfileID

                                If dblPayments > dblLineItemAmount Then
                                    objPaymentRow.Amount = dblLineItemAmount
                                Else
                                    objPaymentRow.Amount = dblPayments
                                End If

                                dblPaid = dblPaid + objPaymentRow.Amount
                                dblPayments = dblPayments - objPaymentRow.Amount
                                dblLineItemAmount = dblLineItemAmount - objPaymentRow.Amount
                                objPaymentRow.InvoiceNumber = objInvoiceRow.InvoiceNum
                                objPaymentRow.InvoiceLineItemID = objInvoiceLineItemRow.LineItemID

                                Dim strPaymentDateTemp As String = ""
                                ' objDataRow_Payments still holds the last row of the summing loop
                                ' above, so each payment row of an invoice takes that row's date.
                                strPaymentDateTemp = GetDateByFormat(objDataRow_Payments.Item("Date"))
                                If mobj_ConversionGateway.IsValidDate(strPaymentDateTemp) Then
                                    objPaymentRow.PaymentDate = CDate(strPaymentDateTemp)
                                Else
                                    objPaymentRow.PaymentDate = objInvoiceRow.InvoiceDate
                                End If

                                objPaymentRow.ApplyDate = objPaymentRow.PaymentDate

                                ' ** Timestamps
                                objPaymentRow.DateCreated = Date.Now
                                objPaymentRow.DateChanged = Date.Now
                                objPaymentRow.ChangedBy = "wc conversion"

                                objTablePayments.Rows.Add(objPaymentRow)
                                objPaymentHeaderRow.PaymentHeaderID = objPaymentRow.PaymentID
                                objPaymentHeaderRow.Amount = objPaymentRow.Amount
                                objPaymentHeaderRow.PaymentTypeID = objPaymentRow.PaymentTypeID
                                objPaymentHeaderRow.ProfileID = objPaymentRow.ProfileID
                                objPaymentHeaderRow.PaymentDate = objPaymentRow.PaymentDate
                                objPaymentHeaderRow.ApplyDate = objPaymentRow.PaymentDate
                                ' ** Timestamps
                                objPaymentHeaderRow.DateCreated = Date.Now
                                objPaymentHeaderRow.DateChanged = Date.Now
                                objPaymentHeaderRow.ChangedBy = "wc conversion"
                                objTablePaymentHeader.Rows.Add(objPaymentHeaderRow)

                                mint_PaymentID = mint_PaymentID + 1
                            End If

                            ' An adjustment covers no more than what is still owed on the line:
                            ' with -40 available and 30 owed it records -30 and leaves -10 for the
                            ' next line.
                            If dblAdjustments < 0.0 And dblLineItemAmount > 0.0 Then
                                ' ** InvoiceAdjust
                                objRowAdjustments = objTableAdjustments.NewAdjustmentsRow()

                                objRowAdjustments.ProfileID = objInvoiceRow.ProfileID
                                objRowAdjustments.InvoiceNum = objInvoiceRow.InvoiceNum
                                objRowAdjustments.InvoiceLineItemID = objInvoiceLineItemRow.LineItemID
                                If dblAdjustments < -dblLineItemAmount Then
                                    objRowAdjustments.AdjustmentAmount = -dblLineItemAmount
                                Else
                                    objRowAdjustments.AdjustmentAmount = dblAdjustments
                                End If

                                dblLineItemAmount = dblLineItemAmount + objRowAdjustments.AdjustmentAmount
                                dblAdjustments = dblAdjustments - objRowAdjustments.AdjustmentAmount

                                ' objDataRow_Adjustment still holds the last row of the adjustment
                                ' summing loop, so each adjustment of an invoice takes that row's
                                ' date.
                                Dim strAdjustmentDateTemp As String = GetDateByFormat(objDataRow_Adjustment.Item("Date"))
                                If mobj_ConversionGateway.IsValidDate(strAdjustmentDateTemp) Then
                                    objRowAdjustments.AdjustmentDate = CDate(strAdjustmentDateTemp)
                                Else
                                    objRowAdjustments.AdjustmentDate = objInvoiceRow.InvoiceDate
                                End If
                                objRowAdjustments.ApplyDate = objRowAdjustments.AdjustmentDate
                                objRowAdjustments.AdjustmentType = "Line Item Adjustment"
                                objRowAdjustments.AdjustmentTypeID = 1
                                ' ** Timestamps
                                objRowAdjustments.DateCreated = Date.Now
                                objRowAdjustments.DateChanged = Date.Now
                                objRowAdjustments.ChangedBy = "wc conversion"
                                objTableAdjustments.Rows.Add(objRowAdjustments)
                            End If

                            ' The ID advances whether or not a payment or adjustment was recorded.
                            mint_LineItemID = mint_LineItemID + 1
                        Next
                    End If

                    ' TotalCost is the sum of the line amounts and AmountPaid the sum allocated to
                    ' them, so payments beyond the line total do not raise AmountPaid.
                    objInvoiceRow.TotalCost = dblTotalCost
                    objInvoiceRow.AmountPaid = dblPaid

                    objTableInvoice.Rows.Add(objInvoiceRow)
                End If

            Next
        End If

        ' ** Populate the Invoice Table related items for the Profile
        ' ** Invoice Table

        If objTableInvoice.Rows.Count > 0 Then
            Dim bolInsert As Boolean = False
            ' Each table has its own First flag, so True goes only with its first non-empty batch
            ' of the run.
            If mbol_FirstInvoiceInsert Then
                bolInsert = True
            Else
                bolInsert = False
            End If
            ' ** Table name, Insert, Clear, 
            mobj_ConversionGateway.PopulateInvoiceTable(objTableInvoice, bolInsert, True, Nothing)
            mbol_FirstInvoiceInsert = False
        End If

        ' ** InvoiceLineItem Table
        If objTableInvoiceLineItem.Rows.Count > 0 Then
            Dim bolInsert As Boolean = False
            If mbol_FirstInvoiceLineItemInsert Then
                bolInsert = True
            Else
                bolInsert = False
            End If
            ' ** Table name, Insert, Clear, 
            mobj_ConversionGateway.PopulateInvoiceLineItemTable(objTableInvoiceLineItem, bolInsert, True, Nothing)
            mbol_FirstInvoiceLineItemInsert = False
        End If

        ' ** InvoicePayments
        If objTablePayments.Rows.Count > 0 Then
            Dim bolInsert As Boolean = False
            If mbol_FirstInvoicePaymentInsert Then
                bolInsert = True
            Else
                bolInsert = False
            End If
            ' ** Table name, Insert, Clear, 
            mobj_ConversionGateway.PopulateInvoicePaymentsTable(objTablePayments, bolInsert, True, Nothing)
            mbol_FirstInvoicePaymentInsert = False
        End If

        If objTablePaymentHeader.Rows.Count > 0 Then
            Dim bolInsert As Boolean = False
            If mbol_FirstPaymentHeaderInsert Then
                bolInsert = True
            Else
                bolInsert = False
            End If
            ' ** Table name, Insert, Clear, 
            mobj_ConversionGateway.PopulatePaymentHeaderTable(objTablePaymentHeader, bolInsert, True, Nothing)
            mbol_FirstPaymentHeaderInsert = False
        End If

        ' ** InvoiceAdjust
        If objTableAdjustments.Rows.Count > 0 Then
            Dim bolInsert As Boolean = False
            If mbol_FirstAdjustmentInsert Then
                bolInsert = True
            Else
                bolInsert = False
            End If
            ' ** Table name, Insert, Clear, 
            mobj_ConversionGateway.PopulateAdjustmentsTable(objTableAdjustments, bolInsert, False, Nothing)
            mbol_FirstAdjustmentInsert = False
        End If
    End Sub
#End Region

#Region " Member Activity "

    ''' <summary>
    ''' Adds an activity row to the shared table, written by RunConversion; Join uses type 1 and
    ''' Drop type 3, and strDropDesc fills Descr.
    ''' </summary>
    Private Sub AddMemberActivity(ByVal intProfileID As Integer, ByVal strType As String, ByVal dteMemberSince As Date, ByVal intActivityTypeID As Integer, Optional ByVal strDropDesc As String = "")
        Dim objRow As dsMemberActivity.MemberActivityRow = mobj_DestTable_MemberActivity.NewMemberActivityRow

        objRow.ProfileID = intProfileID
        objRow.ActivityTypeID = intActivityTypeID
        objRow.ActivityType = strType
        objRow.Descr = strDropDesc
        objRow.ActivityDate = dteMemberSince
        objRow.DateChanged = Date.Now
        objRow.DateCreated = Date.Now
        objRow.ChangedBy = "wc conversion"

        mobj_DestTable_MemberActivity.Rows.Add(objRow)
    End Sub

#End Region

#Region " Phone Number Formatting "
    ''' <summary>
    ''' Only a 10-character value is formatted, e.g. 5551234567 becomes (555) 123-4567; any other
    ''' length is returned unchanged. Length is read late-bound, so the argument needs to be a
    ''' string.
    ''' </summary>
    Private Function FormatPhone(ByVal strPhone As Object) As String
        ' ***************************************************************************************************
        ' ** 10 Digit Number Convention
        ' ** (###) ### - ####
        ' ***************************************************************************************************
        If strPhone.Length = 10 Then
            ' ** (###) ### - ####
            strPhone = "(" & Left(strPhone, 3) & ") " & Mid(strPhone, 4, 3) & "-" & Mid(strPhone, 7, 4)
        End If

        Return strPhone
    End Function
#End Region

#Region " Create ListingCategory Object "
    ''' <summary>
    ''' Runs directly against the destination with SqlClient, outside the gateway.
    ''' </summary>
    Private Sub DeleteListingWithoutProfile()
        Try
            Dim conn As New Data.SqlClient.SqlConnection(mstr_DestinationConnectionString)
            conn.Open()

            Dim command As New Data.SqlClient.SqlCommand
            command.Connection = conn
            ' Removes listings whose ProfileID matches no profile, such as the 0 given to names
            ' not found in mhst_ORG.
            command.CommandText = "delete from listing where profileid not in(select profileid from profile)"
            command.CommandTimeout = 360
            command.ExecuteNonQuery()

        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub
#End Region
#Region " Revenue Item Num "
    ''' <summary>
    ''' Scans the revenue item table filled by AddRevenueItem for a trimmed item name equal to
    ''' strAcctCode and returns its item number, or 0 when none matches or the table is empty.
    ''' </summary>
    Private Function GetRevenueItemNum(ByVal strAcctCode As String) As Integer
        Dim intRowCounter As Integer
        Dim intRevenueItemNum As Integer = 0

        For intRowCounter = 0 To mobj_DestTable_RevenueItem.Rows.Count - 1
            If mobj_DestTable_RevenueItem.Rows(intRowCounter).Item("itemname").ToString.Trim = strAcctCode.Trim Then
                intRevenueItemNum = CType(mobj_DestTable_RevenueItem.Rows(intRowCounter).Item("itemnum"), Integer)
                Exit For
            End If
        Next

        Return intRevenueItemNum
    End Function
#End Region

#Region " COMMITTEE "

    ''' <summary>
    ''' Builds a committee and a type 4 affiliation for each distinct non-blank comm_code in com_cb,
    ''' using the committee's description as both name and affiliation code, and writes the
    ''' committees at once.
    ''' </summary>
    Private Sub AddCommittee()
        Try
            Dim objRowType_Committee As DataRow

            mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from com_cb order by comm_code"
            mobj_SourceDataAdapter.Fill(mobj_SourceTable_Committee)

            Dim intValue As Integer = 0
            For Each objRowType_Committee In mobj_SourceTable_Committee.Rows
                ' ** COMMITTEE DATA (Generic Object)
                If mobj_ConversionGateway.IFNull(objRowType_Committee.Item("comm_code"), "").ToString.Trim <> "" Then
                    ' Rows are ordered by comm_code, so repeated codes are adjacent and comparing
                    ' with the last code added keeps one committee per code; the comparison is
                    ' late-bound.
                    If objRowType_Committee.Item("comm_code") <> intValue Then
                        ' ** Committee Row Object
                        Dim obj_Committee As DsCommittee.CommitteeRow = mobj_DestTable_Committee.NewCommitteeRow

                        ' ** Required Variables
                        obj_Committee.CommitteeID = objRowType_Committee.Item("comm_code")

                        obj_Committee.Name = mobj_ConversionGateway.IFNull(objRowType_Committee.Item("desc"), "").ToString.Trim

                        If Len(obj_Committee.Name) > 254 Then
                            obj_Committee.AffCode = Left(obj_Committee.Name, 254)
                        Else
                            obj_Committee.AffCode = obj_Committee.Name
                        End If
                        obj_Committee.Active = True
                        obj_Committee.OnGoing = True
                        ' Committees start on January 1 of the current year and have the end date
                        ' 12/31/9999.
                        obj_Committee.StartDate = "1/1/" & Date.Now.Year.ToString
                        obj_Committee.EndDate = "12/31/9999"

                        ' ** Timestamps
                        obj_Committee.DateChanged = Date.Now
                        obj_Committee.DateCreated = Date.Now
                        obj_Committee.ChangedBy = "wc conversion"

                        ' ** Add Committee Affiliation
                        Dim objRow As dsAffiliation1.AffiliationRow

                        ' Affiliation rows added here share mobj_DestTable_Affiliation with
                        ' MapAffPro but are not recorded in marl_Aff.
                        objRow = mobj_DestTable_Affiliation.NewAffiliationRow
                        objRow.AffCode = obj_Committee.AffCode
                        objRow.Descr = objRow.AffCode
                        objRow.AffCodeTypeID = 4
                        mobj_DestTable_Affiliation.Rows.Add(objRow)

                        ' ** Add Committee record
                        mobj_DestTable_Committee.Rows.Add(obj_Committee)
                        intValue = objRowType_Committee.Item("comm_code")
                    End If
                End If
            Next

            ' ** Insert Into Main Table.
            mobj_ConversionGateway.PopulateCommitteeTable(mobj_DestTable_Committee, True, True, Nothing)

        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Adds a committee member row for each committee listed for one individual, plus a profile
    ''' link to the committee's code while the membership is active.
    ''' </summary>
    Private Sub AddCommitteeMember(ByVal strIndKey As String, ByVal intOrgProfileId As Integer)
        Try
            Dim objRow_IndividualCommitte As DataRow
            Dim dtbl_IndividualCommittee As New DataTable

            SetSourceQuery("select com_cb.desc, indcmts.*, ind.title from indcmts, com_cb, ind where indcmts.comm_code = com_cb.comm_code and indcmts.indkey = ind.indkey and ind.indkey = ?", strIndKey.Trim)

            mobj_SourceDataAdapter.Fill(dtbl_IndividualCommittee)
            For Each objRow_IndividualCommitte In dtbl_IndividualCommittee.Rows
                If Not IsDBNull(objRow_IndividualCommitte.Item("comm_code")) Then
                    Dim obj_CommitteeMember As DsCommitteeMember.CommitteeMemberRow = mobj_DestTable_CommitteeMember.NewCommitteeMemberRow

                    obj_CommitteeMember.CommitteeMemberID = mint_CommitteeMemberID
                    obj_CommitteeMember.CommitteeID = objRow_IndividualCommitte.Item("comm_code")
                    ' Uses the current individual number, which is why RunConversion calls this
                    ' before advancing mint_INDNumber.
                    obj_CommitteeMember.ProfileID = mint_INDNumber
                    obj_CommitteeMember.OrgProfileID = intOrgProfileId
                    ' Notes keep the raw to value as text.
                    obj_CommitteeMember.Notes = CType(objRow_IndividualCommitte.Item("to"), String)

                    Dim strDateTemp As String = ""
                    ' ** Member Since Date (Start)
                    strDateTemp = GetDateByFormat(objRow_IndividualCommitte.Item("from"))
                    If mobj_ConversionGateway.IsValidDate(strDateTemp) Then
                        obj_CommitteeMember.MemberSince = CDate(strDateTemp)
                    Else
                        obj_CommitteeMember.MemberSince = Date.Now
                    End If

                    ' ** Member Expires Date (End)
                    strDateTemp = ""
                    strDateTemp = GetDateByFormat(objRow_IndividualCommitte.Item("To"))
                    If mobj_ConversionGateway.IsValidDate(strDateTemp) Then
                        obj_CommitteeMember.DateInactive = CDate(strDateTemp)
                        ' A valid end date in the past marks the membership inactive; a future or
                        ' missing one keeps it active.
                        If obj_CommitteeMember.DateInactive < Date.Now Then
                            obj_CommitteeMember.Active = False
                        Else
                            obj_CommitteeMember.Active = True
                        End If
                    Else
                        obj_CommitteeMember.Active = True
                    End If

                    mobj_DestTable_CommitteeMember.Rows.Add(obj_CommitteeMember)

                    ' The AffPro code is the committee description cut to 254 characters, the same
                    ' cut AddCommittee applies to the affiliation code.
                    If obj_CommitteeMember.Active Then
                        ' ** AffPro
                        Dim objaffproRow As DsAffPro.AffProRow = mobj_DestTable_AffPro.NewAffProRow()
                        If Len(objRow_IndividualCommitte.Item("desc").ToString) > 254 Then
                            objaffproRow.AffCode = Left(objRow_IndividualCommitte.Item("desc").ToString, 254)
                        Else
                            objaffproRow.AffCode = objRow_IndividualCommitte.Item("desc").ToString
                        End If
                        objaffproRow.ProfileID = obj_CommitteeMember.ProfileID

                        mobj_DestTable_AffPro.Rows.Add(objaffproRow)
                    End If
                    mint_CommitteeMemberID = mint_CommitteeMemberID + 1
                End If
            Next
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub
#End Region

#Region " REVENUE ITEM "

    ''' <summary>
    ''' Builds one revenue item per glacct row with a non-blank gl_name, numbered from 1, and writes
    ''' them; GetRevenueItemNum searches the table this fills.
    ''' </summary>
    Private Sub AddRevenueItem()
        Dim dtbl_RevenueItem As New DataTable
        SetSourceQuery("select * from glacct")
        mobj_SourceDataAdapter.Fill(dtbl_RevenueItem)
        Dim intDistinctCounter As Integer = 1
        Dim objRow_RevenueItem As DataRow
        For Each objRow_RevenueItem In dtbl_RevenueItem.Rows
            If objRow_RevenueItem.Item("gl_name").ToString.Trim <> "" Then
                Dim objProfileRow As DsRevenueItems.RevenueItemsRow = mobj_DestTable_RevenueItem.NewRevenueItemsRow
                objProfileRow.ItemNum = intDistinctCounter

                objProfileRow.ItemName = objRow_RevenueItem.Item("gl_name").ToString.Trim
                objProfileRow.Descr = objRow_RevenueItem.Item("gl_name").ToString.Trim
                objProfileRow.CreditAccount = objRow_RevenueItem.Item("gl_code").ToString.Trim
                ' DuesType is set when gl_name contains Dues with that exact case.
                If objRow_RevenueItem.Item("gl_name").ToString.Trim.IndexOf("Dues") >= 0 Then
                    objProfileRow.DuesType = True
                Else
                    objProfileRow.DuesType = False
                End If
                ' ** Timestamps
                objProfileRow.DateCreated = Date.Now
                objProfileRow.DateChanged = Date.Now
                ' Adding ProfileRow to the table
                mobj_DestTable_RevenueItem.Rows.Add(objProfileRow)

                intDistinctCounter = intDistinctCounter + 1
            End If
        Next
        mobj_ConversionGateway.PopulateRevenueItemsTable(mobj_DestTable_RevenueItem, True, False, Nothing)

    End Sub
#End Region

#Region " PROFILE CUSTOM FIELD "
    ''' <summary>
    ''' Adds one custom field value for a profile to the shared table written in RunConversion;
    ''' MapProfileDataRow uses field 1 for year_estab and field 2 for equity_fac.
    ''' </summary>
    Private Sub AddProfileCustomFields(ByVal intProfileID As Integer, ByVal strFieldValue As String, ByVal intCustomFieldId As Integer)
        Try
            Dim intDifference As Integer = 0

            ' ** Populate the custom field value
            Dim objProfileCustomFieldsRow_1 As dsProfileCustomFields.ProfileCustomFieldsRow
            objProfileCustomFieldsRow_1 = mobj_DestTable_ProfileCustomFields.NewProfileCustomFieldsRow

            objProfileCustomFieldsRow_1.CustomFieldID = intCustomFieldId
            objProfileCustomFieldsRow_1.ProfileID = intProfileID
            objProfileCustomFieldsRow_1.FieldValue = strFieldValue
            mobj_DestTable_ProfileCustomFields.Rows.Add(objProfileCustomFieldsRow_1)

        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub
#End Region

#Region " Address Population "
    ''' <summary>
    ''' Builds an address row of the given type from a source row whose columns depend on the type,
    ''' then adds it to the shared address table written in RunConversion.
    ''' </summary>
    Private Sub MapAddress(ByVal strAddressType As String, ByVal Source_AddrRow As DataRow, ByVal intProfileID As Integer)
        Dim objProfile_AddressRow As dsProfileAddress.ProfileAddressRow = mobj_DestTable_ProfileAddress.NewProfileAddressRow()

        Select Case strAddressType.ToUpper
            Case "MAILING"

                ' Mailing (type 2) reads the memb columns of the profile query, taking city, state
                ' and zip from the location fields.
                objProfile_AddressRow.AddressTypeID = 2
                objProfile_AddressRow.Address1 = Source_AddrRow.Item("mail_addr").ToString.Trim
                objProfile_AddressRow.Address2 = ""
                objProfile_AddressRow.AddressType = strAddressType
                objProfile_AddressRow.City = Source_AddrRow.Item("loc_city").ToString.Trim
                objProfile_AddressRow.State = Source_AddrRow.Item("loc_st").ToString.Trim
                If Len(Source_AddrRow.Item("loc_zip").ToString.Trim) >= 5 Then
                    objProfile_AddressRow.Zip = Source_AddrRow.Item("loc_zip").ToString.Trim.Substring(0, 5)
                    If Len(Source_AddrRow.Item("loc_zip").ToString.Trim) > 6 Then
                        objProfile_AddressRow.ZipExt = Source_AddrRow.Item("loc_zip").ToString.Trim.Substring(6)
                    Else
                        objProfile_AddressRow.ZipExt = ""
                    End If
                Else
                    objProfile_AddressRow.Zip = ""
                    objProfile_AddressRow.ZipExt = ""
                End If
            Case "BILLING"

                ' ** Verification
                objProfile_AddressRow.AddressTypeID = 4
                ' Billing (type 4) and Home (type 3) read the aliased columns add1, add2, city,
                ' state and zip from the queries in MapProfileDataRow.
                objProfile_AddressRow.Address1 = Source_AddrRow.Item("add1").ToString.Trim
                objProfile_AddressRow.Address2 = Source_AddrRow.Item("add2").ToString.Trim
                objProfile_AddressRow.AddressType = strAddressType
                objProfile_AddressRow.City = Source_AddrRow.Item("city").ToString.Trim
                objProfile_AddressRow.State = Source_AddrRow.Item("state").ToString.Trim
                If Len(Source_AddrRow.Item("zip").ToString.Trim) >= 5 Then
                    objProfile_AddressRow.Zip = Source_AddrRow.Item("zip").ToString.Trim.Substring(0, 5)
                    If Len(Source_AddrRow.Item("zip").ToString.Trim) > 6 Then
                        objProfile_AddressRow.ZipExt = Source_AddrRow.Item("zip").ToString.Trim.Substring(6)
                    Else
                        objProfile_AddressRow.ZipExt = ""
                    End If
                Else
                    objProfile_AddressRow.Zip = ""
                    objProfile_AddressRow.ZipExt = ""
                End If
            Case "HOME"
                ' ** Verification as done
                objProfile_AddressRow.AddressTypeID = 3
                objProfile_AddressRow.Address1 = Source_AddrRow.Item("add1").ToString.Trim
                objProfile_AddressRow.Address2 = Source_AddrRow.Item("add2").ToString.Trim
                objProfile_AddressRow.AddressType = strAddressType
                objProfile_AddressRow.City = Source_AddrRow.Item("city").ToString.Trim
                objProfile_AddressRow.State = Source_AddrRow.Item("state").ToString.Trim
                If Len(Source_AddrRow.Item("zip").ToString.Trim) >= 5 Then
                    objProfile_AddressRow.Zip = Source_AddrRow.Item("zip").ToString.Trim.Substring(0, 5)
                    If Len(Source_AddrRow.Item("zip").ToString.Trim) > 6 Then
                        objProfile_AddressRow.ZipExt = Source_AddrRow.Item("zip").ToString.Trim.Substring(6)
                    Else
                        objProfile_AddressRow.ZipExt = ""
                    End If
                Else
                    objProfile_AddressRow.Zip = ""
                    objProfile_AddressRow.ZipExt = ""
                End If

        End Select

        ' ** ProfileID
        objProfile_AddressRow.ProfileID = intProfileID

        ' ** Default Variables
        objProfile_AddressRow.Country = ""
        objProfile_AddressRow.County = ""

        ' ** TimeStamps
        objProfile_AddressRow.DateChanged = Date.Now
        objProfile_AddressRow.DateCreated = Date.Now

        ' ** New Variables
        objProfile_AddressRow.Descr = ""
        ' Country and county stay empty, both dates are 1/1/1900 and the row is not the profile
        ' default for every type.
        objProfile_AddressRow.EndDate = "1/1/1900"
        objProfile_AddressRow.ProfileDefault = False
        objProfile_AddressRow.StartDate = "1/1/1900"

        ' ** Adding ProfileRow to the table
        mobj_DestTable_ProfileAddress.Rows.Add(objProfile_AddressRow)
    End Sub
#End Region

#Region "UserPopulation"
    ''' <summary>
    ''' Builds users from salep_cb, one per distinct upper-case sale_name with UserNum taken from
    ''' sale_pers, then appends two fixed accounts and writes the table.
    ''' </summary>
    Private Sub AddUsers()
        Dim arlUserCreated As New ArrayList
        Dim dtblUsers As New DataTable
        SetSourceQuery("select * from salep_cb")
        mobj_SourceDataAdapter.Fill(dtblUsers)
        Dim objRow_User As DataRow
        Dim intDistinctCounter As Integer = 1
        For Each objRow_User In dtblUsers.Rows
            If objRow_User.Item("sale_name").ToString.Trim <> "" Then
                ' The duplicate check ignores case; the first spelling met is kept.
                If Not arlUserCreated.Contains(objRow_User.Item("sale_name").ToString.Trim.ToUpper) Then
                    Dim objProfileRow As DsUsers.UsersRow = mobj_DestTable_Users.NewUsersRow()
                    ' ** ProfileID 
                    objProfileRow.ProfileId = 0
                    objProfileRow.UserNum = CType(objRow_User.Item("sale_pers").ToString.Trim, Integer)
                    objProfileRow.UserName = objRow_User.Item("sale_name").ToString.Trim
                    objProfileRow.FullName = objRow_User.Item("sale_name").ToString.Trim
                    objProfileRow.Pass = ""
                    ' ** Timestamps
                    objProfileRow.DateCreated = Date.Now
                    objProfileRow.DateChanged = Date.Now
                    ' Adding ProfileRow to the table
                    mobj_DestTable_Users.Rows.Add(objProfileRow)
                    arlUserCreated.Add(objRow_User.Item("sale_name").ToString.Trim.ToUpper)

                    intDistinctCounter = intDistinctCounter + 1
                End If
            End If
        Next

        ' Adding support user
        Dim objProfileRowSupport As DsUsers.UsersRow = mobj_DestTable_Users.NewUsersRow()
        ' ** ProfileID 
        objProfileRowSupport.ProfileId = 0
        ' The two fixed accounts take the counter values after the distinct names, e.g. with 5
        ' names they get 6 and 7.
        objProfileRowSupport.UserNum = intDistinctCounter
        objProfileRowSupport.UserName = "supportadmin"
        objProfileRowSupport.FullName = "Belbenix Support Account"
        objProfileRowSupport.Pass = "<SUPPORT_PASSWORD>"
        ' ** Timestamps
        objProfileRowSupport.DateCreated = Date.Now
        objProfileRowSupport.DateChanged = Date.Now
        ' Adding ProfileRow to the table
        mobj_DestTable_Users.Rows.Add(objProfileRowSupport)
        intDistinctCounter = intDistinctCounter + 1
        ' Adding admin user
        Dim objProfileRowadmin As DsUsers.UsersRow = mobj_DestTable_Users.NewUsersRow()
        ' ** ProfileID 
        objProfileRowadmin.ProfileId = 0
        objProfileRowadmin.UserNum = intDistinctCounter
        objProfileRowadmin.UserName = "admin"
        objProfileRowadmin.FullName = "Administrator **INACTIVATE THIS ACCOUNT**"
        objProfileRowadmin.Pass = "admin"
        ' ** Timestamps
        objProfileRowadmin.DateCreated = Date.Now
        objProfileRowadmin.DateChanged = Date.Now
        ' Adding ProfileRow to the table
        mobj_DestTable_Users.Rows.Add(objProfileRowadmin)

        mobj_ConversionGateway.PopulateUsersTable(mobj_DestTable_Users, True, True, Nothing)
    End Sub
#End Region
#Region " Format Date "
    ''' <summary>
    ''' Turns an 8-character yyyymmdd value into mm/dd/yyyy, e.g. 20091231 gives 12/31/2009; nulls
    ''' become an empty string and other lengths are returned trimmed but unchanged. Callers check
    ''' the result with IsValidDate before CDate.
    ''' </summary>
    Private Function GetDateByFormat(ByVal strPassVal As Object) As Object
        Dim strTempDate As String = ""
        strTempDate = mobj_ConversionGateway.IFNull(strPassVal, "").ToString.Trim
        If strTempDate.Trim <> "" And strTempDate.Trim.Length = 8 Then
            strTempDate = Mid(strTempDate, 5, 2) & "/" & Right(strTempDate, 2) & "/" & Left(strTempDate, 4)
        End If

        Return strTempDate
    End Function
#End Region
#Region " Numeric Values for Field Employee FT & PT "
    Private Function GetNumericValue(ByVal strVal As String) As Double

        strVal = mobj_ConversionGateway.IFNull(strVal, "").ToString.Trim.Replace("{", "0")
        strVal = mobj_ConversionGateway.IFNull(strVal, "").ToString.Trim.Replace("A", "1")
        strVal = mobj_ConversionGateway.IFNull(strVal, "").ToString.Trim.Replace("B", "2")
        strVal = mobj_ConversionGateway.IFNull(strVal, "").ToString.Trim.Replace("C", "3")
        strVal = mobj_ConversionGateway.IFNull(strVal, "").ToString.Trim.Replace("D", "4")
        strVal = mobj_ConversionGateway.IFNull(strVal, "").ToString.Trim.Replace("E", "5")
        strVal = mobj_ConversionGateway.IFNull(strVal, "").ToString.Trim.Replace("F", "6")
        strVal = mobj_ConversionGateway.IFNull(strVal, "").ToString.Trim.Replace("G", "7")
        strVal = mobj_ConversionGateway.IFNull(strVal, "").ToString.Trim.Replace("H", "8")
        strVal = mobj_ConversionGateway.IFNull(strVal, "").ToString.Trim.Replace("I", "9")

        Return Val(strVal)

    End Function
#End Region
#Region " Individual Affiliation "
    ''' <summary>
    ''' Reads the distinct aff_code values of one indkey; only a code equal to the repeated-Z
    ''' literal adds an affiliation link, with an empty code.
    ''' </summary>
    Private Sub AddIndividualAffiliation(ByVal indKey As String, ByVal intProfileID As Integer)
        Dim dtblIndividualAffiliation As New DataTable

        SetSourceQuery("select distinct indkey, aff_code from indaff where indkey = ?", indKey.Trim)
        mobj_SourceDataAdapter.Fill(dtblIndividualAffiliation)
        Dim rowIndividualAffiliation As DataRow
        For Each rowIndividualAffiliation In dtblIndividualAffiliation.Rows
            Dim strDebo As String
            strDebo = rowIndividualAffiliation.Item("aff_code").ToString.Trim.ToUpper
            If strDebo = "ZZZZZZZZZZZZZZZZZZ" Then
                MapAffPro(intProfileID, "")
            End If
        Next
    End Sub
#End Region

#Region " Delete Billing Record for COMPASS CONVERSION "
    ''' <summary>
    ''' Removes billing rows whose ProfileID matches no profile, including the 0 given by AddBilling
    ''' to names missing from mhst_ORG.
    ''' </summary>
    Private Sub DeleteBillingWithoutProfile()
        Try
            Dim conn As New Data.SqlClient.SqlConnection(mstr_DestinationConnectionString)
            conn.Open()

            Dim command As New Data.SqlClient.SqlCommand
            command.Connection = conn
            command.CommandText = "delete from billing where profileid not in(select profileid from profile)"
            command.CommandTimeout = 360
            command.ExecuteNonQuery()

        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub
#End Region

    ' ** Looks up the affiliation description for a single aff_list code
    Private Function GetAffList(ByVal strCODE As String)
        Dim dtbl_maff_cb As New DataTable
        ' Returns the first column of the first matching row, or an empty string when the code has
        ' no row.
        SetSourceQuery("select maff_cb.descript" & " from maff_cb" & " where maff_cb.code = ?", strCODE)
        mobj_SourceDataAdapter.Fill(dtbl_maff_cb)

        If dtbl_maff_cb.Rows.Count > 0 Then
            Return dtbl_maff_cb.Rows(0).Item(0).ToString
        Else
            Return ""
        End If

    End Function

    ' ** Maps every code in the aff_list field to an AffPro record
    Private Sub AddAffProFrom_Aff_List(ByVal strAffList As String, ByVal intProfileID As Integer)
        Dim intCountAffList As Integer
        Dim strAFFNAME As String = ""
        ' A blank list and the repeated-X literal are skipped; otherwise each non-blank character
        ' is looked up upper-cased, e.g. "AB C" looks up A, B and C, and each description found
        ' becomes an affiliation code.
        If strAffList.Trim.ToUpper <> "" And strAffList.Trim.ToUpper <> "XXXXXXXXXXXXXXXXXXXXXXXXXX" Then
            For intCountAffList = 0 To strAffList.Length - 1
                If strAffList.Substring(intCountAffList, 1).Trim <> "" Then
                    strAFFNAME = GetAffList(strAffList.Substring(intCountAffList, 1).Trim.ToUpper)
                    If strAFFNAME.Trim <> "" Then
                        ' Param values intProfileID, strAffCode, intAffCodeTypeID
                        MapAffPro(intProfileID, strAFFNAME.Trim)
                    End If
                End If
            Next
        End If
    End Sub

#Region " Parent Subsidiary Relations Mapping"
    ''' <summary>
    ''' Reads parent and subsidiary pairs from mpsub, keeps those whose two organization names are
    ''' both among the converted organizations, and writes each as a Parent relation with its
    ''' Subsidiary inverse in one batch.
    ''' </summary>
    Public Sub MapParentSubsidiaryRelation()
        Try
            Dim objDTableProfileRelations As New dsProfileRelations.ProfileRelationsDataTable
            Dim objRowProfileRelations As dsProfileRelations.ProfileRelationsRow
            Dim objRowProfileRelationsInv As dsProfileRelations.ProfileRelationsRow
            objRowProfileRelations = objDTableProfileRelations.NewProfileRelationsRow
            objRowProfileRelationsInv = objDTableProfileRelations.NewProfileRelationsRow

            Dim dtblCompany As New DataTable
            ' The names are built as trimmed name plus space plus trimmed name2, matching how
            ' MapProfileDataRow forms OrgName, so they can be compared with marl_Company after
            ' trimming and upper-casing.
            SetSourceQuery("select mpsub.key_name, mpsub.key, mpsub.target_nm, (TRIM(memb.name) + ' ' + TRIM(memb.name2)) as orgname, (TRIM(a1.name) + ' ' + TRIM(a1.name2)) as orgname2 from mpsub left outer join memb on mpsub.key_name = memb.sort_by left outer join memb a1 on LTRIM(mpsub.target_nm) = a1.sort_by where not isblank(mpsub.key)")
            mobj_SourceDataAdapter.Fill(dtblCompany)
            Dim dtblCompanyRow As DataRow


            For Each dtblCompanyRow In dtblCompany.Rows
                ' ** Check if both ORG found in the hashtable for profileRelations

                ' ** Prevents NULL source org names
                If mobj_ConversionGateway.IFNull(dtblCompanyRow.Item("orgname"), "").ToString.Trim <> "" And mobj_ConversionGateway.IFNull(dtblCompanyRow.Item("orgname2"), "").ToString.Trim <> "" Then

                    ' Requires both organizations to exist in the destination, so relations never
                    ' point at an organization that was not converted.
                    If marl_Company.Contains(dtblCompanyRow.Item("orgname").ToString.Trim.ToUpper) And marl_Company.Contains(dtblCompanyRow.Item("orgname2").ToString.Trim.ToUpper) Then

                        objRowProfileRelations = objDTableProfileRelations.NewProfileRelationsRow
                        objRowProfileRelationsInv = objDTableProfileRelations.NewProfileRelationsRow

                        ' ** Switching between Parent and Subsidiary for Inverse relation
                        Select Case dtblCompanyRow.Item("key").ToString.Trim.ToUpper
                            ' P puts the target_nm organization in ProfileID and the key_name
                            ' organization in RelProfileID; S puts them the other way round. Both
                            ' are looked up in mhst_ORG by upper-case key.
                            Case "P"
                                objRowProfileRelations.ProfileID = CInt(mhst_ORG(dtblCompanyRow.Item("target_nm").ToString.Trim.ToUpper()))
                                objRowProfileRelations.RelProfileID = CInt(mhst_ORG(dtblCompanyRow.Item("key_name").ToString.Trim.ToUpper()))

                            Case "S"
                                objRowProfileRelations.ProfileID = CInt(mhst_ORG(dtblCompanyRow.Item("key_name").ToString.Trim.ToUpper()))
                                objRowProfileRelations.RelProfileID = CInt(mhst_ORG(dtblCompanyRow.Item("target_nm").ToString.Trim.ToUpper()))

                        End Select

                        ' The inverse row swaps the two profiles; its relation types are swapped
                        ' below after the forward row is complete.
                        objRowProfileRelationsInv.ProfileID = objRowProfileRelations.RelProfileID
                        objRowProfileRelationsInv.RelProfileID = objRowProfileRelations.ProfileID

                        ' ** Parent Subsidiary Relation
                        objRowProfileRelations.RelationTypeID = 5		'  Parent
                        objRowProfileRelations.RelationType = "Parent"
                        objRowProfileRelations.InvRelationType = "Subsidiary"
                        objRowProfileRelations.InvRelationTypeID = 6	' ** Subsidiary
                        objRowProfileRelations.DateChanged = Date.Now
                        objRowProfileRelations.DateCreated = Date.Now

                        ' ** Organization Relation is not considered a main contact. So, Impled is that in this case organization will contact its subcompany as required. 
                        objRowProfileRelations.MainContact = False

                        ' ** Organization is not suppose to receive communication about subsidiary company from parent
                        objRowProfileRelations.ReceivesCommunication = False

                        objDTableProfileRelations.Rows.Add(objRowProfileRelations)

                        objRowProfileRelationsInv.RelationTypeID = objRowProfileRelations.InvRelationTypeID
                        objRowProfileRelationsInv.InvRelationTypeID = objRowProfileRelations.RelationTypeID
                        objRowProfileRelationsInv.RelationType = objRowProfileRelations.InvRelationType
                        objRowProfileRelationsInv.InvRelationType = objRowProfileRelations.RelationType
                        objRowProfileRelationsInv.DateChanged = Date.Now
                        objRowProfileRelationsInv.DateCreated = Date.Now

                        objDTableProfileRelations.Rows.Add(objRowProfileRelationsInv)
                    End If
                End If
            Next

            Dim intCountRelations As Integer = objDTableProfileRelations.Rows.Count()
            ' False as the second argument, because the individual relations written earlier
            ' already used the first-batch True.
            mobj_ConversionGateway.PopulateProfileRelations(objDTableProfileRelations, False, False, Nothing)

        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the distinct organization names from the destination profile table into marl_Company
    ''' in upper case, so it must run after PopulateProfileTable.
    ''' </summary>
    Public Sub FillCompanyArrayList()
        Dim conn As New Data.SqlClient.SqlConnection(mstr_DestinationConnectionString)
        conn.Open()

        Dim adptr_Profile As New Data.SqlClient.SqlDataAdapter
        adptr_Profile.SelectCommand = New Data.SqlClient.SqlCommand
        adptr_Profile.SelectCommand.Connection = conn

        Dim objRow_Profile As DataRow
        Dim dataTable As New DataTable
        ' orgind = 1 selects organization profiles only.
        adptr_Profile.SelectCommand.CommandText = "select distinct(orgname) from profile where orgind = 1"
        adptr_Profile.Fill(dataTable)

        For Each objRow_Profile In dataTable.Rows
            If Not marl_Company.Contains(objRow_Profile.Item("orgname")) Then
                marl_Company.Add(objRow_Profile.Item("orgname").ToString.ToUpper)
            End If
        Next
    End Sub
#End Region
#Region " Convert status ORG Function "
    ''' <summary>
    ''' For status 90, looks at the first resignation row: codes 03 and 09 give False; a valid
    ''' resignation date on or after 1/1/2005 gives True, an earlier or invalid date gives False.
    ''' Any other status gives True. When there is no resignation row or the date is empty, no
    ''' Return runs and the function gives False.
    ''' </summary>
    Private Function ConvertOrNot(ByVal strSort_By As String, ByVal intStatus As Integer) As Boolean
        If intStatus = 90 Then
            Dim dtblSort_By As New DataTable
            SetSourceQuery("select res_date, * from mresign where mem_keynam  = ?", strSort_By.ToString.Trim)
            mobj_SourceDataAdapter.Fill(dtblSort_By)
            Dim intCountSort_ByCommand As Integer = dtblSort_By.Rows.Count
            Dim strResignCode As String
            Dim strEndDate As String
            If dtblSort_By.Rows.Count > 0 Then
                strResignCode = dtblSort_By.Rows(0).Item("resign_cod").ToString.Trim
                If strResignCode = "03" Or strResignCode = "09" Then
                    Return False
                Else
                    strEndDate = GetDateByFormat(dtblSort_By.Rows(0).Item("res_date")).ToString.Trim()
                    If strEndDate <> "" Then
                        If mobj_ConversionGateway.IsValidDate(strEndDate) Then
                            If CDate(strEndDate) >= CDate("01/01/2005") Then
                                Return True
                            Else
                                Return False
                            End If
                        Else
                            Return False
                        End If
                    End If
                End If
            End If
        Else
            Return True
        End If
    End Function
#End Region

#Region " ORG Notes "
    ''' <summary>
    ''' Joins one organization's comments in date and sequence order, separated by single spaces,
    ''' and adds a single notes row only when the result is non-empty.
    ''' </summary>
    Private Sub AddORGProfileNotes(ByVal strSortBy As String, ByVal intProfileID As Integer)
        Dim dtblNotes As New DataTable
        Dim strNotes As String = ""
        SetSourceQuery("select comment from mcomgen where name = ? order by date, seq_no", strSortBy)
        mobj_SourceDataAdapter.Fill(dtblNotes)
        Dim rowNotes As DataRow
        For Each rowNotes In dtblNotes.Rows
            If strNotes = "" Then
                strNotes = rowNotes.Item("comment").ToString.Trim
            Else
                strNotes = strNotes & " " & rowNotes.Item("comment").ToString.Trim
            End If
        Next
        If strNotes <> "" Then
            Dim objProfileNotesRow As dsProfileNotes.ProfileNotesRow
            objProfileNotesRow = mobj_DestTable_ProfileNotes.NewProfileNotesRow
            objProfileNotesRow.ProfileID = intProfileID
            objProfileNotesRow.Notes = strNotes
            ' ** Adding ProfileNotes to the table
            mobj_DestTable_ProfileNotes.Rows.Add(objProfileNotesRow)
        End If
    End Sub
#End Region

#Region "Create busdesc hash table"

    ''' <summary>
    ''' Fills mhst_BUSDESC with each mem_keynam's desc1 to desc8 joined by spaces and trimmed at the
    ''' ends; empty parts in the middle leave repeated spaces.
    ''' </summary>
    Public Function Fill_mhst_BUSDESC()
        Dim dtbl_B As New DataTable
        SetSourceQuery("select * from busdesc")
        mobj_SourceDataAdapter.Fill(dtbl_B)

        Dim rowB As DataRow
        For Each rowB In dtbl_B.Rows
            ' Hashtable.Add throws on a key already present, so two busdesc rows with the same
            ' upper-case mem_keynam stop the fill.
            mhst_BUSDESC.Add(rowB.Item("mem_keynam").ToString.Trim.ToUpper(), (rowB.Item("desc1").ToString.Trim & " " & rowB.Item("desc2").ToString.Trim & " " & rowB.Item("desc3").ToString.Trim & " " & rowB.Item("desc4").ToString.Trim & " " & rowB.Item("desc5").ToString.Trim & " " & rowB.Item("desc6").ToString.Trim & " " & rowB.Item("desc7").ToString.Trim & " " & rowB.Item("desc8").ToString.Trim).ToString.Trim)
        Next rowB

    End Function
#End Region

End Class
#End Region
