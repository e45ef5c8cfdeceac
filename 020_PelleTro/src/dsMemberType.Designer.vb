Option Strict Off
Option Explicit On

' Written for the build: the first commit holds no designer file for dsMemberType (its .xsd is not in the repository).
' Laid out as the TypedDataSetGenerator lays out the others here; the columns are those of the MemberType table in
' db/schema.sql and those the conversions of this part read and write; strings default to "", flags to False.

<Global.System.Serializable(), _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
 Global.System.Xml.Serialization.XmlRootAttribute("dsMemberType")> _
Partial Public Class dsMemberType
    Inherits Global.System.Data.DataSet

    Private tableMemberType As MemberTypeDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsMemberType"
        Me.tableMemberType = New MemberTypeDataTable()
        MyBase.Tables.Add(Me.tableMemberType)
    End Sub

    Public ReadOnly Property MemberType() As MemberTypeDataTable
        Get
            Return Me.tableMemberType
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As dsMemberType = CType(MyBase.Clone, dsMemberType)
        cln.tableMemberType = CType(cln.Tables("MemberType"), MemberTypeDataTable)
        Return cln
    End Function

    Partial Public Class MemberTypeDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        Private columnMemberType As Global.System.Data.DataColumn
        Private columnMemberTypeDescr As Global.System.Data.DataColumn
        Private columnMemberIconBlue As Global.System.Data.DataColumn
        Private columnMemberIconGreen As Global.System.Data.DataColumn
        Private columnMemberIconPurple As Global.System.Data.DataColumn
        Private columnMemberIconYellow As Global.System.Data.DataColumn
        Private columnDateCreated As Global.System.Data.DataColumn
        Private columnDateChanged As Global.System.Data.DataColumn
        Private columnID As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "MemberType"
            Me.InitClass()
        End Sub

        Public ReadOnly Property MemberTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMemberType
            End Get
        End Property

        Public ReadOnly Property MemberTypeDescrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMemberTypeDescr
            End Get
        End Property

        Public ReadOnly Property MemberIconBlueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMemberIconBlue
            End Get
        End Property

        Public ReadOnly Property MemberIconGreenColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMemberIconGreen
            End Get
        End Property

        Public ReadOnly Property MemberIconPurpleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMemberIconPurple
            End Get
        End Property

        Public ReadOnly Property MemberIconYellowColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMemberIconYellow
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

        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As MemberTypeRow
            Get
                Return CType(Me.Rows(index), MemberTypeRow)
            End Get
        End Property

        Public Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        Public Sub AddMemberTypeRow(ByVal row As MemberTypeRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewMemberTypeRow() As MemberTypeRow
            Return CType(Me.NewRow, MemberTypeRow)
        End Function

        Public Sub RemoveMemberTypeRow(ByVal row As MemberTypeRow)
            Me.Rows.Remove(row)
        End Sub

        Public Function FindByID(ByVal ID As Integer) As MemberTypeRow
            Return CType(Me.Rows.Find(New Object() {ID}), MemberTypeRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As MemberTypeDataTable = CType(MyBase.Clone, MemberTypeDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New MemberTypeDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnMemberType = MyBase.Columns("MemberType")
            Me.columnMemberTypeDescr = MyBase.Columns("MemberTypeDescr")
            Me.columnMemberIconBlue = MyBase.Columns("MemberIconBlue")
            Me.columnMemberIconGreen = MyBase.Columns("MemberIconGreen")
            Me.columnMemberIconPurple = MyBase.Columns("MemberIconPurple")
            Me.columnMemberIconYellow = MyBase.Columns("MemberIconYellow")
            Me.columnDateCreated = MyBase.Columns("DateCreated")
            Me.columnDateChanged = MyBase.Columns("DateChanged")
            Me.columnID = MyBase.Columns("ID")
        End Sub

        Private Sub InitClass()
            Me.columnMemberType = New Global.System.Data.DataColumn("MemberType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMemberType)
            Me.columnMemberTypeDescr = New Global.System.Data.DataColumn("MemberTypeDescr", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMemberTypeDescr)
            Me.columnMemberIconBlue = New Global.System.Data.DataColumn("MemberIconBlue", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMemberIconBlue)
            Me.columnMemberIconGreen = New Global.System.Data.DataColumn("MemberIconGreen", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMemberIconGreen)
            Me.columnMemberIconPurple = New Global.System.Data.DataColumn("MemberIconPurple", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMemberIconPurple)
            Me.columnMemberIconYellow = New Global.System.Data.DataColumn("MemberIconYellow", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMemberIconYellow)
            Me.columnDateCreated = New Global.System.Data.DataColumn("DateCreated", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateCreated)
            Me.columnDateChanged = New Global.System.Data.DataColumn("DateChanged", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateChanged)
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnID}, true))
            Me.columnMemberType.DefaultValue = ""
            Me.columnMemberTypeDescr.DefaultValue = ""
            Me.columnMemberIconBlue.DefaultValue = ""
            Me.columnMemberIconGreen.DefaultValue = ""
            Me.columnMemberIconPurple.DefaultValue = ""
            Me.columnMemberIconYellow.DefaultValue = ""
            Me.columnID.AutoIncrement = true
            Me.columnID.AutoIncrementSeed = -1
            Me.columnID.AutoIncrementStep = -1
            Me.columnID.AllowDBNull = false
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New MemberTypeRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(MemberTypeRow)
        End Function
    End Class

    Partial Public Class MemberTypeRow
        Inherits Global.System.Data.DataRow

        Private tableMemberType As MemberTypeDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableMemberType = CType(Me.Table, MemberTypeDataTable)
        End Sub

        Public Property MemberType() As String
            Get
                Try
                    Return CType(Me(Me.tableMemberType.MemberTypeColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MemberType' in table 'MemberType' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMemberType.MemberTypeColumn) = value
            End Set
        End Property

        Public Function IsMemberTypeNull() As Boolean
            Return Me.IsNull(Me.tableMemberType.MemberTypeColumn)
        End Function

        Public Sub SetMemberTypeNull()
            Me(Me.tableMemberType.MemberTypeColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property MemberTypeDescr() As String
            Get
                Try
                    Return CType(Me(Me.tableMemberType.MemberTypeDescrColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MemberTypeDescr' in table 'MemberType' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMemberType.MemberTypeDescrColumn) = value
            End Set
        End Property

        Public Function IsMemberTypeDescrNull() As Boolean
            Return Me.IsNull(Me.tableMemberType.MemberTypeDescrColumn)
        End Function

        Public Sub SetMemberTypeDescrNull()
            Me(Me.tableMemberType.MemberTypeDescrColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property MemberIconBlue() As String
            Get
                Try
                    Return CType(Me(Me.tableMemberType.MemberIconBlueColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MemberIconBlue' in table 'MemberType' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMemberType.MemberIconBlueColumn) = value
            End Set
        End Property

        Public Function IsMemberIconBlueNull() As Boolean
            Return Me.IsNull(Me.tableMemberType.MemberIconBlueColumn)
        End Function

        Public Sub SetMemberIconBlueNull()
            Me(Me.tableMemberType.MemberIconBlueColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property MemberIconGreen() As String
            Get
                Try
                    Return CType(Me(Me.tableMemberType.MemberIconGreenColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MemberIconGreen' in table 'MemberType' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMemberType.MemberIconGreenColumn) = value
            End Set
        End Property

        Public Function IsMemberIconGreenNull() As Boolean
            Return Me.IsNull(Me.tableMemberType.MemberIconGreenColumn)
        End Function

        Public Sub SetMemberIconGreenNull()
            Me(Me.tableMemberType.MemberIconGreenColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property MemberIconPurple() As String
            Get
                Try
                    Return CType(Me(Me.tableMemberType.MemberIconPurpleColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MemberIconPurple' in table 'MemberType' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMemberType.MemberIconPurpleColumn) = value
            End Set
        End Property

        Public Function IsMemberIconPurpleNull() As Boolean
            Return Me.IsNull(Me.tableMemberType.MemberIconPurpleColumn)
        End Function

        Public Sub SetMemberIconPurpleNull()
            Me(Me.tableMemberType.MemberIconPurpleColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property MemberIconYellow() As String
            Get
                Try
                    Return CType(Me(Me.tableMemberType.MemberIconYellowColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MemberIconYellow' in table 'MemberType' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMemberType.MemberIconYellowColumn) = value
            End Set
        End Property

        Public Function IsMemberIconYellowNull() As Boolean
            Return Me.IsNull(Me.tableMemberType.MemberIconYellowColumn)
        End Function

        Public Sub SetMemberIconYellowNull()
            Me(Me.tableMemberType.MemberIconYellowColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property DateCreated() As Date
            Get
                Try
                    Return CType(Me(Me.tableMemberType.DateCreatedColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DateCreated' in table 'MemberType' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMemberType.DateCreatedColumn) = value
            End Set
        End Property

        Public Function IsDateCreatedNull() As Boolean
            Return Me.IsNull(Me.tableMemberType.DateCreatedColumn)
        End Function

        Public Sub SetDateCreatedNull()
            Me(Me.tableMemberType.DateCreatedColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property DateChanged() As Date
            Get
                Try
                    Return CType(Me(Me.tableMemberType.DateChangedColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DateChanged' in table 'MemberType' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMemberType.DateChangedColumn) = value
            End Set
        End Property

        Public Function IsDateChangedNull() As Boolean
            Return Me.IsNull(Me.tableMemberType.DateChangedColumn)
        End Function

        Public Sub SetDateChangedNull()
            Me(Me.tableMemberType.DateChangedColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property ID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableMemberType.IDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ID' in table 'MemberType' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMemberType.IDColumn) = value
            End Set
        End Property

        Public Function IsIDNull() As Boolean
            Return Me.IsNull(Me.tableMemberType.IDColumn)
        End Function

        Public Sub SetIDNull()
            Me(Me.tableMemberType.IDColumn) = Global.System.Convert.DBNull
        End Sub

    End Class
End Class
