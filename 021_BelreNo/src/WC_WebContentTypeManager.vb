' Reads and writes rows of the WebContentType table, building SQL text from a WC_WebContentType's
' ContentType and Descr and running it through a short-lived WC_Data. Insert, Update and Delete
' each run on their own or join a caller's connection and transaction. Save runs them all inside
' one transaction, choosing the call from each object's collection state. The read methods fill
' objects through MapDataReaderToObject. The image queries first collect type IDs and then hand
' them to GetWebContentTypeList.
Imports WelviNo
Imports System.Data.SqlClient

Public Class WC_WebContentTypeManager

    Sub New()

    End Sub

    ''' <summary>
    ''' Use this to insert the Object in the database
    ''' </summary>
    ''' <param name="obj"></param>
    ''' <remarks></remarks>
    Public Sub Insert(ByVal obj As WC_WebContentType, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)

        Try
            Dim StrSql As String

            ' ContentTypeID is left out of the column list; its value comes from
            ' ExecuteInsertCommand's result instead, and both text values pass through
            ' WC_Data.GetStringSQLValue before being joined into the statement.
            StrSql = "Insert Into WebContentType(" & _
                     "ContentType, " & _
                     "Descr)" & _
                     "VALUES(" & _
                     WC_Data.GetStringSQLValue(obj.ContentType) & ", " & _
                     WC_Data.GetStringSQLValue(obj.Descr) & ")"


            Dim objWC_Data As New WC_Data("")
            If Not TransactionConnection Is Nothing Then
                ' The returned value becomes the object's ContentTypeID, which later Update and
                ' Delete calls use in their Where clause; passing the caller's connection and
                ' transaction puts the insert inside that transaction.
                obj.ContentTypeID = objWC_Data.ExecuteInsertCommand(StrSql, TransactionConnection, TransactionObject)
            Else
                ' With no connection given, Nothing is passed for both, leaving WC_Data to run the
                ' statement on its own.
                obj.ContentTypeID = objWC_Data.ExecuteInsertCommand(StrSql, Nothing, Nothing)
            End If
            objWC_Data.Dispose()

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Using this to update the object in the database.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub Update(ByVal obj As WC_WebContentType, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)

        Try
            Dim StrSql As String

            ' Both columns are always rewritten, not only the ones that changed, and the row is
            ' chosen only by ContentTypeID.
            StrSql = "Update WebContentType Set " & _
                     "ContentType = " & WC_Data.GetStringSQLValue(obj.ContentType) & ", " & _
                     "Descr = " & WC_Data.GetStringSQLValue(obj.Descr) & _
                     " Where ContentTypeID = " & obj.ContentTypeID.ToString

            Dim objWC_Data As New WC_Data("")
            ' As in Insert, a supplied connection puts the update in the caller's transaction.
            If Not TransactionConnection Is Nothing Then
                objWC_Data.ExecuteUpdateCommand(StrSql, TransactionConnection, TransactionObject)
            Else
                objWC_Data.ExecuteUpdateCommand(StrSql, Nothing, Nothing)
            End If
            objWC_Data.Dispose()

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Use this to delete the Object from the database.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub Delete(ByVal obj As WC_WebContentType, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)

        Try
            Dim StrSql As String

            ' The row is found by key alone, so only ContentTypeID needs to be set on the object.
            StrSql = "Delete From WebContentType Where ContentTypeID = " & obj.ContentTypeID.ToString

            Dim objWC_Data As New WC_Data("")
            If Not TransactionConnection Is Nothing Then
                objWC_Data.ExecuteDeleteCommand(StrSql, TransactionConnection, TransactionObject)
            Else
                objWC_Data.ExecuteDeleteCommand(StrSql, Nothing, Nothing)
            End If
            objWC_Data.Dispose()

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Applies a whole list of added, modified and removed objects in one transaction, so either
    ''' every change is committed or the rollback path runs.
    ''' </summary>
    Public Sub Save(ByVal objCollection As List(Of WC_WebContentType))
        Dim objWC_Data As New WC_Data(String.Empty)
        ' The connection is opened first because BeginTransaction needs an open connection, and
        ' every Insert, Update and Delete below reuses it.
        objWC_Data.Connection.Open()
        Dim Transaction As SqlTransaction = objWC_Data.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)
        Try
            For Each obj As WC_WebContentType In objCollection
                ' An ID of 0 means the object was never stored, so it is forced to Added whatever
                ' its state; a new object marked Removed is therefore still inserted.
                If obj.ContentTypeID = 0 Then
                    obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added
                End If
                Select Case obj.ObjectCollectionState
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Added
                        Insert(obj, objWC_Data.Connection, Transaction)
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Modified
                        Update(obj, objWC_Data.Connection, Transaction)
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Removed
                        Delete(obj, objWC_Data.Connection, Transaction)
                End Select
            Next
            ' The states are reset only after Commit succeeds, so after a failure each object
            ' keeps the state it had.
            Transaction.Commit()
            For Each obj As WC_WebContentType In objCollection
                obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Unchanged
            Next
        Catch ex As Exception
            ' Any failure in the loop or the commit is passed, with the exception, to
            ' WC_SQLTransaction.RollBackTransaction; no Throw follows in this method.
            WC_SQLTransaction.RollBackTransaction(Transaction, ex)
        Finally
            ' The shared WC_Data is disposed here whether the commit or the rollback ran.
            objWC_Data.Dispose()
        End Try
    End Sub

    Public Function GetWebContentTypeList(ByVal ContentTypeIDs As List(Of Integer)) As List(Of WC_WebContentType)
        Dim objList As New List(Of WC_WebContentType)

        Dim DB As New WC_Data("")
        Try
            ' An empty ID list returns an empty list without a query, because an "in ()" clause
            ' with nothing inside is not valid SQL.
            If ContentTypeIDs.Count > 0 Then
                Dim StrSql As String
                ' Select * lets MapDataReaderToObject fill every column it knows. Rows come back
                ' in the database's order, not the order of ContentTypeIDs, and an ID with no
                ' matching row is simply absent.
                StrSql = "Select * From WebContentType Where ContentTypeID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(ContentTypeIDs, False) & ")"
                DB.OpenDataReader(StrSql, CommandType.Text, Nothing)
                Do While DB.DataReader.Read
                    Dim obj As New WC_WebContentType
                    MapDataReaderToObject(DB.DataReader, obj)
                    'Making the copy of the current property values so we can compare it later on to check which property is changed
                    obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    objList.Add(obj)
                Loop
                DB.CloseDataReader()
            End If

        Catch ex As Exception
            Throw ex
        Finally
            DB.Dispose()
        End Try
        Return objList

    End Function

    Public Function GetWebContentImageContentTypesAndAssociatedImageWebContentItems() As List(Of WC_WebContentType)
        Dim ListOfWebContentTypes As New List(Of WC_WebContentType)

        Dim DB As New WC_Data("")
        Try


            Dim WebContentTypeIDs As New List(Of Integer)

            'first get all content types of image type
            Dim StrSql As String
            ' Distinct gives one ID per content type that has at least one WebContent row with
            ' ContentFormat 'Image'; a type with no image content is never returned.
            StrSql = "Select Distinct WebContentType.ContentTypeID From WebContent " & _
                     "Inner Join WebContentType on WebContent.ContentTypeID = WebContentType.ContentTypeID " & _
                     "Where ContentFormat = 'Image' "
            DB.OpenDataReader(StrSql, CommandType.Text, Nothing)
            Do While DB.DataReader.Read
                WebContentTypeIDs.Add(DB.DataReader.GetInt32(0))
            Loop
            ' The reader is closed before GetWebContentTypeList runs, since that method opens its
            ' own WC_Data.
            DB.CloseDataReader()


            '' set the content type values
            ListOfWebContentTypes = GetWebContentTypeList(WebContentTypeIDs)

            '' get and set the web content items of above retrieve type.
            Dim objWC_WebContentManager As New WC_WebContentManager
            ' Each type gets its own lookup with a one-element ID list, so the items stay grouped
            ' by type; with three image types this means the ID query, one type query and three
            ' item queries.
            For Each objWebContentType As WC_WebContentType In ListOfWebContentTypes

                Dim lstOfContentTypeID As List(Of Integer) = New List(Of Integer)


                lstOfContentTypeID.Add(objWebContentType.ContentTypeID)

                ' set the web content value
                objWebContentType.WebContentItems = objWC_WebContentManager.GetWebContentListFromWebContentTypeIDs(lstOfContentTypeID)
            Next


        Catch ex As Exception
            Throw ex
        Finally
            DB.Dispose()
        End Try
        Return ListOfWebContentTypes
    End Function


    Public Function GetWebContentImageContentTypes() As List(Of WC_WebContentType)
        Dim ListOfWebContentTypes As New List(Of WC_WebContentType)

        Dim DB As New WC_Data("")
        Try


            Dim WebContentTypeIDs As New List(Of Integer)

            'first get all content types of image type
            Dim StrSql As String
            ' The same ID query as the method above, but no web content items are loaded for the
            ' types found.
            StrSql = "Select Distinct WebContentType.ContentTypeID From WebContent " & _
                     "Inner Join WebContentType on WebContent.ContentTypeID = WebContentType.ContentTypeID " & _
                     "Where ContentFormat = 'Image' "
            DB.OpenDataReader(StrSql, CommandType.Text, Nothing)
            Do While DB.DataReader.Read
                WebContentTypeIDs.Add(DB.DataReader.GetInt32(0))
            Loop
            DB.CloseDataReader()


            '' set the content type values
            ListOfWebContentTypes = GetWebContentTypeList(WebContentTypeIDs)

        Catch ex As Exception
            Throw ex
        Finally
            DB.Dispose()
        End Try
        Return ListOfWebContentTypes

    End Function

    ''' <summary>
    ''' Each column is checked before it is read, so a query that returns only some columns still
    ''' maps; a missing column leaves that property as it was. Being Shared, it needs no manager
    ''' instance, only a reader positioned on a row.
    ''' </summary>
    Public Shared Sub MapDataReaderToObject(ByVal DataReader As SqlClient.SqlDataReader, ByVal obj As WC_WebContentType)
        If WC_Data.DataReaderHasColumn("ContentTypeID", DataReader) = True Then obj.ContentTypeID = CType(WC_Data.GetDataReaderItemValue("ContentTypeID", DataReader), Integer)
        If WC_Data.DataReaderHasColumn("ContentType", DataReader) = True Then obj.ContentType = CType(WC_Data.GetDataReaderItemValue("ContentType", DataReader), String)
        If WC_Data.DataReaderHasColumn("Descr", DataReader) = True Then obj.Descr = CType(WC_Data.GetDataReaderItemValue("Descr", DataReader), String)

    End Sub

End Class
