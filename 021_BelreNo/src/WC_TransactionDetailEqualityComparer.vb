''' <summary>
''' Makes two transaction details equal when both AccountNum and ApplyDate match, for hash-based
''' collections and lookups that take a comparer.
''' </summary>
Friend Class WC_TransactionDetailEqualityComparer
    Implements IEqualityComparer(Of WelviNo.WC_TransactionDetail)
    Public Overloads Function Equals(ByVal x As WelviNo.WC_TransactionDetail, ByVal y As WelviNo.WC_TransactionDetail) As Boolean Implements IEqualityComparer(Of WelviNo.WC_TransactionDetail).Equals
        If x.AccountNum = y.AccountNum And x.ApplyDate = y.ApplyDate Then
            Return True
        Else
            Return False
        End If
    End Function

    Public Overloads Function GetHashCode(ByVal bx As WelviNo.WC_TransactionDetail) As Integer Implements IEqualityComparer(Of WelviNo.WC_TransactionDetail).GetHashCode
        ' Xor of both field hashes means items that Equals matches always get the same hash.
        Dim hash As Integer = bx.AccountNum.GetHashCode() Xor bx.ApplyDate.GetHashCode()
        Return hash.GetHashCode
    End Function
End Class
