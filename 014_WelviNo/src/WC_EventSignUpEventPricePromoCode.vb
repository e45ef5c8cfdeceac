''' <summary>
''' Ties one event sign-up to an event price promo code and to an adjustment, all by ID. Besides the
''' four attributed ID properties, it carries values without the attribute: the WC_Adjustment object
''' and three descriptive values for the sign-up. Every setter stores its value and then raises the
''' inherited OnPropertyChanged with the property name, unconditionally. No member here loads or
''' links these values, so whatever fills the object must set each ID and its matching object or
''' text itself.
''' </summary>
Public Class WC_EventSignUpEventPricePromoCode
    Inherits WC_DataStructureBase
    Private mint_EventSignUpEventPricePromoCodeID As Integer = 0
    Private mint_EventSignupID As Integer = 0
    Private mint_EventPricePromoCodeID As Integer = 0
    Private mint_AdjustmentID As Integer = 0
    ''' <summary>
    ''' Starts as Nothing, so Adjustment can be Nothing even when AdjustmentID is non-zero; code
    ''' reading it has to check first.
    ''' </summary>
    Private mobj_Adjustment As WC_Adjustment = Nothing

    Public Sub New()

    End Sub

    <WC_DataStructure(True)> _
    Public Property EventSignUpEventPricePromoCodeID As Integer
        Get
            Return mint_EventSignUpEventPricePromoCodeID
        End Get
        Set(value As Integer)
            mint_EventSignUpEventPricePromoCodeID = value
            OnPropertyChanged("EventSignUpEventPricePromoCodeID")
        End Set
    End Property

    <WC_DataStructure(True)> _
    Public Property EventSignupID As Integer
        Get
            Return mint_EventSignupID
        End Get
        Set(value As Integer)
            mint_EventSignupID = value
            OnPropertyChanged("EventSignupID")
        End Set
    End Property

    <WC_DataStructure(True)> _
    Public Property EventPricePromoCodeID As Integer
        Get
            Return mint_EventPricePromoCodeID
        End Get
        Set(value As Integer)
            mint_EventPricePromoCodeID = value
            OnPropertyChanged("EventPricePromoCodeID")
        End Set
    End Property

    <WC_DataStructure(True)> _
    Public Property AdjustmentID As Integer
        Get
            Return mint_AdjustmentID
        End Get
        Set(value As Integer)
            mint_AdjustmentID = value
            OnPropertyChanged("AdjustmentID")
        End Set
    End Property

    ''' <summary>
    ''' Independent of AdjustmentID: assigning an object does not copy its ID into AdjustmentID, and
    ''' changing the ID does not clear this object.
    ''' </summary>
    Public Property Adjustment As WC_Adjustment
        Get
            Return mobj_Adjustment
        End Get
        Set(value As WC_Adjustment)
            mobj_Adjustment = value
            OnPropertyChanged("Adjustment")
        End Set
    End Property

    ''' <summary>
    ''' The sign-up's EventID and ProfileID and the code's text (PromoCode), read with the row
    ''' from EventSignUps and PromoCode. They are no columns of this table, so, like Adjustment,
    ''' they have no WC_DataStructure attribute.
    ''' </summary>
    Private mint_EventID As Integer = 0
    Public Property EventID As Integer
        Get
            Return mint_EventID
        End Get
        Set(value As Integer)
            mint_EventID = value
            OnPropertyChanged("EventID")
        End Set
    End Property

    Private mint_ProfileID As Integer = 0
    Public Property ProfileID As Integer
        Get
            Return mint_ProfileID
        End Get
        Set(value As Integer)
            mint_ProfileID = value
            OnPropertyChanged("ProfileID")
        End Set
    End Property

    ''' <summary>
    ''' Starts as an empty string rather than Nothing, so string calls made on a fresh object do not
    ''' meet Nothing.
    ''' </summary>
    Private mstr_PromoCode As String = ""
    Public Property PromoCode As String
        Get
            Return mstr_PromoCode
        End Get
        Set(value As String)
            mstr_PromoCode = value
            OnPropertyChanged("PromoCode")
        End Set
    End Property

End Class
