' Reads and writes rows of the VertAptAssoc_ProfileType_ManagementCompany table as
' WC_VertAptAssoc_ProfileType_ManagementCompany objects, and sums the unit counts of the
' properties a management company profile manages. Insert, Update and Delete each build one SQL
' statement from an object's values and run it through a fresh WC_Data, joining the connection and
' transaction held in TransactionConnection and TransactionObject when these are set. Save is what
' sets them: it opens one connection and transaction, sends each object to the matching single-row
' method by its collection state, and commits once at the end. The Get methods fill objects
' through MapDataReaderToObject and record the loaded values as each object's original values. The
' three Calculate methods run one join query and differ only in how they filter the related
' profile's Member column.
Imports WelviNo
''' <summary>
''' InitializeDataAccessLayer, TransactionConnection and TransactionObject are reached through Me
''' and are inherited from WC_DataManagerBase.
''' </summary>
Public Class WC_VertAptAssoc_ProfileType_ManagementCompanyManager
    Inherits WC_DataManagerBase

#Region "Save, Insert, Update, Delete Logic"

    ''' <summary>
    ''' The key returned by ExecuteInsertCommand is stored on obj.Id, so once this returns the
    ''' object is no longer treated as new by Save, which forces Added only while Id is 0.
    ''' </summary>
    Public Sub Insert(ByVal obj As WC_VertAptAssoc_ProfileType_ManagementCompany)
        Try

            ' VELVETIXId is passed with a length of 50, and the flag is converted through
            ' GetBooleanSQLValue.
            Dim InsertStatement As String = "Insert Into VertAptAssoc_ProfileType_ManagementCompany(ProfileId, TotalUnitsInPortfolio, TotalUnitsInPortfolioOverridden, VELVETIXId)" & _
           "VALUES(" & _
obj.ProfileId.ToString & ", " & _
obj.TotalUnitsInPortfolio.ToString & ", " & _
WC_Data.GetBooleanSQLValue(obj.TotalUnitsInPortfolioOverridden) & ", " & _
WC_Data.GetStringSQLValue(obj.VELVETIXId, 50) & _
")"
            Dim wdb As WC_Data = Me.InitializeDataAccessLayer
            ' Inside Save this field is set, so the statement runs in Save's open transaction; a
            ' direct call outside Save passes Nothing for both and runs without an enlisted
            ' transaction.
            If Me.TransactionConnection IsNot Nothing Then
                obj.Id = wdb.ExecuteInsertCommand(InsertStatement, Me.TransactionConnection, Me.TransactionObject)
            Else
                obj.Id = wdb.ExecuteInsertCommand(InsertStatement, Nothing, Nothing)
            End If
            wdb.Dispose()

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Sub Update(ByVal obj As WC_VertAptAssoc_ProfileType_ManagementCompany)
        Try

            ' All four data columns are rewritten from the object whether or not they changed, and
            ' the row is chosen only by obj.Id.
            Dim UpdateStatement As String = "Update VertAptAssoc_ProfileType_ManagementCompany" & _
" Set ProfileId = " & obj.ProfileId.ToString & ", TotalUnitsInPortfolio = " & obj.TotalUnitsInPortfolio.ToString & ", TotalUnitsInPortfolioOverridden = " & WC_Data.GetBooleanSQLValue(obj.TotalUnitsInPortfolioOverridden) & ", VELVETIXId = " & WC_Data.GetStringSQLValue(obj.VELVETIXId, 50) & " Where Id = " & obj.Id.ToString

            Dim wdb As WC_Data = Me.InitializeDataAccessLayer
            If Me.TransactionConnection IsNot Nothing Then
                wdb.ExecuteUpdateCommand(UpdateStatement, Me.TransactionConnection, Me.TransactionObject)
            Else
                wdb.ExecuteUpdateCommand(UpdateStatement, Nothing, Nothing)
            End If
            wdb.Dispose()

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Sub Delete(ByVal obj As WC_VertAptAssoc_ProfileType_ManagementCompany)
        Try
            ' Only obj.Id is used, so the other property values have no effect on which row is
            ' deleted.
            Dim DeleteStatement As String = "Delete From VertAptAssoc_ProfileType_ManagementCompany Where Id = " & obj.Id.ToString
            Dim wdb As WC_Data = Me.InitializeDataAccessLayer
            If Me.TransactionConnection IsNot Nothing Then
                wdb.ExecuteDeleteCommand(DeleteStatement, Me.TransactionConnection, Me.TransactionObject)
            Else
                wdb.ExecuteDeleteCommand(DeleteStatement, Nothing, Nothing)
            End If
            wdb.Dispose()

        Catch ex As Exception
            Throw ex
        End Try
    End Sub


    ''' <summary>
    ''' The whole list is written in one transaction on one connection, and collection states are
    ''' reset only when every statement has succeeded.
    ''' </summary>
    Public Sub Save(ByVal objCollection As List(Of WC_VertAptAssoc_ProfileType_ManagementCompany))
        Dim wdb As WC_Data = Me.InitializeDataAccessLayer
        wdb.Connection.Open()
        ' The transaction is opened with ReadUncommitted isolation.
        Dim trans As System.Data.SqlClient.SqlTransaction = wdb.Connection.BeginTransaction(Data.IsolationLevel.ReadUncommitted)


        Try
            ' These two assignments make Insert, Update and Delete, called below, pass this
            ' connection and transaction to WC_Data instead of Nothing.
            Me.TransactionConnection = wdb.Connection
            Me.TransactionObject = trans

            For Each obj As WC_VertAptAssoc_ProfileType_ManagementCompany In objCollection
                ' An Id of 0 overrides whatever state the object carries, so an unsaved object
                ' marked Removed is inserted, not deleted.
                If obj.Id = 0 Then obj.ObjectCollectionState = WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Added

                ' Objects in any other state, such as Unchanged, issue no statement.
                Select Case obj.ObjectCollectionState
                    Case WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Added
                        Me.Insert(obj)
                    Case WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Modified
                        Me.Update(obj)
                    Case WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Removed
                        Me.Delete(obj)
                End Select
            Next

            ' Commit runs once after the loop; if any object's statement throws, control goes to
            ' the Catch before this line and the transaction is passed to RollBackTransaction.
            trans.Commit()
            ' States are reset only after a successful commit, so on failure every object keeps
            ' its state. Removed objects are also set to Unchanged here even though they stay in
            ' the list.
            For Each obj As WC_VertAptAssoc_ProfileType_ManagementCompany In objCollection
                obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Unchanged
            Next

        Catch ex As Exception
            WC_SQLTransaction.RollBackTransaction(trans, ex)

        Finally
            wdb.Dispose()
        End Try
    End Sub


#End Region

#Region "Object Hydration Methods.  Return objects instances based on Ids or filter criterias"

    ''' <summary>
    ''' Every matching row is read, but only the first is returned, or Nothing when no row has this
    ''' Id.
    ''' </summary>
    Public Function GetVertAptAssoc_ProfileType_ManagementCompany(ByVal Id As Int32) As WC_VertAptAssoc_ProfileType_ManagementCompany

        Dim objCollection As New List(Of WC_VertAptAssoc_ProfileType_ManagementCompany)
        Dim wdb As WC_Data = Me.InitializeDataAccessLayer
        Try
            Dim SelectStatement As String = "Select * From VertAptAssoc_ProfileType_ManagementCompany Where Id = " & Id
            wdb.OpenDataReader(SelectStatement, CommandType.Text, Nothing)
            While wdb.DataReader.Read
                Dim dataObject As New WC_VertAptAssoc_ProfileType_ManagementCompany
                Me.MapDataReaderToObject(wdb.DataReader, dataObject)
                ' The values just read become the object's recorded original values, so the loaded
                ' state is its starting point.
                dataObject.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                objCollection.Add(dataObject)
            End While
            wdb.CloseDataReader()
        Catch ex As Exception
            Throw ex
        Finally
            wdb.Dispose()
        End Try

        If objCollection.Count = 0 Then
            Return Nothing
        Else
            Return objCollection(0)
        End If

    End Function

    ''' <summary>
    ''' The filter is on ProfileId rather than Id. If several rows share a ProfileId, only the first
    ''' in reader order is returned, and with no ORDER BY that order is not fixed.
    ''' </summary>
    Public Function GetVertAptAssoc_ProfileType_ManagementCompanyByProfileId(ByVal Id As Int32) As WC_VertAptAssoc_ProfileType_ManagementCompany

        Dim objCollection As New List(Of WC_VertAptAssoc_ProfileType_ManagementCompany)
        Dim wdb As WC_Data = Me.InitializeDataAccessLayer
        Try
            Dim SelectStatement As String = "Select * From VertAptAssoc_ProfileType_ManagementCompany Where ProfileId = " & Id
            wdb.OpenDataReader(SelectStatement, CommandType.Text, Nothing)
            While wdb.DataReader.Read
                Dim dataObject As New WC_VertAptAssoc_ProfileType_ManagementCompany
                Me.MapDataReaderToObject(wdb.DataReader, dataObject)
                dataObject.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                objCollection.Add(dataObject)
            End While
            wdb.CloseDataReader()
        Catch ex As Exception
            Throw ex
        Finally
            wdb.Dispose()
        End Try

        If objCollection.Count = 0 Then
            Return Nothing
        Else
            Return objCollection(0)
        End If

    End Function

    ''' <summary>
    ''' Returns every row whose Id is in the list, in reader order rather than list order. Ids with
    ''' no row are simply absent, so Ids {3, 7} with no row 7 yield one object.
    ''' </summary>
    Public Function GetVertAptAssoc_ProfileType_ManagementCompanyList(ByVal Ids As List(Of Int32)) As List(Of WC_VertAptAssoc_ProfileType_ManagementCompany)

        Dim objCollection As New List(Of WC_VertAptAssoc_ProfileType_ManagementCompany)
        Dim wdb As WC_Data = Me.InitializeDataAccessLayer
        Try
            ' An empty list skips the query and returns an empty collection.
            If Ids.Count > 0 Then
                Dim SelectStatement As String = "Select * From VertAptAssoc_ProfileType_ManagementCompany Where Id in (" & WC_ListHelper.ConvertListToCommaSeperatedString(Ids, False) & ")"
                wdb.OpenDataReader(SelectStatement, CommandType.Text, Nothing)
                While wdb.DataReader.Read
                    Dim dataObject As New WC_VertAptAssoc_ProfileType_ManagementCompany
                    Me.MapDataReaderToObject(wdb.DataReader, dataObject)
                    dataObject.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    objCollection.Add(dataObject)
                End While
                wdb.CloseDataReader()
            End If
        Catch ex As Exception
            Throw ex
        Finally
            wdb.Dispose()
        End Try

        Return objCollection

    End Function

#End Region

#Region "Calculation logic for ManagementCompany fields"

    Public Function CalculateTotalNumberOfUnitsInPortfolio(ProfileId As Int32) As Int32
        ' Starts at the company's row, follows profilerelations of type Managed_Property to each
        ' related profile whose type is VertApt_Property_LessorProperties, and sums NumberOfUnits
        ' from those profiles' property rows. The enum values are inlined as integers, and the
        ' profile id is passed as @ProfileId. For two managed lessor properties with 120 and 80
        ' units the result is 200.
        Dim SQLCommand As String = "SELECT SUM(VertAptAssoc_ProfileType_Property.NumberOfUnits) AS VertAptAssoc_ProfileType_Property_NumberOfUnits FROM VertAptAssoc_ProfileType_ManagementCompany INNER JOIN profilerelations on VertAptAssoc_ProfileType_ManagementCompany.profileid = profilerelations.profileid and profilerelations.RelationTypeid = " & CInt(WC_EnumHelper.WC_ProfileRelationType.Managed_Property) & " INNER JOIN VertAptAssoc_ProfileType_Property as VertAptAssoc_ProfileType_Property on profilerelations.relprofileid = VertAptAssoc_ProfileType_Property.profileid INNER JOIN Profile as RelatedProfile on RelatedProfile.profileid = profilerelations.relprofileid AND RelatedProfile.ProfileTypeId = " & CInt(WC_EnumHelper.WC_ProfileType.VertApt_Property_LessorProperties) & " where VertAptAssoc_ProfileType_ManagementCompany.ProfileId = @ProfileId"
        Dim TotalNumberOfUnits As Int32 = 0
        Dim wdb As WC_Data = Me.InitializeDataAccessLayer
        Try
            wdb.AddParameterToSQLCommand("@ProfileId", SqlDbType.Int)
            wdb.SetSQLCommandParameterValue("@ProfileId", ProfileId)
            ' Nothing is passed for the connection and transaction, so this query is not enlisted
            ' in a transaction opened by Save.
            TotalNumberOfUnits = CInt(wdb.ExecuteScalarCommand(SQLCommand, WC_Data.ExpectedType.NumberType, Nothing, Nothing))
        Finally
            wdb.Dispose()
        End Try
        Return TotalNumberOfUnits
    End Function

    Public Function CalculateNumberOfMemberUnitsInPortfolio(ProfileId As Int32) As Int32
        ' Same query as the total, with RelatedProfile.Member = 1 added. In the 120 and 80 unit
        ' example, if only the 120-unit property's profile is a member, this returns 120.
        Dim SQLCommand As String = "SELECT SUM(VertAptAssoc_ProfileType_Property.NumberOfUnits) AS VertAptAssoc_ProfileType_Property_NumberOfUnits FROM VertAptAssoc_ProfileType_ManagementCompany INNER JOIN profilerelations on VertAptAssoc_ProfileType_ManagementCompany.profileid = profilerelations.profileid and profilerelations.RelationTypeid = " & CInt(WC_EnumHelper.WC_ProfileRelationType.Managed_Property) & " INNER JOIN VertAptAssoc_ProfileType_Property as VertAptAssoc_ProfileType_Property on profilerelations.relprofileid = VertAptAssoc_ProfileType_Property.profileid INNER JOIN Profile as RelatedProfile on RelatedProfile.profileid = profilerelations.relprofileid AND RelatedProfile.Member = 1 AND RelatedProfile.ProfileTypeId = " & CInt(WC_EnumHelper.WC_ProfileType.VertApt_Property_LessorProperties) & " where VertAptAssoc_ProfileType_ManagementCompany.ProfileId = @ProfileId"
        Dim TotalNumberOfUnits As Int32 = 0
        Dim wdb As WC_Data = Me.InitializeDataAccessLayer
        Try
            wdb.AddParameterToSQLCommand("@ProfileId", SqlDbType.Int)
            wdb.SetSQLCommandParameterValue("@ProfileId", ProfileId)
            TotalNumberOfUnits = CInt(wdb.ExecuteScalarCommand(SQLCommand, WC_Data.ExpectedType.NumberType, Nothing, Nothing))
        Finally
            wdb.Dispose()
        End Try
        Return TotalNumberOfUnits
    End Function

    Public Function CalculateNumberOfNonMemberUnitsInPortfolio(ProfileId As Int32) As Int32
        ' Same query with RelatedProfile.Member = 0, so in that example this returns 80. The
        ' member and non-member sums add up to the total only when Member holds 0 or 1 on each
        ' related profile; other values count in the total but in neither split.
        Dim SQLCommand As String = "SELECT SUM(VertAptAssoc_ProfileType_Property.NumberOfUnits) AS VertAptAssoc_ProfileType_Property_NumberOfUnits FROM VertAptAssoc_ProfileType_ManagementCompany INNER JOIN profilerelations on VertAptAssoc_ProfileType_ManagementCompany.profileid = profilerelations.profileid and profilerelations.RelationTypeid = " & CInt(WC_EnumHelper.WC_ProfileRelationType.Managed_Property) & " INNER JOIN VertAptAssoc_ProfileType_Property as VertAptAssoc_ProfileType_Property on profilerelations.relprofileid = VertAptAssoc_ProfileType_Property.profileid INNER JOIN Profile as RelatedProfile on RelatedProfile.profileid = profilerelations.relprofileid AND RelatedProfile.Member = 0 AND RelatedProfile.ProfileTypeId = " & CInt(WC_EnumHelper.WC_ProfileType.VertApt_Property_LessorProperties) & " where VertAptAssoc_ProfileType_ManagementCompany.ProfileId = @ProfileId"
        Dim TotalNumberOfUnits As Int32 = 0
        Dim wdb As WC_Data = Me.InitializeDataAccessLayer
        Try
            wdb.AddParameterToSQLCommand("@ProfileId", SqlDbType.Int)
            wdb.SetSQLCommandParameterValue("@ProfileId", ProfileId)
            TotalNumberOfUnits = CInt(wdb.ExecuteScalarCommand(SQLCommand, WC_Data.ExpectedType.NumberType, Nothing, Nothing))
        Finally
            wdb.Dispose()
        End Try
        Return TotalNumberOfUnits
    End Function

#End Region

#Region "Support Functions"

    ''' <summary>
    ''' Each property is set only when the reader has a column of that name, so a select returning
    ''' fewer columns leaves the other properties at their current values. Values are converted with
    ''' CInt, CBool and CStr.
    ''' </summary>
    Public Sub MapDataReaderToObject(ByVal DataReader As SqlClient.SqlDataReader, ByVal obj As WC_VertAptAssoc_ProfileType_ManagementCompany)
        If WC_Data.DataReaderHasColumn("Id", DataReader) = True Then obj.Id = CInt(WC_Data.GetDataReaderItemValue("Id", DataReader))
        If WC_Data.DataReaderHasColumn("ProfileId", DataReader) = True Then obj.ProfileId = CInt(WC_Data.GetDataReaderItemValue("ProfileId", DataReader))
        If WC_Data.DataReaderHasColumn("TotalUnitsInPortfolio", DataReader) = True Then obj.TotalUnitsInPortfolio = CInt(WC_Data.GetDataReaderItemValue("TotalUnitsInPortfolio", DataReader))
        If WC_Data.DataReaderHasColumn("TotalUnitsInPortfolioOverridden", DataReader) = True Then obj.TotalUnitsInPortfolioOverridden = CBool(WC_Data.GetDataReaderItemValue("TotalUnitsInPortfolioOverridden", DataReader))
        If WC_Data.DataReaderHasColumn("VELVETIXId", DataReader) = True Then obj.VELVETIXId = CStr(WC_Data.GetDataReaderItemValue("VELVETIXId", DataReader))
    End Sub
#End Region
End Class
