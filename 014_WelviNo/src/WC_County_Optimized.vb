''' <summary>
''' Carries icon, icon text and URL strings that start out empty.
''' </summary>
Public Class WC_County_Optimized
    Inherits WC_DataStructureBase

    Property Icon As String = ""
    Property IconText As String = ""
    Property URL As String = ""
End Class
