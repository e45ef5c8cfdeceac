''' <summary>
''' Address shown with a listing: the public part of a WC_ProfileAddress, under the same names.
''' </summary>
Public Class WC_ProfileAddress_Optimized
    Inherits WC_DataStructureBase

    Property ProfileID As Integer = 0
    Property Address1 As String = ""
    Property Address2 As String = ""
    Property City As String = ""
    Property State As String = ""
    Property Zip As String = ""
    Property ZipExt As String = ""
    Property County As String = ""
    Property Country As String = ""
    Property AddressType As String = ""
    Property IsPublic As Boolean = False

End Class
