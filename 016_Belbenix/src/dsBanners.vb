''' <summary>
''' Typed DataSet dsBanners: Banners.
''' Tables and columns are those that frmBannerAds, frmProfilesMainWeb select and read (designer TableMappings, SELECT text,
''' typed row members); the column types follow the adapters' SqlParameters.
''' </summary>
<System.Serializable(), System.ComponentModel.DesignerCategoryAttribute("code"), System.ComponentModel.ToolboxItem(True), System.Xml.Serialization.XmlRootAttribute("dsBanners")>
Partial Public Class dsBanners
    Inherits System.Data.DataSet

    ''' <summary>
    ''' The one BannersDataTable created by the constructor and re-read by InitVars. The Banners
    ''' property returns this field directly, so it must stay in step with Tables.
    ''' </summary>
    Private tableBanners As BannersDataTable

    ''' <summary>
    ''' Names the DataSet and its XML namespace, then creates the Banners table and adds it to
    ''' Tables, so a new dsBanners starts with that table.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsBanners"
        Me.Namespace = "http://www.tempuri.org/dsBanners.xsd"
        Me.tableBanners = New BannersDataTable()
        MyBase.Tables.Add(Me.tableBanners)
    End Sub

    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property Banners() As BannersDataTable
        Get
            Return Me.tableBanners
        End Get
    End Property

    ''' <summary>
    ''' MyBase.Clone copies the schema without rows into a new dsBanners. InitVars then rebinds the
    ''' field to the clone's own Banners table, so the clone's Banners property does not return the
    ''' original's table.
    ''' </summary>
    Public Overrides Function Clone() As System.Data.DataSet
        Dim cln As dsBanners = CType(MyBase.Clone, dsBanners)
        cln.InitVars()
        Return cln
    End Function

    ''' <summary>
    ''' Looks the table up by the name "Banners". A missing table leaves the field Nothing, and a
    ''' table of another type makes the CType throw.
    ''' </summary>
    Friend Sub InitVars()
        Me.tableBanners = CType(MyBase.Tables("Banners"), BannersDataTable)
    End Sub

    ''' <summary>
    ''' Signature for the four typed row events of BannersDataTable; handlers receive a BannersRow
    ''' and the DataRowAction.
    ''' </summary>
    Public Delegate Sub BannersRowChangeEventHandler(ByVal sender As Object, ByVal e As BannersRowChangeEvent)

    <System.Serializable()>
    Partial Public Class BannersDataTable
        Inherits System.Data.DataTable
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' AddBannersRow's ItemArray follows this column order: 0 BannerID, 1 ProfileID, 2
        ''' ImageURl, 3 NavigateURL, 4 AlternateText, 5 Keyword, 6 DisplayStartDate, 7
        ''' DisplayEndDate, 8 DateCreated, 9 DateChanged, 10 ChangedBY, 11 Target, 12 BannerName. No
        ''' primary key or AllowDBNull rule is set, so every column takes DBNull and duplicate
        ''' BannerID values are accepted.
        ''' </summary>
        Public Sub New()
            MyBase.New("Banners")
            Me.Columns.Add("BannerID", GetType(Integer))
            Me.Columns.Add("ProfileID", GetType(Integer))
            Me.Columns.Add("ImageURl", GetType(String))
            Me.Columns.Add("NavigateURL", GetType(String))
            Me.Columns.Add("AlternateText", GetType(String))
            Me.Columns.Add("Keyword", GetType(String))
            Me.Columns.Add("DisplayStartDate", GetType(Date))
            Me.Columns.Add("DisplayEndDate", GetType(Date))
            Me.Columns.Add("DateCreated", GetType(Date))
            Me.Columns.Add("DateChanged", GetType(Date))
            Me.Columns.Add("ChangedBY", GetType(String))
            Me.Columns.Add("Target", GetType(String))
            Me.Columns.Add("BannerName", GetType(String))
        End Sub

        ''' <summary>
        ''' Every column property finds its column by the same string the constructor used, on every
        ''' call. If the two strings differ, the property returns Nothing and the row accessors that
        ''' use it fail.
        ''' </summary>
        Public ReadOnly Property BannerIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("BannerID")
            End Get
        End Property

        Public ReadOnly Property ProfileIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ProfileID")
            End Get
        End Property

        ''' <summary>
        ''' The column is named ImageURl, with a lower-case final letter, and both the constructor
        ''' and this lookup use that exact spelling.
        ''' </summary>
        Public ReadOnly Property ImageURlColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ImageURl")
            End Get
        End Property

        Public ReadOnly Property NavigateURLColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("NavigateURL")
            End Get
        End Property

        Public ReadOnly Property AlternateTextColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("AlternateText")
            End Get
        End Property

        Public ReadOnly Property KeywordColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Keyword")
            End Get
        End Property

        ''' <summary>
        ''' No constraint links the two display dates, so a row whose end date falls before its
        ''' start date is accepted.
        ''' </summary>
        Public ReadOnly Property DisplayStartDateColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("DisplayStartDate")
            End Get
        End Property

        Public ReadOnly Property DisplayEndDateColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("DisplayEndDate")
            End Get
        End Property

        Public ReadOnly Property DateCreatedColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("DateCreated")
            End Get
        End Property

        Public ReadOnly Property DateChangedColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("DateChanged")
            End Get
        End Property

        Public ReadOnly Property ChangedBYColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ChangedBY")
            End Get
        End Property

        Public ReadOnly Property TargetColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Target")
            End Get
        End Property

        Public ReadOnly Property BannerNameColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("BannerName")
            End Get
        End Property

        ''' <summary>
        ''' Counts every entry of Rows, including rows marked deleted until their changes are
        ''' accepted.
        ''' </summary>
        <System.ComponentModel.Browsable(False)>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' An index outside 0 to Count - 1 throws from Rows. The cast holds because
        ''' NewRowFromBuilder makes every row here a BannersRow.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As BannersRow
            Get
                Return CType(Me.Rows(index), BannersRow)
            End Get
        End Property

        Public Event BannersRowChanging As BannersRowChangeEventHandler
        Public Event BannersRowChanged As BannersRowChangeEventHandler
        Public Event BannersRowDeleting As BannersRowChangeEventHandler
        Public Event BannersRowDeleted As BannersRowChangeEventHandler

        ''' <summary>
        ''' Adding raises the Changing and Changed events with action Add. The row must not already
        ''' belong to another table.
        ''' </summary>
        Public Overloads Sub AddBannersRow(ByVal row As BannersRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Assigns values in column order through ItemArray. For example, (7, 3, "a.png", ...)
        ''' stores 7 as BannerID and 3 as ProfileID. Swapping those two Integer arguments compiles
        ''' but fills the wrong columns, and the four Date arguments can be swapped just as
        ''' silently.
        ''' </summary>
        Public Overloads Function AddBannersRow(ByVal BannerID As Integer, ByVal ProfileID As Integer, ByVal ImageURl As String, ByVal NavigateURL As String, ByVal AlternateText As String, ByVal Keyword As String, ByVal DisplayStartDate As Date, ByVal DisplayEndDate As Date, ByVal DateCreated As Date, ByVal DateChanged As Date, ByVal ChangedBY As String, ByVal Target As String, ByVal BannerName As String) As BannersRow
            Dim row As BannersRow = CType(Me.NewRow, BannersRow)
            row.ItemArray = New Object() {BannerID, ProfileID, ImageURl, NavigateURL, AlternateText, Keyword, DisplayStartDate, DisplayEndDate, DateCreated, DateChanged, ChangedBY, Target, BannerName}
            Me.Rows.Add(row)
            Return row
        End Function

        ''' <summary>
        ''' Returns a detached row with this table's columns. It joins the table only when passed to
        ''' AddBannersRow or Rows.Add.
        ''' </summary>
        Public Function NewBannersRow() As BannersRow
            Return CType(Me.NewRow, BannersRow)
        End Function

        ''' <summary>
        ''' Rows.Remove detaches the row outright instead of marking it deleted, so no later save
        ''' can see that it was removed.
        ''' </summary>
        Public Sub RemoveBannersRow(ByVal row As BannersRow)
            Me.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' Enumerates the untyped rows of Rows, deleted ones included. Reading a deleted row's
        ''' values throws, so callers that iterate should check RowState.
        ''' </summary>
        Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator()
        End Function

        ''' <summary>
        ''' Clone and copy of this table go through CreateInstance, so this override keeps copies
        ''' typed as BannersDataTable with all thirteen columns.
        ''' </summary>
        Protected Overrides Function CreateInstance() As System.Data.DataTable
            Return New BannersDataTable()
        End Function

        ''' <summary>
        ''' Every row built by NewRow passes through here, which is why the casts to BannersRow in
        ''' this class hold.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New BannersRow(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            Return GetType(BannersRow)
        End Function

        ''' <summary>
        ''' The base method raises the untyped event first, then the typed event fires with the same
        ''' row and action. The other three overrides keep this order.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent BannersRowChanged(Me, New BannersRowChangeEvent(CType(e.Row, BannersRow), e.Action))
        End Sub

        ''' <summary>
        ''' An exception thrown from a Changing or Deleting handler propagates out of the call that
        ''' made the change.
        ''' </summary>
        Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent BannersRowChanging(Me, New BannersRowChangeEvent(CType(e.Row, BannersRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent BannersRowDeleted(Me, New BannersRowChangeEvent(CType(e.Row, BannersRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleting(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent BannersRowDeleting(Me, New BannersRowChangeEvent(CType(e.Row, BannersRow), e.Action))
        End Sub
    End Class

    Partial Public Class BannersRow
        Inherits System.Data.DataRow

        ''' <summary>
        ''' Captured in the constructor from Me.Table, so every accessor reaches its DataColumn
        ''' through the typed table.
        ''' </summary>
        Private tableBanners As BannersDataTable

        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableBanners = CType(Me.Table, BannersDataTable)
        End Sub

        ''' <summary>
        ''' The getter casts the stored value, so reading DBNull throws InvalidCastException. Call
        ''' IsBannerIDNull first.
        ''' </summary>
        Public Property BannerID() As Integer
            Get
                Return CType(Me(Me.tableBanners.BannerIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                ' Assigning Nothing to this Integer property stores 0. Use SetBannerIDNull to
                ' store DBNull instead.
                Me(Me.tableBanners.BannerIDColumn) = value
            End Set
        End Property

        Public Function IsBannerIDNull() As Boolean
            Return Me.IsNull(Me.tableBanners.BannerIDColumn)
        End Function

        Public Sub SetBannerIDNull()
            Me(Me.tableBanners.BannerIDColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Like BannerID, this reads and writes a plain Integer. A DBNull field throws on read, so
        ''' check IsProfileIDNull first.
        ''' </summary>
        Public Property ProfileID() As Integer
            Get
                Return CType(Me(Me.tableBanners.ProfileIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableBanners.ProfileIDColumn) = value
            End Set
        End Property

        Public Function IsProfileIDNull() As Boolean
            Return Me.IsNull(Me.tableBanners.ProfileIDColumn)
        End Function

        Public Sub SetProfileIDNull()
            Me(Me.tableBanners.ProfileIDColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' The getter throws on DBNull, so check IsImageURlNull first; SetImageURlNull is the way
        ''' to clear the field.
        ''' </summary>
        Public Property ImageURl() As String
            Get
                Return CType(Me(Me.tableBanners.ImageURlColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableBanners.ImageURlColumn) = value
            End Set
        End Property

        Public Function IsImageURlNull() As Boolean
            Return Me.IsNull(Me.tableBanners.ImageURlColumn)
        End Function

        Public Sub SetImageURlNull()
            Me(Me.tableBanners.ImageURlColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Reading throws when the field holds DBNull, so check IsNavigateURLNull before reading.
        ''' </summary>
        Public Property NavigateURL() As String
            Get
                Return CType(Me(Me.tableBanners.NavigateURLColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableBanners.NavigateURLColumn) = value
            End Set
        End Property

        Public Function IsNavigateURLNull() As Boolean
            Return Me.IsNull(Me.tableBanners.NavigateURLColumn)
        End Function

        Public Sub SetNavigateURLNull()
            Me(Me.tableBanners.NavigateURLColumn) = System.Convert.DBNull
        End Sub

        Public Property AlternateText() As String
            Get
                Return CType(Me(Me.tableBanners.AlternateTextColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableBanners.AlternateTextColumn) = value
            End Set
        End Property

        Public Function IsAlternateTextNull() As Boolean
            Return Me.IsNull(Me.tableBanners.AlternateTextColumn)
        End Function

        Public Sub SetAlternateTextNull()
            Me(Me.tableBanners.AlternateTextColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' The getter casts the stored value to String, so a DBNull field throws on read.
        ''' </summary>
        Public Property Keyword() As String
            Get
                Return CType(Me(Me.tableBanners.KeywordColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableBanners.KeywordColumn) = value
            End Set
        End Property

        Public Function IsKeywordNull() As Boolean
            Return Me.IsNull(Me.tableBanners.KeywordColumn)
        End Function

        Public Sub SetKeywordNull()
            Me(Me.tableBanners.KeywordColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Reading throws when the field holds DBNull. Assigning Nothing to this Date property
        ''' stores the default Date value, not DBNull, so use SetDisplayStartDateNull to clear it.
        ''' </summary>
        Public Property DisplayStartDate() As Date
            Get
                Return CType(Me(Me.tableBanners.DisplayStartDateColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableBanners.DisplayStartDateColumn) = value
            End Set
        End Property

        Public Function IsDisplayStartDateNull() As Boolean
            Return Me.IsNull(Me.tableBanners.DisplayStartDateColumn)
        End Function

        Public Sub SetDisplayStartDateNull()
            Me(Me.tableBanners.DisplayStartDateColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Same rules as DisplayStartDate: check IsDisplayEndDateNull before reading, and clear the
        ''' field with SetDisplayEndDateNull.
        ''' </summary>
        Public Property DisplayEndDate() As Date
            Get
                Return CType(Me(Me.tableBanners.DisplayEndDateColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableBanners.DisplayEndDateColumn) = value
            End Set
        End Property

        Public Function IsDisplayEndDateNull() As Boolean
            Return Me.IsNull(Me.tableBanners.DisplayEndDateColumn)
        End Function

        Public Sub SetDisplayEndDateNull()
            Me(Me.tableBanners.DisplayEndDateColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Nothing in this class fills DateCreated or DateChanged automatically; callers must set
        ''' them, and reading either one while it holds DBNull throws.
        ''' </summary>
        Public Property DateCreated() As Date
            Get
                Return CType(Me(Me.tableBanners.DateCreatedColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableBanners.DateCreatedColumn) = value
            End Set
        End Property

        Public Function IsDateCreatedNull() As Boolean
            Return Me.IsNull(Me.tableBanners.DateCreatedColumn)
        End Function

        Public Sub SetDateCreatedNull()
            Me(Me.tableBanners.DateCreatedColumn) = System.Convert.DBNull
        End Sub

        Public Property DateChanged() As Date
            Get
                Return CType(Me(Me.tableBanners.DateChangedColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableBanners.DateChangedColumn) = value
            End Set
        End Property

        Public Function IsDateChangedNull() As Boolean
            Return Me.IsNull(Me.tableBanners.DateChangedColumn)
        End Function

        Public Sub SetDateChangedNull()
            Me(Me.tableBanners.DateChangedColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Holds whatever string the caller stores; reading it while it holds DBNull throws.
        ''' </summary>
        Public Property ChangedBY() As String
            Get
                Return CType(Me(Me.tableBanners.ChangedBYColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableBanners.ChangedBYColumn) = value
            End Set
        End Property

        Public Function IsChangedBYNull() As Boolean
            Return Me.IsNull(Me.tableBanners.ChangedBYColumn)
        End Function

        Public Sub SetChangedBYNull()
            Me(Me.tableBanners.ChangedBYColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' The getter throws for DBNull, so check IsTargetNull first.
        ''' </summary>
        Public Property Target() As String
            Get
                Return CType(Me(Me.tableBanners.TargetColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableBanners.TargetColumn) = value
            End Set
        End Property

        Public Function IsTargetNull() As Boolean
            Return Me.IsNull(Me.tableBanners.TargetColumn)
        End Function

        Public Sub SetTargetNull()
            Me(Me.tableBanners.TargetColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Reading throws when the field holds DBNull, so check IsBannerNameNull first;
        ''' SetBannerNameNull stores DBNull.
        ''' </summary>
        Public Property BannerName() As String
            Get
                Return CType(Me(Me.tableBanners.BannerNameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableBanners.BannerNameColumn) = value
            End Set
        End Property

        Public Function IsBannerNameNull() As Boolean
            Return Me.IsNull(Me.tableBanners.BannerNameColumn)
        End Function

        Public Sub SetBannerNameNull()
            Me(Me.tableBanners.BannerNameColumn) = System.Convert.DBNull
        End Sub
    End Class

    ''' <summary>
    ''' Event arguments that pair a BannersRow with its action. The class keeps a reference to the
    ''' live row, so reading Row later returns the row's current values.
    ''' </summary>
    Public Class BannersRowChangeEvent
        Inherits System.EventArgs

        Private eventRow As BannersRow
        Private eventAction As System.Data.DataRowAction

        Public Sub New(ByVal row As BannersRow, ByVal action As System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As BannersRow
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
