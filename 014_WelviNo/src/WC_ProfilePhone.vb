''' <summary>
''' Holds one phone number of a profile: its own ID, the owning profile's ID, the number, its type
''' as text, a description and two timestamps. All seven properties carry WC_DataStructure(True).
''' Each setter writes its field and then hands a new PropertyChangedEventArgs with the property
''' name to the inherited OnPropertyChanged. Nothing checks or formats the number, and the phone
''' type is free text rather than an ID.
''' </summary>
Public Class WC_ProfilePhone
    Inherits WC_DataStructureBase
    Private mint_ProfilePhoneID As Integer = 0
    Private mint_ProfileID As Integer = 0
    ''' <summary>
    ''' Starts empty, not Nothing; the setter keeps whatever it is given, including Nothing or
    ''' punctuation.
    ''' </summary>
    Private mstr_Phone As String = ""
    Private mstr_PhoneType As String = ""
    Private mstr_Descr As String = ""
    ''' <summary>
    ''' Both timestamps start at the same fixed literal and change only when assigned; no setter
    ''' stamps them.
    ''' </summary>
    Private mdte_DateCreated As Date = #1/1/1900#
    Private mdte_DateChanged As Date = #1/1/1900#

    Public Sub New()

    End Sub
    <WC_DataStructure(True)> _
    Public Property ProfilePhoneID As Integer
        Get
            Return mint_ProfilePhoneID
        End Get
        Set(value As Integer)
            mint_ProfilePhoneID = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ProfilePhoneID"))
        End Set
    End Property
    <WC_DataStructure(True)> _
    Public Property ProfileID As Integer
        Get
            Return mint_ProfileID
        End Get
        Set(value As Integer)
            mint_ProfileID = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ProfileID"))
        End Set
    End Property
    <WC_DataStructure(True)> _
    Public Property Phone As String
        Get
            Return mstr_Phone
        End Get
        Set(value As String)
            ' Stores the text exactly as passed, so callers comparing numbers have to normalise
            ' them themselves.
            mstr_Phone = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Phone"))
        End Set
    End Property
    <WC_DataStructure(True)> _
    Public Property PhoneType As String
        Get
            Return mstr_PhoneType
        End Get
        Set(value As String)
            mstr_PhoneType = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("PhoneType"))
        End Set
    End Property
    <WC_DataStructure(True)> _
    Public Property Descr As String
        Get
            Return mstr_Descr
        End Get
        Set(value As String)
            mstr_Descr = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Descr"))
        End Set
    End Property
    <WC_DataStructure(True)> _
    Public Property DateCreated As Date
        Get
            Return mdte_DateCreated
        End Get
        Set(value As Date)
            mdte_DateCreated = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("DateCreated"))
        End Set
    End Property
    <WC_DataStructure(True)> _
    Public Property DateChanged As Date
        Get
            Return mdte_DateChanged
        End Get
        Set(value As Date)
            mdte_DateChanged = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("DateChanged"))
        End Set
    End Property
End Class
