' Points the application's three ASMX web service proxies at a common HTTPS root and moves older
' service URLs onto a new web root, probing the candidates over HTTP. SetWebServiceURLs reads the
' root from the shared WC_ApplicationManager.ApplicationInstance and writes each URL into both the
' proxy and a matching instance property. GetNewWebServiceURL picks the path segment to key on
' from WebsiteRootIsCALLANIXFolder and the opposite flag, then checks candidates with
' IsWebServiceURLValid. That check treats a 404 as invalid and lets any other failure propagate.
Imports System.Net
Imports System.IO

Public Class WC_WebserviceLocator
    Sub New()
        ' This changes the culture of the whole calling thread, not just this object, so
        ' formatting after construction follows en-US.
        Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
    End Sub

    Public Sub SetWebServiceURLs(Optional ByVal UseOppositeWebServiceDirectoryIndicator As Boolean = False)
        Try
            Dim SSL_HTTPS_URL As String = "https://webservices.example"

            ' A blank or whitespace-only configured root keeps the built-in default, and a
            ' configured root is trimmed before use.
            If WC_ApplicationManager.ApplicationInstance.SSL_HTTPS_URL.Trim() <> "" Then
                SSL_HTTPS_URL = WC_ApplicationManager.ApplicationInstance.SSL_HTTPS_URL.Trim()
            End If

            ' Each service URL is the root plus a fixed path under /external/wcwebservices, with
            ' no callanix folder.
            Dim WCInternalWebServiceURL As String = SSL_HTTPS_URL & "/external/wcwebservices/wcinternalservice.asmx"
            Dim WCExternalWebServiceURL As String = SSL_HTTPS_URL & "/external/wcwebservices/wcexternalservice.asmx"
            Dim WCWebControlServiceURL As String = SSL_HTTPS_URL & "/external/wcwebservices/wcwebcontrolservice.asmx"

            WC_ApplicationManager.ApplicationInstance.WCInternalService.Url = WCInternalWebServiceURL
            ' Proxy timeouts are in milliseconds: 360000 gives the internal service six minutes,
            ' while the other two services get 60000, one minute.
            WC_ApplicationManager.ApplicationInstance.WCInternalService.Timeout = 360000
            ' The same URL is stored on the application instance as well as the proxy, so both
            ' stay in step.
            WC_ApplicationManager.ApplicationInstance.BelbeNix_Server_ws_WCInternalService_WCInternalService = WCInternalWebServiceURL

            WC_ApplicationManager.ApplicationInstance.WCWebControlService.Url = WCWebControlServiceURL
            WC_ApplicationManager.ApplicationInstance.WCWebControlService.Timeout = 60000
            WC_ApplicationManager.ApplicationInstance.BelbeNix_Server_ws_WCWebControlServices_WCWebControlService = WCWebControlServiceURL

            WC_ApplicationManager.ApplicationInstance.WCExternalService.Url = WCExternalWebServiceURL
            WC_ApplicationManager.ApplicationInstance.WCExternalService.Timeout = 60000
            WC_ApplicationManager.ApplicationInstance.BelbeNix_Server_ws_WCExternalService_WCExternalService = WCExternalWebServiceURL

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Moves OldURL onto NewWebRoot, keeping everything from the /external/ or /callanix/external/
    ''' segment onward. The result is lowercased, and a failed check of both candidate URLs
    ''' throws.
    ''' </summary>
    Public Function GetNewWebServiceURL(ByVal NewWebRoot As String, ByVal OldURL As String, Optional ByVal UseOppositeWebServiceDirectoryIndicator As Boolean = False) As String
        Dim ReturnString As String = OldURL

        Try
            Dim KeyString As String = ""

            ' With the flag False, a callanix website root keys on "/EXTERNAL/" and any other root
            ' keys on "/CALLANIX/EXTERNAL/"; setting the flag True swaps the two.
            If UseOppositeWebServiceDirectoryIndicator = False Then
                If WC_ApplicationManager.ApplicationInstance.WebsiteRootIsCALLANIXFolder = True Then
                    KeyString = "/EXTERNAL/"
                Else
                    KeyString = "/CALLANIX/EXTERNAL/"
                End If
            Else
                If WC_ApplicationManager.ApplicationInstance.WebsiteRootIsCALLANIXFolder = True Then
                    KeyString = "/CALLANIX/EXTERNAL/"
                Else
                    KeyString = "/EXTERNAL/"
                End If
            End If

            Dim IndexOfKeyString As Integer = 0

            ' "/CALLANIX/EXTERNAL/" contains "/EXTERNAL/". A search for "/EXTERNAL/" also matches a
            ' callanix URL, cutting just after "/callanix", so that folder is dropped from the result.
            If OldURL.ToUpper.Trim.Contains(KeyString) Then
                IndexOfKeyString = OldURL.ToUpper.Trim.IndexOf(KeyString)
            Else
                ' If the preferred key is absent, the other key is tried, and if neither occurs
                ' the method throws.
                If KeyString = "/EXTERNAL/" Then
                    KeyString = "/CALLANIX/EXTERNAL/"
                ElseIf KeyString = "/CALLANIX/EXTERNAL/" Then
                    KeyString = "/EXTERNAL/"
                Else
                    Throw New Exception("Key string not recognized calling GetNewWebServiceURL.")
                End If

                If OldURL.ToUpper.Trim.Contains(KeyString) Then
                    IndexOfKeyString = OldURL.ToUpper.Trim.IndexOf(KeyString)
                Else
                    Throw New Exception("Key string not found calling GetNewWebServiceURL.")
                End If
            End If

            ' IndexOf is zero-based and Mid is one-based, hence the +1. For example, OldURL
            ' "old/Callanix/External/Svc.asmx" with key "/EXTERNAL/" gives index 12, so Mid
            ' returns "/External/Svc.asmx" and the result is NewWebRoot & "/external/svc.asmx".
            ReturnString = NewWebRoot & Mid(OldURL, IndexOfKeyString + 1).ToLower
            Dim PrimaryURLAttempt As String = ReturnString

            ' When the first URL answers 404, the callanix folder is toggled and tried once. If
            ' that also fails, both attempts are reported.
            If IsWebServiceURLValid(ReturnString) = False Then
                ' This test looks at the whole candidate, NewWebRoot included, to decide whether
                ' to strip the callanix segment or insert it.
                If ReturnString.ToUpper.Trim.Contains("/CALLANIX/EXTERNAL/") Then
                    ReturnString = NewWebRoot & Mid(OldURL, IndexOfKeyString + 1).ToLower.Replace("/callanix/", "")
                Else
                    ReturnString = NewWebRoot & "/callanix" & Mid(OldURL, IndexOfKeyString + 1).ToLower
                End If

                If IsWebServiceURLValid(ReturnString) = False Then
                    Throw New Exception("Error trying to connect to webservices at:" & vbNewLine & PrimaryURLAttempt & vbNewLine & ReturnString)
                End If
            End If

            ' Lowercasing here also covers NewWebRoot, which the tail-only ToLower calls above
            ' leave as given.
            ReturnString = ReturnString.ToLower()
        Catch ex As Exception
            Throw ex
        End Try

        Return ReturnString
    End Function

    Public Function IsWebServiceURLValid(ByVal URL As String) As Boolean
        Dim ret As Boolean = False

        Try
            ' Any response that is read to the end counts as valid, and the body itself is
            ' discarded.
            Dim HTTPResponse As HttpWebResponse = DirectCast(HttpWebRequest.Create(URL).GetResponse(), HttpWebResponse)
            Dim sr As StreamReader = New StreamReader(HTTPResponse.GetResponseStream())
            Dim ResultHTML As String = sr.ReadToEnd()
            sr.Close()
            ret = True
        Catch wex As System.Net.WebException
            ' A 404 is recognised from the exception's message text, not its status code, and it
            ' returns False; every other WebException, such as a timeout or server error, is
            ' rethrown.
            If wex.Message.ToUpper.Trim.Contains("404") Then
                ' Skip
            Else
                Throw wex
            End If
        Catch ex As Exception
            Throw ex
        End Try

        Return ret
    End Function
End Class
