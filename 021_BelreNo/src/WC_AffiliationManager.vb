' Persists and loads Affiliation rows for WC_Affiliation objects, building SQL text from the
' object's properties and running it through a WC_Data instance created for each call. No
' transaction state is kept on the instance: Insert, Update and Delete take the connection and
' transaction as optional parameters, and Save passes its own pair to each of them so the whole
' list runs in one transaction. The retrieval methods read rows with a data reader, map each
' through the shared MapDataReaderToObject and record the loaded values as originals;
' MapDataRowToObject performs the same mapping from a DataRow.
Imports WelviNo

Public Class WC_AffiliationManager

#Region "Persistance Methods"

    ''' <summary>
    ''' The transaction argument is used only when TransactionConnection is supplied; without a
    ''' connection the insert runs outside any transaction.
    ''' </summary>
    Public Sub Insert(ByVal obj As WC_Affiliation,
                      Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing,
                      Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        Try

            Dim strSQL As String
            ' String fields go through GetStringSQLValue with no length limit passed and flags
            ' through GetBooleanSQLValue; AffCodeTypeID is appended as its ToString text and links
            ' the new row to an AffCodeType by its numeric key.
            strSQL = "Insert Into Affiliation(AffCode, Descr, PublicDisplay, Icon, AffCodeTypeID, " &
                     "IconText, IconURL, ListIsAvailableOnWebsite, IsAffinity, IsEntity)VALUES(" & WC_Data.GetStringSQLValue(obj.AffCode) & ", " &
                                    WC_Data.GetStringSQLValue(obj.Descr) & ", " &
                                    WC_Data.GetBooleanSQLValue(obj.PublicDisplay) & ", " &
                                    WC_Data.GetStringSQLValue(obj.Icon) & ", " &
                                    obj.AffCodeTypeID.ToString & ", " &
                                    WC_Data.GetStringSQLValue(obj.IconText) & ", " &
                                    WC_Data.GetStringSQLValue(obj.IconURL) & ", " &
                                    WC_Data.GetBooleanSQLValue(obj.ListIsAvailableOnWebsite) & ", " &
                                    WC_Data.GetBooleanSQLValue(obj.IsAffinity) & ", " &
                                    WC_Data.GetBooleanSQLValue(obj.IsEntity) & ")"

            Dim objDataAccess As New WC_Data("")
            If TransactionConnection IsNot Nothing Then
                ' The value returned by ExecuteInsertCommand becomes AffID; once it is nonzero, a
                ' later Save no longer forces this object into the Added state.
                obj.AffID = objDataAccess.ExecuteInsertCommand(strSQL, TransactionConnection, TransactionObject)
            Else
                obj.AffID = objDataAccess.ExecuteInsertCommand(strSQL)
            End If
            objDataAccess.Dispose()

        Catch ex As Exception

            Throw ex
        End Try
    End Sub

    Public Sub Update(ByVal obj As WC_Affiliation,
                      Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing,
                      Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        Try

            Dim strSQL As String

            ' All ten data columns are rewritten from the object whether or not they changed, and
            ' the row is picked by AffID alone.
            strSQL = "Update Affiliation Set AffCode = " & WC_Data.GetStringSQLValue(obj.AffCode) & ", " &
                                             "Descr = " & WC_Data.GetStringSQLValue(obj.Descr) & ", " &
                                             "PublicDisplay = " & WC_Data.GetBooleanSQLValue(obj.PublicDisplay) & ", " &
                                             "Icon = " & WC_Data.GetStringSQLValue(obj.Icon) & ", " &
                                             "AffCodeTypeID = " & obj.AffCodeTypeID.ToString & ", " &
                                             "IconText = " & WC_Data.GetStringSQLValue(obj.IconText) & ", " &
                                             "IconURL = " & WC_Data.GetStringSQLValue(obj.IconURL) & ", " &
                                             "ListIsAvailableOnWebsite = " & WC_Data.GetBooleanSQLValue(obj.ListIsAvailableOnWebsite) & ", " &
                                             "IsAffinity = " & WC_Data.GetBooleanSQLValue(obj.IsAffinity) & ", " &
                                             "IsEntity = " & WC_Data.GetBooleanSQLValue(obj.IsEntity) & " Where AffID = " & obj.AffID.ToString
            Dim objDataAccess As New WC_Data("")
            If TransactionConnection IsNot Nothing Then
                ' When a connection is passed, this update is committed or rolled back together
                ' with the rest of Save's batch.
                objDataAccess.ExecuteUpdateCommand(strSQL, TransactionConnection, TransactionObject)
            Else
                objDataAccess.ExecuteUpdateCommand(strSQL)
            End If
            objDataAccess.Dispose()

        Catch ex As Exception

            Throw ex
        End Try
    End Sub

    Public Sub Delete(ByVal obj As WC_Affiliation,
                      Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing,
                      Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        Try

            Dim strSQL As String
            ' Only AffID is read from obj, so an object carrying just the key is enough to delete
            ' its row.
            strSQL = "Delete From Affiliation Where AffID = " & obj.AffID.ToString
            Dim objDataAccess As New WC_Data("")
            If TransactionConnection IsNot Nothing Then
                objDataAccess.ExecuteDeleteCommand(strSQL, TransactionConnection, TransactionObject)
            Else
                objDataAccess.ExecuteDeleteCommand(strSQL)
            End If
            objDataAccess.Dispose()

        Catch ex As Exception

            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' The connection is opened here because BeginTransaction needs an open connection; the same
    ''' connection and transaction are then passed explicitly to every Insert, Update and Delete so
    ''' all changes share one ReadUncommitted transaction.
    ''' </summary>
    Public Sub Save(ByVal objCollection As List(Of WC_Affiliation))
        Dim objDataAccessLayer As New WC_Data("")
        objDataAccessLayer.Connection.Open()
        Dim objSqlTransaction As SqlClient.SqlTransaction =
            objDataAccessLayer.Connection.BeginTransaction(IsolationLevel.
                                                           ReadUncommitted)
        Try
            For Each obj In objCollection
                ' An AffID of 0 overrides whatever state was set and marks the object Added, so it
                ' is inserted even if flagged Removed; objects in the Unchanged state fall through
                ' every case and send no SQL.
                If obj.AffID = 0 Then obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added
                Select Case obj.ObjectCollectionState
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Added
                        Insert(obj, objDataAccessLayer.Connection, objSqlTransaction)
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Modified
                        Update(obj, objDataAccessLayer.Connection, objSqlTransaction)
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Removed
                        Delete(obj, objDataAccessLayer.Connection, objSqlTransaction)
                End Select
            Next
            ' Commit comes before the state reset, so objects are marked Unchanged only once their
            ' changes are committed; a failure anywhere above skips the reset and leaves each
            ' object's state as it was.
            objSqlTransaction.Commit()
            For Each obj In objCollection
                obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Unchanged
            Next
        Catch ex As Exception
            ' The exception is not rethrown; it is passed with the transaction to
            ' WC_SQLTransaction.RollBackTransaction, and the Finally block disposes the data layer
            ' whether the batch committed or failed.
            WC_SQLTransaction.RollBackTransaction(objSqlTransaction, ex)
        Finally
            objDataAccessLayer.Dispose()
        End Try
    End Sub

#End Region

#Region "Retrieval Methods"

    ''' <summary>
    ''' Gets a list of Affiliation objects based on a list of Aff IDs.
    ''' </summary>
    ''' <param name="AffIDs">List(Of Integer)</param>
    ''' <returns>List of Affiliation objects.</returns>
    Public Function GetAffiliationList(ByVal AffIDs As List(Of Integer)) As List(Of WC_Affiliation)
        Dim lstAffiliations As New List(Of WC_Affiliation)
        Dim objDataAccessLayer As New WC_Data("")
        Try
            ' With no IDs the query is never built or run, and the caller gets an empty list.
            If AffIDs.Count > 0 Then
                Dim strSQL As String
                ' The IN list text comes from ConvertListToCommaSeperatedString with its second
                ' argument False; with no Order By, rows come back in whatever order the database
                ' chooses, not in the order of AffIDs.
                strSQL = "Select * From Affiliation Where AffID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(AffIDs, False) & ")"
                objDataAccessLayer.OpenDataReader(strSQL)
                While objDataAccessLayer.DataReader.Read
                    Dim objAffiliation As New WC_Affiliation
                    MapDataReaderToObject(objDataAccessLayer.DataReader, objAffiliation)
                    ' Each object records its freshly loaded values as its originals before it is
                    ' added to the result.
                    objAffiliation.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    lstAffiliations.Add(objAffiliation)
                End While
                objDataAccessLayer.CloseDataReader()
            End If
        Catch ex As Exception

            Throw ex
        Finally
            objDataAccessLayer.Dispose()
        End Try
        Return lstAffiliations
    End Function

    ''' <summary>
    ''' Returns Affiliation objects for all
    ''' Affiliations in the database.
    ''' </summary>
    ''' <param name="AlphabeticalList">Boolean</param>
    ''' <returns>List of Affiliation Objects</returns>
    Public Function GetAllAffiliations(Optional ByVal AlphabeticalList As Boolean = False) As List(Of WC_Affiliation)
        Dim lstAffiliations As New List(Of WC_Affiliation)
        Dim objDataAccessLayer As New WC_Data("")
        Try
            Dim strSQL As String
            ' The trailing space matters: appending the clause yields Select * From Affiliation
            ' Order By AffCode ASC, while without it the table name would run into Order; when
            ' AlphabeticalList is False the row order is left to the database.
            strSQL = "Select * From Affiliation "
            If AlphabeticalList = True Then
                strSQL &= "Order By AffCode ASC"
            End If

            objDataAccessLayer.OpenDataReader(strSQL)
            While objDataAccessLayer.DataReader.Read
                Dim objAffiliation As New WC_Affiliation
                MapDataReaderToObject(objDataAccessLayer.DataReader, objAffiliation)
                objAffiliation.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                lstAffiliations.Add(objAffiliation)
            End While
            objDataAccessLayer.CloseDataReader()
        Catch ex As Exception

            Throw ex
        Finally
            objDataAccessLayer.Dispose()
        End Try
        Return lstAffiliations
    End Function

    ''' <summary>
    ''' Returns Affiliation objects for all
    ''' Affiliations in the database by their definition and
    ''' assigned Type.
    ''' </summary>
    ''' <param name="AffCodeType">String</param>
    ''' <returns>List of Affiliation objects</returns>
    Public Function GetAffiliationsByAffType(ByVal AffCodeType As String) As List(Of WC_Affiliation)
        Dim lstAffiliations As New List(Of WC_Affiliation)
        Dim objDataAccessLayer As New WC_Data("")
        Try
            Dim strSQL As String

            ' Single quotes in AffCodeType are doubled before the value is placed between quotes,
            ' so a value such as Men's becomes 'Men''s' in the WHERE clause; only Affiliation
            ' columns are selected, which is all the mapper needs.
            strSQL = String.Format("Select Affiliation.* From Affiliation " +
                                   "INNER JOIN AffCodeType ON Affiliation.AffCodeTypeID = " +
                                   "AffCodeType.AffCodeTypeID WHERE AffCodeType.AffCodeType = '{0}' " +
                                   "Order By AffCodeType DESC", Replace(AffCodeType, "'", "''"))

            objDataAccessLayer.OpenDataReader(strSQL)
            While objDataAccessLayer.DataReader.Read
                Dim objAffiliation As New WC_Affiliation
                MapDataReaderToObject(objDataAccessLayer.DataReader, objAffiliation)
                objAffiliation.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                lstAffiliations.Add(objAffiliation)
            End While
            objDataAccessLayer.CloseDataReader()
        Catch ex As Exception

            Throw ex
        Finally
            objDataAccessLayer.Dispose()
        End Try
        Return lstAffiliations
    End Function

#End Region

#Region "Type Specific Data Mapping"

    ''' <summary>
    ''' Maps a data reader with WC_Affiliation properties.
    ''' </summary>
    ''' <param name="DataReader">DataReader object to be mapped</param>
    ''' <param name="obj">Affiliation object</param>
    Public Shared Sub MapDataReaderToObject(ByVal DataReader As SqlClient.SqlDataReader,
                                            ByVal obj As WC_Affiliation)
        ' Each property is set only when the reader has a column of that name, so a narrower
        ' column set leaves the other properties untouched; being Shared, it can be called without
        ' a manager instance.
        If WC_Data.DataReaderHasColumn("AffID", DataReader) = True Then
            obj.AffID = WC_Data.GetDataReaderItemValue("AffID", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("AffCode", DataReader) = True Then
            obj.AffCode = WC_Data.GetDataReaderItemValue("AffCode", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("Descr", DataReader) = True Then
            obj.Descr = WC_Data.GetDataReaderItemValue("Descr", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("PublicDisplay", DataReader) = True Then
            obj.PublicDisplay = WC_Data.GetDataReaderItemValue("PublicDisplay", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("Icon", DataReader) = True Then
            obj.Icon = WC_Data.GetDataReaderItemValue("Icon", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("AffCodeTypeID", DataReader) = True Then
            ' AffCodeTypeID is the key that ties this affiliation to an AffCodeType row, as the
            ' join in GetAffiliationsByAffType shows.
            obj.AffCodeTypeID = WC_Data.GetDataReaderItemValue("AffCodeTypeID", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("IconText", DataReader) = True Then
            obj.IconText = WC_Data.GetDataReaderItemValue("IconText", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("IconURL", DataReader) = True Then
            obj.IconURL = WC_Data.GetDataReaderItemValue("IconURL", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("ListIsAvailableOnWebsite", DataReader) = True Then
            obj.ListIsAvailableOnWebsite = WC_Data.GetDataReaderItemValue("ListIsAvailableOnWebsite", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("IsAffinity", DataReader) = True Then
            obj.IsAffinity = WC_Data.GetDataReaderItemValue("IsAffinity", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("IsEntity", DataReader) = True Then
            obj.IsEntity = WC_Data.GetDataReaderItemValue("IsEntity", DataReader)
        End If

    End Sub

    ''' <summary>
    ''' Maps a Datarow to a Affiliation data object.
    ''' </summary>
    ''' <param name="row">DataRow object to be mapped</param>
    ''' <param name="obj">Affiliation object.</param>
    Public Shared Sub MapDataRowToObject(ByVal row As DataRow,
                                         ByVal obj As WC_Affiliation)
        ' Mirrors the reader mapping but asks for each value in its DataRowVersion.Current
        ' version, so a row edited in a DataTable yields its edited values rather than the ones it
        ' was loaded with; columns absent from the row leave the matching properties unchanged.
        If WC_Data.DataRowHasColumn("AffID", row) = True Then
            obj.AffID = WC_Data.GetDataRowItemValue("AffID", row, DataRowVersion.Current)
        End If

        If WC_Data.DataRowHasColumn("AffCode", row) = True Then
            obj.AffCode = WC_Data.GetDataRowItemValue("AffCode", row, DataRowVersion.Current)
        End If

        If WC_Data.DataRowHasColumn("Descr", row) = True Then
            obj.Descr = WC_Data.GetDataRowItemValue("Descr", row, DataRowVersion.Current)
        End If

        If WC_Data.DataRowHasColumn("PublicDisplay", row) = True Then
            obj.PublicDisplay = WC_Data.GetDataRowItemValue("PublicDisplay", row, DataRowVersion.Current)
        End If

        If WC_Data.DataRowHasColumn("Icon", row) = True Then
            obj.Icon = WC_Data.GetDataRowItemValue("Icon", row, DataRowVersion.Current)
        End If

        If WC_Data.DataRowHasColumn("AffCodeTypeID", row) = True Then
            obj.AffCodeTypeID = WC_Data.GetDataRowItemValue("AffCodeTypeID", row, DataRowVersion.Current)
        End If

        If WC_Data.DataRowHasColumn("IconText", row) = True Then
            obj.IconText = WC_Data.GetDataRowItemValue("IconText", row, DataRowVersion.Current)
        End If

        If WC_Data.DataRowHasColumn("IconURL", row) = True Then
            obj.IconURL = WC_Data.GetDataRowItemValue("IconURL", row, DataRowVersion.Current)
        End If

        If WC_Data.DataRowHasColumn("ListIsAvailableOnWebsite", row) = True Then
            obj.ListIsAvailableOnWebsite = WC_Data.GetDataRowItemValue("ListIsAvailableOnWebsite", row, DataRowVersion.Current)
        End If

        If WC_Data.DataRowHasColumn("IsAffinity", row) = True Then
            obj.IsAffinity = WC_Data.GetDataRowItemValue("IsAffinity", row, DataRowVersion.Current)
        End If

        If WC_Data.DataRowHasColumn("IsEntity", row) = True Then
            obj.IsEntity = WC_Data.GetDataRowItemValue("IsEntity", row, DataRowVersion.Current)
        End If

    End Sub
#End Region

End Class
