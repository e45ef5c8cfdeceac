' Converts source company and representative rows into destination profile rows, and fills the
' tables tied to them: members, member types, member activity, notes, custom fields, affiliations,
' addresses and employer/employee relations. MapProfileDataRow branches on blnOrganization.
' Company rows read only SourceRow. Individual rows read IndivSourceRow but still take the parent
' id, saleinit and history from the company's SourceRow. The class-level lists marl_MemberType and
' marl_Aff persist across calls and hold uppercase keys, so each member type or affiliation code
' is created once per run. AddMember and MapAffPro are helpers used during mapping, while
' AddListingCategory queries the source on its own.
Imports WelviNo
Partial Public Class WC_CommonConversion_OBTARA
    Inherits WC_ConversionBase
    Implements IWC_Conversion

#Region " MapProfileDataRow "
    ''' <summary>
    ''' Fills the supplied DestRow in place and returns that same row. Side rows go straight into
    ''' the destination tables through the helpers. Any exception is rethrown as a plain Exception
    ''' carrying the base exception's text.
    ''' </summary>
    Public Overridable Function MapProfileDataRow(SourceRow As DataRow, DestRow As dsProfile.ProfileRow, blnOrganization As Boolean, iCount As Integer, startDate As Date, iTotal As Integer, Optional IndivSourceRow As DataRow = Nothing) As dsProfile.ProfileRow

        Try
            DestRow.OrgInd = blnOrganization

            If DestRow.OrgInd Then

                DestRow.ProfileId = IIf(SourceRow("id") = mint_WebUsersSourceID, mint_WebUsersDestID, SourceRow("id"))
                DestRow.UC1 = SourceRow("status")
                DestRow.UC2 = SourceRow("saleinit").ToString.Trim
                DestRow.UC3 = SourceRow("assignd_to").ToString.Trim
                DestRow.UC4 = SourceRow("systype").ToString.Trim

                ' A status can appear in both lists, so Member and Prospect are set independently.
                ' Neither is ever set back to False here.
                If mobj_ListMemberStatusCodesToConvert.Contains(SourceRow("status")) Then
                    DestRow.Member = True
                End If
                If mobj_ListPropsectStatusCodesToConvert.Contains(SourceRow("status")) Then
                    DestRow.Prospect = True
                End If

                ' CustStatus priority is as follows: a trimmed, uppercased systype of "P" (so "p "
                ' also matches) gives "Pending Transfer"; otherwise a non-blank descript is used;
                ' otherwise the raw status is used.
                If SourceRow("systype").ToString.Trim.ToUpper = "P" Then
                    DestRow.CustStatus = "Pending Transfer"
                Else
                    If SourceRow("descript").ToString.Trim <> "" Then
                        DestRow.CustStatus = SourceRow("descript").ToString.Trim
                    Else
                        DestRow.CustStatus = SourceRow("status").ToString.Trim
                    End If

                End If

                'Add member type if necessary
                If Not marl_MemberType.Contains(DestRow.CustStatus.ToUpper) Then
                    ' A member type row is created once per distinct uppercase CustStatus across
                    ' all calls. The first casing seen is the one stored, so "Active" followed by
                    ' "ACTIVE" yields a single row "Active".
                    marl_MemberType.Add(DestRow.CustStatus.ToUpper)
                    Dim drNewMT As dsMemberType.MemberTypeRow = mobj_DestTable_MemberType.NewMemberTypeRow
                    drNewMT.MemberType = DestRow.CustStatus
                    drNewMT.MemberTypeDescr = drNewMT.MemberType
                    drNewMT.DateChanged = Date.Now
                    drNewMT.DateCreated = Date.Now
                    mobj_DestTable_MemberType.Rows.Add(drNewMT)

                End If

                'Org = Name field
                Dim strOrgName As String = SourceRow("name").ToString.Trim
                ' Everything from the first "(" onward is dropped before trimming, so "Acme Co
                ' (Main)" becomes "Acme Co". A name that starts with "(" becomes empty.
                If strOrgName.IndexOf("(") > -1 Then
                    strOrgName = strOrgName.Substring(0, strOrgName.IndexOf("("))
                End If
                DestRow.OrgName = strOrgName.Trim
                DestRow.ReportName = DestRow.OrgName


                'ASF - sort_by
                Dim strASF As String = IFNull(SourceRow("sort_by"), "").ToString.Trim
                ' sort_by gets the same parenthesis cut but no trim after it, so "Acme (x)" keeps
                ' its trailing space. A blank sort_by falls back to ReportName.
                If strASF <> "" Then
                    If strASF.IndexOf("(") > -1 Then
                        strASF = strASF.Substring(0, strASF.IndexOf("("))
                    End If
                    DestRow.ASF = strASF
                Else
                    DestRow.ASF = DestRow.ReportName
                End If

                'checking for two types of DBA fields:
                DestRow.DBA = IFNull(SourceRow("dba").ToString.Trim, "")

                DestRow.UserName = SourceRow("webuser").ToString.Trim
                DestRow.Password = SourceRow("webpass").ToString.Trim

                'Member/Prospect/joined memeber activity
                If IsValidDate(SourceRow("joined")) And SourceRow("systype").ToString.Trim.ToUpper <> "P" Then
                    ' A valid join date counts only for non-pending companies. The member date is
                    ' converted to current-culture text and back before it is stored.
                    If DestRow.Member Then
                        AddMember(DestRow.ProfileId, CDate(CDate(SourceRow("joined")).ToString))
                    End If

                    'Join memeber activity
                    AddMemberActivity(DestRow.ProfileId, "J", IFNull(SourceRow("joincode"), "").ToString.Trim, CDate(SourceRow("joined")), IFNull(SourceRow("join_expl"), "").ToString.Trim)
                Else
                    'Insert Member row
                    If DestRow.Member Then
                        ' Members that are pending, or that have no valid join date, get the
                        ' current time as their member-since date and no join activity.
                        AddMember(DestRow.ProfileId, Date.Now)
                    End If
                End If

                'Drop memeber activity
                If IsValidDate(SourceRow("dropped")) Then
                    ' Dropped, established, plaque and received dates each add an activity row
                    ' only when valid and later than 1/1/1900. That literal parses the same in
                    ' day-first and month-first cultures.
                    If CDate(SourceRow("dropped")) > CDate("1/1/1900") Then
                        AddMemberActivity(DestRow.ProfileId, "D", IFNull(SourceRow("dropcode"), "").ToString.Trim, CDate(SourceRow("dropped")), IFNull(SourceRow("drop_expl"), "").ToString.Trim)
                    End If
                End If

                'Established
                If IsValidDate(SourceRow("date_estab")) Then
                    If CDate(SourceRow("date_estab")) > CDate("1/1/1900") Then
                        AddMemberActivity(DestRow.ProfileId, "E", "", CDate(SourceRow("date_estab")), "")
                    End If
                End If

                'Plaque
                If IsValidDate(SourceRow("dateplaque")) Then
                    If CDate(SourceRow("dateplaque")) > CDate("1/1/1900") Then
                        AddMemberActivity(DestRow.ProfileId, "P", "", CDate(SourceRow("dateplaque")), "")
                    End If
                End If

                'Received
                If IsValidDate(SourceRow("daterecept")) Then
                    If CDate(SourceRow("daterecept")) > CDate("1/1/1900") Then
                        AddMemberActivity(DestRow.ProfileId, "R", "", CDate(SourceRow("daterecept")), "")
                    End If
                End If

                'Add existing sponsor field to custom field:
                If IFNull(SourceRow("sponsor"), "").ToString.Trim <> "" Then
                    ' Custom field slots used by this method: 1 holds the sponsor, 2 the employee
                    ' count, and 3 the history text.
                    AddProfileCustomFields(DestRow.ProfileId, SourceRow("sponsor"), 1)
                End If


                'Remarks
                If IFNull(SourceRow("remarks"), "").ToString.Trim <> "" Then
                    Dim drNewProfileNotes As dsProfileNotes.ProfileNotesRow = mobj_DestTable_ProfileNotes.NewProfileNotesRow
                    drNewProfileNotes.ProfileID = DestRow.ProfileId
                    drNewProfileNotes.Notes = SourceRow("remarks").ToString.Trim
                    mobj_DestTable_ProfileNotes.Rows.Add(drNewProfileNotes)

                End If

                ' The USCC code is resolved through GetUSCC_ByValue. The affiliation is keyed by
                ' its AlternateName in uppercase, with Name as the description. The following
                ' MapAffPro call then finds the code already in marl_Aff and only adds the profile
                ' link.
                If GetConversionSettingFromEnum(ConversionSettingEnum.Include_USCC_As_Affiliations).Value Then

                    If IFNull(SourceRow("uscc"), "").ToString.Trim <> "" Then
                        Dim drNameNameValue As New WC_NameNameValue
                        drNameNameValue = GetUSCC_ByValue(IFNull(SourceRow("uscc"), "").ToString.Trim)

                        If drNameNameValue IsNot Nothing Then
                            If Not marl_Aff.Contains(drNameNameValue.AlternateName.ToUpper) Then
                                marl_Aff.Add(drNameNameValue.AlternateName.ToUpper)
                                Dim drAff As dsAffiliation1.AffiliationRow = mobj_DestTable_Affiliation.NewAffiliationRow
                                drAff.AffCode = drNameNameValue.AlternateName
                                drAff.AffCodeTypeID = mint_USCC_AffCodeTypeID
                                drAff.Descr = drNameNameValue.Name
                                mobj_DestTable_Affiliation.AddAffiliationRow(drAff)
                            End If

                            MapAffPro(DestRow.ProfileId, drNameNameValue.AlternateName, mint_USCC_AffCodeTypeID)
                        End If
                    End If
                End If

                'Address
                MapProfileAddress(DestRow, SourceRow, True)

                'Employees and employees per location
                Dim sEmployeeSource As String = GetConversionSettingFromEnum(ConversionSettingEnum.Default_Employee_Count_From).Value
                ' The setting names a source column to read the company's employee count from. An
                ' empty setting means no override.
                Dim iOrgEmployees As Integer
                If sEmployeeSource.Length > 0 Then
                    iOrgEmployees = IFNull(SourceRow(sEmployeeSource), 0)
                Else
                    iOrgEmployees = 0
                End If

                ' Example: with the setting empty, fulltime 0 and employees 12, EmployeesFT
                ' becomes 12 and custom field 2 gets 12. When the override column is positive, it
                ' wins, and no custom field is written.
                If iOrgEmployees > 0 Then
                    DestRow.EmployeesFT = iOrgEmployees
                Else
                    If IFNull(SourceRow("fulltime"), 0) > 0 Then
                        DestRow.EmployeesFT = SourceRow("fulltime")
                    Else
                        DestRow.EmployeesFT = IFNull(SourceRow("employees"), 0)
                    End If

                    If IFNull(SourceRow("employees"), 0) > 0 Then
                        AddProfileCustomFields(DestRow.ProfileId, CInt(SourceRow("employees")), 2)
                    End If
                End If
                DestRow.EmployeesPT = IFNull(SourceRow("parttime"), 0)

                'Mailing address
                If IFNull(SourceRow("phyaddr"), 0) > 0 And IFNull(SourceRow("mailaddr"), 0) > 0 Then
                    ' A mailing address is mapped only when both the physical and the mailing
                    ' address keys are positive. Both IFNull checks run, because And does not
                    ' short-circuit.
                    MapAddress("Mailing", SourceRow("mailaddr").ToString.Trim, DestRow.ProfileId)
                End If

                'Billing address
                If CInt(SourceRow("billaddr").ToString.Trim) > 0 And Not mbol_BillingAddressFromMACT Then
                    ' billaddr must hold integer text, or CInt throws and the row ends in the
                    ' Catch. Billing is skipped when mbol_BillingAddressFromMACT is set.
                    MapAddress("Billing", SourceRow("billaddr").ToString.Trim, DestRow.ProfileId)
                End If

                DestRow.PreferedContact = SourceRow("comm_pref").ToString.Trim
                DestRow.NoEmail = SourceRow("no_email").ToString.Trim
                DestRow.NoFax = SourceRow("no_fax").ToString.Trim

                'SoldBy
                If Not SourceRow.IsNull("saleinit") Then
                    ' A numeric saleinit is used directly as the user number ("12" gives 12).
                    ' Otherwise the uppercased initials are looked up, so "jd" is searched as
                    ' "JD".
                    Dim iSoldByIndv As Integer
                    If Integer.TryParse(SourceRow("saleinit").ToString.Trim, iSoldByIndv) Then
                        DestRow.SoldBy = iSoldByIndv
                    Else
                        Dim strSoldBy As String = SourceRow("saleinit").ToString.Trim.ToUpper
                        DestRow.SoldBy = GetUserNumFromInitials(strSoldBy)
                    End If
                End If


                'Only want to pick from a wildcard crystal list with parameters = database field history
                'This is for listings section and dire only
                Dim strHistory As String = IFNull(SourceRow("history"), "")
                ' Non-empty history text goes into custom field slot 3.
                If strHistory.Length > 0 Then
                    AddProfileCustomFields(DestRow.ProfileId, strHistory, 3)
                End If

            Else
                'individual rows
                'Individual record 
                DestRow.ProfileId = mint_ProfileAutoNumber
                DestRow.UC1 = IndivSourceRow("rep_id").ToString.Trim
                DestRow.UserName = IFNull(IndivSourceRow("webuser"), "").ToString.Trim
                DestRow.Password = IFNull(IndivSourceRow("webpass"), "").ToString.Trim


                DestRow.FirstName = IndivSourceRow("fname").ToString.Trim
                ' Prefix, Suffix and Mi are cut to the destination column's MaxLength with Left
                ' before assignment.
                DestRow.Prefix = Left(IFNull(IndivSourceRow("sal"), "").ToString.Trim, mobj_DestTable_Profile.PrefixColumn.MaxLength)
                DestRow.Suffix = Left(IFNull(IndivSourceRow("annotation"), "").ToString.Trim, mobj_DestTable_Profile.SuffixColumn.MaxLength)
                DestRow.Mi = Left(IndivSourceRow("mi").ToString.Trim, mobj_DestTable_Profile.MiColumn.MaxLength)
                DestRow.LastName = IndivSourceRow("lname").ToString.Trim
                DestRow.SalInformal = IndivSourceRow("pname").ToString.Trim
                ' ASF is "Last, First". For ReportName, Prefix "", First "Ann", Last "Lee" and
                ' Suffix "Jr" give " Ann Lee, Jr", which trims to "Ann Lee, Jr". An empty first
                ' name still leaves a double space in the middle, as in "Dr  Lee".
                DestRow.ASF = DestRow.LastName & ", " & DestRow.FirstName
                DestRow.ReportName = (DestRow.Prefix & " " & DestRow.FirstName & " " & DestRow.LastName & IIf(DestRow.Suffix <> "", ", " & DestRow.Suffix, "")).ToString.Trim

                If IndivSourceRow("title").ToString.Trim <> "" Then
                    ' Title falls back to position when title is blank; either one is clipped to
                    ' the column length.
                    DestRow.Title = Left(IndivSourceRow("title").ToString.Trim, mobj_DestTable_Profile.TitleColumn.MaxLength)
                Else
                    DestRow.Title = Left(IndivSourceRow("position").ToString.Trim, mobj_DestTable_Profile.TitleColumn.MaxLength)
                End If

                DestRow.PreferedContact = IndivSourceRow("comm_pref").ToString.Trim
                DestRow.NoEmail = IndivSourceRow("no_email").ToString.Trim
                DestRow.NoFax = IndivSourceRow("no_fax").ToString.Trim

                Select Case IndivSourceRow("repr_stat").ToString.Trim.ToUpper
                    Case "S"
                        ' Only repr_stat "S" adds an affiliation, "Secondary Rep", with the
                        ' default type id 0.
                        MapAffPro(DestRow.ProfileId, "Secondary Rep")
                End Select

                'SoldBy
                If Not SourceRow.IsNull("saleinit") Then
                    ' saleinit comes from the company row, so each individual inherits the
                    ' company's sold-by user.
                    Dim iSoldByIndv As Integer
                    If Integer.TryParse(SourceRow("saleinit").ToString.Trim, iSoldByIndv) Then
                        DestRow.SoldBy = iSoldByIndv
                    Else
                        Dim strSoldBy As String = SourceRow("saleinit").ToString.Trim.ToUpper
                        DestRow.SoldBy = GetUserNumFromInitials(strSoldBy)
                    End If
                End If

                'Notes
                If IFNull(IndivSourceRow("notes"), "").ToString.Trim <> "" Then
                    ' Non-blank individual notes become a ProfileNotes row keyed by the
                    ' individual's id.
                    Dim drNewProfileNotes As dsProfileNotes.ProfileNotesRow = mobj_DestTable_ProfileNotes.NewProfileNotesRow
                    drNewProfileNotes.ProfileID = DestRow.ProfileId
                    drNewProfileNotes.Notes = IndivSourceRow("notes").ToString.Trim
                    mobj_DestTable_ProfileNotes.Rows.Add(drNewProfileNotes)

                End If

                ' rep_id must convert to an integer for the list-serve lookup, or the Catch is
                ' reached.
                AddListServeAffiliations(CInt(IndivSourceRow("rep_id")), DestRow.ProfileId)

                'Addresses
                MapProfileAddress(DestRow, IndivSourceRow, False)

                'Only want to pick from a wildcard crystal list with parameters = database field history
                'This is for listings section and dire only
                Dim strHistory As String = IFNull(SourceRow("history"), "")
                ' history is read from the company row, so each individual of that company gets
                ' the same slot 3 value as the company.
                If strHistory.Length > 0 Then
                    AddProfileCustomFields(DestRow.ProfileId, strHistory, 3)
                End If

            End If

            ' Timestamps and the "Work" phone default apply to both branches.
            DestRow.DateCreated = Date.Now
            DestRow.DateChanged = Date.Now
            DestRow.PhoneDefault = "Work"

            ' A relation pair is written only for individuals that have an IndivSourceRow; company
            ' rows skip this block.
            If Not DestRow.OrgInd And IndivSourceRow IsNot Nothing Then

                Dim drNewProfileRelations As dsProfileRelations.ProfileRelationsRow = mobj_DestTable_ProfileRelations.NewProfileRelationsRow
                Dim drNewProfileRelations2 As dsProfileRelations.ProfileRelationsRow = mobj_DestTable_ProfileRelations.NewProfileRelationsRow

                drNewProfileRelations.ProfileID = IIf(SourceRow("id") = mint_WebUsersSourceID, mint_WebUsersDestID, SourceRow("id"))
                drNewProfileRelations.RelProfileID = mint_ProfileAutoNumber

                ' repr_stat "I" links as former employer/employee (type ids 3 and 4) with no
                ' communication. Any other status, including "M", uses employer/employee (ids 1
                ' and 2) with communication.
                If IndivSourceRow("repr_stat").ToString.Trim.ToUpper = "I" Then
                    drNewProfileRelations.RelationTypeID = 3
                    drNewProfileRelations.RelationType = "Former Employer"
                    drNewProfileRelations.InvRelationType = "Former Employee"
                    drNewProfileRelations.InvRelationTypeID = 4
                    drNewProfileRelations.ReceivesCommunication = False
                Else
                    drNewProfileRelations.RelationTypeID = 1
                    drNewProfileRelations.RelationType = "Employer"
                    drNewProfileRelations.InvRelationType = "Employee"
                    drNewProfileRelations.InvRelationTypeID = 2
                    drNewProfileRelations.ReceivesCommunication = True
                End If

                drNewProfileRelations.DateChanged = Date.Now
                drNewProfileRelations.DateCreated = Date.Now
                drNewProfileRelations.Title = DestRow.Title
                ' MainContact is set on the forward row only.
                If IndivSourceRow("repr_stat").ToString.Trim.ToUpper = "M" Then
                    drNewProfileRelations.MainContact = True
                Else
                    drNewProfileRelations.MainContact = False
                End If


                mobj_DestTable_ProfileRelations.Rows.Add(drNewProfileRelations)

                'Inverse Relationship
                drNewProfileRelations2.ProfileID = drNewProfileRelations.RelProfileID
                ' The inverse row swaps the two profile ids and the two relation types. Title,
                ' MainContact and ReceivesCommunication are not copied and keep the row defaults.
                drNewProfileRelations2.RelProfileID = drNewProfileRelations.ProfileID
                drNewProfileRelations2.RelationTypeID = drNewProfileRelations.InvRelationTypeID
                drNewProfileRelations2.InvRelationTypeID = drNewProfileRelations.RelationTypeID
                drNewProfileRelations2.RelationType = drNewProfileRelations.InvRelationType
                drNewProfileRelations2.InvRelationType = drNewProfileRelations.RelationType
                drNewProfileRelations2.DateChanged = Date.Now
                drNewProfileRelations2.DateCreated = Date.Now

                mobj_DestTable_ProfileRelations.Rows.Add(drNewProfileRelations2)

            End If

            Return DestRow

        Catch ex As Exception
            ' The original exception type is lost. Only the base exception's ToString text,
            ' including its stack trace, is kept as the message.
            Throw New Exception(ex.GetBaseException.ToString)
        End Try

    End Function
#End Region

#Region " AddMember "
    ''' <summary>
    ''' Adds one member row per call with no duplicate check, so two calls for the same profile give
    ''' two rows.
    ''' </summary>
    Public Overridable Sub AddMember(intProfileID As Integer, dteMemberSince As Date)

        Try
            'Insert member row
            Dim drNewMember As dsMember.MemberRow = mobj_DestTable_Member.NewMemberRow
            drNewMember.ProfileID = intProfileID
            drNewMember.MemberSince = dteMemberSince
            drNewMember.DateCreated = Date.Now
            drNewMember.DateChanged = Date.Now
            mobj_DestTable_Member.Rows.Add(drNewMember)

        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try

    End Sub
#End Region

#Region " MapAffPro "
    ''' <summary>
    ''' Ensures the "Member" and "All" affiliations exist, creates the given code's affiliation
    ''' once, and then always adds a profile link row. The link is therefore added again on each
    ''' call with the same profile and code.
    ''' </summary>
    Public Overridable Sub MapAffPro(intProfileID As Integer, strAffCode As String, Optional intAffCodeTypeID As Integer = 0)

        Try
            ' "Member" and "All" are created on the first call of the run, without an
            ' AffCodeTypeID.
            If Not marl_Aff.Contains("Member") Then
                Dim drNewAff As dsAffiliation1.AffiliationRow = mobj_DestTable_Affiliation.NewAffiliationRow
                drNewAff.AffCode = "Member"
                drNewAff.Descr = "Member Profiles"
                mobj_DestTable_Affiliation.Rows.Add(drNewAff)
                marl_Aff.Add("Member")

            End If

            If Not marl_Aff.Contains("All") Then
                Dim drNewAff As dsAffiliation1.AffiliationRow = mobj_DestTable_Affiliation.NewAffiliationRow
                drNewAff.AffCode = "All"
                drNewAff.Descr = "All Profiles"
                mobj_DestTable_Affiliation.Rows.Add(drNewAff)
                marl_Aff.Add("All")
            End If

            ' Codes are deduplicated in uppercase, so "Secondary Rep" is tracked as "SECONDARY
            ' REP". The first casing seen is the one stored in the affiliation row.
            If Not marl_Aff.Contains(strAffCode.ToUpper) Then
                Dim drNewAff2 As dsAffiliation1.AffiliationRow = mobj_DestTable_Affiliation.NewAffiliationRow
                drNewAff2.AffCode = strAffCode
                drNewAff2.Descr = drNewAff2.AffCode
                drNewAff2.AffCodeTypeID = intAffCodeTypeID
                mobj_DestTable_Affiliation.Rows.Add(drNewAff2)

                marl_Aff.Add(strAffCode.ToUpper)

            End If

            Dim drNewAffPro As DsAffPro.AffProRow = mobj_DestTable_AffPro.NewAffProRow
            drNewAffPro.ProfileID = intProfileID

            ' Only the link row's code is cut to 254 characters; the affiliation row keeps the
            ' full code.
            If Len(strAffCode) > 254 Then
                drNewAffPro.AffCode = Left(strAffCode, 254)

            Else
                drNewAffPro.AffCode = strAffCode

            End If

            mobj_DestTable_AffPro.Rows.Add(drNewAffPro)

        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try

    End Sub
#End Region

#Region " AddListingCategory "
    ''' <summary>
    ''' Reads distinct categories from the source dire table and assigns CategoryIDs sequentially
    ''' from 1, skipping blanks. For example, rows "", "Food" and "Retail" give Food = 1 and Retail
    ''' = 2.
    ''' </summary>
    Public Overridable Sub AddListingCategory()
        'Insert distinct listing categories
        Dim dt As New DataTable
        Dim dr As DataRow
        Dim OleAdapt As OleDb.OleDbDataAdapter
        AddMessage("Extracting Listing Categories")

        OleAdapt = GetSourceDataAdapter()

        OleAdapt.SelectCommand.CommandText = "select distinct category from dire"
        OleAdapt.Fill(dt)
        ' The adapter is disposed once Fill has copied the rows into dt.
        OleAdapt.Dispose()

        Dim iID As Integer = 1
        Dim dteStart As Date = Date.Now
        Dim iCount As Integer = 0

        For Each dr In dt.Rows
            ' DISTINCT is applied before trimming, so source values differing only by surrounding
            ' spaces each produce a row.
            If dr("category").ToString.Trim <> "" Then
                Dim drNewListingCategory As dsListingCategory.ListingCategoryRow = mobj_DestTable_ListingCategory.NewListingCategoryRow
                drNewListingCategory.CategoryID = iID
                drNewListingCategory.Category = dr("category").ToString.Trim
                drNewListingCategory.DateChanged = Date.Now
                drNewListingCategory.DateCreated = Date.Now
                drNewListingCategory.ChangedBy = "wc conversion"
                mobj_DestTable_ListingCategory.Rows.Add(drNewListingCategory)
                ' iID advances only for stored categories, which keeps the ids gap-free.
                iID = iID + 1
            End If
            iCount = iCount + 1
        Next
        ' The rows are cleared once they are copied into the destination table.
        dt.Clear()

    End Sub
#End Region

End Class
