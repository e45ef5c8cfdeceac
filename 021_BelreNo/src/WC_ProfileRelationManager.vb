' Stores and reads the rows of the ProfileRelations table, each of which links a profile
' (ProfileID) to a related profile (RelProfileID) under a relation type and its inverse. Every
' database call gets a WC_Data object, from InitializeDataAccessLayer or from New WC_Data(""), and
' disposes of it when done. Insert, Update and Delete can join a caller's connection and
' transaction, and Save runs them over a whole list inside one transaction. The read methods fill
' objects through the shared MapDataReaderToObject. Some of them then attach full profile objects
' loaded by the profile managers. Relations are usually kept in pairs, one row for each direction,
' which RelateProfiles, CreateRelationAndInverseRelation, CreateEmployeeRelationship and
' UpdateRelationship create or keep in step.
Imports WelviNo
Imports System.Web
''' <summary>
''' Relies on the base class for InitializeDataAccessLayer, ConnectionString and the
''' TransactionInUse, TransactionConnection and TransactionObject members used below.
''' </summary>
Public Class WC_ProfileRelationManager
    Inherits WC_DataManagerBase

#Region "Insert Update Delete Save"

    ''' <summary>
    ''' Inserts one relation row and writes the ID that ExecuteInsertCommand returns back into
    ''' obj.RelationID. If the row is a main or billing contact, it then clears that flag on the
    ''' owner's other rows. Passing a connection makes both statements run on it and the given
    ''' transaction. Without one, each command goes through the data layer's own connection.
    ''' </summary>
    Public Sub Insert(ByVal obj As WC_ProfileRelation, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        ' Both timestamps are overwritten here, so any dates the caller set on obj are ignored by
        ' the insert.
        obj.DateCreated = DateTime.Now.ToString
        obj.DateChanged = DateTime.Now.ToString

        Try
            ' Integer fields are written as plain numbers. Strings, dates and booleans go through
            ' the WC_Data formatting helpers, and the column order must match the VALUES order one
            ' for one.
            Dim sQuery As String = "Insert Into ProfileRelations(ProfileID, RelProfileID, RelationTypeID, InvRelationTypeID, RelationType, InvRelationType, DateCreated, DateChanged, MainContact, ReceivesCommunication, Title, BillingContact)VALUES(" & obj.ProfileID.ToString & ", " & obj.RelProfileID.ToString & ", " & obj.RelationTypeID.ToString & ", " & obj.InvRelationTypeID.ToString & ", " & BelreNo.WC_Data.GetStringSQLValue(obj.RelationType) & ", " & BelreNo.WC_Data.GetStringSQLValue(obj.InvRelationType) & ", " & BelreNo.WC_Data.GetDateSQLValueWithTime(obj.DateCreated) & ", " & BelreNo.WC_Data.GetDateSQLValueWithTime(obj.DateChanged) & ", " & BelreNo.WC_Data.GetBooleanSQLValue(obj.MainContact) & ", " & BelreNo.WC_Data.GetBooleanSQLValue(obj.ReceivesCommunication) & ", " & BelreNo.WC_Data.GetStringSQLValue(obj.Title) & ", " & BelreNo.WC_Data.GetBooleanSQLValue(obj.BillingContact) & ")"
            Dim lstUpdateCommands = New List(Of String)
            ' The {0} placeholders are filled with the new RelationID after the insert. For
            ' example, a new ID of 57 yields "RelationID <> 57 AND ProfileId in (SELECT ProfileId
            ' ... WHERE RelationID = 57)". That clears MainContact on every other relation owned
            ' by the same ProfileID, so at most one main contact remains for that owner.
            If obj.MainContact Then
                lstUpdateCommands.Add("UPDATE ProfileRelations SET MainContact = 0 WHERE (RelationID <> {0}) AND ProfileId in (SELECT ProfileId FROM ProfileRelations WHERE RelationID = {0})")
            End If
            ' Same rule as above for BillingContact. When both flags are set, the two UPDATEs are
            ' joined with "; " into a single batch.
            If obj.BillingContact Then
                lstUpdateCommands.Add("UPDATE ProfileRelations SET BillingContact = 0 WHERE (RelationID <> {0}) AND ProfileId in (SELECT ProfileId FROM ProfileRelations WHERE RelationID = {0})")
            End If


            ' The data layer is created only after the SQL text is built, so a failure while
            ' formatting values never opens a connection.
            Dim dataAccessLayer As WC_Data = InitializeDataAccessLayer()

            ' The follow-up updates must run after the insert because they need the RelationID it
            ' returns.
            If TransactionConnection IsNot Nothing Then
                obj.RelationID = dataAccessLayer.ExecuteInsertCommand(sQuery, TransactionConnection, TransactionObject)
                If (lstUpdateCommands.Any) Then
                    ' Runs on the caller's connection and transaction, so the insert and the flag
                    ' reset commit or roll back together with the rest of the caller's work.
                    dataAccessLayer.ExecuteUpdateCommand(String.Join("; ", lstUpdateCommands.Select(Function(x) String.Format(x, obj.RelationID)).ToArray), TransactionConnection, TransactionObject)
                End If

            Else
                obj.RelationID = dataAccessLayer.ExecuteInsertCommand(sQuery)
                If (lstUpdateCommands.Any) Then
                    dataAccessLayer.ExecuteUpdateCommand(String.Join("; ", lstUpdateCommands.Select(Function(x) String.Format(x, obj.RelationID)).ToArray))
                End If
            End If

            ' Dispose runs only on success, and any exception is rethrown to the caller.
            dataAccessLayer.Dispose()
        Catch ex As Exception

            Throw ex

        End Try


    End Sub

    ''' <summary>
    ''' Rewrites every column of the row identified by obj.RelationID, including DateCreated as held
    ''' on the object. When the row is a main or billing contact, the flag is first cleared on all
    ''' of the owner's rows, in the same batch.
    ''' </summary>
    Public Sub Update(ByVal obj As WC_ProfileRelation, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        ' Only DateChanged is refreshed, and DateCreated keeps whatever value obj already carries.
        obj.DateChanged = DateTime.Now.ToString

        Try
            ' All columns come from obj, so any property left unset on a partly loaded object
            ' overwrites the stored value.
            Dim sQuery As String = "Update ProfileRelations Set ProfileID = " & obj.ProfileID.ToString & ", RelProfileID = " & obj.RelProfileID.ToString & ", RelationTypeID = " & obj.RelationTypeID.ToString & ", InvRelationTypeID = " & obj.InvRelationTypeID.ToString & ", RelationType = " & BelreNo.WC_Data.GetStringSQLValue(obj.RelationType) & ", InvRelationType = " & BelreNo.WC_Data.GetStringSQLValue(obj.InvRelationType) & ", DateCreated = " & BelreNo.WC_Data.GetDateSQLValueWithTime(obj.DateCreated) & ", DateChanged = " & BelreNo.WC_Data.GetDateSQLValueWithTime(obj.DateChanged) & ", MainContact = " & BelreNo.WC_Data.GetBooleanSQLValue(obj.MainContact) & ", ReceivesCommunication = " & BelreNo.WC_Data.GetBooleanSQLValue(obj.ReceivesCommunication) & ", Title = " & BelreNo.WC_Data.GetStringSQLValue(obj.Title) & ", BillingContact = " & BelreNo.WC_Data.GetBooleanSQLValue(obj.BillingContact) & " Where RelationID = " & obj.RelationID.ToString


            Dim dataAccessLayer As WC_Data = InitializeDataAccessLayer()

            ' The reset is put in front of the UPDATE, so it runs first and the row being saved
            ' then sets its own flag back to 1. For ProfileID 12 the batch starts "UPDATE
            ' ProfileRelations SET MainContact = 0 WHERE MainContact = 1 AND ProfileId = 12;
            ' Update ProfileRelations Set ...".
            If (obj.MainContact) Then
                sQuery = String.Format("UPDATE ProfileRelations SET MainContact = 0 WHERE MainContact = 1 AND ProfileId = {0}; {1}", obj.ProfileID, sQuery)
            End If

            ' Wraps the string again, so when both flags are set the BillingContact reset runs
            ' first, then the MainContact reset, then the row update.
            If (obj.BillingContact) Then
                sQuery = String.Format("UPDATE ProfileRelations SET BillingContact = 0 WHERE BillingContact = 1 AND ProfileId = {0}; {1}", obj.ProfileID, sQuery)
            End If
            ' With a connection passed in, the whole batch joins the caller's transaction.
            ' Otherwise it runs on its own.
            If TransactionConnection IsNot Nothing Then
                dataAccessLayer.ExecuteUpdateCommand(sQuery, TransactionConnection, TransactionObject)
            Else
                dataAccessLayer.ExecuteUpdateCommand(sQuery)
            End If

            dataAccessLayer.Dispose()
        Catch ex As Exception

            Throw ex

        End Try

    End Sub

    ''' <summary>
    ''' Deletes one relation together with the ProfilePermission rows tied to the same
    ''' ProfileID/RelProfileID pair.
    ''' </summary>
    Public Sub Delete(ByVal obj As WC_ProfileRelation, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)

        Try
            ' The permissions are found by joining on the relation row itself. They must therefore
            ' be deleted first, because once the relation row is gone the join matches nothing and
            ' the permissions would remain.
            Dim sQuery As String = " DELETE ProfilePermission FROM ProfilePermission JOIN ProfileRelations ON ProfileRelations.ProfileID = ProfilePermission.ProfileId AND ProfileRelations.RelProfileID = ProfilePermission.TargetProfileId WHERE ProfileRelations.RelationID = " & obj.RelationID.ToString
            sQuery = sQuery & "; Delete From ProfileRelations Where RelationID = " & obj.RelationID.ToString

            Dim dataAccessLayer As WC_Data = InitializeDataAccessLayer()

            If TransactionConnection IsNot Nothing Then
                dataAccessLayer.ExecuteDeleteCommand(sQuery, TransactionConnection, TransactionObject)
            Else
                dataAccessLayer.ExecuteDeleteCommand(sQuery)
            End If

            dataAccessLayer.Dispose()
        Catch ex As Exception

            Throw ex

        End Try

    End Sub

    ''' <summary>
    ''' Saves a list of relations in one transaction, choosing Insert, Update or Delete from each
    ''' item's ObjectCollectionState. Items in any other state are skipped. After a commit every
    ''' item is marked Unchanged, and that includes removed ones, which stay in the list.
    ''' </summary>
    Public Sub Save(ByVal objCollection As List(Of WC_ProfileRelation))

        ' The data layer is built directly with an empty string here rather than through
        ' InitializeDataAccessLayer, so the manager's ConnectionString is not applied.
        Dim dataAccessLayer As New WC_Data("")

        dataAccessLayer.Connection.Open()

        ' The connection is opened before the transaction begins, because BeginTransaction needs
        ' an open connection. Each Insert, Update or Delete below receives this connection and
        ' transaction.
        Dim tr As SqlClient.SqlTransaction = dataAccessLayer.Connection.BeginTransaction(Data.IsolationLevel.ReadUncommitted)

        Try
            For Each obj As WC_ProfileRelation In objCollection
                ' A zero RelationID means the row has never been stored, so it is forced into the
                ' Added state whatever it was marked. An item marked Removed with ID 0 is
                ' therefore inserted, not deleted.
                If obj.RelationID = 0 Then obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added

                Select Case obj.ObjectCollectionState
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Added

                        Insert(obj, dataAccessLayer.Connection, tr)

                    Case WC_DataStructureBase.WC_ObjectCollectionState.Modified

                        Update(obj, dataAccessLayer.Connection, tr)

                    Case WC_DataStructureBase.WC_ObjectCollectionState.Removed

                        Delete(obj, dataAccessLayer.Connection, tr)

                End Select
            Next

            ' States are reset only after a successful commit. On failure the objects keep their
            ' states, and any IDs already assigned by Insert remain on them.
            tr.Commit()

            For Each obj As WC_ProfileRelation In objCollection
                obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Unchanged
            Next

        Catch ex As Exception

            ' Any failure in the loop or in the commit hands the transaction and the exception to
            ' WC_SQLTransaction.RollBackTransaction.
            WC_SQLTransaction.RollBackTransaction(tr, ex)

        Finally

            ' The Finally block disposes the data layer on both paths.
            dataAccessLayer.Dispose()

        End Try

    End Sub

#End Region

#Region "Get Methods"

    ''' <summary>
    ''' Loads relations by RelationID with all ProfileRelations columns. Each object's current
    ''' values are recorded as its original values, which gives later change tracking a clean
    ''' baseline.
    ''' </summary>
    Public Function GetProfileRelationsList(ByVal RelationIDs As List(Of Integer)) As List(Of WC_ProfileRelation)

        Dim objCol As New List(Of WC_ProfileRelation)

        ' An empty ID list returns an empty list without touching the database, and it also avoids
        ' building an empty "in ()" clause.
        If RelationIDs.Count > 0 Then

            Dim dataAcessLayer As WC_Data = InitializeDataAccessLayer()

            Try

                ' The IDs are joined by WC_ListHelper into the IN list. IDs with no matching row
                ' are simply absent from the result.
                Dim sQuery As String = "Select * From ProfileRelations Where RelationID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(RelationIDs, False) & ")"

                dataAcessLayer.OpenDataReader(sQuery, CommandType.Text)

                While dataAcessLayer.DataReader.Read

                    Dim obj As New WC_ProfileRelation

                    MapDataReaderToObject(dataAcessLayer.DataReader, obj)

                    ' This is done after mapping so that freshly loaded objects start with no
                    ' pending changes.
                    obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()

                    objCol.Add(obj)

                End While

                dataAcessLayer.CloseDataReader()

            Catch ex As Exception

                Throw ex

            Finally
                dataAcessLayer.Dispose()
            End Try

        End If

        Return objCol

    End Function

    ''' <summary>
    ''' Loads every relation owned by the given profiles, adding each relation type's
    ''' PrimaryRelation flag.
    ''' </summary>
    Public Function GetProfileRelationsListByProfileID(ByVal ProfileIDs As List(Of Integer)) As List(Of WC_ProfileRelation)

        Dim objCol As New List(Of WC_ProfileRelation)

        If ProfileIDs.Count > 0 Then

            Dim dataAcessLayer As WC_Data = InitializeDataAccessLayer()

            Try

                ' The INNER JOIN drops relations whose RelationTypeID has no row in RelationType,
                ' so this can return fewer rows than the LEFT JOIN variant below for the same
                ' profiles.
                Dim sQuery As String = "Select ProfileRelations.*, RelationType.PrimaryRelation From ProfileRelations Inner Join RelationType On ProfileRelations.RelationTypeID = RelationType.RelationTypeID  Where ProfileID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(ProfileIDs, False) & ")"

                dataAcessLayer.OpenDataReader(sQuery, CommandType.Text)

                While dataAcessLayer.DataReader.Read

                    Dim obj As New WC_ProfileRelation

                    MapDataReaderToObject(dataAcessLayer.DataReader, obj)

                    obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()

                    objCol.Add(obj)

                End While

                dataAcessLayer.CloseDataReader()

            Catch ex As Exception

                Throw ex

            Finally
                dataAcessLayer.Dispose()
            End Try

        End If

        Return objCol

    End Function

    ''' <summary>
    ''' A single-ID convenience overload that wraps the ID in a one-item list and defers to the list
    ''' version, so it has the same join and empty-result behaviour.
    ''' </summary>
    Public Function GetProfileRelationsListByProfileID(ByVal ProfileID As Integer) As List(Of WC_ProfileRelation)

        Dim objColl As New List(Of WC_ProfileRelation)
        Dim intProfileIDList As New List(Of Integer)
        intProfileIDList.Add(ProfileID)

        objColl = GetProfileRelationsListByProfileID(intProfileIDList)

        Return objColl
    End Function

    ''' <summary>
    ''' Returns only the RelProfileID of every relation owned by the given profiles. A profile
    ''' related twice appears twice, because nothing removes duplicates.
    ''' </summary>
    Public Function GetRelProfileIDsListByProfileIDs(ByVal ProfileIDs As List(Of Integer)) As List(Of Integer)

        Dim lstRelProfileIDs As New List(Of Integer)
        If ProfileIDs.Count > 0 Then

            Dim dataAcessLayer As WC_Data = InitializeDataAccessLayer()

            Try

                Dim sQuery As String = "Select RelProfileID From ProfileRelations Where ProfileID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(ProfileIDs, False) & ")"

                dataAcessLayer.OpenDataReader(sQuery, CommandType.Text)

                While dataAcessLayer.DataReader.Read

                    ' Column 0 is RelProfileID, the only selected column.
                    lstRelProfileIDs.Add(dataAcessLayer.DataReader.GetInt32(0))

                End While

                dataAcessLayer.CloseDataReader()

            Catch ex As Exception

                Throw ex

            Finally
                dataAcessLayer.Dispose()
            End Try

        End If

        Return lstRelProfileIDs

    End Function

    ''' <summary>
    ''' Loads relations owned by the given profiles and attaches to each the full WC_Profile of its
    ''' related profile (RelProfileID). The profiles are fetched in one GetProfileList call after
    ''' the reader is closed.
    ''' </summary>
    Public Function GetProfileRelationsListWithProfileDetailsByProfileID(ByVal ProfileIDs As List(Of Integer)) As List(Of WC_ProfileRelation)

        Dim objCol As New List(Of WC_ProfileRelation)

        If ProfileIDs.Count > 0 Then

            Dim dataAcessLayer As WC_Data = InitializeDataAccessLayer()

            Try

                Dim intProfileIDs As New List(Of Integer)

                ' The LEFT OUTER JOIN keeps relations whose type is missing. PrimaryRelation is
                ' then null for those rows, and how GetDataReaderItemValue treats that value
                ' decides what the mapped flag becomes.
                Dim sQuery As String = "Select ProfileRelations.*, RelationType.PrimaryRelation From ProfileRelations LEFT OUTER JOIN RelationType ON ProfileRelations.RelationTypeID = RelationType.RelationTypeId Where ProfileID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(ProfileIDs, False) & ")"

                dataAcessLayer.OpenDataReader(sQuery, CommandType.Text)

                While dataAcessLayer.DataReader.Read

                    Dim obj As New WC_ProfileRelation

                    MapDataReaderToObject(dataAcessLayer.DataReader, obj)

                    obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()

                    ' Related IDs are collected while reading so that all profiles can be loaded
                    ' in a single call afterwards.
                    intProfileIDs.Add(obj.RelProfileID)

                    objCol.Add(obj)

                End While

                dataAcessLayer.CloseDataReader()

                Dim objProfileManager As New WC_ProfileManager

                ' This runs after CloseDataReader, so the reader is no longer active when the
                ' profile manager queries the database.
                Dim objProfileCollection As List(Of WC_Profile) = objProfileManager.GetProfileList(intProfileIDs)

                ' Matches each relation to its profile by RelProfileID. Exit For keeps the first
                ' match, and relations whose profile was not returned keep RelatedProfile unset.
                ' The cost grows with relations times profiles.
                For Each objProfileRelation As WC_ProfileRelation In objCol

                    For Each objProfile As WC_Profile In objProfileCollection

                        If objProfileRelation.RelProfileID = objProfile.ProfileId Then
                            objProfileRelation.RelatedProfile = objProfile
                            Exit For
                        End If

                    Next
                Next

            Catch ex As Exception

                Throw ex

            Finally
                dataAcessLayer.Dispose()
            End Try

        End If

        Return objCol

    End Function

    ''' <summary>
    ''' Mobile counterpart of the method above. It builds WC_ProfileRelation_Mobile objects, reuses
    ''' the same mapper, and attaches WC_Profile_Mobile objects through RelatedProfileMobile.
    ''' </summary>
    Public Function GetProfileRelationsListWithProfileDetailsByProfileIDForMobile(ByVal ProfileIDs As List(Of Integer)) As List(Of WC_ProfileRelation_Mobile)

        Dim objCol As New List(Of WC_ProfileRelation_Mobile)

        If ProfileIDs.Count > 0 Then

            Dim dataAcessLayer As WC_Data = InitializeDataAccessLayer()

            Try

                Dim intProfileIDs As New List(Of Integer)

                ' Unlike the non-mobile version, PrimaryRelation here comes from the inverse
                ' relation type, which is joined on InvRelationTypeId under the alias
                ' InvRelationType.
                Dim sQuery As String = "Select ProfileRelations.*, InvRelationType.PrimaryRelation From ProfileRelations LEFT OUTER JOIN RelationType InvRelationType ON ProfileRelations.InvRelationTypeId = InvRelationType.RelationTypeId Where ProfileID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(ProfileIDs, False) & ")"

                dataAcessLayer.OpenDataReader(sQuery, CommandType.Text)

                While dataAcessLayer.DataReader.Read

                    Dim obj As New WC_ProfileRelation_Mobile

                    MapDataReaderToObject(dataAcessLayer.DataReader, obj)

                    obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()

                    intProfileIDs.Add(obj.RelProfileID)

                    objCol.Add(obj)

                End While

                dataAcessLayer.CloseDataReader()

                ' When no relations were found, a single 0 is passed, so GetProfileListForMobile
                ' always receives a non-empty list.
                If intProfileIDs.Count = 0 Then
                    intProfileIDs.Add(0)
                End If

                Dim objProfileManager As New WC_ProfileManager_Mobile

                ' A placeholder 0 can match only a profile whose ProfileId is 0. With no relations
                ' in objCol the matching loop below does nothing anyway.
                Dim objProfileCollection As List(Of WC_Profile_Mobile) = objProfileManager.GetProfileListForMobile(intProfileIDs)

                For Each objProfileRelation As WC_ProfileRelation_Mobile In objCol

                    For Each objProfile As WC_Profile_Mobile In objProfileCollection
                        If objProfileRelation.RelProfileID = objProfile.ProfileId Then
                            objProfileRelation.RelatedProfileMobile = objProfile
                            Exit For
                        End If
                    Next
                Next

            Catch ex As Exception

                Throw ex

            Finally
                dataAcessLayer.Dispose()
            End Try

        End If

        Return objCol

    End Function

    ''' <summary>
    ''' Loads relations by RelationID, taking type names and descriptions from RelationType rather
    ''' than from the stored copies. Each relation is given the WC_Profile of its owner (ProfileID),
    ''' not of the related profile.
    ''' </summary>
    Public Function GetProfileRelationsListWithProfileDetails(ByVal RelationIDs As List(Of Integer)) As List(Of WC_ProfileRelation)

        Dim objCol As New List(Of WC_ProfileRelation)

        ' The data layer is created even for an empty ID list. The empty case then skips all
        ' queries and returns an empty list after Dispose.
        Dim dataAcessLayer As WC_Data = InitializeDataAccessLayer()

        Try

            If RelationIDs.Count > 0 Then

                Dim intProfileIDs As New List(Of Integer)

                ' RelationType and InvRelationType are read from the RelationType table, so the
                ' mapper gets current names. BillingContact is not selected, so the mapper leaves
                ' it at the new object's default.
                Dim sQuery As String = "Select ProfileRelations.RelationID, ProfileRelations.ProfileID, ProfileRelations.RelProfileID, ProfileRelations.RelationTypeID, ProfileRelations.InvRelationTypeID, ProfileRelations.DateCreated, ProfileRelations.DateChanged, ProfileRelations.MainContact, ProfileRelations.ReceivesCommunication, ProfileRelations.Title, RelationType.RelationType, RelationType.InvRelationType, RelationType.RelationDescr, RelationType.InvRelationDescr, RelationType.PrimaryRelation, RelationType.ViewMembersOnly From ProfileRelations Inner Join RelationType On ProfileRelations.RelationTypeID = RelationType.RelationTypeID Where RelationID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(RelationIDs, False) & ")"

                dataAcessLayer.OpenDataReader(sQuery, CommandType.Text)

                While dataAcessLayer.DataReader.Read

                    Dim obj As New WC_ProfileRelation

                    MapDataReaderToObject(dataAcessLayer.DataReader, obj)

                    obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()

                    ' Owner IDs are collected here, unlike the other detail loaders, which collect
                    ' RelProfileID.
                    intProfileIDs.Add(obj.ProfileID)

                    objCol.Add(obj)

                End While

                dataAcessLayer.CloseDataReader()

                Dim objProfileManager As New WC_ProfileManager
                ' The manager's connection string is passed on only when it is not blank, so the
                ' profile lookup hits the same database as the relations.
                If Me.ConnectionString.Trim <> "" Then
                    objProfileManager.ConnectionString = Me.ConnectionString
                End If

                Dim objProfileCollection As List(Of WC_Profile) = objProfileManager.GetProfileList(intProfileIDs)

                ' The match is on ProfileID, so RelatedProfile holds the owning profile here.
                For Each objProfileRelation As WC_ProfileRelation In objCol

                    For Each objProfile As WC_Profile In objProfileCollection

                        If objProfileRelation.ProfileID = objProfile.ProfileId Then
                            objProfileRelation.RelatedProfile = objProfile
                            Exit For
                        End If

                    Next

                Next

            End If

        Catch ex As Exception

            Throw ex

        Finally

            dataAcessLayer.Dispose()

        End Try

        Return objCol

    End Function

    ''' <summary>
    ''' Finds primary relations in which the given profiles are the related side (RelProfileID). It
    ''' then loads those relations through GetProfileRelationsListWithProfileDetails, which attaches
    ''' the owner's profile, so each result carries the profile on the other end from the input.
    ''' </summary>
    Public Function GetPrimaryRelationsWithProfileDetail(ByVal ProfileIDs As List(Of Integer)) As List(Of WC_ProfileRelation)

        Dim objRelationColl As New List(Of WC_ProfileRelation)

        If ProfileIDs.Count > 0 Then

            Dim dataAcessLayer As WC_Data = InitializeDataAccessLayer()

            Try

                If ProfileIDs.Count > 0 Then

                    Dim intIDs As New List(Of Integer)

                    ' Only RelationID is read here, and the INNER JOIN with PrimaryRelation = 1
                    ' limits the result to relation types flagged as primary.
                    Dim sQuery As String = "Select RelationID From ProfileRelations Inner Join RelationType On ProfileRelations.RelationTypeID = RelationType.RelationTypeID  Where PrimaryRelation = 1 And ProfileRelations.RelProfileID  in (" & WC_ListHelper.ConvertListToCommaSeperatedString(ProfileIDs, False) & ")"

                    dataAcessLayer.OpenDataReader(sQuery, CommandType.Text)

                    While dataAcessLayer.DataReader.Read

                        intIDs.Add(dataAcessLayer.DataReader.GetInt32(0))

                    End While

                    dataAcessLayer.CloseDataReader()

                    ' An empty intIDs makes the callee return an empty list without querying.
                    objRelationColl = GetProfileRelationsListWithProfileDetails(intIDs)

                End If

            Catch ex As Exception

                Throw ex

            Finally
                dataAcessLayer.Dispose()
            End Try

        End If

        Return objRelationColl

    End Function

    ''' <summary>
    ''' Lists related organisation profiles of a parent profile that are flagged OrgInd and Member,
    ''' limited to RelationTypeID 15 or 16. Each item carries the organisation name in Name and its
    ''' ProfileID in Value1. A ParentProfileID of zero or less returns an empty list.
    ''' </summary>
    Public Function GetRelatedMemberOrgProfileIDList(ByVal ParentProfileID As Integer) As List(Of WC_NameValueValue)
        Dim objClassCollection As New List(Of WC_NameValueValue)

        If ParentProfileID > 0 Then
            Dim dataAccessLayer As WC_Data = InitializeDataAccessLayer()
            Try
                ' The join goes from RelProfileID to Profile, so the filters and OrgName apply to
                ' the related profile, not the parent.
                Dim sQuery As String = "SELECT Profile.OrgName, RelProfileID FROM ProfileRelations " & _
                                 "INNER JOIN Profile " & _
                                 "ON ProfileRelations.RelProfileID = Profile.ProfileID " & _
                                 "WHERE (RelationTypeID = 15 OR RelationTypeID = 16) AND Profile.OrgInd = 1 And Profile.Member = 1 AND ProfileRelations.ProfileID = " & ParentProfileID

                dataAccessLayer.OpenDataReader(sQuery, CommandType.Text)

                While dataAccessLayer.DataReader.Read
                    Dim objClass As New WC_NameValueValue
                    ' Read by position: column 0 is OrgName and column 1 is RelProfileID, matching
                    ' the SELECT order.
                    objClass.Name = dataAccessLayer.DataReader.GetString(0)
                    objClass.Value1 = dataAccessLayer.DataReader.GetInt32(1)
                    objClassCollection.Add(objClass)
                End While

            Catch ex As Exception

                Throw ex

            Finally
                dataAccessLayer.Dispose()
            End Try

        End If
        Return objClassCollection
    End Function
    ''' <summary>
    ''' Returns the ProfileID related to ProfileId through a relation flagged BillingContact, or the
    ''' scalar the data layer yields when no row matches. A non-empty ConnectionString argument is
    ''' passed to InitializeDataAccessLayer.
    ''' </summary>
    Public Function GetBillingContactProfileId(ProfileId As Integer, Optional ConnectionString As String = "") As Integer
        ' The INNER JOIN to Profile means a billing relation whose related profile no longer
        ' exists is not found.
        Dim sSQL As String = String.Format("Select Profile.ProfileID From ProfileRelations INNER JOIN Profile ON ProfileRelations.RelProfileID = Profile.profileId WHERE BillingContact = 1 AND ProfileRelations.ProfileID = {0}", ProfileId)

        Dim dataAccessLayer As WC_Data = InitializeDataAccessLayer(ConnectionString)
        Dim intReturn As Integer = 0
        Try
            ' No Catch here: errors go straight to the caller after the Finally disposes the data
            ' layer.
            intReturn = dataAccessLayer.ExecuteScalarCommand(sSQL, WC_Data.ExpectedType.NumberType)
        Finally
            If dataAccessLayer IsNot Nothing Then
                dataAccessLayer.Dispose()
            End If
        End Try
        Return intReturn
    End Function
#End Region

#Region "Map DataReader to Object"

    ''' <summary>
    ''' Copies columns from the current reader row into obj, setting each property only when the
    ''' reader has that column. This lets every query above share it whatever columns it selects.
    ''' Properties without a column keep their current values, which are the defaults on a newly
    ''' created object.
    ''' </summary>
    Public Shared Sub MapDataReaderToObject(ByVal DataReader As SqlClient.SqlDataReader, ByVal obj As WC_ProfileRelation)

        ' Each check is by column name, so aliases in a SELECT must match these names for the
        ' value to be picked up.
        If WC_Data.DataReaderHasColumn("RelationID", DataReader) = True Then
            obj.RelationID = CType(WC_Data.GetDataReaderItemValue("RelationID", DataReader), Integer)
        End If

        If WC_Data.DataReaderHasColumn("ProfileID", DataReader) = True Then
            obj.ProfileID = CType(WC_Data.GetDataReaderItemValue("ProfileID", DataReader), Integer)
        End If

        If WC_Data.DataReaderHasColumn("RelProfileID", DataReader) = True Then
            obj.RelProfileID = CType(WC_Data.GetDataReaderItemValue("RelProfileID", DataReader), Integer)
        End If

        If WC_Data.DataReaderHasColumn("RelationTypeID", DataReader) = True Then
            obj.RelationTypeID = CType(WC_Data.GetDataReaderItemValue("RelationTypeID", DataReader), Integer)
        End If

        If WC_Data.DataReaderHasColumn("InvRelationTypeID", DataReader) = True Then
            obj.InvRelationTypeID = CType(WC_Data.GetDataReaderItemValue("InvRelationTypeID", DataReader), Integer)
        End If

        If WC_Data.DataReaderHasColumn("RelationType", DataReader) = True Then
            obj.RelationType = CType(WC_Data.GetDataReaderItemValue("RelationType", DataReader), String)
        End If

        If WC_Data.DataReaderHasColumn("InvRelationType", DataReader) = True Then
            obj.InvRelationType = CType(WC_Data.GetDataReaderItemValue("InvRelationType", DataReader), String)
        End If

        If WC_Data.DataReaderHasColumn("DateCreated", DataReader) = True Then
            obj.DateCreated = CType(WC_Data.GetDataReaderItemValue("DateCreated", DataReader), Date)
        End If

        If WC_Data.DataReaderHasColumn("DateChanged", DataReader) = True Then
            obj.DateChanged = CType(WC_Data.GetDataReaderItemValue("DateChanged", DataReader), Date)
        End If

        If WC_Data.DataReaderHasColumn("MainContact", DataReader) = True Then
            obj.MainContact = CType(WC_Data.GetDataReaderItemValue("MainContact", DataReader), Boolean)
        End If

        If WC_Data.DataReaderHasColumn("ReceivesCommunication", DataReader) = True Then
            obj.ReceivesCommunication = CType(WC_Data.GetDataReaderItemValue("ReceivesCommunication", DataReader), Boolean)
        End If

        If WC_Data.DataReaderHasColumn("Title", DataReader) = True Then
            obj.Title = CType(WC_Data.GetDataReaderItemValue("Title", DataReader), String)
        End If

        If WC_Data.DataReaderHasColumn("RelationDescr", DataReader) = True Then
            obj.RelationDescr = CType(WC_Data.GetDataReaderItemValue("RelationDescr", DataReader), String)
        End If

        If WC_Data.DataReaderHasColumn("InvRelationDescr", DataReader) = True Then
            obj.InvRelationDescr = CType(WC_Data.GetDataReaderItemValue("InvRelationDescr", DataReader), String)
        End If

        ' PrimaryRelation and the description columns exist only when a query joins RelationType,
        ' so for plain ProfileRelations selects they stay unset.
        If WC_Data.DataReaderHasColumn("PrimaryRelation", DataReader) = True Then
            obj.PrimaryRelation = CType(WC_Data.GetDataReaderItemValue("PrimaryRelation", DataReader), Boolean)
        End If

        If WC_Data.DataReaderHasColumn("ViewMembersOnly", DataReader) = True Then
            obj.ViewMembersOnly = CType(WC_Data.GetDataReaderItemValue("ViewMembersOnly", DataReader), Boolean)
        End If

    End Sub

#End Region

#Region "Public Custom Methods"

    ''' <summary>
    ''' Clears MainContact on every relation owned by the given profiles. It uses its own connection
    ''' and no transaction, and an empty list does nothing.
    ''' </summary>
    Public Sub ResetAllMainContacts(ByVal ProfileIDs As List(Of Integer))

        If ProfileIDs.Count > 0 Then

            Dim dataAcessLayer As WC_Data = InitializeDataAccessLayer()

            Try

                If ProfileIDs.Count > 0 Then

                    ' Only rows where the profile is the owner are touched. Rows in which it is
                    ' the related side keep their flags.
                    Dim sQuery As String = "Update ProfileRelations Set MainContact = 0 Where ProfileID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(ProfileIDs, False) & ")"

                    dataAcessLayer.ExecuteUpdateCommand(sQuery)

                End If

            Catch ex As Exception

                Throw ex

            Finally
                dataAcessLayer.Dispose()
            End Try

        End If

    End Sub

    'Sub will create the relation and inverse relation
    Public Sub CreateRelationAndInverseRelation(ByVal ProfileRelation As WC_ProfileRelation)

        ' This data layer is disposed in Finally, while the inserts below use their own data
        ' layers.
        Dim dataAcessLayer As WC_Data = InitializeDataAccessLayer()

        Try
            Dim lstProfileIDs As New List(Of Integer)
            lstProfileIDs.Add(ProfileRelation.ProfileID)
            ' Clears the owner's main contacts before the insert. If the new relation is itself a
            ' main contact, Insert then clears the others again and keeps only the new row
            ' flagged.
            ResetAllMainContacts(lstProfileIDs)
            Insert(ProfileRelation)

            Dim objRelationTypeManager As New WC_RelationTypeManager
            Dim objInverseRelation As New WC_ProfileRelation
            ' The inverse row swaps owner and related profile and swaps the two type IDs. For a
            ' relation 10→20 with types 3/4, the inverse is 20→10 with RelationTypeID 4 and
            ' InvRelationTypeID 3.
            objInverseRelation.ProfileID = ProfileRelation.RelProfileID
            objInverseRelation.ReceivesCommunication = False
            objInverseRelation.InvRelationTypeID = ProfileRelation.RelationTypeID
            ' Type names are looked up by ID through WC_RelationTypeManager, so the inverse row's
            ' names follow the RelationType table rather than the names on the given relation.
            objInverseRelation.InvRelationType = objRelationTypeManager.GetRelationType(ProfileRelation.RelationTypeID).RelationType
            objInverseRelation.RelationTypeID = ProfileRelation.InvRelationTypeID
            objInverseRelation.RelationType = objRelationTypeManager.GetRelationType(ProfileRelation.InvRelationTypeID).RelationType
            objInverseRelation.RelProfileID = ProfileRelation.ProfileID
            objInverseRelation.MainContact = False
            ' Neither Insert call gets a transaction argument, so each uses its own connection.
            ' The inverse is never a main contact and never receives communication.
            Insert(objInverseRelation)


        Catch ex As Exception

            Throw ex

        Finally
            dataAcessLayer.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Deletes every relation in which the profile appears on either side, so both rows of each
    ''' pair go. Unlike Delete, no ProfilePermission rows are removed here. A ProfileID of zero or
    ''' less does nothing.
    ''' </summary>
    Public Sub DeleteAllRelationsForProfileID(ByVal ProfileID As Integer)

        If ProfileID > 0 Then

            Dim dataAcessLayer As WC_Data = InitializeDataAccessLayer()

            Try

                Dim sQuery As String = "DELETE FROM ProfileRelations WHERE ProfileID = " & ProfileID & " OR RelProfileID = " & ProfileID

                dataAcessLayer.ExecuteDeleteCommand(sQuery)

            Catch ex As Exception

                Throw ex

            Finally
                dataAcessLayer.Dispose()
            End Try

        End If

    End Sub

    ''' <summary>
    ''' Creates the two rows of a relation between two profiles in one transaction. The forward row,
    ''' first→second, carries the given type and title, and the reverse row, second→first, carries
    ''' the inverse type. When SetSecondProfileAsMainContact is set, the forward row becomes a main
    ''' contact that receives communication.
    ''' </summary>
    Public Sub RelateProfiles(ByVal FirstProfileID As Integer, ByVal SecondProfileID As Integer, ByVal FirstProfileRelationTypeID As Integer, ByVal SetSecondProfileAsMainContact As Boolean, ByVal FirstProfileRelationTitle As String)

        ' All three IDs must be positive, otherwise nothing happens. VB's And evaluates all three
        ' comparisons.
        If FirstProfileID > 0 And SecondProfileID > 0 And FirstProfileRelationTypeID > 0 Then

            Dim sqlConn As SqlClient.SqlConnection = Nothing
            Dim sqlTr As SqlClient.SqlTransaction = Nothing

            Try
                ' Without a base-class transaction in use, a fresh connection is opened and a
                ' ReadUncommitted transaction started. Otherwise the base class's connection and
                ' transaction are borrowed.
                If TransactionInUse = False Then

                    sqlConn = InitializeDataAccessLayer.Connection
                    sqlConn.Open()
                    sqlTr = sqlConn.BeginTransaction(Data.IsolationLevel.ReadUncommitted)

                Else

                    sqlConn = TransactionConnection
                    sqlTr = TransactionObject

                End If

                Dim objProfileRelationOne As WC_ProfileRelation
                Dim objProfileRelationManager As WC_ProfileRelationManager
                Dim objRelationTypeManager As WC_RelationTypeManager

                Dim objFirstRelationType As WC_RelationType
                Dim objInverseRelationType As WC_RelationType

                objProfileRelationOne = New WC_ProfileRelation
                objProfileRelationManager = New WC_ProfileRelationManager
                objRelationTypeManager = New WC_RelationTypeManager

                ' The forward row takes its names and inverse ID from FirstProfileRelationTypeID.
                ' The reverse row takes all four type fields from the inverse type returned by
                ' GetInverseRealtionType.
                objFirstRelationType = objRelationTypeManager.GetRelationType(FirstProfileRelationTypeID)
                objInverseRelationType = objRelationTypeManager.GetInverseRealtionType(FirstProfileRelationTypeID)

                objProfileRelationOne.ProfileID = FirstProfileID
                objProfileRelationOne.RelProfileID = SecondProfileID
                objProfileRelationOne.RelationTypeID = FirstProfileRelationTypeID
                objProfileRelationOne.RelationType = objFirstRelationType.RelationType
                objProfileRelationOne.InvRelationTypeID = objFirstRelationType.InvRelationTypeId
                objProfileRelationOne.InvRelationType = objFirstRelationType.InvRelationType

                ' Because this row may be a main contact, the Insert below also clears MainContact
                ' on FirstProfileID's other relations, inside the same transaction.
                If SetSecondProfileAsMainContact = True Then
                    objProfileRelationOne.ReceivesCommunication = True
                    objProfileRelationOne.MainContact = True
                Else
                    objProfileRelationOne.ReceivesCommunication = False
                    objProfileRelationOne.MainContact = False
                End If

                objProfileRelationOne.Title = FirstProfileRelationTitle
                objProfileRelationOne.DateCreated = Date.Now
                objProfileRelationOne.DateChanged = Date.Now

                ' A separate manager instance performs both inserts, always with sqlConn and
                ' sqlTr, so either both rows are stored or neither is.
                objProfileRelationManager.Insert(objProfileRelationOne, sqlConn, sqlTr)

                objProfileRelationOne = New WC_ProfileRelation

                ' The reverse row is a new object, so MainContact, Title and BillingContact stay
                ' at their defaults, and only the forward row holds the title.
                objProfileRelationOne.ProfileID = SecondProfileID
                objProfileRelationOne.RelProfileID = FirstProfileID
                objProfileRelationOne.RelationTypeID = objInverseRelationType.RelationTypeId
                objProfileRelationOne.RelationType = objInverseRelationType.RelationType
                objProfileRelationOne.InvRelationTypeID = objInverseRelationType.InvRelationTypeId
                objProfileRelationOne.InvRelationType = objInverseRelationType.InvRelationType
                objProfileRelationOne.ReceivesCommunication = False
                objProfileRelationOne.DateCreated = Date.Now
                objProfileRelationOne.DateChanged = Date.Now

                objProfileRelationManager.Insert(objProfileRelationOne, sqlConn, sqlTr)

                ' Commit and Close run in both branches, including when the connection and
                ' transaction were borrowed from the base class.
                sqlTr.Commit()

                sqlConn.Close()

            Catch ex As Exception

                ' On failure the transaction is rolled back and the connection closed before the
                ' exception is rethrown.
                sqlTr.Rollback()
                sqlConn.Close()

                Throw ex

            End Try

        End If

    End Sub

    ''' <summary>
    ''' Inserts a pair of rows linking an employee and an employer in one batch, with timestamps
    ''' from the server's GetDate(). MainContact and ReceivesCommunication are 0. Either ID being
    ''' zero or less does nothing.
    ''' </summary>
    Public Shared Sub CreateEmployeeRelationship(ByVal EmployerProfileID As Integer, ByVal EmployeeProfileID As Integer)

        If EmployeeProfileID > 0 And EmployerProfileID > 0 Then
            Dim _relEmployer As String = "Employee"
            Dim _relInvEmployer As String = "Employer"

            Dim dataAccessLayer As WC_Data = New WC_Data("")
            Try
                ' The employee's row (employee→employer) gets type IDs 1/2 and names
                ' 'Employer'/'Employee', following the variable values as they stand. The
                ' employer's row gets the mirror: 2/1 and 'Employee'/'Employer'.
                Dim insertSQL As String = "Insert into ProfileRelations (ProfileID,RelProfileID,RelationTypeID,InvRelationTypeID,RelationType,InvRelationType,DateCreated,DateChanged,MainContact,ReceivesCommunication) Values (" & EmployeeProfileID & "," & EmployerProfileID & ",1,2,'" & _relInvEmployer & "','" & _relEmployer & "',GetDate(),GetDate(),0,0)" & _
                    "" & ";Insert into ProfileRelations (ProfileID,RelProfileID,RelationTypeID,InvRelationTypeID,RelationType,InvRelationType,DateCreated,DateChanged,MainContact,ReceivesCommunication) Values (" & EmployerProfileID & "," & EmployeeProfileID & ",2,1,'" & _relEmployer & "','" & _relInvEmployer & "',GetDate(),GetDate(),0,0)"
                dataAccessLayer.ExecuteInsertCommand(insertSQL)

            Catch ex As Exception
                Throw ex
            Finally
                dataAccessLayer.Dispose()
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Reads MainContact for the relation ProfileID→RelatedProfileID and returns False when either
    ''' ID is not positive or no row exists.
    ''' </summary>
    Public Shared Function IsMainContact(ByVal ProfileID As Integer, ByVal RelatedProfileID As Integer) As Boolean
        Dim retVal As Boolean = False

        If ProfileID > 0 And RelatedProfileID > 0 Then
            Dim dataAccessLayer As WC_Data = New WC_Data("")
            Try
                ' Top 1 has no ORDER BY, so which row is read is unspecified if the pair has more
                ' than one relation.
                Dim selectSQL As String = "Select Top 1 MainContact from ProfileRelations Where ProfileID=" & ProfileID & " and RelProfileID=" & RelatedProfileID & ""
                dataAccessLayer.OpenDataReader(selectSQL, CommandType.Text)

                While dataAccessLayer.DataReader.Read
                    ' ToString gives "True" or "False" for a bit value, which VB converts back to
                    ' Boolean on assignment.
                    retVal = dataAccessLayer.DataReader("MainContact").ToString()
                End While
                dataAccessLayer.CloseDataReader()
            Catch ex As Exception
                Throw ex
            Finally
                dataAccessLayer.Dispose()
            End Try
        End If

        Return retVal
    End Function

    ''' <summary>
    ''' Same lookup as IsMainContact, for the ReceivesCommunication flag, with False for
    ''' non-positive IDs or a missing row.
    ''' </summary>
    Public Shared Function IsReceivesCommunications(ByVal ProfileID As Integer, ByVal RelatedProfileID As Integer) As Boolean
        Dim retVal As Boolean = False

        If ProfileID > 0 And RelatedProfileID > 0 Then
            Dim dataAccessLayer As WC_Data = New WC_Data("")
            Try
                Dim selectSQL As String = "Select Top 1 ReceivesCommunication from ProfileRelations Where ProfileID=" & ProfileID & " and RelProfileID=" & RelatedProfileID & ""
                dataAccessLayer.OpenDataReader(selectSQL, CommandType.Text)

                While dataAccessLayer.DataReader.Read
                    retVal = dataAccessLayer.DataReader("ReceivesCommunication").ToString()
                End While
                dataAccessLayer.CloseDataReader()
            Catch ex As Exception
                Throw ex
            Finally
                dataAccessLayer.Dispose()
            End Try
        End If

        Return retVal
    End Function

    ''' <summary>
    ''' Sets MainContact on every relation ProfileID→RelatedProfileID. Unlike Insert and Update, it
    ''' does not clear the flag on the owner's other relations.
    ''' </summary>
    Public Shared Sub SetAsMainContact(ByVal ProfileID As Integer, ByVal RelatedProfileID As Integer)

        If ProfileID > 0 And RelatedProfileID > 0 Then

            Dim dataAccessLayer As WC_Data = New WC_Data("")
            Try
                Dim updateSQL As String = "Update ProfileRelations Set MainContact=1 Where ProfileID=" & ProfileID & " and RelProfileID=" & RelatedProfileID & ""
                dataAccessLayer.ExecuteUpdateCommand(updateSQL)

            Catch ex As Exception
                Throw ex
            Finally
                dataAccessLayer.Dispose()
            End Try

        End If

    End Sub

    ''' <summary>
    ''' Writes ReceivesCommunication for every relation ProfileID→RelatedProfileID. Non-positive IDs
    ''' do nothing.
    ''' </summary>
    Public Shared Sub SetReceivesCommunications(ByVal ReceivesCommunications As Boolean, ByVal ProfileID As Integer, ByVal RelatedProfileID As Integer)

        If ProfileID > 0 And RelatedProfileID > 0 Then

            Dim dataAccessLayer As WC_Data = New WC_Data("")
            Try
                ' VB's CInt turns True into -1 and False into 0, so the SQL text carries -1 or 0
                ' as the new value.
                Dim updateSQL As String = "Update ProfileRelations Set ReceivesCommunication=" & CInt(ReceivesCommunications) & " Where ProfileID=" & ProfileID & " and RelProfileID=" & RelatedProfileID & ""
                dataAccessLayer.ExecuteUpdateCommand(updateSQL)

            Catch ex As Exception
                Throw ex
            Finally
                dataAccessLayer.Dispose()
            End Try

        End If

    End Sub

    ''' <summary>
    ''' Returns the Title of a relation ProfileID→RelatedProfileID, or an empty string when either
    ''' ID is not positive or no row exists. A null title also becomes empty through ToString.
    ''' </summary>
    Public Shared Function GetRelationshipTitle(ByVal ProfileID As Integer, ByVal RelatedProfileID As Integer) As String
        Dim retVal As String = ""

        If ProfileID > 0 And RelatedProfileID > 0 Then
            Dim dataAccessLayer As WC_Data = New WC_Data("")
            Try
                Dim selectSQL As String = "Select Top 1 Title from ProfileRelations Where ProfileID=" & ProfileID & " and RelProfileID=" & RelatedProfileID & ""
                dataAccessLayer.OpenDataReader(selectSQL, CommandType.Text)

                While dataAccessLayer.DataReader.Read
                    retVal = dataAccessLayer.DataReader("Title").ToString()
                End While
                dataAccessLayer.CloseDataReader()
            Catch ex As Exception
                Throw ex
            Finally
                dataAccessLayer.Dispose()
            End Try
        End If

        Return retVal
    End Function

    ''' <summary>
    ''' Sets Title on every relation ProfileID→RelatedProfileID, with the text prepared by the data
    ''' layer's GetSQLReadyString.
    ''' </summary>
    Public Shared Sub SetRelationshipTitle(ByVal ProfileID As Integer, ByVal RelatedProfileID As Integer, ByVal RelationshipTitle As String)

        If ProfileID > 0 And RelatedProfileID > 0 Then

            Dim dataAccessLayer As WC_Data = New WC_Data("")
            Try
                Dim updateSQL As String = "Update ProfileRelations Set Title=" & dataAccessLayer.GetSQLReadyString(RelationshipTitle) & " Where ProfileID=" & ProfileID & " and RelProfileID=" & RelatedProfileID & ""
                dataAccessLayer.ExecuteUpdateCommand(updateSQL)

            Catch ex As Exception
                Throw ex
            Finally
                dataAccessLayer.Dispose()
            End Try

        End If

    End Sub

    ''' <summary>
    ''' Changes the type of both rows of a pair. The given RelationTypeID becomes the
    ''' InvRelationTypeID of the ProfileID→RelProfileID row, and its matching type fills the rest.
    ''' The reverse row receives the same values swapped.
    ''' </summary>
    Public Shared Sub UpdateRelationship(ByVal ProfileID As Integer, ByVal RelProfileID As Integer, ByVal RelationTypeID As Integer)

        If ProfileID > 0 And RelProfileID > 0 Then

            Dim dataAccessLayer As WC_Data = New WC_Data("")
            Try
                ' The XML literal serves as a multi-line SQL template whose [[...]] tokens are
                ' replaced below. With a passed ID of 7 and a RelationType row whose
                ' InvRelationTypeId is 7 and RelationTypeID is 9, the forward row gets 9/7 and the
                ' reverse row 7/9. With no match, the ISNULLs give 0 and empty names.
                Dim myCommand = <xml>
Declare @ProfileID as Int;
Declare @RelProfileID as Int;
Declare @RelationTypeID as Int;
Declare @InvRelationTypeID as Int;
Declare @RelationType as Varchar(50);
Declare @InvRelationType as Varchar(50);

Set @ProfileID = [[ProfileID]];
Set @RelProfileID = [[RelProfileID]];
Set @InvRelationTypeID = [[RelationTypeID]];
Set @RelationTypeID = IsNull((select RelationTypeID from RelationType where InvRelationTypeId = @InvRelationTypeID),0);
Set @InvRelationType = IsNull((select InvRelationType from RelationType where InvRelationTypeId = @InvRelationTypeID),'');
Set @RelationType = IsNull((select RelationType from RelationType where InvRelationTypeId = @InvRelationTypeID),'');

UPDATE ProfileRelations 
SET RelationType=@RelationType,
RelationTypeID=@RelationTypeID, 
InvRelationType=@InvRelationType,
InvRelationTypeID=@InvRelationTypeID, 
DateChanged=GetDate() 
WHERE ProfileID=@ProfileID and RelProfileID=@RelProfileID;

UPDATE ProfileRelations 
SET InvRelationType=@RelationType,
InvRelationTypeID=@RelationTypeID, 
RelationType=@InvRelationType,
RelationTypeID=@InvRelationTypeID, 
DateChanged=GetDate() 
WHERE RelProfileID=@ProfileID and ProfileID=@RelProfileID;
                                   </xml>
                ' Converting the XElement to String yields its text content without the tags,
                ' which is the plain SQL batch.
                Dim sql As String = myCommand
                ' The Integer arguments are converted to text by Replace. Each subquery must match
                ' at most one RelationType row, or SQL Server rejects the batch.
                sql = sql.Replace("[[ProfileID]]", ProfileID).Replace("[[RelProfileID]]", RelProfileID).Replace("[[RelationTypeID]]", RelationTypeID)

                dataAccessLayer.ExecuteUpdateCommand(sql)

            Catch ex As Exception
                Throw ex
            Finally
                dataAccessLayer.Dispose()
            End Try

        End If

    End Sub

    ''' <summary>
    ''' Returns each distinct RelationType name from the RelationType table in ascending order.
    ''' </summary>
    Public Shared Function GetListOfAvailableRelationTypes() As List(Of String)
        Dim retVal As New List(Of String)

        Dim dataAccessLayer As WC_Data = New WC_Data("")
        Try
            ' DISTINCT collapses types that share a name, so the list can be shorter than the
            ' table.
            Dim selectSQL As String = "select distinct RelationType from relationtype Order by RelationType Asc"
            dataAccessLayer.OpenDataReader(selectSQL, CommandType.Text)

            While dataAccessLayer.DataReader.Read
                Dim wcnv As New WC_NameValue
                retVal.Add(dataAccessLayer.DataReader("RelationType").ToString())
            End While
            dataAccessLayer.CloseDataReader()
        Catch ex As Exception
            Throw ex
        Finally
            dataAccessLayer.Dispose()
        End Try

        Return retVal
    End Function

    ''' <summary>
    ''' Returns each distinct InvRelationType name from the RelationType table in ascending order.
    ''' </summary>
    Public Shared Function GetListOfAvailableInverseRelationTypes() As List(Of String)
        Dim retVal As New List(Of String)

        Dim dataAccessLayer As WC_Data = New WC_Data("")
        Try
            Dim selectSQL As String = "select distinct InvRelationType from relationtype Order by InvRelationType Asc"
            dataAccessLayer.OpenDataReader(selectSQL, CommandType.Text)

            While dataAccessLayer.DataReader.Read
                Dim wcnv As New WC_NameValue
                retVal.Add(dataAccessLayer.DataReader("InvRelationType").ToString())
            End While
            dataAccessLayer.CloseDataReader()
        Catch ex As Exception
            Throw ex
        Finally
            dataAccessLayer.Dispose()
        End Try

        Return retVal
    End Function

    ''' <summary>
    ''' Returns the RelationTypeID of the most recently changed relation ProfileID→RelProfileID, or
    ''' 0 when there is none or either ID is not positive.
    ''' </summary>
    Public Shared Function GetRelationTypeIDFromProfileIDs(ByVal ProfileID As Integer, ByVal RelProfileID As Integer) As Integer
        Dim retVal As Integer = 0

        If ProfileID > 0 And RelProfileID > 0 Then

            Dim dataAccessLayer As WC_Data = New WC_Data("")
            Try
                ' Wrapping the TOP 1 in ISNULL makes the query always return exactly one row, with
                ' 0 when no relation exists.
                Dim selectSQL As String = "select isnull((select Top 1 RelationTypeID from profilerelations Where ProfileID=" & ProfileID & " and RelProfileID=" & RelProfileID & " Order by DateChanged Desc),0) As RelationTypeID"
                dataAccessLayer.OpenDataReader(selectSQL, CommandType.Text)

                While dataAccessLayer.DataReader.Read
                    ' The value goes through text and back, relying on VB's implicit
                    ' String-to-Integer conversion.
                    retVal = dataAccessLayer.DataReader("RelationTypeID").ToString().Trim()
                End While
                dataAccessLayer.CloseDataReader()
            Catch ex As Exception
                Throw ex
            Finally
                dataAccessLayer.Dispose()
            End Try

        End If

        Return retVal
    End Function

    ''' <summary>
    ''' Same as the method above for InvRelationTypeID: the newest row by DateChanged, with 0 for no
    ''' match or non-positive IDs.
    ''' </summary>
    Public Shared Function GetInverseRelationTypeIDFromProfileIDs(ByVal ProfileID As Integer, ByVal RelProfileID As Integer) As Integer
        Dim retVal As Integer = 0

        If ProfileID > 0 And RelProfileID > 0 Then

            Dim dataAccessLayer As WC_Data = New WC_Data("")
            Try
                Dim selectSQL As String = "select isnull((select Top 1 InvRelationTypeID from profilerelations Where ProfileID=" & ProfileID & " and RelProfileID=" & RelProfileID & " Order by DateChanged Desc),0) As InvRelationTypeID"
                dataAccessLayer.OpenDataReader(selectSQL, CommandType.Text)

                While dataAccessLayer.DataReader.Read
                    retVal = dataAccessLayer.DataReader("InvRelationTypeID").ToString().Trim()
                End While
                dataAccessLayer.CloseDataReader()
            Catch ex As Exception
                Throw ex
            Finally
                dataAccessLayer.Dispose()
            End Try

        End If

        Return retVal
    End Function

    ''' <summary>
    ''' Returns the InvRelationType name of the first RelationType row with the given
    ''' InvRelationTypeID, or an empty string when the ID is not positive or no row matches.
    ''' </summary>
    Public Shared Function GetInvRelationTypeFromInvRelationTypeID(ByVal InvRelationTypeID As Integer) As String
        Dim retVal As String = ""
        If InvRelationTypeID > 0 Then

            Dim oWCAppData As WC_Data = New WC_Data("")
            Dim sql As String = ""
            Try
                ' The filter is on InvRelationTypeID, not on the table's RelationTypeID.
                sql = "Select top 1 InvRelationType from relationtype where InvRelationTypeID = " & InvRelationTypeID
                oWCAppData.OpenDataReader(sql, CommandType.Text)

                While oWCAppData.DataReader.Read
                    retVal = oWCAppData.DataReader("InvRelationType")
                End While
                oWCAppData.CloseDataReader()
            Catch ex As Exception
                Throw ex
            Finally
                oWCAppData.Dispose()
            End Try
        End If

        Return retVal
    End Function

    ''' <summary>
    ''' Returns the RelationType name for a RelationTypeID, or an empty string when the ID is not
    ''' positive or no row matches.
    ''' </summary>
    Public Shared Function GetRelationTypeFromRelationTypeID(ByVal RelationTypeID As Integer) As String
        Dim retVal As String = ""
        If RelationTypeID > 0 Then

            Dim oWCAppData As WC_Data = New WC_Data("")
            Dim sql As String = ""
            Try
                sql = "Select top 1 RelationType from relationtype where RelationTypeID = " & RelationTypeID
                oWCAppData.OpenDataReader(sql, CommandType.Text)

                While oWCAppData.DataReader.Read
                    retVal = oWCAppData.DataReader("RelationType")
                End While
                oWCAppData.CloseDataReader()
            Catch ex As Exception
                Throw ex
            Finally
                oWCAppData.Dispose()
            End Try
        End If

        Return retVal
    End Function
#End Region

End Class
