' Describes one mapped spreadsheet column: which enumerated field it stands for, the sheet and
' column names, the value held for it, and a table hint and description taken from that field's
' attribute. Setting ExcelColumn fills the hint and description by reading the
' WC_ExcelDataGroupAttribute on the chosen enum member through reflection. Every property setter
' stores its backing field and then passes its own name to the base class's OnPropertyChanged. The
' two-argument constructor goes through that setter and can also preset the sheet and column
' names, while the one-argument constructor writes the field directly.
Imports WelviNo

Public Class WC_ExcelDataMap

    Inherits WC_DataStructureBase

    ''' <summary>
    ''' Fields a spreadsheet column can map to, numbered 0 to 100 with no gaps. Every member carries
    ''' the group "Profile" and a description, which the ExcelColumn setter copies into
    ''' BelbenixTableHint and Description. Member names matter as well, because the two-argument
    ''' constructor uses them as default column names.
    ''' </summary>
    Public Enum ExcelColumnEnum
        <WC_ExcelDataGroupAttribute("Profile", "Identifier used to uniquely identify Profiles")>
        ProfileID = 0

        <WC_ExcelDataGroupAttribute("Profile", "Name of the Organization")>
        OrgName = 1

        <WC_ExcelDataGroupAttribute("Profile", "Address line 1 of the organization")>
        Address1 = 2

        <WC_ExcelDataGroupAttribute("Profile", "Address line 2 of the organization")>
        Address2 = 3

        <WC_ExcelDataGroupAttribute("Profile", "City of the organization address")>
        City = 4

        <WC_ExcelDataGroupAttribute("Profile", "State of the organization address")>
        State = 5

        <WC_ExcelDataGroupAttribute("Profile", "Zip code of the organization address")>
        Zip = 6

        <WC_ExcelDataGroupAttribute("Profile", "Country of the organization address")>
        Country = 7

        ''' <summary>
        ''' BillAddress1 through BillCountry here and BillingAddress1, BillingCity, BillingState,
        ''' BillingZip and BillingCountry further down are distinct members with their own numbers.
        ''' Each therefore yields its own default column name, such as "BillAddress1" versus
        ''' "BillingAddress1".
        ''' </summary>
        <WC_ExcelDataGroupAttribute("Profile", "Billing address line 1 of the organization")>
        BillAddress1 = 8

        <WC_ExcelDataGroupAttribute("Profile", "Billing address line 2 of the organization")>
        BillAddress2 = 9

        <WC_ExcelDataGroupAttribute("Profile", "Billing city of the organization address")>
        BillCity = 10

        <WC_ExcelDataGroupAttribute("Profile", "Billing state of the organization address")>
        BillState = 11

        <WC_ExcelDataGroupAttribute("Profile", "Billing zip code of the organization address")>
        BillZip = 12

        <WC_ExcelDataGroupAttribute("Profile", "Country of the organization billing address")>
        BillCountry = 13

        <WC_ExcelDataGroupAttribute("Profile", "Work phone number")>
        WorkPhone = 14

        <WC_ExcelDataGroupAttribute("Profile", "Home phone number")>
        HomePhone = 15

        <WC_ExcelDataGroupAttribute("Profile", "Fax number")>
        FaxNumber = 16

        <WC_ExcelDataGroupAttribute("Profile", "Email address")>
        Email = 17

        <WC_ExcelDataGroupAttribute("Profile", "Website URL")>
        Website = 18

        <WC_ExcelDataGroupAttribute("Profile", "True/false setting. True sets the profile as inactive")>
        Inactive = 19

        ''' <summary>
        ''' Employees_FullTime and Employees_PartTime here and EmployeesFT and EmployeesPT, with
        ''' values 74 and 75, are likewise separate members with separate default column names.
        ''' </summary>
        <WC_ExcelDataGroupAttribute("Profile", "Number of full time employees")>
        Employees_FullTime = 20

        <WC_ExcelDataGroupAttribute("Profile", "Number of part time employees")>
        Employees_PartTime = 21

        <WC_ExcelDataGroupAttribute("Profile", "Notes field")>
        Notes = 22

        <WC_ExcelDataGroupAttribute("Profile", "Date the organization joined as a member")>
        DateJoined = 23

        <WC_ExcelDataGroupAttribute("Profile", "Date the organization was dropped as a member")>
        DateDropped = 24

        <WC_ExcelDataGroupAttribute("Profile", "True/false setting. True specifies that the organization is a member")>
        Member = 25

        <WC_ExcelDataGroupAttribute("Profile", "True/false setting. True specifies that the organization is a prospective member")>
        Prospect = 26

        <WC_ExcelDataGroupAttribute("Profile", "Listing category for the organization")>
        ListingCategory = 27

        <WC_ExcelDataGroupAttribute("Profile", "Description of the listing category for the organization")>
        ListingDescription = 28

        <WC_ExcelDataGroupAttribute("Profile", "Dues type for the organization")>
        DuesType = 29

        <WC_ExcelDataGroupAttribute("Profile", "Month that the organization is billed for dues")>
        DuesBillingMonth = 30

        <WC_ExcelDataGroupAttribute("Profile", "Day of the month that the organization is billed for dues")>
        DuesBillingDay = 31

        <WC_ExcelDataGroupAttribute("Profile", "Amount organization is billed for dues per billing cycle")>
        DuesAmount = 32

        <WC_ExcelDataGroupAttribute("Profile", "Billing recurrance frequency: annual, semi-annual, quarterly or monthly.")>
        BillingFrequency = 33

        <WC_ExcelDataGroupAttribute("Profile", "The date the organization became a member")>
        MemberSince = 34

        <WC_ExcelDataGroupAttribute("Profile", "Main contact and related profile #1- First Name")>
        RelMainContact_FirstName = 35

        <WC_ExcelDataGroupAttribute("Profile", "Main contact and related profile #1- Last Name")>
        RelMainContact_Lastname = 36

        <WC_ExcelDataGroupAttribute("Profile", "Title of the main contact")>
        RelMainContact_Title = 37

        <WC_ExcelDataGroupAttribute("Profile", "Main contanct and related profile #1- Email address")>
        RelMainContact_Email = 38

        <WC_ExcelDataGroupAttribute("Profile", "Main contanct and related profile #1- Work phone number")>
        RelMainContact_WorkPhone = 39

        <WC_ExcelDataGroupAttribute("Profile", "Related profile #2- First Name")>
        RelatedProfile2_FirstName = 40

        <WC_ExcelDataGroupAttribute("Profile", "Related profile #2- Last Name")>
        RelatedProfile2_Lastname = 41

        <WC_ExcelDataGroupAttribute("Profile", "Related profile #2- Title")>
        RelatedProfile2_Title = 42

        <WC_ExcelDataGroupAttribute("Profile", "Related profile #2- Email address")>
        RelatedProfile2_Email = 43

        <WC_ExcelDataGroupAttribute("Profile", "Related profile #2- Work phone number")>
        RelatedProfile2_WorkPhone = 44

        <WC_ExcelDataGroupAttribute("Profile", "Related profile #3- First Name")>
        RelatedProfile3_FirstName = 45

        <WC_ExcelDataGroupAttribute("Profile", "Related profile #3- Last Name")>
        RelatedProfile3_Lastname = 46

        <WC_ExcelDataGroupAttribute("Profile", "Related profile #3- Title")>
        RelatedProfile3_Title = 47

        <WC_ExcelDataGroupAttribute("Profile", "Related profile #3- Email address")>
        RelatedProfile3_Email = 48

        <WC_ExcelDataGroupAttribute("Profile", "Related profile #3- Work phone number")>
        RelatedProfile3_WorkPhone = 49

        <WC_ExcelDataGroupAttribute("Profile", "Related profile #4- First Name")>
        RelatedProfile4_FirstName = 50

        <WC_ExcelDataGroupAttribute("Profile", "Related profile #4- Last Name")>
        RelatedProfile4_Lastname = 51

        <WC_ExcelDataGroupAttribute("Profile", "Related profile #4- Title")>
        RelatedProfile4_Title = 52

        <WC_ExcelDataGroupAttribute("Profile", "Related profile #4- Email address")>
        RelatedProfile4_Email = 53

        <WC_ExcelDataGroupAttribute("Profile", "Related profile #4- Work phone number")>
        RelatedProfile4_WorkPhone = 54

        ''' <summary>
        ''' OpenInvoiceNumber and InvoiceNumber share the same description text, so Description
        ''' alone cannot tell them apart; the member itself or its number has to be used.
        ''' </summary>
        <WC_ExcelDataGroupAttribute("Profile", "Invoice number - (must be unique)")>
        OpenInvoiceNumber = 55

        <WC_ExcelDataGroupAttribute("Profile", "The date the open invoice was created")>
        OpenInvoiceDate = 56

        <WC_ExcelDataGroupAttribute("Profile", "Amount due on the open invoice")>
        OpenInvoiceAmount = 57

        <WC_ExcelDataGroupAttribute("Profile", "Description of the invoice line item")>
        InvoiceItemDescription = 58

        <WC_ExcelDataGroupAttribute("Profile", "The revenue item name of the invoice line item")>
        InvoiceItemName = 59

        <WC_ExcelDataGroupAttribute("Profile", "Day of the month the dues billing is anchored to")>
        AnchorDayOfMonth = 60

        <WC_ExcelDataGroupAttribute("Profile", "Month the dues billing is anchored to")>
        AnchorMonth = 61

        <WC_ExcelDataGroupAttribute("Profile", "Billing address line 1")>
        BillingAddress1 = 62

        <WC_ExcelDataGroupAttribute("Profile", "Billing address line 2")>
        BillingAddress2 = 63

        <WC_ExcelDataGroupAttribute("Profile", "Billing address city")>
        BillingCity = 64

        <WC_ExcelDataGroupAttribute("Profile", "Email of the billing contact")>
        BillingContactEmail = 65

        <WC_ExcelDataGroupAttribute("Profile", "First name of the billing contact")>
        BillingContactFirstName = 66

        <WC_ExcelDataGroupAttribute("Profile", "Last name of the billing contact")>
        BillingContactLastName = 67

        <WC_ExcelDataGroupAttribute("Profile", "Title of the billing contact")>
        BillingContactTitle = 68

        <WC_ExcelDataGroupAttribute("Profile", "Work phone of the billing contact")>
        BillingContactWorkPhone = 69

        <WC_ExcelDataGroupAttribute("Profile", "Billing address country")>
        BillingCountry = 70

        <WC_ExcelDataGroupAttribute("Profile", "Billing address state")>
        BillingState = 71

        <WC_ExcelDataGroupAttribute("Profile", "Billing address zip code")>
        BillingZip = 72

        <WC_ExcelDataGroupAttribute("Profile", "Name of the company")>
        Company = 73

        <WC_ExcelDataGroupAttribute("Profile", "Number of full-time employees")>
        EmployeesFT = 74

        <WC_ExcelDataGroupAttribute("Profile", "Number of part-time employees")>
        EmployeesPT = 75

        <WC_ExcelDataGroupAttribute("Profile", "The date the billing ends")>
        EndDate = 76

        <WC_ExcelDataGroupAttribute("Profile", "Fax number of the organization")>
        Fax = 77

        <WC_ExcelDataGroupAttribute("Profile", "Amount of the invoice")>
        InvoiceAmount = 78

        <WC_ExcelDataGroupAttribute("Profile", "The date of the invoice")>
        InvoiceDate = 79

        <WC_ExcelDataGroupAttribute("Profile", "Description of the invoice")>
        InvoiceDescription = 80

        <WC_ExcelDataGroupAttribute("Profile", "Invoice number - (must be unique)")>
        InvoiceNumber = 81

        <WC_ExcelDataGroupAttribute("Profile", "The revenue item name")>
        ItemName = 82

        <WC_ExcelDataGroupAttribute("Profile", "Phone number of the organization")>
        OrgPhone = 83

        <WC_ExcelDataGroupAttribute("Profile", "How often the dues are billed")>
        PaidFrequency = 84

        <WC_ExcelDataGroupAttribute("Profile", "Email of the point of contact")>
        PointofContactEmail = 85

        <WC_ExcelDataGroupAttribute("Profile", "First name of the point of contact")>
        PointofContactFirstName = 86

        <WC_ExcelDataGroupAttribute("Profile", "Last name of the point of contact")>
        PointofContactLastName = 87

        <WC_ExcelDataGroupAttribute("Profile", "Title of the point of contact")>
        PointofContactTitle = 88

        <WC_ExcelDataGroupAttribute("Profile", "Work phone of the point of contact")>
        PointofContactWorkPhone = 89

        <WC_ExcelDataGroupAttribute("Profile", "Email of the referral")>
        ReferralEmail = 90

        <WC_ExcelDataGroupAttribute("Profile", "First name of the referral")>
        ReferralFirstName = 91

        <WC_ExcelDataGroupAttribute("Profile", "Last name of the referral")>
        ReferralLastName = 92

        <WC_ExcelDataGroupAttribute("Profile", "Title of the referral")>
        ReferralTitle = 93

        <WC_ExcelDataGroupAttribute("Profile", "Work phone of the referral")>
        ReferralWorkPhone = 94

        <WC_ExcelDataGroupAttribute("Profile", "Email of the secondary contact")>
        SecondaryContactEmail = 95

        <WC_ExcelDataGroupAttribute("Profile", "First name of the secondary contact")>
        SecondaryContactFirstName = 96

        <WC_ExcelDataGroupAttribute("Profile", "Last name of the secondary contact")>
        SecondaryContactLastName = 97

        <WC_ExcelDataGroupAttribute("Profile", "Title of the secondary contact")>
        SecondaryContactTitle = 98

        <WC_ExcelDataGroupAttribute("Profile", "Work phone of the secondary contact")>
        SecondaryContactWorkPhone = 99

        <WC_ExcelDataGroupAttribute("Profile", "Unit price of the revenue item")>
        UnitPrice = 100


    End Enum

#Region " Constructors "
    ''' <summary>
    ''' Leaves ExcelColumn at its default ProfileID (value 0) without running the setter.
    ''' BelbenixTableHint, Description, SheetName and ColumnName therefore all stay empty strings.
    ''' </summary>
    Public Sub New()
    End Sub
    ''' <summary>
    ''' Writes the backing field directly rather than the ExcelColumn property, so no attribute
    ''' lookup runs and no change notification is raised. After New(ExcelColumnEnum.City),
    ''' ExcelColumn is City but BelbenixTableHint and Description are still empty.
    ''' </summary>
    Public Sub New(excelColumn As ExcelColumnEnum)
        mobj_ExcelColumn = excelColumn

    End Sub

    ''' <summary>
    ''' Assigns through the ExcelColumn property, so the attribute lookup fills BelbenixTableHint
    ''' and Description. With includeDefaultValue True it also presets the sheet and column:
    ''' New(ExcelColumnEnum.Zip, True) gives SheetName "Data", ColumnName "Zip", BelbenixTableHint
    ''' "Profile" and Description "Zip code of the organization address".
    ''' </summary>
    Public Sub New(excelColumn As ExcelColumnEnum, includeDefaultValue As Boolean)
        Me.ExcelColumn = excelColumn
        ' Writing Value back to itself leaves it unchanged but still passes "Value" to
        ' OnPropertyChanged.
        Value = Value
        If includeDefaultValue = True Then
            mstr_SheetName = "Data"
            ' The default column name is the enum member's name as text, so renaming a member
            ' changes the ColumnName this constructor produces.
            mstr_ColumnName = mobj_ExcelColumn.ToString
        End If
    End Sub

#End Region

#Region " Properties "
    ''' <summary>
    ''' Starts as a fresh Object instance rather than Nothing, so a check for Nothing does not
    ''' distinguish a map whose Value was never assigned.
    ''' </summary>
    Private mobj_Value As Object = New Object
    Public Property Value As Object
        Get
            Return mobj_Value
        End Get
        Set(value As Object)
            mobj_Value = value
            OnPropertyChanged("Value")
        End Set
    End Property

    ''' <summary>
    ''' Nothing converts to 0 for an enum, so the initial column is ProfileID.
    ''' </summary>
    Private mobj_ExcelColumn As ExcelColumnEnum = Nothing
    Public Property ExcelColumn As ExcelColumnEnum
        Get
            Return mobj_ExcelColumn
        End Get
        Set(value As ExcelColumnEnum)
            mobj_ExcelColumn = value
            ' Finds the enum member whose name matches the value's text, for example "State" for
            ' value 5, and collects its WC_ExcelDataGroupAttribute instances without searching
            ' inherited members. A value that is not a defined member prints as a number such as
            ' "150", so GetMember finds nothing and taking its first element throws.
            Dim attributes() As Object = mobj_ExcelColumn.GetType.GetMember(mobj_ExcelColumn.ToString)(0).GetCustomAttributes(GetType(WC_ExcelDataGroupAttribute), False)
            ' Only the first attribute is used. When there is none, the hint and description keep
            ' whatever they held before, so switching columns does not clear them.
            If attributes IsNot Nothing And attributes.Length > 0 Then
                BelbenixTableHint = CType(attributes(0), WC_ExcelDataGroupAttribute).DataGroupAttribute
                ' With the one-argument attribute constructor, DataDescription is never assigned,
                ' so Description would become Nothing rather than an empty string. Every member of
                ' ExcelColumnEnum uses the two-argument form.
                Description = CType(attributes(0), WC_ExcelDataGroupAttribute).DataDescription
            End If
            ' Raised after the hint and description setters have already raised their own
            ' notifications, so a listener reacting to "ExcelColumn" sees both of them already
            ' updated.
            OnPropertyChanged("ExcelColumn")
        End Set
    End Property

    ''' <summary>
    ''' Empty unless set by hand or by the two-argument constructor with includeDefaultValue True,
    ''' which uses "Data".
    ''' </summary>
    Private mstr_SheetName As String = String.Empty
    Public Property SheetName As String
        Get
            Return mstr_SheetName
        End Get
        Set(value As String)
            mstr_SheetName = value
            OnPropertyChanged("SheetName")
        End Set
    End Property

    Private mstr_ColumnName As String = String.Empty
    Public Property ColumnName As String
        Get
            Return mstr_ColumnName
        End Get
        Set(value As String)
            mstr_ColumnName = value
            OnPropertyChanged("ColumnName")
        End Set
    End Property

    ''' <summary>
    ''' Holds the data group of the current column, which is "Profile" for every member of
    ''' ExcelColumnEnum. It can also be set directly, but a later ExcelColumn assignment to an
    ''' attributed member overwrites it.
    ''' </summary>
    Private mstr_BelbenixTableHint As String = String.Empty
    Public Property BelbenixTableHint As String
        Get
            Return mstr_BelbenixTableHint
        End Get

        Set(value As String)
            mstr_BelbenixTableHint = value
            OnPropertyChanged("BelbenixTableHint")
        End Set

    End Property

    ''' <summary>
    ''' Carries the attribute description of the current column. As with the hint, setting
    ''' ExcelColumn to an attributed member replaces any value set by hand.
    ''' </summary>
    Private mstr_Description As String = String.Empty
    Public Property Description As String
        Get
            Return mstr_Description
        End Get

        Set(value As String)
            mstr_Description = value
            OnPropertyChanged("Description")
        End Set

    End Property

#End Region

End Class
