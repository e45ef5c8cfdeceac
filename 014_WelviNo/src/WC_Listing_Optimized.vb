' Defines a flat listing record that Newtonsoft.Json writes to and reads from JSON. It holds
' address, contact, category, link and display values plus nested lists of coupon, affiliation,
' social media, related party, custom field and address records. Most properties carry a
' JsonProperty attribute whose key equals the property name, so renaming one of those leaves its
' JSON key unchanged. Scalars start at empty, zero or fixed defaults and the lists start empty.
Imports Newtonsoft.Json

Public Class WC_Listing_Optimized
    Inherits WC_DataStructureBase

    ''' <summary>
    ''' These two lack a JsonProperty attribute, so their JSON keys follow the property names and
    ''' change if the properties are renamed.
    ''' </summary>
    Property ListingID As Integer = 0
    Property ProfileID As Integer = 0
    <JsonProperty("DBAName")>
    Property DBAName As String = ""

    <JsonProperty("DisplayName")>
    Property DisplayName As String = ""

    <JsonProperty("DisplayURLName")>
    Property DisplayURLName As String = ""

    <JsonProperty("AddressLine1")>
    Property AddressLine1 As String = ""

    <JsonProperty("AddressLine2")>
    Property AddressLine2 As String = ""

    <JsonProperty("City")>
    Property City As String = ""

    <JsonProperty("State")>
    Property State As String = ""

    <JsonProperty("Zip")>
    Property Zip As String = ""

    <JsonProperty("ZipExt")>
    Property ZipExt As String = ""

    <JsonProperty("Country")>
    Property Country As String = ""

    <JsonProperty("WorkPhone")>
    Property WorkPhone As String = ""

    <JsonProperty("HomePhone")>
    Property HomePhone As String = ""

    <JsonProperty("Fax")>
    Property Fax As String = ""

    <JsonProperty("Email")>
    Property Email As String = ""

    <JsonProperty("Website")>
    Property Website As String = ""

    <JsonProperty("Descr")>
    Property Descr As String = ""

    <JsonProperty("ShortDescr")>
    Property ShortDescr As String = ""

    <JsonProperty("ProductsAndServices")>
    Property ProductsAndServices As String = ""

    <JsonProperty("MC_ProfileID")>
    Property MC_ProfileID As Integer = 0

    <JsonProperty("MC_Name")>
    Property MC_Name As String = ""

    <JsonProperty("MC_UseProfileIdForLink")>
    Property MC_UseProfileIdForLink As Boolean = False

    <JsonProperty("MC_EncryptedProfileID")>
    Property MC_EncryptedProfileID As String = ""

    <JsonProperty("MC_Email")>
    Property MC_Email As String = ""

    <JsonProperty("StandardCategory")>
    Property StandardCategory As String = ""

    <JsonProperty("StandardCategoryID")>
    Property StandardCategoryID As Integer = 0

    <JsonProperty("StandardCategoryDescr")>
    Property StandardCategoryDescr As String = ""

    <JsonProperty("Category")>
    Property Category As String = ""

    <JsonProperty("CategoryID")>
    Property CategoryID As Integer = 0

    <JsonProperty("CategoryDescr")>
    Property CategoryDescr As String = ""


    <JsonProperty("SubCategory")>
    Property SubCategory As String = ""

    <JsonProperty("SubCategoryID")>
    Property SubCategoryID As Integer = 0

    <JsonProperty("SubCategoryDescr")>
    Property SubCategoryDescr As String = ""

    ''' <summary>
    ''' Defaults to 1 January 1900, so an instance never filled in carries that date rather than
    ''' Date.MinValue in its JSON.
    ''' </summary>
    <JsonProperty("MemberSince")>
    Property MemberSince As Date = #1/1/1900#

    ''' <summary>
    ''' Starts as True, unlike the other Boolean properties here, which start as False.
    ''' </summary>
    <JsonProperty("Organization")>
    Property Organization As Boolean = True

    ''' <summary>
    ''' The three listing type strings all default to "Level 1" and, having no JsonProperty
    ''' attribute, are keyed by their property names.
    ''' </summary>
    Property ResultsListingType As String = "Level 1"

    Property DetailsListingType As String = "Level 1"

    Property MobileListingType As String = "Level 1"


    ''' <summary>
    ''' Coordinates are held as strings defaulting to "0", so they go into JSON as quoted text, not
    ''' numbers, and any arithmetic needs parsing first.
    ''' </summary>
    <JsonProperty("Latitude")>
    Property Latitude As String = "0"

    <JsonProperty("Longitude")>
    Property Longitude As String = "0"

    <JsonProperty("Logo")>
    Property Logo As String = ""

    <JsonProperty("Prefix")>
    Property Prefix As String = ""

    ''' <summary>
    ''' Distance is also a string with "0" as its default and is emitted as quoted text.
    ''' </summary>
    <JsonProperty("Distance")>
    Property Distance As String = "0"

    <JsonProperty("RootPath")>
    Property RootPath As String = ""

    <JsonProperty("ListingDetailLink")>
    Property ListingDetailLink As String = ""

    <JsonProperty("ListingMapLink")>
    Property ListingMapLink As String = ""

    <JsonProperty("ListingDirectionsLink")>
    Property ListingDirectionsLink As String = ""

    <JsonProperty("StandardCategoryLink")>
    Property StandardCategoryLink As String = ""

    <JsonProperty("CategoryLink")>
    Property CategoryLink As String = ""

    <JsonProperty("SubCategoryLink")>
    Property SubCategoryLink As String = ""

    <JsonProperty("NewMemberIcon")>
    Property NewMemberIcon As String = ""

    <JsonProperty("MemberSinceText")>
    Property MemberSinceText As String = ""

    <JsonProperty("CGIGoCast_Disabled")>
    Property CGIGoCast_Disabled As Boolean = False

    <JsonProperty("CGIGoCastEncodedCustomerId")>
    Property CGIGoCastEncodedCustomerId As String = ""

    ''' <summary>
    ''' Each collection is created empty along with the instance; under Newtonsoft's default object
    ''' creation handling, deserialization adds items into these existing lists instead of replacing
    ''' them.
    ''' </summary>
    <JsonProperty("Coupons")>
    Property Coupons As New List(Of WC_Coupon_Optimized)

    <JsonProperty("Affiliations")>
    Property Affiliations As New List(Of WC_Affiliation_Optimized)

    <JsonProperty("SocialMedia")>
    Property SocialMedia As New List(Of WC_SocialMedia_Optimized)

    <JsonProperty("RelatedOrganization")>
    Property RelatedOrganization As New List(Of WC_RelatedOrganization_Optimized)

    <JsonProperty("RelatedIndividuals")>
    Property RelatedIndividuals As New List(Of WC_RelatedIndividual_Optimized)

    <JsonProperty("CustomFields")>
    Property CustomFields As New List(Of WC_CustomFields_Optimized)

    <JsonProperty("ProfileAddresses")>
    Property ProfileAddresses As New List(Of WC_ProfileAddress_Optimized)

    ''' <summary>
    ''' Defaults to the None member; with no converter attribute here, Newtonsoft writes the enum as
    ''' its underlying number unless serializer settings add a string converter.
    ''' </summary>
    <JsonProperty("ProfileTypeId")>
    Property ProfileTypeId As WC_ProfileType.VerticalProfileType = WC_ProfileType.VerticalProfileType.None

    ''' <summary>
    ''' The only reference property without an initializer, so it stays Nothing until set and
    ''' serializes as null; its JSON key keeps the same spelling as the property.
    ''' </summary>
    <JsonProperty("VerticalAptartmentAssoc")>
    Property VerticalAptartmentAssoc As WC_VertAptAssoc_Listing

End Class
