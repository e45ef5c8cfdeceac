' Maps rows from a source membership database into the destination typed datasets: organization
' and individual profiles, plus member, activity, member-type, affiliation, note, relation and
' listing-category rows. MapProfileDataRow is the central path. It fills the profile row it is
' given and appends related rows to the shared destination tables, either directly or through
' AddMember, MapAffPro and other inherited helpers. The lists marl_MemberType and marl_Aff persist
' across calls and record the upper-cased codes already written, so each member type or
' affiliation code is added once per run. For individuals, mint_ProfileAutoNumber supplies both
' the new profile ID and the related ID in the employer relation, so the caller must set it before
' each individual call. AddListingCategory reads the distinct categories separately and numbers
' them from 1.
Imports Ionic.Zip
Imports Microsoft.Office.Interop
Imports BraraLin
Imports WelviNo
Imports System.Data.OleDb
Imports EXL = Microsoft.Office.Interop.Excel
Imports VB = Microsoft.VisualBasic


Partial Public Class WC_CommonConversion_OBTARA_v2
    Inherits WC_ConversionBase
    Implements IWC_Conversion

#Region "Local declarations"

#End Region

    ''' <summary>
    ''' Fills DestRow from one organization row (blnOrganization True) or one person row, and
    ''' returns the same DestRow instance. In the individual branch, IndivSourceRow supplies the
    ''' person's fields, while SourceRow still supplies the organization id, saleinit and history.
    ''' Any error is rethrown as a plain Exception carrying the base exception text.
    ''' </summary>
    Overridable Function MapProfileDataRow(SourceRow As DataRow, DestRow As dsProfile.ProfileRow, blnOrganization As Boolean, iCount As Integer, startDate As Date, iTotal As Integer, Optional ByVal IndivSourceRow As DataRow = Nothing) As dsProfile.ProfileRow
        Dim row_MemberType As dsMemberType.MemberTypeRow
        Dim strOrgName As String
        Dim strOrgASF As String
        Dim row_Affiliation As dsAffiliation1.AffiliationRow
        Dim intNumberEmployees As Integer
        Dim strHistory As String
        Dim strName As String

        Try
            DestRow.OrgInd = blnOrganization

            If DestRow.OrgInd = True Then
                'Map organization fields
                DestRow.ProfileId = IIf(SourceRow("id") = mint_WebUsersSourceID, mint_WebUsersDestID, SourceRow("id"))
                DestRow.UC1 = SourceRow("status")
                DestRow.UC2 = SourceRow("saleinit").ToString.Trim
                DestRow.UC3 = SourceRow("assignd_to").ToString.Trim
                DestRow.UC4 = SourceRow("systype").ToString.Trim

                ' A status can be in both the member and prospect lists and then sets both flags;
                ' neither flag is cleared here, so an unlisted status leaves the row's default.
                If mobj_ListMemberStatusCodesToConvert.Contains(SourceRow("status")) = True Then
                    DestRow.Member = True
                End If

                If mobj_ListPropsectStatusCodesToConvert.Contains(SourceRow("status")) = True Then
                    DestRow.Prospect = True
                End If

                ' Customer status priority: systype "P" (after trim and upper-casing) gives
                ' "Pending Transfer"; otherwise a non-blank descript; otherwise the raw status
                ' code.
                If SourceRow("systype").ToString.Trim.ToUpper = "P" Then
                    'if pending Transfer, change status
                    DestRow.CustStatus = "Pending Transfer"
                ElseIf Not String.IsNullOrWhiteSpace(SourceRow("descript")) Then
                    DestRow.CustStatus = SourceRow("descript").ToString.Trim
                Else
                    DestRow.CustStatus = SourceRow("status").ToString.Trim
                End If

                ' Member types are deduplicated on the upper-cased status, so "Active" and
                ' "ACTIVE" yield one MemberType row, which keeps the casing seen first.
                If marl_MemberType.Contains(DestRow.CustStatus.ToUpper) = False Then
                    marl_MemberType.Add(DestRow.CustStatus.ToUpper)
                    row_MemberType = mobj_DestTable_MemberType.NewMemberTypeRow
                    row_MemberType.MemberType = DestRow.CustStatus
                    row_MemberType.MemberTypeDescr = row_MemberType.MemberType
                    row_MemberType.DateCreated = Date.Now
                    row_MemberType.DateChanged = Date.Now
                    mobj_DestTable_MemberType.Rows.Add(row_MemberType)
                End If


                ' Anything from the first "(" onward is dropped, so "Acme Corp (Main)" becomes
                ' "Acme Corp". A name starting with "(" becomes empty.
                strOrgName = SourceRow("name").ToString.Trim
                If strOrgName.IndexOf("(") > -1 Then
                    strOrgName = strOrgName.Substring(0, strOrgName.IndexOf("("))
                End If
                DestRow.OrgName = strOrgName.Trim
                DestRow.ReportName = DestRow.OrgName

                ' The sort key is cut at "(" in the same way. When sort_by is null or blank, the
                ' report name is used instead.
                strOrgASF = IFNull(SourceRow("sort_by"), "").ToString.Trim
                If strOrgASF <> String.Empty Then
                    If strOrgASF.IndexOf("(") > -1 Then
                        strOrgASF = strOrgASF.Substring(0, strOrgASF.IndexOf("("))
                    End If
                    DestRow.ASF = strOrgASF
                Else
                    DestRow.ASF = DestRow.ReportName
                End If

                DestRow.DBA = IFNull(SourceRow("dba").ToString.Trim, "")

                DestRow.UserName = SourceRow("webuser").ToString.Trim
                DestRow.Password = SourceRow("webpass").ToString.Trim

                ' A valid join date is ignored for pending transfers. In that case, or when the
                ' date is invalid, a member still gets a Member row, dated now.
                If IsValidDate(SourceRow("joined")) And SourceRow("systype").ToString.Trim.ToUpper <> "P" Then
                    'Member Since
                    If DestRow.Member = True Then
                        ' The member-since date is the joined value, converted to a date through
                        ' its string form.
                        AddMember(DestRow.ProfileId, CDate(CDate(SourceRow("joined")).ToString))
                    End If
                    AddMemberActivity(DestRow.ProfileId, "J", IFNull(SourceRow("joincode"), "").ToString.Trim, CDate(SourceRow("joined")), IFNull(SourceRow("join_expl"), "").ToString.Trim)
                ElseIf DestRow.Member = True Then
                    AddMember(DestRow.ProfileId, Date.Now)
                End If

                'Drop Date
                If IsValidDate(SourceRow("dropped")) AndAlso CDate(SourceRow("dropped")) > CDate("1/1/1900") Then
                    ' Each dated activity (D drop, E established, P plaque, R received) is written
                    ' only when the date is valid and later than 1/1/1900; earlier dates produce
                    ' no activity.
                    AddMemberActivity(DestRow.ProfileId, "D", IFNull(SourceRow("dropcode"), "").ToString.Trim, CDate(SourceRow("dropped")), IFNull(SourceRow("drop_expl"), "").ToString.Trim)
                End If

                'Established Date
                If IsValidDate(SourceRow("date_estab")) AndAlso CDate(SourceRow("date_estab")) > CDate("1/1/1900") Then
                    AddMemberActivity(DestRow.ProfileId, "E", "", CDate(SourceRow("date_estab")), "")
                End If

                'Plaque Date
                If IsValidDate(SourceRow("dateplaque")) AndAlso CDate(SourceRow("dateplaque")) > CDate("1/1/1900") Then
                    AddMemberActivity(DestRow.ProfileId, "P", "", CDate(SourceRow("dateplaque")), "")
                End If

                'Received Date
                If IsValidDate(SourceRow("daterecept")) AndAlso CDate(SourceRow("daterecept")) > CDate("1/1/1900") Then
                    AddMemberActivity(DestRow.ProfileId, "R", "", CDate(SourceRow("daterecept")), "")
                End If

                'Sponsor
                If Not String.IsNullOrWhiteSpace(IFNull(SourceRow("sponsor"), "")) Then
                    ' The third argument picks which custom field receives the value: 1 for
                    ' sponsor, 2 for the employee count and 3 for history in this method.
                    AddProfileCustomFields(DestRow.ProfileId, SourceRow("sponsor"), 1)
                End If

                ' Non-blank remarks become one profile note row keyed to this profile.
                If Not String.IsNullOrWhiteSpace(IFNull(SourceRow("remarks"), "")) Then
                    Dim row_ProfileNote As dsProfileNotes.ProfileNotesRow
                    row_ProfileNote = mobj_DestTable_ProfileNotes.NewProfileNotesRow
                    row_ProfileNote.ProfileID = DestRow.ProfileId
                    row_ProfileNote.Notes = SourceRow("remarks").ToString.Trim
                    mobj_DestTable_ProfileNotes.Rows.Add(row_ProfileNote)
                End If


                ' USCC affiliations are written only when the conversion setting is on and uscc is
                ' not blank. The lookup result's AlternateName is the affiliation code and its
                ' Name the description. Because the code is registered in marl_Aff in upper case,
                ' the following MapAffPro call does not add a second Affiliation row for it.
                If CBool(GetConversionSettingFromEnum(ConversionSettingEnum.Include_USCC_As_Affiliations).Value) = True AndAlso Not String.IsNullOrWhiteSpace(IFNull(SourceRow("uscc"), "")) Then

                    Dim dr As New WC_NameNameValue
                    dr = GetUSCC_ByValue(IFNull(SourceRow("uscc"), "").ToString.Trim)


                    If Not dr Is Nothing Then

                        If marl_Aff.Contains(dr.AlternateName.ToUpper) = False Then
                            marl_Aff.Add(dr.AlternateName.ToUpper)
                            row_Affiliation = mobj_DestTable_Affiliation.NewAffiliationRow
                            row_Affiliation.AffCode = dr.AlternateName
                            row_Affiliation.AffCodeTypeID = mint_USCC_AffCodeTypeID
                            row_Affiliation.Descr = dr.Name
                            mobj_DestTable_Affiliation.AddAffiliationRow(row_Affiliation)
                        End If

                        ' Links this profile to the USCC code, tagged with
                        ' mint_USCC_AffCodeTypeID.
                        MapAffPro(DestRow.ProfileId, dr.AlternateName, mint_USCC_AffCodeTypeID)

                    End If
                End If

                MapProfileAddress(DestRow, SourceRow, True)

                ' The setting names a source column to read the employee count from; an empty
                ' setting means 0. A positive count from that column wins outright and skips the
                ' fulltime/employees fallback. Example: with the setting empty, fulltime 0 and
                ' employees 12, EmployeesFT becomes 12 and custom field 2 receives 12.
                strName = GetConversionSettingFromEnum(ConversionSettingEnum.Default_Employee_Count_From).Value
                If strName.Length > 0 Then
                    intNumberEmployees = IFNull(SourceRow(strName), 0)
                Else
                    intNumberEmployees = 0
                End If

                If intNumberEmployees > 0 Then
                    DestRow.EmployeesFT = intNumberEmployees
                Else
                    If IFNull(SourceRow("fulltime"), 0) > 0 Then
                        DestRow.EmployeesFT = CDec(SourceRow("fulltime"))
                    Else
                        DestRow.EmployeesFT = CDec(IFNull(SourceRow("employees"), 0))
                    End If
                    If IFNull(SourceRow("employees"), 0) > 0 Then
                        AddProfileCustomFields(DestRow.ProfileId, CInt(SourceRow("employees")), 2)
                    End If
                End If
                DestRow.EmployeesPT = CDec(IFNull(SourceRow("parttime"), 0))

                ' A separate mailing address is mapped only when both the physical and mailing
                ' references are positive. The reference is passed to MapAddress as text.
                If IFNull(SourceRow("phyaddr"), 0) > 0 And IFNull(SourceRow("mailaddr"), 0) > 0 Then
                    MapAddress("Mailing", SourceRow("mailaddr").ToString.Trim, DestRow.ProfileId)
                End If

                ' billaddr must hold integer text here. The billing address is skipped when
                ' mbol_BillingAddressFromMACT says billing comes from elsewhere.
                If CInt(SourceRow("billaddr").ToString.Trim) > 0 And mbol_BillingAddressFromMACT = False Then
                    MapAddress("Billing", SourceRow("billaddr").ToString.Trim, DestRow.ProfileId)
                End If

                DestRow.PreferedContact = SourceRow("comm_pref").ToString.Trim
                ' CBool on the trimmed text accepts "True"/"False" or numeric text, where 0 is
                ' False.
                DestRow.NoEmail = CBool(SourceRow("no_email").ToString.Trim)
                DestRow.NoFax = CBool(SourceRow("no_fax").ToString.Trim)

                ' Numeric saleinit text is used directly as the user number, so "12" gives 12.
                ' Otherwise the upper-cased initials are resolved, so "jd" is looked up as "JD".
                If Not SourceRow.IsNull("saleinit") Then
                    Dim intFill As Integer
                    If Integer.TryParse(SourceRow("saleinit").ToString.Trim, intFill) = True Then
                        DestRow.SoldBy = intFill
                    Else
                        Dim strFill As String
                        strFill = SourceRow("saleinit").ToString.Trim.ToUpper

                        DestRow.SoldBy = GetUserNumFromInitials(strFill)
                    End If
                End If

                'Put belbenix history data into profile custom field
                strHistory = IFNull(SourceRow("history"), "")
                ' History text is copied into custom field 3 only when non-empty.
                If strHistory.Length > 0 Then
                    AddProfileCustomFields(DestRow.ProfileId, strHistory, 3)
                End If
            Else
                'Map individual fields
                DestRow.ProfileId = mint_ProfileAutoNumber
                ' The individual's ID comes from mint_ProfileAutoNumber rather than the source,
                ' and rep_id is kept in UC1.
                DestRow.UC1 = IndivSourceRow("rep_id").ToString.Trim

                DestRow.UserName = IFNull(IndivSourceRow("webuser"), "").ToString.Trim
                DestRow.Password = IFNull(IndivSourceRow("webpass"), "").ToString.Trim

                DestRow.FirstName = IndivSourceRow("fname").ToString.Trim
                ' Prefix, suffix, middle initial and title are cut to the destination column's
                ' MaxLength; first and last names are not cut.
                DestRow.Prefix = VB.Left(IFNull(IndivSourceRow("sal"), "").ToString.Trim, mobj_DestTable_Profile.PrefixColumn.MaxLength)
                DestRow.Suffix = VB.Left(IFNull(IndivSourceRow("annotation"), "").ToString.Trim, mobj_DestTable_Profile.SuffixColumn.MaxLength)
                DestRow.Mi = VB.Left(IndivSourceRow("mi").ToString.Trim, mobj_DestTable_Profile.MiColumn.MaxLength)
                DestRow.LastName = IndivSourceRow("lname").ToString.Trim
                DestRow.SalInformal = IndivSourceRow("pname").ToString.Trim

                ' Sort key is "Last, First". For report name, Prefix "Dr", First "Ann", Last "Lee"
                ' and Suffix "PhD" give "Dr Ann Lee, PhD"; an empty prefix leaves a leading space
                ' that Trim removes.
                DestRow.ASF = DestRow.LastName & ", " & DestRow.FirstName

                DestRow.ReportName = (DestRow.Prefix & " " & DestRow.FirstName & " " & DestRow.LastName &
                                        IIf(DestRow.Suffix <> "", ", " & DestRow.Suffix, "")).ToString.Trim

                ' A blank title falls back to the position column.
                If Not String.IsNullOrWhiteSpace(IndivSourceRow("title")) Then
                    DestRow.Title = VB.Left(IndivSourceRow("title").ToString.Trim, mobj_DestTable_Profile.TitleColumn.MaxLength)
                Else
                    DestRow.Title = VB.Left(IndivSourceRow("position").ToString.Trim, mobj_DestTable_Profile.TitleColumn.MaxLength)
                End If

                DestRow.PreferedContact = IndivSourceRow("comm_pref").ToString.Trim
                DestRow.NoEmail = CBool(IndivSourceRow("no_email").ToString.Trim)
                DestRow.NoFax = CBool(IndivSourceRow("no_fax").ToString.Trim)

                ' Representative status "S" adds the "Secondary Rep" affiliation with type ID 0.
                If IndivSourceRow("repr_stat").ToString.Trim.ToUpper = "S" Then
                    MapAffPro(DestRow.ProfileId, "Secondary Rep")
                End If

                If Not SourceRow.IsNull("saleinit") Then
                    Dim intFill As Integer
                    If Integer.TryParse(SourceRow("saleinit").ToString.Trim, intFill) = True Then
                        DestRow.SoldBy = intFill
                    Else
                        Dim strFill As String
                        strFill = SourceRow("saleinit").ToString.Trim.ToUpper

                        DestRow.SoldBy = GetUserNumFromInitials(strFill)
                    End If
                End If

                If Not String.IsNullOrWhiteSpace(IFNull(IndivSourceRow("notes"), "")) Then
                    Dim row_ProfileNote As dsProfileNotes.ProfileNotesRow
                    row_ProfileNote = mobj_DestTable_ProfileNotes.NewProfileNotesRow
                    row_ProfileNote.ProfileID = DestRow.ProfileId
                    row_ProfileNote.Notes = IndivSourceRow("notes").ToString.Trim
                    mobj_DestTable_ProfileNotes.Rows.Add(row_ProfileNote)
                End If

                ' List-serve affiliations are looked up by the integer rep_id.
                AddListServeAffiliations(CInt(IndivSourceRow("rep_id")), DestRow.ProfileId)

                ' False tells MapProfileAddress that this is an individual row.
                MapProfileAddress(DestRow, IndivSourceRow, False)

                'Put belbenix history data into profile custom field
                strHistory = IFNull(SourceRow("history"), "")
                If strHistory.Length > 0 Then
                    AddProfileCustomFields(DestRow.ProfileId, strHistory, 3)
                End If

            End If

            ' Both branches share these audit dates and the default phone type.
            DestRow.DateCreated = Date.Now
            DestRow.DateChanged = Date.Now
            DestRow.PhoneDefault = "Work"

            If Not DestRow.OrgInd Then
                ' Relations are written only for individuals with a person row. Each call adds a
                ' pair of rows: organization to person, then person to organization.
                If Not IndivSourceRow Is Nothing Then
                    Dim row1_ProfileRelations As dsProfileRelations.ProfileRelationsRow
                    row1_ProfileRelations = mobj_DestTable_ProfileRelations.NewProfileRelationsRow

                    Dim row2_ProfileRelations As dsProfileRelations.ProfileRelationsRow
                    row2_ProfileRelations = mobj_DestTable_ProfileRelations.NewProfileRelationsRow

                    ' Organization side, using the same web-user ID remap as the organization
                    ' profile; the related profile is the individual just mapped.
                    row1_ProfileRelations.ProfileID = IIf(SourceRow("id") = mint_WebUsersSourceID, mint_WebUsersDestID, SourceRow("id"))
                    row1_ProfileRelations.RelProfileID = mint_ProfileAutoNumber
                    ' Status "I" gives Former Employer/Former Employee (IDs 3/4) with no
                    ' communication; every other status gives Employer/Employee (IDs 1/2) with
                    ' communication.
                    If IndivSourceRow("repr_stat").ToString.Trim.ToUpper = "I" Then
                        row1_ProfileRelations.RelationTypeID = 3
                        row1_ProfileRelations.RelationType = "Former Employer"
                        row1_ProfileRelations.InvRelationType = "Former Employee"
                        row1_ProfileRelations.InvRelationTypeID = 4
                        row1_ProfileRelations.ReceivesCommunication = False
                    Else
                        row1_ProfileRelations.RelationTypeID = 1
                        row1_ProfileRelations.RelationType = "Employer"
                        row1_ProfileRelations.InvRelationType = "Employee"
                        row1_ProfileRelations.InvRelationTypeID = 2
                        row1_ProfileRelations.ReceivesCommunication = True
                    End If
                    row1_ProfileRelations.DateCreated = Date.Now
                    row1_ProfileRelations.DateChanged = Date.Now
                    row1_ProfileRelations.Title = DestRow.Title
                    ' Only an "M" rep can be main contact, and only if no row already in the table
                    ' for this organization is main contact. Since row1 is not yet added, the
                    ' first "M" rep per organization wins.
                    If IndivSourceRow("repr_stat").ToString.Trim.ToUpper = "M" Then
                        row1_ProfileRelations.MainContact = (From row_ProfileRelations As dsProfileRelations.ProfileRelationsRow In mobj_DestTable_ProfileRelations.AsEnumerable _
                                                             Where row_ProfileRelations.ProfileID = row1_ProfileRelations.ProfileID AndAlso row_ProfileRelations.MainContact = True).Count < 1
                    Else
                        row1_ProfileRelations.MainContact = False
                    End If
                    mobj_DestTable_ProfileRelations.Rows.Add(row1_ProfileRelations)

                    ' The mirror row swaps the IDs and the relation types; Title and MainContact
                    ' are set only on the organization-side row.
                    row2_ProfileRelations.ProfileID = row1_ProfileRelations.RelProfileID
                    row2_ProfileRelations.RelProfileID = row1_ProfileRelations.ProfileID
                    row2_ProfileRelations.RelationTypeID = row1_ProfileRelations.InvRelationTypeID
                    row2_ProfileRelations.InvRelationTypeID = row1_ProfileRelations.RelationTypeID
                    row2_ProfileRelations.RelationType = row1_ProfileRelations.InvRelationType
                    row2_ProfileRelations.InvRelationType = row1_ProfileRelations.RelationType
                    row2_ProfileRelations.DateCreated = Date.Now
                    row2_ProfileRelations.DateChanged = Date.Now
                    mobj_DestTable_ProfileRelations.Rows.Add(row2_ProfileRelations)
                End If
            End If

            Return DestRow

        Catch ex As Exception
            ' Wrapping keeps only the base exception's text; the original exception type is not
            ' kept.
            Throw New Exception(ex.GetBaseException.ToString)
        End Try

    End Function

    ''' <summary>Add a Member record for a Profile</summary>
    ''' <param name="intProfileID">Profile ID associated to Member</param>
    ''' <param name="dteMemberSince">MemberSince Date</param>
    Overridable Sub AddMember(intProfileID As Integer, dteMemberSince As Date)
        Try
            Dim row_Member As dsMember.MemberRow
            ' No duplicate check is made, so two calls for one profile add two Member rows.
            row_Member = mobj_DestTable_Member.NewMemberRow
            row_Member.ProfileID = intProfileID
            row_Member.MemberSince = dteMemberSince
            row_Member.DateCreated = Date.Now
            row_Member.DateChanged = Date.Now
            mobj_DestTable_Member.Rows.Add(row_Member)

        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Links a profile to an affiliation code. It first makes sure the "Member" and "All"
    ''' affiliations exist, then registers the code itself (tracked in upper case, described by its
    ''' own text, typed by intAffCodeTypeID with default 0), and finally adds the AffPro link row.
    ''' </summary>
    Overridable Sub MapAffPro(intProfileID As Integer, strAffCode As String, Optional intAffCodeTypeID As Integer = 0)

        Try
            Dim row_Affiliation As dsAffiliation1.AffiliationRow

            If marl_Aff.Contains("Member") = False Then
                row_Affiliation = mobj_DestTable_Affiliation.NewAffiliationRow
                row_Affiliation.AffCode = "Member"
                row_Affiliation.Descr = "Member Profiles"
                mobj_DestTable_Affiliation.Rows.Add(row_Affiliation)
                marl_Aff.Add("Member")
            End If
            If marl_Aff.Contains("All") = False Then
                row_Affiliation = mobj_DestTable_Affiliation.NewAffiliationRow
                row_Affiliation.AffCode = "All"
                row_Affiliation.Descr = "All Profiles"
                mobj_DestTable_Affiliation.Rows.Add(row_Affiliation)
                marl_Aff.Add("All")
            End If

            If marl_Aff.Contains(strAffCode.ToUpper) = False Then
                row_Affiliation = mobj_DestTable_Affiliation.NewAffiliationRow
                row_Affiliation.AffCode = strAffCode
                row_Affiliation.Descr = row_Affiliation.AffCode
                row_Affiliation.AffCodeTypeID = intAffCodeTypeID
                mobj_DestTable_Affiliation.Rows.Add(row_Affiliation)
                marl_Aff.Add(strAffCode.ToUpper)
            End If

            Dim row_AffPro As DsAffPro.AffProRow
            row_AffPro = mobj_DestTable_AffPro.NewAffProRow
            row_AffPro.ProfileID = intProfileID
            ' Only the link row's code is limited to 254 characters; a 300-character code is
            ' stored as its first 254.
            If Len(strAffCode) > 254 Then
                row_AffPro.AffCode = Left(strAffCode, 254)
            Else
                row_AffPro.AffCode = strAffCode
            End If

            mobj_DestTable_AffPro.Rows.Add(row_AffPro)


        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the listing-category table from the distinct Category values of the dire source
    ''' table. Null or blank values are skipped, and IDs run 1, 2, 3... in reader order, advancing
    ''' only for kept rows.
    ''' </summary>
    Overridable Sub AddListingCategory()
        Dim intCounter As Integer
        Dim dr_Reader As OleDbDataReader
        Dim strSQL As String
        Dim row_ListingCategory As dsListingCategory.ListingCategoryRow

        AddMessage("Extracting Listing Categories")
        intCounter = 1

        strSQL = "SELECT DISTINCT Category FROM dire"

        dr_Reader = ExecuteDataReader(strSQL)

        Do While dr_Reader.Read
            ' A null category fails the blank check as well, so it adds no row and does not
            ' advance the counter.
            If Not String.IsNullOrWhiteSpace(dr_Reader("category")) Then
                row_ListingCategory = mobj_DestTable_ListingCategory.NewListingCategoryRow

                row_ListingCategory.CategoryID = intCounter
                row_ListingCategory.Category = dr_Reader("category").ToString.Trim
                row_ListingCategory.DateCreated = Date.Now
                row_ListingCategory.DateChanged = Date.Now
                row_ListingCategory.ChangedBy = "wc conversion"

                mobj_DestTable_ListingCategory.Rows.Add(row_ListingCategory)

                intCounter = intCounter + 1
            End If
        Loop

        ' The reader is closed and disposed only on the normal path; no Try wraps this method.
        dr_Reader.Close()
        dr_Reader.Dispose()


    End Sub


End Class
