' Holds a profile object together with a selection flag as plain stored values, with no loading,
' validation or other logic.
Imports WelviNo

Public Class WC_ProfileViewModel
    Inherits WC_ViewModelBase

#Region "Private variables"

    Private mbol_IsSelected As Boolean = False
    Private mobj_Profile As WC_Profile

#End Region

#Region "Constructor"

    Sub New()
    End Sub

#End Region

#Region "Public properties"

    ''' <summary>
    ''' Both setters only store the value and raise no property-change notification, unlike the
    ''' notifying setters of the other view models.
    ''' </summary>
    Property IsSelected() As Boolean
        Get
            Return mbol_IsSelected
        End Get
        Set(ByVal value As Boolean)
            mbol_IsSelected = value
        End Set
    End Property

    Property Profile() As WC_Profile
        Get
            Return mobj_Profile
        End Get
        Set(ByVal value As WC_Profile)
            mobj_Profile = value
        End Set
    End Property

#End Region

End Class
