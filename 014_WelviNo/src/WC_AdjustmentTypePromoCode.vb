''' <summary>
''' Holds one link between an adjustment type and a promo code as three integer IDs: the link's own
''' ID and the two IDs it joins. Each setter stores the value and then calls the inherited
''' OnPropertyChanged with the property's name. There is no check against the old value, so
''' listeners hear of every assignment.
''' </summary>
Public Class WC_AdjustmentTypePromoCode
    Inherits WC_DataStructureBase
    Private mint_AdjustmentTypePromoCodeID As Integer = 0
    Private mint_AdjustmentTypeID As Integer = 0
    Private mint_PromoCodeID As Integer = 0

    ''' <summary>
    ''' A new link has all three IDs at zero until they are assigned.
    ''' </summary>
    Public Sub New()

    End Sub

    <WC_DataStructure(True)> _
    Public Property AdjustmentTypePromoCodeID As Integer
        Get
            Return mint_AdjustmentTypePromoCodeID
        End Get
        Set(value As Integer)
            mint_AdjustmentTypePromoCodeID = value
            OnPropertyChanged("AdjustmentTypePromoCodeID")
        End Set
    End Property

    <WC_DataStructure(True)> _
    Public Property AdjustmentTypeID As Integer
        Get
            Return mint_AdjustmentTypeID
        End Get
        Set(value As Integer)
            mint_AdjustmentTypeID = value
            OnPropertyChanged("AdjustmentTypeID")
        End Set
    End Property

    <WC_DataStructure(True)> _
    Public Property PromoCodeID As Integer
        Get
            Return mint_PromoCodeID
        End Get
        Set(value As Integer)
            mint_PromoCodeID = value
            OnPropertyChanged("PromoCodeID")
        End Set
    End Property
End Class
