' Reformats a phone-number string according to its length, and the constructor sets the current
' thread's culture to en-US.
Imports System.Data.SqlClient
Imports System.Threading

Public Class IG_Format

  Public Sub New()
    Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
  End Sub

  Public Function GetPhoneNumberFormat(ByVal PhoneNumber As String) As String


    Try

      Dim NewPhoneNumberFormatted As String = PhoneNumber

      'Do format
      Select Case PhoneNumber.Length
        Case 7
          NewPhoneNumberFormatted = NewPhoneNumberFormatted.Substring(0, 3) & "-" & Microsoft.VisualBasic.Strings.Right(NewPhoneNumberFormatted, 4)
        Case 10
          NewPhoneNumberFormatted = "(" & Microsoft.VisualBasic.Strings.Left(NewPhoneNumberFormatted, 3) & ") " & _
           NewPhoneNumberFormatted.Substring(3, 3) & "-" & Microsoft.VisualBasic.Strings.Right(NewPhoneNumberFormatted, 4)
        Case 11 'Include a CountryCode
          NewPhoneNumberFormatted = NewPhoneNumberFormatted.Substring(0, 1) & " (" & _
            NewPhoneNumberFormatted.Substring(1, 3) & ") " & _
            NewPhoneNumberFormatted.Substring(4, 3) & "-" & _
            Microsoft.VisualBasic.Strings.Right(NewPhoneNumberFormatted, 4)
        Case Else
          NewPhoneNumberFormatted = PhoneNumber

      End Select

      Return (NewPhoneNumberFormatted)

    Catch ex As Exception
      ' A Nothing PhoneNumber fails at .Length and is rethrown here to the caller.
      Throw ex
    End Try


  End Function


End Class
