' Holds the values the main window binds to: version text, organization name, vertical type and
' internal-database flag, all set by the login window before the main window is shown. Each setter
' stores the value and raises a change notification under a literal property name, so those
' strings must match the property names.
Imports ElsaRo

Public Class MainWindowViewModel
    Inherits WC_ViewModelBase

#Region "properties"

    Private _version As String
    Public Property Version As String
        Get
            Return _version
        End Get
        Set(value As String)
            _version = value
            OnPropertyChanged("Version")
        End Set
    End Property

    Private _orgName As String
    Public Property OrgName As String
        Get
            Return _orgName
        End Get
        Set(value As String)
            _orgName = value
            OnPropertyChanged("OrgName")
        End Set
    End Property


    ''' <summary>
    ''' This 0 and the False below remain when the login finds no association info.
    ''' </summary>
    Private _associationVerticalTypeId As Integer = 0
    Public Property AssociationVerticalTypeId As Integer
        Get
            Return _associationVerticalTypeId
        End Get
        Set(value As Integer)
            _associationVerticalTypeId = value
            OnPropertyChanged("AssociationVerticalTypeId")
        End Set
    End Property

    Private _isInternalDatabase As Boolean = False
    Public Property IsInternalDatabase As Boolean
        Get
            Return _isInternalDatabase
        End Get
        Set(value As Boolean)
            _isInternalDatabase = value
            OnPropertyChanged("IsInternalDatabase")
        End Set
    End Property

#End Region

End Class
