Public Class WC_EncryptionManager_IDTech
    Inherits WC_EncryptionManager_DUKPT

    Public Enum DeviceAlgorithm
        AES = 0
        TDES = 1
    End Enum

    Private mstr_Part1Left As String = "<KEY_PART1_LEFT>"
    Private mstr_Part1Right As String = "<KEY_PART1_RIGHT>"
    Private mstr_Part2Left As String = "<KEY_PART2_LEFT>"
    Private mstr_Part2Right As String = "<KEY_PART2_RIGHT>"
    Private _bdk As String = "<BASE_DERIVATION_KEY>"

    Public Sub New()
        MyBase.New()
    End Sub

    Public Sub New(ByVal bdk As String)
        MyBase.New()
        _bdk = bdk
    End Sub
    Public Function getbdk() As String

    End Function

    Public Function Decrypt(ByVal ksn As String, ByVal message As String, ByVal algorithm As DeviceAlgorithm) As String
        Dim ipek As String = derive_IPEK(_bdk, ksn)
        Dim dek As String = derive_DEK(ipek, ksn)

        Dim decryptedText = String.Empty
        If algorithm = DeviceAlgorithm.AES Then
            decryptedText = aes_decrypt(dek, message)
        Else
            decryptedText = triple_des_decrypt(dek, message)
        End If

        Dim enc As Text.Encoding = New Text.UTF8Encoding
        Return enc.GetString(WC_ByteArrayHelper.HexToByteArray(decryptedText))
    End Function


    Public Function GetCardNumFromDecryptedText(ByVal DecryptedText As String) As String

        'Use the following format and hold only cardnumber + expiry date extract first part
        '   %B4761739001010119^BIN/LASTNAME-TEST^061011351243967?;4761739001010119=06101135124396700000?

        Dim strCardNum As String
        Dim strSplit() As String = DecryptedText.Split("^")
        strCardNum = strSplit(0).Substring(2).Trim


        Return strCardNum
    End Function

    Public Function GetNameFromDecryptedText(ByVal DecryptedText As String) As String

        'Use the following format and hold only cardnumber + expiry date extract first part
        '   %B4761739001010119^BIN/LASTNAME-TEST^061011351243967?;4761739001010119=06101135124396700000?

        Dim strName As String
        Dim strSplit() As String = DecryptedText.Split("^")
        strName = strSplit(1).Trim


        Return strName
    End Function

    Public Function GetExpirationMonthAndYearFromDecryptedText(ByVal DecryptedText As String) As String

        'Use the following format and hold only cardnumber + expiry date extract first part
        '   %B4761739001010119^BIN/LASTNAME-TEST^061011351243967?;4761739001010119=06101135124396700000?

        Dim strexpdate As String
        Dim strSplit() As String = DecryptedText.Split("^")
        strexpdate = strSplit(2)
        strexpdate = Left(strexpdate, 4).Trim


        Return strexpdate
    End Function

    Public Function GetExpirationYearFromDecryptedText(ByVal DecryptedText As String) As Integer

        'Use the following format and hold only cardnumber + expiry date extract first part
        '   %B4761739001010119^BIN/LASTNAME-TEST^061011351243967?;4761739001010119=06101135124396700000?

        Dim strexpdate As String = ""

        strexpdate = Left(GetExpirationMonthAndYearFromDecryptedText(DecryptedText), 2)
        strexpdate = "20" & strexpdate

        Return strexpdate.Trim
    End Function

    Public Function GetExpirationMonthFromDecryptedText(ByVal DecryptedText As String) As Integer

        'Use the following format and hold only cardnumber + expiry date extract first part
        '   %B4761739001010119^BIN/LASTNAME-TEST^061011351243967?;4761739001010119=06101135124396700000?


        Return GetExpirationMonthAndYearFromDecryptedText(DecryptedText).Substring(2).Trim
    End Function

End Class
