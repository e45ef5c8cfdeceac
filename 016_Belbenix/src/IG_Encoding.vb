Imports System.Text
Imports System.Configuration

Imports BelreNo
Imports WelviNo

Public Class IG_Encoding

    Public Sub New()
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
        'Only set the Thread current culture to en-US for functions that rely on date parsing based on the
        'current culture setting.
        'DO NOT leave the thread current culture to en-US unless there is a reason to do so.
        'changing this to en-US when it was set as en-EN causes unexpected results
    End Sub
    Public Function EncodeStringAsUTF7(ByVal StringToEncode As String) As String
        Try

            Dim inputEncoding As Encoding = Encoding.Default
            Dim outputEncoding As Encoding = Encoding.UTF7
            Dim inputBytes() As Byte
            Dim outputBytes() As Byte
            Dim OutputString As String
            inputBytes = Encoding.Default.GetBytes(StringToEncode)
            outputBytes = Encoding.Convert(inputEncoding, outputEncoding, inputBytes)
            Dim chars(Encoding.UTF7.GetCharCount(outputBytes, 0, outputBytes.Length) - 1) As Char
            Encoding.UTF7.GetChars(outputBytes, 0, outputBytes.Length, chars, 0)
            OutputString = New String(chars)

            Return OutputString
        Catch ex As Exception
            Throw ex
        End Try

    End Function

    Public Function EncodeStringAsASCII(ByVal StringToEncode As String) As String
        Try
            Dim inputEncoding As Encoding = Encoding.Default
            Dim outputEncoding As Encoding = Encoding.ASCII
            Dim inputBytes() As Byte
            Dim outputBytes() As Byte
            Dim OutputString As String
            inputBytes = Encoding.Default.GetBytes(StringToEncode)
            outputBytes = Encoding.Convert(inputEncoding, outputEncoding, inputBytes)
            Dim chars(Encoding.ASCII.GetCharCount(outputBytes, 0, outputBytes.Length) - 1) As Char
            Encoding.ASCII.GetChars(outputBytes, 0, outputBytes.Length, chars, 0)
            OutputString = New String(chars)

            Return OutputString
        Catch ex As Exception
            Throw ex
        End Try

    End Function



End Class
