''' <summary>
''' Typed DataSet dsEntityDomains: EntityDomains.
''' Tables and columns are those that frmEntityDomains select and read (designer TableMappings, SELECT text,
''' typed row members); the column types follow the adapters' SqlParameters.
''' </summary>
<System.Serializable(), System.ComponentModel.DesignerCategoryAttribute("code"), System.ComponentModel.ToolboxItem(True), System.Xml.Serialization.XmlRootAttribute("dsEntityDomains")>
Partial Public Class dsEntityDomains
    Inherits System.Data.DataSet

    ''' <summary>
    ''' Holds the set's only table. EntityDomains returns it directly, and InitVars refreshes it
    ''' after cloning.
    ''' </summary>
    Private tableEntityDomains As EntityDomainsDataTable

    ''' <summary>
    ''' Creates the table up front and registers it under the name "EntityDomains", so code that
    ''' fills or binds to it by that name finds the typed table already present.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsEntityDomains"
        Me.Namespace = "http://www.tempuri.org/dsEntityDomains.xsd"
        Me.tableEntityDomains = New EntityDomainsDataTable()
        ' After this line, tableEntityDomains and Tables("EntityDomains") are the same object,
        ' which InitVars relies on when it looks the table up by name.
        MyBase.Tables.Add(Me.tableEntityDomains)
    End Sub

    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property EntityDomains() As EntityDomainsDataTable
        Get
            Return Me.tableEntityDomains
        End Get
    End Property

    ''' <summary>
    ''' Clone copies the schema only, not the rows. The copy's table comes from CreateInstance, and
    ''' InitVars re-reads it from the copy's Tables so EntityDomains on the copy returns the table
    ''' the copy holds.
    ''' </summary>
    Public Overrides Function Clone() As System.Data.DataSet
        Dim cln As dsEntityDomains = CType(MyBase.Clone, dsEntityDomains)
        cln.InitVars()
        Return cln
    End Function

    ''' <summary>
    ''' The string must equal the name passed to MyBase.New in EntityDomainsDataTable, or the field
    ''' is left Nothing. The cast succeeds because CreateInstance returns this typed class.
    ''' </summary>
    Friend Sub InitVars()
        Me.tableEntityDomains = CType(MyBase.Tables("EntityDomains"), EntityDomainsDataTable)
    End Sub

    ''' <summary>
    ''' Handler type for the four typed events, giving subscribers the EntityDomainsRow without a
    ''' cast.
    ''' </summary>
    Public Delegate Sub EntityDomainsRowChangeEventHandler(ByVal sender As Object, ByVal e As EntityDomainsRowChangeEvent)

    <System.Serializable()>
    Partial Public Class EntityDomainsDataTable
        Inherits System.Data.DataTable
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Nine columns with no primary key, unique rule, non-null rule or default value. A new row
        ''' therefore starts with DBNull in every column, and duplicate Domain or EntityDomainID
        ''' values are accepted. Domain is column 0, ahead of the IDs, which fixes the positional
        ''' order AddEntityDomainsRow depends on.
        ''' </summary>
        Public Sub New()
            MyBase.New("EntityDomains")
            Me.Columns.Add("Domain", GetType(String))
            Me.Columns.Add("EntityDomainID", GetType(Integer))
            Me.Columns.Add("EntityID", GetType(Integer))
            Me.Columns.Add("PathFromRootToEntityPagesFolder", GetType(String))
            Me.Columns.Add("DomainTypeID", GetType(Integer))
            Me.Columns.Add("RedirectToDomain", GetType(String))
            Me.Columns.Add("AdvancedCMS", GetType(Integer))
            Me.Columns.Add("SettingBatch", GetType(String))
            Me.Columns.Add("ReportName", GetType(String))
        End Sub

        ''' <summary>
        ''' Columns are found by name on each call. These strings must stay in step with the
        ''' constructor, or the lookup returns Nothing and the row properties fail.
        ''' </summary>
        Public ReadOnly Property DomainColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Domain")
            End Get
        End Property

        Public ReadOnly Property EntityDomainIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("EntityDomainID")
            End Get
        End Property

        Public ReadOnly Property EntityIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("EntityID")
            End Get
        End Property

        Public ReadOnly Property PathFromRootToEntityPagesFolderColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("PathFromRootToEntityPagesFolder")
            End Get
        End Property

        Public ReadOnly Property DomainTypeIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("DomainTypeID")
            End Get
        End Property

        Public ReadOnly Property RedirectToDomainColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("RedirectToDomain")
            End Get
        End Property

        Public ReadOnly Property AdvancedCMSColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("AdvancedCMS")
            End Get
        End Property

        Public ReadOnly Property SettingBatchColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("SettingBatch")
            End Get
        End Property

        Public ReadOnly Property ReportNameColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ReportName")
            End Get
        End Property

        <System.ComponentModel.Browsable(False)>
        Public ReadOnly Property Count() As Integer
            Get
                ' Includes rows in the Deleted state until AcceptChanges removes them, so a loop
                ' up to Count can reach rows whose values cannot be read.
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Zero-based like Rows. An index at or past Count throws IndexOutOfRangeException from the
        ''' base collection.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As EntityDomainsRow
            Get
                Return CType(Me.Rows(index), EntityDomainsRow)
            End Get
        End Property

        Public Event EntityDomainsRowChanging As EntityDomainsRowChangeEventHandler
        Public Event EntityDomainsRowChanged As EntityDomainsRowChangeEventHandler
        Public Event EntityDomainsRowDeleting As EntityDomainsRowChangeEventHandler
        Public Event EntityDomainsRowDeleted As EntityDomainsRowChangeEventHandler

        ''' <summary>
        ''' The row must be detached and created by this table, as NewEntityDomainsRow does.
        ''' Rows.Add rejects a row that already belongs to a table.
        ''' </summary>
        Public Overloads Sub AddEntityDomainsRow(ByVal row As EntityDomainsRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' The order follows the column order, not the ID-first order of EntityDataTable.
        ''' AddEntityDomainsRow("d", 7, 3, "p", 1, "r", 0, "s", "n") stores Domain "d",
        ''' EntityDomainID 7, EntityID 3, DomainTypeID 1 and AdvancedCMS 0. EntityDomainID and
        ''' EntityID are adjacent Integers, so swapping them still compiles and stores the values in
        ''' each other's columns.
        ''' </summary>
        Public Overloads Function AddEntityDomainsRow(ByVal Domain As String, ByVal EntityDomainID As Integer, ByVal EntityID As Integer, ByVal PathFromRootToEntityPagesFolder As String, ByVal DomainTypeID As Integer, ByVal RedirectToDomain As String, ByVal AdvancedCMS As Integer, ByVal SettingBatch As String, ByVal ReportName As String) As EntityDomainsRow
            Dim row As EntityDomainsRow = CType(Me.NewRow, EntityDomainsRow)
            row.ItemArray = New Object() {Domain, EntityDomainID, EntityID, PathFromRootToEntityPagesFolder, DomainTypeID, RedirectToDomain, AdvancedCMS, SettingBatch, ReportName}
            Me.Rows.Add(row)
            Return row
        End Function

        ''' <summary>
        ''' Returns a detached EntityDomainsRow with every column DBNull. It joins the table only
        ''' when passed to AddEntityDomainsRow.
        ''' </summary>
        Public Function NewEntityDomainsRow() As EntityDomainsRow
            Return CType(Me.NewRow, EntityDomainsRow)
        End Function

        ''' <summary>
        ''' Removal discards the row without leaving a Deleted marker, so an adapter has no deletion
        ''' to send. Delete on the row is the call that records one.
        ''' </summary>
        Public Sub RemoveEntityDomainsRow(ByVal row As EntityDomainsRow)
            Me.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' For Each over the table walks Rows directly and yields every row as Object, deleted ones
        ''' included.
        ''' </summary>
        Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator()
        End Function

        ''' <summary>
        ''' Makes the base clone and copy produce EntityDomainsDataTable, the type that
        ''' dsEntityDomains.Clone and InitVars cast to.
        ''' </summary>
        Protected Overrides Function CreateInstance() As System.Data.DataTable
            Return New EntityDomainsDataTable()
        End Function

        ''' <summary>
        ''' Every row the table creates comes through here, which is what keeps the casts in Item
        ''' and in the event overrides valid.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New EntityDomainsRow(builder)
        End Function

        ''' <summary>
        ''' Gives the base table the typed row class for the row arrays it builds, such as Select
        ''' results.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(EntityDomainsRow)
        End Function

        ''' <summary>
        ''' Calls the base first, so generic RowChanged listeners run before
        ''' EntityDomainsRowChanged. The typed event carries the same row and action.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent EntityDomainsRowChanged(Me, New EntityDomainsRowChangeEvent(CType(e.Row, EntityDomainsRow), e.Action))
        End Sub

        ''' <summary>
        ''' Fires before a proposed change is committed to the row. An exception from a handler
        ''' propagates out of the call that made the change.
        ''' </summary>
        Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent EntityDomainsRowChanging(Me, New EntityDomainsRowChangeEvent(CType(e.Row, EntityDomainsRow), e.Action))
        End Sub

        ''' <summary>
        ''' By this point the row is Deleted, and reading its current values through the typed
        ''' properties throws. Values needed at deletion time have to be read in
        ''' EntityDomainsRowDeleting.
        ''' </summary>
        Protected Overrides Sub OnRowDeleted(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent EntityDomainsRowDeleted(Me, New EntityDomainsRowChangeEvent(CType(e.Row, EntityDomainsRow), e.Action))
        End Sub

        ''' <summary>
        ''' Raised while the row still holds its current values, the last point at which the typed
        ''' properties can read them.
        ''' </summary>
        Protected Overrides Sub OnRowDeleting(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent EntityDomainsRowDeleting(Me, New EntityDomainsRowChangeEvent(CType(e.Row, EntityDomainsRow), e.Action))
        End Sub
    End Class

    Partial Public Class EntityDomainsRow
        Inherits System.Data.DataRow

        ''' <summary>
        ''' Set once from Me.Table in the constructor. A DataRow cannot move to another table, so
        ''' the cached reference stays valid for the row's life.
        ''' </summary>
        Private tableEntityDomains As EntityDomainsDataTable

        ''' <summary>
        ''' Invoked from NewRowFromBuilder with the builder the base table provides.
        ''' </summary>
        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableEntityDomains = CType(Me.Table, EntityDomainsDataTable)
        End Sub

        ''' <summary>
        ''' CType on DBNull throws InvalidCastException, here and in every other property of this
        ''' row. Check IsDomainNull first on rows loaded with missing values or made by
        ''' NewEntityDomainsRow.
        ''' </summary>
        Public Property Domain() As String
            Get
                Return CType(Me(Me.tableEntityDomains.DomainColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableEntityDomains.DomainColumn) = value
            End Set
        End Property

        Public Function IsDomainNull() As Boolean
            Return Me.IsNull(Me.tableEntityDomains.DomainColumn)
        End Function

        ''' <summary>
        ''' Writes DBNull.Value through Convert.DBNull. Assigning an empty string instead stores a
        ''' value, and IsDomainNull then returns False.
        ''' </summary>
        Public Sub SetDomainNull()
            Me(Me.tableEntityDomains.DomainColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' A DBNull makes this getter throw rather than return 0, so a 0 read here is a stored 0.
        ''' </summary>
        Public Property EntityDomainID() As Integer
            Get
                Return CType(Me(Me.tableEntityDomains.EntityDomainIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableEntityDomains.EntityDomainIDColumn) = value
            End Set
        End Property

        Public Function IsEntityDomainIDNull() As Boolean
            Return Me.IsNull(Me.tableEntityDomains.EntityDomainIDColumn)
        End Function

        Public Sub SetEntityDomainIDNull()
            Me(Me.tableEntityDomains.EntityDomainIDColumn) = System.Convert.DBNull
        End Sub

        Public Property EntityID() As Integer
            Get
                Return CType(Me(Me.tableEntityDomains.EntityIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableEntityDomains.EntityIDColumn) = value
            End Set
        End Property

        Public Function IsEntityIDNull() As Boolean
            Return Me.IsNull(Me.tableEntityDomains.EntityIDColumn)
        End Function

        Public Sub SetEntityIDNull()
            Me(Me.tableEntityDomains.EntityIDColumn) = System.Convert.DBNull
        End Sub

        Public Property PathFromRootToEntityPagesFolder() As String
            Get
                Return CType(Me(Me.tableEntityDomains.PathFromRootToEntityPagesFolderColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableEntityDomains.PathFromRootToEntityPagesFolderColumn) = value
            End Set
        End Property

        Public Function IsPathFromRootToEntityPagesFolderNull() As Boolean
            Return Me.IsNull(Me.tableEntityDomains.PathFromRootToEntityPagesFolderColumn)
        End Function

        Public Sub SetPathFromRootToEntityPagesFolderNull()
            Me(Me.tableEntityDomains.PathFromRootToEntityPagesFolderColumn) = System.Convert.DBNull
        End Sub

        Public Property DomainTypeID() As Integer
            Get
                Return CType(Me(Me.tableEntityDomains.DomainTypeIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableEntityDomains.DomainTypeIDColumn) = value
            End Set
        End Property

        Public Function IsDomainTypeIDNull() As Boolean
            Return Me.IsNull(Me.tableEntityDomains.DomainTypeIDColumn)
        End Function

        Public Sub SetDomainTypeIDNull()
            Me(Me.tableEntityDomains.DomainTypeIDColumn) = System.Convert.DBNull
        End Sub

        Public Property RedirectToDomain() As String
            Get
                Return CType(Me(Me.tableEntityDomains.RedirectToDomainColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableEntityDomains.RedirectToDomainColumn) = value
            End Set
        End Property

        Public Function IsRedirectToDomainNull() As Boolean
            Return Me.IsNull(Me.tableEntityDomains.RedirectToDomainColumn)
        End Function

        Public Sub SetRedirectToDomainNull()
            Me(Me.tableEntityDomains.RedirectToDomainColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Stored as Integer like the ID columns. IsAdvancedCMSNull is the only way to tell a
        ''' missing value from a stored 0.
        ''' </summary>
        Public Property AdvancedCMS() As Integer
            Get
                Return CType(Me(Me.tableEntityDomains.AdvancedCMSColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableEntityDomains.AdvancedCMSColumn) = value
            End Set
        End Property

        Public Function IsAdvancedCMSNull() As Boolean
            Return Me.IsNull(Me.tableEntityDomains.AdvancedCMSColumn)
        End Function

        Public Sub SetAdvancedCMSNull()
            Me(Me.tableEntityDomains.AdvancedCMSColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' String getters return the stored text unchanged; no trimming or defaulting happens here.
        ''' </summary>
        Public Property SettingBatch() As String
            Get
                Return CType(Me(Me.tableEntityDomains.SettingBatchColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableEntityDomains.SettingBatchColumn) = value
            End Set
        End Property

        Public Function IsSettingBatchNull() As Boolean
            Return Me.IsNull(Me.tableEntityDomains.SettingBatchColumn)
        End Function

        Public Sub SetSettingBatchNull()
            Me(Me.tableEntityDomains.SettingBatchColumn) = System.Convert.DBNull
        End Sub

        Public Property ReportName() As String
            Get
                Return CType(Me(Me.tableEntityDomains.ReportNameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableEntityDomains.ReportNameColumn) = value
            End Set
        End Property

        Public Function IsReportNameNull() As Boolean
            Return Me.IsNull(Me.tableEntityDomains.ReportNameColumn)
        End Function

        Public Sub SetReportNameNull()
            Me(Me.tableEntityDomains.ReportNameColumn) = System.Convert.DBNull
        End Sub
    End Class

    ''' <summary>
    ''' Carries the affected row and the base event's DataRowAction to typed handlers. Both are
    ''' fixed at construction.
    ''' </summary>
    Public Class EntityDomainsRowChangeEvent
        Inherits System.EventArgs

        Private eventRow As EntityDomainsRow
        Private eventAction As System.Data.DataRowAction

        ''' <summary>
        ''' Keeps the references as passed. The row is the live table row, so handlers that edit it
        ''' change the table.
        ''' </summary>
        Public Sub New(ByVal row As EntityDomainsRow, ByVal action As System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As EntityDomainsRow
            Get
                Return Me.eventRow
            End Get
        End Property

        Public ReadOnly Property Action() As System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
