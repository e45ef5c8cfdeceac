' Stores social media records in the SocialMedia table and loads them back as WC_SocialMedia
' objects. Insert, Update and Delete build SQL text from an object's properties and run it through
' WC_Data, either on their own connection or on a connection and transaction the caller passes in.
' Save opens one connection and transaction and sends each list item to Insert, Update or Delete
' according to its collection state. It then commits and marks every item Unchanged. The two
' GetSocialMediaList overloads read rows through a data reader, fill each object with
' MapDataReaderToObject, and record the loaded values as the object's original values.
Imports System.Data.SqlClient
Imports WelviNo

Public Class WC_SocialMediaManager

Sub Insert(ByVal obj As WC_SocialMedia, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)

' DateCreated is overwritten with the current time before the check below, so this happens even
' when no row ends up being inserted.
obj.DateCreated = DateTime.Now.ToString()

Try
' A row is written only when URL or ApiKey holds non-blank text. Otherwise the method issues no
' command and SocialMediaID keeps its previous value.
If obj.URL.Trim() <> "" Or obj.ApiKey.Trim() <> "" Then
	' The IF NOT EXISTS guard skips the insert when a row with the same SocialMediaTypeID and
	' ProfileID already exists, so this method adds at most one row per type per profile.
	' DateCreated goes through the with-time formatter, while DateUpdated goes through the plain
	' date formatter.
	Dim strSQL As String = "IF NOT EXISTS (Select SocialMediaID from SocialMedia where SocialMediaTypeID=" & obj.SocialMediaTypeID & " and ProfileID=" & obj.ProfileID & ") Insert Into SocialMedia(SocialMediaTypeID, ProfileID, ListingID, AffID, EventID, URL, ApiKey, AccountID, UserImage1, UserImage2, DateCreated, DateUpdated, AddedBy, UpdatedBy, Active)VALUES(" & obj.SocialMediaTypeID.ToString() & ", " & obj.ProfileID.ToString() & ", " & obj.ListingID.ToString() & ", " & obj.AffID.ToString() & ", " & obj.EventID.ToString() & ", " & WC_Data.GetStringSQLValue(obj.URL, 4000) & ", " & WC_Data.GetStringSQLValue(obj.ApiKey, 512) & ", " & WC_Data.GetStringSQLValue(obj.AccountID, 512) & ", " & WC_Data.GetStringSQLValue(obj.UserImage1, 4000) & ", " & WC_Data.GetStringSQLValue(obj.UserImage2, 4000) & ", " & WC_Data.GetDateSQLValueWithTime(obj.DateCreated) & ", " & WC_Data.GetDateSQLValue(obj.DateUpdated) & ", " & WC_Data.GetStringSQLValue(obj.AddedBy, 50) & ", " & WC_Data.GetStringSQLValue(obj.UpdatedBy, 50) & ", " & WC_Data.GetBooleanSQLValue(obj.Active) & ")"

	Dim objData As New WC_Data()
	If Not TransactionConnection Is Nothing Then
		' When a connection is supplied, the command runs on the caller's connection and
		' transaction, which is how Save groups several writes into one commit. The value
		' ExecuteInsertCommand returns becomes the object's SocialMediaID.
		obj.SocialMediaID = objData.ExecuteInsertCommand(strSQL, TransactionConnection, TransactionObject)
	Else
		obj.SocialMediaID = objData.ExecuteInsertCommand(strSQL)
	End If
	objData.Dispose()
End If
Catch ex As Exception
Throw ex
End Try

End Sub

    Sub Update(ByVal obj As WC_SocialMedia, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)

        Try
            ' Every column is rewritten from the object, including DateCreated and AddedBy, so the
            ' object must still carry the values it was loaded with. The row is matched by
            ' SocialMediaID alone.
            Dim strSQL As String = "Update SocialMedia" & _
                         " Set SocialMediaTypeID = " & obj.SocialMediaTypeID.ToString() & "," & _
                             " ProfileID = " & obj.ProfileID.ToString() & "," & _
                             " ListingID = " & obj.ListingID.ToString() & "," & _
                             " AffID = " & obj.AffID.ToString() & "," & _
                             " EventID = " & obj.EventID.ToString() & "," & _
                             " URL = " & WC_Data.GetStringSQLValue(obj.URL, 4000) & "," & _
                             " ApiKey = " & WC_Data.GetStringSQLValue(obj.ApiKey, 512) & "," & _
                             " AccountID = " & WC_Data.GetStringSQLValue(obj.AccountID, 512) & "," & _
                             " UserImage1 = " & WC_Data.GetStringSQLValue(obj.UserImage1, 4000) & "," & _
                             " UserImage2 = " & WC_Data.GetStringSQLValue(obj.UserImage2, 4000) & "," & _
                             " DateCreated = " & WC_Data.GetDateSQLValueWithTime(obj.DateCreated) & "," & _
                             " DateUpdated = " & WC_Data.GetDateSQLValue(obj.DateUpdated) & "," & _
                             " AddedBy = " & WC_Data.GetStringSQLValue(obj.AddedBy, 50) & "," & _
                             " UpdatedBy = " & WC_Data.GetStringSQLValue(obj.UpdatedBy, 50) & "," & _
                             " Active = " & WC_Data.GetBooleanSQLValue(obj.Active) &
                         " Where SocialMediaID = " & obj.SocialMediaID.ToString()

            Dim objData As New WC_Data
            ' This uses the same connection choice as Insert: the caller's transaction when one is
            ' given, otherwise WC_Data's own execution path.
            If Not TransactionConnection Is Nothing Then
                objData.ExecuteUpdateCommand(strSQL, TransactionConnection, TransactionObject)
            Else
                objData.ExecuteUpdateCommand(strSQL)
            End If
            objData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    Sub Delete(ByVal obj As WC_SocialMedia, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)

        Try
            ' The method removes whatever row has the object's SocialMediaID. No other column is
            ' checked.
            Dim strSQL As String = "Delete From SocialMedia" & _
                         " Where SocialMediaID = " & obj.SocialMediaID.ToString()

            Dim objData As New WC_Data
            If Not TransactionConnection Is Nothing Then
                objData.ExecuteDeleteCommand(strSQL, TransactionConnection, TransactionObject)
            Else
                objData.ExecuteDeleteCommand(strSQL)
            End If
            objData.Dispose()

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Applies a whole list of pending changes inside a single transaction, so the list is written
    ''' as one unit.
    ''' </summary>
    Sub Save(ByVal objCollection As List(Of WC_SocialMedia))

        Dim objData As New WC_Data()
        ' The connection is opened here so that BeginTransaction can be called. Each Insert,
        ' Update and Delete below receives this same connection and transaction.
        objData.Connection.Open()
        Dim objTransaction As SqlTransaction = objData.Connection.BeginTransaction(Data.IsolationLevel.ReadUncommitted)

        Try
            For Each obj As WC_SocialMedia In objCollection
                ' An ID of 0 forces the state to Added whatever it was before. For example, a new
                ' object marked Modified is inserted rather than updated.
                If obj.SocialMediaID = 0 Then
                    obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added
                End If

                ' Items in any other state, such as Unchanged, fall through with no database call.
                Select Case obj.ObjectCollectionState
                    Case WC_SocialMedia.WC_ObjectCollectionState.Added
                        Me.Insert(obj, objData.Connection, objTransaction)
                    Case WC_SocialMedia.WC_ObjectCollectionState.Modified
                        Me.Update(obj, objData.Connection, objTransaction)
                    Case WC_SocialMedia.WC_ObjectCollectionState.Removed
                        Me.Delete(obj, objData.Connection, objTransaction)
                End Select
            Next

            ' Commit runs once, after every item has been processed. Any exception before this
            ' point goes to the rollback path instead, leaving none of the list's writes
            ' committed.
            objTransaction.Commit()

            ' States are reset only after a successful commit. If anything fails, the objects keep
            ' their pending states.
            For Each obj As WC_SocialMedia In objCollection
                obj.ObjectCollectionState = WC_SocialMedia.WC_ObjectCollectionState.Unchanged
            Next

        Catch ex As Exception
            ' What happens after the rollback, including whether the exception reaches the caller,
            ' is decided by RollBackTransaction.
            WC_SQLTransaction.RollBackTransaction(objTransaction, ex)
        Finally
            ' Dispose runs on both the commit path and the rollback path.
            objData.Dispose()
        End Try

    End Sub

''' <summary>
''' Loads the rows whose SocialMediaID is in the given list. An empty list returns an empty result
''' without querying, which avoids building an empty IN () clause.
''' </summary>
Function GetSocialMediaList(ByVal SocialMediaIDs As List(Of Integer)) As List(Of WC_SocialMedia)

Dim objList As New List(Of WC_SocialMedia)

Dim objData As New WC_Data()

Try

If SocialMediaIDs.Count > 0 Then
	Dim strSQL As String = "Select * From SocialMedia Where SocialMediaID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(SocialMediaIDs) & ")"
	objData.OpenDataReader(strSQL)

	While objData.DataReader.Read()
		Dim obj As New WC_SocialMedia()
		MapDataReaderToObject(objData.DataReader, obj)

		' Recording the freshly mapped values as originals gives the object a baseline for
		' detecting later changes against what was loaded.
		obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
		objList.Add(obj)
	End While

	objData.CloseDataReader()
End If

Catch ex As Exception
Throw ex
Finally
objData.Dispose()
End Try

Return objList

End Function

''' <summary>
''' ActiveRecordsOnly and whether ProfileIDs is empty pick one of four queries. True with no IDs
''' returns all active rows, and True with IDs returns the active rows of those profiles. False with
''' no IDs returns every row, and False with IDs returns all rows of those profiles. Unlike the
''' other overload, an empty list here means no profile filter rather than no results.
''' </summary>
Function GetSocialMediaList(ByVal ActiveRecordsOnly As Boolean, ByVal ProfileIDs As List(Of Integer)) As List(Of WC_SocialMedia)

Dim objList As New List(Of WC_SocialMedia)

Dim objData As New WC_Data()
Dim strSQL As String = ""

Try
If ActiveRecordsOnly Then
	If ProfileIDs.Count = 0 Then
		strSQL = "Select * From SocialMedia Where Active = 1"
	Else
		strSQL = "Select * From SocialMedia Where Active = 1 And ProfileID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(ProfileIDs) & ")"
	End If
Else
	If ProfileIDs.Count = 0 Then
		strSQL = "Select * From SocialMedia"
	Else
		strSQL = "Select * From SocialMedia Where ProfileID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(ProfileIDs) & ")"
	End If
End If
' The reader stays owned by objData. It is closed by CloseDataReader after the loop, and objData
' is disposed in Finally.
objData.OpenDataReader(strSQL)

While objData.DataReader.Read()
	Dim obj As New WC_SocialMedia()
	MapDataReaderToObject(objData.DataReader, obj)

	obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
	objList.Add(obj)
End While

objData.CloseDataReader()

Catch ex As Exception
Throw ex
Finally
objData.Dispose()
End Try

Return objList

End Function

    ''' <summary>
    ''' Each property is set only when the reader has a column with that name, so a query returning
    ''' fewer columns leaves the remaining properties untouched. Values are assigned straight from
    ''' GetDataReaderItemValue, which relies on Visual Basic converting them to each property's
    ''' type.
    ''' </summary>
    Sub MapDataReaderToObject(ByVal DataReader As SqlDataReader, ByVal obj As WC_SocialMedia)
        If WC_Data.DataReaderHasColumn("SocialMediaID", DataReader) = True Then obj.SocialMediaID = WC_Data.GetDataReaderItemValue("SocialMediaID", DataReader)
        If WC_Data.DataReaderHasColumn("SocialMediaTypeID", DataReader) = True Then obj.SocialMediaTypeID = WC_Data.GetDataReaderItemValue("SocialMediaTypeID", DataReader)
        If WC_Data.DataReaderHasColumn("ProfileID", DataReader) = True Then obj.ProfileID = WC_Data.GetDataReaderItemValue("ProfileID", DataReader)
        If WC_Data.DataReaderHasColumn("ListingID", DataReader) = True Then obj.ListingID = WC_Data.GetDataReaderItemValue("ListingID", DataReader)
        If WC_Data.DataReaderHasColumn("AffID", DataReader) = True Then obj.AffID = WC_Data.GetDataReaderItemValue("AffID", DataReader)
        If WC_Data.DataReaderHasColumn("EventID", DataReader) = True Then obj.EventID = WC_Data.GetDataReaderItemValue("EventID", DataReader)
        If WC_Data.DataReaderHasColumn("URL", DataReader) = True Then obj.URL = WC_Data.GetDataReaderItemValue("URL", DataReader)
        If WC_Data.DataReaderHasColumn("ApiKey", DataReader) = True Then obj.ApiKey = WC_Data.GetDataReaderItemValue("ApiKey", DataReader)
        If WC_Data.DataReaderHasColumn("AccountID", DataReader) = True Then obj.AccountID = WC_Data.GetDataReaderItemValue("AccountID", DataReader)
        If WC_Data.DataReaderHasColumn("UserImage1", DataReader) = True Then obj.UserImage1 = WC_Data.GetDataReaderItemValue("UserImage1", DataReader)
        If WC_Data.DataReaderHasColumn("UserImage2", DataReader) = True Then obj.UserImage2 = WC_Data.GetDataReaderItemValue("UserImage2", DataReader)
        If WC_Data.DataReaderHasColumn("DateCreated", DataReader) = True Then obj.DateCreated = WC_Data.GetDataReaderItemValue("DateCreated", DataReader)
        If WC_Data.DataReaderHasColumn("DateUpdated", DataReader) = True Then obj.DateUpdated = WC_Data.GetDataReaderItemValue("DateUpdated", DataReader)
        If WC_Data.DataReaderHasColumn("AddedBy", DataReader) = True Then obj.AddedBy = WC_Data.GetDataReaderItemValue("AddedBy", DataReader)
        If WC_Data.DataReaderHasColumn("UpdatedBy", DataReader) = True Then obj.UpdatedBy = WC_Data.GetDataReaderItemValue("UpdatedBy", DataReader)
        ' Active is mapped like the others. When the column is missing, obj.Active keeps whatever
        ' value it already had.
        If WC_Data.DataReaderHasColumn("Active", DataReader) = True Then obj.Active = WC_Data.GetDataReaderItemValue("Active", DataReader)
    End Sub

End Class
