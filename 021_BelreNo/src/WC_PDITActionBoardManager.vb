' Loads and saves action-board rows in the PDITActionBoard table by building SQL text from object
' properties and running it through WC_Data. Insert, Update and Delete each run one statement,
' either on their own connection or on a connection and transaction passed in by the caller. Save
' uses that option to apply a whole list of changes in one transaction. The read methods either
' map rows onto WC_PDITActionBoard objects through MapDataReaderToObject or return a DataTable
' joined to Users for the username. Objects that Save has written, and objects loaded by
' GetPDITActionBoardList, are left in a baseline state for later change tracking.
Imports System.Data.SqlClient
Imports System.Linq
Imports WelviNo

Public Class WC_PDITActionBoardManager
    Inherits WC_DataManagerBase

#Region "CRUD"
    Public Sub Insert(ByVal obj As WC_PDITActionBoard, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)
        ' The creation stamp is set here on every insert, so any DateCreated the caller set
        ' beforehand is overwritten.
        obj.DateCreated = DateTime.Now.ToString

        Try

            ' String and date values pass through WC_Data helpers to be formatted as SQL literals,
            ' while the numeric fields are added directly with ToString; the column list and the
            ' VALUES list must stay in the same order.
            Dim sql As String = "Insert Into PDITActionBoard" & _
            "(" & _
            "Status, Notes, TargetedClientCount, IncidentCount, Started, DateStarted, Completed, DateCompleted, Usernum, DateCreated, DateUpdated, ParentActionBoardID, Action" & _
            ")" & _
            "VALUES" & _
            "(" & _
                  WC_Data.GetStringSQLValue(obj.Status) & ", " & _
                  WC_Data.GetStringSQLValue(obj.Notes) & ", " & _
                  obj.TargetedClientCount.ToString & ", " & _
                  obj.IncidentCount.ToString & ", " & _
                  WC_Data.GetBooleanSQLValue(obj.Started) & ", " & _
                  WC_Data.GetDateSQLValue(obj.DateStarted) & ", " & _
                  WC_Data.GetBooleanSQLValue(obj.Completed) & ", " & _
                  WC_Data.GetDateSQLValue(obj.DateCompleted) & ", " & _
                  obj.Usernum.ToString & ", " & _
                  WC_Data.GetDateSQLValueWithTime(obj.DateCreated) & ", " & _
                  WC_Data.GetDateSQLValue(obj.DateUpdated) & ", " & _
                  obj.ParentActionBoardID.ToString & ", " & _
                  WC_Data.GetStringSQLValue(obj.Action) & ")"

            Dim objData As New WC_Data("")
            'Run Query
            If TransactionConnection IsNot Nothing Then
                ' The value returned by ExecuteInsertCommand is stored as the object's key, so the
                ' same object can be updated or deleted later.
                obj.PDITActionBoardID = objData.ExecuteInsertCommand(sql, TransactionConnection, TransactionObject)
            Else
                obj.PDITActionBoardID = objData.ExecuteInsertCommand(sql, Nothing, Nothing)
            End If

            objData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Sub Update(ByVal obj As WC_PDITActionBoard, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)
        Try

            ' Every column is rewritten, including DateCreated, so the object must hold the full
            ' current row; DateUpdated is written as given and is not stamped here.
            Dim sql As String = "Update PDITActionBoard Set " & _
            "Status = " & WC_Data.GetStringSQLValue(obj.Status) & ", " & _
            "Notes = " & WC_Data.GetStringSQLValue(obj.Notes) & ", " & _
            "TargetedClientCount = " & obj.TargetedClientCount.ToString & ", " & _
            "IncidentCount = " & obj.IncidentCount.ToString & ", " & _
            "Started = " & WC_Data.GetBooleanSQLValue(obj.Started) & ", " & _
            "DateStarted = " & WC_Data.GetDateSQLValue(obj.DateStarted) & ", " & _
            "Completed = " & WC_Data.GetBooleanSQLValue(obj.Completed) & ", " & _
            "DateCompleted = " & WC_Data.GetDateSQLValue(obj.DateCompleted) & ", " & _
            "Usernum = " & obj.Usernum.ToString & ", " & _
            "DateCreated = " & WC_Data.GetDateSQLValueWithTime(obj.DateCreated) & ", " & _
            "DateUpdated = " & WC_Data.GetDateSQLValue(obj.DateUpdated) & ", " & _
            "ParentActionBoardID = " & obj.ParentActionBoardID.ToString & ", " & _
            "Action = " & WC_Data.GetStringSQLValue(obj.Action) & " " & _
            "Where PDITActionBoardID = " & obj.PDITActionBoardID.ToString

            Dim objData As New WC_Data("")
            'Run Query
            If TransactionConnection IsNot Nothing Then
                objData.ExecuteUpdateCommand(sql, TransactionConnection, TransactionObject)
            Else
                objData.ExecuteUpdateCommand(sql, Nothing, Nothing)
            End If
            objData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Sub Delete(ByVal obj As WC_PDITActionBoard, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)
        Try
            ' Only the key is used to find the row; the other property values play no part.
            Dim sql As String = "Delete From PDITActionBoard Where PDITActionBoardID = " & obj.PDITActionBoardID.ToString
            Dim objData As New WC_Data("")
            'Run Query
            If TransactionConnection IsNot Nothing Then
                objData.ExecuteDeleteCommand(sql, TransactionConnection, TransactionObject)
            Else
                objData.ExecuteDeleteCommand(sql, Nothing, Nothing)
            End If
            objData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Writes every item in the list on one connection inside a single transaction, so the changes
    ''' are committed together.
    ''' </summary>
    Public Sub Save(ByVal objCollection As List(Of WC_PDITActionBoard))
        Dim objData As New WC_Data("")
        objData.Connection.Open()
        Dim transaction As SqlTransaction = objData.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)

        Try
            For Each objPDITActionBoard As WC_PDITActionBoard In objCollection

                ' An item that has never been given a key is treated as new and inserted, whatever
                ' its current state.
                If objPDITActionBoard.PDITActionBoardID = Nothing Then
                    objPDITActionBoard.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added
                End If

                ' Items in any state other than Added, Modified or Removed match no case and are
                ' left untouched.
                Select Case objPDITActionBoard.ObjectCollectionState
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Added
                        Insert(objPDITActionBoard, objData.Connection, transaction)
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Modified
                        Update(objPDITActionBoard, objData.Connection, transaction)
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Removed
                        Delete(objPDITActionBoard, objData.Connection, transaction)
                End Select

            Next

            ' Commit runs only after every statement has succeeded; any exception in the loop
            ' skips it and goes to the rollback handler.
            transaction.Commit()

            ' States are reset to Unchanged only after a successful commit, so after a failure the
            ' items keep their pending states.
            For Each objPDITActionBoard In objCollection
                objPDITActionBoard.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Unchanged
            Next

        Catch ex As Exception
            ' The rollback and the handling of the exception are passed to WC_SQLTransaction.
            WC_SQLTransaction.RollBackTransaction(transaction, ex)

        Finally
            objData.Dispose()
        End Try

    End Sub
#End Region

#Region "Custom Retrieval"
    Public Function GetPDITActionBoardList(ByVal PDITActionBoardIDs As List(Of Integer)) As List(Of WC_PDITActionBoard)
        Dim PDITActionBoardList As New List(Of WC_PDITActionBoard)
        Dim objData As New WC_Data("")

        Try
            ' If the ID list is empty, no query is run and an empty list is returned.
            If PDITActionBoardIDs.Count > 0 Then
                ' The IDs are joined into a single IN clause, so one query fetches every requested
                ' row; IDs with no matching row are simply missing from the result.
                Dim strSQL As String = "Select * From PDITActionBoard Where PDITActionBoardID in (" & _
                                       WC_ListHelper.ConvertListToCommaSeperatedString(PDITActionBoardIDs, False) & _
                                       ")"

                objData.OpenDataReader(strSQL, CommandType.Text, Nothing)

                Do While objData.DataReader.Read
                    Dim objPDITActionBoard As New WC_PDITActionBoard
                    'Populate Properties
                    MapDataReaderToObject(objData.DataReader, objPDITActionBoard)
                    'Set Original Properties
                    objPDITActionBoard.SetCurrentObjectValuesAsObjectOriginalPropertyValues()

                    'Add returned object to list
                    PDITActionBoardList.Add(objPDITActionBoard)
                Loop

                objData.CloseDataReader()
            End If
        Catch ex As Exception
            Throw ex
        Finally
            objData.Dispose()
        End Try

        Return PDITActionBoardList
    End Function

    ''' <summary>
    ''' Each property is copied only when the reader has that column, so the same mapper works for
    ''' partial or joined selects; properties whose column is absent keep their existing values.
    ''' </summary>
    Public Shared Sub MapDataReaderToObject(ByVal DataReader As SqlDataReader, ByVal obj As WC_PDITActionBoard)
        If WC_Data.DataReaderHasColumn("PDITActionBoardID", DataReader) = True Then
            obj.PDITActionBoardID = WC_Data.GetDataReaderItemValue("PDITActionBoardID", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("Status", DataReader) = True Then
            obj.Status = WC_Data.GetDataReaderItemValue("Status", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("Notes", DataReader) = True Then
            obj.Notes = WC_Data.GetDataReaderItemValue("Notes", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("TargetedClientCount", DataReader) = True Then
            obj.TargetedClientCount = WC_Data.GetDataReaderItemValue("TargetedClientCount", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("IncidentCount", DataReader) = True Then
            obj.IncidentCount = WC_Data.GetDataReaderItemValue("IncidentCount", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("Started", DataReader) = True Then
            obj.Started = WC_Data.GetDataReaderItemValue("Started", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("DateStarted", DataReader) = True Then
            obj.DateStarted = WC_Data.GetDataReaderItemValue("DateStarted", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("Completed", DataReader) = True Then
            obj.Completed = WC_Data.GetDataReaderItemValue("Completed", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("DateCompleted", DataReader) = True Then
            obj.DateCompleted = WC_Data.GetDataReaderItemValue("DateCompleted", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("Usernum", DataReader) = True Then
            obj.Usernum = WC_Data.GetDataReaderItemValue("Usernum", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("DateCreated", DataReader) = True Then
            obj.DateCreated = WC_Data.GetDataReaderItemValue("DateCreated", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("DateUpdated", DataReader) = True Then
            obj.DateUpdated = WC_Data.GetDataReaderItemValue("DateUpdated", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("ParentActionBoardID", DataReader) = True Then
            obj.ParentActionBoardID = WC_Data.GetDataReaderItemValue("ParentActionBoardID", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("Action", DataReader) = True Then
            obj.Action = WC_Data.GetDataReaderItemValue("Action", DataReader)
        End If
    End Sub

    Public Function GetPDITActionBoardDataTableWithUsername() As DataTable
        Dim objDataTable As New DataTable
        Dim objData As New WC_Data("")

        Try
            ' A left outer join keeps boards whose Usernum has no matching user, with Username
            ' empty in those rows; results are sorted newest DateStarted first.
            Dim strSQL As String = "Select PDITActionBoard.*, Users.Username From PDITActionBoard Left Outer Join Users On PDITActionBoard.Usernum = Users.Usernum" & _
                                   " Order By PDITActionBoard.DateStarted Desc"

            Dim objDataAdapter As SqlDataAdapter = objData.GetDataAdapter(strSQL, Nothing, Nothing, CommandType.Text, Nothing)

            objDataAdapter.Fill(objDataTable)

            objData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try

        Return objDataTable
    End Function

    Public Function GetPDITActionBoardDataTableWithUsername(ByVal intPDITActionBoardID As Integer) As DataTable
        Dim objDataTable As New DataTable
        Dim objData As New WC_Data("")

        Try
            ' Same columns as the unfiltered overload, but limited to one board; the table is
            ' empty when no board has that ID.
            Dim strSQL As String = "Select PDITActionBoard.*, Users.Username From PDITActionBoard Left Outer Join Users On PDITActionBoard.Usernum = Users.Usernum" & _
                                   " Where PDITActionBoard.PDITActionBoardID = " & intPDITActionBoardID.ToString

            Dim objDataAdapter As SqlDataAdapter = objData.GetDataAdapter(strSQL, Nothing, Nothing, CommandType.Text, Nothing)

            objDataAdapter.Fill(objDataTable)

            objData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try

        Return objDataTable
    End Function
#End Region

End Class
