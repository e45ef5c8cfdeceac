''' <summary>
''' Holds one email address linked to a profile: the record's own ID, ProfileID, the address text,
''' its EmailAddressTypeID and a primary flag. Every property is marked WC_DataStructure(True), and
''' each setter stores its value before calling OnPropertyChanged with the property name.
''' </summary>
Public Class WC_ProfileEmailAddress
    Inherits WC_DataStructureBase

    Private mint_ProfileEmailAddressID As Integer = 0

    Private mint_ProfileID As Integer = 0
    ''' <summary>
    ''' True by default, so new records start as primary.
    ''' </summary>
    Private mbol_IsPrimary As Boolean = True
    Private mstr_EmailAddress As String = ""
    Private mint_EmailAddressTypeID As Integer = 0

    <WC_DataStructure(True)> _
    Public Property ProfileEmailAddressID() As Integer
        Get
            Return mint_ProfileEmailAddressID
        End Get
        Set(ByVal value As Integer)
            mint_ProfileEmailAddressID = value
            OnPropertyChanged("ProfileEmailAddressID")
        End Set
    End Property

    <WC_DataStructure(True)> _
    Public Property ProfileID() As Integer
        Get
            Return mint_ProfileID
        End Get
        Set(ByVal value As Integer)
            mint_ProfileID = value
            OnPropertyChanged("ProfileID")
        End Set
    End Property

    ''' <summary>
    ''' Read and written as Integer although the value is stored as Boolean. True reads back as -1,
    ''' writing 0 gives False, and writing any other integer gives True.
    ''' </summary>
    <WC_DataStructure(True)> _
    Public Property IsPrimary() As Integer
        Get
            Return mbol_IsPrimary
        End Get
        Set(ByVal value As Integer)
            mbol_IsPrimary = value
            OnPropertyChanged("IsPrimary")
        End Set
    End Property

    <WC_DataStructure(True)> _
    Public Property EmailAddress() As String
        Get
            Return mstr_EmailAddress
        End Get
        Set(ByVal value As String)
            ' The address is stored as given; no format check happens here.
            mstr_EmailAddress = value
            OnPropertyChanged("EmailAddress")
        End Set
    End Property

    <WC_DataStructure(True)> _
    Public Property EmailAddressTypeID() As Integer
        Get
            Return mint_EmailAddressTypeID
        End Get
        Set(ByVal value As Integer)
            mint_EmailAddressTypeID = value
            OnPropertyChanged("EmailAddressTypeID")
        End Set
    End Property

End Class
