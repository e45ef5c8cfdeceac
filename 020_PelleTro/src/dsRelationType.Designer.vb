Option Strict Off
Option Explicit On

' Written for the build: the first commit holds no designer file for dsRelationType (its .xsd is not in the repository).
' Laid out as the TypedDataSetGenerator lays out the others here; the columns are those of the RelationType table in
' db/schema.sql and those the conversions of this part read and write; strings default to "", flags to False.

<Global.System.Serializable(), _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
 Global.System.Xml.Serialization.XmlRootAttribute("dsRelationType")> _
Partial Public Class dsRelationType
    Inherits Global.System.Data.DataSet

    Private tableRelationType As RelationTypeDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsRelationType"
        Me.tableRelationType = New RelationTypeDataTable()
        MyBase.Tables.Add(Me.tableRelationType)
    End Sub

    Public ReadOnly Property RelationType() As RelationTypeDataTable
        Get
            Return Me.tableRelationType
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As dsRelationType = CType(MyBase.Clone, dsRelationType)
        cln.tableRelationType = CType(cln.Tables("RelationType"), RelationTypeDataTable)
        Return cln
    End Function

    Partial Public Class RelationTypeDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        Private columnRelationTypeId As Global.System.Data.DataColumn
        Private columnRelationType As Global.System.Data.DataColumn
        Private columnRelationDescr As Global.System.Data.DataColumn
        Private columnInvRelationTypeId As Global.System.Data.DataColumn
        Private columnInvRelationType As Global.System.Data.DataColumn
        Private columnInvRelationDescr As Global.System.Data.DataColumn
        Private columnDateCreated As Global.System.Data.DataColumn
        Private columnDateChanged As Global.System.Data.DataColumn
        Private columnPrimaryRelation As Global.System.Data.DataColumn
        Private columnViewMembersOnly As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "RelationType"
            Me.InitClass()
        End Sub

        Public ReadOnly Property RelationTypeIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRelationTypeId
            End Get
        End Property

        Public ReadOnly Property RelationTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRelationType
            End Get
        End Property

        Public ReadOnly Property RelationDescrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRelationDescr
            End Get
        End Property

        Public ReadOnly Property InvRelationTypeIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvRelationTypeId
            End Get
        End Property

        Public ReadOnly Property InvRelationTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvRelationType
            End Get
        End Property

        Public ReadOnly Property InvRelationDescrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvRelationDescr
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

        Public ReadOnly Property PrimaryRelationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPrimaryRelation
            End Get
        End Property

        Public ReadOnly Property ViewMembersOnlyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnViewMembersOnly
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As RelationTypeRow
            Get
                Return CType(Me.Rows(index), RelationTypeRow)
            End Get
        End Property

        Public Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        Public Sub AddRelationTypeRow(ByVal row As RelationTypeRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewRelationTypeRow() As RelationTypeRow
            Return CType(Me.NewRow, RelationTypeRow)
        End Function

        Public Sub RemoveRelationTypeRow(ByVal row As RelationTypeRow)
            Me.Rows.Remove(row)
        End Sub

        Public Function FindByRelationTypeId(ByVal RelationTypeId As Integer) As RelationTypeRow
            Return CType(Me.Rows.Find(New Object() {RelationTypeId}), RelationTypeRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As RelationTypeDataTable = CType(MyBase.Clone, RelationTypeDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New RelationTypeDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnRelationTypeId = MyBase.Columns("RelationTypeId")
            Me.columnRelationType = MyBase.Columns("RelationType")
            Me.columnRelationDescr = MyBase.Columns("RelationDescr")
            Me.columnInvRelationTypeId = MyBase.Columns("InvRelationTypeId")
            Me.columnInvRelationType = MyBase.Columns("InvRelationType")
            Me.columnInvRelationDescr = MyBase.Columns("InvRelationDescr")
            Me.columnDateCreated = MyBase.Columns("DateCreated")
            Me.columnDateChanged = MyBase.Columns("DateChanged")
            Me.columnPrimaryRelation = MyBase.Columns("PrimaryRelation")
            Me.columnViewMembersOnly = MyBase.Columns("ViewMembersOnly")
        End Sub

        Private Sub InitClass()
            Me.columnRelationTypeId = New Global.System.Data.DataColumn("RelationTypeId", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRelationTypeId)
            Me.columnRelationType = New Global.System.Data.DataColumn("RelationType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRelationType)
            Me.columnRelationDescr = New Global.System.Data.DataColumn("RelationDescr", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRelationDescr)
            Me.columnInvRelationTypeId = New Global.System.Data.DataColumn("InvRelationTypeId", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvRelationTypeId)
            Me.columnInvRelationType = New Global.System.Data.DataColumn("InvRelationType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvRelationType)
            Me.columnInvRelationDescr = New Global.System.Data.DataColumn("InvRelationDescr", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvRelationDescr)
            Me.columnDateCreated = New Global.System.Data.DataColumn("DateCreated", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateCreated)
            Me.columnDateChanged = New Global.System.Data.DataColumn("DateChanged", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateChanged)
            Me.columnPrimaryRelation = New Global.System.Data.DataColumn("PrimaryRelation", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPrimaryRelation)
            Me.columnViewMembersOnly = New Global.System.Data.DataColumn("ViewMembersOnly", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnViewMembersOnly)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnRelationTypeId}, true))
            Me.columnRelationTypeId.AutoIncrement = true
            Me.columnRelationTypeId.AutoIncrementSeed = -1
            Me.columnRelationTypeId.AutoIncrementStep = -1
            Me.columnRelationTypeId.AllowDBNull = false
            Me.columnRelationType.DefaultValue = ""
            Me.columnRelationDescr.DefaultValue = ""
            Me.columnInvRelationTypeId.DefaultValue = CType(0,Integer)
            Me.columnInvRelationType.DefaultValue = ""
            Me.columnInvRelationDescr.DefaultValue = ""
            Me.columnViewMembersOnly.DefaultValue = ""
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New RelationTypeRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(RelationTypeRow)
        End Function
    End Class

    Partial Public Class RelationTypeRow
        Inherits Global.System.Data.DataRow

        Private tableRelationType As RelationTypeDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableRelationType = CType(Me.Table, RelationTypeDataTable)
        End Sub

        Public Property RelationTypeId() As Integer
            Get
                Try
                    Return CType(Me(Me.tableRelationType.RelationTypeIdColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RelationTypeId' in table 'RelationType' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelationType.RelationTypeIdColumn) = value
            End Set
        End Property

        Public Function IsRelationTypeIdNull() As Boolean
            Return Me.IsNull(Me.tableRelationType.RelationTypeIdColumn)
        End Function

        Public Sub SetRelationTypeIdNull()
            Me(Me.tableRelationType.RelationTypeIdColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property RelationType() As String
            Get
                Try
                    Return CType(Me(Me.tableRelationType.RelationTypeColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RelationType' in table 'RelationType' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelationType.RelationTypeColumn) = value
            End Set
        End Property

        Public Function IsRelationTypeNull() As Boolean
            Return Me.IsNull(Me.tableRelationType.RelationTypeColumn)
        End Function

        Public Sub SetRelationTypeNull()
            Me(Me.tableRelationType.RelationTypeColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property RelationDescr() As String
            Get
                Try
                    Return CType(Me(Me.tableRelationType.RelationDescrColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RelationDescr' in table 'RelationType' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelationType.RelationDescrColumn) = value
            End Set
        End Property

        Public Function IsRelationDescrNull() As Boolean
            Return Me.IsNull(Me.tableRelationType.RelationDescrColumn)
        End Function

        Public Sub SetRelationDescrNull()
            Me(Me.tableRelationType.RelationDescrColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property InvRelationTypeId() As Integer
            Get
                Try
                    Return CType(Me(Me.tableRelationType.InvRelationTypeIdColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InvRelationTypeId' in table 'RelationType' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelationType.InvRelationTypeIdColumn) = value
            End Set
        End Property

        Public Function IsInvRelationTypeIdNull() As Boolean
            Return Me.IsNull(Me.tableRelationType.InvRelationTypeIdColumn)
        End Function

        Public Sub SetInvRelationTypeIdNull()
            Me(Me.tableRelationType.InvRelationTypeIdColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property InvRelationType() As String
            Get
                Try
                    Return CType(Me(Me.tableRelationType.InvRelationTypeColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InvRelationType' in table 'RelationType' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelationType.InvRelationTypeColumn) = value
            End Set
        End Property

        Public Function IsInvRelationTypeNull() As Boolean
            Return Me.IsNull(Me.tableRelationType.InvRelationTypeColumn)
        End Function

        Public Sub SetInvRelationTypeNull()
            Me(Me.tableRelationType.InvRelationTypeColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property InvRelationDescr() As String
            Get
                Try
                    Return CType(Me(Me.tableRelationType.InvRelationDescrColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InvRelationDescr' in table 'RelationType' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelationType.InvRelationDescrColumn) = value
            End Set
        End Property

        Public Function IsInvRelationDescrNull() As Boolean
            Return Me.IsNull(Me.tableRelationType.InvRelationDescrColumn)
        End Function

        Public Sub SetInvRelationDescrNull()
            Me(Me.tableRelationType.InvRelationDescrColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property DateCreated() As Date
            Get
                Try
                    Return CType(Me(Me.tableRelationType.DateCreatedColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DateCreated' in table 'RelationType' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelationType.DateCreatedColumn) = value
            End Set
        End Property

        Public Function IsDateCreatedNull() As Boolean
            Return Me.IsNull(Me.tableRelationType.DateCreatedColumn)
        End Function

        Public Sub SetDateCreatedNull()
            Me(Me.tableRelationType.DateCreatedColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property DateChanged() As Date
            Get
                Try
                    Return CType(Me(Me.tableRelationType.DateChangedColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DateChanged' in table 'RelationType' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelationType.DateChangedColumn) = value
            End Set
        End Property

        Public Function IsDateChangedNull() As Boolean
            Return Me.IsNull(Me.tableRelationType.DateChangedColumn)
        End Function

        Public Sub SetDateChangedNull()
            Me(Me.tableRelationType.DateChangedColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property PrimaryRelation() As Date
            Get
                Try
                    Return CType(Me(Me.tableRelationType.PrimaryRelationColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PrimaryRelation' in table 'RelationType' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelationType.PrimaryRelationColumn) = value
            End Set
        End Property

        Public Function IsPrimaryRelationNull() As Boolean
            Return Me.IsNull(Me.tableRelationType.PrimaryRelationColumn)
        End Function

        Public Sub SetPrimaryRelationNull()
            Me(Me.tableRelationType.PrimaryRelationColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property ViewMembersOnly() As String
            Get
                Try
                    Return CType(Me(Me.tableRelationType.ViewMembersOnlyColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ViewMembersOnly' in table 'RelationType' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelationType.ViewMembersOnlyColumn) = value
            End Set
        End Property

        Public Function IsViewMembersOnlyNull() As Boolean
            Return Me.IsNull(Me.tableRelationType.ViewMembersOnlyColumn)
        End Function

        Public Sub SetViewMembersOnlyNull()
            Me(Me.tableRelationType.ViewMembersOnlyColumn) = Global.System.Convert.DBNull
        End Sub

    End Class
End Class
