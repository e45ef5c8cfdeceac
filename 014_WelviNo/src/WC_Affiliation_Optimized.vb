''' <summary>
''' Holds a profile ID with icon, icon text and URL strings.
''' </summary>
Public Class WC_Affiliation_Optimized
    Inherits WC_DataStructureBase

    Property ProfileID As Integer = 0
    Property Icon As String = ""
    Property IconText As String = ""
    Property URL As String = ""

End Class
