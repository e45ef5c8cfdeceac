Option Strict Off
Option Explicit On

' Written for the build: the first commit holds no designer file for dsMemberActivityType (its .xsd is not in the repository).
' Laid out as the TypedDataSetGenerator lays out the others here; the columns are those of the MemberActivityType table in
' db/schema.sql and those the conversions of this part read and write; strings default to "", flags to False.

<Global.System.Serializable(), _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
 Global.System.Xml.Serialization.XmlRootAttribute("dsMemberActivityType")> _
Partial Public Class dsMemberActivityType
    Inherits Global.System.Data.DataSet

    Private tableMemberActivityType As MemberActivityTypeDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsMemberActivityType"
        Me.tableMemberActivityType = New MemberActivityTypeDataTable()
        MyBase.Tables.Add(Me.tableMemberActivityType)
    End Sub

    Public ReadOnly Property MemberActivityType() As MemberActivityTypeDataTable
        Get
            Return Me.tableMemberActivityType
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As dsMemberActivityType = CType(MyBase.Clone, dsMemberActivityType)
        cln.tableMemberActivityType = CType(cln.Tables("MemberActivityType"), MemberActivityTypeDataTable)
        Return cln
    End Function

    Partial Public Class MemberActivityTypeDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        Private columnActivityType As Global.System.Data.DataColumn
        Private columnDescr As Global.System.Data.DataColumn
        Private columnAddCode As Global.System.Data.DataColumn
        Private columnDropCode As Global.System.Data.DataColumn
        Private columnChangeCode As Global.System.Data.DataColumn
        Private columnDateCreated As Global.System.Data.DataColumn
        Private columnDateChanged As Global.System.Data.DataColumn
        Private columnActivityTypeID As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "MemberActivityType"
            Me.InitClass()
        End Sub

        Public ReadOnly Property ActivityTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnActivityType
            End Get
        End Property

        Public ReadOnly Property DescrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescr
            End Get
        End Property

        Public ReadOnly Property AddCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAddCode
            End Get
        End Property

        Public ReadOnly Property DropCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDropCode
            End Get
        End Property

        Public ReadOnly Property ChangeCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnChangeCode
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

        Public ReadOnly Property ActivityTypeIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnActivityTypeID
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As MemberActivityTypeRow
            Get
                Return CType(Me.Rows(index), MemberActivityTypeRow)
            End Get
        End Property

        Public Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        Public Sub AddMemberActivityTypeRow(ByVal row As MemberActivityTypeRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewMemberActivityTypeRow() As MemberActivityTypeRow
            Return CType(Me.NewRow, MemberActivityTypeRow)
        End Function

        Public Sub RemoveMemberActivityTypeRow(ByVal row As MemberActivityTypeRow)
            Me.Rows.Remove(row)
        End Sub

        Public Function FindByActivityTypeID(ByVal ActivityTypeID As Integer) As MemberActivityTypeRow
            Return CType(Me.Rows.Find(New Object() {ActivityTypeID}), MemberActivityTypeRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As MemberActivityTypeDataTable = CType(MyBase.Clone, MemberActivityTypeDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New MemberActivityTypeDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnActivityType = MyBase.Columns("ActivityType")
            Me.columnDescr = MyBase.Columns("Descr")
            Me.columnAddCode = MyBase.Columns("AddCode")
            Me.columnDropCode = MyBase.Columns("DropCode")
            Me.columnChangeCode = MyBase.Columns("ChangeCode")
            Me.columnDateCreated = MyBase.Columns("DateCreated")
            Me.columnDateChanged = MyBase.Columns("DateChanged")
            Me.columnActivityTypeID = MyBase.Columns("ActivityTypeID")
        End Sub

        Private Sub InitClass()
            Me.columnActivityType = New Global.System.Data.DataColumn("ActivityType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnActivityType)
            Me.columnDescr = New Global.System.Data.DataColumn("Descr", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescr)
            Me.columnAddCode = New Global.System.Data.DataColumn("AddCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAddCode)
            Me.columnDropCode = New Global.System.Data.DataColumn("DropCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDropCode)
            Me.columnChangeCode = New Global.System.Data.DataColumn("ChangeCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChangeCode)
            Me.columnDateCreated = New Global.System.Data.DataColumn("DateCreated", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateCreated)
            Me.columnDateChanged = New Global.System.Data.DataColumn("DateChanged", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateChanged)
            Me.columnActivityTypeID = New Global.System.Data.DataColumn("ActivityTypeID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnActivityTypeID)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnActivityTypeID}, true))
            Me.columnActivityType.DefaultValue = ""
            Me.columnDescr.DefaultValue = ""
            Me.columnAddCode.DefaultValue = ""
            Me.columnDropCode.DefaultValue = ""
            Me.columnChangeCode.DefaultValue = ""
            Me.columnActivityTypeID.AutoIncrement = true
            Me.columnActivityTypeID.AutoIncrementSeed = -1
            Me.columnActivityTypeID.AutoIncrementStep = -1
            Me.columnActivityTypeID.AllowDBNull = false
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New MemberActivityTypeRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(MemberActivityTypeRow)
        End Function
    End Class

    Partial Public Class MemberActivityTypeRow
        Inherits Global.System.Data.DataRow

        Private tableMemberActivityType As MemberActivityTypeDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableMemberActivityType = CType(Me.Table, MemberActivityTypeDataTable)
        End Sub

        Public Property ActivityType() As String
            Get
                Try
                    Return CType(Me(Me.tableMemberActivityType.ActivityTypeColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ActivityType' in table 'MemberActivityType' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMemberActivityType.ActivityTypeColumn) = value
            End Set
        End Property

        Public Function IsActivityTypeNull() As Boolean
            Return Me.IsNull(Me.tableMemberActivityType.ActivityTypeColumn)
        End Function

        Public Sub SetActivityTypeNull()
            Me(Me.tableMemberActivityType.ActivityTypeColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Descr() As String
            Get
                Try
                    Return CType(Me(Me.tableMemberActivityType.DescrColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Descr' in table 'MemberActivityType' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMemberActivityType.DescrColumn) = value
            End Set
        End Property

        Public Function IsDescrNull() As Boolean
            Return Me.IsNull(Me.tableMemberActivityType.DescrColumn)
        End Function

        Public Sub SetDescrNull()
            Me(Me.tableMemberActivityType.DescrColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property AddCode() As String
            Get
                Try
                    Return CType(Me(Me.tableMemberActivityType.AddCodeColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AddCode' in table 'MemberActivityType' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMemberActivityType.AddCodeColumn) = value
            End Set
        End Property

        Public Function IsAddCodeNull() As Boolean
            Return Me.IsNull(Me.tableMemberActivityType.AddCodeColumn)
        End Function

        Public Sub SetAddCodeNull()
            Me(Me.tableMemberActivityType.AddCodeColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property DropCode() As String
            Get
                Try
                    Return CType(Me(Me.tableMemberActivityType.DropCodeColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DropCode' in table 'MemberActivityType' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMemberActivityType.DropCodeColumn) = value
            End Set
        End Property

        Public Function IsDropCodeNull() As Boolean
            Return Me.IsNull(Me.tableMemberActivityType.DropCodeColumn)
        End Function

        Public Sub SetDropCodeNull()
            Me(Me.tableMemberActivityType.DropCodeColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property ChangeCode() As String
            Get
                Try
                    Return CType(Me(Me.tableMemberActivityType.ChangeCodeColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ChangeCode' in table 'MemberActivityType' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMemberActivityType.ChangeCodeColumn) = value
            End Set
        End Property

        Public Function IsChangeCodeNull() As Boolean
            Return Me.IsNull(Me.tableMemberActivityType.ChangeCodeColumn)
        End Function

        Public Sub SetChangeCodeNull()
            Me(Me.tableMemberActivityType.ChangeCodeColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property DateCreated() As Date
            Get
                Try
                    Return CType(Me(Me.tableMemberActivityType.DateCreatedColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DateCreated' in table 'MemberActivityType' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMemberActivityType.DateCreatedColumn) = value
            End Set
        End Property

        Public Function IsDateCreatedNull() As Boolean
            Return Me.IsNull(Me.tableMemberActivityType.DateCreatedColumn)
        End Function

        Public Sub SetDateCreatedNull()
            Me(Me.tableMemberActivityType.DateCreatedColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property DateChanged() As Date
            Get
                Try
                    Return CType(Me(Me.tableMemberActivityType.DateChangedColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DateChanged' in table 'MemberActivityType' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMemberActivityType.DateChangedColumn) = value
            End Set
        End Property

        Public Function IsDateChangedNull() As Boolean
            Return Me.IsNull(Me.tableMemberActivityType.DateChangedColumn)
        End Function

        Public Sub SetDateChangedNull()
            Me(Me.tableMemberActivityType.DateChangedColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property ActivityTypeID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableMemberActivityType.ActivityTypeIDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ActivityTypeID' in table 'MemberActivityType' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMemberActivityType.ActivityTypeIDColumn) = value
            End Set
        End Property

        Public Function IsActivityTypeIDNull() As Boolean
            Return Me.IsNull(Me.tableMemberActivityType.ActivityTypeIDColumn)
        End Function

        Public Sub SetActivityTypeIDNull()
            Me(Me.tableMemberActivityType.ActivityTypeIDColumn) = Global.System.Convert.DBNull
        End Sub

    End Class
End Class
