' Reads and writes rows of the eCom_Categories table, which form a tree through
' ECOM_ParentCategoryID, where a parent ID of 0 marks a top-level category. Insert, Update and
' Delete each write one category, and can run on a connection and transaction passed in by the
' caller. Save uses that option to apply a whole list of changes on one connection in one
' transaction, choosing the operation from each object's ObjectCollectionState. Each read builds
' SQL, opens a WC_Data reader and sends every row through MapDataReaderToObject. It then calls
' SetCurrentObjectValuesAsObjectOriginalPropertyValues and disposes the WC_Data instance. The tree
' queries (ancestors, descendants, active item counts) use recursive common table expressions
' capped at 200 levels, while GetChildIDsForID and GetCategoryBreadcrumbString walk the tree in
' memory.
Imports System.Data.SqlClient
Imports WelviNo

Partial Public Class WC_eCom_CategoriesManager
    Inherits WC_DataManagerBase

#Region "CRUD Data Functions"
    ''' <summary>
    ''' Sets DateCreated, DateChanged and ChangedBy from the clock and the current application user
    ''' before building the SQL, so any values the caller put in those fields are replaced. After
    ''' the row is inserted, the value returned by ExecuteInsertCommand is stored in
    ''' obj.ECOM_CategoryID, so the caller's object holds its new ID when the method returns.
    ''' </summary>
    Public Sub Insert(ByVal obj As WC_eCom_Categories,
                      Optional ByVal TransactionConnection As SqlConnection = Nothing,
                      Optional ByVal TransactionObject As SqlTransaction = Nothing)

        obj.DateCreated = Date.Now.ToString
        obj.DateChanged = Date.Now.ToString
        obj.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username

        Try
            Dim strSQL As String
            ' String values go through WC_Data.GetStringSQLValue with limits of 150, 250 and 50 to
            ' match the column sizes. The parent ID is written as an unquoted number, and 0 makes
            ' the new row a top-level category.
            strSQL = "Insert Into eCom_Categories(" &
                               "ECOM_Category, " &
                               "ECOM_desc, " &
                               "DateCreated, " &
                               "DateChanged, " &
                               "ChangedBy, " &
                               "ECOM_ParentCategoryID" &
                           ")VALUES(" &
                               WC_Data.GetStringSQLValue(obj.ECOM_Category, 150) & ", " &
                               WC_Data.GetStringSQLValue(obj.ECOM_desc, 250) & ", " &
                               WC_Data.GetDateSQLValueWithTime(obj.DateCreated) & ", " &
                               WC_Data.GetDateSQLValueWithTime(obj.DateChanged) & ", " &
                               WC_Data.GetStringSQLValue(obj.ChangedBy, 50) & ", " &
                               obj.ECOM_ParentCategoryID.ToString &
                           ")"
            Dim _Con As WC_Data = InitializeDataAccessLayer()
            ' Only the connection is tested. When it is present, the transaction is passed along
            ' as given, which lets Save put every insert inside its single transaction.
            If Not TransactionConnection Is Nothing Then
                obj.ECOM_CategoryID = _Con.ExecuteInsertCommand(strSQL, TransactionConnection, TransactionObject)
            Else
                obj.ECOM_CategoryID = _Con.ExecuteInsertCommand(strSQL)
            End If
            _Con.Dispose()
        Catch ex As Exception
            ' The exception goes back to the caller. When the call comes from Save, Save's catch
            ' block rolls back the whole batch.
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Refreshes DateChanged and ChangedBy, but writes DateCreated back from the object. The stored
    ''' creation time therefore survives only if obj was loaded from the table. The WHERE clause
    ''' matches on ECOM_CategoryID, so an ID with no row updates nothing and raises no error.
    ''' </summary>
    Public Sub Update(ByVal obj As WC_eCom_Categories,
                      Optional ByVal TransactionConnection As SqlConnection = Nothing,
                      Optional ByVal TransactionObject As SqlTransaction = Nothing)

        obj.DateChanged = Date.Now.ToString
        obj.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username

        Try
            Dim strSQL As String
            strSQL = "Update eCom_Categories Set " &
                      "ECOM_Category = " & WC_Data.GetStringSQLValue(obj.ECOM_Category, 150) & ", " &
                      "ECOM_desc = " & WC_Data.GetStringSQLValue(obj.ECOM_desc, 250) & ", " &
                      "DateCreated = " & WC_Data.GetDateSQLValueWithTime(obj.DateCreated) & ", " &
                      "DateChanged = " & WC_Data.GetDateSQLValueWithTime(obj.DateChanged) & ", " &
                      "ChangedBy = " & WC_Data.GetStringSQLValue(obj.ChangedBy, 50) & ", " &
                      "ECOM_ParentCategoryID = " & obj.ECOM_ParentCategoryID.ToString &
                      " Where ECOM_CategoryID = " & obj.ECOM_CategoryID.ToString

            Dim _Con As WC_Data = InitializeDataAccessLayer()
            If Not TransactionConnection Is Nothing Then
                _Con.ExecuteUpdateCommand(strSQL, TransactionConnection, TransactionObject)
            Else
                _Con.ExecuteUpdateCommand(strSQL)
            End If
            _Con.Dispose()
        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Runs two statements in one batch that share a single parameter. First it removes the
    ''' eCom_ItemCategory links for the category, then it deletes the category row itself. Rows
    ''' whose ECOM_ParentCategoryID points to this category are left unchanged.
    ''' </summary>
    Public Sub Delete(ByVal obj As WC_eCom_Categories,
                      Optional TransactionConnection As SqlConnection = Nothing,
                      Optional TransactionObject As SqlTransaction = Nothing)

        Try
            Dim strSQL As String = "DELETE FROM eCom_ItemCategory WHERE CategoryID = @ECOM_CategoryID; " &
                                   "Delete From eCom_Categories Where ECOM_CategoryID = @ECOM_CategoryID"

            Dim _Con As WC_Data = InitializeDataAccessLayer()
            _Con.AddParameterToSQLCommand("@ECOM_CategoryID", SqlDbType.Int)
            _Con.SetSQLCommandParameterValue("@ECOM_CategoryID", obj.ECOM_CategoryID)
            If Not TransactionConnection Is Nothing Then
                _Con.ExecuteDeleteCommand(strSQL, TransactionConnection, TransactionObject)
            Else
                _Con.ExecuteDeleteCommand(strSQL)
            End If
            _Con.Dispose()
        Catch ex As Exception
            Throw ex
        End Try

    End Sub

#End Region

#Region "Data Access Functions"

    ''' <summary>
    ''' Opens the connection here and starts one ReadUncommitted transaction on it. Every Insert,
    ''' Update and Delete in the loop gets this same connection and transaction, so the batch
    ''' commits or rolls back as one unit. Objects whose state is anything other than Added,
    ''' Modified or Removed are skipped.
    ''' </summary>
    Public Sub Save(ByVal objCollection As List(Of WC_eCom_Categories))
        Dim _Con As WC_Data = InitializeDataAccessLayer()
        _Con.Connection.Open()
        Dim TransactionObject As SqlTransaction = _Con.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)

        Try
            For Each obj In objCollection
                ' An ID of 0 forces the state to Added, whatever the object was marked. For
                ' example, a new object with ID 0 that is marked Removed is inserted, not deleted.
                If obj.ECOM_CategoryID = 0 Then obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added
                Select Case obj.ObjectCollectionState
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Added
                        Me.Insert(obj, _Con.Connection, TransactionObject)
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Modified
                        Me.Update(obj, _Con.Connection, TransactionObject)
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Removed
                        Me.Delete(obj, _Con.Connection, TransactionObject)
                End Select
            Next

            ' The commit comes before the state reset, so states become Unchanged only after the
            ' database has accepted every change.
            TransactionObject.Commit()

            For Each obj In objCollection
                obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Unchanged
            Next
        Catch ex As Exception
            ' Object states are not reset on this path. Objects inserted before the failure keep
            ' the IDs that Insert wrote to them even though the rollback removes their rows. Their
            ' state is still Added, so running Save again inserts them again.
            Call WC_SQLTransaction.RollBackTransaction(TransactionObject, ex)
        Finally
            _Con.Dispose()
        End Try

    End Sub

#End Region

#Region "Helper Functions"
    ''' <summary>
    ''' Builds a "Parent &gt; Child" string by walking up ECOM_ParentCategoryID through the given
    ''' list, or through every category when no list is passed. For example, Shoes (ID 5, parent 2)
    ''' under Clothing (ID 2, parent 0) gives "Clothing &gt; Shoes". A Nothing category returns an
    ''' empty string.
    ''' </summary>
    Public Function GetCategoryBreadcrumbString(
                                  ByVal Category As WC_eCom_Categories,
                                  Optional ByVal categories As List(Of WC_eCom_Categories) = Nothing) As String

        If Category Is Nothing Then Return ""

        Dim manager As New WC_eCom_CategoriesManager

        ' When calling this for many categories, pass a list loaded once; otherwise each call
        ' queries the whole table again.
        If categories Is Nothing Then categories = manager.GeteCom_CategoriesList

        Dim breadcrumbstring = Category.ECOM_Category

        ' The loop stops only when it reaches a category whose parent ID is 0.
        While Category.ECOM_ParentCategoryID <> 0
            ' First throws InvalidOperationException if the parent ID is not in the list, so a
            ' partial list must contain every ancestor of the category.
            Category = (From cat In categories Where cat.ECOM_CategoryID = Category.ECOM_ParentCategoryID Select cat).First
            breadcrumbstring = String.Format("{0} > {1}", Category.ECOM_Category, breadcrumbstring)
        End While

        Return breadcrumbstring

    End Function

    ''' <summary>
    ''' Loads every category, sorted by name, as a flat list. Callers such as
    ''' GetCategoryBreadcrumbString and GetChildIDsForID rebuild the tree from it.
    ''' </summary>
    Public Function GeteCom_CategoriesList() As List(Of WC_eCom_Categories)
        Dim GeteCom_CategoriesCollection As New List(Of WC_eCom_Categories)
        Dim _Con As WC_Data = InitializeDataAccessLayer()
        Try
            Dim strSQL As String

            strSQL = "Select * From eCom_Categories Order by ECom_Category ASC"

            _Con.OpenDataReader(strSQL, CommandType.Text)

            While _Con.DataReader.Read
                Dim GeteCom_CategoriesObject As New WC_eCom_Categories
                MapDataReaderToObject(_Con.DataReader, GeteCom_CategoriesObject)
                GeteCom_CategoriesObject.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                GeteCom_CategoriesCollection.Add(GeteCom_CategoriesObject)
            End While

            _Con.CloseDataReader()
        Catch ex As Exception
            Throw ex
        Finally
            _Con.Dispose()
        End Try
        Return GeteCom_CategoriesCollection
    End Function

    ''' <summary>
    ''' An empty ID list returns an empty result without running a query. Otherwise the IDs are
    ''' joined by WC_ListHelper.ConvertListToCommaSeperatedString into one IN clause, so IDs 3 and 7
    ''' fetch both rows in a single query, sorted by name.
    ''' </summary>
    Public Function GeteCom_CategoriesList(ByVal ECOM_CategoryIDs As List(Of Integer)) As List(Of WC_eCom_Categories)
        Dim GeteCom_CategoriesCollection As New List(Of WC_eCom_Categories)
        Dim _Con As WC_Data = InitializeDataAccessLayer()
        Try
            If ECOM_CategoryIDs.Count > 0 Then
                Dim strSQL As String

                strSQL = "Select * From eCom_Categories Where ECOM_CategoryID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(ECOM_CategoryIDs, False) & ") order by Ecom_Category ASC"

                _Con.OpenDataReader(strSQL, CommandType.Text)

                While _Con.DataReader.Read
                    Dim GeteCom_CategoriesObject As New WC_eCom_Categories
                    MapDataReaderToObject(_Con.DataReader, GeteCom_CategoriesObject)
                    GeteCom_CategoriesObject.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    GeteCom_CategoriesCollection.Add(GeteCom_CategoriesObject)
                End While

                _Con.CloseDataReader()
            End If
        Catch ex As Exception
            Throw ex
        Finally
            _Con.Dispose()
        End Try
        Return GeteCom_CategoriesCollection
    End Function

    Public Function GeteCom_CategoriesListForItem(ByVal EcomItem As WC_eCom_Items) As List(Of WC_eCom_Categories)
        Return GeteCom_CategoriesListForItemID(EcomItem.ItemID)
    End Function

    ''' <summary>
    ''' Returns the categories linked to an item through the eCom_ItemCategory table, sorted by
    ''' name. An ItemID of 0 or less returns an empty list without a query.
    ''' </summary>
    Public Function GeteCom_CategoriesListForItemID(ByVal ItemID As Integer) As List(Of WC_eCom_Categories)
        Dim GeteCom_CategoriesCollection As New List(Of WC_eCom_Categories)
        Dim _Con As WC_Data = InitializeDataAccessLayer()
        Try
            If ItemID > 0 Then
                Dim strSQL As String

                strSQL = "Select eCom_Categories.* From eCom_Categories inner join eCom_ItemCategory on eCom_Categories.ECOM_CategoryID = ecom_ItemCategory.CategoryID Where eCom_ItemCategory.ItemID = @ItemID order by Ecom_Category ASC"

                _Con.AddParameterToSQLCommand("@ItemID", SqlDbType.Int)
                _Con.SetSQLCommandParameterValue("@ItemID", ItemID)

                _Con.OpenDataReader(strSQL, CommandType.Text)

                While _Con.DataReader.Read
                    Dim GeteCom_CategoriesObject As New WC_eCom_Categories
                    MapDataReaderToObject(_Con.DataReader, GeteCom_CategoriesObject)
                    GeteCom_CategoriesObject.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    GeteCom_CategoriesCollection.Add(GeteCom_CategoriesObject)
                End While

                _Con.CloseDataReader()
            End If
        Catch ex As Exception
            Throw ex
        Finally
            _Con.Dispose()
        End Try
        Return GeteCom_CategoriesCollection
    End Function

    ''' <summary>
    ''' Lists categories that can be offered as the parent of the given category. An ID below 0
    ''' skips the query, so the result holds only the optional "[No Parent]" row. An ID of 0 is
    ''' treated as a new category, and every row is returned. For an ID above 0, the SQL leaves out
    ''' the category itself and its direct children, and the loop below filters the remaining rows.
    ''' </summary>
    Public Shared Function GetPotentialEcomParentCategoriesForCategory(ByVal ECOM_CategoryID As Integer, Optional ByVal IncludeEmptyFirstRow As Boolean = False) As List(Of WC_eCom_Categories)
        Dim potentialParents As New List(Of WC_eCom_Categories)
        Dim ExcludeList As New List(Of Integer)
        If IncludeEmptyFirstRow Then
            Dim newParentRow As New WC_eCom_Categories
            newParentRow.ECOM_Category = "[No Parent]"
            newParentRow.ECOM_CategoryID = 0
            potentialParents.Add(newParentRow)
        End If

        If ECOM_CategoryID > -1 Then
            Dim cmgr As New WC_eCom_CategoriesManager
            ' This method is Shared, so it creates its own WC_Data and uses a separate manager
            ' instance (cmgr) to map the rows.
            Dim _Con As New WC_Data("")
            Try
                Dim strSQL = ""
                If ECOM_CategoryID > 0 Then
                    strSQL = "Select * From eCom_Categories where ECOM_CategoryID <> " & ECOM_CategoryID.ToString & " AND " &
                            " ECOM_ParentCategoryID <> " & ECOM_CategoryID.ToString & " order by Ecom_Category ASC"
                Else
                    strSQL = "Select * From eCom_Categories order by Ecom_Category ASC"
                End If


                _Con.OpenDataReader(strSQL, CommandType.Text)

                While _Con.DataReader.Read
                    Dim newPotentialParent As New WC_eCom_Categories
                    cmgr.MapDataReaderToObject(_Con.DataReader, newPotentialParent)
                    newPotentialParent.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    potentialParents.Add(newPotentialParent)
                End While

                _Con.CloseDataReader()
            Catch ex As Exception
                Throw ex
            Finally
                _Con.Dispose()
            End Try

        End If

        Dim ReturnList As New List(Of WC_eCom_Categories)
        ' Descendant IDs are collected from potentialParents, that is, from the rows the query
        ' returned. For an ID of 0 or less, GetChildIDsForID returns an empty list.
        Dim ChildList As List(Of Integer) = GetChildIDsForID(ECOM_CategoryID, potentialParents)

        ' Rows are kept in query order, so the "[No Parent]" row, when present, stays first. The
        ' category itself is dropped by the empty ElseIf branch. A top-level row is always kept,
        ' and any other row is kept unless its ID is in ChildList.
        For Each pp In potentialParents
            If ECOM_CategoryID = 0 Then
                'new item always add all the parents for parent selection
                ReturnList.Add(pp)
            ElseIf ECOM_CategoryID = pp.ECOM_CategoryID Then
            ElseIf pp.ECOM_ParentCategoryID = 0 Then
                'no parent category so add as potential parent
                ReturnList.Add(pp)
            Else
                'has parent so need to check if parent is a currently existing child of entry obj
                Dim AddFlag As Boolean = True
                For Each ItemID In ChildList
                    If pp.ECOM_CategoryID = ItemID Then
                        AddFlag = False
                    End If
                Next
                If AddFlag Then
                    ReturnList.Add(pp)
                End If
            End If
        Next
        Return ReturnList
    End Function

    ''' <summary>
    ''' Depth-first search over an in-memory list. For each item whose parent is CategoryID, the
    ''' method adds that item's ID and then, recursively, the IDs below it. For example, with rows 1
    ''' (parent 0), 2 (parent 1) and 3 (parent 2), calling it with 1 returns [2, 3]. Each call scans
    ''' the whole list, and recursion stops only at IDs that no item names as its parent. A
    ''' CategoryID of 0 or less returns an empty list.
    ''' </summary>
    Public Shared Function GetChildIDsForID(ByVal CategoryID As Integer, ByVal List As List(Of WC_eCom_Categories)) As List(Of Integer)
        Dim ChildIDsList As New List(Of Integer)
        If CategoryID > 0 Then
            For Each item In List
                If item.ECOM_ParentCategoryID = CategoryID Then
                    ChildIDsList.Add(item.ECOM_CategoryID)
                    For Each ci In GetChildIDsForID(item.ECOM_CategoryID, List)
                        ChildIDsList.Add(ci)
                    Next
                End If
            Next
        End If
        Return ChildIDsList
    End Function

    ''' <summary>
    ''' The parameter is an Object, so the comparison with 0 and the ToString call are resolved at
    ''' run time. The method always returns an object, never Nothing. When the ID is 0 or less, or
    ''' no row matches, it returns a new, unfilled WC_eCom_Categories.
    ''' </summary>
    Public Shared Function GeteCom_Category(ByVal ECOM_CategoryID As Object) As WC_eCom_Categories
        Dim result As New WC_eCom_Categories
        If ECOM_CategoryID > 0 Then
            Dim cmgr As New WC_eCom_CategoriesManager
            Dim _Con As New WC_Data("")
            Try
                Dim strSQL As String
                strSQL = "Select * From eCom_Categories where eCom_CategoryID = " & ECOM_CategoryID.ToString & " order by Ecom_Category ASC"


                _Con.OpenDataReader(strSQL, CommandType.Text)

                While _Con.DataReader.Read
                    cmgr.MapDataReaderToObject(_Con.DataReader, result)
                    result.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                End While

                _Con.CloseDataReader()
            Catch ex As Exception
                Throw ex
            Finally
                _Con.Dispose()
            End Try
        End If

        Return result
    End Function

    Public Function GetActiveItemCountForDecendantsOfCategory(ByVal Category As WC_eCom_Categories) As Integer
        Return GetActiveItemCountForDecendantsOfCategoryID(Category.ECOM_CategoryID)
    End Function

    ''' <summary>
    ''' The CTE starts from the category itself and then adds each category whose parent is already
    ''' in the set, so the category's own items count along with its descendants' items. An item
    ''' counts when it is not inactive, is either non-expiring or dated to include today, and has
    ''' unlimited inventory or a quantity above 0. A missing inventory row counts as quantity 0.
    ''' </summary>
    Public Function GetActiveItemCountForDecendantsOfCategoryID(ByVal CategoryID As Integer) As Integer
        Dim ActiveItemCount As Integer = 0

        Dim _con As New WC_Data("")
        Try
            Dim CTE = "with leafSubTree (ECOM_CategoryID) as " &
                        "(SELECT CategorySet.ECOM_CategoryID " &
                        "FROM ECom_Categories as CategorySet WHERE CategorySet.ECOM_CategoryID = " & CategoryID & " union all  SELECT ChildCategorySet.ECOM_CategoryID FROM ECom_Categories as ChildCategorySet inner join leafSubTree as leafSubTree01 on ChildCategorySet.ECOM_ParentCategoryID = leafSubTree01.ECOM_CategoryID)"

            ' DISTINCT on ItemID means an item linked to both Shoes and its child Boots is counted
            ' once. The count is the number of rows in the filled DataTable.
            Dim strSQL = CTE & " SELECT DISTINCT eCom_Items.ItemID from eCom_Items inner join eCom_ItemCategory on eCom_Items.ItemID = eCom_ItemCategory.ItemID inner join eCom_Categories on eCom_ItemCategory.CategoryID = eCom_Categories.ECOM_CategoryID where " &
                          "(eCom_Items.Inactive = 0 AND " &
                          "((eCom_Items.Expires = 0) OR (eCom_Items.Expires = 1 And eCom_Items.StartDate <= '" & Date.Today.ToShortDateString & "' and eCom_Items.EndDate >= '" & Date.Today.ToShortDateString & "'))  AND " &
                          "((eCom_Items.LimitedInventory = 0) OR ( ISNULL((Select eCom_ItemInventory.Quantity From eCom_ItemInventory Where eCom_ItemInventory.ItemID = eCom_Items.ItemID), 0) > 0 ) " &
                          ")) AND eCom_Categories.ECOM_CategoryID in (SELECT leafSubTree.ECOM_CategoryID FROM leafSubTree) OPTION (MAXRECURSION 200)"
            Dim da = _con.GetDataAdapter(strSQL, Nothing, Nothing, CommandType.Text)
            Dim dt As New DataTable
            da.Fill(dt)
            ActiveItemCount = dt.Rows.Count
        Catch ex As Exception
            Throw

        Finally
            _con.Dispose()
        End Try
        Return ActiveItemCount

    End Function

    ''' <summary>
    ''' Matches the name exactly within one parent. A ParentCategoryID of 0 searches the top-level
    ''' categories. Every matching row is returned, so duplicate names under one parent produce more
    ''' than one entry.
    ''' </summary>
    Public Shared Function GeteCom_CategoriesByNameAndParentID(ByVal CategoryName As String, ByVal ParentCategoryID As Integer) As List(Of WC_eCom_Categories)
        Dim cats As New List(Of WC_eCom_Categories)
        Dim cmgr As New WC_eCom_CategoriesManager
        Dim _Con As New WC_Data("")
        Try
            Dim strSQL As String
            strSQL = "Select * From eCom_Categories where ECOM_ParentCategoryID = @ECOM_ParentCategoryID and ECOM_Category = @ECOM_Category"

            _Con.AddParameterToSQLCommand("@ECOM_ParentCategoryID", SqlDbType.Int)
            _Con.AddParameterToSQLCommand("@ECOM_Category", SqlDbType.VarChar)

            _Con.SetSQLCommandParameterValue("@ECOM_ParentCategoryID", ParentCategoryID)
            _Con.SetSQLCommandParameterValue("@ECOM_Category", (CategoryName))

            _Con.OpenDataReader(strSQL, CommandType.Text)

            While _Con.DataReader.Read
                Dim c As New WC_eCom_Categories
                cmgr.MapDataReaderToObject(_Con.DataReader, c)
                c.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                cats.Add(c)
            End While

            _Con.CloseDataReader()
        Catch ex As Exception
            Throw
        Finally
            _Con.Dispose()
        End Try
        Return cats

    End Function

    Public Function GeteCom_ParentCategory(ByVal ChildCategory As WC_eCom_Categories) As WC_eCom_Categories
        Return GeteCom_ParentCategoryByCategoryID(ChildCategory.ECOM_CategoryID)

    End Function

    ''' <summary>
    ''' The subquery looks up the child's parent ID, and the outer query loads that row. The result
    ''' is the first row found, or Nothing when no row matches, as happens for an ID of 0 or less.
    ''' </summary>
    Public Function GeteCom_ParentCategoryByCategoryID(ByVal ChildCategoryID As Integer) As WC_eCom_Categories
        Dim response As WC_eCom_Categories = Nothing
        Dim _Con As New WC_Data("")

        Try
            If ChildCategoryID > 0 Then
                Dim strSQL As String
                strSQL = "Select * From eCom_Categories Where ECOM_CategoryID in (select categories2.ECOM_ParentCategoryID from eCom_Categories as categories2 where categories2.ECOM_CategoryID = @ECOM_CategoryID)"

                _Con.AddParameterToSQLCommand("@ECOM_CategoryID", SqlDbType.Int)
                _Con.SetSQLCommandParameterValue("@ECOM_CategoryID", ChildCategoryID)

                _Con.OpenDataReader(strSQL, CommandType.Text)
                Dim categories As New List(Of WC_eCom_Categories)
                While _Con.DataReader.Read
                    Dim c As New WC_eCom_Categories
                    MapDataReaderToObject(_Con.DataReader, c)
                    c.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    categories.Add(c)
                End While

                _Con.CloseDataReader()

                If categories.Count > 0 Then
                    response = categories(0)
                End If
            End If
        Catch ex As Exception
            Throw
        Finally
            _Con.Dispose()
        End Try
        Return response
    End Function

    Public Function GetChildCategoriesForCategory(ByVal Category As WC_eCom_Categories) As List(Of WC_eCom_Categories)
        Return GetChildCategoriesForCategoryID(Category.ECOM_CategoryID)

    End Function

    ''' <summary>
    ''' Returns direct children only, sorted by name. There is no guard on the ID, so passing 0
    ''' returns every top-level category.
    ''' </summary>
    Public Function GetChildCategoriesForCategoryID(ByVal CategoryID As Integer) As List(Of WC_eCom_Categories)
        Dim cats As New List(Of WC_eCom_Categories)

        Dim _Con As New WC_Data("")

        Try

            Dim strSQL As String
            strSQL = "Select * From eCom_Categories Where ECOM_ParentCategoryID = @ECOM_CategoryID order by ECOM_category"

            _Con.AddParameterToSQLCommand("@ECOM_CategoryID", SqlDbType.Int)
            _Con.SetSQLCommandParameterValue("@ECOM_CategoryID", CategoryID)

            _Con.OpenDataReader(strSQL, CommandType.Text)

            Dim tempList As New List(Of WC_eCom_Categories)
            While _Con.DataReader.Read
                Dim c As New WC_eCom_Categories
                MapDataReaderToObject(_Con.DataReader, c)
                c.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                cats.Add(c)
            End While

            _Con.CloseDataReader()
        Catch ex As Exception
            Throw
        Finally
            _Con.Dispose()
        End Try

        Return cats
    End Function

    Public Function GetSiblingCategoriesForCategory(ByVal Category As WC_eCom_Categories) As List(Of WC_eCom_Categories)
        Return GetSiblingCategoriesForCategoryID(Category.ECOM_CategoryID)

    End Function

    ''' <summary>
    ''' Returns every category that shares the given category's parent, including the category
    ''' itself. An ID of 0 or less returns an empty list.
    ''' </summary>
    Public Function GetSiblingCategoriesForCategoryID(ByVal CategoryID As Integer) As List(Of WC_eCom_Categories)
        Dim cats As New List(Of WC_eCom_Categories)

        Dim _Con As New WC_Data("")

        Try
            If CategoryID > 0 Then
                Dim strSQL As String
                strSQL = "Select * From eCom_Categories Where ECOM_ParentCategoryID in (select categories2.ECOM_ParentCategoryID from eCom_Categories as categories2 where categories2.ECOM_CategoryID = @ECOM_CategoryID) order by ECOM_category"

                _Con.AddParameterToSQLCommand("@ECOM_CategoryID", SqlDbType.Int)
                _Con.SetSQLCommandParameterValue("@ECOM_CategoryID", CategoryID)

                _Con.OpenDataReader(strSQL, CommandType.Text)

                Dim tempList As New List(Of WC_eCom_Categories)
                While _Con.DataReader.Read
                    Dim c As New WC_eCom_Categories
                    MapDataReaderToObject(_Con.DataReader, c)
                    c.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    cats.Add(c)
                End While

                _Con.CloseDataReader()
            End If
        Catch ex As Exception
            Throw
        Finally
            _Con.Dispose()
        End Try

        Return cats
    End Function

    ''' <summary>
    ''' ISNULL turns a NULL parent into 0. So 0 is returned for a top-level category, for an ID of 0
    ''' or less, and for an ID with no row, and callers cannot tell these cases apart.
    ''' </summary>
    Public Shared Function GeteCom_ParentCategoryID(ByVal ECOM_CategoryID As Integer) As Integer
        Dim result As Integer = 0

        Dim _Con As New WC_Data("")
        Try
            If ECOM_CategoryID > 0 Then

                Dim strSQL As String
                strSQL = "Select isnull(ECOM_ParentCategoryID, 0) As ParentCategoryID From eCom_Categories Where ECOM_CategoryID = " & ECOM_CategoryID.ToString & ""

                _Con.OpenDataReader(strSQL, CommandType.Text)

                While _Con.DataReader.Read
                    result = CInt(_Con.DataReader.Item("ParentCategoryID").ToString)
                End While

                _Con.CloseDataReader()
            End If

        Catch ex As Exception
            Throw ex
        Finally
            _Con.Dispose()
        End Try

        Return result
    End Function

    ''' <summary>
    ''' Builds a picklist that starts with "All Categories" and an empty value. Each category name
    ''' is then used as both Name and Value, so the selection carries the name, not the ID.
    ''' SqlDataReader.GetString throws on a NULL name.
    ''' </summary>
    Public Function GeteCom_CategoriesPickList() As List(Of WC_NameValue)
        GeteCom_CategoriesPickList = New List(Of WC_NameValue)
        Dim _Con As WC_Data = InitializeDataAccessLayer()
        Try
            Dim PleaseSelectListItem As New WC_NameValue
            With PleaseSelectListItem
                .Name = "All Categories"
                .Value = ""
            End With
            GeteCom_CategoriesPickList.Add(PleaseSelectListItem)

            Dim strSQL As String
            strSQL = "Select ECOM_Category From ECom_Categories order By ECOM_Category ASC"

            _Con.OpenDataReader(strSQL, CommandType.Text)

            While _Con.DataReader.Read
                Dim QueryResultListItem As New WC_NameValue
                With QueryResultListItem
                    .Name = _Con.DataReader.GetString(0)
                    .Value = _Con.DataReader.GetString(0)
                End With
                GeteCom_CategoriesPickList.Add(QueryResultListItem)
            End While

            _Con.CloseDataReader()
        Catch ex As Exception
            Throw ex
        Finally
            _Con.Dispose()
        End Try
        Return GeteCom_CategoriesPickList
    End Function

    Public Function GetBreadCrumbForCategory(ByVal Category As WC_eCom_Categories) As List(Of WC_eCom_Categories)
        Return GetBreadCrumbForCategoryID(Category.ECOM_CategoryID)

    End Function

    ''' <summary>
    ''' Recursive CTE that walks upward. The anchor is the entry category with HowFarBack 0, and
    ''' each step joins the parent of the previous row and adds 1. Sorting by HowFarBack descending
    ''' puts the root first and the entry last. For example, entry Boots (9, parent 5) under Shoes
    ''' (5, parent 2) under Clothing (2, parent 0) returns Clothing, Shoes, Boots. An unknown ID
    ''' returns an empty list.
    ''' </summary>
    Public Function GetBreadCrumbForCategoryID(ByVal CategoryID As Integer) As List(Of WC_eCom_Categories)
        Dim Sql_Entry_Node = "SELECT CategorySet.ECOM_CategoryID, " &
                            "CategorySet.ECOM_ParentCategoryID, " &
                            "CategorySet.ECOM_Category, " &
                            "CategorySet.ECOM_desc, " &
                            "CategorySet.DateCreated, " &
                            "CategorySet.DateChanged, " &
                            "CategorySet.ChangedBy, " &
                            "0 as HowFarBack FROM ECom_Categories as CategorySet WHERE CategorySet.ECOM_CategoryID = @Entry_ECOM_CategoryID"


        Dim Sql_General_Node = "SELECT ParentCategorySet.ECOM_CategoryID, " &
                            "ParentCategorySet.ECOM_ParentCategoryID, " &
                            "ParentCategorySet.ECOM_Category, " &
                            "ParentCategorySet.ECOM_desc, " &
                            "ParentCategorySet.DateCreated, " &
                            "ParentCategorySet.DateChanged, " &
                            "ParentCategorySet.ChangedBy, " &
                            "HowFarBack + 1 " &
                            "FROM ECom_Categories as ParentCategorySet " &
                            "inner join breadcrumb as bc1 on ParentCategorySet.ECOM_CategoryID = bc1.ECOM_ParentCategoryID"

        ' OPTION (MAXRECURSION 200) makes SQL Server stop the query with an error if the walk
        ' needs more than 200 steps.
        Dim Sql_Full = "with breadcrumb (ECOM_CategoryID, ECOM_ParentCategoryID, ECOM_Category, ECOM_desc, DateCreated, DateChanged, ChangedBy, HowFarBack) as " &
                       "(" & Sql_Entry_Node &
                       " union all " &
                       Sql_General_Node &
                       ")" &
                       "SELECT ECOM_CategoryID, " &
                            "ECOM_ParentCategoryID, " &
                            "ECOM_Category, " &
                            "ECOM_desc, " &
                            "DateCreated, " &
                            "DateChanged, " &
                            "ChangedBy, " &
                            "HowFarBack " &
                            "FROM breadcrumb as bcouter order by HowFarBack DESC OPTION (MAXRECURSION 200)"

        Dim res As New List(Of WC_eCom_Categories)

        Dim _Con As New WC_Data("")
        _Con.AddParameterToSQLCommand("@Entry_ECOM_CategoryID", SqlDbType.Int)
        _Con.SetSQLCommandParameterValue("@Entry_ECOM_CategoryID", CategoryID)

        Try


            _Con.OpenDataReader(Sql_Full, CommandType.Text)

            While _Con.DataReader.Read
                Dim c As New WC_eCom_Categories
                MapDataReaderToObject(_Con.DataReader, c)
                c.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                res.Add(c)
            End While

            _Con.CloseDataReader()
        Catch ex As Exception
            Throw
        Finally
            _Con.Dispose()
        End Try

        Return res

    End Function

    Public Function GetCategoryDecendants(ByVal Category As WC_eCom_Categories) As List(Of WC_eCom_Categories)
        Return GetCategoryDecendantsByCategoryID(Category.ECOM_CategoryID)

    End Function

    ''' <summary>
    ''' The anchor is the direct children of the given ID at Level 0, so the category itself is not
    ''' included. Rows come back shallowest level first. Because top-level rows have parent 0,
    ''' passing 0 returns every category in the tree.
    ''' </summary>
    Public Function GetCategoryDecendantsByCategoryID(ByVal CategoryID As Integer) As List(Of WC_eCom_Categories)

        Dim Sql_Full = "with leafSubTree (ECOM_CategoryID, ECOM_ParentCategoryID, ECOM_Category, ECOM_desc, DateCreated, DateChanged, ChangedBy, Level) as " &
                       "(SELECT CategorySet.ECOM_CategoryID, " &
                            "CategorySet.ECOM_ParentCategoryID, " &
                            "CategorySet.ECOM_Category, " &
                            "CategorySet.ECOM_desc, " &
                            "CategorySet.DateCreated, " &
                            "CategorySet.DateChanged, " &
                            "CategorySet.ChangedBy, " &
                            "0 as Level " &
                       "FROM ECom_Categories as CategorySet WHERE CategorySet.ECOM_ParentCategoryID = @ECOM_CategoryID " &
                       " union all " &
                       " SELECT ChildCategorySet.ECOM_CategoryID, " &
                            "ChildCategorySet.ECOM_ParentCategoryID, " &
                            "ChildCategorySet.ECOM_Category, " &
                            "ChildCategorySet.ECOM_desc, " &
                            "ChildCategorySet.DateCreated, " &
                            "ChildCategorySet.DateChanged, " &
                            "ChildCategorySet.ChangedBy, " &
                            "Level + 1 " &
                       "FROM ECom_Categories as ChildCategorySet " &
                       "inner join leafSubTree as leafSubTree01 on ChildCategorySet.ECOM_ParentCategoryID = leafSubTree01.ECOM_CategoryID) " &
                       "SELECT ECOM_CategoryID, " &
                            "ECOM_ParentCategoryID, " &
                            "ECOM_Category, " &
                            "ECOM_desc, " &
                            "DateCreated, " &
                            "DateChanged, " &
                            "ChangedBy, " &
                            "Level " &
                            "FROM leafSubTree as leafSubTreeOuter order by Level asc OPTION (MAXRECURSION 200)"

        Dim res As New List(Of WC_eCom_Categories)

        Dim _Con As New WC_Data("")
        _Con.AddParameterToSQLCommand("@ECOM_CategoryID", SqlDbType.Int)
        _Con.SetSQLCommandParameterValue("@ECOM_CategoryID", CategoryID)
        Try


            _Con.OpenDataReader(Sql_Full, CommandType.Text)

            While _Con.DataReader.Read
                Dim c As New WC_eCom_Categories
                MapDataReaderToObject(_Con.DataReader, c)
                c.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                res.Add(c)
            End While

            _Con.CloseDataReader()
        Catch ex As Exception
            Throw
        Finally
            _Con.Dispose()
        End Try
        Return res

    End Function

    ''' <summary>
    ''' Unlike the ID version, the anchor is every category with exactly this name, at Level 0. The
    ''' named categories therefore appear in the result along with all their descendants, and
    ''' several same-named categories merge their subtrees into one list.
    ''' </summary>
    Public Function GetCategoryDecendantsByCategoryName(ByVal Name As String) As List(Of WC_eCom_Categories)

        Dim Sql_Full = "with leafSubTree (ECOM_CategoryID, ECOM_ParentCategoryID, ECOM_Category, ECOM_desc, DateCreated, DateChanged, ChangedBy, Level) as " &
                       "(SELECT CategorySet.ECOM_CategoryID, " &
                            "CategorySet.ECOM_ParentCategoryID, " &
                            "CategorySet.ECOM_Category, " &
                            "CategorySet.ECOM_desc, " &
                            "CategorySet.DateCreated, " &
                            "CategorySet.DateChanged, " &
                            "CategorySet.ChangedBy, " &
                            "0 as Level " &
                       "FROM ECom_Categories as CategorySet WHERE CategorySet.ECOM_Category = @ECOM_Category " &
                       " union all " &
                       " SELECT ChildCategorySet.ECOM_CategoryID, " &
                            "ChildCategorySet.ECOM_ParentCategoryID, " &
                            "ChildCategorySet.ECOM_Category, " &
                            "ChildCategorySet.ECOM_desc, " &
                            "ChildCategorySet.DateCreated, " &
                            "ChildCategorySet.DateChanged, " &
                            "ChildCategorySet.ChangedBy, " &
                            "Level + 1 " &
                       "FROM ECom_Categories as ChildCategorySet " &
                       "inner join leafSubTree as leafSubTree01 on ChildCategorySet.ECOM_ParentCategoryID = leafSubTree01.ECOM_CategoryID) " &
                       "SELECT ECOM_CategoryID, " &
                            "ECOM_ParentCategoryID, " &
                            "ECOM_Category, " &
                            "ECOM_desc, " &
                            "DateCreated, " &
                            "DateChanged, " &
                            "ChangedBy, " &
                            "Level " &
                            "FROM leafSubTree as leafSubTreeOuter order by Level asc OPTION (MAXRECURSION 200)"

        Dim res As New List(Of WC_eCom_Categories)

        Dim _Con As New WC_Data("")
        _Con.AddParameterToSQLCommand("@ECOM_Category", SqlDbType.VarChar)
        _Con.SetSQLCommandParameterValue("@ECOM_Category", Name)
        Try


            _Con.OpenDataReader(Sql_Full, CommandType.Text)

            While _Con.DataReader.Read
                Dim c As New WC_eCom_Categories
                MapDataReaderToObject(_Con.DataReader, c)
                c.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                res.Add(c)
            End While

            _Con.CloseDataReader()
        Catch ex As Exception
            Throw
        Finally
            _Con.Dispose()
        End Try
        Return res

    End Function

    ''' <summary>
    ''' Works out a category from the URL's query string in order of precedence. A numeric ItemID
    ''' comes first: one linked category is used directly. When the item has several linked
    ''' categories and Category is also numeric, the method picks the one whose breadcrumb contains
    ''' that Category ID. Failing ItemID, a numeric Category is loaded by ID. Failing that,
    ''' CategoryType is looked up as a top-level category name. If none of these apply, the result
    ''' is Nothing.
    ''' </summary>
    Public Function GetCategoryForUrl(Url As Uri) As WC_eCom_Categories

        Dim manager As New WC_eCom_CategoriesManager
        Dim result As WC_eCom_Categories = Nothing

        Dim collection As Specialized.NameValueCollection = WC_QueryStringHelper.GetQueryStringCollection(Url.ToString)

        If Not String.IsNullOrWhiteSpace(collection("ItemID")) AndAlso IsNumeric(collection("ItemID")) Then
            Dim CategoriesList As List(Of WC_eCom_Categories) = manager.GeteCom_CategoriesListForItemID(CType(collection("ItemID"), Integer))

            If CategoriesList IsNot Nothing AndAlso CategoriesList.Count > 0 Then
                ' When Category is missing or not numeric, the first linked category in name order
                ' is used, even if the item has several.
                If CategoriesList.Count > 1 AndAlso Not String.IsNullOrWhiteSpace(collection("Category")) AndAlso IsNumeric(collection("Category")) Then
                    Dim categoryid As Integer = CType(collection("Category"), Integer)
                    ' The loop does not exit on a match, so the last matching category wins. If no
                    ' breadcrumb contains the requested ID, result stays Nothing. Each pass runs
                    ' one ancestor query. For example, if an item is linked to Boots (under Shoes,
                    ' ID 5) and to Sale (a top-level category, ID 12), Category=5 selects Boots.
                    For Each cat In CategoriesList
                        Dim breadcrumblist As List(Of WC_eCom_Categories) = manager.GetBreadCrumbForCategory(cat)
                        If breadcrumblist.Where(Function(c) c.ECOM_CategoryID = categoryid).Count > 0 Then
                            result = cat
                        End If
                    Next
                Else
                    result = CategoriesList(0)
                End If
            End If
        ElseIf Not String.IsNullOrWhiteSpace(collection("Category")) AndAlso IsNumeric(collection("Category")) Then
            ' GeteCom_Category returns an empty object, not Nothing, when the ID has no row.
            result = GeteCom_Category(CType(collection("Category"), Integer))
        ElseIf Not String.IsNullOrWhiteSpace(collection("CategoryType")) Then
            Dim CategoriesList As List(Of WC_eCom_Categories) = GeteCom_CategoriesByNameAndParentID(collection("CategoryType"), 0)

            If CategoriesList IsNot Nothing AndAlso CategoriesList.Count > 0 Then
                result = CategoriesList(0)
            End If
        End If

        Return result

    End Function

#End Region

#Region "Map Functions"
    ''' <summary>
    ''' Copies only the columns the reader actually contains, so extra columns such as HowFarBack
    ''' and Level are ignored. Properties with no matching column keep their current values.
    ''' GeteCom_Category relies on this by mapping every row it reads into the same object.
    ''' </summary>
    Public Sub MapDataReaderToObject(ByVal DataReader As SqlDataReader, ByVal obj As WC_eCom_Categories)

        If WC_Data.DataReaderHasColumn("ECOM_CategoryID", DataReader) = True Then
            obj.ECOM_CategoryID = WC_Data.GetDataReaderItemValue("ECOM_CategoryID", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("ECOM_Category", DataReader) = True Then
            obj.ECOM_Category = WC_Data.GetDataReaderItemValue("ECOM_Category", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("ECOM_desc", DataReader) = True Then
            obj.ECOM_desc = WC_Data.GetDataReaderItemValue("ECOM_desc", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("DateCreated", DataReader) = True Then
            obj.DateCreated = WC_Data.GetDataReaderItemValue("DateCreated", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("DateChanged", DataReader) = True Then
            obj.DateChanged = WC_Data.GetDataReaderItemValue("DateChanged", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("ChangedBy", DataReader) = True Then
            obj.ChangedBy = WC_Data.GetDataReaderItemValue("ChangedBy", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("ECOM_ParentCategoryID", DataReader) = True Then
            obj.ECOM_ParentCategoryID = WC_Data.GetDataReaderItemValue("ECOM_ParentCategoryID", DataReader)
        End If

    End Sub
#End Region


End Class
