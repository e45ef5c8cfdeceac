' Saves profile records for people and organizations and keeps the related rows in step. Insert
' and Update first adjust the name fields according to OrgInd. Each then builds a single SQL
' string from values formatted by the WC_Data helpers and runs it through the base class's data
' access layer, either on its own connection or inside the caller's connection and transaction.
' After the profile row, Insert writes the companion rows, the default address and the default
' phone. Update pushes this profile's address and phone to profiles that inherit from it. Both end
' by writing audit records when auditing is required.
Imports System.Data.SqlClient
Imports WelviNo

Partial Public Class WC_ProfileManager
    Inherits WC_DataManagerBase


    ''' <summary>
    ''' Set by Insert to the ProfileId it just created on this instance. It is declared without As,
    ''' so it is typed Object.
    ''' </summary>
    Public mint_RecentlyInsertedProfileID
    ''' <summary>
    ''' The backing value starts at 0. Update uses AuditUserNum whenever it is &gt;= 0, so with this
    ''' default its audit records carry user number 0. Only a negative value makes Update fall back
    ''' to the application user. Insert ignores this property.
    ''' </summary>
    Private mint_AuditUserNum = 0
    Public Property AuditUserNum As Integer
        Get
            ' CInt is needed because the backing field is declared without a type and holds its
            ' value as Object.
            Return CInt(mint_AuditUserNum)
        End Get
        Set(value As Integer)
            mint_AuditUserNum = value
        End Set
    End Property

    ''' <summary>
    ''' Search defaults: the field scope starts at Moderate, keyword matching starts as Startswith,
    ''' and only the active-only restriction starts switched on.
    ''' </summary>
    Private mobj_ProfileListMappingFieldListScope As ProfileListObjectMappingFieldListScope = ProfileListObjectMappingFieldListScope.Moderate
    Private mstr_CustomProfileListMappingFieldList As String = ""
    Private mstr_ProfileSelectorSearchKeyword As String = ""
    Private mint_ProfileSelectorSearchRelatedProfileID As Integer
    Private mbol_ProfileSelectorSearchRestrictToOrganization = False
    Private mbol_ProfileSelectorSearchRestrictToActive = True
    Private mbol_ProfileSelectorSearchRestrictToMember = False
    Private mbol_ProfileSelectorSearchRestrictToPrimaryRelations = False
    Private mbol_ProfileSelectorSearchIncludeIndividualRelatedProfileOrgName = False
    Private mobj_ProfileSelectorKeywordSearchType As ProfileSelectorKeywordSearchTypeEnum = ProfileSelectorKeywordSearchTypeEnum.Startswith
    ''' <summary>
    ''' Shared, so every instance reads and changes the same value. It is declared without As and is
    ''' therefore typed Object.
    ''' </summary>
    Public Shared QuickSearchLimit = 50

    ''' <summary>
    ''' Returns the new ProfileId and also writes it into obj. When TransactionConnection is
    ''' supplied, the same connection and transaction pair is passed to every insert, to
    ''' UpdateEncryptedProfileID, to the address and phone managers and to the audit call.
    ''' </summary>
    Public Function Insert(obj As WC_Profile, Optional TransactionConnection As SqlConnection = Nothing, Optional TransactionObject As SqlTransaction = Nothing) As Integer
        ' A single timestamp feeds DateCreated and DateChanged on the profile and on the default
        ' address and phone rows, so all of them match exactly.
        Dim ldtm_DateTime As DateTime = DateTime.Now
        obj.DateCreated = ldtm_DateTime
        obj.DateChanged = ldtm_DateTime
        ' For an organization, the person name parts are cleared. ReportName and ASF fall back to
        ' OrgName only when they are blank or whitespace, so values the caller supplied are kept.
        If obj.OrgInd Then
            obj.Prefix = ""
            obj.Suffix = ""
            obj.FirstName = ""
            obj.LastName = ""
            ' ReportName and ASF must not be Nothing here, because Trim is called on them.
            If obj.ReportName.Trim() = "" Then
                obj.ReportName = obj.OrgName
            End If
            If obj.ASF.Trim() = "" Then
                obj.ASF = obj.OrgName
            End If
        Else
            ' For a person, OrgName is cleared, and the name defaults are built only when at least
            ' one of FirstName or LastName is non-blank. For example, "Ann" and "Lee" give
            ' ReportName "Ann Lee" and ASF "Lee, Ann". LastName "Lee" alone gives " Lee" and "Lee,
            ' ".
            obj.OrgName = ""
            If obj.FirstName.Trim() <> "" Or obj.LastName.Trim() <> "" Then
                If obj.ReportName.Trim() = "" Then
                    obj.ReportName = obj.FirstName & " " & obj.LastName
                End If
                If obj.ASF.Trim() = "" Then
                    obj.ASF = obj.LastName & ", " & obj.FirstName
                End If
            End If
        End If
        Try
            ' The column list and the VALUES list must stay in the same order. Integer fields such
            ' as EmployeesFT, SoldBy, InheritAddressFrom and MembershipLevelId go in unquoted
            ' through ToString. BirthDate, DateInactive and NextContactDate use GetDateSQLValue,
            ' while DateCreated and DateChanged use GetDateSQLValueWithTime.
            Dim lstr_SQL As String = "Insert Into Profile(OrgInd, OrgName, FirstName, LastName, Mi, Prefix, Suffix, Title, Address1, Address2, " &
                "City, State, Zip, ZipExt, County, Country, WorkPhone, PhoneDefault, HomePhone, CellPhone, Ext, Fax, " &
                "Email, Website, Member, Prospect, Employee, Vendor, ReportName, ASF, " &
                "EmployeesFT, EmployeesPT, NAICSCode, SicCode, Referredby, SalFormal, SalInformal, SalMailLabel, Sal4, Sal5, Sal6, Gender, SSN, TaxID, " &
                "BirthDate, DateCreated, DateChanged, UC1, UC2, UC3, UC4, UC5, UC6, " &
                "UC7, UC8, UC9, UC10, UserName, Password, PreferedContact, Inactive, " &
                "DateInactive, CustStatus, SoldBy, AssignedTo, BillManually, " &
                "PreferredPaymentMethod, CreditRating, DBA, NoEmail, ImageURL, NoFax, InheritAddressFrom, " &
                "PreferredEmailType, InheritPhoneFrom, NextContactDate, FD_RotateOrder, Customers, EncryptedProfileID, MembershipLevelId)" &
                "VALUES(" & WC_Data.GetBooleanSQLValue(obj.OrgInd) & ", " & WC_Data.GetStringSQLValue(obj.OrgName) & ", " & WC_Data.GetStringSQLValue(obj.FirstName) & ", " & WC_Data.GetStringSQLValue(obj.LastName) & ", " & WC_Data.GetStringSQLValue(obj.Mi) & ", " & WC_Data.GetStringSQLValue(obj.Prefix) & ", " & WC_Data.GetStringSQLValue(obj.Suffix) & ", " & WC_Data.GetStringSQLValue(obj.Title) & ", " & WC_Data.GetStringSQLValue(obj.Address1) & ", " & WC_Data.GetStringSQLValue(obj.Address2) & ", " & WC_Data.GetStringSQLValue(obj.City) & ", " & WC_Data.GetStringSQLValue(obj.State) & ", " & WC_Data.GetStringSQLValue(obj.Zip) & ", " & WC_Data.GetStringSQLValue(obj.ZipExt) & ", " & WC_Data.GetStringSQLValue(obj.County) & ", " & WC_Data.GetStringSQLValue(obj.Country) & ", " & WC_Data.GetStringSQLValue(obj.WorkPhone) & ", " & WC_Data.GetStringSQLValue(obj.PhoneDefault) & ", " & WC_Data.GetStringSQLValue(obj.HomePhone) & ", " & WC_Data.GetStringSQLValue(obj.CellPhone) & ", " & WC_Data.GetStringSQLValue(obj.Ext) & ", " & WC_Data.GetStringSQLValue(obj.Fax) & ", " & WC_Data.GetStringSQLValue(obj.Email) & ", " & WC_Data.GetStringSQLValue(obj.Website) & ", " & WC_Data.GetBooleanSQLValue(obj.Member) & ", " & WC_Data.GetBooleanSQLValue(obj.Prospect) & ", " & WC_Data.GetBooleanSQLValue(obj.Employee) & ", " & WC_Data.GetBooleanSQLValue(obj.Vendor) & ", " & WC_Data.GetStringSQLValue(obj.ReportName) & ", " & WC_Data.GetStringSQLValue(obj.ASF) & ", " & obj.EmployeesFT.ToString & ", " & obj.EmployeesPT.ToString & ", " & WC_Data.GetStringSQLValue(obj.NAICSCode) & ", " & WC_Data.GetStringSQLValue(obj.SicCode) & ", " & WC_Data.GetStringSQLValue(obj.Referredby) & ", " & WC_Data.GetStringSQLValue(obj.SalFormal) & ", " & WC_Data.GetStringSQLValue(obj.SalInformal) & ", " & WC_Data.GetStringSQLValue(obj.SalMailLabel) & ", " & WC_Data.GetStringSQLValue(obj.Sal4) & ", " & WC_Data.GetStringSQLValue(obj.Sal5) & ", " & WC_Data.GetStringSQLValue(obj.Sal6) & ", " & WC_Data.GetStringSQLValue(obj.Gender) & ", " & WC_Data.GetStringSQLValue(obj.SSN) & ", " & WC_Data.GetStringSQLValue(obj.TaxID) & ", " & WC_Data.GetDateSQLValue(obj.BirthDate) & ", " & WC_Data.GetDateSQLValueWithTime(obj.DateCreated) & ", " & WC_Data.GetDateSQLValueWithTime(obj.DateChanged) & ", " & WC_Data.GetStringSQLValue(obj.UC1) & ", " & WC_Data.GetStringSQLValue(obj.UC2) & ", " & WC_Data.GetStringSQLValue(obj.UC3) & ", " & WC_Data.GetStringSQLValue(obj.UC4) & ", " & WC_Data.GetStringSQLValue(obj.UC5) & ", " & WC_Data.GetStringSQLValue(obj.UC6) & ", " & WC_Data.GetStringSQLValue(obj.UC7) & ", " & WC_Data.GetStringSQLValue(obj.UC8) & ", " & WC_Data.GetStringSQLValue(obj.UC9) & ", " & WC_Data.GetStringSQLValue(obj.UC10) & ", " & WC_Data.GetStringSQLValue(obj.UserName) & ", " & WC_Data.GetStringSQLValue(obj.Password) & ", " & WC_Data.GetStringSQLValue(obj.PreferedContact) & ", " & WC_Data.GetBooleanSQLValue(obj.Inactive) & ", " & WC_Data.GetDateSQLValue(obj.DateInactive) & ", " & WC_Data.GetStringSQLValue(obj.CustStatus) & ", " & obj.SoldBy.ToString & ", " & obj.AssignedTo.ToString & ", " & WC_Data.GetBooleanSQLValue(obj.BillManually) & ", " & WC_Data.GetStringSQLValue(obj.PreferredPaymentMethod) & ", " & WC_Data.GetStringSQLValue(obj.CreditRating) & ", " & WC_Data.GetStringSQLValue(obj.DBA) & ", " & WC_Data.GetBooleanSQLValue(obj.NoEmail) & ", " & WC_Data.GetStringSQLValue(obj.ImageURL) & ", " & WC_Data.GetBooleanSQLValue(obj.NoFax) & ", " & obj.InheritAddressFrom.ToString & ", " & WC_Data.GetStringSQLValue(obj.PreferredEmailType) & ", " & obj.InheritPhoneFrom.ToString & ", " & WC_Data.GetDateSQLValue(obj.NextContactDate) & ", " & obj.FD_RotateOrder.ToString & ", " & obj.Customers.ToString & ", " & WC_Data.GetStringSQLValue(obj.EncryptedProfileID) & ", " & obj.MembershipLevelId.ToString & ")"

            Dim ldb_DataAccess = InitializeDataAccessLayer()
            ' The value ExecuteInsertCommand returns becomes obj.ProfileId. All the later rows
            ' depend on that id, so this statement must run first.
            If TransactionConnection IsNot Nothing Then
                obj.ProfileId = ldb_DataAccess.ExecuteInsertCommand(lstr_SQL, TransactionConnection, TransactionObject)
            Else
                obj.ProfileId = ldb_DataAccess.ExecuteInsertCommand(lstr_SQL)
            End If
            mint_RecentlyInsertedProfileID = obj.ProfileId

            ' Notes, the "All" affiliation and, for members, a "Member" affiliation are joined
            ' with semicolons and sent in one call. The notes row starts with an empty string.
            lstr_SQL = "Insert Into ProfileNotes(ProfileID, Notes)" &
                        "VALUES(" & obj.ProfileId & ", " & WC_Data.GetStringSQLValue("") & ")"

            lstr_SQL &= ";Insert Into AffPro(AffCode, ProfileID)" &
                        "Values(" & WC_Data.GetStringSQLValue("All") & ", " & obj.ProfileId & ")"

            If obj.Member Then
                lstr_SQL &= ";Insert Into AffPro(AffCode, ProfileID)" &
                                   "Values(" & WC_Data.GetStringSQLValue("Member") & ", " & obj.ProfileId & ")"
            End If

            If TransactionConnection IsNot Nothing Then
                ldb_DataAccess.ExecuteInsertCommand(lstr_SQL, TransactionConnection, TransactionObject)
            Else
                ldb_DataAccess.ExecuteInsertCommand(lstr_SQL)
            End If

            ' EncryptedProfileID in the INSERT above came from obj before the new id existed. This
            ' call runs once the id is known and passes on the same transaction pair.
            UpdateEncryptedProfileID(obj.ProfileId, TransactionConnection, TransactionObject)

            ' The default address row copies the profile's address fields. It is typed "Default",
            ' and its AddressTypeID is looked up from that name. Both managers are initialized
            ' with this manager's ConnectionString.
            Dim objAddress As New WC_ProfileAddress
            Dim objMgr As New WC_ProfileAddressManager
            objMgr.InitializeDataAccessLayer(ConnectionString)
            Dim objAddrTypeMgr As New WC_AddressTypeManager
            objAddrTypeMgr.InitializeDataAccessLayer(ConnectionString)
            objAddress.ProfileID = obj.ProfileId
            objAddress.Address1 = obj.Address1
            objAddress.Address2 = obj.Address2
            objAddress.AddressType = "Default"
            objAddress.AddressTypeID = objAddrTypeMgr.GetAddressTypeIDFromAddressType(objAddress.AddressType)
            objAddress.City = obj.City
            objAddress.Country = obj.Country
            objAddress.County = obj.County
            objAddress.DateChanged = ldtm_DateTime
            objAddress.DateCreated = ldtm_DateTime
            objAddress.State = obj.State
            objAddress.Zip = obj.Zip
            objAddress.ZipExt = obj.ZipExt
            objMgr.Insert(objAddress, TransactionConnection, TransactionObject)

            Dim objPhone As New WC_ProfilePhone
            Dim objMgr2 As New WC_ProfilePhoneManager
            objMgr2.InitializeDataAccessLayer(ConnectionString)
            objPhone.DateChanged = ldtm_DateTime
            objPhone.DateCreated = ldtm_DateTime
            ' PhoneDefault must not be Nothing. The test ignores case and surrounding spaces, so "
            ' Home " picks HomePhone, while "work" or an empty value picks WorkPhone.
            If obj.PhoneDefault.ToLower.Trim = "home" Then
                objPhone.Phone = obj.HomePhone
            Else
                objPhone.Phone = obj.WorkPhone
            End If
            objPhone.PhoneType = "Default"
            objPhone.ProfileID = obj.ProfileId
            objPhone.Descr = "Default Phone Number"
            objMgr2.Insert(objPhone, TransactionConnection, TransactionObject)

            ' Audit records are written only when MustAuditProfile is true. They carry the
            ' application's current user number, not AuditUserNum.
            Dim adtManager As New WC_AuditManager
            adtManager.InitializeDataAccessLayer(ConnectionString)
            If adtManager.MustAuditProfile Then
                adtManager.CreateAuditRecordsForDataObject(obj, WC_Audit.AuditActionTypeEnum.Insert, "Profile", "ProfileID", obj.ProfileId, "", WC_ApplicationManager.ApplicationInstance.WC_UserNum, TransactionConnection, TransactionObject)
            End If

            ldb_DataAccess.Dispose()

            Return obj.ProfileId
        Catch lobj_Ex As Exception
            ' No rollback happens here. When a transaction is passed in, committing or rolling
            ' back is left to the caller.
            Throw lobj_Ex
        End Try

    End Function

    ''' <summary>
    ''' Returns the same object Insert changed, now holding the new ProfileId, the timestamps and
    ''' any defaulted names. No transaction pair is passed.
    ''' </summary>
    Public Function InsertProfile(Profile As WC_Profile) As WC_Profile
        Insert(Profile)
        Return Profile
    End Function

    ''' <summary>
    ''' Applies the same name rules as Insert. DateCreated is written back from obj, so obj must
    ''' carry its stored value. Otherwise that column is overwritten.
    ''' </summary>
    Public Sub Update(obj As WC_Profile, Optional TransactionConnection As SqlConnection = Nothing, Optional TransactionObject As SqlTransaction = Nothing)
        Dim ldtm_DateTime As DateTime = DateTime.Now
        obj.DateChanged = ldtm_DateTime

        If obj.OrgInd Then
            obj.Prefix = ""
            obj.Suffix = ""
            obj.FirstName = ""
            obj.LastName = ""
            If obj.ReportName.Trim() = "" Then
                obj.ReportName = obj.OrgName
            End If
            If obj.ASF.Trim() = "" Then
                obj.ASF = obj.OrgName
            End If
        Else
            obj.OrgName = ""
            If obj.FirstName.Trim() <> "" Or obj.LastName.Trim() <> "" Then
                If obj.ReportName.Trim() = "" Then
                    obj.ReportName = obj.FirstName & " " & obj.LastName
                End If
                If obj.ASF.Trim() = "" Then
                    obj.ASF = obj.LastName & ", " & obj.FirstName
                End If
            End If
        End If
        Try
            ' The address and phone columns are left out of this SET list and added below only
            ' when the profile does not inherit them.
            Dim lstr_SQL As String = "Update Profile Set OrgInd = " & WC_Data.GetBooleanSQLValue(obj.OrgInd) & ", OrgName = " & WC_Data.GetStringSQLValue(obj.OrgName) & ", FirstName = " & WC_Data.GetStringSQLValue(obj.FirstName) & ", LastName = " & WC_Data.GetStringSQLValue(obj.LastName) & ", " &
                "Mi = " & WC_Data.GetStringSQLValue(obj.Mi) & ", " &
                "Prefix = " & WC_Data.GetStringSQLValue(obj.Prefix) & ", " &
                "Suffix = " & WC_Data.GetStringSQLValue(obj.Suffix) & ", " &
                "Title = " & WC_Data.GetStringSQLValue(obj.Title) & ", " &
                "CellPhone = " & WC_Data.GetStringSQLValue(obj.CellPhone) & ", " &
                "Ext = " & WC_Data.GetStringSQLValue(obj.Ext) & ", " &
                "Fax = " & WC_Data.GetStringSQLValue(obj.Fax) & ", " &
                "Email = " & WC_Data.GetStringSQLValue(obj.Email) & ", " &
                "Website = " & WC_Data.GetStringSQLValue(obj.Website) & ", " &
                "Member = " & WC_Data.GetBooleanSQLValue(obj.Member) & ", " &
                "Prospect = " & WC_Data.GetBooleanSQLValue(obj.Prospect) & ", " &
                "Employee = " & WC_Data.GetBooleanSQLValue(obj.Employee) & ", " &
                "Vendor = " & WC_Data.GetBooleanSQLValue(obj.Vendor) & ", " &
                "ReportName = " & WC_Data.GetStringSQLValue(obj.ReportName) & ", " &
                "ASF = " & WC_Data.GetStringSQLValue(obj.ASF) & ", " &
                "EmployeesFT = " & obj.EmployeesFT.ToString() & ", " &
                "EmployeesPT = " & obj.EmployeesPT.ToString() & ", " &
                "NAICSCode = " & WC_Data.GetStringSQLValue(obj.NAICSCode) & ", " &
                "SicCode = " & WC_Data.GetStringSQLValue(obj.SicCode) & ", " &
                "Referredby = " & WC_Data.GetStringSQLValue(obj.Referredby) & ", " &
                "SalFormal = " & WC_Data.GetStringSQLValue(obj.SalFormal) & ", " &
                "SalInformal = " & WC_Data.GetStringSQLValue(obj.SalInformal) & ", " &
                "SalMailLabel = " & WC_Data.GetStringSQLValue(obj.SalMailLabel) & ", " &
                "Sal4 = " & WC_Data.GetStringSQLValue(obj.Sal4) & ", " &
                "Sal5 = " & WC_Data.GetStringSQLValue(obj.Sal5) & ", " &
                "Sal6 = " & WC_Data.GetStringSQLValue(obj.Sal6) & ", " &
                "Gender = " & WC_Data.GetStringSQLValue(obj.Gender) & ", " &
                "SSN = " & WC_Data.GetStringSQLValue(obj.SSN) & ", " &
                "TaxID = " & WC_Data.GetStringSQLValue(obj.TaxID) & ", " &
                "BirthDate = " & WC_Data.GetDateSQLValue(obj.BirthDate) & ", " &
                "DateCreated = " & WC_Data.GetDateSQLValueWithTime(obj.DateCreated) & ", " &
                "DateChanged = " & WC_Data.GetDateSQLValueWithTime(obj.DateChanged) & ", " &
                "UC1 = " & WC_Data.GetStringSQLValue(obj.UC1) & ", " &
                "UC2 = " & WC_Data.GetStringSQLValue(obj.UC2) & ", " &
                "UC3 = " & WC_Data.GetStringSQLValue(obj.UC3) & ", " &
                "UC4 = " & WC_Data.GetStringSQLValue(obj.UC4) & ", " &
                "UC5 = " & WC_Data.GetStringSQLValue(obj.UC5) & ", " &
                "UC6 = " & WC_Data.GetStringSQLValue(obj.UC6) & ", " &
                "UC7 = " & WC_Data.GetStringSQLValue(obj.UC7) & ", " &
                "UC8 = " & WC_Data.GetStringSQLValue(obj.UC8) & ", " &
                "UC9 = " & WC_Data.GetStringSQLValue(obj.UC9) & ", " &
                "UC10 = " & WC_Data.GetStringSQLValue(obj.UC10) & ", " &
                "UserName = " & WC_Data.GetStringSQLValue(obj.UserName) & ", " &
                "Password = " & WC_Data.GetStringSQLValue(obj.Password) & ", " &
                "PreferedContact = " & WC_Data.GetStringSQLValue(obj.PreferedContact) & ", " &
                "Inactive = " & WC_Data.GetBooleanSQLValue(obj.Inactive) & ", " &
                "DateInactive = " & WC_Data.GetDateSQLValue(obj.DateInactive) & ", " &
                "CustStatus = " & WC_Data.GetStringSQLValue(obj.CustStatus) & ", " &
                "SoldBy = " & obj.SoldBy.ToString() & ", " &
                "AssignedTo = " & obj.AssignedTo.ToString() & ", " &
                "BillManually = " & WC_Data.GetBooleanSQLValue(obj.BillManually) & ", " &
                "PreferredPaymentMethod = " & WC_Data.GetStringSQLValue(obj.PreferredPaymentMethod) & ", " &
                "CreditRating = " & WC_Data.GetStringSQLValue(obj.CreditRating) & ", " &
                "DBA = " & WC_Data.GetStringSQLValue(obj.DBA) & ", " &
                "NoEmail = " & WC_Data.GetBooleanSQLValue(obj.NoEmail) & ", " &
                "ImageURL = " & WC_Data.GetStringSQLValue(obj.ImageURL) & ", " &
                "NoFax = " & WC_Data.GetBooleanSQLValue(obj.NoFax) & ", " &
                "InheritAddressFrom = " & obj.InheritAddressFrom.ToString & ", " &
                "PreferredEmailType = " & WC_Data.GetStringSQLValue(obj.PreferredEmailType) & ", " &
                "InheritPhoneFrom = " & obj.InheritPhoneFrom.ToString & ", " &
                "NextContactDate = " & WC_Data.GetDateSQLValue(obj.NextContactDate) & ", " &
                "FD_RotateOrder = " & obj.FD_RotateOrder.ToString & ", " &
                "Customers = " & obj.Customers.ToString & ", " &
                "EncryptedProfileID = " & WC_Data.GetStringSQLValue(obj.EncryptedProfileID) & ", " &
                "MembershipLevelId = " & obj.MembershipLevelId.ToString

            ' Uses the same home/work rule as Insert. The result feeds the default ProfilePhone
            ' rows and the WorkPhone of inheriting profiles.
            Dim lstrPhone = obj.WorkPhone
            If obj.PhoneDefault.ToLower.Trim = "home" Then
                lstrPhone = obj.HomePhone
            End If

            ' A value of zero or less means the profile keeps its own address, so its address
            ' columns are written. A positive value means the address is inherited, and the
            ' address columns are left unchanged.
            If obj.InheritAddressFrom <= 0 Then
                lstr_SQL &= ", " &
                    "Address1 = " & WC_Data.GetStringSQLValue(obj.Address1) & ", " &
                    "Address2 = " & WC_Data.GetStringSQLValue(obj.Address2) & ", " &
                    "City = " & WC_Data.GetStringSQLValue(obj.City) & ", " &
                    "State = " & WC_Data.GetStringSQLValue(obj.State) & ", " &
                    "Zip = " & WC_Data.GetStringSQLValue(obj.Zip) & ", " &
                    "ZipExt = " & WC_Data.GetStringSQLValue(obj.ZipExt) & ", " &
                    "County = " & WC_Data.GetStringSQLValue(obj.County) & ", " &
                    "Country = " & WC_Data.GetStringSQLValue(obj.Country)
            End If

            ' The phone columns follow the same rule as the address: they are written only when
            ' InheritPhoneFrom is zero or less.
            If obj.InheritPhoneFrom <= 0 Then
                lstr_SQL &= ", " &
                    "WorkPhone = " & WC_Data.GetStringSQLValue(obj.WorkPhone) & ", " &
                    "PhoneDefault = " & WC_Data.GetStringSQLValue(obj.PhoneDefault) & ", " &
                    "HomePhone = " & WC_Data.GetStringSQLValue(obj.HomePhone)
            End If

            ' The WHERE clause must be appended after every conditional SET part; otherwise those
            ' parts would land after it and the statement would break.
            lstr_SQL &= " Where ProfileId = " & obj.ProfileId.ToString()


            ' Address changes are pushed to other rows only when InheritAddressFrom is exactly 0
            ' and the profile already has a positive id. With -1, for example, the profile's own
            ' columns are written but no ProfileAddress row or inheriting profile is touched. The
            ' ProfileAddress values pass a length per column (150, 100, 50, 10, 75) to
            ' GetStringSQLValue; the Profile values pass none.
            If obj.InheritAddressFrom = 0 AndAlso obj.ProfileId > 0 Then
                lstr_SQL &= "; " &
                  "Update ProfileAddress Set " &
                  "Address1 = " & WC_Data.GetStringSQLValue(obj.Address1, 150) & ", " &
                  "Address2 = " & WC_Data.GetStringSQLValue(obj.Address2, 150) & ", " &
                  "City = " & WC_Data.GetStringSQLValue(obj.City, 100) & ", " &
                  "State = " & WC_Data.GetStringSQLValue(obj.State, 50) & ", " &
                  "Zip = " & WC_Data.GetStringSQLValue(obj.Zip, 50) & ", " &
                  "ZipExt = " & WC_Data.GetStringSQLValue(obj.ZipExt, 10) & ", " &
                  "County = " & WC_Data.GetStringSQLValue(obj.County, 75) & ", " &
                  "Country = " & WC_Data.GetStringSQLValue(obj.Country, 75) & ", " &
                  "DateChanged = " & WC_Data.GetDateSQLValueWithTime(obj.DateChanged) & " Where AddressType = " & WC_Data.GetStringSQLValue("Default") & " and ProfileID = " & obj.ProfileId.ToString()

                ' Copies the address to profiles whose InheritAddressFrom equals this ProfileId.
                ' Only direct inheritors match, so a profile that inherits from one of those is
                ' not reached by this statement.
                lstr_SQL &= "; " &
                            "Update Profile Set " &
                            "Address1 = " & WC_Data.GetStringSQLValue(obj.Address1) & ", " &
                            "Address2 = " & WC_Data.GetStringSQLValue(obj.Address2) & ", " &
                            "City = " & WC_Data.GetStringSQLValue(obj.City) & ", " &
                            "State = " & WC_Data.GetStringSQLValue(obj.State) & ", " &
                            "Zip = " & WC_Data.GetStringSQLValue(obj.Zip) & ", " &
                            "ZipExt = " & WC_Data.GetStringSQLValue(obj.ZipExt) & ", " &
                            "County = " & WC_Data.GetStringSQLValue(obj.County) & ", " &
                            "Country = " & WC_Data.GetStringSQLValue(obj.Country) & " Where ProfileID  in (Select ProfileID from Profile Where InheritAddressFrom = " & obj.ProfileId.ToString() & ")"

                ' Brings the "Default" ProfileAddress rows of those same direct inheritors into
                ' line with the Profile columns just set.
                lstr_SQL &= "; " &
                           "Update ProfileAddress Set " &
                           "Address1 = " & WC_Data.GetStringSQLValue(obj.Address1, 150) & ", " &
                           "Address2 = " & WC_Data.GetStringSQLValue(obj.Address2, 150) & ", " &
                           "City = " & WC_Data.GetStringSQLValue(obj.City, 100) & ", " &
                           "State = " & WC_Data.GetStringSQLValue(obj.State, 50) & ", " &
                           "Zip = " & WC_Data.GetStringSQLValue(obj.Zip, 50) & ", " &
                           "ZipExt = " & WC_Data.GetStringSQLValue(obj.ZipExt, 10) & ", " &
                           "County = " & WC_Data.GetStringSQLValue(obj.County, 75) & ", " &
                           "Country = " & WC_Data.GetStringSQLValue(obj.Country, 75) & ", " &
                           "DateChanged = " & WC_Data.GetDateSQLValueWithTime(obj.DateChanged) & " Where AddressType = " & WC_Data.GetStringSQLValue("Default") & " And ProfileID  in (Select ProfileID from Profile Where InheritAddressFrom = " & obj.ProfileId.ToString() & ")"

            End If


            ' Updates this profile's own "Default" ProfilePhone row and then those of its direct
            ' phone inheritors. Inheritors always receive the chosen number in WorkPhone, so if
            ' this profile's PhoneDefault is "home", their WorkPhone becomes its HomePhone.
            If obj.InheritPhoneFrom = 0 AndAlso obj.ProfileId > 0 Then
                lstr_SQL &= "; " &
                  "Update ProfilePhone Set " &
                  "Phone = " & WC_Data.GetStringSQLValue(lstrPhone, 50) & ", " &
                  "DateChanged = " & WC_Data.GetDateSQLValueWithTime(obj.DateChanged) & " Where PhoneType = " & WC_Data.GetStringSQLValue("Default") & " and ProfileID = " & obj.ProfileId.ToString()

                lstr_SQL &= "; " &
                            "Update Profile Set " &
                            "WorkPhone = " & WC_Data.GetStringSQLValue(lstrPhone) & " Where ProfileID  in (Select ProfileID from Profile Where InheritPhoneFrom = " & obj.ProfileId.ToString() & ")"

                lstr_SQL &= "; " &
                     "Update ProfilePhone Set " &
                     "Phone = " & WC_Data.GetStringSQLValue(lstrPhone, 50) & ", " &
                     "DateChanged = " & WC_Data.GetDateSQLValueWithTime(obj.DateChanged) & " Where PhoneType = " & WC_Data.GetStringSQLValue("Default") & " And ProfileID in (Select ProfileID from Profile Where InheritPhoneFrom = " & obj.ProfileId.ToString() & ")"

            End If
            ' Every statement built above runs in one ExecuteUpdateCommand call, inside the
            ' caller's transaction when one is given.
            Dim ldb_DataAccess = InitializeDataAccessLayer()
            If TransactionConnection IsNot Nothing Then
                ldb_DataAccess.ExecuteUpdateCommand(lstr_SQL, TransactionConnection, TransactionObject)
            Else
                ldb_DataAccess.ExecuteUpdateCommand(lstr_SQL)
            End If

            Dim adtManager As New WC_AuditManager
            adtManager.InitializeDataAccessLayer(ConnectionString)
            ' No audit is written for an offline process. Otherwise the user number is
            ' AuditUserNum when it is >= 0, so the default 0 is used as is, and the application
            ' user is used only for a negative value.
            If Not IsOfflineProcess AndAlso adtManager.MustAuditProfile Then
                adtManager.IsOfflineProcess = IsOfflineProcess
                adtManager.CreateAuditRecordsForDataObject(obj, WC_Audit.AuditActionTypeEnum.Update, "Profile", "ProfileID", obj.ProfileId, "", If(AuditUserNum >= 0, AuditUserNum, WC_ApplicationManager.ApplicationInstance.WC_UserNum), TransactionConnection, TransactionObject)
            End If

            ldb_DataAccess.Dispose()
        Catch lobj_Ex As Exception
            Throw lobj_Ex
        End Try

    End Sub

    ''' <summary>
    ''' Runs Update without a transaction pair; obj is changed in place, as in Update.
    ''' </summary>
    Public Sub UpdateProfile(Profile As WC_Profile)
        Update(Profile)
    End Sub

End Class
