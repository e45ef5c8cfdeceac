Option Strict Off
Option Explicit On

' Written for the build: the first commit holds no designer file for dsListingSubCategory (its .xsd is not in the repository).
' Laid out as the TypedDataSetGenerator lays out the others here; the columns are those of the ListingSubCategory table in
' db/schema.sql and those the conversions of this part read and write; strings default to "", flags to False.

<Global.System.Serializable(), _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
 Global.System.Xml.Serialization.XmlRootAttribute("dsListingSubCategory")> _
Partial Public Class dsListingSubCategory
    Inherits Global.System.Data.DataSet

    Private tableListingSubCategory As ListingSubCategoryDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsListingSubCategory"
        Me.tableListingSubCategory = New ListingSubCategoryDataTable()
        MyBase.Tables.Add(Me.tableListingSubCategory)
    End Sub

    Public ReadOnly Property ListingSubCategory() As ListingSubCategoryDataTable
        Get
            Return Me.tableListingSubCategory
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As dsListingSubCategory = CType(MyBase.Clone, dsListingSubCategory)
        cln.tableListingSubCategory = CType(cln.Tables("ListingSubCategory"), ListingSubCategoryDataTable)
        Return cln
    End Function

    Partial Public Class ListingSubCategoryDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        Private columnSubCategoryID As Global.System.Data.DataColumn
        Private columnCategoryID As Global.System.Data.DataColumn
        Private columnSubCategory As Global.System.Data.DataColumn
        Private columnKeywords As Global.System.Data.DataColumn
        Private columnDescr As Global.System.Data.DataColumn
        Private columnDateCreated As Global.System.Data.DataColumn
        Private columnDateChanged As Global.System.Data.DataColumn
        Private columnChangedBy As Global.System.Data.DataColumn
        Private columnRedirectToURL As Global.System.Data.DataColumn
        Private columnExpires As Global.System.Data.DataColumn
        Private columnDateExpires As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "ListingSubCategory"
            Me.InitClass()
        End Sub

        Public ReadOnly Property SubCategoryIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSubCategoryID
            End Get
        End Property

        Public ReadOnly Property CategoryIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCategoryID
            End Get
        End Property

        Public ReadOnly Property SubCategoryColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSubCategory
            End Get
        End Property

        Public ReadOnly Property KeywordsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKeywords
            End Get
        End Property

        Public ReadOnly Property DescrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescr
            End Get
        End Property

        Public ReadOnly Property DateCreatedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDateCreated
            End Get
        End Property

        Public ReadOnly Property DateChangedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDateChanged
            End Get
        End Property

        Public ReadOnly Property ChangedByColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnChangedBy
            End Get
        End Property

        Public ReadOnly Property RedirectToURLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRedirectToURL
            End Get
        End Property

        Public ReadOnly Property ExpiresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnExpires
            End Get
        End Property

        Public ReadOnly Property DateExpiresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDateExpires
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As ListingSubCategoryRow
            Get
                Return CType(Me.Rows(index), ListingSubCategoryRow)
            End Get
        End Property

        Public Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        Public Sub AddListingSubCategoryRow(ByVal row As ListingSubCategoryRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewListingSubCategoryRow() As ListingSubCategoryRow
            Return CType(Me.NewRow, ListingSubCategoryRow)
        End Function

        Public Sub RemoveListingSubCategoryRow(ByVal row As ListingSubCategoryRow)
            Me.Rows.Remove(row)
        End Sub

        Public Function FindBySubCategoryID(ByVal SubCategoryID As Integer) As ListingSubCategoryRow
            Return CType(Me.Rows.Find(New Object() {SubCategoryID}), ListingSubCategoryRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ListingSubCategoryDataTable = CType(MyBase.Clone, ListingSubCategoryDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ListingSubCategoryDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnSubCategoryID = MyBase.Columns("SubCategoryID")
            Me.columnCategoryID = MyBase.Columns("CategoryID")
            Me.columnSubCategory = MyBase.Columns("SubCategory")
            Me.columnKeywords = MyBase.Columns("Keywords")
            Me.columnDescr = MyBase.Columns("Descr")
            Me.columnDateCreated = MyBase.Columns("DateCreated")
            Me.columnDateChanged = MyBase.Columns("DateChanged")
            Me.columnChangedBy = MyBase.Columns("ChangedBy")
            Me.columnRedirectToURL = MyBase.Columns("RedirectToURL")
            Me.columnExpires = MyBase.Columns("Expires")
            Me.columnDateExpires = MyBase.Columns("DateExpires")
        End Sub

        Private Sub InitClass()
            Me.columnSubCategoryID = New Global.System.Data.DataColumn("SubCategoryID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSubCategoryID)
            Me.columnCategoryID = New Global.System.Data.DataColumn("CategoryID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCategoryID)
            Me.columnSubCategory = New Global.System.Data.DataColumn("SubCategory", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSubCategory)
            Me.columnKeywords = New Global.System.Data.DataColumn("Keywords", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKeywords)
            Me.columnDescr = New Global.System.Data.DataColumn("Descr", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescr)
            Me.columnDateCreated = New Global.System.Data.DataColumn("DateCreated", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateCreated)
            Me.columnDateChanged = New Global.System.Data.DataColumn("DateChanged", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateChanged)
            Me.columnChangedBy = New Global.System.Data.DataColumn("ChangedBy", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChangedBy)
            Me.columnRedirectToURL = New Global.System.Data.DataColumn("RedirectToURL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRedirectToURL)
            Me.columnExpires = New Global.System.Data.DataColumn("Expires", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExpires)
            Me.columnDateExpires = New Global.System.Data.DataColumn("DateExpires", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateExpires)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnSubCategoryID}, true))
            Me.columnSubCategoryID.AutoIncrement = true
            Me.columnSubCategoryID.AutoIncrementSeed = -1
            Me.columnSubCategoryID.AutoIncrementStep = -1
            Me.columnSubCategoryID.AllowDBNull = false
            Me.columnCategoryID.DefaultValue = CType(0,Integer)
            Me.columnSubCategory.DefaultValue = ""
            Me.columnSubCategory.MaxLength = 254
            Me.columnKeywords.DefaultValue = ""
            Me.columnDescr.DefaultValue = ""
            Me.columnDescr.MaxLength = 254
            Me.columnChangedBy.DefaultValue = ""
            Me.columnChangedBy.MaxLength = 50
            Me.columnRedirectToURL.DefaultValue = ""
            Me.columnExpires.DefaultValue = CType(false,Boolean)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ListingSubCategoryRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ListingSubCategoryRow)
        End Function
    End Class

    Partial Public Class ListingSubCategoryRow
        Inherits Global.System.Data.DataRow

        Private tableListingSubCategory As ListingSubCategoryDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableListingSubCategory = CType(Me.Table, ListingSubCategoryDataTable)
        End Sub

        Public Property SubCategoryID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableListingSubCategory.SubCategoryIDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SubCategoryID' in table 'ListingSubCategory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableListingSubCategory.SubCategoryIDColumn) = value
            End Set
        End Property

        Public Function IsSubCategoryIDNull() As Boolean
            Return Me.IsNull(Me.tableListingSubCategory.SubCategoryIDColumn)
        End Function

        Public Sub SetSubCategoryIDNull()
            Me(Me.tableListingSubCategory.SubCategoryIDColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property CategoryID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableListingSubCategory.CategoryIDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CategoryID' in table 'ListingSubCategory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableListingSubCategory.CategoryIDColumn) = value
            End Set
        End Property

        Public Function IsCategoryIDNull() As Boolean
            Return Me.IsNull(Me.tableListingSubCategory.CategoryIDColumn)
        End Function

        Public Sub SetCategoryIDNull()
            Me(Me.tableListingSubCategory.CategoryIDColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property SubCategory() As String
            Get
                Try
                    Return CType(Me(Me.tableListingSubCategory.SubCategoryColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SubCategory' in table 'ListingSubCategory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableListingSubCategory.SubCategoryColumn) = value
            End Set
        End Property

        Public Function IsSubCategoryNull() As Boolean
            Return Me.IsNull(Me.tableListingSubCategory.SubCategoryColumn)
        End Function

        Public Sub SetSubCategoryNull()
            Me(Me.tableListingSubCategory.SubCategoryColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Keywords() As String
            Get
                Try
                    Return CType(Me(Me.tableListingSubCategory.KeywordsColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Keywords' in table 'ListingSubCategory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableListingSubCategory.KeywordsColumn) = value
            End Set
        End Property

        Public Function IsKeywordsNull() As Boolean
            Return Me.IsNull(Me.tableListingSubCategory.KeywordsColumn)
        End Function

        Public Sub SetKeywordsNull()
            Me(Me.tableListingSubCategory.KeywordsColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Descr() As String
            Get
                Try
                    Return CType(Me(Me.tableListingSubCategory.DescrColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Descr' in table 'ListingSubCategory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableListingSubCategory.DescrColumn) = value
            End Set
        End Property

        Public Function IsDescrNull() As Boolean
            Return Me.IsNull(Me.tableListingSubCategory.DescrColumn)
        End Function

        Public Sub SetDescrNull()
            Me(Me.tableListingSubCategory.DescrColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property DateCreated() As Date
            Get
                Try
                    Return CType(Me(Me.tableListingSubCategory.DateCreatedColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DateCreated' in table 'ListingSubCategory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableListingSubCategory.DateCreatedColumn) = value
            End Set
        End Property

        Public Function IsDateCreatedNull() As Boolean
            Return Me.IsNull(Me.tableListingSubCategory.DateCreatedColumn)
        End Function

        Public Sub SetDateCreatedNull()
            Me(Me.tableListingSubCategory.DateCreatedColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property DateChanged() As Date
            Get
                Try
                    Return CType(Me(Me.tableListingSubCategory.DateChangedColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DateChanged' in table 'ListingSubCategory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableListingSubCategory.DateChangedColumn) = value
            End Set
        End Property

        Public Function IsDateChangedNull() As Boolean
            Return Me.IsNull(Me.tableListingSubCategory.DateChangedColumn)
        End Function

        Public Sub SetDateChangedNull()
            Me(Me.tableListingSubCategory.DateChangedColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property ChangedBy() As String
            Get
                Try
                    Return CType(Me(Me.tableListingSubCategory.ChangedByColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ChangedBy' in table 'ListingSubCategory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableListingSubCategory.ChangedByColumn) = value
            End Set
        End Property

        Public Function IsChangedByNull() As Boolean
            Return Me.IsNull(Me.tableListingSubCategory.ChangedByColumn)
        End Function

        Public Sub SetChangedByNull()
            Me(Me.tableListingSubCategory.ChangedByColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property RedirectToURL() As String
            Get
                Try
                    Return CType(Me(Me.tableListingSubCategory.RedirectToURLColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RedirectToURL' in table 'ListingSubCategory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableListingSubCategory.RedirectToURLColumn) = value
            End Set
        End Property

        Public Function IsRedirectToURLNull() As Boolean
            Return Me.IsNull(Me.tableListingSubCategory.RedirectToURLColumn)
        End Function

        Public Sub SetRedirectToURLNull()
            Me(Me.tableListingSubCategory.RedirectToURLColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Expires() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableListingSubCategory.ExpiresColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Expires' in table 'ListingSubCategory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableListingSubCategory.ExpiresColumn) = value
            End Set
        End Property

        Public Function IsExpiresNull() As Boolean
            Return Me.IsNull(Me.tableListingSubCategory.ExpiresColumn)
        End Function

        Public Sub SetExpiresNull()
            Me(Me.tableListingSubCategory.ExpiresColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property DateExpires() As Date
            Get
                Try
                    Return CType(Me(Me.tableListingSubCategory.DateExpiresColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DateExpires' in table 'ListingSubCategory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableListingSubCategory.DateExpiresColumn) = value
            End Set
        End Property

        Public Function IsDateExpiresNull() As Boolean
            Return Me.IsNull(Me.tableListingSubCategory.DateExpiresColumn)
        End Function

        Public Sub SetDateExpiresNull()
            Me(Me.tableListingSubCategory.DateExpiresColumn) = Global.System.Convert.DBNull
        End Sub

    End Class
End Class
