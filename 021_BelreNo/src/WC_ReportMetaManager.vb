' Stores report metadata rows in the Reports table, reads them back, and keeps each report's
' category tags in step. Insert, Update and Delete build SQL text from the object's properties and
' run it through a WC_Data helper, either on a caller's connection and transaction or on their
' own. Each then clears the report's tags, and Insert and Update rewrite them through
' WC_ReportMetaCategoryTagManager. Save runs these per object inside one transaction, choosing the
' operation by each object's collection state. The readers build objects with
' MapDataReaderToObject, which loads all tags once per manager instance, and
' GetActiveReportsMetaDataFromCache layers an in-memory and XML file cache over the ShowMetaData
' rows.
Imports System.Xml
Imports System.Xml.Serialization
Imports WelviNo

Public Class WC_ReportMetaManager
    Inherits WC_DataManagerBase

    ''' <summary>
    ''' Default cache age used when GetActiveReportsMetaDataFromCache gets a negative argument; 1440
    ''' minutes is one day.
    ''' </summary>
    Private mint_CacheMinutes As Integer = 1440
    Private mbol_IgnoreCache As Boolean = False
    ''' <summary>
    ''' Every category tag, loaded by the first MapDataReaderToObject call and reused for every
    ''' later row this instance maps, so tags written after that first load are not seen by this
    ''' instance.
    ''' </summary>
    Private mlst_ReportMetaTags As List(Of WC_ReportMetaCategoryTag) = Nothing
    ''' <summary>
    ''' Result of GetActiveReportsMetaDataFromCache; once set, including to an empty list after a
    ''' failure, it is returned by every later call on this instance whatever cacheMinutes is.
    ''' </summary>
    Private mlst_CachedReportMeta As List(Of WC_ReportMeta) = Nothing

    ''' <summary>
    ''' Adds a Reports row, stores the key returned by the insert in obj.ReportID, then replaces the
    ''' report's tags; with TransactionConnection given, the row insert and tag delete join that
    ''' transaction.
    ''' </summary>
    Public Sub Insert(ByVal obj As WC_ReportMeta, Optional ByVal TransactionConnection As System.Data.SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As System.Data.SqlClient.SqlTransaction = Nothing)
        ' The change stamp is set before the SQL is built so the stored row and the object carry
        ' the same time and user; DateChanged holds the current local time as text, which
        ' GetDateSQLValueWithTime turns into a SQL literal.
        obj.DateChanged = System.DateTime.Now.ToString
        obj.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username

        Try
            ' Column list and value list must stay in the same order and count, 18 each; ReportID
            ' is left out because it comes back from ExecuteInsertCommand.
            Dim strSQL As String = "Insert Into Reports(" _
                & "Title, " _
                & "Descr, " _
                & "Notes, " _
                & "FileName, " _
                & "DateChanged, " _
                & "ChangedBy, " _
                & "LocationURL, " _
                & "HelpLink, " _
                & "ThumbnailURL, " _
                & "IconURL, " _
                & "TopReport, " _
                & "ShowMetaData, " _
                & "SortPrefix, " _
                & "CurrentMenuText, " _
                & "CodeMenuName, " _
                & "HideForSyvaTixCore, " _
                & "HideForSyvaTixUnify, " _
                & "HideForSyvaTixAccelerate" _
                & ")" _
                & "VALUES(" _
                & WC_Data.GetStringSQLValue(obj.Title) & ", " _
                & WC_Data.GetStringSQLValue(obj.Descr) & ", " _
                & WC_Data.GetStringSQLValue(obj.Notes) & ", " _
                & WC_Data.GetStringSQLValue(obj.FileName) & ", " _
                & WC_Data.GetDateSQLValueWithTime(obj.DateChanged) & ", " _
                & WC_Data.GetStringSQLValue(obj.ChangedBy) & ", " _
                & WC_Data.GetStringSQLValue(obj.LocationURL) & ", " _
                & WC_Data.GetStringSQLValue(obj.HelpLink) & ", " _
                & WC_Data.GetStringSQLValue(obj.ThumbnailURL) & ", " _
                & WC_Data.GetStringSQLValue(obj.IconURL) & ", " _
                & WC_Data.GetBooleanSQLValue(obj.TopReport) & ", " _
                & WC_Data.GetBooleanSQLValue(obj.ShowMetaData) & ", " _
                & WC_Data.GetStringSQLValue(obj.SortPrefix) & ", " _
                & WC_Data.GetStringSQLValue(obj.CurrentMenuText) & ", " _
                & WC_Data.GetStringSQLValue(obj.CodeMenuName) & ", " _
                & WC_Data.GetBooleanSQLValue(obj.HideForSyvaTixCore) & ", " _
                & WC_Data.GetBooleanSQLValue(obj.HideForSyvaTixUnify) & ", " _
                & WC_Data.GetBooleanSQLValue(obj.HideForSyvaTixAccelerate) _
                & ")"

            With New WC_Data(WC_WelraNoUtilities.AppManagerConnectionString)
                If TransactionConnection IsNot Nothing Then
                    ' The value returned here becomes ReportID, which the tag step below depends
                    ' on.
                    obj.ReportID = .ExecuteInsertCommand(strSQL, TransactionConnection, TransactionObject)
                Else
                    obj.ReportID = .ExecuteInsertCommand(strSQL, Nothing, Nothing)
                End If
                .Dispose()
            End With

            Dim objRMCMgr As New WC_ReportMetaCategoryTagManager
            ' Existing tags for this ReportID are deleted first so the saved set replaces rather
            ' than adds to what is stored.
            objRMCMgr.DeleteAllReportMetaCategoryTags(obj, TransactionConnection, TransactionObject)
            If obj.Tags.Count > 0 Then
                ' Each tag is stamped with the new key so it attaches to the row just inserted.
                For Each objTag In obj.Tags
                    objTag.ReportID = obj.ReportID
                Next
                ' Unlike the delete above, Save gets no connection or transaction, so its scope is
                ' whatever WC_ReportMetaCategoryTagManager uses by default.
                objRMCMgr.Save(obj.Tags)
            End If

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Overwrites the listed columns of the row matching obj.ReportID, then deletes and rewrites
    ''' the tags on the same optional transaction for the delete.
    ''' </summary>
    Public Sub Update(ByVal obj As WC_ReportMeta, Optional ByVal TransactionConnection As System.Data.SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As System.Data.SqlClient.SqlTransaction = Nothing)
        obj.DateChanged = System.DateTime.Now.ToString
        obj.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username

        Try
            ' Same 18 columns as Insert, keyed on ReportID; a new column has to be added here, in
            ' Insert and in MapDataReaderToObject alike.
            Dim strSQL As String = "Update Reports Set " _
                & "Title = " & WC_Data.GetStringSQLValue(obj.Title) & ", " _
                & "Descr = " & WC_Data.GetStringSQLValue(obj.Descr) & ", " _
                & "Notes = " & WC_Data.GetStringSQLValue(obj.Notes) & ", " _
                & "FileName = " & WC_Data.GetStringSQLValue(obj.FileName) & ", " _
                & "DateChanged = " & WC_Data.GetDateSQLValueWithTime(obj.DateChanged) & ", " _
                & "ChangedBy = " & WC_Data.GetStringSQLValue(obj.ChangedBy) & ", " _
                & "LocationURL = " & WC_Data.GetStringSQLValue(obj.LocationURL) & ", " _
                & "HelpLink = " & WC_Data.GetStringSQLValue(obj.HelpLink) & ", " _
                & "ThumbnailURL = " & WC_Data.GetStringSQLValue(obj.ThumbnailURL) & ", " _
                & "IconURL = " & WC_Data.GetStringSQLValue(obj.IconURL) & ", " _
                & "TopReport = " & WC_Data.GetBooleanSQLValue(obj.TopReport) & ", " _
                & "ShowMetaData = " & WC_Data.GetBooleanSQLValue(obj.ShowMetaData) & ", " _
                & "SortPrefix = " & WC_Data.GetStringSQLValue(obj.SortPrefix) & ", " _
                & "CurrentMenuText = " & WC_Data.GetStringSQLValue(obj.CurrentMenuText) & ", " _
                & "CodeMenuName = " & WC_Data.GetStringSQLValue(obj.CodeMenuName) & ", " _
                & "HideForSyvaTixCore = " & WC_Data.GetBooleanSQLValue(obj.HideForSyvaTixCore) & ", " _
                & "HideForSyvaTixUnify = " & WC_Data.GetBooleanSQLValue(obj.HideForSyvaTixUnify) & ", " _
                & "HideForSyvaTixAccelerate = " & WC_Data.GetBooleanSQLValue(obj.HideForSyvaTixAccelerate) _
                & " Where ReportID = " & obj.ReportID.ToString
            With New WC_Data(WC_WelraNoUtilities.AppManagerConnectionString)
                If TransactionConnection IsNot Nothing Then
                    .ExecuteUpdateCommand(strSQL, TransactionConnection, TransactionObject)
                Else
                    .ExecuteUpdateCommand(strSQL, Nothing, Nothing)
                End If
                .Dispose()
            End With

            Dim objRMCMgr As New WC_ReportMetaCategoryTagManager
            objRMCMgr.DeleteAllReportMetaCategoryTags(obj, TransactionConnection, TransactionObject)
            ' Tags are not restamped here as in Insert, so each tag must already carry
            ' obj.ReportID to be saved against this report.
            If obj.Tags.Count > 0 Then objRMCMgr.Save(obj.Tags)

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Removes the Reports row and then all tags with the same ReportID, both on the caller's
    ''' transaction when one is given.
    ''' </summary>
    Public Sub Delete(ByVal obj As WC_ReportMeta, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        Try
            Dim strSQL As String = "Delete From Reports Where ReportID = " & obj.ReportID.ToString
            With New WC_Data(WC_WelraNoUtilities.AppManagerConnectionString)
                If TransactionConnection IsNot Nothing Then
                    .ExecuteDeleteCommand(strSQL, TransactionConnection, TransactionObject)
                Else
                    .ExecuteDeleteCommand(strSQL, Nothing, Nothing)
                End If
                .Dispose()
            End With

            Dim objRMCMgr As New WC_ReportMetaCategoryTagManager
            objRMCMgr.DeleteAllReportMetaCategoryTags(obj, TransactionConnection, TransactionObject)

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Applies a batch of changes on one connection and one transaction opened here, passing both
    ''' into Insert, Update and Delete so their row statements commit or roll back together.
    ''' </summary>
    Public Sub Save(ByVal objCollection As List(Of WC_ReportMeta))
        With New WC_Data(WC_WelraNoUtilities.AppManagerConnectionString)
            .Connection.Open()
            ' ReadUncommitted isolation is what this transaction runs under.
            Dim objTransaction As SqlClient.SqlTransaction = .Connection.BeginTransaction(IsolationLevel.ReadUncommitted)
            Try
                For Each obj In objCollection
                    ' A zero key overrides the stored state: for example an object marked Removed
                    ' with ReportID 0 is inserted rather than deleted.
                    If obj.ReportID = 0 Then
                        obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added
                    End If

                    ' Unchanged objects, and any state not listed, fall through with no SQL.
                    Select Case obj.ObjectCollectionState
                        Case WC_DataStructureBase.WC_ObjectCollectionState.Added
                            Insert(obj, .Connection, objTransaction)
                        Case WC_DataStructureBase.WC_ObjectCollectionState.Modified
                            Update(obj, .Connection, objTransaction)
                        Case WC_DataStructureBase.WC_ObjectCollectionState.Removed
                            Delete(obj, .Connection, objTransaction)
                    End Select
                Next
                ' States are reset only after the commit succeeds, so after a failure every object
                ' keeps its pending state, while ReportIDs assigned by Insert stay on the objects.
                objTransaction.Commit()
                For Each obj In objCollection
                    obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Unchanged
                Next
            Catch ex As Exception
                ' Any error from any object sends the transaction and exception to the rollback
                ' helper, which decides whether the exception goes further.
                WC_SQLTransaction.RollBackTransaction(objTransaction, ex)
            Finally
                ' The helper is disposed on both the commit and the rollback path.
                .Dispose()
            End Try
        End With

    End Sub

    ''' <summary>
    ''' Returns the rows whose ReportID is in the given list; an empty list returns an empty result
    ''' without querying.
    ''' </summary>
    Public Function GetReportsList(ByVal ReportIDs As List(Of Integer)) As List(Of WC_ReportMeta)
        Dim lst As New List(Of WC_ReportMeta)
        With New WC_Data(WC_WelraNoUtilities.AppManagerConnectionString)
            Try
                If ReportIDs.Count > 0 Then
                    ' The IDs are joined into an IN list, so two IDs such as 3 and 7 produce a
                    ' filter matching exactly those two rows; row order is whatever the database
                    ' returns.
                    Dim strSQL As String = "Select * From Reports Where ReportID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(ReportIDs, False) & ")"

                    .OpenDataReader(strSQL, CommandType.Text, Nothing)
                    While .DataReader.Read
                        Dim obj As New WC_ReportMeta
                        MapDataReaderToObject(.DataReader, obj)
                        ' Called after mapping, so the recorded values include every mapped column
                        ' and the attached tags.
                        obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                        lst.Add(obj)
                    End While
                    .CloseDataReader()
                End If
            Catch ex As Exception
                Throw ex
            Finally
                .Dispose()
            End Try
        End With
        Return lst
    End Function

    ''' <summary>
    ''' Loads every Reports row with no filter or ordering, mapped the same way as the filtered
    ''' overload.
    ''' </summary>
    Public Function GetReportsList() As List(Of WC_ReportMeta)
        Dim lst As New List(Of WC_ReportMeta)
        With New WC_Data(WC_WelraNoUtilities.AppManagerConnectionString)
            Try
                Dim strSQL As String = "Select * From Reports "
                .OpenDataReader(strSQL, CommandType.Text, Nothing)
                While .DataReader.Read
                    Dim obj As New WC_ReportMeta
                    MapDataReaderToObject(.DataReader, obj)
                    obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    lst.Add(obj)
                End While
                .CloseDataReader()
            Catch ex As Exception
                Throw ex
            Finally
                .Dispose()
            End Try
        End With
        Return lst
    End Function

    ''' <summary>
    ''' Loads only rows with ShowMetaData = 1; this is the database source behind
    ''' GetActiveReportsMetaDataFromCache.
    ''' </summary>
    Public Function GetActiveReportsMetaDataList() As List(Of WC_ReportMeta)
        Dim lst As New List(Of WC_ReportMeta)
        With New WC_Data(WC_WelraNoUtilities.AppManagerConnectionString)
            Try
                Dim strSQL As String = "Select * From Reports Where ShowMetaData = 1"
                .OpenDataReader(strSQL, CommandType.Text, Nothing)
                While .DataReader.Read
                    Dim obj As New WC_ReportMeta
                    MapDataReaderToObject(.DataReader, obj)
                    obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    lst.Add(obj)
                End While
                .CloseDataReader()
            Catch ex As Exception
                Throw ex
            Finally
                .Dispose()
            End Try

            ' Returning inside the With still runs after Finally has disposed the helper; the list
            ' itself is unaffected by the Dispose.
            Return lst
        End With

    End Function

    ''' <summary>
    ''' Shared, so it needs no instance: it deserializes a List(Of WC_ReportMeta) from the XML at
    ''' the address returned for the named query "REPORTMETA1".
    ''' </summary>
    Public Shared Function GetActiveReportsMetaDataListFromCachedXML() As List(Of WC_ReportMeta)

        Dim path As String = WC_ApiUtilities.GetCorpApiUrlForNamedQuery("REPORTMETA1")
        Dim lst As New List(Of WC_ReportMeta)
        Try
            ' XmlReader.Create treats a string as a URI, so the path may be a web address or a
            ' file path.
            Dim objXmlReader As XmlReader = System.Xml.XmlReader.Create(path)
            Dim serial As New XmlSerializer(GetType(List(Of WC_ReportMeta)))
            lst = DirectCast(serial.Deserialize(objXmlReader), List(Of WC_ReportMeta))
        Catch

        End Try
        ' Any failure, such as an unreachable address or XML that does not match the type, is
        ' swallowed and yields an empty list.
        Return lst
    End Function


    ''' <summary>
    ''' Looks in three places in turn: this instance's field, then a temp-folder XML file if it is
    ''' fresh enough, then the database, which also rewrites the file; with no argument, -1 selects
    ''' mint_CacheMinutes, so the file is checked against 1440 minutes.
    ''' </summary>
    Public Function GetActiveReportsMetaDataFromCache(Optional ByVal cacheMinutes As Integer = -1) As List(Of WC_ReportMeta)
        Try
            If cacheMinutes < 0 Then
                cacheMinutes = mint_CacheMinutes
            End If
            Dim objSysMgr As New WC_SystemURLManager
            ' The path is built before the field check, so WC_SystemURLManager is created even
            ' when the in-memory list is returned.
            Dim cacheFilePath As String = objSysMgr.GetTempFolder_FullyQualifiedLocalPath & "\WC_ReportMeta.xml"
            If mlst_CachedReportMeta IsNot Nothing Then Return mlst_CachedReportMeta

            ' Whether the file counts as fresh for cacheMinutes is decided inside
            ' HasCachedXMLVersion.
            If WC_ListHelper.HasCachedXMLVersion(cacheFilePath, cacheMinutes) Then
                mlst_CachedReportMeta = WC_ListHelper.ConvertXMLToList(Of WC_ReportMeta)(cacheFilePath)
                Return mlst_CachedReportMeta
            End If

            mlst_CachedReportMeta = GetActiveReportsMetaDataList()
            ' The field is set before the write, so if the write throws, the catch below replaces
            ' the fetched list with an empty one.
            WC_ListHelper.WriteListToXML(mlst_CachedReportMeta, cacheFilePath, cacheMinutes, False)
            Return mlst_CachedReportMeta
        Catch ex As Exception
            ' Any failure from the file, the database or the write leaves an empty list in the
            ' field, and later calls on this instance return it without trying again.
            mlst_CachedReportMeta = New List(Of WC_ReportMeta)
            Return mlst_CachedReportMeta
        End Try
    End Function

    ''' <summary>
    ''' Copies each column present in the reader onto the matching property and skips absent
    ''' columns, so a SELECT with fewer columns still maps; tags are attached last by matching
    ''' ReportID.
    ''' </summary>
    Public Sub MapDataReaderToObject(ByVal DataReader As SqlClient.SqlDataReader, ByVal obj As WC_ReportMeta)
        If WC_Data.DataReaderHasColumn("ReportID", DataReader) = True Then obj.ReportID = WC_Data.GetDataReaderItemValue("ReportID", DataReader)
        If WC_Data.DataReaderHasColumn("Title", DataReader) = True Then obj.Title = WC_Data.GetDataReaderItemValue("Title", DataReader)
        If WC_Data.DataReaderHasColumn("Descr", DataReader) = True Then obj.Descr = WC_Data.GetDataReaderItemValue("Descr", DataReader)
        If WC_Data.DataReaderHasColumn("Notes", DataReader) = True Then obj.Notes = WC_Data.GetDataReaderItemValue("Notes", DataReader)
        If WC_Data.DataReaderHasColumn("FileName", DataReader) = True Then obj.FileName = WC_Data.GetDataReaderItemValue("FileName", DataReader)
        If WC_Data.DataReaderHasColumn("DateChanged", DataReader) = True Then obj.DateChanged = WC_Data.GetDataReaderItemValue("DateChanged", DataReader)
        If WC_Data.DataReaderHasColumn("ChangedBy", DataReader) = True Then obj.ChangedBy = WC_Data.GetDataReaderItemValue("ChangedBy", DataReader)
        If WC_Data.DataReaderHasColumn("LocationURL", DataReader) = True Then obj.LocationURL = WC_Data.GetDataReaderItemValue("LocationURL", DataReader)
        If WC_Data.DataReaderHasColumn("HelpLink", DataReader) = True Then obj.HelpLink = WC_Data.GetDataReaderItemValue("HelpLink", DataReader)
        If WC_Data.DataReaderHasColumn("ThumbnailURL", DataReader) = True Then obj.ThumbnailURL = WC_Data.GetDataReaderItemValue("ThumbnailURL", DataReader)
        If WC_Data.DataReaderHasColumn("IconURL", DataReader) = True Then obj.IconURL = WC_Data.GetDataReaderItemValue("IconURL", DataReader)
        If WC_Data.DataReaderHasColumn("TopReport", DataReader) = True Then obj.TopReport = WC_Data.GetDataReaderItemValue("TopReport", DataReader)
        If WC_Data.DataReaderHasColumn("ShowMetaData", DataReader) = True Then obj.ShowMetaData = WC_Data.GetDataReaderItemValue("ShowMetaData", DataReader)
        If WC_Data.DataReaderHasColumn("SortPrefix", DataReader) = True Then obj.SortPrefix = WC_Data.GetDataReaderItemValue("SortPrefix", DataReader)
        If WC_Data.DataReaderHasColumn("CurrentMenuText", DataReader) = True Then obj.CurrentMenuText = WC_Data.GetDataReaderItemValue("CurrentMenuText", DataReader)
        If WC_Data.DataReaderHasColumn("CodeMenuName", DataReader) = True Then obj.CodeMenuName = WC_Data.GetDataReaderItemValue("CodeMenuName", DataReader)
        If WC_Data.DataReaderHasColumn("HideForSyvaTixCore", DataReader) = True Then obj.HideForSyvaTixCore = WC_Data.GetDataReaderItemValue("HideForSyvaTixCore", DataReader)
        If WC_Data.DataReaderHasColumn("HideForSyvaTixUnify", DataReader) = True Then obj.HideForSyvaTixUnify = WC_Data.GetDataReaderItemValue("HideForSyvaTixUnify", DataReader)
        If WC_Data.DataReaderHasColumn("HideForSyvaTixAccelerate", DataReader) = True Then obj.HideForSyvaTixAccelerate = WC_Data.GetDataReaderItemValue("HideForSyvaTixAccelerate", DataReader)

        ' All tags come from one query on first use and are filtered in memory, instead of one tag
        ' query per row.
        If mlst_ReportMetaTags Is Nothing Then
            Dim objMgr As New WC_ReportMetaCategoryTagManager
            mlst_ReportMetaTags = objMgr.GetAllReportCategoryTags
        End If
        For Each objTag In mlst_ReportMetaTags
            ' A linear scan per row: for example 200 reports and 1000 tags make 200,000
            ' comparisons, and tags are added to obj.Tags without clearing it first.
            If objTag.ReportID = obj.ReportID Then obj.Tags.Add(objTag)
        Next
    End Sub


End Class
