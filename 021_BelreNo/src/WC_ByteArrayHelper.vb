Public Class WC_ByteArrayHelper

    Private Sub New()
    End Sub

    ''' <summary>
    ''' Returns a string of hexadecimal number pairs in upper case. There is no default seperator used.
    ''' </summary>
    Public Shared Function HexString(ByVal self As Byte()) As String
        ' For example, {10, 255} gives "0AFF".
        Return String.Join("", (From x As Byte In self Select x.ToString("X2")).ToArray())
    End Function

    ''' <summary>
    ''' Convert Hex encoded string into a Byte Array
    ''' </summary>
    Public Shared Function HexToByteArray(ByVal self As String) As Byte()
        Dim bytes As New List(Of Byte)()
        ' An odd-length string gets a leading zero, so "ABC" is read as "0ABC" and gives {&H0A,
        ' &HBC}. Characters that are not hex digits make Convert.ToByte throw.
        If self.Length Mod 2 <> 0 Then
            self = "0" + self
        End If
        self = self.ToUpper()
        Dim list As New List(Of String)()
        For i As Integer = 0 To self.Length - 1 Step 2
            If i + 1 < self.Length Then
                list.Add(self.Substring(i, 2))
            Else
                list.Add(self.Substring(i))
            End If
        Next
        Try
            For Each part As String In list
                Dim b As Byte = Convert.ToByte(part, 16)
                bytes.Add(b)
            Next
        Catch ex As Exception
            Throw ex
        End Try

        Return bytes.ToArray()
    End Function

    ''' <summary>
    ''' Returns a byte array with the lowest significant bytes set to the specified padding byte.
    ''' </summary>
    Public Shared Function RJust(ByVal self As Byte(), ByVal length As UInteger, ByVal paddingByte As Byte) As Byte()
        ' Arrays already at least length long come back as they are, neither cut nor copied.
        If self.Length >= length Then
            Return self
        End If

        ' Padding goes in front: {1, 2} with length 4 and pad 0 gives {0, 0, 1, 2}.
        Return (From x As Integer In Enumerable.Range(0, CInt(length - self.Length - 1) + 1) Select pad = paddingByte).ToArray().Concat(self).ToArray()
    End Function

#Region "Encode Functions"

    ''' <summary>
    ''' Return the binary string of the bit array passed in
    ''' </summary>
    Public Shared Function printBitArrayAsBinary(ByVal bits As System.Collections.BitArray) As String
        Dim bin As New Text.StringBuilder(bits.Length)
        ' Bit 0 is written first, so the lowest bit is the leftmost character.
        For i As Integer = 0 To bits.Length - 1
            bin.AppendFormat("{0}", If(bits(i), "1", "0"))
        Next i
        Return bin.ToString()
    End Function


#End Region

End Class
