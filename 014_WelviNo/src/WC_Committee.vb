' Stores one committee record as read-write properties, each backed by a private field and each
' calling the base class's OnPropertyChanged with its own name when assigned. Every property
' carries the WC_DataStructure(True) attribute, but this class never reads it itself. No setter
' validates or compares values, so assigning the same value again still raises the notification,
' and properties can be set in any order. Apart from these fields and the base constructor, the
' class holds no state and has no behaviour.
Option Explicit On
Option Strict On
Option Infer On

Public Class WC_Committee
    Inherits WC_DataStructureBase

#Region " Properties "

    ''' <summary>
    ''' Each attribute sits directly above its property, so a new property that should be treated
    ''' like the others needs the same WC_DataStructure(True) line.
    ''' </summary>
    <WC_DataStructure(True)>
    Public Property CommitteeID() As Integer
        Get
            Return mint_CommitteeID
        End Get
        Set(ByVal value As Integer)
            mint_CommitteeID = value
            ' The name is passed as a literal and must stay identical to the property name; if the
            ' property is renamed without this string, listeners receive a name that matches no
            ' property.
            OnPropertyChanged("CommitteeID")
        End Set
    End Property
    ''' <summary>
    ''' A new instance starts at zero, and nothing in this class assigns a key, so it stays 0 until
    ''' a caller sets it.
    ''' </summary>
    Private mint_CommitteeID As Integer = 0
    <WC_DataStructure(True)>
    Public Property AffCode() As String
        Get
            Return mstr_AffCode
        End Get
        Set(ByVal value As String)
            mstr_AffCode = value
            OnPropertyChanged("AffCode")
        End Set
    End Property
    ''' <summary>
    ''' String properties start as empty strings rather than Nothing, but the setters accept
    ''' Nothing, so readers cannot assume a non-null value once a caller has assigned one.
    ''' </summary>
    Private mstr_AffCode As String = ""

    <WC_DataStructure(True)>
    Public Property CommitteeType() As String
        Get
            Return mstr_CommitteeType
        End Get
        Set(ByVal value As String)
            mstr_CommitteeType = value
            OnPropertyChanged("CommitteeType")
        End Set
    End Property
    Private mstr_CommitteeType As String = ""

    <WC_DataStructure(True)>
    Public Property Name() As String
        Get
            Return mstr_Name
        End Get
        Set(ByVal value As String)
            mstr_Name = value
            OnPropertyChanged("Name")
        End Set
    End Property
    Private mstr_Name As String = ""

    <WC_DataStructure(True)>
    Public Property Descr() As String
        Get
            Return mstr_Descr
        End Get
        Set(ByVal value As String)
            mstr_Descr = value
            OnPropertyChanged("Descr")
        End Set
    End Property
    Private mstr_Descr As String = ""

    <WC_DataStructure(True)>
    Public Property Active() As Boolean
        Get
            Return mbol_Active
        End Get
        Set(ByVal value As Boolean)
            mbol_Active = value
            OnPropertyChanged("Active")
        End Set
    End Property
    ''' <summary>
    ''' Active, OnGoing and IsPublic all start as False, so a new committee reports inactive and not
    ''' public until they are set.
    ''' </summary>
    Private mbol_Active As Boolean = False

    <WC_DataStructure(True)>
    Public Property OnGoing() As Boolean
        Get
            Return mbol_OnGoing
        End Get
        Set(ByVal value As Boolean)
            mbol_OnGoing = value
            OnPropertyChanged("OnGoing")
        End Set
    End Property
    Private mbol_OnGoing As Boolean = False

    <WC_DataStructure(True)>
    Public Property StartDate() As Date
        Get
            Return mdte_StartDate
        End Get
        Set(ByVal value As Date)
            mdte_StartDate = value
            OnPropertyChanged("StartDate")
        End Set
    End Property
    ''' <summary>
    ''' Date.Today is read when each instance is constructed, so every date property of a new object
    ''' holds midnight of the creation day, and an unset date cannot be told apart from one set to
    ''' that day.
    ''' </summary>
    Private mdte_StartDate As Date = Date.Today

    <WC_DataStructure(True)>
    Public Property EndDate() As Date
        Get
            Return mdte_EndDate
        End Get
        Set(ByVal value As Date)
            mdte_EndDate = value
            OnPropertyChanged("EndDate")
        End Set
    End Property
    ''' <summary>
    ''' EndDate is independent of StartDate: both hold the same day on a new instance, and no code
    ''' here keeps the end on or after the start.
    ''' </summary>
    Private mdte_EndDate As Date = Date.Today

    <WC_DataStructure(True)>
    Public Property DateCreated() As Date
        Get
            Return mdte_DateCreated
        End Get
        Set(ByVal value As Date)
            mdte_DateCreated = value
            OnPropertyChanged("DateCreated")
        End Set
    End Property
    Private mdte_DateCreated As Date = Date.Today

    <WC_DataStructure(True)>
    Public Property DateChanged() As Date
        Get
            Return mdte_DateChanged
        End Get
        Set(ByVal value As Date)
            mdte_DateChanged = value
            OnPropertyChanged("DateChanged")
        End Set
    End Property
    Private mdte_DateChanged As Date = Date.Today

    <WC_DataStructure(True)>
    Public Property ChangedBy() As String
        Get
            Return mstr_ChangedBy
        End Get
        Set(ByVal value As String)
            mstr_ChangedBy = value
            OnPropertyChanged("ChangedBy")
        End Set
    End Property
    Private mstr_ChangedBy As String = ""

    <WC_DataStructure(True)>
    Public Property AssignedTo() As String
        Get
            Return mstr_AssignedTo
        End Get
        Set(ByVal value As String)
            mstr_AssignedTo = value
            OnPropertyChanged("AssignedTo")
        End Set
    End Property
    Private mstr_AssignedTo As String = ""

    <WC_DataStructure(True)>
    Public Property Notes() As String
        Get
            Return mstr_Notes
        End Get
        Set(ByVal value As String)
            mstr_Notes = value
            OnPropertyChanged("Notes")
        End Set
    End Property
    Private mstr_Notes As String = ""

    <WC_DataStructure(True)>
    Public Property IsPublic() As Boolean
        Get
            Return mbol_IsPublic
        End Get
        Set(ByVal value As Boolean)
            mbol_IsPublic = value
            OnPropertyChanged("IsPublic")
        End Set
    End Property
    Private mbol_IsPublic As Boolean = False

    <WC_DataStructure(True)>
    Public Property MeetAddress1() As String
        Get
            Return mstr_MeetAddress1
        End Get
        Set(ByVal value As String)
            mstr_MeetAddress1 = value
            OnPropertyChanged("MeetAddress1")
        End Set
    End Property
    Private mstr_MeetAddress1 As String = ""

    <WC_DataStructure(True)>
    Public Property MeetAddress2() As String
        Get
            Return mstr_MeetAddress2
        End Get
        Set(ByVal value As String)
            mstr_MeetAddress2 = value
            OnPropertyChanged("MeetAddress2")
        End Set
    End Property
    Private mstr_MeetAddress2 As String = ""

    <WC_DataStructure(True)>
    Public Property MeetCity() As String
        Get
            Return mstr_MeetCity
        End Get
        Set(ByVal value As String)
            mstr_MeetCity = value
            OnPropertyChanged("MeetCity")
        End Set
    End Property
    Private mstr_MeetCity As String = ""

    <WC_DataStructure(True)>
    Public Property MeetState() As String
        Get
            Return mstr_MeetState
        End Get
        Set(ByVal value As String)
            mstr_MeetState = value
            OnPropertyChanged("MeetState")
        End Set
    End Property
    Private mstr_MeetState As String = ""

    <WC_DataStructure(True)>
    Public Property MeetZip() As String
        Get
            Return mstr_MeetZip
        End Get
        Set(ByVal value As String)
            mstr_MeetZip = value
            OnPropertyChanged("MeetZip")
        End Set
    End Property
    Private mstr_MeetZip As String = ""

    <WC_DataStructure(True)>
    Public Property MeetZipExt() As String
        Get
            Return mstr_MeetZipExt
        End Get
        Set(ByVal value As String)
            mstr_MeetZipExt = value
            OnPropertyChanged("MeetZipExt")
        End Set
    End Property
    Private mstr_MeetZipExt As String = ""

#End Region

#Region " Constructors "

    ''' <summary>
    ''' Only runs the base constructor; the field initializers above run right after MyBase.New and
    ''' supply the defaults.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub

#End Region

End Class
