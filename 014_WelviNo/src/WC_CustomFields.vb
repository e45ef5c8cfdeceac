''' <summary>
''' Holds one custom field definition row as plain values: ID, name, description, display and data
''' type strings, audit dates and user, and a website availability value. Each setter stores its
''' value and raises OnPropertyChanged with the property's own name, with no validation or
''' derivation. DisplayType and DataType are therefore free text here, not the mapped values
''' WC_CustomField computes.
''' </summary>
Public Class WC_CustomFields
    Inherits WelviNo.WC_DataStructureBase
    ''' <summary>
    ''' Zero until a value is assigned; nothing here generates identifiers.
    ''' </summary>
    Private mint_CustomFieldID As Integer = 0
    Private mstr_Name As String = ""
    Private mstr_Descr As String = ""
    Private mstr_DisplayType As String = ""
    Private mstr_DataType As String = ""
    ''' <summary>
    ''' Both dates start at the current day with no time part, so a new object reads as created and
    ''' changed today until real values are loaded.
    ''' </summary>
    Private mdte_DateCreated As Date = Date.Today
    Private mdte_DateChanged As Date = Date.Today
    Private mstr_ChangedBy As String = ""
    ''' <summary>
    ''' Stored as an Integer that starts at 0; no range is enforced.
    ''' </summary>
    Private mint_AvailableOnWebsite As Integer = 0
   
    <WC_DataStructure(True)>
    Public Property CustomFieldID As Integer
        Set(value As Integer)
            mint_CustomFieldID = value
            ' The string passed must match the property name exactly, so renaming a property means
            ' updating this argument too. Every setter below follows the same pattern.
            OnPropertyChanged("CustomFieldID")
        End Set
        Get
            Return mint_CustomFieldID
        End Get
    End Property
    <WC_DataStructure(True)>
    Public Property Name As String
        Set(value As String)
            mstr_Name = value
            OnPropertyChanged("Name")
        End Set
        Get
            Return mstr_Name
        End Get
    End Property
    <WC_DataStructure(True)>
    Public Property Descr As String
        Set(value As String)
            mstr_Descr = value
            OnPropertyChanged("Descr")
        End Set
        Get
            Return mstr_Descr
        End Get
    End Property
    <WC_DataStructure(True)>
    Public Property DisplayType As String
        Set(value As String)
            mstr_DisplayType = value
            OnPropertyChanged("DisplayType")
        End Set
        Get
            Return mstr_DisplayType
        End Get
    End Property
    <WC_DataStructure(True)>
    Public Property DataType As String
        Set(value As String)
            mstr_DataType = value
            OnPropertyChanged("DataType")
        End Set
        Get
            Return mstr_DataType
        End Get
    End Property
    <WC_DataStructure(True)>
    Public Property DateCreated As Date
        Set(value As Date)
            mdte_DateCreated = value
            OnPropertyChanged("DateCreated")
        End Set
        Get
            Return mdte_DateCreated
        End Get
    End Property
    <WC_DataStructure(True)>
    Public Property DateChanged As Date
        Set(value As Date)
            mdte_DateChanged = value
            OnPropertyChanged("DateChanged")
        End Set
        Get
            Return mdte_DateChanged
        End Get
    End Property
    <WC_DataStructure(True)>
    Public Property ChangedBy As String
        Set(value As String)
            mstr_ChangedBy = value
            OnPropertyChanged("ChangedBy")
        End Set
        Get
            Return mstr_ChangedBy
        End Get
    End Property
    <WC_DataStructure(True)>
    Public Property AvailableOnWebsite As Integer
        Set(value As Integer)
            mint_AvailableOnWebsite = value
            OnPropertyChanged("AvailableOnWebsite")
        End Set
        Get
            Return mint_AvailableOnWebsite
        End Get
    End Property
End Class
