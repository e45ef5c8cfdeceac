''' <summary>
''' Keeps two tab indexes in step: setting SelectedLeftTabIndex writes the same value to both
''' backing fields and raises change notifications for both, so anything bound to the read-only
''' SelectedHomeTabIndex follows the left tab selection.
''' </summary>
Public Class MainContainerViewModel
    Inherits ElsaRo.WC_ViewModelBase

    Private _selectedLeftTabIndex As Integer
    Private _selectedHomeTabIndex As Integer
    Public Property SelectedLeftTabIndex As Integer
        Get
            Return _selectedLeftTabIndex
        End Get
        Set(value As Integer)
            _selectedLeftTabIndex = value
            _selectedHomeTabIndex = value
            OnPropertyChanged("SelectedLeftTabIndex")
            OnPropertyChanged("SelectedHomeTabIndex")

        End Set
    End Property
    Public ReadOnly Property SelectedHomeTabIndex As Integer
        Get
            Return _selectedHomeTabIndex
        End Get
    End Property

End Class
