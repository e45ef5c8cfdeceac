Option Strict Off
Option Explicit On

' Written for the build: the first commit holds no designer file for DsAffPro (its .xsd is not in the repository).
' Laid out as the TypedDataSetGenerator lays out the others here; the columns are those of the AffPro table in
' db/schema.sql and those the conversions of this part read and write; strings default to "", flags to False.

<Global.System.Serializable(), _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
 Global.System.Xml.Serialization.XmlRootAttribute("DsAffPro")> _
Partial Public Class DsAffPro
    Inherits Global.System.Data.DataSet

    Private tableAffPro As AffProDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "DsAffPro"
        Me.tableAffPro = New AffProDataTable()
        MyBase.Tables.Add(Me.tableAffPro)
    End Sub

    Public ReadOnly Property AffPro() As AffProDataTable
        Get
            Return Me.tableAffPro
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DsAffPro = CType(MyBase.Clone, DsAffPro)
        cln.tableAffPro = CType(cln.Tables("AffPro"), AffProDataTable)
        Return cln
    End Function

    Partial Public Class AffProDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        Private columnAffCode As Global.System.Data.DataColumn
        Private columnProfileID As Global.System.Data.DataColumn
        Private columnAffProID As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "AffPro"
            Me.InitClass()
        End Sub

        Public ReadOnly Property AffCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAffCode
            End Get
        End Property

        Public ReadOnly Property ProfileIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProfileID
            End Get
        End Property

        Public ReadOnly Property AffProIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAffProID
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As AffProRow
            Get
                Return CType(Me.Rows(index), AffProRow)
            End Get
        End Property

        Public Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        Public Sub AddAffProRow(ByVal row As AffProRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewAffProRow() As AffProRow
            Return CType(Me.NewRow, AffProRow)
        End Function

        Public Sub RemoveAffProRow(ByVal row As AffProRow)
            Me.Rows.Remove(row)
        End Sub

        Public Function FindByAffProID(ByVal AffProID As Integer) As AffProRow
            Return CType(Me.Rows.Find(New Object() {AffProID}), AffProRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As AffProDataTable = CType(MyBase.Clone, AffProDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New AffProDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnAffCode = MyBase.Columns("AffCode")
            Me.columnProfileID = MyBase.Columns("ProfileID")
            Me.columnAffProID = MyBase.Columns("AffProID")
        End Sub

        Private Sub InitClass()
            Me.columnAffCode = New Global.System.Data.DataColumn("AffCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAffCode)
            Me.columnProfileID = New Global.System.Data.DataColumn("ProfileID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProfileID)
            Me.columnAffProID = New Global.System.Data.DataColumn("AffProID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAffProID)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnAffProID}, true))
            Me.columnAffCode.DefaultValue = ""
            Me.columnAffCode.MaxLength = 254
            Me.columnProfileID.DefaultValue = CType(0,Integer)
            Me.columnAffProID.AutoIncrement = true
            Me.columnAffProID.AutoIncrementSeed = -1
            Me.columnAffProID.AutoIncrementStep = -1
            Me.columnAffProID.AllowDBNull = false
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New AffProRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(AffProRow)
        End Function
    End Class

    Partial Public Class AffProRow
        Inherits Global.System.Data.DataRow

        Private tableAffPro As AffProDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableAffPro = CType(Me.Table, AffProDataTable)
        End Sub

        Public Property AffCode() As String
            Get
                Try
                    Return CType(Me(Me.tableAffPro.AffCodeColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AffCode' in table 'AffPro' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAffPro.AffCodeColumn) = value
            End Set
        End Property

        Public Function IsAffCodeNull() As Boolean
            Return Me.IsNull(Me.tableAffPro.AffCodeColumn)
        End Function

        Public Sub SetAffCodeNull()
            Me(Me.tableAffPro.AffCodeColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property ProfileID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableAffPro.ProfileIDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ProfileID' in table 'AffPro' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAffPro.ProfileIDColumn) = value
            End Set
        End Property

        Public Function IsProfileIDNull() As Boolean
            Return Me.IsNull(Me.tableAffPro.ProfileIDColumn)
        End Function

        Public Sub SetProfileIDNull()
            Me(Me.tableAffPro.ProfileIDColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property AffProID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableAffPro.AffProIDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AffProID' in table 'AffPro' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAffPro.AffProIDColumn) = value
            End Set
        End Property

        Public Function IsAffProIDNull() As Boolean
            Return Me.IsNull(Me.tableAffPro.AffProIDColumn)
        End Function

        Public Sub SetAffProIDNull()
            Me(Me.tableAffPro.AffProIDColumn) = Global.System.Convert.DBNull
        End Sub

    End Class
End Class
