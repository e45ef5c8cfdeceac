Option Strict Off
Option Explicit On

' Written for the build: the first commit holds no designer file for dsPhoneType (its .xsd is not in the repository).
' Laid out as the TypedDataSetGenerator lays out the others here; the columns are those of the PhoneType table in
' db/schema.sql and those the conversions of this part read and write; strings default to "", flags to False.

<Global.System.Serializable(), _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
 Global.System.Xml.Serialization.XmlRootAttribute("dsPhoneType")> _
Partial Public Class dsPhoneType
    Inherits Global.System.Data.DataSet

    Private tablePhoneType As PhoneTypeDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsPhoneType"
        Me.tablePhoneType = New PhoneTypeDataTable()
        MyBase.Tables.Add(Me.tablePhoneType)
    End Sub

    Public ReadOnly Property PhoneType() As PhoneTypeDataTable
        Get
            Return Me.tablePhoneType
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As dsPhoneType = CType(MyBase.Clone, dsPhoneType)
        cln.tablePhoneType = CType(cln.Tables("PhoneType"), PhoneTypeDataTable)
        Return cln
    End Function

    Partial Public Class PhoneTypeDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        Private columnPhoneTypeID As Global.System.Data.DataColumn
        Private columnPhoneType As Global.System.Data.DataColumn
        Private columnPhoneTypeDescr As Global.System.Data.DataColumn
        Private columnDateCreated As Global.System.Data.DataColumn
        Private columnDateChanged As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "PhoneType"
            Me.InitClass()
        End Sub

        Public ReadOnly Property PhoneTypeIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPhoneTypeID
            End Get
        End Property

        Public ReadOnly Property PhoneTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPhoneType
            End Get
        End Property

        Public ReadOnly Property PhoneTypeDescrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPhoneTypeDescr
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

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As PhoneTypeRow
            Get
                Return CType(Me.Rows(index), PhoneTypeRow)
            End Get
        End Property

        Public Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        Public Sub AddPhoneTypeRow(ByVal row As PhoneTypeRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewPhoneTypeRow() As PhoneTypeRow
            Return CType(Me.NewRow, PhoneTypeRow)
        End Function

        Public Sub RemovePhoneTypeRow(ByVal row As PhoneTypeRow)
            Me.Rows.Remove(row)
        End Sub

        Public Function FindByPhoneTypeID(ByVal PhoneTypeID As Integer) As PhoneTypeRow
            Return CType(Me.Rows.Find(New Object() {PhoneTypeID}), PhoneTypeRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As PhoneTypeDataTable = CType(MyBase.Clone, PhoneTypeDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New PhoneTypeDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnPhoneTypeID = MyBase.Columns("PhoneTypeID")
            Me.columnPhoneType = MyBase.Columns("PhoneType")
            Me.columnPhoneTypeDescr = MyBase.Columns("PhoneTypeDescr")
            Me.columnDateCreated = MyBase.Columns("DateCreated")
            Me.columnDateChanged = MyBase.Columns("DateChanged")
        End Sub

        Private Sub InitClass()
            Me.columnPhoneTypeID = New Global.System.Data.DataColumn("PhoneTypeID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPhoneTypeID)
            Me.columnPhoneType = New Global.System.Data.DataColumn("PhoneType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPhoneType)
            Me.columnPhoneTypeDescr = New Global.System.Data.DataColumn("PhoneTypeDescr", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPhoneTypeDescr)
            Me.columnDateCreated = New Global.System.Data.DataColumn("DateCreated", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateCreated)
            Me.columnDateChanged = New Global.System.Data.DataColumn("DateChanged", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateChanged)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnPhoneTypeID}, true))
            Me.columnPhoneTypeID.AutoIncrement = true
            Me.columnPhoneTypeID.AutoIncrementSeed = -1
            Me.columnPhoneTypeID.AutoIncrementStep = -1
            Me.columnPhoneTypeID.AllowDBNull = false
            Me.columnPhoneType.DefaultValue = ""
            Me.columnPhoneType.MaxLength = 50
            Me.columnPhoneTypeDescr.DefaultValue = ""
            Me.columnPhoneTypeDescr.MaxLength = 254
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New PhoneTypeRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(PhoneTypeRow)
        End Function
    End Class

    Partial Public Class PhoneTypeRow
        Inherits Global.System.Data.DataRow

        Private tablePhoneType As PhoneTypeDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablePhoneType = CType(Me.Table, PhoneTypeDataTable)
        End Sub

        Public Property PhoneTypeID() As Integer
            Get
                Try
                    Return CType(Me(Me.tablePhoneType.PhoneTypeIDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PhoneTypeID' in table 'PhoneType' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePhoneType.PhoneTypeIDColumn) = value
            End Set
        End Property

        Public Function IsPhoneTypeIDNull() As Boolean
            Return Me.IsNull(Me.tablePhoneType.PhoneTypeIDColumn)
        End Function

        Public Sub SetPhoneTypeIDNull()
            Me(Me.tablePhoneType.PhoneTypeIDColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property PhoneType() As String
            Get
                Try
                    Return CType(Me(Me.tablePhoneType.PhoneTypeColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PhoneType' in table 'PhoneType' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePhoneType.PhoneTypeColumn) = value
            End Set
        End Property

        Public Function IsPhoneTypeNull() As Boolean
            Return Me.IsNull(Me.tablePhoneType.PhoneTypeColumn)
        End Function

        Public Sub SetPhoneTypeNull()
            Me(Me.tablePhoneType.PhoneTypeColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property PhoneTypeDescr() As String
            Get
                Try
                    Return CType(Me(Me.tablePhoneType.PhoneTypeDescrColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PhoneTypeDescr' in table 'PhoneType' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePhoneType.PhoneTypeDescrColumn) = value
            End Set
        End Property

        Public Function IsPhoneTypeDescrNull() As Boolean
            Return Me.IsNull(Me.tablePhoneType.PhoneTypeDescrColumn)
        End Function

        Public Sub SetPhoneTypeDescrNull()
            Me(Me.tablePhoneType.PhoneTypeDescrColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property DateCreated() As Date
            Get
                Try
                    Return CType(Me(Me.tablePhoneType.DateCreatedColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DateCreated' in table 'PhoneType' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePhoneType.DateCreatedColumn) = value
            End Set
        End Property

        Public Function IsDateCreatedNull() As Boolean
            Return Me.IsNull(Me.tablePhoneType.DateCreatedColumn)
        End Function

        Public Sub SetDateCreatedNull()
            Me(Me.tablePhoneType.DateCreatedColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property DateChanged() As Date
            Get
                Try
                    Return CType(Me(Me.tablePhoneType.DateChangedColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DateChanged' in table 'PhoneType' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePhoneType.DateChangedColumn) = value
            End Set
        End Property

        Public Function IsDateChangedNull() As Boolean
            Return Me.IsNull(Me.tablePhoneType.DateChangedColumn)
        End Function

        Public Sub SetDateChangedNull()
            Me(Me.tablePhoneType.DateChangedColumn) = Global.System.Convert.DBNull
        End Sub

    End Class
End Class
