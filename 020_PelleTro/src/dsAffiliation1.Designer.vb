Option Strict Off
Option Explicit On

' Written for the build: the first commit holds no designer file for dsAffiliation1 (its .xsd is not in the repository).
' Laid out as the TypedDataSetGenerator lays out the others here; the columns are those of the Affiliation table in
' db/schema.sql and those the conversions of this part read and write; strings default to "", flags to False.

<Global.System.Serializable(), _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
 Global.System.Xml.Serialization.XmlRootAttribute("dsAffiliation1")> _
Partial Public Class dsAffiliation1
    Inherits Global.System.Data.DataSet

    Private tableAffiliation As AffiliationDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsAffiliation1"
        Me.tableAffiliation = New AffiliationDataTable()
        MyBase.Tables.Add(Me.tableAffiliation)
    End Sub

    Public ReadOnly Property Affiliation() As AffiliationDataTable
        Get
            Return Me.tableAffiliation
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As dsAffiliation1 = CType(MyBase.Clone, dsAffiliation1)
        cln.tableAffiliation = CType(cln.Tables("Affiliation"), AffiliationDataTable)
        Return cln
    End Function

    Partial Public Class AffiliationDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        Private columnAffCode As Global.System.Data.DataColumn
        Private columnDescr As Global.System.Data.DataColumn
        Private columnPublicDisplay As Global.System.Data.DataColumn
        Private columnIcon As Global.System.Data.DataColumn
        Private columnAffCodeTypeID As Global.System.Data.DataColumn
        Private columnIconText As Global.System.Data.DataColumn
        Private columnIconURL As Global.System.Data.DataColumn
        Private columnListIsAvailableOnWebsite As Global.System.Data.DataColumn
        Private columnIsAffinity As Global.System.Data.DataColumn
        Private columnIsEntity As Global.System.Data.DataColumn
        Private columnAffID As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "Affiliation"
            Me.InitClass()
        End Sub

        Public ReadOnly Property AffCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAffCode
            End Get
        End Property

        Public ReadOnly Property DescrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescr
            End Get
        End Property

        Public ReadOnly Property PublicDisplayColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPublicDisplay
            End Get
        End Property

        Public ReadOnly Property IconColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIcon
            End Get
        End Property

        Public ReadOnly Property AffCodeTypeIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAffCodeTypeID
            End Get
        End Property

        Public ReadOnly Property IconTextColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIconText
            End Get
        End Property

        Public ReadOnly Property IconURLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIconURL
            End Get
        End Property

        Public ReadOnly Property ListIsAvailableOnWebsiteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnListIsAvailableOnWebsite
            End Get
        End Property

        Public ReadOnly Property IsAffinityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIsAffinity
            End Get
        End Property

        Public ReadOnly Property IsEntityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIsEntity
            End Get
        End Property

        Public ReadOnly Property AffIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAffID
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As AffiliationRow
            Get
                Return CType(Me.Rows(index), AffiliationRow)
            End Get
        End Property

        Public Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        Public Sub AddAffiliationRow(ByVal row As AffiliationRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewAffiliationRow() As AffiliationRow
            Return CType(Me.NewRow, AffiliationRow)
        End Function

        Public Sub RemoveAffiliationRow(ByVal row As AffiliationRow)
            Me.Rows.Remove(row)
        End Sub

        Public Function FindByAffID(ByVal AffID As Integer) As AffiliationRow
            Return CType(Me.Rows.Find(New Object() {AffID}), AffiliationRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As AffiliationDataTable = CType(MyBase.Clone, AffiliationDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New AffiliationDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnAffCode = MyBase.Columns("AffCode")
            Me.columnDescr = MyBase.Columns("Descr")
            Me.columnPublicDisplay = MyBase.Columns("PublicDisplay")
            Me.columnIcon = MyBase.Columns("Icon")
            Me.columnAffCodeTypeID = MyBase.Columns("AffCodeTypeID")
            Me.columnIconText = MyBase.Columns("IconText")
            Me.columnIconURL = MyBase.Columns("IconURL")
            Me.columnListIsAvailableOnWebsite = MyBase.Columns("ListIsAvailableOnWebsite")
            Me.columnIsAffinity = MyBase.Columns("IsAffinity")
            Me.columnIsEntity = MyBase.Columns("IsEntity")
            Me.columnAffID = MyBase.Columns("AffID")
        End Sub

        Private Sub InitClass()
            Me.columnAffCode = New Global.System.Data.DataColumn("AffCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAffCode)
            Me.columnDescr = New Global.System.Data.DataColumn("Descr", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescr)
            Me.columnPublicDisplay = New Global.System.Data.DataColumn("PublicDisplay", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPublicDisplay)
            Me.columnIcon = New Global.System.Data.DataColumn("Icon", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIcon)
            Me.columnAffCodeTypeID = New Global.System.Data.DataColumn("AffCodeTypeID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAffCodeTypeID)
            Me.columnIconText = New Global.System.Data.DataColumn("IconText", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIconText)
            Me.columnIconURL = New Global.System.Data.DataColumn("IconURL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIconURL)
            Me.columnListIsAvailableOnWebsite = New Global.System.Data.DataColumn("ListIsAvailableOnWebsite", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnListIsAvailableOnWebsite)
            Me.columnIsAffinity = New Global.System.Data.DataColumn("IsAffinity", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIsAffinity)
            Me.columnIsEntity = New Global.System.Data.DataColumn("IsEntity", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIsEntity)
            Me.columnAffID = New Global.System.Data.DataColumn("AffID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAffID)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnAffID}, true))
            Me.columnAffCode.DefaultValue = ""
            Me.columnAffCode.MaxLength = 254
            Me.columnDescr.DefaultValue = ""
            Me.columnDescr.MaxLength = 254
            Me.columnPublicDisplay.DefaultValue = CType(false,Boolean)
            Me.columnIcon.DefaultValue = ""
            Me.columnAffCodeTypeID.DefaultValue = CType(0,Integer)
            Me.columnIconText.DefaultValue = ""
            Me.columnIconURL.DefaultValue = ""
            Me.columnListIsAvailableOnWebsite.DefaultValue = CType(false,Boolean)
            Me.columnIsAffinity.DefaultValue = CType(false,Boolean)
            Me.columnIsEntity.DefaultValue = CType(false,Boolean)
            Me.columnAffID.AutoIncrement = true
            Me.columnAffID.AutoIncrementSeed = -1
            Me.columnAffID.AutoIncrementStep = -1
            Me.columnAffID.AllowDBNull = false
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New AffiliationRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(AffiliationRow)
        End Function
    End Class

    Partial Public Class AffiliationRow
        Inherits Global.System.Data.DataRow

        Private tableAffiliation As AffiliationDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableAffiliation = CType(Me.Table, AffiliationDataTable)
        End Sub

        Public Property AffCode() As String
            Get
                Try
                    Return CType(Me(Me.tableAffiliation.AffCodeColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AffCode' in table 'Affiliation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAffiliation.AffCodeColumn) = value
            End Set
        End Property

        Public Function IsAffCodeNull() As Boolean
            Return Me.IsNull(Me.tableAffiliation.AffCodeColumn)
        End Function

        Public Sub SetAffCodeNull()
            Me(Me.tableAffiliation.AffCodeColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Descr() As String
            Get
                Try
                    Return CType(Me(Me.tableAffiliation.DescrColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Descr' in table 'Affiliation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAffiliation.DescrColumn) = value
            End Set
        End Property

        Public Function IsDescrNull() As Boolean
            Return Me.IsNull(Me.tableAffiliation.DescrColumn)
        End Function

        Public Sub SetDescrNull()
            Me(Me.tableAffiliation.DescrColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property PublicDisplay() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableAffiliation.PublicDisplayColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PublicDisplay' in table 'Affiliation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAffiliation.PublicDisplayColumn) = value
            End Set
        End Property

        Public Function IsPublicDisplayNull() As Boolean
            Return Me.IsNull(Me.tableAffiliation.PublicDisplayColumn)
        End Function

        Public Sub SetPublicDisplayNull()
            Me(Me.tableAffiliation.PublicDisplayColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Icon() As String
            Get
                Try
                    Return CType(Me(Me.tableAffiliation.IconColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Icon' in table 'Affiliation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAffiliation.IconColumn) = value
            End Set
        End Property

        Public Function IsIconNull() As Boolean
            Return Me.IsNull(Me.tableAffiliation.IconColumn)
        End Function

        Public Sub SetIconNull()
            Me(Me.tableAffiliation.IconColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property AffCodeTypeID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableAffiliation.AffCodeTypeIDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AffCodeTypeID' in table 'Affiliation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAffiliation.AffCodeTypeIDColumn) = value
            End Set
        End Property

        Public Function IsAffCodeTypeIDNull() As Boolean
            Return Me.IsNull(Me.tableAffiliation.AffCodeTypeIDColumn)
        End Function

        Public Sub SetAffCodeTypeIDNull()
            Me(Me.tableAffiliation.AffCodeTypeIDColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property IconText() As String
            Get
                Try
                    Return CType(Me(Me.tableAffiliation.IconTextColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IconText' in table 'Affiliation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAffiliation.IconTextColumn) = value
            End Set
        End Property

        Public Function IsIconTextNull() As Boolean
            Return Me.IsNull(Me.tableAffiliation.IconTextColumn)
        End Function

        Public Sub SetIconTextNull()
            Me(Me.tableAffiliation.IconTextColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property IconURL() As String
            Get
                Try
                    Return CType(Me(Me.tableAffiliation.IconURLColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IconURL' in table 'Affiliation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAffiliation.IconURLColumn) = value
            End Set
        End Property

        Public Function IsIconURLNull() As Boolean
            Return Me.IsNull(Me.tableAffiliation.IconURLColumn)
        End Function

        Public Sub SetIconURLNull()
            Me(Me.tableAffiliation.IconURLColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property ListIsAvailableOnWebsite() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableAffiliation.ListIsAvailableOnWebsiteColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ListIsAvailableOnWebsite' in table 'Affiliation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAffiliation.ListIsAvailableOnWebsiteColumn) = value
            End Set
        End Property

        Public Function IsListIsAvailableOnWebsiteNull() As Boolean
            Return Me.IsNull(Me.tableAffiliation.ListIsAvailableOnWebsiteColumn)
        End Function

        Public Sub SetListIsAvailableOnWebsiteNull()
            Me(Me.tableAffiliation.ListIsAvailableOnWebsiteColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property IsAffinity() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableAffiliation.IsAffinityColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IsAffinity' in table 'Affiliation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAffiliation.IsAffinityColumn) = value
            End Set
        End Property

        Public Function IsIsAffinityNull() As Boolean
            Return Me.IsNull(Me.tableAffiliation.IsAffinityColumn)
        End Function

        Public Sub SetIsAffinityNull()
            Me(Me.tableAffiliation.IsAffinityColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property IsEntity() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableAffiliation.IsEntityColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IsEntity' in table 'Affiliation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAffiliation.IsEntityColumn) = value
            End Set
        End Property

        Public Function IsIsEntityNull() As Boolean
            Return Me.IsNull(Me.tableAffiliation.IsEntityColumn)
        End Function

        Public Sub SetIsEntityNull()
            Me(Me.tableAffiliation.IsEntityColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property AffID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableAffiliation.AffIDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AffID' in table 'Affiliation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAffiliation.AffIDColumn) = value
            End Set
        End Property

        Public Function IsAffIDNull() As Boolean
            Return Me.IsNull(Me.tableAffiliation.AffIDColumn)
        End Function

        Public Sub SetAffIDNull()
            Me(Me.tableAffiliation.AffIDColumn) = Global.System.Convert.DBNull
        End Sub

    End Class
End Class
