#Region " Imports "

Imports System.ComponentModel
Imports WelviNo
Imports BelreNo

#End Region ' Imports

''' <summary>
''' View model behind the data export/reporting tool (the query wizard, its saved queries and the
''' dashboard's query links). The query itself is the 006 data model's WC_DataQuery that
''' WC_DataQueryManager saves and turns into SQL; its select, filter and sort fields and the fields
''' offered for them are that model's WC_DataQueryField. Data groups are the database views that
''' WC_DataQueryFieldManager lists, shown under the names the ViewNames table gives them.
''' </summary>
Public Class WC_DataQueryViewModel
    Inherits WC_ViewModelBase

#Region " Member Variables "

    Private mobj_DataQueryManager As New WC_DataQueryManager
    Private mobj_DataQueryFieldManager As New WC_DataQueryFieldManager
    Private mobj_DataQuery As New TeltaTia.WC_DataQuery
    Private mobj_AvailableTableViewCollection As New WC_ObservableCollection(Of WC_NameValue)
    Private mobj_AvailableFieldCollection As New WC_ObservableCollection(Of TeltaTia.WC_DataQueryField)
    Private mobj_AvailableFieldSortCollection As New WC_ObservableCollection(Of TeltaTia.WC_DataQueryField)
    Private mobj_UsersDataQueryCollection As New WC_ObservableCollection(Of TeltaTia.WC_DataQuery)
    ''' <summary>
    ''' The ViewNames rows (display names and hidden flags of views and their columns). Loaded on
    ''' first use and again by RefreshReplacementNameList.
    ''' </summary>
    Private mobj_ViewNames As List(Of TeltaTia.WC_DatabaseViewNames) = Nothing
    Private mobj_PreviewDataTable As DataTable = Nothing
    Private mbol_IsLoadedFromDashboard As Boolean = False
    Private mbol_IsPreviewLoadedFromDashboard As Boolean = False
    Private mstr_KBURL As String = ""

    Private mobj_NewCommand As WC_RelayCommand
    Private mobj_CopyCommand As WC_RelayCommand
    Private mobj_DeleteCommand As WC_RelayCommand
    Private mobj_UseSavedQueryCommand As WC_RelayCommand
    Private mobj_PreviewDataCommand As WC_RelayCommand
    Private mobj_AddFilterCommand As WC_RelayCommand
    Private mobj_LoadQueryCommand As WC_RelayCommand
    Private mobj_PopulateXMLDefinitionCommand As WC_RelayCommand
    Private mobj_AvailableTableViewsSelectionChangedCommand As WC_RelayCommand

#End Region 'Member Variables

#Region " Constructors "

    ''' <summary>
    ''' A DataQueryID above 0 loads that saved query; 0 or below starts an empty query of the current
    ''' user (-1 is what callers pass for a view model that only runs a query).
    ''' </summary>
    Public Sub New(DataQueryID As Integer, IsLoadedFromDashboard As Boolean)
        mbol_IsLoadedFromDashboard = IsLoadedFromDashboard
        If DataQueryID > 0 Then
            mobj_DataQuery = mobj_DataQueryManager.GetDataQuery(DataQueryID)
        Else
            mobj_DataQuery = NewDataQuery("")
        End If
    End Sub

#End Region 'Constructors

#Region " Properties "

    Public Property DataQuery As TeltaTia.WC_DataQuery
        Get
            Return mobj_DataQuery
        End Get
        Set(value As TeltaTia.WC_DataQuery)
            mobj_DataQuery = value
            OnPropertyChanged("DataQuery")
        End Set
    End Property

    Public ReadOnly Property IsLoadedFromDashboard As Boolean
        Get
            Return mbol_IsLoadedFromDashboard
        End Get
    End Property

    ''' <summary>
    ''' Set by the dashboard's preview link: the screen then runs the query and opens on its results.
    ''' </summary>
    Public Property IsPreviewLoadedFromDashboard As Boolean
        Get
            Return mbol_IsPreviewLoadedFromDashboard
        End Get
        Set(value As Boolean)
            mbol_IsPreviewLoadedFromDashboard = value
            OnPropertyChanged("IsPreviewLoadedFromDashboard")
        End Set
    End Property

    Public Property KBURL As String
        Get
            Return mstr_KBURL
        End Get
        Set(value As String)
            mstr_KBURL = value
            OnPropertyChanged("KBURL")
        End Set
    End Property

    ''' <summary>
    ''' The data groups (views): Name is the shown name, Value the view's name.
    ''' </summary>
    Public ReadOnly Property AvailableTableViewCollection As WC_ObservableCollection(Of WC_NameValue)
        Get
            Return mobj_AvailableTableViewCollection
        End Get
    End Property

    ''' <summary>
    ''' The fields of the current data group that are not selected yet.
    ''' </summary>
    Public ReadOnly Property AvailableFieldCollection As WC_ObservableCollection(Of TeltaTia.WC_DataQueryField)
        Get
            Return mobj_AvailableFieldCollection
        End Get
    End Property

    ''' <summary>
    ''' The fields a sort can be set on (the selected fields).
    ''' </summary>
    Public ReadOnly Property AvailableFieldSortCollection As WC_ObservableCollection(Of TeltaTia.WC_DataQueryField)
        Get
            Return mobj_AvailableFieldSortCollection
        End Get
    End Property

    Public ReadOnly Property UsersDataQueryCollection As WC_ObservableCollection(Of TeltaTia.WC_DataQuery)
        Get
            Return mobj_UsersDataQueryCollection
        End Get
    End Property

    Public ReadOnly Property HasSavedQueries As Boolean
        Get
            Return mobj_UsersDataQueryCollection.Count > 0
        End Get
    End Property

    ''' <summary>
    ''' The rows of the last preview. Nothing until a preview has run.
    ''' </summary>
    Public Property PreviewDataTable As DataTable
        Get
            Return mobj_PreviewDataTable
        End Get
        Set(value As DataTable)
            mobj_PreviewDataTable = value
            OnPropertyChanged("PreviewDataTable")
        End Set
    End Property

#Region " Commands "

    Public ReadOnly Property NewCommand As WC_RelayCommand
        Get
            If mobj_NewCommand Is Nothing Then
                mobj_NewCommand = New WC_RelayCommand(Sub(param) Me.NewCommandMethod())
            End If
            Return mobj_NewCommand
        End Get
    End Property

    Public ReadOnly Property CopyCommand As WC_RelayCommand
        Get
            If mobj_CopyCommand Is Nothing Then
                mobj_CopyCommand = New WC_RelayCommand(Sub(param) Me.CopyCommandMethod())
            End If
            Return mobj_CopyCommand
        End Get
    End Property

    ''' <summary>
    ''' The parameter is the saved query to delete.
    ''' </summary>
    Public ReadOnly Property DeleteCommand As WC_RelayCommand
        Get
            If mobj_DeleteCommand Is Nothing Then
                mobj_DeleteCommand = New WC_RelayCommand(Sub(param) Me.DeleteCommandMethod(CType(param, TeltaTia.WC_DataQuery)))
            End If
            Return mobj_DeleteCommand
        End Get
    End Property

    ''' <summary>
    ''' The parameter is the saved query to load into DataQuery.
    ''' </summary>
    Public ReadOnly Property UseSavedQueryCommand As WC_RelayCommand
        Get
            If mobj_UseSavedQueryCommand Is Nothing Then
                mobj_UseSavedQueryCommand = New WC_RelayCommand(Sub(param) Me.UseSavedQueryCommandMethod(CType(param, TeltaTia.WC_DataQuery)))
            End If
            Return mobj_UseSavedQueryCommand
        End Get
    End Property

    ''' <summary>
    ''' The parameter is the query to run; without one, DataQuery runs.
    ''' </summary>
    Public ReadOnly Property PreviewDataCommand As WC_RelayCommand
        Get
            If mobj_PreviewDataCommand Is Nothing Then
                mobj_PreviewDataCommand = New WC_RelayCommand(Sub(param) Me.PreviewDataCommandMethod(If(CType(param, TeltaTia.WC_DataQuery), Me.DataQuery)))
            End If
            Return mobj_PreviewDataCommand
        End Get
    End Property

    Public ReadOnly Property AddFilterCommand As WC_RelayCommand
        Get
            If mobj_AddFilterCommand Is Nothing Then
                mobj_AddFilterCommand = New WC_RelayCommand(Sub(param) Me.AddFilterCommandMethod())
            End If
            Return mobj_AddFilterCommand
        End Get
    End Property

    ''' <summary>
    ''' The parameter is the path of a query definition (XML) file.
    ''' </summary>
    Public ReadOnly Property LoadQueryCommand As WC_RelayCommand
        Get
            If mobj_LoadQueryCommand Is Nothing Then
                mobj_LoadQueryCommand = New WC_RelayCommand(Sub(param) Me.LoadQueryCommandMethod(CStr(param)))
            End If
            Return mobj_LoadQueryCommand
        End Get
    End Property

    ''' <summary>
    ''' The parameter is the query whose XMLDefinition is filled; without one, DataQuery.
    ''' </summary>
    Public ReadOnly Property PopulateXMLDefinitionCommand As WC_RelayCommand
        Get
            If mobj_PopulateXMLDefinitionCommand Is Nothing Then
                mobj_PopulateXMLDefinitionCommand = New WC_RelayCommand(Sub(param) Me.PopulateXMLDefinition(If(CType(param, TeltaTia.WC_DataQuery), Me.DataQuery)))
            End If
            Return mobj_PopulateXMLDefinitionCommand
        End Get
    End Property

    Public ReadOnly Property AvailableTableViewsSelectionChangedCommand As WC_RelayCommand
        Get
            If mobj_AvailableTableViewsSelectionChangedCommand Is Nothing Then
                mobj_AvailableTableViewsSelectionChangedCommand = New WC_RelayCommand(Sub(param) Me.AvailableTableViewsSelectionChangedCommandMethod())
            End If
            Return mobj_AvailableTableViewsSelectionChangedCommand
        End Get
    End Property

#End Region 'Commands

#End Region 'Properties

#Region " Data groups and fields "

    ''' <summary>
    ''' Loads the data groups (views) that are not hidden, under their replacement names, and makes
    ''' the query's group (or else the first) the current one.
    ''' </summary>
    Public Sub LoadTables()
        mobj_AvailableTableViewCollection.Clear()
        For Each objView As WC_NameValue In mobj_DataQueryFieldManager.GetAllTableViews()
            Dim objName As TeltaTia.WC_DatabaseViewNames = FindViewName(objView.Value.ToString, "")
            If objName IsNot Nothing AndAlso objName.Hide Then Continue For
            If objName IsNot Nothing AndAlso If(objName.ReplacementName, "").Trim <> "" Then objView.Name = objName.ReplacementName
            mobj_AvailableTableViewCollection.Add(objView)
        Next

        If mobj_AvailableTableViewCollection.Count > 0 Then
            If Not SelectTableView(mobj_DataQuery.FromTableView) Then
                mobj_AvailableTableViewCollection.CollectionView.MoveCurrentToFirst()
                mobj_DataQuery.FromTableView = mobj_AvailableTableViewCollection(0).Value.ToString
            End If
        End If
    End Sub

    ''' <summary>
    ''' Makes the data group of that view the current item. False when it is not listed.
    ''' </summary>
    Private Function SelectTableView(TableView As String) As Boolean
        If String.IsNullOrEmpty(TableView) Then Return False
        For Each objView As WC_NameValue In mobj_AvailableTableViewCollection
            If String.Equals(objView.Value.ToString, TableView, StringComparison.OrdinalIgnoreCase) Then
                mobj_AvailableTableViewCollection.CollectionView.MoveCurrentTo(objView)
                Return True
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' The current data group changed: a new group starts the query's fields over; then the group's
    ''' fields are offered.
    ''' </summary>
    Public Sub AvailableTableViewsSelectionChangedCommandMethod()
        Dim objView As WC_NameValue = TryCast(mobj_AvailableTableViewCollection.CollectionView.CurrentItem, WC_NameValue)
        If objView Is Nothing Then Exit Sub

        Dim str_TableView As String = objView.Value.ToString
        If Not String.Equals(str_TableView, mobj_DataQuery.FromTableView, StringComparison.OrdinalIgnoreCase) Then
            mobj_DataQuery.FromTableView = str_TableView
            mobj_DataQuery.SelectFields.Clear()
            mobj_DataQuery.FilterFields.Clear()
            mobj_DataQuery.SortFields.Clear()
            mobj_AvailableFieldSortCollection.Clear()
        End If
        ResetAvailableFieldSelectorCollectionCommandMethod(False)
    End Sub

    ''' <summary>
    ''' Offers the fields of the query's data group that are not selected yet, under their
    ''' replacement names, leaving out hidden ones. With OnlyListedFields, only the fields the
    ''' ViewNames field list names (the "FieldList" box).
    ''' </summary>
    Public Sub ResetAvailableFieldSelectorCollectionCommandMethod(OnlyListedFields As Boolean)
        mobj_AvailableFieldCollection.Clear()
        If If(mobj_DataQuery.FromTableView, "").Trim = "" Then Exit Sub

        Dim objFields As New List(Of TeltaTia.WC_DataQueryField)
        For Each objField As WelviNo.WC_DataQueryField In mobj_DataQueryFieldManager.GetAllFieldsForTable(mobj_DataQuery.FromTableView)
            objFields.Add(WC_DataModelBridge.ConvertTo(Of TeltaTia.WC_DataQueryField)(objField))
        Next
        For Each objField In GetOfferedFields(objFields, OnlyListedFields)
            mobj_AvailableFieldCollection.Add(objField)
        Next
    End Sub

    ''' <summary>
    ''' The fields to offer out of a data group's fields: not hidden, not already selected (by field
    ''' name), with OnlyListedFields only those the field list names; each shown under its
    ''' replacement name, else its field name.
    ''' </summary>
    Public Function GetOfferedFields(TableFields As IEnumerable(Of TeltaTia.WC_DataQueryField), OnlyListedFields As Boolean) As List(Of TeltaTia.WC_DataQueryField)
        Dim objList As New List(Of TeltaTia.WC_DataQueryField)
        For Each objField In TableFields
            Dim objName As TeltaTia.WC_DatabaseViewNames = FindViewName(objField.TableName, objField.FieldName)
            If objName IsNot Nothing AndAlso objName.Hide Then Continue For
            If OnlyListedFields AndAlso objName Is Nothing Then Continue For
            If IsSelectedField(objField.FieldName) Then Continue For
            If objName IsNot Nothing AndAlso If(objName.ReplacementName, "").Trim <> "" Then
                objField.DisplayName = objName.ReplacementName
            ElseIf If(objField.DisplayName, "").Trim = "" Then
                objField.DisplayName = objField.FieldName
            End If
            objList.Add(objField)
        Next
        Return objList
    End Function

    Private Function IsSelectedField(FieldName As String) As Boolean
        For Each objField In mobj_DataQuery.SelectFields
            If String.Equals(objField.FieldName, FieldName, StringComparison.OrdinalIgnoreCase) Then Return True
        Next
        Return False
    End Function

    ''' <summary>
    ''' Moves the checked available fields to the query's select fields, in the order offered.
    ''' </summary>
    Public Sub AddSelectedFieldsCommandMethod(OnlyListedFields As Boolean)
        For Each objField In mobj_AvailableFieldCollection.ToList()
            If objField.ObjectIsSelected Then
                objField.ObjectIsSelected = False
                mobj_AvailableFieldCollection.Remove(objField)
                mobj_DataQuery.SelectFields.Add(objField)
            End If
        Next
        PopulateSortCommandMethod(False)
    End Sub

    ''' <summary>
    ''' Moves the checked select fields back to the available fields (with OnlyListedFields, only a
    ''' field the field list names is offered again). Filters and sorts on a removed field go too.
    ''' </summary>
    Public Sub RemoveSelectedFieldsCommandMethod(OnlyListedFields As Boolean)
        For Each objField In mobj_DataQuery.SelectFields.ToList()
            If objField.ObjectIsSelected Then
                objField.ObjectIsSelected = False
                mobj_DataQuery.SelectFields.Remove(objField)
                mobj_DataQuery.FilterFields.RemoveAll(Function(f) String.Equals(f.FieldName, objField.FieldName, StringComparison.OrdinalIgnoreCase))
                mobj_DataQuery.SortFields.RemoveAll(Function(f) String.Equals(f.FieldName, objField.FieldName, StringComparison.OrdinalIgnoreCase))
                If Not OnlyListedFields OrElse FindViewName(objField.TableName, objField.FieldName) IsNot Nothing Then
                    mobj_AvailableFieldCollection.Add(objField)
                End If
            End If
        Next
        PopulateSortCommandMethod(False)
    End Sub

#End Region 'Data groups and fields

#Region " Filters and sorts "

    ''' <summary>
    ''' Adds a filter row on the first selected field (else the first available one), as a new group
    ''' joined with And. Nothing is added while the data group has no fields.
    ''' </summary>
    Public Sub AddFilterCommandMethod()
        Dim objSource As TeltaTia.WC_DataQueryField = Nothing
        If mobj_DataQuery.SelectFields.Count > 0 Then
            objSource = mobj_DataQuery.SelectFields(0)
        ElseIf mobj_AvailableFieldCollection.Count > 0 Then
            objSource = mobj_AvailableFieldCollection(0)
        End If
        If objSource Is Nothing Then Exit Sub

        Dim objFilter As TeltaTia.WC_DataQueryField = CopyField(objSource)
        Dim int_GroupID As Integer = 0
        For Each objField In mobj_DataQuery.FilterFields
            If objField.FilterGroupID > int_GroupID Then int_GroupID = objField.FilterGroupID
        Next
        objFilter.FilterGroupID = int_GroupID + 1
        objFilter.AndOrJoin = TeltaTia.WC_DataQueryField.AndOrJoinEnum.AndJoin
        objFilter.FilterComparer = TeltaTia.WC_DataQueryField.FilterComparerEnum.EqualTo
        mobj_DataQuery.FilterFields.Add(objFilter)
        OnPropertyChanged("DataQuery")
    End Sub

    Public Sub RemoveFilterCommandMethod(Filter As TeltaTia.WC_DataQueryField)
        If Filter Is Nothing Then Exit Sub
        mobj_DataQuery.FilterFields.Remove(Filter)
        OnPropertyChanged("DataQuery")
    End Sub

    ''' <summary>
    ''' Fills a filter row's value list with the codes of its associated table column. A field with
    ''' no associated data keeps a free value.
    ''' </summary>
    Public Sub SetFilterCodeValues(Filter As TeltaTia.WC_DataQueryField)
        If Filter Is Nothing Then Exit Sub
        Filter.FilterValues.Clear()
        If Not Filter.HasAssociatedData Then Exit Sub
        Dim objValues As New TeltaTia.WC_ObservableCollection(Of TeltaTia.WC_StringValue)
        For Each objCode As WC_NameValue In mobj_DataQueryFieldManager.GetFilterCodeValues(Filter.AssociatedTableName, Filter.AssociatedColumnName)
            Dim objValue As New TeltaTia.WC_StringValue
            objValue.Value = objCode.Value.ToString
            objValues.Add(objValue)
        Next
        Filter.FilterValues = objValues
    End Sub

    ''' <summary>
    ''' Offers the selected fields for sorting. With AddDefaultSort and no sort yet, the first
    ''' selected field sorts ascending.
    ''' </summary>
    Public Sub PopulateSortCommandMethod(AddDefaultSort As Boolean)
        mobj_AvailableFieldSortCollection.Clear()
        For Each objField In mobj_DataQuery.SelectFields
            mobj_AvailableFieldSortCollection.Add(objField)
        Next
        If AddDefaultSort AndAlso mobj_DataQuery.SortFields.Count = 0 AndAlso mobj_DataQuery.SelectFields.Count > 0 Then
            Dim objSort As TeltaTia.WC_DataQueryField = CopyField(mobj_DataQuery.SelectFields(0))
            objSort.SortDirection = TeltaTia.WC_DataQueryField.SortDirectionEnum.Ascending
            mobj_DataQuery.SortFields.Add(objSort)
        End If
    End Sub

    Public Sub RemoveSortCommandMethod(Sort As TeltaTia.WC_DataQueryField)
        If Sort Is Nothing Then Exit Sub
        mobj_DataQuery.SortFields.Remove(Sort)
        OnPropertyChanged("DataQuery")
    End Sub

    Private Shared Function CopyField(Source As TeltaTia.WC_DataQueryField) As TeltaTia.WC_DataQueryField
        Dim objField As New TeltaTia.WC_DataQueryField
        objField.TableName = Source.TableName
        objField.FieldName = Source.FieldName
        objField.DisplayName = Source.DisplayName
        objField.DataType = Source.DataType
        objField.FieldLength = Source.FieldLength
        objField.AssociatedTableName = Source.AssociatedTableName
        objField.AssociatedColumnName = Source.AssociatedColumnName
        Return objField
    End Function

#End Region 'Filters and sorts

#Region " Queries "

    ''' <summary>
    ''' Starts an empty query of the current user on the current data group.
    ''' </summary>
    Public Sub NewCommandMethod()
        Dim str_TableView As String = ""
        If mobj_AvailableTableViewCollection.Count > 0 Then
            Dim objView As WC_NameValue = TryCast(mobj_AvailableTableViewCollection.CollectionView.CurrentItem, WC_NameValue)
            If objView IsNot Nothing Then str_TableView = objView.Value.ToString
        End If
        Me.DataQuery = NewDataQuery(str_TableView)
        mobj_AvailableFieldSortCollection.Clear()
        Me.PreviewDataTable = Nothing
        ResetAvailableFieldSelectorCollectionCommandMethod(False)
    End Sub

    Private Shared Function NewDataQuery(TableView As String) As TeltaTia.WC_DataQuery
        Dim objQuery As New TeltaTia.WC_DataQuery
        objQuery.UserNum = WC_ApplicationManager.ApplicationInstance.WC_UserNum
        objQuery.FromTableView = TableView
        Return objQuery
    End Function

    ''' <summary>
    ''' Keeps the current query's definition as a new, unsaved query of the current user (saving it
    ''' then inserts a copy), on the same data group.
    ''' </summary>
    Public Sub CopyCommandMethod()
        Dim objCopy As TeltaTia.WC_DataQuery = CopyQuery(mobj_DataQuery)
        objCopy.ID = 0
        objCopy.JobID = 0
        objCopy.HasJobID = False
        objCopy.Job = New TeltaTia.WC_Job
        objCopy.UserNum = WC_ApplicationManager.ApplicationInstance.WC_UserNum
        objCopy.Name = ""
        Me.DataQuery = objCopy
        If mobj_AvailableTableViewCollection.Count = 0 Then LoadTables() Else SelectTableView(objCopy.FromTableView)
        ResetAvailableFieldSelectorCollectionCommandMethod(False)
        PopulateSortCommandMethod(False)
    End Sub

    ''' <summary>
    ''' Loads a saved query (its definition, with the stored XML read when the list came without it)
    ''' into DataQuery, selects its data group and offers that group's remaining fields.
    ''' </summary>
    Public Sub UseSavedQueryCommandMethod(SavedQuery As TeltaTia.WC_DataQuery)
        If SavedQuery Is Nothing Then Exit Sub
        Me.DataQuery = CopyQuery(SavedQuery)
        Me.PreviewDataTable = Nothing
        If mobj_AvailableTableViewCollection.Count > 0 Then SelectTableView(mobj_DataQuery.FromTableView)
        If Not mobj_DataQuery.IsRawSQL Then
            ResetAvailableFieldSelectorCollectionCommandMethod(False)
            PopulateSortCommandMethod(False)
        End If
    End Sub

    ''' <summary>
    ''' Loads a saved query for a data export (the same as using it).
    ''' </summary>
    Public Sub GetSavedQueryForDataExport(SavedQuery As TeltaTia.WC_DataQuery)
        UseSavedQueryCommandMethod(SavedQuery)
    End Sub

    ''' <summary>
    ''' A working copy of a saved query: its fields from the XML definition (read from the database
    ''' when the list was loaded without it), its ID, name, owner and job from the saved row.
    ''' </summary>
    Private Function CopyQuery(Source As TeltaTia.WC_DataQuery) As TeltaTia.WC_DataQuery
        Dim objQuery As New TeltaTia.WC_DataQuery
        Dim str_XML As String = If(Source.XMLDefinition, "")
        If str_XML.Trim = "" AndAlso Source.ID > 0 Then str_XML = WC_DataQueryManager.GetXMLDefinitionFromDatabase(Source.ID)

        If str_XML.Trim <> "" Then
            Dim objSource As New TeltaTia.WC_DataQuery
            objSource.XMLDefinition = str_XML
            WC_DataQueryManager.CopyDataQueryObject(objSource, objQuery)
        Else
            objQuery.FromTableView = Source.FromTableView
            objQuery.IsRawSQL = Source.IsRawSQL
            objQuery.SQL = Source.SQL
        End If
        If objQuery.IsRawSQL OrElse If(objQuery.SQL, "").Trim = "" Then objQuery.SQL = Source.SQL

        If Source.ID > 0 Then objQuery.ID = Source.ID
        objQuery.Name = Source.Name
        objQuery.Descr = Source.Descr
        objQuery.UserNum = Source.UserNum
        objQuery.DateCreated = Source.DateCreated
        objQuery.JobID = Source.JobID
        If Source.JobID > 0 Then objQuery.Job = Source.Job
        objQuery.HasJobID = Source.JobID > 0
        Return objQuery
    End Function

    ''' <summary>
    ''' Loads a query definition file (exported XML) as a new, unsaved query of the current user.
    ''' </summary>
    Public Sub LoadQueryCommandMethod(FileName As String)
        If String.IsNullOrEmpty(FileName) Then Exit Sub
        Dim objSource As New TeltaTia.WC_DataQuery
        objSource.XMLDefinition = My.Computer.FileSystem.ReadAllText(FileName)
        Dim objQuery As New TeltaTia.WC_DataQuery
        WC_DataQueryManager.CopyDataQueryObject(objSource, objQuery)
        objQuery.ID = 0
        objQuery.JobID = 0
        objQuery.HasJobID = False
        objQuery.Job = New TeltaTia.WC_Job
        Me.DataQuery = objQuery
        Me.PreviewDataTable = Nothing
        If mobj_AvailableTableViewCollection.Count = 0 Then LoadTables() Else SelectTableView(objQuery.FromTableView)
        If Not objQuery.IsRawSQL Then
            ResetAvailableFieldSelectorCollectionCommandMethod(False)
            PopulateSortCommandMethod(False)
        End If
    End Sub

    ''' <summary>
    ''' Fills the query's SQL (built from its fields unless it is raw SQL) and its XML definition.
    ''' </summary>
    Public Sub PopulateXMLDefinition(Query As TeltaTia.WC_DataQuery)
        If Query Is Nothing Then Exit Sub
        If If(Query.XMLDefinition, "").Trim = "" AndAlso Query.ID > 0 AndAlso Query.SelectFields.Count = 0 Then
            ' A saved query listed without its definition: the stored one is the definition.
            Query.XMLDefinition = WC_DataQueryManager.GetXMLDefinitionFromDatabase(Query.ID)
            Exit Sub
        End If
        If Not Query.IsRawSQL Then Query.SQL = WC_DataQueryManager.GetSQL(Query)
        Query.XMLDefinition = ""
        Query.XMLDefinition = WC_DataQueryManager.GetXMLDefinition(Query)
    End Sub

    ''' <summary>
    ''' Saves DataQuery (inserted when its ID is 0, else updated) and its schedule: with HasJobID a
    ''' report scheduler job (JobType dataquerytabular) runs the query's SQL for it; without, a job
    ''' it had is deleted. Then the user's queries are reloaded.
    ''' </summary>
    Public Sub SaveCommandMethod()
        If Not mobj_DataQuery.IsRawSQL Then mobj_DataQuery.SQL = WC_DataQueryManager.GetSQL(mobj_DataQuery)
        ' The manager stores the definition of the query as it stands; an old definition left in it
        ' would be stored inside the new one.
        mobj_DataQuery.XMLDefinition = ""
        mobj_DataQuery.ObjectCollectionState = If(mobj_DataQuery.ID = 0, TeltaTia.WC_DataStructureBase.WC_ObjectCollectionState.Added, TeltaTia.WC_DataStructureBase.WC_ObjectCollectionState.Modified)
        Dim objList As New List(Of TeltaTia.WC_DataQuery)
        objList.Add(mobj_DataQuery)
        mobj_DataQueryManager.Save(objList)

        Dim objJobManager As New WC_JobManager
        If mobj_DataQuery.HasJobID Then
            Dim objJob As WC_Job = WC_DataModelBridge.ConvertTo(Of WC_Job)(mobj_DataQuery.Job)
            objJob.JobID = mobj_DataQuery.JobID
            objJob.DataQueryID = mobj_DataQuery.ID
            objJob.JobType = "dataquerytabular"
            objJob.SQL = mobj_DataQuery.SQL
            If objJob.UserNum = 0 Then objJob.UserNum = mobj_DataQuery.UserNum
            If If(objJob.Title, "").Trim = "" Then objJob.Title = mobj_DataQuery.Name
            If If(objJob.Subject, "").Trim = "" Then objJob.Subject = objJob.Title
            If If(objJob.CronSecond, "").Trim = "" Then
                objJob.CronSecond = objJobManager.GetDefaultCronSecond()
                objJob.CronMinute = objJobManager.GetDefaultCronMinute()
                objJob.CronHour = objJobManager.GetDefaultCronHour()
                objJob.CronDayOfMonth = objJobManager.GetDefaultCronDayOfMonth()
                objJob.CronMonth = objJobManager.GetDefaultCronMonth()
                objJob.CronDayOfWeek = objJobManager.GetDefaultCronDayOfWeek()
                objJob.CronYear = objJobManager.GetDefaultCronYear()
            End If
            If objJob.JobID > 0 AndAlso objJobManager.JobExists(objJob.JobID) Then
                objJobManager.Update(objJob)
            Else
                objJob.JobID = 0
                objJobManager.Insert(objJob)
            End If
            mobj_DataQuery.Job = WC_DataModelBridge.ConvertTo(Of TeltaTia.WC_Job)(objJob)
            mobj_DataQuery.JobID = objJob.JobID
        ElseIf mobj_DataQuery.JobID > 0 Then
            objJobManager.DeleteFromJobID(mobj_DataQuery.JobID)
            mobj_DataQuery.JobID = 0
            mobj_DataQuery.Job = New TeltaTia.WC_Job
        End If

        ViewSavedQueriesCommandMethod()
    End Sub

    Public Sub DeleteCommandMethod(SavedQuery As TeltaTia.WC_DataQuery)
        If SavedQuery Is Nothing Then Exit Sub
        mobj_DataQueryManager.Delete(SavedQuery)
        mobj_UsersDataQueryCollection.Remove(SavedQuery)
        OnPropertyChanged("HasSavedQueries")
    End Sub

    ''' <summary>
    ''' Loads the current user's saved queries and the shared ones (UserNum 0).
    ''' </summary>
    Public Sub ViewSavedQueriesCommandMethod()
        mobj_UsersDataQueryCollection.Clear()
        For Each objQuery In mobj_DataQueryManager.GetDataQuerysForUserNoXML(WC_ApplicationManager.ApplicationInstance.WC_UserNum)
            mobj_UsersDataQueryCollection.Add(objQuery)
        Next
        OnPropertyChanged("UsersDataQueryCollection")
        OnPropertyChanged("HasSavedQueries")
    End Sub

#End Region 'Queries

#Region " Results "

    ''' <summary>
    ''' Runs the query (its raw SQL, or the SQL built from its fields) into PreviewDataTable.
    ''' </summary>
    Public Sub PreviewDataCommandMethod(Query As TeltaTia.WC_DataQuery)
        Me.PreviewDataTable = GetQueryData(Query)
    End Sub

    Private Function GetQueryData(Query As TeltaTia.WC_DataQuery) As DataTable
        If Not Query.IsRawSQL AndAlso Query.SelectFields.Count = 0 Then Throw New Exception("The query has no fields selected.")
        Dim str_SQL As String = If(If(Query.IsRawSQL, Query.SQL, WC_DataQueryManager.GetSQL(Query)), "")
        If str_SQL.Trim = "" Then Throw New Exception("The query has no fields selected.")
        Dim objDT As New DataTable("PreviewData")
        Dim objData As New WC_Data
        Try
            objData.GetDataAdapter(str_SQL).Fill(objDT)
        Finally
            objData.Dispose()
        End Try
        Return objDT
    End Function

    ''' <summary>
    ''' Runs a saved query and returns the profile IDs of its rows.
    ''' </summary>
    Public Function GetProfileIdsFromQuery(SavedQuery As TeltaTia.WC_DataQuery) As List(Of Integer)
        Return GetProfileIdsFromResults(GetQueryData(CopyQuery(SavedQuery)))
    End Function

    ''' <summary>
    ''' The distinct profile IDs of a result, in row order, from its ProfileID column (found ignoring
    ''' case and spaces, so a column shown as "Profile ID" counts). Empty or non-numeric cells are
    ''' skipped. A result without that column throws.
    ''' </summary>
    Public Function GetProfileIdsFromResults(Results As DataTable) As List(Of Integer)
        If Results Is Nothing Then Throw New Exception("There are no query results.")
        Dim objColumn As DataColumn = Nothing
        For Each objCol As DataColumn In Results.Columns
            If objCol.ColumnName.Replace(" ", "").Equals("ProfileID", StringComparison.OrdinalIgnoreCase) Then
                objColumn = objCol
                Exit For
            End If
        Next
        If objColumn Is Nothing Then Throw New Exception("The query results have no ProfileID column.")

        Dim objList As New List(Of Integer)
        For Each objRow As DataRow In Results.Rows
            Dim int_ID As Integer
            If Not IsDBNull(objRow(objColumn)) AndAlso Integer.TryParse(objRow(objColumn).ToString.Trim, int_ID) Then
                If Not objList.Contains(int_ID) Then objList.Add(int_ID)
            End If
        Next
        Return objList
    End Function

#End Region 'Results

#Region " Replacement names "

    ''' <summary>
    ''' Reloads the ViewNames rows (names and hidden flags of views and fields).
    ''' </summary>
    Public Sub RefreshReplacementNameList()
        Dim objManager As New WC_DatabaseViewNamesManager
        mobj_ViewNames = WC_DataModelBridge.ConvertListTo(Of TeltaTia.WC_DatabaseViewNames)(objManager.GetViewNamesList())
    End Sub

    ''' <summary>
    ''' Starts over: an empty query, and the data groups and fields loaded again on next use.
    ''' </summary>
    Public Sub RefreshViewTableData()
        mobj_AvailableTableViewCollection.Clear()
        mobj_AvailableFieldCollection.Clear()
        mobj_AvailableFieldSortCollection.Clear()
        Me.PreviewDataTable = Nothing
        Me.DataQuery = NewDataQuery("")
    End Sub

    ''' <summary>
    ''' The ViewNames row of a view (ColumnName ""): a top row (ParentViewNameID 0) whose original or
    ''' table name is the view; or of a view's field: a row under it (or naming the view as its table)
    ''' whose column or original name is the field. Names match ignoring case and outer spaces.
    ''' </summary>
    Public Function FindViewName(TableName As String, ColumnName As String) As TeltaTia.WC_DatabaseViewNames
        If mobj_ViewNames Is Nothing Then RefreshReplacementNameList()
        Dim objView As TeltaTia.WC_DatabaseViewNames = Nothing
        For Each objName In mobj_ViewNames
            If objName.ParentViewNameID = 0 AndAlso (SameName(objName.OriginalName, TableName) OrElse SameName(objName.TableName, TableName)) Then
                objView = objName
                Exit For
            End If
        Next
        If If(ColumnName, "").Trim = "" Then Return objView

        For Each objName In mobj_ViewNames
            If objName.ParentViewNameID <> 0 _
                AndAlso (SameName(objName.ColumnName, ColumnName) OrElse SameName(objName.OriginalName, ColumnName)) _
                AndAlso (SameName(objName.TableName, TableName) OrElse (objView IsNot Nothing AndAlso objName.ParentViewNameID = objView.ViewNameID)) Then
                Return objName
            End If
        Next
        Return Nothing
    End Function

    Private Shared Function SameName(Name1 As String, Name2 As String) As Boolean
        Return If(Name1, "").Trim <> "" AndAlso String.Equals(If(Name1, "").Trim, If(Name2, "").Trim, StringComparison.OrdinalIgnoreCase)
    End Function

    ''' <summary>
    ''' Sets the ViewNames rows directly (instead of loading them).
    ''' </summary>
    Public Property ViewNames As List(Of TeltaTia.WC_DatabaseViewNames)
        Get
            Return mobj_ViewNames
        End Get
        Set(value As List(Of TeltaTia.WC_DatabaseViewNames))
            mobj_ViewNames = value
        End Set
    End Property

#End Region 'Replacement names

End Class
