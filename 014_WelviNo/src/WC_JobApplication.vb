' Holds one application record as a flat set of fields: ids for the application, a job listing, an
' applicant profile, a referring profile and resume content, plus text, date, status and audit
' values. Each property setter assigns its backing field and then passes a
' PropertyChangedEventArgs, from this imported namespace, to the inherited OnPropertyChanged.
' Every property carries WC_DataStructure(True). Field initializers supply all defaults, so no
' call order is needed before reading: zero ids, empty strings, 1/1/1900 dates, inactive, and
' changed by "Web" at construction time.
Imports System.ComponentModel

Public Class WC_JobApplication
    Inherits WC_DataStructureBase

#Region " Private Member Variables "

    Private mint_ApplicationID As Integer = 0
    Private mint_JobListingID As Integer = 0
    Private mint_ProfileID As Integer = 0
    ''' <summary>
    ''' Kept as an Integer even though its property reads and writes text; see ReferringProfileID
    ''' for the conversions.
    ''' </summary>
    Private mint_ReferringProfileID As Integer = 0
    Private mint_ResumeContentID As Integer = 0
    Private mstr_ResumeURL As String = ""
    Private mstr_Experience As String = ""
    Private mstr_Education As String = ""
    Private mstr_AreaOfStudy As String = ""
    Private mstr_EducationLevel As String = ""
    Private mstr_OtherInfo As String = ""
    Private mstr_Status As String = ""
    ''' <summary>
    ''' Salary is free text rather than a number; no parsing or format check happens in this class.
    ''' </summary>
    Private mstr_Salary As String = ""
    ''' <summary>
    ''' HireDate and ReleaseDate both start at 1/1/1900, so a date that was never set reads back as
    ''' that value rather than Date.MinValue.
    ''' </summary>
    Private mdte_HireDate As Date = #1/1/1900#
    Private mdte_ReleaseDate As Date = #1/1/1900#
    Private mbol_Active As Boolean = False
    Private mstr_ChangedBy As String = "Web"
    ''' <summary>
    ''' Date.Now is evaluated once per instance when it is constructed and keeps the time of day.
    ''' WC_JobListing uses Date.Today instead.
    ''' </summary>
    Private mdte_ChangedDate As Date = Date.Now

#End Region

#Region " Public Properties "
    <WC_DataStructure(True)>
    Public Property ApplicationID As Integer
        Get
            Return mint_ApplicationID
        End Get
        Set(value As Integer)
            mint_ApplicationID = value
            ' The setter calls OnPropertyChanged unconditionally, with no equality check, so
            ' assigning the current value again still passes through it. The field is assigned
            ' first, so anything reacting to the call reads the new value.
            OnPropertyChanged(New PropertyChangedEventArgs("ApplicationID"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property JobListingID As Integer
        Get
            Return mint_JobListingID
        End Get
        Set(value As Integer)
            mint_JobListingID = value
            OnPropertyChanged(New PropertyChangedEventArgs("JobListingID"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property ProfileID As Integer
        Get
            Return mint_ProfileID
        End Get
        Set(value As Integer)
            mint_ProfileID = value
            OnPropertyChanged(New PropertyChangedEventArgs("ProfileID"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property ReferringProfileID As String
        Get
            ' The stored integer is converted on every read, so the default comes back as "0",
            ' never as an empty string.
            Return CStr(mint_ReferringProfileID)
        End Get
        Set(value As String)
            ' CInt parses the text before anything is assigned: "7" stores 7 and reads back as
            ' "7", and "2.5" rounds half-to-even to 2. Text that is not numeric, including "",
            ' throws InvalidCastException, which leaves the field unchanged and raises no
            ' notification.
            mint_ReferringProfileID = CInt(value)
            OnPropertyChanged(New PropertyChangedEventArgs("ReferringProfileID"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property ResumeContentID As Integer
        Get
            Return mint_ResumeContentID
        End Get
        Set(value As Integer)
            mint_ResumeContentID = value
            OnPropertyChanged(New PropertyChangedEventArgs("ResumeContentID"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property ResumeURL As String
        Get
            Return mstr_ResumeURL
        End Get
        Set(value As String)
            mstr_ResumeURL = value
            OnPropertyChanged(New PropertyChangedEventArgs("ResumeURL"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property Experience As String
        Get
            Return mstr_Experience
        End Get
        Set(value As String)
            mstr_Experience = value
            OnPropertyChanged(New PropertyChangedEventArgs("Experience"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property Education As String
        Get
            Return mstr_Education
        End Get
        Set(value As String)
            mstr_Education = value
            OnPropertyChanged(New PropertyChangedEventArgs("Education"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property AreaOfStudy As String
        Get
            Return mstr_AreaOfStudy
        End Get
        Set(value As String)
            mstr_AreaOfStudy = value
            OnPropertyChanged(New PropertyChangedEventArgs("AreaOfStudy"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property EducationLevel As String
        Get
            Return mstr_EducationLevel
        End Get
        Set(value As String)
            mstr_EducationLevel = value
            OnPropertyChanged(New PropertyChangedEventArgs("EducationLevel"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property OtherInfo As String
        Get
            Return mstr_OtherInfo
        End Get
        Set(value As String)
            mstr_OtherInfo = value
            OnPropertyChanged(New PropertyChangedEventArgs("OtherInfo"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property Status As String
        Get
            Return mstr_Status
        End Get
        Set(value As String)
            mstr_Status = value
            OnPropertyChanged(New PropertyChangedEventArgs("Status"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property Salary As String
        Get
            Return mstr_Salary
        End Get
        Set(value As String)
            mstr_Salary = value
            OnPropertyChanged(New PropertyChangedEventArgs("Salary"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property HireDate As Date
        Get
            Return mdte_HireDate
        End Get
        Set(value As Date)
            mdte_HireDate = value
            OnPropertyChanged(New PropertyChangedEventArgs("HireDate"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property ReleaseDate As Date
        Get
            Return mdte_ReleaseDate
        End Get
        Set(value As Date)
            mdte_ReleaseDate = value
            OnPropertyChanged(New PropertyChangedEventArgs("ReleaseDate"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property Active As Boolean
        Get
            Return mbol_Active
        End Get
        Set(value As Boolean)
            mbol_Active = value
            OnPropertyChanged(New PropertyChangedEventArgs("Active"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property ChangedBy As String
        Get
            Return mstr_ChangedBy
        End Get
        Set(value As String)
            mstr_ChangedBy = value
            OnPropertyChanged(New PropertyChangedEventArgs("ChangedBy"))
        End Set
    End Property
    ''' <summary>
    ''' Nothing in this class refreshes ChangedBy or ChangedDate when other properties change. They
    ''' keep their construction-time defaults until a caller sets them.
    ''' </summary>
    <WC_DataStructure(True)>
    Public Property ChangedDate As Date
        Get
            Return mdte_ChangedDate
        End Get
        Set(value As Date)
            mdte_ChangedDate = value
            OnPropertyChanged(New PropertyChangedEventArgs("ChangedDate"))
        End Set
    End Property
#End Region

End Class
