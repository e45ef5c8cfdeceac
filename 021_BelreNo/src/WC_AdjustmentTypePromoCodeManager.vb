Imports System.Data.SqlClient
Imports WelviNo

''' <summary>
''' Links between promotion codes and the adjustment type that their discount is booked to
''' (AdjustmentTypePromoCode table). A promotion code has at most one adjustment type.
''' </summary>
Public Class WC_AdjustmentTypePromoCodeManager
    Inherits WC_DataManagerBase

    Public Function GetAdjustmentTypePromoCodesByAdjustmentTypeID(ByVal AdjustmentTypeID As Integer) As List(Of WC_AdjustmentTypePromoCode)
        Return WC_ManagerDataAccess.GetList(Of WC_AdjustmentTypePromoCode)(Me, "SELECT * FROM AdjustmentTypePromoCode WHERE AdjustmentTypeID = @AdjustmentTypeID", {WC_ManagerDataAccess.P("@AdjustmentTypeID", AdjustmentTypeID)})
    End Function

    Public Function GetAdjustmentTypePromoCodesByPromoCodeID(ByVal PromoCodeID As Integer) As List(Of WC_AdjustmentTypePromoCode)
        Return WC_ManagerDataAccess.GetList(Of WC_AdjustmentTypePromoCode)(Me, "SELECT * FROM AdjustmentTypePromoCode WHERE PromoCodeID = @PromoCodeID", {WC_ManagerDataAccess.P("@PromoCodeID", PromoCodeID)})
    End Function

    ''' <summary>
    ''' The adjustment type linked to the promotion code; Nothing when it has none.
    ''' </summary>
    Public Function GetAdjustementTypeByPromoCodeID(ByVal PromoCodeID As Integer) As WC_AdjustmentType
        Dim objLink As WC_AdjustmentTypePromoCode = GetAdjustmentTypePromoCodesByPromoCodeID(PromoCodeID).FirstOrDefault
        If objLink Is Nothing Then Return Nothing
        Dim objAdjustmentTypeManager As New WC_AdjustmentTypeManager
        Return objAdjustmentTypeManager.GetAdjustmentTypeList(New List(Of Integer) From {objLink.AdjustmentTypeID}).FirstOrDefault
    End Function

    ''' <summary>
    ''' Makes the adjustment type the promotion code's only one: other links of the code are removed
    ''' and the link is added when missing.
    ''' </summary>
    Public Sub SetPromoCodeToAdjustmentTypeAssociation(ByVal PromoCodeID As Integer, ByVal AdjustmentTypeID As Integer)
        WC_ManagerDataAccess.ExecuteNonQuery(Me, "DELETE FROM AdjustmentTypePromoCode WHERE PromoCodeID = @PromoCodeID AND AdjustmentTypeID <> @AdjustmentTypeID", {WC_ManagerDataAccess.P("@PromoCodeID", PromoCodeID), WC_ManagerDataAccess.P("@AdjustmentTypeID", AdjustmentTypeID)})
        WC_ManagerDataAccess.ExecuteNonQuery(Me, "IF NOT EXISTS (SELECT 1 FROM AdjustmentTypePromoCode WHERE PromoCodeID = @PromoCodeID AND AdjustmentTypeID = @AdjustmentTypeID) INSERT INTO AdjustmentTypePromoCode (AdjustmentTypeID, PromoCodeID) VALUES (@AdjustmentTypeID, @PromoCodeID)", {WC_ManagerDataAccess.P("@PromoCodeID", PromoCodeID), WC_ManagerDataAccess.P("@AdjustmentTypeID", AdjustmentTypeID)})
    End Sub

    Public Sub Delete(ByVal obj As WC_AdjustmentTypePromoCode)
        WC_ManagerDataAccess.DeleteByKey(Me, "AdjustmentTypePromoCode", "AdjustmentTypePromoCodeID", obj.AdjustmentTypePromoCodeID)
    End Sub

End Class
