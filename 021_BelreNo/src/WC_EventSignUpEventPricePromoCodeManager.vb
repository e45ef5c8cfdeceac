Imports System.Data.SqlClient
Imports WelviNo

''' <summary>
''' The uses of promotion codes by event sign-ups (EventSignUpEventPricePromoCode table), each
''' with the adjustment that booked its discount.
''' </summary>
Public Class WC_EventSignUpEventPricePromoCodeManager
    Inherits WC_DataManagerBase

    Private Const FromUsesOfPromoCode As String = " FROM EventSignUpEventPricePromoCode " &
        "INNER JOIN EventPricePromoCode ON EventPricePromoCode.EventPricePromoCodeID = EventSignUpEventPricePromoCode.EventPricePromoCodeID " &
        "INNER JOIN EventPromoCode ON EventPromoCode.EventPromoCodeID = EventPricePromoCode.EventPromoCodeID "

    ''' <summary>
    ''' The uses by these sign-ups, each row also carrying the sign-up's EventID and ProfileID and
    ''' the code (PromoCode).
    ''' </summary>
    Public Function GetEventSignUpEventPricePromoCodeBySignUpIDs(ByVal EventSignUpIDs As List(Of Integer)) As List(Of WC_EventSignUpEventPricePromoCode)
        If EventSignUpIDs Is Nothing OrElse EventSignUpIDs.Count = 0 Then Return New List(Of WC_EventSignUpEventPricePromoCode)
        Dim prms As New List(Of SqlParameter)
        Dim strSQL As String = "SELECT EventSignUpEventPricePromoCode.*, EventSignUps.EventID, EventSignUps.ProfileID, PromoCode.Code AS PromoCode" & FromUsesOfPromoCode &
                               "INNER JOIN PromoCode ON PromoCode.PromoCodeID = EventPromoCode.PromoCodeID " &
                               "INNER JOIN EventSignUps ON EventSignUps.EventSignUpID = EventSignUpEventPricePromoCode.EventSignUpID " &
                               "WHERE EventSignUpEventPricePromoCode.EventSignUpID IN (" & WC_ManagerDataAccess.InList(EventSignUpIDs, "ID", prms) & ")"
        Return WC_ManagerDataAccess.GetList(Of WC_EventSignUpEventPricePromoCode)(Me, strSQL, prms)
    End Function

    ''' <summary>
    ''' Removes the uses of the code (by its text) by the profile's sign-ups to the event.
    ''' </summary>
    Public Sub DeleteByPromoCode(ByVal EventID As Integer, ByVal ProfileID As Integer, ByVal PromoCode As String)
        Dim strSQL As String = "DELETE EventSignUpEventPricePromoCode" & FromUsesOfPromoCode &
                               "INNER JOIN PromoCode ON PromoCode.PromoCodeID = EventPromoCode.PromoCodeID " &
                               "INNER JOIN EventSignUps ON EventSignUps.EventSignUpID = EventSignUpEventPricePromoCode.EventSignUpID " &
                               "WHERE EventSignUps.EventID = @EventID AND EventSignUps.ProfileID = @ProfileID AND PromoCode.Code = @Code"
        WC_ManagerDataAccess.ExecuteNonQuery(Me, strSQL, {WC_ManagerDataAccess.P("@EventID", EventID), WC_ManagerDataAccess.P("@ProfileID", ProfileID), WC_ManagerDataAccess.P("@Code", PromoCode)})
    End Sub

    ''' <summary>
    ''' Detaches the adjustment from the uses that point at it (their AdjustmentID becomes 0).
    ''' </summary>
    Public Sub UnrelateAdjustementFromEventSignUpEventPricePromoCodes(ByVal AdjustmentID As Integer, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)
        WC_ManagerDataAccess.ExecuteNonQuery(Me, "UPDATE EventSignUpEventPricePromoCode SET AdjustmentID = 0 WHERE AdjustmentID = @AdjustmentID", {WC_ManagerDataAccess.P("@AdjustmentID", AdjustmentID)}, TransactionConnection, TransactionObject)
    End Sub

    ''' <summary>
    ''' How many sign-ups have used the code.
    ''' </summary>
    Public Function GetPromoCodeUseCountByPromoCodeID(ByVal PromoCodeID As Integer) As Integer
        Dim obj As Object = WC_ManagerDataAccess.ExecuteScalar(Me, "SELECT COUNT(*)" & FromUsesOfPromoCode & "WHERE EventPromoCode.PromoCodeID = @PromoCodeID", {WC_ManagerDataAccess.P("@PromoCodeID", PromoCodeID)})
        Return If(obj Is Nothing, 0, CInt(obj))
    End Function

    ''' <summary>
    ''' The discount given through the code so far: the sum of its uses' adjustments, as a
    ''' positive amount.
    ''' </summary>
    Public Function GetSumOfAppliedDiscountsByPromoCodeID(ByVal PromoCodeID As Integer) As Decimal
        Dim obj As Object = WC_ManagerDataAccess.ExecuteScalar(Me, "SELECT ISNULL(SUM(Adjustments.AdjustmentAmount), 0) * -1" & FromUsesOfPromoCode & "INNER JOIN Adjustments ON Adjustments.AdjustmentID = EventSignUpEventPricePromoCode.AdjustmentID WHERE EventPromoCode.PromoCodeID = @PromoCodeID", {WC_ManagerDataAccess.P("@PromoCodeID", PromoCodeID)})
        Return If(obj Is Nothing, 0D, Convert.ToDecimal(obj))
    End Function

End Class
