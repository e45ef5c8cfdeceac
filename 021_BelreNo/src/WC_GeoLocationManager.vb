Imports System.Globalization
Imports System.Web
Imports Newtonsoft.Json.Linq
Imports WelviNo

''' <summary>
''' Coordinates of listings: geocoding of addresses through the Google Geocoding API, the
''' listings' stored latitude and longitude (Listing table), and distances in miles.
''' </summary>
Public Class WC_GeoLocationManager

    Private Const EarthRadiusMiles As Double = 3959
    Private Const GeocodingURL As String = "https://maps.googleapis.com/maps/api/geocode/json"

    Private mstr_Key As String = Nothing

    ''' <summary>
    ''' The Google API key. When it is not set, the Google Maps API key of the listing search
    ''' settings is used.
    ''' </summary>
    Public Property Key As String
        Get
            If mstr_Key Is Nothing Then
                Dim objValue As Object = New WC_ConfigSettingManager().GetConfigSettingValue(WC_ConfigSetting.SettingGroupEnum.ListingSearchSettings, WC_ConfigSetting.ListingSearchSettings.GoogleMapsAPIKey)
                mstr_Key = If(objValue Is Nothing, "", objValue.ToString.Trim)
            End If
            Return mstr_Key
        End Get
        Set(value As String)
            mstr_Key = value
        End Set
    End Property

#Region "Addresses"

    ''' <summary>
    ''' The address parts that are not empty, joined by ", " (the form the geocoder reads).
    ''' </summary>
    Public Function GetAddressFormattedForGoogleMapsAPI(ByVal Address As String, ByVal City As String, ByVal State As String, ByVal Zip As String, ByVal Country As String) As String
        Dim lstParts As New List(Of String)
        For Each strPart As String In {Address, City, State, Zip, Country}
            If strPart IsNot Nothing AndAlso strPart.Trim <> "" Then lstParts.Add(strPart.Trim)
        Next
        Return String.Join(", ", lstParts)
    End Function

    ''' <summary>
    ''' "latitude,longitude" of the address's first geocoding result; "" when the address is empty
    ''' or not found.
    ''' </summary>
    Public Function GetLatLongCSVFromAddress(ByVal Address As String) As String
        If Address Is Nothing OrElse Address.Trim = "" Then Return ""
        Dim strURL As String = WC_QueryStringHelper.AppendQueryStringParameterToURL(GeocodingURL, "address", Address.Trim)
        If Key <> "" Then strURL = WC_QueryStringHelper.AppendQueryStringParameterToURL(strURL, "key", Key)
        Dim strJSON As String = WC_WebUtilities.GetHTMLFromURL(strURL, False, "")
        If strJSON = "" Then Return ""
        Dim objResponse As JObject = WC_JSONUtilities.GetObject(strJSON, False)
        If objResponse Is Nothing OrElse CStr(objResponse("status")) <> "OK" Then Return ""
        Dim objLocation As JToken = objResponse("results")(0)("geometry")("location")
        Return CDbl(objLocation("lat")).ToString(CultureInfo.InvariantCulture) & "," & CDbl(objLocation("lng")).ToString(CultureInfo.InvariantCulture)
    End Function

    Public Function GetLatitudeFromLatLongCSV(ByVal LatLongCSV As String) As String
        Return GetCSVPart(LatLongCSV, 0)
    End Function

    Public Function GetLongitudeFromLatLongCSV(ByVal LatLongCSV As String) As String
        Return GetCSVPart(LatLongCSV, 1)
    End Function

    Private Shared Function GetCSVPart(ByVal CSV As String, ByVal Index As Integer) As String
        If CSV Is Nothing Then Return ""
        Dim strParts As String() = CSV.Split(","c)
        If strParts.Length <> 2 Then Return ""
        Return strParts(Index).Trim
    End Function

#End Region

#Region "Listings"

    ''' <summary>
    ''' Stores the coordinates on the profile's listings; without OverwriteExistingValues only on
    ''' listings that lack a latitude or a longitude.
    ''' </summary>
    Public Sub SaveGeoCoordinatesToProfileListings(ByVal Latitude As String, ByVal Longitude As String, ByVal ProfileID As Integer, ByVal OverwriteExistingValues As Boolean)
        Dim dblLat, dblLng As Double
        If Not Double.TryParse(Latitude, NumberStyles.Float, CultureInfo.InvariantCulture, dblLat) OrElse Not Double.TryParse(Longitude, NumberStyles.Float, CultureInfo.InvariantCulture, dblLng) Then Exit Sub
        Dim strSQL As String = "UPDATE Listing SET Latitude = @Latitude, Longitude = @Longitude WHERE ProfileID = @ProfileID"
        If Not OverwriteExistingValues Then strSQL &= " AND (ISNULL(Latitude, 0) = 0 OR ISNULL(Longitude, 0) = 0)"
        WC_ManagerDataAccess.ExecuteNonQuery(Nothing, strSQL, {WC_ManagerDataAccess.P("@Latitude", dblLat), WC_ManagerDataAccess.P("@Longitude", dblLng), WC_ManagerDataAccess.P("@ProfileID", ProfileID)})
    End Sub

    ''' <summary>
    ''' Gives each listing without coordinates those of its address, when the address can be
    ''' geocoded, and stores them on the profile's listings. Listings are returned in the same
    ''' order.
    ''' </summary>
    Public Function UpdateGeoLocation(ByVal Listings As List(Of WC_Listing_Optimized)) As List(Of WC_Listing_Optimized)
        For Each objListing As WC_Listing_Optimized In Listings
            If Not (IsMissing(objListing.Latitude) OrElse IsMissing(objListing.Longitude)) Then Continue For
            Dim strAddress As String = GetAddressFormattedForGoogleMapsAPI(objListing.AddressLine1, objListing.City, objListing.State, objListing.Zip, "")
            If strAddress = "" OrElse Key = "" Then Continue For
            Dim strLatLong As String = GetLatLongCSVFromAddress(strAddress)
            If strLatLong = "" Then Continue For
            objListing.Latitude = GetLatitudeFromLatLongCSV(strLatLong)
            objListing.Longitude = GetLongitudeFromLatLongCSV(strLatLong)
            SaveGeoCoordinatesToProfileListings(objListing.Latitude, objListing.Longitude, objListing.ProfileID, False)
        Next
        Return Listings
    End Function

    ''' <summary>
    ''' Sets each listing's Distance: the miles from the given point, to two decimals; "" for a
    ''' listing without coordinates.
    ''' </summary>
    Public Function UpdateListOfListingsWithDistanceBetweenGeoCoordinates(ByVal Listings As List(Of WC_Listing_Optimized), ByVal Latitude As String, ByVal Longitude As String) As List(Of WC_Listing_Optimized)
        Dim dblLat, dblLng As Double
        If Not Double.TryParse(Latitude, NumberStyles.Float, CultureInfo.InvariantCulture, dblLat) OrElse Not Double.TryParse(Longitude, NumberStyles.Float, CultureInfo.InvariantCulture, dblLng) Then Return Listings
        For Each objListing As WC_Listing_Optimized In Listings
            Dim dblListingLat, dblListingLng As Double
            If IsMissing(objListing.Latitude) OrElse IsMissing(objListing.Longitude) OrElse
               Not Double.TryParse(objListing.Latitude, NumberStyles.Float, CultureInfo.InvariantCulture, dblListingLat) OrElse
               Not Double.TryParse(objListing.Longitude, NumberStyles.Float, CultureInfo.InvariantCulture, dblListingLng) Then
                objListing.Distance = ""
            Else
                objListing.Distance = Math.Round(GetDistanceInMiles(dblLat, dblLng, dblListingLat, dblListingLng), 2).ToString("0.00", CultureInfo.InvariantCulture)
            End If
        Next
        Return Listings
    End Function

    ''' <summary>
    ''' Great-circle distance in miles (the spherical law of cosines the directory search uses).
    ''' </summary>
    Public Shared Function GetDistanceInMiles(ByVal Latitude1 As Double, ByVal Longitude1 As Double, ByVal Latitude2 As Double, ByVal Longitude2 As Double) As Double
        Dim dblLat1 As Double = Latitude1 * Math.PI / 180
        Dim dblLat2 As Double = Latitude2 * Math.PI / 180
        Dim dblDeltaLng As Double = (Longitude2 - Longitude1) * Math.PI / 180
        Dim dblCos As Double = Math.Cos(dblLat1) * Math.Cos(dblLat2) * Math.Cos(dblDeltaLng) + Math.Sin(dblLat1) * Math.Sin(dblLat2)
        Return EarthRadiusMiles * Math.Acos(Math.Max(-1, Math.Min(1, dblCos)))
    End Function

    Private Shared Function IsMissing(ByVal Coordinate As String) As Boolean
        Dim dbl As Double
        Return Coordinate Is Nothing OrElse Not Double.TryParse(Coordinate, NumberStyles.Float, CultureInfo.InvariantCulture, dbl) OrElse dbl = 0
    End Function

#End Region

End Class
