' Points the application's internal, web control and external web service proxies at endpoints
' under an HTTPS base, and rebuilds a service URL for a different web root by probing candidates
' over HTTP. SetWebServiceURLs writes Url and Timeout on the proxies held by the shared
' WC_ApplicationManager instance, so later calls through those proxies use these values.
' GetNewWebServiceURL picks an '/external/' or '/callanix/external/' segment from
' WebsiteRootIsCALLANIXFolder, grafts the rest of the old URL onto the new root and confirms it
' with IsWebServiceURLValid. That check treats a 404 as absent and lets any other web error
' propagate.
Imports System.Net
Imports System.IO
Imports System.Web.HttpUtility

Public Class IG_WebserviceLocator

    Public Sub New()
        'set culture for backend processing
        Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
    End Sub

    ''' <summary>
    ''' All three URLs share one base: SSL_HTTPS_URL trimmed when it is not blank, otherwise a fixed
    ''' default host. For base B the internal service becomes
    ''' B/external/wcwebservices/wcinternalservice.asmx, and the other two differ only in the file
    ''' name.
    ''' </summary>
    Public Sub SetWebServiceURLs(Optional ByVal UseOppositeWebServiceDirectoryIndicator As Boolean = False)
        Try
            Dim _WC_ApplicationManager As BelreNo.WC_ApplicationManager = BelreNo.WC_ApplicationManager.ApplicationInstance
            Dim BaseWebServiceURLFromConfig As String = ""
            If _WC_ApplicationManager.SSL_HTTPS_URL.Trim <> "" Then
                BaseWebServiceURLFromConfig = _WC_ApplicationManager.SSL_HTTPS_URL.Trim()
            Else
                BaseWebServiceURLFromConfig = "https://corp.example"
            End If

            Dim BaseWebServiceURL As String = BaseWebServiceURLFromConfig
            'The directory from the Web Root is now just "/external":
            Dim InternalWebServiceURL As String = BaseWebServiceURL & "/external/wcwebservices/wcinternalservice.asmx"
            Dim ExternalWebServiceURL As String = BaseWebServiceURL & "/external/wcwebservices/wcexternalservice.asmx"
            Dim WebControlWebServiceURL As String = BaseWebServiceURL & "/external/wcwebservices/wcwebcontrolservice.asmx"

            _WC_ApplicationManager.WCInternalService.Url = InternalWebServiceURL
            ' The internal service gets six times the timeout of the other two (360000 against
            ' 60000).
            _WC_ApplicationManager.WCInternalService.Timeout = 360000

            _WC_ApplicationManager.WCWebControlService.Url = WebControlWebServiceURL
            _WC_ApplicationManager.WCWebControlService.Timeout = 60000

            _WC_ApplicationManager.WCExternalService.Url = ExternalWebServiceURL
            _WC_ApplicationManager.WCExternalService.Timeout = 60000

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Keeps OldURL from its "/EXTERNAL/" or "/CALLANIX/EXTERNAL/" segment onward and puts NewWebRoot in
    ''' front. For example, NewWebRoot R and OldURL ".../CALLANIX/External/wcwebservices/a.asmx" give
    ''' "R/callanix/external/wcwebservices/a.asmx".
    ''' </summary>
    Public Function GetNewWebServiceURL(ByVal NewWebRoot As String, ByVal OldURL As String, Optional ByVal UseOppositeWebServiceDirectoryIndicator As Boolean = False) As String
        Dim NewURL As String = OldURL
        Try
            Dim KeyString As String = ""
            Dim SECONDARYKEYSTRING As String = ""
            ' WebsiteRootIsCALLANIXFolder decides which segment is tried first, and the flag reverses
            ' that choice.
            If Not UseOppositeWebServiceDirectoryIndicator Then
                If BelreNo.WC_ApplicationManager.ApplicationInstance.WebsiteRootIsCALLANIXFolder = True Then
                    KeyString = "/EXTERNAL/"
                Else
                    KeyString = "/CALLANIX/EXTERNAL/"
                End If
            Else
                If BelreNo.WC_ApplicationManager.ApplicationInstance.WebsiteRootIsCALLANIXFolder = False Then
                    KeyString = "/EXTERNAL/"
                Else
                    KeyString = "/CALLANIX/EXTERNAL/"
                End If
            End If
            Dim beginningIndex As Integer = 0
            ' "/EXTERNAL/" is also found inside "/CALLANIX/EXTERNAL/", so with that key a "/callanix" prefix
            ' in OldURL is dropped from the result.
            If OldURL.ToUpper.Trim.Contains(KeyString) Then
                beginningIndex = OldURL.ToUpper.Trim.IndexOf(KeyString)
            Else
                ' If the preferred segment is absent from OldURL, the other segment is tried, and
                ' only when neither is present does the method throw.
                If KeyString = "/EXTERNAL/" Then
                    KeyString = "/CALLANIX/EXTERNAL/"
                ElseIf KeyString = "/CALLANIX/EXTERNAL/" Then
                    KeyString = "/EXTERNAL/"
                Else
                    Throw New System.Exception("Key string not recognized calling GetNewWebServiceURL.")
                End If
                If OldURL.ToUpper.Trim.Contains(KeyString) Then
                    beginningIndex = OldURL.ToUpper.Trim.IndexOf(KeyString)
                Else
                    Throw New System.Exception("Key string not found calling GetNewWebServiceURL.")
                End If
            End If

            NewURL = NewWebRoot & Mid(OldURL, beginningIndex + 1).ToLower()
            Dim tempNewURL As String = NewURL
            ' Each candidate is probed with a live HTTP GET. If the first fails, the "/callanix" prefix
            ' is toggled once. If that also fails, the error message lists both URLs.
            If Not IsWebServiceURLValid(NewURL) Then
                If NewURL.ToUpper.Trim.Contains("/CALLANIX/EXTERNAL/") Then
                    NewURL = NewWebRoot & Mid(OldURL, beginningIndex + 1).ToLower().Replace("/callanix/", "")
                Else
                    ' When the first candidate lacks the CALLANIX segment, the retry inserts it,
                    ' e.g. 'R/callanix/external/x.asmx'.
                    NewURL = NewWebRoot & "/callanix" & Mid(OldURL, beginningIndex + 1).ToLower()
                End If
                If Not IsWebServiceURLValid(NewURL) Then
                    Throw New System.Exception("Error trying to connect to webservices at:" & vbCrLf & tempNewURL & vbCrLf & NewURL)
                End If
            End If
            ' The returned URL is lowercased as a whole, NewWebRoot included, whichever candidate
            ' answered.
            NewURL = NewURL.ToLower()
        Catch ex As Exception
            Throw ex
        End Try
        Return NewURL
    End Function
    ''' <summary>
    ''' Returns True only when a GET completes and its body is read to the end; the body itself is
    ''' discarded. A WebException whose message text contains '404' yields False. Any other failure,
    ''' such as a timeout or a server error, propagates to the caller, so GetNewWebServiceURL stops
    ''' probing rather than trying its second candidate.
    ''' </summary>
    Public Function IsWebServiceURLValid(ByVal URL As String) As Boolean
        Dim WebserviceExistsFlag As Boolean = False
        Try
            Dim request As HttpWebRequest = WebRequest.Create(URL)
            Dim response As HttpWebResponse = request.GetResponse()
            Dim sr As StreamReader = New StreamReader(response.GetResponseStream())
            Dim newPage As String = sr.ReadToEnd()
            sr.Close()
            WebserviceExistsFlag = True

        Catch webex As System.Net.WebException
            'CHECK FOR 404 ERROR:
            If webex.Message.ToUpper.Trim.Contains("404") Then
                'WEBSERVICEPAGE NOT FOUND
            Else
                Throw webex
            End If
        Catch ex As Exception
            Throw ex
        End Try
        Return WebserviceExistsFlag
    End Function
End Class
