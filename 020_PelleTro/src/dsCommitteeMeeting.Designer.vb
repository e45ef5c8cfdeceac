Option Strict Off
Option Explicit On

' Written for the build: the first commit holds no designer file for dsCommitteeMeeting (its .xsd is not in the repository).
' Laid out as the TypedDataSetGenerator lays out the others here; the columns are those of the CommitteeMeeting table in
' db/schema.sql and those the conversions of this part read and write; strings default to "", flags to False.

<Global.System.Serializable(), _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
 Global.System.Xml.Serialization.XmlRootAttribute("dsCommitteeMeeting")> _
Partial Public Class dsCommitteeMeeting
    Inherits Global.System.Data.DataSet

    Private tableCommitteeMeeting As CommitteeMeetingDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsCommitteeMeeting"
        Me.tableCommitteeMeeting = New CommitteeMeetingDataTable()
        MyBase.Tables.Add(Me.tableCommitteeMeeting)
    End Sub

    Public ReadOnly Property CommitteeMeeting() As CommitteeMeetingDataTable
        Get
            Return Me.tableCommitteeMeeting
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As dsCommitteeMeeting = CType(MyBase.Clone, dsCommitteeMeeting)
        cln.tableCommitteeMeeting = CType(cln.Tables("CommitteeMeeting"), CommitteeMeetingDataTable)
        Return cln
    End Function

    Partial Public Class CommitteeMeetingDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        Private columnCommitteeID As Global.System.Data.DataColumn
        Private columnTitle As Global.System.Data.DataColumn
        Private columnPurpose As Global.System.Data.DataColumn
        Private columnMeetingDate As Global.System.Data.DataColumn
        Private columnMeetingTime As Global.System.Data.DataColumn
        Private columnMeetingAgenda As Global.System.Data.DataColumn
        Private columnMeetingMinutes As Global.System.Data.DataColumn
        Private columnNotes As Global.System.Data.DataColumn
        Private columnMeetingAddress1 As Global.System.Data.DataColumn
        Private columnMeetingAddress2 As Global.System.Data.DataColumn
        Private columnMeetingCity As Global.System.Data.DataColumn
        Private columnMeetingState As Global.System.Data.DataColumn
        Private columnMeetingZip As Global.System.Data.DataColumn
        Private columnMeetingZipExt As Global.System.Data.DataColumn
        Private columnDateCreated As Global.System.Data.DataColumn
        Private columnDateChanged As Global.System.Data.DataColumn
        Private columnChangedBy As Global.System.Data.DataColumn
        Private columnMeetingID As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "CommitteeMeeting"
            Me.InitClass()
        End Sub

        Public ReadOnly Property CommitteeIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCommitteeID
            End Get
        End Property

        Public ReadOnly Property TitleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTitle
            End Get
        End Property

        Public ReadOnly Property PurposeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPurpose
            End Get
        End Property

        Public ReadOnly Property MeetingDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMeetingDate
            End Get
        End Property

        Public ReadOnly Property MeetingTimeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMeetingTime
            End Get
        End Property

        Public ReadOnly Property MeetingAgendaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMeetingAgenda
            End Get
        End Property

        Public ReadOnly Property MeetingMinutesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMeetingMinutes
            End Get
        End Property

        Public ReadOnly Property NotesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNotes
            End Get
        End Property

        Public ReadOnly Property MeetingAddress1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMeetingAddress1
            End Get
        End Property

        Public ReadOnly Property MeetingAddress2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMeetingAddress2
            End Get
        End Property

        Public ReadOnly Property MeetingCityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMeetingCity
            End Get
        End Property

        Public ReadOnly Property MeetingStateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMeetingState
            End Get
        End Property

        Public ReadOnly Property MeetingZipColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMeetingZip
            End Get
        End Property

        Public ReadOnly Property MeetingZipExtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMeetingZipExt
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

        Public ReadOnly Property MeetingIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMeetingID
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As CommitteeMeetingRow
            Get
                Return CType(Me.Rows(index), CommitteeMeetingRow)
            End Get
        End Property

        Public Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        Public Sub AddCommitteeMeetingRow(ByVal row As CommitteeMeetingRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewCommitteeMeetingRow() As CommitteeMeetingRow
            Return CType(Me.NewRow, CommitteeMeetingRow)
        End Function

        Public Sub RemoveCommitteeMeetingRow(ByVal row As CommitteeMeetingRow)
            Me.Rows.Remove(row)
        End Sub

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As CommitteeMeetingDataTable = CType(MyBase.Clone, CommitteeMeetingDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New CommitteeMeetingDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnCommitteeID = MyBase.Columns("CommitteeID")
            Me.columnTitle = MyBase.Columns("Title")
            Me.columnPurpose = MyBase.Columns("Purpose")
            Me.columnMeetingDate = MyBase.Columns("MeetingDate")
            Me.columnMeetingTime = MyBase.Columns("MeetingTime")
            Me.columnMeetingAgenda = MyBase.Columns("MeetingAgenda")
            Me.columnMeetingMinutes = MyBase.Columns("MeetingMinutes")
            Me.columnNotes = MyBase.Columns("Notes")
            Me.columnMeetingAddress1 = MyBase.Columns("MeetingAddress1")
            Me.columnMeetingAddress2 = MyBase.Columns("MeetingAddress2")
            Me.columnMeetingCity = MyBase.Columns("MeetingCity")
            Me.columnMeetingState = MyBase.Columns("MeetingState")
            Me.columnMeetingZip = MyBase.Columns("MeetingZip")
            Me.columnMeetingZipExt = MyBase.Columns("MeetingZipExt")
            Me.columnDateCreated = MyBase.Columns("DateCreated")
            Me.columnDateChanged = MyBase.Columns("DateChanged")
            Me.columnChangedBy = MyBase.Columns("ChangedBy")
            Me.columnMeetingID = MyBase.Columns("MeetingID")
        End Sub

        Private Sub InitClass()
            Me.columnCommitteeID = New Global.System.Data.DataColumn("CommitteeID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCommitteeID)
            Me.columnTitle = New Global.System.Data.DataColumn("Title", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTitle)
            Me.columnPurpose = New Global.System.Data.DataColumn("Purpose", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPurpose)
            Me.columnMeetingDate = New Global.System.Data.DataColumn("MeetingDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMeetingDate)
            Me.columnMeetingTime = New Global.System.Data.DataColumn("MeetingTime", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMeetingTime)
            Me.columnMeetingAgenda = New Global.System.Data.DataColumn("MeetingAgenda", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMeetingAgenda)
            Me.columnMeetingMinutes = New Global.System.Data.DataColumn("MeetingMinutes", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMeetingMinutes)
            Me.columnNotes = New Global.System.Data.DataColumn("Notes", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNotes)
            Me.columnMeetingAddress1 = New Global.System.Data.DataColumn("MeetingAddress1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMeetingAddress1)
            Me.columnMeetingAddress2 = New Global.System.Data.DataColumn("MeetingAddress2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMeetingAddress2)
            Me.columnMeetingCity = New Global.System.Data.DataColumn("MeetingCity", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMeetingCity)
            Me.columnMeetingState = New Global.System.Data.DataColumn("MeetingState", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMeetingState)
            Me.columnMeetingZip = New Global.System.Data.DataColumn("MeetingZip", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMeetingZip)
            Me.columnMeetingZipExt = New Global.System.Data.DataColumn("MeetingZipExt", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMeetingZipExt)
            Me.columnDateCreated = New Global.System.Data.DataColumn("DateCreated", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateCreated)
            Me.columnDateChanged = New Global.System.Data.DataColumn("DateChanged", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateChanged)
            Me.columnChangedBy = New Global.System.Data.DataColumn("ChangedBy", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChangedBy)
            Me.columnMeetingID = New Global.System.Data.DataColumn("MeetingID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMeetingID)
            Me.columnCommitteeID.DefaultValue = CType(0,Integer)
            Me.columnTitle.DefaultValue = ""
            Me.columnPurpose.DefaultValue = ""
            Me.columnMeetingAgenda.DefaultValue = ""
            Me.columnMeetingMinutes.DefaultValue = ""
            Me.columnNotes.DefaultValue = ""
            Me.columnMeetingAddress1.DefaultValue = ""
            Me.columnMeetingAddress2.DefaultValue = ""
            Me.columnMeetingCity.DefaultValue = ""
            Me.columnMeetingState.DefaultValue = ""
            Me.columnMeetingZip.DefaultValue = ""
            Me.columnMeetingZipExt.DefaultValue = ""
            Me.columnChangedBy.DefaultValue = ""
            Me.columnMeetingID.DefaultValue = CType(0,Integer)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New CommitteeMeetingRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(CommitteeMeetingRow)
        End Function
    End Class

    Partial Public Class CommitteeMeetingRow
        Inherits Global.System.Data.DataRow

        Private tableCommitteeMeeting As CommitteeMeetingDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableCommitteeMeeting = CType(Me.Table, CommitteeMeetingDataTable)
        End Sub

        Public Property CommitteeID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableCommitteeMeeting.CommitteeIDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CommitteeID' in table 'CommitteeMeeting' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCommitteeMeeting.CommitteeIDColumn) = value
            End Set
        End Property

        Public Function IsCommitteeIDNull() As Boolean
            Return Me.IsNull(Me.tableCommitteeMeeting.CommitteeIDColumn)
        End Function

        Public Sub SetCommitteeIDNull()
            Me(Me.tableCommitteeMeeting.CommitteeIDColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Title() As String
            Get
                Try
                    Return CType(Me(Me.tableCommitteeMeeting.TitleColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Title' in table 'CommitteeMeeting' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCommitteeMeeting.TitleColumn) = value
            End Set
        End Property

        Public Function IsTitleNull() As Boolean
            Return Me.IsNull(Me.tableCommitteeMeeting.TitleColumn)
        End Function

        Public Sub SetTitleNull()
            Me(Me.tableCommitteeMeeting.TitleColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Purpose() As String
            Get
                Try
                    Return CType(Me(Me.tableCommitteeMeeting.PurposeColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Purpose' in table 'CommitteeMeeting' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCommitteeMeeting.PurposeColumn) = value
            End Set
        End Property

        Public Function IsPurposeNull() As Boolean
            Return Me.IsNull(Me.tableCommitteeMeeting.PurposeColumn)
        End Function

        Public Sub SetPurposeNull()
            Me(Me.tableCommitteeMeeting.PurposeColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property MeetingDate() As Date
            Get
                Try
                    Return CType(Me(Me.tableCommitteeMeeting.MeetingDateColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MeetingDate' in table 'CommitteeMeeting' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCommitteeMeeting.MeetingDateColumn) = value
            End Set
        End Property

        Public Function IsMeetingDateNull() As Boolean
            Return Me.IsNull(Me.tableCommitteeMeeting.MeetingDateColumn)
        End Function

        Public Sub SetMeetingDateNull()
            Me(Me.tableCommitteeMeeting.MeetingDateColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property MeetingTime() As Date
            Get
                Try
                    Return CType(Me(Me.tableCommitteeMeeting.MeetingTimeColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MeetingTime' in table 'CommitteeMeeting' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCommitteeMeeting.MeetingTimeColumn) = value
            End Set
        End Property

        Public Function IsMeetingTimeNull() As Boolean
            Return Me.IsNull(Me.tableCommitteeMeeting.MeetingTimeColumn)
        End Function

        Public Sub SetMeetingTimeNull()
            Me(Me.tableCommitteeMeeting.MeetingTimeColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property MeetingAgenda() As String
            Get
                Try
                    Return CType(Me(Me.tableCommitteeMeeting.MeetingAgendaColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MeetingAgenda' in table 'CommitteeMeeting' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCommitteeMeeting.MeetingAgendaColumn) = value
            End Set
        End Property

        Public Function IsMeetingAgendaNull() As Boolean
            Return Me.IsNull(Me.tableCommitteeMeeting.MeetingAgendaColumn)
        End Function

        Public Sub SetMeetingAgendaNull()
            Me(Me.tableCommitteeMeeting.MeetingAgendaColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property MeetingMinutes() As String
            Get
                Try
                    Return CType(Me(Me.tableCommitteeMeeting.MeetingMinutesColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MeetingMinutes' in table 'CommitteeMeeting' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCommitteeMeeting.MeetingMinutesColumn) = value
            End Set
        End Property

        Public Function IsMeetingMinutesNull() As Boolean
            Return Me.IsNull(Me.tableCommitteeMeeting.MeetingMinutesColumn)
        End Function

        Public Sub SetMeetingMinutesNull()
            Me(Me.tableCommitteeMeeting.MeetingMinutesColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Notes() As String
            Get
                Try
                    Return CType(Me(Me.tableCommitteeMeeting.NotesColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Notes' in table 'CommitteeMeeting' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCommitteeMeeting.NotesColumn) = value
            End Set
        End Property

        Public Function IsNotesNull() As Boolean
            Return Me.IsNull(Me.tableCommitteeMeeting.NotesColumn)
        End Function

        Public Sub SetNotesNull()
            Me(Me.tableCommitteeMeeting.NotesColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property MeetingAddress1() As String
            Get
                Try
                    Return CType(Me(Me.tableCommitteeMeeting.MeetingAddress1Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MeetingAddress1' in table 'CommitteeMeeting' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCommitteeMeeting.MeetingAddress1Column) = value
            End Set
        End Property

        Public Function IsMeetingAddress1Null() As Boolean
            Return Me.IsNull(Me.tableCommitteeMeeting.MeetingAddress1Column)
        End Function

        Public Sub SetMeetingAddress1Null()
            Me(Me.tableCommitteeMeeting.MeetingAddress1Column) = Global.System.Convert.DBNull
        End Sub

        Public Property MeetingAddress2() As String
            Get
                Try
                    Return CType(Me(Me.tableCommitteeMeeting.MeetingAddress2Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MeetingAddress2' in table 'CommitteeMeeting' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCommitteeMeeting.MeetingAddress2Column) = value
            End Set
        End Property

        Public Function IsMeetingAddress2Null() As Boolean
            Return Me.IsNull(Me.tableCommitteeMeeting.MeetingAddress2Column)
        End Function

        Public Sub SetMeetingAddress2Null()
            Me(Me.tableCommitteeMeeting.MeetingAddress2Column) = Global.System.Convert.DBNull
        End Sub

        Public Property MeetingCity() As String
            Get
                Try
                    Return CType(Me(Me.tableCommitteeMeeting.MeetingCityColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MeetingCity' in table 'CommitteeMeeting' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCommitteeMeeting.MeetingCityColumn) = value
            End Set
        End Property

        Public Function IsMeetingCityNull() As Boolean
            Return Me.IsNull(Me.tableCommitteeMeeting.MeetingCityColumn)
        End Function

        Public Sub SetMeetingCityNull()
            Me(Me.tableCommitteeMeeting.MeetingCityColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property MeetingState() As String
            Get
                Try
                    Return CType(Me(Me.tableCommitteeMeeting.MeetingStateColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MeetingState' in table 'CommitteeMeeting' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCommitteeMeeting.MeetingStateColumn) = value
            End Set
        End Property

        Public Function IsMeetingStateNull() As Boolean
            Return Me.IsNull(Me.tableCommitteeMeeting.MeetingStateColumn)
        End Function

        Public Sub SetMeetingStateNull()
            Me(Me.tableCommitteeMeeting.MeetingStateColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property MeetingZip() As String
            Get
                Try
                    Return CType(Me(Me.tableCommitteeMeeting.MeetingZipColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MeetingZip' in table 'CommitteeMeeting' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCommitteeMeeting.MeetingZipColumn) = value
            End Set
        End Property

        Public Function IsMeetingZipNull() As Boolean
            Return Me.IsNull(Me.tableCommitteeMeeting.MeetingZipColumn)
        End Function

        Public Sub SetMeetingZipNull()
            Me(Me.tableCommitteeMeeting.MeetingZipColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property MeetingZipExt() As String
            Get
                Try
                    Return CType(Me(Me.tableCommitteeMeeting.MeetingZipExtColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MeetingZipExt' in table 'CommitteeMeeting' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCommitteeMeeting.MeetingZipExtColumn) = value
            End Set
        End Property

        Public Function IsMeetingZipExtNull() As Boolean
            Return Me.IsNull(Me.tableCommitteeMeeting.MeetingZipExtColumn)
        End Function

        Public Sub SetMeetingZipExtNull()
            Me(Me.tableCommitteeMeeting.MeetingZipExtColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property DateCreated() As Date
            Get
                Try
                    Return CType(Me(Me.tableCommitteeMeeting.DateCreatedColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DateCreated' in table 'CommitteeMeeting' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCommitteeMeeting.DateCreatedColumn) = value
            End Set
        End Property

        Public Function IsDateCreatedNull() As Boolean
            Return Me.IsNull(Me.tableCommitteeMeeting.DateCreatedColumn)
        End Function

        Public Sub SetDateCreatedNull()
            Me(Me.tableCommitteeMeeting.DateCreatedColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property DateChanged() As Date
            Get
                Try
                    Return CType(Me(Me.tableCommitteeMeeting.DateChangedColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DateChanged' in table 'CommitteeMeeting' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCommitteeMeeting.DateChangedColumn) = value
            End Set
        End Property

        Public Function IsDateChangedNull() As Boolean
            Return Me.IsNull(Me.tableCommitteeMeeting.DateChangedColumn)
        End Function

        Public Sub SetDateChangedNull()
            Me(Me.tableCommitteeMeeting.DateChangedColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property ChangedBy() As String
            Get
                Try
                    Return CType(Me(Me.tableCommitteeMeeting.ChangedByColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ChangedBy' in table 'CommitteeMeeting' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCommitteeMeeting.ChangedByColumn) = value
            End Set
        End Property

        Public Function IsChangedByNull() As Boolean
            Return Me.IsNull(Me.tableCommitteeMeeting.ChangedByColumn)
        End Function

        Public Sub SetChangedByNull()
            Me(Me.tableCommitteeMeeting.ChangedByColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property MeetingID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableCommitteeMeeting.MeetingIDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MeetingID' in table 'CommitteeMeeting' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCommitteeMeeting.MeetingIDColumn) = value
            End Set
        End Property

        Public Function IsMeetingIDNull() As Boolean
            Return Me.IsNull(Me.tableCommitteeMeeting.MeetingIDColumn)
        End Function

        Public Sub SetMeetingIDNull()
            Me(Me.tableCommitteeMeeting.MeetingIDColumn) = Global.System.Convert.DBNull
        End Sub

    End Class
End Class
