''' <summary>
''' Connects the site to the Twitter API through the TwitterVB2 library: it builds the OAuth
''' authorization link with a callback page under the site's web root, exchanges the oauth_token and
''' oauth_verifier returned to that page for access tokens, and keeps the token pair in a one-row
''' TwitterSettings table. The constructor reads the stored pair through the settings cache, which
''' is loaded once per instance; saves write straight to the database and do not refresh that cache.
''' Authenticate uses whatever token pair the instance holds, so the exchange and save must have
''' happened earlier, on this instance or before it was constructed.
''' </summary>
Public Class IG_Twitter
    ''' <summary>
    ''' The consumer key pair is passed unchanged to every authorization and token-exchange call
    ''' below.
    ''' </summary>
    Private mstr_BelbenixConsumerKey As String = "YOUR_TWITTER_CONSUMER_KEY"
    Private mstr_BelbenixConsumerKeySecret As String = "YOUR_TWITTER_CONSUMER_SECRET"
    Private mstr_Token As String = ""
    Private mstr_TokenSecret As String = ""
    ''' <summary>
    ''' The same library object issues the authorization link and receives the access tokens, which
    ''' are then read back from its OAuth_Token properties.
    ''' </summary>
    Private mobj_TwitterObject As New TwitterVB2.TwitterAPI
    Private mstr_URLToRedirectBackToOnAuthentication As String = ""
    ''' <summary>
    ''' Nothing until the first settings read fills it with the whole TwitterSettings table.
    ''' </summary>
    Private mobj_TwiiterSettings As System.Data.DataTable = Nothing

    Public Sub New()
        Dim lstr_WebsiteURL As String = BelreNo.WC_ApplicationManager.ApplicationInstance.WebRoot

        ' The callback page is fixed relative to the web root; a caller can change it through the
        ' property before requesting a link.
        mstr_URLToRedirectBackToOnAuthentication = lstr_WebsiteURL + "/External/WCPages/WCTwitter/TwitterAPISetup.aspx"

        ' A NULL column comes back as DBNull.Value, and its ToString is empty, so a missing token
        ' leaves these fields empty rather than Nothing.
        mstr_Token = GetTwitterSetting("Twitter_Token", IG_Data.ExpectedType.StringType).ToString()
        mstr_TokenSecret = GetTwitterSetting("Twitter_TokenSecret", IG_Data.ExpectedType.StringType).ToString()
    End Sub

    Public Property URLToRedirectBackToOnAuthentication() As String
        Get
            Return mstr_URLToRedirectBackToOnAuthentication
        End Get
        Set(value As String)
            mstr_URLToRedirectBackToOnAuthentication = value
        End Set
    End Property

    Public Sub Authenticate()
        mobj_TwitterObject.AuthenticateWith(mstr_BelbenixConsumerKey, mstr_BelbenixConsumerKeySecret, mstr_Token, mstr_TokenSecret)
    End Sub

    Public Function GetAuthenticationURL() As String
        Dim lstr_AuthenticationLink As String = ""

        lstr_AuthenticationLink = mobj_TwitterObject.GetAuthorizationLink(mstr_BelbenixConsumerKey, mstr_BelbenixConsumerKeySecret, mstr_URLToRedirectBackToOnAuthentication)

        Return lstr_AuthenticationLink
    End Function

    Public Property TwitterObject() As TwitterVB2.TwitterAPI
        Get
            Return mobj_TwitterObject
        End Get
        Set(ByVal Value As TwitterVB2.TwitterAPI)
            mobj_TwitterObject = Value
        End Set
    End Property

    ''' <summary>
    ''' Only checks that a token is stored; the secret is not checked, and the token is not verified
    ''' with Twitter.
    ''' </summary>
    Public Function HasTwitterAPIAccess() As Boolean
        Dim lbol_HasTwitterAPIAccess As Boolean = False

        If (mstr_Token.Trim() <> "") Then
            lbol_HasTwitterAPIAccess = True
        End If


        Return lbol_HasTwitterAPIAccess
    End Function

    Public Sub SendToTwitterToAuthenticate()
        Dim lstr_AuthenticationLink As String = ""
        Dim lobj_Current As System.Web.HttpContext = System.Web.HttpContext.Current

        lstr_AuthenticationLink = mobj_TwitterObject.GetAuthorizationLink(mstr_BelbenixConsumerKey, mstr_BelbenixConsumerKeySecret, mstr_URLToRedirectBackToOnAuthentication)

        lobj_Current.Response.Redirect(lstr_AuthenticationLink)
    End Sub

    Public Function CurrentRequestHasTwitterOAuthTokens() As Boolean
        Dim lbol_CurrentRequestHasTwitterOAuthTokens As Boolean = False

        ' Request.Item searches the query string, form, cookies and server variables, so the token
        ' is found however the callback delivers it.
        If (System.Web.HttpContext.Current.Request.Item("oauth_token") IsNot Nothing) Then
            lbol_CurrentRequestHasTwitterOAuthTokens = True
        End If

        Return lbol_CurrentRequestHasTwitterOAuthTokens
    End Function

    Public Sub GetTwitterOAuthTokensFromCurrentRequest()
        Dim lstr_Token As String
        Dim lstr_Verifier As String

        If (System.Web.HttpContext.Current.Request.Item("oauth_token") IsNot Nothing) Then
            lstr_Token = System.Web.HttpContext.Current.Request.Item("oauth_token")
            ' The verifier is passed on as-is, even if absent from the request.
            lstr_Verifier = System.Web.HttpContext.Current.Request.Item("oauth_verifier")

            mobj_TwitterObject.GetAccessTokens(mstr_BelbenixConsumerKey, mstr_BelbenixConsumerKeySecret, lstr_Token, lstr_Verifier)

            ' Updates the in-memory pair so Authenticate on this same instance can use the new
            ' tokens, then persists them. Into an empty table, the first save inserts the row and
            ' the second updates it.
            mstr_Token = mobj_TwitterObject.OAuth_Token
            mstr_TokenSecret = mobj_TwitterObject.OAuth_TokenSecret

            SaveTwitterSetting("Twitter_Token", mstr_Token, IG_Data.ExpectedType.StringType)
            SaveTwitterSetting("Twitter_TokenSecret", mstr_TokenSecret, IG_Data.ExpectedType.StringType)

        End If


    End Sub

    Public Function GetTwitterSettings() As System.Data.DataTable
        Dim lobj_Data As New IG_Data("")

        If (mobj_TwiiterSettings Is Nothing) Then
            mobj_TwiiterSettings = New DataTable

            lobj_Data.GetDataAdapter("Select * From TwitterSettings", Nothing, Nothing, CommandType.Text, Nothing).Fill(mobj_TwiiterSettings)

            lobj_Data.Dispose()
        End If


        Return mobj_TwiiterSettings
    End Function

    ''' <summary>
    ''' Reads only the first row. A NULL column is returned as DBNull.Value, not replaced by the
    ''' default, which is used only when the table has no rows; an unknown column name makes Item
    ''' throw.
    ''' </summary>
    Public Function GetTwitterSetting(ByVal SettingName As String, ByVal ExpectedType As IG_Data.ExpectedType) As Object
        Dim lobj_Row As Object = Nothing
        Dim lobj_Data As New IG_Data("")

        If (mobj_TwiiterSettings Is Nothing) Then
            mobj_TwiiterSettings = New DataTable

            lobj_Data.GetDataAdapter("Select * From TwitterSettings", Nothing, Nothing, CommandType.Text, Nothing).Fill(mobj_TwiiterSettings)

            lobj_Data.Dispose()
        End If


        If (mobj_TwiiterSettings.Rows.Count > 0) Then
            If (mobj_TwiiterSettings.Rows(0).Item(SettingName) IsNot Nothing) Then
                lobj_Row = mobj_TwiiterSettings.Rows(0).Item(SettingName)
            End If

        End If

        If (lobj_Row Is Nothing) Then
            lobj_Row = lobj_Data.GetObjectDefaultValue(ExpectedType)
        End If

        Return lobj_Row
    End Function

    ''' <summary>
    ''' Each column except ID of each changed row is saved with its own statement, so a row with
    ''' three data columns produces three database writes.
    ''' </summary>
    Public Sub SaveTwitterSettings(ByVal DT As DataTable)
        Dim ldr_Row As DataRow
        Dim ldc_Col As DataColumn

        For Each ldr_Row In DT.Rows
            If (ldr_Row.RowState <> DataRowState.Unchanged) Then
                For Each ldc_Col In DT.Columns
                    If (ldc_Col.ColumnName.ToUpper().Trim() <> "ID") Then
                        Dim lobj_Value As Object = ldr_Row.Item(ldc_Col.ColumnName)

                        Dim lenm_Type As IG_Data.ExpectedType

                        ' DateTime and any other unmatched column type fall to StringType and are
                        ' written quoted.
                        Select Case (ldc_Col.DataType.ToString())
                            Case "System.Boolean"
                                lenm_Type = IG_Data.ExpectedType.BooleanType
                            Case "System.Int32", "System.Decimal", "System.Double", "System.Int64", "System.Int16"
                                lenm_Type = IG_Data.ExpectedType.NumberType
                            Case Else
                                lenm_Type = IG_Data.ExpectedType.StringType
                        End Select

                        SaveTwitterSetting(ldc_Col.ColumnName, lobj_Value, lenm_Type)
                    End If
                Next
            End If
        Next
    End Sub

    Public Sub SaveTwitterSetting(ByVal SettingName As String, ByVal Value As Object, ByVal ExpectedType As IG_Data.ExpectedType)
        Dim lobj_Data As New IG_Data("")
        Dim lstr_SQL As String = ""
        Dim lstr_Delimiter As String = ""
        ' String and date values are quoted with embedded quotes doubled; Boolean text becomes 1
        ' or 0; numbers are rewritten in invariant round-trip form, so 12.5 is emitted as 12.5
        ' whatever the thread culture.
        Dim lstr_Value As String = Value.ToString()

        Select Case (ExpectedType)
            Case IG_Data.ExpectedType.StringType, IG_Data.ExpectedType.DateType
                lstr_Delimiter = "'"
                lstr_Value = lstr_Value.Replace("'", "''")

            Case IG_Data.ExpectedType.BooleanType
                If (CType(lstr_Value, Boolean) = True) Then
                    lstr_Value = "1"
                Else
                    lstr_Value = "0"
                End If

            Case IG_Data.ExpectedType.NumberType
                lstr_Value = Convert.ToDouble(Value, System.Globalization.CultureInfo.InvariantCulture).ToString("R", System.Globalization.CultureInfo.InvariantCulture)

        End Select

        lstr_Value = lstr_Delimiter + lstr_Value + lstr_Delimiter


        ' The UPDATE has no WHERE clause and so sets the column on every row, while the INSERT
        ' creates a row holding only this column; together they keep the table at a single
        ' settings row.
        If (HasTwitterSettings() = True) Then
            'Update ...
            lstr_SQL = "Update TwitterSettings Set " + QuoteColumnName(SettingName) + " = " + lstr_Value.Trim()
        Else
            'Insert
            lstr_SQL = "Insert Into TwitterSettings(" + QuoteColumnName(SettingName) + ")Values(" + lstr_Value.Trim() + ")"
        End If

        lobj_Data.ExecuteUpdateCommand(lstr_SQL, Nothing, Nothing)

        lobj_Data.Dispose()
    End Sub

    ''' <summary>
    ''' SqlCommandBuilder wraps the name in brackets and doubles any closing bracket, so
    ''' Twitter_Token becomes [Twitter_Token].
    ''' </summary>
    Private Function QuoteColumnName(ByVal ColumnName As String) As String
        Using lobj_Builder As New System.Data.SqlClient.SqlCommandBuilder()
            Return lobj_Builder.QuoteIdentifier(ColumnName.Trim())
        End Using
    End Function

    ''' <summary>
    ''' Counts rows in the database on each call, so every save reads the table first instead of
    ''' using the cache.
    ''' </summary>
    Public Function HasTwitterSettings() As Boolean
        Dim lbol_HasSettings As Boolean = False
        Dim lobj_Data As New IG_Data("")

        If (CInt(lobj_Data.ExecuteScalarCommand("Select Count(*) From TwitterSettings", IG_Data.ExpectedType.NumberType, Nothing, Nothing)) > 0) Then
            lbol_HasSettings = True
        End If

        Return lbol_HasSettings
    End Function

    Public Function GetShortURL(ByVal URL As String) As String
        Return mobj_TwitterObject.ShortenUrl(URL, TwitterVB2.Globals.UrlShortener.objTGF, "<noapi>")
    End Function
End Class
