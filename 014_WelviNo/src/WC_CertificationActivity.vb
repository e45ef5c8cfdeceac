' Holds one certification activity record as a change-notifying object. Each setter stores its
' value and then calls the inherited OnPropertyChanged with the property's name as a string, so
' listeners must match that exact text. The nested ActivityTypeEnum lists the activity kinds, but
' ActivityType itself is stored as a plain Integer.
Imports Belbenix_Helper

Public Class WC_CertificationActivity

    Inherits WC_DataStructureBase


    Private mint_CertificationActivityID As Integer = 0
    Private mint_ProfileCertificationTypeID As Integer = 0
    Private mint_ProfileId As Integer = 0
    Private mint_ActivityType As Integer = 0
    ''' <summary>
    ''' DateTime.Today is read when each instance is constructed. A new object's ActivityDate is
    ''' therefore midnight of the local day it was created, not the day it is later saved.
    ''' </summary>
    Private mdte_ActivityDate As DateTime = DateTime.Today
    Private mint_CECreditTypeID As Integer = 0
    ''' <summary>
    ''' CEUs is a Double, so fractional credits such as 1.5 are kept; no range check stops negative
    ''' values.
    ''' </summary>
    Private mdbl_CEUs As Double = 0.0
    Private mint_CertificationActivitySourceID As Integer = 0
    Private mint_EventAttendeeID As Integer = 0
    Private mstr_IRSProgramNumber As String = ""


    <WC_DataStructure(True)>
    Public Property CertificationActivityID() As Integer
        Get
            Return mint_CertificationActivityID
        End Get
        Set(value As Integer)
            mint_CertificationActivityID = value
            OnPropertyChanged("CertificationActivityID")
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property ProfileCertificationTypeID() As Integer
        Get
            Return mint_ProfileCertificationTypeID
        End Get
        Set(value As Integer)
            mint_ProfileCertificationTypeID = value
            OnPropertyChanged("ProfileCertificationTypeID")
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property ProfileId() As Integer
        Get
            Return mint_ProfileId
        End Get
        Set(value As Integer)
            mint_ProfileId = value
            OnPropertyChanged("ProfileId")
        End Set
    End Property
    ''' <summary>
    ''' The property is an Integer rather than ActivityTypeEnum, so callers convert in both
    ''' directions; for example, CInt(ActivityTypeEnum.EarnedCredit) gives 3. Values outside 0 to 3
    ''' are accepted unchanged.
    ''' </summary>
    <WC_DataStructure(True)>
    Public Property ActivityType() As Integer
        Get
            Return mint_ActivityType
        End Get
        Set(value As Integer)
            mint_ActivityType = value
            OnPropertyChanged("ActivityType")
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property ActivityDate() As DateTime
        Get
            Return mdte_ActivityDate
        End Get
        Set(value As DateTime)
            mdte_ActivityDate = value
            OnPropertyChanged("ActivityDate")
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property CECreditTypeID() As Integer
        Get
            Return mint_CECreditTypeID
        End Get
        Set(value As Integer)
            mint_CECreditTypeID = value
            OnPropertyChanged("CECreditTypeID")
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property CEUs() As Double
        Get
            Return mdbl_CEUs
        End Get
        Set(value As Double)
            mdbl_CEUs = value
            OnPropertyChanged("CEUs")
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property CertificationActivitySourceID() As Integer
        Get
            Return mint_CertificationActivitySourceID
        End Get
        Set(value As Integer)
            mint_CertificationActivitySourceID = value
            OnPropertyChanged("CertificationActivitySourceID")
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property EventAttendeeID() As Integer
        Get
            Return mint_EventAttendeeID
        End Get
        Set(value As Integer)
            mint_EventAttendeeID = value
            OnPropertyChanged("EventAttendeeID")
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property IRSProgramNumber() As String
        Get
            Return mstr_IRSProgramNumber
        End Get
        Set(value As String)
            mstr_IRSProgramNumber = value
            OnPropertyChanged("IRSProgramNumber")
        End Set
    End Property

    ''' <summary>
    ''' None = 0 matches the field's default, so a fresh object reads as None until ActivityType is
    ''' set.
    ''' </summary>
    Public Enum ActivityTypeEnum
        None = 0
        CertificationDate = 1
        CertificationReinstated = 2
        EarnedCredit = 3
    End Enum
End Class
