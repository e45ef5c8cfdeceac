' Persists and reads MemberType rows by building SQL text and running it through a WC_Data
' instance from InitializeDataAccessLayer. Insert, Update and Delete each run on their own unless
' TransactionConnection is set; in that case they join that connection and TransactionObject. Save
' sets both and then sends each item to one of those three methods according to its
' ObjectCollectionState. The read methods stream rows through MapDataReaderToObject and mark each
' result's current values as its original ones. GetMemberIconColor builds on
' GetMemberTypeByProfileID to turn a profile's member type flags into a single IconColor.
Imports System.Data.SqlClient
Imports WelviNo

#Const CUSTOM_DATA_MANAGER_ENABLED = "false"

#If CUSTOM_DATA_MANAGER_ENABLED = "false" Then
Public Class WC_MemberTypeManager
    Inherits WC_DataManagerBase
    
#Region " Insert, Update, Delete and Save "
    ''' <summary>
    ''' Inerts a new WC_MemberType object into the database.
    ''' </summary>
    ''' <param name="obj">The WC_MemberType object to insert.</param>
    Public Sub Insert(ByVal obj As WC_MemberType)
        ' Both timestamps are set to the current time before the SQL is built, so the inserted
        ' row's DateCreated and DateChanged come from here and not from any value the caller set.
        obj.DateCreated = DateTime.Now.ToString()
        obj.DateChanged = DateTime.Now.ToString()

        Try
            ' Text values go through GetStringSQLValue with length arguments of 50 for MemberType
            ' and 254 for MemberTypeDescr; dates go through GetDateSQLValue.
            Dim SQL As String = "Insert Into MemberType(" & _
                "MemberType, " & _
                "MemberTypeDescr, " & _
                "DateCreated, " & _
                "DateChanged" & _
                ")VALUES(" & _
                WC_Data.GetStringSQLValue(obj.MemberType, 50) & ", " & _
                WC_Data.GetStringSQLValue(obj.MemberTypeDescr, 254) & ", " & _
                WC_Data.GetDateSQLValue(obj.DateCreated) & ", " & _
                WC_Data.GetDateSQLValue(obj.DateChanged) & _
                ")"

            Dim objData As WC_Data = InitializeDataAccessLayer()
            ' When Save has set a connection and transaction, the command runs on them so it is
            ' committed together with the rest of the batch; otherwise it runs on its own.
            If Not Me.TransactionConnection Is Nothing Then
                ' The value returned by ExecuteInsertCommand becomes the object's ID, which Update
                ' and Delete later use to find the row.
                obj.ID = objData.ExecuteInsertCommand(SQL, Me.TransactionConnection, Me.TransactionObject)
            Else
                obj.ID = objData.ExecuteInsertCommand(SQL)
            End If
            objData.Dispose()

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Updates a currently existing WC_MemberType object in the database.
    ''' </summary>
    ''' <param name="obj">The WC_MemberType object to update.</param>
    Public Sub Update(ByVal obj As WC_MemberType)
        ' Only DateChanged is refreshed; DateCreated is written back as the object holds it, so an
        ' object loaded through MapDataReaderToObject keeps its stored creation time.
        obj.DateChanged = DateTime.Now.ToString()

        Try
            ' The row is matched on obj.ID alone, so an object whose ID is 0 or absent from the
            ' table matches no row.
            Dim SQL As String = "Update MemberType Set " & _
                 "MemberType = " & WC_Data.GetStringSQLValue(obj.MemberType, 50) & ", " & _
                "MemberTypeDescr = " & WC_Data.GetStringSQLValue(obj.MemberTypeDescr, 254) & ", " & _
                "DateCreated = " & WC_Data.GetDateSQLValue(obj.DateCreated) & ", " & _
                "DateChanged = " & WC_Data.GetDateSQLValue(obj.DateChanged) & _
                " Where ID = " & obj.ID.ToString

            Dim objData As WC_Data = InitializeDataAccessLayer()
            If Not Me.TransactionConnection Is Nothing Then
                objData.ExecuteUpdateCommand(SQL, Me.TransactionConnection, Me.TransactionObject)
            Else
                objData.ExecuteUpdateCommand(SQL)
            End If
            objData.Dispose()

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Deletes a currently existing WC_MemberType from the database.
    ''' </summary>
    ''' <param name="obj">The WC_MemberType object to delete.</param>
    Public Sub Delete(ByVal obj As WC_MemberType)

        Try
            ' Only ID is used; none of the object's other properties affect which row is deleted.
            Dim SQL As String = "Delete From MemberType Where ID = " & obj.ID.ToString

            Dim objData As WC_Data = InitializeDataAccessLayer()
            If Not Me.TransactionConnection Is Nothing Then
                objData.ExecuteDeleteCommand(SQL, Me.TransactionConnection, Me.TransactionObject)
            Else
                objData.ExecuteDeleteCommand(SQL)
            End If
            objData.Dispose()

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Saves a collection of WC_MemberType objects to the database.
    ''' </summary>
    ''' <param name="objCollection">The collection of WC_MemberType objecst to save</param>
    Public Sub Save(ByVal objCollection As List(Of WC_MemberType))
        Dim objData As WC_Data = InitializeDataAccessLayer()
        ' The connection is opened before the transaction starts because BeginTransaction needs an
        ' open connection.
        objData.Connection.Open()

        ' A single transaction covers the whole list, and one Commit after the loop applies every
        ' insert, update and delete together.
        Dim objTransaction As SqlTransaction = objData.Connection.BeginTransaction(Data.IsolationLevel.ReadUncommitted)

        Try
            ' Make the data manager use the specified connection and current transaction.
            ' This makes the data manager participate in the specified transaction.
            Me.TransactionConnection = objData.Connection
            Me.TransactionObject = objTransaction

            For Each obj In objCollection
                ' An ID of 0 means the row was never inserted, so the item is forced to Added
                ' whatever state it carried; for example an item marked Modified with ID 0 is
                ' inserted, not updated.
                If obj.ID = 0 Then
                    ' This is just a safety catch in case the ObjectCollectionState was incorrectly set.
                    obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added
                End If

                ' Items in any other state, such as Unchanged, fall through the Select Case and
                ' are skipped.
                Select Case obj.ObjectCollectionState
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Added
                        Insert(obj)
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Modified
                        Update(obj)
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Removed
                        Delete(obj)
                End Select
            Next

            objTransaction.Commit()

            ' Reset the ObjectCollectionState so that all objects are left in an UnModified state.
            For Each obj In objCollection
                obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Unchanged
            Next

        Catch ex As Exception
            ' A failure in any item or in Commit ends up here, and both the transaction and the
            ' exception are passed to WC_SQLTransaction.RollBackTransaction.
            WC_SQLTransaction.RollBackTransaction(objTransaction, ex)

        Finally
            ' Runs on both paths, after Commit or after the rollback call.
            objData.Dispose()
        End Try
    End Sub

    ' Get list of all available member types
    Public Function GetMemberTypes() As List(Of WC_MemberType)
        Dim objCollection As New List(Of WC_MemberType)
        Dim objData As WC_Data = Me.InitializeDataAccessLayer
        Try
            ' Returns every row, ordered by the MemberType text and not by ID.
            Dim SQL As String = "Select * From MemberType ORDER BY MemberType"
            
            ' Retrieve the data
            objData.OpenDataReader(SQL, CommandType.Text)

            While objData.DataReader.Read
                Dim obj As New WC_MemberType
                MapDataReaderToObject(objData.DataReader, obj)
                ' Marks the values just loaded as the object's original values, so the object
                ' starts out matching what the database holds.
                obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                objCollection.Add(obj)
            End While
            objData.CloseDataReader()
        Catch oExcep As Exception
            Throw oExcep
        Finally
            objData.Dispose()
        End Try

        Return objCollection
    End Function

    ' Get list of member types
    Public Function GetMemberTypeList(ByVal IDs As List(Of Integer)) As List(Of WC_MemberType)
        Dim objCollection As New List(Of WC_MemberType)
        Dim objData As WC_Data = Me.InitializeDataAccessLayer
        ' A Nothing argument is treated as an empty list, so the method returns an empty result
        ' and does not fail.
        If (IDs Is Nothing) Then
            IDs = New List(Of Integer)
        End If
        ' Duplicates and IDs of 0 or less are removed before the query; for example {3, 3, 0, -1,
        ' 7} becomes {3, 7}.
        IDs = (From id As Integer In IDs.Distinct Where id > 0).ToList
        Try
            ' If no usable ID remains, no query runs and the empty list is returned.
            If IDs.Count > 0 Then


                ' Results come back in MemberType order, not in the order of the IDs, and IDs that
                ' have no row are simply absent.
                Dim SQL As String = "Select * From MemberType Where ID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(IDs) & ") ORDER BY MemberType"
                

                ' Retrieve the data
                objData.OpenDataReader(SQL, CommandType.Text)

                While objData.DataReader.Read
                    Dim obj As New WC_MemberType
                    MapDataReaderToObject(objData.DataReader, obj)
                    obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    objCollection.Add(obj)
                End While
                objData.CloseDataReader()
            End If
        Catch oExcep As Exception
            Throw oExcep
        Finally
            objData.Dispose()
        End Try

        Return objCollection
    End Function

    ' Get a member type object corresponding to the profile
    Public Function GetMemberTypeByProfileID(ByVal ProfileID As Integer) As WC_MemberType
        Dim obj As New WC_MemberType        
        Dim objData As WC_Data = Me.InitializeDataAccessLayer
        Try
            ' MemberType is linked to Profile by matching its MemberType text to
            ' Profile.CustStatus. Because the Where clause filters on Profile.ProfileID, only
            ' member types with a matching profile are returned, and Top 1 keeps at most one of
            ' them.
            Dim SQL As String = "Select Top 1 * From MemberType Left Outer Join Profile On MemberType.MemberType = Profile.CustStatus Where Profile.ProfileID = " & ProfileID.ToString

            objData.OpenDataReader(SQL, CommandType.Text)

            ' If no row matches, the loop body never runs and the newly constructed WC_MemberType
            ' is returned instead of Nothing.
            While objData.DataReader.Read
                MapDataReaderToObject(objData.DataReader, obj)
                obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
            End While
            objData.CloseDataReader()
        Catch oExcep As Exception
            Throw oExcep

        Finally
            objData.Dispose()
        End Try

        Return obj
    End Function


    ' Get the member icon color for the profile's membership type
    Public Function GetMemberIconColor(ByVal ProfileID As Integer) As WC_MemberType.IconColor

        Dim color As WC_MemberType.IconColor = Nothing

        Dim mt As New WC_MemberType
        ' GetMemberTypeByProfileID always returns an object, so the flag checks below need no
        ' Nothing test.
        mt = GetMemberTypeByProfileID(ProfileID)

        ' The flags are checked in a fixed order (Blue, Green, Purple, Yellow) and the first true
        ' one wins. For example, a type with both Green and Yellow set yields Green, and a type
        ' with none set yields None.
        If mt.MemberIconBlue Then
            color = WC_MemberType.IconColor.Blue
        ElseIf mt.MemberIconGreen Then
            color = WC_MemberType.IconColor.Green
        ElseIf mt.MemberIconPurple Then
            color = WC_MemberType.IconColor.Purple
        ElseIf mt.MemberIconYellow Then
            color = WC_MemberType.IconColor.Yellow
        Else
            color = WC_MemberType.IconColor.None
        End If

        Return color

    End Function


#End Region

#Region " MapDataReaderToObject "
    ''' <summary>
    ''' Fills a WC_MemberType object using a Sql DataReader
    ''' </summary>
    ''' <param name="DataReader">The SqlDataReader containing the record to insert into the WC_MemberType object.</param>
    ''' <param name="obj">A pre-existing instance of a WC_MemberType object.</param>
    Public Sub MapDataReaderToObject(ByVal DataReader As SqlDataReader, ByVal obj As WC_MemberType)
        ' A property is set only when its column exists in the reader, so the same method serves
        ' both SELECT * on MemberType and the query joined with Profile; columns that are absent
        ' leave the object's existing values unchanged.
        If WC_Data.DataReaderHasColumn("ID", DataReader) = True Then
            obj.ID = CInt(WC_Data.GetDataReaderItemValue("ID", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("MemberType", DataReader) = True Then
            obj.MemberType = CStr(WC_Data.GetDataReaderItemValue("MemberType", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("MemberTypeDescr", DataReader) = True Then
            obj.MemberTypeDescr = CStr(WC_Data.GetDataReaderItemValue("MemberTypeDescr", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("DateCreated", DataReader) = True Then
            obj.DateCreated = CDate(WC_Data.GetDataReaderItemValue("DateCreated", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("DateChanged", DataReader) = True Then
            obj.DateChanged = CDate(WC_Data.GetDataReaderItemValue("DateChanged", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("MemberIconBlue", DataReader) = True Then
            obj.MemberIconBlue = CBool(WC_Data.GetDataReaderItemValue("MemberIconBlue", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("MemberIconGreen", DataReader) = True Then
            obj.MemberIconGreen = CBool(WC_Data.GetDataReaderItemValue("MemberIconGreen", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("MemberIconPurple", DataReader) = True Then
            obj.MemberIconPurple = CBool(WC_Data.GetDataReaderItemValue("MemberIconPurple", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("MemberIconYellow", DataReader) = True Then
            obj.MemberIconYellow = CBool(WC_Data.GetDataReaderItemValue("MemberIconYellow", DataReader))
        End If
    End Sub
#End Region

End Class
#End If
