''' <summary>
''' Builds SQL SELECT text for a fixed set of named queries and packs or unpacks a partner name and
''' a query name inside encrypted API keys. GetSqlForNamedQuery maps a query name to one statement.
''' The statement keeps double-bracket tokens such as [[eventid]] or [[startdate]] as literal text.
''' GetEnCryptedApiKey wraps the partner between "000" and "010" and puts the query after "010"
''' before calling WC_EncryptionManager. The two Get...FromEnCryptedApiKey functions decrypt a key
''' and use regexes on those same markers to pull each part back out in upper case. The remaining
''' members return fixed keys per query name and build a request address that embeds one of them.
''' </summary>
Public Class WC_ApiUtilities
    ''' <summary>
    ''' Declared without a return type, so callers get an Object holding the String. UseOrgInd and
    ''' OrgIndValue only affect the RELATEDPROFILES1 case.
    ''' </summary>
    Public Shared Function GetSqlForNamedQuery(strQueryName As String, Optional UseOrgInd As Boolean = False, Optional OrgIndValue As String = "")
        ' Remains "" when no Case matches, so an unrecognised query name yields an empty string
        ' rather than an error.
        Dim strSql As String = ""

        ' Each column list below is concatenated into every case for its table, so editing one
        ' list changes all the queries that use it.
        Const strFields_WebMenu1 As String = "MenuID,ParentMenuID,MenuText,ImageURL,NavigateURL,Hide,SortIndex,NavigateURLTarget,Domain,ExternalLink"
        ' CONVERT style 107 renders dates as month abbreviation, two-digit day and four-digit
        ' year, which is exactly 12 characters. That fits VARCHAR(12), so EventDate and
        ' EventEndDate arrive as text, not date values.
        Const strFields_EventList1 As String = "EventId,EventTime,EndTime,CONVERT(VARCHAR(12), EventDate, 107) AS EventDate,CONVERT(VARCHAR(12), EventEndDate, 107) AS EventEndDate,EventName,EventType,Location,Phone,Email,RelatedWebsite,Address1,Address2,City,State,Zip,SendQuestionsToEmail,DisableRegistration,SpecialRegistrationURL,FreeEvent,AcceptAmex,AcceptMasterCard,AcceptVisa,AcceptDiscover,AcceptBillSignUp,AcceptPayAtDoor,MapLink,WeatherLink,Descr,eventlist.MembersOnly,eventlist.OrgEvent,eventlist.IsPublic,eventlist.Internal,eventlist.DateChanged,eventlist.Closed"
        Const strFields_Coupon1 As String = "coupon.CouponID,coupon.ProfileID,coupon.Title,coupon.Descr,coupon.URL,CONVERT(VARCHAR(12), coupon.Expires, 107) AS Expires,coupon.Email,coupon.Phone,coupon.DisplayName,coupon.Address1,coupon.Address2,coupon.City,coupon.State,coupon.Zip,coupon.Price,coupon.Notes,coupon.Reference,coupon.LogoLocation,coupon.LogoLink,coupon.CreatedByFirstName,coupon.CreatedByLastName,coupon.DateChanged,coupontype.CouponTypeID,coupontype.CouponType"
        Const strFields_Newsarticle1 As String = "ArticleID,ShortDescr,CONVERT(VARCHAR(12), ArticleDate, 107) AS ArticleDate,ArticleType,LongDescr,StartDate,EndDate,DateCreated,DateChanged,Headline"
        ' CustStatusID is the ID of a MemberType row whose name equals CustStatus, or 0 if none
        ' exists. MemberSinceDate comes from a MemberActivity row whose type has AddCode 1, or ''
        ' if there is none. Committees, AffCodes and CustomFields are always returned as empty
        ' strings.
        Const strFields_Profiles1 As String = "Profile.ProfileID,Profile.UserName,Profile.DateCreated,Profile.DateChanged,Profile.Email,Profile.OrgInd,Profile.OrgName,Profile.FirstName,Profile.LastName,Profile.MI,Profile.Prefix,Profile.Suffix,Profile.Title,Profile.Address1,Profile.Address2,Profile.City,Profile.State,Profile.Zip,Profile.ZipExt,Profile.County,Profile.Country,Profile.WorkPhone,Profile.PhoneDefault,Profile.HomePhone,Profile.CellPhone,Profile.Ext,Profile.Fax,Profile.Website,Profile.Member,Profile.Prospect,Profile.Employee,Profile.Vendor,Profile.ReportName,Profile.ASF,Profile.EmployeesFT,Profile.EmployeesPT,Profile.NAICSCode,Profile.SicCode,Profile.Gender,Profile.BirthDate,Profile.PreferedContact,Profile.CustStatus,ISNULL((Select top 1 ID from MemberType where MemberType=Profile.CustStatus),0) As CustStatusID,ISNULL((Select top 1 MemberActivity.ActivityStartDate from MemberActivity left outer join MemberActivityType on MemberActivity.ActivityTypeID = MemberActivityType.ActivityTypeID where MemberActivity.ProfileID = Profile.ProfileId and MemberActivityType.AddCode = 1),'') AS MemberSinceDate,Profile.NoEmail,Profile.ImageURL,Profile.NoFax,Profile.InheritAddressFrom,Profile.PreferredEmailType,Profile.InheritPhoneFrom,Committees = '',AffCodes = '',CustomFields = ''"
        ' The tmp.* columns only resolve inside the RELATEDPROFILES1 statement, whose derived
        ' table is aliased tmp. RelTitle and RelationType come from that relation row, not from
        ' the profile.
        Const strFields_RelatedProfiles1 As String = "profile.ProfileID,profile.DateCreated,profile.DateChanged,profile.Email,profile.OrgInd,profile.OrgName,profile.FirstName,profile.LastName,profile.MI,profile.Prefix,profile.Suffix,profile.Title,profile.Address1,profile.Address2,profile.City,profile.State,profile.Zip,profile.ZipExt,profile.County,profile.Country,profile.WorkPhone,profile.PhoneDefault,profile.HomePhone,profile.CellPhone,profile.Ext,profile.Fax,profile.Website,profile.Member,profile.Prospect,profile.Vendor,profile.ReportName,profile.ASF,profile.EmployeesFT,profile.EmployeesPT,profile.NAICSCode,profile.SicCode,profile.Gender,profile.BirthDate,profile.PreferedContact,profile.CustStatus,profile.NoEmail,profile.ImageURL,profile.NoFax,profile.InheritAddressFrom,profile.PreferredEmailType,profile.InheritPhoneFrom,tmp.ProfileID As RelProfileID,tmp.MainContact,tmp.ReceivesCommunication,tmp.Title AS RelTitle,tmp.InvRelationType AS RelationType"
        Const strFields_Listing_cats As String = "Listing_EntityID,StandardCategory_StandardCategory,ListingCategory_Category,ListingCategory_CategoryID,ListingSubCategory_SubCategory,ListingSubCategory_SubCategoryID"
        ' Listing_View exposes prefixed column names such as Listing_ and Profile_. The Proper*
        ' columns are selected in place of raw profile fields for most address and contact values.
        Const strFields_Listing_listings As String = "Listing_ListingID,Profile_ProfileID,Profile_CustStatus,Profile_EmployeesFT,Profile_EmployeesPT,ProperDisplayName,ProperAddress1,Profile_Address2,ProperCity,ProperState,ProperZip,ProperZipExt,ProperWorkPhone,ProperFax,ProperWebsite,ProperEmail,ProperDescr,ProperShortDescr,Listing_EntityID,ListingType_ListingType,MC_ReportName,StandardCategory_StandardCategory,ListingCategory_Category,ListingCategory_CategoryID,ListingSubCategory_SubCategory,ListingSubCategory_SubCategoryID,Listing_BusinessLogo,Listing_DefaultAppearance,Listing_ColorHighlightBox,Listing_ColorFont,Listing_ColorBorder,Listing_FontStyle,Listing_FontSize,Listing_ShowMap,Listing_ShowAddress,Listing_ShowPhone,Listing_ShowFax,Listing_ShowBusDescr,Listing_ShowWebsite,Listing_ShowEmail,Listing_HTMLOverride,Listing_WebsiteRedirect,Listing_RotateOrder,Listing_Latitude,Listing_Longitude,Member_MemberSince,Profile_DateChanged,Listing_DateChanged"
        Const strFields_Users1 As String = "Users.ProfileID,Users.FullName,Users.Email, Users.DateCreated, Users.DateChanged,Users.LevelCode, UserRoles.Role, UserRoles.Descr"
        ' "*" returns every column of configsettings, so the result shape follows the table
        ' definition.
        Const strFields_Configsettings1 As String = "*"
        Select Case strQueryName
            Case "WEBMENU1"
                strSql = "select " & strFields_WebMenu1 & " from webmenu ORDER BY ParentMenuID, SortIndex"
            Case "EVENTS1"
                ' GetDate()-1 subtracts one day, so an event that ended within the last 24 hours
                ' is still listed. Replacing [[eventtype]] with nothing gives LIKE '%%', which
                ' matches any non-null EventType.
                strSql = "Select " & strFields_EventList1 & " from eventlist WHERE EventEndDate >= GetDate()-1 AND (OrgEvent='true' OR IsPublic='true') AND EventType LIKE '%[[eventtype]]%' ORDER by EventDate ASC"
            Case "COMMUNITYEVENTS1"
                ' The event-list cases differ only in which flag column must be 'true'. Their date
                ' window, type filter and ordering are the same.
                strSql = "Select " & strFields_EventList1 & " from eventlist WHERE EventEndDate >= GetDate()-1 AND (IsPublic='true') AND EventType LIKE '%[[eventtype]]%' ORDER by EventDate ASC"
            Case "ORGANIZATIONEVENTS1"
                strSql = "Select " & strFields_EventList1 & " from eventlist WHERE EventEndDate >= GetDate()-1 AND (OrgEvent='true') AND EventType LIKE '%[[eventtype]]%' ORDER by EventDate ASC"
            Case "MEMBERSONLYEVENTS1"
                strSql = "Select " & strFields_EventList1 & " from eventlist WHERE EventEndDate >= GetDate()-1 AND (MembersOnly='true') AND EventType LIKE '%[[eventtype]]%' ORDER by EventDate ASC"
            Case "INTERNALEVENTS1"
                strSql = "Select " & strFields_EventList1 & " from eventlist WHERE EventEndDate >= GetDate()-1 AND (Internal='true') AND EventType LIKE '%[[eventtype]]%' ORDER by EventDate ASC"
            Case "EVENT1"
                ' [[eventid]] sits outside quotes, so the substituted value must be numeric SQL
                ' text.
                strSql = "Select " & strFields_EventList1 & " from eventlist WHERE EventID = [[eventid]]"
            Case "COUPONS1"
                ' The inner join drops coupons whose CouponTypeID has no coupontype row. Only
                ' approved coupons expiring after one day ago are returned.
                strSql = "select " & strFields_Coupon1 & " from coupon join coupontype on coupon.CouponTypeID = coupontype.CouponTypeID WHERE coupon.Approved = 'true' AND CouponType LIKE '%[[coupontype]]%' AND coupon.Expires > GetDate()-1"
            Case "COUPON1"
                strSql = "select " & strFields_Coupon1 & " from coupon join coupontype on coupon.CouponTypeID = coupontype.CouponTypeID WHERE CouponID = [[couponid]]"
            Case "NEWS1"
                ' StartDate <= GetDate()-1 means an article whose StartDate is today at midnight
                ' stays hidden until a full day after that moment. EndDate uses the same one-day
                ' window.
                strSql = "Select " & strFields_Newsarticle1 & " from newsarticles WHERE EndDate >= GetDate()-1 AND StartDate <= GetDate()-1 AND ArticleType LIKE '%[[articletype]]%' ORDER by ArticleDate DESC"
            Case "ARTICLE1"
                strSql = "Select " & strFields_Newsarticle1 & " from newsarticles WHERE ArticleID = [[articleid]]"
            Case "PROFILES1"
                ' A row passes if Inactive is 0, or if it is not the case that Inactive is 1 and
                ' DateInactive is already past. A profile flagged inactive with a future
                ' DateInactive is therefore returned until that moment.
                strSql = "SELECT " & strFields_Profiles1 & " FROM Profile WHERE (Inactive=0 OR NOT (Inactive=1 AND DateInactive < GetDate()))"
            Case "PROFILESUPDATEDSINCE1"
                ' [[startdate]] is placed inside quotes, so SQL Server converts the substituted
                ' text to compare it with DateChanged.
                strSql = "SELECT " & strFields_Profiles1 & " from Profile WHERE (Inactive=0 OR NOT (Inactive=1 AND DateInactive < GetDate())) AND DateChanged >= '[[startdate]]' "
            Case "RELATEDPROFILES1"
                ' The derived table tmp holds ProfileRelations rows for the relations of
                ' [[profileid]]. The token appears twice, so both occurrences need the same value.
                ' Relations whose RelationType begins with "former" are excluded.
                strSql = " SELECT " & strFields_RelatedProfiles1 & " from profile join (Select * from ProfileRelations where RelationID in (select profilerelations.RelationID from profilerelations where profilerelations.profileid=[[profileid]]) and profilerelations.profileid=[[profileid]])tmp on tmp.relProfileID = profile.ProfileID where not tmp.RelationType LIKE 'former%'"
                ' The OrgInd filter is appended after the WHERE clause, so it must come before
                ' ORDER BY. Any OrgIndValue not equal to "true" selects OrgInd = 0.
                If UseOrgInd Then
                    If OrgIndValue = "true" Then
                        strSql = strSql & " AND profile.OrgInd = 1"
                    Else
                        strSql = strSql & " AND profile.OrgInd = 0"
                    End If
                End If
                ' ORDER BY is appended last so it follows the optional OrgInd condition.
                strSql = strSql & " order by LastName, firstname"
            Case "MEMBERS1"
                strSql = "SELECT " & strFields_Profiles1 & " FROM Profile WHERE Member=1 AND (Inactive=0 OR NOT (Inactive=1 AND DateInactive < GetDate()))"
            Case "PROFILE1"
                ' [[profileids]] goes inside IN (...), so it expects a comma-separated list such
                ' as 12,15,40.
                strSql = "SELECT " & strFields_Profiles1 & " FROM Profile WHERE ProfileID IN ([[profileids]]) AND (Inactive=0 OR NOT (Inactive=1 AND DateInactive < GetDate()))"
            Case "CATEGORIES1"
                ' (1=1) lets every real condition begin with AND. This case compares flags to the
                ' strings 'true' and 'false', while the listing cases below use 1 and 0.
                strSql = "SELECT " & strFields_Listing_cats & " from Listing_View WHERE (1=1) AND Profile_Member = 1 AND Profile_InActive = 'false' AND Listing_Active = 'true' AND Listing_Weblisting = 'true'"
            Case "LISTINGS1"
                strSql = "Select " & strFields_Listing_listings & " from Listing_View WHERE (1=1) AND Listing_Active = 1 AND Listing_Weblisting = 1 AND (Profile_Inactive=0 OR NOT (Profile_Inactive=1 AND Profile_DateInactive < GetDate()))"
            Case "LISTINGSUPDATEDSINCE1"
                strSql = "Select " & strFields_Listing_listings & " from Listing_View WHERE (1=1) AND Listing_Active = 1 AND Listing_Weblisting = 1 AND (Profile_Inactive=0 OR NOT (Profile_Inactive=1 AND Profile_DateInactive < GetDate())) AND Listing_DateChanged >= '[[startdate]]'"
            Case "LISTINGSBYCATEGORYIDS1"
                ' Sorting Listing_PrimaryListing descending puts primary listings first within the
                ' category match.
                strSql = "Select " & strFields_Listing_listings & " from Listing_View WHERE (1=1) AND (ListingCategory_CategoryID in ([[categoryids]])) AND Profile_Member = 1 AND Profile_Inactive = 0 AND Listing_Active = 1 AND Listing_Weblisting = 1 Order By Listing_PrimaryListing DESC"
            Case "LISTINGSBYSUBCATEGORYIDS1"
                strSql = "Select " & strFields_Listing_listings & " from Listing_View WHERE (1=1) AND (ListingSubCategory_SubCategoryID in ([[subcategoryids]])) AND Profile_Member = 1 AND Profile_Inactive = 0 AND Listing_Active = 1 AND Listing_Weblisting = 1 Order By Listing_PrimaryListing DESC"
            Case "LISTING1"
                ' Unlike the other listing cases, no active, web-listing or member filter is
                ' applied, so any listed ID is returned.
                strSql = "Select " & strFields_Listing_listings & " from Listing_View WHERE (1=1) AND Listing_ListingID in ([[listingids]])"
            Case "USERS1"
                strSql = "SELECT " & strFields_Users1 & " From Users Join UserRoles on UserRoles.RoleID = Users.UserRoleID WHERE Inactive=0"
            Case "CONFIGSETTINGS1"
                strSql = "SELECT " & strFields_Configsettings1 & " From configsettings WHERE SettingGroup LIKE '%[[settinggroup]]%'"
            Case "WEBINPUT1"
                ' The query pages forward by response. For example, lastresponseid 40 and
                ' maxresults 10 return up to ten distinct responses with IDs above 40, in
                ' ascending order. The last ID returned is the next cursor. [[maxresults]] feeds
                ' TOP directly and [[pagename]] is quoted.
                strSql = "Select Top [[maxresults]] * from (Select Distinct ResponseID, ResponseDate from WebInput where PageName='[[pagename]]' And ResponseID > [[lastresponseid]])tmp Order By tmp.ResponseID ASC"
            Case "WEBINPUTRESPONSE1"
                ' Returns every question-and-response row stored under one ResponseID.
                strSql = "SELECT Question, Response FROM dbo.WebInput WHERE ResponseID = [[responseid]]"
        End Select

        Return strSql
    End Function

    ''' <summary>
    ''' Decrypts the key, then the greedy pattern "000.*010" spans from the first "000" to the last
    ''' "010". For example, the decrypted text "000abc010NEWS1" matches "000abc010", which becomes
    ''' "ABC". The result is Object because no return type is declared.
    ''' </summary>
    Public Shared Function GetPartnerNameFromEnCryptedApiKey(strApiKey As String)
        ' Stays Nothing if the decrypted text contains no match, and that Nothing is what gets
        ' returned.
        Dim strReturnValue As String
        Dim apiDeCryptRX As New System.Text.RegularExpressions.Regex("000.*010")
        For Each apiDeCryptRXmatch As System.Text.RegularExpressions.Match In apiDeCryptRX.Matches(WC_EncryptionManager.DeCryptString(strApiKey))
            ' Replace removes every "000" and "010" in the match, not only the outer markers. The
            ' loop keeps the value from the last match.
            strReturnValue = apiDeCryptRXmatch.ToString.Replace("000", "").Replace("010", "").ToUpper.Trim
        Next
        Return strReturnValue
    End Function

    Public Shared Function GetQueryNameFromEnCryptedApiKey(strApiKey As String)
        Dim strReturnValue As String
        ' Matches from the first "010" to the end of the line. For example, "000abc010NEWS1" gives
        ' "010NEWS1", which becomes "NEWS1" after the marker is removed and the text is
        ' upper-cased.
        Dim apiDeCryptRX As New System.Text.RegularExpressions.Regex("010.*")
        For Each apiDeCryptRXmatch As System.Text.RegularExpressions.Match In apiDeCryptRX.Matches(WC_EncryptionManager.DeCryptString(strApiKey))
            strReturnValue = apiDeCryptRXmatch.ToString.Replace("010", "").ToUpper.Trim
        Next
        Return strReturnValue
    End Function

    Public Shared Function GetEnCryptedApiKey(strPartnerName As String, strQueryName As String)
        ' Produces the layout both readers above expect. Upper-casing happens only when reading,
        ' so the encrypted text keeps the caller's casing.
        Return WC_EncryptionManager.EnCryptString("000" & strPartnerName & "010" & strQueryName)
    End Function

    ''' <summary>
    ''' Only five query names have a fixed key, and any other name returns "". REPORTMETA1 has a key
    ''' here but no case in GetSqlForNamedQuery, which returns "" for it.
    ''' </summary>
    Public Shared Function GetStaticEncryptedBelbenixInternalApiKey(ByVal strQueryName As String)
        Dim strApiKey As String = ""
        Select Case strQueryName
            Case "WEBMENU1"
                strApiKey = "WEBMENU1_API_KEY_PLACEHOLDER"
            Case "EVENTS1"
                strApiKey = "EVENTS1_API_KEY_PLACEHOLDER"
            Case "COUPONS1"
                strApiKey = "COUPONS1_API_KEY_PLACEHOLDER"
            Case "NEWS1"
                strApiKey = "NEWS1_API_KEY_PLACEHOLDER"
            Case "REPORTMETA1"
                strApiKey = "REPORTMETA1_API_KEY_PLACEHOLDER"
        End Select
        Return strApiKey
    End Function

    Public Shared Function GetBelbenixInternalApiName() As String
        Return "belbenixinternalapikey"
    End Function

    Public Shared Function GetCorpApiUrlForNamedQuery(ByVal strQueryName As String) As String
        ' Appends the fixed key for the query as the apikey value. An unrecognised query name
        ' produces an empty apikey parameter.
        Return "http://corp.example/callanix/external/wcpages/wcxml/api_ro.aspx?apikey=" & GetStaticEncryptedBelbenixInternalApiKey(strQueryName)
    End Function
End Class
