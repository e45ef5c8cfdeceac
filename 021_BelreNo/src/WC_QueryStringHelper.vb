Imports System.Collections.Specialized
Imports System.Text
Imports System.Web

''' <summary>
''' Builds, reads and trims query strings. A URL of "" stands for the current web request: its
''' query string first, then its posted form fields.
''' </summary>
Public Class WC_QueryStringHelper

    ''' <summary>
    ''' The form in which GetQueryStringParameterValueIfExists hands back a value.
    ''' </summary>
    Public Enum ExpectedType
        StringType
        NumberType
        DateType
        BooleanType
    End Enum

    ''' <summary>
    ''' The longest URL that is handed to a browser or a remote server.
    ''' </summary>
    Public Const MaxAllowableURLLength As Integer = 2000

#Region "Reading"

    ''' <summary>
    ''' The part of the URL before the "?" (and before any "#" when there is no "?").
    ''' </summary>
    Public Shared Function GetURLWithoutQueryString(ByVal URL As String) As String
        If URL Is Nothing Then Return ""
        Dim intPos As Integer = URL.IndexOf("?"c)
        If intPos < 0 Then intPos = URL.IndexOf("#"c)
        If intPos < 0 Then Return URL
        Return URL.Substring(0, intPos)
    End Function

    ''' <summary>
    ''' The query string of the URL without its "?" and without any "#" fragment.
    ''' </summary>
    Private Shared Function GetQueryStringPart(ByVal URL As String) As String
        If URL Is Nothing Then Return ""
        Dim intPos As Integer = URL.IndexOf("?"c)
        If intPos < 0 Then Return ""
        Dim strQuery As String = URL.Substring(intPos + 1)
        Dim intHash As Integer = strQuery.IndexOf("#"c)
        If intHash >= 0 Then strQuery = strQuery.Substring(0, intHash)
        Return strQuery
    End Function

    Public Shared Function URLHasQueryStringParameters(ByVal URL As String) As Boolean
        Return GetQueryStringPart(URL).Trim <> ""
    End Function

    ''' <summary>
    ''' The parameters of the URL, decoded; names are matched without regard to case.
    ''' </summary>
    Public Shared Function GetQueryStringCollection(ByVal URL As String) As NameValueCollection
        Return HttpUtility.ParseQueryString(GetQueryStringPart(URL))
    End Function

    ''' <summary>
    ''' The parameters of the URL, or of the current request (query string, then form) when the
    ''' URL is "". Outside a web request an empty URL gives an empty collection.
    ''' </summary>
    Private Shared Function GetParameterCollections(ByVal URL As String) As List(Of NameValueCollection)
        Dim lst As New List(Of NameValueCollection)
        If URL Is Nothing OrElse URL.Trim = "" Then
            Dim ctx As HttpContext = HttpContext.Current
            If ctx IsNot Nothing Then
                Try
                    lst.Add(ctx.Request.QueryString)
                    lst.Add(ctx.Request.Form)
                Catch ex As HttpException
                    ' No request in this context (application start-up).
                End Try
            End If
        Else
            lst.Add(GetQueryStringCollection(URL))
        End If
        Return lst
    End Function

    ''' <summary>
    ''' The parameter is named in the URL (or in the current request when URL is ""), with or
    ''' without a value.
    ''' </summary>
    Public Shared Function QueyrstringParameterExists(ByVal ParameterName As String, ByVal URL As String) As Boolean
        For Each col As NameValueCollection In GetParameterCollections(URL)
            For Each strKey As String In col.AllKeys
                If strKey IsNot Nothing AndAlso String.Equals(strKey, ParameterName, StringComparison.OrdinalIgnoreCase) Then Return True
            Next
            ' A bare name ("?debug") is stored under a null key with the name as its value.
            Dim strBare As String = col.Get(CType(Nothing, String))
            If strBare IsNot Nothing AndAlso strBare.Split(","c).Any(Function(s) String.Equals(s, ParameterName, StringComparison.OrdinalIgnoreCase)) Then Return True
        Next
        Return False
    End Function

    ''' <summary>
    ''' The parameter's value in the expected type. A missing or unreadable value gives "" for
    ''' text, 0 for a number, False for a Boolean and Date.MinValue for a date.
    ''' </summary>
    Public Shared Function GetQueryStringParameterValueIfExists(ByVal ParameterName As String, ByVal ExpectedType As ExpectedType, ByVal URL As String) As Object
        Dim strValue As String = Nothing
        For Each col As NameValueCollection In GetParameterCollections(URL)
            strValue = col(ParameterName)
            If strValue IsNot Nothing Then Exit For
        Next
        Return ConvertValue(strValue, ExpectedType)
    End Function

    Private Shared Function ConvertValue(ByVal Value As String, ByVal ExpectedType As ExpectedType) As Object
        Dim strValue As String = If(Value, "").Trim
        Select Case ExpectedType
            Case ExpectedType.NumberType
                Dim dbl As Double
                If Double.TryParse(strValue, System.Globalization.NumberStyles.Any, System.Globalization.CultureInfo.InvariantCulture, dbl) Then
                    If dbl = Math.Truncate(dbl) AndAlso dbl <= Integer.MaxValue AndAlso dbl >= Integer.MinValue Then Return CInt(dbl)
                    Return dbl
                End If
                Return 0
            Case ExpectedType.BooleanType
                Select Case strValue.ToLower
                    Case "true", "1", "yes", "on", "y"
                        Return True
                    Case Else
                        Return False
                End Select
            Case ExpectedType.DateType
                Dim dte As Date
                If Date.TryParse(strValue, dte) Then Return dte
                Return Date.MinValue
            Case Else
                Return strValue
        End Select
    End Function

#End Region

#Region "Building"

    ''' <summary>
    ''' Adds the parameter to the URL, URL-encoding the value. A parameter of that name that the
    ''' URL already holds is replaced, so appending twice does not repeat it. Any "#" fragment
    ''' stays at the end.
    ''' </summary>
    Public Shared Function AppendQueryStringParameterToURL(ByVal URL As String, ByVal ParameterName As String, ByVal ParameterValue As Object) As String
        If URL Is Nothing Then URL = ""
        Dim strFragment As String = ""
        Dim intHash As Integer = URL.IndexOf("#"c)
        If intHash >= 0 Then
            strFragment = URL.Substring(intHash)
            URL = URL.Substring(0, intHash)
        End If
        If QueyrstringParameterExistsInURL(ParameterName, URL) Then
            URL = RemoveQueryStringParameterFromURL(URL, ParameterName)
        End If
        Dim strValue As String = If(ParameterValue Is Nothing, "", ParameterValue.ToString)
        Dim strPair As String = HttpUtility.UrlEncode(ParameterName) & "=" & HttpUtility.UrlEncode(strValue)
        If URL.Contains("?") Then
            If URL.EndsWith("?") OrElse URL.EndsWith("&") Then
                URL &= strPair
            Else
                URL &= "&" & strPair
            End If
        Else
            URL &= "?" & strPair
        End If
        Return URL & strFragment
    End Function

    Private Shared Function QueyrstringParameterExistsInURL(ByVal ParameterName As String, ByVal URL As String) As Boolean
        If Not URL.Contains("?") Then Return False
        Return QueyrstringParameterExists(ParameterName, URL)
    End Function

    Public Shared Function AppendQuerystringParametersToURLFromNameValueList(ByVal URL As String, ByVal NameValueList As List(Of WelviNo.WC_NameValue)) As String
        For Each nv As WelviNo.WC_NameValue In NameValueList
            URL = AppendQueryStringParameterToURL(URL, nv.Name, nv.Value)
        Next
        Return URL
    End Function

    ''' <summary>
    ''' Copies every parameter of FromURL onto ToURL (a parameter that ToURL already holds takes
    ''' FromURL's value).
    ''' </summary>
    Public Shared Function AddAllQuerystringParametersFromOneURLToAnotherURL(ByVal FromURL As String, ByVal ToURL As String) As String
        Dim col As NameValueCollection = GetQueryStringCollection(FromURL)
        For Each strKey As String In col.AllKeys
            If strKey IsNot Nothing Then ToURL = AppendQueryStringParameterToURL(ToURL, strKey, col(strKey))
        Next
        Return ToURL
    End Function

    ''' <summary>
    ''' Removes every occurrence of the parameter (any case) and leaves the others as written.
    ''' </summary>
    Public Shared Function RemoveQueryStringParameterFromURL(ByVal URL As String, ByVal ParameterName As String) As String
        If URL Is Nothing Then Return ""
        Dim intPos As Integer = URL.IndexOf("?"c)
        If intPos < 0 Then Return URL
        Dim strBase As String = URL.Substring(0, intPos)
        Dim strQuery As String = URL.Substring(intPos + 1)
        Dim strFragment As String = ""
        Dim intHash As Integer = strQuery.IndexOf("#"c)
        If intHash >= 0 Then
            strFragment = strQuery.Substring(intHash)
            strQuery = strQuery.Substring(0, intHash)
        End If
        Dim lstKept As New List(Of String)
        For Each strPair As String In strQuery.Split("&"c)
            If strPair = "" Then Continue For
            Dim strName As String = strPair.Split("="c)(0)
            If Not String.Equals(HttpUtility.UrlDecode(strName), ParameterName, StringComparison.OrdinalIgnoreCase) Then lstKept.Add(strPair)
        Next
        If lstKept.Count = 0 Then Return strBase & strFragment
        Return strBase & "?" & String.Join("&", lstKept) & strFragment
    End Function

    ''' <summary>
    ''' Cuts the URL to MaxAllowableURLLength characters, dropping whole parameters from the end
    ''' first so that no value is cut in half.
    ''' </summary>
    Public Shared Function TrimURLToMaxAllowableLength(ByVal URL As String) As String
        If URL Is Nothing OrElse URL.Length <= MaxAllowableURLLength Then Return URL
        Dim strResult As String = URL
        While strResult.Length > MaxAllowableURLLength
            Dim intAmp As Integer = strResult.LastIndexOf("&"c)
            Dim intQ As Integer = strResult.IndexOf("?"c)
            If intAmp > intQ AndAlso intQ >= 0 Then
                strResult = strResult.Substring(0, intAmp)
            ElseIf intQ >= 0 Then
                strResult = strResult.Substring(0, intQ)
            Else
                strResult = strResult.Substring(0, MaxAllowableURLLength)
            End If
        End While
        Return strResult
    End Function

#End Region

#Region "Encoding and encryption"

    Public Shared Function Encode(ByVal Value As String) As String
        Return HttpUtility.UrlEncode(If(Value, ""))
    End Function

    Public Shared Function Decode(ByVal Value As String) As String
        Return HttpUtility.UrlDecode(If(Value, ""))
    End Function

    ''' <summary>
    ''' Encrypts the text (WC_EncryptionStrongManager) in a form that passes unchanged through a
    ''' URL and a file name.
    ''' </summary>
    Public Shared Function EncodeAndEncryptString(ByVal Value As String) As String
        Return WC_EncryptionStrongManager.EncryptAndEncodeForUrl(If(Value, ""))
    End Function

    ''' <summary>
    ''' Reverses EncodeAndEncryptString. A value that was not made by it gives "".
    ''' </summary>
    Public Shared Function DecryptAndDecodeString(ByVal Value As String) As String
        If Value Is Nothing OrElse Not WC_EncryptionStrongManager.IsEncrypted(Value.Trim) Then Return ""
        Try
            Return WC_EncryptionStrongManager.DecodeFromUrlAndDecryptString(Value.Trim)
        Catch ex As FormatException
            Return ""
        Catch ex As System.Security.Cryptography.CryptographicException
            Return ""
        End Try
    End Function

    Public Shared Function EncryptID(ByVal ID As Integer) As String
        Return EncodeAndEncryptString(ID.ToString)
    End Function

    ''' <summary>
    ''' Reverses EncryptID; a value that does not decrypt to a number gives 0.
    ''' </summary>
    Public Shared Function DecryptID(ByVal EncryptedID As String) As Integer
        Dim intID As Integer = 0
        Integer.TryParse(DecryptAndDecodeString(EncryptedID), intID)
        Return intID
    End Function

    Public Shared Function GetWCInstanceSpecificInternallyAuthorizedURL(ByVal URL As String) As String
        Return WC_SystemURLManager.GetWCInstanceSpecificInternallyAuthorizedURL(URL)
    End Function

    Public Shared Function IsWCInstanceSpecificInternallyAuthorizedURL(ByVal URL As String) As Boolean
        Return WC_SystemURLManager.IsWCInstanceSpecificInternallyAuthorizedURL(URL)
    End Function

#End Region

End Class
