''' <summary>
''' Holds one listing record: ids for the listing, a profile and an entity, descriptive text about
''' the position, pay and category fields, application instructions, a posting window and flags.
''' Field initializers supply every default, and several are read from the clock at construction, so
''' instances built on different days differ before any property is set. Every property carries
''' WC_DataStructure(True), and each setter assigns its backing field and then hands a
''' PropertyChangedEventArgs naming that property to the inherited OnPropertyChanged. No setter
''' validates its value or touches any other field, so keeping related values consistent is left to
''' callers.
''' </summary>
Public Class WC_JobListing
    Inherits WC_DataStructureBase

#Region " Private Member Variables "

    Private mint_JobListingID As Integer = 0
    Private mint_ProfileID As Integer = 0
    Private mint_EntityID As Integer = 0
    Private mstr_PositionTitle As String = ""
    ''' <summary>
    ''' Starts at 1 opening rather than 0; the setter accepts zero or negative numbers without
    ''' complaint.
    ''' </summary>
    Private mint_NumberOfOpenings As Integer = 1
    Private mstr_PositionType As String = ""
    Private mstr_Benefits As String = ""
    ''' <summary>
    ''' Date.Today is read per instance at construction, so the default position start is midnight
    ''' of the day the object was built.
    ''' </summary>
    Private mdte_PositionStartDate As Date = Date.Today
    Private mstr_Duties As String = ""
    Private mstr_ExperienceRequired As String = ""
    Private mstr_WageSalary As String = ""
    Private mstr_WageSalaryFrequency As String = ""
    ''' <summary>
    ''' CategoryCodeID and CategoryCode are stored independently, and setting one never updates the
    ''' other.
    ''' </summary>
    Private mint_CategoryCodeID As Integer = 0
    Private mstr_CategoryCode As String = ""
    Private mstr_Commitment As String = ""
    ''' <summary>
    ''' Hours defaults to the text "40"; as a String it accepts any text, with no numeric check.
    ''' </summary>
    Private mstr_Hours As String = "40"
    Private mstr_HowToApply As String = ""
    Private mstr_CustomRegistrationURL As String = ""
    Private mstr_Directions As String = ""
    ''' <summary>
    ''' The posting window defaults to a 45-day span computed at construction. An instance built on
    ''' day N gets PostingStartDate at day N and PostingEndDate at day N+45, both at midnight.
    ''' </summary>
    Private mdte_PostingStartDate As Date = Date.Today
    Private mdte_PostingEndDate As Date = Date.Today.AddDays(45)
    Private mint_InvoiceNum As Integer = 0
    Private mbol_HideEmployer As Boolean = False
    Private mbol_Active As Boolean = False
    Private mstr_ChangedBy As String = "Web"
    ''' <summary>
    ''' Date.Today gives a midnight timestamp here, unlike WC_JobApplication's Date.Now, which keeps
    ''' the time of day.
    ''' </summary>
    Private mdte_ChangedDate As Date = Date.Today
    ''' <summary>
    ''' Defaults to 0 like the other integer ids in this class.
    ''' </summary>
    Private mint_RelatedProfileIdOverride As Integer = 0

#End Region

#Region " Public Properties "
    <WC_DataStructure(True)>
    Public Property JobListingID As Integer
        Get
            Return mint_JobListingID
        End Get
        Set(value As Integer)
            mint_JobListingID = value
            ' The type is written out as System.ComponentModel.PropertyChangedEventArgs because
            ' this file imports no namespaces.
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("JobListingID"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property ProfileID As Integer
        Get
            Return mint_ProfileID
        End Get
        Set(value As Integer)
            mint_ProfileID = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ProfileID"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property EntityID As Integer
        Get
            Return mint_EntityID
        End Get
        Set(value As Integer)
            mint_EntityID = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("EntityID"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property PositionTitle As String
        Get
            Return mstr_PositionTitle
        End Get
        Set(value As String)
            mstr_PositionTitle = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("PositionTitle"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property NumberOfOpenings As Integer
        Get
            Return mint_NumberOfOpenings
        End Get
        Set(value As Integer)
            ' No range check is made, so the initial value of 1 can be replaced by any integer.
            mint_NumberOfOpenings = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("NumberOfOpenings"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property PositionType As String
        Get
            Return mstr_PositionType
        End Get
        Set(value As String)
            mstr_PositionType = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("PositionType"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property Benefits As String
        Get
            Return mstr_Benefits
        End Get
        Set(value As String)
            mstr_Benefits = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Benefits"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property PositionStartDate As Date
        Get
            Return mdte_PositionStartDate
        End Get
        Set(value As Date)
            mdte_PositionStartDate = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("PositionStartDate"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property Duties As String
        Get
            Return mstr_Duties
        End Get
        Set(value As String)
            mstr_Duties = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Duties"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property ExperienceRequired As String
        Get
            Return mstr_ExperienceRequired
        End Get
        Set(value As String)
            mstr_ExperienceRequired = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ExperienceRequired"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property WageSalary As String
        Get
            Return mstr_WageSalary
        End Get
        Set(value As String)
            mstr_WageSalary = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("WageSalary"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property WageSalaryFrequency As String
        Get
            Return mstr_WageSalaryFrequency
        End Get
        Set(value As String)
            mstr_WageSalaryFrequency = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("WageSalaryFrequency"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property CategoryCodeID As Integer
        Get
            Return mint_CategoryCodeID
        End Get
        Set(value As Integer)
            mint_CategoryCodeID = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("CategoryCodeID"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property CategoryCode As String
        Get
            Return mstr_CategoryCode
        End Get
        Set(value As String)
            mstr_CategoryCode = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("CategoryCode"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property Commitment As String
        Get
            Return mstr_Commitment
        End Get
        Set(value As String)
            mstr_Commitment = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Commitment"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property Hours As String
        Get
            Return mstr_Hours
        End Get
        Set(value As String)
            ' The string is stored as given, so a value such as "40" and a descriptive phrase are
            ' treated alike.
            mstr_Hours = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Hours"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property HowToApply As String
        Get
            Return mstr_HowToApply
        End Get
        Set(value As String)
            mstr_HowToApply = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("HowToApply"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property CustomRegistrationURL As String
        Get
            Return mstr_CustomRegistrationURL
        End Get
        Set(value As String)
            mstr_CustomRegistrationURL = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("CustomRegistrationURL"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property Directions As String
        Get
            Return mstr_Directions
        End Get
        Set(value As String)
            mstr_Directions = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Directions"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property PostingStartDate As Date
        Get
            Return mdte_PostingStartDate
        End Get
        Set(value As Date)
            ' Changing PostingStartDate does not move PostingEndDate, and no check keeps the end
            ' on or after the start. The 45-day gap exists only from the initializers.
            mdte_PostingStartDate = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("PostingStartDate"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property PostingEndDate As Date
        Get
            Return mdte_PostingEndDate
        End Get
        Set(value As Date)
            ' Any date is accepted here, including one before PostingStartDate.
            mdte_PostingEndDate = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("PostingEndDate"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property InvoiceNum As Integer
        Get
            Return mint_InvoiceNum
        End Get
        Set(value As Integer)
            mint_InvoiceNum = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("InvoiceNum"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property HideEmployer As Boolean
        Get
            Return mbol_HideEmployer
        End Get
        Set(value As Boolean)
            mbol_HideEmployer = value
            ' Like every setter here, this calls OnPropertyChanged even when the value is
            ' unchanged.
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("HideEmployer"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property Active As Boolean
        Get
            Return mbol_Active
        End Get
        Set(value As Boolean)
            mbol_Active = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Active"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property ChangedBy As String
        Get
            Return mstr_ChangedBy
        End Get
        Set(value As String)
            mstr_ChangedBy = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ChangedBy"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property ChangedDate As Date
        Get
            Return mdte_ChangedDate
        End Get
        Set(value As Date)
            ' The construction-time default stays until a caller assigns a new value; other
            ' setters never refresh it.
            mdte_ChangedDate = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ChangedDate"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property RelatedProfileIdOverride As Integer
        Get
            Return mint_RelatedProfileIdOverride
        End Get
        Set(value As Integer)
            ' Stored and reported like the other ids, with no link in this class to ProfileID.
            mint_RelatedProfileIdOverride = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("RelatedProfileIdOverride"))
        End Set
    End Property

#End Region

End Class
