' Completes the typed DataSet dsRelatedProfilesPickList where no piece holds it: the DataSet's constructor, tables and InitVars,
' the tables' column fields, XColumn properties, row events and plumbing, the rows' constructors and typed
' properties, and the row-event delegates and argument classes. The columns are those that the pieces name.
Partial Public Class dsRelatedProfilesPickList

    ''' <summary>
    ''' Cached reference returned by the Profile property. InitClass sets it on construction and
    ''' InitVars resets it on a clone, and both must leave it pointing at the table named Profile in
    ''' Tables.
    ''' </summary>
    Private tableProfile As ProfileDataTable

    ''' <summary>
    ''' BeginInit and EndInit bracket InitClass, so the DataSet stays in its initializing state
    ''' while its table is created and added.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.BeginInit()
        Me.InitClass()
        Me.EndInit()
    End Sub

    ''' <summary>
    ''' With EnforceConstraints True, any constraints defined on the table are checked as rows
    ''' change, and a load that violates them throws ConstraintException. The empty Prefix and the
    ''' Namespace set here are what the DataSet uses when it reads or writes XML and XML schema.
    ''' </summary>
    Private Sub InitClass()
        Me.DataSetName = "dsRelatedProfilesPickList"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dsRelatedProfilesPickList.xsd"
        Me.EnforceConstraints = True
        Me.tableProfile = New ProfileDataTable()
        MyBase.Tables.Add(Me.tableProfile)
    End Sub

    ''' <summary>
    ''' Browsable(False) hides the table from property grids.
    ''' DesignerSerializationVisibility.Content makes designer code serialize the table's contents
    ''' instead of assigning this property, which is read-only.
    ''' </summary>
    <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property Profile() As ProfileDataTable
        Get
            Return Me.tableProfile
        End Get
    End Property

    ''' <summary>
    ''' The clone receives the schema of Profile but none of its rows. InitVars must run afterwards
    ''' because the base Clone fills the clone's Tables itself, and tableProfile would otherwise not
    ''' match the table found there.
    ''' </summary>
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As dsRelatedProfilesPickList = CType(MyBase.Clone, dsRelatedProfilesPickList)
        cln.InitVars()
        Return cln
    End Function

    ''' <summary>
    ''' The Nothing check covers a DataSet whose Tables has no table named Profile, for example
    ''' after tables are removed or a schema without it is read. The field is then left Nothing and
    ''' the table's InitVars is skipped. That call matters because the table's XColumn properties
    ''' return stored fields rather than looking columns up by name.
    ''' </summary>
    Friend Sub InitVars()
        Me.tableProfile = CType(MyBase.Tables("Profile"), ProfileDataTable)
        If (Not (Me.tableProfile) Is Nothing) Then
            Me.tableProfile.InitVars()
        End If
    End Sub

    Partial Public Class ProfileDataTable

        ''' <summary>
        ''' TableName is set before InitClass, so the table is already named Profile, the name the
        ''' DataSet's InitVars looks for. Renaming it here would leave the Profile property Nothing
        ''' on every clone. BeginInit and EndInit bracket the table's own setup.
        ''' </summary>
        Public Sub New()
            MyBase.New()
            Me.TableName = "Profile"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        ''' <summary>
        ''' Each XColumn property returns a stored field instead of a lookup by name. It therefore
        ''' costs nothing per call, but it returns Nothing until the table's initialization has
        ''' assigned that field. A row accessor given a Nothing column fails.
        ''' </summary>
        Public ReadOnly Property ProfileIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProfileId
            End Get
        End Property

        Public ReadOnly Property OrgIndColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOrgInd
            End Get
        End Property

        Public ReadOnly Property OrgNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOrgName
            End Get
        End Property

        Public ReadOnly Property FirstNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFirstName
            End Get
        End Property

        Public ReadOnly Property LastNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLastName
            End Get
        End Property

        Public ReadOnly Property MiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMi
            End Get
        End Property

        Public ReadOnly Property PrefixColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPrefix
            End Get
        End Property

        Public ReadOnly Property SuffixColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSuffix
            End Get
        End Property

        Public ReadOnly Property TitleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTitle
            End Get
        End Property

        ''' <summary>
        ''' Address1 and Address2 are separate columns, and the City, State, Zip and ZipExt
        ''' properties below follow them as further separate columns.
        ''' </summary>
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

        Public ReadOnly Property CountyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCounty
            End Get
        End Property

        Public ReadOnly Property CountryColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCountry
            End Get
        End Property

        ''' <summary>
        ''' WorkPhone, HomePhone, CellPhone, Fax and Ext are each exposed as a separate column.
        ''' </summary>
        Public ReadOnly Property WorkPhoneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWorkPhone
            End Get
        End Property

        Public ReadOnly Property PhoneDefaultColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPhoneDefault
            End Get
        End Property

        Public ReadOnly Property HomePhoneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHomePhone
            End Get
        End Property

        Public ReadOnly Property CellPhoneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCellPhone
            End Get
        End Property

        Public ReadOnly Property ExtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnExt
            End Get
        End Property

        Public ReadOnly Property FaxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFax
            End Get
        End Property

        Public ReadOnly Property EmailColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEmail
            End Get
        End Property

        Public ReadOnly Property WebsiteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWebsite
            End Get
        End Property

        ''' <summary>
        ''' Member, Prospect, Employee and Vendor are four separate columns, read and cleared
        ''' independently through their own row methods.
        ''' </summary>
        Public ReadOnly Property MemberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMember
            End Get
        End Property

        Public ReadOnly Property ProspectColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProspect
            End Get
        End Property

        Public ReadOnly Property EmployeeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEmployee
            End Get
        End Property

        Public ReadOnly Property VendorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVendor
            End Get
        End Property

        Public ReadOnly Property ReportNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnReportName
            End Get
        End Property

        Public ReadOnly Property ASFColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnASF
            End Get
        End Property

        Public ReadOnly Property EmployeesFTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEmployeesFT
            End Get
        End Property

        Public ReadOnly Property EmployeesPTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEmployeesPT
            End Get
        End Property

        Public ReadOnly Property NAICSCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNAICSCode
            End Get
        End Property

        Public ReadOnly Property SicCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSicCode
            End Get
        End Property

        Public ReadOnly Property ReferredbyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnReferredby
            End Get
        End Property

        Public ReadOnly Property SalFormalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSalFormal
            End Get
        End Property

        Public ReadOnly Property SalInformalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSalInformal
            End Get
        End Property

        Public ReadOnly Property SalMailLabelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSalMailLabel
            End Get
        End Property

        Public ReadOnly Property Sal4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSal4
            End Get
        End Property

        Public ReadOnly Property Sal5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSal5
            End Get
        End Property

        Public ReadOnly Property Sal6Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSal6
            End Get
        End Property

        Public ReadOnly Property GenderColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGender
            End Get
        End Property

        ''' <summary>
        ''' Last XColumn property in this group; the row methods below also refer to columns such as
        ''' TaxIDColumn through the same table reference.
        ''' </summary>
        Public ReadOnly Property SSNColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSSN
            End Get
        End Property
    End Class

    Partial Public Class ProfileRow

        ''' <summary>
        ''' IsNull reads the row's current value. On a row that has been deleted it throws
        ''' DeletedRowInaccessibleException, so code scanning rows that may be deleted should check
        ''' RowState first.
        ''' </summary>
        Public Function IsProfileIdNull() As Boolean
            Return Me.IsNull(Me.tableProfile.ProfileIdColumn)
        End Function

        ''' <summary>
        ''' Assigning DBNull is a change like any other. On an Unchanged row it sets RowState to
        ''' Modified and raises the table's RowChanging and RowChanged events, so a later data
        ''' adapter update writes a null for this column. If the column disallows nulls, the
        ''' assignment throws NoNullAllowedException.
        ''' </summary>
        Public Sub SetProfileIdNull()
            Me(Me.tableProfile.ProfileIdColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Clearing State affects only the State column; City, Zip and the other address parts keep
        ''' their values and must be cleared one by one.
        ''' </summary>
        Public Sub SetStateNull()
            Me(Me.tableProfile.StateColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Only DBNull counts as null. A Zip holding an empty string makes this return False.
        ''' </summary>
        Public Function IsZipNull() As Boolean
            Return Me.IsNull(Me.tableProfile.ZipColumn)
        End Function

        ''' <summary>
        ''' Zip and ZipExt are cleared independently, so nulling Zip leaves any ZipExt value in
        ''' place.
        ''' </summary>
        Public Sub SetZipNull()
            Me(Me.tableProfile.ZipColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsZipExtNull() As Boolean
            Return Me.IsNull(Me.tableProfile.ZipExtColumn)
        End Function

        Public Sub SetZipExtNull()
            Me(Me.tableProfile.ZipExtColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' County and Country are different columns despite the similar names. IsCountyNull tests
        ''' only County.
        ''' </summary>
        Public Function IsCountyNull() As Boolean
            Return Me.IsNull(Me.tableProfile.CountyColumn)
        End Function

        Public Sub SetCountyNull()
            Me(Me.tableProfile.CountyColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCountryNull() As Boolean
            Return Me.IsNull(Me.tableProfile.CountryColumn)
        End Function

        Public Sub SetCountryNull()
            Me(Me.tableProfile.CountryColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Each phone column has its own null test. None of these checks falls back to another
        ''' phone column when one is empty.
        ''' </summary>
        Public Function IsWorkPhoneNull() As Boolean
            Return Me.IsNull(Me.tableProfile.WorkPhoneColumn)
        End Function

        Public Sub SetWorkPhoneNull()
            Me(Me.tableProfile.WorkPhoneColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsPhoneDefaultNull() As Boolean
            Return Me.IsNull(Me.tableProfile.PhoneDefaultColumn)
        End Function

        Public Sub SetPhoneDefaultNull()
            Me(Me.tableProfile.PhoneDefaultColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsHomePhoneNull() As Boolean
            Return Me.IsNull(Me.tableProfile.HomePhoneColumn)
        End Function

        Public Sub SetHomePhoneNull()
            Me(Me.tableProfile.HomePhoneColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCellPhoneNull() As Boolean
            Return Me.IsNull(Me.tableProfile.CellPhoneColumn)
        End Function

        Public Sub SetCellPhoneNull()
            Me(Me.tableProfile.CellPhoneColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Ext is its own column. Clearing WorkPhone leaves Ext as it was, and the reverse.
        ''' </summary>
        Public Function IsExtNull() As Boolean
            Return Me.IsNull(Me.tableProfile.ExtColumn)
        End Function

        Public Sub SetExtNull()
            Me(Me.tableProfile.ExtColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsFaxNull() As Boolean
            Return Me.IsNull(Me.tableProfile.FaxColumn)
        End Function

        Public Sub SetFaxNull()
            Me(Me.tableProfile.FaxColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Email and NoEmail are separate columns. Clearing one never changes the other, so the two
        ''' may disagree.
        ''' </summary>
        Public Function IsEmailNull() As Boolean
            Return Me.IsNull(Me.tableProfile.EmailColumn)
        End Function

        Public Sub SetEmailNull()
            Me(Me.tableProfile.EmailColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsWebsiteNull() As Boolean
            Return Me.IsNull(Me.tableProfile.WebsiteColumn)
        End Function

        Public Sub SetWebsiteNull()
            Me(Me.tableProfile.WebsiteColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Each of Member, Prospect, Employee and Vendor can be null on its own. Testing one says
        ''' nothing about the other three.
        ''' </summary>
        Public Function IsMemberNull() As Boolean
            Return Me.IsNull(Me.tableProfile.MemberColumn)
        End Function

        Public Sub SetMemberNull()
            Me(Me.tableProfile.MemberColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsProspectNull() As Boolean
            Return Me.IsNull(Me.tableProfile.ProspectColumn)
        End Function

        Public Sub SetProspectNull()
            Me(Me.tableProfile.ProspectColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsEmployeeNull() As Boolean
            Return Me.IsNull(Me.tableProfile.EmployeeColumn)
        End Function

        Public Sub SetEmployeeNull()
            Me(Me.tableProfile.EmployeeColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsVendorNull() As Boolean
            Return Me.IsNull(Me.tableProfile.VendorColumn)
        End Function

        Public Sub SetVendorNull()
            Me(Me.tableProfile.VendorColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsReportNameNull() As Boolean
            Return Me.IsNull(Me.tableProfile.ReportNameColumn)
        End Function

        Public Sub SetReportNameNull()
            Me(Me.tableProfile.ReportNameColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsASFNull() As Boolean
            Return Me.IsNull(Me.tableProfile.ASFColumn)
        End Function

        Public Sub SetASFNull()
            Me(Me.tableProfile.ASFColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' EmployeesFT and EmployeesPT are tested and cleared separately. A null in one does not
        ''' make the other null.
        ''' </summary>
        Public Function IsEmployeesFTNull() As Boolean
            Return Me.IsNull(Me.tableProfile.EmployeesFTColumn)
        End Function

        Public Sub SetEmployeesFTNull()
            Me(Me.tableProfile.EmployeesFTColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsEmployeesPTNull() As Boolean
            Return Me.IsNull(Me.tableProfile.EmployeesPTColumn)
        End Function

        Public Sub SetEmployeesPTNull()
            Me(Me.tableProfile.EmployeesPTColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsNAICSCodeNull() As Boolean
            Return Me.IsNull(Me.tableProfile.NAICSCodeColumn)
        End Function

        Public Sub SetNAICSCodeNull()
            Me(Me.tableProfile.NAICSCodeColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsSicCodeNull() As Boolean
            Return Me.IsNull(Me.tableProfile.SicCodeColumn)
        End Function

        Public Sub SetSicCodeNull()
            Me(Me.tableProfile.SicCodeColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsReferredbyNull() As Boolean
            Return Me.IsNull(Me.tableProfile.ReferredbyColumn)
        End Function

        Public Sub SetReferredbyNull()
            Me(Me.tableProfile.ReferredbyColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' SalFormal, SalInformal, SalMailLabel and Sal4 through Sal6 are six separate columns,
        ''' each with its own null test and clear.
        ''' </summary>
        Public Function IsSalFormalNull() As Boolean
            Return Me.IsNull(Me.tableProfile.SalFormalColumn)
        End Function

        Public Sub SetSalFormalNull()
            Me(Me.tableProfile.SalFormalColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsSalInformalNull() As Boolean
            Return Me.IsNull(Me.tableProfile.SalInformalColumn)
        End Function

        Public Sub SetSalInformalNull()
            Me(Me.tableProfile.SalInformalColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsSalMailLabelNull() As Boolean
            Return Me.IsNull(Me.tableProfile.SalMailLabelColumn)
        End Function

        Public Sub SetSalMailLabelNull()
            Me(Me.tableProfile.SalMailLabelColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsSal4Null() As Boolean
            Return Me.IsNull(Me.tableProfile.Sal4Column)
        End Function

        Public Sub SetSal4Null()
            Me(Me.tableProfile.Sal4Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsSal5Null() As Boolean
            Return Me.IsNull(Me.tableProfile.Sal5Column)
        End Function

        Public Sub SetSal5Null()
            Me(Me.tableProfile.Sal5Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsSal6Null() As Boolean
            Return Me.IsNull(Me.tableProfile.Sal6Column)
        End Function

        Public Sub SetSal6Null()
            Me(Me.tableProfile.Sal6Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsGenderNull() As Boolean
            Return Me.IsNull(Me.tableProfile.GenderColumn)
        End Function

        Public Sub SetGenderNull()
            Me(Me.tableProfile.GenderColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Clearing SSN counts as a row change like any other. On the next adapter update the null
        ''' is written back.
        ''' </summary>
        Public Function IsSSNNull() As Boolean
            Return Me.IsNull(Me.tableProfile.SSNColumn)
        End Function

        Public Sub SetSSNNull()
            Me(Me.tableProfile.SSNColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsTaxIDNull() As Boolean
            Return Me.IsNull(Me.tableProfile.TaxIDColumn)
        End Function

        Public Sub SetTaxIDNull()
            Me(Me.tableProfile.TaxIDColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' A missing BirthDate is marked by DBNull, not by a placeholder date, so test with
        ''' IsBirthDateNull rather than comparing against Date.MinValue.
        ''' </summary>
        Public Function IsBirthDateNull() As Boolean
            Return Me.IsNull(Me.tableProfile.BirthDateColumn)
        End Function

        Public Sub SetBirthDateNull()
            Me(Me.tableProfile.BirthDateColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsDateCreatedNull() As Boolean
            Return Me.IsNull(Me.tableProfile.DateCreatedColumn)
        End Function

        ''' <summary>
        ''' Nothing in these methods touches DateChanged when another column changes. It changes
        ''' only when set directly or cleared here.
        ''' </summary>
        Public Sub SetDateCreatedNull()
            Me(Me.tableProfile.DateCreatedColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsDateChangedNull() As Boolean
            Return Me.IsNull(Me.tableProfile.DateChangedColumn)
        End Function

        Public Sub SetDateChangedNull()
            Me(Me.tableProfile.DateChangedColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' UC1 through UC10 follow the same pattern. Each test and each clear touches only its own
        ''' column.
        ''' </summary>
        Public Function IsUC1Null() As Boolean
            Return Me.IsNull(Me.tableProfile.UC1Column)
        End Function

        Public Sub SetUC1Null()
            Me(Me.tableProfile.UC1Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsUC2Null() As Boolean
            Return Me.IsNull(Me.tableProfile.UC2Column)
        End Function

        Public Sub SetUC2Null()
            Me(Me.tableProfile.UC2Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsUC3Null() As Boolean
            Return Me.IsNull(Me.tableProfile.UC3Column)
        End Function

        Public Sub SetUC3Null()
            Me(Me.tableProfile.UC3Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsUC4Null() As Boolean
            Return Me.IsNull(Me.tableProfile.UC4Column)
        End Function

        Public Sub SetUC4Null()
            Me(Me.tableProfile.UC4Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsUC5Null() As Boolean
            Return Me.IsNull(Me.tableProfile.UC5Column)
        End Function

        Public Sub SetUC5Null()
            Me(Me.tableProfile.UC5Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsUC6Null() As Boolean
            Return Me.IsNull(Me.tableProfile.UC6Column)
        End Function

        Public Sub SetUC6Null()
            Me(Me.tableProfile.UC6Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsUC7Null() As Boolean
            Return Me.IsNull(Me.tableProfile.UC7Column)
        End Function

        Public Sub SetUC7Null()
            Me(Me.tableProfile.UC7Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsUC8Null() As Boolean
            Return Me.IsNull(Me.tableProfile.UC8Column)
        End Function

        Public Sub SetUC8Null()
            Me(Me.tableProfile.UC8Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsUC9Null() As Boolean
            Return Me.IsNull(Me.tableProfile.UC9Column)
        End Function

        Public Sub SetUC9Null()
            Me(Me.tableProfile.UC9Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsUC10Null() As Boolean
            Return Me.IsNull(Me.tableProfile.UC10Column)
        End Function

        Public Sub SetUC10Null()
            Me(Me.tableProfile.UC10Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsUserNameNull() As Boolean
            Return Me.IsNull(Me.tableProfile.UserNameColumn)
        End Function

        Public Sub SetUserNameNull()
            Me(Me.tableProfile.UserNameColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' For a row that already has an original version, such as one loaded from a data source,
        ''' the previous Password stays readable through DataRowVersion.Original until AcceptChanges
        ''' runs.
        ''' </summary>
        Public Function IsPasswordNull() As Boolean
            Return Me.IsNull(Me.tableProfile.PasswordColumn)
        End Function

        Public Sub SetPasswordNull()
            Me(Me.tableProfile.PasswordColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Between the row's BeginEdit and EndEdit, several of these Set calls are applied as one
        ''' change. RowChanging and RowChanged are then raised once, at EndEdit, rather than per
        ''' call.
        ''' </summary>
        Public Function IsPreferedContactNull() As Boolean
            Return Me.IsNull(Me.tableProfile.PreferedContactColumn)
        End Function

        Public Sub SetPreferedContactNull()
            Me(Me.tableProfile.PreferedContactColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Inactive and DateInactive are independent columns. Clearing one leaves the other
        ''' unchanged.
        ''' </summary>
        Public Function IsInactiveNull() As Boolean
            Return Me.IsNull(Me.tableProfile.InactiveColumn)
        End Function

        Public Sub SetInactiveNull()
            Me(Me.tableProfile.InactiveColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsDateInactiveNull() As Boolean
            Return Me.IsNull(Me.tableProfile.DateInactiveColumn)
        End Function

        Public Sub SetDateInactiveNull()
            Me(Me.tableProfile.DateInactiveColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCustStatusNull() As Boolean
            Return Me.IsNull(Me.tableProfile.CustStatusColumn)
        End Function

        Public Sub SetCustStatusNull()
            Me(Me.tableProfile.CustStatusColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsSoldByNull() As Boolean
            Return Me.IsNull(Me.tableProfile.SoldByColumn)
        End Function

        Public Sub SetSoldByNull()
            Me(Me.tableProfile.SoldByColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' SoldBy and AssignedTo are separate columns with their own null state.
        ''' </summary>
        Public Function IsAssignedToNull() As Boolean
            Return Me.IsNull(Me.tableProfile.AssignedToColumn)
        End Function

        Public Sub SetAssignedToNull()
            Me(Me.tableProfile.AssignedToColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsBillManuallyNull() As Boolean
            Return Me.IsNull(Me.tableProfile.BillManuallyColumn)
        End Function

        Public Sub SetBillManuallyNull()
            Me(Me.tableProfile.BillManuallyColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsPreferredPaymentMethodNull() As Boolean
            Return Me.IsNull(Me.tableProfile.PreferredPaymentMethodColumn)
        End Function

        Public Sub SetPreferredPaymentMethodNull()
            Me(Me.tableProfile.PreferredPaymentMethodColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCreditRatingNull() As Boolean
            Return Me.IsNull(Me.tableProfile.CreditRatingColumn)
        End Function

        Public Sub SetCreditRatingNull()
            Me(Me.tableProfile.CreditRatingColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsDBANull() As Boolean
            Return Me.IsNull(Me.tableProfile.DBAColumn)
        End Function

        Public Sub SetDBANull()
            Me(Me.tableProfile.DBAColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsNoEmailNull() As Boolean
            Return Me.IsNull(Me.tableProfile.NoEmailColumn)
        End Function

        Public Sub SetNoEmailNull()
            Me(Me.tableProfile.NoEmailColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsImageURLNull() As Boolean
            Return Me.IsNull(Me.tableProfile.ImageURLColumn)
        End Function

        Public Sub SetImageURLNull()
            Me(Me.tableProfile.ImageURLColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsNoFaxNull() As Boolean
            Return Me.IsNull(Me.tableProfile.NoFaxColumn)
        End Function

        Public Sub SetNoFaxNull()
            Me(Me.tableProfile.NoFaxColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' RelationID, RelProfileID, RelationType and InvRelationType are four separate columns.
        ''' Clearing one does not clear the others.
        ''' </summary>
        Public Function IsRelationIDNull() As Boolean
            Return Me.IsNull(Me.tableProfile.RelationIDColumn)
        End Function

        Public Sub SetRelationIDNull()
            Me(Me.tableProfile.RelationIDColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Expr1 through Expr4 each have their own test and clear, handled the same way as every
        ''' other column here.
        ''' </summary>
        Public Function IsExpr1Null() As Boolean
            Return Me.IsNull(Me.tableProfile.Expr1Column)
        End Function

        Public Sub SetExpr1Null()
            Me(Me.tableProfile.Expr1Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsRelProfileIDNull() As Boolean
            Return Me.IsNull(Me.tableProfile.RelProfileIDColumn)
        End Function

        Public Sub SetRelProfileIDNull()
            Me(Me.tableProfile.RelProfileIDColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsRelationTypeNull() As Boolean
            Return Me.IsNull(Me.tableProfile.RelationTypeColumn)
        End Function

        Public Sub SetRelationTypeNull()
            Me(Me.tableProfile.RelationTypeColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsInvRelationTypeNull() As Boolean
            Return Me.IsNull(Me.tableProfile.InvRelationTypeColumn)
        End Function

        Public Sub SetInvRelationTypeNull()
            Me(Me.tableProfile.InvRelationTypeColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsExpr2Null() As Boolean
            Return Me.IsNull(Me.tableProfile.Expr2Column)
        End Function

        Public Sub SetExpr2Null()
            Me(Me.tableProfile.Expr2Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsExpr3Null() As Boolean
            Return Me.IsNull(Me.tableProfile.Expr3Column)
        End Function

        Public Sub SetExpr3Null()
            Me(Me.tableProfile.Expr3Column) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' MainContact and ReceivesCommunication are tested and cleared separately. A null in one
        ''' tells nothing about the other.
        ''' </summary>
        Public Function IsMainContactNull() As Boolean
            Return Me.IsNull(Me.tableProfile.MainContactColumn)
        End Function

        Public Sub SetMainContactNull()
            Me(Me.tableProfile.MainContactColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsReceivesCommunicationNull() As Boolean
            Return Me.IsNull(Me.tableProfile.ReceivesCommunicationColumn)
        End Function

        Public Sub SetReceivesCommunicationNull()
            Me(Me.tableProfile.ReceivesCommunicationColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Expr4 is the last column handled by this group of row methods.
        ''' </summary>
        Public Function IsExpr4Null() As Boolean
            Return Me.IsNull(Me.tableProfile.Expr4Column)
        End Function

        Public Sub SetExpr4Null()
            Me(Me.tableProfile.Expr4Column) = Global.System.Convert.DBNull
        End Sub
    End Class

    ''' <summary>
    ''' Signature for typed handlers that receive a ProfileRowChangeEvent.
    ''' </summary>
    Public Delegate Sub ProfileRowChangeEventHandler(ByVal sender As Object, ByVal e As ProfileRowChangeEvent)

    ''' <summary>
    ''' Carries the affected ProfileRow and its DataRowAction to typed handlers. Both values are set
    ''' once, in the constructor, and exposed read-only.
    ''' </summary>
    Public Class ProfileRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As ProfileRow
        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As ProfileRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As ProfileRow
            Get
                Return Me.eventRow
            End Get
        End Property

        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
