''' <summary>
''' An empty view model that takes all its behaviour from WC_ViewModelBase.
''' </summary>
Public Class WC_CQRollCallExploreViewModel
    Inherits WC_ViewModelBase
End Class
