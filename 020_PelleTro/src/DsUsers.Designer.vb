Option Strict Off
Option Explicit On

' Written for the build: the first commit holds no designer file for DsUsers (its .xsd is not in the repository).
' Laid out as the TypedDataSetGenerator lays out the others here; the columns are those of the Users table in
' db/schema.sql and those the conversions of this part read and write; strings default to "", flags to False.

<Global.System.Serializable(), _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
 Global.System.Xml.Serialization.XmlRootAttribute("DsUsers")> _
Partial Public Class DsUsers
    Inherits Global.System.Data.DataSet

    Private tableUsers As UsersDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "DsUsers"
        Me.tableUsers = New UsersDataTable()
        MyBase.Tables.Add(Me.tableUsers)
    End Sub

    Public ReadOnly Property Users() As UsersDataTable
        Get
            Return Me.tableUsers
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DsUsers = CType(MyBase.Clone, DsUsers)
        cln.tableUsers = CType(cln.Tables("Users"), UsersDataTable)
        Return cln
    End Function

    Partial Public Class UsersDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        Private columnUserName As Global.System.Data.DataColumn
        Private columnUserNum As Global.System.Data.DataColumn
        Private columnProfileId As Global.System.Data.DataColumn
        Private columnFullName As Global.System.Data.DataColumn
        Private columnPass As Global.System.Data.DataColumn
        Private columnLevelCode As Global.System.Data.DataColumn
        Private columnDateCreated As Global.System.Data.DataColumn
        Private columnDateChanged As Global.System.Data.DataColumn
        Private columnEmail As Global.System.Data.DataColumn
        Private columnRole As Global.System.Data.DataColumn
        Private columnUserRoleID As Global.System.Data.DataColumn
        Private columnInactive As Global.System.Data.DataColumn
        Private columnRate As Global.System.Data.DataColumn
        Private columnDateStarted As Global.System.Data.DataColumn
        Private columnDateInactive As Global.System.Data.DataColumn
        Private columnDepartmentID As Global.System.Data.DataColumn
        Private columnSubDepartmentID As Global.System.Data.DataColumn
        Private columnPELNOVELContact As Global.System.Data.DataColumn
        Private columnContactType As Global.System.Data.DataColumn
        Private columniPadUser As Global.System.Data.DataColumn
        Private columnShowPasswords As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "Users"
            Me.InitClass()
        End Sub

        Public ReadOnly Property UserNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUserName
            End Get
        End Property

        Public ReadOnly Property UserNumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUserNum
            End Get
        End Property

        Public ReadOnly Property ProfileIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProfileId
            End Get
        End Property

        Public ReadOnly Property FullNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFullName
            End Get
        End Property

        Public ReadOnly Property PassColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPass
            End Get
        End Property

        Public ReadOnly Property LevelCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLevelCode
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

        Public ReadOnly Property EmailColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEmail
            End Get
        End Property

        Public ReadOnly Property RoleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRole
            End Get
        End Property

        Public ReadOnly Property UserRoleIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUserRoleID
            End Get
        End Property

        Public ReadOnly Property InactiveColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInactive
            End Get
        End Property

        Public ReadOnly Property RateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRate
            End Get
        End Property

        Public ReadOnly Property DateStartedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDateStarted
            End Get
        End Property

        Public ReadOnly Property DateInactiveColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDateInactive
            End Get
        End Property

        Public ReadOnly Property DepartmentIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDepartmentID
            End Get
        End Property

        Public ReadOnly Property SubDepartmentIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSubDepartmentID
            End Get
        End Property

        Public ReadOnly Property PELNOVELContactColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPELNOVELContact
            End Get
        End Property

        Public ReadOnly Property ContactTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnContactType
            End Get
        End Property

        Public ReadOnly Property iPadUserColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columniPadUser
            End Get
        End Property

        Public ReadOnly Property ShowPasswordsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnShowPasswords
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As UsersRow
            Get
                Return CType(Me.Rows(index), UsersRow)
            End Get
        End Property

        Public Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        Public Sub AddUsersRow(ByVal row As UsersRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewUsersRow() As UsersRow
            Return CType(Me.NewRow, UsersRow)
        End Function

        Public Sub RemoveUsersRow(ByVal row As UsersRow)
            Me.Rows.Remove(row)
        End Sub

        Public Function FindByUserNum(ByVal UserNum As Integer) As UsersRow
            Return CType(Me.Rows.Find(New Object() {UserNum}), UsersRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As UsersDataTable = CType(MyBase.Clone, UsersDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New UsersDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnUserName = MyBase.Columns("UserName")
            Me.columnUserNum = MyBase.Columns("UserNum")
            Me.columnProfileId = MyBase.Columns("ProfileId")
            Me.columnFullName = MyBase.Columns("FullName")
            Me.columnPass = MyBase.Columns("Pass")
            Me.columnLevelCode = MyBase.Columns("LevelCode")
            Me.columnDateCreated = MyBase.Columns("DateCreated")
            Me.columnDateChanged = MyBase.Columns("DateChanged")
            Me.columnEmail = MyBase.Columns("Email")
            Me.columnRole = MyBase.Columns("Role")
            Me.columnUserRoleID = MyBase.Columns("UserRoleID")
            Me.columnInactive = MyBase.Columns("Inactive")
            Me.columnRate = MyBase.Columns("Rate")
            Me.columnDateStarted = MyBase.Columns("DateStarted")
            Me.columnDateInactive = MyBase.Columns("DateInactive")
            Me.columnDepartmentID = MyBase.Columns("DepartmentID")
            Me.columnSubDepartmentID = MyBase.Columns("SubDepartmentID")
            Me.columnPELNOVELContact = MyBase.Columns("PELNOVELContact")
            Me.columnContactType = MyBase.Columns("ContactType")
            Me.columniPadUser = MyBase.Columns("iPadUser")
            Me.columnShowPasswords = MyBase.Columns("ShowPasswords")
        End Sub

        Private Sub InitClass()
            Me.columnUserName = New Global.System.Data.DataColumn("UserName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUserName)
            Me.columnUserNum = New Global.System.Data.DataColumn("UserNum", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUserNum)
            Me.columnProfileId = New Global.System.Data.DataColumn("ProfileId", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProfileId)
            Me.columnFullName = New Global.System.Data.DataColumn("FullName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFullName)
            Me.columnPass = New Global.System.Data.DataColumn("Pass", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPass)
            Me.columnLevelCode = New Global.System.Data.DataColumn("LevelCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLevelCode)
            Me.columnDateCreated = New Global.System.Data.DataColumn("DateCreated", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateCreated)
            Me.columnDateChanged = New Global.System.Data.DataColumn("DateChanged", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateChanged)
            Me.columnEmail = New Global.System.Data.DataColumn("Email", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmail)
            Me.columnRole = New Global.System.Data.DataColumn("Role", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRole)
            Me.columnUserRoleID = New Global.System.Data.DataColumn("UserRoleID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUserRoleID)
            Me.columnInactive = New Global.System.Data.DataColumn("Inactive", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInactive)
            Me.columnRate = New Global.System.Data.DataColumn("Rate", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRate)
            Me.columnDateStarted = New Global.System.Data.DataColumn("DateStarted", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateStarted)
            Me.columnDateInactive = New Global.System.Data.DataColumn("DateInactive", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateInactive)
            Me.columnDepartmentID = New Global.System.Data.DataColumn("DepartmentID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDepartmentID)
            Me.columnSubDepartmentID = New Global.System.Data.DataColumn("SubDepartmentID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSubDepartmentID)
            Me.columnPELNOVELContact = New Global.System.Data.DataColumn("PELNOVELContact", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPELNOVELContact)
            Me.columnContactType = New Global.System.Data.DataColumn("ContactType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnContactType)
            Me.columniPadUser = New Global.System.Data.DataColumn("iPadUser", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columniPadUser)
            Me.columnShowPasswords = New Global.System.Data.DataColumn("ShowPasswords", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnShowPasswords)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnUserNum}, true))
            Me.columnUserName.DefaultValue = ""
            Me.columnUserName.MaxLength = 100
            Me.columnUserNum.AutoIncrement = true
            Me.columnUserNum.AutoIncrementSeed = -1
            Me.columnUserNum.AutoIncrementStep = -1
            Me.columnUserNum.AllowDBNull = false
            Me.columnProfileId.DefaultValue = CType(0,Integer)
            Me.columnFullName.DefaultValue = ""
            Me.columnFullName.MaxLength = 254
            Me.columnPass.DefaultValue = ""
            Me.columnPass.MaxLength = 100
            Me.columnLevelCode.DefaultValue = ""
            Me.columnLevelCode.MaxLength = 50
            Me.columnEmail.DefaultValue = ""
            Me.columnEmail.MaxLength = 254
            Me.columnRole.DefaultValue = ""
            Me.columnUserRoleID.DefaultValue = CType(0,Integer)
            Me.columnInactive.DefaultValue = CType(false,Boolean)
            Me.columnRate.DefaultValue = CType(0,Decimal)
            Me.columnDepartmentID.DefaultValue = CType(0,Integer)
            Me.columnSubDepartmentID.DefaultValue = CType(0,Integer)
            Me.columnPELNOVELContact.DefaultValue = ""
            Me.columnContactType.DefaultValue = ""
            Me.columniPadUser.DefaultValue = ""
            Me.columnShowPasswords.DefaultValue = CType(false,Boolean)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New UsersRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(UsersRow)
        End Function
    End Class

    Partial Public Class UsersRow
        Inherits Global.System.Data.DataRow

        Private tableUsers As UsersDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableUsers = CType(Me.Table, UsersDataTable)
        End Sub

        Public Property UserName() As String
            Get
                Try
                    Return CType(Me(Me.tableUsers.UserNameColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UserName' in table 'Users' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUsers.UserNameColumn) = value
            End Set
        End Property

        Public Function IsUserNameNull() As Boolean
            Return Me.IsNull(Me.tableUsers.UserNameColumn)
        End Function

        Public Sub SetUserNameNull()
            Me(Me.tableUsers.UserNameColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property UserNum() As Integer
            Get
                Try
                    Return CType(Me(Me.tableUsers.UserNumColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UserNum' in table 'Users' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUsers.UserNumColumn) = value
            End Set
        End Property

        Public Function IsUserNumNull() As Boolean
            Return Me.IsNull(Me.tableUsers.UserNumColumn)
        End Function

        Public Sub SetUserNumNull()
            Me(Me.tableUsers.UserNumColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property ProfileId() As Integer
            Get
                Try
                    Return CType(Me(Me.tableUsers.ProfileIdColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ProfileId' in table 'Users' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUsers.ProfileIdColumn) = value
            End Set
        End Property

        Public Function IsProfileIdNull() As Boolean
            Return Me.IsNull(Me.tableUsers.ProfileIdColumn)
        End Function

        Public Sub SetProfileIdNull()
            Me(Me.tableUsers.ProfileIdColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property FullName() As String
            Get
                Try
                    Return CType(Me(Me.tableUsers.FullNameColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FullName' in table 'Users' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUsers.FullNameColumn) = value
            End Set
        End Property

        Public Function IsFullNameNull() As Boolean
            Return Me.IsNull(Me.tableUsers.FullNameColumn)
        End Function

        Public Sub SetFullNameNull()
            Me(Me.tableUsers.FullNameColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Pass() As String
            Get
                Try
                    Return CType(Me(Me.tableUsers.PassColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Pass' in table 'Users' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUsers.PassColumn) = value
            End Set
        End Property

        Public Function IsPassNull() As Boolean
            Return Me.IsNull(Me.tableUsers.PassColumn)
        End Function

        Public Sub SetPassNull()
            Me(Me.tableUsers.PassColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property LevelCode() As String
            Get
                Try
                    Return CType(Me(Me.tableUsers.LevelCodeColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LevelCode' in table 'Users' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUsers.LevelCodeColumn) = value
            End Set
        End Property

        Public Function IsLevelCodeNull() As Boolean
            Return Me.IsNull(Me.tableUsers.LevelCodeColumn)
        End Function

        Public Sub SetLevelCodeNull()
            Me(Me.tableUsers.LevelCodeColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property DateCreated() As Date
            Get
                Try
                    Return CType(Me(Me.tableUsers.DateCreatedColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DateCreated' in table 'Users' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUsers.DateCreatedColumn) = value
            End Set
        End Property

        Public Function IsDateCreatedNull() As Boolean
            Return Me.IsNull(Me.tableUsers.DateCreatedColumn)
        End Function

        Public Sub SetDateCreatedNull()
            Me(Me.tableUsers.DateCreatedColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property DateChanged() As Date
            Get
                Try
                    Return CType(Me(Me.tableUsers.DateChangedColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DateChanged' in table 'Users' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUsers.DateChangedColumn) = value
            End Set
        End Property

        Public Function IsDateChangedNull() As Boolean
            Return Me.IsNull(Me.tableUsers.DateChangedColumn)
        End Function

        Public Sub SetDateChangedNull()
            Me(Me.tableUsers.DateChangedColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Email() As String
            Get
                Try
                    Return CType(Me(Me.tableUsers.EmailColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Email' in table 'Users' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUsers.EmailColumn) = value
            End Set
        End Property

        Public Function IsEmailNull() As Boolean
            Return Me.IsNull(Me.tableUsers.EmailColumn)
        End Function

        Public Sub SetEmailNull()
            Me(Me.tableUsers.EmailColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Role() As String
            Get
                Try
                    Return CType(Me(Me.tableUsers.RoleColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Role' in table 'Users' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUsers.RoleColumn) = value
            End Set
        End Property

        Public Function IsRoleNull() As Boolean
            Return Me.IsNull(Me.tableUsers.RoleColumn)
        End Function

        Public Sub SetRoleNull()
            Me(Me.tableUsers.RoleColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property UserRoleID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableUsers.UserRoleIDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UserRoleID' in table 'Users' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUsers.UserRoleIDColumn) = value
            End Set
        End Property

        Public Function IsUserRoleIDNull() As Boolean
            Return Me.IsNull(Me.tableUsers.UserRoleIDColumn)
        End Function

        Public Sub SetUserRoleIDNull()
            Me(Me.tableUsers.UserRoleIDColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Inactive() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableUsers.InactiveColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Inactive' in table 'Users' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUsers.InactiveColumn) = value
            End Set
        End Property

        Public Function IsInactiveNull() As Boolean
            Return Me.IsNull(Me.tableUsers.InactiveColumn)
        End Function

        Public Sub SetInactiveNull()
            Me(Me.tableUsers.InactiveColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Rate() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableUsers.RateColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Rate' in table 'Users' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUsers.RateColumn) = value
            End Set
        End Property

        Public Function IsRateNull() As Boolean
            Return Me.IsNull(Me.tableUsers.RateColumn)
        End Function

        Public Sub SetRateNull()
            Me(Me.tableUsers.RateColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property DateStarted() As Date
            Get
                Try
                    Return CType(Me(Me.tableUsers.DateStartedColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DateStarted' in table 'Users' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUsers.DateStartedColumn) = value
            End Set
        End Property

        Public Function IsDateStartedNull() As Boolean
            Return Me.IsNull(Me.tableUsers.DateStartedColumn)
        End Function

        Public Sub SetDateStartedNull()
            Me(Me.tableUsers.DateStartedColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property DateInactive() As Date
            Get
                Try
                    Return CType(Me(Me.tableUsers.DateInactiveColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DateInactive' in table 'Users' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUsers.DateInactiveColumn) = value
            End Set
        End Property

        Public Function IsDateInactiveNull() As Boolean
            Return Me.IsNull(Me.tableUsers.DateInactiveColumn)
        End Function

        Public Sub SetDateInactiveNull()
            Me(Me.tableUsers.DateInactiveColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property DepartmentID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableUsers.DepartmentIDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DepartmentID' in table 'Users' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUsers.DepartmentIDColumn) = value
            End Set
        End Property

        Public Function IsDepartmentIDNull() As Boolean
            Return Me.IsNull(Me.tableUsers.DepartmentIDColumn)
        End Function

        Public Sub SetDepartmentIDNull()
            Me(Me.tableUsers.DepartmentIDColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property SubDepartmentID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableUsers.SubDepartmentIDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SubDepartmentID' in table 'Users' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUsers.SubDepartmentIDColumn) = value
            End Set
        End Property

        Public Function IsSubDepartmentIDNull() As Boolean
            Return Me.IsNull(Me.tableUsers.SubDepartmentIDColumn)
        End Function

        Public Sub SetSubDepartmentIDNull()
            Me(Me.tableUsers.SubDepartmentIDColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property PELNOVELContact() As String
            Get
                Try
                    Return CType(Me(Me.tableUsers.PELNOVELContactColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PELNOVELContact' in table 'Users' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUsers.PELNOVELContactColumn) = value
            End Set
        End Property

        Public Function IsPELNOVELContactNull() As Boolean
            Return Me.IsNull(Me.tableUsers.PELNOVELContactColumn)
        End Function

        Public Sub SetPELNOVELContactNull()
            Me(Me.tableUsers.PELNOVELContactColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property ContactType() As String
            Get
                Try
                    Return CType(Me(Me.tableUsers.ContactTypeColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ContactType' in table 'Users' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUsers.ContactTypeColumn) = value
            End Set
        End Property

        Public Function IsContactTypeNull() As Boolean
            Return Me.IsNull(Me.tableUsers.ContactTypeColumn)
        End Function

        Public Sub SetContactTypeNull()
            Me(Me.tableUsers.ContactTypeColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property iPadUser() As String
            Get
                Try
                    Return CType(Me(Me.tableUsers.iPadUserColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'iPadUser' in table 'Users' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUsers.iPadUserColumn) = value
            End Set
        End Property

        Public Function IsiPadUserNull() As Boolean
            Return Me.IsNull(Me.tableUsers.iPadUserColumn)
        End Function

        Public Sub SetiPadUserNull()
            Me(Me.tableUsers.iPadUserColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property ShowPasswords() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableUsers.ShowPasswordsColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ShowPasswords' in table 'Users' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUsers.ShowPasswordsColumn) = value
            End Set
        End Property

        Public Function IsShowPasswordsNull() As Boolean
            Return Me.IsNull(Me.tableUsers.ShowPasswordsColumn)
        End Function

        Public Sub SetShowPasswordsNull()
            Me(Me.tableUsers.ShowPasswordsColumn) = Global.System.Convert.DBNull
        End Sub

    End Class
End Class
