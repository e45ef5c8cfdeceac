''' <summary>
''' Pairs an event price with an event promo code and carries a Boolean, Enabled, for that pairing.
''' All four values sit behind plain properties marked WC_DataStructure(True). Each setter writes
''' its field and then reports the change by name through the inherited OnPropertyChanged.
''' </summary>
Public Class WC_EventPricePromoCode
    Inherits WC_DataStructureBase
    Private mint_EventPricePromoCodeID As Integer = 0
    Private mint_EventPriceID As Integer = 0
    Private mint_EventPromoCodeID As Integer = 0
    ''' <summary>
    ''' Starts False, so a newly built pairing has Enabled off until it is set.
    ''' </summary>
    Private mbol_Enabled As Boolean = False

    Public Sub New()

    End Sub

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
    Public Property EventPriceID As Integer
        Get
            Return mint_EventPriceID
        End Get
        Set(value As Integer)
            mint_EventPriceID = value
            OnPropertyChanged("EventPriceID")
        End Set
    End Property

    ''' <summary>
    ''' This one is named EventPromoCodeID, not PromoCodeID as in WC_AdjustmentTypePromoCode, so
    ''' code moving values between the two types has to map the names.
    ''' </summary>
    <WC_DataStructure(True)> _
    Public Property EventPromoCodeID As Integer
        Get
            Return mint_EventPromoCodeID
        End Get
        Set(value As Integer)
            mint_EventPromoCodeID = value
            OnPropertyChanged("EventPromoCodeID")
        End Set
    End Property

    <WC_DataStructure(True)> _
    Public Property Enabled As Boolean
        Get
            Return mbol_Enabled
        End Get
        Set(value As Boolean)
            mbol_Enabled = value
            OnPropertyChanged("Enabled")
        End Set
    End Property

End Class
