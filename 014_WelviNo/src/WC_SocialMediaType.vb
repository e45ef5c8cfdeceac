''' <summary>
''' Describes a kind of social network: its name, three help texts, two image references, an
''' EntityID, an example, a home page and a referral type. Stored properties are tagged
''' WC_DataStructure(True) and raise PropertyChanged after each set. Image1Local32 and Image2Local32
''' are computed, not stored: each takes the file name from the end of its image string and places
''' it under a fixed local folder. The Image1 and Image2 setters raise change events for both the
''' stored and the computed name, so bound views refresh together.
''' </summary>
Public Class WC_SocialMediaType
    Inherits WC_DataStructureBase

    Sub New()

    End Sub

    ''' <summary>
    ''' Matches the field of the same name on WC_SocialMedia, which also holds a WC_SocialMediaType
    ''' reference; neither class syncs the two.
    ''' </summary>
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

    ''' <summary>
    ''' Name and the help text strings default to empty and are stored as given, with no trimming or
    ''' length check.
    ''' </summary>
    Private mstr_Name As String = ""

    <WC_DataStructure(True)>
    Public Property Name As String
        Get
            Return Me.mstr_Name
        End Get
        Set(value As String)
            Me.mstr_Name = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Name"))
        End Set
    End Property

    Private mstr_UserHelpText As String = ""

    <WC_DataStructure(True)>
    Public Property UserHelpText As String
        Get
            Return Me.mstr_UserHelpText
        End Get
        Set(value As String)
            Me.mstr_UserHelpText = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("UserHelpText"))
        End Set
    End Property

    Private mstr_IndividualHelpText As String = ""

    <WC_DataStructure(True)>
    Public Property IndividualHelpText As String
        Get
            Return Me.mstr_IndividualHelpText
        End Get
        Set(value As String)
            Me.mstr_IndividualHelpText = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("IndividualHelpText"))
        End Set
    End Property

    Private mstr_OrganizationHelpText As String = ""

    <WC_DataStructure(True)>
    Public Property OrganizationHelpText As String
        Get
            Return Me.mstr_OrganizationHelpText
        End Get
        Set(value As String)
            Me.mstr_OrganizationHelpText = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("OrganizationHelpText"))
        End Set
    End Property

    Private mstr_Image1 As String = ""

    <WC_DataStructure(True)>
    Public Property Image1 As String
        Get
            Return Me.mstr_Image1
        End Get
        Set(value As String)
            Me.mstr_Image1 = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Image1"))
            ' Image1Local32 has no setter and no event of its own, so this line is what tells
            ' listeners its value changed.
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Image1Local32"))
        End Set
    End Property

    Private mstr_Image2 As String = ""

    <WC_DataStructure(True)>
    Public Property Image2 As String
        Get
            Return Me.mstr_Image2
        End Get
        Set(value As String)
            Me.mstr_Image2 = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Image2"))
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Image2Local32"))
        End Set
    End Property

    ''' <summary>
    ''' EntityID defaults to 0, like the other integer id.
    ''' </summary>
    Private mint_EntityID As Integer = 0

    <WC_DataStructure(True)>
    Public Property EntityID As Integer
        Get
            Return Me.mint_EntityID
        End Get
        Set(value As Integer)
            Me.mint_EntityID = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("EntityID"))
        End Set
    End Property

    ''' <summary>
    ''' Active defaults to True, so a newly built type is active until a caller clears it.
    ''' </summary>
    Private mbol_Active As Boolean = True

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

    Private mstr_Example As String = ""

    <WC_DataStructure(True)>
    Public Property Example As String
        Get
            Return Me.mstr_Example
        End Get
        Set(value As String)
            Me.mstr_Example = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Example"))
        End Set
    End Property

    ''' <summary>
    ''' SocialNetworkHomePage is a plain string; unlike the image fields it has no derived form.
    ''' </summary>
    Private mstr_SocialNetworkHomePage As String = ""

    <WC_DataStructure(True)>
    Public Property SocialNetworkHomePage As String
        Get
            Return Me.mstr_SocialNetworkHomePage
        End Get
        Set(value As String)
            Me.mstr_SocialNetworkHomePage = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("SocialNetworkHomePage"))
        End Set
    End Property

    ''' <summary>
    ''' ReferralType starts as the literal default shown rather than an empty string, so callers
    ''' that need an empty value must clear it.
    ''' </summary>
    Private mstr_ReferralType As String = "SN"

    <WC_DataStructure(True)>
    Public Property ReferralType As String
        Get
            Return Me.mstr_ReferralType
        End Get
        Set(value As String)
            Me.mstr_ReferralType = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ReferralType"))
        End Set
    End Property

    'Local Path
    Public ReadOnly Property Image1Local32 As String
        Get
            Dim strReturnValue As String
            Dim fileRef As String = ""
            ' An empty Image1 yields an empty path rather than the bare folder.
            If Me.Image1 <> "" Then
                Dim paths As New ArrayList()
                Dim fullpath As String = Me.Image1.ToString()
                ' Splitting on "/" and keeping the last piece strips any directory or URL prefix,
                ' so "a/b/icon.png" becomes "/images/socialmedia/32/icon.png". Text without a
                ' slash is used whole, and a trailing slash leaves only the folder path.
                paths.AddRange(fullpath.Split("/"c))
                fileRef = paths(paths.Count - 1).ToString()

                strReturnValue = "/images/socialmedia/32/" & fileRef
            Else
                strReturnValue = ""
            End If
            Return strReturnValue
        End Get
    End Property

    Public ReadOnly Property Image2Local32 As String
        Get
            Dim strReturnValue As String
            Dim fileRef As String = ""
            ' Mirrors Image1Local32 for Image2, with the same empty and last-segment rules.
            If Me.Image2 <> "" Then
                Dim paths As New ArrayList()
                Dim fullpath As String = Me.Image2.ToString()
                paths.AddRange(fullpath.Split("/"c))
                fileRef = paths(paths.Count - 1).ToString()

                strReturnValue = "/images/socialmedia/32/" & fileRef
            Else
                strReturnValue = ""
            End If
            Return strReturnValue
        End Get
    End Property
End Class
