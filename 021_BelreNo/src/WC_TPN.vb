' Stand-in for the TPN (Transnetwork) card gateway client, whose library is not in the repository.
' It contacts no gateway: every transaction is declined, with no transaction ID and no
' authorization code, so no payment is ever recorded as taken.

''' <summary>
''' TPN card gateway client (stand-in): ProcessTransaction declines every charge.
''' </summary>
Public Class WC_TPN

    Public Property ProcessingResult As String = ""
    Public Property TransactionID As String = ""
    Public Property AuthorizationCode As String = ""

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Declines the charge: the gateway is not available in this build.
    ''' </summary>
    Public Sub ProcessTransaction(ByVal VendorCode As String, ByVal EncryptKey As String, ByVal CardNumber As String, ByVal ExpirationMonthAndYear As String, ByVal Amount As String, ByVal TransactionType As Integer, ByVal Address1 As String, ByVal Address2 As String, ByVal City As String, ByVal State As String, ByVal Zip As String, ByVal Country As String)
        TransactionID = ""
        AuthorizationCode = ""
        ProcessingResult = "DECLINED: the TPN gateway is not available."
    End Sub

End Class
