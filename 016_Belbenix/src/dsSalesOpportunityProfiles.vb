''' <summary>
''' Typed DataSet dsSalesOpportunityProfiles: Profile.
''' Tables and columns are those that frmSalesOpportunityInsert, frmSalesOpportunityMain, sql:daProfiles select and read (designer TableMappings, SELECT text,
''' typed row members); the column types follow the adapters' SqlParameters.
''' </summary>
<System.Serializable(), System.ComponentModel.DesignerCategoryAttribute("code"), System.ComponentModel.ToolboxItem(True), System.Xml.Serialization.XmlRootAttribute("dsSalesOpportunityProfiles")>
Partial Public Class dsSalesOpportunityProfiles
    Inherits System.Data.DataSet

    Private tableProfile As ProfileDataTable

    ''' <summary>
    ''' Builds the single Profile table with its two columns and adds it to Tables. Serialization,
    ''' merging and cloning then see it as part of the DataSet, while the field keeps a typed
    ''' reference to it.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsSalesOpportunityProfiles"
        Me.Namespace = "http://www.tempuri.org/dsSalesOpportunityProfiles.xsd"
        Me.tableProfile = New ProfileDataTable()
        MyBase.Tables.Add(Me.tableProfile)
    End Sub

    ''' <summary>
    ''' Content serialization visibility lets the designer write out the table's contents rather
    ''' than a new table instance.
    ''' </summary>
    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property Profile() As ProfileDataTable
        Get
            Return Me.tableProfile
        End Get
    End Property

    ''' <summary>
    ''' Clone copies only the schema, not the rows. InitVars then points the clone's field at the
    ''' clone's own Profile table, so the Profile property never returns a table from another
    ''' instance.
    ''' </summary>
    Public Overrides Function Clone() As System.Data.DataSet
        Dim cln As dsSalesOpportunityProfiles = CType(MyBase.Clone, dsSalesOpportunityProfiles)
        cln.InitVars()
        Return cln
    End Function

    ''' <summary>
    ''' Looks the table up by its name, Profile. If no table has that name, the cast of Nothing
    ''' leaves the field Nothing.
    ''' </summary>
    Friend Sub InitVars()
        Me.tableProfile = CType(MyBase.Tables("Profile"), ProfileDataTable)
    End Sub

    Public Delegate Sub ProfileRowChangeEventHandler(ByVal sender As Object, ByVal e As ProfileRowChangeEvent)

    <System.Serializable()>
    Partial Public Class ProfileDataTable
        Inherits System.Data.DataTable
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' The column order, ASF then ProfileId, is the order that ItemArray in AddProfileRow
        ''' relies on.
        ''' </summary>
        Public Sub New()
            MyBase.New("Profile")
            Me.Columns.Add("ASF", GetType(String))
            Me.Columns.Add("ProfileId", GetType(Integer))
        End Sub

        ''' <summary>
        ''' Both column accessors look the column up by name on each call. The row properties call
        ''' them for every read and write.
        ''' </summary>
        Public ReadOnly Property ASFColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ASF")
            End Get
        End Property

        Public ReadOnly Property ProfileIdColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ProfileId")
            End Get
        End Property

        <System.ComponentModel.Browsable(False)>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Casts the row at the given position to ProfileRow. An index outside 0 to Count-1 throws
        ''' from the Rows collection.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As ProfileRow
            Get
                Return CType(Me.Rows(index), ProfileRow)
            End Get
        End Property

        Public Event ProfileRowChanging As ProfileRowChangeEventHandler
        Public Event ProfileRowChanged As ProfileRowChangeEventHandler
        Public Event ProfileRowDeleting As ProfileRowChangeEventHandler
        Public Event ProfileRowDeleted As ProfileRowChangeEventHandler

        Public Overloads Sub AddProfileRow(ByVal row As ProfileRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Assigns the values by position through ItemArray, so AddProfileRow("A", 5) gives ASF "A"
        ''' and ProfileId 5. The row is added to the table before it is returned.
        ''' </summary>
        Public Overloads Function AddProfileRow(ByVal ASF As String, ByVal ProfileId As Integer) As ProfileRow
            Dim row As ProfileRow = CType(Me.NewRow, ProfileRow)
            row.ItemArray = New Object() {ASF, ProfileId}
            Me.Rows.Add(row)
            Return row
        End Function

        ''' <summary>
        ''' The row is detached until it is passed to AddProfileRow, and it only belongs to this
        ''' table.
        ''' </summary>
        Public Function NewProfileRow() As ProfileRow
            Return CType(Me.NewRow, ProfileRow)
        End Function

        Public Sub RemoveProfileRow(ByVal row As ProfileRow)
            Me.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' Yields the rows typed as Object, so callers cast each item to ProfileRow.
        ''' </summary>
        Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator()
        End Function

        ''' <summary>
        ''' DataTable Clone and Copy use this method, so their results stay ProfileDataTable.
        ''' </summary>
        Protected Overrides Function CreateInstance() As System.Data.DataTable
            Return New ProfileDataTable()
        End Function

        ''' <summary>
        ''' Makes NewRow create ProfileRow objects, which is why the casts in AddProfileRow and
        ''' NewProfileRow succeed.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New ProfileRow(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            Return GetType(ProfileRow)
        End Function

        ''' <summary>
        ''' Each override runs the base handler first and then raises the typed event with the same
        ''' row and action.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent ProfileRowChanged(Me, New ProfileRowChangeEvent(CType(e.Row, ProfileRow), e.Action))
        End Sub

        ''' <summary>
        ''' ProfileRowChanging and ProfileRowDeleting fire before the change takes effect.
        ''' </summary>
        Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent ProfileRowChanging(Me, New ProfileRowChangeEvent(CType(e.Row, ProfileRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent ProfileRowDeleted(Me, New ProfileRowChangeEvent(CType(e.Row, ProfileRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleting(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent ProfileRowDeleting(Me, New ProfileRowChangeEvent(CType(e.Row, ProfileRow), e.Action))
        End Sub
    End Class

    Partial Public Class ProfileRow
        Inherits System.Data.DataRow

        ''' <summary>
        ''' Cached at construction so that each accessor can reach its typed column without casting
        ''' Table again.
        ''' </summary>
        Private tableProfile As ProfileDataTable

        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableProfile = CType(Me.Table, ProfileDataTable)
        End Sub

        Public Property ASF() As String
            Get
                ' When ASF holds DBNull, this cast throws, so check IsASFNull first.
                Return CType(Me(Me.tableProfile.ASFColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProfile.ASFColumn) = value
            End Set
        End Property

        Public Function IsASFNull() As Boolean
            Return Me.IsNull(Me.tableProfile.ASFColumn)
        End Function

        Public Sub SetASFNull()
            ' DBNull marks the value as missing, and the IsNull checks test for exactly this.
            Me(Me.tableProfile.ASFColumn) = System.Convert.DBNull
        End Sub

        Public Property ProfileId() As Integer
            Get
                ' A DBNull ProfileId throws on the Integer cast, so check IsProfileIdNull first.
                Return CType(Me(Me.tableProfile.ProfileIdColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableProfile.ProfileIdColumn) = value
            End Set
        End Property

        Public Function IsProfileIdNull() As Boolean
            Return Me.IsNull(Me.tableProfile.ProfileIdColumn)
        End Function

        Public Sub SetProfileIdNull()
            Me(Me.tableProfile.ProfileIdColumn) = System.Convert.DBNull
        End Sub
    End Class

    ''' <summary>
    ''' Carries the row and the action of the triggering DataTable event into the typed ProfileRow
    ''' events.
    ''' </summary>
    Public Class ProfileRowChangeEvent
        Inherits System.EventArgs

        Private eventRow As ProfileRow
        Private eventAction As System.Data.DataRowAction

        Public Sub New(ByVal row As ProfileRow, ByVal action As System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As ProfileRow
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
