' Turns directory SQL results into WC_Listing_Optimized objects and decorates them with
' per-profile extras. GetListOfListingsOnly reads rows through WC_Data and maps each one with
' MapDataReaderToObject_ListingOptimized, which also builds URL paths through GetDirectoryPath.
' GetListOfListingsWithExtras collects the resulting profile IDs and runs one batched query per
' kind of extra. It then attaches the extra rows to listings by matching ProfileID, before
' geolocation and vertical-type post-processing. Most ForProfileIDs helpers share one pattern: put
' a comma-separated ID list in place of the [[profileids]] token, read, map, snapshot original
' values, then close the reader.
Imports System.Data.SqlClient
Imports System.Text
Imports System.Web
Imports WelviNo

''' <summary>
''' Apart from GeocodingKey, every member is Shared, so the query, mapping and link helpers are
''' called on the class itself. Each query helper creates its own WC_Data client rather than sharing
''' one.
''' </summary>
Public Class WC_Listing_OptimizedManager

    ''' <summary>
    ''' Backing value for GeocodingKey, starting as an empty string.
    ''' </summary>
    Private mstr_GeocodingKey As String = ""
    ''' <summary>
    ''' Stores whatever value it is given, without checks; it is per-instance, unlike the Shared
    ''' helpers below.
    ''' </summary>
    Public Property GeocodingKey() As String
        Get
            Return mstr_GeocodingKey
        End Get
        Set(ByVal value As String)
            mstr_GeocodingKey = value
        End Set
    End Property

    ''' <summary>
    ''' Shortcut that builds a directory search limited to the given profile IDs, lets
    ''' WC_ListingManager compose the SQL for it, and runs that SQL through GetListOfListingsOnly.
    ''' The list must not be Nothing, since its Count is read; an empty list yields an empty result
    ''' without running a query.
    ''' </summary>
    Public Shared Function GetListOfListingsOnlyFromProfileIDs(ByVal ProfileIDsList As List(Of Integer), PrimaryListingsOnly As Boolean, LimitTo1ListingPerProfile As Boolean) As List(Of WC_Listing_Optimized)
        Dim DirectorySearch As New WelviNo.WC_DirectorySearch
        DirectorySearch.ProfileIDsToSearch = ProfileIDsList
        ' The two flags pass straight through to the search object, so what they mean is decided
        ' by the SQL builder, not here.
        DirectorySearch.LimitSearchToPrimaryListings = PrimaryListingsOnly
        DirectorySearch.Limit1ResultPerProfile = LimitTo1ListingPerProfile
        ' Writes the generated query into DirectorySearch.SQL, which the next lines read; it runs
        ' before the count check, so SQL is built even when it will not be executed.
        WC_ListingManager.GetDirectoryResultsSQL(DirectorySearch)
        ' An empty ID list skips execution entirely and returns a fresh empty list, so callers get
        ' a list rather than Nothing.
        If ProfileIDsList.Count > 0 Then
            Return GetListOfListingsOnly(DirectorySearch.SQL)
        Else
            Return New List(Of WC_Listing_Optimized)
        End If
    End Function

    ''' <summary>
    ''' Runs an already-built directory results query and maps every returned row into a new
    ''' WC_Listing_Optimized, in reader order. Any failure, from the query or from mapping, is
    ''' rethrown as a plain Exception. Its message carries the full SQL text and the innermost error
    ''' message; the new exception is built from text only, with no inner exception attached.
    ''' </summary>
    Public Shared Function GetListOfListingsOnly(ByVal strDirectoryResultsSQL As String) As List(Of WC_Listing_Optimized)
        Dim lstOfOptimizedListings As New List(Of WC_Listing_Optimized)
        Try

            ' Read once per call so every row is mapped with the same association vertical type
            ' id.
            Dim assoc As WC_AssociationInfo = WC_AssociationInfoManager.GetAssociationInfoObject
            ' Same construction as the other query helpers in this class; this client owns the
            ' reader opened below.
            Dim sqlClient As New WC_Data("")
            Dim obj As WC_Listing_Optimized

            ' Allows 90 seconds for the directory query; the other helpers in this class leave the
            ' timeout unset.
            sqlClient.SetCommandTimeout(90)
            ' This is the one method here that turns the flag off before running its query; the
            ' SQL arrives fully built from the caller.
            sqlClient.ValidateSQLExpression = False

            ' Both sides are lower-cased, so the test ignores case. Any query that mentions
            ' referrals.ReferralCount has its timeout cut from 90 to 45 seconds.
            If strDirectoryResultsSQL.ToLower.Contains("referrals.ReferralCount".ToLower.Trim) Then
                sqlClient.SetCommandTimeout(45)
            End If

            ' Text command with no parameters; everything the query needs is already inside the
            ' string.
            sqlClient.OpenDataReader(strDirectoryResultsSQL, CommandType.Text, Nothing)
            While sqlClient.DataReader.Read()
                ' A fresh object per row, so two rows for the same profile still become two
                ' separate listings.
                obj = New WC_Listing_Optimized
                ' Passes the vertical type id so the mapper can add vertical-specific columns;
                ' columns absent from the query are skipped by the mapper.
                MapDataReaderToObject_ListingOptimized(sqlClient.DataReader, obj, assoc.AssociationVerticalTypeId)
                ' Taken before the website fix-up below, so the recorded original values hold the
                ' website exactly as read from the row.
                obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                If obj.Website <> "" AndAlso Not obj.Website.ToLower.Contains("http") Then
                    obj.Website = "http://" & obj.Website
                End If
                lstOfOptimizedListings.Add(obj)
            End While
            sqlClient.CloseDataReader()

        Catch ex As Exception
            ' The SQL is embedded in the message so the failing query can be seen; only the base
            ' exception's message survives, not its type or stack.
            Throw New Exception("We had issues running the following method:  [WC_Listing_OptimizedManager.GetListOfListingsOnly(" & strDirectoryResultsSQL & ")]" & "   ||   " & ex.GetBaseException.Message)
        End Try
        ' An empty list when the query returns no rows.
        Return lstOfOptimizedListings
    End Function
    ''' <summary>
    ''' Builds the full listing set for a page: base listings from the SQL, then extras loaded in
    ''' batches for all their profile IDs and attached by ProfileID, then geolocation, optional
    ''' distance and vertical-type expansions. Latitude and Longitude are strings, and their default
    ''' "0" turns distance off. A DaysToShowNewMembers of 0 or less disables the new-member icon.
    ''' DirectorySearch may be Nothing, which skips the results-page organization lookup and the
    ''' vertical expansions.
    ''' </summary>
    Public Shared Function GetListOfListingsWithExtras(ByVal strDirectoryResultsSQL As String, Optional ByVal Longitude As String = "0", Optional ByVal Latitude As String = "0", Optional DaysToShowNewMembers As Integer = 45, Optional NewMemberIcon As String = "", Optional DirectorySearch As WC_DirectorySearch = Nothing, Optional ShowAllPublicAddresses As Boolean = False, Optional RelatedIndividualRelationTypes As String = "") As List(Of WC_Listing_Optimized)

        ' Fetched here for the vertical-type check near the end; GetListOfListingsOnly fetches its
        ' own copy for mapping.
        Dim assoc As WC_AssociationInfo = WC_AssociationInfoManager.GetAssociationInfoObject

        ' A query failure propagates from here as the wrapped exception, before any extra is
        ' loaded.
        Dim lstOfOptimizedListings As List(Of WC_Listing_Optimized) = GetListOfListingsOnly(strDirectoryResultsSQL)

        ''''''''''''''''''''''''''''''''''''''
        '' LOAD A LIST OF PROFILE Ids
        ''''''''''''''''''''''''''''''''
        Dim lstOfOrganizatioinProfileIDs As New List(Of Integer)
        Dim lstOfMemberProfileIDs As New List(Of Integer)
        ' Every positive profile ID, organization or not, with repeats kept: a profile with two
        ' listings appears twice, which matters for the single-profile test further down.
        Dim lstOfAllProfileIDs As New List(Of Integer)
        For Each resultListing As WC_Listing_Optimized In lstOfOptimizedListings     ' Retrieve ONLY the profile Ids.
            ' Listings with ProfileID 0 or less are left out of every ID list and so receive no
            ' extras. Example: listings with profile IDs 5 (organization), 7, 7 and 0 give
            ' organizations {5}, members {7, 7} and all {5, 7, 7}.
            If resultListing.ProfileID > 0 Then
                If resultListing.Organization Then
                    lstOfOrganizatioinProfileIDs.Add(resultListing.ProfileID)
                Else
                    lstOfMemberProfileIDs.Add(resultListing.ProfileID)
                End If
                lstOfAllProfileIDs.Add(resultListing.ProfileID)
            End If
        Next

        ''''''''''''''''''''''''''''''''''''''
        '' LOAD FROM THE DATABASE
        ''''''''''''''''''''''''''''''''
        Dim lstOfAffiliations As New List(Of WC_Affiliation_Optimized)
        Dim lstOfCoupons As New List(Of WC_Coupon_Optimized)
        Dim lstOfSocialMedia As New List(Of WC_SocialMedia_Optimized)
        Dim lstOfListingLogos As New List(Of WC_ListingLogo_Optimized)
        Dim lstOfCustomFields As New List(Of WC_CustomFields_Optimized)
        Dim lstOfMembersWhoAreNewMembers As New List(Of Integer)
        Dim lstProfileAddresses As New List(Of WC_ProfileAddress_Optimized)

        ' With no positive IDs every extra list below stays empty, and the attach loop adds
        ' nothing to any listing.
        If lstOfAllProfileIDs.Count > 0 Then

            ' Each helper below runs one query for all profiles at once; rows are matched to
            ' listings later, in memory.
            lstOfAffiliations = GetAffiliationsForProfileIDs(lstOfAllProfileIDs)

            lstOfCoupons = GetCouponsForProfileIDs(lstOfAllProfileIDs)

            lstOfSocialMedia = GetSocialMediaForProfileIDs(lstOfAllProfileIDs)

            ' Logo rows from here fill a listing only when its own logo is still blank after
            ' mapping.
            lstOfListingLogos = GetListingLogoForProfileIDs(lstOfAllProfileIDs)

            If ShowAllPublicAddresses Then
                ' Loads every address of the profiles and keeps those whose type is public and not
                ' named "Default". Addresses with no AddressType row come back with IsPublic 0
                ' from the query, so they are dropped here.
                lstProfileAddresses = GetProfileAddressesForProfileIDs(lstOfAllProfileIDs).Where(Function(c) c.IsPublic AndAlso c.AddressType <> "Default").ToList
            End If

            ' A positive day count runs the new-member query; 0 or a negative number leaves the
            ' list empty, so no listing gets the icon.
            If DaysToShowNewMembers > 0 Then
                lstOfMembersWhoAreNewMembers = GetProfileIDsWhoAreNewMembers(lstOfAllProfileIDs, DaysToShowNewMembers)
            End If

        End If

        ' Related people and organizations stay empty unless one of the branches below fills them.
        Dim lstOfRelatedIndividuals As New List(Of WC_RelatedIndividual_Optimized)
        Dim lstOfRelatedOrganizations As New List(Of WC_RelatedOrganization_Optimized)
        ' Related people, related organizations and custom fields are loaded only when the
        ' combined ID list holds exactly one entry. Because repeats are kept, a single profile
        ' shown through two listings gives a count of 2 and skips this block.
        If lstOfAllProfileIDs.Count = 1 Then
            Dim WC_ConfigSettingManager_ As New WC_ConfigSettingManager

            ' DirectorySearch and the relation-type text pass through; they decide which relations
            ' count and which directory listings supply the detail links.
            lstOfRelatedIndividuals = GetRelatedIndividualsForProfileIDs(lstOfAllProfileIDs, DirectorySearch, RelatedIndividualRelationTypes)
            ' Organizations related to this one profile; on a results page this result is replaced
            ' by the next block when the profile is an organization.
            lstOfRelatedOrganizations = GetRelatedOrganizationsForProfileIDs(lstOfAllProfileIDs, DirectorySearch)

            ' Custom fields are loaded only in this single-profile case.
            lstOfCustomFields = GetCustomFieldsForProfileIDs(lstOfAllProfileIDs)
        End If

        ' On a results page with at least one organization listing, related organizations are
        ' reloaded for the organization IDs only, replacing anything loaded above. Example: a
        ' results page with one organization listing runs the query in both places and keeps the
        ' second result.
        If DirectorySearch IsNot Nothing AndAlso DirectorySearch.IsResultsPage AndAlso lstOfOrganizatioinProfileIDs.Count > 0 Then
            lstOfRelatedOrganizations = GetRelatedOrganizationsForProfileIDs(lstOfOrganizatioinProfileIDs, DirectorySearch)
        End If


        ''''''''''''''''''''''''''''''''''''''''''''''''''''
        '' LOOP ON THE WC_Listing_Optimized LIST

        For Each listingOpt As WC_Listing_Optimized In lstOfOptimizedListings
            ''   ASSIGN LOADED DATA TO A RESULT

            '>> affiliation
            For Each affiliation As WC_Affiliation_Optimized In lstOfAffiliations
                ' Matches by ProfileID, so when one profile has several listings, each of them
                ' receives that profile's affiliations.
                If listingOpt.ProfileID = affiliation.ProfileID Then
                    listingOpt.Affiliations.Add(affiliation)
                End If
            Next

            '>> coupon
            For Each Coupon As WC_Coupon_Optimized In lstOfCoupons
                ' Coupons arrive already filtered to approved, unexpired ones, so every coupon
                ' whose ProfileID matches is attached.
                If listingOpt.ProfileID = Coupon.ProfileID Then
                    listingOpt.Coupons.Add(Coupon)
                End If
            Next

            '>> social media
            For Each socialMedia As WC_SocialMedia_Optimized In lstOfSocialMedia
                ' Social media rows already carry the referral-wrapped URL built in their mapper
                ' and are attached as they are.
                If listingOpt.ProfileID = socialMedia.ProfileID Then
                    listingOpt.SocialMedia.Add(socialMedia)
                End If
            Next

            '>> Logo
            For Each logo As WC_ListingLogo_Optimized In lstOfListingLogos
                ' Only replace the logo of the listing if it is not set yet.
                If listingOpt.Logo.Trim = "" AndAlso listingOpt.ProfileID = logo.ProfileID Then
                    ' The first logo row for a profile fills a blank logo; later rows for the same
                    ' profile then see a non-blank value and are ignored. A listing whose mapped
                    ' logo is non-blank keeps it.
                    listingOpt.Logo = logo.Logo
                End If
            Next

            '>> NEWMEMBERICON
            For Each memberProfileId As Integer In lstOfMembersWhoAreNewMembers
                If listingOpt.ProfileID = memberProfileId Then
                    ' Every listing of a profile returned by the new-member query receives the
                    ' icon text passed in by the caller; with the default empty NewMemberIcon the
                    ' property is set to an empty string.
                    listingOpt.NewMemberIcon = NewMemberIcon
                End If
            Next

            '>> RELATED INDIVIDUALS
            For Each relatedIndividual As WC_RelatedIndividual_Optimized In lstOfRelatedIndividuals
                If listingOpt.ProfileID = relatedIndividual.RelProfileID Then
                    ' Matched on RelProfileID, the profile the relation points to, because the
                    ' related individual's own ProfileID is the person, not the listing's profile.
                    listingOpt.RelatedIndividuals.Add(relatedIndividual)
                End If
            Next

            '>> RELATED ORGANIZATIONS
            For Each relatedOrg As WC_RelatedOrganization_Optimized In lstOfRelatedOrganizations
                '>> ADDED A VERIFICATION TO MAKE SURE WE DON'T SHOW AN ORG ON NAME (ORG) SINCE IT DOESN'T MAKE SENSE.
                If listingOpt.ProfileID = relatedOrg.RelProfileID And relatedOrg.DisplayName.ToLower.Trim <> listingOpt.DisplayName.ToLower.Trim Then
                    ' Added only when the IDs match and the trimmed, lower-cased names differ. The
                    ' And evaluates both sides, so both DisplayName values are read even when the
                    ' IDs differ. Example: a listing named "Riverside Hall " with a related
                    ' organization named "riverside hall" does not show itself as related.
                    listingOpt.RelatedOrganization.Add(relatedOrg)
                End If
            Next

            '>> CUSTOM FIELDS 
            For Each customField As WC_CustomFields_Optimized In lstOfCustomFields
                If listingOpt.ProfileID = customField.ProfileID Then
                    ' Custom field rows come ordered by ProfileID, and within one profile they are
                    ' added in the order the query returned them.
                    listingOpt.CustomFields.Add(customField)
                End If
            Next

            '>> ProfileAddresses
            For Each ProfileAdd As WC_ProfileAddress_Optimized In lstProfileAddresses
                If listingOpt.ProfileID = ProfileAdd.ProfileID Then
                    ' Only addresses that passed the public, non-Default filter above reach this
                    ' loop.
                    listingOpt.ProfileAddresses.Add(ProfileAdd)
                End If
            Next

        Next


        ' Runs for every result, whether or not coordinates were passed; the returned list
        ' replaces the local one.
        Dim wcGeoLocationManager_ As New WC_GeoLocationManager
        lstOfOptimizedListings = wcGeoLocationManager_.UpdateGeoLocation(lstOfOptimizedListings)

        ' Distance is computed only when both values are non-empty and neither is the literal text
        ' "0". The comparison is on strings, so a value such as "0.0" counts as supplied.
        If Latitude <> "0" And Longitude <> "0" And Latitude <> "" And Longitude <> "" Then
            ' Coordinates are handed over as strings; turning them into numbers is left to the
            ' geolocation manager.
            lstOfOptimizedListings = wcGeoLocationManager_.UpdateListOfListingsWithDistanceBetweenGeoCoordinates(lstOfOptimizedListings, Latitude, Longitude)
        End If

        ''''''''''''''''''''''''''''''''''
        '' Attach Vertical Type Data
        ''''''''

        If assoc.AssociationVerticalTypeId = WC_AssociationInfo.VerticalType.NationalApartmentAssociation Then
            AttachVertAptAssocDataToListings(lstOfOptimizedListings, DirectorySearch)
        End If

        ' The list may have been replaced by the geolocation calls, so the returned instance can
        ' differ from the one created at the top.
        Return lstOfOptimizedListings

    End Function

    ''' <summary>
    ''' Loads coupons that are approved and expire after the current database time, for all given
    ''' profiles in one query. Each row becomes a coupon whose link points at the coupon display
    ''' page.
    ''' </summary>
    Public Shared Function GetCouponsForProfileIDs(ByVal ProfileIDs As List(Of Integer)) As List(Of WC_Coupon_Optimized)
        ' VALIDATE
        If ProfileIDs.Count = 0 Then Return New List(Of WC_Coupon_Optimized)
        ' VARAIBLES
        Dim lstOfCoupons As New List(Of WC_Coupon_Optimized)
        ' SQL
        Dim strSql As String =
        "Select ProfileID,DirectoryIcon,Title,CouponID from coupon " &
        "join CouponType on coupon.coupontypeid = coupontype.coupontypeid " &
        "where profileid in ([[profileids]]) And coupon.Expires > GetDate() And coupon.Approved=1"
        ' CODE
        Dim SQLClient As New WC_Data("")
        ' The [[profileids]] token becomes the comma-separated ID list; the Count check above
        ' keeps this from running with an empty IN clause.
        SQLClient.OpenDataReader(strSql.Replace("[[profileids]]", WC_ListHelper.ConvertListToCommaSeperatedString(ProfileIDs, False)), CommandType.Text, Nothing)
        While SQLClient.DataReader.Read()
            Dim Coupon As New WC_Coupon_Optimized
            ' Mapping turns DirectoryIcon, Title and CouponID into Icon, IconText and URL.
            MapDataReaderToObject_CouponOptimized(SQLClient.DataReader, Coupon)
            Coupon.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
            lstOfCoupons.Add(Coupon)
        End While
        SQLClient.CloseDataReader()
        Return lstOfCoupons
    End Function

    ''' <summary>
    ''' Loads custom field values for the given profiles, limited to fields flagged
    ''' AvailableOnWebsite and to non-blank values. The value is cast to varchar(max) in the query
    ''' before it is compared with ''. Rows are ordered by ProfileID.
    ''' </summary>
    Public Shared Function GetCustomFieldsForProfileIDs(ByVal ProfileIDs As List(Of Integer)) As List(Of WC_CustomFields_Optimized)
        ' VALIDATE
        If ProfileIDs.Count = 0 Then Return New List(Of WC_CustomFields_Optimized)
        ' VARAIBLES
        Dim lstOfCustomFields As New List(Of WC_CustomFields_Optimized)
        ' SQL
        Dim strSql As String = "Select ProfileID, Name, FieldValue from ProfileCustomFields " &
                               "join CustomFields on ProfileCustomFields.CustomFieldId = CustomFields.CustomFieldID " &
                               "where CustomFields.AvailableOnWebsite = 1 and ProfileCustomFields.ProfileID In ([[profileids]]) and Cast(ProfileCustomFields.FieldValue as Varchar(max)) <> '' " &
                               "order by ProfileID Asc"
        ' CODE
        Dim SQLClient As New WC_Data("")
        ' Same token replacement as the other profile ID helpers; the reader is read to the end
        ' and closed before returning.
        SQLClient.OpenDataReader(strSql.Replace("[[profileids]]", WC_ListHelper.ConvertListToCommaSeperatedString(ProfileIDs, False)), CommandType.Text, Nothing)
        While SQLClient.DataReader.Read()
            Dim CustomField As New WC_CustomFields_Optimized
            MapDataReaderToObject_CustomFieldOptimized(SQLClient.DataReader, CustomField)
            CustomField.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
            lstOfCustomFields.Add(CustomField)
        End While
        SQLClient.CloseDataReader()
        Return lstOfCustomFields
    End Function

    ''' <summary>
    ''' Loads affiliation badges for the given profiles, joined to Affiliation for the icon and its
    ''' link. Rows whose Icon is empty are excluded by the query, so only badges that have an icon
    ''' reach the listings.
    ''' </summary>
    Public Shared Function GetAffiliationsForProfileIDs(ByVal ProfileIDs As List(Of Integer)) As List(Of WC_Affiliation_Optimized)
        ' VALIDATE
        If ProfileIDs.Count = 0 Then Return New List(Of WC_Affiliation_Optimized)
        ' VARAIBLES
        Dim lstOfAffiliations As New List(Of WC_Affiliation_Optimized)
        ' SQL
        Dim strSql As String = "Select AffPro.ProfileID, IconText, Affiliation.Icon, Affiliation.IconURL from AffPro " &
                               "Join Affiliation on affpro.AffCode = affiliation.affcode " &
                               "where profileid in ([[profileids]]) And Not Icon = '' "
        ' CODE
        Dim SQLClient As New WC_Data("")
        SQLClient.OpenDataReader(strSql.Replace("[[profileids]]", WC_ListHelper.ConvertListToCommaSeperatedString(ProfileIDs, False)), CommandType.Text, Nothing)
        While SQLClient.DataReader.Read()
            Dim affiliation As New WC_Affiliation_Optimized
            MapDataReaderToObject_AffiliationOptimized(SQLClient.DataReader, affiliation)
            affiliation.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
            lstOfAffiliations.Add(affiliation)
        End While
        SQLClient.CloseDataReader()
        Return lstOfAffiliations
    End Function

    ''' <summary>
    ''' Returns the distinct, non-empty ZIP codes of the given profiles' listings, sorted ascending.
    ''' The query aliases ProperZip to IconText, so the generic icon mapper carries each value in
    ''' IconText.
    ''' </summary>
    Public Shared Function GetDirectoryZipCodes(ByVal ProfileIDs As List(Of Integer)) As List(Of WC_ZipCode_Optimized)
        ' VALIDATE
        If ProfileIDs.Count = 0 Then Return New List(Of WC_ZipCode_Optimized)
        ' VARAIBLES
        Dim lstOfZipCode As New List(Of WC_ZipCode_Optimized)
        ' SQL
        Dim strSql As String = "Select distinct ProperZip As IconText from Listing_View where ProperZip <> '' And profile_profileid in ([[profileids]]) Order by ProperZip Asc"
        ' CODE
        Dim SQLClient As New WC_Data("")
        SQLClient.OpenDataReader(strSql.Replace("[[profileids]]", WC_ListHelper.ConvertListToCommaSeperatedString(ProfileIDs, False)), CommandType.Text, Nothing)
        While SQLClient.DataReader.Read()
            Dim ZipCode As New WC_ZipCode_Optimized
            MapDataReaderToObject_ZipCodeOptimized(SQLClient.DataReader, ZipCode)
            ZipCode.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
            ' Drops values that are blank after a .NET Trim, on top of the query's <> '' filter;
            ' such rows are read but not returned.
            If ZipCode.IconText.Trim <> "" Then lstOfZipCode.Add(ZipCode)
        End While
        SQLClient.CloseDataReader()
        Return lstOfZipCode
    End Function
    ''' <summary>
    ''' Same pattern as the ZIP list, built from ProperCity in Listing_View and sorted ascending.
    ''' </summary>
    Public Shared Function GetDirectoryCities(ByVal ProfileIDs As List(Of Integer)) As List(Of WC_City_Optimized)
        ' VALIDATE
        If ProfileIDs.Count = 0 Then Return New List(Of WC_City_Optimized)
        ' VARAIBLES
        Dim lstOfCity As New List(Of WC_City_Optimized)
        ' SQL
        Dim strSql As String = "Select distinct ProperCity As IconText from Listing_View where ProperCity <> '' And profile_profileid in ([[profileids]]) Order by ProperCity Asc"
        ' CODE
        Dim SQLClient As New WC_Data("")
        SQLClient.OpenDataReader(strSql.Replace("[[profileids]]", WC_ListHelper.ConvertListToCommaSeperatedString(ProfileIDs, False)), CommandType.Text, Nothing)
        While SQLClient.DataReader.Read()
            Dim City As New WC_City_Optimized
            MapDataReaderToObject_CityOptimized(SQLClient.DataReader, City)
            City.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
            ' Same blank-after-trim filter as the ZIP list.
            If City.IconText.Trim <> "" Then lstOfCity.Add(City)
        End While
        SQLClient.CloseDataReader()
        Return lstOfCity
    End Function
    ''' <summary>
    ''' Counties come from the Profile table through its profileid column rather than from
    ''' Listing_View, so they reflect profile data, not listing data.
    ''' </summary>
    Public Shared Function GetDirectoryCounties(ByVal ProfileIDs As List(Of Integer)) As List(Of WC_County_Optimized)
        ' VALIDATE
        If ProfileIDs.Count = 0 Then Return New List(Of WC_County_Optimized)
        ' VARAIBLES
        Dim lstOfCounty As New List(Of WC_County_Optimized)
        ' SQL
        Dim strSql As String = "Select distinct County As IconText from Profile where County <> '' And profileid in ([[profileids]]) Order by County Asc"
        ' CODE
        Dim SQLClient As New WC_Data("")
        SQLClient.OpenDataReader(strSql.Replace("[[profileids]]", WC_ListHelper.ConvertListToCommaSeperatedString(ProfileIDs, False)), CommandType.Text, Nothing)
        While SQLClient.DataReader.Read()
            Dim County As New WC_County_Optimized
            MapDataReaderToObject_CountyOptimized(SQLClient.DataReader, County)
            County.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
            ' Same blank-after-trim filter as the other location lists.
            If County.IconText.Trim <> "" Then lstOfCounty.Add(County)
        End While
        SQLClient.CloseDataReader()
        Return lstOfCounty
    End Function
    ''' <summary>
    ''' Same pattern as the ZIP list, built from ProperState in Listing_View.
    ''' </summary>
    Public Shared Function GetDirectoryStates(ByVal ProfileIDs As List(Of Integer)) As List(Of WC_State_Optimized)
        ' VALIDATE
        If ProfileIDs.Count = 0 Then Return New List(Of WC_State_Optimized)
        ' VARAIBLES
        Dim lstOfState As New List(Of WC_State_Optimized)
        ' SQL
        Dim strSql As String = "Select distinct ProperState As IconText from Listing_View where ProperState <> '' And profile_profileid in ([[profileids]]) Order by ProperState Asc"
        ' CODE
        Dim SQLClient As New WC_Data("")
        SQLClient.OpenDataReader(strSql.Replace("[[profileids]]", WC_ListHelper.ConvertListToCommaSeperatedString(ProfileIDs, False)), CommandType.Text, Nothing)
        While SQLClient.DataReader.Read()
            Dim State As New WC_State_Optimized
            MapDataReaderToObject_StateOptimized(SQLClient.DataReader, State)
            State.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
            If State.IconText.Trim <> "" Then lstOfState.Add(State)
        End While
        SQLClient.CloseDataReader()
        Return lstOfState
    End Function
    ''' <summary>
    ''' Countries, like counties, come from the Profile table rather than from Listing_View.
    ''' </summary>
    Public Shared Function GetDirectoryCountries(ByVal ProfileIDs As List(Of Integer)) As List(Of WC_Country_Optimized)
        ' VALIDATE
        If ProfileIDs.Count = 0 Then Return New List(Of WC_Country_Optimized)
        ' VARAIBLES
        Dim lstOfCountry As New List(Of WC_Country_Optimized)
        ' SQL
        Dim strSql As String = "Select distinct Country As IconText from Profile where Country <> '' And profileid in ([[profileids]]) Order by Country Asc"
        ' CODE
        Dim SQLClient As New WC_Data("")
        SQLClient.OpenDataReader(strSql.Replace("[[profileids]]", WC_ListHelper.ConvertListToCommaSeperatedString(ProfileIDs, False)), CommandType.Text, Nothing)
        While SQLClient.DataReader.Read()
            Dim Country As New WC_Country_Optimized
            MapDataReaderToObject_CountryOptimized(SQLClient.DataReader, Country)
            Country.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
            If Country.IconText.Trim <> "" Then lstOfCountry.Add(Country)
        End While
        SQLClient.CloseDataReader()
        Return lstOfCountry
    End Function
    ''' <summary>
    ''' Builds affiliation code groups for a filter list: one WC_AffType_Optimized per code type
    ''' name, each holding the codes used by the given profiles. Both ID lists must be non-empty for
    ''' the query to run; otherwise the result is an empty list. With SortAlphabetically False,
    ''' groups follow the order of AffCodeTypeIDs instead of the query's alphabetical order.
    ''' </summary>
    Public Shared Function GetDirectoryAffiliationCodes(ByVal AffCodeTypeIDs As List(Of Integer), ByVal ProfileIDs As List(Of Integer), Optional ByVal SortAlphabetically As Boolean = True) As List(Of WC_AffType_Optimized)


        ' The grouped result, filled by the loop at the end.
        Dim lstOfAffType As New List(Of WC_AffType_Optimized)
        ' Flat query rows: Name is the type name, Value1 the code, Value2 the icon, Value3 the
        ' icon URL and Value4 the sort position.
        Dim lstOfAffCode As New List(Of WC_NameValueValueValueValue)
        ' CODE
        If ProfileIDs.Count > 0 And AffCodeTypeIDs.Count > 0 Then
            ' VARAIBLES
            Dim strSql As String = ""
            ' SQL
            strSql = "SELECT DISTINCT AffCodeType.AffCodeTypeID, AffCodeType.AffCodeType, Affiliation.AffCode, " & _
                     "Affiliation.Icon, Affiliation.IconURL FROM AffPro Join Affiliation ON AffPro.AffCode = Affiliation.AffCode " & _
                     "join AffCodeType ON Affiliation.AffCodeTypeID = AffCodeType.AffCodeTypeID WHERE AffPro.ProfileID IN ([[profileids]]) " & _
                     "AND Affiliation.AffCode <> '' And AffCodeType.AffCodeType <> '' And Affiliation.AffCodeTypeID IN ([[affcodetypeids]]) " & _
                     "And Affiliation.ListIsAvailableOnWebsite = 1 ORDER BY AffCodeType.AffCodeType ASC, Affiliation.AffCode ASC"
            ' SQL CLIENT
            Dim SQLClient As New WC_Data("")

            ' Both tokens are replaced before the query runs; the IN on AffCodeTypeID limits rows
            ' to the requested types.
            strSql = strSql.Replace("[[profileids]]", WC_ListHelper.ConvertListToCommaSeperatedString(ProfileIDs, False))
            strSql = strSql.Replace("[[affcodetypeids]]", WC_ListHelper.ConvertListToCommaSeperatedString(AffCodeTypeIDs, False))

            SQLClient.OpenDataReader(strSql, CommandType.Text, Nothing)
            While SQLClient.DataReader.Read()
                Dim AffCode As New WC_NameValueValueValueValue
                ' ASSIGN VALUES
                AffCode.Name = SQLClient.DataReader("AffCodeType").ToString
                AffCode.Value1 = SQLClient.DataReader("AffCode").ToString
                AffCode.Value2 = SQLClient.DataReader("Icon").ToString()
                AffCode.Value3 = SQLClient.DataReader("IconURL").ToString()
                ' Value4 becomes the 1-based position of the row's type ID within AffCodeTypeIDs,
                ' or stays 0. Example: AffCodeTypeIDs {12, 4, 9} and a row of type 4 gives Value4
                ' = 2. If an ID appears twice in the list, the later position wins because the
                ' loop does not stop early.
                Dim sort As Integer = 1
                AffCode.Value4 = 0
                For Each affCodeId As Integer In AffCodeTypeIDs
                    If CInt(SQLClient.DataReader("AffCodeTypeID")) = (affCodeId) Then
                        AffCode.Value4 = sort
                    End If
                    sort += 1
                Next
                ' ADD OBJECT TO LIST
                lstOfAffCode.Add(AffCode)
            End While
            SQLClient.CloseDataReader()

        End If

        If SortAlphabetically = False Then
            ' OrderBy is a stable sort, so rows sharing a position keep the alphabetical order
            ' from the SQL ORDER BY.
            lstOfAffCode = (From x As WC_NameValueValueValueValue In lstOfAffCode Order By x.Value4).ToList
        End If

        ' Groups by type name. The first time a name is met, a group is created and every row with
        ' that name is copied into it; later rows with the same name are skipped. Group order is
        ' therefore the order in which names first appear, and the scan is quadratic in the number
        ' of rows.
        For Each affcode As WC_NameValueValueValueValue In lstOfAffCode

            Dim hasFoundTypeAlready As Boolean = False
            For Each affTyp As WC_AffType_Optimized In lstOfAffType
                ' Matching is on the type name text, not the type ID, so two types that share a
                ' name end up in one group.
                If affTyp.AffCodeType = affcode.Name Then
                    hasFoundTypeAlready = True
                End If
            Next

            If hasFoundTypeAlready = False Then
                Dim affType As New WC_AffType_Optimized
                affType.AffCodeType = affcode.Name
                For Each affcode2 As WC_NameValueValueValueValue In lstOfAffCode
                    If affcode2.Name = affcode.Name Then
                        Dim affiliationOptimized As New WelviNo.WC_Affiliation_Optimized
                        ' Icon comes from Value2, the code text from Value1 as IconText, and the
                        ' icon URL from Value3.
                        affiliationOptimized.Icon = affcode2.Value2
                        affiliationOptimized.IconText = affcode2.Value1
                        affiliationOptimized.URL = affcode2.Value3
                        affType.AffCodes.Add(affiliationOptimized)
                    End If
                Next
                lstOfAffType.Add(affType)
            End If
        Next


        Return lstOfAffType
    End Function
    ''' <summary>
    ''' Loads social media links for the given profiles, limited to the types returned by
    ''' GetSocialMediaTypeList(True) and to non-empty URLs. The type list is fetched before the ID
    ''' check, so it is loaded even when the ID list is empty, which then returns an empty result.
    ''' The same type list goes to the mapper to resolve icons, names and referral types.
    ''' </summary>
    Public Shared Function GetSocialMediaForProfileIDs(ByVal ProfileIDs As List(Of Integer)) As List(Of WC_SocialMedia_Optimized)
        ' VARAIBLES
        Dim lstOfSocialMedia As New List(Of WC_SocialMedia_Optimized)
        Dim socialMediaTypeManager As New WC_SocialMediaTypeManager
        ' Fetched once per call and reused for every row.
        Dim ListOfSocialMediaType As List(Of WC_SocialMediaType) = socialMediaTypeManager.GetSocialMediaTypeList(True)
        ' SQL
        Dim strSql As String = ""
        ' CODE
        ' fill socialMediaTypeIDs variable
        Dim socialMediaTypeIDs As List(Of Integer)
        ' Unlike most helpers here, an empty ID list is handled by skipping this block rather than
        ' by an early return.
        If ProfileIDs.Count > 0 Then
            socialMediaTypeIDs = New List(Of Integer)
            For Each socialMediaType As WC_SocialMediaType In ListOfSocialMediaType
                ' These IDs are written inline into the SocialMediaTypeID IN list, while the
                ' profile IDs go through the usual token.
                socialMediaTypeIDs.Add(socialMediaType.SocialMediaTypeID)
            Next
            ' sql
            strSql = "Select SocialMedia.ProfileID, SocialMedia.URL, SocialMedia.SocialMediaTypeID from SocialMedia where ProfileID in ([[profileids]]) And SocialMediaTypeID In (" & WC_ListHelper.ConvertListOfIntegerToCSV(socialMediaTypeIDs) & ") and SocialMedia.URL <> ''"
            Dim SQLClient As New WC_Data("")
            SQLClient.OpenDataReader(strSql.Replace("[[profileids]]", WC_ListHelper.ConvertListToCommaSeperatedString(ProfileIDs, False)), CommandType.Text, Nothing)
            While SQLClient.DataReader.Read()
                Dim socialMediaOptimized As New WC_SocialMedia_Optimized
                MapDataReaderToObject_SocialMediaOptimized(SQLClient.DataReader, socialMediaOptimized, ListOfSocialMediaType)
                socialMediaOptimized.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                lstOfSocialMedia.Add(socialMediaOptimized)
            End While
            SQLClient.CloseDataReader()
        End If
        Return lstOfSocialMedia
    End Function

    ''' <summary>
    ''' Loads every address of the given profiles with its type and a public flag. The LEFT OUTER
    ''' JOIN keeps addresses whose AddressTypeID matches no AddressType row, and ISNULL turns their
    ''' missing flag into 0, so they count as not public. No filtering by visibility happens here;
    ''' GetListOfListingsWithExtras does that.
    ''' </summary>
    Public Shared Function GetProfileAddressesForProfileIDs(ByVal ProfileIDs As List(Of Integer)) As List(Of WC_ProfileAddress_Optimized)
        ' VALIDATE
        If ProfileIDs.Count = 0 Then Return New List(Of WC_ProfileAddress_Optimized)
        ' VARAIBLES
        Dim lstOfProfileAddress As New List(Of WC_ProfileAddress_Optimized)
        ' SQL
        Dim strSql As String = "SELECT ProfileAddress.ProfileID, ProfileAddress.Address1, " &
                               "ProfileAddress.Address2, ProfileAddress.City, ProfileAddress.[State], " &
                               "ProfileAddress.Zip, ProfileAddress.ZipExt, ProfileAddress.County, " &
                               "ProfileAddress.Country, ProfileAddress.AddressType, ISNULL((AddressType.[Public]), 0) " &
                               "AS IsPublic FROM ProfileAddress LEFT OUTER JOIN " &
                               "AddressType on ProfileAddress.AddressTypeID = AddressType.AddressTypeID " &
                               "WHERE ProfileID in ([[profileids]])"
        ' CODE
        Dim SQLClient As New WC_Data("")
        SQLClient.OpenDataReader(strSql.Replace("[[profileids]]", WC_ListHelper.ConvertListToCommaSeperatedString(ProfileIDs, False)), CommandType.Text, Nothing)
        While SQLClient.DataReader.Read()
            Dim objWC_ProfileAddress_Optimized As New WC_ProfileAddress_Optimized
            MapDataReaderToObject_ProfileAddressOptimized(SQLClient.DataReader, objWC_ProfileAddress_Optimized)
            objWC_ProfileAddress_Optimized.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
            lstOfProfileAddress.Add(objWC_ProfileAddress_Optimized)
        End While
        SQLClient.CloseDataReader()
        Return lstOfProfileAddress
    End Function


    ''' <summary>
    ''' Loads logo links for the given profiles from web content: items with the Image format, not
    ''' internal, with content type Listing_Logo and a positive ProfileID. The query builds each
    ''' Logo as a page path carrying the ContentID. A profile with several such items returns
    ''' several rows.
    ''' </summary>
    Public Shared Function GetListingLogoForProfileIDs(ByVal ProfileIDs As List(Of Integer)) As List(Of WC_ListingLogo_Optimized)
        ' VALIDATE
        If ProfileIDs.Count = 0 Then Return New List(Of WC_ListingLogo_Optimized)
        ' VARAIBLES
        Dim lstOfListingLogos As New List(Of WC_ListingLogo_Optimized)
        ' SQL
        Dim strSql As String = "select webcontent.ProfileID, ('/external/wcpages/wcwebcontent/webcontentpage.aspx?contentid=' + Cast(webcontent.ContentID As VarChar(max))) As 'Logo' " &
                               "from webcontent join webcontenttype on webcontent.ContentTypeID = webcontenttype.ContentTypeID " &
                               "where webcontent.ContentFormat = 'Image' And webcontent.ProfileID > 0 And webcontent.Internal = 0 " &
                               "And webcontenttype.ContentType = 'Listing_Logo' And webcontent.ProfileID in ([[profileids]]) "
        ' CODE
        Dim SQLClient As New WC_Data("")
        SQLClient.OpenDataReader(strSql.Replace("[[profileids]]", WC_ListHelper.ConvertListToCommaSeperatedString(ProfileIDs, False)), CommandType.Text, Nothing)
        While SQLClient.DataReader.Read()
            Dim ListingLogo As New WC_ListingLogo_Optimized
            MapDataReaderToObject_ListingLogoOptimized(SQLClient.DataReader, ListingLogo)
            ListingLogo.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
            lstOfListingLogos.Add(ListingLogo)
        End While
        SQLClient.CloseDataReader()
        Return lstOfListingLogos
    End Function
    ''' <summary>
    ''' Returns the IDs from the list whose Member_MemberSince falls within the last
    ''' DaysToShowNewMembers days. The day count is appended to GetDate() as text, and subtracting
    ''' an integer from a SQL Server datetime removes that many days. Example: with 45, a member
    ''' since 30 days ago is returned and one since 60 days ago is not.
    ''' </summary>
    Public Shared Function GetProfileIDsWhoAreNewMembers(ByVal ProfileIDs As List(Of Integer), ByVal DaysToShowNewMembers As Integer) As List(Of Integer)
        ' VALIDATE
        If ProfileIDs.Count = 0 Then Return New List(Of Integer)
        ' VARAIBLES
        Dim lstOfMemberProfileIDs As New List(Of Integer)
        ' SQL
        Dim strSql As String = "select Profile_ProfileID As ProfileID from Profile_View where Profile_ProfileID in ([[profileids]]) AND (Member_MemberSince > GetDate()-" & DaysToShowNewMembers.ToString & ")"
        ' CODE
        Dim SQLClient As New WC_Data("")
        SQLClient.OpenDataReader(strSql.Replace("[[profileids]]", WC_ListHelper.ConvertListToCommaSeperatedString(ProfileIDs, False)), CommandType.Text, Nothing)
        While SQLClient.DataReader.Read()
            Dim ID As Integer : ID = Nothing
            ' Each value goes through ToString and CInt, so the column must hold a whole number.
            ID = CInt(SQLClient.DataReader.Item("ProfileID").ToString)
            lstOfMemberProfileIDs.Add(ID)
        End While
        SQLClient.CloseDataReader()

        Return lstOfMemberProfileIDs
    End Function

    ''' <summary>
    ''' Loads active individual profiles (OrgInd 0) related to the given profiles, then points each
    ''' one's ListingDetailLink at its directory listing when it has one. With
    ''' RelatedIndividualRelationTypes empty, only primary relation types count; otherwise only the
    ''' listed relation type IDs do. Results are distinct and ordered by last name, then first name.
    ''' </summary>
    Public Shared Function GetRelatedIndividualsForProfileIDs(ByVal ProfileIDs As List(Of Integer), Optional ByVal DirectorySearch As WC_DirectorySearch = Nothing, Optional ByVal RelatedIndividualRelationTypes As String = "") As List(Of WC_RelatedIndividual_Optimized)

        ' GET PROFILES LISTING IDS
        Dim lstOfRelatedIndividuals As New List(Of WC_RelatedIndividual_Optimized)
        ' An empty ID list returns an empty list without a query.
        If ProfileIDs.Count > 0 Then
            Dim strSql As String = ""
            If RelatedIndividualRelationTypes = "" Then
                strSql = "SELECT DISTINCT profile.ProfileID,profile.ReportName,tmp.RelProfileID, profile.LastName, profile.firstname " & _
                    "from profile join (Select ProfileID,RelProfileID from ProfileRelations Inner Join RelationType On ProfileRelations.RelationTypeID = RelationType.RelationTypeID " & _
                    "Where RelProfileID in ([[profileids]]) And RelationType.PrimaryRelation = 1)tmp " & _
                    "on tmp.ProfileID = profile.ProfileID where profile.Inactive=0 and profile.OrgInd=0 " & _
                    "order by profile.LastName, profile.firstname"
                strSql = strSql.Replace("[[profileids]]", WC_ListHelper.ConvertListToCommaSeperatedString(ProfileIDs, False))
            Else
                strSql = "SELECT DISTINCT profile.ProfileID,profile.ReportName,tmp.RelProfileID, profile.LastName, profile.firstname " & _
                    "from profile join (Select ProfileID,RelProfileID from ProfileRelations Inner Join RelationType On ProfileRelations.RelationTypeID = RelationType.RelationTypeID " & _
                    "Where RelProfileID in ([[profileids]]) And RelationType.RelationTypeId in ([[relationtypesids]]))tmp " & _
                    "on tmp.ProfileID = profile.ProfileID where profile.Inactive=0 and profile.OrgInd=0 " & _
                    "order by profile.LastName, profile.firstname"
                strSql = strSql.Replace("[[profileids]]", WC_ListHelper.ConvertListToCommaSeperatedString(ProfileIDs, False))
                ' only whole numbers are allowed into the relation type list
                Dim relationTypeIDs As New List(Of Integer)
                ' Example: "3, x ,7" keeps 3 and 7 and drops x; each entry is trimmed before
                ' parsing.
                For Each relationTypeText As String In RelatedIndividualRelationTypes.Split(","c)
                    Dim relationTypeID As Integer
                    If Integer.TryParse(relationTypeText.Trim, relationTypeID) Then relationTypeIDs.Add(relationTypeID)
                Next
                strSql = strSql.Replace("[[relationtypesids]]", WC_ListHelper.ConvertListToCommaSeperatedString(relationTypeIDs, False))
            End If
            ' SQL CLIENT
            Dim SQLClient As New WC_Data("")
            ' Every token in strSql has been replaced in both branches by this point.
            SQLClient.OpenDataReader(strSql, CommandType.Text, Nothing)
            While SQLClient.DataReader.Read()
                Dim relatedIndividual As New WC_RelatedIndividual_Optimized
                MapDataReaderToObject_RelatedIndividualsOptimized(SQLClient.DataReader, relatedIndividual)
                relatedIndividual.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                lstOfRelatedIndividuals.Add(relatedIndividual)
            End While
            SQLClient.CloseDataReader()

            ' GET LISTINGS FROM PROFILE ID
            Dim ListingsOnThisDirectory As List(Of WC_Listing_Optimized) = WC_Listing_OptimizedManager.GetListingsForProfileIDsInThisDirectory(lstOfRelatedIndividuals.Select(Function(relInd) relInd.ProfileID).ToList, DirectorySearch)
            ' Keyed by ProfileID; when a person has several listings, the first one returned
            ' supplies the link.
            Dim lstOfListings As New Dictionary(Of Integer, WC_Listing_Optimized)
            If ListingsOnThisDirectory IsNot Nothing Then
                For Each lstng As WC_Listing_Optimized In ListingsOnThisDirectory
                    If Not lstOfListings.ContainsKey(lstng.ProfileID) Then lstOfListings(lstng.ProfileID) = lstng
                Next
            End If
            ' People with no listing keep the link set by the mapper.
            For Each relIndividual As WC_RelatedIndividual_Optimized In lstOfRelatedIndividuals
                If lstOfListings.ContainsKey(relIndividual.ProfileID) Then
                    relIndividual.ListingDetailLink = lstOfListings(relIndividual.ProfileID).ListingDetailLink
                End If
            Next
        End If

        ' RETURN
        Return lstOfRelatedIndividuals
    End Function

    ''' <summary>
    ''' Loads active organizations (OrgInd 1) that the given profiles relate to through a primary
    ''' relation or a main-contact flag. Each is returned with ProfileID set to the organization and
    ''' RelProfileID set to the input profile. Detail links are then replaced with directory listing
    ''' links where one exists.
    ''' </summary>
    Public Shared Function GetRelatedOrganizationsForProfileIDs(ByVal ProfileIDs As List(Of Integer), ByVal DirectorySearch As WC_DirectorySearch) As List(Of WC_RelatedOrganization_Optimized)

        ' GET PROFILES IDS
        Dim lstOfRelatedOrganizations As New List(Of WC_RelatedOrganization_Optimized)
        If ProfileIDs.Count > 0 Then
            Dim strSql As String = ""
            ' ROW_NUMBER ranks each input profile's organizations: main contact first, then
            ' primary relation, then by profile.ASF. Rank 1 is the row kept when the list is
            ' trimmed below.
            strSql = "With tmpTable as (" & _
                "SELECT profile.ProfileID,profile.ReportName,tmp.ProfileID as RelProfileId, MainContact," & _
                "ROW_NUMBER() OVER (PARTITION BY tmp.ProfileID ORDER BY tmp.MainContact DESC, tmp.PrimaryRelation DESC, profile.ASF) As RowNum " & _
                "from profile join (Select ProfileRelations.ProfileID,ProfileRelations.RelProfileID, ProfileRelations.MainContact, RelationType.PrimaryRelation " & _
                "from ProfileRelations Inner Join RelationType On ProfileRelations.RelationTypeID = RelationType.RelationTypeID " & _
                "where ProfileID in ([[profileids]]) And (RelationType.PrimaryRelation = 1 or ProfileRelations.MainContact = 1)) tmp " & _
                "on tmp.RelProfileID = profile.ProfileID where profile.Inactive=0 and profile.OrgInd=1) " & _
                "select DISTINCT ProfileId, ReportName, RelProfileID from tmpTable"
            strSql = strSql.Replace("[[profileids]]", WC_ListHelper.ConvertListToCommaSeperatedString(ProfileIDs, False))
            ' When a search is given and it is not a details page, only the top-ranked
            ' organization per input profile is kept. Example: a person who is main contact of one
            ' organization and has a primary relation to another shows only the first on a results
            ' page, but both on a details page. With no search, every ranked row is kept.
            If DirectorySearch IsNot Nothing AndAlso Not DirectorySearch.IsDetailsPage Then strSql = strSql & " where RowNum = 1 "
            ' The sort is appended after the optional WHERE, so the clauses stay in a valid order.
            strSql = strSql & " ORDER BY ReportName"
            ' SQL CLIENT
            Dim SQLClient As New WC_Data("")
            SQLClient.OpenDataReader(strSql, CommandType.Text, Nothing)
            While SQLClient.DataReader.Read()
                Dim relatedOrganization As New WC_RelatedOrganization_Optimized
                MapDataReaderToObject_RelatedOrganizationOptimized(SQLClient.DataReader, relatedOrganization)
                relatedOrganization.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                lstOfRelatedOrganizations.Add(relatedOrganization)
            End While
            SQLClient.CloseDataReader()

            ' Same link replacement as for related individuals: listings are found with the
            ' caller's filters, and the first listing per organization supplies the link.
            Dim ListingsOnThisDirectory As List(Of WC_Listing_Optimized) = WC_Listing_OptimizedManager.GetListingsForProfileIDsInThisDirectory(lstOfRelatedOrganizations.Select(Function(relOrg) relOrg.ProfileID).ToList, DirectorySearch)

            ' SET LISTING DETAIL LINKS
            Dim lstOfListings As New Dictionary(Of Integer, WC_Listing_Optimized)
            If ListingsOnThisDirectory IsNot Nothing Then
                For Each lstng As WC_Listing_Optimized In ListingsOnThisDirectory
                    If Not lstOfListings.ContainsKey(lstng.ProfileID) Then lstOfListings(lstng.ProfileID) = lstng
                Next
            End If

            For Each relOrganization As WC_RelatedOrganization_Optimized In lstOfRelatedOrganizations
                If lstOfListings.ContainsKey(relOrganization.ProfileID) Then
                    relOrganization.ListingDetailLink = lstOfListings(relOrganization.ProfileID).ListingDetailLink
                End If
            Next
        End If

        Return lstOfRelatedOrganizations
    End Function

    ''' <summary>
    ''' Loads the given profiles that are active organizations, as WC_RelatedOrganization_Optimized
    ''' objects with ProfileTypeId set. RelProfileID is not selected, so it keeps whatever value the
    ''' new object holds. A Nothing or empty list returns an empty list.
    ''' </summary>
    Public Shared Function GetOrganizationOptimizedListingsForProfileIDs(ByVal ProfileIDs As List(Of Integer)) As List(Of WC_RelatedOrganization_Optimized)
        Dim lstOfOrganizations As New List(Of WC_RelatedOrganization_Optimized)
        If ProfileIDs IsNot Nothing AndAlso ProfileIDs.Count > 0 Then
            ' SQL
            Dim strSql As String = "SELECT ProfileID,ReportName,ProfileTypeId FROM Profile WHERE Profile.Inactive=0 AND Profile.OrgInd=1 AND ProfileId in ([[profileids]])".Replace("[[profileids]]", WC_ListHelper.ConvertListToCommaSeperatedString(ProfileIDs, False))
            ' SQL CLIENT
            Dim SQLClient As New WC_Data("")
            SQLClient.OpenDataReader(strSql, CommandType.Text, Nothing)
            While SQLClient.DataReader.Read()
                Dim organization As New WC_RelatedOrganization_Optimized
                MapDataReaderToObject_RelatedOrganizationOptimized(SQLClient.DataReader, organization)
                organization.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                lstOfOrganizations.Add(organization)
            End While
            SQLClient.CloseDataReader()
        End If
        Return lstOfOrganizations
    End Function

    ''' <summary>
    ''' Finds listings for the given profiles that the caller's directory would show. It copies the
    ''' caller's membership, type, entity, affiliation and profile-type filters onto a fresh search
    ''' limited to those IDs. The caller's search object is read but not changed. Results come from
    ''' GetListOfListingsOnly, so no extras or related lookups run for them.
    ''' </summary>
    Public Shared Function GetListingsForProfileIDsInThisDirectory(ByVal ProfileIDs As List(Of Integer), ByVal DirectorySearch As WC_DirectorySearch) As List(Of WC_Listing_Optimized)
        If ProfileIDs Is Nothing OrElse ProfileIDs.Count = 0 Then Return New List(Of WC_Listing_Optimized)
        ' A missing search falls back to a new WC_DirectorySearch, whose default filters then
        ' apply.
        If DirectorySearch Is Nothing Then DirectorySearch = New WC_DirectorySearch()
        ' SET UP A DIRECTORY SEARCH
        Dim obj As New WC_DirectorySearch
        obj.ProfileIDsToSearch = ProfileIDs
        obj.LimitSearchToMembers = DirectorySearch.LimitSearchToMembers
        obj.LimitSearchToPrimaryListings = DirectorySearch.LimitSearchToPrimaryListings
        obj.Limit1ResultPerProfile = DirectorySearch.Limit1ResultPerProfile
        obj.LimitSearchToOrganizations = DirectorySearch.LimitSearchToOrganizations
        obj.LimitSearchToIndividuals = DirectorySearch.LimitSearchToIndividuals
        obj.LimitSearchToNonMembers = DirectorySearch.LimitSearchToNonMembers
        obj.EntityIDsToSearch = DirectorySearch.EntityIDsToSearch
        obj.AffiliationsToSearch = DirectorySearch.AffiliationsToSearch
        obj.ProfileTypeFilter = DirectorySearch.ProfileTypeFilter
        ' Fills obj.SQL, which is run on the next line.
        WC_ListingManager.GetDirectoryResultsSQL(obj)
        Return WC_Listing_OptimizedManager.GetListOfListingsOnly(obj.SQL)

    End Function

    ''' <summary>
    ''' Runs the listing expansions of the association's vertical type on the listings.
    ''' </summary>
    ''' <param name="Listings">List of <see cref="WC_Listing_Optimized"/> to attach the vertical data to.</param>
    ''' <param name="DirectorySearch">The search details used to get the data.</param>
    Private Shared Sub AttachVertAptAssocDataToListings(Listings As List(Of WC_Listing_Optimized), DirectorySearch As WC_DirectorySearch)

        ' Does nothing without a search, or when the listing list is Nothing or empty.
        If DirectorySearch IsNot Nothing AndAlso Listings IsNot Nothing AndAlso Listings.Any Then

            Dim profileTypes As New List(Of WC_ProfileType.VerticalProfileType)
            If DirectorySearch.ProfileTypeFilter IsNot Nothing Then
                ' The search's profile type filter integers are cast to VerticalProfileType
                ' values; with no filter an empty list is passed to the factory.
                profileTypes.AddRange(DirectorySearch.ProfileTypeFilter.Select(Function(typeInt) CType(typeInt, WC_ProfileType.VerticalProfileType)))
            End If

            ' The vertical type is read again from the association info here rather than passed in
            ' by the caller.
            Dim infoClasses = WC_ListingExpantionFactory.GetListingExpansions(
                                    WC_AssociationInfoManager.GetAssociationInfoObject.AssociationVerticalTypeId,
                                    profileTypes)
            For Each info In infoClasses
                ' Each expansion works on the same list in the order the factory returns them, so
                ' later ones see the changes made by earlier ones.
                info.PostDataMapAction(DirectorySearch, Listings)
            Next
        End If

    End Sub

#Region "Optimized Field Population"
    ''' <summary>
    ''' Copies columns from the current reader row into a listing, then derives links and, for
    ''' vertical type 3, vertical-specific data. Each column is optional: when a column is absent
    ''' from the query, its property keeps its value, so queries with different SELECT lists can
    ''' share this mapper. Link building comes after all columns, because it uses Category,
    ''' SubCategory, StandardCategory, DisplayName and ListingID.
    ''' </summary>
    Public Shared Sub MapDataReaderToObject_ListingOptimized(ByVal DataReader As SqlDataReader, ByVal obj As WC_Listing_Optimized, Optional ByVal AssocationVerticalTypeId As WC_AssociationInfo.VerticalType = Nothing)
        '>> ListingID
        If WC_Data.DataReaderHasColumn("Listing_ListingID", DataReader) = True Then obj.ListingID = WC_Data.GetDataReaderItemValue("Listing_ListingID", DataReader)
        '>> ProfileID
        If WC_Data.DataReaderHasColumn("Profile_ProfileID", DataReader) = True Then obj.ProfileID = WC_Data.GetDataReaderItemValue("Profile_ProfileID", DataReader)

        '>> DISPLAY DBA
        If WC_Data.DataReaderHasColumn("Profile_DBA", DataReader) = True Then obj.DBAName = WC_Data.GetDataReaderItemValue("Profile_DBA", DataReader)
        '>> DISPLAY NAME
        If WC_Data.DataReaderHasColumn("ProperDisplayName", DataReader) = True Then obj.DisplayName = WC_Data.GetDataReaderItemValue("ProperDisplayName", DataReader)
        '>> DISPLAY URL NAME
        If WC_Data.DataReaderHasColumn("ProperURLName", DataReader) = True Then obj.DisplayURLName = WC_Data.GetDataReaderItemValue("ProperURLName", DataReader)

        ' CATEGORY / SUBCATEGORY / STANDARD CATEGORY / LISTING PREFIX
        '>> CATEGORY
        If WC_Data.DataReaderHasColumn("ListingCategory_Category", DataReader) = True Then obj.Category = WC_Data.GetDataReaderItemValue("ListingCategory_Category", DataReader)
        '>> CATEGORYID
        If WC_Data.DataReaderHasColumn("ListingCategory_CategoryID", DataReader) = True Then obj.CategoryID = WC_Data.GetDataReaderItemValue("ListingCategory_CategoryID", DataReader)

        '>> CATEGORY DESCR
        If WC_Data.DataReaderHasColumn("ListingCategory_Descr", DataReader) = True Then
            ' A description identical to its category name is cleared, so it is not shown twice.
            ' Example: Category "Dining" with description "Dining" leaves CategoryDescr empty.
            obj.CategoryDescr = WC_Data.GetDataReaderItemValue("ListingCategory_Descr", DataReader)
            If obj.CategoryDescr = obj.Category Then obj.CategoryDescr = ""
        End If

        '>> SUBCATEGORY
        If WC_Data.DataReaderHasColumn("ListingSubCategory_SubCategory", DataReader) = True Then obj.SubCategory = WC_Data.GetDataReaderItemValue("ListingSubCategory_SubCategory", DataReader)
        '>> SUBCATEGORYID
        If WC_Data.DataReaderHasColumn("ListingSubCategory_SubCategoryID", DataReader) = True Then obj.SubCategoryID = WC_Data.GetDataReaderItemValue("ListingSubCategory_SubCategoryID", DataReader)

        '>> SUBCATEGORY DESCR
        If WC_Data.DataReaderHasColumn("ListingSubCategory_Descr", DataReader) = True Then
            ' Same rule for sub-categories: a description equal to the sub-category name is
            ' cleared.
            obj.SubCategoryDescr = WC_Data.GetDataReaderItemValue("ListingSubCategory_Descr", DataReader)
            If obj.SubCategoryDescr = obj.SubCategory Then obj.SubCategoryDescr = ""
        End If

        '>> STANDARD CATEGORY
        If WC_Data.DataReaderHasColumn("StandardCategory_StandardCategory", DataReader) = True Then obj.StandardCategory = WC_Data.GetDataReaderItemValue("StandardCategory_StandardCategory", DataReader)
        '>> STANDARD CATEGORY ID
        If WC_Data.DataReaderHasColumn("ListingCategory_StandardCategoryID", DataReader) = True Then obj.StandardCategoryID = WC_Data.GetDataReaderItemValue("ListingCategory_StandardCategoryID", DataReader)
        '>> Contact Info
        '>> WEBSITE
        If WC_Data.DataReaderHasColumn("ProperWebsite", DataReader) = True Then obj.Website = WC_Data.GetDataReaderItemValue("ProperWebsite", DataReader)
        '>> EMAIL
        If WC_Data.DataReaderHasColumn("ProperEmail", DataReader) = True Then obj.Email = WC_Data.GetDataReaderItemValue("ProperEmail", DataReader)
        '>> LINE 1
        If WC_Data.DataReaderHasColumn("ProperAddress1", DataReader) = True Then obj.AddressLine1 = WC_Data.GetDataReaderItemValue("ProperAddress1", DataReader)
        '>> LINE 2
        If WC_Data.DataReaderHasColumn("ProperAddress2", DataReader) = True Then obj.AddressLine2 = WC_Data.GetDataReaderItemValue("ProperAddress2", DataReader)
        '>> CITY
        If WC_Data.DataReaderHasColumn("ProperCity", DataReader) = True Then obj.City = WC_Data.GetDataReaderItemValue("ProperCity", DataReader)
        '>> STATE
        If WC_Data.DataReaderHasColumn("ProperState", DataReader) = True Then obj.State = WC_Data.GetDataReaderItemValue("ProperState", DataReader)
        '>> ZIP
        If WC_Data.DataReaderHasColumn("ProperZip", DataReader) = True Then obj.Zip = WC_Data.GetDataReaderItemValue("ProperZip", DataReader)
        '>> ZIP EXT
        If WC_Data.DataReaderHasColumn("ProperZipExt", DataReader) = True Then obj.ZipExt = WC_Data.GetDataReaderItemValue("ProperZipExt", DataReader)
        '>> COUNTRY
        If WC_Data.DataReaderHasColumn("Profile_Country", DataReader) = True Then obj.Country = WC_Data.GetDataReaderItemValue("Profile_Country", DataReader)
        '>> WORKPHONE
        If WC_Data.DataReaderHasColumn("ProperWorkPhone", DataReader) = True Then obj.WorkPhone = WC_Data.GetDataReaderItemValue("ProperWorkPhone", DataReader)
        '>> HOME PHONE
        If WC_Data.DataReaderHasColumn("ProperHomeOtherPhone", DataReader) = True Then obj.HomePhone = WC_Data.GetDataReaderItemValue("ProperHomeOtherPhone", DataReader)
        '>> FAX
        If WC_Data.DataReaderHasColumn("ProperFax", DataReader) = True Then obj.Fax = WC_Data.GetDataReaderItemValue("ProperFax", DataReader)
        '>> ListingDescription
        If WC_Data.DataReaderHasColumn("ProperDescr", DataReader) = True Then obj.Descr = WC_Data.GetDataReaderItemValue("ProperDescr", DataReader)
        '>> ListingShortDescription
        If WC_Data.DataReaderHasColumn("ProperShortDescr", DataReader) = True Then obj.ShortDescr = WC_Data.GetDataReaderItemValue("ProperShortDescr", DataReader)
        '>> ProductsAndServices
        If WC_Data.DataReaderHasColumn("Listing_ProductsAndServices", DataReader) = True Then obj.ProductsAndServices = WC_Data.GetDataReaderItemValue("Listing_ProductsAndServices", DataReader)
        '>> MC_ProfileID
        If WC_Data.DataReaderHasColumn("MC_ProfileID", DataReader) = True Then obj.MC_ProfileID = WC_Data.GetDataReaderItemValue("MC_ProfileID", DataReader)
        '>> MC_NAME
        If WC_Data.DataReaderHasColumn("MC_ReportName", DataReader) = True Then obj.MC_Name = WC_Data.GetDataReaderItemValue("MC_ReportName", DataReader)
        '>> MC_Email
        If WC_Data.DataReaderHasColumn("MC_Email", DataReader) = True Then obj.MC_Email = WC_Data.GetDataReaderItemValue("MC_Email", DataReader)
        '>> MemberSince
        If WC_Data.DataReaderHasColumn("Member_MemberSince", DataReader) = True Then obj.MemberSince = WC_Data.GetDataReaderItemValue("Member_MemberSince", DataReader)
        '>> ORGANIZATION IND
        If WC_Data.DataReaderHasColumn("Profile_OrgInd", DataReader) = True Then obj.Organization = WC_Data.GetDataReaderItemValue("Profile_OrgInd", DataReader)

        '>> LISTING TYPE DESCR (RESULTS PAGE)
        If WC_Data.DataReaderHasColumn("ListingType_ListingType", DataReader) = True Then obj.ResultsListingType = WC_Data.GetDataReaderItemValue("ListingType_ListingType", DataReader)
        '>> LISTING TYPE DESCR (DETAILS PAGE)
        If WC_Data.DataReaderHasColumn("ListingTypeDetails_ListingType", DataReader) = True Then obj.DetailsListingType = WC_Data.GetDataReaderItemValue("ListingTypeDetails_ListingType", DataReader)

        '>> LATITUDE
        If WC_Data.DataReaderHasColumn("Listing_Latitude", DataReader) = True Then obj.Latitude = WC_Data.GetDataReaderItemValue("Listing_Latitude", DataReader)
        '>> LONGITUDE
        If WC_Data.DataReaderHasColumn("Listing_Longitude", DataReader) = True Then obj.Longitude = WC_Data.GetDataReaderItemValue("Listing_Longitude", DataReader)

        '>> LOGO
        If WC_Data.DataReaderHasColumn("Listing_DefaultAppearance", DataReader) = True Then
            ' The business logo is read only when the DefaultAppearance column exists and is
            ' false. Otherwise Logo keeps its prior value, and GetListOfListingsWithExtras may
            ' later fill it from the web content logo query.
            If Not CBool(WC_Data.GetDataReaderItemValue("Listing_DefaultAppearance", DataReader)) Then
                If WC_Data.DataReaderHasColumn("Listing_BusinessLogo", DataReader) = True Then obj.Logo = WC_Data.GetDataReaderItemValue("Listing_BusinessLogo", DataReader)
            End If
        End If

        '>> LISTING PREFIX
        If WC_Data.DataReaderHasColumn("Listing_ListingPrefix", DataReader) = True Then obj.Prefix = WC_Data.GetDataReaderItemValue("Listing_ListingPrefix", DataReader)

        '>> PROFILE TYPE
        If WC_Data.DataReaderHasColumn("Profile_ProfileTypeId", DataReader) = True Then obj.ProfileTypeId = WC_Data.GetDataReaderItemValue("Profile_ProfileTypeId", DataReader)


        ' Starts as disabled and takes the column's value only when the column exists and the
        ' application has the feature enabled. Example: application enabled and column False gives
        ' False; application disabled leaves True whatever the row holds.
        obj.CGIGoCast_Disabled = True
        If WC_Data.DataReaderHasColumn("CGIGoCast_Disabled", DataReader) = True Then If WC_ApplicationManager.ApplicationInstance.CGIGoCastEnabled = True Then obj.CGIGoCast_Disabled = WC_Data.GetDataReaderItemValue("CGIGoCast_Disabled", DataReader)
        ' Copied from the application instance for every row, whether or not the feature is
        ' enabled.
        obj.CGIGoCastEncodedCustomerId = WC_ApplicationManager.ApplicationInstance.CGIGoCastEncodedCustomerId
        ' CATEGORY / SUBCATEGORY / LISTING DETAIL LINK'
        obj.StandardCategoryLink = WC_Listing_OptimizedManager.GetDirectoryPath(obj.StandardCategory, "", "", "")
        obj.CategoryLink = WC_Listing_OptimizedManager.GetDirectoryPath("", obj.Category, "", "")
        obj.SubCategoryLink = WC_Listing_OptimizedManager.GetDirectoryPath("", obj.Category, obj.SubCategory, "")
        ' Links nest: category alone, category plus sub-category, and category plus name with the
        ' listing ID appended. Example: Category "Home Services", DisplayName "Blue Door" and
        ' ListingID 42 give "/" + safe(category) + "/" + safe(name) + "-42". The standard category
        ' and sub-category are not part of the detail link.
        obj.ListingDetailLink = WC_Listing_OptimizedManager.GetDirectoryPath("", obj.Category, "", obj.DisplayName, obj.ListingID.ToString)


        ' Vertical-specific columns are mapped only when the passed type id equals 3; the
        ' parameter's default Nothing is 0, so callers that omit it skip this step.
        If AssocationVerticalTypeId = 3 Then
            MapDataReaderToObject_VertAptAssoc_ListingOptimized(DataReader, obj)
        End If
    End Sub

    ''' <summary>
    ''' Fills a WC_VertAptAssoc_Listing from the vertical columns matching the listing's
    ''' ProfileTypeId: individual, management company, owner or property fields. Each field is read
    ''' only if its column exists. The object is attached only when at least one field was read, so
    ''' listings of other types, or queries without these columns, keep their previous
    ''' VerticalAptartmentAssoc.
    ''' </summary>
    Private Shared Sub MapDataReaderToObject_VertAptAssoc_ListingOptimized(ByVal DataReader As SqlDataReader, ByVal Listing_Optimized As WC_Listing_Optimized)

        Dim vestAptAssocListing As New WC_VertAptAssoc_Listing
        ' Set by any successful read below and checked at the end.
        Dim somethingGot As Boolean = False
        ' ================================================================================================
        ' >>> IF  PROFILE TYPE IS INDIVIDUAL / MANAGEMENT COMPANIES / OWNER
        If Listing_Optimized.ProfileTypeId = WC_ProfileType.VerticalProfileType.IndividualRecords Then
            If WC_Data.DataReaderHasColumn("VertAptAssoc_ProfileType_Individual_ID", DataReader) = True Then
                ' Values are converted with CInt, CStr, CDate or CBool, so a value that cannot
                ' convert to the target type raises an exception from this mapper.
                vestAptAssocListing.Individual_ID = CInt(WC_Data.GetDataReaderItemValue("VertAptAssoc_ProfileType_Individual_ID", DataReader))
                somethingGot = True
            End If
            If WC_Data.DataReaderHasColumn("VertAptAssoc_ProfileType_Individual_NickName", DataReader) = True Then
                vestAptAssocListing.Individual_Nickname = CStr(WC_Data.GetDataReaderItemValue("VertAptAssoc_ProfileType_Individual_NickName", DataReader))
                somethingGot = True
            End If
            If WC_Data.DataReaderHasColumn("VertAptAssoc_ProfileType_Individual_DateEnteredIndustry", DataReader) = True Then
                vestAptAssocListing.Individual_DateEnteredIndustry = CDate(WC_Data.GetDataReaderItemValue("VertAptAssoc_ProfileType_Individual_DateEnteredIndustry", DataReader))
                somethingGot = True
            End If
        End If

        ' Management companies and owners carry the same two fields: total units as an integer and
        ' the ID as text.
        If Listing_Optimized.ProfileTypeId = WC_ProfileType.VerticalProfileType.ManagementCompanies Then
            If CBool(WC_Data.DataReaderHasColumn("VertAptAssoc_ProfileType_ManagementCompany_NumberOfUnits", DataReader)) = True Then
                vestAptAssocListing.ManagementCompany_TotalUnits = CInt(WC_Data.GetDataReaderItemValue("VertAptAssoc_ProfileType_ManagementCompany_NumberOfUnits", DataReader))
                somethingGot = True
            End If
            If CBool(WC_Data.DataReaderHasColumn("VertAptAssoc_ProfileType_ManagementCompany_VELVETIXId", DataReader)) = True Then
                vestAptAssocListing.ManagementCompany_VELVETIXId = CStr(WC_Data.GetDataReaderItemValue("VertAptAssoc_ProfileType_ManagementCompany_VELVETIXId", DataReader))
                somethingGot = True
            End If
        End If

        If Listing_Optimized.ProfileTypeId = WC_ProfileType.VerticalProfileType.Owners Then
            If CBool(WC_Data.DataReaderHasColumn("VertAptAssoc_ProfileType_Owner_NumberOfUnits", DataReader)) = True Then
                vestAptAssocListing.Owner_TotalUnits = CInt(WC_Data.GetDataReaderItemValue("VertAptAssoc_ProfileType_Owner_NumberOfUnits", DataReader))
                somethingGot = True
            End If
            If CBool(WC_Data.DataReaderHasColumn("VertAptAssoc_ProfileType_Owner_VELVETIXId", DataReader)) = True Then
                vestAptAssocListing.Owner_VELVETIXId = CStr(WC_Data.GetDataReaderItemValue("VertAptAssoc_ProfileType_Owner_VELVETIXId", DataReader))
                somethingGot = True
            End If
        End If


        ' ================================================================================================
        ' >>> IF  PROFILE TYPE IS PROPERTY
        If Listing_Optimized.ProfileTypeId = WC_ProfileType.VerticalProfileType.Properties Then
            ' Properties have the largest field set; the housing category flags are read as
            ' Booleans, except HousingCategoryOther, which is text.
            If CBool(WC_Data.DataReaderHasColumn("VertAptAssoc_ProfileType_Property_ID", DataReader)) = True Then
                vestAptAssocListing.Property_ID = CInt(WC_Data.GetDataReaderItemValue("VertAptAssoc_ProfileType_Property_ID", DataReader))
                somethingGot = True
            End If
            If CBool(WC_Data.DataReaderHasColumn("VertAptAssoc_ProfileType_Property_HousingType", DataReader)) = True Then
                vestAptAssocListing.Property_HousingType = CStr(WC_Data.GetDataReaderItemValue("VertAptAssoc_ProfileType_Property_HousingType", DataReader))
                somethingGot = True
            End If
            If CBool(WC_Data.DataReaderHasColumn("VertAptAssoc_ProfileType_Property_PropertyType", DataReader)) = True Then
                vestAptAssocListing.Property_PropertyType = CStr(WC_Data.GetDataReaderItemValue("VertAptAssoc_ProfileType_Property_PropertyType", DataReader))
                somethingGot = True
            End If
            If CBool(WC_Data.DataReaderHasColumn("VertAptAssoc_ProfileType_Property_YearBuilt", DataReader)) = True Then
                vestAptAssocListing.Property_YearBuilt = CInt(WC_Data.GetDataReaderItemValue("VertAptAssoc_ProfileType_Property_YearBuilt", DataReader))
                somethingGot = True
            End If
            If CBool(WC_Data.DataReaderHasColumn("VertAptAssoc_ProfileType_Property_NumberOfUnits", DataReader)) = True Then
                vestAptAssocListing.Property_NumberOfUnits = CInt(WC_Data.GetDataReaderItemValue("VertAptAssoc_ProfileType_Property_NumberOfUnits", DataReader))
                somethingGot = True
            End If
            If CBool(WC_Data.DataReaderHasColumn("VertAptAssoc_ProfileType_Property_NumberOfBuildings", DataReader)) = True Then
                vestAptAssocListing.Property_NumberOfBuildings = CInt(WC_Data.GetDataReaderItemValue("VertAptAssoc_ProfileType_Property_NumberOfBuildings", DataReader))
                somethingGot = True
            End If
            If CBool(WC_Data.DataReaderHasColumn("VertAptAssoc_ProfileType_Property_DistrictNationalCongressional", DataReader)) = True Then
                vestAptAssocListing.Property_DistrictNationalCongressional = CStr(WC_Data.GetDataReaderItemValue("VertAptAssoc_ProfileType_Property_DistrictNationalCongressional", DataReader))
                somethingGot = True
            End If
            If CBool(WC_Data.DataReaderHasColumn("VertAptAssoc_ProfileType_Property_DistrictStateHouse", DataReader)) = True Then
                vestAptAssocListing.Property_DistrictStateHouse = CStr(WC_Data.GetDataReaderItemValue("VertAptAssoc_ProfileType_Property_DistrictStateHouse", DataReader))
                somethingGot = True
            End If
            If CBool(WC_Data.DataReaderHasColumn("VertAptAssoc_ProfileType_Property_DistrictStateSenate", DataReader)) = True Then
                vestAptAssocListing.Property_DistrictStateSenate = CStr(WC_Data.GetDataReaderItemValue("VertAptAssoc_ProfileType_Property_DistrictStateSenate", DataReader))
                somethingGot = True
            End If
            If CBool(WC_Data.DataReaderHasColumn("VertAptAssoc_ProfileType_Property_HousingCategoryAffordable", DataReader)) = True Then
                vestAptAssocListing.Property_HousingCategoryAffordable = CBool(WC_Data.GetDataReaderItemValue("VertAptAssoc_ProfileType_Property_HousingCategoryAffordable", DataReader))
                somethingGot = True
            End If
            If CBool(WC_Data.DataReaderHasColumn("VertAptAssoc_ProfileType_Property_HousingCategoryCorporate", DataReader)) = True Then
                vestAptAssocListing.Property_HousingCategoryCorporate = CBool(WC_Data.GetDataReaderItemValue("VertAptAssoc_ProfileType_Property_HousingCategoryCorporate", DataReader))
                somethingGot = True
            End If
            If CBool(WC_Data.DataReaderHasColumn("VertAptAssoc_ProfileType_Property_HousingCategoryStudent", DataReader)) = True Then
                vestAptAssocListing.Property_HousingCategoryStudent = CBool(WC_Data.GetDataReaderItemValue("VertAptAssoc_ProfileType_Property_HousingCategoryStudent", DataReader))
                somethingGot = True
            End If
            If CBool(WC_Data.DataReaderHasColumn("VertAptAssoc_ProfileType_Property_HousingCategoryConventional", DataReader)) = True Then
                vestAptAssocListing.Property_HousingCategoryConventional = CBool(WC_Data.GetDataReaderItemValue("VertAptAssoc_ProfileType_Property_HousingCategoryConventional", DataReader))
                somethingGot = True
            End If
            If CBool(WC_Data.DataReaderHasColumn("VertAptAssoc_ProfileType_Property_HousingCategoryMixedUse", DataReader)) = True Then
                vestAptAssocListing.Property_HousingCategoryMixedUse = CBool(WC_Data.GetDataReaderItemValue("VertAptAssoc_ProfileType_Property_HousingCategoryMixedUse", DataReader))
                somethingGot = True
            End If
            If CBool(WC_Data.DataReaderHasColumn("VertAptAssoc_ProfileType_Property_HousingCategoryMilitary", DataReader)) = True Then
                vestAptAssocListing.Property_HousingCategoryMilitary = CBool(WC_Data.GetDataReaderItemValue("VertAptAssoc_ProfileType_Property_HousingCategoryMilitary", DataReader))
                somethingGot = True
            End If
            If CBool(WC_Data.DataReaderHasColumn("VertAptAssoc_ProfileType_Property_HousingCategoryTaxCredit", DataReader)) = True Then
                vestAptAssocListing.Property_HousingCategoryTaxCredit = CBool(WC_Data.GetDataReaderItemValue("VertAptAssoc_ProfileType_Property_HousingCategoryTaxCredit", DataReader))
                somethingGot = True
            End If
            If CBool(WC_Data.DataReaderHasColumn("VertAptAssoc_ProfileType_Property_HousingCategorySenior", DataReader)) = True Then
                vestAptAssocListing.Property_HousingCategorySenior = CBool(WC_Data.GetDataReaderItemValue("VertAptAssoc_ProfileType_Property_HousingCategorySenior", DataReader))
                somethingGot = True
            End If
            If CBool(WC_Data.DataReaderHasColumn("VertAptAssoc_ProfileType_Property_HousingCategoryOther", DataReader)) = True Then
                vestAptAssocListing.Property_HousingCategoryOther = CStr(WC_Data.GetDataReaderItemValue("VertAptAssoc_ProfileType_Property_HousingCategoryOther", DataReader))
                somethingGot = True
            End If
        End If

        ' Attaching only when something was read keeps listings without vertical data from
        ' receiving an empty object.
        If somethingGot = True Then Listing_Optimized.VerticalAptartmentAssoc = vestAptAssocListing
    End Sub
    ''' <summary>
    ''' Reads ProfileID, Icon and IconText, and stores IconURL as URL; these are the badges
    ''' GetListOfListingsWithExtras attaches to listings.
    ''' </summary>
    Public Shared Sub MapDataReaderToObject_AffiliationOptimized(ByVal DataReader As SqlDataReader, ByVal obj As WC_Affiliation_Optimized)
        '>> WC_Affiliation_Optimized
        If WC_Data.DataReaderHasColumn("ProfileID", DataReader) = True Then obj.ProfileID = WC_Data.GetDataReaderItemValue("ProfileID", DataReader)

        '>> Icon
        If WC_Data.DataReaderHasColumn("Icon", DataReader) = True Then obj.Icon = WC_Data.GetDataReaderItemValue("Icon", DataReader)

        '>> IconText
        If WC_Data.DataReaderHasColumn("IconText", DataReader) = True Then obj.IconText = WC_Data.GetDataReaderItemValue("IconText", DataReader)

        '>> IconURL
        If WC_Data.DataReaderHasColumn("IconURL", DataReader) = True Then obj.URL = WC_Data.GetDataReaderItemValue("IconURL", DataReader)
    End Sub
    ''' <summary>
    ''' The ZIP query selects only IconText, so Icon and URL keep their values; the city, county,
    ''' state and country mappers below behave the same way.
    ''' </summary>
    Public Shared Sub MapDataReaderToObject_ZipCodeOptimized(ByVal DataReader As SqlDataReader, ByVal obj As WC_ZipCode_Optimized)

        '>> Icon
        If WC_Data.DataReaderHasColumn("Icon", DataReader) = True Then obj.Icon = WC_Data.GetDataReaderItemValue("Icon", DataReader)

        '>> IconText
        If WC_Data.DataReaderHasColumn("IconText", DataReader) = True Then obj.IconText = WC_Data.GetDataReaderItemValue("IconText", DataReader)

        '>> IconURL
        If WC_Data.DataReaderHasColumn("IconURL", DataReader) = True Then obj.URL = WC_Data.GetDataReaderItemValue("IconURL", DataReader)
    End Sub
    ''' <summary>
    ''' Same three optional columns as the ZIP mapper; the city query supplies only IconText.
    ''' </summary>
    Public Shared Sub MapDataReaderToObject_CityOptimized(ByVal DataReader As SqlDataReader, ByVal obj As WC_City_Optimized)

        '>> Icon
        If WC_Data.DataReaderHasColumn("Icon", DataReader) = True Then obj.Icon = WC_Data.GetDataReaderItemValue("Icon", DataReader)

        '>> IconText
        If WC_Data.DataReaderHasColumn("IconText", DataReader) = True Then obj.IconText = WC_Data.GetDataReaderItemValue("IconText", DataReader)

        '>> IconURL
        If WC_Data.DataReaderHasColumn("IconURL", DataReader) = True Then obj.URL = WC_Data.GetDataReaderItemValue("IconURL", DataReader)
    End Sub
    ''' <summary>
    ''' Same mapping as the ZIP mapper; the county query supplies only IconText.
    ''' </summary>
    Public Shared Sub MapDataReaderToObject_CountyOptimized(ByVal DataReader As SqlDataReader, ByVal obj As WC_County_Optimized)
        '>> Icon
        If WC_Data.DataReaderHasColumn("Icon", DataReader) = True Then obj.Icon = WC_Data.GetDataReaderItemValue("Icon", DataReader)

        '>> IconText
        If WC_Data.DataReaderHasColumn("IconText", DataReader) = True Then obj.IconText = WC_Data.GetDataReaderItemValue("IconText", DataReader)

        '>> IconURL
        If WC_Data.DataReaderHasColumn("IconURL", DataReader) = True Then obj.URL = WC_Data.GetDataReaderItemValue("IconURL", DataReader)
    End Sub
    ''' <summary>
    ''' Same mapping as the ZIP mapper, used for the state list.
    ''' </summary>
    Public Shared Sub MapDataReaderToObject_StateOptimized(ByVal DataReader As SqlDataReader, ByVal obj As WC_State_Optimized)

        '>> Icon
        If WC_Data.DataReaderHasColumn("Icon", DataReader) = True Then obj.Icon = WC_Data.GetDataReaderItemValue("Icon", DataReader)

        '>> IconText
        If WC_Data.DataReaderHasColumn("IconText", DataReader) = True Then obj.IconText = WC_Data.GetDataReaderItemValue("IconText", DataReader)

        '>> IconURL
        If WC_Data.DataReaderHasColumn("IconURL", DataReader) = True Then obj.URL = WC_Data.GetDataReaderItemValue("IconURL", DataReader)


    End Sub
    ''' <summary>
    ''' Same mapping as the ZIP mapper, used for the country list.
    ''' </summary>
    Public Shared Sub MapDataReaderToObject_CountryOptimized(ByVal DataReader As SqlDataReader, ByVal obj As WC_Country_Optimized)
        '>> Icon
        If WC_Data.DataReaderHasColumn("Icon", DataReader) = True Then obj.Icon = WC_Data.GetDataReaderItemValue("Icon", DataReader)

        '>> IconText
        If WC_Data.DataReaderHasColumn("IconText", DataReader) = True Then obj.IconText = WC_Data.GetDataReaderItemValue("IconText", DataReader)

        '>> IconURL
        If WC_Data.DataReaderHasColumn("IconURL", DataReader) = True Then obj.URL = WC_Data.GetDataReaderItemValue("IconURL", DataReader)

    End Sub
    ''' <summary>
    ''' Sets only AffCodeType; the AffCodes collection is left untouched.
    ''' </summary>
    Public Shared Sub MapDataReaderToObject_AffCodeOptimized(ByVal DataReader As SqlDataReader, ByVal obj As WC_AffType_Optimized)
        If WC_Data.DataReaderHasColumn("AffCodeType", DataReader) = True Then obj.AffCodeType = WC_Data.GetDataReaderItemValue("AffCodeType", DataReader)
    End Sub
    ''' <summary>
    ''' Maps DirectoryIcon to Icon and Title to IconText, and builds URL from CouponID. Example:
    ''' CouponID 118 gives "/WCCoupons/CouponDisplay.aspx?couponid=118"; CInt requires the value to
    ''' be numeric.
    ''' </summary>
    Public Shared Sub MapDataReaderToObject_CouponOptimized(ByVal DataReader As SqlDataReader, ByVal obj As WC_Coupon_Optimized)
        '>> WC_Coupon_Optimized
        If WC_Data.DataReaderHasColumn("ProfileID", DataReader) = True Then obj.ProfileID = WC_Data.GetDataReaderItemValue("ProfileID", DataReader)

        '>> Icon
        If WC_Data.DataReaderHasColumn("DirectoryIcon", DataReader) = True Then obj.Icon = WC_Data.GetDataReaderItemValue("DirectoryIcon", DataReader)

        '>> IconText
        If WC_Data.DataReaderHasColumn("Title", DataReader) = True Then obj.IconText = WC_Data.GetDataReaderItemValue("Title", DataReader)

        '>> IconURL
        If WC_Data.DataReaderHasColumn("CouponID", DataReader) = True Then obj.URL = "/WCCoupons/CouponDisplay.aspx?couponid=" & CInt(WC_Data.GetDataReaderItemValue("CouponID", DataReader))
    End Sub
    ''' <summary>
    ''' Maps Name and FieldValue onto CustomFieldName and CustomFieldValue, together with ProfileID
    ''' for matching to listings.
    ''' </summary>
    Public Shared Sub MapDataReaderToObject_CustomFieldOptimized(ByVal DataReader As SqlDataReader, ByVal obj As WC_CustomFields_Optimized)
        '>> WC_CustomFields_Optimized
        If WC_Data.DataReaderHasColumn("ProfileID", DataReader) = True Then obj.ProfileID = WC_Data.GetDataReaderItemValue("ProfileID", DataReader)

        '>> Custom Field Name
        If WC_Data.DataReaderHasColumn("Name", DataReader) = True Then obj.CustomFieldName = WC_Data.GetDataReaderItemValue("Name", DataReader)

        '>> CustomFieldValue
        If WC_Data.DataReaderHasColumn("FieldValue", DataReader) = True Then obj.CustomFieldValue = WC_Data.GetDataReaderItemValue("FieldValue", DataReader)
    End Sub
    ''' <summary>
    ''' Copies the address columns one to one; in the address query IsPublic comes from ISNULL, so
    ''' it is never NULL there.
    ''' </summary>
    Public Shared Sub MapDataReaderToObject_ProfileAddressOptimized(ByVal DataReader As SqlDataReader, ByVal obj As WC_ProfileAddress_Optimized)
        If WC_Data.DataReaderHasColumn("ProfileID", DataReader) = True Then obj.ProfileID = WC_Data.GetDataReaderItemValue("ProfileID", DataReader)
        If WC_Data.DataReaderHasColumn("Address1", DataReader) = True Then obj.Address1 = WC_Data.GetDataReaderItemValue("Address1", DataReader)
        If WC_Data.DataReaderHasColumn("Address2", DataReader) = True Then obj.Address2 = WC_Data.GetDataReaderItemValue("Address2", DataReader)
        If WC_Data.DataReaderHasColumn("City", DataReader) = True Then obj.City = WC_Data.GetDataReaderItemValue("City", DataReader)
        If WC_Data.DataReaderHasColumn("State", DataReader) = True Then obj.State = WC_Data.GetDataReaderItemValue("State", DataReader)
        If WC_Data.DataReaderHasColumn("Zip", DataReader) = True Then obj.Zip = WC_Data.GetDataReaderItemValue("Zip", DataReader)
        If WC_Data.DataReaderHasColumn("ZipExt", DataReader) = True Then obj.ZipExt = WC_Data.GetDataReaderItemValue("ZipExt", DataReader)
        If WC_Data.DataReaderHasColumn("County", DataReader) = True Then obj.County = WC_Data.GetDataReaderItemValue("County", DataReader)
        If WC_Data.DataReaderHasColumn("Country", DataReader) = True Then obj.Country = WC_Data.GetDataReaderItemValue("Country", DataReader)
        If WC_Data.DataReaderHasColumn("AddressType", DataReader) = True Then obj.AddressType = WC_Data.GetDataReaderItemValue("AddressType", DataReader)
        If WC_Data.DataReaderHasColumn("IsPublic", DataReader) = True Then obj.IsPublic = WC_Data.GetDataReaderItemValue("IsPublic", DataReader)
    End Sub
    ''' <summary>
    ''' Maps a social media row: it resolves icon and name from the preloaded type list and wraps
    ''' the URL in a referral link. ProfileID is read first because the referral link includes it.
    ''' </summary>
    Public Shared Sub MapDataReaderToObject_SocialMediaOptimized(ByVal DataReader As SqlDataReader, ByVal obj As WC_SocialMedia_Optimized, ByVal ListOfSocialMediaType As List(Of WC_SocialMediaType))
        If WC_Data.DataReaderHasColumn("ProfileID", DataReader) = True Then obj.ProfileID = WC_Data.GetDataReaderItemValue("ProfileID", DataReader)
        If WC_Data.DataReaderHasColumn("SocialMediaTypeID", DataReader) = True Then
            ' Scans all types; if several share the ID the last one wins, and if none matches,
            ' Icon and IconText keep their previous values.
            For Each socialMediaType As WC_SocialMediaType In ListOfSocialMediaType
                If CInt(WC_Data.GetDataReaderItemValue("SocialMediaTypeID", DataReader)) = socialMediaType.SocialMediaTypeID Then
                    obj.Icon = socialMediaType.Image1
                    obj.IconText = socialMediaType.Name
                End If
            Next
            If WC_Data.DataReaderHasColumn("URL", DataReader) = True Then
                ' Trimmed before use; a blank URL leaves obj.URL unchanged.
                Dim URL As String = CStr(WC_Data.GetDataReaderItemValue("URL", DataReader)).Trim
                Dim ReferralType As String = ""
                ' The referral type is looked up by ID in the same type list, so no extra query is
                ' needed.
                ReferralType = WC_ReferralManager.GetReferralTypeForSocialMediaTypeID(CInt(WC_Data.GetDataReaderItemValue("SocialMediaTypeID", DataReader)), ListOfSocialMediaType)
                ' The target URL is URL-encoded into the query string. Example: ProfileID 5 yields
                ' "/external/wcpages/referral.aspx?URL=" + encoded URL + "&ReferralType=" + type +
                ' "&ProfileID=5".
                If URL <> "" Then obj.URL = "/external/wcpages/referral.aspx?URL=" & System.Web.HttpUtility.UrlEncode(URL) & "&ReferralType=" & ReferralType & "&ProfileID=" & obj.ProfileID
            End If
        End If

    End Sub
    ''' <summary>
    ''' Logo receives the page path composed by the logo query.
    ''' </summary>
    Public Shared Sub MapDataReaderToObject_ListingLogoOptimized(ByVal DataReader As SqlDataReader, ByVal obj As WC_ListingLogo_Optimized)
        '>> ProfileID
        If WC_Data.DataReaderHasColumn("ProfileID", DataReader) = True Then obj.ProfileID = WC_Data.GetDataReaderItemValue("ProfileID", DataReader)
        '>> Logo
        If WC_Data.DataReaderHasColumn("Logo", DataReader) = True Then obj.Logo = WC_Data.GetDataReaderItemValue("Logo", DataReader)
    End Sub
    ''' <summary>
    ''' Maps a related individual; ReportName becomes DisplayName. The default link is "/" plus the
    ''' URL-safe form of DisplayURLName, which this mapper does not set, so it depends on what the
    ''' object provides. The callers replace it when a directory listing exists.
    ''' </summary>
    Public Shared Sub MapDataReaderToObject_RelatedIndividualsOptimized(ByVal DataReader As SqlDataReader, ByVal obj As WC_RelatedIndividual_Optimized)
        If WC_Data.DataReaderHasColumn("ProfileID", DataReader) = True Then obj.ProfileID = WC_Data.GetDataReaderItemValue("ProfileID", DataReader)
        If WC_Data.DataReaderHasColumn("ReportName", DataReader) = True Then obj.DisplayName = WC_Data.GetDataReaderItemValue("ReportName", DataReader)
        If WC_Data.DataReaderHasColumn("RelProfileID", DataReader) = True Then obj.RelProfileID = WC_Data.GetDataReaderItemValue("RelProfileID", DataReader)
        obj.ListingDetailLink = "/" & WC_URLRewriteManager2.GetURLSafeStringWithSpaceCharacterReplacement(obj.DisplayURLName)
    End Sub
    ''' <summary>
    ''' Same as the individual mapper, plus ProfileTypeId when selected;
    ''' GetOrganizationOptimizedListingsForProfileIDs also uses it, and its query has no
    ''' RelProfileID column.
    ''' </summary>
    Public Shared Sub MapDataReaderToObject_RelatedOrganizationOptimized(ByVal DataReader As SqlDataReader, ByVal obj As WC_RelatedOrganization_Optimized)
        If WC_Data.DataReaderHasColumn("ProfileID", DataReader) = True Then obj.ProfileID = WC_Data.GetDataReaderItemValue("ProfileID", DataReader)
        If WC_Data.DataReaderHasColumn("ReportName", DataReader) = True Then obj.DisplayName = WC_Data.GetDataReaderItemValue("ReportName", DataReader)
        If WC_Data.DataReaderHasColumn("RelProfileID", DataReader) = True Then obj.RelProfileID = WC_Data.GetDataReaderItemValue("RelProfileID", DataReader)
        If WC_Data.DataReaderHasColumn("ProfileTypeId", DataReader) = True Then obj.ProfileTypeId = WC_Data.GetDataReaderItemValue("ProfileTypeId", DataReader)
        obj.ListingDetailLink = "/" & WC_URLRewriteManager2.GetURLSafeStringWithSpaceCharacterReplacement(obj.DisplayURLName)
    End Sub
    ''' <summary>
    ''' Builds a directory path by appending "/" plus the URL-safe form of each non-empty part, in
    ''' order: standard category, category, sub-category, name. Empty parts are skipped, and so is
    ''' Nothing, since VB string comparison treats Nothing as empty. If every part ends up empty,
    ''' the path is "/search".
    ''' </summary>
    Public Shared Function GetDirectoryPath(ByVal StandardCategory As String, ByVal Category As String, ByVal SubCategory As String, ByVal Name As String, Optional ByVal ID As Integer = 0) As String

        Dim strStandardCategory As String = ""
        Dim strCategory As String = ""
        Dim strSubCategory As String = ""
        Dim strName As String = ""

        If StandardCategory <> "" Then
            ' Standard categories also turn "NonProfit" and "nonprofit" into "Non-Profit" and
            ' remove encoded commas entirely, whereas the other parts turn encoded commas back
            ' into literal commas. Replace is case-sensitive, so other casings of nonprofit pass
            ' through unchanged.
            strStandardCategory = ("/" & WC_URLRewriteManager2.GetURLSafeStringWithSpaceCharacterReplacement(StandardCategory)).Replace("NonProfit", "Non-Profit").Replace("nonprofit", "Non-Profit").Replace("%2c", "").Replace("%2C", "")
            ' A part that comes out as a bare slash is dropped, so no empty segment is added.
            If strStandardCategory = "/" Then strStandardCategory = ""
        End If
        If Category <> "" Then
            strCategory = ("/" & WC_URLRewriteManager2.GetURLSafeStringWithSpaceCharacterReplacement(Category)).Replace("%2c", ",").Replace("%2C", ",")
            If strCategory = "/" Then strCategory = ""
        End If
        If SubCategory <> "" Then
            strSubCategory = ("/" & WC_URLRewriteManager2.GetURLSafeStringWithSpaceCharacterReplacement(SubCategory)).Replace("%2c", ",").Replace("%2C", ",")
            If strSubCategory = "/" Then strSubCategory = ""
        End If
        If Name <> "" Then
            strName = ("/" & WC_URLRewriteManager2.GetURLSafeStringWithSpaceCharacterReplacement(Name)).Replace("%2c", ",").Replace("%2C", ",")
            If strName = "/" Then
                strName = ""
            ElseIf ID > 0 Then
                ' The ID is appended only to a non-empty name and only when it is positive.
                ' Example: name "Blue Door" with ID 42 gives "/" + safe(name) + "-42"; ID 0 adds
                ' no suffix.
                strName = strName & "-" & ID.ToString
            End If
        End If
        Dim strPath As String = strStandardCategory & strCategory & strSubCategory & strName

        If strPath = "" Then
            ' Example: all four parts empty, as for a listing with no category or name, yields
            ' "/search".
            strPath = "/search"
        End If

        Return strPath

    End Function


    ''' <summary>
    ''' Builds the HTML for a map info window for one listing: optional logo, then name, address,
    ''' phone and short description, each in its own div with a wc-listing class. Field values are
    ''' HTML-encoded as they are added. Name and logo link to the encoded detail link, or to the
    ''' website when LinkToWebsite is True; with no link, plain text and a bare image are written.
    ''' </summary>
    Public Shared Function GetGoogleMapInfoDisplayHtmlForListing(ByVal Listing As WC_Listing_Optimized, Optional ByVal LinkToWebsite As Boolean = False) As String

        ' Output / variables
        Dim image As New StringBuilder
        ' Collects only the address lines; its text is then embedded in the main output.
        Dim html As New StringBuilder

        ' Organize listing data
        Dim strListingUrl As String = WC_QueryStringHelper.Encode(Listing.ListingDetailLink)
        Dim strImage As String = If(Listing.Logo IsNot Nothing, Listing.Logo, "")
        ' The work phone is shown unless it is blank, in which case the home phone is used, even
        ' if that is blank too.
        Dim strPhone As String = If(Not String.IsNullOrWhiteSpace(Listing.WorkPhone), Listing.WorkPhone, Listing.HomePhone)

        ' Adjust the link URL
        If LinkToWebsite Then
            If String.IsNullOrWhiteSpace(Listing.Website) Then
                strListingUrl = ""
            ElseIf Listing.Website.ToLower().StartsWith("http://") OrElse Listing.Website.ToLower().StartsWith("https://") Then
                strListingUrl = Listing.Website
            Else
                strListingUrl = "http://" & Listing.Website
            End If
        End If

        ' Build the address text for display
        html.AppendFormat("<div>{0}</div>", HttpUtility.HtmlEncode(Listing.AddressLine1.Trim))
        html.AppendFormat("<div>{0}</div>", HttpUtility.HtmlEncode(Listing.AddressLine2.Trim))
        ' The comma appears only when City + State is not blank. Example: City "Lakeside", State
        ' "NY", Zip "12345" give "<div>Lakeside, NY 12345</div>"; with only the Zip it gives
        ' "<div> 12345</div>".
        html.AppendFormat("<div>{0}{1}{2} {3}</div>", HttpUtility.HtmlEncode(Listing.City), If(String.IsNullOrWhiteSpace(Listing.City + Listing.State), "", ", "), HttpUtility.HtmlEncode(Listing.State), HttpUtility.HtmlEncode(Listing.Zip))
        ' All three address divs are appended every time, so strAddress holds markup even when
        ' every address field is empty, and the address block below is written in that case too.
        Dim strAddress As String = html.ToString()


        ' Build the logo as HTML
        If Not String.IsNullOrWhiteSpace(strImage) Then
            image.Append("<div class=""wc-listing-listing-logo"">")

            ' Source and alt text are both HTML-encoded; the logo path itself is used as given.
            Dim strImageHtml As String = String.Format("<img class=""wc-listing-logo"" src=""{0}"" alt=""{1}"" /> ", HttpUtility.HtmlEncode(strImage), HttpUtility.HtmlEncode(Listing.DisplayName))

            If Not String.IsNullOrWhiteSpace(strListingUrl) Then
                image.AppendFormat("<a href=""{0}"">{1}</a> ", HttpUtility.HtmlEncode(strListingUrl), strImageHtml)
            Else
                image.Append(strImageHtml)
            End If

            image.Append("</div>")
        End If

        ' Put the logo and address together
        image.Append("<div class=""wc-listing-profile-name"">")

        If Not String.IsNullOrWhiteSpace(strListingUrl) Then
            ' The name is linked with the same URL as the logo whenever a URL exists.
            image.AppendFormat("<a href=""{0}"">{1}</a>", HttpUtility.HtmlEncode(strListingUrl), HttpUtility.HtmlEncode(Listing.DisplayName))
        Else
            image.Append(HttpUtility.HtmlEncode(Listing.DisplayName))
        End If

        image.Append("</div>")

        If Not String.IsNullOrWhiteSpace(strAddress) Then
            ' strAddress is inserted without further encoding because each part was encoded when
            ' it was built.
            image.AppendFormat("<div class=""wc-listing-address"">{0}</div>", strAddress)
        End If

        If Not String.IsNullOrWhiteSpace(strPhone) Then
            ' The chosen phone is encoded and written in its own div only when it is not blank.
            image.AppendFormat("<div class=""wc-listing-phone"">{0}</div>", HttpUtility.HtmlEncode(strPhone))
        End If

        If Not String.IsNullOrWhiteSpace(Listing.ShortDescr) Then
            image.AppendFormat("<div class=""wc-listing-short-descr"">{0}</div>", HttpUtility.HtmlEncode(Listing.ShortDescr))
        End If

        ' Clean the HMTL - otherwise the marker loading script fails
        ' Var is multi-line string, so it cannot have those characters
        Return image.ToString().Replace(vbCrLf, "").Replace(vbCr, "").Replace(vbLf, "")

    End Function

#End Region

End Class
