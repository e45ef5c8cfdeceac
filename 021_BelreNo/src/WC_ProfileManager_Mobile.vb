' Loads profile data for mobile clients from SQL Server and turns it into WC_Profile_Mobile
' objects, a DataTable, and display strings. The class is partial and inherits WC_DataManagerBase,
' whose InitializeDataAccessLayer supplies the WC_Data object that each query method opens and
' disposes itself. Three keyword searches build a WHERE clause, substitute it into SQL text held
' in XML literals, and pass reader rows through MapDataReaderToObject. The detail and list methods
' do the same with CTE queries that add listing, main contact, billing and invoice aging columns.
' The remaining helpers turn profile flags and fields into icon paths, a logo URL, address lines
' and a map URL column.
Imports WelviNo
Partial Public Class WC_ProfileManager_Mobile
    Inherits WC_DataManagerBase


#Region " Populate Business Object From Data Reader "

    ''' <summary>
    ''' Copies one reader row into obj, column by column. Every property is guarded by
    ''' DataReaderHasColumn, so the same mapper serves the quick search, detail and list queries
    ''' even though each selects a different set of columns. When the check reports a column absent,
    ''' its block is skipped and the property keeps whatever obj already held, which for a freshly
    ''' created object is its initial value. The reader must already be positioned on a row by Read.
    ''' Column names are matched as written in these checks, so renaming an alias in a query changes
    ''' which properties get filled.
    ''' </summary>
    Public Shared Sub MapDataReaderToObject(ByVal DataReader As System.Data.SqlClient.SqlDataReader, ByVal obj As WC_Profile_Mobile)
        ' ProfileId feeds the EncryptedProfileID step at the end of this method. A reader without
        ' Profile_ProfileId leaves it at its prior value, and that value then decides whether
        ' encryption runs.
        If WC_Data.DataReaderHasColumn("Profile_ProfileId", DataReader) = True Then
            obj.ProfileId = WC_Data.GetDataReaderItemValue("Profile_ProfileId", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("Profile_OrgInd", DataReader) = True Then
            obj.OrgInd = WC_Data.GetDataReaderItemValue("Profile_OrgInd", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("Profile_OrgName", DataReader) = True Then
            obj.OrgName = WC_Data.GetDataReaderItemValue("Profile_OrgName", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("Profile_FirstName", DataReader) = True Then
            obj.FirstName = WC_Data.GetDataReaderItemValue("Profile_FirstName", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("Profile_LastName", DataReader) = True Then
            obj.LastName = WC_Data.GetDataReaderItemValue("Profile_LastName", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("Profile_Mi", DataReader) = True Then
            obj.Mi = WC_Data.GetDataReaderItemValue("Profile_Mi", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("Profile_Prefix", DataReader) = True Then
            obj.Prefix = WC_Data.GetDataReaderItemValue("Profile_Prefix", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("Profile_Suffix", DataReader) = True Then
            obj.Suffix = WC_Data.GetDataReaderItemValue("Profile_Suffix", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("Profile_Title", DataReader) = True Then
            obj.Title = WC_Data.GetDataReaderItemValue("Profile_Title", DataReader)
        End If

        ' These address parts match the inputs that ConfigureAddress and ConfigureCityStateZip
        ' take. The DataTable search reads the same columns directly in AppendProfileMapURL.
        If WC_Data.DataReaderHasColumn("Profile_Address1", DataReader) = True Then
            obj.Address1 = WC_Data.GetDataReaderItemValue("Profile_Address1", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("Profile_Address2", DataReader) = True Then
            obj.Address2 = WC_Data.GetDataReaderItemValue("Profile_Address2", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("Profile_City", DataReader) = True Then
            obj.City = WC_Data.GetDataReaderItemValue("Profile_City", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("Profile_State", DataReader) = True Then
            obj.State = WC_Data.GetDataReaderItemValue("Profile_State", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("Profile_Zip", DataReader) = True Then
            obj.Zip = WC_Data.GetDataReaderItemValue("Profile_Zip", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("Profile_ZipExt", DataReader) = True Then
            obj.ZipExt = WC_Data.GetDataReaderItemValue("Profile_ZipExt", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("Profile_County", DataReader) = True Then
            obj.County = WC_Data.GetDataReaderItemValue("Profile_County", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("Profile_Country", DataReader) = True Then
            obj.Country = WC_Data.GetDataReaderItemValue("Profile_Country", DataReader)
        End If

        ' WorkPhone and HomePhone are the two columns the object searches match with a contains
        ' pattern. The DataTable search also matches CellPhone, which is mapped a few blocks
        ' below.
        If WC_Data.DataReaderHasColumn("Profile_WorkPhone", DataReader) = True Then
            obj.WorkPhone = WC_Data.GetDataReaderItemValue("Profile_WorkPhone", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("Profile_PhoneDefault", DataReader) = True Then
            obj.PhoneDefault = WC_Data.GetDataReaderItemValue("Profile_PhoneDefault", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("Profile_HomePhone", DataReader) = True Then
            obj.HomePhone = WC_Data.GetDataReaderItemValue("Profile_HomePhone", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("Profile_CellPhone", DataReader) = True Then
            obj.CellPhone = WC_Data.GetDataReaderItemValue("Profile_CellPhone", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("Profile_Ext", DataReader) = True Then
            obj.Ext = WC_Data.GetDataReaderItemValue("Profile_Ext", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("Profile_Fax", DataReader) = True Then
            obj.Fax = WC_Data.GetDataReaderItemValue("Profile_Fax", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("Profile_Email", DataReader) = True Then
            obj.Email = WC_Data.GetDataReaderItemValue("Profile_Email", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("Profile_Website", DataReader) = True Then
            obj.Website = WC_Data.GetDataReaderItemValue("Profile_Website", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("Profile_Member", DataReader) = True Then
            obj.Member = WC_Data.GetDataReaderItemValue("Profile_Member", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("Profile_Prospect", DataReader) = True Then
            obj.Prospect = WC_Data.GetDataReaderItemValue("Profile_Prospect", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("Profile_Employee", DataReader) = True Then
            obj.Employee = WC_Data.GetDataReaderItemValue("Profile_Employee", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("Profile_Vendor", DataReader) = True Then
            obj.Vendor = WC_Data.GetDataReaderItemValue("Profile_Vendor", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("Profile_ReportName", DataReader) = True Then
            obj.ReportName = WC_Data.GetDataReaderItemValue("Profile_ReportName", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("Profile_ASF", DataReader) = True Then
            obj.ASF = WC_Data.GetDataReaderItemValue("Profile_ASF", DataReader)
        End If

        ' EmployeesFT, EmployeesPT and ProfileTypeId are the only fields passed through CDec, so
        ' their values are converted to Decimal before assignment. If a value cannot be read as a
        ' number, CDec throws InvalidCastException, mapping stops at this point, and every later
        ' property is left unset.
        If WC_Data.DataReaderHasColumn("Profile_EmployeesFT", DataReader) = True Then
            obj.EmployeesFT = CDec(WC_Data.GetDataReaderItemValue("Profile_EmployeesFT", DataReader))
        End If

        If WC_Data.DataReaderHasColumn("Profile_EmployeesPT", DataReader) = True Then
            obj.EmployeesPT = CDec(WC_Data.GetDataReaderItemValue("Profile_EmployeesPT", DataReader))
        End If

        If WC_Data.DataReaderHasColumn("Profile_ProfileTypeId", DataReader) = True Then
            obj.ProfileTypeId = CDec(WC_Data.GetDataReaderItemValue("Profile_ProfileTypeId", DataReader))
        End If

        If WC_Data.DataReaderHasColumn("Profile_NAICSCode", DataReader) = True Then
            obj.NAICSCode = WC_Data.GetDataReaderItemValue("Profile_NAICSCode", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("Profile_SicCode", DataReader) = True Then
            obj.SicCode = WC_Data.GetDataReaderItemValue("Profile_SicCode", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("Profile_Referredby", DataReader) = True Then
            obj.Referredby = WC_Data.GetDataReaderItemValue("Profile_Referredby", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("Profile_SalFormal", DataReader) = True Then
            obj.SalFormal = WC_Data.GetDataReaderItemValue("Profile_SalFormal", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("Profile_SalInformal", DataReader) = True Then
            obj.SalInformal = WC_Data.GetDataReaderItemValue("Profile_SalInformal", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("Profile_SalMailLabel", DataReader) = True Then
            obj.SalMailLabel = WC_Data.GetDataReaderItemValue("Profile_SalMailLabel", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("Profile_Sal4", DataReader) = True Then
            obj.Sal4 = WC_Data.GetDataReaderItemValue("Profile_Sal4", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("Profile_Sal5", DataReader) = True Then
            obj.Sal5 = WC_Data.GetDataReaderItemValue("Profile_Sal5", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("Profile_Sal6", DataReader) = True Then
            obj.Sal6 = WC_Data.GetDataReaderItemValue("Profile_Sal6", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("Profile_Gender", DataReader) = True Then
            obj.Gender = WC_Data.GetDataReaderItemValue("Profile_Gender", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("Profile_SSN", DataReader) = True Then
            obj.SSN = WC_Data.GetDataReaderItemValue("Profile_SSN", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("Profile_TaxID", DataReader) = True Then
            obj.TaxID = WC_Data.GetDataReaderItemValue("Profile_TaxID", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("Profile_BirthDate", DataReader) = True Then
            obj.BirthDate = WC_Data.GetDataReaderItemValue("Profile_BirthDate", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("Profile_DateCreated", DataReader) = True Then
            obj.DateCreated = WC_Data.GetDataReaderItemValue("Profile_DateCreated", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("Profile_DateChanged", DataReader) = True Then
            obj.DateChanged = WC_Data.GetDataReaderItemValue("Profile_DateChanged", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("Profile_UC1", DataReader) = True Then
            obj.UC1 = WC_Data.GetDataReaderItemValue("Profile_UC1", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("Profile_UC2", DataReader) = True Then
            obj.UC2 = WC_Data.GetDataReaderItemValue("Profile_UC2", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("Profile_UC3", DataReader) = True Then
            obj.UC3 = WC_Data.GetDataReaderItemValue("Profile_UC3", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("Profile_UC4", DataReader) = True Then
            obj.UC4 = WC_Data.GetDataReaderItemValue("Profile_UC4", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("Profile_UC5", DataReader) = True Then
            obj.UC5 = WC_Data.GetDataReaderItemValue("Profile_UC5", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("Profile_UC6", DataReader) = True Then
            obj.UC6 = WC_Data.GetDataReaderItemValue("Profile_UC6", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("Profile_UC7", DataReader) = True Then
            obj.UC7 = WC_Data.GetDataReaderItemValue("Profile_UC7", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("Profile_UC8", DataReader) = True Then
            obj.UC8 = WC_Data.GetDataReaderItemValue("Profile_UC8", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("Profile_UC9", DataReader) = True Then
            obj.UC9 = WC_Data.GetDataReaderItemValue("Profile_UC9", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("Profile_UC10", DataReader) = True Then
            obj.UC10 = WC_Data.GetDataReaderItemValue("Profile_UC10", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("Profile_UserName", DataReader) = True Then
            obj.UserName = WC_Data.GetDataReaderItemValue("Profile_UserName", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("Profile_Password", DataReader) = True Then
            obj.Password = WC_Data.GetDataReaderItemValue("Profile_Password", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("Profile_PreferedContact", DataReader) = True Then
            obj.PreferedContact = WC_Data.GetDataReaderItemValue("Profile_PreferedContact", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("Profile_Inactive", DataReader) = True Then
            obj.Inactive = WC_Data.GetDataReaderItemValue("Profile_Inactive", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("Profile_DateInactive", DataReader) = True Then
            obj.DateInactive = WC_Data.GetDataReaderItemValue("Profile_DateInactive", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("Profile_CustStatus", DataReader) = True Then
            obj.CustStatus = WC_Data.GetDataReaderItemValue("Profile_CustStatus", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("Profile_SoldBy", DataReader) = True Then
            obj.SoldBy = WC_Data.GetDataReaderItemValue("Profile_SoldBy", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("Profile_AssignedTo", DataReader) = True Then
            obj.AssignedTo = WC_Data.GetDataReaderItemValue("Profile_AssignedTo", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("Profile_BillManually", DataReader) = True Then
            obj.BillManually = WC_Data.GetDataReaderItemValue("Profile_BillManually", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("Profile_PreferredPaymentMethod", DataReader) = True Then
            obj.PreferredPaymentMethod = WC_Data.GetDataReaderItemValue("Profile_PreferredPaymentMethod", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("Profile_CreditRating", DataReader) = True Then
            obj.CreditRating = WC_Data.GetDataReaderItemValue("Profile_CreditRating", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("Profile_DBA", DataReader) = True Then
            obj.DBA = WC_Data.GetDataReaderItemValue("Profile_DBA", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("Profile_NoEmail", DataReader) = True Then
            obj.NoEmail = WC_Data.GetDataReaderItemValue("Profile_NoEmail", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("Profile_ImageURL", DataReader) = True Then
            obj.ImageURL = WC_Data.GetDataReaderItemValue("Profile_ImageURL", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("Profile_NoFax", DataReader) = True Then
            obj.NoFax = WC_Data.GetDataReaderItemValue("Profile_NoFax", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("Profile_InheritAddressFrom", DataReader) = True Then
            obj.InheritAddressFrom = WC_Data.GetDataReaderItemValue("Profile_InheritAddressFrom", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("Profile_PreferredEmailType", DataReader) = True Then
            obj.PreferredEmailType = WC_Data.GetDataReaderItemValue("Profile_PreferredEmailType", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("Profile_InheritPhoneFrom", DataReader) = True Then
            obj.InheritPhoneFrom = WC_Data.GetDataReaderItemValue("Profile_InheritPhoneFrom", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("Profile_NextContactDate", DataReader) = True Then
            obj.NextContactDate = WC_Data.GetDataReaderItemValue("Profile_NextContactDate", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("Profile_FD_RotateOrder", DataReader) = True Then
            obj.FD_RotateOrder = WC_Data.GetDataReaderItemValue("Profile_FD_RotateOrder", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("Profile_Customers", DataReader) = True Then
            obj.Customers = WC_Data.GetDataReaderItemValue("Profile_Customers", DataReader)
        End If


        ' These two columns carry no Profile_ prefix because the quick-search queries compute them
        ' with subqueries over ProfileRelations. When a profile has no related organization
        ' through a primary relation type, the SQL substitutes '' through ISNULL, so the property
        ' still receives a value. The detail and list queries do not select these columns, so
        ' objects built from them keep their defaults here.
        If WC_Data.DataReaderHasColumn("PrimaryRelatedOrganizationReportName", DataReader) = True Then
            obj.PrimaryRelatedOrganizationReportName = WC_Data.GetDataReaderItemValue("PrimaryRelatedOrganizationReportName", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("PrimaryRelatedOrganizationProfileID", DataReader) = True Then
            obj.PrimaryRelatedOrganizationProfileID = WC_Data.GetDataReaderItemValue("PrimaryRelatedOrganizationProfileID", DataReader)
        End If

        ' The user-name columns come from LEFT JOINs of Users on AssignedTo and SoldBy in the
        ' detail and list queries. They arrive as '' when no user matches.
        If WC_Data.DataReaderHasColumn("Profile_AssignedToUserName", DataReader) = True Then
            obj.AssignedToUserName = WC_Data.GetDataReaderItemValue("Profile_AssignedToUserName", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("Profile_SoldByUserName", DataReader) = True Then
            obj.SoldByUserName = WC_Data.GetDataReaderItemValue("Profile_SoldByUserName", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("Profile_AnnualDues", DataReader) = True Then
            obj.AnnualDues = WC_Data.GetDataReaderItemValue("Profile_AnnualDues", DataReader)
        End If

        ' Membership level ID and name are selected only by the detail query, which LEFT JOINs
        ' MembershipLevel and turns a missing name into ''. Objects from the list and quick-search
        ' queries keep their defaults for both.
        If WC_Data.DataReaderHasColumn("Profile_MembershipLevelId", DataReader) = True Then
            obj.MembershipLevelId = WC_Data.GetDataReaderItemValue("Profile_MembershipLevelId", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("Profile_MembershipLevelName", DataReader) = True Then
            obj.MembershipLevelName = WC_Data.GetDataReaderItemValue("Profile_MembershipLevelName", DataReader)
        End If

        ' Primary Main contact
        If WC_Data.DataReaderHasColumn("MC_ProfileID", DataReader) = True Then
            ' In the detail and list queries, the main contact columns come from an OUTER APPLY
            ' that takes the TOP 1 relation flagged MainContact. They are wrapped in ISNULL with 0
            ' or '', so a profile without a main contact still gets these properties set to zero
            ' or empty. In the quick searches, MC_ReportName, MC_ProfileID and MC_Email come
            ' directly from Profile_View.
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

        If WC_Data.DataReaderHasColumn("MC_ProfileTypeId", DataReader) = True Then
            obj.MC_ProfileTypeId = WC_Data.GetDataReaderItemValue("MC_ProfileTypeId", DataReader)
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

        ' Mailing and billing address parts are copied only from readers that carry the
        ' ProfileAddress_ columns. The same guard makes them optional, as it does for every other
        ' block.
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

        ' Primary listing values come from the PrimaryListingInfo CTE of the detail and list
        ' queries. That CTE keeps only a listing flagged primary and active that either does not
        ' expire or expires after the current time. When there is no such listing, the ISNULL
        ' wrappers supply '' instead of NULL.
        If WC_Data.DataReaderHasColumn("Listing_PrimaryListingID", DataReader) = True Then
            obj.Listing_PrimaryListingID = WC_Data.GetDataReaderItemValue("Listing_PrimaryListingID", DataReader)
        End If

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

        If WC_Data.DataReaderHasColumn("SM_IconPath", DataReader) = True Then
            ' The SQL builds these links with FOR XML PATH(''), which returns the markup
            ' entity-encoded. STUFF(...,1,1,'') then drops the first character, and that
            ' character is the ampersand of the leading "&lt;". The three replaces undo both
            ' effects in order: "&lt;" first, then the "lt;" left at the very start, then
            ' "&gt;". For example, "lt;a href='u'&gt;&lt;img src='i' /&gt;" comes out as "<a
            ' href='u'><img src='i' />". If "lt;" ran before "&lt;", every inner tag would
            ' keep a stray "&" in front of it. An empty SQL result stays "" through all three.
            obj.SM_IconPath = CStr(WC_Data.GetDataReaderItemValue("SM_IconPath", DataReader)).Replace("&lt;", "<").Replace("lt;", "<").Replace("&gt;", ">")
        End If

        ' Invoice_Current through Invoice_120 split the balance by how many days past DateDue each
        ' invoice is. Each bucket is the same invoiced-minus-paid sum taken over a separate share
        ' of the invoices. So when every invoice of the profile has a DateDue, the five buckets
        ' add up to Total_Due. For example, a net 40.00 on an invoice 45 days past due and a net
        ' 100.00 on one due in five days give Invoice_30 = 40.00, Invoice_Current = 100.00 and
        ' Total_Due = 140.00. An invoice with a NULL DateDue makes DATEDIFF NULL, so it falls in
        ' no bucket but still counts in the totals.
        If WC_Data.DataReaderHasColumn("Total_Invoiced", DataReader) = True Then
            obj.Total_Invoiced = WC_Data.GetDataReaderItemValue("Total_Invoiced", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("Total_Paid", DataReader) = True Then
            obj.Total_Paid = WC_Data.GetDataReaderItemValue("Total_Paid", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("Total_Due", DataReader) = True Then
            obj.Total_Due = WC_Data.GetDataReaderItemValue("Total_Due", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("Invoice_Current", DataReader) = True Then
            obj.Invoice_Current = WC_Data.GetDataReaderItemValue("Invoice_Current", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("Invoice_30", DataReader) = True Then
            obj.Invoice_30 = WC_Data.GetDataReaderItemValue("Invoice_30", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("Invoice_60", DataReader) = True Then
            obj.Invoice_60 = WC_Data.GetDataReaderItemValue("Invoice_60", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("Invoice_90", DataReader) = True Then
            obj.Invoice_90 = WC_Data.GetDataReaderItemValue("Invoice_90", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("Invoice_120", DataReader) = True Then
            obj.Invoice_120 = WC_Data.GetDataReaderItemValue("Invoice_120", DataReader)
        End If

        ' Billing_Dues and Billing_NonDues split yearly billing amounts by RevenueItems.DuesType 1
        ' and 0. Billing_TotalBillings sums without joining RevenueItems at all. A billing row
        ' counts when it is not inactive, or when it is inactive but flagged to expire on a date
        ' not yet passed. For example, counted rows of 100 (dues), 50 (non-dues) and 20 with no
        ' matching revenue item give 100, 50 and 170. The unmatched row has a NULL DuesType, so it
        ' fails both filters but still enters the total.
        If WC_Data.DataReaderHasColumn("Billing_Dues", DataReader) = True Then
            obj.Billing_Dues = WC_Data.GetDataReaderItemValue("Billing_Dues", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("Billing_NonDues", DataReader) = True Then
            obj.Billing_NonDues = WC_Data.GetDataReaderItemValue("Billing_NonDues", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("Billing_TotalBillings", DataReader) = True Then
            obj.Billing_TotalBillings = WC_Data.GetDataReaderItemValue("Billing_TotalBillings", DataReader)
        End If

        ' WebContent_ContentID is 0 when the profile has no content of type Listing_Logo, because
        ' every query here wraps it in ISNULL(..., 0). ConfigureLogo treats 0 as the default icon
        ' and any other value as a content page ID.
        If WC_Data.DataReaderHasColumn("WebContent_ContentID", DataReader) = True Then
            obj.WebContent_ContentID = WC_Data.GetDataReaderItemValue("WebContent_ContentID", DataReader)
        End If

        ' The queries in this class select both logo columns as '', so after mapping these two
        ' properties hold empty strings rather than any earlier value.
        If WC_Data.DataReaderHasColumn("Profile_LogoURL", DataReader) = True Then
            obj.LogoURL = WC_Data.GetDataReaderItemValue("Profile_LogoURL", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("Profile_LogoIcon", DataReader) = True Then
            obj.LogoIcon = WC_Data.GetDataReaderItemValue("Profile_LogoIcon", DataReader)
        End If

        ' The encrypted ID is derived last so that it uses the ProfileId just mapped. A ProfileId
        ' of 0 or less leaves EncryptedProfileID untouched, so callers cannot count on it being
        ' filled for such objects.
        If obj.ProfileId > 0 Then
            ' Create Encrypted ProfileID
            Dim c As New WC_Encryption()
            ' A new WC_Encryption is created for each mapped row and given the ID's decimal text,
            ' for example "1042" for ProfileId 1042. The stored form is whatever Encrypt returns.
            obj.EncryptedProfileID = c.Encrypt(obj.ProfileId.ToString())
        End If

    End Sub
#End Region

#Region "Search Profile For Mobile Applications"
    ''' <summary>
    ''' Runs a keyword search over Profile_View and returns every match as a mapped
    ''' WC_Profile_Mobile, ordered by Profile_ASF. The keyword picks one of three WHERE clauses: an
    ''' exact profile ID, a contains match on work or home phone, or a prefix match on ASF or report
    ''' name. Only the columns this SELECT names are filled, so fields such as billing totals and
    ''' aging stay at their defaults. A keyword that matches nothing yields an empty list. A
    ''' database error is rethrown after the data layer is disposed.
    ''' </summary>
    Public Function GetProfileKeywordQuickSearchResults(ByVal Keyword As String) As List(Of WC_Profile_Mobile)
        Dim objs As New List(Of WC_Profile_Mobile)
        ' The data layer is created before the Try. If InitializeDataAccessLayer itself throws,
        ' the exception leaves the method before the Finally is entered.
        Dim oData As WC_Data = InitializeDataAccessLayer()
        Try
            'Build out where statement
            Dim sWhere As String = ""
            ' A keyword that the text helper accepts as digits only is treated as a profile ID and
            ' matched exactly. The digits go straight into the SQL after
            ' RemoveNonNumericCharacters, so "1042" becomes " Profile_ProfileID = 1042". This test
            ' comes before the phone test, so a keyword it accepts is never tried as a phone
            ' number.
            If WC_TextUtilities.IsOnlyNumericCharacters(Keyword) = True Then
                sWhere = " Profile_ProfileID = " & WC_TextUtilities.RemoveNonNumericCharacters(Keyword)
            Else
                'See if keyword is phone#

                Dim pu As New WC_PhoneUtilities
                ' Non-numeric keywords that the phone helper recognizes are matched against both
                ' phone columns. The helper supplies a SQL expression for each column and a value
                ' for the keyword. The two are compared with LIKE '%value%', so the value can
                ' appear anywhere in the stored number. An OR joins the work and home tests inside
                ' one outer pair of parentheses.
                If pu.IsPhoneNumberString(Keyword) Then
                    Dim sWorkPhoneFieldName As String = pu.GetSafePhoneSQLFieldName("Profile_WorkPhone")
                    Dim sHomePhoneFieldName As String = pu.GetSafePhoneSQLFieldName("Profile_HomePhone")

                    sWhere = " ((" & sWorkPhoneFieldName & " Like '%" & pu.GetSafePhoneNumberValue(Keyword) & "%') or (" & sHomePhoneFieldName & " Like '%" & pu.GetSafePhoneNumberValue(Keyword) & "%'))"
                Else
                    'List of default fields to search
                    sWhere = " Profile_ASF Like '" & Keyword.Replace("'", "''") & "%' OR Profile_ReportName Like '" & Keyword.Replace("'", "''") & "%' "
                End If
            End If
            ' Each branch above leaves a bare condition, and the keyword Where is added here once.
            ' In the name branch, single quotes in the keyword are doubled, so a'b becomes
            ' 'a''b%', and the trailing % makes it a prefix match on Profile_ASF or
            ' Profile_ReportName. That branch joins its two LIKE tests with a bare OR, so any
            ' condition later appended with AND would need parentheses around the whole clause.
            sWhere = " Where " + sWhere

            Dim sSQL As String = ""
            ' The SQL sits in a VB XML literal read through .Value, so any "<" in it has to be
            ' written "&lt;"; a bare "<" would be parsed as markup. The two
            ' PrimaryRelatedOrganization subqueries take the first related profile with OrgInd
            ' = 1 through a relation type marked PrimaryRelation, and return '' when there is
            ' none. Profile_LogoURL and Profile_LogoIcon are selected as empty strings so the
            ' mapper finds those columns.
            sSQL = <xml>
                                                       Select 
Profile_ReportName
, Profile_ProfileID
, Profile_OrgName
, Profile_FirstName
, Profile_LastName
, Profile_Address1
, Profile_Address2
, Profile_City
, Profile_State
, Profile_Zip
, Profile_Member
, Profile_ASF
, Profile_Email
, Profile_OrgInd
, Profile_WorkPhone
, Profile_HomePhone
, Profile_Website
, MC_ReportName
, MC_ProfileID
, MC_Email
, PrimaryRelatedOrganizationReportName = ISNULL((Select Top 1 Profile.ReportName From ProfileRelations Inner Join Profile On ProfileRelations.RelProfileID = Profile.ProfileID Inner Join RelationType On ProfileRelations.RelationTypeID = RelationType.RelationTypeID Where RelationType.PrimaryRelation = 1 And Profile.OrgInd = 1 And Profile_View.Profile_ProfileID = ProfileRelations.ProfileID), '')
, PrimaryRelatedOrganizationProfileID = ISNULL((Select Top 1 Profile.ProfileID From ProfileRelations Inner Join Profile On ProfileRelations.RelProfileID = Profile.ProfileID Inner Join RelationType On ProfileRelations.RelationTypeID = RelationType.RelationTypeID Where RelationType.PrimaryRelation = 1 And Profile.OrgInd = 1 And Profile_View.Profile_ProfileID = ProfileRelations.ProfileID), '') 
, WebContent_ContentID = ISNULL((Select WebContent.ContentID from WebContent Inner Join WebContentType on WebContentType.ContentTypeID = WebContent.ContentTypeID Where WebContentType.ContentType = 'Listing_Logo' And WebContent.ProfileID = Profile_View.Profile_ProfileID), 0)
, Profile_LogoURL = ''
, Profile_LogoIcon = ''
From Profile_View 
[[WHERE]] 
Order By Profile_ASF 
                                                   </xml>.Value

            ' [[WHERE]] appears once in the SQL text and is swapped by plain string substitution.
            ' The final statement reads Profile_View filtered by the clause built above and sorted
            ' by Profile_ASF.
            sSQL = sSQL.Replace("[[WHERE]]", sWhere)

            ' No parameter collection is passed, because every value is already inside the SQL
            ' text.
            oData.OpenDataReader(sSQL, CommandType.Text, Nothing)
            ' Each row gets a fresh object, so no values carry over from one match to the next.
            Do While oData.DataReader.Read
                Dim obj As WC_Profile_Mobile = New WC_Profile_Mobile()
                MapDataReaderToObject(oData.DataReader, obj)
                ' This call runs after mapping so that whatever it records from the object
                ' reflects the row just read. Swapping the two lines would record the object's
                ' initial state instead.
                obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                objs.Add(obj)
            Loop
            ' The reader is closed here only on the success path. If mapping throws, the Dispose
            ' in Finally is what releases the data layer.
            oData.CloseDataReader()

        Catch ex As Exception
            ' The same exception object is rethrown, and the partly filled list is discarded
            ' because Return is never reached.
            Throw ex
        Finally
            ' Dispose runs whether the query succeeded or failed.
            oData.Dispose()
        End Try

        ' An empty list, not Nothing, is returned when no row matches.
        Return objs
    End Function

    ''' <summary>
    ''' Runs the same search as GetProfileKeywordQuickSearchResults but caps the result at TopN
    ''' rows. SQL TOP applies together with the ORDER BY on Profile_ASF, so the result is the first
    ''' TopN matches in ASF order, for example the first 10 when TopN is 10. A TopN of 0 returns an
    ''' empty list.
    ''' </summary>
    Public Function GetProfileKeywordQuickSearchResultsTopN(ByVal Keyword As String, ByVal TopN As Integer) As List(Of WC_Profile_Mobile)
        Dim objs As New List(Of WC_Profile_Mobile)
        Dim oData As WC_Data = InitializeDataAccessLayer()
        Try
            'Build out where statement
            Dim sWhere As String = ""
            If WC_TextUtilities.IsOnlyNumericCharacters(Keyword) = True Then
                sWhere = " Profile_ProfileID = " & WC_TextUtilities.RemoveNonNumericCharacters(Keyword)
            Else
                'See if keyword is phone#

                Dim pu As New WC_PhoneUtilities
                ' The ID, phone and name branches here are copies of those in the unlimited
                ' search. A change to one has to be repeated in the other, or the two searches
                ' stop matching the same profiles.
                If pu.IsPhoneNumberString(Keyword) Then
                    Dim sWorkPhoneFieldName As String = pu.GetSafePhoneSQLFieldName("Profile_WorkPhone")
                    Dim sHomePhoneFieldName As String = pu.GetSafePhoneSQLFieldName("Profile_HomePhone")

                    sWhere = " ((" & sWorkPhoneFieldName & " Like '%" & pu.GetSafePhoneNumberValue(Keyword) & "%') or (" & sHomePhoneFieldName & " Like '%" & pu.GetSafePhoneNumberValue(Keyword) & "%'))"
                Else
                    'List of default fields to search
                    sWhere = " Profile_ASF Like '" & Keyword.Replace("'", "''") & "%' OR Profile_ReportName Like '" & Keyword.Replace("'", "''") & "%' "
                End If
            End If
            sWhere = " Where " + sWhere

            Dim sSQL As String = ""
            ' The SELECT list matches the unlimited search column for column, so the mapper fills
            ' the same properties. Only the TOP placeholder differs.
            sSQL = <xml>
                                                       Select Top [[TOPN]]
Profile_ReportName
, Profile_ProfileID
, Profile_OrgName
, Profile_FirstName
, Profile_LastName
, Profile_Address1
, Profile_Address2
, Profile_City
, Profile_State
, Profile_Zip
, Profile_Member
, Profile_ASF
, Profile_Email
, Profile_OrgInd
, Profile_WorkPhone
, Profile_HomePhone
, Profile_Website
, MC_ReportName
, MC_ProfileID
, MC_Email
, PrimaryRelatedOrganizationReportName = ISNULL((Select Top 1 Profile.ReportName From ProfileRelations Inner Join Profile On ProfileRelations.RelProfileID = Profile.ProfileID Inner Join RelationType On ProfileRelations.RelationTypeID = RelationType.RelationTypeID Where RelationType.PrimaryRelation = 1 And Profile.OrgInd = 1 And Profile_View.Profile_ProfileID = ProfileRelations.ProfileID), '')
, PrimaryRelatedOrganizationProfileID = ISNULL((Select Top 1 Profile.ProfileID From ProfileRelations Inner Join Profile On ProfileRelations.RelProfileID = Profile.ProfileID Inner Join RelationType On ProfileRelations.RelationTypeID = RelationType.RelationTypeID Where RelationType.PrimaryRelation = 1 And Profile.OrgInd = 1 And Profile_View.Profile_ProfileID = ProfileRelations.ProfileID), '') 
, WebContent_ContentID = ISNULL((Select WebContent.ContentID from WebContent Inner Join WebContentType on WebContentType.ContentTypeID = WebContent.ContentTypeID Where WebContentType.ContentType = 'Listing_Logo' And WebContent.ProfileID = Profile_View.Profile_ProfileID), 0)
, Profile_LogoURL = ''
, Profile_LogoIcon = ''
From Profile_View 
[[WHERE]] 
Order By Profile_ASF 
                                                   </xml>.Value

            ' Both placeholders are replaced by plain substitution. TopN goes in through ToString,
            ' so 25 yields "Select Top 25". A negative TopN produces a TOP value the server
            ' rejects, and that exception is rethrown.
            sSQL = sSQL.Replace("[[WHERE]]", sWhere).Replace("[[TOPN]]", TopN.ToString)

            oData.OpenDataReader(sSQL, CommandType.Text, Nothing)
            Do While oData.DataReader.Read
                Dim obj As WC_Profile_Mobile = New WC_Profile_Mobile()
                MapDataReaderToObject(oData.DataReader, obj)
                obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                objs.Add(obj)
            Loop
            oData.CloseDataReader()

        Catch ex As Exception
            Throw ex
        Finally
            oData.Dispose()
        End Try

        Return objs
    End Function

    ''' <summary>
    ''' Runs the quick search into a DataTable instead of objects, then adds a Profile_MapURL
    ''' column. Unlike the two object versions, it also selects Profile_CellPhone and matches phone
    ''' keywords against it. A number stored only as a cell phone is therefore found here but not by
    ''' the list-returning searches. Rows do not pass through MapDataReaderToObject, so no
    ''' EncryptedProfileID or SM_IconPath decoding is applied, and columns keep the raw aliases from
    ''' the SELECT.
    ''' </summary>
    Public Function GetProfileKeywordQuickSearchResultsDataTable(ByVal Keyword As String) As DataTable
        Dim dt As New DataTable
        Dim oData As WC_Data = InitializeDataAccessLayer()
        Try
            'Build out where statement
            Dim sWhere As String = ""
            If WC_TextUtilities.IsOnlyNumericCharacters(Keyword) = True Then
                sWhere = " Profile_ProfileID = " & WC_TextUtilities.RemoveNonNumericCharacters(Keyword)
            Else
                'See if keyword is phone#
                Dim pu As New WC_PhoneUtilities
                If pu.IsPhoneNumberString(Keyword) Then
                    Dim sWorkPhoneFieldName As String = pu.GetSafePhoneSQLFieldName("Profile_WorkPhone")
                    Dim sHomePhoneFieldName As String = pu.GetSafePhoneSQLFieldName("Profile_HomePhone")
                    Dim sCellPhoneFieldName As String = pu.GetSafePhoneSQLFieldName("Profile_CellPhone")

                    ' Three contains matches are joined by OR inside one outer pair of
                    ' parentheses: work, home and cell phone, each compared through the helper's
                    ' column expression and cleaned value.
                    sWhere = " ((" & sWorkPhoneFieldName & " Like '%" & pu.GetSafePhoneNumberValue(Keyword) & "%') or (" & sHomePhoneFieldName & " Like '%" & pu.GetSafePhoneNumberValue(Keyword) & "%') or (" & sCellPhoneFieldName & " Like '%" & pu.GetSafePhoneNumberValue(Keyword) & "%'))"
                Else
                    ' The name branch matches a prefix of ASF or report name, with quotes doubled,
                    ' exactly as in the object searches.
                    sWhere = " Profile_ASF Like '" & Keyword.Replace("'", "''") & "%' OR Profile_ReportName Like '" & Keyword.Replace("'", "''") & "%' "
                End If
            End If
            sWhere = " Where " + sWhere

            Dim sSQL As String = ""
            sSQL = <xml>
                                                       Select 
Profile_ReportName
, Profile_ProfileID
, Profile_OrgName
, Profile_FirstName
, Profile_LastName
, Profile_Address1
, Profile_Address2
, Profile_City
, Profile_State
, Profile_Zip
, Profile_Member
, Profile_ASF
, Profile_Email
, Profile_OrgInd
, Profile_WorkPhone
, Profile_HomePhone
, Profile_CellPhone
, Profile_Website
, MC_ReportName
, MC_ProfileID
, MC_Email
, PrimaryRelatedOrganizationReportName = ISNULL((Select Top 1 Profile.ReportName From ProfileRelations Inner Join Profile On ProfileRelations.RelProfileID = Profile.ProfileID Inner Join RelationType On ProfileRelations.RelationTypeID = RelationType.RelationTypeID Where RelationType.PrimaryRelation = 1 And Profile.OrgInd = 1 And Profile_View.Profile_ProfileID = ProfileRelations.ProfileID), '')
, PrimaryRelatedOrganizationProfileID = ISNULL((Select Top 1 Profile.ProfileID From ProfileRelations Inner Join Profile On ProfileRelations.RelProfileID = Profile.ProfileID Inner Join RelationType On ProfileRelations.RelationTypeID = RelationType.RelationTypeID Where RelationType.PrimaryRelation = 1 And Profile.OrgInd = 1 And Profile_View.Profile_ProfileID = ProfileRelations.ProfileID), '') 
, WebContent_ContentID = ISNULL((Select WebContent.ContentID from WebContent Inner Join WebContentType on WebContentType.ContentTypeID = WebContent.ContentTypeID Where WebContentType.ContentType = 'Listing_Logo' And WebContent.ProfileID = Profile_View.Profile_ProfileID), 0)
, Profile_LogoURL = ''
, Profile_LogoIcon = ''
From Profile_View 
[[WHERE]] 
Order By Profile_ASF 
                                                   </xml>.Value

            sSQL = sSQL.Replace("[[WHERE]]", sWhere)

            ' Fill adds one column per SELECT alias to the empty table from the result schema,
            ' then one row per match.
            oData.GetDataAdapter(sSQL, Nothing, Nothing, CommandType.Text, Nothing).Fill(dt)

        Catch ex As Exception
            Throw ex
        Finally
            oData.Dispose()
        End Try

        ' The map column is appended after the Finally, once the data layer has been disposed. dt
        ' is a disconnected table, so this needs no open connection. If the query threw, the
        ' exception has already left the method and this line does not run.
        dt = AppendProfileMapURL(dt)

        Return dt
    End Function

    ''' <summary>
    ''' Loads one profile with its listing, billing, invoice aging and main contact summary in a
    ''' single parameterized query, then attaches the profile's relations. If no row has the given
    ''' ID, the result is a new WC_Profile_Mobile with nothing mapped, and the relation manager
    ''' receives an empty ID list. The detail query does not select Profile_ASF, so ASF keeps its
    ''' default on this object.
    ''' </summary>
    Public Function GetProfileDetailsForMobile(ByVal ProfileID As Integer) As WC_Profile_Mobile
        Dim obj As New WC_Profile_Mobile
        Dim oData As WC_Data = InitializeDataAccessLayer()
        Try

            ' Get Primary listing ID, group, subgroup and description
            Dim iProfileID As New List(Of Integer)
            ' Besides the aging buckets, the query picks one primary listing through TOP 1 over
            ' listings flagged primary and active that do not expire or expire after now. It picks
            ' one main contact through an OUTER APPLY over relations flagged MainContact, so a
            ' profile without one still returns its row. It also picks one Listing_Logo content
            ' ID, and the assigned-to and sold-by user names through LEFT JOINs on Users. Every
            ' lookup is keyed to @ProfileID, and the final WHERE limits the output to that
            ' profile.
            Dim sSQL As String = ""

            ' This builds the whole detail row in one statement, with every CTE keyed on the
            ' single @ProfileID. Aging uses DATEDIFF days since Invoice.DateDue. Current is
            ' under 30 days, and that includes invoices not yet due, since their DATEDIFF is
            ' negative. The other buckets are 30-59, 60-89, 90-119 and 120 or more. Each
            ' bucket is the invoiced CTE minus the paid CTE over the same invoices. For
            ' example, an invoice due 45 days ago with a 100.00 line, a -10.00 line adjustment
            ' and a 50.00 payment gives Invoice_30 = 90.00 - 50.00 = 40.00. Both CTEs of a
            ' pair filter the same Invoice rows, so a profile has a row in both or in neither,
            ' and the outer ISNULL turns a bucket with no invoices into 0. Total_Invoiced,
            ' Total_Paid and Total_Due have no ISNULL, so they are NULL for a profile with no
            ' invoices at all. Inside this XML literal a "<" in the SQL must be written
            ' "&lt;", and .Value turns it back.
            sSQL = <xml>
WITH PrimaryListingInfo as (
       SELECT TOP 1 Listing.ProfileID, Listing.ListingID, ListingCategory.Category, ListingSubCategory.SubCategory
       FROM Listing
              INNER JOIN ListingCategory ON Listing.CategoryID = ListingCategory.CategoryID
              LEFT OUTER JOIN ListingSubCategory ON Listing.SubCategoryID = ListingSubCategory.SubCategoryID
       WHERE Listing.PrimaryListing = 1 AND Listing.Active = 1 AND (Listing.Expires = 0 or (Listing.Expires =  1 AND Listing.DateExpires > GetDate())) AND Listing.ProfileID = @ProfileID
),
TotalInvoiced as (
       SELECT Invoice.ProfileID,
              ISNULL(SUM(InvoiceLineItem.Amount), 0) + ISNULL(SUM(LIAdjustments.AdjustmentAmount), 0) as AdjustedLineItemAmount
       FROM Invoice
              LEFT OUTER JOIN InvoiceLineItem ON Invoice.InvoiceNum = InvoiceLineItem.InvoiceNum
              LEFT OUTER JOIN Adjustments LIAdjustments ON InvoiceLineItem.LineItemID = LIAdjustments.InvoiceLineItemID
       WHERE Invoice.ProfileID = @ProfileID
       GROUP BY Invoice.ProfileID
),
TotalPaid as (
       SELECT Invoice.ProfileID,
              ISNULL(SUM(InvoicePayments.Amount), 0) + ISNULL(SUM(IPAdjustments.AdjustmentAmount), 0) as AdjustedPaymentAmount
       FROM Invoice
              LEFT OUTER JOIN InvoiceLineItem ON Invoice.InvoiceNum = InvoiceLineItem.InvoiceNum
              LEFT OUTER JOIN InvoicePayments ON InvoicelineItem.LineItemID = InvoicePayments.InvoiceLineItemID
              LEFT OUTER JOIN Adjustments IPAdjustments ON InvoicePayments.PaymentID = IPAdjustments.PaymentID
       WHERE Invoice.ProfileID = @ProfileID
       GROUP BY Invoice.ProfileID
),
CurrentInvoiced as (
       SELECT Invoice.ProfileID,
              ISNULL(SUM(InvoiceLineItem.Amount), 0) + ISNULL(SUM(LIAdjustments.AdjustmentAmount), 0) as Amount
       FROM Invoice
              LEFT OUTER JOIN InvoiceLineItem ON Invoice.InvoiceNum = InvoiceLineItem.InvoiceNum
              LEFT OUTER JOIN Adjustments LIAdjustments ON InvoiceLineItem.LineItemID = LIAdjustments.InvoiceLineItemID
       WHERE Invoice.ProfileID = @ProfileID AND DATEDIFF(day, Invoice.DateDue, GETDATE()) &lt; 30
       GROUP BY Invoice.ProfileID
),
CurrentPaid as (
       SELECT Invoice.ProfileID,
              ISNULL(SUM(InvoicePayments.Amount), 0) + ISNULL(SUM(IPAdjustments.AdjustmentAmount), 0) as Amount
       FROM Invoice
              LEFT OUTER JOIN InvoiceLineItem ON Invoice.InvoiceNum = InvoiceLineItem.InvoiceNum
              LEFT OUTER JOIN InvoicePayments ON InvoicelineItem.LineItemID = InvoicePayments.InvoiceLineItemID
              LEFT OUTER JOIN Adjustments IPAdjustments ON InvoicePayments.PaymentID = IPAdjustments.PaymentID
       WHERE Invoice.ProfileID = @ProfileID AND DATEDIFF(day, Invoice.DateDue, GETDATE()) &lt; 30
       GROUP BY Invoice.ProfileID
),
ThirtyInvoiced as (
       SELECT Invoice.ProfileID,
              ISNULL(SUM(InvoiceLineItem.Amount), 0) + ISNULL(SUM(LIAdjustments.AdjustmentAmount), 0) as Amount
       FROM Invoice
              LEFT OUTER JOIN InvoiceLineItem ON Invoice.InvoiceNum = InvoiceLineItem.InvoiceNum
              LEFT OUTER JOIN Adjustments LIAdjustments ON InvoiceLineItem.LineItemID = LIAdjustments.InvoiceLineItemID
       WHERE Invoice.ProfileID = @ProfileID AND DATEDIFF(day, Invoice.DateDue, GETDATE()) >= 30 AND DATEDIFF(day, Invoice.DateDue, GETDATE()) &lt; 60
       GROUP BY Invoice.ProfileID
),
ThirtyPaid as (
       SELECT Invoice.ProfileID,
              ISNULL(SUM(InvoicePayments.Amount), 0) + ISNULL(SUM(IPAdjustments.AdjustmentAmount), 0) as Amount
       FROM Invoice
              LEFT OUTER JOIN InvoiceLineItem ON Invoice.InvoiceNum = InvoiceLineItem.InvoiceNum
              LEFT OUTER JOIN InvoicePayments ON InvoicelineItem.LineItemID = InvoicePayments.InvoiceLineItemID
              LEFT OUTER JOIN Adjustments IPAdjustments ON InvoicePayments.PaymentID = IPAdjustments.PaymentID
       WHERE Invoice.ProfileID = @ProfileID AND DATEDIFF(day, Invoice.DateDue, GETDATE()) >= 30 AND DATEDIFF(day, Invoice.DateDue, GETDATE()) &lt; 60
       GROUP BY Invoice.ProfileID
),
SixtyInvoiced as (
       SELECT Invoice.ProfileID,
              ISNULL(SUM(InvoiceLineItem.Amount), 0) + ISNULL(SUM(LIAdjustments.AdjustmentAmount), 0) as Amount
       FROM Invoice
              LEFT OUTER JOIN InvoiceLineItem ON Invoice.InvoiceNum = InvoiceLineItem.InvoiceNum
              LEFT OUTER JOIN Adjustments LIAdjustments ON InvoiceLineItem.LineItemID = LIAdjustments.InvoiceLineItemID
       WHERE Invoice.ProfileID = @ProfileID AND DATEDIFF(day, Invoice.DateDue, GETDATE()) >= 60 AND DATEDIFF(day, Invoice.DateDue, GETDATE()) &lt; 90
       GROUP BY Invoice.ProfileID
),
SixtyPaid as (
       SELECT Invoice.ProfileID,
              ISNULL(SUM(InvoicePayments.Amount), 0) + ISNULL(SUM(IPAdjustments.AdjustmentAmount), 0) as Amount
       FROM Invoice
              LEFT OUTER JOIN InvoiceLineItem ON Invoice.InvoiceNum = InvoiceLineItem.InvoiceNum
              LEFT OUTER JOIN InvoicePayments ON InvoicelineItem.LineItemID = InvoicePayments.InvoiceLineItemID
              LEFT OUTER JOIN Adjustments IPAdjustments ON InvoicePayments.PaymentID = IPAdjustments.PaymentID
       WHERE Invoice.ProfileID = @ProfileID AND DATEDIFF(day, Invoice.DateDue, GETDATE()) >= 60 AND DATEDIFF(day, Invoice.DateDue, GETDATE()) &lt; 90
       GROUP BY Invoice.ProfileID
),
NinetyInvoiced as (
       SELECT Invoice.ProfileID,
              ISNULL(SUM(InvoiceLineItem.Amount), 0) + ISNULL(SUM(LIAdjustments.AdjustmentAmount), 0) as Amount
       FROM Invoice
              LEFT OUTER JOIN InvoiceLineItem ON Invoice.InvoiceNum = InvoiceLineItem.InvoiceNum
              LEFT OUTER JOIN Adjustments LIAdjustments ON InvoiceLineItem.LineItemID = LIAdjustments.InvoiceLineItemID
       WHERE Invoice.ProfileID = @ProfileID AND DATEDIFF(day, Invoice.DateDue, GETDATE()) >= 90 AND DATEDIFF(day, Invoice.DateDue, GETDATE()) &lt; 120
       GROUP BY Invoice.ProfileID
),
NinetyPaid as (
       SELECT Invoice.ProfileID,
              ISNULL(SUM(InvoicePayments.Amount), 0) + ISNULL(SUM(IPAdjustments.AdjustmentAmount), 0) as Amount
       FROM Invoice
              LEFT OUTER JOIN InvoiceLineItem ON Invoice.InvoiceNum = InvoiceLineItem.InvoiceNum
              LEFT OUTER JOIN InvoicePayments ON InvoicelineItem.LineItemID = InvoicePayments.InvoiceLineItemID
              LEFT OUTER JOIN Adjustments IPAdjustments ON InvoicePayments.PaymentID = IPAdjustments.PaymentID
       WHERE Invoice.ProfileID = @ProfileID AND DATEDIFF(day, Invoice.DateDue, GETDATE()) >= 90 AND DATEDIFF(day, Invoice.DateDue, GETDATE()) &lt; 120
       GROUP BY Invoice.ProfileID
),
OneTwentyInvoiced as (
       SELECT Invoice.ProfileID,
              ISNULL(SUM(InvoiceLineItem.Amount), 0) + ISNULL(SUM(LIAdjustments.AdjustmentAmount), 0) as Amount
       FROM Invoice
              LEFT OUTER JOIN InvoiceLineItem ON Invoice.InvoiceNum = InvoiceLineItem.InvoiceNum
              LEFT OUTER JOIN Adjustments LIAdjustments ON InvoiceLineItem.LineItemID = LIAdjustments.InvoiceLineItemID
       WHERE Invoice.ProfileID = @ProfileID AND DATEDIFF(day, Invoice.DateDue, GETDATE()) >= 120
       GROUP BY Invoice.ProfileID
),
OneTwentyPaid as (
       SELECT Invoice.ProfileID,
              ISNULL(SUM(InvoicePayments.Amount), 0) + ISNULL(SUM(IPAdjustments.AdjustmentAmount), 0) as Amount
       FROM Invoice
              LEFT OUTER JOIN InvoiceLineItem ON Invoice.InvoiceNum = InvoiceLineItem.InvoiceNum
              LEFT OUTER JOIN InvoicePayments ON InvoicelineItem.LineItemID = InvoicePayments.InvoiceLineItemID
              LEFT OUTER JOIN Adjustments IPAdjustments ON InvoicePayments.PaymentID = IPAdjustments.PaymentID
       WHERE Invoice.ProfileID = @ProfileID AND DATEDIFF(day, Invoice.DateDue, GETDATE()) >= 120
       GROUP BY Invoice.ProfileID
),
ListingLogo as (
       SELECT TOP 1 WebContent.ProfileID, WebContent.ContentID
       FROM WebContent
              INNER JOIN WebContentType ON WebContent.ContentTypeID = WebContentType.ContentTypeID
       WHERE WebContentType.ContentType = 'Listing_Logo' AND WebContent.ProfileID = @ProfileID
)
 
SELECT Profile.ProfileId AS Profile_ProfileId
       , Profile.ReportName AS Profile_ReportName
       , Profile.OrgInd AS Profile_OrgInd
       , Profile.OrgName AS Profile_OrgName
       , Profile.Prefix AS Profile_Prefix
       , Profile.Title AS Profile_Title
       , Profile.FirstName AS Profile_FirstName
       , Profile.MI AS Profile_MI
       , Profile.LastName AS Profile_LastName
       , Profile.Address1 AS Profile_Address1
       , Profile.Address2 AS Profile_Address2
       , Profile.City AS Profile_City
       , Profile.State AS Profile_State
       , Profile.Zip AS Profile_Zip
       , Profile.ZipExt AS Profile_ZipExt
       , Profile.Country AS Profile_Country
       , Profile.WorkPhone AS Profile_WorkPhone
       , Profile.PhoneDefault AS Profile_PhoneDefault
       , Profile.HomePhone AS Profile_HomePhone
       , Profile.CellPhone AS Profile_CellPhone
       , Profile.Fax AS Profile_Fax
       , Profile.NoFax AS Profile_NoFax
       , Profile.Ext AS Profile_Ext
       , Profile.Email AS Profile_Email
       , Profile.Website AS Profile_Website
       , Profile.Member AS Profile_Member
       , Profile.Prospect AS Profile_Prospect
       , Profile.Inactive AS Profile_Inactive
       , Profile.DateInactive AS Profile_DateInactive
       , Profile.CustStatus AS Profile_CustStatus
       , Profile.EmployeesFT AS Profile_EmployeesFT
       , Profile.EmployeesPT AS Profile_EmployeesPT
       , Profile.ProfileTypeId AS Profile_ProfileTypeId
       , Profile.MembershipLevelId AS Profile_MembershipLevelId
       , ISNULL(MembershipLevel.Name, '') AS Profile_MembershipLevelName
       , ISNULL(MainContact.ProfileId, 0) as MC_ProfileId
       , ISNULL(MainContact.FirstName, '') as MC_FirstName
       , ISNULL(MainContact.LastName, '') as MC_LastName
       , ISNULL(MainContact.ProfileTypeId, 0) as MC_ProfileTypeId
       , ISNULL(PrimaryListingInfo.ListingID, '') as Listing_PrimaryListingID
       , ISNULL(PrimaryListingInfo.Category, '') as Listing_PrimaryListingCategory
       , ISNULL(PrimaryListingInfo.SubCategory, '') as Listing_PrimaryListingSubCategory
       , SM_IconPath = ISNULL((STUFF((Select '&lt;a href=''' + CAST(SocialMedia.URL as varchar(max)) + '''>&lt;img src=''' + CAST(SocialMediaType.Image1 as varchar(max)) + ''' />' From SocialMediaType Left Outer Join SocialMedia On SocialMedia.SocialMediaTypeID = SocialMediaType.SocialMediaTypeID Where SocialMedia.ProfileID = Profile.ProfileId And SocialMedia.Active = 1 And SocialMediaType.Active = 1 for xml path('')),1,1,'')), '')
       , TotalInvoiced.AdjustedLineItemAmount as Total_Invoiced
       , TotalPaid.AdjustedPaymentAmount as Total_Paid
       , TotalInvoiced.AdjustedLineItemAmount - TotalPaid.AdjustedPaymentAmount as Total_Due
       , ISNULL(CurrentInvoiced.Amount - CurrentPaid.Amount, 0) as Invoice_Current
       , ISNULL(ThirtyInvoiced.Amount - ThirtyPaid.Amount, 0) as Invoice_30
       , ISNULL(SixtyInvoiced.Amount - SixtyPaid.Amount, 0) as Invoice_60
       , ISNULL(NinetyInvoiced.Amount - NinetyPaid.Amount, 0) as Invoice_90
       , ISNULL(OneTwentyInvoiced.Amount - OneTwentyPaid.Amount, 0) as Invoice_120
       , Billing_Dues = ISNULL((SELECT sum(Billing.YearlyAmount) FROM Billing Left Outer Join RevenueItems ON Billing.ItemNum = RevenueItems.ItemNum WHERE (Billing.Inactive = 0 OR (Billing.BillingExpires = 1 AND Billing.BillingExpireDate >= GETDATE())) AND RevenueItems.DuesType = 1 AND Profile.ProfileID = Billing.ProfileID), 0)
       , Billing_NonDues = ISNULL((SELECT sum(Billing.YearlyAmount) FROM Billing Left Outer Join RevenueItems ON Billing.ItemNum = RevenueItems.ItemNum WHERE (Billing.Inactive = 0 OR (Billing.BillingExpires = 1 AND Billing.BillingExpireDate >= GETDATE())) AND RevenueItems.DuesType = 0 AND Profile.ProfileID = Billing.ProfileID), 0)
       , Billing_TotalBillings = ISNULL((SELECT sum(Billing.YearlyAmount) FROM Billing WHERE (Billing.Inactive = 0 OR (Billing.BillingExpires = 1 AND Billing.BillingExpireDate >= GETDATE())) AND Profile.ProfileID = Billing.ProfileID), 0)
       , ISNULL(ListingLogo.ContentID, 0) as WebContent_ContentID
       , '' as Profile_LogoURL
       , '' as Profile_LogoIcon
       , Profile.AssignedTo as Profile_AssignedTo
       , Profile.SoldBy as Profile_SoldBy
       , ISNULL(AssignedTo.UserName, '') AS Profile_AssignedToUserName
       , ISNULL(SoldBy.UserName, '') AS Profile_SoldByUserName
FROM Profile
       OUTER APPLY
       (
              SELECT TOP 1 ProfileMC.ProfileID, ProfileMC.FirstName, ProfileMC.LastName, ProfileMC.ProfileTypeId
              FROM ProfileRelations
                      Inner Join Profile ProfileMC  ON ProfileRelations.RelProfileID = ProfileMC.ProfileID
              WHERE ProfileRelations.ProfileID = Profile.ProfileID AND ProfileRelations.MainContact = 1
       ) AS MainContact
       LEFT JOIN Users AssignedTo ON Profile.AssignedTo = AssignedTo.UserNum
       LEFT JOIN Users SoldBy ON Profile.SoldBy = SoldBy.UserNum
       LEFT JOIN PrimaryListingInfo ON Profile.ProfileID = PrimaryListingInfo.ProfileID
       LEFT JOIN TotalInvoiced ON Profile.ProfileID = TotalInvoiced.ProfileID
       LEFT JOIN TotalPaid ON Profile.ProfileID = TotalPaid.ProfileID
       LEFT JOIN CurrentInvoiced ON Profile.ProfileID = CurrentInvoiced.ProfileID
       LEFT JOIN CurrentPaid ON Profile.ProfileID = CurrentPaid.ProfileID
       LEFT JOIN ThirtyInvoiced ON Profile.ProfileID = ThirtyInvoiced.ProfileID
       LEFT JOIN ThirtyPaid ON Profile.ProfileID = ThirtyPaid.ProfileID
       LEFT JOIN SixtyInvoiced ON Profile.ProfileID = SixtyInvoiced.ProfileID
       LEFT JOIN SixtyPaid ON Profile.ProfileID = SixtyPaid.ProfileID
       LEFT JOIN NinetyInvoiced ON Profile.ProfileID = NinetyInvoiced.ProfileID
       LEFT JOIN NinetyPaid ON Profile.ProfileID = NinetyPaid.ProfileID
       LEFT JOIN OneTwentyInvoiced ON Profile.ProfileID = OneTwentyInvoiced.ProfileID
       LEFT JOIN OneTwentyPaid ON Profile.ProfileID = OneTwentyPaid.ProfileID
       LEFT JOIN ListingLogo ON Profile.ProfileID = ListingLogo.ProfileID
       LEFT JOIN MembershipLevel ON Profile.MembershipLevelId = MembershipLevel.MembershipLevelId
WHERE Profile.ProfileId = @ProfileID
                                                   </xml>.Value()

            ' @ProfileID is declared BigInt, and this single parameter serves every CTE and the
            ' final WHERE. The Integer argument widens to BigInt without loss. The parameter is
            ' set up on the data layer before OpenDataReader is called.
            oData.AddParameterToSQLCommand("@ProfileID", SqlDbType.BigInt)
            ' The name given here must match the one added above and the placeholders in the SQL,
            ' character for character.
            oData.SetSQLCommandParameterValue("@ProfileID", ProfileID)

            ' The statement text carries no substituted values; the profile ID travels only as the
            ' parameter.
            oData.OpenDataReader(sSQL, CommandType.Text, Nothing)
            ' The query filters Profile.ProfileId by equality, so normally one row is read. The
            ' loop maps into the same obj each time, so if several rows came back, the last row's
            ' values would win and iProfileID would hold the ID once per row.
            Do While oData.DataReader.Read
                MapDataReaderToObject(oData.DataReader, obj)
                obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                ' The ID list is built from what was read, not from the argument, so a missing
                ' profile gives an empty list for the relation lookup.
                iProfileID.Add(obj.ProfileId)
            Loop
            oData.CloseDataReader()

            ' Get Profile Relationships
            Dim pm As New WC_ProfileRelationManager
            ' Relations are fetched after this method's reader is closed, using the IDs read
            ' above. A new manager is created on each call.
            Dim prs As List(Of WC_ProfileRelation_Mobile) = pm.GetProfileRelationsListWithProfileDetailsByProfileIDForMobile(iProfileID)

            ' Loop thru Profile Relations
            For Each pr As WC_ProfileRelation_Mobile In prs
                ' A relation is attached only when its ProfileID equals the loaded profile's ID,
                ' and anything else the manager returns is skipped. For example, with ProfileId
                ' 1042, a relation carrying ProfileID 1042 is added and one carrying 77 is not.
                If obj.ProfileId = pr.ProfileID Then
                    obj.ProfileRelationsMobile.Add(pr)
                End If
            Next

        Catch ex As Exception
            Throw ex
        Finally
            oData.Dispose()
        End Try

        Return obj
    End Function

    ''' <summary>
    ''' Loads many profiles at once with the detail query's columns, minus the membership level
    ''' columns and with Profile_ASF added. The IDs are written into the SQL as an IN list that
    ''' filters each CTE, and GROUP BY Invoice.ProfileID keeps the totals and aging separate per
    ''' profile. A duplicate ID in the argument does not repeat a profile's row, because the final
    ''' WHERE tests membership in the list. There is no ORDER BY, so the returned order is not tied
    ''' to the order of ProfileIDs. Relations are not loaded here.
    ''' </summary>
    Public Function GetProfileListForMobile(ByVal ProfileIDs As List(Of Integer)) As List(Of WC_Profile_Mobile)
        Dim objs As New List(Of WC_Profile_Mobile)
        Dim oData As WC_Data = InitializeDataAccessLayer()
        Try
            Dim iProfileID As New List(Of Integer)
            Dim sSQL As String = ""

            ' The detail query uses TOP 1 for a single profile, but this query needs one row per
            ' profile. So AllPrimaryListingInfos and AllListingLogos number rows with ROW_NUMBER
            ' partitioned by ProfileID, and the following CTE keeps RowNum = 1. AllListingLogos is
            ' filtered only by content type and ProfileID > 0, not by the ID list. The LEFT JOIN
            ' from the list-filtered Profile rows keeps just the logos of the requested profiles.
            sSQL = <xml>
WITH AllPrimaryListingInfos as (
       SELECT Listing.ProfileID, Listing.ListingID, ListingCategory.Category, ListingSubCategory.SubCategory, Row_Number() over(partition by Listing.ProfileID ORDER by Listing.ProfileID desc) as RowNum
       FROM Listing
              INNER JOIN ListingCategory ON Listing.CategoryID = ListingCategory.CategoryID
              LEFT OUTER JOIN ListingSubCategory ON Listing.SubCategoryID = ListingSubCategory.SubCategoryID
       WHERE  Listing.PrimaryListing = 1 AND Listing.Active = 1 AND (Listing.Expires = 0 or (Listing.Expires =  1 AND Listing.DateExpires > GetDate())) and Listing.ProfileID IN ([[ProfileIDs]])
),
PrimaryListingInfo as (
       SELECT AllPrimaryListingInfos.ProfileID, AllPrimaryListingInfos.ListingID, AllPrimaryListingInfos.Category, AllPrimaryListingInfos.SubCategory from AllPrimaryListingInfos where AllPrimaryListingInfos.RowNum = 1
),
TotalInvoiced as (
       SELECT Invoice.ProfileID,
              ISNULL(SUM(InvoiceLineItem.Amount), 0) + ISNULL(SUM(LIAdjustments.AdjustmentAmount), 0) as AdjustedLineItemAmount
       FROM Invoice
              LEFT OUTER JOIN InvoiceLineItem ON Invoice.InvoiceNum = InvoiceLineItem.InvoiceNum
              LEFT OUTER JOIN Adjustments LIAdjustments ON InvoiceLineItem.LineItemID = LIAdjustments.InvoiceLineItemID
       WHERE Invoice.ProfileID IN ([[ProfileIDs]])
       GROUP BY Invoice.ProfileID
),
TotalPaid as (
       SELECT Invoice.ProfileID,
              ISNULL(SUM(InvoicePayments.Amount), 0) + ISNULL(SUM(IPAdjustments.AdjustmentAmount), 0) as AdjustedPaymentAmount
       FROM Invoice
              LEFT OUTER JOIN InvoiceLineItem ON Invoice.InvoiceNum = InvoiceLineItem.InvoiceNum
              LEFT OUTER JOIN InvoicePayments ON InvoicelineItem.LineItemID = InvoicePayments.InvoiceLineItemID
              LEFT OUTER JOIN Adjustments IPAdjustments ON InvoicePayments.PaymentID = IPAdjustments.PaymentID
       WHERE Invoice.ProfileID IN ([[ProfileIDs]])
       GROUP BY Invoice.ProfileID
),
CurrentInvoiced as (
       SELECT Invoice.ProfileID,
              ISNULL(SUM(InvoiceLineItem.Amount), 0) + ISNULL(SUM(LIAdjustments.AdjustmentAmount), 0) as Amount
       FROM Invoice
              LEFT OUTER JOIN InvoiceLineItem ON Invoice.InvoiceNum = InvoiceLineItem.InvoiceNum
              LEFT OUTER JOIN Adjustments LIAdjustments ON InvoiceLineItem.LineItemID = LIAdjustments.InvoiceLineItemID
       WHERE Invoice.ProfileID IN ([[ProfileIDs]]) AND DATEDIFF(day, Invoice.DateDue, GETDATE()) &lt; 30
       GROUP BY Invoice.ProfileID
),
CurrentPaid as (
       SELECT Invoice.ProfileID,
              ISNULL(SUM(InvoicePayments.Amount), 0) + ISNULL(SUM(IPAdjustments.AdjustmentAmount), 0) as Amount
       FROM Invoice
              LEFT OUTER JOIN InvoiceLineItem ON Invoice.InvoiceNum = InvoiceLineItem.InvoiceNum
              LEFT OUTER JOIN InvoicePayments ON InvoicelineItem.LineItemID = InvoicePayments.InvoiceLineItemID
              LEFT OUTER JOIN Adjustments IPAdjustments ON InvoicePayments.PaymentID = IPAdjustments.PaymentID
       WHERE Invoice.ProfileID IN ([[ProfileIDs]]) AND DATEDIFF(day, Invoice.DateDue, GETDATE()) &lt; 30
       GROUP BY Invoice.ProfileID
),
ThirtyInvoiced as (
       SELECT Invoice.ProfileID,
              ISNULL(SUM(InvoiceLineItem.Amount), 0) + ISNULL(SUM(LIAdjustments.AdjustmentAmount), 0) as Amount
       FROM Invoice
              LEFT OUTER JOIN InvoiceLineItem ON Invoice.InvoiceNum = InvoiceLineItem.InvoiceNum
              LEFT OUTER JOIN Adjustments LIAdjustments ON InvoiceLineItem.LineItemID = LIAdjustments.InvoiceLineItemID
       WHERE Invoice.ProfileID IN ([[ProfileIDs]]) AND DATEDIFF(day, Invoice.DateDue, GETDATE()) >= 30 AND DATEDIFF(day, Invoice.DateDue, GETDATE()) &lt; 60
       GROUP BY Invoice.ProfileID
),
ThirtyPaid as (
       SELECT Invoice.ProfileID,
              ISNULL(SUM(InvoicePayments.Amount), 0) + ISNULL(SUM(IPAdjustments.AdjustmentAmount), 0) as Amount
       FROM Invoice
              LEFT OUTER JOIN InvoiceLineItem ON Invoice.InvoiceNum = InvoiceLineItem.InvoiceNum
              LEFT OUTER JOIN InvoicePayments ON InvoicelineItem.LineItemID = InvoicePayments.InvoiceLineItemID
              LEFT OUTER JOIN Adjustments IPAdjustments ON InvoicePayments.PaymentID = IPAdjustments.PaymentID
       WHERE Invoice.ProfileID IN ([[ProfileIDs]]) AND DATEDIFF(day, Invoice.DateDue, GETDATE()) >= 30 AND DATEDIFF(day, Invoice.DateDue, GETDATE()) &lt; 60
       GROUP BY Invoice.ProfileID
),
SixtyInvoiced as (
       SELECT Invoice.ProfileID,
              ISNULL(SUM(InvoiceLineItem.Amount), 0) + ISNULL(SUM(LIAdjustments.AdjustmentAmount), 0) as Amount
       FROM Invoice
              LEFT OUTER JOIN InvoiceLineItem ON Invoice.InvoiceNum = InvoiceLineItem.InvoiceNum
              LEFT OUTER JOIN Adjustments LIAdjustments ON InvoiceLineItem.LineItemID = LIAdjustments.InvoiceLineItemID
       WHERE Invoice.ProfileID IN ([[ProfileIDs]]) AND DATEDIFF(day, Invoice.DateDue, GETDATE()) >= 60 AND DATEDIFF(day, Invoice.DateDue, GETDATE()) &lt; 90
       GROUP BY Invoice.ProfileID
),
SixtyPaid as (
       SELECT Invoice.ProfileID,
              ISNULL(SUM(InvoicePayments.Amount), 0) + ISNULL(SUM(IPAdjustments.AdjustmentAmount), 0) as Amount
       FROM Invoice
              LEFT OUTER JOIN InvoiceLineItem ON Invoice.InvoiceNum = InvoiceLineItem.InvoiceNum
              LEFT OUTER JOIN InvoicePayments ON InvoicelineItem.LineItemID = InvoicePayments.InvoiceLineItemID
              LEFT OUTER JOIN Adjustments IPAdjustments ON InvoicePayments.PaymentID = IPAdjustments.PaymentID
       WHERE Invoice.ProfileID IN ([[ProfileIDs]]) AND DATEDIFF(day, Invoice.DateDue, GETDATE()) >= 60 AND DATEDIFF(day, Invoice.DateDue, GETDATE()) &lt; 90
       GROUP BY Invoice.ProfileID
),
NinetyInvoiced as (
       SELECT Invoice.ProfileID,
              ISNULL(SUM(InvoiceLineItem.Amount), 0) + ISNULL(SUM(LIAdjustments.AdjustmentAmount), 0) as Amount
       FROM Invoice
              LEFT OUTER JOIN InvoiceLineItem ON Invoice.InvoiceNum = InvoiceLineItem.InvoiceNum
              LEFT OUTER JOIN Adjustments LIAdjustments ON InvoiceLineItem.LineItemID = LIAdjustments.InvoiceLineItemID
       WHERE Invoice.ProfileID IN ([[ProfileIDs]]) AND DATEDIFF(day, Invoice.DateDue, GETDATE()) >= 90 AND DATEDIFF(day, Invoice.DateDue, GETDATE()) &lt; 120
       GROUP BY Invoice.ProfileID
),
NinetyPaid as (
       SELECT Invoice.ProfileID,
              ISNULL(SUM(InvoicePayments.Amount), 0) + ISNULL(SUM(IPAdjustments.AdjustmentAmount), 0) as Amount
       FROM Invoice
              LEFT OUTER JOIN InvoiceLineItem ON Invoice.InvoiceNum = InvoiceLineItem.InvoiceNum
              LEFT OUTER JOIN InvoicePayments ON InvoicelineItem.LineItemID = InvoicePayments.InvoiceLineItemID
              LEFT OUTER JOIN Adjustments IPAdjustments ON InvoicePayments.PaymentID = IPAdjustments.PaymentID
       WHERE Invoice.ProfileID IN ([[ProfileIDs]]) AND DATEDIFF(day, Invoice.DateDue, GETDATE()) >= 90 AND DATEDIFF(day, Invoice.DateDue, GETDATE()) &lt; 120
       GROUP BY Invoice.ProfileID
),
OneTwentyInvoiced as (
       SELECT Invoice.ProfileID,
              ISNULL(SUM(InvoiceLineItem.Amount), 0) + ISNULL(SUM(LIAdjustments.AdjustmentAmount), 0) as Amount
       FROM Invoice
              LEFT OUTER JOIN InvoiceLineItem ON Invoice.InvoiceNum = InvoiceLineItem.InvoiceNum
              LEFT OUTER JOIN Adjustments LIAdjustments ON InvoiceLineItem.LineItemID = LIAdjustments.InvoiceLineItemID
       WHERE Invoice.ProfileID IN ([[ProfileIDs]]) AND DATEDIFF(day, Invoice.DateDue, GETDATE()) >= 120
       GROUP BY Invoice.ProfileID
),
OneTwentyPaid as (
       SELECT Invoice.ProfileID,
              ISNULL(SUM(InvoicePayments.Amount), 0) + ISNULL(SUM(IPAdjustments.AdjustmentAmount), 0) as Amount
       FROM Invoice
              LEFT OUTER JOIN InvoiceLineItem ON Invoice.InvoiceNum = InvoiceLineItem.InvoiceNum
              LEFT OUTER JOIN InvoicePayments ON InvoicelineItem.LineItemID = InvoicePayments.InvoiceLineItemID
              LEFT OUTER JOIN Adjustments IPAdjustments ON InvoicePayments.PaymentID = IPAdjustments.PaymentID
       WHERE Invoice.ProfileID IN ([[ProfileIDs]]) AND DATEDIFF(day, Invoice.DateDue, GETDATE()) >= 120
       GROUP BY Invoice.ProfileID
),
AllListingLogos as (
	SELECT WebContent.ProfileID, WebContent.ContentID, Row_Number() over(partition by WebContent.ProfileID ORDER by WebContent.ProfileID) as RowNum
       FROM WebContent
              INNER JOIN WebContentType ON WebContent.ContentTypeID = WebContentType.ContentTypeID
       WHERE WebContentType.ContentType = 'Listing_Logo' AND WebContent.ProfileID > 0
),
ListingLogo as (
	SELECT ProfileID, ContentID FROM AllListingLogos where RowNum = 1
)
 
SELECT Profile.ProfileId AS Profile_ProfileId
       , Profile.ReportName AS Profile_ReportName
       , Profile.ASF AS Profile_ASF
       , Profile.OrgInd AS Profile_OrgInd
       , Profile.OrgName AS Profile_OrgName
       , Profile.Prefix AS Profile_Prefix
       , Profile.Title AS Profile_Title
       , Profile.FirstName AS Profile_FirstName
       , Profile.MI AS Profile_MI
       , Profile.LastName AS Profile_LastName
       , Profile.Address1 AS Profile_Address1
       , Profile.Address2 AS Profile_Address2
       , Profile.City AS Profile_City
       , Profile.State AS Profile_State
       , Profile.Zip AS Profile_Zip
       , Profile.ZipExt AS Profile_ZipExt
       , Profile.Country AS Profile_Country
       , Profile.WorkPhone AS Profile_WorkPhone
       , Profile.PhoneDefault AS Profile_PhoneDefault
       , Profile.HomePhone AS Profile_HomePhone
       , Profile.CellPhone AS Profile_CellPhone
       , Profile.Fax AS Profile_Fax
       , Profile.NoFax AS Profile_NoFax
       , Profile.Ext AS Profile_Ext
       , Profile.Email AS Profile_Email
       , Profile.Website AS Profile_Website
       , Profile.Member AS Profile_Member
       , Profile.Prospect AS Profile_Prospect
       , Profile.Inactive AS Profile_Inactive
       , Profile.DateInactive AS Profile_DateInactive
       , Profile.CustStatus AS Profile_CustStatus
       , Profile.EmployeesFT AS Profile_EmployeesFT
       , Profile.EmployeesPT AS Profile_EmployeesPT
       , Profile.ProfileTypeId AS Profile_ProfileTypeId
       , ISNULL(MainContact.ProfileId, 0) as MC_ProfileId
       , ISNULL(MainContact.FirstName, '') as MC_FirstName
       , ISNULL(MainContact.LastName, '') as MC_LastName
       , ISNULL(MainContact.ProfileTypeId, 0) as MC_ProfileTypeId
       , ISNULL(PrimaryListingInfo.ListingID, '') as Listing_PrimaryListingID
       , ISNULL(PrimaryListingInfo.Category, '') as Listing_PrimaryListingCategory
       , ISNULL(PrimaryListingInfo.SubCategory, '') as Listing_PrimaryListingSubCategory
       , SM_IconPath = ISNULL((STUFF((Select '&lt;a href=''' + CAST(SocialMedia.URL as varchar(max)) + '''>&lt;img src=''' + CAST(SocialMediaType.Image1 as varchar(max)) + ''' />' From SocialMediaType Left Outer Join SocialMedia On SocialMedia.SocialMediaTypeID = SocialMediaType.SocialMediaTypeID Where SocialMedia.ProfileID = Profile.ProfileId And SocialMedia.Active = 1 And SocialMediaType.Active = 1 for xml path('')),1,1,'')), '')
       , TotalInvoiced.AdjustedLineItemAmount as Total_Invoiced
       , TotalPaid.AdjustedPaymentAmount as Total_Paid
       , TotalInvoiced.AdjustedLineItemAmount - TotalPaid.AdjustedPaymentAmount as Total_Due
       , ISNULL(CurrentInvoiced.Amount - CurrentPaid.Amount, 0) as Invoice_Current
       , ISNULL(ThirtyInvoiced.Amount - ThirtyPaid.Amount, 0) as Invoice_30
       , ISNULL(SixtyInvoiced.Amount - SixtyPaid.Amount, 0) as Invoice_60
       , ISNULL(NinetyInvoiced.Amount - NinetyPaid.Amount, 0) as Invoice_90
       , ISNULL(OneTwentyInvoiced.Amount - OneTwentyPaid.Amount, 0) as Invoice_120
       , Billing_Dues = ISNULL((SELECT sum(Billing.YearlyAmount) FROM Billing Left Outer Join RevenueItems ON Billing.ItemNum = RevenueItems.ItemNum WHERE (Billing.Inactive = 0 OR (Billing.BillingExpires = 1 AND Billing.BillingExpireDate >= GETDATE())) AND RevenueItems.DuesType = 1 AND Profile.ProfileID = Billing.ProfileID), 0)
       , Billing_NonDues = ISNULL((SELECT sum(Billing.YearlyAmount) FROM Billing Left Outer Join RevenueItems ON Billing.ItemNum = RevenueItems.ItemNum WHERE (Billing.Inactive = 0 OR (Billing.BillingExpires = 1 AND Billing.BillingExpireDate >= GETDATE())) AND RevenueItems.DuesType = 0 AND Profile.ProfileID = Billing.ProfileID), 0)
       , Billing_TotalBillings = ISNULL((SELECT sum(Billing.YearlyAmount) FROM Billing WHERE (Billing.Inactive = 0 OR (Billing.BillingExpires = 1 AND Billing.BillingExpireDate >= GETDATE())) AND Profile.ProfileID = Billing.ProfileID), 0)
       , ISNULL(ListingLogo.ContentID, 0) as WebContent_ContentID
       , '' as Profile_LogoURL
       , '' as Profile_LogoIcon
       , Profile.AssignedTo as Profile_AssignedTo
       , Profile.SoldBy as Profile_SoldBy
       , ISNULL(AssignedTo.UserName, '') AS Profile_AssignedToUserName
       , ISNULL(SoldBy.UserName, '') AS Profile_SoldByUserName
FROM Profile
       OUTER APPLY
       (
              SELECT TOP 1 ProfileMC.ProfileID, ProfileMC.FirstName, ProfileMC.LastName, ProfileMC.ProfileTypeId
              FROM ProfileRelations
                      Inner Join Profile ProfileMC  ON ProfileRelations.RelProfileID = ProfileMC.ProfileID
              WHERE ProfileRelations.ProfileID = Profile.ProfileID AND ProfileRelations.MainContact = 1
       ) AS MainContact
       LEFT JOIN Users AssignedTo ON Profile.AssignedTo = AssignedTo.UserNum
       LEFT JOIN Users SoldBy ON Profile.SoldBy = SoldBy.UserNum
       LEFT JOIN PrimaryListingInfo ON Profile.ProfileID = PrimaryListingInfo.ProfileID
       LEFT JOIN TotalInvoiced ON Profile.ProfileID = TotalInvoiced.ProfileID
       LEFT JOIN TotalPaid ON Profile.ProfileID = TotalPaid.ProfileID
       LEFT JOIN CurrentInvoiced ON Profile.ProfileID = CurrentInvoiced.ProfileID
       LEFT JOIN CurrentPaid ON Profile.ProfileID = CurrentPaid.ProfileID
       LEFT JOIN ThirtyInvoiced ON Profile.ProfileID = ThirtyInvoiced.ProfileID
       LEFT JOIN ThirtyPaid ON Profile.ProfileID = ThirtyPaid.ProfileID
       LEFT JOIN SixtyInvoiced ON Profile.ProfileID = SixtyInvoiced.ProfileID
       LEFT JOIN SixtyPaid ON Profile.ProfileID = SixtyPaid.ProfileID
       LEFT JOIN NinetyInvoiced ON Profile.ProfileID = NinetyInvoiced.ProfileID
       LEFT JOIN NinetyPaid ON Profile.ProfileID = NinetyPaid.ProfileID
       LEFT JOIN OneTwentyInvoiced ON Profile.ProfileID = OneTwentyInvoiced.ProfileID
       LEFT JOIN OneTwentyPaid ON Profile.ProfileID = OneTwentyPaid.ProfileID
       LEFT JOIN ListingLogo ON Profile.ProfileID = ListingLogo.ProfileID
WHERE Profile.ProfileId IN ([[ProfileIDs]])
                                                   </xml>.Value

            ' [[ProfileIDs]] appears in the CTE filters and the final WHERE, and Replace
            ' substitutes every occurrence at once with the helper's comma-separated text. A list
            ' holding 12 and 40 therefore limits each of those filters to those two profiles.
            sSQL = sSQL.Replace("[[ProfileIDs]]", WC_ListHelper.ConvertListToCommaSeperatedString(ProfileIDs, False))

            oData.OpenDataReader(sSQL, CommandType.Text, Nothing)
            ' Each row gets a fresh object, mapped and then recorded in the same order as in the
            ' search methods.
            Do While oData.DataReader.Read
                Dim obj As WC_Profile_Mobile = New WC_Profile_Mobile()
                MapDataReaderToObject(oData.DataReader, obj)
                obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                iProfileID.Add(obj.ProfileId)
                objs.Add(obj)
            Loop
            oData.CloseDataReader()

        Catch ex As Exception
            Throw ex
        Finally
            oData.Dispose()
        End Try

        Return objs
    End Function

#End Region

#Region "Icon Helper"
    ''' <summary>
    ''' Maps the two profile flags to one of four icon paths. The four branches cover every
    ''' combination of two Booleans, so the result is never the initial empty string. Member and
    ''' organization gives the organizational member icon, member alone the individual member icon,
    ''' organization alone the organizational profile icon, and neither the individual profile icon.
    ''' </summary>
    Public Function GetIcon(ByVal IsMember As Boolean, ByVal OrgInd As Boolean) As String
        Dim sIcon As String = ""
        If IsMember And OrgInd Then
            sIcon = "/external/wcpages/images/iconOrganizationalMember.png"
        ElseIf IsMember And OrgInd = False Then
            sIcon = "/external/wcpages/images/iconIndividualMember.png"
        ElseIf IsMember = False And OrgInd Then
            sIcon = "/external/wcpages/images/iconOrganizationalProfile.png"
        ElseIf IsMember = False And OrgInd = False Then
            sIcon = "/external/wcpages/images/iconIndividualProfile.png"
        End If

        Return sIcon
    End Function

    ''' <summary>
    ''' Chooses a legacy web-client icon. Members get a colored variant when IconColor is Blue,
    ''' Green, Purple or Yellow, and the plain member icon for None or any other value. OrgInd picks
    ''' between the organizational and individual families. Non-members ignore IconColor and get the
    ''' profile icon that matches OrgInd. For example, (True, False, Green) gives the green
    ''' individual member icon, while (False, True, Green) gives the plain organizational profile
    ''' icon.
    ''' </summary>
    Public Function GetColorIconForLegacyWebclient(ByVal IsMember As Boolean, ByVal OrgInd As Boolean, Optional ByVal IconColor As WC_MemberType.IconColor = WC_MemberType.IconColor.None) As String
        Dim sIcon As String = ""
        If IsMember Then
            If OrgInd Then
                Select Case IconColor
                    Case WC_MemberType.IconColor.Blue
                        sIcon = "/external/wcpages/v12/webclient/images/iconOrganizationalMember_blue.png"
                    Case WC_MemberType.IconColor.Green
                        sIcon = "/external/wcpages/v12/webclient/images/iconOrganizationalMember_green.png"
                    Case WC_MemberType.IconColor.Purple
                        sIcon = "/external/wcpages/v12/webclient/images/iconOrganizationalMember_purple.png"
                    Case WC_MemberType.IconColor.Yellow
                        sIcon = "/external/wcpages/v12/webclient/images/iconOrganizationalMember_yellow.png"
                    ' IconColor.None and any value without its own Case fall back to the uncolored
                    ' organizational member icon.
                    Case Else
                        sIcon = "/external/wcpages/v12/webclient/images/iconOrganizationalMember.png"
                End Select
            Else
                Select Case IconColor
                    Case WC_MemberType.IconColor.Blue
                        sIcon = "/external/wcpages/v12/webclient/images/iconIndividualMember_blue.png"
                    Case WC_MemberType.IconColor.Green
                        sIcon = "/external/wcpages/v12/webclient/images/iconIndividualMember_green.png"
                    Case WC_MemberType.IconColor.Purple
                        sIcon = "/external/wcpages/v12/webclient/images/iconIndividualMember_purple.png"
                    Case WC_MemberType.IconColor.Yellow
                        sIcon = "/external/wcpages/v12/webclient/images/iconIndividualMember_yellow.png"
                    Case Else
                        sIcon = "/external/wcpages/v12/webclient/images/iconIndividualMember.png"
                End Select
            End If
        Else
            If OrgInd Then
                sIcon = "/external/wcpages/v12/webclient/images/iconOrganizationalProfile.png"
            Else
                ' In this Else, OrgInd is already False, so the test holds whenever it is reached
                ' and a non-member individual gets the individual profile icon.
                If OrgInd = False Then
                    sIcon = "/external/wcpages/v12/webclient/images/iconIndividualProfile.png"
                End If
            End If
        End If

        Return sIcon
    End Function

    ''' <summary>
    ''' Looks up the member icon color for a profile, then delegates to
    ''' GetColorIconForLegacyWebclient. A ProfileID of 0 or below, including the default, skips the
    ''' lookup and uses IconColor.None, so the plain icon comes back. A positive ID triggers a
    ''' GetMemberIconColor call even for non-members, whose icon ignores the color.
    ''' </summary>
    Public Function GetIconForLegacyWebclient(ByVal IsMember As Boolean, ByVal OrgInd As Boolean, Optional ProfileID As Integer = 0) As String
        Dim sIcon As String = ""
        If ProfileID > 0 Then
            ' Load member type icon color
            Dim mtm As New WC_MemberTypeManager
            ' Nothing for an enum variable is its zero value, and it is overwritten on the next
            ' line.
            Dim IconColor As WC_MemberType.IconColor = Nothing
            IconColor = mtm.GetMemberIconColor(ProfileID)

            sIcon = GetColorIconForLegacyWebclient(IsMember, OrgInd, IconColor)
        Else
            sIcon = GetColorIconForLegacyWebclient(IsMember, OrgInd, WC_MemberType.IconColor.None)
        End If

        Return sIcon
    End Function

#End Region

#Region "Configure Helper"
    ''' <summary>
    ''' Returns the logo image path for a content ID. A ContentID of 0 means there is no logo and
    ''' gives the default icon path. Any other value, negative IDs included, gives the web content
    ''' page URL with the ID appended, so 57 yields a path ending in contentid=57. This pairs with
    ''' WebContent_ContentID, which the queries in this class default to 0.
    ''' </summary>
    Public Function ConfigureLogo(ContentID As Integer) As String
        Dim sLogo As String = "/external/wccontrols/v12/images/icon/72/executive_72.png"
        If ContentID <> 0 Then
            sLogo = "/external/wcpages/wcwebcontent/webcontentpage.aspx?contentid=" + ContentID.ToString
        End If

        Return sLogo
    End Function
    ''' <summary>
    ''' Joins city, state and zip with ", ", skipping empty parts. The seven branches cover every
    ''' combination with at least one non-empty part, and all three empty falls through to "". For
    ''' example, ("CityA", "", "12345") gives "CityA, 12345". VB's &lt;&gt; "" treats Nothing the
    ''' same as an empty string, so a Nothing argument is skipped like "". A whitespace-only value
    ''' is not empty and is kept.
    ''' </summary>
    Public Function ConfigureCityStateZip(ByVal City As String, ByVal State As String, ByVal Zip As String) As String
        Dim sCSZ As String = ""

        If City <> "" And State <> "" And Zip <> "" Then
            sCSZ = City + ", " + State + ", " + Zip
        ElseIf City <> "" And State <> "" And Zip = "" Then
            sCSZ = City + ", " + State
        ElseIf City <> "" And State = "" And Zip = "" Then
            sCSZ = City
        ElseIf City <> "" And State = "" And Zip <> "" Then
            sCSZ = City + ", " + Zip
        ElseIf City = "" And State <> "" And Zip <> "" Then
            sCSZ = State + ", " + Zip
        ElseIf City = "" And State <> "" And Zip = "" Then
            sCSZ = State
        ElseIf City = "" And State = "" And Zip <> "" Then
            sCSZ = Zip
        End If

        Return sCSZ
    End Function

    ''' <summary>
    ''' Applies the same rule to two street lines. When both are present they are joined with ", ",
    ''' one present is returned alone, and two empty or Nothing values give "".
    ''' </summary>
    Public Function ConfigureAddress(ByVal Address1 As String, ByVal Address2 As String) As String
        Dim StreetAddress As String = ""
        If Address1 <> "" And Address2 <> "" Then
            StreetAddress = Address1 + ", " + Address2
        ElseIf Address1 <> "" And Address2 = "" Then
            StreetAddress = Address1
        ElseIf Address1 = "" And Address2 <> "" Then
            StreetAddress = Address2
        End If

        Return StreetAddress
    End Function

    ''' <summary>
    ''' Adds a Profile_MapURL column to dt and fills it for each row by concatenating address
    ''' columns onto a map query prefix. It reads Profile_City, Profile_State, Profile_Address1,
    ''' Profile_Address2 and Profile_Zip, so the table must carry all five; the quick-search
    ''' DataTable does. The table is modified in place and also returned.
    ''' </summary>
    Public Function AppendProfileMapURL(ByVal dt As DataTable) As DataTable
        ' Columns.Add with only a name creates a String column. Calling this method twice on one
        ' table throws, because the column name already exists.
        dt.Columns.Add("Profile_MapURL")
        For Each r As DataRow In dt.Rows
            ' City, state and first address line are always included, joined by +. A DBNull cell
            ' gives "" through ToString, so an empty city still leaves the + separators. For
            ' example, city C, state S and address A give q=C+S+A.
            Dim sMapUrl As String = "https://maps.google.com/maps?q=" + r("Profile_City").ToString + "+" + r("Profile_State").ToString + "+" + r("Profile_Address1").ToString
            ' Address2 and Zip are appended only when non-empty. With address2 B and zip Z, the
            ' example becomes q=C+S+A, B Z.
            If Not r("Profile_Address2").ToString = "" Then
                sMapUrl += ", " + r("Profile_Address2").ToString
            End If
            If Not r("Profile_Zip").ToString = "" Then
                sMapUrl += " " + r("Profile_Zip").ToString
            End If

            r.Item("Profile_MapURL") = sMapUrl
        Next

        Return dt
    End Function


#End Region

End Class
