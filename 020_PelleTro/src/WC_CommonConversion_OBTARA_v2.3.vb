' Converts source membership records into destination profile rows, then runs the contact, group
' affiliation and referral conversions from the same loaded source table. AddProfiles fills the
' shared source profile table by query. It maps each named organization that is not already
' present into one profile row, plus one extra row per matching representative. It then writes the
' member type and member tables through the gateway or raises TableComplete for them.
' AddContactsMain, the affiliation pass and the referral pass all iterate that filled source
' table, so the fill must happen first. Several shared tables are cleared, disposed or set to
' Nothing along the way and cannot be reused afterwards.
Imports System.Data.OleDb
Imports BelreNo

Partial Public Class WC_CommonConversion_OBTARA_v2
    Inherits WC_ConversionBase
    Implements IWC_Conversion

    '********* EVENTS **********


#Region " including linked property variables "

#Region " Main table source variables "
#End Region

#Region " Main table destination variables "
#End Region

#Region " Custom table variables "
#End Region

#End Region

    Public Overridable Sub AddProfiles()
        AddMessage("Extracting profiles")
        Dim SQLSTR As String = ""
        If TestMode = True Then
            ' Test mode limits rows to the listed test IDs and the configured status codes; the
            ' validval join adds the status description, matching the 'MEMB.STATUS ' literal
            ' exactly as written, trailing space included.
            SQLSTR = "select memb.*, descript from memb LEFT OUTER JOIN validval on value = status and field = 'MEMB.STATUS ' where id in(" & TestModeIDs_CommaSeperatedStrings & ") and status in (" & WC_ListHelper.ConvertListToCommaSeperatedString(mobj_ListStatusCodesToConvert, True) & ") order by id"
        Else

            ' Normal mode keeps positive IDs with a convertible status and a systype other than D
            ' or Z, and the OR also pulls the web users source record by ID regardless of those
            ' filters.
            SQLSTR = "select memb.*, descript from memb LEFT OUTER JOIN validval on value = status and field = 'MEMB.STATUS ' where (memb.id > 0 and status in (" & WC_ListHelper.ConvertListToCommaSeperatedString(mobj_ListStatusCodesToConvert, True) & ")  and systype not in ('D','Z')) or id = " & mint_WebUsersSourceID & " order by id"
        End If

        Dim objAdapter As OleDbDataAdapter = GetSourceDataAdapter()
        objAdapter.SelectCommand.CommandText = SQLSTR
        ' The shared source table filled here is iterated again by the affiliation, contact and
        ' referral passes below.
        objAdapter.Fill(mobj_SourceTable_Profile)
        objAdapter.Dispose()
        Dim intCounter As Integer = 0
        Dim StartLoopTime As DateTime = Now

        Dim objNewProfileRow As dsProfile.ProfileRow

        For Each objOrgData As DataRow In mobj_SourceTable_Profile.Rows

            Dim objSourceProfileRow As DataRow = objOrgData
            Dim intID As Integer = CInt(objSourceProfileRow.Item("id"))

            ' Duplicate check counts destination profile rows already carrying this OrgID; a count
            ' of one or more sends the organization to the Else branch.
            Dim intExistingCount As Integer = mobj_DestTable_Profile.Rows.Cast(Of Object)().Select(Function(r) DirectCast(r, dsProfile.ProfileRow)) _
                                              .Where(Function(r) r.OrgID = intID) _
                                              .Select(Function(r) r).Count

            ' VB And does not short-circuit, so both conditions are evaluated; a blank name also
            ' ends in the "already exists" message.
            If Not String.IsNullOrWhiteSpace(objSourceProfileRow.Item("name")) And intExistingCount < 1 Then
                objNewProfileRow = mobj_DestTable_Profile.NewProfileRow
                marl_ORGID.Add(objSourceProfileRow("id").ToString.Trim)
                ' True marks the organization's own row, and Nothing means no representative row
                ' is attached.
                objNewProfileRow = MapProfileDataRow(objOrgData, objNewProfileRow, True, intCounter, StartLoopTime, mobj_SourceTable_Profile.Rows.Count, Nothing)
                mobj_DestTable_Profile.Rows.Add(objNewProfileRow)

                Dim intOrgID As Integer = CInt(objOrgData("id"))
                ' Each REPR row whose org_id matches adds another profile row, with 0 passed as
                ' SafeGetInteger's fallback; an organization with 3 matching representatives
                ' yields 4 profile rows.
                For Each objRepRow As DataRow In mobj_SourceTable_REPR.Rows.Cast(Of Object)().Select(Function(r) DirectCast(r, DataRow)) _
                                             .Where(Function(r) SafeGetInteger(r, "org_id", 0) = intOrgID) _
                                             .Select(Function(s) s)
                    objNewProfileRow = mobj_DestTable_Profile.NewProfileRow
                    mint_ProfileAutoNumber += 1
                    objNewProfileRow = MapProfileDataRow(objOrgData, objNewProfileRow, False, intCounter, StartLoopTime, mobj_SourceTable_Profile.Rows.Count, objRepRow)
                    mobj_DestTable_Profile.Rows.Add(objNewProfileRow)
                Next

            Else
                AddMessage("Could not add profile " & intID.ToString & " because it already exists.", mobj_SourceTable_Profile.Rows.Count, intCounter, StartLoopTime, 0)
            End If

            ' The counter advances for skipped rows too, so progress reports cover every source
            ' row.
            intCounter += 1
        Next objOrgData

        ' After a direct write each table is cleared and set to Nothing; otherwise the filled
        ' tables go to TableComplete subscribers.
        If PopulateData = True Then
            AddMessage("Populating member types", 25)
            ConversionGateway.PopulateMemberTypeTable(mobj_DestTable_MemberType, True, False, Nothing)
            mobj_DestTable_MemberType.Clear()
            mobj_DestTable_MemberType = Nothing

            AddMessage("Populating members", 50)
            ConversionGateway.PopulateMemberTable(mobj_DestTable_Member, True, False, Nothing)
            mobj_DestTable_Member.Clear()
            mobj_DestTable_Member = Nothing
        Else
            RaiseEvent TableComplete(mobj_DestTable_MemberType, GetType(dsMemberType.MemberTypeDataTable))
            RaiseEvent TableComplete(mobj_DestTable_Member, GetType(dsMember.MemberDataTable))
        End If

        GC.Collect()

        If CBool(GetConversionSettingFromEnum(ConversionSettingEnum.Convert_Contacts).Value) = True Then
            GC.Collect()
            AddContactsMain()
        End If

        StartLoopTime = Now
        intCounter = 0

        AddMessage("Processing Group Affiliations")
        ' This second pass has no duplicate check, so a named organization reported as already
        ' existing still gets affiliations for its representatives.
        For Each objProfileRow In mobj_SourceTable_Profile.Rows
            AddMessage("Processing Group Affiliations", mobj_SourceTable_Profile.Rows.Count, intCounter, StartLoopTime, 35)

            If Not String.IsNullOrWhiteSpace(objProfileRow.Item("name")) Then
                Dim intOrgID As Integer = CInt(objProfileRow.Item("id"))
                For Each objRepRow As DataRow In mobj_SourceTable_REPR.Rows.Cast(Of Object)().Select(Function(r) DirectCast(r, DataRow)) _
                                              .Where(Function(r) SafeGetInteger(r, "org_id", 0) = intOrgID) _
                                              .Select(Function(s) s)
                    Add_GRPS_Affiliations(CInt(objRepRow.Item("rep_id")), CInt(objProfileRow.Item("id")), objRepRow.Item("fname").ToString.Trim, objRepRow.Item("lname").ToString.Trim)
                Next
            End If
            intCounter += 1
        Next


        ' The groups source table is released here, after the affiliation pass has finished.
        mobj_SourceTable_Groups.Clear()
        mobj_SourceTable_Groups.Dispose()
        GC.Collect()

        If CBool(GetConversionSettingFromEnum(ConversionSettingEnum.Convert_Referrals).Value) = True Then
            StartLoopTime = Now
            intCounter = 0
            ' Referrals are added for every source profile row, including rows skipped above for
            ' blank names or duplicates.
            For Each objProfileRow In mobj_SourceTable_Profile.Rows
                AddREFD(CInt(objProfileRow.Item("id")))
                intCounter += 1
            Next

            mobj_SourceTable_REFD.Clear()
            mobj_SourceTable_REFD.Dispose()
            GC.Collect()
            ' Only the direct-write path disposes the summary table; the event path hands it over
            ' intact.
            If PopulateData = True Then
                ConversionGateway.PopulateReferralSummaryTable(mobj_DestTable_ReferralSummary, True, False, Nothing)
                mobj_DestTable_ReferralSummary.Dispose()
            Else
                RaiseEvent TableComplete(mobj_DestTable_ReferralSummary, GetType(dsReferralSummary.ReferralSummaryDataTable))
            End If

        End If


        AddMessage("Cleaning up Profile data", 0)

    End Sub

    Public Overridable Sub AddContactsMain()
        Dim intCounter As Integer = 0
        Dim StartLoopTime As DateTime = Now

        For Each objProfileRow In mobj_SourceTable_Profile.Rows
            AddContacts(CInt(objProfileRow.Item("id")), intCounter, mobj_SourceTable_Profile.Rows.Count, StartLoopTime)
            intCounter += 1
        Next

        ' An empty contact table is neither written nor announced; mbol_FirstContactInsert is
        ' passed where AddProfiles passes True for its tables.
        If mobj_DestTable_Contacts.Rows.Count > 0 Then
            If PopulateData = True Then
                ConversionGateway.PopulateContactTable(mobj_DestTable_Contacts, mbol_FirstContactInsert, False, Nothing)
                mobj_DestTable_Contacts.Clear()
                mobj_DestTable_Contacts = Nothing
                GC.Collect()
                GC.WaitForFullGCComplete()
            Else
                RaiseEvent TableComplete(mobj_DestTable_Contacts, GetType(dsContact.ContactDataTable))
            End If
        End If
    End Sub
End Class
