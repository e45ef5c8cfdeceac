Option Strict Off
Option Explicit On

' Written for the build: the first commit holds no designer file for DsCommittee (its .xsd is not in the repository).
' Laid out as the TypedDataSetGenerator lays out the others here; the columns are those of the Committee table in
' db/schema.sql and those the conversions of this part read and write; strings default to "", flags to False.

<Global.System.Serializable(), _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
 Global.System.Xml.Serialization.XmlRootAttribute("DsCommittee")> _
Partial Public Class DsCommittee
    Inherits Global.System.Data.DataSet

    Private tableCommittee As CommitteeDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "DsCommittee"
        Me.tableCommittee = New CommitteeDataTable()
        MyBase.Tables.Add(Me.tableCommittee)
    End Sub

    Public ReadOnly Property Committee() As CommitteeDataTable
        Get
            Return Me.tableCommittee
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DsCommittee = CType(MyBase.Clone, DsCommittee)
        cln.tableCommittee = CType(cln.Tables("Committee"), CommitteeDataTable)
        Return cln
    End Function

    Partial Public Class CommitteeDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        Private columnAffCode As Global.System.Data.DataColumn
        Private columnCommitteeType As Global.System.Data.DataColumn
        Private columnName As Global.System.Data.DataColumn
        Private columnDescr As Global.System.Data.DataColumn
        Private columnActive As Global.System.Data.DataColumn
        Private columnOnGoing As Global.System.Data.DataColumn
        Private columnStartDate As Global.System.Data.DataColumn
        Private columnEndDate As Global.System.Data.DataColumn
        Private columnDateCreated As Global.System.Data.DataColumn
        Private columnDateChanged As Global.System.Data.DataColumn
        Private columnChangedBy As Global.System.Data.DataColumn
        Private columnAssignedTo As Global.System.Data.DataColumn
        Private columnNotes As Global.System.Data.DataColumn
        Private columnIsPublic As Global.System.Data.DataColumn
        Private columnMeetAddress1 As Global.System.Data.DataColumn
        Private columnMeetAddress2 As Global.System.Data.DataColumn
        Private columnMeetCity As Global.System.Data.DataColumn
        Private columnMeetState As Global.System.Data.DataColumn
        Private columnMeetZip As Global.System.Data.DataColumn
        Private columnMeetZipExt As Global.System.Data.DataColumn
        Private columnCommitteeID As Global.System.Data.DataColumn
        Private columnIsAffinity As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "Committee"
            Me.InitClass()
        End Sub

        Public ReadOnly Property AffCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAffCode
            End Get
        End Property

        Public ReadOnly Property CommitteeTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCommitteeType
            End Get
        End Property

        Public ReadOnly Property NameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnName
            End Get
        End Property

        Public ReadOnly Property DescrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescr
            End Get
        End Property

        Public ReadOnly Property ActiveColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnActive
            End Get
        End Property

        Public ReadOnly Property OnGoingColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOnGoing
            End Get
        End Property

        Public ReadOnly Property StartDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStartDate
            End Get
        End Property

        Public ReadOnly Property EndDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEndDate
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

        Public ReadOnly Property ChangedByColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnChangedBy
            End Get
        End Property

        Public ReadOnly Property AssignedToColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAssignedTo
            End Get
        End Property

        Public ReadOnly Property NotesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNotes
            End Get
        End Property

        Public ReadOnly Property IsPublicColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIsPublic
            End Get
        End Property

        Public ReadOnly Property MeetAddress1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMeetAddress1
            End Get
        End Property

        Public ReadOnly Property MeetAddress2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMeetAddress2
            End Get
        End Property

        Public ReadOnly Property MeetCityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMeetCity
            End Get
        End Property

        Public ReadOnly Property MeetStateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMeetState
            End Get
        End Property

        Public ReadOnly Property MeetZipColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMeetZip
            End Get
        End Property

        Public ReadOnly Property MeetZipExtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMeetZipExt
            End Get
        End Property

        Public ReadOnly Property CommitteeIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCommitteeID
            End Get
        End Property

        Public ReadOnly Property IsAffinityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIsAffinity
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As CommitteeRow
            Get
                Return CType(Me.Rows(index), CommitteeRow)
            End Get
        End Property

        Public Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        Public Sub AddCommitteeRow(ByVal row As CommitteeRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewCommitteeRow() As CommitteeRow
            Return CType(Me.NewRow, CommitteeRow)
        End Function

        Public Sub RemoveCommitteeRow(ByVal row As CommitteeRow)
            Me.Rows.Remove(row)
        End Sub

        Public Function FindByCommitteeID(ByVal CommitteeID As Integer) As CommitteeRow
            Return CType(Me.Rows.Find(New Object() {CommitteeID}), CommitteeRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As CommitteeDataTable = CType(MyBase.Clone, CommitteeDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New CommitteeDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnAffCode = MyBase.Columns("AffCode")
            Me.columnCommitteeType = MyBase.Columns("CommitteeType")
            Me.columnName = MyBase.Columns("Name")
            Me.columnDescr = MyBase.Columns("Descr")
            Me.columnActive = MyBase.Columns("Active")
            Me.columnOnGoing = MyBase.Columns("OnGoing")
            Me.columnStartDate = MyBase.Columns("StartDate")
            Me.columnEndDate = MyBase.Columns("EndDate")
            Me.columnDateCreated = MyBase.Columns("DateCreated")
            Me.columnDateChanged = MyBase.Columns("DateChanged")
            Me.columnChangedBy = MyBase.Columns("ChangedBy")
            Me.columnAssignedTo = MyBase.Columns("AssignedTo")
            Me.columnNotes = MyBase.Columns("Notes")
            Me.columnIsPublic = MyBase.Columns("IsPublic")
            Me.columnMeetAddress1 = MyBase.Columns("MeetAddress1")
            Me.columnMeetAddress2 = MyBase.Columns("MeetAddress2")
            Me.columnMeetCity = MyBase.Columns("MeetCity")
            Me.columnMeetState = MyBase.Columns("MeetState")
            Me.columnMeetZip = MyBase.Columns("MeetZip")
            Me.columnMeetZipExt = MyBase.Columns("MeetZipExt")
            Me.columnCommitteeID = MyBase.Columns("CommitteeID")
            Me.columnIsAffinity = MyBase.Columns("IsAffinity")
        End Sub

        Private Sub InitClass()
            Me.columnAffCode = New Global.System.Data.DataColumn("AffCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAffCode)
            Me.columnCommitteeType = New Global.System.Data.DataColumn("CommitteeType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCommitteeType)
            Me.columnName = New Global.System.Data.DataColumn("Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnName)
            Me.columnDescr = New Global.System.Data.DataColumn("Descr", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescr)
            Me.columnActive = New Global.System.Data.DataColumn("Active", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnActive)
            Me.columnOnGoing = New Global.System.Data.DataColumn("OnGoing", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOnGoing)
            Me.columnStartDate = New Global.System.Data.DataColumn("StartDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStartDate)
            Me.columnEndDate = New Global.System.Data.DataColumn("EndDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEndDate)
            Me.columnDateCreated = New Global.System.Data.DataColumn("DateCreated", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateCreated)
            Me.columnDateChanged = New Global.System.Data.DataColumn("DateChanged", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateChanged)
            Me.columnChangedBy = New Global.System.Data.DataColumn("ChangedBy", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChangedBy)
            Me.columnAssignedTo = New Global.System.Data.DataColumn("AssignedTo", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAssignedTo)
            Me.columnNotes = New Global.System.Data.DataColumn("Notes", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNotes)
            Me.columnIsPublic = New Global.System.Data.DataColumn("IsPublic", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIsPublic)
            Me.columnMeetAddress1 = New Global.System.Data.DataColumn("MeetAddress1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMeetAddress1)
            Me.columnMeetAddress2 = New Global.System.Data.DataColumn("MeetAddress2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMeetAddress2)
            Me.columnMeetCity = New Global.System.Data.DataColumn("MeetCity", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMeetCity)
            Me.columnMeetState = New Global.System.Data.DataColumn("MeetState", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMeetState)
            Me.columnMeetZip = New Global.System.Data.DataColumn("MeetZip", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMeetZip)
            Me.columnMeetZipExt = New Global.System.Data.DataColumn("MeetZipExt", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMeetZipExt)
            Me.columnCommitteeID = New Global.System.Data.DataColumn("CommitteeID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCommitteeID)
            Me.columnIsAffinity = New Global.System.Data.DataColumn("IsAffinity", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIsAffinity)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnCommitteeID}, true))
            Me.columnAffCode.DefaultValue = ""
            Me.columnCommitteeType.DefaultValue = ""
            Me.columnName.DefaultValue = ""
            Me.columnDescr.DefaultValue = ""
            Me.columnActive.DefaultValue = CType(false,Boolean)
            Me.columnOnGoing.DefaultValue = CType(false,Boolean)
            Me.columnChangedBy.DefaultValue = ""
            Me.columnAssignedTo.DefaultValue = CType(0,Integer)
            Me.columnNotes.DefaultValue = ""
            Me.columnIsPublic.DefaultValue = CType(false,Boolean)
            Me.columnMeetAddress1.DefaultValue = ""
            Me.columnMeetAddress2.DefaultValue = ""
            Me.columnMeetCity.DefaultValue = ""
            Me.columnMeetState.DefaultValue = ""
            Me.columnMeetZip.DefaultValue = ""
            Me.columnMeetZipExt.DefaultValue = ""
            Me.columnCommitteeID.AutoIncrement = true
            Me.columnCommitteeID.AutoIncrementSeed = -1
            Me.columnCommitteeID.AutoIncrementStep = -1
            Me.columnCommitteeID.AllowDBNull = false
            Me.columnIsAffinity.DefaultValue = CType(false,Boolean)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New CommitteeRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(CommitteeRow)
        End Function
    End Class

    Partial Public Class CommitteeRow
        Inherits Global.System.Data.DataRow

        Private tableCommittee As CommitteeDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableCommittee = CType(Me.Table, CommitteeDataTable)
        End Sub

        Public Property AffCode() As String
            Get
                Try
                    Return CType(Me(Me.tableCommittee.AffCodeColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AffCode' in table 'Committee' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCommittee.AffCodeColumn) = value
            End Set
        End Property

        Public Function IsAffCodeNull() As Boolean
            Return Me.IsNull(Me.tableCommittee.AffCodeColumn)
        End Function

        Public Sub SetAffCodeNull()
            Me(Me.tableCommittee.AffCodeColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property CommitteeType() As String
            Get
                Try
                    Return CType(Me(Me.tableCommittee.CommitteeTypeColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CommitteeType' in table 'Committee' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCommittee.CommitteeTypeColumn) = value
            End Set
        End Property

        Public Function IsCommitteeTypeNull() As Boolean
            Return Me.IsNull(Me.tableCommittee.CommitteeTypeColumn)
        End Function

        Public Sub SetCommitteeTypeNull()
            Me(Me.tableCommittee.CommitteeTypeColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Name() As String
            Get
                Try
                    Return CType(Me(Me.tableCommittee.NameColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Name' in table 'Committee' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCommittee.NameColumn) = value
            End Set
        End Property

        Public Function IsNameNull() As Boolean
            Return Me.IsNull(Me.tableCommittee.NameColumn)
        End Function

        Public Sub SetNameNull()
            Me(Me.tableCommittee.NameColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Descr() As String
            Get
                Try
                    Return CType(Me(Me.tableCommittee.DescrColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Descr' in table 'Committee' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCommittee.DescrColumn) = value
            End Set
        End Property

        Public Function IsDescrNull() As Boolean
            Return Me.IsNull(Me.tableCommittee.DescrColumn)
        End Function

        Public Sub SetDescrNull()
            Me(Me.tableCommittee.DescrColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Active() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableCommittee.ActiveColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Active' in table 'Committee' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCommittee.ActiveColumn) = value
            End Set
        End Property

        Public Function IsActiveNull() As Boolean
            Return Me.IsNull(Me.tableCommittee.ActiveColumn)
        End Function

        Public Sub SetActiveNull()
            Me(Me.tableCommittee.ActiveColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property OnGoing() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableCommittee.OnGoingColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OnGoing' in table 'Committee' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCommittee.OnGoingColumn) = value
            End Set
        End Property

        Public Function IsOnGoingNull() As Boolean
            Return Me.IsNull(Me.tableCommittee.OnGoingColumn)
        End Function

        Public Sub SetOnGoingNull()
            Me(Me.tableCommittee.OnGoingColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property StartDate() As Date
            Get
                Try
                    Return CType(Me(Me.tableCommittee.StartDateColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StartDate' in table 'Committee' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCommittee.StartDateColumn) = value
            End Set
        End Property

        Public Function IsStartDateNull() As Boolean
            Return Me.IsNull(Me.tableCommittee.StartDateColumn)
        End Function

        Public Sub SetStartDateNull()
            Me(Me.tableCommittee.StartDateColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property EndDate() As Date
            Get
                Try
                    Return CType(Me(Me.tableCommittee.EndDateColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EndDate' in table 'Committee' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCommittee.EndDateColumn) = value
            End Set
        End Property

        Public Function IsEndDateNull() As Boolean
            Return Me.IsNull(Me.tableCommittee.EndDateColumn)
        End Function

        Public Sub SetEndDateNull()
            Me(Me.tableCommittee.EndDateColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property DateCreated() As Date
            Get
                Try
                    Return CType(Me(Me.tableCommittee.DateCreatedColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DateCreated' in table 'Committee' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCommittee.DateCreatedColumn) = value
            End Set
        End Property

        Public Function IsDateCreatedNull() As Boolean
            Return Me.IsNull(Me.tableCommittee.DateCreatedColumn)
        End Function

        Public Sub SetDateCreatedNull()
            Me(Me.tableCommittee.DateCreatedColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property DateChanged() As Date
            Get
                Try
                    Return CType(Me(Me.tableCommittee.DateChangedColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DateChanged' in table 'Committee' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCommittee.DateChangedColumn) = value
            End Set
        End Property

        Public Function IsDateChangedNull() As Boolean
            Return Me.IsNull(Me.tableCommittee.DateChangedColumn)
        End Function

        Public Sub SetDateChangedNull()
            Me(Me.tableCommittee.DateChangedColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property ChangedBy() As String
            Get
                Try
                    Return CType(Me(Me.tableCommittee.ChangedByColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ChangedBy' in table 'Committee' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCommittee.ChangedByColumn) = value
            End Set
        End Property

        Public Function IsChangedByNull() As Boolean
            Return Me.IsNull(Me.tableCommittee.ChangedByColumn)
        End Function

        Public Sub SetChangedByNull()
            Me(Me.tableCommittee.ChangedByColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property AssignedTo() As Integer
            Get
                Try
                    Return CType(Me(Me.tableCommittee.AssignedToColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AssignedTo' in table 'Committee' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCommittee.AssignedToColumn) = value
            End Set
        End Property

        Public Function IsAssignedToNull() As Boolean
            Return Me.IsNull(Me.tableCommittee.AssignedToColumn)
        End Function

        Public Sub SetAssignedToNull()
            Me(Me.tableCommittee.AssignedToColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Notes() As String
            Get
                Try
                    Return CType(Me(Me.tableCommittee.NotesColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Notes' in table 'Committee' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCommittee.NotesColumn) = value
            End Set
        End Property

        Public Function IsNotesNull() As Boolean
            Return Me.IsNull(Me.tableCommittee.NotesColumn)
        End Function

        Public Sub SetNotesNull()
            Me(Me.tableCommittee.NotesColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property IsPublic() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableCommittee.IsPublicColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IsPublic' in table 'Committee' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCommittee.IsPublicColumn) = value
            End Set
        End Property

        Public Function IsIsPublicNull() As Boolean
            Return Me.IsNull(Me.tableCommittee.IsPublicColumn)
        End Function

        Public Sub SetIsPublicNull()
            Me(Me.tableCommittee.IsPublicColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property MeetAddress1() As String
            Get
                Try
                    Return CType(Me(Me.tableCommittee.MeetAddress1Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MeetAddress1' in table 'Committee' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCommittee.MeetAddress1Column) = value
            End Set
        End Property

        Public Function IsMeetAddress1Null() As Boolean
            Return Me.IsNull(Me.tableCommittee.MeetAddress1Column)
        End Function

        Public Sub SetMeetAddress1Null()
            Me(Me.tableCommittee.MeetAddress1Column) = Global.System.Convert.DBNull
        End Sub

        Public Property MeetAddress2() As String
            Get
                Try
                    Return CType(Me(Me.tableCommittee.MeetAddress2Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MeetAddress2' in table 'Committee' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCommittee.MeetAddress2Column) = value
            End Set
        End Property

        Public Function IsMeetAddress2Null() As Boolean
            Return Me.IsNull(Me.tableCommittee.MeetAddress2Column)
        End Function

        Public Sub SetMeetAddress2Null()
            Me(Me.tableCommittee.MeetAddress2Column) = Global.System.Convert.DBNull
        End Sub

        Public Property MeetCity() As String
            Get
                Try
                    Return CType(Me(Me.tableCommittee.MeetCityColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MeetCity' in table 'Committee' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCommittee.MeetCityColumn) = value
            End Set
        End Property

        Public Function IsMeetCityNull() As Boolean
            Return Me.IsNull(Me.tableCommittee.MeetCityColumn)
        End Function

        Public Sub SetMeetCityNull()
            Me(Me.tableCommittee.MeetCityColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property MeetState() As String
            Get
                Try
                    Return CType(Me(Me.tableCommittee.MeetStateColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MeetState' in table 'Committee' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCommittee.MeetStateColumn) = value
            End Set
        End Property

        Public Function IsMeetStateNull() As Boolean
            Return Me.IsNull(Me.tableCommittee.MeetStateColumn)
        End Function

        Public Sub SetMeetStateNull()
            Me(Me.tableCommittee.MeetStateColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property MeetZip() As String
            Get
                Try
                    Return CType(Me(Me.tableCommittee.MeetZipColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MeetZip' in table 'Committee' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCommittee.MeetZipColumn) = value
            End Set
        End Property

        Public Function IsMeetZipNull() As Boolean
            Return Me.IsNull(Me.tableCommittee.MeetZipColumn)
        End Function

        Public Sub SetMeetZipNull()
            Me(Me.tableCommittee.MeetZipColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property MeetZipExt() As String
            Get
                Try
                    Return CType(Me(Me.tableCommittee.MeetZipExtColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MeetZipExt' in table 'Committee' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCommittee.MeetZipExtColumn) = value
            End Set
        End Property

        Public Function IsMeetZipExtNull() As Boolean
            Return Me.IsNull(Me.tableCommittee.MeetZipExtColumn)
        End Function

        Public Sub SetMeetZipExtNull()
            Me(Me.tableCommittee.MeetZipExtColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property CommitteeID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableCommittee.CommitteeIDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CommitteeID' in table 'Committee' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCommittee.CommitteeIDColumn) = value
            End Set
        End Property

        Public Function IsCommitteeIDNull() As Boolean
            Return Me.IsNull(Me.tableCommittee.CommitteeIDColumn)
        End Function

        Public Sub SetCommitteeIDNull()
            Me(Me.tableCommittee.CommitteeIDColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property IsAffinity() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableCommittee.IsAffinityColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IsAffinity' in table 'Committee' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCommittee.IsAffinityColumn) = value
            End Set
        End Property

        Public Function IsIsAffinityNull() As Boolean
            Return Me.IsNull(Me.tableCommittee.IsAffinityColumn)
        End Function

        Public Sub SetIsAffinityNull()
            Me(Me.tableCommittee.IsAffinityColumn) = Global.System.Convert.DBNull
        End Sub

    End Class
End Class
