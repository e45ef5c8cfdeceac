Option Strict Off
Option Explicit On

' Written for the build: the first commit holds no designer file for dsContact (its .xsd is not in the repository).
' Laid out as the TypedDataSetGenerator lays out the others here; the columns are those of the Contact table in
' db/schema.sql and those the conversions of this part read and write; strings default to "", flags to False.

<Global.System.Serializable(), _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
 Global.System.Xml.Serialization.XmlRootAttribute("dsContact")> _
Partial Public Class dsContact
    Inherits Global.System.Data.DataSet

    Private tableContact As ContactDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsContact"
        Me.tableContact = New ContactDataTable()
        MyBase.Tables.Add(Me.tableContact)
    End Sub

    Public ReadOnly Property Contact() As ContactDataTable
        Get
            Return Me.tableContact
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As dsContact = CType(MyBase.Clone, dsContact)
        cln.tableContact = CType(cln.Tables("Contact"), ContactDataTable)
        Return cln
    End Function

    Partial Public Class ContactDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        Private columnProfileId As Global.System.Data.DataColumn
        Private columnContactDate As Global.System.Data.DataColumn
        Private columnContactType As Global.System.Data.DataColumn
        Private columnDescr As Global.System.Data.DataColumn
        Private columnDateCreated As Global.System.Data.DataColumn
        Private columnDateChanged As Global.System.Data.DataColumn
        Private columnReminderDate As Global.System.Data.DataColumn
        Private columnTalkedWith As Global.System.Data.DataColumn
        Private columnContactee As Global.System.Data.DataColumn
        Private columnContacteeUserNum As Global.System.Data.DataColumn
        Private columnSubject As Global.System.Data.DataColumn
        Private columnHours As Global.System.Data.DataColumn
        Private columnChangedBy As Global.System.Data.DataColumn
        Private columnMessageID As Global.System.Data.DataColumn
        Private columnSalesID As Global.System.Data.DataColumn
        Private columnTaskID As Global.System.Data.DataColumn
        Private columnTalkedWithEmail As Global.System.Data.DataColumn
        Private columnContacteeEmail As Global.System.Data.DataColumn
        Private columnIsPublic As Global.System.Data.DataColumn
        Private columnProjectID As Global.System.Data.DataColumn
        Private columnContactId As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "Contact"
            Me.InitClass()
        End Sub

        Public ReadOnly Property ProfileIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProfileId
            End Get
        End Property

        Public ReadOnly Property ContactDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnContactDate
            End Get
        End Property

        Public ReadOnly Property ContactTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnContactType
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

        Public ReadOnly Property ReminderDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnReminderDate
            End Get
        End Property

        Public ReadOnly Property TalkedWithColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTalkedWith
            End Get
        End Property

        Public ReadOnly Property ContacteeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnContactee
            End Get
        End Property

        Public ReadOnly Property ContacteeUserNumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnContacteeUserNum
            End Get
        End Property

        Public ReadOnly Property SubjectColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSubject
            End Get
        End Property

        Public ReadOnly Property HoursColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHours
            End Get
        End Property

        Public ReadOnly Property ChangedByColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnChangedBy
            End Get
        End Property

        Public ReadOnly Property MessageIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMessageID
            End Get
        End Property

        Public ReadOnly Property SalesIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSalesID
            End Get
        End Property

        Public ReadOnly Property TaskIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTaskID
            End Get
        End Property

        Public ReadOnly Property TalkedWithEmailColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTalkedWithEmail
            End Get
        End Property

        Public ReadOnly Property ContacteeEmailColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnContacteeEmail
            End Get
        End Property

        Public ReadOnly Property IsPublicColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIsPublic
            End Get
        End Property

        Public ReadOnly Property ProjectIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProjectID
            End Get
        End Property

        Public ReadOnly Property ContactIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnContactId
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As ContactRow
            Get
                Return CType(Me.Rows(index), ContactRow)
            End Get
        End Property

        Public Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        Public Sub AddContactRow(ByVal row As ContactRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewContactRow() As ContactRow
            Return CType(Me.NewRow, ContactRow)
        End Function

        Public Sub RemoveContactRow(ByVal row As ContactRow)
            Me.Rows.Remove(row)
        End Sub

        Public Function FindByContactId(ByVal ContactId As Integer) As ContactRow
            Return CType(Me.Rows.Find(New Object() {ContactId}), ContactRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ContactDataTable = CType(MyBase.Clone, ContactDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ContactDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnProfileId = MyBase.Columns("ProfileId")
            Me.columnContactDate = MyBase.Columns("ContactDate")
            Me.columnContactType = MyBase.Columns("ContactType")
            Me.columnDescr = MyBase.Columns("Descr")
            Me.columnDateCreated = MyBase.Columns("DateCreated")
            Me.columnDateChanged = MyBase.Columns("DateChanged")
            Me.columnReminderDate = MyBase.Columns("ReminderDate")
            Me.columnTalkedWith = MyBase.Columns("TalkedWith")
            Me.columnContactee = MyBase.Columns("Contactee")
            Me.columnContacteeUserNum = MyBase.Columns("ContacteeUserNum")
            Me.columnSubject = MyBase.Columns("Subject")
            Me.columnHours = MyBase.Columns("Hours")
            Me.columnChangedBy = MyBase.Columns("ChangedBy")
            Me.columnMessageID = MyBase.Columns("MessageID")
            Me.columnSalesID = MyBase.Columns("SalesID")
            Me.columnTaskID = MyBase.Columns("TaskID")
            Me.columnTalkedWithEmail = MyBase.Columns("TalkedWithEmail")
            Me.columnContacteeEmail = MyBase.Columns("ContacteeEmail")
            Me.columnIsPublic = MyBase.Columns("IsPublic")
            Me.columnProjectID = MyBase.Columns("ProjectID")
            Me.columnContactId = MyBase.Columns("ContactId")
        End Sub

        Private Sub InitClass()
            Me.columnProfileId = New Global.System.Data.DataColumn("ProfileId", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProfileId)
            Me.columnContactDate = New Global.System.Data.DataColumn("ContactDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnContactDate)
            Me.columnContactType = New Global.System.Data.DataColumn("ContactType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnContactType)
            Me.columnDescr = New Global.System.Data.DataColumn("Descr", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescr)
            Me.columnDateCreated = New Global.System.Data.DataColumn("DateCreated", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateCreated)
            Me.columnDateChanged = New Global.System.Data.DataColumn("DateChanged", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateChanged)
            Me.columnReminderDate = New Global.System.Data.DataColumn("ReminderDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnReminderDate)
            Me.columnTalkedWith = New Global.System.Data.DataColumn("TalkedWith", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTalkedWith)
            Me.columnContactee = New Global.System.Data.DataColumn("Contactee", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnContactee)
            Me.columnContacteeUserNum = New Global.System.Data.DataColumn("ContacteeUserNum", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnContacteeUserNum)
            Me.columnSubject = New Global.System.Data.DataColumn("Subject", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSubject)
            Me.columnHours = New Global.System.Data.DataColumn("Hours", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHours)
            Me.columnChangedBy = New Global.System.Data.DataColumn("ChangedBy", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChangedBy)
            Me.columnMessageID = New Global.System.Data.DataColumn("MessageID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMessageID)
            Me.columnSalesID = New Global.System.Data.DataColumn("SalesID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSalesID)
            Me.columnTaskID = New Global.System.Data.DataColumn("TaskID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTaskID)
            Me.columnTalkedWithEmail = New Global.System.Data.DataColumn("TalkedWithEmail", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTalkedWithEmail)
            Me.columnContacteeEmail = New Global.System.Data.DataColumn("ContacteeEmail", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnContacteeEmail)
            Me.columnIsPublic = New Global.System.Data.DataColumn("IsPublic", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIsPublic)
            Me.columnProjectID = New Global.System.Data.DataColumn("ProjectID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProjectID)
            Me.columnContactId = New Global.System.Data.DataColumn("ContactId", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnContactId)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnContactId}, true))
            Me.columnProfileId.DefaultValue = CType(0,Integer)
            Me.columnContactType.DefaultValue = ""
            Me.columnDescr.DefaultValue = ""
            Me.columnTalkedWith.DefaultValue = ""
            Me.columnContactee.DefaultValue = ""
            Me.columnContacteeUserNum.DefaultValue = CType(0,Integer)
            Me.columnSubject.DefaultValue = ""
            Me.columnHours.DefaultValue = CType(0,Double)
            Me.columnChangedBy.DefaultValue = ""
            Me.columnMessageID.DefaultValue = CType(0,Integer)
            Me.columnSalesID.DefaultValue = CType(0,Integer)
            Me.columnTaskID.DefaultValue = CType(0,Integer)
            Me.columnTalkedWithEmail.DefaultValue = ""
            Me.columnContacteeEmail.DefaultValue = ""
            Me.columnIsPublic.DefaultValue = CType(false,Boolean)
            Me.columnProjectID.DefaultValue = CType(0,Integer)
            Me.columnContactId.AutoIncrement = true
            Me.columnContactId.AutoIncrementSeed = -1
            Me.columnContactId.AutoIncrementStep = -1
            Me.columnContactId.AllowDBNull = false
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ContactRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ContactRow)
        End Function
    End Class

    Partial Public Class ContactRow
        Inherits Global.System.Data.DataRow

        Private tableContact As ContactDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableContact = CType(Me.Table, ContactDataTable)
        End Sub

        Public Property ProfileId() As Integer
            Get
                Try
                    Return CType(Me(Me.tableContact.ProfileIdColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ProfileId' in table 'Contact' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableContact.ProfileIdColumn) = value
            End Set
        End Property

        Public Function IsProfileIdNull() As Boolean
            Return Me.IsNull(Me.tableContact.ProfileIdColumn)
        End Function

        Public Sub SetProfileIdNull()
            Me(Me.tableContact.ProfileIdColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property ContactDate() As Date
            Get
                Try
                    Return CType(Me(Me.tableContact.ContactDateColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ContactDate' in table 'Contact' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableContact.ContactDateColumn) = value
            End Set
        End Property

        Public Function IsContactDateNull() As Boolean
            Return Me.IsNull(Me.tableContact.ContactDateColumn)
        End Function

        Public Sub SetContactDateNull()
            Me(Me.tableContact.ContactDateColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property ContactType() As String
            Get
                Try
                    Return CType(Me(Me.tableContact.ContactTypeColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ContactType' in table 'Contact' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableContact.ContactTypeColumn) = value
            End Set
        End Property

        Public Function IsContactTypeNull() As Boolean
            Return Me.IsNull(Me.tableContact.ContactTypeColumn)
        End Function

        Public Sub SetContactTypeNull()
            Me(Me.tableContact.ContactTypeColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Descr() As String
            Get
                Try
                    Return CType(Me(Me.tableContact.DescrColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Descr' in table 'Contact' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableContact.DescrColumn) = value
            End Set
        End Property

        Public Function IsDescrNull() As Boolean
            Return Me.IsNull(Me.tableContact.DescrColumn)
        End Function

        Public Sub SetDescrNull()
            Me(Me.tableContact.DescrColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property DateCreated() As Date
            Get
                Try
                    Return CType(Me(Me.tableContact.DateCreatedColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DateCreated' in table 'Contact' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableContact.DateCreatedColumn) = value
            End Set
        End Property

        Public Function IsDateCreatedNull() As Boolean
            Return Me.IsNull(Me.tableContact.DateCreatedColumn)
        End Function

        Public Sub SetDateCreatedNull()
            Me(Me.tableContact.DateCreatedColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property DateChanged() As Date
            Get
                Try
                    Return CType(Me(Me.tableContact.DateChangedColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DateChanged' in table 'Contact' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableContact.DateChangedColumn) = value
            End Set
        End Property

        Public Function IsDateChangedNull() As Boolean
            Return Me.IsNull(Me.tableContact.DateChangedColumn)
        End Function

        Public Sub SetDateChangedNull()
            Me(Me.tableContact.DateChangedColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property ReminderDate() As Date
            Get
                Try
                    Return CType(Me(Me.tableContact.ReminderDateColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ReminderDate' in table 'Contact' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableContact.ReminderDateColumn) = value
            End Set
        End Property

        Public Function IsReminderDateNull() As Boolean
            Return Me.IsNull(Me.tableContact.ReminderDateColumn)
        End Function

        Public Sub SetReminderDateNull()
            Me(Me.tableContact.ReminderDateColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property TalkedWith() As String
            Get
                Try
                    Return CType(Me(Me.tableContact.TalkedWithColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TalkedWith' in table 'Contact' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableContact.TalkedWithColumn) = value
            End Set
        End Property

        Public Function IsTalkedWithNull() As Boolean
            Return Me.IsNull(Me.tableContact.TalkedWithColumn)
        End Function

        Public Sub SetTalkedWithNull()
            Me(Me.tableContact.TalkedWithColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Contactee() As String
            Get
                Try
                    Return CType(Me(Me.tableContact.ContacteeColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Contactee' in table 'Contact' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableContact.ContacteeColumn) = value
            End Set
        End Property

        Public Function IsContacteeNull() As Boolean
            Return Me.IsNull(Me.tableContact.ContacteeColumn)
        End Function

        Public Sub SetContacteeNull()
            Me(Me.tableContact.ContacteeColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property ContacteeUserNum() As Integer
            Get
                Try
                    Return CType(Me(Me.tableContact.ContacteeUserNumColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ContacteeUserNum' in table 'Contact' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableContact.ContacteeUserNumColumn) = value
            End Set
        End Property

        Public Function IsContacteeUserNumNull() As Boolean
            Return Me.IsNull(Me.tableContact.ContacteeUserNumColumn)
        End Function

        Public Sub SetContacteeUserNumNull()
            Me(Me.tableContact.ContacteeUserNumColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Subject() As String
            Get
                Try
                    Return CType(Me(Me.tableContact.SubjectColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Subject' in table 'Contact' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableContact.SubjectColumn) = value
            End Set
        End Property

        Public Function IsSubjectNull() As Boolean
            Return Me.IsNull(Me.tableContact.SubjectColumn)
        End Function

        Public Sub SetSubjectNull()
            Me(Me.tableContact.SubjectColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Hours() As Double
            Get
                Try
                    Return CType(Me(Me.tableContact.HoursColumn), Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Hours' in table 'Contact' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableContact.HoursColumn) = value
            End Set
        End Property

        Public Function IsHoursNull() As Boolean
            Return Me.IsNull(Me.tableContact.HoursColumn)
        End Function

        Public Sub SetHoursNull()
            Me(Me.tableContact.HoursColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property ChangedBy() As String
            Get
                Try
                    Return CType(Me(Me.tableContact.ChangedByColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ChangedBy' in table 'Contact' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableContact.ChangedByColumn) = value
            End Set
        End Property

        Public Function IsChangedByNull() As Boolean
            Return Me.IsNull(Me.tableContact.ChangedByColumn)
        End Function

        Public Sub SetChangedByNull()
            Me(Me.tableContact.ChangedByColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property MessageID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableContact.MessageIDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MessageID' in table 'Contact' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableContact.MessageIDColumn) = value
            End Set
        End Property

        Public Function IsMessageIDNull() As Boolean
            Return Me.IsNull(Me.tableContact.MessageIDColumn)
        End Function

        Public Sub SetMessageIDNull()
            Me(Me.tableContact.MessageIDColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property SalesID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableContact.SalesIDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SalesID' in table 'Contact' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableContact.SalesIDColumn) = value
            End Set
        End Property

        Public Function IsSalesIDNull() As Boolean
            Return Me.IsNull(Me.tableContact.SalesIDColumn)
        End Function

        Public Sub SetSalesIDNull()
            Me(Me.tableContact.SalesIDColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property TaskID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableContact.TaskIDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TaskID' in table 'Contact' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableContact.TaskIDColumn) = value
            End Set
        End Property

        Public Function IsTaskIDNull() As Boolean
            Return Me.IsNull(Me.tableContact.TaskIDColumn)
        End Function

        Public Sub SetTaskIDNull()
            Me(Me.tableContact.TaskIDColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property TalkedWithEmail() As String
            Get
                Try
                    Return CType(Me(Me.tableContact.TalkedWithEmailColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TalkedWithEmail' in table 'Contact' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableContact.TalkedWithEmailColumn) = value
            End Set
        End Property

        Public Function IsTalkedWithEmailNull() As Boolean
            Return Me.IsNull(Me.tableContact.TalkedWithEmailColumn)
        End Function

        Public Sub SetTalkedWithEmailNull()
            Me(Me.tableContact.TalkedWithEmailColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property ContacteeEmail() As String
            Get
                Try
                    Return CType(Me(Me.tableContact.ContacteeEmailColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ContacteeEmail' in table 'Contact' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableContact.ContacteeEmailColumn) = value
            End Set
        End Property

        Public Function IsContacteeEmailNull() As Boolean
            Return Me.IsNull(Me.tableContact.ContacteeEmailColumn)
        End Function

        Public Sub SetContacteeEmailNull()
            Me(Me.tableContact.ContacteeEmailColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property IsPublic() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableContact.IsPublicColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IsPublic' in table 'Contact' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableContact.IsPublicColumn) = value
            End Set
        End Property

        Public Function IsIsPublicNull() As Boolean
            Return Me.IsNull(Me.tableContact.IsPublicColumn)
        End Function

        Public Sub SetIsPublicNull()
            Me(Me.tableContact.IsPublicColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property ProjectID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableContact.ProjectIDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ProjectID' in table 'Contact' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableContact.ProjectIDColumn) = value
            End Set
        End Property

        Public Function IsProjectIDNull() As Boolean
            Return Me.IsNull(Me.tableContact.ProjectIDColumn)
        End Function

        Public Sub SetProjectIDNull()
            Me(Me.tableContact.ProjectIDColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property ContactId() As Integer
            Get
                Try
                    Return CType(Me(Me.tableContact.ContactIdColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ContactId' in table 'Contact' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableContact.ContactIdColumn) = value
            End Set
        End Property

        Public Function IsContactIdNull() As Boolean
            Return Me.IsNull(Me.tableContact.ContactIdColumn)
        End Function

        Public Sub SetContactIdNull()
            Me(Me.tableContact.ContactIdColumn) = Global.System.Convert.DBNull
        End Sub

    End Class
End Class
