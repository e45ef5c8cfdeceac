''' <summary>
''' Keeps a profile ID, zero by default, with empty icon, icon text and URL strings.
''' </summary>
Public Class WC_Coupon_Optimized
    Inherits WC_DataStructureBase

    Property ProfileID As Integer = 0
    Property Icon As String = ""
    Property IconText As String = ""
    Property URL As String = ""

End Class
