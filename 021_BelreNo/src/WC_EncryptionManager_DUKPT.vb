Imports System.Security.Cryptography

''' <summary>
''' DUKPT (ANSI X9.24) key derivation for card readers: the initial key (IPEK) from the base
''' derivation key and the key serial number, the transaction's data key from the IPEK, and the
''' decryption of the reader's data with it. Keys, serial numbers and data are hex strings.
''' </summary>
Public Class WC_EncryptionManager_DUKPT

    Private Shared ReadOnly KeyMask As Byte() = WC_ByteArrayHelper.HexToByteArray("C0C0C0C000000000C0C0C0C000000000")
    Private Shared ReadOnly DataVariantMask As Byte() = WC_ByteArrayHelper.HexToByteArray("0000000000FF00000000000000FF0000")

    Public Sub New()
    End Sub

#Region "Key derivation"

    ''' <summary>
    ''' The initial PIN encryption key: the double-length BDK encrypts the serial number with its
    ''' counter bits cleared, once as given (left half) and once masked with C0C0C0C0 (right half).
    ''' </summary>
    Public Function derive_IPEK(ByVal bdk As String, ByVal ksn As String) As String
        Dim bdkBytes As Byte() = WC_ByteArrayHelper.HexToByteArray(bdk)
        Dim ksnBytes As Byte() = WC_ByteArrayHelper.HexToByteArray(ksn.PadLeft(20, "F"c))
        Dim ksnLeft(7) As Byte
        Array.Copy(ksnBytes, 0, ksnLeft, 0, 8)
        ksnLeft(7) = CByte(ksnLeft(7) And &HE0)

        Dim left As Byte() = TripleDesEcb(bdkBytes, ksnLeft)
        Dim right As Byte() = TripleDesEcb(XorBytes(bdkBytes, KeyMask), ksnLeft)
        Return WC_ByteArrayHelper.HexString(left.Concat(right).ToArray)
    End Function

    ''' <summary>
    ''' The data encryption key of the transaction that the serial number's counter names.
    ''' </summary>
    Public Function derive_DEK(ByVal ipek As String, ByVal ksn As String) As String
        Dim curKey As Byte() = WC_ByteArrayHelper.HexToByteArray(ipek)
        Dim ksnBytes As Byte() = WC_ByteArrayHelper.HexToByteArray(ksn.PadLeft(20, "F"c))

        ' The rightmost 8 bytes of the serial number, the 21-bit counter cleared.
        Dim ksnReg(7) As Byte
        Array.Copy(ksnBytes, 2, ksnReg, 0, 8)
        Dim counter As Integer = ((ksnReg(5) And &H1F) << 16) Or (CInt(ksnReg(6)) << 8) Or ksnReg(7)
        ksnReg(5) = CByte(ksnReg(5) And &HE0)
        ksnReg(6) = 0
        ksnReg(7) = 0

        Dim shiftReg As Integer = &H100000
        While shiftReg > 0
            If (counter And shiftReg) <> 0 Then
                ksnReg(5) = CByte(ksnReg(5) Or ((shiftReg >> 16) And &HFF))
                ksnReg(6) = CByte(ksnReg(6) Or ((shiftReg >> 8) And &HFF))
                ksnReg(7) = CByte(ksnReg(7) Or (shiftReg And &HFF))
                curKey = NonReversibleKeyGeneration(curKey, ksnReg)
            End If
            shiftReg >>= 1
        End While

        ' Data encryption variant, then each half encrypted under the variant itself.
        Dim variantKey As Byte() = XorBytes(curKey, DataVariantMask)
        Dim left As Byte() = TripleDesEcb(variantKey, variantKey.Take(8).ToArray)
        Dim right As Byte() = TripleDesEcb(variantKey, variantKey.Skip(8).Take(8).ToArray)
        Return WC_ByteArrayHelper.HexString(left.Concat(right).ToArray)
    End Function

    Private Shared Function NonReversibleKeyGeneration(ByVal Key As Byte(), ByVal KsnReg As Byte()) As Byte()
        Dim right As Byte() = GenerateHalf(Key, KsnReg)
        Dim left As Byte() = GenerateHalf(XorBytes(Key, KeyMask), KsnReg)
        Return left.Concat(right).ToArray
    End Function

    Private Shared Function GenerateHalf(ByVal Key As Byte(), ByVal KsnReg As Byte()) As Byte()
        Dim keyLeft As Byte() = Key.Take(8).ToArray
        Dim keyRight As Byte() = Key.Skip(8).Take(8).ToArray
        Dim reg As Byte() = XorBytes(KsnReg, keyRight)
        reg = DesEcb(keyLeft, reg, True)
        Return XorBytes(reg, keyRight)
    End Function

#End Region

#Region "Decryption"

    ''' <summary>
    ''' Triple DES (CBC, zero IV, no padding) decryption of the hex message with the hex key.
    ''' </summary>
    Public Function triple_des_decrypt(ByVal key As String, ByVal message As String) As String
        Using tdes As TripleDES = TripleDES.Create()
            tdes.Key = WC_ByteArrayHelper.HexToByteArray(key)
            tdes.IV = New Byte(7) {}
            tdes.Mode = CipherMode.CBC
            tdes.Padding = PaddingMode.None
            Dim data As Byte() = WC_ByteArrayHelper.HexToByteArray(message)
            Using dec As ICryptoTransform = tdes.CreateDecryptor()
                Return WC_ByteArrayHelper.HexString(dec.TransformFinalBlock(data, 0, data.Length))
            End Using
        End Using
    End Function

    ''' <summary>
    ''' AES-128 (CBC, zero IV, no padding) decryption of the hex message with the hex key.
    ''' </summary>
    Public Function aes_decrypt(ByVal key As String, ByVal message As String) As String
        Using aesAlg As Aes = Aes.Create()
            aesAlg.Key = WC_ByteArrayHelper.HexToByteArray(key)
            aesAlg.IV = New Byte(15) {}
            aesAlg.Mode = CipherMode.CBC
            aesAlg.Padding = PaddingMode.None
            Dim data As Byte() = WC_ByteArrayHelper.HexToByteArray(message)
            Using dec As ICryptoTransform = aesAlg.CreateDecryptor()
                Return WC_ByteArrayHelper.HexString(dec.TransformFinalBlock(data, 0, data.Length))
            End Using
        End Using
    End Function

#End Region

#Region "Block helpers"

    Private Shared Function XorBytes(ByVal a As Byte(), ByVal b As Byte()) As Byte()
        Dim result(a.Length - 1) As Byte
        For i As Integer = 0 To a.Length - 1
            result(i) = a(i) Xor b(i Mod b.Length)
        Next
        Return result
    End Function

    ''' <summary>
    ''' One 8-byte block under a double-length key (ECB), worked as DES encrypt-decrypt-encrypt.
    ''' </summary>
    Private Shared Function TripleDesEcb(ByVal Key As Byte(), ByVal Block As Byte()) As Byte()
        Dim k1 As Byte() = Key.Take(8).ToArray
        Dim k2 As Byte() = Key.Skip(8).Take(8).ToArray
        Dim r As Byte() = DesEcb(k1, Block, True)
        r = DesEcb(k2, r, False)
        Return DesEcb(k1, r, True)
    End Function

    Private Shared Function DesEcb(ByVal Key As Byte(), ByVal Block As Byte(), ByVal Encrypt As Boolean) As Byte()
        Using des As DES = DES.Create()
            des.Mode = CipherMode.ECB
            des.Padding = PaddingMode.None
            des.Key = Key
            Using transform As ICryptoTransform = If(Encrypt, des.CreateEncryptor(), des.CreateDecryptor())
                Return transform.TransformFinalBlock(Block, 0, Block.Length)
            End Using
        End Using
    End Function

#End Region

End Class
