' Reads and writes ListingCategory rows for WC_ListingCategory objects, building each SQL
' statement as text and running it through a fresh WC_Data instance. Insert, Update and Delete
' either join a caller's connection and transaction or run on their own. Save drives those three
' from each object's ObjectCollectionState inside one transaction, then resets every state to
' Unchanged after the commit. The read methods stream rows through OpenDataReader and
' MapDataReaderToObject, and two of them can target another database through an optional
' connection string. Insert stores the key it gets back in CategoryID, which Update and Delete use
' in their Where clause.
Imports System.Data.SqlClient
Imports WelviNo

Public Class WC_ListingCategoryManager
    Public Sub Insert(ByVal obj As WC_ListingCategory,
                      Optional ByVal TransactionConnection As SqlConnection = Nothing,
                      Optional ByVal TransactionObject As SqlTransaction = Nothing)

        ' Both timestamps are set to the current time, and ChangedBy to the current application
        ' user, before the SQL is built, so the object carries the values that get written.
        obj.DateCreated = DateTime.Now.ToString
        obj.DateChanged = DateTime.Now.ToString
        obj.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username

        Try
            Dim ssql As String = "Insert Into ListingCategory" &
            "(Category, Descr, Keywords, SICCode, NAICSCode, OtherCode1, OtherCode2, DateCreated, DateChanged, ChangedBy, RedirectToURL, Expires, DateExpires, StandardCategoryID)" &
            "VALUES" &
            "(" & WC_Data.GetStringSQLValue(obj.Category) & ", " & WC_Data.GetStringSQLValue(obj.Descr) & ", " & WC_Data.GetStringSQLValue(obj.Keywords) & ", " &
            WC_Data.GetStringSQLValue(obj.SICCode) & ", " & WC_Data.GetStringSQLValue(obj.NAICSCode) & ", " & WC_Data.GetStringSQLValue(obj.OtherCode1) & ", " & WC_Data.GetStringSQLValue(obj.OtherCode2) & ", " &
            WC_Data.GetDateSQLValueWithTime(obj.DateCreated) & ", " & WC_Data.GetDateSQLValueWithTime(obj.DateChanged) & ", " & WC_Data.GetStringSQLValue(obj.ChangedBy) & ", " & WC_Data.GetStringSQLValue(obj.RedirectToURL) & ", " &
            WC_Data.GetBooleanSQLValue(obj.Expires) & ", " & WC_Data.GetDateSQLValue(obj.DateExpires) & ", " & obj.StandardCategoryID.ToString & ")"

            Dim objData As New WC_Data("")

            ' TransactionObject is only passed on when a connection is given; with no connection,
            ' both are sent as Nothing and the caller's transaction is not used.
            If TransactionConnection IsNot Nothing Then
                ' The value ExecuteInsertCommand returns becomes the object's CategoryID, so a
                ' later Update or Delete of the same object targets this row.
                obj.CategoryID = objData.ExecuteInsertCommand(ssql, TransactionConnection, TransactionObject)
            Else
                obj.CategoryID = objData.ExecuteInsertCommand(ssql, Nothing, Nothing)
            End If

            objData.Dispose()

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Sub Update(ByVal obj As WC_ListingCategory,
                      Optional ByVal TransactionConnection As SqlConnection = Nothing,
                      Optional ByVal TransactionObject As SqlTransaction = Nothing)

        ' DateCreated is not refreshed here but is still written back, so whatever the object
        ' holds replaces the stored creation time.
        obj.DateChanged = DateTime.Now.ToString
        obj.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username

        Try
            ' Every column is rewritten from the object, not just the changed ones, and only the
            ' row whose CategoryID matches obj.CategoryID is affected.
            Dim ssql As String = "Update ListingCategory Set " &
            "Category = " & WC_Data.GetStringSQLValue(obj.Category) & ", " &
            "Descr = " & WC_Data.GetStringSQLValue(obj.Descr) & ", " &
            "Keywords = " & WC_Data.GetStringSQLValue(obj.Keywords) & ", " &
            "SICCode = " & WC_Data.GetStringSQLValue(obj.SICCode) & ", " &
            "NAICSCode = " & WC_Data.GetStringSQLValue(obj.NAICSCode) & ", " &
            "OtherCode1 = " & WC_Data.GetStringSQLValue(obj.OtherCode1) & ", " &
            "OtherCode2 = " & WC_Data.GetStringSQLValue(obj.OtherCode2) & ", " &
            "DateCreated = " & WC_Data.GetDateSQLValueWithTime(obj.DateCreated) & ", " &
            "DateChanged = " & WC_Data.GetDateSQLValueWithTime(obj.DateChanged) & ", " &
            "ChangedBy = " & WC_Data.GetStringSQLValue(obj.ChangedBy) & ", " &
            "RedirectToURL = " & WC_Data.GetStringSQLValue(obj.RedirectToURL) & ", " &
            "Expires = " & WC_Data.GetBooleanSQLValue(obj.Expires) & ", " &
            "DateExpires = " & WC_Data.GetDateSQLValue(obj.DateExpires) & ", " &
            "StandardCategoryID = " & obj.StandardCategoryID.ToString &
            " Where CategoryID = " & obj.CategoryID.ToString

            Dim objData As New WC_Data("")
            If TransactionConnection IsNot Nothing Then
                objData.ExecuteUpdateCommand(ssql, TransactionConnection, TransactionObject)
            Else
                objData.ExecuteUpdateCommand(ssql, Nothing, Nothing)
            End If

            objData.Dispose()

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Sub Delete(ByVal obj As WC_ListingCategory,
                      Optional ByVal TransactionConnection As SqlConnection = Nothing,
                      Optional ByVal TransactionObject As SqlTransaction = Nothing)

        Try
            ' The row is chosen by CategoryID alone; the object's other properties play no part.
            Dim ssql As String = "Delete From ListingCategory Where CategoryID = " & obj.CategoryID.ToString

            Dim objData As New WC_Data("")
            If TransactionConnection IsNot Nothing Then
                objData.ExecuteDeleteCommand(ssql, TransactionConnection, TransactionObject)
            Else
                objData.ExecuteDeleteCommand(ssql, Nothing, Nothing)
            End If

            objData.Dispose()

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Applies a batch of additions, changes and removals on one connection, so they commit or roll
    ''' back together.
    ''' </summary>
    Public Sub Save(ByVal objCollection As List(Of WC_ListingCategory))

        Dim objData As New WC_Data("")
        objData.Connection.Open()
        ' ReadUncommitted lets this transaction read rows that other transactions have not yet
        ' committed.
        Dim objTran As SqlTransaction = objData.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)

        Try
            For Each obj As WC_ListingCategory In objCollection

                ' A zero CategoryID always forces an insert, whatever state the object had; for
                ' example, an object with CategoryID 0 that is flagged Removed gets inserted, not
                ' deleted.
                If obj.CategoryID = 0 Then obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added

                ' Objects in any other state, such as Unchanged, match no Case and are left alone.
                Select Case obj.ObjectCollectionState
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Added
                        Insert(obj, objData.Connection, objTran)
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Modified
                        Update(obj, objData.Connection, objTran)
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Removed
                        Delete(obj, objData.Connection, objTran)
                End Select
            Next

            objTran.Commit()
            ' States are reset only after Commit succeeds, so removed objects also end up
            ' Unchanged. On failure the states stay as they were, while CategoryID values already
            ' set by Insert remain on the objects.
            For Each obj As WC_ListingCategory In objCollection
                obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Unchanged
            Next

        Catch ex As Exception
            ' The exception and the transaction are handed to
            ' WC_SQLTransaction.RollBackTransaction, and nothing is rethrown here; Finally still
            ' runs and disposes objData.
            Call WC_SQLTransaction.RollBackTransaction(objTran, ex)
            Exit Sub
        Finally
            objData.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Loads the categories whose IDs appear in CategoryIDs, using WC_ListHelper to turn the list
    ''' into the IN clause. The result follows the database's row order, not the order of the input
    ''' list.
    ''' </summary>
    Public Function GetListingCategoryList(CategoryIDs As List(Of Integer)) As List(Of WC_ListingCategory)

        Dim objCollection As New List(Of WC_ListingCategory)

        Dim objData As New WC_Data("")

        Try

            Dim CmdStr As String
            CmdStr = "Select * From ListingCategory " &
                     "Where CategoryID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(CategoryIDs, False) & ")"

            objData.OpenDataReader(CmdStr, CommandType.Text, Nothing)
            Do While objData.DataReader.Read
                Dim obj As New WC_ListingCategory()
                MapDataReaderToObject(objData.DataReader, obj)
                ' Called after mapping, so whatever it records from the current values reflects
                ' the row as it was read.
                obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                objCollection.Add(obj)
            Loop
            objData.CloseDataReader()

        Catch ex As Exception
            Throw ex
        Finally
            objData.Dispose()
        End Try

        Return objCollection

    End Function

#Region "WC_ListingCategory"
    ''' <summary>
    ''' Loads every category as a full object, sorted by Category.
    ''' </summary>
    Public Function GetCategories() As List(Of WC_ListingCategory)
        Dim objlst As New List(Of WC_ListingCategory)

        Dim objData As New WC_Data("")
        Try

            Dim CmdStr As String

            CmdStr = "Select * From ListingCategory ORDER BY Category"

            objData.OpenDataReader(CmdStr, CommandType.Text, Nothing)
            Do While objData.DataReader.Read
                Dim obj As New WC_ListingCategory()
                MapDataReaderToObject(objData.DataReader, obj)
                obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                objlst.Add(obj)
            Loop
            objData.CloseDataReader()

        Catch ex As Exception
            Throw ex
        Finally
            objData.Dispose()
        End Try

        Return objlst
    End Function

    ''' <summary>
    ''' Returns each category as a name/value pair. An empty ConnectionString means WC_Data's
    ''' default connection, and with no ORDER BY the database decides the order.
    ''' </summary>
    Public Function GetListingCategories(Optional ByVal ConnectionString As String = "") As List(Of WC_NameValue)
        Dim objlst As New List(Of WC_NameValue)

        Dim objData As WC_Data
        Try
            If ConnectionString <> "" Then
                objData = New WC_Data(ConnectionString)
            Else
                objData = New WC_Data("")
            End If

            Dim sqlstmt As String = "Select * From ListingCategory"

            objData.OpenDataReader(sqlstmt, CommandType.Text, Nothing)

            Do While objData.DataReader.Read = True
                ' CategoryID is converted to Integer and then to a string, so an ID of 12 becomes
                ' the first argument "12", with the Category text as the second.
                objlst.Add(New WC_NameValue(CStr(CInt(objData.DataReader("CategoryID"))), objData.DataReader("Category").ToString))
            Loop

            objData.CloseDataReader()

        Catch ex As Exception
            Throw ex
        Finally
            objData.Dispose()
        End Try

        Return objlst
    End Function
    Public Function GetListingCategoriesMaxID(Optional ByVal ConnectionString As String = "") As Integer
        Dim CategoryID As Integer = 0
        Dim objData As WC_Data
        Try
            If ConnectionString <> "" Then
                objData = New WC_Data(ConnectionString)
            Else
                objData = New WC_Data("")
            End If

            ' The highest CategoryID is read through ExecuteScalarCommand as NumberType and then
            ' cast to Integer.
            Dim sqlstmt As String = "select max(CategoryID) from ListingCategory"
            CategoryID = CType(objData.ExecuteScalarCommand(sqlstmt, WC_Data.ExpectedType.NumberType, Nothing, Nothing), Integer)
        Catch ex As Exception
            Throw ex
        Finally
            objData.Dispose()
        End Try
        Return CategoryID

    End Function

    ''' <summary>
    ''' Shared, so any reader over ListingCategory can use it. Each property is set only when its
    ''' column is present, so a query that selects fewer columns leaves the rest of obj untouched.
    ''' </summary>
    Public Shared Sub MapDataReaderToObject(DataReader As SqlClient.SqlDataReader, ByVal obj As WC_ListingCategory)

        If WC_Data.DataReaderHasColumn("CategoryID", DataReader) = True Then obj.CategoryID = CInt(WC_Data.GetDataReaderItemValue("CategoryID", DataReader))
        If WC_Data.DataReaderHasColumn("Category", DataReader) = True Then obj.Category = CStr(WC_Data.GetDataReaderItemValue("Category", DataReader))
        If WC_Data.DataReaderHasColumn("Descr", DataReader) = True Then obj.Descr = CStr(WC_Data.GetDataReaderItemValue("Descr", DataReader))
        If WC_Data.DataReaderHasColumn("Keywords", DataReader) = True Then obj.Keywords = CStr(WC_Data.GetDataReaderItemValue("Keywords", DataReader))
        If WC_Data.DataReaderHasColumn("SICCode", DataReader) = True Then obj.SICCode = CStr(WC_Data.GetDataReaderItemValue("SICCode", DataReader))
        If WC_Data.DataReaderHasColumn("NAICSCode", DataReader) = True Then obj.NAICSCode = CStr(WC_Data.GetDataReaderItemValue("NAICSCode", DataReader))
        If WC_Data.DataReaderHasColumn("OtherCode1", DataReader) = True Then obj.OtherCode1 = CStr(WC_Data.GetDataReaderItemValue("OtherCode1", DataReader))
        If WC_Data.DataReaderHasColumn("OtherCode2", DataReader) = True Then obj.OtherCode2 = CStr(WC_Data.GetDataReaderItemValue("OtherCode2", DataReader))
        If WC_Data.DataReaderHasColumn("DateCreated", DataReader) = True Then obj.DateCreated = CDate(WC_Data.GetDataReaderItemValue("DateCreated", DataReader))
        If WC_Data.DataReaderHasColumn("DateChanged", DataReader) = True Then obj.DateChanged = CDate(WC_Data.GetDataReaderItemValue("DateChanged", DataReader))
        If WC_Data.DataReaderHasColumn("ChangedBy", DataReader) = True Then obj.ChangedBy = CStr(WC_Data.GetDataReaderItemValue("ChangedBy", DataReader))
        If WC_Data.DataReaderHasColumn("RedirectToURL", DataReader) = True Then obj.RedirectToURL = CStr(WC_Data.GetDataReaderItemValue("RedirectToURL", DataReader))
        If WC_Data.DataReaderHasColumn("Expires", DataReader) = True Then obj.Expires = CBool(WC_Data.GetDataReaderItemValue("Expires", DataReader))
        If WC_Data.DataReaderHasColumn("DateExpires", DataReader) = True Then obj.DateExpires = CDate(WC_Data.GetDataReaderItemValue("DateExpires", DataReader))
        If WC_Data.DataReaderHasColumn("StandardCategoryID", DataReader) = True Then obj.StandardCategoryID = CInt(WC_Data.GetDataReaderItemValue("StandardCategoryID", DataReader))

    End Sub
#End Region
End Class
