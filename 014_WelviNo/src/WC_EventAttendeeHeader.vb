''' <summary>
''' Holds the header-level record of an event registration: its own key, links to an event, profiles
''' and a registration header, contact and address fields, notes, audit and custom values, and the
''' list of WC_EventAttendee objects under it. Each setter stores its value and then raises a change
''' notification for its own property name through the base class's string overload. The class has
''' no computed properties, so no setter announces a second name. The attendee list is created empty
''' for each instance and replaced only through its setter. Unlike the attendee class, the audit
''' dates default to the current day.
''' </summary>
Public Class WC_EventAttendeeHeader

    Inherits WC_DataStructureBase
    #Region "Property Local Variables"
    ''' <summary>
    ''' Every integer key starts at 0. Nothing here assigns, validates or relates these keys to one
    ''' another.
    ''' </summary>
    Private mint_AttendeeHeaderId As Integer = 0
    Private mint_EventID As Integer = 0
    Private mint_ProfileID As Integer = 0
    ''' <summary>
    ''' ProfileID, OrgProfileID and CommunicateWithProfileID are stored as three independent values.
    ''' No code in this class compares them or derives one from another.
    ''' </summary>
    Private mint_OrgProfileID As Integer = 0
    Private mint_CommunicateWithProfileID As Integer = 0
    Private mstr_OrgName As String = ""
    Private mstr_Prefix As String = ""
    Private mstr_FName As String = ""
    Private mstr_MI As String = ""
    Private mstr_LName As String = ""
    Private mstr_Suffix As String = ""
    Private mstr_Title As String = ""
    Private mstr_Email As String = ""
    Private mstr_Phone As String = ""
    Private mstr_Address1 As String = ""
    Private mstr_Address2 As String = ""
    Private mstr_City As String = ""
    Private mstr_State As String = ""
    Private mstr_Zip As String = ""
    Private mstr_ZipExt As String = ""
    Private mstr_Notes As String = ""
    ''' <summary>
    ''' DateTime.Today is read when each instance is constructed, giving the local date at midnight.
    ''' An object that is never loaded therefore carries its creation day in both fields, not
    ''' 1/1/1900 as WC_EventAttendee does.
    ''' </summary>
    Private mdte_DateCreated As Date = DateTime.Today
    Private mdte_DateChanged As Date = DateTime.Today
    Private mstr_ChangedBy As String = ""
    Private mstr_NameForBadge As String = ""
    ''' <summary>
    ''' Starts at 0 and changes only through RegistrationHeaderId.
    ''' </summary>
    Private mint_RegistrationHeaderId As Integer = 0
    Private mstr_Custom1 As String = ""
    Private mstr_Custom2 As String = ""
    Private mstr_Custom3 As String = ""
    Private mstr_Custom4 As String = ""
    Private mstr_Custom5 As String = ""

    #End Region

#Region "Property Collections"
    ''' <summary>
    ''' Each header gets its own empty list. Instances never share one through the field
    ''' initializer.
    ''' </summary>
    Private mlst_EventAttendees As New List(Of WC_EventAttendee)
#End Region

#Region "Properties"
    ''' <summary>
    ''' All scalar properties here carry WC_DataStructure(True). The EventAttendees collection does
    ''' not.
    ''' </summary>
    <WC_DataStructure(True)>
        Public Property AttendeeHeaderId() As Integer
        	Get
        		Return mint_AttendeeHeaderId
        	End Get
        	Set(ByVal value As Integer)
                mint_AttendeeHeaderId = value
                ' Raised on every assignment, including one that repeats the current value.
                OnPropertyChanged("AttendeeHeaderId")
        	End Set
        End Property

    <WC_DataStructure(True)>
        Public Property EventID() As Integer
        	Get
        		Return mint_EventID
        	End Get
        	Set(ByVal value As Integer)
                mint_EventID = value
                OnPropertyChanged("EventID")
        	End Set
        End Property

    <WC_DataStructure(True)>
        Public Property ProfileID() As Integer
        	Get
        		Return mint_ProfileID
        	End Get
        	Set(ByVal value As Integer)
                mint_ProfileID = value
                OnPropertyChanged("ProfileID")
        	End Set
        End Property

    <WC_DataStructure(True)>
        Public Property OrgProfileID() As Integer
        	Get
        		Return mint_OrgProfileID
        	End Get
        	Set(ByVal value As Integer)
                mint_OrgProfileID = value
                OnPropertyChanged("OrgProfileID")
        	End Set
        End Property

    <WC_DataStructure(True)>
        Public Property CommunicateWithProfileID() As Integer
        	Get
        		Return mint_CommunicateWithProfileID
        	End Get
        	Set(ByVal value As Integer)
                mint_CommunicateWithProfileID = value
                OnPropertyChanged("CommunicateWithProfileID")
        	End Set
        End Property

    <WC_DataStructure(True)>
        Public Property OrgName() As String
        	Get
        		Return mstr_OrgName
        	End Get
        	Set(ByVal value As String)
                mstr_OrgName = value
                OnPropertyChanged("OrgName")
        	End Set
        End Property

    <WC_DataStructure(True)>
        Public Property Prefix() As String
        	Get
        		Return mstr_Prefix
        	End Get
        	Set(ByVal value As String)
                mstr_Prefix = value
                ' Only "Prefix" is announced. This class has no display name built from the name
                ' fields.
                OnPropertyChanged("Prefix")
        	End Set
        End Property

    <WC_DataStructure(True)>
        Public Property FName() As String
        	Get
        		Return mstr_FName
        	End Get
        	Set(ByVal value As String)
                mstr_FName = value
                OnPropertyChanged("FName")
        	End Set
        End Property

    <WC_DataStructure(True)>
        Public Property MI() As String
        	Get
        		Return mstr_MI
        	End Get
        	Set(ByVal value As String)
                mstr_MI = value
                OnPropertyChanged("MI")
        	End Set
        End Property

    <WC_DataStructure(True)>
        Public Property LName() As String
        	Get
        		Return mstr_LName
        	End Get
        	Set(ByVal value As String)
                mstr_LName = value
                OnPropertyChanged("LName")
        	End Set
        End Property

    <WC_DataStructure(True)>
        Public Property Suffix() As String
        	Get
        		Return mstr_Suffix
        	End Get
        	Set(ByVal value As String)
                mstr_Suffix = value
                OnPropertyChanged("Suffix")
        	End Set
        End Property

    <WC_DataStructure(True)>
        Public Property Title() As String
        	Get
        		Return mstr_Title
        	End Get
        	Set(ByVal value As String)
                mstr_Title = value
                OnPropertyChanged("Title")
        	End Set
        End Property

    <WC_DataStructure(True)>
        Public Property Email() As String
        	Get
        		Return mstr_Email
        	End Get
        	Set(ByVal value As String)
                mstr_Email = value
                OnPropertyChanged("Email")
        	End Set
        End Property

    <WC_DataStructure(True)>
        Public Property Phone() As String
        	Get
        		Return mstr_Phone
        	End Get
        	Set(ByVal value As String)
                mstr_Phone = value
                OnPropertyChanged("Phone")
        	End Set
        End Property

    <WC_DataStructure(True)>
        Public Property Address1() As String
        	Get
        		Return mstr_Address1
        	End Get
        	Set(ByVal value As String)
                mstr_Address1 = value
                OnPropertyChanged("Address1")
        	End Set
        End Property

    <WC_DataStructure(True)>
        Public Property Address2() As String
        	Get
        		Return mstr_Address2
        	End Get
        	Set(ByVal value As String)
                mstr_Address2 = value
                OnPropertyChanged("Address2")
        	End Set
        End Property

    <WC_DataStructure(True)>
        Public Property City() As String
        	Get
        		Return mstr_City
        	End Get
        	Set(ByVal value As String)
                mstr_City = value
                OnPropertyChanged("City")
        	End Set
        End Property

    <WC_DataStructure(True)>
        Public Property State() As String
        	Get
        		Return mstr_State
        	End Get
        	Set(ByVal value As String)
                mstr_State = value
                OnPropertyChanged("State")
        	End Set
        End Property

    <WC_DataStructure(True)>
        Public Property Zip() As String
        	Get
        		Return mstr_Zip
        	End Get
        	Set(ByVal value As String)
                mstr_Zip = value
                OnPropertyChanged("Zip")
        	End Set
        End Property

    <WC_DataStructure(True)>
        Public Property ZipExt() As String
        	Get
        		Return mstr_ZipExt
        	End Get
        	Set(ByVal value As String)
                mstr_ZipExt = value
                OnPropertyChanged("ZipExt")
        	End Set
        End Property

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

    <WC_DataStructure(True)>
        Public Property DateCreated() As Date
        	Get
        		Return mdte_DateCreated
        	End Get
        	Set(ByVal value As Date)
                mdte_DateCreated = value
                ' No other setter updates DateCreated, DateChanged or ChangedBy. They change only
                ' when assigned directly.
                OnPropertyChanged("DateCreated")
        	End Set
        End Property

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

    <WC_DataStructure(True)>
        Public Property NameForBadge() As String
        	Get
        		Return mstr_NameForBadge
        	End Get
        	Set(ByVal value As String)
                mstr_NameForBadge = value
                OnPropertyChanged("NameForBadge")
        	End Set
        End Property

    <WC_DataStructure(True)>
        Public Property RegistrationHeaderId() As Integer
        	Get
        		Return mint_RegistrationHeaderId
        	End Get
        	Set(ByVal value As Integer)
                mint_RegistrationHeaderId = value
                ' Only the integer is stored here. This class holds no object for the registration
                ' header.
                OnPropertyChanged("RegistrationHeaderId")
        	End Set
        End Property

    <WC_DataStructure(True)>
        Public Property Custom1() As String
        	Get
        		Return mstr_Custom1
        	End Get
        	Set(ByVal value As String)
                mstr_Custom1 = value
                OnPropertyChanged("Custom1")
        	End Set
        End Property

    <WC_DataStructure(True)>
        Public Property Custom2() As String
        	Get
        		Return mstr_Custom2
        	End Get
        	Set(ByVal value As String)
                mstr_Custom2 = value
                OnPropertyChanged("Custom2")
        	End Set
        End Property

    <WC_DataStructure(True)>
        Public Property Custom3() As String
        	Get
        		Return mstr_Custom3
        	End Get
        	Set(ByVal value As String)
                mstr_Custom3 = value
                OnPropertyChanged("Custom3")
        	End Set
        End Property

    <WC_DataStructure(True)>
        Public Property Custom4() As String
        	Get
        		Return mstr_Custom4
        	End Get
        	Set(ByVal value As String)
                mstr_Custom4 = value
                OnPropertyChanged("Custom4")
        	End Set
        End Property

    <WC_DataStructure(True)>
        Public Property Custom5() As String
        	Get
        		Return mstr_Custom5
        	End Get
        	Set(ByVal value As String)
                mstr_Custom5 = value
                OnPropertyChanged("Custom5")
        	End Set
        End Property


#End Region


#Region "Collections"


    ''' <summary>
    ''' The getter returns the live list, so callers can add or remove attendees without raising any
    ''' notification. Only replacing the whole list through the setter announces "EventAttendees".
    ''' </summary>
    Public Property EventAttendees() As List(Of WC_EventAttendee)
    	Get
    		Return mlst_EventAttendees
    	End Get
    	Set(ByVal value As List(Of WC_EventAttendee))
            mlst_EventAttendees = value
            ' The setter accepts any list, including Nothing. It does not copy the list, and it
            ' does not set AttendeeHeaderId on the attendees in it.
            OnPropertyChanged("EventAttendees")
    	End Set
    End Property

#End Region

End Class
