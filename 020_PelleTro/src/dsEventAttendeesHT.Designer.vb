Option Strict Off
Option Explicit On

' Written for the build: the first commit holds no designer file for dsEventAttendeesHT (its .xsd is not in the repository).
' Laid out as the TypedDataSetGenerator lays out the others here; the columns are those of the EventAttendeesHT table in
' db/schema.sql and those the conversions of this part read and write; strings default to "", flags to False.

<Global.System.Serializable(), _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
 Global.System.Xml.Serialization.XmlRootAttribute("dsEventAttendeesHT")> _
Partial Public Class dsEventAttendeesHT
    Inherits Global.System.Data.DataSet

    Private tableEventAttendeesHT As EventAttendeesHTDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsEventAttendeesHT"
        Me.tableEventAttendeesHT = New EventAttendeesHTDataTable()
        MyBase.Tables.Add(Me.tableEventAttendeesHT)
    End Sub

    Public ReadOnly Property EventAttendeesHT() As EventAttendeesHTDataTable
        Get
            Return Me.tableEventAttendeesHT
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As dsEventAttendeesHT = CType(MyBase.Clone, dsEventAttendeesHT)
        cln.tableEventAttendeesHT = CType(cln.Tables("EventAttendeesHT"), EventAttendeesHTDataTable)
        Return cln
    End Function

    Partial Public Class EventAttendeesHTDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        Private columnOrgName As Global.System.Data.DataColumn
        Private columnProfileID As Global.System.Data.DataColumn
        Private columnPrefix As Global.System.Data.DataColumn
        Private columnFName As Global.System.Data.DataColumn
        Private columnMI As Global.System.Data.DataColumn
        Private columnLName As Global.System.Data.DataColumn
        Private columnSuffix As Global.System.Data.DataColumn
        Private columnAddress1 As Global.System.Data.DataColumn
        Private columnAddress2 As Global.System.Data.DataColumn
        Private columnCity As Global.System.Data.DataColumn
        Private columnState As Global.System.Data.DataColumn
        Private columnZip As Global.System.Data.DataColumn
        Private columnZipExt As Global.System.Data.DataColumn
        Private columnEventSignUpID As Global.System.Data.DataColumn
        Private columnEventID As Global.System.Data.DataColumn
        Private columnTitle As Global.System.Data.DataColumn
        Private columnEmail As Global.System.Data.DataColumn
        Private columnPhone As Global.System.Data.DataColumn
        Private columnAttended As Global.System.Data.DataColumn
        Private columnCustom1 As Global.System.Data.DataColumn
        Private columnCustom2 As Global.System.Data.DataColumn
        Private columnCustom3 As Global.System.Data.DataColumn
        Private columnCustom4 As Global.System.Data.DataColumn
        Private columnCustom5 As Global.System.Data.DataColumn
        Private columnNotes As Global.System.Data.DataColumn
        Private columnDateCreated As Global.System.Data.DataColumn
        Private columnDateChanged As Global.System.Data.DataColumn
        Private columnChangedBy As Global.System.Data.DataColumn
        Private columnSurveyResponseID As Global.System.Data.DataColumn
        Private columnAttendeeID As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "EventAttendeesHT"
            Me.InitClass()
        End Sub

        Public ReadOnly Property OrgNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOrgName
            End Get
        End Property

        Public ReadOnly Property ProfileIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProfileID
            End Get
        End Property

        Public ReadOnly Property PrefixColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPrefix
            End Get
        End Property

        Public ReadOnly Property FNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFName
            End Get
        End Property

        Public ReadOnly Property MIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMI
            End Get
        End Property

        Public ReadOnly Property LNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLName
            End Get
        End Property

        Public ReadOnly Property SuffixColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSuffix
            End Get
        End Property

        Public ReadOnly Property Address1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnAddress1
            End Get
        End Property

        Public ReadOnly Property Address2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnAddress2
            End Get
        End Property

        Public ReadOnly Property CityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCity
            End Get
        End Property

        Public ReadOnly Property StateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnState
            End Get
        End Property

        Public ReadOnly Property ZipColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnZip
            End Get
        End Property

        Public ReadOnly Property ZipExtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnZipExt
            End Get
        End Property

        Public ReadOnly Property EventSignUpIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUpID
            End Get
        End Property

        Public ReadOnly Property EventIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventID
            End Get
        End Property

        Public ReadOnly Property TitleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTitle
            End Get
        End Property

        Public ReadOnly Property EmailColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEmail
            End Get
        End Property

        Public ReadOnly Property PhoneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPhone
            End Get
        End Property

        Public ReadOnly Property AttendedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAttended
            End Get
        End Property

        Public ReadOnly Property Custom1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustom1
            End Get
        End Property

        Public ReadOnly Property Custom2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustom2
            End Get
        End Property

        Public ReadOnly Property Custom3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustom3
            End Get
        End Property

        Public ReadOnly Property Custom4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustom4
            End Get
        End Property

        Public ReadOnly Property Custom5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustom5
            End Get
        End Property

        Public ReadOnly Property NotesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNotes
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

        Public ReadOnly Property SurveyResponseIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSurveyResponseID
            End Get
        End Property

        Public ReadOnly Property AttendeeIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAttendeeID
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As EventAttendeesHTRow
            Get
                Return CType(Me.Rows(index), EventAttendeesHTRow)
            End Get
        End Property

        Public Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        Public Sub AddEventAttendeesHTRow(ByVal row As EventAttendeesHTRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewEventAttendeesHTRow() As EventAttendeesHTRow
            Return CType(Me.NewRow, EventAttendeesHTRow)
        End Function

        Public Sub RemoveEventAttendeesHTRow(ByVal row As EventAttendeesHTRow)
            Me.Rows.Remove(row)
        End Sub

        Public Function FindByAttendeeID(ByVal AttendeeID As Integer) As EventAttendeesHTRow
            Return CType(Me.Rows.Find(New Object() {AttendeeID}), EventAttendeesHTRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As EventAttendeesHTDataTable = CType(MyBase.Clone, EventAttendeesHTDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New EventAttendeesHTDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnOrgName = MyBase.Columns("OrgName")
            Me.columnProfileID = MyBase.Columns("ProfileID")
            Me.columnPrefix = MyBase.Columns("Prefix")
            Me.columnFName = MyBase.Columns("FName")
            Me.columnMI = MyBase.Columns("MI")
            Me.columnLName = MyBase.Columns("LName")
            Me.columnSuffix = MyBase.Columns("Suffix")
            Me.columnAddress1 = MyBase.Columns("Address1")
            Me.columnAddress2 = MyBase.Columns("Address2")
            Me.columnCity = MyBase.Columns("City")
            Me.columnState = MyBase.Columns("State")
            Me.columnZip = MyBase.Columns("Zip")
            Me.columnZipExt = MyBase.Columns("ZipExt")
            Me.columnEventSignUpID = MyBase.Columns("EventSignUpID")
            Me.columnEventID = MyBase.Columns("EventID")
            Me.columnTitle = MyBase.Columns("Title")
            Me.columnEmail = MyBase.Columns("Email")
            Me.columnPhone = MyBase.Columns("Phone")
            Me.columnAttended = MyBase.Columns("Attended")
            Me.columnCustom1 = MyBase.Columns("Custom1")
            Me.columnCustom2 = MyBase.Columns("Custom2")
            Me.columnCustom3 = MyBase.Columns("Custom3")
            Me.columnCustom4 = MyBase.Columns("Custom4")
            Me.columnCustom5 = MyBase.Columns("Custom5")
            Me.columnNotes = MyBase.Columns("Notes")
            Me.columnDateCreated = MyBase.Columns("DateCreated")
            Me.columnDateChanged = MyBase.Columns("DateChanged")
            Me.columnChangedBy = MyBase.Columns("ChangedBy")
            Me.columnSurveyResponseID = MyBase.Columns("SurveyResponseID")
            Me.columnAttendeeID = MyBase.Columns("AttendeeID")
        End Sub

        Private Sub InitClass()
            Me.columnOrgName = New Global.System.Data.DataColumn("OrgName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOrgName)
            Me.columnProfileID = New Global.System.Data.DataColumn("ProfileID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProfileID)
            Me.columnPrefix = New Global.System.Data.DataColumn("Prefix", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPrefix)
            Me.columnFName = New Global.System.Data.DataColumn("FName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFName)
            Me.columnMI = New Global.System.Data.DataColumn("MI", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMI)
            Me.columnLName = New Global.System.Data.DataColumn("LName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLName)
            Me.columnSuffix = New Global.System.Data.DataColumn("Suffix", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSuffix)
            Me.columnAddress1 = New Global.System.Data.DataColumn("Address1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAddress1)
            Me.columnAddress2 = New Global.System.Data.DataColumn("Address2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAddress2)
            Me.columnCity = New Global.System.Data.DataColumn("City", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCity)
            Me.columnState = New Global.System.Data.DataColumn("State", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnState)
            Me.columnZip = New Global.System.Data.DataColumn("Zip", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnZip)
            Me.columnZipExt = New Global.System.Data.DataColumn("ZipExt", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnZipExt)
            Me.columnEventSignUpID = New Global.System.Data.DataColumn("EventSignUpID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUpID)
            Me.columnEventID = New Global.System.Data.DataColumn("EventID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventID)
            Me.columnTitle = New Global.System.Data.DataColumn("Title", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTitle)
            Me.columnEmail = New Global.System.Data.DataColumn("Email", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmail)
            Me.columnPhone = New Global.System.Data.DataColumn("Phone", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPhone)
            Me.columnAttended = New Global.System.Data.DataColumn("Attended", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAttended)
            Me.columnCustom1 = New Global.System.Data.DataColumn("Custom1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustom1)
            Me.columnCustom2 = New Global.System.Data.DataColumn("Custom2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustom2)
            Me.columnCustom3 = New Global.System.Data.DataColumn("Custom3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustom3)
            Me.columnCustom4 = New Global.System.Data.DataColumn("Custom4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustom4)
            Me.columnCustom5 = New Global.System.Data.DataColumn("Custom5", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustom5)
            Me.columnNotes = New Global.System.Data.DataColumn("Notes", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNotes)
            Me.columnDateCreated = New Global.System.Data.DataColumn("DateCreated", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateCreated)
            Me.columnDateChanged = New Global.System.Data.DataColumn("DateChanged", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateChanged)
            Me.columnChangedBy = New Global.System.Data.DataColumn("ChangedBy", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChangedBy)
            Me.columnSurveyResponseID = New Global.System.Data.DataColumn("SurveyResponseID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSurveyResponseID)
            Me.columnAttendeeID = New Global.System.Data.DataColumn("AttendeeID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAttendeeID)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnAttendeeID}, true))
            Me.columnOrgName.DefaultValue = ""
            Me.columnProfileID.DefaultValue = CType(0,Integer)
            Me.columnPrefix.DefaultValue = ""
            Me.columnFName.DefaultValue = ""
            Me.columnMI.DefaultValue = ""
            Me.columnLName.DefaultValue = ""
            Me.columnSuffix.DefaultValue = ""
            Me.columnAddress1.DefaultValue = ""
            Me.columnAddress2.DefaultValue = ""
            Me.columnCity.DefaultValue = ""
            Me.columnState.DefaultValue = ""
            Me.columnZip.DefaultValue = ""
            Me.columnZipExt.DefaultValue = ""
            Me.columnEventSignUpID.DefaultValue = CType(0,Integer)
            Me.columnEventID.DefaultValue = CType(0,Integer)
            Me.columnTitle.DefaultValue = ""
            Me.columnEmail.DefaultValue = ""
            Me.columnPhone.DefaultValue = ""
            Me.columnAttended.DefaultValue = CType(false,Boolean)
            Me.columnCustom1.DefaultValue = ""
            Me.columnCustom2.DefaultValue = ""
            Me.columnCustom3.DefaultValue = ""
            Me.columnCustom4.DefaultValue = ""
            Me.columnCustom5.DefaultValue = ""
            Me.columnNotes.DefaultValue = ""
            Me.columnChangedBy.DefaultValue = ""
            Me.columnSurveyResponseID.DefaultValue = CType(0,Integer)
            Me.columnAttendeeID.AutoIncrement = true
            Me.columnAttendeeID.AutoIncrementSeed = -1
            Me.columnAttendeeID.AutoIncrementStep = -1
            Me.columnAttendeeID.AllowDBNull = false
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New EventAttendeesHTRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(EventAttendeesHTRow)
        End Function
    End Class

    Partial Public Class EventAttendeesHTRow
        Inherits Global.System.Data.DataRow

        Private tableEventAttendeesHT As EventAttendeesHTDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableEventAttendeesHT = CType(Me.Table, EventAttendeesHTDataTable)
        End Sub

        Public Property OrgName() As String
            Get
                Try
                    Return CType(Me(Me.tableEventAttendeesHT.OrgNameColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OrgName' in table 'EventAttendeesHT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventAttendeesHT.OrgNameColumn) = value
            End Set
        End Property

        Public Function IsOrgNameNull() As Boolean
            Return Me.IsNull(Me.tableEventAttendeesHT.OrgNameColumn)
        End Function

        Public Sub SetOrgNameNull()
            Me(Me.tableEventAttendeesHT.OrgNameColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property ProfileID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableEventAttendeesHT.ProfileIDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ProfileID' in table 'EventAttendeesHT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventAttendeesHT.ProfileIDColumn) = value
            End Set
        End Property

        Public Function IsProfileIDNull() As Boolean
            Return Me.IsNull(Me.tableEventAttendeesHT.ProfileIDColumn)
        End Function

        Public Sub SetProfileIDNull()
            Me(Me.tableEventAttendeesHT.ProfileIDColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Prefix() As String
            Get
                Try
                    Return CType(Me(Me.tableEventAttendeesHT.PrefixColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Prefix' in table 'EventAttendeesHT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventAttendeesHT.PrefixColumn) = value
            End Set
        End Property

        Public Function IsPrefixNull() As Boolean
            Return Me.IsNull(Me.tableEventAttendeesHT.PrefixColumn)
        End Function

        Public Sub SetPrefixNull()
            Me(Me.tableEventAttendeesHT.PrefixColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property FName() As String
            Get
                Try
                    Return CType(Me(Me.tableEventAttendeesHT.FNameColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FName' in table 'EventAttendeesHT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventAttendeesHT.FNameColumn) = value
            End Set
        End Property

        Public Function IsFNameNull() As Boolean
            Return Me.IsNull(Me.tableEventAttendeesHT.FNameColumn)
        End Function

        Public Sub SetFNameNull()
            Me(Me.tableEventAttendeesHT.FNameColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property MI() As String
            Get
                Try
                    Return CType(Me(Me.tableEventAttendeesHT.MIColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MI' in table 'EventAttendeesHT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventAttendeesHT.MIColumn) = value
            End Set
        End Property

        Public Function IsMINull() As Boolean
            Return Me.IsNull(Me.tableEventAttendeesHT.MIColumn)
        End Function

        Public Sub SetMINull()
            Me(Me.tableEventAttendeesHT.MIColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property LName() As String
            Get
                Try
                    Return CType(Me(Me.tableEventAttendeesHT.LNameColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LName' in table 'EventAttendeesHT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventAttendeesHT.LNameColumn) = value
            End Set
        End Property

        Public Function IsLNameNull() As Boolean
            Return Me.IsNull(Me.tableEventAttendeesHT.LNameColumn)
        End Function

        Public Sub SetLNameNull()
            Me(Me.tableEventAttendeesHT.LNameColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Suffix() As String
            Get
                Try
                    Return CType(Me(Me.tableEventAttendeesHT.SuffixColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Suffix' in table 'EventAttendeesHT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventAttendeesHT.SuffixColumn) = value
            End Set
        End Property

        Public Function IsSuffixNull() As Boolean
            Return Me.IsNull(Me.tableEventAttendeesHT.SuffixColumn)
        End Function

        Public Sub SetSuffixNull()
            Me(Me.tableEventAttendeesHT.SuffixColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Address1() As String
            Get
                Try
                    Return CType(Me(Me.tableEventAttendeesHT.Address1Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Address1' in table 'EventAttendeesHT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventAttendeesHT.Address1Column) = value
            End Set
        End Property

        Public Function IsAddress1Null() As Boolean
            Return Me.IsNull(Me.tableEventAttendeesHT.Address1Column)
        End Function

        Public Sub SetAddress1Null()
            Me(Me.tableEventAttendeesHT.Address1Column) = Global.System.Convert.DBNull
        End Sub

        Public Property Address2() As String
            Get
                Try
                    Return CType(Me(Me.tableEventAttendeesHT.Address2Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Address2' in table 'EventAttendeesHT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventAttendeesHT.Address2Column) = value
            End Set
        End Property

        Public Function IsAddress2Null() As Boolean
            Return Me.IsNull(Me.tableEventAttendeesHT.Address2Column)
        End Function

        Public Sub SetAddress2Null()
            Me(Me.tableEventAttendeesHT.Address2Column) = Global.System.Convert.DBNull
        End Sub

        Public Property City() As String
            Get
                Try
                    Return CType(Me(Me.tableEventAttendeesHT.CityColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'City' in table 'EventAttendeesHT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventAttendeesHT.CityColumn) = value
            End Set
        End Property

        Public Function IsCityNull() As Boolean
            Return Me.IsNull(Me.tableEventAttendeesHT.CityColumn)
        End Function

        Public Sub SetCityNull()
            Me(Me.tableEventAttendeesHT.CityColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property State() As String
            Get
                Try
                    Return CType(Me(Me.tableEventAttendeesHT.StateColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'State' in table 'EventAttendeesHT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventAttendeesHT.StateColumn) = value
            End Set
        End Property

        Public Function IsStateNull() As Boolean
            Return Me.IsNull(Me.tableEventAttendeesHT.StateColumn)
        End Function

        Public Sub SetStateNull()
            Me(Me.tableEventAttendeesHT.StateColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Zip() As String
            Get
                Try
                    Return CType(Me(Me.tableEventAttendeesHT.ZipColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Zip' in table 'EventAttendeesHT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventAttendeesHT.ZipColumn) = value
            End Set
        End Property

        Public Function IsZipNull() As Boolean
            Return Me.IsNull(Me.tableEventAttendeesHT.ZipColumn)
        End Function

        Public Sub SetZipNull()
            Me(Me.tableEventAttendeesHT.ZipColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property ZipExt() As String
            Get
                Try
                    Return CType(Me(Me.tableEventAttendeesHT.ZipExtColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ZipExt' in table 'EventAttendeesHT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventAttendeesHT.ZipExtColumn) = value
            End Set
        End Property

        Public Function IsZipExtNull() As Boolean
            Return Me.IsNull(Me.tableEventAttendeesHT.ZipExtColumn)
        End Function

        Public Sub SetZipExtNull()
            Me(Me.tableEventAttendeesHT.ZipExtColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property EventSignUpID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableEventAttendeesHT.EventSignUpIDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUpID' in table 'EventAttendeesHT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventAttendeesHT.EventSignUpIDColumn) = value
            End Set
        End Property

        Public Function IsEventSignUpIDNull() As Boolean
            Return Me.IsNull(Me.tableEventAttendeesHT.EventSignUpIDColumn)
        End Function

        Public Sub SetEventSignUpIDNull()
            Me(Me.tableEventAttendeesHT.EventSignUpIDColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property EventID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableEventAttendeesHT.EventIDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventID' in table 'EventAttendeesHT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventAttendeesHT.EventIDColumn) = value
            End Set
        End Property

        Public Function IsEventIDNull() As Boolean
            Return Me.IsNull(Me.tableEventAttendeesHT.EventIDColumn)
        End Function

        Public Sub SetEventIDNull()
            Me(Me.tableEventAttendeesHT.EventIDColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Title() As String
            Get
                Try
                    Return CType(Me(Me.tableEventAttendeesHT.TitleColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Title' in table 'EventAttendeesHT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventAttendeesHT.TitleColumn) = value
            End Set
        End Property

        Public Function IsTitleNull() As Boolean
            Return Me.IsNull(Me.tableEventAttendeesHT.TitleColumn)
        End Function

        Public Sub SetTitleNull()
            Me(Me.tableEventAttendeesHT.TitleColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Email() As String
            Get
                Try
                    Return CType(Me(Me.tableEventAttendeesHT.EmailColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Email' in table 'EventAttendeesHT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventAttendeesHT.EmailColumn) = value
            End Set
        End Property

        Public Function IsEmailNull() As Boolean
            Return Me.IsNull(Me.tableEventAttendeesHT.EmailColumn)
        End Function

        Public Sub SetEmailNull()
            Me(Me.tableEventAttendeesHT.EmailColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Phone() As String
            Get
                Try
                    Return CType(Me(Me.tableEventAttendeesHT.PhoneColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Phone' in table 'EventAttendeesHT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventAttendeesHT.PhoneColumn) = value
            End Set
        End Property

        Public Function IsPhoneNull() As Boolean
            Return Me.IsNull(Me.tableEventAttendeesHT.PhoneColumn)
        End Function

        Public Sub SetPhoneNull()
            Me(Me.tableEventAttendeesHT.PhoneColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Attended() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableEventAttendeesHT.AttendedColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Attended' in table 'EventAttendeesHT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventAttendeesHT.AttendedColumn) = value
            End Set
        End Property

        Public Function IsAttendedNull() As Boolean
            Return Me.IsNull(Me.tableEventAttendeesHT.AttendedColumn)
        End Function

        Public Sub SetAttendedNull()
            Me(Me.tableEventAttendeesHT.AttendedColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Custom1() As String
            Get
                Try
                    Return CType(Me(Me.tableEventAttendeesHT.Custom1Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Custom1' in table 'EventAttendeesHT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventAttendeesHT.Custom1Column) = value
            End Set
        End Property

        Public Function IsCustom1Null() As Boolean
            Return Me.IsNull(Me.tableEventAttendeesHT.Custom1Column)
        End Function

        Public Sub SetCustom1Null()
            Me(Me.tableEventAttendeesHT.Custom1Column) = Global.System.Convert.DBNull
        End Sub

        Public Property Custom2() As String
            Get
                Try
                    Return CType(Me(Me.tableEventAttendeesHT.Custom2Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Custom2' in table 'EventAttendeesHT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventAttendeesHT.Custom2Column) = value
            End Set
        End Property

        Public Function IsCustom2Null() As Boolean
            Return Me.IsNull(Me.tableEventAttendeesHT.Custom2Column)
        End Function

        Public Sub SetCustom2Null()
            Me(Me.tableEventAttendeesHT.Custom2Column) = Global.System.Convert.DBNull
        End Sub

        Public Property Custom3() As String
            Get
                Try
                    Return CType(Me(Me.tableEventAttendeesHT.Custom3Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Custom3' in table 'EventAttendeesHT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventAttendeesHT.Custom3Column) = value
            End Set
        End Property

        Public Function IsCustom3Null() As Boolean
            Return Me.IsNull(Me.tableEventAttendeesHT.Custom3Column)
        End Function

        Public Sub SetCustom3Null()
            Me(Me.tableEventAttendeesHT.Custom3Column) = Global.System.Convert.DBNull
        End Sub

        Public Property Custom4() As String
            Get
                Try
                    Return CType(Me(Me.tableEventAttendeesHT.Custom4Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Custom4' in table 'EventAttendeesHT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventAttendeesHT.Custom4Column) = value
            End Set
        End Property

        Public Function IsCustom4Null() As Boolean
            Return Me.IsNull(Me.tableEventAttendeesHT.Custom4Column)
        End Function

        Public Sub SetCustom4Null()
            Me(Me.tableEventAttendeesHT.Custom4Column) = Global.System.Convert.DBNull
        End Sub

        Public Property Custom5() As String
            Get
                Try
                    Return CType(Me(Me.tableEventAttendeesHT.Custom5Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Custom5' in table 'EventAttendeesHT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventAttendeesHT.Custom5Column) = value
            End Set
        End Property

        Public Function IsCustom5Null() As Boolean
            Return Me.IsNull(Me.tableEventAttendeesHT.Custom5Column)
        End Function

        Public Sub SetCustom5Null()
            Me(Me.tableEventAttendeesHT.Custom5Column) = Global.System.Convert.DBNull
        End Sub

        Public Property Notes() As String
            Get
                Try
                    Return CType(Me(Me.tableEventAttendeesHT.NotesColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Notes' in table 'EventAttendeesHT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventAttendeesHT.NotesColumn) = value
            End Set
        End Property

        Public Function IsNotesNull() As Boolean
            Return Me.IsNull(Me.tableEventAttendeesHT.NotesColumn)
        End Function

        Public Sub SetNotesNull()
            Me(Me.tableEventAttendeesHT.NotesColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property DateCreated() As Date
            Get
                Try
                    Return CType(Me(Me.tableEventAttendeesHT.DateCreatedColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DateCreated' in table 'EventAttendeesHT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventAttendeesHT.DateCreatedColumn) = value
            End Set
        End Property

        Public Function IsDateCreatedNull() As Boolean
            Return Me.IsNull(Me.tableEventAttendeesHT.DateCreatedColumn)
        End Function

        Public Sub SetDateCreatedNull()
            Me(Me.tableEventAttendeesHT.DateCreatedColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property DateChanged() As Date
            Get
                Try
                    Return CType(Me(Me.tableEventAttendeesHT.DateChangedColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DateChanged' in table 'EventAttendeesHT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventAttendeesHT.DateChangedColumn) = value
            End Set
        End Property

        Public Function IsDateChangedNull() As Boolean
            Return Me.IsNull(Me.tableEventAttendeesHT.DateChangedColumn)
        End Function

        Public Sub SetDateChangedNull()
            Me(Me.tableEventAttendeesHT.DateChangedColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property ChangedBy() As String
            Get
                Try
                    Return CType(Me(Me.tableEventAttendeesHT.ChangedByColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ChangedBy' in table 'EventAttendeesHT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventAttendeesHT.ChangedByColumn) = value
            End Set
        End Property

        Public Function IsChangedByNull() As Boolean
            Return Me.IsNull(Me.tableEventAttendeesHT.ChangedByColumn)
        End Function

        Public Sub SetChangedByNull()
            Me(Me.tableEventAttendeesHT.ChangedByColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property SurveyResponseID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableEventAttendeesHT.SurveyResponseIDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SurveyResponseID' in table 'EventAttendeesHT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventAttendeesHT.SurveyResponseIDColumn) = value
            End Set
        End Property

        Public Function IsSurveyResponseIDNull() As Boolean
            Return Me.IsNull(Me.tableEventAttendeesHT.SurveyResponseIDColumn)
        End Function

        Public Sub SetSurveyResponseIDNull()
            Me(Me.tableEventAttendeesHT.SurveyResponseIDColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property AttendeeID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableEventAttendeesHT.AttendeeIDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AttendeeID' in table 'EventAttendeesHT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventAttendeesHT.AttendeeIDColumn) = value
            End Set
        End Property

        Public Function IsAttendeeIDNull() As Boolean
            Return Me.IsNull(Me.tableEventAttendeesHT.AttendeeIDColumn)
        End Function

        Public Sub SetAttendeeIDNull()
            Me(Me.tableEventAttendeesHT.AttendeeIDColumn) = Global.System.Convert.DBNull
        End Sub

    End Class
End Class
