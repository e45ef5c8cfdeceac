' Reads and writes rows of the WebMenu table, where each item points to its parent through
' ParentMenuID (zero for the top level) and is ordered among its siblings by SortIndex. An
' instance holds one row, and its string properties keep values already wrapped as SQL literals.
' InsertWebMenu, UpdateWebMenu and UpdateWebMenuNavigateURLNew splice those literals into
' statement text, while most other methods take IDs or raw values as arguments and build their own
' SQL. Each query or update method creates its own IG_Data, runs its commands through it and
' rethrows any exception. The AdvancedCMS flag divides the rows into two menus, with NULL counted
' as 0, and the readers pick one side. GetWebMenuSiteMapXML and GetAllSubMenuIDs walk the tree
' recursively from a parent downward, and GetAllSubMenuIDs collects into a list field shared
' across its recursive calls.
Imports System.Text

Public Class IG_WebMenu

    ''' <summary>
    ''' Key of the row. It stays zero until InsertWebMenu stores the value returned by the insert
    ''' call, and it is the Where key for UpdateWebMenu, UpdateWebMenuNavigateURLNew and
    ''' DeleteWebMenu.
    ''' </summary>
    Private mint_MenuID As Integer = 0
    Public Property MenuID() As Integer
        Get
            Return mint_MenuID
        End Get
        Set(ByVal Value As Integer)
            mint_MenuID = Value
        End Set
    End Property

    ''' <summary>
    ''' Zero marks a top-level item. GetWebMenuRootMenuItemsDataTable selects ParentMenuID = 0, and
    ''' GetWebMenuAsXML gives such rows priority 1.0.
    ''' </summary>
    Private mint_ParentMenuID As Integer = 0
    Public Property ParentMenuID() As Integer
        Get
            Return mint_ParentMenuID
        End Get
        Set(ByVal Value As Integer)
            mint_ParentMenuID = Value
        End Set
    End Property

    ''' <summary>
    ''' Holds the SQL literal form, not the raw text. The default is an empty quoted literal and the
    ''' setter wraps every value in apostrophes, so the getter also returns the quoted form.
    ''' </summary>
    Private mstr_MenuText As String = "''"
    Public Property MenuText() As String
        Get
            Return mstr_MenuText
        End Get
        Set(ByVal Value As String)
            ' Doubles embedded apostrophes and wraps the result in apostrophes, so the insert and
            ' update statements can splice it in directly; for example O'Brien is stored as
            ' 'O''Brien'. Every string property uses this pattern, so reading a value back and
            ' assigning it again quotes it a second time: 'a' becomes '''a'''.
            mstr_MenuText = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Private mstr_ImageURL As String = "''"
    Public Property ImageURL() As String
        Get
            Return mstr_ImageURL
        End Get
        Set(ByVal Value As String)
            mstr_ImageURL = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Private mstr_NavigateURL As String = "''"
    Public Property NavigateURL() As String
        Get
            Return mstr_NavigateURL
        End Get
        Set(ByVal Value As String)
            mstr_NavigateURL = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Private mstr_PopOutImageURL As String = "''"
    Public Property PopOutImageURL() As String
        Get
            Return mstr_PopOutImageURL
        End Get
        Set(ByVal Value As String)
            mstr_PopOutImageURL = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Private mstr_SeperatorImageURL As String = "''"
    Public Property SeperatorImageURL() As String
        Get
            Return mstr_SeperatorImageURL
        End Get
        Set(ByVal Value As String)
            mstr_SeperatorImageURL = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    ''' <summary>
    ''' IsMenuItemHidden treats only the value 1 as hidden, and HideMenuItem and ShowMenuItem write
    ''' 1 and 0 directly to the row.
    ''' </summary>
    Private mint_Hide As Integer = 0
    Public Property Hide() As Integer
        Get
            Return mint_Hide
        End Get
        Set(ByVal Value As Integer)
            mint_Hide = Value
        End Set
    End Property

    ''' <summary>
    ''' Written only by InsertWebMenu and UpdateWebMenu; no method in this class reads the column
    ''' back.
    ''' </summary>
    Private mint_AutoCreateSubMenusFromContentTypeID As Integer = 0
    Public Property AutoCreateSubMenusFromContentTypeID() As Integer
        Get
            Return mint_AutoCreateSubMenusFromContentTypeID
        End Get
        Set(ByVal Value As Integer)
            mint_AutoCreateSubMenusFromContentTypeID = Value
        End Set
    End Property

    ''' <summary>
    ''' Orders siblings. The root and child queries sort ascending on it, and
    ''' GetNextMenuItemSortIndex reads the largest value under a parent.
    ''' </summary>
    Private mint_SortIndex As Integer = 0
    Public Property SortIndex() As Integer
        Get
            Return mint_SortIndex
        End Get
        Set(ByVal Value As Integer)
            mint_SortIndex = Value
        End Set
    End Property

    Private mstr_NavigateURLTarget As String = "''"
    Public Property NavigateURLTarget() As String
        Get
            Return mstr_NavigateURLTarget
        End Get
        Set(ByVal Value As String)
            mstr_NavigateURLTarget = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    ''' <summary>
    ''' ActualURL, Domain and ExternalLink are written by InsertWebMenu and
    ''' UpdateWebMenuNavigateURLNew, but UpdateWebMenu does not include them in its Set list.
    ''' </summary>
    Private mstr_ActualURL As String = "''"
    Public Property ActualURL() As String
        Get
            Return mstr_ActualURL
        End Get
        Set(ByVal Value As String)
            mstr_ActualURL = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Private mstr_Domain As String = "''"
    Public Property Domain() As String
        Get
            Return mstr_Domain
        End Get
        Set(ByVal Value As String)
            mstr_Domain = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Private mint_ExternalLink As Integer = 0
    Public Property ExternalLink() As Integer
        Get
            Return mint_ExternalLink
        End Get
        Set(ByVal Value As Integer)
            mint_ExternalLink = Value
        End Set
    End Property

    ''' <summary>
    ''' Every read method filters on ISNULL(AdvancedCMS, 0) being 1 or 0, so a NULL flag counts as
    ''' 0, the standard menu. The flag is written only on insert.
    ''' </summary>
    Private mint_AdvancedCMS As Integer = 0
    Public Property AdvancedCMS() As Integer
        Get
            Return mint_AdvancedCMS
        End Get
        Set(ByVal Value As Integer)
            mint_AdvancedCMS = Value
        End Set
    End Property

    'Master arraylist used in recursive functions
    Private mary_MasterSubMenuArrayList As New ArrayList()

    '---------------------------------------------------------------------------------------------------------------
    'Public Sub New()
    '---------------------------------------------------------------------------------------------------------------
    Public Sub New()
        ' Sets the culture of the calling thread, not just this object, so later culture-sensitive
        ' formatting and parsing on that thread also uses en-US. Every nested IG_WebMenu created
        ' by the XML builders sets it again.
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
    End Sub

    '---------------------------------------------------------------------------------------------------------------
    'Public Sub InsertWebMenu(Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing)
    '---------------------------------------------------------------------------------------------------------------
    Public Sub InsertWebMenu(Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing)
        Dim objData As IG_Data
        Dim strSQL As String

        Try
            objData = New IG_Data("")

            ' MenuID is not in the column list; the value returned by ExecuteInsertCommand is
            ' stored in mint_MenuID instead. Integers are formatted with ToString and the string
            ' fields are already quoted literals, so each one drops straight into the VALUES list
            ' in the same order as the columns.
            strSQL = "Insert Into WebMenu(ParentMenuID, MenuText, ImageURL, NavigateURL, PopOutImageURL, SeperatorImageURL, Hide, AutoCreateSubMenusFromContentTypeID, SortIndex, NavigateURLTarget, ActualURL, Domain, ExternalLink, AdvancedCMS)" & _
                     "VALUES(" & mint_ParentMenuID.ToString() & ", " & mstr_MenuText & ", " & mstr_ImageURL & ", " & mstr_NavigateURL & ", " & mstr_PopOutImageURL & ", " & mstr_SeperatorImageURL & ", " & mint_Hide.ToString() & ", " & mint_AutoCreateSubMenusFromContentTypeID.ToString() & ", " & mint_SortIndex.ToString() & ", " & mstr_NavigateURLTarget & ", " & mstr_ActualURL & ", " & mstr_Domain & ", " & mint_ExternalLink.ToString() & ", " & mint_AdvancedCMS.ToString() & ")"

            ' The transaction path is chosen on TransactionObject alone, and both arguments are
            ' passed on as given. A caller that wants to share a transaction should therefore pass
            ' both the transaction and its connection.
            If TransactionObject Is Nothing Then
                mint_MenuID = objData.ExecuteInsertCommand(strSQL, Nothing, Nothing)
            Else
                mint_MenuID = objData.ExecuteInsertCommand(strSQL, TransactionConnection, TransactionObject)
            End If

            objData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    '---------------------------------------------------------------------------------------------------------------
    'Public Sub UpdateWebMenu()
    '---------------------------------------------------------------------------------------------------------------
    Public Sub UpdateWebMenu()
        Dim objData As IG_Data
        Dim strSQL As String

        Try
            objData = New IG_Data("")

            ' Writes ten columns keyed by mint_MenuID and leaves ActualURL, Domain, ExternalLink
            ' and AdvancedCMS as they are in the row. MenuID must already hold the row's key,
            ' either from InsertWebMenu or from an assignment by the caller.
            strSQL = "Update WebMenu " & _
                     "Set ParentMenuID = " & mint_ParentMenuID.ToString() & " , MenuText = " & mstr_MenuText & " , " & _
                     "ImageURL = " & mstr_ImageURL & " , NavigateURL = " & mstr_NavigateURL & " , " & _
                     "PopOutImageURL = " & mstr_PopOutImageURL & " , SeperatorImageURL = " & mstr_SeperatorImageURL & " , " & _
                     "Hide = " & mint_Hide.ToString() & " , AutoCreateSubMenusFromContentTypeID = " & mint_AutoCreateSubMenusFromContentTypeID.ToString() & " , " & _
                     "SortIndex = " & mint_SortIndex.ToString() & " , NavigateURLTarget = " & mstr_NavigateURLTarget & " " & _
                     "Where MenuID = " & mint_MenuID.ToString()

            ' Runs with no transaction objects, unlike InsertWebMenu, so it cannot join a caller's
            ' transaction.
            objData.ExecuteUpdateCommand(strSQL, Nothing, Nothing)

            objData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    '----------------------------------------------------------------------------------------------------------------
    'Public Sub UpdateWebMenuText(ByVal iMenuID As Integer, ByVal sMenuText As String)
    '----------------------------------------------------------------------------------------------------------------
    Public Sub UpdateWebMenuText(ByVal iMenuID As Integer, ByVal sMenuText As String)
        Dim objData As IG_Data
        Dim strSQL As String
        Dim strMenuText As String

        Try
            objData = New IG_Data("")

            ' String.Replace is called on the argument, so a Nothing text raises
            ' NullReferenceException before any SQL is built. An empty text stores an empty
            ' string.
            strMenuText = "'" & sMenuText.Replace("'", "''") & "'"

            strSQL = "Update WebMenu " & _
                     "Set MenuText = " & strMenuText & " " & _
                     "Where MenuID = " & iMenuID.ToString()

            objData.ExecuteUpdateCommand(strSQL, Nothing, Nothing)

            objData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    '----------------------------------------------------------------------------------------------------------------------------------------------------
    'Public Sub UpdateWebMenuNavigateURL(ByVal iMenuID As Integer, ByVal URL As String, Optional ByVal NavigateURLTarget As String = "")
    '----------------------------------------------------------------------------------------------------------------------------------------------------
    Public Sub UpdateWebMenuNavigateURL(ByVal iMenuID As Integer, ByVal URL As String, Optional ByVal NavigateURLTarget As String = "")
        Dim objData As IG_Data
        Dim strSQL As String
        Dim strURL As String
        Dim strNavigateURLTarget As String

        Try
            objData = New IG_Data("")

            ' Both values are quoted with the same doubling rule as the property setters. The
            ' default empty target is written as an empty string, not NULL.
            strURL = "'" & URL.Replace("'", "''") & "'"
            strNavigateURLTarget = "'" & NavigateURLTarget.Replace("'", "''") & "'"

            strSQL = "Update WebMenu " & _
                     "Set NavigateURL = " & strURL & ", " & _
                     "NavigateURLTarget = " & strNavigateURLTarget & " " & _
                     "Where MenuID = " & iMenuID.ToString()

            objData.ExecuteUpdateCommand(strSQL, Nothing, Nothing)

            objData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    '----------------------------------------------------------------------------------------------------------------------------------------------------
    'Public Sub UpdateWebMenuNavigateURLNew()
    '----------------------------------------------------------------------------------------------------------------------------------------------------
    Public Sub UpdateWebMenuNavigateURLNew()
        Dim objData As IG_Data
        Dim strSQL As String

        Try
            objData = New IG_Data("")

            ' Writes MenuText and the five link-related columns from the instance fields,
            ' including ActualURL, Domain and ExternalLink, which UpdateWebMenu leaves untouched.
            strSQL = "Update WebMenu " & _
                     "Set MenuText = " & mstr_MenuText & ", " & _
                     "NavigateURL = " & mstr_NavigateURL & ", " & _
                     "NavigateURLTarget = " & mstr_NavigateURLTarget & ", " & _
                     "ActualURL = " & mstr_ActualURL & ", " & _
                     "Domain = " & mstr_Domain & " , " & _
                     "ExternalLink = " & mint_ExternalLink.ToString() & " " & _
                     "Where MenuID = " & mint_MenuID.ToString()

            objData.ExecuteUpdateCommand(strSQL, Nothing, Nothing)

            objData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    '----------------------------------------------------------------------------------------------------------------------------------
    'Public Sub UpdateParentMenuID(ByVal iMenuID As Integer, ByVal ParentMenuID As Integer)
    '----------------------------------------------------------------------------------------------------------------------------------
    Public Sub UpdateParentMenuID(ByVal iMenuID As Integer, ByVal ParentMenuID As Integer)
        Dim objData As IG_Data
        Dim strSQL As String

        Try
            objData = New IG_Data("")

            ' Only the parent link changes. SortIndex is kept, so a moved item keeps its old
            ' position number among its new siblings unless UpdateMenuItemSortIndex is also
            ' called.
            strSQL = "Update WebMenu Set ParentMenuID = " & ParentMenuID.ToString() & " Where MenuID = " & iMenuID.ToString()

            objData.ExecuteUpdateCommand(strSQL, Nothing, Nothing)

            objData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    '----------------------------------------------------------------------------------------------------------------------------------
    'Public Sub UpdateMenuItemSortIndex(ByVal iMenuID As Integer, ByVal iSortIndex As Integer)
    '----------------------------------------------------------------------------------------------------------------------------------
    Public Sub UpdateMenuItemSortIndex(ByVal iMenuID As Integer, ByVal iSortIndex As Integer)
        Dim objData As IG_Data
        Dim strSQL As String

        Try
            objData = New IG_Data("")

            strSQL = "Update WebMenu Set SortIndex = " & iSortIndex.ToString() & " Where MenuID = " & iMenuID.ToString()

            objData.ExecuteUpdateCommand(strSQL, Nothing, Nothing)

            objData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    '----------------------------------------------------------------------------------------------------------------------------------
    'Public Sub UpdateMenuItemDomainAndActualURLAndNavigateURL(ByVal intMenuID As Integer, ByVal strActualURL As String, ByVal strDomain As String, ByVal strNavigateURL As String)
    '---------------------------------------------------------------------------------------------------------------------------------
    Public Sub UpdateMenuItemDomainAndActualURLAndNavigateURL(ByVal intMenuID As Integer, ByVal strActualURL As String, ByVal strDomain As String, ByVal strNavigateURL As String)
        Dim objData As IG_Data
        Dim strSQL As String

        Try
            objData = New IG_Data("")

            ' Quotes each text argument inline with the same doubling rule as the property
            ' setters. Callers therefore pass raw values, not the quoted form the properties
            ' return.
            strSQL = "Update WebMenu Set NavigateURL = '" & Replace(strNavigateURL, "'", "''") & "', ActualURL = '" & Replace(strActualURL, "'", "''") & "', Domain = '" & Replace(strDomain, "'", "''") & "' Where MenuID = " & intMenuID.ToString()

            objData.ExecuteUpdateCommand(strSQL, Nothing, Nothing)

            objData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    '----------------------------------------------------------------------------------------------------------------------------------
    'Public Sub DeleteWebMenu()
    '----------------------------------------------------------------------------------------------------------------------------------
    Public Sub DeleteWebMenu()
        Dim objData As IG_Data
        Dim strSQL As String

        Try
            objData = New IG_Data("")

            ' Deletes only the row matched by mint_MenuID. Its descendants can be gathered with
            ' GetAllSubMenuIDs and passed, comma-joined, to DeleteMultipleWebMenuItems.
            strSQL = "Delete From WebMenu Where MenuID = " & mint_MenuID.ToString()

            objData.ExecuteDeleteCommand(strSQL, Nothing, Nothing)

            objData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    '----------------------------------------------------------------------------------------------------------------------------------
    'Public Sub DeleteMultipleWebMenuItems(ByVal WebMenuItems As String)
    '----------------------------------------------------------------------------------------------------------------------------------
    Public Sub DeleteMultipleWebMenuItems(ByVal WebMenuItems As String)
        Dim objData As IG_Data
        Dim strSQL As String

        Try
            objData = New IG_Data("")

            ' The comma-separated list is rebuilt by ToMenuIDList before it enters the IN clause,
            ' so a bad token throws before anything is deleted.
            strSQL = "Delete From WebMenu Where MenuID in (" & ToMenuIDList(WebMenuItems) & ")"

            objData.ExecuteDeleteCommand(strSQL, Nothing, Nothing)

            objData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    '----------------------------------------------------------------------------------------------------------------------------------
    'Private Shared Function ToMenuIDList(ByVal MenuIDs As String) As String
    '----------------------------------------------------------------------------------------------------------------------------------
    Private Shared Function ToMenuIDList(ByVal MenuIDs As String) As String
        ' Normalises a comma-separated ID string. Every token must be a whole integer, and any
        ' failure aborts the whole list, so no partial list is ever returned.
        Dim lstIDs As New System.Collections.Generic.List(Of String)()

        ' Splits on commas only. An empty input, or a trailing comma as in "1,2,", yields an empty
        ' token, which Integer.Parse rejects with FormatException.
        For Each strID As String In MenuIDs.Split(","c)
            ' Trim is needed because AllowLeadingSign alone does not accept surrounding spaces.
            ' Parsing and formatting with the invariant culture keeps the output independent of
            ' the thread culture. For example " 12, -3 ,007" becomes 12,-3,7, and a value beyond
            ' Integer range throws OverflowException.
            lstIDs.Add(Integer.Parse(strID.Trim(), System.Globalization.NumberStyles.AllowLeadingSign, System.Globalization.CultureInfo.InvariantCulture).ToString(System.Globalization.CultureInfo.InvariantCulture))
        Next

        ' Joins with bare commas, giving text ready for an IN (...) list.
        Return String.Join(",", lstIDs)
    End Function

    '----------------------------------------------------------------------------------------------------------------------------------
    'Public Function GetMenuIDsAndParentMenuIDs(ByVal bolAdvancedCMS As Boolean) As DataTable
    '----------------------------------------------------------------------------------------------------------------------------------
    Public Function GetMenuIDsAndParentMenuIDs(ByVal bolAdvancedCMS As Boolean) As DataTable
        Dim dt As New DataTable()
        Dim objData As IG_Data
        Dim objAdapter As SqlClient.SqlDataAdapter
        Dim strSQL As String

        Try
            objData = New IG_Data("")

            ' True reads the advanced menu and False the standard one. ISNULL makes rows with a
            ' NULL flag count as standard.
            If bolAdvancedCMS = True Then
                strSQL = "Select MenuID, ParentMenuID From WebMenu Where ISNULL((AdvancedCMS), 0) = 1"
                objAdapter = objData.GetDataAdapter(strSQL, Nothing, Nothing, CommandType.Text, Nothing)
                objAdapter.Fill(dt)
            Else
                strSQL = "Select MenuID, ParentMenuID From WebMenu Where ISNULL((AdvancedCMS), 0) = 0"
                objAdapter = objData.GetDataAdapter(strSQL, Nothing, Nothing, CommandType.Text, Nothing)
                objAdapter.Fill(dt)
            End If

            objData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try

        Return dt
    End Function

    '----------------------------------------------------------------------------------------------------------------------------------
    'Public Function GetMenuIDsAndParentMenuIDs(ByVal WebMenuItems As String, ByVal bolAdvancedCMS As Boolean) As DataTable
    '----------------------------------------------------------------------------------------------------------------------------------
    Public Function GetMenuIDsAndParentMenuIDs(ByVal WebMenuItems As String, ByVal bolAdvancedCMS As Boolean) As DataTable
        Dim dt As New DataTable()
        Dim objData As IG_Data
        Dim objAdapter As SqlClient.SqlDataAdapter
        Dim strSQL As String

        Try
            objData = New IG_Data("")

            ' Applies the same split by flag as the overload above, limited to the IDs in
            ' WebMenuItems after ToMenuIDList has normalised them.
            If bolAdvancedCMS = True Then
                strSQL = "Select MenuID, ParentMenuID From WebMenu Where MenuID in (" & ToMenuIDList(WebMenuItems) & ") And ISNULL((AdvancedCMS), 0) = 1"
                objAdapter = objData.GetDataAdapter(strSQL, Nothing, Nothing, CommandType.Text, Nothing)
                objAdapter.Fill(dt)
            Else
                strSQL = "Select MenuID, ParentMenuID From WebMenu Where MenuID in (" & ToMenuIDList(WebMenuItems) & ") And ISNULL((AdvancedCMS), 0) = 0"
                objAdapter = objData.GetDataAdapter(strSQL, Nothing, Nothing, CommandType.Text, Nothing)
                objAdapter.Fill(dt)
            End If

            objData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try

        Return dt
    End Function

    '----------------------------------------------------------------------------------------------------------------------------------
    'Public Function GetWebMenuNavigateURLAndTarget(ByVal iMenuID As Integer) As DataTable
    '----------------------------------------------------------------------------------------------------------------------------------
    Public Function GetWebMenuNavigateURLAndTarget(ByVal iMenuID As Integer) As DataTable
        Dim dt As New DataTable()
        Dim objData As IG_Data
        Dim objAdapter As SqlClient.SqlDataAdapter
        Dim strSQL As String

        Try
            objData = New IG_Data("")

            ' An unknown ID fills the table with no rows, so callers check Rows.Count before
            ' indexing the first row.
            strSQL = "Select NavigateURL, NavigateURLTarget, ActualURL, Domain From WebMenu Where MenuID = " & iMenuID.ToString()

            objAdapter = objData.GetDataAdapter(strSQL, Nothing, Nothing, CommandType.Text, Nothing)
            objAdapter.Fill(dt)

            objData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try

        Return dt
    End Function

    '----------------------------------------------------------------------------------------------------------------------------------
    'Public Function GetWebMenuDataTable(ByVal bolAdvancedCMS As Boolean) As DataTable
    '----------------------------------------------------------------------------------------------------------------------------------
    Public Function GetWebMenuDataTable(ByVal bolAdvancedCMS As Boolean) As DataTable
        Dim dt As New DataTable()
        Dim objData As IG_Data
        Dim objAdapter As SqlClient.SqlDataAdapter
        Dim strSQL As String

        Try
            objData = New IG_Data("")

            If bolAdvancedCMS = True Then
                ' The advanced branch has no ORDER BY, so its rows come in whatever order the
                ' database returns. Only the standard branch below sorts by SortIndex.
                strSQL = "Select * From WebMenu Where ISNULL((AdvancedCMS), 0) = 1"
                objAdapter = objData.GetDataAdapter(strSQL, Nothing, Nothing, CommandType.Text, Nothing)
                objAdapter.Fill(dt)
            Else
                strSQL = "Select * From WebMenu Where ISNULL((AdvancedCMS), 0) = 0 Order By SortIndex ASC"
                objAdapter = objData.GetDataAdapter(strSQL, Nothing, Nothing, CommandType.Text, Nothing)
                objAdapter.Fill(dt)
            End If

            objData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try

        Return dt
    End Function

    '----------------------------------------------------------------------------------------------------------------------------------
    'Public Function GetWebMenuDataTableByMenuIDs(ByVal strMenuIDs As String, ByVal bolAdvancedCMS As Boolean) As DataTable
    '----------------------------------------------------------------------------------------------------------------------------------
    Public Function GetWebMenuDataTableByMenuIDs(ByVal strMenuIDs As String, ByVal bolAdvancedCMS As Boolean) As DataTable
        Dim dt As New DataTable()
        Dim objData As IG_Data
        Dim objAdapter As SqlClient.SqlDataAdapter
        Dim strSQL As String

        Try
            objData = New IG_Data("")

            If bolAdvancedCMS = True Then
                ' Neither branch sorts, so callers that need SortIndex order must sort the table
                ' themselves.
                strSQL = "Select * From WebMenu Where MenuID in(" & ToMenuIDList(strMenuIDs) & ") And ISNULL((AdvancedCMS), 0) = 1"
                objAdapter = objData.GetDataAdapter(strSQL, Nothing, Nothing, CommandType.Text, Nothing)
                objAdapter.Fill(dt)
            Else
                strSQL = "Select * From WebMenu Where MenuID in(" & ToMenuIDList(strMenuIDs) & ") And ISNULL((AdvancedCMS), 0) = 0"
                objAdapter = objData.GetDataAdapter(strSQL, Nothing, Nothing, CommandType.Text, Nothing)
                objAdapter.Fill(dt)
            End If

            objData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try

        Return dt
    End Function

    '----------------------------------------------------------------------------------------------------------------------------------
    'Public Function GetWebMenuDataTableByDomain(ByVal strDomain As String, ByVal bolAdvancedCMS As Boolean) As DataTable
    '----------------------------------------------------------------------------------------------------------------------------------
    Public Function GetWebMenuDataTableByDomain(ByVal strDomain As String, ByVal bolAdvancedCMS As Boolean) As DataTable
        Dim dt As New DataTable()
        Dim objData As IG_Data
        Dim objAdapter As SqlClient.SqlDataAdapter
        Dim strSQL As String

        Try
            objData = New IG_Data("")

            If bolAdvancedCMS = True Then
                ' Both branches filter on the AdvancedCMS flag only and apply no sort. The rows
                ' are therefore the same as those from GetWebMenuDataTable apart from ordering.
                strSQL = "Select * From WebMenu Where ISNULL((AdvancedCMS), 0) = 1"
                objAdapter = objData.GetDataAdapter(strSQL, Nothing, Nothing, CommandType.Text, Nothing)
                objAdapter.Fill(dt)
            Else
                strSQL = "Select * From WebMenu Where ISNULL((AdvancedCMS), 0) = 0"
                objAdapter = objData.GetDataAdapter(strSQL, Nothing, Nothing, CommandType.Text, Nothing)
                objAdapter.Fill(dt)
            End If

            objData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try

        Return dt
    End Function

    '----------------------------------------------------------------------------------------------------------------------------------
    'Public Function GetWebMenuRootMenuItemsDataTable(ByVal bolAdvancedCMS As Boolean) As DataTable
    '----------------------------------------------------------------------------------------------------------------------------------
    Public Function GetWebMenuRootMenuItemsDataTable(ByVal bolAdvancedCMS As Boolean) As DataTable
        Dim dt As New DataTable()
        Dim objData As IG_Data
        Dim objAdapter As SqlClient.SqlDataAdapter
        Dim strSQL As String

        Try
            objData = New IG_Data("")

            If bolAdvancedCMS = True Then
                ' ParentMenuID = 0 picks the top level. The SortIndex order is the order in which
                ' GetWebMenuSiteMapXML writes the root nodes.
                strSQL = "Select * From WebMenu Where ParentMenuID = 0 And ISNULL((AdvancedCMS), 0) = 1 Order By SortIndex ASC"
                objAdapter = objData.GetDataAdapter(strSQL, Nothing, Nothing, CommandType.Text, Nothing)
                objAdapter.Fill(dt)
            Else
                strSQL = "Select * From WebMenu Where ParentMenuID = 0 And ISNULL((AdvancedCMS), 0) = 0 Order By SortIndex ASC"
                objAdapter = objData.GetDataAdapter(strSQL, Nothing, Nothing, CommandType.Text, Nothing)
                objAdapter.Fill(dt)
            End If

            objData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try

        Return dt
    End Function

    '----------------------------------------------------------------------------------------------------------------------------------
    'Public Function GetWebMenuChildMenuItemsDataTable(ByVal ParentMenuID As Integer, ByVal bolAdvancedCMS As Boolean) As DataTable
    '----------------------------------------------------------------------------------------------------------------------------------
    Public Function GetWebMenuChildMenuItemsDataTable(ByVal ParentMenuID As Integer, ByVal bolAdvancedCMS As Boolean) As DataTable
        Dim dt As New DataTable()
        Dim objData As IG_Data
        Dim objAdapter As SqlClient.SqlDataAdapter
        Dim strSQL As String

        Try
            objData = New IG_Data("")

            If bolAdvancedCMS = True Then
                ' Returns direct children only, sorted by SortIndex. AddChildNodeSiteMapXML calls
                ' this once per node to descend one level at a time.
                strSQL = "Select * From WebMenu Where ParentMenuID = " & ParentMenuID.ToString() & " And ISNULL((AdvancedCMS), 0) = 1 Order By SortIndex ASC"
                objAdapter = objData.GetDataAdapter(strSQL, Nothing, Nothing, CommandType.Text, Nothing)
                objAdapter.Fill(dt)

            Else
                strSQL = "Select * From WebMenu Where ParentMenuID = " & ParentMenuID.ToString() & " And ISNULL((AdvancedCMS), 0) = 0 Order By SortIndex ASC"
                objAdapter = objData.GetDataAdapter(strSQL, Nothing, Nothing, CommandType.Text, Nothing)
                objAdapter.Fill(dt)
            End If

            objData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try

        Return dt
    End Function

    '--------------------------------------------------------------------------------------------------------------
    'Public Function GetWebMenuChildMenuItems(ByVal ParentMenuID As Integer, ByVal bolAdvancedCMS As Boolean) As ArrayList
    '--------------------------------------------------------------------------------------------------------------
    Public Function GetWebMenuChildMenuItems(ByVal ParentMenuID As Integer, ByVal bolAdvancedCMS As Boolean) As ArrayList
        Dim ary As New ArrayList()
        Dim objData As IG_Data
        Dim strSQL As String

        Try
            objData = New IG_Data("")

            If bolAdvancedCMS = True Then
                ' Unlike GetWebMenuChildMenuItemsDataTable, this query has no ORDER BY, so the
                ' returned IDs follow database order.
                strSQL = "Select MenuID From WebMenu Where ParentMenuID = " & ParentMenuID.ToString() & " And ISNULL((AdvancedCMS), 0) = 1"
                objData.OpenDataReader(strSQL)
            Else
                strSQL = "Select MenuID From WebMenu Where ParentMenuID = " & ParentMenuID.ToString() & " And ISNULL((AdvancedCMS), 0) = 0"
                objData.OpenDataReader(strSQL)
            End If

            While objData.DataReader.Read()
                ' IDs are added as strings, whereas GetAllSubMenuIDs adds Integer values, so
                ' callers comparing the two lists must convert one side first.
                ary.Add(objData.DataReader.Item("MenuID").ToString())
            End While

            objData.CloseDataReader()
            objData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try

        Return ary
    End Function

    '--------------------------------------------------------------------------------------------------------------
    'Public Function GetNextMenuItemSortIndex(ByVal ParentMenuID As Integer) As Integer
    '--------------------------------------------------------------------------------------------------------------
    Public Function GetNextMenuItemSortIndex(ByVal ParentMenuID As Integer) As Integer
        Dim iMenuItemSortIndex As Integer = 0
        Dim objData As IG_Data
        Dim strSQL As String

        Try
            ' A parent of zero or below returns 0 without a query, so top-level items always get 0
            ' from this method.
            If ParentMenuID > 0 Then
                objData = New IG_Data("")

                ' Returns the largest SortIndex already used under the parent, not that value plus
                ' one. No AdvancedCMS filter is applied, so siblings from both menus count; for
                ' example children with 1, 4 and 2 give 4.
                strSQL = "Select Top 1 SortIndex From WebMenu Where ParentMenuID = " & ParentMenuID.ToString() & " Order By SortIndex DESC"
                iMenuItemSortIndex = CType(objData.ExecuteScalarCommand(strSQL, IG_Data.ExpectedType.NumberType, Nothing, Nothing), Integer)

                objData.Dispose()
            End If
        Catch ex As Exception
            Throw ex
        End Try

        Return iMenuItemSortIndex
    End Function

    '--------------------------------------------------------------------------------------------------------------
    'Public Function GetMenuItemSortIndex(ByVal MenuID As Integer) As Integer
    '--------------------------------------------------------------------------------------------------------------
    Public Function GetMenuItemSortIndex(ByVal MenuID As Integer) As Integer
        Dim iMenuItemSortIndex As Integer = 0
        Dim objData As IG_Data
        Dim strSQL As String

        Try
            objData = New IG_Data("")
            ' Reads the SortIndex of one item. The ORDER BY only matters if several rows share the
            ' key.
            strSQL = "Select SortIndex From WebMenu Where MenuID = " & MenuID.ToString() & " Order By SortIndex DESC"
            iMenuItemSortIndex = CType(objData.ExecuteScalarCommand(strSQL, IG_Data.ExpectedType.NumberType, Nothing, Nothing), Integer)

            objData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try

        Return iMenuItemSortIndex
    End Function

    '--------------------------------------------------------------------------------------------------------------
    'Public Function GetWebMenuAsXML() As String
    '--------------------------------------------------------------------------------------------------------------
    Public Function GetWebMenuAsXML() As String
        Dim sb As New StringBuilder("")
        Dim strQuote, strYear, strMonth, strDay As String
        Dim objWebMenu As IG_WebMenu

        Try
            strQuote = """"

            ' The XML is written by hand, so every data value inserted later is HTML-encoded to
            ' keep the document well formed.
            sb.Append("<?xml version=" & strQuote & "1.0" & strQuote & " encoding=" & strQuote & "UTF-8" & strQuote & "?>")
            ' Opens the urlset root of a sitemap-protocol document; each menu row becomes one url
            ' entry beneath it.
            sb.Append(vbCrLf & "<urlset xmlns=" & strQuote & "http://www.google.com/schemas/sitemap/0.9" & strQuote & ">")

            ' Today's date is captured once, so every entry carries the same lastmod value.
            strYear = Date.Today.Year.ToString()
            strMonth = Date.Today.Month.ToString()
            strDay = Date.Today.Day.ToString()

            ' Pads month and day to two digits to give the yyyy-MM-dd form; for example month 3
            ' becomes 03 and day 9 becomes 09.
            If strMonth.Length = 1 Then strMonth = "0" & strMonth
            If strDay.Length = 1 Then strDay = "0" & strDay

            ' A fresh instance is queried instead of this one. The query uses no instance fields,
            ' so the rows are the same either way.
            objWebMenu = New Belbenix.IG_WebMenu()

            ' Covers the standard menu only (False), in SortIndex order. Hidden rows are included
            ' because the query has no Hide filter.
            For Each objRow As DataRow In objWebMenu.GetWebMenuDataTable(False).Rows
                sb.Append(vbCrLf & vbTab & "<url>")
                ' Add url of WebMenu
                sb.Append(vbCrLf & vbTab & vbTab & "<loc>" & System.Web.HttpUtility.HtmlEncode(objRow("NavigateURL").ToString()) & "</loc>")
                ' Add lastmod
                sb.Append(vbCrLf & vbTab & vbTab & "<lastmod>" & strYear & "-" & strMonth & "-" & strDay & "</lastmod>")
                ' Add changefreq
                sb.Append(vbCrLf & vbTab & vbTab & "<changefreq>monthly</changefreq>")
                ' Add priority
                If CType(objRow("ParentMenuID"), Integer) = 0 Then
                    ' Top-level rows (ParentMenuID 0) get priority 1.0 and every deeper row gets
                    ' 0.5. A NULL ParentMenuID fails the Integer conversion, and that exception is
                    ' rethrown.
                    sb.Append(vbCrLf & vbTab & vbTab & "<priority>1.0</priority>")
                Else
                    sb.Append(vbCrLf & vbTab & vbTab & "<priority>0.5</priority>")
                End If

                sb.Append(vbCrLf & vbTab & "</url>")
            Next

            sb.Append(vbCrLf & "</urlset>")

        Catch ex As Exception
            Throw ex
        End Try

        Return sb.ToString()
    End Function

    '--------------------------------------------------------------------------------------------------------------
    'Public Function GetWebMenuSiteMapXML() As String
    '--------------------------------------------------------------------------------------------------------------
    Public Function GetWebMenuSiteMapXML() As String
        Dim sb As New StringBuilder("")
        Dim strQuote As String
        Dim objWebMenu As IG_WebMenu

        Try
            strQuote = """"

            sb.Append("<?xml version=" & strQuote & "1.0" & strQuote & " encoding=" & strQuote & "UTF-8" & strQuote & "?>")
            sb.Append("<siteMap>")

            objWebMenu = New Belbenix.IG_WebMenu()

            For Each objRow As DataRow In objWebMenu.GetWebMenuRootMenuItemsDataTable(False).Rows
                ' The url and title attributes are HTML-encoded so that quotes and ampersands in
                ' the data cannot end the attribute early. Every node gets one tab of indent,
                ' whatever its depth.
                Dim strNode As String = vbCrLf & vbTab & "<siteMapNode url=" & strQuote & System.Web.HttpUtility.HtmlEncode(objRow("NavigateURL").ToString()) & strQuote & " title = " & strQuote & System.Web.HttpUtility.HtmlEncode(objRow("MenuText").ToString()) & strQuote & ">"
                sb.Append(strNode)
                ' Children are written before the closing tag so that they nest inside their
                ' parent. The recursion reads only the standard menu.
                AddChildNodeSiteMapXML(CInt(objRow("MenuID")), sb)
                sb.Append(vbCrLf & vbTab & "</siteMapNode>")
            Next

            sb.Append("</siteMap>")

        Catch ex As Exception
            Throw ex
        End Try

        Return sb.ToString()
    End Function

    '--------------------------------------------------------------------------------------------------------------
    'Private Sub AddChildNodeSiteMapXML(ByVal ParentMenuID As Integer, ByVal sb As System.Text.StringBuilder)
    '--------------------------------------------------------------------------------------------------------------
    Private Sub AddChildNodeSiteMapXML(ByVal ParentMenuID As Integer, ByVal sb As System.Text.StringBuilder)
        Dim objWebMenu As IG_WebMenu
        Dim strQuote As String

        Try
            objWebMenu = New Belbenix.IG_WebMenu()
            strQuote = """"

            ' Each level creates its own instance and runs its own query, and the recursion stops
            ' at items with no children. A ParentMenuID cycle in the data, such as an item listed
            ' as its own parent, recurses until the stack is exhausted.
            For Each objRow As DataRow In objWebMenu.GetWebMenuChildMenuItemsDataTable(ParentMenuID, False).Rows
                Dim strNode As String = vbCrLf & vbTab & "<siteMapNode url=" & strQuote & System.Web.HttpUtility.HtmlEncode(objRow("NavigateURL").ToString()) & strQuote & " title = " & strQuote & System.Web.HttpUtility.HtmlEncode(objRow("MenuText").ToString()) & strQuote & ">"
                sb.Append(strNode)
                AddChildNodeSiteMapXML(CInt(objRow("MenuID")), sb)
                sb.Append(vbCrLf & vbTab & "</siteMapNode>")
            Next

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    '************************************************************************************************************************************************************
    'Public Function FindAndReplaceInWebMenu(ByVal Find as string, ByVal ReplaceWith as string, ByVal iMenuID as Integer, ByVal TransactionObject as SQLClient.SQLTransaction, ByVal TransactionConnection as SQLClient.SQLConnection, ByVal ReplaceInMenuText as boolean, ByVal ReplaceInNavigateURL as boolean, ByVal ReplaceInImageURL as boolean, ByVal ReplaceInPopOutImageURL as boolean, ByVal ReplaceInSeperatorImageURL as boolean) as integer
    'This function replaces every occurance of the text in find with the replacewith text.  It must be passed
    'a valid menuid for a menu id.  It returns the total number of replacements made.
    '************************************************************************************************************************************************************
    Public Function FindAndReplaceInWebMenu(ByVal Find As String, ByVal ReplaceWith As String, ByVal iMenuID As Integer, ByVal TransactionObject As SqlClient.SqlTransaction, ByVal TransactionConnection As SqlClient.SqlConnection, ByVal ReplaceInMenuText As Boolean, ByVal ReplaceInNavigateURL As Boolean, ByVal ReplaceInImageURL As Boolean, ByVal ReplaceInPopOutImageURL As Boolean, ByVal ReplaceInSeperatorImageURL As Boolean) As Integer
        Dim numchanges As Integer = 0
        Dim objData As IG_Data
        Dim FindText As String
        Dim ReplaceWithText As String
        Dim strContent As String
        Dim objSqlValidator As IG_SQLValidator

        Try
            ' A blank or whitespace-only Find is rejected. Find itself is not trimmed, so leading
            ' or trailing spaces still take part in the match, and a Nothing Find throws
            ' NullReferenceException here.
            If Find.Trim() = "" Then
                Throw New Exception("The find parameter must not be blank")
            End If

            ' Only zero is rejected; an ID with no matching row passes this check.
            If iMenuID = 0 Then
                Throw New Exception("A valid content id must be passed")
            End If

            FindText = Find
            ReplaceWithText = ReplaceWith
            objData = New IG_Data("")

            objSqlValidator = New IG_SQLValidator()
            ' Only the Find text goes through IG_SQLValidator, and the error message names the
            ' character the validator reports. The replacement text reaches SQL only through the
            ' apostrophe doubling in the updates below.
            If Not objSqlValidator.IsValidSQL(Find) Then
                Throw New Exception("The Find text contains an invalid SQL character: " & objSqlValidator.InvalidCharacter)
            End If

            If ReplaceInMenuText = True Then
                ' Each enabled column follows the same steps: read the item's current value, skip
                ' the column if it is blank or lacks Find, then write back the replaced text. The
                ' transaction objects are passed to both the read and the write, so the whole
                ' sequence can run inside the caller's transaction.
                strContent = objData.ExecuteScalarCommand("Select MenuText From Webmenu WHERE MenuID = " & iMenuID.ToString(), IG_Data.ExpectedType.StringType, TransactionConnection, TransactionObject).ToString()
                If strContent.Trim() <> "" Then
                    If strContent.Contains(Find) = True Then
                        Dim strNewText As String
                        ' String.Replace is ordinal and case-sensitive and replaces every
                        ' occurrence, so "a/b/a" with Find "a" and ReplaceWith "x" becomes
                        ' "x/b/x".
                        strNewText = strContent.Replace(FindText, ReplaceWithText)
                        ' numchanges grows by the value ExecuteUpdateCommand returns for this one
                        ' update, however many occurrences were replaced in the text.
                        numchanges = numchanges + objData.ExecuteUpdateCommand("Update WebMenu Set MenuText = '" & strNewText.Replace("'", "''") & "' WHERE MenuID = " & iMenuID.ToString(), TransactionConnection, TransactionObject)
                    End If
                End If
            End If

            ' Repeats the same cycle for NavigateURL. Each flag is independent, so any combination
            ' of columns can be processed in one call, and with all flags False the method returns
            ' 0.
            If ReplaceInNavigateURL = True Then
                strContent = objData.ExecuteScalarCommand("Select NavigateURL From Webmenu WHERE MenuID = " & iMenuID.ToString(), IG_Data.ExpectedType.StringType, TransactionConnection, TransactionObject).ToString()
                If strContent.Trim() <> "" Then
                    If strContent.Contains(Find) = True Then
                        Dim strNewText As String
                        strNewText = strContent.Replace(FindText, ReplaceWithText)
                        numchanges = numchanges + objData.ExecuteUpdateCommand("Update WebMenu Set NavigateURL = '" & strNewText.Replace("'", "''") & "' WHERE MenuID = " & iMenuID.ToString(), TransactionConnection, TransactionObject)
                    End If
                End If
            End If

            If ReplaceInImageURL = True Then
                strContent = objData.ExecuteScalarCommand("Select ImageURL From Webmenu WHERE MenuID = " & iMenuID.ToString(), IG_Data.ExpectedType.StringType, TransactionConnection, TransactionObject).ToString()
                If strContent.Trim() <> "" Then
                    If strContent.Contains(Find) = True Then
                        Dim strNewText As String
                        strNewText = strContent.Replace(FindText, ReplaceWithText)
                        numchanges = numchanges + objData.ExecuteUpdateCommand("Update WebMenu Set ImageURL = '" & strNewText.Replace("'", "''") & "' WHERE MenuID = " & iMenuID.ToString(), TransactionConnection, TransactionObject)
                    End If
                End If
            End If

            If ReplaceInPopOutImageURL = True Then
                strContent = objData.ExecuteScalarCommand("Select PopOutImageURL From Webmenu WHERE MenuID = " & iMenuID.ToString(), IG_Data.ExpectedType.StringType, TransactionConnection, TransactionObject).ToString()
                If strContent.Trim() <> "" Then
                    If strContent.Contains(Find) = True Then
                        Dim strNewText As String
                        strNewText = strContent.Replace(FindText, ReplaceWithText)
                        numchanges = numchanges + objData.ExecuteUpdateCommand("Update WebMenu Set PopOutImageURL = '" & strNewText.Replace("'", "''") & "' WHERE MenuID = " & iMenuID.ToString(), TransactionConnection, TransactionObject)
                    End If
                End If
            End If

            If ReplaceInSeperatorImageURL = True Then
                strContent = objData.ExecuteScalarCommand("Select SeperatorImageURL From Webmenu WHERE MenuID = " & iMenuID.ToString(), IG_Data.ExpectedType.StringType, TransactionConnection, TransactionObject).ToString()
                If strContent.Trim() <> "" Then
                    If strContent.Contains(Find) = True Then
                        Dim strNewText As String
                        strNewText = strContent.Replace(FindText, ReplaceWithText)
                        numchanges = numchanges + objData.ExecuteUpdateCommand("Update WebMenu Set SeperatorImageURL = '" & strNewText.Replace("'", "''") & "' WHERE MenuID = " & iMenuID.ToString(), TransactionConnection, TransactionObject)
                    End If
                End If
            End If

            objData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try

        Return numchanges
    End Function

    '----------------------------------------------------------------------------------------------------------------
    'Public Function GetAllSubMenuIDs(ByVal ParentMenuID As Integer, Optional ByVal ClearMasterList As Boolean = True) As ArrayList
    'Recursive function to find all submenuids
    '----------------------------------------------------------------------------------------------------------------
    Public Function GetAllSubMenuIDs(ByVal ParentMenuID As Integer, Optional ByVal ClearMasterList As Boolean = True) As ArrayList
        Dim objData As IG_Data
        Dim strSQL As String
        Dim MenuID As Integer

        ' Only the outermost call clears the shared list. Recursive calls pass False, so results
        ' from every level accumulate in the one field.
        If ClearMasterList = True Then
            mary_MasterSubMenuArrayList.Clear()
        End If

        Try
            objData = New IG_Data("")
            ' No AdvancedCMS filter is applied, so descendants from both menus are collected, in
            ' database order.
            strSQL = "Select MenuID From WebMenu Where ParentmenuID = " & ParentMenuID.ToString()
            objData.OpenDataReader(strSQL)

            While objData.DataReader.Read()
                ' GetInt32 requires MenuID to be an integer column; values are stored as boxed
                ' Integers.
                MenuID = objData.DataReader.GetInt32(0)
                mary_MasterSubMenuArrayList.Add(MenuID)
                ' Recurses before reading the next sibling, which gives depth-first preorder: for
                ' parent 1 with children 2 and 5, where 2 has child 3, the list is 2, 3, 5. The
                ' outer reader stays open while the inner level runs its own IG_Data query. A
                ' ParentMenuID cycle recurses without end.
                GetAllSubMenuIDs(MenuID, False)
            End While
        Catch ex As Exception
            Throw ex
        End Try

        ' Returns the field itself, not a copy, so a later call on the same instance clears and
        ' refills a list the caller may still hold.
        Return mary_MasterSubMenuArrayList
    End Function

#Region "Hide/Show Menu"
    ''' <summary>Update Webmenu itme hide status</summary>
    ''' <param name="menuID">Menu Item ID</param>
    ''' <remarks></remarks>
    Public Sub HideMenuItem(ByVal menuID As Integer)

        Try
            Dim objData As New IG_Data("")
            Dim strSQL As String
            ' Sets Hide to 1 whatever its current value; an ID with no row updates nothing.
            strSQL = "Update WebMenu Set Hide = 1 Where MenuID = " & menuID.ToString()
            objData.ExecuteUpdateCommand(strSQL, Nothing, Nothing)
            objData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>Update Webmenu itme hide status</summary>
    ''' <param name="menuID">Menu Item ID</param>
    ''' <remarks></remarks>
    Public Sub ShowMenuItem(ByVal menuID As Integer)

        Try
            Dim objData As New IG_Data("")
            Dim strSQL As String
            ' Writes 0, the same value a new instance inserts by default.
            strSQL = "Update WebMenu Set Hide = 0 Where MenuID = " & menuID.ToString()
            objData.ExecuteUpdateCommand(strSQL, Nothing, Nothing)
            objData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try

    End Sub


    ''' <summary>
    ''' check if menu item is hidden
    ''' </summary>
    ''' <param name="menuID"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function IsMenuItemHidden(ByVal menuID As Integer) As Boolean
        Try
            Dim objData As New IG_Data("")
            ' Matches only Hide = 1, so any other value, including NULL, reports not hidden, and
            ' so does an ID with no row.
            objData.OpenDataReader("Select MenuID From WebMenu Where Hide = 1 and MenuID = " & menuID.ToString())
            ' HasRows is enough, because the query can only return rows that meet both conditions.
            If objData.DataReader.HasRows = True Then
                Return True
            End If
            Return False
        Catch ex As Exception
            Throw ex
        End Try
    End Function

#End Region


End Class
