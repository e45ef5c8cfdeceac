' Loads listings from the database and attaches related data gathered in batches: affiliation
' records, coupons and, in one variant, primary profile relations. The enrichment methods share
' one pattern. They load the listings, collect the profile IDs those listings carry, make one
' batch call per related manager for all those IDs, then join the results back onto each listing
' with nested loops on profile ID. The single-listing lookups open a WC_Data reader with a
' parameterised query, map rows into a WC_Listing, and dispose the WC_Data in a Finally block.
' Lookups that find nothing return an empty object or an empty string, never Nothing.
Imports System.Data.SqlClient
Imports System.Web
Imports WelviNo

Partial Public Class WC_ListingManager
#Region "Get Methods"

    ''' <summary>
    ''' Enriches listings produced by a caller-supplied directory SQL string. Matching here uses
    ''' ProfileID, where the instance methods below use Profile_ProfileId. Listings with a ProfileID
    ''' of zero or below are left out of the batch lookups, so they come back with no affiliations
    ''' or coupons.
    ''' </summary>
    Public Shared Function GetDirectoryResultsListOfListingsWithAffCodesAndCoupons(ByVal strDirectoryResultsSQL As String) As List(Of WC_Listing)
        Dim lstListings As List(Of WC_Listing) = GetDirectoryResultsListOfListings(strDirectoryResultsSQL)

        Dim lstProfileIDs As List(Of Integer) = New List(Of Integer)
        Dim objAffProManager As New WC_AffProManager
        Dim objCouponManager As New WC_CouponManager

        For Each objListing As WC_Listing In lstListings
            If objListing.ProfileID > 0 Then
                lstProfileIDs.Add(objListing.ProfileID)
            End If
        Next

        ' One call per manager covers every collected profile ID, so the database is not hit once
        ' per listing. These coupons are not filtered by date here, unlike the instance method
        ' below.
        Dim objAffProMasterList As List(Of WC_AffPro) = objAffProManager.GetAffProListForProfileIDs_AffCodeForWebsiteOnly(lstProfileIDs, False)
        Dim objActiveCouponsList As List(Of WC_Coupon) = objCouponManager.GetCouponListForProfileIDs(lstProfileIDs, Nothing)

        ' The join is a nested scan costing listings times records. A listing gains every record
        ' whose ProfileID equals its own.
        For Each objListing As WC_Listing In lstListings
            For Each objAffPro As WC_AffPro In objAffProMasterList
                ' An affiliation is attached only if it is flagged available on the website and
                ' has an icon. In VB a Nothing Icon compares equal to "", so it is excluded as
                ' well.
                If objListing.ProfileID = objAffPro.ProfileID AndAlso (objAffPro.ListIsAvailableOnWebsite And objAffPro.Icon <> "") Then
                    ' Each record is converted into the TeltaTia model type before it is added to
                    ' the listing's collection.
                    objListing.Affiliations.Add(WC_DataModelBridge.ConvertTo(Of TeltaTia.WC_AffPro)(objAffPro))
                End If
            Next

            For Each objCoupon As WC_Coupon In objActiveCouponsList
                If objListing.ProfileID = objCoupon.ProfileID Then
                    objListing.Coupons.Add(WC_DataModelBridge.ConvertTo(Of TeltaTia.WC_Coupon)(objCoupon))
                End If
            Next
        Next

        Return lstListings
    End Function

    ''' <summary>
    ''' Reuses the list loader with a one-element ID list and keeps the first result. An ID of zero
    ''' or below, or an ID with no match, yields a new empty WC_Listing rather than Nothing.
    ''' </summary>
    Public Function GetListing(ByVal ListingID As Integer) As WC_Listing
        Dim objListing As New WC_Listing

        Try
            If ListingID > 0 Then
                Dim lstListingIDs As New List(Of Integer)
                lstListingIDs.Add(ListingID)

                Dim lstListings As List(Of WC_Listing) = GetListingList(lstListingIDs, False)
                If lstListings.Count > 0 Then
                    objListing = lstListings(0)
                End If
            End If

        Catch ex As Exception
            Throw ex
        End Try

        Return objListing
    End Function

    ''' <summary>
    ''' Reads from Listing_View with the generic mapper. It has no Active or expiry filter, so an
    ''' inactive or expired primary listing can still be returned.
    ''' </summary>
    Public Function GetProfliePrimaryListing(ByVal ProfileID As Integer) As WC_Listing
        Dim objListing As New WC_Listing
        Dim objData As New WC_Data("")

        Try
            If ProfileID > 0 Then
                Dim strSQL As String = "SELECT * FROM Listing_View WHERE Listing_View.Listing_PrimaryListing = 1 AND Listing_View.Profile_ProfileID = @ProfileID OPTION(USE HINT('FORCE_LEGACY_CARDINALITY_ESTIMATION'))"

                objData.AddParameterToSQLCommand("@ProfileID", SqlDbType.Int)
                objData.SetSQLCommandParameterValue("@ProfileID", ProfileID)
                objData.OpenDataReader(strSQL, CommandType.Text, Nothing)

                ' Every row is mapped onto the same object, so if several primary rows exist the
                ' last one read wins. Marking the current values as originals after mapping gives
                ' change tracking a clean baseline.
                While objData.DataReader.Read
                    MapDataReaderToObject(objData.DataReader, objListing)
                    objListing.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                End While

                objData.CloseDataReader()
            End If
        Catch ex As Exception
            Throw ex
        Finally
            objData.Dispose()
        End Try

        Return objListing
    End Function

    'checks to see if there is a current primary listing on the account
    Public Function GetActivePrimaryListingByProfileID(ByVal ProfileID As Integer) As WC_Listing
        ' Queries the Listing table directly, so it uses the table mapper
        ' MapListingDataReaderToObject rather than the view mapper. A listing counts as current
        ' when it is active and either never expires or expires after the server's GetDate().
        Dim objListing As New WC_Listing
        Dim objData As New WC_Data("")

        Try
            If ProfileID > 0 Then
                Dim strSQL As String = "SELECT * FROM Listing WHERE Listing.PrimaryListing = 1 AND Listing.Active = 1 AND (Listing.Expires = 0 or (Listing.Expires =  1 AND Listing.DateExpires > GetDate())) AND Listing.ProfileID = @ProfileID OPTION(USE HINT('FORCE_LEGACY_CARDINALITY_ESTIMATION'))"

                objData.AddParameterToSQLCommand("@ProfileID", SqlDbType.Int)
                objData.SetSQLCommandParameterValue("@ProfileID", ProfileID)
                objData.OpenDataReader(strSQL, CommandType.Text, Nothing)

                While objData.DataReader.Read
                    MapListingDataReaderToObject(objData.DataReader, objListing)
                    objListing.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                End While

                objData.CloseDataReader()
            End If
        Catch ex As Exception
            Throw ex
        Finally
            objData.Dispose()
        End Try

        Return objListing
    End Function
    'method that returns the NameValue objects for the dropdown
    Public Function GetActiveListingProperDisplayNameListingIdAndCategoryNames() As List(Of WC_NameValueValue)
        ' Builds dropdown entries from active, unexpired listings. Name holds the display name,
        ' Value1 the listing ID as an Integer and Value2 the category as a String.
        Dim lstListings As New List(Of WC_NameValueValue)
        Dim objData As New WC_Data("")

        Try
            Dim strSQL As String = "SELECT ProperDisplayName, Listing_ListingID, ListingCategory_Category FROM Listing_View WHERE Listing_Active = 1 AND (Listing_Expires = 0 or (Listing_Expires =  1 AND Listing_DateExpires > GetDate())) OPTION(USE HINT('FORCE_LEGACY_CARDINALITY_ESTIMATION'))"

            objData.OpenDataReader(strSQL, CommandType.Text, Nothing)

            While objData.DataReader.Read
                Dim objListing As New WC_NameValueValue

                ' The column check looks at the reader's schema, not at each row. If
                ' ProperDisplayName is absent, no row is added and the list comes back empty.
                If WC_Data.DataReaderHasColumn("ProperDisplayName", objData.DataReader) = True Then
                    objListing.Name = WC_Data.GetDataReaderItemValue("ProperDisplayName", objData.DataReader)

                    If WC_Data.DataReaderHasColumn("Listing_ListingID", objData.DataReader) = True Then
                        objListing.Value1 = CInt(WC_Data.GetDataReaderItemValue("Listing_ListingID", objData.DataReader))
                    End If

                    If WC_Data.DataReaderHasColumn("ListingCategory_Category", objData.DataReader) = True Then
                        objListing.Value2 = CStr(WC_Data.GetDataReaderItemValue("ListingCategory_Category", objData.DataReader))
                    End If

                    lstListings.Add(objListing)
                End If
            End While

            objData.CloseDataReader()



        Catch ex As Exception
            Throw ex
        Finally
            objData.Dispose()
        End Try

        Return lstListings
    End Function

    'method that gets the listings with their affiliations and active coupons
    Public Function GetListingListWithAffCodesAndCoupons(ByVal ListingIDs As List(Of Integer)) As List(Of WC_Listing)
        ' When the query string has ShowDebug set to true, intermediate values are written
        ' straight into the current HTTP response. This needs a live HttpContext, so the method
        ' cannot run outside a web request once that flag is present.
        If WC_QueryStringHelper.GetQueryStringParameterValueIfExists("ShowDebug", WC_QueryStringHelper.ExpectedType.BooleanType, "") Then
            HttpContext.Current.Response.Write("ListingIDs<br/>")

            For Each intListingID As Integer In ListingIDs
                HttpContext.Current.Response.Write(intListingID.ToString() & ", ")
            Next

            HttpContext.Current.Response.Write("<br/><br/>")
        End If

        Dim objListings As List(Of WC_Listing) = GetListingList(ListingIDs, False)
        Dim objProfileObjects As New List(Of WC_Listing)
        Dim objProfileIDs As New List(Of Integer)
        Dim objAffProManager As New WC_AffProManager
        Dim objCouponManager As New WC_CouponManager
        Dim chk As Boolean = False
        Dim objAffProMasterList As List(Of WC_AffPro)
        Dim objActiveCouponsList As List(Of WC_Coupon)

        ' Collects into objProfileIDs the Profile_ProfileId of listings that have a positive
        ' value. Those IDs feed the two batch lookups below.
        For Each objListing As WC_Listing In objListings
            If objListing.Profile_ProfileId > 0 Then
                chk = False
                For Each objProfileObject As WC_Listing In objProfileObjects
                    If objListing.Profile_ProfileId = objProfileObject.Profile_ProfileId Then
                        chk = True
                    End If
                Next

                If chk = False Then
                    Dim objProfileObject As New WC_Listing
                    objProfileObject.Profile_ProfileId = objListing.Profile_ProfileId
                    objProfileIDs.Add(objProfileObject.Profile_ProfileId)
                End If
            End If
        Next

        If WC_QueryStringHelper.GetQueryStringParameterValueIfExists("ShowDebug", WC_QueryStringHelper.ExpectedType.BooleanType, "") Then
            HttpContext.Current.Response.Write("objListProfileObjects<br/>")

            For Each intProfileID As WC_Listing In objProfileObjects
                HttpContext.Current.Response.Write(intProfileID.Profile_ProfileId & ", ")
            Next

            HttpContext.Current.Response.Write("<br/><br/>")
        End If

        If WC_QueryStringHelper.GetQueryStringParameterValueIfExists("ShowDebug", WC_QueryStringHelper.ExpectedType.BooleanType, "") Then
            HttpContext.Current.Response.Write("objListProfileIDs<br/>")

            For Each intProfileID As Integer In objProfileIDs
                HttpContext.Current.Response.Write(intProfileID.ToString() & ", ")
            Next

            HttpContext.Current.Response.Write("<br/><br/>")
        End If

        ' This uses the same affiliation lookup as the shared method, but passes True as the
        ' second argument instead of False.
        objAffProMasterList = objAffProManager.GetAffProListForProfileIDs_AffCodeForWebsiteOnly(objProfileIDs, True)
        objActiveCouponsList = objCouponManager.GetCouponListForProfileIDs(objProfileIDs, Nothing)

        If WC_QueryStringHelper.GetQueryStringParameterValueIfExists("ShowDebug", WC_QueryStringHelper.ExpectedType.BooleanType, "") Then
            HttpContext.Current.Response.Write("objAffProMasterList<br/>")

            For Each objAffPro As WC_AffPro In objAffProMasterList
                HttpContext.Current.Response.Write(objAffPro.AffCode & ", ")
            Next

            HttpContext.Current.Response.Write("<br/><br/>")
        End If

        If WC_QueryStringHelper.GetQueryStringParameterValueIfExists("ShowDebug", WC_QueryStringHelper.ExpectedType.BooleanType, "") Then
            HttpContext.Current.Response.Write("objActiveCouponsList<br/>")

            For Each objCoupon As WC_Coupon In objActiveCouponsList
                HttpContext.Current.Response.Write(objCoupon.Title & ", ")
            Next

            HttpContext.Current.Response.Write("<br/><br/>")
        End If

        For Each objListing As WC_Listing In objListings
            For Each objAffPro As WC_AffPro In objAffProMasterList
                ' This uses the same website and icon filter as the shared method, keyed on
                ' Profile_ProfileId.
                If objListing.Profile_ProfileId = objAffPro.ProfileID AndAlso (objAffPro.ListIsAvailableOnWebsite And objAffPro.Icon <> "") Then
                    objListing.Affiliations.Add(WC_DataModelBridge.ConvertTo(Of TeltaTia.WC_AffPro)(objAffPro))
                End If
            Next

            For Each objCoupon As WC_Coupon In objActiveCouponsList
                If objListing.Profile_ProfileId = objCoupon.ProfileID Then
                    ' ToShortDateString followed by CDate drops the time of day, so the cutoff is
                    ' midnight at the start of yesterday. Run at 15:00 on day D, the cutoff is day
                    ' D-1 at 00:00. A coupon expiring at noon on D-1 is kept, while one expiring
                    ' at 00:00 on D-1 is dropped because the comparison is strict.
                    If objCoupon.Expires > CDate(DateTime.Now.AddDays(-1).ToShortDateString) Then
                        objListing.Coupons.Add(WC_DataModelBridge.ConvertTo(Of TeltaTia.WC_Coupon)(objCoupon))
                    End If
                End If
            Next
        Next

        Return objListings
    End Function

    ''' <summary>
    ''' Builds on GetListingListWithAffCodesAndCoupons, so any ShowDebug output and the coupon date
    ''' filter also apply here. It then adds profile relations fetched for the same set of profile
    ''' IDs.
    ''' </summary>
    Public Function GetListingListWithAffCodesCouponsAndPrimaryRelations(ByVal ListingIDs As List(Of Integer)) As List(Of WC_Listing)
        Dim objListings As List(Of WC_Listing) = GetListingListWithAffCodesAndCoupons(ListingIDs)
        Dim objProfileObjects As New List(Of WC_Listing)
        Dim objProfileIDs As New List(Of Integer)
        Dim objProfileRelationManager As New WC_ProfileRelationManager
        Dim chk As Boolean = False
        Dim objProfileRelationsMasterlist As List(Of WC_ProfileRelation)

        ' This is the same profile ID collection as in GetListingListWithAffCodesAndCoupons. Only
        ' listings with a positive Profile_ProfileId contribute IDs.
        For Each objListing As WC_Listing In objListings
            If objListing.Profile_ProfileId > 0 Then
                chk = False
                For Each objProfileObject As WC_Listing In objProfileObjects
                    If objListing.Profile_ProfileId = objProfileObject.Profile_ProfileId Then
                        chk = True
                    End If
                Next

                If chk = False Then
                    Dim objProfileObject As New WC_Listing
                    objProfileObject.Profile_ProfileId = objListing.Profile_ProfileId
                    objProfileIDs.Add(objProfileObject.Profile_ProfileId)
                End If
            End If
        Next

        objProfileRelationsMasterlist = objProfileRelationManager.GetPrimaryRelationsWithProfileDetail(objProfileIDs)

        For Each objListing As WC_Listing In objListings

            For Each objProfileRelation As WC_ProfileRelation In objProfileRelationsMasterlist
                ' Relations are matched on RelProfileID, not ProfileID. A listing receives each
                ' relation whose related profile is the listing's own profile.
                If objListing.Profile_ProfileId = objProfileRelation.RelProfileID Then
                    objListing.PrimaryRelations.Add(objProfileRelation)
                End If
            Next
        Next
        Return objListings
    End Function

    ''' <summary>
    ''' Returns the listing type name, or "" when the ID is zero or below or no row matches. The IN
    ''' clause holds a single parameter, so it acts as an equality test.
    ''' </summary>
    Public Shared Function GetListingType(ByVal ListingID As Integer) As String
        Dim strListingTypeDetails As String = ""
        Dim objData As New WC_Data("")

        Try
            If ListingID > 0 Then
                Dim strSQL As String = "select ListingTypeDetails_ListingType from Listing_View Where Listing_ListingID in (@ListingID) OPTION(USE HINT('FORCE_LEGACY_CARDINALITY_ESTIMATION'))"

                objData.AddParameterToSQLCommand("@ListingID", SqlDbType.Int)
                objData.SetSQLCommandParameterValue("@ListingID", ListingID)
                objData.OpenDataReader(strSQL, CommandType.Text, Nothing)

                ' Each row goes through the full view mapper and only
                ' ListingTypeDetails_ListingType is read back. If the view returns several rows
                ' for the ID, the last one read wins.
                While objData.DataReader.Read
                    Dim objListing As New WC_Listing
                    MapDataReaderToObject(objData.DataReader, objListing)
                    objListing.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    strListingTypeDetails = objListing.ListingTypeDetails_ListingType
                End While

                objData.CloseDataReader()
            End If
        Catch ex As Exception
            Throw ex
        Finally
            objData.Dispose()
        End Try

        Return strListingTypeDetails
    End Function

#End Region

End Class
