''' <summary>
''' Adds no members; all behaviour comes from WC_ViewModelBase.
''' </summary>
Public Class WC_CapWizExploreViewModel
    Inherits WC_ViewModelBase

End Class
