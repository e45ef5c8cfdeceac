Option Strict Off
Option Explicit On

' Written for the build: the first commit holds no designer file for dsNAICS (its .xsd is not in the repository).
' Laid out as the TypedDataSetGenerator lays out the others here; the columns are those of the NAICS table in
' db/schema.sql and those the conversions of this part read and write; strings default to "", flags to False.

<Global.System.Serializable(), _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
 Global.System.Xml.Serialization.XmlRootAttribute("dsNAICS")> _
Partial Public Class dsNAICS
    Inherits Global.System.Data.DataSet

    Private tableNAICS As NAICSDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsNAICS"
        Me.tableNAICS = New NAICSDataTable()
        MyBase.Tables.Add(Me.tableNAICS)
    End Sub

    Public ReadOnly Property NAICS() As NAICSDataTable
        Get
            Return Me.tableNAICS
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As dsNAICS = CType(MyBase.Clone, dsNAICS)
        cln.tableNAICS = CType(cln.Tables("NAICS"), NAICSDataTable)
        Return cln
    End Function

    Partial Public Class NAICSDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        Private columnNAICS As Global.System.Data.DataColumn
        Private columnNAICSDescr As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "NAICS"
            Me.InitClass()
        End Sub

        Public ReadOnly Property NAICSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNAICS
            End Get
        End Property

        Public ReadOnly Property NAICSDescrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNAICSDescr
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As NAICSRow
            Get
                Return CType(Me.Rows(index), NAICSRow)
            End Get
        End Property

        Public Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        Public Sub AddNAICSRow(ByVal row As NAICSRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewNAICSRow() As NAICSRow
            Return CType(Me.NewRow, NAICSRow)
        End Function

        Public Sub RemoveNAICSRow(ByVal row As NAICSRow)
            Me.Rows.Remove(row)
        End Sub

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As NAICSDataTable = CType(MyBase.Clone, NAICSDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New NAICSDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnNAICS = MyBase.Columns("NAICS")
            Me.columnNAICSDescr = MyBase.Columns("NAICSDescr")
        End Sub

        Private Sub InitClass()
            Me.columnNAICS = New Global.System.Data.DataColumn("NAICS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNAICS)
            Me.columnNAICSDescr = New Global.System.Data.DataColumn("NAICSDescr", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNAICSDescr)
            Me.columnNAICS.DefaultValue = ""
            Me.columnNAICSDescr.DefaultValue = ""
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New NAICSRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(NAICSRow)
        End Function
    End Class

    Partial Public Class NAICSRow
        Inherits Global.System.Data.DataRow

        Private tableNAICS As NAICSDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableNAICS = CType(Me.Table, NAICSDataTable)
        End Sub

        Public Property NAICS() As String
            Get
                Try
                    Return CType(Me(Me.tableNAICS.NAICSColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NAICS' in table 'NAICS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNAICS.NAICSColumn) = value
            End Set
        End Property

        Public Function IsNAICSNull() As Boolean
            Return Me.IsNull(Me.tableNAICS.NAICSColumn)
        End Function

        Public Sub SetNAICSNull()
            Me(Me.tableNAICS.NAICSColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property NAICSDescr() As String
            Get
                Try
                    Return CType(Me(Me.tableNAICS.NAICSDescrColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NAICSDescr' in table 'NAICS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNAICS.NAICSDescrColumn) = value
            End Set
        End Property

        Public Function IsNAICSDescrNull() As Boolean
            Return Me.IsNull(Me.tableNAICS.NAICSDescrColumn)
        End Function

        Public Sub SetNAICSDescrNull()
            Me(Me.tableNAICS.NAICSDescrColumn) = Global.System.Convert.DBNull
        End Sub

    End Class
End Class
