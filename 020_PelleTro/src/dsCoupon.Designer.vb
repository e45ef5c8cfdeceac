Option Strict Off
Option Explicit On

' Written for the build: the first commit holds no designer file for dsCoupon (its .xsd is not in the repository).
' Laid out as the TypedDataSetGenerator lays out the others here; the columns are those of the Coupon table in
' db/schema.sql and those the conversions of this part read and write; strings default to "", flags to False.

<Global.System.Serializable(), _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
 Global.System.Xml.Serialization.XmlRootAttribute("dsCoupon")> _
Partial Public Class dsCoupon
    Inherits Global.System.Data.DataSet

    Private tableCoupon As CouponDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsCoupon"
        Me.tableCoupon = New CouponDataTable()
        MyBase.Tables.Add(Me.tableCoupon)
    End Sub

    Public ReadOnly Property Coupon() As CouponDataTable
        Get
            Return Me.tableCoupon
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As dsCoupon = CType(MyBase.Clone, dsCoupon)
        cln.tableCoupon = CType(cln.Tables("Coupon"), CouponDataTable)
        Return cln
    End Function

    Partial Public Class CouponDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        Private columnProfileID As Global.System.Data.DataColumn
        Private columnTitle As Global.System.Data.DataColumn
        Private columnDescr As Global.System.Data.DataColumn
        Private columnURL As Global.System.Data.DataColumn
        Private columnExpires As Global.System.Data.DataColumn
        Private columnEmail As Global.System.Data.DataColumn
        Private columnPhone As Global.System.Data.DataColumn
        Private columnDisplayName As Global.System.Data.DataColumn
        Private columnAddress1 As Global.System.Data.DataColumn
        Private columnAddress2 As Global.System.Data.DataColumn
        Private columnCity As Global.System.Data.DataColumn
        Private columnState As Global.System.Data.DataColumn
        Private columnZip As Global.System.Data.DataColumn
        Private columnApproved As Global.System.Data.DataColumn
        Private columnApprovedBy As Global.System.Data.DataColumn
        Private columnPrice As Global.System.Data.DataColumn
        Private columnNotes As Global.System.Data.DataColumn
        Private columnReference As Global.System.Data.DataColumn
        Private columnLogoLocation As Global.System.Data.DataColumn
        Private columnLogoLink As Global.System.Data.DataColumn
        Private columnCreatedByFirstName As Global.System.Data.DataColumn
        Private columnCreatedByLastName As Global.System.Data.DataColumn
        Private columnCreatedByEmail As Global.System.Data.DataColumn
        Private columnCreatedByPhone As Global.System.Data.DataColumn
        Private columnDateCreated As Global.System.Data.DataColumn
        Private columnDateChanged As Global.System.Data.DataColumn
        Private columnChangedBY As Global.System.Data.DataColumn
        Private columnCouponTypeID As Global.System.Data.DataColumn
        Private columnCouponID As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "Coupon"
            Me.InitClass()
        End Sub

        Public ReadOnly Property ProfileIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProfileID
            End Get
        End Property

        Public ReadOnly Property TitleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTitle
            End Get
        End Property

        Public ReadOnly Property DescrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescr
            End Get
        End Property

        Public ReadOnly Property URLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnURL
            End Get
        End Property

        Public ReadOnly Property ExpiresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnExpires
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

        Public ReadOnly Property DisplayNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDisplayName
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

        Public ReadOnly Property ApprovedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnApproved
            End Get
        End Property

        Public ReadOnly Property ApprovedByColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnApprovedBy
            End Get
        End Property

        Public ReadOnly Property PriceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPrice
            End Get
        End Property

        Public ReadOnly Property NotesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNotes
            End Get
        End Property

        Public ReadOnly Property ReferenceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnReference
            End Get
        End Property

        Public ReadOnly Property LogoLocationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLogoLocation
            End Get
        End Property

        Public ReadOnly Property LogoLinkColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLogoLink
            End Get
        End Property

        Public ReadOnly Property CreatedByFirstNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCreatedByFirstName
            End Get
        End Property

        Public ReadOnly Property CreatedByLastNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCreatedByLastName
            End Get
        End Property

        Public ReadOnly Property CreatedByEmailColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCreatedByEmail
            End Get
        End Property

        Public ReadOnly Property CreatedByPhoneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCreatedByPhone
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

        Public ReadOnly Property ChangedBYColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnChangedBY
            End Get
        End Property

        Public ReadOnly Property CouponTypeIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCouponTypeID
            End Get
        End Property

        Public ReadOnly Property CouponIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCouponID
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As CouponRow
            Get
                Return CType(Me.Rows(index), CouponRow)
            End Get
        End Property

        Public Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        Public Sub AddCouponRow(ByVal row As CouponRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewCouponRow() As CouponRow
            Return CType(Me.NewRow, CouponRow)
        End Function

        Public Sub RemoveCouponRow(ByVal row As CouponRow)
            Me.Rows.Remove(row)
        End Sub

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As CouponDataTable = CType(MyBase.Clone, CouponDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New CouponDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnProfileID = MyBase.Columns("ProfileID")
            Me.columnTitle = MyBase.Columns("Title")
            Me.columnDescr = MyBase.Columns("Descr")
            Me.columnURL = MyBase.Columns("URL")
            Me.columnExpires = MyBase.Columns("Expires")
            Me.columnEmail = MyBase.Columns("Email")
            Me.columnPhone = MyBase.Columns("Phone")
            Me.columnDisplayName = MyBase.Columns("DisplayName")
            Me.columnAddress1 = MyBase.Columns("Address1")
            Me.columnAddress2 = MyBase.Columns("Address2")
            Me.columnCity = MyBase.Columns("City")
            Me.columnState = MyBase.Columns("State")
            Me.columnZip = MyBase.Columns("Zip")
            Me.columnApproved = MyBase.Columns("Approved")
            Me.columnApprovedBy = MyBase.Columns("ApprovedBy")
            Me.columnPrice = MyBase.Columns("Price")
            Me.columnNotes = MyBase.Columns("Notes")
            Me.columnReference = MyBase.Columns("Reference")
            Me.columnLogoLocation = MyBase.Columns("LogoLocation")
            Me.columnLogoLink = MyBase.Columns("LogoLink")
            Me.columnCreatedByFirstName = MyBase.Columns("CreatedByFirstName")
            Me.columnCreatedByLastName = MyBase.Columns("CreatedByLastName")
            Me.columnCreatedByEmail = MyBase.Columns("CreatedByEmail")
            Me.columnCreatedByPhone = MyBase.Columns("CreatedByPhone")
            Me.columnDateCreated = MyBase.Columns("DateCreated")
            Me.columnDateChanged = MyBase.Columns("DateChanged")
            Me.columnChangedBY = MyBase.Columns("ChangedBY")
            Me.columnCouponTypeID = MyBase.Columns("CouponTypeID")
            Me.columnCouponID = MyBase.Columns("CouponID")
        End Sub

        Private Sub InitClass()
            Me.columnProfileID = New Global.System.Data.DataColumn("ProfileID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProfileID)
            Me.columnTitle = New Global.System.Data.DataColumn("Title", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTitle)
            Me.columnDescr = New Global.System.Data.DataColumn("Descr", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescr)
            Me.columnURL = New Global.System.Data.DataColumn("URL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnURL)
            Me.columnExpires = New Global.System.Data.DataColumn("Expires", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExpires)
            Me.columnEmail = New Global.System.Data.DataColumn("Email", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmail)
            Me.columnPhone = New Global.System.Data.DataColumn("Phone", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPhone)
            Me.columnDisplayName = New Global.System.Data.DataColumn("DisplayName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDisplayName)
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
            Me.columnApproved = New Global.System.Data.DataColumn("Approved", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnApproved)
            Me.columnApprovedBy = New Global.System.Data.DataColumn("ApprovedBy", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnApprovedBy)
            Me.columnPrice = New Global.System.Data.DataColumn("Price", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPrice)
            Me.columnNotes = New Global.System.Data.DataColumn("Notes", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNotes)
            Me.columnReference = New Global.System.Data.DataColumn("Reference", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnReference)
            Me.columnLogoLocation = New Global.System.Data.DataColumn("LogoLocation", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLogoLocation)
            Me.columnLogoLink = New Global.System.Data.DataColumn("LogoLink", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLogoLink)
            Me.columnCreatedByFirstName = New Global.System.Data.DataColumn("CreatedByFirstName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCreatedByFirstName)
            Me.columnCreatedByLastName = New Global.System.Data.DataColumn("CreatedByLastName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCreatedByLastName)
            Me.columnCreatedByEmail = New Global.System.Data.DataColumn("CreatedByEmail", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCreatedByEmail)
            Me.columnCreatedByPhone = New Global.System.Data.DataColumn("CreatedByPhone", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCreatedByPhone)
            Me.columnDateCreated = New Global.System.Data.DataColumn("DateCreated", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateCreated)
            Me.columnDateChanged = New Global.System.Data.DataColumn("DateChanged", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateChanged)
            Me.columnChangedBY = New Global.System.Data.DataColumn("ChangedBY", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChangedBY)
            Me.columnCouponTypeID = New Global.System.Data.DataColumn("CouponTypeID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCouponTypeID)
            Me.columnCouponID = New Global.System.Data.DataColumn("CouponID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCouponID)
            Me.columnProfileID.DefaultValue = CType(0,Integer)
            Me.columnTitle.DefaultValue = ""
            Me.columnDescr.DefaultValue = ""
            Me.columnURL.DefaultValue = ""
            Me.columnEmail.DefaultValue = ""
            Me.columnPhone.DefaultValue = ""
            Me.columnDisplayName.DefaultValue = ""
            Me.columnAddress1.DefaultValue = ""
            Me.columnAddress2.DefaultValue = ""
            Me.columnCity.DefaultValue = ""
            Me.columnState.DefaultValue = ""
            Me.columnZip.DefaultValue = ""
            Me.columnApproved.DefaultValue = CType(false,Boolean)
            Me.columnApprovedBy.DefaultValue = ""
            Me.columnPrice.DefaultValue = CType(0,Double)
            Me.columnNotes.DefaultValue = ""
            Me.columnReference.DefaultValue = ""
            Me.columnLogoLocation.DefaultValue = ""
            Me.columnLogoLink.DefaultValue = ""
            Me.columnCreatedByFirstName.DefaultValue = ""
            Me.columnCreatedByLastName.DefaultValue = ""
            Me.columnCreatedByEmail.DefaultValue = ""
            Me.columnCreatedByPhone.DefaultValue = ""
            Me.columnChangedBY.DefaultValue = ""
            Me.columnCouponTypeID.DefaultValue = CType(0,Integer)
            Me.columnCouponID.DefaultValue = CType(0,Integer)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New CouponRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(CouponRow)
        End Function
    End Class

    Partial Public Class CouponRow
        Inherits Global.System.Data.DataRow

        Private tableCoupon As CouponDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableCoupon = CType(Me.Table, CouponDataTable)
        End Sub

        Public Property ProfileID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableCoupon.ProfileIDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ProfileID' in table 'Coupon' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCoupon.ProfileIDColumn) = value
            End Set
        End Property

        Public Function IsProfileIDNull() As Boolean
            Return Me.IsNull(Me.tableCoupon.ProfileIDColumn)
        End Function

        Public Sub SetProfileIDNull()
            Me(Me.tableCoupon.ProfileIDColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Title() As String
            Get
                Try
                    Return CType(Me(Me.tableCoupon.TitleColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Title' in table 'Coupon' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCoupon.TitleColumn) = value
            End Set
        End Property

        Public Function IsTitleNull() As Boolean
            Return Me.IsNull(Me.tableCoupon.TitleColumn)
        End Function

        Public Sub SetTitleNull()
            Me(Me.tableCoupon.TitleColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Descr() As String
            Get
                Try
                    Return CType(Me(Me.tableCoupon.DescrColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Descr' in table 'Coupon' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCoupon.DescrColumn) = value
            End Set
        End Property

        Public Function IsDescrNull() As Boolean
            Return Me.IsNull(Me.tableCoupon.DescrColumn)
        End Function

        Public Sub SetDescrNull()
            Me(Me.tableCoupon.DescrColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property URL() As String
            Get
                Try
                    Return CType(Me(Me.tableCoupon.URLColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'URL' in table 'Coupon' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCoupon.URLColumn) = value
            End Set
        End Property

        Public Function IsURLNull() As Boolean
            Return Me.IsNull(Me.tableCoupon.URLColumn)
        End Function

        Public Sub SetURLNull()
            Me(Me.tableCoupon.URLColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Expires() As Date
            Get
                Try
                    Return CType(Me(Me.tableCoupon.ExpiresColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Expires' in table 'Coupon' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCoupon.ExpiresColumn) = value
            End Set
        End Property

        Public Function IsExpiresNull() As Boolean
            Return Me.IsNull(Me.tableCoupon.ExpiresColumn)
        End Function

        Public Sub SetExpiresNull()
            Me(Me.tableCoupon.ExpiresColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Email() As String
            Get
                Try
                    Return CType(Me(Me.tableCoupon.EmailColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Email' in table 'Coupon' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCoupon.EmailColumn) = value
            End Set
        End Property

        Public Function IsEmailNull() As Boolean
            Return Me.IsNull(Me.tableCoupon.EmailColumn)
        End Function

        Public Sub SetEmailNull()
            Me(Me.tableCoupon.EmailColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Phone() As String
            Get
                Try
                    Return CType(Me(Me.tableCoupon.PhoneColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Phone' in table 'Coupon' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCoupon.PhoneColumn) = value
            End Set
        End Property

        Public Function IsPhoneNull() As Boolean
            Return Me.IsNull(Me.tableCoupon.PhoneColumn)
        End Function

        Public Sub SetPhoneNull()
            Me(Me.tableCoupon.PhoneColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property DisplayName() As String
            Get
                Try
                    Return CType(Me(Me.tableCoupon.DisplayNameColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DisplayName' in table 'Coupon' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCoupon.DisplayNameColumn) = value
            End Set
        End Property

        Public Function IsDisplayNameNull() As Boolean
            Return Me.IsNull(Me.tableCoupon.DisplayNameColumn)
        End Function

        Public Sub SetDisplayNameNull()
            Me(Me.tableCoupon.DisplayNameColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Address1() As String
            Get
                Try
                    Return CType(Me(Me.tableCoupon.Address1Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Address1' in table 'Coupon' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCoupon.Address1Column) = value
            End Set
        End Property

        Public Function IsAddress1Null() As Boolean
            Return Me.IsNull(Me.tableCoupon.Address1Column)
        End Function

        Public Sub SetAddress1Null()
            Me(Me.tableCoupon.Address1Column) = Global.System.Convert.DBNull
        End Sub

        Public Property Address2() As String
            Get
                Try
                    Return CType(Me(Me.tableCoupon.Address2Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Address2' in table 'Coupon' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCoupon.Address2Column) = value
            End Set
        End Property

        Public Function IsAddress2Null() As Boolean
            Return Me.IsNull(Me.tableCoupon.Address2Column)
        End Function

        Public Sub SetAddress2Null()
            Me(Me.tableCoupon.Address2Column) = Global.System.Convert.DBNull
        End Sub

        Public Property City() As String
            Get
                Try
                    Return CType(Me(Me.tableCoupon.CityColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'City' in table 'Coupon' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCoupon.CityColumn) = value
            End Set
        End Property

        Public Function IsCityNull() As Boolean
            Return Me.IsNull(Me.tableCoupon.CityColumn)
        End Function

        Public Sub SetCityNull()
            Me(Me.tableCoupon.CityColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property State() As String
            Get
                Try
                    Return CType(Me(Me.tableCoupon.StateColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'State' in table 'Coupon' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCoupon.StateColumn) = value
            End Set
        End Property

        Public Function IsStateNull() As Boolean
            Return Me.IsNull(Me.tableCoupon.StateColumn)
        End Function

        Public Sub SetStateNull()
            Me(Me.tableCoupon.StateColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Zip() As String
            Get
                Try
                    Return CType(Me(Me.tableCoupon.ZipColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Zip' in table 'Coupon' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCoupon.ZipColumn) = value
            End Set
        End Property

        Public Function IsZipNull() As Boolean
            Return Me.IsNull(Me.tableCoupon.ZipColumn)
        End Function

        Public Sub SetZipNull()
            Me(Me.tableCoupon.ZipColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Approved() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableCoupon.ApprovedColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Approved' in table 'Coupon' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCoupon.ApprovedColumn) = value
            End Set
        End Property

        Public Function IsApprovedNull() As Boolean
            Return Me.IsNull(Me.tableCoupon.ApprovedColumn)
        End Function

        Public Sub SetApprovedNull()
            Me(Me.tableCoupon.ApprovedColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property ApprovedBy() As String
            Get
                Try
                    Return CType(Me(Me.tableCoupon.ApprovedByColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ApprovedBy' in table 'Coupon' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCoupon.ApprovedByColumn) = value
            End Set
        End Property

        Public Function IsApprovedByNull() As Boolean
            Return Me.IsNull(Me.tableCoupon.ApprovedByColumn)
        End Function

        Public Sub SetApprovedByNull()
            Me(Me.tableCoupon.ApprovedByColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Price() As Double
            Get
                Try
                    Return CType(Me(Me.tableCoupon.PriceColumn), Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Price' in table 'Coupon' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCoupon.PriceColumn) = value
            End Set
        End Property

        Public Function IsPriceNull() As Boolean
            Return Me.IsNull(Me.tableCoupon.PriceColumn)
        End Function

        Public Sub SetPriceNull()
            Me(Me.tableCoupon.PriceColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Notes() As String
            Get
                Try
                    Return CType(Me(Me.tableCoupon.NotesColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Notes' in table 'Coupon' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCoupon.NotesColumn) = value
            End Set
        End Property

        Public Function IsNotesNull() As Boolean
            Return Me.IsNull(Me.tableCoupon.NotesColumn)
        End Function

        Public Sub SetNotesNull()
            Me(Me.tableCoupon.NotesColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Reference() As String
            Get
                Try
                    Return CType(Me(Me.tableCoupon.ReferenceColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Reference' in table 'Coupon' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCoupon.ReferenceColumn) = value
            End Set
        End Property

        Public Function IsReferenceNull() As Boolean
            Return Me.IsNull(Me.tableCoupon.ReferenceColumn)
        End Function

        Public Sub SetReferenceNull()
            Me(Me.tableCoupon.ReferenceColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property LogoLocation() As String
            Get
                Try
                    Return CType(Me(Me.tableCoupon.LogoLocationColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LogoLocation' in table 'Coupon' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCoupon.LogoLocationColumn) = value
            End Set
        End Property

        Public Function IsLogoLocationNull() As Boolean
            Return Me.IsNull(Me.tableCoupon.LogoLocationColumn)
        End Function

        Public Sub SetLogoLocationNull()
            Me(Me.tableCoupon.LogoLocationColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property LogoLink() As String
            Get
                Try
                    Return CType(Me(Me.tableCoupon.LogoLinkColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LogoLink' in table 'Coupon' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCoupon.LogoLinkColumn) = value
            End Set
        End Property

        Public Function IsLogoLinkNull() As Boolean
            Return Me.IsNull(Me.tableCoupon.LogoLinkColumn)
        End Function

        Public Sub SetLogoLinkNull()
            Me(Me.tableCoupon.LogoLinkColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property CreatedByFirstName() As String
            Get
                Try
                    Return CType(Me(Me.tableCoupon.CreatedByFirstNameColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CreatedByFirstName' in table 'Coupon' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCoupon.CreatedByFirstNameColumn) = value
            End Set
        End Property

        Public Function IsCreatedByFirstNameNull() As Boolean
            Return Me.IsNull(Me.tableCoupon.CreatedByFirstNameColumn)
        End Function

        Public Sub SetCreatedByFirstNameNull()
            Me(Me.tableCoupon.CreatedByFirstNameColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property CreatedByLastName() As String
            Get
                Try
                    Return CType(Me(Me.tableCoupon.CreatedByLastNameColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CreatedByLastName' in table 'Coupon' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCoupon.CreatedByLastNameColumn) = value
            End Set
        End Property

        Public Function IsCreatedByLastNameNull() As Boolean
            Return Me.IsNull(Me.tableCoupon.CreatedByLastNameColumn)
        End Function

        Public Sub SetCreatedByLastNameNull()
            Me(Me.tableCoupon.CreatedByLastNameColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property CreatedByEmail() As String
            Get
                Try
                    Return CType(Me(Me.tableCoupon.CreatedByEmailColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CreatedByEmail' in table 'Coupon' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCoupon.CreatedByEmailColumn) = value
            End Set
        End Property

        Public Function IsCreatedByEmailNull() As Boolean
            Return Me.IsNull(Me.tableCoupon.CreatedByEmailColumn)
        End Function

        Public Sub SetCreatedByEmailNull()
            Me(Me.tableCoupon.CreatedByEmailColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property CreatedByPhone() As String
            Get
                Try
                    Return CType(Me(Me.tableCoupon.CreatedByPhoneColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CreatedByPhone' in table 'Coupon' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCoupon.CreatedByPhoneColumn) = value
            End Set
        End Property

        Public Function IsCreatedByPhoneNull() As Boolean
            Return Me.IsNull(Me.tableCoupon.CreatedByPhoneColumn)
        End Function

        Public Sub SetCreatedByPhoneNull()
            Me(Me.tableCoupon.CreatedByPhoneColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property DateCreated() As Date
            Get
                Try
                    Return CType(Me(Me.tableCoupon.DateCreatedColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DateCreated' in table 'Coupon' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCoupon.DateCreatedColumn) = value
            End Set
        End Property

        Public Function IsDateCreatedNull() As Boolean
            Return Me.IsNull(Me.tableCoupon.DateCreatedColumn)
        End Function

        Public Sub SetDateCreatedNull()
            Me(Me.tableCoupon.DateCreatedColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property DateChanged() As Date
            Get
                Try
                    Return CType(Me(Me.tableCoupon.DateChangedColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DateChanged' in table 'Coupon' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCoupon.DateChangedColumn) = value
            End Set
        End Property

        Public Function IsDateChangedNull() As Boolean
            Return Me.IsNull(Me.tableCoupon.DateChangedColumn)
        End Function

        Public Sub SetDateChangedNull()
            Me(Me.tableCoupon.DateChangedColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property ChangedBY() As String
            Get
                Try
                    Return CType(Me(Me.tableCoupon.ChangedBYColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ChangedBY' in table 'Coupon' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCoupon.ChangedBYColumn) = value
            End Set
        End Property

        Public Function IsChangedBYNull() As Boolean
            Return Me.IsNull(Me.tableCoupon.ChangedBYColumn)
        End Function

        Public Sub SetChangedBYNull()
            Me(Me.tableCoupon.ChangedBYColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property CouponTypeID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableCoupon.CouponTypeIDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CouponTypeID' in table 'Coupon' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCoupon.CouponTypeIDColumn) = value
            End Set
        End Property

        Public Function IsCouponTypeIDNull() As Boolean
            Return Me.IsNull(Me.tableCoupon.CouponTypeIDColumn)
        End Function

        Public Sub SetCouponTypeIDNull()
            Me(Me.tableCoupon.CouponTypeIDColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property CouponID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableCoupon.CouponIDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CouponID' in table 'Coupon' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCoupon.CouponIDColumn) = value
            End Set
        End Property

        Public Function IsCouponIDNull() As Boolean
            Return Me.IsNull(Me.tableCoupon.CouponIDColumn)
        End Function

        Public Sub SetCouponIDNull()
            Me(Me.tableCoupon.CouponIDColumn) = Global.System.Convert.DBNull
        End Sub

    End Class
End Class
