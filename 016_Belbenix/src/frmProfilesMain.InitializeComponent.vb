' The parts of frmProfilesMain's InitializeComponent that no file holds. Every field of the form is created in the parts
' that stand (frm*.Designer.vb); the settings these parts made (layout, captions) are not in the repository. What stands
' here is the data adapters' wiring the form's code needs (daProfiles, daProfileNotes, daMember, daMemberInfo), written
' from their TableMappings, the typed data sets and the parameters that InitializeComponentPart4 declares, and the tab
' pages of TabControl1 (the code reads TabControl1.SelectedTab and finds pages by caption), with the content of the
' General and Details pages (InitializeComponentPageLayout).
Partial Class frmProfilesMain

    Private Sub InitializeComponentPart2()
        Me.SqlDeleteCommand1.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@Original_ProfileId", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ProfileId", System.Data.DataRowVersion.Original, Nothing)})
        '
        'SqlInsertCommand1
        '
        Me.SqlInsertCommand1.CommandText = "INSERT INTO Profile (OrgInd, OrgName, FirstName, LastName, Mi, Prefix, Suffix, T" &
    "itle, Address1, Address2, City, State, Zip, ZipExt, County, Country, WorkPhone, " &
    "PhoneDefault, HomePhone, CellPhone, Ext, Fax, Email, Website, Member, Prospect, " &
    "Employee, Vendor, ReportName, ASF, EmployeesFT, EmployeesPT, NAICSCode, SicCode," &
    " Referredby, SalFormal, SalInformal, SalMailLabel, Sal4, Sal5, Sal6, Gender, SSN" &
    ", TaxID, BirthDate, DateCreated, DateChanged, UC1, UC2, UC3, UC4, UC5, UC6, UC7," &
    " UC8, UC9, UC10, UserName, Password, PreferedContact, Inactive, DateInactive, Cu" &
    "stStatus, SoldBy, AssignedTo, BillManually, PreferredPaymentMethod, CreditRating" &
    ", DBA, NoEmail, ImageURL, NoFax, InheritAddressFrom, PreferredEmailType, Inherit" &
    "PhoneFrom, NextContactDate, FD_RotateOrder, Customers, EncryptedProfileID, Profi" &
    "leTypeId, ExternalId, PreferredBillingMethod, MembershipLevelId) VALUES (@OrgInd" &
    ", @OrgName, @FirstName, @LastName, @Mi, @Prefix, @Suffix, @Title, @Address1, @Ad" &
    "dress2, @City, @State, @Zip, @ZipExt, @County, @Country, @WorkPhone, @PhoneDefau" &
    "lt, @HomePhone, @CellPhone, @Ext, @Fax, @Email, @Website, @Member, @Prospect, @E" &
    "mployee, @Vendor, @ReportName, @ASF, @EmployeesFT, @EmployeesPT, @NAICSCode, @Si" &
    "cCode, @Referredby, @SalFormal, @SalInformal, @SalMailLabel, @Sal4, @Sal5, @Sal6" &
    ", @Gender, @SSN, @TaxID, @BirthDate, @DateCreated, @DateChanged, @UC1, @UC2, @UC" &
    "3, @UC4, @UC5, @UC6, @UC7, @UC8, @UC9, @UC10, @UserName, @Password, @PreferedCon" &
    "tact, @Inactive, @DateInactive, @CustStatus, @SoldBy, @AssignedTo, @BillManually" &
    ", @PreferredPaymentMethod, @CreditRating, @DBA, @NoEmail, @ImageURL, @NoFax, @In" &
    "heritAddressFrom, @PreferredEmailType, @InheritPhoneFrom, @NextContactDate, @FD_" &
    "RotateOrder, @Customers, @EncryptedProfileID, @ProfileTypeId, @ExternalId, @Pref" &
    "erredBillingMethod, @MembershipLevelId); SELECT ProfileId, OrgInd, OrgName, Firs" &
    "tName, LastName, Mi, Prefix, Suffix, Title, Address1, Address2, City, State, Zip" &
    ", ZipExt, County, Country, WorkPhone, PhoneDefault, HomePhone, CellPhone, Ext, F" &
    "ax, Email, Website, Member, Prospect, Employee, Vendor, ReportName, ASF, Employe" &
    "esFT, EmployeesPT, NAICSCode, SicCode, Referredby, SalFormal, SalInformal, SalMa" &
    "ilLabel, Sal4, Sal5, Sal6, Gender, SSN, TaxID, BirthDate, DateCreated, DateChang" &
    "ed, UC1, UC2, UC3, UC4, UC5, UC6, UC7, UC8, UC9, UC10, UserName, Password, Prefe" &
    "redContact, Inactive, DateInactive, CustStatus, SoldBy, AssignedTo, BillManually" &
    ", PreferredPaymentMethod, CreditRating, DBA, NoEmail, ImageURL, NoFax, InheritAd" &
    "dressFrom, PreferredEmailType, InheritPhoneFrom, NextContactDate, FD_RotateOrder" &
    ", Customers, EncryptedProfileID, ProfileTypeId, ExternalId, PreferredBillingMeth" &
    "od, MembershipLevelId FROM Profile WHERE (ProfileId = SCOPE_IDENTITY())"
        Me.SqlInsertCommand1.Connection = Me.SqlConnection1
        Me.SqlInsertCommand1.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@OrgInd", System.Data.SqlDbType.Bit, 1, "OrgInd"), New System.Data.SqlClient.SqlParameter("@OrgName", System.Data.SqlDbType.NVarChar, 150, "OrgName"), New System.Data.SqlClient.SqlParameter("@FirstName", System.Data.SqlDbType.NVarChar, 100, "FirstName"), New System.Data.SqlClient.SqlParameter("@LastName", System.Data.SqlDbType.NVarChar, 100, "LastName"), New System.Data.SqlClient.SqlParameter("@Mi", System.Data.SqlDbType.NVarChar, 10, "Mi"), New System.Data.SqlClient.SqlParameter("@Prefix", System.Data.SqlDbType.NVarChar, 50, "Prefix"), New System.Data.SqlClient.SqlParameter("@Suffix", System.Data.SqlDbType.NVarChar, 50, "Suffix"), New System.Data.SqlClient.SqlParameter("@Title", System.Data.SqlDbType.NVarChar, 100, "Title"), New System.Data.SqlClient.SqlParameter("@Address1", System.Data.SqlDbType.NVarChar, 150, "Address1"), New System.Data.SqlClient.SqlParameter("@Address2", System.Data.SqlDbType.NVarChar, 150, "Address2"), New System.Data.SqlClient.SqlParameter("@City", System.Data.SqlDbType.NVarChar, 100, "City"), New System.Data.SqlClient.SqlParameter("@State", System.Data.SqlDbType.NVarChar, 50, "State"), New System.Data.SqlClient.SqlParameter("@Zip", System.Data.SqlDbType.NVarChar, 50, "Zip"), New System.Data.SqlClient.SqlParameter("@ZipExt", System.Data.SqlDbType.NVarChar, 10, "ZipExt"), New System.Data.SqlClient.SqlParameter("@County", System.Data.SqlDbType.NVarChar, 75, "County"), New System.Data.SqlClient.SqlParameter("@Country", System.Data.SqlDbType.NVarChar, 75, "Country"), New System.Data.SqlClient.SqlParameter("@WorkPhone", System.Data.SqlDbType.NVarChar, 50, "WorkPhone"), New System.Data.SqlClient.SqlParameter("@PhoneDefault", System.Data.SqlDbType.NVarChar, 20, "PhoneDefault"), New System.Data.SqlClient.SqlParameter("@HomePhone", System.Data.SqlDbType.NVarChar, 50, "HomePhone"), New System.Data.SqlClient.SqlParameter("@CellPhone", System.Data.SqlDbType.NVarChar, 50, "CellPhone"), New System.Data.SqlClient.SqlParameter("@Ext", System.Data.SqlDbType.NVarChar, 50, "Ext"), New System.Data.SqlClient.SqlParameter("@Fax", System.Data.SqlDbType.NVarChar, 50, "Fax"), New System.Data.SqlClient.SqlParameter("@Email", System.Data.SqlDbType.NVarChar, 150, "Email"), New System.Data.SqlClient.SqlParameter("@Website", System.Data.SqlDbType.NVarChar, 150, "Website"), New System.Data.SqlClient.SqlParameter("@Member", System.Data.SqlDbType.Bit, 1, "Member"), New System.Data.SqlClient.SqlParameter("@Prospect", System.Data.SqlDbType.Bit, 1, "Prospect"), New System.Data.SqlClient.SqlParameter("@Employee", System.Data.SqlDbType.Bit, 1, "Employee"), New System.Data.SqlClient.SqlParameter("@Vendor", System.Data.SqlDbType.Bit, 1, "Vendor"), New System.Data.SqlClient.SqlParameter("@ReportName", System.Data.SqlDbType.NVarChar, 150, "ReportName"), New System.Data.SqlClient.SqlParameter("@ASF", System.Data.SqlDbType.NVarChar, 150, "ASF"), New System.Data.SqlClient.SqlParameter("@EmployeesFT", System.Data.SqlDbType.Money, 8, "EmployeesFT"), New System.Data.SqlClient.SqlParameter("@EmployeesPT", System.Data.SqlDbType.Money, 8, "EmployeesPT"), New System.Data.SqlClient.SqlParameter("@NAICSCode", System.Data.SqlDbType.NVarChar, 20, "NAICSCode"), New System.Data.SqlClient.SqlParameter("@SicCode", System.Data.SqlDbType.NVarChar, 20, "SicCode"), New System.Data.SqlClient.SqlParameter("@Referredby", System.Data.SqlDbType.NVarChar, 100, "Referredby"), New System.Data.SqlClient.SqlParameter("@SalFormal", System.Data.SqlDbType.NVarChar, 100, "SalFormal"), New System.Data.SqlClient.SqlParameter("@SalInformal", System.Data.SqlDbType.NVarChar, 100, "SalInformal"), New System.Data.SqlClient.SqlParameter("@SalMailLabel", System.Data.SqlDbType.NVarChar, 100, "SalMailLabel"), New System.Data.SqlClient.SqlParameter("@Sal4", System.Data.SqlDbType.NVarChar, 100, "Sal4"), New System.Data.SqlClient.SqlParameter("@Sal5", System.Data.SqlDbType.NVarChar, 100, "Sal5"), New System.Data.SqlClient.SqlParameter("@Sal6", System.Data.SqlDbType.NVarChar, 100, "Sal6"), New System.Data.SqlClient.SqlParameter("@Gender", System.Data.SqlDbType.NVarChar, 20, "Gender"), New System.Data.SqlClient.SqlParameter("@SSN", System.Data.SqlDbType.NVarChar, 20, "SSN"), New System.Data.SqlClient.SqlParameter("@TaxID", System.Data.SqlDbType.NVarChar, 20, "TaxID"), New System.Data.SqlClient.SqlParameter("@BirthDate", System.Data.SqlDbType.DateTime, 8, "BirthDate"), New System.Data.SqlClient.SqlParameter("@DateCreated", System.Data.SqlDbType.DateTime, 8, "DateCreated"), New System.Data.SqlClient.SqlParameter("@DateChanged", System.Data.SqlDbType.DateTime, 8, "DateChanged"), New System.Data.SqlClient.SqlParameter("@UC1", System.Data.SqlDbType.NVarChar, 20, "UC1"), New System.Data.SqlClient.SqlParameter("@UC2", System.Data.SqlDbType.NVarChar, 20, "UC2"), New System.Data.SqlClient.SqlParameter("@UC3", System.Data.SqlDbType.NVarChar, 20, "UC3"), New System.Data.SqlClient.SqlParameter("@UC4", System.Data.SqlDbType.NVarChar, 20, "UC4"), New System.Data.SqlClient.SqlParameter("@UC5", System.Data.SqlDbType.NVarChar, 20, "UC5"), New System.Data.SqlClient.SqlParameter("@UC6", System.Data.SqlDbType.NVarChar, 20, "UC6"), New System.Data.SqlClient.SqlParameter("@UC7", System.Data.SqlDbType.NVarChar, 20, "UC7"), New System.Data.SqlClient.SqlParameter("@UC8", System.Data.SqlDbType.NVarChar, 20, "UC8"), New System.Data.SqlClient.SqlParameter("@UC9", System.Data.SqlDbType.NVarChar, 20, "UC9"), New System.Data.SqlClient.SqlParameter("@UC10", System.Data.SqlDbType.NVarChar, 20, "UC10"), New System.Data.SqlClient.SqlParameter("@UserName", System.Data.SqlDbType.NVarChar, 50, "UserName"), New System.Data.SqlClient.SqlParameter("@Password", System.Data.SqlDbType.NVarChar, 50, "Password"), New System.Data.SqlClient.SqlParameter("@PreferedContact", System.Data.SqlDbType.NVarChar, 50, "PreferedContact"), New System.Data.SqlClient.SqlParameter("@Inactive", System.Data.SqlDbType.Bit, 1, "Inactive"), New System.Data.SqlClient.SqlParameter("@DateInactive", System.Data.SqlDbType.DateTime, 8, "DateInactive"), New System.Data.SqlClient.SqlParameter("@CustStatus", System.Data.SqlDbType.NVarChar, 50, "CustStatus"), New System.Data.SqlClient.SqlParameter("@SoldBy", System.Data.SqlDbType.Int, 4, "SoldBy"), New System.Data.SqlClient.SqlParameter("@AssignedTo", System.Data.SqlDbType.Int, 4, "AssignedTo"), New System.Data.SqlClient.SqlParameter("@BillManually", System.Data.SqlDbType.Bit, 1, "BillManually"), New System.Data.SqlClient.SqlParameter("@PreferredPaymentMethod", System.Data.SqlDbType.NVarChar, 50, "PreferredPaymentMethod"), New System.Data.SqlClient.SqlParameter("@CreditRating", System.Data.SqlDbType.NVarChar, 10, "CreditRating"), New System.Data.SqlClient.SqlParameter("@DBA", System.Data.SqlDbType.NVarChar, 150, "DBA"), New System.Data.SqlClient.SqlParameter("@NoEmail", System.Data.SqlDbType.Bit, 1, "NoEmail"), New System.Data.SqlClient.SqlParameter("@ImageURL", System.Data.SqlDbType.NVarChar, 2147483647, "ImageURL"), New System.Data.SqlClient.SqlParameter("@NoFax", System.Data.SqlDbType.Bit, 1, "NoFax"), New System.Data.SqlClient.SqlParameter("@InheritAddressFrom", System.Data.SqlDbType.Int, 4, "InheritAddressFrom"), New System.Data.SqlClient.SqlParameter("@PreferredEmailType", System.Data.SqlDbType.NVarChar, 10, "PreferredEmailType"), New System.Data.SqlClient.SqlParameter("@InheritPhoneFrom", System.Data.SqlDbType.Int, 4, "InheritPhoneFrom"), New System.Data.SqlClient.SqlParameter("@NextContactDate", System.Data.SqlDbType.DateTime, 8, "NextContactDate"), New System.Data.SqlClient.SqlParameter("@FD_RotateOrder", System.Data.SqlDbType.Int, 4, "FD_RotateOrder"), New System.Data.SqlClient.SqlParameter("@Customers", System.Data.SqlDbType.Int, 4, "Customers"), New System.Data.SqlClient.SqlParameter("@EncryptedProfileID", System.Data.SqlDbType.NVarChar, 150, "EncryptedProfileID"), New System.Data.SqlClient.SqlParameter("@ProfileTypeId", System.Data.SqlDbType.Int, 4, "ProfileTypeId"), New System.Data.SqlClient.SqlParameter("@ExternalId", System.Data.SqlDbType.NVarChar, 0, "ExternalId"), New System.Data.SqlClient.SqlParameter("@PreferredBillingMethod", System.Data.SqlDbType.NVarChar, 0, "PreferredBillingMethod"), New System.Data.SqlClient.SqlParameter("@MembershipLevelId", System.Data.SqlDbType.Int, 4, "MembershipLevelId")})
        '
        'SqlSelectCommand1
        '
        Me.SqlSelectCommand1.CommandText = "SELECT ProfileId, OrgInd, OrgName, FirstName, LastName, Mi, Prefix, Suffix, Titl" &
    "e, Address1, Address2, City, State, Zip, ZipExt, County, Country, WorkPhone, Pho" &
    "neDefault, HomePhone, CellPhone, Ext, Fax, Email, Website, Member, Prospect, Emp" &
    "loyee, Vendor, ReportName, ASF, EmployeesFT, EmployeesPT, NAICSCode, SicCode, Re" &
    "ferredby, SalFormal, SalInformal, SalMailLabel, Sal4, Sal5, Sal6, Gender, SSN, T" &
    "axID, BirthDate, DateCreated, DateChanged, UC1, UC2, UC3, UC4, UC5, UC6, UC7, UC" &
    "8, UC9, UC10, UserName, Password, PreferedContact, Inactive, DateInactive, CustS" &
    "tatus, SoldBy, AssignedTo, BillManually, PreferredPaymentMethod, CreditRating, D" &
    "BA, NoEmail, ImageURL, NoFax, InheritAddressFrom, PreferredEmailType, InheritPho" &
    "neFrom, NextContactDate, FD_RotateOrder, Customers, EncryptedProfileID, ProfileT" &
    "ypeId, ExternalId, PreferredBillingMethod, MembershipLevelId FROM Profile"
        Me.SqlSelectCommand1.Connection = Me.SqlConnection1
        '
        'SqlUpdateCommand1
        '
        Me.SqlUpdateCommand1.CommandText = "UPDATE Profile SET OrgInd = @OrgInd, OrgName = @OrgName, FirstName = @FirstName," &
    " LastName = @LastName, Mi = @Mi, Prefix = @Prefix, Suffix = @Suffix, Title = @Ti" &
    "tle, Address1 = @Address1, Address2 = @Address2, City = @City, State = @State, Z" &
    "ip = @Zip, ZipExt = @ZipExt, County = @County, Country = @Country, WorkPhone = @" &
    "WorkPhone, PhoneDefault = @PhoneDefault, HomePhone = @HomePhone, CellPhone = @Ce" &
    "llPhone, Ext = @Ext, Fax = @Fax, Email = @Email, Website = @Website, Member = @M" &
    "ember, Prospect = @Prospect, Employee = @Employee, Vendor = @Vendor, ReportName " &
    "= @ReportName, ASF = @ASF, EmployeesFT = @EmployeesFT, EmployeesPT = @EmployeesP" &
    "T, NAICSCode = @NAICSCode, SicCode = @SicCode, Referredby = @Referredby, SalForm" &
    "al = @SalFormal, SalInformal = @SalInformal, SalMailLabel = @SalMailLabel, Sal4 " &
    "= @Sal4, Sal5 = @Sal5, Sal6 = @Sal6, Gender = @Gender, SSN = @SSN, TaxID = @TaxI" &
    "D, BirthDate = @BirthDate, DateCreated = @DateCreated, DateChanged = @DateChange" &
    "d, UC1 = @UC1, UC2 = @UC2, UC3 = @UC3, UC4 = @UC4, UC5 = @UC5, UC6 = @UC6, UC7 =" &
    " @UC7, UC8 = @UC8, UC9 = @UC9, UC10 = @UC10, UserName = @UserName, Password = @P" &
    "assword, PreferedContact = @PreferedContact, Inactive = @Inactive, DateInactive " &
    "= @DateInactive, CustStatus = @CustStatus, SoldBy = @SoldBy, AssignedTo = @Assig" &
    "nedTo, BillManually = @BillManually, PreferredPaymentMethod = @PreferredPaymentM" &
    "ethod, CreditRating = @CreditRating, DBA = @DBA, NoEmail = @NoEmail, ImageURL = " &
    "@ImageURL, NoFax = @NoFax, InheritAddressFrom = @InheritAddressFrom, PreferredEm" &
    "ailType = @PreferredEmailType, InheritPhoneFrom = @InheritPhoneFrom, NextContact" &
    "Date = @NextContactDate, FD_RotateOrder = @FD_RotateOrder, Customers = @Customer" &
    "s, EncryptedProfileID = @EncryptedProfileID, ProfileTypeId = @ProfileTypeId, Ext" &
    "ernalId = @ExternalId, PreferredBillingMethod = @PreferredBillingMethod, Members" &
    "hipLevelId = @MembershipLevelId WHERE (ProfileId = @Original_ProfileId); SELECT " &
    "ProfileId, OrgInd, OrgName, FirstName, LastName, Mi, Prefix, Suffix, Title, Addr" &
    "ess1, Address2, City, State, Zip, ZipExt, County, Country, WorkPhone, PhoneDefau" &
    "lt, HomePhone, CellPhone, Ext, Fax, Email, Website, Member, Prospect, Employee, " &
    "Vendor, ReportName, ASF, EmployeesFT, EmployeesPT, NAICSCode, SicCode, Referredb" &
    "y, SalFormal, SalInformal, SalMailLabel, Sal4, Sal5, Sal6, Gender, SSN, TaxID, B" &
    "irthDate, DateCreated, DateChanged, UC1, UC2, UC3, UC4, UC5, UC6, UC7, UC8, UC9," &
    " UC10, UserName, Password, PreferedContact, Inactive, DateInactive, CustStatus, " &
    "SoldBy, AssignedTo, BillManually, PreferredPaymentMethod, CreditRating, DBA, NoE" &
    "mail, ImageURL, NoFax, InheritAddressFrom, PreferredEmailType, InheritPhoneFrom," &
    " NextContactDate, FD_RotateOrder, Customers, EncryptedProfileID, ProfileTypeId, " &
    "ExternalId, PreferredBillingMethod, MembershipLevelId FROM Profile WHERE (Profil" &
    "eId = @ProfileId)"
        Me.SqlUpdateCommand1.Connection = Me.SqlConnection1
        Me.SqlUpdateCommand1.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@OrgInd", System.Data.SqlDbType.Bit, 1, "OrgInd"), New System.Data.SqlClient.SqlParameter("@OrgName", System.Data.SqlDbType.NVarChar, 150, "OrgName"), New System.Data.SqlClient.SqlParameter("@FirstName", System.Data.SqlDbType.NVarChar, 100, "FirstName"), New System.Data.SqlClient.SqlParameter("@LastName", System.Data.SqlDbType.NVarChar, 100, "LastName"), New System.Data.SqlClient.SqlParameter("@Mi", System.Data.SqlDbType.NVarChar, 10, "Mi"), New System.Data.SqlClient.SqlParameter("@Prefix", System.Data.SqlDbType.NVarChar, 50, "Prefix"), New System.Data.SqlClient.SqlParameter("@Suffix", System.Data.SqlDbType.NVarChar, 50, "Suffix"), New System.Data.SqlClient.SqlParameter("@Title", System.Data.SqlDbType.NVarChar, 100, "Title"), New System.Data.SqlClient.SqlParameter("@Address1", System.Data.SqlDbType.NVarChar, 150, "Address1"), New System.Data.SqlClient.SqlParameter("@Address2", System.Data.SqlDbType.NVarChar, 150, "Address2"), New System.Data.SqlClient.SqlParameter("@City", System.Data.SqlDbType.NVarChar, 100, "City"), New System.Data.SqlClient.SqlParameter("@State", System.Data.SqlDbType.NVarChar, 50, "State"), New System.Data.SqlClient.SqlParameter("@Zip", System.Data.SqlDbType.NVarChar, 50, "Zip"), New System.Data.SqlClient.SqlParameter("@ZipExt", System.Data.SqlDbType.NVarChar, 10, "ZipExt"), New System.Data.SqlClient.SqlParameter("@County", System.Data.SqlDbType.NVarChar, 75, "County"), New System.Data.SqlClient.SqlParameter("@Country", System.Data.SqlDbType.NVarChar, 75, "Country"), New System.Data.SqlClient.SqlParameter("@WorkPhone", System.Data.SqlDbType.NVarChar, 50, "WorkPhone"), New System.Data.SqlClient.SqlParameter("@PhoneDefault", System.Data.SqlDbType.NVarChar, 20, "PhoneDefault"), New System.Data.SqlClient.SqlParameter("@HomePhone", System.Data.SqlDbType.NVarChar, 50, "HomePhone"), New System.Data.SqlClient.SqlParameter("@CellPhone", System.Data.SqlDbType.NVarChar, 50, "CellPhone"), New System.Data.SqlClient.SqlParameter("@Ext", System.Data.SqlDbType.NVarChar, 50, "Ext"), New System.Data.SqlClient.SqlParameter("@Fax", System.Data.SqlDbType.NVarChar, 50, "Fax"), New System.Data.SqlClient.SqlParameter("@Email", System.Data.SqlDbType.NVarChar, 150, "Email"), New System.Data.SqlClient.SqlParameter("@Website", System.Data.SqlDbType.NVarChar, 150, "Website"), New System.Data.SqlClient.SqlParameter("@Member", System.Data.SqlDbType.Bit, 1, "Member"), New System.Data.SqlClient.SqlParameter("@Prospect", System.Data.SqlDbType.Bit, 1, "Prospect"), New System.Data.SqlClient.SqlParameter("@Employee", System.Data.SqlDbType.Bit, 1, "Employee"), New System.Data.SqlClient.SqlParameter("@Vendor", System.Data.SqlDbType.Bit, 1, "Vendor"), New System.Data.SqlClient.SqlParameter("@ReportName", System.Data.SqlDbType.NVarChar, 150, "ReportName"), New System.Data.SqlClient.SqlParameter("@ASF", System.Data.SqlDbType.NVarChar, 150, "ASF"), New System.Data.SqlClient.SqlParameter("@EmployeesFT", System.Data.SqlDbType.Money, 8, "EmployeesFT"), New System.Data.SqlClient.SqlParameter("@EmployeesPT", System.Data.SqlDbType.Money, 8, "EmployeesPT"), New System.Data.SqlClient.SqlParameter("@NAICSCode", System.Data.SqlDbType.NVarChar, 20, "NAICSCode"), New System.Data.SqlClient.SqlParameter("@SicCode", System.Data.SqlDbType.NVarChar, 20, "SicCode"), New System.Data.SqlClient.SqlParameter("@Referredby", System.Data.SqlDbType.NVarChar, 100, "Referredby"), New System.Data.SqlClient.SqlParameter("@SalFormal", System.Data.SqlDbType.NVarChar, 100, "SalFormal"), New System.Data.SqlClient.SqlParameter("@SalInformal", System.Data.SqlDbType.NVarChar, 100, "SalInformal"), New System.Data.SqlClient.SqlParameter("@SalMailLabel", System.Data.SqlDbType.NVarChar, 100, "SalMailLabel"), New System.Data.SqlClient.SqlParameter("@Sal4", System.Data.SqlDbType.NVarChar, 100, "Sal4"), New System.Data.SqlClient.SqlParameter("@Sal5", System.Data.SqlDbType.NVarChar, 100, "Sal5"), New System.Data.SqlClient.SqlParameter("@Sal6", System.Data.SqlDbType.NVarChar, 100, "Sal6"), New System.Data.SqlClient.SqlParameter("@Gender", System.Data.SqlDbType.NVarChar, 20, "Gender"), New System.Data.SqlClient.SqlParameter("@SSN", System.Data.SqlDbType.NVarChar, 20, "SSN"), New System.Data.SqlClient.SqlParameter("@TaxID", System.Data.SqlDbType.NVarChar, 20, "TaxID"), New System.Data.SqlClient.SqlParameter("@BirthDate", System.Data.SqlDbType.DateTime, 8, "BirthDate"), New System.Data.SqlClient.SqlParameter("@DateCreated", System.Data.SqlDbType.DateTime, 8, "DateCreated"), New System.Data.SqlClient.SqlParameter("@DateChanged", System.Data.SqlDbType.DateTime, 8, "DateChanged"), New System.Data.SqlClient.SqlParameter("@UC1", System.Data.SqlDbType.NVarChar, 20, "UC1"), New System.Data.SqlClient.SqlParameter("@UC2", System.Data.SqlDbType.NVarChar, 20, "UC2"), New System.Data.SqlClient.SqlParameter("@UC3", System.Data.SqlDbType.NVarChar, 20, "UC3"), New System.Data.SqlClient.SqlParameter("@UC4", System.Data.SqlDbType.NVarChar, 20, "UC4"), New System.Data.SqlClient.SqlParameter("@UC5", System.Data.SqlDbType.NVarChar, 20, "UC5"), New System.Data.SqlClient.SqlParameter("@UC6", System.Data.SqlDbType.NVarChar, 20, "UC6"), New System.Data.SqlClient.SqlParameter("@UC7", System.Data.SqlDbType.NVarChar, 20, "UC7"), New System.Data.SqlClient.SqlParameter("@UC8", System.Data.SqlDbType.NVarChar, 20, "UC8"), New System.Data.SqlClient.SqlParameter("@UC9", System.Data.SqlDbType.NVarChar, 20, "UC9"), New System.Data.SqlClient.SqlParameter("@UC10", System.Data.SqlDbType.NVarChar, 20, "UC10"), New System.Data.SqlClient.SqlParameter("@UserName", System.Data.SqlDbType.NVarChar, 50, "UserName"), New System.Data.SqlClient.SqlParameter("@Password", System.Data.SqlDbType.NVarChar, 50, "Password"), New System.Data.SqlClient.SqlParameter("@PreferedContact", System.Data.SqlDbType.NVarChar, 50, "PreferedContact"), New System.Data.SqlClient.SqlParameter("@Inactive", System.Data.SqlDbType.Bit, 1, "Inactive"), New System.Data.SqlClient.SqlParameter("@DateInactive", System.Data.SqlDbType.DateTime, 8, "DateInactive"), New System.Data.SqlClient.SqlParameter("@CustStatus", System.Data.SqlDbType.NVarChar, 50, "CustStatus"), New System.Data.SqlClient.SqlParameter("@SoldBy", System.Data.SqlDbType.Int, 4, "SoldBy"), New System.Data.SqlClient.SqlParameter("@AssignedTo", System.Data.SqlDbType.Int, 4, "AssignedTo"), New System.Data.SqlClient.SqlParameter("@BillManually", System.Data.SqlDbType.Bit, 1, "BillManually"), New System.Data.SqlClient.SqlParameter("@PreferredPaymentMethod", System.Data.SqlDbType.NVarChar, 50, "PreferredPaymentMethod"), New System.Data.SqlClient.SqlParameter("@CreditRating", System.Data.SqlDbType.NVarChar, 10, "CreditRating"), New System.Data.SqlClient.SqlParameter("@DBA", System.Data.SqlDbType.NVarChar, 150, "DBA"), New System.Data.SqlClient.SqlParameter("@NoEmail", System.Data.SqlDbType.Bit, 1, "NoEmail"), New System.Data.SqlClient.SqlParameter("@ImageURL", System.Data.SqlDbType.NVarChar, 2147483647, "ImageURL"), New System.Data.SqlClient.SqlParameter("@NoFax", System.Data.SqlDbType.Bit, 1, "NoFax"), New System.Data.SqlClient.SqlParameter("@InheritAddressFrom", System.Data.SqlDbType.Int, 4, "InheritAddressFrom"), New System.Data.SqlClient.SqlParameter("@PreferredEmailType", System.Data.SqlDbType.NVarChar, 10, "PreferredEmailType"), New System.Data.SqlClient.SqlParameter("@InheritPhoneFrom", System.Data.SqlDbType.Int, 4, "InheritPhoneFrom"), New System.Data.SqlClient.SqlParameter("@NextContactDate", System.Data.SqlDbType.DateTime, 8, "NextContactDate"), New System.Data.SqlClient.SqlParameter("@FD_RotateOrder", System.Data.SqlDbType.Int, 4, "FD_RotateOrder"), New System.Data.SqlClient.SqlParameter("@Customers", System.Data.SqlDbType.Int, 4, "Customers"), New System.Data.SqlClient.SqlParameter("@EncryptedProfileID", System.Data.SqlDbType.NVarChar, 150, "EncryptedProfileID"), New System.Data.SqlClient.SqlParameter("@ProfileTypeId", System.Data.SqlDbType.Int, 4, "ProfileTypeId"), New System.Data.SqlClient.SqlParameter("@ExternalId", System.Data.SqlDbType.NVarChar, 0, "ExternalId"), New System.Data.SqlClient.SqlParameter("@PreferredBillingMethod", System.Data.SqlDbType.NVarChar, 0, "PreferredBillingMethod"), New System.Data.SqlClient.SqlParameter("@MembershipLevelId", System.Data.SqlDbType.Int, 4, "MembershipLevelId"), New System.Data.SqlClient.SqlParameter("@Original_ProfileId", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ProfileId", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@ProfileId", System.Data.SqlDbType.Int, 4, "ProfileId")})
        '
        'SqlSelectCommand37
        '
        Me.SqlSelectCommand37.CommandText = "SELECT ProfileID, Notes, noteid FROM ProfileNotes"
        Me.SqlSelectCommand37.Connection = Me.SqlConnection1
        '
        'SqlInsertCommand14
        '
        Me.SqlInsertCommand14.CommandText = "INSERT INTO ProfileNotes (ProfileID, Notes) VALUES (@ProfileID, @Notes); SELECT " &
    "ProfileID, Notes, noteid FROM ProfileNotes WHERE (noteid = SCOPE_IDENTITY())"
        Me.SqlInsertCommand14.Connection = Me.SqlConnection1
        Me.SqlInsertCommand14.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@ProfileID", System.Data.SqlDbType.Int, 4, "ProfileID"), New System.Data.SqlClient.SqlParameter("@Notes", System.Data.SqlDbType.NVarChar, 0, "Notes")})
        '
        'SqlDeleteCommand11
        '
        Me.SqlDeleteCommand11.CommandText = "DELETE FROM ProfileNotes WHERE (noteid = @Original_noteid)"
        Me.SqlDeleteCommand11.Connection = Me.SqlConnection1
        Me.SqlDeleteCommand11.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@Original_noteid", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "noteid", System.Data.DataRowVersion.Original, Nothing)})
        '
        'daProfileNotes
        '
        Me.daProfileNotes.DeleteCommand = Me.SqlDeleteCommand11
        Me.daProfileNotes.InsertCommand = Me.SqlInsertCommand14
        Me.daProfileNotes.SelectCommand = Me.SqlSelectCommand37
        Me.daProfileNotes.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "ProfileNotes", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("ProfileID", "ProfileID"), New System.Data.Common.DataColumnMapping("Notes", "Notes"), New System.Data.Common.DataColumnMapping("noteid", "noteid")})})
        Me.daProfileNotes.UpdateCommand = Me.SqlUpdateCommand11
        '
        'SqlUpdateCommand11
        '
        Me.SqlUpdateCommand11.CommandText = "UPDATE ProfileNotes SET ProfileID = @ProfileID, Notes = @Notes WHERE (noteid = @" &
    "Original_noteid); SELECT ProfileID, Notes, noteid FROM ProfileNotes WHERE (notei" &
    "d = @noteid)"
        Me.SqlUpdateCommand11.Connection = Me.SqlConnection1
        Me.SqlUpdateCommand11.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@ProfileID", System.Data.SqlDbType.Int, 4, "ProfileID"), New System.Data.SqlClient.SqlParameter("@Notes", System.Data.SqlDbType.NVarChar, 0, "Notes"), New System.Data.SqlClient.SqlParameter("@Original_noteid", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "noteid", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@noteid", System.Data.SqlDbType.Int, 4, "noteid")})
    End Sub

    Private Sub InitializeComponentPart3()
        '
        'daMember
        '
        Me.daMember.DeleteCommand = Me.SqlDeleteCommand14
        Me.daMember.InsertCommand = Me.SqlInsertCommand15
        Me.daMember.SelectCommand = Me.SqlSelectCommand38
        Me.daMember.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Member", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("MemberID", "MemberID"), New System.Data.Common.DataColumnMapping("ProfileID", "ProfileID"), New System.Data.Common.DataColumnMapping("MemberSince", "MemberSince"), New System.Data.Common.DataColumnMapping("DuesType", "DuesType"), New System.Data.Common.DataColumnMapping("MemberType", "MemberType"), New System.Data.Common.DataColumnMapping("MemberSource", "MemberSource"), New System.Data.Common.DataColumnMapping("DuesCycleAmount", "DuesCycleAmount"), New System.Data.Common.DataColumnMapping("DuesCycle", "DuesCycle"), New System.Data.Common.DataColumnMapping("YearlyAmount", "YearlyAmount"), New System.Data.Common.DataColumnMapping("Notes", "Notes"), New System.Data.Common.DataColumnMapping("DuesPayingUnits", "DuesPayingUnits"), New System.Data.Common.DataColumnMapping("DuesBasePrice", "DuesBasePrice"), New System.Data.Common.DataColumnMapping("DuesFlatFee", "DuesFlatFee"), New System.Data.Common.DataColumnMapping("DuesCalcMonth", "DuesCalcMonth"), New System.Data.Common.DataColumnMapping("DateCreated", "DateCreated"), New System.Data.Common.DataColumnMapping("DateChanged", "DateChanged"), New System.Data.Common.DataColumnMapping("Inactive", "Inactive"), New System.Data.Common.DataColumnMapping("EnhancedListing", "EnhancedListing")})})
        Me.daMember.UpdateCommand = Me.SqlUpdateCommand14
        '
        'SqlDeleteCommand14
        '
        Me.SqlDeleteCommand14.CommandText = "DELETE FROM Member WHERE (MemberID = @Original_MemberID)"
        Me.SqlDeleteCommand14.Connection = Me.SqlConnection1
        Me.SqlDeleteCommand14.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@Original_MemberID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MemberID", System.Data.DataRowVersion.Original, Nothing)})
        '
        'SqlInsertCommand15
        '
        Me.SqlInsertCommand15.CommandText = "INSERT INTO Member (ProfileID, MemberSince, DuesType, MemberType, MemberSource, " &
    "DuesCycleAmount, DuesCycle, YearlyAmount, Notes, DuesPayingUnits, DuesBasePrice," &
    " DuesFlatFee, DuesCalcMonth, DateCreated, DateChanged, Inactive, EnhancedListing" &
    ") VALUES (@ProfileID, @MemberSince, @DuesType, @MemberType, @MemberSource, @Dues" &
    "CycleAmount, @DuesCycle, @YearlyAmount, @Notes, @DuesPayingUnits, @DuesBasePrice" &
    ", @DuesFlatFee, @DuesCalcMonth, @DateCreated, @DateChanged, @Inactive, @Enhanced" &
    "Listing); SELECT MemberID, ProfileID, MemberSince, DuesType, MemberType, MemberS" &
    "ource, DuesCycleAmount, DuesCycle, YearlyAmount, Notes, DuesPayingUnits, DuesBas" &
    "ePrice, DuesFlatFee, DuesCalcMonth, DateCreated, DateChanged, Inactive, Enhanced" &
    "Listing FROM Member WHERE (MemberID = SCOPE_IDENTITY())"
        Me.SqlInsertCommand15.Connection = Me.SqlConnection1
        Me.SqlInsertCommand15.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@ProfileID", System.Data.SqlDbType.Int, 4, "ProfileID"), New System.Data.SqlClient.SqlParameter("@MemberSince", System.Data.SqlDbType.DateTime, 8, "MemberSince"), New System.Data.SqlClient.SqlParameter("@DuesType", System.Data.SqlDbType.NVarChar, 100, "DuesType"), New System.Data.SqlClient.SqlParameter("@MemberType", System.Data.SqlDbType.NVarChar, 100, "MemberType"), New System.Data.SqlClient.SqlParameter("@MemberSource", System.Data.SqlDbType.NVarChar, 100, "MemberSource"), New System.Data.SqlClient.SqlParameter("@DuesCycleAmount", System.Data.SqlDbType.Float, 8, "DuesCycleAmount"), New System.Data.SqlClient.SqlParameter("@DuesCycle", System.Data.SqlDbType.NVarChar, 100, "DuesCycle"), New System.Data.SqlClient.SqlParameter("@YearlyAmount", System.Data.SqlDbType.Float, 8, "YearlyAmount"), New System.Data.SqlClient.SqlParameter("@Notes", System.Data.SqlDbType.NVarChar, 0, "Notes"), New System.Data.SqlClient.SqlParameter("@DuesPayingUnits", System.Data.SqlDbType.Float, 8, "DuesPayingUnits"), New System.Data.SqlClient.SqlParameter("@DuesBasePrice", System.Data.SqlDbType.Float, 8, "DuesBasePrice"), New System.Data.SqlClient.SqlParameter("@DuesFlatFee", System.Data.SqlDbType.Float, 8, "DuesFlatFee"), New System.Data.SqlClient.SqlParameter("@DuesCalcMonth", System.Data.SqlDbType.Int, 4, "DuesCalcMonth"), New System.Data.SqlClient.SqlParameter("@DateCreated", System.Data.SqlDbType.DateTime, 8, "DateCreated"), New System.Data.SqlClient.SqlParameter("@DateChanged", System.Data.SqlDbType.DateTime, 8, "DateChanged"), New System.Data.SqlClient.SqlParameter("@Inactive", System.Data.SqlDbType.Bit, 1, "Inactive"), New System.Data.SqlClient.SqlParameter("@EnhancedListing", System.Data.SqlDbType.Bit, 1, "EnhancedListing")})
        '
        'SqlSelectCommand38
        '
        Me.SqlSelectCommand38.CommandText = "SELECT MemberID, ProfileID, MemberSince, DuesType, MemberType, MemberSource, Due" &
    "sCycleAmount, DuesCycle, YearlyAmount, Notes, DuesPayingUnits, DuesBasePrice, Du" &
    "esFlatFee, DuesCalcMonth, DateCreated, DateChanged, Inactive, EnhancedListing FR" &
    "OM Member"
        Me.SqlSelectCommand38.Connection = Me.SqlConnection1
        '
        'SqlUpdateCommand14
        '
        Me.SqlUpdateCommand14.CommandText = "UPDATE Member SET ProfileID = @ProfileID, MemberSince = @MemberSince, DuesType =" &
    " @DuesType, MemberType = @MemberType, MemberSource = @MemberSource, DuesCycleAmo" &
    "unt = @DuesCycleAmount, DuesCycle = @DuesCycle, YearlyAmount = @YearlyAmount, No" &
    "tes = @Notes, DuesPayingUnits = @DuesPayingUnits, DuesBasePrice = @DuesBasePrice" &
    ", DuesFlatFee = @DuesFlatFee, DuesCalcMonth = @DuesCalcMonth, DateCreated = @Dat" &
    "eCreated, DateChanged = @DateChanged, Inactive = @Inactive, EnhancedListing = @E" &
    "nhancedListing WHERE (MemberID = @Original_MemberID); SELECT MemberID, ProfileID" &
    ", MemberSince, DuesType, MemberType, MemberSource, DuesCycleAmount, DuesCycle, Y" &
    "earlyAmount, Notes, DuesPayingUnits, DuesBasePrice, DuesFlatFee, DuesCalcMonth, " &
    "DateCreated, DateChanged, Inactive, EnhancedListing FROM Member WHERE (MemberID " &
    "= @MemberID)"
        Me.SqlUpdateCommand14.Connection = Me.SqlConnection1
    End Sub

    Private Sub InitializeComponentPart5()
        '
        'SqlDeleteCommand7
        '
        Me.SqlDeleteCommand7.CommandText = "DELETE FROM Member WHERE (MemberID = @Original_MemberID)"
        Me.SqlDeleteCommand7.Connection = Me.SqlConnection1
        Me.SqlDeleteCommand7.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@Original_MemberID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MemberID", System.Data.DataRowVersion.Original, Nothing)})
        '
        'daMemberInfo
        '
        Me.daMemberInfo.DeleteCommand = Me.SqlDeleteCommand7
        Me.daMemberInfo.InsertCommand = Me.SqlInsertCommand9
        Me.daMemberInfo.SelectCommand = Me.SqlSelectCommand13
        Me.daMemberInfo.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Member", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("MemberID", "MemberID"), New System.Data.Common.DataColumnMapping("ProfileID", "ProfileID"), New System.Data.Common.DataColumnMapping("MemberSince", "MemberSince"), New System.Data.Common.DataColumnMapping("DuesType", "DuesType"), New System.Data.Common.DataColumnMapping("MemberType", "MemberType"), New System.Data.Common.DataColumnMapping("MemberSource", "MemberSource"), New System.Data.Common.DataColumnMapping("DuesCycleAmount", "DuesCycleAmount"), New System.Data.Common.DataColumnMapping("DuesCycle", "DuesCycle"), New System.Data.Common.DataColumnMapping("YearlyAmount", "YearlyAmount"), New System.Data.Common.DataColumnMapping("Notes", "Notes"), New System.Data.Common.DataColumnMapping("DuesPayingUnits", "DuesPayingUnits"), New System.Data.Common.DataColumnMapping("DuesBasePrice", "DuesBasePrice"), New System.Data.Common.DataColumnMapping("DuesFlatFee", "DuesFlatFee"), New System.Data.Common.DataColumnMapping("DuesCalcMonth", "DuesCalcMonth"), New System.Data.Common.DataColumnMapping("DateCreated", "DateCreated"), New System.Data.Common.DataColumnMapping("DateChanged", "DateChanged"), New System.Data.Common.DataColumnMapping("Inactive", "Inactive"), New System.Data.Common.DataColumnMapping("EnhancedListing", "EnhancedListing")})})
        Me.daMemberInfo.UpdateCommand = Me.SqlUpdateCommand7
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.tpGeneral)
        Me.TabControl1.Controls.Add(Me.tpHBA)
        Me.TabControl1.Controls.Add(Me.tpProfileType)
        Me.TabControl1.Controls.Add(Me.tpDetails)
        Me.TabControl1.Controls.Add(Me.tpPhoneNumbers)
        Me.TabControl1.Controls.Add(Me.tpAddresses)
        Me.TabControl1.Controls.Add(Me.tpRelatedProfiles)
        Me.TabControl1.Controls.Add(Me.tpContacts)
        Me.TabControl1.Controls.Add(Me.tpAffiliationCodes)
        Me.TabControl1.Controls.Add(Me.tpCommittees)
        Me.TabControl1.Controls.Add(Me.tpTasks)
        Me.TabControl1.Controls.Add(Me.tpNotes)
        Me.TabControl1.Controls.Add(Me.tpMember)
        Me.TabControl1.Controls.Add(Me.tpMemberActivity)
        Me.TabControl1.Controls.Add(Me.tpListings)
        Me.TabControl1.Controls.Add(Me.tpWeb)
        Me.TabControl1.Controls.Add(Me.tpReferrals)
        Me.TabControl1.Controls.Add(Me.tpBilling)
        Me.TabControl1.Controls.Add(Me.tpTransactions)
        Me.TabControl1.Controls.Add(Me.tpEvents)
        Me.TabControl1.Controls.Add(Me.tpCustomInfo)
        Me.TabControl1.Controls.Add(Me.tpEntity)
        Me.TabControl1.Controls.Add(Me.tpCapWiz)
        Me.TabControl1.Controls.Add(Me.tpCivicData)
        Me.TabControl1.Controls.Add(Me.tpCustomURL)
        Me.TabControl1.Controls.Add(Me.tpEmails)
        Me.TabControl1.Controls.Add(Me.tpCertifications)
        Me.TabControl1.Controls.Add(Me.tpProfileBenefits)
        Me.TabControl1.Controls.Add(Me.tpVoterVoice)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.TabIndex = 0
        '
        'tpGeneral
        '
        Me.tpGeneral.Name = "tpGeneral"
        Me.tpGeneral.Text = "General"
        Me.tpGeneral.UseVisualStyleBackColor = True
        '
        'tpHBA
        '
        Me.tpHBA.Name = "tpHBA"
        Me.tpHBA.Text = "HBA"
        Me.tpHBA.UseVisualStyleBackColor = True
        '
        'tpProfileType
        '
        Me.tpProfileType.Name = "tpProfileType"
        Me.tpProfileType.Text = ""
        Me.tpProfileType.UseVisualStyleBackColor = True
        '
        'tpDetails
        '
        Me.tpDetails.Name = "tpDetails"
        Me.tpDetails.Text = "Details"
        Me.tpDetails.UseVisualStyleBackColor = True
        InitializeComponentPageLayout()
    End Sub

    ''' <summary>
    ''' The pages' content that the lost pieces of InitializeComponent placed: the General page's fields (in a scrolling
    ''' flow, in declaration order: their positions and captions are not in the repository) and the Details page's fields
    ''' (at the positions InitializeComponentPart6 gives them), with the data bindings of the fields named after Profile
    ''' columns. The HBA and profile type pages take only the user controls that the code adds at run time.
    ''' </summary>
    Private Sub InitializeComponentPageLayout()
        '
        'scProfileTypeInfo: fills the General page; Panel1 takes the profile type's user control at run time
        '(AddUserControlToHotZone) and stays collapsed until then, Panel2 holds the page's fields
        '
        Me.scProfileTypeInfo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scProfileTypeInfo.Name = "scProfileTypeInfo"
        Me.scProfileTypeInfo.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.scProfileTypeInfo.Panel1Collapsed = True
        Me.tpGeneral.Controls.Add(Me.scProfileTypeInfo)
        Dim pnlGeneral As New System.Windows.Forms.FlowLayoutPanel()
        pnlGeneral.Dock = System.Windows.Forms.DockStyle.Fill
        pnlGeneral.AutoScroll = True
        pnlGeneral.Name = "pnlGeneral"
        Me.scProfileTypeInfo.Panel2.Controls.Add(pnlGeneral)
        Me.Label2.Name = "Label2"
        pnlGeneral.Controls.Add(Me.Label2)
        Me.lnkOutlookContact.Name = "lnkOutlookContact"
        pnlGeneral.Controls.Add(Me.lnkOutlookContact)
        Me.LinkLabel1.Name = "LinkLabel1"
        pnlGeneral.Controls.Add(Me.LinkLabel1)
        Me.lnkGetMap.Name = "lnkGetMap"
        pnlGeneral.Controls.Add(Me.lnkGetMap)
        Me.lnkWebsite.Name = "lnkWebsite"
        pnlGeneral.Controls.Add(Me.lnkWebsite)
        Me.Label4.Name = "Label4"
        pnlGeneral.Controls.Add(Me.Label4)
        Me.lnkEmail.Name = "lnkEmail"
        pnlGeneral.Controls.Add(Me.lnkEmail)
        Me.Label3.Name = "Label3"
        pnlGeneral.Controls.Add(Me.Label3)
        Me.lblTitle.Name = "lblTitle"
        pnlGeneral.Controls.Add(Me.lblTitle)
        Me.txtTitle.Name = "txtTitle"
        pnlGeneral.Controls.Add(Me.txtTitle)
        Me.lblHidetxtOrgInd.Name = "lblHidetxtOrgInd"
        pnlGeneral.Controls.Add(Me.lblHidetxtOrgInd)
        Me.txtOrgCode.Name = "txtOrgCode"
        pnlGeneral.Controls.Add(Me.txtOrgCode)
        Me.gbPhoneInfo.Name = "gbPhoneInfo"
        pnlGeneral.Controls.Add(Me.gbPhoneInfo)
        '
        'gbPhoneInfo: the phone fields; rdoHome/rdoWork need a container of their own, apart from rdoInd/rdoOrg
        '
        Me.gbPhoneInfo.Size = New System.Drawing.Size(730, 130)
        Dim pnlPhoneInfo As New System.Windows.Forms.FlowLayoutPanel()
        pnlPhoneInfo.Dock = System.Windows.Forms.DockStyle.Fill
        pnlPhoneInfo.AutoScroll = True
        pnlPhoneInfo.Name = "pnlPhoneInfo"
        Me.gbPhoneInfo.Controls.Add(pnlPhoneInfo)
        Me.txtMobilePhone.Name = "txtMobilePhone"
        pnlPhoneInfo.Controls.Add(Me.txtMobilePhone)
        Me.Label16.Name = "Label16"
        pnlPhoneInfo.Controls.Add(Me.Label16)
        Me.lblHidetxtPhoneDefault.Name = "lblHidetxtPhoneDefault"
        pnlPhoneInfo.Controls.Add(Me.lblHidetxtPhoneDefault)
        Me.txtFax.Name = "txtFax"
        pnlPhoneInfo.Controls.Add(Me.txtFax)
        Me.txtExt.Name = "txtExt"
        pnlPhoneInfo.Controls.Add(Me.txtExt)
        Me.txtWorkPhone.Name = "txtWorkPhone"
        pnlPhoneInfo.Controls.Add(Me.txtWorkPhone)
        Me.lblExt.Name = "lblExt"
        pnlPhoneInfo.Controls.Add(Me.lblExt)
        Me.lblFax.Name = "lblFax"
        pnlPhoneInfo.Controls.Add(Me.lblFax)
        Me.lblWorkPhone.Name = "lblWorkPhone"
        pnlPhoneInfo.Controls.Add(Me.lblWorkPhone)
        Me.txtHomePhone.Name = "txtHomePhone"
        pnlPhoneInfo.Controls.Add(Me.txtHomePhone)
        Me.lblPhoneDefault.Name = "lblPhoneDefault"
        pnlPhoneInfo.Controls.Add(Me.lblPhoneDefault)
        Me.lblHomePhone.Name = "lblHomePhone"
        pnlPhoneInfo.Controls.Add(Me.lblHomePhone)
        Me.rdoHome.Name = "rdoHome"
        pnlPhoneInfo.Controls.Add(Me.rdoHome)
        Me.rdoWork.Name = "rdoWork"
        pnlPhoneInfo.Controls.Add(Me.rdoWork)
        Me.txtPhoneDefault.Name = "txtPhoneDefault"
        pnlPhoneInfo.Controls.Add(Me.txtPhoneDefault)
        Me.txtWebsite.Name = "txtWebsite"
        pnlGeneral.Controls.Add(Me.txtWebsite)
        Me.txtEmail.Name = "txtEmail"
        pnlGeneral.Controls.Add(Me.txtEmail)
        Me.txtASF.Name = "txtASF"
        pnlGeneral.Controls.Add(Me.txtASF)
        Me.txtCounty.Name = "txtCounty"
        pnlGeneral.Controls.Add(Me.txtCounty)
        Me.lblCounty.Name = "lblCounty"
        pnlGeneral.Controls.Add(Me.lblCounty)
        Me.txtCountry.Name = "txtCountry"
        pnlGeneral.Controls.Add(Me.txtCountry)
        Me.txtReportName.Name = "txtReportName"
        pnlGeneral.Controls.Add(Me.txtReportName)
        Me.Label1.Name = "Label1"
        pnlGeneral.Controls.Add(Me.Label1)
        Me.txtZipExt.Name = "txtZipExt"
        pnlGeneral.Controls.Add(Me.txtZipExt)
        Me.txtZip.Name = "txtZip"
        pnlGeneral.Controls.Add(Me.txtZip)
        Me.ddState.Name = "ddState"
        pnlGeneral.Controls.Add(Me.ddState)
        Me.txtCity.Name = "txtCity"
        pnlGeneral.Controls.Add(Me.txtCity)
        Me.lblAddress1.Name = "lblAddress1"
        pnlGeneral.Controls.Add(Me.lblAddress1)
        Me.lblAddress2.Name = "lblAddress2"
        pnlGeneral.Controls.Add(Me.lblAddress2)
        Me.txtAddress2.Name = "txtAddress2"
        pnlGeneral.Controls.Add(Me.txtAddress2)
        Me.txtAddress1.Name = "txtAddress1"
        pnlGeneral.Controls.Add(Me.txtAddress1)
        Me.lblZip.Name = "lblZip"
        pnlGeneral.Controls.Add(Me.lblZip)
        Me.lblCity.Name = "lblCity"
        pnlGeneral.Controls.Add(Me.lblCity)
        Me.lblDash.Name = "lblDash"
        pnlGeneral.Controls.Add(Me.lblDash)
        Me.lblZipExt.Name = "lblZipExt"
        pnlGeneral.Controls.Add(Me.lblZipExt)
        Me.lblState.Name = "lblState"
        pnlGeneral.Controls.Add(Me.lblState)
        Me.chkVendor.Name = "chkVendor"
        pnlGeneral.Controls.Add(Me.chkVendor)
        Me.chkEmployee.Name = "chkEmployee"
        pnlGeneral.Controls.Add(Me.chkEmployee)
        Me.ddProfileType.Name = "ddProfileType"
        pnlGeneral.Controls.Add(Me.ddProfileType)
        Me.lblProfileType.Name = "lblProfileType"
        pnlGeneral.Controls.Add(Me.lblProfileType)
        Me.txtMainOrganization.Name = "txtMainOrganization"
        pnlGeneral.Controls.Add(Me.txtMainOrganization)
        Me.lblFName.Name = "lblFName"
        pnlGeneral.Controls.Add(Me.lblFName)
        Me.lblSuffix.Name = "lblSuffix"
        pnlGeneral.Controls.Add(Me.lblSuffix)
        Me.lblLName.Name = "lblLName"
        pnlGeneral.Controls.Add(Me.lblLName)
        Me.lblMI.Name = "lblMI"
        pnlGeneral.Controls.Add(Me.lblMI)
        Me.lblPrefix.Name = "lblPrefix"
        pnlGeneral.Controls.Add(Me.lblPrefix)
        Me.lblOrgName.Name = "lblOrgName"
        pnlGeneral.Controls.Add(Me.lblOrgName)
        Me.rdoInd.Name = "rdoInd"
        pnlGeneral.Controls.Add(Me.rdoInd)
        Me.rdoOrg.Name = "rdoOrg"
        pnlGeneral.Controls.Add(Me.rdoOrg)
        Me.txtFName.Name = "txtFName"
        pnlGeneral.Controls.Add(Me.txtFName)
        Me.txtSuffix.Name = "txtSuffix"
        pnlGeneral.Controls.Add(Me.txtSuffix)
        Me.txtLName.Name = "txtLName"
        pnlGeneral.Controls.Add(Me.txtLName)
        Me.txtMI.Name = "txtMI"
        pnlGeneral.Controls.Add(Me.txtMI)
        Me.txtOrgName.Name = "txtOrgName"
        pnlGeneral.Controls.Add(Me.txtOrgName)
        Me.chkProspect.Name = "chkProspect"
        pnlGeneral.Controls.Add(Me.chkProspect)
        Me.chkMember.Name = "chkMember"
        pnlGeneral.Controls.Add(Me.chkMember)
        Me.ddMemberType.Name = "ddMemberType"
        pnlGeneral.Controls.Add(Me.ddMemberType)
        Me.Label19.Name = "Label19"
        pnlGeneral.Controls.Add(Me.Label19)
        Me.txtPrefix.Name = "txtPrefix"
        pnlGeneral.Controls.Add(Me.txtPrefix)
        Me.grpMainContact.Name = "grpMainContact"
        pnlGeneral.Controls.Add(Me.grpMainContact)
        Me.txtMainContact.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtMainContact.Name = "txtMainContact"
        Me.grpMainContact.Controls.Add(Me.txtMainContact)
        '
        'tpDetails
        '
        Me.tpDetails.AutoScroll = True
        Me.tpDetails.Controls.Add(Me.Label7)
        Me.tpDetails.Controls.Add(Me.ddPreferredBillingMethod)
        Me.tpDetails.Controls.Add(Me.txtExternalId)
        Me.tpDetails.Controls.Add(Me.lblExternalId)
        Me.tpDetails.Controls.Add(Me.Label61)
        Me.tpDetails.Controls.Add(Me.dteBirthDate)
        Me.tpDetails.Controls.Add(Me.Label60)
        Me.tpDetails.Controls.Add(Me.ddGender)
        Me.tpDetails.Controls.Add(Me.txtCustomers)
        Me.tpDetails.Controls.Add(Me.Label59)
        Me.tpDetails.Controls.Add(Me.Label50)
        Me.tpDetails.Controls.Add(Me.chkNoFax)
        Me.tpDetails.Controls.Add(Me.CheckBox1)
        Me.tpDetails.Controls.Add(Me.GroupBox1)
        Me.tpDetails.Controls.Add(Me.txtSSN)
        Me.tpDetails.Controls.Add(Me.Label41)
        Me.tpDetails.Controls.Add(Me.txtTaxID)
        Me.tpDetails.Controls.Add(Me.Label42)
        Me.tpDetails.Controls.Add(Me.chkBillManually)
        Me.tpDetails.Controls.Add(Me.Label39)
        Me.tpDetails.Controls.Add(Me.Label38)
        Me.tpDetails.Controls.Add(Me.ddPreferredMethodOfPayment)
        Me.tpDetails.Controls.Add(Me.Label37)
        Me.tpDetails.Controls.Add(Me.ddCreditRating)
        Me.tpDetails.Controls.Add(Me.Label36)
        Me.tpDetails.Controls.Add(Me.Label35)
        Me.tpDetails.Controls.Add(Me.ddAssignedTo)
        Me.tpDetails.Controls.Add(Me.ddSoldBy)
        Me.tpDetails.Controls.Add(Me.Label32)
        Me.tpDetails.Controls.Add(Me.dteDateInactive)
        Me.tpDetails.Controls.Add(Me.Label5)
        Me.tpDetails.Controls.Add(Me.chkInactive)
        Me.tpDetails.Controls.Add(Me.grpProfileType)
        Me.tpDetails.Controls.Add(Me.txtDBA)
        Me.tpDetails.Controls.Add(Me.ddPreferredContact)
        Me.Label7.Name = "Label7"
        '
        'the fields' bindings to the profile row
        '
        Me.txtTitle.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsProfiles1, "Profile.Title", True))
        Me.txtOrgCode.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsProfiles1, "Profile.OrgInd", True))
        Me.txtMobilePhone.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsProfiles1, "Profile.CellPhone", True))
        Me.txtFax.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsProfiles1, "Profile.Fax", True))
        Me.txtExt.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsProfiles1, "Profile.Ext", True))
        Me.txtWorkPhone.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsProfiles1, "Profile.WorkPhone", True))
        Me.txtHomePhone.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsProfiles1, "Profile.HomePhone", True))
        Me.txtPhoneDefault.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsProfiles1, "Profile.PhoneDefault", True))
        Me.txtWebsite.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsProfiles1, "Profile.Website", True))
        Me.txtEmail.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsProfiles1, "Profile.Email", True))
        Me.txtASF.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsProfiles1, "Profile.ASF", True))
        Me.txtCounty.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsProfiles1, "Profile.County", True))
        Me.txtCountry.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsProfiles1, "Profile.Country", True))
        Me.txtReportName.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsProfiles1, "Profile.ReportName", True))
        Me.txtZipExt.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsProfiles1, "Profile.ZipExt", True))
        Me.txtZip.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsProfiles1, "Profile.Zip", True))
        Me.ddState.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsProfiles1, "Profile.State", True))
        Me.txtCity.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsProfiles1, "Profile.City", True))
        Me.txtAddress2.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsProfiles1, "Profile.Address2", True))
        Me.txtAddress1.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsProfiles1, "Profile.Address1", True))
        Me.chkVendor.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.DsProfiles1, "Profile.Vendor", True))
        Me.chkEmployee.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.DsProfiles1, "Profile.Employee", True))
        Me.ddProfileType.DataBindings.Add(New System.Windows.Forms.Binding("SelectedValue", Me.DsProfiles1, "Profile.ProfileTypeId", True))
        Me.txtFName.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsProfiles1, "Profile.FirstName", True))
        Me.txtSuffix.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsProfiles1, "Profile.Suffix", True))
        Me.txtLName.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsProfiles1, "Profile.LastName", True))
        Me.txtMI.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsProfiles1, "Profile.Mi", True))
        Me.txtOrgName.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsProfiles1, "Profile.OrgName", True))
        Me.chkProspect.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.DsProfiles1, "Profile.Prospect", True))
        Me.chkMember.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.DsProfiles1, "Profile.Member", True))
        Me.ddMemberType.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsProfiles1, "Profile.CustStatus", True))
        Me.txtPrefix.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsProfiles1, "Profile.Prefix", True))
        Me.ddPreferredBillingMethod.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsProfiles1, "Profile.PreferredBillingMethod", True))
    End Sub

End Class
