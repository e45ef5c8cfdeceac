' Builds the web portal profile used for one page request, from credentials, a login token or a
' profile ID. Each path loads the profile, its related profiles and its aff codes, and sets
' IsMemberOrRelatedToMember when the person or a primary relation is a member. Each path then
' writes a cookie that holds the profile ID. Only the credentials path also checks whether the
' profile may log in, sets the profile cookie and session, and records a login referral once per
' session. When nothing matches, the result is a new, unauthenticated WC_WebPortalProfile.
Imports System.Data.SqlClient
Imports System.DirectoryServices
Imports System.Data.SqlTypes
Imports System.Web
Imports System.Web.Script.Serialization
Imports WelviNo
Imports System.Security.Cryptography


''' <summary>
''' Every helper manager created here is given this object's ConnectionString before it is used.
''' </summary>
Public Class WC_WebPortalProfileManager
    Inherits WC_DataManagerBase

    ''' <summary>
    ''' Gets portal profile from WC_Logon object. We need fairly spartan profile information as this information will
    ''' be used to populate client objects and then discarded. Should only be used to find information that MUST be
    ''' newly populated per page and never cached.
    ''' </summary>
    Private Function GetWebPortalProfileFromWCLogon(Logon As WC_Logon) As WC_WebPortalProfile
        Dim CurrentWebProfile As New WC_WebPortalProfile
        ' A profile ID of zero or less skips all loading, so the caller gets back a default
        ' profile with IsAuthenticated left unset.
        If Logon.ProfileProfileID > 0 Then
            CurrentWebProfile.IsAuthenticated = True
            Dim ProfileManager As New WC_ProfileManager
            ProfileManager.ConnectionString = ConnectionString
            CurrentWebProfile.Profile = ProfileManager.GetProfileFromProfileID(Logon.ProfileProfileID)
            If CurrentWebProfile.Profile.Member = True Then
                CurrentWebProfile.IsMemberOrRelatedToMember = True
            End If
            ' The encrypted form of the numeric ID is stored on the profile next to the plain ID.
            CurrentWebProfile.Profile.EncryptedProfileID = WC_EncryptionManager.EnCryptString(CurrentWebProfile.Profile.ProfileId.ToString)

            Dim ProfileRelationList As List(Of WC_ProfileRelation)
            Dim ProfileRelationManager As New WC_ProfileRelationManager
            ProfileRelationManager.ConnectionString = ConnectionString
            ' The relation lookup takes a list of IDs, so the single logon ID is wrapped in a
            ' one-element list.
            ProfileRelationList = ProfileRelationManager.GetProfileRelationsListByProfileID(WC_ListHelper.ConvertIntegerToListOfInteger(Logon.ProfileProfileID))
            Dim ProfileIDList As New List(Of Integer)
            ' Every relation adds its related profile, but only a primary relation to a member
            ' sets the member flag. For example, a non-primary relation to a member is added to
            ' RelatedProfiles and leaves the flag unchanged.
            For Each ProfileRelation As WC_ProfileRelation In ProfileRelationList
                Dim NewProfile As WC_Profile = ProfileManager.GetProfileFromProfileID(ProfileRelation.RelProfileID)
                CurrentWebProfile.RelatedProfiles.Add(NewProfile)
                If ProfileRelation.PrimaryRelation = True AndAlso NewProfile.Member = True Then
                    CurrentWebProfile.IsMemberOrRelatedToMember = True
                End If
            Next

            Dim AffProManager As New WC_AffProManager
            AffProManager.ConnectionString = ConnectionString
            '================================================================================================
            'Now get any affcodes that are associated with the profile.
            '================================================================================================


            CurrentWebProfile.AffCodes = AffProManager.GetAffProListForProfileIDs(WC_ListHelper.ConvertIntegerToListOfInteger(Logon.ProfileProfileID))

        End If
        Return CurrentWebProfile
    End Function
    ''' <summary>
    ''' The cookie value is the profile ID as text. Expiry defaults to one day and is replaced by
    ''' MO_KeepLoginCookieDays from WebSettings when the response holds no cookie of that name. A
    ''' setting of 30 gives now plus 30 days, and 0 is treated as 1.
    ''' </summary>
    Private Sub AddCookie(ProfileID As Integer)
        If HttpContext.Current IsNot Nothing Then
            Dim WebPortalCookie As New HttpCookie(WC_LogonManager.WebPortalProfileCookieName)
            WebPortalCookie.Expires = DateTime.Now.AddDays(1)
            WebPortalCookie.Value = CStr(ProfileID)
            If HttpContext.Current.Response.Cookies(WC_LogonManager.WebPortalProfileCookieName) Is Nothing Then
                Dim CookieExpirationDays As Integer = 0
                Dim WCData As New WC_Data("")
                ' This query runs through WC_Data built with an empty string, not through this
                ' manager's ConnectionString.
                CookieExpirationDays = CInt(WCData.ExecuteScalarCommand("Select MO_KeepLoginCookieDays From WebSettings", WC_Data.ExpectedType.NumberType, Nothing, Nothing))
                WCData.Dispose()
                If CookieExpirationDays = 0 Then
                    CookieExpirationDays = 1
                End If
                WebPortalCookie.Expires = DateTime.Now.AddDays(CookieExpirationDays)

            End If
            HttpContext.Current.Response.AppendCookie(WebPortalCookie)
        End If
    End Sub
    ''' <summary>
    ''' A browser drops a cookie whose expiry has passed, so the cookie is replaced by an empty one
    ''' of the same name that expired yesterday.
    ''' </summary>
    Private Sub DeleteCookie()
        If HttpContext.Current IsNot Nothing AndAlso HttpContext.Current.Response.Cookies(WC_LogonManager.WebPortalProfileCookieName).Value IsNot Nothing Then
            Dim WebPortalCookie As New HttpCookie(WC_LogonManager.WebPortalProfileCookieName)
            WebPortalCookie.Expires = DateTime.Now.AddDays(-1)
            HttpContext.Current.Response.Cookies.Add(WebPortalCookie)
        End If
    End Sub
    ''' <summary>
    ''' The value is read from the response cookie collection, not the request. The result is 0 when
    ''' there is no HTTP context or no value, and CInt throws on non-numeric text.
    ''' </summary>
    Private Function GetProfileID() As Integer
        Dim ProfileID As Integer = 0
        If HttpContext.Current IsNot Nothing AndAlso HttpContext.Current.Response.Cookies(WC_LogonManager.WebPortalProfileCookieName).Value IsNot Nothing Then
            ProfileID = CInt(HttpContext.Current.Response.Cookies(WC_LogonManager.WebPortalProfileCookieName).Value)
        End If
        Return ProfileID
    End Function


    Public Function GetWebPortalProfile(Username As String, Password As String) As WC_WebPortalProfile
        Dim CurrentWebProfile As New WC_WebPortalProfile
        Dim LogonManager As New WC_LogonManager
        LogonManager.ConnectionString = ConnectionString
        Dim CurrentLogon As New WC_Logon
        Dim LogonList As List(Of WC_Logon)
        ' Only the first matching logon is used. The final two arguments are passed as False and
        ' an empty string.
        LogonList = WC_LogonManager.GetProfilesMatchingCredentials(Username, Password, False, "")
        If LogonList.Count > 0 Then
            CurrentLogon = LogonList.Item(0)
            ' A profile that matched but may not log in gets the empty profile back, and no
            ' cookie, session or referral is written.
            If WC_LogonManager.CanProfileLogin(CurrentLogon.ProfileProfileID) = False Then
                Return CurrentWebProfile
            End If


            CurrentWebProfile = GetWebPortalProfileFromWCLogon(CurrentLogon)
            ' The profile must be built first because each step below needs its ProfileId.
            AddCookie(CurrentWebProfile.Profile.ProfileId)
            WC_LogonManager.SetProfileCookie(CurrentWebProfile.Profile.ProfileId)
            WC_LogonManager.SetProfileSession(CurrentWebProfile.Profile.ProfileId)
            ' The referral is recorded last, after the session is set for this profile.
            RecordLogInReferral(CurrentWebProfile.Profile.ProfileId)

        End If

        Return CurrentWebProfile
    End Function
    Public Function GetWebPortalProfileFromToken(Token As String) As WC_WebPortalProfile
        Dim CurrentWebProfile As New WC_WebPortalProfile
        Dim LogonManager As New WC_LogonManager
        LogonManager.ConnectionString = ConnectionString
        Dim CurrentLogon As New WC_Logon
        CurrentLogon = LogonManager.GetLoginFromToken(Token)
        ' A token with no matching logon gives a profile ID of zero or less, so the empty profile
        ' is returned. A successful token login writes only the portal cookie: it does not set the
        ' profile cookie or session and records no referral.
        If CurrentLogon.ProfileProfileID > 0 Then
            CurrentWebProfile = GetWebPortalProfileFromWCLogon(CurrentLogon)
            AddCookie(CurrentWebProfile.Profile.ProfileId)
        End If
        Return CurrentWebProfile
    End Function
    Public Function GetWebPortalProfileFromProfileID(ProfileID As Integer) As WC_WebPortalProfile
        Dim CurrentWebProfile As New WC_WebPortalProfile
        ' The loading below repeats GetWebPortalProfileFromWCLogon. The difference is that it
        ' skips relations without a related ID and refreshes the cookie at the end.
        If ProfileID > 0 Then
            CurrentWebProfile.IsAuthenticated = True
            Dim ProfileManager As New WC_ProfileManager
            ProfileManager.ConnectionString = ConnectionString
            CurrentWebProfile.Profile = ProfileManager.GetProfileFromProfileID(ProfileID)
            If CurrentWebProfile.Profile.Member = True Then
                CurrentWebProfile.IsMemberOrRelatedToMember = True
            End If
            CurrentWebProfile.Profile.EncryptedProfileID = WC_EncryptionManager.EnCryptString(CurrentWebProfile.Profile.ProfileId.ToString)

            Dim ProfileRelationList As List(Of WC_ProfileRelation)
            Dim ProfileRelationManager As New WC_ProfileRelationManager
            ProfileRelationManager.ConnectionString = ConnectionString
            ProfileRelationList = ProfileRelationManager.GetProfileRelationsListByProfileID(WC_ListHelper.ConvertIntegerToListOfInteger(ProfileID))
            Dim ProfileIDList As New List(Of Integer)
            For Each ProfileRelation As WC_ProfileRelation In ProfileRelationList
                ' Relations whose RelProfileID is zero or less are skipped instead of being looked
                ' up.
                If ProfileRelation.RelProfileID > 0 Then
                    Dim NewProfile As WC_Profile = ProfileManager.GetProfileFromProfileID(ProfileRelation.RelProfileID)
                    CurrentWebProfile.RelatedProfiles.Add(NewProfile)
                    If ProfileRelation.PrimaryRelation = True AndAlso NewProfile.Member = True Then
                        CurrentWebProfile.IsMemberOrRelatedToMember = True
                    End If
                End If
            Next

            Dim AffProManager As New WC_AffProManager
            AffProManager.ConnectionString = ConnectionString
            '================================================================================================
            'Now get any affcodes that are associated with the profile.
            '================================================================================================


            CurrentWebProfile.AffCodes = AffProManager.GetAffProListForProfileIDs(WC_ListHelper.ConvertIntegerToListOfInteger(ProfileID))
            ' Any successful lookup by ID rewrites the portal cookie, which can extend its expiry.
            AddCookie(CurrentWebProfile.Profile.ProfileId)
        End If
        Return CurrentWebProfile
    End Function

    ''' <summary>
    ''' The session key holds the last profile ID recorded in this session. A repeat call for the
    ''' same ID exits early, while a different ID replaces it and records a new referral. Any
    ''' exception, including a missing HTTP context or session, ends the sub silently.
    ''' </summary>
    Public Sub RecordLogInReferral(ProfileID As Integer)
        ' We generally don't want to record referrals for the individual postbacks and ajax calls of a page on session start, so we check the session for recording referrals
        ' If the logon was recorded for this profile already we'll exit the sub.
        Try
            If HttpContext.Current.Session("WC_MembersOnlySessionReferralProfileID") IsNot Nothing Then
                If CInt(HttpContext.Current.Session("WC_MembersOnlySessionReferralProfileID")) = ProfileID Then
                    Exit Sub
                End If
            End If

            ' The key is set before the entry is added, so if the add fails, no retry happens for
            ' this profile in the same session.
            HttpContext.Current.Session("WC_MembersOnlySessionReferralProfileID") = ProfileID

            Dim ReferralManager As New WC_ReferralManager
            Dim Referral As New WC_Referral
            Referral.CouponID = 0
            Referral.ListingID = 0
            Referral.MembersOnly = True
            Referral.ReferralNotes = ""
            Referral.ProfileID = ProfileID
            ' Converting the time to a string and back under the current culture drops fractions
            ' of a second.
            Referral.ReferralDate = CDate(DateTime.Now.ToString)
            Referral.ReferralType = "ML"
            Referral.UserName = "Web"
            Referral.BCRequestID = 0
            Referral.ContentID = 0
            Referral.ControlName = ""
            ' The page name is only the file name of the requested physical path, so a request for
            ' members/home.aspx records home.aspx.
            Referral.PageName = IO.Path.GetFileName(HttpContext.Current.Request.PhysicalPath)

            ReferralManager.AddReferralSummaryEntry(Referral, "", False)
        Catch ex As Exception

        End Try

    End Sub

End Class
