' Stores and loads credit card payment records in the CC_Payment table by building SQL text and
' running it through WC_Data. Insert, Update and Delete each act on one WC_CreditCardPayment and
' can run alone or inside a caller's connection and transaction. Save opens one connection and one
' transaction and sends each object in a list to one of those three methods according to its
' ObjectCollectionState. GetCC_PaymentList reads rows back, fills objects through the shared
' MapDataReaderToObject, and records the loaded values as each object's original values. Insert
' stamps the audit fields and writes the new key back onto the object, which is how Save later
' tells new objects from stored ones.
Imports WelviNo

''' <summary>
''' Holds no state of its own: every method builds its own WC_Data instance, so one manager object
''' can serve any number of calls.
''' </summary>
Public Class WC_CreditCardPaymentManager

    ''' <summary>
    ''' Adds obj as a new row and sets obj.CC_PaymentID to the value ExecuteInsertCommand returns.
    ''' Pass TransactionConnection and TransactionObject together to join a caller's transaction, as
    ''' Save does; with both left as Nothing the command runs on its own.
    ''' </summary>
    Public Sub Insert(ByVal obj As WC_CreditCardPayment, Optional ByVal TransactionConnection As Data.SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As Data.SqlClient.SqlTransaction = Nothing)

        Dim DA As WC_Data

        ' With a caller's connection, the WC_Data instance is built from that connection's
        ' connection string so it points at the same database.
        If TransactionConnection IsNot Nothing Then
            DA = New WC_Data(TransactionConnection.ConnectionString)
        Else
            DA = New WC_Data("")
        End If

        ' The audit fields are overwritten on every insert, so any DateCreated, DateChanged or
        ' ChangedBy the caller set is replaced by the current time text and the application's
        ' current user name.
        obj.DateCreated = DateTime.Now.ToString
        obj.DateChanged = DateTime.Now.ToString
        obj.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username

        Dim SqlCommand As String

        Try

            ' The column list and the VALUES list are matched by position, 23 columns to 23
            ' values, so adding or moving a column means editing both lists at the same place.
            ' ProfileID, PaymentHeaderID and Amount go in as their ToString text without quotes,
            ' as numeric literals. Every other value passes through the WC_Data helper for its
            ' kind: date, date with time, string or boolean.
            SqlCommand = "Insert Into CC_Payment" & _
            "(" & _
                "ProfileID, " & _
                "PaymentHeaderID, " & _
                "PaymentDate, " & _
                "Amount, " & _
                "CardType, " & _
                "CardNum, " & _
                "NameOnCard, " & _
                "Address1, " & _
                "Address2, " & _
                "City, " & _
                "State, " & _
                "Zip, " & _
                "ZipExt, " & _
                "Country, " & _
                "PIN, " & _
                "PhoneNum, " & _
                "ValidThrough, " & _
                "Notes, " & _
                "DateCreated, " & _
                "DateChanged, " & _
                "ChangedBy, " & _
                "TransactionResult, " & _
                "Processed" & _
            ")VALUES(" & _
                obj.ProfileID.ToString & ", " & _
                obj.PaymentHeaderID.ToString & ", " & _
                WC_Data.GetDateSQLValue(obj.PaymentDate) & ", " & _
                obj.Amount.ToString & ", " & _
                WC_Data.GetStringSQLValue(obj.CardType) & ", " & _
                WC_Data.GetStringSQLValue(obj.CardNum) & ", " & _
                WC_Data.GetStringSQLValue(obj.NameOnCard) & ", " & _
                WC_Data.GetStringSQLValue(obj.Address1) & ", " & _
                WC_Data.GetStringSQLValue(obj.Address2) & ", " & _
                WC_Data.GetStringSQLValue(obj.City) & ", " & _
                WC_Data.GetStringSQLValue(obj.State) & ", " & _
                WC_Data.GetStringSQLValue(obj.Zip) & ", " & _
                WC_Data.GetStringSQLValue(obj.ZipExt) & ", " & _
                WC_Data.GetStringSQLValue(obj.Country) & ", " & _
                WC_Data.GetStringSQLValue(obj.PIN) & ", " & _
                WC_Data.GetStringSQLValue(obj.PhoneNum) & ", " & _
                WC_Data.GetStringSQLValue(obj.ValidThrough) & ", " & _
                WC_Data.GetStringSQLValue(obj.Notes) & ", " & _
                WC_Data.GetDateSQLValueWithTime(obj.DateCreated) & ", " & _
                WC_Data.GetDateSQLValueWithTime(obj.DateChanged) & ", " & _
                WC_Data.GetStringSQLValue(obj.ChangedBy) & ", " & _
                WC_Data.GetStringSQLValue(obj.TransactionResult) & ", " & _
                WC_Data.GetBooleanSQLValue(obj.Processed) & _
            ")"

            ' The returned key is stored on obj so that the same object can be updated or deleted
            ' next, since both of those match the row on CC_PaymentID.
            If TransactionConnection IsNot Nothing Then
                obj.CC_PaymentID = DA.ExecuteInsertCommand(SqlCommand, TransactionConnection, TransactionObject)
            Else
                obj.CC_PaymentID = DA.ExecuteInsertCommand(SqlCommand, Nothing, Nothing)
            End If

            DA.Dispose()

        Catch ex As Exception
            ' Passes the failure on to the caller; when Save is the caller, its handler receives
            ' the exception and hands the transaction to the rollback helper.
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Rewrites every column of the row whose CC_PaymentID matches obj, from the object's current
    ''' values. DateChanged and ChangedBy are stamped here, but DateCreated is written back as it
    ''' stands on obj. So obj should come from GetCC_PaymentList or an earlier Insert for that
    ''' column to keep its first value.
    ''' </summary>
    Public Sub Update(ByVal obj As WC_CreditCardPayment, Optional ByVal TransactionConnection As Data.SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As Data.SqlClient.SqlTransaction = Nothing)

        obj.DateChanged = DateTime.Now.ToString
        obj.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username

        Dim SqlCommand As String


        Try

            SqlCommand = "Update CC_Payment Set " & _
            "ProfileID = " & obj.ProfileID.ToString & ", " & _
            "PaymentHeaderID = " & obj.PaymentHeaderID.ToString & ", " & _
            "PaymentDate = " & WC_Data.GetDateSQLValue(obj.PaymentDate) & ", " & _
            "Amount = " & obj.Amount.ToString & ", " & _
            "CardType = " & WC_Data.GetStringSQLValue(obj.CardType) & ", " & _
            "CardNum = " & WC_Data.GetStringSQLValue(obj.CardNum) & ", " & _
            "NameOnCard = " & WC_Data.GetStringSQLValue(obj.NameOnCard) & ", " & _
            "Address1 = " & WC_Data.GetStringSQLValue(obj.Address1) & ", " & _
            "Address2 = " & WC_Data.GetStringSQLValue(obj.Address2) & ", " & _
            "City = " & WC_Data.GetStringSQLValue(obj.City) & ", " & _
            "State = " & WC_Data.GetStringSQLValue(obj.State) & ", " & _
            "Zip = " & WC_Data.GetStringSQLValue(obj.Zip) & ", " & _
            "ZipExt = " & WC_Data.GetStringSQLValue(obj.ZipExt) & ", " & _
            "Country = " & WC_Data.GetStringSQLValue(obj.Country) & ", " & _
            "PIN = " & WC_Data.GetStringSQLValue(obj.PIN) & ", " & _
            "PhoneNum = " & WC_Data.GetStringSQLValue(obj.PhoneNum) & ", " & _
            "ValidThrough = " & WC_Data.GetStringSQLValue(obj.ValidThrough) & ", " & _
            "Notes = " & WC_Data.GetStringSQLValue(obj.Notes) & ", " & _
            "DateCreated = " & WC_Data.GetDateSQLValueWithTime(obj.DateCreated) & ", " & _
            "DateChanged = " & WC_Data.GetDateSQLValueWithTime(obj.DateChanged) & ", " & _
            "ChangedBy = " & WC_Data.GetStringSQLValue(obj.ChangedBy) & ", " & _
            "TransactionResult = " & WC_Data.GetStringSQLValue(obj.TransactionResult) & ", " & _
            "Processed = " & WC_Data.GetBooleanSQLValue(obj.Processed) & " " & _
            "Where CC_PaymentID = " & obj.CC_PaymentID.ToString

            ' The WC_Data instance is built the same way whether or not a transaction is passed; a
            ' caller's connection and transaction, when given, are handed to ExecuteUpdateCommand
            ' instead.
            Dim DA As New WC_Data("")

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
    ''' Removes the row by CC_PaymentID only; no other field of obj is read, so the object needs
    ''' just its key for this call.
    ''' </summary>
    Public Sub Delete(ByVal obj As WC_CreditCardPayment, Optional ByVal TransactionConnection As Data.SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As Data.SqlClient.SqlTransaction = Nothing)

        Dim SqlCommand As String

        Try

            SqlCommand = "Delete From CC_Payment Where CC_PaymentID = " & obj.CC_PaymentID.ToString

            Dim DA As New WC_Data("")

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
    ''' Writes a batch of payments in one transaction, on one connection opened here. Each object
    ''' goes to Insert, Update or Delete according to its ObjectCollectionState, and objects in any
    ''' other state are passed over. States are reset to Unchanged only after Commit succeeds, so
    ''' after a failure the objects keep their states.
    ''' </summary>
    Public Sub Save(objCollection As Generic.List(Of WC_CreditCardPayment))

        Dim DA As New WC_Data("")
        DA.Connection.Open()
        Dim SqlTran As Data.SqlClient.SqlTransaction

        ' Every Insert, Update and Delete below runs on this ReadUncommitted transaction and this
        ' connection, so the whole batch is committed by a single Commit.
        SqlTran = DA.Connection.BeginTransaction(Data.IsolationLevel.ReadUncommitted)

        Try
            For Each obj As WC_CreditCardPayment In objCollection
                ' A zero key marks an object that has never been stored, so it is treated as Added
                ' whatever its state. For example, an object with CC_PaymentID 0 that is marked
                ' Modified or Removed is inserted, not updated or deleted.
                If obj.CC_PaymentID = 0 Then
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

            ' Runs only after Commit, so objects are marked Unchanged only once their changes are
            ' stored.
            For Each obj As WC_CreditCardPayment In objCollection
                obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Unchanged
            Next

        Catch ex As Exception
            ' A failure anywhere in the loop or in Commit sends the transaction and the exception
            ' to WC_SQLTransaction.RollBackTransaction, and the state reset above is skipped.
            WC_SQLTransaction.RollBackTransaction(SqlTran, ex)
        Finally
            ' Disposes the WC_Data instance that owns the batch connection, on success and on
            ' failure.
            DA.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Loads the payments whose keys are in CC_PaymentIDs. A key with no matching row is simply
    ''' absent from the result, and a key given twice still yields one object per stored row,
    ''' because IN matches each row once. The query has no ORDER BY, so results come in the order
    ''' the database returns them, not the order of the input list.
    ''' </summary>
    Public Function GetCC_PaymentList(CC_PaymentIDs As Generic.List(Of Integer)) As Generic.List(Of WC_CreditCardPayment)

        Dim output As New Generic.List(Of WC_CreditCardPayment)

        Dim SqlCommand As String
        Dim DA As New WC_Data("")

        Try

            ' WC_ListHelper turns the key list into the text that goes inside the IN (...) clause.
            SqlCommand = "Select * From CC_Payment Where CC_PaymentID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(CC_PaymentIDs, False) & ")"

            DA.OpenDataReader(SqlCommand, Data.CommandType.Text, Nothing)

            Do While DA.DataReader.Read

                Dim obj As New WC_CreditCardPayment
                MapDataReaderToObject(DA.DataReader, obj)
                ' Called after mapping, so the values recorded as original are exactly the ones
                ' just read from the database.
                obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()

                output.Add(obj)
            Loop

            ' Closed here on the normal path; on an exception only the Dispose in Finally runs.
            DA.CloseDataReader()

        Catch ex As Exception
            Throw ex
        Finally
            DA.Dispose()
        End Try

        Return output

    End Function

    ''' <summary>
    ''' Copies the current row of DataReader into obj, column by column. Each column is checked
    ''' first with DataReaderHasColumn, so a query that selects only some columns still works and
    ''' leaves the other properties of obj as they were. Being Shared, it needs no manager instance
    ''' and can fill an object from any reader positioned on a CC_Payment row.
    ''' </summary>
    Public Shared Sub MapDataReaderToObject(ByVal DataReader As Data.SqlClient.SqlDataReader, ByVal obj As WC_CreditCardPayment)

        If WC_Data.DataReaderHasColumn("CC_PaymentID", DataReader) = True Then
            obj.CC_PaymentID = WC_Data.GetDataReaderItemValue("CC_PaymentID", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("ProfileID", DataReader) = True Then
            obj.ProfileID = WC_Data.GetDataReaderItemValue("ProfileID", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("PaymentHeaderID", DataReader) = True Then
            obj.PaymentHeaderID = WC_Data.GetDataReaderItemValue("PaymentHeaderID", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("PaymentDate", DataReader) = True Then
            obj.PaymentDate = WC_Data.GetDataReaderItemValue("PaymentDate", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Amount", DataReader) = True Then
            obj.Amount = WC_Data.GetDataReaderItemValue("Amount", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("CardType", DataReader) = True Then
            obj.CardType = WC_Data.GetDataReaderItemValue("CardType", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("CardNum", DataReader) = True Then
            obj.CardNum = WC_Data.GetDataReaderItemValue("CardNum", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("NameOnCard", DataReader) = True Then
            obj.NameOnCard = WC_Data.GetDataReaderItemValue("NameOnCard", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Address1", DataReader) = True Then
            obj.Address1 = WC_Data.GetDataReaderItemValue("Address1", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Address2", DataReader) = True Then
            obj.Address2 = WC_Data.GetDataReaderItemValue("Address2", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("City", DataReader) = True Then
            obj.City = WC_Data.GetDataReaderItemValue("City", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("State", DataReader) = True Then
            obj.State = WC_Data.GetDataReaderItemValue("State", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Zip", DataReader) = True Then
            obj.Zip = WC_Data.GetDataReaderItemValue("Zip", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("ZipExt", DataReader) = True Then
            obj.ZipExt = WC_Data.GetDataReaderItemValue("ZipExt", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Country", DataReader) = True Then
            obj.Country = WC_Data.GetDataReaderItemValue("Country", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("PIN", DataReader) = True Then
            obj.PIN = WC_Data.GetDataReaderItemValue("PIN", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("PhoneNum", DataReader) = True Then
            obj.PhoneNum = WC_Data.GetDataReaderItemValue("PhoneNum", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("ValidThrough", DataReader) = True Then
            obj.ValidThrough = WC_Data.GetDataReaderItemValue("ValidThrough", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Notes", DataReader) = True Then
            obj.Notes = WC_Data.GetDataReaderItemValue("Notes", DataReader)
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
        If WC_Data.DataReaderHasColumn("TransactionResult", DataReader) = True Then
            obj.TransactionResult = WC_Data.GetDataReaderItemValue("TransactionResult", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Processed", DataReader) = True Then
            obj.Processed = WC_Data.GetDataReaderItemValue("Processed", DataReader)
        End If

    End Sub

End Class
