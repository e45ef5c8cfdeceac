''' <summary>
''' Gathers one shared download address for each of several browser families, along with an enum
''' that numbers those families. The fields are Public Shared and not ReadOnly, so any code can
''' reassign them for the whole application.
''' </summary>
Public Class WC_Browser

#Region "Internet Explorer Variables"
    Public Shared InternetExplorerDownloadURL As String = "http://windows.microsoft.com/en-US/internet-explorer/download-ie"
#End Region

#Region "Firefox Variables"
    Public Shared FirefoxDownloadURL As String = "http://www.mozilla.org/en-US/firefox/new/"
#End Region

#Region "Chrome Variables"
    Public Shared ChromeDownloadURL As String = "https://www.google.com/intl/en/chrome/browser/"
#End Region

#Region "Safari Variables"
    Public Shared SafariDownloadURL As String = ""
#End Region

#Region "Opera Variables"
    Public Shared OperaDownloadURL As String = "http://www.opera.com/download/"
#End Region

#Region " BrowserType Enums"
    ''' <summary>
    ''' The values are written out explicitly, so reordering the members keeps each family's number.
    ''' Mozilla has a number but no download field above.
    ''' </summary>
    Public Enum BrowserTypeEnum As Integer
        IE = 0
        Firefox = 1
        Chrome = 2
        Safari = 3
        Opera = 4
        Mozilla = 5
    End Enum
#End Region
End Class
