Option Strict Off
Option Explicit On

' Written for the build: the first commit holds no designer file for dsListingCategory (its .xsd is not in the repository).
' Laid out as the TypedDataSetGenerator lays out the others here; the columns are those of the ListingCategory table in
' db/schema.sql and those the conversions of this part read and write; strings default to "", flags to False.

<Global.System.Serializable(), _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
 Global.System.Xml.Serialization.XmlRootAttribute("dsListingCategory")> _
Partial Public Class dsListingCategory
    Inherits Global.System.Data.DataSet

    Private tableListingCategory As ListingCategoryDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsListingCategory"
        Me.tableListingCategory = New ListingCategoryDataTable()
        MyBase.Tables.Add(Me.tableListingCategory)
    End Sub

    Public ReadOnly Property ListingCategory() As ListingCategoryDataTable
        Get
            Return Me.tableListingCategory
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As dsListingCategory = CType(MyBase.Clone, dsListingCategory)
        cln.tableListingCategory = CType(cln.Tables("ListingCategory"), ListingCategoryDataTable)
        Return cln
    End Function

    Partial Public Class ListingCategoryDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        Private columnCategoryID As Global.System.Data.DataColumn
        Private columnCategory As Global.System.Data.DataColumn
        Private columnDescr As Global.System.Data.DataColumn
        Private columnKeywords As Global.System.Data.DataColumn
        Private columnSICCode As Global.System.Data.DataColumn
        Private columnNAICSCode As Global.System.Data.DataColumn
        Private columnOtherCode1 As Global.System.Data.DataColumn
        Private columnOtherCode2 As Global.System.Data.DataColumn
        Private columnDateCreated As Global.System.Data.DataColumn
        Private columnDateChanged As Global.System.Data.DataColumn
        Private columnChangedBy As Global.System.Data.DataColumn
        Private columnRedirectToURL As Global.System.Data.DataColumn
        Private columnExpires As Global.System.Data.DataColumn
        Private columnDateExpires As Global.System.Data.DataColumn
        Private columnStandardCategoryID As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "ListingCategory"
            Me.InitClass()
        End Sub

        Public ReadOnly Property CategoryIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCategoryID
            End Get
        End Property

        Public ReadOnly Property CategoryColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCategory
            End Get
        End Property

        Public ReadOnly Property DescrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescr
            End Get
        End Property

        Public ReadOnly Property KeywordsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKeywords
            End Get
        End Property

        Public ReadOnly Property SICCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSICCode
            End Get
        End Property

        Public ReadOnly Property NAICSCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNAICSCode
            End Get
        End Property

        Public ReadOnly Property OtherCode1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnOtherCode1
            End Get
        End Property

        Public ReadOnly Property OtherCode2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnOtherCode2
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

        Public ReadOnly Property StandardCategoryIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStandardCategoryID
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As ListingCategoryRow
            Get
                Return CType(Me.Rows(index), ListingCategoryRow)
            End Get
        End Property

        Public Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        Public Sub AddListingCategoryRow(ByVal row As ListingCategoryRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewListingCategoryRow() As ListingCategoryRow
            Return CType(Me.NewRow, ListingCategoryRow)
        End Function

        Public Sub RemoveListingCategoryRow(ByVal row As ListingCategoryRow)
            Me.Rows.Remove(row)
        End Sub

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ListingCategoryDataTable = CType(MyBase.Clone, ListingCategoryDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ListingCategoryDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnCategoryID = MyBase.Columns("CategoryID")
            Me.columnCategory = MyBase.Columns("Category")
            Me.columnDescr = MyBase.Columns("Descr")
            Me.columnKeywords = MyBase.Columns("Keywords")
            Me.columnSICCode = MyBase.Columns("SICCode")
            Me.columnNAICSCode = MyBase.Columns("NAICSCode")
            Me.columnOtherCode1 = MyBase.Columns("OtherCode1")
            Me.columnOtherCode2 = MyBase.Columns("OtherCode2")
            Me.columnDateCreated = MyBase.Columns("DateCreated")
            Me.columnDateChanged = MyBase.Columns("DateChanged")
            Me.columnChangedBy = MyBase.Columns("ChangedBy")
            Me.columnRedirectToURL = MyBase.Columns("RedirectToURL")
            Me.columnExpires = MyBase.Columns("Expires")
            Me.columnDateExpires = MyBase.Columns("DateExpires")
            Me.columnStandardCategoryID = MyBase.Columns("StandardCategoryID")
        End Sub

        Private Sub InitClass()
            Me.columnCategoryID = New Global.System.Data.DataColumn("CategoryID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCategoryID)
            Me.columnCategory = New Global.System.Data.DataColumn("Category", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCategory)
            Me.columnDescr = New Global.System.Data.DataColumn("Descr", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescr)
            Me.columnKeywords = New Global.System.Data.DataColumn("Keywords", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKeywords)
            Me.columnSICCode = New Global.System.Data.DataColumn("SICCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSICCode)
            Me.columnNAICSCode = New Global.System.Data.DataColumn("NAICSCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNAICSCode)
            Me.columnOtherCode1 = New Global.System.Data.DataColumn("OtherCode1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOtherCode1)
            Me.columnOtherCode2 = New Global.System.Data.DataColumn("OtherCode2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOtherCode2)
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
            Me.columnStandardCategoryID = New Global.System.Data.DataColumn("StandardCategoryID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStandardCategoryID)
            Me.columnCategoryID.DefaultValue = CType(0,Integer)
            Me.columnCategory.DefaultValue = ""
            Me.columnCategory.MaxLength = 254
            Me.columnDescr.DefaultValue = ""
            Me.columnDescr.MaxLength = 254
            Me.columnKeywords.DefaultValue = ""
            Me.columnSICCode.DefaultValue = ""
            Me.columnSICCode.MaxLength = 50
            Me.columnNAICSCode.DefaultValue = ""
            Me.columnNAICSCode.MaxLength = 50
            Me.columnOtherCode1.DefaultValue = ""
            Me.columnOtherCode1.MaxLength = 50
            Me.columnOtherCode2.DefaultValue = ""
            Me.columnOtherCode2.MaxLength = 50
            Me.columnChangedBy.DefaultValue = ""
            Me.columnChangedBy.MaxLength = 50
            Me.columnRedirectToURL.DefaultValue = ""
            Me.columnExpires.DefaultValue = CType(false,Boolean)
            Me.columnStandardCategoryID.DefaultValue = CType(0,Integer)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ListingCategoryRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ListingCategoryRow)
        End Function
    End Class

    Partial Public Class ListingCategoryRow
        Inherits Global.System.Data.DataRow

        Private tableListingCategory As ListingCategoryDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableListingCategory = CType(Me.Table, ListingCategoryDataTable)
        End Sub

        Public Property CategoryID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableListingCategory.CategoryIDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CategoryID' in table 'ListingCategory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableListingCategory.CategoryIDColumn) = value
            End Set
        End Property

        Public Function IsCategoryIDNull() As Boolean
            Return Me.IsNull(Me.tableListingCategory.CategoryIDColumn)
        End Function

        Public Sub SetCategoryIDNull()
            Me(Me.tableListingCategory.CategoryIDColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Category() As String
            Get
                Try
                    Return CType(Me(Me.tableListingCategory.CategoryColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Category' in table 'ListingCategory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableListingCategory.CategoryColumn) = value
            End Set
        End Property

        Public Function IsCategoryNull() As Boolean
            Return Me.IsNull(Me.tableListingCategory.CategoryColumn)
        End Function

        Public Sub SetCategoryNull()
            Me(Me.tableListingCategory.CategoryColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Descr() As String
            Get
                Try
                    Return CType(Me(Me.tableListingCategory.DescrColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Descr' in table 'ListingCategory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableListingCategory.DescrColumn) = value
            End Set
        End Property

        Public Function IsDescrNull() As Boolean
            Return Me.IsNull(Me.tableListingCategory.DescrColumn)
        End Function

        Public Sub SetDescrNull()
            Me(Me.tableListingCategory.DescrColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Keywords() As String
            Get
                Try
                    Return CType(Me(Me.tableListingCategory.KeywordsColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Keywords' in table 'ListingCategory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableListingCategory.KeywordsColumn) = value
            End Set
        End Property

        Public Function IsKeywordsNull() As Boolean
            Return Me.IsNull(Me.tableListingCategory.KeywordsColumn)
        End Function

        Public Sub SetKeywordsNull()
            Me(Me.tableListingCategory.KeywordsColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property SICCode() As String
            Get
                Try
                    Return CType(Me(Me.tableListingCategory.SICCodeColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SICCode' in table 'ListingCategory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableListingCategory.SICCodeColumn) = value
            End Set
        End Property

        Public Function IsSICCodeNull() As Boolean
            Return Me.IsNull(Me.tableListingCategory.SICCodeColumn)
        End Function

        Public Sub SetSICCodeNull()
            Me(Me.tableListingCategory.SICCodeColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property NAICSCode() As String
            Get
                Try
                    Return CType(Me(Me.tableListingCategory.NAICSCodeColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NAICSCode' in table 'ListingCategory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableListingCategory.NAICSCodeColumn) = value
            End Set
        End Property

        Public Function IsNAICSCodeNull() As Boolean
            Return Me.IsNull(Me.tableListingCategory.NAICSCodeColumn)
        End Function

        Public Sub SetNAICSCodeNull()
            Me(Me.tableListingCategory.NAICSCodeColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property OtherCode1() As String
            Get
                Try
                    Return CType(Me(Me.tableListingCategory.OtherCode1Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OtherCode1' in table 'ListingCategory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableListingCategory.OtherCode1Column) = value
            End Set
        End Property

        Public Function IsOtherCode1Null() As Boolean
            Return Me.IsNull(Me.tableListingCategory.OtherCode1Column)
        End Function

        Public Sub SetOtherCode1Null()
            Me(Me.tableListingCategory.OtherCode1Column) = Global.System.Convert.DBNull
        End Sub

        Public Property OtherCode2() As String
            Get
                Try
                    Return CType(Me(Me.tableListingCategory.OtherCode2Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OtherCode2' in table 'ListingCategory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableListingCategory.OtherCode2Column) = value
            End Set
        End Property

        Public Function IsOtherCode2Null() As Boolean
            Return Me.IsNull(Me.tableListingCategory.OtherCode2Column)
        End Function

        Public Sub SetOtherCode2Null()
            Me(Me.tableListingCategory.OtherCode2Column) = Global.System.Convert.DBNull
        End Sub

        Public Property DateCreated() As Date
            Get
                Try
                    Return CType(Me(Me.tableListingCategory.DateCreatedColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DateCreated' in table 'ListingCategory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableListingCategory.DateCreatedColumn) = value
            End Set
        End Property

        Public Function IsDateCreatedNull() As Boolean
            Return Me.IsNull(Me.tableListingCategory.DateCreatedColumn)
        End Function

        Public Sub SetDateCreatedNull()
            Me(Me.tableListingCategory.DateCreatedColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property DateChanged() As Date
            Get
                Try
                    Return CType(Me(Me.tableListingCategory.DateChangedColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DateChanged' in table 'ListingCategory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableListingCategory.DateChangedColumn) = value
            End Set
        End Property

        Public Function IsDateChangedNull() As Boolean
            Return Me.IsNull(Me.tableListingCategory.DateChangedColumn)
        End Function

        Public Sub SetDateChangedNull()
            Me(Me.tableListingCategory.DateChangedColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property ChangedBy() As String
            Get
                Try
                    Return CType(Me(Me.tableListingCategory.ChangedByColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ChangedBy' in table 'ListingCategory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableListingCategory.ChangedByColumn) = value
            End Set
        End Property

        Public Function IsChangedByNull() As Boolean
            Return Me.IsNull(Me.tableListingCategory.ChangedByColumn)
        End Function

        Public Sub SetChangedByNull()
            Me(Me.tableListingCategory.ChangedByColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property RedirectToURL() As String
            Get
                Try
                    Return CType(Me(Me.tableListingCategory.RedirectToURLColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RedirectToURL' in table 'ListingCategory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableListingCategory.RedirectToURLColumn) = value
            End Set
        End Property

        Public Function IsRedirectToURLNull() As Boolean
            Return Me.IsNull(Me.tableListingCategory.RedirectToURLColumn)
        End Function

        Public Sub SetRedirectToURLNull()
            Me(Me.tableListingCategory.RedirectToURLColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Expires() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableListingCategory.ExpiresColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Expires' in table 'ListingCategory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableListingCategory.ExpiresColumn) = value
            End Set
        End Property

        Public Function IsExpiresNull() As Boolean
            Return Me.IsNull(Me.tableListingCategory.ExpiresColumn)
        End Function

        Public Sub SetExpiresNull()
            Me(Me.tableListingCategory.ExpiresColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property DateExpires() As Date
            Get
                Try
                    Return CType(Me(Me.tableListingCategory.DateExpiresColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DateExpires' in table 'ListingCategory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableListingCategory.DateExpiresColumn) = value
            End Set
        End Property

        Public Function IsDateExpiresNull() As Boolean
            Return Me.IsNull(Me.tableListingCategory.DateExpiresColumn)
        End Function

        Public Sub SetDateExpiresNull()
            Me(Me.tableListingCategory.DateExpiresColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property StandardCategoryID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableListingCategory.StandardCategoryIDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StandardCategoryID' in table 'ListingCategory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableListingCategory.StandardCategoryIDColumn) = value
            End Set
        End Property

        Public Function IsStandardCategoryIDNull() As Boolean
            Return Me.IsNull(Me.tableListingCategory.StandardCategoryIDColumn)
        End Function

        Public Sub SetStandardCategoryIDNull()
            Me(Me.tableListingCategory.StandardCategoryIDColumn) = Global.System.Convert.DBNull
        End Sub

    End Class
End Class
