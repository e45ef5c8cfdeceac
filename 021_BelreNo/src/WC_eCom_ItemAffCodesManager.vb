' Reads and writes the rows of eCom_ItemAffCodes, each linking an e-commerce item ID to an
' affiliation code, and checks whether a profile shares a code with an item. Insert, Update and
' Delete each build one SQL statement and run it through a fresh data layer from
' InitializeDataAccessLayer. They join a caller's transaction when a connection is passed. Save
' drives them from each object's ObjectCollectionState inside one transaction on its own
' connection, then marks every object Unchanged after the commit. The read methods fill objects
' through MapDataReaderToObject and record the loaded values as each object's original values.
Imports WelviNo

Public Class WC_eCom_ItemAffCodesManager
    Inherits WC_DataManagerBase

#Region "CRUD"

    ''' <summary>
    ''' Stores the value returned by ExecuteInsertCommand in obj.ID. Save relies on that ID, because
    ''' an object still at 0 is treated as new on the next save. Only the connection is tested, and
    ''' the transaction object is passed along as given, so both arguments are meant to be supplied
    ''' together.
    ''' </summary>
    Public Sub Insert(obj As WC_eCom_ItemAffCodes, Optional TransactionConnection As SqlClient.SqlConnection = Nothing, Optional TransactionObject As SqlClient.SqlTransaction = Nothing)
        Try

            Dim sql As String
            ' The item ID is written as a bare number and AffCode goes through
            ' WC_Data.GetStringSQLValue. The ID column is left out of the insert and comes back
            ' from ExecuteInsertCommand.
            sql = "Insert Into eCom_ItemAffCodes(ECOM_itemid, AffCode)VALUES(" & obj.ECOM_itemid.ToString & ", " & WC_Data.GetStringSQLValue(obj.AffCode, 50) & ")"

            With InitializeDataAccessLayer()

                If TransactionConnection IsNot Nothing Then
                    obj.ID = .ExecuteInsertCommand(sql, TransactionConnection, TransactionObject)
                Else
                    obj.ID = .ExecuteInsertCommand(sql, Nothing, Nothing)
                End If

                ' Each CRUD call creates and disposes its own data layer instance. A transaction
                ' passed in belongs to the caller, who commits or rolls it back.
                .Dispose()

            End With

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Rewrites both columns of the row whose ID matches obj.ID. An ID that matches no row changes
    ''' nothing.
    ''' </summary>
    Public Sub Update(obj As WC_eCom_ItemAffCodes, Optional TransactionConnection As SqlClient.SqlConnection = Nothing, Optional TransactionObject As SqlClient.SqlTransaction = Nothing)
        Try

            Dim sql As String
            sql = "Update eCom_ItemAffCodes Set ECOM_itemid = " & obj.ECOM_itemid.ToString & ", AffCode = " & WC_Data.GetStringSQLValue(obj.AffCode, 50) & " Where ID = " & obj.ID.ToString

            With InitializeDataAccessLayer()

                If TransactionConnection IsNot Nothing Then
                    .ExecuteUpdateCommand(sql, TransactionConnection, TransactionObject)
                Else
                    .ExecuteUpdateCommand(sql, Nothing, Nothing)
                End If

                .Dispose()

            End With

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Removes by ID alone, so the other fields of obj are ignored.
    ''' </summary>
    Public Sub Delete(obj As WC_eCom_ItemAffCodes, Optional TransactionConnection As SqlClient.SqlConnection = Nothing, Optional TransactionObject As SqlClient.SqlTransaction = Nothing)
        Try

            Dim sql As String
            sql = "Delete From eCom_ItemAffCodes Where ID = " & obj.ID.ToString

            With InitializeDataAccessLayer()

                If TransactionConnection IsNot Nothing Then
                    .ExecuteDeleteCommand(sql, TransactionConnection, TransactionObject)
                Else
                    .ExecuteDeleteCommand(sql, Nothing, Nothing)
                End If

                .Dispose()

            End With

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Saves a batch in one transaction opened on its own connection. For example, a list holding a
    ''' new code (ID 0), an edited one marked Modified and one marked Removed produces one INSERT,
    ''' one UPDATE and one DELETE in list order. Objects marked Unchanged are skipped.
    ''' </summary>
    Public Sub Save(objCollection As List(Of WC_eCom_ItemAffCodes))

        Dim dalc As WC_Data

        dalc = InitializeDataAccessLayer()
        dalc.Connection.Open()
        Dim Transaction As SqlClient.SqlTransaction = dalc.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)

        Try
            For Each obj As WC_eCom_ItemAffCodes In objCollection
                ' An ID of 0 overrides any other state, so a never-saved object flagged Removed or
                ' Modified is inserted instead.
                If obj.ID = 0 Then
                    obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added
                End If
                Select Case obj.ObjectCollectionState
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Added
                        Insert(obj, dalc.Connection, Transaction)
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Modified
                        Update(obj, dalc.Connection, Transaction)
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Removed
                        Delete(obj, dalc.Connection, Transaction)
                End Select
            Next
            ' States are reset only after the commit succeeds. If any statement fails, the loop is
            ' left, the rollback helper receives the exception, and the objects keep their pending
            ' states.
            Transaction.Commit()
            'Set all the objects' object collection state to unchanged after the save is done
            For Each CurrentObject As WC_DataStructureBase In objCollection
                CurrentObject.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Unchanged
            Next
        Catch ex As Exception
            WC_SQLTransaction.RollBackTransaction(Transaction, ex)
        Finally
            dalc.Dispose()
        End Try
    End Sub
#End Region

#Region "Get Methods"

    ''' <summary>
    ''' Returns an empty list without querying when IDs is empty, which also keeps an empty IN
    ''' clause out of the SQL. IDs not in the table are simply absent from the result. The order of
    ''' the rows is whatever the database returns, since no ORDER BY is given.
    ''' </summary>
    Public Function GeteCom_ItemAffCodesList(ByVal IDs As List(Of Integer)) As List(Of WC_eCom_ItemAffCodes)
        Dim dataList As New List(Of WC_eCom_ItemAffCodes)

        With InitializeDataAccessLayer()

            Try
                If IDs.Count > 0 Then
                    .OpenDataReader("Select * From eCom_ItemAffCodes Where ID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(IDs, False) & ")", CommandType.Text, Nothing)
                    Do While .DataReader.Read()
                        Dim obj As New WC_eCom_ItemAffCodes
                        MapDataReaderToObject(.DataReader, obj)
                        obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()

                        dataList.Add(obj)
                    Loop
                    .CloseDataReader()
                End If
            Catch ex As Exception
                Throw ex
            Finally
                .Dispose()
            End Try
        End With

        Return dataList

    End Function

    ''' <summary>
    ''' Item IDs of 0 or below return an empty list without touching the database. Otherwise every
    ''' code row for that item is returned.
    ''' </summary>
    Public Function GeteCom_ItemAffCodesForEcomItem(ByVal Ecom_ItemId As Integer) As List(Of WC_eCom_ItemAffCodes)
        Dim dataList As New List(Of WC_eCom_ItemAffCodes)

        With InitializeDataAccessLayer()

            Try
                If Ecom_ItemId > 0 Then
                    .OpenDataReader("Select * From eCom_ItemAffCodes Where Ecom_ItemId = " & Ecom_ItemId, CommandType.Text, Nothing)
                    Do While .DataReader.Read()
                        Dim obj As New WC_eCom_ItemAffCodes
                        MapDataReaderToObject(.DataReader, obj)
                        obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()

                        dataList.Add(obj)
                    Loop
                    .CloseDataReader()
                End If
            Catch ex As Exception
                Throw
            Finally
                .Dispose()
            End Try
        End With

        Return dataList

    End Function

    ''' <summary>
    ''' Each property is set only when the reader has a matching column, so a query selecting fewer
    ''' columns leaves the missing properties at their current values.
    ''' </summary>
    Public Sub MapDataReaderToObject(DataReader As SqlClient.SqlDataReader, obj As WC_eCom_ItemAffCodes)

        If WC_Data.DataReaderHasColumn("ID", DataReader) = True Then
            obj.ID = WC_Data.GetDataReaderItemValue("ID", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("ECOM_itemid", DataReader) = True Then
            obj.ECOM_itemid = WC_Data.GetDataReaderItemValue("ECOM_itemid", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("AffCode", DataReader) = True Then
            obj.AffCode = WC_Data.GetDataReaderItemValue("AffCode", DataReader)
        End If

    End Sub

    ''' <summary>
    ''' Returns True when at least one AffPro row for the profile carries an affiliation code linked
    ''' to the item. For example, item 12 linked to codes A and B, with profile 5 holding only B,
    ''' gives a COUNT of 1 and returns True. With no shared code the count is 0 and the result stays
    ''' False.
    ''' </summary>
    Public Function WebUserHasAffiliation(ItemID As Integer, ProfileID As Integer) As Boolean
        Dim Result As Boolean = False
        Dim dalc As WC_Data = InitializeDataAccessLayer()
        Try
            ' The XML literal holds the multi-line SQL text. Its .Value yields that text, and both
            ' placeholders are replaced with the integer arguments.
            Dim SQL As String = <xml>
                                                       Select COUNT(*) 
From eCom_ItemAffCodes
Inner Join Affpro on eCom_ItemAffCodes.AffCode = AffPro.AffCode
Where eCom_ItemAffCodes.eCom_ItemID = [[ITEMID]]
And Affpro.ProfileID = [[PROFILEID]]
                                                   </xml>.Value.ToString.Replace("[[ITEMID]]", ItemID).Replace("[[PROFILEID]]", ProfileID)
            ' ExecuteScalarCommand is asked for a number, and CInt turns the scalar into the count
            ' that is compared against zero.
            If CInt(dalc.ExecuteScalarCommand(SQL, WC_Data.ExpectedType.NumberType, Nothing, Nothing)) > 0 Then
                Result = True
            End If

        Catch ex As Exception
            Throw ex
        Finally
            dalc.Dispose()
        End Try


        Return Result
    End Function
#End Region

End Class
