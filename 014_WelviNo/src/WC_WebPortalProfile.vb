''' <summary>
''' Holds the portal view of a visitor: a main profile, related profiles, codes, a token and two
''' status flags, with each setter storing the value and then notifying by property name.
''' </summary>
Public Class WC_WebPortalProfile
    Inherits WC_DataStructureBase
    Private mobj_Profile As New WC_Profile
    ''' <summary>
    ''' Related profiles and codes start as empty lists, so a guest has none and callers need no
    ''' null check.
    ''' </summary>
    Private mlst_RelatedProfiles As New List(Of WC_Profile)
    Private mlst_AffCodes As New List(Of WC_AffPro)
    Private mstr_Token As String = ""
    Private mbol_IsAuthenticated As Boolean = False
    Private mbol_IsMemberOrRelatedToMember As Boolean = False
    Public Property Profile As WC_Profile
        Get
            Return mobj_Profile
        End Get
        Set(value As WC_Profile)
            mobj_Profile = value
            OnPropertyChanged("Profile")
        End Set
    End Property
    Public Property RelatedProfiles As List(Of WC_Profile)
        Get
            Return mlst_RelatedProfiles
        End Get
        Set(value As List(Of WC_Profile))
            mlst_RelatedProfiles = value
            OnPropertyChanged("RelatedProfiles")
        End Set
    End Property
    Public Property AffCodes As List(Of WC_AffPro)
        Get
            Return mlst_AffCodes
        End Get
        Set(value As List(Of WC_AffPro))
            mlst_AffCodes = value
            OnPropertyChanged("AffCodes")
        End Set
    End Property
    Public Property Token As String
        Get
            Return mstr_Token
        End Get
        Set(value As String)
            mstr_Token = value
            OnPropertyChanged("Token")
        End Set
    End Property
    Public Property IsAuthenticated As Boolean
        Get
            Return mbol_IsAuthenticated
        End Get
        Set(value As Boolean)
            mbol_IsAuthenticated = value
            OnPropertyChanged("IsAuthenticated")
            ' IsNotAuthenticated has no setter of its own, so this second notification is what
            ' tells listeners bound to it that it changed along with IsAuthenticated.
            OnPropertyChanged("IsNotAuthenticated")
        End Set
    End Property
    Public ReadOnly Property IsNotAuthenticated As Boolean
        Get
            Return Not mbol_IsAuthenticated
        End Get
    End Property
    Public Property IsMemberOrRelatedToMember As Boolean
        Get
            Return mbol_IsMemberOrRelatedToMember
        End Get
        Set(value As Boolean)
            mbol_IsMemberOrRelatedToMember = value
            OnPropertyChanged("IsMemberOrRelatedToMember")
        End Set
    End Property
    Public Sub New()
        ' A new instance starts as a guest: the default profile's ReportName and ASF are both set
        ' to "Guest". Assigning a different Profile replaces this object, so those values go with
        ' it.
        Profile.ReportName = "Guest"
        Profile.ASF = "Guest"
    End Sub

End Class
