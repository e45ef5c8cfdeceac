''' <summary>
''' Wraps one event-price credit type record for a list and pairs it with a selection flag. Both
''' values are stored exactly as given, and setting either one raises no change notification to
''' bound views.
''' </summary>
Public Class WC_EventPriceCECreditTypeViewModel
    Inherits WC_ViewModelBase
    Private mbol_IsSelected As Boolean = False
    Private mobj_EventPriceCreditType As Welvino.WC_EventPriceCreditType

    Property IsSelected() As Boolean
        Get
            Return mbol_IsSelected
        End Get
        Set(ByVal Value As Boolean)
            mbol_IsSelected = Value
        End Set
    End Property
    Public Property EventPriceCreditType() As WelviNo.WC_EventPriceCreditType
        Get
            Return mobj_EventPriceCreditType
        End Get
        Set(ByVal value As WelviNo.WC_EventPriceCreditType)
            mobj_EventPriceCreditType = value
        End Set
    End Property

End Class
