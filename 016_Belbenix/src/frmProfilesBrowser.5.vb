Partial Public Class frmProfilesBrowser
    Inherits WC_WindowsForm

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        'Create a Column for colPassword
        Me.colPassword.Initialize("Password")

        'Create a Column for colPreferedContact
        Me.colPreferedContact.SortDirection = Xceed.Grid.SortDirection.None
        Me.colPreferedContact.Title = "PreferedContact"
        Me.colPreferedContact.VisibleIndex = 61
        Me.colPreferedContact.Initialize("PreferedContact")

        'Create a Column for colInactive
        Me.colInactive.SortDirection = Xceed.Grid.SortDirection.None
        Me.colInactive.Title = "Inactive"
        Me.colInactive.VisibleIndex = 62
        Me.colInactive.Initialize("Inactive")

        'Create a Column for colCustomers
        Me.colCustomers.SortDirection = Xceed.Grid.SortDirection.None
        Me.colCustomers.Title = "Customers"
        Me.colCustomers.VisibleIndex = 63
        Me.colCustomers.Initialize("Customers")

        'Create a Column for colDateInactive
        Me.colDateInactive.SortDirection = Xceed.Grid.SortDirection.None
        Me.colDateInactive.Title = "DateInactive"
        Me.colDateInactive.VisibleIndex = 64
        Me.colDateInactive.Initialize("DateInactive")

        'Create a Column for colCustStatus
        Me.colCustStatus.SortDirection = Xceed.Grid.SortDirection.None
        Me.colCustStatus.Title = "Profile Status"
        Me.colCustStatus.VisibleIndex = 65
        Me.colCustStatus.Width = 133
        Me.colCustStatus.Initialize("CustStatus")

        'Create a Column for colSoldBy
        Me.colSoldBy.SortDirection = Xceed.Grid.SortDirection.None
        Me.colSoldBy.Title = "SoldBy"
        Me.colSoldBy.VisibleIndex = 66
        Me.colSoldBy.Initialize("SoldBy")

        'Create a Column for colAssignedTo
        Me.colAssignedTo.SortDirection = Xceed.Grid.SortDirection.None
        Me.colAssignedTo.Title = "AssignedTo"
        Me.colAssignedTo.VisibleIndex = 67
        Me.colAssignedTo.Initialize("AssignedTo")

        'Create a Column for colBillManually
        Me.colBillManually.SortDirection = Xceed.Grid.SortDirection.None
        Me.colBillManually.Title = "BillManually"
        Me.colBillManually.VisibleIndex = 68
        Me.colBillManually.Initialize("BillManually")

        'Create a Column for colPreferredPaymentMethod
        Me.colPreferredPaymentMethod.SortDirection = Xceed.Grid.SortDirection.None
        Me.colPreferredPaymentMethod.Title = "PreferredPaymentMethod"
        Me.colPreferredPaymentMethod.VisibleIndex = 69
        Me.colPreferredPaymentMethod.Initialize("PreferredPaymentMethod")

        'Create a Column for colPreferredBillingMethod
        Me.colPreferredBillingMethod.SortDirection = Xceed.Grid.SortDirection.None
        Me.colPreferredBillingMethod.Title = "PreferredBillingMethod"
        Me.colPreferredBillingMethod.VisibleIndex = 69
        Me.colPreferredBillingMethod.Initialize("PreferredBillingMethod")

        'Create a Column for colCreditRating
        Me.colCreditRating.SortDirection = Xceed.Grid.SortDirection.None
        Me.colCreditRating.Title = "CreditRating"
        Me.colCreditRating.VisibleIndex = 70
        Me.colCreditRating.Initialize("CreditRating")

        'Create a Column for colDBA
        Me.colDBA.SortDirection = Xceed.Grid.SortDirection.None
        Me.colDBA.Title = "DBA"
        Me.colDBA.VisibleIndex = 71
        Me.colDBA.Initialize("DBA")

        'Create a Column for colNoEmail
        Me.colNoEmail.SortDirection = Xceed.Grid.SortDirection.None
        Me.colNoEmail.Title = "NoEmail"
        Me.colNoEmail.VisibleIndex = 72
        Me.colNoEmail.Initialize("NoEmail")

        'Create a Column for colImageURL
        Me.colImageURL.SortDirection = Xceed.Grid.SortDirection.None
        Me.colImageURL.Title = "ImageURL"
        Me.colImageURL.VisibleIndex = 73
        Me.colImageURL.Initialize("ImageURL")

        'Create a Column for colNoFax
        Me.colNoFax.SortDirection = Xceed.Grid.SortDirection.None
        Me.colNoFax.Title = "NoFax"
        Me.colNoFax.VisibleIndex = 74
        Me.colNoFax.Initialize("NoFax")

        'Create a Column for colAssignToUserNum
        Me.colAssignToUserNum.SortDirection = Xceed.Grid.SortDirection.None
        Me.colAssignToUserNum.Title = "AssignToUserNum"
        Me.colAssignToUserNum.VisibleIndex = 75
        Me.colAssignToUserNum.Initialize("AssignToUserNum")

        'Create a Column for colAssignedToUsername
        Me.colAssignedToUsername.SortDirection = Xceed.Grid.SortDirection.None
        Me.colAssignedToUsername.Title = "Assigned To"
        Me.colAssignedToUsername.VisibleIndex = 10
        Me.colAssignedToUsername.Width = 172
        Me.colAssignedToUsername.Initialize("AssignedToUsername")

        'Create a Column for colSoldByUserNum
        Me.colSoldByUserNum.SortDirection = Xceed.Grid.SortDirection.None
        Me.colSoldByUserNum.Title = "SoldByUserNum"
        Me.colSoldByUserNum.VisibleIndex = 75
        Me.colSoldByUserNum.Initialize("SoldByUserNum")

        'Create a Column for colSoldByUsername
        Me.colSoldByUsername.SortDirection = Xceed.Grid.SortDirection.None
        Me.colSoldByUsername.Title = "Sold By"
        Me.colSoldByUsername.VisibleIndex = 11
        Me.colSoldByUsername.Width = 184
        Me.colSoldByUsername.Initialize("SoldByUsername")

        'Create a Column for colProfileId
        Me.colProfileId.SortDirection = Xceed.Grid.SortDirection.None
        Me.colProfileId.Title = "Profile ID"
        Me.colProfileId.VisibleIndex = 76
        Me.colProfileId.Initialize("ProfileId")

        'Create a Column for Column4
        Me.Column4.SortDirection = Xceed.Grid.SortDirection.None
        Me.Column4.Title = "Main Profile Email"
        Me.Column4.VisibleIndex = 80
        Me.Column4.Width = 184
        Me.Column4.Initialize("MCEmail", GetType(String))

        'Create a Column for Column5
        Me.Column5.SortDirection = Xceed.Grid.SortDirection.None
        Me.Column5.Title = "Main Profile Home Phone"
        Me.Column5.VisibleIndex = 79
        Me.Column5.Width = 181
        Me.Column5.Initialize("MCHomePhone", GetType(String))

        'Create a Column for Column7
        Me.Column7.SortDirection = Xceed.Grid.SortDirection.None
        Me.Column7.Title = "Main Profile Work Phone"
        Me.Column7.VisibleIndex = 78
        Me.Column7.Width = 181
        Me.Column7.Initialize("Column7", GetType(String))

        'Create a Column for Column8
        Me.Column8.SortDirection = Xceed.Grid.SortDirection.None
        Me.Column8.Title = "Main Profile"
        Me.Column8.VisibleIndex = 77
        Me.Column8.Width = 291
        Me.Column8.Initialize("Column8", GetType(String))

        'Create a Column for colMainContactName
        Me.colMainContactName.SortDirection = Xceed.Grid.SortDirection.None
        Me.colMainContactName.Title = "Main Profile Name"
        Me.colMainContactName.VisibleIndex = 81
        Me.colMainContactName.Width = 202
        Me.colMainContactName.Initialize("MainContactName")

        'Create a Column for colMainContactWorkPhone
        Me.colMainContactWorkPhone.SortDirection = Xceed.Grid.SortDirection.None
        Me.colMainContactWorkPhone.Title = "Main Profile Work Phone"
        Me.colMainContactWorkPhone.VisibleIndex = 82
        Me.colMainContactWorkPhone.Width = 199
        Me.colMainContactWorkPhone.Initialize("MainContactWorkPhone")

        'Create a Column for colMainContactHomePhone
        Me.colMainContactHomePhone.SortDirection = Xceed.Grid.SortDirection.None
        Me.colMainContactHomePhone.Title = "Main Profile Home Phone"
        Me.colMainContactHomePhone.VisibleIndex = 83
        Me.colMainContactHomePhone.Width = 203
        Me.colMainContactHomePhone.Initialize("MainContactHomePhone")

        'Create a Column for colMainContactEmail
        Me.colMainContactEmail.SortDirection = Xceed.Grid.SortDirection.None
        Me.colMainContactEmail.Title = "Main Profile Email"
        Me.colMainContactEmail.VisibleIndex = 84
        Me.colMainContactEmail.Width = 215
        Me.colMainContactEmail.Initialize("MainContactEmail")

        'Create a Column for colNextContactDate
        Me.colNextContactDate.FormatSpecifier = "d"
        Me.colNextContactDate.SortDirection = Xceed.Grid.SortDirection.None
        Me.colNextContactDate.Title = "Next Contact Date"
        Me.colNextContactDate.VisibleIndex = 85
        Me.colNextContactDate.Width = 157
        Me.colNextContactDate.Initialize("NextContactDate")

        'Create a Column for colMainContactPrefix
        Me.colMainContactPrefix.Title = "Main Profile Prefix"
        Me.colMainContactPrefix.VisibleIndex = 86
        Me.colMainContactPrefix.Width = 133
        Me.colMainContactPrefix.Initialize("MainContactPrefix")

        'Create a Column for colMainContactFirstName
        Me.colMainContactFirstName.Title = "Main Profile First Name"
        Me.colMainContactFirstName.VisibleIndex = 87
        Me.colMainContactFirstName.Width = 169
        Me.colMainContactFirstName.Initialize("MainContactFirstName")

        'Create a Column for colMainContactMI
        Me.colMainContactMI.Title = "Main Profile MI"
        Me.colMainContactMI.VisibleIndex = 88
        Me.colMainContactMI.Width = 181
        Me.colMainContactMI.Initialize("MainContactMI")

        'Create a Column for colMainContactLastName
        Me.colMainContactLastName.Title = "Main Profile Last Name"
        Me.colMainContactLastName.VisibleIndex = 89
        Me.colMainContactLastName.Width = 154
        Me.colMainContactLastName.Initialize("MainContactLastName")

        'Create a Column for colMainContactSuffix
        Me.colMainContactSuffix.Title = "Main Profile Suffix"
        Me.colMainContactSuffix.VisibleIndex = 90
        Me.colMainContactSuffix.Width = 145
        Me.colMainContactSuffix.Initialize("MainContactSuffix")

        'Create a Column for colAnnualDues
        Me.colAnnualDues.FormatSpecifier = "c"
        Me.colAnnualDues.Title = "Annual Dues"
        Me.colAnnualDues.VisibleIndex = 91
        Me.colAnnualDues.Initialize("AnnualDues")

        'Create a Column for colMembershipLevelName
        Me.colMembershipLevelName.Title = "Membership Level"
        Me.colMembershipLevelName.VisibleIndex = 92
        Me.colMembershipLevelName.Width = 145
        Me.colMembershipLevelName.Initialize("MembershipLevelName")

        'Create a Column for colMemberSince
        Me.colMemberSince.FormatSpecifier = "d"
        Me.colMemberSince.Title = "Member Since"
        Me.colMemberSince.VisibleIndex = 93
        Me.colMemberSince.Width = 145
        Me.colMemberSince.Initialize("MemberSince")

        'Create a Column for colNumberOfUnits
        Me.colNumberOfUnits.Title = "NumberOfUnits"
        Me.colNumberOfUnits.VisibleIndex = 94
        Me.colNumberOfUnits.Width = 145
        Me.colNumberOfUnits.Initialize("NumberOfUnits")

        'Create a Column for colProfileType
        Me.colProfileType.Title = "ProfileTypeName"
        Me.colProfileType.VisibleIndex = 94
        Me.colProfileType.Width = 145
        Me.colProfileType.Initialize("ProfileTypeName")

        'Create a Column for colManagementCompany
        Me.colManagementCompany.Title = "ManagementCompany"
        Me.colManagementCompany.VisibleIndex = 95
        Me.colManagementCompany.Width = 145
        Me.colManagementCompany.Initialize("ManagementCompanyNames")

        'Create a Column for colOwner
        Me.colOwner.Title = "Owner"
        Me.colOwner.VisibleIndex = 96
        Me.colOwner.Width = 145
        Me.colOwner.Initialize("OwnerNames")

        'Create a Column for colRole
        Me.colRole.Title = "Role"
        Me.colRole.VisibleIndex = 97
        Me.colRole.Width = 145
        Me.colRole.Initialize("Role")

        'Create a Column for colPrimaryCategory
        Me.colPrimaryCategory.Title = "PrimaryCategory"
        Me.colPrimaryCategory.VisibleIndex = 98
        Me.colPrimaryCategory.Width = 145
        Me.colPrimaryCategory.Initialize("PrimaryCategory")

        'Create a Column for colListingLevel
        Me.colListingLevel.Title = "ListingLevel"
        Me.colListingLevel.VisibleIndex = 99
        Me.colListingLevel.Width = 145
        Me.colListingLevel.Initialize("ListingLevel")

        'Create a Column for colDetailListingLevel
        Me.colDetailListingLevel.Title = "DetailListingLevel"
        Me.colDetailListingLevel.VisibleIndex = 100
        Me.colDetailListingLevel.Width = 145
        Me.colDetailListingLevel.Initialize("DetailListingLevel")

        'Create a Column for colExternalID
        Me.colExternalID.Title = "ExternalID"
        Me.colExternalID.VisibleIndex = 101
        Me.colExternalID.Width = 145
        Me.colExternalID.Initialize("ExternalId")

        'Create a Column for colRelatedOrganization
        Me.colRelatedOrganization.Title = "RelatedOrganization"
        Me.colRelatedOrganization.VisibleIndex = 102
        Me.colRelatedOrganization.Width = 145
        Me.colRelatedOrganization.Initialize("RelatedOrganization")

        'Create a Column for colReceivesCommunication
        Me.colReceivesCommunication.Title = "ReceivesCommunication"
        Me.colReceivesCommunication.VisibleIndex = 103
        Me.colReceivesCommunication.Width = 145
        Me.colReceivesCommunication.Initialize("ReceivesCommunication")

        'Create a Column for colNonDuesBillings
        Me.colNonDuesBillings.FormatSpecifier = "c"
        Me.colNonDuesBillings.Title = "NonDuesBillings"
        Me.colNonDuesBillings.VisibleIndex = 104
        Me.colNonDuesBillings.Width = 145
        Me.colNonDuesBillings.Initialize("NonDuesBillings")

        'Create a Column for colDuesDatePaid
        Me.colDuesDatePaid.FormatSpecifier = "d"
        Me.colDuesDatePaid.Title = "DuesDatePaid"
        Me.colDuesDatePaid.VisibleIndex = 105
        Me.colDuesDatePaid.Width = 145
        Me.colDuesDatePaid.Initialize("DuesDatePaid")

        'Create a Column for colDuesAnchorMonth
        Me.colDuesAnchorMonth.Title = "DuesAnchorMonth"
        Me.colDuesAnchorMonth.VisibleIndex = 106
        Me.colDuesAnchorMonth.Width = 145
        Me.colDuesAnchorMonth.Initialize("DuesAnchorMonth")

        'Create a Column for colSumofAmountDue
        Me.colSumofAmountDue.FormatSpecifier = "c"
        Me.colSumofAmountDue.Title = "SumOfAmountDue"
        Me.colSumofAmountDue.VisibleIndex = 107
        Me.colSumofAmountDue.Width = 145
        Me.colSumofAmountDue.Initialize("SumOfAmountDue")

        'Create a Column for colLastEventAttended
        Me.colLastEventAttended.Title = "LastEventAttended"
        Me.colLastEventAttended.VisibleIndex = 108
        Me.colLastEventAttended.Width = 145
        Me.colLastEventAttended.Initialize("LastEventAttended")

        'Create a Column for colLastEventSignedUpfor
        Me.colLastEventSignedUpfor.Title = "LastEventSignedUpFor"
        Me.colLastEventSignedUpfor.VisibleIndex = 109
        Me.colLastEventSignedUpfor.Width = 145
        Me.colLastEventSignedUpfor.Initialize("LastEventSignedUpFor")

        'Create a Column for colEventsPast12Months
        Me.colEventsPast12Months.Title = "EventsPast12Months"
        Me.colEventsPast12Months.VisibleIndex = 110
        Me.colEventsPast12Months.Width = 145
        Me.colEventsPast12Months.Initialize("EventsPast12Months")

        'Create a Column for colReferralsPast12Months
        Me.colReferralsPast12Months.Title = "ReferralsPast12Months"
        Me.colReferralsPast12Months.VisibleIndex = 110
        Me.colReferralsPast12Months.Width = 145
        Me.colReferralsPast12Months.Initialize("ReferralsPast12Months")

        'Create a Column for colLastLoginDate
        Me.colNextContactDate.FormatSpecifier = "d"
        Me.colLastLoginDate.Title = "LastLoginDate"
        Me.colLastLoginDate.VisibleIndex = 112
        Me.colLastLoginDate.Width = 145
        Me.colLastLoginDate.Initialize("LastLoginDate")

        'Create a Column for colLastContactDate
        Me.colNextContactDate.FormatSpecifier = "d"
        Me.colLastContactDate.Title = "LastContactDate"
        Me.colLastContactDate.VisibleIndex = 113
        Me.colLastContactDate.Width = 145
        Me.colLastContactDate.Initialize("LastContactDate")

        'Create a Column for colLastContactType
        Me.colLastContactType.Title = "LastContactType"
        Me.colLastContactType.VisibleIndex = 114
        Me.colLastContactType.Width = 145
        Me.colLastContactType.Initialize("LastContactType")

        'Create a Column for colContactsPast12Months
        Me.colContactsPast12Months.Title = "ContactsPast12Months"
        Me.colContactsPast12Months.VisibleIndex = 115
        Me.colContactsPast12Months.Width = 145
        Me.colContactsPast12Months.Initialize("ContactsPast12Months")

        'ContextMenu1
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.MenuItem2, Me.MenuItem7, Me.MenuItem8, Me.MenuItem17, Me.MenuItem16, Me.MenuItem9, Me.MenuItem10, Me.MenuItem6, Me.MenuItem3, Me.MenuItem20, Me.MenuItem21, Me.MenuItem22, Me.MenuItem24, Me.MenuItem23, Me.MenuItem25, Me.MenuItem4, Me.MenuItem19, Me.MenuItem18, Me.MenuItem12, Me.MenuItem15, Me.MenuItem14})

        'Me.MenuItem1
        Me.MenuItem1.Index = 0
        Me.MenuItem1.Text = "Select All"

        'Me.MenuItem2
        Me.MenuItem2.Index = 1
        Me.MenuItem2.Text = "Remove Selected Profile(s)"

        'Me.MenuItem7
        Me.MenuItem7.Index = 2
        Me.MenuItem7.Text = "-"

        'Me.MenuItem8
        Me.MenuItem8.Index = 3
        Me.MenuItem8.Text = "Email Selected Profiles"

        'Me.MenuItem17
        Me.MenuItem17.Index = 4
        Me.MenuItem17.Text = "Email Selected Profiles And Their Main Contact"

        'Me.MenuItem16
        Me.MenuItem16.Index = 5
        Me.MenuItem16.Text = "Email Selected Profiles And Any Related Profiles Set To Receive Communication"

        'Me.MenuItem9
        Me.MenuItem9.Index = 6
        Me.MenuItem9.Text = "Email Any Selected Individuals And The Main Profiles Of Any Selected Organizations"

        'Me.MenuItem10
        Me.MenuItem10.Index = 7
        Me.MenuItem10.Text = "Email Any Selected Individuals And All Related Profiles Of Any Selected Organizations That Receive Communication"

        'Me.MenuItem6
        Me.MenuItem6.Index = 8
        Me.MenuItem6.Text = "-"

        'Me.MenuItem3
        Me.MenuItem3.Index = 9
        Me.MenuItem3.Text = "Add Affiliation Code to Selected Profiles"

        'Me.MenuItem20
        Me.MenuItem20.Index = 10
        Me.MenuItem20.Text = "Remove Affiliation Code from Selected Profiles"

        'Me.MenuItem21
        Me.MenuItem21.Index = 11
        Me.MenuItem21.Text = "-"

        'Me.MenuItem22
        Me.MenuItem22.Index = 12
        Me.MenuItem22.Text = "Assign Selected Members to Membership Level"

        'Me.MenuItem24
        Me.MenuItem24.Index = 13
        Me.MenuItem24.Text = "Create Member Activity for Selected Members"

        'Me.MenuItem23
        Me.MenuItem23.Index = 14
        Me.MenuItem23.Text = "Assign Selected Profiles to User"

        'Me.MenuItem25
        Me.MenuItem25.Index = 15
        Me.MenuItem25.Text = "Set Profile Status"

        'Me.MenuItem4
        Me.MenuItem4.Index = 16
        Me.MenuItem4.Text = "-"

        'Me.MenuItem19
        Me.MenuItem19.Index = 17
        Me.MenuItem19.Text = "Create Tasks For Selected Profiles"

        'Me.MenuItem18
        Me.MenuItem18.Index = 18
        Me.MenuItem18.Text = "-"

        'Me.MenuItem12
        Me.MenuItem12.Index = 19
        Me.MenuItem12.Text = "Create Referral For Selected Profiles"

        'Me.MenuItem15
        Me.MenuItem15.Index = 20
        Me.MenuItem15.Text = "-"

        'Me.MenuItem14
        Me.MenuItem14.Index = 21
        Me.MenuItem14.Text = "View Task/Project Status Board"

        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2OrgInd)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2OrgName)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2FirstName)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2LastName)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Mi)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Prefix)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Suffix)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Title)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Address1)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Address2)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2City)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2State)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Zip)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2ZipExt)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2County)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Country)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2WorkPhone)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2PhoneDefault)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2HomePhone)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2CellPhone)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Ext)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Fax)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Email)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Website)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Member)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Prospect)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Employee)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Vendor)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2ReportName)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2ASF)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2EmployeesFT)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2EmployeesPT)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2NAICSCode)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2SicCode)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Referredby)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2SalFormal)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2SalInformal)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2SalMailLabel)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Sal4)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Sal5)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Sal6)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Gender)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2SSN)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2TaxID)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2BirthDate)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2DateCreated)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2DateChanged)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2UC1)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2UC2)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2UC3)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2UC4)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2UC5)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2UC6)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2UC7)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2UC8)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2UC9)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2UC10)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2UserName)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Password)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2PreferedContact)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Inactive)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Customers)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2DateInactive)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2CustStatus)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2SoldBy)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2AssignedTo)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2BillManually)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2PreferredPaymentMethod)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2PreferredBillingMethod)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2CreditRating)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2DBA)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2NoEmail)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2ImageURL)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2NoFax)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2AssignToUserNum)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2AssignedToUsername)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2SoldByUserNum)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2SoldByUsername)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2ProfileId)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column4)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column5)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column7)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column8)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2MainContactName)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2MainContactWorkPhone)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2MainContactHomePhone)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2MainContactEmail)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2NextContactDate)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2MainContactPrefix)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2MainContactFirstName)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2MainContactMI)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2MainContactLastName)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2MainContactSuffix)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2AnnualDues)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2MembershipLevelName)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2MemberSince)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2NumberOfUnits)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2ProfileType)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2ManagementCompany)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Owner)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Role)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2PrimaryCategory)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2ListingLevel)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2DetailListingLevel)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2ExternalID)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2RelatedOrganization)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2ReceivesCommunication)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2NonDuesBillings)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2DuesDatePaid)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2DuesAnchorMonth)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2SumofAmountDue)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2LastEventAttended)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2LastEventSignedUpfor)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2EventsPast12Months)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2ReferralsPast12Months)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2LastLoginDate)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2LastContactDate)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2LastContactType)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2ContactsPast12Months)
        Me.celldataRowTemplate2OrgInd.Initialize("OrgInd")
        Me.celldataRowTemplate2OrgName.Initialize("OrgName")
        Me.celldataRowTemplate2FirstName.Initialize("FirstName")
        Me.celldataRowTemplate2LastName.Initialize("LastName")
        Me.celldataRowTemplate2Mi.Initialize("Mi")
        Me.celldataRowTemplate2Prefix.Initialize("Prefix")
        Me.celldataRowTemplate2Suffix.Initialize("Suffix")
        Me.celldataRowTemplate2Title.Initialize("Title")
        Me.celldataRowTemplate2Address1.Initialize("Address1")
        Me.celldataRowTemplate2Address2.Initialize("Address2")
        Me.celldataRowTemplate2City.Initialize("City")
        Me.celldataRowTemplate2State.Initialize("State")
        Me.celldataRowTemplate2Zip.Initialize("Zip")
        Me.celldataRowTemplate2ZipExt.Initialize("ZipExt")
        Me.celldataRowTemplate2County.Initialize("County")
        Me.celldataRowTemplate2Country.Initialize("Country")
        Me.celldataRowTemplate2WorkPhone.Initialize("WorkPhone")
        Me.celldataRowTemplate2PhoneDefault.Initialize("PhoneDefault")
        Me.celldataRowTemplate2HomePhone.Initialize("HomePhone")
        Me.celldataRowTemplate2CellPhone.Initialize("CellPhone")
        Me.celldataRowTemplate2Ext.Initialize("Ext")
        Me.celldataRowTemplate2Fax.Initialize("Fax")
        Me.celldataRowTemplate2Email.Initialize("Email")
        Me.celldataRowTemplate2Website.Initialize("Website")
        Me.celldataRowTemplate2Member.Initialize("Member")
        Me.celldataRowTemplate2Prospect.Initialize("Prospect")
        Me.celldataRowTemplate2Employee.Initialize("Employee")
        Me.celldataRowTemplate2Vendor.Initialize("Vendor")
        Me.celldataRowTemplate2ReportName.Initialize("ReportName")
        Me.celldataRowTemplate2ASF.ForeColor = System.Drawing.Color.Blue
        Me.celldataRowTemplate2ASF.Initialize("ASF")
        Me.celldataRowTemplate2EmployeesFT.Initialize("EmployeesFT")
        Me.celldataRowTemplate2EmployeesPT.Initialize("EmployeesPT")
        Me.celldataRowTemplate2NAICSCode.Initialize("NAICSCode")
        Me.celldataRowTemplate2SicCode.Initialize("SicCode")
        Me.celldataRowTemplate2Referredby.Initialize("Referredby")
        Me.celldataRowTemplate2SalFormal.Initialize("SalFormal")
        Me.celldataRowTemplate2SalInformal.Initialize("SalInformal")
        Me.celldataRowTemplate2SalMailLabel.Initialize("SalMailLabel")
        Me.celldataRowTemplate2Sal4.Initialize("Sal4")
        Me.celldataRowTemplate2Sal5.Initialize("Sal5")
        Me.celldataRowTemplate2Sal6.Initialize("Sal6")
        Me.celldataRowTemplate2Gender.Initialize("Gender")
        Me.celldataRowTemplate2SSN.Initialize("SSN")
        Me.celldataRowTemplate2TaxID.Initialize("TaxID")
        Me.celldataRowTemplate2BirthDate.Initialize("BirthDate")
        Me.celldataRowTemplate2DateCreated.Initialize("DateCreated")
        Me.celldataRowTemplate2DateChanged.Initialize("DateChanged")
        Me.celldataRowTemplate2UC1.Initialize("UC1")
        Me.celldataRowTemplate2UC2.Initialize("UC2")
        Me.celldataRowTemplate2UC3.Initialize("UC3")
        Me.celldataRowTemplate2UC4.Initialize("UC4")
        Me.celldataRowTemplate2UC5.Initialize("UC5")
        Me.celldataRowTemplate2UC6.Initialize("UC6")
        Me.celldataRowTemplate2UC7.Initialize("UC7")
        Me.celldataRowTemplate2UC8.Initialize("UC8")
        Me.celldataRowTemplate2UC9.Initialize("UC9")
        Me.celldataRowTemplate2UC10.Initialize("UC10")
        Me.celldataRowTemplate2UserName.Initialize("UserName")
        Me.celldataRowTemplate2Password.Initialize("Password")
        Me.celldataRowTemplate2PreferedContact.Initialize("PreferedContact")
        Me.celldataRowTemplate2Inactive.Initialize("Inactive")
        Me.celldataRowTemplate2Customers.Initialize("Customers")
        Me.celldataRowTemplate2DateInactive.Initialize("DateInactive")
        Me.celldataRowTemplate2CustStatus.Initialize("CustStatus")
        Me.celldataRowTemplate2SoldBy.Initialize("SoldBy")
        Me.celldataRowTemplate2AssignedTo.Initialize("AssignedTo")
        Me.celldataRowTemplate2BillManually.Initialize("BillManually")
        Me.celldataRowTemplate2PreferredPaymentMethod.Initialize("PreferredPaymentMethod")
        Me.celldataRowTemplate2PreferredBillingMethod.Initialize("PreferredBillingMethod")
        Me.celldataRowTemplate2CreditRating.Initialize("CreditRating")
        Me.celldataRowTemplate2DBA.Initialize("DBA")
        Me.celldataRowTemplate2NoEmail.Initialize("NoEmail")
        Me.celldataRowTemplate2ImageURL.Initialize("ImageURL")
        Me.celldataRowTemplate2NoFax.Initialize("NoFax")
        Me.celldataRowTemplate2AssignToUserNum.Initialize("AssignToUserNum")
        Me.celldataRowTemplate2AssignedToUsername.Initialize("AssignedToUsername")
        Me.celldataRowTemplate2SoldByUserNum.Initialize("SoldByUserNum")
        Me.celldataRowTemplate2SoldByUsername.Initialize("SoldByUsername")
        Me.celldataRowTemplate2ProfileId.Initialize("ProfileId")
        Me.celldataRowTemplate2Column4.Initialize("MCEmail")
        Me.celldataRowTemplate2Column5.Initialize("MCHomePhone")
        Me.celldataRowTemplate2Column7.Initialize("Column7")
        Me.celldataRowTemplate2Column8.Initialize("Column8")
        Me.celldataRowTemplate2MainContactName.Initialize("MainContactName")
        Me.celldataRowTemplate2MainContactWorkPhone.Initialize("MainContactWorkPhone")
        Me.celldataRowTemplate2MainContactHomePhone.Initialize("MainContactHomePhone")
        Me.celldataRowTemplate2MainContactEmail.Initialize("MainContactEmail")
        Me.celldataRowTemplate2NextContactDate.Initialize("NextContactDate")
        Me.celldataRowTemplate2MainContactPrefix.Initialize("MainContactPrefix")
        Me.celldataRowTemplate2MainContactFirstName.Initialize("MainContactFirstName")
        Me.celldataRowTemplate2MainContactMI.Initialize("MainContactMI")
        Me.celldataRowTemplate2MainContactLastName.Initialize("MainContactLastName")
        Me.celldataRowTemplate2MainContactSuffix.Initialize("MainContactSuffix")
        Me.celldataRowTemplate2AnnualDues.Initialize("AnnualDues")
        Me.celldataRowTemplate2MembershipLevelName.Initialize("MembershipLevelName")
        Me.celldataRowTemplate2MemberSince.Initialize("MemberSince")
        Me.celldataRowTemplate2NumberOfUnits.Initialize("NumberOfUnits")
        Me.celldataRowTemplate2ProfileType.Initialize("ProfileType")
        Me.celldataRowTemplate2ManagementCompany.Initialize("ManagementCompanyNames")
        Me.celldataRowTemplate2Owner.Initialize("OwnerNames")
        Me.celldataRowTemplate2Role.Initialize("Role")
        Me.celldataRowTemplate2PrimaryCategory.Initialize("PrimaryCategory")
        Me.celldataRowTemplate2ListingLevel.Initialize("ListingLevel")
        Me.celldataRowTemplate2DetailListingLevel.Initialize("DetailListingLevel")
        Me.celldataRowTemplate2ExternalID.Initialize("ExternalId")
        Me.celldataRowTemplate2RelatedOrganization.Initialize("RelatedOrganization")
        Me.celldataRowTemplate2ReceivesCommunication.Initialize("ReceivesCommunication")
        Me.celldataRowTemplate2NonDuesBillings.Initialize("NonDuesBillings")
        Me.celldataRowTemplate2DuesDatePaid.Initialize("DuesDatePaid")
        Me.celldataRowTemplate2DuesAnchorMonth.Initialize("DuesAnchorMonth")
        Me.celldataRowTemplate2SumofAmountDue.Initialize("SumOfAmountDue")
        Me.celldataRowTemplate2LastEventAttended.Initialize("LastEventAttended")
        Me.celldataRowTemplate2LastEventSignedUpfor.Initialize("LastEventSignedUpFor")
        Me.celldataRowTemplate2EventsPast12Months.Initialize("EventsPast12Months")
        Me.celldataRowTemplate2ReferralsPast12Months.Initialize("ReferralsPast12Months")
        Me.celldataRowTemplate2LastLoginDate.Initialize("LastLoginDate")
        Me.celldataRowTemplate2LastContactDate.Initialize("LastContactDate")
        Me.celldataRowTemplate2LastContactType.Initialize("LastContactType")
        Me.celldataRowTemplate2ContactsPast12Months.Initialize("ContactsPast12Months")
        '
        'DsProfileSelector1
        '
        Me.DsProfileSelector1.DataSetName = "dsProfileSelector"
        Me.DsProfileSelector1.EnforceConstraints = False
        Me.DsProfileSelector1.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DsProfileSelector1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        'GroupByRow1
        '
        Me.GroupByRow1.BackColor = System.Drawing.SystemColors.Control
        'ColumnManagerRow2
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2OrgInd)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2OrgName)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2FirstName)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2LastName)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Mi)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Prefix)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Suffix)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Title)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Address1)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Address2)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2City)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2State)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Zip)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2ZipExt)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2County)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Country)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2WorkPhone)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2PhoneDefault)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2HomePhone)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2CellPhone)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Ext)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Fax)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Email)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Website)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Member)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Prospect)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Employee)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Vendor)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2ReportName)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2ASF)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2EmployeesFT)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2EmployeesPT)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2NAICSCode)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2SicCode)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Referredby)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2SalFormal)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2SalInformal)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2SalMailLabel)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Sal4)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Sal5)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Sal6)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Gender)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2SSN)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2TaxID)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2BirthDate)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2DateCreated)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2DateChanged)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2UC1)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2UC2)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2UC3)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2UC4)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2UC5)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2UC6)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2UC7)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2UC8)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2UC9)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2UC10)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2UserName)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Password)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2PreferedContact)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Inactive)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Customers)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2DateInactive)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2CustStatus)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2SoldBy)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2AssignedTo)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2BillManually)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2PreferredPaymentMethod)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2PreferredBillingMethod)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2CreditRating)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2DBA)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2NoEmail)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2ImageURL)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2NoFax)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2AssignToUserNum)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2AssignedToUsername)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2SoldByUserNum)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2SoldByUsername)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2ProfileId)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Column4)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Column5)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Column7)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Column8)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2MainContactName)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2MainContactWorkPhone)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2MainContactHomePhone)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2MainContactEmail)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2NextContactDate)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2MainContactPrefix)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2MainContactFirstName)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2MainContactMI)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2MainContactLastName)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2MainContactSuffix)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2AnnualDues)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2MembershipLevelName)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2MemberSince)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2NumberOfUnits)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2ProfileType)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2ManagementCompany)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Owner)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Role)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2PrimaryCategory)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2ListingLevel)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2DetailListingLevel)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2ExternalID)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2RelatedOrganization)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2ReceivesCommunication)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2NonDuesBillings)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2DuesDatePaid)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2DuesAnchorMonth)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2SumofAmountDue)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2LastEventAttended)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2LastEventSignedUpfor)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2EventsPast12Months)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2ReferralsPast12Months)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2LastLoginDate)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2LastContactDate)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2LastContactType)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2ContactsPast12Months)
        Me.cellColumnManagerRow2OrgInd.Initialize("OrgInd")
        Me.cellColumnManagerRow2OrgName.Initialize("OrgName")
        Me.cellColumnManagerRow2FirstName.Initialize("FirstName")
        Me.cellColumnManagerRow2LastName.Initialize("LastName")
        Me.cellColumnManagerRow2Mi.Initialize("Mi")
        Me.cellColumnManagerRow2Prefix.Initialize("Prefix")
        Me.cellColumnManagerRow2Suffix.Initialize("Suffix")
        Me.cellColumnManagerRow2Title.Initialize("Title")
        Me.cellColumnManagerRow2Address1.Initialize("Address1")
        Me.cellColumnManagerRow2Address2.Initialize("Address2")
        Me.cellColumnManagerRow2City.Initialize("City")
        Me.cellColumnManagerRow2State.Initialize("State")
        Me.cellColumnManagerRow2Zip.Initialize("Zip")
        Me.cellColumnManagerRow2ZipExt.Initialize("ZipExt")
        Me.cellColumnManagerRow2County.Initialize("County")
        Me.cellColumnManagerRow2Country.Initialize("Country")
        Me.cellColumnManagerRow2WorkPhone.Initialize("WorkPhone")
        Me.cellColumnManagerRow2PhoneDefault.Initialize("PhoneDefault")
        Me.cellColumnManagerRow2HomePhone.Initialize("HomePhone")
        Me.cellColumnManagerRow2CellPhone.Initialize("CellPhone")
        Me.cellColumnManagerRow2Ext.Initialize("Ext")
        Me.cellColumnManagerRow2Fax.Initialize("Fax")
        Me.cellColumnManagerRow2Email.Initialize("Email")
        Me.cellColumnManagerRow2Website.Initialize("Website")
        Me.cellColumnManagerRow2Member.Initialize("Member")
        Me.cellColumnManagerRow2Prospect.Initialize("Prospect")
        Me.cellColumnManagerRow2Employee.Initialize("Employee")
        Me.cellColumnManagerRow2Vendor.Initialize("Vendor")
        Me.cellColumnManagerRow2ReportName.Initialize("ReportName")
        Me.cellColumnManagerRow2ASF.Initialize("ASF")
        Me.cellColumnManagerRow2EmployeesFT.Initialize("EmployeesFT")
        Me.cellColumnManagerRow2EmployeesPT.Initialize("EmployeesPT")
        Me.cellColumnManagerRow2NAICSCode.Initialize("NAICSCode")
        Me.cellColumnManagerRow2SicCode.Initialize("SicCode")
        Me.cellColumnManagerRow2Referredby.Initialize("Referredby")
        Me.cellColumnManagerRow2SalFormal.Initialize("SalFormal")
        Me.cellColumnManagerRow2SalInformal.Initialize("SalInformal")
        Me.cellColumnManagerRow2SalMailLabel.Initialize("SalMailLabel")
        Me.cellColumnManagerRow2Sal4.Initialize("Sal4")
        Me.cellColumnManagerRow2Sal5.Initialize("Sal5")
        Me.cellColumnManagerRow2Sal6.Initialize("Sal6")
        Me.cellColumnManagerRow2Gender.Initialize("Gender")
        Me.cellColumnManagerRow2SSN.Initialize("SSN")
        Me.cellColumnManagerRow2TaxID.Initialize("TaxID")
        Me.cellColumnManagerRow2BirthDate.Initialize("BirthDate")
        Me.cellColumnManagerRow2DateCreated.Initialize("DateCreated")
        Me.cellColumnManagerRow2DateChanged.Initialize("DateChanged")
        Me.cellColumnManagerRow2UC1.Initialize("UC1")
        Me.cellColumnManagerRow2UC2.Initialize("UC2")
        Me.cellColumnManagerRow2UC3.Initialize("UC3")
        Me.cellColumnManagerRow2UC4.Initialize("UC4")
        Me.cellColumnManagerRow2UC5.Initialize("UC5")
        Me.cellColumnManagerRow2UC6.Initialize("UC6")
        Me.cellColumnManagerRow2UC7.Initialize("UC7")
        Me.cellColumnManagerRow2UC8.Initialize("UC8")
        Me.cellColumnManagerRow2UC9.Initialize("UC9")
        Me.cellColumnManagerRow2UC10.Initialize("UC10")
    End Sub

End Class
