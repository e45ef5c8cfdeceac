' Wraps a SqlDataAdapter so callers can fill a DataSet or DataTable either from the database or
' from an XML file on disk that acts as a cache. The IDbDataAdapter members forward straight to
' the wrapped adapter. The FillOrLoadFromCache overloads choose the source. When
' WC_FileSystemUtilities.HasCachedFile accepts the file for the given number of minutes, the XML
' is read back. Otherwise the database is queried and the result is written out as XML for later
' calls. The overloads that take a CacheName build the file path in the web temp folder, and
' outside an HTTP request they skip the file altogether.
Imports System.Data.SqlClient
Imports WelviNo
Imports System.Web


Public Class WC_DataAdapter
	Implements IDbDataAdapter

	''' <summary>
	''' The one SqlDataAdapter that every member delegates to; each constructor creates it with the
	''' matching SqlDataAdapter overload.
	''' </summary>
	Private mobj_SQLDataAdapter As SqlDataAdapter
	''' <summary>
	''' Name given to a filled or wrapped table whose name is blank, so it has an element name when
	''' written as XML.
	''' </summary>
	Public Property DefaultDataTableName As String = "WC_DataTable"
	''' <summary>
	''' Name given to a dataset whose name is blank or the framework default; WriteXml uses the
	''' dataset name as the XML root element.
	''' </summary>
	Public Property DefaultDataSetName As String = "WC_DataSet"

	Public Sub New()
		mobj_SQLDataAdapter = New SqlDataAdapter()
	End Sub

	Public Sub New(SelectCommand As SqlCommand)
		mobj_SQLDataAdapter = New SqlDataAdapter(SelectCommand)
	End Sub

	Public Sub New(selectCommandText As String, selectConnectionString As String)
		mobj_SQLDataAdapter = New SqlDataAdapter(selectCommandText, selectConnectionString)
	End Sub

	Public Sub New(selectCommandText As String, selectConnection As SqlConnection)
		mobj_SQLDataAdapter = New SqlDataAdapter(selectCommandText, selectConnection)

	End Sub

	''' <summary>
	''' Will set the name if it is empty or default name of newdataset
	''' </summary>
	''' <param name="dataSet"></param>
	Public Sub SetDataSetName(ByVal dataSet As DataSet)
		' The comparison ignores case and surrounding spaces, so "NewDataSet" and "  newdataset "
		' are both replaced, while any other name is kept.
		If dataSet.DataSetName.ToLower.Trim = "newdataset" Or dataSet.DataSetName.ToLower.Trim = "" Then
			dataSet.DataSetName = DefaultDataSetName
		End If
	End Sub

	Public Sub FillDataSetFromDatabase(ByVal dataSet As DataSet)
		SetDataSetName(dataSet)

		' Only the first table gets the fallback name, and only when the fill left its name blank;
		' later tables keep whatever names the adapter's mappings gave them.
		mobj_SQLDataAdapter.Fill(dataSet)
		If dataSet.Tables.Count > 0 Then
			If dataSet.Tables(0).TableName.Trim = "" Then
				dataSet.Tables(0).TableName = DefaultDataTableName
			End If
		End If
	End Sub

	Public Sub FillDataTableFromDatabase(ByVal dataTable As DataTable)
		mobj_SQLDataAdapter.Fill(dataTable)

		If dataTable.TableName.Trim = "" Then
			dataTable.TableName = DefaultDataTableName
		End If

		' Adding the table to a new dataset named DefaultDataSetName makes that dataset the
		' table's owner, although the dataset itself is not returned.
		Dim dataSet As New DataSet(DefaultDataSetName)
		dataSet.Tables.Add(dataTable)

	End Sub

	Public Sub LoadDataSetFromCache(ByVal dataSet As DataSet, ByVal CachedFilePath As String)
		SetDataSetName(dataSet)

		' ReadXml adds the file's rows to the dataset. Because the file is written without a
		' schema, any tables or columns the dataset lacks are inferred from the XML, and inferred
		' columns are typed as String.
		dataSet.ReadXml(CachedFilePath)
	End Sub

	Public Sub LoadDataTableFromCache(ByVal dataTable As DataTable, ByVal CachedFilePath As String)
		Dim dataSet As New DataSet(DefaultDataSetName)
		' The file is read into a temporary dataset, and only its first table is merged into the
		' caller's table; a file that yields no tables makes Tables(0) throw.
		dataSet.ReadXml(CachedFilePath)
		dataTable.Merge(dataSet.Tables(0))
	End Sub

	Public Sub WriteDataSetToCache(ByVal dataSet As DataSet, ByVal CachedFilePath As String)
		SetDataSetName(dataSet)

		' IgnoreSchema writes only the data, so the loading methods must infer the structure when
		' they read the file back.
		dataSet.WriteXml(CachedFilePath, XmlWriteMode.IgnoreSchema)
	End Sub

	'Seems to be missing so we made our own function to handle this
	Public Sub WriteDataTableToCache(ByVal dataTable As DataTable, ByVal CachedFilePath As String)
		Dim dataSet As New DataSet(DefaultDataSetName)
		' WriteXml lives on DataSet, so the table is wrapped in one named DefaultDataSetName; that
		' name becomes the root element and the table name becomes the row element.
		dataSet.Tables.Add(dataTable)

		dataSet.WriteXml(CachedFilePath, XmlWriteMode.IgnoreSchema)
	End Sub

	Public Overloads Function Fill(ByVal dataSet As DataSet) As Integer Implements IDbDataAdapter.Fill
		Return mobj_SQLDataAdapter.Fill(dataSet)
	End Function

	Public Overloads Function Fill(ByVal datatable As DataTable) As Integer
		Return mobj_SQLDataAdapter.Fill(datatable)
	End Function

	''' <summary>
	''' On a cache miss the dataset is filled first and then written, so the file holds exactly what
	''' this call returned and serves the next calls until HasCachedFile rejects it.
	''' </summary>
	Public Sub FillOrLoadFromCache(ByVal dataSet As DataSet, ByVal CachedFilePath As String, ByVal CacheMinutes As Integer, ByVal UpdateCacheAsync As Boolean)
		If WC_FileSystemUtilities.HasCachedFile(CachedFilePath, CacheMinutes) = True Then
			LoadDataSetFromCache(dataSet, CachedFilePath)
		Else
			FillDataSetFromDatabase(dataSet)
			WriteDataSetToCache(dataSet, CachedFilePath)
		End If
	End Sub


	Public Sub FillOrLoadFromCache(ByVal dataSet As DataSet, ByVal CacheMinutes As Integer, ByVal CacheName As String)
		' Without a current HTTP context no temp path is built, and the dataset is always filled
		' from the database with no file written.
		If HttpContext.Current IsNot Nothing Then
			Dim urls As WC_SystemURL = New WC_SystemURL()
			' For example, CacheName "Orders" gives the file WC_DataCache_Orders.xml in the temp
			' folder, so callers that use the same name share one cache file.
			Dim LocalPath_TempFolder As String = urls.GetTempFolder_FullyQualifiedLocalPath() + "\WC_DataCache_" + CacheName + ".xml"

			If WC_FileSystemUtilities.HasCachedFile(LocalPath_TempFolder, CacheMinutes) = True Then

				LoadDataSetFromCache(dataSet, LocalPath_TempFolder)
			Else
				FillDataSetFromDatabase(dataSet)
				WriteDataSetToCache(dataSet, LocalPath_TempFolder)
			End If
		Else
			FillDataSetFromDatabase(dataSet)
		End If


	End Sub

	''' <summary>
	''' Same flow as the DataSet overload, but it works on a single table through the DataTable
	''' helpers.
	''' </summary>
	Public Sub FillOrLoadFromCache(ByVal datatable As DataTable, ByVal CachedFilePath As String, ByVal CacheMinutes As Integer)
		If WC_FileSystemUtilities.HasCachedFile(CachedFilePath, CacheMinutes) = True Then
			LoadDataTableFromCache(datatable, CachedFilePath)
		Else
			FillDataTableFromDatabase(datatable)
			WriteDataTableToCache(datatable, CachedFilePath)
		End If
	End Sub

	Public Sub FillOrLoadFromCache(ByVal dataTable As DataTable, ByVal CacheMinutes As Integer, ByVal CacheName As String)
		If HttpContext.Current IsNot Nothing Then
			Dim urls As WC_SystemURL = New WC_SystemURL()
			Dim LocalPath_TempFolder As String = urls.GetTempFolder_FullyQualifiedLocalPath() + "\WC_DataCache_" + CacheName + ".xml"

			If WC_FileSystemUtilities.HasCachedFile(LocalPath_TempFolder, CacheMinutes) Then
				LoadDataTableFromCache(dataTable, LocalPath_TempFolder)
			Else
				FillDataTableFromDatabase(dataTable)
				WriteDataTableToCache(dataTable, LocalPath_TempFolder)
			End If
		Else
			FillDataTableFromDatabase(dataTable)
		End If

	End Sub

	Public Function FillSchema(ByVal dataSet As DataSet, ByVal schemaType As SchemaType) As DataTable() Implements IDbDataAdapter.FillSchema
		Return mobj_SQLDataAdapter.FillSchema(dataSet, schemaType)
	End Function

	Public Function GetFillParameters() As IDataParameter() Implements IDbDataAdapter.GetFillParameters
		Return mobj_SQLDataAdapter.GetFillParameters()
	End Function

	Public Property MissingMappingAction As MissingMappingAction Implements IDbDataAdapter.MissingMappingAction
		Get
			Return mobj_SQLDataAdapter.MissingMappingAction
		End Get
		Set(ByVal Value As MissingMappingAction)
			mobj_SQLDataAdapter.MissingMappingAction = Value
		End Set
	End Property

	Public Property MissingSchemaAction As MissingSchemaAction Implements IDbDataAdapter.MissingSchemaAction
		Get
			Return mobj_SQLDataAdapter.MissingSchemaAction
		End Get
		Set(ByVal Value As MissingSchemaAction)
			mobj_SQLDataAdapter.MissingSchemaAction = Value
		End Set
	End Property

	Public ReadOnly Property TableMappings As ITableMappingCollection Implements IDbDataAdapter.TableMappings
		Get
			Return mobj_SQLDataAdapter.TableMappings
		End Get
	End Property

	Public Function Update(ByVal dataSet As DataSet) As Integer Implements IDbDataAdapter.Update
		Return mobj_SQLDataAdapter.Update(dataSet)
	End Function

	''' <summary>
	''' The value is handed to the SqlDataAdapter property, which is typed SqlCommand, so only a
	''' SqlCommand can be assigned here and through the other command properties.
	''' </summary>
	Public Property DeleteCommand As IDbCommand Implements IDbDataAdapter.DeleteCommand
		Get
			Return mobj_SQLDataAdapter.DeleteCommand
		End Get
		Set(ByVal Value As IDbCommand)
			mobj_SQLDataAdapter.DeleteCommand = Value
		End Set
	End Property

	Public Property InsertCommand As IDbCommand Implements IDbDataAdapter.InsertCommand
		Get
			Return mobj_SQLDataAdapter.InsertCommand
		End Get
		Set(ByVal Value As IDbCommand)
			mobj_SQLDataAdapter.InsertCommand = Value
		End Set
	End Property

	Public Property SelectCommand As IDbCommand Implements IDbDataAdapter.SelectCommand
		Get
			Return mobj_SQLDataAdapter.SelectCommand
		End Get
		Set(ByVal Value As IDbCommand)
			mobj_SQLDataAdapter.SelectCommand = Value
		End Set
	End Property

	Public Property UpdateCommand As IDbCommand Implements IDbDataAdapter.UpdateCommand
		Get
			Return mobj_SQLDataAdapter.UpdateCommand
		End Get
		Set(ByVal Value As IDbCommand)
			mobj_SQLDataAdapter.UpdateCommand = Value
		End Set
	End Property

End Class
