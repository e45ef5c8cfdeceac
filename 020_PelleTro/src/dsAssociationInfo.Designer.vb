Option Strict Off
Option Explicit On

' Written for the build: the first commit holds no designer file for dsAssociationInfo (its .xsd is not in the repository).
' Laid out as the TypedDataSetGenerator lays out the others here; the columns are those of the AssociationInfo table in
' db/schema.sql and those the conversions of this part read and write; strings default to "", flags to False.

<Global.System.Serializable(), _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
 Global.System.Xml.Serialization.XmlRootAttribute("dsAssociationInfo")> _
Partial Public Class dsAssociationInfo
    Inherits Global.System.Data.DataSet

    Private tableAssociationInfo As AssociationInfoDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsAssociationInfo"
        Me.tableAssociationInfo = New AssociationInfoDataTable()
        MyBase.Tables.Add(Me.tableAssociationInfo)
    End Sub

    Public ReadOnly Property AssociationInfo() As AssociationInfoDataTable
        Get
            Return Me.tableAssociationInfo
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As dsAssociationInfo = CType(MyBase.Clone, dsAssociationInfo)
        cln.tableAssociationInfo = CType(cln.Tables("AssociationInfo"), AssociationInfoDataTable)
        Return cln
    End Function

    Partial Public Class AssociationInfoDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        Private columnAssociationID As Global.System.Data.DataColumn
        Private columnOrgName As Global.System.Data.DataColumn
        Private columnAddress1 As Global.System.Data.DataColumn
        Private columnAddress2 As Global.System.Data.DataColumn
        Private columnCity As Global.System.Data.DataColumn
        Private columnState As Global.System.Data.DataColumn
        Private columnZip As Global.System.Data.DataColumn
        Private columnZipExt As Global.System.Data.DataColumn
        Private columnMission As Global.System.Data.DataColumn
        Private columnLogoPath As Global.System.Data.DataColumn
        Private columnPayPalEmail As Global.System.Data.DataColumn
        Private columnEmail As Global.System.Data.DataColumn
        Private columnPhone As Global.System.Data.DataColumn
        Private columnCounty As Global.System.Data.DataColumn
        Private columnFax As Global.System.Data.DataColumn
        Private columnTPNCode As Global.System.Data.DataColumn
        Private columnWebsite As Global.System.Data.DataColumn
        Private columnReportLogoPath As Global.System.Data.DataColumn
        Private columnCountry As Global.System.Data.DataColumn
        Private columnAreasServed As Global.System.Data.DataColumn
        Private columnFacebookURL As Global.System.Data.DataColumn
        Private columnTwitterURL As Global.System.Data.DataColumn
        Private columnTimeZoneID As Global.System.Data.DataColumn
        Private columnAssociationVerticalTypeId As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "AssociationInfo"
            Me.InitClass()
        End Sub

        Public ReadOnly Property AssociationIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAssociationID
            End Get
        End Property

        Public ReadOnly Property OrgNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOrgName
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

        Public ReadOnly Property MissionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMission
            End Get
        End Property

        Public ReadOnly Property LogoPathColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLogoPath
            End Get
        End Property

        Public ReadOnly Property PayPalEmailColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPayPalEmail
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

        Public ReadOnly Property CountyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCounty
            End Get
        End Property

        Public ReadOnly Property FaxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFax
            End Get
        End Property

        Public ReadOnly Property TPNCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTPNCode
            End Get
        End Property

        Public ReadOnly Property WebsiteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWebsite
            End Get
        End Property

        Public ReadOnly Property ReportLogoPathColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnReportLogoPath
            End Get
        End Property

        Public ReadOnly Property CountryColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCountry
            End Get
        End Property

        Public ReadOnly Property AreasServedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAreasServed
            End Get
        End Property

        Public ReadOnly Property FacebookURLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFacebookURL
            End Get
        End Property

        Public ReadOnly Property TwitterURLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTwitterURL
            End Get
        End Property

        Public ReadOnly Property TimeZoneIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTimeZoneID
            End Get
        End Property

        Public ReadOnly Property AssociationVerticalTypeIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAssociationVerticalTypeId
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As AssociationInfoRow
            Get
                Return CType(Me.Rows(index), AssociationInfoRow)
            End Get
        End Property

        Public Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        Public Sub AddAssociationInfoRow(ByVal row As AssociationInfoRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewAssociationInfoRow() As AssociationInfoRow
            Return CType(Me.NewRow, AssociationInfoRow)
        End Function

        Public Sub RemoveAssociationInfoRow(ByVal row As AssociationInfoRow)
            Me.Rows.Remove(row)
        End Sub

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As AssociationInfoDataTable = CType(MyBase.Clone, AssociationInfoDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New AssociationInfoDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnAssociationID = MyBase.Columns("AssociationID")
            Me.columnOrgName = MyBase.Columns("OrgName")
            Me.columnAddress1 = MyBase.Columns("Address1")
            Me.columnAddress2 = MyBase.Columns("Address2")
            Me.columnCity = MyBase.Columns("City")
            Me.columnState = MyBase.Columns("State")
            Me.columnZip = MyBase.Columns("Zip")
            Me.columnZipExt = MyBase.Columns("ZipExt")
            Me.columnMission = MyBase.Columns("Mission")
            Me.columnLogoPath = MyBase.Columns("LogoPath")
            Me.columnPayPalEmail = MyBase.Columns("PayPalEmail")
            Me.columnEmail = MyBase.Columns("Email")
            Me.columnPhone = MyBase.Columns("Phone")
            Me.columnCounty = MyBase.Columns("County")
            Me.columnFax = MyBase.Columns("Fax")
            Me.columnTPNCode = MyBase.Columns("TPNCode")
            Me.columnWebsite = MyBase.Columns("Website")
            Me.columnReportLogoPath = MyBase.Columns("ReportLogoPath")
            Me.columnCountry = MyBase.Columns("Country")
            Me.columnAreasServed = MyBase.Columns("AreasServed")
            Me.columnFacebookURL = MyBase.Columns("FacebookURL")
            Me.columnTwitterURL = MyBase.Columns("TwitterURL")
            Me.columnTimeZoneID = MyBase.Columns("TimeZoneID")
            Me.columnAssociationVerticalTypeId = MyBase.Columns("AssociationVerticalTypeId")
        End Sub

        Private Sub InitClass()
            Me.columnAssociationID = New Global.System.Data.DataColumn("AssociationID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAssociationID)
            Me.columnOrgName = New Global.System.Data.DataColumn("OrgName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOrgName)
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
            Me.columnMission = New Global.System.Data.DataColumn("Mission", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMission)
            Me.columnLogoPath = New Global.System.Data.DataColumn("LogoPath", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLogoPath)
            Me.columnPayPalEmail = New Global.System.Data.DataColumn("PayPalEmail", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPayPalEmail)
            Me.columnEmail = New Global.System.Data.DataColumn("Email", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmail)
            Me.columnPhone = New Global.System.Data.DataColumn("Phone", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPhone)
            Me.columnCounty = New Global.System.Data.DataColumn("County", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCounty)
            Me.columnFax = New Global.System.Data.DataColumn("Fax", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFax)
            Me.columnTPNCode = New Global.System.Data.DataColumn("TPNCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTPNCode)
            Me.columnWebsite = New Global.System.Data.DataColumn("Website", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWebsite)
            Me.columnReportLogoPath = New Global.System.Data.DataColumn("ReportLogoPath", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnReportLogoPath)
            Me.columnCountry = New Global.System.Data.DataColumn("Country", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCountry)
            Me.columnAreasServed = New Global.System.Data.DataColumn("AreasServed", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAreasServed)
            Me.columnFacebookURL = New Global.System.Data.DataColumn("FacebookURL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFacebookURL)
            Me.columnTwitterURL = New Global.System.Data.DataColumn("TwitterURL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTwitterURL)
            Me.columnTimeZoneID = New Global.System.Data.DataColumn("TimeZoneID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTimeZoneID)
            Me.columnAssociationVerticalTypeId = New Global.System.Data.DataColumn("AssociationVerticalTypeId", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAssociationVerticalTypeId)
            Me.columnAssociationID.DefaultValue = CType(0,Integer)
            Me.columnOrgName.DefaultValue = ""
            Me.columnAddress1.DefaultValue = ""
            Me.columnAddress2.DefaultValue = ""
            Me.columnCity.DefaultValue = ""
            Me.columnState.DefaultValue = ""
            Me.columnZip.DefaultValue = ""
            Me.columnZipExt.DefaultValue = ""
            Me.columnLogoPath.DefaultValue = ""
            Me.columnPayPalEmail.DefaultValue = ""
            Me.columnEmail.DefaultValue = ""
            Me.columnPhone.DefaultValue = ""
            Me.columnCounty.DefaultValue = ""
            Me.columnFax.DefaultValue = ""
            Me.columnTPNCode.DefaultValue = ""
            Me.columnWebsite.DefaultValue = ""
            Me.columnReportLogoPath.DefaultValue = ""
            Me.columnCountry.DefaultValue = ""
            Me.columnAreasServed.DefaultValue = ""
            Me.columnFacebookURL.DefaultValue = ""
            Me.columnTwitterURL.DefaultValue = ""
            Me.columnTimeZoneID.DefaultValue = CType(0,Integer)
            Me.columnAssociationVerticalTypeId.DefaultValue = CType(0,Integer)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New AssociationInfoRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(AssociationInfoRow)
        End Function
    End Class

    Partial Public Class AssociationInfoRow
        Inherits Global.System.Data.DataRow

        Private tableAssociationInfo As AssociationInfoDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableAssociationInfo = CType(Me.Table, AssociationInfoDataTable)
        End Sub

        Public Property AssociationID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableAssociationInfo.AssociationIDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AssociationID' in table 'AssociationInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAssociationInfo.AssociationIDColumn) = value
            End Set
        End Property

        Public Function IsAssociationIDNull() As Boolean
            Return Me.IsNull(Me.tableAssociationInfo.AssociationIDColumn)
        End Function

        Public Sub SetAssociationIDNull()
            Me(Me.tableAssociationInfo.AssociationIDColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property OrgName() As String
            Get
                Try
                    Return CType(Me(Me.tableAssociationInfo.OrgNameColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OrgName' in table 'AssociationInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAssociationInfo.OrgNameColumn) = value
            End Set
        End Property

        Public Function IsOrgNameNull() As Boolean
            Return Me.IsNull(Me.tableAssociationInfo.OrgNameColumn)
        End Function

        Public Sub SetOrgNameNull()
            Me(Me.tableAssociationInfo.OrgNameColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Address1() As String
            Get
                Try
                    Return CType(Me(Me.tableAssociationInfo.Address1Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Address1' in table 'AssociationInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAssociationInfo.Address1Column) = value
            End Set
        End Property

        Public Function IsAddress1Null() As Boolean
            Return Me.IsNull(Me.tableAssociationInfo.Address1Column)
        End Function

        Public Sub SetAddress1Null()
            Me(Me.tableAssociationInfo.Address1Column) = Global.System.Convert.DBNull
        End Sub

        Public Property Address2() As String
            Get
                Try
                    Return CType(Me(Me.tableAssociationInfo.Address2Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Address2' in table 'AssociationInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAssociationInfo.Address2Column) = value
            End Set
        End Property

        Public Function IsAddress2Null() As Boolean
            Return Me.IsNull(Me.tableAssociationInfo.Address2Column)
        End Function

        Public Sub SetAddress2Null()
            Me(Me.tableAssociationInfo.Address2Column) = Global.System.Convert.DBNull
        End Sub

        Public Property City() As String
            Get
                Try
                    Return CType(Me(Me.tableAssociationInfo.CityColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'City' in table 'AssociationInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAssociationInfo.CityColumn) = value
            End Set
        End Property

        Public Function IsCityNull() As Boolean
            Return Me.IsNull(Me.tableAssociationInfo.CityColumn)
        End Function

        Public Sub SetCityNull()
            Me(Me.tableAssociationInfo.CityColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property State() As String
            Get
                Try
                    Return CType(Me(Me.tableAssociationInfo.StateColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'State' in table 'AssociationInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAssociationInfo.StateColumn) = value
            End Set
        End Property

        Public Function IsStateNull() As Boolean
            Return Me.IsNull(Me.tableAssociationInfo.StateColumn)
        End Function

        Public Sub SetStateNull()
            Me(Me.tableAssociationInfo.StateColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Zip() As String
            Get
                Try
                    Return CType(Me(Me.tableAssociationInfo.ZipColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Zip' in table 'AssociationInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAssociationInfo.ZipColumn) = value
            End Set
        End Property

        Public Function IsZipNull() As Boolean
            Return Me.IsNull(Me.tableAssociationInfo.ZipColumn)
        End Function

        Public Sub SetZipNull()
            Me(Me.tableAssociationInfo.ZipColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property ZipExt() As String
            Get
                Try
                    Return CType(Me(Me.tableAssociationInfo.ZipExtColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ZipExt' in table 'AssociationInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAssociationInfo.ZipExtColumn) = value
            End Set
        End Property

        Public Function IsZipExtNull() As Boolean
            Return Me.IsNull(Me.tableAssociationInfo.ZipExtColumn)
        End Function

        Public Sub SetZipExtNull()
            Me(Me.tableAssociationInfo.ZipExtColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Mission() As Date
            Get
                Try
                    Return CType(Me(Me.tableAssociationInfo.MissionColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Mission' in table 'AssociationInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAssociationInfo.MissionColumn) = value
            End Set
        End Property

        Public Function IsMissionNull() As Boolean
            Return Me.IsNull(Me.tableAssociationInfo.MissionColumn)
        End Function

        Public Sub SetMissionNull()
            Me(Me.tableAssociationInfo.MissionColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property LogoPath() As String
            Get
                Try
                    Return CType(Me(Me.tableAssociationInfo.LogoPathColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LogoPath' in table 'AssociationInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAssociationInfo.LogoPathColumn) = value
            End Set
        End Property

        Public Function IsLogoPathNull() As Boolean
            Return Me.IsNull(Me.tableAssociationInfo.LogoPathColumn)
        End Function

        Public Sub SetLogoPathNull()
            Me(Me.tableAssociationInfo.LogoPathColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property PayPalEmail() As String
            Get
                Try
                    Return CType(Me(Me.tableAssociationInfo.PayPalEmailColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PayPalEmail' in table 'AssociationInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAssociationInfo.PayPalEmailColumn) = value
            End Set
        End Property

        Public Function IsPayPalEmailNull() As Boolean
            Return Me.IsNull(Me.tableAssociationInfo.PayPalEmailColumn)
        End Function

        Public Sub SetPayPalEmailNull()
            Me(Me.tableAssociationInfo.PayPalEmailColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Email() As String
            Get
                Try
                    Return CType(Me(Me.tableAssociationInfo.EmailColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Email' in table 'AssociationInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAssociationInfo.EmailColumn) = value
            End Set
        End Property

        Public Function IsEmailNull() As Boolean
            Return Me.IsNull(Me.tableAssociationInfo.EmailColumn)
        End Function

        Public Sub SetEmailNull()
            Me(Me.tableAssociationInfo.EmailColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Phone() As String
            Get
                Try
                    Return CType(Me(Me.tableAssociationInfo.PhoneColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Phone' in table 'AssociationInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAssociationInfo.PhoneColumn) = value
            End Set
        End Property

        Public Function IsPhoneNull() As Boolean
            Return Me.IsNull(Me.tableAssociationInfo.PhoneColumn)
        End Function

        Public Sub SetPhoneNull()
            Me(Me.tableAssociationInfo.PhoneColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property County() As String
            Get
                Try
                    Return CType(Me(Me.tableAssociationInfo.CountyColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'County' in table 'AssociationInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAssociationInfo.CountyColumn) = value
            End Set
        End Property

        Public Function IsCountyNull() As Boolean
            Return Me.IsNull(Me.tableAssociationInfo.CountyColumn)
        End Function

        Public Sub SetCountyNull()
            Me(Me.tableAssociationInfo.CountyColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Fax() As String
            Get
                Try
                    Return CType(Me(Me.tableAssociationInfo.FaxColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Fax' in table 'AssociationInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAssociationInfo.FaxColumn) = value
            End Set
        End Property

        Public Function IsFaxNull() As Boolean
            Return Me.IsNull(Me.tableAssociationInfo.FaxColumn)
        End Function

        Public Sub SetFaxNull()
            Me(Me.tableAssociationInfo.FaxColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property TPNCode() As String
            Get
                Try
                    Return CType(Me(Me.tableAssociationInfo.TPNCodeColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TPNCode' in table 'AssociationInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAssociationInfo.TPNCodeColumn) = value
            End Set
        End Property

        Public Function IsTPNCodeNull() As Boolean
            Return Me.IsNull(Me.tableAssociationInfo.TPNCodeColumn)
        End Function

        Public Sub SetTPNCodeNull()
            Me(Me.tableAssociationInfo.TPNCodeColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Website() As String
            Get
                Try
                    Return CType(Me(Me.tableAssociationInfo.WebsiteColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Website' in table 'AssociationInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAssociationInfo.WebsiteColumn) = value
            End Set
        End Property

        Public Function IsWebsiteNull() As Boolean
            Return Me.IsNull(Me.tableAssociationInfo.WebsiteColumn)
        End Function

        Public Sub SetWebsiteNull()
            Me(Me.tableAssociationInfo.WebsiteColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property ReportLogoPath() As String
            Get
                Try
                    Return CType(Me(Me.tableAssociationInfo.ReportLogoPathColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ReportLogoPath' in table 'AssociationInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAssociationInfo.ReportLogoPathColumn) = value
            End Set
        End Property

        Public Function IsReportLogoPathNull() As Boolean
            Return Me.IsNull(Me.tableAssociationInfo.ReportLogoPathColumn)
        End Function

        Public Sub SetReportLogoPathNull()
            Me(Me.tableAssociationInfo.ReportLogoPathColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Country() As String
            Get
                Try
                    Return CType(Me(Me.tableAssociationInfo.CountryColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Country' in table 'AssociationInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAssociationInfo.CountryColumn) = value
            End Set
        End Property

        Public Function IsCountryNull() As Boolean
            Return Me.IsNull(Me.tableAssociationInfo.CountryColumn)
        End Function

        Public Sub SetCountryNull()
            Me(Me.tableAssociationInfo.CountryColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property AreasServed() As String
            Get
                Try
                    Return CType(Me(Me.tableAssociationInfo.AreasServedColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AreasServed' in table 'AssociationInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAssociationInfo.AreasServedColumn) = value
            End Set
        End Property

        Public Function IsAreasServedNull() As Boolean
            Return Me.IsNull(Me.tableAssociationInfo.AreasServedColumn)
        End Function

        Public Sub SetAreasServedNull()
            Me(Me.tableAssociationInfo.AreasServedColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property FacebookURL() As String
            Get
                Try
                    Return CType(Me(Me.tableAssociationInfo.FacebookURLColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FacebookURL' in table 'AssociationInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAssociationInfo.FacebookURLColumn) = value
            End Set
        End Property

        Public Function IsFacebookURLNull() As Boolean
            Return Me.IsNull(Me.tableAssociationInfo.FacebookURLColumn)
        End Function

        Public Sub SetFacebookURLNull()
            Me(Me.tableAssociationInfo.FacebookURLColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property TwitterURL() As String
            Get
                Try
                    Return CType(Me(Me.tableAssociationInfo.TwitterURLColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TwitterURL' in table 'AssociationInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAssociationInfo.TwitterURLColumn) = value
            End Set
        End Property

        Public Function IsTwitterURLNull() As Boolean
            Return Me.IsNull(Me.tableAssociationInfo.TwitterURLColumn)
        End Function

        Public Sub SetTwitterURLNull()
            Me(Me.tableAssociationInfo.TwitterURLColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property TimeZoneID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableAssociationInfo.TimeZoneIDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TimeZoneID' in table 'AssociationInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAssociationInfo.TimeZoneIDColumn) = value
            End Set
        End Property

        Public Function IsTimeZoneIDNull() As Boolean
            Return Me.IsNull(Me.tableAssociationInfo.TimeZoneIDColumn)
        End Function

        Public Sub SetTimeZoneIDNull()
            Me(Me.tableAssociationInfo.TimeZoneIDColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property AssociationVerticalTypeId() As Integer
            Get
                Try
                    Return CType(Me(Me.tableAssociationInfo.AssociationVerticalTypeIdColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AssociationVerticalTypeId' in table 'AssociationInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAssociationInfo.AssociationVerticalTypeIdColumn) = value
            End Set
        End Property

        Public Function IsAssociationVerticalTypeIdNull() As Boolean
            Return Me.IsNull(Me.tableAssociationInfo.AssociationVerticalTypeIdColumn)
        End Function

        Public Sub SetAssociationVerticalTypeIdNull()
            Me(Me.tableAssociationInfo.AssociationVerticalTypeIdColumn) = Global.System.Convert.DBNull
        End Sub

    End Class
End Class
