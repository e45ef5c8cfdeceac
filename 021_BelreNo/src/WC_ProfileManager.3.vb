' Builds SQL for profile keyword quick searches and supplies the SELECT column lists used for
' profile list queries. Each keyword search method classifies the keyword as a numeric profile ID,
' a phone number or a name fragment, and builds a WHERE clause to match. It then appends flag
' filters and reads rows through a WC_Data reader that is opened per call and disposed in Finally.
' The shared field-list functions return column fragments over Profile_View, and
' GetProfileListMappingFieldList picks one of them by the scope stored in
' mobj_ProfileListMappingFieldListScope. GetQuickSearchQuery builds a complete query text around
' an ID list that the caller has already formatted.
Imports System.Data.SqlClient
Imports System.Transactions
Imports WelviNo
Imports FentaVan

Partial Public Class WC_ProfileManager
    Inherits WC_DataManagerBase


''' <summary>
''' Returns at most QuickSearchLimit + 1 distinct profile IDs, so a count above QuickSearchLimit
''' shows that more matches exist than the limit allows. A blank or whitespace keyword returns an
''' empty list without opening the data layer, and a Nothing keyword throws on Trim.
''' </summary>
Public Function GetProfileKeywordQuickSearchProfileIDs(Keyword As String, RestrictToOrganization As Boolean, RestrictToActive As Boolean, RestrictToMember As Boolean, AndWhereClause As String, UseContains As Boolean) As List(Of Integer)
Dim ProfileList As New List(Of Integer)

If Keyword.Trim() <> "" Then
Dim objData As WC_Data = InitializeDataAccessLayer()
Dim sqlWhere As String = ""
Dim UseContainsTextField As Boolean = False

Try

	' An all-digit keyword is taken as a profile ID, so "1234" produces " Where ProfileID = 1234"
	' and skips the phone and name branches.
	If WC_TextUtilities.IsOnlyNumericCharacters(Keyword) Then
	    sqlWhere = " Where ProfileID = " & WC_TextUtilities.RemoveNonNumericCharacters(Keyword)
	Else
		Dim PhoneTools As New WC_PhoneUtilities
		' A keyword that WC_PhoneUtilities accepts as a phone number is matched anywhere inside
		' WorkPhone or HomePhone. The column expressions and the value both come from the same
		' utility class.
		If PhoneTools.IsPhoneNumberString(Keyword) Then

			Dim WorkPhoneSQLFieldName As String = PhoneTools.GetSafePhoneSQLFieldName("WorkPhone")
			Dim HomePhoneSQLFieldName As String = PhoneTools.GetSafePhoneSQLFieldName("HomePhone")

			sqlWhere = " Where (" & WorkPhoneSQLFieldName & " Like '%" & PhoneTools.GetSafePhoneNumberValue(Keyword) & "%' Or " & HomePhoneSQLFieldName & " Like '%" & PhoneTools.GetSafePhoneNumberValue(Keyword) & "%') "
		Else
			'Apostrophe Fix for searches
			Keyword.Replace("'", "''")

			'If not a phone number, do normal profile name search
			UseContainsTextField = True
			' UseContains picks a substring match ('%kw%') over a prefix match ('kw%') across ASF,
			' ReportName and DBA. Apostrophes are doubled inside the literal, so O'Neil becomes
			' 'O''Neil%'.
			If UseContains Then
				sqlWhere = " Where (ASF Like '%" & Keyword.Replace("'", "''") & "%' OR ReportName Like '%" & Keyword.Replace("'", "''") & "%' OR DBA Like '%" & Keyword.Replace("'", "''") & "%')  "
			Else
				sqlWhere = " Where (ASF Like '" & Keyword.Replace("'", "''") & "%' OR ReportName Like '" & Keyword.Replace("'", "''") & "%' OR DBA Like '" & Keyword.Replace("'", "''") & "%')  "
			End If

		End If
	End If

	' Every branch above starts sqlWhere with " Where", so each of the clauses below is joined
	' with And. AndWhereClause is inserted as written, inside parentheses.
	If AndWhereClause <> "" Then
		sqlWhere &= " And (" & AndWhereClause & ")"
	End If

	If RestrictToOrganization Then
		sqlWhere &= " And OrgInd=1 "
	End If
	If RestrictToActive Then
		sqlWhere &= " And Inactive=0 "
	End If
	If RestrictToMember Then
		sqlWhere &= " And Member=1 "
	End If

	Dim sqlSelect As String = ""
	' Only a contains search on a name uses SortOrder for ordering; ID and phone searches order by
	' ProfileID. UseContainsTextField is set only in the name branch, so a numeric keyword with
	' UseContains still orders by ID.
	Dim sqlOrderBy As String = If((UseContains AndAlso UseContainsTextField), " Order by SortOrder ASC", " Order By ProfileID ASC ")

	' The CASE puts a tab (Char(9)) in front of ASF values that start with the keyword, and a tab
	' sorts before printable characters. For keyword "ab", "abc" becomes tab + "abc" and sorts
	' ahead of "cab". SortOrder is part of the Distinct row because it is a selected column.
	sqlSelect = "Select Distinct Top " & (QuickSearchLimit + 1).ToString() & " ProfileID As ProfileID" & If((UseContains AndAlso UseContainsTextField), String.Format(", CASE WHEN ASF Like '{0}%' Then Char(9) + ASF Else '' + ASF End  As SortOrder", Keyword.Replace("'", "''")), "") & " From Profile " & sqlWhere & sqlOrderBy
	objData.OpenDataReader(sqlSelect, CommandType.Text, Nothing)
	' The first column is read as Int32, which matches the ProfileID projection in every form of
	' the query.
	Do While objData.DataReader.Read
		ProfileList.Add(objData.DataReader.GetInt32(0))
	Loop
	' The reader is closed only when reading finishes without an error, while Dispose in Finally
	' runs on both success and failure.
	objData.CloseDataReader()
Catch ex As Exception
	Throw ex
Finally
	objData.Dispose()
End Try
End If
Return ProfileList
End Function

''' <summary>
''' Returns Name/Value pairs for matching profiles whose ProfileID appears in ProfileRelations with
''' RelProfileID equal to RelatedProfileID. Columns come from Profile_View under the Profile_
''' prefix. The name match here is prefix-only and does not search DBA. An empty keyword returns an
''' empty list.
''' </summary>
Public Function GetProfileKeywordQuickSearchForRelatedProfilesNameValue(Keyword As String, RestrictToOrganization As Boolean, RestrictToActive As Boolean, RestrictToMember As Boolean, RelatedProfileID As Integer, Optional ShowProfileIDInName As Boolean = True) As List(Of WC_NameValue)
Dim NameValueList As New List(Of WC_NameValue)
If Keyword.Trim() <> "" Then
Dim objData As WC_Data = InitializeDataAccessLayer()
Dim sqlWhere As String = ""

Try

	If WC_TextUtilities.IsOnlyNumericCharacters(Keyword) Then
		' Same classification as the quick search above: digits mean a profile ID, then a phone
		' number, and otherwise a name prefix.
		sqlWhere = " Where Profile_ProfileID = " & WC_TextUtilities.RemoveNonNumericCharacters(Keyword)
	Else
		Dim PhoneTools As New WC_PhoneUtilities
		If PhoneTools.IsPhoneNumberString(Keyword) Then

			Dim WorkPhoneSQLFieldName As String = PhoneTools.GetSafePhoneSQLFieldName("Profile_WorkPhone")
			Dim HomePhoneSQLFieldName As String = PhoneTools.GetSafePhoneSQLFieldName("Profile_HomePhone")

			sqlWhere = " Where (" & WorkPhoneSQLFieldName & " Like '%" & PhoneTools.GetSafePhoneNumberValue(Keyword) & "%' Or " & HomePhoneSQLFieldName & " Like '%" & PhoneTools.GetSafePhoneNumberValue(Keyword) & "%') "
		Else
			'Apostrophe Fix for searches
			Keyword.Replace("'", "''")

			'If not a phone number, do normal profile name search
			sqlWhere = " Where (Profile_ASF Like '" & Keyword.Replace("'", "''") & "%' OR Profile_ReportName Like '" & Keyword.Replace("'", "''") & "%')  "

		End If
	End If

	If RestrictToOrganization Then
		sqlWhere &= " And Profile_OrgInd=1 "
	End If
	If RestrictToActive Then
		sqlWhere &= " And Profile_Inactive=0 "
	End If
	If RestrictToMember Then
		sqlWhere &= " And Profile_Member=1 "
	End If
	' A keyword of "*" replaces the whole clause built so far with an active-only filter. This
	' drops the name, ID and phone match and the organization and member restrictions, so every
	' active related profile is returned.
	If Keyword = "*" Then
		sqlWhere = " Where Profile_Inactive=0 "
	End If
	Dim sqlSelect As String = String.Empty
	' Both query forms append " And Profile_ProfileID in (...)", which depends on sqlWhere already
	' beginning with " Where". With ShowProfileIDInName, a name comes out as "Acme (42)", and
	' ordering is by that combined text.
	If ShowProfileIDInName Then
		sqlSelect = "Select Distinct (Profile_ReportName + ' (' + Cast(Profile_ProfileID As Varchar) + ')') As Name, Profile_ProfileID As ProfileID From Profile_View " & sqlWhere & " And Profile_ProfileID in (Select ProfileRelations.ProfileID From ProfileRelations Where ProfileRelations.RelProfileID = " & RelatedProfileID.ToString() & ") Order By Name "
	Else
		sqlSelect = "Select Distinct Profile_ReportName As Name, Profile_ProfileID As ProfileID From Profile_View " & sqlWhere & " And Profile_ProfileID in (Select ProfileRelations.ProfileID From ProfileRelations Where ProfileRelations.RelProfileID = " & RelatedProfileID.ToString() & ") Order By Name "
	End If


	objData.OpenDataReader(sqlSelect, CommandType.Text, Nothing)
	Do While objData.DataReader.Read
		' Rows whose name is blank after trimming are skipped. Value holds the profile ID as text,
		' for example "42".
		If objData.DataReader.GetString(0).Trim() <> "" Then

			Dim nv As New WC_NameValue
			nv.Name = objData.DataReader.GetString(0).Trim()
			nv.Value = objData.DataReader.GetInt32(1).ToString()
			NameValueList.Add(nv)

		End If
	Loop

	objData.CloseDataReader()
Catch ex As Exception
	Throw ex
Finally
	objData.Dispose()
End Try
End If
Return NameValueList
End Function

''' <summary>
''' Chooses which column list GetProfileListMappingFieldList returns.
''' </summary>
Public Property ProfileListMappingFieldListScope() As ProfileListObjectMappingFieldListScope
Get
Return mobj_ProfileListMappingFieldListScope
End Get
Set(ByVal Value As ProfileListObjectMappingFieldListScope)
mobj_ProfileListMappingFieldListScope = Value
End Set
End Property

''' <summary>
''' Selects every Profile_View column plus two correlated subqueries. They take the report name and
''' profile ID of one related profile, where the relation type is marked PrimaryRelation and the
''' related profile is an organization. ISNULL turns "no such relation" into an empty string.
''' </summary>
Public Shared Function GetFullProfileListMappingFieldList() As String
Return "Profile_View.*, " &
"PrimaryRelatedOrganizationReportName = ISNULL((Select Top 1 ProfilePrimaryRelatedOrg.ReportName From ProfileRelations Inner Join Profile ProfilePrimaryRelatedOrg On ProfileRelations.RelProfileID = ProfilePrimaryRelatedOrg.ProfileID Inner Join RelationType On ProfileRelations.RelationTypeID = RelationType.RelationTypeID Where RelationType.PrimaryRelation = 1 And ProfilePrimaryRelatedOrg.OrgInd = 1 And Profile_ProfileID = ProfileRelations.ProfileID), ''), " &
"PrimaryRelatedOrganizationProfileID = ISNULL((Select Top 1 ProfilePrimaryRelatedOrg.ProfileID From ProfileRelations Inner Join Profile ProfilePrimaryRelatedOrg On ProfileRelations.RelProfileID = ProfilePrimaryRelatedOrg.ProfileID Inner Join RelationType On ProfileRelations.RelationTypeID = RelationType.RelationTypeID Where RelationType.PrimaryRelation = 1 And ProfilePrimaryRelatedOrg.OrgInd = 1 And Profile_ProfileID = ProfileRelations.ProfileID), '')"
End Function

''' <summary>
''' An explicit list of profile columns and MC_ columns, followed by the same two
''' primary-related-organization subqueries as the full list.
''' </summary>
Public Shared Function GetModerateProfileListMappingFieldList() As String
Return "Profile_ProfileId, " &
"Profile_OrgInd, " &
"Profile_OrgName, " &
"Profile_FirstName, " &
"Profile_LastName, " &
"Profile_Mi, " &
"Profile_Prefix, " &
"Profile_Suffix, " &
"Profile_Title, " &
"Profile_Address1, " &
"Profile_Address2, " &
"Profile_City, " &
"Profile_State, " &
"Profile_Zip, " &
"Profile_ZipExt, " &
"Profile_County, " &
"Profile_Country, " &
"Profile_WorkPhone, " &
"Profile_PhoneDefault, " &
"Profile_HomePhone, " &
"Profile_CellPhone, " &
"Profile_Ext, " &
"Profile_Fax, " &
"Profile_Email, " &
"Profile_Website, " &
"Profile_Member, " &
"Profile_Prospect, " &
"Profile_ReportName, " &
"Profile_ASF, " &
"Profile_EmployeesFT, " &
"Profile_EmployeesPT, " &
"Profile_DateCreated, " &
"Profile_DateChanged, " &
"Profile_UserName, " &
"Profile_Password, " &
"Profile_NoEmail, " &
"Profile_AssignedTo, " &
"MC_ProfileID, " &
"MC_ReportName, " &
"MC_ASF, " &
"MC_FirstName, " &
"MC_LastName, " &
"MC_MI, " &
"MC_Prefix, " &
"MC_Suffix, " &
"MC_Address1, " &
"MC_Address2, " &
"MC_City, " &
"MC_State, " &
"MC_Zip, " &
"MC_ZipExt, " &
"MC_County, " &
"MC_Country, " &
"MC_RelationTitle, " &
"MC_PersonalTitle, " &
"MC_WorkPhone, " &
"MC_HomePhone, " &
"MC_CellPhone, " &
"MC_Ext, " &
"MC_Fax, " &
"MC_Email, " &
"MC_Website, " &
"PrimaryRelatedOrganizationReportName = ISNULL((Select Top 1 ProfilePrimaryRelatedOrg.ReportName From ProfileRelations Inner Join Profile ProfilePrimaryRelatedOrg On ProfileRelations.RelProfileID = ProfilePrimaryRelatedOrg.ProfileID Inner Join RelationType On ProfileRelations.RelationTypeID = RelationType.RelationTypeID Where RelationType.PrimaryRelation = 1 And ProfilePrimaryRelatedOrg.OrgInd = 1 And Profile_ProfileID = ProfileRelations.ProfileID), ''), " &
"PrimaryRelatedOrganizationProfileID = ISNULL((Select Top 1 ProfilePrimaryRelatedOrg.ProfileID From ProfileRelations Inner Join Profile ProfilePrimaryRelatedOrg On ProfileRelations.RelProfileID = ProfilePrimaryRelatedOrg.ProfileID Inner Join RelationType On ProfileRelations.RelationTypeID = RelationType.RelationTypeID Where RelationType.PrimaryRelation = 1 And ProfilePrimaryRelatedOrg.OrgInd = 1 And Profile_ProfileID = ProfileRelations.ProfileID), '')"
End Function

''' <summary>
''' Only Profile_ columns, without MC_ columns or the related-organization subqueries, so it needs
''' no extra subqueries per row.
''' </summary>
Public Shared Function GetMinimalProfileListMappingFieldList() As String
Return "Profile_ProfileId, " &
"Profile_OrgInd, " &
"Profile_OrgName, " &
"Profile_FirstName, " &
"Profile_LastName, " &
"Profile_Mi, " &
"Profile_Prefix, " &
"Profile_Suffix, " &
"Profile_Title, " &
"Profile_Address1, " &
"Profile_Address2, " &
"Profile_City, " &
"Profile_State, " &
"Profile_Zip, " &
"Profile_ZipExt, " &
"Profile_County, " &
"Profile_Country, " &
"Profile_WorkPhone, " &
"Profile_HomePhone, " &
"Profile_CellPhone, " &
"Profile_Ext, " &
"Profile_Fax, " &
"Profile_Email, " &
"Profile_Website, " &
"Profile_Member, " &
"Profile_Prospect, " &
"Profile_ReportName, " &
"Profile_ASF, " &
"Profile_DateCreated, " &
"Profile_DateChanged, " &
"Profile_UserName, " &
"Profile_Password"
End Function

''' <summary>
''' The subqueries join the Profile table without an alias. For that reason the outer ID is
''' qualified as Profile_View.Profile_ProfileID, to keep it distinct from Profile columns inside the
''' subquery.
''' </summary>
Public Shared Function GetQuickSearchProfileListMappingFieldList() As String
Return "Profile_ProfileId, Profile_ASF, Profile_OrgInd, Profile_Email, Profile_WorkPhone, Profile_Website, " &
"Profile_Member, Profile_ReportName, MC_Email, MC_ReportName, MC_ProfileID, " &
"PrimaryRelatedOrganizationReportName = ISNULL((Select Top 1 Profile.ReportName From ProfileRelations Inner Join Profile On ProfileRelations.RelProfileID = Profile.ProfileID Inner Join RelationType On ProfileRelations.RelationTypeID = RelationType.RelationTypeID Where RelationType.PrimaryRelation = 1 And Profile.OrgInd = 1 And Profile_View.Profile_ProfileID = ProfileRelations.ProfileID), ''), " &
"PrimaryRelatedOrganizationProfileID = ISNULL((Select Top 1 Profile.ProfileID From ProfileRelations Inner Join Profile On ProfileRelations.RelProfileID = Profile.ProfileID Inner Join RelationType On ProfileRelations.RelationTypeID = RelationType.RelationTypeID Where RelationType.PrimaryRelation = 1 And Profile.OrgInd = 1 And Profile_View.Profile_ProfileID = ProfileRelations.ProfileID), ''), Profile_Address1, Profile_Address2, Profile_City, Profile_State, Profile_Zip"
End Function

''' <summary>
''' XElement serves as a text accumulator: each Add of a string appends text content, and Value
''' returns all of it joined and unescaped. ProfileIds is inserted three times into IN ( ... ), so
''' it must be a non-empty, comma-separated list of IDs, because SQL Server rejects an empty IN ().
''' </summary>
Public Shared Function GetQuickSearchQuery(Keyword As String, ProfileIds As String) As String

Dim Query As New XElement("XML")
' RelatedProfiles numbers each root profile's primary organization relations by RelationID, and
' the final join keeps only RowRank 1. The icon color tests the MemberType flags in the order
' Blue, Green, Purple, Yellow, and the first nonzero flag wins. No flag, or no MemberType row,
' gives ''.
Query.Add("WITH RelatedProfiles As (
Select Profile.ReportName As PrimaryRelatedOrganizationReportName, ProfileRelations.RelProfileID As PrimaryRelatedOrganizationProfileID, Profile.Member as PrimaryRelatedOrganizationMember, RootProfile.ProfileID As RootId, ROW_NUMBER() OVER(Partition by ProfileRelations.ProfileID order by RelationID) As RowRank,
CASE
    WHEN ISNULL(mt.MemberIconBlue, 0) <> 0 THEN 'Blue'
    WHEN ISNULL(mt.MemberIconGreen, 0) <> 0 THEN 'Green'
    WHEN ISNULL(mt.MemberIconPurple, 0) <> 0 THEN 'Purple'
    WHEN ISNULL(mt.MemberIconYellow, 0) <> 0 THEN 'Yellow'
ELSE
	''
END AS PrimaryRelatedOrganization_IconColor
From ProfileRelations 
Inner Join Profile On ProfileRelations.RelProfileID = Profile.ProfileID 
Inner Join RelationType On ProfileRelations.RelationTypeID = RelationType.RelationTypeID 
INNER JOIN Profile As RootProfile On RootProfile.ProfileID = ProfileRelations.ProfileID
LEFT OUTER JOIN MemberType mt (NOLOCK) ON Profile.CustStatus = mt.MemberType
Where RelationType.PrimaryRelation = 1 And Profile.OrgInd = 1
AND RootProfile.ProfileId IN ( ")
' Closes the RelatedProfiles filter with the caller's ID list.
Query.Add(ProfileIds)
Query.Add(")
),
MainContactProfiles As (
Select Profile_MC.ASF AS MC_ASF, Profile_MC.Email AS MC_Email, Profile_MC.ReportName AS MC_ReportName, Profile_MC.ProfileID AS MC_ProfileID, Profile_MC.Member AS MC_Member, Profile_MC.OrgInd AS MC_OrgInd, RootProfile.ProfileId As RootId, ROW_NUMBER() OVER(Partition by RootProfile.ProfileID order by RelationID) As RowRank,

CASE
    WHEN ISNULL(mt.MemberIconBlue, 0) <> 0 THEN 'Blue'
    WHEN ISNULL(mt.MemberIconGreen, 0) <> 0 THEN 'Green'
    WHEN ISNULL(mt.MemberIconPurple, 0) <> 0 THEN 'Purple'
    WHEN ISNULL(mt.MemberIconYellow, 0) <> 0 THEN 'Yellow'
ELSE
	''
END AS MC_IconColor
From ProfileRelations 
Inner Join Profile Profile_MC on ProfileRelations.RelProfileID = Profile_MC.ProfileID
Inner Join Profile As RootProfile ON ProfileRelations.ProfileID = RootProfile.ProfileID 
LEFT OUTER JOIN MemberType mt (NOLOCK) ON Profile_MC.CustStatus = mt.MemberType
WHERE ProfileRelations.MainContact = 1
AND RootProfile.ProfileId IN ( ")
Query.Add(ProfileIds)
' MainContactProfiles picks each root's first MainContact relation by RelationID, in the same way.
' The final select uses left joins, so profiles without a main contact or a primary organization
' still appear, and ISNULL supplies '' or 0 defaults.
Query.Add(")
)

SELECT ProfileId As Profile_ProfileId, 
ASF As Profile_ASF, 
OrgInd As Profile_OrgInd, 
Email As Profile_Email, 
WorkPhone As Profile_WorkPhone, 
Website As Profile_Website, 
Member As Profile_Member, 
ReportName As Profile_ReportName, 
MC_Email = ISNULL(MC_Email,''),
MC_ReportName = ISNULL(MC_ReportName,''), 
MC_ProfileID = ISNULL(MC_ProfileID,''), 
MC_Member = ISNULL(MC_Member, 0),
MC_OrgInd = ISNULL(MC_OrgInd, 0),
MC_IconColor = ISNULL(MC_IconColor, ''),
PrimaryRelatedOrganizationReportName = ISNULL(PrimaryRelatedOrganizationReportName,''),--PrimaryRelatedOrganizationProfileID2 = ISNULL((Select Top 1 p2.ProfileID From ProfileRelations Inner Join Profile AS p2 On ProfileRelations.RelProfileID = p2.ProfileID Inner Join RelationType On ProfileRelations.RelationTypeID = RelationType.RelationTypeID Where RelationType.PrimaryRelation = 1 And p2.OrgInd = 1 And Profile.ProfileID = ProfileRelations.ProfileID), ''), 
PrimaryRelatedOrganizationProfileID = ISNULL(PrimaryRelatedOrganizationProfileID,0),
PrimaryRelatedOrganizationMember = ISNULL(PrimaryRelatedOrganizationMember, 0),
PrimaryRelatedOrganization_IconColor = ISNULL(PrimaryRelatedOrganization_IconColor, ''),
Address1 as Profile_Address1,
Address2 as Profile_Address2,
City as Profile_City,
State as Profile_State,
Zip as Profile_Zip,
Ext as Profile_Ext,
CASE
    WHEN ISNULL(mt.MemberIconBlue, 0) <> 0 THEN 'Blue'
    WHEN ISNULL(mt.MemberIconGreen, 0) <> 0 THEN 'Green'
    WHEN ISNULL(mt.MemberIconPurple, 0) <> 0 THEN 'Purple'
    WHEN ISNULL(mt.MemberIconYellow, 0) <> 0 THEN 'Yellow'
ELSE
	''
END AS IconColor
FROM Profile
	LEFT OUTER JOIN RelatedProfiles On Profile.ProfileId = RelatedProfiles.RootId And RelatedProfiles.RowRank = 1
	LEFT OUTER JOIN MainContactProfiles On Profile.ProfileId = MainContactProfiles.RootId And MainContactProfiles.RowRank = 1
	LEFT OUTER JOIN MemberType mt (NOLOCK) ON Profile.CustStatus = mt.MemberType
WHERE Profile.ProfileId IN ( ")
' The outer result is limited to the same ID list used by both CTEs.
Query.Add(ProfileIds)
Query.Add(")
Order by Case When ASF Like '")
' Ordering uses the same Char(9) prefix so that ASF values starting with the keyword come first.
' The keyword's apostrophes are doubled because it sits inside a quoted literal.
Query.Add(Keyword.Replace("'", "''"))
Query.Add("%' Then Char(9) + ASF Else '' + ASF End ")
Return Query.Value

End Function


''' <summary>
''' When the stored custom list is blank, the getter fills it with the moderate list and keeps that
''' value, so later reads return the stored text.
''' </summary>
Public Property CustomProfileListMappingFieldList() As String
Get
If mstr_CustomProfileListMappingFieldList.Trim = "" Then
	mstr_CustomProfileListMappingFieldList = GetModerateProfileListMappingFieldList()
End If
Return mstr_CustomProfileListMappingFieldList
End Get
Set(ByVal Value As String)
mstr_CustomProfileListMappingFieldList = Value
End Set
End Property


''' <summary>
''' Both the starting value and Case Else fall back to the moderate list, so an unrecognised scope
''' still returns a usable column list.
''' </summary>
Public Function GetProfileListMappingFieldList() As String

Dim TempResult As String = GetModerateProfileListMappingFieldList()

Select Case mobj_ProfileListMappingFieldListScope
Case ProfileListObjectMappingFieldListScope.Full
	TempResult = GetFullProfileListMappingFieldList()
Case ProfileListObjectMappingFieldListScope.Moderate
	TempResult = GetModerateProfileListMappingFieldList()
Case ProfileListObjectMappingFieldListScope.Minimal
	TempResult = GetMinimalProfileListMappingFieldList()
Case ProfileListObjectMappingFieldListScope.Custom
	TempResult = Me.CustomProfileListMappingFieldList
Case Else
	TempResult = GetModerateProfileListMappingFieldList()
End Select

Return TempResult

End Function

End Class
