Imports System.Web

Public Class WC_SEO

    Private mary_SearchEngineWebsites As New ArrayList

    Public Sub New()
        Me.mary_SearchEngineWebsites.Add("google.com")
        Me.mary_SearchEngineWebsites.Add("yahoo.com")
        Me.mary_SearchEngineWebsites.Add("live.com")
    End Sub

    ''' <summary>
    ''' Returns true if the referring page was a search engine webpage.
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function IsReferringPageASearchEngine() As Boolean
        Dim bol_IsSearchEngine As Boolean = False
        Dim str_ReferingURL As String = ""

        Try
            Dim requestContext As HttpContext = System.Web.HttpContext.Current
            If requestContext Is Nothing Then
            ElseIf requestContext.Request.UrlReferrer Is Nothing Then
                'Page was diretly enterd in addresbox, so it was not referred by anything
            Else
                ' Only the host is compared; the referrer's path and query are ignored.
                str_ReferingURL = requestContext.Request.UrlReferrer.Host
                'Loop through arraylist and see if requesting url contains any of the search engine website urls (google.com, yahoo.com, live.com etc...), if it does, return true.
                For Each str_SearchEngineWebsite As String In Me.mary_SearchEngineWebsites
                    If str_ReferingURL.ToLower.Trim.Contains(str_SearchEngineWebsite.ToLower.Trim) Then
                        bol_IsSearchEngine = True
                        Exit For
                    End If
                Next
            End If

        Catch ex As Exception
            Throw ex
        End Try

        Return bol_IsSearchEngine
    End Function


    ''' <summary>
    ''' Returns "" when no listing has this ID. With Top 1, the loop body runs at most once. The
    ''' result has the category/name shape of GetListingCanonicalLink, with no leading slash.
    ''' </summary>
    Public Shared Function GetCanonicalLink(ByVal ListingID As Integer) As String
        Dim str_CanonicalURL As String = ""
        Dim WC_Data As New WC_Data("")
        Dim str_SQL As String = "Select Top 1 ListingCategory_Category, ProperDisplayName From Listing_View Where Listing_ListingID=" & ListingID.ToString
        WC_Data.OpenDataReader(str_SQL, CommandType.Text, Nothing)
        While WC_Data.DataReader.Read
            str_CanonicalURL = WC_URLRewriteManager2.GetURLSafeStringWithSpaceCharacterReplacement(WC_Data.DataReader.GetString(0).Trim) & "/" & WC_URLRewriteManager2.GetURLSafeStringWithSpaceCharacterReplacement(WC_Data.DataReader.GetString(1).Trim)
        End While
        ' The reader is closed before the data object is disposed.
        WC_Data.CloseDataReader()
        WC_Data.Dispose()

        Return str_CanonicalURL
    End Function

End Class
