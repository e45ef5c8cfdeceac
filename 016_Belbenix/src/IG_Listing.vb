' Holds the column values of one Listing row in private fields and writes them to SQL Server by
' building INSERT, UPDATE and DELETE statements as text. String setters store each value already
' wrapped in single quotes with embedded quotes doubled, so the statement builders splice fields
' in directly, while integer fields go in as bare numbers. UpdateListing and InsertListing call
' ClearPrimaryListings first when PrimaryListing is 1, so saving a row flagged primary moves the
' profile's primary mark to it. All methods share one SqlCommand; UpdateListing,
' UpdatePrimaryListings, ClearPrimaryListings and DeleteListing close the shared connection if it
' is open, reopen it, and close it again in Finally. UpdateListingsFromProfileChangeRequests
' copies category and description values from a ProfileHT row onto a profile's current primary and
' secondary listings, inserting either listing when it is absent.
Imports System.Data.SqlClient

''' <summary>
''' Deriving from Component lets a designer container own instances and routes disposal through the
''' components list below.
''' </summary>
Public Class IG_Listing
    Inherits System.ComponentModel.Component

#Region " Component Designer generated code "

    ''' <summary>
    ''' Runs the parameterless constructor first so the command and connection exist, then registers
    ''' the instance with the container so that disposing the container also disposes it.
    ''' </summary>
    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        MyClass.New()

        'Required for Windows.Forms Class Composition Designer support
        Container.Add(Me)
    End Sub

    ''' <summary>
    ''' Builds the SQL objects through InitializeComponent; every field below keeps its declared
    ''' default until a property setter runs.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Component Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    'Component overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Designer-held components are released only on explicit disposal, while the base class
        ' cleanup runs in both cases.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.
    'Do not modify it using the code editor.
    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
    ''' <summary>
    ''' SqlCommand1 is attached to this connection at construction, and the connection takes its
    ''' string from the application instance's ConnectionString. InitializeComponent also sets the
    ''' current thread's culture to en-US, which governs the date text built in
    ''' UpdateListingsFromProfileChangeRequests.
    ''' </summary>
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
        Dim configurationAppSettings As System.Configuration.AppSettingsReader = New System.Configuration.AppSettingsReader
        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection
        '
        'SqlCommand1
        '
        Me.SqlCommand1.Connection = Me.SqlConnection1
        '
        'SqlConnection1
        '
        Me.SqlConnection1.ConnectionString = BelreNo.WC_ApplicationManager.ApplicationInstance.ConnectionString

    End Sub

#End Region

#Region "Class level variable declarations"
    ''' <summary>
    ''' Integer fields default to 0 and are spliced into SQL as bare numbers; a ProfileID left at 0
    ''' makes both save methods return early without touching the database.
    ''' </summary>
    Private mint_ProfileID As Integer = 0
    Private mint_CategoryID As Integer = 0
    Private mint_SubCategoryID As Integer = 0
    Private mint_ListingTypeID As Integer = 0
    Private mint_DetailsListingTypeID As Integer = 0
    ''' <summary>
    ''' String fields hold text already in SQL literal form. The default is two quote characters,
    ''' which the statements emit as an empty string literal rather than NULL, so a column whose
    ''' setter is never called is saved as empty text.
    ''' </summary>
    Private mstr_Website As String = "''"
    Private mstr_Email As String = "''"
    Private mstr_Descr As String = "''"
    Private mint_Expires As Integer = 0
    Private mint_WebListing As Integer = 0
    Private mint_PrintListing As Integer = 0
    Private mint_PrimaryListing As Integer = 0
    Private mint_Active As Integer = 0
    Private mstr_Directions As String = "''"
    Private mstr_Address1 As String = "''"
    Private mstr_Address2 As String = "''"
    Private mstr_City As String = "''"
    Private mstr_State As String = "''"
    Private mstr_Zip As String = "''"
    Private mstr_ZipExt As String = "''"
    Private mint_SoldBy As Integer = 0
    Private mstr_ChangedBy As String = "''"
    ''' <summary>
    ''' Dates are kept as quoted text, so whatever format the caller passes is what SQL Server must
    ''' parse when the statement runs.
    ''' </summary>
    Private mstr_DateCreated As String = "''"
    Private mstr_DateChanged As String = "''"
    Private mstr_URLRedirect As String = "''"
    Private mstr_Keywords As String = "''"
    Private mstr_BusinessLogo As String = "''"
    Private mstr_ListingPrefix As String = "''"
    Private mstr_HighlightBoxColor As String = "''"
    Private mstr_ListingFontColor As String = "''"
    Private mint_ListingBorderSize As Integer = 0
    Private mstr_ListingBorderColor As String = "''"
    Private mstr_ListingFontStyle As String = "''"
    Private mint_ListingFontSize As Integer = 0
    Private mintShowMap As Integer = 0
    Private mstr_Latitude As String = "''"
    Private mstr_Longitude As String = "''"
    Private mstr_MapPage As String = "''"
    Private mstr_ListingNotes As String = "''"
    Private mstr_HTMLOverride As String = "''"
    Private mstr_DateExpires As String = "''"
    Private mint_DefaultAppearance As Integer = 0
    Private mintShowAddress As Integer = 0
    Private mintShowFax As Integer = 0
    Private mintShowPhone As Integer = 0
    Private mintShowBusinessDescription As Integer = 0
    Private mintShowWebURL As Integer = 0
    Private mintShowEmail As Integer = 0
    Private mstr_DisplayName As String = "''"
    Private mstr_Phone As String = "''"
    Private mstr_Fax As String = "''"
    Private mstr_Rep As String = "''"
    Private mstr_Phone2 As String = "''"
    Private mstr_ShortDescr As String = "''"
    Private mstr_ProductsAndServices As String = "''"
    Private mint_OverrideProfileSettings As Integer = 0
    Private mint_OverrideSystemSettings As Integer = 0
    ''' <summary>
    ''' EntityID and RelatedProfileIdOverride are written by both save methods but take part in no
    ''' condition in this class.
    ''' </summary>
    Private mint_EntityID As Integer = 0
    Private mint_RelatedProfileIdOverride As Integer = 0
#End Region
#Region "Properties"

    ''' <summary>
    ''' Must be nonzero before UpdateListing or InsertListing is called; it is also the profile
    ''' whose primary flags ClearPrimaryListings resets when PrimaryListing is 1.
    ''' </summary>
    Public Property ProfileID() As Integer
        Get
            Return mint_ProfileID
        End Get
        Set(ByVal Value As Integer)
            mint_ProfileID = Value
        End Set
    End Property
    Public Property CategoryID() As Integer
        Get
            Return mint_CategoryID
        End Get
        Set(ByVal Value As Integer)
            mint_CategoryID = Value
        End Set
    End Property
    Public Property SubCategoryID() As Integer
        Get
            Return mint_SubCategoryID
        End Get
        Set(ByVal Value As Integer)
            mint_SubCategoryID = Value
        End Set
    End Property
    ''' <summary>
    ''' ListingTypeID and DetailsListingTypeID are concatenated into the SQL by implicit string
    ''' conversion rather than ToString, which yields the same digits.
    ''' </summary>
    Public Property ListingTypeID() As Integer
        Get
            Return mint_ListingTypeID
        End Get
        Set(ByVal Value As Integer)
            mint_ListingTypeID = Value
        End Set
    End Property
    Public Property DetailsListingTypeID() As Integer
        Get
            Return mint_DetailsListingTypeID
        End Get
        Set(ByVal Value As Integer)
            mint_DetailsListingTypeID = Value
        End Set
    End Property
    ''' <summary>
    ''' Each string setter stores the value wrapped in single quotes with every embedded quote
    ''' doubled: setting Joe's stores 'Joe''s'. The getter returns that stored form, so reading a
    ''' property and assigning the result back adds another layer of quoting, giving '''Joe''''s'''.
    ''' </summary>
    Public Property Website() As String
        Get
            Return mstr_Website
        End Get
        Set(ByVal Value As String)
            mstr_Website = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property
    Public Property Email() As String
        Get
            Return mstr_Email
        End Get
        Set(ByVal Value As String)
            mstr_Email = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property
    Public Property Descr() As String
        Get
            Return mstr_Descr
        End Get
        Set(ByVal Value As String)
            mstr_Descr = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property
    Public Property WebListing() As Integer
        Get
            Return mint_WebListing
        End Get
        Set(ByVal Value As Integer)
            mint_WebListing = Value
        End Set
    End Property
    Public Property PrintListing() As Integer
        Get
            Return mint_PrintListing
        End Get
        Set(ByVal Value As Integer)
            mint_PrintListing = Value
        End Set
    End Property
    ''' <summary>
    ''' Only the value 1 triggers ClearPrimaryListings inside the save methods; any other value is
    ''' saved as given, and the other listings of the profile are left alone.
    ''' </summary>
    Public Property PrimaryListing() As Integer
        Get
            Return mint_PrimaryListing
        End Get
        Set(ByVal Value As Integer)
            mint_PrimaryListing = Value
        End Set
    End Property
    Public Property Directions() As String
        Get
            Return mstr_Directions
        End Get
        Set(ByVal Value As String)
            mstr_Directions = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property
    Public Property Address1() As String
        Get
            Return mstr_Address1
        End Get
        Set(ByVal Value As String)
            mstr_Address1 = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property
    Public Property Address2() As String
        Get
            Return mstr_Address2
        End Get
        Set(ByVal Value As String)
            mstr_Address2 = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property
    Public Property City() As String
        Get
            Return mstr_City
        End Get
        Set(ByVal Value As String)
            mstr_City = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property
    Public Property State() As String
        Get
            Return mstr_State
        End Get
        Set(ByVal Value As String)
            mstr_State = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property
    Public Property Zip() As String
        Get
            Return mstr_Zip
        End Get
        Set(ByVal Value As String)
            mstr_Zip = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property
    Public Property ZipExt() As String
        Get
            Return mstr_ZipExt
        End Get
        Set(ByVal Value As String)
            mstr_ZipExt = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property
    Public Property SoldBy() As Integer
        Get
            Return mint_SoldBy
        End Get
        Set(ByVal Value As Integer)
            mint_SoldBy = Value
        End Set
    End Property
    Public Property ChangedBy() As String
        Get
            Return mstr_ChangedBy
        End Get
        Set(ByVal Value As String)
            mstr_ChangedBy = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property
    ''' <summary>
    ''' DateCreated is written only by InsertListing; UpdateListing leaves the stored creation value
    ''' as it was.
    ''' </summary>
    Public Property DateCreated() As String
        Get
            Return mstr_DateCreated
        End Get
        Set(ByVal Value As String)
            mstr_DateCreated = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property
    Public Property DateChanged() As String
        Get
            Return mstr_DateChanged
        End Get
        Set(ByVal Value As String)
            mstr_DateChanged = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property
    ''' <summary>
    ''' Saved to the WebsiteRedirect column.
    ''' </summary>
    Public Property URLRedirect() As String
        Get
            Return mstr_URLRedirect
        End Get
        Set(ByVal Value As String)
            mstr_URLRedirect = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property
    Public Property BusinessLogo() As String
        Get
            Return mstr_BusinessLogo
        End Get
        Set(ByVal Value As String)
            mstr_BusinessLogo = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property
    Public Property ListingPrefix() As String
        Get
            Return mstr_ListingPrefix
        End Get
        Set(ByVal Value As String)
            mstr_ListingPrefix = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property
    ''' <summary>
    ''' Saved to ColorHighlightBox; ListingFontColor and ListingBorderColor below go to ColorFont
    ''' and ColorBorder.
    ''' </summary>
    Public Property HighLightBoxColor() As String
        Get
            Return mstr_HighlightBoxColor
        End Get
        Set(ByVal Value As String)
            mstr_HighlightBoxColor = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property
    Public Property ListingFontColor() As String
        Get
            Return mstr_ListingFontColor
        End Get
        Set(ByVal Value As String)
            mstr_ListingFontColor = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property
    Public Property ListingFontSize() As Integer
        Get
            Return mint_ListingFontSize
        End Get
        Set(ByVal Value As Integer)
            mint_ListingFontSize = Value
        End Set
    End Property
    Public Property ListingFontStyle() As String
        Get
            Return mstr_ListingFontStyle
        End Get
        Set(ByVal Value As String)
            mstr_ListingFontStyle = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property
    Public Property ListingBorderColor() As String
        Get
            Return mstr_ListingBorderColor
        End Get
        Set(ByVal Value As String)
            mstr_ListingBorderColor = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property
    Public Property ListingBorderSize() As Integer
        Get
            Return mint_ListingBorderSize
        End Get
        Set(ByVal Value As Integer)
            mint_ListingBorderSize = Value
        End Set
    End Property
    Public Property ShowMap() As Integer
        Get
            Return mintShowMap
        End Get
        Set(ByVal Value As Integer)
            mintShowMap = Value
        End Set
    End Property
    ''' <summary>
    ''' Saved to the Latitude column; Longitude below goes to the Longitude column.
    ''' </summary>
    Public Property Latituide() As String
        Get
            Return mstr_Latitude
        End Get
        Set(ByVal Value As String)
            mstr_Latitude = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property
    Public Property Longitude() As String
        Get
            Return mstr_Longitude
        End Get
        Set(ByVal Value As String)
            mstr_Longitude = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property
    ''' <summary>
    ''' Saved to the MapURL column.
    ''' </summary>
    Public Property MapPage() As String
        Get
            Return mstr_MapPage
        End Get
        Set(ByVal Value As String)
            mstr_MapPage = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property
    Public Property ListingNotes() As String
        Get
            Return mstr_ListingNotes
        End Get
        Set(ByVal Value As String)
            mstr_ListingNotes = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property
    Public Property Keywords() As String
        Get
            Return mstr_Keywords
        End Get
        Set(ByVal Value As String)
            mstr_Keywords = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property
    Public Property HTMLOverride() As String
        Get
            Return mstr_HTMLOverride
        End Get
        Set(ByVal Value As String)
            mstr_HTMLOverride = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property
    Public Property Active() As Integer
        Get
            Return mint_Active
        End Get
        Set(ByVal Value As Integer)
            mint_Active = Value
        End Set
    End Property
    ''' <summary>
    ''' Expires and DateExpires together decide whether UpdateListingsFromProfileChangeRequests
    ''' treats a listing as current: Expires 0 always qualifies, and Expires 1 qualifies only while
    ''' DateExpires is later than today.
    ''' </summary>
    Public Property Expires() As Integer
        Get
            Return mint_Expires
        End Get
        Set(ByVal Value As Integer)
            mint_Expires = Value
        End Set
    End Property
    Public Property DateExpires() As String
        Get
            Return mstr_DateExpires
        End Get
        Set(ByVal Value As String)
            mstr_DateExpires = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property
    ''' <summary>
    ''' Written as a number by both save methods. The ShowAddress, ShowFax, ShowPhone and ShowEmail
    ''' flags below are saved to columns of the same names.
    ''' </summary>
    Public Property DefaultAppearance As Integer
        Get
            Return mint_DefaultAppearance
        End Get
        Set(value As Integer)
            mint_DefaultAppearance = value
        End Set
    End Property
    Public Property ShowAddress As Integer
        Get
            Return mintShowAddress
        End Get
        Set(value As Integer)
            mintShowAddress = value
        End Set
    End Property
    Public Property ShowFax As Integer
        Get
            Return mintShowFax
        End Get
        Set(value As Integer)
            mintShowFax = value
        End Set
    End Property
    Public Property ShowPhone As Integer
        Get
            Return mintShowPhone
        End Get
        Set(value As Integer)
            mintShowPhone = value
        End Set
    End Property
    ''' <summary>
    ''' Saved to ShowBusDescr; ShowWebURL below goes to ShowWebsite.
    ''' </summary>
    Public Property ShowBusinessDescription As Integer
        Get
            Return mintShowBusinessDescription
        End Get
        Set(value As Integer)
            mintShowBusinessDescription = value
        End Set
    End Property
    Public Property ShowWebURL As Integer
        Get
            Return mintShowWebURL
        End Get
        Set(value As Integer)
            mintShowWebURL = value
        End Set
    End Property
    Public Property ShowEmail As Integer
        Get
            Return mintShowEmail
        End Get
        Set(value As Integer)
            mintShowEmail = value
        End Set
    End Property
    Public Property DisplayName As String
        Get
            Return mstr_DisplayName
        End Get
        Set(value As String)
            mstr_DisplayName = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property
    Public Property Phone As String
        Get
            Return mstr_Phone
        End Get
        Set(value As String)
            mstr_Phone = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property
    Public Property Phone2 As String
        Get
            Return mstr_Phone2
        End Get
        Set(value As String)
            mstr_Phone2 = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property
    Public Property ShortDescr As String
        Get
            Return mstr_ShortDescr
        End Get
        Set(value As String)
            mstr_ShortDescr = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property
    Public Property ProductsAndServices As String
        Get
            Return mstr_ProductsAndServices
        End Get
        Set(value As String)
            mstr_ProductsAndServices = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property
    Public Property Fax As String
        Get
            Return mstr_Fax
        End Get
        Set(value As String)
            mstr_Fax = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property
    Public Property Rep As String
        Get
            Return mstr_Rep
        End Get
        Set(value As String)
            mstr_Rep = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property
    ''' <summary>
    ''' Saved under the same column name, whereas OverrideSystemSettings below is renamed on its way
    ''' to the table.
    ''' </summary>
    Public Property OverrideProfileSettings As Integer
        Get
            Return mint_OverrideProfileSettings
        End Get
        Set(value As Integer)
            mint_OverrideProfileSettings = value
        End Set
    End Property
    ''' <summary>
    ''' Saved to the OverrideSystemPreferences column.
    ''' </summary>
    Public Property OverrideSystemSettings As Integer
        Get
            Return mint_OverrideSystemSettings
        End Get
        Set(value As Integer)
            mint_OverrideSystemSettings = value
        End Set
    End Property

    Public Property EntityID As Integer
        Get
            Return mint_EntityID
        End Get
        Set(value As Integer)
            mint_EntityID = value
        End Set
    End Property

    Public Property RelatedProfileIdOverride As Integer
        Get
            Return mint_RelatedProfileIdOverride
        End Get
        Set(value As Integer)
            mint_RelatedProfileIdOverride = value
        End Set
    End Property



#End Region

#Region "Listing Methods"

    ''' <summary>
    ''' Overwrites every listed column of the row with the given ListingID from the current field
    ''' values, so fields never set are written as 0 or empty text rather than kept. It returns a
    ''' status string instead of throwing: the ProfileID message, the database error text, or
    ''' Listing Saved. The primary reset runs as its own statement before the update, and its result
    ''' message is discarded.
    ''' </summary>
    Function UpdateListing(ByVal iListingID As Integer) As String
        Dim str_SQL As String
        ' Checked before any database work, so an unset profile changes nothing.
        If mint_ProfileID = 0 Then
            Return "Must have a valid profileID"
        End If
        ' Clearing all primary flags of the profile before the update lets the row being saved,
        ' whose ProfileID the update also sets, end up as that profile's sole primary listing.
        If mint_PrimaryListing = 1 Then
            'reset the old primary listing here
            ClearPrimaryListings(mint_ProfileID)
        End If
        ' String fields are concatenated without added quotes because their setters already
        ' produced literals. A ListingID that matches no row updates nothing and still returns
        ' Listing Saved, because the affected-row count is not checked.
        str_SQL = "Update Listing set ProfileID = " & mint_ProfileID.ToString & " , CategoryID = " & mint_CategoryID.ToString & " , SubcategoryID= " & mint_SubCategoryID _
                & " , Website = " & mstr_Website & " , Email = " & mstr_Email & " , Descr = " & mstr_Descr & ", DateExpires = " & mstr_DateExpires _
                & ", Expires = " & mint_Expires.ToString & ", Keywords = " & mstr_Keywords & " , WebListing = " & mint_WebListing.ToString & " , PrintListing = " & mint_PrintListing.ToString _
                & " , PrimaryListing = " & mint_PrimaryListing.ToString & " , Active = " & mint_Active.ToString & " , Directions = " & mstr_Directions & " , Address1 = " & mstr_Address1 & " , Address2 = " & mstr_Address2 _
                & " , City = " & mstr_City & " , State = " & mstr_State & " , Zip = " & mstr_Zip & " , ZipExt = " & mstr_ZipExt & " , SoldBy = " & mint_SoldBy.ToString _
                & " , ChangedBy = " & mstr_ChangedBy & " , DateChanged = " & mstr_DateChanged & ", WebsiteRedirect = " & mstr_URLRedirect & ", BusinessLogo = " & mstr_BusinessLogo & ", ListingPrefix = " & mstr_ListingPrefix _
                & ", DefaultAppearance = " & mint_DefaultAppearance.ToString & ", ColorHighlightBox = " & mstr_HighlightBoxColor & ", ColorFont = " & mstr_ListingFontColor _
                & ", ColorBorder = " & mstr_ListingBorderColor & ", BorderSize= " & mint_ListingBorderSize.ToString & ", FontStyle = " & mstr_ListingFontStyle & ", FontSize = " & mint_ListingFontSize _
                & ",ShowMap = " & mintShowMap & ",ShowAddress = " & mintShowAddress.ToString & ",ShowPhone =" & mintShowPhone.ToString & ",ShowFax = " & mintShowFax & ",ShowBusDescr = " & mintShowBusinessDescription.ToString _
                & ",ShowWebsite = " & mintShowWebURL.ToString & ",ShowEmail = " & mintShowEmail.ToString & ", Longitude = " & mstr_Longitude & ", Latitude = " & mstr_Latitude _
                & ", MapURL = " & mstr_MapPage & ", ListingNotes = " & mstr_ListingNotes & ", HTMLOverride = " & mstr_HTMLOverride _
                & ", DisplayName = " & mstr_DisplayName & ", Phone = " & mstr_Phone & ", Phone2 = " & mstr_Phone2 & ", Fax = " & mstr_Fax & ", Rep = " & mstr_Rep _
                & ", OverrideProfileSettings = " & mint_OverrideProfileSettings.ToString & ", OverrideSystemPreferences = " & mint_OverrideSystemSettings.ToString & ", EntityID = " & mint_EntityID.ToString & ", ListingTypeID = " & mint_ListingTypeID & ", ShortDescr = " & mstr_ShortDescr & ", ProductsAndServices = " & mstr_ProductsAndServices _
                & ", DetailsListingTypeID = " & mint_DetailsListingTypeID & ", RelatedProfileIdOverride = " & mint_RelatedProfileIdOverride _
                & " WHERE ListingID = " & iListingID.ToString
        '++++++++++++++++++++++++++++++++++++++
        Try
            'run the  SQL statmemt
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()

            SqlCommand1.CommandText = str_SQL
            ' The connection is shared by every method of the instance, so it is closed first if
            ' still open; Open raises an exception on a connection that is already open.
            SqlConnection1.Open()
            SqlCommand1.ExecuteNonQuery()
            Return "Listing Saved"

        Catch exc As Exception
            ' The error text is returned as the result, so callers must compare the string with
            ' Listing Saved to detect a failure.
            Return exc.Message.ToString
        Finally
            ' Closes the shared connection whether the update succeeded or failed.
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
        End Try
    End Function

    ''' <summary>
    ''' Adds a new Listing row from the current field values, optionally inside a caller's
    ''' transaction. Unlike UpdateListing, it rethrows database errors and returns Listing Saved
    ''' only on success; the ProfileID check still returns a message string. DateCreated is included
    ''' here, unlike in the update.
    ''' </summary>
    Function InsertListing(Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, _
                            Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing) As String

        If mint_ProfileID = 0 Then
            Return "Must have a valid profileID"
        End If
        ' In a fresh instance this reset runs on SqlConnection1 before the transaction objects are
        ' attached below, so the caller's transaction does not cover it.
        If mint_PrimaryListing = 1 Then
            'reset the old primary listing here
            ClearPrimaryListings(mint_ProfileID)
        End If
        ' The column list and the VALUES list are positional: ProfileID comes first and
        ' RelatedProfileIdOverride last in both, so adding a column means inserting its field at
        ' the matching position in each list.
        Dim str_SQL As String = "INSERT INTO Listing(ProfileID, CategoryID, SubcategoryID, Website, Email, Descr, DateExpires, Expires, Keywords, WebListing, PrintListing, PrimaryListing, Active, Directions, Address1, Address2, City, State, Zip, ZipExt, SoldBy, ChangedBy, DateCreated, DateChanged, WebsiteRedirect, BusinessLogo, ListingPrefix, DefaultAppearance, ColorHighLightBox, ColorFont, ColorBorder, BorderSize, FontStyle, FontSize,ShowMap,ShowAddress,ShowPhone,ShowFax,ShowBusDescr,ShowWebsite,ShowEmail, Longitude, Latitude, MapURL, ListingNotes, HTMLOverride, DisplayName, Phone, Phone2, Fax, Rep, OverrideProfileSettings, OverrideSystemPreferences, EntityID, ListingTypeID, ShortDescr, ProductsAndServices, DetailsListingTypeID, RelatedProfileIdOverride)VALUES(" _
                      & mint_ProfileID.ToString & ", " & mint_CategoryID.ToString & ", " & mint_SubCategoryID.ToString & ", " & mstr_Website & ", " & mstr_Email & ", " & mstr_Descr & ", " & mstr_DateExpires _
                      & ", " & mint_Expires.ToString & ", " & mstr_Keywords & ", " & mint_WebListing.ToString & ", " & mint_PrintListing.ToString & ", " & mint_PrimaryListing.ToString & ", " & mint_Active.ToString & ", " _
                      & mstr_Directions & ", " & mstr_Address1 & ", " & mstr_Address2 & ", " & mstr_City & ", " & mstr_State & ", " & mstr_Zip & ", " & mstr_ZipExt & ", " & mint_SoldBy.ToString & ", " & mstr_ChangedBy & ", " & mstr_DateCreated & ", " & mstr_DateChanged _
                      & ", " & mstr_URLRedirect & ", " & mstr_BusinessLogo & ", " & mstr_ListingPrefix & ", " & mint_DefaultAppearance & ", " & mstr_HighlightBoxColor & ", " & mstr_ListingFontColor & ", " & mstr_ListingBorderColor _
                      & ", " & mint_ListingBorderSize.ToString & ", " & mstr_ListingFontStyle & ", " & mint_ListingFontSize & ", " & mintShowMap.ToString & ", " & mintShowAddress.ToString & ", " & mintShowPhone.ToString & ", " & mintShowFax.ToString & ", " & mintShowBusinessDescription.ToString & ", " & mintShowWebURL.ToString & ", " & mintShowEmail.ToString _
                      & ", " & mstr_Longitude & ", " & mstr_Latitude & ", " & mstr_MapPage & ", " & mstr_ListingNotes & ", " & mstr_HTMLOverride & ", " & mstr_DisplayName & ", " & mstr_Phone & ", " & mstr_Phone2 & ", " & mstr_Fax & ", " & mstr_Rep & ", " & mint_OverrideProfileSettings.ToString & ", " & mint_OverrideSystemSettings.ToString _
                      & ", " & mint_EntityID.ToString & ", " & mint_ListingTypeID & ", " & mstr_ShortDescr & ", " & mstr_ProductsAndServices & ", " & mint_DetailsListingTypeID & ", " & mint_RelatedProfileIdOverride & ")"
        '++++++++++++++++++++++++++++++++++++++
        Try
            SqlCommand1.CommandText = str_SQL
            'In case it is part of a transaction
            If TransactionConnection Is Nothing Then
                'run the  SQL statmemt
                If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
                ' Without a transaction, the shared connection is closed if open and then
                ' reopened, as in the other methods.
                SqlConnection1.Open()
            Else
                'Part of a transaction so use the Connection and Transaction passed in
                SqlCommand1.Connection = TransactionConnection
                ' These assignments stay on SqlCommand1 after the call, so later methods of this
                ' instance run the command on the passed connection and transaction. The passed
                ' connection must already be open, because it is never opened or closed here.
                SqlCommand1.Transaction = TransactionObject
            End If
            SqlCommand1.ExecuteNonQuery()
            Return "Listing Saved"
        Catch exc As Exception
            ' Rethrowing passes the error to the caller, which can then roll back its transaction.
            Throw exc
        Finally
            ' Only SqlConnection1 is closed; a passed transaction connection is left open for its
            ' owner.
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Sends two UPDATE statements in one command text: one sets PrimaryListing to 0 for every
    ''' listing of the profile, and the other sets it to 1 for the given listing. Errors come back
    ''' as the returned message rather than as an exception.
    ''' </summary>
    Function UpdatePrimaryListings(ByVal iProfileID As Integer, ByVal iListingID As Integer) As String
        'Will reset all other listings for a profile and set a new primary listing
        Dim str_SQL_Off As String = "Update Listing Set PrimaryListing = 0 Where ProfileID = " & iProfileID.ToString
        Dim str_SQL_ON As String = "Update Listing Set PrimaryListing = 1 Where ListingID = " & iListingID.ToString

        Try
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
            SqlCommand1.CommandText = str_SQL_Off & str_SQL_ON
            SqlConnection1.Open()
            SqlCommand1.ExecuteNonQuery()
            Return "Listing Saved"

        Catch exc As Exception
            Return exc.Message.ToString
        Finally
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
        End Try
    End Function

    ''' <summary>
    ''' Sets PrimaryListing to 0 on every listing of the profile and returns Listing Saved, or the
    ''' error text on failure. UpdateListing and InsertListing call it before saving a row flagged
    ''' primary and ignore its result. A profile with no listings affects no rows and still reports
    ''' Listing Saved.
    ''' </summary>
    Function ClearPrimaryListings(ByVal iProfileID As Integer) As String
        'Will reset the primary flag on all listings for a profile
        Dim str_SQL_Off As String = "Update Listing Set PrimaryListing = 0 Where ProfileID = " & iProfileID.ToString
        Try
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
            SqlCommand1.CommandText = str_SQL_Off
            SqlConnection1.Open()
            SqlCommand1.ExecuteNonQuery()
            Return "Listing Saved"

        Catch exc As Exception
            Return exc.Message.ToString
        Finally
            ' Leaves the shared connection closed for the save method that called this one, which
            ' then reopens it for its own statement.
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
        End Try
    End Function

    ''' <summary>
    ''' Removes the Listing row with the given ID and returns Listing Deleted. Errors are rethrown,
    ''' and an ID matching no row deletes nothing yet still returns Listing Deleted.
    ''' </summary>
    Function DeleteListing(ByVal iListingID As Integer) As String
        Dim str_SQL As String 'this is the SQL statment 

        str_SQL = "DELETE FROM Listing WHERE ListingID = " & iListingID.ToString
        SqlCommand1.CommandText = str_SQL

        'run the  SQL statmemt
        Try
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
            SqlConnection1.Open()
            SqlCommand1.ExecuteNonQuery()
            Return "Listing Deleted"
        Catch exc As Exception
            Throw exc
        Finally
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
        End Try
    End Function

    ''' <summary>
    ''' Applies the category, subcategory, description and short description held in one ProfileHT
    ''' row to a profile's listings. The primary set goes to the profile's current primary listing
    ''' and the secondary set to its current non-primary listing, creating either listing when none
    ''' exists. A category ID of 0 in ProfileHT leaves that side untouched. Errors are rethrown, and
    ''' success returns Categorys Updated.
    ''' </summary>
    Public Function UpdateListingsFromProfileChangeRequests(ByVal iProfileID As Integer, ByVal iProfileHTID As Integer, ByVal TransactionConnection As SqlClient.SqlConnection, ByVal TransactionObject As SqlClient.SqlTransaction) As String
        Try
            ' The IDs stay 0 when no matching listing is found, which selects the insert branch
            ' below.
            Dim int_PrimaryListingID As Integer = 0
            Dim int_SecondaryListingID As Integer = 0
            ' Picks the lowest-ID listing of the profile that is primary, active, and either
            ' non-expiring or expiring after today. The date comes from ToShortDateString under
            ' the thread culture, which InitializeComponent set to en-US, giving month/day/year
            ' text.
            SqlCommand1.CommandText = "Select Top 1 ListingID from listing Where PrimaryListing = 1 AND Active = 1 And (Expires = 0 or (Expires = 1 And DateExpires > '" & Date.Today.ToShortDateString & "')) AND ProfileID =" & iProfileID.ToString & " Order By ListingID ASC"
            SqlConnection1.Open()
            Dim dr = SqlCommand1.ExecuteReader
            ' Top 1 yields at most one row, so the loop assigns at most once.
            While dr.Read
                int_PrimaryListingID = dr.GetInt32(0)
            End While
            dr.Close()
            SqlConnection1.Close()
            ' The same filter with PrimaryListing = 0 finds the lowest-ID current secondary
            ' listing.
            SqlCommand1.CommandText = "Select Top 1 ListingID from listing Where PrimaryListing = 0 AND Active = 1 And (Expires = 0 or (Expires = 1 And DateExpires > '" & Date.Today.ToShortDateString & "')) AND ProfileID =" & iProfileID.ToString & " Order By ListingID ASC"
            SqlConnection1.Open()
            Dim dr1 = SqlCommand1.ExecuteReader
            While dr1.Read
                int_SecondaryListingID = dr1.GetInt32(0)
            End While
            dr1.Close()
            SqlConnection1.Close()
            Dim int_PrimaryListingCategoryID As Integer = 0
            Dim int_PrimaryListingSubCategoryID As Integer = 0
            Dim int_SecondaryListingCategoryID As Integer = 0
            Dim int_secondaryListingSubCatID As Integer = 0
            Dim str_PrimaryListingDescr As String = ""
            Dim str_secondaryListingDescr As String = ""
            Dim str_PrimaryListingShortDescr As String = ""
            Dim str_secondaryListingShortDescr As String = ""
            ' The column ordinals read below follow this select list, so reordering it means
            ' changing the GetInt32 and GetString indexes too.
            SqlCommand1.CommandText = "Select PrimaryListingCategoryID, SecondaryListingCategoryID, PrimaryListingSubCategoryID, SecondaryListingSubCategoryID, PrimaryListingDescr, SecondaryListingDescr, PrimaryListingShortDescr, SecondaryListingShortDescr From ProfileHT Where ProfileHTID = " & iProfileHTID.ToString
            ' From here on the command runs on the caller's connection and transaction, so the
            ' ProfileHT read and every listing write below belong to that transaction, while the
            ' two lookups above ran before the switch. The assignment stays on SqlCommand1 after
            ' the method returns.
            SqlCommand1.Transaction = TransactionObject
            SqlCommand1.Connection = TransactionConnection
            SqlConnection1.Open()
            Dim dr2 = SqlCommand1.ExecuteReader
            ' If no ProfileHT row matches, all values keep their 0 and empty defaults, and no
            ' listing is updated or inserted.
            While dr2.Read
                'Eventually this needs to change if we ever do a webdealer site.
                int_PrimaryListingCategoryID = dr2.GetInt32(0)
                ' Ordinals 0 and 2 are the primary category and subcategory, and 1 and 3 are the
                ' secondary ones, matching the select list order.
                int_PrimaryListingSubCategoryID = dr2.GetInt32(2)
                int_SecondaryListingCategoryID = dr2.GetInt32(1)
                int_secondaryListingSubCatID = dr2.GetInt32(3)
                ' Descriptions are quoted the same way the property setters quote, so they can be
                ' spliced into the statements below. A NULL in any read column makes its Get call
                ' throw, ending the method before any listing is written.
                str_PrimaryListingDescr = "'" & Replace(dr2.GetString(4), "'", "''") & "'"
                str_PrimaryListingShortDescr = "'" & Replace(dr2.GetString(6), "'", "''") & "'"
                str_secondaryListingDescr = "'" & Replace(dr2.GetString(5), "'", "''") & "'"
                str_secondaryListingShortDescr = "'" & Replace(dr2.GetString(7), "'", "''") & "'"
            End While
            dr2.Close()
            SqlConnection1.Close()
            ' Worked case: a profile with current primary listing 42 and no current secondary,
            ' plus a ProfileHT row with primary category 7 and secondary category 9, gets listing
            ' 42 updated to category 7 and a new non-primary listing inserted with category 9.
            If int_PrimaryListingID > 0 Then
                If int_PrimaryListingCategoryID > 0 Then
                    SqlCommand1.CommandText = "Update Listing Set CategoryID = " & int_PrimaryListingCategoryID.ToString & ",SubCategoryID = " & int_PrimaryListingSubCategoryID.ToString _
                    & ", Descr = " & str_PrimaryListingDescr & ", ShortDescr = " & str_PrimaryListingShortDescr & " Where ListingID = " & int_PrimaryListingID.ToString
                    SqlConnection1.Open()
                    SqlCommand1.ExecuteNonQuery()
                    SqlConnection1.Close()
                End If
            Else
                'insert the Primary Listing
                If int_PrimaryListingCategoryID > 0 Then
                    ' A new primary listing gets only these seven columns, with Active 1 and
                    ' PrimaryListing 1, and every other column falls to the table's defaults.
                    ' Other primary flags are not cleared first; this branch runs only when no
                    ' active, unexpired primary listing was found.
                    SqlCommand1.CommandText = "Insert Into Listing(ProfileID, CategoryID, SubCategoryID, Descr, ShortDescr, Active, PrimaryListing)" _
                     & "Values(" & iProfileID.ToString & ", " & int_PrimaryListingCategoryID.ToString & ", " & int_PrimaryListingSubCategoryID.ToString _
                     & ", " & str_PrimaryListingDescr & ", " & str_PrimaryListingShortDescr & ",1, 1)"
                    SqlConnection1.Open()
                    SqlCommand1.ExecuteNonQuery()
                    SqlConnection1.Close()
                End If
            End If
            'Secondary Category
            If int_SecondaryListingID > 0 Then
                If int_SecondaryListingCategoryID > 0 Then
                    ' Updates only the category, subcategory, description and short description of
                    ' the current secondary listing.
                    SqlCommand1.CommandText = "Update Listing Set CategoryID = " & int_SecondaryListingCategoryID.ToString & ",SubCategoryID = " & int_secondaryListingSubCatID.ToString _
                    & ", Descr = " & str_secondaryListingDescr & ", ShortDescr = " & str_secondaryListingShortDescr & " Where ListingID = " & int_SecondaryListingID.ToString
                    SqlConnection1.Open()
                    SqlCommand1.ExecuteNonQuery()
                    SqlConnection1.Close()
                End If
            Else
                ' A new secondary listing is inserted as active with PrimaryListing 0 and the
                ' secondary values.
                If int_SecondaryListingCategoryID > 0 Then
                    'insert the Secondary Listing
                    SqlCommand1.CommandText = "Insert Into Listing(ProfileID, CategoryID, SubCategoryID, Descr, ShortDescr, Active, PrimaryListing)" _
                     & "Values(" & iProfileID.ToString & ", " & int_SecondaryListingCategoryID.ToString & ", " & int_secondaryListingSubCatID.ToString _
                     & ", " & str_secondaryListingDescr & ", " & str_secondaryListingShortDescr & ",1, 0)"
                    SqlConnection1.Open()
                    SqlCommand1.ExecuteNonQuery()
                    SqlConnection1.Close()
                End If
            End If
            Return "Categorys Updated"

        Catch exc As Exception
            Throw exc
        Finally
            ' Only SqlConnection1 is closed here; the caller's transaction connection stays open
            ' for its commit or rollback.
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try

    End Function

#End Region

End Class
