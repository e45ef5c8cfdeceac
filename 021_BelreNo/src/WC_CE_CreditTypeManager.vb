''' <summary>
''' Loads and stores CE_CreditType rows for WC_CE_CreditType objects by building SQL text and
''' running it through a new WC_Data created in each call. Insert, Update and Delete take an
''' optional connection and transaction, so Save can open one transaction for a whole list. Save
''' picks each object's operation from its ObjectCollectionState, commits, and then marks every
''' object UnChanged. The read methods fill new objects through the shared MapDataReaderToObject.
''' Each then records its mapped values as original values, so change tracking starts from what was
''' loaded. Insert and Update set the audit fields on the object itself before writing, so the
''' object and the row agree.
''' </summary>
Public Class WC_CE_CreditTypeManager

#Region " Methods "

#Region " Save Methods "

    Public Sub Insert(ByVal obj As WelviNo.WC_CE_CreditType, Optional TransactionConnection As SqlClient.SqlConnection = Nothing, Optional TransactionObject As SqlClient.SqlTransaction = Nothing)

        ' Converting Now to its default string and back through CDate drops the fractional
        ' seconds, so the stored stamp matches the object to the second. DateChanged and
        ' DateCreated each take their own Now, so they can differ if a second boundary passes
        ' between the two calls.
        obj.DateChanged = CDate(DateTime.Now.ToString)
        obj.DateCreated = CDate(DateTime.Now.ToString)
        ' ChangedBy always comes from the application-wide user name, replacing whatever the
        ' caller put on the object.
        obj.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username

        Try
            Dim SQLStatement As String
            ' Strings and dates pass through WC_Data helpers, while AccreditationCycleMonths is
            ' appended as its ToString text. The column list and the VALUES list must stay in the
            ' same order.
            SQLStatement = "Insert Into CE_CreditType(CECreditType, Descr, AccreditationCycleMonths, DateChanged, DateCreated, ChangedBy)VALUES(" & WC_Data.GetStringSQLValue(obj.CECreditType) & ", " & WC_Data.GetStringSQLValue(obj.Descr) & ", " & obj.AccreditationCycleMonths.ToString & ", " & WC_Data.GetDateSQLValueWithTime(obj.DateChanged) & ", " & WC_Data.GetDateSQLValueWithTime(obj.DateCreated) & ", " & WC_Data.GetStringSQLValue(obj.ChangedBy) & ")"
            Dim DataAccessObject As New WC_Data("")

            ' With a connection, the command joins the caller's transaction, which is how Save
            ' groups many rows. Without one, WC_Data gets Nothing for both.
            If (TransactionConnection IsNot Nothing) Then
                ' The value returned by ExecuteInsertCommand becomes CECreditTypeID. This replaces
                ' the 0 that Save reads as "not yet inserted", so a second Save of the same object
                ' updates instead of inserting again.
                obj.CECreditTypeID = DataAccessObject.ExecuteInsertCommand(SQLStatement, TransactionConnection, TransactionObject)
            Else
                obj.CECreditTypeID = DataAccessObject.ExecuteInsertCommand(SQLStatement, Nothing, Nothing)
            End If

            DataAccessObject.Dispose()

        Catch ex As Exception
            ' Errors go back to the caller. When called from Save, that leads to the rollback in
            ' Save's Catch block.
            Throw ex
        Finally
        End Try
    End Sub

    Public Sub Update(ByVal obj As WelviNo.WC_CE_CreditType, Optional TransactionConnection As SqlClient.SqlConnection = Nothing, Optional TransactionObject As SqlClient.SqlTransaction = Nothing)
        
        ' Only DateChanged and ChangedBy are refreshed here. DateCreated is written back from the
        ' object, so an object must keep the DateCreated it was loaded with, or the stored value
        ' is replaced.
        obj.DateChanged = CDate(DateTime.Now.ToString)
        obj.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username

        Try
            Dim SQLStatement As String
            ' Every column except the key is rewritten. The row is picked only by CECreditTypeID.
            SQLStatement = "Update CE_CreditType Set CECreditType = " & WC_Data.GetStringSQLValue(obj.CECreditType) & ", Descr = " & WC_Data.GetStringSQLValue(obj.Descr) & ", AccreditationCycleMonths = " & obj.AccreditationCycleMonths.ToString & ", DateChanged = " & WC_Data.GetDateSQLValueWithTime(obj.DateChanged) & ", DateCreated = " & WC_Data.GetDateSQLValueWithTime(obj.DateCreated) & ", ChangedBy = " & WC_Data.GetStringSQLValue(obj.ChangedBy) & " Where CECreditTypeID = " & obj.CECreditTypeID.ToString
            Dim DataAccessObject As New WC_Data("")

            If (TransactionConnection IsNot Nothing) Then
                DataAccessObject.ExecuteUpdateCommand(SQLStatement, TransactionConnection, TransactionObject)
            Else
                DataAccessObject.ExecuteUpdateCommand(SQLStatement, Nothing, Nothing)
            End If

            DataAccessObject.Dispose()
        Catch ex As Exception
            Throw ex
        Finally
        End Try
    End Sub

    Public Sub Delete(ByVal obj As WelviNo.WC_CE_CreditType, Optional TransactionConnection As SqlClient.SqlConnection = Nothing, Optional TransactionObject As SqlClient.SqlTransaction = Nothing)
        Try

            ' Rows in CertificationRequirement and CertificationActivity that point at this credit
            ' type are removed first. That way no dependent rows are left referring to a type that
            ' no longer exists.
            Dim SQLDeleteRequirementStatement As String = "DELETE FROM CertificationRequirement WHERE CECreditTypeID = " & obj.CECreditTypeID.ToString

            Dim SQLDeleteActivityStatement As String = "DELETE FROM CertificationActivity WHERE CECreditTypeID = " &
                obj.CECreditTypeID.ToString

            Dim SQLDeleteCECreditTypeStatement As String =
                "Delete From CE_CreditType Where CECreditTypeID = " & obj.CECreditTypeID.ToString

            ' The three deletes are joined with semicolons and sent as one batch in one call, in
            ' dependent-first order. For ID 7 this gives "DELETE FROM CertificationRequirement
            ' WHERE CECreditTypeID = 7; DELETE FROM CertificationActivity WHERE CECreditTypeID =
            ' 7; Delete From CE_CreditType Where CECreditTypeID = 7".
            Dim SQLStatement = SQLDeleteRequirementStatement & "; " & SQLDeleteActivityStatement & "; " & SQLDeleteCECreditTypeStatement

            Dim DataAccessObject As New WC_Data("")

            If (TransactionConnection IsNot Nothing) Then
                DataAccessObject.ExecuteDeleteCommand(SQLStatement, TransactionConnection, TransactionObject)
            Else
                DataAccessObject.ExecuteDeleteCommand(SQLStatement, Nothing, Nothing)
            End If

            DataAccessObject.Dispose()
        Catch ex As Exception
            Throw ex
        Finally
        End Try
    End Sub


    ''' <summary>
    ''' Applies every pending change in the list on one connection and transaction, then clears the
    ''' change states. If any step throws, the transaction goes to
    ''' WC_SQLTransaction.RollBackTransaction together with the exception, and the states are left
    ''' as they were.
    ''' </summary>
    Public Sub Save(objCollection As List(Of WelviNo.WC_CE_CreditType))
        Dim DataAccessObject As New WC_Data("")
        ' The connection must be open before BeginTransaction can be called on it.
        DataAccessObject.Connection.Open()
        Dim transactionObject = DataAccessObject.Connection.BeginTransaction(System.Data.IsolationLevel.ReadUncommitted)
        Try
            For Each obj As WelviNo.WC_CE_CreditType In objCollection

                ' An ID of 0 marks an object never inserted. Such an object is forced to Added
                ' whatever state it had, so a new object marked Modified or Removed is still
                ' inserted.
                If obj.CECreditTypeID = 0 Then
                    obj.ObjectCollectionState = WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Added
                End If

                ' Objects in any other state, such as UnChanged, match no Case and are not
                ' written.
                Select Case obj.ObjectCollectionState

                    Case WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Added
                        Insert(obj, DataAccessObject.Connection, transactionObject)

                    Case WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Modified
                        Update(obj, DataAccessObject.Connection, transactionObject)

                    Case WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Removed
                        Delete(obj, DataAccessObject.Connection, transactionObject)

                End Select

            Next

            'Commit the object changes

            transactionObject.Commit()

            'Set all the objects state to unchanged

            For Each obj In objCollection
                ' States are reset only after Commit succeeds. Objects that were deleted stay in
                ' the list, now marked UnChanged, so callers that drop them must do so themselves.
                obj.ObjectCollectionState = WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.UnChanged
            Next

        Catch ex As Exception
            'Roll back the transaction and error will be logged
            WC_SQLTransaction.RollBackTransaction(transactionObject, ex)
        Finally
            'Close the connection
            DataAccessObject.Dispose()
        End Try

    End Sub
#End Region

#Region " Get Methods "

#Region " List Routines "


#Region " Credit Type Routines "

    ''' <summary>
    ''' An empty ID list returns an empty list without a query, since "in ()" is not valid SQL.
    ''' There is no ORDER BY, so the rows come back in whatever order the database returns them.
    ''' </summary>
    Public Function GetCE_CreditTypeList(CECreditTypeIDs As List(Of Integer)) As List(Of WelviNo.WC_CE_CreditType)
        Dim objCollection As New List(Of WelviNo.WC_CE_CreditType)
        Dim DataAccessObject As New WC_Data("")
        Try
            If (CECreditTypeIDs.Count > 0) Then
                Dim SQLStatement As String = "Select * From CE_CreditType Where CECreditTypeID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(CECreditTypeIDs, False) & ")"
                DataAccessObject.OpenDataReader(SQLStatement, CommandType.Text, Nothing)
                While DataAccessObject.DataReader.Read
                    Dim obj As New WelviNo.WC_CE_CreditType
                    MapDataReaderToObject(DataAccessObject.DataReader, obj)
                    ' Recording the loaded values as originals lets a later change be detected
                    ' against what came from the database.
                    obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    objCollection.Add(obj)
                End While
                DataAccessObject.CloseDataReader()
            End If

        Catch ex As Exception
            Throw ex
        Finally
            ' The Finally block disposes the data object whether or not reading succeeded.
            DataAccessObject.Dispose()
        End Try
        Return objCollection
    End Function

    ''' <summary>
    ''' Returns every credit type with a new, unsaved WC_CE_CreditType placed first at index 0. This
    ''' gives a list whose first entry is empty.
    ''' </summary>
    Public Function GetCE_CreditTypeListWithBlankDefault() As List(Of WelviNo.WC_CE_CreditType)

        Dim list As New List(Of WelviNo.WC_CE_CreditType)

        Try

            ' The empty list created above is replaced by the one loaded here.
            list = GetCE_CreditTypeList()

            Dim defaultBlankCreditType As New WelviNo.WC_CE_CreditType

            list.Insert(0, defaultBlankCreditType)

        Catch ex As Exception
            Throw ex
        End Try

        Return list

    End Function

    Public Function GetCE_CreditTypeList() As List(Of WelviNo.WC_CE_CreditType)
        Dim objCollection As New List(Of WelviNo.WC_CE_CreditType)
        Dim DataAccessObject As New WC_Data("")
        Try
            ' Returns every credit type, sorted by CECreditType text in ascending order.
            Dim SQLStatement As String = "Select * From CE_CreditType Order by CECreditType ASC"
            DataAccessObject.OpenDataReader(SQLStatement, CommandType.Text, Nothing)
            While DataAccessObject.DataReader.Read
                Dim obj As New WelviNo.WC_CE_CreditType
                MapDataReaderToObject(DataAccessObject.DataReader, obj)
                obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                objCollection.Add(obj)
            End While
            DataAccessObject.CloseDataReader()

        Catch ex As Exception
            Throw ex
        Finally
            DataAccessObject.Dispose()
        End Try
        Return objCollection
    End Function
    ''' <summary>
    ''' Gets a list of all credit types
    ''' </summary>
    ''' <returns>All certification credit types</returns>
    Public Function GetAllCE_CreditTypesList() As List(Of WelviNo.WC_CE_CreditType)
        ' Same result as GetCE_CreditTypeList(), under a second name.
        Return GetCE_CreditTypeList()
    End Function
    ''' <summary>
    ''' Maps the matching row onto one new object. If no row matches, a fresh, unfilled object comes
    ''' back instead of Nothing, so callers cannot test for a missing ID with a null check.
    ''' </summary>
    Public Function GetCE_CreditTypeFromCreditTypeID(CreditTypeID As Integer) As WelviNo.WC_CE_CreditType
        Dim objCollection As New WelviNo.WC_CE_CreditType
        Dim DataAccessObject As New WC_Data("")
        Try
            Dim SQLStatement As String = "Select * From CE_CreditType Where CECreditTypeID = " & CreditTypeID.ToString
            DataAccessObject.OpenDataReader(SQLStatement, CommandType.Text, Nothing)
            While DataAccessObject.DataReader.Read
                MapDataReaderToObject(DataAccessObject.DataReader, objCollection)
                objCollection.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
            End While
            DataAccessObject.CloseDataReader()

        Catch ex As Exception
            Throw ex
        Finally
            DataAccessObject.Dispose()
        End Try
        Return objCollection
    End Function

    ''' <summary>
    ''' Each property is set only when the reader has that column, so a SELECT that returns fewer
    ''' columns leaves the other properties as they were. The method is Shared, so it can be used
    ''' without a manager instance.
    ''' </summary>
    Public Shared Sub MapDataReaderToObject(DataReader As SqlClient.SqlDataReader, obj As WelviNo.WC_CE_CreditType)
        If (WC_Data.DataReaderHasColumn("CECreditTypeID", DataReader) = True) Then
            obj.CECreditTypeID = CInt(WC_Data.GetDataReaderItemValue("CECreditTypeID", DataReader))
        End If
        If (WC_Data.DataReaderHasColumn("CECreditType", DataReader) = True) Then
            obj.CECreditType = CStr(WC_Data.GetDataReaderItemValue("CECreditType", DataReader))
        End If
        If (WC_Data.DataReaderHasColumn("Descr", DataReader) = True) Then
            obj.Descr = CStr(WC_Data.GetDataReaderItemValue("Descr", DataReader))
        End If
        If (WC_Data.DataReaderHasColumn("AccreditationCycleMonths", DataReader) = True) Then
            obj.AccreditationCycleMonths = CInt(WC_Data.GetDataReaderItemValue("AccreditationCycleMonths", DataReader))
        End If
        If (WC_Data.DataReaderHasColumn("DateChanged", DataReader) = True) Then
            obj.DateChanged = CDate(WC_Data.GetDataReaderItemValue("DateChanged", DataReader))
        End If
        If (WC_Data.DataReaderHasColumn("DateCreated", DataReader) = True) Then
            obj.DateCreated = CDate(WC_Data.GetDataReaderItemValue("DateCreated", DataReader))
        End If
        If (WC_Data.DataReaderHasColumn("ChangedBy", DataReader) = True) Then
            obj.ChangedBy = CStr(WC_Data.GetDataReaderItemValue("ChangedBy", DataReader))
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Reads only the CECreditType text for one ID as a scalar, without building an object or
    ''' needing an instance.
    ''' </summary>
    Public Shared Function GetCreditType(CECreditTypeID As Integer) As String
        Dim creditType As String = ""
        Dim manager As New WC_Data("")
        Dim sqlstatement As String = "Select CECreditType From CE_CreditType Where CECreditTypeID = " & CECreditTypeID.ToString
        Try
            creditType = manager.ExecuteScalarCommand(sqlstatement, WC_Data.ExpectedType.StringType, Nothing, Nothing).ToString()
        Catch ex As Exception
            Throw ex
        Finally
            manager.Dispose()
        End Try

        Return creditType
    End Function

#End Region

#End Region

#End Region

End Class
