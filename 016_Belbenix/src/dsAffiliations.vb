''' <summary>
''' Typed DataSet dsAffiliations: Affiliation.
''' Tables and columns are those that WCExternalService, frmProfilesMain select and read (designer TableMappings, SELECT text,
''' typed row members); the column types follow the adapters' SqlParameters.
''' </summary>
<System.Serializable(), System.ComponentModel.DesignerCategoryAttribute("code"), System.ComponentModel.ToolboxItem(True), System.Xml.Serialization.XmlRootAttribute("dsAffiliations")>
Partial Public Class dsAffiliations
    Inherits System.Data.DataSet

    ''' <summary>
    ''' Holds the one table of this set. The Affiliation property returns it directly, so it must
    ''' match Tables("Affiliation"), which is why Clone calls InitVars.
    ''' </summary>
    Private tableAffiliation As AffiliationDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsAffiliations"
        Me.Namespace = "http://www.tempuri.org/dsAffiliations.xsd"
        ' Constructing the table defines its four columns. Adding it here registers it under the
        ' name "Affiliation", the key that InitVars looks up.
        Me.tableAffiliation = New AffiliationDataTable()
        MyBase.Tables.Add(Me.tableAffiliation)
    End Sub

    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property Affiliation() As AffiliationDataTable
        Get
            Return Me.tableAffiliation
        End Get
    End Property

    Public Overrides Function Clone() As System.Data.DataSet
        ' The clone holds tables rebuilt through AffiliationDataTable.CreateInstance. InitVars
        ' then points the clone's field at the table the clone actually contains, not one made by
        ' its constructor.
        Dim cln As dsAffiliations = CType(MyBase.Clone, dsAffiliations)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        ' Yields Nothing when no table of that name exists. Throws InvalidCastException when the
        ' table exists but is not an AffiliationDataTable.
        Me.tableAffiliation = CType(MyBase.Tables("Affiliation"), AffiliationDataTable)
    End Sub

    Public Delegate Sub AffiliationRowChangeEventHandler(ByVal sender As Object, ByVal e As AffiliationRowChangeEvent)

    <System.Serializable()>
    Partial Public Class AffiliationDataTable
        Inherits System.Data.DataTable
        Implements System.Collections.IEnumerable

        Public Sub New()
            MyBase.New("Affiliation")
            ' Positions 0 to 3 (AffID, AffCode, Descr, PublicDisplay) are the order
            ' AddAffiliationRow relies on. Reordering these lines would put values in the wrong
            ' columns or make them fail conversion. No primary key or null restriction is defined.
            Me.Columns.Add("AffID", GetType(Integer))
            Me.Columns.Add("AffCode", GetType(String))
            Me.Columns.Add("Descr", GetType(String))
            Me.Columns.Add("PublicDisplay", GetType(Boolean))
        End Sub

        Public ReadOnly Property AffIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("AffID")
            End Get
        End Property

        Public ReadOnly Property AffCodeColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("AffCode")
            End Get
        End Property

        Public ReadOnly Property DescrColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Descr")
            End Get
        End Property

        Public ReadOnly Property PublicDisplayColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("PublicDisplay")
            End Get
        End Property

        <System.ComponentModel.Browsable(False)>
        Public ReadOnly Property Count() As Integer
            Get
                ' Mirrors Rows.Count. It is zero for an empty table, and then Item throws for
                ' every index.
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As AffiliationRow
            Get
                ' Indexes rows by position in Rows, not by AffID, and throws
                ' IndexOutOfRangeException outside 0 to Count - 1.
                Return CType(Me.Rows(index), AffiliationRow)
            End Get
        End Property

        Public Event AffiliationRowChanging As AffiliationRowChangeEventHandler
        Public Event AffiliationRowChanged As AffiliationRowChangeEventHandler
        Public Event AffiliationRowDeleting As AffiliationRowChangeEventHandler
        Public Event AffiliationRowDeleted As AffiliationRowChangeEventHandler

        Public Overloads Sub AddAffiliationRow(ByVal row As AffiliationRow)
            ' The row must be detached and come from NewAffiliationRow. Rows.Add throws
            ' ArgumentException for a row already in a table.
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddAffiliationRow(ByVal AffID As Integer, ByVal AffCode As String, ByVal Descr As String, ByVal PublicDisplay As Boolean) As AffiliationRow
            Dim row As AffiliationRow = CType(Me.NewRow, AffiliationRow)
            ' AddAffiliationRow(3, "A7", "Sample", True) stores AffID 3, AffCode "A7", Descr
            ' "Sample" and PublicDisplay True. It then appends the row, which raises the changing
            ' and changed events with the Add action.
            row.ItemArray = New Object() {AffID, AffCode, Descr, PublicDisplay}
            Me.Rows.Add(row)
            Return row
        End Function

        Public Function NewAffiliationRow() As AffiliationRow
            ' The new row is detached, and every column is DBNull until a value is set and the row
            ' is added.
            Return CType(Me.NewRow, AffiliationRow)
        End Function

        Public Sub RemoveAffiliationRow(ByVal row As AffiliationRow)
            ' Removal takes effect at once and is accepted, unlike Delete, so the row leaves Rows
            ' and no Deleted state remains for a later adapter update.
            Me.Rows.Remove(row)
        End Sub

        Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            ' Lets For Each run directly over the table, yielding AffiliationRow objects typed as
            ' Object.
            Return Me.Rows.GetEnumerator()
        End Function

        Protected Overrides Function CreateInstance() As System.Data.DataTable
            ' Used whenever the table or its set is cloned or copied, so the copy is still an
            ' AffiliationDataTable.
            Return New AffiliationDataTable()
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            ' Each new row is built here, which makes every CType of a row from this table to
            ' AffiliationRow succeed.
            Return New AffiliationRow(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            ' Reports the row class to the base DataTable, which uses it when it creates arrays of
            ' this table's rows.
            Return GetType(AffiliationRow)
        End Function

        Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            ' Base processing runs before the typed event, so typed handlers fire after the
            ' untyped RowChanged subscribers and receive the row and action wrapped in an
            ' AffiliationRowChangeEvent.
            RaiseEvent AffiliationRowChanged(Me, New AffiliationRowChangeEvent(CType(e.Row, AffiliationRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            ' Uses the same order as OnRowChanged: the base RowChanging logic first, then
            ' AffiliationRowChanging for the same row and action.
            RaiseEvent AffiliationRowChanging(Me, New AffiliationRowChangeEvent(CType(e.Row, AffiliationRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent AffiliationRowDeleted(Me, New AffiliationRowChangeEvent(CType(e.Row, AffiliationRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleting(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent AffiliationRowDeleting(Me, New AffiliationRowChangeEvent(CType(e.Row, AffiliationRow), e.Action))
        End Sub
    End Class

    Partial Public Class AffiliationRow
        Inherits System.Data.DataRow

        Private tableAffiliation As AffiliationDataTable

        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' The owning table is fixed when the row is built, so the column properties below
            ' always resolve against that table's columns.
            Me.tableAffiliation = CType(Me.Table, AffiliationDataTable)
        End Sub

        Public Property AffID() As Integer
            Get
                ' An AffID that is DBNull, as on a fresh row, makes this conversion throw
                ' InvalidCastException. Check IsAffIDNull first.
                Return CType(Me(Me.tableAffiliation.AffIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableAffiliation.AffIDColumn) = value
            End Set
        End Property

        Public Function IsAffIDNull() As Boolean
            Return Me.IsNull(Me.tableAffiliation.AffIDColumn)
        End Function

        Public Sub SetAffIDNull()
            Me(Me.tableAffiliation.AffIDColumn) = System.Convert.DBNull
        End Sub

        Public Property AffCode() As String
            Get
                Return CType(Me(Me.tableAffiliation.AffCodeColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableAffiliation.AffCodeColumn) = value
            End Set
        End Property

        Public Function IsAffCodeNull() As Boolean
            Return Me.IsNull(Me.tableAffiliation.AffCodeColumn)
        End Function

        Public Sub SetAffCodeNull()
            Me(Me.tableAffiliation.AffCodeColumn) = System.Convert.DBNull
        End Sub

        Public Property Descr() As String
            Get
                ' Descr is nullable like AffCode. Reading it while DBNull throws rather than
                ' returning Nothing or an empty string.
                Return CType(Me(Me.tableAffiliation.DescrColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableAffiliation.DescrColumn) = value
            End Set
        End Property

        Public Function IsDescrNull() As Boolean
            Return Me.IsNull(Me.tableAffiliation.DescrColumn)
        End Function

        Public Sub SetDescrNull()
            Me(Me.tableAffiliation.DescrColumn) = System.Convert.DBNull
        End Sub

        Public Property PublicDisplay() As Boolean
            Get
                ' PublicDisplay has no default value, so on a newly created row this conversion
                ' throws. Assign it, or check IsPublicDisplayNull, before reading.
                Return CType(Me(Me.tableAffiliation.PublicDisplayColumn), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableAffiliation.PublicDisplayColumn) = value
            End Set
        End Property

        Public Function IsPublicDisplayNull() As Boolean
            Return Me.IsNull(Me.tableAffiliation.PublicDisplayColumn)
        End Function

        Public Sub SetPublicDisplayNull()
            ' After this, IsPublicDisplayNull returns True and the PublicDisplay getter throws
            ' until a Boolean is stored again.
            Me(Me.tableAffiliation.PublicDisplayColumn) = System.Convert.DBNull
        End Sub
    End Class

    Public Class AffiliationRowChangeEvent
        Inherits System.EventArgs

        ''' <summary>
        ''' Set once in the constructor and only read afterwards, so the row and action stay as they
        ''' were when the event was raised.
        ''' </summary>
        Private eventRow As AffiliationRow
        Private eventAction As System.Data.DataRowAction

        Public Sub New(ByVal row As AffiliationRow, ByVal action As System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As AffiliationRow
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
