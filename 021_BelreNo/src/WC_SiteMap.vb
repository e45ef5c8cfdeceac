' Builds a site map of listing categories and of listings within them from Listing_View. It
' renders the map as sitemaps.org XML and as an HTML admin table with cache-refresh links, and
' writes the XML to a file under the web root. GetSiteMapData is the data source: it fills one
' table with category rows and listing rows, then computes each row's relative URL. GetSiteMapXML
' and GetSiteMapHTML each call it afresh and sort by URL, while GetSiteMapXLS builds an XSLT
' stylesheet that turns such a sitemap into a list of links. The path helpers map fixed
' root-relative paths through the current HTTP request.
Imports WelviNo
Imports System.Data.SqlClient
Imports System.Text
Imports System.Web

Public Class WC_SiteMap
    ''' <summary>
    ''' Two queries fill the same table with identical column lists: first one row per category
    ''' (Category 1), then one row per category and display name (Listing 1). Grouping with Max
    ''' keeps the latest change date. Each source row's DateChanged is the later of
    ''' Listing_DateChanged and Profile_DateChanged; when either is NULL the comparison is not true,
    ''' so Profile_DateChanged is taken.
    ''' </summary>
    Public Function GetSiteMapData() As DataTable
        Dim DAL As New WC_Data("")
        DAL.ValidateSQLExpression = False
        Dim SQLExpression As String

        ' URL is selected as an empty placeholder so the column exists, and the loop below fills
        ' it. Because ProperDisplayName is the constant '' here, the grouping collapses all
        ' listings of a category into one row.
        SQLExpression = "; with tmp_Data as ( " &
                "Select URL = '', Category = 1, Listing=0, ListingCategory_Category, ProperDisplayName = '', " &
                "DateChanged = CASE WHEN Listing_DateChanged > Profile_DateChanged THEN Listing_DateChanged Else Profile_DateChanged END " &
                "From Listing_View Where ListingCategory_Category != '' " &
                ") Select URL, Category, Listing, ListingCategory_Category, ProperDisplayName, DateChanged = Max(DateChanged) " &
                "From tmp_Data Group By URL, ListingCategory_Category, ProperDisplayName, Category, Listing"


        Dim DT As New DataTable("SiteMap")
        DAL.GetDataAdapter(SQLExpression, Nothing, Nothing, CommandType.Text, Nothing).Fill(DT)

        ' Rows with an empty ProperDisplayName are excluded, so every listing row can form a
        ' two-segment URL.
        SQLExpression = "; with tmp_Data as ( " &
                "Select URL = '', Category = 0, Listing=1, ListingCategory_Category, ProperDisplayName, " &
                "DateChanged = CASE WHEN Listing_DateChanged > Profile_DateChanged THEN Listing_DateChanged Else Profile_DateChanged END " &
                "From Listing_View Where ListingCategory_Category != '' And ProperDisplayName != '' " &
                ") Select URL, Category, Listing, ListingCategory_Category, ProperDisplayName, DateChanged = Max(DateChanged) " &
                "From tmp_Data Group By URL, ListingCategory_Category, ProperDisplayName, Category, Listing"

        ' This second Fill appends to the rows of the first because the column names match.
        DAL.GetDataAdapter(SQLExpression, Nothing, Nothing, CommandType.Text, Nothing).Fill(DT)

        Dim Row As DataRow

        ' Category 1 rows get /category, and listing rows get /category/name, with each segment
        ' passed through the URL-safe conversion of WC_URLRewriteManager2.
        For Each Row In DT.Rows
            Row.BeginEdit()
            If CInt(Row("Category")) = 1 Then
                Row("URL") = "/" & WC_URLRewriteManager2.GetURLSafeStringWithSpaceCharacterReplacement(Row("ListingCategory_Category").ToString)
            Else
                Row("URL") = "/" & WC_URLRewriteManager2.GetURLSafeStringWithSpaceCharacterReplacement(Row("ListingCategory_Category").ToString) & "/" & WC_URLRewriteManager2.GetURLSafeStringWithSpaceCharacterReplacement(Row("ProperDisplayName").ToString)
            End If
            Row.EndEdit()
        Next
        Return DT

    End Function

    ''' <summary>
    ''' Writes each row as a url element with its loc and a lastmod date inside a urlset in the
    ''' sitemaps.org 0.9 namespace. Every entry gets the same monthly changefreq and 0.5 priority.
    ''' </summary>
    Public Function GetSiteMapXML() As String
        Dim XML = New StringBuilder("")
        Dim Q As String = ControlChars.Quote
        XML.Append("<?xml version=" & Q & "1.0" & Q & " encoding=" & Q & "UTF-8" & Q & "?>")
        Dim HostName As String = WC_ApplicationManager.ApplicationInstance.WebRoot
        XML.Append(ControlChars.CrLf & "<urlset xmlns=" & Q & "http://www.sitemaps.org/schemas/sitemap/0.9" & Q & ">")
        Dim DT As DataTable = GetSiteMapData()
        ' Sorting the default view orders the output by URL without reordering the table's rows.
        DT.DefaultView.Sort = " URL ASC"

        For Each RowView As DataRowView In DT.DefaultView
            Dim DateChangedDateTime As DateTime = CDate(RowView("DateChanged"))
            Dim Year As String = DateChangedDateTime.Year.ToString
            Dim Month As String = DateChangedDateTime.Month.ToString
            Dim Day As String = DateChangedDateTime.Day.ToString
            ' Month and day are zero-padded to give YYYY-MM-DD; for example, month 3 and day 7
            ' become 03 and 07.
            If Month.Length = 1 Then Month = "0" & Month
            If Day.Length = 1 Then Day = "0" & Day

            XML.Append(ControlChars.CrLf & Chr(9) & "<url>")
            ' HtmlEncode escapes characters such as & and < in the URL so the loc text stays
            ' well-formed XML; HostName is prepended as it stands.
            XML.Append(ControlChars.CrLf & Chr(9) & Chr(9) & "<loc>" & HostName & HttpUtility.HtmlEncode(RowView("URL").ToString) & "</loc>")
            XML.Append(ControlChars.CrLf & Chr(9) & Chr(9) & "<lastmod>" & Year & "-" & Month & "-" & Day & "</lastmod>")
            XML.Append(ControlChars.CrLf & Chr(9) & Chr(9) & "<changefreq>monthly</changefreq>")
            XML.Append(ControlChars.CrLf & Chr(9) & Chr(9) & "<priority>0.5</priority>")
            XML.Append(ControlChars.CrLf & Chr(9) & "</url>")
        Next
        XML.Append(ControlChars.CrLf & "</urlset>")
        Return XML.ToString

    End Function
    ''' <summary>
    ''' Returns an XSLT 1.0 stylesheet whose root template emits an html page with one list item per
    ''' sitemap:url, each linking to its loc. The xsl and sitemap prefixes are declared as
    ''' attributes in the xmlns namespace, so the for-each, {sitemap:loc} and value-of expressions
    ''' resolve against the sitemaps.org namespace. ToString gives indented markup without an XML
    ''' declaration.
    ''' </summary>
    Public Function GetSiteMapXLS() As String
        Dim rootNode As XElement
        rootNode = New XElement(XName.Get("stylesheet", "http://www.w3.org/1999/XSL/Transform"))
        rootNode.Add(
            New XAttribute(XName.Get("xsl", "http://www.w3.org/2000/xmlns/"), "http://www.w3.org/1999/XSL/Transform"))
        rootNode.Add(
            New XAttribute(XName.Get("sitemap", "http://www.w3.org/2000/xmlns/"), "http://www.sitemaps.org/schemas/sitemap/0.9"))
        rootNode.Add(
            New XAttribute(XName.Get("version"), "1.0"))


        rootNode.Add(
            New XElement(XName.Get("template", "http://www.w3.org/1999/XSL/Transform"),
                          New XAttribute(XName.Get("match"), "/"),
                          New XComment(vbCrLf & "    This XSL requires the new recommended namespace:" & _
                                        vbCrLf & "    http://www.sitemaps.org/schemas/sitemap/0.9  " & _
                                        vbCrLf & "  "),
                          New XElement(XName.Get("html"),
                                        New XElement(XName.Get("head"),
                                                      ""
                                                      ),
                                        New XElement(XName.Get("body"),
                                                      New XElement(XName.Get("ul"),
                                                                    New XElement(XName.Get("for-each", "http://www.w3.org/1999/XSL/Transform"),
                                                                                  New XAttribute(XName.Get("select"), "sitemap:urlset/sitemap:url"),
                                                                                  New XElement(XName.Get("li"),
                                                                                                New XElement(XName.Get("a"),
                                                                                                              New XAttribute(XName.Get("href"), "{sitemap:loc}"),
                                                                                                              New XElement(XName.Get("value-of", "http://www.w3.org/1999/XSL/Transform"),
                                                                                                                            New XAttribute(XName.Get("select"), "sitemap:loc")
                                                                                                                            )
                                                                                                              )
                                                                                                )
                                                                                  )
                                                                    )
                                                      )
                                        )
                          )
              )


        Return rootNode.ToString
    End Function

    ''' <summary>
    ''' Builds a two-column table sorted by URL; rows other than categories are indented with eight
    ''' non-breaking spaces so they sit under their category.
    ''' </summary>
    Public Function GetSiteMapHTML() As String
        Dim HTML = New StringBuilder("")
        Dim Q As String = ControlChars.Quote
        Dim DT As DataTable = GetSiteMapData()
        DT.DefaultView.Sort = " URL ASC "
        HTML.Append("<table>")
        For Each RowView As DataRowView In DT.DefaultView
            HTML.Append("<tr>")
            HTML.Append("<td>")
            Dim DisplayURL As String = RowView("URL").ToString
            If CInt(RowView("Category")) <> 1 Then HTML.Append("&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;")
            ' The href keeps the URL as built, while the link text is URL-decoded for display, so
            ' escapes such as %20 show as their characters.
            HTML.Append("<a href=" & Q & DisplayURL & Q & ">" & HttpUtility.UrlDecode(DisplayURL) & "</a>")

            HTML.Append("</td>")

            HTML.Append("<td>")
            ' The second column links to the same URL with UpdateCachedPage=True appended as a
            ' query string parameter.
            HTML.Append("<a href=" & Q & WC_QueryStringHelper.AppendQueryStringParameterToURL(DisplayURL, "UpdateCachedPage", "True") & Q & ">update cache</a>")
            HTML.Append("</td>")

            HTML.Append("</tr>")
        Next
        HTML.Append("</table>")
        Return HTML.ToString

    End Function
    ''' <summary>
    ''' MapPath goes through HttpContext.Current, so this and GetSiteMapXSLLocalFilePath work only
    ''' while a request is being handled; outside one, Current is Nothing and the call throws.
    ''' </summary>
    Public Function GetSiteMapXMLLocalFilePath() As String
        Return HttpContext.Current.Server.MapPath(GetSiteMapXMLRootRelativeFilePath)
    End Function

    Public Function GetSiteMapXMLRootRelativeFilePath() As String
        Return "/external/wccontrols/tmp/sitemap.xml"
    End Function
    Public Function GetSiteMapXSLLocalFilePath() As String
        Return HttpContext.Current.Server.MapPath(GetSiteMapXSLRootRelativeFilePath)
    End Function

    Public Function GetSiteMapXSLRootRelativeFilePath() As String
        Return "/external/wccontrols/tmp/sitemap.xsl"
    End Function

    ''' <summary>
    ''' Regenerates the sitemap XML from the database and overwrites the file at
    ''' GetSiteMapXMLLocalFilePath, since append is passed as False.
    ''' </summary>
    Public Sub WriteSiteMapXMLtoFile(Optional ByVal IncludeXLSStyleSheet As Boolean = False)
        Dim Content As String = GetSiteMapXML()
        Dim FilePath As String = GetSiteMapXMLLocalFilePath()
        My.Computer.FileSystem.WriteAllText(FilePath, Content, False)
    End Sub

End Class
