''' <summary>
''' Typed DataSet dsAffPro: AffPro.
''' Tables and columns are those that WCExternalService, frmProfilesMain select and read (designer TableMappings, SELECT text,
''' typed row members); the column types follow the adapters' SqlParameters.
''' </summary>
<System.Serializable(), System.ComponentModel.DesignerCategoryAttribute("code"), System.ComponentModel.ToolboxItem(True), System.Xml.Serialization.XmlRootAttribute("dsAffPro")>
Partial Public Class dsAffPro
    Inherits System.Data.DataSet

    ''' <summary>
    ''' Holds the single table of this set. It is assigned only by the constructor and InitVars, and
    ''' the AffPro property returns it without looking it up by name.
    ''' </summary>
    Private tableAffPro As AffProDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsAffPro"
        Me.Namespace = "http://www.tempuri.org/dsAffPro.xsd"
        ' The same object is kept in the field and added to Tables. Its own constructor has
        ' already defined the three columns by this point.
        Me.tableAffPro = New AffProDataTable()
        MyBase.Tables.Add(Me.tableAffPro)
    End Sub

    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property AffPro() As AffProDataTable
        Get
            Return Me.tableAffPro
        End Get
    End Property

    ''' <summary>
    ''' The base clone builds the clone's tables through AffProDataTable.CreateInstance, so the
    ''' field left by the clone's constructor may not be the table now stored under "AffPro".
    ''' InitVars re-reads that table by name.
    ''' </summary>
    Public Overrides Function Clone() As System.Data.DataSet
        Dim cln As dsAffPro = CType(MyBase.Clone, dsAffPro)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        ' The field becomes Nothing when no table named "AffPro" exists. The cast throws
        ' InvalidCastException when a table of that name exists but is of another type.
        Me.tableAffPro = CType(MyBase.Tables("AffPro"), AffProDataTable)
    End Sub

    Public Delegate Sub AffProRowChangeEventHandler(ByVal sender As Object, ByVal e As AffProRowChangeEvent)

    <System.Serializable()>
    Partial Public Class AffProDataTable
        Inherits System.Data.DataTable
        Implements System.Collections.IEnumerable

        Public Sub New()
            MyBase.New("AffPro")
            ' Adding the columns in this order fixes the ItemArray positions used by AddAffProRow:
            ' 0 is AffProID, 1 is AffCode and 2 is ProfileID. No key, unique constraint or
            ' AllowDBNull restriction is set, so duplicate IDs and null values are accepted.
            Me.Columns.Add("AffProID", GetType(Integer))
            Me.Columns.Add("AffCode", GetType(String))
            Me.Columns.Add("ProfileID", GetType(Integer))
        End Sub

        Public ReadOnly Property AffProIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("AffProID")
            End Get
        End Property

        Public ReadOnly Property AffCodeColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("AffCode")
            End Get
        End Property

        Public ReadOnly Property ProfileIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ProfileID")
            End Get
        End Property

        <System.ComponentModel.Browsable(False)>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As AffProRow
            Get
                ' Throws IndexOutOfRangeException for an index outside 0 to Count - 1. The cast
                ' succeeds because NewRowFromBuilder makes every row of this table an AffProRow.
                Return CType(Me.Rows(index), AffProRow)
            End Get
        End Property

        Public Event AffProRowChanging As AffProRowChangeEventHandler
        Public Event AffProRowChanged As AffProRowChangeEventHandler
        Public Event AffProRowDeleting As AffProRowChangeEventHandler
        Public Event AffProRowDeleted As AffProRowChangeEventHandler

        Public Overloads Sub AddAffProRow(ByVal row As AffProRow)
            ' Rows.Add throws ArgumentException if the row already belongs to a table, so pass a
            ' fresh row from NewAffProRow.
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddAffProRow(ByVal AffProID As Integer, ByVal AffCode As String, ByVal ProfileID As Integer) As AffProRow
            Dim row As AffProRow = CType(Me.NewRow, AffProRow)
            ' Values are placed by position: AddAffProRow(5, "A1", 12) gives AffProID 5, AffCode
            ' "A1" and ProfileID 12.
            row.ItemArray = New Object() {AffProID, AffCode, ProfileID}
            Me.Rows.Add(row)
            Return row
        End Function

        Public Function NewAffProRow() As AffProRow
            ' The row stays detached, with every field DBNull, until it is passed to AddAffProRow.
            Return CType(Me.NewRow, AffProRow)
        End Function

        Public Sub RemoveAffProRow(ByVal row As AffProRow)
            ' Rows.Remove deletes the row and accepts that change in one step, so no Deleted row
            ' is left for an adapter update to send.
            Me.Rows.Remove(row)
        End Sub

        Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            ' Lets For Each run over the table itself, yielding its rows, each of which is an
            ' AffProRow.
            Return Me.Rows.GetEnumerator()
        End Function

        Protected Overrides Function CreateInstance() As System.Data.DataTable
            ' Clone and Copy create tables through this, so copies keep the typed class.
            Return New AffProDataTable()
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            ' Every row made by NewRow is created here, which is why the casts to AffProRow in
            ' this file hold.
            Return New AffProRow(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            Return GetType(AffProRow)
        End Function

        Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
            ' The base handler runs first, so untyped RowChanged subscribers are notified before
            ' AffProRowChanged is raised with the same row and action. The other three overrides
            ' follow the same order.
            MyBase.OnRowChanged(e)
            RaiseEvent AffProRowChanged(Me, New AffProRowChangeEvent(CType(e.Row, AffProRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent AffProRowChanging(Me, New AffProRowChangeEvent(CType(e.Row, AffProRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent AffProRowDeleted(Me, New AffProRowChangeEvent(CType(e.Row, AffProRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleting(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent AffProRowDeleting(Me, New AffProRowChangeEvent(CType(e.Row, AffProRow), e.Action))
        End Sub
    End Class

    Partial Public Class AffProRow
        Inherits System.Data.DataRow

        Private tableAffPro As AffProDataTable

        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' Cached once so that each property reaches its column object without a lookup by
            ' name.
            Me.tableAffPro = CType(Me.Table, AffProDataTable)
        End Sub

        Public Property AffProID() As Integer
            Get
                ' Reading a DBNull value throws InvalidCastException, so call IsAffProIDNull first
                ' when a row may lack an ID.
                Return CType(Me(Me.tableAffPro.AffProIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableAffPro.AffProIDColumn) = value
            End Set
        End Property

        Public Function IsAffProIDNull() As Boolean
            Return Me.IsNull(Me.tableAffPro.AffProIDColumn)
        End Function

        Public Sub SetAffProIDNull()
            ' Stores DBNull.Value. After this, IsAffProIDNull returns True and the AffProID getter
            ' throws.
            Me(Me.tableAffPro.AffProIDColumn) = System.Convert.DBNull
        End Sub

        Public Property AffCode() As String
            Get
                ' A DBNull AffCode makes this conversion throw rather than return Nothing, so test
                ' IsAffCodeNull before reading it.
                Return CType(Me(Me.tableAffPro.AffCodeColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableAffPro.AffCodeColumn) = value
            End Set
        End Property

        Public Function IsAffCodeNull() As Boolean
            Return Me.IsNull(Me.tableAffPro.AffCodeColumn)
        End Function

        Public Sub SetAffCodeNull()
            Me(Me.tableAffPro.AffCodeColumn) = System.Convert.DBNull
        End Sub

        Public Property ProfileID() As Integer
            Get
                ' Behaves like AffProID: a new row or one set by SetProfileIDNull throws here
                ' until a value is assigned.
                Return CType(Me(Me.tableAffPro.ProfileIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableAffPro.ProfileIDColumn) = value
            End Set
        End Property

        Public Function IsProfileIDNull() As Boolean
            Return Me.IsNull(Me.tableAffPro.ProfileIDColumn)
        End Function

        Public Sub SetProfileIDNull()
            Me(Me.tableAffPro.ProfileIDColumn) = System.Convert.DBNull
        End Sub
    End Class

    Public Class AffProRowChangeEvent
        Inherits System.EventArgs

        ''' <summary>
        ''' Both fields are set only in the constructor and exposed read-only, so handlers see the
        ''' row and action as they were when the event was raised.
        ''' </summary>
        Private eventRow As AffProRow
        Private eventAction As System.Data.DataRowAction

        Public Sub New(ByVal row As AffProRow, ByVal action As System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As AffProRow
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
