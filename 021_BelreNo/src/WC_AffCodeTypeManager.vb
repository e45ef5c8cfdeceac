' Persists and loads AffCodeType rows for WC_AffCodeType objects by building SQL text and running
' it through the WC_Data layer from the inherited InitializeDataAccessLayer. Insert, Update and
' Delete each check the inherited TransactionConnection and TransactionObject members and, when a
' connection is present, run inside that transaction. Save opens one connection and transaction,
' stores them in those shared members, then dispatches each object by its ObjectCollectionState.
' The getters fill objects through MapDataReaderToObject and then record the loaded values as each
' object's originals.
Imports WelviNo

Public Class WC_AffCodeTypeManager
#Region "Persistance Methods"
    Inherits WC_DataManagerBase
    ''' <summary>
    ''' Stamps both dates and ChangedBy before building the SQL, so the values written are the ones
    ''' left on the object; the value returned by ExecuteInsertCommand is stored as AffCodeTypeID,
    ''' and Save relies on a nonzero ID to stop treating the object as new.
    ''' </summary>
    Public Sub Insert(ByVal obj As WC_AffCodeType)
        ' Round-tripping Date.Now through its default culture string drops the fractional seconds
        ' of the current time.
        obj.DateCreated = CDate(Date.Now.ToString)
        obj.DateChanged = CDate(Date.Now.ToString)
        obj.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username

        Try

            Dim strSQL As String
            ' AssignedTo is appended as its raw ToString text with no quoting, while the string
            ' fields go through GetStringSQLValue with the limits 50, 100 and 50.
            strSQL = "Insert Into AffCodeType(AffCodeType, Descr, AssignedTo, DateCreated, DateChanged, ChangedBy)VALUES(" & WC_Data.GetStringSQLValue(obj.AffCodeType, 50) & ", " &
                        WC_Data.GetStringSQLValue(obj.Descr, 100) & ", " &
                        obj.AssignedTo.ToString & ", " &
                        WC_Data.GetDateSQLValue(obj.DateCreated) & ", " &
                        WC_Data.GetDateSQLValue(obj.DateChanged) & ", " &
                        WC_Data.GetStringSQLValue(obj.ChangedBy, 50) & ")"
            Dim objDataAccess As WC_Data = InitializeDataAccessLayer()
            ' TransactionConnection is set by Save; when present, the command runs on that
            ' connection and transaction so it commits or rolls back with the rest of the batch.
            If Me.TransactionConnection IsNot Nothing Then
                obj.AffCodeTypeID = objDataAccess.ExecuteInsertCommand(strSQL, Me.TransactionConnection, Me.TransactionObject)
            Else
                obj.AffCodeTypeID = objDataAccess.ExecuteInsertCommand(strSQL)
            End If
            objDataAccess.Dispose()

        Catch ex As Exception

            Throw ex
        End Try
    End Sub

    Public Sub Update(ByVal obj As WC_AffCodeType)
        ' Only DateChanged and ChangedBy are refreshed; DateCreated is written back as the object
        ' holds it, so an object not loaded through MapDataReaderToObject overwrites the stored
        ' creation date with whatever it carries.
        obj.DateChanged = CDate(Date.Now.ToString)
        obj.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username

        Try

            Dim strSQL As String
            ' Every column except the key is rewritten from the object whether or not it changed,
            ' and the row is chosen by AffCodeTypeID alone.
            strSQL = "Update AffCodeType Set AffCodeType = " & WC_Data.GetStringSQLValue(obj.AffCodeType, 50) & ", " &
                                         "Descr = " & WC_Data.GetStringSQLValue(obj.Descr, 100) & ", " &
                                         "AssignedTo = " & obj.AssignedTo.ToString & ", " &
                                         "DateCreated = " & WC_Data.GetDateSQLValue(obj.DateCreated) & ", " &
                                         "DateChanged = " & WC_Data.GetDateSQLValue(obj.DateChanged) & ", " &
                                         "ChangedBy = " & WC_Data.GetStringSQLValue(obj.ChangedBy, 50) & " Where AffCodeTypeID = " & obj.AffCodeTypeID.ToString
            Dim objDataAccess As WC_Data = InitializeDataAccessLayer()
            If Me.TransactionConnection IsNot Nothing Then
                objDataAccess.ExecuteUpdateCommand(strSQL, Me.TransactionConnection, Me.TransactionObject)
            Else
                objDataAccess.ExecuteUpdateCommand(strSQL)
            End If
            objDataAccess.Dispose()

        Catch ex As Exception

            Throw ex
        End Try
    End Sub

    Public Sub Delete(ByVal obj As WC_AffCodeType)
        Try

            Dim strSQL As String
            strSQL = "Delete From AffCodeType Where AffCodeTypeID = " & obj.AffCodeTypeID.ToString
            Dim objDataAccess As WC_Data = InitializeDataAccessLayer()
            If Me.TransactionConnection IsNot Nothing Then
                objDataAccess.ExecuteDeleteCommand(strSQL, Me.TransactionConnection, Me.TransactionObject)
            Else
                objDataAccess.ExecuteDeleteCommand(strSQL)
            End If
            objDataAccess.Dispose()

        Catch ex As Exception

            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Runs every pending change in the list inside one ReadUncommitted transaction on a single
    ''' connection, which must be opened here before BeginTransaction can be called.
    ''' </summary>
    Public Sub Save(ByVal objCollection As List(Of WC_AffCodeType))
        Dim objDataAccessLayer As WC_Data = InitializeDataAccessLayer()
        objDataAccessLayer.Connection.Open()
        Dim objSqlTransaction As SqlClient.SqlTransaction =
            objDataAccessLayer.Connection.BeginTransaction(IsolationLevel.
                                                           ReadUncommitted)
        Try
            ' Storing the pair in the inherited members lets Insert, Update and Delete pick them
            ' up without extra parameters.
            Me.TransactionConnection = objDataAccessLayer.Connection
            Me.TransactionObject = objSqlTransaction
            For Each obj In objCollection
                ' An ID of 0 forces the Added state whatever state was set, so a never-saved
                ' object is inserted even if marked Removed; Unchanged objects match no case and
                ' are skipped.
                If obj.AffCodeTypeID = 0 Then obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added
                Select Case obj.ObjectCollectionState
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Added
                        Insert(obj)
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Modified
                        Update(obj)
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Removed
                        Delete(obj)
                End Select
            Next
            ' States are reset only after the commit succeeds; if any command or the commit
            ' throws, the reset loop is never reached and each object keeps the state it had.
            objSqlTransaction.Commit()
            For Each obj In objCollection
                obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Unchanged
            Next
        Catch ex As Exception
            ' The failure is not rethrown here; it is handed with the transaction to
            ' WC_SQLTransaction.RollBackTransaction, and Finally disposes the data layer either
            ' way.
            WC_SQLTransaction.RollBackTransaction(objSqlTransaction, ex)
        Finally
            objDataAccessLayer.Dispose()
        End Try
    End Sub
#End Region

#Region "Retrieval Methods"

    ''' <summary>
    ''' Gets a list of AffCodeType objects based on a list of AffCodeType IDs.
    ''' </summary>
    ''' <returns>List of AffCodeType objects</returns>
    Public Function GetAffCodeTypeList(ByVal AffCodeTypeIDs As List(Of Integer)) As List(Of WC_AffCodeType)
        Dim lstAffCodeTypes As New List(Of WC_AffCodeType)
        Dim objDataAccessLayer As WC_Data = InitializeDataAccessLayer()
        Try
            ' An empty ID list skips the query entirely, so the caller gets an empty list instead
            ' of a query with an empty IN clause.
            If AffCodeTypeIDs.Count > 0 Then
                Dim strSQL As String
                strSQL = "Select * From AffCodeType Where AffCodeTypeID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(AffCodeTypeIDs, False) & ")"
                objDataAccessLayer.OpenDataReader(strSQL)
                While objDataAccessLayer.DataReader.Read
                    Dim objAffCodeType As New WC_AffCodeType
                    MapDataReaderToObject(objDataAccessLayer.DataReader, objAffCodeType)
                    ' Each object's loaded values are recorded as its originals right after
                    ' mapping and before it is added to the result.
                    objAffCodeType.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    lstAffCodeTypes.Add(objAffCodeType)
                End While
                objDataAccessLayer.CloseDataReader()
            End If
        Catch ex As Exception

            Throw ex
        Finally
            objDataAccessLayer.Dispose()
        End Try
        Return lstAffCodeTypes
    End Function

    ''' <summary>
    ''' Gets an AffCodeType object based on its ID.
    ''' </summary>
    ''' <returns>AffCodeType object.
    ''' </returns>
    Public Function GetAffCodeType(ByVal AffCodeTypeID As Integer) As WC_AffCodeType
        ' The object is created before the query, so when no row has this ID the caller gets this
        ' unfilled object rather than Nothing; if several rows came back, each would be mapped
        ' over the same object and the last would win.
        Dim objAff As New WC_AffCodeType
        Dim objDataAccessLayer As WC_Data = InitializeDataAccessLayer()
        Try
            Dim strSQL As String
            strSQL = "Select * From AffCodeType Where AffCodeTypeID = " & AffCodeTypeID.ToString
            objDataAccessLayer.OpenDataReader(strSQL)
            While objDataAccessLayer.DataReader.Read
                MapDataReaderToObject(objDataAccessLayer.DataReader, objAff)
                objAff.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
            End While
            objDataAccessLayer.CloseDataReader()
        Catch ex As Exception
            Throw ex
        Finally
            objDataAccessLayer.Dispose()
        End Try
        Return objAff
    End Function

#End Region

#Region "Type Specific Data Mapping"

    ''' <summary>
    ''' Sets a property only when the reader has a column of that name, so a query returning fewer
    ''' columns leaves the remaining properties as they were.
    ''' </summary>
    Public Sub MapDataReaderToObject(ByVal DataReader As SqlClient.SqlDataReader, ByVal obj As WC_AffCodeType)

        If WC_Data.DataReaderHasColumn("AffCodeTypeID", DataReader) = True Then
            obj.AffCodeTypeID = WC_Data.GetDataReaderItemValue("AffCodeTypeID", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("AffCodeType", DataReader) = True Then
            obj.AffCodeType = WC_Data.GetDataReaderItemValue("AffCodeType", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("Descr", DataReader) = True Then
            obj.Descr = WC_Data.GetDataReaderItemValue("Descr", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("AssignedTo", DataReader) = True Then
            obj.AssignedTo = WC_Data.GetDataReaderItemValue("AssignedTo", DataReader)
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

    End Sub

#End Region

End Class
