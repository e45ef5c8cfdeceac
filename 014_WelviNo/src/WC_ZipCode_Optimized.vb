''' <summary>
''' Carries icon, icon text and URL strings, all empty by default.
''' </summary>
Public Class WC_ZipCode_Optimized
    Inherits WC_DataStructureBase

    Property Icon As String = ""
    Property IconText As String = ""
    Property URL As String = ""
End Class
