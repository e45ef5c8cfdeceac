Option Strict Off
Option Explicit On

' Written for the build: the first commit holds no designer file for dsProfileNotes (its .xsd is not in the repository).
' Laid out as the TypedDataSetGenerator lays out the others here; the columns are those of the ProfileNotes table in
' db/schema.sql and those the conversions of this part read and write; strings default to "", flags to False.

<Global.System.Serializable(), _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
 Global.System.Xml.Serialization.XmlRootAttribute("dsProfileNotes")> _
Partial Public Class dsProfileNotes
    Inherits Global.System.Data.DataSet

    Private tableProfileNotes As ProfileNotesDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsProfileNotes"
        Me.tableProfileNotes = New ProfileNotesDataTable()
        MyBase.Tables.Add(Me.tableProfileNotes)
    End Sub

    Public ReadOnly Property ProfileNotes() As ProfileNotesDataTable
        Get
            Return Me.tableProfileNotes
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As dsProfileNotes = CType(MyBase.Clone, dsProfileNotes)
        cln.tableProfileNotes = CType(cln.Tables("ProfileNotes"), ProfileNotesDataTable)
        Return cln
    End Function

    Partial Public Class ProfileNotesDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        Private columnProfileID As Global.System.Data.DataColumn
        Private columnNotes As Global.System.Data.DataColumn
        Private columnnoteid As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "ProfileNotes"
            Me.InitClass()
        End Sub

        Public ReadOnly Property ProfileIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProfileID
            End Get
        End Property

        Public ReadOnly Property NotesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNotes
            End Get
        End Property

        Public ReadOnly Property noteidColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnnoteid
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As ProfileNotesRow
            Get
                Return CType(Me.Rows(index), ProfileNotesRow)
            End Get
        End Property

        Public Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        Public Sub AddProfileNotesRow(ByVal row As ProfileNotesRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewProfileNotesRow() As ProfileNotesRow
            Return CType(Me.NewRow, ProfileNotesRow)
        End Function

        Public Sub RemoveProfileNotesRow(ByVal row As ProfileNotesRow)
            Me.Rows.Remove(row)
        End Sub

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ProfileNotesDataTable = CType(MyBase.Clone, ProfileNotesDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ProfileNotesDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnProfileID = MyBase.Columns("ProfileID")
            Me.columnNotes = MyBase.Columns("Notes")
            Me.columnnoteid = MyBase.Columns("noteid")
        End Sub

        Private Sub InitClass()
            Me.columnProfileID = New Global.System.Data.DataColumn("ProfileID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProfileID)
            Me.columnNotes = New Global.System.Data.DataColumn("Notes", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNotes)
            Me.columnnoteid = New Global.System.Data.DataColumn("noteid", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnoteid)
            Me.columnProfileID.DefaultValue = CType(0,Integer)
            Me.columnNotes.DefaultValue = ""
            Me.columnnoteid.DefaultValue = CType(0,Integer)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ProfileNotesRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ProfileNotesRow)
        End Function
    End Class

    Partial Public Class ProfileNotesRow
        Inherits Global.System.Data.DataRow

        Private tableProfileNotes As ProfileNotesDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableProfileNotes = CType(Me.Table, ProfileNotesDataTable)
        End Sub

        Public Property ProfileID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableProfileNotes.ProfileIDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ProfileID' in table 'ProfileNotes' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfileNotes.ProfileIDColumn) = value
            End Set
        End Property

        Public Function IsProfileIDNull() As Boolean
            Return Me.IsNull(Me.tableProfileNotes.ProfileIDColumn)
        End Function

        Public Sub SetProfileIDNull()
            Me(Me.tableProfileNotes.ProfileIDColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Notes() As String
            Get
                Try
                    Return CType(Me(Me.tableProfileNotes.NotesColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Notes' in table 'ProfileNotes' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfileNotes.NotesColumn) = value
            End Set
        End Property

        Public Function IsNotesNull() As Boolean
            Return Me.IsNull(Me.tableProfileNotes.NotesColumn)
        End Function

        Public Sub SetNotesNull()
            Me(Me.tableProfileNotes.NotesColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property noteid() As Integer
            Get
                Try
                    Return CType(Me(Me.tableProfileNotes.noteidColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'noteid' in table 'ProfileNotes' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfileNotes.noteidColumn) = value
            End Set
        End Property

        Public Function IsnoteidNull() As Boolean
            Return Me.IsNull(Me.tableProfileNotes.noteidColumn)
        End Function

        Public Sub SetnoteidNull()
            Me(Me.tableProfileNotes.noteidColumn) = Global.System.Convert.DBNull
        End Sub

    End Class
End Class
