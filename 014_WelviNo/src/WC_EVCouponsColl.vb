Partial Public Class WC_EVCoupons
    Inherits CollectionBase

#Region "LOAD"

#End Region

#Region "COLLECTION"
    ''' <summary>
    ''' Replaces any existing entry with the same CouponID rather than holding two coupons with one
    ''' ID. Returns the index from List.Add, which is always the last position.
    ''' </summary>
    Public Overridable Overloads Function Add(ByVal value As WC_EVCoupon) As Integer
        '-------------------------------------------------------------------------------------------------------
        'Scope   : Public
        'Params  : value - 
        'Summary : Adds an object to the collection.
        'Returns : The index at which the object was inserted.
        '-------------------------------------------------------------------------------------------------------

        '** Check to see if we already have this item in the collection.  If we do, remove
        '** it so if gets re-added with all of ther new inforamtion.
        Dim intCount As Integer
        Dim intCouponID As Integer

        intCount = List.Count
        ' A Nothing value skips the duplicate search and goes straight to List.Add.
        If Not value Is Nothing Then
            For itm As Integer = 0 To intCount - 1
                If Me.Item(itm) IsNot Nothing Then
                    intCouponID = CType(Me.Item(itm), WC_EVCoupon).CouponID
                    If (intCouponID = value.CouponID) Then
                        ' Only the first match is removed. Exit For is required because intCount
                        ' was read before the removal, so continuing would index past the
                        ' shortened list.
                        Me.RemoveAt(itm)
                        Exit For
                    End If
                End If
            Next
        End If

        ' The replacement is appended at the end, so a re-added coupon loses its earlier position.
        Return (List.Add(value))
    End Function


#End Region
End Class
