''' <summary>
''' Wraps one event-price affiliation code record for a list and pairs it with a selection flag.
''' Both values are stored exactly as given, and setting either one raises no change notification to
''' bound views.
''' </summary>
Public Class WC_EventPriceAffCodeViewModel
    Inherits WC_ViewModelBase
    Private mbol_IsSelected As Boolean = False
    Private mobj_EventPriceAffCode As Welvino.WC_EventPriceAffCode

    Public Property IsSelected() As Boolean
        Get
            Return mbol_IsSelected
        End Get
        Set(ByVal Value As Boolean)
            mbol_IsSelected = Value
        End Set
    End Property

    Public Property EventPriceAffCode() As WelviNo.WC_EventPriceAffCode
        Get
            Return mobj_EventPriceAffCode
        End Get
        Set(ByVal value As WelviNo.WC_EventPriceAffCode)
            mobj_EventPriceAffCode = value
        End Set
    End Property

End Class
