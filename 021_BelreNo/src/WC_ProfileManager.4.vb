' Copies the current row of a SqlDataReader into an existing WC_Profile by matching column names
' to properties, with one guarded assignment per property. Each assignment first asks
' WC_Data.DataReaderHasColumn whether the result set carries that column. This lets one mapper
' serve queries that select only some of the columns, and any property whose column is absent
' keeps the value the object already held. Columns prefixed Profile_ fill the profile's own
' fields, while the unprefixed and otherwise-prefixed names fill extra fields supplied with the
' same row. The caller must already have moved the reader onto a row, and owns both the reader and
' the object, which is filled in place. After every column has been read, an encrypted form of the
' profile id is derived from the mapped ProfileId.
Imports System.Data.SqlClient

Imports Telerik.Windows.Controls

Imports WelviNo

Partial Public Class WC_ProfileManager
    Inherits WC_DataManagerBase

    'Map data reader to object
    Public Overloads Shared Sub MapDataReaderToObject(ByVal DataReader As SqlDataReader, ByVal obj As WC_Profile)

        'Integer
        If WC_Data.DataReaderHasColumn("Profile_ProfileId", DataReader) = True Then obj.ProfileId = WC_Data.GetDataReaderItemValue("Profile_ProfileId", DataReader)

        'Boolean
        If WC_Data.DataReaderHasColumn("Profile_OrgInd", DataReader) = True Then obj.OrgInd = WC_Data.GetDataReaderItemValue("Profile_OrgInd", DataReader)

        'String
        If WC_Data.DataReaderHasColumn("Profile_OrgName", DataReader) = True Then obj.OrgName = WC_Data.GetDataReaderItemValue("Profile_OrgName", DataReader)
        ' Each line passes the column name twice, once to test for it and once to fetch it, so
        ' renaming a column means changing both literals. If only the first literal stops
        ' matching, the property is silently skipped rather than failing.
        If WC_Data.DataReaderHasColumn("Profile_FirstName", DataReader) = True Then obj.FirstName = WC_Data.GetDataReaderItemValue("Profile_FirstName", DataReader)
        If WC_Data.DataReaderHasColumn("Profile_LastName", DataReader) = True Then obj.LastName = WC_Data.GetDataReaderItemValue("Profile_LastName", DataReader)
        If WC_Data.DataReaderHasColumn("Profile_Mi", DataReader) = True Then obj.Mi = WC_Data.GetDataReaderItemValue("Profile_Mi", DataReader)
        If WC_Data.DataReaderHasColumn("Profile_Prefix", DataReader) = True Then obj.Prefix = WC_Data.GetDataReaderItemValue("Profile_Prefix", DataReader)
        If WC_Data.DataReaderHasColumn("Profile_Suffix", DataReader) = True Then obj.Suffix = WC_Data.GetDataReaderItemValue("Profile_Suffix", DataReader)
        ' Title is filled only from Profile_Title. The MC_ block further down has two title
        ' columns of its own, MC_RelationTitle and MC_PersonalTitle, and no plain MC_Title.
        If WC_Data.DataReaderHasColumn("Profile_Title", DataReader) = True Then obj.Title = WC_Data.GetDataReaderItemValue("Profile_Title", DataReader)
        If WC_Data.DataReaderHasColumn("Profile_Address1", DataReader) = True Then obj.Address1 = WC_Data.GetDataReaderItemValue("Profile_Address1", DataReader)
        If WC_Data.DataReaderHasColumn("Profile_Address2", DataReader) = True Then obj.Address2 = WC_Data.GetDataReaderItemValue("Profile_Address2", DataReader)
        If WC_Data.DataReaderHasColumn("Profile_City", DataReader) = True Then obj.City = WC_Data.GetDataReaderItemValue("Profile_City", DataReader)
        If WC_Data.DataReaderHasColumn("Profile_State", DataReader) = True Then obj.State = WC_Data.GetDataReaderItemValue("Profile_State", DataReader)
        ' Zip and ZipExt are separate columns and separate properties, and nothing here joins
        ' them. A caller that wants one combined postal code has to build it from the two.
        If WC_Data.DataReaderHasColumn("Profile_Zip", DataReader) = True Then obj.Zip = WC_Data.GetDataReaderItemValue("Profile_Zip", DataReader)
        If WC_Data.DataReaderHasColumn("Profile_ZipExt", DataReader) = True Then obj.ZipExt = WC_Data.GetDataReaderItemValue("Profile_ZipExt", DataReader)
        If WC_Data.DataReaderHasColumn("Profile_County", DataReader) = True Then obj.County = WC_Data.GetDataReaderItemValue("Profile_County", DataReader)
        If WC_Data.DataReaderHasColumn("Profile_Country", DataReader) = True Then obj.Country = WC_Data.GetDataReaderItemValue("Profile_Country", DataReader)
        If WC_Data.DataReaderHasColumn("Profile_WorkPhone", DataReader) = True Then obj.WorkPhone = WC_Data.GetDataReaderItemValue("Profile_WorkPhone", DataReader)
        ' PhoneDefault is read between the work and home numbers but is its own column. This
        ' method does not use it to choose among WorkPhone, HomePhone and CellPhone.
        If WC_Data.DataReaderHasColumn("Profile_PhoneDefault", DataReader) = True Then obj.PhoneDefault = WC_Data.GetDataReaderItemValue("Profile_PhoneDefault", DataReader)
        If WC_Data.DataReaderHasColumn("Profile_HomePhone", DataReader) = True Then obj.HomePhone = WC_Data.GetDataReaderItemValue("Profile_HomePhone", DataReader)
        If WC_Data.DataReaderHasColumn("Profile_CellPhone", DataReader) = True Then obj.CellPhone = WC_Data.GetDataReaderItemValue("Profile_CellPhone", DataReader)
        If WC_Data.DataReaderHasColumn("Profile_Ext", DataReader) = True Then obj.Ext = WC_Data.GetDataReaderItemValue("Profile_Ext", DataReader)
        If WC_Data.DataReaderHasColumn("Profile_Fax", DataReader) = True Then obj.Fax = WC_Data.GetDataReaderItemValue("Profile_Fax", DataReader)
        ' Email is copied exactly as stored. The NoEmail flag read further down is mapped on its
        ' own, and this method does not clear or change Email when that flag is set.
        If WC_Data.DataReaderHasColumn("Profile_Email", DataReader) = True Then obj.Email = WC_Data.GetDataReaderItemValue("Profile_Email", DataReader)
        If WC_Data.DataReaderHasColumn("Profile_Website", DataReader) = True Then obj.Website = WC_Data.GetDataReaderItemValue("Profile_Website", DataReader)
        ' The Member, Prospect, Employee and Vendor lines sit under the String heading. The
        ' headings in this method are only groupings; the type a value ends up as is set by the
        ' property it is assigned to.
        If WC_Data.DataReaderHasColumn("Profile_Member", DataReader) = True Then obj.Member = WC_Data.GetDataReaderItemValue("Profile_Member", DataReader)
        If WC_Data.DataReaderHasColumn("Profile_Prospect", DataReader) = True Then obj.Prospect = WC_Data.GetDataReaderItemValue("Profile_Prospect", DataReader)
        If WC_Data.DataReaderHasColumn("Profile_Employee", DataReader) = True Then obj.Employee = WC_Data.GetDataReaderItemValue("Profile_Employee", DataReader)
        If WC_Data.DataReaderHasColumn("Profile_Vendor", DataReader) = True Then obj.Vendor = WC_Data.GetDataReaderItemValue("Profile_Vendor", DataReader)
        If WC_Data.DataReaderHasColumn("Profile_ReportName", DataReader) = True Then obj.ReportName = WC_Data.GetDataReaderItemValue("Profile_ReportName", DataReader)
        If WC_Data.DataReaderHasColumn("Profile_ASF", DataReader) = True Then obj.ASF = WC_Data.GetDataReaderItemValue("Profile_ASF", DataReader)
        If WC_Data.DataReaderHasColumn("Profile_EmployeesFT", DataReader) = True Then obj.EmployeesFT = Convert.ToDouble(CDec(WC_Data.GetDataReaderItemValue("Profile_EmployeesFT", DataReader)))
        ' The part-time count uses the same two-step conversion, so both counts can hold
        ' fractions. For example, 2.5 is read as 2.5D and stored as the Double 2.5.
        If WC_Data.DataReaderHasColumn("Profile_EmployeesPT", DataReader) = True Then obj.EmployeesPT = Convert.ToDouble(CDec(WC_Data.GetDataReaderItemValue("Profile_EmployeesPT", DataReader)))
        If WC_Data.DataReaderHasColumn("Profile_NAICSCode", DataReader) = True Then obj.NAICSCode = WC_Data.GetDataReaderItemValue("Profile_NAICSCode", DataReader)
        If WC_Data.DataReaderHasColumn("Profile_SicCode", DataReader) = True Then obj.SicCode = WC_Data.GetDataReaderItemValue("Profile_SicCode", DataReader)
        If WC_Data.DataReaderHasColumn("Profile_Referredby", DataReader) = True Then obj.Referredby = WC_Data.GetDataReaderItemValue("Profile_Referredby", DataReader)
        If WC_Data.DataReaderHasColumn("Profile_SalFormal", DataReader) = True Then obj.SalFormal = WC_Data.GetDataReaderItemValue("Profile_SalFormal", DataReader)
        ' SalFormal, SalInformal, SalMailLabel and Sal4 through Sal6 are each mapped from their
        ' own column. None of them falls back to another when its column is missing or empty.
        If WC_Data.DataReaderHasColumn("Profile_SalInformal", DataReader) = True Then obj.SalInformal = WC_Data.GetDataReaderItemValue("Profile_SalInformal", DataReader)
        If WC_Data.DataReaderHasColumn("Profile_SalMailLabel", DataReader) = True Then obj.SalMailLabel = WC_Data.GetDataReaderItemValue("Profile_SalMailLabel", DataReader)
        If WC_Data.DataReaderHasColumn("Profile_Sal4", DataReader) = True Then obj.Sal4 = WC_Data.GetDataReaderItemValue("Profile_Sal4", DataReader)
        If WC_Data.DataReaderHasColumn("Profile_Sal5", DataReader) = True Then obj.Sal5 = WC_Data.GetDataReaderItemValue("Profile_Sal5", DataReader)
        If WC_Data.DataReaderHasColumn("Profile_Sal6", DataReader) = True Then obj.Sal6 = WC_Data.GetDataReaderItemValue("Profile_Sal6", DataReader)
        If WC_Data.DataReaderHasColumn("Profile_Gender", DataReader) = True Then obj.Gender = WC_Data.GetDataReaderItemValue("Profile_Gender", DataReader)
        If WC_Data.DataReaderHasColumn("Profile_SSN", DataReader) = True Then obj.SSN = WC_Data.GetDataReaderItemValue("Profile_SSN", DataReader)
        If WC_Data.DataReaderHasColumn("Profile_TaxID", DataReader) = True Then obj.TaxID = WC_Data.GetDataReaderItemValue("Profile_TaxID", DataReader)

        'Date
        If WC_Data.DataReaderHasColumn("Profile_BirthDate", DataReader) = True Then obj.BirthDate = WC_Data.GetDataReaderItemValue("Profile_BirthDate", DataReader)
        ' DateCreated and DateChanged are read like any other column. Nothing in this method sets
        ' or updates them, so they reflect the stored row as the query returned it.
        If WC_Data.DataReaderHasColumn("Profile_DateCreated", DataReader) = True Then obj.DateCreated = WC_Data.GetDataReaderItemValue("Profile_DateCreated", DataReader)
        If WC_Data.DataReaderHasColumn("Profile_DateChanged", DataReader) = True Then obj.DateChanged = WC_Data.GetDataReaderItemValue("Profile_DateChanged", DataReader)

        'More Strings
        If WC_Data.DataReaderHasColumn("Profile_UC1", DataReader) = True Then obj.UC1 = WC_Data.GetDataReaderItemValue("Profile_UC1", DataReader)
        ' UC1 through UC10 are mapped one at a time, with no loop. Adding another numbered column
        ' needs its own line here as well as a matching property on WC_Profile.
        If WC_Data.DataReaderHasColumn("Profile_UC2", DataReader) = True Then obj.UC2 = WC_Data.GetDataReaderItemValue("Profile_UC2", DataReader)
        If WC_Data.DataReaderHasColumn("Profile_UC3", DataReader) = True Then obj.UC3 = WC_Data.GetDataReaderItemValue("Profile_UC3", DataReader)
        If WC_Data.DataReaderHasColumn("Profile_UC4", DataReader) = True Then obj.UC4 = WC_Data.GetDataReaderItemValue("Profile_UC4", DataReader)
        If WC_Data.DataReaderHasColumn("Profile_UC5", DataReader) = True Then obj.UC5 = WC_Data.GetDataReaderItemValue("Profile_UC5", DataReader)
        If WC_Data.DataReaderHasColumn("Profile_UC6", DataReader) = True Then obj.UC6 = WC_Data.GetDataReaderItemValue("Profile_UC6", DataReader)
        If WC_Data.DataReaderHasColumn("Profile_UC7", DataReader) = True Then obj.UC7 = WC_Data.GetDataReaderItemValue("Profile_UC7", DataReader)
        If WC_Data.DataReaderHasColumn("Profile_UC8", DataReader) = True Then obj.UC8 = WC_Data.GetDataReaderItemValue("Profile_UC8", DataReader)
        If WC_Data.DataReaderHasColumn("Profile_UC9", DataReader) = True Then obj.UC9 = WC_Data.GetDataReaderItemValue("Profile_UC9", DataReader)
        If WC_Data.DataReaderHasColumn("Profile_UC10", DataReader) = True Then obj.UC10 = WC_Data.GetDataReaderItemValue("Profile_UC10", DataReader)
        If WC_Data.DataReaderHasColumn("Profile_UserName", DataReader) = True Then obj.UserName = WC_Data.GetDataReaderItemValue("Profile_UserName", DataReader)
        If WC_Data.DataReaderHasColumn("Profile_Password", DataReader) = True Then obj.Password = WC_Data.GetDataReaderItemValue("Profile_Password", DataReader)
        ' The column and the property both keep the spelling PreferedContact, unlike
        ' PreferredPaymentMethod and PreferredEmailType below. A text search for one spelling will
        ' not find the other.
        If WC_Data.DataReaderHasColumn("Profile_PreferedContact", DataReader) = True Then obj.PreferedContact = WC_Data.GetDataReaderItemValue("Profile_PreferedContact", DataReader)

        'Boolean
        If WC_Data.DataReaderHasColumn("Profile_Inactive", DataReader) = True Then obj.Inactive = WC_Data.GetDataReaderItemValue("Profile_Inactive", DataReader)

        'Date
        If WC_Data.DataReaderHasColumn("Profile_DateInactive", DataReader) = True Then obj.DateInactive = WC_Data.GetDataReaderItemValue("Profile_DateInactive", DataReader)

        'String
        If WC_Data.DataReaderHasColumn("Profile_CustStatus", DataReader) = True Then obj.CustStatus = WC_Data.GetDataReaderItemValue("Profile_CustStatus", DataReader)

        'Integer
        If WC_Data.DataReaderHasColumn("Profile_SoldBy", DataReader) = True Then obj.SoldBy = WC_Data.GetDataReaderItemValue("Profile_SoldBy", DataReader)
        ' SoldBy and AssignedTo are grouped under the Integer heading. Their matching user-name
        ' columns, Profile_SoldByUserName and Profile_AssignedToUserName, are read later and
        ' filled independently. A query can therefore supply the number without the name, or the
        ' name without the number.
        If WC_Data.DataReaderHasColumn("Profile_AssignedTo", DataReader) = True Then obj.AssignedTo = WC_Data.GetDataReaderItemValue("Profile_AssignedTo", DataReader)

        'Boolean
        If WC_Data.DataReaderHasColumn("Profile_BillManually", DataReader) = True Then obj.BillManually = WC_Data.GetDataReaderItemValue("Profile_BillManually", DataReader)

        'String
        If WC_Data.DataReaderHasColumn("Profile_PreferredPaymentMethod", DataReader) = True Then obj.PreferredPaymentMethod = WC_Data.GetDataReaderItemValue("Profile_PreferredPaymentMethod", DataReader)

        'Integer
        If WC_Data.DataReaderHasColumn("Profile_MembershipLevelId", DataReader) = True Then obj.MembershipLevelId = WC_Data.GetDataReaderItemValue("Profile_MembershipLevelId", DataReader)

        'String
        If WC_Data.DataReaderHasColumn("Profile_CreditRating", DataReader) = True Then obj.CreditRating = WC_Data.GetDataReaderItemValue("Profile_CreditRating", DataReader)
        If WC_Data.DataReaderHasColumn("Profile_DBA", DataReader) = True Then obj.DBA = WC_Data.GetDataReaderItemValue("Profile_DBA", DataReader)

        'Boolean
        If WC_Data.DataReaderHasColumn("Profile_NoEmail", DataReader) = True Then obj.NoEmail = WC_Data.GetDataReaderItemValue("Profile_NoEmail", DataReader)

        'String
        If WC_Data.DataReaderHasColumn("Profile_ImageURL", DataReader) = True Then obj.ImageURL = WC_Data.GetDataReaderItemValue("Profile_ImageURL", DataReader)

        'Boolean
        If WC_Data.DataReaderHasColumn("Profile_NoFax", DataReader) = True Then obj.NoFax = WC_Data.GetDataReaderItemValue("Profile_NoFax", DataReader)

        'Integer
        If WC_Data.DataReaderHasColumn("Profile_InheritAddressFrom", DataReader) = True Then obj.InheritAddressFrom = WC_Data.GetDataReaderItemValue("Profile_InheritAddressFrom", DataReader)

        'String
        If WC_Data.DataReaderHasColumn("Profile_PreferredEmailType", DataReader) = True Then obj.PreferredEmailType = WC_Data.GetDataReaderItemValue("Profile_PreferredEmailType", DataReader)

        'Integer
        If WC_Data.DataReaderHasColumn("Profile_InheritPhoneFrom", DataReader) = True Then obj.InheritPhoneFrom = WC_Data.GetDataReaderItemValue("Profile_InheritPhoneFrom", DataReader)

        'Date
        If WC_Data.DataReaderHasColumn("Profile_NextContactDate", DataReader) = True Then obj.NextContactDate = WC_Data.GetDataReaderItemValue("Profile_NextContactDate", DataReader)

        'Integer
        If WC_Data.DataReaderHasColumn("Profile_FD_RotateOrder", DataReader) = True Then obj.FD_RotateOrder = WC_Data.GetDataReaderItemValue("Profile_FD_RotateOrder", DataReader)

        'Integer
        If WC_Data.DataReaderHasColumn("Profile_Customers", DataReader) = True Then obj.Customers = WC_Data.GetDataReaderItemValue("Profile_Customers", DataReader)

        ' From here on, the column names lack the Profile_ prefix or carry a different one. These
        ' fields are filled only when the query produces columns with exactly these names.
        If WC_Data.DataReaderHasColumn("PrimaryRelatedOrganizationReportName", DataReader) = True Then obj.PrimaryRelatedOrganizationReportName = WC_Data.GetDataReaderItemValue("PrimaryRelatedOrganizationReportName", DataReader)
        ' This related-organization id is copied as it is. Only ProfileId feeds the encrypted id
        ' computed at the end of the method.
        If WC_Data.DataReaderHasColumn("PrimaryRelatedOrganizationProfileID", DataReader) = True Then obj.PrimaryRelatedOrganizationProfileID = WC_Data.GetDataReaderItemValue("PrimaryRelatedOrganizationProfileID", DataReader)

        If WC_Data.DataReaderHasColumn("PrimaryRelatedOrganizationMember", DataReader) = True Then obj.PrimaryRelatedOrganizationMember = WC_Data.GetDataReaderItemValue("PrimaryRelatedOrganizationMember", DataReader)
        If WC_Data.DataReaderHasColumn("PrimaryRelatedOrganization_IconColor", DataReader) = True Then obj.PrimaryRelatedOrganization_IconColor = WC_Data.GetDataReaderItemValue("PrimaryRelatedOrganization_IconColor", DataReader)

        'Strings
        If WC_Data.DataReaderHasColumn("Profile_AssignedToUserName", DataReader) = True Then obj.AssignedToUserName = WC_Data.GetDataReaderItemValue("Profile_AssignedToUserName", DataReader)
        If WC_Data.DataReaderHasColumn("Profile_SoldByUserName", DataReader) = True Then obj.SoldByUserName = WC_Data.GetDataReaderItemValue("Profile_SoldByUserName", DataReader)

        ' AnnualDues appears after the Strings heading but takes whatever type its property
        ' declares. Its column carries the Profile_ prefix, like the profile's own fields.
        If WC_Data.DataReaderHasColumn("Profile_AnnualDues", DataReader) = True Then obj.AnnualDues = WC_Data.GetDataReaderItemValue("Profile_AnnualDues", DataReader)

        ' The MC_ block repeats many of the profile's own kinds of field (name parts, address,
        ' phones, flags) under a separate prefix. These columns fill a second set of MC_
        ' properties and do not touch the Profile_ values assigned above.
        If WC_Data.DataReaderHasColumn("MC_ProfileID", DataReader) = True Then obj.MC_ProfileID = WC_Data.GetDataReaderItemValue("MC_ProfileID", DataReader)
        If WC_Data.DataReaderHasColumn("MC_ReportName", DataReader) = True Then obj.MC_ReportName = WC_Data.GetDataReaderItemValue("MC_ReportName", DataReader)
        If WC_Data.DataReaderHasColumn("MC_ASF", DataReader) = True Then obj.MC_ASF = WC_Data.GetDataReaderItemValue("MC_ASF", DataReader)
        If WC_Data.DataReaderHasColumn("MC_FirstName", DataReader) = True Then obj.MC_FirstName = WC_Data.GetDataReaderItemValue("MC_FirstName", DataReader)
        If WC_Data.DataReaderHasColumn("MC_LastName", DataReader) = True Then obj.MC_LastName = WC_Data.GetDataReaderItemValue("MC_LastName", DataReader)
        ' This literal is MC_MI in capitals, while the profile's own column is Profile_Mi. Whether
        ' a difference in case still matches depends on the lookup inside WC_Data, so keep each
        ' literal exactly as written.
        If WC_Data.DataReaderHasColumn("MC_MI", DataReader) = True Then obj.MC_MI = WC_Data.GetDataReaderItemValue("MC_MI", DataReader)
        If WC_Data.DataReaderHasColumn("MC_Prefix", DataReader) = True Then obj.MC_Prefix = WC_Data.GetDataReaderItemValue("MC_Prefix", DataReader)
        If WC_Data.DataReaderHasColumn("MC_Suffix", DataReader) = True Then obj.MC_Suffix = WC_Data.GetDataReaderItemValue("MC_Suffix", DataReader)
        If WC_Data.DataReaderHasColumn("MC_Address1", DataReader) = True Then obj.MC_Address1 = WC_Data.GetDataReaderItemValue("MC_Address1", DataReader)
        If WC_Data.DataReaderHasColumn("MC_Address2", DataReader) = True Then obj.MC_Address2 = WC_Data.GetDataReaderItemValue("MC_Address2", DataReader)
        If WC_Data.DataReaderHasColumn("MC_City", DataReader) = True Then obj.MC_City = WC_Data.GetDataReaderItemValue("MC_City", DataReader)
        If WC_Data.DataReaderHasColumn("MC_State", DataReader) = True Then obj.MC_State = WC_Data.GetDataReaderItemValue("MC_State", DataReader)
        If WC_Data.DataReaderHasColumn("MC_Zip", DataReader) = True Then obj.MC_Zip = WC_Data.GetDataReaderItemValue("MC_Zip", DataReader)
        If WC_Data.DataReaderHasColumn("MC_ZipExt", DataReader) = True Then obj.MC_ZipExt = WC_Data.GetDataReaderItemValue("MC_ZipExt", DataReader)
        If WC_Data.DataReaderHasColumn("MC_County", DataReader) = True Then obj.MC_County = WC_Data.GetDataReaderItemValue("MC_County", DataReader)
        If WC_Data.DataReaderHasColumn("MC_Country", DataReader) = True Then obj.MC_Country = WC_Data.GetDataReaderItemValue("MC_Country", DataReader)
        ' The MC_ block has two title columns, RelationTitle and PersonalTitle, where the profile
        ' itself has only Title. Each one maps to its own property.
        If WC_Data.DataReaderHasColumn("MC_RelationTitle", DataReader) = True Then obj.MC_RelationTitle = WC_Data.GetDataReaderItemValue("MC_RelationTitle", DataReader)
        If WC_Data.DataReaderHasColumn("MC_PersonalTitle", DataReader) = True Then obj.MC_PersonalTitle = WC_Data.GetDataReaderItemValue("MC_PersonalTitle", DataReader)
        If WC_Data.DataReaderHasColumn("MC_WorkPhone", DataReader) = True Then obj.MC_WorkPhone = WC_Data.GetDataReaderItemValue("MC_WorkPhone", DataReader)
        If WC_Data.DataReaderHasColumn("MC_HomePhone", DataReader) = True Then obj.MC_HomePhone = WC_Data.GetDataReaderItemValue("MC_HomePhone", DataReader)
        If WC_Data.DataReaderHasColumn("MC_CellPhone", DataReader) = True Then obj.MC_CellPhone = WC_Data.GetDataReaderItemValue("MC_CellPhone", DataReader)
        If WC_Data.DataReaderHasColumn("MC_Ext", DataReader) = True Then obj.MC_Ext = WC_Data.GetDataReaderItemValue("MC_Ext", DataReader)
        If WC_Data.DataReaderHasColumn("MC_Fax", DataReader) = True Then obj.MC_Fax = WC_Data.GetDataReaderItemValue("MC_Fax", DataReader)
        If WC_Data.DataReaderHasColumn("MC_Email", DataReader) = True Then obj.MC_Email = WC_Data.GetDataReaderItemValue("MC_Email", DataReader)
        If WC_Data.DataReaderHasColumn("MC_Website", DataReader) = True Then obj.MC_Website = WC_Data.GetDataReaderItemValue("MC_Website", DataReader)
        If WC_Data.DataReaderHasColumn("MC_Member", DataReader) = True Then obj.MC_Member = WC_Data.GetDataReaderItemValue("MC_Member", DataReader)
        If WC_Data.DataReaderHasColumn("MC_Prospect", DataReader) = True Then obj.MC_Prospect = WC_Data.GetDataReaderItemValue("MC_Prospect", DataReader)
        ' MC_PhoneDefault comes last in this block, although its profile counterpart sits among
        ' the phone numbers. The order of these lines does not matter, because each one reads its
        ' column by name rather than by position.
        If WC_Data.DataReaderHasColumn("MC_PhoneDefault", DataReader) = True Then obj.MC_PhoneDefault = WC_Data.GetDataReaderItemValue("MC_PhoneDefault", DataReader)

        ' Mailing and billing addresses go into flat ProfileAddress_ properties, six for each
        ' kind, separate from Address1 and Address2 on the profile itself. Neither kind has a
        ' county or country field.
        If WC_Data.DataReaderHasColumn("ProfileAddress_MailingAddress1", DataReader) = True Then obj.ProfileAddress_MailingAddress1 = WC_Data.GetDataReaderItemValue("ProfileAddress_MailingAddress1", DataReader)
        If WC_Data.DataReaderHasColumn("ProfileAddress_MailingAddress2", DataReader) = True Then obj.ProfileAddress_MailingAddress2 = WC_Data.GetDataReaderItemValue("ProfileAddress_MailingAddress2", DataReader)
        If WC_Data.DataReaderHasColumn("ProfileAddress_MailingCity", DataReader) = True Then obj.ProfileAddress_MailingCity = WC_Data.GetDataReaderItemValue("ProfileAddress_MailingCity", DataReader)
        If WC_Data.DataReaderHasColumn("ProfileAddress_MailingState", DataReader) = True Then obj.ProfileAddress_MailingState = WC_Data.GetDataReaderItemValue("ProfileAddress_MailingState", DataReader)
        If WC_Data.DataReaderHasColumn("ProfileAddress_MailingZip", DataReader) = True Then obj.ProfileAddress_MailingZip = WC_Data.GetDataReaderItemValue("ProfileAddress_MailingZip", DataReader)
        If WC_Data.DataReaderHasColumn("ProfileAddress_MailingZipExt", DataReader) = True Then obj.ProfileAddress_MailingZipExt = WC_Data.GetDataReaderItemValue("ProfileAddress_MailingZipExt", DataReader)
        If WC_Data.DataReaderHasColumn("ProfileAddress_BillingAddress1", DataReader) = True Then obj.ProfileAddress_BillingAddress1 = WC_Data.GetDataReaderItemValue("ProfileAddress_BillingAddress1", DataReader)
        If WC_Data.DataReaderHasColumn("ProfileAddress_BillingAddress2", DataReader) = True Then obj.ProfileAddress_BillingAddress2 = WC_Data.GetDataReaderItemValue("ProfileAddress_BillingAddress2", DataReader)
        If WC_Data.DataReaderHasColumn("ProfileAddress_BillingCity", DataReader) = True Then obj.ProfileAddress_BillingCity = WC_Data.GetDataReaderItemValue("ProfileAddress_BillingCity", DataReader)
        If WC_Data.DataReaderHasColumn("ProfileAddress_BillingState", DataReader) = True Then obj.ProfileAddress_BillingState = WC_Data.GetDataReaderItemValue("ProfileAddress_BillingState", DataReader)
        If WC_Data.DataReaderHasColumn("ProfileAddress_BillingZip", DataReader) = True Then obj.ProfileAddress_BillingZip = WC_Data.GetDataReaderItemValue("ProfileAddress_BillingZip", DataReader)
        If WC_Data.DataReaderHasColumn("ProfileAddress_BillingZipExt", DataReader) = True Then obj.ProfileAddress_BillingZipExt = WC_Data.GetDataReaderItemValue("ProfileAddress_BillingZipExt", DataReader)

        If WC_Data.DataReaderHasColumn("Member_MemberSince", DataReader) = True Then obj.Member_MemberSince = WC_Data.GetDataReaderItemValue("Member_MemberSince", DataReader)
        ' Member_MemberSince and Member_MemberSource come from columns without the Profile_
        ' prefix, yet they fill properties on this same object. A query that leaves them out keeps
        ' whatever those two properties held before.
        If WC_Data.DataReaderHasColumn("Member_MemberSource", DataReader) = True Then obj.Member_MemberSource = WC_Data.GetDataReaderItemValue("Member_MemberSource", DataReader)

        If WC_Data.DataReaderHasColumn("MemberActivity_LastActivityType", DataReader) = True Then obj.MemberActivity_LastActivityType = WC_Data.GetDataReaderItemValue("MemberActivity_LastActivityType", DataReader)
        ' MemberActivity_LastActivityDate is copied straight from its column, like the date fields
        ' above. Nothing here compares it with NextContactDate or DateChanged.
        If WC_Data.DataReaderHasColumn("MemberActivity_LastActivityDate", DataReader) = True Then obj.MemberActivity_LastActivityDate = WC_Data.GetDataReaderItemValue("MemberActivity_LastActivityDate", DataReader)

        If WC_Data.DataReaderHasColumn("Listing_PrimaryListingCategory", DataReader) = True Then obj.Listing_PrimaryListingCategory = WC_Data.GetDataReaderItemValue("Listing_PrimaryListingCategory", DataReader)
        ' Only the primary listing's category, subcategory and description are mapped, one value
        ' per column. A profile's listing data here is whatever single set of values the current
        ' row carries.
        If WC_Data.DataReaderHasColumn("Listing_PrimaryListingSubCategory", DataReader) = True Then obj.Listing_PrimaryListingSubCategory = WC_Data.GetDataReaderItemValue("Listing_PrimaryListingSubCategory", DataReader)
        If WC_Data.DataReaderHasColumn("Listing_PrimaryListingDescr", DataReader) = True Then obj.Listing_PrimaryListingDescr = WC_Data.GetDataReaderItemValue("Listing_PrimaryListingDescr", DataReader)
        If WC_Data.DataReaderHasColumn("ProfileNotes_Notes", DataReader) = True Then obj.ProfileNotes_Notes = WC_Data.GetDataReaderItemValue("ProfileNotes_Notes", DataReader)

        If WC_Data.DataReaderHasColumn("IndividualRelatedProfileOrgName", DataReader) = True Then obj.IndividualRelatedProfileOrgName = WC_Data.GetDataReaderItemValue("IndividualRelatedProfileOrgName", DataReader)

        ' IconColor has no prefix, so any column named exactly IconColor in the result set fills
        ' it. MC_IconColor and PrimaryRelatedOrganization_IconColor are kept apart from it, and
        ' from each other, by their own names.
        If WC_Data.DataReaderHasColumn("IconColor", DataReader) = True Then obj.IconColor = WC_Data.GetDataReaderItemValue("IconColor", DataReader)
        If WC_Data.DataReaderHasColumn("MC_IconColor", DataReader) = True Then obj.MC_IconColor = WC_Data.GetDataReaderItemValue("MC_IconColor", DataReader)

        ' This step runs after every column has been mapped, so ProfileId holds its final value
        ' for this row. A token is derived only when EncryptedProfileID is empty and the id is
        ' positive. For example, ProfileId 42 with no token gets Encrypt("42"). A ProfileId of 0
        ' or below, or an EncryptedProfileID that is already set, is left unchanged.
        If String.IsNullOrEmpty(obj.EncryptedProfileID) = True AndAlso obj.ProfileId > 0 Then
            Dim Encrypt As New WC_Encryption
            obj.EncryptedProfileID = Encrypt.Encrypt(obj.ProfileId.ToString)
        End If

    End Sub

End Class
