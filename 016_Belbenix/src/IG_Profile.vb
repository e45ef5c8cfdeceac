' Holds one profile's fields as ready-to-use SQL literals and runs the SQL that creates, updates,
' deletes and looks up profiles and their child rows, such as address, phone, notes, affiliation
' codes and audit trail. String property setters wrap each value in single quotes and double any
' quote inside it, so the getters and private fields can be spliced straight into statements;
' integer fields are spliced as plain numbers. Methods that take a connection and transaction
' point the shared SqlCommand1 at them and leave commit or rollback to the caller, while the
' lookup helpers open and close SqlConnection1 themselves. InsertProfileRecord and
' UpdateProfileChangesFromWeb read the fields, so callers set the properties first. The form
' helpers queue profile IDs and then show them together in the profiles main form.
Imports BelreNo
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.Threading
Imports System.Globalization

''' <summary>
''' A designer-sited component whose instance carries the state of a single profile and a queue of
''' profile IDs waiting to be shown.
''' </summary>
Public Class IG_Profile
    Inherits System.ComponentModel.Component

#Region " Component Designer generated code "

    ''' <summary>
    ''' Chains to the parameterless constructor, so the connection and command already exist before
    ''' the component registers itself with the container.
    ''' </summary>
    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        MyClass.New()

        'Required for Windows.Forms Class Composition Designer support
        Container.Add(Me)
    End Sub

    ''' <summary>
    ''' InitializeComponent sets the current thread's culture to en-US, points SqlConnection1 at the
    ''' application connection string and binds SqlCommand1 to it. Every method here that formats a
    ''' date or opens SqlConnection1 depends on this having run.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Component Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    'Component overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Only the designer container is disposed here; SqlConnection1 and SqlCommand1 are not
        ' added to components and are closed by the methods that open them.
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Default connection built from the application-wide connection string; the lookup methods
    ''' open it and close it around each query.
    ''' </summary>
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    ''' <summary>
    ''' Shared by every method. The transactional methods replace its Connection and Transaction,
    ''' and those settings stay on the instance until another method changes them.
    ''' </summary>
    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.  Do not modify it
    'using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        System.Threading.Thread.CurrentThread.CurrentCulture = New CultureInfo("en-US")

        'Instantiate the AppSettingsReader.
        Dim appSettings As System.Configuration.AppSettingsReader = New System.Configuration.AppSettingsReader
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection
        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand

        'SqlConnection1
        Me.SqlConnection1.ConnectionString = WC_ApplicationManager.ApplicationInstance.ConnectionString

        'SqlCommand1
        Me.SqlCommand1.Connection = Me.SqlConnection1

    End Sub

#End Region

#Region "Properties"

    ''' <summary>
    ''' Identity of the profile this instance represents. InsertProfileRecord overwrites it with the
    ''' new identity, and DeleteProfile uses it to choose the rows to remove.
    ''' </summary>
    Private m_ProfileID As Integer = 0
    Private m_OrgInd As Integer = 0
    ''' <summary>
    ''' Text fields start as "''", the SQL literal for an empty string, so a field that was never
    ''' set still yields a valid value in the INSERT and UPDATE statements.
    ''' </summary>
    Private m_OrgName As String = "''"
    Private m_Prefix As String = "''"
    Private m_FName As String = "''"
    Private m_LName As String = "''"
    Private m_MI As String = "''"
    Private m_ASF As String = "''"
    Private m_ReportName As String = "''"
    Private m_Suffix As String = "''"
    Private m_Address1 As String = "''"
    Private m_Address2 As String = "''"
    Private m_City As String = "''"
    Private m_State As String = "''"
    Private m_Zip As String = "''"
    Private m_ZipExt As String = "''"
    Private m_County As String = "''"
    Private m_Country As String = "''"
    Private m_HomePhone As String = "''"
    Private m_WorkPhone As String = "''"
    Private m_Ext As String = "''"
    Private m_Fax As String = "''"
    Private m_Email As String = "''"
    Private m_Website As String = "''"
    ''' <summary>
    ''' Member, Prospect, Employee and Vendor are 0/1 flags written as bare numbers.
    ''' InsertProfileRecord adds a 'Member' affiliation row only when Member is exactly 1.
    ''' </summary>
    Private m_Member As Integer = 0
    Private m_Prospect As Integer = 0
    Private m_Employee As Integer = 0
    Private m_Vendor As Integer = 0
    ''' <summary>
    ''' Stored in quoted form, so comparisons elsewhere test against "'Work'" and "'Home'" with the
    ''' quotes included. Left unset, it makes the work phone the default phone row on insert.
    ''' </summary>
    Private m_PhoneDefault As String = "'Work'"
    Private m_Title As String = "''"
    Private m_CellPhone As String = "''"
    ''' <summary>
    ''' Dates are kept as quoted text, exactly as the caller supplied them; no date parsing or
    ''' validation happens in this class.
    ''' </summary>
    Private m_DateCreated As String = "''"
    Private m_DateChanged As String = "''"
    Private m_EmployeesFT As Integer = 0
    Private m_EmployeesPT As Integer = 0
    Private m_PreferredContact As String = "''"
    Private m_InheritAddressFrom As Integer = 0
    Private m_InheritPhoneFrom As Integer = 0
    ''' <summary>
    ''' NextContactDate and BirthDate start as a quoted date literal rather than an empty string, so
    ''' an insert that never sets them still writes a date value to those columns.
    ''' </summary>
    Private m_NextContactDate As String = "'1/1/1900'"
    Private m_SoldBy As Integer = 0
    Private m_AssignedTo As Integer = 0
    Private m_EncryptedProfileID As String = ""
    Private m_Username As String = "''"
    Private m_Password As String = "''"
    Private m_Gender As String = "''"
    Private m_BirthDate As String = "'1/1/1900'"
    Private m_ProfileTypeId As Integer = 0

    ''' <summary>
    ''' Profile IDs queued for the profiles main form. Each queue call appends one, and nothing in
    ''' this class removes them, so every show passes all IDs queued so far on this instance.
    ''' </summary>
    Private mary_ProfileIDs As New ArrayList
    ''' <summary>
    ''' 0 means no record was requested as the current one. When several queued IDs set the flag,
    ''' the last one wins.
    ''' </summary>
    Private mint_ProfileIDToSetAsCurrentRecordInDataSet As Integer = 0
    ''' <summary>
    ''' -1 means no tab was requested; only a non-negative index overwrites it.
    ''' </summary>
    Private mint_SelectedProfileMainTabIndex As Integer = -1


    ''' <summary>
    ''' Integer properties store and return the value unchanged. They are concatenated into SQL as
    ''' numbers, so they need no quoting.
    ''' </summary>
    Public Property ProfileID() As Integer
        Get
            Return m_ProfileID
        End Get
        Set(ByVal Value As Integer)
            m_ProfileID = Value
        End Set
    End Property

    ''' <summary>
    ''' Written as a bare number into the OrgInd column; nothing in this class tests its value.
    ''' </summary>
    Public Property OrgInd() As Integer
        Get
            Return m_OrgInd
        End Get
        Set(ByVal Value As Integer)
            m_OrgInd = Value
        End Set
    End Property

    Public Property OrgName() As String
        Get
            Return m_OrgName
        End Get
        Set(ByVal Value As String)
            ' Turns raw text into a quoted SQL literal: O'Brien becomes 'O''Brien'. The getter
            ' returns that quoted form, not the original text, so reading a property and assigning
            ' it back quotes the value a second time.
            m_OrgName = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property Prefix() As String
        Get
            Return m_Prefix
        End Get
        Set(ByVal Value As String)
            m_Prefix = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property FName() As String
        Get
            Return m_FName
        End Get
        Set(ByVal Value As String)
            m_FName = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property LName() As String
        Get
            Return m_LName
        End Get
        Set(ByVal Value As String)
            m_LName = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property MI() As String
        Get
            Return m_MI
        End Get
        Set(ByVal Value As String)
            m_MI = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property Suffix() As String
        Get
            Return m_Suffix
        End Get
        Set(ByVal Value As String)
            m_Suffix = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property ASF() As String
        Get
            Return m_ASF
        End Get
        Set(ByVal Value As String)
            m_ASF = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property ReportName() As String
        Get
            Return m_ReportName
        End Get
        Set(ByVal Value As String)
            m_ReportName = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property Address1() As String
        Get
            Return m_Address1
        End Get
        Set(ByVal Value As String)
            m_Address1 = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property Address2() As String
        Get
            Return m_Address2
        End Get
        Set(ByVal Value As String)
            m_Address2 = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property City() As String
        Get
            Return m_City
        End Get
        Set(ByVal Value As String)
            m_City = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property State() As String
        Get
            Return m_State
        End Get
        Set(ByVal Value As String)
            m_State = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property Zip() As String
        Get
            Return m_Zip
        End Get
        Set(ByVal Value As String)
            m_Zip = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property ZipExt() As String
        Get
            Return m_ZipExt
        End Get
        Set(ByVal Value As String)
            m_ZipExt = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property County() As String
        Get
            Return m_County
        End Get
        Set(ByVal Value As String)
            m_County = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property Country() As String
        Get
            Return m_Country
        End Get
        Set(ByVal Value As String)
            m_Country = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property Email() As String
        Get
            Return m_Email
        End Get
        Set(ByVal Value As String)
            m_Email = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property Website() As String
        Get
            Return m_Website
        End Get
        Set(ByVal Value As String)
            m_Website = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property HomePhone() As String
        Get
            Return m_HomePhone
        End Get
        Set(ByVal Value As String)
            m_HomePhone = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property WorkPhone() As String
        Get
            Return m_WorkPhone
        End Get
        Set(ByVal Value As String)
            m_WorkPhone = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property Ext() As String
        Get
            Return m_Ext
        End Get
        Set(ByVal Value As String)
            m_Ext = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property Fax() As String
        Get
            Return m_Fax
        End Get
        Set(ByVal Value As String)
            m_Fax = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property CellPhone() As String
        Get
            Return m_CellPhone
        End Get
        Set(ByVal Value As String)
            m_CellPhone = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property PhoneDefault() As String
        Get
            Return m_PhoneDefault
        End Get
        Set(ByVal Value As String)
            m_PhoneDefault = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    ''' <summary>
    ''' Member feeds two places: the Member column, and the extra 'Member' affiliation row that
    ''' InsertProfileRecord writes only when the value is 1.
    ''' </summary>
    Public Property Member() As Integer
        Get
            Return m_Member
        End Get
        Set(ByVal Value As Integer)
            m_Member = Value
        End Set
    End Property

    Public Property Prospect() As Integer
        Get
            Return m_Prospect
        End Get
        Set(ByVal Value As Integer)
            m_Prospect = Value
        End Set
    End Property

    Public Property Employee() As Integer
        Get
            Return m_Employee
        End Get
        Set(ByVal Value As Integer)
            m_Employee = Value
        End Set
    End Property

    Public Property Vendor() As Integer
        Get
            Return m_Vendor
        End Get
        Set(ByVal Value As Integer)
            m_Vendor = Value
        End Set
    End Property

    Public Property Title() As String
        Get
            Return m_Title
        End Get
        Set(ByVal Value As String)
            m_Title = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    ''' <summary>
    ''' The caller supplies already formatted date text; the setter only quotes it, so the SQL
    ''' Server conversion of that text decides the stored date.
    ''' </summary>
    Public Property DateCreated() As String
        Get
            Return m_DateCreated
        End Get
        Set(ByVal Value As String)
            m_DateCreated = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property DateChanged() As String
        Get
            Return m_DateChanged
        End Get
        Set(ByVal Value As String)
            m_DateChanged = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property EmployeesFT() As Integer
        Get
            Return m_EmployeesFT
        End Get
        Set(ByVal Value As Integer)
            m_EmployeesFT = Value
        End Set
    End Property

    Public Property EmployeesPT() As Integer
        Get
            Return m_EmployeesPT
        End Get
        Set(ByVal Value As Integer)
            m_EmployeesPT = Value
        End Set
    End Property

    Public Property PreferredContact() As String
        Get
            Return m_PreferredContact
        End Get
        Set(ByVal Value As String)
            m_PreferredContact = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    ''' <summary>
    ''' 0 means the profile has its own address. A non-zero value is the ProfileID of the profile
    ''' whose address UpdateInhertedProfiles copies onto this one.
    ''' </summary>
    Public Property InheritAddressFrom() As Integer
        Get
            Return m_InheritAddressFrom
        End Get
        Set(ByVal Value As Integer)
            m_InheritAddressFrom = Value
        End Set
    End Property

    ''' <summary>
    ''' Same meaning as InheritAddressFrom, but for work phone, home phone, fax and the default
    ''' phone row.
    ''' </summary>
    Public Property InheritPhoneFrom() As Integer
        Get
            Return m_InheritPhoneFrom
        End Get
        Set(ByVal Value As Integer)
            m_InheritPhoneFrom = Value
        End Set
    End Property

    Public Property NextContactDate() As String
        Get
            Return m_NextContactDate
        End Get
        Set(ByVal Value As String)
            m_NextContactDate = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property SoldBy() As Integer
        Get
            Return m_SoldBy
        End Get
        Set(ByVal Value As Integer)
            m_SoldBy = Value
        End Set
    End Property

    Public Property AssignedTo() As Integer
        Get
            Return m_AssignedTo
        End Get
        Set(ByVal Value As Integer)
            m_AssignedTo = Value
        End Set
    End Property

    ''' <summary>
    ''' Unlike the setters above, these four call the String instance method Replace, so assigning
    ''' Nothing raises a NullReferenceException instead of being quoted.
    ''' </summary>
    Public Property Username() As String
        Get
            Return m_Username
        End Get
        Set(ByVal Value As String)
            m_Username = "'" & Value.Replace("'", "''") & "'"
        End Set
    End Property

    Public Property Password() As String
        Get
            Return m_Password
        End Get
        Set(ByVal Value As String)
            m_Password = "'" & Value.Replace("'", "''") & "'"
        End Set
    End Property

    Public Property Gender() As String
        Get
            Return m_Gender
        End Get
        Set(ByVal Value As String)
            m_Gender = "'" & Value.Replace("'", "''") & "'"
        End Set
    End Property

    Public Property BirthDate() As String
        Get
            Return m_BirthDate
        End Get
        Set(ByVal Value As String)
            m_BirthDate = "'" & Value.Replace("'", "''") & "'"
        End Set
    End Property

    ''' <summary>
    ''' A positive value adds the ProfileTypeId column to the insert; 0 or less leaves the column
    ''' out.
    ''' </summary>
    Public Property ProfileTypeId() As Integer
        Get
            Return m_ProfileTypeId
        End Get
        Set(ByVal Value As Integer)
            m_ProfileTypeId = Value
        End Set
    End Property


#End Region

#Region "Routines"


    ''' <summary>
    ''' Inserts the profile from the current field values and then writes its dependent rows: the
    ''' encrypted ID, the default address, the default phone, an empty notes row, the 'All'
    ''' affiliation, an optional 'Member' affiliation, an audit record and the primary email. Every
    ''' statement runs on the caller's connection and transaction, so if one fails part way, the
    ''' rollback is left to the caller. The returned text is a fixed confirmation, and errors are
    ''' rethrown.
    ''' </summary>
    Public Function InsertProfileRecord(ByVal TransactionConnection As SqlConnection, ByVal TransactionObject As SqlTransaction, Optional ByVal ProfileStatus As String = "") As String

        Dim strProfileInsertStatement As String = ""
        Dim strPhoneNumberToInsert As String
        ' Four statement variants cover whether ProfileTypeId and custstatus are written. For
        ' example, ProfileTypeId 0 with an empty status leaves both columns out. The status
        ' arrives as raw text rather than through a setter, so it is quoted inline.
        If m_ProfileTypeId > 0 Then
            If ProfileStatus <> "" Then
                ' Values are joined in exactly the order of the column list. A new column must be
                ' added at the matching position in all four statements, or values shift into the
                ' wrong columns.
                strProfileInsertStatement = "Insert Into Profile(OrgInd, OrgName, ASF, ReportName, Address1, Address2, City, State, " & _
                    "Zip, ZipExt, County, Country, WorkPhone, Ext, Homephone, CellPhone, Fax, Website, " & _
                    "Email, Prefix, FirstName, MI, LastName, Suffix, Title, PhoneDefault, Member, Prospect, " & _
                    "Employee, Vendor, DateCreated, DateChanged, InheritAddressFrom, InheritPhoneFrom, " & _
                    "NextContactDate, SoldBy, AssignedTo, Username, Password, Gender, BirthDate, EmployeesFT, EmployeesPT, custstatus, ProfileTypeId) " & _
                    "VALUES(" & m_OrgInd & ", " & m_OrgName & ", " & m_ASF & ", " & m_ReportName & ", " & m_Address1 & ", " & _
                    m_Address2 & ", " & m_City & ", " & m_State & ", " & m_Zip & ", " & m_ZipExt & ", " & _
                    m_County & ", " & m_Country & ", " & m_WorkPhone & ", " & m_Ext & ", " & m_HomePhone & ", " & _
                    m_CellPhone & ", " & m_Fax & ", " & m_Website & ", " & m_Email & ", " & m_Prefix & ", " & _
                    m_FName & ", " & m_MI & ", " & m_LName & ", " & m_Suffix & ", " & m_Title & ", " & _
                    m_PhoneDefault & ", " & m_Member.ToString & ", " & m_Prospect.ToString & ", " & _
                    m_Employee.ToString & ", " & m_Vendor.ToString & ", " & m_DateCreated & ", " & _
                    m_DateChanged & ", " & m_InheritAddressFrom.ToString & ", " & m_InheritPhoneFrom.ToString & ", " & _
                    m_NextContactDate & ", " & m_SoldBy.ToString & ", " & m_AssignedTo.ToString & ", " & _
                    m_Username & ", " & m_Password & ", " & m_Gender & ", " & m_BirthDate & ", " & _
                    m_EmployeesFT.ToString & ", " & m_EmployeesPT.ToString & ", " & "'" & Replace(ProfileStatus, "'", "''") & "', " & m_ProfileTypeId.ToString & ")"
            Else
                strProfileInsertStatement = "Insert Into Profile(OrgInd, OrgName, ASF, ReportName, Address1, Address2, City, State, " & _
                    "Zip, ZipExt, County, Country, WorkPhone, Ext, Homephone, CellPhone, Fax, Website, " & _
                    "Email, Prefix, FirstName, MI, LastName, Suffix, Title, PhoneDefault, Member, Prospect, " & _
                    "Employee, Vendor, DateCreated, DateChanged, InheritAddressFrom, InheritPhoneFrom, " & _
                    "NextContactDate, SoldBy, AssignedTo, Username, Password, Gender, BirthDate, EmployeesFT, EmployeesPT, ProfileTypeId) " & _
                    "VALUES(" & m_OrgInd & ", " & m_OrgName & ", " & m_ASF & ", " & m_ReportName & ", " & m_Address1 & ", " & _
                    m_Address2 & ", " & m_City & ", " & m_State & ", " & m_Zip & ", " & m_ZipExt & ", " & _
                    m_County & ", " & m_Country & ", " & m_WorkPhone & ", " & m_Ext & ", " & m_HomePhone & ", " & _
                    m_CellPhone & ", " & m_Fax & ", " & m_Website & ", " & m_Email & ", " & m_Prefix & ", " & _
                    m_FName & ", " & m_MI & ", " & m_LName & ", " & m_Suffix & ", " & m_Title & ", " & _
                    m_PhoneDefault & ", " & m_Member.ToString & ", " & m_Prospect.ToString & ", " & _
                    m_Employee.ToString & ", " & m_Vendor.ToString & ", " & m_DateCreated & ", " & _
                    m_DateChanged & ", " & m_InheritAddressFrom.ToString & ", " & m_InheritPhoneFrom.ToString & ", " & _
                    m_NextContactDate & ", " & m_SoldBy.ToString & ", " & m_AssignedTo.ToString & ", " & _
                    m_Username & ", " & m_Password & ", " & m_Gender & ", " & m_BirthDate & ", " & _
                    m_EmployeesFT.ToString & ", " & m_EmployeesPT.ToString & ", " & m_ProfileTypeId.ToString & ")"
            End If
        Else
            If ProfileStatus <> "" Then
                strProfileInsertStatement = "Insert Into Profile(OrgInd, OrgName, ASF, ReportName, Address1, Address2, City, State, " & _
                    "Zip, ZipExt, County, Country, WorkPhone, Ext, Homephone, CellPhone, Fax, Website, " & _
                    "Email, Prefix, FirstName, MI, LastName, Suffix, Title, PhoneDefault, Member, Prospect, " & _
                    "Employee, Vendor, DateCreated, DateChanged, InheritAddressFrom, InheritPhoneFrom, " & _
                    "NextContactDate, SoldBy, AssignedTo, Username, Password, Gender, BirthDate, EmployeesFT, EmployeesPT, custstatus) " & _
                    "VALUES(" & m_OrgInd & ", " & m_OrgName & ", " & m_ASF & ", " & m_ReportName & ", " & m_Address1 & ", " & _
                    m_Address2 & ", " & m_City & ", " & m_State & ", " & m_Zip & ", " & m_ZipExt & ", " & _
                    m_County & ", " & m_Country & ", " & m_WorkPhone & ", " & m_Ext & ", " & m_HomePhone & ", " & _
                    m_CellPhone & ", " & m_Fax & ", " & m_Website & ", " & m_Email & ", " & m_Prefix & ", " & _
                    m_FName & ", " & m_MI & ", " & m_LName & ", " & m_Suffix & ", " & m_Title & ", " & _
                    m_PhoneDefault & ", " & m_Member.ToString & ", " & m_Prospect.ToString & ", " & _
                    m_Employee.ToString & ", " & m_Vendor.ToString & ", " & m_DateCreated & ", " & _
                    m_DateChanged & ", " & m_InheritAddressFrom.ToString & ", " & m_InheritPhoneFrom.ToString & ", " & _
                    m_NextContactDate & ", " & m_SoldBy.ToString & ", " & m_AssignedTo.ToString & ", " & _
                    m_Username & ", " & m_Password & ", " & m_Gender & ", " & m_BirthDate & ", " & _
                    m_EmployeesFT.ToString & ", " & m_EmployeesPT.ToString & ", " & "'" & Replace(ProfileStatus, "'", "''") & "')"
            Else
                strProfileInsertStatement = "Insert Into Profile(OrgInd, OrgName, ASF, ReportName, Address1, Address2, City, State, " & _
                    "Zip, ZipExt, County, Country, WorkPhone, Ext, Homephone, CellPhone, Fax, Website, " & _
                    "Email, Prefix, FirstName, MI, LastName, Suffix, Title, PhoneDefault, Member, Prospect, " & _
                    "Employee, Vendor, DateCreated, DateChanged, InheritAddressFrom, InheritPhoneFrom, " & _
                    "NextContactDate, SoldBy, AssignedTo, Username, Password, Gender, BirthDate, EmployeesFT, EmployeesPT) " & _
                    "VALUES(" & m_OrgInd & ", " & m_OrgName & ", " & m_ASF & ", " & m_ReportName & ", " & m_Address1 & ", " & _
                    m_Address2 & ", " & m_City & ", " & m_State & ", " & m_Zip & ", " & m_ZipExt & ", " & _
                    m_County & ", " & m_Country & ", " & m_WorkPhone & ", " & m_Ext & ", " & m_HomePhone & ", " & _
                    m_CellPhone & ", " & m_Fax & ", " & m_Website & ", " & m_Email & ", " & m_Prefix & ", " & _
                    m_FName & ", " & m_MI & ", " & m_LName & ", " & m_Suffix & ", " & m_Title & ", " & _
                    m_PhoneDefault & ", " & m_Member.ToString & ", " & m_Prospect.ToString & ", " & _
                    m_Employee.ToString & ", " & m_Vendor.ToString & ", " & m_DateCreated & ", " & _
                    m_DateChanged & ", " & m_InheritAddressFrom.ToString & ", " & m_InheritPhoneFrom.ToString & ", " & _
                    m_NextContactDate & ", " & m_SoldBy.ToString & ", " & m_AssignedTo.ToString & ", " & _
                    m_Username & ", " & m_Password & ", " & m_Gender & ", " & m_BirthDate & ", " & _
                    m_EmployeesFT.ToString & ", " & m_EmployeesPT.ToString & ")"
            End If
        End If
        Dim strProfileAddressInsertStatement As String = " "
        Dim strProfilePhoneInsertStatement As String
        Dim strNotesInsert As String
        Dim strAffproInsert As String
        Dim intAffproRowsInserted As Integer = 0
        Dim strProfileStatus As String = ""
        Try
            'Get the connection
            SqlCommand1.Connection = TransactionConnection
            ' The command must carry the transaction that owns the connection; SqlClient refuses
            ' to execute a command on a connection with a pending local transaction unless that
            ' transaction is set on it.
            SqlCommand1.Transaction = TransactionObject
            SqlCommand1.CommandText = strProfileInsertStatement
            SqlCommand1.ExecuteNonQuery()
            ' @@Identity returns the last identity value created on this connection, so it has to
            ' run right after the profile insert and before any other insert. The Object result is
            ' converted implicitly into m_ProfileID.
            SqlCommand1.CommandText = " Select @@Identity"
            m_ProfileID = SqlCommand1.ExecuteScalar

            Dim eEnc As New IG_Encryption
            ' The ID only exists after the insert, so its encrypted form is written back with a
            ' second statement in the same transaction.
            Dim sEncProfileId As String = "'" & eEnc.Encrypt(m_ProfileID.ToString) & "'"
            SqlCommand1.CommandText = "Update Profile Set EncryptedProfileID = " & _
                sEncProfileId & " Where ProfileID = " & m_ProfileID.ToString
            SqlCommand1.ExecuteNonQuery()
            Dim eAT As New IG_AddressType
            ' Looks up the id of the address type named DEFAULT; the new address row stores both
            ' this id and the literal type name 'Default'.
            Dim iAddressTypeID As Integer = eAT.GetAddressTypeID("DEFAULT")
            ' Uses the same address fields just written to Profile, so the profile row and its
            ' default address row start out identical. Later updates match this row by AddressType
            ' = 'Default'.
            strProfileAddressInsertStatement = "Insert Into ProfileAddress(ProfileID, AddressTypeID, AddressType, Address1, Address2, City, State, " & _
                "Zip, ZipExt, County, Country, DateCreated, DateChanged)" & _
                "Values(" & m_ProfileID.ToString & ", " & iAddressTypeID.ToString & ", 'Default', " & m_Address1 & ", " & _
                m_Address2 & ", " & m_City & ", " & m_State & ", " & m_Zip & ", " & m_ZipExt & ", " & _
                m_County & ", " & m_Country & ", " & m_DateCreated & ", " & m_DateChanged & ")"

            SqlCommand1.CommandText = strProfileAddressInsertStatement
            SqlCommand1.ExecuteNonQuery()

            ' The quotes are part of the comparison. Only "'Work'" picks the work phone; any other
            ' value, such as 'Home' or 'Cell', makes the home phone the default phone row.
            If m_PhoneDefault = "'Work'" Then
                strPhoneNumberToInsert = m_WorkPhone
            Else
                strPhoneNumberToInsert = m_HomePhone
            End If
            strProfilePhoneInsertStatement = "Insert Into ProfilePhone(ProfileID, PhoneType, Descr, DateCreated, DateChanged, Phone)" & _
                "Values(" & m_ProfileID.ToString & ", 'Default', 'Default Phone Number', " & _
                m_DateCreated & ", " & m_DateChanged & ", " & strPhoneNumberToInsert & ")"

            SqlCommand1.CommandText = strProfilePhoneInsertStatement
            SqlCommand1.ExecuteNonQuery()

            ' Every new profile gets exactly one notes row, holding empty text.
            strNotesInsert = "Insert Into ProfileNotes(ProfileID, Notes)VALUES(" & m_ProfileID.ToString & ", '')"
            SqlCommand1.CommandText = strNotesInsert
            SqlCommand1.ExecuteNonQuery()

            ' Every profile is placed in the 'All' affiliation, and 'Member' is added on top when
            ' the flag is 1. FlagProfileAsNotMemberIfNecessary later removes only the 'Member'
            ' row.
            strAffproInsert = "Insert Into AffPro(AffCode, ProfileID)Values('All', " & m_ProfileID.ToString & ")"
            SqlCommand1.CommandText = strAffproInsert
            SqlCommand1.ExecuteNonQuery()

            If m_Member = 1 Then
                strAffproInsert = "Insert Into AffPro(AffCode, ProfileID)Values('Member', " & m_ProfileID.ToString & ")"
                SqlCommand1.CommandText = strAffproInsert
                SqlCommand1.ExecuteNonQuery()
            End If


            'Audit Trail (insert)
            Dim auditHelper As IG_Audit = New IG_Audit
            ' Audit rows are written only when profile auditing is on. They use the same
            ' transaction, so they roll back together with the insert.
            If auditHelper.AuditProfile Then
                auditHelper.CreateAuditRecordsForInsert("ProfileID", _
                    m_ProfileID, "Profile", WC_ApplicationManager.ApplicationInstance.WC_UserNum, "", True, _
                    TransactionConnection, TransactionObject)
            End If

            ' Removing quotes recovers the raw address from its literal form. This strips every
            ' apostrophe, including one that belongs to the address itself.
            WC_ProfileEmailManager.UpdateOrInsertEmailAsPrimaryEmail(m_Email.Replace("'", ""), m_ProfileID, TransactionConnection, TransactionObject)

            Return "Profile Record Saved"
        Catch ex As Exception
            Throw ex
        End Try
    End Function


    ''' <summary>
    ''' Rewrites the 'Default' rows of ProfileAddress and ProfilePhone for iProfileID from the
    ''' current fields. The phone may arrive in quoted form, so all quotes are removed and it is
    ''' wrapped once: "'555-0100'" becomes 555-0100, then '555-0100'. If a profile has no 'Default'
    ''' row, the UPDATE affects nothing and no error is raised.
    ''' </summary>
    Public Function UpdateProfileChildTables(ByVal iProfileID As Integer, ByVal sDefaultPhoneNumber As String, ByVal TransactionConnection As SqlConnection, ByVal TransactionObject As SqlTransaction) As String
        sDefaultPhoneNumber = "'" & Replace(sDefaultPhoneNumber, "'", "") & "'"
        Try

            SqlCommand1.Connection = TransactionConnection
            SqlCommand1.Transaction = TransactionObject

            ' Only the address columns and DateChanged are written; the type and the created date
            ' stay as they were inserted.
            SqlCommand1.CommandText = "Update ProfileAddress Set Address1 = " & m_Address1 & ", Address2 = " & m_Address2 & ", City = " & m_City & ", " & _
                "State = " & m_State & ", Zip = " & m_Zip & ", ZipExt = " & m_ZipExt & ", County = " & m_County & ", " & _
                "Country = " & m_Country & ", DateChanged = " & m_DateChanged & " Where AddressType = 'Default' and ProfileID = " & iProfileID.ToString
            SqlCommand1.ExecuteNonQuery()

            SqlCommand1.CommandText = "Update ProfilePhone Set Phone = " & sDefaultPhoneNumber & ", DateChanged = " & m_DateChanged & _
                " Where PhoneType = 'Default' and ProfileID = " & iProfileID.ToString
            SqlCommand1.ExecuteNonQuery()

            Return "Profile Address and Phone Tables Updated"
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Deletes the profile in m_ProfileID and its dependent rows in one batch on the caller's
    ''' transaction. Two guards run first: the user's role must have access type 2 on the delete
    ''' element, and the profile must have no past-due invoice total and no unapplied payments.
    ''' Either guard throws before anything is deleted or audited.
    ''' </summary>
    Public Function DeleteProfile(ByVal TransactionConnection As SqlConnection, ByVal TransactionObject As SqlTransaction) As String
        Try

            Dim objUserSecurityAccess As New IG_UserSecurity
            ' The element name is passed exactly as written, leading spaces included, so any
            ' lookup depends on that exact text.
            Dim iAccessTypeID As Integer = objUserSecurityAccess.GetAccessTypeForSecurityElementandUserRoleID(WC_ApplicationManager.ApplicationInstance.WC_UserRoleID, "         Delete Profile")

            If iAccessTypeID <> 2 Then
                Throw New System.Exception("Your user role does not allow you to delete Profiles.")
            End If

            SqlCommand1.Connection = TransactionConnection
            SqlCommand1.Transaction = TransactionObject

            Dim inv As New IG_Invoice
            Dim up As New IG_UnappliedPayment

            ' VB's Or evaluates both lookups even when the first one is already positive.
            If inv.GetTotalOfAllPastDueInvoiceAmounts(m_ProfileID) > 0 Or up.GetUnappliedPaymentsForProfile(m_ProfileID) > 0 Then
                Throw New System.Exception("This Profile cannot be deleted because it has outstanding transactions")
            End If

            'See if an audit should be done and do it
            Dim eAudit As New IG_Audit
            ' The delete audit is written before the deletes run, inside the same transaction, so
            ' it is discarded if the batch fails and the caller rolls back.
            If eAudit.AuditProfile() Then
                eAudit.CreateAuditRecordsForDelete("ProfileID", m_ProfileID, "Profile", WC_ApplicationManager.ApplicationInstance.WC_UserNum, "", True, TransactionConnection, TransactionObject)
            End If

            ' The statements are concatenated into one batch, and T-SQL accepts either a space or
            ' a semicolon between them. Rows that point at a parent go before that parent:
            ' responses and promo codes before EventSignUps, attendees and attendee headers before
            ' EventRegistrationHeader, and line items and payments before Invoice.
            Dim strCommand As String = "Delete From AffPro Where ProfileID = " & m_ProfileID.ToString
            strCommand = strCommand & " Delete From Billing Where ProfileID = " & m_ProfileID.ToString
            strCommand = strCommand & " Delete From CommitteeMember Where ProfileID = " & m_ProfileID.ToString
            strCommand = strCommand & " Delete From Contact Where ProfileID = " & m_ProfileID.ToString
            strCommand = strCommand & "; Delete From EventCustomRegFieldResponses Where EventCustomRegFieldResponses.AttendeeID in (Select EventAttendees.AttendeeID From EventAttendees Where ProfileID = " & m_ProfileID.ToString & ")"
            strCommand = strCommand & "; Delete From EventCustomRegFieldResponses Where EventCustomRegFieldResponses.SignUpID in (Select EventSignUps.EventSignUpID From EventSignUps Where ProfileID = " & m_ProfileID.ToString & ")"
            strCommand = strCommand & "; Delete From EventCustomRegFieldResponses Where EventCustomRegFieldResponses.ProfileID = " & m_ProfileID.ToString
            strCommand = strCommand & "; Delete From EventSignUpEventPricePromoCode Where EventSignUpEventPricePromoCode.EventSignUpID in (Select EventSignUps.EventSignUpID From EventSignUps Where ProfileID = " & m_ProfileID.ToString & ")"
            strCommand = strCommand & " Delete EventAttendees From EventAttendees INNER JOIN EventAttendeeHeader ON EventAttendees.AttendeeHeaderId = EventAttendeeHeader.AttendeeHeaderId INNER JOIN EventRegistrationHeader ON EventAttendeeHeader.RegistrationHeaderId = EventRegistrationHeader.RegistrationHeaderId Where EventRegistrationHeader.ProfileID =" & m_ProfileID.ToString
            strCommand = strCommand & " Delete EventAttendeeHeader FROM EventAttendeeHeader INNER JOIN EventRegistrationHeader ON EventAttendeeHeader.RegistrationHeaderId = EventRegistrationHeader.RegistrationHeaderId WHERE EventRegistrationHeader.ProfileID = " & m_ProfileID.ToString
            strCommand = strCommand & " Delete From EventSignUps Where ProfileID = " & m_ProfileID.ToString
            ' Line items and payments are found through their join to Invoice, so they must be
            ' deleted before the Invoice rows they join on.
            strCommand = strCommand & " Delete From InvoiceLineItem From InvoiceLineItem Inner Join Invoice on Invoice.InvoiceNum = InvoiceLineItem.InvoiceNum Where Invoice.ProfileID = " & m_ProfileID.ToString
            strCommand = strCommand & " Delete From InvoicePayments From InvoicePayments Inner Join Invoice on Invoice.InvoiceNum = InvoicePayments.InvoiceNumber Where Invoice.ProfileID = " & m_ProfileID.ToString
            strCommand = strCommand & " Delete From Invoice Where ProfileID = " & m_ProfileID.ToString
            strCommand = strCommand & " DELETE FROM EventRegistrationHeader WHERE ProfileID = " & m_ProfileID.ToString
            strCommand = strCommand & " Delete From Listing Where ProfileID = " & m_ProfileID.ToString
            strCommand = strCommand & " Delete From Member Where ProfileID = " & m_ProfileID.ToString
            strCommand = strCommand & " Delete From MemberActivity Where ProfileID = " & m_ProfileID.ToString
            strCommand = strCommand & " Delete From PaymentHeader Where ProfileID = " & m_ProfileID.ToString
            strCommand = strCommand & "; Delete From CertificationActivity WHERE CertificationActivity.ProfileID = " & m_ProfileID.ToString
            strCommand = strCommand & "; Delete From ProfileCertificationType WHERE ProfileCertificationType.ProfileID = " & m_ProfileID.ToString

            ' Delete All Profile Benefit Info
            strCommand = strCommand & "; DELETE ProfileBenefitActivity FROM ProfileBenefitActivity INNER JOIN ProfileBenefit ON ProfileBenefitActivity.ProfileBenefitId = ProfileBenefit.Id  WHERE ProfileID = " & m_ProfileID.ToString
            strCommand = strCommand & "; DELETE FROM ProfileBenefit WHERE ProfileID = " & m_ProfileID.ToString

            'Delete all the voter voice profiles when a profile is deleted
            strCommand = strCommand & " Delete From VoterVoiceProfile Where ProfileID = " & m_ProfileID.ToString
            strCommand = strCommand & " Delete From Profile Where ProfileID = " & m_ProfileID.ToString
            strCommand = strCommand & " Delete From ProfileAddress Where ProfileID = " & m_ProfileID.ToString
            strCommand = strCommand & " Delete From ProfileCustomFields Where ProfileID = " & m_ProfileID.ToString
            strCommand = strCommand & " Delete From ProfileNotes Where ProfileID = " & m_ProfileID.ToString
            strCommand = strCommand & " Delete From ProfilePhone Where ProfileID = " & m_ProfileID.ToString
            ' Relations are removed in both directions, whether the profile is the owner or the
            ' related side of the link.
            strCommand = strCommand & " Delete From ProfileRelations Where ProfileID = " & m_ProfileID.ToString & " OR RelProfileID = " & m_ProfileID.ToString
            strCommand = strCommand & " Delete From ReferralSummary Where ProfileID = " & m_ProfileID.ToString
            strCommand = strCommand & " Delete From SalesOpportunity Where ProfileID = " & m_ProfileID.ToString
            ' Time entries are found through their task, so they are deleted before the Tasks
            ' rows.
            strCommand = strCommand & " Delete From TasksUserTime From TasksUserTime Inner Join Tasks on Tasks.TaskID = TasksUserTime.TaskID Where Tasks.ProfileID = " & m_ProfileID.ToString
            strCommand = strCommand & " Delete From Tasks Where ProfileID = " & m_ProfileID.ToString

            strCommand = strCommand & "; DELETE FROM CGIGoCast WHERE ProfileID = " & m_ProfileID.ToString
            ' Permissions are removed both where the profile holds them and, in the next
            ' statement, where it is the target.
            strCommand = strCommand & "; DELETE FROM ProfilePermission WHERE ProfileID = " & m_ProfileID.ToString
            strCommand = strCommand & "; DELETE FROM ProfilePermission WHERE TargetProfileID = " & m_ProfileID.ToString

            'THIS IS WHERE ANY ADDITIONAL DELETE COMMANDS WILL NEED TO BE ADDED
            'REMEMBER TO ADD THEM TO THE DELETE STATEMENTS ON THE DELETE PROFILE BUTTON
            SqlCommand1.CommandText = strCommand
            ' The whole batch runs as one command. A failure in any statement surfaces here as an
            ' exception and leaves the rollback to the caller.
            SqlCommand1.ExecuteNonQuery()

            Return "Profile Deleted"

        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Returns the profile's ASF column, or an empty string when no row matches; if several rows
    ''' came back, the last one read would win. The Finally block closes the connection again when
    ''' the read throws.
    ''' </summary>
    Public Function GetProfileName(ByVal iProfileID As Integer) As String
        'This routine will open a connection, retrieve the ASF for the
        'profile passed in, then close the connection and return
        'set the return value to the ASF before closing the connection.
        Try
            Dim strProfileName As String = ""
            ' Opening an SqlConnection that is already open raises InvalidOperationException, so
            ' any earlier open state is cleared first.
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
            SqlCommand1.CommandText = "Select ASF from Profile Where ProfileID = " & iProfileID.ToString
            SqlConnection1.Open()
            Dim dr As SqlClient.SqlDataReader
            dr = SqlCommand1.ExecuteReader
            While dr.Read
                strProfileName = dr("ASF").ToString
            End While
            dr.Close()
            SqlConnection1.Close()
            Return strProfileName
        Catch ex As Exception
            Throw ex
        Finally
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Same open, read and close pattern as GetProfileName, reading the Fax column; returns an
    ''' empty string when the profile is not found.
    ''' </summary>
    Public Function GetProfileFax(ByVal iProfileID As Integer) As String
        'This routine will open a connection, retrieve the fax number for the
        'profile passed in, then close the connection and
        'set the return value to the fax number before closing the connection.
        Try
            Dim strFax As String = ""
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
            SqlCommand1.CommandText = "Select Fax from Profile Where ProfileID = " & iProfileID.ToString
            SqlConnection1.Open()
            Dim dr As SqlClient.SqlDataReader
            dr = SqlCommand1.ExecuteReader
            While dr.Read
                strFax = dr("Fax").ToString
            End While
            dr.Close()
            SqlConnection1.Close()
            Return strFax
        Catch ex As Exception
            Throw ex
        Finally
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Same pattern again, reading the Email column; a NULL value comes back as an empty string
    ''' through ToString.
    ''' </summary>
    Public Function GetProfileEmail(ByVal iProfileID As Integer) As String
        'This routine will open a connection, retrieve the email address for the
        'profile passed in, then close the connection and return that
        'value as the return value for the routine before closing the connection.
        Try
            Dim strEmail As String = ""
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
            SqlCommand1.CommandText = "Select Email from Profile Where ProfileID = " & iProfileID.ToString
            SqlConnection1.Open()
            Dim dr As SqlClient.SqlDataReader
            dr = SqlCommand1.ExecuteReader
            While dr.Read
                strEmail = dr("Email").ToString
            End While
            dr.Close()
            SqlConnection1.Close()
            Return strEmail
        Catch ex As Exception
            Throw ex
        Finally
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Removes only spaces, parentheses, hyphens and periods, keeping every other character: "(555)
    ''' 010-2233 x4" becomes 5550102233x4. A Nothing input throws.
    ''' </summary>
    Public Function RemovePhoneFormatting(ByVal PhoneNumber As String) As String
        'This routine will take the string passed in as a parameter
        'and return the same string with all the phone formatting removed
        Try
            Return PhoneNumber.Replace(" ", "").Replace("(", "").Replace(")", "").Replace("-", "").Replace(".", "")
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Lists profile IDs that may duplicate an entry: profiles whose ASF contains the given name,
    ''' or whose home or work phone contains the given digits once formatting is removed on both
    ''' sides. A blank sASF returns an empty list, even when phones are given. The optional
    ''' transaction comes before the connection in the parameter list.
    ''' </summary>
    Public Function PossibleDuplicateProfileIDs(ByVal sASF As String, ByVal sHomePhone As String, ByVal sWorkPhone As String, Optional ByVal TransactionObject As SqlTransaction = Nothing, Optional ByVal TransactionConnection As SqlConnection = Nothing) As ArrayList
        Dim returnList As New ArrayList

        Try
            Dim eData As New IG_Data("")
            If sASF.Trim() <> "" Then
                Dim sCmd As String = ""
                Dim sHome_Cmd As String = ""
                Dim sWork_Cmd As String = ""
                ' Quotes are dropped rather than doubled so the text fits inside the LIKE literal;
                ' a name such as O'Brien is searched as OBrien.
                Dim sWorkPhoneNumber As String = sWorkPhone.Replace("'", "")
                Dim sHomePhoneNumber As String = sHomePhone.Replace("'", "")
                Dim sProfileName As String = sASF.Replace("'", "")
                Dim sWhere As String = ""

                sWorkPhoneNumber = RemovePhoneFormatting(sWorkPhoneNumber)
                sHomePhoneNumber = RemovePhoneFormatting(sHomePhoneNumber)

                ' This is a substring match: Smith also finds Smithson and Goldsmith. Blank ASF
                ' values are excluded so that they do not match. sWhere is empty and adds no
                ' filter.
                sCmd = "Select ProfileID  From Profile Where Ltrim(RTrim(ASF)) <> '' AND ASF Like '%" & sProfileName & "%'" & _
                    sWhere
                If sHomePhoneNumber <> "" Then
                    ' The SQL strips the same five characters as RemovePhoneFormatting, so a
                    ' stored "(555) 010-2233" matches 555.010.2233 entered in any of those
                    ' formats.
                    sHome_Cmd = "Select ProfileID From Profile Where Ltrim(RTrim(HomePhone)) <> ''  AND " & _
                        "REPLACE(REPLACE(REPLACE(REPLACE(REPLACE(HomePhone, ' ', ''), '-', ''), '(', ''), ')', ''), '.', '') LIKE '%" & _
                        sHomePhoneNumber & "%'" & sWhere
                End If
                ' Phone queries are built only for non-empty numbers, which keeps LIKE '%%' from
                ' matching every profile with a phone.
                If sWorkPhoneNumber <> "" Then
                    sWork_Cmd = "Select ProfileID as ProfileID From Profile Where Ltrim(RTrim(WorkPhone)) <> ''  AND " & _
                        "REPLACE(REPLACE(REPLACE(REPLACE(REPLACE(WorkPhone, ' ', ''), '-', ''), '(', ''), ')', ''), '.', '') LIKE '%" & _
                        sWorkPhoneNumber & "%'" & sWhere
                End If
                ' Every query fills the same table, appending rows. A profile that matches on both
                ' name and phone appears in the result once per match.
                Dim ProfileDataTable As New DataTable
                ' When a transaction is supplied, it and its connection are passed to every
                ' adapter; otherwise both arguments are Nothing.
                If TransactionObject IsNot Nothing Then
                    eData.GetDataAdapter(sCmd, TransactionObject, TransactionConnection, CommandType.Text, Nothing).Fill(ProfileDataTable)

                    If sHome_Cmd.Trim <> "" Then
                        eData.GetDataAdapter(sHome_Cmd, TransactionObject, TransactionConnection, CommandType.Text, Nothing).Fill(ProfileDataTable)
                    End If
                    If sWork_Cmd.Trim <> "" Then
                        eData.GetDataAdapter(sWork_Cmd, TransactionObject, TransactionConnection, CommandType.Text, Nothing).Fill(ProfileDataTable)
                    End If
                Else
                    eData.GetDataAdapter(sCmd, Nothing, Nothing, CommandType.Text, Nothing).Fill(ProfileDataTable)

                    If sHome_Cmd.Trim <> "" Then
                        eData.GetDataAdapter(sHome_Cmd, Nothing, Nothing, CommandType.Text, Nothing).Fill(ProfileDataTable)
                    End If
                    If sWork_Cmd.Trim <> "" Then
                        eData.GetDataAdapter(sWork_Cmd, Nothing, Nothing, CommandType.Text, Nothing).Fill(ProfileDataTable)
                    End If
                End If


                For Each ProfileDataTableRow As DataRow In ProfileDataTable.Rows
                    ' Rows with an ID of zero or less are skipped.
                    If CInt(ProfileDataTableRow.Item("ProfileID")) > 0 Then
                        returnList.Add(CInt(ProfileDataTableRow.Item("ProfileID")))
                    End If
                Next

                eData.Dispose()
            End If
        Catch ex As Exception
            Throw ex
        End Try

        Return returnList
    End Function

    ''' <summary>
    ''' Pushes the main profile's address and phone onto every profile whose InheritAddressFrom or
    ''' InheritPhoneFrom points at it. The main row and the list of dependents are read through
    ''' SqlCommand1 with SqlConnection1 opened and closed, and then the command is switched to the
    ''' caller's transaction for the updates. Address and phone are copied separately, according to
    ''' which link each dependent has. A MainProfileID of zero or less does nothing.
    ''' </summary>
    Public Function UpdateInhertedProfiles(ByVal MainProfileID As Integer, ByVal TransactionConnection As SqlConnection, ByVal TransactionObject As SqlTransaction) As String
        ' This function will update all inherited Profiles
        ' with the current main Profiles address and phone numbers

        Try
            If MainProfileID > 0 Then
                Dim iCount As Integer = 0
                Dim aryInheritProfileIDs As New ArrayList
                Dim sAddress1 As String = "''"
                Dim sAddress2 As String = "''"
                Dim sCity As String = "''"
                Dim sState As String = "''"
                Dim sZip As String = "''"
                Dim sZipExt As String = "''"
                Dim sCounty As String = "''"
                Dim sCountry As String = "''"
                Dim sMainPhone As String = "''"
                ' Formatted with the thread culture, which InitializeComponent set to en-US, so
                ' the text is month/day/year with a 12-hour time.
                Dim sEditedDate As String = "'" & Date.Now.ToString & "'"
                Dim sWorkPhone As String = "''"
                Dim sHomePhone As String = "''"
                Dim sFax As String = "''"
                Dim sExt As String = "''"
                ' Decides which number goes into each dependent's default phone row. Only a stored
                ' PhoneDefault of exactly Work, after trimming, selects the work phone.
                Dim blnDefaultPhoneTypeIsWork As Boolean = True
                'Get all the information for the main Profile
                SqlCommand1.CommandText = "Select ProfileID, Address1, Address2, City, State, Zip, ZipExt, County, Country, " & _
                    "PhoneDefault, WorkPhone, HomePhone, Fax, Ext From Profile Where ProfileID = " & MainProfileID.ToString
                SqlConnection1.Open()
                ' When no row matches, every value stays "''", and the dependents are written with
                ' empty address and phone values.
                Dim dr As SqlClient.SqlDataReader = SqlCommand1.ExecuteReader
                While dr.Read
                    If Trim(dr.Item("PhoneDefault").ToString) = "Work" Then
                        sMainPhone = dr.Item("WorkPhone").ToString
                        blnDefaultPhoneTypeIsWork = True
                    Else
                        sMainPhone = dr.Item("HomePhone").ToString
                        blnDefaultPhoneTypeIsWork = False
                    End If
                    ' Read by ordinal to match the SELECT list: 1 to 8 are the address columns, 9
                    ' is PhoneDefault (read by name above), and 10 to 13 are the phones and
                    ' extension. GetString throws on a NULL column, so these columns must hold
                    ' values.
                    sAddress1 = "'" & Replace(dr.GetString(1), "'", "''") & "'"
                    sAddress2 = "'" & Replace(dr.GetString(2), "'", "''") & "'"
                    sCity = "'" & Replace(dr.GetString(3), "'", "''") & "'"
                    sState = "'" & Replace(dr.GetString(4), "'", "''") & "'"
                    sZip = "'" & Replace(dr.GetString(5), "'", "''") & "'"
                    sZipExt = "'" & Replace(dr.GetString(6), "'", "''") & "'"
                    sCounty = "'" & Replace(dr.GetString(7), "'", "''") & "'"
                    sCountry = "'" & Replace(dr.GetString(8), "'", "''") & "'"
                    sWorkPhone = "'" & Replace(dr.GetString(10), "'", "''") & "'"
                    sHomePhone = "'" & Replace(dr.GetString(11), "'", "''") & "'"
                    sFax = "'" & Replace(dr.GetString(12), "'", "''") & "'"
                    sExt = "'" & Replace(dr.GetString(13), "'", "''") & "'"
                End While
                dr.Close()
                SqlConnection1.Close()
                'Get all Profile that inherit from this Profile
                SqlCommand1.CommandText = "Select ProfileID from Profile Where InheritAddressFrom = " & MainProfileID.ToString & " OR InheritPhoneFrom = " & MainProfileID.ToString
                SqlConnection1.Open()
                dr = SqlCommand1.ExecuteReader
                While dr.Read
                    ' iCount tracks the number of IDs collected and bounds the update loop below.
                    aryInheritProfileIDs.Add(CInt(dr("ProfileID")))
                    iCount = iCount + 1
                End While
                dr.Close()
                SqlConnection1.Close()

                ' From here the command runs on the caller's transaction, and it stays attached to
                ' it after the method returns.
                SqlCommand1.Connection = TransactionConnection
                SqlCommand1.Transaction = TransactionObject
                'For every Profile that inherits from the main Profile update the Profile,
                'ProfileAddress and ProfilePhone tables with the new address and phone info
                Dim x As Integer = 0
                If iCount > 0 Then
                    ' Walks indexes 0 to iCount - 1; with three dependents, x takes 0, 1 and 2.
                    While Not x > iCount - 1
                        Dim iInheritAddressFrom As Integer = 0
                        Dim iInheritPhoneFrom As Integer = 0
                        ' Each dependent's two links are re-read so that a profile linked only for
                        ' phone gets no address change, and the reverse. A NULL link makes the
                        ' conversion to Integer throw.
                        SqlCommand1.CommandText = "Select InheritAddressFrom From Profile Where ProfileID = " & aryInheritProfileIDs(x).ToString
                        iInheritAddressFrom = SqlCommand1.ExecuteScalar
                        SqlCommand1.CommandText = "Select InheritPhoneFrom From Profile Where ProfileID = " & aryInheritProfileIDs(x).ToString
                        iInheritPhoneFrom = SqlCommand1.ExecuteScalar
                        'See if Profile inherits address or phone from the main Profile
                        If iInheritAddressFrom <> 0 And iInheritAddressFrom = MainProfileID Then
                            'update this Profile's Profile table and default address info
                            SqlCommand1.CommandText = "Update Profile Set Address1 = " & sAddress1 & ", Address2 = " & sAddress2 & ", City = " & sCity & ", " & _
                                "State = " & sState & ", Zip = " & sZip & ", ZipExt = " & sZipExt & ", County = " & sCounty & ", " & _
                                "Country = " & sCountry & ", DateChanged = " & sEditedDate & " Where ProfileID = " & aryInheritProfileIDs(x).ToString
                            SqlCommand1.ExecuteNonQuery()

                            ' The profile row and its 'Default' address row both get the main
                            ' profile's address, so the two stay in step.
                            SqlCommand1.CommandText = "Update ProfileAddress Set Address1 = " & sAddress1 & ", Address2 = " & sAddress2 & ", City = " & sCity & ", " & _
                                "State = " & sState & ", Zip = " & sZip & ", ZipExt = " & sZipExt & ", County = " & sCounty & ", " & _
                                "Country = " & sCountry & ", DateChanged = " & sEditedDate & " Where AddressType = 'Default' and ProfileID = " & aryInheritProfileIDs(x).ToString
                            SqlCommand1.ExecuteNonQuery()
                        End If
                        If iInheritPhoneFrom <> 0 And iInheritPhoneFrom = MainProfileID Then
                            'update this Profile's Profile table and default phone number
                            SqlCommand1.CommandText = "Update Profile Set WorkPhone = " & sWorkPhone & ", DateChanged = " & sEditedDate & " Where ProfileID = " & aryInheritProfileIDs(x).ToString
                            ' Work phone, home phone and fax are written in three separate
                            ' statements, and each one stamps DateChanged.
                            SqlCommand1.ExecuteNonQuery()
                            SqlCommand1.CommandText = "Update Profile Set HomePhone = " & sHomePhone & ", DateChanged = " & sEditedDate & " Where ProfileID = " & aryInheritProfileIDs(x).ToString
                            SqlCommand1.ExecuteNonQuery()
                            SqlCommand1.CommandText = "Update Profile Set Fax = " & sFax & ", DateChanged = " & sEditedDate & " Where ProfileID = " & aryInheritProfileIDs(x).ToString
                            SqlCommand1.ExecuteNonQuery()
                            ' The dependent's default phone row takes whichever number is the main
                            ' profile's default. 'DEFAULT' matches the 'Default' rows written on
                            ' insert under SQL Server's usual case-insensitive collation.
                            If blnDefaultPhoneTypeIsWork = True Then
                                SqlCommand1.CommandText = "Update ProfilePhone Set Phone = " & sWorkPhone & ", DateChanged = " & sEditedDate & " Where ProfileID = " & aryInheritProfileIDs(x).ToString & " AND PhoneType = 'DEFAULT' "
                                SqlCommand1.ExecuteNonQuery()
                            Else
                                SqlCommand1.CommandText = "Update ProfilePhone Set Phone = " & sHomePhone & ", DateChanged = " & sEditedDate & " Where ProfileID = " & aryInheritProfileIDs(x).ToString & " AND PhoneType = 'DEFAULT' "
                                SqlCommand1.ExecuteNonQuery()
                            End If
                        End If
                        x = x + 1
                    End While
                End If
            End If
            Return "Inherited Address Profiles Updated"
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' For each profile whose Username is empty or only spaces, sets the username to the ProfileID
    ''' as text and the password to the last four characters of WorkPhone. For example, profile 1234
    ''' with work phone 555-010-2233 gets 1234 and 2233. A NULL Username is not matched, because
    ''' trimming NULL gives NULL. A work phone shorter than four characters is used whole.
    ''' </summary>
    Public Function AssignPortalLoginsToAllProfilesWithoutOne() As String
        Try
            Dim sCmd As String = "Update Profile Set Username = CAST(ProfileID as nvarchar), Password = Right(WorkPhone, 4) " & _
                " where ltrim(rtrim(Username)) = '' "
            SqlCommand1.CommandText = sCmd
            SqlConnection1.Open()
            SqlCommand1.ExecuteNonQuery()
            SqlConnection1.Close()
            Return "Portal Logins Assigned"
        Catch ex As Exception
            Throw ex
        Finally
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try
    End Function
    ''' <summary>
    ''' Applies website edits to iProfileID inside the caller's transaction. It loads the parameters
    ''' into the quoted fields, recomputes ASF, writes an audit header, compares the stored row with
    ''' the new values, and logs one audit detail per changed column. It then updates Profile and
    ''' the default address and phone rows, and finally reruns inheritance both for profiles that
    ''' inherit from this one and for the profiles this one inherits from.
    ''' </summary>
    Public Function UpdateProfileChangesFromWeb(ByVal TransactionConnection As SqlConnection, ByVal TransactionObject As SqlTransaction, ByVal iProfileID As Integer, ByVal iProfileHTID As Integer, ByVal sOrgName As String, ByVal sPrefix As String, _
      ByVal sFirstName As String, ByVal sMI As String, ByVal sLastName As String, ByVal sSuffix As String, ByVal sReportName As String, _
      ByVal sAddress1 As String, ByVal sAddress2 As String, ByVal sCity As String, ByVal sState As String, ByVal sZip As String, _
      ByVal sZipExt As String, ByVal sCounty As String, ByVal sCountry As String, ByVal sWorkPhone As String, ByVal sExt As String, ByVal sHomePhone As String, _
      ByVal sPhoneDefault As String, ByVal sFax As String, ByVal sEmail As String, ByVal sWebsite As String, _
      ByVal iEmployeesFT As Integer, ByVal iEmployeesPT As Integer, ByVal sPreferredContact As String, _
      ByVal sDateChanged As String, ByVal iInheritAddressFrom As Integer, Optional ByVal sProfileStatus As String = "") As String


        Try

            'To get the profile changes that are made from website.

            Me.OrgName = sOrgName
            Me.Prefix = sPrefix
            Me.FName = sFirstName
            Me.MI = sMI
            Me.LName = sLastName
            Me.Suffix = sSuffix
            Me.ReportName = sReportName
            ' Organizations sort by name without a leading "The ", and individuals by "Last,
            ' First". The helpers return raw text, which the ASF setter then quotes.
            If sOrgName.Trim <> "" Then
                Me.ASF = Me.GetOrgASF(sOrgName)
            Else
                Me.ASF = Me.GetIndASF(sFirstName, sLastName)
            End If
            Me.Address1 = sAddress1
            Me.Address2 = sAddress2
            Me.City = sCity
            Me.State = sState
            Me.Zip = sZip
            Me.ZipExt = sZipExt
            Me.County = sCounty
            Me.Country = sCountry
            Me.WorkPhone = sWorkPhone
            Me.Ext = sExt
            Me.HomePhone = sHomePhone
            Me.PhoneDefault = sPhoneDefault
            Me.Fax = sFax
            Me.Email = sEmail
            Me.Website = sWebsite
            Me.EmployeesFT = iEmployeesFT
            Me.EmployeesPT = iEmployeesPT
            Me.DateChanged = sDateChanged
            Me.PreferredContact = sPreferredContact
            Me.InheritAddressFrom = iInheritAddressFrom

            'To Create Audit Header for compare changes from website
            Dim eAudit As New IG_Audit

            eAudit.AuditAction = "Update"
            eAudit.AuditDate = Date.Now.ToShortDateString
            eAudit.KeyName = "ProfileID"
            eAudit.KeyValue = iProfileID
            eAudit.Notes = ""
            eAudit.TableName = "Profile"
            eAudit.UserNum = WC_ApplicationManager.ApplicationInstance.WC_UserNum
            eAudit.ProfileHTID = iProfileHTID
            ' The header goes in first because every detail row below needs its AuditID.
            eAudit.InsertAudit(True, TransactionConnection, TransactionObject)

            Dim strSelectQuery As String = "Select " & _
            "OrgName, Prefix, FirstName, MI, LastName, Suffix, ReportName, ASF, Address1, Address2, City, " & _
            "State, Zip, ZipExt, County, Country, WorkPhone, Ext, HomePhone, PhoneDefault, Fax, " & _
            "Email, Website, EmployeesFT, EmployeesPT, DateChanged, PreferedContact, InheritAddressFrom, CustStatus" & _
            " From Profile Where ProfileID = " & _
            iProfileID.ToString

            Dim dsqlDataAdapter As New SqlClient.SqlDataAdapter()
            ' The select runs on the caller's connection and transaction, before the UPDATE
            ' further down, so the row read here holds the old values the audit compares against.
            Dim dsqlCommand As New SqlClient.SqlCommand(strSelectQuery, TransactionConnection, TransactionObject)

            dsqlDataAdapter.SelectCommand = dsqlCommand

            Dim dsDataSet As New DataSet()
            dsqlDataAdapter.Fill(dsDataSet)

            'Import value from DB to Audit Details variables  
            Dim counter As Integer = 0
            Dim drDataRow As DataRow

            Dim eAuditDetails As New IG_AuditDetails
            ' One audit-details connection serves all the inserts in the loop and is closed after
            ' it.
            eAuditDetails.OpenConnection(True, TransactionConnection, TransactionObject)
            For Each drDataRow In dsDataSet.Tables(0).Rows
                'OrgName
                If drDataRow("OrgName").ToString.ToUpper.Trim <> Me.m_OrgName.Replace("'", "").ToUpper.Trim Then
                    eAuditDetails.AuditID = eAudit.AuditID
                    eAuditDetails.FieldName = "OrgName"
                    eAuditDetails.OldValue = drDataRow("OrgName").ToString
                    eAuditDetails.NewValue = Me.m_OrgName.Replace("'", "").ToUpper.Trim
                    eAuditDetails.InsertAuditDetails()
                End If

                'Prefix
                If drDataRow("Prefix").ToString.ToUpper.Trim <> Me.m_Prefix.Replace("'", "").ToUpper.Trim Then
                    eAuditDetails.AuditID = eAudit.AuditID
                    eAuditDetails.FieldName = "Prefix"
                    eAuditDetails.OldValue = drDataRow("Prefix").ToString
                    eAuditDetails.NewValue = Me.m_Prefix.Replace("'", "").ToUpper.Trim
                    eAuditDetails.InsertAuditDetails()
                End If

                'FirstName
                If drDataRow("FirstName").ToString.ToUpper.Trim <> Me.m_FName.Replace("'", "").ToUpper.Trim Then
                    eAuditDetails.AuditID = eAudit.AuditID
                    eAuditDetails.FieldName = "FirstName"
                    eAuditDetails.OldValue = drDataRow("FirstName").ToString
                    eAuditDetails.NewValue = Me.m_FName.Replace("'", "").ToUpper.Trim
                    eAuditDetails.InsertAuditDetails()
                End If

                'MI
                If drDataRow("MI").ToString.ToUpper.Trim <> Me.m_MI.Replace("'", "").ToUpper.Trim Then
                    eAuditDetails.AuditID = eAudit.AuditID
                    eAuditDetails.FieldName = "MI"
                    eAuditDetails.OldValue = drDataRow("MI").ToString
                    eAuditDetails.NewValue = Me.m_MI.Replace("'", "").ToUpper.Trim
                    eAuditDetails.InsertAuditDetails()
                End If

                'LastName
                If drDataRow("LastName").ToString.ToUpper.Trim <> Me.m_LName.Replace("'", "").ToUpper.Trim Then
                    eAuditDetails.AuditID = eAudit.AuditID
                    eAuditDetails.FieldName = "LastName"
                    eAuditDetails.OldValue = drDataRow("LastName").ToString
                    eAuditDetails.NewValue = Me.m_LName.Replace("'", "").ToUpper.Trim
                    eAuditDetails.InsertAuditDetails()
                End If

                'Suffix
                If drDataRow("Suffix").ToString.ToUpper.Trim <> Me.m_Suffix.Replace("'", "").ToUpper.Trim Then
                    eAuditDetails.AuditID = eAudit.AuditID
                    eAuditDetails.FieldName = "Suffix"
                    eAuditDetails.OldValue = drDataRow("Suffix").ToString
                    eAuditDetails.NewValue = Me.m_Suffix.Replace("'", "").ToUpper.Trim
                    eAuditDetails.InsertAuditDetails()
                End If

                'ReportName
                If drDataRow("ReportName").ToString.ToUpper.Trim <> Me.m_ReportName.Replace("'", "").ToUpper.Trim Then
                    eAuditDetails.AuditID = eAudit.AuditID
                    eAuditDetails.FieldName = "ReportName"
                    eAuditDetails.OldValue = drDataRow("ReportName").ToString
                    eAuditDetails.NewValue = Me.m_ReportName.Replace("'", "").ToUpper.Trim
                    eAuditDetails.InsertAuditDetails()
                End If

                'ASF
                If drDataRow("ASF").ToString.ToUpper.Trim <> Me.m_ASF.Replace("'", "").ToUpper.Trim Then
                    eAuditDetails.AuditID = eAudit.AuditID
                    eAuditDetails.FieldName = "ASF"
                    eAuditDetails.OldValue = drDataRow("ASF").ToString
                    eAuditDetails.NewValue = Me.m_ASF.Replace("'", "").ToUpper.Trim
                    eAuditDetails.InsertAuditDetails()
                End If

                'Address1
                If drDataRow("Address1").ToString.ToUpper.Trim <> Me.m_Address1.Replace("'", "").ToUpper.Trim Then
                    eAuditDetails.AuditID = eAudit.AuditID
                    eAuditDetails.FieldName = "Address1"
                    eAuditDetails.OldValue = drDataRow("Address1").ToString
                    eAuditDetails.NewValue = Me.m_Address1.Replace("'", "").ToUpper.Trim
                    eAuditDetails.InsertAuditDetails()
                End If

                'Address2
                If drDataRow("Address2").ToString.ToUpper.Trim <> Me.m_Address2.Replace("'", "").ToUpper.Trim Then
                    eAuditDetails.AuditID = eAudit.AuditID
                    eAuditDetails.FieldName = "Address2"
                    eAuditDetails.OldValue = drDataRow("Address2").ToString
                    eAuditDetails.NewValue = Me.m_Address2.Replace("'", "").ToUpper.Trim
                    eAuditDetails.InsertAuditDetails()
                End If

                'City
                If drDataRow("City").ToString.ToUpper.Trim <> Me.m_City.Replace("'", "").ToUpper.Trim Then
                    eAuditDetails.AuditID = eAudit.AuditID
                    eAuditDetails.FieldName = "City"
                    eAuditDetails.OldValue = drDataRow("City").ToString
                    eAuditDetails.NewValue = Me.m_City.Replace("'", "").ToUpper.Trim
                    eAuditDetails.InsertAuditDetails()
                End If

                'State
                If drDataRow("State").ToString.ToUpper.Trim <> Me.m_State.Replace("'", "").ToUpper.Trim Then
                    eAuditDetails.AuditID = eAudit.AuditID
                    eAuditDetails.FieldName = "State"
                    eAuditDetails.OldValue = drDataRow("State").ToString
                    eAuditDetails.NewValue = Me.m_State.Replace("'", "").ToUpper.Trim
                    eAuditDetails.InsertAuditDetails()
                End If

                'Zip
                If drDataRow("Zip").ToString.ToUpper.Trim <> Me.m_Zip.Replace("'", "").ToUpper.Trim Then
                    eAuditDetails.AuditID = eAudit.AuditID
                    eAuditDetails.FieldName = "Zip"
                    eAuditDetails.OldValue = drDataRow("Zip").ToString
                    eAuditDetails.NewValue = Me.m_Zip.Replace("'", "").ToUpper.Trim
                    eAuditDetails.InsertAuditDetails()
                End If

                'ZipExt
                If drDataRow("ZipExt").ToString.ToUpper.Trim <> Me.m_ZipExt.Replace("'", "").ToUpper.Trim Then
                    eAuditDetails.AuditID = eAudit.AuditID
                    eAuditDetails.FieldName = "ZipExt"
                    eAuditDetails.OldValue = drDataRow("ZipExt").ToString
                    eAuditDetails.NewValue = Me.m_ZipExt.Replace("'", "").ToUpper.Trim
                    eAuditDetails.InsertAuditDetails()
                End If

                'County
                If drDataRow("County").ToString.ToUpper.Trim <> Me.m_County.Replace("'", "").ToUpper.Trim Then
                    eAuditDetails.AuditID = eAudit.AuditID
                    eAuditDetails.FieldName = "County"
                    eAuditDetails.OldValue = drDataRow("County").ToString
                    eAuditDetails.NewValue = Me.m_County.Replace("'", "").ToUpper.Trim
                    eAuditDetails.InsertAuditDetails()
                End If

                'Country
                If drDataRow("Country").ToString.ToUpper.Trim <> Me.m_Country.Replace("'", "").ToUpper.Trim Then
                    eAuditDetails.AuditID = eAudit.AuditID
                    eAuditDetails.FieldName = "Country"
                    eAuditDetails.OldValue = drDataRow("Country").ToString
                    eAuditDetails.NewValue = Me.m_Country.Replace("'", "").ToUpper.Trim
                    eAuditDetails.InsertAuditDetails()
                End If

                'WorkPhone
                If drDataRow("WorkPhone").ToString.ToUpper.Trim <> Me.m_WorkPhone.Replace("'", "").ToUpper.Trim Then
                    eAuditDetails.AuditID = eAudit.AuditID
                    eAuditDetails.FieldName = "WorkPhone"
                    eAuditDetails.OldValue = drDataRow("WorkPhone").ToString
                    eAuditDetails.NewValue = Me.m_WorkPhone.Replace("'", "").ToUpper.Trim
                    eAuditDetails.InsertAuditDetails()
                End If

                'Ext
                If drDataRow("Ext").ToString.ToUpper.Trim <> Me.m_Ext.Replace("'", "").ToUpper.Trim Then
                    eAuditDetails.AuditID = eAudit.AuditID
                    eAuditDetails.FieldName = "Ext"
                    eAuditDetails.OldValue = drDataRow("Ext").ToString
                    eAuditDetails.NewValue = Me.m_Ext.Replace("'", "").ToUpper.Trim
                    eAuditDetails.InsertAuditDetails()
                End If

                'HomePhone
                If drDataRow("HomePhone").ToString.ToUpper.Trim <> Me.m_HomePhone.Replace("'", "").ToUpper.Trim Then
                    eAuditDetails.AuditID = eAudit.AuditID
                    eAuditDetails.FieldName = "HomePhone"
                    eAuditDetails.OldValue = drDataRow("HomePhone").ToString
                    eAuditDetails.NewValue = Me.m_HomePhone.Replace("'", "").ToUpper.Trim
                    eAuditDetails.InsertAuditDetails()
                End If

                'PhoneDefault
                If drDataRow("PhoneDefault").ToString.ToUpper.Trim <> Me.m_PhoneDefault.Replace("'", "").ToUpper.Trim Then
                    eAuditDetails.AuditID = eAudit.AuditID
                    eAuditDetails.FieldName = "PhoneDefault"
                    eAuditDetails.OldValue = drDataRow("PhoneDefault").ToString
                    eAuditDetails.NewValue = Me.m_PhoneDefault.Replace("'", "").ToUpper.Trim
                    eAuditDetails.InsertAuditDetails()
                End If

                'Fax
                If drDataRow("Fax").ToString.ToUpper.Trim <> Me.m_Fax.Replace("'", "").ToUpper.Trim Then
                    eAuditDetails.AuditID = eAudit.AuditID
                    eAuditDetails.FieldName = "Fax"
                    eAuditDetails.OldValue = drDataRow("Fax").ToString
                    eAuditDetails.NewValue = Me.m_Fax.Replace("'", "").ToUpper.Trim
                    eAuditDetails.InsertAuditDetails()
                End If

                'Email
                If drDataRow("Email").ToString.ToUpper.Trim <> Me.m_Email.Replace("'", "").ToUpper.Trim Then
                    eAuditDetails.AuditID = eAudit.AuditID
                    eAuditDetails.FieldName = "Email"
                    eAuditDetails.OldValue = drDataRow("Email").ToString
                    eAuditDetails.NewValue = Me.m_Email.Replace("'", "").ToUpper.Trim
                    eAuditDetails.InsertAuditDetails()
                End If

                'Website
                If drDataRow("Website").ToString.ToUpper.Trim <> Me.m_Website.Replace("'", "").ToUpper.Trim Then
                    eAuditDetails.AuditID = eAudit.AuditID
                    eAuditDetails.FieldName = "Website"
                    eAuditDetails.OldValue = drDataRow("Website").ToString
                    eAuditDetails.NewValue = Me.m_Website.Replace("'", "").ToUpper.Trim
                    eAuditDetails.InsertAuditDetails()
                End If

                'EmployeesFT
                If drDataRow("EmployeesFT").ToString.ToUpper.Trim <> Me.m_EmployeesFT.ToString.Replace("'", "").ToUpper.Trim Then
                    eAuditDetails.AuditID = eAudit.AuditID
                    eAuditDetails.FieldName = "EmployeesFT"
                    eAuditDetails.OldValue = drDataRow("EmployeesFT").ToString
                    eAuditDetails.NewValue = Me.m_EmployeesFT.ToString.Replace("'", "").ToUpper.Trim
                    eAuditDetails.InsertAuditDetails()
                End If

                'EmployeesPT
                If drDataRow("EmployeesPT").ToString.ToUpper.Trim <> Me.m_EmployeesPT.ToString.Replace("'", "").ToUpper.Trim Then
                    eAuditDetails.AuditID = eAudit.AuditID
                    eAuditDetails.FieldName = "EmployeesPT"
                    eAuditDetails.OldValue = drDataRow("EmployeesPT").ToString
                    eAuditDetails.NewValue = Me.m_EmployeesPT.ToString.Replace("'", "").ToUpper.Trim
                    eAuditDetails.InsertAuditDetails()
                End If

                'DateChanged
                If drDataRow("DateChanged").ToString.ToUpper.Trim <> Me.m_DateChanged.Replace("'", "").ToUpper.Trim Then
                    eAuditDetails.AuditID = eAudit.AuditID
                    eAuditDetails.FieldName = "DateChanged"
                    eAuditDetails.OldValue = drDataRow("DateChanged").ToString
                    eAuditDetails.NewValue = Me.m_DateChanged.Replace("'", "").ToUpper.Trim
                    eAuditDetails.InsertAuditDetails()
                End If

                'PreferedContact
                If drDataRow("PreferedContact").ToString.ToUpper.Trim <> Me.m_PreferredContact.Replace("'", "").ToUpper.Trim Then
                    eAuditDetails.AuditID = eAudit.AuditID
                    eAuditDetails.FieldName = "PreferedContact"
                    eAuditDetails.OldValue = drDataRow("PreferedContact").ToString
                    eAuditDetails.NewValue = Me.m_PreferredContact.Replace("'", "").ToUpper.Trim
                    eAuditDetails.InsertAuditDetails()
                End If

                'InheritAddressFrom
                If drDataRow("InheritAddressFrom").ToString.ToUpper.Trim <> Me.m_InheritAddressFrom.ToString.Replace("'", "").ToUpper.Trim Then
                    eAuditDetails.AuditID = eAudit.AuditID
                    eAuditDetails.FieldName = "InheritAddressFrom"
                    eAuditDetails.OldValue = drDataRow("InheritAddressFrom").ToString
                    eAuditDetails.NewValue = Me.m_InheritAddressFrom.ToString.Replace("'", "").ToUpper.Trim
                    eAuditDetails.InsertAuditDetails()
                End If

                'CustStatus
                If drDataRow("CustStatus").ToString.ToUpper.Trim <> sProfileStatus.ToString.Replace("'", "").ToUpper.Trim Then
                    eAuditDetails.AuditID = eAudit.AuditID
                    eAuditDetails.FieldName = "CustStatus"
                    eAuditDetails.OldValue = drDataRow("CustStatus").ToString
                    eAuditDetails.NewValue = sProfileStatus.ToString.Replace("'", "").ToUpper.Trim
                    eAuditDetails.InsertAuditDetails()
                End If

                ' Runs inside the loop with no transaction passed.
                WC_ProfileEmailManager.UpdateOrInsertEmailAsPrimaryEmail(m_Email.Replace("'", ""), iProfileID, Nothing, Nothing)

                ' Only the first row is processed; the query selects a single ProfileID. When no
                ' row matched, no details are logged and the email call is skipped.
                Exit For
            Next

            eAuditDetails.CloseConnection(True, TransactionConnection, TransactionObject)
            'Update portal changes from Website

            Dim sCommand As String = ""
            ' The status column is written only when a status is supplied; otherwise the column
            ' keeps its stored value.
            If sProfileStatus <> "" Then
                sCommand = "Update Profile Set OrgName = " & Me.OrgName & ", Prefix = " & Me.Prefix & ", FirstName = " & Me.FName & ", " & _
                    "MI = " & Me.MI & ", LastName = " & Me.LName & ", Suffix = " & Me.Suffix & ", ReportName = " & Me.ReportName & ", " & _
                    "ASF = " & Me.ASF & ", Address1 = " & Me.Address1 & ", " & _
                    "Address2 = " & Me.Address2 & ", City = " & Me.City & ", " & _
                    "State = " & Me.State & ", Zip = " & Me.Zip & ", ZipExt = " & Me.ZipExt & ", " & _
                    "County = " & Me.County & ", WorkPhone = " & Me.WorkPhone & ", Ext = " & Me.Ext & ", " & _
                    "HomePhone = " & Me.HomePhone & ", PhoneDefault = " & Me.PhoneDefault & ", Fax = " & Me.Fax & ", " & _
                    "Email = " & Me.Email & ", Website = " & Me.Website & ", EmployeesFT = " & Me.EmployeesFT.ToString & ", " & _
                    "EmployeesPT = " & Me.EmployeesPT.ToString & ", PreferedContact = " & Me.PreferredContact & ", " & _
                    "DateChanged = " & Me.DateChanged & ", InheritAddressFrom = " & Me.InheritAddressFrom & ", CustStatus = '" & Replace(sProfileStatus, "'", "''") & "' Where ProfileID = " & iProfileID.ToString
            Else
                sCommand = "Update Profile Set OrgName = " & Me.OrgName & ", Prefix = " & Me.Prefix & ", FirstName = " & Me.FName & ", " & _
                         "MI = " & Me.MI & ", LastName = " & Me.LName & ", Suffix = " & Me.Suffix & ", ReportName = " & Me.ReportName & ", " & _
                         "ASF = " & Me.ASF & ", Address1 = " & Me.Address1 & ", " & _
                         "Address2 = " & Me.Address2 & ", City = " & Me.City & ", " & _
                         "State = " & Me.State & ", Zip = " & Me.Zip & ", ZipExt = " & Me.ZipExt & ", " & _
                         "County = " & Me.County & ", WorkPhone = " & Me.WorkPhone & ", Ext = " & Me.Ext & ", " & _
                         "HomePhone = " & Me.HomePhone & ", PhoneDefault = " & Me.PhoneDefault & ", Fax = " & Me.Fax & ", " & _
                         "Email = " & Me.Email & ", Website = " & Me.Website & ", EmployeesFT = " & Me.EmployeesFT.ToString & ", " & _
                         "EmployeesPT = " & Me.EmployeesPT.ToString & ", PreferedContact = " & Me.PreferredContact & ", " & _
                         "DateChanged = " & Me.DateChanged & ", InheritAddressFrom = " & Me.InheritAddressFrom & " Where ProfileID = " & iProfileID.ToString
            End If
            ' SqlCommand1 has not been used earlier in this method, so its connection and
            ' transaction are set here before the update runs.
            SqlCommand1.CommandText = sCommand
            SqlCommand1.Connection = TransactionConnection
            SqlCommand1.Transaction = TransactionObject
            SqlCommand1.ExecuteNonQuery()

            Dim sPhone As String = ""
            ' Only an exact 'Home' picks the home phone; anything else, including an empty value,
            ' picks the work phone. The value is passed in quoted form, and
            ' UpdateProfileChildTables re-quotes it.
            If Me.PhoneDefault = "'Home'" Then
                sPhone = Me.HomePhone
            Else
                sPhone = Me.WorkPhone
            End If
            ' The child rows are rewritten after the Profile update, and inheritance runs last. A
            ' profile that inherits its address or phone therefore ends up with its parent's
            ' values, not the ones just submitted.
            Me.UpdateProfileChildTables(iProfileID, sPhone, TransactionConnection, TransactionObject)

            ' Copies this profile's new address and phone onto the profiles that inherit from it.
            Me.UpdateInhertedProfiles(iProfileID, TransactionConnection, TransactionObject)

            'Update ProfileAddress changes when Inherit Address Profile
            Dim iCurrentAddressInheritProfileID As Integer = 0
            SqlCommand1.CommandText = "Select InheritAddressFrom From Profile Where ProfileID = " & iProfileID.ToString
            ' This runs on the transaction, so it sees the InheritAddressFrom just written.
            ' Running inheritance for that parent rewrites this profile and its siblings from the
            ' parent.
            iCurrentAddressInheritProfileID = SqlCommand1.ExecuteScalar
            If iCurrentAddressInheritProfileID <> 0 Then
                Me.UpdateInhertedProfiles(iCurrentAddressInheritProfileID, TransactionConnection, TransactionObject)
            End If

            'Update ProfilePhone changes when Inherit Phone Profile

            Dim iCurrentPhoneInheritProfileID As Integer = 0
            SqlCommand1.CommandText = "Select InheritPhoneFrom From Profile Where ProfileID = " & iProfileID.ToString
            iCurrentPhoneInheritProfileID = SqlCommand1.ExecuteScalar
            If iCurrentPhoneInheritProfileID <> 0 Then
                ' Same step for the phone parent. When address and phone come from the same
                ' parent, that parent's pass runs twice.
                Me.UpdateInhertedProfiles(iCurrentPhoneInheritProfileID, TransactionConnection, TransactionObject)
            End If

            Return "Profile Updated"

        Catch ex As Exception
            Throw ex
        Finally
            ' UpdateInhertedProfiles opens SqlConnection1 for its reads, so this closes the
            ' connection if an exception left it open.
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Queues one ID and shows the form right away. The queue is never emptied, so IDs queued
    ''' earlier on this instance are shown as well.
    ''' </summary>
    Public Sub AddProfileToProfileMainForm(ByVal intProfileID As Integer, ByVal SetAsCurrentRecordInDataset As Boolean, Optional ByVal SelectedTabIndex As Integer = -1)
        AddMultipleProfilesToProfileMainForm_Add(intProfileID, SetAsCurrentRecordInDataset, SelectedTabIndex)
        AddMultipleProfilesToProfileMainFormShow(SelectedTabIndex)
    End Sub

    ''' <summary>
    ''' Only appends to the queue. Nothing is shown until AddMultipleProfilesToProfileMainFormShow
    ''' runs, so callers can queue several IDs and then show them together.
    ''' </summary>
    Public Sub AddMultipleProfilesToProfileMainForm_Add(ByVal ProfileID As Integer, Optional ByVal SetAsCurrentRecordInDataSet As Boolean = False, Optional ByVal SelectedTabIndex As Integer = -1)
        Try
            mary_ProfileIDs.Add(ProfileID)

            If SetAsCurrentRecordInDataSet Then
                mint_ProfileIDToSetAsCurrentRecordInDataSet = ProfileID
            End If

            ' A default of -1 leaves a previously stored tab index untouched.
            If SelectedTabIndex >= 0 Then
                mint_SelectedProfileMainTabIndex = SelectedTabIndex
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub


    ''' <summary>
    ''' Reuses an open profiles main form and brings its workspace tab forward, or else creates one
    ''' as a maximized child of the form named frmMain. Either way it hands the form every queued ID
    ''' and the requested current record, then applies the tab index passed to this call.
    ''' </summary>
    Public Sub AddMultipleProfilesToProfileMainFormShow(Optional ByVal SelectedTabIndex As Integer = -1)
        Try

            Dim frmInProgressMain As frmProfilesMain
            Dim frmAlreadyOpen As Boolean = False
            For Each intoFormInCollection As Form In WC_WindowsFormApplication.ApplicationInstance.OpenForms()
                ' Forms are matched by their Name, and the search stops at the first match.
                If intoFormInCollection.Name = "frmProfilesMain" Then
                    frmAlreadyOpen = True

                    frmInProgressMain = DirectCast(intoFormInCollection, frmProfilesMain)


                    WC_WindowsFormApplication.GetWPFApplicationHelperObject.SetSelectedWorkspaceTab(intoFormInCollection)

                    Exit For
                End If
            Next

            ' A new form is shown before its profiles are loaded, the same order that applies when
            ' an existing form is reused.
            If frmAlreadyOpen = False Then
                frmInProgressMain = New frmProfilesMain
                frmInProgressMain.MdiParent = WC_WindowsFormApplication.ApplicationInstance.OpenForms("frmMain")
                frmInProgressMain.WindowState = FormWindowState.Maximized
                frmInProgressMain.ShowInSelvaTix()
            End If

            ' The form takes a typed list, so the ArrayList entries are copied across.
            Dim intProfileIDList As New System.Collections.Generic.List(Of Integer)
            For Each ProfileID As Integer In mary_ProfileIDs
                intProfileIDList.Add(ProfileID)
            Next


            ' The flag is set before LoadProfiles is called. The current-record ID stays 0 unless
            ' a queued call set the flag.
            frmInProgressMain.UsingLoadProfilesMethod = True
            frmInProgressMain.LoadProfiles(intProfileIDList, mint_ProfileIDToSetAsCurrentRecordInDataSet, False, Nothing)

            If SelectedTabIndex >= 0 Then
                ' Applied after loading, so the tab change happens once the profiles are in place.
                frmInProgressMain.SetSelectedTab(SelectedTabIndex)
            End If

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Counts the matching rows, so the result is True for any count above zero and False when the
    ''' profile is missing. The ID is assigned to a T-SQL variable in the same batch.
    ''' </summary>
    Public Function IsProfileIDInDatabase(ByVal iProfileID As Integer) As Boolean
        Try
            Dim iProfileCount As Integer = 0
            SqlCommand1.CommandText = "Declare @ProfileID as Int Set @ProfileID = " & iProfileID.ToString & " Select Count(ProfileID) From profile Where ProfileID = @ProfileID"
            SqlConnection1.Open()
            iProfileCount = SqlCommand1.ExecuteScalar
            SqlConnection1.Close()
            If iProfileCount > 0 Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Throw ex
        Finally
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Builds "Last, First": Bob and Jones give "Jones, Bob"; an empty first name gives "Jones"; an
    ''' empty last name gives ", Bob". The last name is tested untrimmed but trimmed before use, so
    ''' one made only of spaces also ends up empty.
    ''' </summary>
    Public Function GetIndASF(ByVal FName As String, ByVal LName As String) As String
        Dim retFName As String
        Dim retLName As String

        'The ASF is a field that is used for sorting and storing combined
        'value of the name based on profile type. For individuals the ASF
        'is stored as LName, FName.  This makes alpha sorting by name easier.

        If Trim(FName) = "" Then
            retFName = ""
        Else
            retFName = ", " & Trim(FName)
        End If
        If LName = "" Then
            retLName = ""
        Else
            retLName = Trim(LName)
        End If

        Return retLName & retFName

    End Function

    ''' <summary>
    ''' "The Acme Group" becomes "Acme Group". The test ignores case, so "THE ACME" becomes "ACME".
    ''' A name that is just "The" is left unchanged, because the four-character test needs the
    ''' trailing space. Mid is one-based, so position 5 starts right after "The ".
    ''' </summary>
    Public Function GetOrgASF(ByVal OrgName As String) As String
        'If the org name starts with "The ", we must strip off the "The " and then put the rest of the orgname
        'back in this field.  If we change the ASF field for some reason, check all other code that may set the
        'ASF field because it is BAD and confusing coding to set the ASF field from multiple locations in code.
        If UCase(Mid(Trim(OrgName), 1, 4)) = "THE " Then
            Return Mid(Trim(OrgName), 5)
        Else
            Return Trim(OrgName)
        End If
    End Function

    ''' <summary>
    ''' The report name of an organization is only the trimmed name.
    ''' </summary>
    Public Function GetOrgReportName(ByVal OrgName As String) As String
        Return Trim(OrgName)
    End Function

    ''' <summary>
    ''' Builds "Prefix First MI Last Suffix", with missing parts dropped. Mr., Bob, B, Jones and an
    ''' empty suffix give "Mr. Bob B Jones"; without prefix and MI the result is "Bob Jones". In VB,
    ''' Nothing compares equal to "", so a Nothing part counts as empty.
    ''' </summary>
    Public Function GetIndReportName(ByVal Prefix As String, ByVal FName As String, ByVal MI As String, ByVal LName As String, ByVal Suffix As String) As String
        'We want to store the report name the way that we really want it
        'it to print and to sort for reporting.  This will be FN LN. i.e
        'if the record is for Mr. Bob B Jones, the report name will be
        'Bob Jones, not Jones, Bob.
        Dim retPrefix As String
        Dim retFName As String
        Dim retMI As String
        Dim retLName As String
        Dim retSuffix As String
        Dim retFirstPart As String
        Dim retSecondPart As String
        Dim retFullName As String
        Dim retThridPart As String

        If Prefix = "" Then
            retPrefix = ""
        Else
            retPrefix = Trim(Prefix)
        End If
        If FName = "" Then
            retFName = ""
        Else
            retFName = Trim(FName)
        End If
        If MI = "" Then
            retMI = ""
        Else
            retMI = Trim(MI)
        End If
        If LName = "" Then
            retLName = ""
        Else
            retLName = Trim(LName)
        End If
        If Suffix = "" Then
            retSuffix = ""
        Else
            retSuffix = Trim(Suffix)
        End If

        ' Each half is trimmed before the two are joined, so an empty prefix or suffix leaves no
        ' stray space at either end.
        retFirstPart = retPrefix & " " & retFName
        retSecondPart = retMI & " " & retLName & " " & retSuffix
        retFullName = Trim(retFirstPart) & " " & Trim(retSecondPart)
        retThridPart = Trim(retFullName)

        Return retThridPart

    End Function

    ''' <summary>
    ''' Returns one column of the profile, chosen by name. The result is Nothing when no profile
    ''' matches and DBNull when the column is NULL, so callers must check for both. The name always
    ''' goes through QuoteColumnName, so an unknown column raises a SQL error.
    ''' </summary>
    Public Function GetProfileFieldValue(ByVal profileId As Integer, ByVal fieldName As String) As Object
        Dim returnValue As Object = Nothing

        Try
            SqlCommand1.CommandText = "Declare @ProfileID as Int Set @ProfileID = " & profileId.ToString & " Select Top 1 " + QuoteColumnName(fieldName) + " From profile Where ProfileID = @ProfileID"
            SqlConnection1.Open()
            returnValue = SqlCommand1.ExecuteScalar
            SqlConnection1.Close()
        Catch ex As Exception
            Throw ex
        Finally
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try

        Return returnValue
    End Function

    ''' <summary>
    ''' Brings the name to its bare form before quoting, so already bracketed input is not wrapped
    ''' twice. Email and [Email] both become [Email], and [A]]B] becomes A]B and then [A]]B] again.
    ''' Nothing is treated as empty and yields [].
    ''' </summary>
    Private Shared Function QuoteColumnName(ByVal fieldName As String) As String
        Dim name As String = If(fieldName, "").Trim()
        If name.Length >= 2 AndAlso name.StartsWith("[") AndAlso name.EndsWith("]") Then
            name = name.Substring(1, name.Length - 2).Replace("]]", "]")
        End If
        Using builder As New SqlCommandBuilder()
            ' SqlCommandBuilder quotes with square brackets by default, and QuoteIdentifier
            ' doubles any closing bracket inside the name.
            Return builder.QuoteIdentifier(name)
        End Using
    End Function

    ''' <summary>
    ''' Fills EncryptedProfileID for profiles where it is an empty string; rows where it is NULL do
    ''' not match the filter.
    ''' </summary>
    Public Sub UpdateEncryptedProfileIDs()
        'This routine will retrieve each ProfileID from the database
        'where the EncryptedProfileID hasn't been set yet.  It will
        'encrypt the ProfileID, then save the encrypted ProfileID
        'to the EncryptedProfileID field for the record.
        Dim eData As New IG_Data("")
        Try
            Dim eEnc As New IG_Encryption
            Dim aryProfileIDs As New ArrayList
            ' All IDs are collected and the reader is closed before any update is issued, so no
            ' update runs while the reader is still open.
            eData.OpenDataReader("Select ProfileID From Profile Where EncryptedProfileID = ''")
            While eData.DataReader.Read
                aryProfileIDs.Add(eData.DataReader.GetInt32(0))
            End While
            eData.CloseDataReader()
            For Each ProfileID As Integer In aryProfileIDs
                eData.ExecuteUpdateCommand("Update Profile Set EncryptedProfileID = '" & eEnc.Encrypt(ProfileID.ToString) & "' Where ProfileID = " & ProfileID.ToString, Nothing, Nothing)
            Next
        Catch ex As Exception
            ' A bare Throw rethrows with the original stack trace, and the Finally block disposes
            ' eData on both paths.
            Throw
        Finally
            eData.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' When Member is not set, sets it to 1, adds the 'Member' affiliation and logs a 0-to-1 audit
    ''' detail, all on the caller's transaction. When Member is already set, nothing is written, so
    ''' the 'Member' affiliation row is not inserted a second time.
    ''' </summary>
    Public Sub FlagProfileAsMemberIfNecessary(ByVal iProfileID As Integer, ByVal TransactionConnection As SqlConnection, ByVal TransactionObject As SqlTransaction)
        'This routine will see if the Profile's member flag is checked on
        'the Profile record.  If it is then it does nothing more.  If it is not
        'checked, it will check it, save the changes to the database and
        'insert the proper record into the AffPro table.
        Try
            Dim eData As New IG_Data("")
            ' The current flag is read without the caller's transaction; both Nothing arguments
            ' are passed.
            Dim blnIsCurrentlyMember As Boolean = eData.ExecuteScalarCommand("Select Member From Profile Where ProfileID = " & iProfileID.ToString, IG_Data.ExpectedType.BooleanType, Nothing, Nothing)

            'The Profile is not currently checked as a member
            If blnIsCurrentlyMember = False Then
                'Check the member flag and set it in the database
                eData.ExecuteUpdateCommand("Update Profile Set Member = 1 Where ProfileID = " & iProfileID.ToString, TransactionConnection, TransactionObject)

                'Show them in the correct group for reporting purposes
                eData.ExecuteInsertCommand("Insert Into AffPro(AffCode, ProfileID)Values('Member', " & iProfileID.ToString & ")", TransactionConnection, TransactionObject)

                'Audit Trail (change member flag to 1)
                Dim eAudit As New IG_Audit
                ' The old and new values are fixed strings, because this branch is reached only
                ' when the flag was off.
                Dim eAuditDetails As New IG_AuditDetails
                eAudit.AuditAction = "Update"
                eAudit.AuditDate = Date.Now.ToShortDateString
                eAudit.KeyName = "ProfileID"
                eAudit.KeyValue = iProfileID
                eAudit.Notes = ""
                eAudit.TableName = "Profile"
                eAudit.UserNum = WC_ApplicationManager.ApplicationInstance.WC_UserNum
                eAudit.InsertAudit(True, TransactionConnection, TransactionObject)
                eAuditDetails.OpenConnection(True, TransactionConnection, TransactionObject)
                eAuditDetails.AuditID = eAudit.AuditID
                eAuditDetails.FieldName = "Member"
                eAuditDetails.NewValue = "1"
                eAuditDetails.OldValue = "0"
                eAuditDetails.InsertAuditDetails()
                eAuditDetails.CloseConnection(True, TransactionConnection, TransactionObject)
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Mirror of FlagProfileAsMemberIfNecessary: when Member is set, clears it, removes only the
    ''' 'Member' affiliation (the 'All' row stays), and logs a 1-to-0 detail; otherwise it writes
    ''' nothing. The delete statement is issued through ExecuteInsertCommand with the caller's
    ''' transaction.
    ''' </summary>
    Public Sub FlagProfileAsNotMemberIfNecessary(ByVal iProfileID As Integer, ByVal TransactionConnection As SqlConnection, ByVal TransactionObject As SqlTransaction)
        'This routine will see if the Profile's member flag is checked on
        'the Profile record.  If it is checked, it will uncheck it, save the
        'changes to the database and delete the record from the AffPro table.
        Try
            Dim eData As New IG_Data("")
            Dim blnIsCurrentlyMember As Boolean = eData.ExecuteScalarCommand("Select Member From Profile Where ProfileID = " & iProfileID.ToString, IG_Data.ExpectedType.BooleanType, Nothing, Nothing)

            'The Profile is currently checked as a member
            If blnIsCurrentlyMember = True Then
                'uncheck the member flag and set it in the database
                eData.ExecuteUpdateCommand("Update Profile Set Member = 0 Where ProfileID = " & iProfileID.ToString, TransactionConnection, TransactionObject)

                'Show them in the correct group for reporting purposes
                eData.ExecuteInsertCommand("Delete From AffPro Where AffCode = 'Member' AND ProfileID = " & iProfileID.ToString, TransactionConnection, TransactionObject)

                'Audit Trail (update - change member flag to 0)
                Dim eAudit As New IG_Audit
                Dim eAuditDetails As New IG_AuditDetails
                eAudit.AuditAction = "Update"
                eAudit.AuditDate = Date.Now.ToShortDateString
                eAudit.KeyName = "ProfileID"
                eAudit.KeyValue = iProfileID
                eAudit.Notes = ""
                eAudit.TableName = "Profile"
                eAudit.UserNum = WC_ApplicationManager.ApplicationInstance.WC_UserNum
                eAudit.InsertAudit(True, TransactionConnection, TransactionObject)
                eAuditDetails.OpenConnection(True, TransactionConnection, TransactionObject)
                eAuditDetails.AuditID = eAudit.AuditID
                eAuditDetails.FieldName = "Member"
                eAuditDetails.NewValue = "0"
                eAuditDetails.OldValue = "1"
                eAuditDetails.InsertAuditDetails()
                eAuditDetails.CloseConnection(True, TransactionConnection, TransactionObject)
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Writes the given username and password as quoted literals, with no transaction. Passing
    ''' Nothing for either throws before anything is written.
    ''' </summary>
    Public Sub UpdateUsernameAndPassword(ByVal ProfileID As Integer, ByVal Username As String, ByVal Password As String)
        'First try
        Dim blnTryAgain As Boolean = True
        Try

            'Update the record
            Dim eData As New IG_Data("")
            Dim strUsername As String = "'" & Username.Replace("'", "''") & "'"
            Dim strPassword As String = "'" & Password.Replace("'", "''") & "'"
            Dim iProfileID As Integer = ProfileID
            ' Quote doubling keeps a value such as O'Neil intact as one literal.
            eData.ExecuteUpdateCommand("Update Profile Set Username = " & strUsername & ", Password = " & strPassword & " Where ProfileID = " & iProfileID.ToString, Nothing, Nothing)
            eData.Dispose()

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Reads the profile's address parent as an Integer. A value of 0 means no parent, the same
    ''' convention the inheritance code tests for.
    ''' </summary>
    Public Function GetInheritAddressFromProfileID(ByVal iProfileID As Integer) As Integer
        Dim retVal As Integer = 0
        Try
            Dim eData As New IG_Data("")
            retVal = eData.ExecuteScalarCommand("Select InheritAddressFrom From Profile Where ProfileID = " & iProfileID.ToString, IG_Data.ExpectedType.NumberType, Nothing, Nothing)
            eData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try

        Return retVal
    End Function

    ''' <summary>
    ''' Same lookup for the phone parent; 0 means the profile keeps its own phone numbers.
    ''' </summary>
    Public Function GetInheritPhoneFromProfileID(ByVal iProfileID As Integer) As Integer
        Dim retVal As Integer = 0
        Try
            Dim eData As New IG_Data("")
            retVal = eData.ExecuteScalarCommand("Select InheritPhoneFrom From Profile Where ProfileID = " & iProfileID.ToString, IG_Data.ExpectedType.NumberType, Nothing, Nothing)
            eData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try

        Return retVal
    End Function
    ' The below method executes the sql command to update the Profile table's
    ' InheritAddressFrom field of the Profile 'iProfileID' with 'iInheritProfileID'
    ' Date: 3/28/2006
    Public Sub UpdateInheritAddressFrom(ByVal iProfileID As Integer, ByVal iInheritProfileID As Integer)
        'First try
        Dim blnTryAgain As Boolean = True
        Try
            'Update the record
            Dim eData As New IG_Data("")
            ' Only the link changes here. The address itself is copied when UpdateInhertedProfiles
            ' runs for the parent.
            eData.ExecuteUpdateCommand("Update Profile Set InheritAddressFrom = " & iInheritProfileID.ToString & " Where ProfileID = " & iProfileID.ToString, Nothing, Nothing)
            eData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ' The below method executes the sql command to update the Profile table's
    ' InheritPhoneFrom field of the Profile 'iProfileID' with 'iInheritProfileID'
    ' Date: 3/28/2006
    Public Sub UpdateInheritPhoneFrom(ByVal iProfileID As Integer, ByVal iInheritProfileID As Integer)
        'First try
        Dim blnTryAgain As Boolean = True
        Try

            'Update the record
            Dim eData As New IG_Data("")
            ' Only the link changes here. The phones are copied when UpdateInhertedProfiles runs
            ' for the parent.
            eData.ExecuteUpdateCommand("Update Profile Set InheritPhoneFrom = " & iInheritProfileID.ToString & " Where ProfileID = " & iProfileID.ToString, Nothing, Nothing)
            eData.Dispose()

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Splits a free-text contact name on single spaces and assigns Prefix, FName, MI, LName and
    ''' Suffix by the number of parts, using IsPrefix and IsSuffix to tell the three-part and
    ''' four-part shapes apart. Every assignment goes through the property setters, so the fields
    ''' end up in quoted form.
    ''' </summary>
    Public Sub ParseMainContactName(ByVal MainContactName As String)
        'This routine will accept a main contact name and attempt to
        'determine the Prefix, FName, MI, LName and Suffix in the name.
        'It will then set these values as the properties of the object
        'which will set up the Prefix, FName, LName etc... for the
        'record the person is saving.

        'Clear out the properties
        FName = ""
        LName = ""
        MI = ""
        Prefix = ""
        Suffix = ""
        ReportName = ""
        ASF = ""

        'Determine how many parts the name has based on spaces
        Dim aryNameParts As String()
        Dim intNumberOfParts As Integer = 0
        ' Splitting on a single space means double spaces create empty parts. "Bob  Jones" gives
        ' three parts with no prefix or suffix, so FName is Bob, MI is empty and LName is Jones.
        ' An empty input gives one empty part and an empty last name.
        aryNameParts = MainContactName.Trim.Split(" ".ToCharArray)

        Select Case aryNameParts.Length
            Case 1
                'The first name part is the last name
                LName = aryNameParts(0).Trim
            Case 2
                'The 1st name part is the FName and the 2nd name part
                'is the LName
                FName = aryNameParts(0).Trim
                LName = aryNameParts(1).Trim
            ' "Dr. Ann Lee" takes the prefix branch, and "Ann Lee Jr." takes the suffix branch.
            ' "Ann B Lee" matches neither and becomes first, middle initial and last.
            Case 3
                'There may or may not be a prefix
                'option 1.  The 1st name part is the prefix, 2nd part is the FName, 3rd part is the LName
                'option 2. The 1st name part is the FName, 2nd name part is the LName, 3rd name part is the suffix
                'option 3. 1st is FName, 2nd is MI, 3rd is LName
                If IsPrefix(aryNameParts(0).Trim) Then
                    Prefix = aryNameParts(0).Trim
                    FName = aryNameParts(1).Trim
                    LName = aryNameParts(2).Trim
                Else
                    If IsSuffix(aryNameParts(2).Trim) Then
                        FName = aryNameParts(0).Trim
                        LName = aryNameParts(1).Trim
                        Suffix = aryNameParts(2).Trim
                    Else
                        FName = aryNameParts(0).Trim
                        MI = aryNameParts(1).Trim
                        LName = aryNameParts(2).Trim
                    End If
                End If
            ' Without a prefix, the fourth part is taken as a suffix without checking it.
            Case 4
                'There may or may not be a prefix and there may or not be a suffix
                'option 1.  1st is prefix, 2nd is FName, 3rd is LName and 4th is suffix
                'option 2.  1st is prefix, 2nd is FName, 3rd is MI and 4th is LName
                'option 3.  1st is FName, 2nd is MI, 3rd is LName and 4th is suffix
                If IsPrefix(aryNameParts(0).Trim) Then
                    If IsSuffix(aryNameParts(3).Trim) Then
                        Prefix = aryNameParts(0).Trim
                        FName = aryNameParts(1).Trim
                        LName = aryNameParts(2).Trim
                        Suffix = aryNameParts(3).Trim
                    Else
                        Prefix = aryNameParts(0).Trim
                        FName = aryNameParts(1).Trim
                        MI = aryNameParts(2).Trim
                        LName = aryNameParts(3).Trim
                    End If
                Else
                    FName = aryNameParts(0).Trim
                    MI = aryNameParts(1).Trim
                    LName = aryNameParts(2).Trim
                    Suffix = aryNameParts(3).Trim
                End If
            ' Five parts are assigned by position, with no prefix or suffix check.
            Case 5
                'First is prefix, 2nd is FName, 3rd is MI, 4th is LName, 5th is suffix
                Prefix = aryNameParts(0).Trim
                FName = aryNameParts(1).Trim
                MI = aryNameParts(2).Trim
                LName = aryNameParts(3).Trim
                Suffix = aryNameParts(4).Trim
            ' Six or more parts leave every name field empty, while ReportName below still gets
            ' the full text.
            Case Else
                'More than five words were entered. The name parts cannot be
                'determined, so leave all fields blank
                FName = ""
                LName = ""
                MI = ""
                Prefix = ""
                Suffix = ""
        End Select

        'Set the Report name properties by simply using the actual value entered
        'Set the actual ASF based only on fname and lname used solely for the purpose of sorting
        ReportName = MainContactName.Trim
        ASF = m_LName & ", " & m_FName

    End Sub

    ''' <summary>
    ''' Periods are removed and case is ignored, so Dr., dr and DR all match. Only Mr, Mrs, Miss,
    ''' Dr, Doctor and Master count. A Nothing input throws.
    ''' </summary>
    Public Function IsPrefix(ByVal StringToCheck As String) As Boolean
        'This routine will check the string passed
        'into the function to see if it is one of the prefixes
        Try
            StringToCheck = StringToCheck.Replace(".", "")
            If StringToCheck.Trim.ToUpper = "MR" Or _
            StringToCheck.Trim.ToUpper = "MRS" Or _
            StringToCheck.Trim.ToUpper = "MISS" Or _
            StringToCheck.Trim.ToUpper = "DR" Or _
            StringToCheck.Trim.ToUpper = "DOCTOR" Or StringToCheck.Trim.ToUpper = "MASTER" Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Same normalization as IsPrefix: Jr, Junior, Sr, Senior, Esq, Esquire, II, III, IV, V and MD
    ''' count, so Jr. matches. In a three-part name without a prefix, a last part of V is therefore
    ''' read as a suffix.
    ''' </summary>
    Public Function IsSuffix(ByVal StringToCheck As String) As Boolean
        'This routine will check the string passed
        'into the function to see if it is one of the suffixes
        Try
            StringToCheck = StringToCheck.Replace(".", "")
            If StringToCheck.Trim.ToUpper = "JR" Or _
            StringToCheck.Trim.ToUpper = "JUNIOR" Or _
            StringToCheck.Trim.ToUpper = "SR" Or _
            StringToCheck.Trim.ToUpper = "SENIOR" Or _
            StringToCheck.Trim.ToUpper = "ESQ" Or _
            StringToCheck.Trim.ToUpper = "ESQUIRE" Or _
            StringToCheck.Trim.ToUpper = "II" Or _
            StringToCheck.Trim.ToUpper = "III" Or _
            StringToCheck.Trim.ToUpper = "IV" Or _
            StringToCheck.Trim.ToUpper = "V" Or _
            StringToCheck.Trim.ToUpper = "MD" Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Function

#End Region

End Class
