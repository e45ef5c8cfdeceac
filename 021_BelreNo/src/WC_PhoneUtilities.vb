' Builds SQL expressions and .NET strings that strip spaces, hyphens, parentheses and periods from
' phone numbers, splits US numbers into area code and local part by digit count, and reformats
' free-form input into dashed form with a separate extension. GetProperPhoneFromString passes its
' input to GetFullProperPhoneFromString and reads the formatted text back from the resulting
' WC_PhoneNumber, whose PhoneNumberWithExt property joins number and extension.
Imports WelviNo

Public Class WC_PhoneUtilities
    ''' <summary>
    ''' Returns SQL text rather than a value: the column expression is wrapped in five nested
    ''' REPLACE calls so the database compares digits-only text. The name is concatenated unchanged,
    ''' so it must already be a valid column expression.
    ''' </summary>
    Public Function GetSafePhoneSQLFieldName(ByVal PhoneSQLFieldName As String) As String
        Dim returnValue As String = ""
        Try
            returnValue =
                    "REPLACE(REPLACE(REPLACE(REPLACE(REPLACE(" & PhoneSQLFieldName &
                    ", ' ', ''), '-', ''), '(', ''), ')', ''), '.', '')"

        Catch ex As Exception
            Throw ex
        End Try
        Return returnValue
    End Function

    ''' <summary>
    ''' SQL SUBSTRING is 1-based, so after stripping this skips the first three characters and keeps
    ''' the next seven, e.g. '5551234567' becomes '1234567'.
    ''' </summary>
    Public Function GetSafePhoneSQLFieldNameWithOutAreaCode(ByVal PhoneSQLFieldName As String) As String
        Dim returnValue As String = ""
        Try
            'this method does not get area code

            returnValue =
                    "SUBSTRING(REPLACE(REPLACE(REPLACE(REPLACE(REPLACE(" & PhoneSQLFieldName &
                    ", ' ', ''), '-', ''), '(', ''), ')', ''), '.', ''), 4, 7)"

        Catch ex As Exception
            Throw ex
        End Try
        Return returnValue
    End Function

#Region "Public Functions"

    Public Function GetSafePhoneNumberValue(ByVal PhoneNumberValue As String) As String
        Dim returnValue As String = ""
        Try
            ' Strips the same five characters as the SQL helpers, so stripped values match
            ' stripped columns; letters and other symbols are kept, e.g. "(555) 123-4567" becomes
            ' "5551234567".
            returnValue =
                    (PhoneNumberValue.Replace(" ", "").Replace("-", "").Replace(")", "").Replace("(", "").Replace(".", ""))

        Catch ex As Exception
            Throw ex
        End Try
        Return returnValue
    End Function

    Public Function IsPhoneNumberString(ByVal PhoneNumber As String) As Boolean
        Dim returnValue As Boolean = False
        ' VB IsNumeric decides, so an empty result gives False.
        If IsNumeric(GetSafePhoneNumberValue(PhoneNumber)) Then
            returnValue = True
        End If
        Return returnValue
    End Function

    Public Function ConvertArrayListValuesToSafePhoneNumberValues(ByVal PhoneNumbers As ArrayList) _
        As ArrayList
        Dim returnArrayList As New ArrayList
        Try
            ' Order is preserved, and each element must be a String or the loop's cast fails.
            For Each trs As String In PhoneNumbers
                returnArrayList.Add(GetSafePhoneNumberValue(trs))
            Next trs
        Catch ex As Exception
            Throw ex
        End Try
        Return returnArrayList
    End Function

    Public Shared Function GetUSAreaCode(ByVal PhoneNumber As String) As String
        Dim returnValue As String = ""
        Dim phone As String = WC_TextUtilities.GetStringWithOnlyNumbers(PhoneNumber)
        ' Ten digits start with the area code; with eleven the leading country digit is skipped.
        ' Any other length returns an empty string.
        If phone.Length = 10 Then
            returnValue = phone.Substring(0, 3)
        ElseIf phone.Length = 11 Then
            returnValue = phone.Substring(1, 3)
        End If
        Return returnValue
    End Function

    Public Shared Function GetUSPhoneNumberWithoutAreaCode(ByVal PhoneNumber As String) As String
        Dim returnValue As String = ""
        Dim phone As String = WC_TextUtilities.GetStringWithOnlyNumbers(PhoneNumber)
        If phone.Length = 10 Then
            returnValue = phone.Substring(3, 7)
        ElseIf phone.Length = 11 Then
            returnValue = phone.Substring(4, 7)
        Else
            returnValue = phone
        End If
        Return returnValue
    End Function

    Public Shared Function GetProperPhoneFromString(ByRef Phone As String) As String
        Dim tempPhone As WC_PhoneNumber = New WC_PhoneNumber
        tempPhone = GetFullProperPhoneFromString(Phone)
        Return tempPhone.PhoneNumberWithExt
    End Function

    Public Shared Function GetFullProperPhoneFromString(ByRef Phone As String) As WC_PhoneNumber
        ' Mapping '#' to 'x' makes a "#12" suffix split off as an extension the same way "x12"
        ' does.
        Dim phone2 As String = Phone.Replace("#", "x")
        phone2 = phone2.Trim
        Dim wpNumbers As String = ""
        Dim wpExt As String = ""

        ' The untouched input is returned as the number when it is blank or the digit count is not
        ' 7, 10 or 11.
        Dim wpRealPhone As String = Phone

        If phone2 <> "" Then
            ' Digits before the first letter form the number; digits after the last letter form
            ' the extension.
            wpNumbers = WC_TextUtilities.GetStringWithOnlyNumbers(WC_TextUtilities.GetStringBeforeFirstLetter(phone2))
            wpExt = WC_TextUtilities.GetStringWithOnlyNumbers(WC_TextUtilities.GetStringAfterLastLetter(phone2))

            If wpNumbers <> "" Then
                ' Drops the leading country digit so the ten-digit branch below applies.
                If wpNumbers.Length = 11 Then
                    wpNumbers = wpNumbers.Substring(1)
                End If

                If wpNumbers.Length = 10 Then
                    ' For "5551234567": firstPart "4567", secondPart "1234567" gives "123", area
                    ' code "555", so the result is "555-123-4567".
                    Dim firstPart As String = wpNumbers.Substring(6)
                    Dim secondPart As String = wpNumbers.Substring(3)
                    Dim firstPartAreaCode = wpNumbers.Substring(0, 3)

                    wpRealPhone = firstPartAreaCode & "-" & secondPart.Substring(0, 3) & "-" & firstPart
                ElseIf wpNumbers.Length = 7 Then
                    ' For "5551234" the result is "555-1234".
                    Dim firstPart As String = wpNumbers.Substring(3)
                    wpRealPhone = wpNumbers.Substring(0, 3) & "-" & firstPart
                End If
            End If

        End If
        Return New WC_PhoneNumber With {.PhoneNumber = wpRealPhone, .Extension = wpExt}
    End Function

#End Region
End Class

Public Class WC_PhoneNumber
    Private mstr_PhoneNumber As String
    Private mstr_Extension As String
    Private mstr_PhoneNumberWithExt As String

    ''' <summary>
    ''' Starting every field empty lets PhoneNumberWithExt be read on a new instance without a null
    ''' check.
    ''' </summary>
    Public Sub New()
        mstr_PhoneNumber = String.Empty
        mstr_Extension = String.Empty
        mstr_PhoneNumberWithExt = String.Empty
    End Sub

    Public ReadOnly Property PhoneNumberWithExt() As String
        Get
            Dim wp_out As String
            ' Number "555-123-4567" with extension "12" yields "555-123-4567 x12"; the text is
            ' rebuilt on every read.
            If mstr_Extension.Length > 0 Then
                wp_out = mstr_PhoneNumber & " x" & mstr_Extension
            Else
                wp_out = mstr_PhoneNumber
            End If
            Return wp_out
        End Get
    End Property
    Public Property PhoneNumber() As String
        Get
            Return Me.mstr_PhoneNumber
        End Get
        Set(ByVal value As String)
            Me.mstr_PhoneNumber = value
        End Set
    End Property
    Public Property Extension() As String
        Get
            Return Me.mstr_Extension
        End Get
        Set(ByVal value As String)
            Me.mstr_Extension = value
        End Set
    End Property

End Class
