''' <summary>
''' Models one social media record that ties a social media type to ProfileID, ListingID, AffID and
''' EventID, along with a URL, an API key, an account id, two image strings and audit fields. Each
''' property is tagged WC_DataStructure(True) and, after storing its value, raises PropertyChanged
''' through the base class under its own name. The type is carried twice, as SocialMediaTypeID and
''' as the SocialMediaType object, and the class does not keep the two in step.
''' </summary>
Public Class WC_SocialMedia
    Inherits WC_DataStructureBase

    Sub New()

    End Sub

    ''' <summary>
    ''' Integer ids start at 0 and keep that value until assigned.
    ''' </summary>
    Private mint_SocialMediaID As Integer = 0

    ''' <summary>
    ''' The setter does not compare old and new values, so PropertyChanged is raised even when the
    ''' same value is assigned again.
    ''' </summary>
    <WC_DataStructure(True)>
    Public Property SocialMediaID As Integer
        Get
            Return Me.mint_SocialMediaID
        End Get
        Set(value As Integer)
            Me.mint_SocialMediaID = value
            ' The event name is a string literal, so renaming the property without changing this
            ' text leaves listeners watching the old name.
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("SocialMediaID"))
        End Set
    End Property

    Private mint_SocialMediaTypeID As Integer = 0

    <WC_DataStructure(True)>
    Public Property SocialMediaTypeID As Integer
        Get
            Return Me.mint_SocialMediaTypeID
        End Get
        Set(value As Integer)
            Me.mint_SocialMediaTypeID = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("SocialMediaTypeID"))
        End Set
    End Property

    Private mint_ProfileID As Integer = 0

    <WC_DataStructure(True)>
    Public Property ProfileID As Integer
        Get
            Return Me.mint_ProfileID
        End Get
        Set(value As Integer)
            Me.mint_ProfileID = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ProfileID"))
        End Set
    End Property

    Private mint_ListingID As Integer = 0

    <WC_DataStructure(True)>
    Public Property ListingID As Integer
        Get
            Return Me.mint_ListingID
        End Get
        Set(value As Integer)
            Me.mint_ListingID = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ListingID"))
        End Set
    End Property

    Private mint_AffID As Integer = 0

    <WC_DataStructure(True)>
    Public Property AffID As Integer
        Get
            Return Me.mint_AffID
        End Get
        Set(value As Integer)
            Me.mint_AffID = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("AffID"))
        End Set
    End Property

    Private mint_EventID As Integer = 0

    <WC_DataStructure(True)>
    Public Property EventID As Integer
        Get
            Return Me.mint_EventID
        End Get
        Set(value As Integer)
            Me.mint_EventID = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("EventID"))
        End Set
    End Property

    ''' <summary>
    ''' URL and the other string fields start as empty strings rather than Nothing, so callers can
    ''' compare or concatenate them without a null check.
    ''' </summary>
    Private mstr_URL As String = ""

    <WC_DataStructure(True)>
    Public Property URL As String
        Get
            Return Me.mstr_URL
        End Get
        Set(value As String)
            Me.mstr_URL = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("URL"))
        End Set
    End Property

    Private mstr_ApiKey As String = ""

    <WC_DataStructure(True)>
    Public Property ApiKey As String
        Get
            Return Me.mstr_ApiKey
        End Get
        Set(value As String)
            Me.mstr_ApiKey = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ApiKey"))
        End Set
    End Property

    Private mstr_AccountID As String = ""

    <WC_DataStructure(True)>
    Public Property AccountID As String
        Get
            Return Me.mstr_AccountID
        End Get
        Set(value As String)
            Me.mstr_AccountID = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("AccountID"))
        End Set
    End Property

    ''' <summary>
    ''' UserImage1 and UserImage2 are plain strings with no derived local paths, unlike Image1 and
    ''' Image2 on WC_SocialMediaType, which also notify Image1Local32 and Image2Local32.
    ''' </summary>
    Private mstr_UserImage1 As String = ""

    <WC_DataStructure(True)>
    Public Property UserImage1 As String
        Get
            Return Me.mstr_UserImage1
        End Get
        Set(value As String)
            Me.mstr_UserImage1 = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("UserImage1"))
        End Set
    End Property

    Private mstr_UserImage2 As String = ""

    <WC_DataStructure(True)>
    Public Property UserImage2 As String
        Get
            Return Me.mstr_UserImage2
        End Get
        Set(value As String)
            Me.mstr_UserImage2 = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("UserImage2"))
        End Set
    End Property

    ''' <summary>
    ''' Both audit dates default to a fixed literal in the initializer rather than Date's own zero
    ''' value, so an unset date reads as that literal.
    ''' </summary>
    Private mdte_DateCreated As Date = #1/1/1900#

    <WC_DataStructure(True)>
    Public Property DateCreated As Date
        Get
            Return Me.mdte_DateCreated
        End Get
        Set(value As Date)
            Me.mdte_DateCreated = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("DateCreated"))
        End Set
    End Property

    Private mdte_DateUpdated As Date = #1/1/1900#

    <WC_DataStructure(True)>
    Public Property DateUpdated As Date
        Get
            Return Me.mdte_DateUpdated
        End Get
        Set(value As Date)
            Me.mdte_DateUpdated = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("DateUpdated"))
        End Set
    End Property

    ''' <summary>
    ''' AddedBy and UpdatedBy are strings, not ids, and only callers set them; the class does not
    ''' stamp them or the dates when other properties change.
    ''' </summary>
    Private mstr_AddedBy As String = ""

    <WC_DataStructure(True)>
    Public Property AddedBy As String
        Get
            Return Me.mstr_AddedBy
        End Get
        Set(value As String)
            Me.mstr_AddedBy = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("AddedBy"))
        End Set
    End Property

    Private mstr_UpdatedBy As String = ""

    <WC_DataStructure(True)>
    Public Property UpdatedBy As String
        Get
            Return Me.mstr_UpdatedBy
        End Get
        Set(value As String)
            Me.mstr_UpdatedBy = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("UpdatedBy"))
        End Set
    End Property

    ''' <summary>
    ''' Active starts False here, whereas WC_SocialMediaType.Active starts True, so a new record is
    ''' inactive until a caller sets it.
    ''' </summary>
    Private mbol_Active As Boolean = False

    <WC_DataStructure(True)>
    Public Property Active As Boolean
        Get
            Return Me.mbol_Active
        End Get
        Set(value As Boolean)
            Me.mbol_Active = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Active"))
        End Set
    End Property

    'this property is for reading a value from the database, while the SocialMediaTypeID is referred within the class
    Private mobj_SocialMediaType As WC_SocialMediaType

    ''' <summary>
    ''' Holds a reference to a WC_SocialMediaType and starts as Nothing. Assigning it neither reads
    ''' nor writes SocialMediaTypeID, so a caller that changes one must set the other itself.
    ''' </summary>
    <WC_DataStructure(True)>
    Public Property SocialMediaType As WC_SocialMediaType
        Get
            Return Me.mobj_SocialMediaType
        End Get
        Set(value As WC_SocialMediaType)
            Me.mobj_SocialMediaType = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("SocialMediaType"))
        End Set
    End Property

End Class
