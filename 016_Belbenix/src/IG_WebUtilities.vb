' Small string helpers for the web layer: choosing the external services folder, matching a URL
' against a pattern, stripping tags, turning CRLF into break tags, and reducing a name to
' hyphen-separated words for a URL. The class has no fields, and of its methods only
' GetWebsiteRootFolder reads application settings, through the shared WC_ApplicationManager
' instance. The constructor sets the calling thread's culture to en-US, a change that outlives the
' object.
Imports System.Text.RegularExpressions
Public Class IG_WebUtilities

    Public Sub New()
        'set culture for backend processing
        Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
    End Sub

    ''' <summary>
    ''' Returns the external services folder relative to the web root. It is "/External" when the
    ''' root already is the CALLANIX folder, else "/CALLANIX/External", the same choice GetNewWebServiceURL
    ''' makes by default.
    ''' </summary>
    Public Function GetWebsiteRootFolder() As String
        Dim RootFolder As String = ""
        If BelreNo.WC_ApplicationManager.ApplicationInstance.WebsiteRootIsCALLANIXFolder() Then
            RootFolder = "/External"
        Else
            RootFolder = "/CALLANIX/External"
        End If
        Return RootFolder
    End Function

    ''' <summary>
    ''' Shared, so it runs without an instance. The pattern takes an optional scheme ending in ':',
    ''' up to two slashes, a run of URL characters and an optional '#' fragment. A Nothing URL makes
    ''' IsMatch throw ArgumentNullException, which reaches the caller.
    ''' </summary>
    Public Shared Function IsValidURL(ByVal URL As String) As Boolean
        Dim IsURLFlag As Boolean = False
        Try
            Dim rx As Regex = New Regex("^(([a-zA-Z][0-9a-zA-Z+\\-\\.]*:)?/{0,2}[0-9a-zA-Z;/?:@&=+$\\.\\-_!~*'()%]+)?(#[0-9a-zA-Z;/?:@&=+$\\.\\-_!~*'()%]+)?")
            If rx.IsMatch(URL) Then
                IsURLFlag = True
            Else
                IsURLFlag = False
            End If
        Catch ex As Exception
            Throw ex
        End Try
        Return IsURLFlag
    End Function

    ''' <summary>
    ''' The lazy '*?' removes each '&lt;' up to the nearest '&gt;', so '&lt;b&gt;x&lt;/b&gt;' gives
    ''' 'x' rather than an empty string. '(.|\n)' lets a tag span lines because '.' alone does not
    ''' match a newline. A '&lt;' with no later '&gt;' is kept.
    ''' </summary>
    Public Function RemoveHTMLTags(ByVal strHTML As String) As String
        Dim strResults As String = ""
        Try
            strResults = Global.System.Text.RegularExpressions.Regex.Replace(strHTML, "<(.|\n)*?>", String.Empty)
        Catch ex As Exception
            Throw ex
        End Try
        Return strResults
    End Function

    ''' <summary>
    ''' Only the CRLF pair is replaced, so 'a' CRLF 'b' gives 'a&lt;BR&gt;b' while a lone LF stays
    ''' as is.
    ''' </summary>
    Public Function AddBreakTags(ByVal strText As String) As String
        Dim strHTML As String = ""
        Try
            strHTML = strText.Replace(vbCrLf, "<BR>")
        Catch ex As Exception
            Throw
        End Try

        Return strHTML
    End Function

    ''' <summary>
    ''' Works in two passes: each listed mark and the space become '-', then the string is split on
    ''' '-' and the non-empty pieces are joined by single hyphens. 'Tom &amp; Jerry's!' becomes
    ''' 'Tom---Jerry-s-' and then 'Tom-Jerry-s', so runs collapse, edge hyphens vanish and hyphens
    ''' already in the input collapse the same way. Letters, digits and '_' pass through, and input
    ''' made only of listed characters returns ''.
    ''' </summary>
    Public Function ReplaceBadURLCharacters(ByVal strName As String) As String
        Dim strResults As String = ""
        Dim strFinal As String = ""
        Try
            Dim arrStrings As String()
            Dim i As Integer

            strResults = strName.Replace(" ", "-")
            strResults = strResults.Replace("`", "-")
            strResults = strResults.Replace("~", "-")
            strResults = strResults.Replace("!", "-")
            strResults = strResults.Replace("@", "-")
            strResults = strResults.Replace("#", "-")
            strResults = strResults.Replace("$", "-")
            strResults = strResults.Replace("%", "-")
            strResults = strResults.Replace("^", "-")
            strResults = strResults.Replace("&", "-")
            strResults = strResults.Replace("*", "-")
            strResults = strResults.Replace("(", "-")
            strResults = strResults.Replace(")", "-")
            strResults = strResults.Replace("+", "-")
            strResults = strResults.Replace("=", "-")
            strResults = strResults.Replace("{", "-")
            strResults = strResults.Replace("[", "-")
            strResults = strResults.Replace("}", "-")
            strResults = strResults.Replace("]", "-")
            strResults = strResults.Replace("|", "-")
            strResults = strResults.Replace("\", "-")
            strResults = strResults.Replace(";", "-")
            strResults = strResults.Replace(":", "-")
            strResults = strResults.Replace("'", "-")
            strResults = strResults.Replace("<", "-")
            strResults = strResults.Replace(",", "-")
            strResults = strResults.Replace(">", "-")
            strResults = strResults.Replace(".", "-")
            strResults = strResults.Replace("?", "-")
            strResults = strResults.Replace("/", "-")

            arrStrings = strResults.Split(New Char() {"-"c})
            For i = 0 To arrStrings.Length() - 1
                If arrStrings(i).Length > 0 Then
                    If strFinal = "" Then
                        strFinal = arrStrings(i)
                    Else
                        strFinal = strFinal & "-" & arrStrings(i)
                    End If
                End If
            Next

        Catch ex As Exception
            Throw ex
        End Try
        Return strFinal
    End Function

End Class
