''' <summary>
''' Typed DataSet dsWebContentSelect: WebContent.
''' Tables and columns are those that frmTemplateManager2, frmURLDialogPicker, frmWebContentBrowser select and read (designer TableMappings, SELECT text,
''' typed row members); the column types follow the adapters' SqlParameters.
''' </summary>
<System.Serializable(), System.ComponentModel.DesignerCategoryAttribute("code"), System.ComponentModel.ToolboxItem(True), System.Xml.Serialization.XmlRootAttribute("dsWebContentSelect")>
Partial Public Class dsWebContentSelect
    Inherits System.Data.DataSet

    ''' <summary>
    ''' Typed reference to the WebContent table. Each typed row accessor reaches its column through
    ''' this table's column properties.
    ''' </summary>
    Private tableWebContent As WebContentDataTable

    Public Sub New()
        MyBase.New()
        ' DataSetName and Namespace name the root element and namespace of this DataSet's XML.
        Me.DataSetName = "dsWebContentSelect"
        Me.Namespace = "http://www.tempuri.org/dsWebContentSelect.xsd"
        Me.tableWebContent = New WebContentDataTable()
        ' Adding the table to Tables lets merges, XML reads and InitVars find it under the name
        ' "WebContent".
        MyBase.Tables.Add(Me.tableWebContent)
    End Sub

    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property WebContent() As WebContentDataTable
        Get
            Return Me.tableWebContent
        End Get
    End Property

    Public Overrides Function Clone() As System.Data.DataSet
        ' The base Clone copies the schema into a new instance, which can leave tableWebContent on
        ' a table other than the clone's. InitVars re-reads it by name so the clone's WebContent
        ' property returns the clone's own table.
        Dim cln As dsWebContentSelect = CType(MyBase.Clone, dsWebContentSelect)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        ' If no table is named "WebContent" the field becomes Nothing and every typed row accessor
        ' then fails. An untyped table with that name makes CType throw InvalidCastException.
        Me.tableWebContent = CType(MyBase.Tables("WebContent"), WebContentDataTable)
    End Sub

    Public Delegate Sub WebContentRowChangeEventHandler(ByVal sender As Object, ByVal e As WebContentRowChangeEvent)

    <System.Serializable()>
    Partial Public Class WebContentDataTable
        Inherits System.Data.DataTable
        Implements System.Collections.IEnumerable

        Public Sub New()
            MyBase.New("WebContent")
            ' The order of these 24 Columns.Add calls fixes each ordinal: ProfileName is 0,
            ' ContentID 2, ContentTypeID 7, ProfileID 11 and ReportName 23. The ItemArray in
            ' AddWebContentRow relies on this order, so inserting or moving a column here also
            ' means reordering that array.
            Me.Columns.Add("ProfileName", GetType(String))
            Me.Columns.Add("ApprovedByName", GetType(String))
            Me.Columns.Add("ContentID", GetType(Integer))
            Me.Columns.Add("ContentTitle", GetType(String))
            Me.Columns.Add("ContentDescr", GetType(String))
            Me.Columns.Add("ContentFormat", GetType(String))
            Me.Columns.Add("FileType", GetType(String))
            Me.Columns.Add("ContentTypeID", GetType(Integer))
            Me.Columns.Add("ContentFile", GetType(String))
            Me.Columns.Add("HTML", GetType(String))
            Me.Columns.Add("ReferralType", GetType(String))
            Me.Columns.Add("ProfileID", GetType(Integer))
            ' Expires and DateExpires are stored independently, and nothing in this class checks
            ' one against the other.
            Me.Columns.Add("Expires", GetType(Boolean))
            Me.Columns.Add("DateExpires", GetType(Date))
            Me.Columns.Add("Approved", GetType(Boolean))
            Me.Columns.Add("ApprovedBy", GetType(String))
            Me.Columns.Add("ApprovedDate", GetType(Date))
            Me.Columns.Add("RestrictForMembersOnly", GetType(Boolean))
            ' RestrcitForAffiliations is spelled this way in the column, its column property and
            ' its row accessors alike. Renaming one without the others breaks the lookup by name.
            Me.Columns.Add("RestrcitForAffiliations", GetType(String))
            Me.Columns.Add("MenuText", GetType(String))
            Me.Columns.Add("MetaKeywords", GetType(String))
            Me.Columns.Add("MetaDescription", GetType(String))
            Me.Columns.Add("PageTitle", GetType(String))
            Me.Columns.Add("ReportName", GetType(String))
        End Sub

        Public ReadOnly Property ProfileNameColumn() As System.Data.DataColumn
            Get
                ' Each column property looks its column up by name on every call. If a name here
                ' stops matching the constructor, the lookup returns Nothing and the row accessor
                ' using it fails.
                Return Me.Columns("ProfileName")
            End Get
        End Property

        Public ReadOnly Property ApprovedByNameColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ApprovedByName")
            End Get
        End Property

        Public ReadOnly Property ContentIDColumn() As System.Data.DataColumn
            Get
                ' ContentID is an Integer column with no key or uniqueness constraint here, so
                ' duplicate or null IDs are accepted in this table.
                Return Me.Columns("ContentID")
            End Get
        End Property

        Public ReadOnly Property ContentTitleColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ContentTitle")
            End Get
        End Property

        Public ReadOnly Property ContentDescrColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ContentDescr")
            End Get
        End Property

        Public ReadOnly Property ContentFormatColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ContentFormat")
            End Get
        End Property

        Public ReadOnly Property FileTypeColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("FileType")
            End Get
        End Property

        Public ReadOnly Property ContentTypeIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ContentTypeID")
            End Get
        End Property

        Public ReadOnly Property ContentFileColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ContentFile")
            End Get
        End Property

        Public ReadOnly Property HTMLColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("HTML")
            End Get
        End Property

        Public ReadOnly Property ReferralTypeColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ReferralType")
            End Get
        End Property

        Public ReadOnly Property ProfileIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ProfileID")
            End Get
        End Property

        Public ReadOnly Property ExpiresColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Expires")
            End Get
        End Property

        Public ReadOnly Property DateExpiresColumn() As System.Data.DataColumn
            Get
                ' DateExpires is a Date column whose accessors below treat DBNull as separate from
                ' any Date value.
                Return Me.Columns("DateExpires")
            End Get
        End Property

        Public ReadOnly Property ApprovedColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Approved")
            End Get
        End Property

        Public ReadOnly Property ApprovedByColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ApprovedBy")
            End Get
        End Property

        Public ReadOnly Property ApprovedDateColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ApprovedDate")
            End Get
        End Property

        Public ReadOnly Property RestrictForMembersOnlyColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("RestrictForMembersOnly")
            End Get
        End Property

        Public ReadOnly Property RestrcitForAffiliationsColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("RestrcitForAffiliations")
            End Get
        End Property

        Public ReadOnly Property MenuTextColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("MenuText")
            End Get
        End Property

        Public ReadOnly Property MetaKeywordsColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("MetaKeywords")
            End Get
        End Property

        Public ReadOnly Property MetaDescriptionColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("MetaDescription")
            End Get
        End Property

        Public ReadOnly Property PageTitleColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("PageTitle")
            End Get
        End Property

        Public ReadOnly Property ReportNameColumn() As System.Data.DataColumn
            Get
                ' ReportName is the last column, ordinal 23, matching the last element of the
                ' ItemArray in AddWebContentRow.
                Return Me.Columns("ReportName")
            End Get
        End Property

        <System.ComponentModel.Browsable(False)>
        Public ReadOnly Property Count() As Integer
            Get
                ' Count is the number of rows in Rows, including any still in the Deleted state.
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As WebContentRow
            Get
                ' Rows(index) throws IndexOutOfRangeException outside 0 to Count - 1. The cast
                ' holds because NewRowFromBuilder builds every row as a WebContentRow.
                Return CType(Me.Rows(index), WebContentRow)
            End Get
        End Property

        Public Event WebContentRowChanging As WebContentRowChangeEventHandler
        Public Event WebContentRowChanged As WebContentRowChangeEventHandler
        Public Event WebContentRowDeleting As WebContentRowChangeEventHandler
        Public Event WebContentRowDeleted As WebContentRowChangeEventHandler

        Public Overloads Sub AddWebContentRow(ByVal row As WebContentRow)
            ' Rows.Add throws ArgumentException for a row already in a table or made by another
            ' table.
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddWebContentRow(ByVal ProfileName As String, ByVal ApprovedByName As String, ByVal ContentID As Integer, ByVal ContentTitle As String, ByVal ContentDescr As String, ByVal ContentFormat As String, ByVal FileType As String, ByVal ContentTypeID As Integer, ByVal ContentFile As String, ByVal HTML As String, ByVal ReferralType As String, ByVal ProfileID As Integer, ByVal Expires As Boolean, ByVal DateExpires As Date, ByVal Approved As Boolean, ByVal ApprovedBy As String, ByVal ApprovedDate As Date, ByVal RestrictForMembersOnly As Boolean, ByVal RestrcitForAffiliations As String, ByVal MenuText As String, ByVal MetaKeywords As String, ByVal MetaDescription As String, ByVal PageTitle As String, ByVal ReportName As String) As WebContentRow
            ' NewRow returns a detached WebContentRow built through NewRowFromBuilder, so this
            ' cast holds.
            Dim row As WebContentRow = CType(Me.NewRow, WebContentRow)
            ' ItemArray assigns by position, so the 24 arguments must follow the constructor's
            ' column order. For example, ContentID lands in ordinal 2. The Integer, Boolean and
            ' Date parameters cannot carry DBNull, so those columns need the SetXNull methods
            ' after the row is added.
            row.ItemArray = New Object() {ProfileName, ApprovedByName, ContentID, ContentTitle, ContentDescr, ContentFormat, FileType, ContentTypeID, ContentFile, HTML, ReferralType, ProfileID, Expires, DateExpires, Approved, ApprovedBy, ApprovedDate, RestrictForMembersOnly, RestrcitForAffiliations, MenuText, MetaKeywords, MetaDescription, PageTitle, ReportName}
            Me.Rows.Add(row)
            ' The returned row is already in Rows, with RowState Added until AcceptChanges.
            Return row
        End Function

        Public Function NewWebContentRow() As WebContentRow
            ' Use this instead of the long AddWebContentRow overload when some columns should stay
            ' null. Fill the row, then add it with the one-argument AddWebContentRow.
            Return CType(Me.NewRow, WebContentRow)
        End Function

        Public Sub RemoveWebContentRow(ByVal row As WebContentRow)
            ' Rows.Remove drops the row at once rather than marking it Deleted, so no delete
            ' reaches an adapter update.
            Me.Rows.Remove(row)
        End Sub

        Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator()
        End Function

        Protected Overrides Function CreateInstance() As System.Data.DataTable
            ' DataTable.Clone and Copy call this, so copies keep all 24 columns and the typed row
            ' class.
            Return New WebContentDataTable()
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            ' Every row this table creates passes through here, which is what makes the
            ' WebContentRow casts in Item and NewWebContentRow hold.
            Return New WebContentRow(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            ' Tells DataTable which row class to use when it builds typed row arrays, such as the
            ' result of Select.
            Return GetType(WebContentRow)
        End Function

        Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            ' Base handler first, then the typed event carrying the cast row and the same
            ' DataRowAction. The Changing, Deleted and Deleting overrides keep this order.
            RaiseEvent WebContentRowChanged(Me, New WebContentRowChangeEvent(CType(e.Row, WebContentRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            ' Changing fires before the new values are applied, so an exception from a handler
            ' propagates out of the edit that raised it.
            RaiseEvent WebContentRowChanging(Me, New WebContentRowChangeEvent(CType(e.Row, WebContentRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent WebContentRowDeleted(Me, New WebContentRowChangeEvent(CType(e.Row, WebContentRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleting(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent WebContentRowDeleting(Me, New WebContentRowChangeEvent(CType(e.Row, WebContentRow), e.Action))
        End Sub
    End Class

    Partial Public Class WebContentRow
        Inherits System.Data.DataRow

        Private tableWebContent As WebContentDataTable

        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' Caches the owning table as its typed class, so each accessor can reach its column
            ' property directly.
            Me.tableWebContent = CType(Me.Table, WebContentDataTable)
        End Sub

        Public Property ProfileName() As String
            Get
                ' CType throws InvalidCastException when the stored value is DBNull. Call
                ' IsProfileNameNull first for rows where the column may be empty; every getter
                ' below behaves the same way.
                Return CType(Me(Me.tableWebContent.ProfileNameColumn), String)
            End Get
            Set(ByVal value As String)
                ' The setter writes through the DataRow indexer, so the owning table raises its
                ' change events for it.
                Me(Me.tableWebContent.ProfileNameColumn) = value
            End Set
        End Property

        Public Function IsProfileNameNull() As Boolean
            ' True only when the stored value is DBNull. An empty string counts as not null.
            Return Me.IsNull(Me.tableWebContent.ProfileNameColumn)
        End Function

        Public Sub SetProfileNameNull()
            ' DBNull is the only way to store null in a column through these accessors. The
            ' pattern repeats for each column below.
            Me(Me.tableWebContent.ProfileNameColumn) = System.Convert.DBNull
        End Sub

        Public Property ApprovedByName() As String
            Get
                Return CType(Me(Me.tableWebContent.ApprovedByNameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableWebContent.ApprovedByNameColumn) = value
            End Set
        End Property

        Public Function IsApprovedByNameNull() As Boolean
            Return Me.IsNull(Me.tableWebContent.ApprovedByNameColumn)
        End Function

        Public Sub SetApprovedByNameNull()
            Me(Me.tableWebContent.ApprovedByNameColumn) = System.Convert.DBNull
        End Sub

        Public Property ContentID() As Integer
            Get
                ' ContentID is an Integer column, so a DBNull value cannot be read here. Check
                ' IsContentIDNull first.
                Return CType(Me(Me.tableWebContent.ContentIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableWebContent.ContentIDColumn) = value
            End Set
        End Property

        Public Function IsContentIDNull() As Boolean
            Return Me.IsNull(Me.tableWebContent.ContentIDColumn)
        End Function

        Public Sub SetContentIDNull()
            ' After this call, ContentID reads throw until a new Integer is set.
            Me(Me.tableWebContent.ContentIDColumn) = System.Convert.DBNull
        End Sub

        Public Property ContentTitle() As String
            Get
                Return CType(Me(Me.tableWebContent.ContentTitleColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableWebContent.ContentTitleColumn) = value
            End Set
        End Property

        Public Function IsContentTitleNull() As Boolean
            Return Me.IsNull(Me.tableWebContent.ContentTitleColumn)
        End Function

        Public Sub SetContentTitleNull()
            Me(Me.tableWebContent.ContentTitleColumn) = System.Convert.DBNull
        End Sub

        Public Property ContentDescr() As String
            Get
                Return CType(Me(Me.tableWebContent.ContentDescrColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableWebContent.ContentDescrColumn) = value
            End Set
        End Property

        Public Function IsContentDescrNull() As Boolean
            Return Me.IsNull(Me.tableWebContent.ContentDescrColumn)
        End Function

        Public Sub SetContentDescrNull()
            Me(Me.tableWebContent.ContentDescrColumn) = System.Convert.DBNull
        End Sub

        Public Property ContentFormat() As String
            Get
                Return CType(Me(Me.tableWebContent.ContentFormatColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableWebContent.ContentFormatColumn) = value
            End Set
        End Property

        Public Function IsContentFormatNull() As Boolean
            Return Me.IsNull(Me.tableWebContent.ContentFormatColumn)
        End Function

        Public Sub SetContentFormatNull()
            Me(Me.tableWebContent.ContentFormatColumn) = System.Convert.DBNull
        End Sub

        Public Property FileType() As String
            Get
                Return CType(Me(Me.tableWebContent.FileTypeColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableWebContent.FileTypeColumn) = value
            End Set
        End Property

        Public Function IsFileTypeNull() As Boolean
            Return Me.IsNull(Me.tableWebContent.FileTypeColumn)
        End Function

        Public Sub SetFileTypeNull()
            Me(Me.tableWebContent.FileTypeColumn) = System.Convert.DBNull
        End Sub

        Public Property ContentTypeID() As Integer
            Get
                ' The getter throws for DBNull as with every column. An ID of 0 and a null ID are
                ' different states.
                Return CType(Me(Me.tableWebContent.ContentTypeIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableWebContent.ContentTypeIDColumn) = value
            End Set
        End Property

        Public Function IsContentTypeIDNull() As Boolean
            Return Me.IsNull(Me.tableWebContent.ContentTypeIDColumn)
        End Function

        Public Sub SetContentTypeIDNull()
            Me(Me.tableWebContent.ContentTypeIDColumn) = System.Convert.DBNull
        End Sub

        Public Property ContentFile() As String
            Get
                Return CType(Me(Me.tableWebContent.ContentFileColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableWebContent.ContentFileColumn) = value
            End Set
        End Property

        Public Function IsContentFileNull() As Boolean
            Return Me.IsNull(Me.tableWebContent.ContentFileColumn)
        End Function

        Public Sub SetContentFileNull()
            Me(Me.tableWebContent.ContentFileColumn) = System.Convert.DBNull
        End Sub

        Public Property HTML() As String
            Get
                Return CType(Me(Me.tableWebContent.HTMLColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableWebContent.HTMLColumn) = value
            End Set
        End Property

        Public Function IsHTMLNull() As Boolean
            Return Me.IsNull(Me.tableWebContent.HTMLColumn)
        End Function

        Public Sub SetHTMLNull()
            Me(Me.tableWebContent.HTMLColumn) = System.Convert.DBNull
        End Sub

        Public Property ReferralType() As String
            Get
                Return CType(Me(Me.tableWebContent.ReferralTypeColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableWebContent.ReferralTypeColumn) = value
            End Set
        End Property

        Public Function IsReferralTypeNull() As Boolean
            Return Me.IsNull(Me.tableWebContent.ReferralTypeColumn)
        End Function

        Public Sub SetReferralTypeNull()
            Me(Me.tableWebContent.ReferralTypeColumn) = System.Convert.DBNull
        End Sub

        Public Property ProfileID() As Integer
            Get
                ' ProfileID reads fail for DBNull. A row from the long AddWebContentRow overload
                ' always starts with a value here.
                Return CType(Me(Me.tableWebContent.ProfileIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableWebContent.ProfileIDColumn) = value
            End Set
        End Property

        Public Function IsProfileIDNull() As Boolean
            Return Me.IsNull(Me.tableWebContent.ProfileIDColumn)
        End Function

        Public Sub SetProfileIDNull()
            Me(Me.tableWebContent.ProfileIDColumn) = System.Convert.DBNull
        End Sub

        Public Property Expires() As Boolean
            Get
                ' Expires has three states: True, False or DBNull. The getter throws on DBNull, so
                ' check IsExpiresNull before reading.
                Return CType(Me(Me.tableWebContent.ExpiresColumn), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableWebContent.ExpiresColumn) = value
            End Set
        End Property

        Public Function IsExpiresNull() As Boolean
            Return Me.IsNull(Me.tableWebContent.ExpiresColumn)
        End Function

        Public Sub SetExpiresNull()
            Me(Me.tableWebContent.ExpiresColumn) = System.Convert.DBNull
        End Sub

        Public Property DateExpires() As Date
            Get
                ' The getter throws InvalidCastException for DBNull. Check IsDateExpiresNull
                ' first.
                Return CType(Me(Me.tableWebContent.DateExpiresColumn), Date)
            End Get
            Set(ByVal value As Date)
                ' Assigning the default Date (#1/1/0001#) stores that date, not null. Use
                ' SetDateExpiresNull to clear the column.
                Me(Me.tableWebContent.DateExpiresColumn) = value
            End Set
        End Property

        Public Function IsDateExpiresNull() As Boolean
            Return Me.IsNull(Me.tableWebContent.DateExpiresColumn)
        End Function

        Public Sub SetDateExpiresNull()
            ' Stores DBNull, after which IsDateExpiresNull returns True and the DateExpires getter
            ' throws.
            Me(Me.tableWebContent.DateExpiresColumn) = System.Convert.DBNull
        End Sub

        Public Property Approved() As Boolean
            Get
                ' Approved is a nullable Boolean column. Reading it while it holds DBNull throws,
                ' so test IsApprovedNull before branching on it.
                Return CType(Me(Me.tableWebContent.ApprovedColumn), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableWebContent.ApprovedColumn) = value
            End Set
        End Property

        Public Function IsApprovedNull() As Boolean
            Return Me.IsNull(Me.tableWebContent.ApprovedColumn)
        End Function

        Public Sub SetApprovedNull()
            Me(Me.tableWebContent.ApprovedColumn) = System.Convert.DBNull
        End Sub

        Public Property ApprovedBy() As String
            Get
                Return CType(Me(Me.tableWebContent.ApprovedByColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableWebContent.ApprovedByColumn) = value
            End Set
        End Property

        Public Function IsApprovedByNull() As Boolean
            Return Me.IsNull(Me.tableWebContent.ApprovedByColumn)
        End Function

        Public Sub SetApprovedByNull()
            Me(Me.tableWebContent.ApprovedByColumn) = System.Convert.DBNull
        End Sub

        Public Property ApprovedDate() As Date
            Get
                ' ApprovedDate, like DateExpires, throws on DBNull. Use IsApprovedDateNull to tell
                ' an unset date from a stored one.
                Return CType(Me(Me.tableWebContent.ApprovedDateColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableWebContent.ApprovedDateColumn) = value
            End Set
        End Property

        Public Function IsApprovedDateNull() As Boolean
            Return Me.IsNull(Me.tableWebContent.ApprovedDateColumn)
        End Function

        Public Sub SetApprovedDateNull()
            Me(Me.tableWebContent.ApprovedDateColumn) = System.Convert.DBNull
        End Sub

        Public Property RestrictForMembersOnly() As Boolean
            Get
                ' RestrictForMembersOnly throws when DBNull, so a check for False alone does not
                ' cover a null value. Test IsRestrictForMembersOnlyNull as well.
                Return CType(Me(Me.tableWebContent.RestrictForMembersOnlyColumn), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableWebContent.RestrictForMembersOnlyColumn) = value
            End Set
        End Property

        Public Function IsRestrictForMembersOnlyNull() As Boolean
            Return Me.IsNull(Me.tableWebContent.RestrictForMembersOnlyColumn)
        End Function

        Public Sub SetRestrictForMembersOnlyNull()
            Me(Me.tableWebContent.RestrictForMembersOnlyColumn) = System.Convert.DBNull
        End Sub

        Public Property RestrcitForAffiliations() As String
            Get
                ' Read through the column property of the same misspelt name. Renaming the
                ' constructor column without updating that property breaks this getter.
                Return CType(Me(Me.tableWebContent.RestrcitForAffiliationsColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableWebContent.RestrcitForAffiliationsColumn) = value
            End Set
        End Property

        Public Function IsRestrcitForAffiliationsNull() As Boolean
            Return Me.IsNull(Me.tableWebContent.RestrcitForAffiliationsColumn)
        End Function

        Public Sub SetRestrcitForAffiliationsNull()
            Me(Me.tableWebContent.RestrcitForAffiliationsColumn) = System.Convert.DBNull
        End Sub

        Public Property MenuText() As String
            Get
                Return CType(Me(Me.tableWebContent.MenuTextColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableWebContent.MenuTextColumn) = value
            End Set
        End Property

        Public Function IsMenuTextNull() As Boolean
            Return Me.IsNull(Me.tableWebContent.MenuTextColumn)
        End Function

        Public Sub SetMenuTextNull()
            Me(Me.tableWebContent.MenuTextColumn) = System.Convert.DBNull
        End Sub

        Public Property MetaKeywords() As String
            Get
                Return CType(Me(Me.tableWebContent.MetaKeywordsColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableWebContent.MetaKeywordsColumn) = value
            End Set
        End Property

        Public Function IsMetaKeywordsNull() As Boolean
            Return Me.IsNull(Me.tableWebContent.MetaKeywordsColumn)
        End Function

        Public Sub SetMetaKeywordsNull()
            Me(Me.tableWebContent.MetaKeywordsColumn) = System.Convert.DBNull
        End Sub

        Public Property MetaDescription() As String
            Get
                Return CType(Me(Me.tableWebContent.MetaDescriptionColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableWebContent.MetaDescriptionColumn) = value
            End Set
        End Property

        Public Function IsMetaDescriptionNull() As Boolean
            Return Me.IsNull(Me.tableWebContent.MetaDescriptionColumn)
        End Function

        Public Sub SetMetaDescriptionNull()
            Me(Me.tableWebContent.MetaDescriptionColumn) = System.Convert.DBNull
        End Sub

        Public Property PageTitle() As String
            Get
                Return CType(Me(Me.tableWebContent.PageTitleColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableWebContent.PageTitleColumn) = value
            End Set
        End Property

        Public Function IsPageTitleNull() As Boolean
            Return Me.IsNull(Me.tableWebContent.PageTitleColumn)
        End Function

        Public Sub SetPageTitleNull()
            Me(Me.tableWebContent.PageTitleColumn) = System.Convert.DBNull
        End Sub

        Public Property ReportName() As String
            Get
                ' ReportName is the last column. Like the other String columns, it throws on
                ' DBNull instead of returning Nothing.
                Return CType(Me(Me.tableWebContent.ReportNameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableWebContent.ReportNameColumn) = value
            End Set
        End Property

        Public Function IsReportNameNull() As Boolean
            Return Me.IsNull(Me.tableWebContent.ReportNameColumn)
        End Function

        Public Sub SetReportNameNull()
            ' Stores DBNull in the final column. IsReportNameNull then returns True and the
            ' ReportName getter throws.
            Me(Me.tableWebContent.ReportNameColumn) = System.Convert.DBNull
        End Sub
    End Class

    Public Class WebContentRowChangeEvent
        Inherits System.EventArgs

        Private eventRow As WebContentRow
        Private eventAction As System.Data.DataRowAction

        Public Sub New(ByVal row As WebContentRow, ByVal action As System.Data.DataRowAction)
            MyBase.New()
            ' Keeps references only, so Row is the live row and can reflect edits made after the
            ' event was raised.
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As WebContentRow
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
