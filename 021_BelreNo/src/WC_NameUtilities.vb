' Splits a trimmed name on spaces and fills a WC_NameObject, choosing the slot for each token by
' the token count and by whether IsPrefix accepts the first token or IsSuffix accepts the last.
' Whatever the layout, ReportName keeps the whole trimmed input and ASF is built from the LastName
' and FirstName chosen. CompareProfileNameFieldsForMatch compares two WC_Profile objects field by
' field, ignoring case.
Imports WelviNo

Public Class WC_NameUtilities

    Public Shared Function ParseNameForIndividual(Name As String) As WC_NameObject
        Dim L As New WC_NameObject
        Dim names As String()

        'eliminate all extraneous spaces
        names = Name.Trim.Split(" ".ToCharArray)

        ' The token count picks the layout; e.g. "Dr. Jane Q Doe" gives 4 tokens, IsPrefix("Dr.")
        ' is True and IsSuffix("Doe") is False, so Prefix=Dr., FirstName=Jane, Mi=Q, LastName=Doe.
        Select Case names.Length
            Case 1
                'LastName only
                L.LastName = names(0).Trim

            Case 2
                'FirstName Last Name
                L.FirstName = names(0).Trim
                L.LastName = names(1).Trim

            Case 3
                'First name and initial and last Name
                If IsPrefix(names(0).Trim) Then
                    L.Prefix = names(0).Trim
                    L.FirstName = names(1).Trim
                    L.LastName = names(2).Trim
                Else
                    If IsSuffix(names(2).Trim) Then
                        'John Doe, JR
                        L.FirstName = names(0).Trim
                        L.LastName = names(1).Trim
                        L.Suffix = names(2).Trim
                    Else
                        L.FirstName = names(0).Trim
                        L.Mi = names(1).Trim
                        L.LastName = names(2).Trim

                    End If
                End If

            Case 4
                If IsPrefix(names(0).Trim) Then
                    If IsSuffix(names(3).Trim) Then
                        'Prefix First Last Suffix
                        L.Prefix = names(0).Trim
                        L.FirstName = names(1).Trim
                        L.LastName = names(2).Trim
                        L.Suffix = names(3).Trim
                    Else
                        L.Prefix = names(0).Trim
                        L.FirstName = names(1).Trim
                        L.Mi = names(2).Trim
                        L.LastName = names(3).Trim
                    End If
                Else
                    ' With no leading prefix, the fourth token is stored as Suffix whether or not
                    ' IsSuffix accepts it.
                    L.FirstName = names(0).Trim
                    L.Mi = names(1).Trim
                    L.LastName = names(2).Trim
                    L.Suffix = names(3).Trim

                End If
            Case 5
                ' Five tokens are assigned by position only; neither IsPrefix nor IsSuffix is
                ' consulted.
                L.Prefix = names(0).Trim
                L.FirstName = names(1).Trim
                L.Mi = names(2).Trim
                L.LastName = names(3).Trim
                L.Suffix = names(4).Trim

            Case Else
                'wow long name
                L.FirstName = ""
                L.LastName = ""
                L.Mi = ""
                L.Prefix = ""
                L.Suffix = ""

        End Select
        'It is what it is
        L.ReportName = Name.Trim

        ' "John Doe" gives "Doe, John"; a single token such as "Cher" gives "Cher, " because
        ' FirstName is never set on that path.
        L.ASF = L.LastName & ", " & L.FirstName


        Return L
    End Function
    Public Shared Function IsPrefix(StringToCheck As String) As Boolean

        Try

            ' Dots are removed and the comparison is trimmed and uppercased, so "dr.", " DR " and
            ' "Dr" all match.
            StringToCheck = StringToCheck.Replace(".", "")
            If StringToCheck.Trim.ToUpper = "MR" Or StringToCheck.Trim.ToUpper = "MRS" Or StringToCheck.Trim.ToUpper = "MISS" Or StringToCheck.Trim.ToUpper = "DR" Or StringToCheck.Trim.ToUpper = "DOCTOR" Or StringToCheck.Trim.ToUpper = "MASTER" Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception

            Throw ex
        End Try
    End Function

    Public Shared Function IsSuffix(StringToCheck As String) As Boolean

        Try

            StringToCheck = StringToCheck.Replace(".", "")
            ' The same normalisation applies, so "Jr." and "jr" match, and a lone "V" or "MD" also
            ' counts as a suffix.
            If StringToCheck.Trim.ToUpper = "JR" Or StringToCheck.Trim.ToUpper = "JUNIOR" Or StringToCheck.Trim.ToUpper = "SR" Or StringToCheck.Trim.ToUpper = "SENIOR" Or StringToCheck.Trim.ToUpper = "ESQ" Or StringToCheck.Trim.ToUpper = "ESQUIRE" Or StringToCheck.Trim.ToUpper = "II" Or StringToCheck.Trim.ToUpper = "III" Or StringToCheck.Trim.ToUpper = "IV" Or StringToCheck.Trim.ToUpper = "V" Or StringToCheck.Trim.ToUpper = "MD" Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception

            Throw ex
        End Try
    End Function

    Public Shared Function CompareProfileNameFieldsForMatch(Profile1 As WC_Profile, Profile2 As WC_Profile) As Boolean
        Dim Result As Boolean = False

        ' Any one matching field is enough; two profiles that share only LastName return True.
        ' Each field must be non-Nothing, because ToLower is called on all four.
        If Profile1.FirstName.ToLower = Profile2.FirstName.ToLower Then Result = True
        If Profile1.LastName.ToLower = Profile2.LastName.ToLower Then Result = True
        If Profile1.ReportName.ToLower = Profile2.ReportName.ToLower Then Result = True
        If Profile1.ASF.ToLower = Profile2.ASF.ToLower Then Result = True

        Return Result
    End Function

End Class
