Imports System.Web

''' <summary>
''' URL text helpers.
''' </summary>
Public Class WC_URLUtilities

    Private Sub New()
    End Sub

    Public Shared Function URLEncode(ByVal Text As String) As String
        Return HttpUtility.UrlEncode(If(Text, ""))
    End Function

    Public Shared Function URLDecode(ByVal Text As String) As String
        Return HttpUtility.UrlDecode(If(Text, ""))
    End Function

    Public Shared Function IsValidAbsoluteURL(ByVal URL As String) As Boolean
        Return WC_WebUtilities.IsValidAbsoluteURL(URL)
    End Function

    ''' <summary>
    ''' A link to another site as it is saved: "http://" is put in front when it names no scheme.
    ''' An empty link stays empty.
    ''' </summary>
    Public Shared Function GetValidExternalURL(ByVal URL As String) As String
        If URL Is Nothing OrElse URL.Trim = "" Then Return ""
        Return WC_SystemURLManager.FormatURLForSave(URL.Trim)
    End Function

End Class
