' Shared read-only queries on WC_ProfileManager that answer questions about profiles: counts of
' pending change rows, single flags or fields for one profile, lists of profile IDs found by
' credentials, email, domain or relation, and per-profile employee and listing summaries. Each
' method that reaches the database builds its own WC_Data, from an empty string or from the
' caller's connection string, and runs one SQL statement. Single values come from
' ExecuteScalarCommand; lists come from OpenDataReader, a DataReader loop and CloseDataReader.
' Inputs reach SQL either as @ parameters registered on wdata before the statement runs, or as
' integers and GetStringSQLValue output joined into the text. The methods share no state; only
' GetRelatedProfileIDsForProfileID calls another method here.
Imports System.Web
Imports WelviNo

Partial Public Class WC_ProfileManager
  Inherits WC_DataManagerBase

  ''' <summary>
  ''' Counts ProfileHT rows whose ResultCode is an empty string. The scalar is read as a string and
  ''' then converted implicitly to Int32, so a non-numeric result would raise a conversion error
  ''' rather than return 0.
  ''' </summary>
  Public Shared Function GetProfilePendingChangeRequestsCount() As Int32
    Dim returnValue As Int32 = 0

    Dim wdata As New WC_Data("")
    Try
      Dim sSQL As String = "Select Count(*) From ProfileHT Where ResultCode = '' "

      returnValue = wdata.ExecuteScalarCommand(sSQL, WC_Data.ExpectedType.StringType, Nothing, Nothing).ToString

    Catch ex As Exception
      Throw ex
    Finally
      wdata.Dispose()
    End Try

    Return returnValue
  End Function

  ''' <summary>
  ''' Same pattern as the method above, but counts ProfileUpdateHT rows whose ApprovalState is 0.
  ''' </summary>
  Public Shared Function GetNewProfilePendingChangeRequestsCount() As Int32
    Dim returnValue As Int32 = 0

    Dim wdata As New WC_Data("")
    Try
      Dim sSQL As String = "Select Count(*) From ProfileUpdateHT Where ApprovalState = 0 "

      returnValue = wdata.ExecuteScalarCommand(sSQL, WC_Data.ExpectedType.StringType, Nothing, Nothing).ToString

    Catch ex As Exception
      Throw ex
    Finally
      wdata.Dispose()
    End Try

    Return returnValue
  End Function

  ''' <summary>
  ''' Returns the Member column of the given profile as read through WC_Data's BooleanType path. The
  ''' integer ID is joined into the SQL text, so no parameter is registered.
  ''' </summary>
  Public Shared Function IsProfileAMember(ByVal ProfileID As Int32) As Boolean
    Dim value As Boolean

    Dim wdata As New WC_Data("")
    Try
      Dim sSQL As String = "Select Member From Profile Where ProfileID = " & ProfileID.ToString

      value = wdata.ExecuteScalarCommand(sSQL, WC_Data.ExpectedType.BooleanType, Nothing, Nothing)

    Catch ex As Exception
      Throw ex
    Finally
      wdata.Dispose()
    End Try

    Return value
  End Function

  ''' <summary>
  ''' Mirrors IsProfileAMember, but reads the OrgInd column.
  ''' </summary>
  Public Shared Function IsProfileAnOrg(ByVal ProfileID As Int32) As Boolean
    Dim value As Boolean

    Dim wdata As New WC_Data("")
    Try
      Dim sSQL As String = "Select OrgInd From Profile Where ProfileID = " & ProfileID.ToString

      value = wdata.ExecuteScalarCommand(sSQL, WC_Data.ExpectedType.BooleanType, Nothing, Nothing)

    Catch ex As Exception
      Throw ex
    Finally
      wdata.Dispose()
    End Try

    Return value
  End Function

  ''' <summary>
  ''' Count(*) always returns one row, so the result is True exactly when at least one Profile row
  ''' has this ID. Example: a count of 1 gives True and a count of 0 leaves the default False.
  ''' </summary>
  Public Shared Function ProfileIDExists(ByVal ProfileID As Int32) As Boolean
    Dim returnValue As Boolean

    Dim wdata As New WC_Data("")
    Try
      Dim sSQL As String = "Select Count(*) From Profile Where ProfileID = " & ProfileID.ToString

      If CInt(wdata.ExecuteScalarCommand(sSQL, WC_Data.ExpectedType.NumberType, Nothing, Nothing)) > 0 Then
        returnValue = True
      End If

    Catch ex As Exception
      Throw ex
    Finally
      wdata.Dispose()
    End Try

    Return returnValue
  End Function
  ''' <summary>
  ''' Finds the profile this individual is linked to through a relation type flagged PrimaryRelation
  ''' = 1, and falls back to the individual's own ID.
  ''' </summary>
  Public Shared Function GetParentOrgProfileID(ByVal IndProfileID As Integer) As Integer
    Dim returnValue As Integer = 0

    Dim wdata As New WC_Data("")
    Try
      ' ISNULL maps a null RelProfileID to 0, and the 0 then triggers the fallback below.
      Dim sSQL As String = "SELECT ISNULL(RelProfileID, 0) FROM ProfileRelations INNER JOIN RelationType ON ProfileRelations.RelationTypeID = RelationType.RelationTypeID WHERE PrimaryRelation = 1 AND ProfileID = " & IndProfileID.ToString

      returnValue = wdata.ExecuteScalarCommand(sSQL, WC_Data.ExpectedType.NumberType, Nothing, Nothing)

      ' Example: for IndProfileID 42 with a primary relation to 900, the result is 900; if the
      ' query yields 0, the result is 42, so callers always get a usable profile ID.
      If returnValue = 0 Then returnValue = IndProfileID
    Catch ex As Exception
      Throw ex
    Finally
      wdata.Dispose()
    End Try

    Return returnValue
  End Function


  ''' <summary>
  ''' Returns the distinct member organisation profiles that are related to any profile whose Email
  ''' equals username, optionally also requiring a matching Password. An empty username skips the
  ''' query and returns an empty list.
  ''' </summary>
  Public Shared Function GetRelatedParentOrgProfileIDsForProfilesMatchingCreds(ByVal username As String, ByVal password As String, Optional ByVal RelationTypeID As Integer = 0, Optional ByVal ConnectionString As String = "") As List(Of Integer)
    Dim returnList As New List(Of Integer)
    Dim wdata As WC_Data

    If ConnectionString = "" Then
      wdata = New WC_Data("")
    Else
      wdata = New WC_Data(ConnectionString)
    End If
    Try
      If username <> "" Then

        Dim sSQL As String = ""


        Dim sPasswordText As String = ""
        ' An empty password drops the password predicate entirely, so matching is then by email
        ' alone.
        If password <> "" Then
          sPasswordText = " And UserProfile.Password = " & WC_Data.GetStringSQLValue(password)
        End If

        Dim sProfileRelationFilter As String = ""
        ' Only a positive RelationTypeID narrows the relation; 0 or less searches all relation
        ' types. Example: 3 yields "WHERE(RelationTypeID = 3 And  ProfileRelations.ProfileID =
        ' ...", and the trailing "And " is needed because the fixed join conditions follow.
        If RelationTypeID > 0 Then sProfileRelationFilter = "RelationTypeID = " & RelationTypeID.ToString & " And "

        ' Comma-joined Profile aliases: UserProfile is the side matched on the credentials and
        ' OrgProfile is the related side, which must have Member = 1. DISTINCT collapses several
        ' relation rows to the same organisation into one ID.
        sSQL = "SELECT DISTINCT OrgProfile.ProfileID FROM ProfileRelations, Profile UserProfile, Profile OrgProfile WHERE(" &
        sProfileRelationFilter &
        " ProfileRelations.ProfileID = UserProfile.ProfileID And ProfileRelations.RelProfileID = OrgProfile.ProfileID And OrgProfile.Member = 1 And UserProfile.Email = " & WC_Data.GetStringSQLValue(username) &
        sPasswordText & ")"

        wdata.OpenDataReader(sSQL, CommandType.Text, Nothing)
        ' Null IDs are skipped rather than added, so the list holds only real integers.
        Do While wdata.DataReader.Read
          If wdata.DataReader.IsDBNull(0) = False Then
            returnList.Add(wdata.DataReader.GetInt32(0))
          End If
        Loop

        wdata.CloseDataReader()
      End If

    Catch ex As Exception
      Throw ex
    End Try
    Return returnList
  End Function


  ''' <summary>
  ''' Collects member profile IDs tied to an email address, drawn from three sources that UNION
  ''' combines without duplicates. An empty address returns an empty list without querying.
  ''' </summary>
  Public Shared Function GetRelatedMemberProfileIDsForEmail(ByVal emailAddress As String, Optional ByVal ConnectionString As String = "") As List(Of Integer)
    Dim returnList As New List(Of Integer)
    Dim wdata As WC_Data

    If ConnectionString = "" Then
      wdata = New WC_Data("")
    Else
      wdata = New WC_Data(ConnectionString)
    End If
    Try
      If emailAddress <> "" Then

        Dim sSQL As String = ""

        ' The three branches are: member profiles whose own Email matches; member profiles whose
        ' ProfileEmailAddress rows match; and member profiles that some matching profile (by Email
        ' or ProfileEmailAddress) points to through ProfileRelations.RelProfileID. The vbTab
        ' pieces are only whitespace inside the SQL text.
        sSQL = "SELECT memberProfile.ProfileId FROM Profile (NOLOCK) memberProfile WHERE Email = @Email AND Member = 1 UNION SELECT ProfileId FROM Profile (NOLOCK) memberProfile WHERE Member = 1 AND ProfileId in (SELECT ProfileId FROM ProfileEmailAddress (NOLOCK) orgProfileEmailAddress WHERE Emailaddress = @Email) UNION SELECT DISTINCT memberProfile.ProfileId FROM profile (NOLOCK) memberProfile JOIN ProfileRelations on ProfileRelations.relProfileId = memberProfile.ProfileId  WHERE " & vbTab & "Member = 1 " & vbTab & "AND " & vbTab & "ProfileRelations.ProfileId IN ( " & vbTab & "SELECT ProfileId FROM profile (NOLOCK) WHERE Email = @Email " & vbTab & "UNION " & vbTab & "SELECT ProfileId FROM ProfileEmailAddress (NOLOCK) WHERE EmailAddress = @Email)"

        ' The @Email parameter must be registered and given a value before OpenDataReader runs the
        ' text that uses it four times.
        wdata.AddParameterToSQLCommand("@Email", SqlDbType.NVarChar)
        wdata.SetSQLCommandParameterValue("@Email", emailAddress)

        wdata.OpenDataReader(sSQL, CommandType.Text, Nothing)
        Do While wdata.DataReader.Read
          If wdata.DataReader.IsDBNull(0) = False Then
            returnList.Add(wdata.DataReader.GetInt32(0))
          End If
        Loop

        wdata.CloseDataReader()
      End If

    Catch ex As Exception
      Throw ex
    End Try
    Return returnList
  End Function


  ''' <summary>
  ''' Identical to GetRelatedMemberProfileIDsForEmail, except that the relation branch only follows
  ''' relations whose RelationType has PrimaryRelation = 1.
  ''' </summary>
  Public Shared Function GetPrimarilyRelatedMemberProfileIDsForEmail(ByVal emailAddress As String, Optional ByVal ConnectionString As String = "") As List(Of Integer)
    Dim returnList As New List(Of Integer)
    Dim wdata As WC_Data

    If ConnectionString = "" Then
      wdata = New WC_Data("")
    Else
      wdata = New WC_Data(ConnectionString)
    End If
    Try
      If emailAddress <> "" Then

        Dim sSQL As String = ""

        ' Only the third UNION branch differs from the previous method: the extra join on
        ' RelationType drops non-primary relations, while the two direct email branches stay
        ' unchanged.
        sSQL = "SELECT memberProfile.ProfileId FROM Profile (NOLOCK) memberProfile WHERE Email = @Email AND Member = 1 UNION SELECT ProfileId FROM Profile (NOLOCK) memberProfile WHERE Member = 1 AND ProfileId in (SELECT ProfileId FROM ProfileEmailAddress (NOLOCK) orgProfileEmailAddress WHERE Emailaddress = @Email) UNION SELECT DISTINCT memberProfile.ProfileId FROM profile (NOLOCK) memberProfile JOIN ProfileRelations on ProfileRelations.relProfileId = memberProfile.ProfileId  JOIN RelationType on ProfileRelations.RelationTypeId = RelationType.RelationTypeId AND RelationType.PrimaryRelation = 1  WHERE " & vbTab & "Member = 1 " & vbTab & "AND " & vbTab & "ProfileRelations.ProfileId IN ( " & vbTab & "SELECT ProfileId FROM profile (NOLOCK) WHERE Email = @Email " & vbTab & "UNION " & vbTab & "SELECT ProfileId FROM ProfileEmailAddress (NOLOCK) WHERE EmailAddress = @Email)"

        wdata.AddParameterToSQLCommand("@Email", SqlDbType.NVarChar)
        wdata.SetSQLCommandParameterValue("@Email", emailAddress)

        wdata.OpenDataReader(sSQL, CommandType.Text, Nothing)
        Do While wdata.DataReader.Read
          If wdata.DataReader.IsDBNull(0) = False Then
            returnList.Add(wdata.DataReader.GetInt32(0))
          End If
        Loop

        wdata.CloseDataReader()
      End If

    Catch ex As Exception
      Throw ex
    End Try
    Return returnList
  End Function


  ''' <summary>
  ''' Finds member organisation profiles whose Email ends in "@" followed by the given domain. A
  ''' null or whitespace domain returns an empty list before any WC_Data is created.
  ''' </summary>
  Public Shared Function GetMemberOrgProfileIDsForByEmailDomain(ByVal Domain As String, Optional ByVal ConnectionString As String = "") As List(Of Integer)
    Dim returnList As New List(Of Integer)

    If String.IsNullOrWhiteSpace(Domain) Then
      Return returnList
    End If

    Dim wdata As WC_Data

    If ConnectionString = "" Then
      wdata = New WC_Data("")
    Else
      wdata = New WC_Data(ConnectionString)
    End If
    Try
      Dim sSQL As String = "SELECT ProfileID FROM Profile WHERE OrgInd = 1 AND Member = 1 And Email LIKE '%@' + @Domain"

      wdata.AddParameterToSQLCommand("@Domain", SqlDbType.NVarChar)
      wdata.SetSQLCommandParameterValue("@Domain", Domain.Replace("[", "[[]").Replace("%", "[%]").Replace("_", "[_]"))

      wdata.OpenDataReader(sSQL, CommandType.Text, Nothing)
      Do While wdata.DataReader.Read
        If wdata.DataReader.IsDBNull(0) = False Then
          returnList.Add(wdata.DataReader.GetInt32(0))
        End If
      Loop

      wdata.CloseDataReader()

    Catch ex As Exception
      Throw ex
    End Try

    Return returnList
  End Function


  Public Shared Function GetMemberOrgProfileIDsForByWebsiteDomain(ByVal Domain As String, Optional ByVal ConnectionString As String = "") As List(Of Integer)
    Dim returnList As New List(Of Integer)

    If String.IsNullOrWhiteSpace(Domain) Then
      Return returnList
    End If

    Dim wdata As WC_Data

    If ConnectionString = "" Then
      wdata = New WC_Data("")
    Else
      wdata = New WC_Data(ConnectionString)
    End If
    Try
      Dim sSQL As String = "SELECT ProfileID FROM Profile WHERE OrgInd = 1 AND Member = 1 And Website IN (  @Domain, 'www.' + @Domain, 'www.' + @Domain + '/', 'http://' + @Domain, 'http://' + @Domain + '/', 'http://www.' + @Domain, 'http://www.' + @Domain + '/', 'https://' + @Domain, 'https://' + @Domain + '/', 'https://www.' + @Domain, 'https://www.' + @Domain + '/')"

      wdata.AddParameterToSQLCommand("@Domain", SqlDbType.NVarChar)
      wdata.SetSQLCommandParameterValue("@Domain", Domain)

      wdata.OpenDataReader(sSQL, CommandType.Text, Nothing)
      Do While wdata.DataReader.Read
        If wdata.DataReader.IsDBNull(0) = False Then
          returnList.Add(wdata.DataReader.GetInt32(0))
        End If
      Loop

      wdata.CloseDataReader()

    Catch ex As Exception
      Throw ex
    End Try

    Return returnList
  End Function


  ''' <summary>
  ''' Lists all profiles with inactive = 0, highest ProfileID first. ValidateSQLExpression is
  ''' switched off on this WC_Data before the reader is opened; the next three methods repeat the
  ''' pattern with an extra filter.
  ''' </summary>
  Public Shared Function GetActiveProfileIDs() As List(Of Integer)
    Dim returnList As New List(Of Integer)

    Dim wdata As New WC_Data("")
    Try
      Dim sSQL As String = "" &
        "Select ProfileID from profile where inactive=0 " &
        "order by ProfileID Desc"

      wdata.ValidateSQLExpression = False
      wdata.OpenDataReader(sSQL, CommandType.Text, Nothing)
      Do While wdata.DataReader.Read
        returnList.Add(CInt(wdata.DataReader("ProfileID")))
      Loop
      wdata.CloseDataReader()

    Catch ex As Exception
      Throw ex
    Finally
      wdata.Dispose()
    End Try

    Return returnList
  End Function

  ''' <summary>
  ''' Adds member = 1 to the active filter.
  ''' </summary>
  Public Shared Function GetMemberProfileIDs() As List(Of Integer)
    Dim returnList As New List(Of Integer)

    Dim wdata As New WC_Data("")
    Try
      Dim sSQL As String = "" &
        "Select ProfileID from profile where member=1 and inactive=0 " &
        "order by ProfileID Desc"

      wdata.ValidateSQLExpression = False
      wdata.OpenDataReader(sSQL, CommandType.Text, Nothing)
      Do While wdata.DataReader.Read
        returnList.Add(CInt(wdata.DataReader("ProfileID")))
      Loop
      wdata.CloseDataReader()

    Catch ex As Exception
      Throw ex
    Finally
      wdata.Dispose()
    End Try

    Return returnList
  End Function

  ''' <summary>
  ''' Adds orgind = 1 to the active filter.
  ''' </summary>
  Public Shared Function GetOrganizationProfileIDs() As List(Of Integer)
    Dim returnList As New List(Of Integer)

    Dim wdata As New WC_Data("")
    Try
      Dim sSQL As String = "" &
        "Select ProfileID from profile where orgind=1 and inactive=0 " &
        "order by ProfileID Desc"

      wdata.ValidateSQLExpression = False
      wdata.OpenDataReader(sSQL, CommandType.Text, Nothing)
      Do While wdata.DataReader.Read
        returnList.Add(CInt(wdata.DataReader("ProfileID")))
      Loop
      wdata.CloseDataReader()

    Catch ex As Exception
      Throw ex
    Finally
      wdata.Dispose()
    End Try

    Return returnList
  End Function

  ''' <summary>
  ''' Adds orgind = 0 to the active filter, which makes this the complement of
  ''' GetOrganizationProfileIDs among active profiles.
  ''' </summary>
  Public Shared Function GetIndividualProfileIDs() As List(Of Integer)
    Dim returnList As New List(Of Integer)

    Dim wdata As New WC_Data("")
    Try
      Dim sSQL As String = "" &
        "Select ProfileID from profile where orgind=0 and inactive=0 " &
        "order by ProfileID Desc"

      wdata.ValidateSQLExpression = False
      wdata.OpenDataReader(sSQL, CommandType.Text, Nothing)
      Do While wdata.DataReader.Read
        returnList.Add(CInt(wdata.DataReader("ProfileID")))
      Loop
      wdata.CloseDataReader()

    Catch ex As Exception
      Throw ex
    Finally
      wdata.Dispose()
    End Try

    Return returnList
  End Function

  ''' <summary>
  ''' Lists the profiles related to ProfileID, sorted by last name and then first name. Name holds
  ''' "Last, First", Value1 the related ID passed through WC_QueryStringHelper.EncryptID, Value2 the
  ''' relation Title, and Value3 InvRelationType.
  ''' </summary>
  Public Shared Function GetProfileEmployeesNameValueValueValue(ByVal ProfileID As Integer) As List(Of WC_NameValueValueValue)
    Dim returnList As New List(Of WC_NameValueValueValue)
    Dim wdata As New WC_Data("")
    Try
      ' The XML literal holds the multi-line SQL. The inner query keeps the ProfileRelations rows
      ' whose profileid is the given profile, and joining on relProfileID pulls the names of the
      ' profiles on the other side of each relation.
      Dim sSQL As XElement = <xml>
SELECT profile.FirstName,profile.LastName,tmp.RelProfileID As ProfileID,tmp.MainContact,tmp.Title AS Title,tmp.InvRelationType AS RelationType 

from profile 
join (
  Select * from ProfileRelations where RelationID in (
    select profilerelations.RelationID from profilerelations where profilerelations.profileid=@Profile_ID
  ) 
  and profilerelations.profileid=@Profile_ID
)tmp on tmp.relProfileID = profile.ProfileID 

order by LastName, firstname
                                   </xml>


      ' Assigning the XElement to a String takes its text value, so the tags are not included in
      ' the SQL.
      Dim SQL As String = sSQL
      ' The variable is declared in front of the query text. Example: ProfileID 17 gives "Declare
      ' @Profile_ID int;Set @Profile_ID = 17;" followed by the query. Because ProfileID is an
      ' Integer, only digits are joined in.
      SQL = "Declare @Profile_ID int;Set @Profile_ID = " & ProfileID & ";" & SQL.ToString
      wdata.OpenDataReader(SQL, CommandType.Text, Nothing)
      Do While wdata.DataReader.Read
        Dim nameValueValueValue As New WC_NameValueValueValue
        nameValueValueValue.Name = wdata.DataReader("LastName").ToString & ", " & wdata.DataReader("FirstName").ToString
        nameValueValueValue.Value1 = WC_QueryStringHelper.EncryptID(CInt(wdata.DataReader("ProfileID").ToString))
        nameValueValueValue.Value2 = wdata.DataReader("Title").ToString
        nameValueValueValue.Value3 = wdata.DataReader("RelationType").ToString
        returnList.Add(nameValueValueValue)
      Loop
      wdata.CloseDataReader()

    Catch ex As Exception
      Throw ex
    Finally
      wdata.Dispose()
    End Try
    Return returnList
  End Function

  ''' <summary>
  ''' Summarises the profile's listings that are active, flagged as web listings, and either never
  ''' expire or expire after the current server time. Name is the category, Value1 the encrypted
  ''' ListingID, Value2 the subcategory and Value3 the PrimaryListing value as text.
  ''' </summary>
  Public Shared Function GetProfileListingsNameValueValueValue(ByVal ProfileID As Integer) As List(Of WC_NameValueValueValue)
    Dim returnList As New List(Of WC_NameValueValueValue)
    Dim wdata As New WC_Data("")
    Try
      ' When no ListingSubCategory row matches, the correlated subquery yields NULL, and ToString
      ' on that DBNull produces an empty string in Value2.
      Dim sSQL As XElement = <xml>
Select Listing.ListingID, 
ISNULL(ListingCategory.Category,0) As Category, 
(Select ISNULL(ListingSubCategory.SubCategory,'') from ListingSubCategory where ListingSubCategory.SubCategoryID = ISNULL(Listing.SubCategoryID,0)) As SubCategory,
Listing.PrimaryListing from Listing 
join ListingCategory on Listing.CategoryID = ListingCategory.CategoryID
where Listing.ProfileID = @Profile_ID and Listing.Active=1 and Listing.WebListing=1 and (listing.expires=0 or (listing.expires=1 and listing.dateexpires > getdate()))
                                   </xml>
      Dim SQL As String = sSQL
      ' Uses the same Declare/Set prefix as the employees query so @Profile_ID resolves inside the
      ' XML-literal SQL.
      SQL = "Declare @Profile_ID int;Set @Profile_ID = " & ProfileID & ";" & SQL.ToString
      wdata.OpenDataReader(SQL, CommandType.Text, Nothing)
      Do While wdata.DataReader.Read
        Dim listingNameValueValueValue As New WC_NameValueValueValue
        listingNameValueValueValue.Name = wdata.DataReader("Category").ToString
        listingNameValueValueValue.Value1 = WC_QueryStringHelper.EncryptID(CInt(wdata.DataReader("ListingID").ToString))
        listingNameValueValueValue.Value2 = wdata.DataReader("SubCategory").ToString
        listingNameValueValueValue.Value3 = wdata.DataReader("PrimaryListing").ToString
        returnList.Add(listingNameValueValueValue)
      Loop
      wdata.CloseDataReader()

    Catch ex As Exception
      Throw ex
    Finally
      wdata.Dispose()
    End Try
    Return returnList
  End Function

  ''' <summary>
  ''' Reuses the employee query instead of running its own SQL. Each Value1 is converted back to an
  ''' integer with WC_QueryStringHelper.DecryptID, so the IDs come out in that query's
  ''' last-name/first-name order.
  ''' </summary>
  Public Shared Function GetRelatedProfileIDsForProfileID(ByVal ProfileID As Integer) As List(Of Integer)
    Dim relatedProfileIDs As New List(Of Integer)
    Dim relatedProfiles As New List(Of WC_NameValueValueValue)
    relatedProfiles = GetProfileEmployeesNameValueValueValue(ProfileID)
    For Each RelatedProfile As WC_NameValueValueValue In relatedProfiles
      relatedProfileIDs.Add(WC_QueryStringHelper.DecryptID(CStr(RelatedProfile.Value1)))
    Next
    Return relatedProfileIDs
  End Function

  ''' <summary>
  ''' Returns the highest active ProfileID whose OrgName, FirstName and LastName all equal an empty
  ''' string, or 0 when none exists. Rows where these columns are NULL do not satisfy = '' and are
  ''' not counted.
  ''' </summary>
  Public Shared Function GetLatestProfileIDWhereNameIsBlank(ByVal ProfileID As Integer) As Integer
    Dim returnValue As Integer = 0

    Dim wdata As New WC_Data("")
    Try
      Dim sSQL As String = "" &
        "Select Top 1 ProfileID from profile where inactive=0 and OrgName='' and FirstName='' and LastName='' " &
        "order by ProfileID Desc"

      wdata.ValidateSQLExpression = False
      wdata.OpenDataReader(sSQL, CommandType.Text, Nothing)
      ' Top 1 means the loop body runs at most once.
      Do While wdata.DataReader.Read
        returnValue = CInt(wdata.DataReader("ProfileID"))
      Loop
      wdata.CloseDataReader()

    Catch ex As Exception
      Throw ex
    Finally
      wdata.Dispose()
    End Try

    Return returnValue
  End Function

  ''' <summary>
  ''' Same as the method above, but the candidate must have at least one profilerelations row whose
  ''' profileid is the candidate and whose relprofileid is the given ProfileID.
  ''' </summary>
  Public Shared Function GetLatestRelatedProfileIDWhereNameIsBlank(ByVal ProfileID As Integer) As Integer
    Dim returnValue As Integer = 0

    Dim wdata As New WC_Data("")
    Try
      Dim sSQL As String = "" &
        "Select Top 1 ProfileID from profile where (Select Count(relationid) from profilerelations where profileid=Profile.ProfileID and relprofileid=" & ProfileID & ") > 0 and inactive=0 and OrgName='' and FirstName='' and LastName='' " &
        "order by ProfileID Desc"

      wdata.ValidateSQLExpression = False
      wdata.OpenDataReader(sSQL, CommandType.Text, Nothing)
      Do While wdata.DataReader.Read
        returnValue = CInt(wdata.DataReader("ProfileID"))
      Loop
      wdata.CloseDataReader()

    Catch ex As Exception
      Throw ex
    Finally
      wdata.Dispose()
    End Try

    Return returnValue
  End Function

  ''' <summary>
  ''' Looks up a profile by email prefix and returns its ID through EncryptID, or "" when nothing
  ''' qualifies.
  ''' </summary>
  Public Shared Function GetEncryptedProfileIDFromEmail(ByVal email As String) As String
    Dim returnValue As Integer = 0

    ' The lookup runs only for trimmed text longer than five characters that contains both "@" and
    ' ".". Shorter or malformed input goes straight to the "" result.
    If email.Trim.Length > 5 And email.Contains("@") And email.Contains(".") Then
      Dim wdata As New WC_Data("")
      Try
        Dim sSQL As String = "Select Top 1 ProfileID from profile where email like @Email + '%' order by Inactive Asc, Member Desc, OrgInd Desc, ProfileID Desc"

        wdata.AddParameterToSQLCommand("@Email", SqlDbType.NVarChar)
        wdata.SetSQLCommandParameterValue("@Email", email.Trim)

        wdata.ValidateSQLExpression = False
        wdata.OpenDataReader(sSQL, CommandType.Text, Nothing)
        Do While wdata.DataReader.Read
          returnValue = CInt(wdata.DataReader("ProfileID"))
        Loop
        wdata.CloseDataReader()

      Catch ex As Exception
        Throw ex
      Finally
        wdata.Dispose()
      End Try
    End If

    If returnValue > 0 Then
      Return WC_QueryStringHelper.EncryptID(returnValue)
    Else
      Return ""
    End If
  End Function

  ''' <summary>
  ''' ProfileID arrives as a String. The &gt; 0 test compares it numerically, so only text that
  ''' reads as a positive number reaches the query, and it is bound as an NVarChar parameter.
  ''' </summary>
  Public Shared Function GetEmailForProfileID(ByVal ProfileID As String) As String
    Dim returnValue As String = ""

    If ProfileID > 0 Then
      Dim wdata As New WC_Data("")
      Try
        Dim sSQL As String = "Select Top 1 Email from profile where profileid= @ProfileID"

        wdata.AddParameterToSQLCommand("@ProfileID", SqlDbType.NVarChar)
        wdata.SetSQLCommandParameterValue("@ProfileID", ProfileID)

        wdata.ValidateSQLExpression = False
        wdata.OpenDataReader(sSQL, CommandType.Text, Nothing)
        Do While wdata.DataReader.Read
          returnValue = wdata.DataReader("Email")
        Loop
        wdata.CloseDataReader()

      Catch ex As Exception
        Throw ex
      Finally
        wdata.Dispose()
      End Try
    End If

    Return returnValue
  End Function

  ''' <summary>
  ''' True only for a positive ID that belongs to a row with inactive = 0. An ID of 0 or below
  ''' returns False without querying.
  ''' </summary>
  Public Shared Function isProfileIDValid(ByVal ProfileID As Integer) As Boolean
    Dim returnValue As Boolean = False

    If ProfileID > 0 Then
      Dim wdata As New WC_Data("")
      Try
        Dim sSQL As String = "Select Count(ProfileID) As ProfileIDCount from profile where inactive=0 and profileid= " & ProfileID.ToString

        wdata.ValidateSQLExpression = False
        wdata.OpenDataReader(sSQL, CommandType.Text, Nothing)
        Do While wdata.DataReader.Read
          ' The count query always returns one row, so this assignment runs exactly once.
          returnValue = CInt(wdata.DataReader("ProfileIDCount")) <> 0
        Loop
        wdata.CloseDataReader()

      Catch ex As Exception
        Throw ex
      Finally
        wdata.Dispose()
      End Try
    End If

    Return returnValue
  End Function

  ''' <summary>
  ''' Returns WorkPhone or HomePhone depending on whether PhoneDefault is 'Work' or 'Home'. Any
  ''' other PhoneDefault makes the CASE yield NULL.
  ''' </summary>
  Public Shared Function GetProfilePrimaryPhone(ByVal ProfileID As Int32) As String
    Dim wdata As New WC_Data("")
    Dim sSQL As String = "SELECT CASE Profile.PhoneDefault WHEN 'Work' Then Profile.WorkPhone WHEN 'Home' Then Profile.HomePhone END FROM Profile WHERE ProfileId = " & ProfileID.ToString
    Dim returnValue As String = ""

    Try
      ' Strips spaces, parentheses, dots and dashes from the chosen number. Example: "(555)
      ' 010-0199" becomes "5550100199".
      returnValue = wdata.ExecuteScalarCommand(sSQL, WC_Data.ExpectedType.StringType, Nothing, Nothing).Trim.Replace(" ", "").Replace("(", "").Replace(")", "").Replace(".", "").Replace("-", "")

    Catch ex As Exception
      Throw ex
    Finally
      wdata.Dispose()
    End Try

    Return returnValue
  End Function

  ''' <summary>
  ''' IsNull turns a null CustStatus into an empty string, so a profile with no status yields "".
  ''' </summary>
  Public Shared Function GetProfileStatus(ByVal ProfileID As Int32) As String
    Dim wdata As New WC_Data("")
    Dim sSQL As String = "select Top 1 IsNull(CustStatus, '') from Profile WHERE ProfileId = " & ProfileID.ToString
    Dim returnValue As String = ""

    Try
      returnValue = wdata.ExecuteScalarCommand(sSQL, WC_Data.ExpectedType.StringType, Nothing, Nothing)

    Catch ex As Exception
      Throw ex
    Finally
      wdata.Dispose()
    End Try

    Return returnValue
  End Function

End Class
