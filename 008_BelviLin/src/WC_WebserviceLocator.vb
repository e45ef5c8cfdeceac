Option Strict On
Option Explicit On

Imports System
Imports System.Web.Services
Imports System.Globalization
Imports System.Threading

''' <summary>
''' Class provides functionality and methods for connecting/pointing the PLC to the correct web service URLs
''' </summary>
Public Class WC_WebserviceLocator

    ''' <summary>
    ''' This changes the culture of the calling thread for all code that runs on it later, not only
    ''' for this object. The change stays in effect after the locator is gone.
    ''' </summary>
    Public Sub New()
        'Sets current thread to English
        Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
    End Sub

    ''' <summary>
    ''' Sets the default web services URLs
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWebServiceURLs(Optional ByVal UseOppositeWebServiceDirectoryIndicator As Boolean = False)
        Dim str_WSURL As String

        Try
            'Get new URL
            If WC_ApplicationManager.ApplicationInstance.SSL_HTTPS_URL.Trim <> "" Then
                str_WSURL = WC_ApplicationManager.ApplicationInstance.SSL_HTTPS_URL.Trim
            Else
                ' This fallback root is used when SSL_HTTPS_URL is empty or only whitespace. The
                ' root must not end with "/", or the appended path would give a double slash.
                str_WSURL = "https://services.example"
            End If
            str_WSURL = str_WSURL & "/external/wcwebservices/wcinternalservice.asmx"
            WC_ApplicationManager.ApplicationInstance.WCInternalService().Url = str_WSURL
            ' Timeout is in milliseconds: 360000 is 6 minutes.
            WC_ApplicationManager.ApplicationInstance.WCInternalService().Timeout = 360000
            ' SecurityProtocol applies to the whole process. Every later HTTPS connection in the
            ' application is limited to TLS 1.0, 1.1 and 1.2, not just this service.
            System.Net.ServicePointManager.SecurityProtocol = Net.SecurityProtocolType.Tls12 Or Net.SecurityProtocolType.Tls11 Or Net.SecurityProtocolType.Tls

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Function GetNewWebServiceURL(ByVal NewWebRoot As String, ByVal OldURL As String, Optional ByVal UseOppositeWebServiceDirectoryIndicator As Boolean = False) As String
        Dim KeyString As String, KeyStringLocation As Integer
        Dim NewURL As String, OldURLOriginal As String
        Dim str_NewURL, str_OldURL As String

        NewURL = OldURL 'Set return value and just return that if an error occurs

        Try
            'We will call web service with new (if exists in NewWebPath), and if a 404 error (i.e., URL invalid) return old URL (from web.config file)
            str_NewURL = NewWebRoot
            str_OldURL = OldURL
            KeyString = ""
            ' The indicator swaps which marker is tried first. Without it, the marker follows
            ' WebsiteRootIsCALLANIXFolder.
            If Not UseOppositeWebServiceDirectoryIndicator Then
                If BelviLin.WC_ApplicationManager.ApplicationInstance.WebsiteRootIsCALLANIXFolder Then
                    KeyString = "/EXTERNAL/"
                Else
                    KeyString = "/CALLANIX/EXTERNAL/"
                End If
            Else
                If Not WC_ApplicationManager.ApplicationInstance.WebsiteRootIsCALLANIXFolder Then
                    KeyString = "/EXTERNAL/"
                Else
                    KeyString = "/CALLANIX/EXTERNAL/"
                End If
            End If
            KeyStringLocation = 0
            If OldURL.ToUpper.Trim.Contains(KeyString) Then 'Find location of "EXTERNAL" sub directory path in old url so can replace directories in webroot/path with this old path
                KeyStringLocation = OldURL.ToUpper.Trim.IndexOf(KeyString)
            Else
                ' If the first marker is missing, the other one is tried. An error is raised only
                ' when neither occurs in OldURL.
                Select Case KeyString
                    Case "/EXTERNAL/"
                        KeyString = "/CALLANIX/EXTERNAL/"
                    Case "/CALLANIX/EXTERNAL/"
                        KeyString = "/EXTERNAL/"
                    Case Else
                        Throw New Exception("Key string not recognized calling GetNewWebServiceURL.")
                End Select
                If OldURL.ToUpper.Trim.Contains(KeyString) Then 'Find location of "EXTERNAL" sub directory path in old url so can replace directories in webroot/path with this old path
                    KeyStringLocation = OldURL.ToUpper.Trim.IndexOf(KeyString)
                Else
                    Throw New Exception("Key string not found calling GetNewWebServiceURL.")
                End If
            End If
            'Set
            str_NewURL = NewWebRoot + Mid(OldURL, KeyStringLocation + 1).ToLower
            ' This is kept so the error message can list both URLs that were attempted.
            OldURLOriginal = str_NewURL
            'Now check if this URL is valid. If so, return this url. If not, check for the URL with or without "/CALLANIX"
            If Not IsWebServiceURLValid(str_NewURL) Then
                ' The second attempt flips the /callanix segment: it is removed when present and added
                ' when absent.
                If str_NewURL.ToUpper.Trim.Contains("/CALLANIX/EXTERNAL/") Then
                    str_NewURL = NewWebRoot + Mid(OldURL, KeyStringLocation + 1).ToLower.Replace("/callanix/", "")
                Else
                    str_NewURL = NewWebRoot + "/callanix" + Mid(OldURL, KeyStringLocation + 1).ToLower
                End If
                If Not IsWebServiceURLValid(str_NewURL) Then
                    Throw New Exception("Error trying to connect to webservices at:" & vbCrLf & OldURLOriginal & vbCrLf & str_NewURL)
                End If
            End If
            ' The whole URL is returned in lower case, including the host and any query text.
            NewURL = str_NewURL.ToLower
        Catch ex As Exception
            Throw ex
        End Try

        Return NewURL
    End Function

    Public Function IsWebServiceURLValid(ByVal URL As String) As Boolean
        Dim boo_Return As Boolean = False
        Dim request As System.Net.HttpWebRequest
        Dim response As System.Net.HttpWebResponse = Nothing
        Dim reader As System.IO.StreamReader

        Try
            'Create the request object.
            request = DirectCast(System.Net.WebRequest.Create(URL), System.Net.HttpWebRequest)
            'Get response from web service.
            response = DirectCast(request.GetResponse(), System.Net.HttpWebResponse)
            'Put the contents of the response into a string.
            reader = New System.IO.StreamReader(response.GetResponseStream)
            reader.ReadToEnd()
            reader.Close()
            boo_Return = True

        Catch wex As System.Net.WebException
            ' A 404 is detected from the message text, not the status code, and gives False. Any
            ' other failure propagates to the caller.
            If Not wex.Message.ToUpper.Trim.Contains("404") Then 'Only throw error if not a 404 type error
                Throw wex
            End If
        Catch ex As Exception
            Throw ex
        End Try

        Return boo_Return
    End Function

End Class
