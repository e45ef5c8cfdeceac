' Holds one contact record as a flat set of private fields. Each field is exposed through a
' property whose setter stores the value and then passes the property's name, wrapped in a
' PropertyChangedEventArgs, to the inherited OnPropertyChanged. No property is computed from
' another, and none validates or keeps values in step, so callers may set them in any order. Every
' property except ProfileName carries WC_DataStructureAttribute(True).
Imports System.ComponentModel

''' <summary>
''' Serializable marks the class for .NET runtime serialization, which works on the private fields
''' below, so renaming or retyping a field changes what gets serialized.
''' </summary>
<Serializable()>
Public Class WC_Contact
    Inherits WC_DataStructureBase

    ''' <summary>
    ''' ContactId is held as a Double, not an integer type, and starts at 0 like the numeric ids
    ''' below.
    ''' </summary>
    Private mdbl_ContactId As Double = 0
    Private mint_ProfileId As Integer = 0
    ''' <summary>
    ''' Each Date field starts at 1 January 1900 instead of Date's own default of 1 January 0001, so
    ''' a new contact reports that date until it is set.
    ''' </summary>
    Private mdte_ContactDate As Date = #1/1/1900#
    ''' <summary>
    ''' String fields start as "" rather than Nothing, so a fresh instance returns empty strings; no
    ''' setter checks its value, so Nothing can still be stored later.
    ''' </summary>
    Private mstr_ContactType As String = ""
    Private mstr_Descr As String = ""
    Private mdte_DateCreated As Date = #1/1/1900#
    Private mdte_DateChanged As Date = #1/1/1900#
    Private mdte_ReminderDate As Date = #1/1/1900#
    Private mstr_TalkedWith As String = ""
    Private mstr_Contactee As String = ""
    Private mint_ContacteeUserNum As Integer = 0
    Private mstr_Subject As String = ""
    ''' <summary>
    ''' Hours is a Double, so fractional values such as 1.5 are kept as given.
    ''' </summary>
    Private mdbl_Hours As Double = 0
    Private mstr_ChangedBy As String = ""
    Private mint_MessageID As Integer = 0
    Private mint_SalesID As Integer = 0
    Private mint_TaskID As Integer = 0
    Private mstr_TalkedWithEmail As String = ""
    Private mstr_ContacteeEmail As String = ""
    Private mbol_IsPublic As Boolean = False
    Private mint_ProjectID As Integer = 0
    Private mstr_ProfileName As String = ""


    <WC_DataStructureAttribute(True)>
    Public Property ContactId As Double
        Get
            Return mdbl_ContactId
        End Get
        Set(value As Double)
            mdbl_ContactId = value
            ' Notification is raised after the field is stored, so a handler that reads ContactId
            ' sees the new value; it is raised on every assignment, even one that repeats the
            ' current value.
            OnPropertyChanged(New PropertyChangedEventArgs("ContactId"))
        End Set
    End Property

    <WC_DataStructureAttribute(True)>
    Public Property ProfileId As Integer
        Get
            Return mint_ProfileId
        End Get
        Set(value As Integer)
            mint_ProfileId = value
            OnPropertyChanged(New PropertyChangedEventArgs("ProfileId"))
        End Set
    End Property

    <WC_DataStructureAttribute(True)>
    Public Property ContactDate As Date
        Get
            Return mdte_ContactDate
        End Get
        Set(value As Date)
            mdte_ContactDate = value
            OnPropertyChanged(New PropertyChangedEventArgs("ContactDate"))
        End Set
    End Property

    <WC_DataStructureAttribute(True)>
    Public Property ContactType As String
        Get
            Return mstr_ContactType
        End Get
        Set(value As String)
            mstr_ContactType = value
            OnPropertyChanged(New PropertyChangedEventArgs("ContactType"))
        End Set
    End Property

    <WC_DataStructureAttribute(True)>
    Public Property Descr As String
        Get
            Return mstr_Descr
        End Get
        Set(value As String)
            mstr_Descr = value
            OnPropertyChanged(New PropertyChangedEventArgs("Descr"))
        End Set
    End Property

    <WC_DataStructureAttribute(True)>
    Public Property DateCreated As Date
        Get
            Return mdte_DateCreated
        End Get
        Set(value As Date)
            mdte_DateCreated = value
            ' DateCreated and DateChanged change only through their setters; nothing in this class
            ' stamps them automatically.
            OnPropertyChanged(New PropertyChangedEventArgs("DateCreated"))
        End Set
    End Property

    <WC_DataStructureAttribute(True)>
    Public Property DateChanged As Date
        Get
            Return mdte_DateChanged
        End Get
        Set(value As Date)
            mdte_DateChanged = value
            OnPropertyChanged(New PropertyChangedEventArgs("DateChanged"))
        End Set
    End Property

    <WC_DataStructureAttribute(True)>
    Public Property ReminderDate As Date
        Get
            Return mdte_ReminderDate
        End Get
        Set(value As Date)
            mdte_ReminderDate = value
            ' ReminderDate is independent of ContactDate; no ordering between the two is enforced
            ' here.
            OnPropertyChanged(New PropertyChangedEventArgs("ReminderDate"))
        End Set
    End Property

    <WC_DataStructureAttribute(True)>
    Public Property TalkedWith As String
        Get
            Return mstr_TalkedWith
        End Get
        Set(value As String)
            mstr_TalkedWith = value
            OnPropertyChanged(New PropertyChangedEventArgs("TalkedWith"))
        End Set
    End Property

    <WC_DataStructureAttribute(True)>
    Public Property Contactee As String
        Get
            Return mstr_Contactee
        End Get
        Set(value As String)
            mstr_Contactee = value
            OnPropertyChanged(New PropertyChangedEventArgs("Contactee"))
        End Set
    End Property

    <WC_DataStructureAttribute(True)>
    Public Property ContacteeUserNum As Integer
        Get
            Return mint_ContacteeUserNum
        End Get
        Set(value As Integer)
            mint_ContacteeUserNum = value
            ' ContacteeUserNum and Contactee are stored separately, and setting one does not
            ' update the other; the two email properties are likewise independent of the names
            ' they sit beside.
            OnPropertyChanged(New PropertyChangedEventArgs("ContacteeUserNum"))
        End Set
    End Property

    <WC_DataStructureAttribute(True)>
    Public Property Subject As String
        Get
            Return mstr_Subject
        End Get
        Set(value As String)
            mstr_Subject = value
            OnPropertyChanged(New PropertyChangedEventArgs("Subject"))
        End Set
    End Property

    <WC_DataStructureAttribute(True)>
    Public Property Hours As Double
        Get
            Return mdbl_Hours
        End Get
        Set(value As Double)
            mdbl_Hours = value
            OnPropertyChanged(New PropertyChangedEventArgs("Hours"))
        End Set
    End Property

    <WC_DataStructureAttribute(True)>
    Public Property ChangedBy As String
        Get
            Return mstr_ChangedBy
        End Get
        Set(value As String)
            mstr_ChangedBy = value
            OnPropertyChanged(New PropertyChangedEventArgs("ChangedBy"))
        End Set
    End Property

    <WC_DataStructureAttribute(True)>
    Public Property MessageID As Integer
        Get
            Return mint_MessageID
        End Get
        Set(value As Integer)
            mint_MessageID = value
            ' MessageID, SalesID, TaskID and ProjectID default to 0, and nothing here checks that
            ' they are positive or refer to an existing record.
            OnPropertyChanged(New PropertyChangedEventArgs("MessageID"))
        End Set
    End Property

    <WC_DataStructureAttribute(True)>
    Public Property SalesID As Integer
        Get
            Return mint_SalesID
        End Get
        Set(value As Integer)
            mint_SalesID = value
            OnPropertyChanged(New PropertyChangedEventArgs("SalesID"))
        End Set
    End Property

    <WC_DataStructureAttribute(True)>
    Public Property TaskID As Integer
        Get
            Return mint_TaskID
        End Get
        Set(value As Integer)
            mint_TaskID = value
            OnPropertyChanged(New PropertyChangedEventArgs("TaskID"))
        End Set
    End Property

    <WC_DataStructureAttribute(True)>
    Public Property TalkedWithEmail As String
        Get
            Return mstr_TalkedWithEmail
        End Get
        Set(value As String)
            mstr_TalkedWithEmail = value
            OnPropertyChanged(New PropertyChangedEventArgs("TalkedWithEmail"))
        End Set
    End Property

    <WC_DataStructureAttribute(True)>
    Public Property ContacteeEmail As String
        Get
            Return mstr_ContacteeEmail
        End Get
        Set(value As String)
            mstr_ContacteeEmail = value
            OnPropertyChanged(New PropertyChangedEventArgs("ContacteeEmail"))
        End Set
    End Property

    <WC_DataStructureAttribute(True)>
    Public Property IsPublic As Boolean
        Get
            Return mbol_IsPublic
        End Get
        Set(value As Boolean)
            mbol_IsPublic = value
            OnPropertyChanged(New PropertyChangedEventArgs("IsPublic"))
        End Set
    End Property

    <WC_DataStructureAttribute(True)>
    Public Property ProjectID As Integer
        Get
            Return mint_ProjectID
        End Get
        Set(value As Integer)
            mint_ProjectID = value
            OnPropertyChanged(New PropertyChangedEventArgs("ProjectID"))
        End Set
    End Property

    ''' <summary>
    ''' ProfileName is the one property without WC_DataStructureAttribute, but its setter raises the
    ''' same notification as the others.
    ''' </summary>
    Public Property ProfileName As String
        Get
            Return mstr_ProfileName
        End Get
        Set(value As String)
            mstr_ProfileName = value
            OnPropertyChanged(New PropertyChangedEventArgs("ProfileName"))
        End Set
    End Property




End Class
