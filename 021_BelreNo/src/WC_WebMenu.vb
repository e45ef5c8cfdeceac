''' <summary>
''' Reads and writes rows of the WebMenu table as WC_WebMenu objects and builds a two-level
''' navigation list from them. WC_WebMenuManager builds SQL text by joining property values
''' formatted through WC_Data helpers, and runs each statement through a data layer from
''' InitializeDataAccessLayer, either alone or on a connection and transaction passed in. Save
''' drives Insert, Update and Delete inside one transaction according to each object's collection
''' state. Every read path fills objects through MapDataReaderToObject and then records their
''' current values as original values. WC_WebMenu_OptimizedManager reuses that mapper to load all
''' visible rows once, then groups them in memory into top items with their direct children.
''' </summary>
Public Class WC_WebMenuManager

    Inherits WC_DataManagerBase

#Region "User Defined Functions"

    ''' <summary>
    ''' Used to insert objects of type WC_WebMenu to the datastore.
    ''' </summary>
    ''' <param name="obj">Object to be inserted</param>
    ''' <remarks></remarks>
    Public Sub Insert(obj As WelviNo.WC_WebMenu, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)

        Try

            ' Numeric and boolean columns are written straight from the object, while each string
            ' goes through GetStringSQLValue with a per-column length argument; MenuID is not in
            ' the column list, and the column order here must match the VALUES order one for one,
            ' so a new column has to be added to both lists and to MapDataReaderToObject.
            Dim SQL As String = "Insert Into WebMenu(ParentMenuID, MenuText, ImageURL, NavigateURL, PopOutImageURL, SeperatorImageURL, Hide, AutoCreateSubMenusFromContentTypeID, SortIndex, NavigateURLTarget, ActualURL, Domain, ExternalLink, AdvancedCMS, VirtualPath, EntityID, PageID, MasterPageThemeName, MasterPageLayoutName, MasterPageCustomName, ContentID)" & _
             "VALUES(" & obj.ParentMenuID.ToString & ", " & WC_Data.GetStringSQLValue(obj.MenuText, 254) & ", " & WC_Data.GetStringSQLValue(obj.ImageURL, 1073741823) & ", " & WC_Data.GetStringSQLValue(obj.NavigateURL, 1073741823) & ", " & WC_Data.GetStringSQLValue(obj.PopOutImageURL, 1073741823) & ", " & WC_Data.GetStringSQLValue(obj.SeperatorImageURL, 1073741823) & ", " & WC_Data.GetBooleanSQLValue(obj.Hide) & ", " & obj.AutoCreateSubMenusFromContentTypeID.ToString & ", " & obj.SortIndex.ToString & ", " & WC_Data.GetStringSQLValue(obj.NavigateURLTarget, 50) & ", " & WC_Data.GetStringSQLValue(obj.ActualURL, Integer.MaxValue) & ", " & WC_Data.GetStringSQLValue(obj.Domain, 100) & ", " & WC_Data.GetBooleanSQLValue(obj.ExternalLink) & ", " & WC_Data.GetBooleanSQLValue(obj.AdvancedCMS) & ", " & WC_Data.GetStringSQLValue(obj.VirtualPath, Integer.MaxValue) & ", " & obj.EntityID.ToString & ", " & obj.PageID.ToString & ", " & WC_Data.GetStringSQLValue(obj.MasterPageThemeName, 100) & ", " & WC_Data.GetStringSQLValue(obj.MasterPageLayoutName, 100) & ", " & WC_Data.GetStringSQLValue(obj.MasterPageCustomName, 100) & ", " & obj.ContentID.ToString & ")"

            Dim ObjectDataLayer As WC_Data = InitializeDataAccessLayer()
            ' With a connection supplied, the insert runs on the caller's connection and
            ' transaction, which is how Save keeps every statement in one transaction; otherwise
            ' Nothing is passed for both and the data layer decides which connection to use.
            If TransactionConnection IsNot Nothing Then
                ' The value returned by ExecuteInsertCommand becomes MenuID, so the object can
                ' afterward be passed to Update or Delete, which both key on MenuID.
                obj.MenuID = ObjectDataLayer.ExecuteInsertCommand(SQL, TransactionConnection, TransactionObject)
            Else
                obj.MenuID = ObjectDataLayer.ExecuteInsertCommand(SQL, Nothing, Nothing)
            End If

            ObjectDataLayer.Dispose()

        Catch ex As Exception

            Throw ex

        End Try

    End Sub

    ''' <summary>
    ''' Used to update objects of type WC_WebMenu in the datastore.
    ''' </summary>
    ''' <param name="obj">Object to be updated</param>
    ''' <remarks></remarks>
    Public Sub Update(obj As WelviNo.WC_WebMenu, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)

        Try


            ' Every column that Insert writes is rewritten here, so the whole row is replaced from
            ' the object's current values, not only the changed ones; the Where clause keys on
            ' MenuID, so an object whose MenuID matches no row changes nothing.
            Dim SQL As String = "Update WebMenu Set ParentMenuID = " & obj.ParentMenuID.ToString & ", MenuText = " & WC_Data.GetStringSQLValue(obj.MenuText, 254) & ", ImageURL = " & WC_Data.GetStringSQLValue(obj.ImageURL, 1073741823) & ", NavigateURL = " & WC_Data.GetStringSQLValue(obj.NavigateURL, 1073741823) & ", PopOutImageURL = " & WC_Data.GetStringSQLValue(obj.PopOutImageURL, 1073741823) & ", SeperatorImageURL = " & WC_Data.GetStringSQLValue(obj.SeperatorImageURL, 1073741823) & ", Hide = " & WC_Data.GetBooleanSQLValue(obj.Hide) & ", AutoCreateSubMenusFromContentTypeID = " & obj.AutoCreateSubMenusFromContentTypeID.ToString & ", SortIndex = " & obj.SortIndex.ToString & ", NavigateURLTarget = " & WC_Data.GetStringSQLValue(obj.NavigateURLTarget, 50) & ", ActualURL = " & WC_Data.GetStringSQLValue(obj.ActualURL, Integer.MaxValue) & ", Domain = " & WC_Data.GetStringSQLValue(obj.Domain, 100) & ", ExternalLink = " & WC_Data.GetBooleanSQLValue(obj.ExternalLink) & ", AdvancedCMS = " & WC_Data.GetBooleanSQLValue(obj.AdvancedCMS) & ", VirtualPath = " & WC_Data.GetStringSQLValue(obj.VirtualPath, Integer.MaxValue) & ", EntityID = " & obj.EntityID.ToString & ", PageID = " + obj.PageID.ToString + ", MasterPageThemeName = " & WC_Data.GetStringSQLValue(obj.MasterPageThemeName, 100) & ", MasterPageLayoutName = " & WC_Data.GetStringSQLValue(obj.MasterPageLayoutName, 100) & ", MasterPageCustomName = " & WC_Data.GetStringSQLValue(obj.MasterPageCustomName, 100) & ", ContentID = " & obj.ContentID.ToString & " Where MenuID = " & obj.MenuID.ToString

            Dim ObjectDataLayer As WC_Data = InitializeDataAccessLayer()
            ' Same connection choice as Insert: the caller's connection and transaction when
            ' given, otherwise Nothing for both.
            If TransactionConnection IsNot Nothing Then
                ObjectDataLayer.ExecuteUpdateCommand(SQL, TransactionConnection, TransactionObject)
            Else
                ObjectDataLayer.ExecuteUpdateCommand(SQL, Nothing, Nothing)
            End If

            ObjectDataLayer.Dispose()


        Catch ex As Exception

            Throw ex

        End Try

    End Sub

    ''' <summary>
    ''' Used to delete objects of type WC_WebMenu from the datastore.
    ''' </summary>
    ''' <param name="obj">Object to be deleted</param>
    ''' <remarks></remarks>
    Public Sub Delete(obj As WelviNo.WC_WebMenu, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)

        Try

            ' Only the row with this MenuID is removed; rows whose ParentMenuID points at it are
            ' not touched by this statement.
            Dim SQL As String = "Delete From WebMenu Where MenuID = " & obj.MenuID.ToString

            Dim ObjectDataLayer As WC_Data = InitializeDataAccessLayer()
            If TransactionConnection IsNot Nothing Then
                ObjectDataLayer.ExecuteDeleteCommand(SQL, TransactionConnection, TransactionObject)
            Else
                ObjectDataLayer.ExecuteDeleteCommand(SQL, Nothing, Nothing)
            End If

            ObjectDataLayer.Dispose()

        Catch ex As Exception

            Throw ex

        End Try

    End Sub

    ''' <summary>
    ''' Used to insert, update, or delete a collection of objects of type WC_WebMenu in the datastore.
    ''' </summary>
    ''' <param name="objCollection">Collection of objects to be saved</param>
    ''' <remarks></remarks>
    Public Sub Save(objCollection As List(Of WelviNo.WC_WebMenu))

        ' Save opens the connection itself and starts the transaction on it, then hands both to
        ' Insert, Update and Delete, so all of the statements commit or roll back together.
        Dim ObjectDataLayer As WC_Data = InitializeDataAccessLayer()
        ObjectDataLayer.Connection.Open()
        Dim ObjectTransaction As SqlClient.SqlTransaction = ObjectDataLayer.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)
        Try


            For Each obj In objCollection

                ' A MenuID of 0 marks an object never stored, so it is forced to Added whatever
                ' state it had; for example, an object with MenuID 0 marked Removed is inserted,
                ' not deleted.
                If obj.MenuID = 0 Then
                    obj.ObjectCollectionState = WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Added
                End If

                ' Objects in any other state, such as Unchanged, fall through the Select Case and
                ' send no statement.
                Select Case obj.ObjectCollectionState

                    Case WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Added
                        Insert(obj, ObjectDataLayer.Connection, ObjectTransaction)

                    Case WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Modified
                        Update(obj, ObjectDataLayer.Connection, ObjectTransaction)

                    Case WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Removed
                        Delete(obj, ObjectDataLayer.Connection, ObjectTransaction)

                End Select

            Next

            ' States are reset only after Commit succeeds, so after a failure each object keeps
            ' its Added, Modified or Removed state and a later Save sends the same statements
            ' again.
            ObjectTransaction.Commit()

            For Each obj In objCollection
                obj.ObjectCollectionState = WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Unchanged
            Next


        Catch ex As Exception
            ' Any failure in the loop or in Commit is handed to
            ' WC_SQLTransaction.RollBackTransaction together with the transaction and the
            ' exception.
            WC_SQLTransaction.RollBackTransaction(ObjectTransaction, ex)
        Finally
            ' The data layer that owns the connection is disposed here on both the success and the
            ' failure path.
            ObjectDataLayer.Dispose()
        End Try


    End Sub

    ''' <summary>
    ''' Gets a object from the datastore using the objects Identifier(s)
    ''' </summary>
    ''' <param name="MenuID">ID of the Object</param>
    ''' <returns>Objects specified by parameters</returns>
    ''' <remarks></remarks>
    Public Shared Function GetWebMenuFromWebMenuID(MenuID As Integer) As WelviNo.WC_WebMenu

        ' A new manager is created for each call, so callers need no instance of their own.
        Dim ObjectManager As WC_WebMenuManager = New WC_WebMenuManager
        Return ObjectManager.GetWebMenu(MenuID)

    End Function

    ''' <summary>
    ''' Gets a object from the datastore using the objects Identifier(s)
    ''' </summary>
    ''' <param name="MenuID">ID of the Object</param>
    ''' <returns>Objects specified by parameters</returns>
    ''' <remarks></remarks>
    Public Function GetWebMenu(MenuID As Integer) As WelviNo.WC_WebMenu

        ' ReturnObject starts as a new WC_WebMenu, so when no row has the given MenuID the caller
        ' gets this fresh object, never Nothing.
        Dim ReturnObject As New WelviNo.WC_WebMenu

        Try

            Dim MenuIDs As New List(Of Integer)
            MenuIDs.Add(MenuID)
            ' Delegates to GetWebMenuList with a one-element list; MenuID is the key, so at most
            ' one row is expected and the first one is taken.
            Dim Collection As List(Of WelviNo.WC_WebMenu) = GetWebMenuList(MenuIDs)
            If Collection.Count > 0 Then
                ReturnObject = Collection(0)
            End If

        Catch ex As Exception

            Throw ex

        End Try

        Return ReturnObject

    End Function

    ''' <summary>
    ''' Gets a collection objects from the datastore using the objects Identifier(s)
    ''' </summary>
    ''' <param name = "MenuIDs">Array of IDs to be selected</param> 
    ''' <returns>Collection of Objects Specified by Paramters</returns>
    ''' <remarks></remarks>
    Public Function GetWebMenuList(MenuIDs As List(Of Integer)) As List(Of WelviNo.WC_WebMenu)

        Dim Collection As New List(Of WelviNo.WC_WebMenu)

        Dim ObjectDataLayer As WC_Data = InitializeDataAccessLayer()

        Try

            ' An empty ID list returns an empty collection without any query, since an empty IN ()
            ' list is not valid SQL.
            If MenuIDs.Count > 0 Then

                ' The IDs are joined by WC_ListHelper into the IN list; there is no Order By, so
                ' rows come back in whatever order the database returns rather than the order of
                ' MenuIDs, and a repeated ID still yields its row once.
                Dim SQL As String = "Select * From WebMenu Where MenuID in (" + WC_ListHelper.ConvertListToCommaSeperatedString(MenuIDs, False) + ")"

                ObjectDataLayer.OpenDataReader(SQL, CommandType.Text, Nothing)

                Do While ObjectDataLayer.DataReader.Read

                    Dim NewObject As New WelviNo.WC_WebMenu
                    MapDataReaderToObject(ObjectDataLayer.DataReader, NewObject)
                    ' Called right after mapping, so the loaded values are stored as the object's
                    ' original values before the caller can change anything.
                    NewObject.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    Collection.Add(NewObject)

                Loop

                ObjectDataLayer.CloseDataReader()

            End If

        Catch ex As Exception

            Throw ex

        Finally

            ObjectDataLayer.Dispose()

        End Try

        Return Collection

    End Function

    Public Function GetWebMenuFromVirtualPath(VirtualPath As String) As List(Of WelviNo.WC_WebMenu)

        Dim Collection As New List(Of WelviNo.WC_WebMenu)

        ' A path made only of slashes or whitespace, such as "/" or "//", returns the empty
        ' collection without creating a data layer.
        If VirtualPath.Replace("/", "").Trim <> "" Then

            Dim ObjectDataLayer As WC_Data = InitializeDataAccessLayer()

            Try

                ' The path is wrapped in slashes and doubled slashes are collapsed twice, so up to
                ' three slashes in a row shrink to one: "about/team" becomes "/about/team/", and
                ' "//about//" becomes "///about///", then "//about//", then "/about/".
                VirtualPath = ("/" + VirtualPath + "/").Replace("//", "/").Replace("//", "/")

                ' Both the normalized path and the same path with one more trailing slash match,
                ' e.g. "/about/" and "/about//"; a stored "/about" without a trailing slash does
                ' not match, and since several rows can match, a list is returned.
                Dim SQL As String = "Select * From WebMenu Where VirtualPath = " & WC_Data.GetStringSQLValue(VirtualPath) & " or VirtualPath = " + WC_Data.GetStringSQLValue(VirtualPath + "/")

                ObjectDataLayer.OpenDataReader(SQL, CommandType.Text, Nothing)

                Do While ObjectDataLayer.DataReader.Read

                    Dim NewObject As New WelviNo.WC_WebMenu
                    MapDataReaderToObject(ObjectDataLayer.DataReader, NewObject)
                    NewObject.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    Collection.Add(NewObject)

                Loop

                ObjectDataLayer.CloseDataReader()

            Catch ex As Exception

                Throw ex

            Finally

                ObjectDataLayer.Dispose()

            End Try

        End If

        Return Collection

    End Function


    ''' <summary>
    ''' Gets a collection objects from the datastore using the objects string and comparison type
    ''' </summary>
    ''' <param name = "ContainsString">String to search on</param>    
    ''' <returns>Collection of Objects Specified by Paramters</returns>
    ''' <remarks></remarks>
    Public Function GetWebMenuListWhereVirtualPathStartsWithString(ContainsString As String) As List(Of WelviNo.WC_WebMenu)

        Dim Collection As New List(Of WelviNo.WC_WebMenu)

        Dim ObjectDataLayer As WC_Data = InitializeDataAccessLayer()

        Try

            ' A blank or whitespace-only prefix returns an empty collection instead of matching
            ' every row through a lone %.
            If ContainsString.Trim <> "" Then

                ' The % wildcard is added before the text is cleaned, which turns the LIKE test
                ' into a prefix match on VirtualPath.
                ContainsString = ContainsString & "%"
                ' The prefix is lowercased, and "/callanix", "/external" and "/wcpages" are removed
                ' wherever they occur, not only at the start. For example, "/CALLANIX/News" becomes
                ' "/news%".
                Dim SQL As String = "Select * From WebMenu Where VirtualPath LIKE " & WC_Data.GetStringSQLValue(ContainsString.ToLower.Trim.Replace("/callanix", "").Replace("/external", "").Replace("/wcpages", "")) & ""
                ObjectDataLayer.OpenDataReader(SQL, CommandType.Text, Nothing)

                Do While ObjectDataLayer.DataReader.Read

                    Dim NewObject As New WelviNo.WC_WebMenu
                    MapDataReaderToObject(ObjectDataLayer.DataReader, NewObject)
                    NewObject.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    Collection.Add(NewObject)

                Loop

                ObjectDataLayer.CloseDataReader()

            End If

        Catch ex As Exception

            Throw ex

        Finally

            ObjectDataLayer.Dispose()

        End Try

        Return Collection

    End Function

#End Region

#Region "Base Functions"

    ''' <summary>
    ''' Maps a datareader pointing to the correct location, to an object of type WC_WebMenu.
    ''' </summary>
    ''' <param name="DataReader">SqlDataReader pointing to existing result set returned from database</param>
    ''' <param name="obj">WC_WebMenu to be populated</param>
    ''' <remarks></remarks>
    Public Sub MapDataReaderToObject(DataReader As SqlClient.SqlDataReader, obj As WelviNo.WC_WebMenu)

        ' Each property is set only when its column is in the result set, so a query selecting
        ' fewer columns leaves the other properties at whatever values obj already had; the Select
        ' * queries in this class return every column.
        If WC_Data.DataReaderHasColumn("MenuID", DataReader) = True Then
            obj.MenuID = CInt(WC_Data.GetDataReaderItemValue("MenuID", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("ParentMenuID", DataReader) = True Then
            obj.ParentMenuID = CInt(WC_Data.GetDataReaderItemValue("ParentMenuID", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("MenuText", DataReader) = True Then
            obj.MenuText = CStr(WC_Data.GetDataReaderItemValue("MenuText", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("ImageURL", DataReader) = True Then
            obj.ImageURL = CStr(WC_Data.GetDataReaderItemValue("ImageURL", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("NavigateURL", DataReader) = True Then
            obj.NavigateURL = CStr(WC_Data.GetDataReaderItemValue("NavigateURL", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("PopOutImageURL", DataReader) = True Then
            obj.PopOutImageURL = CStr(WC_Data.GetDataReaderItemValue("PopOutImageURL", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("SeperatorImageURL", DataReader) = True Then
            obj.SeperatorImageURL = CStr(WC_Data.GetDataReaderItemValue("SeperatorImageURL", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("Hide", DataReader) = True Then
            obj.Hide = CBool(WC_Data.GetDataReaderItemValue("Hide", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("AutoCreateSubMenusFromContentTypeID", DataReader) = True Then
            obj.AutoCreateSubMenusFromContentTypeID = CInt(WC_Data.GetDataReaderItemValue("AutoCreateSubMenusFromContentTypeID", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("SortIndex", DataReader) = True Then
            obj.SortIndex = CInt(WC_Data.GetDataReaderItemValue("SortIndex", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("NavigateURLTarget", DataReader) = True Then
            obj.NavigateURLTarget = CStr(WC_Data.GetDataReaderItemValue("NavigateURLTarget", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("ActualURL", DataReader) = True Then
            obj.ActualURL = CStr(WC_Data.GetDataReaderItemValue("ActualURL", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("Domain", DataReader) = True Then
            obj.Domain = CStr(WC_Data.GetDataReaderItemValue("Domain", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("ExternalLink", DataReader) = True Then
            obj.ExternalLink = CBool(WC_Data.GetDataReaderItemValue("ExternalLink", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("AdvancedCMS", DataReader) = True Then
            obj.AdvancedCMS = CBool(WC_Data.GetDataReaderItemValue("AdvancedCMS", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("VirtualPath", DataReader) = True Then
            obj.VirtualPath = CStr(WC_Data.GetDataReaderItemValue("VirtualPath", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("EntityID", DataReader) = True Then
            obj.EntityID = CInt(WC_Data.GetDataReaderItemValue("EntityID", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("PageID", DataReader) = True Then
            obj.PageID = CInt(WC_Data.GetDataReaderItemValue("PageID", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("MasterPageThemeName", DataReader) = True Then
            obj.MasterPageThemeName = CStr(WC_Data.GetDataReaderItemValue("MasterPageThemeName", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("MasterPageLayoutName", DataReader) = True Then
            obj.MasterPageLayoutName = CStr(WC_Data.GetDataReaderItemValue("MasterPageLayoutName", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("MasterPageCustomName", DataReader) = True Then
            obj.MasterPageCustomName = CStr(WC_Data.GetDataReaderItemValue("MasterPageCustomName", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("ContentID", DataReader) = True Then
            obj.ContentID = CInt(WC_Data.GetDataReaderItemValue("ContentID", DataReader))
        End If

    End Sub

#End Region


End Class

Public Class WC_WebMenu_OptimizedManager
    Inherits WC_DataManagerBase

    ''' <summary>
    ''' Loads every visible row with one query and assembles two levels in memory with nested loops
    ''' over the same list, so the work grows with the square of the row count, without issuing one
    ''' query per menu.
    ''' </summary>
    Public Shared Function GetWebMenuListForHorizontalNav() As List(Of WelviNo.WC_WebMenu_Optimized)

        Dim Collection As New List(Of WelviNo.WC_WebMenu_Optimized)
        Dim MasterList As New List(Of WelviNo.WC_WebMenu)

        Dim ManagerList As New WC_WebMenuManager
        ' Unlike the other readers, this builds its own WC_Data with an explicit constructor
        ' argument instead of calling InitializeDataAccessLayer.
        Dim ObjectDataLayer As New WC_Data("")

        'get all the menu objects
        Try

            ' Hidden rows are left out here, so a hidden item and all of its children never reach
            ' the output; the Order By sets the order of both levels, because the loops below keep
            ' MasterList order.
            Dim SQL As String = "Select * From WebMenu Where Hide = 0 Order by SortIndex Asc, MenuText Asc"
            ObjectDataLayer.OpenDataReader(SQL, CommandType.Text, Nothing)

            Do While ObjectDataLayer.DataReader.Read

                Dim NewObject As New WelviNo.WC_WebMenu
                ManagerList.MapDataReaderToObject(ObjectDataLayer.DataReader, NewObject)
                NewObject.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                MasterList.Add(NewObject)

            Loop

            ObjectDataLayer.CloseDataReader()


        Catch ex As Exception

            Throw ex

        Finally

            ObjectDataLayer.Dispose()

        End Try

        'get the root parent id
        Dim ParentMenuID As Integer = 0
        ' The root is a row with ParentMenuID 0 and NavigateURL "/"; when several match, the last
        ' in sort order wins, and when none match ParentMenuID stays 0, so the top level becomes
        ' every visible row with ParentMenuID 0.
        For Each obj In MasterList
            If obj.ParentMenuID = 0 And obj.NavigateURL = "/" Then
                ParentMenuID = obj.MenuID
            End If
        Next

        'top level items
        Dim ChildMenuIDList As New List(Of Integer)
        ' Only direct children of the root become top items; e.g. with root MenuID 1, visible rows
        ' whose ParentMenuID is 1 are the top items, and their own children form each SubMenu.
        For Each obj In MasterList
            If obj.ParentMenuID = ParentMenuID Then
                ChildMenuIDList.Add(obj.MenuID)
            End If
        Next

        For Each child In ChildMenuIDList

            ' The inner scan finds the row for each child ID; MenuID is the key, so it matches one
            ' row.
            For Each obj In MasterList
                If obj.MenuID = child Then
                    Dim Top As New WelviNo.WC_WebMenu_Optimized
                    Top.Text = obj.MenuText
                    Top.URL = obj.NavigateURL

                    ' Target rule: a nonblank NavigateURLTarget is used trimmed; otherwise an
                    ' external link gets "_blank" and any other link "_self". For example, a
                    ' target of "  " with ExternalLink True gives "_blank".
                    If obj.NavigateURLTarget.Trim <> "" Then
                        Top.Target = obj.NavigateURLTarget.Trim
                    Else
                        If obj.ExternalLink = True Then
                            Top.Target = "_blank"
                        Else
                            Top.Target = "_self"
                        End If
                    End If

                    Top.Image = obj.ImageURL

                    ' Direct children of each top item become its SubMenu entries with the same
                    ' target rule; deeper descendants are not added anywhere, so the output has at
                    ' most two levels.
                    For Each obj2 In MasterList
                        If obj2.ParentMenuID = child Then
                            Dim Bottom As New WelviNo.WC_WebMenu_Optimized
                            Bottom.Text = obj2.MenuText
                            Bottom.URL = obj2.NavigateURL
                            If obj2.NavigateURLTarget.Trim <> "" Then
                                Bottom.Target = obj2.NavigateURLTarget.Trim
                            Else
                                If obj2.ExternalLink = True Then
                                    Bottom.Target = "_blank"
                                Else
                                    Bottom.Target = "_self"
                                End If
                            End If
                            Bottom.Image = obj2.ImageURL
                            Top.SubMenu.Add(Bottom)
                        End If
                    Next

                    Collection.Add(Top)

                End If
            Next

        Next

        ' The list is empty when no visible row has the chosen parent.
        Return Collection

    End Function

End Class
