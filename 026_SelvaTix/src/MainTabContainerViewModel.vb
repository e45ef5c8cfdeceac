' Holds the view-model state for the main tab container. It has a tab-close command and a home-tab
' selection flag. Every set of the flag raises a change notification, even when the value stays
' the same.
Imports ElsaRo

Public Class MainTabContainerViewModel
    Inherits WC_ViewModelBase


#Region "Constructor"
    Public Sub New()

    End Sub
#End Region

#Region "Properties"
    Public Property CloseTabCommand As WC_RelayCommand
    Private _isHomeTabSelected As Boolean
    Public Property IsHomeTabSelected As Boolean
        Get
            Return _isHomeTabSelected
        End Get
        Set(value As Boolean)
            _isHomeTabSelected = value
            ' The string must match the property name exactly, or bindings to IsHomeTabSelected
            ' won't refresh.
            OnPropertyChanged("IsHomeTabSelected")
        End Set
    End Property
#End Region
End Class
