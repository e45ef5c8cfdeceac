''' <summary>
''' Carries one recipient: an address, an optional display name and a profile ID. The constructors
''' assign through the public properties rather than the fields. As a result, each value passed to
''' New raises the same change notification that a later assignment would.
''' </summary>
Public Class WC_EmailRecipient
    Inherits WC_DataStructureBase

    Private mstr_Email As String = ""
    ''' <summary>
    ''' None of the properties in this class carry the WC_DataStructure attribute.
    ''' </summary>
    Public Property Email() As String
        Get
            Return mstr_Email
        End Get
        Set(ByVal value As String)
            mstr_Email = value
            OnPropertyChanged("Email")
        End Set
    End Property

    Private mstr_DisplayName As String = ""
    Public Property DisplayName() As String
        Get
            Return mstr_DisplayName
        End Get
        Set(ByVal value As String)
            mstr_DisplayName = value
            OnPropertyChanged("DisplayName")
        End Set
    End Property

    Private mint_ProfileID As Integer = 0
    Public Property ProfileID() As Integer
        Get
            Return mint_ProfileID
        End Get
        Set(ByVal value As Integer)
            mint_ProfileID = value
            OnPropertyChanged("ProfileID")
        End Set
    End Property

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Me. is needed because VB names are case-insensitive, so the parameter Email hides the
    ''' property. Omitted arguments keep their defaults: New("x") leaves DisplayName as an empty
    ''' string and ProfileID as 0.
    ''' </summary>
    Public Sub New(ByVal Email As String)
        Me.Email = Email
    End Sub

    Public Sub New(ByVal Email As String, ByVal DisplayName As String)
        Me.Email = Email
        Me.DisplayName = DisplayName
    End Sub

    Public Sub New(ByVal Email As String, ByVal DisplayName As String, ByVal ProfileID As Integer)
        Me.Email = Email
        Me.DisplayName = DisplayName
        Me.ProfileID = ProfileID
    End Sub

End Class
