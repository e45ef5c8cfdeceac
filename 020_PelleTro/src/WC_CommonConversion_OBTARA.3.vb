' Loads member and rep rows from an OLE DB source, maps them into typed destination tables, and
' then either writes each table through ConversionGateway or raises TableComplete with it when
' PopulateData is False. AddProfiles reads mobj_SourceTable_REPR for the rep-derived profile rows
' and the group affiliations, so those rows are found only if AddREPR has filled that table first.
' AddProfiles writes member types, members, contacts and referrals itself. PopulateTargetDatabase
' writes the remaining destination tables in a fixed order, releasing each one, and then deletes
' orphaned listings, billing and AffPro records.
Partial Public Class WC_CommonConversion_OBTARA
    Inherits WC_ConversionBase
    Implements IWC_Conversion

#Region "Variables"


#End Region

#Region "Conversion Methods"

    Public Overridable Sub PopulateTargetDatabase()

        GC.Collect()

        ' The total is summed from eleven tables before any of them is written, because each table
        ' is cleared right after its write and its count would then read zero; for example, with
        ' 40 AffPro rows out of a total of 500, the users message reports 40 of 500 done.
        Dim lint_TotalCount As Integer = mobj_DestTable_Users.Rows.Count
        lint_TotalCount += mobj_DestTable_Profile.Rows.Count
        lint_TotalCount += mobj_DestTable_Affiliation.Rows.Count
        lint_TotalCount += mobj_DestTable_ProfileAddress.Rows.Count
        lint_TotalCount += mobj_DestTable_ListingCategory.Rows.Count
        lint_TotalCount += mobj_DestTable_RevenueItem.Rows.Count
        lint_TotalCount += mobj_DestTable_CustomFields.Rows.Count
        lint_TotalCount += mobj_DestTable_ProfileCustomFields.Rows.Count
        lint_TotalCount += mobj_DestTable_ProfileNotes.Rows.Count
        lint_TotalCount += mobj_DestTable_AffPro.Rows.Count
        lint_TotalCount += mobj_DestTable_Accounts.Rows.Count


        Dim lint_CurrentCount As Integer = 0
        Dim ldt_StartTime As DateTime = Date.Now

        If PopulateData Then

            AddMessage("Clearing AffPro records", 0)
            ' Existing AffPro records are removed before the insert, so the table holds only the
            ' rows written here.
            ConversionGateway.ClearAllAffProRecords(Nothing)

            AddMessage("Populating AffPro table", lint_TotalCount, lint_CurrentCount, ldt_StartTime, 75)
            ConversionGateway.PopulateAffProTable(mobj_DestTable_AffPro, False, False, Nothing)
            ' The row count is read before Clear; after Clear the table is empty and the progress
            ' counter would gain nothing.
            lint_CurrentCount += mobj_DestTable_AffPro.Rows.Count
            mobj_DestTable_AffPro.Clear()
            mobj_DestTable_AffPro.Dispose()

            ' The order of writes is fixed: AffPro first, then users, profiles, notes, custom
            ' fields, affiliations, addresses, listing categories, revenue items and accounts.
            AddMessage("Populating users", lint_TotalCount, lint_CurrentCount, ldt_StartTime, 75)
            ConversionGateway.PopulateUsersTable(mobj_DestTable_Users, True, True, Nothing)
            lint_CurrentCount += mobj_DestTable_Users.Rows.Count
            mobj_DestTable_Users.Clear()
            mobj_DestTable_Users.Dispose()

            AddMessage("Populating profile table", lint_TotalCount, lint_CurrentCount, ldt_StartTime, 80)
            ConversionGateway.PopulateProfileTable(mobj_DestTable_Profile, True, True, Nothing)
            lint_CurrentCount += mobj_DestTable_Profile.Rows.Count
            mobj_DestTable_Profile.Clear()
            mobj_DestTable_Profile.Dispose()

            AddMessage("Populating profile notes table", lint_TotalCount, lint_CurrentCount, ldt_StartTime, 82)
            ConversionGateway.PopulateProfileNotesTable(mobj_DestTable_ProfileNotes, True, False, Nothing)
            lint_CurrentCount += mobj_DestTable_ProfileNotes.Rows.Count
            mobj_DestTable_ProfileNotes.Clear()
            mobj_DestTable_ProfileNotes.Dispose()

            AddMessage("Populating custom fields", lint_TotalCount, lint_CurrentCount, ldt_StartTime, 84)
            ConversionGateway.PopulateCustomFieldsTable(mobj_DestTable_CustomFields, True, True, Nothing)
            lint_CurrentCount += mobj_DestTable_CustomFields.Rows.Count
            mobj_DestTable_CustomFields.Clear()
            mobj_DestTable_CustomFields.Dispose()

            AddMessage("Populating profile custom fields", lint_TotalCount, lint_CurrentCount, ldt_StartTime, 84)
            ConversionGateway.PopulateProfileCustomFieldsTable(mobj_DestTable_ProfileCustomFields, True, False, Nothing)
            lint_CurrentCount += mobj_DestTable_ProfileCustomFields.Rows.Count
            mobj_DestTable_ProfileCustomFields.Clear()
            mobj_DestTable_ProfileCustomFields.Dispose()

            AddMessage("Populating affiliations", lint_TotalCount, lint_CurrentCount, ldt_StartTime, 85)
            ConversionGateway.PopulateAffiliationTable(mobj_DestTable_Affiliation, True, False, Nothing)
            lint_CurrentCount += mobj_DestTable_Affiliation.Rows.Count
            mobj_DestTable_Affiliation.Clear()
            mobj_DestTable_Affiliation.Dispose()

            AddMessage("Populating profile address table", lint_TotalCount, lint_CurrentCount, ldt_StartTime, 90)
            ConversionGateway.PopulateProfileAddressTable(mobj_DestTable_ProfileAddress, False, False, Nothing)
            lint_CurrentCount += mobj_DestTable_ProfileAddress.Rows.Count
            mobj_DestTable_ProfileAddress.Clear()
            mobj_DestTable_ProfileAddress.Dispose()

            AddMessage("Populating listing categories", lint_TotalCount, lint_CurrentCount, ldt_StartTime, 95)
            ConversionGateway.PopulateListingCategoryTable(mobj_DestTable_ListingCategory, True, True, True, Nothing)
            lint_CurrentCount += mobj_DestTable_ListingCategory.Rows.Count
            ' This table is cleared but, unlike the others, not disposed.
            mobj_DestTable_ListingCategory.Clear()

            AddMessage("Populating revenue items", lint_TotalCount, lint_CurrentCount, ldt_StartTime, 100)
            ConversionGateway.PopulateRevenueItemsTable(mobj_DestTable_RevenueItem, True, True, Nothing)
            lint_CurrentCount += mobj_DestTable_RevenueItem.Rows.Count
            mobj_DestTable_RevenueItem.Clear()
            mobj_DestTable_RevenueItem.Dispose()

            AddMessage("Populating accounts", lint_TotalCount, lint_CurrentCount, ldt_StartTime, 100)
            ConversionGateway.PopulateAccountsTable(mobj_DestTable_Accounts, True, False, Nothing)
            lint_CurrentCount += mobj_DestTable_Accounts.Rows.Count
            mobj_DestTable_Accounts.Clear()
            mobj_DestTable_Accounts.Dispose()

            ' Collection runs once all destination tables have been cleared, before the delete
            ' passes.
            GC.Collect()

            'Remove all listings attached to profiles not included
            AddMessage("Deleting orphaned listings", 25)
            ' The three delete passes run only after every insert above, so they check against
            ' fully written data.
            DeleteListingWithoutProfile()

            'Remove all billing records that don't have an associated revenue item
            AddMessage("Deleting orphaned billing records", 67)
            DeleteBillingWithoutProfile()

            'Remove all affpro records that don't have an associated revenueitem
            AddMessage("Deleting orphaned affpro records", 100)
            DeleteAffProWithoutProfile()
        Else
            ' With PopulateData off nothing is written; each table goes to TableComplete listeners
            ' instead, including PaymentTypes, which is not part of the progress total.
            RaiseEvent TableComplete(mobj_DestTable_AffPro)
            RaiseEvent TableComplete(mobj_DestTable_Users)
            RaiseEvent TableComplete(mobj_DestTable_Profile)
            RaiseEvent TableComplete(mobj_DestTable_ProfileNotes)
            RaiseEvent TableComplete(mobj_DestTable_ProfileCustomFields)
            RaiseEvent TableComplete(mobj_DestTable_Affiliation)
            RaiseEvent TableComplete(mobj_DestTable_ProfileAddress)
            RaiseEvent TableComplete(mobj_DestTable_ListingCategory)
            RaiseEvent TableComplete(mobj_DestTable_RevenueItem)
            RaiseEvent TableComplete(mobj_DestTable_Accounts)
            RaiseEvent TableComplete(mobj_DestTable_PaymentTypes)
        End If

    End Sub

    ''' <summary>
    ''' Fills mobj_SourceTable_REPR with every row of repr; AddProfiles later searches it by rep_id.
    ''' </summary>
    Public Overridable Sub AddREPR()
        Dim lobj_DataAdapter As OleDb.OleDbDataAdapter = GetSourceDataAdapter()
        mobj_SourceTable_REPR.TableName = "repr"
        lobj_DataAdapter.SelectCommand.CommandText = "select * from repr"
        lobj_DataAdapter.Fill(mobj_SourceTable_REPR)
        lobj_DataAdapter.Dispose()
    End Sub

    Public Overridable Sub AddProfiles()
        Dim lstr_Select As String = ""
        ' Test mode limits the query to the listed test IDs. Otherwise it takes ids above zero
        ' with a selected status and a systype other than D or Z, and it also takes the web users
        ' source id whatever its status. The left outer join keeps memb rows that have no validval
        ' description.
        If TestMode Then
            lstr_Select = "select memb.*, descript from memb LEFT OUTER JOIN validval on value = status and field = 'MEMB.STATUS ' where id in(" & TestModeIDs_CommaSeperatedStrings & ") and status in (" & BelreNo.WC_ListHelper.ConvertListToCommaSeperatedString(mobj_ListStatusCodesToConvert, True) & ") order by id"
        Else
            lstr_Select = "select memb.*, descript from memb LEFT OUTER JOIN validval on value = status and field = 'MEMB.STATUS ' where (memb.id > 0 and status in (" & BelreNo.WC_ListHelper.ConvertListToCommaSeperatedString(mobj_ListStatusCodesToConvert, True) & ")  and systype not in ('D','Z')) or id = " & mint_WebUsersSourceID & " order by id"
        End If

        Dim lobj_DataAdapter As OleDb.OleDbDataAdapter = GetSourceDataAdapter()
        lobj_DataAdapter.SelectCommand.CommandText = lstr_Select
        lobj_DataAdapter.Fill(mobj_SourceTable_Profile)
        lobj_DataAdapter.Dispose()

        Dim lproP_ProfileRow As dsProfile.ProfileRow
        Dim i As Integer = 0
        Dim ldt_StartTime As Date = Date.Now
        For Each lrow_DataRow As DataRow In mobj_SourceTable_Profile.Rows
            Dim lint_ProfileList As Integer = lrow_DataRow("id")
            ' A row is mapped only if its name is not blank and its id is not already present as
            ' an ORGID in the destination table; the check scans the whole destination table once
            ' for each source row.
            If lrow_DataRow("name").ToString.Trim <> "" And (From lproP_Profile As dsProfile.ProfileRow In CType(mobj_DestTable_Profile.Rows, IEnumerable) Where lproP_Profile.ORGID = lint_ProfileList Select lproP_Profile).Count < 1 Then

                lproP_ProfileRow = mobj_DestTable_Profile.NewProfileRow

                ' The source id is recorded in marl_ORGID before the row is mapped.
                marl_ORGID.Add(lrow_DataRow("id").ToString.Trim)
                lproP_ProfileRow = MapProfileDataRow(lrow_DataRow, lproP_ProfileRow, True, i, ldt_StartTime, mobj_SourceTable_Profile.Rows.Count, Nothing)


                mobj_DestTable_Profile.Rows.Add(lproP_ProfileRow)

                ' Each repr row whose rep_id equals this member id yields one more profile row,
                ' mapped from the same member row with the rep row passed in and False in place of
                ' True. A member with two repr rows therefore produces three profile rows, and
                ' mint_ProfileAutoNumber grows by two.
                For Each lrow_RepI As DataRow In (From lrow_Source As DataRow In CType(mobj_SourceTable_REPR.Rows, IEnumerable) Where lrow_Source("rep_id") = lint_ProfileList Select lrow_Source)
                    lproP_ProfileRow = mobj_DestTable_Profile.NewProfileRow
                    mint_ProfileAutoNumber = mint_ProfileAutoNumber + 1
                    lproP_ProfileRow = MapProfileDataRow(lrow_DataRow, lproP_ProfileRow, False, i, ldt_StartTime, mobj_SourceTable_Profile.Rows.Count, lrow_RepI)


                    mobj_DestTable_Profile.Rows.Add(lproP_ProfileRow)
                Next


            Else
                ' Rows rejected as blank-named or duplicate are reported here; i still advances
                ' below, so progress stays in step with the source rows.
                AddMessage("Could not add profile " & lint_ProfileList.ToString & " because it already exists.", mobj_SourceTable_Profile.Rows.Count, i, ldt_StartTime, 0)
            End If

            i = i + 1
        Next

        ' Member types and members are written here rather than in PopulateTargetDatabase;
        ' afterwards both fields are Nothing.
        If PopulateData Then
            AddMessage("Populating member types", 25)
            ConversionGateway.PopulateMemberTypeTable(mobj_DestTable_MemberType, True, False, Nothing)
            mobj_DestTable_MemberType.Clear()
            mobj_DestTable_MemberType = Nothing

            AddMessage("Populating members", 50)
            ConversionGateway.PopulateMemberTable(mobj_DestTable_Member, True, False, Nothing)
            mobj_DestTable_Member.Clear()
            mobj_DestTable_Member = Nothing
        Else
            RaiseEvent TableComplete(mobj_DestTable_MemberType)
            RaiseEvent TableComplete(mobj_DestTable_Member)
        End If

        GC.Collect()

        ' Contacts are built only when the Convert_Contacts setting is True.
        If GetConversionSettingFromEnum(ConversionSettingEnum.Convert_Contacts).Value = True Then
            GC.Collect()
            AddContactsMain()

        End If


        ldt_StartTime = Date.Now
        i = 0


        'ADD AFFILIATIONS
        'ADD GROUPS
        AddMessage("Processing Group Affiliations")
        ' Second pass over the same source rows. For each named member, every repr row with a
        ' matching rep_id adds a group affiliation with that rep's trimmed first and last names;
        ' rep_id and member id carry the same value here.
        For Each lrow_DataRow As DataRow In mobj_SourceTable_Profile.Rows
            AddMessage("Processing Group Affiliations", mobj_SourceTable_Profile.Rows.Count, i, ldt_StartTime, 35)
            If lrow_DataRow("name").ToString.Trim <> "" Then
                Dim lint_OrgID As Integer = lrow_DataRow("id")

                For Each lrow_RepI As DataRow In (From lrow_Source As DataRow In CType(mobj_SourceTable_REPR.Rows, IEnumerable) Where lrow_Source("rep_id") = lint_OrgID Select lrow_Source)
                    Add_GRPS_Affiliations(lrow_RepI("rep_id"), lrow_DataRow("id"), lrow_RepI("fname").ToString.Trim, lrow_RepI("lname").ToString.Trim)
                Next
            End If
            i = i + 1
        Next
        ' The groups source table is released once the affiliation pass is done.
        mobj_SourceTable_Groups.Clear()
        mobj_SourceTable_Groups.Dispose()
        GC.Collect()
        '------------REFERRAL TABLE CONVERSION------

        If GetConversionSettingFromEnum(ConversionSettingEnum.Convert_Referrals).Value = True Then

            ldt_StartTime = Date.Now
            i = 0

            For Each lrow_DataRow As DataRow In mobj_SourceTable_Profile.Rows
                AddREFD(lrow_DataRow("id"))
                i = i + 1
            Next
            mobj_SourceTable_REFD.Clear()
            mobj_SourceTable_REFD.Dispose()
            GC.Collect()


            ' Only the referral summary table is written or handed to TableComplete.
            If PopulateData Then
                ConversionGateway.PopulateReferralSummaryTable(mobj_DestTable_ReferralSummary, True, False, Nothing)
                mobj_DestTable_ReferralSummary.Dispose()
            Else
                RaiseEvent TableComplete(mobj_DestTable_ReferralSummary)

            End If
        End If

        AddMessage("Cleaning up Profile data", 0)
    End Sub

#End Region

#Region "Contacts"

    ''' <summary>
    ''' Calls AddContacts once for each source profile row, passing the running index, the row total
    ''' and the start time for progress. Once the loop ends, the accumulated contacts table is
    ''' written or raised. When no contacts were collected, nothing is written and no TableComplete
    ''' event is raised.
    ''' </summary>
    Public Overridable Sub AddContactsMain()

        'ADD CONTACTS

        Dim lint_CurrentCount As Integer = 0
        Dim ldt_StartTime As Date = Date.Now
        For Each lrowi_sourceProfile In mobj_SourceTable_Profile.Rows

            AddContacts(lrowi_sourceProfile.Item("id"), lint_CurrentCount, mobj_SourceTable_Profile.Rows.Count, ldt_StartTime)

            lint_CurrentCount += 1
        Next

        If mobj_DestTable_Contacts.Rows.Count > 0 Then
            If PopulateData Then

                ' mbol_FirstContactInsert is passed through as the first flag of the gateway call.
                ConversionGateway.PopulateContactTable(mobj_DestTable_Contacts, mbol_FirstContactInsert, False, Nothing)

                mobj_DestTable_Contacts.Clear()
                ' The field is set to Nothing after the write, so later code in this instance
                ' cannot reuse the contacts table.
                mobj_DestTable_Contacts = Nothing
                GC.Collect()
                ' Waits for a full collection to finish before the caller carries on.
                GC.WaitForFullGCComplete()
            Else

                RaiseEvent TableComplete(mobj_DestTable_Contacts)

            End If

        End If


    End Sub
#End Region

End Class
