''' <summary>
''' Carries one member activity record: an activity row for a profile together with membership and
''' status fields, each exposed as a property marked WC_DataStructure(True). Every setter stores the
''' value and then calls the inherited OnPropertyChanged with the property's name as a plain string,
''' so the notification names must stay equal to the property names. No property reads or updates
''' another. Related pairs such as Inactive and DateInactive are therefore kept consistent only by
''' whoever fills the object.
''' </summary>
Public Class WC_MemberActivity
    Inherits WC_DataStructureBase

    ''' <summary>
    ''' Keys start at 0, which no setter rejects, so an ID of 0 cannot be told apart from one never
    ''' assigned.
    ''' </summary>
    Private mint_ActivityID As Integer = 0
    Private mint_ProfileID As Integer = 0
    ''' <summary>
    ''' The type is held both as a number and as text; neither setter updates the other, so a caller
    ''' changing one must change both to keep them agreeing.
    ''' </summary>
    Private mint_ActivityTypeID As Integer = 0
    Private mstr_ActivityType As String = ""
    ''' <summary>
    ''' Every Date field starts at #1/1/1900#, not Date.MinValue, so code that tests whether a date
    ''' was set must compare against 1/1/1900.
    ''' </summary>
    Private mdte_ActivityDate As Date = #1/1/1900#
    Private mstr_Descr As String = ""
    Private mdte_DateCreated As Date = #1/1/1900#
    Private mdte_DateChanged As Date = #1/1/1900#
    Private mstr_ChangedBy As String = ""
    Private mint_EntityID As Integer = 0
    Private mstr_ExternalID As String = ""
    ''' <summary>
    ''' Member, Prospect and PrimaryEntity are independent flags, all False by default; nothing
    ''' stops Member and Prospect from both being True.
    ''' </summary>
    Private mbol_PrimaryEntity As Boolean = False
    Private mbol_Member As Boolean = False
    Private mbol_Prospect As Boolean = False
    Private mstr_Source As String = ""
    Private mstr_Status As String = ""
    ''' <summary>
    ''' MemberSince starts at 1/1/1900 even when Member is False, so the flag and the date must be
    ''' read together.
    ''' </summary>
    Private mdte_MemberSince As Date = #1/1/1900#
    ''' <summary>
    ''' No check orders the start and end dates, so an end date earlier than the start date is
    ''' stored as given.
    ''' </summary>
    Private mdte_ActivityStartDate As Date = #1/1/1900#
    Private mdte_ActivityEndDate As Date = #1/1/1900#
    Private mint_BillingID As Integer = 0
    ''' <summary>
    ''' Setting Inactive to True leaves DateInactive at whatever it held, which is 1/1/1900 for a
    ''' new object.
    ''' </summary>
    Private mbol_Inactive As Boolean = False
    Private mdte_DateInactive As Date = #1/1/1900#
    ''' <summary>
    ''' The activity value is kept as text whatever its kind, so a numeric value has to be parsed by
    ''' whoever reads it.
    ''' </summary>
    Private mstr_ActivityValue As String = ""

    <WC_DataStructure(True)> Public Property ActivityID As Integer
        Get
            Return mint_ActivityID
        End Get
        Set(value As Integer)
            mint_ActivityID = value
            ' The string passed here must match the property name exactly; a mismatch would notify
            ' listeners of a property that does not exist and leave bindings to ActivityID stale.
            OnPropertyChanged("ActivityID")
        End Set
    End Property
    <WC_DataStructure(True)> Public Property ProfileID As Integer
        Get
            Return mint_ProfileID
        End Get
        Set(value As Integer)
            mint_ProfileID = value
            OnPropertyChanged("ProfileID")
        End Set
    End Property
    <WC_DataStructure(True)> Public Property ActivityTypeID As Integer
        Get
            Return mint_ActivityTypeID
        End Get
        Set(value As Integer)
            mint_ActivityTypeID = value
            OnPropertyChanged("ActivityTypeID")
        End Set
    End Property
    <WC_DataStructure(True)> Public Property ActivityType As String
        Get
            Return mstr_ActivityType
        End Get
        Set(value As String)
            mstr_ActivityType = value
            OnPropertyChanged("ActivityType")
        End Set
    End Property
    ''' <summary>
    ''' ActivityDate is separate from ActivityStartDate and ActivityEndDate; none of the three is
    ''' derived from the others.
    ''' </summary>
    <WC_DataStructure(True)> Public Property ActivityDate As Date
        Get
            Return mdte_ActivityDate
        End Get
        Set(value As Date)
            mdte_ActivityDate = value
            OnPropertyChanged("ActivityDate")
        End Set
    End Property
    <WC_DataStructure(True)> Public Property Descr As String
        Get
            Return mstr_Descr
        End Get
        Set(value As String)
            mstr_Descr = value
            OnPropertyChanged("Descr")
        End Set
    End Property
    ''' <summary>
    ''' DateCreated and DateChanged are stored only as assigned; the class never stamps them, so
    ''' setting another property leaves DateChanged untouched.
    ''' </summary>
    <WC_DataStructure(True)> Public Property DateCreated As Date
        Get
            Return mdte_DateCreated
        End Get
        Set(value As Date)
            mdte_DateCreated = value
            OnPropertyChanged("DateCreated")
        End Set
    End Property
    <WC_DataStructure(True)> Public Property DateChanged As Date
        Get
            Return mdte_DateChanged
        End Get
        Set(value As Date)
            mdte_DateChanged = value
            OnPropertyChanged("DateChanged")
        End Set
    End Property
    <WC_DataStructure(True)> Public Property ChangedBy As String
        Get
            Return mstr_ChangedBy
        End Get
        Set(value As String)
            mstr_ChangedBy = value
            OnPropertyChanged("ChangedBy")
        End Set
    End Property
    <WC_DataStructure(True)> Public Property EntityID As Integer
        Get
            Return mint_EntityID
        End Get
        Set(value As Integer)
            mint_EntityID = value
            OnPropertyChanged("EntityID")
        End Set
    End Property
    <WC_DataStructure(True)> Public Property ExternalID As String
        Get
            Return mstr_ExternalID
        End Get
        Set(value As String)
            mstr_ExternalID = value
            OnPropertyChanged("ExternalID")
        End Set
    End Property
    <WC_DataStructure(True)> Public Property PrimaryEntity As Boolean
        Get
            Return mbol_PrimaryEntity
        End Get
        Set(value As Boolean)
            mbol_PrimaryEntity = value
            OnPropertyChanged("PrimaryEntity")
        End Set
    End Property
    <WC_DataStructure(True)> Public Property Member As Boolean
        Get
            Return mbol_Member
        End Get
        Set(value As Boolean)
            mbol_Member = value
            OnPropertyChanged("Member")
        End Set
    End Property
    <WC_DataStructure(True)> Public Property Prospect As Boolean
        Get
            Return mbol_Prospect
        End Get
        Set(value As Boolean)
            mbol_Prospect = value
            OnPropertyChanged("Prospect")
        End Set
    End Property
    <WC_DataStructure(True)> Public Property Source As String
        Get
            Return mstr_Source
        End Get
        Set(value As String)
            mstr_Source = value
            OnPropertyChanged("Source")
        End Set
    End Property
    <WC_DataStructure(True)> Public Property Status As String
        Get
            Return mstr_Status
        End Get
        Set(value As String)
            mstr_Status = value
            OnPropertyChanged("Status")
        End Set
    End Property
    <WC_DataStructure(True)> Public Property MemberSince As Date
        Get
            Return mdte_MemberSince
        End Get
        Set(value As Date)
            mdte_MemberSince = value
            OnPropertyChanged("MemberSince")
        End Set
    End Property
    <WC_DataStructure(True)> Public Property ActivityStartDate As Date
        Get
            Return mdte_ActivityStartDate
        End Get
        Set(value As Date)
            mdte_ActivityStartDate = value
            OnPropertyChanged("ActivityStartDate")
        End Set
    End Property
    <WC_DataStructure(True)> Public Property ActivityEndDate As Date
        Get
            Return mdte_ActivityEndDate
        End Get
        Set(value As Date)
            mdte_ActivityEndDate = value
            OnPropertyChanged("ActivityEndDate")
        End Set
    End Property
    <WC_DataStructure(True)> Public Property BillingID As Integer
        Get
            Return mint_BillingID
        End Get
        Set(value As Integer)
            mint_BillingID = value
            OnPropertyChanged("BillingID")
        End Set
    End Property
    <WC_DataStructure(True)> Public Property Inactive As Boolean
        Get
            Return mbol_Inactive
        End Get
        Set(value As Boolean)
            mbol_Inactive = value
            OnPropertyChanged("Inactive")
        End Set
    End Property
    <WC_DataStructure(True)> Public Property DateInactive As Date
        Get
            Return mdte_DateInactive
        End Get
        Set(value As Date)
            mdte_DateInactive = value
            OnPropertyChanged("DateInactive")
        End Set
    End Property
    <WC_DataStructure(True)> Public Property ActivityValue As String
        Get
            Return mstr_ActivityValue
        End Get
        Set(value As String)
            mstr_ActivityValue = value
            OnPropertyChanged("ActivityValue")
        End Set
    End Property

End Class
