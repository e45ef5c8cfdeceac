' Builds and maintains the SystemURLCache table. Each row maps a generated friendly URL for a
' listing, a category results page or an event to its type, object ID and profile ID; redirect
' rows also carry a RedirectURL that points at a listing URL. The GetListOf methods read source
' tables or views and turn each row into one or more WC_SystemURLCacheItem objects.
' PopulateSystemURLCacheIfNecessary counts cached rows per type group and, for any group with
' none, passes the generated list through InsertURLCache to Insert. CreateWLLLegacyRedirects
' replaces every type 8 row inside one transaction by setting the inherited TransactionConnection
' and TransactionObject, which Insert checks. Shared Clear and Remove methods delete rows by type
' group, by URL text or by exact key.
Imports System.Data.SqlClient
Imports System.Text
Imports WelviNo
Imports BelreNo.WC_Enums
Imports System.Web.HttpUtility

Public Class WC_SystemURLCacheManager
	Inherits WC_DataManagerBase

	Public Sub New()

End Sub

	''' <summary>
	''' Writes one cache row and stores the new identity on SystemURL.SystemURLCacheID. The URL goes
	''' in as an NVarChar parameter. The numeric values are concatenated into the statement, the
	''' date goes through GetDateSQLValue, and RedirectURL goes through GetStringSQLValue with 3000
	''' passed as its length argument.
	''' </summary>
	Public Sub Insert(ByVal SystemURL As WC_SystemURLCacheItem)
		Dim objData As WC_Data = InitializeDataAccessLayer()

		Dim sSQLStmt As String = "INSERT INTO SystemURLCache(SystemURLType, ObjectID, ProfileID, URL, DateCreated, RedirectURL)"
		sSQLStmt += " VALUES (" & CInt(SystemURL.SystemURLType).ToString & ", " & SystemURL.ObjectID.ToString & ", " & SystemURL.ProfileID.ToString & ", @systemURL, " & WC_Data.GetDateSQLValue(SystemURL.DateCreated) & ", " & WC_Data.GetStringSQLValue(SystemURL.RedirectURL, 3000) & ")"

		objData.AddParameterToSQLCommand("@systemURL", SqlDbType.NVarChar)
		objData.SetSQLCommandParameterValue("@systemURL", SystemURL.URL)

		Try
			' The exact URL "/events", compared case-insensitively, is never stored, and
			' SystemURLCacheID then keeps its prior value. Generated event URLs such as
			' "/Events/Name-5/Detail" are longer, so they do not match and are still written.
			If SystemURL.URL.ToLower <> "/events" Then
				' When CreateWLLLegacyRedirects has opened a connection and transaction, the
				' insert joins them so it commits or rolls back with the preceding delete.
				' Otherwise the insert runs on its own.
				If TransactionConnection IsNot Nothing Then
					SystemURL.SystemURLCacheID = objData.ExecuteInsertCommand(sSQLStmt, TransactionConnection, TransactionObject)
				Else
					SystemURL.SystemURLCacheID = objData.ExecuteInsertCommand(sSQLStmt, Nothing, Nothing)
				End If
			End If
		Catch ex As Exception
			Throw ex
		Finally
			objData.Dispose()
		End Try
	End Sub

	''' <summary>
	''' Copies only the columns the reader actually returns. A query that selects a subset of
	''' columns therefore leaves the remaining properties of obj untouched instead of failing.
	''' </summary>
	Public Sub MapDataReaderToObject(ByVal DataReader As System.Data.SqlClient.SqlDataReader, ByVal obj As WelviNo.WC_SystemURLCacheItem)
		If WC_Data.DataReaderHasColumn("SystemURLCacheID", DataReader) = True Then
			obj.SystemURLCacheID = WC_Data.GetDataReaderItemValue("SystemURLCacheID", DataReader)
		End If
		If WC_Data.DataReaderHasColumn("SystemURLType", DataReader) = True Then
			obj.SystemURLType = WC_Data.GetDataReaderItemValue("SystemURLType", DataReader)
		End If
		If WC_Data.DataReaderHasColumn("ObjectID", DataReader) = True Then
			obj.ObjectID = WC_Data.GetDataReaderItemValue("ObjectID", DataReader)
		End If
		If WC_Data.DataReaderHasColumn("ProfileID", DataReader) = True Then
			obj.ProfileID = WC_Data.GetDataReaderItemValue("ProfileID", DataReader)
		End If
		If WC_Data.DataReaderHasColumn("URL", DataReader) = True Then
			obj.URL = WC_Data.GetDataReaderItemValue("URL", DataReader)
		End If
		If WC_Data.DataReaderHasColumn("DateCreated", DataReader) = True Then
			obj.DateCreated = WC_Data.GetDataReaderItemValue("DateCreated", DataReader)
		End If
		If WC_Data.DataReaderHasColumn("RedirectURL", DataReader) = True Then
			obj.RedirectURL = WC_Data.GetDataReaderItemValue("RedirectURL", DataReader)
		End If
	End Sub

	''' <summary>
	''' Looks up the cache row for a URL. If nothing matches, the result is a new empty item rather
	''' than Nothing, so callers must inspect its fields to tell a miss from a hit.
	''' </summary>
	Public Function GetSystemURLCacheItem(ByVal URL As String) As WC_SystemURLCacheItem
           Dim objData As WC_Data = InitializeDataAccessLayer()
           Dim ItemFound As WC_SystemURLCacheItem = New WC_SystemURLCacheItem
		Dim parameters As List(Of SqlParameter) = New List(Of SqlParameter)

		' LIKE treats % and _ in the supplied URL as wildcards. For example, "/a_b" would also
		' match a stored "/axb".
		Dim sSQL As String = "SELECT * FROM SystemURLCache WHERE URL LIKE @url"
		parameters.Add(New SqlParameter("@url", URL))

           Try
               objData.OpenDataReader(sSQL, CommandType.Text, parameters)
               ' Every matching row is mapped onto the same object, so when several rows match,
               ' the values of the last row read win.
               While objData.DataReader.Read
                   Me.MapDataReaderToObject(objData.DataReader, ItemFound)
               End While
               objData.CloseDataReader()
           Catch ex As Exception
               Throw ex
           Finally
               objData.Dispose()
           End Try
           Return ItemFound
       End Function

       ''' <summary>
       ''' Counts rows of types 1, 2 and 3. PopulateSystemURLCacheIfNecessary regenerates listing
       ''' URLs only when this count is zero, and ClearListingSystemURLCache deletes the same three
       ''' types.
       ''' </summary>
       Public Function GetSystemURLCachedListingsCount() As Integer
           Dim Count As Integer = 0
           Dim objData As WC_Data = InitializeDataAccessLayer()
           Dim sSQL As String = "SELECT COUNT(SystemURLCacheID) FROM SystemURLCache WHERE SystemURLType in (1,2,3)"
           Try
               Count = objData.ExecuteScalarCommand(sSQL, WC_Data.ExpectedType.NumberType, Nothing, Nothing)
           Catch ex As Exception
               Throw ex
           Finally
               objData.Dispose()
           End Try
           Return Count
       End Function

       ''' <summary>
       ''' Counts type 8 rows. This is the same set that CreateWLLLegacyRedirects and
       ''' ClearListingRedirectsSystemURLCache delete, and a zero count makes
       ''' PopulateSystemURLCacheIfNecessary regenerate the listing redirects.
       ''' </summary>
       Public Function GetSystemURLCachedListingRedirectsCount() As Integer
           Dim Count As Integer = 0
           Dim objData As WC_Data = InitializeDataAccessLayer()
           Dim sSQL As String = "SELECT COUNT(SystemURLCacheID) FROM SystemURLCache WHERE SystemURLType in (8)"
           Try
               Count = objData.ExecuteScalarCommand(sSQL, WC_Data.ExpectedType.NumberType, Nothing, Nothing)
           Catch ex As Exception
               Throw ex
           Finally
               objData.Dispose()
           End Try
           Return Count
       End Function

       ''' <summary>
       ''' Counts types 4 and 5, the group whose zero count triggers regeneration of category
       ''' results URLs and which ClearResultsSystemURLCache removes.
       ''' </summary>
       Public Function GetSystemURLCachedResultsCount() As Integer
           Dim Count As Integer = 0
           Dim objData As WC_Data = InitializeDataAccessLayer()
           Dim sSQL As String = "SELECT COUNT(SystemURLCacheID) FROM SystemURLCache WHERE SystemURLType in (4,5)"
           Try
               Count = objData.ExecuteScalarCommand(sSQL, WC_Data.ExpectedType.NumberType, Nothing, Nothing)
           Catch ex As Exception
               Throw ex
           Finally
               objData.Dispose()
           End Try
           Return Count
       End Function


       ''' <summary>
       ''' Counts types 6 and 7, the group whose zero count triggers regeneration of event URLs and
       ''' which ClearEventsSystemURLCache removes.
       ''' </summary>
       Public Function GetSystemURLCachedEventsCount() As Integer
           Dim Count As Integer = 0
           Dim objData As WC_Data = InitializeDataAccessLayer()
           Dim sSQL As String = "SELECT COUNT(SystemURLCacheID) FROM SystemURLCache WHERE SystemURLType in (6,7)"
           Try
               Count = objData.ExecuteScalarCommand(sSQL, WC_Data.ExpectedType.NumberType, Nothing, Nothing)
           Catch ex As Exception
               Throw ex
           Finally
               objData.Dispose()
           End Try
           Return Count
       End Function

       ''' <summary>
       ''' Counts cached URLs that contain a literal percent sign. In the T-SQL LIKE pattern, the
       ''' bracketed [%] matches the character itself rather than acting as a wildcard.
       ''' </summary>
       Public Function GetSystemURLV1Count() As Integer
           Dim Count As Integer = 0
           Dim objData As WC_Data = InitializeDataAccessLayer()
           Dim sSQL As String = "SELECT COUNT(SystemURLCacheID) FROM SystemURLCache WHERE URL LIKE '%[%]%'"
           Try
               Count = objData.ExecuteScalarCommand(sSQL, WC_Data.ExpectedType.NumberType, Nothing, Nothing)
           Catch ex As Exception
               Throw ex
           Finally
               objData.Dispose()
           End Try
           Return Count
       End Function

       ''' <summary>
       ''' Generates up to three cache items per active web listing, each ending in "-ListingID".
       ''' For example, if the URL-safe forms are Category "Food", SubCategory "Pizza" and name
       ''' "Joes" with ListingID 42, the items are "/Joes-42", "/Food/Joes-42" and
       ''' "/Food/Pizza/Joes-42".
       ''' </summary>
       Public Function GetListOfListingURLsToCache() As WC_ObservableCollection(Of WC_SystemURLCacheItem)
           Dim URLs As WC_ObservableCollection(Of WC_SystemURLCacheItem) = New WC_ObservableCollection(Of WC_SystemURLCacheItem)
           Dim objData As WC_Data = InitializeDataAccessLayer()
           Dim sSQL As String = ""

           ' The XML literal serves as a multi-line string. .Value turns "&lt;&gt;" into "<>".
           sSQL = <xml>
SELECT ListingCategory_Category, ListingSubCategory_SubCategory, ProperDisplayName, Listing_ListingID as ObjectID, Listing_ProfileID
FROM ListingURL_View 
WHERE Listing_ListingID &lt;&gt; 0 AND Listing_Active = 1 AND Listing_WebListing = 1
        </xml>.Value


           Try
               ' Columns are read by position below (0 category, 1 subcategory, 2 display name, 3
               ' listing ID, 4 profile ID), so the SELECT column order must be kept in step with
               ' these reads.
               objData.OpenDataReader(sSQL, CommandType.Text, Nothing)
               Dim URLItem As WC_SystemURLCacheItem
               While objData.DataReader.Read
                   URLItem = New WC_SystemURLCacheItem
                   Dim Category As String = objData.DataReader.GetString(0)
                   Dim SubCategory As String = objData.DataReader.GetString(1)
                   Dim ProperDisplayName As String = objData.DataReader.GetString(2)
                   Dim ListingID As Integer = objData.DataReader.GetInt32(3)
                   Dim ProfileID As Integer = objData.DataReader.GetInt32(4)

                   ' Each name is converted only when non-empty, so an empty value stays empty and
                   ' the emptiness checks further down still skip the matching URL.
                   If ProperDisplayName <> "" Then
                       ProperDisplayName = WC_URLRewriteManager2.GetURLSafeStringWithSpaceCharacterReplacement(ProperDisplayName)
                   End If

                   If Category <> "" Then
                       Category = WC_URLRewriteManager2.GetURLSafeStringWithSpaceCharacterReplacement(Category)
                   End If

                   If SubCategory <> "" Then
                       SubCategory = WC_URLRewriteManager2.GetURLSafeStringWithSpaceCharacterReplacement(SubCategory)
                   End If

                   'Create /ProperDisplayName 
                   If ProperDisplayName <> "" Then
                       URLItem.URL = "/" & ProperDisplayName & "-" & ListingID
                       ' The built URL is URL-decoded before storing, so any percent-escapes
                       ' produced for the names are stored in decoded form.
                       URLItem.URL = UrlDecode(URLItem.URL)
                       URLItem.SystemURLType = WC_SystemURLCacheItem.SystemURLTypeEnum.ListingName
                       URLItem.ObjectID = ListingID
                       URLItem.ProfileID = ProfileID
                       URLs.Add(URLItem)
                   End If

                   'Create /Category/ProperDisplayName
                   If Category <> "" Then
                       Dim URLItem2 As WC_SystemURLCacheItem = New WC_SystemURLCacheItem
                       URLItem2.URL = "/" & Category & "/" & ProperDisplayName & "-" & ListingID
                       URLItem2.URL = UrlDecode(URLItem2.URL)
                       URLItem2.SystemURLType = WC_SystemURLCacheItem.SystemURLTypeEnum.ListingCategoryName
                       URLItem2.ObjectID = ListingID
                       URLItem2.ProfileID = ProfileID
                       URLs.Add(URLItem2)
                   End If

                   'Create /Category/Subcategory/ProperDisplayName
                   If SubCategory <> "" Then
                       Dim URLItem3 As WC_SystemURLCacheItem = New WC_SystemURLCacheItem
                       URLItem3.URL = "/" & Category & "/" & SubCategory & "/" & ProperDisplayName & "-" & ListingID
                       URLItem3.URL = UrlDecode(URLItem3.URL)
                       URLItem3.SystemURLType = WC_SystemURLCacheItem.SystemURLTypeEnum.ListingCategorySubcategoryName
                       URLItem3.ObjectID = ListingID
                       URLItem3.ProfileID = ProfileID
                       URLs.Add(URLItem3)
                   End If
               End While
               objData.CloseDataReader()
           Catch ex As Exception
               Throw ex
           Finally
               objData.Dispose()
           End Try
           Return URLs
       End Function

       ''' <summary>
       ''' Reads the same listing view as GetListOfListingURLsToCache and produces the same three
       ''' URL shapes without the "-ListingID" suffix. Each item's RedirectURL is the suffixed URL
       ''' that the listing method generates, so "/Food/Joes" redirects to "/Food/Joes-42".
       ''' </summary>
       Public Function GetListOfListingRedirectURLsToCache() As WC_ObservableCollection(Of WC_SystemURLCacheItem)
           Dim URLs As WC_ObservableCollection(Of WC_SystemURLCacheItem) = New WC_ObservableCollection(Of WC_SystemURLCacheItem)
           Dim objData As WC_Data = InitializeDataAccessLayer()
           Dim sSQL As String = ""

           sSQL = <xml>
SELECT ListingCategory_Category, ListingSubCategory_SubCategory, ProperDisplayName, Listing_ListingID as ObjectID, Listing_ProfileID
FROM ListingURL_View 
WHERE Listing_ListingID &lt;&gt; 0 AND Listing_Active = 1 AND Listing_WebListing = 1
        </xml>.Value


           Try
               objData.OpenDataReader(sSQL, CommandType.Text, Nothing)
               Dim URLItem As WC_SystemURLCacheItem
               While objData.DataReader.Read
                   URLItem = New WC_SystemURLCacheItem
                   Dim Category As String = objData.DataReader.GetString(0)
                   Dim SubCategory As String = objData.DataReader.GetString(1)
                   Dim ProperDisplayName As String = objData.DataReader.GetString(2)
                   Dim ListingID As Integer = objData.DataReader.GetInt32(3)
                   Dim ProfileID As Integer = objData.DataReader.GetInt32(4)

                   If ProperDisplayName <> "" Then
                       ProperDisplayName = WC_URLRewriteManager2.GetURLSafeStringWithSpaceCharacterReplacement(ProperDisplayName)
                   End If

                   If Category <> "" Then
                       Category = WC_URLRewriteManager2.GetURLSafeStringWithSpaceCharacterReplacement(Category)
                   End If

                   If SubCategory <> "" Then
                       SubCategory = WC_URLRewriteManager2.GetURLSafeStringWithSpaceCharacterReplacement(SubCategory)
                   End If

                   'Create /ProperDisplayName 
                   If ProperDisplayName <> "" Then
                       URLItem.URL = "/" & ProperDisplayName
                       URLItem.URL = UrlDecode(URLItem.URL)
                       ' Only URL is decoded. RedirectURL keeps the URL-safe text as built.
                       URLItem.RedirectURL = "/" & ProperDisplayName & "-" & ListingID
                       URLItem.SystemURLType = WC_SystemURLCacheItem.SystemURLTypeEnum.Redirect
                       URLItem.ObjectID = ListingID
                       URLItem.ProfileID = ProfileID
                       URLs.Add(URLItem)
                   End If

                   'Create /Category/ProperDisplayName
                   If Category <> "" Then
                       Dim URLItem2 As WC_SystemURLCacheItem = New WC_SystemURLCacheItem
                       URLItem2.URL = "/" & Category & "/" & ProperDisplayName
                       URLItem2.URL = UrlDecode(URLItem2.URL)
                       URLItem2.RedirectURL = "/" & Category & "/" & ProperDisplayName & "-" & ListingID
                       URLItem2.SystemURLType = WC_SystemURLCacheItem.SystemURLTypeEnum.Redirect
                       URLItem2.ObjectID = ListingID
                       URLItem2.ProfileID = ProfileID
                       URLs.Add(URLItem2)
                   End If

                   'Create /Category/Subcategory/ProperDisplayName
                   If SubCategory <> "" Then
                       Dim URLItem3 As WC_SystemURLCacheItem = New WC_SystemURLCacheItem
                       URLItem3.URL = "/" & Category & "/" & SubCategory & "/" & ProperDisplayName
                       URLItem3.URL = UrlDecode(URLItem3.URL)
                       URLItem3.RedirectURL = "/" & Category & "/" & SubCategory & "/" & ProperDisplayName & "-" & ListingID
                       URLItem3.SystemURLType = WC_SystemURLCacheItem.SystemURLTypeEnum.Redirect
                       URLItem3.ObjectID = ListingID
                       URLItem3.ProfileID = ProfileID
                       URLs.Add(URLItem3)
                   End If
               End While
               objData.CloseDataReader()
           Catch ex As Exception
               Throw ex
           Finally
               objData.Dispose()
           End Try
           Return URLs
       End Function

       ''' <summary>
       ''' Generates results-page URLs: one "/Category" item per category and one
       ''' "/Category/SubCategory" item per subcategory. The category ID or subcategory ID becomes
       ''' ObjectID, and ProfileID is left unset. This method builds its data layer with New
       ''' WC_Data("") instead of InitializeDataAccessLayer.
       ''' </summary>
       Public Function GetListOfResultsURLsToCache() As WC_ObservableCollection(Of WC_SystemURLCacheItem)
           Dim URLs As WC_ObservableCollection(Of WC_SystemURLCacheItem) = New WC_ObservableCollection(Of WC_SystemURLCacheItem)
           Dim objData As WC_Data = New WC_Data("")
           Dim sSQL As String = ""

           ' The left outer join returns one row per category and subcategory pair. A category
           ' with no subcategories still yields one row, with SubCategory '' and SubcategoryID 0
           ' from ISNULL, so only its category URL is produced.
           sSQL = <xml>
SELECT ListingCategory.Category, ListingCategory.CategoryID, ISNULL(ListingSubCategory.SubCategory, '') as SubCategory, ISNULL(ListingSubCategory.SubCategoryID, 0) as SubcategoryID
FROM ListingCategory
	LEFT OUTER JOIN ListingSubcategory ON ListingCategory.CategoryID = ListingSubcategory.CategoryID
        </xml>.Value

           Try
               objData.OpenDataReader(sSQL, CommandType.Text, Nothing)
               ' Holds the last category emitted, after URL-safe conversion, so that a category
               ' spread over several subcategory rows yields a single "/Category" item. The check
               ' compares only with the previous emission, so it relies on the reader returning a
               ' category's rows one after another.
               Dim CurrentCategory As String = ""
               While objData.DataReader.Read
                   Dim URLItem As New WC_SystemURLCacheItem
                   Dim Category As String = objData.DataReader.GetString(0)
                   Dim CategoryID As Integer = objData.DataReader.GetInt32(1)
                   Dim SubCategory As String = objData.DataReader.GetString(2)
                   Dim SubCategoryID As Integer = objData.DataReader.GetInt32(3)


                   If Category <> "" Then
                       Category = WC_URLRewriteManager2.GetURLSafeStringWithSpaceCharacterReplacement(Category)
                   End If

                   If SubCategory <> "" Then
                       SubCategory = WC_URLRewriteManager2.GetURLSafeStringWithSpaceCharacterReplacement(SubCategory)
                   End If

                   'Create /Category
                   If Category <> "" And Category <> CurrentCategory Then
                       URLItem.URL = "/" & Category
                       URLItem.URL = UrlDecode(URLItem.URL)
                       URLItem.SystemURLType = WC_SystemURLCacheItem.SystemURLTypeEnum.ResultsCategory
                       URLItem.ObjectID = CategoryID
                       URLs.Add(URLItem)
                       CurrentCategory = Category
                   End If

                   'Create /Category/SubCategory
                   If SubCategory <> "" Then
                       Dim URLItem2 As New WC_SystemURLCacheItem
                       URLItem2.URL = "/" & Category & "/" & SubCategory
                       URLItem2.URL = UrlDecode(URLItem2.URL)
                       URLItem2.SystemURLType = WC_SystemURLCacheItem.SystemURLTypeEnum.ResultsCategorySubcategory
                       URLItem2.ObjectID = SubCategoryID
                       URLs.Add(URLItem2)
                   End If
               End While
               objData.CloseDataReader()
           Catch ex As Exception
               Throw ex
           Finally
               objData.Dispose()
           End Try
           Return URLs
       End Function

       ''' <summary>
       ''' Generates two cache items per named event, a Detail URL and a Register URL, each carrying
       ''' the event ID and profile ID. Events whose name is empty or NULL produce nothing.
       ''' </summary>
       Public Function GetListOfEventsURLsToCache() As WC_ObservableCollection(Of WC_SystemURLCacheItem)
           Dim URLs As WC_ObservableCollection(Of WC_SystemURLCacheItem) = New WC_ObservableCollection(Of WC_SystemURLCacheItem)
           Dim objData As WC_Data = New WC_Data("")
           Dim sSQL As String = ""

           ' ISNULL on every column lets the positional GetString and GetInt32 calls below read
           ' each row without encountering a database null.
           sSQL = <xml>
SELECT ISNULL(EventList.EventName, ''), ISNULL(EventList.EventID, 0), ISNULL(EventList.ProfileID, 0)
FROM EventList
        </xml>.Value

           Try
               objData.OpenDataReader(sSQL, CommandType.Text, Nothing)
               While objData.DataReader.Read
                   Dim URLItem As New WC_SystemURLCacheItem
                   Dim URLItem2 As New WC_SystemURLCacheItem
                   Dim EventName As String = objData.DataReader.GetString(0)
                   Dim EventID As Integer = objData.DataReader.GetInt32(1)
                   Dim ProfileID As Integer = objData.DataReader.GetInt32(2)

                   If EventName <> "" Then
                       EventName = WC_URLRewriteManager2.GetURLSafeStringWithSpaceCharacterReplacement(EventName)
                   End If

                   'Create /Events/EventName-EventID
                   If EventName <> "" Then
                       ' For an event whose URL-safe name is "Expo" with EventID 7, the two items
                       ' are "/Events/Expo-7/Detail" and "/Events/Expo-7/Register".
                       URLItem.URL = "/Events/" & EventName & "-" & EventID.ToString & "/Detail"
                       URLItem.URL = UrlDecode(URLItem.URL)
                       URLItem.SystemURLType = WC_SystemURLCacheItem.SystemURLTypeEnum.EventsDetail
                       URLItem.ObjectID = EventID
                       URLItem.ProfileID = ProfileID
                       URLs.Add(URLItem)

                       URLItem2.URL = "/Events/" & EventName & "-" & EventID.ToString & "/Register"
                       URLItem2.URL = UrlDecode(URLItem2.URL)
                       URLItem2.SystemURLType = WC_SystemURLCacheItem.SystemURLTypeEnum.EventsRegistration
                       URLItem2.ObjectID = EventID
                       URLItem2.ProfileID = ProfileID
                       URLs.Add(URLItem2)
                   End If
               End While
               objData.CloseDataReader()
           Catch ex As Exception
               Throw ex
           Finally
               objData.Dispose()
           End Try
           Return URLs
       End Function

       ''' <summary>
       ''' Rebuilds only the type groups that currently have no cached rows, which makes it cheap to
       ''' call repeatedly. All four counts are read before any insert, so filling one group cannot
       ''' influence the decision for another. The groups are filled in this order: listings,
       ''' results, events, listing redirects.
       ''' </summary>
       Public Sub PopulateSystemURLCacheIfNecessary()
           Dim ListingCount As Integer = GetSystemURLCachedListingsCount()
           Dim ResultsCount As Integer = GetSystemURLCachedResultsCount()
           Dim EventsCount As Integer = GetSystemURLCachedEventsCount()
           Dim ListingRedirectsCount As Integer = GetSystemURLCachedListingRedirectsCount()

           If ListingCount = 0 Then
               Dim URLs As WC_ObservableCollection(Of WC_SystemURLCacheItem) = New WC_ObservableCollection(Of WC_SystemURLCacheItem)
               Dim RunningURLList As WC_ObservableCollection(Of WC_SystemURLCacheItem) = New WC_ObservableCollection(Of WC_SystemURLCacheItem)
               URLs = GetListOfListingURLsToCache()
               ' The generated list is copied item by item into a second collection before
               ' insertion. The items themselves are the same objects, so the IDs that Insert
               ' assigns also appear on the generated list.
               For Each URL In URLs
                   RunningURLList.Add(URL)
               Next
               InsertURLCache(RunningURLList)
           End If

           If ResultsCount = 0 Then
               Dim URLs As WC_ObservableCollection(Of WC_SystemURLCacheItem) = New WC_ObservableCollection(Of WC_SystemURLCacheItem)
               Dim RunningURLList As WC_ObservableCollection(Of WC_SystemURLCacheItem) = New WC_ObservableCollection(Of WC_SystemURLCacheItem)
               URLs = GetListOfResultsURLsToCache()
               For Each URL In URLs
                   RunningURLList.Add(URL)
               Next
               InsertURLCache(RunningURLList)
           End If

           If EventsCount = 0 Then
               Dim URLs As WC_ObservableCollection(Of WC_SystemURLCacheItem) = New WC_ObservableCollection(Of WC_SystemURLCacheItem)
               Dim RunningURLList As WC_ObservableCollection(Of WC_SystemURLCacheItem) = New WC_ObservableCollection(Of WC_SystemURLCacheItem)
               URLs = GetListOfEventsURLsToCache()
               For Each URL In URLs
                   RunningURLList.Add(URL)
               Next
               InsertURLCache(RunningURLList)
           End If

           If ListingRedirectsCount = 0 Then
               Dim URLs As WC_ObservableCollection(Of WC_SystemURLCacheItem) = New WC_ObservableCollection(Of WC_SystemURLCacheItem)
               Dim RunningURLList As WC_ObservableCollection(Of WC_SystemURLCacheItem) = New WC_ObservableCollection(Of WC_SystemURLCacheItem)
               URLs = GetListOfListingRedirectURLsToCache()
               For Each URL In URLs
                   RunningURLList.Add(URL)
               Next
               InsertURLCache(RunningURLList)
           End If

       End Sub

       ''' <summary>
       ''' Replaces all type 8 redirect rows with a freshly generated set as one unit. The redirect
       ''' list is built first, then a ReadUncommitted transaction wraps the delete and every
       ''' insert. Setting TransactionConnection is what makes Insert route each row through this
       ''' transaction.
       ''' </summary>
       Public Sub CreateWLLLegacyRedirects()
           TransactionConnection = New SqlConnection
           Dim objData As WC_Data = InitializeDataAccessLayer()
           Dim URLs As WC_ObservableCollection(Of WC_SystemURLCacheItem) = New WC_ObservableCollection(Of WC_SystemURLCacheItem)
           Dim DeleteSQL As String = "DELETE FROM SystemURLCache WHERE SystemURLType = 8"


           Try
               URLs = GetListOfListingRedirectURLsToCache()
               TransactionConnection.ConnectionString = WC_ApplicationManager.ApplicationInstance.ConnectionString
               TransactionConnection.Open()
               TransactionObject = TransactionConnection.BeginTransaction(IsolationLevel.ReadUncommitted)
               ' The delete must run before the inserts inside the same transaction; otherwise the
               ' new rows would be removed along with the old ones.
               objData.ExecuteUpdateCommand(DeleteSQL, TransactionConnection, TransactionObject)

               For Each URL In URLs
                   Insert(URL)
               Next
               TransactionObject.Commit()
           Catch ex As Exception
               TransactionObject.Rollback()
           Finally
               TransactionConnection.Close()
           End Try

       End Sub

       ''' <summary>
       ''' Inserts items one at a time, each with its own statement. Unless a transaction connection
       ''' is set, a failure partway through leaves the earlier rows in place.
       ''' </summary>
       Public Sub InsertURLCache(ByVal SystemURLCache As WC_ObservableCollection(Of WC_SystemURLCacheItem))
           For Each CacheItem In SystemURLCache
               Insert(CacheItem)
           Next
       End Sub

	''' <summary>
	''' Removes every row of every type at once. After this, PopulateSystemURLCacheIfNecessary sees
	''' all four counts at zero and regenerates everything.
	''' </summary>
	Public Shared Sub ClearSystemURLCache()
		Dim objData As WC_Data = New WC_Data("")
		Dim sSQL As String = "TRUNCATE TABLE SystemURLCache"

		Try
			objData.ExecuteUpdateCommand(sSQL, Nothing, Nothing)
		Catch ex As Exception
			Throw ex
		Finally
			objData.Dispose()
		End Try
	End Sub

       ''' <summary>
       ''' Deletes types 1, 2 and 3, the group checked by GetSystemURLCachedListingsCount, so the
       ''' next populate call regenerates listing URLs.
       ''' </summary>
       Public Shared Sub ClearListingSystemURLCache()
           Dim objData As WC_Data = New WC_Data("")
           Dim sSQL As String = "DELETE FROM SystemURLCache WHERE SystemURLType IN (1,2,3)"

           Try
               objData.ExecuteDeleteCommand(sSQL, Nothing, Nothing)
           Catch ex As Exception
               Throw ex
           Finally
               objData.Dispose()
           End Try
       End Sub

       ''' <summary>
       ''' Deletes type 8 only, so the next populate call regenerates listing redirects while the
       ''' other groups are left alone.
       ''' </summary>
       Public Shared Sub ClearListingRedirectsSystemURLCache()
           Dim objData As WC_Data = New WC_Data("")
           Dim sSQL As String = "DELETE FROM SystemURLCache WHERE SystemURLType IN (8)"

           Try
               objData.ExecuteDeleteCommand(sSQL, Nothing, Nothing)
           Catch ex As Exception
               Throw ex
           Finally
               objData.Dispose()
           End Try
       End Sub

       ''' <summary>
       ''' Deletes types 4 and 5, so the next populate call regenerates category results URLs.
       ''' </summary>
       Public Shared Sub ClearResultsSystemURLCache()
           Dim objData As WC_Data = New WC_Data("")
           Dim sSQL As String = "DELETE FROM SystemURLCache WHERE SystemURLType IN (4,5)"

           Try
               objData.ExecuteDeleteCommand(sSQL, Nothing, Nothing)
           Catch ex As Exception
               Throw ex
           Finally
               objData.Dispose()
           End Try
       End Sub

       ''' <summary>
       ''' Deletes types 6 and 7, so the next populate call regenerates event URLs.
       ''' </summary>
       Public Shared Sub ClearEventsSystemURLCache()
           Dim objData As WC_Data = New WC_Data("")
           Dim sSQL As String = "DELETE FROM SystemURLCache WHERE SystemURLType IN (6,7)"

           Try
               objData.ExecuteDeleteCommand(sSQL, Nothing, Nothing)
           Catch ex As Exception
               Throw ex
           Finally
               objData.Dispose()
           End Try
       End Sub

       ''' <summary>
       ''' Deletes any row whose URL contains the URL-safe form of the category name anywhere in the
       ''' text, across all types. A name such as "Food" would therefore also remove "/Seafood/..."
       ''' URLs, and listing or event URLs that happen to contain the text. RedirectURL is not
       ''' examined.
       ''' </summary>
       Public Shared Sub RemoveCategoryURLs(ByVal CategoryName As String)
           Dim objData As WC_Data = New WC_Data("")
           Dim sSQL As String = "DELETE FROM SystemURLCache WHERE URL LIKE '%" & WC_URLRewriteManager2.GetURLSafeStringWithSpaceCharacterReplacement(CategoryName) & "%'"

           Try
               objData.ExecuteDeleteCommand(sSQL, Nothing, Nothing)
           Catch ex As Exception
               Throw ex
           Finally
               objData.Dispose()
           End Try
       End Sub

       ''' <summary>
       ''' Deletes only rows that match the type, object ID and profile ID exactly, which can remove
       ''' several rows when a generator produced more than one URL with that key.
       ''' </summary>
       Public Shared Sub RemoveSystemUrlCache(ByVal systemUrlType As WC_SystemURLCacheItem.SystemURLTypeEnum, ByVal objectId As Integer, ByVal profileId As Integer)
           Dim objData As WC_Data = New WC_Data("")
           Dim sSQL As String = "DELETE FROM SystemURLCache WHERE SystemURLType = " & CInt(systemUrlType).ToString & " AND ObjectID = " & objectId.ToString & " AND ProfileID = " & profileId.ToString

           Try
               objData.ExecuteDeleteCommand(sSQL, Nothing, Nothing)
           Catch ex As Exception
               Throw ex
           Finally
               objData.Dispose()
           End Try
       End Sub

   End Class
