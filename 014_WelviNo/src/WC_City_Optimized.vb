''' <summary>
''' Holds icon, icon text and URL strings, each defaulting to empty.
''' </summary>
Public Class WC_City_Optimized
    Inherits WC_DataStructureBase

    Property Icon As String = ""
    Property IconText As String = ""
    Property URL As String = ""
End Class
