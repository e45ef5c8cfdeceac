''' <summary>
''' The query-string cipher under the name its callers use: the character substitution of
''' WC_EncryptionManager (text is upper-cased, each character is replaced and followed by a random
''' character). Encrypt and Decrypt are WC_EncryptionManager's.
''' </summary>
Public Class WC_Encryption
    Inherits WC_EncryptionManager

    Public Sub New()
        MyBase.New()
    End Sub

End Class
