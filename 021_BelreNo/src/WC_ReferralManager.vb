' Keeps the ReferralSummary table of referral counts. It does single-row inserts, updates and
' deletes, a batch save inside one transaction, a counting upsert for live hits, and several
' summary report queries. Write methods build SQL text from a WC_Referral, using WC_Data's value
' formatters, and run it through a WC_Data object. Read methods turn each reader row back into a
' WC_Referral through the shared MapDataReaderToObject. AddReferralSummaryEntry fills unset dates
' and request-derived values, then writes only if IsValidReferralEntry accepts the referral. The
' IncludeBots setting is copied onto every referral a list reader returns, and it changes how two
' of the reports count.
Imports WelviNo

''' <summary>
''' Instances hold no state except IncludeBots, so one manager can be reused across calls.
''' GetDefaultDate, MapDataReaderToObject, GetReferralTypeInClause, GetRefferalPassThruURL and
''' GetReferralTypeForSocialMediaTypeID are Shared and need no instance.
''' </summary>
Public Class WC_ReferralManager


#Region "Data Access Methods"

    ''' <summary>
    ''' Defaults to True, so bot hits are counted unless a caller turns this off before querying.
    ''' Every referral returned by the summary and list readers gets this value copied onto it.
    ''' </summary>
    Private mbol_IncludeBots As Boolean = True
    ''' <summary>
    ''' Set this before calling the profile overload of GetImpressionSummaryData or
    ''' GetReferralTotalsByMonth. Those are the only methods whose row filtering or SQL changes with
    ''' it; the other readers just pass it along on each returned object.
    ''' </summary>
    Public Property IncludeBots() As Boolean
        Get
            Return mbol_IncludeBots
        End Get
        Set(ByVal value As Boolean)
            mbol_IncludeBots = value
        End Set
    End Property

    ''' <summary>
    ''' Writes every column of obj as one new row, then stores the key returned by
    ''' ExecuteInsertCommand in obj.ReferralID, so the same object can later be updated or deleted.
    ''' IDs and counts are written as plain integer text. Strings, dates and booleans go through the
    ''' WC_Data formatters. When a connection and transaction are passed in, the insert joins that
    ''' transaction, which is how Save groups many writes into one unit.
    ''' </summary>
    Public Sub Insert(ByVal obj As WC_Referral, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        Try
            Dim strSQL As String

            ' The column list and the value list must stay in the same order, 24 entries each.
            ' ReferralID is in neither list; its value comes back from ExecuteInsertCommand below.
            strSQL = "Insert Into ReferralSummary(" & _
                "ReferralType, " & _
                "ProfileID, " & _
                "ReferralDate, " & _
                "FirstReferralDateTime, " & _
                "LastReferralDateTime, " & _
                "ReferralCount, " & _
                "ContentID, " & _
                "ListingID, " & _
                "CouponID, " & _
                "BCRequestID, " & _
                "InquiryID, " & _
                "EventID, " & _
                "OKToShare, " & _
                "MembersOnly, " & _
                "ReferralNotes, " & _
                "UserName, " & _
                "PageName, " & _
                "ControlName, " & _
                "WebInputResponseID, " & _
                "EntityID, " & _
                "BannerID, " & _
                "BotCount, " & _
                "URL, " & _
                "RefURL" & _
                ")VALUES(" & _
                WC_Data.GetStringSQLValue(obj.ReferralType) & ", " & _
                obj.ProfileID.ToString & ", " & _
                WC_Data.GetDateSQLValue(obj.ReferralDate) & ", " & _
                WC_Data.GetDateSQLValue(obj.FirstReferralDateTime) & ", " & _
                WC_Data.GetDateSQLValue(obj.LastReferralDateTime) & ", " & _
                obj.ReferralCount.ToString & ", " & _
                obj.ContentID.ToString & ", " & _
                obj.ListingID.ToString & ", " & _
                obj.CouponID.ToString & ", " & _
                obj.BCRequestID.ToString & ", " & _
                obj.InquiryID.ToString & ", " & _
                obj.EventID.ToString & ", " & _
                WC_Data.GetBooleanSQLValue(obj.OKToShare) & ", " & _
                WC_Data.GetBooleanSQLValue(obj.MembersOnly) & ", " & _
                WC_Data.GetStringSQLValue(obj.ReferralNotes) & ", " & _
                WC_Data.GetStringSQLValue(obj.UserName) & ", " & _
                WC_Data.GetStringSQLValue(obj.PageName) & ", " & _
                WC_Data.GetStringSQLValue(obj.ControlName) & ", " & _
                obj.WebInputResponseID.ToString & ", " & _
                obj.EntityID.ToString & ", " & _
                obj.BannerID.ToString & ", " & _
                obj.BotCount.ToString & ", " & _
                WC_Data.GetStringSQLValue(obj.URL) & ", " & _
                WC_Data.GetStringSQLValue(obj.RefURL) & _
                ")"

            ' A fresh WC_Data is created even when a transaction connection is given; in that case
            ' the caller's connection and transaction are passed to the command as arguments.
            Dim objData As WC_Data = New WC_Data("")

            ' Only the connection is tested to choose the branch; the transaction object is
            ' forwarded exactly as given.
            If TransactionConnection IsNot Nothing Then
                obj.ReferralID = objData.ExecuteInsertCommand(strSQL, TransactionConnection, TransactionObject)
            Else
                obj.ReferralID = objData.ExecuteInsertCommand(strSQL, Nothing, Nothing)
            End If

            objData.Dispose()
        Catch ex As Exception
            Throw (ex)
        End Try
    End Sub

    ''' <summary>
    ''' Rewrites every column except ReferralID on the row whose key equals obj.ReferralID. All
    ''' fields are written, not only changed ones, so any field the caller never loaded is
    ''' overwritten with obj's default. Load the full row first (for example with
    ''' GetReferralSummaryList) before editing and saving. Formatting and transaction handling match
    ''' Insert.
    ''' </summary>
    Public Sub Update(ByVal obj As WC_Referral, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        Try
            Dim strSQL As String

            ' The WHERE clause is the last piece appended. It keys on ReferralID alone, so an ID
            ' that matches no row changes nothing and raises no error here.
            strSQL = "Update ReferralSummary Set " & _
                "ReferralType = " & WC_Data.GetStringSQLValue(obj.ReferralType) & ", " & _
                "ProfileID = " & obj.ProfileID.ToString & ", " & _
                "ReferralDate = " & WC_Data.GetDateSQLValue(obj.ReferralDate) & ", " & _
                "FirstReferralDateTime = " & WC_Data.GetDateSQLValue(obj.FirstReferralDateTime) & ", " & _
                "LastReferralDateTime = " & WC_Data.GetDateSQLValue(obj.LastReferralDateTime) & ", " & _
                "ReferralCount = " & obj.ReferralCount.ToString & ", " & _
                "ContentID = " & obj.ContentID.ToString & ", " & _
                "ListingID = " & obj.ListingID.ToString & ", " & _
                "CouponID = " & obj.CouponID.ToString & ", " & _
                "BCRequestID = " & obj.BCRequestID.ToString & ", " & _
                "InquiryID = " & obj.InquiryID.ToString & ", " & _
                "EventID = " & obj.EventID.ToString & ", " & _
                "OKToShare = " & WC_Data.GetBooleanSQLValue(obj.OKToShare) & ", " & _
                "MembersOnly = " & WC_Data.GetBooleanSQLValue(obj.MembersOnly) & ", " & _
                "ReferralNotes = " & WC_Data.GetStringSQLValue(obj.ReferralNotes) & ", " & _
                "UserName = " & WC_Data.GetStringSQLValue(obj.UserName) & ", " & _
                "PageName = " & WC_Data.GetStringSQLValue(obj.PageName) & ", " & _
                "ControlName = " & WC_Data.GetStringSQLValue(obj.ControlName) & ", " & _
                "WebInputResponseID = " & obj.WebInputResponseID.ToString & ", " & _
                "EntityID = " & obj.EntityID.ToString & ", " & _
                "BannerID = " & obj.BannerID.ToString & ", " & _
                "BotCount = " & obj.BotCount.ToString & ", " & _
                "URL = " & WC_Data.GetStringSQLValue(obj.URL) & ", " & _
                "RefURL = " & WC_Data.GetStringSQLValue(obj.RefURL) & " " & _
                "Where ReferralID = " & obj.ReferralID.ToString

            Dim objData As WC_Data = New WC_Data("")

            If TransactionConnection IsNot Nothing Then
                objData.ExecuteUpdateCommand(strSQL, TransactionConnection, TransactionObject)
            Else
                objData.ExecuteUpdateCommand(strSQL, Nothing, Nothing)
            End If

            objData.Dispose()
        Catch ex As Exception
            Throw (ex)
        End Try
    End Sub

    ''' <summary>
    ''' Removes the row keyed by obj.ReferralID. No other property of obj is read, so a referral
    ''' built with only its ID set is enough.
    ''' </summary>
    Public Sub Delete(ByVal obj As WC_Referral, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        Try
            Dim strSQL As String

            strSQL = "Delete From ReferralSummary Where ReferralID = " & obj.ReferralID.ToString

            Dim objData As WC_Data = New WC_Data("")

            If TransactionConnection IsNot Nothing Then
                objData.ExecuteDeleteCommand(strSQL, TransactionConnection, TransactionObject)
            Else
                objData.ExecuteDeleteCommand(strSQL, Nothing, Nothing)
            End If

            objData.Dispose()
        Catch ex As Exception
            Throw (ex)
        End Try
    End Sub

    ''' <summary>
    ''' Applies a batch in one transaction. Each referral is inserted, updated or deleted according
    ''' to its ObjectCollectionState, and every object is marked Unchanged only after Commit
    ''' succeeds. On any exception, the transaction and the exception go to
    ''' WC_SQLTransaction.RollBackTransaction, and the objects keep their pending states so the same
    ''' work is still visible to a later call.
    ''' </summary>
    Public Sub Save(ByVal objCollection As List(Of WC_Referral))
        Dim oData As WC_Data = New WC_Data("")
        ' The connection must be open before BeginTransaction can be called on it. The same open
        ' connection is then handed to each Insert, Update and Delete below.
        oData.Connection.Open()

        ' Every statement in the loop must run on this connection with this transaction object;
        ' SqlClient rejects a command on a connection that has a pending local transaction unless
        ' that transaction is attached.
        Dim oTransaction As SqlClient.SqlTransaction = oData.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)
        Dim obj As WC_Referral

        Try
            For Each obj In objCollection
                ' A zero ReferralID means the row has never been stored, so it is forced to Added
                ' whatever its current state. For example, an object flagged Modified but with ID
                ' 0 is inserted rather than running an update that would match no row.
                If obj.ReferralID = 0 Then
                    obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added
                End If

                ' Any state other than Added, Modified or Removed, such as Unchanged, falls
                ' through and runs no SQL.
                Select Case obj.ObjectCollectionState
                    Case WC_Referral.WC_ObjectCollectionState.Added
                        Insert(obj, oData.Connection, oTransaction)
                    Case WC_Referral.WC_ObjectCollectionState.Modified
                        Update(obj, oData.Connection, oTransaction)
                    Case WC_Referral.WC_ObjectCollectionState.Removed
                        Delete(obj, oData.Connection, oTransaction)
                End Select
            Next

            ' Commit comes only after the whole loop. Either every statement in the batch takes
            ' effect, or an exception anywhere sends control to the rollback below.
            oTransaction.Commit()

            ' States are reset only after a successful commit, so a rolled-back batch leaves each
            ' object with the state it had going in (apart from the Added marking above).
            For Each obj In objCollection
                obj.ObjectCollectionState = WC_Referral.WC_ObjectCollectionState.Unchanged
            Next
        Catch ex As Exception
            ' The exception is passed along with the transaction; whether it is raised again is
            ' decided inside RollBackTransaction, not here.
            WC_SQLTransaction.RollBackTransaction(oTransaction, ex)
        Finally
            ' Runs on both the success and the failure path, releasing the connection opened at
            ' the top.
            oData.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Records one hit. If a row already exists for the same day and key columns, its ReferralCount
    ''' goes up by one and its BotCount by obj.BotCount; otherwise a new row is inserted with count
    ''' 1. Both branches are sent as one IF/ELSE batch, so the server decides between them in a
    ''' single round trip. A non-blank ConnectionString selects another database. If
    ''' IsValidReferralEntry rejects the referral, nothing is written and no error is raised.
    ''' </summary>
    Public Sub AddReferralSummaryEntry(ByVal obj As WC_Referral, Optional ByVal ConnectionString As String = "", Optional ByVal IgnoreCache As Boolean = False)
        Dim strSql As String = ""
        Dim objData As WC_Data = Nothing
        ' GetDefaultDate treats a year of 1900 as unset. ReferralDate then falls back to today,
        ' FirstReferralDateTime to now, and LastReferralDateTime to whatever FirstReferralDateTime
        ' ended up as. For example, with all three unset at 14:05, ReferralDate is today at
        ' midnight and both timestamps are today at 14:05.
        Dim dtReferralDate As DateTime = GetDefaultDate(obj.ReferralDate, DateTime.Today)
        Dim dtFirstReferralDateTime As DateTime = GetDefaultDate(obj.FirstReferralDateTime, DateTime.Now)
        Dim dtLastReferralDateTime As DateTime = GetDefaultDate(obj.LastReferralDateTime, dtFirstReferralDateTime)

        Try
            ' Trim is called directly on ConnectionString. The default empty string, or
            ' whitespace, selects the default connection through WC_Data("").
            If ConnectionString.Trim <> "" Then
                objData = New WC_Data(ConnectionString)
            Else
                objData = New WC_Data("")
            End If
            objData.SetCommandTimeout(120)

            ' Request-derived values are filled in only when the caller left EntityID at 0. A
            ' referral that arrives with an EntityID keeps its own BotCount, URL and RefURL.
            ' Outside a web request, none of this block runs.
            If obj.EntityID = 0 Then
                If System.Web.HttpContext.Current IsNot Nothing Then
                    If System.Web.HttpContext.Current.Request IsNot Nothing Then
                        ' CInt throws on a non-numeric EntityID query value, and the outer Catch
                        ' passes that exception on to the caller.
                        If System.Web.HttpContext.Current.Request.QueryString("EntityID") IsNot Nothing AndAlso obj.EntityID = 0 Then
                            obj.EntityID = CInt(System.Web.HttpContext.Current.Request.QueryString("EntityID"))
                        End If
                        ' Adding CheckForSearchEngineBotCount Method code from URLAnalyticsTraceHelper route

                        Dim lSearchEngineHelper As New WC_SearchEngineHelper
                        ' A detected search engine only raises BotCount from 0 to 1; any nonzero
                        ' count the caller supplied is kept as is.
                        If lSearchEngineHelper.IsRequestingClientASearchEngine = True Then
                            If obj.BotCount = 0 Then
                                obj.BotCount = 1
                            End If
                        End If
                        If System.Web.HttpContext.Current.Request.Url IsNot Nothing Then
                            ' URL and RefURL are filled in from the request only when they are
                            ' blank. Trim is called on them directly, so both must already hold a
                            ' string.
                            If obj.URL.Trim = "" Then
                                obj.URL = System.Web.HttpContext.Current.Request.Url.AbsoluteUri
                            End If
                        End If
                        If System.Web.HttpContext.Current.Request.UrlReferrer IsNot Nothing Then
                            If obj.RefURL.Trim = "" Then
                                obj.RefURL = System.Web.HttpContext.Current.Request.UrlReferrer.AbsoluteUri
                            End If
                        End If
                    End If
                End If
            End If
            ' This if/else breaks the sql up a little cleaner.
            ' Essentially, we want to update an existing entry in the ReferralSummary table, OR insert a record if it, doesn't exist (as indicated by the where clause)
            Dim strHaveRecordChk As String = "Select Top 1 ReferralID From  ReferralSummary"
            ' This WHERE clause identifies the day's aggregate row. It matches on type, profile,
            ' calendar day, the content, listing, coupon, BC request, inquiry, event, web
            ' response, entity and banner IDs, and blank PageName, ControlName, URL and RefURL.
            ' ReferralDate is cut to its date part through ToShortDateString, so hits at 09:00 and
            ' 17:30 on one day with the same keys share one row, which ends with ReferralCount 2.
            ' OKToShare, MembersOnly, notes, user name and BotCount are not part of the key.
            Dim strHaveRecordWhere As String = " Where ReferralType = " & WC_Data.GetStringSQLValue(obj.ReferralType) & " And ProfileID = " & obj.ProfileID.ToString & " And ReferralDate = " & WC_Data.GetDateSQLValue(CDate(dtReferralDate.ToShortDateString)) & " And ContentID = " & obj.ContentID.ToString & " And ListingID = " & obj.ListingID & " And CouponID = " & obj.CouponID.ToString & " And BCRequestID = " & obj.BCRequestID.ToString & " And InquiryID = " & obj.InquiryID.ToString & " And EventID = " & obj.EventID.ToString & " And PageName = '' And ControlName = '' AND WebInputResponseID = " & obj.WebInputResponseID.ToString & " AND EntityID = " & obj.EntityID.ToString & " AND BannerID = " & obj.BannerID.ToString & " AND URL = '' And RefURL = ''"
            ' Insert statement is *not* dependent on having a profileID
            Dim strInsertClause As String = "Insert Into ReferralSummary(ReferralType, ProfileID, ReferralDate, FirstReferralDateTime, LastReferralDateTime, ReferralCount, ContentID, ListingID, CouponID, BCRequestID, InquiryID, EventID, OKToShare, MembersOnly, ReferralNotes, UserName, PageName, ControlName, WebInputResponseID, EntityID, BannerID, BotCount, URL, RefURL)VALUES(" & WC_Data.GetStringSQLValue(obj.ReferralType) & ", " & obj.ProfileID.ToString & ", " & WC_Data.GetDateSQLValue(CDate(dtReferralDate.ToShortDateString)) & ", " & WC_Data.GetDateSQLValueWithTime(dtFirstReferralDateTime) & ", " & WC_Data.GetDateSQLValueWithTime(dtLastReferralDateTime) & ", 1, " & obj.ContentID.ToString & ", " & obj.ListingID.ToString & ", " & obj.CouponID.ToString & ", " & obj.BCRequestID.ToString & ", " & obj.InquiryID.ToString & ", " & obj.EventID.ToString & ", " & WC_Data.GetBooleanSQLValue(obj.OKToShare) & ", " & WC_Data.GetBooleanSQLValue(obj.MembersOnly) & ", " & WC_Data.GetStringSQLValue(obj.ReferralNotes) & ", " & WC_Data.GetStringSQLValue(obj.UserName) & ", '', '', " & obj.WebInputResponseID.ToString & ", " & obj.EntityID.ToString & ", " & obj.BannerID.ToString & ", " & obj.BotCount.ToString & ", '', '')"
            ' ISNULL keeps a NULL stored count from turning the sum into NULL. BotCount grows by
            ' this hit's own bot count, usually 0 or 1. LastReferralDateTime takes the
            ' application's current time, formatted as text in the current culture, rather than
            ' obj's timestamp. The key clause is appended so that only the matching row changes.
            Dim strUpdateClause As String = "Update ReferralSummary Set ReferralCount = ISNULL(ReferralCount, 0) + 1, BotCount = ISNULL(BotCount, 0) + " & obj.BotCount.ToString & ", LastReferralDateTime = '" & DateTime.Now.ToString & "'" & strHaveRecordWhere

            ' The IF tests the TOP 1 ReferralID of a matching row. A match with a positive ID
            ' takes the UPDATE branch. With no match, the subquery yields NULL, NULL > 0 is not
            ' true, and the INSERT branch runs.
            strSql = "IF (" & strHaveRecordChk & strHaveRecordWhere & ") > 0 " & vbCrLf & _
                     vbTab & " BEGIN " & vbCrLf & _
                     vbTab & vbTab & strUpdateClause & vbCrLf & _
                     vbTab & "END" & vbCrLf & _
                     "ELSE" & vbCrLf & _
                     vbTab & "BEGIN" & vbCrLf & _
                     vbTab & vbTab & strInsertClause & vbCrLf & _
                     vbTab & "END"

            ' Now do the validation and if everything is peachy, execute the code
            ' Check to make sure the input passes our validation tests to help  protect our system
            If IsValidReferralEntry(obj) = True Then
                ' Validation runs after the SQL is built but before it is executed, so a rejected
                ' referral leads to no database write at all.
                objData.ExecuteUpdateCommand(strSql, Nothing, Nothing)
            End If

        Catch ex As Exception
            Throw (ex)
        Finally
            ' objData is still Nothing if constructing WC_Data threw, so it is checked before
            ' disposal.
            If objData IsNot Nothing Then
                objData.Dispose()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Decides whether a referral may be counted. The type is lowercased, trimmed and stripped of
    ''' apostrophes, then looked up in the system list. System types get a check specific to their
    ''' type. Any other type must exist in the ReferralType table. Every path that does not
    ''' explicitly set the flag returns False.
    ''' </summary>
    Public Function IsValidReferralEntry(ByVal Referral As WC_Referral) As Boolean
        ' Initialize the return value to false.
        Dim boolAllowReferralAdd As Boolean = False

        ' lets see if our Referral type is one of the "system" defined referral types
        Dim lListOfSystemReferralTypes As List(Of WC_NameValue) = GetListOfSystemReferralTypes()
        ' Names are lowercased so that case is ignored when they are compared with the normalized
        ' type. For example, a ReferralType of " Lw " becomes "lw" and matches the "LW" entry.
        Dim lListOfSystemReferralTypeNames As List(Of String) = (From refNameVal As WC_NameValue In lListOfSystemReferralTypes Select refNameVal.Name.ToLower()).ToList()

        ' Now add the Referral Type to our ReferralSummary table, if valid
        Dim strReferralType As String = Referral.ReferralType.ToLower().Trim().Replace("'", "")

        '  If it is one of the "system defined" or "core" referral types, we need 
        ' to add some extra validation to our records.
        If lListOfSystemReferralTypeNames.Contains(strReferralType) = True Then
            ' The system list is built again and walked to the one matching entry. Every branch
            ' ends with Exit For, so at most one type check runs per call.
            For Each curReferralType As WC_NameValue In GetListOfSystemReferralTypes()
                Dim strCheckType As String = curReferralType.Name.ToLower().Trim
                If strReferralType = strCheckType Then
                    ' If its a banner "hit", we need to make sure the banner is active.
                    ' we *shouldn't* be accepting referrals on banners for inactive profiles

                    If strCheckType = "ac" OrElse strCheckType = "ad" Then
                        If WC_BannersManager.IsBannerActive(Referral.BannerID, Referral.ProfileID) = False Then
                            ' If we get here, we should probably log this as an attempt to spam our referral summary table
                            Exit For
                        Else
                            boolAllowReferralAdd = True
                            Exit For
                        End If
                    ElseIf strCheckType = "d" OrElse strCheckType = "lv" OrElse strCheckType = "ld" OrElse strCheckType = "lw" OrElse strCheckType = "le" Then
                        ' Listings views, details views, website clicks 
                        ' Do a little address verification for listing referrals.
                        ' The only way you can refer a listing is if the listing belongs to the active profile
                        If Referral.ListingID > 0 Then
                            ' The listing must belong to the referral's own ProfileID. A profile
                            ' with no active listings therefore rejects every listing referral.
                            If WC_ListingManager.GetActiveListingIDsForProfileID(Referral.ProfileID).Contains(Referral.ListingID) = True Then
                                boolAllowReferralAdd = True
                                Exit For
                            Else
                                ' Uhoh, they were probably trying to inject their own data for their enemy's site.
                                ' Should we log? This is probably an abusive attack..
                                Exit For
                            End If
                        Else
                            ' We really should be hacking our own site.. its not working right.
                            ' If you're trying to hack other sites, cut it out!
                            Exit For
                        End If
                    ElseIf strCheckType = "w" Then
                        ' Website redirects need the same active-listing match, plus a non-blank
                        ' ProperWebsite on the fully loaded listing. For example, an active
                        ' listing with an empty website field is rejected.
                        If Referral.ListingID > 0 Then
                            If WC_ListingManager.GetActiveListingIDsForProfileID(Referral.ProfileID).Contains(Referral.ListingID) = True Then

                                Dim lListingManager As New WC_ListingManager()
                                boolAllowReferralAdd = Not String.IsNullOrWhiteSpace(lListingManager.GetListing(Referral.ListingID).ProperWebsite)
                                Exit For
                            Else
                                ' Uhoh.. suspicious activity
                                Exit For
                            End If
                        Else
                            Exit For
                        End If
                    ElseIf strCheckType = "cd" Then
                        ' Coupon detail displayed..
                        If Referral.CouponID > 0 AndAlso Referral.ProfileID > 0 Then
                            Dim lCouponManager As New WC_CouponManager()
                            ' The lookup is given a one-element ID list, and the first result, if
                            ' any, is taken. A Nothing or empty result leaves lCoupon as Nothing,
                            ' which fails the test below.
                            Dim ltCoupons As List(Of WC_Coupon) = lCouponManager.GetCouponList(New List(Of Integer) From {Referral.CouponID})
                            Dim lCoupon As WC_Coupon = Nothing
                            If ltCoupons IsNot Nothing Then
                                lCoupon = ltCoupons.FirstOrDefault()
                            End If
                            If lCoupon IsNot Nothing AndAlso lCoupon.Approved AndAlso lCoupon.Expires > DateTime.Today AndAlso Referral.ProfileID = lCoupon.ProfileID Then
                                boolAllowReferralAdd = True
                                Exit For
                            Else
                                Exit For
                            End If
                        Else
                            Exit For
                        End If
                    Else
                        ' Its one of our "other" reserved referral types - add it to the summary table.
                        boolAllowReferralAdd = True
                        ' Codes with no branch of their own, for example "ED", "ML" or "SNFB", are
                        ' allowed with no further check because they appear in the system list.
                        Exit For
                    End If
                End If
            Next
        Else
            ' The referral type is not one of the pre-defined or "system defined" referral types.  This might be a custom referral type.
            ' If so, we need to make sure that the Referral Type is defined in the ReferralType table.
            Dim referralTypeCount As Integer = Me.GetCustomReferralTypeCount(strReferralType)
            ' If we found our custom referral type in the database (no matter how many times), add it to the set of added types
            boolAllowReferralAdd = (referralTypeCount > 0)
        End If
        ' For a type outside the system list, the value GetCustomReferralTypeCount was given is
        ' the lowercased, apostrophe-free name. Whether that matches a stored mixed-case code
        ' depends on the database collation, because the query compares the two directly.
        Return boolAllowReferralAdd
    End Function

    ''' <summary>
    ''' Pairs the i-th profile ID with the i-th listing ID from two CSV lists and records one
    ''' referral per pair through AddReferralSummaryEntry. Each pair goes through validation and the
    ''' upsert on its own, so one pair being rejected does not stop the others.
    ''' </summary>
    Public Sub AddListingReferralEntries(ByVal ProfileIDsCSV As String, ByVal ListingIDsCSV As String, ByVal ReferralType As String, ByVal FileName As String)
        Try
            ' make sure we can only call the referral synchronization methods or category
            Dim intProfileIDs As List(Of Integer) = WC_ListHelper.ConvertCSVToListOfInteger(ProfileIDsCSV, False)
            Dim intListingIDs As List(Of Integer) = WC_ListHelper.ConvertCSVToListOfInteger(ListingIDsCSV, False)
            If "D,LD,M,W,LW".Contains(ReferralType.ToUpper.Trim) = True Then
                ' IDs are matched by position, so the counts must agree. For example, profiles
                ' "5,5" with listings "10,11" give two referrals, (5,10) and (5,11).
                If intListingIDs.Count = intProfileIDs.Count Then
                    Dim intRowCount As Integer = 0
                    ' Integrity check
                    ' Now, loop through the set and add the original rows
                    For Each intListingID As Integer In intListingIDs
                        ' Both lists are read through the shared row index rather than the loop
                        ' variable, so the profile and listing always come from the same position.
                        ' A pair where either ID is zero or negative is skipped.
                        If intListingIDs(intRowCount) > 0 And intProfileIDs(intRowCount) > 0 Then
                            ' we have a listing, we have a profile, lets do our job.
                            Dim lReferral As New WC_Referral
                            lReferral.ProfileID = intProfileIDs(intRowCount)
                            lReferral.ListingID = intListingIDs(intRowCount)
                            lReferral.PageName = WC_QueryStringHelper.DecryptAndDecodeString(FileName)
                            ' Passing the time through a string drops fractional seconds;
                            ' AddReferralSummaryEntry later cuts ReferralDate down to its date
                            ' part.
                            lReferral.FirstReferralDateTime = CDate(DateTime.Now.ToString)
                            lReferral.LastReferralDateTime = CDate(DateTime.Now.ToString)
                            lReferral.ReferralDate = CDate(DateTime.Now.ToString)
                            lReferral.ControlName = "Belbenix Local"
                            lReferral.UserName = "Web"
                            lReferral.ReferralType = ReferralType
                            ' Lets add it to our referral summary table.
                            AddReferralSummaryEntry(lReferral, "", False)
                        End If
                        ' The index advances for skipped pairs too, which keeps the two lists
                        ' aligned.
                        intRowCount += 1
                    Next
                Else
                    Throw New Exception("Count of ProfileIDs must equal count of ListingIDs.  Also, the order of ProfileIDs and ListingIDs must correspond.")
                End If
            Else
                Throw New Exception("The Referral Type (" & ReferralType & ") is not supported.")
            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Treats any date whose year is 1900 as unset and returns DefaultDate instead. For example, a
    ''' TestDate in year 1900 yields DefaultDate, while one in year 1901 comes back unchanged. The
    ''' value is passed by value, so the caller's variable is not modified.
    ''' </summary>
    Public Shared Function GetDefaultDate(ByVal TestDate As DateTime, ByVal DefaultDate As DateTime) As DateTime
        'There are cases to where the program may vary the date being passed into these functions
        'From the value established at report's run; these variations include calling the program within
        'the next day, the week following the month, etc....For these reasons, 1900 will be set as the default date
        'each time a summary report for a ProfileID is run within the referral manager code object
        If TestDate.Year = 1900 Then
            TestDate = DefaultDate
        End If

        Return TestDate
    End Function

    ''' <summary>
    ''' Loads full rows for the given IDs with one IN query. Each row is mapped, snapshotted as its
    ''' own original values so it starts out unmodified, and given this manager's IncludeBots. An ID
    ''' with no row is simply missing from the result, and the list follows the reader's order, not
    ''' the order of the input.
    ''' </summary>
    Public Function GetReferralSummaryList(ByVal ReferralIDs As List(Of Integer)) As List(Of WC_Referral)
        Dim collReferral As New List(Of WC_Referral)

        Dim objData As New WC_Data("")
        Try
            Dim strSQL As String = "Select * From ReferralSummary Where ReferralID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(ReferralIDs, False) & ")"

            objData.OpenDataReader(strSQL, CommandType.Text, Nothing)

            ' The reader must be fully consumed and closed before Dispose runs in the Finally
            ' block.
            Do While objData.DataReader.Read = True
                Dim obj As New WC_Referral
                MapDataReaderToObject(objData.DataReader, obj)
                ' Recording the just-loaded values as the originals is what makes a fresh object
                ' compare as unchanged for later change tracking.
                obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                obj.IncludeBots = Me.IncludeBots
                collReferral.Add(obj)
            Loop

            objData.CloseDataReader()


        Catch ex As Exception
            Throw (ex)
        Finally
            objData.Dispose()
        End Try

        Return collReferral
    End Function

    ''' <summary>
    ''' Copies each known column onto obj only if the reader has that column. This lets one mapper
    ''' serve both full-table selects and the summary queries, which alias placeholder constants to
    ''' the same column names. A column missing from the reader leaves obj's existing value in
    ''' place.
    ''' </summary>
    Public Shared Sub MapDataReaderToObject(ByVal DataReader As SqlClient.SqlDataReader, ByVal obj As WC_Referral)
        If WC_Data.DataReaderHasColumn("ReferralID", DataReader) = True Then
            obj.ReferralID = WC_Data.GetDataReaderItemValue("ReferralID", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("ReferralType", DataReader) = True Then
            obj.ReferralType = WC_Data.GetDataReaderItemValue("ReferralType", DataReader)
            ' How the description is found depends on the code. Known system codes take their
            ' fixed description. Unknown codes use the ReferralTypeDescr column the summary
            ' queries join in, and fall back to querying the ReferralType table only when that
            ' column is absent.
            Select Case WC_Referral.GetReferralTypeEnum(obj.ReferralType)
                Case WC_Referral.SystemReferralType.Unknown
                    ' Lets do a lookup of a custom referral above but ONLY if the join didn't work out in the datareader
                    ' Ideally the join should work and the column ReferralDescr should exist and be populated and we're
                    ' just going to assign the value here
                    If WC_Data.DataReaderHasColumn("ReferralTypeDescr", DataReader) = True Then
                        obj.ReferralTypeDescription = WC_Data.GetDataReaderItemValue("ReferralTypeDescr", DataReader)
                    Else
                        ' Instantiate the referral manager object and call this method to set the description.
                        Dim objReferralManager As New WC_ReferralManager
                        ' This fallback opens a separate database call for every row it maps. Rows
                        ' from the summary queries avoid it because those queries include
                        ' ReferralTypeDescr.
                        obj.ReferralTypeDescription = objReferralManager.GetCustomReferralTypeDescription(obj.ReferralType)
                    End If
                Case Else
                    ' For system codes, the description comes from
                    ' WC_Referral.GetSystemReferralTypeDescription, so the ReferralType table is
                    ' not consulted.
                    obj.ReferralTypeDescription = WC_Referral.GetSystemReferralTypeDescription(obj.ReferralType)
            End Select
        End If

        If WC_Data.DataReaderHasColumn("ProfileID", DataReader) = True Then
            obj.ProfileID = WC_Data.GetDataReaderItemValue("ProfileID", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("ReferralDate", DataReader) = True Then
            obj.ReferralDate = WC_Data.GetDataReaderItemValue("ReferralDate", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("FirstReferralDateTime", DataReader) = True Then
            obj.FirstReferralDateTime = WC_Data.GetDataReaderItemValue("FirstReferralDateTime", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("LastReferralDateTime", DataReader) = True Then
            obj.LastReferralDateTime = WC_Data.GetDataReaderItemValue("LastReferralDateTime", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("ReferralCount", DataReader) = True Then
            obj.ReferralCount = WC_Data.GetDataReaderItemValue("ReferralCount", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("ContentID", DataReader) = True Then
            obj.ContentID = WC_Data.GetDataReaderItemValue("ContentID", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("ListingID", DataReader) = True Then
            obj.ListingID = WC_Data.GetDataReaderItemValue("ListingID", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("CouponID", DataReader) = True Then
            obj.CouponID = WC_Data.GetDataReaderItemValue("CouponID", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("BCRequestID", DataReader) = True Then
            obj.BCRequestID = WC_Data.GetDataReaderItemValue("BCRequestID", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("InquiryID", DataReader) = True Then
            obj.InquiryID = WC_Data.GetDataReaderItemValue("InquiryID", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("EventID", DataReader) = True Then
            obj.EventID = WC_Data.GetDataReaderItemValue("EventID", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("OKToShare", DataReader) = True Then
            obj.OKToShare = WC_Data.GetDataReaderItemValue("OKToShare", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("MembersOnly", DataReader) = True Then
            obj.MembersOnly = WC_Data.GetDataReaderItemValue("MembersOnly", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("ReferralNotes", DataReader) = True Then
            obj.ReferralNotes = WC_Data.GetDataReaderItemValue("ReferralNotes", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("UserName", DataReader) = True Then
            obj.UserName = WC_Data.GetDataReaderItemValue("UserName", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("PageName", DataReader) = True Then
            obj.PageName = WC_Data.GetDataReaderItemValue("PageName", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("ControlName", DataReader) = True Then
            obj.ControlName = WC_Data.GetDataReaderItemValue("ControlName", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("WebInputResponseID", DataReader) = True Then
            obj.WebInputResponseID = WC_Data.GetDataReaderItemValue("WebInputResponseID", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("EntityID", DataReader) = True Then
            obj.EntityID = WC_Data.GetDataReaderItemValue("EntityID", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("BannerID", DataReader) = True Then
            obj.BannerID = WC_Data.GetDataReaderItemValue("BannerID", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("BotCount", DataReader) = True Then
            obj.BotCount = WC_Data.GetDataReaderItemValue("BotCount", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("URL", DataReader) = True Then
            obj.URL = WC_Data.GetDataReaderItemValue("URL", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("RefURL", DataReader) = True Then
            obj.RefURL = WC_Data.GetDataReaderItemValue("RefURL", DataReader)
        End If
    End Sub

    ''' <summary>
    ''' Totals every referral type per entity across all profiles within the date range. Grouping is
    ''' by EntityID and ReferralType, so ProfileID, ReferralDate and the other ID and text columns
    ''' come back as fixed placeholders, and ReferralID is 0 on every result. ReferralCount and
    ''' BotCount are sums; the first and last times are the minimum and maximum of each group.
    ''' </summary>
    Public Function GetReferralSummaryData(ByVal FirstReferralDate As Date, ByVal LastReferralDate As Date) As List(Of WC_Referral)
        Dim collReferral As New List(Of WC_Referral)

        Dim objData As New WC_Data("")
        Try
            ' Referral Type Groups
            ' Impressions 'BD','BV','CV','D','ND','LV','SD','SM','DV','AD'
            ' Leads      'AC','CD','E','F','M','SC','W','LW','LD','LE'
            ' Lowering the overhead
            Dim xmlSelect As XElement = <xml>
SELECT 
0 as ReferralID
, ReferralType
, 0 as ProfileID
, CONVERT(DateTime, '1/1/1900') as ReferralDate
, MIN(FirstReferralDateTime) as FirstReferralDateTime
, MAX(LastReferralDateTime) as LastReferralDateTime
, SUM(ReferralCount) as ReferralCount
, 0 as ContentID, 0 as ListingID, 0 as CouponID, 0 as BCRequestID
, 0 as InquiryID, 0 as EventID, 0 as OKtoShare, 0 as MembersOnly, '' as ReferralNotes, '' as UserName
, '' as PageName, '' as ControlName, 0 as WebInputResponseID
, EntityID, 0 as BannerID, SUM(BotCount) as BotCount, '' as URL, '' as RefURL
, ISNULL((SELECT ReferralTypeDescr FROM ReferralType WHERE ReferralType.ReferralType = ReferralSummary.ReferralType), '') as ReferralTypeDescr
FROM ReferralSummary
</xml>
            Dim strSQL As String = ""
            ' A row counts when it starts on or after FirstReferralDate and its last hit is no
            ' later than midnight after LastReferralDate. This makes the whole last day inclusive;
            ' for example, a range ending on day N includes a row last hit at 23:59 on day N.
            strSQL = xmlSelect.Value & " " & _
                     "WHERE FirstReferralDateTime >= '" & FirstReferralDate.ToString & "' AND LastReferralDateTime <= DATEADD(day, 1, '" & LastReferralDate.ToString & "')" & " " & _
                     "GROUP BY EntityID, ReferralType"
            ' Execute our SQL
            objData.OpenDataReader(strSQL, CommandType.Text, Nothing)
            Do While objData.DataReader.Read = True
                Dim obj As New WC_Referral
                MapDataReaderToObject(objData.DataReader, obj)
                obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                obj.IncludeBots = Me.IncludeBots
                collReferral.Add(obj)
            Loop

            objData.CloseDataReader()
        Catch ex As Exception
            Throw (ex)
        Finally
            objData.Dispose()
        End Try
        Return collReferral
    End Function

    ''' <summary>
    ''' The same aggregation restricted to one profile and grouped by entity, profile and type. A
    ''' ProfileID of 0 or less returns an empty list without touching the database. referralTypes is
    ''' a comma list such as "'AC','W'", with quotes optional, turned into parameters by
    ''' GetReferralTypeInClause. A blank value means all types.
    ''' </summary>
    Public Function GetReferralSummaryData(ByVal FirstReferralDate As Date, ByVal LastReferralDate As Date, ByVal ProfileID As Integer, Optional ByVal referralTypes As String = "") As List(Of WC_Referral)
        Dim collReferral As New List(Of WC_Referral)

        Dim objData As New WC_Data("")
        Try
            If ProfileID > 0 Then
                ' Referral Type Groups
                ' Impressions 'BD','BV','CV','D','ND','LV','SD','SM','DV','AD'
                ' Leads      'AC','CD','E','F','M','SC','W','LW','LD','LE'
                ' Lowering the overhead
                Dim xmlSelect As XElement = <xml>
SELECT 
0 as ReferralID
, ReferralType
, ProfileID
, CONVERT(DateTime, '1/1/1900') as ReferralDate
, MIN(FirstReferralDateTime) as FirstReferralDateTime
, MAX(LastReferralDateTime) as LastReferralDateTime
, SUM(ReferralCount) as ReferralCount
, 0 as ContentID, 0 as ListingID, 0 as CouponID, 0 as BCRequestID
, 0 as InquiryID, 0 as EventID, 0 as OKtoShare, 0 as MembersOnly, '' as ReferralNotes, '' as UserName
, '' as PageName, '' as ControlName, 0 as WebInputResponseID
, EntityID, 0 as BannerID, SUM(BotCount) as BotCount, '' as URL, '' as RefURL
, ISNULL((SELECT ReferralTypeDescr FROM ReferralType WHERE ReferralType.ReferralType = ReferralSummary.ReferralType), '') as ReferralTypeDescr
FROM ReferralSummary
</xml>
                Dim strSQL As String
                Dim dbParameters As New List(Of SqlClient.SqlParameter)
                Dim lWhereClause As String = "WHERE ProfileID = " & ProfileID.ToString & " AND FirstReferralDateTime >= '" & FirstReferralDate.ToString & "' AND LastReferralDateTime <= DATEADD(day, 1, '" & LastReferralDate.ToString & "')"
                If Not String.IsNullOrEmpty(referralTypes) Then
                    ' The type filter is added only when a list is given. Its parameters are
                    ' collected in dbParameters and sent together with the query below.
                    lWhereClause += String.Format(" AND ReferralType IN ({0})", GetReferralTypeInClause(referralTypes, dbParameters))
                End If

                ' ProfileID is in the GROUP BY here because this select returns the real ProfileID
                ' instead of the constant 0.
                strSQL = xmlSelect.Value & " " & lWhereClause & " " & _
                         "GROUP BY EntityID, ProfileID, ReferralType"
                ' Execute our SQL
                objData.OpenDataReader(strSQL, CommandType.Text, dbParameters)
                Do While objData.DataReader.Read = True
                    Dim obj As New WC_Referral
                    MapDataReaderToObject(objData.DataReader, obj)
                    obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    obj.IncludeBots = Me.IncludeBots
                    collReferral.Add(obj)
                Loop

                objData.CloseDataReader()
            End If

        Catch ex As Exception
            Throw (ex)
        Finally
            objData.Dispose()
        End Try

        Return collReferral
    End Function

    ''' <summary>
    ''' Totals the impression codes named in the WHERE clause per entity and type over the date
    ''' range. The range test works the same way as in GetReferralSummaryData.
    ''' </summary>
    Public Function GetImpressionSummaryData(ByVal FirstReferralDate As Date, ByVal LastReferralDate As Date) As List(Of WC_Referral)
        Dim collReferral As New List(Of WC_Referral)

        Dim objData As New WC_Data("")
        Try

            Dim xmlSelect As XElement = <xml>
SELECT 
0 as ReferralID
, ReferralType
, ProfileID
, CONVERT(DateTime, '1/1/1900') as ReferralDate
, MIN(FirstReferralDateTime) as FirstReferralDateTime
, MAX(LastReferralDateTime) as LastReferralDateTime
, SUM(ReferralCount) as ReferralCount
, 0 as ContentID, 0 as ListingID, 0 as CouponID, 0 as BCRequestID
, 0 as InquiryID, 0 as EventID, 0 as OKtoShare, 0 as MembersOnly, '' as ReferralNotes, '' as UserName
, '' as PageName, '' as ControlName, 0 as WebInputResponseID
, EntityID, 0 as BannerID, SUM(BotCount) as BotCount, '' as URL, '' as RefURL
, ISNULL((SELECT ReferralTypeDescr FROM ReferralType WHERE ReferralType.ReferralType = ReferralSummary.ReferralType), '') as ReferralTypeDescr
FROM ReferralSummary
</xml>
            Dim strSQL As String
            strSQL = xmlSelect.Value & " " & _
                     "WHERE FirstReferralDateTime >= '" & FirstReferralDate.ToString & "' AND LastReferralDateTime <= DATEADD(day, 1, '" & LastReferralDate.ToString & "') AND ReferralType IN ('BD','BV','CV','D','ND','LV','SD','SM','DV','AD')" & " " & _
                     "GROUP BY EntityID, ReferralType"
            ' Execute our SQL
            objData.OpenDataReader(strSQL, CommandType.Text, Nothing)
            Do While objData.DataReader.Read = True
                Dim obj As New WC_Referral
                MapDataReaderToObject(objData.DataReader, obj)
                obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                obj.IncludeBots = Me.IncludeBots
                collReferral.Add(obj)
            Loop

            objData.CloseDataReader()
        Catch ex As Exception
            Throw (ex)
        Finally
            objData.Dispose()
        End Try

        Return collReferral
    End Function

    ''' <summary>
    ''' Impression totals for one profile, with the type list sent as parameters. The default list
    ''' holds the same impression codes as the overload without a profile. A ProfileID of 0 or less
    ''' returns an empty list.
    ''' </summary>
    Public Function GetImpressionSummaryData(ByVal FirstReferralDate As Date, ByVal LastReferralDate As Date, ByVal ProfileID As Integer, Optional ByVal ReferralTypes As String = "'BD','BV','CV','D','ND','LV','SD','SM','DV','AD'") As List(Of WC_Referral)
        Dim collReferral As New List(Of WC_Referral)

        Dim objData As New WC_Data("")
        Try
            If ProfileID > 0 Then
                Dim xmlSelect As XElement = <xml>
SELECT 
0 as ReferralID
, ReferralType
, ProfileID
, CONVERT(DateTime, '1/1/1900') as ReferralDate
, MIN(FirstReferralDateTime) as FirstReferralDateTime
, MAX(LastReferralDateTime) as LastReferralDateTime
, SUM(ReferralCount) as ReferralCount
, 0 as ContentID, 0 as ListingID, 0 as CouponID, 0 as BCRequestID
, 0 as InquiryID, 0 as EventID, 0 as OKtoShare, 0 as MembersOnly, '' as ReferralNotes, '' as UserName
, '' as PageName, '' as ControlName, 0 as WebInputResponseID
, EntityID, 0 as BannerID, SUM(BotCount) as BotCount, '' as URL, '' as RefURL
, ISNULL((SELECT ReferralTypeDescr FROM ReferralType WHERE ReferralType.ReferralType = ReferralSummary.ReferralType), '') as ReferralTypeDescr
FROM ReferralSummary
</xml>
                Dim strSQL As String
                Dim dbParameters As New List(Of SqlClient.SqlParameter)
                strSQL = xmlSelect.Value & " " & _
                         "WHERE ProfileID = " & ProfileID.ToString & " AND FirstReferralDateTime >= '" & FirstReferralDate.ToString & "' AND LastReferralDateTime <= DATEADD(day, 1, '" & LastReferralDate.ToString & "') AND ReferralType IN (" & GetReferralTypeInClause(ReferralTypes, dbParameters) & ")" & " " & _
                         "GROUP BY EntityID, ProfileID, ReferralType"
                ' Execute our SQL
                objData.OpenDataReader(strSQL, CommandType.Text, dbParameters)
                Do While objData.DataReader.Read = True
                    Dim obj As New WC_Referral
                    MapDataReaderToObject(objData.DataReader, obj)
                    ' With IncludeBots True, every group is kept. With it False, a group whose
                    ' summed ReferralCount is 0 is skipped, while one summing to 3 is kept with
                    ' its BotCount unchanged on the object.
                    If Me.IncludeBots = True OrElse obj.ReferralCount <> 0 Then
                        obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                        obj.IncludeBots = Me.IncludeBots
                        collReferral.Add(obj)
                    End If
                Loop

                objData.CloseDataReader()
            End If

        Catch ex As Exception
            Throw (ex)
        Finally
            objData.Dispose()
        End Try

        Return collReferral
    End Function

    ''' <summary>
    ''' Totals the lead and social-network codes named in the WHERE clause per entity and type. This
    ''' hard-coded list also contains SN and RSS, which the default list of the profile overload
    ''' does not.
    ''' </summary>
    Public Function GetLeadSummaryData(ByVal FirstReferralDate As Date, ByVal LastReferralDate As Date) As List(Of WC_Referral)
        Dim collReferral As New List(Of WC_Referral)

        Dim objData As New WC_Data("")
        Try

            Dim xmlSelect As XElement = <xml>
SELECT 
0 as ReferralID
, ReferralType
, ProfileID
, CONVERT(DateTime, '1/1/1900') as ReferralDate
, MIN(FirstReferralDateTime) as FirstReferralDateTime
, MAX(LastReferralDateTime) as LastReferralDateTime
, SUM(ReferralCount) as ReferralCount
, 0 as ContentID, 0 as ListingID, 0 as CouponID, 0 as BCRequestID
, 0 as InquiryID, 0 as EventID, 0 as OKtoShare, 0 as MembersOnly, '' as ReferralNotes, '' as UserName
, '' as PageName, '' as ControlName, 0 as WebInputResponseID
, EntityID, 0 as BannerID, SUM(BotCount) as BotCount, '' as URL, '' as RefURL
, ISNULL((SELECT ReferralTypeDescr FROM ReferralType WHERE ReferralType.ReferralType = ReferralSummary.ReferralType), '') as ReferralTypeDescr
FROM ReferralSummary
</xml>

            ' Impressions 'BD','BV','CV','D','ND','LV','SD','SM','DV','AD'
            ' Leads      'AC','CD','E','F','M','SC','W','LW','LD','LE'
            Dim strSQL As String
            strSQL = xmlSelect.Value & " " & _
                     "WHERE FirstReferralDateTime >= '" & FirstReferralDate.ToString & "' AND LastReferralDateTime <= DATEADD(day, 1, '" & LastReferralDate.ToString & "') AND ReferralType IN ('CD','E','SC','W','F','LW','LE','AC','LD','M','SN','SNFB','SNTW','SNLI','SNPN','SNBL','RSS','SNYT','SNFL','SNPC','SNYP','SNOT','SNGP','SNIG','SNFS')" & " " & _
                     "GROUP BY EntityID, ReferralType"
            ' Execute our SQL
            objData.OpenDataReader(strSQL, CommandType.Text, Nothing)
            Do While objData.DataReader.Read = True
                Dim obj As New WC_Referral
                MapDataReaderToObject(objData.DataReader, obj)
                obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                obj.IncludeBots = Me.IncludeBots
                collReferral.Add(obj)
            Loop


            objData.CloseDataReader()
        Catch ex As Exception
            Throw (ex)
        Finally
            objData.Dispose()
        End Try

        Return collReferral
    End Function

    ''' <summary>
    ''' Lead totals for one profile, with the type list sent as parameters. A ProfileID of 0 or less
    ''' returns an empty list. Unlike the impression overload, no rows are dropped based on
    ''' IncludeBots.
    ''' </summary>
    Public Function GetLeadSummaryData(ByVal FirstReferralDate As Date, ByVal LastReferralDate As Date, ByVal ProfileID As Integer, Optional ByVal ReferralTypes As String = "'AC','CD','E','F','M','SC','W','LW','LD','LE','SNFB','SNTW','SNLI','SNPN','SNBL','SNYT','SNFL','SNPC','SNYP','SNOT','SNGP','SNIG','SNFS'") As List(Of WC_Referral)
        Dim collReferral As New List(Of WC_Referral)

        Dim objData As New WC_Data("")
        Try
            If ProfileID > 0 Then
                Dim xmlSelect As XElement = <xml>
SELECT 
0 as ReferralID
, ReferralType
, ProfileID
, CONVERT(DateTime, '1/1/1900') as ReferralDate
, MIN(FirstReferralDateTime) as FirstReferralDateTime
, MAX(LastReferralDateTime) as LastReferralDateTime
, SUM(ReferralCount) as ReferralCount
, 0 as ContentID, 0 as ListingID, 0 as CouponID, 0 as BCRequestID
, 0 as InquiryID, 0 as EventID, 0 as OKtoShare, 0 as MembersOnly, '' as ReferralNotes, '' as UserName
, '' as PageName, '' as ControlName, 0 as WebInputResponseID
, EntityID, 0 as BannerID, SUM(BotCount) as BotCount, '' as URL, '' as RefURL
, ISNULL((SELECT ReferralTypeDescr FROM ReferralType WHERE ReferralType.ReferralType = ReferralSummary.ReferralType), '') as ReferralTypeDescr
FROM ReferralSummary
</xml>

                ' Impressions 'BD','BV','CV','D','ND','LV','SD','SM','DV','AD'
                ' Leads      'AC','CD','E','F','M','SC','W','LW','LD','LE'
                Dim strSQL As String
                Dim dbParameters As New List(Of SqlClient.SqlParameter)
                strSQL = xmlSelect.Value & " " & _
                         "WHERE ProfileID = " & ProfileID.ToString & " AND FirstReferralDateTime >= '" & FirstReferralDate.ToString & "' AND LastReferralDateTime <= DATEADD(day, 1, '" & LastReferralDate.ToString & "') AND ReferralType IN (" & GetReferralTypeInClause(ReferralTypes, dbParameters) & ")" & " " & _
                         "GROUP BY EntityID, ProfileID, ReferralType"
                ' Execute our SQL
                objData.OpenDataReader(strSQL, CommandType.Text, dbParameters)
                Do While objData.DataReader.Read = True
                    Dim obj As New WC_Referral
                    MapDataReaderToObject(objData.DataReader, obj)
                    obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    obj.IncludeBots = Me.IncludeBots
                    collReferral.Add(obj)
                Loop

                objData.CloseDataReader()
            End If

        Catch ex As Exception
            Throw (ex)
        Finally
            objData.Dispose()
        End Try

        Return collReferral
    End Function

    Private Shared Function GetReferralTypeInClause(ByVal ReferralTypes As String, ByVal dbParameters As List(Of SqlClient.SqlParameter)) As String
        Dim ltParameterNames As New List(Of String)
        For Each strReferralType As String In ReferralTypes.Split(","c)
            Dim strParameterName As String = "@ReferralType" & dbParameters.Count.ToString
            Dim paramReferralType As New SqlClient.SqlParameter(strParameterName, SqlDbType.NVarChar, 100)
            ' Spaces are trimmed before quotes. " 'W'" becomes "'W'" and then W, whereas trimming
            ' quotes first would leave the leading space in place.
            paramReferralType.Value = strReferralType.Trim.Trim("'"c)
            dbParameters.Add(paramReferralType)
            ltParameterNames.Add(strParameterName)
        Next
        Return String.Join(", ", ltParameterNames)
    End Function

    ''' <summary>
    ''' Returns one name/value pair per group for a profile: Name is "month/year" and Value is the
    ''' total as text, ordered by year and then month. EntityID is part of the grouping, so a month
    ''' with hits under two entities yields two entries with the same Name. A ProfileID of 0 or less
    ''' returns an empty list.
    ''' </summary>
    Public Function GetReferralTotalsByMonth(ByVal FirstReferralDate As Date, ByVal LastReferralDate As Date, ByVal ProfileID As Integer) As WC_NamedList(Of WC_NameValue)
        Dim lNameValue As New WC_NamedList(Of WC_NameValue)

        Dim objData As New WC_Data("")
        Try
            If ProfileID > 0 Then
                Dim strSQL As String = ""
                ' The IncludeBots property is set to true by default.  It will return listings which were clicked
                ' from robot hits and was recorded in the referral summary table.  If a site if not configured to
                ' include Robot listing views, they should call this propery first to remove the robot hits
                If Me.IncludeBots = True Then
                    ' Month, year and the sum are converted to nvarchar on the server so that
                    ' GetString can read all three columns. For example, a group in March gives a
                    ' Name that starts with "3/" followed by the four-digit year.
                    strSQL = "SELECT " & _
                    " CONVERT(nvarchar(2), DATEPART(month, ReferralDate)) as Month" & _
                    ", CONVERT(nvarchar(4), DATEPART(Year, ReferralDate)) as Year" & _
                    ", CONVERT(nvarchar(20), SUM(ReferralCount)) as ReferralCount" & _
                    " FROM ReferralSummary"
                Else
                    ' Bot hits are subtracted on the server. For example, 40 hits of which 6 were
                    ' bots reports 34.
                    strSQL = "SELECT " & _
                       " CONVERT(nvarchar(2), DATEPART(month, ReferralDate)) as Month" & _
                       ", CONVERT(nvarchar(4), DATEPART(Year, ReferralDate)) as Year" & _
                       ", CONVERT(nvarchar(20), SUM(ReferralCount)-SUM(BotCount)) as ReferralCount" & _
                       " FROM ReferralSummary"
                End If


                Dim strWhereClause As String = " WHERE ProfileID = " & ProfileID.ToString + " AND FirstReferralDateTime >= '" & FirstReferralDate.ToString & "' AND LastReferralDateTime <= DATEADD(day, 1, '" & LastReferralDate.ToString & "')"

                strSQL += strWhereClause
                ' The year is sorted as four-digit text and the month as a number, so within each
                ' year the months come in calendar order; four-digit strings sort the same way
                ' numbers do.
                strSQL += " GROUP BY EntityID, ProfileID, " & _
                          " CONVERT(nvarchar(4), DATEPART(Year, ReferralDate)), DATEPART(month, ReferralDate)" & _
                          " ORDER BY CONVERT(nvarchar(4), DATEPART(Year, ReferralDate)), DATEPART(month, ReferralDate)"

                objData.OpenDataReader(strSQL, CommandType.Text, Nothing)
                Do While objData.DataReader.Read = True
                    Dim val As New WC_NameValue

                    val.Name = objData.DataReader.GetString(0) + "/" + objData.DataReader.GetString(1)
                    val.Value = objData.DataReader.GetString(2)
                    val.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    lNameValue.Add(val)
                Loop

                objData.CloseDataReader()
            End If

        Catch ex As Exception
            Throw (ex)
        Finally
            objData.Dispose()
        End Try

        Return lNameValue
    End Function

    ''' <summary>
    ''' Adds one to ReferralCount on the rows selected by WhereClause, using the caller's WC_Data
    ''' without disposing it. WhereClause is appended right after a trailing space, so it must begin
    ''' with the WHERE keyword; a blank clause touches every row.
    ''' </summary>
    Private Sub UpdateReferralSummaryCount(ByVal WhereClause As String, ByVal objData As WC_Data)
        Try
            Dim strSQL As String = "" & _
                "Update ReferralSummary Set " & _
                "ReferralCount = ReferralCount + 1 " & _
                WhereClause

            objData.ExecuteUpdateCommand(strSQL, Nothing, Nothing)
        Catch ex As Exception
            Throw (ex)
        End Try
    End Sub
#End Region

#Region " Utility Methods "

    ''' <summary>
    ''' Builds a link to referral.aspx under the application's pages directory, carrying the
    ''' destination and the referral details in the query string. The destination URL and the
    ''' referral code are always added. Numeric values are added only when positive, and text values
    ''' only when non-blank after trimming; text is URL-encoded. For example, ProfileID 12 with
    ''' everything else left at its default gives a query string with only URL, ReferralType and
    ''' ProfileID=12.
    ''' </summary>
    Public Shared Function GetRefferalPassThruURL(ByVal URLToRedirectTo As String, ByVal ReferralType As WC_Referral.SystemReferralType, Optional ByVal ProfileID As Integer = 0, Optional ByVal EntityID As Integer = 0, Optional ByVal BannerID As Integer = 0, Optional ByVal ListingID As Integer = 0, Optional ByVal CategoryID As Integer = 0, Optional ByVal SubCategoryID As Integer = 0, Optional ByVal ContentID As Integer = 0, Optional ByVal CouponID As Integer = 0, Optional ByVal BCRequestID As Integer = 0, Optional ByVal InquiryID As Integer = 0, Optional ByVal EventID As Integer = 0, Optional ByVal OKToShare As Integer = 0, Optional ByVal MembersOnly As Integer = 0, Optional ByVal ReferralNotes As String = "", Optional ByVal Username As String = "", Optional ByVal PageName As String = "", Optional ByVal ControlName As String = "", Optional ByVal WebInputResponseID As Integer = 0) As String
        ' The base path comes from the application's configured pages directory, so the result is
        ' relative to the site root, not fully qualified.
        Dim strReferralURL As String = WC_ApplicationManager.ApplicationInstance.WebsiteRootRelativePathToWCPagesDirectory & "/referral.aspx"

        Try
            strReferralURL = WC_QueryStringHelper.AppendQueryStringParameterToURL(strReferralURL, "URL", System.Web.HttpUtility.UrlEncode(URLToRedirectTo.Trim))

            ' The enum value is turned into its short code, which is what the query string
            ' carries.
            Dim strReferralType As String = WC_Referral.GetReferralType(ReferralType)

            strReferralURL = WC_QueryStringHelper.AppendQueryStringParameterToURL(strReferralURL, "ReferralType", System.Web.HttpUtility.UrlEncode(strReferralType))

            If ProfileID > 0 Then
                strReferralURL = WC_QueryStringHelper.AppendQueryStringParameterToURL(strReferralURL, "ProfileID", CStr(ProfileID))
            End If
            If BannerID > 0 Then
                strReferralURL = WC_QueryStringHelper.AppendQueryStringParameterToURL(strReferralURL, "BannerID", CStr(BannerID))
            End If
            If EntityID > 0 Then
                strReferralURL = WC_QueryStringHelper.AppendQueryStringParameterToURL(strReferralURL, "EntityID", CStr(EntityID))
            End If
            If ListingID > 0 Then
                strReferralURL = WC_QueryStringHelper.AppendQueryStringParameterToURL(strReferralURL, "ListingID", CStr(ListingID))
            End If
            If CategoryID > 0 Then
                strReferralURL = WC_QueryStringHelper.AppendQueryStringParameterToURL(strReferralURL, "CategoryID", CStr(CategoryID))
            End If
            If SubCategoryID > 0 Then
                strReferralURL = WC_QueryStringHelper.AppendQueryStringParameterToURL(strReferralURL, "SubCategoryID", CStr(SubCategoryID))
            End If
            If ContentID > 0 Then
                strReferralURL = WC_QueryStringHelper.AppendQueryStringParameterToURL(strReferralURL, "ContentID", CStr(ContentID))
            End If
            If CouponID > 0 Then
                strReferralURL = WC_QueryStringHelper.AppendQueryStringParameterToURL(strReferralURL, "CouponID", CStr(CouponID))
            End If
            If BCRequestID > 0 Then
                strReferralURL = WC_QueryStringHelper.AppendQueryStringParameterToURL(strReferralURL, "BCRequestID", CStr(BCRequestID))
            End If
            If InquiryID > 0 Then
                strReferralURL = WC_QueryStringHelper.AppendQueryStringParameterToURL(strReferralURL, "InquiryID", CStr(InquiryID))
            End If
            If EventID > 0 Then
                strReferralURL = WC_QueryStringHelper.AppendQueryStringParameterToURL(strReferralURL, "EventID", CStr(EventID))
            End If
            If OKToShare > 0 Then
                strReferralURL = WC_QueryStringHelper.AppendQueryStringParameterToURL(strReferralURL, "OKToShare", CStr(OKToShare))
            End If
            If MembersOnly > 0 Then
                strReferralURL = WC_QueryStringHelper.AppendQueryStringParameterToURL(strReferralURL, "MembersOnly", CStr(MembersOnly))
            End If
            If ReferralNotes.Trim <> "" Then
                strReferralURL = WC_QueryStringHelper.AppendQueryStringParameterToURL(strReferralURL, "ReferralNotes", System.Web.HttpUtility.UrlEncode(ReferralNotes.Trim))
            End If
            If Username.Trim <> "" Then
                strReferralURL = WC_QueryStringHelper.AppendQueryStringParameterToURL(strReferralURL, "Username", System.Web.HttpUtility.UrlEncode(Username.Trim))
            End If
            If PageName.Trim <> "" Then
                strReferralURL = WC_QueryStringHelper.AppendQueryStringParameterToURL(strReferralURL, "PageName", System.Web.HttpUtility.UrlEncode(PageName.Trim))
            End If
            If ControlName.Trim <> "" Then
                strReferralURL = WC_QueryStringHelper.AppendQueryStringParameterToURL(strReferralURL, "ControlName", System.Web.HttpUtility.UrlEncode(ControlName.Trim))
            End If
            If WebInputResponseID > 0 Then
                strReferralURL = WC_QueryStringHelper.AppendQueryStringParameterToURL(strReferralURL, "WebInputResponseID", CStr(WebInputResponseID))
            End If

        Catch ex As Exception
            Throw (ex)
        End Try

        Return strReferralURL
    End Function

    ''' <summary>
    ''' Wraps the system list in a DataSet holding one table with string columns ReferralType and
    ''' Descr. There is one row per entry, in list order.
    ''' </summary>
    Public Function GetSystemReferralTypes() As DataSet
        Dim objDataSet As New DataSet
        Dim dt As New DataTable
        Try
            Dim dcReferralType As New DataColumn("ReferralType", GetType(System.String))
            Dim dcDescr As New DataColumn("Descr", GetType(System.String))

            dt.Columns.Add(dcReferralType)
            dt.Columns.Add(dcDescr)

            For Each objNameValue As WC_NameValue In GetListOfSystemReferralTypes()
                dt.Rows.Add(New Object() {objNameValue.Name, objNameValue.Value})
            Next

            objDataSet.Tables.Add(dt)

        Catch ex As Exception
            Throw (ex)
        End Try

        Return objDataSet
    End Function
    ''' <summary>
    ''' Builds a new list on every call, holding the fixed system codes and their display names.
    ''' IsValidReferralEntry and GetSystemReferralTypes both read it. Adding a code here makes it a
    ''' system type, so it skips the ReferralType table check and is allowed by the generic branch
    ''' unless IsValidReferralEntry gets a branch for it.
    ''' </summary>
    Public Function GetListOfSystemReferralTypes() As List(Of WC_NameValue)
        Dim ltNameValue As New List(Of WC_NameValue) From {
            WC_NameValueHelper.GetNameValue("AC", "Banner Ad Click"),
            WC_NameValueHelper.GetNameValue("AD", "Banner Ad Display"),
            WC_NameValueHelper.GetNameValue("BD", "Business Connect Detail View"),
            WC_NameValueHelper.GetNameValue("BV", "Business Connect Request Listing View"),
            WC_NameValueHelper.GetNameValue("CD", "Coupon Detail View"),
            WC_NameValueHelper.GetNameValue("CV", "Coupon List View"),
            WC_NameValueHelper.GetNameValue("D", "Directory Display"),
            WC_NameValueHelper.GetNameValue("DV", "Daily Vacancy Referral"),
            WC_NameValueHelper.GetNameValue("E", "Email Sent"),
            WC_NameValueHelper.GetNameValue("ED", "Event Detail Displayed"),
            WC_NameValueHelper.GetNameValue("EM", "Event Reminder Set"),
            WC_NameValueHelper.GetNameValue("ER", "Event Registration Submitted"),
            WC_NameValueHelper.GetNameValue("EV", "Event Registration Viewed"),
            WC_NameValueHelper.GetNameValue("F", "Front Desk Referral"),
            WC_NameValueHelper.GetNameValue("ML", "Members Only Login"),
            WC_NameValueHelper.GetNameValue("M", "Map Referral"),
            WC_NameValueHelper.GetNameValue("ND", "News Display"),
            WC_NameValueHelper.GetNameValue("SC", "Sponsor Image Click"),
            WC_NameValueHelper.GetNameValue("SD", "Sponsor Image Display"),
            WC_NameValueHelper.GetNameValue("SM", "Sponsor Message Display"),
            WC_NameValueHelper.GetNameValue("W", "Website Redirect"),
            WC_NameValueHelper.GetNameValue("_D", "Web Content Display"),
            WC_NameValueHelper.GetNameValue("LV", "Listing Detail Page Display"),
            WC_NameValueHelper.GetNameValue("LD", "Listing Details Display/View"),
            WC_NameValueHelper.GetNameValue("LW", "Listing Detail Website Click"),
            WC_NameValueHelper.GetNameValue("LE", "Listing Detail Email Submit"),
            WC_NameValueHelper.GetNameValue("SN", "Generic Social Network Redirect"),
            WC_NameValueHelper.GetNameValue("SNFB", "Facebook Social Network Redirect"),
            WC_NameValueHelper.GetNameValue("SNTW", "Twitter Social Network Redirect"),
            WC_NameValueHelper.GetNameValue("SNLI", "LinkedIn Social Network Redirect"),
            WC_NameValueHelper.GetNameValue("SNPN", "Pinterest Social Network Redirect"),
            WC_NameValueHelper.GetNameValue("SNBL", "Blogger Social Network Redirect"),
            WC_NameValueHelper.GetNameValue("RSS", "RSS Feed Redirect"),
            WC_NameValueHelper.GetNameValue("SNYT", "YouTube Social Network Redirect"),
            WC_NameValueHelper.GetNameValue("SNFL", "FlickR Social Network Redirect"),
            WC_NameValueHelper.GetNameValue("SNPC", "Picasa Social Network Redirect"),
            WC_NameValueHelper.GetNameValue("SNYP", "Yelp Social Network Redirect"),
            WC_NameValueHelper.GetNameValue("SNOT", "Open Table Social Network Redirect"),
            WC_NameValueHelper.GetNameValue("SNGP", "Google Plus Social Network Redirect"),
            WC_NameValueHelper.GetNameValue("SNIG", "Instagram Social Network Redirect"),
            WC_NameValueHelper.GetNameValue("SNFS", "FourSquare Social Network Redirect"),
            WC_NameValueHelper.GetNameValue("SNHO", "Houzz Social Network Redirect"),
            WC_NameValueHelper.GetNameValue("SNAL", "Angie's List Social Network Redirect"),
            WC_NameValueHelper.GetNameValue("SNTA", "TripAdvisor Social Network Redirect")
        }

        Return ltNameValue
    End Function

    ''' <summary>
    ''' Looks up one description in the ReferralType table with a parameterized query. An empty code
    ''' returns Nothing; in VB, a Nothing string also equals "" and takes the same path. A code with
    ''' no matching row returns an empty string. Otherwise the first row's description is returned.
    ''' MapDataReaderToObject calls this when a row has no ReferralTypeDescr column.
    ''' </summary>
    Public Function GetCustomReferralTypeDescription(ByVal ReferralType As String) As String
        'Rule 1: if the reference type supplied is a blank string, return nothing.
        If ReferralType = "" Then
            Return Nothing
        Else
            ' This is a safer way to access this value from the database - hoping this is not being done
            ' live in a web environment, b/c this would result in a substantial negative impact on performance
            ' in a poorly managed web server environment.
            ' Otherwise, the ReferralDescr should be retreived from the joined datareader in the GetFromDataReader call.
            Dim strDescr As String = ""
            Dim objData As New WC_Data("")
            Dim strSQL As String = "" _
                & "SELECT " _
                & "ReferralTypeDescr " _
                & "FROM ReferralType " _
                & "WHERE ReferralType = @ReferralType"
            Try
                Dim dbParameters As New List(Of SqlClient.SqlParameter)

                Dim paramReferralType As New SqlClient.SqlParameter("@ReferralType", SqlDbType.NVarChar, 100)
                paramReferralType.Value = ReferralType

                dbParameters.Add(paramReferralType)

                objData.OpenDataReader(strSQL, CommandType.Text, dbParameters)
                If objData.DataReader.Read Then
                    strDescr = objData.DataReader.GetString(0)
                End If

                objData.CloseDataReader()
            Catch ex As Exception
                Throw (ex)
            Finally
                objData.Dispose()
            End Try

            Return strDescr
        End If

    End Function
    ''' <summary>
    ''' Returns the count of a custom referral type in the ReferralType database table
    ''' </summary>
    ''' <param name="ReferralType">The Referral Type being queied for in the database</param>
    ''' <returns>The count of the custom reference type from the database</returns>
    ''' <remarks>An integer value indicating how many occurrences of this value were found in the database.
    ''' Normally, this should return 1 record</remarks>
    Public Function GetCustomReferralTypeCount(ByVal ReferralType As String) As Integer
        Dim intCount As Integer
        ' A blank or Nothing type returns 0 without querying, because intCount keeps its default.
        ' RTRIM makes trailing spaces on stored codes irrelevant; for example, a stored "ABC  "
        ' matches "ABC".
        If Not String.IsNullOrWhiteSpace(ReferralType) Then
            Dim objData As New WC_Data("")
            ' The referral type is passed as a parameter to avoid a SQL injection attack vector.
            Dim strSQL As String = "SELECT COUNT(1) AS TypeCount FROM ReferralType WHERE RTRIM(ReferralType) = @ReferralType"

            Try
                Dim dbParameters As New List(Of SqlClient.SqlParameter)

                Dim paramReferralType As New SqlClient.SqlParameter("@ReferralType", SqlDbType.NVarChar, 100)
                paramReferralType.Value = ReferralType

                dbParameters.Add(paramReferralType)

                objData.OpenDataReader(strSQL, CommandType.Text, dbParameters)
                If objData.DataReader.Read Then
                    intCount = objData.DataReader.GetInt32(0)
                End If
                objData.CloseDataReader()
            Catch ex As Exception
                Throw (ex)
            Finally
                objData.Dispose()
            End Try
        End If

        Return intCount
    End Function

    ''' <summary>
    ''' Sends one HTML email whose body is the custom message followed by a link to the profile's
    ''' fully qualified referral report. CustomMessage and LinkText are inserted into the markup
    ''' unencoded, so callers may include HTML in them. EmailTo and EmailFrom are each passed in two
    ''' argument positions of SendEmail.
    ''' </summary>
    Public Sub EmailReferralReport(ByVal EmailTo As String, ByVal EmailFrom As String, ByVal ProfileID As Integer, ByVal Subject As String, ByVal CustomMessage As String, ByVal LinkText As String)
        Dim objEmailManager As New WC_EmailUtilities
        Dim objSystemURLManager As New WC_SystemURLManager

        Dim strBody As String = "" & _
            "<body>" & _
                "<div>" & CustomMessage & "</div>" & _
                "<br />" & _
                "<div><a href='" & objSystemURLManager.GetReferralReportURL_FullyQualified(ProfileID) & "'>" & LinkText & "</a></div>" & _
            "</body>"

        objEmailManager.SendEmail(EmailTo, EmailTo, EmailFrom, EmailFrom, Subject, strBody, True, "", "", "", "")
    End Sub

    ''' <summary>
    ''' Gets the referral type for a SocialMediaTypeID.
    ''' <example>
    ''' In your page or control
    ''' <code>
    '''     Dim ltSocialMediaTypes As List(Of WC_SocialMediaType) = WC_SocialMediaTypeManager.GetSocialMediaTypeCollection
    '''     Dim strReferralType As String = WC_ReferralManager.GetReferralTypeForSocialMediaTypeID(10, ltSocialMediaTypes)  ' Facebook is 10
    ''' </code>
    ''' </example>
    ''' </summary>
    ''' <remarks>If the social media type is not defined, or can't be found, this will return the default 
    ''' referral type value for a social network referral</remarks>
    Public Shared Function GetReferralTypeForSocialMediaTypeID(ByVal SocialMediaTypeID As Integer, ByVal ListOfSocialMediaType As List(Of WC_SocialMediaType)) As String
        Dim strReferralType As String = "SN"

        ' The whole list is scanned with no early exit. If several entries share the ID, the last
        ' one with a non-blank ReferralType wins, and an entry with a blank ReferralType leaves
        ' the current value. An empty list returns "SN".
        For Each objSocialMediaType As WC_SocialMediaType In ListOfSocialMediaType
            If objSocialMediaType.SocialMediaTypeID = SocialMediaTypeID Then
                If objSocialMediaType.ReferralType <> "" Then
                    strReferralType = objSocialMediaType.ReferralType
                End If
            End If
        Next

        Return strReferralType
    End Function
#End Region

End Class
