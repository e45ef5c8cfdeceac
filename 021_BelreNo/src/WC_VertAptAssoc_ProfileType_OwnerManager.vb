' Loads and saves rows of VertAptAssoc_ProfileType_Owner by building SQL text, and sums the unit
' counts of property profiles linked to an owner profile. Insert, Update and Delete each create
' their own data-access object. They join the shared TransactionConnection and TransactionObject
' when Save has set them, and otherwise run on their own. Save sends each item to one of those
' three methods according to its collection state inside a single transaction, and resets the
' states only after the commit. The lookup functions fill objects through MapDataReaderToObject
' and then record their current values as the original values.
#Region " Imports "
Imports WelviNo
#End Region

''' <summary>
''' Takes InitializeDataAccessLayer and the TransactionConnection and TransactionObject members from
''' WC_DataManagerBase; Save is the only method here that assigns the transaction members.
''' </summary>
Public Class WC_VertAptAssoc_ProfileType_OwnerManager

    Inherits WC_DataManagerBase

#Region " Data Access "
#Region " Query Related "
	''' <summary>
	''' Adds a row by writing the values straight into the SQL text. Numbers go in through ToString,
	''' the flag through GetBooleanSQLValue, and VELVETIXId through GetStringSQLValue with a limit
	''' of 50. The value returned by ExecuteInsertCommand is stored in obj.Id, so the caller's
	''' object carries its new key afterwards.
	''' </summary>
	Public Sub Insert(ByVal obj As WC_VertAptAssoc_ProfileType_Owner)
		Try

            Dim sSQL As String = "Insert Into VertAptAssoc_ProfileType_Owner" & _
                    "(ProfileId, OwnerStatusTypeId, TotalUnitsInPortfolio, TotalUnitsInPortfolioOverridden, VELVETIXId)" & _
                    "VALUES(" & obj.ProfileId.ToString() & ", " & obj.OwnerStatusTypeId.ToString() & ", " & obj.TotalUnitsInPortfolio.ToString() & ", " & WC_Data.GetBooleanSQLValue(obj.TotalUnitsInPortfolioOverridden) & ", " & WC_Data.GetStringSQLValue(obj.VELVETIXId, 50) & ")"

            Dim DataAccess As WC_Data = InitializeDataAccessLayer()

			' With a transaction in place, the insert runs on that connection and transaction, so
			' it commits or rolls back together with the rest of the batch in Save; without one it
			' runs on its own.
			If Not TransactionConnection Is Nothing Then
				obj.Id = DataAccess.ExecuteInsertCommand(sSQL, TransactionConnection, TransactionObject)
			Else
				obj.Id = DataAccess.ExecuteInsertCommand(sSQL)
			End If
			DataAccess.Dispose()
		Catch ex As Exception
			Throw ex
		End Try
	End Sub

	''' <summary>
	''' Writes all five data columns, changed or not, to the row whose Id matches obj.Id, so obj.Id
	''' must already come from a load or an earlier Insert.
	''' </summary>
	Public Sub Update(ByVal obj As WC_VertAptAssoc_ProfileType_Owner)
		Try
            Dim sSQL As String = "Update VertAptAssoc_ProfileType_Owner" &
                " Set ProfileId = " & obj.ProfileId.ToString() & ", OwnerStatusTypeId = " & obj.OwnerStatusTypeId.ToString() & ", TotalUnitsInPortfolio = " & obj.TotalUnitsInPortfolio.ToString() & ", TotalUnitsInPortfolioOverridden = " & WC_Data.GetBooleanSQLValue(obj.TotalUnitsInPortfolioOverridden) & ", VELVETIXId = " & WC_Data.GetStringSQLValue(obj.VELVETIXId, 50) & " Where Id = " & obj.Id.ToString()

            Dim DataAccess As WC_Data = InitializeDataAccessLayer()
                ' Same branch as in Insert: inside Save the update joins the open transaction,
                ' otherwise it runs alone.
                If Not TransactionConnection Is Nothing Then
                    DataAccess.ExecuteUpdateCommand(sSQL, TransactionConnection, TransactionObject)
                Else
                    DataAccess.ExecuteUpdateCommand(sSQL)
                End If
                DataAccess.Dispose()
		Catch ex As Exception
            Throw ex
		End Try
	End Sub

	''' <summary>
	''' Deletes by Id only; none of the other fields on obj are used.
	''' </summary>
	Public Sub Delete(ByVal obj As WC_VertAptAssoc_ProfileType_Owner)
		Try
			Dim sSQL As String = "Delete From VertAptAssoc_ProfileType_Owner Where Id = " & obj.Id.ToString()
			Dim DataAccess As WC_Data = InitializeDataAccessLayer()

				' Inside Save the delete belongs to the batch transaction and is undone if a later
				' item fails.
				If Not TransactionConnection Is Nothing Then
					DataAccess.ExecuteDeleteCommand(sSQL, TransactionConnection, TransactionObject)
				Else
					DataAccess.ExecuteDeleteCommand(sSQL)
				End If

            DataAccess.Dispose()
		Catch ex As Exception
            Throw ex
        End Try
	End Sub

#Region "  Save Operations "	
	''' <summary>
	''' Applies every pending change in objCollection as one unit: it opens a connection, starts a
	''' ReadUncommitted transaction and publishes it through the shared transaction members so that
	''' Insert, Update and Delete use it.
	''' </summary>
	Public Sub Save(ByVal objCollection As List(Of WC_VertAptAssoc_ProfileType_Owner))
		Dim DataAccess As WC_Data = InitializeDataAccessLayer()
		DataAccess.Connection.Open()
		Dim Transaction As SqlClient.SqlTransaction = DataAccess.Connection.BeginTransaction(Data.IsolationLevel.ReadUncommitted)
		Try
			TransactionConnection = DataAccess.Connection
			TransactionObject = Transaction

			For Each item As WC_VertAptAssoc_ProfileType_Owner In objCollection
                ' An Id of 0 means the row was never stored, so the item is forced to Added
                ' whatever its state; for example an item marked Modified with Id 0 is inserted,
                ' not updated.
                If item.Id = 0 Then
                    item.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added
                End If

				' Items in any state not listed below, such as Unchanged, cause no database call.
				Select Case item.ObjectCollectionState
					Case WC_DataStructureBase.WC_ObjectCollectionState.Added
						Me.Insert(item)
					Case WC_DataStructureBase.WC_ObjectCollectionState.Modified
						Me.Update(item)
					Case WC_DataStructureBase.WC_ObjectCollectionState.Removed
						Me.Delete(item)
				End Select
			Next 'item
			' Commit happens only after every item has gone through without an exception, so a
			' failure part-way leaves none of the batch applied.
			Transaction.Commit()

			' States are reset only after the commit succeeds, so after a failed save every item
			' keeps its pending state and the same list can be saved again. Items that were
			' Removed stay in the list and are also set to Unchanged.
			For Each item As WC_VertAptAssoc_ProfileType_Owner In objCollection
				item.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Unchanged
			Next 'item

		Catch ex As Exception
			' Any exception from the loop or from the commit rolls back the whole transaction
			' through WC_SQLTransaction.RollBackTransaction.
			Call WC_SQLTransaction.RollBackTransaction(Transaction, ex)
		Finally
			' The connection is released whether the save succeeded or not.
			DataAccess.Dispose()
		End Try
	End Sub
#End Region
#End Region

    ''' <summary>
    ''' Reads every row with this Id into a list and returns the first, or Nothing when no row
    ''' matches.
    ''' </summary>
    Public Function GetVertAptAssoc_ProfileType_Owner(ByVal Id As Integer) As WC_VertAptAssoc_ProfileType_Owner
        Dim objVertAptAssoc_ProfileType_Owner As WC_VertAptAssoc_ProfileType_Owner
        Dim VertAptAssoc_ProfileType_OwnerList As New List(Of WC_VertAptAssoc_ProfileType_Owner)
        Dim DataAccess As WC_Data = InitializeDataAccessLayer()
        Try
            Dim sSQL As String = "Select * From VertAptAssoc_ProfileType_Owner Where Id = " & Id
            DataAccess.OpenDataReader(sSQL)
            Do While DataAccess.DataReader.Read()
                Dim VertAptAssoc_ProfileType_Owner As New WC_VertAptAssoc_ProfileType_Owner
                Me.MapDataReaderToObject(DataAccess.DataReader, VertAptAssoc_ProfileType_Owner)
                ' Records the freshly loaded values as the original values, so a change made later
                ' can be told apart from the loaded state.
                VertAptAssoc_ProfileType_Owner.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                VertAptAssoc_ProfileType_OwnerList.Add(VertAptAssoc_ProfileType_Owner)
            Loop
            DataAccess.CloseDataReader()

        Catch ex As Exception
            Throw ex
        Finally
            DataAccess.Dispose()
        End Try
        ' An empty result gives Nothing rather than an exception, so callers must check for
        ' Nothing.
        If VertAptAssoc_ProfileType_OwnerList.Count = 0 Then
            objVertAptAssoc_ProfileType_Owner = Nothing
        Else
            objVertAptAssoc_ProfileType_Owner = VertAptAssoc_ProfileType_OwnerList(0)
        End If
        Return objVertAptAssoc_ProfileType_Owner
    End Function

    ''' <summary>
    ''' Looks up by ProfileId instead of Id. If several rows share a ProfileId, only the first one
    ''' the reader returns is used; the query has no ORDER BY, so which one that is has no set rule.
    ''' </summary>
    Public Function GetVertAptAssoc_ProfileType_OwnerByProfileId(ByVal Id As Integer) As WC_VertAptAssoc_ProfileType_Owner
        Dim objVertAptAssoc_ProfileType_Owner As WC_VertAptAssoc_ProfileType_Owner
        Dim VertAptAssoc_ProfileType_OwnerList As New List(Of WC_VertAptAssoc_ProfileType_Owner)
        Dim DataAccess As WC_Data = InitializeDataAccessLayer()
        Try
            Dim sSQL As String = "Select * From VertAptAssoc_ProfileType_Owner Where ProfileId = " & Id
            DataAccess.OpenDataReader(sSQL)
            Do While DataAccess.DataReader.Read()
                Dim VertAptAssoc_ProfileType_Owner As New WC_VertAptAssoc_ProfileType_Owner
                Me.MapDataReaderToObject(DataAccess.DataReader, VertAptAssoc_ProfileType_Owner)
                VertAptAssoc_ProfileType_Owner.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                VertAptAssoc_ProfileType_OwnerList.Add(VertAptAssoc_ProfileType_Owner)
            Loop
            DataAccess.CloseDataReader()

        Catch ex As Exception
            Throw ex
        Finally
            DataAccess.Dispose()
        End Try
        If VertAptAssoc_ProfileType_OwnerList.Count = 0 Then
            objVertAptAssoc_ProfileType_Owner = Nothing
        Else
            objVertAptAssoc_ProfileType_Owner = VertAptAssoc_ProfileType_OwnerList(0)
        End If
        Return objVertAptAssoc_ProfileType_Owner
    End Function

    ''' <summary>
    ''' Loads all rows whose Id appears in Ids, in whatever order the database returns them.
    ''' </summary>
    Public Function GetVertAptAssoc_ProfileType_OwnerList(ByVal Ids As List(Of Integer)) As List(Of WC_VertAptAssoc_ProfileType_Owner)
        Dim VertAptAssoc_ProfileType_OwnerList As New List(Of WC_VertAptAssoc_ProfileType_Owner)
        Dim DataAccess As WC_Data = InitializeDataAccessLayer()
        Try
            ' An empty list skips the query, because it would produce "in ()", and an empty list
            ' is returned instead. Duplicate Ids in the list still match each row only once.
            If Ids.Count > 0 Then
                Dim sSQL As String = "Select * From VertAptAssoc_ProfileType_Owner Where Id in (" & WC_ListHelper.ConvertListToCommaSeperatedString(Ids) & ")"
                DataAccess.OpenDataReader(sSQL)
                Do While DataAccess.DataReader.Read()
                    Dim VertAptAssoc_ProfileType_Owner As New WC_VertAptAssoc_ProfileType_Owner
                    Me.MapDataReaderToObject(DataAccess.DataReader, VertAptAssoc_ProfileType_Owner)
                    VertAptAssoc_ProfileType_Owner.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    VertAptAssoc_ProfileType_OwnerList.Add(VertAptAssoc_ProfileType_Owner)
                Loop
                DataAccess.CloseDataReader()
            End If

        Catch ex As Exception
            Throw ex
        Finally
            DataAccess.Dispose()
        End Try
        Return VertAptAssoc_ProfileType_OwnerList
    End Function

    ''' <summary>
    ''' Adds up NumberOfUnits over every property profile joined to this owner through a
    ''' landlord-tenant relation. Related profiles whose ProfileTypeId is not Property are excluded.
    ''' For example, an owner related to two properties with 10 and 25 units gives 35. The owner
    ''' needs a row in VertAptAssoc_ProfileType_Owner, or the joins return no rows.
    ''' </summary>
    Public Function CalculateTotalNumberOfUnitsInPortfolio(ByVal ProfileId As Integer) As Integer
        Dim result As Integer = 0

        Dim sSQL As String = "SELECT " & _
                                    "SUM(VertAptAssoc_ProfileType_Property.NumberOfUnits) AS VertAptAssoc_ProfileType_Property_NumberOfUnits " & _
                             "FROM VertAptAssoc_ProfileType_Owner " & _
                             "INNER JOIN profilerelations on VertAptAssoc_ProfileType_Owner.profileid = profilerelations.profileid and profilerelations.RelationTypeid = " & CInt(WelviNo.WC_Protocol.WC_DataStructureEnumerations.WC_RelationTypeId.LandlordTenantRelation) & " " & _
                             "INNER JOIN VertAptAssoc_ProfileType_Property as VertAptAssoc_ProfileType_Property on profilerelations.relprofileid = VertAptAssoc_ProfileType_Property.profileid " & _
                             "INNER JOIN Profile as RelatedProfile on RelatedProfile.profileid = profilerelations.relprofileid AND RelatedProfile.ProfileTypeId = " & CInt(WelviNo.WC_Protocol.WC_DataStructureEnumerations.WC_ProfileTypeId.Property) & " " & _
                             "where VertAptAssoc_ProfileType_Owner.ProfileId = @ProfileId"

        Dim DataAccess As WC_Data = InitializeDataAccessLayer()
        Try
            ' ProfileId is sent as a typed parameter, while the enumeration values are written
            ' into the SQL text as integers.
            DataAccess.AddParameterToSQLCommand("@ProfileId", SqlDbType.Int)
            DataAccess.SetSQLCommandParameterValue("@ProfileId", ProfileId)
            result = CInt(DataAccess.ExecuteScalarCommand(sSQL, WC_Data.ExpectedType.NumberType))

        Finally
            DataAccess.Dispose()
        End Try

        Return result
    End Function

    ''' <summary>
    ''' Same join as the total, limited to related profiles with Member = 1. In the example above,
    ''' if only the 10-unit property is a member, this returns 10.
    ''' </summary>
    Public Function CalculateNumberOfMemberUnitsInPortfolio(ByVal ProfileId As Integer) As Integer
        Dim result As Integer = 0

        Dim sSQL As String = "SELECT " & _
                                    "SUM(VertAptAssoc_ProfileType_Property.NumberOfUnits) AS VertAptAssoc_ProfileType_Property_NumberOfUnits " & _
                             "FROM VertAptAssoc_ProfileType_Owner " & _
                             "INNER JOIN profilerelations on VertAptAssoc_ProfileType_Owner.profileid = profilerelations.profileid and profilerelations.RelationTypeid = " & CInt(WelviNo.WC_Protocol.WC_DataStructureEnumerations.WC_RelationTypeId.LandlordTenantRelation) & " " & _
                             "INNER JOIN VertAptAssoc_ProfileType_Property as VertAptAssoc_ProfileType_Property on profilerelations.relprofileid = VertAptAssoc_ProfileType_Property.profileid " & _
                             "INNER JOIN Profile as RelatedProfile on RelatedProfile.profileid = profilerelations.relprofileid AND RelatedProfile.Member = 1 AND RelatedProfile.ProfileTypeId = " & CInt(WelviNo.WC_Protocol.WC_DataStructureEnumerations.WC_ProfileTypeId.Property) & " " & _
                             "where VertAptAssoc_ProfileType_Owner.ProfileId = @ProfileId"

        Dim DataAccess As WC_Data = InitializeDataAccessLayer()
        Try
            DataAccess.AddParameterToSQLCommand("@ProfileId", SqlDbType.Int)
            DataAccess.SetSQLCommandParameterValue("@ProfileId", ProfileId)
            result = CInt(DataAccess.ExecuteScalarCommand(sSQL, WC_Data.ExpectedType.NumberType))

        Finally
            DataAccess.Dispose()
        End Try

        Return result
    End Function

    ''' <summary>
    ''' Same join again with Member = 0; in the example this returns 25. The member and non-member
    ''' results add up to the total only when every related property has Member set to 0 or 1.
    ''' </summary>
    Public Function CalculateNumberOfNonMemberUnitsInPortfolio(ByVal ProfileId As Integer) As Integer
        Dim result As Integer = 0

        Dim sSQL As String = "SELECT " & _
                                    "SUM(VertAptAssoc_ProfileType_Property.NumberOfUnits) AS VertAptAssoc_ProfileType_Property_NumberOfUnits " & _
                             "FROM VertAptAssoc_ProfileType_Owner " & _
                             "INNER JOIN profilerelations on VertAptAssoc_ProfileType_Owner.profileid = profilerelations.profileid and profilerelations.RelationTypeid = " & CInt(WelviNo.WC_Protocol.WC_DataStructureEnumerations.WC_RelationTypeId.LandlordTenantRelation) & " " & _
                             "INNER JOIN VertAptAssoc_ProfileType_Property as VertAptAssoc_ProfileType_Property on profilerelations.relprofileid = VertAptAssoc_ProfileType_Property.profileid " & _
                             "INNER JOIN Profile as RelatedProfile on RelatedProfile.profileid = profilerelations.relprofileid AND RelatedProfile.Member = 0 AND RelatedProfile.ProfileTypeId = " & CInt(WelviNo.WC_Protocol.WC_DataStructureEnumerations.WC_ProfileTypeId.Property) & " " & _
                             "where VertAptAssoc_ProfileType_Owner.ProfileId = @ProfileId"

        Dim DataAccess As WC_Data = InitializeDataAccessLayer()
        Try
            DataAccess.AddParameterToSQLCommand("@ProfileId", SqlDbType.Int)
            DataAccess.SetSQLCommandParameterValue("@ProfileId", ProfileId)
            result = CInt(DataAccess.ExecuteScalarCommand(sSQL, WC_Data.ExpectedType.NumberType))

        Finally
            DataAccess.Dispose()
        End Try

        Return result
    End Function


    ''' <summary>
    ''' Copies each column onto obj only if the reader contains that column, so a query that selects
    ''' only some columns leaves the other properties as they were. Values are converted to each
    ''' property's type by ordinary Visual Basic assignment.
    ''' </summary>
    Public Sub MapDataReaderToObject(ByVal DataReader As SqlClient.SqlDataReader, ByVal obj As WC_VertAptAssoc_ProfileType_Owner)
        If WC_Data.DataReaderHasColumn("Id", DataReader) = True Then
            obj.Id = WC_Data.GetDataReaderItemValue("Id", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("ProfileId", DataReader) = True Then
            obj.ProfileId = WC_Data.GetDataReaderItemValue("ProfileId", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("OwnerStatusTypeId", DataReader) = True Then
            obj.OwnerStatusTypeId = WC_Data.GetDataReaderItemValue("OwnerStatusTypeId", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("TotalUnitsInPortfolio", DataReader) = True Then
            obj.TotalUnitsInPortfolio = WC_Data.GetDataReaderItemValue("TotalUnitsInPortfolio", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("TotalUnitsInPortfolioOverridden", DataReader) = True Then
            obj.TotalUnitsInPortfolioOverridden = WC_Data.GetDataReaderItemValue("TotalUnitsInPortfolioOverridden", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("VELVETIXId", DataReader) = True Then
            obj.VELVETIXId = WC_Data.GetDataReaderItemValue("VELVETIXId", DataReader)
        End If

    End Sub
#End Region

End Class
