''' <summary>
''' Holds one email address of a profile together with a Name and Description, the same text pair
''' that WC_EmailAddressType carries. Apart from that pair, the fields match WC_ProfileEmailAddress.
''' Every property is marked WC_DataStructure(True), and each setter stores its value before raising
''' OnPropertyChanged with the property name.
''' </summary>
Public Class WC_ProfileEmail
    Inherits WC_DataStructureBase

    Private mint_ProfileEmailAddressID As Integer = 0

    Private mint_ProfileID As Integer = 0
    ''' <summary>
    ''' Defaults to True, so a freshly created record counts as primary until a caller sets it
    ''' otherwise.
    ''' </summary>
    Private mbol_IsPrimary As Boolean = True
    Private mstr_EmailAddress As String = ""
    ''' <summary>
    ''' Kept only as an integer; the Name and Description below are set separately and are not
    ''' looked up from this ID here.
    ''' </summary>
    Private mint_EmailAddressTypeID As Integer = 0

    Private mstr_Name As String = ""
    Private mstr_Description As String = ""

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
    ''' The property is typed Integer over a Boolean field, so VB converts on every access. The
    ''' getter returns -1 for True and 0 for False. The setter stores 0 as False and any other
    ''' integer as True, so writing 2 reads back as -1.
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

    <WC_DataStructure(True)> _
    Public Property Name() As String
        Get
            Return mstr_Name
        End Get
        Set(ByVal value As String)
            mstr_Name = value
            OnPropertyChanged("Name")
        End Set
    End Property

    <WC_DataStructure(True)> _
    Public Property Description() As String
        Get
            Return mstr_Description
        End Get
        Set(ByVal value As String)
            mstr_Description = value
            OnPropertyChanged("Description")
        End Set
    End Property

End Class
