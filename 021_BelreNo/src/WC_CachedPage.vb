Imports WelviNo
Imports System.Web
Imports System.IO.IsolatedStorage
Imports System.IO
Imports System.Data.SqlClient
Imports System
Imports System.Web.UI
Imports System.Threading

''' <summary>
''' Base page that answers from a gzip copy of its own output stored in the tmp folder. The copy is
''' used when it exists and was written no earlier than midnight at the start of yesterday.
''' Otherwise the page renders normally, and a fresh copy is stored for requests that are not
''' postbacks.
''' </summary>
Public Class WC_CachedPage
    Inherits System.Web.UI.Page

    Protected Sub Page_Init(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Init
        'Check if we have a cached version of this page and display it if it is less then 24 hours old
        If Not Me.IsPostBack AndAlso Me.HasCachedVersion Then
            ' Init runs before any control renders. Clearing the controls and closing the response
            ' makes the stored bytes the whole reply. Render later sees the same cached copy and
            ' writes nothing.
            Me.Controls.Clear()
            Response.WriteFile(Me.GetCacheFileZipFullPath)
            ' The file holds bytes written by WC_Compression.CompressFile, so the browser must be
            ' told to gunzip them.
            Response.AddHeader("Content-Encoding", "gzip")
            Response.Flush()
            Response.Close()
        End If

    End Sub

    Public Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not Me.IsPostBack Then
            If WC_ApplicationManager.ApplicationInstance.IsCALLANIXVersion2WebsiteImplementation Then
                ' Postbacks go to the URL as requested, including its query string, instead of the
                ' page's own path.
                Me.Form.Action = Request.RawUrl
            End If

        End If
    End Sub

    ''' <summary>
    ''' Returns "" when there is no HttpContext. Directory and name are cut to 255 characters before
    ''' ".htm" is added, so two URLs that agree in those 255 characters share one file.
    ''' </summary>
    Public Function GetCacheFileFullPath() As String
        Dim str_FullCacheFilePath As String = ""

        If Not Web.HttpContext.Current Is Nothing Then
            'All the cahced files go in the same directory.
            Dim str_CacheDirectory As String = HttpContext.Current.Server.MapPath("/external/wccontrols/tmp")
            'Use this as the file name, but make sure the file name is limited to a certain number of characters and has no invalid characters
            Dim URLAsFileName As String = Me.GetLegalFileName(HttpContext.Current.Request.RawUrl)

            'Generate the full file path and return it
            str_FullCacheFilePath = Strings.Left(str_CacheDirectory & "\" & URLAsFileName, 255) & ".htm"
        End If

        'Return the path
        Return str_FullCacheFilePath
    End Function

    ''' <summary>
    ''' Must build exactly the same name as GetCacheFileFullPath apart from the extension.
    ''' WriteCompressedHTMFile compresses one into the other.
    ''' </summary>
    Public Function GetCacheFileZipFullPath() As String
        Dim str_FullCacheFilePath As String = ""

        If Not Web.HttpContext.Current Is Nothing Then
            'All the cahced files go in the same directory.
            Dim str_CacheDirectory As String = HttpContext.Current.Server.MapPath("/external/wccontrols/tmp")
            'Use this as the file name, but make sure the file name is limited to a certain number of characters and has no invalid characters
            Dim URLAsFileName As String = Me.GetLegalFileName(HttpContext.Current.Request.RawUrl)

            'Generate the full file path and return it
            str_FullCacheFilePath = Strings.Left(str_CacheDirectory & "\" & URLAsFileName, 255) & ".htm_zip"


        End If

        'Return the path
        Return str_FullCacheFilePath
    End Function
    ''' <summary>
    ''' Builds the cache file name from a URL and also stores distance, address, latitude and
    ''' longitude query values in Session. Every path getter calls this, so every call updates those
    ''' session values. Cache-control parameters are skipped so they never produce a separate file.
    ''' </summary>
    Public Function GetLegalFileName(ByVal ProposedFileName As String) As String
        'Remove the querystring from the url.
        Dim str_Filename As New Text.StringBuilder(HttpUtility.UrlEncode(WC_QueryStringHelper.GetURLWithoutQueryString(ProposedFileName)).Replace("/", "_").Replace(".", "_"))
        If WC_QueryStringHelper.URLHasQueryStringParameters(ProposedFileName) Then
            Dim int_UnknownQuerystringCounter As Integer = 0
            Dim col_QueryString As Specialized.NameValueCollection = WC_QueryStringHelper.GetQueryStringCollection(ProposedFileName)
            For Each str As String In col_QueryString
                'Remove any query string values that do not affect the layout.
                If (str.ToLower.Trim <> "updatecachedpage" And str.ToLower.Trim <> "clearallcachedlayouts" And str.ToLower.Trim <> "clearcache") Then
                    If str.ToLower.Trim = "distance" Then
                        Session("Distance") = col_QueryString.Get(str)
                    ElseIf (str.ToLower.Trim = "address") Then
                        Dim GeoLocationManager As New WC_GeoLocationManager
                        Dim str_Address As String = GeoLocationManager.GetAddressFormattedForGoogleMapsAPI(col_QueryString.Get(str).Trim, "", "", "", "")
                        Session("StartLocationFullAddress") = str_Address
                    ElseIf str.ToLower.Trim = "latitude" Then
                        Session("StartLocationLat") = col_QueryString.Get(str)
                    ElseIf str.ToLower.Trim = "longitude" Then
                        Session("StartLocationLong") = col_QueryString.Get(str)
                    Else
                        ' Only the first letter of a parameter name is kept. The counter tells
                        ' parameters apart by position, so "?page=2&sort=name" adds
                        ' "_p0_20_s1_name1", and reordering the parameters changes the name.
                        Dim str_ParameterName As String = Left(str, 1) & int_UnknownQuerystringCounter.ToString
                        Dim str_ParameterValue As String = col_QueryString.Get(str) & int_UnknownQuerystringCounter.ToString
                        str_Filename.Append("_" & str_ParameterName & "_" & str_ParameterValue)
                        int_UnknownQuerystringCounter += 1
                    End If


                End If
            Next
        End If
        'Special cases for search, category, and results pages with a single distance paremeter
        If Not Session("Distance") Is Nothing Then
            'Get the distance from the session variable
            Dim str_Distance As String = "0"
            ' An empty distance counts as "0", which adds nothing to the name. Because the value
            ' comes from Session, it also applies to later requests in the same session that carry
            ' no distance parameter.
            If Session("Distance").ToString.Trim <> "" Then
                str_Distance = Session("Distance").ToString
            End If

            'If the distance was provided, include it in the name.
            If str_Distance <> "0" Then
                'Only pages that can change based on the distance are the Search and Results page (in the sorting results by distance from listings mode)
                Dim str_URL As String = Web.HttpContext.Current.Request.Url.ToString.ToLower.Trim
                ' Only these pages vary by distance. For example, distance 10 with latitude "45.5"
                ' adds "_ds_d10_lat455". "_ds" is added only once, even if the name already holds
                ' it.
                If str_URL.Contains("/search.aspx") Or str_URL.Contains("/categories.aspx") Or str_URL.Contains("/results.aspx") Then
                    'Add the indicator that this filename will be used to store a distance swarch to the 
                    If Not str_Filename.ToString.Contains("_ds") Then str_Filename.Append("_ds")

                    str_Filename.Append("_d" & str_Distance.ToString)

                    'The Latitude and Longitude values have a "_" and them "-" in it which messes up the file names, so lets handle those seperatly
                    If Not Session("StartLocationLat") Is Nothing Then
                        ' Dots are removed, so "45.5" and "4.55" give the same piece of the name.
                        Dim str_Lat As String = Session("StartLocationLat").Trim.Replace(".", "")
                        If str_Lat <> "" Then str_Filename.Append("_lat" & str_Lat)

                    End If

                    If Not Session("StartLocationLong") Is Nothing Then
                        Dim str_Long As String = Session("StartLocationLong").Trim.Replace(".", "")
                        If str_Long <> "" Then str_Filename.Append("_lng" & str_Long)
                    End If
                End If
            End If
        End If


        ' Keeps the last 235 characters, so the query-derived suffix survives and the front of the
        ' path is dropped on long URLs.
        Return Microsoft.VisualBasic.Right(str_Filename.ToString, 235)
    End Function

    ''' <summary>
    ''' A postback, or UpdateCachedPage=true, always forces a fresh render, which Render then
    ''' stores. A copy is valid from the time it was written until midnight at the end of the next
    ''' day, which can be close to 48 hours.
    ''' </summary>
    Public Function HasCachedVersion() As Boolean
        'Return true if the cached file exists and the last write time was before the cahce invalidation date (today)
        Dim bol_HasCachedVersion As Boolean = False
        If Me.IsPostBack Then
            'No caching on post back
            Return False
        ElseIf CBool(WC_QueryStringHelper.GetQueryStringParameterValueIfExists("UpdateCachedPage", WC_QueryStringHelper.ExpectedType.BooleanType, "")) Then
            'No caching if page is explicity set to update cache
            Return False
        Else
            Dim str_FullCacheFilePath As String = Me.GetCacheFileZipFullPath
            Dim file As New FileInfo(str_FullCacheFilePath)

            'Check if file exists and return TRUE if does and FALSE of does not
            If file.Exists Then
                'IF cached version does exists lets check if the last time it was created is before the cache invalidation date which is yesterday
                If DateTime.Compare(DateTime.Today.AddDays(-1), file.LastWriteTime) > 0 Then
                    'Cached page needs to be deleted as it is at least a day out of date
                    Me.ClearCachedPages()
                Else
                    'Cached page does exist and is no older then a day old so we can use it 
                    bol_HasCachedVersion = True
                End If
            End If
            Return bol_HasCachedVersion
        End If
    End Function

    ''' <summary>
    ''' Leaves the decompressed .htm file on disk next to the zip.
    ''' </summary>
    Public Function GetCachedVersionHTML() As String
        'Decompress the file
        WC_Compression.DecompressFile(Me.GetCacheFileZipFullPath, Me.GetCacheFileFullPath)
        Dim str_HTML As String = My.Computer.FileSystem.ReadAllText(Me.GetCacheFileFullPath)

        Return str_HTML
    End Function


    Public Sub WriteCompressedHTMFile(ByVal HTML As String)
        'Write the file as htm then compress it. The decompression method requires the file to have an htm extension 
        My.Computer.FileSystem.WriteAllText(Me.GetCacheFileFullPath, HTML, False)
        WC_Compression.CompressFile(Me.GetCacheFileFullPath, Me.GetCacheFileZipFullPath)
        ' Only the compressed copy is kept. ClearCachedPages also removes any .htm files that were
        ' left behind.
        My.Computer.FileSystem.DeleteFile(Me.GetCacheFileFullPath)
    End Sub

    Public Sub ClearCachedPages(Optional ByVal UpdateImportedSiteTemplates As Boolean = False)
        'Delete every file in the tmp folder
        Dim di As New DirectoryInfo(HttpContext.Current.Server.MapPath("/external/wccontrols/tmp/"))

        ' Master page themes are updated before any cache file is deleted.
        If UpdateImportedSiteTemplates Then
            'Update the imported site templates now
            WC_MasterPageManager.UpdateMasterPageThemes()

        End If

        Dim zipFiles() As IO.FileInfo
        zipFiles = di.GetFiles("*.htm_zip")
        For Each fi As IO.FileInfo In zipFiles
            Me.DeleteSharedNetworkFile(fi, 2, 1000)
        Next
        Dim filePaths() As FileInfo = di.GetFiles("*.htm")
        For Each fi As FileInfo In filePaths
            Me.DeleteSharedNetworkFile(fi, 2, 1000)

        Next
    End Sub

    ''' <summary>
    ''' The loop always runs count times. Errors while deleting are ignored. Only a failed open
    ''' waits msecTimeOut ms, so count 2 and 1000 ms means at most about 2 seconds of waiting.
    ''' </summary>
    Public Sub DeleteSharedNetworkFile(ByVal fileInfo As FileInfo, ByVal count As Integer, ByVal msecTimeOut As Integer)
        For Index = 0 To count - 1
            Try
                ' try open the file with read/write and delete access.
                Using stream = New FileStream(fileInfo.FullName, FileMode.OpenOrCreate,
                 FileAccess.ReadWrite, FileShare.Delete)
                    ' After successfully opening the file, delete it.  
                    ' Deleting the file while it is held open by the stream
                    ' marks it for deletion in the file system, then we close it.
                    ' When there are other processes accessing the file, subsequent
                    ' open operations will fail with The file has been marked for
                    ' deletion in the file system... error message. open succeeds,
                    ' the actual file is not deleted from disk (including while the file 
                    ' is open in another process) until the final file handle is 
                    ' closed, preventing the specified error. Any other process reading
                    ' the file gets a FileNotFoundException while the file is marked
                    ' for deletion, but is not removed, until the last handle is closed.
                    Try
                        If fileInfo.Exists Then
                            fileInfo.Delete()
                        End If
                    Catch ex As Exception
                    End Try
                End Using
            Catch ex As Exception
                Thread.Sleep(msecTimeOut)
            End Try
        Next
    End Sub

    Protected Overrides Sub Render(ByVal writer As System.Web.UI.HtmlTextWriter)

        ' Skipped when a cached copy exists, because Page_Init has already sent it.
        If Not HasCachedVersion() Then
            Using sw As New MemoryStream
                Using tw As New StreamWriter(sw)
                    Dim hw As New HtmlTextWriter(tw)
                    ' Renders into memory so the same markup can be both stored and written to the
                    ' response.
                    MyBase.Render(hw)
                    hw.Flush()
                    ' Rewinds after flushing so the reader starts at the first byte.
                    sw.Position = 0
                    Using sr As New StreamReader(sw)
                        Dim rendered As String = sr.ReadToEnd()
                        ' Postback output is never stored.
                        If Not Page.IsPostBack Then Me.WriteCompressedHTMFile(rendered)
                        Response.Write(rendered)
                        sr.Close()
                    End Using
                End Using

            End Using
        End If




    End Sub


End Class
