Option Strict Off
Option Explicit On

' Written for the build: the first commit holds no designer file for dsVertOwner2 (its .xsd is not in the repository).
' Laid out as the TypedDataSetGenerator lays out the others here; the columns are those of the VertAptAssoc_ProfileType_Owner table in
' db/schema.sql and those the conversions of this part read and write; strings default to "", flags to False.

<Global.System.Serializable(), _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
 Global.System.Xml.Serialization.XmlRootAttribute("dsVertOwner2")> _
Partial Public Class dsVertOwner2
    Inherits Global.System.Data.DataSet

    Private tableVertAptAssoc_ProfileType_Owner As VertAptAssoc_ProfileType_OwnerDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsVertOwner2"
        Me.tableVertAptAssoc_ProfileType_Owner = New VertAptAssoc_ProfileType_OwnerDataTable()
        MyBase.Tables.Add(Me.tableVertAptAssoc_ProfileType_Owner)
    End Sub

    Public ReadOnly Property VertAptAssoc_ProfileType_Owner() As VertAptAssoc_ProfileType_OwnerDataTable
        Get
            Return Me.tableVertAptAssoc_ProfileType_Owner
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As dsVertOwner2 = CType(MyBase.Clone, dsVertOwner2)
        cln.tableVertAptAssoc_ProfileType_Owner = CType(cln.Tables("VertAptAssoc_ProfileType_Owner"), VertAptAssoc_ProfileType_OwnerDataTable)
        Return cln
    End Function

    Partial Public Class VertAptAssoc_ProfileType_OwnerDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        Private columnProfileId As Global.System.Data.DataColumn
        Private columnOwnerStatusTypeId As Global.System.Data.DataColumn
        Private columnTotalUnitsInPortfolio As Global.System.Data.DataColumn
        Private columnTotalUnitsInPortfolioOverridden As Global.System.Data.DataColumn
        Private columnVELVETIXId As Global.System.Data.DataColumn
        Private columnId As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "VertAptAssoc_ProfileType_Owner"
            Me.InitClass()
        End Sub

        Public ReadOnly Property ProfileIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProfileId
            End Get
        End Property

        Public ReadOnly Property OwnerStatusTypeIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOwnerStatusTypeId
            End Get
        End Property

        Public ReadOnly Property TotalUnitsInPortfolioColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTotalUnitsInPortfolio
            End Get
        End Property

        Public ReadOnly Property TotalUnitsInPortfolioOverriddenColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTotalUnitsInPortfolioOverridden
            End Get
        End Property

        Public ReadOnly Property VELVETIXIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVELVETIXId
            End Get
        End Property

        Public ReadOnly Property IdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnId
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As VertAptAssoc_ProfileType_OwnerRow
            Get
                Return CType(Me.Rows(index), VertAptAssoc_ProfileType_OwnerRow)
            End Get
        End Property

        Public Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        Public Sub AddVertAptAssoc_ProfileType_OwnerRow(ByVal row As VertAptAssoc_ProfileType_OwnerRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewVertAptAssoc_ProfileType_OwnerRow() As VertAptAssoc_ProfileType_OwnerRow
            Return CType(Me.NewRow, VertAptAssoc_ProfileType_OwnerRow)
        End Function

        Public Sub RemoveVertAptAssoc_ProfileType_OwnerRow(ByVal row As VertAptAssoc_ProfileType_OwnerRow)
            Me.Rows.Remove(row)
        End Sub

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As VertAptAssoc_ProfileType_OwnerDataTable = CType(MyBase.Clone, VertAptAssoc_ProfileType_OwnerDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New VertAptAssoc_ProfileType_OwnerDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnProfileId = MyBase.Columns("ProfileId")
            Me.columnOwnerStatusTypeId = MyBase.Columns("OwnerStatusTypeId")
            Me.columnTotalUnitsInPortfolio = MyBase.Columns("TotalUnitsInPortfolio")
            Me.columnTotalUnitsInPortfolioOverridden = MyBase.Columns("TotalUnitsInPortfolioOverridden")
            Me.columnVELVETIXId = MyBase.Columns("VELVETIXId")
            Me.columnId = MyBase.Columns("Id")
        End Sub

        Private Sub InitClass()
            Me.columnProfileId = New Global.System.Data.DataColumn("ProfileId", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProfileId)
            Me.columnOwnerStatusTypeId = New Global.System.Data.DataColumn("OwnerStatusTypeId", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOwnerStatusTypeId)
            Me.columnTotalUnitsInPortfolio = New Global.System.Data.DataColumn("TotalUnitsInPortfolio", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotalUnitsInPortfolio)
            Me.columnTotalUnitsInPortfolioOverridden = New Global.System.Data.DataColumn("TotalUnitsInPortfolioOverridden", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotalUnitsInPortfolioOverridden)
            Me.columnVELVETIXId = New Global.System.Data.DataColumn("VELVETIXId", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVELVETIXId)
            Me.columnId = New Global.System.Data.DataColumn("Id", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnId)
            Me.columnProfileId.DefaultValue = CType(0,Integer)
            Me.columnOwnerStatusTypeId.DefaultValue = CType(0,Integer)
            Me.columnTotalUnitsInPortfolio.DefaultValue = CType(0,Integer)
            Me.columnTotalUnitsInPortfolioOverridden.DefaultValue = CType(false,Boolean)
            Me.columnVELVETIXId.DefaultValue = ""
            Me.columnId.DefaultValue = CType(0,Integer)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New VertAptAssoc_ProfileType_OwnerRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(VertAptAssoc_ProfileType_OwnerRow)
        End Function
    End Class

    Partial Public Class VertAptAssoc_ProfileType_OwnerRow
        Inherits Global.System.Data.DataRow

        Private tableVertAptAssoc_ProfileType_Owner As VertAptAssoc_ProfileType_OwnerDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableVertAptAssoc_ProfileType_Owner = CType(Me.Table, VertAptAssoc_ProfileType_OwnerDataTable)
        End Sub

        Public Property ProfileId() As Integer
            Get
                Try
                    Return CType(Me(Me.tableVertAptAssoc_ProfileType_Owner.ProfileIdColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ProfileId' in table 'VertAptAssoc_ProfileType_Owner' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableVertAptAssoc_ProfileType_Owner.ProfileIdColumn) = value
            End Set
        End Property

        Public Function IsProfileIdNull() As Boolean
            Return Me.IsNull(Me.tableVertAptAssoc_ProfileType_Owner.ProfileIdColumn)
        End Function

        Public Sub SetProfileIdNull()
            Me(Me.tableVertAptAssoc_ProfileType_Owner.ProfileIdColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property OwnerStatusTypeId() As Integer
            Get
                Try
                    Return CType(Me(Me.tableVertAptAssoc_ProfileType_Owner.OwnerStatusTypeIdColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OwnerStatusTypeId' in table 'VertAptAssoc_ProfileType_Owner' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableVertAptAssoc_ProfileType_Owner.OwnerStatusTypeIdColumn) = value
            End Set
        End Property

        Public Function IsOwnerStatusTypeIdNull() As Boolean
            Return Me.IsNull(Me.tableVertAptAssoc_ProfileType_Owner.OwnerStatusTypeIdColumn)
        End Function

        Public Sub SetOwnerStatusTypeIdNull()
            Me(Me.tableVertAptAssoc_ProfileType_Owner.OwnerStatusTypeIdColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property TotalUnitsInPortfolio() As Integer
            Get
                Try
                    Return CType(Me(Me.tableVertAptAssoc_ProfileType_Owner.TotalUnitsInPortfolioColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TotalUnitsInPortfolio' in table 'VertAptAssoc_ProfileType_Owner' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableVertAptAssoc_ProfileType_Owner.TotalUnitsInPortfolioColumn) = value
            End Set
        End Property

        Public Function IsTotalUnitsInPortfolioNull() As Boolean
            Return Me.IsNull(Me.tableVertAptAssoc_ProfileType_Owner.TotalUnitsInPortfolioColumn)
        End Function

        Public Sub SetTotalUnitsInPortfolioNull()
            Me(Me.tableVertAptAssoc_ProfileType_Owner.TotalUnitsInPortfolioColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property TotalUnitsInPortfolioOverridden() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableVertAptAssoc_ProfileType_Owner.TotalUnitsInPortfolioOverriddenColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TotalUnitsInPortfolioOverridden' in table 'VertAptAssoc_ProfileType_Owner' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableVertAptAssoc_ProfileType_Owner.TotalUnitsInPortfolioOverriddenColumn) = value
            End Set
        End Property

        Public Function IsTotalUnitsInPortfolioOverriddenNull() As Boolean
            Return Me.IsNull(Me.tableVertAptAssoc_ProfileType_Owner.TotalUnitsInPortfolioOverriddenColumn)
        End Function

        Public Sub SetTotalUnitsInPortfolioOverriddenNull()
            Me(Me.tableVertAptAssoc_ProfileType_Owner.TotalUnitsInPortfolioOverriddenColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property VELVETIXId() As String
            Get
                Try
                    Return CType(Me(Me.tableVertAptAssoc_ProfileType_Owner.VELVETIXIdColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VELVETIXId' in table 'VertAptAssoc_ProfileType_Owner' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableVertAptAssoc_ProfileType_Owner.VELVETIXIdColumn) = value
            End Set
        End Property

        Public Function IsVELVETIXIdNull() As Boolean
            Return Me.IsNull(Me.tableVertAptAssoc_ProfileType_Owner.VELVETIXIdColumn)
        End Function

        Public Sub SetVELVETIXIdNull()
            Me(Me.tableVertAptAssoc_ProfileType_Owner.VELVETIXIdColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Id() As Integer
            Get
                Try
                    Return CType(Me(Me.tableVertAptAssoc_ProfileType_Owner.IdColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Id' in table 'VertAptAssoc_ProfileType_Owner' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableVertAptAssoc_ProfileType_Owner.IdColumn) = value
            End Set
        End Property

        Public Function IsIdNull() As Boolean
            Return Me.IsNull(Me.tableVertAptAssoc_ProfileType_Owner.IdColumn)
        End Function

        Public Sub SetIdNull()
            Me(Me.tableVertAptAssoc_ProfileType_Owner.IdColumn) = Global.System.Convert.DBNull
        End Sub

    End Class
End Class
