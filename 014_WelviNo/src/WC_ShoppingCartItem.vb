''' <summary>
'''  WC_ShoppingCartItem is a class intended to be used in ShoppingCart item context
''' </summary>
''' <remarks></remarks>
Public Class WC_ShoppingCartItem
    Inherits WC_DataStructureBase

    Sub New()

    End Sub

    Property Name As String = ""

    Property Descr As String = ""

    Property OriginalAmount As Double = 0

    Property FlatDiscount As Double = 0
    Property PercentDiscount As Decimal = 0

    Property Quantity As Integer = 0

    Property RevenueItem As WC_RevenueItem

    ''' <summary>
    ''' Prices from OriginalAmount when it is positive, otherwise from RevenueItem.UnitPrice, which
    ''' must then be set or the getter throws. A flat discount wins over a percentage, and the
    ''' result is 0 when no discount applies or neither price is positive.
    ''' </summary>
    ReadOnly Property DiscountedAmount As Double
        Get
            Dim dblDiscountedAmount As Double = 0
            If Me.OriginalAmount > 0 Then
                If Me.FlatDiscount > 0 Then
                    dblDiscountedAmount = Math.Round(Me.OriginalAmount - Me.FlatDiscount, 2, MidpointRounding.AwayFromZero)
                ElseIf Me.PercentDiscount > 0 Then
                    ' PercentDiscount is in whole percent: OriginalAmount 80 with 15 gives 80 -
                    ' 80*15*0.01 = 68.00, rounded to cents with halves away from zero.
                    dblDiscountedAmount = Math.Round(Me.OriginalAmount - (Me.OriginalAmount * Me.PercentDiscount * 0.01), 2, MidpointRounding.AwayFromZero)
                End If
            Else
                If Me.RevenueItem.UnitPrice > 0 Then
                    If Me.FlatDiscount > 0 Then
                        dblDiscountedAmount = Math.Round(Me.RevenueItem.UnitPrice - Me.FlatDiscount, 2, MidpointRounding.AwayFromZero)
                    ElseIf Me.PercentDiscount > 0 Then
                        dblDiscountedAmount = Math.Round(Me.RevenueItem.UnitPrice - (Me.RevenueItem.UnitPrice * Me.PercentDiscount * 0.01), 2, MidpointRounding.AwayFromZero)
                    End If
                End If
            End If

            Return dblDiscountedAmount
        End Get
    End Property

    ''' <summary>
    ''' Uses the first positive price among the discounted price, OriginalAmount and
    ''' RevenueItem.UnitPrice, multiplied by Quantity. With the 68.00 price above and Quantity 3,
    ''' the total is 204.00.
    ''' </summary>
    ReadOnly Property Total As Double
        Get
            Dim dblTotal As Double = 0
            If Me.DiscountedAmount > 0 Then
                dblTotal = Math.Round(Me.DiscountedAmount * Me.Quantity, 2, MidpointRounding.AwayFromZero)
            ElseIf Me.OriginalAmount > 0 Then
                dblTotal = Math.Round(Me.OriginalAmount * Me.Quantity, 2, MidpointRounding.AwayFromZero)
            Else
                dblTotal = Math.Round(RevenueItem.UnitPrice * Me.Quantity, 2, MidpointRounding.AwayFromZero)
            End If

            Return dblTotal
        End Get
    End Property

End Class
