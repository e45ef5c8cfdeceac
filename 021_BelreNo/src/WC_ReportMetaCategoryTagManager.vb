' Stores and loads links between reports and tags in the ReportCategoryTags table, building SQL
' text by concatenating values and running it through WC_Data. Insert and Update first turn the
' link's tag text into a tag ID through WC_ReportMetaTagManager, creating the tag when none is
' found. Save opens one connection and transaction, sends each item to Insert, Update or Delete by
' its ObjectCollectionState, commits, then marks the items Unchanged. The read methods join
' ReportTag so each link carries its tag text, map rows with MapDataReaderToObject and record the
' loaded values as the object's original values.
Imports System.Data.SqlClient
Imports WelviNo

Public Class WC_ReportMetaCategoryTagManager

    Public Sub Insert(ByVal obj As WC_ReportMetaCategoryTag,
                      Optional ByVal TransactionConnection As SqlConnection = Nothing,
                      Optional ByVal TransactionObject As SqlTransaction = Nothing)
        Try


            Dim TagManager As New WC_ReportMetaTagManager

            ' A result of 0 is taken to mean no tag has this text; a new tag is then inserted and
            ' its ReportTagID read back from RMTag. For example, Tag "Finance" not found gives 0,
            ' the new tag receives say 12, and obj.ReportTagID becomes 12.
            Dim TagID As Integer = TagManager.GetReportTagID(obj.Tag)
            If TagID = 0 Then
                Dim RMTag As New WC_ReportMetaTag
                RMTag.Tag = obj.Tag
                TagManager.Insert(RMTag, Nothing, Nothing)
                TagID = RMTag.ReportTagID
            End If
            obj.ReportTagID = TagID

            ' Values are concatenated as numbers, so ReportID 5 and ReportTagID 12 yield "Insert
            ' Into ReportCategoryTags(ReportID, ReportTagID)VALUES(5, 12)".
            Dim SQL As String = "Insert Into ReportCategoryTags(" & _
                                "ReportID, " &
                                "ReportTagID" &
                                ")" &
                                "VALUES(" &
                                obj.ReportID.ToString & ", " &
                                obj.ReportTagID.ToString &
                                ")"

            Dim Data As New WC_Data(WC_WelraNoUtilities.AppManagerConnectionString)
            ' A supplied connection selects the transactional path, and the transaction object is
            ' passed along with it as given.
            If TransactionConnection IsNot Nothing Then
                ' The new row's ID is stored on obj so later Update or Delete calls, which match
                ' on ID, reach this row.
                obj.ID = Data.ExecuteInsertCommand(SQL, TransactionConnection, TransactionObject)
            Else
                obj.ID = Data.ExecuteInsertCommand(SQL, Nothing, Nothing)
            End If
            Data.Dispose()

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Sub Update(ByVal obj As WC_ReportMetaCategoryTag,
                      Optional ByVal TransactionConnection As SqlConnection = Nothing,
                      Optional ByVal TransactionObject As SqlTransaction = Nothing)

        Try
            Dim TagManager As New WC_ReportMetaTagManager

            ' The tag is resolved again from the text, so changing obj.Tag points this link at a
            ' different tag row, created if needed, instead of renaming the existing tag.
            Dim TagID As Integer = TagManager.GetReportTagID(obj.Tag)
            If TagID = 0 Then
                Dim RMTag As New WC_ReportMetaTag
                RMTag.Tag = obj.Tag
                TagManager.Insert(RMTag, Nothing, Nothing)
                TagID = RMTag.ReportTagID
            End If
            obj.ReportTagID = TagID

            ' Both columns are rewritten for the row whose ID equals obj.ID, whichever of them
            ' changed.
            Dim SQL As String = "Update ReportCategoryTags Set" & _
                                " ReportID = " & obj.ReportID.ToString & ", " &
                                "ReportTagID = " & obj.ReportTagID.ToString &
                                " Where ID = " & obj.ID.ToString

            Dim Data As New WC_Data(WC_WelraNoUtilities.AppManagerConnectionString)
            If TransactionConnection IsNot Nothing Then
                Data.ExecuteUpdateCommand(SQL, TransactionConnection, TransactionObject)
            Else
                Data.ExecuteUpdateCommand(SQL, Nothing, Nothing)
            End If
            Data.Dispose()

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    Public Sub Delete(ByVal obj As WC_ReportMetaCategoryTag,
                      Optional ByVal TransactionConnection As SqlConnection = Nothing,
                      Optional ByVal TransactionObject As SqlTransaction = Nothing)
        Try
            ' Only obj.ID is used; the report and tag values on obj play no part in choosing the
            ' row.
            Dim SQL As String = "Delete From ReportCategoryTags Where ID = " & obj.ID.ToString
            Dim Data As New WC_Data(WC_WelraNoUtilities.AppManagerConnectionString)
            If TransactionConnection IsNot Nothing Then
                Data.ExecuteDeleteCommand(SQL, TransactionConnection, TransactionObject)
            Else
                Data.ExecuteDeleteCommand(SQL, Nothing, Nothing)
            End If
            Data.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Sub DeleteAllReportMetaCategoryTags(ByVal obj As WC_ReportMeta,
                      Optional ByVal TransactionConnection As SqlConnection = Nothing,
                      Optional ByVal TransactionObject As SqlTransaction = Nothing)
        Try
            ' Removes every link of the report at once, matched by ReportID rather than by link
            ' ID.
            Dim SQL As String = "Delete From ReportCategoryTags Where ReportID = " & obj.ReportID.ToString
            Dim Data As New WC_Data(WC_WelraNoUtilities.AppManagerConnectionString)
            If TransactionConnection IsNot Nothing Then
                Data.ExecuteDeleteCommand(SQL, TransactionConnection, TransactionObject)
            Else
                Data.ExecuteDeleteCommand(SQL, Nothing, Nothing)
            End If
            Data.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Sub Save(ByVal objCollection As List(Of WC_ReportMetaCategoryTag))

        ' Save owns this connection and opens it itself, since a transaction can only be started
        ' on an open connection.
        Dim Data As New WC_Data(WC_WelraNoUtilities.AppManagerConnectionString)
        Data.Connection.Open()
        ' All writes in the loop run on this one connection and transaction at the ReadUncommitted
        ' isolation level.
        Dim TransactionObject As SqlTransaction = Data.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)

        Try
            For Each Obj As WC_ReportMetaCategoryTag In objCollection
                ' An ID of 0 means the row was never stored, so the item is forced to Added
                ' whatever its state; an item with ID 0 marked Modified is inserted, not updated.
                If Obj.ID = 0 Then
                    Obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added
                End If
                ' Items in the Unchanged state, or any state not listed, match no case and are
                ' skipped.
                Select Case Obj.ObjectCollectionState
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Added
                        Insert(Obj, Data.Connection, TransactionObject)
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Modified
                        Update(Obj, Data.Connection, TransactionObject)
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Removed
                        Delete(Obj, Data.Connection, TransactionObject)
                End Select
            Next

            ' The commit runs only after every item has been written without an exception.
            TransactionObject.Commit()

            ' States are reset only after the commit, so if an exception is thrown earlier the
            ' items keep the states they had, apart from those forced to Added above.
            For Each Obj As WC_ReportMetaCategoryTag In objCollection
                Obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Unchanged
            Next

        Catch ex As Exception
            ' Any exception from the writes or the commit is passed with the transaction to
            ' RollBackTransaction; the Finally block disposes Data in both outcomes.
            WC_SQLTransaction.RollBackTransaction(TransactionObject, ex)
        Finally
            Data.Dispose()
        End Try

    End Sub

    Public Function GetReportCategoryTagsList(ByVal IDs As List(Of Integer)) As List(Of WC_ReportMetaCategoryTag)
        Dim objs As New List(Of WC_ReportMetaCategoryTag)
        Dim Data As New WC_Data(WC_WelraNoUtilities.AppManagerConnectionString)

        Try
            ' An empty list returns an empty result without querying, which also avoids sending an
            ' empty "in ()" list.
            If IDs.Count > 0 Then
                ' The left outer join keeps links whose ReportTagID has no ReportTag row, and
                ' ISNULL gives those rows an empty Tag string instead of NULL.
                Dim SQL As String = "Select ReportCategoryTags.*, ISNULL(Tag, '') as Tag From ReportCategoryTags Left Outer Join ReportTag On ReportCategoryTags.ReportTagID = ReportTag.ReportTagID Where ReportCategoryTags.ID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(IDs, False) & ")"
                Data.OpenDataReader(SQL, CommandType.Text, Nothing)
                While Data.DataReader.Read
                    Dim obj As New WC_ReportMetaCategoryTag
                    MapDataReaderToObject(Data.DataReader, obj)
                    ' Recording the freshly mapped values as the originals makes each loaded
                    ' object start with no pending changes.
                    obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    objs.Add(obj)
                End While
                Data.CloseDataReader()
            End If
        Catch ex As Exception
            Throw ex
        Finally
            Data.Dispose()
        End Try
        Return objs
    End Function

    Public Function GetAllReportCategoryTags() As List(Of WC_ReportMetaCategoryTag)
        Dim objs As New List(Of WC_ReportMetaCategoryTag)
        Dim Data As New WC_Data(WC_WelraNoUtilities.AppManagerConnectionString)

        Try
            ' No Where clause, so every link in the table is returned, each with its tag text.
            Dim SQL As String = "Select ReportCategoryTags.*, ISNULL(Tag, '') as Tag From ReportCategoryTags Left Outer Join ReportTag On ReportCategoryTags.ReportTagID = ReportTag.ReportTagID"
            Data.OpenDataReader(SQL, CommandType.Text, Nothing)
            While Data.DataReader.Read
                Dim obj As New WC_ReportMetaCategoryTag
                MapDataReaderToObject(Data.DataReader, obj)
                obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                objs.Add(obj)
            End While
            Data.CloseDataReader()
        Catch ex As Exception
            Throw ex
        Finally
            Data.Dispose()
        End Try
        Return objs
    End Function

    Public Function GetReportCategoryTagsByReportIDList(ByVal ReportIDs As List(Of Integer)) As List(Of WC_ReportMetaCategoryTag)
        Dim objs As New List(Of WC_ReportMetaCategoryTag)
        Dim Data As New WC_Data(WC_WelraNoUtilities.AppManagerConnectionString)

        Try
            If ReportIDs.Count > 0 Then
                ' Same query shape as GetReportCategoryTagsList, but filtered on ReportID, so one
                ' call gathers the links of several reports.
                Dim SQL As String = "Select ReportCategoryTags.*, ISNULL(Tag, '') as Tag From ReportCategoryTags Left Outer Join ReportTag On ReportCategoryTags.ReportTagID = ReportTag.ReportTagID Where ReportCategoryTags.ReportID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(ReportIDs, False) & ")"
                Data.OpenDataReader(SQL, CommandType.Text, Nothing)
                While Data.DataReader.Read
                    Dim obj As New WC_ReportMetaCategoryTag
                    MapDataReaderToObject(Data.DataReader, obj)
                    obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    objs.Add(obj)
                End While
                Data.CloseDataReader()
            End If
        Catch ex As Exception
            Throw ex
        Finally
            Data.Dispose()
        End Try
        Return objs
    End Function

    ''' <summary>
    ''' This overload takes a single report and works in two steps: it collects the matching link
    ''' IDs, closes the reader, then loads the full rows through GetReportCategoryTagsList, which
    ''' opens its own WC_Data.
    ''' </summary>
    Public Function GetReportCategoryTagsByReportIDList(ByVal ReportID As Integer) As List(Of WC_ReportMetaCategoryTag)
        Dim objs As New List(Of WC_ReportMetaCategoryTag)
        Dim Data As New WC_Data(WC_WelraNoUtilities.AppManagerConnectionString)


        Try
            Dim Ids As New List(Of Integer)
            Dim SQL As String = "Select ID From ReportCategoryTags Where ReportCategoryTags.ReportID = " & ReportID.ToString
            Data.OpenDataReader(SQL, CommandType.Text, Nothing)
            While Data.DataReader.Read
                ' Column 0 is the ID, the only column this query selects.
                Ids.Add(Data.DataReader.GetInt32(0))
            End While
            Data.CloseDataReader()
            ' When the report has no links, Ids is empty and GetReportCategoryTagsList returns an
            ' empty list without querying.
            objs = GetReportCategoryTagsList(Ids)
        Catch ex As Exception
            Throw ex
        Finally
            Data.Dispose()
        End Try
        Return objs
    End Function

    ''' <summary>
    ''' Each column is looked up before it is read, so a query that returns only some of these
    ''' columns still maps; properties whose column is absent keep their current values.
    ''' </summary>
    Public Shared Sub MapDataReaderToObject(ByVal DataReader As SqlDataReader, ByVal obj As WC_ReportMetaCategoryTag)
        If WC_Data.DataReaderHasColumn("ID", DataReader) = True Then
            obj.ID = CInt(WC_Data.GetDataReaderItemValue("ID", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("ReportID", DataReader) = True Then
            obj.ReportID = CInt(WC_Data.GetDataReaderItemValue("ReportID", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("ReportTagID", DataReader) = True Then
            obj.ReportTagID = CInt(WC_Data.GetDataReaderItemValue("ReportTagID", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("Tag", DataReader) = True Then
            ' Tag is present only in queries that join ReportTag; in those shown here, ISNULL
            ' turns a missing tag into an empty string before CStr.
            obj.Tag = CStr(WC_Data.GetDataReaderItemValue("Tag", DataReader))
        End If
    End Sub

End Class
