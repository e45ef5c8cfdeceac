Option Strict Off
Option Explicit On

' Written for the build: the first commit holds no designer file for DsWebContentType (its .xsd is not in the repository).
' Laid out as the TypedDataSetGenerator lays out the others here; the columns are those of the WebContentType table in
' db/schema.sql and those the conversions of this part read and write; strings default to "", flags to False.

<Global.System.Serializable(), _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
 Global.System.Xml.Serialization.XmlRootAttribute("DsWebContentType")> _
Partial Public Class DsWebContentType
    Inherits Global.System.Data.DataSet

    Private tableWebContentType As WebContentTypeDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "DsWebContentType"
        Me.tableWebContentType = New WebContentTypeDataTable()
        MyBase.Tables.Add(Me.tableWebContentType)
    End Sub

    Public ReadOnly Property WebContentType() As WebContentTypeDataTable
        Get
            Return Me.tableWebContentType
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DsWebContentType = CType(MyBase.Clone, DsWebContentType)
        cln.tableWebContentType = CType(cln.Tables("WebContentType"), WebContentTypeDataTable)
        Return cln
    End Function

    Partial Public Class WebContentTypeDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        Private columnContentType As Global.System.Data.DataColumn
        Private columnDescr As Global.System.Data.DataColumn
        Private columnContentTypeID As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "WebContentType"
            Me.InitClass()
        End Sub

        Public ReadOnly Property ContentTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnContentType
            End Get
        End Property

        Public ReadOnly Property DescrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescr
            End Get
        End Property

        Public ReadOnly Property ContentTypeIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnContentTypeID
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As WebContentTypeRow
            Get
                Return CType(Me.Rows(index), WebContentTypeRow)
            End Get
        End Property

        Public Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        Public Sub AddWebContentTypeRow(ByVal row As WebContentTypeRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewWebContentTypeRow() As WebContentTypeRow
            Return CType(Me.NewRow, WebContentTypeRow)
        End Function

        Public Sub RemoveWebContentTypeRow(ByVal row As WebContentTypeRow)
            Me.Rows.Remove(row)
        End Sub

        Public Function FindByContentTypeID(ByVal ContentTypeID As Integer) As WebContentTypeRow
            Return CType(Me.Rows.Find(New Object() {ContentTypeID}), WebContentTypeRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As WebContentTypeDataTable = CType(MyBase.Clone, WebContentTypeDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New WebContentTypeDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnContentType = MyBase.Columns("ContentType")
            Me.columnDescr = MyBase.Columns("Descr")
            Me.columnContentTypeID = MyBase.Columns("ContentTypeID")
        End Sub

        Private Sub InitClass()
            Me.columnContentType = New Global.System.Data.DataColumn("ContentType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnContentType)
            Me.columnDescr = New Global.System.Data.DataColumn("Descr", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescr)
            Me.columnContentTypeID = New Global.System.Data.DataColumn("ContentTypeID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnContentTypeID)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnContentTypeID}, true))
            Me.columnContentType.DefaultValue = ""
            Me.columnDescr.DefaultValue = ""
            Me.columnContentTypeID.AutoIncrement = true
            Me.columnContentTypeID.AutoIncrementSeed = -1
            Me.columnContentTypeID.AutoIncrementStep = -1
            Me.columnContentTypeID.AllowDBNull = false
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New WebContentTypeRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(WebContentTypeRow)
        End Function
    End Class

    Partial Public Class WebContentTypeRow
        Inherits Global.System.Data.DataRow

        Private tableWebContentType As WebContentTypeDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableWebContentType = CType(Me.Table, WebContentTypeDataTable)
        End Sub

        Public Property ContentType() As String
            Get
                Try
                    Return CType(Me(Me.tableWebContentType.ContentTypeColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ContentType' in table 'WebContentType' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebContentType.ContentTypeColumn) = value
            End Set
        End Property

        Public Function IsContentTypeNull() As Boolean
            Return Me.IsNull(Me.tableWebContentType.ContentTypeColumn)
        End Function

        Public Sub SetContentTypeNull()
            Me(Me.tableWebContentType.ContentTypeColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Descr() As String
            Get
                Try
                    Return CType(Me(Me.tableWebContentType.DescrColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Descr' in table 'WebContentType' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebContentType.DescrColumn) = value
            End Set
        End Property

        Public Function IsDescrNull() As Boolean
            Return Me.IsNull(Me.tableWebContentType.DescrColumn)
        End Function

        Public Sub SetDescrNull()
            Me(Me.tableWebContentType.DescrColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property ContentTypeID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableWebContentType.ContentTypeIDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ContentTypeID' in table 'WebContentType' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebContentType.ContentTypeIDColumn) = value
            End Set
        End Property

        Public Function IsContentTypeIDNull() As Boolean
            Return Me.IsNull(Me.tableWebContentType.ContentTypeIDColumn)
        End Function

        Public Sub SetContentTypeIDNull()
            Me(Me.tableWebContentType.ContentTypeIDColumn) = Global.System.Convert.DBNull
        End Sub

    End Class
End Class
