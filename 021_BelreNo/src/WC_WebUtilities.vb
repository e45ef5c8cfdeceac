Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Web

''' <summary>
''' HTTP requests to other pages and services, and URL and HTML text helpers.
''' </summary>
Public Class WC_WebUtilities

    Private Const DefaultBrowserUserAgent As String = "Mozilla/5.0 (compatible; MSIE 10.0; Windows NT 6.1)"

    Private Sub New()
    End Sub

#Region "Requests"

    Private Shared Function CreateRequest(ByVal URL As String, ByVal UserAgent As String) As HttpWebRequest
        Dim req As HttpWebRequest = CType(WebRequest.Create(URL), HttpWebRequest)
        If UserAgent IsNot Nothing AndAlso UserAgent <> "" Then req.UserAgent = UserAgent
        Return req
    End Function

    Private Shared Function ReadResponse(ByVal Response As WebResponse) As String
        Using sr As New StreamReader(Response.GetResponseStream())
            Return sr.ReadToEnd()
        End Using
    End Function

    ''' <summary>
    ''' The body the URL answers with; exceptions reach the caller. With KeepAlive False the
    ''' connection is closed after the answer.
    ''' </summary>
    Public Shared Function GetHTMLFromURLWithExceptions(ByVal URL As String, ByVal KeepAlive As Boolean, ByVal UserAgent As String) As String
        Dim req As HttpWebRequest = CreateRequest(URL, UserAgent)
        req.KeepAlive = KeepAlive
        Using resp As WebResponse = req.GetResponse()
            Return ReadResponse(resp)
        End Using
    End Function

    ''' <summary>
    ''' As GetHTMLFromURLWithExceptions, but a failed request gives "".
    ''' </summary>
    Public Shared Function GetHTMLFromURL(ByVal URL As String, ByVal KeepAlive As Boolean, ByVal UserAgent As String) As String
        Try
            Return GetHTMLFromURLWithExceptions(URL, KeepAlive, UserAgent)
        Catch ex As WebException
            Return ""
        Catch ex As UriFormatException
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Requests the URL as a browser would (a browser's user agent), so that pages which only
    ''' answer browsers run; a failed request gives "".
    ''' </summary>
    Public Shared Function GetHTMLFromURLAsWebBrowserClient(ByVal URL As String) As String
        Return GetHTMLFromURL(URL, False, DefaultBrowserUserAgent)
    End Function

    ''' <summary>
    ''' Starts the browser-like request on the thread pool and returns at once.
    ''' </summary>
    Public Shared Sub GetHTMLFromURLAsWebBrowserClientFireAndForget(ByVal URL As String)
        Task.Run(Sub() GetHTMLFromURLAsWebBrowserClient(URL))
    End Sub

    ''' <summary>
    ''' Starts the request on the thread pool and returns at once; the answer is not read.
    ''' </summary>
    Public Shared Sub GrabPageAsync(ByVal URL As String)
        Task.Run(Sub() GetHTMLFromURL(URL, False, DefaultBrowserUserAgent))
    End Sub

    ''' <summary>
    ''' Posts the text with the content type and returns the response (the caller closes it).
    ''' An HTTP error status still returns its response.
    ''' </summary>
    Public Shared Function PostTextToURL(ByVal URL As String, ByVal Text As String, ByVal ContentType As String) As HttpWebResponse
        Dim req As HttpWebRequest = CreateRequest(URL, Nothing)
        req.Method = "POST"
        req.ContentType = ContentType
        Dim bytes As Byte() = Encoding.UTF8.GetBytes(If(Text, ""))
        req.ContentLength = bytes.Length
        Using s As Stream = req.GetRequestStream()
            s.Write(bytes, 0, bytes.Length)
        End Using
        Try
            Return CType(req.GetResponse(), HttpWebResponse)
        Catch ex As WebException When ex.Response IsNot Nothing
            Return CType(ex.Response, HttpWebResponse)
        End Try
    End Function

    ''' <summary>
    ''' Posts the text and returns the numeric HTTP status code as text. A request that gets no
    ''' answer is tried again up to Attempts times in all, each waiting TimeoutSeconds.
    ''' </summary>
    Public Shared Function PostTextToURLAndReturnStatusCode(ByVal URL As String, ByVal Text As String, ByVal ContentType As String, Optional ByVal Attempts As Integer = 1, Optional ByVal TimeoutSeconds As Integer = 100) As String
        Dim intAttempt As Integer = 0
        Do
            intAttempt += 1
            Try
                Dim req As HttpWebRequest = CreateRequest(URL, Nothing)
                req.Method = "POST"
                req.ContentType = ContentType
                req.Timeout = TimeoutSeconds * 1000
                Dim bytes As Byte() = Encoding.UTF8.GetBytes(If(Text, ""))
                req.ContentLength = bytes.Length
                Using s As Stream = req.GetRequestStream()
                    s.Write(bytes, 0, bytes.Length)
                End Using
                Try
                    Using resp As HttpWebResponse = CType(req.GetResponse(), HttpWebResponse)
                        Return CInt(resp.StatusCode).ToString
                    End Using
                Catch ex As WebException When ex.Response IsNot Nothing
                    Using resp As HttpWebResponse = CType(ex.Response, HttpWebResponse)
                        Return CInt(resp.StatusCode).ToString
                    End Using
                End Try
            Catch ex As WebException When intAttempt < Attempts
                ' No answer: try again.
            End Try
        Loop
    End Function

    ''' <summary>
    ''' Posts the text on the thread pool and returns at once. The headers list may hold
    ''' "contenttype"; other names are sent as request headers.
    ''' </summary>
    Public Shared Sub PostTextToURLAsync(ByVal URL As String, ByVal Text As String, ByVal Headers As List(Of WelviNo.WC_NameValue))
        Task.Run(Sub()
                     Try
                         Dim strContentType As String = "text/plain"
                         Dim req As HttpWebRequest = CreateRequest(URL, Nothing)
                         For Each nv As WelviNo.WC_NameValue In If(Headers, New List(Of WelviNo.WC_NameValue))
                             If nv.Name.Equals("contenttype", StringComparison.OrdinalIgnoreCase) Then
                                 strContentType = CStr(nv.Value)
                             Else
                                 req.Headers(nv.Name) = CStr(nv.Value)
                             End If
                         Next
                         req.Method = "POST"
                         req.ContentType = strContentType
                         Dim bytes As Byte() = Encoding.UTF8.GetBytes(If(Text, ""))
                         req.ContentLength = bytes.Length
                         Using s As Stream = req.GetRequestStream()
                             s.Write(bytes, 0, bytes.Length)
                         End Using
                         req.GetResponse().Close()
                     Catch ex As WebException
                         ' Fire and forget: the caller does not wait for the answer.
                     End Try
                 End Sub)
    End Sub

    ''' <summary>
    ''' True when a well-known host answers within a few seconds.
    ''' </summary>
    Public Shared Function ConnectedToInternet() As Boolean
        Try
            Dim req As HttpWebRequest = CreateRequest("http://www.msftconnecttest.com/connecttest.txt", Nothing)
            req.Timeout = 5000
            Using resp As WebResponse = req.GetResponse()
                Return True
            End Using
        Catch ex As WebException
            Return False
        End Try
    End Function

#End Region

#Region "URL text"

    Public Shared Function URLDecode(ByVal Text As String) As String
        Return HttpUtility.UrlDecode(If(Text, ""))
    End Function

    ''' <summary>
    ''' Text for a path segment, as the URL rewriter builds and matches it.
    ''' </summary>
    Public Shared Function GetURLSafeStringWithSpaceCharacterReplacement(ByVal Text As String) As String
        Return WC_URLRewriteManager2.GetURLSafeStringWithSpaceCharacterReplacement(Text)
    End Function

    ''' <summary>
    ''' The folder part of a path, with its trailing "/": "/members/search" gives "/members/".
    ''' </summary>
    Public Shared Function GetDynamicParentFolderPathFromPath(ByVal Path As String) As String
        If Path Is Nothing Then Return ""
        Dim strPath As String = WC_QueryStringHelper.GetURLWithoutQueryString(Path)
        Dim intPos As Integer = strPath.LastIndexOf("/"c)
        If intPos < 0 Then Return ""
        Return strPath.Substring(0, intPos + 1)
    End Function

    Public Shared Function IsValidURL(ByVal URL As String) As Boolean
        If URL Is Nothing OrElse URL.Trim = "" Then Return False
        Dim objUri As Uri = Nothing
        Return Uri.TryCreate(URL.Trim, UriKind.Absolute, objUri) AndAlso (objUri.Scheme = Uri.UriSchemeHttp OrElse objUri.Scheme = Uri.UriSchemeHttps)
    End Function

    Public Shared Function IsValidAbsoluteURL(ByVal URL As String) As Boolean
        If URL Is Nothing Then Return False
        Dim objUri As Uri = Nothing
        Return Uri.TryCreate(URL.Trim, UriKind.Absolute, objUri)
    End Function

#End Region

#Region "HTML text"

    ''' <summary>
    ''' The text with each line break as "&lt;br /&gt;".
    ''' </summary>
    Public Shared Function AddBreakTags(ByVal Text As String) As String
        If Text Is Nothing Then Return ""
        Return Text.Replace(vbCrLf, "<br />").Replace(vbLf, "<br />").Replace(vbCr, "<br />")
    End Function

    ''' <summary>
    ''' True when the HTML is a fragment, not a whole document (no html element).
    ''' </summary>
    Public Shared Function IsHTMLSnippet(ByVal HTML As String) As Boolean
        If HTML Is Nothing Then Return True
        Return Not Regex.IsMatch(HTML, "<html[\s>]", RegexOptions.IgnoreCase)
    End Function

    ''' <summary>
    ''' A fragment wrapped in html, head and body; a whole document comes back as given.
    ''' </summary>
    Public Shared Function ConvertHTMLToFullDocument(ByVal HTML As String) As String
        If Not IsHTMLSnippet(HTML) Then Return HTML
        Return "<!DOCTYPE html>" & vbCrLf & "<html>" & vbCrLf & "<head>" & vbCrLf & "<meta charset=""utf-8"" />" & vbCrLf & "</head>" & vbCrLf & "<body>" & vbCrLf & If(HTML, "") & vbCrLf & "</body>" & vbCrLf & "</html>"
    End Function

#End Region

End Class
