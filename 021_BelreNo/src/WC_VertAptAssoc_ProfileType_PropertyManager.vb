''' <summary>
''' Saves and loads rows of the VertAptAssoc_ProfileType_Property table by building SQL text from an
''' object's properties and running it through a WC_Data instance obtained from
''' InitializeDataAccessLayer. Insert, Update and Delete each change one row and work either alone
''' or inside a shared transaction. Save opens a connection and a transaction and stores them in
''' TransactionConnection and TransactionObject, so that those three methods join it while it walks
''' a list of objects. The three readers build their objects with MapDataReaderToObject and then
''' record the loaded values as the object's original values. Columns are named in four places
''' (Insert, Update, MapDataReaderToObject and the table itself), and those places must stay in step
''' when a column is added.
''' </summary>
Public Class WC_VertAptAssoc_ProfileType_PropertyManager
    Inherits WC_DataManagerBase

#Region " Public Methods "


    ''' <summary>
    ''' Adds one row from obj and then writes the value returned by ExecuteInsertCommand into
    ''' obj.Id. Save relies on that Id afterwards, because any object whose Id is still 0 is treated
    ''' as new.
    ''' </summary>
    Public Sub Insert(ByVal obj As WelviNo.WC_VertAptAssoc_ProfileType_Property)
        Try

            ' The column list and the VALUES list match by position, so a column added to one list
            ' must go into the other at the same place. Integer fields are written as bare numbers
            ' through ToString. Text goes through GetStringSQLValue with a size per column: 150
            ' for districts, lease and contact name, 20 for the phone and 50 for the
            ' other-category value. Dates go through GetDateSQLValue, and the nine category flags
            ' go through GetBooleanSQLValue.
            Dim strSQL As String = "Insert Into VertAptAssoc_ProfileType_Property(" & _
                                    "ProfileId, " & _
                                    "PropertyTypeId, " & _
                                    "PropertyClassTypeId, " & _
                                    "HousingTypeId, " & _
                                    "HousingCategoryTypeId, " & _
                                    "LocationClassTypeId, " & _
                                    "YearBuilt, " & _
                                    "Size, " & _
                                    "NumberOfUnits, " & _
                                    "NumberOfBuildings, " & _
                                    "DistrictNationalCongressional, " & _
                                    "DistrictStateHouse, " & _
                                    "DistrictStateSenate, " & _
                                    "Lease, " & _
                                    "LeaseStartDate, " & _
                                    "LeaseEndDate, " & _
                                    "LeaseContact, " & _
                                    "LeaseContactName, " & _
                                    "LeaseContactPhone, " & _
                                    "HousingCategoryAffordable, " & _
                                    "HousingCategoryCorporate, " & _
                                    "HousingCategoryStudent, " & _
                                    "HousingCategoryConventional, " & _
                                    "HousingCategoryMixedUse, " & _
                                    "HousingCategoryMilitary, " & _
                                    "HousingCategoryTaxCredit, " & _
                                    "HousingCategorySenior, " & _
                                    "HousingCategoryOther, " & _
                                    "HousingCategoryOtherValue" & _
                                ")" & _
                            "VALUES(" & _
                                obj.ProfileId.ToString() & ", " & _
                                obj.PropertyTypeId.ToString() & ", " & _
                                obj.PropertyClassTypeId.ToString() & ", " & _
                                obj.HousingTypeId.ToString() & ", " & _
                                obj.HousingCategoryTypeId.ToString() & ", " & _
                                obj.LocationClassTypeId.ToString() & ", " & _
                                obj.YearBuilt.ToString() & ", " & _
                                obj.Size.ToString() & ", " & _
                                obj.NumberOfUnits.ToString() & ", " & _
                                obj.NumberOfBuildings.ToString() & ", " & _
                                WC_Data.GetStringSQLValue(obj.DistrictNationalCongressional, 150) & ", " & _
                                WC_Data.GetStringSQLValue(obj.DistrictStateHouse, 150) & ", " & _
                                WC_Data.GetStringSQLValue(obj.DistrictStateSenate, 150) & ", " & _
                                WC_Data.GetStringSQLValue(obj.Lease, 150) & ", " & _
                                WC_Data.GetDateSQLValue(obj.LeaseStartDate) & ", " & _
                                WC_Data.GetDateSQLValue(obj.LeaseEndDate) & ", " & _
                                obj.LeaseContact.ToString() & ", " & _
                                WC_Data.GetStringSQLValue(obj.LeaseContactName, 150) & ", " & _
                                WC_Data.GetStringSQLValue(obj.LeaseContactPhone, 20) & ", " & _
                                WC_Data.GetBooleanSQLValue(obj.HousingCategoryAffordable) & ", " & _
                                WC_Data.GetBooleanSQLValue(obj.HousingCategoryCorporate) & ", " & _
                                WC_Data.GetBooleanSQLValue(obj.HousingCategoryStudent) & ", " & _
                                WC_Data.GetBooleanSQLValue(obj.HousingCategoryConventional) & ", " & _
                                WC_Data.GetBooleanSQLValue(obj.HousingCategoryMixedUse) & ", " & _
                                WC_Data.GetBooleanSQLValue(obj.HousingCategoryMilitary) & ", " & _
                                WC_Data.GetBooleanSQLValue(obj.HousingCategoryTaxCredit) & ", " & _
                                WC_Data.GetBooleanSQLValue(obj.HousingCategorySenior) & ", " & _
                                WC_Data.GetBooleanSQLValue(obj.HousingCategoryOther) & ", " & _
                                WC_Data.GetStringSQLValue(obj.HousingCategoryOtherValue, 50) & _
                            ")"

            ' A new data-access object is made on each call and disposed after the command runs.
            Dim objData As WC_Data = InitializeDataAccessLayer()

            ' Save sets TransactionConnection. While it is set, the insert runs on that connection
            ' inside TransactionObject so it commits or rolls back with the rest of the batch.
            ' Otherwise both are passed as Nothing.
            If Not Me.TransactionConnection Is Nothing Then
                obj.Id = objData.ExecuteInsertCommand(strSQL, Me.TransactionConnection, Me.TransactionObject)
            Else
                obj.Id = objData.ExecuteInsertCommand(strSQL, Nothing, Nothing)
            End If

            ' This line is reached only when the command did not throw.
            objData.Dispose()

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Rewrites every column of the row whose Id equals obj.Id, including ProfileId. Unchanged
    ''' fields are written back with their current values too. Called from Save, it runs only for
    ''' objects with a nonzero Id, because Save sends Id 0 to Insert.
    ''' </summary>
    Public Sub Update(ByVal obj As WelviNo.WC_VertAptAssoc_ProfileType_Property)
        Try

            ' Column names and value helpers here must match Insert, and the string sizes (150,
            ' 20, 50) are the same ones Insert uses. The WHERE clause takes only obj.Id, so every
            ' other property on obj is written, not used to find the row.
            Dim strSQL As String = "Update VertAptAssoc_ProfileType_Property " & _
                        "Set " & _
                                "ProfileId = " & obj.ProfileId.ToString() & ", " & _
                                "PropertyTypeId = " & obj.PropertyTypeId.ToString() & ", " & _
                                "PropertyClassTypeId = " & obj.PropertyClassTypeId.ToString() & ", " & _
                                "HousingTypeId = " & obj.HousingTypeId.ToString() & ", " & _
                                "HousingCategoryTypeId = " & obj.HousingCategoryTypeId.ToString() & ", " & _
                                "LocationClassTypeId = " & obj.LocationClassTypeId.ToString() & ", " & _
                                "YearBuilt = " & obj.YearBuilt.ToString() & ", " & _
                                "Size = " & obj.Size.ToString() & ", " & _
                                "NumberOfUnits = " & obj.NumberOfUnits.ToString() & ", " & _
                                "NumberOfBuildings = " & obj.NumberOfBuildings.ToString() & ", " & _
                                "DistrictNationalCongressional = " & WC_Data.GetStringSQLValue(obj.DistrictNationalCongressional, 150) & ", " & _
                                "DistrictStateHouse = " & WC_Data.GetStringSQLValue(obj.DistrictStateHouse, 150) & ", " & _
                                "DistrictStateSenate = " & WC_Data.GetStringSQLValue(obj.DistrictStateSenate, 150) & ", " & _
                                "Lease = " & WC_Data.GetStringSQLValue(obj.Lease, 150) & ", " & _
                                "LeaseStartDate = " & WC_Data.GetDateSQLValue(obj.LeaseStartDate) & ", " & _
                                "LeaseEndDate = " & WC_Data.GetDateSQLValue(obj.LeaseEndDate) & ", " & _
                                "LeaseContact = " & obj.LeaseContact.ToString() & ", " & _
                                "LeaseContactName = " & WC_Data.GetStringSQLValue(obj.LeaseContactName, 150) & ", " & _
                                "LeaseContactPhone = " & WC_Data.GetStringSQLValue(obj.LeaseContactPhone, 20) & ", " & _
                                "HousingCategoryAffordable = " & WC_Data.GetBooleanSQLValue(obj.HousingCategoryAffordable) & ", " & _
                                "HousingCategoryCorporate = " & WC_Data.GetBooleanSQLValue(obj.HousingCategoryCorporate) & ", " & _
                                "HousingCategoryStudent = " & WC_Data.GetBooleanSQLValue(obj.HousingCategoryStudent) & ", " & _
                                "HousingCategoryConventional = " & WC_Data.GetBooleanSQLValue(obj.HousingCategoryConventional) & ", " & _
                                "HousingCategoryMixedUse = " & WC_Data.GetBooleanSQLValue(obj.HousingCategoryMixedUse) & ", " & _
                                "HousingCategoryMilitary = " & WC_Data.GetBooleanSQLValue(obj.HousingCategoryMilitary) & ", " & _
                                "HousingCategoryTaxCredit = " & WC_Data.GetBooleanSQLValue(obj.HousingCategoryTaxCredit) & ", " & _
                                "HousingCategorySenior = " & WC_Data.GetBooleanSQLValue(obj.HousingCategorySenior) & ", " & _
                                "HousingCategoryOther = " & WC_Data.GetBooleanSQLValue(obj.HousingCategoryOther) & ", " & _
                                "HousingCategoryOtherValue = " & WC_Data.GetStringSQLValue(obj.HousingCategoryOtherValue, 50) & _
                            " Where " & _
                                "Id = " & obj.Id.ToString()

            Dim objData As WC_Data = InitializeDataAccessLayer()

            ' This uses the same transaction choice as Insert, so inside Save the update belongs
            ' to the batch transaction.
            If Not Me.TransactionConnection Is Nothing Then
                objData.ExecuteUpdateCommand(strSQL, Me.TransactionConnection, Me.TransactionObject)
            Else
                objData.ExecuteUpdateCommand(strSQL, Nothing, Nothing)
            End If

            objData.Dispose()

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Removes the row by obj.Id alone. None of the other properties on obj are read.
    ''' </summary>
    Public Sub Delete(ByVal obj As WelviNo.WC_VertAptAssoc_ProfileType_Property)
        Try

            ' When obj.Id is 0, the statement targets Id = 0. Inside Save that case never arrives
            ' here, because an Id of 0 is turned into Added first.
            Dim strSQL As String = "Delete From VertAptAssoc_ProfileType_Property Where Id = " & obj.Id.ToString()

            Dim objData As WC_Data = InitializeDataAccessLayer()

            ' This uses the same transaction choice as Insert and Update.
            If Not Me.TransactionConnection Is Nothing Then
                objData.ExecuteDeleteCommand(strSQL, Me.TransactionConnection, Me.TransactionObject)
            Else
                objData.ExecuteDeleteCommand(strSQL, Nothing, Nothing)
            End If

            objData.Dispose()


        Catch ex As Exception
            Throw ex
        End Try
    End Sub


    ''' <summary>
    ''' Applies every pending change in objCollection as one transaction, choosing Insert, Update or
    ''' Delete from each object's ObjectCollectionState.
    ''' </summary>
    Public Sub Save(ByVal objCollection As List(Of WelviNo.WC_VertAptAssoc_ProfileType_Property))
        Dim objData As WC_Data = InitializeDataAccessLayer()
        ' The connection is opened here because BeginTransaction needs an open connection.
        objData.Connection.Open()

        ' The transaction is started at ReadUncommitted isolation.
        Dim trans As SqlClient.SqlTransaction = objData.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)

        Try

            ' Insert, Update and Delete read these two members, so they must be set before the
            ' loop for the commands to join this transaction.
            Me.TransactionConnection = objData.Connection
            Me.TransactionObject = trans

            For Each obj As WelviNo.WC_VertAptAssoc_ProfileType_Property In objCollection

                ' An unsaved object always goes to Insert, whatever state it carries. For example,
                ' an object with Id 0 marked Modified is switched to Added and inserted, not
                ' updated.
                If obj.Id = 0 Then
                    obj.ObjectCollectionState = WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Added
                End If

                ' Objects in any other state, such as Unchanged, match no case and are skipped.
                Select Case obj.ObjectCollectionState
                    Case WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Added
                        Insert(obj)
                    Case WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Modified
                        Update(obj)
                    Case WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Removed
                        Delete(obj)
                End Select

            Next

            ' The commit runs only after every object in the list has been handled, so any
            ' exception inside the loop means nothing is committed.
            trans.Commit()

            ' Every object is reset after the commit, including objects that were Removed. This
            ' loop is skipped when an exception occurs, so on failure each object keeps its
            ' pending state, and objects that were inserted before the failure keep the Id they
            ' were given.
            For Each obj As WelviNo.WC_VertAptAssoc_ProfileType_Property In objCollection
                obj.ObjectCollectionState = WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Unchanged
            Next

        Catch ex As Exception

            ' The open transaction and the caught exception are passed to
            ' WC_SQLTransaction.RollBackTransaction.
            WC_SQLTransaction.RollBackTransaction(trans, ex)

        Finally
            ' Runs on both success and failure, so the connection opened above is disposed on both
            ' paths.
            objData.Dispose()
        End Try
    End Sub


    ''' <summary>
    ''' Returns the row with the given Id, or Nothing when no row matches.
    ''' </summary>
    Public Function GetVertAptAssoc_ProfileType_Property(ByVal Id As Integer) As WelviNo.WC_VertAptAssoc_ProfileType_Property

        Dim objCollection As New List(Of WelviNo.WC_VertAptAssoc_ProfileType_Property)
        Dim objData As WC_Data = InitializeDataAccessLayer()

        Try
            ' The Id is an Integer, so only a number goes into the statement text.
            Dim strSQL As String = "Select * From VertAptAssoc_ProfileType_Property Where Id = " & Id
            objData.OpenDataReader(strSQL, CommandType.Text, Nothing)

            ' Each row is mapped first and then marked, so the values recorded as original are the
            ' loaded ones and not the defaults of a new object.
            While objData.DataReader.Read()
                Dim obj As New WelviNo.WC_VertAptAssoc_ProfileType_Property()
                MapDataReaderToObject(objData.DataReader, obj)
                obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                objCollection.Add(obj)
            End While

            objData.CloseDataReader()

        Catch ex As Exception
            Throw ex
        Finally
            objData.Dispose()
        End Try

        ' When several rows match, only the first one read is returned.
        If objCollection.Count = 0 Then
            Return Nothing
        Else
            Return objCollection(0)
        End If

    End Function

    ''' <summary>
    ''' Finds a row by ProfileId, not by Id. It returns Nothing when no row matches.
    ''' </summary>
    Public Function GetVertAptAssoc_ProfileType_PropertyByProfileId(ByVal Id As Integer) As WelviNo.WC_VertAptAssoc_ProfileType_Property

        Dim objCollection As New List(Of WelviNo.WC_VertAptAssoc_ProfileType_Property)
        Dim objData As WC_Data = InitializeDataAccessLayer()

        Try
            ' A profile can match several rows. The query has no ORDER BY, so which one is read
            ' first, and therefore returned, is not fixed by the query.
            Dim strSQL As String = "Select * From VertAptAssoc_ProfileType_Property Where ProfileId = " & Id
            objData.OpenDataReader(strSQL, CommandType.Text, Nothing)

            While objData.DataReader.Read()
                Dim obj As New WelviNo.WC_VertAptAssoc_ProfileType_Property()
                MapDataReaderToObject(objData.DataReader, obj)
                obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                objCollection.Add(obj)
            End While

            objData.CloseDataReader()
        Catch ex As Exception
            Throw ex
        Finally
            objData.Dispose()
        End Try

        ' Only the first row read is returned; any other rows for the same profile are read but
        ' dropped.
        If objCollection.Count = 0 Then
            Return Nothing
        Else
            Return objCollection(0)
        End If

    End Function


    ''' <summary>
    ''' Loads every row whose Id appears in Ids. Ids that match no row are left out, and repeating
    ''' an Id in the list does not repeat its row. Passing Nothing for Ids fails at the Count check.
    ''' </summary>
    Public Function GetVertAptAssoc_ProfileType_PropertyList(ByVal Ids As List(Of Integer)) As List(Of WelviNo.WC_VertAptAssoc_ProfileType_Property)

        Dim objCollection As New List(Of WelviNo.WC_VertAptAssoc_ProfileType_Property)
        Dim objData As WC_Data = InitializeDataAccessLayer()

        Try
            ' An empty list skips the query and returns an empty list, since the statement would
            ' otherwise end in "in ()", which is not valid SQL.
            If Ids.Count > 0 Then
                ' The result follows the order in which the reader returns rows, not the order of
                ' Ids.
                Dim strSQL As String = "Select * From VertAptAssoc_ProfileType_Property Where Id in (" & WC_ListHelper.ConvertListToCommaSeperatedString(Ids, False) & ")"
                objData.OpenDataReader(strSQL, CommandType.Text, Nothing)

                While objData.DataReader.Read()
                    Dim obj As New WelviNo.WC_VertAptAssoc_ProfileType_Property()
                    MapDataReaderToObject(objData.DataReader, obj)
                    obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    objCollection.Add(obj)
                End While

                objData.CloseDataReader()
            End If

        Catch ex As Exception
            Throw ex
        Finally
            objData.Dispose()
        End Try

        ' The result is never Nothing; when nothing matches, it is an empty list.
        Return objCollection
    End Function
#End Region

#Region " Public Routines "
    ''' <summary>
    ''' Copies columns from the reader's current row into obj. Each property is set only when the
    ''' reader has that column, so a query selecting fewer columns leaves the rest of obj's
    ''' properties untouched. The caller must already have moved the reader onto a row with Read.
    ''' </summary>
    Public Sub MapDataReaderToObject(ByVal DataReader As SqlClient.SqlDataReader, ByVal obj As WelviNo.WC_VertAptAssoc_ProfileType_Property)

        ' Id, ProfileId, the five type Ids, YearBuilt, Size, unit and building counts, and
        ' LeaseContact are converted with CInt. This matches Insert and Update, which write them
        ' as bare numbers.
        If WC_Data.DataReaderHasColumn("Id", DataReader) = True Then
            obj.Id = CInt(WC_Data.GetDataReaderItemValue("Id", DataReader))
        End If

        If WC_Data.DataReaderHasColumn("ProfileId", DataReader) = True Then
            obj.ProfileId = CInt(WC_Data.GetDataReaderItemValue("ProfileId", DataReader))
        End If

        If WC_Data.DataReaderHasColumn("PropertyTypeId", DataReader) = True Then
            obj.PropertyTypeId = CInt(WC_Data.GetDataReaderItemValue("PropertyTypeId", DataReader))
        End If

        If WC_Data.DataReaderHasColumn("PropertyClassTypeId", DataReader) = True Then
            obj.PropertyClassTypeId = CInt(WC_Data.GetDataReaderItemValue("PropertyClassTypeId", DataReader))
        End If

        If WC_Data.DataReaderHasColumn("HousingTypeId", DataReader) = True Then
            obj.HousingTypeId = CInt(WC_Data.GetDataReaderItemValue("HousingTypeId", DataReader))
        End If

        If WC_Data.DataReaderHasColumn("HousingCategoryTypeId", DataReader) = True Then
            obj.HousingCategoryTypeId = CInt(WC_Data.GetDataReaderItemValue("HousingCategoryTypeId", DataReader))
        End If

        If WC_Data.DataReaderHasColumn("LocationClassTypeId", DataReader) = True Then
            obj.LocationClassTypeId = CInt(WC_Data.GetDataReaderItemValue("LocationClassTypeId", DataReader))
        End If

        If WC_Data.DataReaderHasColumn("YearBuilt", DataReader) = True Then
            obj.YearBuilt = CInt(WC_Data.GetDataReaderItemValue("YearBuilt", DataReader))
        End If

        If WC_Data.DataReaderHasColumn("Size", DataReader) = True Then
            obj.Size = CInt(WC_Data.GetDataReaderItemValue("Size", DataReader))
        End If

        If WC_Data.DataReaderHasColumn("NumberOfUnits", DataReader) = True Then
            obj.NumberOfUnits = CInt(WC_Data.GetDataReaderItemValue("NumberOfUnits", DataReader))
        End If

        If WC_Data.DataReaderHasColumn("NumberOfBuildings", DataReader) = True Then
            obj.NumberOfBuildings = CInt(WC_Data.GetDataReaderItemValue("NumberOfBuildings", DataReader))
        End If

        ' The district, lease, contact name, phone and other-value columns are converted with
        ' CStr. They are the columns that Insert and Update pass through GetStringSQLValue.
        If WC_Data.DataReaderHasColumn("DistrictNationalCongressional", DataReader) = True Then
            obj.DistrictNationalCongressional = CStr(WC_Data.GetDataReaderItemValue("DistrictNationalCongressional", DataReader))
        End If

        If WC_Data.DataReaderHasColumn("DistrictStateHouse", DataReader) = True Then
            obj.DistrictStateHouse = CStr(WC_Data.GetDataReaderItemValue("DistrictStateHouse", DataReader))
        End If

        If WC_Data.DataReaderHasColumn("DistrictStateSenate", DataReader) = True Then
            obj.DistrictStateSenate = CStr(WC_Data.GetDataReaderItemValue("DistrictStateSenate", DataReader))
        End If

        If WC_Data.DataReaderHasColumn("Lease", DataReader) = True Then
            obj.Lease = CStr(WC_Data.GetDataReaderItemValue("Lease", DataReader))
        End If

        ' Both lease dates are converted with CDate. They are the columns that Insert and Update
        ' write through GetDateSQLValue.
        If WC_Data.DataReaderHasColumn("LeaseStartDate", DataReader) = True Then
            obj.LeaseStartDate = CDate(WC_Data.GetDataReaderItemValue("LeaseStartDate", DataReader))
        End If

        If WC_Data.DataReaderHasColumn("LeaseEndDate", DataReader) = True Then
            obj.LeaseEndDate = CDate(WC_Data.GetDataReaderItemValue("LeaseEndDate", DataReader))
        End If

        If WC_Data.DataReaderHasColumn("LeaseContact", DataReader) = True Then
            obj.LeaseContact = CInt(WC_Data.GetDataReaderItemValue("LeaseContact", DataReader))
        End If

        If WC_Data.DataReaderHasColumn("LeaseContactName", DataReader) = True Then
            obj.LeaseContactName = CStr(WC_Data.GetDataReaderItemValue("LeaseContactName", DataReader))
        End If

        If WC_Data.DataReaderHasColumn("LeaseContactPhone", DataReader) = True Then
            obj.LeaseContactPhone = CStr(WC_Data.GetDataReaderItemValue("LeaseContactPhone", DataReader))
        End If

        ' The nine HousingCategory flags are converted with CBool. They are the columns that
        ' Insert and Update write through GetBooleanSQLValue.
        If WC_Data.DataReaderHasColumn("HousingCategoryAffordable", DataReader) = True Then
            obj.HousingCategoryAffordable = CBool(WC_Data.GetDataReaderItemValue("HousingCategoryAffordable", DataReader))
        End If

        If WC_Data.DataReaderHasColumn("HousingCategoryCorporate", DataReader) = True Then
            obj.HousingCategoryCorporate = CBool(WC_Data.GetDataReaderItemValue("HousingCategoryCorporate", DataReader))
        End If

        If WC_Data.DataReaderHasColumn("HousingCategoryStudent", DataReader) = True Then
            obj.HousingCategoryStudent = CBool(WC_Data.GetDataReaderItemValue("HousingCategoryStudent", DataReader))
        End If

        If WC_Data.DataReaderHasColumn("HousingCategoryConventional", DataReader) = True Then
            obj.HousingCategoryConventional = CBool(WC_Data.GetDataReaderItemValue("HousingCategoryConventional", DataReader))
        End If

        If WC_Data.DataReaderHasColumn("HousingCategoryMixedUse", DataReader) = True Then
            obj.HousingCategoryMixedUse = CBool(WC_Data.GetDataReaderItemValue("HousingCategoryMixedUse", DataReader))
        End If

        If WC_Data.DataReaderHasColumn("HousingCategoryMilitary", DataReader) = True Then
            obj.HousingCategoryMilitary = CBool(WC_Data.GetDataReaderItemValue("HousingCategoryMilitary", DataReader))
        End If

        If WC_Data.DataReaderHasColumn("HousingCategoryTaxCredit", DataReader) = True Then
            obj.HousingCategoryTaxCredit = CBool(WC_Data.GetDataReaderItemValue("HousingCategoryTaxCredit", DataReader))
        End If

        If WC_Data.DataReaderHasColumn("HousingCategorySenior", DataReader) = True Then
            obj.HousingCategorySenior = CBool(WC_Data.GetDataReaderItemValue("HousingCategorySenior", DataReader))
        End If

        If WC_Data.DataReaderHasColumn("HousingCategoryOther", DataReader) = True Then
            obj.HousingCategoryOther = CBool(WC_Data.GetDataReaderItemValue("HousingCategoryOther", DataReader))
        End If

        ' HousingCategoryOtherValue is the last column. A new column needs its own guarded block
        ' here, as well as entries in Insert and Update.
        If WC_Data.DataReaderHasColumn("HousingCategoryOtherValue", DataReader) = True Then
            obj.HousingCategoryOtherValue = CStr(WC_Data.GetDataReaderItemValue("HousingCategoryOtherValue", DataReader))
        End If


    End Sub
#End Region
End Class
