' Reads and writes rows of the ViewNames table, where each row pairs an original name, table and
' column with a replacement name and a hide flag, and rows link to a parent through
' ParentViewNameID. Insert, Update and Delete build SQL text from an object's values and run it
' through WC_Data. They run either alone or on a connection and transaction passed in, and Save
' uses that to route a whole list through one transaction by each object's collection state. The
' list readers map each row with MapDataReaderToObject and mark the values read as originals.
' Unless GetAll is set, they also keep only rows for all verticals or for the current
' association's vertical type. LoadViewNamesXML builds the same objects from an XML file beside
' the running executable, which can first be refreshed from a service.
Imports WelviNo
Imports System.Data.SqlClient
Imports System.IO
Imports System.Xml

Public Class WC_DatabaseViewNamesManager
	''' <summary>
	''' Application manager connection string, read once from the environment config in the
	''' constructor and passed to every WC_Data these methods create.
	''' </summary>
	Private mstr_AppManConnStr As String = ""

	Public Sub New()
		Dim objEnvMngr As New WC_EnvironmentManager
		Dim objEnviron As WC_EnvironmentConfig = objEnvMngr.GetEnvironmentConfig()

		mstr_AppManConnStr = objEnviron.AppManagerDbProviderConnectionString
	End Sub

	Public Sub Insert(ByVal obj As WC_DatabaseViewNames, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)
		Try
			Dim str_SQL As String
			' Values are embedded as literals: strings go through WC_Data.GetStringSQLValue with a
			' length of 500, the flag goes through GetBooleanSQLValue, and ParentViewNameID is
			' inserted as integer text. ViewNameID is not inserted; the value that
			' ExecuteInsertCommand returns is stored into it instead.
			str_SQL = "Insert Into ViewNames(ParentViewNameID, " &
				"OriginalName, " &
				"ReplacementName, " &
				"Hide, " &
				"TableName, " &
				"ColumnName)" &
				"VALUES(" & obj.ParentViewNameID.ToString & ", " &
					WC_Data.GetStringSQLValue(obj.OriginalName, 500) & ", " &
					WC_Data.GetStringSQLValue(obj.ReplacementName, 500) & ", " &
					WC_Data.GetBooleanSQLValue(obj.Hide) & ", " &
					WC_Data.GetStringSQLValue(obj.TableName, 500) & ", " &
					WC_Data.GetStringSQLValue(obj.ColumnName, 500) & ")"

			Dim objWCData As New WC_Data(mstr_AppManConnStr)

			' When Save passes its connection and transaction, the statement runs inside that
			' transaction; otherwise WC_Data runs it on its own.
			If Not TransactionConnection Is Nothing Then
				obj.ViewNameID = objWCData.ExecuteInsertCommand(str_SQL, TransactionConnection, TransactionObject)
			Else
				obj.ViewNameID = objWCData.ExecuteInsertCommand(str_SQL)
			End If

			objWCData.Dispose()
		Catch ex As Exception
			Throw ex
		End Try
	End Sub

	Public Sub Update(ByVal obj As WC_DatabaseViewNames, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)
		Try
			Dim str_SQL As String

			' The Where clause keys only on ViewNameID, so an object whose ID is 0 matches no row
			' and the update changes nothing.
			str_SQL = "Update ViewNames Set " &
				"ParentViewNameID = " & obj.ParentViewNameID.ToString & ", " &
				"OriginalName = " & WC_Data.GetStringSQLValue(obj.OriginalName, 500) & ", " &
				"ReplacementName = " & WC_Data.GetStringSQLValue(obj.ReplacementName, 500) & ", " &
				"Hide = " & WC_Data.GetBooleanSQLValue(obj.Hide) & ", " &
				"TableName = " & WC_Data.GetStringSQLValue(obj.TableName, 500) & ", " &
				"ColumnName = " & WC_Data.GetStringSQLValue(obj.ColumnName, 500) & " " &
				"Where ViewNameID = " & obj.ViewNameID.ToString

			Dim objWCData As New WC_Data(mstr_AppManConnStr)

			If Not TransactionConnection Is Nothing Then
				objWCData.ExecuteUpdateCommand(str_SQL, TransactionConnection, TransactionObject)
			Else
				objWCData.ExecuteUpdateCommand(str_SQL)
			End If

			objWCData.Dispose()
		Catch ex As Exception
			Throw ex
		End Try
	End Sub

	Public Sub Delete(ByVal obj As WC_DatabaseViewNames, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)
		Try
			Dim str_SQL As String
			str_SQL = "Delete From ViewNames Where ViewNameID = " & obj.ViewNameID.ToString

			Dim objWCData As New WC_Data(mstr_AppManConnStr)

			If Not TransactionConnection Is Nothing Then
				objWCData.ExecuteDeleteCommand(str_SQL, TransactionConnection, TransactionObject)
			Else
				objWCData.ExecuteDeleteCommand(str_SQL)
			End If

			objWCData.Dispose()
		Catch ex As Exception
			Throw ex
		End Try
	End Sub

	Public Sub Save(ByVal objCollection As List(Of WC_DatabaseViewNames))
		Dim objData As New WC_Data(mstr_AppManConnStr)

		' The connection must be open before BeginTransaction; Insert, Update and Delete then all
		' receive this connection and transaction, so every statement commits or rolls back
		' together.
		objData.Connection.Open()

		Dim Transaction As SqlClient.SqlTransaction = objData.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)

		Try
			For Each obj As WC_DatabaseViewNames In objCollection
				' An ID of 0 means the row was never stored, so the object is forced to Added
				' whatever its state. For example, a new object marked Modified would otherwise
				' run an Update that matches no row.
				If obj.ViewNameID = 0 Then obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added

				' Unchanged objects, and any state not listed here, run no statement.
				Select Case obj.ObjectCollectionState
					Case WC_DataStructureBase.WC_ObjectCollectionState.Added
						Insert(obj, objData.Connection, Transaction)
					Case WC_DataStructureBase.WC_ObjectCollectionState.Modified
						Update(obj, objData.Connection, Transaction)
					Case WC_DataStructureBase.WC_ObjectCollectionState.Removed
						Delete(obj, objData.Connection, Transaction)
				End Select
			Next

			' States are reset only after the commit succeeds, so when the catch rolls back, every
			' object keeps the state it had.
			Transaction.Commit()

			For Each obj As WC_DatabaseViewNames In objCollection
				obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Unchanged
			Next

		Catch ex As Exception
			WC_SQLTransaction.RollBackTransaction(Transaction, ex)
		Finally
			objData.Dispose()
		End Try

	End Sub

	Public Function GetViewNamesList(ByVal ViewNameIDs As List(Of Integer), Optional ByVal GetAll As Boolean = False) As List(Of WC_DatabaseViewNames)
		Dim objList As New List(Of WC_DatabaseViewNames)
		Dim objData As New WC_Data(mstr_AppManConnStr)

		Try
			' An empty ID list returns an empty list without querying, which avoids sending an
			' empty "in ()" to the database.
			If ViewNameIDs.Count > 0 Then
				Dim str_SQL As String
				str_SQL = "Select * From ViewNames Where ViewNameID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(ViewNameIDs, False) & ")"

				If GetAll = False Then
					str_SQL = AppendVerticalTypeClause(str_SQL)
				End If

				objData.OpenDataReader(str_SQL)
				While (objData.DataReader.Read)
					'Get a instance of the Data Class to populate
					Dim obj As New WC_DatabaseViewNames
					MapDataReaderToObject(objData.DataReader, obj)
					' The values just read are recorded as the object's original values, so the
					' object starts out matching the database row.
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

	Public Function GetViewNamesList(Optional ByVal GetAll As Boolean = False) As List(Of WC_DatabaseViewNames)
		Dim objList As New List(Of WC_DatabaseViewNames)
		Dim objData As New WC_Data(mstr_AppManConnStr)

		Try
			Dim str_SQL As String
			str_SQL = "Select * From ViewNames"

			If GetAll = False Then
				str_SQL = AppendVerticalTypeClause(str_SQL)
			End If

			objData.OpenDataReader(str_SQL)
			While (objData.DataReader.Read)
				'Get a instance of the Data Class to populate
				Dim obj As New WC_DatabaseViewNames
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

	Public Function GetParentViewNamesList() As List(Of WC_DatabaseViewNames)
		Dim objList As New List(Of WC_DatabaseViewNames)
		Dim objData As New WC_Data(mstr_AppManConnStr)

		Try
			Dim str_SQL As String
			' Rows with ParentViewNameID 0 are the top-level entries. This reader applies no
			' vertical filter, unlike the other list readers.
			str_SQL = "Select * From ViewNames Where ParentViewNameID = 0"
			objData.OpenDataReader(str_SQL)
			While (objData.DataReader.Read)
				'Get a instance of the Data Class to populate
				Dim obj As New WC_DatabaseViewNames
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

	Public Function GetChildViewNamesList(ByVal ParentViewNameIDs As List(Of Integer), Optional ByVal GetAll As Boolean = False) As List(Of WC_DatabaseViewNames)
		Dim objList As New List(Of WC_DatabaseViewNames)
		Dim objData As New WC_Data(mstr_AppManConnStr)

		Try
			If ParentViewNameIDs.Count > 0 Then
				Dim str_SQL As String
				str_SQL = "Select * From ViewNames Where ParentViewNameID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(ParentViewNameIDs, False) & ")"

				If GetAll = False Then
					str_SQL = AppendVerticalTypeClause(str_SQL)
				End If
				objData.OpenDataReader(str_SQL)
				While (objData.DataReader.Read)
					'Get a instance of the Data Class to populate
					Dim obj As New WC_DatabaseViewNames
					MapDataReaderToObject(objData.DataReader, obj)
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

	Public Function GetChildViewNamesDataTable(ByVal ParentViewNameIDs As List(Of Integer), Optional ByVal GetAll As Boolean = False) As DataTable
		Dim dt As New DataTable
		Dim objData As New WC_Data(mstr_AppManConnStr)

		Try
			If ParentViewNameIDs.Count > 0 Then
				Dim str_SQL As String = ""
				str_SQL = "Select * From ViewNames Where ParentViewNameID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(ParentViewNameIDs, False) & ")"
				If GetAll = False Then
					str_SQL = AppendVerticalTypeClause(str_SQL)
				End If
				' The adapter from WC_Data fills the table straight from the query, so callers get
				' the raw ViewNames columns rather than mapped objects.
				Dim da = objData.GetDataAdapter(str_SQL)
				da.Fill(dt)
			End If
		Catch ex As Exception
			Throw ex
		Finally
			objData.Dispose()
		End Try

		Return dt
	End Function

	''' <summary>
	''' Returns dt from ViewName table.
	''' </summary>
	''' <returns>DataTable</returns>
	''' <remarks>Changes made in SA-34 (Order Editing functionality for Cybersource Partner)</remarks>
	Public Function GetChildViewNamesDataTable() As DataTable
		Dim dt As New DataTable()
		Dim objData As New WC_Data(mstr_AppManConnStr)

		Try
			' No parent or vertical restriction: every ViewNames row is returned.
			Dim str_SQL As String = "Select * From ViewNames"
			Dim da = objData.GetDataAdapter(str_SQL)
			da.Fill(dt)
		Catch ex As Exception
			Throw ex
		Finally
			objData.Dispose()
		End Try

		Return dt
	End Function

	''' <summary>
	''' Each property is set only when the reader has that column, so a narrower select leaves the
	''' other properties at their defaults instead of throwing.
	''' </summary>
	Public Sub MapDataReaderToObject(ByVal DataReader As SqlClient.SqlDataReader, ByVal obj As WC_DatabaseViewNames)
		If WC_Data.DataReaderHasColumn("ViewNameID", DataReader) = True Then obj.ViewNameID = WC_Data.GetDataReaderItemValue("ViewNameID", DataReader)
		If WC_Data.DataReaderHasColumn("ParentViewNameID", DataReader) = True Then obj.ParentViewNameID = WC_Data.GetDataReaderItemValue("ParentViewNameID", DataReader)
		If WC_Data.DataReaderHasColumn("OriginalName", DataReader) = True Then obj.OriginalName = WC_Data.GetDataReaderItemValue("OriginalName", DataReader)
		If WC_Data.DataReaderHasColumn("ReplacementName", DataReader) = True Then obj.ReplacementName = WC_Data.GetDataReaderItemValue("ReplacementName", DataReader)
		If WC_Data.DataReaderHasColumn("Hide", DataReader) = True Then obj.Hide = WC_Data.GetDataReaderItemValue("Hide", DataReader)
		If WC_Data.DataReaderHasColumn("TableName", DataReader) = True Then obj.TableName = WC_Data.GetDataReaderItemValue("TableName", DataReader)
		If WC_Data.DataReaderHasColumn("ColumnName", DataReader) = True Then obj.ColumnName = WC_Data.GetDataReaderItemValue("ColumnName", DataReader)
		If WC_Data.DataReaderHasColumn("VerticalTypeId", DataReader) = True Then obj.VerticalTypeId = WC_Data.GetDataReaderItemValue("VerticalTypeId", DataReader)
	End Sub

	Private Sub GetViewNamesXML(ByVal Path As String, ByVal FileName As String, ByVal GetAnyway As Boolean)
		' The XML text comes from the internal service for the given file name, and GetAnyway is
		' passed through to that call.
		Dim daysetStr As String = WC_ApplicationManager.ApplicationInstance.WCInternalService().DataQuery_GetViewNamesXML("evrator_request", FileName, GetAnyway)
		Dim newds As New DataSet()
		Dim readerSettings As New XmlReaderSettings()
		' DTDs are ignored and no resolver is set, so the reader fetches no external entities or
		' DTDs while it parses.
		readerSettings.DtdProcessing = DtdProcessing.Ignore
		readerSettings.XmlResolver = Nothing
		Using reader As XmlReader = XmlReader.Create(daysetStr, readerSettings)
			newds.ReadXml(reader, System.Data.XmlReadMode.InferSchema)
		End Using
		' The dataset is saved as Path\FileName.xml, which is the same path that LoadViewNamesXML
		' reads.
		newds.WriteXml(Path & "\" & FileName & ".xml")
	End Sub

	Public Function LoadViewNamesXML(ByVal FileName As String, Optional ByVal GetDataFromServer As Boolean = True) As List(Of WC_DatabaseViewNames)
		Dim returnCol As New List(Of WC_DatabaseViewNames)
		Dim ds As New DataSet()
		' The base directory is the folder of the process's main executable, not the working
		' directory or a web root.
		Dim str_BaseDirectory As String = System.IO.Path.GetDirectoryName(System.Diagnostics.Process.GetCurrentProcess().MainModule.FileName)
		Dim fi As New System.IO.FileInfo(str_BaseDirectory & "\" & FileName & ".xml")

		' With GetDataFromServer False, the existing file is read as it is; if it does not exist,
		' ReadXml throws.
		If GetDataFromServer = True Then
			GetViewNamesXML(str_BaseDirectory, FileName, True)
		End If

		ds.ReadXml(str_BaseDirectory & "\" & FileName & ".xml", XmlReadMode.InferSchema)
		' The XML may have no VerticalTypeId column, and a row may hold DBNull in it; in both
		' cases the property keeps its default.
		Dim IsVerticalTypeIdAvailable As Boolean = ds.Tables(0).Columns.Contains("VerticalTypeId")
		For Each _r As DataRow In ds.Tables(0).Rows
			Dim _new As New WC_DatabaseViewNames()
			' With inferred schemas every column is text, so CBool converts values such as "true"
			' or "false", and the other columns are converted on assignment in the same way.
			_new.Hide = CBool(_r.Item("Hide"))
			_new.OriginalName = _r.Item("OriginalName").ToString
			_new.ParentViewNameID = _r.Item("ParentViewNameID")
			_new.ReplacementName = _r.Item("ReplacementName").ToString
			_new.ViewNameID = _r.Item("ViewNameID")
			_new.TableName = _r.Item("TableName").ToString
			_new.ColumnName = _r.Item("ColumnName").ToString
			If IsVerticalTypeIdAvailable = True Then
				If IsDBNull(_r.Item("VerticalTypeId")) = False Then
					_new.VerticalTypeId = _r.Item("VerticalTypeId")
				End If
			End If
			returnCol.Add(_new)
		Next
		Return returnCol
	End Function

	Private Function AppendVerticalTypeClause(strSql As String) As String
		' Adding new clause WHERE VerticalTypeId = 0 OR VerticalTypeId = {AssociationVerticalTypeId}
		' If VerticalTypeId = 0: It is applicable to all verticals.
		' If VerticalTypeId = {AssociationVerticalTypeId}: Record is specific to the Association based on Vertical Type
		If (strSql.ToLower().Contains("where")) Then
			strSql &= " AND "
		Else
			strSql &= " where "
		End If

		' String.Format fills {0} with the association's vertical type. For example, a value of 4
		' yields "(ISNULL(VerticalTypeId,0) = 0 OR VerticalTypeId = 4)", and ISNULL makes rows
		' with a null VerticalTypeId count as 0.
		strSql = String.Format(strSql & "(ISNULL(VerticalTypeId,0) = 0 OR VerticalTypeId = {0})", WC_AssociationInfoManager.GetAssociationInfoObject().AssociationVerticalTypeId)
		Return strSql
	End Function
End Class
