' Turns listing rows from the database into WC_Listing objects, builds listing, category and
' subcategory page URLs under the application's web root, and asks the site to refresh its cached
' pages. The cache refresh runs from profile IDs through GetProfileListingIDs into
' UpdateListingPageCacheFromListingIDsAsync. That method drops non-positive IDs, reads each
' listing's display name, category and subcategory from Listing_View, and starts one low-priority
' thread per row. Each thread requests the listing, category and subcategory pages with
' UpdateCachedPage=True. Every query is plain text with integer IDs joined into the SQL, and each
' method opens and disposes its own WC_Data.
Imports System.Web
Imports System.Web.Mail
Imports System.Text.RegularExpressions
Imports System.Data.SqlClient

Imports WelviNo

Partial Public Class WC_ListingManager


    ''' <summary>
    ''' Copies each column present in the reader's current row onto the property of the same name,
    ''' converting with CType. A column the query did not select leaves that property untouched, so
    ''' a narrow SELECT fills only part of the object. The caller must already have called Read so
    ''' that the reader sits on a row.
    ''' </summary>
    Public Sub MapListingDataReaderToObject(ByVal DataReader As SqlDataReader, ByVal obj As WC_Listing)

        ' Every line below repeats one pattern: check that the column exists, then fetch and
        ' convert its value. A new column needs a matching line here, or it is never copied onto
        ' the object.
        If WC_Data.DataReaderHasColumn("ListingID", DataReader) = True Then obj.ListingID = CType(WC_Data.GetDataReaderItemValue("ListingID", DataReader), Integer)
        If WC_Data.DataReaderHasColumn("ProfileID", DataReader) = True Then obj.ProfileID = CType(WC_Data.GetDataReaderItemValue("ProfileID", DataReader), Integer)
        If WC_Data.DataReaderHasColumn("CategoryID", DataReader) = True Then obj.CategoryID = CType(WC_Data.GetDataReaderItemValue("CategoryID", DataReader), Integer)
        If WC_Data.DataReaderHasColumn("SubCategoryID", DataReader) = True Then obj.SubCategoryID = CType(WC_Data.GetDataReaderItemValue("SubCategoryID", DataReader), Integer)
        If WC_Data.DataReaderHasColumn("DisplayName", DataReader) = True Then obj.DisplayName = CType(WC_Data.GetDataReaderItemValue("DisplayName", DataReader), String)
        If WC_Data.DataReaderHasColumn("Website", DataReader) = True Then obj.Website = CType(WC_Data.GetDataReaderItemValue("Website", DataReader), String)
        If WC_Data.DataReaderHasColumn("Email", DataReader) = True Then obj.Email = CType(WC_Data.GetDataReaderItemValue("Email", DataReader), String)
        If WC_Data.DataReaderHasColumn("Descr", DataReader) = True Then obj.Descr = CType(WC_Data.GetDataReaderItemValue("Descr", DataReader), String)
        If WC_Data.DataReaderHasColumn("Expires", DataReader) = True Then obj.Expires = CType(WC_Data.GetDataReaderItemValue("Expires", DataReader), Boolean)
        If WC_Data.DataReaderHasColumn("Keywords", DataReader) = True Then obj.Keywords = CType(WC_Data.GetDataReaderItemValue("Keywords", DataReader), String)
        If WC_Data.DataReaderHasColumn("WebListing", DataReader) = True Then obj.WebListing = CType(WC_Data.GetDataReaderItemValue("WebListing", DataReader), Boolean)
        If WC_Data.DataReaderHasColumn("PrintListing", DataReader) = True Then obj.PrintListing = CType(WC_Data.GetDataReaderItemValue("PrintListing", DataReader), Boolean)
        If WC_Data.DataReaderHasColumn("PrimaryListing", DataReader) = True Then obj.PrimaryListing = CType(WC_Data.GetDataReaderItemValue("PrimaryListing", DataReader), Boolean)
        If WC_Data.DataReaderHasColumn("Active", DataReader) = True Then obj.Active = CType(WC_Data.GetDataReaderItemValue("Active", DataReader), Boolean)
        If WC_Data.DataReaderHasColumn("Directions", DataReader) = True Then obj.Directions = CType(WC_Data.GetDataReaderItemValue("Directions", DataReader), String)
        If WC_Data.DataReaderHasColumn("Address1", DataReader) = True Then obj.Address1 = CType(WC_Data.GetDataReaderItemValue("Address1", DataReader), String)
        If WC_Data.DataReaderHasColumn("Address2", DataReader) = True Then obj.Address2 = CType(WC_Data.GetDataReaderItemValue("Address2", DataReader), String)
        If WC_Data.DataReaderHasColumn("City", DataReader) = True Then obj.City = CType(WC_Data.GetDataReaderItemValue("City", DataReader), String)
        If WC_Data.DataReaderHasColumn("State", DataReader) = True Then obj.State = CType(WC_Data.GetDataReaderItemValue("State", DataReader), String)
        If WC_Data.DataReaderHasColumn("Zip", DataReader) = True Then obj.Zip = CType(WC_Data.GetDataReaderItemValue("Zip", DataReader), String)
        If WC_Data.DataReaderHasColumn("ZipExt", DataReader) = True Then obj.ZipExt = CType(WC_Data.GetDataReaderItemValue("ZipExt", DataReader), String)
        If WC_Data.DataReaderHasColumn("SoldBy", DataReader) = True Then obj.SoldBy = CType(WC_Data.GetDataReaderItemValue("SoldBy", DataReader), Integer)
        If WC_Data.DataReaderHasColumn("ChangedBy", DataReader) = True Then obj.ChangedBy = CType(WC_Data.GetDataReaderItemValue("ChangedBy", DataReader), String)
        If WC_Data.DataReaderHasColumn("DateCreated", DataReader) = True Then obj.DateCreated = CType(WC_Data.GetDataReaderItemValue("DateCreated", DataReader), Date)
        If WC_Data.DataReaderHasColumn("DateChanged", DataReader) = True Then obj.DateChanged = CType(WC_Data.GetDataReaderItemValue("DateChanged", DataReader), Date)
        If WC_Data.DataReaderHasColumn("BusinessLogo", DataReader) = True Then obj.BusinessLogo = CType(WC_Data.GetDataReaderItemValue("BusinessLogo", DataReader), String)
        If WC_Data.DataReaderHasColumn("ListingPrefix", DataReader) = True Then obj.ListingPrefix = CType(WC_Data.GetDataReaderItemValue("ListingPrefix", DataReader), String)
        If WC_Data.DataReaderHasColumn("DefaultAppearance", DataReader) = True Then obj.DefaultAppearance = CType(WC_Data.GetDataReaderItemValue("DefaultAppearance", DataReader), Boolean)
        If WC_Data.DataReaderHasColumn("ColorHighLightBox", DataReader) = True Then obj.ColorHighLightBox = CType(WC_Data.GetDataReaderItemValue("ColorHighLightBox", DataReader), String)
        If WC_Data.DataReaderHasColumn("ColorFont", DataReader) = True Then obj.ColorFont = CType(WC_Data.GetDataReaderItemValue("ColorFont", DataReader), String)
        If WC_Data.DataReaderHasColumn("ColorBorder", DataReader) = True Then obj.ColorBorder = CType(WC_Data.GetDataReaderItemValue("ColorBorder", DataReader), String)
        If WC_Data.DataReaderHasColumn("BorderSize", DataReader) = True Then obj.BorderSize = CType(WC_Data.GetDataReaderItemValue("BorderSize", DataReader), Integer)
        If WC_Data.DataReaderHasColumn("FontStyle", DataReader) = True Then obj.FontStyle = CType(WC_Data.GetDataReaderItemValue("FontStyle", DataReader), String)
        If WC_Data.DataReaderHasColumn("FontSize", DataReader) = True Then obj.FontSize = CType(WC_Data.GetDataReaderItemValue("FontSize", DataReader), Integer)
        If WC_Data.DataReaderHasColumn("ShowMap", DataReader) = True Then obj.ShowMap = CType(WC_Data.GetDataReaderItemValue("ShowMap", DataReader), Boolean)
        If WC_Data.DataReaderHasColumn("ShowAddress", DataReader) = True Then obj.ShowAddress = CType(WC_Data.GetDataReaderItemValue("ShowAddress", DataReader), Boolean)
        If WC_Data.DataReaderHasColumn("ShowPhone", DataReader) = True Then obj.ShowPhone = CType(WC_Data.GetDataReaderItemValue("ShowPhone", DataReader), Boolean)
        If WC_Data.DataReaderHasColumn("ShowFax", DataReader) = True Then obj.ShowFax = CType(WC_Data.GetDataReaderItemValue("ShowFax", DataReader), Boolean)
        If WC_Data.DataReaderHasColumn("ShowBusDescr", DataReader) = True Then obj.ShowBusDescr = CType(WC_Data.GetDataReaderItemValue("ShowBusDescr", DataReader), Boolean)
        If WC_Data.DataReaderHasColumn("ShowWebsite", DataReader) = True Then obj.ShowWebsite = CType(WC_Data.GetDataReaderItemValue("ShowWebsite", DataReader), Boolean)
        If WC_Data.DataReaderHasColumn("ShowEmail", DataReader) = True Then obj.ShowEmail = CType(WC_Data.GetDataReaderItemValue("ShowEmail", DataReader), Boolean)
        If WC_Data.DataReaderHasColumn("Longitude", DataReader) = True Then obj.Longitude = CType(WC_Data.GetDataReaderItemValue("Longitude", DataReader), String)
        If WC_Data.DataReaderHasColumn("Latitude", DataReader) = True Then obj.Latitude = CType(WC_Data.GetDataReaderItemValue("Latitude", DataReader), String)
        If WC_Data.DataReaderHasColumn("MapURL", DataReader) = True Then obj.MapURL = CType(WC_Data.GetDataReaderItemValue("MapURL", DataReader), String)
        If WC_Data.DataReaderHasColumn("ListingNotes", DataReader) = True Then obj.ListingNotes = CType(WC_Data.GetDataReaderItemValue("ListingNotes", DataReader), String)
        If WC_Data.DataReaderHasColumn("HTMLOverride", DataReader) = True Then obj.HTMLOverride = CType(WC_Data.GetDataReaderItemValue("HTMLOverride", DataReader), String)
        If WC_Data.DataReaderHasColumn("WebsiteRedirect", DataReader) = True Then obj.WebsiteRedirect = CType(WC_Data.GetDataReaderItemValue("WebsiteRedirect", DataReader), String)
        If WC_Data.DataReaderHasColumn("DateExpires", DataReader) = True Then obj.DateExpires = CType(WC_Data.GetDataReaderItemValue("DateExpires", DataReader), Date)
        If WC_Data.DataReaderHasColumn("Phone", DataReader) = True Then obj.Phone = CType(WC_Data.GetDataReaderItemValue("Phone", DataReader), String)
        If WC_Data.DataReaderHasColumn("Phone2", DataReader) = True Then obj.Phone2 = CType(WC_Data.GetDataReaderItemValue("Phone2", DataReader), String)
        If WC_Data.DataReaderHasColumn("Fax", DataReader) = True Then obj.Fax = CType(WC_Data.GetDataReaderItemValue("Fax", DataReader), String)
        If WC_Data.DataReaderHasColumn("Rep", DataReader) = True Then obj.Rep = CType(WC_Data.GetDataReaderItemValue("Rep", DataReader), String)
        If WC_Data.DataReaderHasColumn("OverrideProfileSettings", DataReader) = True Then obj.OverrideProfileSettings = CType(WC_Data.GetDataReaderItemValue("OverrideProfileSettings", DataReader), Boolean)
        If WC_Data.DataReaderHasColumn("OverrideSystemPreferences", DataReader) = True Then obj.OverrideSystemPreferences = CType(WC_Data.GetDataReaderItemValue("OverrideSystemPreferences", DataReader), Boolean)
        If WC_Data.DataReaderHasColumn("RotateOrder", DataReader) = True Then obj.RotateOrder = CType(WC_Data.GetDataReaderItemValue("RotateOrder", DataReader), Integer)
        If WC_Data.DataReaderHasColumn("EntityID", DataReader) = True Then obj.EntityID = CType(WC_Data.GetDataReaderItemValue("EntityID", DataReader), Integer)
        If WC_Data.DataReaderHasColumn("ListingTypeID", DataReader) = True Then obj.ListingTypeID = CType(WC_Data.GetDataReaderItemValue("ListingTypeID", DataReader), Integer)
        If WC_Data.DataReaderHasColumn("ShortDescr", DataReader) = True Then obj.ShortDescr = CType(WC_Data.GetDataReaderItemValue("ShortDescr", DataReader), String)
		If WC_Data.DataReaderHasColumn("ProductsAndServices", DataReader) = True Then obj.ProductsAndServices = CType(WC_Data.GetDataReaderItemValue("ProductsAndServices", DataReader), String)
		If WC_Data.DataReaderHasColumn("DetailsListingTypeID", DataReader) = True Then obj.DetailsListingTypeID = CType(WC_Data.GetDataReaderItemValue("DetailsListingTypeID", DataReader), Integer)
		If WC_Data.DataReaderHasColumn("MobileAppListingTypeID", DataReader) = True Then obj.MobileAppListingTypeID = CType(WC_Data.GetDataReaderItemValue("MobileAppListingTypeID", DataReader), Integer)

	End Sub


        ''' <summary>
        ''' Builds WebRoot &amp; "/" &amp; Category &amp; "/" &amp; ProperDisplayName, passing both
        ''' names through GetURLSafeStringWithSpaceCharacterReplacement.
        ''' UpdateListingPageCacheFromListingIDs and the two overloads below use this form, so
        ''' changing it changes which page those methods request.
        ''' </summary>
        Public Function GetListingDetailsPageURL(ByVal Category As String, ByVal ProperDisplayName As String) As String
            Return WC_ApplicationManager.ApplicationInstance.WebRoot & "/" & WC_WebUtilities.GetURLSafeStringWithSpaceCharacterReplacement(Category) & "/" & WC_WebUtilities.GetURLSafeStringWithSpaceCharacterReplacement(ProperDisplayName)
        End Function

        ''' <summary>
        ''' Same path as GetListingDetailsPageURL with "-" and the ID added at the end. For ID 42
        ''' the last segment is the safe display name followed by "-42", so two listings that share
        ''' a category and display name get different URLs.
        ''' </summary>
        Public Function GetListingDetailsPageURLWithListingId(ByVal Category As String, ByVal ProperDisplayName As String, ByVal ListingID As Integer) As String
            Return WC_ApplicationManager.ApplicationInstance.WebRoot & "/" & WC_WebUtilities.GetURLSafeStringWithSpaceCharacterReplacement(Category) & "/" & WC_WebUtilities.GetURLSafeStringWithSpaceCharacterReplacement(ProperDisplayName) & "-" & ListingID.ToString
        End Function

        ''' <summary>
        ''' Same category/display-name path as GetListingDetailsPageURL without WebRoot, so the
        ''' result begins with "/" and is relative to the site root.
        ''' </summary>
        Public Function GetListingDetailsPageRootRelativeURL(ByVal Category As String, ByVal ProperDisplayName As String) As String
            Return "/" & WC_WebUtilities.GetURLSafeStringWithSpaceCharacterReplacement(Category) & "/" & WC_WebUtilities.GetURLSafeStringWithSpaceCharacterReplacement(ProperDisplayName)
        End Function

        ''' <summary>
        ''' Category page is WebRoot &amp; "/" &amp; the safe category text, which also serves as
        ''' the subcategory URL when no subcategory exists.
        ''' </summary>
        Public Function GetCategoryPageURL(ByVal Category As String) As String
            Return WC_ApplicationManager.ApplicationInstance.WebRoot & "/" & WC_WebUtilities.GetURLSafeStringWithSpaceCharacterReplacement(Category)
        End Function

        ''' <summary>
        ''' Adds a subcategory segment only when SubCategory is non-empty. In VB, Nothing compares
        ''' equal to "", so a Nothing subcategory also takes the Else branch. In that case the
        ''' result equals GetCategoryPageURL(Category), which UpdateListingPageCacheFromListingIDs
        ''' relies on to skip a duplicate request.
        ''' </summary>
        Public Function GetSubCategoryPageURL(ByVal Category As String, ByVal SubCategory As String) As String
            Dim url As String = ""
            If SubCategory <> "" Then
                url = WC_ApplicationManager.ApplicationInstance.WebRoot & "/" & WC_WebUtilities.GetURLSafeStringWithSpaceCharacterReplacement(Category) & "/" & WC_WebUtilities.GetURLSafeStringWithSpaceCharacterReplacement(SubCategory)
            Else
                url = WC_ApplicationManager.ApplicationInstance.WebRoot & "/" & WC_WebUtilities.GetURLSafeStringWithSpaceCharacterReplacement(Category)
            End If
            Return url
        End Function

        ''' <summary>
        ''' Looks up the listing's display name and category in Listing_View, then delegates to the
        ''' string overload. ListingID is an Integer, so only digits are joined into the SQL.
        ''' </summary>
        Public Function GetListingDetailsPageURL(ByVal ListingID As Integer) As String
            Dim ProperDisplayName As String = ""
            Dim Category As String = ""

            Dim SQL As String = "Select ProperDisplayName, ListingCategory_Category " & _
                                "From Listing_View " & _
                                "Where Listing_ListingID = " & ListingID.ToString & _
								" OPTION(USE HINT('FORCE_LEGACY_CARDINALITY_ESTIMATION'))"

            Dim Data As WC_Data = New WC_Data("")
            Data.OpenDataReader(SQL, CommandType.Text, Nothing)
            ' If several rows come back, the last one read wins. If none come back, both names
            ' stay empty and the URL is built from empty segments.
            While Data.DataReader.Read
                ProperDisplayName = Data.DataReader("ProperDisplayName").ToString
                Category = Data.DataReader("ListingCategory_Category").ToString
            End While
            ' The reader is closed before Dispose so that both the reader and the WC_Data wrapper
            ' are released.
            Data.DataReader.Close()
            Data.Dispose()

            Return GetListingDetailsPageURL(Category, ProperDisplayName)
        End Function

        ''' <summary>
        ''' Expects a row shaped like Listing_View with ProperDisplayName and
        ''' ListingCategory_Category columns. The DataRow indexer throws ArgumentException if either
        ''' column is absent.
        ''' </summary>
        Public Function GetListingDetailsPageURL(ByVal ListingViewDataRow As DataRow) As String
            Dim ProperDisplayName As String = ""
            Dim Category As String = ""

            ProperDisplayName = ListingViewDataRow("ProperDisplayName").ToString
            Category = ListingViewDataRow("ListingCategory_Category").ToString

            Return GetListingDetailsPageURL(Category, ProperDisplayName)
        End Function

		'***************************************************************************
		'** FUNCTION: GetProfileListingIDs
		'** 
		'** DESCRIPTION: This function accepts a list of ProfileIDs and performs
		'** a lookup that will return a list of the associated ListingIDs. 
		'**
		'***************************************************************************
		Public Function GetProfileListingIDs(ByVal ProfileIDs As List(Of Integer)) As List(Of Integer)
			' Collects every ListingID whose ProfileID is in the list, in the order the reader
			' returns them. The callers below pass a non-empty list:
			' UpdateListingPageCacheFromProfileIDs checks Count first, and the single-ID overload
			' always adds one entry.
			Dim ListingIDs As New List(Of Integer)

			' The IDs are integers, so the comma-separated IN list holds only numbers. For
			' example, ProfileIDs {3, 7} become "in (3,7)".
			Dim SQL As String = "Select ListingID From Listing Where ProfileID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(ProfileIDs, False) & ")" & _
								" OPTION(USE HINT('FORCE_LEGACY_CARDINALITY_ESTIMATION'))"

			Dim Data As WC_Data = New WC_Data("")
			Data.OpenDataReader(SQL, CommandType.Text, Nothing)
			While Data.DataReader.Read
				ListingIDs.Add(Data.DataReader("ListingID"))
			End While
			Data.DataReader.Close()
			Data.Dispose()

			Return ListingIDs
		End Function


        ''' <summary>
        ''' Requests the listing page first, then the category page, then the subcategory page when
        ''' it differs. Each request goes through GetHTMLFromURL with the "Crawler" argument, so the
        ''' request matches the URI the full-page cache stores for bots. The method runs on a worker
        ''' thread started by UpdateListingPageCacheFromListingIDsAsync.
        ''' </summary>
        Private Sub UpdateListingPageCacheFromListingIDs(ByVal strProperDisplayName As String, ByVal strCategory As String, ByVal strSubCategory As String)
            'the full page cache lib uri will match what the bots request, so we are going back to
            'requesting the actual page - that will match what the full page cache has cached for the bots
            Dim CategoryURL As String = GetCategoryPageURL(strCategory)
            ' An empty subcategory makes SubCategoryURL equal to CategoryURL, and the check below
            ' then skips it.
            Dim SubCategoryURL As String = GetSubCategoryPageURL(strCategory, strSubCategory)
            Dim ListingDetailsURL As String = GetListingDetailsPageURL(strCategory, strProperDisplayName)

            ' The same UpdateCachedPage=True parameter is appended to all three URLs, so the
            ' comparison below still detects equal base URLs.
            CategoryURL = WC_QueryStringHelper.AppendQueryStringParameterToURL(CategoryURL, "UpdateCachedPage", "True")
            SubCategoryURL = WC_QueryStringHelper.AppendQueryStringParameterToURL(SubCategoryURL, "UpdateCachedPage", "True")
            ListingDetailsURL = WC_QueryStringHelper.AppendQueryStringParameterToURL(ListingDetailsURL, "UpdateCachedPage", "True")

            WC_WebUtilities.GetHTMLFromURL(ListingDetailsURL, True, "Crawler")
            WC_WebUtilities.GetHTMLFromURL(CategoryURL, True, "Crawler")

            ' The comparison ignores case, so URLs that differ only in letter case count as the
            ' same page and get one request. Example: with category "Dining" and an empty
            ' subcategory, both URLs end in "/Dining?..." and only two pages are requested.
            If CategoryURL.ToLower <> SubCategoryURL.ToLower Then
                WC_WebUtilities.GetHTMLFromURL(SubCategoryURL, True, "Crawler")
            End If
        End Sub

		''' <summary>
		''' Runs one cache refresh thread per listing row and returns without waiting for any of
		''' them. IDs of zero or less are dropped first. If none remain, no query runs, which also
		''' avoids an empty IN list.
		''' </summary>
		Public Sub UpdateListingPageCacheFromListingIDsAsync(ByVal ListingIDs As List(Of Integer))

			Dim SanitizedListingIDList As New List(Of Integer)
			For Each ID As Integer In ListingIDs
				If ID > 0 Then
					SanitizedListingIDList.Add(ID)
				End If
			Next

			' Listing_View supplies the three names that UpdateListingPageCacheFromListingIDs
			' needs to rebuild each page URL.
			If SanitizedListingIDList.Count > 0 Then
				Dim strSQL As String = "Select ProperDisplayName, ListingCategory_Category, ListingSubCategory_SubCategory " & _
										"From Listing_View " & _
										"Where Listing_ListingID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(SanitizedListingIDList, False) & ")" & _
										" OPTION(USE HINT('FORCE_LEGACY_CARDINALITY_ESTIMATION'))"

				Dim ws As New WC_Data("")
				Dim dt As New DataTable
				Dim adp As SqlDataAdapter
				' The whole result is loaded into a DataTable, and the WC_Data is disposed before
				' any thread starts, so the threads only use the copied strings.
				adp = ws.GetDataAdapter(strSQL, Nothing, Nothing, CommandType.Text, Nothing)
				adp.Fill(dt)
				ws.Dispose()

				Dim row As DataRow

				For Each row In dt.Rows
					' This Try only covers reading the row and starting the thread. A failure
					' there skips that row and the loop moves on to the next listing. Exceptions
					' raised later inside the started thread are not caught here.
					Try
						' Thread the updating of the FPC
						Dim strProperDisplayName As String = row("ProperDisplayName").ToString
						' These are declared inside the loop body, so each lambda captures its own
						' row's values rather than the last row's.
						Dim strCategory As String = row("ListingCategory_Category").ToString
						Dim strSubCategory As String = row("ListingSubCategory_SubCategory").ToString


						Dim t As New System.Threading.Thread(Sub() Me.UpdateListingPageCacheFromListingIDs(strProperDisplayName, strCategory, strSubCategory))
						' Lowest priority keeps these page requests behind other work. A new
						' Thread defaults to foreground, so the threads can keep the process alive
						' until their requests finish.
						t.Priority = System.Threading.ThreadPriority.Lowest
						t.Start()
					Catch ex As Exception
					End Try

				Next

			End If
		End Sub


		''' <summary>
		''' The Count check keeps an empty list from reaching GetProfileListingIDs. A profile with
		''' no listings gives an empty ID list, which the async method then ignores.
		''' </summary>
		Public Sub UpdateListingPageCacheFromProfileIDs(ByVal ProfileIDs As List(Of Integer))
            If ProfileIDs.Count > 0 Then
                UpdateListingPageCacheFromListingIDsAsync(Me.GetProfileListingIDs(ProfileIDs))
            End If
        End Sub

        ''' <summary>
        ''' Wraps the single ID in a one-item list and follows the same path as
        ''' UpdateListingPageCacheFromProfileIDs.
        ''' </summary>
        Public Sub UpdateListingPageCacheFromProfileID(ByVal ProfileID As Integer)
            Dim ProfileIDs As New List(Of Integer)
            ProfileIDs.Add(ProfileID)
            UpdateListingPageCacheFromListingIDsAsync(Me.GetProfileListingIDs(ProfileIDs))
        End Sub

        ''' <summary>
        ''' Returns one active web listing for the profile. Sorting PrimaryListing descending puts a
        ''' primary listing first when one exists. The ProfileID &gt; 0 filter means a zero or
        ''' negative ID matches no row. The value returned when no row matches is decided by
        ''' ExecuteScalarCommand with NumberType.
        ''' </summary>
        Public Shared Function GetProfileDefaultListingID(ByVal ProfileID As Integer) As Integer
            Dim DefaultListingID As Integer = 0

            Dim Data As New WC_Data("")
            ' The exception is rethrown to the caller, and Finally disposes the data object on
            ' both the success and failure paths.
            Try
				Dim SQL As String = "Select Top 1  ListingID From Listing Where WebListing = 1 And Active = 1 And ProfileID > 0 And ProfileID = " & ProfileID.ToString & " Order By PrimaryListing Desc" & _
									" OPTION(USE HINT('FORCE_LEGACY_CARDINALITY_ESTIMATION'))"
				DefaultListingID = CType(Data.ExecuteScalarCommand(SQL, WC_Data.ExpectedType.NumberType, Nothing, Nothing), Integer)
            Catch ex As Exception
                Throw ex
            Finally
                Data.Dispose()
            End Try

            Return DefaultListingID
        End Function

End Class
