' Holds one contact profile, either an organization or an individual, as a flat serializable
' record: private fields sit behind public properties, and each setter stores the value and then
' calls the inherited OnPropertyChanged with the property's own name. Every stored property up to
' MembershipLevelId carries WC_DataStructure(True). The stored properties after it, including the
' main contact, profile address, member, activity, listing, notes and UI-fill groups, carry no
' attribute. A few read-only members build display text and flags from the stored fields. ASF
' builds or normalizes a sort name, the address members join the non-blank parts, and four flags
' split profiles by Member and OrgInd. The derived members call Trim on string fields, so those
' fields must not be set to Nothing before any of them is read.
Imports System.ComponentModel

''' <summary>
''' Runtime serialization covers every private field of the instance. That includes the text the ASF
''' getter caches into its field, so a serialized copy keeps whatever ASF last computed. The base
''' class must also be serializable, or serializing an instance fails at run time.
''' </summary>
<Serializable()>
Public Class WC_Profile

    Inherits WC_DataStructureBase

    ''' <summary>
    ''' The constructor does no work; the field initializers supply all defaults. Strings start as
    ''' "", numbers as 0, Booleans as False and dates at the 1900 initializer, so a new instance
    ''' holds no Nothing strings until a caller assigns one.
    ''' </summary>
    Public Sub New()

    End Sub

    ''' <summary>
    ''' The integer key of the profile, 0 until assigned. ReportNameWithProfileID and
    ''' ReportNameWithProfileIDAndAddressDisplay print it in parentheses after ReportName.
    ''' </summary>
    Private mint_ProfileId As Integer = 0
    ''' <summary>
    ''' The same WC_DataStructure(True) marking is repeated on each stored property down to
    ''' MembershipLevelId. Keep it on any new property that must be grouped with these.
    ''' </summary>
    <WC_DataStructure(True)>
    Public Property ProfileId() As Integer
        Get
            Return mint_ProfileId
        End Get
        Set(value As Integer)
            mint_ProfileId = value
            ' The string passed here must match the property name exactly, because PropertyChanged
            ' listeners compare it as text and the compiler never checks it. Renaming a property
            ' therefore means renaming this literal too. The event fires on every assignment, even
            ' when the new value equals the old one.
            Me.OnPropertyChanged(New PropertyChangedEventArgs("ProfileId"))
        End Set
    End Property

    ''' <summary>
    ''' The organization-or-individual switch. ASF takes its organization branch when this is True,
    ''' and OrgMember, OrgNonMember, IndMember and IndNonMember all test it together with Member.
    ''' </summary>
    Private mbol_OrgInd As Boolean = False
    <WC_DataStructure(True)>
    Public Property OrgInd() As Boolean
        Get
            Return mbol_OrgInd
        End Get
        Set(value As Boolean)
            mbol_OrgInd = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("OrgInd"))
        End Set
    End Property
    ''' <summary>
    ''' Becomes the ASF result for organizations when ASF is blank, and it is copied even if it is
    ''' itself blank.
    ''' </summary>
    Private mstr_OrgName As String = ""
    <WC_DataStructure(True)>
    Public Property OrgName() As String
        Get
            Return mstr_OrgName
        End Get
        Set(value As String)
            mstr_OrgName = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("OrgName"))
        End Set
    End Property
    ''' <summary>
    ''' The trimmed value is the part after the comma in a computed or normalized ASF. If it is
    ''' blank, ASF computes nothing for an individual.
    ''' </summary>
    Private mstr_FirstName As String = ""
    <WC_DataStructure(True)>
    Public Property FirstName() As String
        Get
            Return mstr_FirstName
        End Get
        Set(value As String)
            mstr_FirstName = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("FirstName"))
        End Set
    End Property
    ''' <summary>
    ''' The trimmed value leads a computed ASF. A blank last name leaves ASF empty for an
    ''' individual, whatever FirstName holds.
    ''' </summary>
    Private mstr_LastName As String = ""
    <WC_DataStructure(True)>
    Public Property LastName() As String
        Get
            Return mstr_LastName
        End Get
        Set(value As String)
            mstr_LastName = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("LastName"))
        End Set
    End Property
    ''' <summary>
    ''' Stored as given; no derived member in this class reads it.
    ''' </summary>
    Private mstr_Mi As String = ""
    <WC_DataStructure(True)>
    Public Property Mi() As String
        Get
            Return mstr_Mi
        End Get
        Set(value As String)
            mstr_Mi = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("Mi"))
        End Set
    End Property
    Private mstr_Prefix As String = ""
    <WC_DataStructure(True)>
    Public Property Prefix() As String
        Get
            Return mstr_Prefix
        End Get
        Set(value As String)
            mstr_Prefix = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("Prefix"))
        End Set
    End Property
    Private mstr_Suffix As String = ""
    <WC_DataStructure(True)>
    Public Property Suffix() As String
        Get
            Return mstr_Suffix
        End Get
        Set(value As String)
            mstr_Suffix = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("Suffix"))
        End Set
    End Property
    Private mstr_Title As String = ""
    <WC_DataStructure(True)>
    Public Property Title() As String
        Get
            Return mstr_Title
        End Get
        Set(value As String)
            mstr_Title = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("Title"))
        End Set
    End Property

    ''' <summary>
    ''' The first part that AddressDisplay and AddressDisplaySingleLine emit when it is non-blank
    ''' after trimming.
    ''' </summary>
    Private mstr_Address1 As String = ""
    <WC_DataStructure(True)>
    Public Property Address1() As String
        Get
            Return mstr_Address1
        End Get
        Set(value As String)
            mstr_Address1 = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("Address1"))
        End Set
    End Property
    ''' <summary>
    ''' Emitted after Address1 on its own line, or as the first part when Address1 is blank.
    ''' </summary>
    Private mstr_Address2 As String = ""
    <WC_DataStructure(True)>
    Public Property Address2() As String
        Get
            Return mstr_Address2
        End Get
        Set(value As String)
            mstr_Address2 = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("Address2"))
        End Set
    End Property
    ''' <summary>
    ''' Starts the city line of the address displays. State is shown only through this field's
    ''' branch.
    ''' </summary>
    Private mstr_City As String = ""
    <WC_DataStructure(True)>
    Public Property City() As String
        Get
            Return mstr_City
        End Get
        Set(value As String)
            mstr_City = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("City"))
        End Set
    End Property
    ''' <summary>
    ''' Appears in the address displays only after a non-blank City that is itself preceded by an
    ''' address line. With both address lines blank, City becomes the first part and State is
    ''' dropped.
    ''' </summary>
    Private mstr_State As String = ""
    <WC_DataStructure(True)>
    Public Property State() As String
        Get
            Return mstr_State
        End Get
        Set(value As String)
            mstr_State = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("State"))
        End Set
    End Property
    ''' <summary>
    ''' Added to the address displays on the same line as the city, after two spaces, or alone if
    ''' nothing precedes it.
    ''' </summary>
    Private mstr_Zip As String = ""
    <WC_DataStructure(True)>
    Public Property Zip() As String
        Get
            Return mstr_Zip
        End Get
        Set(value As String)
            mstr_Zip = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("Zip"))
        End Set
    End Property
    ''' <summary>
    ''' Not read by any address display member, so a ZIP extension never shows in AddressDisplay
    ''' output.
    ''' </summary>
    Private mstr_ZipExt As String = ""
    <WC_DataStructure(True)>
    Public Property ZipExt() As String
        Get
            Return mstr_ZipExt
        End Get
        Set(value As String)
            mstr_ZipExt = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("ZipExt"))
        End Set
    End Property
    Private mstr_County As String = ""
    <WC_DataStructure(True)>
    Public Property County() As String
        Get
            Return mstr_County
        End Get
        Set(value As String)
            mstr_County = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("County"))
        End Set
    End Property
    Private mstr_Country As String = ""
    <WC_DataStructure(True)>
    Public Property Country() As String
        Get
            Return mstr_Country
        End Get
        Set(value As String)
            mstr_Country = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("Country"))
        End Set
    End Property

    Private mstr_WorkPhone As String = ""
    <WC_DataStructure(True)>
    Public Property WorkPhone() As String
        Get
            Return mstr_WorkPhone
        End Get
        Set(value As String)
            mstr_WorkPhone = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("WorkPhone"))
        End Set
    End Property
    ''' <summary>
    ''' Stored as plain text; nothing in this class chooses among WorkPhone, HomePhone and CellPhone
    ''' based on it.
    ''' </summary>
    Private mstr_PhoneDefault As String = ""
    <WC_DataStructure(True)>
    Public Property PhoneDefault() As String
        Get
            Return mstr_PhoneDefault
        End Get
        Set(value As String)
            mstr_PhoneDefault = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("PhoneDefault"))
        End Set
    End Property
    Private mstr_HomePhone As String = ""
    <WC_DataStructure(True)>
    Public Property HomePhone() As String
        Get
            Return mstr_HomePhone
        End Get
        Set(value As String)
            mstr_HomePhone = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("HomePhone"))
        End Set
    End Property
    Private mstr_CellPhone As String = ""
    <WC_DataStructure(True)>
    Public Property CellPhone() As String
        Get
            Return mstr_CellPhone
        End Get
        Set(value As String)
            mstr_CellPhone = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("CellPhone"))
        End Set
    End Property
    Private mstr_Ext As String = ""
    <WC_DataStructure(True)>
    Public Property Ext() As String
        Get
            Return mstr_Ext
        End Get
        Set(value As String)
            mstr_Ext = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("Ext"))
        End Set
    End Property
    Private mstr_Fax As String = ""
    <WC_DataStructure(True)>
    Public Property Fax() As String
        Get
            Return mstr_Fax
        End Get
        Set(value As String)
            mstr_Fax = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("Fax"))
        End Set
    End Property
    ''' <summary>
    ''' EmailHREF reads this value trimmed. Leading or trailing spaces kept here do not reach the
    ''' link text.
    ''' </summary>
    Private mstr_Email As String = ""
    <WC_DataStructure(True)>
    Public Property Email() As String
        Get
            Return mstr_Email
        End Get
        Set(value As String)
            mstr_Email = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("Email"))
        End Set
    End Property


    ''' <summary>
    ''' Builds a mailto link from the trimmed Email. Nothing is validated: a blank Email gives just
    ''' "mailto:", and an Email of Nothing makes Trim throw.
    ''' </summary>
    Public ReadOnly Property EmailHREF() As String
        Get
            Return "mailto:" & Email.Trim
        End Get
    End Property
    Private mstr_Website As String = ""
    <WC_DataStructure(True)>
    Public Property Website() As String
        Get
            Return mstr_Website
        End Get
        Set(value As String)
            mstr_Website = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("Website"))
        End Set
    End Property

    ''' <summary>
    ''' Combined with OrgInd by the four membership flags near the end of the class. Prospect,
    ''' Employee and Vendor are separate flags, and setting one never clears the others.
    ''' </summary>
    Private mbol_Member As Boolean = False
    <WC_DataStructure(True)>
    Public Property Member() As Boolean
        Get
            Return mbol_Member
        End Get
        Set(value As Boolean)
            mbol_Member = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("Member"))
        End Set
    End Property
    Private mbol_Prospect As Boolean = False
    <WC_DataStructure(True)>
    Public Property Prospect() As Boolean
        Get
            Return mbol_Prospect
        End Get
        Set(value As Boolean)
            mbol_Prospect = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("Prospect"))
        End Set
    End Property
    Private mbol_Employee As Boolean = False
    <WC_DataStructure(True)>
    Public Property Employee() As Boolean
        Get
            Return mbol_Employee
        End Get
        Set(value As Boolean)
            mbol_Employee = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("Employee"))
        End Set
    End Property
    Private mbol_Vendor As Boolean = False
    <WC_DataStructure(True)>
    Public Property Vendor() As Boolean
        Get
            Return mbol_Vendor
        End Get
        Set(value As Boolean)
            mbol_Vendor = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("Vendor"))
        End Set
    End Property

    ''' <summary>
    ''' Stored text, never derived here from the name fields. The three ReportName composite
    ''' properties start with it.
    ''' </summary>
    Private mstr_ReportName As String = ""
    <WC_DataStructure(True)>
    Public Property ReportName() As String
        Get
            Return mstr_ReportName
        End Get
        Set(value As String)
            mstr_ReportName = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("ReportName"))
        End Set
    End Property

    ''' <summary>
    ''' Backing field for ASF, which serves as both the stored override and a cache. The ASF getter
    ''' writes into it, so after a read it can hold text that no setter assigned.
    ''' </summary>
    Private mstr_ASF As String = ""
    <WC_DataStructure(True)>
    Public Property ASF As String
        Set
            ' Stores the value as given. Assigning blank text, or text made only of spaces, makes
            ' the next read recompute ASF from the name fields.
            mstr_ASF = Value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("ASF"))
        End Set
        Get
            ' Blank after trimming means nothing usable is stored, so the getter derives a value.
            ' Non-blank text is treated as stored text and only checked for the
            ' comma-without-space form.
            If mstr_ASF.Trim = "" Then
                ' make calculated names
                If OrgInd = True Then
                    ' The organization name is copied without trimming. If OrgName is blank the
                    ' field stays blank, and every later read repeats this branch until OrgName is
                    ' filled.
                    mstr_ASF = OrgName
                Else
                    ' ind
                    If LastName.Trim = "" Then 'do notting
                    Else
                        ' Both names must be non-blank. With LastName " Last " and FirstName
                        ' "First" the result is "Last, First". If FirstName is blank, the field is
                        ' left blank and the getter returns "".
                        If LastName.Trim <> "" And FirstName.Trim <> "" Then
                            ' The computed text is written into the backing field and no
                            ' PropertyChanged is raised. From then on it counts as stored, so
                            ' later edits to FirstName, LastName or OrgName do not refresh ASF
                            ' unless ASF is first set to blank.
                            mstr_ASF = LastName.Trim & ", " & FirstName.Trim
                        End If
                    End If
                End If
            Else
                ' see if override
                If mstr_ASF.Trim = LastName.Trim & "," & FirstName.Trim Then
                    ' Only the exact form with no space after the comma is rewritten. For example,
                    ' stored "Last,First" with matching trimmed names becomes "Last, First". Any
                    ' other non-blank text, including names that no longer match, is kept as an
                    ' override and returned untrimmed.
                    mstr_ASF = LastName.Trim & ", " & FirstName.Trim
                Else

                End If
            End If
            ' May still return "", for example for an individual whose LastName or FirstName is
            ' blank, or for an organization whose OrgName is blank.
            Return mstr_ASF
        End Get
    End Property
    ''' <summary>
    ''' A Double, so fractional head counts can be stored; EmployeesPT works the same way. Nothing
    ''' here totals the two.
    ''' </summary>
    Private mdbl_EmployeesFT As Double = 0
    <WC_DataStructure(True)>
    Public Property EmployeesFT() As Double
        Get
            Return mdbl_EmployeesFT
        End Get
        Set(value As Double)
            mdbl_EmployeesFT = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("EmployeesFT"))
        End Set
    End Property

    Private mdbl_EmployeesPT As Double = 0
    <WC_DataStructure(True)>
    Public Property EmployeesPT() As Double
        Get
            Return mdbl_EmployeesPT
        End Get
        Set(value As Double)
            mdbl_EmployeesPT = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("EmployeesPT"))
        End Set
    End Property

    Private mstr_NAICSCode As String = ""
    <WC_DataStructure(True)>
    Public Property NAICSCode() As String
        Get
            Return mstr_NAICSCode
        End Get
        Set(value As String)
            mstr_NAICSCode = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("NAICSCode"))
        End Set
    End Property

    Private mstr_SicCode As String = ""
    <WC_DataStructure(True)>
    Public Property SicCode() As String
        Get
            Return mstr_SicCode
        End Get
        Set(value As String)
            mstr_SicCode = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("SicCode"))
        End Set
    End Property

    Private mstr_Referredby As String = ""
    <WC_DataStructure(True)>
    Public Property Referredby() As String
        Get
            Return mstr_Referredby
        End Get
        Set(value As String)
            mstr_Referredby = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("Referredby"))
        End Set
    End Property

    Private mstr_SalFormal As String = ""
    <WC_DataStructure(True)>
    Public Property SalFormal() As String
        Get
            Return mstr_SalFormal
        End Get
        Set(value As String)
            mstr_SalFormal = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("SalFormal"))
        End Set
    End Property

    Private mstr_SalInformal As String = ""
    <WC_DataStructure(True)>
    Public Property SalInformal() As String
        Get
            Return mstr_SalInformal
        End Get
        Set(value As String)
            mstr_SalInformal = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("SalInformal"))
        End Set
    End Property

    Private mstr_SalMailLabel As String = ""
    <WC_DataStructure(True)>
    Public Property SalMailLabel() As String
        Get
            Return mstr_SalMailLabel
        End Get
        Set(value As String)
            mstr_SalMailLabel = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("SalMailLabel"))
        End Set
    End Property

    Private mstr_Sal4 As String = ""
    <WC_DataStructure(True)>
    Public Property Sal4() As String
        Get
            Return mstr_Sal4
        End Get
        Set(value As String)
            mstr_Sal4 = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("Sal4"))
        End Set
    End Property

    Private mstr_Sal5 As String = ""
    <WC_DataStructure(True)>
    Public Property Sal5() As String
        Get
            Return mstr_Sal5
        End Get
        Set(value As String)
            mstr_Sal5 = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("Sal5"))
        End Set
    End Property

    Private mstr_Sal6 As String = ""
    <WC_DataStructure(True)>
    Public Property Sal6() As String
        Get
            Return mstr_Sal6
        End Get
        Set(value As String)
            mstr_Sal6 = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("Sal6"))
        End Set
    End Property

    Private mstr_Gender As String = ""
    <WC_DataStructure(True)>
    Public Property Gender() As String
        Get
            Return mstr_Gender
        End Get
        Set(value As String)
            mstr_Gender = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("Gender"))
        End Set
    End Property

    Private mstr_SSN As String = ""
    <WC_DataStructure(True)>
    Public Property SSN() As String
        Get
            Return mstr_SSN
        End Get
        Set(value As String)
            mstr_SSN = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("SSN"))
        End Set
    End Property

    Private mstr_TaxID As String = ""
    <WC_DataStructure(True)>
    Public Property TaxID() As String
        Get
            Return mstr_TaxID
        End Get
        Set(value As String)
            mstr_TaxID = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("TaxID"))
        End Set
    End Property

    ''' <summary>
    ''' Unset dates hold the 1900 initializer, not Date.MinValue. Code that tests for "no date" must
    ''' compare against that value; the same holds for every other Date field in the class.
    ''' </summary>
    Private mdte_BirthDate As Date = #1/1/1900#
    <WC_DataStructure(True)>
    Public Property BirthDate() As Date
        Get
            Return mdte_BirthDate
        End Get
        Set(value As Date)
            mdte_BirthDate = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("BirthDate"))
        End Set
    End Property

    Private mdte_DateCreated As Date = #1/1/1900#
    <WC_DataStructure(True)>
    Public Property DateCreated() As Date
        Get
            Return mdte_DateCreated
        End Get
        Set(value As Date)
            mdte_DateCreated = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("DateCreated"))
        End Set
    End Property

    Private mdte_DateChanged As Date = #1/1/1900#
    <WC_DataStructure(True)>
    Public Property DateChanged() As Date
        Get
            Return mdte_DateChanged
        End Get
        Set(value As Date)
            mdte_DateChanged = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("DateChanged"))
        End Set
    End Property

    Private mstr_UC1 As String = ""
    <WC_DataStructure(True)>
    Public Property UC1() As String
        Get
            Return mstr_UC1
        End Get
        Set(value As String)
            mstr_UC1 = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("UC1"))
        End Set
    End Property

    Private mstr_UC2 As String = ""
    <WC_DataStructure(True)>
    Public Property UC2() As String
        Get
            Return mstr_UC2
        End Get
        Set(value As String)
            mstr_UC2 = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("UC2"))
        End Set
    End Property

    Private mstr_UC3 As String = ""
    <WC_DataStructure(True)>
    Public Property UC3() As String
        Get
            Return mstr_UC3
        End Get
        Set(value As String)
            mstr_UC3 = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("UC3"))
        End Set
    End Property

    Private mstr_UC4 As String = ""
    <WC_DataStructure(True)>
    Public Property UC4() As String
        Get
            Return mstr_UC4
        End Get
        Set(value As String)
            mstr_UC4 = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("UC4"))
        End Set
    End Property

    Private mstr_UC5 As String = ""
    <WC_DataStructure(True)>
    Public Property UC5() As String
        Get
            Return mstr_UC5
        End Get
        Set(value As String)
            mstr_UC5 = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("UC5"))
        End Set
    End Property

    Private mstr_UC6 As String = ""
    <WC_DataStructure(True)>
    Public Property UC6() As String
        Get
            Return mstr_UC6
        End Get
        Set(value As String)
            mstr_UC6 = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("UC6"))
        End Set
    End Property

    Private mstr_UC7 As String = ""
    <WC_DataStructure(True)>
    Public Property UC7() As String
        Get
            Return mstr_UC7
        End Get
        Set(value As String)
            mstr_UC7 = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("UC7"))
        End Set
    End Property

    Private mstr_UC8 As String = ""
    <WC_DataStructure(True)>
    Public Property UC8() As String
        Get
            Return mstr_UC8
        End Get
        Set(value As String)
            mstr_UC8 = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("UC8"))
        End Set
    End Property

    Private mstr_UC9 As String = ""
    <WC_DataStructure(True)>
    Public Property UC9() As String
        Get
            Return mstr_UC9
        End Get
        Set(value As String)
            mstr_UC9 = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("UC9"))
        End Set
    End Property

    Private mstr_UC10 As String = ""
    <WC_DataStructure(True)>
    Public Property UC10() As String
        Get
            Return mstr_UC10
        End Get
        Set(value As String)
            mstr_UC10 = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("UC10"))
        End Set
    End Property

    Private mstr_UserName As String = ""
    <WC_DataStructure(True)>
    Public Property UserName() As String
        Get
            Return mstr_UserName
        End Get
        Set(value As String)
            mstr_UserName = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("UserName"))
        End Set
    End Property

    Private mstr_Password As String = ""
    <WC_DataStructure(True)>
    Public Property Password() As String
        Get
            Return mstr_Password
        End Get
        Set(value As String)
            mstr_Password = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("Password"))
        End Set
    End Property

    Private mstr_PreferedContact As String = ""
    <WC_DataStructure(True)>
    Public Property PreferedContact() As String
        Get
            Return mstr_PreferedContact
        End Get
        Set(value As String)
            mstr_PreferedContact = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("PreferedContact"))
        End Set
    End Property

    ''' <summary>
    ''' Setting this flag does not stamp DateInactive, and clearing it does not reset that date.
    ''' Callers keep the two in step themselves.
    ''' </summary>
    Private mbol_Inactive As Boolean = False
    <WC_DataStructure(True)>
    Public Property Inactive() As Boolean
        Get
            Return mbol_Inactive
        End Get
        Set(value As Boolean)
            mbol_Inactive = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("Inactive"))
        End Set
    End Property

    Private mdte_DateInactive As Date = #1/1/1900#
    <WC_DataStructure(True)>
    Public Property DateInactive() As Date
        Get
            Return mdte_DateInactive
        End Get
        Set(value As Date)
            mdte_DateInactive = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("DateInactive"))
        End Set
    End Property

    Private mstr_CustStatus As String = ""
    <WC_DataStructure(True)>
    Public Property CustStatus() As String
        Get
            Return mstr_CustStatus
        End Get
        Set(value As String)
            mstr_CustStatus = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("CustStatus"))
        End Set
    End Property

    ''' <summary>
    ''' An integer reference that is kept apart from SoldByUserName; assigning one does not update
    ''' the other. AssignedTo and AssignedToUserName are handled the same way.
    ''' </summary>
    Private mint_SoldBy As Integer = 0
    <WC_DataStructure(True)>
    Public Property SoldBy() As Integer
        Get
            Return mint_SoldBy
        End Get
        Set(value As Integer)
            mint_SoldBy = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("SoldBy"))
        End Set
    End Property

    Private mint_AssignedTo As Integer = 0
    <WC_DataStructure(True)>
    Public Property AssignedTo() As Integer
        Get
            Return mint_AssignedTo
        End Get
        Set(value As Integer)
            mint_AssignedTo = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("AssignedTo"))
        End Set
    End Property

    Private mbol_BillManually As Boolean = False
    <WC_DataStructure(True)>
    Public Property BillManually() As Boolean
        Get
            Return mbol_BillManually
        End Get
        Set(value As Boolean)
            mbol_BillManually = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("BillManually"))
        End Set
    End Property

    Private mstr_PreferredPaymentMethod As String = ""
    <WC_DataStructure(True)>
    Public Property PreferredPaymentMethod() As String
        Get
            Return mstr_PreferredPaymentMethod
        End Get
        Set(value As String)
            mstr_PreferredPaymentMethod = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("PreferredPaymentMethod"))
        End Set
    End Property

    Private mstr_CreditRating As String = ""
    <WC_DataStructure(True)>
    Public Property CreditRating() As String
        Get
            Return mstr_CreditRating
        End Get
        Set(value As String)
            mstr_CreditRating = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("CreditRating"))
        End Set
    End Property

    Private mstr_DBA As String = ""
    <WC_DataStructure(True)>
    Public Property DBA() As String
        Get
            Return mstr_DBA
        End Get
        Set(value As String)
            mstr_DBA = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("DBA"))
        End Set
    End Property

    Private mbol_NoEmail As Boolean = False
    <WC_DataStructure(True)>
    Public Property NoEmail() As Boolean
        Get
            Return mbol_NoEmail
        End Get
        Set(value As Boolean)
            mbol_NoEmail = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("NoEmail"))
        End Set
    End Property

    Private mstr_ImageURL As String = ""
    <WC_DataStructure(True)>
    Public Property ImageURL() As String
        Get
            Return mstr_ImageURL
        End Get
        Set(value As String)
            mstr_ImageURL = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("ImageURL"))
        End Set
    End Property

    Private mbol_NoFax As Boolean = False
    <WC_DataStructure(True)>
    Public Property NoFax() As Boolean
        Get
            Return mbol_NoFax
        End Get
        Set(value As Boolean)
            mbol_NoFax = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("NoFax"))
        End Set
    End Property

    ''' <summary>
    ''' Nothing in this class reads this value. AddressDisplay and its variants always use this
    ''' profile's own address fields, whatever is stored here; InheritPhoneFrom is likewise never
    ''' read.
    ''' </summary>
    Private mint_InheritAddressFrom As Integer = 0
    <WC_DataStructure(True)>
    Public Property InheritAddressFrom() As Integer
        Get
            Return mint_InheritAddressFrom
        End Get
        Set(value As Integer)
            mint_InheritAddressFrom = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("InheritAddressFrom"))
        End Set
    End Property

    Private mstr_PreferredEmailType As String = ""
    <WC_DataStructure(True)>
    Public Property PreferredEmailType() As String
        Get
            Return mstr_PreferredEmailType
        End Get
        Set(value As String)
            mstr_PreferredEmailType = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("PreferredEmailType"))
        End Set
    End Property

    Private mint_InheritPhoneFrom As Integer = 0
    <WC_DataStructure(True)>
    Public Property InheritPhoneFrom() As Integer
        Get
            Return mint_InheritPhoneFrom
        End Get
        Set(value As Integer)
            mint_InheritPhoneFrom = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("InheritPhoneFrom"))
        End Set
    End Property

    Private mdte_NextContactDate As Date = #1/1/1900#
    <WC_DataStructure(True)>
    Public Property NextContactDate() As Date
        Get
            Return mdte_NextContactDate
        End Get
        Set(value As Date)
            mdte_NextContactDate = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("NextContactDate"))
        End Set
    End Property

    Private mint_FD_RotateOrder As Integer = 0
    <WC_DataStructure(True)>
    Public Property FD_RotateOrder() As Integer
        Get
            Return mint_FD_RotateOrder
        End Get
        Set(value As Integer)
            mint_FD_RotateOrder = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("FD_RotateOrder"))
        End Set
    End Property

    Private mint_Customers As Integer = 0
    <WC_DataStructure(True)>
    Public Property Customers() As Integer
        Get
            Return mint_Customers
        End Get
        Set(value As Integer)
            mint_Customers = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("Customers"))
        End Set
    End Property

    ''' <summary>
    ''' Stored as given. Nothing here derives it from ProfileId or checks that the two agree.
    ''' </summary>
    Private mstr_EncryptedProfileID As String = ""
    <WC_DataStructure(True)>
    Public Property EncryptedProfileID() As String
        Get
            Return mstr_EncryptedProfileID
        End Get
        Set(value As String)
            mstr_EncryptedProfileID = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("EncryptedProfileID"))
        End Set
    End Property

    Private mint_MembershipLevelId As Integer = 0
    <WC_DataStructure(True)>
    Public Property MembershipLevelId() As Integer
        Get
            Return mint_MembershipLevelId
        End Get
        Set(value As Integer)
            mint_MembershipLevelId = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("MembershipLevelId"))
        End Set
    End Property

    ''' <summary>
    ''' From here on, stored properties carry no WC_DataStructure attribute, although their setters
    ''' raise PropertyChanged in the same way.
    ''' </summary>
    Private mstr_PrimaryRelatedOrganizationReportName As String = ""
    Public Property PrimaryRelatedOrganizationReportName() As String
        Get
            Return mstr_PrimaryRelatedOrganizationReportName
        End Get
        Set(value As String)
            mstr_PrimaryRelatedOrganizationReportName = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("PrimaryRelatedOrganizationReportName"))
        End Set
    End Property


    Private mint_PrimaryRelatedOrganizationProfileID As Integer = 0
    Public Property PrimaryRelatedOrganizationProfileID() As Integer
        Get
            Return mint_PrimaryRelatedOrganizationProfileID
        End Get
        Set(value As Integer)
            mint_PrimaryRelatedOrganizationProfileID = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("PrimaryRelatedOrganizationProfileID"))
        End Set
    End Property

    Private mbol_PrimaryRelatedOrganizationMember As Boolean = False
    Public Property PrimaryRelatedOrganizationMember() As Boolean
        Get
            Return mbol_PrimaryRelatedOrganizationMember
        End Get
        Set(value As Boolean)
            mbol_PrimaryRelatedOrganizationMember = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("PrimaryRelatedOrganizationMember"))
        End Set
    End Property

    Private mstr_PrimaryRelatedOrganization_IconColor As String = ""
    Public Property PrimaryRelatedOrganization_IconColor() As String
        Get
            Return mstr_PrimaryRelatedOrganization_IconColor
        End Get
        Set(value As String)
            mstr_PrimaryRelatedOrganization_IconColor = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("PrimaryRelatedOrganization_IconColor"))
        End Set
    End Property

    Private mstr_AssignedToUserName As String = ""
    Public Property AssignedToUserName() As String
        Get
            Return mstr_AssignedToUserName
        End Get
        Set(value As String)
            mstr_AssignedToUserName = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("AssignedToUserName"))
        End Set
    End Property
    Private mstr_SoldByUserName As String = ""
    Public Property SoldByUserName() As String
        Get
            Return mstr_SoldByUserName
        End Get
        Set(value As String)
            mstr_SoldByUserName = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("SoldByUserName"))
        End Set
    End Property

    ''' <summary>
    ''' A Double amount stored as given, with no rounding applied in this class.
    ''' </summary>
    Private mdbl_AnnualDues As Double = 0
    Public Property AnnualDues() As Double
        Get
            Return mdbl_AnnualDues
        End Get
        Set(value As Double)
            mdbl_AnnualDues = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("AnnualDues"))
        End Set
    End Property


#Region "main contact"

    ''' <summary>
    ''' The main-contact group stores copies of another profile's values in flat MC_ fields. Nothing
    ''' in this class loads them from MC_ProfileID or keeps them in step with it.
    ''' </summary>
    Private mint_MC_ProfileID As Integer = 0
    Public Property MC_ProfileID() As Integer
        Get
            Return mint_MC_ProfileID
        End Get
        Set(value As Integer)
            mint_MC_ProfileID = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("MC_ProfileID"))
        End Set
    End Property
    Private mstr_MC_ReportName As String = ""
    Public Property MC_ReportName() As String
        Get
            Return mstr_MC_ReportName
        End Get
        Set(value As String)
            mstr_MC_ReportName = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("MC_ReportName"))
        End Set
    End Property

    ''' <summary>
    ''' Unlike ASF, this is a plain stored value with no computation or normalization on read.
    ''' </summary>
    Private mstr_MC_ASF As String = ""
    Public Property MC_ASF() As String
        Get
            Return mstr_MC_ASF
        End Get
        Set(value As String)
            mstr_MC_ASF = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("MC_ASF"))
        End Set
    End Property

    Private mstr_MC_FirstName As String = ""
    Public Property MC_FirstName() As String
        Get
            Return mstr_MC_FirstName
        End Get
        Set(value As String)
            mstr_MC_FirstName = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("MC_FirstName"))
        End Set
    End Property

    Private mstr_MC_LastName As String = ""
    Public Property MC_LastName() As String
        Get
            Return mstr_MC_LastName
        End Get
        Set(value As String)
            mstr_MC_LastName = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("MC_LastName"))
        End Set
    End Property

    Private mstr_MC_MI As String = ""
    Public Property MC_MI() As String
        Get
            Return mstr_MC_MI
        End Get
        Set(value As String)
            mstr_MC_MI = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("MC_MI"))
        End Set
    End Property

    Private mstr_MC_Prefix As String = ""
    Public Property MC_Prefix() As String
        Get
            Return mstr_MC_Prefix
        End Get
        Set(value As String)
            mstr_MC_Prefix = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("MC_Prefix"))
        End Set
    End Property

    Private mstr_MC_Suffix As String = ""
    Public Property MC_Suffix() As String
        Get
            Return mstr_MC_Suffix
        End Get
        Set(value As String)
            mstr_MC_Suffix = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("MC_Suffix"))
        End Set
    End Property

    Private mstr_MC_Address1 As String = ""
    Public Property MC_Address1() As String
        Get
            Return mstr_MC_Address1
        End Get
        Set(value As String)
            mstr_MC_Address1 = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("MC_Address1"))
        End Set
    End Property
    Private mstr_MC_Address2 As String = ""
    Public Property MC_Address2() As String
        Get
            Return mstr_MC_Address2
        End Get
        Set(value As String)
            mstr_MC_Address2 = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("MC_Address2"))
        End Set
    End Property
    Private mstr_MC_City As String = ""
    Public Property MC_City() As String
        Get
            Return mstr_MC_City
        End Get
        Set(value As String)
            mstr_MC_City = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("MC_City"))
        End Set
    End Property
    Private mstr_MC_State As String = ""
    Public Property MC_State() As String
        Get
            Return mstr_MC_State
        End Get
        Set(value As String)
            mstr_MC_State = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("MC_State"))
        End Set
    End Property
    Private mstr_MC_Zip As String = ""
    Public Property MC_Zip() As String
        Get
            Return mstr_MC_Zip
        End Get
        Set(value As String)
            mstr_MC_Zip = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("MC_Zip"))
        End Set
    End Property
    Private mstr_MC_ZipExt As String = ""
    Public Property MC_ZipExt() As String
        Get
            Return mstr_MC_ZipExt
        End Get
        Set(value As String)
            mstr_MC_ZipExt = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("MC_ZipExt"))
        End Set
    End Property
    Private mstr_MC_County As String = ""
    Public Property MC_County() As String
        Get
            Return mstr_MC_County
        End Get
        Set(value As String)
            mstr_MC_County = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("MC_County"))
        End Set
    End Property
    Private mstr_MC_Country As String = ""
    Public Property MC_Country() As String
        Get
            Return mstr_MC_Country
        End Get
        Set(value As String)
            mstr_MC_Country = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("MC_Country"))
        End Set
    End Property
    ''' <summary>
    ''' MC_Title prefers this value whenever it is non-blank after trimming.
    ''' </summary>
    Private mstr_MC_RelationTitle As String = ""
    Public Property MC_RelationTitle() As String
        Get
            Return mstr_MC_RelationTitle
        End Get
        Set(value As String)
            mstr_MC_RelationTitle = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("MC_RelationTitle"))
        End Set
    End Property
    ''' <summary>
    ''' Used by MC_Title only when MC_RelationTitle is blank after trimming.
    ''' </summary>
    Private mstr_MC_PersonalTitle As String = ""
    Public Property MC_PersonalTitle() As String
        Get
            Return mstr_MC_PersonalTitle
        End Get
        Set(value As String)
            mstr_MC_PersonalTitle = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("MC_PersonalTitle"))
        End Set
    End Property
    ''' <summary>
    ''' Declared without an As clause, so its type is Object and callers get a boxed String. Option
    ''' Strict On rejects such a declaration, so this file compiles only with Option Strict off.
    ''' </summary>
    Public ReadOnly Property MC_Title()
        Get
            ' Returns one trimmed title. For example, a blank relation title and a personal title
            ' of " P " give "P". If either field is Nothing, Trim throws.
            If MC_RelationTitle.Trim <> "" Then
                Return MC_RelationTitle.Trim
            Else
                Return MC_PersonalTitle.Trim
            End If
        End Get
    End Property
    Private mstr_MC_WorkPhone As String = ""
    Public Property MC_WorkPhone() As String
        Get
            Return mstr_MC_WorkPhone
        End Get
        Set(value As String)
            mstr_MC_WorkPhone = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("MC_WorkPhone"))
        End Set
    End Property
    Private mstr_MC_HomePhone As String = ""
    Public Property MC_HomePhone() As String
        Get
            Return mstr_MC_HomePhone
        End Get
        Set(value As String)
            mstr_MC_HomePhone = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("MC_HomePhone"))
        End Set
    End Property
    Private mstr_MC_CellPhone As String = ""
    Public Property MC_CellPhone() As String
        Get
            Return mstr_MC_CellPhone
        End Get
        Set(value As String)
            mstr_MC_CellPhone = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("MC_CellPhone"))
        End Set
    End Property
    Private mstr_MC_Ext As String = ""
    Public Property MC_Ext() As String
        Get
            Return mstr_MC_Ext
        End Get
        Set(value As String)
            mstr_MC_Ext = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("MC_Ext"))
        End Set
    End Property
    Private mstr_MC_Fax As String = ""
    Public Property MC_Fax() As String
        Get
            Return mstr_MC_Fax
        End Get
        Set(value As String)
            mstr_MC_Fax = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("MC_Fax"))
        End Set
    End Property

    Private mstr_MC_Email As String = ""
    Public Property MC_Email() As String
        Get
            Return mstr_MC_Email
        End Get
        Set(value As String)
            mstr_MC_Email = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("MC_Email"))

        End Set
    End Property
    ''' <summary>
    ''' Same construction as EmailHREF, applied to the main contact's email. A blank MC_Email gives
    ''' "mailto:" alone.
    ''' </summary>
    Public ReadOnly Property MC_EmailHREF() As String
        Get
            Return "mailto:" & MC_Email.Trim
        End Get
    End Property

    Private mstr_MC_Website As String = ""
    Public Property MC_Website() As String
        Get
            Return mstr_MC_Website
        End Get
        Set(value As String)
            mstr_MC_Website = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("MC_Website"))
        End Set
    End Property


    Private mbol_MC_Member As Boolean = False
    Public Property MC_Member() As Boolean
        Get
            Return mbol_MC_Member
        End Get
        Set(value As Boolean)
            mbol_MC_Member = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("MC_Member"))
        End Set
    End Property
    Private mbol_MC_OrgInd As Boolean = False
    Public Property MC_OrgInd() As Boolean
        Get
            Return mbol_MC_OrgInd
        End Get
        Set(value As Boolean)
            mbol_MC_OrgInd = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("MC_OrgInd"))
        End Set
    End Property


    Private mbol_MC_Prospect As Boolean = False
    Public Property MC_Prospect() As Boolean
        Get
            Return mbol_MC_Prospect
        End Get
        Set(value As Boolean)
            mbol_MC_Prospect = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("MC_Prospect"))
        End Set
    End Property
    Private mstr_MC_PhoneDefault As String = ""
    Public Property MC_PhoneDefault() As String
        Get
            Return mstr_MC_PhoneDefault
        End Get
        Set(value As String)
            mstr_MC_PhoneDefault = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("MC_PhoneDefault"))
        End Set
    End Property
    Private mdte_MC_DateChanged As Date = #1/1/1900#
    Public Property MC_DateChanged() As Date
        Get
            Return mdte_MC_DateChanged
        End Get
        Set(value As Date)
            mdte_MC_DateChanged = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("MC_DateChanged"))
        End Set
    End Property
    Private mstr_MC_IconColor As String = ""
    Public Property MC_IconColor() As String
        Get
            Return mstr_MC_IconColor
        End Get
        Set(value As String)
            mstr_MC_IconColor = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("MC_IconColor"))
        End Set
    End Property

#End Region

#Region "ProfileAddress"

    ''' <summary>
    ''' The mailing and billing fields in this region are separate from Address1 through Zip. The
    ''' address display members never read them.
    ''' </summary>
    Private mstr_ProfileAddress_MailingAddress1 As String = ""
    Public Property ProfileAddress_MailingAddress1() As String
        Get
            Return mstr_ProfileAddress_MailingAddress1
        End Get
        Set(value As String)
            mstr_ProfileAddress_MailingAddress1 = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("ProfileAddress_MailingAddress1"))
        End Set
    End Property
    Private mstr_ProfileAddress_MailingAddress2 As String = ""
    Public Property ProfileAddress_MailingAddress2() As String
        Get
            Return mstr_ProfileAddress_MailingAddress2
        End Get
        Set(value As String)
            mstr_ProfileAddress_MailingAddress2 = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("ProfileAddress_MailingAddress2"))
        End Set
    End Property

    Private mstr_ProfileAddress_MailingCity As String = ""
    Public Property ProfileAddress_MailingCity() As String
        Get
            Return mstr_ProfileAddress_MailingCity
        End Get
        Set(value As String)
            mstr_ProfileAddress_MailingCity = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("ProfileAddress_MailingCity"))
        End Set
    End Property


    Private mstr_ProfileAddress_MailingState As String = ""
    Public Property ProfileAddress_MailingState() As String
        Get
            Return mstr_ProfileAddress_MailingState
        End Get
        Set(value As String)
            mstr_ProfileAddress_MailingState = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("ProfileAddress_MailingState"))
        End Set
    End Property


    Private mstr_ProfileAddress_MailingZip As String = ""
    Public Property ProfileAddress_MailingZip() As String
        Get
            Return mstr_ProfileAddress_MailingZip
        End Get
        Set(value As String)
            mstr_ProfileAddress_MailingZip = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("ProfileAddress_MailingZip"))
        End Set
    End Property

    Private mstr_ProfileAddress_MailingZipExt As String = ""
    Public Property ProfileAddress_MailingZipExt() As String
        Get
            Return mstr_ProfileAddress_MailingZipExt
        End Get
        Set(value As String)
            mstr_ProfileAddress_MailingZipExt = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("ProfileAddress_MailingZipExt"))
        End Set
    End Property

    Private mstr_ProfileAddress_BillingAddress1 As String = ""
    Public Property ProfileAddress_BillingAddress1() As String
        Get
            Return mstr_ProfileAddress_BillingAddress1
        End Get
        Set(value As String)
            mstr_ProfileAddress_BillingAddress1 = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("ProfileAddress_BillingAddress1"))
        End Set
    End Property
    Private mstr_ProfileAddress_BillingAddress2 As String = ""
    Public Property ProfileAddress_BillingAddress2() As String
        Get
            Return mstr_ProfileAddress_BillingAddress2
        End Get
        Set(value As String)
            mstr_ProfileAddress_BillingAddress2 = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("ProfileAddress_BillingAddress2"))
        End Set
    End Property

    Private mstr_ProfileAddress_BillingCity As String = ""
    Public Property ProfileAddress_BillingCity() As String
        Get
            Return mstr_ProfileAddress_BillingCity
        End Get
        Set(value As String)
            mstr_ProfileAddress_BillingCity = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("ProfileAddress_BillingCity"))
        End Set
    End Property


    Private mstr_ProfileAddress_BillingState As String = ""
    Public Property ProfileAddress_BillingState() As String
        Get
            Return mstr_ProfileAddress_BillingState
        End Get
        Set(value As String)
            mstr_ProfileAddress_BillingState = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("ProfileAddress_BillingState"))
        End Set
    End Property


    Private mstr_ProfileAddress_BillingZip As String = ""
    Public Property ProfileAddress_BillingZip() As String
        Get
            Return mstr_ProfileAddress_BillingZip
        End Get
        Set(value As String)
            mstr_ProfileAddress_BillingZip = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("ProfileAddress_BillingZip"))
        End Set
    End Property

    Private mstr_ProfileAddress_BillingZipExt As String = ""
    Public Property ProfileAddress_BillingZipExt() As String
        Get
            Return mstr_ProfileAddress_BillingZipExt
        End Get
        Set(value As String)
            mstr_ProfileAddress_BillingZipExt = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("ProfileAddress_BillingZipExt"))
        End Set
    End Property

#End Region

#Region "Member"

    ''' <summary>
    ''' The derived MemberSince members below read this field directly. With the 1900 default they
    ''' report that year, January and day 1 rather than signalling that no date is set.
    ''' </summary>
    Private mdte_Member_MemberSince As Date = #1/1/1900#
    Public Property Member_MemberSince() As Date
        Get
            Return mdte_Member_MemberSince
        End Get
        Set(value As Date)
            mdte_Member_MemberSince = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("Member_MemberSince"))
        End Set
    End Property
    Public ReadOnly Property Member_MemberSince_AsShortDate() As String
        Get
            ' Formatted with the current culture's short date pattern, so the text depends on the
            ' thread culture of the caller.
            Return mdte_Member_MemberSince.ToShortDateString
        End Get
    End Property
    Public ReadOnly Property Member_MemberSince_Year() As Integer
        Get
            ' Equals 1900 whenever the date was never assigned, which is the only way these
            ' members show that the date is unset.
            Return mdte_Member_MemberSince.Year
        End Get
    End Property
    Public ReadOnly Property Member_MemberSince_Month() As Integer
        Get
            Return mdte_Member_MemberSince.Month
        End Get
    End Property
    Public ReadOnly Property Member_MemberSince_MonthName() As String
        Get
            ' Uses the Visual Basic runtime MonthName with the current culture. Date.Month is
            ' always 1 through 12, so the call cannot receive an invalid month.
            Return MonthName(mdte_Member_MemberSince.Month)
        End Get
    End Property
    Public ReadOnly Property Member_MemberSince_MonthNameAbbreviated() As String
        Get
            ' The True argument asks MonthName for the abbreviated form, still in the current
            ' culture.
            Return MonthName(mdte_Member_MemberSince.Month, True)
        End Get
    End Property
    Public ReadOnly Property Member_MemberSince_Day() As Integer
        Get
            Return mdte_Member_MemberSince.Day
        End Get
    End Property

    Private mstr_Member_MemberSource As String = ""
    Public Property Member_MemberSource() As String
        Get
            Return mstr_Member_MemberSource
        End Get
        Set(value As String)
            mstr_Member_MemberSource = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("Member_MemberSource"))
        End Set
    End Property


#End Region

#Region "MemberActivity"
    ''' <summary>
    ''' Type and date of the last activity are stored separately and are not checked against each
    ''' other.
    ''' </summary>
    Private mstr_MemberActivity_LastActivityType As String = ""
    Public Property MemberActivity_LastActivityType() As String
        Get
            Return mstr_MemberActivity_LastActivityType
        End Get
        Set(value As String)
            mstr_MemberActivity_LastActivityType = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("MemberActivity_LastActivityType"))
        End Set
    End Property
    Private mdte_MemberActivity_LastActivityDate As Date = #1/1/1900#
    Public Property MemberActivity_LastActivityDate() As Date
        Get
            Return mdte_MemberActivity_LastActivityDate
        End Get
        Set(value As Date)
            mdte_MemberActivity_LastActivityDate = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("MemberActivity_LastActivityDate"))
        End Set
    End Property
#End Region

#Region "Listing"

    Private mstr_Listing_PrimaryListingCategory As String = ""
    Public Property Listing_PrimaryListingCategory() As String
        Get
            Return mstr_Listing_PrimaryListingCategory
        End Get
        Set(value As String)
            mstr_Listing_PrimaryListingCategory = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("Listing_PrimaryListingCategory"))
        End Set
    End Property
    Private mstr_Listing_PrimaryListingSubCategory As String = ""
    Public Property Listing_PrimaryListingSubCategory() As String
        Get
            Return mstr_Listing_PrimaryListingSubCategory
        End Get
        Set(value As String)
            mstr_Listing_PrimaryListingSubCategory = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("Listing_PrimaryListingSubCategory"))
        End Set
    End Property
    Private mstr_Listing_PrimaryListingDescr As String = ""
    Public Property Listing_PrimaryListingDescr() As String
        Get
            Return mstr_Listing_PrimaryListingDescr
        End Get
        Set(value As String)
            mstr_Listing_PrimaryListingDescr = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("Listing_PrimaryListingDescr"))
        End Set
    End Property
#End Region


#Region "ProfileNotes"

    ''' <summary>
    ''' Free text stored as given, with no trimming or length rule in this class.
    ''' </summary>
    Private mstr_ProfileNotes_Notes As String = ""
    Public Property ProfileNotes_Notes() As String
        Get
            Return mstr_ProfileNotes_Notes
        End Get
        Set(value As String)
            mstr_ProfileNotes_Notes = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("ProfileNotes_Notes"))
        End Set
    End Property
#End Region


#Region "SearchAdditional"

    ''' <summary>
    ''' Declared without Shadows, so it implicitly hides the base member of the same name. Get and
    ''' Set both forward to MyBase, no field is kept here, and no PropertyChanged is raised on set.
    ''' </summary>
    Public Property ObjectSortValue1() As Object
        Get
            Return MyBase.ObjectSortValue1
        End Get
        Set(value As Object)
            MyBase.ObjectSortValue1 = value
        End Set
    End Property

#End Region

#Region "UI-Fill"

    ''' <summary>
    ''' The UI-fill group holds display values that are only stored here. No member of this class
    ''' computes them.
    ''' </summary>
    Private mstr_IndividualRelatedProfileOrgName As String = ""
    Public Property IndividualRelatedProfileOrgName() As String
        Get
            Return mstr_IndividualRelatedProfileOrgName
        End Get
        Set(value As String)
            mstr_IndividualRelatedProfileOrgName = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("IndividualRelatedProfileOrgName"))
        End Set
    End Property

    Private mstr_IconColor As String = ""
    Public Property IconColor() As String
        Get
            Return mstr_IconColor
        End Get
        Set(value As String)
            mstr_IconColor = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("IconColor"))
        End Set
    End Property

#End Region


    ''' <summary>
    ''' The four flags below split profiles by Member and OrgInd. For each of the four combinations,
    ''' exactly one of OrgMember, OrgNonMember, IndMember and IndNonMember returns True.
    ''' </summary>
    Public ReadOnly Property OrgMember() As Boolean
        Get
            If Me.Member = True And Me.OrgInd = True Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property
    ''' <summary>
    ''' True only for an organization whose Member flag is False.
    ''' </summary>
    Public ReadOnly Property OrgNonMember() As Boolean
        Get
            If Me.Member = False And Me.OrgInd = True Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property
    ''' <summary>
    ''' True only for an individual, meaning OrgInd is False, whose Member flag is True.
    ''' </summary>
    Public ReadOnly Property IndMember() As Boolean
        Get
            If Me.Member = True And Me.OrgInd = False Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property
    ''' <summary>
    ''' True only when both Member and OrgInd are False. A newly constructed profile therefore lands
    ''' here.
    ''' </summary>
    Public ReadOnly Property IndNonMember() As Boolean
        Get
            If Me.Member = False And Me.OrgInd = False Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property

    ''' <summary>
    ''' Builds a multi-line address from the trimmed Address1, Address2, City, State and Zip,
    ''' skipping blank parts. Lines are joined with CR LF, and Zip stays on the city line.
    ''' </summary>
    Public ReadOnly Property AddressDisplay() As String
        Get
            ' The accumulator starts empty. Each part checks it to decide whether a separator is
            ' needed before the part.
            Dim str As String = ""
            If Address1.Trim <> "" Then
                ' An empty accumulator means this is the first non-blank part, so no leading line
                ' break is written.
                If str.Trim = "" Then
                    str = str & Address1.Trim
                Else
                    ' A Visual Basic constant for carriage return plus line feed.
                    ' AddressDisplayHTML relies on exactly this pair when it converts breaks.
                    str = str & vbCrLf & Address1.Trim
                End If
            End If
            If Address2.Trim <> "" Then
                If str.Trim = "" Then
                    str = str & Address2.Trim
                Else
                    str = str & vbCrLf & Address2.Trim
                End If
            End If


            ' A blank City also drops State, because State is only written inside this branch.
            If City.Trim <> "" Then
                If str.Trim = "" Then
                    ' When City is the first part, State is not appended. For example, City "C"
                    ' and State "S" with blank address lines give "C" alone.
                    str = str & City.Trim
                Else
                    ' With a preceding address line, City and State share one new line, for
                    ' example "C, S". Without State, the line is the city alone.
                    If State.Trim <> "" Then
                        str = str & vbCrLf & City.Trim & ", " & State.Trim
                    Else
                        str = str & vbCrLf & City.Trim
                    End If
                End If
            End If
            ' Zip follows the last written part on the same line. For example, A1 "A", City "C",
            ' State "S" and Zip "Z" give "A" CR LF "C, S  Z".
            If Zip.Trim <> "" Then
                If str.Trim = "" Then
                    str = str & Zip.Trim
                Else
                    ' Two spaces separate Zip from the preceding text rather than a comma or a
                    ' line break.
                    str = str & "  " & Zip.Trim
                End If
            End If

            ' Returns "" when every part is blank. Callers such as
            ' ReportNameWithProfileIDAndAddressDisplay then show only a trailing space.
            Return str
        End Get
    End Property
    ''' <summary>
    ''' Follows the same rules as AddressDisplay but joins parts with ", " instead of line breaks.
    ''' For example, A1 "A", City "C", State "S" and Zip "Z" give "A, C, S  Z".
    ''' </summary>
    Public ReadOnly Property AddressDisplaySingleLine() As String
        Get
            Dim str As String = ""
            ' The part separator. The city-state pair still uses its own literal ", ", so changing
            ' this value does not change the separator between City and State.
            Dim strl As String = ", "
            If Address1.Trim <> "" Then
                If str.Trim = "" Then
                    str = str & Address1.Trim
                Else
                    str = str & strl & Address1.Trim
                End If
            End If
            If Address2.Trim <> "" Then
                If str.Trim = "" Then
                    str = str & Address2.Trim
                Else
                    str = str & strl & Address2.Trim
                End If
            End If


            ' Same as the multi-line version: State is written only when City is non-blank and an
            ' address line has already been written.
            If City.Trim <> "" Then
                If str.Trim = "" Then
                    str = str & City.Trim
                Else
                    If State.Trim <> "" Then
                        str = str & strl & City.Trim & ", " & State.Trim
                    Else
                        str = str & strl & City.Trim
                    End If
                End If
            End If
            If Zip.Trim <> "" Then
                If str.Trim = "" Then
                    str = str & Zip.Trim
                Else
                    ' Zip keeps the two-space join even in the single-line form, so it never gets
                    ' a comma before it.
                    str = str & "  " & Zip.Trim
                End If
            End If

            Return str
        End Get
    End Property
    ''' <summary>
    ''' Converts the CR LF pairs of AddressDisplay into HTML line breaks. Every other character of
    ''' the address is passed through as is.
    ''' </summary>
    Public ReadOnly Property AddressDisplayHTML() As String
        Get
            Return Me.AddressDisplay.Replace(vbCrLf, "<br />")
        End Get
    End Property
    ''' <summary>
    ''' For example, ReportName "R" and ProfileId 42 give "R (42)". The profile id is formatted with
    ''' ToString and the current culture.
    ''' </summary>
    Public ReadOnly Property ReportNameWithProfileID() As String
        Get
            Return Me.ReportName & " (" & Me.ProfileId.ToString & ")"
        End Get
    End Property

    ''' <summary>
    ''' Appends the multi-line AddressDisplay after a space, so the result can contain CR LF. With
    ''' no address parts it ends in a trailing space, as in "R (42) ".
    ''' </summary>
    Public ReadOnly Property ReportNameWithProfileIDAndAddressDisplay() As String
        Get
            Return Me.ReportName & " (" & Me.ProfileId.ToString & ") " & Me.AddressDisplay
        End Get
    End Property
    ''' <summary>
    ''' Joins ReportName and ASF with no separator; for example "R" and "Last, First" give "RLast,
    ''' First". Reading ASF here can also write the computed name into its backing field.
    ''' </summary>
    Public ReadOnly Property ReportNameWithASF() As String
        Get
            Return Me.ReportName & Me.ASF
        End Get
    End Property
End Class
