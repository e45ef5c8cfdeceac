Option Strict Off
Option Explicit On

' Written for the build: the first commit holds no designer file for dsListing (its .xsd is not in the repository).
' Laid out as the TypedDataSetGenerator lays out the others here; the columns are those of the Listing table in
' db/schema.sql and those the conversions of this part read and write; strings default to "", flags to False.

<Global.System.Serializable(), _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
 Global.System.Xml.Serialization.XmlRootAttribute("dsListing")> _
Partial Public Class dsListing
    Inherits Global.System.Data.DataSet

    Private tableListing As ListingDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsListing"
        Me.tableListing = New ListingDataTable()
        MyBase.Tables.Add(Me.tableListing)
    End Sub

    Public ReadOnly Property Listing() As ListingDataTable
        Get
            Return Me.tableListing
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As dsListing = CType(MyBase.Clone, dsListing)
        cln.tableListing = CType(cln.Tables("Listing"), ListingDataTable)
        Return cln
    End Function

    Partial Public Class ListingDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        Private columnProfileID As Global.System.Data.DataColumn
        Private columnCategoryID As Global.System.Data.DataColumn
        Private columnSubCategoryID As Global.System.Data.DataColumn
        Private columnDescr As Global.System.Data.DataColumn
        Private columnShortDescr As Global.System.Data.DataColumn
        Private columnActive As Global.System.Data.DataColumn
        Private columnPrimaryListing As Global.System.Data.DataColumn
        Private columnWebsite As Global.System.Data.DataColumn
        Private columnEmail As Global.System.Data.DataColumn
        Private columnDateExpires As Global.System.Data.DataColumn
        Private columnExpires As Global.System.Data.DataColumn
        Private columnKeywords As Global.System.Data.DataColumn
        Private columnWebListing As Global.System.Data.DataColumn
        Private columnPrintListing As Global.System.Data.DataColumn
        Private columnDirections As Global.System.Data.DataColumn
        Private columnAddress1 As Global.System.Data.DataColumn
        Private columnAddress2 As Global.System.Data.DataColumn
        Private columnCity As Global.System.Data.DataColumn
        Private columnState As Global.System.Data.DataColumn
        Private columnZip As Global.System.Data.DataColumn
        Private columnZipExt As Global.System.Data.DataColumn
        Private columnSoldBy As Global.System.Data.DataColumn
        Private columnChangedBy As Global.System.Data.DataColumn
        Private columnDateCreated As Global.System.Data.DataColumn
        Private columnDateChanged As Global.System.Data.DataColumn
        Private columnWebsiteRedirect As Global.System.Data.DataColumn
        Private columnBusinessLogo As Global.System.Data.DataColumn
        Private columnListingPrefix As Global.System.Data.DataColumn
        Private columnDefaultAppearance As Global.System.Data.DataColumn
        Private columnColorHighLightBox As Global.System.Data.DataColumn
        Private columnColorFont As Global.System.Data.DataColumn
        Private columnColorBorder As Global.System.Data.DataColumn
        Private columnBorderSize As Global.System.Data.DataColumn
        Private columnFontStyle As Global.System.Data.DataColumn
        Private columnFontSize As Global.System.Data.DataColumn
        Private columnShowMap As Global.System.Data.DataColumn
        Private columnShowAddress As Global.System.Data.DataColumn
        Private columnShowPhone As Global.System.Data.DataColumn
        Private columnShowFax As Global.System.Data.DataColumn
        Private columnShowBusDescr As Global.System.Data.DataColumn
        Private columnShowWebsite As Global.System.Data.DataColumn
        Private columnShowEmail As Global.System.Data.DataColumn
        Private columnLongitude As Global.System.Data.DataColumn
        Private columnLatitude As Global.System.Data.DataColumn
        Private columnMapURL As Global.System.Data.DataColumn
        Private columnListingNotes As Global.System.Data.DataColumn
        Private columnHTMLOverride As Global.System.Data.DataColumn
        Private columnDisplayName As Global.System.Data.DataColumn
        Private columnPhone As Global.System.Data.DataColumn
        Private columnPhone2 As Global.System.Data.DataColumn
        Private columnFax As Global.System.Data.DataColumn
        Private columnRep As Global.System.Data.DataColumn
        Private columnOverrideProfileSettings As Global.System.Data.DataColumn
        Private columnOverrideSystemPreferences As Global.System.Data.DataColumn
        Private columnEntityID As Global.System.Data.DataColumn
        Private columnListingTypeID As Global.System.Data.DataColumn
        Private columnProductsAndServices As Global.System.Data.DataColumn
        Private columnDetailsListingTypeID As Global.System.Data.DataColumn
        Private columnRelatedProfileIdOverride As Global.System.Data.DataColumn
        Private columnListingID As Global.System.Data.DataColumn
        Private columnPrimaryListingCategory As Global.System.Data.DataColumn
        Private columnPrimaryListingSubCategory As Global.System.Data.DataColumn
        Private columnPrimaryListingDescr As Global.System.Data.DataColumn
        Private columnPrimaryListingID As Global.System.Data.DataColumn
        Private columnHeader As Global.System.Data.DataColumn
        Private columnRotateOrder As Global.System.Data.DataColumn
        Private columnMobileAppListingTypeID As Global.System.Data.DataColumn
        Private columnFacebookURL As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "Listing"
            Me.InitClass()
        End Sub

        Public ReadOnly Property ProfileIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProfileID
            End Get
        End Property

        Public ReadOnly Property CategoryIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCategoryID
            End Get
        End Property

        Public ReadOnly Property SubCategoryIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSubCategoryID
            End Get
        End Property

        Public ReadOnly Property DescrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescr
            End Get
        End Property

        Public ReadOnly Property ShortDescrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnShortDescr
            End Get
        End Property

        Public ReadOnly Property ActiveColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnActive
            End Get
        End Property

        Public ReadOnly Property PrimaryListingColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPrimaryListing
            End Get
        End Property

        Public ReadOnly Property WebsiteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWebsite
            End Get
        End Property

        Public ReadOnly Property EmailColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEmail
            End Get
        End Property

        Public ReadOnly Property DateExpiresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDateExpires
            End Get
        End Property

        Public ReadOnly Property ExpiresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnExpires
            End Get
        End Property

        Public ReadOnly Property KeywordsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKeywords
            End Get
        End Property

        Public ReadOnly Property WebListingColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWebListing
            End Get
        End Property

        Public ReadOnly Property PrintListingColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPrintListing
            End Get
        End Property

        Public ReadOnly Property DirectionsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDirections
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

        Public ReadOnly Property SoldByColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSoldBy
            End Get
        End Property

        Public ReadOnly Property ChangedByColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnChangedBy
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

        Public ReadOnly Property WebsiteRedirectColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWebsiteRedirect
            End Get
        End Property

        Public ReadOnly Property BusinessLogoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBusinessLogo
            End Get
        End Property

        Public ReadOnly Property ListingPrefixColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnListingPrefix
            End Get
        End Property

        Public ReadOnly Property DefaultAppearanceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDefaultAppearance
            End Get
        End Property

        Public ReadOnly Property ColorHighLightBoxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnColorHighLightBox
            End Get
        End Property

        Public ReadOnly Property ColorFontColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnColorFont
            End Get
        End Property

        Public ReadOnly Property ColorBorderColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnColorBorder
            End Get
        End Property

        Public ReadOnly Property BorderSizeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBorderSize
            End Get
        End Property

        Public ReadOnly Property FontStyleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFontStyle
            End Get
        End Property

        Public ReadOnly Property FontSizeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFontSize
            End Get
        End Property

        Public ReadOnly Property ShowMapColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnShowMap
            End Get
        End Property

        Public ReadOnly Property ShowAddressColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnShowAddress
            End Get
        End Property

        Public ReadOnly Property ShowPhoneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnShowPhone
            End Get
        End Property

        Public ReadOnly Property ShowFaxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnShowFax
            End Get
        End Property

        Public ReadOnly Property ShowBusDescrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnShowBusDescr
            End Get
        End Property

        Public ReadOnly Property ShowWebsiteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnShowWebsite
            End Get
        End Property

        Public ReadOnly Property ShowEmailColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnShowEmail
            End Get
        End Property

        Public ReadOnly Property LongitudeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLongitude
            End Get
        End Property

        Public ReadOnly Property LatitudeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLatitude
            End Get
        End Property

        Public ReadOnly Property MapURLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMapURL
            End Get
        End Property

        Public ReadOnly Property ListingNotesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnListingNotes
            End Get
        End Property

        Public ReadOnly Property HTMLOverrideColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHTMLOverride
            End Get
        End Property

        Public ReadOnly Property DisplayNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDisplayName
            End Get
        End Property

        Public ReadOnly Property PhoneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPhone
            End Get
        End Property

        Public ReadOnly Property Phone2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPhone2
            End Get
        End Property

        Public ReadOnly Property FaxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFax
            End Get
        End Property

        Public ReadOnly Property RepColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRep
            End Get
        End Property

        Public ReadOnly Property OverrideProfileSettingsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOverrideProfileSettings
            End Get
        End Property

        Public ReadOnly Property OverrideSystemPreferencesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOverrideSystemPreferences
            End Get
        End Property

        Public ReadOnly Property EntityIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEntityID
            End Get
        End Property

        Public ReadOnly Property ListingTypeIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnListingTypeID
            End Get
        End Property

        Public ReadOnly Property ProductsAndServicesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProductsAndServices
            End Get
        End Property

        Public ReadOnly Property DetailsListingTypeIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDetailsListingTypeID
            End Get
        End Property

        Public ReadOnly Property RelatedProfileIdOverrideColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRelatedProfileIdOverride
            End Get
        End Property

        Public ReadOnly Property ListingIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnListingID
            End Get
        End Property

        Public ReadOnly Property PrimaryListingCategoryColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPrimaryListingCategory
            End Get
        End Property

        Public ReadOnly Property PrimaryListingSubCategoryColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPrimaryListingSubCategory
            End Get
        End Property

        Public ReadOnly Property PrimaryListingDescrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPrimaryListingDescr
            End Get
        End Property

        Public ReadOnly Property PrimaryListingIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPrimaryListingID
            End Get
        End Property

        Public ReadOnly Property HeaderColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHeader
            End Get
        End Property

        Public ReadOnly Property RotateOrderColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRotateOrder
            End Get
        End Property

        Public ReadOnly Property MobileAppListingTypeIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMobileAppListingTypeID
            End Get
        End Property

        Public ReadOnly Property FacebookURLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFacebookURL
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As ListingRow
            Get
                Return CType(Me.Rows(index), ListingRow)
            End Get
        End Property

        Public Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        Public Sub AddListingRow(ByVal row As ListingRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewListingRow() As ListingRow
            Return CType(Me.NewRow, ListingRow)
        End Function

        Public Sub RemoveListingRow(ByVal row As ListingRow)
            Me.Rows.Remove(row)
        End Sub

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ListingDataTable = CType(MyBase.Clone, ListingDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ListingDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnProfileID = MyBase.Columns("ProfileID")
            Me.columnCategoryID = MyBase.Columns("CategoryID")
            Me.columnSubCategoryID = MyBase.Columns("SubCategoryID")
            Me.columnDescr = MyBase.Columns("Descr")
            Me.columnShortDescr = MyBase.Columns("ShortDescr")
            Me.columnActive = MyBase.Columns("Active")
            Me.columnPrimaryListing = MyBase.Columns("PrimaryListing")
            Me.columnWebsite = MyBase.Columns("Website")
            Me.columnEmail = MyBase.Columns("Email")
            Me.columnDateExpires = MyBase.Columns("DateExpires")
            Me.columnExpires = MyBase.Columns("Expires")
            Me.columnKeywords = MyBase.Columns("Keywords")
            Me.columnWebListing = MyBase.Columns("WebListing")
            Me.columnPrintListing = MyBase.Columns("PrintListing")
            Me.columnDirections = MyBase.Columns("Directions")
            Me.columnAddress1 = MyBase.Columns("Address1")
            Me.columnAddress2 = MyBase.Columns("Address2")
            Me.columnCity = MyBase.Columns("City")
            Me.columnState = MyBase.Columns("State")
            Me.columnZip = MyBase.Columns("Zip")
            Me.columnZipExt = MyBase.Columns("ZipExt")
            Me.columnSoldBy = MyBase.Columns("SoldBy")
            Me.columnChangedBy = MyBase.Columns("ChangedBy")
            Me.columnDateCreated = MyBase.Columns("DateCreated")
            Me.columnDateChanged = MyBase.Columns("DateChanged")
            Me.columnWebsiteRedirect = MyBase.Columns("WebsiteRedirect")
            Me.columnBusinessLogo = MyBase.Columns("BusinessLogo")
            Me.columnListingPrefix = MyBase.Columns("ListingPrefix")
            Me.columnDefaultAppearance = MyBase.Columns("DefaultAppearance")
            Me.columnColorHighLightBox = MyBase.Columns("ColorHighLightBox")
            Me.columnColorFont = MyBase.Columns("ColorFont")
            Me.columnColorBorder = MyBase.Columns("ColorBorder")
            Me.columnBorderSize = MyBase.Columns("BorderSize")
            Me.columnFontStyle = MyBase.Columns("FontStyle")
            Me.columnFontSize = MyBase.Columns("FontSize")
            Me.columnShowMap = MyBase.Columns("ShowMap")
            Me.columnShowAddress = MyBase.Columns("ShowAddress")
            Me.columnShowPhone = MyBase.Columns("ShowPhone")
            Me.columnShowFax = MyBase.Columns("ShowFax")
            Me.columnShowBusDescr = MyBase.Columns("ShowBusDescr")
            Me.columnShowWebsite = MyBase.Columns("ShowWebsite")
            Me.columnShowEmail = MyBase.Columns("ShowEmail")
            Me.columnLongitude = MyBase.Columns("Longitude")
            Me.columnLatitude = MyBase.Columns("Latitude")
            Me.columnMapURL = MyBase.Columns("MapURL")
            Me.columnListingNotes = MyBase.Columns("ListingNotes")
            Me.columnHTMLOverride = MyBase.Columns("HTMLOverride")
            Me.columnDisplayName = MyBase.Columns("DisplayName")
            Me.columnPhone = MyBase.Columns("Phone")
            Me.columnPhone2 = MyBase.Columns("Phone2")
            Me.columnFax = MyBase.Columns("Fax")
            Me.columnRep = MyBase.Columns("Rep")
            Me.columnOverrideProfileSettings = MyBase.Columns("OverrideProfileSettings")
            Me.columnOverrideSystemPreferences = MyBase.Columns("OverrideSystemPreferences")
            Me.columnEntityID = MyBase.Columns("EntityID")
            Me.columnListingTypeID = MyBase.Columns("ListingTypeID")
            Me.columnProductsAndServices = MyBase.Columns("ProductsAndServices")
            Me.columnDetailsListingTypeID = MyBase.Columns("DetailsListingTypeID")
            Me.columnRelatedProfileIdOverride = MyBase.Columns("RelatedProfileIdOverride")
            Me.columnListingID = MyBase.Columns("ListingID")
            Me.columnPrimaryListingCategory = MyBase.Columns("PrimaryListingCategory")
            Me.columnPrimaryListingSubCategory = MyBase.Columns("PrimaryListingSubCategory")
            Me.columnPrimaryListingDescr = MyBase.Columns("PrimaryListingDescr")
            Me.columnPrimaryListingID = MyBase.Columns("PrimaryListingID")
            Me.columnHeader = MyBase.Columns("Header")
            Me.columnRotateOrder = MyBase.Columns("RotateOrder")
            Me.columnMobileAppListingTypeID = MyBase.Columns("MobileAppListingTypeID")
            Me.columnFacebookURL = MyBase.Columns("FacebookURL")
        End Sub

        Private Sub InitClass()
            Me.columnProfileID = New Global.System.Data.DataColumn("ProfileID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProfileID)
            Me.columnCategoryID = New Global.System.Data.DataColumn("CategoryID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCategoryID)
            Me.columnSubCategoryID = New Global.System.Data.DataColumn("SubCategoryID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSubCategoryID)
            Me.columnDescr = New Global.System.Data.DataColumn("Descr", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescr)
            Me.columnShortDescr = New Global.System.Data.DataColumn("ShortDescr", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnShortDescr)
            Me.columnActive = New Global.System.Data.DataColumn("Active", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnActive)
            Me.columnPrimaryListing = New Global.System.Data.DataColumn("PrimaryListing", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPrimaryListing)
            Me.columnWebsite = New Global.System.Data.DataColumn("Website", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWebsite)
            Me.columnEmail = New Global.System.Data.DataColumn("Email", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmail)
            Me.columnDateExpires = New Global.System.Data.DataColumn("DateExpires", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateExpires)
            Me.columnExpires = New Global.System.Data.DataColumn("Expires", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExpires)
            Me.columnKeywords = New Global.System.Data.DataColumn("Keywords", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKeywords)
            Me.columnWebListing = New Global.System.Data.DataColumn("WebListing", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWebListing)
            Me.columnPrintListing = New Global.System.Data.DataColumn("PrintListing", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPrintListing)
            Me.columnDirections = New Global.System.Data.DataColumn("Directions", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDirections)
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
            Me.columnSoldBy = New Global.System.Data.DataColumn("SoldBy", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSoldBy)
            Me.columnChangedBy = New Global.System.Data.DataColumn("ChangedBy", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChangedBy)
            Me.columnDateCreated = New Global.System.Data.DataColumn("DateCreated", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateCreated)
            Me.columnDateChanged = New Global.System.Data.DataColumn("DateChanged", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateChanged)
            Me.columnWebsiteRedirect = New Global.System.Data.DataColumn("WebsiteRedirect", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWebsiteRedirect)
            Me.columnBusinessLogo = New Global.System.Data.DataColumn("BusinessLogo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBusinessLogo)
            Me.columnListingPrefix = New Global.System.Data.DataColumn("ListingPrefix", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnListingPrefix)
            Me.columnDefaultAppearance = New Global.System.Data.DataColumn("DefaultAppearance", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDefaultAppearance)
            Me.columnColorHighLightBox = New Global.System.Data.DataColumn("ColorHighLightBox", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnColorHighLightBox)
            Me.columnColorFont = New Global.System.Data.DataColumn("ColorFont", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnColorFont)
            Me.columnColorBorder = New Global.System.Data.DataColumn("ColorBorder", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnColorBorder)
            Me.columnBorderSize = New Global.System.Data.DataColumn("BorderSize", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBorderSize)
            Me.columnFontStyle = New Global.System.Data.DataColumn("FontStyle", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFontStyle)
            Me.columnFontSize = New Global.System.Data.DataColumn("FontSize", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFontSize)
            Me.columnShowMap = New Global.System.Data.DataColumn("ShowMap", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnShowMap)
            Me.columnShowAddress = New Global.System.Data.DataColumn("ShowAddress", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnShowAddress)
            Me.columnShowPhone = New Global.System.Data.DataColumn("ShowPhone", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnShowPhone)
            Me.columnShowFax = New Global.System.Data.DataColumn("ShowFax", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnShowFax)
            Me.columnShowBusDescr = New Global.System.Data.DataColumn("ShowBusDescr", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnShowBusDescr)
            Me.columnShowWebsite = New Global.System.Data.DataColumn("ShowWebsite", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnShowWebsite)
            Me.columnShowEmail = New Global.System.Data.DataColumn("ShowEmail", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnShowEmail)
            Me.columnLongitude = New Global.System.Data.DataColumn("Longitude", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLongitude)
            Me.columnLatitude = New Global.System.Data.DataColumn("Latitude", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLatitude)
            Me.columnMapURL = New Global.System.Data.DataColumn("MapURL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMapURL)
            Me.columnListingNotes = New Global.System.Data.DataColumn("ListingNotes", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnListingNotes)
            Me.columnHTMLOverride = New Global.System.Data.DataColumn("HTMLOverride", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHTMLOverride)
            Me.columnDisplayName = New Global.System.Data.DataColumn("DisplayName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDisplayName)
            Me.columnPhone = New Global.System.Data.DataColumn("Phone", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPhone)
            Me.columnPhone2 = New Global.System.Data.DataColumn("Phone2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPhone2)
            Me.columnFax = New Global.System.Data.DataColumn("Fax", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFax)
            Me.columnRep = New Global.System.Data.DataColumn("Rep", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRep)
            Me.columnOverrideProfileSettings = New Global.System.Data.DataColumn("OverrideProfileSettings", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOverrideProfileSettings)
            Me.columnOverrideSystemPreferences = New Global.System.Data.DataColumn("OverrideSystemPreferences", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOverrideSystemPreferences)
            Me.columnEntityID = New Global.System.Data.DataColumn("EntityID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEntityID)
            Me.columnListingTypeID = New Global.System.Data.DataColumn("ListingTypeID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnListingTypeID)
            Me.columnProductsAndServices = New Global.System.Data.DataColumn("ProductsAndServices", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProductsAndServices)
            Me.columnDetailsListingTypeID = New Global.System.Data.DataColumn("DetailsListingTypeID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDetailsListingTypeID)
            Me.columnRelatedProfileIdOverride = New Global.System.Data.DataColumn("RelatedProfileIdOverride", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRelatedProfileIdOverride)
            Me.columnListingID = New Global.System.Data.DataColumn("ListingID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnListingID)
            Me.columnPrimaryListingCategory = New Global.System.Data.DataColumn("PrimaryListingCategory", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPrimaryListingCategory)
            Me.columnPrimaryListingSubCategory = New Global.System.Data.DataColumn("PrimaryListingSubCategory", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPrimaryListingSubCategory)
            Me.columnPrimaryListingDescr = New Global.System.Data.DataColumn("PrimaryListingDescr", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPrimaryListingDescr)
            Me.columnPrimaryListingID = New Global.System.Data.DataColumn("PrimaryListingID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPrimaryListingID)
            Me.columnHeader = New Global.System.Data.DataColumn("Header", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHeader)
            Me.columnRotateOrder = New Global.System.Data.DataColumn("RotateOrder", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRotateOrder)
            Me.columnMobileAppListingTypeID = New Global.System.Data.DataColumn("MobileAppListingTypeID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMobileAppListingTypeID)
            Me.columnFacebookURL = New Global.System.Data.DataColumn("FacebookURL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFacebookURL)
            Me.columnProfileID.DefaultValue = CType(0,Integer)
            Me.columnCategoryID.DefaultValue = CType(0,Integer)
            Me.columnSubCategoryID.DefaultValue = CType(0,Integer)
            Me.columnDescr.DefaultValue = ""
            Me.columnShortDescr.DefaultValue = ""
            Me.columnActive.DefaultValue = CType(false,Boolean)
            Me.columnPrimaryListing.DefaultValue = ""
            Me.columnWebsite.DefaultValue = ""
            Me.columnEmail.DefaultValue = ""
            Me.columnExpires.DefaultValue = CType(false,Boolean)
            Me.columnKeywords.DefaultValue = ""
            Me.columnWebListing.DefaultValue = ""
            Me.columnPrintListing.DefaultValue = ""
            Me.columnDirections.DefaultValue = ""
            Me.columnAddress1.DefaultValue = ""
            Me.columnAddress2.DefaultValue = ""
            Me.columnCity.DefaultValue = ""
            Me.columnState.DefaultValue = ""
            Me.columnZip.DefaultValue = ""
            Me.columnZipExt.DefaultValue = ""
            Me.columnSoldBy.DefaultValue = CType(0,Integer)
            Me.columnChangedBy.DefaultValue = ""
            Me.columnWebsiteRedirect.DefaultValue = ""
            Me.columnBusinessLogo.DefaultValue = ""
            Me.columnListingPrefix.DefaultValue = ""
            Me.columnDefaultAppearance.DefaultValue = ""
            Me.columnColorHighLightBox.DefaultValue = ""
            Me.columnColorFont.DefaultValue = ""
            Me.columnColorBorder.DefaultValue = CType(0,Integer)
            Me.columnBorderSize.DefaultValue = ""
            Me.columnFontStyle.DefaultValue = ""
            Me.columnFontSize.DefaultValue = CType(0,Integer)
            Me.columnShowMap.DefaultValue = CType(false,Boolean)
            Me.columnShowAddress.DefaultValue = CType(false,Boolean)
            Me.columnShowPhone.DefaultValue = CType(false,Boolean)
            Me.columnShowFax.DefaultValue = CType(false,Boolean)
            Me.columnShowBusDescr.DefaultValue = CType(false,Boolean)
            Me.columnShowWebsite.DefaultValue = CType(false,Boolean)
            Me.columnShowEmail.DefaultValue = CType(false,Boolean)
            Me.columnLongitude.DefaultValue = ""
            Me.columnLatitude.DefaultValue = ""
            Me.columnMapURL.DefaultValue = ""
            Me.columnListingNotes.DefaultValue = ""
            Me.columnHTMLOverride.DefaultValue = ""
            Me.columnDisplayName.DefaultValue = ""
            Me.columnPhone.DefaultValue = ""
            Me.columnPhone2.DefaultValue = ""
            Me.columnFax.DefaultValue = ""
            Me.columnRep.DefaultValue = ""
            Me.columnOverrideProfileSettings.DefaultValue = ""
            Me.columnOverrideSystemPreferences.DefaultValue = ""
            Me.columnEntityID.DefaultValue = CType(0,Integer)
            Me.columnListingTypeID.DefaultValue = CType(0,Integer)
            Me.columnProductsAndServices.DefaultValue = ""
            Me.columnDetailsListingTypeID.DefaultValue = CType(0,Integer)
            Me.columnRelatedProfileIdOverride.DefaultValue = ""
            Me.columnListingID.DefaultValue = CType(0,Integer)
            Me.columnPrimaryListingCategory.DefaultValue = ""
            Me.columnPrimaryListingSubCategory.DefaultValue = ""
            Me.columnPrimaryListingDescr.DefaultValue = ""
            Me.columnPrimaryListingID.DefaultValue = CType(0,Integer)
            Me.columnHeader.DefaultValue = ""
            Me.columnRotateOrder.DefaultValue = ""
            Me.columnMobileAppListingTypeID.DefaultValue = CType(0,Integer)
            Me.columnFacebookURL.DefaultValue = ""
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ListingRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ListingRow)
        End Function
    End Class

    Partial Public Class ListingRow
        Inherits Global.System.Data.DataRow

        Private tableListing As ListingDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableListing = CType(Me.Table, ListingDataTable)
        End Sub

        Public Property ProfileID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableListing.ProfileIDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ProfileID' in table 'Listing' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableListing.ProfileIDColumn) = value
            End Set
        End Property

        Public Function IsProfileIDNull() As Boolean
            Return Me.IsNull(Me.tableListing.ProfileIDColumn)
        End Function

        Public Sub SetProfileIDNull()
            Me(Me.tableListing.ProfileIDColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property CategoryID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableListing.CategoryIDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CategoryID' in table 'Listing' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableListing.CategoryIDColumn) = value
            End Set
        End Property

        Public Function IsCategoryIDNull() As Boolean
            Return Me.IsNull(Me.tableListing.CategoryIDColumn)
        End Function

        Public Sub SetCategoryIDNull()
            Me(Me.tableListing.CategoryIDColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property SubCategoryID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableListing.SubCategoryIDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SubCategoryID' in table 'Listing' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableListing.SubCategoryIDColumn) = value
            End Set
        End Property

        Public Function IsSubCategoryIDNull() As Boolean
            Return Me.IsNull(Me.tableListing.SubCategoryIDColumn)
        End Function

        Public Sub SetSubCategoryIDNull()
            Me(Me.tableListing.SubCategoryIDColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Descr() As String
            Get
                Try
                    Return CType(Me(Me.tableListing.DescrColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Descr' in table 'Listing' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableListing.DescrColumn) = value
            End Set
        End Property

        Public Function IsDescrNull() As Boolean
            Return Me.IsNull(Me.tableListing.DescrColumn)
        End Function

        Public Sub SetDescrNull()
            Me(Me.tableListing.DescrColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property ShortDescr() As String
            Get
                Try
                    Return CType(Me(Me.tableListing.ShortDescrColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ShortDescr' in table 'Listing' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableListing.ShortDescrColumn) = value
            End Set
        End Property

        Public Function IsShortDescrNull() As Boolean
            Return Me.IsNull(Me.tableListing.ShortDescrColumn)
        End Function

        Public Sub SetShortDescrNull()
            Me(Me.tableListing.ShortDescrColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Active() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableListing.ActiveColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Active' in table 'Listing' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableListing.ActiveColumn) = value
            End Set
        End Property

        Public Function IsActiveNull() As Boolean
            Return Me.IsNull(Me.tableListing.ActiveColumn)
        End Function

        Public Sub SetActiveNull()
            Me(Me.tableListing.ActiveColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property PrimaryListing() As String
            Get
                Try
                    Return CType(Me(Me.tableListing.PrimaryListingColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PrimaryListing' in table 'Listing' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableListing.PrimaryListingColumn) = value
            End Set
        End Property

        Public Function IsPrimaryListingNull() As Boolean
            Return Me.IsNull(Me.tableListing.PrimaryListingColumn)
        End Function

        Public Sub SetPrimaryListingNull()
            Me(Me.tableListing.PrimaryListingColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Website() As String
            Get
                Try
                    Return CType(Me(Me.tableListing.WebsiteColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Website' in table 'Listing' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableListing.WebsiteColumn) = value
            End Set
        End Property

        Public Function IsWebsiteNull() As Boolean
            Return Me.IsNull(Me.tableListing.WebsiteColumn)
        End Function

        Public Sub SetWebsiteNull()
            Me(Me.tableListing.WebsiteColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Email() As String
            Get
                Try
                    Return CType(Me(Me.tableListing.EmailColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Email' in table 'Listing' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableListing.EmailColumn) = value
            End Set
        End Property

        Public Function IsEmailNull() As Boolean
            Return Me.IsNull(Me.tableListing.EmailColumn)
        End Function

        Public Sub SetEmailNull()
            Me(Me.tableListing.EmailColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property DateExpires() As Date
            Get
                Try
                    Return CType(Me(Me.tableListing.DateExpiresColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DateExpires' in table 'Listing' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableListing.DateExpiresColumn) = value
            End Set
        End Property

        Public Function IsDateExpiresNull() As Boolean
            Return Me.IsNull(Me.tableListing.DateExpiresColumn)
        End Function

        Public Sub SetDateExpiresNull()
            Me(Me.tableListing.DateExpiresColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Expires() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableListing.ExpiresColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Expires' in table 'Listing' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableListing.ExpiresColumn) = value
            End Set
        End Property

        Public Function IsExpiresNull() As Boolean
            Return Me.IsNull(Me.tableListing.ExpiresColumn)
        End Function

        Public Sub SetExpiresNull()
            Me(Me.tableListing.ExpiresColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Keywords() As String
            Get
                Try
                    Return CType(Me(Me.tableListing.KeywordsColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Keywords' in table 'Listing' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableListing.KeywordsColumn) = value
            End Set
        End Property

        Public Function IsKeywordsNull() As Boolean
            Return Me.IsNull(Me.tableListing.KeywordsColumn)
        End Function

        Public Sub SetKeywordsNull()
            Me(Me.tableListing.KeywordsColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property WebListing() As String
            Get
                Try
                    Return CType(Me(Me.tableListing.WebListingColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'WebListing' in table 'Listing' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableListing.WebListingColumn) = value
            End Set
        End Property

        Public Function IsWebListingNull() As Boolean
            Return Me.IsNull(Me.tableListing.WebListingColumn)
        End Function

        Public Sub SetWebListingNull()
            Me(Me.tableListing.WebListingColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property PrintListing() As String
            Get
                Try
                    Return CType(Me(Me.tableListing.PrintListingColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PrintListing' in table 'Listing' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableListing.PrintListingColumn) = value
            End Set
        End Property

        Public Function IsPrintListingNull() As Boolean
            Return Me.IsNull(Me.tableListing.PrintListingColumn)
        End Function

        Public Sub SetPrintListingNull()
            Me(Me.tableListing.PrintListingColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Directions() As String
            Get
                Try
                    Return CType(Me(Me.tableListing.DirectionsColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Directions' in table 'Listing' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableListing.DirectionsColumn) = value
            End Set
        End Property

        Public Function IsDirectionsNull() As Boolean
            Return Me.IsNull(Me.tableListing.DirectionsColumn)
        End Function

        Public Sub SetDirectionsNull()
            Me(Me.tableListing.DirectionsColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Address1() As String
            Get
                Try
                    Return CType(Me(Me.tableListing.Address1Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Address1' in table 'Listing' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableListing.Address1Column) = value
            End Set
        End Property

        Public Function IsAddress1Null() As Boolean
            Return Me.IsNull(Me.tableListing.Address1Column)
        End Function

        Public Sub SetAddress1Null()
            Me(Me.tableListing.Address1Column) = Global.System.Convert.DBNull
        End Sub

        Public Property Address2() As String
            Get
                Try
                    Return CType(Me(Me.tableListing.Address2Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Address2' in table 'Listing' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableListing.Address2Column) = value
            End Set
        End Property

        Public Function IsAddress2Null() As Boolean
            Return Me.IsNull(Me.tableListing.Address2Column)
        End Function

        Public Sub SetAddress2Null()
            Me(Me.tableListing.Address2Column) = Global.System.Convert.DBNull
        End Sub

        Public Property City() As String
            Get
                Try
                    Return CType(Me(Me.tableListing.CityColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'City' in table 'Listing' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableListing.CityColumn) = value
            End Set
        End Property

        Public Function IsCityNull() As Boolean
            Return Me.IsNull(Me.tableListing.CityColumn)
        End Function

        Public Sub SetCityNull()
            Me(Me.tableListing.CityColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property State() As String
            Get
                Try
                    Return CType(Me(Me.tableListing.StateColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'State' in table 'Listing' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableListing.StateColumn) = value
            End Set
        End Property

        Public Function IsStateNull() As Boolean
            Return Me.IsNull(Me.tableListing.StateColumn)
        End Function

        Public Sub SetStateNull()
            Me(Me.tableListing.StateColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Zip() As String
            Get
                Try
                    Return CType(Me(Me.tableListing.ZipColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Zip' in table 'Listing' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableListing.ZipColumn) = value
            End Set
        End Property

        Public Function IsZipNull() As Boolean
            Return Me.IsNull(Me.tableListing.ZipColumn)
        End Function

        Public Sub SetZipNull()
            Me(Me.tableListing.ZipColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property ZipExt() As String
            Get
                Try
                    Return CType(Me(Me.tableListing.ZipExtColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ZipExt' in table 'Listing' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableListing.ZipExtColumn) = value
            End Set
        End Property

        Public Function IsZipExtNull() As Boolean
            Return Me.IsNull(Me.tableListing.ZipExtColumn)
        End Function

        Public Sub SetZipExtNull()
            Me(Me.tableListing.ZipExtColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property SoldBy() As Integer
            Get
                Try
                    Return CType(Me(Me.tableListing.SoldByColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SoldBy' in table 'Listing' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableListing.SoldByColumn) = value
            End Set
        End Property

        Public Function IsSoldByNull() As Boolean
            Return Me.IsNull(Me.tableListing.SoldByColumn)
        End Function

        Public Sub SetSoldByNull()
            Me(Me.tableListing.SoldByColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property ChangedBy() As String
            Get
                Try
                    Return CType(Me(Me.tableListing.ChangedByColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ChangedBy' in table 'Listing' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableListing.ChangedByColumn) = value
            End Set
        End Property

        Public Function IsChangedByNull() As Boolean
            Return Me.IsNull(Me.tableListing.ChangedByColumn)
        End Function

        Public Sub SetChangedByNull()
            Me(Me.tableListing.ChangedByColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property DateCreated() As Date
            Get
                Try
                    Return CType(Me(Me.tableListing.DateCreatedColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DateCreated' in table 'Listing' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableListing.DateCreatedColumn) = value
            End Set
        End Property

        Public Function IsDateCreatedNull() As Boolean
            Return Me.IsNull(Me.tableListing.DateCreatedColumn)
        End Function

        Public Sub SetDateCreatedNull()
            Me(Me.tableListing.DateCreatedColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property DateChanged() As Date
            Get
                Try
                    Return CType(Me(Me.tableListing.DateChangedColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DateChanged' in table 'Listing' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableListing.DateChangedColumn) = value
            End Set
        End Property

        Public Function IsDateChangedNull() As Boolean
            Return Me.IsNull(Me.tableListing.DateChangedColumn)
        End Function

        Public Sub SetDateChangedNull()
            Me(Me.tableListing.DateChangedColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property WebsiteRedirect() As String
            Get
                Try
                    Return CType(Me(Me.tableListing.WebsiteRedirectColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'WebsiteRedirect' in table 'Listing' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableListing.WebsiteRedirectColumn) = value
            End Set
        End Property

        Public Function IsWebsiteRedirectNull() As Boolean
            Return Me.IsNull(Me.tableListing.WebsiteRedirectColumn)
        End Function

        Public Sub SetWebsiteRedirectNull()
            Me(Me.tableListing.WebsiteRedirectColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property BusinessLogo() As String
            Get
                Try
                    Return CType(Me(Me.tableListing.BusinessLogoColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BusinessLogo' in table 'Listing' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableListing.BusinessLogoColumn) = value
            End Set
        End Property

        Public Function IsBusinessLogoNull() As Boolean
            Return Me.IsNull(Me.tableListing.BusinessLogoColumn)
        End Function

        Public Sub SetBusinessLogoNull()
            Me(Me.tableListing.BusinessLogoColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property ListingPrefix() As String
            Get
                Try
                    Return CType(Me(Me.tableListing.ListingPrefixColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ListingPrefix' in table 'Listing' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableListing.ListingPrefixColumn) = value
            End Set
        End Property

        Public Function IsListingPrefixNull() As Boolean
            Return Me.IsNull(Me.tableListing.ListingPrefixColumn)
        End Function

        Public Sub SetListingPrefixNull()
            Me(Me.tableListing.ListingPrefixColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property DefaultAppearance() As String
            Get
                Try
                    Return CType(Me(Me.tableListing.DefaultAppearanceColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DefaultAppearance' in table 'Listing' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableListing.DefaultAppearanceColumn) = value
            End Set
        End Property

        Public Function IsDefaultAppearanceNull() As Boolean
            Return Me.IsNull(Me.tableListing.DefaultAppearanceColumn)
        End Function

        Public Sub SetDefaultAppearanceNull()
            Me(Me.tableListing.DefaultAppearanceColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property ColorHighLightBox() As String
            Get
                Try
                    Return CType(Me(Me.tableListing.ColorHighLightBoxColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ColorHighLightBox' in table 'Listing' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableListing.ColorHighLightBoxColumn) = value
            End Set
        End Property

        Public Function IsColorHighLightBoxNull() As Boolean
            Return Me.IsNull(Me.tableListing.ColorHighLightBoxColumn)
        End Function

        Public Sub SetColorHighLightBoxNull()
            Me(Me.tableListing.ColorHighLightBoxColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property ColorFont() As String
            Get
                Try
                    Return CType(Me(Me.tableListing.ColorFontColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ColorFont' in table 'Listing' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableListing.ColorFontColumn) = value
            End Set
        End Property

        Public Function IsColorFontNull() As Boolean
            Return Me.IsNull(Me.tableListing.ColorFontColumn)
        End Function

        Public Sub SetColorFontNull()
            Me(Me.tableListing.ColorFontColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property ColorBorder() As Integer
            Get
                Try
                    Return CType(Me(Me.tableListing.ColorBorderColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ColorBorder' in table 'Listing' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableListing.ColorBorderColumn) = value
            End Set
        End Property

        Public Function IsColorBorderNull() As Boolean
            Return Me.IsNull(Me.tableListing.ColorBorderColumn)
        End Function

        Public Sub SetColorBorderNull()
            Me(Me.tableListing.ColorBorderColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property BorderSize() As String
            Get
                Try
                    Return CType(Me(Me.tableListing.BorderSizeColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BorderSize' in table 'Listing' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableListing.BorderSizeColumn) = value
            End Set
        End Property

        Public Function IsBorderSizeNull() As Boolean
            Return Me.IsNull(Me.tableListing.BorderSizeColumn)
        End Function

        Public Sub SetBorderSizeNull()
            Me(Me.tableListing.BorderSizeColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property FontStyle() As String
            Get
                Try
                    Return CType(Me(Me.tableListing.FontStyleColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FontStyle' in table 'Listing' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableListing.FontStyleColumn) = value
            End Set
        End Property

        Public Function IsFontStyleNull() As Boolean
            Return Me.IsNull(Me.tableListing.FontStyleColumn)
        End Function

        Public Sub SetFontStyleNull()
            Me(Me.tableListing.FontStyleColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property FontSize() As Integer
            Get
                Try
                    Return CType(Me(Me.tableListing.FontSizeColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FontSize' in table 'Listing' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableListing.FontSizeColumn) = value
            End Set
        End Property

        Public Function IsFontSizeNull() As Boolean
            Return Me.IsNull(Me.tableListing.FontSizeColumn)
        End Function

        Public Sub SetFontSizeNull()
            Me(Me.tableListing.FontSizeColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property ShowMap() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableListing.ShowMapColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ShowMap' in table 'Listing' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableListing.ShowMapColumn) = value
            End Set
        End Property

        Public Function IsShowMapNull() As Boolean
            Return Me.IsNull(Me.tableListing.ShowMapColumn)
        End Function

        Public Sub SetShowMapNull()
            Me(Me.tableListing.ShowMapColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property ShowAddress() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableListing.ShowAddressColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ShowAddress' in table 'Listing' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableListing.ShowAddressColumn) = value
            End Set
        End Property

        Public Function IsShowAddressNull() As Boolean
            Return Me.IsNull(Me.tableListing.ShowAddressColumn)
        End Function

        Public Sub SetShowAddressNull()
            Me(Me.tableListing.ShowAddressColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property ShowPhone() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableListing.ShowPhoneColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ShowPhone' in table 'Listing' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableListing.ShowPhoneColumn) = value
            End Set
        End Property

        Public Function IsShowPhoneNull() As Boolean
            Return Me.IsNull(Me.tableListing.ShowPhoneColumn)
        End Function

        Public Sub SetShowPhoneNull()
            Me(Me.tableListing.ShowPhoneColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property ShowFax() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableListing.ShowFaxColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ShowFax' in table 'Listing' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableListing.ShowFaxColumn) = value
            End Set
        End Property

        Public Function IsShowFaxNull() As Boolean
            Return Me.IsNull(Me.tableListing.ShowFaxColumn)
        End Function

        Public Sub SetShowFaxNull()
            Me(Me.tableListing.ShowFaxColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property ShowBusDescr() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableListing.ShowBusDescrColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ShowBusDescr' in table 'Listing' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableListing.ShowBusDescrColumn) = value
            End Set
        End Property

        Public Function IsShowBusDescrNull() As Boolean
            Return Me.IsNull(Me.tableListing.ShowBusDescrColumn)
        End Function

        Public Sub SetShowBusDescrNull()
            Me(Me.tableListing.ShowBusDescrColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property ShowWebsite() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableListing.ShowWebsiteColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ShowWebsite' in table 'Listing' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableListing.ShowWebsiteColumn) = value
            End Set
        End Property

        Public Function IsShowWebsiteNull() As Boolean
            Return Me.IsNull(Me.tableListing.ShowWebsiteColumn)
        End Function

        Public Sub SetShowWebsiteNull()
            Me(Me.tableListing.ShowWebsiteColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property ShowEmail() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableListing.ShowEmailColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ShowEmail' in table 'Listing' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableListing.ShowEmailColumn) = value
            End Set
        End Property

        Public Function IsShowEmailNull() As Boolean
            Return Me.IsNull(Me.tableListing.ShowEmailColumn)
        End Function

        Public Sub SetShowEmailNull()
            Me(Me.tableListing.ShowEmailColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Longitude() As String
            Get
                Try
                    Return CType(Me(Me.tableListing.LongitudeColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Longitude' in table 'Listing' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableListing.LongitudeColumn) = value
            End Set
        End Property

        Public Function IsLongitudeNull() As Boolean
            Return Me.IsNull(Me.tableListing.LongitudeColumn)
        End Function

        Public Sub SetLongitudeNull()
            Me(Me.tableListing.LongitudeColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Latitude() As String
            Get
                Try
                    Return CType(Me(Me.tableListing.LatitudeColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Latitude' in table 'Listing' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableListing.LatitudeColumn) = value
            End Set
        End Property

        Public Function IsLatitudeNull() As Boolean
            Return Me.IsNull(Me.tableListing.LatitudeColumn)
        End Function

        Public Sub SetLatitudeNull()
            Me(Me.tableListing.LatitudeColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property MapURL() As String
            Get
                Try
                    Return CType(Me(Me.tableListing.MapURLColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MapURL' in table 'Listing' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableListing.MapURLColumn) = value
            End Set
        End Property

        Public Function IsMapURLNull() As Boolean
            Return Me.IsNull(Me.tableListing.MapURLColumn)
        End Function

        Public Sub SetMapURLNull()
            Me(Me.tableListing.MapURLColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property ListingNotes() As String
            Get
                Try
                    Return CType(Me(Me.tableListing.ListingNotesColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ListingNotes' in table 'Listing' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableListing.ListingNotesColumn) = value
            End Set
        End Property

        Public Function IsListingNotesNull() As Boolean
            Return Me.IsNull(Me.tableListing.ListingNotesColumn)
        End Function

        Public Sub SetListingNotesNull()
            Me(Me.tableListing.ListingNotesColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property HTMLOverride() As String
            Get
                Try
                    Return CType(Me(Me.tableListing.HTMLOverrideColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HTMLOverride' in table 'Listing' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableListing.HTMLOverrideColumn) = value
            End Set
        End Property

        Public Function IsHTMLOverrideNull() As Boolean
            Return Me.IsNull(Me.tableListing.HTMLOverrideColumn)
        End Function

        Public Sub SetHTMLOverrideNull()
            Me(Me.tableListing.HTMLOverrideColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property DisplayName() As String
            Get
                Try
                    Return CType(Me(Me.tableListing.DisplayNameColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DisplayName' in table 'Listing' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableListing.DisplayNameColumn) = value
            End Set
        End Property

        Public Function IsDisplayNameNull() As Boolean
            Return Me.IsNull(Me.tableListing.DisplayNameColumn)
        End Function

        Public Sub SetDisplayNameNull()
            Me(Me.tableListing.DisplayNameColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Phone() As String
            Get
                Try
                    Return CType(Me(Me.tableListing.PhoneColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Phone' in table 'Listing' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableListing.PhoneColumn) = value
            End Set
        End Property

        Public Function IsPhoneNull() As Boolean
            Return Me.IsNull(Me.tableListing.PhoneColumn)
        End Function

        Public Sub SetPhoneNull()
            Me(Me.tableListing.PhoneColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Phone2() As String
            Get
                Try
                    Return CType(Me(Me.tableListing.Phone2Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Phone2' in table 'Listing' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableListing.Phone2Column) = value
            End Set
        End Property

        Public Function IsPhone2Null() As Boolean
            Return Me.IsNull(Me.tableListing.Phone2Column)
        End Function

        Public Sub SetPhone2Null()
            Me(Me.tableListing.Phone2Column) = Global.System.Convert.DBNull
        End Sub

        Public Property Fax() As String
            Get
                Try
                    Return CType(Me(Me.tableListing.FaxColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Fax' in table 'Listing' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableListing.FaxColumn) = value
            End Set
        End Property

        Public Function IsFaxNull() As Boolean
            Return Me.IsNull(Me.tableListing.FaxColumn)
        End Function

        Public Sub SetFaxNull()
            Me(Me.tableListing.FaxColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Rep() As String
            Get
                Try
                    Return CType(Me(Me.tableListing.RepColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Rep' in table 'Listing' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableListing.RepColumn) = value
            End Set
        End Property

        Public Function IsRepNull() As Boolean
            Return Me.IsNull(Me.tableListing.RepColumn)
        End Function

        Public Sub SetRepNull()
            Me(Me.tableListing.RepColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property OverrideProfileSettings() As String
            Get
                Try
                    Return CType(Me(Me.tableListing.OverrideProfileSettingsColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OverrideProfileSettings' in table 'Listing' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableListing.OverrideProfileSettingsColumn) = value
            End Set
        End Property

        Public Function IsOverrideProfileSettingsNull() As Boolean
            Return Me.IsNull(Me.tableListing.OverrideProfileSettingsColumn)
        End Function

        Public Sub SetOverrideProfileSettingsNull()
            Me(Me.tableListing.OverrideProfileSettingsColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property OverrideSystemPreferences() As String
            Get
                Try
                    Return CType(Me(Me.tableListing.OverrideSystemPreferencesColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OverrideSystemPreferences' in table 'Listing' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableListing.OverrideSystemPreferencesColumn) = value
            End Set
        End Property

        Public Function IsOverrideSystemPreferencesNull() As Boolean
            Return Me.IsNull(Me.tableListing.OverrideSystemPreferencesColumn)
        End Function

        Public Sub SetOverrideSystemPreferencesNull()
            Me(Me.tableListing.OverrideSystemPreferencesColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property EntityID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableListing.EntityIDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EntityID' in table 'Listing' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableListing.EntityIDColumn) = value
            End Set
        End Property

        Public Function IsEntityIDNull() As Boolean
            Return Me.IsNull(Me.tableListing.EntityIDColumn)
        End Function

        Public Sub SetEntityIDNull()
            Me(Me.tableListing.EntityIDColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property ListingTypeID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableListing.ListingTypeIDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ListingTypeID' in table 'Listing' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableListing.ListingTypeIDColumn) = value
            End Set
        End Property

        Public Function IsListingTypeIDNull() As Boolean
            Return Me.IsNull(Me.tableListing.ListingTypeIDColumn)
        End Function

        Public Sub SetListingTypeIDNull()
            Me(Me.tableListing.ListingTypeIDColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property ProductsAndServices() As String
            Get
                Try
                    Return CType(Me(Me.tableListing.ProductsAndServicesColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ProductsAndServices' in table 'Listing' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableListing.ProductsAndServicesColumn) = value
            End Set
        End Property

        Public Function IsProductsAndServicesNull() As Boolean
            Return Me.IsNull(Me.tableListing.ProductsAndServicesColumn)
        End Function

        Public Sub SetProductsAndServicesNull()
            Me(Me.tableListing.ProductsAndServicesColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property DetailsListingTypeID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableListing.DetailsListingTypeIDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DetailsListingTypeID' in table 'Listing' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableListing.DetailsListingTypeIDColumn) = value
            End Set
        End Property

        Public Function IsDetailsListingTypeIDNull() As Boolean
            Return Me.IsNull(Me.tableListing.DetailsListingTypeIDColumn)
        End Function

        Public Sub SetDetailsListingTypeIDNull()
            Me(Me.tableListing.DetailsListingTypeIDColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property RelatedProfileIdOverride() As String
            Get
                Try
                    Return CType(Me(Me.tableListing.RelatedProfileIdOverrideColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RelatedProfileIdOverride' in table 'Listing' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableListing.RelatedProfileIdOverrideColumn) = value
            End Set
        End Property

        Public Function IsRelatedProfileIdOverrideNull() As Boolean
            Return Me.IsNull(Me.tableListing.RelatedProfileIdOverrideColumn)
        End Function

        Public Sub SetRelatedProfileIdOverrideNull()
            Me(Me.tableListing.RelatedProfileIdOverrideColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property ListingID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableListing.ListingIDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ListingID' in table 'Listing' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableListing.ListingIDColumn) = value
            End Set
        End Property

        Public Function IsListingIDNull() As Boolean
            Return Me.IsNull(Me.tableListing.ListingIDColumn)
        End Function

        Public Sub SetListingIDNull()
            Me(Me.tableListing.ListingIDColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property PrimaryListingCategory() As String
            Get
                Try
                    Return CType(Me(Me.tableListing.PrimaryListingCategoryColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PrimaryListingCategory' in table 'Listing' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableListing.PrimaryListingCategoryColumn) = value
            End Set
        End Property

        Public Function IsPrimaryListingCategoryNull() As Boolean
            Return Me.IsNull(Me.tableListing.PrimaryListingCategoryColumn)
        End Function

        Public Sub SetPrimaryListingCategoryNull()
            Me(Me.tableListing.PrimaryListingCategoryColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property PrimaryListingSubCategory() As String
            Get
                Try
                    Return CType(Me(Me.tableListing.PrimaryListingSubCategoryColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PrimaryListingSubCategory' in table 'Listing' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableListing.PrimaryListingSubCategoryColumn) = value
            End Set
        End Property

        Public Function IsPrimaryListingSubCategoryNull() As Boolean
            Return Me.IsNull(Me.tableListing.PrimaryListingSubCategoryColumn)
        End Function

        Public Sub SetPrimaryListingSubCategoryNull()
            Me(Me.tableListing.PrimaryListingSubCategoryColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property PrimaryListingDescr() As String
            Get
                Try
                    Return CType(Me(Me.tableListing.PrimaryListingDescrColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PrimaryListingDescr' in table 'Listing' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableListing.PrimaryListingDescrColumn) = value
            End Set
        End Property

        Public Function IsPrimaryListingDescrNull() As Boolean
            Return Me.IsNull(Me.tableListing.PrimaryListingDescrColumn)
        End Function

        Public Sub SetPrimaryListingDescrNull()
            Me(Me.tableListing.PrimaryListingDescrColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property PrimaryListingID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableListing.PrimaryListingIDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PrimaryListingID' in table 'Listing' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableListing.PrimaryListingIDColumn) = value
            End Set
        End Property

        Public Function IsPrimaryListingIDNull() As Boolean
            Return Me.IsNull(Me.tableListing.PrimaryListingIDColumn)
        End Function

        Public Sub SetPrimaryListingIDNull()
            Me(Me.tableListing.PrimaryListingIDColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Header() As String
            Get
                Try
                    Return CType(Me(Me.tableListing.HeaderColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Header' in table 'Listing' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableListing.HeaderColumn) = value
            End Set
        End Property

        Public Function IsHeaderNull() As Boolean
            Return Me.IsNull(Me.tableListing.HeaderColumn)
        End Function

        Public Sub SetHeaderNull()
            Me(Me.tableListing.HeaderColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property RotateOrder() As String
            Get
                Try
                    Return CType(Me(Me.tableListing.RotateOrderColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RotateOrder' in table 'Listing' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableListing.RotateOrderColumn) = value
            End Set
        End Property

        Public Function IsRotateOrderNull() As Boolean
            Return Me.IsNull(Me.tableListing.RotateOrderColumn)
        End Function

        Public Sub SetRotateOrderNull()
            Me(Me.tableListing.RotateOrderColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property MobileAppListingTypeID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableListing.MobileAppListingTypeIDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MobileAppListingTypeID' in table 'Listing' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableListing.MobileAppListingTypeIDColumn) = value
            End Set
        End Property

        Public Function IsMobileAppListingTypeIDNull() As Boolean
            Return Me.IsNull(Me.tableListing.MobileAppListingTypeIDColumn)
        End Function

        Public Sub SetMobileAppListingTypeIDNull()
            Me(Me.tableListing.MobileAppListingTypeIDColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property FacebookURL() As String
            Get
                Try
                    Return CType(Me(Me.tableListing.FacebookURLColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FacebookURL' in table 'Listing' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableListing.FacebookURLColumn) = value
            End Set
        End Property

        Public Function IsFacebookURLNull() As Boolean
            Return Me.IsNull(Me.tableListing.FacebookURLColumn)
        End Function

        Public Sub SetFacebookURLNull()
            Me(Me.tableListing.FacebookURLColumn) = Global.System.Convert.DBNull
        End Sub

    End Class
End Class
