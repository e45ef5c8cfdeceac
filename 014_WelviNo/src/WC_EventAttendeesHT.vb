''' <summary>
''' Holds one event attendee record as a flat set of private fields, each exposed through a property
''' whose setter stores the value and then calls the inherited OnPropertyChanged with a
''' PropertyChangedEventArgs naming that property. Every field starts from a fixed default (0, an
''' empty string, False or 1 January 1900), so a new instance returns Nothing for a string only
''' after a caller assigns Nothing. The properties from AttendeeID through SurveyResponseID carry
''' the WC_DataStructure(True) attribute, while ProfileReportName, NeedsMoreInfo and ZeroProfileIDOK
''' do not. No property validates or changes its input, so keeping the IDs consistent is left to the
''' code that fills the object.
''' </summary>
Public Class WC_EventAttendeesHT
    Inherits WC_DataStructureBase
    ''' <summary>
    ''' Each ID field defaults to 0, and that is what a caller reads for any ID never assigned;
    ''' nothing in this class tells 0 apart from a real key.
    ''' </summary>
    Private mint_AttendeeID As Integer = 0
    Private mint_EventSignUpID As Integer = 0
    Private mint_ProfileID As Integer = 0
    Private mint_EventID As Integer = 0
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
    ''' <summary>
    ''' Attended starts False and changes only through its setter, which stores the value and
    ''' notifies.
    ''' </summary>
    Private mbol_Attended As Boolean = False
    Private mstr_Custom1 As String = ""
    Private mstr_Custom2 As String = ""
    Private mstr_Custom3 As String = ""
    Private mstr_Custom4 As String = ""
    Private mstr_Custom5 As String = ""
    Private mstr_Notes As String = ""
    ''' <summary>
    ''' Both date fields default to the fixed value 1 January 1900, so an unassigned date reads back
    ''' as that date rather than the current time or Date.MinValue.
    ''' </summary>
    Private mdte_DateCreated As Date = #1/1/1900#
    Private mdte_DateChanged As Date = #1/1/1900#
    Private mstr_ChangedBy As String = ""
    Private mstr_OrgName As String = ""
    Private mint_SurveyResponseID As Integer = 0
    ''' <summary>
    ''' These three fields back the only properties without the WC_DataStructure attribute.
    ''' </summary>
    Private mstr_ProfileReportName As String = ""
    Private mbol_NeedsMoreInfo As Boolean = False
    Private mbol_ZeroProfileIDOK As Boolean = False


    ''' <summary>
    ''' Each tagged property follows the same order: the setter assigns the field first and notifies
    ''' second, so a handler that reads the property while handling the notification already sees
    ''' the new value.
    ''' </summary>
    <WC_DataStructure(True)>
    Public Property AttendeeID() As Integer
        Get
            Return mint_AttendeeID
        End Get
        Set(ByVal value As Integer)
            mint_AttendeeID = value
            ' A new PropertyChangedEventArgs is built on every assignment, with no comparison
            ' against the old value, so setting the same ID twice calls OnPropertyChanged twice.
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("AttendeeID"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property EventSignUpID() As Integer
        Get
            Return mint_EventSignUpID
        End Get
        Set(ByVal value As Integer)
            mint_EventSignUpID = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("EventSignUpID"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property ProfileID() As Integer
        Get
            Return mint_ProfileID
        End Get
        Set(ByVal value As Integer)
            mint_ProfileID = value
            ' The string given to PropertyChangedEventArgs must match the property name exactly;
            ' renaming a property without changing this literal leaves listeners watching a name
            ' that no longer exists.
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ProfileID"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property EventID() As Integer
        Get
            Return mint_EventID
        End Get
        Set(ByVal value As Integer)
            mint_EventID = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("EventID"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property Prefix() As String
        Get
            Return mstr_Prefix
        End Get
        Set(ByVal value As String)
            mstr_Prefix = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Prefix"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property FName() As String
        Get
            Return mstr_FName
        End Get
        Set(ByVal value As String)
            mstr_FName = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("FName"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property MI() As String
        Get
            Return mstr_MI
        End Get
        Set(ByVal value As String)
            mstr_MI = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("MI"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property LName() As String
        Get
            Return mstr_LName
        End Get
        Set(ByVal value As String)
            mstr_LName = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("LName"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property Suffix() As String
        Get
            Return mstr_Suffix
        End Get
        Set(ByVal value As String)
            mstr_Suffix = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Suffix"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property Title() As String
        Get
            Return mstr_Title
        End Get
        Set(ByVal value As String)
            mstr_Title = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Title"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property Email() As String
        Get
            Return mstr_Email
        End Get
        Set(ByVal value As String)
            ' The value is stored as given, with no trimming or format check, and the same holds
            ' for Phone and the address fields below.
            mstr_Email = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Email"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property Phone() As String
        Get
            Return mstr_Phone
        End Get
        Set(ByVal value As String)
            mstr_Phone = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Phone"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property Address1() As String
        Get
            Return mstr_Address1
        End Get
        Set(ByVal value As String)
            mstr_Address1 = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Address1"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property Address2() As String
        Get
            Return mstr_Address2
        End Get
        Set(ByVal value As String)
            mstr_Address2 = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Address2"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property City() As String
        Get
            Return mstr_City
        End Get
        Set(ByVal value As String)
            mstr_City = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("City"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property State() As String
        Get
            Return mstr_State
        End Get
        Set(ByVal value As String)
            mstr_State = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("State"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property Zip() As String
        Get
            Return mstr_Zip
        End Get
        Set(ByVal value As String)
            ' Zip and ZipExt are kept as separate strings, and nothing here joins them or checks
            ' their lengths.
            mstr_Zip = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Zip"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property ZipExt() As String
        Get
            Return mstr_ZipExt
        End Get
        Set(ByVal value As String)
            mstr_ZipExt = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ZipExt"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property Attended() As Boolean
        Get
            Return mbol_Attended
        End Get
        Set(ByVal value As Boolean)
            mbol_Attended = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Attended"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property Custom1() As String
        Get
            Return mstr_Custom1
        End Get
        Set(ByVal value As String)
            ' Custom1 to Custom5 are independent plain strings, and this class gives them no label
            ' or meaning of its own.
            mstr_Custom1 = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Custom1"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property Custom2() As String
        Get
            Return mstr_Custom2
        End Get
        Set(ByVal value As String)
            mstr_Custom2 = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Custom2"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property Custom3() As String
        Get
            Return mstr_Custom3
        End Get
        Set(ByVal value As String)
            mstr_Custom3 = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Custom3"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property Custom4() As String
        Get
            Return mstr_Custom4
        End Get
        Set(ByVal value As String)
            mstr_Custom4 = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Custom4"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property Custom5() As String
        Get
            Return mstr_Custom5
        End Get
        Set(ByVal value As String)
            mstr_Custom5 = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Custom5"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property Notes() As String
        Get
            Return mstr_Notes
        End Get
        Set(ByVal value As String)
            mstr_Notes = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Notes"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property DateCreated() As Date
        Get
            Return mdte_DateCreated
        End Get
        Set(ByVal value As Date)
            ' No check ties DateCreated to DateChanged, so either one can be set to any Date,
            ' including a value earlier than the other.
            mdte_DateCreated = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("DateCreated"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property DateChanged() As Date
        Get
            Return mdte_DateChanged
        End Get
        Set(ByVal value As Date)
            mdte_DateChanged = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("DateChanged"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property ChangedBy() As String
        Get
            Return mstr_ChangedBy
        End Get
        Set(ByVal value As String)
            ' ChangedBy is free text and is not filled in automatically when DateChanged is set.
            mstr_ChangedBy = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ChangedBy"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property OrgName() As String
        Get
            Return mstr_OrgName
        End Get
        Set(ByVal value As String)
            mstr_OrgName = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("OrgName"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property SurveyResponseID() As Integer
        Get
            Return mint_SurveyResponseID
        End Get
        Set(ByVal value As Integer)
            mint_SurveyResponseID = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("SurveyResponseID"))
        End Set
    End Property

    ''' <summary>
    ''' This property has no WC_DataStructure attribute, yet its setter still calls
    ''' OnPropertyChanged like the tagged properties do.
    ''' </summary>
    Public Property ProfileReportName() As String
        Get
            Return mstr_ProfileReportName
        End Get
        Set(ByVal value As String)
            mstr_ProfileReportName = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ProfileReportName"))
        End Set
    End Property

    Public Property NeedsMoreInfo() As Boolean
        Get
            Return mbol_NeedsMoreInfo
        End Get
        Set(ByVal value As Boolean)
            ' Unlike the properties above, this setter only stores the value and does not call
            ' OnPropertyChanged, so a listener that depends on that call is not told when
            ' NeedsMoreInfo changes.
            mbol_NeedsMoreInfo = value
        End Set
    End Property

    Public Property ZeroProfileIDOK() As Boolean
        Get
            Return mbol_ZeroProfileIDOK
        End Get
        Set(ByVal value As Boolean)
            ' As with NeedsMoreInfo, the value is stored without a change notification, and a new
            ' instance starts with False.
            mbol_ZeroProfileIDOK = value
        End Set
    End Property
End Class
