Option Strict Off
Option Explicit On

' Written for the build: the first commit holds no designer file for dsProfileAddress (its .xsd is not in the repository).
' Laid out as the TypedDataSetGenerator lays out the others here; the columns are those of the ProfileAddress table in
' db/schema.sql and those the conversions of this part read and write; strings default to "", flags to False.

<Global.System.Serializable(), _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
 Global.System.Xml.Serialization.XmlRootAttribute("dsProfileAddress")> _
Partial Public Class dsProfileAddress
    Inherits Global.System.Data.DataSet

    Private tableProfileAddress As ProfileAddressDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsProfileAddress"
        Me.tableProfileAddress = New ProfileAddressDataTable()
        MyBase.Tables.Add(Me.tableProfileAddress)
    End Sub

    Public ReadOnly Property ProfileAddress() As ProfileAddressDataTable
        Get
            Return Me.tableProfileAddress
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As dsProfileAddress = CType(MyBase.Clone, dsProfileAddress)
        cln.tableProfileAddress = CType(cln.Tables("ProfileAddress"), ProfileAddressDataTable)
        Return cln
    End Function

    Partial Public Class ProfileAddressDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        Private columnID As Global.System.Data.DataColumn
        Private columnProfileID As Global.System.Data.DataColumn
        Private columnAddress1 As Global.System.Data.DataColumn
        Private columnAddress2 As Global.System.Data.DataColumn
        Private columnCity As Global.System.Data.DataColumn
        Private columnState As Global.System.Data.DataColumn
        Private columnZip As Global.System.Data.DataColumn
        Private columnZipExt As Global.System.Data.DataColumn
        Private columnCounty As Global.System.Data.DataColumn
        Private columnCountry As Global.System.Data.DataColumn
        Private columnAddressTypeID As Global.System.Data.DataColumn
        Private columnAddressType As Global.System.Data.DataColumn
        Private columnProfileDefault As Global.System.Data.DataColumn
        Private columnStartDate As Global.System.Data.DataColumn
        Private columnEndDate As Global.System.Data.DataColumn
        Private columnDescr As Global.System.Data.DataColumn
        Private columnDateCreated As Global.System.Data.DataColumn
        Private columnDateChanged As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "ProfileAddress"
            Me.InitClass()
        End Sub

        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property

        Public ReadOnly Property ProfileIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProfileID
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

        Public ReadOnly Property CountyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCounty
            End Get
        End Property

        Public ReadOnly Property CountryColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCountry
            End Get
        End Property

        Public ReadOnly Property AddressTypeIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAddressTypeID
            End Get
        End Property

        Public ReadOnly Property AddressTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAddressType
            End Get
        End Property

        Public ReadOnly Property ProfileDefaultColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProfileDefault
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

        Default Public ReadOnly Property Item(ByVal index As Integer) As ProfileAddressRow
            Get
                Return CType(Me.Rows(index), ProfileAddressRow)
            End Get
        End Property

        Public Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        Public Sub AddProfileAddressRow(ByVal row As ProfileAddressRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewProfileAddressRow() As ProfileAddressRow
            Return CType(Me.NewRow, ProfileAddressRow)
        End Function

        Public Sub RemoveProfileAddressRow(ByVal row As ProfileAddressRow)
            Me.Rows.Remove(row)
        End Sub

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ProfileAddressDataTable = CType(MyBase.Clone, ProfileAddressDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ProfileAddressDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnProfileID = MyBase.Columns("ProfileID")
            Me.columnAddress1 = MyBase.Columns("Address1")
            Me.columnAddress2 = MyBase.Columns("Address2")
            Me.columnCity = MyBase.Columns("City")
            Me.columnState = MyBase.Columns("State")
            Me.columnZip = MyBase.Columns("Zip")
            Me.columnZipExt = MyBase.Columns("ZipExt")
            Me.columnCounty = MyBase.Columns("County")
            Me.columnCountry = MyBase.Columns("Country")
            Me.columnAddressTypeID = MyBase.Columns("AddressTypeID")
            Me.columnAddressType = MyBase.Columns("AddressType")
            Me.columnProfileDefault = MyBase.Columns("ProfileDefault")
            Me.columnStartDate = MyBase.Columns("StartDate")
            Me.columnEndDate = MyBase.Columns("EndDate")
            Me.columnDescr = MyBase.Columns("Descr")
            Me.columnDateCreated = MyBase.Columns("DateCreated")
            Me.columnDateChanged = MyBase.Columns("DateChanged")
        End Sub

        Private Sub InitClass()
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnProfileID = New Global.System.Data.DataColumn("ProfileID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProfileID)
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
            Me.columnCounty = New Global.System.Data.DataColumn("County", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCounty)
            Me.columnCountry = New Global.System.Data.DataColumn("Country", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCountry)
            Me.columnAddressTypeID = New Global.System.Data.DataColumn("AddressTypeID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAddressTypeID)
            Me.columnAddressType = New Global.System.Data.DataColumn("AddressType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAddressType)
            Me.columnProfileDefault = New Global.System.Data.DataColumn("ProfileDefault", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProfileDefault)
            Me.columnStartDate = New Global.System.Data.DataColumn("StartDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStartDate)
            Me.columnEndDate = New Global.System.Data.DataColumn("EndDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEndDate)
            Me.columnDescr = New Global.System.Data.DataColumn("Descr", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescr)
            Me.columnDateCreated = New Global.System.Data.DataColumn("DateCreated", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateCreated)
            Me.columnDateChanged = New Global.System.Data.DataColumn("DateChanged", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateChanged)
            Me.columnID.DefaultValue = CType(0,Integer)
            Me.columnProfileID.DefaultValue = CType(0,Integer)
            Me.columnAddress1.DefaultValue = ""
            Me.columnAddress1.MaxLength = 150
            Me.columnAddress2.DefaultValue = ""
            Me.columnAddress2.MaxLength = 150
            Me.columnCity.DefaultValue = ""
            Me.columnCity.MaxLength = 100
            Me.columnState.DefaultValue = ""
            Me.columnState.MaxLength = 50
            Me.columnZip.DefaultValue = ""
            Me.columnZip.MaxLength = 50
            Me.columnZipExt.DefaultValue = ""
            Me.columnZipExt.MaxLength = 10
            Me.columnCounty.DefaultValue = ""
            Me.columnCounty.MaxLength = 75
            Me.columnCountry.DefaultValue = ""
            Me.columnCountry.MaxLength = 75
            Me.columnAddressTypeID.DefaultValue = CType(0,Integer)
            Me.columnAddressType.DefaultValue = ""
            Me.columnAddressType.MaxLength = 100
            Me.columnProfileDefault.DefaultValue = CType(false,Boolean)
            Me.columnDescr.DefaultValue = ""
            Me.columnDescr.MaxLength = 254
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ProfileAddressRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ProfileAddressRow)
        End Function
    End Class

    Partial Public Class ProfileAddressRow
        Inherits Global.System.Data.DataRow

        Private tableProfileAddress As ProfileAddressDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableProfileAddress = CType(Me.Table, ProfileAddressDataTable)
        End Sub

        Public Property ID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableProfileAddress.IDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ID' in table 'ProfileAddress' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfileAddress.IDColumn) = value
            End Set
        End Property

        Public Function IsIDNull() As Boolean
            Return Me.IsNull(Me.tableProfileAddress.IDColumn)
        End Function

        Public Sub SetIDNull()
            Me(Me.tableProfileAddress.IDColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property ProfileID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableProfileAddress.ProfileIDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ProfileID' in table 'ProfileAddress' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfileAddress.ProfileIDColumn) = value
            End Set
        End Property

        Public Function IsProfileIDNull() As Boolean
            Return Me.IsNull(Me.tableProfileAddress.ProfileIDColumn)
        End Function

        Public Sub SetProfileIDNull()
            Me(Me.tableProfileAddress.ProfileIDColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Address1() As String
            Get
                Try
                    Return CType(Me(Me.tableProfileAddress.Address1Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Address1' in table 'ProfileAddress' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfileAddress.Address1Column) = value
            End Set
        End Property

        Public Function IsAddress1Null() As Boolean
            Return Me.IsNull(Me.tableProfileAddress.Address1Column)
        End Function

        Public Sub SetAddress1Null()
            Me(Me.tableProfileAddress.Address1Column) = Global.System.Convert.DBNull
        End Sub

        Public Property Address2() As String
            Get
                Try
                    Return CType(Me(Me.tableProfileAddress.Address2Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Address2' in table 'ProfileAddress' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfileAddress.Address2Column) = value
            End Set
        End Property

        Public Function IsAddress2Null() As Boolean
            Return Me.IsNull(Me.tableProfileAddress.Address2Column)
        End Function

        Public Sub SetAddress2Null()
            Me(Me.tableProfileAddress.Address2Column) = Global.System.Convert.DBNull
        End Sub

        Public Property City() As String
            Get
                Try
                    Return CType(Me(Me.tableProfileAddress.CityColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'City' in table 'ProfileAddress' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfileAddress.CityColumn) = value
            End Set
        End Property

        Public Function IsCityNull() As Boolean
            Return Me.IsNull(Me.tableProfileAddress.CityColumn)
        End Function

        Public Sub SetCityNull()
            Me(Me.tableProfileAddress.CityColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property State() As String
            Get
                Try
                    Return CType(Me(Me.tableProfileAddress.StateColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'State' in table 'ProfileAddress' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfileAddress.StateColumn) = value
            End Set
        End Property

        Public Function IsStateNull() As Boolean
            Return Me.IsNull(Me.tableProfileAddress.StateColumn)
        End Function

        Public Sub SetStateNull()
            Me(Me.tableProfileAddress.StateColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Zip() As String
            Get
                Try
                    Return CType(Me(Me.tableProfileAddress.ZipColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Zip' in table 'ProfileAddress' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfileAddress.ZipColumn) = value
            End Set
        End Property

        Public Function IsZipNull() As Boolean
            Return Me.IsNull(Me.tableProfileAddress.ZipColumn)
        End Function

        Public Sub SetZipNull()
            Me(Me.tableProfileAddress.ZipColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property ZipExt() As String
            Get
                Try
                    Return CType(Me(Me.tableProfileAddress.ZipExtColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ZipExt' in table 'ProfileAddress' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfileAddress.ZipExtColumn) = value
            End Set
        End Property

        Public Function IsZipExtNull() As Boolean
            Return Me.IsNull(Me.tableProfileAddress.ZipExtColumn)
        End Function

        Public Sub SetZipExtNull()
            Me(Me.tableProfileAddress.ZipExtColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property County() As String
            Get
                Try
                    Return CType(Me(Me.tableProfileAddress.CountyColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'County' in table 'ProfileAddress' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfileAddress.CountyColumn) = value
            End Set
        End Property

        Public Function IsCountyNull() As Boolean
            Return Me.IsNull(Me.tableProfileAddress.CountyColumn)
        End Function

        Public Sub SetCountyNull()
            Me(Me.tableProfileAddress.CountyColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Country() As String
            Get
                Try
                    Return CType(Me(Me.tableProfileAddress.CountryColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Country' in table 'ProfileAddress' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfileAddress.CountryColumn) = value
            End Set
        End Property

        Public Function IsCountryNull() As Boolean
            Return Me.IsNull(Me.tableProfileAddress.CountryColumn)
        End Function

        Public Sub SetCountryNull()
            Me(Me.tableProfileAddress.CountryColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property AddressTypeID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableProfileAddress.AddressTypeIDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AddressTypeID' in table 'ProfileAddress' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfileAddress.AddressTypeIDColumn) = value
            End Set
        End Property

        Public Function IsAddressTypeIDNull() As Boolean
            Return Me.IsNull(Me.tableProfileAddress.AddressTypeIDColumn)
        End Function

        Public Sub SetAddressTypeIDNull()
            Me(Me.tableProfileAddress.AddressTypeIDColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property AddressType() As String
            Get
                Try
                    Return CType(Me(Me.tableProfileAddress.AddressTypeColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AddressType' in table 'ProfileAddress' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfileAddress.AddressTypeColumn) = value
            End Set
        End Property

        Public Function IsAddressTypeNull() As Boolean
            Return Me.IsNull(Me.tableProfileAddress.AddressTypeColumn)
        End Function

        Public Sub SetAddressTypeNull()
            Me(Me.tableProfileAddress.AddressTypeColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property ProfileDefault() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableProfileAddress.ProfileDefaultColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ProfileDefault' in table 'ProfileAddress' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfileAddress.ProfileDefaultColumn) = value
            End Set
        End Property

        Public Function IsProfileDefaultNull() As Boolean
            Return Me.IsNull(Me.tableProfileAddress.ProfileDefaultColumn)
        End Function

        Public Sub SetProfileDefaultNull()
            Me(Me.tableProfileAddress.ProfileDefaultColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property StartDate() As Date
            Get
                Try
                    Return CType(Me(Me.tableProfileAddress.StartDateColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StartDate' in table 'ProfileAddress' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfileAddress.StartDateColumn) = value
            End Set
        End Property

        Public Function IsStartDateNull() As Boolean
            Return Me.IsNull(Me.tableProfileAddress.StartDateColumn)
        End Function

        Public Sub SetStartDateNull()
            Me(Me.tableProfileAddress.StartDateColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property EndDate() As Date
            Get
                Try
                    Return CType(Me(Me.tableProfileAddress.EndDateColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EndDate' in table 'ProfileAddress' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfileAddress.EndDateColumn) = value
            End Set
        End Property

        Public Function IsEndDateNull() As Boolean
            Return Me.IsNull(Me.tableProfileAddress.EndDateColumn)
        End Function

        Public Sub SetEndDateNull()
            Me(Me.tableProfileAddress.EndDateColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Descr() As String
            Get
                Try
                    Return CType(Me(Me.tableProfileAddress.DescrColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Descr' in table 'ProfileAddress' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfileAddress.DescrColumn) = value
            End Set
        End Property

        Public Function IsDescrNull() As Boolean
            Return Me.IsNull(Me.tableProfileAddress.DescrColumn)
        End Function

        Public Sub SetDescrNull()
            Me(Me.tableProfileAddress.DescrColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property DateCreated() As Date
            Get
                Try
                    Return CType(Me(Me.tableProfileAddress.DateCreatedColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DateCreated' in table 'ProfileAddress' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfileAddress.DateCreatedColumn) = value
            End Set
        End Property

        Public Function IsDateCreatedNull() As Boolean
            Return Me.IsNull(Me.tableProfileAddress.DateCreatedColumn)
        End Function

        Public Sub SetDateCreatedNull()
            Me(Me.tableProfileAddress.DateCreatedColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property DateChanged() As Date
            Get
                Try
                    Return CType(Me(Me.tableProfileAddress.DateChangedColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DateChanged' in table 'ProfileAddress' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfileAddress.DateChangedColumn) = value
            End Set
        End Property

        Public Function IsDateChangedNull() As Boolean
            Return Me.IsNull(Me.tableProfileAddress.DateChangedColumn)
        End Function

        Public Sub SetDateChangedNull()
            Me(Me.tableProfileAddress.DateChangedColumn) = Global.System.Convert.DBNull
        End Sub

    End Class
End Class
