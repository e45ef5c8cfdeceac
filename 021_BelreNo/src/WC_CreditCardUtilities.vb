' Shared helpers for card payment input, keeping no state between calls. ValidCreditCard applies
' the Luhn checksum to a digit string, and GetCardTypeFromCardNum maps leading digits to
' CardTypeEnum, which GetCardTypeFromCardNumEnum turns into a display name. The two name functions
' pass the cardholder name through the same title and suffix stripping before splitting it at the
' first space. The expiry functions read a 4 or 6 character valid-through string as MMYY or
' MMYYYY, and GetCCYears lists years for selection.
Imports System.Text.RegularExpressions
Imports System.Web.UI.WebControls
Imports System.Web.UI
Imports System.Web
Imports System.Web.SessionState

Public Class WC_CreditCardUtilities

    ''' <summary>
    ''' Luhn check: from the rightmost digit, every second digit is doubled, a two-digit doubled
    ''' value is replaced by the sum of its digits, and the number passes when the total is a
    ''' multiple of 10.
    ''' </summary>
    Public Shared Function ValidCreditCard(Luhn As String) As Boolean
        Dim temp As String
        Dim total1 As Integer
        Dim x As Integer
        Dim validcard As Boolean

        ' Input that IsNumeric rejects, including an empty string, returns False without any
        ' summing.
        If IsNumeric(Luhn) = True Then

            ' Reversing puts the check digit at position 1, so the even positions are exactly the
            ' digits to double.
            Luhn = StrReverse(Luhn)

            For x = 1 To Len(Luhn)
                temp = Luhn.Substring(x - 1, 1)
                If x Mod 2 = 0 Then

                    ' temp is a String, so the doubled digit is converted back to text; 5 to 9
                    ' become 10 to 18, whose two characters are then summed, e.g. 7 gives 14 and
                    ' then 5.
                    temp = (temp * 2)
                    If temp > 9 Then

                        temp = Val(temp.Substring(0, 1)) + Val(temp.Substring(1, 1))
                        total1 = total1 + temp

                    Else

                        total1 = total1 + temp

                    End If
                Else

                    total1 = total1 + temp
                End If

            Next

            ' For "59", the 9 adds 9, the 5 doubles to 10 and adds 1, the total is 10 and the card
            ' is valid.
            If total1 Mod 10 = 0 Then validcard = True

        End If

        Return validcard

    End Function

    ''' <summary>
    ''' Example: "Mr. John Smith Jr." is stripped to "John Smith", and the first space-separated
    ''' word, "John", is returned.
    ''' </summary>
    Public Shared Function ConvertNameOnCardToFirstName(Input As String) As String
        Dim STR_FirstName As String = ""

        Try


            ' Clear any unwanted elements of the name e.g prefixes or suffixes
            Input = StripPrefixAndSuffixFromFullName(Input.Trim)
            STR_FirstName = Input.Split(" ".ToCharArray())(0)

        Catch ex As Exception
            Throw ex
        End Try
        Return STR_FirstName
    End Function

    Public Shared Function ConvertNameOnCardToLastName(Input As String) As String

        Dim STR_Lastname As String = ""

        Try

            ' Clear any unwanted elements of the name e.g prefixes or suffixes
            Input = StripPrefixAndSuffixFromFullName(Input.Trim)

            ' Everything after the first space is the last name, so "John Paul Smith" gives "Paul
            ' Smith" and a single word gives an empty string.
            If Input.ToUpper.IndexOf(" ") >= 0 Then
                ' IndexOf is zero-based but Mid is one-based, so Mid starts at the space itself
                ' and Trim removes it; for "John Smith", IndexOf is 4 and Mid(Input, 5) is "
                ' Smith".
                STR_Lastname = Mid(Input, Input.ToUpper.IndexOf(" ") + 1).Trim
            Else
                STR_Lastname = ""
            End If
        Catch ex As Exception
            Throw ex
        End Try

        Return STR_Lastname
    End Function

    ''' <summary>
    ''' Each title is removed first with its trailing period and then as a bare word; in the other
    ''' order the bare pattern would leave the period behind. The word boundaries keep MR from
    ''' matching inside MRS, and matches are removed anywhere in the name, so a standalone initial V
    ''' or a word Dr is dropped too.
    ''' </summary>
    Private Shared Function StripPrefixAndSuffixFromFullName(Input As String) As String
        Dim STR_OUT As String = ""

        Try
            'Strip out any prefixes at the start of the Name
            'Match "MR." "MISS." "MS." "MRS."
            Input = Regex.Replace(Input, "\bMR\.", "", RegexOptions.IgnoreCase)
            Input = Regex.Replace(Input, "\bMR\b", "", RegexOptions.IgnoreCase)

            Input = Regex.Replace(Input, "\bMRS\.", "", RegexOptions.IgnoreCase)
            Input = Regex.Replace(Input, "\bMRS\b", "", RegexOptions.IgnoreCase)

            Input = Regex.Replace(Input, "\bMISS\.", "", RegexOptions.IgnoreCase)
            Input = Regex.Replace(Input, "\bMISS\b", "", RegexOptions.IgnoreCase)

            Input = Regex.Replace(Input, "\bMS\.", "", RegexOptions.IgnoreCase)
            Input = Regex.Replace(Input, "\bMS\b", "", RegexOptions.IgnoreCase)

            Input = Regex.Replace(Input, "\bDR\.", "", RegexOptions.IgnoreCase)
            Input = Regex.Replace(Input, "\bDR\b", "", RegexOptions.IgnoreCase)

            'Strip out any suffixes from Name
            'Match "JR." "SR." "ESQ." "ESQUIRE." "III." "IV." "V."
            Input = Regex.Replace(Input, "\bJR\.", "", RegexOptions.IgnoreCase)
            Input = Regex.Replace(Input, "\bJR\b", "", RegexOptions.IgnoreCase)

            Input = Regex.Replace(Input, "\bSR\.", "", RegexOptions.IgnoreCase)
            Input = Regex.Replace(Input, "\bSR\b", "", RegexOptions.IgnoreCase)

            Input = Regex.Replace(Input, "\bESQ\.", "", RegexOptions.IgnoreCase)
            Input = Regex.Replace(Input, "\bESQ\b", "", RegexOptions.IgnoreCase)

            Input = Regex.Replace(Input, "\bESQUIRE\.", "", RegexOptions.IgnoreCase)
            Input = Regex.Replace(Input, "\bESQUIRE\b", "", RegexOptions.IgnoreCase)

            'Roman numerals
            Input = Regex.Replace(Input, "\bIII\.", "", RegexOptions.IgnoreCase)
            Input = Regex.Replace(Input, "\bIII\b", "", RegexOptions.IgnoreCase)

            Input = Regex.Replace(Input, "\bIV\.", "", RegexOptions.IgnoreCase)
            Input = Regex.Replace(Input, "\bIV\b", "", RegexOptions.IgnoreCase)

            Input = Regex.Replace(Input, "\bV\.", "", RegexOptions.IgnoreCase)
            Input = Regex.Replace(Input, "\bV\b", "", RegexOptions.IgnoreCase)

            ' Trim clears the spaces left where a title stood at the start or end of the name.
            Input = Input.Trim()

            STR_OUT = Input


        Catch ex As Exception
            Throw ex
        End Try


        Return STR_OUT
    End Function

    ''' <summary>
    ''' The month is always the first two characters, e.g. "0731" gives 7; lengths other than 4 or 6
    ''' throw, and non-digit characters make CInt throw.
    ''' </summary>
    Public Shared Function ConvertValidThroughToExpiresMonth(Input As String) As Integer
        Dim str_Output As String = ""
        Dim int_Month As Integer = 0

        Try

            Select Case Input.Length

                Case 4
                    str_Output = Input.Substring(0, 2)

                Case 6
                    str_Output = Input.Substring(0, 2)

                Case Else

                    Throw New Exception("The valid through property must be 4 or 6 characters long")

            End Select

            If str_Output.Substring(0, 1) = "0" Then
                int_Month = CInt(str_Output.Substring(1, 1))
            Else
                int_Month = CInt(str_Output)
            End If

        Catch ex As Exception
            Throw ex
        End Try

        Return int_Month
    End Function

    ''' <summary>
    ''' A 4-character input is MMYY and its year is "20" plus the last two characters, so "0731"
    ''' gives 2031; a 6-character input is MMYYYY and its last four characters are used as they
    ''' stand.
    ''' </summary>
    Public Shared Function ConvertValidThroughToExpiresYear(Input As String) As Integer
        Dim str_Output As String = ""
        Dim int_Year As Integer = 0

        Try

            Select Case Input.Length

                Case 4

                    str_Output = "20" & Input.Substring(2, 2)

                Case 6
                    str_Output = Input.Substring(2, 4)

                Case Else

                    Throw New Exception("The valid through property must be 4 or 6 characters long")

            End Select

            int_Year = CInt(str_Output)


        Catch ex As Exception
            Throw ex
        End Try

        Return int_Year
    End Function

    ''' <summary>
    ''' Returns ten entries, the current year through nine years ahead, each with the year as both
    ''' Name and Value.
    ''' </summary>
    Public Shared Function GetCCYears() As List(Of WC_NameValue)
        Dim list_Years As New List(Of WC_NameValue)

        For int_Counter = 0 To 9
            Dim nv As New WC_NameValue
            nv.Name = (DateTime.Now.Year + int_Counter).ToString()
            nv.Value = (DateTime.Now.Year + int_Counter).ToString()

            list_Years.Add(nv)
        Next

        GetCCYears = list_Years

    End Function

    Public Shared Function GetCardTypeAsString(CardNum As String) As String
        GetCardTypeAsString = GetCardTypeFromCardNumEnum(GetCardTypeFromCardNum(CardNum))
    End Function
    Public Shared Function GetCardTypeFromCardNum(CardNum As String) As CardTypeEnum

        'Determine the card type from the leading digits of the card number

        Dim FirstTwoDigits As Integer
        ' The number must start with at least two digits; a shorter or non-digit prefix makes
        ' Substring or CInt throw.
        FirstTwoDigits = CInt(CardNum.Substring(0, 2))


        'These are the codes for the different types of credit cards that we accept
        If FirstTwoDigits >= 40 AndAlso FirstTwoDigits <= 49 Then

            GetCardTypeFromCardNum = CardTypeEnum.VISA

        ElseIf FirstTwoDigits >= 51 AndAlso FirstTwoDigits <= 55 Then

            GetCardTypeFromCardNum = CardTypeEnum.MC

        ElseIf FirstTwoDigits = 34 OrElse FirstTwoDigits = 37 Then
            GetCardTypeFromCardNum = CardTypeEnum.AMEX
        ElseIf FirstTwoDigits = 60 OrElse FirstTwoDigits = 62 OrElse FirstTwoDigits = 65 Then
            'These check if the card number is a Discover card
            Dim FirstFourDigits As Integer

            ' Reached only for prefixes 60, 62 and 65, and needs at least four characters.
            FirstFourDigits = CInt(CardNum.Substring(0, 4))

            ' If none of the ranges match, the function result keeps its default 0, which is
            ' Undefined; so 6011 gives DISC while 6200 gives Undefined.
            If FirstFourDigits = 6011 Or (FirstFourDigits >= 6500 And FirstFourDigits <= 6599) Or (FirstFourDigits >= 6221 And FirstFourDigits <= 6229) Then
                GetCardTypeFromCardNum = CardTypeEnum.DISC
            End If

        ElseIf FirstTwoDigits = 30 OrElse FirstTwoDigits = 36 OrElse FirstTwoDigits = 38 Then
            'These test for the Diners card that we accept
            GetCardTypeFromCardNum = CardTypeEnum.DCCB
        ElseIf FirstTwoDigits = 35 Then
            'This tests for the JCB card
            GetCardTypeFromCardNum = CardTypeEnum.JCB
        Else
            'If not one of the above card types, return undefined
            GetCardTypeFromCardNum = CardTypeEnum.Undefined

        End If

    End Function

    ''' <summary>
    ''' Only Amex, Discover, Mastercard and Visa have names; DCCB, JCB, Undefined and every other
    ''' value give an empty string, so GetCardTypeAsString returns "" for those numbers too.
    ''' </summary>
    Public Shared Function GetCardTypeFromCardNumEnum(CardType As CardTypeEnum) As String
        Select Case CardType
            Case CardTypeEnum.AMEX
                Return "Amex"
            Case CardTypeEnum.DISC
                Return "Discover"
            Case CardTypeEnum.MC
                Return "Mastercard"
            Case CardTypeEnum.VISA
                Return "Visa"

            Case Else
                Return ""
        End Select
    End Function


    ''' <summary>
    ''' Values run from 0 to 10 in order, then STAR is set to 12, so 11 is skipped and Pulse, NYCE
    ''' and PINDebit take 13, 14 and 15.
    ''' </summary>
    Enum CardTypeEnum
        Undefined = 0
        Test
        VISA
        MC
        AMEX
        DISC
        DCCB
        CBLN
        JAL
        JCB
        ENRT
        STAR = 12
        Pulse
        NYCE
        PINDebit
    End Enum

End Class
