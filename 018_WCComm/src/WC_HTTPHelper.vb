Imports System
Imports System.Text
Imports System.Net
Imports System.IO
Imports System.Web

Public Class WC_HTTPHelper

#Region " Public Methods "

    Public Shared Function GetWebPageHTML(ByVal URL As String, WebRoot As String, AddBaseHeadTagForRelativeReferences As Boolean) As String

        Dim objWebRequest As HttpWebRequest
        Dim objWebResponse As HttpWebResponse
        Dim objStream As StreamReader
        Dim strHTML As String = String.Empty
        objWebRequest = DirectCast(WebRequest.Create(URL), HttpWebRequest)
        objWebRequest.Method = "GET"
        ' Timeout is in milliseconds, so the request can wait up to five minutes.
        objWebRequest.Timeout = 300000
        objWebResponse = DirectCast(objWebRequest.GetResponse(), HttpWebResponse)
        objStream = New StreamReader(objWebResponse.GetResponseStream())
        strHTML = objStream.ReadToEnd()
        objWebResponse.Close()

        'Optional code below used to add in Base HREF so relative references resolve.
        If AddBaseHeadTagForRelativeReferences = True Then
            strHTML = AddBaseHeadTag(strHTML, WebRoot)
        End If

        Return strHTML

    End Function

    Public Shared Function MakeHTMLLinksAbsolute(HTML As String, WebRoot As String) As String

        ' The whole page is lowercased and trimmed first, so the href= and src= matches ignore the
        ' original case and the returned HTML stays lowercase.
        Dim strContent As New StringBuilder(HTML.ToLower.Trim)
        Dim strWebRoot As String = WebRoot
        If Not strWebRoot.ToLower.Trim.StartsWith("http://") And Not strWebRoot.ToLower.Trim.StartsWith("https://") Then strWebRoot = "http://" & strWebRoot
        Dim strStart As String = """"
        Dim strRoot As String = strStart & strWebRoot
        strContent.Replace("href=" & strStart & "/", "href=" & strRoot & "/")
        strContent.Replace("src=" & strStart & "/", "src=" & strRoot & "/")
        HTML = strContent.ToString

        Return HTML

    End Function

    Public Shared Function AddBaseHeadTag(HTML As String, WebRoot As String) As String

        Dim strHTML As String = HTML
        Dim strWebRoot As String = WebRoot
        Dim strStart As String = ""
        Dim strStartNew As String = ""
        Dim intPos As Integer = 0

        ' When there is no head tag, the page is replaced by a short error page instead of being
        ' returned unchanged.
        If strHTML.ToLower.Trim.Contains("<head>") Then
            intPos = strHTML.ToLower.Trim.IndexOf("<head>")
            intPos = intPos + Len("<head>")
            If Not strWebRoot.ToLower.Trim.StartsWith("http://") And Not strWebRoot.ToLower.Trim.StartsWith("https://") Then strWebRoot = "http://" & strWebRoot
            strStart = """"
            strStartNew = "<head><base href=" & strStart & strWebRoot & strStart & " />"
            ' Replace rewrites every occurrence of each of these three spellings of the tag.
            strHTML = strHTML.Replace("<head>", strStartNew)
            strHTML = strHTML.Replace("<Head>", strStartNew)
            strHTML = strHTML.Replace("<HEAD>", strStartNew)
        Else
            strHTML = "<html><body>Head Tag Not Found.  Relative paths cannot be mapped.</body></html>"
        End If

        Return strHTML

    End Function

#End Region

End Class
