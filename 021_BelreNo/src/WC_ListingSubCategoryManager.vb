' Stores and loads ListingSubCategory rows. Insert, Update and Delete each build one SQL statement
' as text, with values formatted by WC_Data helpers, and run it either on a caller's connection
' and transaction or, when no connection is passed, on WC_Data's own. Insert and Update stamp the
' audit fields first. Save drives those three inside one transaction, choosing per object by its
' ObjectCollectionState, while the Get methods read rows into objects through
' MapDataReaderToObject and then record each object's current values as its original ones.
#Region " Imports "

Imports WelviNo

#End Region

Public Class WC_ListingSubCategoryManager

#Region "Save Methods"

    ''' <summary>
    ''' Inserts obj and writes the key returned by ExecuteInsertCommand back into obj.SubCategoryID,
    ''' so the caller, and Save, hold the new ID at once. ChangedBy comes from the running
    ''' application's WC_Username.
    ''' </summary>
    Public Sub Insert(ByVal obj As WC_ListingSubCategory, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)

        'Set Object Data
        obj.DateCreated = CDate(Date.Now.ToString)
        obj.DateChanged = CDate(Date.Now.ToString)
        obj.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username

        Dim Query As String = ""
        Try

            Query = "Insert Into ListingSubCategory(" & _
                        "CategoryID, " & _
                        "SubCategory, " & _
                        "Keywords, " & _
                        "Descr, " & _
                        "DateCreated, " & _
                        "DateChanged, " & _
                        "ChangedBy, " & _
                        "RedirectToURL, " & _
                        "Expires, " & _
                        "DateExpires" & _
                       ")VALUES(" & _
                        obj.CategoryID.ToString & ", " & _
                        WC_Data.GetStringSQLValue(obj.SubCategory) & ", " & _
                        WC_Data.GetStringSQLValue(obj.Keywords) & ", " & _
                        WC_Data.GetStringSQLValue(obj.Descr) & ", " & _
                        WC_Data.GetDateSQLValueWithTime(obj.DateCreated) & ", " & _
                        WC_Data.GetDateSQLValueWithTime(obj.DateChanged) & ", " & _
                        WC_Data.GetStringSQLValue(obj.ChangedBy) & ", " & _
                        WC_Data.GetStringSQLValue(obj.RedirectToURL) & ", " & _
                        WC_Data.GetBooleanSQLValue(obj.Expires) & ", " & _
                        WC_Data.GetDateSQLValue(obj.DateExpires) & _
                    ")"

            Dim CallingWC_Data As New WC_Data

            ' Only the connection picks the path: when one is given, the transaction travels with
            ' it, which keeps every statement from Save inside Save's transaction.
            If TransactionConnection IsNot Nothing Then
                obj.SubCategoryID = CallingWC_Data.ExecuteInsertCommand(Query, TransactionConnection, TransactionObject)
            Else
                obj.SubCategoryID = CallingWC_Data.ExecuteInsertCommand(Query, Nothing, Nothing)
            End If

            CallingWC_Data.Dispose()

        Catch Ex As Exception

            Throw Ex


        End Try

    End Sub


    ''' <summary>
    ''' Rewrites every column of the row matching obj.SubCategoryID, including DateCreated, which is
    ''' written back from whatever obj holds; DateChanged and ChangedBy are refreshed before the
    ''' text is built.
    ''' </summary>
    Public Sub Update(ByVal obj As WC_ListingSubCategory, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)

        'Set Object Data
        obj.DateChanged = CDate(Date.Now.ToString)
        obj.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username
        Dim Query As String = ""

        Try
            Query = "Update ListingSubCategory Set " & _
                         "CategoryID = " & obj.CategoryID.ToString & ", " & _
                         "SubCategory = " & WC_Data.GetStringSQLValue(obj.SubCategory) & ", " & _
                         "Keywords = " & WC_Data.GetStringSQLValue(obj.Keywords) & ", " & _
                         "Descr = " & WC_Data.GetStringSQLValue(obj.Descr) & ", " & _
                         "DateCreated = " & WC_Data.GetDateSQLValueWithTime(obj.DateCreated) & ", " & _
                         "DateChanged = " & WC_Data.GetDateSQLValueWithTime(obj.DateChanged) & ", " & _
                         "ChangedBy = " & WC_Data.GetStringSQLValue(obj.ChangedBy) & ", " & _
                         "RedirectToURL = " & WC_Data.GetStringSQLValue(obj.RedirectToURL) & ", " & _
                         "Expires = " & WC_Data.GetBooleanSQLValue(obj.Expires) & ", " & _
                         "DateExpires = " & WC_Data.GetDateSQLValue(obj.DateExpires) & _
                     " Where SubCategoryID = " & obj.SubCategoryID.ToString

            Dim CallingWC_Data As New WC_Data

            If TransactionConnection IsNot Nothing Then
                CallingWC_Data.ExecuteUpdateCommand(Query, TransactionConnection, TransactionObject)
            Else
                CallingWC_Data.ExecuteUpdateCommand(Query, Nothing, Nothing)
            End If

            CallingWC_Data.Dispose()

        Catch Ex As Exception

            Throw Ex

        End Try

    End Sub

    ''' <summary>
    ''' Deletes by SubCategoryID alone; no other field of obj is read.
    ''' </summary>
    Public Sub Delete(ByVal obj As WC_ListingSubCategory, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)

        Dim Query As String = ""

        Try

            Query = "Delete From ListingSubCategory Where SubCategoryID = " & obj.SubCategoryID.ToString

            Dim CallingWC_Data As New WC_Data

            If TransactionConnection IsNot Nothing Then
                CallingWC_Data.ExecuteDeleteCommand(Query, TransactionConnection, TransactionObject)
            Else
                CallingWC_Data.ExecuteDeleteCommand(Query, Nothing, Nothing)
            End If

            CallingWC_Data.Dispose()

        Catch Ex As Exception

            Throw Ex

        End Try

    End Sub

    ''' <summary>
    ''' Applies a batch in one ReadUncommitted transaction on a dedicated WC_Data connection. States
    ''' reset to Unchanged only after Commit succeeds. On any failure, the transaction and exception
    ''' go to WC_SQLTransaction.RollBackTransaction and the states stay as they were. The WC_Data
    ''' object is disposed either way. States with no Case, such as Unchanged, cause no statement.
    ''' </summary>
    Public Sub Save(ByVal objCollection As List(Of WC_ListingSubCategory))

        Dim CallingWC_Data As New WC_Data
        CallingWC_Data.Connection.Open()
        Dim CallingWC_SqlTransaction As SqlClient.SqlTransaction = CallingWC_Data.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)

        Try

            Dim obj As WC_ListingSubCategory
            For Each obj In objCollection

                ' An ID of 0 overrides the state, so, for example, an object marked Removed but
                ' with SubCategoryID 0 is inserted rather than deleted.
                If obj.SubCategoryID = 0 Then
                    obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added
                End If
                Select Case obj.ObjectCollectionState
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Added
                        Insert(obj, CallingWC_Data.Connection, CallingWC_SqlTransaction)
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Modified
                        Update(obj, CallingWC_Data.Connection, CallingWC_SqlTransaction)
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Removed
                        Delete(obj, CallingWC_Data.Connection, CallingWC_SqlTransaction)
                End Select
            Next

            CallingWC_SqlTransaction.Commit()

            For Each obj In objCollection
                obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Unchanged
            Next

        Catch Ex As Exception

            WC_SQLTransaction.RollBackTransaction(CallingWC_SqlTransaction, Ex)

        Finally

            CallingWC_Data.Dispose()

        End Try

    End Sub

#End Region

#Region "Get Methods"

    ''' <summary>
    ''' Loads the rows whose SubCategoryID is in the list, in no guaranteed order; an empty list
    ''' returns an empty result without running a query.
    ''' </summary>
    Public Function GetListingSubCategoryList(ByVal SubCategoryIDs As List(Of Integer)) As List(Of WC_ListingSubCategory)

        Dim ResultList As New List(Of WC_ListingSubCategory)
        Dim Query As String = ""
        Dim CallingWC_Data As New WC_Data

        Try
            If SubCategoryIDs.Count > 0 Then
                Query = "Select * From ListingSubCategory Where SubCategoryID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(SubCategoryIDs, False) & _
                                 ")"

                CallingWC_Data.OpenDataReader(Query, CommandType.Text, Nothing)

                Do While CallingWC_Data.DataReader.Read = True
                    Dim obj As New WC_ListingSubCategory
                    ' The snapshot call comes after mapping so it sees the values just loaded.
                    MapDataReaderToObject(CallingWC_Data.DataReader, obj)
                    obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    ResultList.Add(obj)
                Loop
                CallingWC_Data.CloseDataReader()
            End If
        Catch Ex As Exception

            Throw Ex

        Finally
            CallingWC_Data.Dispose()

        End Try

        Return ResultList

    End Function

    ''' <summary>
    ''' Same reading pattern keyed on CategoryID, with results sorted by SubCategory name; an empty
    ''' list again skips the query.
    ''' </summary>
    Public Function GetListingSubCategoryListFromCategoryIDs(ByVal CategoryIDs As List(Of Integer)) As List(Of WC_ListingSubCategory)

        Dim ResultList As New List(Of WC_ListingSubCategory)
        Dim Query As String = ""
        Dim CallingWC_Data As New WC_Data

        Try
            If CategoryIDs.Count > 0 Then
                Query = "Select * From ListingSubCategory Where CategoryID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(CategoryIDs, False) & _
                                 ") ORDER BY SubCategory"

                CallingWC_Data.OpenDataReader(Query, CommandType.Text, Nothing)

                Do While CallingWC_Data.DataReader.Read = True
                    Dim obj As New WC_ListingSubCategory
                    MapDataReaderToObject(CallingWC_Data.DataReader, obj)
                    obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    ResultList.Add(obj)
                Loop
                CallingWC_Data.CloseDataReader()
            End If

        Catch Ex As Exception

            Throw Ex

        Finally

            CallingWC_Data.Dispose()

        End Try

        Return ResultList

    End Function

    ''' <summary>
    ''' Wraps one CategoryID into a list for the method above; zero or a negative ID returns an
    ''' empty list without a query.
    ''' </summary>
    Public Function GetListingSubCategoryListFromCategoryID(ByVal CategoryID As Integer) As List(Of WC_ListingSubCategory)

        Dim ResultList As New List(Of WC_ListingSubCategory)

        Try
            If CategoryID > 0 Then
                Dim CategoryIDs As New List(Of Integer)
                CategoryIDs.Add(CategoryID)
                ResultList = GetListingSubCategoryListFromCategoryIDs(CategoryIDs)
            End If
        Catch Ex As Exception
            Throw Ex
        End Try

        Return ResultList

    End Function

    ''' <summary>
    ''' Copies each known column into obj only when the reader has it, so a narrower SELECT leaves
    ''' the other properties as they were. It is Shared, so any reader over these columns can use
    ''' it. Each value passes through WC_Data.GetDataReaderItemValue and then CInt, CStr, CDate or
    ''' CBool, and a value that does not convert raises an exception.
    ''' </summary>
    Public Shared Sub MapDataReaderToObject(ByVal DataReader As SqlClient.SqlDataReader, ByVal obj As WC_ListingSubCategory)

        If WC_Data.DataReaderHasColumn("SubCategoryID", DataReader) = True Then obj.SubCategoryID = CInt(WC_Data.GetDataReaderItemValue("SubCategoryID", DataReader))
        If WC_Data.DataReaderHasColumn("CategoryID", DataReader) = True Then obj.CategoryID = CInt(WC_Data.GetDataReaderItemValue("CategoryID", DataReader))
        If WC_Data.DataReaderHasColumn("SubCategory", DataReader) = True Then obj.SubCategory = CStr(WC_Data.GetDataReaderItemValue("SubCategory", DataReader))
        If WC_Data.DataReaderHasColumn("Keywords", DataReader) = True Then obj.Keywords = CStr(WC_Data.GetDataReaderItemValue("Keywords", DataReader))
        If WC_Data.DataReaderHasColumn("Descr", DataReader) = True Then obj.Descr = CStr(WC_Data.GetDataReaderItemValue("Descr", DataReader))
        If WC_Data.DataReaderHasColumn("DateCreated", DataReader) = True Then obj.DateCreated = CDate(WC_Data.GetDataReaderItemValue("DateCreated", DataReader))
        If WC_Data.DataReaderHasColumn("DateChanged", DataReader) = True Then obj.DateChanged = CDate(WC_Data.GetDataReaderItemValue("DateChanged", DataReader))
        If WC_Data.DataReaderHasColumn("ChangedBy", DataReader) = True Then obj.ChangedBy = CStr(WC_Data.GetDataReaderItemValue("ChangedBy", DataReader))
        If WC_Data.DataReaderHasColumn("RedirectToURL", DataReader) = True Then obj.RedirectToURL = CStr(WC_Data.GetDataReaderItemValue("RedirectToURL", DataReader))
        If WC_Data.DataReaderHasColumn("Expires", DataReader) = True Then obj.Expires = CBool(WC_Data.GetDataReaderItemValue("Expires", DataReader))
        If WC_Data.DataReaderHasColumn("DateExpires", DataReader) = True Then obj.DateExpires = CDate(WC_Data.GetDataReaderItemValue("DateExpires", DataReader))

    End Sub


#End Region


End Class
