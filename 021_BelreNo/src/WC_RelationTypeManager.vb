' Stores and loads RelationType rows through a WC_Data instance created in each method. Insert,
' Update and Delete accept an optional connection and transaction as parameters and run inside
' them when a connection is given. Save uses those parameters to run a whole batch in one
' transaction. The read methods map rows through MapDataReaderToObject and record the loaded
' values as original values. GetEmployeeRealtionType chooses the employee relation by name and
' primary flag with fallbacks, and GetEmployerRealtionType and GetInverseRealtionType follow
' InvRelationTypeId to the paired relation type.
Imports System.Data
Imports System.Data.SqlClient
Imports WelviNo

Public Class WC_RelationTypeManager

    ''' <summary>
    ''' Stamps DateCreated and DateChanged with the current time before building the statement.
    ''' Round-tripping Date.Now through its default string drops the fractional seconds, so both
    ''' values hold whole seconds. The key returned by ExecuteInsertCommand is written back to
    ''' obj.RelationTypeId.
    ''' </summary>
    Public Sub Insert(obj As WC_RelationType, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)

        obj.DateCreated = CDate(Date.Now.ToString())
        obj.DateChanged = CDate(Date.Now.ToString())


        Try
            Dim SQLStatement As String = "Insert Into RelationType(RelationType, RelationDescr, InvRelationTypeId, InvRelationType, InvRelationDescr, DateCreated, DateChanged, PrimaryRelation, ViewMembersOnly)" _
                                       & "VALUES(" _
                                       & WC_Data.GetStringSQLValue(obj.RelationType, 50) & ", " _
                                       & WC_Data.GetStringSQLValue(obj.RelationDescr, 254) & ", " _
                                       & obj.InvRelationTypeId.ToString() & ", " _
                                       & WC_Data.GetStringSQLValue(obj.InvRelationType, 50) & ", " _
                                       & WC_Data.GetStringSQLValue(obj.InvRelationDescr, 254) & ", " _
                                       & WC_Data.GetDateSQLValueWithTime(obj.DateCreated) & ", " _
                                       & WC_Data.GetDateSQLValueWithTime(obj.DateChanged) & ", " _
                                       & WC_Data.GetBooleanSQLValue(obj.PrimaryRelation) & ", " _
                                       & WC_Data.GetBooleanSQLValue(obj.ViewMembersOnly) & ")"

            Dim DataAccessLayer As New WC_Data("")

            ' The supplied connection and transaction are used only when a connection is given.
            ' With no connection, any TransactionObject passed is ignored and Nothing is sent for
            ' both.
            If TransactionConnection IsNot Nothing Then
                obj.RelationTypeId = DataAccessLayer.ExecuteInsertCommand(SQLStatement, TransactionConnection, TransactionObject)
            Else
                obj.RelationTypeId = DataAccessLayer.ExecuteInsertCommand(SQLStatement, Nothing, Nothing)
            End If

            DataAccessLayer.Dispose()

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <param name="TransactionConnection">The database connection to use when processing within a transaction.</param>
    ''' <param name="TransactionObject">The transact to process the DML stament within.</param>
    Public Sub Update(obj As WC_RelationType, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        ' Only DateChanged is refreshed. DateCreated is written back exactly as obj holds it, so
        ' an object loaded by the read methods keeps its stored creation time.
        obj.DateChanged = CDate(Date.Now.ToString())

        Try
            ' Every column is overwritten from obj on the row matched by RelationTypeId.
            Dim SQLStatement As String = "Update RelationType" _
                                       & " Set RelationType = " & WC_Data.GetStringSQLValue(obj.RelationType, 50) _
                                       & ", RelationDescr = " & WC_Data.GetStringSQLValue(obj.RelationDescr, 254) _
                                       & ", InvRelationTypeId = " & obj.InvRelationTypeId.ToString() _
                                       & ", InvRelationType = " & WC_Data.GetStringSQLValue(obj.InvRelationType, 50) _
                                       & ", InvRelationDescr = " & WC_Data.GetStringSQLValue(obj.InvRelationDescr, 254) _
                                       & ", DateCreated = " & WC_Data.GetDateSQLValueWithTime(obj.DateCreated) _
                                       & ", DateChanged = " & WC_Data.GetDateSQLValueWithTime(obj.DateChanged) _
                                       & ", PrimaryRelation = " & WC_Data.GetBooleanSQLValue(obj.PrimaryRelation) _
                                       & ", ViewMembersOnly = " & WC_Data.GetBooleanSQLValue(obj.ViewMembersOnly) _
                                       & " Where RelationTypeId = " & obj.RelationTypeId.ToString()

            Dim DataAccessLayer As New WC_Data("")
            If TransactionConnection IsNot Nothing Then
                DataAccessLayer.ExecuteUpdateCommand(SQLStatement, TransactionConnection, TransactionObject)
            Else
                DataAccessLayer.ExecuteUpdateCommand(SQLStatement, Nothing, Nothing)
            End If
            DataAccessLayer.Dispose()

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Only obj.RelationTypeId is used to choose the row.
    ''' </summary>
    Public Sub Delete(obj As WC_RelationType, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)

        Try
            Dim SQLStatement As String = "Delete From RelationType Where RelationTypeId = " & obj.RelationTypeId.ToString()

            Dim DataAccessLayer As New WC_Data("")

            If TransactionConnection IsNot Nothing Then
                DataAccessLayer.ExecuteDeleteCommand(SQLStatement, TransactionConnection, TransactionObject)
            Else
                DataAccessLayer.ExecuteDeleteCommand(SQLStatement, Nothing, Nothing)
            End If

            DataAccessLayer.Dispose()

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Runs all adds, edits and removals in one transaction opened on this method's own connection.
    ''' </summary>
    Public Sub Save(objCollection As List(Of WC_RelationType))

        Dim DataAccessLayer As New WC_Data("")

        DataAccessLayer.Connection.Open()
        Dim SQLTransactionObject As SqlClient.SqlTransaction
        SQLTransactionObject = DataAccessLayer.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)
        Try


            For Each obj As WC_RelationType In objCollection
                ' A RelationTypeId of 0 forces the Added state, so an unsaved object is always
                ' inserted whatever state it was flagged with.
                If obj.RelationTypeId = 0 Then obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added

                Select Case obj.ObjectCollectionState
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Added
                        ' The connection and transaction are passed explicitly, so each statement
                        ' joins this transaction without any shared state on the class.
                        Insert(obj, DataAccessLayer.Connection, SQLTransactionObject)
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Modified
                        Update(obj, DataAccessLayer.Connection, SQLTransactionObject)
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Removed
                        Delete(obj, DataAccessLayer.Connection, SQLTransactionObject)
                End Select
            Next
            ' Objects are marked Unchanged only after a successful commit. On failure they keep
            ' their pending states, and RollBackTransaction receives the transaction and the
            ' exception.
            SQLTransactionObject.Commit()
            For Each obj As WC_RelationType In objCollection
                obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Unchanged
            Next
        Catch ex As Exception
            WC_SQLTransaction.RollBackTransaction(SQLTransactionObject, ex)
        Finally
            DataAccessLayer.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Returns every row with no ORDER BY, so the order is whatever the server produces. The
    ''' first-match searches in GetEmployeeRealtionType depend on this order.
    ''' </summary>
    Public Function GetRelationTypes() As List(Of WC_RelationType)

        Dim oList As New List(Of WC_RelationType)
        Dim DataAccessLayer As New WC_Data("")

        Try
            Dim SQLStatement As String = "Select * From RelationType "

            DataAccessLayer.OpenDataReader(SQLStatement, CommandType.Text, Nothing)

            While DataAccessLayer.DataReader.Read()
                Dim o As WC_RelationType = New WC_RelationType
                MapDataReaderToObject(DataAccessLayer.DataReader, o)
                o.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                oList.Add(o)
            End While
            DataAccessLayer.CloseDataReader()

        Catch ex As Exception
            Throw ex
        Finally
            DataAccessLayer.Dispose()
        End Try

        Return oList

    End Function
    ''' <summary>
    ''' Builds an IN list from the ids. An empty list skips the query and returns an empty list,
    ''' because "IN ()" is not valid SQL.
    ''' </summary>
    Public Function GetRelationTypeList(RelationTypeIds As List(Of Integer)) As List(Of WC_RelationType)

        Dim oList As New List(Of WC_RelationType)
        Dim DataAccessLayer As New WC_Data("")

        Try
            If RelationTypeIds.Count > 0 Then
                Dim SQLStatement As String = "Select * From RelationType Where RelationTypeId in (" + WC_ListHelper.ConvertListToCommaSeperatedString(RelationTypeIds, False) + ")"

                DataAccessLayer.OpenDataReader(SQLStatement, CommandType.Text, Nothing)

                While DataAccessLayer.DataReader.Read()
                    Dim o As WC_RelationType = New WC_RelationType
                    MapDataReaderToObject(DataAccessLayer.DataReader, o)
                    o.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    oList.Add(o)
                End While
                DataAccessLayer.CloseDataReader()
            End If

        Catch ex As Exception
            Throw ex
        Finally
            DataAccessLayer.Dispose()
        End Try

        Return oList

    End Function
    ''' <summary>Get a Relation Type based on it's Relation ID.</summary>
    Public Function GetRelationType(RelationTypeID As Integer) As WC_RelationType
        ' This function never returns Nothing. When no row matches, the freshly constructed
        ' WC_RelationType comes back with its initial values, so callers must inspect its fields
        ' to tell a miss from a hit.
        Dim DataAccessLayer As New WC_Data("")
        Dim RelationType As New WC_RelationType
        Try
            ' Top 1 means the loop body runs at most once, so the object is mapped from a single
            ' row.
            Dim SQLStatement As String = "Select Top 1 * From RelationType Where RelationTypeID = " & RelationTypeID.ToString

            DataAccessLayer.OpenDataReader(SQLStatement, CommandType.Text, Nothing)

            While DataAccessLayer.DataReader.Read()

                MapDataReaderToObject(DataAccessLayer.DataReader, RelationType)
                RelationType.SetCurrentObjectValuesAsObjectOriginalPropertyValues()

            End While
            DataAccessLayer.CloseDataReader()

        Catch ex As Exception
            Throw ex
        Finally
            DataAccessLayer.Dispose()
        End Try

        Return RelationType
    End Function

    ''' <summary>Gets the realtion type for the employer of the 
    '''         employee reletion type.</summary>
    Public Function GetEmployerRealtionType() As WC_RelationType

        ' Looks up the employee relation type, then returns the type its InvRelationTypeId points
        ' to. If no employee type is found, the empty object's RelationTypeId is passed on to the
        ' lookup.
        Return GetInverseRealtionType(GetEmployeeRealtionType().RelationTypeId)

    End Function
    ''' <summary>Get the employee realtion type.  
    '''      It's referred to as Paid Stafff on assembly management membership screen.</summary>
    Public Function GetEmployeeRealtionType() As WC_RelationType


        ' Searches the full list in up to three passes. The first pass wants a primary relation
        ' whose trimmed, lower-cased RelationType is "employee". The second accepts that name on
        ' any relation. The third takes the first primary relation of any name. For example, rows
        ' ("Employee ", not primary) and ("Member", primary) fail the first pass, and the second
        ' pass matches "Employee ".
        Dim oRelationType As New WC_RelationType
        Dim IsRelationTypeFound As Boolean = False
        Dim RelationTypeDescriptionToFound As String = "employee"
        Dim RelationTypes As List(Of WC_RelationType) = GetRelationTypes()

        For Each obj As WC_RelationType In RelationTypes

            ' The And operator evaluates both sides, so ToLower runs on every row visited, and
            ' every row's RelationType must be non-Nothing.
            If obj.PrimaryRelation = True And obj.RelationType.ToLower.Trim = RelationTypeDescriptionToFound Then
                oRelationType = obj
                IsRelationTypeFound = True
                Exit For
            End If

        Next

        If IsRelationTypeFound = False Then

            For Each obj As WC_RelationType In RelationTypes

                If obj.RelationType.ToLower.Trim = RelationTypeDescriptionToFound Then
                    oRelationType = obj
                    IsRelationTypeFound = True
                    Exit For
                End If

            Next

        End If

        If IsRelationTypeFound = False Then

            ' Nothing reads IsRelationTypeFound after this pass. If no primary relation exists
            ' either, the new WC_RelationType created at the start is returned.
            For Each obj As WC_RelationType In RelationTypes

                If obj.PrimaryRelation = True Then
                    oRelationType = obj
                    Exit For
                End If

            Next

        End If

        Return oRelationType

    End Function
    ''' <summary>Gets the 'inverse' of the suppied relation type.
    ''' For examle if the sypplied realtion type is 'employee' the system will 
    ''' return the relation type of 'employer'.</summary>
    '''  <param name="RelationTypeID">The ID of the realtion type for which you want the inverse of..</param>
    Public Function GetInverseRealtionType(RelationTypeID As Integer) As WC_RelationType

        ' Two lookups are made. The first loads the given type and the second loads the type named
        ' by its InvRelationTypeId. For example, a row whose InvRelationTypeId is 7 yields the row
        ' with RelationTypeId 7. Because GetRelationType never returns Nothing, an unknown id
        ' still produces an object rather than an exception.
        Dim RelationType = GetRelationType(RelationTypeID)
        Return GetRelationType(RelationType.InvRelationTypeId)

    End Function

    ''' <summary>
    ''' Each property is set only when its column is present in the reader. Date columns are
    ''' converted with CType to Date, and the flag columns to Boolean.
    ''' </summary>
    Public Sub MapDataReaderToObject(DataReader As SqlDataReader, obj As WC_RelationType)

        If WC_Data.DataReaderHasColumn("RelationTypeId", DataReader) = True Then
            obj.RelationTypeId = CType(WC_Data.GetDataReaderItemValue("RelationTypeId", DataReader), Integer)
        End If

        If WC_Data.DataReaderHasColumn("RelationType", DataReader) = True Then
            obj.RelationType = CType(WC_Data.GetDataReaderItemValue("RelationType", DataReader), String)
        End If

        If WC_Data.DataReaderHasColumn("RelationDescr", DataReader) = True Then
            obj.RelationDescr = CType(WC_Data.GetDataReaderItemValue("RelationDescr", DataReader), String)
        End If

        If WC_Data.DataReaderHasColumn("InvRelationTypeId", DataReader) = True Then
            obj.InvRelationTypeId = CType(WC_Data.GetDataReaderItemValue("InvRelationTypeId", DataReader), Integer)
        End If

        If WC_Data.DataReaderHasColumn("InvRelationType", DataReader) = True Then
            obj.InvRelationType = CType(WC_Data.GetDataReaderItemValue("InvRelationType", DataReader), String)
        End If

        If WC_Data.DataReaderHasColumn("InvRelationDescr", DataReader) = True Then
            obj.InvRelationDescr = CType(WC_Data.GetDataReaderItemValue("InvRelationDescr", DataReader), String)
        End If

        If WC_Data.DataReaderHasColumn("DateCreated", DataReader) = True Then
            obj.DateCreated = CType(WC_Data.GetDataReaderItemValue("DateCreated", DataReader), Date)
        End If

        If WC_Data.DataReaderHasColumn("DateChanged", DataReader) = True Then
            obj.DateChanged = CType(WC_Data.GetDataReaderItemValue("DateChanged", DataReader), Date)
        End If

        If WC_Data.DataReaderHasColumn("PrimaryRelation", DataReader) = True Then
            obj.PrimaryRelation = CType(WC_Data.GetDataReaderItemValue("PrimaryRelation", DataReader), Boolean)
        End If

        If WC_Data.DataReaderHasColumn("ViewMembersOnly", DataReader) = True Then
            obj.ViewMembersOnly = CType(WC_Data.GetDataReaderItemValue("ViewMembersOnly", DataReader), Boolean)
        End If


    End Sub

End Class
