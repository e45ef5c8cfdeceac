' Authenticates portal profiles and admin-side users against the profile and users tables, and
' carries the result between requests in encrypted pipe-delimited tokens, cookies and session
' entries. Credential lookups build SQL text and map rows through MapDataReaderToObject into
' WC_Logon objects. The GetFirstValid methods then pick one ID, which CreateLogonToken packs with
' an expiry stamp and a site identifier. GetLoginFromToken, IsTokenValid and their relatives
' decrypt and split that text again, so field order and the 12-character stamp must stay aligned
' across all of them. GetAuthenticatedUserNum tries an identity-server access token, a
' query-string token, the session, a plain cookie and a token cookie in turn, then refreshes state
' or redirects to login; Logout expires the user, profile, token and access-token cookies and
' abandons the session.
Option Explicit On
Imports System.Data.SqlClient
Imports System.DirectoryServices
Imports WelviNo
Imports System.IO
Imports System.Web
Imports System.Web.Security
Imports System.Net

Public Class WC_LogonManager
    Inherits WC_DataManagerBase

    ''' <summary>
    ''' Layout of the 12-character expiry stamp at the front of a token: two digits each for minute,
    ''' hour, day and month, then a four-digit year. CreateLogonToken and GetNewTokenFromOldToken
    ''' write the same pattern as a literal, so all three must change together or ParseExact will
    ''' reject every stamp.
    ''' </summary>
    Dim mstr_DateFormat As String = "mmHHddMMyyyy"
    ''' <summary>
    ''' Result list and flag that GetProfilesMatchingCredentials reads and assigns on the
    ''' WC_LogonManager instance it creates inside each call; the users pair below works the same
    ''' way for GetUsersMatchingCredentials.
    ''' </summary>
    Private obj_ValidProfiles As New List(Of WC_Logon)
    Private bol_ProfilesListAlreadyRequested As Boolean = False

    Private obj_ValidUsers As New List(Of WC_Logon)
    Private bol_UsersListAlreadyRequested As Boolean = False

    ''' <summary>
    ''' Names under which the identity-server access and id tokens may arrive, as cookies, request
    ''' headers or query parameters. The two expires cookies hold a short date string that
    ''' HasIdentityServerAccessToken and HasIdentityServerIdToken parse to decide whether the
    ''' matching token cookie still counts.
    ''' </summary>
    Private Shared _identityServerAccessTokenCookieName As String = "wl-api-legacy-access-token"
    Private Shared _identityServerIdTokenCookieName As String = "wl-api-legacy-id-token"
    Private Shared _identityServerAccessTokenHeaderName As String = "access_token"
    Private Shared _identityServerIdTokenHeaderName As String = "id_token"
    Private Shared _identityServerAccessTokenUrlParamName As String = "access_token"
    Private Shared _identityServerIdTokenUrlParamName As String = "id_token"
    Private Shared _identityServerAccessTokenExpiresCookieName As String = "wl-api-legacy-access-token-expires"
    Private Shared _identityServerIdTokenExpiresCookieName As String = "wl-api-legacy-id-token-expires"


    ''' <summary>
    ''' Fixed key strings used for session entries and cookies; the Set methods,
    ''' GetAuthenticatedUserNum and Logout all look values up by these exact texts, so changing one
    ''' leaves anything already stored under the old key unread and uncleared.
    ''' </summary>
    Public Shared ReadOnly Property SessionTokenItemName() As String
        Get
            Return "Belbenix_AuthenticatedAs"
        End Get

    End Property

    ''' <summary>
    ''' Cookie name for the encrypted logon token written by SetUserTokenCookie and read back by
    ''' GetUserNumFromUserTokenCookie, the last fallback in GetAuthenticatedUserNum.
    ''' </summary>
    Public Shared ReadOnly Property WC_WebClient_TokenName() As String
        Get
            Return "WC_WebClientCookie"
        End Get

    End Property

    Public Shared ReadOnly Property UserProfileIdTokenItemName() As String
        Get
            Return "Belbenix_UserProfileID"
        End Get

    End Property

    Public Shared ReadOnly Property UserLevelTokenItemName() As String
        Get
            Return "Belbenix_UserLevel"
        End Get

    End Property

    ''' <summary>
    ''' One key serves two stores: the session entry set by SetUserSession and the plain user-number
    ''' cookie set by SetUserCookie.
    ''' </summary>
    Public Shared ReadOnly Property UserNumTokenItemName() As String
        Get
            Return "Belbenix_UserNum"
        End Get

    End Property

    Public Shared ReadOnly Property UserNameTokenItemName() As String
        Get
            Return "Belbenix_Username"
        End Get

    End Property

    Public Shared ReadOnly Property UserEmailAddressTokenItemName() As String
        Get
            Return "Belbenix_UserEmail"
        End Get

    End Property

    ''' <summary>
    ''' Name of the profile cookie written by SetProfileCookie, which may carry a parent-domain
    ''' Domain attribute; Logout therefore expires it both host-only and on that parent domain.
    ''' </summary>
    Public Shared ReadOnly Property ProfileProfileIDTokenItemName() As String
        Get
            Return "Belbenix_ProfileID"
        End Get

    End Property

    Public Shared ReadOnly Property ProfileFirstNameTokenItemName() As String
        Get
            Return "Belbenix_FirstName"
        End Get

    End Property

    Public Shared ReadOnly Property ProfileLastNameTokenItemName() As String
        Get
            Return "Belbenix_LastName"
        End Get

    End Property

    Public Shared ReadOnly Property ProfileEmailTokenItemName() As String
        Get
            Return "Belbenix_Email"
        End Get

    End Property

    Public Shared ReadOnly Property WebPortalProfileCookieName() As String
        Get
            Return "WC_ProfileID"
        End Get
    End Property

    Public Shared ReadOnly Property SingleSignOnEmailTokenItemName() As String
        Get
            Return "Belbenix_SingleSignOn_Email"
        End Get
    End Property
    ''' <summary>
    ''' Returns the same text as _identityServerAccessTokenCookieName, and the next property matches
    ''' the access-token expires cookie, so Logout's clearing of these two names also drops the
    ''' identity-server access token; the id-token cookie names are not in Logout's lists.
    ''' </summary>
    Public Shared ReadOnly Property LegacyApiTokenItemName() As String
        Get
            Return "wl-api-legacy-access-token"
        End Get
    End Property
    Public Shared ReadOnly Property LegacyApiTokenExpiresItemName() As String
        Get
            Return "wl-api-legacy-access-token-expires"
        End Get
    End Property

    ''' <summary>
    ''' The aliases here must match the names MapDataReaderToObject checks for, because that mapper
    ''' copies a value only when a column with that exact alias is present in the reader.
    ''' </summary>
    Public Shared Function ProfileFieldsToReturn() As String
        Return "Profile.ProfileID As ProfileProfileID,Profile.UserName as ProfileUserName,Profile.Email As ProfileEmailAddress,Profile.Password As ProfilePassword,Profile.FirstName As ProfileFirstName,Profile.LastName As ProfileLastName,Profile.OrgName As ProfileOrgName,Profile.Member As ProfileMember"
    End Function

    ''' <summary>
    ''' Same aliasing rule as ProfileFieldsToReturn; the Users prefix keeps these columns apart from
    ''' the profile columns that share the WC_Logon object.
    ''' </summary>
    Public Shared Function UsersFieldsToReturn() As String
        Return "Users.UserNum As UsersUserNum ,Users.UserName As UsersUserName,Users.Email As UsersEmailAddress,Users.Pass As UsersPassword ,Users.FullName As UsersFullName,Users.LevelCode As UsersLevelCode,Users.Role As UsersRole,Users.DepartmentID As UsersDepartmentID,Users.SubDepartmentID As UsersSubDepartmentID"
    End Function

    ''' <summary>
    ''' Returns every profile row whose user name or email equals UserNameProvided, optionally also
    ''' requiring the password, as WC_Logon objects with profile fields filled. An empty
    ''' PasswordProvided drops the password condition entirely, so the match is then on the name
    ''' alone; callers that authenticate must pass the password.
    ''' </summary>
    Public Shared Function GetProfilesMatchingCredentials(ByVal UserNameProvided As String, ByVal PasswordProvided As String, Optional ByVal GetInactiveProfile As Boolean = False, Optional ByVal ConnectionString As String = "") As List(Of WC_Logon)
        Dim ClassInstance As New WC_LogonManager
        If ClassInstance.bol_ProfilesListAlreadyRequested = True Then
            Return CType(ClassInstance.obj_ValidProfiles, List(Of WC_Logon))
        Else
            Dim MyItems As New List(Of WC_Logon)
            Try

                Dim strWhere As String = ""

                Dim strPasswordWhere As String = ""

                ' Both name columns and the password are compared only against non-empty stored
                ' values, so a blank column never matches, even when the supplied text is blank.
                If PasswordProvided <> "" Then
                    strPasswordWhere = " AND Profile.Password <> '' And Profile.Password = " & WC_Data.GetStringSQLValue(PasswordProvided) & ""
                End If

                ' For UserNameProvided amy with a password the clause reads (((UserName <> '' And
                ' UserName = 'amy') OR (Email <> '' And Email = 'amy')) AND Password <> '' And
                ' Password = value), each value formatted by WC_Data.GetStringSQLValue; the outer
                ' parentheses keep the OR from escaping the AND added below.
                strWhere &= "(((Profile.UserName <> '' And Profile.UserName = " & WC_Data.GetStringSQLValue(UserNameProvided) & _
                ") OR (Profile.Email <> '' And Profile.Email = " & WC_Data.GetStringSQLValue(UserNameProvided) & ")) " & _
                strPasswordWhere & ")"

                ' Unless inactive profiles are requested, a profile passes when it is active or is
                ' marked inactive with a DateInactive still in the future, so a deactivation takes
                ' effect only once that date passes on the database server's clock.
                If GetInactiveProfile = False Then
                    strWhere &= " AND "
                    strWhere &= "(Profile.Inactive = 0 OR (Profile.Inactive = 1 AND Profile.DateInactive > GetDate()))"
                End If

                Dim sql As String = "SELECT " & ProfileFieldsToReturn() & " FROM profile WHERE " & strWhere & ""


                Dim db As WC_Data
                If ConnectionString = "" Then
                    db = New WC_Data("")
                Else
                    db = New WC_Data(ConnectionString)
                End If

                db.OpenDataReader(sql, CommandType.Text, Nothing)

                ' Every row is read before CloseDataReader; a query with no matches produces an
                ' empty list, not Nothing.
                Do While db.DataReader.Read = True
                    Dim obj As New WC_Logon
                    MapDataReaderToObject(db.DataReader, obj)
                    obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    MyItems.Add(obj)
                Loop
                db.CloseDataReader()

            Catch ex As Exception
                Throw ex
            End Try
            ClassInstance.obj_ValidProfiles = MyItems
            Return MyItems
        End If
    End Function

    ''' <summary>
    ''' Users-table counterpart of GetProfilesMatchingCredentials: name or email must equal
    ''' UserNameProvided and the password is compared only when supplied. Unlike the profile query,
    ''' rows with an empty stored name or email are not excluded, so a blank UserNameProvided can
    ''' match them.
    ''' </summary>
    Public Shared Function GetUsersMatchingCredentials(ByVal UserNameProvided As String, ByVal PasswordProvided As String, Optional ByVal ConnectionString As String = "") As List(Of WC_Logon)
        Dim ClassInstance As New WC_LogonManager
        If ClassInstance.bol_UsersListAlreadyRequested = True Then
            Return CType(ClassInstance.obj_ValidUsers, List(Of WC_Logon))
        Else
            Dim MyItems As New List(Of WC_Logon)
            Try
                Dim strWhere As String = ""
                Dim strPasswordWhere As String = ""

                If PasswordProvided <> "" Then
                    strPasswordWhere = " AND Users.Pass = " & WC_Data.GetStringSQLValue(PasswordProvided) & ""
                End If
                strWhere &= "((Users.UserName = " & WC_Data.GetStringSQLValue(UserNameProvided) & _
                " OR Users.Email = " & WC_Data.GetStringSQLValue(UserNameProvided) & ") " & strPasswordWhere & " )"

                ' There is no option to include inactive users here; a user counts while Inactive
                ' is 0 or while its DateInactive lies ahead of the database server's current time.
                strWhere &= " AND "
                strWhere &= "(Users.Inactive = 0 OR (Users.Inactive = 1 AND Users.DateInactive > GetDate()))"

                Dim sql As String = "SELECT " & UsersFieldsToReturn() & " FROM users WHERE " & strWhere & ""

                Dim db As WC_Data
                If ConnectionString = "" Then
                    db = New WC_Data("")
                Else
                    db = New WC_Data(ConnectionString)
                End If

                db.OpenDataReader(sql, CommandType.Text, Nothing)

                Do While db.DataReader.Read = True
                    Dim obj As New WC_Logon
                    MapDataReaderToObject(db.DataReader, obj)
                    obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    MyItems.Add(obj)
                Loop
                db.CloseDataReader()
            Catch ex As Exception
                Throw ex
            End Try
            ClassInstance.obj_ValidUsers = MyItems
            Return MyItems
        End If
    End Function

    ''' <summary>
    ''' Looks up profiles by primary key; the integer is written straight into the SQL text, and an
    ''' unknown ID gives an empty list.
    ''' </summary>
    Public Shared Function GetProfilesMatchingProfileID(ByVal profileid As Integer, Optional ByVal ConnectionString As String = "") As List(Of WC_Logon)
        Dim ClassInstance As New WC_LogonManager
        Dim MyItems As New List(Of WC_Logon)
        Try

            Dim sql As String = "SELECT " & ProfileFieldsToReturn() & " FROM profile WHERE profile.ProfileID = " & profileid.ToString & ""

            Dim db As WC_Data
            If ConnectionString = "" Then
                db = New WC_Data("")
            Else
                db = New WC_Data(ConnectionString)
            End If

            db.OpenDataReader(sql, CommandType.Text, Nothing)

            Do While db.DataReader.Read = True
                Dim obj As New WC_Logon
                MapDataReaderToObject(db.DataReader, obj)
                obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                MyItems.Add(obj)
            Loop

            db.CloseDataReader()

        Catch ex As Exception
            Throw ex
        End Try
        Return MyItems
    End Function

    ''' <summary>
    ''' Users-table lookup by primary key, built the same way as GetProfilesMatchingProfileID and
    ''' returning an empty list for an unknown number.
    ''' </summary>
    Public Shared Function GetUsersMatchingUserNum(ByVal usernum As Integer, Optional ByVal ConnectionString As String = "") As List(Of WC_Logon)
        Dim ClassInstance As New WC_LogonManager
        Dim MyItems As New List(Of WC_Logon)
        Try
            Dim sql As String = "SELECT " & UsersFieldsToReturn() & " FROM users WHERE users.UserNum = " & usernum.ToString & ""

            Dim db As WC_Data
            If ConnectionString = "" Then
                db = New WC_Data("")
            Else
                db = New WC_Data(ConnectionString)
            End If

            db.OpenDataReader(sql, CommandType.Text, Nothing)

            Do While db.DataReader.Read = True
                Dim obj As New WC_Logon
                MapDataReaderToObject(db.DataReader, obj)
                obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                MyItems.Add(obj)
            Loop

            db.CloseDataReader()

        Catch ex As Exception
            Throw ex
        End Try
        Return MyItems
    End Function
    ''' <summary>
    ''' Resolves a user name or email to a usable email address, preferring the users table and
    ''' falling back to the profile table only when no user row has one. A value counts as usable
    ''' when it is non-empty and contains both an at sign and a dot; when several rows qualify, the
    ''' last one read wins because the loop never stops early. Returns an empty string when nothing
    ''' qualifies; database errors propagate.
    ''' </summary>
    Public Function GetEmailAddressMatchingInput(ByVal UserNameOrEmail As String, Optional ByVal ConnectionString As String = "") As String
        Dim strEmailAddressToReturn As String = ""

        'First look for the email address on the users table
        'Next look on the profile table.
        Dim MyItems As New List(Of WC_Logon)

        Try
            Dim db As WC_Data
            If ConnectionString = "" Then
                db = New WC_Data("")
            Else
                db = New WC_Data(ConnectionString)
            End If


            Dim sql As String = "SELECT " & WC_LogonManager.UsersFieldsToReturn() & " FROM users WHERE users.UserName = " & _
            WC_Data.GetStringSQLValue(UserNameOrEmail) & " OR users.Email = " & WC_Data.GetStringSQLValue(UserNameOrEmail) & ""

            db.OpenDataReader(sql, CommandType.Text, Nothing)

            Do While db.DataReader.Read = True
                Dim obj As New WC_Logon
                WC_LogonManager.MapDataReaderToObject(db.DataReader, obj)

                obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()

                MyItems.Add(obj)
            Loop
            db.CloseDataReader()


            For Each itm As WC_Logon In MyItems
                If itm.UsersEmailAddress <> "" And itm.UsersEmailAddress.Contains("@") = True And itm.UsersEmailAddress.Contains(".") = True Then
                    strEmailAddressToReturn = itm.UsersEmailAddress
                End If
            Next

            ' The same WC_Data object is reused for the second query, which is possible because
            ' the first reader was closed above.
            If strEmailAddressToReturn = "" Then
                sql = "SELECT " & WC_LogonManager.ProfileFieldsToReturn() & " FROM profile WHERE profile.UserName = " & _
                WC_Data.GetStringSQLValue(UserNameOrEmail) & " OR profile.Email = " & WC_Data.GetStringSQLValue(UserNameOrEmail) & ""

                db.OpenDataReader(sql, CommandType.Text, Nothing)

                Do While db.DataReader.Read = True
                    Dim obj As New WC_Logon
                    WC_LogonManager.MapDataReaderToObject(db.DataReader, obj)

                    obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()

                    MyItems.Add(obj)
                Loop
                db.CloseDataReader()

                For Each itm As WC_Logon In MyItems
                    If itm.ProfileEmailAddress <> "" And itm.ProfileEmailAddress.Contains("@") = True And itm.ProfileEmailAddress.Contains(".") = True Then
                        strEmailAddressToReturn = itm.ProfileEmailAddress
                    End If
                Next
            End If

        Catch ex As Exception
            Throw ex
        End Try

        If strEmailAddressToReturn <> "" Then
            Return strEmailAddressToReturn
        Else
            Return ""
        End If

    End Function

    ''' <summary>
    ''' Copies each known alias from the current row into obj only when the reader exposes that
    ''' column, which lets one mapper serve both the profile and the users queries; properties
    ''' without a matching column keep whatever value the WC_Logon already had. The reader must
    ''' already be positioned on a row, and integer and boolean columns must hold values CInt and
    ''' CBool can convert.
    ''' </summary>
    Public Shared Sub MapDataReaderToObject(ByVal DataReader As SqlClient.SqlDataReader, ByVal obj As WC_Logon)

        If WC_Data.DataReaderHasColumn("ProfileEmailAddress", DataReader) = True Then
            obj.ProfileEmailAddress = CStr(WC_Data.GetDataReaderItemValue("ProfileEmailAddress", DataReader))
        End If

        If WC_Data.DataReaderHasColumn("ProfileFirstName", DataReader) = True Then
            obj.ProfileFirstName = CStr(WC_Data.GetDataReaderItemValue("ProfileFirstName", DataReader))
        End If

        If WC_Data.DataReaderHasColumn("ProfileProfileID", DataReader) = True Then
            obj.ProfileProfileID = CInt(WC_Data.GetDataReaderItemValue("ProfileProfileID", DataReader))
        End If

        If WC_Data.DataReaderHasColumn("ProfileLastName", DataReader) = True Then
            obj.ProfileLastName = CStr(WC_Data.GetDataReaderItemValue("ProfileLastName", DataReader))
        End If

        If WC_Data.DataReaderHasColumn("ProfileMember", DataReader) = True Then
            obj.ProfileMember = CBool(WC_Data.GetDataReaderItemValue("ProfileMember", DataReader))
        End If

        If WC_Data.DataReaderHasColumn("ProfilePassword", DataReader) = True Then
            obj.ProfilePassword = CStr(WC_Data.GetDataReaderItemValue("ProfilePassword", DataReader))
        End If

        If WC_Data.DataReaderHasColumn("ProfileUserName", DataReader) = True Then
            obj.ProfileUserName = CStr(WC_Data.GetDataReaderItemValue("ProfileUserName", DataReader))
        End If

        If WC_Data.DataReaderHasColumn("ProfileOrgName", DataReader) = True Then
            obj.ProfileOrgName = CStr(WC_Data.GetDataReaderItemValue("ProfileOrgName", DataReader))
        End If

        If WC_Data.DataReaderHasColumn("UsersEmailAddress", DataReader) = True Then
            obj.UsersEmailAddress = CStr(WC_Data.GetDataReaderItemValue("UsersEmailAddress", DataReader))
        End If

        If WC_Data.DataReaderHasColumn("UsersFullName", DataReader) = True Then
            obj.UsersFullName = CStr(WC_Data.GetDataReaderItemValue("UsersFullName", DataReader))
        End If

        If WC_Data.DataReaderHasColumn("UsersLevelCode", DataReader) = True Then
            obj.UsersLevelCode = CStr(WC_Data.GetDataReaderItemValue("UsersLevelCode", DataReader))
        End If

        If WC_Data.DataReaderHasColumn("UsersPassword", DataReader) = True Then
            obj.UsersPassword = CStr(WC_Data.GetDataReaderItemValue("UsersPassword", DataReader))
        End If

        If WC_Data.DataReaderHasColumn("UsersRole", DataReader) = True Then
            obj.UsersRole = CStr(WC_Data.GetDataReaderItemValue("UsersRole", DataReader))
        End If

        If WC_Data.DataReaderHasColumn("UsersSubDepartmentID", DataReader) = True Then
            obj.UsersSubDepartmentID = CInt(WC_Data.GetDataReaderItemValue("UsersSubDepartmentID", DataReader))
        End If

        If WC_Data.DataReaderHasColumn("UsersUserName", DataReader) = True Then
            obj.UsersUserName = CStr(WC_Data.GetDataReaderItemValue("UsersUserName", DataReader))
        End If

        If WC_Data.DataReaderHasColumn("UsersUserNum", DataReader) = True Then
            obj.UsersUserNum = CInt(WC_Data.GetDataReaderItemValue("UsersUserNum", DataReader))
        End If

        If WC_Data.DataReaderHasColumn("UsersDepartmentID", DataReader) = True Then
            obj.UsersDepartmentID = CInt(WC_Data.GetDataReaderItemValue("UsersDepartmentID", DataReader))
        End If

    End Sub

    Public Function GetErrorIfUserNameIsNotComplex(ByVal username As String) As String

        Dim strToReturn As String = ""

        If username.Contains("@") = True And username.Contains(".") = True Then
            If username.Length() >= 6 Then
            Else
                strToReturn = "Email Address must be at least 6 characters.<br/>"
            End If
        Else
            strToReturn = "Email address is not valid.<br/>"
        End If

        Return strToReturn

    End Function

    ''' <summary>
    ''' Only a password shorter than 3 characters produces the message; any longer password returns
    ''' an empty string.
    ''' </summary>
    Public Function GetErrorIfPasswordIsNotComplex(ByVal password As String) As String

        Dim strToReturn As String = ""

        If password.Length() >= 3 Then
        Else
            strToReturn = "Password must be at least 6 characters.<br/>"
        End If

        Return strToReturn

    End Function

    ''' <summary>
    ''' Any profile returned by WC_ProfileManager.GetProfilesByEmail for the name produces the
    ''' message; the loop exits after the first, so one or many existing profiles give the same
    ''' text.
    ''' </summary>
    Public Function GetErrorIfUserNameIsNotUnique(ByVal username As String) As String

        Dim strToReturn As String = ""

        Dim mgrProfile As New WC_ProfileManager
        Dim Profiles As New List(Of WC_Profile)
        Profiles = mgrProfile.GetProfilesByEmail(username)

        For Each itm As WC_Profile In Profiles
            strToReturn = "An account already exists in our system with those credentials.  If you continue having issues signing in, please contact the site administrator."
            Exit For
        Next

        Return strToReturn

    End Function

    ''' <summary>
    ''' Looks for active users whose user name or email equals the address, with no password check.
    ''' A single match is acceptable; only two or more produce the message.
    ''' </summary>
    Public Function GetErrorIfEmailIsNotUnique(ByVal email As String) As String

        Dim strToReturn As String = ""

        Dim MyUsers As New List(Of WC_Logon)
        Dim MyProfiles As New List(Of WC_Logon)
        Dim MyUsers2 As List(Of WC_Logon) = WC_LogonManager.GetUsersMatchingCredentials(email, "", "")

        If MyUsers2.Count > 1 Then
            strToReturn = "Our system shows more than one active account using that email address.  If you continue having issues signing in, please contact the site administrator."
        End If

        Return strToReturn

    End Function

    ''' <summary>
    ''' With no argument this returns the application's initial catalog exactly as stored; a
    ''' supplied identifier is lowercased and trimmed instead. The token checks compare identifiers
    ''' ignoring case, so either form works there.
    ''' </summary>
    Public Shared Function GetUniqueSiteIdentifier(Optional ByVal identifier As String = "") As String

        Dim strToReturn As String = WC_ApplicationManager.ApplicationInstance.InitialCatalog

        If identifier <> "" Then
            strToReturn = identifier.ToString.ToLower.Trim
        End If

        Return strToReturn

    End Function

    ''' <summary>
    ''' Builds a 60-minute logon token from the profile's own stored credentials, using the user
    ''' name when present and otherwise the email. Nothing is issued unless GetProfile returned the
    ''' requested ID and both a password and a name exist; otherwise the result is an empty string.
    ''' </summary>
    Public Function CreateLogonTokenForPortal(ByVal ProfileID As Integer) As String

        Dim MyProfile As WC_Profile = WC_ProfileManager.GetProfile(ProfileID, "")

        Dim strToReturn As String = ""

        Dim strUsername As String = ""

        If MyProfile.UserName.Trim <> "" Then
            strUsername = MyProfile.UserName.Trim
        Else
            strUsername = MyProfile.Email.Trim
        End If

        If MyProfile.ProfileId = ProfileID And MyProfile.Password <> "" And strUsername <> "" Then
            strToReturn = CreateLogonToken(strUsername, MyProfile.Password, 60)
        End If

        Return strToReturn

    End Function

    ''' <summary>
    ''' Issues a 15-minute token for a known user number with an empty password. Passing UserNum
    ''' makes CreateLogonToken skip its credential lookups, so the given ProfileID is stored as is;
    ''' a UserNum of zero or less returns an empty string.
    ''' </summary>
    Public Function CreateLogonTokenForWebClient(ByVal UserNum As Integer, ByVal ProfileID As Integer, ByVal UserName As String) As String

        Dim strToReturn As String = ""

        If UserNum > 0 Then
            strToReturn = CreateLogonToken(UserName, "", 15, , ProfileID, UserNum)
        End If

        Return strToReturn

    End Function



    ''' <summary>
    ''' Loads the user through WC_UserManager with this instance's ConnectionString and wraps its
    ''' name and password in a 10-minute token. Because UserNum is passed on, the name and password
    ''' are stored in the token but not checked against the database.
    ''' </summary>
    Public Function CreateLogonTokenFromUserNum(ByVal UserNum As Integer) As String

        'First get the user info for the UserNum
        Dim strToReturn As String = ""

        If UserNum > 0 Then
            Dim mgrUser As New WC_UserManager
            mgrUser.ConnectionString = ConnectionString
            Dim obj As WC_User = mgrUser.GetUser(UserNum)

            strToReturn = CreateLogonToken(obj.UserName, obj.Pass, 10, , , UserNum)

        End If

        Return strToReturn

    End Function

    ''' <summary>
    ''' Creates the encrypted logon token used across the portal and web client. When neither ID is
    ''' supplied it authenticates the credentials itself, first against users and then, if allowed,
    ''' against profiles, so both IDs can end up set. The token is issued when either ID is
    ''' positive; otherwise an empty string is returned.
    ''' </summary>
    Public Function CreateLogonToken(ByVal username As String, ByVal password As String, Optional ByVal ExpireMinutes As Integer = 10, Optional ByVal GetInactiveProfile As Boolean = False, Optional ByVal ProfileID As Integer = 0, Optional ByVal UserNum As Integer = 0, Optional ByVal SiteInitialCatalog As String = "", Optional ByVal ConnectionString As String = "", Optional ByVal AllowProfileCredentials As Boolean = True) As String

        Dim intProfileID As Integer = ProfileID
        Dim intUserNum As Integer = UserNum
        Dim bolAuthenticateAsAdmin As Boolean = False

        ' SiteInitialCatalog replaces the default identifier without the lowercasing
        ' GetUniqueSiteIdentifier applies to explicit values; validation lowercases both sides, so
        ' case does not matter later.
        Dim strUniqueSiteIdentifier As String = GetUniqueSiteIdentifier()
        If SiteInitialCatalog <> "" Then
            strUniqueSiteIdentifier = SiteInitialCatalog
        End If

        Dim strConnectionString As String = ""
        If ConnectionString <> "" Then
            strConnectionString = ConnectionString
        End If

        ' Lookups run only when both IDs are zero; if a caller supplies either one, no credential
        ' is checked and the given IDs go straight into the token.
        If intUserNum = 0 And intProfileID = 0 Then
            If intUserNum = 0 Then
                intUserNum = GetFirstValidUserID(username, password, strConnectionString)
            End If

            If intProfileID = 0 Then
                If AllowProfileCredentials = True Then
                    intProfileID = GetFirstValidProfileID(username, password, GetInactiveProfile, strConnectionString)
                End If
            End If
        End If

        Dim bolIsValidUserName As Boolean = False

        ' A positive ID from either source is enough; for example credentials matching only a
        ' profile give UserNum 0 and ProfileID 17, and the token is still issued.
        If intProfileID > 0 Then
            bolIsValidUserName = True
        End If

        If intUserNum > 0 Then
            bolIsValidUserName = True
        End If


        'Now check to see if the users password is the same as the supplied password
        If bolIsValidUserName = True Then
            ' The plain text has seven pipe-separated fields: expiry, user number, profile ID,
            ' site identifier, user name, password, and the admin flag, which this method always
            ' writes as False. With user 42, no profile, site abc, name amy and no password it
            ' reads as the 12-digit UTC stamp followed by |42|0|abc|amy||False. Readers pick
            ' fields by position, so a pipe inside the name or password would shift them.
            Dim strToReturn As String = CType(DateTime.UtcNow.AddMinutes(ExpireMinutes).ToString("mmHHddMMyyyy"), String) & _
                        "|" & intUserNum & "|" & intProfileID & "|" & strUniqueSiteIdentifier & "|" & username & "|" & password & "|" & bolAuthenticateAsAdmin.ToString
            Return WC_QueryStringHelper.EncodeAndEncryptString(strToReturn)
        Else
            Return ""
        End If

    End Function

    ''' <summary>
    ''' Decrypts a token and fills a WC_Logon by field position, without checking expiry or site;
    ''' GetAuthenticatedUserNum and GetUserNumFromUserTokenCookie call IsTokenValid first. An empty
    ''' token, or one that decrypts to an empty string, yields a fresh WC_Logon. Fewer than five
    ''' fields leave it unfilled, and a non-numeric ID field raises an exception carrying the
    ''' original token text.
    ''' </summary>
    Public Function GetLoginFromToken(ByVal token As String) As WC_Logon

        Dim strToReturn As New WC_Logon
        Dim strTokenToDecrypt As String = token

        If strTokenToDecrypt <> "" Then
            strTokenToDecrypt = WC_QueryStringHelper.DecryptAndDecodeString(strTokenToDecrypt)
        End If

        If strTokenToDecrypt <> "" Then
            Try
                Dim strArray() As String = Split(strTokenToDecrypt, "|")

                ' The token holds a single name, so field 4 is copied into all four user-name and
                ' email properties; GetEmailFromToken later reads it back from
                ' ProfileEmailAddress.
                If strArray.Length > 4 Then
                    strToReturn.UsersUserNum = CInt(strArray(1))
                    strToReturn.ProfileProfileID = CInt(strArray(2))
                    strToReturn.UsersEmailAddress = CStr(strArray(4))
                    strToReturn.ProfileEmailAddress = CStr(strArray(4))
                    strToReturn.UsersUserName = CStr(strArray(4))
                    strToReturn.ProfileUserName = CStr(strArray(4))

                    ' The password is the sixth field; a five-field token leaves both password
                    ' properties untouched.
                    If strArray.Length > 5 Then
                        strToReturn.UsersPassword = CStr(strArray(5))
                        strToReturn.ProfilePassword = CStr(strArray(5))

                        If CInt(strArray(2)) > 0 Then
                            strToReturn.ProfilePassword = CStr(strArray(5))
                        End If

                    End If

                End If

            Catch ex As Exception
                Throw New Exception("Invalid Token: " & token)
            End Try
        End If


        Return strToReturn

    End Function

    ''' <summary>
    ''' Reads tokens produced by the strong encryption helper rather than WC_QueryStringHelper; only
    ''' the profile ID in field 2 is taken, and only when there are at least five fields.
    ''' </summary>
    Public Function GetLoginFromProToken(ByVal proToken As String) As WC_Logon

        Dim strToReturn As New WC_Logon
        Dim strTokenToDecrypt As String = proToken

        If strTokenToDecrypt <> "" Then
            strTokenToDecrypt = WC_EncryptionStrongManager.DecodeFromUrlAndDecryptString(proToken)
        End If

        If strTokenToDecrypt <> "" Then
            Try
                Dim strArray() As String = Split(strTokenToDecrypt, "|")

                If strArray.Length > 4 Then
                    strToReturn.ProfileProfileID = CInt(strArray(2))
                End If

            Catch ex As Exception
                Throw New Exception("Invalid Token: " & proToken)
            End Try
        End If


        Return strToReturn

    End Function

    ''' <summary>
    ''' Thin wrapper over GetLoginFromToken, as are the two below; each returns what the token
    ''' carries with no expiry or site check.
    ''' </summary>
    Public Function GetProfileIDFromToken(ByVal portaltoken As String) As Integer

        Dim MyLogon As WC_Logon = GetLoginFromToken(portaltoken)

        Return MyLogon.ProfileProfileID

    End Function

    Public Function GetUserNumFromToken(ByVal portaltoken As String) As Integer

        Dim MyLogon As WC_Logon = GetLoginFromToken(portaltoken)

        Return MyLogon.UsersUserNum

    End Function

    ''' <summary>
    ''' Fetches the full user only when the token carries a positive user number; otherwise an empty
    ''' WC_User is returned rather than Nothing.
    ''' </summary>
    Public Function GetUserFromToken(ByVal portaltoken As String) As WC_User

        Dim UserToReturn As New WC_User

        Dim MyLogon As WC_Logon = GetLoginFromToken(portaltoken)

        If MyLogon.UsersUserNum > 0 Then
            UserToReturn = WC_UserManager.GetUserByUserNum(MyLogon.UsersUserNum)
        End If

        Return UserToReturn

    End Function



    ''' <summary>
    ''' Returns field 4 of the token lowercased and trimmed; since the token builders store
    ''' whichever name was used there, this is an email only when that name was one.
    ''' </summary>
    Public Function GetEmailFromToken(ByVal portaltoken As String) As String

        Dim MyLogon As WC_Logon = GetLoginFromToken(portaltoken)

        Return MyLogon.ProfileEmailAddress.ToLower.Trim

    End Function


    ''' <summary>
    ''' Reads the expiry stamp from the first 12 characters of the decrypted, lowercased text and
    ''' parses it with mstr_DateFormat in the invariant culture. The remainder after character 12 is
    ''' taken out with Replace, leaving only the stamp. The default of ten minutes ago makes an
    ''' empty token, or a stamp of any other length, read as already expired; the stamps are written
    ''' in UTC and callers compare with DateTime.UtcNow.
    ''' </summary>
    Public Function GetTokenExpirationDateTimeFromToken(ByVal token As String) As DateTime

        Dim dtToReturn As DateTime = DateTime.UtcNow.AddMinutes(-10)

        Dim strEncryptedPassword As String = ""
        Dim strEncryptedUsername As String = ""
        If token <> "" Then
            Dim DeCryptedToken As String = WC_EncryptionManager.DeCryptString(token).ToLower()
            strEncryptedPassword = DeCryptedToken.Remove(0, 12)
            strEncryptedUsername = DeCryptedToken.Replace(strEncryptedPassword, "")

            If strEncryptedUsername.Length = 12 Then
                dtToReturn = DateTime.ParseExact(strEncryptedUsername, mstr_DateFormat, System.Globalization.CultureInfo.InvariantCulture)
            End If
        End If

        Return dtToReturn

    End Function

    ''' <summary>
    ''' Extends a token by swapping its leading 12-character stamp for one ExpiresMinutes ahead of
    ''' now in UTC, then encrypting again. Every occurrence of the old stamp text is replaced, and
    ''' the whole decrypted text is lowercased before re-encryption, so names inside come back
    ''' lowercased. An empty token returns an empty string.
    ''' </summary>
    Public Function GetNewTokenFromOldToken(ByVal token As String, Optional ByVal ExpiresMinutes As Integer = 10) As String

        Dim strToReturn As String = ""

        Dim strEncryptedPassword As String = ""
        Dim strEncryptedUsername As String = ""
        If token <> "" Then
            Dim DeCryptedToken As String = WC_EncryptionManager.DeCryptString(token).ToLower()
            strEncryptedPassword = DeCryptedToken.Remove(0, 12)
            strEncryptedUsername = DeCryptedToken.Replace(strEncryptedPassword, "")

            Dim tempString = strEncryptedUsername

            strToReturn = (WC_EncryptionManager.EnCryptString(DeCryptedToken.Replace(tempString, DateTime.UtcNow.AddMinutes(ExpiresMinutes).ToString("mmHHddMMyyyy"))))

        End If

        Return strToReturn

    End Function
    ''' <summary>
    ''' Same refresh with a fixed 14-minute lifetime.
    ''' </summary>
    Public Function GetNewTokenFromOldTokenForGateway(ByVal oldtoken As String)

        Dim intMinutesForGateway As Integer = 14
        Return GetNewTokenFromOldToken(oldtoken, intMinutesForGateway)

    End Function
    ''' <summary>
    ''' Maps a token to a lowercase level name: a positive user number means admin, otherwise a
    ''' positive profile ID means member, and anything else, including an empty token, stays none.
    ''' Expiry is not checked here. This method never produces the user level, which shapes what
    ''' AuthenticateToken accepts.
    ''' </summary>
    Public Function GetAuthenticationLevelFromToken(ByVal token As String) As String

        Dim strToReturn As String = WC_Logon.AuthenticationLevel.None.ToString.ToLower

        If token <> "" Then

            Dim fLogon As WC_Logon = GetLoginFromToken(token)

            If fLogon.UsersUserNum > 0 Then
                strToReturn = WC_Logon.AuthenticationLevel.Admin.ToString.ToLower
            Else
                If fLogon.ProfileProfileID > 0 Then
                    fLogon.ProfileMember = WC_ProfileManager.IsProfileAMember(fLogon.ProfileProfileID)
                    If fLogon.ProfileMember = True Then
                        strToReturn = WC_Logon.AuthenticationLevel.Member.ToString.ToLower
                    Else
                        strToReturn = WC_Logon.AuthenticationLevel.Member.ToString.ToLower
                    End If
                End If
            End If

        End If

        Return strToReturn

    End Function

    ''' <summary>
    ''' Returns field 3 of the decrypted token, the site identifier written by CreateLogonToken; a
    ''' decrypted value with fewer than four fields makes the index throw.
    ''' </summary>
    Public Function GetUniqueSiteIdentifierFromToken(ByVal token As String) As String

        Dim strToReturn As String = ""

        Dim strToken As String = token

        If strToken <> "" Then
            strToken = WC_QueryStringHelper.DecryptAndDecodeString(strToken)
        End If

        If strToken <> "" Then
            strToReturn = CStr(Split(strToken, "|")(3))
        End If

        Return strToReturn

    End Function

    ''' <summary>
    ''' Checks that the site identifier appears somewhere in the decrypted token text, ignoring
    ''' case, and that the expiry read by GetTokenExpirationDateTimeFromToken is later than the
    ''' current UTC time. With no identifier supplied it uses this site's default; an empty token or
    ''' identifier returns False.
    ''' </summary>
    Public Function IsTokenValidForThisSite(ByVal token As String, Optional ByVal UniqueSiteIdentifier As String = "") As Boolean

        Dim bolToReturn As Boolean = False

        Dim strUniqueSiteIdentifier As String = UniqueSiteIdentifier
        If strUniqueSiteIdentifier = "" Then
            strUniqueSiteIdentifier = GetUniqueSiteIdentifier()
        End If

        If token <> "" And strUniqueSiteIdentifier <> "" Then
            If WC_QueryStringHelper.DecryptAndDecodeString(token).ToLower.ToLower.Trim.Contains(strUniqueSiteIdentifier.ToLower.Trim) = True Then
                If GetTokenExpirationDateTimeFromToken(token) > DateTime.UtcNow Then
                    bolToReturn = True
                End If
            End If
        End If

        Return bolToReturn

    End Function

    ''' <summary>
    ''' Same test as IsTokenValidForThisSite with the site's default identifier;
    ''' GetAuthenticatedUserNum and GetUserNumFromUserTokenCookie rely on it before trusting any
    ''' token content.
    ''' </summary>
    Public Function IsTokenValid(ByVal TokenToValidate As String) As Boolean

        Dim bolToReturn As Boolean = False

        Dim strUniqueSiteIdentifier As String = GetUniqueSiteIdentifier()

        If TokenToValidate <> "" And strUniqueSiteIdentifier <> "" Then
            If WC_QueryStringHelper.DecryptAndDecodeString(TokenToValidate).ToLower.ToLower.Trim.Contains(strUniqueSiteIdentifier.ToLower.Trim) = True Then
                If GetTokenExpirationDateTimeFromToken(TokenToValidate) > DateTime.UtcNow Then
                    bolToReturn = True
                End If
            End If
        End If

        Return bolToReturn

    End Function

    ''' <summary>
    ''' Validates a strongly encrypted token: the site identifier must appear in its text and there
    ''' must be at least two pipe fields. A future stamp in field 0 is enough. An expired stamp
    ''' falls back to the Tokens table, where a stored expiry still in the future makes the token
    ''' valid and pushes that expiry 15 minutes ahead.
    ''' </summary>
    Public Function IsProTokenValid(ByVal ProTokenToValidate As String) As Boolean

        Dim bolToReturn As Boolean = False

        Dim strUniqueSiteIdentifier As String = GetUniqueSiteIdentifier()

        If ProTokenToValidate <> "" And strUniqueSiteIdentifier <> "" Then

            Dim strPlainToken = WC_EncryptionStrongManager.DecodeFromUrlAndDecryptString(ProTokenToValidate).ToLower
            Dim tokenArray() As String = Split(strPlainToken, "|")

            If strPlainToken.ToLower.Trim.Contains(strUniqueSiteIdentifier.ToLower.Trim) = True And tokenArray.Length > 1 Then
                'check for expiration first
                Dim strDate As String = tokenArray(0)
                ' A field 0 that is not exactly 12 characters ends the check with False without
                ' consulting the database.
                If strDate.Length = 12 Then
                    Dim dtmTokenDate As DateTime = DateTime.ParseExact(strDate, mstr_DateFormat, System.Globalization.CultureInfo.InvariantCulture)
                    If dtmTokenDate > DateTime.UtcNow Then
                        bolToReturn = True

                    Else
                        'Next check the database
                        Dim DB As WC_Data

                        ' Uses the base class's data access layer when no connection string is set
                        ' on this instance.
                        If ConnectionString = "" Then
                            DB = InitializeDataAccessLayer()
                        Else
                            DB = New WC_Data(ConnectionString)
                        End If

                        Dim strSQL As String = "Select Id, Expires from Tokens Where Token = " & WC_Data.GetStringSQLValue(ProTokenToValidate)
                        Dim intID As Integer = 0

                        DB.OpenDataReader(strSQL, CommandType.Text, Nothing)

                        ' If several rows share the token, the last one read supplies the ID and
                        ' expiry; with no row, dtmTokenDate keeps the expired stamp parsed above,
                        ' so the check below fails.
                        Do While DB.DataReader.Read = True
                            intID = DB.DataReader.GetInt32(0)
                            dtmTokenDate = DB.DataReader.GetDateTime(1)
                        Loop

                        DB.CloseDataReader()

                        ' Unlike the stamp, the stored expiry is compared and extended in local
                        ' server time with Date.Now. For example a row expiring five minutes from
                        ' now passes and is rewritten to fifteen minutes from now, giving a
                        ' sliding window while the token keeps being used.
                        If dtmTokenDate > Date.Now Then
                            bolToReturn = True


                            Dim strUpdateSQL As String = "Update Tokens Set Expires = " & WC_Data.GetDateSQLValueWithTime(Date.Now.AddMinutes(15)) & "  Where Id = " & intID.ToString
                            DB.ExecuteUpdateCommand(strUpdateSQL, Nothing, Nothing)
                        End If

                    End If
                End If

            End If
        End If

        Return bolToReturn

    End Function

    ''' <summary>
    ''' Checks a token against one required level. Only the first true flag counts, in the order
    ''' admin, user, member, profile, and no flags at all returns False. Because
    ''' GetAuthenticationLevelFromToken returns only none, admin or member, the user requirement is
    ''' met only by admin tokens, while the member and profile requirements accept admin or member.
    ''' </summary>
    Public Function AuthenticateToken(ByVal token As String, ByVal RequireUserAdminCreds As Boolean, ByVal RequireUserCreds As Boolean,
                                      ByVal RequireMemberCreds As Boolean, ByVal RequireProfileCreds As Boolean) As Boolean

        Dim bolToReturn As Boolean = False

        If RequireUserAdminCreds = True Or RequireUserCreds = True Or RequireMemberCreds = True Or RequireProfileCreds = True Then

            Dim dtmLogonManager As New WC_LogonManager
            Dim strAuthLevel As String = dtmLogonManager.GetAuthenticationLevelFromToken(token).ToLower
            If RequireUserAdminCreds = True Then
                If strAuthLevel = WC_Logon.AuthenticationLevel.Admin.ToString.ToLower Then
                    bolToReturn = True
                End If
            ElseIf RequireUserCreds = True Then
                If strAuthLevel = WC_Logon.AuthenticationLevel.Admin.ToString.ToLower Or strAuthLevel = WC_Logon.AuthenticationLevel.User.ToString.ToLower Then
                    bolToReturn = True
                End If
            ElseIf RequireMemberCreds = True Then
                If strAuthLevel = WC_Logon.AuthenticationLevel.Admin.ToString.ToLower Or
                    strAuthLevel = WC_Logon.AuthenticationLevel.User.ToString.ToLower Or
                    strAuthLevel = WC_Logon.AuthenticationLevel.Member.ToString.ToLower Then
                    bolToReturn = True
                End If
            ElseIf RequireProfileCreds = True Then
                If strAuthLevel = WC_Logon.AuthenticationLevel.Admin.ToString.ToLower Or
                    strAuthLevel = WC_Logon.AuthenticationLevel.User.ToString.ToLower Or
                    strAuthLevel = WC_Logon.AuthenticationLevel.Member.ToString.ToLower Or
                    strAuthLevel = WC_Logon.AuthenticationLevel.Member.ToString.ToLower Then
                    bolToReturn = True
                End If
            Else
                bolToReturn = False
            End If

        End If

        Return bolToReturn

    End Function

    ''' <summary>
    ''' Picks one profile ID for credentials that may match several profiles. Among profiles
    ''' ProfileCanLogin accepts it prefers an exact user-name match (trimmed, ignoring case), then a
    ''' member, then one with an organization name. If none succeeds it repeats that order over all
    ''' matches regardless of ProfileCanLogin and finally takes the first row, so a profile that
    ''' cannot log in may still be returned. Zero means no match.
    ''' </summary>
    Public Function GetFirstValidProfileID(ByVal username As String, ByVal password As String, Optional ByVal GetInactiveProfile As Boolean = False, Optional ByVal ConnectionString As String = "") As Integer

        Dim intToReturn As Integer = 0

        Dim MyProfiles As List(Of WC_Logon) = GetProfilesMatchingCredentials(username, password, GetInactiveProfile, ConnectionString)

        If MyProfiles.Count > 0 Then

            ' ProfileCanLogin reads the profile and the portal settings from the database, so this
            ' filter costs several queries for each matching profile.
            Dim MyLoginList = MyProfiles.Where(Function(x) ProfileCanLogin(x.ProfileProfileID)).ToList()

            'Try to find it based on username
            If MyLoginList.Any(Function(x) x.ProfileUserName.ToLower.Trim = username.ToLower.Trim) Then
                intToReturn = MyLoginList.FirstOrDefault(Function(x) x.ProfileUserName.ToLower.Trim = username.ToLower.Trim).ProfileProfileID
            End If

            ' Example: A matches only by email and is a member, B matches by user name but
            ' ProfileCanLogin rejects it. B never reaches the login list, so the user-name step
            ' finds nothing, A is chosen here as a member, and every later fallback is skipped
            ' because the ID is already set.
            If intToReturn = 0 Then
                If MyLoginList.Any(Function(x) x.ProfileMember = True) Then
                    intToReturn = MyLoginList.FirstOrDefault(Function(x) x.ProfileMember = True).ProfileProfileID
                End If
            End If

            If intToReturn = 0 Then
                If MyLoginList.Any(Function(x) x.ProfileOrgName <> "") Then
                    intToReturn = MyLoginList.FirstOrDefault(Function(x) x.ProfileOrgName <> "").ProfileProfileID
                End If
            End If

            'If not found based on username take the first user
            For Each itm As WC_Logon In MyProfiles
                If intToReturn = 0 Then
                    If itm.ProfileUserName.ToLower.Trim = username.ToLower.Trim Then
                        intToReturn = itm.ProfileProfileID
                        Exit For
                    End If
                End If
            Next

            If intToReturn = 0 Then
                For Each itm As WC_Logon In MyProfiles
                    If itm.ProfileMember = True Then
                        intToReturn = itm.ProfileProfileID
                        Exit For
                    End If
                Next
            End If

            If intToReturn = 0 Then
                For Each itm As WC_Logon In MyProfiles
                    If itm.ProfileOrgName <> "" Then
                        intToReturn = itm.ProfileProfileID
                        Exit For
                    End If
                Next
            End If

            If intToReturn = 0 Then
                'No OrgNames either so use the first in the list
                For Each itm As WC_Logon In MyProfiles
                    intToReturn = itm.ProfileProfileID
                    Exit For
                Next
            End If

        End If
        Return intToReturn

    End Function

    ''' <summary>
    ''' Member-only variant: prefers a member whose user name matches, then a member with an
    ''' organization name, then any member. It does not consult ProfileCanLogin and returns 0 when
    ''' no matching profile is a member.
    ''' </summary>
    Public Function GetFirstValidMemberProfileID(ByVal username As String, ByVal password As String, Optional ByVal GetInactiveProfile As Boolean = False, Optional ByVal ConnectionString As String = "") As Integer

        Dim intToReturn As Integer = 0

        Dim MyProfiles As List(Of WC_Logon) = GetProfilesMatchingCredentials(username, password, GetInactiveProfile, ConnectionString)


        If MyProfiles.Count > 0 Then

            For Each itm As WC_Logon In MyProfiles
                If intToReturn = 0 Then
                    If itm.ProfileUserName.ToLower.Trim = username.ToLower.Trim And itm.ProfileMember = True Then
                        intToReturn = itm.ProfileProfileID
                        Exit For
                    End If
                End If
            Next

            If intToReturn = 0 Then
                For Each itm As WC_Logon In MyProfiles
                    If itm.ProfileOrgName <> "" And itm.ProfileMember = True Then
                        intToReturn = itm.ProfileProfileID
                        Exit For
                    End If
                Next

            End If

            If intToReturn = 0 Then
                For Each itm As WC_Logon In MyProfiles
                    If itm.ProfileMember = True Then
                        intToReturn = itm.ProfileProfileID
                        Exit For
                    End If
                Next
            End If

        End If

        Return intToReturn

    End Function

    ''' <summary>
    ''' Returns the user number of the last row the credentials query returned, since the loop does
    ''' not stop at the first; with one match that is simply its number, with none it is 0.
    ''' </summary>
    Public Function GetFirstValidUserID(ByVal username As String, ByVal password As String, Optional ByVal ConnectionString As String = "") As Integer

        Dim intToReturn As Integer = 0

        Dim MyUsers As List(Of WC_Logon) = GetUsersMatchingCredentials(username, password, ConnectionString)
        If MyUsers.Count > 0 Then
            For Each itm As WC_Logon In MyUsers
                intToReturn = itm.UsersUserNum
            Next

        End If
        Return intToReturn

    End Function

    ''' <summary>
    ''' Scans all matching users and keeps the last one whose level code is admin or whose role is
    ''' administrator, both compared trimmed and ignoring case; 0 when none qualifies.
    ''' </summary>
    Public Function GetFirstValidAdminUserID(ByVal username As String, ByVal password As String, Optional ByVal ConnectionString As String = "") As Integer

        Dim intToReturn As Integer = 0

        Dim MyUsers As List(Of WC_Logon) = GetUsersMatchingCredentials(username, password, ConnectionString)
        If MyUsers.Count > 0 Then
            For Each itm As WC_Logon In MyUsers
                If itm.UsersLevelCode.ToLower.Trim = "admin" Or itm.UsersRole.ToLower.Trim = "administrator" Then
                    intToReturn = itm.UsersUserNum
                End If
            Next

        End If
        Return intToReturn

    End Function

    ''' <summary>
    ''' Builds the absolute HTTPS logout URL from the SSL_HTTPS_URL setting, choosing between two
    ''' path layouts by the root-folder flag setting. Outside a web request it returns an empty
    ''' string; inside one both settings must exist and the flag must be text CBool can convert.
    ''' </summary>
    Public Shared Function GetPortalLogoutPageURL() As String

        Dim strPageURL As String = ""

        If HttpContext.Current IsNot Nothing Then

            Dim strSSLHttpsUrl As String = System.Configuration.ConfigurationManager.AppSettings("SSL_HTTPS_URL").ToString
            Dim bolRootFolderIsCALLANIXFolder As Boolean = CBool(System.Configuration.ConfigurationManager.AppSettings("WebsiteRootIsCALLANIXFolder").ToString)

            If bolRootFolderIsCALLANIXFolder = False Then
                strPageURL = strSSLHttpsUrl & "/callanix/external/wcpages/wcportal/portallogout.aspx"
            Else
                strPageURL = strSSLHttpsUrl & "/portal/portallogout.aspx"
            End If

        End If

        Return strPageURL

    End Function

    Public Shared Function GetPortalLogoutPageURLAndReturnPath(ByVal ReturnURL As String) As String

        Dim strPageURL As String = GetPortalLogoutPageURL()

        If HttpContext.Current IsNot Nothing Then


            ' ReturnURL is decoded and then encoded again, so a value that arrives already encoded
            ' is not encoded twice before it becomes the ReturnURL parameter.
            If ReturnURL.Trim <> "" Then
                strPageURL = WC_QueryStringHelper.AppendQueryStringParameterToURL(strPageURL, "ReturnURL", WC_QueryStringHelper.Encode(WC_QueryStringHelper.Decode(ReturnURL.Trim)))
            End If

        End If

        Return strPageURL

    End Function

    ''' <summary>
    ''' Returns the portal start page, relative when ProfileID is 0 or less and absolute with a
    ''' Token parameter otherwise. The token comes from CreateLogonTokenForPortal and lasts 60
    ''' minutes; when the profile lacks a password or name it is an empty string, which is still
    ''' handed to the URL helper.
    ''' </summary>
    Public Shared Function GetPortalStartPageURLFromProfileID(ByVal ProfileID As Integer) As String


        Dim strPageURL As String = ""

        If HttpContext.Current IsNot Nothing Then


            Dim bolRootFolderIsCallanixFolder As Boolean = CBool(System.Configuration.ConfigurationManager.AppSettings("WebsiteRootIsCALLANIXFolder").ToString)
            Dim strSSLHttpsURL As String = System.Configuration.ConfigurationManager.AppSettings("SSL_HTTPS_URL").ToString

            If bolRootFolderIsCallanixFolder = False Then
                strPageURL = "/callanix/external/wcpages/wcportal/portalstartpage.aspx"
            Else
                strPageURL = "/portal"
            End If

            If ProfileID > 0 Then
                Dim mgrLogon As New WC_LogonManager
                Dim strProfileID As String = mgrLogon.CreateLogonTokenForPortal(ProfileID)
                strPageURL = strSSLHttpsURL & WC_QueryStringHelper.AppendQueryStringParameterToURL(strPageURL, "Token", strProfileID)
            End If

        End If

        Return strPageURL

    End Function

    ''' <summary>
    ''' Same start page, but the parameter is ProfileID, carrying whatever
    ''' WC_ProfileManager.GetEncryptedProfileIDFromEmail returns for the email; a blank email leaves
    ''' the relative path.
    ''' </summary>
    Public Shared Function GetPortalStartPageURLFromEmail(ByVal Email As String) As String


        Dim strPageURL As String = ""

        If HttpContext.Current IsNot Nothing Then


            Dim bolRootFolderIsCallanixFolder As Boolean = CBool(System.Configuration.ConfigurationManager.AppSettings("WebsiteRootIsCALLANIXFolder").ToString)
            Dim strSSLHttpsURL As String = System.Configuration.ConfigurationManager.AppSettings("SSL_HTTPS_URL").ToString

            If bolRootFolderIsCallanixFolder = False Then
                strPageURL = "/callanix/external/wcpages/wcportal/portalstartpage.aspx"
            Else
                strPageURL = "/portal"
            End If


            If Email.Trim <> "" Then
                Dim mgrLogon As New WC_LogonManager
                Dim strProfileID As String = WC_ProfileManager.GetEncryptedProfileIDFromEmail(Email)

                strPageURL = strSSLHttpsURL & WC_QueryStringHelper.AppendQueryStringParameterToURL(strPageURL, "ProfileID", strProfileID)
            End If

        End If

        Return strPageURL

    End Function

    ''' <summary>
    ''' Resolves the signed-in user number for the current request from a fixed order of sources: an
    ''' identity-server access token, a Token query parameter, the session, the plain user-number
    ''' cookie when the login setting allows it, and finally the encrypted token cookie. The first
    ''' positive number wins and, with CreateSessionAndCookie set, is written back to both cookies
    ''' and the session. With nothing found it redirects to login if asked, and returns 0.
    ''' </summary>
    Public Shared Function GetAuthenticatedUserNum(Optional ByVal RedirectIfNotAuthenticated As Boolean = True, Optional ByVal CreateSessionAndCookie As Boolean = True, Optional ByVal CheckUserNumCookie As Boolean = True) As Integer

        Dim intToReturn As Integer = 0

        ' Without an HTTP context there is no request, session or cookie to read.
        If HttpContext.Current Is Nothing Then
            Return 0
        End If

        ' Requests whose URL contains localhost are exempt from the HTTPS redirect. For a raw URL
        ' /a/b the target is SSL_HTTPS_URL followed by //a/b with the doubled slash collapsed by
        ' Replace to /a/b.
        If RedirectIfNotAuthenticated = True Then

            'REQUIRE SSL Must now redirect before we set the cookies.
            If HttpContext.Current.Request.IsSecureConnection = False AndAlso HttpContext.Current.Request.Url.ToString.ToLower.Contains("localhost") = False Then

                Dim strSslhttpsUrl As String = ""

                strSslhttpsUrl = System.Configuration.ConfigurationManager.AppSettings("SSL_HTTPS_URL").ToString.Trim & ("/" & HttpContext.Current.Request.RawUrl).Replace("//", "/")

                HttpContext.Current.Response.Redirect(strSslhttpsUrl)
                Return 0

            End If

        End If

        ' A valid aft anti-forgery token only switches off the login redirect; it supplies no user
        ' itself, so such a request gets 0 instead of a redirect when nothing else authenticates.
        If Not HttpContext.Current.Request.QueryString("aft") Is Nothing Then

            Dim antiforgerytoken As String = HttpContext.Current.Request.QueryString("aft")
            Dim ftproot As String = System.Configuration.ConfigurationManager.AppSettings("FTPRoot")

            Dim isvalid As Boolean = WC_GatewayManager.IsAntiForgeryTokenValid(antiforgerytoken, ftproot)

            If isvalid = True Then
                RedirectIfNotAuthenticated = False
            End If

        End If

        intToReturn = 0

        'First check to see if there is a legacy server token.
        Try
            ' A user-info response without error is accepted only when its tenant, if present,
            ' equals the InitialCatalog setting after trimming and ignoring case; a missing tenant
            ' claim or missing setting leaves the tenant accepted.
            If HasIdentityServerAccessToken() = True Then
                Dim userinfo As WC_UserInfoResponse = GetIdentityServerUserInfo()
                If userinfo Is Nothing = False Then
                    If userinfo.HasError = False Then
                        'Identity Server has said that the token is good so the logged in user for this token should be determined base on pelnovel_profileid

                        'We still need to check that the token was issued for this site.
                        Dim bolTenantIsValid As Boolean = True
                        If userinfo.pelnovel_tenant IsNot Nothing Then
                            If System.Configuration.ConfigurationManager.AppSettings("InitialCatalog") IsNot Nothing Then
                                If userinfo.pelnovel_tenant.ToLower.Trim <> System.Configuration.ConfigurationManager.AppSettings("InitialCatalog").ToLower.Trim Then
                                    Dim error_message As String = "access_token was found but validation failed As it was For tenant  " & userinfo.pelnovel_tenant & " And the current tenant Is " & System.Configuration.ConfigurationManager.AppSettings("InitialCatalog").ToLower.Trim
                                    bolTenantIsValid = False
                                End If
                            End If
                        End If

                        ' The profile-id claim must be present and all digits, yet the value
                        ' returned is the user-num claim converted with CInt. Both token cookies
                        ' are then rewritten through SetIdentityServerAccessToken and
                        ' SetIdentityServerIdToken so they last another 89 days from today.
                        If bolTenantIsValid = True AndAlso userinfo.pelnovel_profileid Is Nothing = False AndAlso userinfo.pelnovel_profileid.Trim <> "" AndAlso WC_TextUtilities.IsOnlyNumericCharacters(userinfo.pelnovel_profileid.Trim) = True Then
                            'userinfo.pelnovel_profileid contains the logged in user profileid. 
                            intToReturn = CInt(userinfo.pelnovel_usernum.Trim)

                            'Assuming the user is logged in so update the token so it will live another 90 days.
                            SetIdentityServerAccessToken(GetIdentityServerAccessToken())
                            SetIdentityServerIdToken(GetIdentityServerIdToken())

                        End If
                    Else
                        Dim error_message = "access_token was found but validation failed.  " & userinfo.ErrorMessage
                    End If
                End If
            End If
        Catch ex As Exception
            Throw ex
        End Try


        'TOKEN The ability to supply a valid token in the URL is required here because the preferred method is to redirect all users to our
        'domain name so we can set the authenticated cookies.  However, the addition of an anti-forgery token allows a 3rd party site
        'to validate the sign-in status of a specific user.  The post back to belbenix, demonstrates that the user is in control of the browser
        'and can sign in to the members site.  The 3rd party must then perform some amount of magic to redirect the user to our 
        'dynamic login page and pass along the token.

        If intToReturn = 0 Then
            ' A query-string token is used only if IsTokenValid passes, and its user number must
            ' then belong to an active user; otherwise the method throws when redirects are on and
            ' returns 0 when they are off.
            If HttpContext.Current.Request.QueryString("Token") IsNot Nothing Then
                Dim strToken As String = HttpContext.Current.Request.QueryString("Token").ToString
                Dim MyManager As New WC_LogonManager

                If MyManager.IsTokenValid(strToken) = True Then
                    Dim MyLogon As New WC_Logon
                    MyLogon = MyManager.GetLoginFromToken(strToken)

                    If MyLogon.UsersUserNum > 0 Then
                        intToReturn = MyLogon.UsersUserNum
                    End If
                End If

                If intToReturn > 0 Then
                    If IsValidUserNum(intToReturn) = False Then
                        If RedirectIfNotAuthenticated Then
                            Throw New Exception("WC_LogonManager Error:  Usernum is not valid for this site.")
                        Else
                            Return 0
                        End If
                    End If
                End If

            End If
        End If

        'Check the session
        If intToReturn = 0 Then
            ' Any failure reading or converting the session value is swallowed and treated as not
            ' signed in, and the cookie read below does the same.
            Try
                If HttpContext.Current.Session(UserNumTokenItemName) IsNot Nothing Then
                    If CInt(HttpContext.Current.Session(UserNumTokenItemName)) > 0 Then
                        intToReturn = CInt(HttpContext.Current.Session(UserNumTokenItemName))
                    End If
                End If
            Catch ex As Exception
            End Try

        End If

        'If the user is not logged in via session
        If intToReturn = 0 Then
            ' The plain cookie holds the user number as unencrypted text, so it is consulted only
            ' when the EnableMemberAreaSignOnToAdminArea login setting is true and
            ' CheckUserNumCookie allows it; a non-numeric value is ignored.
            Dim SettingFromDataStore = New WC_ConfigSettingManager().GetConfigSetting(WC_ConfigSetting.SettingGroupEnum.LoginSettings, "", "", WC_ConfigSetting.LoginSettings.EnableMemberAreaSignOnToAdminArea)
            If CBool(SettingFromDataStore.SettingValue) = True Then
                'Check the cookie.  You can risk trusting this because when a user is signed in as a user a session variable is set.
                'Only if the session variable has expired or the user is newly signed on as an user will the cookie be reset and then
                'the UserNum will again be stored in the session.

                If CheckUserNumCookie = True Then
                    Dim strUserNumFromCookie As String = "0"
                    If HttpContext.Current.Request.Cookies(UserNumTokenItemName) IsNot Nothing Then

                        Try

                            strUserNumFromCookie = HttpContext.Current.Request.Cookies(UserNumTokenItemName).Value.ToString.Trim

                            If CInt(strUserNumFromCookie) > 0 Then
                                intToReturn = CInt(strUserNumFromCookie)
                            End If

                        Catch ex As Exception

                        End Try
                    End If
                End If
            End If

        End If

        'Lastly the token cookie must be used because the session will expire before the authentication cookie

        If intToReturn = 0 Then
            ' The encrypted token cookie outlives the session, so it is the last source;
            ' GetUserNumFromUserTokenCookie validates the token and re-checks the user itself.
            intToReturn = GetUserNumFromUserTokenCookie()
        End If

        ' Rewriting both cookies and the session on every successful call gives a sliding window
        ' of 1600 minutes that each authenticated request pushes out again.
        If intToReturn > 0 Then
            If CreateSessionAndCookie = True Then
                SetUserCookie(intToReturn)
                SetUserTokenCookie(intToReturn)
                SetUserSession(intToReturn)
            End If

            Return intToReturn
        Else

            If intToReturn < 1 Then
                If RedirectIfNotAuthenticated = True Then
                    ' The token and logout parameters are removed from the return page before it
                    ' is encoded into the page parameter, so coming back after login does not
                    ' replay them.
                    Dim strReturnPage As String = HttpContext.Current.Request.RawUrl.ToString
                    strReturnPage = WC_QueryStringHelper.RemoveQueryStringParameterFromURL(strReturnPage, "token")
                    strReturnPage = WC_QueryStringHelper.RemoveQueryStringParameterFromURL(strReturnPage, "logout")
                    strReturnPage = WC_QueryStringHelper.Encode(strReturnPage)

                    HttpContext.Current.Response.Redirect("/v12/login.aspx?page=" & strReturnPage)
                End If


            End If

        End If

        Return 0

    End Function

    'The cookie value should always be encrypted to comply with legacy code.
    Public Shared Function GetUserNumFromUserTokenCookie() As Integer

        ' Returns 0 unless the token cookie exists, is not blank, passes IsTokenValid, carries a
        ' positive user number and that user is active in the database; IsValidUserNum also
        ' rewrites the plain user-number cookie along the way.
        Dim UserNumToReturn As Integer = 0

        If HttpContext.Current Is Nothing Then
            Return 0
        End If

        If HttpContext.Current.Request.Cookies(WC_WebClient_TokenName) Is Nothing Then
            Return 0
        End If

        If String.IsNullOrWhiteSpace(HttpContext.Current.Request.Cookies(WC_WebClient_TokenName).Value) = True Then
            Return 0
        End If

        Dim token As String = HttpContext.Current.Request.Cookies(WC_WebClient_TokenName).Value
        Dim mgrLogon As New WC_LogonManager
        If mgrLogon.IsTokenValid(token) = False Then
            Return 0
        End If

        Dim LogonObj As WC_Logon = mgrLogon.GetLoginFromToken(token)

        If LogonObj.UsersUserNum > 0 Then
            If IsValidUserNum(LogonObj.UsersUserNum) = True Then
                UserNumToReturn = LogonObj.UsersUserNum
            End If
        Else
            Return 0
        End If

        Return UserNumToReturn

    End Function

    ''' <summary>
    ''' Checks that the number belongs to an active user by selecting it back. The scalar is the
    ''' UserNum itself, not a row count, so the cookie written below holds that same number. By
    ''' default a successful check also writes the user-number cookie.
    ''' </summary>
    Public Shared Function IsValidUserNum(ByVal UserNum As Integer, Optional ByVal CreateUserNumCookie As Boolean = True) As Boolean

        Dim bolToReturn As Boolean = False

        Try
            Dim d = New WC_Data("")
            Dim intCount As Integer = 0
            Dim strSQL As String = "Select top 1 UserNum From Users Where UserNum = " & UserNum.ToString & " and inactive=0"
            intCount = CType(d.ExecuteScalarCommand(strSQL, WC_Data.ExpectedType.NumberType, Nothing, Nothing), Integer)

            d.Dispose()
            d = Nothing

            If intCount > 0 Then
                If CreateUserNumCookie = True Then
                    SetUserCookie(intCount)
                End If

                bolToReturn = True
            End If


        Catch ex As Exception
            Throw ex
        End Try

        Return bolToReturn


    End Function

    ''' <summary>
    ''' Writes the plain user-number cookie for 1600 minutes (26 hours 40 minutes) from local time.
    ''' SetCookie replaces a cookie of the same name already in the response, so repeated calls in
    ''' one request send one value.
    ''' </summary>
    Public Shared Sub SetUserCookie(ByVal UserNum As Integer)

        Try
            If HttpContext.Current IsNot Nothing Then

                Dim cookUserNum As New HttpCookie(UserNumTokenItemName)
                cookUserNum.Expires = DateTime.Now.AddMinutes(1600)
                cookUserNum.Value = UserNum

                If HttpContext.Current.Response.Cookies(UserNumTokenItemName) Is Nothing Then
                    HttpContext.Current.Response.Cookies.Add(cookUserNum)
                Else
                    HttpContext.Current.Response.SetCookie(cookUserNum)
                End If

            End If
        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Stores a fresh token for the user with blank name and password and a 1600-minute lifetime
    ''' that matches the cookie's own expiry; GetUserNumFromUserTokenCookie reads it back on later
    ''' requests.
    ''' </summary>
    Public Shared Sub SetUserTokenCookie(ByVal UserNum As Integer)

        Try
            If HttpContext.Current IsNot Nothing Then

                Dim mgrLogin As New WC_LogonManager
                Dim strToken As String = mgrLogin.CreateLogonToken("", "", 1600, False, 0, UserNum)

                If strToken <> "" Then
                    Dim cookUserToken As New HttpCookie(WC_WebClient_TokenName)
                    cookUserToken.Expires = DateTime.Now.AddMinutes(1600)
                    cookUserToken.Value = strToken

                    If HttpContext.Current.Response.Cookies(WC_WebClient_TokenName) Is Nothing Then
                        HttpContext.Current.Response.Cookies.Add(cookUserToken)
                    Else
                        HttpContext.Current.Response.SetCookie(cookUserToken)
                    End If

                End If
            End If
        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Session entry that GetAuthenticatedUserNum reads before any cookie.
    ''' </summary>
    Public Shared Sub SetUserSession(ByVal UserNum As Integer)

        Try
            If HttpContext.Current IsNot Nothing Then
                HttpContext.Current.Session(UserNumTokenItemName) = UserNum
            End If
        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    Public Shared Sub SetUserTokenSession(ByVal Token As String)

        Try
            If HttpContext.Current IsNot Nothing Then
                HttpContext.Current.Session(WC_WebClient_TokenName) = Token
            End If
        Catch ex As Exception
            Throw ex
        End Try


    End Sub

    ''' <summary>
    ''' Signs the user out by expiring the user, profile, token and access-token cookies, then
    ''' clearing and abandoning the session, and redirecting when RedirectURL is given. Values are
    ''' overwritten and expiry dates set decades in the past so browsers drop the cookies.
    ''' </summary>
    Public Shared Sub Logout(Optional ByVal RedirectURL As String = "")

        ' The response cookies below get an empty Domain, which targets the host-only copies.
        If HttpContext.Current IsNot Nothing Then

            'Expire the cookie and redirect to the portal start page
            If HttpContext.Current.Response.Cookies(UserNumTokenItemName) IsNot Nothing Then
                HttpContext.Current.Response.Cookies(UserNumTokenItemName).Value = 0
                HttpContext.Current.Response.Cookies(UserNumTokenItemName).Expires = DateTime.UtcNow.AddYears(-30)
                HttpContext.Current.Response.Cookies(UserNumTokenItemName).Domain = ""
            End If

            If HttpContext.Current.Response.Cookies(UserProfileIdTokenItemName) IsNot Nothing Then
                HttpContext.Current.Response.Cookies(UserProfileIdTokenItemName).Value = 0
                HttpContext.Current.Response.Cookies(UserProfileIdTokenItemName).Expires = DateTime.UtcNow.AddYears(-30)
                HttpContext.Current.Response.Cookies(UserProfileIdTokenItemName).Domain = ""
            End If

            If HttpContext.Current.Response.Cookies(ProfileProfileIDTokenItemName) IsNot Nothing Then
                HttpContext.Current.Response.Cookies(ProfileProfileIDTokenItemName).Value = 0
                HttpContext.Current.Response.Cookies(ProfileProfileIDTokenItemName).Expires = DateTime.UtcNow.AddYears(-30)
                HttpContext.Current.Response.Cookies(ProfileProfileIDTokenItemName).Domain = ""
            End If

            If HttpContext.Current.Response.Cookies(WebPortalProfileCookieName) IsNot Nothing Then
                HttpContext.Current.Response.Cookies(WebPortalProfileCookieName).Value = 0
                HttpContext.Current.Response.Cookies(WebPortalProfileCookieName).Expires = DateTime.UtcNow.AddYears(-30)
                HttpContext.Current.Response.Cookies(WebPortalProfileCookieName).Domain = ""
            End If

            If HttpContext.Current.Response.Cookies(WC_WebClient_TokenName) IsNot Nothing Then
                HttpContext.Current.Response.Cookies(WC_WebClient_TokenName).Value = ""
                HttpContext.Current.Response.Cookies(WC_WebClient_TokenName).Expires = DateTime.UtcNow.AddYears(-30)
                HttpContext.Current.Response.Cookies(WC_WebClient_TokenName).Domain = ""
            End If

            If HttpContext.Current.Response.Cookies(LegacyApiTokenItemName) IsNot Nothing Then
                HttpContext.Current.Response.Cookies(LegacyApiTokenItemName).Value = ""
                HttpContext.Current.Response.Cookies(LegacyApiTokenItemName).Expires = DateTime.UtcNow.AddYears(-30)
                HttpContext.Current.Response.Cookies(LegacyApiTokenItemName).Domain = ""
            End If

            If HttpContext.Current.Response.Cookies(LegacyApiTokenExpiresItemName) IsNot Nothing Then
                HttpContext.Current.Response.Cookies(LegacyApiTokenExpiresItemName).Value = ""
                HttpContext.Current.Response.Cookies(LegacyApiTokenExpiresItemName).Expires = DateTime.UtcNow.AddYears(-30)
                HttpContext.Current.Response.Cookies(LegacyApiTokenExpiresItemName).Domain = ""
            End If

            ' A cookie written with a parent Domain, as SetProfileCookie does, is removed only by
            ' a cookie naming that same Domain, so for named hosts an expired copy of each cookie
            ' is added for the domain GetPortalCookieDomain computes. This is skipped for IP hosts
            ' and when that domain equals the host.
            If HttpContext.Current.Request.Url.HostNameType = UriHostNameType.Dns Then

                Dim strDomain As String = GetPortalCookieDomain(HttpContext.Current.Request.Url)

                If strDomain.ToLower <> HttpContext.Current.Request.Url.Host.ToLower Then

                    Dim cookieNames As New List(Of String) From {UserNumTokenItemName, UserProfileIdTokenItemName, ProfileProfileIDTokenItemName, WebPortalProfileCookieName, WC_WebClient_TokenName, LegacyApiTokenItemName, LegacyApiTokenExpiresItemName}

                    For Each itm As String In cookieNames
                        Dim ck As New HttpCookie(itm)
                        ck.Value = 0
                        ck.Expires = DateTime.UtcNow.AddYears(-1)
                        ck.Domain = strDomain
                        HttpContext.Current.Response.Cookies.Add(ck)
                    Next

                End If
            End If

            'Iterate through the request collection and remove the cookies
            If HttpContext.Current.Request.Cookies(UserNumTokenItemName) IsNot Nothing Then
                ' The request cookies are blanked as well, so code that runs later in this same
                ' request, such as GetAuthenticatedUserNum, no longer finds the old values.
                HttpContext.Current.Request.Cookies(UserNumTokenItemName).Value = 0
                HttpContext.Current.Request.Cookies(UserNumTokenItemName).Expires = DateTime.UtcNow.AddYears(-30)
            End If

            If HttpContext.Current.Request.Cookies(UserProfileIdTokenItemName) IsNot Nothing Then
                HttpContext.Current.Request.Cookies(UserProfileIdTokenItemName).Value = 0
                HttpContext.Current.Request.Cookies(UserProfileIdTokenItemName).Expires = DateTime.UtcNow.AddYears(-30)
            End If

            If HttpContext.Current.Request.Cookies(ProfileProfileIDTokenItemName) IsNot Nothing Then
                HttpContext.Current.Request.Cookies(ProfileProfileIDTokenItemName).Value = 0
                HttpContext.Current.Request.Cookies(ProfileProfileIDTokenItemName).Expires = DateTime.UtcNow.AddYears(-30)
            End If

            If HttpContext.Current.Request.Cookies(WC_WebClient_TokenName) IsNot Nothing Then
                HttpContext.Current.Request.Cookies(WC_WebClient_TokenName).Value = ""
                HttpContext.Current.Request.Cookies(WC_WebClient_TokenName).Expires = DateTime.UtcNow.AddYears(-30)
            End If

            If HttpContext.Current.Request.Cookies(LegacyApiTokenItemName) IsNot Nothing Then
                HttpContext.Current.Request.Cookies(LegacyApiTokenItemName).Value = ""
                HttpContext.Current.Request.Cookies(LegacyApiTokenItemName).Expires = DateTime.UtcNow.AddYears(-30)
                HttpContext.Current.Request.Cookies(LegacyApiTokenItemName).Domain = ""
            End If

            If HttpContext.Current.Request.Cookies(LegacyApiTokenExpiresItemName) IsNot Nothing Then
                HttpContext.Current.Request.Cookies(LegacyApiTokenExpiresItemName).Value = ""
                HttpContext.Current.Request.Cookies(LegacyApiTokenExpiresItemName).Expires = DateTime.UtcNow.AddYears(-30)
                HttpContext.Current.Request.Cookies(LegacyApiTokenExpiresItemName).Domain = ""
            End If

            'Kill the Session
            HttpContext.Current.Session.RemoveAll()
            ' RemoveAll empties the session for the rest of this request, and Abandon ends it once
            ' the request completes.
            HttpContext.Current.Session.Abandon()


            If RedirectURL <> "" Then
                HttpContext.Current.Response.Redirect(RedirectURL)
            End If

        End If

    End Sub

    ''' <summary>
    ''' Writes the profile ID cookie for the number of days in the MO_KeepLoginCookieDays web
    ''' setting, with 0 turned into 1 day. Unless the host contains either of the two excluded
    ''' fragments, a named host gets the parent domain from GetPortalCookieDomain, so sibling
    ''' subdomains share the cookie.
    ''' </summary>
    Public Shared Sub SetProfileCookie(ByVal ProfileID As Integer)

        Try

            If HttpContext.Current IsNot Nothing Then

                Dim cookProfileID As New HttpCookie(ProfileProfileIDTokenItemName)
                Dim intDaysUntilExpire As Integer = 0

                Dim mgrData As New WC_Data("")
                intDaysUntilExpire = CType(mgrData.ExecuteScalarCommand("Select MO_KeepLoginCookieDays From WebSettings", WC_Data.ExpectedType.NumberType, Nothing, Nothing), Integer)
                mgrData.Dispose()
                mgrData = Nothing

                If intDaysUntilExpire = 0 Then
                    intDaysUntilExpire = 1
                End If

                cookProfileID.Expires = DateTime.Now.AddDays(intDaysUntilExpire)

                cookProfileID.Value = ProfileID

                If HttpContext.Current.Request.Url.Host.ToLower().Contains("syvatix") = False AndAlso HttpContext.Current.Request.Url.Host.ToLower().Contains("wliinc") = False Then

                    Dim objURL As Uri = HttpContext.Current.Request.Url
                    If objURL.HostNameType = UriHostNameType.Dns Then
                        cookProfileID.Domain = GetPortalCookieDomain(objURL)
                    End If
                End If

                If HttpContext.Current.Response.Cookies(ProfileProfileIDTokenItemName) Is Nothing Then
                    HttpContext.Current.Response.Cookies.Add(cookProfileID)
                Else
                    HttpContext.Current.Response.SetCookie(cookProfileID)
                End If

            End If

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    Public Shared Sub SetProfileSession(ByVal ProfileID As Integer)
    End Sub

    ''' <summary>
    ''' Derives a cookie domain from the host's dot-separated labels. Three labels drop the first
    ''' (x.y.com gives y.com) unless the last is uk, where all three are kept; four labels drop the
    ''' first (w.x.y.uk gives x.y.uk); any other count returns the host unchanged.
    ''' </summary>
    Private Shared Function GetPortalCookieDomain(ByVal Url As Uri) As String

        Dim sp() As String = Url.Host.Split(CChar("."))
        Dim strToReturn As String

        Select Case sp.Length

            Case 3
                If sp(2).ToString.ToLower = "uk" Then
                    'Dot Org, etc
                    strToReturn = sp(0).ToString & "." & sp(1).ToString & "." & sp(2).ToString
                Else
                    'Dot Com
                    strToReturn = sp(1).ToString & "." & sp(2).ToString
                End If

            Case 4
                strToReturn = sp(1).ToString & "." & sp(2).ToString & "." & sp(3).ToString

            Case Else
                strToReturn = Url.Host

        End Select

        Return strToReturn

    End Function

    ''' <summary>
    ''' Checks a user's role against a named security element. Spaces in the name become underscores
    ''' before a case-insensitive enum parse, so view reports is tried as view_reports. A zero user
    ''' number or empty element name returns False with no lookup; AllowReadOnly decides whether
    ''' read-only access also counts.
    ''' </summary>
    Public Shared Function IsActionAllowedForUsersRoleByUserNum(ByVal UserNum As Integer, ByVal SecurityElement As String, ByVal AllowReadOnly As Boolean) As Boolean

        Dim bolToReturn As Boolean = False

        If UserNum > 0 And SecurityElement.Length > 0 Then

            Dim mgrUser As New WC_UserManager
            Dim objLnkUsr As New WC_User
            objLnkUsr = mgrUser.GetUser(UserNum)

            Dim mgrSecurity As New WC_SecurityManager
            Dim prmSecurityName As WC_SecurityElement.WC_SecurityElementName
            System.Enum.TryParse(Of WC_SecurityElement.WC_SecurityElementName)(SecurityElement.Trim.Replace(" ", "_"), True, prmSecurityName)

            If AllowReadOnly = True Then
                bolToReturn = mgrSecurity.UserHasFullOrReadOnlyAccess(prmSecurityName, objLnkUsr.UserRoleID)
            Else
                bolToReturn = mgrSecurity.UserHasFullAccess(prmSecurityName, objLnkUsr.UserRoleID)
            End If

        End If

        Return bolToReturn

    End Function

    ''' <summary>
    ''' Tokens of ten characters or fewer are not decoded and leave the user number at 0, which the
    ''' role check rejects; longer tokens supply their user number without any expiry check.
    ''' </summary>
    Public Shared Function IsActionAllowedForUsersRoleByToken(ByVal UserToken As String, ByVal SecurityElement As String, ByVal AllowReadOnly As Boolean) As Boolean

        Dim intUsrID As Integer = 0

        If UserToken.Length > 10 Then

            Dim mgrLogon As New WC_LogonManager

            intUsrID = mgrLogon.GetUserNumFromToken(UserToken)

        End If

        Return WC_LogonManager.IsActionAllowedForUsersRoleByUserNum(intUsrID, SecurityElement, AllowReadOnly)

    End Function

    ''' <summary>
    ''' Shared entry point that runs ProfileCanLogin on a new instance, so the lookups use that
    ''' instance's default connection.
    ''' </summary>
    Public Shared Function CanProfileLogin(ByVal intProfileId As Integer) As Boolean

        Dim mgr As New WC_LogonManager
        Return mgr.ProfileCanLogin(intProfileId)

    End Function

    ''' <summary>
    ''' Decides whether a profile may sign in to the portal. Members always may; otherwise the
    ''' portal settings give the restriction type (default AnyActiveProfile) and whether unrelated
    ''' organizations may log in (default True). AnyActiveProfile admits any profile not marked
    ''' inactive; the other types first reject organizations when that option is off, then require
    ''' the chosen kind of relation to a member.
    ''' </summary>
    Public Function ProfileCanLogin(ByVal intProfileId As Integer) As Boolean

        Dim strProfileManager As New WC_ProfileManager
        strProfileManager.ConnectionString = ConnectionString
        Dim objProfile As WC_Profile = strProfileManager.GetProfileFromProfileID(intProfileId)

        If objProfile Is Nothing OrElse objProfile.ProfileId <= 0 Then
            Return False ' There is a serious issue if we are here.
        End If

        If objProfile.Member = True Then
            Return True
        End If

        Dim PortalLoginRestrictionType As WC_PortalLoginRestrictionTypeEnum = WC_PortalLoginRestrictionTypeEnum.AnyActiveProfile
        Dim bolProfileLoginIfNotRelatedToAMember As Boolean = True

        Dim mgr As New WC_ConfigSettingManager()
        mgr.ConnectionString = ConnectionString

        Dim ls As List(Of WC_ConfigSetting) = mgr.GetConfigSettings(WC_ConfigSetting.SettingGroupEnum.ProfilePortalSettings, "", "", False, False, 0)

        ' Settings absent from the group keep the defaults above; a setting listed more than once
        ' is applied in list order, so the last one counts.
        For Each itm As WC_ConfigSetting In ls

            Select Case itm.SettingName

                Case WC_ConfigSetting.ProfilePortalSettings.AccountLoginRestrictionType.ToString
                    PortalLoginRestrictionType = CType(itm.SettingValue, WC_PortalLoginRestrictionTypeEnum)

                Case WC_ConfigSetting.ProfilePortalSettings.CanProfileLoginIfNotRelatedToMember.ToString
                    bolProfileLoginIfNotRelatedToAMember = CBool(itm.SettingValue)

            End Select

        Next

        If PortalLoginRestrictionType = WC_PortalLoginRestrictionTypeEnum.AnyActiveProfile Then
            'Apply no restrictions so return True.  At this point the Profile is not a member and 
            'WC_ConfigSetting.ProfilePortalSettings.AccountLoginRestrictionType is set not set to None so It is also not active member.
            Return objProfile.Inactive = False
        Else

            If objProfile.OrgInd = True AndAlso bolProfileLoginIfNotRelatedToAMember = False Then
                'This means that this account is an Organization and is not related to an active member.
                'and CanProfileLoginifNotMember is set to false

                Return False
            End If

            'Check Org related stuff
            Select Case PortalLoginRestrictionType

                Case WC_PortalLoginRestrictionTypeEnum.MembersAndMainContact
                    'Comment Had to comment out the procedure WL_GetProfileIDsRelatedToActiveCampaignAsMainContact.  It references the view Actives
                    Return strProfileManager.IsProfileRelatedToMemberAsMainContact(objProfile.ProfileId)
                Case WC_PortalLoginRestrictionTypeEnum.MembersAndPrimaryRelation
                    'Comment Had to comment out the procedure WL_GetProfileIDsRelatedToActiveCampaignAsPrimaryRelation.  It references the view Actives
                    Return strProfileManager.IsProfileRelatedToMemberAsPrimaryRelation(objProfile.ProfileId)
                Case WC_PortalLoginRestrictionTypeEnum.MembersAndAnyRelation
                    'Comment Had to comment out the procedure WL_GetProfileIDsRelatedToActiveCampaignAsMainContactOrPrimary.  It references the view Actives
                    Return strProfileManager.IsProfileRelatedToAnyMember(objProfile.ProfileId)
                Case Else
                    Return False
            End Select

        End If

        Return False

    End Function

#Region "IdentityServer"
    ''' <summary>
    ''' Reports whether an access token is available, checking the query parameter, then the header,
    ''' then the cookie. The cookie counts only while its companion expires cookie parses as a date
    ''' after today; a missing or unparsable expires cookie leaves the access cookie ignored.
    ''' </summary>
    Public Shared Function HasIdentityServerAccessToken() As Boolean

        Dim bolToReturn As Boolean = False

        Try

            If HttpContext.Current IsNot Nothing Then

                Dim objAccessToken = WC_QueryStringHelper.GetQueryStringParameterValueIfExists(_identityServerAccessTokenUrlParamName, WC_QueryStringHelper.ExpectedType.StringType, "")

                If objAccessToken IsNot Nothing AndAlso objAccessToken.Trim <> "" Then
                    'Return the access token.  There is a possibility that the access_token has been set via queryparameter
                    bolToReturn = True
                End If

                If bolToReturn = False Then

                    'Then check if the access_token has been added to a header.
                    Dim objAccessTokenFromHeaders As String = HttpContext.Current.Request.Headers(_identityServerAccessTokenHeaderName)

                    If objAccessTokenFromHeaders IsNot Nothing AndAlso objAccessTokenFromHeaders.Trim <> "" Then
                        bolToReturn = True
                    End If

                End If

                If bolToReturn = False Then

                    'First see if the cookie is present
                    If HttpContext.Current.Request.Cookies(_identityServerAccessTokenCookieName) IsNot Nothing Then

                        Dim expCook As HttpCookie = HttpContext.Current.Request.Cookies(_identityServerAccessTokenExpiresCookieName)

                        If expCook IsNot Nothing Then
                            Dim objExpiresValue As String = expCook.Value
                            Dim DateTimeFromCookie As DateTime = DateTime.Today.AddDays(-1)

                            If DateTime.TryParse(objExpiresValue, DateTimeFromCookie) = True Then
                                'If the DateTimeFromCookie is in the past then it has expired
                                If DateTimeFromCookie > DateTime.Today Then
                                    'If we are here then the Access or Id Tokens have not expired.
                                    bolToReturn = True
                                End If
                            End If
                        End If
                    End If
                End If

            End If

        Catch ex As Exception
            Throw ex
        End Try

        Return bolToReturn

    End Function
    ''' <summary>
    ''' Id-token version of the check: only the query parameter and the unexpired cookie are
    ''' consulted, with no header.
    ''' </summary>
    Public Shared Function HasIdentityServerIdToken() As Boolean

        Dim bolToReturn As Boolean = False

        Try

            If HttpContext.Current IsNot Nothing Then

                Dim objIdToken = WC_QueryStringHelper.GetQueryStringParameterValueIfExists(_identityServerIdTokenUrlParamName, WC_QueryStringHelper.ExpectedType.StringType, "")

                If objIdToken IsNot Nothing AndAlso objIdToken.Trim <> "" Then
                    'Return the access token.  There is a possibility that the access_token has been set via queryparameter
                    bolToReturn = True
                End If

                If bolToReturn = False Then

                    'First see if the cookie is present
                    If HttpContext.Current.Request.Cookies(_identityServerIdTokenCookieName) IsNot Nothing Then

                        Dim expCook As HttpCookie = HttpContext.Current.Request.Cookies(_identityServerIdTokenExpiresCookieName)

                        If expCook IsNot Nothing Then
                            Dim objExpiresValue As String = expCook.Value
                            Dim DateTimeFromCookie As DateTime = DateTime.Today.AddDays(-1)

                            If DateTime.TryParse(objExpiresValue, DateTimeFromCookie) = True Then
                                'If the DateTimeFromCookie is in the past then it has expired
                                If DateTimeFromCookie > DateTime.Today Then
                                    'If we are here then the Access or Id Tokens have not expired.
                                    bolToReturn = True
                                End If
                            End If
                        End If
                    End If
                End If

            End If

        Catch ex As Exception
            Throw ex
        End Try

        Return bolToReturn

    End Function

    ''' <summary>
    ''' Returns the access token from the first source that has it, in the same order
    ''' HasIdentityServerAccessToken checks: query string, header, cookie. The cookie is read
    ''' without a null check because reaching that step means the Has check found it; with no token
    ''' at all the result is an empty string.
    ''' </summary>
    Public Shared Function GetIdentityServerAccessToken() As String

        Dim strToReturn As String = ""

        If HasIdentityServerAccessToken() = True Then

            Dim strCurPageUrl As String = HttpContext.Current.Request.RawUrl

            Dim objAccessToken As String = WC_QueryStringHelper.GetQueryStringParameterValueIfExists(_identityServerAccessTokenUrlParamName, WC_QueryStringHelper.ExpectedType.StringType, strCurPageUrl)

            If objAccessToken IsNot Nothing AndAlso objAccessToken.Trim <> "" Then
                'Return the access token.  There is a possibility that the access_token has been set via queryparameter
                strToReturn = objAccessToken
            End If

            If strToReturn.Trim = "" Then
                'Then check if the access_token has been added to a header.
                Dim objAccessTokenFromHeaders As String = HttpContext.Current.Request.Headers(_identityServerAccessTokenHeaderName)

                If objAccessTokenFromHeaders IsNot Nothing AndAlso objAccessTokenFromHeaders.Trim <> "" Then
                    strToReturn = objAccessTokenFromHeaders
                End If

            End If

            If strToReturn.Trim = "" Then
                'No Access Token was found in the url or header so if we are here then the cookie was found
                strToReturn = HttpContext.Current.Request.Cookies(_identityServerAccessTokenCookieName).Value
            End If


        End If

        If strToReturn Is Nothing Then strToReturn = ""

        Return strToReturn

    End Function
    ''' <summary>
    ''' Id-token counterpart, reading the query string directly and falling back to the cookie; the
    ''' result is never Nothing.
    ''' </summary>
    Public Shared Function GetIdentityServerIdToken() As String

        Dim strToReturn As String = ""

        If HasIdentityServerIdToken() = True Then

            Dim objIdToken = HttpContext.Current.Request.QueryString(_identityServerIdTokenUrlParamName)

            If objIdToken IsNot Nothing AndAlso objIdToken.Trim <> "" Then
                'Return the access token.  There is a possibility that the access_token has been set via queryparameter
                strToReturn = objIdToken
            End If

            If strToReturn = "" Then
                'No Access Token was found in the url or header so if we are here then the cookie was found
                strToReturn = HttpContext.Current.Request.Cookies(_identityServerIdTokenCookieName).Value
            End If


        End If

        If strToReturn Is Nothing Then strToReturn = ""

        Return strToReturn

    End Function

    ''' <summary>
    ''' Expires the access token and its expires cookie as of yesterday; like the id-token version
    ''' below it needs a current HttpContext.
    ''' </summary>
    Public Shared Sub ClearIdentityServerAccessToken()
        'Set the access token cookie value to empty and expire the cookie
        If HttpContext.Current.Response.Cookies(_identityServerAccessTokenCookieName) IsNot Nothing Then
            HttpContext.Current.Response.Cookies(_identityServerAccessTokenCookieName).Value = ""
            HttpContext.Current.Response.Cookies(_identityServerAccessTokenCookieName).Expires = DateTime.Today.AddDays(-1)
        End If

        'Set the acess token expires cookie value to empty and expire the cookie
        If HttpContext.Current.Response.Cookies(_identityServerAccessTokenExpiresCookieName) IsNot Nothing Then
            HttpContext.Current.Response.Cookies(_identityServerAccessTokenExpiresCookieName).Value = ""
            HttpContext.Current.Response.Cookies(_identityServerAccessTokenExpiresCookieName).Expires = DateTime.Today.AddDays(-1)
        End If
    End Sub
    Public Shared Sub ClearIdentityServerIdToken()

        'Set the id token cookie value to empty and expire the cookie 
        If HttpContext.Current.Response.Cookies(_identityServerIdTokenCookieName) IsNot Nothing Then
            HttpContext.Current.Response.Cookies(_identityServerIdTokenCookieName).Value = ""
            HttpContext.Current.Response.Cookies(_identityServerIdTokenCookieName).Expires = DateTime.Today.AddDays(-1)
        End If

        'Set the acess token expires cookie value to empty and expire the cookie
        If HttpContext.Current.Response.Cookies(_identityServerIdTokenExpiresCookieName) IsNot Nothing Then
            HttpContext.Current.Response.Cookies(_identityServerIdTokenExpiresCookieName).Value = ""
            HttpContext.Current.Response.Cookies(_identityServerIdTokenExpiresCookieName).Expires = DateTime.Today.AddDays(-1)
        End If
    End Sub

    ''' <summary>
    ''' Issues the access-token cookie and its expires companion for 89 days from today with path /,
    ''' marked Secure only on HTTPS requests. The expires cookie stores the date as a short date
    ''' string that HasIdentityServerAccessToken parses with DateTime.TryParse, so both sides depend
    ''' on the server's current culture. GetAuthenticatedUserNum calls this on each accepted
    ''' request, so the window slides forward.
    ''' </summary>
    Public Shared Sub SetIdentityServerAccessToken(ByVal accessToken As String)

        Dim intDaysUntilCookieExpires As Integer = 89
        Dim newexpires = DateTime.Today.AddDays(intDaysUntilCookieExpires)
        Dim accessTokenCookie As New HttpCookie(_identityServerAccessTokenCookieName)
        accessTokenCookie.Value = accessToken
        accessTokenCookie.Expires = newexpires
        accessTokenCookie.Path = "/"

        Dim accessTokenExpiresCookie As New HttpCookie(_identityServerAccessTokenExpiresCookieName)
        accessTokenExpiresCookie.Value = newexpires.ToShortDateString
        accessTokenExpiresCookie.Expires = newexpires
        accessTokenExpiresCookie.Path = "/"

        If HttpContext.Current.Request.IsSecureConnection = True Then
            accessTokenCookie.Secure = True
            accessTokenExpiresCookie.Secure = True
        End If

        If HttpContext.Current.Response.Cookies(_identityServerAccessTokenCookieName) Is Nothing Then
            HttpContext.Current.Response.Cookies.Add(accessTokenCookie)
        Else
            HttpContext.Current.Response.SetCookie(accessTokenCookie)
        End If

        If HttpContext.Current.Response.Cookies(_identityServerAccessTokenExpiresCookieName) Is Nothing Then
            HttpContext.Current.Response.Cookies.Add(accessTokenExpiresCookie)
        Else
            HttpContext.Current.Response.SetCookie(accessTokenExpiresCookie)
        End If
    End Sub
    ''' <summary>
    ''' Id-token counterpart with the same 89-day lifetime, path and Secure rule.
    ''' </summary>
    Public Shared Sub SetIdentityServerIdToken(ByVal idToken As String)

        Dim intDaysUntilCookieExpires As Integer = 89
        Dim newexpires = DateTime.Today.AddDays(intDaysUntilCookieExpires)
        Dim idTokenCookie As New HttpCookie(_identityServerIdTokenCookieName)
        idTokenCookie.Value = idToken
        idTokenCookie.Expires = newexpires
        idTokenCookie.Path = "/"

        Dim idTokenExpiresCookie As New HttpCookie(_identityServerIdTokenExpiresCookieName)
        idTokenExpiresCookie.Value = newexpires.ToShortDateString
        idTokenExpiresCookie.Expires = newexpires
        idTokenExpiresCookie.Path = "/"

        If HttpContext.Current.Request.IsSecureConnection = True Then
            idTokenCookie.Secure = True
            idTokenExpiresCookie.Secure = True
        End If

        If HttpContext.Current.Response.Cookies(_identityServerIdTokenCookieName) Is Nothing Then
            HttpContext.Current.Response.Cookies.Add(idTokenCookie)
        Else
            HttpContext.Current.Response.SetCookie(idTokenCookie)
        End If

        If HttpContext.Current.Response.Cookies(_identityServerIdTokenExpiresCookieName) Is Nothing Then
            HttpContext.Current.Response.Cookies.Add(idTokenExpiresCookie)
        Else
            HttpContext.Current.Response.SetCookie(idTokenExpiresCookie)
        End If
    End Sub

    ''' <summary>
    ''' Asks WC_IdentityServerManager for user info about the current access token; with no token it
    ''' returns a new, empty WC_UserInfoResponse instead of Nothing, and any failure is rethrown to
    ''' the caller, GetAuthenticatedUserNum.
    ''' </summary>
    Public Shared Function GetIdentityServerUserInfo() As WC_UserInfoResponse

        'Return current logged in user info

        Dim strPELNOVEL_Token As String = ""
        Dim MyResponse As New WC_UserInfoResponse

        Try

            Dim mgr As New WC_IdentityServerManager

            If HasIdentityServerAccessToken() = True Then
                'Get the access token.
                strPELNOVEL_Token = GetIdentityServerAccessToken()
                'then request the user info
                MyResponse = mgr.RequestUserInfoFromAccessToken(strPELNOVEL_Token)
            End If

        Catch ex As Exception
            Throw ex
        End Try

        Return MyResponse

    End Function
#End Region

End Class
