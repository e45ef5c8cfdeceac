''' <summary>
''' Holds one answer to an event's custom registration field, keyed by the field, event, profile,
''' sign-up and attendee IDs and, where relevant, the ID of the chosen value. Each data-property
''' setter calls the inherited OnPropertyChanged with the property's name, except CustomField.
''' DateCreated and DateChanged are set to Date.Now when the object is built. FieldName, CustomField
''' and AvailableValues are stored alongside the IDs and are not derived from them or from one
''' another.
''' </summary>
Public Class WC_EventCustomRegFieldResponse
    Inherits WC_DataStructureBase
    Private mint_ResponseID As Integer = 0
    Private mint_EventCustomRegFieldID As Integer = 0
    Private mint_EventID As Integer = 0
    Private mint_ProfileID As Integer = 0
    Private mint_SignUpID As Integer = 0
    Private mint_AttendeeID As Integer = 0
    Private mstr_Response As String = ""
    ''' <summary>
    ''' Each initializer calls Date.Now on its own, in local time, so the two dates can differ by a
    ''' few ticks and record when the object was built rather than when it was saved.
    ''' </summary>
    Private mdte_DateCreated As Date = Date.Now
    Private mdte_DateChanged As Date = Date.Now
    Private mstr_ChangedBy As String = ""
    Private mint_EventCustomRegFieldAvailValuesID As Integer = 0
    ''' <summary>
    ''' The field is typed Object, but only a WC_EventCustomRegField is ever assigned to it here, so
    ''' the cast in the getter holds; each new response builds its own empty field object.
    ''' </summary>
    Private mobj_CustomField As Object = New WC_EventCustomRegField
    Private mstr_FieldName As String = ""
    Private mlst_AvailableValues As New List(Of WC_EventCustomRegFieldAvailValue)

    <WC_DataStructure(True)>
    Public Property ResponseID() As Integer
        Get
            Return mint_ResponseID
        End Get
        Set(ByVal value As Integer)
            mint_ResponseID = value
            OnPropertyChanged("ResponseID")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property EventCustomRegFieldID() As Integer
        Get
            Return mint_EventCustomRegFieldID
        End Get
        Set(ByVal value As Integer)
            mint_EventCustomRegFieldID = value
            OnPropertyChanged("EventCustomRegFieldID")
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
    Public Property SignUpID() As Integer
        Get
            Return mint_SignUpID
        End Get
        Set(ByVal value As Integer)
            mint_SignUpID = value
            OnPropertyChanged("SignUpID")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property AttendeeID() As Integer
        Get
            Return mint_AttendeeID
        End Get
        Set(ByVal value As Integer)
            mint_AttendeeID = value
            OnPropertyChanged("AttendeeID")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property Response() As String
        Get
            Return mstr_Response
        End Get
        Set(ByVal value As String)
            mstr_Response = value
            OnPropertyChanged("Response")
        End Set
    End Property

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
    Public Property EventCustomRegFieldAvailValuesID() As Integer
        Get
            Return mint_EventCustomRegFieldAvailValuesID
        End Get
        Set(ByVal value As Integer)
            mint_EventCustomRegFieldAvailValuesID = value
            OnPropertyChanged("EventCustomRegFieldAvailValuesID")
        End Set
    End Property

    Public Property FieldName() As String
        Get
            Return mstr_FieldName
        End Get
        Set(ByVal value As String)
            mstr_FieldName = value
            OnPropertyChanged("FieldName")
        End Set
    End Property

    Public Property CustomField() As WC_EventCustomRegField
        Get
            ' CType on Nothing returns Nothing, so a CustomField set to Nothing reads back as
            ' Nothing without an error.
            Return CType(mobj_CustomField, WC_EventCustomRegField)
        End Get
        Set(ByVal value As WC_EventCustomRegField)
            mobj_CustomField = value
        End Set
    End Property

    Public Property AvailableValues() As List(Of WC_EventCustomRegFieldAvailValue)
        Get
            Return mlst_AvailableValues
        End Get
        Set(ByVal value As List(Of WC_EventCustomRegFieldAvailValue))
            ' The setter replaces the list and notifies, but the getter hands out the live list,
            ' so adding items to it calls no OnPropertyChanged.
            mlst_AvailableValues = value
            OnPropertyChanged("AvailableValues")
        End Set
    End Property
End Class
