' Copies one System.Data.DataRow into a WelviNo.WC_Profile by reading each known column and
' assigning it to the matching property. It is a single shared routine with no instance state: the
' caller supplies both the row and a profile object, and the object is changed in place, with
' nothing returned. Every assignment first asks WC_Data.DataRowHasColumn whether the column
' exists, so one mapper serves queries that select any subset of the listed columns. The columns
' form two groups: fields named with the Profile_ prefix, and values gathered alongside them under
' other prefixes.
Imports WelviNo

Partial Public Class WC_ProfileManager
    Inherits WC_DataManagerBase

    ''' <summary>
    ''' Fills obj from row one column at a time, with no branching other than each column check. A
    ''' column absent from the row leaves its property as it was. For example, a row holding only
    ''' Profile_ProfileId and Profile_ReportName sets just ProfileId and ReportName, and obj keeps
    ''' its earlier values everywhere else. Callers that need a clean result should pass a freshly
    ''' built WC_Profile. Because obj is written directly, passing Nothing raises a
    ''' NullReferenceException at the first column that exists.
    ''' </summary>
    Public Shared Sub MapDataRowToObject(row As System.Data.DataRow, obj As WelviNo.WC_Profile)
        ' Each line names its column twice, once in the check and once in the read, and both
        ' strings must change together when a column is renamed. Every read passes
        ' DataRowVersion.Current, so a row edited but not yet accepted supplies its edited values,
        ' not its Original ones.
        If WC_Data.DataRowHasColumn("Profile_ProfileId", row) = True Then obj.ProfileId = WC_Data.GetDataRowItemValue("Profile_ProfileId", row, DataRowVersion.Current)
        ' From here to the end of the first group, a column called Profile_X feeds the property X
        ' with the prefix removed, so ProfileId, OrgInd and OrgName keep the column's remaining
        ' name exactly.
        If WC_Data.DataRowHasColumn("Profile_OrgInd", row) = True Then obj.OrgInd = WC_Data.GetDataRowItemValue("Profile_OrgInd", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("Profile_OrgName", row) = True Then obj.OrgName = WC_Data.GetDataRowItemValue("Profile_OrgName", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("Profile_FirstName", row) = True Then obj.FirstName = WC_Data.GetDataRowItemValue("Profile_FirstName", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("Profile_LastName", row) = True Then obj.LastName = WC_Data.GetDataRowItemValue("Profile_LastName", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("Profile_Mi", row) = True Then obj.Mi = WC_Data.GetDataRowItemValue("Profile_Mi", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("Profile_Prefix", row) = True Then obj.Prefix = WC_Data.GetDataRowItemValue("Profile_Prefix", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("Profile_Suffix", row) = True Then obj.Suffix = WC_Data.GetDataRowItemValue("Profile_Suffix", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("Profile_Title", row) = True Then obj.Title = WC_Data.GetDataRowItemValue("Profile_Title", row, DataRowVersion.Current)
        ' The address block is read in a fixed order with no dependencies between steps, so lines
        ' can be reordered or removed one by one without affecting the others.
        If WC_Data.DataRowHasColumn("Profile_Address1", row) = True Then obj.Address1 = WC_Data.GetDataRowItemValue("Profile_Address1", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("Profile_Address2", row) = True Then obj.Address2 = WC_Data.GetDataRowItemValue("Profile_Address2", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("Profile_City", row) = True Then obj.City = WC_Data.GetDataRowItemValue("Profile_City", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("Profile_State", row) = True Then obj.State = WC_Data.GetDataRowItemValue("Profile_State", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("Profile_Zip", row) = True Then obj.Zip = WC_Data.GetDataRowItemValue("Profile_Zip", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("Profile_ZipExt", row) = True Then obj.ZipExt = WC_Data.GetDataRowItemValue("Profile_ZipExt", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("Profile_County", row) = True Then obj.County = WC_Data.GetDataRowItemValue("Profile_County", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("Profile_Country", row) = True Then obj.Country = WC_Data.GetDataRowItemValue("Profile_Country", row, DataRowVersion.Current)
        ' Phone, extension and fax values are assigned as returned, with no formatting or
        ' validation here. Any rule about which number is the default lives in whatever interprets
        ' PhoneDefault.
        If WC_Data.DataRowHasColumn("Profile_WorkPhone", row) = True Then obj.WorkPhone = WC_Data.GetDataRowItemValue("Profile_WorkPhone", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("Profile_PhoneDefault", row) = True Then obj.PhoneDefault = WC_Data.GetDataRowItemValue("Profile_PhoneDefault", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("Profile_HomePhone", row) = True Then obj.HomePhone = WC_Data.GetDataRowItemValue("Profile_HomePhone", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("Profile_CellPhone", row) = True Then obj.CellPhone = WC_Data.GetDataRowItemValue("Profile_CellPhone", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("Profile_Ext", row) = True Then obj.Ext = WC_Data.GetDataRowItemValue("Profile_Ext", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("Profile_Fax", row) = True Then obj.Fax = WC_Data.GetDataRowItemValue("Profile_Fax", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("Profile_Email", row) = True Then obj.Email = WC_Data.GetDataRowItemValue("Profile_Email", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("Profile_Website", row) = True Then obj.Website = WC_Data.GetDataRowItemValue("Profile_Website", row, DataRowVersion.Current)
        ' Member, Prospect, Employee and Vendor are assigned like the text fields, with no
        ' explicit conversion, so whatever type the helper returns must be one the property
        ' accepts.
        If WC_Data.DataRowHasColumn("Profile_Member", row) = True Then obj.Member = WC_Data.GetDataRowItemValue("Profile_Member", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("Profile_Prospect", row) = True Then obj.Prospect = WC_Data.GetDataRowItemValue("Profile_Prospect", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("Profile_Employee", row) = True Then obj.Employee = WC_Data.GetDataRowItemValue("Profile_Employee", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("Profile_Vendor", row) = True Then obj.Vendor = WC_Data.GetDataRowItemValue("Profile_Vendor", row, DataRowVersion.Current)
        ' ReportName and ASF are passed through unchanged. Nothing in this method builds or
        ' derives them from the name fields above.
        If WC_Data.DataRowHasColumn("Profile_ReportName", row) = True Then obj.ReportName = WC_Data.GetDataRowItemValue("Profile_ReportName", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("Profile_ASF", row) = True Then obj.ASF = WC_Data.GetDataRowItemValue("Profile_ASF", row, DataRowVersion.Current)
        ' EmployeesFT is the only kind of value wrapped in CDec, so the result is a Decimal
        ' whatever numeric type the column holds. An integer 12 becomes 12D, and the string "3.5"
        ' becomes 3.5D, parsed under the current culture. A value CDec cannot convert, such as
        ' DBNull or a non-numeric string, raises InvalidCastException and stops the mapping part
        ' way. Properties assigned earlier in the method stay set.
        If WC_Data.DataRowHasColumn("Profile_EmployeesFT", row) = True Then obj.EmployeesFT = CDec(WC_Data.GetDataRowItemValue("Profile_EmployeesFT", row, DataRowVersion.Current))
        ' EmployeesPT goes through the same CDec conversion as EmployeesFT and has the same
        ' failure case, so an unconvertible value here also leaves obj partly filled.
        If WC_Data.DataRowHasColumn("Profile_EmployeesPT", row) = True Then obj.EmployeesPT = CDec(WC_Data.GetDataRowItemValue("Profile_EmployeesPT", row, DataRowVersion.Current))
        ' The two industry code columns are copied as returned, with no lookup or check of the
        ' code values.
        If WC_Data.DataRowHasColumn("Profile_NAICSCode", row) = True Then obj.NAICSCode = WC_Data.GetDataRowItemValue("Profile_NAICSCode", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("Profile_SicCode", row) = True Then obj.SicCode = WC_Data.GetDataRowItemValue("Profile_SicCode", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("Profile_Referredby", row) = True Then obj.Referredby = WC_Data.GetDataRowItemValue("Profile_Referredby", row, DataRowVersion.Current)
        ' The six salutation columns, SalFormal through Sal6, map one to one and keep their
        ' numbered names in the property names.
        If WC_Data.DataRowHasColumn("Profile_SalFormal", row) = True Then obj.SalFormal = WC_Data.GetDataRowItemValue("Profile_SalFormal", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("Profile_SalInformal", row) = True Then obj.SalInformal = WC_Data.GetDataRowItemValue("Profile_SalInformal", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("Profile_SalMailLabel", row) = True Then obj.SalMailLabel = WC_Data.GetDataRowItemValue("Profile_SalMailLabel", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("Profile_Sal4", row) = True Then obj.Sal4 = WC_Data.GetDataRowItemValue("Profile_Sal4", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("Profile_Sal5", row) = True Then obj.Sal5 = WC_Data.GetDataRowItemValue("Profile_Sal5", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("Profile_Sal6", row) = True Then obj.Sal6 = WC_Data.GetDataRowItemValue("Profile_Sal6", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("Profile_Gender", row) = True Then obj.Gender = WC_Data.GetDataRowItemValue("Profile_Gender", row, DataRowVersion.Current)
        ' SSN and TaxID are assigned the same way as every other column, with no masking or
        ' transformation in this method.
        If WC_Data.DataRowHasColumn("Profile_SSN", row) = True Then obj.SSN = WC_Data.GetDataRowItemValue("Profile_SSN", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("Profile_TaxID", row) = True Then obj.TaxID = WC_Data.GetDataRowItemValue("Profile_TaxID", row, DataRowVersion.Current)
        ' The date columns, BirthDate, DateCreated and DateChanged, are assigned without
        ' conversion. Whether a database null is accepted depends on the helper's return value and
        ' the property's type.
        If WC_Data.DataRowHasColumn("Profile_BirthDate", row) = True Then obj.BirthDate = WC_Data.GetDataRowItemValue("Profile_BirthDate", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("Profile_DateCreated", row) = True Then obj.DateCreated = WC_Data.GetDataRowItemValue("Profile_DateCreated", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("Profile_DateChanged", row) = True Then obj.DateChanged = WC_Data.GetDataRowItemValue("Profile_DateChanged", row, DataRowVersion.Current)
        ' UC1 through UC10 are ten parallel columns handled identically. Adding an eleventh means
        ' adding another check-and-read line in the same form.
        If WC_Data.DataRowHasColumn("Profile_UC1", row) = True Then obj.UC1 = WC_Data.GetDataRowItemValue("Profile_UC1", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("Profile_UC2", row) = True Then obj.UC2 = WC_Data.GetDataRowItemValue("Profile_UC2", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("Profile_UC3", row) = True Then obj.UC3 = WC_Data.GetDataRowItemValue("Profile_UC3", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("Profile_UC4", row) = True Then obj.UC4 = WC_Data.GetDataRowItemValue("Profile_UC4", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("Profile_UC5", row) = True Then obj.UC5 = WC_Data.GetDataRowItemValue("Profile_UC5", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("Profile_UC6", row) = True Then obj.UC6 = WC_Data.GetDataRowItemValue("Profile_UC6", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("Profile_UC7", row) = True Then obj.UC7 = WC_Data.GetDataRowItemValue("Profile_UC7", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("Profile_UC8", row) = True Then obj.UC8 = WC_Data.GetDataRowItemValue("Profile_UC8", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("Profile_UC9", row) = True Then obj.UC9 = WC_Data.GetDataRowItemValue("Profile_UC9", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("Profile_UC10", row) = True Then obj.UC10 = WC_Data.GetDataRowItemValue("Profile_UC10", row, DataRowVersion.Current)
        ' UserName and Password are copied like any other column when present. A query that leaves
        ' them out keeps whatever values obj already held.
        If WC_Data.DataRowHasColumn("Profile_UserName", row) = True Then obj.UserName = WC_Data.GetDataRowItemValue("Profile_UserName", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("Profile_Password", row) = True Then obj.Password = WC_Data.GetDataRowItemValue("Profile_Password", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("Profile_PreferedContact", row) = True Then obj.PreferedContact = WC_Data.GetDataRowItemValue("Profile_PreferedContact", row, DataRowVersion.Current)
        ' Inactive and DateInactive are set independently. This method does not tie one to the
        ' other, so a row can set the flag without the date, or the date without the flag.
        If WC_Data.DataRowHasColumn("Profile_Inactive", row) = True Then obj.Inactive = WC_Data.GetDataRowItemValue("Profile_Inactive", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("Profile_DateInactive", row) = True Then obj.DateInactive = WC_Data.GetDataRowItemValue("Profile_DateInactive", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("Profile_CustStatus", row) = True Then obj.CustStatus = WC_Data.GetDataRowItemValue("Profile_CustStatus", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("Profile_SoldBy", row) = True Then obj.SoldBy = WC_Data.GetDataRowItemValue("Profile_SoldBy", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("Profile_AssignedTo", row) = True Then obj.AssignedTo = WC_Data.GetDataRowItemValue("Profile_AssignedTo", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("Profile_BillManually", row) = True Then obj.BillManually = WC_Data.GetDataRowItemValue("Profile_BillManually", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("Profile_PreferredPaymentMethod", row) = True Then obj.PreferredPaymentMethod = WC_Data.GetDataRowItemValue("Profile_PreferredPaymentMethod", row, DataRowVersion.Current)
        ' MembershipLevelId is stored as the raw column value, and no related level record is
        ' loaded here.
        If WC_Data.DataRowHasColumn("Profile_MembershipLevelId", row) = True Then obj.MembershipLevelId = WC_Data.GetDataRowItemValue("Profile_MembershipLevelId", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("Profile_CreditRating", row) = True Then obj.CreditRating = WC_Data.GetDataRowItemValue("Profile_CreditRating", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("Profile_DBA", row) = True Then obj.DBA = WC_Data.GetDataRowItemValue("Profile_DBA", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("Profile_NoEmail", row) = True Then obj.NoEmail = WC_Data.GetDataRowItemValue("Profile_NoEmail", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("Profile_ImageURL", row) = True Then obj.ImageURL = WC_Data.GetDataRowItemValue("Profile_ImageURL", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("Profile_NoFax", row) = True Then obj.NoFax = WC_Data.GetDataRowItemValue("Profile_NoFax", row, DataRowVersion.Current)
        ' InheritAddressFrom and InheritPhoneFrom are stored as read. This method does not follow
        ' them to copy any address or phone data from another profile.
        If WC_Data.DataRowHasColumn("Profile_InheritAddressFrom", row) = True Then obj.InheritAddressFrom = WC_Data.GetDataRowItemValue("Profile_InheritAddressFrom", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("Profile_PreferredEmailType", row) = True Then obj.PreferredEmailType = WC_Data.GetDataRowItemValue("Profile_PreferredEmailType", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("Profile_InheritPhoneFrom", row) = True Then obj.InheritPhoneFrom = WC_Data.GetDataRowItemValue("Profile_InheritPhoneFrom", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("Profile_NextContactDate", row) = True Then obj.NextContactDate = WC_Data.GetDataRowItemValue("Profile_NextContactDate", row, DataRowVersion.Current)
        ' FD_RotateOrder keeps its underscore in the property name because only the leading
        ' Profile_ prefix is dropped from the column name.
        If WC_Data.DataRowHasColumn("Profile_FD_RotateOrder", row) = True Then obj.FD_RotateOrder = WC_Data.GetDataRowItemValue("Profile_FD_RotateOrder", row, DataRowVersion.Current)
        ' Customers is the last column in the Profile_ group. Everything that follows comes from
        ' the calculated group.
        If WC_Data.DataRowHasColumn("Profile_Customers", row) = True Then obj.Customers = WC_Data.GetDataRowItemValue("Profile_Customers", row, DataRowVersion.Current)

        '-- calculated


        If WC_Data.DataRowHasColumn("PrimaryRelatedOrganizationReportName", row) = True Then obj.PrimaryRelatedOrganizationReportName = WC_Data.GetDataRowItemValue("PrimaryRelatedOrganizationReportName", row, DataRowVersion.Current)
        ' The three PrimaryRelatedOrganization columns carry no Profile_ prefix, and their
        ' property names repeat the column names exactly. They fill only when the query joins in
        ' that organization's data.
        If WC_Data.DataRowHasColumn("PrimaryRelatedOrganizationProfileID", row) = True Then obj.PrimaryRelatedOrganizationProfileID = WC_Data.GetDataRowItemValue("PrimaryRelatedOrganizationProfileID", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("PrimaryRelatedOrganizationMember", row) = True Then obj.PrimaryRelatedOrganizationMember = WC_Data.GetDataRowItemValue("PrimaryRelatedOrganizationMember", row, DataRowVersion.Current)
        ' The two user-name columns and Profile_AnnualDues sit in the calculated group yet still
        ' use the Profile_ prefix, and, like the first group, their properties drop it. This is
        ' unlike the rest of the calculated group, which keeps its prefixes.
        If WC_Data.DataRowHasColumn("Profile_AssignedToUserName", row) = True Then obj.AssignedToUserName = WC_Data.GetDataRowItemValue("Profile_AssignedToUserName", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("Profile_SoldByUserName", row) = True Then obj.SoldByUserName = WC_Data.GetDataRowItemValue("Profile_SoldByUserName", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("Profile_AnnualDues", row) = True Then obj.AnnualDues = WC_Data.GetDataRowItemValue("Profile_AnnualDues", row, DataRowVersion.Current)
        ' From here on, each property name equals its column name, prefix included. For example,
        ' MC_ProfileID feeds obj.MC_ProfileID, which keeps these values apart from the profile's
        ' own fields of the same kind.
        If WC_Data.DataRowHasColumn("MC_ProfileID", row) = True Then obj.MC_ProfileID = WC_Data.GetDataRowItemValue("MC_ProfileID", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("MC_ReportName", row) = True Then obj.MC_ReportName = WC_Data.GetDataRowItemValue("MC_ReportName", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("MC_ASF", row) = True Then obj.MC_ASF = WC_Data.GetDataRowItemValue("MC_ASF", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("MC_FirstName", row) = True Then obj.MC_FirstName = WC_Data.GetDataRowItemValue("MC_FirstName", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("MC_LastName", row) = True Then obj.MC_LastName = WC_Data.GetDataRowItemValue("MC_LastName", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("MC_MI", row) = True Then obj.MC_MI = WC_Data.GetDataRowItemValue("MC_MI", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("MC_Prefix", row) = True Then obj.MC_Prefix = WC_Data.GetDataRowItemValue("MC_Prefix", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("MC_Suffix", row) = True Then obj.MC_Suffix = WC_Data.GetDataRowItemValue("MC_Suffix", row, DataRowVersion.Current)
        ' The MC_ address fields mirror the profile's own address fields but are written to
        ' separate properties, so mapping one set never overwrites the other.
        If WC_Data.DataRowHasColumn("MC_Address1", row) = True Then obj.MC_Address1 = WC_Data.GetDataRowItemValue("MC_Address1", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("MC_Address2", row) = True Then obj.MC_Address2 = WC_Data.GetDataRowItemValue("MC_Address2", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("MC_City", row) = True Then obj.MC_City = WC_Data.GetDataRowItemValue("MC_City", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("MC_State", row) = True Then obj.MC_State = WC_Data.GetDataRowItemValue("MC_State", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("MC_Zip", row) = True Then obj.MC_Zip = WC_Data.GetDataRowItemValue("MC_Zip", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("MC_ZipExt", row) = True Then obj.MC_ZipExt = WC_Data.GetDataRowItemValue("MC_ZipExt", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("MC_County", row) = True Then obj.MC_County = WC_Data.GetDataRowItemValue("MC_County", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("MC_Country", row) = True Then obj.MC_Country = WC_Data.GetDataRowItemValue("MC_Country", row, DataRowVersion.Current)
        ' MC_RelationTitle and MC_PersonalTitle are two distinct columns with no Profile_
        ' counterparts. The profile's single Title field is mapped separately, earlier in the
        ' method.
        If WC_Data.DataRowHasColumn("MC_RelationTitle", row) = True Then obj.MC_RelationTitle = WC_Data.GetDataRowItemValue("MC_RelationTitle", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("MC_PersonalTitle", row) = True Then obj.MC_PersonalTitle = WC_Data.GetDataRowItemValue("MC_PersonalTitle", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("MC_WorkPhone", row) = True Then obj.MC_WorkPhone = WC_Data.GetDataRowItemValue("MC_WorkPhone", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("MC_HomePhone", row) = True Then obj.MC_HomePhone = WC_Data.GetDataRowItemValue("MC_HomePhone", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("MC_CellPhone", row) = True Then obj.MC_CellPhone = WC_Data.GetDataRowItemValue("MC_CellPhone", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("MC_Ext", row) = True Then obj.MC_Ext = WC_Data.GetDataRowItemValue("MC_Ext", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("MC_Fax", row) = True Then obj.MC_Fax = WC_Data.GetDataRowItemValue("MC_Fax", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("MC_Email", row) = True Then obj.MC_Email = WC_Data.GetDataRowItemValue("MC_Email", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("MC_Website", row) = True Then obj.MC_Website = WC_Data.GetDataRowItemValue("MC_Website", row, DataRowVersion.Current)
        ' MC_Member and MC_Prospect are assigned without conversion, just as the profile's own
        ' Member and Prospect are.
        If WC_Data.DataRowHasColumn("MC_Member", row) = True Then obj.MC_Member = WC_Data.GetDataRowItemValue("MC_Member", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("MC_Prospect", row) = True Then obj.MC_Prospect = WC_Data.GetDataRowItemValue("MC_Prospect", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("MC_PhoneDefault", row) = True Then obj.MC_PhoneDefault = WC_Data.GetDataRowItemValue("MC_PhoneDefault", row, DataRowVersion.Current)
        ' The ProfileAddress_ mailing columns keep their full prefixed names as properties, so
        ' they never collide with Address1, City and the other base address fields.
        If WC_Data.DataRowHasColumn("ProfileAddress_MailingAddress1", row) = True Then obj.ProfileAddress_MailingAddress1 = WC_Data.GetDataRowItemValue("ProfileAddress_MailingAddress1", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("ProfileAddress_MailingAddress2", row) = True Then obj.ProfileAddress_MailingAddress2 = WC_Data.GetDataRowItemValue("ProfileAddress_MailingAddress2", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("ProfileAddress_MailingCity", row) = True Then obj.ProfileAddress_MailingCity = WC_Data.GetDataRowItemValue("ProfileAddress_MailingCity", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("ProfileAddress_MailingState", row) = True Then obj.ProfileAddress_MailingState = WC_Data.GetDataRowItemValue("ProfileAddress_MailingState", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("ProfileAddress_MailingZip", row) = True Then obj.ProfileAddress_MailingZip = WC_Data.GetDataRowItemValue("ProfileAddress_MailingZip", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("ProfileAddress_MailingZipExt", row) = True Then obj.ProfileAddress_MailingZipExt = WC_Data.GetDataRowItemValue("ProfileAddress_MailingZipExt", row, DataRowVersion.Current)
        ' The billing address block follows the same pattern as the mailing block. Either block
        ' can be present without the other, since each column is checked on its own.
        If WC_Data.DataRowHasColumn("ProfileAddress_BillingAddress1", row) = True Then obj.ProfileAddress_BillingAddress1 = WC_Data.GetDataRowItemValue("ProfileAddress_BillingAddress1", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("ProfileAddress_BillingAddress2", row) = True Then obj.ProfileAddress_BillingAddress2 = WC_Data.GetDataRowItemValue("ProfileAddress_BillingAddress2", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("ProfileAddress_BillingCity", row) = True Then obj.ProfileAddress_BillingCity = WC_Data.GetDataRowItemValue("ProfileAddress_BillingCity", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("ProfileAddress_BillingState", row) = True Then obj.ProfileAddress_BillingState = WC_Data.GetDataRowItemValue("ProfileAddress_BillingState", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("ProfileAddress_BillingZip", row) = True Then obj.ProfileAddress_BillingZip = WC_Data.GetDataRowItemValue("ProfileAddress_BillingZip", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("ProfileAddress_BillingZipExt", row) = True Then obj.ProfileAddress_BillingZipExt = WC_Data.GetDataRowItemValue("ProfileAddress_BillingZipExt", row, DataRowVersion.Current)
        ' Member_MemberSince and Member_MemberSource are only filled when the query includes them.
        ' Otherwise they keep their previous values like every other property.
        If WC_Data.DataRowHasColumn("Member_MemberSince", row) = True Then obj.Member_MemberSince = WC_Data.GetDataRowItemValue("Member_MemberSince", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("Member_MemberSource", row) = True Then obj.Member_MemberSource = WC_Data.GetDataRowItemValue("Member_MemberSource", row, DataRowVersion.Current)
        ' The last activity type and date come from separate columns checked one by one, so a row
        ' can supply one of the pair without the other.
        If WC_Data.DataRowHasColumn("MemberActivity_LastActivityType", row) = True Then obj.MemberActivity_LastActivityType = WC_Data.GetDataRowItemValue("MemberActivity_LastActivityType", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("MemberActivity_LastActivityDate", row) = True Then obj.MemberActivity_LastActivityDate = WC_Data.GetDataRowItemValue("MemberActivity_LastActivityDate", row, DataRowVersion.Current)
        ' The three Listing_ columns are copied as returned. No category lookup happens here.
        If WC_Data.DataRowHasColumn("Listing_PrimaryListingCategory", row) = True Then obj.Listing_PrimaryListingCategory = WC_Data.GetDataRowItemValue("Listing_PrimaryListingCategory", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("Listing_PrimaryListingSubCategory", row) = True Then obj.Listing_PrimaryListingSubCategory = WC_Data.GetDataRowItemValue("Listing_PrimaryListingSubCategory", row, DataRowVersion.Current)
        If WC_Data.DataRowHasColumn("Listing_PrimaryListingDescr", row) = True Then obj.Listing_PrimaryListingDescr = WC_Data.GetDataRowItemValue("Listing_PrimaryListingDescr", row, DataRowVersion.Current)
        ' ProfileNotes_Notes is the final mapped column. Adding a column means adding another line
        ' in this same form, and it is only read when the row actually contains it.
        If WC_Data.DataRowHasColumn("ProfileNotes_Notes", row) = True Then obj.ProfileNotes_Notes = WC_Data.GetDataRowItemValue("ProfileNotes_Notes", row, DataRowVersion.Current)

    End Sub

End Class
