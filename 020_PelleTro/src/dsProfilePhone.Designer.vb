Option Strict Off
Option Explicit On

' Written for the build: the first commit holds no designer file for dsProfilePhone (its .xsd is not in the repository).
' Laid out as the TypedDataSetGenerator lays out the others here; the columns are those of the ProfilePhone table in
' db/schema.sql and those the conversions of this part read and write; strings default to "", flags to False.

<Global.System.Serializable(), _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
 Global.System.Xml.Serialization.XmlRootAttribute("dsProfilePhone")> _
Partial Public Class dsProfilePhone
    Inherits Global.System.Data.DataSet

    Private tableProfilePhone As ProfilePhoneDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsProfilePhone"
        Me.tableProfilePhone = New ProfilePhoneDataTable()
        MyBase.Tables.Add(Me.tableProfilePhone)
    End Sub

    Public ReadOnly Property ProfilePhone() As ProfilePhoneDataTable
        Get
            Return Me.tableProfilePhone
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As dsProfilePhone = CType(MyBase.Clone, dsProfilePhone)
        cln.tableProfilePhone = CType(cln.Tables("ProfilePhone"), ProfilePhoneDataTable)
        Return cln
    End Function

    Partial Public Class ProfilePhoneDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        Private columnProfilePhoneID As Global.System.Data.DataColumn
        Private columnProfileID As Global.System.Data.DataColumn
        Private columnPhone As Global.System.Data.DataColumn
        Private columnPhoneType As Global.System.Data.DataColumn
        Private columnDescr As Global.System.Data.DataColumn
        Private columnDateCreated As Global.System.Data.DataColumn
        Private columnDateChanged As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "ProfilePhone"
            Me.InitClass()
        End Sub

        Public ReadOnly Property ProfilePhoneIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProfilePhoneID
            End Get
        End Property

        Public ReadOnly Property ProfileIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProfileID
            End Get
        End Property

        Public ReadOnly Property PhoneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPhone
            End Get
        End Property

        Public ReadOnly Property PhoneTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPhoneType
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

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As ProfilePhoneRow
            Get
                Return CType(Me.Rows(index), ProfilePhoneRow)
            End Get
        End Property

        Public Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        Public Sub AddProfilePhoneRow(ByVal row As ProfilePhoneRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewProfilePhoneRow() As ProfilePhoneRow
            Return CType(Me.NewRow, ProfilePhoneRow)
        End Function

        Public Sub RemoveProfilePhoneRow(ByVal row As ProfilePhoneRow)
            Me.Rows.Remove(row)
        End Sub

        Public Function FindByProfilePhoneID(ByVal ProfilePhoneID As Integer) As ProfilePhoneRow
            Return CType(Me.Rows.Find(New Object() {ProfilePhoneID}), ProfilePhoneRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ProfilePhoneDataTable = CType(MyBase.Clone, ProfilePhoneDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ProfilePhoneDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnProfilePhoneID = MyBase.Columns("ProfilePhoneID")
            Me.columnProfileID = MyBase.Columns("ProfileID")
            Me.columnPhone = MyBase.Columns("Phone")
            Me.columnPhoneType = MyBase.Columns("PhoneType")
            Me.columnDescr = MyBase.Columns("Descr")
            Me.columnDateCreated = MyBase.Columns("DateCreated")
            Me.columnDateChanged = MyBase.Columns("DateChanged")
        End Sub

        Private Sub InitClass()
            Me.columnProfilePhoneID = New Global.System.Data.DataColumn("ProfilePhoneID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProfilePhoneID)
            Me.columnProfileID = New Global.System.Data.DataColumn("ProfileID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProfileID)
            Me.columnPhone = New Global.System.Data.DataColumn("Phone", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPhone)
            Me.columnPhoneType = New Global.System.Data.DataColumn("PhoneType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPhoneType)
            Me.columnDescr = New Global.System.Data.DataColumn("Descr", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescr)
            Me.columnDateCreated = New Global.System.Data.DataColumn("DateCreated", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateCreated)
            Me.columnDateChanged = New Global.System.Data.DataColumn("DateChanged", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateChanged)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnProfilePhoneID}, true))
            Me.columnProfilePhoneID.AutoIncrement = true
            Me.columnProfilePhoneID.AutoIncrementSeed = -1
            Me.columnProfilePhoneID.AutoIncrementStep = -1
            Me.columnProfilePhoneID.AllowDBNull = false
            Me.columnProfileID.DefaultValue = CType(0,Integer)
            Me.columnPhone.DefaultValue = ""
            Me.columnPhone.MaxLength = 50
            Me.columnPhoneType.DefaultValue = ""
            Me.columnPhoneType.MaxLength = 254
            Me.columnDescr.DefaultValue = ""
            Me.columnDescr.MaxLength = 254
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ProfilePhoneRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ProfilePhoneRow)
        End Function
    End Class

    Partial Public Class ProfilePhoneRow
        Inherits Global.System.Data.DataRow

        Private tableProfilePhone As ProfilePhoneDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableProfilePhone = CType(Me.Table, ProfilePhoneDataTable)
        End Sub

        Public Property ProfilePhoneID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableProfilePhone.ProfilePhoneIDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ProfilePhoneID' in table 'ProfilePhone' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfilePhone.ProfilePhoneIDColumn) = value
            End Set
        End Property

        Public Function IsProfilePhoneIDNull() As Boolean
            Return Me.IsNull(Me.tableProfilePhone.ProfilePhoneIDColumn)
        End Function

        Public Sub SetProfilePhoneIDNull()
            Me(Me.tableProfilePhone.ProfilePhoneIDColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property ProfileID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableProfilePhone.ProfileIDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ProfileID' in table 'ProfilePhone' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfilePhone.ProfileIDColumn) = value
            End Set
        End Property

        Public Function IsProfileIDNull() As Boolean
            Return Me.IsNull(Me.tableProfilePhone.ProfileIDColumn)
        End Function

        Public Sub SetProfileIDNull()
            Me(Me.tableProfilePhone.ProfileIDColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Phone() As String
            Get
                Try
                    Return CType(Me(Me.tableProfilePhone.PhoneColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Phone' in table 'ProfilePhone' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfilePhone.PhoneColumn) = value
            End Set
        End Property

        Public Function IsPhoneNull() As Boolean
            Return Me.IsNull(Me.tableProfilePhone.PhoneColumn)
        End Function

        Public Sub SetPhoneNull()
            Me(Me.tableProfilePhone.PhoneColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property PhoneType() As String
            Get
                Try
                    Return CType(Me(Me.tableProfilePhone.PhoneTypeColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PhoneType' in table 'ProfilePhone' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfilePhone.PhoneTypeColumn) = value
            End Set
        End Property

        Public Function IsPhoneTypeNull() As Boolean
            Return Me.IsNull(Me.tableProfilePhone.PhoneTypeColumn)
        End Function

        Public Sub SetPhoneTypeNull()
            Me(Me.tableProfilePhone.PhoneTypeColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Descr() As String
            Get
                Try
                    Return CType(Me(Me.tableProfilePhone.DescrColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Descr' in table 'ProfilePhone' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfilePhone.DescrColumn) = value
            End Set
        End Property

        Public Function IsDescrNull() As Boolean
            Return Me.IsNull(Me.tableProfilePhone.DescrColumn)
        End Function

        Public Sub SetDescrNull()
            Me(Me.tableProfilePhone.DescrColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property DateCreated() As Date
            Get
                Try
                    Return CType(Me(Me.tableProfilePhone.DateCreatedColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DateCreated' in table 'ProfilePhone' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfilePhone.DateCreatedColumn) = value
            End Set
        End Property

        Public Function IsDateCreatedNull() As Boolean
            Return Me.IsNull(Me.tableProfilePhone.DateCreatedColumn)
        End Function

        Public Sub SetDateCreatedNull()
            Me(Me.tableProfilePhone.DateCreatedColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property DateChanged() As Date
            Get
                Try
                    Return CType(Me(Me.tableProfilePhone.DateChangedColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DateChanged' in table 'ProfilePhone' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfilePhone.DateChangedColumn) = value
            End Set
        End Property

        Public Function IsDateChangedNull() As Boolean
            Return Me.IsNull(Me.tableProfilePhone.DateChangedColumn)
        End Function

        Public Sub SetDateChangedNull()
            Me(Me.tableProfilePhone.DateChangedColumn) = Global.System.Convert.DBNull
        End Sub

    End Class
End Class
