' Turns the profile browser's search inputs into the text of a SQL WHERE clause, without the WHERE
' keyword. Each row of the criteria grid has a field label, an operator, a value and a joining
' word; the label picks a SQL column or expression, the operator picks a comparison and quote
' wrappers, and the value is either escaped or written as an invariant number. The joined row
' conditions are then wrapped in parentheses, and AND-joined filters for member relations,
' relation type, role and chosen related profiles are added after them. On each call the function
' clears the shared flag mbol_IncludeNumberOfUnitsView, and sets it again only when the returned
' text refers to Profile_VelvetixNumberOfUnits_View.
#Region "Imports"

Imports Telerik.Windows.Controls.Charting
Imports Telerik.Windows.Controls.GridView
Imports Belbenix.CoreBusinessLayer
Imports BelreNo
Imports Belbenix.ServerCentral

Imports Telerik.Windows.Controls
Imports Microsoft.Dynamics.GP.eConnect
Imports Belbenix.DomainEntities
Imports Belbenix.ViewModels

Imports Xceed.Editors
Imports Xceed.Grid
Imports Xceed.Grid.Editors

#End Region

Partial Public Class frmProfilesBrowser
    Inherits WC_WindowsForm

#Region "Variable Declarations"

#End Region 'Variable Declarations

#Region "Generate Where Clause"

    ''' <summary>
    ''' Returns an empty string when no criteria rows, check boxes, drop-downs or related profiles
    ''' add anything. Otherwise every piece is appended in a fixed order: row conditions, the
    ''' inactive filter, main contact, communication, primary relation, relation type, role, and
    ''' related profiles.
    ''' </summary>
    Private Function GetProfileWhereClause() As String

        Dim mstr_ProfileFieldName As String

        ' Cleared on every call, so a true left over from an earlier search can't claim the view
        ' is needed when no row uses "Number of Units".
        mbol_IncludeNumberOfUnitsView = False

        Dim mstr_WhereClause As String = ""
        Dim mint_Counter As Integer = 0

        ' Rows are read in grid order. Cell 0 is the field label, cell 1 the operator, cell 2 the
        ' value and cell 3 the word joining this row to the next.
        For Each dr As DataRow In dgProfileCriteria.DataRows

            Select Case DirectCast(dr, CellRow).Cells(0).Value.ToString()

                Case "Sort Name"
                    mstr_ProfileFieldName = "Profile.ASF"
                Case "Organization Name"
                    mstr_ProfileFieldName = "Profile.OrgName"
                Case "First Name"
                    mstr_ProfileFieldName = "Profile.FirstName"
                Case "Last Name"
                    mstr_ProfileFieldName = "Profile.LastName"
                Case "Report Name"
                    mstr_ProfileFieldName = "Profile.ReportName"
                Case "City"
                    mstr_ProfileFieldName = "Profile.City"
                Case "State/Prov"
                    mstr_ProfileFieldName = "Profile.State"
                Case "Work Phone"
                    mstr_ProfileFieldName = "Profile.WorkPhone"
                Case "Home Phone"
                    mstr_ProfileFieldName = "Profile.HomePhone"
                Case "Member"
                    mstr_ProfileFieldName = "Profile.Member"
                Case "Employee"
                    mstr_ProfileFieldName = "Profile.Employee"
                Case "Vendor"
                    mstr_ProfileFieldName = "Profile.Vendor"
                Case "Inactive"
                    mstr_ProfileFieldName = "Profile.Inactive"
                Case "Prospect"
                    mstr_ProfileFieldName = "Profile.Prospect"
                Case "Organization Indicator"
                    mstr_ProfileFieldName = "Profile.OrgInd"
                Case "Address1"
                    mstr_ProfileFieldName = "Profile.Address1"
                Case "Address2"
                    mstr_ProfileFieldName = "Profile.Address2"
                Case "Zip"
                    mstr_ProfileFieldName = "Profile.Zip"
                Case "County"
                    mstr_ProfileFieldName = "Profile.County"
                Case "Country"
                    mstr_ProfileFieldName = "Profile.Country"
                Case "Email"
                    mstr_ProfileFieldName = "Profile.Email"
                Case "Website"
                    mstr_ProfileFieldName = "Profile.Website"
                Case "Assigned To"
                    mstr_ProfileFieldName = "Users1.Username"
                Case "Sold By"
                    mstr_ProfileFieldName = "Users2.Username"
                Case "Employees FT"
                    mstr_ProfileFieldName = "Profile.EmployeesFT"
                Case "Employees PT"
                    mstr_ProfileFieldName = "Profile.EmployeesPT"
                Case "ProfileID"
                    mstr_ProfileFieldName = "Profile.ProfileID"
                Case "Profile Status"
                    mstr_ProfileFieldName = "Profile.CustStatus"
                Case "Member Since"
                    ' Rebuilds the date from its month, day and year and casts it back to
                    ' DATETIME. This drops the time of day, so a criterion matches a whole day
                    ' rather than one exact moment.
                    mstr_ProfileFieldName = "CAST(CAST(MONTH(Member.MemberSince) as NVARCHAR) + '/' + CAST(DAY(Member.MemberSince) AS NVARCHAR) + '/' + CAST(YEAR(Member.MemberSince) AS NVARCHAR) AS DATETIME)"
                Case "Member Source"
                    mstr_ProfileFieldName = "Member.MemberSource"
                Case "Personal Title"
                    mstr_ProfileFieldName = "Profile.Title"
                Case "Next Contact Date"
                    mstr_ProfileFieldName = "CAST(CAST(MONTH(Profile.NextContactDate) as NVARCHAR) + '/' + CAST(DAY(Profile.NextContactDate) AS NVARCHAR) + '/' + CAST(YEAR(Profile.NextContactDate) AS NVARCHAR) AS DATETIME)"
                Case "Customers"
                    mstr_ProfileFieldName = "Profile.Customers"
                Case "DBA"
                    mstr_ProfileFieldName = "Profile.DBA"
                Case "Preferred Method Of Contact"
                    mstr_ProfileFieldName = "Profile.PreferedContact"
                ' Select Case tests its cases in order. This case uses the configured external id
                ' label, so it is reached only when no literal label above it matches first; with
                ' the feature off or the name blank, no column is chosen here.
                Case mstr_ProfileExternalIdName
                    If mbol_UseExternalId _
                        AndAlso Not String.IsNullOrWhiteSpace(mstr_ProfileExternalIdName) Then
                        mstr_ProfileFieldName = "Profile.ExternalID"
                    End If
                Case "Membership Level"
                    mstr_ProfileFieldName = "Profile.MembershipLevelId"
                Case "Number of Units"
                    ' The units column comes from a view that is only relevant to apartment
                    ' associations. For those the expression maps a missing count to 0, and the
                    ' flag is raised so the query is known to reference the view.
                    If WC_AssociationInfoManager.IsApartmentAssociation() Then
                        mstr_ProfileFieldName = "ISNULL(Profile_VelvetixNumberOfUnits_View.NumberOfUnits, 0)"
                        mbol_IncludeNumberOfUnitsView = True
                    End If
                Case "Date Changed"
                    mstr_ProfileFieldName = "Profile.DateChanged"

                Case Else

                    ' Labels beginning with "Custom " refer to user-defined fields. The subquery
                    ' takes the first stored value for this profile under that field name, cast to
                    ' NVARCHAR(4000), and ISNULL makes a missing value compare as an empty string.
                    ' Quotes in the name are doubled, so "Custom O'Neil" looks up 'O''Neil'.
                    If DirectCast(dr, CellRow).Cells(0).Value.ToString().StartsWith("Custom ") Then
                        Dim mstr_CustomFieldName As String = DirectCast(dr, CellRow).Cells(0).Value.ToString().Replace("Custom ", "")
                        mstr_ProfileFieldName = "ISNULL((Select top 1 CAST(FieldValue as NVARCHAR(4000)) From ProfileCustomFields inner Join CustomFields On ProfileCustomFields.CustomFieldID = CustomFields.CustomFieldID Where ProfileCustomFields.profileID = Profile.ProfileID AND CustomFields.Name = '" & mstr_CustomFieldName.Replace("'", "''") & "'), '')"

                    End If

            End Select

            Dim mstr_CompareOpr As String
            Dim mstr_FrontQoute As String
            Dim mstr_LastQoute As String

            ' Picks the comparison text and the quote wrappers around the value. When both
            ' wrappers are empty, the value is later written through FormatNumericCriteriaValue
            ' instead of being quoted.
            Select Case DirectCast(dr, CellRow).Cells(1).Value.ToString()

                Case "Equals"
                    ' For these numeric or flag columns the value is written bare, so Member
                    ' Equals 1 becomes (Profile.Member = 1). Every other label gets quotes, e.g.
                    ' City Equals Paris becomes (Profile.City = 'Paris').
                    If DirectCast(dr, CellRow).Cells(0).Value.ToString() = "ProfileID" _
                        Or DirectCast(dr, CellRow).Cells(0).Value.ToString() = "Member" _
                        Or DirectCast(dr, CellRow).Cells(0).Value.ToString() = "Prospect" _
                        Or DirectCast(dr, CellRow).Cells(0).Value.ToString() = "Employee" _
                        Or DirectCast(dr, CellRow).Cells(0).Value.ToString() = "Vendor" _
                        Or DirectCast(dr, CellRow).Cells(0).Value.ToString() = "Inactive" _
                        Or DirectCast(dr, CellRow).Cells(0).Value.ToString() = "Organization Indicator" _
                        Or DirectCast(dr, CellRow).Cells(0).Value.ToString() = "Customers" _
                        Or DirectCast(dr, CellRow).Cells(0).Value.ToString() = "Number of Units" Then
                        mstr_CompareOpr = " = "
                        mstr_FrontQoute = ""
                        mstr_LastQoute = ""
                    Else
                        mstr_CompareOpr = " = "
                        mstr_FrontQoute = "'"
                        mstr_LastQoute = "'"
                    End If

                Case "Greater Than Or Equal"
                    If DirectCast(dr, CellRow).Cells(0).Value.ToString() = "ProfileID" _
                        Or DirectCast(dr, CellRow).Cells(0).Value.ToString() = "Member" _
                        Or DirectCast(dr, CellRow).Cells(0).Value.ToString() = "Prospect" _
                        Or DirectCast(dr, CellRow).Cells(0).Value.ToString() = "Employee" _
                        Or DirectCast(dr, CellRow).Cells(0).Value.ToString() = "Vendor" _
                        Or DirectCast(dr, CellRow).Cells(0).Value.ToString() = "Inactive" _
                        Or DirectCast(dr, CellRow).Cells(0).Value.ToString() = "Organization Indicator" _
                        Or DirectCast(dr, CellRow).Cells(0).Value.ToString() = "Customers" _
                        Or DirectCast(dr, CellRow).Cells(0).Value.ToString() = "Number of Units" Then
                        mstr_CompareOpr = " >= "
                        mstr_FrontQoute = ""
                        mstr_LastQoute = ""
                    Else
                        mstr_CompareOpr = " >= "
                        mstr_FrontQoute = "'"
                        mstr_LastQoute = "'"
                    End If

                Case "Less Than Or Equal"
                    If DirectCast(dr, CellRow).Cells(0).Value.ToString() = "ProfileID" _
                        Or DirectCast(dr, CellRow).Cells(0).Value.ToString() = "Member" _
                        Or DirectCast(dr, CellRow).Cells(0).Value.ToString() = "Prospect" _
                        Or DirectCast(dr, CellRow).Cells(0).Value.ToString() = "Employee" _
                        Or DirectCast(dr, CellRow).Cells(0).Value.ToString() = "Vendor" _
                        Or DirectCast(dr, CellRow).Cells(0).Value.ToString() = "Inactive" _
                        Or DirectCast(dr, CellRow).Cells(0).Value.ToString() = "Organization Indicator" _
                        Or DirectCast(dr, CellRow).Cells(0).Value.ToString() = "Customers" _
                        Or DirectCast(dr, CellRow).Cells(0).Value.ToString() = "Number of Units" Then
                        mstr_CompareOpr = " <= "
                        mstr_FrontQoute = ""
                        mstr_LastQoute = ""
                    Else
                        mstr_CompareOpr = " <= "
                        mstr_FrontQoute = "'"
                        mstr_LastQoute = "'"
                    End If

                Case "Starts With"
                    ' Pattern matching makes no sense on ProfileID, Customers or units, so for
                    ' those Starts With falls back to exact equality. Flag columns, in contrast,
                    ' are quoted here and use LIKE.
                    If DirectCast(dr, CellRow).Cells(0).Value.ToString() = "ProfileID" _
                         Or DirectCast(dr, CellRow).Cells(0).Value.ToString() = "Customers" _
                         Or DirectCast(dr, CellRow).Cells(0).Value.ToString() = "Number of Units" Then
                        mstr_CompareOpr = " = "
                        mstr_FrontQoute = ""
                        mstr_LastQoute = ""
                    Else
                        mstr_CompareOpr = " LIKE "
                        mstr_FrontQoute = "'"
                        mstr_LastQoute = "%'"
                    End If

                ' For text columns the value is wrapped in % on both sides, e.g. City Contains
                ' O'Brien becomes (Profile.City LIKE '%O''Brien%'). For the three numeric labels
                ' it is plain equality, so ProfileID Contains 12 becomes (Profile.ProfileID = 12).
                Case "Contains"
                    If DirectCast(dr, CellRow).Cells(0).Value.ToString() = "ProfileID" _
                        Or DirectCast(dr, CellRow).Cells(0).Value.ToString() = "Customers" _
                        Or DirectCast(dr, CellRow).Cells(0).Value.ToString() = "Number of Units" Then
                        mstr_CompareOpr = " = "
                        mstr_FrontQoute = ""
                        mstr_LastQoute = ""
                    Else
                        mstr_CompareOpr = " LIKE "
                        mstr_FrontQoute = "'%"
                        mstr_LastQoute = "%'"
                    End If

                ' The negated form of Contains: NOT LIKE with % on both sides for text, and <> for
                ' the three numeric labels.
                Case "Does Not Contain"
                    If DirectCast(dr, CellRow).Cells(0).Value.ToString() = "ProfileID" _
                        Or DirectCast(dr, CellRow).Cells(0).Value.ToString() = "Customers" _
                        Or DirectCast(dr, CellRow).Cells(0).Value.ToString() = "Number of Units" Then
                        mstr_CompareOpr = " <> "
                        mstr_FrontQoute = ""
                        mstr_LastQoute = ""
                    Else
                        mstr_CompareOpr = " NOT LIKE "
                        mstr_FrontQoute = "'%"
                        mstr_LastQoute = "%'"
                    End If

                Case "Not Equal To"
                    If DirectCast(dr, CellRow).Cells(0).Value.ToString() = "ProfileID" _
                        Or DirectCast(dr, CellRow).Cells(0).Value.ToString() = "Member" _
                        Or DirectCast(dr, CellRow).Cells(0).Value.ToString() = "Prospect" _
                        Or DirectCast(dr, CellRow).Cells(0).Value.ToString() = "Employee" _
                        Or DirectCast(dr, CellRow).Cells(0).Value.ToString() = "Vendor" _
                        Or DirectCast(dr, CellRow).Cells(0).Value.ToString() = "Inactive" _
                        Or DirectCast(dr, CellRow).Cells(0).Value.ToString() = "Organization Indicator" _
                        Or DirectCast(dr, CellRow).Cells(0).Value.ToString() = "Customers" _
                        Or DirectCast(dr, CellRow).Cells(0).Value.ToString() = "Number of Units" Then
                        mstr_CompareOpr = " <> "
                        mstr_FrontQoute = ""
                        mstr_LastQoute = ""
                    Else
                        mstr_CompareOpr = " <> "
                        mstr_FrontQoute = "'"
                        mstr_LastQoute = "'"
                    End If

            End Select

            Dim value = DirectCast(dr, CellRow).Cells(2).Value.ToString()
            ' Membership level is stored as an id, but the user enters a level name, so the value
            ' is matched against MembershipLevel.Name through a subquery and the row's operator
            ' and wrappers are applied to the name.
            If mstr_ProfileFieldName = "Profile.MembershipLevelId" Then
                'If values is empty compare with empty
                If mstr_CompareOpr = " = " AndAlso value = "" Then
                    ' Equals with an empty value means "no level". It matches profiles whose id is
                    ' NULL or points to no existing MembershipLevel row.
                    mstr_WhereClause += String.Format(" ( ({0} IS NULL) OR ({0} NOT IN (SELECT MembershipLevelId FROM MembershipLevel)) )", mstr_ProfileFieldName)
                Else
                    ' Example: Contains Gold becomes (Profile.MembershipLevelId IN (SELECT
                    ' MembershipLevelId FROM MembershipLevel WHERE Name  LIKE '%Gold%')).
                    mstr_WhereClause += String.Format(" ({0} IN (SELECT MembershipLevelId FROM MembershipLevel WHERE Name {1} {2}{3}{4}))", mstr_ProfileFieldName, mstr_CompareOpr, mstr_FrontQoute, Replace(value, "'", "''"), mstr_LastQoute)
                End If
            ElseIf mstr_FrontQoute = "" AndAlso mstr_LastQoute = "" Then
                ' Bare numeric path: a value that parses as a decimal is written unquoted in
                ' invariant form. Anything else comes back quoted and escaped, so the resulting
                ' SQL stays well formed.
                mstr_WhereClause &= " (" & mstr_ProfileFieldName & mstr_CompareOpr & FormatNumericCriteriaValue(value) & ")"
            Else
                ' Single quotes in the value are doubled, so the text stays inside its wrappers.
                mstr_WhereClause &= " (" & mstr_ProfileFieldName & mstr_CompareOpr & mstr_FrontQoute & Replace(value, "'", "''") & mstr_LastQoute & ")"
            End If

            ' The joining word from cell 3 (for example AND or OR) is appended after every row
            ' except the last. The last row is found by comparing its index with the row count
            ' minus one.
            If dr.Index = dgProfileCriteria.DataRows.Count - 1 Then
                'End Of where clause
            Else
                mstr_WhereClause &= " " & DirectCast(dr, CellRow).Cells(3).Value.ToString()
            End If

        Next

        ' The outer parentheses keep an OR between rows from capturing the filters appended later
        ' with AND. The inactive filter is only applied when at least one criteria row produced
        ' text.
        If Trim(mstr_WhereClause) <> "" Then
            mstr_WhereClause = "(" & mstr_WhereClause & ")"
            If chkIncludeInactive.Checked = True Then
                mstr_WhereClause &= " AND (Profile.Inactive = 1)"
            End If
        End If

        'Profile must be related to member or not or something for a profile must be related to member

        Dim mstr_IsARelatedMemeber As String = ""

        ' Builds a prefix that is placed in front of each relation subquery below. If any "must"
        ' box is checked, the prefix becomes "(Profile.Member = 1) OR ", so members pass
        ' regardless of the subquery. Otherwise it becomes "(Profile.Member = 0) AND ", which
        ' limits the test to non-members.
        If chkAllowOrDisallowRelatedMemberInResults.Checked = True Then
            If chkProfileMustBeMainContactOfAMember.Checked = True _
                Or chkProfileMustReceiveCommunicationFromAMember.Checked = True _
                Or chkProfileMustBeRelatedToAMember.Checked = True Then
                mstr_IsARelatedMemeber = " (Profile.Member = 1) OR "
            Else
                mstr_IsARelatedMemeber = " (Profile.Member = 0) AND "
            End If


        End If

        Dim mstr_RelatedProfilePrimaryContact As String
        ' Yields 1 when some member profile has a relation naming this profile (RelProfileID) as
        ' its main contact, and 0 otherwise; ISNULL turns "no such relation" into 0. The caller
        ' then appends "= 1" or "= 0".
        mstr_RelatedProfilePrimaryContact = mstr_IsARelatedMemeber & " (ISNULL((Select Top 1 ProfileRelations.MainContact From ProfileRelations Inner Join Profile ProfileRelatedCriteria On ProfileRelations.ProfileID = ProfileRelatedCriteria.ProfileID WHere ProfileRelatedCriteria.member = 1 AND ProfileRelations.MainContact = 1 AND ProfileRelations.RelProfileID = Profile.ProfileID), 0) )"

        ' With no earlier condition, the expression is appended without parentheses or a leading
        ' AND. When there is existing text, it is wrapped and joined with AND.
        If chkProfileMustBeMainContactOfAMember.Checked = True Then
            If Trim(mstr_WhereClause) <> "" Then
                mstr_WhereClause &= " AND  (" & mstr_RelatedProfilePrimaryContact & " = 1)"
            Else
                mstr_WhereClause &= "" & mstr_RelatedProfilePrimaryContact & " = 1"
            End If
        End If

        ' Checking both the "must" and "must not" main-contact boxes appends both = 1 and = 0
        ' tests, so the query returns no rows.
        If chkProfileMustNOTBeMainContactOfAMember.Checked = True Then
            If Trim(mstr_WhereClause) <> "" Then
                mstr_WhereClause &= " AND  (" & mstr_RelatedProfilePrimaryContact & " = 0)"
            Else
                mstr_WhereClause &= "" & mstr_RelatedProfilePrimaryContact & " = 0"
            End If
        End If

        Dim mstr_RelatedProfileCommunicationApproved As String
        ' Same shape as the main-contact test, but it checks the ReceivesCommunication flag on a
        ' relation from a member to this profile.
        mstr_RelatedProfileCommunicationApproved = mstr_IsARelatedMemeber & " (ISNULL((Select Top 1 ProfileRelations.ReceivesCommunication From ProfileRelations Inner Join Profile ProfileRelatedCriteria On ProfileRelations.ProfileID = ProfileRelatedCriteria.ProfileID WHere ProfileRelatedCriteria.member = 1 AND ProfileRelations.ReceivesCommunication = 1 AND ProfileRelations.RelProfileID = Profile.ProfileID), 0) )"

        If chkProfileMustReceiveCommunicationFromAMember.Checked = True Then
            If Trim(mstr_WhereClause) <> "" Then
                mstr_WhereClause &= " AND  (" & mstr_RelatedProfileCommunicationApproved & " = 1)"
            Else
                mstr_WhereClause &= "" & mstr_RelatedProfileCommunicationApproved & " = 1"
            End If
        End If

        If chkProfileMustNOTReceiveCommunicationFromAMember.Checked = True Then
            If Trim(mstr_WhereClause) <> "" Then
                mstr_WhereClause &= " AND  (" & mstr_RelatedProfileCommunicationApproved & " = 0)"
            Else
                mstr_WhereClause &= "" & mstr_RelatedProfileCommunicationApproved & " = 0"
            End If
        End If

        Dim mstr_RelatedProfilePrimaryRelation As String
        ' Looks the other way from the two tests above: the relation belongs to this profile
        ' (ProfileRelations.ProfileID), points to a member, and has a relation type marked
        ' PrimaryRelation.
        mstr_RelatedProfilePrimaryRelation = mstr_IsARelatedMemeber & " (ISNULL((Select Top 1 ProfileRelatedCriteria.Member From ProfileRelations Inner Join Profile ProfileRelatedCriteria On ProfileRelations.RelProfileID = ProfileRelatedCriteria.ProfileID Inner Join RelationType On ProfileRelations.RelationTypeID = RelationType.RelationTypeID WHere ProfileRelatedCriteria.member = 1 AND RelationType.PrimaryRelation = 1 AND ProfileRelations.ProfileID = Profile.ProfileID), 0) )"

        If chkProfileMustBeRelatedToAMember.Checked = True Then
            If Trim(mstr_WhereClause) <> "" Then
                mstr_WhereClause &= " AND  (" & mstr_RelatedProfilePrimaryRelation & " = 1)"
            Else
                mstr_WhereClause &= "" & mstr_RelatedProfilePrimaryRelation & " = 1"
            End If
        End If

        If chkProfileMustNOTBeRelatedToAMember.Checked = True Then
            If Trim(mstr_WhereClause) <> "" Then
                mstr_WhereClause &= " AND (" & mstr_RelatedProfilePrimaryRelation & " = 0)"
            Else
                mstr_WhereClause &= "" & mstr_RelatedProfilePrimaryRelation & " = 0"
            End If
        End If


        ' Index 0 of the drop-down is skipped, so only a real choice adds a filter. A selected
        ' value that doesn't parse leaves the id at 0 and is ignored.
        If ddRelatedToMemberRelationType.Enabled = True AndAlso ddRelatedToMemberRelationType.SelectedIndex > 0 Then
            Dim _RelationTypeId As Integer = 0

            Integer.TryParse(ddRelatedToMemberRelationType.SelectedValue, _RelationTypeId)

            If _RelationTypeId > 0 Then
                ' Keeps profiles that are the related side of a relation owned by a member with
                ' this inverse relation type. "AND" is written only when earlier text exists, so
                ' an empty clause begins with just a space.
                mstr_WhereClause &= String.Format("{0} (Profile.ProfileId IN (SELECT RelProfileId FROM ProfileRelations JOIN Profile ON ProfileRelations.ProfileId = Profile.ProfileId WHERE Profile.Member = 1 AND ProfileRelations.InvRelationTypeID = {1})) ",
                                (If(mstr_WhereClause.Trim <> "", "AND", "")), _RelationTypeId)
            End If
        End If

        If ddRelatedToMemberRelationRole.Enabled = True AndAlso ddRelatedToMemberRelationRole.SelectedIndex > 0 Then
            Dim _RoleId As Integer = 0

            ' Same rules as the relation type filter: the first entry is skipped, and a value that
            ' fails to parse or is not positive adds nothing.
            Integer.TryParse(ddRelatedToMemberRelationRole.SelectedValue, _RoleId)

            If _RoleId > 0 Then
                mstr_WhereClause &= String.Format("{0} (Profile.ProfileId IN (SELECT RelProfileId FROM ProfileRelations JOIN Profile ON ProfileRelations.ProfileId = Profile.ProfileId WHERE Profile.Member = 1 AND ProfileRelations.RoleID = {1})) ",
                                (If(mstr_WhereClause.Trim <> "", "AND", "")), _RoleId)
            End If
        End If

        ' This filter is skipped when the grid is empty, so the IN list below never ends up empty.
        If dgRelatedProfiles.DataRows.Count > 0 Then

            Dim mstr_RelatedProfilesCriteria As String = ""

            ' Joins the ProfileId cells into a comma list. For example, rows with ids 5 and 9 give
            ' "5, 9".
            For Each mrow As DataRow In dgRelatedProfiles.DataRows
                If mstr_RelatedProfilesCriteria = "" Then
                    mstr_RelatedProfilesCriteria = CType(mrow, CellRow).Cells("ProfileId").Value.ToString()
                Else
                    mstr_RelatedProfilesCriteria += ", " & CType(mrow, CellRow).Cells("ProfileId").Value.ToString()
                End If
            Next

            Dim mstr_RelatedProfile As String
            ' A profile passes when it owns at least one primary-type relation whose related
            ' profile is in the chosen list.
            mstr_RelatedProfile = "( (Select count(*)  From ProfileRelations Inner Join RelationType ON ProfileRelations.RelationTypeID = RelationType.RelationTypeID Where ProfileRelations.ProfileID = Profile.ProfileID And PrimaryRelation = 1 and RelProfileID in (" & mstr_RelatedProfilesCriteria & ")) > 0 )"
            If Trim(mstr_WhereClause) <> "" Then
                mstr_WhereClause &= " AND " & mstr_RelatedProfile
            Else
                mstr_WhereClause &= mstr_RelatedProfile
            End If

        End If

        ' The text carries no leading WHERE, and when nothing was selected it is an empty string.
        Return mstr_WhereClause

    End Function

    ''' <summary>
    ''' Writes a value that is meant to be numeric into SQL. Parsing is culture-invariant and allows
    ''' sign, decimal point and exponent but not thousands separators. For example, " 1e3 " becomes
    ''' 1000, and "1,5" fails to parse, so it comes back as the quoted text '1,5'.
    ''' </summary>
    Private Shared Function FormatNumericCriteriaValue(ByVal value As String) As String
        Dim number As Decimal
        If Decimal.TryParse(value.Trim(), System.Globalization.NumberStyles.Float, System.Globalization.CultureInfo.InvariantCulture, number) Then
            Return number.ToString(System.Globalization.CultureInfo.InvariantCulture)
        End If
        ' Text that isn't a number is quoted with its single quotes doubled, so a numeric column
        ' is compared against a string literal rather than against raw text.
        Return "'" & value.Replace("'", "''") & "'"
    End Function

#End Region 'Generate Where Clause

#Region "Generated"

    ''' <summary>
    ''' Read by the where-clause builder. When checked, and only when criteria rows exist, results
    ''' are limited to profiles with Profile.Inactive = 1.
    ''' </summary>
    Public WithEvents chkIncludeInactive As System.Windows.Forms.CheckBox

#End Region

End Class
