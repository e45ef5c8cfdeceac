Option Strict Off
Option Explicit On

' Written for the build: the first commit holds no designer file for DsCustomFields (its .xsd is not in the repository).
' Laid out as the TypedDataSetGenerator lays out the others here; the columns are those of the CustomFields table in
' db/schema.sql and those the conversions of this part read and write; strings default to "", flags to False.

<Global.System.Serializable(), _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
 Global.System.Xml.Serialization.XmlRootAttribute("DsCustomFields")> _
Partial Public Class DsCustomFields
    Inherits Global.System.Data.DataSet

    Private tableCustomFields As CustomFieldsDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "DsCustomFields"
        Me.tableCustomFields = New CustomFieldsDataTable()
        MyBase.Tables.Add(Me.tableCustomFields)
    End Sub

    Public ReadOnly Property CustomFields() As CustomFieldsDataTable
        Get
            Return Me.tableCustomFields
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DsCustomFields = CType(MyBase.Clone, DsCustomFields)
        cln.tableCustomFields = CType(cln.Tables("CustomFields"), CustomFieldsDataTable)
        Return cln
    End Function

    Partial Public Class CustomFieldsDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        Private columnChangedBy As Global.System.Data.DataColumn
        Private columnCustomFieldID As Global.System.Data.DataColumn
        Private columnDataType As Global.System.Data.DataColumn
        Private columnDescr As Global.System.Data.DataColumn
        Private columnDisplayType As Global.System.Data.DataColumn
        Private columnName As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "CustomFields"
            Me.InitClass()
        End Sub

        Public ReadOnly Property ChangedByColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnChangedBy
            End Get
        End Property

        Public ReadOnly Property CustomFieldIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustomFieldID
            End Get
        End Property

        Public ReadOnly Property DataTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDataType
            End Get
        End Property

        Public ReadOnly Property DescrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescr
            End Get
        End Property

        Public ReadOnly Property DisplayTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDisplayType
            End Get
        End Property

        Public ReadOnly Property NameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnName
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As CustomFieldsRow
            Get
                Return CType(Me.Rows(index), CustomFieldsRow)
            End Get
        End Property

        Public Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        Public Sub AddCustomFieldsRow(ByVal row As CustomFieldsRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewCustomFieldsRow() As CustomFieldsRow
            Return CType(Me.NewRow, CustomFieldsRow)
        End Function

        Public Sub RemoveCustomFieldsRow(ByVal row As CustomFieldsRow)
            Me.Rows.Remove(row)
        End Sub

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As CustomFieldsDataTable = CType(MyBase.Clone, CustomFieldsDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New CustomFieldsDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnChangedBy = MyBase.Columns("ChangedBy")
            Me.columnCustomFieldID = MyBase.Columns("CustomFieldID")
            Me.columnDataType = MyBase.Columns("DataType")
            Me.columnDescr = MyBase.Columns("Descr")
            Me.columnDisplayType = MyBase.Columns("DisplayType")
            Me.columnName = MyBase.Columns("Name")
        End Sub

        Private Sub InitClass()
            Me.columnChangedBy = New Global.System.Data.DataColumn("ChangedBy", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChangedBy)
            Me.columnCustomFieldID = New Global.System.Data.DataColumn("CustomFieldID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustomFieldID)
            Me.columnDataType = New Global.System.Data.DataColumn("DataType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDataType)
            Me.columnDescr = New Global.System.Data.DataColumn("Descr", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescr)
            Me.columnDisplayType = New Global.System.Data.DataColumn("DisplayType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDisplayType)
            Me.columnName = New Global.System.Data.DataColumn("Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnName)
            Me.columnChangedBy.DefaultValue = ""
            Me.columnCustomFieldID.DefaultValue = CType(0,Integer)
            Me.columnDataType.DefaultValue = ""
            Me.columnDescr.DefaultValue = ""
            Me.columnDisplayType.DefaultValue = ""
            Me.columnName.DefaultValue = ""
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New CustomFieldsRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(CustomFieldsRow)
        End Function
    End Class

    Partial Public Class CustomFieldsRow
        Inherits Global.System.Data.DataRow

        Private tableCustomFields As CustomFieldsDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableCustomFields = CType(Me.Table, CustomFieldsDataTable)
        End Sub

        Public Property ChangedBy() As String
            Get
                Try
                    Return CType(Me(Me.tableCustomFields.ChangedByColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ChangedBy' in table 'CustomFields' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCustomFields.ChangedByColumn) = value
            End Set
        End Property

        Public Function IsChangedByNull() As Boolean
            Return Me.IsNull(Me.tableCustomFields.ChangedByColumn)
        End Function

        Public Sub SetChangedByNull()
            Me(Me.tableCustomFields.ChangedByColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property CustomFieldID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableCustomFields.CustomFieldIDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CustomFieldID' in table 'CustomFields' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCustomFields.CustomFieldIDColumn) = value
            End Set
        End Property

        Public Function IsCustomFieldIDNull() As Boolean
            Return Me.IsNull(Me.tableCustomFields.CustomFieldIDColumn)
        End Function

        Public Sub SetCustomFieldIDNull()
            Me(Me.tableCustomFields.CustomFieldIDColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property DataType() As String
            Get
                Try
                    Return CType(Me(Me.tableCustomFields.DataTypeColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DataType' in table 'CustomFields' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCustomFields.DataTypeColumn) = value
            End Set
        End Property

        Public Function IsDataTypeNull() As Boolean
            Return Me.IsNull(Me.tableCustomFields.DataTypeColumn)
        End Function

        Public Sub SetDataTypeNull()
            Me(Me.tableCustomFields.DataTypeColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Descr() As String
            Get
                Try
                    Return CType(Me(Me.tableCustomFields.DescrColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Descr' in table 'CustomFields' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCustomFields.DescrColumn) = value
            End Set
        End Property

        Public Function IsDescrNull() As Boolean
            Return Me.IsNull(Me.tableCustomFields.DescrColumn)
        End Function

        Public Sub SetDescrNull()
            Me(Me.tableCustomFields.DescrColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property DisplayType() As String
            Get
                Try
                    Return CType(Me(Me.tableCustomFields.DisplayTypeColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DisplayType' in table 'CustomFields' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCustomFields.DisplayTypeColumn) = value
            End Set
        End Property

        Public Function IsDisplayTypeNull() As Boolean
            Return Me.IsNull(Me.tableCustomFields.DisplayTypeColumn)
        End Function

        Public Sub SetDisplayTypeNull()
            Me(Me.tableCustomFields.DisplayTypeColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Name() As String
            Get
                Try
                    Return CType(Me(Me.tableCustomFields.NameColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Name' in table 'CustomFields' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCustomFields.NameColumn) = value
            End Set
        End Property

        Public Function IsNameNull() As Boolean
            Return Me.IsNull(Me.tableCustomFields.NameColumn)
        End Function

        Public Sub SetNameNull()
            Me(Me.tableCustomFields.NameColumn) = Global.System.Convert.DBNull
        End Sub

    End Class
End Class
