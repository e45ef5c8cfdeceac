Option Strict Off
Option Explicit On

' Written for the build: the first commit holds no designer file for dsEventTypes (its .xsd is not in the repository).
' Laid out as the TypedDataSetGenerator lays out the others here; the columns are those of the EventTypes table in
' db/schema.sql and those the conversions of this part read and write; strings default to "", flags to False.

<Global.System.Serializable(), _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
 Global.System.Xml.Serialization.XmlRootAttribute("dsEventTypes")> _
Partial Public Class dsEventTypes
    Inherits Global.System.Data.DataSet

    Private tableEventTypes As EventTypesDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsEventTypes"
        Me.tableEventTypes = New EventTypesDataTable()
        MyBase.Tables.Add(Me.tableEventTypes)
    End Sub

    Public ReadOnly Property EventTypes() As EventTypesDataTable
        Get
            Return Me.tableEventTypes
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As dsEventTypes = CType(MyBase.Clone, dsEventTypes)
        cln.tableEventTypes = CType(cln.Tables("EventTypes"), EventTypesDataTable)
        Return cln
    End Function

    Partial Public Class EventTypesDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        Private columnEventType As Global.System.Data.DataColumn
        Private columnDescr As Global.System.Data.DataColumn
        Private columnDateCreated As Global.System.Data.DataColumn
        Private columnDateChanged As Global.System.Data.DataColumn
        Private columnIsPublic As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "EventTypes"
            Me.InitClass()
        End Sub

        Public ReadOnly Property EventTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventType
            End Get
        End Property

        Public ReadOnly Property DescrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescr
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

        Public ReadOnly Property IsPublicColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIsPublic
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As EventTypesRow
            Get
                Return CType(Me.Rows(index), EventTypesRow)
            End Get
        End Property

        Public Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        Public Sub AddEventTypesRow(ByVal row As EventTypesRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewEventTypesRow() As EventTypesRow
            Return CType(Me.NewRow, EventTypesRow)
        End Function

        Public Sub RemoveEventTypesRow(ByVal row As EventTypesRow)
            Me.Rows.Remove(row)
        End Sub

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As EventTypesDataTable = CType(MyBase.Clone, EventTypesDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New EventTypesDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnEventType = MyBase.Columns("EventType")
            Me.columnDescr = MyBase.Columns("Descr")
            Me.columnDateCreated = MyBase.Columns("DateCreated")
            Me.columnDateChanged = MyBase.Columns("DateChanged")
            Me.columnIsPublic = MyBase.Columns("IsPublic")
        End Sub

        Private Sub InitClass()
            Me.columnEventType = New Global.System.Data.DataColumn("EventType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventType)
            Me.columnDescr = New Global.System.Data.DataColumn("Descr", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescr)
            Me.columnDateCreated = New Global.System.Data.DataColumn("DateCreated", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateCreated)
            Me.columnDateChanged = New Global.System.Data.DataColumn("DateChanged", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateChanged)
            Me.columnIsPublic = New Global.System.Data.DataColumn("IsPublic", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIsPublic)
            Me.columnEventType.DefaultValue = ""
            Me.columnDescr.DefaultValue = ""
            Me.columnIsPublic.DefaultValue = CType(false,Boolean)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New EventTypesRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(EventTypesRow)
        End Function
    End Class

    Partial Public Class EventTypesRow
        Inherits Global.System.Data.DataRow

        Private tableEventTypes As EventTypesDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableEventTypes = CType(Me.Table, EventTypesDataTable)
        End Sub

        Public Property EventType() As String
            Get
                Try
                    Return CType(Me(Me.tableEventTypes.EventTypeColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventType' in table 'EventTypes' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventTypes.EventTypeColumn) = value
            End Set
        End Property

        Public Function IsEventTypeNull() As Boolean
            Return Me.IsNull(Me.tableEventTypes.EventTypeColumn)
        End Function

        Public Sub SetEventTypeNull()
            Me(Me.tableEventTypes.EventTypeColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Descr() As String
            Get
                Try
                    Return CType(Me(Me.tableEventTypes.DescrColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Descr' in table 'EventTypes' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventTypes.DescrColumn) = value
            End Set
        End Property

        Public Function IsDescrNull() As Boolean
            Return Me.IsNull(Me.tableEventTypes.DescrColumn)
        End Function

        Public Sub SetDescrNull()
            Me(Me.tableEventTypes.DescrColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property DateCreated() As Date
            Get
                Try
                    Return CType(Me(Me.tableEventTypes.DateCreatedColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DateCreated' in table 'EventTypes' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventTypes.DateCreatedColumn) = value
            End Set
        End Property

        Public Function IsDateCreatedNull() As Boolean
            Return Me.IsNull(Me.tableEventTypes.DateCreatedColumn)
        End Function

        Public Sub SetDateCreatedNull()
            Me(Me.tableEventTypes.DateCreatedColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property DateChanged() As Date
            Get
                Try
                    Return CType(Me(Me.tableEventTypes.DateChangedColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DateChanged' in table 'EventTypes' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventTypes.DateChangedColumn) = value
            End Set
        End Property

        Public Function IsDateChangedNull() As Boolean
            Return Me.IsNull(Me.tableEventTypes.DateChangedColumn)
        End Function

        Public Sub SetDateChangedNull()
            Me(Me.tableEventTypes.DateChangedColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property IsPublic() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableEventTypes.IsPublicColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IsPublic' in table 'EventTypes' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventTypes.IsPublicColumn) = value
            End Set
        End Property

        Public Function IsIsPublicNull() As Boolean
            Return Me.IsNull(Me.tableEventTypes.IsPublicColumn)
        End Function

        Public Sub SetIsPublicNull()
            Me(Me.tableEventTypes.IsPublicColumn) = Global.System.Convert.DBNull
        End Sub

    End Class
End Class
