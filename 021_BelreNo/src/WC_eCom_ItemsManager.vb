' Reads and writes rows of the eCom_Items table by building SQL text and running it through the
' WC_Data object that InitializeDataAccessLayer returns. Insert, Update and Delete each run one
' statement, either on their own connection or on a connection and transaction passed in; Save
' uses the second form so a whole batch commits or rolls back together. Every reader method sends
' its rows through MapDataReaderToObject, which checks each column before copying it, so queries
' with different column sets can share it. GeteCom_ItemsDataTable and GeteCom_ItemsCount both take
' their FROM and WHERE text from GeteCom_ItemsFromSQL, so a page and the total count apply the
' same filters.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Math

Imports WelviNo
Imports BelreNo.WC_Globals.WC_Enums
Imports BelreNo.WC_Globals.WC_Constants
Imports System.Xml.Linq

Partial Public Class WC_eCom_ItemsManager
    Inherits WC_DataManagerBase

#Region " eCom_ItemsManager Members "

    ''' <summary>
    ''' Read by MapDataReaderToObject: when True, every mapped item runs one more query for its
    ''' custom field values, so loading N rows makes N extra lookups. Defaults to False.
    ''' </summary>
    Private mbol_IncludeCustomFieldValuesInDataMapping As Boolean = False
    Public Property IncludeCustomFieldValuesInDataMapping() As Boolean
        Get
            Return mbol_IncludeCustomFieldValuesInDataMapping
        End Get
        Set(ByVal Value As Boolean)
            mbol_IncludeCustomFieldValuesInDataMapping = Value
        End Set
    End Property


    ''' <summary>
    ''' Stamps the audit fields, runs one insert, and stores the ItemID returned by
    ''' ExecuteInsertCommand on obj. If TransactionConnection is supplied, the statement runs on
    ''' that connection and on TransactionObject; Save relies on this. Otherwise the data layer runs
    ''' it on its own connection.
    ''' </summary>
    Public Sub Insert(ByVal obj As WC_eCom_Items, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)

		'Set the date created & date changed to the current date.
        obj.DateCreated = DateTime.Now.ToString()
        ' Both stamps are set here, just before the statement is built, so the SQL carries them.
        ' Update later replaces DateChanged but writes DateCreated back from whatever the object
        ' holds.
        obj.DateChanged = DateTime.Now.ToString()

        'Set changedBy
        obj.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username


		'Setup the SQL Insert INTO string.
        'Table Name : eCom_Items
        'Columns to insert:
        '			Inactive, ItemTypeID, CategoryID, Title, Descr, SortOrder, Price, InfoURL, IconURL, ImageURL, ImageLink, SmallImageURL, SmallImageLink, SalesTax, DateCreated, DateChanged, ChangedBy, RestrictForMembersOnly, RestrictForAffiliations, Expires, StartDate, EndDate, ShowAsTeaserIfRestricted, TeaserMessage, RestrictedMessage, ItemNum, ItemNum_SalesTax, ShippingAllowDownload, ContentID, DownloadAccessDays, Keywords, LimitedInventory
        Try

            ' Column names and values are matched by position. Adding a column means editing this
            ' list, the value list, the Update statement and MapDataReaderToObject together.
            Dim Sql As String = "Insert Into eCom_Items(Inactive, ItemTypeID, CategoryID, Title, Descr, SortOrder, Price, InfoURL, IconURL, ImageURL, ImageLink, SmallImageURL, SmallImageLink, SalesTax, DateCreated, DateChanged, ChangedBy, RestrictForMembersOnly, RestrictForAffiliations, Expires, StartDate, EndDate, ShowAsTeaserIfRestricted, TeaserMessage, RestrictedMessage, ItemNum, ItemNum_SalesTax, ShippingAllowDownload, ContentID, DownloadAccessDays, Keywords, LimitedInventory)" & _
            "VALUES(" & WC_Data.GetBooleanSQLValue(obj.Inactive) & ", " & obj.ItemTypeID.ToString() & ", " & obj.CategoryID.ToString() & ", " & WC_Data.GetStringSQLValue(obj.Title, 200) & ", " & WC_Data.GetStringSQLValue(obj.Descr, 1073741823) & ", " & obj.SortOrder.ToString() & ", " & obj.Price.ToString() & ", " & WC_Data.GetStringSQLValue(obj.InfoURL, 1073741823) & ", " & WC_Data.GetStringSQLValue(obj.IconURL, 1073741823) & ", " & WC_Data.GetStringSQLValue(obj.ImageURL, 1073741823) & ", " & WC_Data.GetStringSQLValue(obj.ImageLink, 1073741823) & ", " & WC_Data.GetStringSQLValue(obj.SmallImageURL, 1073741823) & ", " & WC_Data.GetStringSQLValue(obj.SmallImageLink, 1073741823) & ", " & WC_Data.GetBooleanSQLValue(obj.SalesTax) & ", " & WC_Data.GetDateSQLValueWithTime(obj.DateCreated) & ", " & WC_Data.GetDateSQLValueWithTime(obj.DateChanged) & ", " & WC_Data.GetStringSQLValue(obj.ChangedBy, 50) & ", " & WC_Data.GetBooleanSQLValue(obj.RestrictForMembersOnly) & ", " & WC_Data.GetBooleanSQLValue(obj.RestrictForAffiliations) & ", " & WC_Data.GetBooleanSQLValue(obj.Expires) & ", " & WC_Data.GetDateSQLValue(obj.StartDate) & ", " & WC_Data.GetDateSQLValue(obj.EndDate) & ", " & WC_Data.GetBooleanSQLValue(obj.ShowAsTeaserIfRestricted) & ", " & WC_Data.GetStringSQLValue(obj.TeaserMessage, 254) & ", " & WC_Data.GetStringSQLValue(obj.RestrictedMessage, 254) & ", " & obj.ItemNum.ToString() & ", " & obj.ItemNum_SalesTax.ToString() & ", " & WC_Data.GetBooleanSQLValue(obj.ShippingAllowDownload) & ", " & obj.ContentID.ToString() & ", " & obj.DownloadAccessDays.ToString() & ", " & WC_Data.GetStringSQLValue(obj.Keywords, 1073741823) & ", " & WC_Data.GetBooleanSQLValue(obj.LimitedInventory) & ")"


			' Each call creates its own data access object. That object is only a channel here,
			' because the transaction arguments decide which connection is used.
			Dim dal As WC_Data = Me.InitializeDataAccessLayer()
			If TransactionConnection IsNot Nothing Then
				' Assigning the returned key here lets items inserted by Save carry their new
				' database ItemID once the batch finishes.
				obj.ItemID = dal.ExecuteInsertCommand(Sql, TransactionConnection, TransactionObject)
			Else
				obj.ItemID = dal.ExecuteInsertCommand(Sql)
			End If
            dal.Dispose()

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Writes every column, not just the changed ones, to the row whose ItemID matches obj.
    ''' DateCreated is written back from obj. An object built by hand, rather than loaded through
    ''' this manager, therefore replaces the stored creation time with its own value.
    ''' </summary>
    Public Sub Update(ByVal obj As WC_eCom_Items, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)

		'Set the date changed to the current date.
        obj.DateChanged = DateTime.Now.ToString()

        'Set changedBy
        obj.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username

        'Setup the SQL Update string.
        'Table Name : eCom_Items
        'Columns to update:
        '			Inactive, ItemTypeID, CategoryID, Title, Descr, SortOrder, Price, InfoURL, IconURL, ImageURL, ImageLink, SmallImageURL, SmallImageLink, SalesTax, DateCreated, DateChanged, ChangedBy, RestrictForMembersOnly, RestrictForAffiliations, Expires, StartDate, EndDate, ShowAsTeaserIfRestricted, TeaserMessage, RestrictedMessage, ItemNum, ItemNum_SalesTax, ShippingAllowDownload, ContentID, DownloadAccessDays, Keywords, LimitedInventory
		'UpdateKey : ItemID

        Try

            ' If no row has this ItemID, the statement changes nothing. Save never sends ItemID 0
            ' here, because it routes those items to Insert.
            Dim Sql As String = "Update eCom_Items Set Inactive = " & WC_Data.GetBooleanSQLValue(obj.Inactive) & ", ItemTypeID = " & obj.ItemTypeID.ToString() & ", CategoryID = " & obj.CategoryID.ToString() & ", Title = " & WC_Data.GetStringSQLValue(obj.Title, 200) & ", Descr = " & WC_Data.GetStringSQLValue(obj.Descr, 1073741823) & ", SortOrder = " & obj.SortOrder.ToString() & ", Price = " & obj.Price.ToString() & ", InfoURL = " & WC_Data.GetStringSQLValue(obj.InfoURL, 1073741823) & ", IconURL = " & WC_Data.GetStringSQLValue(obj.IconURL, 1073741823) & ", ImageURL = " & WC_Data.GetStringSQLValue(obj.ImageURL, 1073741823) & ", ImageLink = " & WC_Data.GetStringSQLValue(obj.ImageLink, 1073741823) & ", SmallImageURL = " & WC_Data.GetStringSQLValue(obj.SmallImageURL, 1073741823) & ", SmallImageLink = " & WC_Data.GetStringSQLValue(obj.SmallImageLink, 1073741823) & ", SalesTax = " & WC_Data.GetBooleanSQLValue(obj.SalesTax) & ", DateCreated = " & WC_Data.GetDateSQLValueWithTime(obj.DateCreated) & ", DateChanged = " & WC_Data.GetDateSQLValueWithTime(obj.DateChanged) & ", ChangedBy = " & WC_Data.GetStringSQLValue(obj.ChangedBy, 50) & ", RestrictForMembersOnly = " & WC_Data.GetBooleanSQLValue(obj.RestrictForMembersOnly) & ", RestrictForAffiliations = " & WC_Data.GetBooleanSQLValue(obj.RestrictForAffiliations) & ", Expires = " & WC_Data.GetBooleanSQLValue(obj.Expires) & ", StartDate = " & WC_Data.GetDateSQLValue(obj.StartDate) & ", EndDate = " & WC_Data.GetDateSQLValue(obj.EndDate) & ", ShowAsTeaserIfRestricted = " & WC_Data.GetBooleanSQLValue(obj.ShowAsTeaserIfRestricted) & ", TeaserMessage = " & WC_Data.GetStringSQLValue(obj.TeaserMessage, 254) & ", RestrictedMessage = " & WC_Data.GetStringSQLValue(obj.RestrictedMessage, 254) & ", ItemNum = " & obj.ItemNum.ToString() & ", ItemNum_SalesTax = " & obj.ItemNum_SalesTax.ToString() & ", ShippingAllowDownload = " & WC_Data.GetBooleanSQLValue(obj.ShippingAllowDownload) & ", ContentID = " & obj.ContentID.ToString() & ", DownloadAccessDays = " & obj.DownloadAccessDays.ToString() & ", Keywords = " & WC_Data.GetStringSQLValue(obj.Keywords, 1073741823) & ", LimitedInventory = " & WC_Data.GetBooleanSQLValue(obj.LimitedInventory) & " Where ItemID = " & obj.ItemID.ToString()


			Dim dal As WC_Data = Me.InitializeDataAccessLayer()
			
			' Uses the same rule as Insert: a supplied connection means the caller's transaction
			' governs the write.
			If TransactionConnection IsNot Nothing Then
				dal.ExecuteUpdateCommand(Sql, TransactionConnection, TransactionObject)
			Else
				dal.ExecuteUpdateCommand(Sql)
			End If
			dal.Dispose()
		Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Only obj.ItemID is used. Every other field of the object is ignored, so an object holding
    ''' just the key is enough.
    ''' </summary>
    Public Sub Delete(ByVal obj As WC_eCom_Items, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)

		'Setup the SQL Delete string.
		'Table Name : eCom_Items
		'Delete Key: ItemID 
        Try

            Dim Sql As String = "Delete From eCom_Items Where ItemID = " & obj.ItemID.ToString()

			Dim dal As WC_Data = Me.InitializeDataAccessLayer()
			If TransactionConnection IsNot Nothing Then
				dal.ExecuteDeleteCommand(Sql, TransactionConnection, TransactionObject)
			Else
				dal.ExecuteDeleteCommand(Sql)
			End If
			dal.Dispose()

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Writes a batch in one transaction. Each item is inserted, updated or deleted according to
    ''' its ObjectCollectionState, and all states are reset to Unchanged only after a successful
    ''' commit.
    ''' </summary>
    Public Sub Save(ByVal objCollection As List(Of WC_eCom_Items))

		Dim dal As WC_Data = Me.InitializeDataAccessLayer()
		' The connection must be open before BeginTransaction. That same open connection is passed
		' to every Insert, Update and Delete below.
		dal.Connection.Open()
		Dim transaction As SqlTransaction = dal.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)

		Try

			For Each obj As WC_eCom_Items In objCollection
				' An ItemID of 0 overrides the stored state. For example, a new item marked
				' Removed or Modified is still inserted, never deleted or updated.
				If obj.ItemID = 0 Then
					obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added
				End If

				' Items in any other state, such as Unchanged, fall through and get no statement.
				Select Case obj.ObjectCollectionState
					Case WC_DataStructureBase.WC_ObjectCollectionState.Added
						Insert(obj, dal.Connection, transaction)
					Case WC_DataStructureBase.WC_ObjectCollectionState.Modified
						Update(obj, dal.Connection, transaction)
					Case WC_DataStructureBase.WC_ObjectCollectionState.Removed
						Delete(obj, dal.Connection, transaction)
				End Select
			Next

			' The commit comes only after every statement has run. A failure in any item jumps to
			' the Catch first, so none of the batch's changes are committed.
			transaction.Commit()

			' States are reset only on success. After a rollback, items inserted before the
			' failure keep the ItemID from the rolled-back insert and stay Added, so a second Save
			' inserts them again.
			For Each obj As WC_eCom_Items In objCollection
				obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Unchanged
			Next

		Catch ex As Exception
			' The rollback and the handling of the exception are left to WC_SQLTransaction, which
			' gets both the transaction and the error.
			WC_SQLTransaction.RollBackTransaction(transaction, ex)
		Finally
			' Runs on both paths, so the connection opened above is released after a commit or a
			' rollback.
			dal.Dispose()
		End Try

	End Sub

	''' <summary>
	''' Loads the listed items by key, with no check of Inactive or the date window. IDs with no row
	''' are simply absent. An empty list returns an empty result without querying, which avoids an
	''' "in ()" clause that SQL Server rejects.
	''' </summary>
	Public Function GeteCom_ItemsList(ByVal ItemIDs As List(Of Integer)) As List(Of WC_eCom_Items)

        Dim objCollection As New List(Of WC_eCom_Items)

        Dim dal As WC_Data = Me.InitializeDataAccessLayer()
        Try
            If ItemIDs.Count > 0 Then

                Dim Sql As String = "Select * From eCom_Items Where ItemID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(ItemIDs, False) & ")"
                dal.OpenDataReader(Sql)
                While dal.DataReader.Read()
                    Dim obj As New WC_eCom_Items()
                    MapDataReaderToObject(dal.DataReader, obj)
                    ' Runs after mapping, so whatever it captures reflects every column just
                    ' copied from the row.
                    obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    objCollection.Add(obj)
                End While
                dal.CloseDataReader()

            End If
        Catch ex As Exception
            Throw ex
        Finally
            dal.Dispose()
        End Try

        Return objCollection
    End Function


    ''' <summary>
    ''' Returns every item whose date window is open now, whatever its Inactive flag. Category and
    ''' ItemType names are added by subqueries and become empty strings when no lookup row matches.
    ''' </summary>
    Public Function GeteCom_ItemsList() As WC_ObservableCollection(Of WC_eCom_Items)

        Dim objCollection As New WC_ObservableCollection(Of WC_eCom_Items)

        Dim dal As WC_Data = Me.InitializeDataAccessLayer()
        Try

            ' The XElement only holds the multi-line SQL text. For an item with Expires = 1,
            ' EndDate is compared with a strict greater-than, so the item drops out at the exact
            ' moment EndDate is reached.
            Dim SqlXml As New XElement("xml", _
            "
Select ecom_Items.*
	, ISNULL((SELECT ECOM_Category FROM eCom_Categories WHERE eCom_Categories.ECOM_CategoryID = eCom_Items.CategoryID), '') as Category
	, ISNULL((SELECT ECOM_ItemType FROM eCom_ItemType WHERE eCom_ItemType.ECOM_ItemTypeID = eCom_Items.ItemTypeID), '') as ItemType
From eCom_Items 
Where (Expires = 0) OR (Expires = 1 AND (StartDate <= GETDATE() AND EndDate > GETDATE()))
")

            ' Value returns the element's text content, which is the SQL written above.
            Dim Sql As String = SqlXml.Value

            dal.OpenDataReader(Sql)
            While dal.DataReader.Read()
                Dim obj As New WC_eCom_Items()
                MapDataReaderToObject(dal.DataReader, obj)
                obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                objCollection.Add(obj)
            End While
            dal.CloseDataReader()
        Catch ex As Exception
            Throw ex
        Finally
            dal.Dispose()
        End Try

        Return objCollection
    End Function


	''' <summary>
	''' Returns a list holding the item with this ItemID, or an empty list when there is no such row
	''' or its date window is closed. Inactive is not checked.
	''' </summary>
	Public Function GeteCom_Item(ByVal ItemID As Integer) As List(Of WC_eCom_Items)
		Dim objCollection As New List(Of WC_eCom_Items)

		Dim dal As WC_Data = Me.InitializeDataAccessLayer()
		Try

			Dim SqlXml As New XElement("xml",
			"
Select ecom_Items.*
	, ISNULL((SELECT ECOM_Category FROM eCom_Categories WHERE eCom_Categories.ECOM_CategoryID = eCom_Items.CategoryID), '') as Category
	, ISNULL((SELECT ECOM_ItemType FROM eCom_ItemType WHERE eCom_ItemType.ECOM_ItemTypeID = eCom_Items.ItemTypeID), '') as ItemType
From eCom_Items 
Where ((Expires = 0) OR (Expires = 1 AND (StartDate <= GETDATE() AND EndDate > GETDATE())))
")

			' The ItemID condition is appended with AND, which is why the Where clause above wraps
			' the whole OR in parentheses. Without them the text would read "(Expires = 0) OR (...
			' AND ItemID = 5)" and would return every non-expiring item.
			Dim Sql As String = SqlXml.Value & " AND ItemID = " & ItemID.ToString()

			dal.OpenDataReader(Sql)

			While dal.DataReader.Read()
				Dim obj As New WC_eCom_Items()
				MapDataReaderToObject(dal.DataReader, obj)
				obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
				objCollection.Add(obj)
			End While
			dal.CloseDataReader()
		Catch ex As Exception
			Throw ex
		Finally
			dal.Dispose()
		End Try

		Return objCollection
	End Function

	''' <summary>
	''' Returns one item's columns plus InventoryQuantity, which is 0 when the item has no inventory
	''' row. No Inactive, expiry or date filter is applied. The scalar subquery needs at most one
	''' inventory row per item, or SQL Server raises an error.
	''' </summary>
	Public Function GeteCom_ItemsInventory(ByVal ItemID As Integer) As DataTable

		Dim dt As New DataTable()
		Dim dal As WC_Data = Me.InitializeDataAccessLayer()
		Try

			Dim SqlXml As New XElement("xml", "
                                                       Select 
*
, ISNULL((Select eCom_ItemInventory.Quantity From eCom_ItemInventory Where eCom_ItemInventory.ItemID = eCom_Items.ItemID), 0) as InventoryQuantity 
From eCom_Items 
Where ItemID = [[ITEMID]]
                                                   ")
			Dim sql As String = SqlXml.Value.ToString()

			' The token is replaced with the integer ItemID, which Visual Basic converts to text
			' implicitly.
			sql = sql.Replace("[[ITEMID]]", ItemID)

			Dim da As SqlDataAdapter = dal.GetDataAdapter(sql)
			da.Fill(dt)
		Catch ex As Exception
			Throw ex
		Finally
			dal.Dispose()
		End Try

		Return dt
	End Function

	''' <summary>
	''' Reads only the Price column for one ItemID, with no Inactive or date filtering. The result
	''' comes from the data layer's scalar call, converted to Double.
	''' </summary>
	Public Function GeteCom_ItemsPriceByItemID(ByVal ItemID As Integer) As Double

		Dim val As Double = 0.0
		Dim dal As WC_Data = Me.InitializeDataAccessLayer()
		Try

			Dim Sql As String = "Select Price From eCom_Items Where ItemID = " & ItemID.ToString()
			val = CType(dal.ExecuteScalarCommand(Sql, WC_Data.ExpectedType.NumberType), Double)

		Catch ex As Exception
			Throw ex
		Finally
			dal.Dispose()
		End Try

		Return val
	End Function

	''' <summary>
	''' Returns one page of the filtered items as a DataTable. Rows are numbered in a CTE and then
	''' cut by row range. For example, ResultsPerPage 20 and PageNumber 3 give MinRow 41 and MaxRow
	''' 60.
	''' </summary>
	Public Function GeteCom_ItemsDataTable(ByVal ResultsPerPage As Integer, ByVal PageNumber As Integer, ByVal StartDate As DateTime, ByVal EndDate As Date, Optional ByVal CategoryType As String = "", Optional ByVal ItemIDs As String = "", Optional ByVal ItemType As String = "", Optional ByVal Keyword As String = "") As DataTable

		Dim dt As New DataTable()
		Dim dal As WC_Data = Me.InitializeDataAccessLayer()

		Dim sqlParams As String = Me.GeteCom_ItemsFromSQL(StartDate, EndDate, CategoryType, ItemIDs, ItemType, Keyword)
		' The Category and ItemType columns refer to the tables joined in the FROM text from
		' GeteCom_ItemsFromSQL, so those joins must stay there. InventoryQuantity is 0 when the
		' item has no inventory row.
		Dim sqlColumns As String = " Select ROW_NUMBER() OVER " &
																"(Order By eCom_items.SortOrder, eCom_items.Title ASC) AS 'RowNumber', ISNULL(eCom_Categories.eCom_Category, '') as Category, ISNULL(eCom_Categories.eCom_desc, '') as CategoryDescr, ISNULL(eCom_ItemType.eCom_ItemType, '') as ItemType, ISNULL(eCom_ItemType.eCom_ItemTypedesc, '') as ItemTypeDescr, ISNULL((Select eCom_ItemInventory.Quantity From eCom_ItemInventory Where eCom_ItemInventory.ItemID = eCom_Items.ItemID), 0) as InventoryQuantity, eCom_Items.*"

		Dim MinRow As Integer = 1
		Dim MaxRow As Integer = ResultsPerPage

		' Page 1 keeps the defaults, 1 to ResultsPerPage, which the formula would also give.
		' PageNumber 0 gives MinRow -19 and MaxRow 0 for a page size of 20, so no rows come back,
		' because numbering starts at 1.
		If PageNumber <> 1 Then
			MinRow = ((PageNumber - 1) * ResultsPerPage) + 1
			MaxRow = (PageNumber) * ResultsPerPage

		End If

		Try

			Dim sql As String = sqlColumns & sqlParams

			' The outer ORDER BY repeats the ROW_NUMBER order, because filtering the CTE by
			' RowNumber does not by itself order the rows it returns.
			sql = " With ItemResults As(" & sql & ") " &
										"SELECT * FROM ItemResults WHERE RowNumber " &
										"BETWEEN " & MinRow.ToString() & " AND " & MaxRow.ToString() & " Order By ItemResults.SortOrder, ItemResults.Title ASC"

			Dim da As SqlDataAdapter = dal.GetDataAdapter(sql)
			da.Fill(dt)

		Catch ex As Exception
			Throw ex
		Finally
			dal.Dispose()
		End Try

		Return dt
	End Function

	''' <summary>
	''' Counts with the same FROM and WHERE text as GeteCom_ItemsDataTable, so the total matches the
	''' rows that the pages can return for the same arguments.
	''' </summary>
	Public Function GeteCom_ItemsCount(ByVal StartDate As DateTime, ByVal EndDate As DateTime, Optional ByVal CategoryType As String = "", Optional ByVal ItemIDs As String = "", Optional ByVal ItemType As String = "", Optional ByVal Keyword As String = "") As Integer
		Dim val As Integer = 0

		Dim dal As WC_Data = Me.InitializeDataAccessLayer()

		Dim sqlParams As String = Me.GeteCom_ItemsFromSQL(StartDate, EndDate, CategoryType, ItemIDs, ItemType, Keyword)


		Try

			Dim sqlCount As String = "Select Count(*) " & sqlParams
			val = CType(dal.ExecuteScalarCommand(sqlCount, WC_Data.ExpectedType.NumberType), Integer)
		Catch ex As Exception
			Throw ex
		Finally
			dal.Dispose()
		End Try

		Return val

	End Function

	''' <summary>
	''' Builds the shared FROM and WHERE text. The result starts with " From" so callers can put a
	''' select list in front of it. Inactive items are always excluded. An item with Expires = 1
	''' qualifies only when its own StartDate is on or before the given StartDate and its own
	''' EndDate is on or after the given EndDate, so its window covers the whole requested span.
	''' </summary>
	Public Function GeteCom_ItemsFromSQL(ByVal StartDate As DateTime, ByVal EndDate As DateTime, ByVal CategoryType As String, ByVal ItemIDs As String, ByVal ItemType As String, ByVal Keyword As String) As String

		' An item with LimitedInventory = 1 needs an inventory quantity above 0. A missing
		' inventory row counts as 0 and hides the item.
		Dim sqlWhere As String = " Where Inactive = 0 AND ((Expires = 0) OR (Expires = 1 And StartDate <= '" & StartDate.ToShortDateString() & "' and EndDate >= '" & EndDate.ToShortDateString() & "')) " &
																				" AND ((LimitedInventory = 0) OR ( ISNULL((Select eCom_ItemInventory.Quantity From eCom_ItemInventory Where eCom_ItemInventory.ItemID = eCom_Items.ItemID), 0) > 0 ) )"

		' An argument made only of spaces counts as no filter. The comparison itself uses the
		' untrimmed value, so "Books " does not match "Books". Doubling the single quotes keeps
		' the value inside the string literal.
		If CategoryType.Trim <> "" Then
			sqlWhere &= " AND ISNULL(eCom_Categories.eCom_Category, '') = '" & CategoryType.Replace("'", "''") & "' "
		End If

		' Uses the same rules as the category filter, against the joined item type name.
		If ItemType.Trim <> "" Then
			sqlWhere &= " AND ISNULL(eCom_ItemType.eCom_ItemType, '') = '" & ItemType.Replace("'", "''") & "' "
		End If

		' For example, "3, x,7" becomes "in (3,7)". If no part parses, as with "abc", the list
		' becomes "0". The filter then stays in place instead of being dropped, and an empty "in
		' ()" is never produced.
		If ItemIDs.Trim <> "" Then
			'Only whole numbers may go into the ID list.
			Dim safeItemIDs As New List(Of String)
			For Each part As String In ItemIDs.Split(","c)
				Dim id As Integer
				If Integer.TryParse(part.Trim, id) Then
					safeItemIDs.Add(id.ToString())
				End If
			Next
			If safeItemIDs.Count = 0 Then
				safeItemIDs.Add("0")
			End If
			sqlWhere &= " AND eCom_Items.ItemID in (" & String.Join(",", safeItemIDs) & ")"
		End If

		' The trimmed keyword is matched as a substring of Title or Keywords. Any % or _
		' characters in it act as LIKE wildcards.
		If Keyword.Trim <> "" Then
			sqlWhere &= " AND ((eCom_Items.Title LIKE '%" & Keyword.Trim.Replace("'", "''") & "%') OR (eCom_Items.Keywords LIKE '%" & Keyword.Trim.Replace("'", "''") & "%'))"
		End If

        ' Left outer joins keep items that have no matching category or type. Such items then have
        ' empty names, so a non-blank category or type filter excludes them.
        Dim sqlFrom As String = "  From eCom_items Left Outer Join eCom_Categories on eCom_items.CategoryID = eCom_Categories.eCOM_CategoryID" &
                                                " Left Outer Join eCom_ItemType on eCom_items.ItemTypeID = eCom_ItemType.eCOM_itemTypeID "

        Return sqlFrom & sqlWhere
    End Function

    ''' <summary>
    ''' Copies each column only when the reader has it, so queries with different select lists can
    ''' share this method. Properties whose column is absent keep the values they already had.
    ''' Category and ItemType are filled only by queries that alias those names.
    ''' </summary>
    Public Sub MapDataReaderToObject(ByVal DataReader As SqlDataReader, ByVal obj As WC_eCom_Items)

        If WC_Data.DataReaderHasColumn("ItemID", DataReader) = True Then
            obj.ItemID = CType(WC_Data.GetDataReaderItemValue("ItemID", DataReader), Integer)
        End If
        If WC_Data.DataReaderHasColumn("Inactive", DataReader) = True Then
            obj.Inactive = CType(WC_Data.GetDataReaderItemValue("Inactive", DataReader), Boolean)
        End If
        If WC_Data.DataReaderHasColumn("ItemTypeID", DataReader) = True Then
            obj.ItemTypeID = CType(WC_Data.GetDataReaderItemValue("ItemTypeID", DataReader), Integer)
        End If
        If WC_Data.DataReaderHasColumn("CategoryID", DataReader) = True Then
            obj.CategoryID = CType(WC_Data.GetDataReaderItemValue("CategoryID", DataReader), Integer)
        End If
        If WC_Data.DataReaderHasColumn("Title", DataReader) = True Then
            obj.Title = CType(WC_Data.GetDataReaderItemValue("Title", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("Descr", DataReader) = True Then
            obj.Descr = CType(WC_Data.GetDataReaderItemValue("Descr", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("SortOrder", DataReader) = True Then
            obj.SortOrder = CType(WC_Data.GetDataReaderItemValue("SortOrder", DataReader), Integer)
        End If
        If WC_Data.DataReaderHasColumn("Price", DataReader) = True Then
            obj.Price = CType(WC_Data.GetDataReaderItemValue("Price", DataReader), Double)
        End If
        If WC_Data.DataReaderHasColumn("InfoURL", DataReader) = True Then
            obj.InfoURL = CType(WC_Data.GetDataReaderItemValue("InfoURL", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("IconURL", DataReader) = True Then
            obj.IconURL = CType(WC_Data.GetDataReaderItemValue("IconURL", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("ImageURL", DataReader) = True Then
            obj.ImageURL = CType(WC_Data.GetDataReaderItemValue("ImageURL", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("ImageLink", DataReader) = True Then
            obj.ImageLink = CType(WC_Data.GetDataReaderItemValue("ImageLink", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("SmallImageURL", DataReader) = True Then
            obj.SmallImageURL = CType(WC_Data.GetDataReaderItemValue("SmallImageURL", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("SmallImageLink", DataReader) = True Then
            obj.SmallImageLink = CType(WC_Data.GetDataReaderItemValue("SmallImageLink", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("SalesTax", DataReader) = True Then
            obj.SalesTax = CType(WC_Data.GetDataReaderItemValue("SalesTax", DataReader), Boolean)
        End If
        If WC_Data.DataReaderHasColumn("DateCreated", DataReader) = True Then
            obj.DateCreated = CType(WC_Data.GetDataReaderItemValue("DateCreated", DataReader), Date)
        End If
        If WC_Data.DataReaderHasColumn("DateChanged", DataReader) = True Then
            obj.DateChanged = CType(WC_Data.GetDataReaderItemValue("DateChanged", DataReader), Date)
        End If
        If WC_Data.DataReaderHasColumn("ChangedBy", DataReader) = True Then
            obj.ChangedBy = CType(WC_Data.GetDataReaderItemValue("ChangedBy", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("RestrictForMembersOnly", DataReader) = True Then
            obj.RestrictForMembersOnly = CType(WC_Data.GetDataReaderItemValue("RestrictForMembersOnly", DataReader), Boolean)
        End If
        If WC_Data.DataReaderHasColumn("RestrictForAffiliations", DataReader) = True Then
            obj.RestrictForAffiliations = CType(WC_Data.GetDataReaderItemValue("RestrictForAffiliations", DataReader), Boolean)
        End If
        If WC_Data.DataReaderHasColumn("Expires", DataReader) = True Then
            obj.Expires = CType(WC_Data.GetDataReaderItemValue("Expires", DataReader), Boolean)
        End If
        If WC_Data.DataReaderHasColumn("StartDate", DataReader) = True Then
            obj.StartDate = CType(WC_Data.GetDataReaderItemValue("StartDate", DataReader), Date)
        End If
        If WC_Data.DataReaderHasColumn("EndDate", DataReader) = True Then
            obj.EndDate = CType(WC_Data.GetDataReaderItemValue("EndDate", DataReader), Date)
        End If
        If WC_Data.DataReaderHasColumn("ShowAsTeaserIfRestricted", DataReader) = True Then
            obj.ShowAsTeaserIfRestricted = CType(WC_Data.GetDataReaderItemValue("ShowAsTeaserIfRestricted", DataReader), Boolean)
        End If
        If WC_Data.DataReaderHasColumn("TeaserMessage", DataReader) = True Then
            obj.TeaserMessage = CType(WC_Data.GetDataReaderItemValue("TeaserMessage", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("RestrictedMessage", DataReader) = True Then
            obj.RestrictedMessage = CType(WC_Data.GetDataReaderItemValue("RestrictedMessage", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("ItemNum", DataReader) = True Then
            obj.ItemNum = CType(WC_Data.GetDataReaderItemValue("ItemNum", DataReader), Integer)
        End If
        If WC_Data.DataReaderHasColumn("ItemNum_SalesTax", DataReader) = True Then
            obj.ItemNum_SalesTax = CType(WC_Data.GetDataReaderItemValue("ItemNum_SalesTax", DataReader), Integer)
        End If
        If WC_Data.DataReaderHasColumn("ShippingAllowDownload", DataReader) = True Then
            obj.ShippingAllowDownload = CType(WC_Data.GetDataReaderItemValue("ShippingAllowDownload", DataReader), Boolean)
        End If
        If WC_Data.DataReaderHasColumn("ContentID", DataReader) = True Then
            obj.ContentID = CType(WC_Data.GetDataReaderItemValue("ContentID", DataReader), Integer)
        End If
        If WC_Data.DataReaderHasColumn("DownloadAccessDays", DataReader) = True Then
            obj.DownloadAccessDays = CType(WC_Data.GetDataReaderItemValue("DownloadAccessDays", DataReader), Integer)
        End If
        If WC_Data.DataReaderHasColumn("Keywords", DataReader) = True Then
            obj.Keywords = CType(WC_Data.GetDataReaderItemValue("Keywords", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("LimitedInventory", DataReader) = True Then
            obj.LimitedInventory = CType(WC_Data.GetDataReaderItemValue("LimitedInventory", DataReader), Boolean)
        End If
        If WC_Data.DataReaderHasColumn("Category", DataReader) = True Then
            obj.Category = CType(WC_Data.GetDataReaderItemValue("Category", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("ItemType", DataReader) = True Then
            obj.ItemType = CType(WC_Data.GetDataReaderItemValue("ItemType", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("ProfileID", DataReader) = True Then
            ' ProfileID is read as a string and then converted with CInt, so text that is not a
            ' number raises an InvalidCastException here.
            obj.ProfileID = CInt(CType(WC_Data.GetDataReaderItemValue("ProfileID", DataReader), String))
        End If
        ' This block must stay after the ItemID and ItemTypeID mapping, because it uses both. It
        ' runs its own query with a new manager on this manager's ConnectionString while the
        ' caller's reader is still being read.
        If Me.IncludeCustomFieldValuesInDataMapping = True Then

            Dim mgr As New WC_eCom_ItemTypeCustomFieldItemValueManager()
            mgr.ConnectionString = Me.ConnectionString
            obj.CustomFieldValues = mgr.GeteCom_ItemTypeCustomFieldItemValuesForItemIDAndItemTypeID(obj.ItemID, obj.ItemTypeID, WC_eCom_ItemTypeCustomFieldManager.FieldDisplayFilter.All)

        End If

    End Sub

#End Region

End Class
