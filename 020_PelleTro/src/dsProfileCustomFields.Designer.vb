Option Strict Off
Option Explicit On

' Written for the build: the first commit holds no designer file for dsProfileCustomFields (its .xsd is not in the repository).
' Laid out as the TypedDataSetGenerator lays out the others here; the columns are those of the ProfileCustomFields table in
' db/schema.sql and those the conversions of this part read and write; strings default to "", flags to False.

<Global.System.Serializable(), _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
 Global.System.Xml.Serialization.XmlRootAttribute("dsProfileCustomFields")> _
Partial Public Class dsProfileCustomFields
    Inherits Global.System.Data.DataSet

    Private tableProfileCustomFields As ProfileCustomFieldsDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsProfileCustomFields"
        Me.tableProfileCustomFields = New ProfileCustomFieldsDataTable()
        MyBase.Tables.Add(Me.tableProfileCustomFields)
    End Sub

    Public ReadOnly Property ProfileCustomFields() As ProfileCustomFieldsDataTable
        Get
            Return Me.tableProfileCustomFields
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As dsProfileCustomFields = CType(MyBase.Clone, dsProfileCustomFields)
        cln.tableProfileCustomFields = CType(cln.Tables("ProfileCustomFields"), ProfileCustomFieldsDataTable)
        Return cln
    End Function

    Partial Public Class ProfileCustomFieldsDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        Private columnCustomFieldID As Global.System.Data.DataColumn
        Private columnFieldValue As Global.System.Data.DataColumn
        Private columnID As Global.System.Data.DataColumn
        Private columnProfileID As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "ProfileCustomFields"
            Me.InitClass()
        End Sub

        Public ReadOnly Property CustomFieldIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustomFieldID
            End Get
        End Property

        Public ReadOnly Property FieldValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFieldValue
            End Get
        End Property

        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property

        Public ReadOnly Property ProfileIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProfileID
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As ProfileCustomFieldsRow
            Get
                Return CType(Me.Rows(index), ProfileCustomFieldsRow)
            End Get
        End Property

        Public Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        Public Sub AddProfileCustomFieldsRow(ByVal row As ProfileCustomFieldsRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewProfileCustomFieldsRow() As ProfileCustomFieldsRow
            Return CType(Me.NewRow, ProfileCustomFieldsRow)
        End Function

        Public Sub RemoveProfileCustomFieldsRow(ByVal row As ProfileCustomFieldsRow)
            Me.Rows.Remove(row)
        End Sub

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ProfileCustomFieldsDataTable = CType(MyBase.Clone, ProfileCustomFieldsDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ProfileCustomFieldsDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnCustomFieldID = MyBase.Columns("CustomFieldID")
            Me.columnFieldValue = MyBase.Columns("FieldValue")
            Me.columnID = MyBase.Columns("ID")
            Me.columnProfileID = MyBase.Columns("ProfileID")
        End Sub

        Private Sub InitClass()
            Me.columnCustomFieldID = New Global.System.Data.DataColumn("CustomFieldID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustomFieldID)
            Me.columnFieldValue = New Global.System.Data.DataColumn("FieldValue", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFieldValue)
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnProfileID = New Global.System.Data.DataColumn("ProfileID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProfileID)
            Me.columnCustomFieldID.DefaultValue = CType(0,Integer)
            Me.columnFieldValue.DefaultValue = ""
            Me.columnID.DefaultValue = CType(0,Integer)
            Me.columnProfileID.DefaultValue = CType(0,Integer)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ProfileCustomFieldsRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ProfileCustomFieldsRow)
        End Function
    End Class

    Partial Public Class ProfileCustomFieldsRow
        Inherits Global.System.Data.DataRow

        Private tableProfileCustomFields As ProfileCustomFieldsDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableProfileCustomFields = CType(Me.Table, ProfileCustomFieldsDataTable)
        End Sub

        Public Property CustomFieldID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableProfileCustomFields.CustomFieldIDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CustomFieldID' in table 'ProfileCustomFields' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfileCustomFields.CustomFieldIDColumn) = value
            End Set
        End Property

        Public Function IsCustomFieldIDNull() As Boolean
            Return Me.IsNull(Me.tableProfileCustomFields.CustomFieldIDColumn)
        End Function

        Public Sub SetCustomFieldIDNull()
            Me(Me.tableProfileCustomFields.CustomFieldIDColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property FieldValue() As String
            Get
                Try
                    Return CType(Me(Me.tableProfileCustomFields.FieldValueColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FieldValue' in table 'ProfileCustomFields' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfileCustomFields.FieldValueColumn) = value
            End Set
        End Property

        Public Function IsFieldValueNull() As Boolean
            Return Me.IsNull(Me.tableProfileCustomFields.FieldValueColumn)
        End Function

        Public Sub SetFieldValueNull()
            Me(Me.tableProfileCustomFields.FieldValueColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property ID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableProfileCustomFields.IDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ID' in table 'ProfileCustomFields' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfileCustomFields.IDColumn) = value
            End Set
        End Property

        Public Function IsIDNull() As Boolean
            Return Me.IsNull(Me.tableProfileCustomFields.IDColumn)
        End Function

        Public Sub SetIDNull()
            Me(Me.tableProfileCustomFields.IDColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property ProfileID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableProfileCustomFields.ProfileIDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ProfileID' in table 'ProfileCustomFields' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfileCustomFields.ProfileIDColumn) = value
            End Set
        End Property

        Public Function IsProfileIDNull() As Boolean
            Return Me.IsNull(Me.tableProfileCustomFields.ProfileIDColumn)
        End Function

        Public Sub SetProfileIDNull()
            Me(Me.tableProfileCustomFields.ProfileIDColumn) = Global.System.Convert.DBNull
        End Sub

    End Class
End Class
