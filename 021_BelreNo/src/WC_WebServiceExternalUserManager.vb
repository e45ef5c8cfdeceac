''' <summary>
''' Persists WebServiceExternalUser objects to the WebServiceExternalUsers table through a WC_Data
''' instance from InitializeDataAccessLayer. Insert, Update and Delete build SQL text with values
''' passed through WC_Data.GetStringSQLValue at the column limits 50 and 254, and they can join a
''' caller's connection and transaction. Save drives those three from each object's collection state
''' inside one transaction, then marks every object Unchanged after the commit. Loading maps
''' whatever columns the reader returns, and IsValidUser runs a parameterized count query.
''' </summary>
Public Class WC_WebServiceExternalUserManager
    Inherits WC_DataManagerBase

#Region "Instance Methods"

    Public Sub Insert(ByVal obj As WelviNo.WC_WebServiceExternalUser, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        Try

            Dim strSQL As String =
                "Insert Into WebServiceExternalUsers(" &
                "Username, " &
                "PassKey" &
                ")" &
                "VALUES(" &
                WC_Data.GetStringSQLValue(obj.Username, 50) & ", " &
                WC_Data.GetStringSQLValue(obj.PassKey, 254) & ")"

            Dim wcdata As WC_Data = InitializeDataAccessLayer()
            ' Passing the caller's connection and transaction lets Save group many inserts into
            ' one unit that commits or rolls back together.
            If TransactionConnection IsNot Nothing Then
                ' The value returned by ExecuteInsertCommand becomes obj.ID, so a later Update or
                ' Delete of this object targets the new row.
                obj.ID = wcdata.ExecuteInsertCommand(strSQL, TransactionConnection, TransactionObject)
            Else
                obj.ID = wcdata.ExecuteInsertCommand(strSQL, Nothing, Nothing)
            End If


            wcdata.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Sub Update(ByVal obj As WelviNo.WC_WebServiceExternalUser, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        Try

            Dim strSQL As String =
                    "Update WebServiceExternalUsers " &
                    "Set Username = " & WC_Data.GetStringSQLValue(obj.Username, 50) & ", " &
                    "PassKey = " & WC_Data.GetStringSQLValue(obj.PassKey, 254) & " " &
                    "Where ID = " & obj.ID.ToString()

            Dim wcdata As WC_Data = InitializeDataAccessLayer()
            If TransactionConnection IsNot Nothing Then
                wcdata.ExecuteUpdateCommand(strSQL, TransactionConnection, TransactionObject)
            Else
                wcdata.ExecuteUpdateCommand(strSQL, Nothing, Nothing)
            End If


            wcdata.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Sub Delete(ByVal obj As WelviNo.WC_WebServiceExternalUser, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        Try

            Dim strSQL As String =
                    "Delete From WebServiceExternalUsers " &
                    "Where ID = " & obj.ID.ToString()

            Dim wcdata As WC_Data = InitializeDataAccessLayer()
            If TransactionConnection IsNot Nothing Then
                wcdata.ExecuteDeleteCommand(strSQL, TransactionConnection, TransactionObject)
            Else
                wcdata.ExecuteDeleteCommand(strSQL, Nothing, Nothing)
            End If


            wcdata.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Sub Save(ByVal objCollection As List(Of WelviNo.WC_WebServiceExternalUser))
        Dim wcData As WC_Data = InitializeDataAccessLayer()
        wcData.Connection.Open()
        ' Every statement in the batch shares this connection and transaction at ReadUncommitted
        ' isolation.
        Dim myTrans As SqlClient.SqlTransaction = wcData.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)
        Try
            For Each obj As WelviNo.WC_WebServiceExternalUser In objCollection
                ' An ID of 0 forces the Added state whatever state was set, so an unsaved object
                ' flagged Modified is inserted rather than updated.
                If obj.ID = 0 Then
                    obj.ObjectCollectionState = WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Added
                End If
                ' Objects in any other state, such as Unchanged, produce no statement.
                Select Case obj.ObjectCollectionState
                    Case WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Added
                        Insert(obj, wcData.Connection, myTrans)
                    Case WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Modified
                        Update(obj, wcData.Connection, myTrans)
                    Case WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Removed
                        Delete(obj, wcData.Connection, myTrans)
                End Select
            Next
            ' The commit comes only after every object has been processed, and states are reset
            ' only after the commit, so a failure leaves the objects' states as they were for
            ' another attempt.
            myTrans.Commit()
            For Each obj As WelviNo.WC_WebServiceExternalUser In objCollection
                ''once all objects have been saved to the database 
                ''set their state so no update are preformed on saved objects
                obj.ObjectCollectionState = WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Unchanged
            Next
        Catch ex As Exception
            ' Any failure in the loop or the commit is handed, with its exception, to
            ' WC_SQLTransaction.RollBackTransaction.
            WC_SQLTransaction.RollBackTransaction(myTrans, ex)
        Finally
            wcData.Dispose()
        End Try
    End Sub

#End Region

#Region "Class Methods"

    Public Function GetWebServiceExternalUsersList(ByVal IDs As List(Of Integer)) As List(Of WelviNo.WC_WebServiceExternalUser)
        Dim objCollection As New List(Of WelviNo.WC_WebServiceExternalUser)
        Dim wcData As WC_Data = InitializeDataAccessLayer()
        Try

            ' An empty ID list returns an empty collection without touching the database, which
            ' also avoids building an empty IN () clause.
            If IDs.Count > 0 Then
                Dim strSQL As String = "Select * " &
                                       "From WebServiceExternalUsers " &
                                       "Where ID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(IDs, False) & ")"
                wcData.OpenDataReader(strSQL, CommandType.Text, Nothing)
                Do While wcData.DataReader.Read
                    Dim obj As New WelviNo.WC_WebServiceExternalUser()
                    MapDataReaderToObject(wcData.DataReader, obj)
                    ' Marking the loaded values as the originals lets later change tracking
                    ' compare edits against what was read.
                    obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    objCollection.Add(obj)
                Loop
                wcData.CloseDataReader()
            End If

        Catch ex As Exception
            Throw ex
        Finally
            wcData.Dispose()
        End Try

        Return objCollection
    End Function

    Public Sub MapDataReaderToObject(ByVal DataReader As SqlClient.SqlDataReader, ByVal obj As WelviNo.WC_WebServiceExternalUser)
        ' Each property is set only when its column is present, so a narrower SELECT leaves the
        ' other properties at their current values.
        If WC_Data.DataReaderHasColumn("ID", DataReader) = True Then obj.ID = WC_Data.GetDataReaderItemValue("ID", DataReader)
        If WC_Data.DataReaderHasColumn("Username", DataReader) = True Then obj.Username = WC_Data.GetDataReaderItemValue("Username", DataReader)
        If WC_Data.DataReaderHasColumn("PassKey", DataReader) = True Then obj.PassKey = WC_Data.GetDataReaderItemValue("PassKey", DataReader)
    End Sub

    Public Shared Function IsValidUser(ByVal UserName As String, ByVal PassKey As String) As Boolean
        Dim result As Boolean = False

        Try
            Dim wcdata As WC_Data = New WC_Data("")

            ' Inactive users and blank usernames never count, so an empty username with any pass
            ' key returns False.
            Dim strSQL As String = "Select Count(*) From WebServiceExternalUsers Where Inactive = 0 And Username <> '' And Username = @Username AND PassKey = @PassKey"

            Using cmd As New SqlClient.SqlCommand(strSQL, wcdata.Connection)
                cmd.CommandType = CommandType.Text
                ' The inputs are cut to the same lengths of 50 and 254 that Insert and Update use
                ' when storing these columns.
                cmd.Parameters.AddWithValue("@Username", Left(UserName, 50))
                cmd.Parameters.AddWithValue("@PassKey", Left(PassKey, 254))
                If wcdata.Connection.State <> ConnectionState.Open Then wcdata.Connection.Open()
                Using reader As SqlClient.SqlDataReader = cmd.ExecuteReader()
                    Do While reader.Read
                        ' Any count above zero means True, so duplicate matching rows still give a
                        ' single True result.
                        If reader.GetInt32(0) > 0 Then result = True
                    Loop
                    reader.Close()
                End Using
            End Using
            wcdata.Dispose()

        Catch ex As Exception
            Throw ex
        End Try

        Return result
    End Function

#End Region

End Class
