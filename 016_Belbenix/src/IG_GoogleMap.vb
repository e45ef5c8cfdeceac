' Geocodes a postal address through the Google geocoding web service, and builds a self-contained
' HTML page that plots many locations on a Google Maps version 2 map. GetLongitudeLatitude returns
' a comma-joined coordinate pair. GetLatitudeLongitude reverses that pair into the longitude-first
' order used by the addMarker calls that GetMapHTML emits. BuildNameAddress produces the quoted
' info-window text for one marker. GetMapHTML takes parallel lists of coordinate strings, those
' texts, and member and prospect flags, matched by position.
Imports Newtonsoft.Json
Imports System.Text
Imports System.Threading
Imports System.Globalization

Public Class IG_GoogleMap
    ''' <summary>
    ''' Setting the culture here changes it for the whole calling thread, not just this object, and
    ''' it stays after the object is gone. Numbers formatted later on that thread use a period as
    ''' the decimal separator.
    ''' </summary>
    Sub New()
        'This sub defines us and then defines us to the US as this causes havoc when saving to the database.
        Thread.CurrentThread.CurrentCulture = New CultureInfo("en-US")
    End Sub
#Region "Methods"

    ''' <summary>
    ''' Sends one geocoding request, and any failure, network errors included, reaches the caller.
    ''' Address1, City, State and Zip are joined with commas and URL-encoded, so "1 Main St",
    ''' "Springfield", "IL", "62701" becomes address=1+Main+St%2cSpringfield%2cIL%2c62701. Returns
    ''' "" when the response has neither a point nor a location table.
    ''' </summary>
    Public Function GetLongitudeLatitude(ByVal Address1 As String, ByVal Address2 As String, ByVal City As String, ByVal State As String, ByVal Zip As String) As String
        'The geocoding documentation used to write this code can be found on the following site
        'http://code.google.com/apis/maps/documentation/geocoding/
        Dim strGoogleMapUri As String = ""

        Try
            Dim strAddress As String = System.Web.HttpUtility.UrlEncode(Address1 & "," & City & "," & State & "," & Zip)
            Dim strRequestUri As String = "http://maps.googleapis.com/maps/api/geocode/xml?address=" & strAddress
            Dim Request As Net.WebRequest = Net.WebRequest.Create(strRequestUri)
            Dim Response As Net.WebResponse = Nothing
            Dim Reader As IO.StreamReader = Nothing
            Dim Address As String = String.Empty
            ' The raw response text is saved to a fixed file name in the temp folder, replacing
            ' earlier content, and is then parsed back from that file.
            Dim strFile As String = IO.Path.GetTempPath() & "\WCGoogleCoordinates.xml"
            Response = Request.GetResponse()
            Reader = New IO.StreamReader(Response.GetResponseStream(), System.Text.Encoding.Default)
            Address = Reader.ReadToEnd()
            Reader.Close()
            My.Computer.FileSystem.WriteAllText(strFile, Address, False)
            Dim ds As New DataSet()
            Dim strCoordinateString As String = ""
            ' DataSet.ReadXml infers one table per nested element name, which is why the result
            ' can be found below by the names point and location. DTD processing is prohibited, so
            ' a DOCTYPE in the response makes reading throw instead of being processed.
            Using xmlReader As System.Xml.XmlReader = System.Xml.XmlReader.Create(strFile, New System.Xml.XmlReaderSettings With {.DtdProcessing = System.Xml.DtdProcessing.Prohibit, .XmlResolver = Nothing})
                ds.ReadXml(xmlReader)
            End Using
            If ds.Tables("point") IsNot Nothing Then
                ' Only the first row is used if several matches come back. The value is split on
                ' commas and the second part is put first, so "10.5,20.25,0" yields "20.25,10.5"
                ' and the third part is dropped.
                strCoordinateString = ds.Tables("point").Rows(0)("coordinates").ToString
                Dim aryCoords() As String
                Dim strCoord As String
                Dim strX As String = ""
                Dim strY As String = ""
                Dim strZ As String = ""
                Dim intI As Integer = 0
                aryCoords = strCoordinateString.Split(",".ToCharArray)
                For Each strCoord In aryCoords
                    intI += 1
                    Select Case intI
                        Case 1
                            strX = strCoord
                        Case 2
                            strY = strCoord
                        Case 3
                            strZ = strCoord
                    End Select
                Next
                strGoogleMapUri = strY & "," & strX
            ElseIf ds.Tables("location") IsNot Nothing Then
                Dim strLat As String = ""
                Dim strLong As String = ""
                strLat = ds.Tables("location").Rows(0)("lat").ToString
                strLong = ds.Tables("location").Rows(0)("lng").ToString
                strGoogleMapUri = strLat & "," & strLong
            End If
        Catch ex As Exception
            Throw ex
        Finally

        End Try
        Return strGoogleMapUri

    End Function

    ''' <summary>
    ''' Swaps the first two comma-separated parts: "39.76,-86.43" becomes "-86.43,39.76". Blank,
    ''' whitespace-only or Nothing input returns "". A single value such as "5" returns ",5". Parts
    ''' after the second are ignored, and parts are not trimmed.
    ''' </summary>
    Public Function GetLatitudeLongitude(ByVal strLongitudeLatitude As String) As String
        Dim strLatLong As String = ""
        Try
            If Trim(strLongitudeLatitude) <> "" Then
                Dim aryCoords() As String
                Dim strCoord As String
                Dim strX As String = ""
                Dim strY As String = ""
                Dim strZ As String = ""
                Dim intI As Integer = 0
                aryCoords = strLongitudeLatitude.Split(",".ToCharArray)
                For Each strCoord In aryCoords
                    intI += 1
                    Select Case intI
                        Case 1
                            strX = strCoord
                        Case 2
                            strY = strCoord
                        Case 3
                            strZ = strCoord
                    End Select
                Next
                strLatLong = strY & "," & strX
            End If
        Catch ex As Exception
            Throw ex
        End Try

        Return strLatLong

    End Function
    ''' <summary>
    ''' The map div is 35 pixels narrower and 45 shorter than requested, so 800 by 600 gives 765 by
    ''' 555. The name and flag lists are indexed in step with the coordinate list and need at least
    ''' as many entries. Each name entry is written into the script unchanged, so it must already be
    ''' a JavaScript string literal such as BuildNameAddress returns.
    ''' </summary>
    Public Function GetMapHTML(ByVal aryLongitudeAndLatitude As ArrayList, ByVal aryNameAddress As ArrayList, ByVal aryMemberFlag As ArrayList, ByVal aryProspectFlag As ArrayList, ByVal Height As Integer, ByVal Width As Integer) As String
        Dim intHeight As Integer = Height
        intHeight = intHeight - 45
        Dim intWidth As Integer = Width
        intWidth = intWidth - 35
        Dim strHTML As String = ""
        Try
            Dim strCoordinates As String
            Dim strQuote As String = Chr(34)
            Dim sb As StringBuilder
            sb = New StringBuilder("")
            Dim strLongLat As String = ""
            sb.AppendLine("<!doctype html><html><head><meta http-equiv=" & Chr(34) & "X-UA-Compatible" & Chr(34) & " content=" & Chr(34) & "IE=Edge" & Chr(34) & " />")
            sb.AppendLine("<script type=" & strQuote & "text/javascript" & strQuote & " src=" & strQuote & "/js/main.js" & strQuote & "></script>")
            sb.AppendLine("<script type=" & strQuote & "text/javascript" & strQuote & " src=" & strQuote & "http://maps.google.com/maps?file=api&amp;v=2&amp;key=YOUR_GOOGLE_MAPS_API_KEY" & strQuote & "></script>")
            sb.AppendLine("<script language=" & strQuote & "javascript" & strQuote & ">")
            sb.AppendLine("//<![CDATA[")
            sb.AppendLine("// Create our " & strQuote & "tiny" & strQuote & " blue marker icon")
            sb.AppendLine("var blueicon = new GIcon();")
            sb.AppendLine("blueicon.image = " & strQuote & "http://labs.google.com/ridefinder/images/mm_20_blue.png" & strQuote & ";")
            sb.AppendLine("blueicon.shadow = " & strQuote & "http://labs.google.com/ridefinder/images/mm_20_shadow.png" & strQuote & ";")
            sb.AppendLine("blueicon.iconSize = new GSize(12, 20);")
            sb.AppendLine("blueicon.shadowSize = new GSize(22, 20);")
            sb.AppendLine("blueicon.iconAnchor = new GPoint(6, 20);")
            sb.AppendLine("blueicon.infoWindowAnchor = new GPoint(5, 1);")
            sb.AppendLine("var yellowicon = new GIcon();")
            sb.AppendLine("yellowicon.image = " & strQuote & "http://labs.google.com/ridefinder/images/mm_20_yellow.png" & strQuote & ";")
            sb.AppendLine("yellowicon.shadow = " & strQuote & "http://labs.google.com/ridefinder/images/mm_20_shadow.png" & strQuote & ";")
            sb.AppendLine("yellowicon.iconSize = new GSize(12, 20);")
            sb.AppendLine("yellowicon.shadowSize = new GSize(22, 20);")
            sb.AppendLine("yellowicon.iconAnchor = new GPoint(6, 20);")
            sb.AppendLine("yellowicon.infoWindowAnchor = new GPoint(5, 1);")
            sb.AppendLine("// Create our " & strQuote & "tiny" & strQuote & " red marker icon")
            sb.AppendLine("var redicon = new GIcon();")
            sb.AppendLine("redicon.image = " & strQuote & "http://labs.google.com/ridefinder/images/mm_20_red.png" & strQuote & ";")
            sb.AppendLine("redicon.shadow = " & strQuote & "http://labs.google.com/ridefinder/images/mm_20_shadow.png" & strQuote & ";")
            sb.AppendLine("redicon.iconSize = new GSize(12, 20);")
            sb.AppendLine("redicon.shadowSize = new GSize(22, 20);")
            sb.AppendLine("redicon.iconAnchor = new GPoint(6, 20);")
            sb.AppendLine("redicon.infoWindowAnchor = new GPoint(5, 1);")
            sb.AppendLine("// Create our " & strQuote & "Belbenix" & strQuote & " marker icon")
            sb.AppendLine("var WCicon = new GIcon();")

            sb.AppendLine("WCicon.image = " & strQuote & "http://www.marker-images.example/WCGoogle/Images/WCmarker_2.png" & strQuote & ";")
            sb.AppendLine("WCicon.shadow = " & strQuote & "http://www.marker-images.example/WCGoogle/Images/sign_shadow.png" & strQuote & ";")
            sb.AppendLine("WCicon.iconSize = new GSize(28, 28);")
            sb.AppendLine("WCicon.shadowSize = new GSize(28,28);")
            sb.AppendLine("WCicon.iconAnchor = new GPoint(6, 20);")
            sb.AppendLine("WCicon.infoWindowAnchor = new GPoint(5, 1);")

            ' All map setup runs inside load(), which the body's onload calls, so the map div
            ' exists before GMap2 looks it up.
            sb.AppendLine("function load() {")
            sb.AppendLine("if (GBrowserIsCompatible()) {")
            ' addMarker takes longitude first and builds GLatLng(lat, lng). It uses map and
            ' bounds, which are declared further down in load(). This works because JavaScript
            ' hoists those names, and because every addMarker call is emitted after both are
            ' assigned.
            sb.AppendLine("function addMarker(lng, lat, title,icon) {")
            sb.AppendLine("var point = new GLatLng(lat, lng);")
            sb.AppendLine("bounds.extend(point);")
            sb.AppendLine("   var marker = new GMarker(point,icon);")
            sb.AppendLine("   GEvent.addListener(marker, 'click', function () {")
            sb.AppendLine("marker.openInfoWindowHtml(title);")
            sb.AppendLine("});")
            sb.AppendLine("map.addOverlay(marker);")
            sb.AppendLine("}")
            ' Centers on the midpoint of the bounds' corners and picks the zoom that fits them;
            ' corner latitudes of 40 and 38 give a center latitude of 39.
            sb.AppendLine("GMap2.prototype.centerAndZoomOnBounds = function(bounds) {")
            sb.AppendLine("var center_lat = (bounds.getNorthEast().lat() + bounds.getSouthWest().lat()) / 2.0;")
            sb.AppendLine("   var center_lng = (bounds.getNorthEast().lng() + bounds.getSouthWest().lng()) / 2.0;")
            sb.AppendLine("   var center = new GLatLng(center_lat,center_lng);")
            sb.AppendLine("   map.setCenter(center, map.getBoundsZoomLevel(bounds));")
            sb.AppendLine("}")
            sb.AppendLine("var map = new GMap2(document.getElementById(" & strQuote & "map" & strQuote & "));")
            sb.AppendLine("var bounds = new GLatLngBounds();")
            sb.AppendLine("//map.addControl(new GLargeMapControl());")
            sb.AppendLine("//map.addControl(new GMapTypeControl());")
            ' This fixed center and zoom last only until centerAndZoomOnBounds runs after the
            ' markers.
            sb.AppendLine("map.setCenter(new GLatLng(39.759462,-86.433283), 13);")


            Dim intI As Integer = 0
            strCoordinates = ""
            ' intI advances for every entry, including those skipped for blank coordinates, so the
            ' name and flag lists stay aligned with the coordinate list.
            For Each strLongLat In aryLongitudeAndLatitude
                strCoordinates = GetLatitudeLongitude(strLongLat)
                If Trim(strCoordinates) <> "" Then
                    ' Icons go by precedence. An exact match, after the swap, with the pair the
                    ' map is first centered on gets WCicon. Otherwise members get red, then
                    ' prospects yellow, and the rest blue. An entry flagged both member and
                    ' prospect is red.
                    If strCoordinates = "-86.433283,39.759462" Then
                        sb.AppendLine("addMarker(" & strCoordinates & "," & aryNameAddress(intI).ToString & ",WCicon);")
                    Else
                        If CType(aryMemberFlag(intI), Boolean) Then
                            sb.AppendLine("addMarker(" & strCoordinates & "," & aryNameAddress(intI).ToString & ",redicon);")
                        Else
                            If CType(aryProspectFlag(intI), Boolean) Then
                                sb.AppendLine("addMarker(" & strCoordinates & "," & aryNameAddress(intI).ToString & ",yellowicon);")
                            Else
                                sb.AppendLine("addMarker(" & strCoordinates & "," & aryNameAddress(intI).ToString & ",blueicon);")
                            End If
                        End If
                    End If
                End If
                intI += 1
            Next

            ' Emitted after every marker, so bounds already covers all points when the map is
            ' re-centered.
            sb.AppendLine("map.centerAndZoomOnBounds(bounds);")


            sb.AppendLine("}")
            sb.AppendLine("}")
            sb.AppendLine("</script>")
            sb.AppendLine("</head>")
            sb.AppendLine("<body onload=" & strQuote & "load()" & strQuote & " onunload=" & strQuote & "GUnload()" & strQuote & ">")
            ' The id must stay "map" because load() looks the element up by it.
            sb.AppendLine("<div id=" & strQuote & "map" & Chr(34) & " style=" & strQuote & "width: " & intWidth.ToString & "px; height: " & intHeight.ToString & "px" & strQuote & "></div>")

            sb.AppendLine("</body></html>")
            strHTML = sb.ToString
        Catch ex As Exception
            Throw ex
        End Try
        Return strHTML


    End Function
    ''' <summary>
    ''' Returns a single-quoted JavaScript string literal wrapping an HTML div, for use as a marker
    ''' title in GetMapHTML. With a blank Address2 the text reads name, address1, then city state
    ''' zip on three lines; otherwise Address2 gets its own line. Name, address lines and city must
    ''' not be Nothing, since Replace is called on them directly.
    ''' </summary>
    Public Function BuildNameAddress(ByVal strReportName As String, ByVal strAddress1 As String, ByVal strAddress2 As String, ByVal strCity As String, ByVal strState As String, ByVal strZip As String, Optional ByVal FontName As String = "Verdana", Optional ByVal ForeColor As String = "Black", Optional ByVal BackColor As String = "White", Optional ByVal BorderColor As String = "Black") As String
        Dim strFullAddress As String = ""

        Dim strQuote As String = Chr(34)
        Try
            Dim sb = New StringBuilder("")
            ' Apostrophes are removed from the name, address lines and city, but not from the
            ' state, zip or style values. For example, "O'Neil & Co" becomes "ONeil &amp; Co"
            ' after HTML encoding.
            strReportName = EncodeMarkerText(strReportName.Replace("'", ""))
            strAddress1 = EncodeMarkerText(strAddress1.Replace("'", ""))
            strAddress2 = EncodeMarkerText(strAddress2.Replace("'", ""))
            strCity = EncodeMarkerText(strCity.Replace("'", ""))
            strState = EncodeMarkerText(strState)
            strZip = EncodeMarkerText(strZip)
            FontName = EncodeMarkerText(FontName)
            ForeColor = EncodeMarkerText(ForeColor)
            BackColor = EncodeMarkerText(BackColor)
            BorderColor = EncodeMarkerText(BorderColor)
            ' The single quote opened here and the one closed at the end are what make the result
            ' a JavaScript string literal.
            sb.Append("'<div style=" & strQuote & "font-family:" & FontName & strQuote & ";" & strQuote & "color:" & ForeColor & ";background-color:" & BackColor & ";border:2px solid " & BorderColor & strQuote & ">" & strReportName & "<br>" & strAddress1)
            If Trim(strAddress2) = "" Then
                sb.Append("<br>")
            Else
                sb.Append("<br>" & strAddress2 & "<br>")
            End If
            sb.Append(strCity & " " & strState & " " & strZip & "</div>'")
            strFullAddress = sb.ToString
        Catch ex As Exception
            Throw ex
        End Try

        Return strFullAddress

    End Function

    ''' <summary>
    ''' HTML encoding runs first so markup characters show as text in the info window. JavaScript
    ''' string encoding then escapes quotes, backslashes and similar characters inside the
    ''' single-quoted literal that BuildNameAddress builds.
    ''' </summary>
    Private Shared Function EncodeMarkerText(ByVal Value As String) As String
        Return System.Web.HttpUtility.JavaScriptStringEncode(System.Web.HttpUtility.HtmlEncode(Value))
    End Function


#End Region


End Class

Public Class Temp

End Class
