' Copies one row of a SqlDataReader into a WC_Listing, one optional column at a time, and then
' builds root-relative directory links from text it has just loaded. Each column is read only when
' WC_Data.DataReaderHasColumn returns True for its name, so one routine serves wide joined queries
' that return listing, profile, contact, address, category and listing-type columns as well as
' narrow ones that return only a few. Columns are grouped by name prefix, such as Listing_,
' Profile_, MC_, ProfileAddress_, ListingCategory_ and ListingType_, and are copied in that
' grouped order. The random sort value and the link step come last because the links read
' properties that earlier blocks in the same call set.
Imports System.Data.SqlClient
Imports System.Net.Mail
Imports System.Xml.XPath

Imports WelviNo

Partial Public Class WC_ListingManager


    ''' <summary>
    ''' The caller must already have moved DataReader onto a row with Read, because every value
    ''' comes from the reader's current row. This method never calls Read, NextResult or Close, so
    ''' the caller keeps control of where the reader is and when it is disposed. obj must be a live
    ''' instance: even if no column matches, the RandomSort assignment near the end uses it, so a
    ''' Nothing obj raises NullReferenceException there at the latest. A property whose column is
    ''' absent keeps whatever obj already held. A freshly constructed WC_Listing therefore keeps its
    ''' defaults, and a reused object can carry values over from an earlier row.
    ''' </summary>
    Public Shared Sub MapDataReaderToObject(DataReader As SqlDataReader, obj As WC_Listing)
        ' Every block has the same two steps: it asks WC_Data whether the named column is present,
        ' and only on True does it fetch the value with WC_Data.GetDataReaderItemValue and assign
        ' it. To add a column, copy a block and use the same name in both calls; if the guard name
        ' and the read name differ, the check no longer covers the column actually read. A
        ' Listing_ column at the top of the method goes to a property without the prefix, so
        ' Listing_ListingID sets ListingID.
        If WC_Data.DataReaderHasColumn("Listing_ListingID", DataReader) = True Then
            ' The fetched value is assigned without an explicit conversion. If its runtime type
            ' differs from the property's declared type, Visual Basic converts it implicitly at
            ' assignment, and a value that cannot convert raises an exception on this line, not in
            ' the query.
            obj.ListingID = WC_Data.GetDataReaderItemValue("Listing_ListingID", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Listing_ProfileID", DataReader) = True Then
            ' ProfileID comes from Listing_ProfileID. The separate Profile_ProfileId and
            ' MC_ProfileID columns further down go into their own properties, and nothing in this
            ' method checks that the three agree or copies one into another when one is missing.
            obj.ProfileID = WC_Data.GetDataReaderItemValue("Listing_ProfileID", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Listing_CategoryID", DataReader) = True Then
            ' CategoryID and SubCategoryID come from the listing's own columns. The joined
            ' category and subcategory rows are copied later into the ListingCategory_ and
            ' ListingSubCategory_ properties. The links built at the end of the method use the
            ' joined text, not these IDs.
            obj.CategoryID = WC_Data.GetDataReaderItemValue("Listing_CategoryID", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Listing_SubCategoryID", DataReader) = True Then
            obj.SubCategoryID = WC_Data.GetDataReaderItemValue("Listing_SubCategoryID", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Listing_DisplayName", DataReader) = True Then
            ' DisplayName holds the raw listing column. The detail link at the end of the method
            ' is built from ProperDisplayName, not from this property, so a query that supplies
            ' only Listing_DisplayName does not change the generated link.
            obj.DisplayName = WC_Data.GetDataReaderItemValue("Listing_DisplayName", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Listing_Website", DataReader) = True Then
            obj.Website = WC_Data.GetDataReaderItemValue("Listing_Website", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Listing_Email", DataReader) = True Then
            obj.Email = WC_Data.GetDataReaderItemValue("Listing_Email", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Listing_Descr", DataReader) = True Then
            obj.Descr = WC_Data.GetDataReaderItemValue("Listing_Descr", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Listing_Expires", DataReader) = True Then
            ' Expires and DateExpires are separate columns copied into separate properties. This
            ' method applies no rule between them, such as clearing the date when the flag is off.
            ' The same is true of the ListingCategory_ and ListingSubCategory_ expiry pairs
            ' further down.
            obj.Expires = WC_Data.GetDataReaderItemValue("Listing_Expires", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Listing_Keywords", DataReader) = True Then
            obj.Keywords = WC_Data.GetDataReaderItemValue("Listing_Keywords", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Listing_WebListing", DataReader) = True Then
            ' WebListing, PrintListing, PrimaryListing and Active are copied exactly as read, with
            ' no defaulting and no filtering. An inactive or expired listing is mapped the same
            ' way as an active one, so any exclusion has to happen in the query or in the code
            ' that uses the object.
            obj.WebListing = WC_Data.GetDataReaderItemValue("Listing_WebListing", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Listing_PrintListing", DataReader) = True Then
            obj.PrintListing = WC_Data.GetDataReaderItemValue("Listing_PrintListing", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Listing_PrimaryListing", DataReader) = True Then
            obj.PrimaryListing = WC_Data.GetDataReaderItemValue("Listing_PrimaryListing", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Listing_Active", DataReader) = True Then
            obj.Active = WC_Data.GetDataReaderItemValue("Listing_Active", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Listing_Directions", DataReader) = True Then
            obj.Directions = WC_Data.GetDataReaderItemValue("Listing_Directions", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Listing_Address1", DataReader) = True Then
            ' The listing's own address parts are copied as stored. The Proper-prefixed address
            ' columns further down are separate result columns and are not computed from these
            ' here. If only the Listing_ parts are selected, the Proper address properties keep
            ' their earlier values.
            obj.Address1 = WC_Data.GetDataReaderItemValue("Listing_Address1", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Listing_Address2", DataReader) = True Then
            obj.Address2 = WC_Data.GetDataReaderItemValue("Listing_Address2", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Listing_City", DataReader) = True Then
            obj.City = WC_Data.GetDataReaderItemValue("Listing_City", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Listing_State", DataReader) = True Then
            obj.State = WC_Data.GetDataReaderItemValue("Listing_State", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Listing_Zip", DataReader) = True Then
            obj.Zip = WC_Data.GetDataReaderItemValue("Listing_Zip", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Listing_ZipExt", DataReader) = True Then
            obj.ZipExt = WC_Data.GetDataReaderItemValue("Listing_ZipExt", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Listing_SoldBy", DataReader) = True Then
            obj.SoldBy = WC_Data.GetDataReaderItemValue("Listing_SoldBy", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Listing_ChangedBy", DataReader) = True Then
            obj.ChangedBy = WC_Data.GetDataReaderItemValue("Listing_ChangedBy", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Listing_DateCreated", DataReader) = True Then
            obj.DateCreated = WC_Data.GetDataReaderItemValue("Listing_DateCreated", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Listing_DateChanged", DataReader) = True Then
            obj.DateChanged = WC_Data.GetDataReaderItemValue("Listing_DateChanged", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Listing_BusinessLogo", DataReader) = True Then
            obj.BusinessLogo = WC_Data.GetDataReaderItemValue("Listing_BusinessLogo", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Listing_ListingPrefix", DataReader) = True Then
            obj.ListingPrefix = WC_Data.GetDataReaderItemValue("Listing_ListingPrefix", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Listing_DefaultAppearance", DataReader) = True Then
            ' The appearance columns, from DefaultAppearance through FontSize, are copied
            ' verbatim. Nothing here checks colour strings, border sizes or font sizes, so
            ' whatever the database holds reaches consumers of the object unchanged. An empty or
            ' malformed value must be handled wherever these properties are used.
            obj.DefaultAppearance = WC_Data.GetDataReaderItemValue("Listing_DefaultAppearance", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Listing_ColorHighLightBox", DataReader) = True Then
            obj.ColorHighLightBox = WC_Data.GetDataReaderItemValue("Listing_ColorHighLightBox", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Listing_ColorFont", DataReader) = True Then
            obj.ColorFont = WC_Data.GetDataReaderItemValue("Listing_ColorFont", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Listing_ColorBorder", DataReader) = True Then
            obj.ColorBorder = WC_Data.GetDataReaderItemValue("Listing_ColorBorder", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Listing_BorderSize", DataReader) = True Then
            obj.BorderSize = WC_Data.GetDataReaderItemValue("Listing_BorderSize", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Listing_FontStyle", DataReader) = True Then
            obj.FontStyle = WC_Data.GetDataReaderItemValue("Listing_FontStyle", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Listing_FontSize", DataReader) = True Then
            obj.FontSize = WC_Data.GetDataReaderItemValue("Listing_FontSize", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Listing_ShowMap", DataReader) = True Then
            ' Each Show flag is copied independently of the value it sits beside. ShowPhone is set
            ' even when Listing_Phone is absent from the result set, and Listing_Phone is set even
            ' when ShowPhone is absent, so one query can fill either half of a pair without the
            ' other.
            obj.ShowMap = WC_Data.GetDataReaderItemValue("Listing_ShowMap", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Listing_ShowAddress", DataReader) = True Then
            obj.ShowAddress = WC_Data.GetDataReaderItemValue("Listing_ShowAddress", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Listing_ShowPhone", DataReader) = True Then
            obj.ShowPhone = WC_Data.GetDataReaderItemValue("Listing_ShowPhone", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Listing_ShowFax", DataReader) = True Then
            obj.ShowFax = WC_Data.GetDataReaderItemValue("Listing_ShowFax", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Listing_ShowBusDescr", DataReader) = True Then
            obj.ShowBusDescr = WC_Data.GetDataReaderItemValue("Listing_ShowBusDescr", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Listing_ShowWebsite", DataReader) = True Then
            obj.ShowWebsite = WC_Data.GetDataReaderItemValue("Listing_ShowWebsite", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Listing_ShowEmail", DataReader) = True Then
            obj.ShowEmail = WC_Data.GetDataReaderItemValue("Listing_ShowEmail", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Listing_Longitude", DataReader) = True Then
            ' Longitude and Latitude are independent blocks. A query that returns only one of them
            ' leaves the other at its previous value on obj, so a reused object could end up
            ' pairing coordinates from two different rows.
            obj.Longitude = WC_Data.GetDataReaderItemValue("Listing_Longitude", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Listing_Latitude", DataReader) = True Then
            obj.Latitude = WC_Data.GetDataReaderItemValue("Listing_Latitude", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Listing_MapURL", DataReader) = True Then
            obj.MapURL = WC_Data.GetDataReaderItemValue("Listing_MapURL", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Listing_ListingNotes", DataReader) = True Then
            obj.ListingNotes = WC_Data.GetDataReaderItemValue("Listing_ListingNotes", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Listing_HTMLOverride", DataReader) = True Then
            ' HTMLOverride and WebsiteRedirect are copied as plain values. This method does not
            ' decide whether either one replaces normal rendering or navigation; it only makes the
            ' stored text available on the object.
            obj.HTMLOverride = WC_Data.GetDataReaderItemValue("Listing_HTMLOverride", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Listing_WebsiteRedirect", DataReader) = True Then
            obj.WebsiteRedirect = WC_Data.GetDataReaderItemValue("Listing_WebsiteRedirect", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Listing_DateExpires", DataReader) = True Then
            obj.DateExpires = WC_Data.GetDataReaderItemValue("Listing_DateExpires", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Listing_Phone", DataReader) = True Then
            ' Phone, Phone2 and Fax here are the listing's own numbers. The profile's WorkPhone,
            ' HomePhone, CellPhone and Fax, and the MC_ numbers, are mapped into separate
            ' properties further down, and none of them is used to fill a missing listing number.
            obj.Phone = WC_Data.GetDataReaderItemValue("Listing_Phone", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Listing_Phone2", DataReader) = True Then
            obj.Phone2 = WC_Data.GetDataReaderItemValue("Listing_Phone2", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Listing_Fax", DataReader) = True Then
            obj.Fax = WC_Data.GetDataReaderItemValue("Listing_Fax", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Listing_Rep", DataReader) = True Then
            obj.Rep = WC_Data.GetDataReaderItemValue("Listing_Rep", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Listing_OverrideProfileSettings", DataReader) = True Then
            ' Both override flags are loaded as stored. Deciding which settings win when a flag is
            ' set is left to the code that reads the object; this method only copies the two
            ' values.
            obj.OverrideProfileSettings = WC_Data.GetDataReaderItemValue("Listing_OverrideProfileSettings", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Listing_OverrideSystemPreferences", DataReader) = True Then
            obj.OverrideSystemPreferences = WC_Data.GetDataReaderItemValue("Listing_OverrideSystemPreferences", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Listing_RotateOrder", DataReader) = True Then
            ' RotateOrder is the listing's own column. Profile_FD_RotateOrder further down is a
            ' different column copied into a different property, and the two are not combined
            ' here.
            obj.RotateOrder = WC_Data.GetDataReaderItemValue("Listing_RotateOrder", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Listing_EntityID", DataReader) = True Then
            obj.EntityID = WC_Data.GetDataReaderItemValue("Listing_EntityID", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Listing_ListingTypeID", DataReader) = True Then
            ' ListingTypeID, DetailsListingTypeID and MobileAppListingTypeID are the listing's own
            ' foreign-key values. The matching joined rows come later as the ListingType_,
            ' ListingTypeDetails_ and MobileAppListingType_ groups, each with its own
            ' _ListingTypeID property, and nothing here checks that the key and the joined ID
            ' match.
            obj.ListingTypeID = WC_Data.GetDataReaderItemValue("Listing_ListingTypeID", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Listing_ShortDescr", DataReader) = True Then
            obj.ShortDescr = WC_Data.GetDataReaderItemValue("Listing_ShortDescr", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Listing_ProductsAndServices", DataReader) = True Then
            obj.ProductsAndServices = WC_Data.GetDataReaderItemValue("Listing_ProductsAndServices", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Listing_DetailsListingTypeID", DataReader) = True Then
            obj.DetailsListingTypeID = WC_Data.GetDataReaderItemValue("Listing_DetailsListingTypeID", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Listing_MobileAppListingTypeID", DataReader) = True Then
            obj.MobileAppListingTypeID = WC_Data.GetDataReaderItemValue("Listing_MobileAppListingTypeID", DataReader)
        End If
        ' Columns with no table prefix, starting with ProperDisplayName, go into properties of the
        ' same name. They are read from the result set, not derived here, so the query must supply
        ' them. If it does not, ProperDisplayName keeps its earlier value, and the detail link at
        ' the end is built from that value.
        If WC_Data.DataReaderHasColumn("ProperDisplayName", DataReader) = True Then
            obj.ProperDisplayName = WC_Data.GetDataReaderItemValue("ProperDisplayName", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("ProperSort", DataReader) = True Then
            ' ProperSort is copied like any other column and does not affect RandomSort, which is
            ' generated later in this method regardless of what the query returns.
            obj.ProperSort = WC_Data.GetDataReaderItemValue("ProperSort", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("ProperAddress1", DataReader) = True Then
            obj.ProperAddress1 = WC_Data.GetDataReaderItemValue("ProperAddress1", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("ProperAddress2", DataReader) = True Then
            obj.ProperAddress2 = WC_Data.GetDataReaderItemValue("ProperAddress2", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("ProperCity", DataReader) = True Then
            obj.ProperCity = WC_Data.GetDataReaderItemValue("ProperCity", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("ProperState", DataReader) = True Then
            obj.ProperState = WC_Data.GetDataReaderItemValue("ProperState", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("ProperZip", DataReader) = True Then
            obj.ProperZip = WC_Data.GetDataReaderItemValue("ProperZip", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("ProperZipExt", DataReader) = True Then
            obj.ProperZipExt = WC_Data.GetDataReaderItemValue("ProperZipExt", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("ProperWorkPhone", DataReader) = True Then
            obj.ProperWorkPhone = WC_Data.GetDataReaderItemValue("ProperWorkPhone", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("ProperHomeOtherPhone", DataReader) = True Then
            obj.ProperHomeOtherPhone = WC_Data.GetDataReaderItemValue("ProperHomeOtherPhone", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("ProperWebsite", DataReader) = True Then
            obj.ProperWebsite = WC_Data.GetDataReaderItemValue("ProperWebsite", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("ProperFax", DataReader) = True Then
            obj.ProperFax = WC_Data.GetDataReaderItemValue("ProperFax", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("ProperEmail", DataReader) = True Then
            obj.ProperEmail = WC_Data.GetDataReaderItemValue("ProperEmail", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("ProperDescr", DataReader) = True Then
            obj.ProperDescr = WC_Data.GetDataReaderItemValue("ProperDescr", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("ProperShortDescr", DataReader) = True Then
            obj.ProperShortDescr = WC_Data.GetDataReaderItemValue("ProperShortDescr", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("ProperAddressCombined_ASCII", DataReader) = True Then
            ' The ASCII and HTML combined-address columns each arrive as their own result column.
            ' Neither is built from the other or from ProperAddress1 through ProperZipExt, so a
            ' query can supply one form without the other.
            obj.ProperAddressCombined_ASCII = WC_Data.GetDataReaderItemValue("ProperAddressCombined_ASCII", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("ProperAddressCombined_HTML", DataReader) = True Then
            obj.ProperAddressCombined_HTML = WC_Data.GetDataReaderItemValue("ProperAddressCombined_HTML", DataReader)
        End If
        ' From here on, prefixed columns keep their prefix in the property name, so Profile_City
        ' goes to Profile_City. This differs from the Listing_ block at the top, where the prefix
        ' is dropped; a maintainer adding a column must follow the convention of the group it
        ' joins.
        If WC_Data.DataReaderHasColumn("Profile_ProfileId", DataReader) = True Then
            obj.Profile_ProfileId = WC_Data.GetDataReaderItemValue("Profile_ProfileId", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Profile_OrgInd", DataReader) = True Then
            obj.Profile_OrgInd = WC_Data.GetDataReaderItemValue("Profile_OrgInd", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Profile_OrgName", DataReader) = True Then
            obj.Profile_OrgName = WC_Data.GetDataReaderItemValue("Profile_OrgName", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Profile_FirstName", DataReader) = True Then
            obj.Profile_FirstName = WC_Data.GetDataReaderItemValue("Profile_FirstName", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Profile_LastName", DataReader) = True Then
            obj.Profile_LastName = WC_Data.GetDataReaderItemValue("Profile_LastName", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Profile_Mi", DataReader) = True Then
            obj.Profile_Mi = WC_Data.GetDataReaderItemValue("Profile_Mi", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Profile_Prefix", DataReader) = True Then
            obj.Profile_Prefix = WC_Data.GetDataReaderItemValue("Profile_Prefix", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Profile_Suffix", DataReader) = True Then
            obj.Profile_Suffix = WC_Data.GetDataReaderItemValue("Profile_Suffix", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Profile_Title", DataReader) = True Then
            obj.Profile_Title = WC_Data.GetDataReaderItemValue("Profile_Title", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Profile_Address1", DataReader) = True Then
            obj.Profile_Address1 = WC_Data.GetDataReaderItemValue("Profile_Address1", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Profile_Address2", DataReader) = True Then
            obj.Profile_Address2 = WC_Data.GetDataReaderItemValue("Profile_Address2", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Profile_City", DataReader) = True Then
            obj.Profile_City = WC_Data.GetDataReaderItemValue("Profile_City", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Profile_State", DataReader) = True Then
            obj.Profile_State = WC_Data.GetDataReaderItemValue("Profile_State", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Profile_Zip", DataReader) = True Then
            obj.Profile_Zip = WC_Data.GetDataReaderItemValue("Profile_Zip", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Profile_ZipExt", DataReader) = True Then
            obj.Profile_ZipExt = WC_Data.GetDataReaderItemValue("Profile_ZipExt", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Profile_County", DataReader) = True Then
            obj.Profile_County = WC_Data.GetDataReaderItemValue("Profile_County", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Profile_Country", DataReader) = True Then
            obj.Profile_Country = WC_Data.GetDataReaderItemValue("Profile_Country", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Profile_WorkPhone", DataReader) = True Then
            obj.Profile_WorkPhone = WC_Data.GetDataReaderItemValue("Profile_WorkPhone", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Profile_PhoneDefault", DataReader) = True Then
            obj.Profile_PhoneDefault = WC_Data.GetDataReaderItemValue("Profile_PhoneDefault", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Profile_HomePhone", DataReader) = True Then
            obj.Profile_HomePhone = WC_Data.GetDataReaderItemValue("Profile_HomePhone", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Profile_CellPhone", DataReader) = True Then
            obj.Profile_CellPhone = WC_Data.GetDataReaderItemValue("Profile_CellPhone", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Profile_Ext", DataReader) = True Then
            obj.Profile_Ext = WC_Data.GetDataReaderItemValue("Profile_Ext", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Profile_Fax", DataReader) = True Then
            obj.Profile_Fax = WC_Data.GetDataReaderItemValue("Profile_Fax", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Profile_Email", DataReader) = True Then
            obj.Profile_Email = WC_Data.GetDataReaderItemValue("Profile_Email", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Profile_Website", DataReader) = True Then
            obj.Profile_Website = WC_Data.GetDataReaderItemValue("Profile_Website", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Profile_Member", DataReader) = True Then
            obj.Profile_Member = WC_Data.GetDataReaderItemValue("Profile_Member", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Profile_Prospect", DataReader) = True Then
            obj.Profile_Prospect = WC_Data.GetDataReaderItemValue("Profile_Prospect", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Profile_Employee", DataReader) = True Then
            obj.Profile_Employee = WC_Data.GetDataReaderItemValue("Profile_Employee", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Profile_Vendor", DataReader) = True Then
            obj.Profile_Vendor = WC_Data.GetDataReaderItemValue("Profile_Vendor", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Profile_ReportName", DataReader) = True Then
            obj.Profile_ReportName = WC_Data.GetDataReaderItemValue("Profile_ReportName", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Profile_ASF", DataReader) = True Then
            obj.Profile_ASF = WC_Data.GetDataReaderItemValue("Profile_ASF", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Profile_EmployeesFT", DataReader) = True Then
            ' This is one of only two places where the method converts explicitly, with CDec,
            ' before assigning. A numeric value such as 12 becomes 12D. Text that cannot parse as
            ' a number raises InvalidCastException. If the helper hands back DBNull.Value for a
            ' database null, CDec raises InvalidCastException, while Nothing becomes 0D.
            obj.Profile_EmployeesFT = CDec(WC_Data.GetDataReaderItemValue("Profile_EmployeesFT", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("Profile_EmployeesPT", DataReader) = True Then
            ' The part-time count follows the same CDec rule as the full-time count above, so the
            ' two columns handle nulls and bad text the same way.
            obj.Profile_EmployeesPT = CDec(WC_Data.GetDataReaderItemValue("Profile_EmployeesPT", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("Profile_NAICSCode", DataReader) = True Then
            obj.Profile_NAICSCode = WC_Data.GetDataReaderItemValue("Profile_NAICSCode", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Profile_SicCode", DataReader) = True Then
            obj.Profile_SicCode = WC_Data.GetDataReaderItemValue("Profile_SicCode", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Profile_Referredby", DataReader) = True Then
            obj.Profile_Referredby = WC_Data.GetDataReaderItemValue("Profile_Referredby", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Profile_SalFormal", DataReader) = True Then
            obj.Profile_SalFormal = WC_Data.GetDataReaderItemValue("Profile_SalFormal", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Profile_SalInformal", DataReader) = True Then
            obj.Profile_SalInformal = WC_Data.GetDataReaderItemValue("Profile_SalInformal", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Profile_SalMailLabel", DataReader) = True Then
            obj.Profile_SalMailLabel = WC_Data.GetDataReaderItemValue("Profile_SalMailLabel", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Profile_Sal4", DataReader) = True Then
            obj.Profile_Sal4 = WC_Data.GetDataReaderItemValue("Profile_Sal4", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Profile_Sal5", DataReader) = True Then
            obj.Profile_Sal5 = WC_Data.GetDataReaderItemValue("Profile_Sal5", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Profile_Sal6", DataReader) = True Then
            obj.Profile_Sal6 = WC_Data.GetDataReaderItemValue("Profile_Sal6", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Profile_Gender", DataReader) = True Then
            obj.Profile_Gender = WC_Data.GetDataReaderItemValue("Profile_Gender", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Profile_SSN", DataReader) = True Then
            obj.Profile_SSN = WC_Data.GetDataReaderItemValue("Profile_SSN", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Profile_TaxID", DataReader) = True Then
            obj.Profile_TaxID = WC_Data.GetDataReaderItemValue("Profile_TaxID", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Profile_BirthDate", DataReader) = True Then
            ' The profile date columns, such as BirthDate, DateCreated and DateChanged, are
            ' assigned directly, without the empty-value fallback used for
            ' ListingCategory_DateChanged further down. For these, the result of a database null
            ' depends on what the helper returns and on each property's type.
            obj.Profile_BirthDate = WC_Data.GetDataReaderItemValue("Profile_BirthDate", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Profile_DateCreated", DataReader) = True Then
            obj.Profile_DateCreated = WC_Data.GetDataReaderItemValue("Profile_DateCreated", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Profile_DateChanged", DataReader) = True Then
            obj.Profile_DateChanged = WC_Data.GetDataReaderItemValue("Profile_DateChanged", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Profile_UC1", DataReader) = True Then
            ' The ten UC columns are copied one to one, each into the property with the same
            ' number. The method does not interpret, trim or default them.
            obj.Profile_UC1 = WC_Data.GetDataReaderItemValue("Profile_UC1", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Profile_UC2", DataReader) = True Then
            obj.Profile_UC2 = WC_Data.GetDataReaderItemValue("Profile_UC2", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Profile_UC3", DataReader) = True Then
            obj.Profile_UC3 = WC_Data.GetDataReaderItemValue("Profile_UC3", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Profile_UC4", DataReader) = True Then
            obj.Profile_UC4 = WC_Data.GetDataReaderItemValue("Profile_UC4", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Profile_UC5", DataReader) = True Then
            obj.Profile_UC5 = WC_Data.GetDataReaderItemValue("Profile_UC5", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Profile_UC6", DataReader) = True Then
            obj.Profile_UC6 = WC_Data.GetDataReaderItemValue("Profile_UC6", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Profile_UC7", DataReader) = True Then
            obj.Profile_UC7 = WC_Data.GetDataReaderItemValue("Profile_UC7", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Profile_UC8", DataReader) = True Then
            obj.Profile_UC8 = WC_Data.GetDataReaderItemValue("Profile_UC8", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Profile_UC9", DataReader) = True Then
            obj.Profile_UC9 = WC_Data.GetDataReaderItemValue("Profile_UC9", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Profile_UC10", DataReader) = True Then
            obj.Profile_UC10 = WC_Data.GetDataReaderItemValue("Profile_UC10", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Profile_UserName", DataReader) = True Then
            obj.Profile_UserName = WC_Data.GetDataReaderItemValue("Profile_UserName", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Profile_Password", DataReader) = True Then
            obj.Profile_Password = WC_Data.GetDataReaderItemValue("Profile_Password", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Profile_PreferedContact", DataReader) = True Then
            obj.Profile_PreferedContact = WC_Data.GetDataReaderItemValue("Profile_PreferedContact", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Profile_Inactive", DataReader) = True Then
            obj.Profile_Inactive = WC_Data.GetDataReaderItemValue("Profile_Inactive", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Profile_DateInactive", DataReader) = True Then
            obj.Profile_DateInactive = WC_Data.GetDataReaderItemValue("Profile_DateInactive", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Profile_CustStatus", DataReader) = True Then
            obj.Profile_CustStatus = WC_Data.GetDataReaderItemValue("Profile_CustStatus", DataReader)
        End If

        ' Profile_SoldBy and Profile_AssignedTo are copied separately from Profile_SoldByUserName
        ' and Profile_AssignedToUserName further down. Nothing here looks one up from the other,
        ' so a query must return the user-name columns itself if callers need them.
        If WC_Data.DataReaderHasColumn("Profile_SoldBy", DataReader) = True Then
            obj.Profile_SoldBy = WC_Data.GetDataReaderItemValue("Profile_SoldBy", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Profile_AssignedTo", DataReader) = True Then
            obj.Profile_AssignedTo = WC_Data.GetDataReaderItemValue("Profile_AssignedTo", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Profile_BillManually", DataReader) = True Then
            obj.Profile_BillManually = WC_Data.GetDataReaderItemValue("Profile_BillManually", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Profile_PreferredPaymentMethod", DataReader) = True Then
            obj.Profile_PreferredPaymentMethod = WC_Data.GetDataReaderItemValue("Profile_PreferredPaymentMethod", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Profile_CreditRating", DataReader) = True Then
            obj.Profile_CreditRating = WC_Data.GetDataReaderItemValue("Profile_CreditRating", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Profile_DBA", DataReader) = True Then
            obj.Profile_DBA = WC_Data.GetDataReaderItemValue("Profile_DBA", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Profile_NoEmail", DataReader) = True Then
            obj.Profile_NoEmail = WC_Data.GetDataReaderItemValue("Profile_NoEmail", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Profile_ImageURL", DataReader) = True Then
            obj.Profile_ImageURL = WC_Data.GetDataReaderItemValue("Profile_ImageURL", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Profile_NoFax", DataReader) = True Then
            obj.Profile_NoFax = WC_Data.GetDataReaderItemValue("Profile_NoFax", DataReader)
        End If
        ' The two Inherit columns and the preferred-email column are copied as stored. This method
        ' does not resolve an inherited address or phone into the Profile_ address or phone
        ' properties.
        If WC_Data.DataReaderHasColumn("Profile_InheritAddressFrom", DataReader) = True Then
            obj.Profile_InheritAddressFrom = WC_Data.GetDataReaderItemValue("Profile_InheritAddressFrom", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Profile_PreferredEmailType", DataReader) = True Then
            obj.Profile_PreferredEmailType = WC_Data.GetDataReaderItemValue("Profile_PreferredEmailType", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Profile_InheritPhoneFrom", DataReader) = True Then
            obj.Profile_InheritPhoneFrom = WC_Data.GetDataReaderItemValue("Profile_InheritPhoneFrom", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Profile_NextContactDate", DataReader) = True Then
            obj.Profile_NextContactDate = WC_Data.GetDataReaderItemValue("Profile_NextContactDate", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Profile_FD_RotateOrder", DataReader) = True Then
            obj.Profile_FD_RotateOrder = WC_Data.GetDataReaderItemValue("Profile_FD_RotateOrder", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Profile_Customers", DataReader) = True Then
            obj.Profile_Customers = WC_Data.GetDataReaderItemValue("Profile_Customers", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Profile_AssignedToUserName", DataReader) = True Then
            obj.Profile_AssignedToUserName = WC_Data.GetDataReaderItemValue("Profile_AssignedToUserName", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Profile_SoldByUserName", DataReader) = True Then
            obj.Profile_SoldByUserName = WC_Data.GetDataReaderItemValue("Profile_SoldByUserName", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Profile_AnnualDues", DataReader) = True Then
            obj.Profile_AnnualDues = WC_Data.GetDataReaderItemValue("Profile_AnnualDues", DataReader)
        End If
        ' The MC_ columns form a separate set of contact fields with their own properties. They
        ' never overwrite or fill in the Profile_ values above, even when a Profile_ column is
        ' missing or empty.
        If WC_Data.DataReaderHasColumn("MC_ProfileID", DataReader) = True Then
            obj.MC_ProfileID = WC_Data.GetDataReaderItemValue("MC_ProfileID", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("MC_ReportName", DataReader) = True Then
            obj.MC_ReportName = WC_Data.GetDataReaderItemValue("MC_ReportName", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("MC_ASF", DataReader) = True Then
            obj.MC_ASF = WC_Data.GetDataReaderItemValue("MC_ASF", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("MC_FirstName", DataReader) = True Then
            obj.MC_FirstName = WC_Data.GetDataReaderItemValue("MC_FirstName", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("MC_LastName", DataReader) = True Then
            obj.MC_LastName = WC_Data.GetDataReaderItemValue("MC_LastName", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("MC_MI", DataReader) = True Then
            obj.MC_MI = WC_Data.GetDataReaderItemValue("MC_MI", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("MC_Prefix", DataReader) = True Then
            obj.MC_Prefix = WC_Data.GetDataReaderItemValue("MC_Prefix", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("MC_Suffix", DataReader) = True Then
            obj.MC_Suffix = WC_Data.GetDataReaderItemValue("MC_Suffix", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("MC_Address1", DataReader) = True Then
            obj.MC_Address1 = WC_Data.GetDataReaderItemValue("MC_Address1", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("MC_Address2", DataReader) = True Then
            obj.MC_Address2 = WC_Data.GetDataReaderItemValue("MC_Address2", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("MC_City", DataReader) = True Then
            obj.MC_City = WC_Data.GetDataReaderItemValue("MC_City", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("MC_State", DataReader) = True Then
            obj.MC_State = WC_Data.GetDataReaderItemValue("MC_State", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("MC_Zip", DataReader) = True Then
            obj.MC_Zip = WC_Data.GetDataReaderItemValue("MC_Zip", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("MC_ZipExt", DataReader) = True Then
            obj.MC_ZipExt = WC_Data.GetDataReaderItemValue("MC_ZipExt", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("MC_County", DataReader) = True Then
            obj.MC_County = WC_Data.GetDataReaderItemValue("MC_County", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("MC_Country", DataReader) = True Then
            obj.MC_Country = WC_Data.GetDataReaderItemValue("MC_Country", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("MC_RelationTitle", DataReader) = True Then
            obj.MC_RelationTitle = WC_Data.GetDataReaderItemValue("MC_RelationTitle", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("MC_PersonalTitle", DataReader) = True Then
            obj.MC_PersonalTitle = WC_Data.GetDataReaderItemValue("MC_PersonalTitle", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("MC_WorkPhone", DataReader) = True Then
            obj.MC_WorkPhone = WC_Data.GetDataReaderItemValue("MC_WorkPhone", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("MC_HomePhone", DataReader) = True Then
            obj.MC_HomePhone = WC_Data.GetDataReaderItemValue("MC_HomePhone", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("MC_CellPhone", DataReader) = True Then
            obj.MC_CellPhone = WC_Data.GetDataReaderItemValue("MC_CellPhone", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("MC_Ext", DataReader) = True Then
            obj.MC_Ext = WC_Data.GetDataReaderItemValue("MC_Ext", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("MC_Fax", DataReader) = True Then
            obj.MC_Fax = WC_Data.GetDataReaderItemValue("MC_Fax", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("MC_Email", DataReader) = True Then
            obj.MC_Email = WC_Data.GetDataReaderItemValue("MC_Email", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("MC_Website", DataReader) = True Then
            obj.MC_Website = WC_Data.GetDataReaderItemValue("MC_Website", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("MC_Member", DataReader) = True Then
            obj.MC_Member = WC_Data.GetDataReaderItemValue("MC_Member", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("MC_Prospect", DataReader) = True Then
            obj.MC_Prospect = WC_Data.GetDataReaderItemValue("MC_Prospect", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("MC_PhoneDefault", DataReader) = True Then
            obj.MC_PhoneDefault = WC_Data.GetDataReaderItemValue("MC_PhoneDefault", DataReader)
        End If
        ' The mailing and billing address sets are two independent groups of blocks. A query that
        ' returns only one group leaves the other group's properties untouched on obj.
        If WC_Data.DataReaderHasColumn("ProfileAddress_MailingAddress1", DataReader) = True Then
            obj.ProfileAddress_MailingAddress1 = WC_Data.GetDataReaderItemValue("ProfileAddress_MailingAddress1", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("ProfileAddress_MailingAddress2", DataReader) = True Then
            obj.ProfileAddress_MailingAddress2 = WC_Data.GetDataReaderItemValue("ProfileAddress_MailingAddress2", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("ProfileAddress_MailingCity", DataReader) = True Then
            obj.ProfileAddress_MailingCity = WC_Data.GetDataReaderItemValue("ProfileAddress_MailingCity", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("ProfileAddress_MailingState", DataReader) = True Then
            obj.ProfileAddress_MailingState = WC_Data.GetDataReaderItemValue("ProfileAddress_MailingState", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("ProfileAddress_MailingZip", DataReader) = True Then
            obj.ProfileAddress_MailingZip = WC_Data.GetDataReaderItemValue("ProfileAddress_MailingZip", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("ProfileAddress_MailingZipExt", DataReader) = True Then
            obj.ProfileAddress_MailingZipExt = WC_Data.GetDataReaderItemValue("ProfileAddress_MailingZipExt", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("ProfileAddress_BillingAddress1", DataReader) = True Then
            obj.ProfileAddress_BillingAddress1 = WC_Data.GetDataReaderItemValue("ProfileAddress_BillingAddress1", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("ProfileAddress_BillingAddress2", DataReader) = True Then
            obj.ProfileAddress_BillingAddress2 = WC_Data.GetDataReaderItemValue("ProfileAddress_BillingAddress2", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("ProfileAddress_BillingCity", DataReader) = True Then
            obj.ProfileAddress_BillingCity = WC_Data.GetDataReaderItemValue("ProfileAddress_BillingCity", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("ProfileAddress_BillingState", DataReader) = True Then
            obj.ProfileAddress_BillingState = WC_Data.GetDataReaderItemValue("ProfileAddress_BillingState", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("ProfileAddress_BillingZip", DataReader) = True Then
            obj.ProfileAddress_BillingZip = WC_Data.GetDataReaderItemValue("ProfileAddress_BillingZip", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("ProfileAddress_BillingZipExt", DataReader) = True Then
            obj.ProfileAddress_BillingZipExt = WC_Data.GetDataReaderItemValue("ProfileAddress_BillingZipExt", DataReader)
        End If
        ' The member columns and the last-activity pair are copied as stored. A profile with no
        ' member or activity row typically shows up as null values from the join, and those go
        ' through the same direct assignment as everything else.
        If WC_Data.DataReaderHasColumn("Member_MemberSince", DataReader) = True Then
            obj.Member_MemberSince = WC_Data.GetDataReaderItemValue("Member_MemberSince", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Member_MemberSource", DataReader) = True Then
            obj.Member_MemberSource = WC_Data.GetDataReaderItemValue("Member_MemberSource", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("MemberActivity_LastActivityType", DataReader) = True Then
            obj.MemberActivity_LastActivityType = WC_Data.GetDataReaderItemValue("MemberActivity_LastActivityType", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("MemberActivity_LastActivityDate", DataReader) = True Then
            obj.MemberActivity_LastActivityDate = WC_Data.GetDataReaderItemValue("MemberActivity_LastActivityDate", DataReader)
        End If
        ' These three columns keep the Listing_ prefix in the property name, unlike the Listing_
        ' columns at the top of the method. The property to set is therefore
        ' Listing_PrimaryListingCategory, not PrimaryListingCategory.
        If WC_Data.DataReaderHasColumn("Listing_PrimaryListingCategory", DataReader) = True Then
            obj.Listing_PrimaryListingCategory = WC_Data.GetDataReaderItemValue("Listing_PrimaryListingCategory", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Listing_PrimaryListingSubCategory", DataReader) = True Then
            obj.Listing_PrimaryListingSubCategory = WC_Data.GetDataReaderItemValue("Listing_PrimaryListingSubCategory", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Listing_PrimaryListingDescr", DataReader) = True Then
            obj.Listing_PrimaryListingDescr = WC_Data.GetDataReaderItemValue("Listing_PrimaryListingDescr", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("ProfileNotes_Notes", DataReader) = True Then
            obj.ProfileNotes_Notes = WC_Data.GetDataReaderItemValue("ProfileNotes_Notes", DataReader)
        End If
        ' The ListingCategory_ group describes the joined category row. Its Category text is what
        ' the first link segment is built from at the end of the method.
        If WC_Data.DataReaderHasColumn("ListingCategory_CategoryID", DataReader) = True Then
            obj.ListingCategory_CategoryID = WC_Data.GetDataReaderItemValue("ListingCategory_CategoryID", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("ListingCategory_Category", DataReader) = True Then
            obj.ListingCategory_Category = WC_Data.GetDataReaderItemValue("ListingCategory_Category", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("ListingCategory_Descr", DataReader) = True Then
            obj.ListingCategory_Descr = WC_Data.GetDataReaderItemValue("ListingCategory_Descr", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("ListingCategory_Keywords", DataReader) = True Then
            obj.ListingCategory_Keywords = WC_Data.GetDataReaderItemValue("ListingCategory_Keywords", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("ListingCategory_SICCode", DataReader) = True Then
            obj.ListingCategory_SICCode = WC_Data.GetDataReaderItemValue("ListingCategory_SICCode", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("ListingCategory_NAICSCode", DataReader) = True Then
            obj.ListingCategory_NAICSCode = WC_Data.GetDataReaderItemValue("ListingCategory_NAICSCode", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("ListingCategory_OtherCode1", DataReader) = True Then
            obj.ListingCategory_OtherCode1 = WC_Data.GetDataReaderItemValue("ListingCategory_OtherCode1", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("ListingCategory_OtherCode2", DataReader) = True Then
            obj.ListingCategory_OtherCode2 = WC_Data.GetDataReaderItemValue("ListingCategory_OtherCode2", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("ListingCategory_DateCreated", DataReader) = True Then
            obj.ListingCategory_DateCreated = WC_Data.GetDataReaderItemValue("ListingCategory_DateCreated", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("ListingCategory_DateChanged", DataReader) = True Then
            ' This is the only date in the method with an empty-value fallback. The value is
            ' fetched once for the test and again for the assignment. If its text form is empty,
            ' as DBNull.Value's is, the property gets a fixed date instead of the raw value. For
            ' example, a stored date is assigned as is, while a null gets 1900-01-01.
            If WC_Data.GetDataReaderItemValue("ListingCategory_DateChanged", DataReader).ToString <> "" Then
                obj.ListingCategory_DateChanged = WC_Data.GetDataReaderItemValue("ListingCategory_DateChanged", DataReader)
            Else
                ' The literal 1/1/1900 gives the first of January 1900 whether the current culture
                ' reads dates month-first or day-first, because both parts are 1. Code that reads
                ' this property must treat that date as "no change date recorded" rather than as a
                ' real timestamp.
                obj.ListingCategory_DateChanged = CDate("1/1/1900")
            End If
        End If
        If WC_Data.DataReaderHasColumn("ListingCategory_ChangedBy", DataReader) = True Then
            obj.ListingCategory_ChangedBy = WC_Data.GetDataReaderItemValue("ListingCategory_ChangedBy", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("ListingCategory_RedirectToURL", DataReader) = True Then
            obj.ListingCategory_RedirectToURL = WC_Data.GetDataReaderItemValue("ListingCategory_RedirectToURL", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("ListingCategory_Expires", DataReader) = True Then
            obj.ListingCategory_Expires = WC_Data.GetDataReaderItemValue("ListingCategory_Expires", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("ListingCategory_DateExpires", DataReader) = True Then
            obj.ListingCategory_DateExpires = WC_Data.GetDataReaderItemValue("ListingCategory_DateExpires", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("ListingCategory_StandardCategoryID", DataReader) = True Then
            obj.ListingCategory_StandardCategoryID = WC_Data.GetDataReaderItemValue("ListingCategory_StandardCategoryID", DataReader)
        End If
        ' StandardCategory_StandardCategory is copied beside ListingCategory_StandardCategoryID.
        ' The method does not check that the text belongs to that ID.
        If WC_Data.DataReaderHasColumn("StandardCategory_StandardCategory", DataReader) = True Then
            obj.StandardCategory_StandardCategory = WC_Data.GetDataReaderItemValue("StandardCategory_StandardCategory", DataReader)
        End If
        ' The ListingSubCategory_ group describes the joined subcategory row. Its SubCategory text
        ' becomes the second link segment at the end. Unlike the category group, its DateChanged
        ' has no empty-value fallback.
        If WC_Data.DataReaderHasColumn("ListingSubCategory_SubCategoryID", DataReader) = True Then
            obj.ListingSubCategory_SubCategoryID = WC_Data.GetDataReaderItemValue("ListingSubCategory_SubCategoryID", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("ListingSubCategory_CategoryID", DataReader) = True Then
            obj.ListingSubCategory_CategoryID = WC_Data.GetDataReaderItemValue("ListingSubCategory_CategoryID", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("ListingSubCategory_SubCategory", DataReader) = True Then
            obj.ListingSubCategory_SubCategory = WC_Data.GetDataReaderItemValue("ListingSubCategory_SubCategory", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("ListingSubCategory_Keywords", DataReader) = True Then
            obj.ListingSubCategory_Keywords = WC_Data.GetDataReaderItemValue("ListingSubCategory_Keywords", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("ListingSubCategory_Descr", DataReader) = True Then
            obj.ListingSubCategory_Descr = WC_Data.GetDataReaderItemValue("ListingSubCategory_Descr", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("ListingSubCategory_DateCreated", DataReader) = True Then
            obj.ListingSubCategory_DateCreated = WC_Data.GetDataReaderItemValue("ListingSubCategory_DateCreated", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("ListingSubCategory_DateChanged", DataReader) = True Then
            obj.ListingSubCategory_DateChanged = WC_Data.GetDataReaderItemValue("ListingSubCategory_DateChanged", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("ListingSubCategory_ChangedBy", DataReader) = True Then
            obj.ListingSubCategory_ChangedBy = WC_Data.GetDataReaderItemValue("ListingSubCategory_ChangedBy", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("ListingSubCategory_RedirectToURL", DataReader) = True Then
            obj.ListingSubCategory_RedirectToURL = WC_Data.GetDataReaderItemValue("ListingSubCategory_RedirectToURL", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("ListingSubCategory_Expires", DataReader) = True Then
            obj.ListingSubCategory_Expires = WC_Data.GetDataReaderItemValue("ListingSubCategory_Expires", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("ListingSubCategory_DateExpires", DataReader) = True Then
            obj.ListingSubCategory_DateExpires = WC_Data.GetDataReaderItemValue("ListingSubCategory_DateExpires", DataReader)
        End If
        ' The NAICS code and description are copied separately for the category and the
        ' subcategory. The listing's own NAICS and SIC columns in the Profile_ and
        ' ListingCategory_ groups are not merged with these.
        If WC_Data.DataReaderHasColumn("Category_NAICS_NAICS", DataReader) = True Then
            obj.Category_NAICS_NAICS = WC_Data.GetDataReaderItemValue("Category_NAICS_NAICS", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Category_NAICS_NAICSDescr", DataReader) = True Then
            obj.Category_NAICS_NAICSDescr = WC_Data.GetDataReaderItemValue("Category_NAICS_NAICSDescr", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("SubCategory_NAICS_NAICS", DataReader) = True Then
            obj.SubCategory_NAICS_NAICS = WC_Data.GetDataReaderItemValue("SubCategory_NAICS_NAICS", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("SubCategory_NAICS_NAICSDescr", DataReader) = True Then
            obj.SubCategory_NAICS_NAICSDescr = WC_Data.GetDataReaderItemValue("SubCategory_NAICS_NAICSDescr", DataReader)
        End If
        ' ListingType_, ListingTypeDetails_ and MobileAppListingType_ carry the same eight fields,
        ' each from a different joined type row. Each group must be added to or changed in all
        ' three places if the shared shape changes.
        If WC_Data.DataReaderHasColumn("ListingType_ListingTypeID", DataReader) = True Then
            obj.ListingType_ListingTypeID = WC_Data.GetDataReaderItemValue("ListingType_ListingTypeID", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("ListingType_ListingType", DataReader) = True Then
            obj.ListingType_ListingType = WC_Data.GetDataReaderItemValue("ListingType_ListingType", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("ListingType_Descr", DataReader) = True Then
            obj.ListingType_Descr = WC_Data.GetDataReaderItemValue("ListingType_Descr", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("ListingType_DateCreated", DataReader) = True Then
            obj.ListingType_DateCreated = WC_Data.GetDataReaderItemValue("ListingType_DateCreated", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("ListingType_DateChanged", DataReader) = True Then
            obj.ListingType_DateChanged = WC_Data.GetDataReaderItemValue("ListingType_DateChanged", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("ListingType_ChangedBy", DataReader) = True Then
            obj.ListingType_ChangedBy = WC_Data.GetDataReaderItemValue("ListingType_ChangedBy", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("ListingType_CssClass_Listing", DataReader) = True Then
            obj.ListingType_CssClass_Listing = WC_Data.GetDataReaderItemValue("ListingType_CssClass_Listing", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("ListingType_CssClass_Detail", DataReader) = True Then
            obj.ListingType_CssClass_Detail = WC_Data.GetDataReaderItemValue("ListingType_CssClass_Detail", DataReader)
        End If

        ' The details-page type group repeats the ListingType_ fields, including both CSS class
        ' columns, under its own prefix, so each page kind can use a different type row.
        If WC_Data.DataReaderHasColumn("ListingTypeDetails_ListingTypeID", DataReader) = True Then
            obj.ListingTypeDetails_ListingTypeID = WC_Data.GetDataReaderItemValue("ListingTypeDetails_ListingTypeID", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("ListingTypeDetails_ListingType", DataReader) = True Then
            obj.ListingTypeDetails_ListingType = WC_Data.GetDataReaderItemValue("ListingTypeDetails_ListingType", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("ListingTypeDetails_Descr", DataReader) = True Then
            obj.ListingTypeDetails_Descr = WC_Data.GetDataReaderItemValue("ListingTypeDetails_Descr", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("ListingTypeDetails_DateCreated", DataReader) = True Then
            obj.ListingTypeDetails_DateCreated = WC_Data.GetDataReaderItemValue("ListingTypeDetails_DateCreated", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("ListingTypeDetails_DateChanged", DataReader) = True Then
            obj.ListingTypeDetails_DateChanged = WC_Data.GetDataReaderItemValue("ListingTypeDetails_DateChanged", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("ListingTypeDetails_ChangedBy", DataReader) = True Then
            obj.ListingTypeDetails_ChangedBy = WC_Data.GetDataReaderItemValue("ListingTypeDetails_ChangedBy", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("ListingTypeDetails_CssClass_Listing", DataReader) = True Then
            obj.ListingTypeDetails_CssClass_Listing = WC_Data.GetDataReaderItemValue("ListingTypeDetails_CssClass_Listing", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("ListingTypeDetails_CssClass_Detail", DataReader) = True Then
            obj.ListingTypeDetails_CssClass_Detail = WC_Data.GetDataReaderItemValue("ListingTypeDetails_CssClass_Detail", DataReader)
        End If
        ' The mobile-app type group is the third copy of the same field set. A query that joins
        ' only the main listing type leaves these properties unchanged.
        If WC_Data.DataReaderHasColumn("MobileAppListingType_ListingTypeID", DataReader) = True Then
            obj.MobileAppListingType_ListingTypeID = WC_Data.GetDataReaderItemValue("MobileAppListingType_ListingTypeID", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("MobileAppListingType_ListingType", DataReader) = True Then
            obj.MobileAppListingType_ListingType = WC_Data.GetDataReaderItemValue("MobileAppListingType_ListingType", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("MobileAppListingType_Descr", DataReader) = True Then
            obj.MobileAppListingType_Descr = WC_Data.GetDataReaderItemValue("MobileAppListingType_Descr", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("MobileAppListingType_DateCreated", DataReader) = True Then
            obj.MobileAppListingType_DateCreated = WC_Data.GetDataReaderItemValue("MobileAppListingType_DateCreated", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("MobileAppListingType_DateChanged", DataReader) = True Then
            obj.MobileAppListingType_DateChanged = WC_Data.GetDataReaderItemValue("MobileAppListingType_DateChanged", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("MobileAppListingType_ChangedBy", DataReader) = True Then
            obj.MobileAppListingType_ChangedBy = WC_Data.GetDataReaderItemValue("MobileAppListingType_ChangedBy", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("MobileAppListingType_CssClass_Listing", DataReader) = True Then
            obj.MobileAppListingType_CssClass_Listing = WC_Data.GetDataReaderItemValue("MobileAppListingType_CssClass_Listing", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("MobileAppListingType_CssClass_Detail", DataReader) = True Then
            obj.MobileAppListingType_CssClass_Detail = WC_Data.GetDataReaderItemValue("MobileAppListingType_CssClass_Detail", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("FacebookURL", DataReader) = True Then
            obj.FacebookURL = WC_Data.GetDataReaderItemValue("Listing_FacebookURL", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("TwitterURL", DataReader) = True Then
            ' TwitterURL is checked and read under the same bare column name, with no table
            ' prefix.
            obj.TwitterURL = WC_Data.GetDataReaderItemValue("TwitterURL", DataReader)
        End If

        ' A new Random is created on every call, and the method keeps no state of its own between
        ' calls.
        Dim oRand As New Random
        ' RandomSort gets a NextDouble value in the range 0.0 up to but not including 1.0,
        ' converted to text with the current culture, for example "0.4172...", or "0,4172..."
        ' where the comma is the decimal separator. Each call produces a fresh value, so mapping
        ' the same row twice gives two different RandomSort values.
        obj.RandomSort = oRand.NextDouble.ToString

        ' The category segment is "/" followed by the helper's URL form of
        ' ListingCategory_Category. If the helper returns "Restaurants", the segment is
        ' "/Restaurants". The segment uses whatever ListingCategory_Category holds at this point,
        ' including a value left from before the call.
        Dim RootRelativeCategoryLink As String = "/" & WC_URLRewriteManager2.GetURLSafeStringWithSpaceCharacterReplacement(obj.ListingCategory_Category)
        ' When the helper returns an empty string, the concatenation above is just "/". That is
        ' collapsed to "" so an empty category adds no stray slash to the links built below.
        If RootRelativeCategoryLink = "/" Then
            RootRelativeCategoryLink = ""
        End If

        ' The subcategory segment is built the same way from ListingSubCategory_SubCategory and
        ' collapses to "" by the same rule. For example, "Pizza" gives "/Pizza", and empty text
        ' gives "".
        Dim RootRelativeSubCategoryLink As String = "/" & WC_URLRewriteManager2.GetURLSafeStringWithSpaceCharacterReplacement(obj.ListingSubCategory_SubCategory)
        If RootRelativeSubCategoryLink = "/" Then
            RootRelativeSubCategoryLink = ""
        End If

        ' The category link is the category segment alone, for example "/Restaurants", or "" when
        ' the category text maps to nothing.
        obj.DirectoryLink_RootRelativeCategoryLink = RootRelativeCategoryLink
        ' The subcategory link joins the two segments. "/Restaurants" and "/Pizza" give
        ' "/Restaurants/Pizza". An empty subcategory gives "/Restaurants". An empty category with
        ' "/Pizza" gives "/Pizza".
        obj.DirectoryLink_RootRelativeSubCategoryLink = RootRelativeCategoryLink & RootRelativeSubCategoryLink


        ' The detail link uses the category segment, not the subcategory, followed by "/" and the
        ' URL form of ProperDisplayName, and this slash is not collapsed. A category
        ' "/Restaurants" and a name "Joes Diner" mapped by the helper give "/Restaurants/" plus
        ' the mapped name. An empty category gives "/" plus the mapped name alone.
        obj.DirectoryLink_RootRelativeListingDetailLink = RootRelativeCategoryLink & "/" & WC_URLRewriteManager2.GetURLSafeStringWithSpaceCharacterReplacement(obj.ProperDisplayName)

    End Sub
End Class
