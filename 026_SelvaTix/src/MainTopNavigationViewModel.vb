''' <summary>
''' Holds the user name and login time as plain strings for the top navigation; unlike the container
''' view model, neither setter calls OnPropertyChanged, so a later change is not announced to
''' bindings.
''' </summary>
Public Class MainTopNavigationViewModel
    Inherits ElsaRo.WC_ViewModelBase

    Private _Username As String
    Private _LoginTime As String
    Public Property Username As String
        Get
            Return _Username
        End Get
        Set(ByVal value As String)
            _Username = value
        End Set
    End Property

    Public Property LoginTime As String
        Get
            Return _LoginTime
        End Get
        Set(ByVal value As String)
            _LoginTime = value
        End Set
    End Property
End Class
