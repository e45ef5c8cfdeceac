' Keeps WC_InvCouponEvent items in a CollectionBase list, in insertion order.
Partial Public Class WC_InvCouponsEvent
    Inherits CollectionBase

#Region "Helper Methods and Properties"
#Region "COLLECTION"
    Public Overridable Overloads Function Add(ByVal value As WC_InvCouponEvent) As Integer
        ' Appends without duplicate checks; returns the new index.
        Return (List.Add(value))
    End Function
#End Region

#End Region
End Class
