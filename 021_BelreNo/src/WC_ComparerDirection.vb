''' <summary>
''' Direction factors, 1 or -1, that WC_Comparer multiplies into comparison results.
''' </summary>
Public Class WC_ComparerDirection
    Public Enum SortDirection
        Ascending = 1
        Descending = -1
    End Enum
End Class
