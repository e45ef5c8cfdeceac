' Stores and loads payment gateway type records in the GatewayType table, and works out which kind
' of gateway a configured credit card gateway uses. Insert, Update, Delete and Save build SQL text
' from the object and run it through a WC_Data instance from the inherited
' InitializeDataAccessLayer, optionally inside a caller's transaction. The read methods fill
' WC_GatewayType objects through MapDataReaderToObject or return a DataTable, with a switch for
' active types only. GetGatewayType asks WC_CCGatewaysManager, which shares this manager's
' ConnectionString, for the gateway record and maps its GatewayTypeID onto the GatewayType enum.
Imports WelviNo

Public Class WC_GatewayTypeManager
    Inherits WC_DataManagerBase

    ''' <summary>
    ''' The numbers match the GatewayTypeID values tested in GetGatewayType, so each member and its
    ''' stored ID are the same number. A new gateway kind needs both a member here and a Case there,
    ''' otherwise it resolves to Manual.
    ''' </summary>
    Public Enum GatewayType
        Manual = 0
        AuthorizeNet = 1
        TPN = 2
        PayPal = 3
        Beanstream = 4
        PayPoint = 5
        CardConnect = 6
    End Enum

    ''' <summary>
    ''' Adds obj as a new GatewayType row and stores the returned key in obj.GatewayTypeID; no audit
    ''' fields are stamped here.
    ''' </summary>
    Public Sub Insert(ByVal obj As WC_GatewayType, Optional ByVal TransactionConnection As Data.SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As Data.SqlClient.SqlTransaction = Nothing)

        Dim SqlCommand As String
        Dim DA As WC_Data

        Try

            ' The name goes through GetStringSQLValue with the same second argument that Update
            ' passes, so both statements treat the name alike. GatewayTypeNumber is written as a
            ' bare numeric literal.
            SqlCommand = "Insert Into GatewayType" & _
            "(" & _
                "GatewayTypeName, " & _
                "GatewayTypeNumber, " & _
                "Inactive" & _
            ")VALUES(" & _
                WC_Data.GetStringSQLValue(obj.GatewayTypeName, 50) & ", " & _
                obj.GatewayTypeNumber.ToString & ", " & _
                WC_Data.GetBooleanSQLValue(obj.Inactive) & _
            ")"

            ' A caller's connection and transaction, when given, are passed to the execute call
            ' rather than to the WC_Data instance.
            DA = InitializeDataAccessLayer()

            If TransactionConnection IsNot Nothing Then
                obj.GatewayTypeID = DA.ExecuteInsertCommand(SqlCommand, TransactionConnection, TransactionObject)
            Else
                obj.GatewayTypeID = DA.ExecuteInsertCommand(SqlCommand, Nothing, Nothing)
            End If

            DA.Dispose()

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Rewrites the name, the number and the Inactive flag of the row whose GatewayTypeID matches
    ''' obj; every column is written, whether it changed or not.
    ''' </summary>
    Public Sub Update(ByVal obj As WC_GatewayType, Optional ByVal TransactionConnection As Data.SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As Data.SqlClient.SqlTransaction = Nothing)

        Dim SqlCommand As String
        Dim DA As WC_Data

        Try

            SqlCommand = "Update GatewayType Set " & _
            "GatewayTypeName = " & WC_Data.GetStringSQLValue(obj.GatewayTypeName, 50) & ", " & _
            "GatewayTypeNumber = " & obj.GatewayTypeNumber.ToString & ", " & _
            "Inactive = " & WC_Data.GetBooleanSQLValue(obj.Inactive) & " " & _
            "Where GatewayTypeID = " & obj.GatewayTypeID.ToString

            DA = InitializeDataAccessLayer()

            If TransactionConnection IsNot Nothing Then
                DA.ExecuteUpdateCommand(SqlCommand, TransactionConnection, TransactionObject)
            Else
                DA.ExecuteUpdateCommand(SqlCommand, Nothing, Nothing)
            End If
            DA.Dispose()

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Removes the row by GatewayTypeID alone; the other fields of obj are not read.
    ''' </summary>
    Public Sub Delete(ByVal obj As WC_GatewayType, Optional ByVal TransactionConnection As Data.SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As Data.SqlClient.SqlTransaction = Nothing)

        Dim SqlCommand As String
        Dim DA As WC_Data

        Try

            SqlCommand = "Delete From GatewayType Where GatewayTypeID = " & obj.GatewayTypeID.ToString

            DA = InitializeDataAccessLayer()

            If TransactionConnection IsNot Nothing Then
                DA.ExecuteDeleteCommand(SqlCommand, TransactionConnection, TransactionObject)
            Else
                DA.ExecuteDeleteCommand(SqlCommand, Nothing, Nothing)
            End If

            DA.Dispose()

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Uses one connection and one ReadUncommitted transaction for the whole list. A zero
    ''' GatewayTypeID forces Added, objects in other states are skipped, and states return to
    ''' Unchanged only after Commit.
    ''' </summary>
    Public Sub Save(objCollection As Generic.List(Of WC_GatewayType))

        Dim DA As WC_Data = InitializeDataAccessLayer()
        DA.Connection.Open()
        Dim SqlTran As Data.SqlClient.SqlTransaction

        SqlTran = DA.Connection.BeginTransaction(Data.IsolationLevel.ReadUncommitted)

        Try
            For Each obj As WC_GatewayType In objCollection
                If obj.GatewayTypeID = 0 Then
                    obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added
                End If
                Select Case obj.ObjectCollectionState
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Added
                        Me.Insert(obj, DA.Connection, SqlTran)
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Modified
                        Me.Update(obj, DA.Connection, SqlTran)
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Removed
                        Me.Delete(obj, DA.Connection, SqlTran)
                End Select
            Next

            SqlTran.Commit()

            For Each obj As WC_GatewayType In objCollection
                obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Unchanged
            Next

        Catch ex As Exception
            WC_SQLTransaction.RollBackTransaction(SqlTran, ex)
        Finally
            DA.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Returns an empty list without querying when GatewayTypeIDs is empty, since an IN clause with
    ''' nothing inside it is not valid SQL.
    ''' </summary>
    Public Function GetGatewayTypeList(GatewayTypeIDs As Generic.List(Of Integer)) As Generic.List(Of WC_GatewayType)

        Dim output As New Generic.List(Of WC_GatewayType)

        Dim SqlCommand As String
        Dim DA As WC_Data = InitializeDataAccessLayer()

        Try

            If GatewayTypeIDs.Count > 0 Then
                SqlCommand = "Select * From GatewayType Where GatewayTypeID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(GatewayTypeIDs, False) & ")"

                DA.OpenDataReader(SqlCommand, Data.CommandType.Text, Nothing)

                Do While DA.DataReader.Read

                    Dim obj As New WC_GatewayType
                    MapDataReaderToObject(DA.DataReader, obj)
                    obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()

                    output.Add(obj)
                Loop

                DA.CloseDataReader()
            End If

        Catch ex As Exception
            Throw ex
        Finally
            DA.Dispose()
        End Try

        Return output

    End Function

    ''' <summary>
    ''' Reads every gateway type, or with OnlyActiveTypes only those whose Inactive column is 0. The
    ''' query has no ORDER BY, so the order is whatever the database returns.
    ''' </summary>
    Public Function GetGatewayTypeList(OnlyActiveTypes As Boolean) As Generic.List(Of WC_GatewayType)

        Dim output As New Generic.List(Of WC_GatewayType)

        Dim SqlCommand As String = ""
        Dim DA As WC_Data = InitializeDataAccessLayer()

        Try
            If OnlyActiveTypes = True Then
                SqlCommand = "Select * From GatewayType Where Inactive = 0"
            Else
                SqlCommand = "Select * From GatewayType"
            End If

            DA.OpenDataReader(SqlCommand, Data.CommandType.Text, Nothing)

            Do While DA.DataReader.Read

                Dim obj As New WC_GatewayType
                MapDataReaderToObject(DA.DataReader, obj)
                obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()

                output.Add(obj)
            Loop

            DA.CloseDataReader()

        Catch ex As Exception
            Throw ex
        Finally
            DA.Dispose()
        End Try

        Return output

    End Function

    ''' <summary>
    ''' Finds the GatewayType of a configured credit card gateway. An ID of 0 stands for the default
    ''' gateway, whose ID is fetched from WC_CCGatewaysManager first. The gateway record is then
    ''' read by ID and its GatewayTypeID is mapped: 1 to 6 give the named members and any other
    ''' value gives Manual. For example, a stored GatewayTypeID of 4 returns Beanstream and 9
    ''' returns Manual.
    ''' </summary>
    Public Function GetGatewayType(CCGatewayID As Integer) As GatewayType

        InitializeDataAccessLayer()

        Dim CCGatewaysManager As New WC_CCGatewaysManager
        ' Copying ConnectionString keeps the gateway lookup on the same database as this manager.
        CCGatewaysManager.ConnectionString = Me.ConnectionString

        If CCGatewayID = 0 Then
            CCGatewayID = CCGatewaysManager.GetDefaultCCGatewayID
        End If

        Dim Gateway As New WelviNo.WC_CCGateways

        Try
            Dim item As New Generic.List(Of Integer)
            item.Add(CCGatewayID)
            ' The request list holds only the one ID, and the first element of the result is taken
            ' as that gateway.
            Gateway = CCGatewaysManager.GetCCGatewaysList(item)(0)

            Select Case Gateway.GatewayTypeID
                Case 1
                    Return WC_GatewayTypeManager.GatewayType.AuthorizeNet
                Case 2
                    Return WC_GatewayTypeManager.GatewayType.TPN
                Case 3
                    Return WC_GatewayTypeManager.GatewayType.PayPal
                Case 4
                    Return WC_GatewayTypeManager.GatewayType.Beanstream
                Case 5
                    Return WC_GatewayTypeManager.GatewayType.PayPoint
                Case 6
                    Return WC_GatewayTypeManager.GatewayType.CardConnect
                Case Else
                    Return WC_GatewayTypeManager.GatewayType.Manual
            End Select

        Catch ex As Exception
            Throw ex
        End Try

    End Function

    ''' <summary>
    ''' Runs the same query as GetGatewayTypeList(OnlyActiveTypes) but returns the rows as a
    ''' DataTable, filled through the WC_Data data adapter. The table's columns come from the
    ''' query's result set.
    ''' </summary>
    Public Function GetGatewayTypeDataTable(OnlyActiveTypes As Boolean) As DataTable

        Dim gateways As New Generic.List(Of WC_GatewayType)

        Dim SqlCommand As String = ""
        Dim DA As WC_Data = InitializeDataAccessLayer()

        Dim dt As New DataTable

        Try
            If OnlyActiveTypes = True Then
                SqlCommand = "Select * From GatewayType Where Inactive = 0"
            Else
                SqlCommand = "Select * From GatewayType"
            End If

            DA.GetDataAdapter(SqlCommand, Nothing, Nothing, Data.CommandType.Text, Nothing).Fill(dt)

        Catch ex As Exception
            Throw ex
        Finally
            DA.Dispose()
        End Try

        Return dt

    End Function

    ''' <summary>
    ''' Copies the current reader row into obj, setting only the columns the reader has. Unlike the
    ''' Shared mapper in WC_CreditCardPaymentManager, this is an instance method, so it is called
    ''' through a manager object.
    ''' </summary>
    Public Sub MapDataReaderToObject(ByVal DataReader As Data.SqlClient.SqlDataReader, ByVal obj As WC_GatewayType)

        If WC_Data.DataReaderHasColumn("GatewayTypeID", DataReader) = True Then
            obj.GatewayTypeID = WC_Data.GetDataReaderItemValue("GatewayTypeID", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("GatewayTypeName", DataReader) = True Then
            obj.GatewayTypeName = WC_Data.GetDataReaderItemValue("GatewayTypeName", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("GatewayTypeNumber", DataReader) = True Then
            obj.GatewayTypeNumber = WC_Data.GetDataReaderItemValue("GatewayTypeNumber", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Inactive", DataReader) = True Then
            obj.Inactive = WC_Data.GetDataReaderItemValue("Inactive", DataReader)
        End If

    End Sub

End Class
