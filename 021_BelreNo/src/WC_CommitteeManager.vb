' Stores and loads Committee rows by building SQL text from a WC_Committee's fields and handing it
' to a WC_Data object from the inherited InitializeDataAccessLayer. Insert, Update and Delete each
' run on their own, or join a shared transaction when the inherited TransactionConnection is set.
' Save sets that connection and transaction, sends each item to one of those three methods by its
' collection state, commits, and then marks every item Unchanged. If anything fails, Save passes
' the transaction and exception to WC_SQLTransaction.RollBackTransaction. GetCommitteeList and
' GetCommittee read rows through a data reader, fill entities with MapDataReaderToObject, and
' record the loaded values as each object's originals.
Imports WelviNo

''' <summary>
''' Business logic class foe the Committee entity
''' </summary>
''' <remarks>Do not changed since it is generated. Add additional logic to the WC_CommitteeManagerPartial class if additional
''' logic is necessary and not auto-generated.</remarks>
''' 

Public Class WC_CommitteeManager
    Inherits WC_DataManagerBase

#Region "Procedures"

    ''' <summary>
    ''' Insert into database 
    ''' </summary>
    ''' <param name="obj">The object to be updated/inserted into the database</param>
    ''' <remarks>Do no changed since it is generated. Add additional logic to WC_CommitteeManagerPartial
    ''' class if additional logic is necessary</remarks>
    Public Sub Insert(obj As WC_Committee)

        'populate system fields
        obj.DateCreated = CDate(Date.Now.ToString)
        ' Converting Date.Now to a string and back with CDate drops the fractional seconds,
        ' because the default date string stops at whole seconds.
        obj.DateChanged = CDate(Date.Now.ToString)
        ' ChangedBy is overwritten with the current application user, whatever the caller set.
        obj.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username

        Try

            ' The column list and the VALUES list both hold 20 entries in the same order, so a new
            ' column must go at the same position in both. CommitteeID is left out because it is
            ' filled from the insert command's result. The length given to GetStringSQLValue for
            ' each column is repeated in Update, so a column size change must be made in both
            ' places.
            Dim strSql As String = "Insert Into Committee(AffCode, CommitteeType, Name, Descr, Active, OnGoing, StartDate, EndDate, DateCreated, DateChanged, ChangedBy, AssignedTo, Notes, IsPublic, MeetAddress1, MeetAddress2, MeetCity, MeetState, MeetZip, MeetZipExt)" & _
                                   "VALUES(" & WC_Data.GetStringSQLValue(obj.AffCode, 254) & ", " & WC_Data.GetStringSQLValue(obj.CommitteeType, 50) & ", " & WC_Data.GetStringSQLValue(obj.Name, 254) & ", " & WC_Data.GetStringSQLValue(obj.Descr, 1073741823) & ", " & WC_Data.GetBooleanSQLValue(obj.Active) & ", " & WC_Data.GetBooleanSQLValue(obj.OnGoing) & ", " & WC_Data.GetDateSQLValue(obj.StartDate) & ", " & WC_Data.GetDateSQLValue(obj.EndDate) & ", " & WC_Data.GetDateSQLValue(obj.DateCreated) & ", " & WC_Data.GetDateSQLValue(obj.DateChanged) & ", " & WC_Data.GetStringSQLValue(obj.ChangedBy, 50) & ", " & WC_Data.GetStringSQLValue(obj.AssignedTo, 50) & ", " & WC_Data.GetStringSQLValue(obj.Notes, 1073741823) & ", " & WC_Data.GetBooleanSQLValue(obj.IsPublic) & ", " & WC_Data.GetStringSQLValue(obj.MeetAddress1, 150) & ", " & WC_Data.GetStringSQLValue(obj.MeetAddress2, 150) & ", " & WC_Data.GetStringSQLValue(obj.MeetCity, 100) & ", " & WC_Data.GetStringSQLValue(obj.MeetState, 50) & ", " & WC_Data.GetStringSQLValue(obj.MeetZip, 20) & ", " & WC_Data.GetStringSQLValue(obj.MeetZipExt, 10) & ")"

            Dim objData As WC_Data = InitializeDataAccessLayer()

            ' Save sets TransactionConnection, so inside Save the insert joins Save's transaction
            ' and commits or rolls back with the batch. Otherwise, passing Nothing for both lets
            ' WC_Data run the command alone.
            If TransactionConnection IsNot Nothing Then
                ' The value returned by ExecuteInsertCommand becomes the object's key. After
                ' Insert the object no longer has CommitteeID 0, and Save uses 0 to pick out new
                ' items.
                obj.CommitteeID = objData.ExecuteInsertCommand(strSql, TransactionConnection, TransactionObject)
            Else
                obj.CommitteeID = objData.ExecuteInsertCommand(strSql, Nothing, Nothing)
            End If

            objData.Dispose()

        Catch ex As Exception
            ' The exception goes back to the caller. When the call comes from Save, it reaches
            ' Save's Catch, which rolls back the whole batch.
            Throw ex
        End Try


    End Sub
    ''' <summary>
    ''' Update database with object information
    ''' </summary>
    ''' <param name="obj">The object to be updated in the database</param>
    ''' <remarks>Do no changed since it is generated. Add additional logic to WC_CommitteeManagerPartial
    ''' class if additional logic is necessary</remarks>
    Public Sub Update(obj As WC_Committee)

        'populate system fields
        obj.DateChanged = CDate(Date.Now.ToString)
        ' Only DateChanged and ChangedBy are refreshed here. DateCreated is written back with
        ' whatever value the object already holds.
        obj.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username

        Try

            ' Every column is rewritten, not only changed ones. The Where clause matches on
            ' CommitteeID, so the object must carry the key it was loaded or inserted with.
            Dim strSql As String = "Update Committee Set AffCode = " & WC_Data.GetStringSQLValue(obj.AffCode, 254) & ", CommitteeType = " & WC_Data.GetStringSQLValue(obj.CommitteeType, 50) & ", Name = " & WC_Data.GetStringSQLValue(obj.Name, 254) & ", Descr = " & WC_Data.GetStringSQLValue(obj.Descr, 1073741823) & ", Active = " & WC_Data.GetBooleanSQLValue(obj.Active) & ", OnGoing = " & WC_Data.GetBooleanSQLValue(obj.OnGoing) & ", StartDate = " & WC_Data.GetDateSQLValue(obj.StartDate) & ", EndDate = " & WC_Data.GetDateSQLValue(obj.EndDate) & ", DateCreated = " & WC_Data.GetDateSQLValue(obj.DateCreated) & ", DateChanged = " & WC_Data.GetDateSQLValue(obj.DateChanged) & ", ChangedBy = " & WC_Data.GetStringSQLValue(obj.ChangedBy, 50) & ", AssignedTo = " & WC_Data.GetStringSQLValue(obj.AssignedTo, 50) & ", Notes = " & WC_Data.GetStringSQLValue(obj.Notes, 1073741823) & ", IsPublic = " & WC_Data.GetBooleanSQLValue(obj.IsPublic) & ", MeetAddress1 = " & WC_Data.GetStringSQLValue(obj.MeetAddress1, 150) & ", MeetAddress2 = " & WC_Data.GetStringSQLValue(obj.MeetAddress2, 150) & ", MeetCity = " & WC_Data.GetStringSQLValue(obj.MeetCity, 100) & ", MeetState = " & WC_Data.GetStringSQLValue(obj.MeetState, 50) & ", MeetZip = " & WC_Data.GetStringSQLValue(obj.MeetZip, 20) & ", MeetZipExt = " & WC_Data.GetStringSQLValue(obj.MeetZipExt, 10) & " Where CommitteeID = " + obj.CommitteeID.ToString()

            Dim objData As WC_Data = InitializeDataAccessLayer()

            ' This is the same transaction choice as Insert: use Save's transaction when one is
            ' set, otherwise run alone.
            If TransactionConnection IsNot Nothing Then
                objData.ExecuteUpdateCommand(strSql, TransactionConnection, TransactionObject)
            Else
                objData.ExecuteUpdateCommand(strSql, Nothing, Nothing)
            End If

            objData.Dispose()

        Catch ex As Exception
            Throw ex
        End Try


    End Sub

    ''' <summary>
    ''' Removes object from database
    ''' </summary>
    ''' <param name="obj">Object to be removed</param>
    ''' <remarks>Do no changed since it is generated. Add additional logic to WC_CommitteeManagerPartial
    ''' class if additional logic is necessary</remarks>
    Public Sub Delete(obj As WC_Committee)

        Try

            ' Only CommitteeID is used, so a Delete needs nothing else filled in on the object.
            Dim strSql As String = "Delete From Committee Where CommitteeID = " + obj.CommitteeID.ToString()

            Dim objData As WC_Data = InitializeDataAccessLayer()

            If TransactionConnection IsNot Nothing Then
                objData.ExecuteDeleteCommand(strSql, TransactionConnection, TransactionObject)
            Else
                objData.ExecuteDeleteCommand(strSql, Nothing, Nothing)
            End If

            objData.Dispose()

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Save all objects based upon their object state.
    ''' </summary>
    ''' <param name="objCollection">Represents a collection of objects</param>
    Public Sub Save(ByVal objCollection As List(Of WC_Committee))
        ' Save builds its own WC_Data and opens the connection itself, because a transaction can
        ' only begin on an open connection.
        Dim objData As WC_Data = InitializeDataAccessLayer()
        objData.Connection.Open()

        ' All inserts, updates and deletes in the batch share this one transaction at the
        ' ReadUncommitted isolation level.
        Dim objTransaction As SqlClient.SqlTransaction = objData.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)

        Try

            ' Setting the inherited TransactionConnection and TransactionObject is what makes
            ' Insert, Update and Delete run their commands on this connection and transaction.
            TransactionConnection = objData.Connection
            TransactionObject = objTransaction

            'process each record
            For Each obj As WC_Committee In objCollection

                ' An ID of 0 overrides the stored state. For example, an object marked Modified
                ' with CommitteeID 0 is inserted, not updated.
                If obj.CommitteeID = 0 Then
                    obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added
                End If

                ' An Unchanged item, or any state not listed here, gets no database call.
                Select Case obj.ObjectCollectionState
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Added
                        Insert(obj)
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Modified
                        Update(obj)
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Removed
                        Delete(obj)
                End Select

            Next

            ' The commit happens only after every item has been processed. If the third of five
            ' items throws, the first two writes are rolled back with the rest.
            objTransaction.Commit()

            ' States are reset only after a successful commit. Removed items are also set to
            ' Unchanged but stay in the caller's list.
            For Each obj As WC_Committee In objCollection
                obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Unchanged
            Next


        Catch ex As Exception

            ' RollBackTransaction receives both the transaction and the exception that ended the
            ' loop.
            WC_SQLTransaction.RollBackTransaction(objTransaction, ex)

        Finally
            ' objData is disposed on both the commit path and the rollback path.
            objData.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Retrieve a collection of objects from the database
    ''' </summary>
    ''' <returns>Collection of objects</returns>
    ''' <param name="CommitteeIDs">The comma seperated list of object primary keys to load.</param>
    ''' <remarks>Do no changed since it is generated. Add additional logic to WC_CommitteeManagerPartial
    ''' class if additional logic is necessary</remarks>
    Public Function GetCommitteeList(ByVal CommitteeIDs As List(Of Integer)) As List(Of WC_Committee)

        ' The list starts empty, so the result is empty when no IDs are passed or no rows match.
        Dim objGeneratedList As New List(Of WC_Committee)

        Dim objData As WC_Data = InitializeDataAccessLayer()

        Try


            ' Skipping the query for an empty list avoids running "in ()", which is not valid SQL.
            If CommitteeIDs.Count > 0 Then

                ' The IDs are joined by the list helper to form the In list. The database returns
                ' each matching row once even if an ID appears twice, and row order is set by the
                ' database, not by the order of the input list.
                Dim strSql As String = "Select * From Committee Where CommitteeID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(CommitteeIDs, False) & ")"

                objData.OpenDataReader(strSql, CommandType.Text, Nothing)

                While objData.DataReader.Read()

                    Dim obj As WC_Committee = New WC_Committee

                    MapDataReaderToObject(objData.DataReader, obj)

                    ' This runs after mapping, so the stored original values are the ones just
                    ' read from the row.
                    obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()

                    objGeneratedList.Add(obj)

                End While

                objData.CloseDataReader()

            End If

        Catch ex As Exception
            Throw ex
        Finally
            objData.Dispose()
        End Try

        Return objGeneratedList

    End Function

    ''' <summary>
    ''' Retrieve object from database based upon 
    ''' Primary Key
    ''' </summary>
    ''' <param name="CommitteeID">The primary key</param>
    ''' <returns>Object based upon search creteria</returns>
    ''' <remarks>Do no changed since it is generated. Add additional logic to WC_CommitteeManagerPartial
    ''' class if additional logic is necessary</remarks>
    Public Function GetCommittee(CommitteeID As Integer) As WC_Committee

        ' The object is created before the query runs. If no row matches, the caller gets this
        ' object with none of its values filled from the database.
        Dim obj As New WC_Committee


        Dim objData As WC_Data = InitializeDataAccessLayer()

        Try


            Dim strSql As String = "Select * From Committee Where CommitteeID =" & CommitteeID.ToString

            objData.OpenDataReader(strSql, CommandType.Text, Nothing)

            ' Matching on the key returns at most one row for a unique CommitteeID. If more rows
            ' came back, the last one mapped would decide the result.
            While objData.DataReader.Read()

                MapDataReaderToObject(objData.DataReader, obj)

                obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()

            End While

            ' The reader is closed before Finally disposes the data-access object.
            objData.CloseDataReader()

        Catch ex As Exception
            Throw ex
        Finally
            objData.Dispose()
        End Try

        Return (obj)

    End Function

    ''' <summary>
    ''' Maps data from data reader to object
    ''' </summary>
    ''' <param name="DataReader">SQLDataReader object</param>
    ''' <param name="obj">Entity object</param>
    ''' <remarks>Do no changed since it is generated. Add additional logic to WC_CommitteeManagerPartial
    ''' class if additional logic is necessary</remarks>
    Public Sub MapDataReaderToObject(ByVal DataReader As SqlClient.SqlDataReader, ByVal obj As WC_Committee)

        ' Each property is set only when its column is in the reader. A query that selects fewer
        ' columns leaves the other properties as they were.
        If WC_Data.DataReaderHasColumn("CommitteeID", DataReader) = True Then
            ' CommitteeID is set only here when reading, while Insert and Update never write it as
            ' a column value.
            obj.CommitteeID = CType(WC_Data.GetDataReaderItemValue("CommitteeID", DataReader), Integer)
        End If
        If WC_Data.DataReaderHasColumn("AffCode", DataReader) = True Then
            obj.AffCode = CType(WC_Data.GetDataReaderItemValue("AffCode", DataReader), System.String)
        End If
        If WC_Data.DataReaderHasColumn("CommitteeType", DataReader) = True Then
            obj.CommitteeType = CType(WC_Data.GetDataReaderItemValue("CommitteeType", DataReader), System.String)
        End If
        If WC_Data.DataReaderHasColumn("Name", DataReader) = True Then
            obj.Name = CType(WC_Data.GetDataReaderItemValue("Name", DataReader), System.String)
        End If
        If WC_Data.DataReaderHasColumn("Descr", DataReader) = True Then
            obj.Descr = CType(WC_Data.GetDataReaderItemValue("Descr", DataReader), System.String)
        End If
        If WC_Data.DataReaderHasColumn("Active", DataReader) = True Then
            obj.Active = CType(WC_Data.GetDataReaderItemValue("Active", DataReader), System.Boolean)
        End If
        If WC_Data.DataReaderHasColumn("OnGoing", DataReader) = True Then
            obj.OnGoing = CType(WC_Data.GetDataReaderItemValue("OnGoing", DataReader), System.Boolean)
        End If
        If WC_Data.DataReaderHasColumn("StartDate", DataReader) = True Then
            ' StartDate and EndDate are cast straight to DateTime, so the value must arrive from
            ' GetDataReaderItemValue as something CType can convert to a date.
            obj.StartDate = CType(WC_Data.GetDataReaderItemValue("StartDate", DataReader), System.DateTime)
        End If
        If WC_Data.DataReaderHasColumn("EndDate", DataReader) = True Then
            obj.EndDate = CType(WC_Data.GetDataReaderItemValue("EndDate", DataReader), System.DateTime)
        End If
        If WC_Data.DataReaderHasColumn("DateCreated", DataReader) = True Then
            obj.DateCreated = CType(WC_Data.GetDataReaderItemValue("DateCreated", DataReader), System.DateTime)
        End If
        If WC_Data.DataReaderHasColumn("DateChanged", DataReader) = True Then
            obj.DateChanged = CType(WC_Data.GetDataReaderItemValue("DateChanged", DataReader), System.DateTime)
        End If
        If WC_Data.DataReaderHasColumn("ChangedBy", DataReader) = True Then
            obj.ChangedBy = CType(WC_Data.GetDataReaderItemValue("ChangedBy", DataReader), System.String)
        End If
        If WC_Data.DataReaderHasColumn("AssignedTo", DataReader) = True Then
            obj.AssignedTo = CType(WC_Data.GetDataReaderItemValue("AssignedTo", DataReader), System.String)
        End If
        If WC_Data.DataReaderHasColumn("Notes", DataReader) = True Then
            obj.Notes = CType(WC_Data.GetDataReaderItemValue("Notes", DataReader), System.String)
        End If
        If WC_Data.DataReaderHasColumn("IsPublic", DataReader) = True Then
            ' IsPublic, like Active and OnGoing, is cast to Boolean and is written back by Insert
            ' and Update through GetBooleanSQLValue.
            obj.IsPublic = CType(WC_Data.GetDataReaderItemValue("IsPublic", DataReader), System.Boolean)
        End If
        If WC_Data.DataReaderHasColumn("MeetAddress1", DataReader) = True Then
            obj.MeetAddress1 = CType(WC_Data.GetDataReaderItemValue("MeetAddress1", DataReader), System.String)
        End If
        If WC_Data.DataReaderHasColumn("MeetAddress2", DataReader) = True Then
            obj.MeetAddress2 = CType(WC_Data.GetDataReaderItemValue("MeetAddress2", DataReader), System.String)
        End If
        If WC_Data.DataReaderHasColumn("MeetCity", DataReader) = True Then
            obj.MeetCity = CType(WC_Data.GetDataReaderItemValue("MeetCity", DataReader), System.String)
        End If
        If WC_Data.DataReaderHasColumn("MeetState", DataReader) = True Then
            obj.MeetState = CType(WC_Data.GetDataReaderItemValue("MeetState", DataReader), System.String)
        End If
        If WC_Data.DataReaderHasColumn("MeetZip", DataReader) = True Then
            obj.MeetZip = CType(WC_Data.GetDataReaderItemValue("MeetZip", DataReader), System.String)
        End If
        If WC_Data.DataReaderHasColumn("MeetZipExt", DataReader) = True Then
            ' MeetZipExt is mapped last, and its length of 10 in Insert and Update matches the
            ' same column.
            obj.MeetZipExt = CType(WC_Data.GetDataReaderItemValue("MeetZipExt", DataReader), System.String)
        End If

    End Sub

#End Region

End Class
